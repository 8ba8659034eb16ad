Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintImage))
        Me.radOriginal = New System.Windows.Forms.RadioButton()
        Me.radFitToPage = New System.Windows.Forms.RadioButton()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtFromPage = New System.Windows.Forms.TextBox()
        Me.radPageRange = New System.Windows.Forms.RadioButton()
        Me.radAllPages = New System.Windows.Forms.RadioButton()
        Me.radCurrentPage = New System.Windows.Forms.RadioButton()
        Me.dlgPrint = New System.Windows.Forms.PrintDialog()
        Me.cboPrinters = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboAlignOddPages = New System.Windows.Forms.ComboBox()
        Me.cboAlignEvenPages = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GradientCaption1 = New Ascend.Windows.Forms.GradientCaption()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlContainer = New Ascend.Windows.Forms.GradientPanel()
        Me.chkIncludePrivate = New System.Windows.Forms.CheckBox()
        Me.chkIncludeExtra = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GradientCaption3 = New Ascend.Windows.Forms.GradientCaption()
        Me.imgPrintArea = New Atalasoft.Imaging.WinControls.WorkspaceViewer()
        Me.txtCustomSize = New System.Windows.Forms.TextBox()
        Me.radCustomZoom = New System.Windows.Forms.RadioButton()
        Me.linkAdvanced = New System.Windows.Forms.LinkLabel()
        Me.chkMirrorLeftRight = New System.Windows.Forms.CheckBox()
        Me.GradientCaption6 = New Ascend.Windows.Forms.GradientCaption()
        Me.chkMirrorTopBottom = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.numRightMargin = New System.Windows.Forms.NumericUpDown()
        Me.numCopies = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GradientCaption5 = New Ascend.Windows.Forms.GradientCaption()
        Me.numLeftMargin = New System.Windows.Forms.NumericUpDown()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkPageArea = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.numBottomMargin = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.numTopMargin = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.capScaleImages = New Ascend.Windows.Forms.GradientCaption()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboPaperSize = New System.Windows.Forms.ComboBox()
        Me.GradientCaption2 = New Ascend.Windows.Forms.GradientCaption()
        Me.GradientCaption4 = New Ascend.Windows.Forms.GradientCaption()
        Me.btnMore = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlContainer.SuspendLayout()
        CType(Me.numRightMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLeftMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.numBottomMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTopMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'radOriginal
        '
        Me.radOriginal.AutoSize = True
        Me.radOriginal.Checked = True
        Me.radOriginal.Location = New System.Drawing.Point(115, 335)
        Me.radOriginal.Name = "radOriginal"
        Me.radOriginal.Size = New System.Drawing.Size(83, 17)
        Me.radOriginal.TabIndex = 11
        Me.radOriginal.TabStop = True
        Me.radOriginal.Text = "Original Size"
        Me.radOriginal.UseVisualStyleBackColor = True
        '
        'radFitToPage
        '
        Me.radFitToPage.AutoSize = True
        Me.radFitToPage.Location = New System.Drawing.Point(403, 335)
        Me.radFitToPage.Name = "radFitToPage"
        Me.radFitToPage.Size = New System.Drawing.Size(76, 17)
        Me.radFitToPage.TabIndex = 13
        Me.radFitToPage.Text = "Fit to Page"
        Me.radFitToPage.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(641, 548)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(803, 548)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtFromPage
        '
        Me.txtFromPage.Enabled = False
        Me.txtFromPage.Location = New System.Drawing.Point(97, 46)
        Me.txtFromPage.Name = "txtFromPage"
        Me.txtFromPage.Size = New System.Drawing.Size(87, 20)
        Me.txtFromPage.TabIndex = 4
        '
        'radPageRange
        '
        Me.radPageRange.AutoSize = True
        Me.radPageRange.Location = New System.Drawing.Point(0, 46)
        Me.radPageRange.Name = "radPageRange"
        Me.radPageRange.Size = New System.Drawing.Size(85, 17)
        Me.radPageRange.TabIndex = 2
        Me.radPageRange.Text = "Page Range"
        Me.radPageRange.UseVisualStyleBackColor = True
        '
        'radAllPages
        '
        Me.radAllPages.AutoSize = True
        Me.radAllPages.Checked = True
        Me.radAllPages.Location = New System.Drawing.Point(0, 0)
        Me.radAllPages.Name = "radAllPages"
        Me.radAllPages.Size = New System.Drawing.Size(69, 17)
        Me.radAllPages.TabIndex = 0
        Me.radAllPages.TabStop = True
        Me.radAllPages.Text = "All Pages"
        Me.radAllPages.UseVisualStyleBackColor = True
        '
        'radCurrentPage
        '
        Me.radCurrentPage.AutoSize = True
        Me.radCurrentPage.Location = New System.Drawing.Point(0, 23)
        Me.radCurrentPage.Name = "radCurrentPage"
        Me.radCurrentPage.Size = New System.Drawing.Size(87, 17)
        Me.radCurrentPage.TabIndex = 1
        Me.radCurrentPage.Text = "Current Page"
        Me.radCurrentPage.UseVisualStyleBackColor = True
        '
        'dlgPrint
        '
        Me.dlgPrint.UseEXDialog = True
        '
        'cboPrinters
        '
        Me.cboPrinters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrinters.FormattingEnabled = True
        Me.cboPrinters.Location = New System.Drawing.Point(187, 45)
        Me.cboPrinters.Name = "cboPrinters"
        Me.cboPrinters.Size = New System.Drawing.Size(269, 21)
        Me.cboPrinters.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(855, 467)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Odd Pages:"
        Me.Label1.Visible = False
        '
        'cboAlignOddPages
        '
        Me.cboAlignOddPages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlignOddPages.FormattingEnabled = True
        Me.cboAlignOddPages.Items.AddRange(New Object() {"Top", "Bottom"})
        Me.cboAlignOddPages.Location = New System.Drawing.Point(930, 464)
        Me.cboAlignOddPages.Name = "cboAlignOddPages"
        Me.cboAlignOddPages.Size = New System.Drawing.Size(79, 21)
        Me.cboAlignOddPages.TabIndex = 16
        Me.cboAlignOddPages.Visible = False
        '
        'cboAlignEvenPages
        '
        Me.cboAlignEvenPages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlignEvenPages.FormattingEnabled = True
        Me.cboAlignEvenPages.Items.AddRange(New Object() {"Top", "Bottom"})
        Me.cboAlignEvenPages.Location = New System.Drawing.Point(930, 491)
        Me.cboAlignEvenPages.Name = "cboAlignEvenPages"
        Me.cboAlignEvenPages.Size = New System.Drawing.Size(79, 21)
        Me.cboAlignEvenPages.TabIndex = 18
        Me.cboAlignEvenPages.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(855, 494)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Even Pages:"
        Me.Label2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(63, 65)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'GradientCaption1
        '
        Me.GradientCaption1.Border = New Ascend.Border(0)
        Me.GradientCaption1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientCaption1.ForeColor = System.Drawing.Color.White
        Me.GradientCaption1.GradientHighColor = System.Drawing.Color.LightSteelBlue
        Me.GradientCaption1.GradientLowColor = System.Drawing.Color.LightSteelBlue
        Me.GradientCaption1.Location = New System.Drawing.Point(99, 11)
        Me.GradientCaption1.Name = "GradientCaption1"
        Me.GradientCaption1.Size = New System.Drawing.Size(404, 24)
        Me.GradientCaption1.TabIndex = 0
        Me.GradientCaption1.Text = "Printer and paper options"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(112, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Printer:"
        '
        'pnlContainer
        '
        Me.pnlContainer.Border = New Ascend.Border(1)
        Me.pnlContainer.Controls.Add(Me.chkIncludePrivate)
        Me.pnlContainer.Controls.Add(Me.chkIncludeExtra)
        Me.pnlContainer.Controls.Add(Me.Label10)
        Me.pnlContainer.Controls.Add(Me.GradientCaption3)
        Me.pnlContainer.Controls.Add(Me.imgPrintArea)
        Me.pnlContainer.Controls.Add(Me.txtCustomSize)
        Me.pnlContainer.Controls.Add(Me.radCustomZoom)
        Me.pnlContainer.Controls.Add(Me.linkAdvanced)
        Me.pnlContainer.Controls.Add(Me.chkMirrorLeftRight)
        Me.pnlContainer.Controls.Add(Me.GradientCaption6)
        Me.pnlContainer.Controls.Add(Me.chkMirrorTopBottom)
        Me.pnlContainer.Controls.Add(Me.Label5)
        Me.pnlContainer.Controls.Add(Me.numRightMargin)
        Me.pnlContainer.Controls.Add(Me.numCopies)
        Me.pnlContainer.Controls.Add(Me.Label9)
        Me.pnlContainer.Controls.Add(Me.GradientCaption5)
        Me.pnlContainer.Controls.Add(Me.numLeftMargin)
        Me.pnlContainer.Controls.Add(Me.Panel1)
        Me.pnlContainer.Controls.Add(Me.Label8)
        Me.pnlContainer.Controls.Add(Me.numBottomMargin)
        Me.pnlContainer.Controls.Add(Me.Label7)
        Me.pnlContainer.Controls.Add(Me.numTopMargin)
        Me.pnlContainer.Controls.Add(Me.Label6)
        Me.pnlContainer.Controls.Add(Me.radOriginal)
        Me.pnlContainer.Controls.Add(Me.radFitToPage)
        Me.pnlContainer.Controls.Add(Me.capScaleImages)
        Me.pnlContainer.Controls.Add(Me.Label4)
        Me.pnlContainer.Controls.Add(Me.cboPaperSize)
        Me.pnlContainer.Controls.Add(Me.GradientCaption2)
        Me.pnlContainer.Controls.Add(Me.PictureBox1)
        Me.pnlContainer.Controls.Add(Me.Label3)
        Me.pnlContainer.Controls.Add(Me.GradientCaption1)
        Me.pnlContainer.Controls.Add(Me.cboPrinters)
        Me.pnlContainer.Location = New System.Drawing.Point(12, 12)
        Me.pnlContainer.Name = "pnlContainer"
        Me.pnlContainer.Size = New System.Drawing.Size(867, 520)
        Me.pnlContainer.TabIndex = 0
        '
        'chkIncludePrivate
        '
        Me.chkIncludePrivate.AutoSize = True
        Me.chkIncludePrivate.Location = New System.Drawing.Point(333, 161)
        Me.chkIncludePrivate.Name = "chkIncludePrivate"
        Me.chkIncludePrivate.Size = New System.Drawing.Size(132, 17)
        Me.chkIncludePrivate.TabIndex = 8
        Me.chkIncludePrivate.Text = "Include private images"
        Me.chkIncludePrivate.UseVisualStyleBackColor = True
        '
        'chkIncludeExtra
        '
        Me.chkIncludeExtra.AutoSize = True
        Me.chkIncludeExtra.Location = New System.Drawing.Point(333, 138)
        Me.chkIncludeExtra.Name = "chkIncludeExtra"
        Me.chkIncludeExtra.Size = New System.Drawing.Size(123, 17)
        Me.chkIncludeExtra.TabIndex = 7
        Me.chkIncludeExtra.Text = "Include extra images"
        Me.chkIncludeExtra.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(526, 418)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(330, 37)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Define your print region:  Select the area you want to print by drawing a box on " & _
            "the document above."
        '
        'GradientCaption3
        '
        Me.GradientCaption3.Border = New Ascend.Border(0)
        Me.GradientCaption3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientCaption3.ForeColor = System.Drawing.Color.White
        Me.GradientCaption3.GradientHighColor = System.Drawing.Color.LightSteelBlue
        Me.GradientCaption3.GradientLowColor = System.Drawing.Color.LightSteelBlue
        Me.GradientCaption3.Location = New System.Drawing.Point(529, 11)
        Me.GradientCaption3.Name = "GradientCaption3"
        Me.GradientCaption3.Size = New System.Drawing.Size(327, 24)
        Me.GradientCaption3.TabIndex = 32
        Me.GradientCaption3.Text = "Print region"
        '
        'imgPrintArea
        '
        Me.imgPrintArea.AntialiasDisplay = Atalasoft.Imaging.WinControls.AntialiasDisplayMode.ReductionOnly
        Me.imgPrintArea.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.imgPrintArea.Location = New System.Drawing.Point(529, 41)
        Me.imgPrintArea.Name = "imgPrintArea"
        Me.imgPrintArea.Selection = Nothing
        Me.imgPrintArea.Size = New System.Drawing.Size(327, 369)
        Me.imgPrintArea.TabIndex = 19
        Me.imgPrintArea.DisplayProfile = Nothing
        Me.imgPrintArea.Magnifier.BackColor = System.Drawing.Color.White
        Me.imgPrintArea.Magnifier.BorderColor = System.Drawing.Color.Black
        Me.imgPrintArea.Magnifier.Size = New System.Drawing.Size(100, 100)
        Me.imgPrintArea.OutputProfile = Nothing
        '
        'txtCustomSize
        '
        Me.txtCustomSize.Enabled = False
        Me.txtCustomSize.Location = New System.Drawing.Point(311, 334)
        Me.txtCustomSize.Name = "txtCustomSize"
        Me.txtCustomSize.Size = New System.Drawing.Size(67, 20)
        Me.txtCustomSize.TabIndex = 31
        Me.txtCustomSize.Text = "100%"
        '
        'radCustomZoom
        '
        Me.radCustomZoom.AutoSize = True
        Me.radCustomZoom.Location = New System.Drawing.Point(223, 335)
        Me.radCustomZoom.Name = "radCustomZoom"
        Me.radCustomZoom.Size = New System.Drawing.Size(86, 17)
        Me.radCustomZoom.TabIndex = 30
        Me.radCustomZoom.Text = "Custom Size:"
        Me.radCustomZoom.UseVisualStyleBackColor = True
        '
        'linkAdvanced
        '
        Me.linkAdvanced.AutoSize = True
        Me.linkAdvanced.Location = New System.Drawing.Point(426, 312)
        Me.linkAdvanced.Name = "linkAdvanced"
        Me.linkAdvanced.Size = New System.Drawing.Size(77, 13)
        Me.linkAdvanced.TabIndex = 11
        Me.linkAdvanced.TabStop = True
        Me.linkAdvanced.Text = "More options..."
        '
        'chkMirrorLeftRight
        '
        Me.chkMirrorLeftRight.AutoSize = True
        Me.chkMirrorLeftRight.Location = New System.Drawing.Point(115, 478)
        Me.chkMirrorLeftRight.Name = "chkMirrorLeftRight"
        Me.chkMirrorLeftRight.Size = New System.Drawing.Size(133, 17)
        Me.chkMirrorLeftRight.TabIndex = 29
        Me.chkMirrorLeftRight.Text = "Mirror left/right margins"
        Me.chkMirrorLeftRight.UseVisualStyleBackColor = True
        '
        'GradientCaption6
        '
        Me.GradientCaption6.Border = New Ascend.Border(0)
        Me.GradientCaption6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientCaption6.ForeColor = System.Drawing.Color.White
        Me.GradientCaption6.GradientHighColor = System.Drawing.Color.LightSteelBlue
        Me.GradientCaption6.GradientLowColor = System.Drawing.Color.LightSteelBlue
        Me.GradientCaption6.Location = New System.Drawing.Point(99, 361)
        Me.GradientCaption6.Name = "GradientCaption6"
        Me.GradientCaption6.Size = New System.Drawing.Size(404, 24)
        Me.GradientCaption6.TabIndex = 19
        Me.GradientCaption6.Text = "Page margins"
        '
        'chkMirrorTopBottom
        '
        Me.chkMirrorTopBottom.AutoSize = True
        Me.chkMirrorTopBottom.Location = New System.Drawing.Point(115, 455)
        Me.chkMirrorTopBottom.Name = "chkMirrorTopBottom"
        Me.chkMirrorTopBottom.Size = New System.Drawing.Size(146, 17)
        Me.chkMirrorTopBottom.TabIndex = 28
        Me.chkMirrorTopBottom.Text = "Mirror top/bottom margins"
        Me.chkMirrorTopBottom.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(112, 273)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Copies:"
        '
        'numRightMargin
        '
        Me.numRightMargin.DecimalPlaces = 2
        Me.numRightMargin.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numRightMargin.Location = New System.Drawing.Point(299, 421)
        Me.numRightMargin.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numRightMargin.Name = "numRightMargin"
        Me.numRightMargin.Size = New System.Drawing.Size(79, 20)
        Me.numRightMargin.TabIndex = 27
        '
        'numCopies
        '
        Me.numCopies.Location = New System.Drawing.Point(187, 271)
        Me.numCopies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numCopies.Name = "numCopies"
        Me.numCopies.Size = New System.Drawing.Size(79, 20)
        Me.numCopies.TabIndex = 10
        Me.numCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(256, 423)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Right:"
        '
        'GradientCaption5
        '
        Me.GradientCaption5.Border = New Ascend.Border(0)
        Me.GradientCaption5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientCaption5.ForeColor = System.Drawing.Color.White
        Me.GradientCaption5.GradientHighColor = System.Drawing.Color.LightSteelBlue
        Me.GradientCaption5.GradientLowColor = System.Drawing.Color.LightSteelBlue
        Me.GradientCaption5.Location = New System.Drawing.Point(99, 237)
        Me.GradientCaption5.Name = "GradientCaption5"
        Me.GradientCaption5.Size = New System.Drawing.Size(404, 24)
        Me.GradientCaption5.TabIndex = 8
        Me.GradientCaption5.Text = "Number of copies to print"
        '
        'numLeftMargin
        '
        Me.numLeftMargin.DecimalPlaces = 2
        Me.numLeftMargin.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numLeftMargin.Location = New System.Drawing.Point(155, 421)
        Me.numLeftMargin.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numLeftMargin.Name = "numLeftMargin"
        Me.numLeftMargin.Size = New System.Drawing.Size(79, 20)
        Me.numLeftMargin.TabIndex = 25
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.chkPageArea)
        Me.Panel1.Controls.Add(Me.radAllPages)
        Me.Panel1.Controls.Add(Me.radCurrentPage)
        Me.Panel1.Controls.Add(Me.radPageRange)
        Me.Panel1.Controls.Add(Me.txtFromPage)
        Me.Panel1.Location = New System.Drawing.Point(115, 137)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(212, 94)
        Me.Panel1.TabIndex = 6
        '
        'chkPageArea
        '
        Me.chkPageArea.AutoSize = True
        Me.chkPageArea.Enabled = False
        Me.chkPageArea.Location = New System.Drawing.Point(97, 24)
        Me.chkPageArea.Name = "chkPageArea"
        Me.chkPageArea.Size = New System.Drawing.Size(89, 17)
        Me.chkPageArea.TabIndex = 3
        Me.chkPageArea.Text = "Define region"
        Me.chkPageArea.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(112, 423)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Left:"
        '
        'numBottomMargin
        '
        Me.numBottomMargin.DecimalPlaces = 2
        Me.numBottomMargin.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numBottomMargin.Location = New System.Drawing.Point(299, 395)
        Me.numBottomMargin.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numBottomMargin.Name = "numBottomMargin"
        Me.numBottomMargin.Size = New System.Drawing.Size(79, 20)
        Me.numBottomMargin.TabIndex = 23
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(256, 397)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Bottom:"
        '
        'numTopMargin
        '
        Me.numTopMargin.DecimalPlaces = 2
        Me.numTopMargin.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numTopMargin.Location = New System.Drawing.Point(155, 395)
        Me.numTopMargin.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numTopMargin.Name = "numTopMargin"
        Me.numTopMargin.Size = New System.Drawing.Size(79, 20)
        Me.numTopMargin.TabIndex = 21
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(112, 397)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Top:"
        '
        'capScaleImages
        '
        Me.capScaleImages.Border = New Ascend.Border(0)
        Me.capScaleImages.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.capScaleImages.ForeColor = System.Drawing.Color.White
        Me.capScaleImages.GradientHighColor = System.Drawing.Color.LightSteelBlue
        Me.capScaleImages.GradientLowColor = System.Drawing.Color.LightSteelBlue
        Me.capScaleImages.Location = New System.Drawing.Point(99, 301)
        Me.capScaleImages.Name = "capScaleImages"
        Me.capScaleImages.Size = New System.Drawing.Size(404, 24)
        Me.capScaleImages.TabIndex = 10
        Me.capScaleImages.Text = "Scale images"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(112, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Paper size:"
        '
        'cboPaperSize
        '
        Me.cboPaperSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaperSize.FormattingEnabled = True
        Me.cboPaperSize.Location = New System.Drawing.Point(187, 72)
        Me.cboPaperSize.Name = "cboPaperSize"
        Me.cboPaperSize.Size = New System.Drawing.Size(269, 21)
        Me.cboPaperSize.TabIndex = 4
        '
        'GradientCaption2
        '
        Me.GradientCaption2.Border = New Ascend.Border(0)
        Me.GradientCaption2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientCaption2.ForeColor = System.Drawing.Color.White
        Me.GradientCaption2.GradientHighColor = System.Drawing.Color.LightSteelBlue
        Me.GradientCaption2.GradientLowColor = System.Drawing.Color.LightSteelBlue
        Me.GradientCaption2.Location = New System.Drawing.Point(99, 103)
        Me.GradientCaption2.Name = "GradientCaption2"
        Me.GradientCaption2.Size = New System.Drawing.Size(404, 24)
        Me.GradientCaption2.TabIndex = 5
        Me.GradientCaption2.Text = "Pages to print"
        '
        'GradientCaption4
        '
        Me.GradientCaption4.Border = New Ascend.Border(0)
        Me.GradientCaption4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientCaption4.ForeColor = System.Drawing.Color.White
        Me.GradientCaption4.GradientHighColor = System.Drawing.Color.LightSteelBlue
        Me.GradientCaption4.GradientLowColor = System.Drawing.Color.LightSteelBlue
        Me.GradientCaption4.Location = New System.Drawing.Point(842, 430)
        Me.GradientCaption4.Name = "GradientCaption4"
        Me.GradientCaption4.Size = New System.Drawing.Size(404, 24)
        Me.GradientCaption4.TabIndex = 14
        Me.GradientCaption4.Text = "Align images"
        Me.GradientCaption4.Visible = False
        '
        'btnMore
        '
        Me.btnMore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMore.Location = New System.Drawing.Point(722, 548)
        Me.btnMore.Name = "btnMore"
        Me.btnMore.Size = New System.Drawing.Size(75, 23)
        Me.btnMore.TabIndex = 2
        Me.btnMore.Text = "More..."
        Me.btnMore.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(15, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(186, 27)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Type page numbers and/or ranges.  For example: 1, 3, 5-12"
        '
        'frmPrintImage
        '
        Me.AcceptButton = Me.btnPrint
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(890, 583)
        Me.Controls.Add(Me.btnMore)
        Me.Controls.Add(Me.pnlContainer)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GradientCaption4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboAlignOddPages)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboAlignEvenPages)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintImage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Images"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlContainer.ResumeLayout(False)
        Me.pnlContainer.PerformLayout()
        CType(Me.numRightMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCopies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLeftMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.numBottomMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTopMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents radOriginal As System.Windows.Forms.RadioButton
    Friend WithEvents radFitToPage As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtFromPage As System.Windows.Forms.TextBox
    Friend WithEvents radPageRange As System.Windows.Forms.RadioButton
    Friend WithEvents radAllPages As System.Windows.Forms.RadioButton
    Friend WithEvents radCurrentPage As System.Windows.Forms.RadioButton
    Friend WithEvents dlgPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents cboPrinters As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboAlignOddPages As System.Windows.Forms.ComboBox
    Friend WithEvents cboAlignEvenPages As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GradientCaption1 As Ascend.Windows.Forms.GradientCaption
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlContainer As Ascend.Windows.Forms.GradientPanel
    Friend WithEvents GradientCaption2 As Ascend.Windows.Forms.GradientCaption
    Friend WithEvents GradientCaption4 As Ascend.Windows.Forms.GradientCaption
    Friend WithEvents capScaleImages As Ascend.Windows.Forms.GradientCaption
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboPaperSize As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GradientCaption5 As Ascend.Windows.Forms.GradientCaption
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numCopies As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTopMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkMirrorTopBottom As System.Windows.Forms.CheckBox
    Friend WithEvents numRightMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numLeftMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numBottomMargin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GradientCaption6 As Ascend.Windows.Forms.GradientCaption
    Friend WithEvents chkMirrorLeftRight As System.Windows.Forms.CheckBox
    Friend WithEvents linkAdvanced As System.Windows.Forms.LinkLabel
    Friend WithEvents txtCustomSize As System.Windows.Forms.TextBox
    Friend WithEvents radCustomZoom As System.Windows.Forms.RadioButton
    Friend WithEvents imgPrintArea As Atalasoft.Imaging.WinControls.WorkspaceViewer
    Friend WithEvents GradientCaption3 As Ascend.Windows.Forms.GradientCaption
    Friend WithEvents chkPageArea As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnMore As System.Windows.Forms.Button
    Friend WithEvents chkIncludePrivate As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeExtra As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
End Namespace
