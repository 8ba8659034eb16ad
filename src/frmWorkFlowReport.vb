' A Windows form that collects a date range, a user and a workflow task, then builds a summary or
' a detail workflow report and shows it in a preview window. On load it fills the user and task
' lists from the database. Selection handlers keep the user name and task in form fields, and
' those fields become the report's filters. The date, user and task choices also become a criteria
' line printed on the report. While a report is built the form's controls are disabled; they are
' re-enabled the next time the form is activated.
Namespace BrateNo
Public Class frmWorkFlowReport
    ''' <summary>
    ''' User name without its bracketed full name, set by LoadLookups or the user selection handler
    ''' and passed to the report as its user filter.
    ''' </summary>
    Dim sUser As String
    ''' <summary>
    ''' Task text from the last task selection, passed to the report as its task filter.
    ''' </summary>
    Dim sTask As String
    ''' <summary>
    ''' Set this before the form loads: when True, the user list is fixed to the current user and
    ''' cannot be changed.
    ''' </summary>
    Public bCurrentUser As Boolean
    ''' <summary>
    ''' Builds the detail report and opens it in a preview window that is a child of MainForm.
    ''' </summary>
    Public Sub DoDetailReport()
        Dim report As New rptWorkflowDetails
        Dim view As New frmPreview(Me)
        Dim pages As New rptBlank
        Dim dtStart, dtEnd As Date
        Dim sWhere As String
        Dim sUser As String
        Dim sTask As String

        dtStart = deStartDate.DateTime
        dtEnd = deEndDate.DateTime

        ' The criteria line ends up as the date range, then "; User: name" or "; All Users", then
        ' "; Task: name" or "; All Tasks".
        sWhere = "By Date Range: " & dtStart.ToShortDateString & " - " & dtEnd.ToShortDateString

        sUser = Me.cboUsers.Text
        sTask = Me.cboTask.Text

        If sUser <> "All Users" Then
            sUser = "; User: " & sUser
        Else
            sUser = "; All Users"
        End If

        sWhere = sWhere & sUser

        If sTask <> "All Tasks" Then
            sTask = "; Task: " & sTask
        Else
            sTask = "; All Tasks"
        End If

        sWhere = sWhere & sTask

        ' The report pages are copied into the blank report's document, and that document is what
        ' the preview displays.
        pages.Document.Pages.Clear()
        ' The filters come from the form fields, not from the locals above; the locals only build
        ' the criteria text.
        report.sUser = Me.sUser
        report.sTask = Me.sTask
        report.LoadData(dtStart, dtEnd)
        report.CriteriaString = sWhere
        report.Run()
        pages.Document.Pages.AddRange(report.Document.Pages)
        view.arView.Document = pages.Document
        view.Text = "Workflow Details Report"
        view.MdiParent = MainForm
        view.Show()
    End Sub
    ''' <summary>
    ''' Builds the summary statistics report in the same way DoDetailReport builds the detail
    ''' report, using a different report type and window title.
    ''' </summary>
    Public Sub DoReport()
        Dim report As New rptWorkFlow
        Dim view As New frmPreview(Me)
        Dim pages As New rptBlank
        Dim dtStart, dtEnd As Date
        Dim sWhere As String
        Dim sUser As String
        Dim sTask As String

        dtStart = deStartDate.DateTime
        dtEnd = deEndDate.DateTime

        sWhere = "By Date Range: " & dtStart.ToShortDateString & " - " & dtEnd.ToShortDateString

        sUser = Me.cboUsers.Text
        sTask = Me.cboTask.Text

        If sUser <> "All Users" Then
            sUser = "; User: " & sUser
        Else
            sUser = "; All Users"
        End If

        sWhere = sWhere & sUser

        If sTask <> "All Tasks" Then
            sTask = "; Task: " & sTask
        Else
            sTask = "; All Tasks"
        End If

        sWhere = sWhere & sTask

        pages.Document.Pages.Clear()
        report.sUser = Me.sUser
        report.sTask = Me.sTask
        report.LoadData(dtStart, dtEnd)
        report.CriteriaString = sWhere
        report.Run()
        pages.Document.Pages.AddRange(report.Document.Pages)
        view.arView.Document = pages.Document
        view.Text = "Workflow Statistics Report"
        view.MdiParent = MainForm
        view.Show()
    End Sub
    ''' <summary>
    ''' Turns a shorthand date entry into MM/dd/yyyy text, and returns an empty string for empty
    ''' input.
    ''' </summary>
    Public Function AutoFormatDate(ByVal sIn As String) As String
        Dim sResult As String = ""
        Dim dtNow As Date
        If sIn = "" Then
            Return sResult
        End If
        Select Case sIn.ToUpper
            Case "T", "TODAY"
                dtNow = Now
                sResult = dtNow.ToShortDateString
            Case "Y", "YESTERDAY"
                dtNow = Now
                sResult = dtNow.AddDays(-1).ToShortDateString
            Case "SUN"
                dtNow = Now
                ' DayOfWeek counts from Sunday = 0, so each weekday code gives that day in the
                ' current Sunday-to-Saturday week. For example, "MON" entered on a Wednesday (3)
                ' adds 1 - 3 = -2 days.
                sResult = dtNow.AddDays(0 - (Now.DayOfWeek)).ToShortDateString
            Case "MON"
                dtNow = Now
                sResult = dtNow.AddDays(1 - (Now.DayOfWeek)).ToShortDateString
            Case "TUE"
                dtNow = Now
                sResult = dtNow.AddDays(2 - (Now.DayOfWeek)).ToShortDateString
            Case "WED"
                dtNow = Now
                sResult = dtNow.AddDays(3 - (Now.DayOfWeek)).ToShortDateString
            Case "THU"
                dtNow = Now
                sResult = dtNow.AddDays(4 - (Now.DayOfWeek)).ToShortDateString
            Case "FRI"
                dtNow = Now
                sResult = dtNow.AddDays(5 - (Now.DayOfWeek)).ToShortDateString
            Case "SAT"
                dtNow = Now
                sResult = dtNow.AddDays(6 - (Now.DayOfWeek)).ToShortDateString
        End Select
        ' Input containing a slash is parsed as a date, and any parse error is ignored. Keywords
        ' such as "SUN" have no slash and are not 4, 6 or 8 characters long, so the result set
        ' above is kept.
        If InStr(1, sIn, "/") > 0 Then
            Try
                sResult = CDate(sIn)
            Catch ex As Exception

            End Try
        Else
            ' Digit entries are split as MMDD plus the current year, as MMDDYY, or as MMDDYYYY.
            If Len(sIn) = 4 Then
                sResult = Mid(sIn, 1, 2) & "/" & Mid(sIn, 3, 2) & "/" & Str(Year(Today()))
            ElseIf Len(sIn) = 6 Then
                sResult = Mid(sIn, 1, 2) & "/" & Mid(sIn, 3, 2) & "/" & Mid(sIn, 5, 2)
            ElseIf Len(sIn) = 8 Then
                sResult = Mid(sIn, 1, 2) & "/" & Mid(sIn, 3, 2) & "/" & Mid(sIn, 5, 4)
            End If
        End If
        ' If the result is not a valid date, the function ends without a Return, so the caller
        ' gets Nothing.
        If IsDate(sResult) Then
            Return Format(DateValue(sResult), "MM/dd/yyyy")
        End If
    End Function

    Private Sub txtStartDate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartDate.Leave
        txtStartDate.Text = AutoFormatDate(txtStartDate.Text)
    End Sub

    Private Sub txtEndDate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEndDate.Leave
        txtEndDate.Text = AutoFormatDate(txtEndDate.Text)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Locks the form, builds the report picked by the radio button, then hides this form once the
    ''' preview is open.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Me.Cursor = Cursors.WaitCursor
        SetFormLockState(True)
        If radSummary.Checked = True Then
            DoReport()
        Else
            DoDetailReport()
        End If
        Me.Cursor = Cursors.Default
        Me.Hide()
    End Sub
    Private Sub frmWorkFlowReport_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        SetFormLockState(False)
    End Sub
    ''' <summary>
    ''' DoEvents lets the enabled and disabled look repaint before a report build keeps the UI
    ''' thread busy.
    ''' </summary>
    Public Sub SetFormLockState(ByVal Locked As Boolean)
        Dim bState As Boolean = Not Locked
        gbFormat.Enabled = bState
        gbRecordDate.Enabled = bState
        GroupBox1.Enabled = bState
        btnClose.Enabled = bState
        btnPreview.Enabled = bState
        Application.DoEvents()
    End Sub
    Private Sub frmWorkFlowReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The range starts on the first day of the current month and ends today.
        deStartDate.Text = DateSerial(Year(DateValue(Now())), Month(DateValue(Now())), 1)
        deEndDate.Text = DateValue(Now())
        LoadLookups()

        ' LoadLookups must run first, because it fills the lists and sets the current user's text
        ' before this check.
        If bCurrentUser = True Then
            cboUsers.Enabled = False
        Else
            cboUsers.Text = "All Users"
        End If
        cboTask.Text = "All Tasks"
    End Sub
    Public Sub LoadLookups()
        Dim conSearch As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim sSQL As String
        Dim rs As OleDb.OleDbDataReader = Nothing

        conSearch.ConnectionString = DBConStr
        Try
        conSearch.Open()

        cmd.Connection = conSearch

        ' Lists only users enabled for workflow. Each item shows "UserName [FullName]" and holds
        ' the UserID as its value; "All Users" is added first as a plain string.
        sSQL = "SELECT * FROM Users WHERE WorkflowEnabled = <TRUE /> ORDER BY UserName"

        cmd.CommandText = SQLCompat(sSQL)
        rs = cmd.ExecuteReader

        cboUsers.Items.Add("All Users")

        While rs.Read

            cboUsers.Items.Add(New NameValuePair(rs.Item("UserName") & " [" & rs.Item("FullName") & "]", rs.Item("UserID") & ""))

        End While

        If Me.bCurrentUser = True Then
            cboUsers.Text = CurrentUser.UserName & " [" & CurrentUser.FullName & "]"
            sUser = cboUsers.Text
            ' Keeps only the text before the last "[", so an item such as "abc [Full Name]" gives
            ' "abc".
            If sUser.Contains("[") Then
                sUser = Trim(sUser.Substring(0, sUser.LastIndexOf("["))) & ""
            End If

        End If

        rs.Close()

        cboUsers.DisplayMember = "Name"
        cboUsers.ValueMember = "Value"

        sSQL = "SELECT * FROM WorkflowTasks ORDER BY ReportSort"

        cmd.CommandText = sSQL
        rs = cmd.ExecuteReader
        cboTask.Items.Add("All Tasks")
        While rs.Read
            cboTask.Items.Add(New NameValuePair(rs.Item("TaskName"), rs.Item("taskID") & ""))
        End While

        rs.Close()

        cboTask.DisplayMember = "Name"
        cboTask.ValueMember = "Value"
        Finally
            ' Runs on success or failure, so the reader is closed and the connection disposed even
            ' when a query throws.
            If rs IsNot Nothing Then rs.Close()
            conSearch.Dispose()
        End Try
    End Sub

    Private Sub cboUsers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUsers.Click

    End Sub

    ''' <summary>
    ''' Refreshes the user filter field whenever the selection changes, using the same bracket
    ''' stripping as LoadLookups.
    ''' </summary>
    Private Sub cboUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUsers.SelectedIndexChanged
        sUser = cboUsers.Text
        If sUser.Contains("[") Then
            sUser = Trim(sUser.Substring(0, sUser.LastIndexOf("["))) & ""
        End If

    End Sub

    Private Sub cboUsers_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUsers.TextChanged

    End Sub

    Private Sub cboTask_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTask.SelectedIndexChanged
        sTask = cboTask.Text
    End Sub
End Class
End Namespace
