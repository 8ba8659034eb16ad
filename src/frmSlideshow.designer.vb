Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSlideshow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSlideshow))
        Me.GradientPanel1 = New Ascend.Windows.Forms.GradientPanel()
        Me.btnRescan = New Ascend.Windows.Forms.GradientNavigationButton()
        Me.picPause = New System.Windows.Forms.PictureBox()
        Me.picPlay = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.btnDeskew = New Ascend.Windows.Forms.GradientNavigationButton()
        Me.btnRotateLeft = New Ascend.Windows.Forms.GradientNavigationButton()
        Me.btnRotateRight = New Ascend.Windows.Forms.GradientNavigationButton()
        Me.btnNextPage = New Ascend.Windows.Forms.GradientNavigationButton()
        Me.btnPrevPage = New Ascend.Windows.Forms.GradientNavigationButton()
        Me.btnPlayPause = New Ascend.Windows.Forms.GradientNavigationButton()
        Me.btnIncreaseInterval = New Ascend.Windows.Forms.GradientNavigationButton()
        Me.btnDecreaseInterval = New Ascend.Windows.Forms.GradientNavigationButton()
        Me.txtInterval = New Ascend.Windows.Forms.GradientCaption()
        Me.txtPage = New Ascend.Windows.Forms.GradientCaption()
        Me.gradWaiting = New Ascend.Windows.Forms.GradientPanel()
        Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.imgMain = New Atalasoft.Imaging.WinControls.WorkspaceViewer()
        Me.GradientPanel1.SuspendLayout()
        CType(Me.picPause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GradientPanel1
        '
        Me.GradientPanel1.Controls.Add(Me.btnRescan)
        Me.GradientPanel1.Controls.Add(Me.picPause)
        Me.GradientPanel1.Controls.Add(Me.picPlay)
        Me.GradientPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.GradientPanel1.Controls.Add(Me.btnIncreaseInterval)
        Me.GradientPanel1.Controls.Add(Me.btnDecreaseInterval)
        Me.GradientPanel1.Controls.Add(Me.txtInterval)
        Me.GradientPanel1.Controls.Add(Me.txtPage)
        Me.GradientPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GradientPanel1.GradientHighColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GradientPanel1.GradientLowColor = System.Drawing.Color.Black
        Me.GradientPanel1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GradientPanel1.Location = New System.Drawing.Point(0, 422)
        Me.GradientPanel1.Name = "GradientPanel1"
        Me.GradientPanel1.RenderMode = Ascend.Windows.Forms.RenderMode.System
        Me.GradientPanel1.Size = New System.Drawing.Size(878, 52)
        Me.GradientPanel1.TabIndex = 1
        '
        'btnRescan
        '
        Me.btnRescan.ActiveGradientHighColor = System.Drawing.Color.Black
        Me.btnRescan.ActiveGradientLowColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRescan.AntiAlias = True
        Me.btnRescan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRescan.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRescan.ForeColor = System.Drawing.Color.White
        Me.btnRescan.GradientHighColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRescan.GradientLowColor = System.Drawing.Color.Black
        Me.btnRescan.HighlightGradientHighColor = System.Drawing.Color.Gray
        Me.btnRescan.HighlightGradientLowColor = System.Drawing.Color.Black
        Me.btnRescan.Image = CType(resources.GetObject("btnRescan.Image"), System.Drawing.Image)
        Me.btnRescan.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRescan.Location = New System.Drawing.Point(630, 6)
        Me.btnRescan.Name = "btnRescan"
        Me.btnRescan.RenderMode = Ascend.Windows.Forms.RenderMode.System
        Me.btnRescan.Size = New System.Drawing.Size(42, 42)
        Me.btnRescan.StayActiveAfterClick = False
        Me.btnRescan.TabIndex = 17
        Me.btnRescan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRescan.Visible = False
        '
        'picPause
        '
        Me.picPause.Image = CType(resources.GetObject("picPause.Image"), System.Drawing.Image)
        Me.picPause.Location = New System.Drawing.Point(231, 28)
        Me.picPause.Name = "picPause"
        Me.picPause.Size = New System.Drawing.Size(25, 16)
        Me.picPause.TabIndex = 11
        Me.picPause.TabStop = False
        Me.picPause.Visible = False
        '
        'picPlay
        '
        Me.picPlay.Image = CType(resources.GetObject("picPlay.Image"), System.Drawing.Image)
        Me.picPlay.Location = New System.Drawing.Point(231, 6)
        Me.picPlay.Name = "picPlay"
        Me.picPlay.Size = New System.Drawing.Size(25, 16)
        Me.picPlay.TabIndex = 10
        Me.picPlay.TabStop = False
        Me.picPlay.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.pnlControls, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(260, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 48.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(371, 48)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        'pnlControls
        '
        Me.pnlControls.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.pnlControls.Controls.Add(Me.btnDeskew)
        Me.pnlControls.Controls.Add(Me.btnRotateLeft)
        Me.pnlControls.Controls.Add(Me.btnRotateRight)
        Me.pnlControls.Controls.Add(Me.btnNextPage)
        Me.pnlControls.Controls.Add(Me.btnPrevPage)
        Me.pnlControls.Controls.Add(Me.btnPlayPause)
        Me.pnlControls.Location = New System.Drawing.Point(41, 3)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(289, 42)
        Me.pnlControls.TabIndex = 3
        '
        'btnDeskew
        '
        Me.btnDeskew.ActiveGradientHighColor = System.Drawing.Color.Black
        Me.btnDeskew.ActiveGradientLowColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDeskew.AntiAlias = True
        Me.btnDeskew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeskew.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeskew.ForeColor = System.Drawing.Color.White
        Me.btnDeskew.GradientHighColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDeskew.GradientLowColor = System.Drawing.Color.Black
        Me.btnDeskew.HighlightGradientHighColor = System.Drawing.Color.Gray
        Me.btnDeskew.HighlightGradientLowColor = System.Drawing.Color.Black
        Me.btnDeskew.Image = CType(resources.GetObject("btnDeskew.Image"), System.Drawing.Image)
        Me.btnDeskew.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDeskew.Location = New System.Drawing.Point(241, 0)
        Me.btnDeskew.Name = "btnDeskew"
        Me.btnDeskew.RenderMode = Ascend.Windows.Forms.RenderMode.System
        Me.btnDeskew.Size = New System.Drawing.Size(42, 42)
        Me.btnDeskew.StayActiveAfterClick = False
        Me.btnDeskew.TabIndex = 16
        Me.btnDeskew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRotateLeft
        '
        Me.btnRotateLeft.ActiveGradientHighColor = System.Drawing.Color.Black
        Me.btnRotateLeft.ActiveGradientLowColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRotateLeft.AntiAlias = True
        Me.btnRotateLeft.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRotateLeft.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRotateLeft.ForeColor = System.Drawing.Color.White
        Me.btnRotateLeft.GradientHighColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRotateLeft.GradientLowColor = System.Drawing.Color.Black
        Me.btnRotateLeft.HighlightGradientHighColor = System.Drawing.Color.Gray
        Me.btnRotateLeft.HighlightGradientLowColor = System.Drawing.Color.Black
        Me.btnRotateLeft.Image = CType(resources.GetObject("btnRotateLeft.Image"), System.Drawing.Image)
        Me.btnRotateLeft.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRotateLeft.Location = New System.Drawing.Point(193, 0)
        Me.btnRotateLeft.Name = "btnRotateLeft"
        Me.btnRotateLeft.RenderMode = Ascend.Windows.Forms.RenderMode.System
        Me.btnRotateLeft.Size = New System.Drawing.Size(42, 42)
        Me.btnRotateLeft.StayActiveAfterClick = False
        Me.btnRotateLeft.TabIndex = 15
        Me.btnRotateLeft.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRotateRight
        '
        Me.btnRotateRight.ActiveGradientHighColor = System.Drawing.Color.Black
        Me.btnRotateRight.ActiveGradientLowColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRotateRight.AntiAlias = True
        Me.btnRotateRight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRotateRight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRotateRight.ForeColor = System.Drawing.Color.White
        Me.btnRotateRight.GradientHighColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRotateRight.GradientLowColor = System.Drawing.Color.Black
        Me.btnRotateRight.HighlightGradientHighColor = System.Drawing.Color.Gray
        Me.btnRotateRight.HighlightGradientLowColor = System.Drawing.Color.Black
        Me.btnRotateRight.Image = CType(resources.GetObject("btnRotateRight.Image"), System.Drawing.Image)
        Me.btnRotateRight.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRotateRight.Location = New System.Drawing.Point(145, 0)
        Me.btnRotateRight.Name = "btnRotateRight"
        Me.btnRotateRight.RenderMode = Ascend.Windows.Forms.RenderMode.System
        Me.btnRotateRight.Size = New System.Drawing.Size(42, 42)
        Me.btnRotateRight.StayActiveAfterClick = False
        Me.btnRotateRight.TabIndex = 14
        Me.btnRotateRight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNextPage
        '
        Me.btnNextPage.ActiveGradientHighColor = System.Drawing.Color.Black
        Me.btnNextPage.ActiveGradientLowColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnNextPage.AntiAlias = True
        Me.btnNextPage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNextPage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextPage.ForeColor = System.Drawing.Color.White
        Me.btnNextPage.GradientHighColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnNextPage.GradientLowColor = System.Drawing.Color.Black
        Me.btnNextPage.HighlightGradientHighColor = System.Drawing.Color.Gray
        Me.btnNextPage.HighlightGradientLowColor = System.Drawing.Color.Black
        Me.btnNextPage.Image = CType(resources.GetObject("btnNextPage.Image"), System.Drawing.Image)
        Me.btnNextPage.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnNextPage.Location = New System.Drawing.Point(97, 0)
        Me.btnNextPage.Name = "btnNextPage"
        Me.btnNextPage.RenderMode = Ascend.Windows.Forms.RenderMode.System
        Me.btnNextPage.Size = New System.Drawing.Size(42, 42)
        Me.btnNextPage.StayActiveAfterClick = False
        Me.btnNextPage.TabIndex = 10
        Me.btnNextPage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPrevPage
        '
        Me.btnPrevPage.ActiveGradientHighColor = System.Drawing.Color.Black
        Me.btnPrevPage.ActiveGradientLowColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPrevPage.AntiAlias = True
        Me.btnPrevPage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrevPage.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevPage.ForeColor = System.Drawing.Color.White
        Me.btnPrevPage.GradientHighColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPrevPage.GradientLowColor = System.Drawing.Color.Black
        Me.btnPrevPage.HighlightGradientHighColor = System.Drawing.Color.Gray
        Me.btnPrevPage.HighlightGradientLowColor = System.Drawing.Color.Black
        Me.btnPrevPage.Image = CType(resources.GetObject("btnPrevPage.Image"), System.Drawing.Image)
        Me.btnPrevPage.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPrevPage.Location = New System.Drawing.Point(0, 0)
        Me.btnPrevPage.Name = "btnPrevPage"
        Me.btnPrevPage.RenderMode = Ascend.Windows.Forms.RenderMode.System
        Me.btnPrevPage.Size = New System.Drawing.Size(42, 42)
        Me.btnPrevPage.StayActiveAfterClick = False
        Me.btnPrevPage.TabIndex = 11
        Me.btnPrevPage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnPlayPause
        '
        Me.btnPlayPause.ActiveGradientHighColor = System.Drawing.Color.Black
        Me.btnPlayPause.ActiveGradientLowColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPlayPause.AntiAlias = True
        Me.btnPlayPause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlayPause.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlayPause.ForeColor = System.Drawing.Color.White
        Me.btnPlayPause.GradientHighColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPlayPause.GradientLowColor = System.Drawing.Color.Black
        Me.btnPlayPause.HighlightGradientHighColor = System.Drawing.Color.Gray
        Me.btnPlayPause.HighlightGradientLowColor = System.Drawing.Color.Black
        Me.btnPlayPause.Image = CType(resources.GetObject("btnPlayPause.Image"), System.Drawing.Image)
        Me.btnPlayPause.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPlayPause.Location = New System.Drawing.Point(48, 0)
        Me.btnPlayPause.Name = "btnPlayPause"
        Me.btnPlayPause.RenderMode = Ascend.Windows.Forms.RenderMode.System
        Me.btnPlayPause.Size = New System.Drawing.Size(42, 42)
        Me.btnPlayPause.StayActiveAfterClick = False
        Me.btnPlayPause.TabIndex = 9
        '
        'btnIncreaseInterval
        '
        Me.btnIncreaseInterval.ActiveGradientHighColor = System.Drawing.Color.Black
        Me.btnIncreaseInterval.ActiveGradientLowColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnIncreaseInterval.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIncreaseInterval.AntiAlias = True
        Me.btnIncreaseInterval.CornerRadius = New Ascend.CornerRadius(6)
        Me.btnIncreaseInterval.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIncreaseInterval.ForeColor = System.Drawing.Color.White
        Me.btnIncreaseInterval.GradientHighColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnIncreaseInterval.GradientLowColor = System.Drawing.Color.Black
        Me.btnIncreaseInterval.HighlightGradientHighColor = System.Drawing.Color.Gray
        Me.btnIncreaseInterval.HighlightGradientLowColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnIncreaseInterval.Image = CType(resources.GetObject("btnIncreaseInterval.Image"), System.Drawing.Image)
        Me.btnIncreaseInterval.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnIncreaseInterval.Location = New System.Drawing.Point(678, 14)
        Me.btnIncreaseInterval.Name = "btnIncreaseInterval"
        Me.btnIncreaseInterval.Size = New System.Drawing.Size(28, 26)
        Me.btnIncreaseInterval.StayActiveAfterClick = False
        Me.btnIncreaseInterval.TabIndex = 8
        Me.btnIncreaseInterval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDecreaseInterval
        '
        Me.btnDecreaseInterval.ActiveGradientHighColor = System.Drawing.Color.Black
        Me.btnDecreaseInterval.ActiveGradientLowColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDecreaseInterval.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDecreaseInterval.AntiAlias = True
        Me.btnDecreaseInterval.CornerRadius = New Ascend.CornerRadius(6)
        Me.btnDecreaseInterval.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDecreaseInterval.ForeColor = System.Drawing.Color.White
        Me.btnDecreaseInterval.GradientHighColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDecreaseInterval.GradientLowColor = System.Drawing.Color.Black
        Me.btnDecreaseInterval.HighlightGradientHighColor = System.Drawing.Color.Gray
        Me.btnDecreaseInterval.HighlightGradientLowColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDecreaseInterval.Image = CType(resources.GetObject("btnDecreaseInterval.Image"), System.Drawing.Image)
        Me.btnDecreaseInterval.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDecreaseInterval.Location = New System.Drawing.Point(838, 14)
        Me.btnDecreaseInterval.Name = "btnDecreaseInterval"
        Me.btnDecreaseInterval.Size = New System.Drawing.Size(28, 26)
        Me.btnDecreaseInterval.StayActiveAfterClick = False
        Me.btnDecreaseInterval.TabIndex = 3
        Me.btnDecreaseInterval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtInterval
        '
        Me.txtInterval.Alpha = 50
        Me.txtInterval.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInterval.AntiAlias = True
        Me.txtInterval.Border = New Ascend.Border(0)
        Me.txtInterval.CornerRadius = New Ascend.CornerRadius(6)
        Me.txtInterval.ForeColor = System.Drawing.Color.White
        Me.txtInterval.GradientHighColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtInterval.GradientLowColor = System.Drawing.Color.White
        Me.txtInterval.Location = New System.Drawing.Point(712, 14)
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.RenderMode = Ascend.Windows.Forms.RenderMode.Whidbey
        Me.txtInterval.Size = New System.Drawing.Size(120, 26)
        Me.txtInterval.TabIndex = 1
        Me.txtInterval.Text = "3 Seconds"
        Me.txtInterval.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPage
        '
        Me.txtPage.Alpha = 30
        Me.txtPage.Border = New Ascend.Border(0)
        Me.txtPage.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPage.ForeColor = System.Drawing.Color.White
        Me.txtPage.GradientHighColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtPage.GradientLowColor = System.Drawing.Color.White
        Me.txtPage.Location = New System.Drawing.Point(5, 5)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.RenderMode = Ascend.Windows.Forms.RenderMode.Whidbey
        Me.txtPage.Size = New System.Drawing.Size(220, 41)
        Me.txtPage.TabIndex = 0
        Me.txtPage.Text = "Page x of y"
        Me.txtPage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gradWaiting
        '
        Me.gradWaiting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gradWaiting.GradientHighColor = System.Drawing.Color.Black
        Me.gradWaiting.GradientLowColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.gradWaiting.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.gradWaiting.Location = New System.Drawing.Point(0, 417)
        Me.gradWaiting.Name = "gradWaiting"
        Me.gradWaiting.Size = New System.Drawing.Size(779, 5)
        Me.gradWaiting.TabIndex = 2
        '
        'tmrMain
        '
        Me.tmrMain.Interval = 50
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picClose.Image = CType(resources.GetObject("picClose.Image"), System.Drawing.Image)
        Me.picClose.Location = New System.Drawing.Point(842, 5)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(32, 32)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picClose.TabIndex = 3
        Me.picClose.TabStop = False
        '
        'imgMain
        '
        Me.imgMain.DisplayProfile = Nothing
        Me.imgMain.Magnifier.BackColor = System.Drawing.Color.White
        Me.imgMain.Magnifier.BorderColor = System.Drawing.Color.Black
        Me.imgMain.Magnifier.Size = New System.Drawing.Size(100, 100)
        Me.imgMain.OutputProfile = Nothing
        Me.imgMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgMain.AntialiasDisplay = Atalasoft.Imaging.WinControls.AntialiasDisplayMode.ReductionOnly
        Me.imgMain.AutoZoom = Atalasoft.Imaging.WinControls.AutoZoomMode.BestFit
        Me.imgMain.Centered = True
        Me.imgMain.Location = New System.Drawing.Point(12, 12)
        Me.imgMain.Name = "imgMain"
        Me.imgMain.Selection = Nothing
        Me.imgMain.Size = New System.Drawing.Size(854, 394)
        Me.imgMain.TabIndex = 4
        Me.imgMain.Text = "WorkspaceViewer1"
        '
        'frmSlideshow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(878, 474)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.imgMain)
        Me.Controls.Add(Me.gradWaiting)
        Me.Controls.Add(Me.GradientPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmSlideshow"
        Me.Text = "Slideshow"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GradientPanel1.ResumeLayout(False)
        CType(Me.picPause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GradientPanel1 As Ascend.Windows.Forms.GradientPanel
    Friend WithEvents txtPage As Ascend.Windows.Forms.GradientCaption
    Friend WithEvents txtInterval As Ascend.Windows.Forms.GradientCaption
    Friend WithEvents btnDecreaseInterval As Ascend.Windows.Forms.GradientNavigationButton
    Friend WithEvents btnIncreaseInterval As Ascend.Windows.Forms.GradientNavigationButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents btnNextPage As Ascend.Windows.Forms.GradientNavigationButton
    Friend WithEvents btnPrevPage As Ascend.Windows.Forms.GradientNavigationButton
    Friend WithEvents btnPlayPause As Ascend.Windows.Forms.GradientNavigationButton
    Friend WithEvents gradWaiting As Ascend.Windows.Forms.GradientPanel
    Friend WithEvents tmrMain As System.Windows.Forms.Timer
    Friend WithEvents picPause As System.Windows.Forms.PictureBox
    Friend WithEvents picPlay As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents imgMain As Atalasoft.Imaging.WinControls.WorkspaceViewer
    Friend WithEvents btnRotateRight As Ascend.Windows.Forms.GradientNavigationButton
    Friend WithEvents btnRotateLeft As Ascend.Windows.Forms.GradientNavigationButton
    Friend WithEvents btnDeskew As Ascend.Windows.Forms.GradientNavigationButton
    Friend WithEvents btnRescan As Ascend.Windows.Forms.GradientNavigationButton
End Class
End Namespace
