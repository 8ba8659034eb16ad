Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchResultsReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbOptions = New System.Windows.Forms.GroupBox
        Me.chkShowExtended = New System.Windows.Forms.CheckBox
        Me.chkCollateral = New System.Windows.Forms.CheckBox
        Me.chkAssessor = New System.Windows.Forms.CheckBox
        Me.chkAddresses = New System.Windows.Forms.CheckBox
        Me.chkNotes = New System.Windows.Forms.CheckBox
        Me.chkRelating = New System.Windows.Forms.CheckBox
        Me.chkParties = New System.Windows.Forms.CheckBox
        Me.chkLegals = New System.Windows.Forms.CheckBox
        Me.radCustom = New System.Windows.Forms.RadioButton
        Me.radDetail = New System.Windows.Forms.RadioButton
        Me.radSummary = New System.Windows.Forms.RadioButton
        Me.gbLayout = New System.Windows.Forms.GroupBox
        Me.radLegal = New System.Windows.Forms.RadioButton
        Me.radLetter = New System.Windows.Forms.RadioButton
        Me.gbSeparation = New System.Windows.Forms.GroupBox
        Me.radLine = New System.Windows.Forms.RadioButton
        Me.radShade = New System.Windows.Forms.RadioButton
        Me.gbOrder = New System.Windows.Forms.GroupBox
        Me.radRecDate = New System.Windows.Forms.RadioButton
        Me.radTRS = New System.Windows.Forms.RadioButton
        Me.radDoc = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.gbFormat = New System.Windows.Forms.GroupBox
        Me.radTract = New System.Windows.Forms.RadioButton
        Me.radLocate = New System.Windows.Forms.RadioButton
        Me.gbOptions.SuspendLayout()
        Me.gbLayout.SuspendLayout()
        Me.gbSeparation.SuspendLayout()
        Me.gbOrder.SuspendLayout()
        Me.gbFormat.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbOptions
        '
        Me.gbOptions.Controls.Add(Me.chkShowExtended)
        Me.gbOptions.Controls.Add(Me.chkCollateral)
        Me.gbOptions.Controls.Add(Me.chkAssessor)
        Me.gbOptions.Controls.Add(Me.chkAddresses)
        Me.gbOptions.Controls.Add(Me.chkNotes)
        Me.gbOptions.Controls.Add(Me.chkRelating)
        Me.gbOptions.Controls.Add(Me.chkParties)
        Me.gbOptions.Controls.Add(Me.chkLegals)
        Me.gbOptions.Controls.Add(Me.radCustom)
        Me.gbOptions.Controls.Add(Me.radDetail)
        Me.gbOptions.Controls.Add(Me.radSummary)
        Me.gbOptions.Location = New System.Drawing.Point(12, 97)
        Me.gbOptions.Name = "gbOptions"
        Me.gbOptions.Size = New System.Drawing.Size(217, 283)
        Me.gbOptions.TabIndex = 0
        Me.gbOptions.TabStop = False
        Me.gbOptions.Text = "Options"
        '
        'chkShowExtended
        '
        Me.chkShowExtended.AutoSize = True
        Me.chkShowExtended.Location = New System.Drawing.Point(29, 258)
        Me.chkShowExtended.Name = "chkShowExtended"
        Me.chkShowExtended.Size = New System.Drawing.Size(131, 17)
        Me.chkShowExtended.TabIndex = 10
        Me.chkShowExtended.Text = "Show Extended Fields"
        Me.chkShowExtended.UseVisualStyleBackColor = True
        '
        'chkCollateral
        '
        Me.chkCollateral.AutoSize = True
        Me.chkCollateral.Location = New System.Drawing.Point(29, 235)
        Me.chkCollateral.Name = "chkCollateral"
        Me.chkCollateral.Size = New System.Drawing.Size(154, 17)
        Me.chkCollateral.TabIndex = 9
        Me.chkCollateral.Text = "Show Collateral Information"
        Me.chkCollateral.UseVisualStyleBackColor = True
        '
        'chkAssessor
        '
        Me.chkAssessor.AutoSize = True
        Me.chkAssessor.Location = New System.Drawing.Point(29, 212)
        Me.chkAssessor.Name = "chkAssessor"
        Me.chkAssessor.Size = New System.Drawing.Size(153, 17)
        Me.chkAssessor.TabIndex = 8
        Me.chkAssessor.Text = "Show Assessor Information"
        Me.chkAssessor.UseVisualStyleBackColor = True
        '
        'chkAddresses
        '
        Me.chkAddresses.AutoSize = True
        Me.chkAddresses.Location = New System.Drawing.Point(29, 189)
        Me.chkAddresses.Name = "chkAddresses"
        Me.chkAddresses.Size = New System.Drawing.Size(132, 17)
        Me.chkAddresses.TabIndex = 7
        Me.chkAddresses.Text = "Show Party Addresses"
        Me.chkAddresses.UseVisualStyleBackColor = True
        '
        'chkNotes
        '
        Me.chkNotes.AutoSize = True
        Me.chkNotes.Location = New System.Drawing.Point(29, 166)
        Me.chkNotes.Name = "chkNotes"
        Me.chkNotes.Size = New System.Drawing.Size(104, 17)
        Me.chkNotes.TabIndex = 6
        Me.chkNotes.Text = "Show DocNotes"
        Me.chkNotes.UseVisualStyleBackColor = True
        '
        'chkRelating
        '
        Me.chkRelating.AutoSize = True
        Me.chkRelating.Location = New System.Drawing.Point(29, 143)
        Me.chkRelating.Name = "chkRelating"
        Me.chkRelating.Size = New System.Drawing.Size(95, 17)
        Me.chkRelating.TabIndex = 5
        Me.chkRelating.Text = "Show Relating"
        Me.chkRelating.UseVisualStyleBackColor = True
        '
        'chkParties
        '
        Me.chkParties.AutoSize = True
        Me.chkParties.Location = New System.Drawing.Point(29, 120)
        Me.chkParties.Name = "chkParties"
        Me.chkParties.Size = New System.Drawing.Size(102, 17)
        Me.chkParties.TabIndex = 4
        Me.chkParties.Text = "Show All Parties"
        Me.chkParties.UseVisualStyleBackColor = True
        '
        'chkLegals
        '
        Me.chkLegals.AutoSize = True
        Me.chkLegals.Location = New System.Drawing.Point(29, 97)
        Me.chkLegals.Name = "chkLegals"
        Me.chkLegals.Size = New System.Drawing.Size(87, 17)
        Me.chkLegals.TabIndex = 3
        Me.chkLegals.Text = "Show Legals"
        Me.chkLegals.UseVisualStyleBackColor = True
        '
        'radCustom
        '
        Me.radCustom.AutoSize = True
        Me.radCustom.Location = New System.Drawing.Point(17, 74)
        Me.radCustom.Name = "radCustom"
        Me.radCustom.Size = New System.Drawing.Size(60, 17)
        Me.radCustom.TabIndex = 2
        Me.radCustom.TabStop = True
        Me.radCustom.Text = "Custom"
        Me.radCustom.UseVisualStyleBackColor = True
        '
        'radDetail
        '
        Me.radDetail.AutoSize = True
        Me.radDetail.Location = New System.Drawing.Point(17, 51)
        Me.radDetail.Name = "radDetail"
        Me.radDetail.Size = New System.Drawing.Size(52, 17)
        Me.radDetail.TabIndex = 1
        Me.radDetail.TabStop = True
        Me.radDetail.Text = "Detail"
        Me.radDetail.UseVisualStyleBackColor = True
        '
        'radSummary
        '
        Me.radSummary.AutoSize = True
        Me.radSummary.Checked = True
        Me.radSummary.Location = New System.Drawing.Point(17, 28)
        Me.radSummary.Name = "radSummary"
        Me.radSummary.Size = New System.Drawing.Size(68, 17)
        Me.radSummary.TabIndex = 0
        Me.radSummary.TabStop = True
        Me.radSummary.Text = "Summary"
        Me.radSummary.UseVisualStyleBackColor = True
        '
        'gbLayout
        '
        Me.gbLayout.Controls.Add(Me.radLegal)
        Me.gbLayout.Controls.Add(Me.radLetter)
        Me.gbLayout.Location = New System.Drawing.Point(249, 12)
        Me.gbLayout.Name = "gbLayout"
        Me.gbLayout.Size = New System.Drawing.Size(232, 75)
        Me.gbLayout.TabIndex = 1
        Me.gbLayout.TabStop = False
        Me.gbLayout.Text = "Page Layout"
        '
        'radLegal
        '
        Me.radLegal.AutoSize = True
        Me.radLegal.Location = New System.Drawing.Point(22, 47)
        Me.radLegal.Name = "radLegal"
        Me.radLegal.Size = New System.Drawing.Size(51, 17)
        Me.radLegal.TabIndex = 1
        Me.radLegal.TabStop = True
        Me.radLegal.Text = "Legal"
        Me.radLegal.UseVisualStyleBackColor = True
        '
        'radLetter
        '
        Me.radLetter.AutoSize = True
        Me.radLetter.Checked = True
        Me.radLetter.Location = New System.Drawing.Point(22, 24)
        Me.radLetter.Name = "radLetter"
        Me.radLetter.Size = New System.Drawing.Size(52, 17)
        Me.radLetter.TabIndex = 0
        Me.radLetter.TabStop = True
        Me.radLetter.Text = "Letter"
        Me.radLetter.UseVisualStyleBackColor = True
        '
        'gbSeparation
        '
        Me.gbSeparation.Controls.Add(Me.radLine)
        Me.gbSeparation.Controls.Add(Me.radShade)
        Me.gbSeparation.Location = New System.Drawing.Point(249, 97)
        Me.gbSeparation.Name = "gbSeparation"
        Me.gbSeparation.Size = New System.Drawing.Size(232, 75)
        Me.gbSeparation.TabIndex = 2
        Me.gbSeparation.TabStop = False
        Me.gbSeparation.Text = "Record Separation"
        '
        'radLine
        '
        Me.radLine.AutoSize = True
        Me.radLine.Location = New System.Drawing.Point(22, 47)
        Me.radLine.Name = "radLine"
        Me.radLine.Size = New System.Drawing.Size(45, 17)
        Me.radLine.TabIndex = 1
        Me.radLine.Text = "Line"
        Me.radLine.UseVisualStyleBackColor = True
        '
        'radShade
        '
        Me.radShade.AutoSize = True
        Me.radShade.Checked = True
        Me.radShade.Location = New System.Drawing.Point(22, 24)
        Me.radShade.Name = "radShade"
        Me.radShade.Size = New System.Drawing.Size(64, 17)
        Me.radShade.TabIndex = 0
        Me.radShade.TabStop = True
        Me.radShade.Text = "Shading"
        Me.radShade.UseVisualStyleBackColor = True
        '
        'gbOrder
        '
        Me.gbOrder.Controls.Add(Me.radRecDate)
        Me.gbOrder.Controls.Add(Me.radTRS)
        Me.gbOrder.Controls.Add(Me.radDoc)
        Me.gbOrder.Location = New System.Drawing.Point(249, 183)
        Me.gbOrder.Name = "gbOrder"
        Me.gbOrder.Size = New System.Drawing.Size(232, 104)
        Me.gbOrder.TabIndex = 3
        Me.gbOrder.TabStop = False
        Me.gbOrder.Text = "Order By"
        '
        'radRecDate
        '
        Me.radRecDate.AutoSize = True
        Me.radRecDate.Location = New System.Drawing.Point(22, 47)
        Me.radRecDate.Name = "radRecDate"
        Me.radRecDate.Size = New System.Drawing.Size(86, 17)
        Me.radRecDate.TabIndex = 2
        Me.radRecDate.TabStop = True
        Me.radRecDate.Text = "Record Date"
        Me.radRecDate.UseVisualStyleBackColor = True
        '
        'radTRS
        '
        Me.radTRS.AutoSize = True
        Me.radTRS.Enabled = False
        Me.radTRS.Location = New System.Drawing.Point(22, 70)
        Me.radTRS.Name = "radTRS"
        Me.radTRS.Size = New System.Drawing.Size(107, 17)
        Me.radTRS.TabIndex = 1
        Me.radTRS.TabStop = True
        Me.radTRS.Text = "Legal Description"
        Me.radTRS.UseVisualStyleBackColor = True
        '
        'radDoc
        '
        Me.radDoc.AutoSize = True
        Me.radDoc.Checked = True
        Me.radDoc.Location = New System.Drawing.Point(22, 24)
        Me.radDoc.Name = "radDoc"
        Me.radDoc.Size = New System.Drawing.Size(114, 17)
        Me.radDoc.TabIndex = 0
        Me.radDoc.TabStop = True
        Me.radDoc.Text = "Document Number"
        Me.radDoc.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(255, 309)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Report Title"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(253, 325)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(226, 20)
        Me.txtTitle.TabIndex = 5
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(276, 357)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 6
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(374, 357)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Cancel"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'gbFormat
        '
        Me.gbFormat.Controls.Add(Me.radTract)
        Me.gbFormat.Controls.Add(Me.radLocate)
        Me.gbFormat.Location = New System.Drawing.Point(12, 12)
        Me.gbFormat.Name = "gbFormat"
        Me.gbFormat.Size = New System.Drawing.Size(217, 75)
        Me.gbFormat.TabIndex = 8
        Me.gbFormat.TabStop = False
        Me.gbFormat.Text = "Report Format"
        '
        'radTract
        '
        Me.radTract.AutoSize = True
        Me.radTract.Location = New System.Drawing.Point(17, 47)
        Me.radTract.Name = "radTract"
        Me.radTract.Size = New System.Drawing.Size(114, 17)
        Me.radTract.TabIndex = 1
        Me.radTract.Text = "Tract Index Report"
        Me.radTract.UseVisualStyleBackColor = True
        '
        'radLocate
        '
        Me.radLocate.AutoSize = True
        Me.radLocate.Checked = True
        Me.radLocate.Location = New System.Drawing.Point(17, 24)
        Me.radLocate.Name = "radLocate"
        Me.radLocate.Size = New System.Drawing.Size(93, 17)
        Me.radLocate.TabIndex = 0
        Me.radLocate.TabStop = True
        Me.radLocate.Text = "Locate Report"
        Me.radLocate.UseVisualStyleBackColor = True
        '
        'frmSearchResultsReport
        '
        Me.AcceptButton = Me.btnPreview
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 400)
        Me.Controls.Add(Me.gbFormat)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.txtTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gbOrder)
        Me.Controls.Add(Me.gbSeparation)
        Me.Controls.Add(Me.gbLayout)
        Me.Controls.Add(Me.gbOptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmSearchResultsReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Results Report"
        Me.gbOptions.ResumeLayout(False)
        Me.gbOptions.PerformLayout()
        Me.gbLayout.ResumeLayout(False)
        Me.gbLayout.PerformLayout()
        Me.gbSeparation.ResumeLayout(False)
        Me.gbSeparation.PerformLayout()
        Me.gbOrder.ResumeLayout(False)
        Me.gbOrder.PerformLayout()
        Me.gbFormat.ResumeLayout(False)
        Me.gbFormat.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkNotes As System.Windows.Forms.CheckBox
    Friend WithEvents chkRelating As System.Windows.Forms.CheckBox
    Friend WithEvents chkParties As System.Windows.Forms.CheckBox
    Friend WithEvents chkLegals As System.Windows.Forms.CheckBox
    Friend WithEvents radCustom As System.Windows.Forms.RadioButton
    Friend WithEvents radDetail As System.Windows.Forms.RadioButton
    Friend WithEvents radSummary As System.Windows.Forms.RadioButton
    Friend WithEvents chkShowExtended As System.Windows.Forms.CheckBox
    Friend WithEvents chkCollateral As System.Windows.Forms.CheckBox
    Friend WithEvents chkAssessor As System.Windows.Forms.CheckBox
    Friend WithEvents chkAddresses As System.Windows.Forms.CheckBox
    Friend WithEvents gbLayout As System.Windows.Forms.GroupBox
    Friend WithEvents radLegal As System.Windows.Forms.RadioButton
    Friend WithEvents radLetter As System.Windows.Forms.RadioButton
    Friend WithEvents gbSeparation As System.Windows.Forms.GroupBox
    Friend WithEvents radLine As System.Windows.Forms.RadioButton
    Friend WithEvents radShade As System.Windows.Forms.RadioButton
    Friend WithEvents gbOrder As System.Windows.Forms.GroupBox
    Friend WithEvents radTRS As System.Windows.Forms.RadioButton
    Friend WithEvents radDoc As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents radRecDate As System.Windows.Forms.RadioButton
    Friend WithEvents gbFormat As System.Windows.Forms.GroupBox
    Friend WithEvents radTract As System.Windows.Forms.RadioButton
    Friend WithEvents radLocate As System.Windows.Forms.RadioButton
End Class
End Namespace
