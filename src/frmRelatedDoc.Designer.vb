Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelatedDoc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDocNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtPage As System.Windows.Forms.TextBox
    Friend WithEvents txtBook As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSaveAndAdd As System.Windows.Forms.Button
    Friend WithEvents WindowSaver As BrateNo.WindowSaver

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtDocNumber = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPage = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBook = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSaveAndAdd = New System.Windows.Forms.Button()
        Me.WindowSaver = New BrateNo.WindowSaver(Me.components)
        Me.SuspendLayout()
        '
        'txtDocNumber
        '
        Me.txtDocNumber.Location = New System.Drawing.Point(16, 32)
        Me.txtDocNumber.MaxLength = 20
        Me.txtDocNumber.Name = "txtDocNumber"
        Me.txtDocNumber.Size = New System.Drawing.Size(296, 20)
        Me.txtDocNumber.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Document Number:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(192, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Page:"
        '
        'txtPage
        '
        Me.txtPage.Location = New System.Drawing.Point(192, 80)
        Me.txtPage.MaxLength = 10
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(120, 20)
        Me.txtPage.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Book:"
        '
        'txtBook
        '
        Me.txtBook.Location = New System.Drawing.Point(16, 80)
        Me.txtBook.MaxLength = 30
        Me.txtBook.Name = "txtBook"
        Me.txtBook.Size = New System.Drawing.Size(160, 20)
        Me.txtBook.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(56, 173)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "&Save && Close"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(243, 173)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSaveAndAdd
        '
        Me.btnSaveAndAdd.Location = New System.Drawing.Point(152, 173)
        Me.btnSaveAndAdd.Name = "btnSaveAndAdd"
        Me.btnSaveAndAdd.Size = New System.Drawing.Size(85, 23)
        Me.btnSaveAndAdd.TabIndex = 7
        Me.btnSaveAndAdd.Text = "Save && &Add"
        Me.btnSaveAndAdd.UseVisualStyleBackColor = True
        '
        'WindowSaver
        '
        Me.WindowSaver.TrackPosition = True
        Me.WindowSaver.TrackSize = False
        '
        'frmRelatedDoc
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(330, 208)
        Me.Controls.Add(Me.btnSaveAndAdd)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtBook)
        Me.Controls.Add(Me.txtPage)
        Me.Controls.Add(Me.txtDocNumber)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRelatedDoc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Related Document"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
