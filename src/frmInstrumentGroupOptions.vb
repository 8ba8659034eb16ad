' Provides a dialog for creating or editing an instrument group, made of a name, a description and
' a checked set of document-type instruments. A caller can call LoadInstrumentGroup with an
' existing ID before the form loads; otherwise _groupId stays zero and Load treats the group as
' new and fills the list. OK calls saveInstrumentGroup, which checks for a duplicate name over a
' SqlClient connection. It then inserts or updates the group row and rewrites the group's
' instrument links over the shared OleDb connection conMain. On success it tells the owner form to
' reload its groups.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports BrateNo

Namespace BrateNo
Public Class frmInstrumentGroupOptions
    ''' <summary>
    ''' Set once in Load from _groupId. It decides between insert and update, and whether a
    ''' duplicate name blocks the save.
    ''' </summary>
    Private _isNew As Boolean
    ''' <summary>
    ''' Stays zero until LoadInstrumentGroup sets it or insertNewInstrumentGroup returns the new
    ''' row's ID.
    ''' </summary>
    Private _groupId As Integer

    Private Sub frmInstrumentGroupOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub frmInstrumentGroupOptions_Load(sender As Object, e As EventArgs) _
        Handles MyBase.Load
        updateEnabledState()

        ' Any positive ID set by LoadInstrumentGroup before load makes this an edit; zero or a
        ' negative ID means a new group.
        _isNew = (_groupId <= 0)

        ' For an existing group, LoadInstrumentGroup has already filled the list, so only a new
        ' group fills it here.
        If _isNew Then
            LoadAllInstruments()
        End If

        txtGroupName.Select()
    End Sub

    ''' <summary>
    ''' Fills the instrument list first, so that loadInstrumentsInGroup has items to check. For
    ''' groupId &lt;= 0 it stops after the list and leaves the text boxes empty.
    ''' </summary>
    Public Sub LoadInstrumentGroup(ByVal groupId As Integer)
        _groupId = groupId

        LoadAllInstruments()

        If groupId <= 0 Then
            Return
        End If

        Dim command As New OleDbCommand()

        Dim sqlText As String
        ' groupId is an Integer, so the text joined into the query is only digits and an optional
        ' sign.
        sqlText =   "SELECT * FROM InstrumentGroups WHERE ID = " & groupId.ToString
        command.Connection = conMain
        command.CommandText = sqlText

        Dim dataReader As OleDbDataReader

        dataReader = command.ExecuteReader
        ' If several rows matched, the last one would win; if none match, the text boxes keep
        ' their current text.
        Do While dataReader.Read
            txtGroupName.Text = dataReader("Name")
            txtGroupDescription.Text = dataReader("Description")
        Loop

        dataReader.Close()
        command.Dispose()

        loadInstrumentsInGroup()
    End Sub

    Public Sub LoadAllInstruments()
        Dim command As New OleDbCommand

        Dim sqlText As String
        ' Unlike the other queries here, this text goes through modMain.SQLCompat before it runs.
        sqlText =   "SELECT * FROM Instruments WHERE IsDocumentType = <TRUE /> ORDER BY Name"
        command.CommandText = modMain.SQLCompat(sqlText)
        command.Connection = conMain

        Dim dataReader As OleDbDataReader

        dataReader = command.ExecuteReader
        Do While dataReader.Read
            Dim item As New ListViewItem
            item.Text = dataReader("Name")
            ' Tag keeps the InstrumentId exactly as read. Later it is used to match group
            ' membership and to write the link rows.
            item.Tag = dataReader("InstrumentId")
            lvwInstruments.Items.Add(item)
        Loop

        dataReader.Close()
        command.Dispose()
    End Sub

    Private Sub loadInstrumentsInGroup()
        Dim command As New OleDbCommand
        Dim sqlText As String
        Dim dataReader As OleDbDataReader

        sqlText =   "SELECT Instruments.InstrumentID " & _
                    "FROM Instruments INNER JOIN InstrumentGroupInstruments " & _
                        "ON Instruments.InstrumentID = InstrumentGroupInstruments.InstrumentID " & _
                        "INNER JOIN InstrumentGroups ON InstrumentGroupInstruments.InstrumentGroupID = InstrumentGroups.ID " & _
                    "WHERE InstrumentGroupInstruments.InstrumentGroupID = " & _groupId
        command.Connection = conMain
        command.CommandText = sqlText

        dataReader = command.ExecuteReader

        Dim selectedInstruments As New List(Of String)
        Dim instrumentId As String
        lvwInstruments.BeginUpdate()
        Do While dataReader.Read
            ' The ID becomes a string, so the test against item.Tag depends on VB's late-bound
            ' equality between an Object and a String.
            instrumentId = dataReader("InstrumentId").ToString

            ' Each link row scans the whole list, so the work grows as link rows times list items.
            For Each item As ListViewItem In lvwInstruments.Items
                If item.Tag = instrumentId Then
                    item.Checked = True
                End If
            Next
        Loop
        lvwInstruments.EndUpdate()

        dataReader.Close()
        command.Dispose()
    End Sub

    Private Sub saveSelectedInstruments()
        ' Links are replaced rather than compared: every existing link for the group is deleted,
        ' then one row is inserted per checked item. With nothing checked, the group ends with no
        ' instruments.
        deleteInstrumentsFromGroup(_groupId)

        ' loop over currently assigned instruments, adding them to the database
        Dim command As New OleDbCommand
        command.Connection = conMain
        ' One command object is reused, and its text is replaced for each checked item.
        For Each item As ListViewItem In lvwInstruments.CheckedItems
            command.CommandText = "INSERT INTO InstrumentGroupInstruments (InstrumentGroupID, InstrumentID) " & _
                                  "VALUES ('" & _
                                    SQLSafe(_groupId, False) & "', '" & _
                                    SQLSafe(item.Tag, False) & "')"
            command.ExecuteNonQuery()
        Next
    End Sub

    Private Sub deleteInstrumentsFromGroup(groupId As Integer)
        ' For a newly inserted group there are no link rows yet, so this deletes nothing.
        Dim command As New OleDbCommand("DELETE FROM InstrumentGroupInstruments WHERE InstrumentGroupID = " & groupId, conMain)
        command.ExecuteNonQuery()
    End Sub

    Private Sub txtGroupName_TextChanged(sender As Object, e As EventArgs) _
        Handles txtGroupName.TextChanged
        updateEnabledState()
    End Sub

    ''' <summary>
    ''' Returns False only when a new group's name is already taken; every other path saves and
    ''' returns True.
    ''' </summary>
    Private Function saveInstrumentGroup()
        Dim conSQL As New SqlConnection(My.Settings.PrimaryConnectionString)
        Dim commandSQL As New SqlCommand("Select ID From InstrumentGroups where Name = @GroupName", conSQL)
        commandSQL.Parameters.AddWithValue("@GroupName", txtGroupName.Text)

        conSQL.Open()
        Dim exists As Boolean
        
        Using conSQL
            ' ExecuteScalar gives Nothing when no group has this name, so any match sets exists.
            exists = (commandSQL.ExecuteScalar IsNot Nothing)
        End Using

        conSQL.Close()

        ' An edit can keep a name that another group already uses; only new groups are blocked.
        ' Example: creating "Deeds" while "Deeds" exists shows the warning and returns False.
        If exists And _isNew Then
            MessageBox.Show("Group name already exists. Please choose a different group Name.", "Group Name Exists", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If _isNew Then
            ' Stores the new ID so that saveSelectedInstruments writes the links under it.
            _groupId = insertNewInstrumentGroup()
        Else
            updateExistingInstrumentGroup(_groupId)
        End If

        saveSelectedInstruments()

        Return True
    End Function

    Private Function insertNewInstrumentGroup() As Integer
        Dim conSQL As New SqlConnection(My.Settings.PrimaryConnectionString)

        Dim commandSQL As New SqlCommand("INSERT INTO InstrumentGroups ([Name], [Description]) " & _
                                        "VALUES (@GroupName, @GroupDescription)", conSQL)
        commandSQL.Parameters.AddWithValue("@GroupName", txtGroupName.Text)
        commandSQL.Parameters.AddWithValue("@GroupDescription", txtGroupDescription.Text)

        Using conSQL
            conSQL.Open()
            commandSQL.ExecuteNonQuery()

            ' The same @GroupName parameter is reused to find the new row's ID by name. This works
            ' because new names were checked for duplicates above.
            commandSQL.CommandText = "SELECT ID FROM InstrumentGroups WHERE [Name] = @GroupName"

            Return Int32.Parse(commandSQL.ExecuteScalar)
        End Using
    End Function

    Private Sub updateExistingInstrumentGroup(groupId As Integer)
        ' OleDb binds ? markers by position, so the parameters must be added Name first and then
        ' Description; their @ names are ignored.
        Dim commandOLE As New OleDbCommand("UPDATE InstrumentGroups SET " & _
                                                        "[Name] = ?, " & _
                                                        "[Description] = ? " & _
                                                    "WHERE ID = " & groupId, modMain.conMain)
        commandOLE.Parameters.AddWithValue("@Name", txtGroupName.Text)
        commandOLE.Parameters.AddWithValue("@Description", txtGroupDescription.Text)
        Using commandOLE
            commandOLE.ExecuteNonQuery()
        End Using
    End Sub

    Private Sub updateEnabledState()
        ' OK is enabled only while the name is non-empty; this runs at load and on each change to
        ' the name.
        btnOK.Enabled = (txtGroupName.Text.Length > 0)
    End Sub

    Private Sub linkCheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCheckAll.LinkClicked
        For Each item As ListViewItem In lvwInstruments.Items
            item.Checked = True
        Next
    End Sub

    Private Sub linkUncheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUncheckAll.LinkClicked
        For Each item As ListViewItem In lvwInstruments.Items
            item.Checked = False
        Next
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim result As Boolean = saveInstrumentGroup()
        If result Then
            ' The owner must be an InstrumentGroupParentForm, or CType throws here.
            Dim parentForm As InstrumentGroupParentForm = CType(Me.Owner, InstrumentGroupParentForm)
            parentForm.LoadInstrumentGroups()
            Me.Close()
            ' Runs after Close, so the parent refreshes its own button state once the dialog is
            ' closed.
            parentForm.UpdateEnabledState()
        Else
            ' If the OK button carries a DialogResult, resetting it to None keeps a modal dialog
            ' open, so the user can choose another name.
            Me.DialogResult = Windows.Forms.DialogResult.None
        End If
    End Sub
End Class
End Namespace
