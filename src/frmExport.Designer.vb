Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExport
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
        Me.components = New System.ComponentModel.Container()
        Me.lblDocuments = New System.Windows.Forms.Label()
        Me.lblDates = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.gbInclude = New System.Windows.Forms.GroupBox()
        Me.chkData = New System.Windows.Forms.CheckBox()
        Me.chkParties = New System.Windows.Forms.CheckBox()
        Me.chkLegals = New System.Windows.Forms.CheckBox()
        Me.chkImages = New System.Windows.Forms.CheckBox()
        Me.chkRelating = New System.Windows.Forms.CheckBox()
        Me.chkExtended = New System.Windows.Forms.CheckBox()
        Me.linkDeptFilter = New System.Windows.Forms.LinkLabel()
        Me.linkClassFilter = New System.Windows.Forms.LinkLabel()
        Me.pbExport = New System.Windows.Forms.ProgressBar()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.gbInclude.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDocuments
        '
        Me.lblDocuments.AutoSize = True
        Me.lblDocuments.Location = New System.Drawing.Point(12, 12)
        Me.lblDocuments.Name = "lblDocuments"
        Me.lblDocuments.Size = New System.Drawing.Size(360, 13)
        Me.lblDocuments.TabIndex = 0
        Me.lblDocuments.Text = ""
        '
        'lblDates
        '
        Me.lblDates.AutoSize = True
        Me.lblDates.Location = New System.Drawing.Point(12, 30)
        Me.lblDates.Name = "lblDates"
        Me.lblDates.Size = New System.Drawing.Size(360, 13)
        Me.lblDates.TabIndex = 1
        Me.lblDates.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Export to folder:"
        '
        'txtFolder
        '
        Me.txtFolder.Location = New System.Drawing.Point(12, 74)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(279, 20)
        Me.txtFolder.TabIndex = 3
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(297, 72)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 4
        Me.btnBrowse.Text = "Browse..."
        '
        'gbInclude
        '
        Me.gbInclude.Controls.Add(Me.chkData)
        Me.gbInclude.Controls.Add(Me.chkParties)
        Me.gbInclude.Controls.Add(Me.chkLegals)
        Me.gbInclude.Controls.Add(Me.chkImages)
        Me.gbInclude.Controls.Add(Me.chkRelating)
        Me.gbInclude.Controls.Add(Me.chkExtended)
        Me.gbInclude.Location = New System.Drawing.Point(12, 104)
        Me.gbInclude.Name = "gbInclude"
        Me.gbInclude.Size = New System.Drawing.Size(360, 92)
        Me.gbInclude.TabIndex = 5
        Me.gbInclude.Text = "Include"
        '
        'chkData
        '
        Me.chkData.AutoSize = True
        Me.chkData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkData.Checked = True
        Me.chkData.Location = New System.Drawing.Point(12, 20)
        Me.chkData.Name = "chkData"
        Me.chkData.Size = New System.Drawing.Size(100, 17)
        Me.chkData.TabIndex = 0
        Me.chkData.Text = "Document data"
        '
        'chkParties
        '
        Me.chkParties.AutoSize = True
        Me.chkParties.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkParties.Checked = True
        Me.chkParties.Location = New System.Drawing.Point(12, 43)
        Me.chkParties.Name = "chkParties"
        Me.chkParties.Size = New System.Drawing.Size(100, 17)
        Me.chkParties.TabIndex = 1
        Me.chkParties.Text = "Parties"
        '
        'chkLegals
        '
        Me.chkLegals.AutoSize = True
        Me.chkLegals.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLegals.Checked = True
        Me.chkLegals.Location = New System.Drawing.Point(12, 66)
        Me.chkLegals.Name = "chkLegals"
        Me.chkLegals.Size = New System.Drawing.Size(100, 17)
        Me.chkLegals.TabIndex = 2
        Me.chkLegals.Text = "Legals"
        '
        'chkImages
        '
        Me.chkImages.AutoSize = True
        Me.chkImages.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkImages.Checked = True
        Me.chkImages.Location = New System.Drawing.Point(190, 20)
        Me.chkImages.Name = "chkImages"
        Me.chkImages.Size = New System.Drawing.Size(100, 17)
        Me.chkImages.TabIndex = 3
        Me.chkImages.Text = "Images"
        '
        'chkRelating
        '
        Me.chkRelating.AutoSize = True
        Me.chkRelating.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRelating.Checked = True
        Me.chkRelating.Location = New System.Drawing.Point(190, 43)
        Me.chkRelating.Name = "chkRelating"
        Me.chkRelating.Size = New System.Drawing.Size(140, 17)
        Me.chkRelating.TabIndex = 4
        Me.chkRelating.Text = "Related documents"
        '
        'chkExtended
        '
        Me.chkExtended.AutoSize = True
        Me.chkExtended.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExtended.Checked = True
        Me.chkExtended.Location = New System.Drawing.Point(190, 66)
        Me.chkExtended.Name = "chkExtended"
        Me.chkExtended.Size = New System.Drawing.Size(140, 17)
        Me.chkExtended.TabIndex = 5
        Me.chkExtended.Text = "Extended fields"
        '
        'linkDeptFilter
        '
        Me.linkDeptFilter.AutoSize = True
        Me.linkDeptFilter.Location = New System.Drawing.Point(12, 206)
        Me.linkDeptFilter.Name = "linkDeptFilter"
        Me.linkDeptFilter.Size = New System.Drawing.Size(120, 13)
        Me.linkDeptFilter.TabIndex = 6
        Me.linkDeptFilter.Text = "Department filter..."
        '
        'linkClassFilter
        '
        Me.linkClassFilter.AutoSize = True
        Me.linkClassFilter.Location = New System.Drawing.Point(160, 206)
        Me.linkClassFilter.Name = "linkClassFilter"
        Me.linkClassFilter.Size = New System.Drawing.Size(100, 13)
        Me.linkClassFilter.TabIndex = 7
        Me.linkClassFilter.Text = "Class filter..."
        '
        'pbExport
        '
        Me.pbExport.Location = New System.Drawing.Point(12, 230)
        Me.pbExport.Name = "pbExport"
        Me.pbExport.Size = New System.Drawing.Size(360, 18)
        Me.pbExport.TabIndex = 8
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(216, 258)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 9
        Me.btnExport.Text = "Export"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(297, 258)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        '
        'dlgFolder
        '
        '
        'frmExport
        '
        Me.Controls.Add(Me.lblDocuments)
        Me.Controls.Add(Me.lblDates)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.gbInclude)
        Me.Controls.Add(Me.linkDeptFilter)
        Me.Controls.Add(Me.linkClassFilter)
        Me.Controls.Add(Me.pbExport)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnClose)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(384, 293)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export Documents"
        Me.gbInclude.ResumeLayout(False)
        Me.gbInclude.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDocuments As System.Windows.Forms.Label
    Friend WithEvents lblDates As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents gbInclude As System.Windows.Forms.GroupBox
    Friend WithEvents chkData As System.Windows.Forms.CheckBox
    Friend WithEvents chkParties As System.Windows.Forms.CheckBox
    Friend WithEvents chkLegals As System.Windows.Forms.CheckBox
    Friend WithEvents chkImages As System.Windows.Forms.CheckBox
    Friend WithEvents chkRelating As System.Windows.Forms.CheckBox
    Friend WithEvents chkExtended As System.Windows.Forms.CheckBox
    Friend WithEvents linkDeptFilter As System.Windows.Forms.LinkLabel
    Friend WithEvents linkClassFilter As System.Windows.Forms.LinkLabel
    Friend WithEvents pbExport As System.Windows.Forms.ProgressBar
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
End Class
End Namespace
