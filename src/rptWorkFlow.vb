Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Counts the workflow tasks each user completed in a date range. Set sUser and sTask (a user name
''' and task name, or empty or "All ..." for all), then call LoadData before Run.
''' </summary>
Public Class rptWorkFlow

    Public CriteriaString As String
    Public sUser As String
    Public sTask As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Loads the completed workflow events from StartDate through the whole of EndDate.
    ''' </summary>
    Public Sub LoadData(ByVal StartDate As Date, ByVal EndDate As Date)
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Dim SQL As String

        SQL = "SELECT Users.UserName, Users.FullName, WorkflowTasks.TaskName, WorkflowTasks.ReportSort, COUNT(EventLog.EntryID) AS TaskCount " & _
            "FROM EventLog INNER JOIN Users ON EventLog.UserID = Users.UserID " & _
            "INNER JOIN WorkflowTasks ON EventLog.WorkflowTaskID = WorkflowTasks.TaskID " & _
            "WHERE EventLog.EventDateTime >= ? AND EventLog.EventDateTime < ? "
        cm.Parameters.AddWithValue("?", StartDate.Date)
        cm.Parameters.AddWithValue("?", EndDate.Date.AddDays(1))
        If sUser <> "" And sUser <> "All Users" Then
            SQL = SQL & "AND Users.UserName = ? "
            cm.Parameters.AddWithValue("?", sUser)
        End If
        If sTask <> "" And sTask <> "All Tasks" Then
            SQL = SQL & "AND WorkflowTasks.TaskName = ? "
            cm.Parameters.AddWithValue("?", sTask)
        End If
        SQL = SQL & "GROUP BY Users.UserName, Users.FullName, WorkflowTasks.TaskName, WorkflowTasks.ReportSort " & _
            "ORDER BY Users.UserName, WorkflowTasks.ReportSort"

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn
        cm.CommandText = SQL
        da.SelectCommand = cm
        da.Fill(dt)

        Me.DataSource = dt

        da.Dispose()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    Private Sub rptWorkFlow_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
