Namespace MarriageLicenseModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseManagementControl
    Inherits MarriageLicenseModule.ModuleOptionsControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.grpNumbers = New System.Windows.Forms.GroupBox
        Me.chkNumberTyped = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFormat = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNextNumber = New System.Windows.Forms.TextBox
        Me.grpDates = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDaysUntilValid = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtExpirationDays = New System.Windows.Forms.TextBox
        Me.grpIssuing = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtIssuingCounty = New System.Windows.Forms.TextBox
        Me.grpLookups = New System.Windows.Forms.GroupBox
        Me.btnRaces = New System.Windows.Forms.Button
        Me.btnEndReasons = New System.Windows.Forms.Button
        Me.btnProofTypes = New System.Windows.Forms.Button
        Me.btnStates = New System.Windows.Forms.Button
        Me.grpReports = New System.Windows.Forms.GroupBox
        Me.btnReportDefinitions = New System.Windows.Forms.Button
        Me.btnExportSetup = New System.Windows.Forms.Button
        Me.btnCheckLicenses = New System.Windows.Forms.Button
        Me.grpNumbers.SuspendLayout()
        Me.grpDates.SuspendLayout()
        Me.grpIssuing.SuspendLayout()
        Me.grpLookups.SuspendLayout()
        Me.grpReports.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpNumbers
        '
        Me.grpNumbers.Controls.Add(Me.chkNumberTyped)
        Me.grpNumbers.Controls.Add(Me.Label1)
        Me.grpNumbers.Controls.Add(Me.txtFormat)
        Me.grpNumbers.Controls.Add(Me.Label2)
        Me.grpNumbers.Controls.Add(Me.txtNextNumber)
        Me.grpNumbers.TabStop = False
        Me.grpNumbers.Text = "License Numbers"
        Me.grpNumbers.Location = New System.Drawing.Point(8, 8)
        Me.grpNumbers.Name = "grpNumbers"
        Me.grpNumbers.Size = New System.Drawing.Size(340, 110)
        Me.grpNumbers.TabIndex = 0
        '
        'chkNumberTyped
        '
        Me.chkNumberTyped.Text = "Numbers are typed by the clerk"
        Me.chkNumberTyped.UseVisualStyleBackColor = True
        Me.chkNumberTyped.Location = New System.Drawing.Point(128, 20)
        Me.chkNumberTyped.Name = "chkNumberTyped"
        Me.chkNumberTyped.Size = New System.Drawing.Size(200, 20)
        Me.chkNumberTyped.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Text = "Number Format:"
        Me.Label1.Location = New System.Drawing.Point(8, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 13)
        '
        'txtFormat
        '
        Me.txtFormat.MaxLength = 20
        Me.txtFormat.Location = New System.Drawing.Point(128, 46)
        Me.txtFormat.Name = "txtFormat"
        Me.txtFormat.Size = New System.Drawing.Size(200, 20)
        Me.txtFormat.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = False
        Me.Label2.Text = "Next Number:"
        Me.Label2.Location = New System.Drawing.Point(8, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 13)
        '
        'txtNextNumber
        '
        Me.txtNextNumber.MaxLength = 9
        Me.txtNextNumber.Location = New System.Drawing.Point(128, 72)
        Me.txtNextNumber.Name = "txtNextNumber"
        Me.txtNextNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtNextNumber.TabIndex = 2
        '
        'grpDates
        '
        Me.grpDates.Controls.Add(Me.Label3)
        Me.grpDates.Controls.Add(Me.txtDaysUntilValid)
        Me.grpDates.Controls.Add(Me.Label4)
        Me.grpDates.Controls.Add(Me.txtExpirationDays)
        Me.grpDates.TabStop = False
        Me.grpDates.Text = "License Dates"
        Me.grpDates.Location = New System.Drawing.Point(8, 124)
        Me.grpDates.Name = "grpDates"
        Me.grpDates.Size = New System.Drawing.Size(340, 84)
        Me.grpDates.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = False
        Me.Label3.Text = "Days before the license is valid:"
        Me.Label3.Location = New System.Drawing.Point(8, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(187, 13)
        '
        'txtDaysUntilValid
        '
        Me.txtDaysUntilValid.MaxLength = 4
        Me.txtDaysUntilValid.Location = New System.Drawing.Point(198, 20)
        Me.txtDaysUntilValid.Name = "txtDaysUntilValid"
        Me.txtDaysUntilValid.Size = New System.Drawing.Size(60, 20)
        Me.txtDaysUntilValid.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = False
        Me.Label4.Text = "Days until the license expires:"
        Me.Label4.Location = New System.Drawing.Point(8, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(187, 13)
        '
        'txtExpirationDays
        '
        Me.txtExpirationDays.MaxLength = 4
        Me.txtExpirationDays.Location = New System.Drawing.Point(198, 46)
        Me.txtExpirationDays.Name = "txtExpirationDays"
        Me.txtExpirationDays.Size = New System.Drawing.Size(60, 20)
        Me.txtExpirationDays.TabIndex = 1
        '
        'grpIssuing
        '
        Me.grpIssuing.Controls.Add(Me.Label5)
        Me.grpIssuing.Controls.Add(Me.txtIssuingCounty)
        Me.grpIssuing.TabStop = False
        Me.grpIssuing.Text = "Issuing"
        Me.grpIssuing.Location = New System.Drawing.Point(8, 214)
        Me.grpIssuing.Name = "grpIssuing"
        Me.grpIssuing.Size = New System.Drawing.Size(340, 58)
        Me.grpIssuing.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = False
        Me.Label5.Text = "Issuing County:"
        Me.Label5.Location = New System.Drawing.Point(8, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 13)
        '
        'txtIssuingCounty
        '
        Me.txtIssuingCounty.MaxLength = 100
        Me.txtIssuingCounty.Location = New System.Drawing.Point(128, 20)
        Me.txtIssuingCounty.Name = "txtIssuingCounty"
        Me.txtIssuingCounty.Size = New System.Drawing.Size(200, 20)
        Me.txtIssuingCounty.TabIndex = 0
        '
        'grpLookups
        '
        Me.grpLookups.Controls.Add(Me.btnRaces)
        Me.grpLookups.Controls.Add(Me.btnEndReasons)
        Me.grpLookups.Controls.Add(Me.btnProofTypes)
        Me.grpLookups.Controls.Add(Me.btnStates)
        Me.grpLookups.TabStop = False
        Me.grpLookups.Text = "Lookup Lists"
        Me.grpLookups.Location = New System.Drawing.Point(356, 8)
        Me.grpLookups.Name = "grpLookups"
        Me.grpLookups.Size = New System.Drawing.Size(200, 150)
        Me.grpLookups.TabIndex = 3
        '
        'btnRaces
        '
        Me.btnRaces.Text = "Races..."
        Me.btnRaces.UseVisualStyleBackColor = True
        Me.btnRaces.Location = New System.Drawing.Point(12, 22)
        Me.btnRaces.Name = "btnRaces"
        Me.btnRaces.Size = New System.Drawing.Size(176, 24)
        Me.btnRaces.TabIndex = 0
        '
        'btnEndReasons
        '
        Me.btnEndReasons.Text = "End Reasons..."
        Me.btnEndReasons.UseVisualStyleBackColor = True
        Me.btnEndReasons.Location = New System.Drawing.Point(12, 52)
        Me.btnEndReasons.Name = "btnEndReasons"
        Me.btnEndReasons.Size = New System.Drawing.Size(176, 24)
        Me.btnEndReasons.TabIndex = 1
        '
        'btnProofTypes
        '
        Me.btnProofTypes.Text = "Proof Types..."
        Me.btnProofTypes.UseVisualStyleBackColor = True
        Me.btnProofTypes.Location = New System.Drawing.Point(12, 82)
        Me.btnProofTypes.Name = "btnProofTypes"
        Me.btnProofTypes.Size = New System.Drawing.Size(176, 24)
        Me.btnProofTypes.TabIndex = 2
        '
        'btnStates
        '
        Me.btnStates.Text = "States..."
        Me.btnStates.UseVisualStyleBackColor = True
        Me.btnStates.Location = New System.Drawing.Point(12, 112)
        Me.btnStates.Name = "btnStates"
        Me.btnStates.Size = New System.Drawing.Size(176, 24)
        Me.btnStates.TabIndex = 3
        '
        'grpReports
        '
        Me.grpReports.Controls.Add(Me.btnReportDefinitions)
        Me.grpReports.Controls.Add(Me.btnExportSetup)
        Me.grpReports.Controls.Add(Me.btnCheckLicenses)
        Me.grpReports.TabStop = False
        Me.grpReports.Text = "Reports and Export"
        Me.grpReports.Location = New System.Drawing.Point(564, 8)
        Me.grpReports.Name = "grpReports"
        Me.grpReports.Size = New System.Drawing.Size(220, 120)
        Me.grpReports.TabIndex = 4
        '
        'btnReportDefinitions
        '
        Me.btnReportDefinitions.Text = "Report Definitions..."
        Me.btnReportDefinitions.UseVisualStyleBackColor = True
        Me.btnReportDefinitions.Location = New System.Drawing.Point(12, 22)
        Me.btnReportDefinitions.Name = "btnReportDefinitions"
        Me.btnReportDefinitions.Size = New System.Drawing.Size(196, 24)
        Me.btnReportDefinitions.TabIndex = 0
        '
        'btnExportSetup
        '
        Me.btnExportSetup.Text = "Export Setup..."
        Me.btnExportSetup.UseVisualStyleBackColor = True
        Me.btnExportSetup.Location = New System.Drawing.Point(12, 52)
        Me.btnExportSetup.Name = "btnExportSetup"
        Me.btnExportSetup.Size = New System.Drawing.Size(196, 24)
        Me.btnExportSetup.TabIndex = 1
        '
        'btnCheckLicenses
        '
        Me.btnCheckLicenses.Text = "Check New Licenses..."
        Me.btnCheckLicenses.UseVisualStyleBackColor = True
        Me.btnCheckLicenses.Location = New System.Drawing.Point(12, 82)
        Me.btnCheckLicenses.Name = "btnCheckLicenses"
        Me.btnCheckLicenses.Size = New System.Drawing.Size(196, 24)
        Me.btnCheckLicenses.TabIndex = 2
        '
        'LicenseManagementControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpNumbers)
        Me.Controls.Add(Me.grpDates)
        Me.Controls.Add(Me.grpIssuing)
        Me.Controls.Add(Me.grpLookups)
        Me.Controls.Add(Me.grpReports)
        Me.Name = "LicenseManagementControl"
        Me.Size = New System.Drawing.Size(1017, 404)
        Me.grpReports.ResumeLayout(False)
        Me.grpReports.PerformLayout()
        Me.grpLookups.ResumeLayout(False)
        Me.grpLookups.PerformLayout()
        Me.grpIssuing.ResumeLayout(False)
        Me.grpIssuing.PerformLayout()
        Me.grpDates.ResumeLayout(False)
        Me.grpDates.PerformLayout()
        Me.grpNumbers.ResumeLayout(False)
        Me.grpNumbers.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpNumbers As System.Windows.Forms.GroupBox
    Friend WithEvents chkNumberTyped As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFormat As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNextNumber As System.Windows.Forms.TextBox
    Friend WithEvents grpDates As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDaysUntilValid As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtExpirationDays As System.Windows.Forms.TextBox
    Friend WithEvents grpIssuing As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtIssuingCounty As System.Windows.Forms.TextBox
    Friend WithEvents grpLookups As System.Windows.Forms.GroupBox
    Friend WithEvents btnRaces As System.Windows.Forms.Button
    Friend WithEvents btnEndReasons As System.Windows.Forms.Button
    Friend WithEvents btnProofTypes As System.Windows.Forms.Button
    Friend WithEvents btnStates As System.Windows.Forms.Button
    Friend WithEvents grpReports As System.Windows.Forms.GroupBox
    Friend WithEvents btnReportDefinitions As System.Windows.Forms.Button
    Friend WithEvents btnExportSetup As System.Windows.Forms.Button
    Friend WithEvents btnCheckLicenses As System.Windows.Forms.Button
End Class
End Namespace
