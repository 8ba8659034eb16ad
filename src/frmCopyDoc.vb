' Copies chosen fields into the owning document form, from either the previous document or a
' document looked up by number within a chosen department. Load registers the option controls with
' a ControlStateSerialization object, fills the department list for the current user, then
' restores the per-user "doc_copy_state" option. Clicking Copy saves that state back before
' running DoCopy, which resolves a document ID and makes one CopyFromPrev call on the owner for
' each checked field. The Update methods enable the number box and the party options only when
' they apply.
Namespace BrateNo
Public Class frmCopyDoc
    Public sDocNumber As String
    ''' <summary>
    ''' Tracks the controls registered in Load, so the dialog reopens with the user's last choices.
    ''' </summary>
    Dim css As New ControlStateSerialization

    Private Sub frmCopyDoc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Puts the cursor in the number box when a specific document is wanted but no number has
        ' been typed yet.
        If rbCopySpecified.Checked And txtDocNumber.Text = "" Then txtDocNumber.Focus()
    End Sub

    Private Sub frmCopyDoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sAssessorLbl As String
        ' An empty option leaves the checkbox's own caption in place.
        sAssessorLbl = GetOption("assessor_tab_label")
        If sAssessorLbl <> "" Then
            chkAssessors.Text = sAssessorLbl
        End If
        css.AddControl(rbCopyPrev)
        css.AddControl(rbCopySpecified)
        css.AddControl(chkGrantors)
        css.AddControl(chkGrantees)
        css.AddControl(chkSwapParties)
        css.AddControl(chkPartyAddresses)
        css.AddControl(chkConsideration)
        css.AddControl(chkUCCDesc)
        css.AddControl(chkNotes)
        css.AddControl(chkReceivedFrom)
        css.AddControl(chkReturnTo)
        css.AddControl(chkLegals)
        css.AddControl(chkRelating)
        css.AddControl(chkAssessors)
        css.AddControl(chkCollateral)
        css.AddControl(cboDepartments)
        ' These set the enabled states from the initial control values. If a later SetState
        ' changes a Checked value, the CheckedChanged handlers run them again.
        UpdateDocNumberStatus()
        UpdateSwapStatus()

        LoadDepartments()

        cboDepartments.Enabled = rbCopySpecified.Checked
        lblDept.Enabled = rbCopySpecified.Checked

        Dim sState As String = GetOptionByUser("doc_copy_state", CurrentUser.UserID)
        ' An empty value means nothing has been saved yet, so the current control values stay.
        If sState <> "" Then css.SetState(sState)
    End Sub
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' The state is saved before the copy, so the choices are remembered even when the lookup
        ' fails and the dialog stays open.
        SetOptionByUser("doc_copy_state", CurrentUser.UserID, css.GetState)
        If DoCopy() Then Me.Close()
    End Sub
    Public Function DoCopy() As Boolean
        ' The dialog must be shown with a frmDocument as its owner, because every copy goes
        ' through it.
        Dim frmDoc As frmDocument = Me.Owner
        Dim DocID As Integer
        Dim nvp As NameValuePair = cboDepartments.SelectedItem
        Dim DeptID As Integer
        ' With no department selected, DeptID stays 0 and is passed to the lookup as is.
        If nvp IsNot Nothing Then DeptID = nvp.Value
        If rbCopyPrev.Checked Then
            DocID = 0 'code for the previous document
            'If grantors were copied and the person wants to swap grantors to grantees, then copy the grantors to the grantees
        Else
            DocID = GetDocIDFromDocNumber(txtDocNumber.Text, DeptID)
            ' A failed lookup also gives 0, the code for the previous document. Returning here
            ' stops an unknown number from silently copying the previous document.
            If DocID = 0 Then
                ShowToast("Document " + txtDocNumber.Text + " could not be found.", 4000)
                Return False
            End If
        End If
        ' With swap on, the source's grantors become this document's grantees. If both party boxes
        ' are checked, both directions run. Only the party copies pass the addresses flag; the
        ' other fields pass True.
        If chkGrantors.Checked Then
            If chkSwapParties.Checked Then
                frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.GranteesFromGrantors, DocID, chkPartyAddresses.Checked)
            Else
                frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.Grantors, DocID, chkPartyAddresses.Checked)
            End If
        End If
        If chkGrantees.Checked Then
            If chkSwapParties.Checked Then
                frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.GrantorsFromGrantees, DocID, chkPartyAddresses.Checked)
            Else
                frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.Grantees, DocID, chkPartyAddresses.Checked)
            End If
        End If
        ' Each remaining field is copied on its own, in this fixed order.
        If chkConsideration.Checked Then frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.Consideration, DocID, True)
        If chkUCCDesc.Checked Then frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.UCCDescription, DocID, True)
        If chkNotes.Checked Then frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.Notes, DocID, True)
        If chkReceivedFrom.Checked Then frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.ReceivedFrom, DocID, True)
        If chkReturnTo.Checked Then frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.ReturnTo, DocID, True)
        If chkLegals.Checked Then frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.Legals, DocID, True)
        If chkAssessors.Checked Then frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.Assessors, DocID, True)
        If chkCollateral.Checked Then frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.Collateral, DocID, True)
        If chkRelating.Checked Then frmDoc.CopyFromPrev(DocCopyUtil.DocFieldEnum.Related, DocID, True)
        ' Returns True even when no field box is checked, so the dialog still closes.
        Return True
    End Function
    Private Sub chkGrantors_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGrantors.CheckedChanged
        UpdateSwapStatus()
    End Sub
    Private Sub chkGrantees_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkGrantees.CheckedChanged
        UpdateSwapStatus()
    End Sub
    Public Sub UpdateSwapStatus()
        ' When both party boxes are clear, the swap and address options are also unchecked, so
        ' they cannot carry hidden values into DoCopy or the saved state.
        If chkGrantors.Checked Or chkGrantees.Checked Then
            chkSwapParties.Enabled = True
            chkPartyAddresses.Enabled = True
        Else
            chkSwapParties.Enabled = False
            chkSwapParties.Checked = False
            chkPartyAddresses.Enabled = False
            chkPartyAddresses.Checked = False
        End If
    End Sub

    Private Sub rbCopyPrev_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCopyPrev.CheckedChanged
        UpdateDocNumberStatus()
    End Sub
    Private Sub rbCopySpecified_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCopySpecified.CheckedChanged
        UpdateDocNumberStatus()
        cboDepartments.Enabled = rbCopySpecified.Checked
        lblDept.Enabled = rbCopySpecified.Checked
    End Sub
    Public Sub UpdateDocNumberStatus()
        ' Clearing the number keeps a stale value out of the lookup and lets Activated's empty
        ' check work when the user switches back.
        If rbCopyPrev.Checked Then
            txtDocNumber.Enabled = False
            txtDocNumber.Text = ""
        Else
            txtDocNumber.Enabled = True
        End If
    End Sub

    Private Sub linkCheckAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCheckAll.LinkClicked
        SetAllFields(True)
    End Sub
    ''' <summary>
    ''' Grantors are set before the swap box. When checking, UpdateSwapStatus enables the swap box
    ''' first, so Check All also turns swapping on.
    ''' </summary>
    Public Sub SetAllFields(ByVal Checked As Boolean)
        chkGrantors.Checked = Checked
        chkGrantees.Checked = Checked
        chkSwapParties.Checked = Checked
        chkPartyAddresses.Checked = Checked
        chkConsideration.Checked = Checked
        chkUCCDesc.Checked = Checked
        chkNotes.Checked = Checked
        chkReceivedFrom.Checked = Checked
        chkReturnTo.Checked = Checked
        chkLegals.Checked = Checked
        chkAssessors.Checked = Checked
        chkCollateral.Checked = Checked
        chkRelating.Checked = Checked
    End Sub
    Private Sub linkUncheckAll_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkUncheckAll.LinkClicked
        SetAllFields(False)
    End Sub
    Public Sub LoadDepartments()
        Dim cn As New OleDb.OleDbConnection
        Dim cmd As New OleDb.OleDbCommand
        cn.ConnectionString = DBConStr
        cn.Open()
        cmd.Connection = cn
        ' Lists only the departments linked to the current user in UserDept, sorted by name. OleDb
        ' binds the "?" placeholder by position.
        cmd.CommandText = "SELECT Departments.* FROM Departments INNER JOIN UserDept ON Departments.DeptID = UserDept.DeptID WHERE UserDept.UserID = ? ORDER BY DeptName"
        cmd.Parameters.AddWithValue("?", CurrentUser.UserID)
        Dim rdr As OleDb.OleDbDataReader
        rdr = cmd.ExecuteReader
        While rdr.Read
            ' Appending "" turns a null column into an empty string.
            cboDepartments.Items.Add(New NameValuePair(rdr("DeptName") & "", rdr("DeptID") & ""))
        End While
        rdr.Close()
        cboDepartments.DisplayMember = "Name"
        cboDepartments.ValueMember = "Value"
        rdr.Close()

        ' Picks the entry whose display name matches the user's current department.
        cboDepartments.Text = modMain.CurrentUser.CurrentDept
        cn.Close()
        cn.Dispose()
    End Sub
End Class
End Namespace
