Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopyDoc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rbCopyPrev = New System.Windows.Forms.RadioButton
        Me.rbCopySpecified = New System.Windows.Forms.RadioButton
        Me.txtDocNumber = New System.Windows.Forms.TextBox
        Me.chkGrantors = New System.Windows.Forms.CheckBox
        Me.chkGrantees = New System.Windows.Forms.CheckBox
        Me.chkSwapParties = New System.Windows.Forms.CheckBox
        Me.chkConsideration = New System.Windows.Forms.CheckBox
        Me.chkUCCDesc = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkRelating = New System.Windows.Forms.CheckBox
        Me.chkPartyAddresses = New System.Windows.Forms.CheckBox
        Me.chkCollateral = New System.Windows.Forms.CheckBox
        Me.chkAssessors = New System.Windows.Forms.CheckBox
        Me.linkUncheckAll = New System.Windows.Forms.LinkLabel
        Me.linkCheckAll = New System.Windows.Forms.LinkLabel
        Me.chkLegals = New System.Windows.Forms.CheckBox
        Me.chkReturnTo = New System.Windows.Forms.CheckBox
        Me.chkReceivedFrom = New System.Windows.Forms.CheckBox
        Me.chkNotes = New System.Windows.Forms.CheckBox
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblDept = New System.Windows.Forms.Label
        Me.cboDepartments = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbCopyPrev
        '
        Me.rbCopyPrev.AutoSize = True
        Me.rbCopyPrev.Checked = True
        Me.rbCopyPrev.Location = New System.Drawing.Point(20, 29)
        Me.rbCopyPrev.Name = "rbCopyPrev"
        Me.rbCopyPrev.Size = New System.Drawing.Size(165, 17)
        Me.rbCopyPrev.TabIndex = 0
        Me.rbCopyPrev.TabStop = True
        Me.rbCopyPrev.Text = "Copy from previous document"
        Me.rbCopyPrev.UseVisualStyleBackColor = True
        '
        'rbCopySpecified
        '
        Me.rbCopySpecified.AutoSize = True
        Me.rbCopySpecified.Location = New System.Drawing.Point(20, 52)
        Me.rbCopySpecified.Name = "rbCopySpecified"
        Me.rbCopySpecified.Size = New System.Drawing.Size(170, 17)
        Me.rbCopySpecified.TabIndex = 1
        Me.rbCopySpecified.Text = "Copy from specified document:"
        Me.rbCopySpecified.UseVisualStyleBackColor = True
        '
        'txtDocNumber
        '
        Me.txtDocNumber.Location = New System.Drawing.Point(196, 51)
        Me.txtDocNumber.Name = "txtDocNumber"
        Me.txtDocNumber.Size = New System.Drawing.Size(105, 20)
        Me.txtDocNumber.TabIndex = 2
        '
        'chkGrantors
        '
        Me.chkGrantors.AutoSize = True
        Me.chkGrantors.Location = New System.Drawing.Point(20, 29)
        Me.chkGrantors.Name = "chkGrantors"
        Me.chkGrantors.Size = New System.Drawing.Size(66, 17)
        Me.chkGrantors.TabIndex = 0
        Me.chkGrantors.Text = "Grantors"
        Me.chkGrantors.UseVisualStyleBackColor = True
        '
        'chkGrantees
        '
        Me.chkGrantees.AutoSize = True
        Me.chkGrantees.Location = New System.Drawing.Point(20, 52)
        Me.chkGrantees.Name = "chkGrantees"
        Me.chkGrantees.Size = New System.Drawing.Size(69, 17)
        Me.chkGrantees.TabIndex = 1
        Me.chkGrantees.Text = "Grantees"
        Me.chkGrantees.UseVisualStyleBackColor = True
        '
        'chkSwapParties
        '
        Me.chkSwapParties.AutoSize = True
        Me.chkSwapParties.Location = New System.Drawing.Point(40, 75)
        Me.chkSwapParties.Name = "chkSwapParties"
        Me.chkSwapParties.Size = New System.Drawing.Size(88, 17)
        Me.chkSwapParties.TabIndex = 2
        Me.chkSwapParties.Text = "Swap Parties"
        Me.chkSwapParties.UseVisualStyleBackColor = True
        '
        'chkConsideration
        '
        Me.chkConsideration.AutoSize = True
        Me.chkConsideration.Location = New System.Drawing.Point(20, 121)
        Me.chkConsideration.Name = "chkConsideration"
        Me.chkConsideration.Size = New System.Drawing.Size(90, 17)
        Me.chkConsideration.TabIndex = 4
        Me.chkConsideration.Text = "Consideration"
        Me.chkConsideration.UseVisualStyleBackColor = True
        '
        'chkUCCDesc
        '
        Me.chkUCCDesc.AutoSize = True
        Me.chkUCCDesc.Location = New System.Drawing.Point(20, 144)
        Me.chkUCCDesc.Name = "chkUCCDesc"
        Me.chkUCCDesc.Size = New System.Drawing.Size(79, 17)
        Me.chkUCCDesc.TabIndex = 5
        Me.chkUCCDesc.Text = "Description"
        Me.chkUCCDesc.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkRelating)
        Me.GroupBox1.Controls.Add(Me.chkPartyAddresses)
        Me.GroupBox1.Controls.Add(Me.chkCollateral)
        Me.GroupBox1.Controls.Add(Me.chkAssessors)
        Me.GroupBox1.Controls.Add(Me.linkUncheckAll)
        Me.GroupBox1.Controls.Add(Me.linkCheckAll)
        Me.GroupBox1.Controls.Add(Me.chkSwapParties)
        Me.GroupBox1.Controls.Add(Me.chkLegals)
        Me.GroupBox1.Controls.Add(Me.chkGrantors)
        Me.GroupBox1.Controls.Add(Me.chkConsideration)
        Me.GroupBox1.Controls.Add(Me.chkReturnTo)
        Me.GroupBox1.Controls.Add(Me.chkGrantees)
        Me.GroupBox1.Controls.Add(Me.chkUCCDesc)
        Me.GroupBox1.Controls.Add(Me.chkReceivedFrom)
        Me.GroupBox1.Controls.Add(Me.chkNotes)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 143)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(321, 242)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fields"
        '
        'chkRelating
        '
        Me.chkRelating.AutoSize = True
        Me.chkRelating.Location = New System.Drawing.Point(167, 98)
        Me.chkRelating.Name = "chkRelating"
        Me.chkRelating.Size = New System.Drawing.Size(65, 17)
        Me.chkRelating.TabIndex = 10
        Me.chkRelating.Text = "Relating"
        Me.chkRelating.UseVisualStyleBackColor = True
        '
        'chkPartyAddresses
        '
        Me.chkPartyAddresses.AutoSize = True
        Me.chkPartyAddresses.Location = New System.Drawing.Point(40, 98)
        Me.chkPartyAddresses.Name = "chkPartyAddresses"
        Me.chkPartyAddresses.Size = New System.Drawing.Size(113, 17)
        Me.chkPartyAddresses.TabIndex = 3
        Me.chkPartyAddresses.Text = "Include Addresses"
        Me.chkPartyAddresses.UseVisualStyleBackColor = True
        '
        'chkCollateral
        '
        Me.chkCollateral.AutoSize = True
        Me.chkCollateral.Location = New System.Drawing.Point(167, 144)
        Me.chkCollateral.Name = "chkCollateral"
        Me.chkCollateral.Size = New System.Drawing.Size(69, 17)
        Me.chkCollateral.TabIndex = 12
        Me.chkCollateral.Text = "Collateral"
        Me.chkCollateral.UseVisualStyleBackColor = True
        '
        'chkAssessors
        '
        Me.chkAssessors.AutoSize = True
        Me.chkAssessors.Location = New System.Drawing.Point(167, 121)
        Me.chkAssessors.Name = "chkAssessors"
        Me.chkAssessors.Size = New System.Drawing.Size(113, 17)
        Me.chkAssessors.TabIndex = 11
        Me.chkAssessors.Text = "Assessor Numbers"
        Me.chkAssessors.UseVisualStyleBackColor = True
        '
        'linkUncheckAll
        '
        Me.linkUncheckAll.AutoSize = True
        Me.linkUncheckAll.Location = New System.Drawing.Point(75, 208)
        Me.linkUncheckAll.Name = "linkUncheckAll"
        Me.linkUncheckAll.Size = New System.Drawing.Size(31, 13)
        Me.linkUncheckAll.TabIndex = 14
        Me.linkUncheckAll.TabStop = True
        Me.linkUncheckAll.Text = "Clear"
        '
        'linkCheckAll
        '
        Me.linkCheckAll.AutoSize = True
        Me.linkCheckAll.Location = New System.Drawing.Point(17, 208)
        Me.linkCheckAll.Name = "linkCheckAll"
        Me.linkCheckAll.Size = New System.Drawing.Size(50, 13)
        Me.linkCheckAll.TabIndex = 13
        Me.linkCheckAll.TabStop = True
        Me.linkCheckAll.Text = "Select all"
        '
        'chkLegals
        '
        Me.chkLegals.AutoSize = True
        Me.chkLegals.Location = New System.Drawing.Point(167, 75)
        Me.chkLegals.Name = "chkLegals"
        Me.chkLegals.Size = New System.Drawing.Size(113, 17)
        Me.chkLegals.TabIndex = 9
        Me.chkLegals.Text = "Legal Descriptions"
        Me.chkLegals.UseVisualStyleBackColor = True
        '
        'chkReturnTo
        '
        Me.chkReturnTo.AutoSize = True
        Me.chkReturnTo.Location = New System.Drawing.Point(167, 52)
        Me.chkReturnTo.Name = "chkReturnTo"
        Me.chkReturnTo.Size = New System.Drawing.Size(74, 17)
        Me.chkReturnTo.TabIndex = 8
        Me.chkReturnTo.Text = "Return To"
        Me.chkReturnTo.UseVisualStyleBackColor = True
        '
        'chkReceivedFrom
        '
        Me.chkReceivedFrom.AutoSize = True
        Me.chkReceivedFrom.Location = New System.Drawing.Point(167, 29)
        Me.chkReceivedFrom.Name = "chkReceivedFrom"
        Me.chkReceivedFrom.Size = New System.Drawing.Size(98, 17)
        Me.chkReceivedFrom.TabIndex = 7
        Me.chkReceivedFrom.Text = "Received From"
        Me.chkReceivedFrom.UseVisualStyleBackColor = True
        '
        'chkNotes
        '
        Me.chkNotes.AutoSize = True
        Me.chkNotes.Location = New System.Drawing.Point(20, 167)
        Me.chkNotes.Name = "chkNotes"
        Me.chkNotes.Size = New System.Drawing.Size(54, 17)
        Me.chkNotes.TabIndex = 6
        Me.chkNotes.Text = "Notes"
        Me.chkNotes.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCopy.Location = New System.Drawing.Point(388, 12)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 23)
        Me.btnCopy.TabIndex = 2
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(388, 41)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblDept)
        Me.GroupBox3.Controls.Add(Me.cboDepartments)
        Me.GroupBox3.Controls.Add(Me.txtDocNumber)
        Me.GroupBox3.Controls.Add(Me.rbCopyPrev)
        Me.GroupBox3.Controls.Add(Me.rbCopySpecified)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(321, 125)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Copy From"
        '
        'lblDept
        '
        Me.lblDept.AutoSize = True
        Me.lblDept.Location = New System.Drawing.Point(64, 87)
        Me.lblDept.Name = "lblDept"
        Me.lblDept.Size = New System.Drawing.Size(65, 13)
        Me.lblDept.TabIndex = 4
        Me.lblDept.Text = "Department:"
        '
        'cboDepartments
        '
        Me.cboDepartments.FormattingEnabled = True
        Me.cboDepartments.Location = New System.Drawing.Point(135, 83)
        Me.cboDepartments.Name = "cboDepartments"
        Me.cboDepartments.Size = New System.Drawing.Size(165, 21)
        Me.cboDepartments.TabIndex = 3
        '
        'frmCopyDoc
        '
        Me.AcceptButton = Me.btnCopy
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(475, 407)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCopyDoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Copy Document Fields"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbCopyPrev As System.Windows.Forms.RadioButton
    Friend WithEvents rbCopySpecified As System.Windows.Forms.RadioButton
    Friend WithEvents txtDocNumber As System.Windows.Forms.TextBox
    Friend WithEvents chkGrantors As System.Windows.Forms.CheckBox
    Friend WithEvents chkGrantees As System.Windows.Forms.CheckBox
    Friend WithEvents chkSwapParties As System.Windows.Forms.CheckBox
    Friend WithEvents chkConsideration As System.Windows.Forms.CheckBox
    Friend WithEvents chkUCCDesc As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkNotes As System.Windows.Forms.CheckBox
    Friend WithEvents chkReceivedFrom As System.Windows.Forms.CheckBox
    Friend WithEvents chkReturnTo As System.Windows.Forms.CheckBox
    Friend WithEvents chkLegals As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents linkCheckAll As System.Windows.Forms.LinkLabel
    Friend WithEvents linkUncheckAll As System.Windows.Forms.LinkLabel
    Friend WithEvents chkCollateral As System.Windows.Forms.CheckBox
    Friend WithEvents chkAssessors As System.Windows.Forms.CheckBox
    Friend WithEvents chkPartyAddresses As System.Windows.Forms.CheckBox
    Friend WithEvents chkRelating As System.Windows.Forms.CheckBox
    Friend WithEvents lblDept As System.Windows.Forms.Label
    Friend WithEvents cboDepartments As System.Windows.Forms.ComboBox
End Class
End Namespace
