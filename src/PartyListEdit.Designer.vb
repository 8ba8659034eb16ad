Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PartyListEdit
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents pnlBorder As DevExpress.XtraEditors.PanelControl
    Friend WithEvents gridParty As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents pnlHeader As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents gcPartyName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents popLookup As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents pccLookup As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents lstPartyLookup As System.Windows.Forms.ListBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents gcSortOrder As DevExpress.XtraGrid.Columns.GridColumn

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PartyListEdit))
        Me.pnlBorder = New DevExpress.XtraEditors.PanelControl
        Me.pccLookup = New DevExpress.XtraEditors.PopupContainerControl
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lstPartyLookup = New System.Windows.Forms.ListBox
        Me.gridParty = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gcPartyName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.popLookup = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
        Me.gcSortOrder = New DevExpress.XtraGrid.Columns.GridColumn
        Me.pnlHeader = New DevExpress.XtraEditors.PanelControl
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnMoveDown = New System.Windows.Forms.Button
        Me.btnMoveUp = New System.Windows.Forms.Button
        Me.lblCaption = New System.Windows.Forms.Label
        Me.ttMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.gcRekeyValid = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.pnlBorder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBorder.SuspendLayout()
        CType(Me.pccLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pccLookup.SuspendLayout()
        CType(Me.gridParty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.Appearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.pnlBorder.Appearance.Options.UseBorderColor = True
        Me.pnlBorder.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlBorder.Controls.Add(Me.pccLookup)
        Me.pnlBorder.Controls.Add(Me.gridParty)
        Me.pnlBorder.Controls.Add(Me.pnlHeader)
        Me.pnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(369, 268)
        Me.pnlBorder.TabIndex = 1
        Me.pnlBorder.Text = "PanelControl1"
        '
        'pccLookup
        '
        Me.pccLookup.Controls.Add(Me.btnCancel)
        Me.pccLookup.Controls.Add(Me.btnOK)
        Me.pccLookup.Controls.Add(Me.lstPartyLookup)
        Me.pccLookup.Location = New System.Drawing.Point(282, 175)
        Me.pccLookup.Name = "pccLookup"
        Me.pccLookup.Size = New System.Drawing.Size(304, 172)
        Me.pccLookup.TabIndex = 3
        Me.pccLookup.Text = "PopupContainerControl1"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(226, 140)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(145, 140)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lstPartyLookup
        '
        Me.lstPartyLookup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPartyLookup.FormattingEnabled = True
        Me.lstPartyLookup.Location = New System.Drawing.Point(0, 0)
        Me.lstPartyLookup.Name = "lstPartyLookup"
        Me.lstPartyLookup.Size = New System.Drawing.Size(304, 134)
        Me.lstPartyLookup.TabIndex = 0
        '
        'gridParty
        '
        Me.gridParty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.gridParty.EmbeddedNavigator.Name = ""
        Me.gridParty.Location = New System.Drawing.Point(1, 24)
        Me.gridParty.MainView = Me.GridView1
        Me.gridParty.Name = "gridParty"
        Me.gridParty.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.popLookup})
        Me.gridParty.Size = New System.Drawing.Size(367, 243)
        Me.gridParty.TabIndex = 0
        Me.gridParty.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.gcPartyName, Me.gcSortOrder, Me.gcRekeyValid})
        Me.GridView1.GridControl = Me.gridParty
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowColumnResizing = False
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsDetail.AllowZoomDetail = False
        Me.GridView1.OptionsDetail.EnableMasterViewMode = False
        Me.GridView1.OptionsDetail.ShowDetailTabs = False
        Me.GridView1.OptionsDetail.SmartDetailExpand = False
        Me.GridView1.OptionsDetail.SmartDetailExpandButton = False
        Me.GridView1.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView1.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView1.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView1.OptionsNavigation.UseTabKey = False
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView1.OptionsView.ShowColumnHeaders = False
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowFilterPanel = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowVertLines = False
        Me.GridView1.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.gcSortOrder, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'gcPartyName
        '
        Me.gcPartyName.Caption = "PartyName"
        Me.gcPartyName.ColumnEdit = Me.popLookup
        Me.gcPartyName.FieldName = "PartyName"
        Me.gcPartyName.Name = "gcPartyName"
        Me.gcPartyName.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowOnlyInEditor
        Me.gcPartyName.Visible = True
        Me.gcPartyName.VisibleIndex = 0
        Me.gcPartyName.Width = 604
        '
        'popLookup
        '
        Me.popLookup.AutoHeight = False
        Me.popLookup.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), "Address", "address"), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus, "", -1, True, True, False, DevExpress.Utils.HorzAlignment.Center, Nothing, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), "Add to Lookup", "add")})
        Me.popLookup.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.popLookup.MaxLength = 70
        Me.popLookup.Name = "popLookup"
        Me.popLookup.PopupControl = Me.pccLookup
        Me.popLookup.ShowPopupCloseButton = False
        Me.popLookup.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'gcSortOrder
        '
        Me.gcSortOrder.Caption = "SortOrder"
        Me.gcSortOrder.FieldName = "SortOrder"
        Me.gcSortOrder.Name = "gcSortOrder"
        '
        'pnlHeader
        '
        Me.pnlHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHeader.Appearance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlHeader.Appearance.BackColor2 = System.Drawing.SystemColors.Control
        Me.pnlHeader.Appearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.pnlHeader.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.pnlHeader.Appearance.Options.UseBackColor = True
        Me.pnlHeader.Appearance.Options.UseBorderColor = True
        Me.pnlHeader.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlHeader.Controls.Add(Me.btnDelete)
        Me.pnlHeader.Controls.Add(Me.btnMoveDown)
        Me.pnlHeader.Controls.Add(Me.btnMoveUp)
        Me.pnlHeader.Controls.Add(Me.lblCaption)
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(369, 24)
        Me.pnlHeader.TabIndex = 2
        Me.pnlHeader.Text = "PanelControl2"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.FlatAppearance.BorderSize = 0
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(344, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(21, 19)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.TabStop = False
        Me.ttMain.SetToolTip(Me.btnDelete, "Delete Party")
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveDown.BackColor = System.Drawing.Color.Transparent
        Me.btnMoveDown.FlatAppearance.BorderSize = 0
        Me.btnMoveDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMoveDown.Image = CType(resources.GetObject("btnMoveDown.Image"), System.Drawing.Image)
        Me.btnMoveDown.Location = New System.Drawing.Point(323, 3)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(21, 19)
        Me.btnMoveDown.TabIndex = 3
        Me.btnMoveDown.TabStop = False
        Me.ttMain.SetToolTip(Me.btnMoveDown, "Move Down")
        Me.btnMoveDown.UseVisualStyleBackColor = False
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveUp.BackColor = System.Drawing.Color.Transparent
        Me.btnMoveUp.FlatAppearance.BorderSize = 0
        Me.btnMoveUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMoveUp.Image = CType(resources.GetObject("btnMoveUp.Image"), System.Drawing.Image)
        Me.btnMoveUp.Location = New System.Drawing.Point(302, 3)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(21, 19)
        Me.btnMoveUp.TabIndex = 2
        Me.btnMoveUp.TabStop = False
        Me.ttMain.SetToolTip(Me.btnMoveUp, "Move Up")
        Me.btnMoveUp.UseVisualStyleBackColor = False
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblCaption.Location = New System.Drawing.Point(4, 5)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(43, 13)
        Me.lblCaption.TabIndex = 0
        Me.lblCaption.Text = "Caption"
        '
        'gcRekeyValid
        '
        Me.gcRekeyValid.Caption = "RekeyValid"
        Me.gcRekeyValid.FieldName = "RekeyValid"
        Me.gcRekeyValid.Name = "gcRekeyValid"
        '
        'PartyListEdit
        '
        Me.Controls.Add(Me.pnlBorder)
        Me.Name = "PartyListEdit"
        Me.Size = New System.Drawing.Size(369, 268)
        CType(Me.pnlBorder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBorder.ResumeLayout(False)
        CType(Me.pccLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pccLookup.ResumeLayout(False)
        CType(Me.gridParty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popLookup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ttMain As System.Windows.Forms.ToolTip
    Friend WithEvents gcRekeyValid As DevExpress.XtraGrid.Columns.GridColumn

End Class
End Namespace
