Imports System.Data.OleDb

Namespace BrateNo.DataAccess
''' <summary>
''' Reads receipts for frmDocInfo and the charge summary report.
''' </summary>
Public Class ReceiptProvider

    ''' <summary>
    ''' The receipt number of a ReceiptID; "" when there is no such receipt.
    ''' </summary>
    Public Function GetReceiptNumber(ByVal receiptID As Integer) As String
        Using con As New OleDbConnection(modMain.DBConStr)
            con.Open()
            Using cmd As New OleDbCommand("SELECT ReceiptNumber FROM Receipts WHERE ReceiptID = ?", con)
                cmd.Parameters.AddWithValue("?", receiptID)
                Return cmd.ExecuteScalar() & ""
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Runs the statement of ChargeSummaryBuilder: one summary per row of its columns
    ''' CustomerName, CustomerID, Charged, Debited, Posted and ReceiptDate.
    ''' </summary>
    Public Function GetReceiptSummary(ByVal sql As String) As List(Of ReceiptSummary)
        Dim summaries As New List(Of ReceiptSummary)

        Using con As New OleDbConnection(modMain.DBConStr)
            con.Open()
            Using cmd As New OleDbCommand(sql, con)
                Using reader As OleDbDataReader = cmd.ExecuteReader()
                    Do While reader.Read()
                        Dim summary As New ReceiptSummary
                        summary.CustomerName = reader("CustomerName") & ""
                        summary.CustomerID = CInt(Val(reader("CustomerID") & ""))
                        summary.Charged = ToDecimal(reader("Charged"))
                        summary.TotalDebited = ToDecimal(reader("Debited"))
                        summary.TotalPosted = ToDecimal(reader("Posted"))
                        If Not IsDBNull(reader("ReceiptDate")) Then summary.ReceiptDate = CDate(reader("ReceiptDate"))
                        summaries.Add(summary)
                    Loop
                End Using
            End Using
        End Using

        Return summaries
    End Function

    Private Shared Function ToDecimal(ByVal value As Object) As Decimal
        If value Is Nothing OrElse IsDBNull(value) Then Return 0
        Return CDec(value)
    End Function

End Class
End Namespace
