' Shows an editable grid of parties for a document, backed by a DataTable whose SortOrder column
' holds each row's position in the list. A popup list and a code lookup fill the name and address
' from the PartyLookup table. On Load the popup list, and an in-memory map from trimmed party code
' to details, are read from the database. Typing in a grid editor, or pressing Ctrl+Enter, matches
' the code against that map and fills the focused row. Move, delete and new-row handlers renumber
' SortOrder in the shared table, and host code hears of changes through RowAdded, RowChanged and
' LookupAdded.
Namespace BrateNo
Public Class PartyListEdit

#Region "Events"

    ''' <summary>
    ''' Raised from InitNewRow with the view's row count, which is also the SortOrder given to the
    ''' new row.
    ''' </summary>
    Public Event RowAdded(ByVal Position As Integer)
    ''' <summary>
    ''' Raised from ValidateRow only when the row has a non-empty PartyName; Position is the row's
    ''' SortOrder display text.
    ''' </summary>
    Public Event RowChanged(ByVal Position As Integer, ByVal Value As String)
    Public Event LookupAdded()

#End Region

#Region "Variables"

    Private mCaption As String
    ''' <summary>
    ''' Every method reads and writes this table by column name, so a table passed in through
    ''' DataSource must carry the same columns that InitData creates.
    ''' </summary>
    Private mData As New DataTable
    Private mEnabled As Boolean
    Private mAutoLookup As Boolean
    ''' <summary>
    ''' Keyed by trimmed PartyCode and holding PartyDetails values; stays Nothing until Load has run
    ''' LoadLookupCodes, and DoAutoLookup relies on it being filled.
    ''' </summary>
    Private mPartyCodes As Collection

#End Region

    Public Sub New()
        InitializeComponent()
        ' Columns are only created outside the designer, so at design time the grid gets no
        ' columns from here.
        If Not Me.DesignMode Then InitData()
    End Sub

#Region "Properties"

    Public Property Caption() As String
        Get
            Caption = mCaption
        End Get
        Set(ByVal Value As String)
            mCaption = Value
            lblCaption.Text = mCaption
        End Set
    End Property

    Public Property DataSource() As DataTable
        Get
            DataSource = mData
        End Get
        Set(ByVal Value As DataTable)
            mData = Value
            ' Rebinds the grid so it shows the new table rather than the one built by InitData.
            gridParty.DataSource = mData
        End Set
    End Property

    Public Property UseAutoLookup() As Boolean
        Get
            UseAutoLookup = mAutoLookup
        End Get
        Set(ByVal Value As Boolean)
            mAutoLookup = Value
        End Set
    End Property

    Private Sub LoadLookupCodes()
        'NOTE:  This function loads all party codes into memory as a collection.  These codes
        'will be searched for when the user enters a code into the code field in the grid.
        Dim Connection As New OleDb.OleDbConnection
        Dim Command As New OleDb.OleDbCommand
        Dim Data As OleDb.OleDbDataReader
        Dim Details As PartyDetails, Code As String
        Dim LookupCol As New Collection

        ' DBConStr supplies the connection string, and the same value is used by every database
        ' call in this control.
        Connection.ConnectionString = DBConStr
        Connection.Open()
        Command.Connection = Connection
        ' Rows with an empty PartyCode are excluded, and ordering by PartyName decides which row
        ' wins when two rows share a code.
        Command.CommandText = "SELECT * FROM PartyLookup WHERE PartyCode <> '' ORDER BY PartyName"


        Data = Command.ExecuteReader
        While Data.Read
            Details = Nothing
            ' Appending "" turns a DBNull field into an empty string, so the assignments below
            ' never receive a null.
            Code = Data.Item("PartyCode") & ""
            Details.PartyName = Data.Item("PartyName") & ""
            Details.Address1 = Data.Item("Address1") & ""
            Details.Address2 = Data.Item("Address2") & ""
            Details.City = Data.Item("City") & ""
            Details.State = Data.Item("State") & ""
            Details.Zip = Data.Item("Zip") & ""
            ' Collection keys must be unique, so only the first row seen for a given trimmed code
            ' is kept; for example two rows with code "AB" keep the one whose PartyName sorts
            ' first.
            If LookupCol.Contains(Code.Trim) = False Then LookupCol.Add(Details, Code.Trim)
        End While

        ' The field is replaced only after the whole read succeeds, so lookups never see a
        ' half-built collection.
        mPartyCodes = LookupCol
        Data.Close()
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
    End Sub

    ''' <summary>
    ''' Only the buttons and the grid's editability follow mEnabled; the control itself stays
    ''' active, so focus and the lookup list still respond.
    ''' </summary>
    Private Sub EnabledHasChanged()
        btnMoveUp.Enabled = mEnabled
        btnMoveDown.Enabled = mEnabled
        btnDelete.Enabled = mEnabled
        GridView1.OptionsBehavior.Editable = mEnabled
    End Sub

    Public Property Enabled() As Boolean
        Get
            Enabled = mEnabled
        End Get
        Set(ByVal Value As Boolean)
            mEnabled = Value
            EnabledHasChanged()
        End Set
    End Property

    Public Overloads Property BackColor() As System.Drawing.Color
        Get
            BackColor = GridView1.Appearance.Row.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            GridView1.Appearance.Row.BackColor = Value
            ' Giving selected rows the same colour as normal rows means selection is not shown by
            ' a colour change.
            GridView1.Appearance.SelectedRow.BackColor = Value
        End Set
    End Property

#End Region

#Region "Subs"

    Private Sub PartyListEdit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        gridParty.Focus()
    End Sub

    ''' <summary>
    ''' Commits any open cell edit and pending row when focus leaves the control, so the DataTable
    ''' holds what the user typed.
    ''' </summary>
    Private Sub PartyListEdit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        GridView1.CloseEditor()
        GridView1.UpdateCurrentRow()
    End Sub

    Private Sub PartyListEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' The popup list is filled before the code map; both read PartyLookup through separate
            ' connections.
            InitLookup()
            LoadLookupCodes()
        End If
    End Sub

    Public Sub InitData()
        With mData
            .Columns.Add("PartyID")
            .Columns.Add("PartyName")
            .Columns.Add("FirstName")
            .Columns.Add("LastName")
            .Columns.Add("Address1")
            .Columns.Add("Address2")
            .Columns.Add("City")
            .Columns.Add("State")
            .Columns.Add("Zip")
            ' SortOrder is the only typed column (Int32), so the move and delete code can compare
            ' and do arithmetic on it; all other columns hold strings.
            .Columns.Add("SortOrder", Type.GetType("System.Int32"))
            .Columns.Add("RekeyValid", GetType(String))
            gridParty.DataSource = mData
        End With
    End Sub

    Public Sub InitLookup()
        Dim Connection As New OleDb.OleDbConnection
        Dim Command As New OleDb.OleDbCommand
        Dim Adapter As New OleDb.OleDbDataAdapter
        Dim LookupTable As New DataTable

        Connection.ConnectionString = DBConStr
        Connection.Open()

        Command.Connection = Connection
        Command.CommandText = "SELECT * FROM PartyLookup ORDER BY PartyName"

        Adapter.SelectCommand = Command
        Adapter.Fill(LookupTable)

        ' Each list item is a DataRowView over this table; AddSelectedFromLookup depends on that
        ' when it casts SelectedItem.
        lstPartyLookup.DataSource = LookupTable
        lstPartyLookup.DisplayMember = "PartyName"
        ' The value member is the name, not the ID, so the list's selected value is the party
        ' name.
        lstPartyLookup.ValueMember = "PartyName"

        Adapter.Dispose()
        Command.Dispose()
        Connection.Close()
        Connection.Dispose()
    End Sub

    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        MoveUp()
        'Set focus back to the grid
        gridParty.Focus()
    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        MoveDown()
        'Set focus back to the grid
        gridParty.Focus()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteParty()
        'Set focus back to the grid
        gridParty.Focus()
    End Sub

    Private Sub gridParty_EditorKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles gridParty.EditorKeyDown

    End Sub

    Private Sub gridParty_EditorKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles gridParty.EditorKeyPress
        ' Control characters such as Backspace are skipped, so only printable keys start a lookup.
        If mAutoLookup = True And Not Char.IsControl(e.KeyChar) Then
            'Do party code automatic lookup
            DoAutoLookup(GridView1.EditingValue & e.KeyChar)
        End If
    End Sub

    Private Sub gridParty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridParty.GotFocus
        ' Puts focus on the first row when the grid gains focus with nothing selected.
        If GridView1.SelectedRowsCount = 0 Then
            GridView1.MoveFirst()
        End If
    End Sub

    Private Sub lstPartyLookup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPartyLookup.DoubleClick
        AddSelectedFromLookup()
    End Sub

    Public Sub AddSelectedFromLookup()
        If lstPartyLookup.SelectedItem Is Nothing Then Exit Sub
        ' A negative handle means no data row is focused, so a real row is added first to give the
        ' copy below a target.
        If GridView1.FocusedRowHandle < 0 Then
            GridView1.AddNewRow()
        End If
        Dim SelectedRow As DataRow
        Dim LookupRow As DataRow
        SelectedRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        LookupRow = DirectCast(lstPartyLookup.SelectedItem, DataRowView).Row
        With SelectedRow
            .Item("PartyName") = LookupRow.Item("PartyName")
            .Item("Address1") = LookupRow.Item("Address1")
            .Item("Address2") = LookupRow.Item("Address2")
            .Item("City") = LookupRow.Item("City")
            .Item("State") = LookupRow.Item("State")
            .Item("Zip") = LookupRow.Item("Zip")
        End With

        ' PartyName is also set through the view, not only on the DataRow, so the grid's own cell
        ' value gets the looked-up name.
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "PartyName", LookupRow.Item("PartyName"))

        ' Closing the editor and updating the row commits the copied values before the user moves
        ' on.
        GridView1.CloseEditor()
        GridView1.UpdateCurrentRow()
    End Sub

    Private Sub popLookup_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles popLookup.ButtonClick
        If e.Button.Tag Is Nothing = False Then
            ' The button's Tag chooses the action: "address" opens the address dialog, and "add"
            ' opens the lookup-details dialog through UpdateLookup.
            Select Case e.Button.Tag.ToString
                Case "address"
                    ShowAddress()
                Case "add"
                    UpdateLookup()
            End Select
        End If
    End Sub

    Private Sub popLookup_CloseUp(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles popLookup.CloseUp
        If e.CloseMode = DevExpress.XtraEditors.PopupCloseMode.Cancel Then
            ' When the popup is cancelled, its value is not applied to the cell.
            e.AcceptValue = False
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        AddSelectedFromLookup()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        GridView1.CloseEditor()
    End Sub

    Private Sub MoveUp()
        Dim SelectedRow, Row As DataRow, Data As DataTable
        Dim Position, PosDown As Integer
        ' Moving needs exactly one selected, committed row; on the new-item row or with several
        ' rows selected nothing changes.
        If GridView1.IsNewItemRow(GridView1.FocusedRowHandle) = False And GridView1.SelectedRowsCount = 1 Then
            Data = gridParty.DataSource
            SelectedRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Position = Val(SelectedRow.Item("SortOrder"))
            PosDown = Position - 1
            ' Swaps the selected row with the one just above it; for example Position 3 gives
            ' PosDown 2, so the row at 3 becomes 2 and the row at 2 becomes 3. A row already at
            ' position 1 stays put.
            If Position > 1 Then
                For Each Row In Data.Rows
                    ' The ElseIf means a row renumbered in this pass is not tested again in the
                    ' same iteration, so it is not swapped back.
                    If Row.Item("SortOrder") = Position Then
                        Row.Item("SortOrder") = PosDown
                    ElseIf Row.Item("SortOrder") = PosDown Then
                        Row.Item("SortOrder") = Position
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub MoveDown()
        Dim SelectedRow, Row As DataRow, Data As DataTable
        Dim Position, PosUp As Integer
        If GridView1.IsNewItemRow(GridView1.FocusedRowHandle) = False And GridView1.SelectedRowsCount = 1 Then
            Data = gridParty.DataSource
            SelectedRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
            Position = Val(SelectedRow.Item("SortOrder"))
            PosUp = Position + 1
            ' A row whose position equals the row count is already last and is left alone;
            ' otherwise it swaps with Position + 1, in the same way as MoveUp.
            If Position < Data.Rows.Count Then
                For Each Row In Data.Rows
                    If Row.Item("SortOrder") = Position Then
                        Row.Item("SortOrder") = PosUp
                    ElseIf Row.Item("SortOrder") = PosUp Then
                        Row.Item("SortOrder") = Position
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub ShowAddress()
        Dim FoundRow As DataRow
        Dim frmPartyAddress As New frmPartyAddress
        ' On the new-item row the edit is committed first so that a real row exists to take the
        ' address.
        If GridView1.IsNewItemRow(GridView1.FocusedRowHandle) = True Then
            GridView1.CloseEditor()
            GridView1.UpdateCurrentRow()
        End If
        ' If the commit did not turn the row into a data row (for example because ValidateRow
        ' rejected an empty name), the dialog is not shown.
        If GridView1.IsNewItemRow(GridView1.FocusedRowHandle) = False Then
            FoundRow = GridView1.GetDataRow(GridView1.GetSelectedRows(0))
            frmPartyAddress.sAddress1 = FoundRow.Item("Address1") & ""
            frmPartyAddress.sAddress2 = FoundRow.Item("Address2") & ""
            frmPartyAddress.sCity = FoundRow.Item("City") & ""
            frmPartyAddress.sState = FoundRow.Item("State") & ""
            frmPartyAddress.sZip = FoundRow.Item("Zip") & ""
            ' The row is changed only when the dialog returns OK; on Cancel the address fields
            ' stay as they were.
            If frmPartyAddress.ShowDialog(Me) = DialogResult.OK Then
                FoundRow.Item("Address1") = frmPartyAddress.sAddress1
                FoundRow.Item("Address2") = frmPartyAddress.sAddress2
                FoundRow.Item("City") = frmPartyAddress.sCity
                FoundRow.Item("State") = frmPartyAddress.sState
                FoundRow.Item("Zip") = frmPartyAddress.sZip
            End If
        End If
    End Sub

    Private Sub AddToLookup()
        Dim Connection As New OleDb.OleDbConnection
        Dim Command As New OleDb.OleDbCommand
        Dim sSQL, sTest As String
        Dim SelectedRow As DataRow
        GridView1.CloseEditor()
        GridView1.UpdateCurrentRow()

        ' Only a committed data row can be added; on the new-item row the method returns before
        ' any connection is opened.
        If GridView1.IsNewItemRow(GridView1.FocusedRowHandle) = False Then
            SelectedRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        Else
            Exit Sub
        End If

        sSQL = "SELECT PartyName FROM PartyLookup WHERE PartyName = ?"

        Connection.ConnectionString = DBConStr
        Connection.Open()
        Command.Connection = Connection
        Command.CommandText = sSQL
        Command.Parameters.AddWithValue("@PartyName", SelectedRow.Item("PartyName") & "")

        ' ExecuteScalar returns Nothing when no row has that name, and Nothing compares equal to
        ' "" in VB, so a missing name takes the add branch.
        sTest = Command.ExecuteScalar
        If sTest = "" Then
            If MessageBox.Show("Do you want to add this name to your lookup list?", "Add to lookup", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                ' OleDb binds ? placeholders by position, so the parameters below must be added in
                ' this column order; their names are not used for matching.
                sSQL = "INSERT INTO PartyLookup ([PartyName], [Address1], [Address2], [City], [State], [Zip]) VALUES (?, ?, ?, ?, ?, ?)"
                Command.CommandText = sSQL
                Command.Parameters.Clear()
                Command.Parameters.AddWithValue("@PartyName", SelectedRow.Item("PartyName") & "")
                Command.Parameters.AddWithValue("@Address1", SelectedRow.Item("Address1") & "")
                Command.Parameters.AddWithValue("@Address2", SelectedRow.Item("Address2") & "")
                Command.Parameters.AddWithValue("@City", SelectedRow.Item("City") & "")
                Command.Parameters.AddWithValue("@State", SelectedRow.Item("State") & "")
                Command.Parameters.AddWithValue("@Zip", SelectedRow.Item("Zip") & "")
                Command.ExecuteNonQuery()

                RaiseEvent LookupAdded()
            End If
        Else
            MessageBox.Show("An entry with that name already exists.", "Name already exists", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If


        Command.Dispose()
        Connection.Close()
        Connection.Dispose()

        ' The popup list is reloaded so that a newly inserted name shows up in it.
        InitLookup()
    End Sub

    Private Sub UpdateLookup()
        Dim FoundRow As DataRow
        Dim frmLookup As New frmPartyLookupDetails
        Dim Connection As New OleDb.OleDbConnection
        Dim Command As New OleDb.OleDbCommand
        Dim lID As Integer
        Dim sCode, sSQL As String

        If GridView1.IsNewItemRow(GridView1.FocusedRowHandle) = True Then
            GridView1.CloseEditor()
            GridView1.UpdateCurrentRow()
        End If
        If GridView1.IsNewItemRow(GridView1.FocusedRowHandle) = False Then
            FoundRow = GridView1.GetDataRow(GridView1.GetSelectedRows(0))

            sSQL = "SELECT PartyName FROM PartyLookup WHERE PartyName = ?"

            Connection.ConnectionString = DBConStr
            Connection.Open()
            Command.Connection = Connection
            Command.CommandText = sSQL
            Command.Parameters.AddWithValue("@PartyName", FoundRow.Item("PartyName") & "")

            ' bEdit tells the details form whether a lookup row with this name already exists.
            If Command.ExecuteScalar <> "" Then
                frmLookup.bEdit = True
            Else
                frmLookup.bEdit = False
            End If

            ' The same name parameter is reused for each query, since only CommandText changes
            ' between these ExecuteScalar calls.
            sSQL = "SELECT PartyLookupID FROM PartyLookup WHERE PartyName = ?"
            Command.CommandText = sSQL
            ' When no row matches, the result is Nothing, so Val("") gives an ID of 0.
            lID = Val(Command.ExecuteScalar & "")

            sSQL = "SELECT PartyCode FROM PartyLookup WHERE PartyName = ?"
            Command.CommandText = sSQL
            sCode = Command.ExecuteScalar & ""

            frmLookup.bUpdate = True
            frmLookup.PartyID = lID
            frmLookup.sName = FoundRow.Item("PartyName") & ""
            frmLookup.sCode = sCode
            frmLookup.sAddress1 = FoundRow.Item("Address1") & ""
            frmLookup.sAddress2 = FoundRow.Item("Address2") & ""
            frmLookup.sCity = FoundRow.Item("City") & ""
            frmLookup.sState = FoundRow.Item("State") & ""
            frmLookup.sZip = FoundRow.Item("Zip") & ""

            ' Only the address fields are copied back into the grid row; the name and code the
            ' form may hold are not written here.
            If frmLookup.ShowDialog(Me) = DialogResult.OK Then
                FoundRow.Item("Address1") = frmLookup.sAddress1
                FoundRow.Item("Address2") = frmLookup.sAddress2
                FoundRow.Item("City") = frmLookup.sCity
                FoundRow.Item("State") = frmLookup.sState
                FoundRow.Item("Zip") = frmLookup.sZip
            End If
        End If

        Command.Dispose()
        Connection.Close()
        Connection.Dispose()

        ' The list is reloaded whatever path was taken, so edits made in the details form appear
        ' in the popup.
        InitLookup()
    End Sub

    Private Sub GridView1_InitNewRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles GridView1.InitNewRow
        Dim Row As DataRow
        Row = GridView1.GetDataRow(e.RowHandle)
        ' The new row gets the view's current row count as its SortOrder, which places it at the
        ' end of the numbering used by MoveUp, MoveDown and DeleteParty.
        Row.Item("SortOrder") = GridView1.RowCount
        RaiseEvent RowAdded(GridView1.RowCount)
    End Sub

    Private Sub DeleteParty()
        Dim Row, FoundRow, Temp As DataRow, MyTable As DataTable
        Dim Position As Integer
        If GridView1.IsNewItemRow(GridView1.FocusedRowHandle) = False And GridView1.SelectedRowsCount = 1 Then
            If MessageBox.Show("Do you want to delete this party from the document?", "Delete party", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                MyTable = gridParty.DataSource
                FoundRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
                Position = FoundRow.Item("SortOrder")
                ' Closes the gap left by the deleted row; for example deleting position 2 of 4
                ' turns rows 3 and 4 into 2 and 3. The last row needs no renumbering, so the loop
                ' is skipped for it.
                If Position < MyTable.Rows.Count Then
                    For Each Temp In MyTable.Rows
                        If Temp.Item("SortOrder") > Position Then
                            Temp.Item("SortOrder") = Temp.Item("SortOrder") - 1
                        End If
                    Next
                End If
                ' The row is marked deleted only after renumbering, so its own SortOrder is not
                ' shifted by the loop.
                FoundRow.Delete()
            End If
        End If
    End Sub

    Private Sub lstPartyLookup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstPartyLookup.KeyDown
        If e.KeyCode = Keys.Enter Then
            AddSelectedFromLookup()
            e.Handled = True
        End If
    End Sub

    Public Sub MoveFirst()
        GridView1.MoveFirst()
    End Sub

    Private Sub GridView1_InvalidRowException(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles GridView1.InvalidRowException
        Dim Name As String
        Name = GridView1.GetRowCellDisplayText(e.RowHandle, "PartyName")
        ' Rows rejected by ValidateRow because of an empty name are not reported as an error;
        ' instead the user is offered the delete prompt.
        If Name = "" Then
            e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
            DeleteParty()
        End If
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        ' Delete removes a row only when no cell editor is open, so within an editor the key still
        ' edits the text.
        If e.KeyCode = Keys.Delete And GridView1.IsEditing = False And mEnabled = True Then
            DeleteParty()
        ElseIf e.Control = True And e.KeyCode = Keys.Enter And mEnabled = True Then
            'Open lookup by code entered
            DoPartyLookupByCode()
            e.Handled = True
        ElseIf e.KeyCode = Keys.F9 Then
            ' F9 works whatever mEnabled is, and toggles the SortOrder and RekeyValid columns on
            ' and off.
            gcSortOrder.Visible = Not gcSortOrder.Visible
            gcRekeyValid.Visible = Not gcRekeyValid.Visible
        End If
    End Sub

    Public Sub DoPartyLookupByCode()
        Dim Code As String
        'Get party code from currently edited cell
        Code = GridView1.EditingValue & ""
        DoAutoLookup(Code)
    End Sub

    Public Sub DoAutoLookup(ByVal code As String)
        Dim FoundRow As DataRow
        Dim PartyDetails, Details As modMain.PartyDetails
        code = code.Trim
        If code <> "" Then
            ' Lookup is by the trimmed code, matched without regard to case.
            If mPartyCodes.Contains(code) Then
                ' VB Collection keys ignore case, so "ab" finds an entry stored under "AB".
                PartyDetails = mPartyCodes(code)
                If GridView1.FocusedRowHandle < 0 Then
                    GridView1.AddNewRow()
                End If

                FoundRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
                FoundRow.Item("PartyName") = PartyDetails.PartyName
                FoundRow.Item("Address1") = PartyDetails.Address1
                FoundRow.Item("Address2") = PartyDetails.Address2
                FoundRow.Item("City") = PartyDetails.City
                FoundRow.Item("State") = PartyDetails.State
                FoundRow.Item("Zip") = PartyDetails.Zip
                ' The editor's text is replaced by the party name before closing, so the typed
                ' code is not committed over the name.
                GridView1.EditingValue = PartyDetails.PartyName
                GridView1.CloseEditor()
                ' Starts a fresh row at once, so the next code typed goes into a new party instead
                ' of overwriting this one.
                GridView1.AddNewRow()
            End If
        End If
    End Sub

    Private Sub GridView1_ValidateRow(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridView1.ValidateRow
        If GridView1.GetRowCellDisplayText(e.RowHandle, "PartyName") = "" Then
            ' A row with no PartyName is invalid, which raises InvalidRowException and leads to
            ' the delete prompt there.
            e.Valid = False
        Else
            ' SortOrder's display text is passed to the Integer parameter, so it goes through VB's
            ' implicit string-to-integer conversion.
            RaiseEvent RowChanged(GridView1.GetRowCellDisplayText(e.RowHandle, "SortOrder"), GridView1.GetRowCellDisplayText(e.RowHandle, "PartyName"))
        End If
    End Sub

    Private Sub popLookup_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles popLookup.Popup
        If Me.lstPartyLookup.Items.Count > 0 Then
            ' Preselects the first list entry so that Enter or OK right after opening the popup
            ' adds a party.
            Me.lstPartyLookup.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Lets host code commit any open edit and pending row before reading DataSource, as the Leave
    ''' handler does.
    ''' </summary>
    Public Sub SaveCurrentRow()
        GridView1.CloseEditor()
        GridView1.UpdateCurrentRow()
    End Sub

#End Region

End Class
End Namespace
