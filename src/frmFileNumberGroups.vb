' Shows the file number groups stored in the database in a list view and lets the user add, open
' or delete them. LoadFileNumberGroups fills the list, and each item's Tag keeps the group's ID,
' which the open and delete paths read back to know which row to act on. When the form loads, the
' list is filled before the button state is set. Deleting first checks whether any instruments use
' the group, then asks for confirmation, then removes the group and clears the instruments'
' references to it in one transaction.
Namespace BrateNo
Public Class frmFileNumberGroups


    'Purpose: Loads file number groups.
    Public Sub LoadFileNumberGroups()

        Dim objConnection As New OleDb.OleDbConnection
        Dim objCommand As New OleDb.OleDbCommand
        Dim objReader As OleDb.OleDbDataReader = Nothing
        Dim strSQL As String
        Dim objItem As ListViewItem

        'Clear items
        lvwFileNumberGroups.Items.Clear()
        ' Sorting by Name makes the list appear in alphabetical order.
        strSQL = "SELECT * FROM FileNumberGroups ORDER BY [Name]"

        'Connect to database
        objConnection.ConnectionString = DBConStr
        objConnection.Open()
        Try
        objCommand.Connection = objConnection
        objCommand.CommandText = strSQL

        'Load file number groups
        objReader = objCommand.ExecuteReader()
        ' Each row becomes one item: Name is the visible text and ID goes into Tag, which
        ' OpenSelectedType and DeleteSelectedFileNumberGroup read later.
        Do While objReader.Read

            objItem = New ListViewItem
            objItem.Text = objReader("Name")
            objItem.Tag = objReader("ID")
            objItem.ImageIndex = 0
            lvwFileNumberGroups.Items.Add(objItem)

        Loop

        Finally
        'Clean up
        If objReader IsNot Nothing Then objReader.Close()
        objCommand.Dispose()
        objConnection.Close()
        objConnection.Dispose()
        End Try

    End Sub


    'Purpose: Updates the enabled state of the buttons.
    Public Sub UpdateEnabledState()

        Dim blnHasSelectedItems As Boolean

        ' Edit and Delete turn on with one or more selected items, but the methods they call do
        ' nothing unless exactly one item is selected.
        blnHasSelectedItems = lvwFileNumberGroups.SelectedItems.Count > 0
        btnEdit.Enabled = blnHasSelectedItems
        btnDelete.Enabled = blnHasSelectedItems

    End Sub


    'Purpose: Opens the selected file number group.
    Public Sub OpenSelectedType()

        Dim objItem As ListViewItem
        Dim frmOptions As frmFileNumberGroupOptions

        ' If nothing is selected or several items are selected, no dialog opens.
        If lvwFileNumberGroups.SelectedItems.Count = 1 Then
            objItem = lvwFileNumberGroups.SelectedItems(0)
            frmOptions = New frmFileNumberGroupOptions
            ' Tag holds the ID stored by LoadFileNumberGroups, so the dialog loads that group's
            ' row.
            frmOptions.LoadFileNumberGroup(objItem.Tag)
            frmOptions.ShowDialog(Me)
        End If

    End Sub


#Region "Delete File Number Group"

    'Purpose: Attempts to delete the currently selected file number group.
    Public Sub DeleteSelectedFileNumberGroup()

        Dim objItem As ListViewItem
        Dim FileNumberGroupID As Integer
        Dim objResult As DialogResult
        If lvwFileNumberGroups.SelectedItems.Count = 1 Then

            'Get selected item and ID
            objItem = lvwFileNumberGroups.SelectedItems(0)
            ' Val turns the stored ID back into a number. For example, a Tag of 12 gives 12.
            FileNumberGroupID = Val(objItem.Tag)


            'Check if file number group is associated with instruments
            If IsFileNumberGroupAssociated(FileNumberGroupID) Then
                objResult = MessageBox.Show("This file number group is associated with one or more instruments. Do you want to permanently delete this file number group and disassociate these instruments?", _
                                            "Delete Book Type", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            Else
                objResult = MessageBox.Show("Do you want to permanently delete this file number group?", _
                                        "Delete Book Type", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            End If

            'Permanently delete if user indicates
            If objResult = Windows.Forms.DialogResult.Yes Then
                ' The list item is removed only after the database delete returns. If
                ' DeleteFileNumberGroup throws, the item stays in the list.
                DeleteFileNumberGroup(FileNumberGroupID)
                objItem.Remove()
            End If

        End If

    End Sub


    'Purpose: Permanently deletes a file number group.
    Public Sub DeleteFileNumberGroup(ByVal FileNumberGroupID As Integer)

        Dim objConnection As New OleDb.OleDbConnection
        Dim objCommand As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim objTransaction As OleDb.OleDbTransaction

        'Connect to database
        objConnection.ConnectionString = DBConStr
        objConnection.Open()
        Try
        ' Both statements run in one transaction. If either one throws, Commit is never reached.
        objTransaction = objConnection.BeginTransaction()
        objCommand.Connection = objConnection
        objCommand.Transaction = objTransaction

        'Delete file number group
        strSQL = "DELETE FROM FileNumberGroups WHERE [ID] = " & FileNumberGroupID
        objCommand.CommandText = strSQL
        objCommand.ExecuteNonQuery()

        'Update associated instruments
        strSQL = "UPDATE Instruments SET FileNumberGroupID = Null Where FileNumberGroupID = " & FileNumberGroupID
        objCommand.CommandText = strSQL
        objCommand.ExecuteNonQuery()
        objTransaction.Commit()

        Finally
        'Clean up
        objCommand.Dispose()
        objConnection.Close()
        objConnection.Dispose()
        End Try

    End Sub


    'PURPOSE: Functions returns flag indicating whether or not the file number group is associated with any instruments.
    Public Function IsFileNumberGroupAssociated(ByVal FileNumberGroupID As Integer) As Boolean

        Dim objConnection As New OleDb.OleDbConnection
        Dim objCommand As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim RecCount As Integer

        'Connect to database
        objConnection.ConnectionString = DBConStr
        objConnection.Open()
        objCommand.Connection = objConnection

        'Get number of instruments with this file number group
        strSQL = "SELECT COUNT(*) AS RecCount FROM Instruments WHERE FileNumberGroupID = " & FileNumberGroupID
        objCommand.CommandText = strSQL
        ' Appending "" turns a Nothing or DBNull result into "", which Val reads as 0. A count of
        ' 3 becomes "3" and then 3. RecCount starts at 0, so += acts as a plain assignment.
        RecCount += Val(objCommand.ExecuteScalar & "")

        'Clean up
        objCommand.Dispose()
        objConnection.Close()
        objConnection.Dispose()

        ' Any count of one or more instruments means the group is in use.
        If RecCount > 0 Then
            Return (True)
        Else
            Return (False)
        End If

    End Function

#End Region


#Region "Control Events"

    ''' <summary>
    ''' Nothing is selected right after loading, so UpdateEnabledState leaves Edit and Delete
    ''' disabled.
    ''' </summary>
    Private Sub frmFileNumberGroups_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadFileNumberGroups()
        UpdateEnabledState()

    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        OpenSelectedType()

    End Sub

    ''' <summary>
    ''' Double-clicking an item follows the same path as the Edit button.
    ''' </summary>
    Private Sub lvwFileNumberGroups_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwFileNumberGroups.DoubleClick

        OpenSelectedType()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim frmOptions As New frmFileNumberGroupOptions

        ' Unlike OpenSelectedType, the dialog is shown without calling LoadFileNumberGroup, so no
        ' existing group is loaded into it.
        frmOptions.ShowDialog(Me)

    End Sub

    Private Sub lvwFileNumberGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwFileNumberGroups.SelectedIndexChanged

        ' Button state is recalculated on every selection change, keeping Edit and Delete in step
        ' with the list.
        UpdateEnabledState()

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        DeleteSelectedFileNumberGroup()

    End Sub

#End Region


End Class
End Namespace
