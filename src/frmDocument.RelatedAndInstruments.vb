' Keeps the document form's related-document list, instrument-driven layout and numbering fields
' in step with the database and with the user's edits. AddRelated and DeleteRelateTo keep a
' RelatedDocInfo in each lvwRelateTo item's Tag, with a 1-based Sort that is mirrored in the fifth
' column. Changing the instrument runs LoadInstrumentOptions, which sets tabs, party captions and
' iiPrimary from the Instruments row. Duplicate checks query the database directly. Closing the
' form asks to save, checks a workflow document back in if edits are dropped, and cleans up only
' when the close goes ahead.
Imports BrateNo.DocValidator
Imports System.IO
Imports System.Data.OleDb

Namespace BrateNo
Partial Public Class frmDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts image rows of type 1 that are not marked "deleted"; the function name is the implicit
    ''' result, starting at 0. With rows (active, 1), (deleted, 1) and (active, 2), the result is 1.
    ''' </summary>
    Public Function RecordedImageCount() As Integer
        Dim dr As DataRow
        For Each dr In dtImages.Rows
            If dr.Item("Status") <> "deleted" And Val(dr.Item("ImageTypeID")) = 1 Then
                RecordedImageCount += 1
            End If
        Next
    End Function

    Public Function RecDateTimeTaken() As Boolean
        Dim db As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim bRet As Boolean = False

        Dim oRead As OleDbDataReader
        Dim exceptions As New List(Of InstrumentExceptionDef)

        'Get a list of all instruments which are exempt from this check
        Dim sExemptList As String = ""
        Dim sSQL As String
        ' The exempt instrument IDs are joined into a NOT IN list. IDs 3 and 7 give " AND
        ' DocInstruments.InstrumentID NOT IN(3, 7)"; with no exceptions, nothing is appended.
        exceptions = InstrumentExceptionDef.StoredExceptions

        If exceptions.Count > 0 Then
            For Each ex As InstrumentExceptionDef In exceptions
                If sExemptList = "" Then
                    sExemptList = ex.ID
                Else
                    sExemptList = sExemptList & ", " & ex.ID
                End If
            Next
            sSQL = " AND DocInstruments.InstrumentID NOT IN(" & sExemptList & ")"
        Else
            sSQL = ""
        End If

        Dim sTime As String = txtRecordTime.Text
        ' The time is checked by prefixing a fixed date, so "10:15 AM" passes while "abc" is
        ' blanked and the candidate holds only the date.
        If Not IsDate("1/1/04 " & sTime) Then sTime = ""
        Dim sDate As String = dtRecordDate.DateTime

        ' The candidate is wrapped in <DT> markers, and the whole statement goes through SQLCompat
        ' before it runs.
        Dim sCandidate As String = "<DT>" & sDate & " " & sTime & "</DT>"

        db.ConnectionString = DBConStr
        db.Open()

        ' True when another document with a different DocNumber and a non-exempt instrument
        ' already has the same recorded date and time. The first row read is enough to decide.
        sSQL = "SELECT * FROM Documents INNER JOIN DocInstruments " & _
               "ON Documents.DocID = DocInstruments.DocID " & _
               "WHERE RecordDateTime = " & sCandidate & _
               " AND DocNumber <> ?" & sSQL

        cmd.Connection = db
        cmd.CommandText = SQLCompat(sSQL)
        ' A Nothing DocNumber is sent as an empty string, so a new document is compared against
        ' every stored number.
        cmd.Parameters.AddWithValue("@DocNumber", If(DocNumber, ""))
        oRead = cmd.ExecuteReader()

        If oRead.Read = True Then
            bRet = True
        Else
            bRet = False
        End If

        cmd.Dispose()
        db.Close()
        db.Dispose()

        Return bRet

    End Function

    ''' <summary>
    ''' Reports whether the number typed in txtDocID belongs to some other document in the current
    ''' department. A match on this document's own lDocID does not count as taken.
    ''' </summary>
    Public Function DocNumberTaken() As Boolean
        Dim db As New OleDbConnection
        Dim cmd As New OleDbCommand

        Dim bRet As Boolean = False

        db.ConnectionString = DBConStr
        db.Open()

        Dim iID As Integer
        Dim sSQL As String = "SELECT DocID FROM Documents WHERE DocNumber = ?" & _
                             " AND DepartmentID = " & CurrentUser.CurrentDeptID
        cmd.Connection = db
        cmd.CommandText = sSQL
        cmd.Parameters.AddWithValue("@DocNumber", txtDocID.Text.Trim)
        ' ExecuteScalar returns the DocID of the first match, and Val turns it into an integer
        ' before the comparison.
        iID = CInt(Val(cmd.ExecuteScalar()))
        If iID > 0 And iID <> lDocID Then bRet = True

        cmd.Dispose()
        db.Close()
        db.Dispose()
        Return bRet
    End Function

    Private Sub frmDocument_Layout(ByVal sender As Object, ByVal e As LayoutEventArgs) Handles Me.Layout
        ' Layout can fire many times, so a new document puts focus back on the number box on each
        ' layout pass.
        If bIsNewDoc = True Then
            txtDocID.Focus()
        End If
    End Sub

    Private Sub btnMoreClasses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoreClasses.Click
        Dim frmC As New frmDocClasses

        frmC.Owner = Me
        frmC.ShowDialog()
        ' The class list is redrawn only after the modal dialog closes, so changes made in it show
        ' up.
        DisplayClassList()
    End Sub

    Private Sub btnMoreInstruments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoreInstruments.Click
        Dim frmM As New frmMoreInstruments

        frmM.Owner = Me
        frmM.ShowDialog()
    End Sub

    Private Sub btnRelated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AddRelated()
    End Sub

    'This method may seem complicated or unintuitive, but in order to make the UI very fluid
    'and allow users to add as many related docs as they want before filling in info,
    'this method makes it so all related docs can be added, one right after the other.
    'All the key options are in place too -- enter for OK, escape for cancel, tab
    'properly.
    Public Sub AddRelated()
        Dim frmR As New frmRelatedDoc
        Dim rdi As RelatedDocInfo
        Dim lvi As ListViewItem
        Dim bOK As Boolean = True
        Dim bWarnDupRelates As Boolean = True

        frmR.sRelatedDoc = txtDocID.Text & ""
        frmR.sRelatedBook = txtBook.Text & ""
        frmR.sRelatedPage = txtPage.Text & ""

        ' Duplicate warnings stay on unless the option is exactly "no".
        If GetOption("warn_duprelating") = "no" Then
            bWarnDupRelates = False
        End If

        Do While bOK
            frmR.DocumentNumber = ""
            frmR.DocumentBook = ""
            frmR.DocumentPage = ""

            frmR.iSort = lvwRelateTo.Items.Count + 1

            ' Only a Retry result keeps the loop going. OK adds the entry and stops, and Cancel
            ' adds nothing and stops.
            frmR.ShowDialog(Me)
            If frmR.DialogResult <> Windows.Forms.DialogResult.Cancel Then
                lvi = New ListViewItem
                rdi = New RelatedDocInfo
                rdi.DocNumber = frmR.DocumentNumber
                rdi.Book = frmR.DocumentBook
                rdi.Page = frmR.DocumentPage
                rdi.DocID = frmR.DocID
                rdi.InstrumentType = frmR.InstrumentName
                rdi.Sort = frmR.iSort
                ' A duplicate is only reported with a toast. It is not added, and a Retry still
                ' reopens the dialog.
                If bWarnDupRelates = True And IsDuplicateRelated(rdi) Then
                    ShowToast("That document has already been related to this one.", 4000)
                Else
                    ' If the user accepts the release prompt, the entry is marked as a full
                    ' release and its list item shows image 0.
                    If PromptToRelease(rdi, True) = True Then
                        rdi.Released = True
                        rdi.FullRelease = True
                    End If
                    lvi.Text = frmR.DocumentNumber
                    lvi.SubItems.Add(frmR.DocumentBook)
                    lvi.SubItems.Add(frmR.DocumentPage)
                    lvi.SubItems.Add(frmR.InstrumentName)
                    ' The fifth column shows Sort; DeleteRelateTo renumbers it together with the
                    ' Tag.
                    lvi.SubItems.Add(CStr(frmR.iSort))
                    lvi.Tag = rdi
                    If rdi.FullRelease Then lvi.ImageIndex = 0
                    lvwRelateTo.Items.Add(lvi)
                End If
            End If
            If Not frmR.DialogResult = Windows.Forms.DialogResult.Retry Then bOK = False
        Loop
    End Sub

    Private Sub lvwRelateTo_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwRelateTo.MouseUp
        Dim rd As RelatedDocInfo
        Dim lvi As ListViewItem

        ' The menu only appears for a right-click in edit mode. Item actions are enabled, and
        ' their check marks copied from the Tag, only when exactly one item is selected.
        If e.Button = Windows.Forms.MouseButtons.Right And bEditMode = True Then
            If lvwRelateTo.SelectedItems.Count = 1 Then
                lvi = lvwRelateTo.SelectedItems(0)
                rd = lvi.Tag
                miRelatedPartialRelease.Checked = rd.PartialRelease
                miRelatedFullRelease.Checked = rd.FullRelease
                miRelatedDelete.Enabled = True
                miRelatedOpen.Enabled = True
                miRelatedPartialRelease.Enabled = True
                miRelatedFullRelease.Enabled = True
            Else
                miRelatedPartialRelease.Checked = False
                miRelatedFullRelease.Checked = False
                miRelatedDelete.Enabled = False
                miRelatedOpen.Enabled = False
                miRelatedPartialRelease.Enabled = False
                miRelatedFullRelease.Enabled = False
            End If
            cmRelatedDocs.Show(lvwRelateTo, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub miRelatedOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRelatedOpen.Click
        ' SourceControl tells which list opened the shared context menu, so one handler serves
        ' both lists.
        If cmRelatedDocs.SourceControl Is lvwRelateTo Then
            OpenSelectedRelateTo()
        ElseIf cmRelatedDocs.SourceControl Is lvwRelateFrom Then
            OpenSelectedRelateFrom()
        End If
    End Sub

    ''' <summary>
    ''' Only the first selected item is used. An open document window whose number box matches is
    ''' brought forward instead of opening a second copy. Otherwise the DocID is looked up on the
    ''' shared conMain connection and a new MDI sibling is opened.
    ''' </summary>
    Public Sub OpenSelectedRelateTo()
        Dim oCmd As New OleDbCommand
        If lvwRelateTo.SelectedItems.Count > 0 Then
            Dim sDocNumber As String = lvwRelateTo.SelectedItems(0).Text
            Dim frm As Form
            For Each frm In MdiParent.MdiChildren
                If frm.GetType.ToString = "BrateNo.frmDocument" Then
                    With DirectCast(frm, frmDocument)
                        If .txtDocID.Text = sDocNumber Then
                            .Activate()
                            Exit Sub
                        End If
                    End With
                End If
            Next
            Dim sSQL As String = "SELECT DocID FROM Documents WHERE DocNumber = ?"
            Dim lDocumentID As Long
            oCmd.Connection = conMain
            oCmd.CommandText = sSQL
            oCmd.Parameters.AddWithValue("@DocNumber", sDocNumber)
            ' A number with no matching row gives 0 and nothing opens.
            lDocumentID = CLng(Val(oCmd.ExecuteScalar()))
            If lDocumentID > 0 Then
                Dim frmD As New frmDocument
                frmD.MdiParent = MdiParent
                frmD.OpenDoc(lDocumentID)
                frmD.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like OpenSelectedRelateTo but reads the selection from lvwRelateFrom.
    ''' </summary>
    Public Sub OpenSelectedRelateFrom()
        Dim oCmd As New OleDbCommand
        If lvwRelateFrom.SelectedItems.Count > 0 Then
            Dim sDocNumber As String = lvwRelateFrom.SelectedItems(0).Text
            Dim frm As Form
            For Each frm In MdiParent.MdiChildren
                If frm.GetType.ToString = "BrateNo.frmDocument" Then
                    With DirectCast(frm, frmDocument)
                        If .txtDocID.Text = sDocNumber Then
                            .Activate()
                            Exit Sub
                        End If
                    End With
                End If
            Next
            Dim sSQL As String = "SELECT DocID FROM Documents WHERE DocNumber = ?"
            Dim lDocumentID As Long
            oCmd.Connection = conMain
            oCmd.CommandText = sSQL
            oCmd.Parameters.AddWithValue("@DocNumber", sDocNumber)
            lDocumentID = CLng(Val(oCmd.ExecuteScalar()))
            If lDocumentID > 0 Then
                Dim frmD As New frmDocument
                frmD.MdiParent = MdiParent
                frmD.OpenDoc(lDocumentID)
                frmD.Show()
            End If
        End If
    End Sub

    Private Sub lvwRelateTo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwRelateTo.DoubleClick
        OpenSelectedRelateTo()
    End Sub

    Private Sub lvwRelateFrom_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwRelateFrom.MouseUp
    End Sub

    Private Sub lvwRelateFrom_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwRelateFrom.DoubleClick
        OpenSelectedRelateFrom()
    End Sub

    Private Sub frmDocument_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' Ctrl plus the wheel zooms. The sign of Delta picks the direction, and a zero delta does
        ' nothing.
        If (ModifierKeys And Keys.Control) = Keys.Control Then
            If e.Delta > 0 Then
                ZoomIn()
            ElseIf e.Delta < 0 Then
                ZoomOut()
            End If
        End If
    End Sub

    Public Sub ZoomIn(Optional ByVal lAmount As Long = 1)
        ' Each step scales the current zoom by a factor, so zooming in then out leaves 1.1 × 0.9 =
        ' 0.99 of the original rather than the starting value.
        imgMain.Zoom *= 1.1
    End Sub

    Public Sub ZoomOut(Optional ByVal lAmount As Long = 1)
        imgMain.Zoom *= 0.9
    End Sub

    Private Sub cboInstrument_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboInstrument.DropDown
        cboInstrument.AutoCompleteMode = AutoCompleteMode.None
    End Sub

    Private Sub cboInstrument_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInstrument.SelectedValueChanged
        LoadInstrumentOptions()
    End Sub

    ''' <summary>
    ''' Reads the chosen instrument's row and applies it to iiPrimary, bCanRelease, which tab pages
    ''' are visible and the two party captions, then reloads custom fields. With no selection, or no
    ''' matching row, the form is left unchanged.
    ''' </summary>
    Public Sub LoadInstrumentOptions()
        Dim db As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim oRead As OleDbDataReader
        Dim iInstrument As Integer
        Dim sParty As String
        Dim sSQL As String

        If cboInstrument.SelectedIndex > -1 Then
            iInstrument = Val(cboInstrument.SelectedValue.ToString)
        Else
            'There will be no selected value if this is called from the changed event of the
            'cboInstrument dropdown
            Exit Sub
        End If

        db.ConnectionString = DBConStr
        db.Open()
        cmd.Connection = db

        sSQL = "SELECT * FROM Instruments WHERE InstrumentID = " & iInstrument
        cmd.CommandText = sSQL
        oRead = cmd.ExecuteReader

        If oRead.Read = True Then

            iiPrimary.InstrumentID = iInstrument
            iiPrimary.Instrument = (oRead.Item("Name") & "")
            iiPrimary.Primary = True
            ' Each flag column is on only when it equals SQL_TRUE; any other value, including an
            ' empty one, turns it off.
            iiPrimary.CanRelease = IIf(oRead.Item("CanRelease") = SQL_TRUE, True, False)

            bCanRelease = iiPrimary.CanRelease 'For backwards compatibility

            tabMain.PageVisible = IIf(oRead.Item("ShowMainTab") = SQL_TRUE, True, False)
            tabFees.PageVisible = IIf(oRead.Item("ShowFeeTab") = SQL_TRUE, True, False)
            tabRelating.PageVisible = IIf(oRead.Item("ShowRelatingTab") = SQL_TRUE, True, False)
            tabLegal.PageVisible = IIf(oRead.Item("ShowLegalsTab") = SQL_TRUE, True, False)
            tabExtended.PageVisible = IIf(oRead.Item("ShowExtendedTab") = SQL_TRUE, True, False)
            tabAssessors.PageVisible = IIf(oRead.Item("ShowAssessorTab") = SQL_TRUE, True, False)
            tabCollateral.PageVisible = IIf(oRead.Item("ShowCollateralTab") = SQL_TRUE, True, False)

            sParty = oRead.Item("Party1") & ""
            ' Blank party names fall back to "Grantor" and "Grantee".
            If sParty = "" Then sParty = "Grantor"
            pleGrantors.Caption = sParty

            sParty = oRead.Item("Party2") & ""
            If sParty = "" Then sParty = "Grantee"
            pleGrantees.Caption = sParty

            LoadCustomFields()

        End If

        oRead.Close()
        cmd.Dispose()
        db.Close()
        db.Dispose()

    End Sub

    ''' <summary>
    ''' Does nothing when no instrument is chosen or the form came from the validation queue.
    ''' </summary>
    Public Sub UpdateAutoBook()

        If cboInstrument.SelectedIndex = -1 Or OpenedFrom = DocOpenSource.ValidationQueue Then Exit Sub

        Dim lInstrument As Long = CLng(Val(cboInstrument.SelectedValue.ToString))

        If UseAutoBook(lInstrument) Then

            ' Auto-book instruments fill the book from GetBookType and lock both boxes, with the
            ' placeholder in the page box.
            txtBook.Text = GetBookType(lInstrument)
            txtBook.Enabled = False
            txtPage.Enabled = False
            txtPage.Text = "<- auto ->"

        Else
            txtBook.Enabled = True
            txtPage.Enabled = True
            ' When auto-book is turned off, the boxes are cleared only if they still hold the
            ' placeholder, so a book and page typed by hand are kept.
            If txtPage.Text = "<- auto ->" Then
                txtBook.Text = ""
                txtPage.Text = ""
            End If
        End If
    End Sub

    Public Sub SetAutoDocMode(ByVal bEnabled As Boolean)

        If bEnabled Then
            txtDocID.Enabled = False
            txtDocID.Text = "<- auto ->"
        Else
            txtDocID.Enabled = True
            txtDocID.Text = ""
        End If

    End Sub

    Public Function UseAutoDoc() As Boolean
        Dim cmd As New OleDbCommand

        cmd.Connection = conMain
        Dim sSQL As String = "SELECT UseAutoNumber FROM Departments WHERE DeptID = " & CurrentUser.CurrentDeptID
        cmd.CommandText = sSQL
        ' The department's UseAutoNumber value must equal SQL_TRUE; anything else means manual
        ' numbering.
        If cmd.ExecuteScalar = SQL_TRUE Then
            UseAutoDoc = True
        Else
            UseAutoDoc = False
        End If
        cmd.Dispose()

    End Function

    Private Sub txtRecordTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRecordTime.Leave
        txtRecordTime.Text = AutoFormatTime(txtRecordTime.Text)
    End Sub

    Private Sub frmDocument_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim bForceCancel As Boolean = False
        Dim iRes As MsgBoxResult

        If bDirty Then
            ' MessageBox.Show returns a DialogResult, compared here with MsgBoxResult members that
            ' share the same numbers (Yes 6, No 7, Cancel 2).
            iRes = MessageBox.Show("Do you want to save the changes you made to this document?", "Save changes?", _
                                        MessageBoxButtons.YesNoCancel, _
                                        MessageBoxIcon.Exclamation, _
                                        MessageBoxDefaultButton.Button1)

            Select Case iRes
                Case MsgBoxResult.Yes
                    ' A failed save keeps the form open so no edits are lost.
                    If SaveDoc() = False Then e.Cancel = True

                Case MsgBoxResult.No
                    ' The edits are dropped and the form closes, so a workflow document is checked
                    ' back in, as CancelDoc does.
                    If FromWorkflow Then CheckinDoc(lDocID)

                Case MsgBoxResult.Cancel
                    ' Cancel keeps the form open, and the document stays checked out for editing.
                    e.Cancel = True
            End Select
            ' Records whether the close was cancelled, so cleanup runs only when the form really
            ' closes.
            bForceCancel = e.Cancel
        End If

        If bForceCancel = False Then

            SaveListViewSettings(lvwLegals, "DocLegals")

            DeleteTempImages()

        End If

    End Sub

    ''' <summary>
    ''' Each file that cannot be deleted is logged and the loop goes on. The list is cleared either
    ''' way, so failed files are not tried again.
    ''' </summary>
    Public Sub ProcessImagesToDelete()
        Dim sFilename As String

        For Each sFilename In colImagesToDelete
            Try
                File.Delete(sFilename)
            Catch ex As Exception
                LogEvent("Couldn't delete image", "Temporary image " & _
                    sFilename & " could not be deleted.", _
                    EventLogItemType.Document, lDocID)
            End Try
        Next
        colImagesToDelete.Clear()
    End Sub

    Private Sub cboInstrument_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboInstrument.KeyDown
        If e.Control = True And e.KeyCode = Keys.Enter Then
            MatchInstrumentCode()
        End If
    End Sub

    ''' <summary>
    ''' When autocomplete has selected appended text, only the typed part before the selection is
    ''' used as the code. If "WD" was typed and the rest is highlighted, the code is "WD". A match
    ''' replaces the text and selects all of it.
    ''' </summary>
    Public Sub MatchInstrumentCode()
        Dim ii As InstrumentInfo
        Dim sCode As String

        If cboInstrument.SelectionLength > 0 Then
            sCode = cboInstrument.Text.Substring(0, cboInstrument.SelectionStart)
        Else
            sCode = cboInstrument.Text
        End If

        If sCode <> "" Then
            ii = GetInstrumentByCode(sCode)
            ' An empty instrument name from the lookup means no match, and the text is left as
            ' typed.
            If ii.Instrument <> "" Then
                cboInstrument.Text = ii.Instrument
                cboInstrument.SelectionStart = 0
                cboInstrument.SelectionLength = ii.Instrument.Length
            End If
        End If
    End Sub

    Private Sub cboInstrument_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboInstrument.Leave
        ' Text that does not select a list entry is tried as an instrument code first.
        If cboInstrument.SelectedIndex < 0 Then
            MatchInstrumentCode()
        End If

        ' In the validation queue, a rekeyed "inst" field that differs from the validated
        ' instrument asks the user to confirm or override. Cancelling puts focus back and leaves
        ' the field not valid.
        If OpenedFrom = DocOpenSource.ValidationQueue And Not mValidator Is Nothing Then
            If mValidator.RekeyFields.ContainsKey("inst") Then
                Dim vi As ValidationInfo = mValidator.RekeyFields.Item("inst")
                If cboInstrument.Text <> mValidator.Instrument Then
                    'Prompt to go ahead with this change and override the validation
                    Dim frmV As New frmValidate
                    frmV.OldValue = mValidator.Instrument
                    frmV.NewValue = cboInstrument.Text
                    If frmV.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                        cboInstrument.Text = frmV.SelectedValue
                        cboInstrument.BackColor = Nothing
                        vi.Overridden = frmV.Override
                        vi.Valid = True
                    Else
                        cboInstrument.Focus()
                    End If
                Else
                    vi.Valid = True
                    cboInstrument.BackColor = Nothing
                End If
                ' The updated flags are written back under the same key so the dictionary holds
                ' them.
                mValidator.RekeyFields.Item("inst") = vi
            End If
        End If

    End Sub

    ''' <summary>
    ''' Removes the selected related items, then renumbers the rest as 1..n in both the Tag and the
    ''' fifth column. With sorts 1, 2, 3, 4 and item 2 deleted, the rest become 1, 2, 3.
    ''' </summary>
    Public Sub DeleteRelateTo()
        Dim lviSelected As New Collection
        Dim l As Integer = 0

        Dim lvi As ListViewItem

        ' The selection is copied first, because removing items changes SelectedItems while it is
        ' being looped over.
        For Each lvi In lvwRelateTo.SelectedItems
            lviSelected.Add(lvi)
        Next

        ' BeginUpdate holds off redrawing until EndUpdate, so the list repaints once after all
        ' removals and renumbering.
        lvwRelateTo.BeginUpdate()

        For Each lvi In lviSelected
            lvi.Remove()
        Next

        Dim rdi As RelatedDocInfo

        For Each lvi In lvwRelateTo.Items
            l += 1
            ' rdi is changed and then assigned back to the Tag so the item keeps the new Sort.
            rdi = lvi.Tag
            rdi.Sort = l
            lvi.SubItems(4).Text = l
            lvi.Tag = rdi
        Next

        lvwRelateTo.EndUpdate()
    End Sub

    Private Sub miRelatedDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRelatedDelete.Click
        DeleteRelateTo()
    End Sub

    Private Sub btnDeleteRelated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DeleteRelateTo()
    End Sub

    Private Sub miRelatedNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRelatedNew.Click
        AddRelated()
    End Sub

    Private Sub lglGrid_ValueChanged() Handles lglGrid.ValueChanged
        ' Keeps the legal text box equal to the grid's current value.
        txtLegal.Text = lglGrid.Value
    End Sub

    ''' <summary>
    ''' Runs a named tool command; unknown names are ignored.
    ''' </summary>
    Public Sub ToolCode(ByVal sCommand As String)
        Select Case sCommand
            Case "DocumentReport"
                ' The report is built for the current lDocID and shown in a preview window that is
                ' a sibling MDI child.
                Me.Cursor = Cursors.WaitCursor
                Dim rpt As New rptDocument
                Dim frmP As New frmPreview
                rpt.PrepareReport(lDocID)
                rpt.Run()
                frmP.arView.Document = rpt.Document
                frmP.Text = "Document Report Preview"
                frmP.MdiParent = Me.MdiParent
                frmP.Show()
                Cursor = Cursors.Default

            Case "SaveDefaultZoom"
                SaveDefaultZoom()

            Case "F5"
                tabSections.SelectedTabPage = tabMain

            Case "ShowGovLots"
                Dim frmGov As New frmGovernmentLotLookup
                frmGov.Show(Me)
                ' bUseSTR picks the argument order and caption labels used for the lookup of the
                ' three location boxes.
                If bUseSTR Then
                    frmGov.GovLotLookup.ShowTemplate(txtRge.Text, txtSec.Text, Val(txtTwp.Text))
                    frmGov.lblCaption.Text = "Section: " & txtTwp.Text & _
                        ", Township: " & txtRge.Text & _
                        ", Range: " & txtSec.Text
                Else
                    frmGov.GovLotLookup.ShowTemplate(txtTwp.Text, txtRge.Text, txtSec.Text)
                    frmGov.lblCaption.Text = "Township: " & txtTwp.Text & _
                        ", Range: " & txtRge.Text & _
                        ", Section: " & txtSec.Text
                End If

        End Select

    End Sub

End Class
End Namespace
