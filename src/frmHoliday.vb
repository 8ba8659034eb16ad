' Dialog for entering a holiday either as a fixed month and day or as an nth weekday of a month.
' On load it fills the pickers and preselects today's date. OK validates the name, builds a
' Holiday from whichever mode is checked, and inserts it through ServerDataDC before closing with
' OK.
Imports System.ComponentModel

Namespace BrateNo
Public Class frmHoliday

    Private Sub frmHoliday_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lists must be filled first, because SetToday assigns SelectedIndex on cboVariableWeek,
        ' which needs its five items to exist.
        LoadLists()
        SetToday()
    End Sub

    Public Sub LoadLists()

        cboAbsoluteMonth.BeginUpdate()
        cboVariableMonth.BeginUpdate()
        cboVariableWeek.BeginUpdate()
        cboVariableDay.BeginUpdate()

        For intMonth As Integer = 1 To 12
            cboAbsoluteMonth.Items.Add(MonthName(intMonth))
            cboVariableMonth.Items.Add(MonthName(intMonth))
        Next

        cboVariableWeek.Items.Add("first")
        cboVariableWeek.Items.Add("second")
        cboVariableWeek.Items.Add("third")
        cboVariableWeek.Items.Add("fourth")
        cboVariableWeek.Items.Add("fifth")

        For intDay As Integer = 1 To 7
            cboVariableDay.Items.Add(WeekdayName(intDay))
        Next

        cboAbsoluteMonth.EndUpdate()
        cboVariableMonth.EndUpdate()
        cboVariableWeek.EndUpdate()
        cboVariableDay.EndUpdate()
    End Sub

    Public Sub SetToday()
        cboAbsoluteMonth.Text = MonthName(Now.Month)
        cboVariableMonth.Text = MonthName(Now.Month)
        cboVariableDay.Text = Now.DayOfWeek.ToString()
        ' The -1 turns the 1-based instance into the list's 0-based index, so a value of 2 selects
        ' "second".
        cboVariableWeek.SelectedIndex = (GetDayInstance(Now.Day) - 1)
        txtAbsoluteDay.Text = CStr(Now.Day)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Me.FormValid() Then
            Me.SaveHoliday()

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Collects warnings in frmWarn and shows it only when a check failed, in which case the result
    ''' is False.
    ''' </summary>
    Public Function FormValid() As Boolean
        Dim frmWarn As New frmWarnList
        FormValid = True

        If txtName.Text.Trim.Length = 0 Then
            frmWarn.AddWarning("Please enter a holiday name.", True)
            FormValid = False
        End If

        If FormValid = False Then frmWarn.ShowDialog()
    End Function

    Public Sub SaveHoliday()
        Dim sdcSave As New ServerDataDC
        Dim objHoliday As New Holiday

        objHoliday.Name = txtName.Text
        If radAbsolute.Checked Then
            ' SelectedIndex is 0-based, so +1 yields the month number; for example, March at index
            ' 2 saves 3.
            objHoliday.Month = cboAbsoluteMonth.SelectedIndex + 1
            objHoliday.Day = Val(txtAbsoluteDay.Text)
        Else
            objHoliday.Week = cboVariableWeek.SelectedIndex + 1
            ' The +1 matches the 1-to-7 order of WeekdayName that LoadLists used to fill this
            ' list.
            objHoliday.DayOfWeek = cboVariableDay.SelectedIndex + 1
            objHoliday.Month = cboVariableMonth.SelectedIndex + 1
        End If

        sdcSave.Holidays.InsertOnSubmit(objHoliday)
        sdcSave.SubmitChanges()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtAbsoluteDay_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtAbsoluteDay.Validating
        ' Val yields 0 for non-numeric text, so "abc" becomes 1 and "45" becomes 31; only the 1 to
        ' 31 range is enforced.
        If Val(txtAbsoluteDay.Text) < 1 Then
            txtAbsoluteDay.Text = 1
        ElseIf Val(txtAbsoluteDay.Text) > 31 Then
            txtAbsoluteDay.Text = 31
        End If
    End Sub
End Class
End Namespace
