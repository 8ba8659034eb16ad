' Shows the stored instrument groups in a list view and lets the user open, add or delete them.
' Load fills the list through InstGroup.GetInstrumentGroups and then sets the buttons from the
' current selection. Each list item carries its group ID in Tag, which the open and delete paths
' read back. Deletion runs two parameterised statements on the shared OleDb connection conMain.
' LoadInstrumentGroups and UpdateEnabledState are public through InstrumentGroupParentForm, so
' other code can call them.
Imports System.Data.OleDb
Namespace BrateNo
Public Class frmInstrumentGroups
    Implements InstrumentGroupParentForm

    Private _instrumentGroups As New List(Of InstGroup)

    Private Sub frmInstrumentGroups_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Closing from the window's close box also reports OK, the same result btnClose gives.
    ''' </summary>
    Private Sub frmInstrumentGroups_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub frmInstrumentGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The list is cleared first, so nothing is selected and UpdateEnabledState disables Edit
        ' and Delete.
        LoadInstrumentGroups()
        UpdateEnabledState()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        ' No group is loaded into the dialog here, unlike the edit path, and this handler does not
        ' reload the list afterwards.
        Dim frm As New frmInstrumentGroupOptions
        frm.Parent = Me.Parent
        frm.ShowDialog(Me)

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        openSelectedInstrumentGroup()

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        deleteSelectedInstrumentGroup()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub lvwGroups_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwGroups.DoubleClick

        openSelectedInstrumentGroup()

    End Sub

    Private Sub lvwGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwGroups.SelectedIndexChanged

        UpdateEnabledState()

    End Sub

    Public Sub LoadInstrumentGroups() Implements InstrumentGroupParentForm.LoadInstrumentGroups

        ' ListView.Clear removes columns as well as items before the groups are added again.
        lvwGroups.Clear()
        For Each group As InstGroup In getInstrumentGroups()

            Dim itm As New ListViewItem
            itm.Text = group.Name
            ' The ID stored here is read back by CInt when opening and by Val when deleting.
            itm.Tag = group.ID
            itm.ImageIndex = 0

            lvwGroups.Items.Add(itm)

        Next

    End Sub
    Private Function getInstrumentGroups() As List(Of InstGroup)

        Return InstGroup.GetInstrumentGroups(False)

    End Function
    Private Sub openSelectedInstrumentGroup()

        ' This acts only when exactly one item is selected, so with several selected the Edit
        ' button is enabled but does nothing.
        If lvwGroups.SelectedItems.Count = 1 Then
            Dim itm As ListViewItem = lvwGroups.SelectedItems(0)
            Dim frm As New frmInstrumentGroupOptions
            frm.LoadInstrumentGroup(CInt(itm.Tag))
            frm.ShowDialog(Me)
        End If

    End Sub
    Public Sub UpdateEnabledState() Implements InstrumentGroupParentForm.UpdateEnabledState

        ' The buttons are enabled for one or more selected items, but the open and delete paths
        ' need exactly one.
        Dim enabledState As Boolean = (lvwGroups.SelectedItems.Count > 0)
        btnEdit.Enabled = enabledState
        btnDelete.Enabled = enabledState

    End Sub
    Private Sub deleteSelectedInstrumentGroup()

        If lvwGroups.SelectedItems.Count = 1 Then
            Dim itm As ListViewItem = lvwGroups.SelectedItems(0)
            Dim groupId As Integer = Val(itm.Tag)
            ' No (Button2) is the default button, so pressing Enter cancels instead of deleting.
            Dim result As DialogResult = MessageBox.Show("Do you want to permanantly delete this instrument group?", _
                                                         "Delete Instrument Group", _
                                                         MessageBoxButtons.YesNo, _
                                                         MessageBoxIcon.Question, _
                                                         MessageBoxDefaultButton.Button2)
            If result = Windows.Forms.DialogResult.Yes Then
                deleteInstrumentGroup(groupId)
                ' Only this item is removed, and the list is not reloaded from the database.
                itm.Remove()
            End If
        End If

    End Sub
    Private Sub deleteInstrumentGroup(ByVal groupId As Integer)

        ' The link rows are deleted first, then the group row. The same command is reused, so its
        ' one positional parameter still holds groupId. conMain must already be open.
        Dim command As New OleDbCommand("DELETE FROM InstrumentGroupInstruments WHERE InstrumentGroupID = ?", conMain)
        command.Parameters.AddWithValue("@groupId", groupId)
        command.ExecuteNonQuery()
        command.CommandText = "DELETE FROM InstrumentGroups WHERE ID = ?"
        command.ExecuteNonQuery()

    End Sub
    Private Function groupHasInstruments(ByVal groupId As Integer)

        Dim command As New OleDbCommand("SELECT InstrumentID FROM InstrumentGroupInstruments WHERE InstrumentGroupID = ?", conMain)
        command.Parameters.AddWithValue("@groupId", groupId)
        ' ExecuteScalar returns Nothing when no row matches, so True means at least one instrument
        ' is linked to the group.
        If command.ExecuteScalar IsNot Nothing Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
End Namespace
