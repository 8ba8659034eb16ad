' Edits one workflow schema: its name, an ordered set of checked tasks, per-field Required,
' Warning and ReKey flags, and the instruments linked to it. Loading fills the task list, field
' grid and instrument list with everything in the database. When SchemaID is nonzero, the stored
' schema is then laid over them by reordering and checking tasks, copying flags into grid rows and
' checking linked instruments. OK runs FormValid and then SaveSchema, which rewrites the schema's
' rows inside one transaction. colAssignedInstruments, filled while loading instruments, drives
' the prompt shown when such an instrument is checked.
Imports System.Data.OleDb
Namespace BrateNo
Public Class frmWorkflowSchema

    ''' <summary>
    ''' Zero means a new schema. The caller must set it before the form loads, because
    ''' LoadInstruments compares against it. After a new schema is saved successfully, it holds the
    ''' generated ID.
    ''' </summary>
    Friend SchemaID As Integer
    ''' <summary>
    ''' IDs of instruments already linked to a schema other than this one; filled by LoadInstruments
    ''' and searched by the ItemCheck handler.
    ''' </summary>
    Dim colAssignedInstruments As New Collection
    ''' <summary>
    ''' Field keys whose ReKey box cannot be ticked. Each entry uses the field key as its collection
    ''' key, so Contains in the dirty-state handler finds it by that key.
    ''' </summary>
    Dim colNonWorkingReKeyFields As New Collection

    Private Sub frmWorkflowSchema_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The three loads must run before LoadSchema, which only reorders, checks or updates items
        ' and rows that already exist.
        LoadTasks()
        LoadFields()
        LoadInstruments()

        If SchemaID <> 0 Then LoadSchema()

        'add values in this collection for those fields that do not yet have a working re-key validation setup
        With colNonWorkingReKeyFields
            ' Keys must match the FieldKey column text exactly, since that value is what the grid
            ' handler looks up.
            .Add("docnum", "docnum")
            .Add("docdate", "docdate")
            .Add("recdate", "recdate")
            .Add("rectime", "rectime")
            .Add("pages", "pages")
            .Add("book", "book")
            .Add("page", "page")
            .Add("fileno", "fileno")
            .Add("desc", "desc")
            .Add("notes", "notes")
            .Add("classes", "classes")
            .Add("returnto", "returnto")
            .Add("related", "related")
            .Add("legal", "legal")
            .Add("assessor", "assessor")
            .Add("coll", "coll")
        End With
    End Sub

    ''' <summary>
    ''' Adds one list item per WorkflowTasks row, in reader order, with the task ID kept as text in
    ''' Tag.
    ''' </summary>
    Sub LoadTasks()
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim itm As ListViewItem
        Dim dr As OleDbDataReader
        Dim SQL As String

        con.ConnectionString = DBConStr
        con.Open()
        cmd.Connection = con

        SQL = "SELECT * FROM WorkflowTasks"
        cmd.CommandText = SQL
        dr = cmd.ExecuteReader()
        Do While dr.Read
            itm = New ListViewItem
            ' Appending "" turns a DBNull into an empty string instead of raising an error.
            itm.Text = dr("TaskName") & ""
            itm.Tag = dr("TaskID") & ""
            itm.ImageKey = "task"
            lvwTasks.Items.Add(itm)
        Loop
        dr.Close()

        cmd.Dispose()
        con.Close()
        con.Dispose()
    End Sub

    Sub LoadFields()
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Dim SQL As String

        con.ConnectionString = DBConStr
        con.Open()
        cmd.Connection = con

        SQL = "SELECT * FROM WorkflowFields"
        cmd.CommandText = SQL
        da.SelectCommand = cmd
        da.Fill(dt)
        ' Added by name only, these columns are String-typed and start as DBNull. SaveSchema
        ' therefore tests their text against "True", and a never-touched cell saves as 0.
        dt.Columns.Add("Required")
        dt.Columns.Add("Warning")
        dt.Columns.Add("ReKey")

        dgFields.DataSource = dt

        da.Dispose()
        cmd.Dispose()
        con.Close()
        con.Dispose()
    End Sub

    Sub LoadInstruments()
        Dim svr As New ServerDataDC
        ' Only active instruments that are document types, sorted by name, are offered.
        Dim q = (From i In svr.Instruments Where i.IsDocumentType <> False And i.Active = True Order By i.Name Select i.InstrumentID, i.Name, i.WorkflowSchemaID)

        For Each inst In q
            Dim itm As New ListViewItem
            itm.Text = inst.Name
            itm.Tag = inst.InstrumentID

            ' Example: with SchemaID 5, an instrument linked to schema 3 is grayed and recorded,
            ' while one linked to 5 or 0 stays normal. For a new schema (0), any linked instrument
            ' counts.
            If inst.WorkflowSchemaID > 0 AndAlso inst.WorkflowSchemaID <> SchemaID Then
                itm.ForeColor = Color.Gray
                colAssignedInstruments.Add(inst.InstrumentID)
            End If

            lvwInstruments.Items.Add(itm)
        Next
    End Sub

    Sub LoadSchema()
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim SQL As String
        Dim itm As ListViewItem
        Dim ord As Integer
        Dim dt As DataTable
        Dim row As DataRow

        con.ConnectionString = DBConStr
        con.Open()
        cmd.Connection = con

        SQL = "SELECT * FROM WorkflowSchemas WHERE SchemaID = " & SchemaID
        cmd.CommandText = SQL
        dr = cmd.ExecuteReader()
        If dr.Read Then
            txtSchemaName.Text = dr("SchemaName") & ""
        End If
        dr.Close()

        SQL = "SELECT * FROM WorkflowSchemaTasks WHERE SchemaID = " & SchemaID & " ORDER BY TaskOrder"
        cmd.CommandText = SQL
        dr = cmd.ExecuteReader()
        Do While dr.Read
            ' Rows arrive by TaskOrder, and each match is reinserted at TaskOrder - 1. Orders 1,
            ' 2, 3 as SaveSchema writes them therefore land at indexes 0, 1, 2, putting the
            ' schema's tasks at the top in stored order.
            ord = Val(dr("TaskOrder") & "")
            For Each itm In lvwTasks.Items
                If Val(itm.Tag) = Val(dr("TaskID") & "") Then
                    lvwTasks.Items.Remove(itm)
                    lvwTasks.Items.Insert(ord - 1, itm)
                    itm.Checked = True
                    ' Leaving the loop at once is required, because the item collection was just
                    ' modified and enumeration cannot continue.
                    Exit For
                End If
            Next
        Loop
        dr.Close()

        SQL = "SELECT * FROM WorkflowSchemaFields WHERE SchemaID = " & SchemaID
        cmd.CommandText = SQL
        dr = cmd.ExecuteReader()
        Do While dr.Read
            ' Grid rows with no stored record keep DBNull flags.
            dt = DirectCast(dgFields.DataSource, DataTable)
            For Each row In dt.Rows
                If row("FieldID") = dr("FieldID") Then
                    row("Required") = dr("Required")
                    row("Warning") = dr("Warning")
                    row("ReKey") = dr("ReKey")
                    Exit For
                End If
            Next
        Loop
        dr.Close()

        SQL = "SELECT * FROM Instruments WHERE WorkflowSchemaID = " & SchemaID
        cmd.CommandText = SQL
        dr = cmd.ExecuteReader()
        ' Setting Checked raises ItemCheck, but these IDs were not put in colAssignedInstruments,
        ' so no re-assign prompt appears.
        Do While dr.Read
            For Each itm In lvwInstruments.Items
                If Val(itm.Tag) = Val(dr("InstrumentID") & "") Then
                    itm.Checked = True
                    Exit For
                End If
            Next
        Loop
        dr.Close()

        cmd.Dispose()
        con.Close()
        con.Dispose()
    End Sub

    ''' <summary>
    ''' Gathers every problem into one warning dialog. It returns True when there are no problems,
    ''' or when the user closes the dialog with OK to proceed anyway.
    ''' </summary>
    Function FormValid() As Boolean
        Dim frmWarn As New frmWarnList
        FormValid = True

        If txtSchemaName.Text.Trim.Length = 0 Then
            frmWarn.AddWarning("Please enter a schema name.", True)
            FormValid = False
        End If
        If lvwTasks.CheckedItems.Count = 0 Then
            frmWarn.AddWarning("No tasks have been assigned to this schema.", False)
            FormValid = False
        End If
        If lvwInstruments.CheckedItems.Count = 0 Then
            frmWarn.AddWarning("No instruments have been assigned to this schema.", False)
            FormValid = False
        End If

        If Not FormValid Then
            If frmWarn.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then FormValid = True
        End If
    End Function

    ''' <summary>
    ''' The existing schema's rows are cleared and then rebuilt from the current task list, grid and
    ''' instrument list. All of this happens in one transaction, so a failure leaves the database as
    ''' it was.
    ''' </summary>
    Sub SaveSchema()
        Dim con As New OleDbConnection
        Dim cmd As New OleDbCommand
        Dim dt As DataTable
        Dim row As DataRow
        Dim itm As ListViewItem
        Dim SQL As String
        Dim ID As Integer
        Dim NewOrder As Integer = 0
        Dim trans As OleDbTransaction = Nothing
        Dim OrigSchemaID As Integer = SchemaID

        con.ConnectionString = DBConStr
        con.Open()
        Try
        trans = con.BeginTransaction()
        cmd.Connection = con
        cmd.Transaction = trans

        If SchemaID = 0 Then
            SQL = "INSERT INTO WorkflowSchemas (SchemaName) VALUES (?)"
            cmd.CommandText = SQL
            cmd.Parameters.AddWithValue("@SchemaName", txtSchemaName.Text)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()

            ' The new schema's ID is the identity value last generated on this connection. It is
            ' kept in SchemaID so the task, field and instrument rows below link to it.
            SQL = "SELECT @@IDENTITY"
            cmd.CommandText = SQL
            ID = Val(cmd.ExecuteScalar & "")
            SchemaID = ID
        Else
            SQL = "UPDATE WorkflowSchemas SET SchemaName = ? WHERE SchemaID = " & SchemaID
            cmd.CommandText = SQL
            cmd.Parameters.AddWithValue("@SchemaName", txtSchemaName.Text)
            cmd.ExecuteNonQuery()
            cmd.Parameters.Clear()

            ' Existing links are replaced wholesale rather than compared, so the inserts below are
            ' the complete new state.
            SQL = "DELETE FROM WorkflowSchemaTasks WHERE SchemaID = " & SchemaID
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            SQL = "DELETE FROM WorkflowSchemaFields WHERE SchemaID = " & SchemaID
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()

            ' Detaching first means an instrument unchecked in the list ends with WorkflowSchemaID
            ' 0.
            SQL = "UPDATE Instruments SET WorkflowSchemaID = 0 WHERE WorkflowSchemaID = " & SchemaID
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
        End If

        ' CheckedItems follows display order. Example: checked tasks at positions 0, 2 and 5 get
        ' TaskOrder 1, 2 and 3, which LoadSchema later turns into indexes 0, 1 and 2.
        For Each itm In lvwTasks.CheckedItems
            NewOrder += 1
            SQL = "INSERT INTO WorkflowSchemaTasks (SchemaID, TaskID, TaskOrder) VALUES (" & SchemaID & ", " & Val(itm.Tag) & ", " & NewOrder & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
        Next

        dt = DirectCast(dgFields.DataSource, DataTable)
        ' Every grid row gets a record, even when all three flags are off.
        For Each row In dt.Rows
            SQL = "INSERT INTO WorkflowSchemaFields (SchemaID, FieldID, Required, Warning, ReKey) VALUES (" & SchemaID & ", " & Val(row("FieldID") & "") & ", " &
                        IIf(row("Required") & "" = "True", 1, 0) & ", " &
                        IIf(row("Warning") & "" = "True", 1, 0) & ", " &
                        IIf(row("ReKey") & "" = "True", 1, 0) & ")"
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
        Next

        ' An instrument re-assigned from another schema is simply overwritten here, which removes
        ' its earlier link.
        For Each itm In lvwInstruments.CheckedItems
            SQL = "UPDATE Instruments SET WorkflowSchemaID = " & SchemaID & " WHERE InstrumentID = " & Val(itm.Tag)
            cmd.CommandText = SQL
            cmd.ExecuteNonQuery()
        Next

        trans.Commit()
        Catch
            If trans IsNot Nothing Then trans.Rollback()
            ' A rolled-back insert must not leave the new ID behind, or a retry would update a
            ' schema row that does not exist.
            SchemaID = OrigSchemaID
            Throw
        Finally
            cmd.Dispose()
            con.Close()
            con.Dispose()
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If FormValid() Then
            ' If SaveSchema throws, the exception leaves this handler before Close, so the form
            ' stays open with the user's edits.
            SaveSchema()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnMoveTaskUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTaskUp.Click
        MoveTaskUp()
    End Sub

    Private Sub btnMoveTaskDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveTaskDown.Click
        MoveTaskDown()
    End Sub

    Sub MoveTaskUp()
        MoveTask(True)
    End Sub

    Sub MoveTaskDown()
        MoveTask(False)
    End Sub

    ''' <summary>
    ''' Moves a task by swapping Text, Tag and Checked with its neighbour rather than moving the
    ''' item itself. The selection then follows the swapped content.
    ''' </summary>
    Sub MoveTask(ByVal MoveUp As Boolean)
        Dim tmpChk As Boolean
        Dim itmSel, itmOther As ListViewItem
        Dim tmpText, tmpTag As String

        If lvwTasks.SelectedItems.Count = 1 Then
            itmSel = lvwTasks.SelectedItems(0)

            ' Moving the first item up or the last item down does nothing.
            If (MoveUp And itmSel.Index = 0) Or (Not MoveUp And itmSel.Index >= lvwTasks.Items.Count - 1) Then
                Exit Sub
            End If

            If MoveUp Then
                itmOther = lvwTasks.Items(itmSel.Index - 1)
            Else
                itmOther = lvwTasks.Items(itmSel.Index + 1)
            End If

            If Not (itmOther Is Nothing) Then
                lvwTasks.BeginUpdate()

                tmpText = itmOther.Text
                tmpTag = itmOther.Tag
                tmpChk = itmOther.Checked

                itmOther.Text = itmSel.Text
                itmOther.Tag = itmSel.Tag
                itmOther.Checked = itmSel.Checked

                itmSel.Text = tmpText
                itmSel.Tag = tmpTag
                itmSel.Checked = tmpChk
                itmSel.Selected = False
                itmOther.Selected = True

                lvwTasks.EndUpdate()
            End If
        End If
    End Sub

    Private Sub dgFields_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFields.CellValueChanged

    End Sub

    ''' <summary>
    ''' Commits each edit as soon as the cell turns dirty, so a checkbox click reaches the DataTable
    ''' without leaving the cell. For the ReKey column, fields in colNonWorkingReKeyFields are
    ''' refused, and CancelEdit restores the prior value.
    ''' </summary>
    Private Sub dgFields_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgFields.CurrentCellDirtyStateChanged
        If dgFields.IsCurrentCellDirty Then
            Dim strCName As String
            If dgFields.CurrentCell.ColumnIndex = colReKey.Index Then

                ' Because the grid is bound to a DataTable, each bound row item is a DataRowView.
                Dim drv As DataRowView = dgFields.CurrentRow.DataBoundItem
                strCName = drv.Row("FieldKey")

                If colNonWorkingReKeyFields.Contains(strCName) Then
                    MessageBox.Show("Re-key validation has not yet been implemented for this field.", "Workflow Validation", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    dgFields.CancelEdit()
                Else
                    dgFields.CommitEdit(DataGridViewDataErrorContexts.Commit)
                End If

            Else
                dgFields.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End If
    End Sub

    Private Sub lvwInstruments_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvwInstruments.ItemCheck
        Dim intInstID As Integer
        Dim intInst As Integer

        ' CheckState values are Unchecked 0 and Checked 1. Unchecking gives 1 And Not 0 = 1, so it
        ' exits without a prompt, while checking gives 0 And Not 1 = 0 and is examined.
        If (e.CurrentValue And Not e.NewValue) <> 0 Then Exit Sub

        intInstID = Val(lvwInstruments.Items(e.Index).Tag)
        For Each intInst In colAssignedInstruments
            If intInst = intInstID Then
                ' The default button is No, and answering No sets NewValue back to Unchecked,
                ' which cancels the check.
                If MessageBox.Show("This instrument is assigned to another schema.  Would you like to re-assign it to this one?", "Override Selection", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    e.NewValue = CheckState.Checked
                Else
                    e.NewValue = CheckState.Unchecked
                End If
                Exit For
            End If
        Next
    End Sub

    Private Sub linkSelectAllTasks_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkSelectAllTasks.LinkClicked
        Dim itm As ListViewItem

        For Each itm In lvwTasks.Items
            itm.Checked = True
        Next
    End Sub

    Private Sub linkClearTasks_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkClearTasks.LinkClicked
        Dim itm As ListViewItem

        For Each itm In lvwTasks.Items
            itm.Checked = False
        Next
    End Sub

    Private Sub linkSelectAllInst_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkSelectAllInst.LinkClicked
        Dim itm As ListViewItem

        For Each itm In lvwInstruments.Items
            ' Grayed instruments belong to another schema, so they are skipped here to avoid one
            ' prompt per item.
            If itm.ForeColor <> Color.Gray Then itm.Checked = True
        Next
    End Sub

    Private Sub linkClearInst_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkClearInst.LinkClicked
        Dim itm As ListViewItem

        For Each itm In lvwInstruments.Items
            ' Each uncheck raises ItemCheck, which exits early for unchecking.
            itm.Checked = False
        Next
    End Sub
End Class
End Namespace
