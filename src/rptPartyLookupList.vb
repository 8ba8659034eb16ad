Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Lists the party lookup codes with their names and addresses; PrepareReport loads the rows.
''' </summary>
Public Class rptPartyLookupList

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
        cm.CommandText = "SELECT PartyCode, PartyName, Address1, Address2, City, State, Zip FROM PartyLookup ORDER BY PartyCode, PartyName"
        da.SelectCommand = cm
        da.Fill(dt)

        ' The two address lines share one column, e.g. "100 Main St" and "Suite 2" print as
        ' "100 Main St Suite 2".
        dt.Columns.Add("Address")
        For Each dr As DataRow In dt.Rows
            dr("Address") = Trim(dr("Address1") & " " & dr("Address2"))
        Next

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
