Imports System.Data.OleDb

Namespace BrateNo
''' <summary>
''' Lists the customer groups and lets the user add, edit or delete them; frmGroupOptions edits
''' one group and calls LoadGroups on its owner after a save. Each item's Tag holds the group ID.
''' </summary>
Public Class frmGroups
    Implements GroupParentForm

    Private Sub frmGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGroups()
        UpdateEnabledState()
    End Sub

    Public Sub LoadGroups() Implements GroupParentForm.LoadGroups
        Dim cmd As New OleDbCommand("SELECT GroupID, [Name], [Description] FROM Groups ORDER BY [Name]", conMain)
        Dim dr As OleDbDataReader = cmd.ExecuteReader
        Dim itm As ListViewItem

        lvwGroups.BeginUpdate()
        lvwGroups.Items.Clear()
        While dr.Read
            itm = New ListViewItem(CStr(dr("Name") & ""))
            itm.SubItems.Add(dr("Description") & "")
            itm.Tag = CInt(dr("GroupID"))
            lvwGroups.Items.Add(itm)
        End While
        lvwGroups.EndUpdate()

        dr.Close()
        cmd.Dispose()
        UpdateEnabledState()
    End Sub

    Private Sub UpdateEnabledState()
        Dim enabledState As Boolean = (lvwGroups.SelectedItems.Count = 1)
        btnEdit.Enabled = enabledState
        btnDelete.Enabled = enabledState
    End Sub

    Private Sub lvwGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwGroups.SelectedIndexChanged
        UpdateEnabledState()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New frmGroupOptions
        frm.ShowDialog(Me)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        OpenSelectedGroup()
    End Sub

    Private Sub lvwGroups_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwGroups.DoubleClick
        OpenSelectedGroup()
    End Sub

    Private Sub OpenSelectedGroup()
        If lvwGroups.SelectedItems.Count = 1 Then
            Dim frm As New frmGroupOptions
            frm.LoadGroup(CInt(lvwGroups.SelectedItems(0).Tag))
            frm.ShowDialog(Me)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lvwGroups.SelectedItems.Count <> 1 Then Exit Sub

        Dim itm As ListViewItem = lvwGroups.SelectedItems(0)
        If MessageBox.Show("Do you want to permanently delete this group?", "Delete Group", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            ' Memberships go first, so none is left pointing at a missing group.
            Dim cmd As New OleDbCommand("DELETE FROM CustomerGroups WHERE GroupID = ?", conMain)
            cmd.Parameters.AddWithValue("@GroupID", CInt(itm.Tag))
            cmd.ExecuteNonQuery()
            cmd.CommandText = "DELETE FROM Groups WHERE GroupID = ?"
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            itm.Remove()
            UpdateEnabledState()
        End If
    End Sub

    ''' <summary>
    ''' The customer list reloads its group filter only on OK.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
