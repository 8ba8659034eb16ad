' Edits one row of the Accounts table in a dialog form. On load it fills the account-type combo
' and, when AccountID is positive, reads that row into the text boxes; otherwise it starts a new
' entry set to Revenue. Clicking OK runs IsFormValid, then SaveAccount inserts or updates the row,
' and the form closes with DialogResult OK. The bNew flag set at load decides both insert versus
' update and whether the duplicate checks apply. Callers set AccountID before showing the form and
' can read it afterwards to get a new row's ID.
Namespace BrateNo
Public Class frmAccountDetails
    Public AccountID As Integer
    Dim bNew As Boolean
    Private Sub frmAccountDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadAccountTypes()
        ' An AccountID of zero or below means a new account.
        If AccountID > 0 Then
            LoadAccount()
            bNew = False
        Else
            bNew = True
            ' LoadAccountTypes runs first so the Revenue item already exists when this text is
            ' set.
            cboAccountType.Text = "Revenue"
        End If

    End Sub
    Sub LoadAccount()
        Dim MyConnection As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim MyCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand
        MyConnection.ConnectionString = DBConStr
        MyConnection.Open()
        MyCommand.Connection = MyConnection


        Dim strSelect As String
        strSelect = "SELECT * FROM Accounts WHERE AccountID = " & AccountID
        MyCommand.CommandText = strSelect
        Dim MyReader As OleDb.OleDbDataReader = MyCommand.ExecuteReader
        If MyReader.Read Then

            ' Appending "" turns a DBNull field into an empty string before it is assigned.
            txtAccountNumber.Text = MyReader.Item("AccountNumber") & ""
            txtAccountName.Text = MyReader.Item("Name") & ""
            txtSort.Text = MyReader.Item("SortOrder") & ""
            ' ValueMember is used here to carry the numeric type code from the row. Val turns a
            ' null or non-numeric field into 0, which matches neither branch below, so the combo
            ' keeps its current text.
            cboAccountType.ValueMember = Val(MyReader.Item("AccountType") & "")
            If cboAccountType.ValueMember = 1 Then
                cboAccountType.Text = "Revenue"
            ElseIf cboAccountType.ValueMember = 2 Then
                cboAccountType.Text = "Receivable"
            End If

        End If
        MyReader.Close()
        MyCommand.Dispose()
        MyConnection.Close()
        MyConnection.Dispose()

    End Sub
    ''' <summary>
    ''' Returns True when every check passes, or when checks fail but the user closes the warning
    ''' list with OK, so OK there means save anyway. For example, a new account with a blank number
    ''' and a sort order already in use gets two warnings, and it is valid only if the dialog
    ''' returns OK.
    ''' </summary>
    Public Function IsFormValid() As Boolean
        IsFormValid = True
        Dim Problems As New frmWarnList
        Dim SortOrder As Integer
        ' Val gives 0 for blank or non-numeric text, so a blank sort is checked as 0.
        SortOrder = Val(txtSort.Text & "")
        If txtAccountNumber.Text.Trim = "" Then
            Problems.AddWarning("Please enter an account number", True)
            IsFormValid = False
        End If
        If txtAccountName.Text.Trim = "" Then
            Problems.AddWarning("Please enter an account name", True)
            IsFormValid = False
        End If
        ' Because And does not short-circuit, the lookup query also runs when editing, but only
        ' new accounts can fail this check.
        If AccountNameExists(txtAccountName.Text) And bNew Then
            Problems.AddWarning("Duplicate account name. Please enter a different name.", True)
            IsFormValid = False
        End If
        If SortExists(SortOrder) And bNew Then
            Problems.AddWarning("Duplicate sort order.", True)
            IsFormValid = False
        End If

        If IsFormValid = False Then
            If Problems.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                IsFormValid = True
            End If

        End If
    End Function
    Public Sub SaveAccount()
        Dim MyConnection As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim MyCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand
        MyConnection.ConnectionString = DBConStr
        MyConnection.Open()
        MyCommand.Connection = MyConnection
        Try
        Dim strSQL As String

        If bNew Then
            ' The text fields go through SQLSafe before being quoted, while sort and type are Val
            ' numbers, so a blank becomes 0.
            strSQL = "INSERT INTO Accounts ([Name], [AccountNumber], [SortOrder], [AccountType]) VALUES ('" & _
                SQLSafe(txtAccountName.Text, False) & "', '" & _
                SQLSafe(txtAccountNumber.Text, False) & "', " & _
                Val(txtSort.Text & "") & ", " & _
                Val(cboAccountType.ValueMember & "") & _
                ")"
            MyCommand.CommandText = strSQL
            MyCommand.ExecuteNonQuery()

            ' The new AccountID is looked up by account number; if several rows share that number,
            ' the highest ID (the row just added) is kept.
            strSQL = "SELECT MAX(AccountID) FROM Accounts WHERE AccountNumber = ?"
            MyCommand.CommandText = strSQL
            MyCommand.Parameters.AddWithValue("?", txtAccountNumber.Text)
            ' Storing the looked-up ID here lets the caller read the new row's AccountID after the
            ' dialog closes.
            AccountID = Val(MyCommand.ExecuteScalar)
        Else

            ' Writes all four columns back to the row that was loaded at start.
            strSQL = "UPDATE Accounts SET [Name] = '" & SQLSafe(txtAccountName.Text, False) & _
            "', [AccountNumber] = '" & SQLSafe(txtAccountNumber.Text, False) & _
            "', [SortOrder] = " & Val(txtSort.Text & "") & _
            ", [AccountType] = " & Val(cboAccountType.ValueMember & "") & _
             " WHERE AccountID = " & AccountID
            MyCommand.CommandText = strSQL
            MyCommand.ExecuteNonQuery()
        End If

        Finally
        ' The Finally block releases the command and connection even when a statement throws, and
        ' the exception still reaches btnOK_Click.
        MyCommand.Dispose()
        MyConnection.Close()
        MyConnection.Dispose()
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' If SaveAccount throws, the lines after it do not run, so the form stays open with no
        ' DialogResult set.
        If IsFormValid Then
            SaveAccount()
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If


    End Sub
    ''' <summary>
    ''' Each pair links display text to code 1 or 2, the value saved in AccountType.
    ''' </summary>
    Sub LoadAccountTypes()
        cboAccountType.Items.Clear()
        cboAccountType.Items.Add(New NameValuePair("Revenue", 1))
        cboAccountType.Items.Add(New NameValuePair("Receivable", 2))
        cboAccountType.DisplayMember = "Name"
        cboAccountType.ValueMember = "Value"
    End Sub
    Function AccountNameExists(ByVal AccountName As String) As Boolean
        Dim strSQL As String
        strSQL = "SELECT * FROM Accounts WHERE Name = ?"
        Dim MyConnection As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim MyCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand
        MyConnection.ConnectionString = DBConStr
        MyConnection.Open()
        MyCommand.Connection = MyConnection
        MyCommand.CommandText = strSQL
        MyCommand.Parameters.AddWithValue("?", AccountName)
        Try
        ' ExecuteScalar returns the first column of the first matching row, or Nothing when no row
        ' matches. Appending "" makes Nothing and DBNull both compare as empty, so a match counts
        ' only when that column is non-null.
        If MyCommand.ExecuteScalar & "" = "" Then
            Return False
        Else
            Return True
        End If
        Finally
            MyCommand.Dispose()
            MyConnection.Close()
            MyConnection.Dispose()
        End Try

    End Function
    Function SortExists(ByVal Sort As Integer) As Boolean
        Dim strSQL As String
        strSQL = "SELECT * FROM Accounts WHERE SortOrder = " & Sort

        Dim MyConnection As OleDb.OleDbConnection = New OleDb.OleDbConnection
        Dim MyCommand As OleDb.OleDbCommand = New OleDb.OleDbCommand
        MyConnection.ConnectionString = DBConStr
        MyConnection.Open()
        MyCommand.Connection = MyConnection
        MyCommand.CommandText = strSQL
        Try
        ' Same test as AccountNameExists, applied to rows with this sort value.
        If MyCommand.ExecuteScalar & "" = "" Then
            Return False
        Else
            Return True
        End If
        Finally
            MyCommand.Dispose()
            MyConnection.Close()
            MyConnection.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Keeps the type code in step with the chosen text, so SaveAccount stores 1 for Revenue and 2
    ''' for Receivable. Any other text leaves the previous code.
    ''' </summary>
    Private Sub cboAccountType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAccountType.SelectedIndexChanged
        If cboAccountType.Text = "Revenue" Then
            cboAccountType.ValueMember = 1
        ElseIf cboAccountType.Text = "Receivable" Then
            cboAccountType.ValueMember = 2
        End If
    End Sub
End Class
End Namespace
