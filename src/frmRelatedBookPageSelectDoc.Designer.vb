Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatedBookPageSelectDoc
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lvwDocs = New System.Windows.Forms.ListView()
        Me.chDocNumber = New System.Windows.Forms.ColumnHeader()
        Me.chBook = New System.Windows.Forms.ColumnHeader()
        Me.chPage = New System.Windows.Forms.ColumnHeader()
        Me.chInstrument = New System.Windows.Forms.ColumnHeader()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lvwDocs.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(380, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "More than one document is recorded at this book and page.  Select the document to use."
        '
        'lvwDocs
        '
        Me.lvwDocs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chDocNumber, Me.chBook, Me.chPage, Me.chInstrument})
        Me.lvwDocs.FullRowSelect = True
        Me.lvwDocs.HideSelection = False
        Me.lvwDocs.Location = New System.Drawing.Point(12, 28)
        Me.lvwDocs.MultiSelect = False
        Me.lvwDocs.Name = "lvwDocs"
        Me.lvwDocs.Size = New System.Drawing.Size(410, 180)
        Me.lvwDocs.TabIndex = 1
        Me.lvwDocs.UseCompatibleStateImageBehavior = False
        Me.lvwDocs.View = System.Windows.Forms.View.Details
        '
        'chDocNumber
        '
        Me.chDocNumber.Text = "Doc #"
        Me.chDocNumber.Width = 100
        '
        'chBook
        '
        Me.chBook.Text = "Book"
        Me.chBook.Width = 70
        '
        'chPage
        '
        Me.chPage.Text = "Page"
        Me.chPage.Width = 70
        '
        'chInstrument
        '
        Me.chInstrument.Text = "Instrument"
        Me.chInstrument.Width = 160
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(266, 217)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(347, 217)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'frmRelatedBookPageSelectDoc
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lvwDocs)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(434, 252)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelatedBookPageSelectDoc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Document"
        Me.lvwDocs.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lvwDocs As System.Windows.Forms.ListView
    Friend WithEvents chDocNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents chBook As System.Windows.Forms.ColumnHeader
    Friend WithEvents chPage As System.Windows.Forms.ColumnHeader
    Friend WithEvents chInstrument As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
End Namespace
