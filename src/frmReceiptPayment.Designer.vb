Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceiptPayment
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
        Me.lblReceiptTotal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboPaymentType = New System.Windows.Forms.ComboBox()
        Me.lblReference = New System.Windows.Forms.Label()
        Me.txtReference = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.lvwPayments = New System.Windows.Forms.ListView()
        Me.chPaymentType = New System.Windows.Forms.ColumnHeader()
        Me.chAmount = New System.Windows.Forms.ColumnHeader()
        Me.chReference = New System.Windows.Forms.ColumnHeader()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTotalPaid = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblChange = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboChangeType = New System.Windows.Forms.ComboBox()
        Me.chkPrintReturnLabels = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboCustomer = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.txtZip = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblReturnTo = New System.Windows.Forms.Label()
        Me.btnReturnTo = New System.Windows.Forms.Button()
        Me.lvwPayments.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Receipt total:"
        '
        'lblReceiptTotal
        '
        Me.lblReceiptTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReceiptTotal.Location = New System.Drawing.Point(300, 12)
        Me.lblReceiptTotal.Name = "lblReceiptTotal"
        Me.lblReceiptTotal.Size = New System.Drawing.Size(100, 13)
        Me.lblReceiptTotal.TabIndex = 1
        Me.lblReceiptTotal.Text = "$0.00"
        Me.lblReceiptTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Payment type:"
        '
        'cboPaymentType
        '
        Me.cboPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentType.Location = New System.Drawing.Point(12, 56)
        Me.cboPaymentType.Name = "cboPaymentType"
        Me.cboPaymentType.Size = New System.Drawing.Size(140, 21)
        Me.cboPaymentType.TabIndex = 3
        '
        'lblReference
        '
        Me.lblReference.AutoSize = True
        Me.lblReference.Location = New System.Drawing.Point(158, 40)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Size = New System.Drawing.Size(60, 13)
        Me.lblReference.TabIndex = 4
        Me.lblReference.Text = "Reference:"
        '
        'txtReference
        '
        Me.txtReference.Location = New System.Drawing.Point(158, 56)
        Me.txtReference.MaxLength = 50
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(120, 20)
        Me.txtReference.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(284, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Amount:"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(284, 56)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(75, 20)
        Me.txtAmount.TabIndex = 7
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(365, 55)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(55, 23)
        Me.btnAdd.TabIndex = 8
        Me.btnAdd.Text = "Add"
        '
        'lvwPayments
        '
        Me.lvwPayments.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chPaymentType, Me.chAmount, Me.chReference})
        Me.lvwPayments.FullRowSelect = True
        Me.lvwPayments.HideSelection = False
        Me.lvwPayments.Location = New System.Drawing.Point(12, 86)
        Me.lvwPayments.MultiSelect = False
        Me.lvwPayments.Name = "lvwPayments"
        Me.lvwPayments.Size = New System.Drawing.Size(347, 130)
        Me.lvwPayments.TabIndex = 9
        Me.lvwPayments.UseCompatibleStateImageBehavior = False
        Me.lvwPayments.View = System.Windows.Forms.View.Details
        '
        'chPaymentType
        '
        Me.chPaymentType.Text = "Payment Type"
        Me.chPaymentType.Width = 130
        '
        'chAmount
        '
        Me.chAmount.Text = "Amount"
        Me.chAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.chAmount.Width = 80
        '
        'chReference
        '
        Me.chReference.Text = "Reference"
        Me.chReference.Width = 130
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(365, 86)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(55, 23)
        Me.btnDelete.TabIndex = 10
        Me.btnDelete.Text = "Delete"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 228)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Total paid:"
        '
        'lblTotalPaid
        '
        Me.lblTotalPaid.Location = New System.Drawing.Point(259, 228)
        Me.lblTotalPaid.Name = "lblTotalPaid"
        Me.lblTotalPaid.Size = New System.Drawing.Size(100, 13)
        Me.lblTotalPaid.TabIndex = 12
        Me.lblTotalPaid.Text = "$0.00"
        Me.lblTotalPaid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 248)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Balance due:"
        '
        'lblBalance
        '
        Me.lblBalance.Location = New System.Drawing.Point(259, 248)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(100, 13)
        Me.lblBalance.TabIndex = 14
        Me.lblBalance.Text = "$0.00"
        Me.lblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 268)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Change:"
        '
        'lblChange
        '
        Me.lblChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChange.Location = New System.Drawing.Point(259, 268)
        Me.lblChange.Name = "lblChange"
        Me.lblChange.Size = New System.Drawing.Size(100, 13)
        Me.lblChange.TabIndex = 16
        Me.lblChange.Text = "$0.00"
        Me.lblChange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 294)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Give change as:"
        '
        'cboChangeType
        '
        Me.cboChangeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChangeType.Enabled = False
        Me.cboChangeType.Location = New System.Drawing.Point(158, 291)
        Me.cboChangeType.Name = "cboChangeType"
        Me.cboChangeType.Size = New System.Drawing.Size(201, 21)
        Me.cboChangeType.TabIndex = 18
        '
        'chkPrintReturnLabels
        '
        Me.chkPrintReturnLabels.AutoSize = True
        Me.chkPrintReturnLabels.Location = New System.Drawing.Point(15, 324)
        Me.chkPrintReturnLabels.Name = "chkPrintReturnLabels"
        Me.chkPrintReturnLabels.Size = New System.Drawing.Size(120, 17)
        Me.chkPrintReturnLabels.TabIndex = 19
        Me.chkPrintReturnLabels.Text = "Print return labels"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(536, 350)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 20
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(617, 350)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "Cancel"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(436, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Customer:"
        '
        'cboCustomer
        '
        Me.cboCustomer.Location = New System.Drawing.Point(436, 56)
        Me.cboCustomer.MaxLength = 50
        Me.cboCustomer.Name = "cboCustomer"
        Me.cboCustomer.Size = New System.Drawing.Size(256, 21)
        Me.cboCustomer.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(436, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Address:"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(436, 102)
        Me.txtAddress1.MaxLength = 50
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(256, 20)
        Me.txtAddress1.TabIndex = 25
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(436, 128)
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(256, 20)
        Me.txtAddress2.TabIndex = 26
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(436, 154)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "City, state, zip:"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(436, 170)
        Me.txtCity.MaxLength = 50
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(130, 20)
        Me.txtCity.TabIndex = 28
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(572, 170)
        Me.txtState.MaxLength = 2
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(40, 20)
        Me.txtState.TabIndex = 29
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(618, 170)
        Me.txtZip.MaxLength = 10
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(74, 20)
        Me.txtZip.TabIndex = 30
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(436, 202)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Return to:"
        '
        'lblReturnTo
        '
        Me.lblReturnTo.Location = New System.Drawing.Point(436, 218)
        Me.lblReturnTo.Name = "lblReturnTo"
        Me.lblReturnTo.Size = New System.Drawing.Size(256, 67)
        Me.lblReturnTo.TabIndex = 32
        '
        'btnReturnTo
        '
        Me.btnReturnTo.Location = New System.Drawing.Point(607, 291)
        Me.btnReturnTo.Name = "btnReturnTo"
        Me.btnReturnTo.Size = New System.Drawing.Size(85, 23)
        Me.btnReturnTo.TabIndex = 33
        Me.btnReturnTo.Text = "Return To..."
        '
        'frmReceiptPayment
        '
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblReceiptTotal)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboPaymentType)
        Me.Controls.Add(Me.lblReference)
        Me.Controls.Add(Me.txtReference)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lvwPayments)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblTotalPaid)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblChange)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboChangeType)
        Me.Controls.Add(Me.chkPrintReturnLabels)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboCustomer)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.txtZip)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblReturnTo)
        Me.Controls.Add(Me.btnReturnTo)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(704, 385)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReceiptPayment"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Payments"
        Me.lvwPayments.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblReceiptTotal As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents lblReference As System.Windows.Forms.Label
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lvwPayments As System.Windows.Forms.ListView
    Friend WithEvents chPaymentType As System.Windows.Forms.ColumnHeader
    Friend WithEvents chAmount As System.Windows.Forms.ColumnHeader
    Friend WithEvents chReference As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTotalPaid As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblChange As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboChangeType As System.Windows.Forms.ComboBox
    Friend WithEvents chkPrintReturnLabels As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblReturnTo As System.Windows.Forms.Label
    Friend WithEvents btnReturnTo As System.Windows.Forms.Button
End Class
End Namespace
