Namespace BrateNo
''' <summary>
''' Gets the current user's password and a cash drawer before receipt work goes on. On load,
''' LoadCashDrawers fills the drawer combo from the CashDrawers table and preselects a drawer that
''' is either the user's default or tied to this workstation. OK calls CheckLogin, which compares
''' GetMD5Hash of the typed text with the user's stored Password. Only when that passes and a drawer
''' with a positive ID is chosen does the form store the ID in CashDrawerID and close with
''' DialogResult.OK, so the caller reads CashDrawerID after checking the result.
''' </summary>
Public Class frmReceiptLogin

    ''' <summary>
    ''' Set only on a successful OK, so it is meaningful only when DialogResult is OK.
    ''' </summary>
    Public CashDrawerID As Integer

    Private Sub frmReceiptLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadCashDrawers()
    End Sub

    Public Sub LoadCashDrawers()
        Dim OleConnection As New OleDb.OleDbConnection
        Dim OleCmd As New OleDb.OleDbCommand
        Dim OleData As OleDb.OleDbDataReader = Nothing
        Dim SQL As String
        Dim WSName As String
        Dim DefaultDrawer As Integer

        cboCashDrawer.Items.Clear()

        WSName = GetMachineName()

        ' Check if user has a default cash drawer designated

        SQL = "SELECT CashDrawerID FROM Users WHERE UserID = ?"
        OleConnection.ConnectionString = DBConStr
        Try
        OleConnection.Open()
        OleCmd.Connection = OleConnection
        OleCmd.CommandText = SQL
        OleCmd.Parameters.AddWithValue("@UserID", CurrentUser.UserID)
        ' Appending "" turns a null column or a missing user row into an empty string, so Val
        ' gives 0.
        DefaultDrawer = Val(OleCmd.ExecuteScalar & "")
        ' Clearing the UserID parameter lets the same open command run the drawer query, which
        ' takes no parameters.
        OleCmd.Parameters.Clear()

        ' Get entries from CashDrawers table

        SQL = "SELECT * FROM CashDrawers ORDER BY Name"
        OleCmd.CommandText = SQL
        OleData = OleCmd.ExecuteReader
        Do While OleData.Read
            Dim itm As New Infragistics.Win.ValueListItem

            itm.DisplayText = OleData("Name") & ""
            itm.DataValue = OleData("CashDrawerID")
            itm.Tag = OleData("Workstation") & ""
            cboCashDrawer.Items.Add(itm)
            If itm.DataValue = DefaultDrawer Then
                ' This current user has a default cash drawer so select it initially.
                cboCashDrawer.Text = itm.DisplayText
            End If
            ' Each match overwrites Text, so the last match in Name order wins, e.g. a default
            ' drawer "B" and a workstation drawer "A" leave "B" selected.
            If UCase(itm.Tag) = UCase(WSName) Then
                ' The cash drawer designated for this current workstation needs to be initially selected.
                cboCashDrawer.Text = itm.DisplayText
            End If
        Loop
        Finally
        ' The reader is Nothing if a failure came before ExecuteReader, hence the check before
        ' closing it.
        If OleData IsNot Nothing Then OleData.Close()
        OleCmd.Dispose()
        OleConnection.Close()
        OleConnection.Dispose()
        End Try

    End Sub

    Public Function CheckLogin() As Boolean
        Dim OleConnection As New OleDb.OleDbConnection
        Dim OleCmd As New OleDb.OleDbCommand
        Dim OleData As OleDb.OleDbDataReader = Nothing
        Dim SQL As String
        Dim pw As String
        Dim pwdb As String

        ' Returns true if password is correct or user doesn't have a password stored;
        ' false otherwise.

        pw = Me.txtPassword.Text

        ' Get stored password from database

        OleConnection.ConnectionString = DBConStr
        Try
        OleConnection.Open()
        SQL = "SELECT * FROM Users WHERE UserID = ?"
        OleCmd.Connection = OleConnection
        OleCmd.CommandText = SQL
        OleCmd.Parameters.AddWithValue("@UserID", CurrentUser.UserID)
        OleData = OleCmd.ExecuteReader
        ' With no matching row pwdb stays Nothing, which VB's string = treats as empty, so an
        ' empty password then passes.
        If OleData.Read Then pwdb = OleData("Password") & ""
        ' Or does not short-circuit, so GetMD5Hash runs even for an empty entry.
        If GetMD5Hash(pw) = pwdb Or (pw = "" And pwdb = "") Then
            CheckLogin = True
        Else
            CheckLogin = False
        End If
        Finally
        If OleData IsNot Nothing Then OleData.Close()
        OleCmd.Dispose()
        OleConnection.Close()
        OleConnection.Dispose()
        End Try
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If CheckLogin() = True Then
            ' Relies on drawer IDs being positive, so the combo must hold a chosen drawer.
            If cboCashDrawer.Value > 0 Then
                CashDrawerID = cboCashDrawer.Value
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MessageBox.Show("Please select a cash drawer before continuing.", "Select a Cash Drawer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboCashDrawer.Focus()
            End If
        Else
            MessageBox.Show("Incorrect password.  Please try again.", "Receipt Login", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPassword.Focus()
            ' Selecting the text lets the user overwrite the rejected password directly.
            txtPassword.SelectAll()
        End If
    End Sub

End Class
End Namespace
