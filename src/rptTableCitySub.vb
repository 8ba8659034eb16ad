Imports System.Data.OleDb

Namespace BrateNo
Public Class rptTableCitySub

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

        ' Rows must stay sorted by CityName, since the group header breaks on each change of that
        ' field; the inner join leaves out cities with no subdivisions.
        SQL = "SELECT Cities.CityName, Subdivisions.SubdivisionName FROM Cities " & _
            "INNER JOIN Subdivisions ON Cities.CityID = Subdivisions.CityID " & _
            "ORDER BY CityName, SubdivisionName"

        ' Specify the connection string
        cn.ConnectionString = DBConStr
        cn.Open()

        ' Associate the command object with the connection
        cm.Connection = cn
        cm.CommandText = SQL

        ' Associate the selection command with the DataAdapter
        da.SelectCommand = cm

        ' Fill the DataTable with data returned by the DataAdapter
        da.Fill(dt)

        ' Assign the DataTable to the report's Data Source
        Me.DataSource = dt

        ' Dispose all objects...
        da.Dispose()
        cm.Dispose()
        cn.Close()
        cn.Dispose()

        ' Fill labels
        With Me
            .lblCountyName.Text = GetOption("county_name")
            .lblDate.Text = Format(Now, "Long Date")
            .lblTime.Text = Format(Now, "Short Time")
        End With

        ' Set report's margins
        With Me.PageSettings.Margins
            ' Half-inch side margins leave 8.5 - 0.5 - 0.5 = 7.5 inches, the report's print width.
            .Top = 0.5
            .Bottom = 0.5
            .Left = 0.5
            .Right = 0.5
        End With

    End Sub

    ''' <summary>
    ''' The hidden page boxes only feed this label, which is rebuilt on every page.
    ''' </summary>
    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint

        ' Complete the Page x of y label...
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text

    End Sub

    Private Sub rptTableCitySub_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart

    End Sub
End Class
End Namespace
