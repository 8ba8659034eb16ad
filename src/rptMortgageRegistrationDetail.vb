' Builds a detail report of recorded documents that carry a positive mortgage indebtedness, with
' per-document registration and heritage fees and grand totals. LoadData must run before the
' report renders: it queries one row per document, looks up each document's two fee amounts
' through GetFeeAmount, adds them to the row, and sums indebtedness, fees, pages and document
' count into class fields. Those fields are read only by GroupFooter1_Format, so the footer totals
' cover exactly the rows bound to the report. Detail1_Format alternates row shading with its own
' counter.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
Public Class rptMortgageRegistrationDetail

    ''' <summary>
    ''' Counts formatted detail rows so Detail1_Format can shade every second one.
    ''' </summary>
    Dim mRow As Integer = 0
    Public CriteriaString As String
    Public sDate As String
    ''' <summary>
    ''' Running totals filled in by LoadData and written out by GroupFooter1_Format.
    ''' </summary>
    Dim dTotalIndebtedness As Decimal = 0
    Dim dTotalMortgageRegFees As Decimal = 0
    Dim dTotalHeritageFees As Decimal = 0
    Dim iTotalPages As Integer = 0
    Dim iTotalDocs As Integer = 0

    Public Sub LoadData(ByVal StartDate As Date, ByVal EndDate As Date)
        Dim dbConn As New OleDb.OleDbConnection
        Dim dbCmd As New OleDb.OleDbCommand
        Dim dbCmd2 As New OleDb.OleDbCommand
        Dim dbCmd3 As New OleDb.OleDbCommand
        Dim dbAdapter As New OleDb.OleDbDataAdapter

        Dim dTable As New DataTable
        Dim sSQL As String

        Dim currentRow As DataRow

        ' Fee codes from options are resolved to FeeItemIDs. An unknown code gives ID 0, so that
        ' fee's query matches no transactions and its amount is 0.
        Dim MortgageRegFeeCode As String = modMain.GetOption("mortgage_reg_fee_code")
        Dim HeritageFeeCode As String = modMain.GetOption("heritage_trust_fee_code")
        Dim MortgageRegFeeID As Integer = GetFeeID(MortgageRegFeeCode)
        Dim HeritageFeeID As Integer = GetFeeID(HeritageFeeCode)
        Dim MortgageRegFeeInst As Integer = CInt(modMain.GetOption("mortgage_reg_fee_inst"))
        Dim MortgageFeeInput As Integer = CInt(modMain.GetOption("mortgage_fee_input"))
        Dim sMortgageReg As String = ""

        ' Added before Fill so the filled table keeps these columns, and the loop can store each
        ' document's fees on its own row.
        dTable.Columns.Add("RegistrationFee")
        dTable.Columns.Add("HeritageTax")

        Try
        dbConn.ConnectionString = modMain.DBConStr
        dbConn.Open()
        dbCmd.Connection = dbConn
        dbCmd2.Connection = dbConn
        dbCmd3.Connection = dbConn

        ' Only the option value "yes" limits rows to instruments flagged for mortgage
        ' registration. Any other value, including empty, keeps every instrument.
        If modMain.GetOption("exclude_optional_mortgages") = "yes" Then
            sMortgageReg = "Instruments.MortgageRegistration = <TRUE /> AND "
        End If


        ' Returns one row per document with its first grantor and grantee (SortOrder 1). The left
        ' joins leave these null when missing. Indebtedness sums the receipt input values for the
        ' configured fee input, counting empty strings as 0. Only documents whose value is above 0
        ' are kept. The date range includes StartDate and excludes EndDate.
        sSQL = "SELECT Documents.DocID, Documents.DocNumber, Documents.RecordDateTime, Documents.DocumentDate, " & _
        "ISNULL(Documents.Consideration, 0) AS Consideration, Documents.FileNumber, Documents.UCCDesc, " & _
        "Documents.Pages, DocInstruments.Book, DocInstruments.Page, Instruments.Name AS Instrument, " & _
        "Grantors.PartyName AS Grantor, Grantees.PartyName AS Grantee, " & _
        "SUM(CASE WHEN ReceiptInputs.Value = '' THEN 0 ELSE ISNULL(CAST(ReceiptInputs.Value AS Money), 0) " & _
        "END) AS Indebtedness FROM ReceiptInputs INNER JOIN " & _
        "ReceiptItems ON ReceiptInputs.ReceiptItemID = ReceiptItems.ReceiptItemID INNER JOIN " & _
        "Documents INNER JOIN DocInstruments ON " & _
        "Documents.DocID = DocInstruments.DocID INNER JOIN Instruments ON " & _
        "DocInstruments.InstrumentID = Instruments.InstrumentID ON " & _
        "ReceiptItems.DocID = Documents.DocID LEFT JOIN Parties AS Grantors ON " & _
        "Documents.DocID = Grantors.DocID AND Grantors.PartyType = 1 AND Grantors.SortOrder = 1 LEFT JOIN Parties AS Grantees ON " & _
            "Documents.DocID = Grantees.DocID AND Grantees.PartyType = 2 AND " & _
             "Grantees.SortOrder = 1 WHERE " & sMortgageReg & "ReceiptInputs.FeeInputID = " & MortgageFeeInput & _
        " AND CASE WHEN ReceiptInputs.Value = '' THEN 0 ELSE ISNULL(CAST(ReceiptInputs.Value AS Money),0) END > 0 " & _
        "AND (Documents.RecordDateTime >= '" & StartDate & "' AND Documents.RecordDateTime < '" & EndDate & "') " & _
        "GROUP BY Documents.DocID, Documents.DocNumber, " & _
        " Documents.RecordDateTime, Documents.DocumentDate, " & _
        "Documents.Consideration, Documents.FileNumber, Documents.UCCDesc, " & _
        " Documents.Pages, DocInstruments.Book, DocInstruments.Page, Grantors.PartyName, " & _
        "Grantees.PartyName, Instruments.Name ORDER BY Documents.RecordDateTime"

        dbCmd.CommandText = SQLCompat(sSQL)
        Debug.WriteLine(SQLCompat(sSQL))
        dbAdapter.SelectCommand = dbCmd

        dbAdapter.Fill(dTable)

        For Each currentRow In dTable.Rows

            ' Appending "" turns a null field into "", which Val reads as 0.
            Dim docid As Integer = CInt(Val(currentRow("DocID") & ""))


            Dim Indebtedness As Decimal = Val(currentRow("Indebtedness") & "")
            dTotalIndebtedness += Indebtedness

            ' Each document costs two extra queries, one per fee, and each query opens its own
            ' connection.
            Dim RegFee As Decimal = GetFeeAmount(StartDate, EndDate, docid, MortgageRegFeeID)
            dTotalMortgageRegFees += RegFee
            currentRow("RegistrationFee") = RegFee


            Dim HeritageFee As Decimal = GetFeeAmount(StartDate, EndDate, docid, HeritageFeeID)
            dTotalHeritageFees += HeritageFee
            currentRow("HeritageTax") = HeritageFee

            ' Pages adds 0 when null, by the same Val conversion.
            iTotalPages = CInt(iTotalPages + Val(currentRow("Pages") & ""))
            iTotalDocs = iTotalDocs + 1

        Next

        ' Bound only after the loop, so every total is complete before any section formats.
        Me.DataSource = dTable

        Finally
        dbAdapter.Dispose()
        dbCmd.Dispose()
        dbCmd2.Dispose()
        dbCmd3.Dispose()

        dbConn.Close()
        dbConn.Dispose()
        End Try
    End Sub

    Private Sub rptMortgageRegistrationDetail_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        lblCountyName.Text = modMain.GetOption("county_name")
        lblDate.Text = Format(Now, "Long Date") & " " & Format(Now, "Short Time")
        lblCriteria.Text = CriteriaString

    End Sub

    Private Sub PageFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint

        ' Combines the current page number and page count from their own text boxes into one
        ' label.
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text

    End Sub

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
        mRow = mRow + 1
        ' Even rows are gray and odd rows are white. For example, row 2 gives 1 = Int(1), so it is
        ' gray, while row 3 gives 1.5 against Int 1, so it is white.
        If mRow / 2 = Int(mRow / 2) Then
            Detail1.BackColor = Color.FromArgb(220, 220, 220)
        Else
            Detail1.BackColor = Color.White

        End If

    End Sub
    ''' <summary>
    ''' Returns the FeeItemID whose LabelCode equals Code, or 0 when no row matches. A missing
    ''' scalar becomes "" and then 0 through Val. A null Code is sent as an empty string.
    ''' </summary>
    Function GetFeeID(ByVal Code As String) As Integer

        Dim dbConn As New OleDb.OleDbConnection
        Dim dbCmd As New OleDb.OleDbCommand
        Dim sSQL As String
        Dim i As Integer

        dbConn.ConnectionString = modMain.DBConStr
        dbConn.Open()
        dbCmd.Connection = dbConn

        sSQL = "SELECT FeeItemID FROM FeeItems WHERE LabelCode = ?"
        dbCmd.CommandText = sSQL
        dbCmd.Parameters.AddWithValue("@Code", If(Code, ""))

        i = CInt(Val(dbCmd.ExecuteScalar & ""))


        dbCmd.Dispose()
        dbConn.Close()
        dbConn.Dispose()


        Return i
    End Function
    ''' <summary>
    ''' Sums the non-void charge transactions of one fee item on one document and flips their sign,
    ''' so a stored amount of -25 reports as 25. With no matching rows, SUM is null and the result
    ''' is 0.
    ''' </summary>
    Function GetFeeAmount(ByVal StartDate As Date, ByVal EndDate As Date, ByVal iDoc As Integer, ByVal FeeItem As Integer) As Decimal
        Dim dbConn As New OleDb.OleDbConnection
        Dim dbCmd As New OleDb.OleDbCommand
        Dim sSQL As String
        Dim dFees As Decimal

        dbConn.ConnectionString = modMain.DBConStr
        dbConn.Open()
        dbCmd.Connection = dbConn

        sSQL = "SELECT SUM(Transactions.Amount * -1) as Fees FROM Transactions " & _
        "INNER JOIN Documents ON Transactions.DocumentID = Documents.DocID WHERE " & _
        "Transactions.PaymentType = 'charge' AND Documents.DocID = " & iDoc & " AND Transactions.Void = <FALSE /> " & _
        "AND Transactions.FeeItemID = " & FeeItem
        dbCmd.CommandText = modMain.SQLCompat(sSQL)
        dFees = CDec(Val(dbCmd.ExecuteScalar & ""))


        dbCmd.Dispose()
        dbConn.Close()
        dbConn.Dispose()


        Return dFees
    End Function

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        txtTotalDocs.Text = iTotalDocs
        txtTotalPages.Text = iTotalPages
        txtTotalMortgageFees.Text = Format(dTotalMortgageRegFees, "Currency")
        txtTotalHeritageTax.Text = Format(dTotalHeritageFees, "Currency")
        txtTotalIndebtedness.Text = Format(dTotalIndebtedness, "Currency")
        ' The fee total is heritage plus registration fees only, with indebtedness left out; for
        ' example, 40 plus 12.50 shows 52.50.
        txtTotalFees.Text = Format(dTotalHeritageFees + dTotalMortgageRegFees, "Currency")

    End Sub

End Class
End Namespace
