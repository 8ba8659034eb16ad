Namespace MarriageLicenseModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModuleGridControl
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
        Me.components = New System.ComponentModel.Container()
        Me.gridMain = New DevExpress.XtraGrid.GridControl
        Me.gvMain = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.mnuRows = New System.Windows.Forms.ContextMenuStrip(Me.components)
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridMain
        '
        Me.gridMain.ContextMenuStrip = Me.mnuRows
        Me.gridMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMain.EmbeddedNavigator.Name = ""
        Me.gridMain.Location = New System.Drawing.Point(0, 0)
        Me.gridMain.MainView = Me.gvMain
        Me.gridMain.Name = "gridMain"
        Me.gridMain.Size = New System.Drawing.Size(400, 300)
        Me.gridMain.TabIndex = 0
        Me.gridMain.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvMain})
        '
        'gvMain
        '
        Me.gvMain.GridControl = Me.gridMain
        Me.gvMain.Name = "gvMain"
        Me.gvMain.OptionsBehavior.Editable = False
        Me.gvMain.OptionsDetail.ShowDetailTabs = False
        Me.gvMain.OptionsView.ShowGroupPanel = False
        '
        'mnuRows
        '
        Me.mnuRows.Name = "mnuRows"
        Me.mnuRows.Size = New System.Drawing.Size(61, 4)
        '
        'ModuleGridControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gridMain)
        Me.Name = "ModuleGridControl"
        Me.Size = New System.Drawing.Size(400, 300)
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents gridMain As DevExpress.XtraGrid.GridControl
    Protected WithEvents gvMain As DevExpress.XtraGrid.Views.Grid.GridView
    Protected WithEvents mnuRows As System.Windows.Forms.ContextMenuStrip
End Class
End Namespace
