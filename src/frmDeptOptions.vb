' Edits one row of the Departments table and the set of instrument types linked to it in
' DeptInstruments, using the shared connection conMain. A caller either calls LoadDept before the
' form loads, which fills the fields and checks the linked instruments, or shows the form without
' it, in which case Load treats the record as new and fills the instrument list itself. Pressing
' OK runs SaveData, which rejects a duplicate name, inserts or updates the row, finds the ID again
' by name and rewrites the instrument links; the owning frmDepartments list is then reloaded. The
' two auto-number check boxes exclude each other and decide which numbering fields can be edited.
Namespace BrateNo
Public Class frmDeptOptions

    ''' <summary>
    ''' Department being edited; zero until LoadDept sets it, and replaced after each save by the ID
    ''' found for the saved name, so later saves and link rewrites target that row.
    ''' </summary>
    Private lDeptID As Long
    ''' <summary>
    ''' True when saving must insert rather than update lDeptID; set in Load from lDeptID, and also
    ''' cleared by LoadDept when the record is found.
    ''' </summary>
    Private bNew As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs after any LoadDept call, so lDeptID &gt; 0 means an existing record whose instrument
    ''' list is already filled; only a new department gets its list filled here, which keeps items
    ''' from being added twice.
    ''' </summary>
    Private Sub frmDeptOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.UpdateEnabledState()
        If lDeptID > 0 Then
            bNew = False
        Else
            bNew = True
            LoadInstrumentTypes()
        End If
        txtDeptName.Select()
        ' Repeats the enabling rule of chkShowValidatedDate_CheckedChanged so the dependent box
        ' matches the starting value, including when it starts unchecked and no change event has
        ' fired.
        If (chkShowValidatedDate.Checked) Then
            chkShowValidatedToday.Enabled = True
        Else
            chkShowValidatedToday.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The format and next-number fields are editable only while either auto-number mode is on, and
    ''' OK is enabled only when the name has non-blank text, e.g. "   " keeps it disabled.
    ''' </summary>
    Sub UpdateEnabledState()
        Me.txtAutoDocFormat.Enabled = chkUseAutoDoc.Checked Or chkUseAutoDocDirectIndex.Checked
        Me.txtNextAvail.Enabled = chkUseAutoDoc.Checked Or chkUseAutoDocDirectIndex.Checked
        Me.btnOK.Enabled = Not (txtDeptName.Text.ToString.Trim = "")
    End Sub

    Private Sub txtDeptName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeptName.TextChanged
        UpdateEnabledState()
    End Sub

    ''' <summary>
    ''' Meant to be called before the form loads so that Load sees lDeptID &gt; 0. lDeptID is set
    ''' even when no row matches, in which case the fields keep their defaults. Appending "" to a
    ''' column turns a database null into an empty string.
    ''' </summary>
    Sub LoadDept(ByVal DeptID As Long)
        Dim adoCommand As New OleDb.OleDbCommand
        Dim drTemp As OleDb.OleDbDataReader
        Dim sSQL As String

        lDeptID = DeptID

        sSQL = "SELECT * FROM Departments WHERE DeptID = " & lDeptID

        adoCommand.Connection = conMain
        adoCommand.CommandText = sSQL

        drTemp = adoCommand.ExecuteReader
        If drTemp.Read Then
            ' Unlike the text fields, these two columns go straight through CBool, so they are
            ' expected to hold a value.
            Me.chkUseAutoDoc.Checked = CBool(drTemp("UseAutoNumber"))
            Me.chkUseAutoDocDirectIndex.Checked = CBool(drTemp("UseAutoNumberDirectIndex"))
            Me.txtDeptName.Text = drTemp("DeptName") & ""
            Me.txtDeptCode.Text = drTemp("DeptCode") & ""

            Me.txtAutoDocFormat.Text = drTemp("DocNumberFormat") & ""
            Me.txtInputMask.Text = drTemp("DocNumberMask") & ""
            Me.txtNextAvail.Text = drTemp("NextAvailNumber") & ""
            Me.txtOfficeName.Text = drTemp("OfficeName") & ""
            ' These three flags are compared as text, so a null, or any value whose string form
            ' isn't exactly "True", leaves the box unchecked.
            Me.chkExportToNDRIN.Checked = (drTemp("ExportToNDRIN") & "" = "True")
            Me.chkShowValidatedDate.Checked = IIf(drTemp("ShowValidatedDate") & "" = "True", True, False)
            Me.chkShowValidatedToday.Checked = IIf(drTemp("ShowValidatedTodayOnSearch") & "" = "True", True, False)

            bNew = False
        End If
        drTemp.Close()
        adoCommand.Dispose()

        'load all insturments
        LoadInstrumentTypes()
        ' Must follow LoadInstrumentTypes because it only checks items already in the list; a link
        ' to an instrument not in the list has no item to check.
        LoadRelatedInstrumentTypes()

        Me.txtMaskPreview.Mask = Me.txtInputMask.Text


    End Sub

    ''' <summary>
    ''' Appends one unchecked item per instrument, sorted by name, keeping InstrumentID in Tag for
    ''' matching and saving. The list isn't cleared first, so a second call would show each
    ''' instrument twice.
    ''' </summary>
    Sub LoadInstrumentTypes()
        Dim adoCommand As New OleDb.OleDbCommand
        Dim drTemp As OleDb.OleDbDataReader
        Dim sSQL As String
        Dim itTemp As ListViewItem

        sSQL = "SELECT * FROM Instruments ORDER BY Name"

        adoCommand.Connection = conMain
        adoCommand.CommandText = sSQL

        drTemp = adoCommand.ExecuteReader
        While drTemp.Read
            itTemp = New ListViewItem
            itTemp.Text = drTemp("Name")
            itTemp.Tag = drTemp("InstrumentID")
            Me.lvwInstTypes.Items.Add(itTemp)
        End While
        drTemp.Close()
        adoCommand.Dispose()
    End Sub

    ''' <summary>
    ''' For each instrument ID linked to lDeptID, scans the list and checks the first item whose Tag
    ''' matches, so the work grows with links times items.
    ''' </summary>
    Sub LoadRelatedInstrumentTypes()
        Dim adoCommand As New OleDb.OleDbCommand
        Dim drTemp As OleDb.OleDbDataReader
        Dim sSQL As String
        Dim itTemp As ListViewItem

        sSQL = "SELECT Instruments.InstrumentID " & _
            "FROM Instruments INNER JOIN DeptInstruments ON DeptInstruments.InstrumentID = Instruments.InstrumentID " & _
            "WHERE DeptInstruments.DeptID = " & lDeptID

        'Load all related instrument types
        adoCommand.Connection = conMain
        adoCommand.CommandText = sSQL

        drTemp = adoCommand.ExecuteReader
        While drTemp.Read
            For Each itTemp In Me.lvwInstTypes.Items
                ' Tag and the reader value are both Object, so = compares their values at run time
                ' rather than their references.
                If itTemp.Tag = drTemp("InstrumentID") Then
                    itTemp.Checked = True
                    Exit For
                End If
            Next
        End While
        drTemp.Close()
        adoCommand.Dispose()
    End Sub

    ''' <summary>
    ''' Returns False without writing anything when another department already has the name;
    ''' otherwise writes the row, refreshes lDeptID, rewrites the instrument links and returns True.
    ''' </summary>
    Function SaveData() As Boolean
        Dim adoCommand As New OleDb.OleDbCommand
        Dim sSQL As String
        Dim sTemp As String
        Dim sNewDeptName As String

        sNewDeptName = SQLSafe(txtDeptName.Text, False)
        sSQL = "SELECT DeptID FROM Departments WHERE DeptName = '" & sNewDeptName & "'"

        adoCommand.Connection = conMain
        adoCommand.CommandText = sSQL

        ' Appending "" turns a Nothing result (no row with that name) into an empty string, so
        ' sTemp is "" when the name is free and the matching ID as text otherwise.
        sTemp = adoCommand.ExecuteScalar & ""

        ' A new department may not reuse any existing name, while an existing one may keep its
        ' own: when editing department 7, a name whose row has ID 7 passes, but one whose row has
        ' ID 9 is rejected.
        If (sTemp <> "") Then
            If bNew = True Then
                MessageBox.Show("Department name already exists.  " & _
                    "Please choose another name.", "Department Name Exists", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            ElseIf bNew = False And sTemp <> lDeptID.ToString Then
                MessageBox.Show("Department name already exists.  " & _
                    "Please choose another name.", "Department Name Exists", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        End If

        ' Active is set true on both paths. NextAvailNumber goes through Val, so the text "12A"
        ' saves 12 and a blank box saves 0.
        If bNew Then
            sSQL = "INSERT INTO Departments (" & _
                "[DeptName], " & _
                "[Active], " & _
                "[DocNumberFormat], " & _
                "[DocNumberMask], " & _
                "[UseAutoNumber], " & _
                "[UseAutoNumberDirectIndex], " & _
                "[NextAvailNumber], " & _
                "[ExportToNDRIN], " & _
                "[OfficeName], " & _
                "[DeptCode], " & _
                "[ShowValidatedDate], " & _
                "[ShowValidatedTodayOnSearch]" & _
                ") VALUES (" & _
                "'" & sNewDeptName & "', " & _
                SQL_TRUE & ", " & _
                "'" & SQLSafe(txtAutoDocFormat.Text, False) & "', " & _
                "'" & SQLSafe(txtInputMask.Text, False) & "', " & _
                IIf(chkUseAutoDoc.Checked, SQL_TRUE, SQL_FALSE) & ", " & _
                IIf(chkUseAutoDocDirectIndex.Checked, SQL_TRUE, SQL_FALSE) & ", " & _
                Val(txtNextAvail.Text) & ", " & _
                IIf(chkExportToNDRIN.Checked, SQL_TRUE, SQL_FALSE) & ", " & _
                "'" & SQLSafe(txtOfficeName.Text, False) & "', " & _
                "'" & SQLSafe(txtDeptCode.Text, False) & "', " & _
                IIf(chkShowValidatedDate.Checked, SQL_TRUE, SQL_FALSE) & ", " & _
                IIf(chkShowValidatedToday.Checked, SQL_TRUE, SQL_FALSE) & _
                ")"
        Else
            sSQL = "UPDATE Departments SET " & _
                "[DeptName] = '" & sNewDeptName & "', " & _
                "[Active] = '" & SQL_TRUE & "', " & _
                "[DocNumberFormat] = '" & SQLSafe(txtAutoDocFormat.Text, False) & "', " & _
                "[DocNumberMask] = '" & SQLSafe(txtInputMask.Text, False) & "', " & _
                "[UseAutoNumber] = " & IIf(chkUseAutoDoc.Checked, SQL_TRUE, SQL_FALSE) & ", " & _
                "[UseAutoNumberDirectIndex] = " & IIf(chkUseAutoDocDirectIndex.Checked, SQL_TRUE, SQL_FALSE) & ", " & _
                "[NextAvailNumber] = '" & Val(txtNextAvail.Text) & "', " & _
                "[ExportToNDRIN] = " & IIf(chkExportToNDRIN.Checked, SQL_TRUE, SQL_FALSE) & ", " & _
                "[OfficeName] = '" & SQLSafe(txtOfficeName.Text, False) & "', " & _
                "[DeptCode] = '" & SQLSafe(txtDeptCode.Text, False) & "', " & _
                "[ShowValidatedDate] = " & IIf(chkShowValidatedDate.Checked, SQL_TRUE, SQL_FALSE) & ", " & _
                "[ShowValidatedTodayOnSearch] = " & IIf(chkShowValidatedToday.Checked, SQL_TRUE, SQL_FALSE) & " " & _
                "WHERE DeptID = " & lDeptID
        End If
        adoCommand.CommandText = sSQL
        adoCommand.ExecuteNonQuery()

        ' The ID is found again by name rather than taken from the insert, which works because the
        ' check above keeps names unique; for an update it returns the same ID as before.
        sSQL = "SELECT DeptID FROM Departments WHERE DeptName = '" & _
            sNewDeptName & "'"
        adoCommand.CommandText = sSQL

        lDeptID = CLng(adoCommand.ExecuteScalar.ToString)
        adoCommand.Dispose()

        ' Runs after lDeptID is refreshed so that a new department's links are stored under its
        ' new ID.
        SaveRelatedInstrumentTypes()

        Return True
    End Function

    ''' <summary>
    ''' Replaces the links as a whole: it deletes every DeptInstruments row for lDeptID, then
    ''' inserts one row per checked item using the InstrumentID kept in its Tag. With nothing
    ''' checked, the department is left with no links.
    ''' </summary>
    Sub SaveRelatedInstrumentTypes()
        Dim adoCommand As New OleDb.OleDbCommand
        Dim sSQL As String
        Dim itTemp As ListViewItem

        adoCommand.Connection = conMain

        'delete all the related instrument types
        sSQL = "DELETE FROM DeptInstruments " & _
            "WHERE DeptID = " & lDeptID
        adoCommand.CommandText = sSQL
        adoCommand.ExecuteNonQuery()

        For Each itTemp In Me.lvwInstTypes.CheckedItems
            sSQL = "INSERT INTO DeptInstruments (" & _
                "DeptID, " & _
                "InstrumentID" & _
                ") VALUES (" & _
                lDeptID & ", " & _
                itTemp.Tag & ")"
            adoCommand.CommandText = sSQL
            adoCommand.ExecuteNonQuery()
        Next

        adoCommand.Dispose()

    End Sub


    ''' <summary>
    ''' The owner is cast to frmDepartments and reloaded, so the form must be shown with such an
    ''' owner. On failure DialogResult is reset to None so the form stays open and the name can be
    ''' changed.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Me.SaveData() = True Then
            Dim frmTemp As frmDepartments = Me.Owner
            frmTemp.LoadDepts()
            Me.Close()
        Else
            Me.DialogResult = Windows.Forms.DialogResult.None
        End If
    End Sub

    ''' <summary>
    ''' Only changes the checks in the list; the links are written on the next save, which inserts
    ''' one per checked item.
    ''' </summary>
    Private Sub linkCheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCheckAll.LinkClicked
        Dim itTemp As ListViewItem

        For Each itTemp In Me.lvwInstTypes.Items
            itTemp.Checked = True
        Next
    End Sub

    Private Sub linkUncheckAll_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUncheckAll.LinkClicked
        Dim itTemp As ListViewItem

        For Each itTemp In Me.lvwInstTypes.Items
            itTemp.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Refreshes the preview on each keystroke so the mask can be tried before it is saved.
    ''' </summary>
    Private Sub txtInputMask_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInputMask.TextChanged
        Me.txtMaskPreview.Mask = Me.txtInputMask.Text
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows a fixed summary of the format tags; nothing here parses or checks txtAutoDocFormat
    ''' against them.
    ''' </summary>
    Private Sub linkFormatHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkFormatHelp.LinkClicked
        Dim sMsg As String

        sMsg = "Document number format tags:" & Environment.NewLine & _
            "" & Environment.NewLine & _
            "[inc] - Incremental number" & Environment.NewLine & _
            "[book] - Current Book Name assigned to the Instrument" & Environment.NewLine & _
            "[page] - Next available page in the current book" & Environment.NewLine & _
            "[year] - 4 digit year" & Environment.NewLine & _
            "[doy] - Day of Year (1-365)" & Environment.NewLine & _
            "[mil] - Military time (ex. 123055)" & Environment.NewLine & _
            "" & Environment.NewLine & _
            "To left-pad a tag with zeros, add :# to the tag (ex. [doy:3])" & Environment.NewLine & _
            "" & Environment.NewLine & _
            "Any character outside of a tag will be treated as a literal."

        MessageBox.Show(sMsg, "Format Help", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Fixed text only; the mask entered is applied to the preview box but not validated here.
    ''' </summary>
    Private Sub linkMaskHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkMaskHelp.LinkClicked
        Dim sMsg As String

        sMsg = "Document number mask help:" & Environment.NewLine & _
            "" & Environment.NewLine & _
            "0 - Digit, required" & Environment.NewLine & _
            "9 - Digit or space, optional" & Environment.NewLine & _
            "L - Letter, required" & Environment.NewLine & _
            "? - Letter, optional" & Environment.NewLine & _
            "A - Alpha, required" & Environment.NewLine & _
            "\ - Escape control character to a literal" & Environment.NewLine & _
            "" & Environment.NewLine & _
            "Most other characters are literals."

        MessageBox.Show(sMsg, "Mask Help", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' Turning plain auto-numbering on forces the direct-index mode off and locks it, so at most
    ''' one mode is on at a time; clearing it unlocks the other box. Setting the other box's Checked
    ''' raises its handler, which, with that box now unchecked, only re-enables this one and updates
    ''' state.
    ''' </summary>
    Private Sub chkUseAutoDoc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseAutoDoc.CheckedChanged
        If Me.chkUseAutoDoc.Checked = True Then
            chkUseAutoDocDirectIndex.Checked = False
            chkUseAutoDocDirectIndex.Enabled = False
        Else
            chkUseAutoDocDirectIndex.Enabled = True
        End If
        UpdateEnabledState()
    End Sub

    ''' <summary>
    ''' Same exclusion from the other side: direct-index numbering clears and locks plain
    ''' auto-numbering.
    ''' </summary>
    Private Sub chkUseAutoDocDirectIndex_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseAutoDocDirectIndex.CheckedChanged
        If Me.chkUseAutoDocDirectIndex.Checked = True Then
            chkUseAutoDoc.Checked = False
            chkUseAutoDoc.Enabled = False
        Else
            chkUseAutoDoc.Enabled = True
        End If
        UpdateEnabledState()
    End Sub

    ''' <summary>
    ''' Unchecking the date option also clears and locks the today option, so
    ''' ShowValidatedTodayOnSearch can only be saved true while ShowValidatedDate is true.
    ''' </summary>
    Private Sub chkShowValidatedDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowValidatedDate.CheckedChanged
        If (chkShowValidatedDate.Checked) Then
            chkShowValidatedToday.Enabled = True
        Else
            chkShowValidatedToday.Enabled = False
            chkShowValidatedToday.Checked = False
        End If
    End Sub
End Class
End Namespace
