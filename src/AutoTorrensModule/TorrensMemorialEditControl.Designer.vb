Namespace AutoTorrensModule
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TorrensMemorialEditControl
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDocumentNumber = New System.Windows.Forms.TextBox
        Me.btnLookUp = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtInstrumentType = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtRecordDate = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDocumentDate = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtConsideration = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtSortOrder = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSignature = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtRunningFavor = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Text = "Document Number:"
        Me.Label1.Location = New System.Drawing.Point(8, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 13)
        '
        'txtDocumentNumber
        '
        Me.txtDocumentNumber.MaxLength = 50
        Me.txtDocumentNumber.Location = New System.Drawing.Point(118, 12)
        Me.txtDocumentNumber.Name = "txtDocumentNumber"
        Me.txtDocumentNumber.Size = New System.Drawing.Size(150, 20)
        Me.txtDocumentNumber.TabIndex = 0
        '
        'btnLookUp
        '
        Me.btnLookUp.Text = "Look Up"
        Me.btnLookUp.UseVisualStyleBackColor = True
        Me.btnLookUp.Location = New System.Drawing.Point(274, 11)
        Me.btnLookUp.Name = "btnLookUp"
        Me.btnLookUp.Size = New System.Drawing.Size(75, 22)
        Me.btnLookUp.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = False
        Me.Label2.Text = "Instrument:"
        Me.Label2.Location = New System.Drawing.Point(8, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        '
        'txtInstrumentType
        '
        Me.txtInstrumentType.MaxLength = 50
        Me.txtInstrumentType.Location = New System.Drawing.Point(118, 38)
        Me.txtInstrumentType.Name = "txtInstrumentType"
        Me.txtInstrumentType.Size = New System.Drawing.Size(310, 20)
        Me.txtInstrumentType.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = False
        Me.Label3.Text = "Recorded:"
        Me.Label3.Location = New System.Drawing.Point(8, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        '
        'txtRecordDate
        '
        Me.txtRecordDate.MaxLength = 25
        Me.txtRecordDate.Location = New System.Drawing.Point(118, 64)
        Me.txtRecordDate.Name = "txtRecordDate"
        Me.txtRecordDate.Size = New System.Drawing.Size(150, 20)
        Me.txtRecordDate.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = False
        Me.Label4.Text = "Document Date:"
        Me.Label4.Location = New System.Drawing.Point(8, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 13)
        '
        'txtDocumentDate
        '
        Me.txtDocumentDate.MaxLength = 25
        Me.txtDocumentDate.Location = New System.Drawing.Point(118, 90)
        Me.txtDocumentDate.Name = "txtDocumentDate"
        Me.txtDocumentDate.Size = New System.Drawing.Size(150, 20)
        Me.txtDocumentDate.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = False
        Me.Label5.Text = "Consideration:"
        Me.Label5.Location = New System.Drawing.Point(8, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 13)
        '
        'txtConsideration
        '
        Me.txtConsideration.MaxLength = 20
        Me.txtConsideration.Location = New System.Drawing.Point(118, 116)
        Me.txtConsideration.Name = "txtConsideration"
        Me.txtConsideration.Size = New System.Drawing.Size(150, 20)
        Me.txtConsideration.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = False
        Me.Label6.Text = "Order:"
        Me.Label6.Location = New System.Drawing.Point(8, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(107, 13)
        '
        'txtSortOrder
        '
        Me.txtSortOrder.MaxLength = 5
        Me.txtSortOrder.Location = New System.Drawing.Point(118, 142)
        Me.txtSortOrder.Name = "txtSortOrder"
        Me.txtSortOrder.Size = New System.Drawing.Size(60, 20)
        Me.txtSortOrder.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = False
        Me.Label7.Text = "Signature:"
        Me.Label7.Location = New System.Drawing.Point(8, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 13)
        '
        'txtSignature
        '
        Me.txtSignature.MaxLength = 150
        Me.txtSignature.Location = New System.Drawing.Point(118, 168)
        Me.txtSignature.Name = "txtSignature"
        Me.txtSignature.Size = New System.Drawing.Size(310, 20)
        Me.txtSignature.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = False
        Me.Label8.Text = "In Favor Of:"
        Me.Label8.Location = New System.Drawing.Point(8, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 13)
        '
        'txtRunningFavor
        '
        Me.txtRunningFavor.Multiline = True
        Me.txtRunningFavor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRunningFavor.Location = New System.Drawing.Point(118, 194)
        Me.txtRunningFavor.Name = "txtRunningFavor"
        Me.txtRunningFavor.Size = New System.Drawing.Size(310, 46)
        Me.txtRunningFavor.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = False
        Me.Label9.Text = "Notes:"
        Me.Label9.Location = New System.Drawing.Point(8, 249)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 13)
        '
        'txtNotes
        '
        Me.txtNotes.MaxLength = 150
        Me.txtNotes.Location = New System.Drawing.Point(118, 246)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(310, 20)
        Me.txtNotes.TabIndex = 9
        '
        'btnOK
        '
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Location = New System.Drawing.Point(284, 292)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        '
        'btnCancel
        '
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Location = New System.Drawing.Point(365, 292)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        '
        'TorrensMemorialEditControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDocumentNumber)
        Me.Controls.Add(Me.btnLookUp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtInstrumentType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtRecordDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDocumentDate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtConsideration)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSortOrder)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtSignature)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtRunningFavor)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "TorrensMemorialEditControl"
        Me.Size = New System.Drawing.Size(448, 326)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDocumentNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnLookUp As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtInstrumentType As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRecordDate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDocumentDate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtConsideration As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSortOrder As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSignature As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRunningFavor As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
End Namespace
