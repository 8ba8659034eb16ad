Imports BrateNo.DataAccess
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.ComponentModel


Namespace BrateNo
''' <summary>
''' Builds one SQL statement that totals charges, on-account amounts and payments on account per
''' customer, runs it through ReceiptProvider, and hands the resulting list to an ActiveReport as
''' its data source, reporting through the IProgressable events.
''' </summary>
Public Class ChargeSummaryBuilder
    Inherits ABuilder
    Implements IProgressable

    ''' <summary>
    ''' Report that receives the summaries; it must be set before GetChargeSummaries runs, because
    ''' the Finally block there assigns its DataSource unconditionally.
    ''' </summary>
    Private _report As ActiveReport

    Public Event ProcessComplete As EventHandler(Of RunWorkerCompletedEventArgs) Implements IProgressable.ProcessComplete
    Public Event ProcessFailed As EventHandler(Of RunWorkerCompletedEventArgs) Implements IProgressable.ProcessFailed
    Public Event ProcessProgressed As EventHandler(Of ProgressChangedEventArgs) Implements IProgressable.ProcessProgressed
    Public Event ProcessStarting As EventHandler(Of DoWorkEventArgs) Implements IProgressable.ProcessStarting
    Public Event StepFailed As EventHandler(Of RunWorkerCompletedEventArgs) Implements IProgressable.StepFailed

    Public Property Report() As ActiveReport
        Get
            Return _report
        End Get
        Set(value As ActiveReport)
            _report = value
        End Set
    End Property

    Public Overrides Sub AddOperator(operatorMethod As CreateDelegateOperator)
        AddDelegateMethod(operatorMethod)

    End Sub

    ''' <summary>
    ''' Text added here is passed through sqlConversion in insertion order and appended inside the
    ''' Receipts subquery that BuildStatement opens.
    ''' </summary>
    Public Overrides Sub AddOperator(statement As String)
        _operators.Add(statement)
    End Sub

    ''' <summary>
    ''' The statement has three parts: a CTE of per-receipt amounts, a ReceiptID filter made from
    ''' the added operators, and an outer query that groups the CTE by customer.
    ''' </summary>
    Public Overrides Function BuildStatement() As String
        _isFirstOperator = True

        sqlStatement.Append("WITH sqlCTE (ReceiptID, ReceiptNumber, ReceiptDateTime, [Type], CustomerID, CustomerName, Charged, Debited, Posted) AS (")

        sqlStatement.Append("SELECT ")

        sqlStatement.Append("r.ReceiptID, r.ReceiptNumber, r.ReceiptDateTime, r.Type, r.CustomerID, Customers.Name AS CustomerName, ")
        ' Charged is the negated sum of non-void 'Charge' transactions minus the other payments
        ' and on-account amounts, leaving out change and refund rows and POA receipts; ISNULL
        ' turns an empty sum into 0. Example: a Charge sum of -50 with a 10 cash payment gives 50
        ' - (10 + 0) = 40.
        sqlStatement.Append("(ISNULL(CAST((SELECT SUM(AMOUNT) FROM Transactions t2 WHERE t2.ReceiptID = r.ReceiptID AND t2.PaymentType = 'Charge' AND t2.Void = 0) AS Money),0) * -1) - " & _
                                " (ISNULL(CAST((SELECT SUM(AMOUNT) FROM Transactions t3 WHERE t3.ReceiptID = r.ReceiptID AND t3.PaymentType <> 'Charge' AND t3.PaymentType <> 'On Account' AND t3.TransactionType <> 'Change' AND t3.TransactionType <> 'Refund' AND t3.Void = 0 AND r.Type <> 'POA') AS Money),0) +" & _
                                " ISNULL(CAST((SELECT SUM(Amount) FROM Transactions t4 WHERE t4.ReceiptID = r.ReceiptID AND t4.PaymentType = 'On Account'  AND t4.TransactionType <> 'Change' and t4.TransactionType <> 'Refund' AND t4.Void = 0 AND r.Type <> 'POA') AS Money),0)) AS Charged, " & _
                                "ISNULL(CAST((SELECT SUM(Amount) FROM Transactions t WHERE t.ReceiptID = r.ReceiptID AND t.PaymentType = 'On Account' AND t.TransactionType <> 'Change' AND t.TransactionType <> 'Refund' AND r.Type <> 'POA' AND t.Void = 0) AS Money),0) AS Debited, " & _
                                "ISNULL(CAST((SELECT SUM(Amount) FROM Transactions t1  WHERE t1.ReceiptID = r.ReceiptID AND t1.TransactionType = 'POA' and t1.Void = 0) AS Money),0) AS Posted ")
        sqlStatement.Append(" FROM Receipts r ")
        ' The LEFT JOIN keeps receipts with no customer, which then group together under a null
        ' CustomerName and CustomerID; the INNER JOINs drop receipts whose drawer or user row is
        ' missing.
        sqlStatement.Append("INNER JOIN CashDrawers ON r.CashDrawerID = CashDrawers.CashDrawerID INNER JOIN Users ON r.UserID = Users.UserID LEFT JOIN Customers ON r.CustomerID = Customers.CustomerID ")
        sqlStatement.Append("WHERE (r.Void = 0) ")
        ' The converted operator text lands inside this subquery, so it narrows which ReceiptIDs
        ' reach the CTE rather than filtering the CTE itself.
        sqlStatement.Append("AND r.ReceiptID IN (SELECT ReceiptID FROM Receipts ")
        _isFirstOperator = True

        For Each clause As String In _operators
            sqlStatement.Append(sqlConversion(clause))
        Next

        ' This parenthesis closes the ReceiptID subquery; the leading one on the next line closes
        ' the CTE.
        sqlStatement.Append(")")
        ' ReceiptDate is the latest receipt time among each customer's rows.
        sqlStatement.Append(") SELECT CustomerName, CustomerID, SUM(Charged) AS Charged, SUM(Debited) AS Debited, SUM(Posted) AS Posted, MAX(ReceiptDateTime) AS ReceiptDate ")
        sqlStatement.Append("FROM sqlCTE ")
        sqlStatement.Append("GROUP BY CustomerName, CustomerID ")
        ' Customers whose three totals are all zero are left out of the report.
        sqlStatement.Append("HAVING SUM(Charged) <> 0 OR SUM(Debited) <> 0 OR SUM(Posted) <> 0 ")
        sqlStatement.Append("ORDER BY CustomerName")

        Return sqlStatement.ToString

    End Function


    Public Sub GetChargeSummaries()
        'Begin working on the report
        Dim statement As String = BuildStatement()

        RaiseEvent ProcessStarting(Me, New DoWorkEventArgs(100))

        Dim passedItems As Integer = 0
        Dim failedItems As Integer = 0

        Dim provider As New ReceiptProvider
        Dim summaries As List(Of ReceiptSummary) = Nothing

        Try


            ' Only one progress message is raised, since the whole summary comes from a single
            ' query.
            RaiseEvent ProcessProgressed(Me, New ProgressChangedEventArgs(0, "Processing Charge Summary " & (passedItems + 1)))
            summaries = provider.GetReceiptSummary(statement)



        Catch ex As Exception

            ' On failure summaries stays Nothing, and ProcessFailed is raised before the progress
            ' message.
            RaiseEvent ProcessFailed(Me, New RunWorkerCompletedEventArgs(String.Format("An Error occured with {0}", passedItems.ToString), ex, False))
            failedItems += 1

            RaiseEvent ProcessProgressed(Me, New ProgressChangedEventArgs(0, String.Format("An Error occurred on item {0}", passedItems)))

        Finally

            ' Finally runs after both success and failure, so the report is always bound, to
            ' Nothing after an error, and ProcessComplete always fires with no error attached.
            _report.DataSource = summaries
            RaiseEvent ProcessComplete(Me, New RunWorkerCompletedEventArgs(Nothing, Nothing, False))

        End Try


    End Sub

    Public ReadOnly Property Span() As Integer Implements IProgressable.Span
        Get

        End Get
    End Property

    ''' <summary>
    ''' Runs the whole job synchronously on the caller's thread.
    ''' </summary>
    Public Sub Start() Implements IProgressable.Start
        GetChargeSummaries()
    End Sub

    Public ReadOnly Property Title() As String Implements IProgressable.Title
        Get
            Return "Customer Charge Summary"
        End Get
    End Property
End Class
End Namespace
