' Shows instruments from an OLE DB database in a list view, filtered by the group chosen in
' cboInstGroups, and drives add, edit, delete and merge through modal dialogs. Listing reads
' through the shared connection conMain, while the association check and the delete each open and
' close their own connection from DBConStr. Groups are loaded before instruments on load and on
' activation, because LoadInstruments reads the combo's current text and value. Any dialog that
' returns OK reloads the list; a delete only removes the one list item.
Imports System.Data.OleDb
Imports System.Math

Namespace BrateNo
Public Class frmInstruments
    Public Sub LoadInstruments()
        Dim cmd As OleDbCommand
        Dim rs As OleDbDataReader
        Dim li As ListViewItem
        Dim sSQL As String
        Dim clrActive As Color

        cmd = New OleDbCommand
        ' "All Instruments" selects the unfiltered query; any other choice joins through
        ' InstrumentGroupInstruments and passes the combo's SelectedValue as the group ID. OLE DB
        ' parameters are matched by position to the ? placeholder, so the name given is only a
        ' label.
        If cboInstGroups.Text <> "All Instruments" Then
            sSQL = "SELECT Instruments.Name, Instruments.InstrumentID, Instruments.Active FROM Instruments INNER JOIN InstrumentGroupInstruments ON Instruments.InstrumentID = InstrumentGroupInstruments.InstrumentID WHERE InstrumentGroupInstruments.InstrumentGroupID = ?"
            cmd.Parameters.AddWithValue("InstrumentGroupID", cboInstGroups.SelectedValue)
        Else
            sSQL = "SELECT * FROM Instruments ORDER BY Name"
        End If
        cmd.Connection = conMain
        cmd.CommandText = sSQL
        ' conMain must already be open here; the reader is closed after the loop so that later
        ' calls can use the connection again.
        rs = cmd.ExecuteReader()
        lvwInstruments.BeginUpdate()
        lvwInstruments.Items.Clear()
        Do While rs.Read()
            li = New ListViewItem
            ' The Tag keeps the InstrumentID so that the edit, delete and merge handlers can act
            ' on the selected rows without querying by name.
            li.Text = rs("Name")
            li.Tag = rs("InstrumentID")
            li.ImageIndex = 0
            ' Concatenating with "" turns a DBNull into an empty string, so only a stored False
            ' greys the item. A null Active is shown as active.
            If rs("Active") & "" = "False" Then
                li.ForeColor = Color.Gray
                li.ImageKey = ""
            End If
            lvwInstruments.Items.Add(li)
        Loop
        lvwInstruments.EndUpdate()
        rs.Close()
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, so returning from another window refreshes
    ''' both the groups and the list.
    ''' </summary>
    Private Sub frmInstruments_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        LoadInstrumentGroups()
        LoadInstruments()
    End Sub

    Private Sub frmInstruments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' DoEvents lets the wait cursor paint before the database loads block the UI thread.
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        LoadInstrumentGroups()
        LoadInstruments()
        UpdateEnabledState()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New frmInstTypeDetails

        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            LoadInstruments()
        End If
    End Sub

    Public Sub UpdateEnabledState()
        Dim EnableSingle As Boolean
        Dim EnableMulti As Boolean

        ' With 0 items selected, every button is disabled. With 1, Edit and Delete are enabled.
        ' With 3, only Merge is enabled.
        EnableSingle = (lvwInstruments.SelectedItems.Count = 1)
        btnEdit.Enabled = EnableSingle
        btnDelete.Enabled = EnableSingle

        EnableMulti = (lvwInstruments.SelectedItems.Count > 1)
        btnMerge.Enabled = EnableMulti
    End Sub

    Private Sub lvwInstruments_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwInstruments.SelectedIndexChanged
        UpdateEnabledState()
    End Sub

    Public Sub OpenSelectedInstrument()
        Dim li As ListViewItem
        Dim detailsForm As frmInstTypeDetails

        If lvwInstruments.SelectedItems.Count > 0 Then
            detailsForm = New frmInstTypeDetails
            li = lvwInstruments.SelectedItems(0)
            ' The instrument's ID from the Tag goes in as InstrumentTypeID, so the dialog edits
            ' that row. The list is reloaded only on OK.
            detailsForm.InstrumentTypeID = li.Tag
            If detailsForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                LoadInstruments()
            End If
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        OpenSelectedInstrument()
    End Sub

    Private Sub lvwInstruments_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwInstruments.DoubleClick
        OpenSelectedInstrument()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteSelectedInstrument()
    End Sub
    Public Sub DeleteSelectedInstrument()
        Dim li As ListViewItem
        Dim InstID As Integer
        Dim resp As DialogResult

        If lvwInstruments.SelectedItems.Count = 1 Then
            li = lvwInstruments.SelectedItems(0)
            ' Val parses the Tag's ID. Non-numeric text would give 0.
            InstID = Val(li.Tag)
            ' The delete is refused while any document or receipt line refers to the instrument.
            If IsInstrumentAssociated(InstID) Then
                MessageBox.Show("This instrument is associated with one or more documents and/or receipts and cannot be deleted.", "Delete Instrument", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                resp = MessageBox.Show("Do you want to permanently delete this instrument?", "Delete Instrument", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If resp = Windows.Forms.DialogResult.Yes Then
                    DeleteInstrument(InstID)
                    ' Only the chosen item leaves the list, which avoids a full reload after a
                    ' confirmed delete.
                    li.Remove()
                End If
            End If
        End If
    End Sub

    Public Function IsInstrumentAssociated(ByVal InstID As Integer) As Boolean
        Dim cmd As OleDbCommand
        Dim con As OleDbConnection
        Dim i As Integer
        Dim sSQL As String

        con = New OleDbConnection
        cmd = New OleDbCommand
        con.ConnectionString = DBConStr
        con.Open()
        cmd.Connection = con
        sSQL = "SELECT COUNT(*) AS RecCount FROM DocInstruments WHERE InstrumentID = " & InstID
        cmd.CommandText = sSQL
        ' Appending "" and applying Val makes a null scalar count as 0. For example, 2
        ' DocInstruments rows plus 1 ReceiptItems row gives i = 3, so the function returns True.
        i += Val(cmd.ExecuteScalar() & "")
        sSQL = "SELECT COUNT(*) AS RecCount FROM ReceiptItems WHERE InstrumentID = " & InstID
        cmd.CommandText = sSQL
        i += Val(cmd.ExecuteScalar() & "")
        cmd.Dispose()
        con.Close()
        con.Dispose()
        If i > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Removes only the Instruments row. DeleteSelectedInstrument calls it only after
    ''' IsInstrumentAssociated finds no referencing rows.
    ''' </summary>
    Public Sub DeleteInstrument(ByVal InstID As Integer)
        Dim cmd As OleDbCommand
        Dim con As OleDbConnection
        Dim sSQL As String

        con = New OleDbConnection
        cmd = New OleDbCommand
        con.ConnectionString = DBConStr
        con.Open()
        cmd.Connection = con
        sSQL = "DELETE FROM Instruments WHERE InstrumentID = " & InstID
        cmd.CommandText = sSQL
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        con.Close()
        con.Dispose()
    End Sub

    Private Sub btnMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        Dim colInstruments As New Collection
        Dim frm As frmMergeInstruments
        Dim li As ListViewItem

        ' The IDs of all selected items are passed to the merge dialog. The button is enabled only
        ' for two or more, and the count check stops an empty collection from reaching the dialog.
        For Each li In lvwInstruments.SelectedItems
            colInstruments.Add(li.Tag)
        Next
        If colInstruments.Count > 0 Then
            frm = New frmMergeInstruments
            frm.Instruments = colInstruments
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                LoadInstruments()
            End If
        End If
    End Sub

    Private Sub btnManageGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManageGroups.Click
        Dim frm As New frmInstrumentGroups
        Dim resp As DialogResult

        resp = frm.ShowDialog(Me)
        If resp = Windows.Forms.DialogResult.OK Then
        End If
    End Sub

    Public Sub LoadInstrumentGroups()
        ' Each call replaces the binding source's data with a fresh result from
        ' InstGroup.GetInstrumentGroups.
        groupInstBindingSource.DataSource = InstGroup.GetInstrumentGroups(True)
    End Sub

    Private Sub cboInstGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInstGroups.SelectedIndexChanged
        ' Each group change reruns the query with the new filter and rebuilds the list from
        ' scratch.
        LoadInstruments()
    End Sub
End Class
End Namespace
