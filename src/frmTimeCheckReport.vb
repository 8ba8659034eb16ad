' Builds a one-day "Time Check" report from a date typed into the form. GetReportData queries the
' documents recorded on that date, joined to their instruments, and fills a DataTable. As side
' effects it sets sCriteria and bTimeCheck, which DoReport reads once the data call returns. The
' Preview button locks the controls, runs DoReport, and then closes the form, so the report opens
' in its own preview window.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmTimeCheckReport
    Private sCriteria As String
    Private bTimeCheck As Boolean

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmTimeCheckReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pre-fill today's date and select all of it, so that typing replaces it outright.
        txtDateStart.Text = Now.Date.ToShortDateString
        Dim iLen As Integer = txtDateStart.Text.Length
        txtDateStart.SelectionLength = iLen
    End Sub

    Public Function GetReportData() As DataTable

        Dim dbcon As New OleDbConnection
        Dim dbcmd As New OleDbCommand

        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim query As String = ""
        Dim datStartTime As DateTime
        Dim datStopTime As DateTime

        Dim drTime As DataRow

        ds = New DataSet
        dbcon.ConnectionString = DBConStr
        dbcon.Open()

        ' If the text is not a valid date, datStartTime keeps its default value
        ' (DateTime.MinValue), and the query then covers that day.
        If IsDate(txtDateStart.Text) Then
            datStartTime = DateValue(txtDateStart.Text)
        End If
        ' Inclusive end of the day: 3/5 00:00:00 plus one day is 3/6 00:00:00, and minus one
        ' second gives 3/5 23:59:59.
        datStopTime = DateAdd(DateInterval.Day, 1, datStartTime)
        datStopTime = DateAdd(DateInterval.Second, -1, datStopTime)

        'criteria string
        sCriteria = "Date: " & datStartTime.ToShortDateString

        query = "SELECT Documents.DocNumber, Documents.RecordDateTime, " & _
                "Instruments.Name as Instrument " & _
                "FROM Documents INNER JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID " & _
                "INNER JOIN Instruments ON Instruments.InstrumentID = DocInstruments.InstrumentID " & _
                "WHERE Documents.RecordDateTime >= <DT> " & datStartTime.ToString & "</DT> " & _
                "AND Documents.RecordDateTime <= <DT> " & datStopTime.ToString & "</DT> " & _
                "ORDER BY Documents.DocNumber, Documents.RecordDateTime"
        dbcmd.Connection = dbcon
        ' The query text, including its <DT> markers around each date, is passed through
        ' modMain.SQLCompat before it runs.
        dbcmd.CommandText = modMain.SQLCompat(query)
        da.SelectCommand = dbcmd
        da.Fill(dt)

        ' This flag tells DoReport whether any rows came back; nothing in this form sets it back
        ' to False.
        If dt.Rows.Count > 0 Then
            bTimeCheck = True
        End If

        Application.DoEvents()

        dbcmd.Dispose()
        dbcon.Close()
        dbcon.Dispose()

        Return dt

    End Function

    Public Sub DoReport(ByVal Preview As Boolean)
        Dim Report As New rptTimeCheck
        Dim PreviewForm As New frmPreview

        ' GetReportData must run before the next line and the If check, because it is what fills
        ' sCriteria and bTimeCheck.
        Report.DataSource = GetReportData()
        Report.CriteriaString = sCriteria

        If bTimeCheck Then
            Report.Run()
            Application.DoEvents()

            PreviewForm.arView.Document = Report.Document
            PreviewForm.Text = "Time Check Preview"
            ' The preview opens as a child of this form's owner, so it stays open after this form
            ' closes.
            PreviewForm.MdiParent = Me.Owner
            PreviewForm.Show()
        Else
            MessageBox.Show("There are no documents for the selected date.")
        End If

    End Sub

    Private Sub txtDateStart_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateStart.LostFocus
        ' Normalizes whatever the user typed as soon as the box loses focus.
        txtDateStart.Text = modMain.AutoFormatDate(txtDateStart.Text)
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Only an empty box is rejected here; text that is not a date still reaches GetReportData.
        If txtDateStart.Text = "" Then
            MessageBox.Show("Please enter a date")
            txtDateStart.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        ' The controls are locked during the run and never unlocked, because the form closes right
        ' after.
        SetFormLockState(True)
        DoReport(True)
        Me.Cursor = Cursors.Default
        Application.DoEvents()
        Me.Close()
    End Sub

    Public Sub SetFormLockState(ByVal Locked As Boolean)
        gbDate.Enabled = Not Locked
        btnCancel.Enabled = Not Locked
        btnPreview.Enabled = Not Locked
        Application.DoEvents()
    End Sub

End Class
End Namespace
