Imports System.Data.OleDb
Imports System.ComponentModel

Namespace BrateNo
''' <summary>
''' Plays two roles: an instance made with the eight-argument constructor is one check row for the
''' report, while one made with the parameterless constructor builds the query, fills a list of row
''' instances and binds that list to Report.
''' </summary>
Public Class CheckSummaryBuilder
    Inherits ABuilder
    Implements System.IComparable(Of CheckSummaryBuilder)
    Implements IProgressable

    Private _receiptNumber As Integer
    Private _receiptDate As Date
    Private _customerName As String
    Private _drawerName As String
    Private _userName As String
    Private _paymentType As String
    Private _paymentReference As String
    Private _amount As Decimal
    ''' <summary>
    ''' Must be set before GetCheckSummaries, whose Finally block assigns its DataSource.
    ''' </summary>
    Private _report As DataDynamics.ActiveReports.ActiveReport

    Public ReadOnly Property ReceiptNumber() As Integer
        Get
            Return _receiptNumber
        End Get
    End Property

    ''' <summary>
    ''' Exposes only the date part, formatted for the current culture; sorting through CompareTo
    ''' still uses the full date and time.
    ''' </summary>
    Public ReadOnly Property ReceiptDateTime() As String
        Get
            Return _receiptDate.ToShortDateString
        End Get
    End Property

    Public ReadOnly Property CustomerName() As String
        Get
            Return _customerName
        End Get
    End Property

    Public ReadOnly Property DrawerName() As String
        Get
            Return _drawerName
        End Get
    End Property

    Public ReadOnly Property UserName() As String
        Get
            Return _userName
        End Get
    End Property

    Public ReadOnly Property PaymentType() As String
        Get
            Return _paymentType
        End Get
    End Property

    Public ReadOnly Property PaymentReference() As String
        Get
            Return _paymentReference
        End Get
    End Property

    Public ReadOnly Property Amount() As Decimal
        Get
            Return _amount
        End Get
    End Property

    Public Property Report() As DataDynamics.ActiveReports.ActiveReport
        Get
            Return _report
        End Get
        Set(ByVal value As DataDynamics.ActiveReports.ActiveReport)
            _report = value
        End Set
    End Property

    Public Overloads Overrides Sub AddOperator(ByVal operatorMethod As CreateDelegateOperator)
        AddDelegateMethod(operatorMethod)
    End Sub

    Public Overloads Overrides Sub AddOperator(ByVal statement As String)
        _operators.Add(statement)
    End Sub

    ''' <summary>
    ''' Sums transaction amounts per receipt, payment type and payment reference, keeping only the
    ''' 'check' payment type; the added operators are appended after the fixed WHERE clause and
    ''' before GROUP BY.
    ''' </summary>
    Public Overloads Overrides Function BuildStatement() As String
        _isFirstOperator = True

        sqlStatement.Append("SELECT ")

        sqlStatement.Append(" Receipts.ReceiptNumber, Receipts.ReceiptDateTime, Receipts.CustomerName,CashDrawers.Name, Users.UserName, Transactions.PaymentType, Transactions.PaymentReference, SUM(Transactions.Amount) AS Amount ")

        sqlStatement.Append(" FROM Receipts ")
        ' Inner joins mean a receipt appears only if it has transactions and matching drawer and
        ' user rows.
        sqlStatement.Append("INNER JOIN Transactions ON Receipts.ReceiptID = Transactions.ReceiptID INNER JOIN CashDrawers ON Receipts.CashDrawerID = CashDrawers.CashDrawerID INNER JOIN Users ON Receipts.UserID = Users.UserID ")
        sqlStatement.Append("WHERE (Receipts.Void = 0) AND (Transactions.Void = 0) ")

        _isFirstOperator = False

        For Each clause As String In _operators
            sqlStatement.Append(sqlConversion(clause))
        Next

        ' Two check transactions on one receipt with the same reference merge into one row with
        ' their amounts summed; HAVING can test PaymentType because it is a grouping column.
        sqlStatement.Append("GROUP BY Receipts.ReceiptDateTime, Receipts.ReceiptNumber, Transactions.PaymentReference, Transactions.PaymentType, Receipts.CustomerName, CashDrawers.Name, Users.UserName HAVING (Transactions.PaymentType = 'check') ORDER BY Receipts.ReceiptNumber")

        Return sqlStatement.ToString

    End Function


    ''' <summary>
    ''' Row constructor used by GetCheckSummaries; the values are stored as given and exposed
    ''' through the read-only properties.
    ''' </summary>
    Public Sub New(ByVal receiptNumber As Integer, ByVal receiptDate As Date, ByVal customerName As String, ByVal drawerName As String, ByVal username As String, ByVal paymentType As String, ByVal paymentReference As String, ByVal amount As Decimal)
        MyBase.New()
        _receiptNumber = receiptNumber
        _receiptDate = receiptDate
        _customerName = customerName
        _drawerName = drawerName
        _userName = username
        _paymentType = paymentType
        _paymentReference = paymentReference
        _amount = amount
    End Sub

    Public Sub New()
        MyBase.New()

    End Sub

    Public Sub GetCheckSummaries()

        Dim statement As String = BuildStatement()

        RaiseEvent ProcessStarting(Me, New DoWorkEventArgs(100))

        ' Uses the inherited conMain connection; Fill opens and closes it when it is not already
        ' open.
        Dim dataAdapter As New OleDbDataAdapter(statement, conMain)
        Dim dtMain As New System.Data.DataTable

        Dim passedItems As Integer = 0
        Dim failedItems As Integer = 0

        Dim summaries As New List(Of CheckSummaryBuilder)

        Try
            dataAdapter.Fill(dtMain)

            For Each row As System.Data.DataRow In dtMain.Rows

                ' CustomerName and PaymentReference go through ToString, so a DBNull becomes an
                ' empty string, while CStr, CInt, CDate and CDec throw on DBNull and send control
                ' to the Catch block.
                summaries.Add(New CheckSummaryBuilder( _
                    CInt(row("ReceiptNumber")), _
                    CDate(row("ReceiptDateTime")), _
                    row("CustomerName").ToString(), _
                    CStr(row("Name")), _
                    CStr(row("UserName")), _
                    CStr(row("PaymentType")), _
                    row("PaymentReference").ToString(), _
                    CDec(row("Amount"))))


                ' Raised once per row; the percentage argument is always 0, so only the message
                ' text changes.
                RaiseEvent ProcessProgressed(Me, New ProgressChangedEventArgs(0, "Processing Check Summary " & (passedItems + 1)))

            Next

        Catch ex As Exception
            ' Rows added before the failing one stay in summaries and still reach the report.
            RaiseEvent ProcessFailed(Me, New RunWorkerCompletedEventArgs(String.Format("An Error occured with {0}", passedItems.ToString), ex, False))
            failedItems += 1

            RaiseEvent ProcessProgressed(Me, New ProgressChangedEventArgs(0, String.Format("An Error occurred on item {0}", passedItems)))

        Finally

            ' Runs on success and on failure, so the report gets a full, partial or empty list and
            ' ProcessComplete always fires without an error attached.
            _report.DataSource = summaries
            RaiseEvent ProcessComplete(Me, New RunWorkerCompletedEventArgs(Nothing, Nothing, False))
        End Try

    End Sub

    ''' <summary>
    ''' Orders rows by their full receipt date and time; a Nothing argument sorts before this
    ''' instance. Example: two receipts on the same day at 09:00 and 14:00 show the same
    ''' ReceiptDateTime string, yet the 09:00 one compares as smaller.
    ''' </summary>
    Public Function CompareTo(ByVal other As CheckSummaryBuilder) As Integer Implements IComparable(Of CheckSummaryBuilder).CompareTo
        If other Is Nothing Then
            Return 1
        ElseIf other Is Me Then
            Return 0
        Else
            Return _receiptDate.CompareTo(other._receiptDate)
        End If
    End Function

    Public Event ProcessComplete As EventHandler(Of System.ComponentModel.RunWorkerCompletedEventArgs) Implements IProgressable.ProcessComplete
    Public Event ProcessFailed As EventHandler(Of System.ComponentModel.RunWorkerCompletedEventArgs) Implements IProgressable.ProcessFailed
    Public Event ProcessProgressed As EventHandler(Of System.ComponentModel.ProgressChangedEventArgs) Implements IProgressable.ProcessProgressed
    Public Event ProcessStarting As EventHandler(Of System.ComponentModel.DoWorkEventArgs) Implements IProgressable.ProcessStarting
    Public Event StepFailed As EventHandler(Of System.ComponentModel.RunWorkerCompletedEventArgs) Implements IProgressable.StepFailed

    Public ReadOnly Property Span() As Integer Implements IProgressable.Span
        Get

        End Get
    End Property

    ''' <summary>
    ''' Runs the whole job synchronously on the caller's thread.
    ''' </summary>
    Public Sub Start() Implements IProgressable.Start
        GetCheckSummaries()
    End Sub

    Public ReadOnly Property Title() As String Implements IProgressable.Title
        Get
            Return "Check Summary"
        End Get
    End Property
End Class
End Namespace
