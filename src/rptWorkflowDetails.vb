Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Lists the workflow tasks each user completed in a date range, task by task, with the document of
''' each. Set sUser and sTask (a user name and task name, or empty or "All ..." for all), then call
''' LoadData before Run.
''' </summary>
Public Class rptWorkflowDetails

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

        ' ItemType 2 marks a document event, whose ItemID is the DocID.
        SQL = "SELECT EventLog.EntryID, EventLog.EventDateTime, Users.UserName, Users.FullName, WorkflowTasks.TaskName, " & _
            "Documents.DocNumber, Instruments.Name AS Instrument " & _
            "FROM EventLog INNER JOIN Users ON EventLog.UserID = Users.UserID " & _
            "INNER JOIN WorkflowTasks ON EventLog.WorkflowTaskID = WorkflowTasks.TaskID " & _
            "LEFT JOIN Documents ON EventLog.ItemID = Documents.DocID AND EventLog.ItemType = 2 " & _
            "LEFT JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID AND DocInstruments.IsPrimary = <TRUE /> " & _
            "LEFT JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID " & _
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
        ' Rows stay sorted by user, then task, since the two group headers break on those fields.
        SQL = SQL & "ORDER BY Users.UserName, WorkflowTasks.ReportSort, WorkflowTasks.TaskName, EventLog.EventDateTime"

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn
        cm.CommandText = SQLCompat(SQL)
        da.SelectCommand = cm
        da.Fill(dt)

        Me.DataSource = dt

        da.Dispose()
        cm.Dispose()
        cn.Close()
        cn.Dispose()
    End Sub

    Private Sub rptWorkflowDetails_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
