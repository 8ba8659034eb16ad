' A dialog for creating or editing one fee item, which the caller passes in through MyFeeItem
' together with FeeList, the table of existing fees. On load it fills the account combo from the
' Accounts table and, if the fee already has a name, shows its values in edit mode. OK validates
' the inputs, including a case-insensitive duplicate-name check against FeeList, and copies them
' back into MyFeeItem only when they pass. Picking the "<new...>" entry in the combo opens an
' account dialog and then reloads the list.
Imports System.Windows.Forms
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmFeeItem
    Inherits System.Windows.Forms.Form

    Friend MyFeeItem As modMain.FeeItem
    Public FeeList As DataTable
    Dim bEdit As Boolean
    ''' <summary>
    ''' Set by txtFeeName edits so that duplicate checks also run in edit mode once the name has
    ''' been changed.
    ''' </summary>
    Dim bNameChanged As Boolean

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the combo from scratch, with "&lt;new...&gt;" (value "new") always first, followed
    ''' by every account in name order.
    ''' </summary>
    Public Sub LoadAccounts()
        Dim cnn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim rdr As OleDbDataReader
        Dim coll As Collection
        Dim sSQL As String

        cnn = New OleDbConnection
        cmd = New OleDbCommand
        coll = New Collection
        coll.Add(New NameValuePair("<new...>", "new"))

        sSQL = "SELECT * FROM Accounts ORDER BY Name"
        cnn.ConnectionString = DBConStr
        cnn.Open()
        cmd.Connection = cnn
        cmd.CommandText = sSQL
        rdr = cmd.ExecuteReader()

        Do While rdr.Read
            ' Appending "" turns a DBNull name into an empty string.
            coll.Add(New NameValuePair(rdr.Item("Name") & "", rdr.Item("AccountID")))
        Loop
        rdr.Close()
        cmd.Dispose()
        cnn.Close()
        cnn.Dispose()

        cboAccount.DataSource = coll
        cboAccount.DisplayMember = "Name"
        cboAccount.ValueMember = "Value"
        ' Leaves nothing selected, so validation fails until the user picks an account.
        cboAccount.SelectedIndex = -1
    End Sub

    Public Sub ShowFee()
        txtFeeName.Text = MyFeeItem.FeeName
        txtFormula.Text = MyFeeItem.Formula
        txtLabelCode.Text = MyFeeItem.LabelCode
        ' The combo is matched by the string form of AccountID.
        cboAccount.SelectedValue = MyFeeItem.AccountID.ToString
    End Sub

    Private Sub frmFeeItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadAccounts()
        ' An empty FeeName means a new fee, so no duplicate exemption applies.
        If MyFeeItem.FeeName <> "" Then
            ShowFee()
            bEdit = True
        Else
            bEdit = False
        End If
        ' Must come after ShowFee, whose assignment to txtFeeName fires TextChanged and would
        ' otherwise mark the name as changed.
        bNameChanged = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If ValidateForm() = True Then
            MyFeeItem.FeeName = txtFeeName.Text
            MyFeeItem.Formula = txtFormula.Text
            MyFeeItem.AccountID = cboAccount.SelectedValue
            MyFeeItem.AccountName = cboAccount.Text
            MyFeeItem.LabelCode = txtLabelCode.Text
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Public Function ValidateForm() As Boolean
        Dim bError As Boolean
        Dim frm As New frmWarnList

        Dim sFeeName As String = txtFeeName.Text

        If txtFeeName.Text = "" Then
            bError = True
            frm.AddWarning("Please enter a name for this fee.", True)
        End If

        If txtFormula.Text = "" Then
            bError = True
            frm.AddWarning("Please enter a formula.", True)
        End If

        ' Also catches the state left after the "<new...>" popup is cancelled, which clears the
        ' selection.
        If cboAccount.SelectedItem Is Nothing Then
            bError = True
            frm.AddWarning("Please select an account for this fee.", True)
        End If

        For Each rowFee As DataRow In FeeList.Rows
            ' An unchanged name in edit mode is skipped, because it would match the fee's own row.
            If Not bEdit Or bNameChanged Then
                If UCase(rowFee("Name")) = UCase(sFeeName) Then
                    bError = True
                    frm.AddWarning("Duplicate fee name. Please rename this fee item.", True)
                End If
            End If
        Next

        If bError = True Then
            frm.ShowDialog(Me)
            Return False
        Else
            Return True
        End If
    End Function

    Private bAddingAccount As Boolean = False
    ''' <summary>
    ''' The bAddingAccount guard stops the popup from reopening while PopupNewAccount clears or
    ''' rebinds the list.
    ''' </summary>
    Private Sub cboAccount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAccount.SelectedIndexChanged
        If cboAccount.SelectedIndex >= 0 Then
            If cboAccount.SelectedValue.ToString = "new" And Not bAddingAccount Then
                PopupNewAccount()
            End If
        End If
    End Sub

    Public Sub PopupNewAccount()
        Dim frm As frmAccountDetails
        Dim intID As Integer
        bAddingAccount = True
        cboAccount.SelectedIndex = -1
        frm = New frmAccountDetails
        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            intID = frm.AccountID
            LoadAccounts()
            ' Selects the newly added account by matching its displayed name.
            Me.cboAccount.Text = frm.txtAccountName.Text
        End If
        bAddingAccount = False
    End Sub

    Private Sub txtFeeName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFeeName.TextChanged
        bNameChanged = True
    End Sub
End Class
End Namespace
