Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceiptDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("", -1)
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ugInputs = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.ugFees = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtItemType = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.chkAutoDocNumber = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkNoCharge = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkOverrideCharges = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtDocNumber = New System.Windows.Forms.MaskedTextBox
        Me.lblTotal = New System.Windows.Forms.Label
        CType(Me.ugInputs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugFees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ugInputs
        '
        Me.ugInputs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        UltraGridBand1.ColHeadersVisible = False
        Me.ugInputs.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.ugInputs.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugInputs.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        Me.ugInputs.Location = New System.Drawing.Point(8, 104)
        Me.ugInputs.Name = "ugInputs"
        Me.ugInputs.Size = New System.Drawing.Size(462, 175)
        Me.ugInputs.TabIndex = 6
        '
        'ugFees
        '
        Me.ugFees.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        UltraGridBand2.ColHeadersVisible = False
        Me.ugFees.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.ugFees.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.ugFees.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.ugFees.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        Me.ugFees.Location = New System.Drawing.Point(8, 311)
        Me.ugFees.Name = "ugFees"
        Me.ugFees.Size = New System.Drawing.Size(328, 192)
        Me.ugFees.TabIndex = 8
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance1.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel1.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 287)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(328, 26)
        Me.UltraLabel1.TabIndex = 7
        Me.UltraLabel1.Text = "Fees"
        '
        'UltraLabel2
        '
        Appearance2.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.BorderStyleInner = Infragistics.Win.UIElementBorderStyle.RaisedSoft
        Me.UltraLabel2.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 80)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(462, 26)
        Me.UltraLabel2.TabIndex = 5
        Me.UltraLabel2.Text = "Inputs"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(384, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 24)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(384, 40)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Item Type:"
        '
        'txtItemType
        '
        Me.txtItemType.AutoSize = True
        Me.txtItemType.Enabled = False
        Me.txtItemType.Location = New System.Drawing.Point(112, 11)
        Me.txtItemType.Name = "txtItemType"
        Me.txtItemType.Size = New System.Drawing.Size(224, 21)
        Me.txtItemType.TabIndex = 1
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(8, 48)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(104, 16)
        Me.UltraLabel3.TabIndex = 2
        Me.UltraLabel3.Text = "Document Number:"
        '
        'chkAutoDocNumber
        '
        Me.chkAutoDocNumber.Checked = True
        Me.chkAutoDocNumber.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoDocNumber.Location = New System.Drawing.Point(272, 47)
        Me.chkAutoDocNumber.Name = "chkAutoDocNumber"
        Me.chkAutoDocNumber.Size = New System.Drawing.Size(56, 16)
        Me.chkAutoDocNumber.TabIndex = 4
        Me.chkAutoDocNumber.Text = "Auto"
        '
        'chkNoCharge
        '
        Me.chkNoCharge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkNoCharge.Location = New System.Drawing.Point(352, 311)
        Me.chkNoCharge.Name = "chkNoCharge"
        Me.chkNoCharge.Size = New System.Drawing.Size(80, 24)
        Me.chkNoCharge.TabIndex = 10
        Me.chkNoCharge.Text = "No Charge"
        '
        'chkOverrideCharges
        '
        Me.chkOverrideCharges.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkOverrideCharges.Location = New System.Drawing.Point(352, 287)
        Me.chkOverrideCharges.Name = "chkOverrideCharges"
        Me.chkOverrideCharges.Size = New System.Drawing.Size(112, 20)
        Me.chkOverrideCharges.TabIndex = 9
        Me.chkOverrideCharges.Text = "Override Charges"
        '
        'txtDocNumber
        '
        Me.txtDocNumber.Location = New System.Drawing.Point(112, 44)
        Me.txtDocNumber.Name = "txtDocNumber"
        Me.txtDocNumber.ResetOnSpace = False
        Me.txtDocNumber.Size = New System.Drawing.Size(152, 20)
        Me.txtDocNumber.TabIndex = 13
        Me.txtDocNumber.Text = "<- auto ->"
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(342, 471)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(130, 31)
        Me.lblTotal.TabIndex = 14
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmReceiptDetail
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(482, 511)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.txtDocNumber)
        Me.Controls.Add(Me.chkOverrideCharges)
        Me.Controls.Add(Me.chkNoCharge)
        Me.Controls.Add(Me.chkAutoDocNumber)
        Me.Controls.Add(Me.UltraLabel3)
        Me.Controls.Add(Me.txtItemType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.ugInputs)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.ugFees)
        Me.Controls.Add(Me.UltraLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReceiptDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Receipt Item"
        CType(Me.ugInputs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugFees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ugInputs As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ugFees As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtItemType As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkAutoDocNumber As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOverrideCharges As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkNoCharge As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtDocNumber As System.Windows.Forms.MaskedTextBox
End Class
End Namespace
