' Builds a document report for either the document open in the main window or a range of documents
' chosen by record date or document number. The preview button checks the inputs, locks the form
' and calls DoReport, which gets document IDs from GetDocList, renders each one separately and
' merges the pages into one preview. GetDocList reads the form's radio buttons and text boxes
' directly, and the current-document ID it uses is stored in iDocID by the Load handler. After the
' preview opens, the form closes itself.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmDocumentReport
    ''' <summary>
    ''' ID of the active document window, set in the Load handler; it stays 0 when no document
    ''' window was active at load.
    ''' </summary>
    Dim iDocID As Integer

    ''' <summary>
    ''' The query runs only in range mode; in current-document mode the table holds the single
    ''' stored iDocID and the database is not opened.
    ''' </summary>
    Public Function GetDocList() As DataTable
        Dim sCurDocNumber As String
        '**************************************************
        '
        '   Name: GetDocList
        ' Inputs: None
        ' Return: DataTable
        'Comments: Returns a datatable with just one column: DocID containing
        '          the ID of each doc in the recordset.
        '**************************************************
        Dim cn As OleDbConnection = New OleDbConnection()
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand()
        Dim dr As OleDb.OleDbDataReader
        Dim sSQL As String
        Dim sWhere As String
        Dim sJoin As String
        Dim sDocStart As String
        Dim sDocEnd As String
        Dim dDateEnd As Date
        Dim dDateStart As Date
        Dim drData As DataRow
        Dim dtReturn As DataTable
        Dim bFound As Boolean

        sWhere = ""

        sCurDocNumber = ""

        sSQL = ""

        sJoin = ""
        'Create a data table to store desired indexes
        dtReturn = New DataTable
        dtReturn.Columns.Add("DocID")

        If (radDocRange.Checked) Then 'Determine document order by range.
            ' A date range wins if either date box parses; the number boxes are then ignored even
            ' if filled.
            If (IsDate(txtDateStart.Text) Or IsDate(txtDateEnd.Text)) Then
                'Using date range

                If (IsDate(txtDateStart.Text)) Then
                    dDateStart = DateValue(txtDateStart.Text)
                Else
                    ' A far-past lower bound, so an end date on its own selects everything up to
                    ' that day.
                    dDateStart = DateValue("1/1/1700")
                End If

                If (IsDate(txtDateEnd.Text)) Then
                    dDateEnd = DateValue(txtDateEnd.Text)
                Else
                    ' A missing end date means today, so a start date on its own runs up to the
                    ' present day.
                    dDateEnd = Now().Date
                End If

                ' One day is added so that records timed later on the end date still fall in
                ' range. The test is <, so a record at exactly midnight of the following day is
                ' left out.
                dDateEnd = DateAdd(DateInterval.Day, 1, dDateEnd)

                ' The dates go into the SQL text as strings between DT markers, and the whole
                ' statement is passed through SQLCompat before it runs.
                sWhere = "Documents.RecordDateTime >= <DT>" & dDateStart.ToString & "</DT> AND Documents.RecordDateTime < <DT>" & dDateEnd.ToString() & "</DT> "
            Else
                'Use document Number range

                If (txtDocStart.Text <> "") Then
                    ' Document numbers are bound as text, so the range compares as the database
                    ' column's type decides.
                    sDocStart = txtDocStart.Text

                    If (txtDocEnd.Text <> "") Then
                        sDocEnd = txtDocEnd.Text
                    Else
                        ' A blank end number turns the range into one number, e.g. start 100 and
                        ' no end gives 100 to 100.
                        sDocEnd = sDocStart
                    End If

                    ' OleDb binds ? placeholders by position, so the start value must be added
                    ' before the end value; the parameter names are not used for matching.
                    sWhere = "Documents.DocNumber >= ? AND Documents.DocNumber <= ? "
                    cmd.Parameters.AddWithValue("@DocStart", sDocStart)
                    cmd.Parameters.AddWithValue("@DocEnd", sDocEnd)
                Else
                    ' No start number and no valid date gives an empty table, which DoReport
                    ' reports as no documents.
                    Return dtReturn
                End If
            End If

            sSQL = "SELECT Documents.DocID " & "FROM Documents " & sJoin & _
                    "WHERE " & sWhere


            Debug.WriteLine(SQLCompat(sSQL))

            cn.ConnectionString = modMain.DBConStr
            cn.Open()
            cmd.Connection = cn
            cmd.CommandText = SQLCompat(sSQL)

            dr = cmd.ExecuteReader

            ' Rows are copied in reader order, one DocID per row, and that order sets the page
            ' order of the final report.
            bFound = dr.Read()

            Do While bFound = True
                'Add document number to the data table
                drData = dtReturn.NewRow
                drData("DocID") = dr("DocID")
                dtReturn.Rows.Add(drData)

                bFound = dr.Read()
            Loop

            dr.Close()
            cmd.Dispose()
            cn.Close()
            cn.Dispose()
        Else
            ' Current-document mode: a single row holding the ID captured when the form loaded.
            drData = dtReturn.NewRow
            drData("DocID") = iDocID
            dtReturn.Rows.Add(drData)
        End If

        Return dtReturn

    End Function

    Public Sub DoReport()
        Dim dtDocs As DataTable
        Dim frm As frmPreview
        Dim dr As DataRow
        Dim rptDoc As rptDocument
        Dim rptFinal As rptBlank

        rptFinal = New rptBlank
        frm = New frmPreview

        ' Starts the merged report with no pages, so it holds only the pages added below.
        rptFinal.Document.Pages.Clear()

        dtDocs = GetDocList()

        If (dtDocs.Rows.Count > 0) Then
            For Each dr In dtDocs.Rows
                ' Each document gets its own report instance, run before its pages are appended,
                ' so every document starts on fresh pages.
                rptDoc = New rptDocument
                rptDoc.bRelatedSort = chkGroupRelated.Checked
                rptDoc.PrepareReport(CInt(dr("DocID")))
                rptDoc.Run()
                rptFinal.Document.Pages.AddRange(rptDoc.Document.Pages)
            Next

            frm.arView.Document = rptFinal.Document
            frm.Text = "Document Report Preview"
            frm.MdiParent = MainForm
            frm.Show()
        Else
            ' Reached for an empty range or an empty query result; no preview form is shown in
            ' that case.
            MessageBox.Show("There are no documents in the selected range")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub txtDateStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateStart.Leave
        txtDateStart.Text = AutoFormatDate(txtDateStart.Text)
    End Sub

    Private Sub txtDateEnd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateEnd.LostFocus
        txtDateEnd.Text = AutoFormatDate(txtDateEnd.Text)
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Me.Cursor = Cursors.WaitCursor

        ' Lets the wait cursor paint before the blocking work starts.
        Application.DoEvents()

        If (radDocRange.Checked = True) Then
            ' And binds tighter than Or, so this rejects a blank start in both boxes or a blank
            ' end in both boxes; e.g. a start date with no end date and no end number is refused
            ' here.
            If (txtDateStart.Text = "" And txtDocStart.Text = "" Or txtDateEnd.Text = "" And txtDocEnd.Text = "") Then
                MsgBox("Please enter a number or date range")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        ' The form is not unlocked afterwards because it closes once the preview is shown.
        SetFormLockedState(True)
        DoReport()
        Me.Cursor = Cursors.Default

        Application.DoEvents()

        Me.Close()
    End Sub

    Private Sub frmDocumentReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click

    End Sub

    Private Sub frmDocumentReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim frmDoc As frmDocument
        Dim frmMain As frmMain

        frmMain = CType(MainForm, frmMain)

        ' The active child is recognized by its Name; only then is its document ID kept and the
        ' current-document option offered.
        If (frmMain.ActiveMdiChild IsNot Nothing AndAlso frmMain.ActiveMdiChild.Name = "frmDocument") Then
            'Document is open
            frmDoc = CType(frmMain.ActiveMdiChild, frmDocument)
            radCurrentDoc.Enabled = True
            iDocID = CInt(frmDoc.lDocID)
        Else
            'Document not open
            radCurrentDoc.Enabled = False
            radCurrentDoc.Checked = False
            ' Without an open document the form is forced into range mode.
            radDocRange.Checked = True
        End If

        ' Keeps the range group boxes in step with the radio button at start; the CheckedChanged
        ' handler keeps them in step afterwards.
        gbDateRange.Enabled = radDocRange.Checked
        gbNumberRange.Enabled = radDocRange.Checked
    End Sub

    Public Sub SetFormLockedState(ByVal Locked As Boolean)
        'This sub is used to disable the form so the user cannot interact
        'with it during a time-consuming operation such as creating a report.
        'By doing this, an exception is avoided in the event that the user
        'closes the form with it is trying to save data to it.

        Dim bEnabled As Boolean
        bEnabled = Not (Locked)

        radCurrentDoc.Enabled = bEnabled
        radDocRange.Enabled = bEnabled
        txtDateEnd.Enabled = bEnabled
        txtDateStart.Enabled = bEnabled
        txtDocEnd.Enabled = bEnabled
        txtDocStart.Enabled = bEnabled

        chkGroupRelated.Enabled = bEnabled
        btnCancel.Enabled = bEnabled
        btnPreview.Enabled = bEnabled

        ' Pumps messages so the disabled state is drawn before the long report work blocks the UI
        ' thread.
        Application.DoEvents()
    End Sub

    Private Sub radDocRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDocRange.CheckedChanged
        gbDateRange.Enabled = radDocRange.Checked
        gbNumberRange.Enabled = radDocRange.Checked
    End Sub
End Class
End Namespace
