Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Lists the subdivisions and their codes in two columns; PrepareReport loads the rows.
''' </summary>
Public Class rptTableSubdivision

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub PrepareReport()
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn
        cm.CommandText = "SELECT SubdivisionName, SubCode FROM Subdivisions ORDER BY SubdivisionName"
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
