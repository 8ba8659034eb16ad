Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' The invoice of one customer: the items still owing something as of a date, and the payments on
''' account not yet used up. Set ShowDescription, call LoadData, set ShowMemo, then Run.
''' </summary>
Public Class rptCustOpenItems

    ''' <summary>
    ''' Shows the receipt item's description instead of the instrument name.
    ''' </summary>
    Public ShowDescription As Boolean
    ''' <summary>
    ''' Shows the receipt memos and the statement memo from the options.
    ''' </summary>
    Public ShowMemo As Boolean

    Private dtEffective As Date
    Private dTotalDue As Decimal
    Private dTotalUnposted As Decimal

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Loads the items owing as of EffectiveDate (receipts and payments up to that moment). Sort is the
    ''' text of the invoice sort choice, e.g. "Receipt Date".
    ''' </summary>
    Public Sub LoadData(ByVal CustomerID As Integer, ByVal EffectiveDate As Date, ByVal Sort As String)
        Dim cn As New OleDbConnection
        Dim ds As New DataSet
        Dim dt As DataTable
        Dim sOrder As String = ""

        ' The same sort choices as the statement.
        If Sort = "Document Number - desc" Then
            sOrder = "ORDER BY Documents.DocNumber DESC"
        ElseIf Sort = "Document Number - asc" Then
            sOrder = "ORDER BY Documents.DocNumber ASC"
        ElseIf Sort = "Receipt Number" Then
            sOrder = "ORDER BY Receipts.ReceiptNumber"
        ElseIf Sort = "Receipt Date" Then
            sOrder = "ORDER BY Receipts.ReceiptDateTime"
        End If

        dtEffective = EffectiveDate
        ' Receipts dated up to and including the effective moment count.
        Dim dtTo As Date = EffectiveDate.AddSeconds(1)

        cn.ConnectionString = DBConStr
        cn.Open()

        ds.Tables.Add(rptCustomerStatement.GetCustomerTable(cn, CustomerID))
        dt = rptCustomerStatement.GetItemTable(cn, CustomerID, #1/1/1900#, dtTo, 0, sOrder, ShowDescription, True)
        ds.Tables.Add(dt)
        dTotalDue = 0
        For Each dr As DataRow In dt.Rows
            dTotalDue += CDec(dr("Outstanding"))
        Next
        rptCustomerStatement.AddPOATables(ds, "Unapplied", cn, CustomerID, #1/1/1900#, dtTo, 0, True)
        dTotalUnposted = 0
        For Each dr As DataRow In ds.Tables("Unapplied").Rows
            dTotalUnposted += CDec(dr("Unposted"))
        Next

        cn.Close()
        cn.Dispose()

        Me.DataSource = ds
        Me.DataMember = "Customer"
    End Sub

    Private Sub rptCustOpenItems_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim ds As DataSet = CType(DataSource, DataSet)

        lblOffice.Text = GetOption("county_name") & " " & GetOption("office_name")
        lblAdd1.Text = GetOption("office_add1")
        lblAdd2.Text = GetOption("office_add2")
        lblCityStateZip.Text = GetOption("office_city") & ", " & GetOption("office_state") & "  " & GetOption("office_zip")
        lblPeriod.Text = "As of " & dtEffective.ToShortDateString
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = ""

        subItems.Report = New rptSubCustStmtReceiptItems
        subItems.Report.DataSource = ds
        subItems.Report.DataMember = "Receipted"

        If ds.Tables("Unapplied").Rows.Count > 0 Then
            Dim oPOAs As New rptSubCustOpenPOAs
            oPOAs.IsInvoice = True
            oPOAs.DataSource = ds
            oPOAs.DataMember = "Unapplied"
            subPOAs.Report = oPOAs
        Else
            subPOAs.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        subPOAs.Top = subItems.Top + subItems.Height
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        txtTotalDue.Value = dTotalDue
        txtTotalUnposted.Value = dTotalUnposted
        If ShowMemo Then
            txtMemo.Text = GetOption("cust_statement_memo")
            txtMemo.Visible = txtMemo.Text <> ""
        End If
    End Sub

    Private Sub PageFooter_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

End Class
End Namespace
