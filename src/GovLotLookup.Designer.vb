Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GovLotLookup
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
        Me.TableQuarters = New System.Windows.Forms.TableLayoutPanel()
        Me.TableNW = New System.Windows.Forms.TableLayoutPanel()
        Me.TableNE = New System.Windows.Forms.TableLayoutPanel()
        Me.TableSW = New System.Windows.Forms.TableLayoutPanel()
        Me.TableSE = New System.Windows.Forms.TableLayoutPanel()
        Me.TableQuarters.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableQuarters
        '
        Me.TableQuarters.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableQuarters.ColumnCount = 2
        Me.TableQuarters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableQuarters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableQuarters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableQuarters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableQuarters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableQuarters.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableQuarters.Controls.Add(Me.TableNW, 0, 0)
        Me.TableQuarters.Controls.Add(Me.TableNE, 1, 0)
        Me.TableQuarters.Controls.Add(Me.TableSW, 0, 1)
        Me.TableQuarters.Controls.Add(Me.TableSE, 1, 1)
        Me.TableQuarters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableQuarters.Location = New System.Drawing.Point(0, 0)
        Me.TableQuarters.Margin = New System.Windows.Forms.Padding(0)
        Me.TableQuarters.Name = "TableQuarters"
        Me.TableQuarters.RowCount = 2
        Me.TableQuarters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableQuarters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableQuarters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableQuarters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableQuarters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableQuarters.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableQuarters.Size = New System.Drawing.Size(278, 233)
        Me.TableQuarters.TabIndex = 0
        '
        'TableNW
        '
        Me.TableNW.ColumnCount = 3
        Me.TableNW.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableNW.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableNW.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableNW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableNW.Location = New System.Drawing.Point(1, 1)
        Me.TableNW.Margin = New System.Windows.Forms.Padding(0)
        Me.TableNW.Name = "TableNW"
        Me.TableNW.RowCount = 3
        Me.TableNW.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableNW.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableNW.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableNW.Size = New System.Drawing.Size(137, 115)
        Me.TableNW.TabIndex = 0
        '
        'TableNE
        '
        Me.TableNE.ColumnCount = 3
        Me.TableNE.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableNE.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableNE.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableNE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableNE.Location = New System.Drawing.Point(139, 1)
        Me.TableNE.Margin = New System.Windows.Forms.Padding(0)
        Me.TableNE.Name = "TableNE"
        Me.TableNE.RowCount = 3
        Me.TableNE.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableNE.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableNE.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableNE.Size = New System.Drawing.Size(138, 115)
        Me.TableNE.TabIndex = 0
        '
        'TableSW
        '
        Me.TableSW.ColumnCount = 3
        Me.TableSW.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableSW.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableSW.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableSW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableSW.Location = New System.Drawing.Point(1, 117)
        Me.TableSW.Margin = New System.Windows.Forms.Padding(0)
        Me.TableSW.Name = "TableSW"
        Me.TableSW.RowCount = 3
        Me.TableSW.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableSW.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableSW.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableSW.Size = New System.Drawing.Size(137, 115)
        Me.TableSW.TabIndex = 0
        '
        'TableSE
        '
        Me.TableSE.ColumnCount = 3
        Me.TableSE.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableSE.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableSE.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableSE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableSE.Location = New System.Drawing.Point(139, 117)
        Me.TableSE.Margin = New System.Windows.Forms.Padding(0)
        Me.TableSE.Name = "TableSE"
        Me.TableSE.RowCount = 3
        Me.TableSE.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableSE.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableSE.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableSE.Size = New System.Drawing.Size(138, 115)
        Me.TableSE.TabIndex = 0
        '
        'GovLotLookup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableQuarters)
        Me.Name = "GovLotLookup"
        Me.Size = New System.Drawing.Size(278, 233)
        Me.TableQuarters.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableQuarters As TableLayoutPanel
    Friend WithEvents TableNW As TableLayoutPanel
    Friend WithEvents TableNE As TableLayoutPanel
    Friend WithEvents TableSW As TableLayoutPanel
    Friend WithEvents TableSE As TableLayoutPanel
End Class
End Namespace
