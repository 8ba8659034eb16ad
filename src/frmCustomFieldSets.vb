' Lists the custom field groups stored in the database in a ListView and lets the user add, edit
' or delete them. LoadFieldSets fills lvwGroups and puts each group's FieldGroupID in the item's
' Tag; every other method reads that Tag from the single selected item. Add and edit open
' frmCustomFieldSetDetails modally and reload the list only when it returns OK. Selection changes
' set the button state: Edit needs exactly one selected item, and Delete is turned off when the
' selected group has stored values or an instrument that refers to it. Each database call opens
' its own OleDbConnection from DBConStr and closes it before returning.
Option Explicit On
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmCustomFieldSets

    ''' <summary>
    ''' The list must be filled before UpdateSelectedStatus runs, because button state depends on
    ''' the current selection. Just after loading nothing is selected, so Edit starts disabled.
    ''' </summary>
    Private Sub frmCustomFieldSets_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFieldSets()
        UpdateSelectedStatus()

    End Sub
    Public Sub LoadFieldSets()
        Dim cnDD As New OleDbConnection
        Dim cmdDD As New OleDbCommand

        Dim drDD As OleDbDataReader

        Dim objItem As ListViewItem

        ' Clearing first lets add and edit call this again without duplicating items.
        lvwGroups.Items.Clear()
        cnDD.ConnectionString = DBConStr
        cnDD.Open()
        cmdDD.Connection = cnDD
        cmdDD.CommandText = "SELECT * FROM CustomFieldGroups ORDER BY GroupName"
        drDD = cmdDD.ExecuteReader
        Do While drDD.Read
            objItem = New ListViewItem
            ' Appending "" turns a DBNull group name into an empty string instead of failing on
            ' conversion.
            objItem.Text = drDD.Item("GroupName") & ""
            ' The Tag carries the group key that OpenSelected, DeleteSelected and both check
            ' functions read back.
            objItem.Tag = drDD.Item("FieldGroupID")
            objItem.ImageIndex = 0
            lvwGroups.Items.Add(objItem)
        Loop
        drDD.Close()
        cmdDD.Dispose()
        cnDD.Close()
        cnDD.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim dlgAdd As New frmCustomFieldSetDetails
        ' Add, like an edit in OpenSelected, reloads the list when the dialog returns OK.
        If dlgAdd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            LoadFieldSets()
        End If
    End Sub

    Private Sub lvwGroups_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwGroups.DoubleClick
        If Me.lvwGroups.SelectedItems.Count = 1 Then
            OpenSelected()
        End If
    End Sub
    Public Sub OpenSelected()
        Dim objItem As ListViewItem
        Dim dlgEdit As frmCustomFieldSetDetails
        ' This needs exactly one selected item; with none or several selected, no dialog opens.
        If Me.lvwGroups.SelectedItems.Count = 1 Then
            objItem = lvwGroups.SelectedItems(0)
            dlgEdit = New frmCustomFieldSetDetails
            ' The group key is passed before the dialog is shown, so it opens on that group.
            dlgEdit.OpenFieldGroup(CInt(objItem.Tag))
            If dlgEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                LoadFieldSets()
            End If
        End If
        dlgEdit.Dispose()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        OpenSelected()
    End Sub
    Public Sub UpdateSelectedStatus()
        Dim objItem As ListViewItem
        Dim blnEdit As Boolean
        ' blnEdit stays False unless exactly one item is selected.
        If Me.lvwGroups.SelectedItems.Count = 1 Then
            blnEdit = True
            objItem = lvwGroups.SelectedItems(0)
        End If
        Me.btnEdit.Enabled = blnEdit
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim objItem As ListViewItem
        If Me.lvwGroups.SelectedItems.Count = 1 Then
            objItem = lvwGroups.SelectedItems(0)
            ' Once the item is removed nothing is selected, so the Edit state is refreshed.
            DeleteSelected()
            UpdateSelectedStatus()
        End If
    End Sub
    ''' <summary>
    ''' Deletes the group row and then every CustomFields row with the same FieldGroupID. For
    ''' example, a Tag of 7 removes group 7 and its fields. Val and then CInt turn the Tag into an
    ''' Integer.
    ''' </summary>
    Public Sub DeleteSelected()
        Dim cnDD As New OleDbConnection
        Dim cmdDD As New OleDbCommand
        Dim lngFieldGroupID As Integer
        If Me.lvwGroups.SelectedItems.Count = 1 Then
            lngFieldGroupID = CInt(Val(Me.lvwGroups.SelectedItems(0).Tag))
            cnDD.ConnectionString = DBConStr
            cnDD.Open()
            cmdDD.Connection = cnDD
            cmdDD.CommandText = "DELETE FROM CustomFieldGroups WHERE FieldGroupID = " & lngFieldGroupID
            cmdDD.ExecuteNonQuery()
            cmdDD.CommandText = "DELETE FROM CustomFields WHERE FieldGroupID = " & lngFieldGroupID
            cmdDD.ExecuteNonQuery()
            cmdDD.Dispose()
            cnDD.Close()
            ' The item is removed directly, so the list stays in step without running another
            ' query.
            Me.lvwGroups.SelectedItems(0).Remove()
        End If

    End Sub
    ''' <summary>
    ''' ExecuteScalar returns the first column of the first joined row, which is a FieldID, and Val
    ''' turns it into a number. With no matching row it returns Nothing; &amp; "" makes that an
    ''' empty string, which Val reads as 0, so the result is False. With no single selection no
    ''' query runs and the result is False.
    ''' </summary>
    Public Function ContainsFieldValues() As Boolean
        Dim cnDD As New OleDbConnection
        Dim cmdDD As New OleDbCommand
        Dim intCount As Integer
        Dim lngFieldGroupID As Integer
        If Me.lvwGroups.SelectedItems.Count = 1 Then
            lngFieldGroupID = CInt(Val(Me.lvwGroups.SelectedItems(0).Tag))
            cnDD.ConnectionString = DBConStr
            cnDD.Open()
            cmdDD.Connection = cnDD
            cmdDD.CommandText = "SELECT TOP (1) dbo.CustomFields.FieldID, dbo.CustomFieldGroups.FieldGroupID, dbo.CustomFieldValues.FieldValueID " &
                                "FROM dbo.CustomFields INNER JOIN dbo.CustomFieldValues ON dbo.CustomFields.FieldID = dbo.CustomFieldValues.FieldID " &
                                "INNER JOIN dbo.CustomFieldGroups ON dbo.CustomFields.FieldGroupID = dbo.CustomFieldGroups.FieldGroupID " &
                                "WHERE dbo.CustomFieldGroups.FieldGroupID = " & lngFieldGroupID

            intCount += Val(cmdDD.ExecuteScalar & "")
            cmdDD.Dispose()
            cnDD.Close()
            cnDD.Dispose()
        End If
        If intCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Follows the same pattern against Instruments and returns True when the first column of the
    ''' first row for this group reads as a number above zero.
    ''' </summary>
    Public Function HasInstrumentAssoc() As Boolean
        Dim cnDD As New OleDbConnection
        Dim cmdDD As New OleDbCommand
        Dim intCount As Integer
        Dim lngFieldGroupID As Integer
        If Me.lvwGroups.SelectedItems.Count = 1 Then
            lngFieldGroupID = CInt(Val(Me.lvwGroups.SelectedItems(0).Tag))
            cnDD.ConnectionString = DBConStr
            cnDD.Open()
            cmdDD.Connection = cnDD
            cmdDD.CommandText = "SELECT * From Instruments WHERE FieldGroupID = " & lngFieldGroupID

            intCount += Val(cmdDD.ExecuteScalar & "")
            cmdDD.Dispose()
            cnDD.Close()
            cnDD.Dispose()
        End If
        If intCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub lvwGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwGroups.SelectedIndexChanged
        UpdateSelectedStatus()
        ' Or evaluates both functions, so each selection change runs two queries. With nothing
        ' selected both return False and Delete stays enabled, but btnDelete_Click does nothing
        ' without exactly one selection.
        If ContainsFieldValues() Or HasInstrumentAssoc() Then
            btnDelete.Enabled = False
        Else
            btnDelete.Enabled = True
        End If
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
End Namespace
