' Collects report criteria and produces one of three mortgage registration reports (annual,
' quarterly summary or detail), each shown in a new frmPreview window. On load the option radios
' and time boxes are registered with a ControlStateSerialization object, and any state saved for
' the current user under "mrr_state" is restored; Preview saves that state back before it runs
' anything. The radio CheckedChanged handlers cascade into one another and into SetControlStatus,
' which fills the date and time boxes from the chosen preset. Each report method computes
' dtDateStart and dtDateEnd, passes them to the report's LoadData, runs the report and hands its
' Document to the preview.
Imports System.Data
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmMortgageRegistrationReport
    ''' <summary>
    ''' Form-level rather than local, so they keep the range from the last report call;
    ''' DoDetailReport only overwrites them when the matching text box holds a date.
    ''' </summary>
    Private dtDateStart As Date
    Private dtDateEnd As Date

    ''' <summary>
    ''' Serializes the state of the controls added in the Load handler to a string (GetState) and
    ''' reapplies such a string (SetState).
    ''' </summary>
    Private css As New ControlStateSerialization
    ''' <summary>
    ''' Criteria text passed to the detail report; set by DoDetailReport and DoQuarterlySummary, not
    ''' by DoReport.
    ''' </summary>
    Private sCriteria As String

#Region "Procedures"
    ''' <summary>
    ''' Fills cboYear with each distinct year found in Documents.RecordDateTime, newest first; the
    ''' SQL goes through SQLCompat before it is executed.
    ''' </summary>
    Public Sub LoadYears()
        Dim cn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim sSQL As String
        Dim recDocs As OleDbDataReader
        Dim dtYear As DataTable
        Dim objAdp As OleDbDataAdapter
        Dim objRow As DataRow

        cn = New OleDbConnection
        cmd = New OleDbCommand
        dtYear = New DataTable
        objAdp = New OleDbDataAdapter

        cn.ConnectionString = DBConStr
        cn.Open()
        cmd.Connection = cn

        sSQL = "SELECT DISTINCT YEAR(RecordDateTime) AS RecYear FROM Documents ORDER BY RecYear DESC"
        cmd.CommandText = SQLCompat(sSQL)
        Debug.WriteLine(SQLCompat(sSQL))
        objAdp.SelectCommand = cmd
        ' The connection is already open, so Fill leaves it open; it is released by the Dispose
        ' calls below.
        objAdp.Fill(dtYear)
        cboYear.DataSource = dtYear
        ' No ValueMember is set, so cboYear.Text is the year as displayed, which
        ' DoQuarterlySummary splices into a date string.
        cboYear.DisplayMember = "RecYear"
        cmd.Dispose()
        cn.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a twelve-row table of month numbers and English month names for cboMonthStart; the
    ''' typed Integer column converts the string values such as "3" to numbers.
    ''' </summary>
    Public Sub LoadStartMonths()
        Dim dt As DataTable
        Dim objRow As DataRow

        dt = New DataTable
        dt.Columns.Add("MonthValue", GetType(Integer))
        dt.Columns.Add("MonthName")
        objRow = dt.NewRow
        objRow("MonthValue") = "1"
        objRow("MonthName") = "January"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "2"
        objRow("MonthName") = "February"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "3"
        objRow("MonthName") = "March"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "4"
        objRow("MonthName") = "April"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "5"
        objRow("MonthName") = "May"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "6"
        objRow("MonthName") = "June"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "7"
        objRow("MonthName") = "July"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "8"
        objRow("MonthName") = "August"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "9"
        objRow("MonthName") = "September"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "10"
        objRow("MonthName") = "October"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "11"
        objRow("MonthName") = "November"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "12"
        objRow("MonthName") = "December"
        dt.Rows.Add(objRow)

        cboMonthStart.DataSource = dt
        ' Because MonthName is displayed, cboMonthStart.Text is a name such as "April", which
        ' DoQuarterlySummary parses as part of a date.
        cboMonthStart.DisplayMember = "MonthName"
        cboMonthStart.ValueMember = "MonthValue"
    End Sub

    ''' <summary>
    ''' Builds its own copy of the month table instead of sharing the start table; two combo boxes
    ''' bound to one DataTable on the same form share a currency manager, so choosing a month in one
    ''' would move the other.
    ''' </summary>
    Public Sub LoadEndMonths()

        Dim dt As DataTable
        Dim objRow As DataRow

        dt = New DataTable
        dt.Columns.Add("MonthValue", GetType(Integer))
        dt.Columns.Add("MonthName")
        objRow = dt.NewRow
        objRow("MonthValue") = "1"
        objRow("MonthName") = "January"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "2"
        objRow("MonthName") = "February"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "3"
        objRow("MonthName") = "March"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "4"
        objRow("MonthName") = "April"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "5"
        objRow("MonthName") = "May"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "6"
        objRow("MonthName") = "June"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "7"
        objRow("MonthName") = "July"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "8"
        objRow("MonthName") = "August"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "9"
        objRow("MonthName") = "September"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "10"
        objRow("MonthName") = "October"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "11"
        objRow("MonthName") = "November"
        dt.Rows.Add(objRow)
        objRow = dt.NewRow
        objRow("MonthValue") = "12"
        objRow("MonthName") = "December"
        dt.Rows.Add(objRow)

        cboMonthEnd.DataSource = dt
        cboMonthEnd.DisplayMember = "MonthName"
        cboMonthEnd.ValueMember = "MonthValue"
    End Sub
    ''' <summary>
    ''' Passing True disables the options group and both buttons; DoEvents lets the form repaint the
    ''' change at once.
    ''' </summary>
    Public Sub SetFormLockState(ByVal Locked As Boolean)
        Dim state As Boolean = Not Locked

        gbOptions.Enabled = state
        btnCancel.Enabled = state
        btnPreview.Enabled = state

        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' The date and time boxes are editable only under the date-range option; the year presets fill
    ''' them instead.
    ''' </summary>
    Public Sub SetControlStatus()
        txtDateStart.Enabled = radDateRange.Checked
        txtDateEnd.Enabled = radDateRange.Checked
        txtStartTime.Enabled = radDateRange.Checked
        txtEndTime.Enabled = radDateRange.Checked

        ' Year to date runs from midnight on January 1 of the current year to today at the current
        ' time, with the time written in long or short form according to use_long_time_format.
        If radYearToDate.Checked Then 'fill in year to date parameters.
            txtDateStart.Text = DateSerial(Year(Now), 1, 1)
            If GetOption("use_long_time_format") = "yes" Then
                txtStartTime.Text = "12:00:00 AM"
            Else
                txtStartTime.Text = "12:00 AM"
            End If
            txtDateEnd.Text = DateValue(Now)
            If GetOption("use_long_time_format") = "yes" Then
                txtEndTime.Text = TimeValue(Now()).ToLongTimeString
            Else
                txtEndTime.Text = TimeValue(Now()).ToShortTimeString
            End If

        ElseIf radPreviousYear.Checked Then 'fill in previous year parameters.
            ' Previous year covers January 1 to December 31 of Year(Now) - 1, from midnight to the
            ' last minute (or second, in long format) of the day.
            txtDateStart.Text = DateSerial(Year(Now) - 1, 1, 1)
            If GetOption("use_long_time_format") = "yes" Then
                txtStartTime.Text = "12:00:00 AM"
            Else
                txtStartTime.Text = "12:00 AM"
            End If
            txtDateEnd.Text = DateSerial(Year(Now) - 1, 12, 31)
            If GetOption("use_long_time_format") = "yes" Then
                txtEndTime.Text = "11:59:59 PM"
            Else
                txtEndTime.Text = "11:59 PM"
            End If
        Else

        End If

    End Sub

    ''' <summary>
    ''' Annual report: only the date boxes are parsed, so the time boxes play no part here, and
    ''' DateTime.Parse throws if either box is not a valid date.
    ''' </summary>
    Public Sub DoReport()

        Dim frmTempPreview As frmPreview

        Dim rptTemp As New rptMortgageRegistration
        frmTempPreview = New frmPreview(Me)
        Dim sDate As String
        sDate = txtDateStart.Text
        dtDateStart = DateTime.Parse(sDate)

        sDate = txtDateEnd.Text
        dtDateEnd = DateTime.Parse(sDate)
        rptTemp.LoadData(dtDateStart, dtDateEnd)
        ' The report's year label comes from the start date, so under the previous-year preset it
        ' shows last year.
        rptTemp.txtYear.Text = Year(dtDateStart)
        rptTemp.sDate = txtCertDate.Text
        rptTemp.Run()
        Application.DoEvents()
        frmTempPreview.arView.Document = rptTemp.Document
        frmTempPreview.Text = "Mortgage Registration Preview"
        ' The preview becomes an MDI child of this form's owner.
        frmTempPreview.MdiParent = Me.Owner
        frmTempPreview.Show()
    End Sub

    ''' <summary>
    ''' Detail report: merges each date box with its time box, falling back to default times when a
    ''' time is blank or unparseable, then builds the criteria text from the result.
    ''' </summary>
    Public Sub DoDetailReport()
        Dim strTime As String
        Dim rptTemp As New rptMortgageRegistrationDetail
        Dim frmTempPreview As frmPreview

        frmTempPreview = New frmPreview(Me)
        ' When neither date box holds a date the whole block is skipped, and LoadData receives the
        ' range and criteria already held in the fields.
        If IsDate(txtDateStart.Text) Or IsDate(txtDateEnd.Text) Then
            If IsDate(txtDateStart.Text) Then
                If txtStartTime.Text <> "" Then
                    If GetOption("use_long_time_format") = "yes" Then
                        ' A parseable time is reformatted in the configured style; otherwise the
                        ' raw text is kept and tested below by prefixing a fixed date, and if that
                        ' still fails the time becomes midnight.
                        If IsDate(txtStartTime.Text) Then strTime = TimeValue(txtStartTime.Text).ToLongTimeString Else strTime = txtStartTime.Text
                        If Not IsDate("1/1/2000 " & strTime) Then
                            strTime = "12:00:00 AM"
                        End If
                    Else
                        If IsDate(txtStartTime.Text) Then strTime = TimeValue(txtStartTime.Text).ToShortTimeString Else strTime = txtStartTime.Text
                        If Not IsDate("1/1/2000 " & strTime) Then
                            strTime = "12:00 AM"
                        End If
                    End If
                Else
                    strTime = "12:00 AM"
                End If
                ' And rather than AndAlso, so both tests always run; TryParse with Nothing only
                ' checks parseability and discards the value.
                If txtDateStart.TextLength > 0 And DateTime.TryParse(strTime, Nothing) Then
                    If GetOption("use_long_time_format") = "yes" Then
                        ' The short date and formatted time are joined into one string and
                        ' converted to Date implicitly; for example a start time of "9:30 AM"
                        ' yields the start date at 09:30.
                        dtDateStart = DateTime.Parse(txtDateStart.Text).ToShortDateString & " " & DateTime.Parse(strTime).ToLongTimeString
                    Else
                        dtDateStart = DateTime.Parse(txtDateStart.Text).ToShortDateString & " " & DateTime.Parse(strTime).ToShortTimeString
                    End If
                Else
                    ' Fallback start far in the past, so the range has effectively no lower bound.
                    dtDateStart = "1/1/1700 12:00 AM"
                End If
            End If 'datestart isdate

            ' End defaults to the current moment, which stays in force when the end box does not
            ' hold a date.
            dtDateEnd = Now
            If IsDate(txtDateEnd.Text) Then
                If txtEndTime.Text <> "" Then
                    If GetOption("use_long_time_format") = "yes" Then
                        If IsDate(txtEndTime.Text) Then strTime = TimeValue(txtEndTime.Text).ToLongTimeString Else strTime = txtEndTime.Text
                        If Not IsDate("1/1/2000 " & strTime) Then
                            strTime = "11:59:59 PM"
                        End If
                    Else
                        If IsDate(txtEndTime.Text) Then strTime = TimeValue(txtEndTime.Text).ToShortTimeString Else strTime = txtEndTime.Text
                        If Not IsDate("1/1/2000 " & strTime) Then
                            strTime = "11:59 PM"
                        End If
                    End If
                Else
                    ' A blank end time always uses the short form, even when the long time format
                    ' is on.
                    strTime = "11:59 PM"
                End If

                If txtDateEnd.TextLength > 0 And DateTime.TryParse(strTime, Nothing) Then
                    If GetOption("use_long_time_format") = "yes" Then
                        dtDateEnd = DateTime.Parse(txtDateEnd.Text).ToShortDateString & " " & DateTime.Parse(strTime).ToLongTimeString
                    Else
                        dtDateEnd = DateTime.Parse(txtDateEnd.Text).ToShortDateString & " " & DateTime.Parse(strTime).ToShortTimeString
                    End If
                End If
            End If 'dateend
            ' The criteria text repeats the computed range, with times in the same long or short
            ' form as the inputs.
            If GetOption("use_long_time_format") = "yes" Then
                sCriteria = "By Date: " & dtDateStart.ToShortDateString & " " & dtDateStart.ToLongTimeString & " - " & dtDateEnd.ToShortDateString & " " & dtDateEnd.ToLongTimeString
            Else
                sCriteria = "By Date: " & dtDateStart.ToShortDateString & " " & dtDateStart.ToShortTimeString & " - " & dtDateEnd.ToShortDateString & " " & dtDateEnd.ToShortTimeString
            End If
        End If
        rptTemp.LoadData(dtDateStart, dtDateEnd)

        rptTemp.CriteriaString = sCriteria
        rptTemp.sDate = txtCertDate.Text
        rptTemp.Run()

        Application.DoEvents()
        frmTempPreview.arView.Document = rptTemp.Document
        frmTempPreview.Text = "Mortgage Registration Detail Preview"
        frmTempPreview.MdiParent = Me.Owner
        frmTempPreview.Show()
    End Sub

    ''' <summary>
    ''' Quarterly summary: the range runs from the first day of the start month to the first day of
    ''' the month after the end month, both in the year chosen in cboYear.
    ''' </summary>
    Public Sub DoQuarterlySummary()
        Dim frmTempPreview As frmPreview
        Dim rptTemp As New rptMortgageRegistrationDetail
        Dim sDate As String
        Dim sStartDate As String
        frmTempPreview = New frmPreview(Me)
        ' Produces text like "April 1, " followed by the year, which DateTime.Parse must accept
        ' under the current culture.
        sStartDate = cboMonthStart.Text + " 1, " + cboYear.Text
        dtDateStart = DateTime.Parse(sStartDate)
        sDate = cboMonthEnd.Text + " 1, " + cboYear.Text
        dtDateEnd = DateTime.Parse(sDate)
        ' For an end month of June this moves from June 1 to July 1, and July 1 is the value
        ' handed to LoadData.
        dtDateEnd = dtDateEnd.AddMonths(1)
        ' Stepping back one day gives the last day of the end month (June 30 in that example),
        ' used only in the label and reformatted as the full month name, day and year.
        sDate = dtDateEnd.AddDays(-1).ToString
        sDate = Format(DateValue(sDate), "MMMM d, yyyy")
        sCriteria = "By Date " & sStartDate & " - " & sDate
        rptTemp.LoadData(dtDateStart, dtDateEnd)
        rptTemp.sDate = txtCertDate.Text
        rptTemp.CriteriaString = sCriteria
        rptTemp.Run()
        Application.DoEvents()
        frmTempPreview.arView.Document = rptTemp.Document
        frmTempPreview.Text = "Quarterly Mortgage Registration Preview"
        frmTempPreview.MdiParent = Me.Owner
        frmTempPreview.Show()

    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' Each activation unlocks the form and reapplies the selected preset, so the year-to-date end
    ''' time is refreshed to the current time.
    ''' </summary>
    Private Sub frmMortgageRegistrationReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        SetFormLockState(False)
        SetControlStatus()
    End Sub

    ''' <summary>
    ''' Only the controls added here are saved and restored; the date boxes and certification date
    ''' are not, which is why empty date boxes are filled with today below.
    ''' </summary>
    Private Sub frmMortgageRegistrationReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        css.AddControl(radQtrSummary)
        css.AddControl(radDetail)
        css.AddControl(radAnnualRpt)
        css.AddControl(radDateRange)
        css.AddControl(radYearToDate)
        css.AddControl(radPreviousYear)
        css.AddControl(radMonthRange)
        css.AddControl(txtStartTime)
        css.AddControl(txtEndTime)

        'final user control initialization
        Dim sState As String
        Dim dtValue As DateTime

        ' SetState runs after every AddControl call so the saved string can be applied to all
        ' registered controls.
        sState = GetOptionByUser("mrr_state", CurrentUser.UserID)
        If sState <> "" Then
            css.SetState(sState)
        End If
        If txtDateStart.Text = "" Then
            dtValue = DateValue(Now())
            txtDateStart.Text = dtValue.ToShortDateString
        End If
        If txtDateEnd.Text = "" Then
            dtValue = DateValue(Now())
            txtDateEnd.Text = dtValue.ToShortDateString
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region

    Private Sub radMonthRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMonthRange.CheckedChanged

    End Sub

    Private Sub radPreviousYear_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radPreviousYear.CheckedChanged
        SetControlStatus()
    End Sub


    Private Sub radYearToDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radYearToDate.CheckedChanged
        SetControlStatus()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim opts_state As String

        ' State is saved before validation, so the user's selections persist even if the
        ' certification date check stops the preview.
        opts_state = css.GetState
        SetOptionByUser("mrr_state", CurrentUser.UserID, opts_state)
        Me.Cursor = Cursors.WaitCursor
        If radAnnualRpt.Checked Then
            ' The cursor is reset here because Exit Sub skips the reset at the end of this
            ' handler.
            If txtCertDate.Text = "" Then
                MsgBox("Please enter a certification date")
                Me.Cursor = Cursors.Default
                txtCertDate.Focus()
                Exit Sub
            End If
            DoReport()
        ElseIf radQtrSummary.Checked Then
            DoQuarterlySummary()
        ElseIf radDetail.Checked Then
            DoDetailReport()
        End If

        ' Hidden rather than closed, so the entered values stay on the form for the next time it
        ' is shown.
        Me.Hide()
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub txtCertDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCertDate.Leave
        ' AutoFormatDate normalizes the typed text when focus leaves the box.
        txtCertDate.Text = AutoFormatDate(txtCertDate.Text)
    End Sub

    Private Sub txtCertDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCertDate.TextChanged

    End Sub

    ''' <summary>
    ''' Besides normalizing the date, supplies a midnight start time when the time box is empty, in
    ''' the configured long or short form.
    ''' </summary>
    Private Sub txtDateStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateStart.Leave

        txtDateStart.Text = AutoFormatDate(txtDateStart.Text)
        If txtStartTime.Text = "" Then
            If GetOption("use_long_time_format") = "yes" Then
                txtStartTime.Text = AutoFormatTime("12:00:00 AM")
            Else
                txtStartTime.Text = AutoFormatTime("12:00 AM")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the start-date handler but on LostFocus, defaulting an empty end time to the last
    ''' minute or second of the day.
    ''' </summary>
    Private Sub txtDateEnd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateEnd.LostFocus
        txtDateEnd.Text = AutoFormatDate(txtDateEnd.Text)

        If txtEndTime.Text = "" Then
            If GetOption("use_long_time_format") = "yes" Then
                txtEndTime.Text = AutoFormatTime("11:59:59 PM")
            Else
                txtEndTime.Text = AutoFormatTime("11:59 PM")
            End If
        End If

    End Sub

    Private Sub txtStartTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartTime.Leave
        ' AutoFormatTime normalizes the typed time when focus leaves the box.
        txtStartTime.Text = AutoFormatTime(txtStartTime.Text)
    End Sub

    Private Sub txtEndTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndTime.Leave
        txtEndTime.Text = AutoFormatTime(txtEndTime.Text)

    End Sub

    ''' <summary>
    ''' Applies the same enable rule as SetControlStatus without filling in any preset values.
    ''' </summary>
    Private Sub radDateRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDateRange.CheckedChanged
        txtDateStart.Enabled = radDateRange.Checked
        txtDateEnd.Enabled = radDateRange.Checked
        txtStartTime.Enabled = radDateRange.Checked
        txtEndTime.Enabled = radDateRange.Checked
    End Sub

    Private Sub radDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDetail.CheckedChanged
        ' Selecting the detail report enables and checks the date-range option; deselecting it
        ' unchecks and disables that option.
        radDateRange.Enabled = radDetail.Checked
        radDateRange.Checked = radDetail.Checked
    End Sub

    Private Sub radAnnualRpt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAnnualRpt.CheckedChanged
        If radAnnualRpt.Checked Then
            ' The annual report always starts from the previous-year preset, whose handler then
            ' calls SetControlStatus to fill in last year's dates.
            radPreviousYear.Checked = True
        End If
    End Sub

    Private Sub radQtrSummary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQtrSummary.CheckedChanged
        ' The quarterly summary takes its range from the month and year combo boxes, so the free
        ' date-range option is turned off.
        If radQtrSummary.Checked Then
            radDateRange.Checked = False
            radDateRange.Enabled = False
        End If
    End Sub

    Private Sub cboMonthStart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonthStart.SelectedIndexChanged

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub
End Class
End Namespace
