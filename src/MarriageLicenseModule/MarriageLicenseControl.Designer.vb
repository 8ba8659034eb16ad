Namespace MarriageLicenseModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MarriageLicenseControl
    Inherits System.Windows.Forms.UserControl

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
        Me.grpLicense = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtApplicationDate = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMarriageDate = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboCeremonyType = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCeremonyCity = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCeremonyCounty = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboCeremonyState = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtIssuedByTitle = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtIssuedByCounty = New System.Windows.Forms.TextBox
        Me.chkRelated = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtHowRelated = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtMaritalStatus = New System.Windows.Forms.TextBox
        Me.tabParties = New System.Windows.Forms.TabControl
        Me.tabGroom = New System.Windows.Forms.TabPage
        Me.partyGroom = New MarriageLicenseModule.MarriagePartyControl
        Me.tabBride = New System.Windows.Forms.TabPage
        Me.partyBride = New MarriageLicenseModule.MarriagePartyControl
        Me.tabWitnesses = New System.Windows.Forms.TabPage
        Me.dgvWitnesses = New System.Windows.Forms.DataGridView
        Me.grpLicense.SuspendLayout()
        Me.tabParties.SuspendLayout()
        Me.tabGroom.SuspendLayout()
        Me.tabBride.SuspendLayout()
        Me.tabWitnesses.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpLicense
        '
        Me.grpLicense.Controls.Add(Me.Label1)
        Me.grpLicense.Controls.Add(Me.txtNumber)
        Me.grpLicense.Controls.Add(Me.Label2)
        Me.grpLicense.Controls.Add(Me.txtApplicationDate)
        Me.grpLicense.Controls.Add(Me.Label3)
        Me.grpLicense.Controls.Add(Me.txtMarriageDate)
        Me.grpLicense.Controls.Add(Me.Label4)
        Me.grpLicense.Controls.Add(Me.cboCeremonyType)
        Me.grpLicense.Controls.Add(Me.Label5)
        Me.grpLicense.Controls.Add(Me.txtCeremonyCity)
        Me.grpLicense.Controls.Add(Me.Label6)
        Me.grpLicense.Controls.Add(Me.txtCeremonyCounty)
        Me.grpLicense.Controls.Add(Me.Label7)
        Me.grpLicense.Controls.Add(Me.cboCeremonyState)
        Me.grpLicense.Controls.Add(Me.Label8)
        Me.grpLicense.Controls.Add(Me.txtIssuedByTitle)
        Me.grpLicense.Controls.Add(Me.Label9)
        Me.grpLicense.Controls.Add(Me.txtIssuedByCounty)
        Me.grpLicense.Controls.Add(Me.chkRelated)
        Me.grpLicense.Controls.Add(Me.Label10)
        Me.grpLicense.Controls.Add(Me.txtHowRelated)
        Me.grpLicense.Controls.Add(Me.Label11)
        Me.grpLicense.Controls.Add(Me.txtMaritalStatus)
        Me.grpLicense.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLicense.TabStop = False
        Me.grpLicense.Text = "License"
        Me.grpLicense.Location = New System.Drawing.Point(6, 6)
        Me.grpLicense.Name = "grpLicense"
        Me.grpLicense.Size = New System.Drawing.Size(938, 130)
        Me.grpLicense.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Text = "License Number:"
        Me.Label1.Location = New System.Drawing.Point(8, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        '
        'txtNumber
        '
        Me.txtNumber.MaxLength = 20
        Me.txtNumber.Location = New System.Drawing.Point(113, 20)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(190, 20)
        Me.txtNumber.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = False
        Me.Label2.Text = "Application Date:"
        Me.Label2.Location = New System.Drawing.Point(313, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        '
        'txtApplicationDate
        '
        Me.txtApplicationDate.MaxLength = 25
        Me.txtApplicationDate.Location = New System.Drawing.Point(418, 20)
        Me.txtApplicationDate.Name = "txtApplicationDate"
        Me.txtApplicationDate.Size = New System.Drawing.Size(190, 20)
        Me.txtApplicationDate.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = False
        Me.Label3.Text = "Ceremony Date:"
        Me.Label3.Location = New System.Drawing.Point(618, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        '
        'txtMarriageDate
        '
        Me.txtMarriageDate.MaxLength = 25
        Me.txtMarriageDate.Location = New System.Drawing.Point(723, 20)
        Me.txtMarriageDate.Name = "txtMarriageDate"
        Me.txtMarriageDate.Size = New System.Drawing.Size(190, 20)
        Me.txtMarriageDate.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = False
        Me.Label4.Text = "Ceremony Type:"
        Me.Label4.Location = New System.Drawing.Point(8, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        '
        'cboCeremonyType
        '
        Me.cboCeremonyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboCeremonyType.MaxLength = 50
        Me.cboCeremonyType.Location = New System.Drawing.Point(113, 46)
        Me.cboCeremonyType.Name = "cboCeremonyType"
        Me.cboCeremonyType.Size = New System.Drawing.Size(190, 20)
        Me.cboCeremonyType.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = False
        Me.Label5.Text = "Ceremony City:"
        Me.Label5.Location = New System.Drawing.Point(313, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 13)
        '
        'txtCeremonyCity
        '
        Me.txtCeremonyCity.MaxLength = 100
        Me.txtCeremonyCity.Location = New System.Drawing.Point(418, 46)
        Me.txtCeremonyCity.Name = "txtCeremonyCity"
        Me.txtCeremonyCity.Size = New System.Drawing.Size(190, 20)
        Me.txtCeremonyCity.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = False
        Me.Label6.Text = "Ceremony County:"
        Me.Label6.Location = New System.Drawing.Point(618, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 13)
        '
        'txtCeremonyCounty
        '
        Me.txtCeremonyCounty.MaxLength = 100
        Me.txtCeremonyCounty.Location = New System.Drawing.Point(723, 46)
        Me.txtCeremonyCounty.Name = "txtCeremonyCounty"
        Me.txtCeremonyCounty.Size = New System.Drawing.Size(190, 20)
        Me.txtCeremonyCounty.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = False
        Me.Label7.Text = "Ceremony State:"
        Me.Label7.Location = New System.Drawing.Point(8, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        '
        'cboCeremonyState
        '
        Me.cboCeremonyState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCeremonyState.Location = New System.Drawing.Point(113, 72)
        Me.cboCeremonyState.Name = "cboCeremonyState"
        Me.cboCeremonyState.Size = New System.Drawing.Size(190, 20)
        Me.cboCeremonyState.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = False
        Me.Label8.Text = "Issued By Title:"
        Me.Label8.Location = New System.Drawing.Point(313, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 13)
        '
        'txtIssuedByTitle
        '
        Me.txtIssuedByTitle.MaxLength = 150
        Me.txtIssuedByTitle.Location = New System.Drawing.Point(418, 72)
        Me.txtIssuedByTitle.Name = "txtIssuedByTitle"
        Me.txtIssuedByTitle.Size = New System.Drawing.Size(190, 20)
        Me.txtIssuedByTitle.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = False
        Me.Label9.Text = "Issuing County:"
        Me.Label9.Location = New System.Drawing.Point(618, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 13)
        '
        'txtIssuedByCounty
        '
        Me.txtIssuedByCounty.MaxLength = 100
        Me.txtIssuedByCounty.Location = New System.Drawing.Point(723, 72)
        Me.txtIssuedByCounty.Name = "txtIssuedByCounty"
        Me.txtIssuedByCounty.Size = New System.Drawing.Size(190, 20)
        Me.txtIssuedByCounty.TabIndex = 8
        '
        'chkRelated
        '
        Me.chkRelated.Text = "Applicants are related"
        Me.chkRelated.UseVisualStyleBackColor = True
        Me.chkRelated.Location = New System.Drawing.Point(113, 98)
        Me.chkRelated.Name = "chkRelated"
        Me.chkRelated.Size = New System.Drawing.Size(190, 20)
        Me.chkRelated.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = False
        Me.Label10.Text = "How Related:"
        Me.Label10.Location = New System.Drawing.Point(313, 101)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 13)
        '
        'txtHowRelated
        '
        Me.txtHowRelated.MaxLength = 50
        Me.txtHowRelated.Location = New System.Drawing.Point(418, 98)
        Me.txtHowRelated.Name = "txtHowRelated"
        Me.txtHowRelated.Size = New System.Drawing.Size(190, 20)
        Me.txtHowRelated.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = False
        Me.Label11.Text = "Marital Status:"
        Me.Label11.Location = New System.Drawing.Point(618, 101)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 13)
        '
        'txtMaritalStatus
        '
        Me.txtMaritalStatus.MaxLength = 50
        Me.txtMaritalStatus.Location = New System.Drawing.Point(723, 98)
        Me.txtMaritalStatus.Name = "txtMaritalStatus"
        Me.txtMaritalStatus.Size = New System.Drawing.Size(190, 20)
        Me.txtMaritalStatus.TabIndex = 11
        '
        'tabParties
        '
        Me.tabParties.Controls.Add(Me.tabGroom)
        Me.tabParties.Controls.Add(Me.tabBride)
        Me.tabParties.Controls.Add(Me.tabWitnesses)
        Me.tabParties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabParties.Location = New System.Drawing.Point(6, 142)
        Me.tabParties.Name = "tabParties"
        Me.tabParties.Size = New System.Drawing.Size(938, 452)
        Me.tabParties.TabIndex = 1
        '
        'tabGroom
        '
        Me.tabGroom.Controls.Add(Me.partyGroom)
        Me.tabGroom.AutoScroll = True
        Me.tabGroom.Text = "Groom"
        Me.tabGroom.UseVisualStyleBackColor = True
        Me.tabGroom.Name = "tabGroom"
        Me.tabGroom.Size = New System.Drawing.Size(930, 426)
        Me.tabGroom.TabIndex = 0
        '
        'partyGroom
        '
        Me.partyGroom.Location = New System.Drawing.Point(0, 0)
        Me.partyGroom.Name = "partyGroom"
        Me.partyGroom.Size = New System.Drawing.Size(940, 416)
        Me.partyGroom.TabIndex = 0
        '
        'tabBride
        '
        Me.tabBride.Controls.Add(Me.partyBride)
        Me.tabBride.AutoScroll = True
        Me.tabBride.Text = "Bride"
        Me.tabBride.UseVisualStyleBackColor = True
        Me.tabBride.Name = "tabBride"
        Me.tabBride.Size = New System.Drawing.Size(930, 426)
        Me.tabBride.TabIndex = 1
        '
        'partyBride
        '
        Me.partyBride.Location = New System.Drawing.Point(0, 0)
        Me.partyBride.Name = "partyBride"
        Me.partyBride.Size = New System.Drawing.Size(940, 416)
        Me.partyBride.TabIndex = 0
        '
        'tabWitnesses
        '
        Me.tabWitnesses.Controls.Add(Me.dgvWitnesses)
        Me.tabWitnesses.Text = "Witnesses and Officiant"
        Me.tabWitnesses.UseVisualStyleBackColor = True
        Me.tabWitnesses.Name = "tabWitnesses"
        Me.tabWitnesses.Size = New System.Drawing.Size(930, 426)
        Me.tabWitnesses.TabIndex = 2
        '
        'dgvWitnesses
        '
        Me.dgvWitnesses.AllowUserToAddRows = True
        Me.dgvWitnesses.AllowUserToDeleteRows = True
        Me.dgvWitnesses.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvWitnesses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvWitnesses.RowHeadersWidth = 24
        Me.dgvWitnesses.Location = New System.Drawing.Point(0, 0)
        Me.dgvWitnesses.Name = "dgvWitnesses"
        Me.dgvWitnesses.Size = New System.Drawing.Size(930, 426)
        Me.dgvWitnesses.TabIndex = 0
        '
        'MarriageLicenseControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpLicense)
        Me.Controls.Add(Me.tabParties)
        Me.Name = "MarriageLicenseControl"
        Me.Size = New System.Drawing.Size(950, 600)
        Me.tabWitnesses.ResumeLayout(False)
        Me.tabWitnesses.PerformLayout()
        Me.tabBride.ResumeLayout(False)
        Me.tabBride.PerformLayout()
        Me.tabGroom.ResumeLayout(False)
        Me.tabGroom.PerformLayout()
        Me.tabParties.ResumeLayout(False)
        Me.grpLicense.ResumeLayout(False)
        Me.grpLicense.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpLicense As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtApplicationDate As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMarriageDate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboCeremonyType As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCeremonyCity As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCeremonyCounty As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboCeremonyState As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtIssuedByTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtIssuedByCounty As System.Windows.Forms.TextBox
    Friend WithEvents chkRelated As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtHowRelated As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtMaritalStatus As System.Windows.Forms.TextBox
    Friend WithEvents tabParties As System.Windows.Forms.TabControl
    Friend WithEvents tabGroom As System.Windows.Forms.TabPage
    Friend WithEvents partyGroom As MarriageLicenseModule.MarriagePartyControl
    Friend WithEvents tabBride As System.Windows.Forms.TabPage
    Friend WithEvents partyBride As MarriageLicenseModule.MarriagePartyControl
    Friend WithEvents tabWitnesses As System.Windows.Forms.TabPage
    Friend WithEvents dgvWitnesses As System.Windows.Forms.DataGridView
End Class
End Namespace
