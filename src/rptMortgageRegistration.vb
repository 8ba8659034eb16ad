' Builds a twelve-row monthly summary of mortgage filings, indebtedness and two fee totals for a
' date range, then binds it as the report's data source. LoadData first turns two fee label codes
' into fee item IDs through GetFeeID. For each month it runs one aggregate query for the counts
' and indebtedness, and calls GetFeeAmount once for each fee, adding every figure into class-level
' running totals. Each helper opens and disposes its own connection, apart from the connection
' LoadData holds for the month queries. The section format handlers fill the header, footer and
' certification text from options and from sDate, which the caller sets.
Imports System.Data.OleDb
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace BrateNo
Partial Public Class rptMortgageRegistration
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Designer controls declared WithEvents; the format handlers below write to txtEmail,
    ''' txtCertifiedBy, txtCountyCertified and txtDateSubmitted, and hide txtFiledOpt and
    ''' txtFiledOptTotal.
    ''' </summary>
    Friend WithEvents Label38 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtMonth As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFiledOpt As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFiledFeeReq As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtIndebtedness As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFees3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFees4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFees5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDiff3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDiff4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDiff5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDiff453 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtIndebtednessTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFiledFeeReqTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFiledOptTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFees3Total As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDiff4Total As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDiff3Total As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFees5Total As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFees4Total As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDiff5Total As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDiff453Total As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label33 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label34 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label35 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label36 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtDateSubmitted As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line15 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label37 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtEmail As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label39 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCertifiedBy As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label41 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCountyCertified As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label40 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line16 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line17 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line18 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line19 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label42 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label43 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label44 As DataDynamics.ActiveReports.Label
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Line49 As DataDynamics.ActiveReports.Line

    ''' <summary>
    ''' The certification date, printed as the date submitted.
    ''' </summary>
    Public sDate As String
    ''' <summary>
    ''' Running totals that LoadData adds to across all twelve months, one per column.
    ''' </summary>
    Private dTotalIndebtedness As Decimal
    Private dTotalMortgageRegFees As Decimal
    Private dTotalHeritageFees As Decimal

    ''' <summary>
    ''' InitializeComponent must run before any event handler touches the controls declared above.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Other methods"

    ''' <summary>
    ''' Fills dtSelect with one row per calendar month, January to December, and assigns it to
    ''' DataSource, so it must be called before the report runs.
    ''' </summary>
    Public Sub LoadData(ByVal StartDate As Date, ByVal EndDate As Date)
        ' Creates the main objects.
        Dim conSelect As OleDbConnection = New OleDbConnection
        Dim cmdSelect As OleDbCommand = New OleDbCommand
        Dim cmd2 As OleDbCommand = New OleDbCommand
        Dim cmd3 As OleDbCommand = New OleDbCommand
        Dim daSelect As OleDbDataAdapter = New OleDbDataAdapter
        Dim rdrSelect As OleDbDataReader
        Dim dtSelect As DataTable = New DataTable

        Dim recName, theAmount, heritageAmount As Decimal
        Dim fee1, fee2, theAmount2, theAmount3 As Integer
        Dim rows, insId As Integer
        Dim prevMonth As Integer = 0
        Dim fee1code, fee2code As String

        Dim dataRow As DataRow
        Dim sMonth As String
        Dim mortQry0 As String = ""
        Dim mortQry1 As String = ""

        ' The two fee codes come from options, and GetFeeID turns each one into the FeeItemID that
        ' GetFeeAmount filters on; a code with no matching fee item becomes 0.
        fee1code = GetOption("mortgage_reg_fee_code")
        fee2code = GetOption("heritage_trust_fee_code")

        fee1 = GetFeeID(fee1code)
        fee2 = GetFeeID(fee2code)

        ' The fee input ID that both the month query and its subquery match on
        ' ReceiptInputs.FeeInputID.
        insId = GetOption("mortgage_fee_input")

        ' All columns are added without a type, so the decimal and integer values stored later are
        ' held in untyped columns.
        dtSelect.Columns.Add("RecordMonth")
        dtSelect.Columns.Add("NumberFiled")
        dtSelect.Columns.Add("NumberFiledReqFee")
        dtSelect.Columns.Add("Indebtedness")
        dtSelect.Columns.Add("TotalFeesCollected")
        dtSelect.Columns.Add("Col3FeesCollected")
        dtSelect.Columns.Add("Col4FeesCollected")
        dtSelect.Columns.Add("Col5FeesCollected")

        ' Opens the connection.
        conSelect.ConnectionString = DBConStr
        ' The Finally block closes the reader, disposes the commands and closes the connection
        ' even when a query throws; the exception still reaches the caller.
        Try
        conSelect.Open()

        ' Links the command object to the connection object.
        cmdSelect.Connection = conSelect
        cmd2.Connection = conSelect
        cmd3.Connection = conSelect


        ' Each month number goes into the SQL as the MONTH() filter, so a range longer than a year
        ' puts the same calendar month from different years into one row.
        For rows = 1 To 12

            If Not rows = prevMonth Then

                dataRow = dtSelect.NewRow()

                If rows = 1 Then
                    sMonth = "January"
                ElseIf rows = 2 Then
                    sMonth = "February"
                ElseIf rows = 3 Then
                    sMonth = "March"
                ElseIf rows = 4 Then
                    sMonth = "April"
                ElseIf rows = 5 Then
                    sMonth = "May"
                ElseIf rows = 6 Then
                    sMonth = "June"
                ElseIf rows = 7 Then
                    sMonth = "July"
                ElseIf rows = 8 Then
                    sMonth = "August"
                ElseIf rows = 9 Then
                    sMonth = "September"
                ElseIf rows = 10 Then
                    sMonth = "October"
                ElseIf rows = 11 Then
                    sMonth = "November"
                ElseIf rows = 12 Then
                    sMonth = "December"
                End If
                ' When this option is "yes", the two fragments add a join to Instruments and
                ' keep only instruments flagged for mortgage registration. Otherwise both stay
                ' empty and every document carrying the fee input is counted.
                If GetOption("exclude_optional_mortgages") = "yes" Then
                    mortQry0 = "Instruments.MortgageRegistration = <TRUE /> AND "
                    mortQry1 = "INNER JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID INNER JOIN Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID "
                End If


                dataRow("RecordMonth") = sMonth

                ' The main query keeps only inputs whose value is above 0 and groups by month, so
                ' it returns at most one row; Recorded counts distinct DocNumbers among those
                ' inputs. The AllMortgages subquery counts distinct DocIDs with the same input
                ' regardless of its value. An empty Value string is mapped to 0 before the CAST to
                ' Money. The start date is inclusive and the end date is exclusive.
                Dim sqlQry As String = "SELECT MONTH(Documents.RecordDateTime) AS RecordMonth, COUNT(DISTINCT Documents.DocNumber) AS Recorded, SUM(ISNULL(Documents.Consideration, 0)) AS Consideration, (SELECT COUNT(DISTINCT Documents.DocID) FROM ReceiptInputs INNER JOIN ReceiptItems ON ReceiptInputs.ReceiptItemID = ReceiptItems.ReceiptItemID INNER JOIN Documents " & mortQry1 & "ON ReceiptItems.DocID = Documents.DocID WHERE " & mortQry0 & "ReceiptInputs.FeeInputID = " & insId & " AND Documents.RecordDateTime >= '" & StartDate & "' AND Documents.RecordDateTime < '" & EndDate & "' AND MONTH(Documents.RecordDateTime) = " & rows & ") AS AllMortgages, SUM(CASE WHEN ReceiptInputs.Value = '' THEN 0 ELSE ISNULL(CAST(ReceiptInputs.Value AS Money), 0) END) AS Indebtedness FROM ReceiptInputs INNER JOIN ReceiptItems ON ReceiptInputs.ReceiptItemID = ReceiptItems.ReceiptItemID INNER JOIN Documents " & mortQry1 & "ON ReceiptItems.DocID = Documents.DocID WHERE " & mortQry0 & "ReceiptInputs.FeeInputID = " & insId & " AND CASE WHEN ReceiptInputs.Value = '' THEN 0 ELSE ISNULL(CAST(ReceiptInputs.Value AS Money),0) END > 0 AND (Documents.RecordDateTime >= '" & StartDate & "' AND Documents.RecordDateTime < '" & EndDate & "') AND MONTH(Documents.RecordDateTime) = " & rows & " GROUP BY MONTH(Documents.RecordDateTime) ORDER BY MONTH(Documents.RecordDateTime)"
                cmdSelect.CommandText = SQLCompat(sqlQry)
                Debug.WriteLine(SQLCompat(sqlQry))

                rdrSelect = cmdSelect.ExecuteReader

                ' When the month has no qualifying input, no row is read, and the row is still
                ' added with only RecordMonth set, so every other column stays empty.
                If rdrSelect.Read Then

                    ' Appending "" turns a DBNull into an empty string, which Val reads as 0.
                    recName = Val(rdrSelect("Indebtedness") & "")

                    dTotalIndebtedness = dTotalIndebtedness + recName

                    ' AllMortgages goes into NumberFiled and Recorded into NumberFiledReqFee, so
                    ' the counts appear in the opposite order from their query aliases.
                    theAmount2 = Val(rdrSelect("AllMortgages") & "")

                    theAmount3 = Val(rdrSelect("Recorded") & "")
                    ' The fee lookups run only inside this If, so a month with fee charges but no
                    ' qualifying input shows no fees and adds nothing to the fee totals.
                    theAmount = GetFeeAmount(StartDate, EndDate, rows, fee1)
                    dTotalMortgageRegFees = dTotalMortgageRegFees + theAmount
                    dataRow("Col4FeesCollected") = theAmount

                    heritageAmount = GetFeeAmount(StartDate, EndDate, rows, fee2)
                    dTotalHeritageFees = dTotalHeritageFees + heritageAmount
                    dataRow("Col5FeesCollected") = heritageAmount

                    ' Column 3 is the sum of the two fee columns; for example, 120.00 in
                    ' registration fees plus 30.00 in the other fee gives 150.00.
                    dataRow("Col3FeesCollected") = theAmount + heritageAmount

                    dataRow("Indebtedness") = recName
                    dataRow("NumberFiledReqFee") = theAmount3
                    dataRow("NumberFiled") = theAmount2


                End If

                ' prevMonth is recorded after the row is added, and the reader is closed here so
                ' that the next ExecuteReader on the same connection can open a new reader.
                dtSelect.Rows.Add(dataRow)
                prevMonth = rows
                rdrSelect.Close()

            End If

        Next

        Me.DataSource = dtSelect

        Finally
        If rdrSelect IsNot Nothing Then rdrSelect.Close()

        daSelect.Dispose()
        cmdSelect.Dispose()
        cmd2.Dispose()
        cmd3.Dispose()
        conSelect.Close()
        conSelect.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Looks up a FeeItemID by label code with a bound parameter; a Nothing code is sent as an
    ''' empty string.
    ''' </summary>
    Function GetFeeID(ByVal Code As String) As Integer
        Dim conSum As New OleDbConnection
        Dim cmdSumm As New OleDbCommand

        conSum.ConnectionString = DBConStr
        conSum.Open()

        cmdSumm.Connection = conSum
        Dim sQuery As String = "SELECT FeeItemID FROM FeeItems WHERE LabelCode = ?"

        cmdSumm.CommandText = sQuery
        cmdSumm.Parameters.AddWithValue("?", If(Code, ""))
        ' ExecuteScalar returns Nothing when no row matches, and Nothing & "" gives "", so Val
        ' returns 0 for an unknown code.
        GetFeeID = Val(cmdSumm.ExecuteScalar & "")

        cmdSumm.Dispose()
        conSum.Close()
        conSum.Dispose()
    End Function
    ''' <summary>
    ''' Sums the non-void charge transactions of one fee item for documents recorded in the given
    ''' month and date range.
    ''' </summary>
    Function GetFeeAmount(ByVal StartDate As Date, ByVal EndDate As Date, ByVal iMonth As Integer, ByVal FeeItem As Integer) As Decimal
        Dim conSum As New OleDbConnection
        Dim cmdSumm As New OleDbCommand

        conSum.ConnectionString = DBConStr
        conSum.Open()

        cmdSumm.Connection = conSum
        ' Multiplying by -1 turns the stored charge amounts into positive fee totals; for example,
        ' charges of -20 and -5 give 25.
        Dim sQuery As String = "" _
        & "SELECT SUM(Transactions.Amount * -1) as Fees " _
        & "FROM Transactions INNER JOIN Documents ON Transactions.DocumentID = Documents.DocID " _
        & "WHERE Transactions.PaymentType = 'charge' AND Documents.RecordDateTime >= '" _
        & StartDate & "' AND Documents.RecordDateTime < '" & EndDate & "' AND MONTH(Documents.RecordDateTime) = " & iMonth & " AND " _
        & "Transactions.Void = <FALSE /> AND Transactions.FeeItemID = " & FeeItem

        cmdSumm.CommandText = SQLCompat(sQuery)
        ' When no transaction matches, SUM returns NULL, and the DBNull-to-"" conversion makes Val
        ' return 0.
        GetFeeAmount = Val(cmdSumm.ExecuteScalar & "")

        cmdSumm.Dispose()
        conSum.Close()
        conSum.Dispose()
    End Function
    ''' <summary>
    ''' Counts documents in a month that carry both the configured instrument and the configured fee
    ''' input.
    ''' </summary>
    Function GetMortgageCount(ByVal StartDate As Date, ByVal EndDate As Date, ByVal iMonth As Integer) As Integer
        Dim conSum As New OleDbConnection
        Dim cmdSumm As New OleDbCommand

        conSum.ConnectionString = DBConStr
        conSum.Open()

        cmdSumm.Connection = conSum

        ' The instrument ID and the fee input ID come from two different options, and both are
        ' joined into the SQL as numbers.
        Dim insId As Integer = GetOption("mortgage_reg_fee_inst")
        Dim feeId As Integer = GetOption("mortgage_fee_input")

        Dim sQuery As String

        ' COUNT is not DISTINCT here, so a document with several matching receipt inputs or
        ' instrument links is counted once for each joined row.
        sQuery = "SELECT COUNT(Documents.DocID) " _
               & "FROM ReceiptInputs INNER JOIN ReceiptItems ON ReceiptInputs.ReceiptItemID = ReceiptItems.ReceiptItemID INNER JOIN " _
               & "Documents INNER JOIN DocInstruments ON Documents.DocID = DocInstruments.DocID INNER JOIN " _
               & "Instruments ON DocInstruments.InstrumentID = Instruments.InstrumentID ON " _
               & "ReceiptItems.DocID = Documents.DocID " _
               & "WHERE Instruments.InstrumentID = " & insId _
               & " AND ReceiptInputs.FeeInputID = " & feeId _
               & " AND Documents.RecordDateTime >= '" & StartDate & "' AND Documents.RecordDateTime < '" & EndDate & "'" _
               & " AND MONTH(Documents.RecordDateTime) = " & iMonth


        cmdSumm.CommandText = SQLCompat(sQuery)
        ' The scalar is converted to Integer implicitly on assignment.
        GetMortgageCount = cmdSumm.ExecuteScalar

        cmdSumm.Dispose()
        conSum.Close()
        conSum.Dispose()
    End Function


#End Region


    ''' <summary>
    ''' Joins the page number and page count boxes into one "Page x of y" string at print time.
    ''' </summary>
    Private Sub PageFooter1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint
        txtPageOf.Text = "Page " & txtPage.Text & " of " & txtPageCount.Text
    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
        ' Every "County" in the county name is removed; with county number 7 and the name "Lake
        ' County", the text is "7 - Lake " with a trailing space.
        txtCountyName.Text = GetOption("county_number") & " - " & GetOption("county_name").Replace("County", "")
        txtPhone.Text = GetOption("office_phone")
    End Sub

    ''' <summary>
    ''' Fills the certification block from options and from sDate, so sDate must be set before the
    ''' report runs.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        txtEmail.Text = GetOption("mortgage_reg_email")
        txtCertifiedBy.Text = GetOption("clerk_name")
        txtCountyCertified.Text = GetOption("county_number") & " - " & GetOption("county_name").Replace("County", "")
        txtDateSubmitted.Text = sDate
    End Sub

    Private Sub rptMortgageRegistration_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

    End Sub

    ''' <summary>
    ''' Hides the optional-filing column and its total when optional mortgages are excluded, which
    ''' matches LoadData leaving those mortgages out of the counts under the same option.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
        If GetOption("exclude_optional_mortgages") = "yes" Then
            txtFiledOpt.Visible = False
            txtFiledOptTotal.Visible = False
        End If
    End Sub
End Class
End Namespace
