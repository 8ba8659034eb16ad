' Edits one custom field group: its group name, its tab caption, the custom fields it holds, and
' which document-type instruments use it. OpenFieldGroup must be called before the form loads.
' Load reads that ID once to choose edit mode, which loads the group, its fields and its linked
' instruments, or new mode, which lists only unassigned instruments. Field changes live in memory
' as CustomField objects in the list items' Tag until OK, when ValidateForm and then
' SaveFieldGroup write the group, the fields and the instrument links. DeleteSelected is the
' exception: it removes the field's database row at once.
Namespace BrateNo
Public Class frmCustomFieldSetDetails
    ''' <summary>
    ''' Group being edited. It stays zero until OpenFieldGroup sets it, and SaveFieldGroup fills it
    ''' after inserting a new group so SaveRelatedInstrumentTypes can link instruments to the new
    ''' ID.
    ''' </summary>
    Dim iFieldGroupID As Integer
    ''' <summary>
    ''' Set only by Load when an ID above zero was given. It picks UPDATE over INSERT in
    ''' SaveFieldGroup and turns off the duplicate-name checks in ValidateForm.
    ''' </summary>
    Dim bEdit As Boolean

    Private Sub frmCustomFieldSetDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Zero or a negative ID is treated as a new group.
        If iFieldGroupID > 0 Then
            bEdit = True
            LoadFields()
        Else
            ' A new group is offered only the instruments that no group owns yet.
            LoadUnassociatedInstruments()
        End If

        ' Nothing is selected at load, so this leaves Edit and Delete disabled.
        UpdateSelectedStatus()
    End Sub

    ''' <summary>
    ''' Load reads this value only once, so it must be set before the form is shown for edit mode to
    ''' take effect.
    ''' </summary>
    Friend Sub OpenFieldGroup(ByVal FieldGroupID As Integer)
        iFieldGroupID = FieldGroupID

    End Sub

    Private Sub LoadFields()
        Dim fld As CustomField
        Dim cmd As New OleDb.OleDbCommand
        Dim con As New OleDb.OleDbConnection
        Dim strSQL As String
        Dim rdr As OleDb.OleDbDataReader
        Dim lst As ListViewItem

        ' Only the first matching row fills the text boxes; if no row is found they stay empty.
        strSQL = "SELECT * FROM CustomFieldGroups WHERE FieldGroupID = " & iFieldGroupID
        con.ConnectionString = DBConStr
        con.Open()

        cmd.Connection = con
        cmd.CommandText = strSQL
        rdr = cmd.ExecuteReader

        If rdr.Read Then
            ' Appending "" turns a DBNull value into an empty string.
            TextBox1.Text = rdr("GroupName") & ""
            TextBox2.Text = rdr("TabName") & ""
        End If

        rdr.Close()

        'load the fields
        strSQL = "SELECT * FROM CustomFields WHERE FieldGroupID = " & iFieldGroupID & " ORDER BY SortOrder"
        ' The same command and connection are reused, which is why the first reader had to be
        ' closed before this one is opened.
        cmd.CommandText = strSQL
        rdr = cmd.ExecuteReader

        Do While rdr.Read
            fld = New CustomField
            fld.FieldName = rdr("FieldName") & ""
            fld.FieldType = rdr("FieldType") & ""
            ' Val of an empty string is 0, so a null MaxLength, FieldID or SortOrder loads as 0.
            fld.MaxLength = Val(rdr("MaxLength") & "")
            fld.FieldID = Val(rdr("FieldID") & "")
            fld.ListValues = rdr("ListValues") & ""
            fld.SortOrder = Val(rdr("SortOrder") & "")

            ' Column order is name, type, max length, sort order; EditSelected and FieldNameList
            ' rely on index 3 being the sort order.
            lst = New ListViewItem
            lst.Text = fld.FieldName
            lst.SubItems.Add(fld.FieldType)
            lst.SubItems.Add(fld.MaxLength)
            lst.SubItems.Add(fld.SortOrder)

            ' SaveFieldGroup reads field data from this Tag, not from the visible subitem text.
            lst.Tag = fld

            Me.lvwFields.Items.Add(lst)
        Loop

        rdr.Close()
        cmd.Dispose()
        con.Close()
        con.Dispose()

        ' This must run before LoadRelatedInstrumentTypes, which can only tick items already in
        ' the list.
        LoadInstrumentTypes()
        LoadRelatedInstrumentTypes()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim fld As CustomField
        Dim frm As New frmCustomField
        Dim li As ListViewItem

        ' The dialog gets every name and sort order currently listed, including fields not yet
        ' saved.
        frm.FieldsList = FieldNameList()

        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            li = New ListViewItem
            fld = New CustomField

            ' The dialog's object replaces the one just created. SaveFieldGroup inserts it unless
            ' its FieldID is above zero.
            fld = frm.MyCustomField
            li.Text = fld.FieldName
            li.SubItems.Add(fld.FieldType)
            li.SubItems.Add(fld.MaxLength)
            li.SubItems.Add(fld.SortOrder)
            li.Tag = fld

            ' A new item is appended without re-sorting; only EditSelected re-sorts.
            Me.lvwFields.Items.Add(li)
        End If
    End Sub

    Public Sub EditSelected()
        Dim fld As CustomField
        Dim frm As frmCustomField
        Dim li As ListViewItem

        ' Editing happens only with exactly one item selected.
        If Me.lvwFields.SelectedItems.Count = 1 Then
            li = lvwFields.SelectedItems(0)
            fld = CType(li.Tag, CustomField)

            frm = New frmCustomField
            frm.FieldsList = FieldNameList()
            frm.MyCustomField = fld

            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                fld = frm.MyCustomField

                li.Text = fld.FieldName
                li.SubItems(1).Text = fld.FieldType
                li.SubItems(2).Text = fld.MaxLength
                li.SubItems(3).Text = fld.SortOrder
                li.Tag = fld

                ' The list is re-sorted with a comparer built for column 3, the sort-order column,
                ' so a changed sort order moves the row.
                lvwFields.ListViewItemSorter = New ListViewItemComparerInt(3)
                lvwFields.Sort()

            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every failed check is added to one warning list rather than stopping at the first. If any
    ''' check fails, the list is shown, and an OK answer from it makes the result True. For example,
    ''' a blank group name on a new group shows one warning, and pressing OK still lets the save go
    ''' ahead.
    ''' </summary>
    Public Function ValidateForm() As Boolean
        Dim bIsValid As Boolean = True
        Dim frm As New frmWarnList

        If Me.TextBox1.Text.Trim = "" Then
            frm.AddWarning("Please enter a field group name.", True)
            bIsValid = False
        End If

        ' And evaluates both sides, so the lookup also runs in edit mode, where its result is
        ' ignored and an unchanged name passes.
        If FieldGroupExists(TextBox1.Text) And bEdit = False Then
            frm.AddWarning("Field Group already exists. Please enter a different name.", True)
            bIsValid = False
        End If

        If Me.TextBox2.Text.Trim = "" Then
            frm.AddWarning("Please enter a tab label caption.", True)
            bIsValid = False
        End If

        If TabNameExists(TextBox2.Text) And bEdit = False Then
            frm.AddWarning("Tab name already exists. Please enter a different label caption.", True)
            bIsValid = False
        End If

        ' A group with no rows in the field list fails validation.
        If Me.lvwFields.Items.Count = 0 Then
            frm.AddWarning("Field groups must contain at least one custom field.", True)
            bIsValid = False
        End If

        If bIsValid = False Then
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                bIsValid = True
            End If
        End If

        Return bIsValid
    End Function

    ''' <summary>
    ''' Group and field rows are written on a connection opened here, while
    ''' SaveRelatedInstrumentTypes uses conMain. The order is group row, then field rows under its
    ''' ID, then instrument links keyed on iFieldGroupID.
    ''' </summary>
    Public Sub SaveFieldGroup()
        Dim fld As CustomField
        Dim cmd As New OleDb.OleDbCommand
        Dim con As New OleDb.OleDbConnection
        Dim strSQL As String
        Dim strGroupName As String
        Dim liFld As ListViewItem
        Dim NewID As Integer

        ' The name is kept for the ID lookup after the field inserts.
        strGroupName = TextBox1.Text & ""

        con.ConnectionString = DBConStr
        con.Open()
        cmd.Connection = con

        If bEdit Then
            strSQL = "UPDATE CustomFieldGroups SET [GroupName] = ?, [TabName] = ? WHERE FieldGroupID = ?"
            cmd.CommandText = strSQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("GroupName", TextBox1.Text & "")
            cmd.Parameters.AddWithValue("TabName", TextBox2.Text & "")
            cmd.Parameters.AddWithValue("FieldGroupID", iFieldGroupID)
            cmd.ExecuteNonQuery()
            ' AddFieldParameters clears the parameters and adds six positional values. An update
            ' then appends FieldID as the seventh, matching the WHERE placeholder, because OleDb
            ' binds parameters by order, not by name.
            For Each liFld In lvwFields.Items
                fld = CType(liFld.Tag, CustomField)
                AddFieldParameters(cmd, iFieldGroupID, fld)
                ' Only a FieldID above zero updates an existing row. Fields removed with
                ' DeleteSelected are already gone from the table, so nothing here deletes.
                If fld.FieldID > 0 Then
                    strSQL = "UPDATE CustomFields SET [FieldGroupID] = ?, [FieldName] = ?, [FieldType] = ?, [MaxLength] = ?, [ListValues] = ?, [SortOrder] = ? WHERE FieldID = ?"
                    cmd.Parameters.AddWithValue("FieldID", fld.FieldID)
                Else
                    strSQL = "INSERT INTO CustomFields([FieldGroupID], [FieldName], [FieldType], [MaxLength], [ListValues], [SortOrder]) VALUES (?, ?, ?, ?, ?, ?)"
                End If
                cmd.CommandText = SQLCompat(strSQL)
                cmd.ExecuteNonQuery()
            Next
        Else
            strSQL = "INSERT INTO CustomFieldGroups ([GroupName],[TabName]) VALUES (?, ?)"
            cmd.CommandText = strSQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("GroupName", TextBox1.Text & "")
            cmd.Parameters.AddWithValue("TabName", TextBox2.Text & "")
            cmd.ExecuteNonQuery()
            ' The new ID is found by group name with the highest ID first, so ExecuteScalar
            ' returns the newest group with that name.
            strSQL = "SELECT FieldGroupID FROM CustomFieldGroups WHERE [GroupName] = ? ORDER BY FieldGroupID DESC"
            cmd.CommandText = strSQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("GroupName", TextBox1.Text & "")
            NewID = CInt(Val(cmd.ExecuteScalar))

            For Each liFld In lvwFields.Items
                fld = CType(liFld.Tag, CustomField)
                AddFieldParameters(cmd, NewID, fld)
                strSQL = "INSERT INTO CustomFields ([FieldGroupID], [FieldName], [FieldType], [MaxLength], [ListValues], [SortOrder]) VALUES (?, ?, ?, ?, ?, ?)"
                cmd.CommandText = SQLCompat(strSQL)
                cmd.ExecuteNonQuery()
            Next liFld
        End If

        ' The ID is looked up again by name and stored in iFieldGroupID, so the instrument links
        ' below use the new group's ID instead of zero.
        If Not bEdit Then
            strSQL = "SELECT FieldGroupID FROM CustomFieldGroups WHERE GroupName = ? ORDER BY FieldGroupID DESC"
            cmd.CommandText = strSQL
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("GroupName", strGroupName)
            iFieldGroupID = CInt(cmd.ExecuteScalar().ToString)
        End If

        ' This runs on conMain, not on this method's connection.
        SaveRelatedInstrumentTypes()

        'clean up
        cmd.Dispose()
        con.Close()
        con.Dispose()
    End Sub

    ''' <summary>
    ''' The order must match the column lists of both the INSERT and UPDATE statements: group, name,
    ''' type, max length, list values, sort order.
    ''' </summary>
    Private Sub AddFieldParameters(ByVal cmd As OleDb.OleDbCommand, ByVal FieldGroupID As Integer, ByVal fld As CustomField)
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("FieldGroupID", FieldGroupID)
        cmd.Parameters.AddWithValue("FieldName", fld.FieldName & "")
        cmd.Parameters.AddWithValue("FieldType", fld.FieldType & "")
        cmd.Parameters.AddWithValue("MaxLength", fld.MaxLength)
        cmd.Parameters.AddWithValue("ListValues", fld.ListValues & "")
        cmd.Parameters.AddWithValue("SortOrder", fld.SortOrder)
    End Sub

    Private Sub btnAdd_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The form returns OK only after validation passes and the save has run.
        If ValidateForm() Then
            SaveFieldGroup()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditSelected()
    End Sub

    ''' <summary>
    ''' Edit needs exactly one selected field. Delete also needs that field to have no stored
    ''' values, which HasFieldValues checks with a database query on each selection change.
    ''' </summary>
    Public Sub UpdateSelectedStatus()
        Dim bEnableEdit As Boolean = False
        Dim bEnableDelete As Boolean = False

        If lvwFields.SelectedItems.Count = 1 Then
            bEnableEdit = True
            If HasFieldValues() Then
                bEnableDelete = False
            Else
                bEnableDelete = True
            End If
        End If

        btnEdit.Enabled = bEnableEdit
        btnDelete.Enabled = bEnableDelete And bEnableEdit
    End Sub

    ''' <summary>
    ''' The row is deleted from the database at once, so cancelling the form afterwards does not
    ''' bring the field back.
    ''' </summary>
    Public Sub DeleteSelected()
        Dim fld As CustomField
        Dim con As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim liFld As ListViewItem

        If lvwFields.SelectedItems.Count = 1 Then
            liFld = lvwFields.SelectedItems(0)
            fld = CType(liFld.Tag, CustomField)

            con.ConnectionString = DBConStr
            con.Open()
            cmd.Connection = con
            ' The WHERE clause uses the FieldID held in the item's Tag.
            strSQL = "DELETE FROM CustomFields WHERE FieldID = " & fld.FieldID
            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            con.Close()
            lvwFields.SelectedItems(0).Remove()
        End If
    End Sub

    ''' <summary>
    ''' Counts the rows in CustomFieldValues for the selected field. With no single selection,
    ''' lngCount stays 0 and the result is False.
    ''' </summary>
    Public Function HasFieldValues() As Boolean
        Dim fld As CustomField
        Dim cmd As New OleDb.OleDbCommand
        Dim con As New OleDb.OleDbConnection
        Dim strSQL As String
        Dim lngCount As Integer
        Dim liFld As ListViewItem

        If Me.lvwFields.SelectedItems.Count = 1 Then
            liFld = lvwFields.SelectedItems(0)
            fld = CType(liFld.Tag, CustomField)

            con.ConnectionString = DBConStr
            con.Open()
            cmd.Connection = con
            strSQL = "SELECT COUNT(*) AS RecCount FROM CustomFieldValues WHERE FieldID = " & fld.FieldID
            cmd.CommandText = strSQL
            lngCount += Val(cmd.ExecuteScalar & "")
            cmd.Dispose()
            con.Close()
            con.Dispose()
        End If

        If lngCount > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Lists document-type instruments that are unassigned (null or 0) or already belong to this
    ''' group, sorted by name; instruments owned by another group are left out. It runs on the
    ''' shared conMain, which is not opened here.
    ''' </summary>
    Public Sub LoadInstrumentTypes()
        Dim cmd As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim rdr As OleDb.OleDbDataReader
        Dim li As ListViewItem

        strSQL = "SELECT * FROM Instruments WHERE IsDocumentType = <TRUE /> " _
            & "AND ([FieldGroupID] is NULL OR [FieldGroupID] = 0 OR [FieldGroupID] = " & iFieldGroupID & ")" _
            & "ORDER BY Name"

        cmd.Connection = conMain
        cmd.CommandText = SQLCompat(strSQL)
        rdr = cmd.ExecuteReader

        Do While rdr.Read
            li = New ListViewItem
            li.Text = rdr("Name")
            ' InstrumentID is kept in the Tag for matching in LoadRelatedInstrumentTypes and for
            ' the updates in SaveRelatedInstrumentTypes.
            li.Tag = rdr("InstrumentID")
            lvwInstTypes.Items.Add(li)
        Loop

        rdr.Close()
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Ticks each listed instrument whose FieldGroupID equals this group. The inner join means a
    ''' group ID missing from CustomFieldGroups ticks nothing.
    ''' </summary>
    Public Sub LoadRelatedInstrumentTypes()
        Dim cmd As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim rdr As OleDb.OleDbDataReader
        Dim li As ListViewItem

        strSQL = "SELECT Instruments.InstrumentID FROM Instruments " _
              & "INNER JOIN CustomFieldGroups ON CustomFieldGroups.FieldGroupID = Instruments.FieldGroupID " _
              & "WHERE Instruments.FieldGroupID = " & iFieldGroupID _
              & " AND Instruments.IsDocumentType = <TRUE />"

        cmd.Connection = conMain
        cmd.CommandText = SQLCompat(strSQL)
        rdr = cmd.ExecuteReader

        Do While rdr.Read
            For Each li In Me.lvwInstTypes.Items
                ' Tag and reader value are compared late-bound. The loop stops at the first match,
                ' since each InstrumentID appears once in the list.
                If li.Tag = rdr("InstrumentID") Then
                    li.Checked = True
                    Exit For
                End If
            Next
        Loop

        rdr.Close()
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Used for new groups only, so no instrument starts out ticked.
    ''' </summary>
    Public Sub LoadUnassociatedInstruments()
        Dim cmd As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim rdr As OleDb.OleDbDataReader
        Dim li As ListViewItem

        strSQL = "SELECT * FROM Instruments WHERE IsDocumentType = <TRUE /> " _
            & "AND ([FieldGroupID] is NULL OR [FieldGroupID] = 0)" _
            & "ORDER BY Name"

        cmd.Connection = conMain
        cmd.CommandText = SQLCompat(strSQL)
        rdr = cmd.ExecuteReader

        Do While rdr.Read
            li = New ListViewItem
            li.Text = rdr("Name")
            li.Tag = rdr("InstrumentID")
            lvwInstTypes.Items.Add(li)
        Loop

        rdr.Close()
        cmd.Dispose()
    End Sub

    Private Sub LinkCheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCheckAll.LinkClicked
        Dim li As ListViewItem

        For Each li In Me.lvwInstTypes.Items
            li.Checked = True
        Next
    End Sub

    Private Sub LinkUncheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkUncheckAll.LinkClicked
        Dim li As ListViewItem

        For Each li In Me.lvwInstTypes.Items
            li.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Every listed instrument is rewritten: a ticked one gets this group's ID, and an unticked one
    ''' is set to 0, which detaches it if it was linked before. Instruments not in the list, such as
    ''' those of other groups, are not touched.
    ''' </summary>
    Public Sub SaveRelatedInstrumentTypes()
        Dim cmd As New OleDb.OleDbCommand
        Dim strSQL As String
        Dim li As ListViewItem

        cmd.Connection = conMain

        For Each li In Me.lvwInstTypes.Items
            If li.Checked = True Then
                strSQL = "UPDATE Instruments SET [FieldGroupID] = " & iFieldGroupID _
                    & " WHERE InstrumentID = " & li.Tag
            Else
                strSQL = "UPDATE Instruments SET [FieldGroupID] = 0 WHERE InstrumentID = " & li.Tag
            End If

            cmd.CommandText = strSQL
            cmd.ExecuteNonQuery()

        Next

        cmd.Dispose()
    End Sub

    Private Sub btnInstruments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstruments.Click
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteSelected()
    End Sub

    Private Sub lvwFields_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwFields.DoubleClick
        Dim fld As CustomField
        Dim liFld As ListViewItem

        ' Double-clicking with one item selected opens the same edit dialog as the Edit button.
        If lvwFields.SelectedItems.Count = 1 Then
            liFld = lvwFields.SelectedItems(0)
            fld = CType(liFld.Tag, CustomField)

            EditSelected()
        End If
    End Sub

    Private Sub lvwFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwFields.SelectedIndexChanged
        UpdateSelectedStatus()
    End Sub

    ''' <summary>
    ''' Built from the visible list text, so both columns hold strings and SortOrder is the
    ''' displayed text of column 3.
    ''' </summary>
    Public Function FieldNameList() As DataTable
        Dim li As ListViewItem
        Dim dt As New DataTable
        Dim dr As DataRow

        dt.Columns.Add("FieldName")
        dt.Columns.Add("SortOrder")

        For Each li In Me.lvwFields.Items
            dr = dt.NewRow
            dr("FieldName") = li.Text
            dr("SortOrder") = li.SubItems(3).Text
            dt.Rows.Add(dr)
        Next

        Return dt
    End Function

    ''' <summary>
    ''' ExecuteScalar returns the first column of the first matching row. No match gives Nothing,
    ''' which becomes "" and so False. Whether the name match ignores case depends on the database.
    ''' </summary>
    Public Function FieldGroupExists(ByVal FieldGroupName As String) As Boolean
        Dim cmd As New OleDb.OleDbCommand
        Dim con As New OleDb.OleDbConnection
        Dim strSQL As String

        strSQL = "SELECT * FROM CustomFieldGroups WHERE GroupName = ?"
        con.ConnectionString = DBConStr
        con.Open()
        cmd.Connection = con
        cmd.CommandText = strSQL
        cmd.Parameters.AddWithValue("GroupName", FieldGroupName & "")
        Dim strResult As String = cmd.ExecuteScalar & ""
        cmd.Dispose()
        con.Close()
        con.Dispose()
        If strResult = "" Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Works the same way as FieldGroupExists, but matches the tab caption.
    ''' </summary>
    Public Function TabNameExists(ByVal TabLabel As String) As Boolean
        Dim cmd As New OleDb.OleDbCommand
        Dim con As New OleDb.OleDbConnection
        Dim strSQL As String

        strSQL = "SELECT * FROM CustomFieldGroups WHERE TabName = ?"
        con.ConnectionString = DBConStr
        con.Open()
        cmd.Connection = con
        cmd.CommandText = strSQL
        cmd.Parameters.AddWithValue("TabName", TabLabel & "")
        Dim strResult As String = cmd.ExecuteScalar & ""
        cmd.Dispose()
        con.Close()
        con.Dispose()
        If strResult = "" Then
            Return False
        Else
            Return True
        End If

    End Function
End Class
End Namespace
