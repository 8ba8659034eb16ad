' Writes the document form's detail data (party address, classes, instruments, related documents,
' legal descriptions and page images) to an OLE DB database. Every command is enlisted in the
' connection and transaction the caller passes in. Most methods delete every row keyed by the
' form's lDocID and then insert one row per item in the form's collections or list views, so each
' table ends up mirroring the form. SaveImages also copies page files into a
' department/year/month/day folder tree, rewrites the dtImages rows to point at them and reloads
' the viewer. The methods read form state such as lDocID and DocNumber, which must be set before
' they are called.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Atalasoft.Imaging
Imports Atalasoft.Imaging.Codec
Imports System.Text
Imports DevExpress.XtraEditors.Repository
Imports Atalasoft.Annotate.Layers
Imports BrateNo.DocumentImage
Imports Atalasoft.Imaging.ImageProcessing
Imports Atalasoft.Annotate
Namespace BrateNo
Partial Public Class frmDocument
    Inherits System.Windows.Forms.Form

#Region "Properties"

#End Region

#Region "Methods"

#Region "Save"

    ''' <summary>
    ''' Either deletes, updates or inserts the party's address. All-blank input deletes the rows;
    ''' otherwise a row count chooses between updating the existing rows and inserting a new one.
    ''' Text values are quoted after passing through modMain.SQLSafe.
    ''' </summary>
    Public Sub SavePartyAddress(ByVal lPartyID As Long, ByVal sAdd1 As String, ByVal sAdd2 As String, _
    ByVal sCity As String, ByVal sState As String, ByVal sZip As String, _
    ByVal con As OleDbConnection, ByVal tTrans As OleDbTransaction)

        Dim cmd As New OleDbCommand()
        Dim sSQL As String

        cmd.Connection = con
        cmd.Transaction = tTrans

        ' The five trimmed values are joined before the test, so one non-blank field, such as only
        ' a Zip of "12345", is enough to keep the address instead of deleting it.
        If Trim(sAdd1) & Trim(sAdd2) & Trim(sCity) & Trim(sState) & Trim(sZip) = "" Then
            sSQL = "DELETE FROM PartyAddresses WHERE PartyID = " & lPartyID
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Else
            sSQL = "SELECT Count([PartyID]) as total FROM PartyAddresses WHERE PartyID = " & lPartyID
            cmd.CommandText = sSQL
            ' The update below changes every row with this PartyID, so a party with several
            ' address rows gets the same values on all of them.
            If cmd.ExecuteScalar() > 0 Then
                sSQL = "UPDATE PartyAddresses SET Address1 = '" & modMain.SQLSafe(sAdd1) & _
                "', Address2 = '" & modMain.SQLSafe(sAdd2) & "', City = '" & modMain.SQLSafe(sCity) & _
                    "', State = '" & modMain.SQLSafe(sState) & "', Zip = '" & modMain.SQLSafe(sZip) & "' WHERE PartyID = " & lPartyID
                cmd.CommandText = sSQL
                cmd.ExecuteNonQuery()
            Else
                sSQL = "INSERT INTO PartyAddresses (PartyID, Address1, Address2, City, State, Zip) VALUES (" & _
                lPartyID & ", '" & modMain.SQLSafe(sAdd1) & "', '" & modMain.SQLSafe(sAdd2) & "', '" & _
                modMain.SQLSafe(sCity) & "', '" & modMain.SQLSafe(sState) & "', '" & modMain.SQLSafe(sZip) & "')"
                cmd.CommandText = sSQL
                cmd.ExecuteNonQuery()
            End If
        End If

        cmd.Dispose()


    End Sub

    ''' <summary>
    ''' An empty colClasses leaves the document with no DocClasses rows, because the delete always
    ''' runs first.
    ''' </summary>
    Public Sub SaveDocClasses(ByVal con As OleDbConnection, ByVal tTrans As OleDbTransaction)

        Dim cmd As New OleDbCommand()
        Dim sSQL As String

        Dim oClass As modMain.ClassInfo
        sSQL = "DELETE FROM DocClasses WHERE DocID = " & lDocID
        cmd.Connection = con
        cmd.Transaction = tTrans
        cmd.CommandText = sSQL
        cmd.ExecuteNonQuery()
        For Each oClass In colClasses
            sSQL = "INSERT INTO DocClasses (DocID, ClassID) VALUES (" & lDocID & ", " & oClass.ClassID & ")"
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Next

        cmd.Dispose()


    End Sub

    ''' <summary>
    ''' Copies the primary instrument from the combo and text boxes into iiPrimary. It then adds
    ''' iiPrimary to the collection returned by modMain.CopyCollection(colInstruments), so the
    ''' primary and the other instruments share one insert loop.
    ''' </summary>
    Public Sub SaveDocTypes(ByVal con As OleDbConnection, ByVal tTrans As OleDbTransaction)
        Dim cmd As New OleDbCommand()
        Dim sSQL As String

        Dim oType, oAnyType As modMain.InstrumentInfo
        Dim colAll As New Microsoft.VisualBasic.Collection()
        Dim oAutoBook As modMain.AutoBookInfo

        ' Val turns non-numeric text into 0, and lPages is passed to GetAutoBook for every
        ' instrument.
        Dim lPages As Long = Val(txtPages.Text)

        iiPrimary.Instrument = cboInstrument.Text
        iiPrimary.InstrumentID = Val(cboInstrument.SelectedValue.ToString)
        iiPrimary.Book = txtBook.Text
        iiPrimary.Page = txtPage.Text

        ' The "<- auto ->" placeholder in the page box marks the primary as changed, so the loop
        ' below can give it an auto book and page.
        If txtPage.Text = "<- auto ->" Then
            iiPrimary.HasChanged = True
        End If

        ' This runs only in edit mode, where sMainInstrument holds the instrument the document had
        ' before, so the log records old and new names.
        If bEditMode Then
            If sMainInstrument <> iiPrimary.Instrument Then
                modMain.LogEvent("Instrument Change", "Primary instrument changed from " & sMainInstrument & " to " & iiPrimary.Instrument & ".", EventLogItemType.Document, lDocID)
            End If
        End If

        colAll = modMain.CopyCollection(colInstruments)
        colAll.Add(iiPrimary)

        cmd.Connection = con
        cmd.Transaction = tTrans

        sSQL = "DELETE FROM DocInstruments WHERE DocID = " & lDocID
        cmd.CommandText = sSQL
        cmd.ExecuteNonQuery()

        For Each oAnyType In colAll

            oType = oAnyType
            ' GetAutoBook gets the same connection and transaction, so it runs inside this save
            ' alongside the NextAvailPage updates made for earlier instruments.
            oAutoBook = modMain.GetAutoBook(oType.InstrumentID, lPages, con, tTrans)
            ' A changed instrument of an auto book type takes the book's current book and next page,
            ' and the book type moves on to its following page.
            If oType.HasChanged And oAutoBook.AutoEnabled Then
                oType.Book = oAutoBook.Book
                oType.Page = oAutoBook.Page
                ' The OLE DB ? markers bind by position, so NextAvailPage must be added before
                ' BookTypeID. The parameters are cleared because the same command is reused for
                ' the concatenated INSERT that follows.
                cmd.CommandText = "UPDATE BookTypes SET NextAvailPage = ? WHERE BookTypeID = ?"
                cmd.Parameters.AddWithValue("?", oAutoBook.NextAvailPage)
                cmd.Parameters.AddWithValue("?", oAutoBook.BookTypeID)
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
            End If
            ' An empty Page is stored as Null rather than as an empty string. For example, Book
            ' "12" with Page "" ends the VALUES list with "'12', Null)".
            sSQL = "INSERT INTO DocInstruments ([DocID], [InstrumentID], [IsPrimary], [Book], [Page]) VALUES (" & _
            lDocID & ", " & _
            oType.InstrumentID & ", " & _
            IIf(oType.Primary, SQL_TRUE, SQL_FALSE) & ", " & _
            "'" & modMain.SQLSafe(oType.Book) & "', " & _
            IIf(oType.Page <> "", "'" & modMain.SQLSafe(oType.Page & "") & "'", "Null") & _
            ")"

            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()


        Next oAnyType
        cmd.Dispose()

    End Sub

    ''' <summary>
    ''' Rebuilds RelatedDocs from the lvwRelateTo items. Tags with a DocID above 0 link by id and
    ''' can mark that document as released by this one. Other tags store the typed document number,
    ''' book and page as text. Flags are written as the tokens &lt;TRUE /&gt; and &lt;FALSE /&gt;,
    ''' and statements carrying them are executed only after modMain.SQLCompat.
    ''' </summary>
    Public Sub SaveRelated(ByVal con As OleDbConnection, ByVal tTrans As OleDbTransaction)

        Dim cmd As New OleDbCommand()
        Dim sSQL As String

        Dim oRelated As modMain.RelatedDocInfo
        Dim lvItem As ListViewItem
        cmd.Connection = con
        cmd.Transaction = tTrans

        'If the document was released by another document before editing, this document needs to make sure the flag for releasing is removed
        If bCanRelease Then
            ' Every ReleasedBy mark pointing at this DocNumber is cleared before the loop sets it
            ' again only for items still flagged FullRelease. As a result, unticking full release
            ' in the list undoes the release.
            sSQL = "UPDATE Documents SET ReleasedBy = '' WHERE ReleasedBy = '" & modMain.SQLSafe(DocNumber) & "'"
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        End If

        'Next remove all the related documents and save it again.
        sSQL = "DELETE FROM RelatedDocs WHERE DocID = " & lDocID
        cmd.CommandText = sSQL
        cmd.ExecuteNonQuery()

        For Each lvItem In lvwRelateTo.Items
            oRelated = lvItem.Tag
            ' The tag is read from the item's Object Tag, so every item in lvwRelateTo must carry
            ' a RelatedDocInfo.
            If oRelated.DocID > 0 Then
                    sSQL = "INSERT INTO RelatedDocs ([DocID], [RelatedDocID], [PartialRelease], [FullRelease], [Released], [SortOrder]) VALUES (" & _
                lDocID & ", " & _
                    oRelated.DocID & ", " & _
                IIf(oRelated.PartialRelease, "<TRUE />", "<FALSE />") & ", " & _
                    IIf(oRelated.FullRelease, "<TRUE />", "<FALSE />") & ", " & _
                    IIf(oRelated.Released, "<TRUE />", "<FALSE />") & ", " & _
                    oRelated.Sort & ")"

                cmd.CommandText = modMain.SQLCompat(sSQL)
                cmd.ExecuteNonQuery()

                If oRelated.FullRelease Then
                    sSQL = "UPDATE Documents SET ReleasedBy = '" & modMain.SQLSafe(DocNumber) & "' WHERE DocID = " & oRelated.DocID
                    cmd.CommandText = modMain.SQLCompat(sSQL)
                    cmd.ExecuteNonQuery()
                    ' The event is logged against the released document's id inside the same
                    ' transaction, not against this document.
                    modMain.LogEvent("Document Modified", "Document released by document #" & DocNumber & ".", EventLogItemType.Document, oRelated.DocID, con, tTrans)
                End If
            Else
                    sSQL = "INSERT INTO RelatedDocs ([DocID], [RelatedDocNumber], [RelatedBook], [RelatedPage], [PartialRelease], [FullRelease], [Released], [SortOrder]) VALUES (" & _
                lDocID & ", " & _
                "'" & modMain.SQLSafe(oRelated.DocNumber) & "', " & _
                "'" & modMain.SQLSafe(oRelated.Book) & "', " & _
                "'" & modMain.SQLSafe(oRelated.Page) & "', " & _
                IIf(oRelated.PartialRelease, "<TRUE />", "<FALSE />") & ", " & _
                    IIf(oRelated.FullRelease, "<TRUE />", "<FALSE />") & ", " & _
                    IIf(oRelated.Released, "<TRUE />", "<FALSE />") & ", " & _
                    oRelated.Sort & ")"

                cmd.CommandText = modMain.SQLCompat(sSQL)
                cmd.ExecuteNonQuery()
            End If
        Next lvItem
        ' UpdateRelatedEditStatus is called only after every related row has been written.
        UpdateRelatedEditStatus()

        cmd.Dispose()

    End Sub

    ''' <summary>
    ''' Rebuilds the Legals rows from lvwLegals. CityID, SubdivisionID, LegalCompare, Sort and Page
    ''' are concatenated unquoted, so they must render as numbers. Abstract passes through Val, so
    ''' "A-12" becomes 0 and "12B" becomes 12.
    ''' </summary>
    Public Sub SaveLegals(ByVal con As OleDbConnection, ByVal tTrans As OleDbTransaction)

        Dim cmd As New OleDbCommand()
        Dim sSQL As String

        Dim oLegal As modMain.LegalInfo
        Dim lvItem As ListViewItem
        cmd.Connection = con
        cmd.Transaction = tTrans
        sSQL = "DELETE FROM Legals WHERE DocID = " & lDocID

        cmd.CommandText = sSQL
        cmd.ExecuteNonQuery()
        For Each lvItem In lvwLegals.Items
            oLegal = lvItem.Tag
            sSQL = "INSERT INTO Legals ([DocID], [CityID], [SubdivisionID], [Lot], [Block], [Twp], [Rge], [Sec], [AbstractNumber], [SurveyName], [Legal], [LegalCompare], [Custom1], [Custom2], [Custom3], [Notes], [Sort], [Page]) VALUES (" & _
                lDocID & ", " & _
                oLegal.CityID & ", " & _
                oLegal.SubdivisionID & ", '" & _
                modMain.SQLSafe(oLegal.Lot) & "', '" & _
                modMain.SQLSafe(oLegal.Block) & "', '" & _
                modMain.SQLSafe(oLegal.Twp) & "', '" & _
                modMain.SQLSafe(oLegal.Rge) & "', '" & _
                modMain.SQLSafe(oLegal.Sec) & "', " & _
                Val(oLegal.Abstract) & ", '" & _
                modMain.SQLSafe(oLegal.Survey) & "', '" & _
                modMain.SQLSafe(oLegal.Legal) & "', " & _
                oLegal.LegalCompare & ", '" & _
                modMain.SQLSafe(oLegal.Custom1) & "', '" & _
                modMain.SQLSafe(oLegal.Custom2) & "', '" & _
                modMain.SQLSafe(oLegal.Custom3) & "', '" & _
                modMain.SQLSafe(oLegal.Notes) & "', " & _
                oLegal.Sort & ", " & _
                oLegal.Page & _
                ")"
            cmd.CommandText = sSQL
            cmd.ExecuteNonQuery()
        Next lvItem

        cmd.Dispose()

    End Sub

    ''' <summary>
    ''' Clears the thumbnails and viewer and works out the storage folder. It then has SaveTempImage
    ''' handle changed pages and rebuilds the Images rows while copying page files and writing XMP.
    ''' Finally it deletes replaced or deleted files, drops deleted rows from dtImages and reloads
    ''' page 1.
    ''' </summary>
    Public Sub SaveImages(ByVal con As OleDbConnection, ByVal trans As OleDbTransaction)
        Dim cmd As New OleDbCommand
        Dim sSQL, sFilename, sRoot, sPath, sDestFile As String
        Dim sAction As String
        Dim iType As Integer
        Dim oEncode As New Atalasoft.Imaging.Codec.TiffEncoder(TiffCompression.Group4FaxEncoding)
        Dim itemstodelete As New Microsoft.VisualBasic.Collection
        Dim oRow As DataRow
        Dim i As Integer
        Dim shortname As String
        Dim month As String
        Dim day As String
        Dim filesToDelete As New Microsoft.VisualBasic.Collection()
        Dim storedFiles As New Microsoft.VisualBasic.Collection()

        Dim utf As New System.Text.UTF8Encoding()
        Dim iam As Atalasoft.Imaging.AtalaImage
        Dim deptName As String
        Dim year As String

        ' DoEvents lets the controls process pending messages after each clear, before the file
        ' work begins.
        tvThumbs.Items.Clear()
        Application.DoEvents()

        imgMain.Images.Clear()
        Application.DoEvents()

        'get the folder structure.
        'rawPath/deptname/year/month/day
        cmd.Connection = con
        cmd.Transaction = trans
        ' New documents file under the current user's department and existing ones under their
        ' stored iDeptID. A lookup that returns nothing falls back to an "Unknown" folder.
        If bIsNewDoc Then
            sSQL = "SELECT DeptName FROM Departments WHERE DeptID = " & modMain.CurrentUser.CurrentDeptID
        Else
            sSQL = "SELECT DeptName FROM Departments WHERE DeptID = " & iDeptID
        End If

        cmd.CommandText = sSQL

        deptName = cmd.ExecuteScalar & ""
        If deptName = "" Then deptName = "Unknown"
        year = dtRecordDate.DateTime.Year.ToString
        ' "MMM" gives the culture's abbreviated month name, and the day is padded to two digits. A
        ' record date on day 5 of March therefore gives "Mar" (in an English culture) and "05".
        month = Format(dtRecordDate.DateTime, "MMM")

        day = dtRecordDate.DateTime.Day.ToString.PadLeft(2, "0")

        ' The root is the resource_path option, or the application folder when that option is
        ' empty, with "\Images" appended.
        sRoot = modMain.GetOption("resource_path")
        If sRoot = "" Then sRoot = Application.StartupPath
        sRoot = sRoot & "\Images"
        If Not System.IO.Directory.Exists(sRoot) Then
            System.IO.Directory.CreateDirectory(sRoot)
        End If

        shortname = deptName
        If Not System.IO.Directory.Exists(sRoot & "\" & shortname) Then
            System.IO.Directory.CreateDirectory(sRoot & "\" & shortname)
        End If

        shortname = shortname & "\" & year & "\" & month & "\" & day
        If Not System.IO.Directory.Exists(sRoot & "\" & shortname) Then
            System.IO.Directory.CreateDirectory(sRoot & "\" & shortname)
        End If

        ' SaveTempImage is called for each changed row without an OldFilename before any copying
        ' starts. This puts whatever it writes in place before the loop below reads each row's
        ' Path and Filename.
        For Each oRow In dtImages.Rows
            If oRow("Status") = "changed" Then
                If oRow("OldFilename") & "" = "" Then
                    SaveTempImage(Val(oRow("Page") & ""), False)
                End If
            End If
        Next oRow

        ' Rows marked deleted are not re-inserted below, so their pages disappear from the Images
        ' table.
        sSQL = "DELETE FROM Images WHERE DocID = " & lDocID
        cmd.CommandText = sSQL
        cmd.ExecuteNonQuery()

        For Each oRow In dtImages.Rows
            sAction = oRow("Status") & ""
            iType = Val(oRow("ImageTypeID"))
            ' A missing or zero ImageTypeID is stored as type 1.
            If iType = 0 Then
                iType = 1
            End If
            Select Case sAction
                Case "new", "changed", "old"
                    sPath = oRow("Path") & "\" & oRow("Filename")
                    If oRow("OldFilename") & "" <> "" Then
                        sFilename = oRow("OldPath") & "\" & oRow("OldFilename")
                        ' filesToDelete is keyed by the file name here, so two rows with the same
                        ' old path and name would raise a duplicate-key error and stop the save.
                        filesToDelete.Add(sFilename, sFilename)
                    End If
                    i = Val(oRow("Page"))
                    ' The stored name is DocNumber plus the page padded to four digits, so page 7
                    ' of "D100" becomes "D100-0007.tif".
                    sFilename = DocNumber & "-" & i.ToString.PadLeft(4, "0") & ".tif"

                    sDestFile = sRoot & "\" & shortname & "\" & sFilename
                    If System.IO.File.Exists(sPath) Then

                        ' A file already at its destination is left alone. Otherwise it is copied
                        ' over any existing file and its source is queued for deletion.
                        If sPath <> sDestFile Then
                            System.IO.File.Copy(sPath, sDestFile, True)
                            filesToDelete.Add(sPath)
                        End If

                    End If
                    ' storedFiles records every destination, even when the source was missing. The
                    ' delete pass skips any path listed here, so a file that is both an old path
                    ' and a new destination survives.
                    storedFiles.Add(sDestFile, sDestFile)

                    sSQL = "INSERT INTO Images (DocID, RelativePath, Filename, PageNumber, ImageTypeID) VALUES (" & _
                        lDocID & ", '" & _
                    modMain.SQLSafe(shortname) & "', '" & _
                    modMain.SQLSafe(sFilename) & "', " & _
                        i & ", " & _
                        iType & ")"

                    cmd.CommandText = sSQL
                    cmd.ExecuteNonQuery()

                    'Save XMP data
                    If System.IO.File.Exists(sDestFile) Then
                        Dim sXMP As String = oRow("XMPData") & ""
                        If sXMP <> "" Then
                            ' The page is reopened and saved over itself with the Group 4 TIFF
                            ' encoder, which carries the row's XMP text as UTF-8 bytes.
                            iam = New AtalaImage(sDestFile)
                            oEncode.Xmp = utf.GetBytes(sXMP)
                            iam.Save(sDestFile, oEncode, Nothing)
                            iam.Dispose()
                        End If
                    End If

                    ' The row now points at the stored file and is marked "old". On the next save
                    ' its Path and Filename equal the destination, so nothing is copied again.
                    oRow("Filename") = sFilename
                    oRow("Path") = sRoot & "\" & shortname
                    oRow("OldPath") = ""
                    oRow("OldFilename") = ""
                    oRow("Status") = "old"
                    oRow("New") = False
                Case "deleted"
                    sPath = oRow("Path") & "\" & oRow("Filename")
                    ' Deleted rows are collected and removed after the loop, because removing them
                    ' while enumerating dtImages.Rows would change the collection being walked.
                    filesToDelete.Add(sPath)
                    itemstodelete.Add(oRow)
            End Select

        Next oRow

        Dim sFileToDelete As String
        For Each sFileToDelete In filesToDelete
            ' A failed delete is logged rather than thrown, so a locked file does not abort the
            ' save.
            If Not storedFiles.Contains(sFileToDelete) Then
                Try
                    System.IO.File.Delete(sFileToDelete)
                Catch ex As Exception
                    modMain.LogEvent("Error deleting temp image", ex.Message)
                End Try
            End If
        Next

        For Each oRow In itemstodelete
            dtImages.Rows.Remove(oRow)
        Next
        ' Page 1 is reloaded only after the rows have been rewritten, so the viewer reads the new
        ' paths.
        LoadImage(1, False)
        SetImageMode(ImageMode.Drag)

        cmd.Dispose()

    End Sub

#End Region

#End Region

End Class
End Namespace
