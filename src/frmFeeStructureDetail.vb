' Edits one fee structure: its name, its fee items and which instrument types use it, loading from
' and saving to the database through OLE DB. The public FeeStructureID decides the mode when the
' form loads: above zero, bEdit is set and LoadStructure fills the name, the fee list and the
' instrument lists; otherwise only the instrument lists are filled. Fee items live in the lvwFees
' list view with each item's FeeItem kept in its Tag, and adding, editing, enabling or removing
' items changes only that list. Nothing is written until OK passes ValidateForm; SaveFeeStructure
' then writes the structure, every listed fee item and the instrument assignments, in that order.
Namespace BrateNo
Public Class frmFeeStructureDetail
    ''' <summary>
    ''' Set by the caller before the form loads; a value above zero opens an existing structure, and
    ''' after a new one is saved it holds the ID read back from the database.
    ''' </summary>
    Public FeeStructureID As Integer
    ''' <summary>
    ''' True when an existing structure was loaded; it picks UPDATE over INSERT when saving, skips
    ''' the duplicate-name check and changes which other instruments are listed.
    ''' </summary>
    Private bEdit As Boolean
    Private bNew As Boolean

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the form for the structure in FeeStructureID: its name, one lvwFees row per fee item
    ''' with the FeeItem in Tag and inactive rows grey, then the instrument lists.
    ''' </summary>
    Public Sub LoadStructure()
        Dim dbcon As New OleDb.OleDbConnection
        Dim dbcmd As New OleDb.OleDbCommand
        Dim sCmd As String
        Dim dbRead As OleDb.OleDbDataReader

        '###########################################################################
        'Get the fee structure details

        sCmd = "SELECT * FROM FeeStructures WHERE FeeStructureID = " & FeeStructureID

        dbcon.ConnectionString = DBConStr
        dbcon.Open()
        dbcmd.Connection = dbcon
        dbcmd.CommandText = sCmd
        dbRead = dbcmd.ExecuteReader()

        If dbRead.Read = True Then
            ' The & "" makes a null Name show as an empty string.
            Me.txtStructureName.Text = dbRead("Name") & ""
        End If
        dbRead.Close()

        '###########################################################################
        'Get the fee items
        Dim vFee As modMain.FeeItem

        ' The INNER JOIN keeps only fee items whose AccountID matches a row in Accounts, giving
        ' each its account name.
        sCmd = "SELECT FeeItems.*, Accounts.Name AS AccountName FROM FeeItems INNER JOIN Accounts ON FeeItems.AccountID = Accounts.AccountID WHERE FeeStructureID = " & FeeStructureID
        dbcmd.CommandText = sCmd
        dbRead = dbcmd.ExecuteReader

        While dbRead.Read = True
            vFee = New modMain.FeeItem
            vFee.FeeName = dbRead("Name") & ""
            vFee.Formula = dbRead("Formula") & ""
            vFee.FeeItemID = Val(dbRead("FeeItemID"))
            vFee.AccountID = Val(dbRead("AccountID"))
            vFee.AccountName = dbRead("AccountName") & ""
            vFee.LabelCode = dbRead("LabelCode") & ""

            ' Only the text "False" makes an item inactive; a null Active becomes "" and so counts
            ' as active, as does any other value.
            If dbRead("Active") & "" = "False" Then
                vFee.Active = False
            Else
                vFee.Active = True
            End If

            ' Column order is name, formula, account; EditSelected relies on SubItems(1) and
            ' SubItems(2) being the formula and the account.
            Dim lvwItem As New ListViewItem
            lvwItem.Text = vFee.FeeName
            lvwItem.SubItems.Add(vFee.Formula)
            lvwItem.SubItems.Add(vFee.AccountName)

            lvwItem.Tag = vFee

            If vFee.Active = False Then lvwItem.ForeColor = Color.Gray

            Me.lvwFees.Items.Add(lvwItem)
        End While

        '###########################################################################
        'Get the instrument types
        LoadInstrumentTypes()

        ' Must run after LoadInstrumentTypes, because it only ticks rows already in lvwInstTypes;
        ' these calls use conMain, so the reader still open on dbcon does not get in their way.
        LoadRelatedInstrumentTypes()
        LoadOtherAssocInstrumentTypes()

        dbRead.Close()
        dbcmd.Dispose()
        dbcon.Close()
        dbcon.Dispose()
    End Sub

    Public Sub ShowFees()

    End Sub


    ''' <summary>
    ''' A new structure gets no LoadRelatedInstrumentTypes call, so no instrument starts ticked;
    ''' UpdateSelectedStatus runs last, and with nothing selected it leaves Edit and Enable
    ''' disabled.
    ''' </summary>
    Private Sub frmFeeStructureDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.FeeStructureID > 0 Then
            bEdit = True
            Me.LoadStructure()
        Else
            Me.LoadInstrumentTypes()
            Me.LoadOtherAssocInstrumentTypes()
            Me.txtStructureName.Focus()
        End If
        UpdateSelectedStatus()
    End Sub

    ''' <summary>
    ''' Double-click edits only active items, matching the Edit button, which UpdateSelectedStatus
    ''' disables for inactive ones.
    ''' </summary>
    Private Sub lvwFees_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwFees.DoubleClick
        If Me.lvwFees.SelectedItems.Count = 1 Then
            Dim lvwItem As ListViewItem
            lvwItem = Me.lvwFees.SelectedItems(0)
            Dim vFee As modMain.FeeItem = lvwItem.Tag
            If vFee.Active Then
                EditSelected()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens frmFeeItem on the single selected fee and, only on OK, copies its MyFeeItem back into
    ''' the row's text, subitems and Tag; cancelling leaves the row unchanged.
    ''' </summary>
    Public Sub EditSelected()
        If Me.lvwFees.SelectedItems.Count = 1 Then
            Dim lvwItem As ListViewItem
            lvwItem = Me.lvwFees.SelectedItems(0)
            Dim vFee As modMain.FeeItem = lvwItem.Tag

            Dim feeItemForm As New frmFeeItem
            feeItemForm.MyFeeItem = vFee
            ' The dialog receives the names of every listed fee, including the one being edited.
            feeItemForm.FeeList = Me.FeeNameList()
            If feeItemForm.ShowDialog(Me) = DialogResult.OK Then
                vFee = feeItemForm.MyFeeItem
                lvwItem.Text = vFee.FeeName
                lvwItem.SubItems(1).Text = vFee.Formula
                lvwItem.SubItems(2).Text = vFee.AccountName
                lvwItem.Tag = vFee
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Active flag of the single selected fee and colours the row: Nothing restores the
    ''' list's default colour, grey marks it inactive.
    ''' </summary>
    Public Sub SetSelectedEnabled(ByVal Enabled As Boolean)
        If Me.lvwFees.SelectedItems.Count = 1 Then
            Dim lvwItem As ListViewItem
            lvwItem = Me.lvwFees.SelectedItems(0)
            Dim vFee As modMain.FeeItem = lvwItem.Tag

            vFee.Active = Enabled
            ' Writing vFee back to Tag keeps the row's stored fee in step with the change.
            lvwItem.Tag = vFee
            If Enabled Then
                lvwItem.ForeColor = Nothing
            Else
                lvwItem.ForeColor = Color.Gray
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removal affects only the list view; the database changes only through SaveFeeStructure,
    ''' which writes the fee items still listed.
    ''' </summary>
    Public Sub DeleteSelected()
        For Each lvwItem As ListViewItem In Me.lvwFees.SelectedItems
            lvwItem.Remove()
        Next
    End Sub

    ''' <summary>
    ''' Collects every failed check in one frmWarnList before showing it, so the user sees all
    ''' problems at once; choosing OK in that dialog returns True and lets the save go ahead anyway.
    ''' </summary>
    Public Function ValidateForm() As Boolean
        Dim bReturn As Boolean
        Dim ErrDialog As New frmWarnList
        bReturn = True

        If Me.txtStructureName.Text.Trim = "" Then
            ErrDialog.AddWarning("Please enter a fee structure name.", True)
            bReturn = False
        End If

        If Me.lvwFees.Items.Count = 0 Then
            ErrDialog.AddWarning("Fee structures must contain at least one fee item.", True)
            bReturn = False
        End If

        ' And does not short-circuit, so the database is queried even in edit mode; the result is
        ' ignored when bEdit is True.
        If FeeStructureExists(Me.txtStructureName.Text) And bEdit = False Then
            ErrDialog.AddWarning("Fee Structure already exists. Please enter a different name.", True)
            bReturn = False
        End If

        If bReturn = False Then
            ' Example: an empty name and no fee items add two warnings; OK in the dialog still
            ' gives True, any other result keeps False.
            If ErrDialog.ShowDialog(Me) = DialogResult.OK Then
                bReturn = True
            End If
        End If

        Return bReturn
    End Function

    ''' <summary>
    ''' Writes the structure and its fee items on one connection, then the instrument assignments;
    ''' for a new structure the ID read back here is stored in FeeStructureID before
    ''' SaveRelatedInstrumentTypes needs it.
    ''' </summary>
    Public Sub SaveFeeStructure()
        Dim dbcon As New OleDb.OleDbConnection
        Dim dbcmd As New OleDb.OleDbCommand

        dbcon.ConnectionString = DBConStr
        dbcon.Open()
        dbcmd.Connection = dbcon

        '###############################################
        'First save the FeeStructure itself

        If bEdit Then
            'Update feestructure
            Dim sCmd As String = "UPDATE FeeStructures SET [Name] = '" & SQLSafe(Me.txtStructureName.Text, False) & "' WHERE FeeStructureID = " & Me.FeeStructureID
            dbcmd.CommandText = sCmd
            dbcmd.ExecuteNonQuery()

            For Each lvwItem As ListViewItem In Me.lvwFees.Items
                Dim vFee As modMain.FeeItem = lvwItem.Tag
                ' A FeeItemID above zero marks an item loaded from the database, which is updated
                ' in place; any other item is inserted under the current structure.
                If vFee.FeeItemID > 0 Then
                    sCmd = "UPDATE FeeItems SET " & _
                    "[FeeStructureID] = " & Me.FeeStructureID & ", " & _
                    "[AccountID] = " & vFee.AccountID & ", " & _
                    "[Name] = '" & SQLSafe(vFee.FeeName, False) & "', " & _
                    "[Formula] = '" & SQLSafe(vFee.Formula, False) & "', " & _
                    "[LabelCode] = '" & SQLSafe(vFee.LabelCode, False) & "', " & _
                    "[Active] = " & IIf(vFee.Active, "<TRUE />", "<FALSE />") & " " & _
                    "WHERE FeeItemID = " & vFee.FeeItemID
                Else

                    'Insert fee item
                    sCmd = "INSERT INTO FeeItems ([FeeStructureID], [AccountID], [Name], [Formula], [LabelCode], [Active]) VALUES (" & _
                        Me.FeeStructureID & ", " & _
                        vFee.AccountID & ", '" & _
                        SQLSafe(vFee.FeeName, False) & "', '" & _
                        SQLSafe(vFee.Formula, False) & "', '" & _
                        SQLSafe(vFee.LabelCode, False) & "', " & _
                        IIf(vFee.Active, "<TRUE />", "<FALSE />") & ")"
                End If


                ' The Active flag is written as one of two literal tokens, and the statement goes
                ' through SQLCompat before it runs.
                dbcmd.CommandText = SQLCompat(sCmd)
                dbcmd.ExecuteNonQuery()
            Next
        Else
            'Insert feestructure
            Dim sCmd As String = "INSERT INTO FeeStructures ([Name], [Active]) VALUES ('" & SQLSafe(Me.txtStructureName.Text, False) & "', <TRUE />)"
            dbcmd.CommandText = SQLCompat(sCmd)
            dbcmd.ExecuteNonQuery()

            'Get the FeeStructureID of the structure we just inserted
            sCmd = "SELECT FeeStructureID FROM FeeStructures WHERE [Name] = '" & SQLSafe(Me.txtStructureName.Text, False) & "' ORDER BY FeeStructureID DESC"
            ' The ID is found by name, newest first: ExecuteScalar reads the first row, so if IDs
            ' 4 and 9 both carry the name, 9 is taken.
            dbcmd.CommandText = sCmd
            Dim iFeeStructureID As Integer
            iFeeStructureID = Val(dbcmd.ExecuteScalar())
            ' Stored on the form so SaveRelatedInstrumentTypes and any later save use the new ID.
            Me.FeeStructureID = iFeeStructureID

            For Each lvwItem As ListViewItem In Me.lvwFees.Items
                Dim vFee As modMain.FeeItem = lvwItem.Tag

                'Insert fee item
                sCmd = "INSERT INTO FeeItems ([FeeStructureID], [AccountID], [Name], [Formula], [LabelCode], [Active]) VALUES (" & _
                    iFeeStructureID & ", " & _
                    "" & vFee.AccountID & ", " & _
                    "'" & SQLSafe(vFee.FeeName, False) & "', " & _
                    "'" & SQLSafe(vFee.Formula, False) & "', " & _
                    "'" & SQLSafe(vFee.LabelCode, False) & "', " & _
                    "" & IIf(vFee.Active, "<TRUE />", "<FALSE />") & "" & _
                    ")"
                dbcmd.CommandText = SQLCompat(sCmd)
                dbcmd.ExecuteNonQuery()
            Next
        End If


        '###############################################
        'Finally save the InstrumentTypes
        SaveRelatedInstrumentTypes()

        dbcmd.Dispose()
        dbcon.Close()
        dbcon.Dispose()
    End Sub

    ''' <summary>
    ''' A fee from the dialog is always added as active; its FeeItemID is whatever frmFeeItem
    ''' returns, and in edit mode only a value above zero makes the save update rather than insert.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim feeItemForm As New frmFeeItem
        feeItemForm.FeeList = Me.FeeNameList()
        If feeItemForm.ShowDialog(Me) = DialogResult.OK Then
            Dim lvwItem As New ListViewItem
            Dim vFee As New modMain.FeeItem
            vFee = feeItemForm.MyFeeItem
            vFee.Active = True
            lvwItem.Text = vFee.FeeName
            lvwItem.SubItems.Add(vFee.Formula)
            lvwItem.SubItems.Add(vFee.AccountName)

            lvwItem.Tag = vFee

            Me.lvwFees.Items.Add(lvwItem)
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.EditSelected()
    End Sub

    Private Sub lvwFees_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwFees.SelectedIndexChanged
        Me.UpdateSelectedStatus()
    End Sub

    ''' <summary>
    ''' Edit is enabled only for one selected active fee; Enable works for any single selection and
    ''' its caption names the action it will take. With none or several rows selected both are
    ''' disabled and the caption keeps its last text.
    ''' </summary>
    Public Sub UpdateSelectedStatus()
        Dim IsEnabled As Boolean
        Dim IsSelected As Boolean

        If Me.lvwFees.SelectedItems.Count = 1 Then
            IsSelected = True
            Dim lvwItem As ListViewItem
            lvwItem = Me.lvwFees.SelectedItems(0)
            Dim vFee As modMain.FeeItem = lvwItem.Tag

            IsEnabled = vFee.Active

            If IsEnabled Then
                btnEnable.Text = "Disable"
            Else
                btnEnable.Text = "Enable"
            End If
        End If

        btnEdit.Enabled = IsSelected And IsEnabled
        btnEnable.Enabled = IsSelected
    End Sub

    ''' <summary>
    ''' Saving happens only when validation passes or the user accepts the warnings; the OK result
    ''' tells the caller the structure was written.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If ValidateForm() Then
            SaveFeeStructure()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Flips the selected item between active and inactive.
    ''' </summary>
    Private Sub btnEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnable.Click
        ' After toggling, UpdateSelectedStatus refreshes the caption and the Edit button for the
        ' new state.
        If Me.lvwFees.SelectedItems.Count = 1 Then
            Dim lvwItem As ListViewItem
            lvwItem = Me.lvwFees.SelectedItems(0)
            Dim vFee As modMain.FeeItem = lvwItem.Tag
            If vFee.Active Then
                SetSelectedEnabled(False)
            Else
                SetSelectedEnabled(True)
            End If
            UpdateSelectedStatus()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-column Name table from the text of every listed fee, in list order, for
    ''' frmFeeItem.
    ''' </summary>
    Public Function FeeNameList() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Name")
        Dim row As DataRow
        For Each lvwItem As ListViewItem In Me.lvwFees.Items
            row = dt.NewRow
            row("Name") = lvwItem.Text
            dt.Rows.Add(row)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Matches the name exactly through an OLE DB positional parameter; ExecuteScalar gives Nothing
    ''' when no row matches, which with &amp; "" becomes an empty string and so False. A match whose
    ''' first column is null would also read as False.
    ''' </summary>
    Public Function FeeStructureExists(ByVal FeeStructureName As String) As Boolean
        Dim dbcon As New OleDb.OleDbConnection
        Dim dbcmd As New OleDb.OleDbCommand
        Dim sCmd As String


        sCmd = "SELECT * FROM FeeStructures WHERE Name = ?"


        dbcon.ConnectionString = DBConStr
        dbcon.Open()
        dbcmd.Connection = dbcon
        dbcmd.CommandText = sCmd
        dbcmd.Parameters.AddWithValue("?", FeeStructureName & "")

        If (dbcmd.ExecuteScalar & "") = "" Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub lvwInstTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwInstTypes.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Lists instruments tied to no structure (null or 0) plus those tied to the current one,
    ''' sorted by name, with InstrumentID in each row's Tag. For a new structure FeeStructureID is
    ''' 0, so only unassigned instruments appear.
    ''' </summary>
    Public Sub LoadInstrumentTypes()
        Dim dbcmd As New OleDb.OleDbCommand
        Dim dbRead As OleDb.OleDbDataReader
        Dim sCmd As String

        sCmd = "SELECT * FROM Instruments WHERE ([FeeStructureID] is Null OR [FeeStructureID] = 0 OR [FeeStructureID] = " & Me.FeeStructureID & ") ORDER BY Name"

        dbcmd.Connection = conMain
        dbcmd.CommandText = SQLCompat(sCmd)

        dbRead = dbcmd.ExecuteReader

        While dbRead.Read
            Dim lvwItem As New ListViewItem
            lvwItem.Text = dbRead("Name")
            lvwItem.Tag = dbRead("InstrumentID")

            Me.lvwInstTypes.Items.Add(lvwItem)
        End While

        dbRead.Close()
        dbcmd.Dispose()

    End Sub

    ''' <summary>
    ''' Ticks each listed instrument already assigned to this structure by matching the reader's
    ''' InstrumentID against each row's Tag; the INNER JOIN requires the structure row to exist.
    ''' </summary>
    Public Sub LoadRelatedInstrumentTypes()
        Dim dbcmd As New OleDb.OleDbCommand
        Dim dbRead As OleDb.OleDbDataReader
        Dim sCmd As String

        sCmd = "SELECT Instruments.InstrumentID FROM Instruments INNER JOIN FeeStructures ON FeeStructures.FeeStructureID = Instruments.FeeStructureID WHERE Instruments.FeeStructureID = " & Me.FeeStructureID
        dbcmd.Connection = conMain
        dbcmd.CommandText = sCmd

        dbRead = dbcmd.ExecuteReader

        While dbRead.Read
            For Each lvwItem As ListViewItem In Me.lvwInstTypes.Items
                If lvwItem.Tag = dbRead("InstrumentID") Then
                    lvwItem.Checked = True
                    Exit For
                End If
            Next
        End While

        dbRead.Close()
        dbcmd.Dispose()

    End Sub

    ''' <summary>
    ''' Rewrites the assignment of every instrument in lvwInstTypes: ticked ones get this
    ''' FeeStructureID, unticked ones 0, which LoadInstrumentTypes treats as unassigned. It runs on
    ''' conMain, apart from SaveFeeStructure's own connection.
    ''' </summary>
    Public Sub SaveRelatedInstrumentTypes()
        Dim dbcmd As New OleDb.OleDbCommand
        Dim sCmd As String
        dbcmd.Connection = conMain
        For Each lvwItem As ListViewItem In Me.lvwInstTypes.Items
            If lvwItem.Checked Then
                sCmd = "UPDATE Instruments SET [FeeStructureID] = " & Me.FeeStructureID & " WHERE InstrumentID = " & lvwItem.Tag
            Else
                sCmd = "UPDATE Instruments SET [FeeStructureID] = " & 0 & " WHERE InstrumentID = " & lvwItem.Tag
            End If
            dbcmd.CommandText = sCmd
            dbcmd.ExecuteNonQuery()
        Next


        dbcmd.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the list of instruments that belong to other structures, with the structure name in a
    ''' second column. The INNER JOIN drops instruments whose FeeStructureID matches no
    ''' FeeStructures row; in edit mode the current structure is excluded by ID.
    ''' </summary>
    Public Sub LoadOtherAssocInstrumentTypes()
        Dim dbcmd As New OleDb.OleDbCommand
        Dim dbRead As OleDb.OleDbDataReader
        Dim sCmd As String

        If bEdit = False Then
            sCmd = "SELECT Instruments.Name, FeeStructures.Name AS FeeName, Instruments.InstrumentID FROM Instruments INNER JOIN Feestructures ON Instruments.FeeStructureID = FeeStructures.FeeStructureID WHERE Instruments.[FeeStructureID] is not null ORDER BY Name"
        Else
            sCmd = "SELECT Instruments.Name, FeeStructures.Name AS FeeName, Instruments.InstrumentID FROM Instruments" & _
            " INNER JOIN FeeStructures ON Instruments.FeeStructureID = FeeStructures.FeeStructureID WHERE Instruments.[FeeStructureID] <> " & FeeStructureID & "" & _
            " ORDER BY Name"
        End If
        dbcmd.Connection = conMain
        dbcmd.CommandText = sCmd

        dbRead = dbcmd.ExecuteReader

        While dbRead.Read
            Dim lvwItem As New ListViewItem
            lvwItem.Text = dbRead("Name")
            lvwItem.SubItems.Add(dbRead("FeeName"))
            lvwItem.Tag = dbRead("InstrumentID")
            Me.lvwAssocInstTypes.Items.Add(lvwItem)
        End While

        dbRead.Close()
        dbcmd.Dispose()

    End Sub

    ''' <summary>
    ''' Ticks every instrument; like unticking, this reaches the database only through
    ''' SaveRelatedInstrumentTypes on OK.
    ''' </summary>
    Private Sub linkCheckAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCheckAll.LinkClicked
        For Each lvwItem As ListViewItem In Me.lvwInstTypes.Items
            lvwItem.Checked = True
        Next
    End Sub

    Private Sub linkUncheckAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUncheckAll.LinkClicked
        For Each lvwItem As ListViewItem In Me.lvwInstTypes.Items
            lvwItem.Checked = False
        Next
    End Sub
End Class
End Namespace
