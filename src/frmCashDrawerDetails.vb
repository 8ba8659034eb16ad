Imports Infragistics.Win

Namespace BrateNo
Public Class frmCashDrawerDetails
  'set this value BEFORE showing the form if editing an
  'existing cash drawer. If a new cash drawer will be created
  'then set this to zero (0) or leave it as it defaults to zero
  Public CashDrawerID As Integer
  ''' <summary>
  ''' Set by the caller before showing; when True, an edited drawer is always saved as active.
  ''' </summary>
  Public UsersAssociated As Boolean
  Dim bNew As Boolean

  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub

  Public Sub LoadCashDrawer()
    Dim cn As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim rs As OleDb.OleDbDataReader

    cn.ConnectionString = DBConStr
    cn.Open()

    cmd.Connection = cn
    cmd.CommandText = "SELECT * FROM CashDrawers WHERE CashDrawerID = " & CashDrawerID
    rs = cmd.ExecuteReader
    ' If no row matches, the fields stay blank and bNew stays False, so saving runs an UPDATE.
    If rs.Read = True Then
      txtName.Text = rs.Item("Name") & ""
      txtWorkstation.Text = rs.Item("Workstation") & ""
      ' A null Active value shows as inactive.
      If rs.Item("Active") Is DBNull.Value Then
        chkActive.Checked = False
      Else
        chkActive.Checked = (rs.Item("Active") = SQL_TRUE)
      End If
    End If
    rs.Close()

    cmd.Dispose()
    cn.Close()
    cn.Dispose()
  End Sub

  Private Sub frmCashDrawerDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Any ID of zero or less is treated as a new drawer.
    If CashDrawerID > 0 Then
      LoadCashDrawer()
      bNew = False
    Else
      bNew = True
    End If

    ' Only new drawers default to active, so a loaded value is kept.
    If bNew = True Then
      chkActive.Checked = True
    End If
  End Sub

  Public Sub SaveCashDrawer()
    Dim cn As New OleDb.OleDbConnection
    Dim cmd As New OleDb.OleDbCommand
    Dim strSQL As String

    cn.ConnectionString = DBConStr
    cn.Open()
    Try
    cmd.Connection = cn

    'save cash drawer:
    If bNew = True Then
      'insert new cash drawer
      strSQL = "INSERT INTO CashDrawers ([Name], [Workstation], [Active]) " & _
              "VALUES (" & _
              "'" & modMain.SQLSafe(txtName.Text, False) & "', " & _
              "'" & modMain.SQLSafe(txtWorkstation.Text, False) & "', " & _
              "" & IIf(chkActive.Checked = True, "<TRUE />", "<FALSE />") & "" & _
              ")"

      cmd.CommandText = modMain.SQLCompat(strSQL)
      cmd.ExecuteNonQuery()

      ' The new row's ID is read back by name, so with duplicate names the highest ID (the row
      ' just added) is taken.
      strSQL = "SELECT MAX(CashDrawerID) FROM CashDrawers WHERE Name = ?"
      cmd.CommandText = strSQL
      cmd.Parameters.AddWithValue("@Name", txtName.Text)
      CashDrawerID = CInt(Val(cmd.ExecuteScalar()))
    Else
      'update existing cash drawer
      'first, check if user is trying to disable this cash drawer AND users are associated
      'if they are, then stop the disabling process
      If UsersAssociated Then
        ' An inactive choice is switched back to active and the save continues rather than
        ' stopping.
        If chkActive.Checked = False Then
          MessageBox.Show("This cash drawer is associated with one or more users and cannot be made inactive", "Active Cash Drawer", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
          chkActive.Checked = True
        End If
      End If

      strSQL = "UPDATE CashDrawers SET " & _
               "[Name] = '" & modMain.SQLSafe(txtName.Text, False) & "', " & _
               "[Workstation] = '" & modMain.SQLSafe(txtWorkstation.Text, False) & "', " & _
               "[Active] = " & IIf(chkActive.Checked = True, "<TRUE />", "<FALSE />") & " " & _
               "WHERE CashDrawerID = " & CashDrawerID
      cmd.CommandText = modMain.SQLCompat(strSQL)
      cmd.ExecuteNonQuery()
    End If

    Finally
    cmd.Dispose()
    cn.Close()
    cn.Dispose()
    End Try
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    If IsFormValid() Then
      SaveCashDrawer()
      ' DialogResult is set only after SaveCashDrawer returns.
      Me.DialogResult = Windows.Forms.DialogResult.OK
      Me.Close()
    End If
  End Sub

  Private Sub btnWorkstation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWorkstation.Click
    txtWorkstation.Text = GetMachineName()
  End Sub

  Public Function IsFormValid() As Boolean
    Dim bOk As Boolean = True
    Dim o As New frmWarnList

    If txtName.Text.ToString.Trim = "" Then
      o.AddWarning("Please enter a name for the cash drawer", True)
      bOk = False
    End If

    'let the user confirm past the listed warnings
    If Not bOk Then
      ' Choosing OK on the warning list lets the save go ahead even with a blank name.
      If o.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then bOk = True
    End If

    o.Dispose()
    Return bOk
  End Function


End Class
End Namespace
