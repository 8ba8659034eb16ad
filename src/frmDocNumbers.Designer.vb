Namespace BrateNo
Partial Class frmDocNumbers
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lvDocNumbers = New System.Windows.Forms.ListView()
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
		Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
		Me.Button1 = New System.Windows.Forms.Button()
		Me.TextBox1 = New System.Windows.Forms.TextBox()
		Me.SuspendLayout
		'
		'lvDocNumbers
		'
		Me.lvDocNumbers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
		Me.lvDocNumbers.Location = New System.Drawing.Point(8, 8)
		Me.lvDocNumbers.Name = "lvDocNumbers"
		Me.lvDocNumbers.Size = New System.Drawing.Size(424, 224)
		Me.lvDocNumbers.TabIndex = 0
		Me.lvDocNumbers.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "Document ID"
		Me.ColumnHeader1.Width = 120
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "Status"
		Me.ColumnHeader2.Width = 80
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "User"
		Me.ColumnHeader3.Width = 90
		'
		'ColumnHeader4
		'
		Me.ColumnHeader4.Text = "Date/Time"
		Me.ColumnHeader4.Width = 120
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(328, 256)
		Me.Button1.Name = "Button1"
		Me.Button1.TabIndex = 1
		Me.Button1.Text = "Button1"
		'
		'TextBox1
		'
		Me.TextBox1.Location = New System.Drawing.Point(216, 256)
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.TabIndex = 2
		Me.TextBox1.Text = "TextBox1"
		'
		'frmDocNumbers
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(504, 294)
		Me.Controls.Add(Me.TextBox1)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.lvDocNumbers)
		Me.Name = "frmDocNumbers"
		Me.Text = "Document Numbers"
		Me.ResumeLayout(false)

End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lvDocNumbers As System.Windows.Forms.ListView
End Class
End Namespace
