Namespace MarriageLicenseModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MarriagePartyControl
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
        Me.grpApplicant = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMiddleName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMaidenName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBirthName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtSSN = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDOB = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblAge = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboPobState = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtBirthplace = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboRace = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtEducation = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCollege = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboProof = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtProofDescription = New System.Windows.Forms.TextBox
        Me.grpResidence = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtStreet = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCounty = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtZip = New System.Windows.Forms.TextBox
        Me.chkInCityLimits = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtAltStreet = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtAltCity = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtAltCounty = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboAltState = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtAltZip = New System.Windows.Forms.TextBox
        Me.chkAltInCityLimits = New System.Windows.Forms.CheckBox
        Me.grpPrevious = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtMarriageCount = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.cboEndReason = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtDateEnded = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtCourtType = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtPrevLocation = New System.Windows.Forms.TextBox
        Me.grpParents = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtFatherFirst = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtFatherLast = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtFatherMiddle = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtFatherBirthplace = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtMotherFirst = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtMotherLast = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtMotherMiddle = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtMotherMaiden = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtMotherBirthplace = New System.Windows.Forms.TextBox
        Me.grpApplicant.SuspendLayout()
        Me.grpResidence.SuspendLayout()
        Me.grpPrevious.SuspendLayout()
        Me.grpParents.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpApplicant
        '
        Me.grpApplicant.Controls.Add(Me.Label1)
        Me.grpApplicant.Controls.Add(Me.txtFirstName)
        Me.grpApplicant.Controls.Add(Me.Label2)
        Me.grpApplicant.Controls.Add(Me.txtMiddleName)
        Me.grpApplicant.Controls.Add(Me.Label3)
        Me.grpApplicant.Controls.Add(Me.txtLastName)
        Me.grpApplicant.Controls.Add(Me.Label4)
        Me.grpApplicant.Controls.Add(Me.txtMaidenName)
        Me.grpApplicant.Controls.Add(Me.Label5)
        Me.grpApplicant.Controls.Add(Me.txtBirthName)
        Me.grpApplicant.Controls.Add(Me.Label6)
        Me.grpApplicant.Controls.Add(Me.txtSSN)
        Me.grpApplicant.Controls.Add(Me.Label7)
        Me.grpApplicant.Controls.Add(Me.txtDOB)
        Me.grpApplicant.Controls.Add(Me.Label8)
        Me.grpApplicant.Controls.Add(Me.lblAge)
        Me.grpApplicant.Controls.Add(Me.Label9)
        Me.grpApplicant.Controls.Add(Me.cboPobState)
        Me.grpApplicant.Controls.Add(Me.Label10)
        Me.grpApplicant.Controls.Add(Me.txtBirthplace)
        Me.grpApplicant.Controls.Add(Me.Label11)
        Me.grpApplicant.Controls.Add(Me.cboRace)
        Me.grpApplicant.Controls.Add(Me.Label12)
        Me.grpApplicant.Controls.Add(Me.txtEducation)
        Me.grpApplicant.Controls.Add(Me.Label13)
        Me.grpApplicant.Controls.Add(Me.txtCollege)
        Me.grpApplicant.Controls.Add(Me.Label14)
        Me.grpApplicant.Controls.Add(Me.cboProof)
        Me.grpApplicant.Controls.Add(Me.Label15)
        Me.grpApplicant.Controls.Add(Me.txtProofDescription)
        Me.grpApplicant.TabStop = False
        Me.grpApplicant.Text = "Applicant"
        Me.grpApplicant.Location = New System.Drawing.Point(6, 6)
        Me.grpApplicant.Name = "grpApplicant"
        Me.grpApplicant.Size = New System.Drawing.Size(460, 240)
        Me.grpApplicant.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Text = "First Name:"
        Me.Label1.Location = New System.Drawing.Point(8, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        '
        'txtFirstName
        '
        Me.txtFirstName.MaxLength = 250
        Me.txtFirstName.Location = New System.Drawing.Point(103, 20)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(120, 20)
        Me.txtFirstName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = False
        Me.Label2.Text = "Middle Name:"
        Me.Label2.Location = New System.Drawing.Point(233, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        '
        'txtMiddleName
        '
        Me.txtMiddleName.MaxLength = 150
        Me.txtMiddleName.Location = New System.Drawing.Point(328, 20)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(120, 20)
        Me.txtMiddleName.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = False
        Me.Label3.Text = "Last Name:"
        Me.Label3.Location = New System.Drawing.Point(8, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 13)
        '
        'txtLastName
        '
        Me.txtLastName.MaxLength = 250
        Me.txtLastName.Location = New System.Drawing.Point(103, 46)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(120, 20)
        Me.txtLastName.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = False
        Me.Label4.Text = "Maiden Name:"
        Me.Label4.Location = New System.Drawing.Point(233, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        '
        'txtMaidenName
        '
        Me.txtMaidenName.MaxLength = 250
        Me.txtMaidenName.Location = New System.Drawing.Point(328, 46)
        Me.txtMaidenName.Name = "txtMaidenName"
        Me.txtMaidenName.Size = New System.Drawing.Size(120, 20)
        Me.txtMaidenName.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = False
        Me.Label5.Text = "Birth Name:"
        Me.Label5.Location = New System.Drawing.Point(8, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        '
        'txtBirthName
        '
        Me.txtBirthName.MaxLength = 50
        Me.txtBirthName.Location = New System.Drawing.Point(103, 72)
        Me.txtBirthName.Name = "txtBirthName"
        Me.txtBirthName.Size = New System.Drawing.Size(120, 20)
        Me.txtBirthName.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = False
        Me.Label6.Text = "SSN:"
        Me.Label6.Location = New System.Drawing.Point(233, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        '
        'txtSSN
        '
        Me.txtSSN.MaxLength = 50
        Me.txtSSN.Location = New System.Drawing.Point(328, 72)
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Size = New System.Drawing.Size(120, 20)
        Me.txtSSN.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = False
        Me.Label7.Text = "Date of Birth:"
        Me.Label7.Location = New System.Drawing.Point(8, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        '
        'txtDOB
        '
        Me.txtDOB.MaxLength = 20
        Me.txtDOB.Location = New System.Drawing.Point(103, 98)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(120, 20)
        Me.txtDOB.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = False
        Me.Label8.Text = "Age:"
        Me.Label8.Location = New System.Drawing.Point(233, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        '
        'lblAge
        '
        Me.lblAge.AutoSize = False
        Me.lblAge.Location = New System.Drawing.Point(328, 98)
        Me.lblAge.Name = "lblAge"
        Me.lblAge.Size = New System.Drawing.Size(120, 20)
        '
        'Label9
        '
        Me.Label9.AutoSize = False
        Me.Label9.Text = "Birth State:"
        Me.Label9.Location = New System.Drawing.Point(8, 127)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 13)
        '
        'cboPobState
        '
        Me.cboPobState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPobState.Location = New System.Drawing.Point(103, 124)
        Me.cboPobState.Name = "cboPobState"
        Me.cboPobState.Size = New System.Drawing.Size(120, 20)
        Me.cboPobState.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.AutoSize = False
        Me.Label10.Text = "Birthplace:"
        Me.Label10.Location = New System.Drawing.Point(233, 127)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 13)
        '
        'txtBirthplace
        '
        Me.txtBirthplace.MaxLength = 150
        Me.txtBirthplace.Location = New System.Drawing.Point(328, 124)
        Me.txtBirthplace.Name = "txtBirthplace"
        Me.txtBirthplace.Size = New System.Drawing.Size(120, 20)
        Me.txtBirthplace.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = False
        Me.Label11.Text = "Race:"
        Me.Label11.Location = New System.Drawing.Point(8, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(92, 13)
        '
        'cboRace
        '
        Me.cboRace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRace.Location = New System.Drawing.Point(103, 150)
        Me.cboRace.Name = "cboRace"
        Me.cboRace.Size = New System.Drawing.Size(120, 20)
        Me.cboRace.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = False
        Me.Label12.Text = "Education (yrs):"
        Me.Label12.Location = New System.Drawing.Point(233, 153)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(92, 13)
        '
        'txtEducation
        '
        Me.txtEducation.MaxLength = 4
        Me.txtEducation.Location = New System.Drawing.Point(328, 150)
        Me.txtEducation.Name = "txtEducation"
        Me.txtEducation.Size = New System.Drawing.Size(120, 20)
        Me.txtEducation.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = False
        Me.Label13.Text = "College (yrs):"
        Me.Label13.Location = New System.Drawing.Point(8, 179)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 13)
        '
        'txtCollege
        '
        Me.txtCollege.MaxLength = 4
        Me.txtCollege.Location = New System.Drawing.Point(103, 176)
        Me.txtCollege.Name = "txtCollege"
        Me.txtCollege.Size = New System.Drawing.Size(120, 20)
        Me.txtCollege.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.AutoSize = False
        Me.Label14.Text = "Proof Type:"
        Me.Label14.Location = New System.Drawing.Point(233, 179)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        '
        'cboProof
        '
        Me.cboProof.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProof.Location = New System.Drawing.Point(328, 176)
        Me.cboProof.Name = "cboProof"
        Me.cboProof.Size = New System.Drawing.Size(120, 20)
        Me.cboProof.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = False
        Me.Label15.Text = "Proof Detail:"
        Me.Label15.Location = New System.Drawing.Point(8, 205)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 13)
        '
        'txtProofDescription
        '
        Me.txtProofDescription.MaxLength = 250
        Me.txtProofDescription.Location = New System.Drawing.Point(103, 202)
        Me.txtProofDescription.Name = "txtProofDescription"
        Me.txtProofDescription.Size = New System.Drawing.Size(345, 20)
        Me.txtProofDescription.TabIndex = 13
        '
        'grpResidence
        '
        Me.grpResidence.Controls.Add(Me.Label16)
        Me.grpResidence.Controls.Add(Me.txtStreet)
        Me.grpResidence.Controls.Add(Me.Label17)
        Me.grpResidence.Controls.Add(Me.txtCity)
        Me.grpResidence.Controls.Add(Me.Label18)
        Me.grpResidence.Controls.Add(Me.txtCounty)
        Me.grpResidence.Controls.Add(Me.Label19)
        Me.grpResidence.Controls.Add(Me.cboState)
        Me.grpResidence.Controls.Add(Me.Label20)
        Me.grpResidence.Controls.Add(Me.txtZip)
        Me.grpResidence.Controls.Add(Me.chkInCityLimits)
        Me.grpResidence.Controls.Add(Me.Label21)
        Me.grpResidence.Controls.Add(Me.txtAltStreet)
        Me.grpResidence.Controls.Add(Me.Label22)
        Me.grpResidence.Controls.Add(Me.txtAltCity)
        Me.grpResidence.Controls.Add(Me.Label23)
        Me.grpResidence.Controls.Add(Me.txtAltCounty)
        Me.grpResidence.Controls.Add(Me.Label24)
        Me.grpResidence.Controls.Add(Me.cboAltState)
        Me.grpResidence.Controls.Add(Me.Label25)
        Me.grpResidence.Controls.Add(Me.txtAltZip)
        Me.grpResidence.Controls.Add(Me.chkAltInCityLimits)
        Me.grpResidence.TabStop = False
        Me.grpResidence.Text = "Residence"
        Me.grpResidence.Location = New System.Drawing.Point(472, 6)
        Me.grpResidence.Name = "grpResidence"
        Me.grpResidence.Size = New System.Drawing.Size(460, 240)
        Me.grpResidence.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = False
        Me.Label16.Text = "Street:"
        Me.Label16.Location = New System.Drawing.Point(8, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(92, 13)
        '
        'txtStreet
        '
        Me.txtStreet.MaxLength = 150
        Me.txtStreet.Location = New System.Drawing.Point(103, 20)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(345, 20)
        Me.txtStreet.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = False
        Me.Label17.Text = "City:"
        Me.Label17.Location = New System.Drawing.Point(8, 49)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(92, 13)
        '
        'txtCity
        '
        Me.txtCity.MaxLength = 150
        Me.txtCity.Location = New System.Drawing.Point(103, 46)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(120, 20)
        Me.txtCity.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = False
        Me.Label18.Text = "County:"
        Me.Label18.Location = New System.Drawing.Point(233, 49)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(92, 13)
        '
        'txtCounty
        '
        Me.txtCounty.MaxLength = 100
        Me.txtCounty.Location = New System.Drawing.Point(328, 46)
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(120, 20)
        Me.txtCounty.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = False
        Me.Label19.Text = "State:"
        Me.Label19.Location = New System.Drawing.Point(8, 75)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(92, 13)
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.Location = New System.Drawing.Point(103, 72)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(120, 20)
        Me.cboState.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.AutoSize = False
        Me.Label20.Text = "Zip:"
        Me.Label20.Location = New System.Drawing.Point(233, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(92, 13)
        '
        'txtZip
        '
        Me.txtZip.MaxLength = 50
        Me.txtZip.Location = New System.Drawing.Point(328, 72)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(120, 20)
        Me.txtZip.TabIndex = 4
        '
        'chkInCityLimits
        '
        Me.chkInCityLimits.Text = "Inside city limits"
        Me.chkInCityLimits.UseVisualStyleBackColor = True
        Me.chkInCityLimits.Location = New System.Drawing.Point(103, 98)
        Me.chkInCityLimits.Name = "chkInCityLimits"
        Me.chkInCityLimits.Size = New System.Drawing.Size(120, 20)
        Me.chkInCityLimits.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.AutoSize = False
        Me.Label21.Text = "Other Street:"
        Me.Label21.Location = New System.Drawing.Point(8, 127)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(92, 13)
        '
        'txtAltStreet
        '
        Me.txtAltStreet.MaxLength = 150
        Me.txtAltStreet.Location = New System.Drawing.Point(103, 124)
        Me.txtAltStreet.Name = "txtAltStreet"
        Me.txtAltStreet.Size = New System.Drawing.Size(345, 20)
        Me.txtAltStreet.TabIndex = 6
        '
        'Label22
        '
        Me.Label22.AutoSize = False
        Me.Label22.Text = "Other City:"
        Me.Label22.Location = New System.Drawing.Point(8, 153)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(92, 13)
        '
        'txtAltCity
        '
        Me.txtAltCity.MaxLength = 150
        Me.txtAltCity.Location = New System.Drawing.Point(103, 150)
        Me.txtAltCity.Name = "txtAltCity"
        Me.txtAltCity.Size = New System.Drawing.Size(120, 20)
        Me.txtAltCity.TabIndex = 7
        '
        'Label23
        '
        Me.Label23.AutoSize = False
        Me.Label23.Text = "Other County:"
        Me.Label23.Location = New System.Drawing.Point(233, 153)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(92, 13)
        '
        'txtAltCounty
        '
        Me.txtAltCounty.MaxLength = 150
        Me.txtAltCounty.Location = New System.Drawing.Point(328, 150)
        Me.txtAltCounty.Name = "txtAltCounty"
        Me.txtAltCounty.Size = New System.Drawing.Size(120, 20)
        Me.txtAltCounty.TabIndex = 8
        '
        'Label24
        '
        Me.Label24.AutoSize = False
        Me.Label24.Text = "Other State:"
        Me.Label24.Location = New System.Drawing.Point(8, 179)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(92, 13)
        '
        'cboAltState
        '
        Me.cboAltState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAltState.Location = New System.Drawing.Point(103, 176)
        Me.cboAltState.Name = "cboAltState"
        Me.cboAltState.Size = New System.Drawing.Size(120, 20)
        Me.cboAltState.TabIndex = 9
        '
        'Label25
        '
        Me.Label25.AutoSize = False
        Me.Label25.Text = "Other Zip:"
        Me.Label25.Location = New System.Drawing.Point(233, 179)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(92, 13)
        '
        'txtAltZip
        '
        Me.txtAltZip.MaxLength = 50
        Me.txtAltZip.Location = New System.Drawing.Point(328, 176)
        Me.txtAltZip.Name = "txtAltZip"
        Me.txtAltZip.Size = New System.Drawing.Size(120, 20)
        Me.txtAltZip.TabIndex = 10
        '
        'chkAltInCityLimits
        '
        Me.chkAltInCityLimits.Text = "Other address inside city limits"
        Me.chkAltInCityLimits.UseVisualStyleBackColor = True
        Me.chkAltInCityLimits.Location = New System.Drawing.Point(103, 202)
        Me.chkAltInCityLimits.Name = "chkAltInCityLimits"
        Me.chkAltInCityLimits.Size = New System.Drawing.Size(250, 20)
        Me.chkAltInCityLimits.TabIndex = 11
        '
        'grpPrevious
        '
        Me.grpPrevious.Controls.Add(Me.Label26)
        Me.grpPrevious.Controls.Add(Me.txtMarriageCount)
        Me.grpPrevious.Controls.Add(Me.Label27)
        Me.grpPrevious.Controls.Add(Me.cboEndReason)
        Me.grpPrevious.Controls.Add(Me.Label28)
        Me.grpPrevious.Controls.Add(Me.txtDateEnded)
        Me.grpPrevious.Controls.Add(Me.Label29)
        Me.grpPrevious.Controls.Add(Me.txtCourtType)
        Me.grpPrevious.Controls.Add(Me.Label30)
        Me.grpPrevious.Controls.Add(Me.txtPrevLocation)
        Me.grpPrevious.TabStop = False
        Me.grpPrevious.Text = "Previous Marriage"
        Me.grpPrevious.Location = New System.Drawing.Point(6, 252)
        Me.grpPrevious.Name = "grpPrevious"
        Me.grpPrevious.Size = New System.Drawing.Size(460, 160)
        Me.grpPrevious.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = False
        Me.Label26.Text = "This Marriage #:"
        Me.Label26.Location = New System.Drawing.Point(8, 23)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(92, 13)
        '
        'txtMarriageCount
        '
        Me.txtMarriageCount.MaxLength = 3
        Me.txtMarriageCount.Location = New System.Drawing.Point(103, 20)
        Me.txtMarriageCount.Name = "txtMarriageCount"
        Me.txtMarriageCount.Size = New System.Drawing.Size(120, 20)
        Me.txtMarriageCount.TabIndex = 0
        '
        'Label27
        '
        Me.Label27.AutoSize = False
        Me.Label27.Text = "Ended By:"
        Me.Label27.Location = New System.Drawing.Point(233, 23)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(92, 13)
        '
        'cboEndReason
        '
        Me.cboEndReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEndReason.Location = New System.Drawing.Point(328, 20)
        Me.cboEndReason.Name = "cboEndReason"
        Me.cboEndReason.Size = New System.Drawing.Size(120, 20)
        Me.cboEndReason.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = False
        Me.Label28.Text = "Date Ended:"
        Me.Label28.Location = New System.Drawing.Point(8, 49)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(92, 13)
        '
        'txtDateEnded
        '
        Me.txtDateEnded.MaxLength = 20
        Me.txtDateEnded.Location = New System.Drawing.Point(103, 46)
        Me.txtDateEnded.Name = "txtDateEnded"
        Me.txtDateEnded.Size = New System.Drawing.Size(120, 20)
        Me.txtDateEnded.TabIndex = 2
        '
        'Label29
        '
        Me.Label29.AutoSize = False
        Me.Label29.Text = "Court Type:"
        Me.Label29.Location = New System.Drawing.Point(233, 49)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(92, 13)
        '
        'txtCourtType
        '
        Me.txtCourtType.MaxLength = 50
        Me.txtCourtType.Location = New System.Drawing.Point(328, 46)
        Me.txtCourtType.Name = "txtCourtType"
        Me.txtCourtType.Size = New System.Drawing.Size(120, 20)
        Me.txtCourtType.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.AutoSize = False
        Me.Label30.Text = "Where:"
        Me.Label30.Location = New System.Drawing.Point(8, 75)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(92, 13)
        '
        'txtPrevLocation
        '
        Me.txtPrevLocation.MaxLength = 150
        Me.txtPrevLocation.Location = New System.Drawing.Point(103, 72)
        Me.txtPrevLocation.Name = "txtPrevLocation"
        Me.txtPrevLocation.Size = New System.Drawing.Size(345, 20)
        Me.txtPrevLocation.TabIndex = 4
        '
        'grpParents
        '
        Me.grpParents.Controls.Add(Me.Label31)
        Me.grpParents.Controls.Add(Me.txtFatherFirst)
        Me.grpParents.Controls.Add(Me.Label32)
        Me.grpParents.Controls.Add(Me.txtFatherLast)
        Me.grpParents.Controls.Add(Me.Label33)
        Me.grpParents.Controls.Add(Me.txtFatherMiddle)
        Me.grpParents.Controls.Add(Me.Label34)
        Me.grpParents.Controls.Add(Me.txtFatherBirthplace)
        Me.grpParents.Controls.Add(Me.Label35)
        Me.grpParents.Controls.Add(Me.txtMotherFirst)
        Me.grpParents.Controls.Add(Me.Label36)
        Me.grpParents.Controls.Add(Me.txtMotherLast)
        Me.grpParents.Controls.Add(Me.Label37)
        Me.grpParents.Controls.Add(Me.txtMotherMiddle)
        Me.grpParents.Controls.Add(Me.Label38)
        Me.grpParents.Controls.Add(Me.txtMotherMaiden)
        Me.grpParents.Controls.Add(Me.Label39)
        Me.grpParents.Controls.Add(Me.txtMotherBirthplace)
        Me.grpParents.TabStop = False
        Me.grpParents.Text = "Parents"
        Me.grpParents.Location = New System.Drawing.Point(472, 252)
        Me.grpParents.Name = "grpParents"
        Me.grpParents.Size = New System.Drawing.Size(460, 160)
        Me.grpParents.TabIndex = 3
        '
        'Label31
        '
        Me.Label31.AutoSize = False
        Me.Label31.Text = "Father First:"
        Me.Label31.Location = New System.Drawing.Point(8, 23)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(92, 13)
        '
        'txtFatherFirst
        '
        Me.txtFatherFirst.MaxLength = 50
        Me.txtFatherFirst.Location = New System.Drawing.Point(103, 20)
        Me.txtFatherFirst.Name = "txtFatherFirst"
        Me.txtFatherFirst.Size = New System.Drawing.Size(120, 20)
        Me.txtFatherFirst.TabIndex = 0
        '
        'Label32
        '
        Me.Label32.AutoSize = False
        Me.Label32.Text = "Father Last:"
        Me.Label32.Location = New System.Drawing.Point(233, 23)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(92, 13)
        '
        'txtFatherLast
        '
        Me.txtFatherLast.MaxLength = 50
        Me.txtFatherLast.Location = New System.Drawing.Point(328, 20)
        Me.txtFatherLast.Name = "txtFatherLast"
        Me.txtFatherLast.Size = New System.Drawing.Size(120, 20)
        Me.txtFatherLast.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.AutoSize = False
        Me.Label33.Text = "Father Middle:"
        Me.Label33.Location = New System.Drawing.Point(8, 49)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(92, 13)
        '
        'txtFatherMiddle
        '
        Me.txtFatherMiddle.MaxLength = 50
        Me.txtFatherMiddle.Location = New System.Drawing.Point(103, 46)
        Me.txtFatherMiddle.Name = "txtFatherMiddle"
        Me.txtFatherMiddle.Size = New System.Drawing.Size(120, 20)
        Me.txtFatherMiddle.TabIndex = 2
        '
        'Label34
        '
        Me.Label34.AutoSize = False
        Me.Label34.Text = "Father Born In:"
        Me.Label34.Location = New System.Drawing.Point(233, 49)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(92, 13)
        '
        'txtFatherBirthplace
        '
        Me.txtFatherBirthplace.MaxLength = 150
        Me.txtFatherBirthplace.Location = New System.Drawing.Point(328, 46)
        Me.txtFatherBirthplace.Name = "txtFatherBirthplace"
        Me.txtFatherBirthplace.Size = New System.Drawing.Size(120, 20)
        Me.txtFatherBirthplace.TabIndex = 3
        '
        'Label35
        '
        Me.Label35.AutoSize = False
        Me.Label35.Text = "Mother First:"
        Me.Label35.Location = New System.Drawing.Point(8, 75)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(92, 13)
        '
        'txtMotherFirst
        '
        Me.txtMotherFirst.MaxLength = 50
        Me.txtMotherFirst.Location = New System.Drawing.Point(103, 72)
        Me.txtMotherFirst.Name = "txtMotherFirst"
        Me.txtMotherFirst.Size = New System.Drawing.Size(120, 20)
        Me.txtMotherFirst.TabIndex = 4
        '
        'Label36
        '
        Me.Label36.AutoSize = False
        Me.Label36.Text = "Mother Last:"
        Me.Label36.Location = New System.Drawing.Point(233, 75)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(92, 13)
        '
        'txtMotherLast
        '
        Me.txtMotherLast.MaxLength = 50
        Me.txtMotherLast.Location = New System.Drawing.Point(328, 72)
        Me.txtMotherLast.Name = "txtMotherLast"
        Me.txtMotherLast.Size = New System.Drawing.Size(120, 20)
        Me.txtMotherLast.TabIndex = 5
        '
        'Label37
        '
        Me.Label37.AutoSize = False
        Me.Label37.Text = "Mother Middle:"
        Me.Label37.Location = New System.Drawing.Point(8, 101)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(92, 13)
        '
        'txtMotherMiddle
        '
        Me.txtMotherMiddle.MaxLength = 50
        Me.txtMotherMiddle.Location = New System.Drawing.Point(103, 98)
        Me.txtMotherMiddle.Name = "txtMotherMiddle"
        Me.txtMotherMiddle.Size = New System.Drawing.Size(120, 20)
        Me.txtMotherMiddle.TabIndex = 6
        '
        'Label38
        '
        Me.Label38.AutoSize = False
        Me.Label38.Text = "Mother Maiden:"
        Me.Label38.Location = New System.Drawing.Point(233, 101)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(92, 13)
        '
        'txtMotherMaiden
        '
        Me.txtMotherMaiden.MaxLength = 100
        Me.txtMotherMaiden.Location = New System.Drawing.Point(328, 98)
        Me.txtMotherMaiden.Name = "txtMotherMaiden"
        Me.txtMotherMaiden.Size = New System.Drawing.Size(120, 20)
        Me.txtMotherMaiden.TabIndex = 7
        '
        'Label39
        '
        Me.Label39.AutoSize = False
        Me.Label39.Text = "Mother Born In:"
        Me.Label39.Location = New System.Drawing.Point(8, 127)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(92, 13)
        '
        'txtMotherBirthplace
        '
        Me.txtMotherBirthplace.MaxLength = 150
        Me.txtMotherBirthplace.Location = New System.Drawing.Point(103, 124)
        Me.txtMotherBirthplace.Name = "txtMotherBirthplace"
        Me.txtMotherBirthplace.Size = New System.Drawing.Size(345, 20)
        Me.txtMotherBirthplace.TabIndex = 8
        '
        'MarriagePartyControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpApplicant)
        Me.Controls.Add(Me.grpResidence)
        Me.Controls.Add(Me.grpPrevious)
        Me.Controls.Add(Me.grpParents)
        Me.Name = "MarriagePartyControl"
        Me.Size = New System.Drawing.Size(940, 416)
        Me.grpParents.ResumeLayout(False)
        Me.grpParents.PerformLayout()
        Me.grpPrevious.ResumeLayout(False)
        Me.grpPrevious.PerformLayout()
        Me.grpResidence.ResumeLayout(False)
        Me.grpResidence.PerformLayout()
        Me.grpApplicant.ResumeLayout(False)
        Me.grpApplicant.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpApplicant As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMaidenName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBirthName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSSN As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDOB As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblAge As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboPobState As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBirthplace As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboRace As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtEducation As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCollege As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboProof As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtProofDescription As System.Windows.Forms.TextBox
    Friend WithEvents grpResidence As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCounty As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents chkInCityLimits As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtAltStreet As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtAltCity As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtAltCounty As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboAltState As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtAltZip As System.Windows.Forms.TextBox
    Friend WithEvents chkAltInCityLimits As System.Windows.Forms.CheckBox
    Friend WithEvents grpPrevious As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtMarriageCount As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboEndReason As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtDateEnded As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtCourtType As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtPrevLocation As System.Windows.Forms.TextBox
    Friend WithEvents grpParents As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtFatherFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtFatherLast As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtFatherMiddle As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtFatherBirthplace As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtMotherFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtMotherLast As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtMotherMiddle As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtMotherMaiden As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtMotherBirthplace As System.Windows.Forms.TextBox
End Class
End Namespace
