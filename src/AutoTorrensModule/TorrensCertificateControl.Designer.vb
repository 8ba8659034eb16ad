Namespace AutoTorrensModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TorrensCertificateControl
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
        Me.grpCertificate = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtVolume = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPage = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFileNumber = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDeedNumber = New System.Windows.Forms.TextBox
        Me.btnFindDeed = New System.Windows.Forms.Button
        Me.lnkRecordedDocument = New System.Windows.Forms.LinkLabel
        Me.lnkDeed = New System.Windows.Forms.LinkLabel
        Me.grpOwner = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtOwnerName = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtOwnerAddress = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtOwnerCity = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtOwnerCounty = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboOwnerState = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtOwnerZip = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtOwnerType = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboConsiderationType = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtConsideration = New System.Windows.Forms.TextBox
        Me.grpTransfers = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtFromNumber = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtTransferDate = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtFromBook = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtFromPage = New System.Windows.Forms.TextBox
        Me.btnTransfer = New System.Windows.Forms.Button
        Me.lvwTransfers = New System.Windows.Forms.ListView
        Me.btnRemoveTransfer = New System.Windows.Forms.Button
        Me.grpLegal = New System.Windows.Forms.GroupBox
        Me.txtLegal = New System.Windows.Forms.TextBox
        Me.grpNotes = New System.Windows.Forms.GroupBox
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.grpMemorials = New System.Windows.Forms.GroupBox
        Me.dgvMemorials = New System.Windows.Forms.DataGridView
        Me.btnAddMemorial = New System.Windows.Forms.Button
        Me.btnEditMemorial = New System.Windows.Forms.Button
        Me.btnRemoveMemorial = New System.Windows.Forms.Button
        Me.btnOpenMemorialDocument = New System.Windows.Forms.Button
        Me.grpCertificate.SuspendLayout()
        Me.grpOwner.SuspendLayout()
        Me.grpTransfers.SuspendLayout()
        Me.grpLegal.SuspendLayout()
        Me.grpNotes.SuspendLayout()
        Me.grpMemorials.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCertificate
        '
        Me.grpCertificate.Controls.Add(Me.Label1)
        Me.grpCertificate.Controls.Add(Me.txtNumber)
        Me.grpCertificate.Controls.Add(Me.Label2)
        Me.grpCertificate.Controls.Add(Me.txtDate)
        Me.grpCertificate.Controls.Add(Me.Label3)
        Me.grpCertificate.Controls.Add(Me.cboType)
        Me.grpCertificate.Controls.Add(Me.Label4)
        Me.grpCertificate.Controls.Add(Me.lblStatus)
        Me.grpCertificate.Controls.Add(Me.Label5)
        Me.grpCertificate.Controls.Add(Me.txtVolume)
        Me.grpCertificate.Controls.Add(Me.Label6)
        Me.grpCertificate.Controls.Add(Me.txtPage)
        Me.grpCertificate.Controls.Add(Me.Label7)
        Me.grpCertificate.Controls.Add(Me.txtFileNumber)
        Me.grpCertificate.Controls.Add(Me.Label8)
        Me.grpCertificate.Controls.Add(Me.txtDeedNumber)
        Me.grpCertificate.Controls.Add(Me.btnFindDeed)
        Me.grpCertificate.Controls.Add(Me.lnkRecordedDocument)
        Me.grpCertificate.Controls.Add(Me.lnkDeed)
        Me.grpCertificate.TabStop = False
        Me.grpCertificate.Text = "Certificate"
        Me.grpCertificate.Location = New System.Drawing.Point(6, 6)
        Me.grpCertificate.Name = "grpCertificate"
        Me.grpCertificate.Size = New System.Drawing.Size(490, 160)
        Me.grpCertificate.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Text = "Number:"
        Me.Label1.Location = New System.Drawing.Point(8, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        '
        'txtNumber
        '
        Me.txtNumber.MaxLength = 50
        Me.txtNumber.Location = New System.Drawing.Point(98, 20)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(140, 20)
        Me.txtNumber.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = False
        Me.Label2.Text = "Certificate Date:"
        Me.Label2.Location = New System.Drawing.Point(248, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        '
        'txtDate
        '
        Me.txtDate.MaxLength = 25
        Me.txtDate.Location = New System.Drawing.Point(338, 20)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(140, 20)
        Me.txtDate.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = False
        Me.Label3.Text = "Type:"
        Me.Label3.Location = New System.Drawing.Point(8, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Location = New System.Drawing.Point(98, 46)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(140, 20)
        Me.cboType.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = False
        Me.Label4.Text = "Status:"
        Me.Label4.Location = New System.Drawing.Point(248, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = False
        Me.lblStatus.Location = New System.Drawing.Point(338, 46)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(140, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = False
        Me.Label5.Text = "Volume:"
        Me.Label5.Location = New System.Drawing.Point(8, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        '
        'txtVolume
        '
        Me.txtVolume.MaxLength = 20
        Me.txtVolume.Location = New System.Drawing.Point(98, 72)
        Me.txtVolume.Name = "txtVolume"
        Me.txtVolume.Size = New System.Drawing.Size(140, 20)
        Me.txtVolume.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = False
        Me.Label6.Text = "Page:"
        Me.Label6.Location = New System.Drawing.Point(248, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 13)
        '
        'txtPage
        '
        Me.txtPage.MaxLength = 20
        Me.txtPage.Location = New System.Drawing.Point(338, 72)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(140, 20)
        Me.txtPage.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = False
        Me.Label7.Text = "File Number:"
        Me.Label7.Location = New System.Drawing.Point(8, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 13)
        '
        'txtFileNumber
        '
        Me.txtFileNumber.MaxLength = 20
        Me.txtFileNumber.Location = New System.Drawing.Point(98, 98)
        Me.txtFileNumber.Name = "txtFileNumber"
        Me.txtFileNumber.Size = New System.Drawing.Size(140, 20)
        Me.txtFileNumber.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = False
        Me.Label8.Text = "Deed Number:"
        Me.Label8.Location = New System.Drawing.Point(248, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        '
        'txtDeedNumber
        '
        Me.txtDeedNumber.MaxLength = 20
        Me.txtDeedNumber.Location = New System.Drawing.Point(338, 98)
        Me.txtDeedNumber.Name = "txtDeedNumber"
        Me.txtDeedNumber.Size = New System.Drawing.Size(94, 20)
        Me.txtDeedNumber.TabIndex = 6
        '
        'btnFindDeed
        '
        Me.btnFindDeed.Text = "Find"
        Me.btnFindDeed.UseVisualStyleBackColor = True
        Me.btnFindDeed.Location = New System.Drawing.Point(436, 97)
        Me.btnFindDeed.Name = "btnFindDeed"
        Me.btnFindDeed.Size = New System.Drawing.Size(44, 22)
        Me.btnFindDeed.TabIndex = 7
        '
        'lnkRecordedDocument
        '
        Me.lnkRecordedDocument.Enabled = False
        Me.lnkRecordedDocument.Text = "Recorded document"
        Me.lnkRecordedDocument.Location = New System.Drawing.Point(98, 127)
        Me.lnkRecordedDocument.Name = "lnkRecordedDocument"
        Me.lnkRecordedDocument.Size = New System.Drawing.Size(140, 17)
        Me.lnkRecordedDocument.TabIndex = 8
        '
        'lnkDeed
        '
        Me.lnkDeed.Enabled = False
        Me.lnkDeed.Text = "Open deed"
        Me.lnkDeed.Location = New System.Drawing.Point(338, 127)
        Me.lnkDeed.Name = "lnkDeed"
        Me.lnkDeed.Size = New System.Drawing.Size(140, 17)
        Me.lnkDeed.TabIndex = 9
        '
        'grpOwner
        '
        Me.grpOwner.Controls.Add(Me.Label9)
        Me.grpOwner.Controls.Add(Me.txtOwnerName)
        Me.grpOwner.Controls.Add(Me.Label10)
        Me.grpOwner.Controls.Add(Me.txtOwnerAddress)
        Me.grpOwner.Controls.Add(Me.Label11)
        Me.grpOwner.Controls.Add(Me.txtOwnerCity)
        Me.grpOwner.Controls.Add(Me.Label12)
        Me.grpOwner.Controls.Add(Me.txtOwnerCounty)
        Me.grpOwner.Controls.Add(Me.Label13)
        Me.grpOwner.Controls.Add(Me.cboOwnerState)
        Me.grpOwner.Controls.Add(Me.Label14)
        Me.grpOwner.Controls.Add(Me.txtOwnerZip)
        Me.grpOwner.Controls.Add(Me.Label15)
        Me.grpOwner.Controls.Add(Me.txtOwnerType)
        Me.grpOwner.Controls.Add(Me.Label16)
        Me.grpOwner.Controls.Add(Me.cboConsiderationType)
        Me.grpOwner.Controls.Add(Me.Label17)
        Me.grpOwner.Controls.Add(Me.txtConsideration)
        Me.grpOwner.TabStop = False
        Me.grpOwner.Text = "Owner"
        Me.grpOwner.Location = New System.Drawing.Point(6, 172)
        Me.grpOwner.Name = "grpOwner"
        Me.grpOwner.Size = New System.Drawing.Size(490, 186)
        Me.grpOwner.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = False
        Me.Label9.Text = "Owner Name:"
        Me.Label9.Location = New System.Drawing.Point(8, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        '
        'txtOwnerName
        '
        Me.txtOwnerName.MaxLength = 250
        Me.txtOwnerName.Location = New System.Drawing.Point(98, 20)
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.Size = New System.Drawing.Size(380, 20)
        Me.txtOwnerName.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = False
        Me.Label10.Text = "Address:"
        Me.Label10.Location = New System.Drawing.Point(8, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 13)
        '
        'txtOwnerAddress
        '
        Me.txtOwnerAddress.MaxLength = 150
        Me.txtOwnerAddress.Location = New System.Drawing.Point(98, 46)
        Me.txtOwnerAddress.Name = "txtOwnerAddress"
        Me.txtOwnerAddress.Size = New System.Drawing.Size(380, 20)
        Me.txtOwnerAddress.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = False
        Me.Label11.Text = "City:"
        Me.Label11.Location = New System.Drawing.Point(8, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        '
        'txtOwnerCity
        '
        Me.txtOwnerCity.MaxLength = 50
        Me.txtOwnerCity.Location = New System.Drawing.Point(98, 72)
        Me.txtOwnerCity.Name = "txtOwnerCity"
        Me.txtOwnerCity.Size = New System.Drawing.Size(140, 20)
        Me.txtOwnerCity.TabIndex = 2
        '
        'Label12
        '
        Me.Label12.AutoSize = False
        Me.Label12.Text = "County:"
        Me.Label12.Location = New System.Drawing.Point(248, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 13)
        '
        'txtOwnerCounty
        '
        Me.txtOwnerCounty.MaxLength = 50
        Me.txtOwnerCounty.Location = New System.Drawing.Point(338, 72)
        Me.txtOwnerCounty.Name = "txtOwnerCounty"
        Me.txtOwnerCounty.Size = New System.Drawing.Size(140, 20)
        Me.txtOwnerCounty.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = False
        Me.Label13.Text = "State:"
        Me.Label13.Location = New System.Drawing.Point(8, 101)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(87, 13)
        '
        'cboOwnerState
        '
        Me.cboOwnerState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwnerState.Location = New System.Drawing.Point(98, 98)
        Me.cboOwnerState.Name = "cboOwnerState"
        Me.cboOwnerState.Size = New System.Drawing.Size(140, 20)
        Me.cboOwnerState.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = False
        Me.Label14.Text = "Zip:"
        Me.Label14.Location = New System.Drawing.Point(248, 101)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 13)
        '
        'txtOwnerZip
        '
        Me.txtOwnerZip.MaxLength = 30
        Me.txtOwnerZip.Location = New System.Drawing.Point(338, 98)
        Me.txtOwnerZip.Name = "txtOwnerZip"
        Me.txtOwnerZip.Size = New System.Drawing.Size(140, 20)
        Me.txtOwnerZip.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = False
        Me.Label15.Text = "Owner Type:"
        Me.Label15.Location = New System.Drawing.Point(8, 127)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 13)
        '
        'txtOwnerType
        '
        Me.txtOwnerType.MaxLength = 50
        Me.txtOwnerType.Location = New System.Drawing.Point(98, 124)
        Me.txtOwnerType.Name = "txtOwnerType"
        Me.txtOwnerType.Size = New System.Drawing.Size(140, 20)
        Me.txtOwnerType.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.AutoSize = False
        Me.Label16.Text = "Consideration:"
        Me.Label16.Location = New System.Drawing.Point(8, 153)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 13)
        '
        'cboConsiderationType
        '
        Me.cboConsiderationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConsiderationType.Location = New System.Drawing.Point(98, 150)
        Me.cboConsiderationType.Name = "cboConsiderationType"
        Me.cboConsiderationType.Size = New System.Drawing.Size(140, 20)
        Me.cboConsiderationType.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = False
        Me.Label17.Text = "Amount:"
        Me.Label17.Location = New System.Drawing.Point(248, 153)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 13)
        '
        'txtConsideration
        '
        Me.txtConsideration.MaxLength = 20
        Me.txtConsideration.Location = New System.Drawing.Point(338, 150)
        Me.txtConsideration.Name = "txtConsideration"
        Me.txtConsideration.Size = New System.Drawing.Size(140, 20)
        Me.txtConsideration.TabIndex = 8
        '
        'grpTransfers
        '
        Me.grpTransfers.Controls.Add(Me.Label18)
        Me.grpTransfers.Controls.Add(Me.txtFromNumber)
        Me.grpTransfers.Controls.Add(Me.Label19)
        Me.grpTransfers.Controls.Add(Me.txtTransferDate)
        Me.grpTransfers.Controls.Add(Me.Label20)
        Me.grpTransfers.Controls.Add(Me.txtFromBook)
        Me.grpTransfers.Controls.Add(Me.Label21)
        Me.grpTransfers.Controls.Add(Me.txtFromPage)
        Me.grpTransfers.Controls.Add(Me.btnTransfer)
        Me.grpTransfers.Controls.Add(Me.lvwTransfers)
        Me.grpTransfers.Controls.Add(Me.btnRemoveTransfer)
        Me.grpTransfers.TabStop = False
        Me.grpTransfers.Text = "Transferred From"
        Me.grpTransfers.Location = New System.Drawing.Point(6, 364)
        Me.grpTransfers.Name = "grpTransfers"
        Me.grpTransfers.Size = New System.Drawing.Size(490, 200)
        Me.grpTransfers.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.AutoSize = False
        Me.Label18.Text = "Certificate #:"
        Me.Label18.Location = New System.Drawing.Point(8, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 13)
        '
        'txtFromNumber
        '
        Me.txtFromNumber.MaxLength = 150
        Me.txtFromNumber.Location = New System.Drawing.Point(98, 20)
        Me.txtFromNumber.Name = "txtFromNumber"
        Me.txtFromNumber.Size = New System.Drawing.Size(140, 20)
        Me.txtFromNumber.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.AutoSize = False
        Me.Label19.Text = "Transfer Date:"
        Me.Label19.Location = New System.Drawing.Point(248, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 13)
        '
        'txtTransferDate
        '
        Me.txtTransferDate.MaxLength = 25
        Me.txtTransferDate.Location = New System.Drawing.Point(338, 20)
        Me.txtTransferDate.Name = "txtTransferDate"
        Me.txtTransferDate.Size = New System.Drawing.Size(140, 20)
        Me.txtTransferDate.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.AutoSize = False
        Me.Label20.Text = "Volume:"
        Me.Label20.Location = New System.Drawing.Point(8, 49)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 13)
        '
        'txtFromBook
        '
        Me.txtFromBook.MaxLength = 30
        Me.txtFromBook.Location = New System.Drawing.Point(98, 46)
        Me.txtFromBook.Name = "txtFromBook"
        Me.txtFromBook.Size = New System.Drawing.Size(140, 20)
        Me.txtFromBook.TabIndex = 2
        '
        'Label21
        '
        Me.Label21.AutoSize = False
        Me.Label21.Text = "Page:"
        Me.Label21.Location = New System.Drawing.Point(248, 49)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(87, 13)
        '
        'txtFromPage
        '
        Me.txtFromPage.MaxLength = 10
        Me.txtFromPage.Location = New System.Drawing.Point(338, 46)
        Me.txtFromPage.Name = "txtFromPage"
        Me.txtFromPage.Size = New System.Drawing.Size(140, 20)
        Me.txtFromPage.TabIndex = 3
        '
        'btnTransfer
        '
        Me.btnTransfer.Text = "Transfer From..."
        Me.btnTransfer.UseVisualStyleBackColor = True
        Me.btnTransfer.Location = New System.Drawing.Point(338, 71)
        Me.btnTransfer.Name = "btnTransfer"
        Me.btnTransfer.Size = New System.Drawing.Size(140, 23)
        Me.btnTransfer.TabIndex = 4
        '
        'lvwTransfers
        '
        Me.lvwTransfers.FullRowSelect = True
        Me.lvwTransfers.HideSelection = False
        Me.lvwTransfers.MultiSelect = False
        Me.lvwTransfers.UseCompatibleStateImageBehavior = False
        Me.lvwTransfers.View = System.Windows.Forms.View.Details
        Me.lvwTransfers.Location = New System.Drawing.Point(8, 102)
        Me.lvwTransfers.Name = "lvwTransfers"
        Me.lvwTransfers.Size = New System.Drawing.Size(390, 90)
        Me.lvwTransfers.TabIndex = 5
        '
        'btnRemoveTransfer
        '
        Me.btnRemoveTransfer.Text = "Remove"
        Me.btnRemoveTransfer.UseVisualStyleBackColor = True
        Me.btnRemoveTransfer.Location = New System.Drawing.Point(404, 102)
        Me.btnRemoveTransfer.Name = "btnRemoveTransfer"
        Me.btnRemoveTransfer.Size = New System.Drawing.Size(78, 23)
        Me.btnRemoveTransfer.TabIndex = 6
        '
        'grpLegal
        '
        Me.grpLegal.Controls.Add(Me.txtLegal)
        Me.grpLegal.TabStop = False
        Me.grpLegal.Text = "Legal Description"
        Me.grpLegal.Location = New System.Drawing.Point(502, 6)
        Me.grpLegal.Name = "grpLegal"
        Me.grpLegal.Size = New System.Drawing.Size(492, 160)
        Me.grpLegal.TabIndex = 3
        '
        'txtLegal
        '
        Me.txtLegal.Multiline = True
        Me.txtLegal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLegal.Location = New System.Drawing.Point(8, 20)
        Me.txtLegal.Name = "txtLegal"
        Me.txtLegal.Size = New System.Drawing.Size(476, 132)
        Me.txtLegal.TabIndex = 0
        '
        'grpNotes
        '
        Me.grpNotes.Controls.Add(Me.txtNotes)
        Me.grpNotes.TabStop = False
        Me.grpNotes.Text = "Notes"
        Me.grpNotes.Location = New System.Drawing.Point(502, 172)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Size = New System.Drawing.Size(492, 100)
        Me.grpNotes.TabIndex = 4
        '
        'txtNotes
        '
        Me.txtNotes.Multiline = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Location = New System.Drawing.Point(8, 20)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(476, 72)
        Me.txtNotes.TabIndex = 0
        '
        'grpMemorials
        '
        Me.grpMemorials.Controls.Add(Me.dgvMemorials)
        Me.grpMemorials.Controls.Add(Me.btnAddMemorial)
        Me.grpMemorials.Controls.Add(Me.btnEditMemorial)
        Me.grpMemorials.Controls.Add(Me.btnRemoveMemorial)
        Me.grpMemorials.Controls.Add(Me.btnOpenMemorialDocument)
        Me.grpMemorials.TabStop = False
        Me.grpMemorials.Text = "Memorials"
        Me.grpMemorials.Location = New System.Drawing.Point(502, 278)
        Me.grpMemorials.Name = "grpMemorials"
        Me.grpMemorials.Size = New System.Drawing.Size(492, 286)
        Me.grpMemorials.TabIndex = 5
        '
        'dgvMemorials
        '
        Me.dgvMemorials.AllowUserToAddRows = False
        Me.dgvMemorials.AllowUserToDeleteRows = False
        Me.dgvMemorials.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvMemorials.MultiSelect = False
        Me.dgvMemorials.ReadOnly = True
        Me.dgvMemorials.RowHeadersVisible = False
        Me.dgvMemorials.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMemorials.Location = New System.Drawing.Point(8, 20)
        Me.dgvMemorials.Name = "dgvMemorials"
        Me.dgvMemorials.Size = New System.Drawing.Size(476, 226)
        Me.dgvMemorials.TabIndex = 0
        '
        'btnAddMemorial
        '
        Me.btnAddMemorial.Text = "Add"
        Me.btnAddMemorial.UseVisualStyleBackColor = True
        Me.btnAddMemorial.Location = New System.Drawing.Point(8, 254)
        Me.btnAddMemorial.Name = "btnAddMemorial"
        Me.btnAddMemorial.Size = New System.Drawing.Size(75, 23)
        Me.btnAddMemorial.TabIndex = 1
        '
        'btnEditMemorial
        '
        Me.btnEditMemorial.Text = "Edit"
        Me.btnEditMemorial.UseVisualStyleBackColor = True
        Me.btnEditMemorial.Location = New System.Drawing.Point(89, 254)
        Me.btnEditMemorial.Name = "btnEditMemorial"
        Me.btnEditMemorial.Size = New System.Drawing.Size(75, 23)
        Me.btnEditMemorial.TabIndex = 2
        '
        'btnRemoveMemorial
        '
        Me.btnRemoveMemorial.Text = "Remove"
        Me.btnRemoveMemorial.UseVisualStyleBackColor = True
        Me.btnRemoveMemorial.Location = New System.Drawing.Point(170, 254)
        Me.btnRemoveMemorial.Name = "btnRemoveMemorial"
        Me.btnRemoveMemorial.Size = New System.Drawing.Size(75, 23)
        Me.btnRemoveMemorial.TabIndex = 3
        '
        'btnOpenMemorialDocument
        '
        Me.btnOpenMemorialDocument.Text = "Open Document"
        Me.btnOpenMemorialDocument.UseVisualStyleBackColor = True
        Me.btnOpenMemorialDocument.Location = New System.Drawing.Point(364, 254)
        Me.btnOpenMemorialDocument.Name = "btnOpenMemorialDocument"
        Me.btnOpenMemorialDocument.Size = New System.Drawing.Size(120, 23)
        Me.btnOpenMemorialDocument.TabIndex = 4
        '
        'TorrensCertificateControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpCertificate)
        Me.Controls.Add(Me.grpOwner)
        Me.Controls.Add(Me.grpTransfers)
        Me.Controls.Add(Me.grpLegal)
        Me.Controls.Add(Me.grpNotes)
        Me.Controls.Add(Me.grpMemorials)
        Me.Name = "TorrensCertificateControl"
        Me.Size = New System.Drawing.Size(1000, 570)
        Me.grpMemorials.ResumeLayout(False)
        Me.grpMemorials.PerformLayout()
        Me.grpNotes.ResumeLayout(False)
        Me.grpNotes.PerformLayout()
        Me.grpLegal.ResumeLayout(False)
        Me.grpLegal.PerformLayout()
        Me.grpTransfers.ResumeLayout(False)
        Me.grpTransfers.PerformLayout()
        Me.grpOwner.ResumeLayout(False)
        Me.grpOwner.PerformLayout()
        Me.grpCertificate.ResumeLayout(False)
        Me.grpCertificate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpCertificate As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtVolume As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPage As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFileNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDeedNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnFindDeed As System.Windows.Forms.Button
    Friend WithEvents lnkRecordedDocument As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDeed As System.Windows.Forms.LinkLabel
    Friend WithEvents grpOwner As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerCity As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerCounty As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboOwnerState As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerZip As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerType As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboConsiderationType As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtConsideration As System.Windows.Forms.TextBox
    Friend WithEvents grpTransfers As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtFromNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtTransferDate As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtFromBook As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFromPage As System.Windows.Forms.TextBox
    Friend WithEvents btnTransfer As System.Windows.Forms.Button
    Friend WithEvents lvwTransfers As System.Windows.Forms.ListView
    Friend WithEvents btnRemoveTransfer As System.Windows.Forms.Button
    Friend WithEvents grpLegal As System.Windows.Forms.GroupBox
    Friend WithEvents txtLegal As System.Windows.Forms.TextBox
    Friend WithEvents grpNotes As System.Windows.Forms.GroupBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents grpMemorials As System.Windows.Forms.GroupBox
    Friend WithEvents dgvMemorials As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddMemorial As System.Windows.Forms.Button
    Friend WithEvents btnEditMemorial As System.Windows.Forms.Button
    Friend WithEvents btnRemoveMemorial As System.Windows.Forms.Button
    Friend WithEvents btnOpenMemorialDocument As System.Windows.Forms.Button
End Class
End Namespace
