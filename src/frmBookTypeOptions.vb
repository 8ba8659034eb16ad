' Edits one BookTypes row and chooses which document-type Instruments belong to it. For an
' existing type, the caller first calls LoadBookTypes with the ID. That fills the fields and both
' lists, and the Load event then sees the ID is above zero. A zero ID means a new type, and Load
' fills the lists itself. On OK, ValidateForm requires at least one checked instrument. SaveData
' then inserts or updates the row, looks up its ID again by name and rewrites each listed
' instrument's BookTypeID. Finally the owning frmBookTypes list is reloaded. lBookTypeID, bNew and
' the shared conMain connection link these steps.
Namespace BrateNo
Public Class frmBookTypeOptions

    ''' <summary>
    ''' Zero until LoadBookTypes sets it. After a save it holds the ID read back by name, which
    ''' SaveRelatedInstrumentTypes then writes to instruments.
    ''' </summary>
    Dim lBookTypeID As Long
    ''' <summary>
    ''' Chooses INSERT or UPDATE in SaveData and which query LoadOtherAssocInstrumentTypes runs.
    ''' </summary>
    Dim bNew As Boolean

    ''' <summary>
    ''' ValidateForm shows its own warnings, so a failed validation needs nothing more here. A
    ''' failed save resets DialogResult to None so the dialog stays open for the user to correct the
    ''' name.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If ValidateForm() Then
            If SaveData() Then
                Dim frmBookTypes As BrateNo.frmBookTypes
                ' The owner is treated as a frmBookTypes so that its list can show the saved row.
                frmBookTypes = Owner
                frmBookTypes.LoadBookTypes()
                Me.Close()
            Else
                Me.DialogResult = Windows.Forms.DialogResult.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists document-type instruments that have no book type (null or 0) or already belong to this
    ''' one. Each Tag holds the InstrumentID that the check matching and SaveRelatedInstrumentTypes
    ''' use. Items are appended without clearing the list first.
    ''' </summary>
    Sub LoadInstrumentTypes()
        Dim rsInstType As New OleDb.OleDbCommand
        Dim rdrInstType As OleDb.OleDbDataReader
        Dim sSQL As String
        Dim lstItem As ListViewItem

        sSQL = "SELECT * FROM Instruments " & _
                "WHERE ([BookTypeID] is Null OR [BookTypeID] = 0 OR [BookTypeID] = " & lBookTypeID & ") AND [IsDocumentType] = <TRUE /> ORDER BY Name"

        rsInstType.Connection = conMain
        rsInstType.CommandText = SQLCompat(sSQL)
        rdrInstType = rsInstType.ExecuteReader

        Do While rdrInstType.Read
            lstItem = New System.Windows.Forms.ListViewItem
            lstItem.Text = rdrInstType("Name")
            lstItem.Tag = rdrInstType("InstrumentID")
            lvwInstTypes.Items.Add(lstItem)
        Loop

        rdrInstType.Close()
        rsInstType.Dispose()

    End Sub

    ''' <summary>
    ''' Only ticks items that are already in lvwInstTypes, so LoadInstrumentTypes must run first.
    ''' For each returned ID it scans the list until a Tag matches.
    ''' </summary>
    Sub LoadRelatedInstrumentTypes()
        Dim rsInstType As New OleDb.OleDbCommand
        Dim rdrInstType As OleDb.OleDbDataReader
        Dim sSQL As String
        Dim lstItem As System.Windows.Forms.ListViewItem

        ' The inner join returns an instrument only if its BookTypeID matches an existing
        ' BookTypes row.
        sSQL = "SELECT Instruments.InstrumentID FROM Instruments " & _
                "INNER JOIN BookTypes ON BookTypes.BookTypeID = Instruments.BookTypeID " & _
                "WHERE Instruments.BookTypeID = " & lBookTypeID

        rsInstType.Connection = conMain
        rsInstType.CommandText = sSQL
        rdrInstType = rsInstType.ExecuteReader

        Do While rdrInstType.Read
            For Each lstItem In lvwInstTypes.Items
                If lstItem.Tag = rdrInstType("InstrumentID") Then
                    lstItem.Checked = True
                    Exit For
                End If
            Next
        Loop

        rdrInstType.Close()
        rsInstType.Dispose()

    End Sub

    ''' <summary>
    ''' Stores the ID before anything else, so that the Load event and every later query use it. If
    ''' no row matches, the controls keep their values but the lists are still filled.
    ''' </summary>
    Sub LoadBookTypes(ByVal BookTypeID As Long)

        Dim rsBookType As New OleDb.OleDbCommand
        Dim rdrBookType As OleDb.OleDbDataReader
        Dim sSQL As String
        Dim nIncrement As Integer

        lBookTypeID = BookTypeID

        sSQL = "SELECT * FROM BookTypes " & _
                "WHERE BookTypeID = " & lBookTypeID

        rsBookType.Connection = conMain
        rsBookType.CommandText = sSQL
        rdrBookType = rsBookType.ExecuteReader

        If rdrBookType.Read Then
            ' Appending "" turns a DBNull field into an empty string, and Val turns a blank value
            ' into 0.
            txtBookTypeName.Text = rdrBookType("TypeName") & ""
            txtCurrentBook.Text = rdrBookType("CurrentBookName") & ""
            txtNextAvailPage.Text = Val(rdrBookType("NextAvailPage") & "")
            txtMaxPages.Text = Val(rdrBookType("MaxPagesPerBook") & "")
            nIncrement = Val(rdrBookType("IncrementBy") & "")
            ' A null AutoBookEnabled is shown as unchecked. Otherwise the stored value is compared
            ' with SQL_TRUE.
            If rdrBookType("AutoBookEnabled") Is DBNull.Value Then
                chkEnableAutoBook.Checked = False
            Else
                chkEnableAutoBook.Checked = (rdrBookType("AutoBookEnabled") = SQL_TRUE)
            End If

            ' An IncrementBy of 0 selects one page per page, and any other value selects one page
            ' per document. SaveData writes back 0 or 1.
            If nIncrement = 0 Then
                radPagePerPage.Checked = True
            Else
                radPagePerDoc.Checked = True
            End If

            Label2.Text = "Book Type Name: " & rdrBookType("TypeName")

            bNew = False

        End If
        rdrBookType.Close()
        rsBookType.Dispose()

        ' The available list must load before the related list ticks its items. The other-types
        ' list is filled separately.
        LoadInstrumentTypes()
        LoadRelatedInstrumentTypes()
        LoadOtherAssocInstrumentTypes()

        UpdateEnableState()

    End Sub

    Private Sub LinkCheckAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCheckAll.LinkClicked
        Dim lvwItem As System.Windows.Forms.ListViewItem

        For Each lvwItem In lvwInstTypes.Items
            lvwItem.Checked = True
        Next

    End Sub

    Private Sub LinkUncheckAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkUncheckAll.LinkClicked
        Dim lvwItem As System.Windows.Forms.ListViewItem

        For Each lvwItem In lvwInstTypes.Items
            lvwItem.Checked = False
        Next

    End Sub

    ''' <summary>
    ''' This runs after LoadBookTypes when the caller supplied an ID, so only the new-type path
    ''' loads the lists here.
    ''' </summary>
    Private Sub frmBookTypeOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If lBookTypeID > 0 Then
            bNew = False
        Else
            bNew = True
            LoadInstrumentTypes()
            LoadOtherAssocInstrumentTypes()
            txtBookTypeName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns False without writing anything when the name belongs to another row. Otherwise it
    ''' saves and returns True.
    ''' </summary>
    Public Function SaveData() As Boolean
        Dim rsBookType As New OleDb.OleDbCommand
        Dim sSQL As String
        Dim sName As String
        Dim sCurBook As String
        Dim sExisting As String
        Dim lNextPage As Integer
        Dim lMaxPages As Integer
        Dim lIncrement As Integer

        sName = txtBookTypeName.Text
        sCurBook = txtCurrentBook.Text
        lNextPage = Val(txtNextAvailPage.Text)
        lMaxPages = Val(txtMaxPages.Text)
        If radPagePerDoc.Checked Then
            lIncrement = 1
        Else
            lIncrement = 0
        End If

        sSQL = "SELECT BookTypeID FROM BookTypes WHERE TypeName = ?"

        rsBookType.Connection = conMain
        rsBookType.CommandText = sSQL
        rsBookType.Parameters.AddWithValue("?", sName)

        ' ExecuteScalar gives the first matching ID, or Nothing when there is none. Appending ""
        ' turns Nothing into an empty string. Example: when editing ID 7, a match on 7 is allowed,
        ' but a match on 9 is rejected.
        sExisting = rsBookType.ExecuteScalar & ""

        If sExisting <> "" Then
            If bNew Then
                MessageBox.Show("Book Type name already exists.  Please choose another name.", "Book Type Name Exists", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            ElseIf Not bNew And sExisting <> lBookTypeID.ToString Then
                MessageBox.Show("Book Type name already exists.  Please choose another name.", "Book Type Name Exists", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        If bNew Then

            ' Numbers and the boolean markup are built into the text, while the two strings go
            ' through ? parameters. OleDb binds these by position, so the name must come before
            ' the current book name, as it does in both statements.
            sSQL = "INSERT INTO BookTypes (" & _
                    "[TypeName], [AutoBookEnabled], [CurrentBookName], [MaxPagesPerBook], [NextAvailPage], [IncrementBy]" & _
                    ") VALUES (" & _
                    "?, " & IIf(chkEnableAutoBook.Checked, "<TRUE />", "<FALSE />") & ", ?, " & lMaxPages & ", " & lNextPage & ", " & lIncrement & ")"
        Else
            sSQL = "UPDATE BookTypes SET [TypeName] = ?, " & _
                        "[AutoBookEnabled] = " & IIf(chkEnableAutoBook.Checked, "<TRUE />", "<FALSE />") & ", " & _
                        "[CurrentBookName] = ?, " & _
                        "[MaxPagesPerBook] = " & lMaxPages & ", " & _
                        "[NextAvailPage] = " & lNextPage & ", " & _
                        "[IncrementBy] = " & lIncrement & " " & _
                    "WHERE BookTypeID = " & lBookTypeID
        End If

        ' Only statements that contain the boolean markup pass through SQLCompat. Parameters are
        ' cleared because the lookup above left one attached.
        rsBookType.CommandText = SQLCompat(sSQL)
        rsBookType.Parameters.Clear()
        rsBookType.Parameters.AddWithValue("?", sName)
        rsBookType.Parameters.AddWithValue("?", sCurBook)
        rsBookType.ExecuteNonQuery()

        sSQL = "SELECT BookTypeID FROM BookTypes WHERE TypeName = ?"

        rsBookType.CommandText = sSQL
        rsBookType.Parameters.Clear()
        rsBookType.Parameters.AddWithValue("?", sName)
        ' The ID is read back by name so that a newly inserted row's ID becomes known. This relies
        ' on the duplicate-name check above.
        lBookTypeID = rsBookType.ExecuteScalar.ToString
        rsBookType.Dispose()

        SaveRelatedInstrumentTypes()

        Return True

    End Function

    ''' <summary>
    ''' Writes every item in lvwInstTypes: checked items get this ID and unchecked items get 0. An
    ''' unticked instrument therefore appears as unassigned next time. Instruments in
    ''' lvwAssocInstTypes are left untouched.
    ''' </summary>
    Sub SaveRelatedInstrumentTypes()
        Dim rsInst As New OleDb.OleDbCommand
        Dim lstItem As System.Windows.Forms.ListViewItem
        Dim sSQL As String

        rsInst.Connection = conMain
        For Each lstItem In lvwInstTypes.Items
            If lstItem.Checked Then
                sSQL = "UPDATE Instruments SET [BookTypeID] = " & lBookTypeID & _
                            " WHERE InstrumentID = " & lstItem.Tag
            Else
                sSQL = "UPDATE Instruments SET [BookTypeID] = 0 WHERE InstrumentID = " & lstItem.Tag
            End If
            rsInst.CommandText = sSQL
            rsInst.ExecuteNonQuery()
        Next
        rsInst.Dispose()

    End Sub

    ''' <summary>
    ''' Fails and shows frmWarnList only when no instrument is checked.
    ''' </summary>
    Function ValidateForm() As Boolean
        Dim frmWarn As New frmWarnList

        ValidateForm = True

        If lvwInstTypes.CheckedItems.Count = 0 Then
            frmWarn.AddWarning("Book type has not been assigned any Instruments.", False)
            ValidateForm = False
        End If

        If Not ValidateForm Then
            frmWarn.ShowDialog(Me)
        End If

    End Function

    ''' <summary>
    ''' Shows instruments that belong to other book types, together with the owning type's name. The
    ''' inner join leaves out IDs of 0 and IDs with no matching BookTypes row. For a new type every
    ''' assigned instrument is listed. For an existing type, those with a different ID are listed.
    ''' </summary>
    Sub LoadOtherAssocInstrumentTypes()
        Dim rsInst As New OleDb.OleDbCommand
        Dim rdrInst As OleDb.OleDbDataReader
        Dim sSQL As String
        Dim lstItem As ListViewItem

        If bNew Then
            sSQL = "SELECT Instruments.Name, BookTypes.TypeName, Instruments.InstrumentID FROM Instruments " & _
                "INNER JOIN BookTypes ON Instruments.BookTypeID = BookTypes.BookTypeID " & _
                "WHERE Instruments.[BookTypeID] is not null " & _
                "ORDER BY Name"
        Else
            sSQL = "SELECT Instruments.Name, BookTypes.TypeName, Instruments.InstrumentID FROM Instruments " & _
                "INNER JOIN BookTypes ON Instruments.BookTypeID = BookTypes.BookTypeID " & _
                "WHERE Instruments.[BookTypeID] <> " & lBookTypeID & _
                " ORDER BY Name"
        End If
        rsInst.Connection = conMain
        rsInst.CommandText = sSQL
        rdrInst = rsInst.ExecuteReader

        Do While rdrInst.Read
            lstItem = New ListViewItem
            lstItem.Text = rdrInst("Name")
            lstItem.SubItems.Add(rdrInst("TypeName"))
            lstItem.Tag = rdrInst("InstrumentID")
            lvwAssocInstTypes.Items.Add(lstItem)
        Loop

        rdrInst.Close()
        rsInst.Dispose()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub lvwAssocInstTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chkEnableAutoBook_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableAutoBook.CheckedChanged
        UpdateEnableState()
    End Sub

    ''' <summary>
    ''' Disabled fields keep their contents, and SaveData still saves them whatever this check box
    ''' says.
    ''' </summary>
    Public Sub UpdateEnableState()
        Dim bEnabled As Boolean

        bEnabled = chkEnableAutoBook.Checked
        txtCurrentBook.Enabled = bEnabled
        txtNextAvailPage.Enabled = bEnabled
        txtMaxPages.Enabled = bEnabled

    End Sub

End Class
End Namespace
