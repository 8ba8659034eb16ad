Imports MarriageLicenseModule.Data

Namespace MarriageLicenseModule
    ''' <summary>
    ''' Lists the values of one lookup with Add, Edit and Disable (or Enable). Both modules' lookup
    ''' editors are built on it; adding and editing happen in a dialog the hosting form opens.
    ''' </summary>
    Public Class LookupListControl

        Private _lookup As LookupTable
        Private _connectionString As String = String.Empty

        ''' <summary>
        ''' Fills the list with the lookup's values, inactive ones too when asked for.
        ''' </summary>
        Protected Sub ShowLookup(ByVal lookup As LookupTable, ByVal connectionString As String)
            _lookup = lookup
            _connectionString = connectionString
            colExtra.Text = lookup.ExtraCaption
            colExtra.Width = If(lookup.HasExtra, 80, 0)
            btnDisable.Visible = lookup.HasActive
            chkShowInactive.Visible = lookup.HasActive

            Dim rows As DataTable
            Using session As New DataSession(_connectionString)
                rows = session.GetLookupRows(lookup, chkShowInactive.Checked)
            End Using
            lvwValues.BeginUpdate()
            lvwValues.Items.Clear()
            For Each row As DataRow In rows.Rows
                Dim item As New ListViewItem(DbValue.Str(row, "Name"))
                item.SubItems.Add(If(row.IsNull("Extra"), String.Empty, CStr(row("Extra"))))
                Dim active As Boolean = row.IsNull("Active") OrElse CBool(row("Active"))
                item.SubItems.Add(If(active, "Yes", "No"))
                If Not active Then item.ForeColor = Color.Gray
                item.Tag = DbValue.Int(row, "ID")
                lvwValues.Items.Add(item)
            Next
            lvwValues.EndUpdate()
            UpdateButtons()
        End Sub

        Protected ReadOnly Property SelectedId As Integer
            Get
                If lvwValues.SelectedItems.Count = 0 Then Return 0
                Return CInt(lvwValues.SelectedItems(0).Tag)
            End Get
        End Property

        Protected Overridable Sub OnAddValue()
        End Sub

        Protected Overridable Sub OnEditValue(ByVal id As Integer)
        End Sub

        Protected Overridable Sub OnValueDisabled(ByVal id As Integer)
        End Sub

        Private Sub UpdateButtons()
            btnEdit.Enabled = lvwValues.SelectedItems.Count = 1
            btnDisable.Enabled = lvwValues.SelectedItems.Count = 1
            If lvwValues.SelectedItems.Count = 1 Then
                btnDisable.Text = If(lvwValues.SelectedItems(0).SubItems(2).Text = "Yes", "Disable", "Enable")
            End If
        End Sub

        Private Sub lvwValues_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lvwValues.SelectedIndexChanged
            UpdateButtons()
        End Sub

        Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdd.Click
            OnAddValue()
        End Sub

        Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click, lvwValues.DoubleClick
            If SelectedId > 0 Then OnEditValue(SelectedId)
        End Sub

        ''' <summary>
        ''' A disabled value stays on the licences and certificates that use it but is no longer
        ''' offered for new ones.
        ''' </summary>
        Private Sub btnDisable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDisable.Click
            Dim id As Integer = SelectedId
            If id <= 0 Then Return
            Using session As New DataSession(_connectionString)
                session.SetLookupActive(_lookup, id, btnDisable.Text = "Enable")
            End Using
            OnValueDisabled(id)
        End Sub

        Private Sub chkShowInactive_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkShowInactive.CheckedChanged
            If _lookup IsNot Nothing Then ShowLookup(_lookup, _connectionString)
        End Sub

    End Class
End Namespace
