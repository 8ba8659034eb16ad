Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Lists the instrument names in two columns. Set bIncludeInactive, then call PrepareReport before
''' Run.
''' </summary>
Public Class rptTableInstNames

    Public bIncludeInactive As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub PrepareReport()
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Dim SQL As String

        SQL = "SELECT Name FROM Instruments "
        If Not bIncludeInactive Then SQL = SQL & "WHERE Active = <TRUE /> "
        SQL = SQL & "ORDER BY Name"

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

        lblCountyName.Text = GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
