' Lets an operator type a document number and accepts it only when a Documents row matches,
' storing that row's DocID in iDocID for the caller after an OK result. Cancel closes with a
' Cancel result.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmBatchScanAssignDoc
    ''' <summary>
    ''' Set only when DocExists finds a row; otherwise keeps its previous value.
    ''' </summary>
    Friend iDocID As Integer

    Private Sub frmBatchScanAssignDoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' An unknown number leaves the dialog open without a message.
        If DocExists(txtDocNumber.Text) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Function DocExists(ByVal DocNumber As String) As Boolean
        Dim Con As New OleDbConnection
        Dim Cmd As New OleDbCommand
        Dim DR As OleDbDataReader
        Dim SQL As String
        Dim TempFound As Boolean = False

        Con.ConnectionString = DBConStr
        Con.Open()
        Cmd.Connection = Con

        SQL = "SELECT * FROM Documents WHERE DocNumber = ?"
        Cmd.CommandText = SQL
        ' OleDb binds "?" by position, so the parameter name is ignored; Nothing is sent as an
        ' empty string.
        Cmd.Parameters.AddWithValue("@DocNumber", If(DocNumber, ""))

        DR = Cmd.ExecuteReader

        If DR.Read() Then
            TempFound = True
            ' Appending "" turns DBNull into an empty string, which Val reads as 0.
            iDocID = Val(DR.Item("DocID") & "")
        End If
        DR.Close()
        Cmd.Dispose()
        Con.Close()
        Con.Dispose()

        Return TempFound

    End Function
End Class
End Namespace
