' A dialog for creating or editing one file number group (name, field label, next number,
' condition, auto-file flag) and choosing which active document-type instruments belong to it. To
' edit, call LoadFileNumberGroup before the form loads: it fills the fields and the instrument
' list and checks the group's own instruments. A new group keeps the ID at 0, and the Load handler
' fills the list instead. On OK the form validates, saves the group row, rewrites the instruments'
' FileNumberGroupID links, and has the owning list form reload.
Imports System.Data.OleDb

Namespace BrateNo
Public Class frmFileNumberGroupOptions

    ''' <summary>
    ''' ID of the group being edited. It stays 0 for a new group, and SaveData sets it after the
    ''' save.
    ''' </summary>
    Dim iFileNumberGroupID As Int32
    ''' <summary>
    ''' InstrumentIDs already linked to a different group. These are greyed in the list and trigger
    ''' the reassignment prompt in ItemCheck.
    ''' </summary>
    Dim colAssignedInstruments As New Collection
    ''' <summary>
    ''' Chooses INSERT or UPDATE in SaveData and decides which duplicate-name case counts as a
    ''' clash.
    ''' </summary>
    Dim bNew As Boolean

    ''' <summary>
    ''' Fills lvwInstTypes with active document-type instruments sorted by name, storing each
    ''' InstrumentID in the item's Tag.
    ''' </summary>
    Public Sub LoadInstrumentTypes()
        Dim cm As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim lvwItem As ListViewItem
        Dim sSQL As String
        Dim lngFNGrpID As Integer

        sSQL = "SELECT * FROM Instruments " & _
                    "WHERE [IsDocumentType] = <TRUE /> AND Active = <TRUE /> " & _
                    "ORDER BY Name"

        cm.Connection = conMain
        cm.CommandText = SQLCompat(sSQL)
        dr = cm.ExecuteReader

        Do While dr.Read
            lvwItem = New ListViewItem
            lvwItem.Text = dr("Name")
            lvwItem.Tag = dr("InstrumentID")
            lvwInstTypes.Items.Add(lvwItem)

            ' Only links to some other group count. An instrument in this group is excluded, so
            ' LoadRelatedInstrumentTypes can check it without firing the prompt. For a new group
            ' (ID 0), any group above 0 counts.
            If Val(dr("FileNumberGroupID") & "") > 0 And Not Val(dr("FileNumberGroupID") & "") = iFileNumberGroupID Then
                lngFNGrpID = Val(dr("FileNumberGroupID") & "")
                lvwItem.ForeColor = Color.Gray
                colAssignedInstruments.Add(lvwItem.Tag)
            End If
        Loop

        dr.Close()
        cm.Dispose()
    End Sub

    ''' <summary>
    ''' Checks every listed item whose instrument is linked to this group. It must run after
    ''' LoadInstrumentTypes, since it only ticks items already in the list.
    ''' </summary>
    Public Sub LoadRelatedInstrumentTypes()
        Dim cm As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim lvwItem As ListViewItem
        Dim sSQL As String

        sSQL = "SELECT Instruments.InstrumentID FROM Instruments " & _
               "INNER JOIN FileNumberGroups ON FileNumberGroups.ID = Instruments.FileNumberGroupID " & _
               "WHERE Instruments.FileNumberGroupID = " & iFileNumberGroupID

        cm.Connection = conMain
        cm.CommandText = sSQL
        dr = cm.ExecuteReader

        Do While dr.Read
            ' Linear search of the list for each returned ID. Instruments not in the list, such as
            ' inactive ones, are simply not found.
            For Each lvwItem In lvwInstTypes.Items
                If lvwItem.Tag = dr("InstrumentID") Then
                    lvwItem.Checked = True
                    Exit For
                End If
            Next
        Loop

        dr.Close()
        cm.Dispose()
    End Sub

    ''' <summary>
    ''' Stores the ID, copies the group row into the controls, then builds and ticks the instrument
    ''' list. If no row matches, the fields stay as they were.
    ''' </summary>
    Public Sub LoadFileNumberGroup(ByVal FileNumberGroupID As Int32)
        Dim cm As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim sSQL As String

        iFileNumberGroupID = FileNumberGroupID

        sSQL = "SELECT * FROM FileNumberGroups WHERE [ID] = " & iFileNumberGroupID

        cm.Connection = conMain
        cm.CommandText = sSQL
        dr = cm.ExecuteReader

        If dr.Read Then
            txtGroupName.Text = dr("Name") & ""
            txtFieldLabel.Text = dr("FieldLabel") & ""
            ' Val keeps only a leading number, so "12abc" shows as 12 and an empty or null value
            ' shows as 0.
            txtNextAvailNumber.Text = Val(dr("NextAvailFileNumber") & "")
            txtCondition.Text = dr("ConditionalStatement") & ""
            If dr("AutoFileEnabled") Is DBNull.Value Then
                chkEnableAutoFile.Checked = False
            Else
                chkEnableAutoFile.Checked = (dr("AutoFileEnabled") = SQL_TRUE)
            End If
            Label5.Text = "File Number Group Name: " & dr("Name")
            bNew = False
        End If

        dr.Close()
        cm.Dispose()

        LoadInstrumentTypes()
        LoadRelatedInstrumentTypes()
        UpdateEnableState()
    End Sub

    ''' <summary>
    ''' Requires at least one checked instrument, and shows the collected warnings in a modal list
    ''' only when a check fails.
    ''' </summary>
    Public Function ValidateForm() As Boolean
        Dim frmWarn As New frmWarnList
        ValidateForm = True
        If lvwInstTypes.CheckedItems.Count = 0 Then
            frmWarn.AddWarning("File number group has not been assigned any Instruments.", False)
            ValidateForm = False
        End If

        If Not ValidateForm Then frmWarn.ShowDialog(Me)
        frmWarn.Dispose()
    End Function

    Public Sub UpdateEnableState()

    End Sub

    ''' <summary>
    ''' Writes every listed instrument: checked ones get this group's ID and unchecked ones get 0.
    ''' </summary>
    Public Sub SaveRelatedInstrumentTypes()
        Dim cm As New OleDbCommand
        Dim sSQL As String

        cm.Connection = conMain

        For Each lvwItem As ListViewItem In lvwInstTypes.Items
            If lvwItem.Checked Then
                sSQL = "UPDATE Instruments " & _
                       "SET [FileNumberGroupID] = " & iFileNumberGroupID & " " & _
                       "WHERE InstrumentID = " & lvwItem.Tag
            Else
                sSQL = "UPDATE Instruments " & _
                       "SET [FileNumberGroupID] = 0 " & _
                       "WHERE InstrumentID = " & lvwItem.Tag
            End If

            cm.CommandText = sSQL
            cm.ExecuteNonQuery()
        Next

        cm.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the group, then relinks instruments. It returns False, leaving the data unchanged,
    ''' when the name belongs to another group.
    ''' </summary>
    Public Function SaveData() As Boolean
        Dim cm As New OleDbCommand
        Dim sSQL As String
        Dim sName As String, sFieldLabel As String, sNextAvailNumber As String
        Dim sConditionalStatement As String
        ' This local string holds the ID found for the entered name. Me.iFileNumberGroupID below
        ' refers to the form field.
        Dim iFileNumberGroupID As String

        sName = SQLSafe(txtGroupName.Text, False)
        sFieldLabel = txtFieldLabel.Text & ""
        sNextAvailNumber = txtNextAvailNumber.Text & ""
        sConditionalStatement = txtCondition.Text & ""

        sSQL = "SELECT ID FROM FileNumberGroups WHERE [Name] = '" & sName & "'"
        cm.Connection = conMain
        cm.CommandText = sSQL
        ' Appending "" turns a missing row into an empty string, so "" means the name is free.
        iFileNumberGroupID = cm.ExecuteScalar & ""

        If iFileNumberGroupID <> "" Then
            If bNew Then
                MessageBox.Show("File number group name already exists.  Please choose another name.", "File Number Group Name Exists", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            ElseIf Not bNew And Not iFileNumberGroupID = Me.iFileNumberGroupID.ToString Then
                MessageBox.Show("File number group name already exists.  Please choose another name.", "File Number Group Name Exists", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        End If

        If bNew Then
            sSQL = "INSERT INTO FileNumberGroups " & _
                   "([Name], [AutoFileEnabled], [FieldLabel], [ConditionalStatement], [NextAvailFileNumber]) " & _
                   "VALUES (" & _
                   "'" & sName & "', " & _
                   "" & IIf(Me.chkEnableAutoFile.Checked, "<TRUE />", "<FALSE />") & ", " & _
                   "'" & SQLSafe(sFieldLabel, False) & "', " & _
                   "'" & SQLSafe(sConditionalStatement, False) & "', " & _
                   "'" & SQLSafe(sNextAvailNumber, False) & "' " & _
                   ")"
        Else
            sSQL = "UPDATE FileNumberGroups " & _
                   "SET [Name] = '" & sName & "', " & _
                   "[AutoFileEnabled] = " & IIf(Me.chkEnableAutoFile.Checked, "<TRUE />", "<FALSE />") & ", " & _
                   "[FieldLabel] = '" & SQLSafe(sFieldLabel, False) & "', " & _
                   "[ConditionalStatement] = '" & SQLSafe(sConditionalStatement, False) & "', " & _
                   "[NextAvailFileNumber] = '" & SQLSafe(sNextAvailNumber, False) & "' " & _
                   "WHERE [ID] = " & Me.iFileNumberGroupID
        End If

        cm.CommandText = SQLCompat(sSQL)
        cm.ExecuteNonQuery()

        If Not bNew Then
            ' Detaches every instrument from this group first, so instruments the user unchecked
            ' end up with 0 after the loop below.
            sSQL = "UPDATE Instruments SET FileNumberGroupID = 0 WHERE FileNumberGroupID = " & Me.iFileNumberGroupID
            cm.CommandText = sSQL
            cm.ExecuteNonQuery()
        End If

        ' Reads the ID back by the unique name, which gives a newly inserted row its ID for the
        ' instrument updates.
        sSQL = "SELECT [ID] FROM FileNumberGroups WHERE [Name] = '" & sName & "'"
        cm.CommandText = sSQL
        Me.iFileNumberGroupID = cm.ExecuteScalar.ToString

        For Each lvwItem As ListViewItem In lvwInstTypes.CheckedItems
            sSQL = "UPDATE Instruments SET FileNumberGroupID = " & Me.iFileNumberGroupID & " WHERE InstrumentID = " & Val(lvwItem.Tag)
            cm.CommandText = sSQL
            cm.ExecuteNonQuery()
        Next

        cm.Dispose()

        Return True
    End Function


    ''' <summary>
    ''' An ID above 0 means LoadFileNumberGroup already ran and filled the list. Otherwise the form
    ''' starts as a new group with an empty list to fill.
    ''' </summary>
    Private Sub frmFileNumberGroupOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If iFileNumberGroupID > 0 Then
            bNew = False
        Else
            bNew = True
            LoadInstrumentTypes()
            txtGroupName.Focus()
        End If

        ' Syncs the next-number box with the checkbox, because CheckedChanged may not fire for the
        ' initial value.
        txtNextAvailNumber.Enabled = chkEnableAutoFile.Checked
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If ValidateForm() Then
            If SaveData() Then
                Dim oParent As frmFileNumberGroups
                ' Requires the owner to be a frmFileNumberGroups, so its list can be reloaded
                ' after a save.
                oParent = Me.Owner
                oParent.LoadFileNumberGroups()
                Me.Close()
            Else
                ' Keeps the dialog open if the button carries a DialogResult.
                Me.DialogResult = Windows.Forms.DialogResult.None
            End If
        End If
    End Sub

    Private Sub linkCheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCheckAll.LinkClicked
        For Each lvwItem As ListViewItem In lvwInstTypes.Items
            lvwItem.Checked = True
        Next
    End Sub

    Private Sub linkUncheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUncheckAll.LinkClicked
        For Each lvwItem As ListViewItem In lvwInstTypes.Items
            lvwItem.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Asks before checking an instrument owned by another group. Answering No cancels the check.
    ''' </summary>
    Private Sub lvwInstTypes_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvwInstTypes.ItemCheck
        Dim lngInst As Integer
        Dim sName As String
        Dim FNGrpID As Integer

        ' This is a bitwise test on CheckState values (Unchecked 0, Checked 1). Going from
        ' Unchecked to Checked gives 0 And Not 1 = 0, so the code continues. Going from Checked to
        ' Unchecked gives 1 And Not 0 = 1, so the handler exits without a prompt.
        If Not (e.CurrentValue And Not e.NewValue) = 0 Then Exit Sub

        lngInst = Val(lvwInstTypes.Items.Item(e.Index).Tag)
        sName = lvwInstTypes.Items.Item(e.Index).Text
        For Each FNGrpID In colAssignedInstruments
            If FNGrpID = lngInst Then
                If MessageBox.Show(sName & " is assigned to another file number group. Would you like to re-assign it to this one?", "Override Selection", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    e.NewValue = CheckState.Checked
                Else
                    e.NewValue = CheckState.Unchecked
                End If
                Exit For
            End If
        Next
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The next available number can only be edited while auto-filing is enabled.
    ''' </summary>
    Private Sub chkEnableAutoFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableAutoFile.CheckedChanged
        txtNextAvailNumber.Enabled = chkEnableAutoFile.Checked
    End Sub
End Class
End Namespace
