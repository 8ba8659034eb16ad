Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Lists the instrument types with their book type and fee structure. Set bIncludeInactive, then
''' call PrepareReport before Run.
''' </summary>
Public Class rptTableInstrument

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

        SQL = "SELECT Instruments.Code, Instruments.Name, Instruments.Active, BookTypes.TypeName AS BookType, " & _
            "FeeStructures.Name AS FeeStructure FROM Instruments " & _
            "LEFT JOIN BookTypes ON Instruments.BookTypeID = BookTypes.BookTypeID " & _
            "LEFT JOIN FeeStructures ON Instruments.FeeStructureID = FeeStructures.FeeStructureID "
        If Not bIncludeInactive Then SQL = SQL & "WHERE Instruments.Active = <TRUE /> "
        SQL = SQL & "ORDER BY Instruments.Name"

        cn.ConnectionString = DBConStr
        cn.Open()
        cm.Connection = cn
        cm.CommandText = SQLCompat(SQL)
        da.SelectCommand = cm
        da.Fill(dt)

        dt.Columns.Add("ActiveText")
        For Each dr As DataRow In dt.Rows
            If Not IsDBNull(dr("Active")) AndAlso CBool(dr("Active")) Then dr("ActiveText") = "Yes" Else dr("ActiveText") = "No"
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
