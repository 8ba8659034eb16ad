Namespace AutoTorrensModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TorrensManagementControl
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
        Me.chkCustomNumber = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFormat = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNextNumber = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboDefaultReport = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboDepartment = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboInstrument = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtGrantor = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSignature = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtNotesHeader = New System.Windows.Forms.TextBox
        Me.chkAttachRecording = New System.Windows.Forms.CheckBox
        Me.chkUseDeedDate = New System.Windows.Forms.CheckBox
        Me.chkOwnerBlank = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'chkCustomNumber
        '
        Me.chkCustomNumber.Text = "Certificate numbers are typed by the clerk"
        Me.chkCustomNumber.UseVisualStyleBackColor = True
        Me.chkCustomNumber.Location = New System.Drawing.Point(158, 12)
        Me.chkCustomNumber.Name = "chkCustomNumber"
        Me.chkCustomNumber.Size = New System.Drawing.Size(300, 20)
        Me.chkCustomNumber.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Text = "Number Format:"
        Me.Label1.Location = New System.Drawing.Point(8, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 13)
        '
        'txtFormat
        '
        Me.txtFormat.MaxLength = 50
        Me.txtFormat.Location = New System.Drawing.Point(158, 38)
        Me.txtFormat.Name = "txtFormat"
        Me.txtFormat.Size = New System.Drawing.Size(300, 20)
        Me.txtFormat.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = False
        Me.Label2.Text = "Next Number:"
        Me.Label2.Location = New System.Drawing.Point(8, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(147, 13)
        '
        'txtNextNumber
        '
        Me.txtNextNumber.MaxLength = 9
        Me.txtNextNumber.Location = New System.Drawing.Point(158, 64)
        Me.txtNextNumber.Name = "txtNextNumber"
        Me.txtNextNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtNextNumber.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = False
        Me.Label3.Text = "Certificate Report:"
        Me.Label3.Location = New System.Drawing.Point(8, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(147, 13)
        '
        'cboDefaultReport
        '
        Me.cboDefaultReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefaultReport.Location = New System.Drawing.Point(158, 90)
        Me.cboDefaultReport.Name = "cboDefaultReport"
        Me.cboDefaultReport.Size = New System.Drawing.Size(300, 20)
        Me.cboDefaultReport.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = False
        Me.Label4.Text = "Recording Department:"
        Me.Label4.Location = New System.Drawing.Point(8, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(147, 13)
        '
        'cboDepartment
        '
        Me.cboDepartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDepartment.Location = New System.Drawing.Point(158, 116)
        Me.cboDepartment.Name = "cboDepartment"
        Me.cboDepartment.Size = New System.Drawing.Size(300, 20)
        Me.cboDepartment.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = False
        Me.Label5.Text = "Recording Instrument:"
        Me.Label5.Location = New System.Drawing.Point(8, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(147, 13)
        '
        'cboInstrument
        '
        Me.cboInstrument.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInstrument.Location = New System.Drawing.Point(158, 142)
        Me.cboInstrument.Name = "cboInstrument"
        Me.cboInstrument.Size = New System.Drawing.Size(300, 20)
        Me.cboInstrument.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = False
        Me.Label6.Text = "Grantor on Recording:"
        Me.Label6.Location = New System.Drawing.Point(8, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(147, 13)
        '
        'txtGrantor
        '
        Me.txtGrantor.MaxLength = 250
        Me.txtGrantor.Location = New System.Drawing.Point(158, 168)
        Me.txtGrantor.Name = "txtGrantor"
        Me.txtGrantor.Size = New System.Drawing.Size(300, 20)
        Me.txtGrantor.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = False
        Me.Label7.Text = "Memorial Signature:"
        Me.Label7.Location = New System.Drawing.Point(8, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(147, 13)
        '
        'txtSignature
        '
        Me.txtSignature.MaxLength = 150
        Me.txtSignature.Location = New System.Drawing.Point(158, 194)
        Me.txtSignature.Name = "txtSignature"
        Me.txtSignature.Size = New System.Drawing.Size(300, 20)
        Me.txtSignature.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = False
        Me.Label8.Text = "Notes Heading:"
        Me.Label8.Location = New System.Drawing.Point(8, 223)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(147, 13)
        '
        'txtNotesHeader
        '
        Me.txtNotesHeader.MaxLength = 50
        Me.txtNotesHeader.Location = New System.Drawing.Point(158, 220)
        Me.txtNotesHeader.Name = "txtNotesHeader"
        Me.txtNotesHeader.Size = New System.Drawing.Size(300, 20)
        Me.txtNotesHeader.TabIndex = 8
        '
        'chkAttachRecording
        '
        Me.chkAttachRecording.Text = "Record by attaching an existing document"
        Me.chkAttachRecording.UseVisualStyleBackColor = True
        Me.chkAttachRecording.Location = New System.Drawing.Point(158, 246)
        Me.chkAttachRecording.Name = "chkAttachRecording"
        Me.chkAttachRecording.Size = New System.Drawing.Size(300, 20)
        Me.chkAttachRecording.TabIndex = 9
        '
        'chkUseDeedDate
        '
        Me.chkUseDeedDate.Text = "Use the deed's recording date"
        Me.chkUseDeedDate.UseVisualStyleBackColor = True
        Me.chkUseDeedDate.Location = New System.Drawing.Point(158, 272)
        Me.chkUseDeedDate.Name = "chkUseDeedDate"
        Me.chkUseDeedDate.Size = New System.Drawing.Size(300, 20)
        Me.chkUseDeedDate.TabIndex = 10
        '
        'chkOwnerBlank
        '
        Me.chkOwnerBlank.Text = "Leave a new certificate's owner blank"
        Me.chkOwnerBlank.UseVisualStyleBackColor = True
        Me.chkOwnerBlank.Location = New System.Drawing.Point(158, 298)
        Me.chkOwnerBlank.Name = "chkOwnerBlank"
        Me.chkOwnerBlank.Size = New System.Drawing.Size(300, 20)
        Me.chkOwnerBlank.TabIndex = 11
        '
        'TorrensManagementControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkCustomNumber)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFormat)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNextNumber)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboDefaultReport)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboDepartment)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboInstrument)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtGrantor)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtSignature)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtNotesHeader)
        Me.Controls.Add(Me.chkAttachRecording)
        Me.Controls.Add(Me.chkUseDeedDate)
        Me.Controls.Add(Me.chkOwnerBlank)
        Me.Name = "TorrensManagementControl"
        Me.Size = New System.Drawing.Size(500, 362)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkCustomNumber As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFormat As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNextNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboDefaultReport As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboInstrument As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtGrantor As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSignature As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNotesHeader As System.Windows.Forms.TextBox
    Friend WithEvents chkAttachRecording As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseDeedDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkOwnerBlank As System.Windows.Forms.CheckBox
End Class
End Namespace
