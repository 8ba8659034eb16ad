' Edits one receipt charge. It fills a fee grid and an input grid, works out each fee from its
' formula and the values entered, and writes the result back into the owner frmReceipt's tables.
' For a new entry, InitTables builds the grid columns and LoadFeeStructure reads the fee items and
' matching inputs from the database. In edit mode, LoadInputs and LoadFees copy the owner's rows
' that carry this EntryID. Input edits call DoCalculate, which rewrites each fee's Total and the
' total label. On OK, SaveInputs, SaveFees and SaveCharge replace the owner's rows for this
' EntryID, so Owner must be a frmReceipt whenever those run.
Imports Ciloci.Flee
Imports Infragistics.Win.UltraWinGrid

Namespace BrateNo
Public Class frmReceiptDetail

    Inherits System.Windows.Forms.Form

    Structure Input
        Dim Name As String
        Dim Code As String
        Dim Type As String
        Dim Value As String
    End Structure

    Structure Fee
        Dim Name As String
        Dim Formula As String
    End Structure

    '/// Fee Inputs
    Public dtFees As New System.Data.DataTable
    ''' <summary>
    ''' One row per fee input used by this entry; the Value column holds what the user typed and is
    ''' the only input DoCalculate reads.
    ''' </summary>
    Public dtInputs As New System.Data.DataTable

    Public DocID As Long
    Public InstrumentID As Long
    ''' <summary>
    ''' Set by btnOK_Click to the sum of every fee Total, then written into the charge row by
    ''' SaveCharge.
    ''' </summary>
    Public TotalFees As Decimal
    ''' <summary>
    ''' Key that links this form's rows to the owner's dtInputs, dtFees and dtCharges; saving
    ''' deletes and re-adds every owner row that carries this value.
    ''' </summary>
    Public EntryID As Integer
    Public EditMode As Boolean
    ''' <summary>
    ''' When True, the form only shows the entry: the controls are disabled and OK closes without
    ''' saving.
    ''' </summary>
    Public LockedMode As Boolean
    Public ChargeDesc As String
    ''' <summary>
    ''' Only the value "Document" turns on document numbering and the department mask.
    ''' </summary>
    Public ChargeType As String
    Public SortOrder As Integer
    Public DocNumber As String '/// Document Number if it exists
    Public DeptID As Integer
    ''' <summary>
    ''' Filled by LoadDocNumberMask and applied to txtDocNumber only while auto numbering is off for
    ''' a Document charge.
    ''' </summary>
    Dim sDocNumMask As String '/// Document Number Mask for department

    ''' <summary>
    ''' Columns are added by name only, so each one holds strings; that is why totals are later
    ''' summed with Val.
    ''' </summary>
    Public Sub InitTables() '/// Set up the data tables for the grids
        dtFees.Columns.Add("EntryID")
        dtFees.Columns.Add("Name")
        dtFees.Columns.Add("Formula")
        dtFees.Columns.Add("Total")
        dtFees.Columns.Add("FeeItemID")
        dtFees.Columns.Add("AccountID")
        dtInputs.Columns.Add("EntryID")
        dtInputs.Columns.Add("FeeInputID")
        dtInputs.Columns.Add("Name")
        dtInputs.Columns.Add("Value")
        dtInputs.Columns.Add("Type")
        dtInputs.Columns.Add("Code")
        dtInputs.Columns.Add("InternalType")
        dtInputs.Columns.Add("MaxLength")

        ' The tables are bound before the layout code below, because Bands(0).Columns only holds
        ' these columns after binding.
        ugFees.DataSource = dtFees
        ugInputs.DataSource = dtInputs


        ugInputs.DisplayLayout.Bands(0).Columns.Item("EntryID").Hidden = True
        With ugInputs.DisplayLayout.Bands(0).Columns.Item("Name")
            .Width = 200
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellAppearance.ForeColorDisabled = Color.Black
        End With
        ugInputs.DisplayLayout.Bands(0).Columns.Item("Value").Width = 235
        ugInputs.DisplayLayout.Bands(0).Columns.Item("FeeInputID").Hidden = True
        ugInputs.DisplayLayout.Bands(0).Columns.Item("Type").Hidden = True
        ugInputs.DisplayLayout.Bands(0).Columns.Item("Code").Hidden = True
        ugInputs.DisplayLayout.Bands(0).Columns.Item("InternalType").Hidden = True
        ugInputs.DisplayLayout.Bands(0).Columns.Item("MaxLength").Hidden = True

        ugFees.DisplayLayout.Bands(0).Columns.Item("EntryID").Hidden = True
        With ugFees.DisplayLayout.Bands(0).Columns.Item("Name")
            .Width = 200
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellAppearance.ForeColorDisabled = Color.Black
        End With
        ugFees.DisplayLayout.Bands(0).Columns.Item("Formula").Hidden = True
        With ugFees.DisplayLayout.Bands(0).Columns.Item("Total")
            .Width = 100
            .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
            .CellAppearance.ForeColorDisabled = Color.Black
        End With
        ugFees.DisplayLayout.Bands(0).Columns.Item("FeeItemID").Hidden = True
        ugFees.DisplayLayout.Bands(0).Columns.Item("AccountID").Hidden = True

        ' Adds a footer sum of the Total column in the fee grid, shown below that column.
        Dim col1 As Infragistics.Win.UltraWinGrid.SummarySettings = ugFees.DisplayLayout.Bands(0).Summaries.Add _
        ("Total", Infragistics.Win.UltraWinGrid.SummaryType.Sum, _
        ugFees.DisplayLayout.Bands(0).Columns("Total"), _
        Infragistics.Win.UltraWinGrid.SummaryPosition.UseSummaryPositionColumn)

        ' Shows the sum as, for example, "$1,234.50".
        col1.DisplayFormat = "${0:#,##0.00}"
        ugFees.DisplayLayout.Bands(0).SummaryFooterCaption = "Totals"

        With ugFees.DisplayLayout.Override
            .SummaryFooterCaptionVisible = Infragistics.Win.DefaultableBoolean.False
            .SummaryFooterAppearance.BorderAlpha = Infragistics.Win.Alpha.Transparent
            .SummaryValueAppearance.BackColor = Color.DarkGray
        End With

    End Sub

    ''' <summary>
    ''' Reads the fee items of the instrument's fee structure, then keeps only those inputs whose
    ''' code occurs in at least one fee formula.
    ''' </summary>
    Public Sub LoadFeeStructure()
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim sFormulaList As String = ""
        Dim sFormula As String = ""
        Dim sSQL As String

        Dim drFees As DataRow
        Dim drInputs As DataRow

        ' InstrumentID is a Long, so it is joined into the text as a number; the query text goes
        ' through SQLCompat before it runs.
        sSQL = "SELECT FeeItems.* FROM FeeItems INNER JOIN Instruments ON FeeItems.FeeStructureID = Instruments.FeeStructureID WHERE InstrumentID = " & InstrumentID & " AND FeeItems.Active = <TRUE />"

        cn.ConnectionString = DBConStr
        cn.Open()

        cmd.Connection = cn
        cmd.CommandText = SQLCompat(sSQL)
        dr = cmd.ExecuteReader
        Do While dr.Read
            drFees = dtFees.NewRow
            ' Appending "" turns a DBNull field into an empty string before it is stored.
            drFees.Item("Name") = dr.Item("Name") & ""
            drFees.Item("Formula") = dr.Item("Formula") & ""
            drFees.Item("FeeItemID") = dr.Item("FeeItemID") & ""
            drFees.Item("AccountID") = dr.Item("AccountID") & ""
            dtFees.Rows.Add(drFees)
            ' Joins every formula, separated by spaces, into one string that the input filter
            ' below searches.
            sFormulaList = sFormulaList & dr.Item("Formula") & " "

        Loop
        dr.Close()

        ' The second query reuses the same command and open connection, which works because the
        ' first reader is closed.
        sSQL = "SELECT * FROM FeeInputs ORDER BY SortOrder"
        cmd.CommandText = sSQL
        dr = cmd.ExecuteReader
        Do While dr.Read
            sFormula = dr.Item("code") & ""

            ' An input is kept when its code appears anywhere in the joined formula text, even as
            ' part of a longer code. An empty code is skipped.
            If sFormula <> "" AndAlso sFormulaList.IndexOf(sFormula) >= 0 Then
                drInputs = dtInputs.NewRow
                drInputs.Item("FeeInputID") = dr.Item("FeeInputID")
                drInputs.Item("Name") = dr.Item("Name")
                drInputs.Item("Code") = dr.Item("Code")
                drInputs.Item("Type") = dr.Item("Type")
                drInputs.Item("InternalType") = dr.Item("InternalType")
                drInputs.Item("MaxLength") = dr.Item("MaxLength")
                dtInputs.Rows.Add(drInputs)
            End If
        Loop
        dr.Close()
        cmd.Dispose()
        cn.Close()
        cn.Dispose()


    End Sub

    ''' <summary>
    ''' Fills the tables first, so that SetEditControls and the focus on the first Value cell find
    ''' rows to act on.
    ''' </summary>
    Private Sub frmReceiptDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If EditMode = True Then
            LoadInputs()
            LoadFees()
        Else
            InitTables()
            LoadFeeStructure()
        End If
        LoadDocNumberMask()
        SetEditControls()

        If ugInputs.Rows.Count > 0 Then
            ugInputs.Select()
            ugInputs.Rows(0).Cells("Value").Activate()
        End If

        txtItemType.Text = ChargeDesc

        ' Only Document charges start with auto numbering on; every other charge type shows "n/a".
        If ChargeType = "Document" Then
            chkAutoDocNumber.Checked = True
            chkAutoDocNumber.Enabled = True
            txtDocNumber.Text = "< - auto ->"
            txtDocNumber.Enabled = False
        Else
            chkAutoDocNumber.Checked = False
            chkAutoDocNumber.Enabled = False
            txtDocNumber.Text = "n/a"
            txtDocNumber.Enabled = False
        End If

        ' A document number already stored for the entry replaces the auto placeholder.
        If DocNumber <> "" Then
            chkAutoDocNumber.Checked = False
            txtDocNumber.Text = DocNumber
        End If

        '/// Locking should override everything else
        If LockedMode = True Then
            SetLockedState(True)
            btnCancel.Visible = False
            btnOK.Text = "Close"
        End If

        ' Once the entry has a saved document (DocID > 0), its number can no longer be changed
        ' here.
        If DocID > 0 Then
            txtDocNumber.Enabled = False
            chkAutoDocNumber.Enabled = False
        Else
            ' When AutoDocEnabled returns True for the department, no mask is used, and auto
            ' numbering starts checked only if no number has been stored yet.
            If AutoDocEnabled(DeptID) Then
                txtDocNumber.Mask = ""
                If ChargeType = "Document" Then
                    chkAutoDocNumber.Checked = (DocNumber = "")
                    chkAutoDocNumber.Enabled = True
                Else
                    chkAutoDocNumber.Checked = False
                    chkAutoDocNumber.Enabled = False
                End If
            Else
                ' Without auto numbering, the department mask applies only to Document charges,
                ' and the cursor goes to the number box or to the input grid.
                txtDocNumber.Mask = If(ChargeType = "Document", sDocNumMask, "")
                chkAutoDocNumber.Checked = False
                chkAutoDocNumber.Enabled = False

                If ChargeType = "Document" Then
                    txtDocNumber.Select()
                Else
                    ugInputs.Select()
                End If
            End If
        End If

        ' Shows the total of the rows just loaded, because no calculation has run yet.
        UpdateFormTotal()
    End Sub

    ''' <summary>
    ''' Reads the document number mask of DeptID into sDocNumMask.
    ''' </summary>
    Public Sub LoadDocNumberMask()
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        Dim sSQL As String
        Dim sMask As String

        cn.ConnectionString = DBConStr
        cn.Open()
        cmd.Connection = cn

        sSQL = "SELECT DocNumberMask FROM Departments WHERE DeptID = " & DeptID
        cmd.CommandText = sSQL
        ' ExecuteScalar gives Nothing when no department row matches; appending "" makes that an
        ' empty mask.
        sMask = cmd.ExecuteScalar & ""
        cmd.Dispose()
        cn.Close()
        cn.Dispose()

        sDocNumMask = sMask

    End Sub

    ''' <summary>
    ''' Replaces each input code in each fee formula with the input's numeric value, evaluates the
    ''' resulting text, and stores the rounded result in Total. It does nothing while charges are
    ''' overridden or waived.
    ''' </summary>
    Public Sub DoCalculate()
        Dim dValue As Decimal
        Dim drInputs As DataRow
        Dim drFees As DataRow
        Dim sFormula As String
        Dim sCode As String
        Dim dResult As Decimal
        Dim oCalc As New ExpEval.mcCalc

        If chkOverrideCharges.Checked Or chkNoCharge.Checked = True Then
            '/// Do nothing
        Else

            For Each drFees In dtFees.Rows
                sFormula = drFees.Item("Formula") & ""

                ' Sorted by code length, longest first, so that code QTY2 is substituted before
                ' QTY and is not split by it.
                For Each drInputs In dtInputs.Rows.Cast(Of DataRow)().OrderByDescending(Function(r) (r.Item("Code") & "").Length)
                    sCode = drInputs.Item("Code") & ""

                    ' A DataRow cell holds DBNull rather than Nothing, and DBNull's text is "", so
                    ' a blank value becomes 0 in the branch below.
                    If drInputs.Item("Value") Is Nothing = False Then
                        ' Checkbox inputs store True or False, which count as 1 and 0 in formulas.
                        If drInputs.Item("Value").ToString = "True" Then

                            dValue = 1
                        ElseIf drInputs.Item("Value").ToString = "False" Then
                            dValue = 0
                        ElseIf Not drInputs.Item("Value").ToString = "" Then
                            ' Text that is not a number, such as "abc", counts as 0.
                            If Decimal.TryParse(drInputs.Item("Value") & "", dValue) = False Then
                                dValue = 0
                            End If
                        Else
                            dValue = 0
                        End If
                    End If

                    ' Codes are replaced as plain text, one input row at a time, longest code
                    ' first, so a shorter code does not rewrite part of a longer one. Example:
                    ' with QTY = 4, the formula "QTY*2.5" becomes "4*2.5" before it is evaluated.
                    sFormula = sFormula.Replace(sCode, dValue)

                Next

                ' Decimal.Round rounds to even at the midpoint, so 2.345 becomes 2.34 and 2.355
                ' becomes 2.36.
                dResult = oCalc.evaluate(sFormula)
                dResult = Decimal.Round(dResult, 2)
                ' Writing Total updates the grid's footer sum through the binding.
                drFees.Item("Total") = dResult
            Next

            UpdateFormTotal()

        End If
    End Sub

    ''' <summary>
    ''' Tidies the typed text by input type once a cell leaves edit mode. Blank cells are left as
    ''' they are, and only the "i" and "n" types recalculate the fees here.
    ''' </summary>
    Private Sub ugInputs_AfterExitEditMode(ByVal sender As Object, ByVal e As System.EventArgs) Handles ugInputs.AfterExitEditMode
        If ugInputs.ActiveCell.Text = "" Then Return

        Dim dTryValue As Decimal
        If ugInputs.ActiveCell.Row.Cells.Item("Type").Text = "tm" Then
            '/// Format time
            ugInputs.ActiveCell.Value = AutoFormatTime(ugInputs.ActiveCell.Text)
        ElseIf ugInputs.ActiveCell.Row.Cells.Item("Type").Text = "d" Then
            '/// Format the date: mmddyyyy
            ugInputs.ActiveCell.Value = AutoFormatDate(ugInputs.ActiveCell.Text)
        ElseIf ugInputs.ActiveCell.Row.Cells.Item("Type").Text = "i" Then
            ' dTryValue is a Decimal passed to an Integer parameter, so VB converts it on the way
            ' in and on the way out. Text such as "12.7" fails to parse, and Fix(Val) turns it
            ' into 12.
            If Integer.TryParse(ugInputs.ActiveCell.Text, dTryValue) = False Then
                dTryValue = Fix(Val(ugInputs.ActiveCell.Text))
            End If
            ugInputs.ActiveCell.Value = dTryValue
            DoCalculate()
        ElseIf ugInputs.ActiveCell.Row.Cells.Item("Type").Text = "n" Then
            ' Any text that does not parse as a number becomes 0 for "n" inputs.
            If Decimal.TryParse(ugInputs.ActiveCell.Text, dTryValue) = False Then
                dTryValue = 0
            End If
            ugInputs.ActiveCell.Value = dTryValue
            DoCalculate()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke: it commits the cell to dtInputs, applies the text length limit, and
    ''' recalculates, so the totals follow the typing.
    ''' </summary>
    Private Sub ugInputs_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles ugInputs.CellChange
        ugInputs.UpdateData()
        '/// Check for max length
        Dim iMaxLength As Integer
        Dim iPos As Integer

        If ugInputs.ActiveCell.Row.Cells.Item("Type").Text = "t" Then
            ' A blank MaxLength gives 0, which means no limit.
            iMaxLength = Val(ugInputs.ActiveCell.Row.Cells.Item("MaxLength").Text & "")

            If iMaxLength > 0 Then
                If e.Cell.Value.ToString.Length > iMaxLength Then
                    ' Remembers the caret position so that cutting the text, for example "abcdef"
                    ' to "abcde" with a limit of 5, does not move the caret.
                    iPos = e.Cell.SelStart
                    e.Cell.Value = e.Cell.Value.ToString.Substring(0, iMaxLength)
                    e.Cell.SelStart = iPos
                    Beep()
                End If
            End If

        End If
        DoCalculate()
    End Sub

    ''' <summary>
    ''' Opens the active cell for editing as soon as the grid gets focus, so the user can type at
    ''' once.
    ''' </summary>
    Private Sub ugInputs_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ugInputs.GotFocus
        ugInputs.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        btnOK.Focus()
        Dim dTotal As Double
        Dim drF As DataRow

        If Not LockedMode Then
            '/// Validate inputs
            If chkAutoDocNumber.Checked = False And txtDocNumber.Text = "" Then
                MessageBox.Show("Please enter a document number.", _
                    "Enter Document Number", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtDocNumber.Select()
                Me.DialogResult = Windows.Forms.DialogResult.None
                Return
            End If

            If chkAutoDocNumber.Checked = False And txtDocNumber.MaskCompleted = False Then
                MessageBox.Show("Please enter a valid document number.", _
                    "Enter Document Number", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtDocNumber.Select()
                Me.DialogResult = Windows.Forms.DialogResult.None
                Return
            End If

            For Each drF In dtFees.Rows
                ' Val reads "-5" as -5, so any fee Total below zero blocks the save.
                If Val(drF.Item("Total") & "") < 0 Then
                    MessageBox.Show("Cannot have negative values for fees.", _
                        "Invalid Fee Value", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ugInputs.Select()
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    Return
                End If
            Next

            ' The sum is made as a Double and converted to Decimal for TotalFees.
            For Each drF In dtFees.Rows
                dTotal = dTotal + Val(drF.Item("Total") & "")
            Next
            TotalFees = CDec(dTotal)

            ' SaveCharge runs last because it uses TotalFees and asks the owner to re-sort its
            ' entries.
            SaveInputs()
            SaveFees()
            SaveCharge()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the owner's input rows that carry this EntryID into dtInputs; a blank EntryID reads
    ''' as 0 through Val.
    ''' </summary>
    Public Sub LoadInputs()
        Dim frmRec As frmReceipt = DirectCast(Me.Owner, frmReceipt)
        Dim drInputs As DataRow

        For Each drInputs In frmRec.dtInputs.Rows '/// From the form, not the custom receipt
            If Val(drInputs.Item("EntryID") & "") = EntryID Then
                dtInputs.ImportRow(drInputs)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Deletes the owner's input rows for this EntryID, then imports the rows from this form with
    ''' EntryID set.
    ''' </summary>
    Public Sub SaveInputs()
        Dim frmRec As frmReceipt = DirectCast(Me.Owner, frmReceipt)
        Dim i As Integer
        Dim drInputs As DataRow

        If frmRec.dtInputs.Rows.Count > 0 Then
            ' Walks backward, because deleting a newly added row removes it from the collection
            ' and shifts the later indexes.
            For i = frmRec.dtInputs.Rows.Count To 1 Step -1
                If Val(frmRec.dtInputs.Rows(i - 1).Item("EntryID")) = EntryID Then
                    frmRec.dtInputs.Rows(i - 1).Delete()
                End If
            Next
        End If
        For Each drInputs In dtInputs.Rows
            ' Sets EntryID on each row so that a later LoadInputs finds these rows again.
            drInputs.Item("EntryID") = EntryID
            frmRec.dtInputs.ImportRow(drInputs)
        Next

        frmRec = Nothing
    End Sub

    ''' <summary>
    ''' Copies the owner's fee rows that carry this EntryID into dtFees.
    ''' </summary>
    Public Sub LoadFees()
        Dim frmRec As frmReceipt = DirectCast(Me.Owner, frmReceipt)
        Dim drFees As DataRow

        For Each drFees In frmRec.dtFees.Rows '/// From the form, not the custom receipt
            If Val(drFees.Item("EntryID") & "") = EntryID Then
                dtFees.ImportRow(drFees)
            End If
        Next
    End Sub

    Public Sub SaveFees()
        Dim frmRec As frmReceipt = DirectCast(Me.Owner, frmReceipt)
        Dim i As Integer
        Dim drFees As DataRow

        If frmRec.dtFees.Rows.Count > 0 Then
            For i = frmRec.dtFees.Rows.Count To 1 Step -1
                If Val(frmRec.dtFees.Rows(i - 1).Item("EntryID")) = EntryID Then
                    frmRec.dtFees.Rows(i - 1).Delete()
                End If
            Next
        End If

        For Each drFees In dtFees.Rows
            drFees.Item("EntryID") = EntryID
            ' Stores Total in number form, so "12.50" becomes 12.5 and a blank becomes 0.
            drFees.Item("Total") = Val(drFees.Item("Total") & "")
            frmRec.dtFees.ImportRow(drFees)
        Next

        frmRec = Nothing
    End Sub

    ''' <summary>
    ''' Replaces the owner's charge row for this EntryID with one built from the form's fields and
    ''' TotalFees, then calls the owner's SortEntries.
    ''' </summary>
    Public Sub SaveCharge()
        Dim frmRec As frmReceipt = DirectCast(Me.Owner, frmReceipt)
        Dim drCharge As DataRow
        Dim i As Integer
        Dim drCharges As DataRow

        '/// Remove any old entries that have our EntryID
        For i = frmRec.dtCharges.Rows.Count To 1 Step -1
            drCharges = frmRec.dtCharges.Rows(i - 1)
            If drCharges.Item("EntryID") = EntryID Then
                drCharges.Delete()
            End If
        Next

        '/// Add the new entry
        drCharge = frmRec.dtCharges.NewRow
        drCharge.Item("DocID") = DocID
        drCharge.Item("EntryID") = EntryID
        ' ReceiptItemID is given the same value as EntryID.
        drCharge.Item("ReceiptItemID") = EntryID
        drCharge.Item("EntryType") = ChargeType
        drCharge.Item("Description") = ChargeDesc
        ' Total is stored as a currency string formatted for the current culture.
        drCharge.Item("Total") = Format(TotalFees, "Currency")

        drCharge.Item("Sort") = SortOrder
        drCharge.Item("InstrumentID") = InstrumentID

        ' An empty DocNumber is stored while auto numbering is checked, and for any charge that is
        ' not a Document.
        If chkAutoDocNumber.Checked Then
            drCharge.Item("DocNumber") = ""
        Else
            If ChargeType = "Document" Then
                drCharge.Item("DocNumber") = txtDocNumber.Text
            Else
                drCharge.Item("DocNumber") = ""
            End If
        End If


        frmRec.dtCharges.Rows.Add(drCharge)
        frmRec.SortEntries()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    '/// This one handles the un-checking of the checkbox on the UltraGrid ///////////////
    Public Sub SetEditControls()
        ' Sets blank checkbox values ("b") to False, so the box shows unchecked and DoCalculate
        ' reads it as 0.
        Dim r As DataRow
        For Each r In dtInputs.Rows
            If r.Item("Type") = "b" And r.Item("Value") & "" = "" Then
                r.Item("Value") = False
            End If
        Next r

        Dim labelrows As Long
        ' The checkbox style is set on single cells, because only the rows of type "b" are
        ' checkboxes.
        For labelrows = 0 To ugInputs.Rows.Count - 1
            If ugInputs.Rows(CInt(labelrows)).Cells.Item("Type").Text = "b" Then
                ugInputs.Rows(CInt(labelrows)).Cells.Item("Value").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.CheckBox
            End If
        Next
    End Sub

    ''' <summary>
    ''' Turning auto numbering off brings back the department mask and the stored DocNumber for
    ''' Document charges. Turning it on clears the mask and shows a placeholder.
    ''' </summary>
    Private Sub chkAutoDocNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoDocNumber.CheckedChanged
        If Not chkAutoDocNumber.Checked Then
            '/// Disable the auto-number option
            If ChargeType = "Document" Then
                txtDocNumber.Mask = sDocNumMask
                txtDocNumber.Enabled = True
                txtDocNumber.Text = DocNumber
                txtDocNumber.Select()
            Else
                txtDocNumber.Mask = ""
                ugInputs.Select()
            End If
        Else
            '/// Enable the auto-number option
            txtDocNumber.Mask = ""
            txtDocNumber.Enabled = False
            If ChargeType = "Document" Then
                txtDocNumber.Text = "<- auto ->"
            Else
                txtDocNumber.Text = "n/a"
            End If
        End If
    End Sub

    ''' <summary>
    ''' While override is on, Total cells can be edited and No Charge is disabled, so only one of
    ''' the two options can be on. Turning override off recalculates from the formulas, which
    ''' replaces any typed totals.
    ''' </summary>
    Private Sub chkOverrideCharges_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverrideCharges.CheckedChanged
        If chkOverrideCharges.Checked = True Then
            '/// Turn on override
            chkNoCharge.Enabled = False

            ugFees.DisplayLayout.Bands(0).Columns.Item("Total").CellActivation = Activation.AllowEdit
        Else
            '/// No override
            chkNoCharge.Enabled = True
            ugFees.DisplayLayout.Bands(0).Columns.Item("Total").CellActivation = Activation.NoEdit
            DoCalculate()
        End If
    End Sub

    ''' <summary>
    ''' Waiving charges sets every Total to 0 and disables override; unchecking it recalculates from
    ''' the formulas.
    ''' </summary>
    Private Sub chkNoCharge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoCharge.CheckedChanged
        Dim drFees As DataRow
        If chkNoCharge.Checked = True Then
            chkOverrideCharges.Enabled = False
            For Each drFees In dtFees.Rows
                drFees.Item("Total") = 0
            Next
            UpdateFormTotal()
        Else
            chkOverrideCharges.Enabled = True
            DoCalculate()
        End If
    End Sub

    ''' <summary>
    ''' Turns on or off the same set of controls in both cases; the Load event uses it only to lock
    ''' them.
    ''' </summary>
    Public Sub SetLockedState(ByVal bLocked As Boolean)
        Select Case bLocked
            Case True
                txtItemType.Enabled = False
                txtDocNumber.Enabled = False
                ugInputs.Enabled = False
                ugFees.Enabled = False
                chkAutoDocNumber.Enabled = False
                chkNoCharge.Enabled = False
                chkOverrideCharges.Enabled = False
            Case False
                txtItemType.Enabled = True
                txtDocNumber.Enabled = True
                ugInputs.Enabled = True
                ugFees.Enabled = True
                chkAutoDocNumber.Enabled = True
                chkNoCharge.Enabled = True
                chkOverrideCharges.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the total label in step when a Total cell is typed over during override.
    ''' </summary>
    Private Sub ugFees_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles ugFees.AfterCellUpdate
        UpdateFormTotal()
    End Sub

    ''' <summary>
    ''' Adds up each Total through Val, so "12.50" counts as 12.5 and a blank as 0. It shows the
    ''' result as currency, or a ShowToast message if adding fails.
    ''' </summary>
    Public Sub UpdateFormTotal()
        Dim drF As DataRow
        Dim dTotal As Decimal
        Try
            For Each drF In dtFees.Rows
                dTotal += Val(drF.Item("Total") & "")
            Next
            lblTotal.Text = Format(dTotal, "Currency")
        Catch ex As Exception
            ShowToast("Unable to calculate total.  Please check your fees.", 4000)
        End Try
    End Sub

    Private Sub ugInputs_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ugInputs.LocationChanged

    End Sub

    Private Sub ugInputs_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles ugInputs.InitializeLayout

    End Sub

    ''' <summary>
    ''' Ctrl+Enter on a grantor or grantee row looks up the typed code with GetPartyFromCode and
    ''' replaces it with the party name, beeping when no name is returned. Every Ctrl+Enter is
    ''' marked handled so the grid does not act on it.
    ''' </summary>
    Private Sub ugInputs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ugInputs.KeyDown
        If e.Control And e.KeyCode = Keys.Enter Then
            '/// Get party information
            If ugInputs.ActiveCell.Row.Cells.Item("InternalType").Text = "grantor" Or ugInputs.ActiveCell.Row.Cells.Item("InternalType").Text = "grantee" Then
                Dim sParty As String
                Dim pdDetails As PartyDetails

                sParty = ugInputs.ActiveCell.Value & ""
                If Not sParty = "" Then
                    pdDetails = GetPartyFromCode(sParty)
                    If pdDetails.PartyName <> "" Then
                        ugInputs.ActiveCell.Value = pdDetails.PartyName
                        ugInputs.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                    Else
                        Beep()
                    End If

                End If
            End If
            e.Handled = True
        End If
    End Sub
End Class
End Namespace
