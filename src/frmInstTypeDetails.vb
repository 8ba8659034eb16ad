' Edits one instrument type record in a dialog. On load it fills the department and group lists
' and the fee structure, book type, workflow and extended field combos from the database, then
' either reads the existing Instruments row named by InstrumentTypeID or applies option defaults
' for a new one. OK runs IsFormValid, which gathers problems into a warning dialog, and then
' SaveInstrument. SaveInstrument inserts or updates the row, rewrites its department and group
' links, and reloads instrument lists in open document and receipt windows. The loaders depend on
' order: lists, combos and colLabels must exist before the record is read, and bNew, sOrigInstName
' and InstrumentTypeID carry state from load to validation and save.
Namespace BrateNo
Public Class frmInstTypeDetails
    ''' <summary>
    ''' Set by the caller before the form loads. A value above 0 opens that Instruments row for
    ''' editing; 0 or less starts a new record. After an insert, SaveInstrument overwrites it with
    ''' the new InstrumentID so the link rows use it.
    ''' </summary>
    Public InstrumentTypeID As Integer
    ''' <summary>
    ''' Set True only in Load's new-record branch. It makes SaveInstrument choose INSERT over
    ''' UPDATE, and it keeps the rename notice in IsFormValid from firing.
    ''' </summary>
    Dim bNew As Boolean
    ''' <summary>
    ''' The name as read from the database. IsFormValid compares against it so the record's own name
    ''' is not reported as taken, and SaveInstrument compares against it to decide whether to log a
    ''' rename.
    ''' </summary>
    Dim sOrigInstName As String
    ''' <summary>
    ''' Label name/value pairs from GetLabelList, built by LoadDocLabels. The combos show Name while
    ''' the Instruments row stores Value, and both LoadInstrumentType and SaveInstrument translate
    ''' through this collection.
    ''' </summary>
    Dim colLabels As Collection
    Dim bReceiptLoaded As Boolean

    Private Sub frmInstTypeDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strAssessorLabel As String
        strAssessorLabel = GetOption("assessor_tab_label")

        ' The configurable label only changes the checkbox caption; when the option is empty the
        ' designer caption stays.
        If Not strAssessorLabel = "" Then chkShowAssessor.Text = "Show " & strAssessorLabel & " Tab"

        ' These fill the lists and combos first. LoadInstrumentType later ticks items and sets
        ' SelectedValue against them, and it needs colLabels from LoadDocLabels.
        LoadDepartments()
        LoadInstrumentGroups()
        LoadFeeStructures()
        LoadBookTypes()
        LoadDocLabels()

        LoadSchemas()
        LoadExtended()

        ' For an existing record, the stored values are read. For a new record, bNew is set and
        ' each tab checkbox takes its default_*_tab option; only the exact text yes checks a box.
        If InstrumentTypeID > 0 Then
            LoadInstrumentType()
        Else
            bNew = True
            chkActive.Checked = True
            chkShowMain.Checked = IIf(GetOption("default_main_tab") = "yes", True, False)
            chkShowFees.Checked = IIf(GetOption("default_fees_tab") = "yes", True, False)
            chkShowRelating.Checked = IIf(GetOption("default_relating_tab") = "yes", True, False)
            chkShowLegals.Checked = IIf(GetOption("default_legals_tab") = "yes", True, False)
            chkShowExtended.Checked = IIf(GetOption("default_ext_tab") = "yes", True, False)
            chkShowAssessor.Checked = IIf(GetOption("default_assessor_tab") = "yes", True, False)
            chkShowCollateral.Checked = IIf(GetOption("default_collateral_tab") = "yes", True, False)
        End If

        ' The licence checks run after the record or defaults are applied. An unlicensed extended
        ' tab therefore ends up unchecked even if the stored row or default said otherwise, and
        ' SaveInstrument then writes SQL_FALSE for it.
        If IsLicensedFor("XF") = False Then
            chkShowExtended.Enabled = False
            chkShowExtended.Checked = False
        End If

        If (IsLicensedFor("XF")) = False Then
            cboExtended.Enabled = False
        End If

        If (IsLicensedFor("WF")) = False Then
            cboWorkflow.Enabled = False
        End If

        ' These two checkboxes can only be changed when office_state equals the given value. Their
        ' loaded checked state is kept either way and is saved as is.
        If GetOption("office_state") <> "KS" Then chkMortgageReg.Enabled = False
        If GetOption("office_state") <> "SD" Then chkPT55.Enabled = False
        ' Runs last, so the enabled state follows chkIsDocType as loaded. It also sets Enabled on
        ' cboExtended, cboWorkflow and chkShowExtended, after the licence lines above have run.
        SetControlStatus()
    End Sub

    ''' <summary>
    ''' Adds one unchecked item per department, tagged with DeptID, in DeptName order, reading
    ''' through the shared conMain, which must already be open. LoadInstrumentDepts ticks the linked
    ''' ones, and SaveInstrument writes whatever is ticked.
    ''' </summary>
    Sub LoadDepartments()
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim item As ListViewItem
        Dim SQL As String

        SQL = "SELECT * FROM Departments ORDER BY DeptName"

        cmd.Connection = conMain
        cmd.CommandText = SQL
        dr = cmd.ExecuteReader
        Do While dr.Read
            item = New ListViewItem
            item.Text = dr.Item("DeptName")
            item.Tag = dr.Item("DeptID")
            lvwDepts.Items.Add(item)
        Loop
        dr.Close()
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern for instrument groups, tagged with ID; LoadGroupedInstruments ticks the groups
    ''' linked to this instrument.
    ''' </summary>
    Public Sub LoadInstrumentGroups()
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim item As ListViewItem
        Dim SQL As String

        SQL = "SELECT * FROM InstrumentGroups ORDER BY Name"

        cmd.Connection = conMain
        cmd.CommandText = SQL
        dr = cmd.ExecuteReader

        Do While dr.Read
            item = New ListViewItem
            item.Text = dr.Item("Name")
            item.Tag = dr.Item("ID")
            lvwInstrumentGroups.Items.Add(item)
        Loop
        dr.Close()
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Binds the fee structure combo to a DataTable of rows whose Active is not SQL_FALSE. The
    ''' query runs on a connection of its own, which is closed before binding; the filled table
    ''' keeps its rows after the connection closes.
    ''' </summary>
    Sub LoadFeeStructures()
        Dim newConnection As New OleDb.OleDbConnection
        Dim newCommand As New OleDb.OleDbCommand
        Dim newAdapter As New OleDb.OleDbDataAdapter
        Dim newSet As New DataTable
        Dim strSQL As String
        Dim newRow As DataRow

        newConnection.ConnectionString = DBConStr
        newConnection.Open()
        newCommand.Connection = newConnection

        strSQL = "SELECT * FROM FeeStructures WHERE Active <> " & SQL_FALSE

        newCommand.CommandText = SQLCompat(strSQL)
        newAdapter.SelectCommand = newCommand
        newAdapter.Fill(newSet)

        ' Adds a blank row with ID 0 so the user can pick no fee structure. Sorting the view by
        ' Name puts the empty name first, so index 0 is the blank choice. IsFormValid treats
        ' SelectedIndex <= 0 as nothing chosen, and Val of this row's value saves as 0.
        newRow = newSet.NewRow
        newRow("FeeStructureID") = 0
        newRow("Name") = ""
        newSet.Rows.Add(newRow)

        newSet.DefaultView.Sort = "Name"

        newAdapter.Dispose()
        newCommand.Dispose()
        newConnection.Close()
        newConnection.Dispose()

        ' DisplayMember and ValueMember must match the column names above. LoadInstrumentType sets
        ' SelectedValue to a FeeStructureID from the Instruments row.
        cboFeeStructure.DataSource = newSet
        cboFeeStructure.DisplayMember = "Name"
        cboFeeStructure.ValueMember = "FeeStructureID"
    End Sub

    ''' <summary>
    ''' Same blank-row pattern as LoadFeeStructures, here for book types, without an Active filter
    ''' or SQLCompat. The blank row has BookTypeID 0 and sorts first by TypeName.
    ''' </summary>
    Sub LoadBookTypes()
        Dim newConnection As New OleDb.OleDbConnection
        Dim newCommand As New OleDb.OleDbCommand
        Dim newAdapter As New OleDb.OleDbDataAdapter
        Dim newSet As New DataTable
        Dim strSQL As String
        Dim newRow As DataRow

        newConnection.ConnectionString = DBConStr
        newConnection.Open()
        newCommand.Connection = newConnection

        strSQL = "SELECT BookTypeID, TypeName FROM BookTypes ORDER BY TypeName"

        newCommand.CommandText = strSQL
        newAdapter.SelectCommand = newCommand
        newAdapter.Fill(newSet)

        newRow = newSet.NewRow
        newRow("BookTypeID") = 0
        newRow("TypeName") = ""
        newSet.Rows.Add(newRow)

        newSet.DefaultView.Sort = "TypeName"

        newAdapter.Dispose()
        newCommand.Dispose()
        newConnection.Close()
        newConnection.Dispose()

        cboBookTypes.DataSource = newSet
        cboBookTypes.DisplayMember = "TypeName"
        cboBookTypes.ValueMember = "BookTypeID"
    End Sub

    ''' <summary>
    ''' Fills both label combos with the same entries: an empty item, the literal &lt;no label&gt;,
    ''' then each label Name from GetLabelList. It keeps that collection in colLabels for later
    ''' name/value translation.
    ''' </summary>
    Sub LoadDocLabels()
        Dim nvp As NameValuePair

        ' BeginUpdate suspends repainting while the items are rebuilt; each call is paired with
        ' the EndUpdate at the end.
        cboDocLabels.BeginUpdate()
        cboDocLabels.Items.Clear()
        cboSecondaryDocLabel.BeginUpdate()
        cboSecondaryDocLabel.Items.Clear()

        ' The empty item and <no label> sit at the top of both lists. LoadInstrumentType and
        ' SaveInstrument pass these two texts through unchanged instead of translating them.
        cboDocLabels.Items.Add("")
        cboDocLabels.Items.Add("<no label>")
        cboSecondaryDocLabel.Items.Add("")
        cboSecondaryDocLabel.Items.Add("<no label>")

        colLabels = GetLabelList()

        For Each nvp In colLabels
            cboDocLabels.Items.Add(nvp.Name)
            cboSecondaryDocLabel.Items.Add(nvp.Name)
        Next

        cboDocLabels.EndUpdate()
        cboSecondaryDocLabel.EndUpdate()
    End Sub

    ''' <summary>
    ''' Reads the single Instruments row for InstrumentTypeID on conMain and copies its values into
    ''' the controls. If no row matches, nothing is filled and bNew keeps its current value.
    ''' </summary>
    Sub LoadInstrumentType()
        Dim newCommand As New OleDb.OleDbCommand
        Dim newReader As OleDb.OleDbDataReader
        Dim nvp As NameValuePair
        Dim strSQL As String
        Dim strTemp As String

        strSQL = "SELECT * FROM Instruments WHERE InstrumentID = " & InstrumentTypeID

        newCommand.Connection = conMain
        newCommand.CommandText = strSQL
        newReader = newCommand.ExecuteReader

        If newReader.Read Then
            ' Appending "" turns a DBNull column into an empty string, so a null name, party or
            ' code does not throw when assigned to a text box.
            sOrigInstName = newReader("Name") & ""
            txtInstName.Text = sOrigInstName
            txtPartyName1.Text = newReader("Party1") & ""
            txtPartyName2.Text = newReader("Party2") & ""
            txtInstCode.Text = newReader("Code") & ""

            ' The checkbox is stored inverted: a row with IsDocumentType equal to SQL_TRUE shows
            ' chkIsDocType unchecked, and SaveInstrument writes SQL_FALSE when it is checked. The
            ' group list and its two links are enabled here from the same flag; SetControlStatus
            ' does not change them.
            If newReader("IsDocumentType") = SQL_TRUE Then
                chkIsDocType.Checked = False
                lvwInstrumentGroups.Enabled = True
                linkCheckAllInst.Enabled = True
                linkUncheckAllInst.Enabled = True
            Else
                chkIsDocType.Checked = True
                lvwInstrumentGroups.Enabled = False
                linkCheckAllInst.Enabled = False
                linkUncheckAllInst.Enabled = False
            End If

            ' Each flag column is compared with SQL_TRUE, and any other stored value shows as
            ' unchecked.
            If newReader("CanRelease") = SQL_TRUE Then
                chkCanRelease.Checked = True
            Else
                chkCanRelease.Checked = False
            End If

            If newReader("Restricted") = SQL_TRUE Then
                chkRestricted.Checked = True
            Else
                chkRestricted.Checked = False
            End If

            If newReader("LienSearch") = SQL_TRUE Then
                chkLien.Checked = True
            Else
                chkLien.Checked = False
            End If

            If newReader("SalesReport") = SQL_TRUE Then
                chkSalesReport.Checked = True
            Else
                chkSalesReport.Checked = False
            End If

            If newReader("Active") = SQL_TRUE Then
                chkActive.Checked = True
            Else
                chkActive.Checked = False
            End If

            If newReader("eRecord") = SQL_TRUE Then
                chkErecord.Checked = True
            Else
                chkErecord.Checked = False
            End If

            If newReader("MortgageRegistration") = SQL_TRUE Then
                chkMortgageReg.Checked = True
            Else
                chkMortgageReg.Checked = False
            End If

            If newReader("PT55") = SQL_TRUE Then
                chkPT55.Checked = True
            Else
                chkPT55.Checked = False
            End If

            If newReader("HasLabelsDefined") = SQL_TRUE Then
                chkUseInstrLabels.Checked = True
            Else
                chkUseInstrLabels.Checked = False
            End If

            ' The tab flags use the same rule: only SQL_TRUE checks the box.
            chkShowMain.Checked = IIf(newReader("ShowMainTab") = SQL_TRUE, True, False)
            chkShowFees.Checked = IIf(newReader("ShowFeeTab") = SQL_TRUE, True, False)
            chkShowRelating.Checked = IIf(newReader("ShowRelatingTab") = SQL_TRUE, True, False)
            chkShowLegals.Checked = IIf(newReader("ShowLegalsTab") = SQL_TRUE, True, False)
            chkShowExtended.Checked = IIf(newReader("ShowExtendedTab") = SQL_TRUE, True, False)
            chkShowAssessor.Checked = IIf(newReader("ShowAssessorTab") = SQL_TRUE, True, False)
            chkShowCollateral.Checked = IIf(newReader("ShowCollateralTab") = SQL_TRUE, True, False)

            ' A null BookTypeID becomes an empty string through the appended "", then 0 through
            ' Val, and the result is passed as text.
            cboBookTypes.SelectedValue = Val(newReader("BookTypeID") & "").ToString
            ' The other three combos get the raw column values; 0 corresponds to the blank row
            ' each loader added.
            cboFeeStructure.SelectedValue = newReader("FeeStructureID")
            cboExtended.SelectedValue = newReader("FieldGroupID")
            cboWorkflow.SelectedValue = newReader("WorkflowSchemaID")

            ' DocLabel holds a label Value, which is turned back into its Name for display. For
            ' example, a stored value V with a pair of Name N and Value V shows N. A value with no
            ' matching pair, an empty string or <no label> is shown as stored.
            strTemp = newReader("DocLabel") & ""

            If strTemp <> "" And strTemp <> "<no label>" Then
                For Each nvp In colLabels
                    If nvp.Value = strTemp Then
                        strTemp = nvp.Name
                        Exit For
                    End If
                Next
            End If

            cboDocLabels.Text = strTemp

            ' Same Value-to-Name translation for the secondary label.
            strTemp = newReader("DocLabel2") & ""

            If strTemp <> "" And strTemp <> "<no label>" Then
                For Each nvp In colLabels
                    If nvp.Value = strTemp Then
                        strTemp = nvp.Name
                        Exit For
                    End If
                Next
            End If

            cboSecondaryDocLabel.Text = strTemp

            ' Both run while this reader is still open on conMain, and each opens its own
            ' connection from DBConStr for its query.
            LoadInstrumentDepts()

            LoadGroupedInstruments()

            bNew = False
        End If

        newReader.Close()
        newCommand.Dispose()
    End Sub

    ''' <summary>
    ''' Workflow schema combo, with a blank SchemaID 0 row sorted first, following the same pattern
    ''' as the fee and book combos.
    ''' </summary>
    Sub LoadSchemas()
        Dim newConnection As New OleDb.OleDbConnection
        Dim newCommand As New OleDb.OleDbCommand
        Dim newAdapter As New OleDb.OleDbDataAdapter
        Dim newSet As New DataTable
        Dim strSQL As String
        Dim newRow As DataRow

        newConnection.ConnectionString = DBConStr
        newConnection.Open()
        newCommand.Connection = newConnection

        strSQL = "SELECT SchemaID, SchemaName FROM WorkflowSchemas ORDER BY SchemaName"

        newCommand.CommandText = strSQL
        newAdapter.SelectCommand = newCommand
        newAdapter.Fill(newSet)

        newRow = newSet.NewRow
        newRow("SchemaID") = 0
        newRow("SchemaName") = ""
        newSet.Rows.Add(newRow)

        newSet.DefaultView.Sort = "SchemaName"

        newAdapter.Dispose()
        newCommand.Dispose()
        newConnection.Close()
        newConnection.Dispose()

        cboWorkflow.DataSource = newSet
        cboWorkflow.DisplayMember = "SchemaName"
        cboWorkflow.ValueMember = "SchemaID"

    End Sub

    ''' <summary>
    ''' Extended field group combo, with a blank FieldGroupID 0 row first. SaveInstrument stores Val
    ''' of the selected value in FieldGroupID.
    ''' </summary>
    Sub LoadExtended()
        Dim newConnection As New OleDb.OleDbConnection
        Dim newCommand As New OleDb.OleDbCommand
        Dim newAdapter As New OleDb.OleDbDataAdapter
        Dim newSet As New DataTable
        Dim strSQL As String
        Dim newRow As DataRow

        newConnection.ConnectionString = DBConStr
        newConnection.Open()
        newCommand.Connection = newConnection

        strSQL = "SELECT FieldGroupID, GroupName FROM CustomFieldGroups ORDER BY GroupName"

        newCommand.CommandText = strSQL
        newAdapter.SelectCommand = newCommand
        newAdapter.Fill(newSet)

        newRow = newSet.NewRow
        newRow("FieldGroupID") = 0
        newRow("GroupName") = ""
        newSet.Rows.Add(newRow)

        newSet.DefaultView.Sort = "GroupName"

        newAdapter.Dispose()
        newCommand.Dispose()
        newConnection.Close()
        newConnection.Dispose()

        cboExtended.DataSource = newSet
        cboExtended.DisplayMember = "GroupName"
        cboExtended.ValueMember = "FieldGroupID"

    End Sub

    ''' <summary>
    ''' Ticks each department item whose Tag equals a DeptID linked to this instrument in
    ''' DeptInstruments. The inner loop stops at the first match, and linked departments missing
    ''' from the list are ignored.
    ''' </summary>
    Sub LoadInstrumentDepts()
        Dim SQL As String
        Dim newConnection As New OleDb.OleDbConnection
        Dim newCommand As New OleDb.OleDbCommand
        Dim newReader As OleDb.OleDbDataReader
        Dim item As ListViewItem

        newConnection.ConnectionString = DBConStr
        newConnection.Open()
        newCommand.Connection = newConnection

        SQL = "SELECT * FROM DeptInstruments WHERE InstrumentID = " & InstrumentTypeID
        newCommand.CommandText = SQL
        newReader = newCommand.ExecuteReader

        Do While newReader.Read
            For Each item In lvwDepts.Items
                ' Tag holds the DeptID column value put there by LoadDepartments, and the
                ' comparison is late-bound, so the two are compared as values.
                If item.Tag = newReader("DeptID") Then
                    item.Checked = True
                    Exit For
                End If
            Next
        Loop

        newReader.Close()
        newCommand.Dispose()
        newConnection.Close()
        newConnection.Dispose()
    End Sub

    ''' <summary>
    ''' Ticks instrument groups the same way. The inner join with InstrumentGroups returns only link
    ''' rows whose group still exists.
    ''' </summary>
    Sub LoadGroupedInstruments()
        Dim SQL As String
        Dim newConnection As New OleDb.OleDbConnection
        Dim newCommand As New OleDb.OleDbCommand
        Dim newReader As OleDb.OleDbDataReader
        Dim item As ListViewItem

        newConnection.ConnectionString = DBConStr
        newConnection.Open()
        newCommand.Connection = newConnection

        SQL = "SELECT InstrumentGroups.ID AS InstGroupID FROM InstrumentGroups INNER JOIN InstrumentGroupInstruments ON InstrumentGroups.ID = InstrumentGroupInstruments.InstrumentGroupID WHERE InstrumentGroupInstruments.InstrumentID = " & InstrumentTypeID
        newCommand.CommandText = SQL
        newReader = newCommand.ExecuteReader

        Do While newReader.Read
            For Each item In lvwInstrumentGroups.Items
                If item.Tag = newReader("InstGroupID") Then
                    item.Checked = True
                    Exit For
                End If
            Next
        Loop

        newReader.Close()
        newCommand.Dispose()
        newConnection.Close()
        newConnection.Dispose()
    End Sub

    ''' <summary>
    ''' Collects every problem into one warning dialog rather than stopping at the first. blnValid
    ''' starts True and any warning clears it. If any warning was added, the dialog is shown, and an
    ''' OK result makes the form valid again, so the user can accept the warnings and save.
    ''' </summary>
    Function IsFormValid() As Boolean
        Dim frmWarnings As New frmWarnList
        Dim blnValid As Boolean = True

        ' The four name and code checks form an ElseIf chain, so at most one is reported per
        ' attempt: an empty name first, then a duplicate name, then a duplicate code, then the
        ' rename notice for an existing record.
        If txtInstName.Text.Trim = "" Then
            frmWarnings.AddWarning("Please enter an Instrument name.", True)
            blnValid = False
        ElseIf (NameTaken(txtInstName.Text) And (txtInstName.Text <> sOrigInstName)) Then
            frmWarnings.AddWarning("Instrument name is already in use.", True)
            blnValid = False
        ElseIf (CodeTaken(txtInstCode.Text)) Then
            frmWarnings.AddWarning("Instrument code is already in use.", True)
            blnValid = False
        ElseIf (Not bNew) And (txtInstName.Text <> sOrigInstName) Then
            frmWarnings.AddWarning("All documents assigned to this type will inherit this new name.", False)
            blnValid = False
        End If

        ' SelectedIndex is -1 only when nothing is selected at all. The blank row at index 0
        ' passes this test and is caught only by the req_fee_structure rule below.
        If cboFeeStructure.SelectedIndex = -1 Then
            frmWarnings.AddWarning("There is no fee structure associated with this instrument.", False)
            blnValid = False
        End If

        If lvwDepts.CheckedItems.Count = 0 Then
            frmWarnings.AddWarning("This instrument is not associated with any departments.", True)
            blnValid = False
        End If

        ' Each required-field rule applies only when its option is exactly yes, and each treats
        ' index 0 (the blank row) and -1 as missing.
        If GetOption("req_fee_structure") = "yes" Then
            If cboFeeStructure.SelectedIndex <= 0 Then
                frmWarnings.AddWarning("Please select a fee structure.", True)
                blnValid = False
            End If
        End If

        If GetOption("req_inst_code") = "yes" Then
            If txtInstCode.Text = "" Then
                frmWarnings.AddWarning("Please enter an instrument code.", True)
                blnValid = False
            End If
        End If

        If GetOption("req_book_type") = "yes" Then
            ' Book type, extended set and workflow are required only while chkIsDocType is
            ' unchecked, the same state in which SetControlStatus enables those combos.
            If Not chkIsDocType.Checked Then
                If cboBookTypes.SelectedIndex <= 0 Then
                    frmWarnings.AddWarning("Please select a book type.", True)
                    blnValid = False
                End If
            End If
        End If

        If GetOption("req_ext_field_set") = "yes" Then
            If Not chkIsDocType.Checked Then
                If cboExtended.SelectedIndex <= 0 Then
                    frmWarnings.AddWarning("Please select an extended field set.", True)
                    blnValid = False
                End If
            End If
        End If

        If GetOption("req_workflow_schema") = "yes" Then
            If Not chkIsDocType.Checked Then
                If cboWorkflow.SelectedIndex <= 0 Then
                    frmWarnings.AddWarning("Please select a workflow schema.", True)
                    blnValid = False
                End If
            End If
        End If

        ' For example, a new type with a name but no departments ticked adds one warning, so
        ' blnValid is False and the dialog opens. OK returns True and the save proceeds; any other
        ' result returns False and the form stays open.
        If Not blnValid Then
            If frmWarnings.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                blnValid = True
            End If
        End If

        Return blnValid
    End Function

    ''' <summary>
    ''' Returns True when any Instruments row has exactly this name, including the row being edited.
    ''' ExecuteScalar gives the first InstrumentID or Nothing, and the appended "" plus Val turn no
    ''' row into 0. The name passes through SQLSafe before it is embedded in the query.
    ''' </summary>
    Function NameTaken(ByVal InstName As String) As Boolean
        Dim newConnection As New OleDb.OleDbConnection
        Dim newCommand As New OleDb.OleDbCommand
        Dim SQL As String

        NameTaken = False

        newConnection.ConnectionString = DBConStr
        newConnection.Open()
        newCommand.Connection = newConnection

        SQL = "SELECT InstrumentID FROM Instruments WHERE Name = '" & SQLSafe(InstName, False) & "'"
        newCommand.CommandText = SQL

        If Val(newCommand.ExecuteScalar & "") > 0 Then
            NameTaken = True
        End If

        newCommand.Dispose()
        newConnection.Close()
        newConnection.Dispose()
    End Function

    ''' <summary>
    ''' Returns True only when the code is non-empty and the first row found with it has a different
    ''' InstrumentID. For example, editing type 7 whose code sits on row 7 gives intTemp 7 and
    ''' returns False. On a new record InstrumentTypeID is not a positive ID, so any row found
    ''' returns True.
    ''' </summary>
    Function CodeTaken(ByVal InstCode As String) As Boolean
        Dim newConnection As New OleDb.OleDbConnection
        Dim newCommand As New OleDb.OleDbCommand
        Dim intTemp As Integer
        Dim strSQL As String

        CodeTaken = False

        newConnection.ConnectionString = DBConStr
        newConnection.Open()
        newCommand.Connection = newConnection

        strSQL = "SELECT InstrumentID FROM Instruments WHERE [Code] = '" & SQLSafe(InstCode, False) & "'"

        newCommand.CommandText = strSQL
        intTemp = Val(newCommand.ExecuteScalar & "")
        If (Not intTemp = 0) And (Not intTemp = InstrumentTypeID) And (Not InstCode = "") Then
            CodeTaken = True
        End If

        newCommand.Dispose()
        newConnection.Close()
        newConnection.Dispose()
    End Function

    ''' <summary>
    ''' Writes the form back in one pass on its own connection. It translates the two label names to
    ''' values, inserts or updates the Instruments row, replaces the department and group link rows,
    ''' then reloads instrument lists in open windows. It validates nothing itself; btnOK calls
    ''' IsFormValid first.
    ''' </summary>
    Sub SaveInstrument()
        Dim newConnection As New OleDb.OleDbConnection
        Dim newCommand As New OleDb.OleDbCommand
        Dim newReader As OleDb.OleDbDataReader
        Dim SQL As String
        Dim item As ListViewItem
        Dim nvp As NameValuePair
        Dim forms As System.Windows.Forms.Form()
        Dim arword As Integer
        Dim strWindowType As String
        Dim form As System.Windows.Forms.Form
        Dim strDocLabel As String
        Dim strDocLabel2 As String

        ' A label Name picked in the combo is mapped back to the Value stored in the row, and the
        ' result is cut to 256 characters. The empty item and <no label> are saved as their
        ' literal text, and a name with no matching pair is saved unchanged.
        strDocLabel = Me.cboDocLabels.Text
        If strDocLabel = "" Or strDocLabel = "<no label>" Then
        Else
            'before we save, change from the name of the label to the value of the label
            For Each nvp In colLabels
                If nvp.Name = strDocLabel Then
                    strDocLabel = nvp.Value
                    Exit For
                End If
            Next
            If strDocLabel.Length > 256 Then
                'truncate to 256 chars max
                strDocLabel = strDocLabel.Substring(0, 256)
            End If
        End If

        strDocLabel2 = Me.cboSecondaryDocLabel.Text

        ' Same mapping and 256-character limit for the secondary label.
        If strDocLabel2 = "" Or strDocLabel2 = "<no label>" Then
        Else
            'before we save, change from the name of the label to the value of the label
            For Each nvp In colLabels
                If nvp.Name = strDocLabel2 Then
                    strDocLabel2 = nvp.Value
                    Exit For
                End If
            Next
            If strDocLabel2.Length > 256 Then
                'truncate to 256 chars max
                strDocLabel2 = strDocLabel2.Substring(0, 256)
            End If
        End If

        newConnection.ConnectionString = DBConStr
        newConnection.Open()
        newCommand.Connection = newConnection

        ' The INSERT and UPDATE write the same columns, so a new column must be added to both,
        ' with the INSERT's value list in the same order as its column list. Booleans go in as
        ' SQL_TRUE or SQL_FALSE and combo values through Val, so the blank rows save as 0.
        If bNew Then
            ' chkIsDocType is inverted here as well: checked writes SQL_FALSE into IsDocumentType,
            ' matching how LoadInstrumentType reads it back.
            SQL = "INSERT INTO Instruments ([Name], [Party1], [Party2], [Active], [eRecord], [CanRelease], [Restricted], " &
                 "[IsDocumentType], [FeeStructureID], [BookTypeID], [FieldGroupID], [WorkflowSchemaID], [ShowMainTab], " &
                 "[ShowFeeTab], [ShowRelatingTab], [ShowLegalsTab], [ShowExtendedTab], [ShowAssessorTab], [ShowCollateralTab], " &
                 "[Code], [DocLabel], [DocLabel2], [SalesReport], " &
                 "[MortgageRegistration], [PT55], [LienSearch], [HasLabelsDefined]) VALUES " &
                 "('" & SQLSafe(txtInstName.Text.Trim, False) & "', " &
                 "'" & SQLSafe(txtPartyName1.Text.Trim, False) & "', " &
                 "'" & SQLSafe(txtPartyName2.Text.Trim, False) & "', " &
                    "" & IIf(chkActive.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkErecord.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkCanRelease.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkRestricted.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkIsDocType.Checked, SQL_FALSE, SQL_TRUE) & ", " &
                    "" & Val(cboFeeStructure.SelectedValue) & ", " &
                    "" & Val(cboBookTypes.SelectedValue) & ", " &
                    "" & Val(cboExtended.SelectedValue) & ", " &
                    "" & Val(cboWorkflow.SelectedValue) & ", " &
                    "" & IIf(chkShowMain.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkShowFees.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkShowRelating.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkShowLegals.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkShowExtended.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkShowAssessor.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkShowCollateral.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "'" & SQLSafe(txtInstCode.Text.Trim, False) & "', " &
                    "'" & SQLSafe(strDocLabel, False) & "', " &
                    "'" & SQLSafe(strDocLabel2, False) & "', " &
                    "" & IIf(chkSalesReport.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkMortgageReg.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkPT55.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkLien.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "" & IIf(chkUseInstrLabels.Checked, SQL_TRUE, SQL_FALSE) & ")"
            ' SQLCompat is applied to the statement before it runs, and the same converted text is
            ' written to the debug output.
            newCommand.CommandText = SQLCompat(SQL)
            Debug.WriteLine(SQLCompat(SQL))
            newCommand.ExecuteNonQuery()
            ' The new ID is looked up again by the trimmed name and stored in InstrumentTypeID,
            ' which the link rows below depend on. The lookup relies on the name being unique,
            ' which IsFormValid checks through NameTaken.
            SQL = "SELECT InstrumentID FROM Instruments WHERE [Name] = '" & SQLSafe(txtInstName.Text.Trim, False) & "'"
            newCommand.CommandText = SQL
            InstrumentTypeID = Val(newCommand.ExecuteScalar)
        Else
            ' Overwrites every column of the row with InstrumentTypeID, using the same value rules
            ' as the INSERT.
            SQL = "UPDATE Instruments SET " &
                    "[Name] = '" & SQLSafe(txtInstName.Text, False) & "', " &
                    "[Party1] = '" & SQLSafe(txtPartyName1.Text, False) & "', " &
                    "[Party2] = '" & SQLSafe(txtPartyName2.Text, False) & "', " &
                    "[Active] = " & IIf(chkActive.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[eRecord] = " & IIf(chkErecord.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[CanRelease] = " & IIf(chkCanRelease.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[Restricted] = " & IIf(chkRestricted.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[IsDocumentType] = " & IIf(chkIsDocType.Checked, SQL_FALSE, SQL_TRUE) & ", " &
                    "[FeeStructureID] = " & Val(cboFeeStructure.SelectedValue) & ", " &
                    "[BookTypeID] = " & Val(cboBookTypes.SelectedValue) & ", " &
                    "[FieldGroupID] = " & Val(cboExtended.SelectedValue) & " , " &
                    "[WorkflowSchemaID] = " & Val(cboWorkflow.SelectedValue) & ", " &
                    "[ShowMainTab] = " & IIf(chkShowMain.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[ShowFeeTab] = " & IIf(chkShowFees.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[ShowRelatingTab] = " & IIf(chkShowRelating.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[ShowLegalsTab] = " & IIf(chkShowLegals.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[ShowExtendedTab] = " & IIf(chkShowExtended.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[ShowAssessorTab] = " & IIf(chkShowAssessor.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[ShowCollateralTab] = " & IIf(chkShowCollateral.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[Code] = '" & SQLSafe(txtInstCode.Text.Trim, False) & "', " &
                    "[DocLabel] = '" & SQLSafe(strDocLabel, False) & "', " &
                    "[DocLabel2] = '" & SQLSafe(strDocLabel2, False) & "', " &
                    "[SalesReport] = " & IIf(chkSalesReport.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[MortgageRegistration] = " & IIf(chkMortgageReg.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[PT55] = " & IIf(chkPT55.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[LienSearch] = " & IIf(chkLien.Checked, SQL_TRUE, SQL_FALSE) & ", " &
                    "[HasLabelsDefined] = " & IIf(chkUseInstrLabels.Checked, SQL_TRUE, SQL_FALSE) & " " &
                  "WHERE InstrumentID = " & InstrumentTypeID

            newCommand.CommandText = SQLCompat(SQL)
            newCommand.ExecuteNonQuery()

            ' After a rename, one Instrument Change event is logged for each document whose
            ' primary instrument is this type, naming the old and new names. The reader is closed
            ' before the statements below reuse newCommand.
            If txtInstName.Text <> sOrigInstName Then
                ' log change instrument action
                SQL = "SELECT DocID FROM DocInstruments WHERE InstrumentID = " & InstrumentTypeID & " AND IsPrimary = 1"
                newCommand.CommandText = SQL
                newReader = newCommand.ExecuteReader
                While newReader.Read

                    LogEvent("Instrument Change", "Primary instrument changed from " & SQLSafe(sOrigInstName, False) & " to " & SQLSafe(txtInstName.Text, False) & " via instrument type management.", EventLogItemType.Document, newReader("DocID"))

                End While
                newReader.Close()
            End If
        End If

        ' Department links are replaced as a whole: every row for this instrument is deleted, then
        ' one row is inserted per checked item, so unticking a department removes its link. With
        ' nothing checked, the instrument ends with no department rows.
        SQL = "DELETE FROM DeptInstruments WHERE InstrumentID = " & InstrumentTypeID
        newCommand.CommandText = SQL
        newCommand.ExecuteNonQuery()

        For Each item In lvwDepts.CheckedItems
            SQL = "INSERT INTO DeptInstruments ([DeptID], [InstrumentID]) VALUES (" & Val(item.Tag) & "," & InstrumentTypeID & ")"
            newCommand.CommandText = SQL
            newCommand.ExecuteNonQuery()
        Next

        ' Group links are replaced the same way from the checked groups.
        SQL = "DELETE FROM InstrumentGroupInstruments WHERE InstrumentID = " & InstrumentTypeID

        newCommand.CommandText = SQL
        newCommand.ExecuteNonQuery()

        For Each item In lvwInstrumentGroups.CheckedItems
            SQL = "INSERT INTO InstrumentGroupInstruments ([InstrumentGroupID], [InstrumentID]) VALUES (" & Val(item.Tag) & ", " & InstrumentTypeID & ")"
            newCommand.CommandText = SQL
            newCommand.ExecuteNonQuery()
        Next

        '=================================================
        '=== refresh all instrument lists in open windows 
        '=================================================
        forms = MainForm.MdiChildren
        ' Each MDI child whose runtime type name is BrateNo.frmDocument reloads its instrument
        ' list so the new or changed type appears. The match is on the full namespace-qualified
        ' name, so renaming the namespace or the class stops these refreshes.
        For arword = 0 To forms.Length - 1
            form = forms(arword)
            strWindowType = form.GetType.ToString

            If strWindowType = "BrateNo.frmDocument" Then
                Dim frmDoc As frmDocument
                frmDoc = form
                frmDoc.LoadInstruments()
            End If
        Next
        ' Receipt windows are refreshed only when one is the active child.
        RefreshReceipt()

        newCommand.Dispose()
        newConnection.Close()
        newConnection.Dispose()
    End Sub

    ''' <summary>
    ''' Saves, then closes with DialogResult OK, only after IsFormValid returns True. If the user
    ''' does not accept the warnings, the form stays open with its edits.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If IsFormValid() Then
            SaveInstrument()
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes without calling SaveInstrument, so nothing is written.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ticks every department. The checked set is what SaveInstrument writes to DeptInstruments,
    ''' and IsFormValid warns when it is empty.
    ''' </summary>
    Private Sub linkCheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCheckAll.LinkClicked
        Dim item As ListViewItem
        For Each item In lvwDepts.Items
            item.Checked = True
        Next
    End Sub

    Private Sub linkUncheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUncheckAll.LinkClicked
        Dim item As ListViewItem
        For Each item In lvwDepts.Items
            item.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Tests the exact type of the active MDI child, so a receipt window that is open but not
    ''' active is left as it is. The assignment to frmRec follows that type test.
    ''' </summary>
    Sub RefreshReceipt()
        Dim frmRec As frmReceipt

        If MainForm.ActiveMdiChild IsNot Nothing AndAlso MainForm.ActiveMdiChild.GetType Is GetType(frmReceipt) Then
            frmRec = MainForm.ActiveMdiChild
            frmRec.LoadInstruments()
        End If
    End Sub

    ''' <summary>
    ''' Enables or disables the party, label, book, extended, workflow, flag and tab controls
    ''' together, based on chkIsDocType. The name, code, fee structure, department and group
    ''' controls, chkSalesReport, chkMortgageReg, chkPT55 and chkUseInstrLabels are not touched
    ''' here.
    ''' </summary>
    Public Sub SetControlStatus()
        'we have to disable everything but the name field
        If chkIsDocType.Checked Then
            txtPartyName1.Enabled = False
            txtPartyName2.Enabled = False
            cboDocLabels.Enabled = False
            cboSecondaryDocLabel.Enabled = False
            cboBookTypes.Enabled = False
            chkEnableAutoBook.Enabled = False
            cboExtended.Enabled = False
            cboWorkflow.Enabled = False
            chkCanRelease.Enabled = False
            chkRestricted.Enabled = False
            chkLien.Enabled = False
            chkActive.Enabled = False
            chkErecord.Enabled = False
            chkShowMain.Enabled = False
            chkShowFees.Enabled = False
            chkShowRelating.Enabled = False
            chkShowLegals.Enabled = False
            chkShowExtended.Enabled = False
            chkShowAssessor.Enabled = False
            chkShowCollateral.Enabled = False
        Else
            txtPartyName1.Enabled = True
            txtPartyName2.Enabled = True
            cboDocLabels.Enabled = True
            cboSecondaryDocLabel.Enabled = True
            cboBookTypes.Enabled = True
            chkEnableAutoBook.Enabled = True
            cboExtended.Enabled = True
            cboWorkflow.Enabled = True
            chkCanRelease.Enabled = True
            chkRestricted.Enabled = True
            chkLien.Enabled = True
            chkActive.Enabled = True
            chkErecord.Enabled = True
            chkShowMain.Enabled = True
            chkShowFees.Enabled = True
            chkShowRelating.Enabled = True
            chkShowLegals.Enabled = True
            chkShowExtended.Enabled = True
            chkShowAssessor.Enabled = True
            chkShowCollateral.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fires whenever the box changes, including when LoadInstrumentType sets it, so the enabled
    ''' state follows the new value.
    ''' </summary>
    Private Sub chkIsDocType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsDocType.CheckedChanged
        SetControlStatus()
    End Sub

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    ''' <summary>
    ''' Ticks every instrument group. LoadInstrumentType disables these links when the loaded record
    ''' shows chkIsDocType checked.
    ''' </summary>
    Private Sub linkCheckAllInst_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCheckAllInst.LinkClicked
        Dim item As ListViewItem

        For Each item In lvwInstrumentGroups.Items
            item.Checked = True
        Next
    End Sub

    Private Sub linkUncheckAllInst_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUncheckAllInst.LinkClicked
        Dim item As ListViewItem

        For Each item In lvwInstrumentGroups.Items
            item.Checked = False
        Next
    End Sub
End Class
End Namespace
