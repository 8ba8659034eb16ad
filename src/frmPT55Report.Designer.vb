Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPT55Report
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSequenceNumber = New System.Windows.Forms.TextBox
        Me.txtParcelNumber = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtRN = New System.Windows.Forms.TextBox
        Me.txtExemption = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.chkExport = New System.Windows.Forms.CheckBox
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gcGrantors = New DevExpress.XtraGrid.GridControl
        Me.gvGrantors = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gcolGrantorName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcolGrantorLastName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.gcolGrantorFirstName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcolGrantorID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcGrantees = New DevExpress.XtraGrid.GridControl
        Me.gvGrantees = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gcolGranteeName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcolGranteeLastName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcolGranteeFirstName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcolGranteeID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.btnRefresh = New System.Windows.Forms.Button
        CType(Me.gcGrantors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvGrantors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcGrantees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvGrantees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Seq. No."
        '
        'txtSequenceNumber
        '
        Me.txtSequenceNumber.Location = New System.Drawing.Point(97, 21)
        Me.txtSequenceNumber.MaxLength = 10
        Me.txtSequenceNumber.Name = "txtSequenceNumber"
        Me.txtSequenceNumber.Size = New System.Drawing.Size(466, 20)
        Me.txtSequenceNumber.TabIndex = 1
        '
        'txtParcelNumber
        '
        Me.txtParcelNumber.Location = New System.Drawing.Point(97, 47)
        Me.txtParcelNumber.Name = "txtParcelNumber"
        Me.txtParcelNumber.Size = New System.Drawing.Size(466, 20)
        Me.txtParcelNumber.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Parcel No."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "RN"
        '
        'txtRN
        '
        Me.txtRN.Location = New System.Drawing.Point(97, 73)
        Me.txtRN.Name = "txtRN"
        Me.txtRN.Size = New System.Drawing.Size(466, 20)
        Me.txtRN.TabIndex = 5
        '
        'txtExemption
        '
        Me.txtExemption.Location = New System.Drawing.Point(97, 99)
        Me.txtExemption.Name = "txtExemption"
        Me.txtExemption.Size = New System.Drawing.Size(466, 20)
        Me.txtExemption.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Exemption No."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Memo"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(97, 125)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(466, 20)
        Me.txtMemo.TabIndex = 9
        '
        'chkExport
        '
        Me.chkExport.AutoSize = True
        Me.chkExport.Checked = True
        Me.chkExport.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExport.Location = New System.Drawing.Point(15, 422)
        Me.chkExport.Name = "chkExport"
        Me.chkExport.Size = New System.Drawing.Size(141, 17)
        Me.chkExport.TabIndex = 11
        Me.chkExport.Text = "Update State Export File"
        Me.chkExport.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(248, 416)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(101, 23)
        Me.btnPreview.TabIndex = 12
        Me.btnPreview.Text = "Save && Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(355, 416)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(101, 23)
        Me.btnSave.TabIndex = 13
        Me.btnSave.Text = "Save && Close"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(462, 416)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(101, 23)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'gcGrantors
        '
        '
        '
        '
        Me.gcGrantors.EmbeddedNavigator.Name = ""
        Me.gcGrantors.Location = New System.Drawing.Point(15, 184)
        Me.gcGrantors.MainView = Me.gvGrantors
        Me.gcGrantors.Name = "gcGrantors"
        Me.gcGrantors.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.gcGrantors.Size = New System.Drawing.Size(548, 104)
        Me.gcGrantors.TabIndex = 15
        Me.gcGrantors.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvGrantors})
        '
        'gvGrantors
        '
        Me.gvGrantors.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.gcolGrantorName, Me.gcolGrantorLastName, Me.gcolGrantorFirstName, Me.gcolGrantorID})
        Me.gvGrantors.GridControl = Me.gcGrantors
        Me.gvGrantors.Name = "gvGrantors"
        Me.gvGrantors.OptionsView.ShowGroupPanel = False
        '
        'gcolGrantorName
        '
        Me.gcolGrantorName.AppearanceCell.BackColor = System.Drawing.Color.White
        Me.gcolGrantorName.AppearanceCell.BackColor2 = System.Drawing.Color.White
        Me.gcolGrantorName.AppearanceCell.BorderColor = System.Drawing.Color.White
        Me.gcolGrantorName.AppearanceCell.ForeColor = System.Drawing.Color.Silver
        Me.gcolGrantorName.AppearanceHeader.BackColor = System.Drawing.Color.White
        Me.gcolGrantorName.AppearanceHeader.BackColor2 = System.Drawing.Color.White
        Me.gcolGrantorName.AppearanceHeader.BorderColor = System.Drawing.Color.White
        Me.gcolGrantorName.AppearanceHeader.Options.UseBackColor = True
        Me.gcolGrantorName.AppearanceHeader.Options.UseBorderColor = True
        Me.gcolGrantorName.Caption = "Grantor Name (Printed Report)"
        Me.gcolGrantorName.FieldName = "Grantors"
        Me.gcolGrantorName.Name = "gcolGrantorName"
        Me.gcolGrantorName.OptionsColumn.AllowEdit = False
        Me.gcolGrantorName.OptionsColumn.AllowMove = False
        Me.gcolGrantorName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.gcolGrantorName.OptionsFilter.AllowFilter = False
        Me.gcolGrantorName.Visible = True
        Me.gcolGrantorName.VisibleIndex = 0
        Me.gcolGrantorName.Width = 206
        '
        'gcolGrantorLastName
        '
        Me.gcolGrantorLastName.Caption = "Last Name (State Export File)"
        Me.gcolGrantorLastName.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.gcolGrantorLastName.FieldName = "LastName"
        Me.gcolGrantorLastName.Name = "gcolGrantorLastName"
        Me.gcolGrantorLastName.OptionsColumn.AllowMove = False
        Me.gcolGrantorLastName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.gcolGrantorLastName.OptionsFilter.AllowFilter = False
        Me.gcolGrantorLastName.Visible = True
        Me.gcolGrantorLastName.VisibleIndex = 1
        Me.gcolGrantorLastName.Width = 203
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'gcolGrantorFirstName
        '
        Me.gcolGrantorFirstName.Caption = "First Name (State Export File)"
        Me.gcolGrantorFirstName.FieldName = "FirstName"
        Me.gcolGrantorFirstName.Name = "gcolGrantorFirstName"
        Me.gcolGrantorFirstName.OptionsColumn.AllowMove = False
        Me.gcolGrantorFirstName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.gcolGrantorFirstName.OptionsFilter.AllowFilter = False
        Me.gcolGrantorFirstName.Visible = True
        Me.gcolGrantorFirstName.VisibleIndex = 2
        Me.gcolGrantorFirstName.Width = 210
        '
        'gcolGrantorID
        '
        Me.gcolGrantorID.Caption = "PartyID"
        Me.gcolGrantorID.FieldName = "PartyID"
        Me.gcolGrantorID.Name = "gcolGrantorID"
        Me.gcolGrantorID.OptionsColumn.AllowEdit = False
        '
        'gcGrantees
        '
        '
        '
        '
        Me.gcGrantees.EmbeddedNavigator.Name = ""
        Me.gcGrantees.Location = New System.Drawing.Point(15, 303)
        Me.gcGrantees.MainView = Me.gvGrantees
        Me.gcGrantees.Name = "gcGrantees"
        Me.gcGrantees.Size = New System.Drawing.Size(548, 107)
        Me.gcGrantees.TabIndex = 16
        Me.gcGrantees.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvGrantees})
        '
        'gvGrantees
        '
        Me.gvGrantees.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.gcolGranteeName, Me.gcolGranteeLastName, Me.gcolGranteeFirstName, Me.gcolGranteeID})
        Me.gvGrantees.GridControl = Me.gcGrantees
        Me.gvGrantees.Name = "gvGrantees"
        Me.gvGrantees.OptionsView.ShowGroupPanel = False
        '
        'gcolGranteeName
        '
        Me.gcolGranteeName.AppearanceCell.ForeColor = System.Drawing.Color.Black
        Me.gcolGranteeName.AppearanceCell.Options.UseForeColor = True
        Me.gcolGranteeName.Caption = "Grantee Name (Printed Report)"
        Me.gcolGranteeName.FieldName = "Grantees"
        Me.gcolGranteeName.Name = "gcolGranteeName"
        Me.gcolGranteeName.OptionsColumn.AllowEdit = False
        Me.gcolGranteeName.OptionsColumn.AllowMove = False
        Me.gcolGranteeName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.gcolGranteeName.OptionsFilter.AllowFilter = False
        Me.gcolGranteeName.Visible = True
        Me.gcolGranteeName.VisibleIndex = 0
        '
        'gcolGranteeLastName
        '
        Me.gcolGranteeLastName.Caption = "Last Name (State Export File)"
        Me.gcolGranteeLastName.FieldName = "LastName"
        Me.gcolGranteeLastName.Name = "gcolGranteeLastName"
        Me.gcolGranteeLastName.OptionsColumn.AllowMove = False
        Me.gcolGranteeLastName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.gcolGranteeLastName.OptionsFilter.AllowFilter = False
        Me.gcolGranteeLastName.Visible = True
        Me.gcolGranteeLastName.VisibleIndex = 1
        '
        'gcolGranteeFirstName
        '
        Me.gcolGranteeFirstName.Caption = "First Name (State Export File)"
        Me.gcolGranteeFirstName.FieldName = "FirstName"
        Me.gcolGranteeFirstName.Name = "gcolGranteeFirstName"
        Me.gcolGranteeFirstName.OptionsColumn.AllowMove = False
        Me.gcolGranteeFirstName.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.gcolGranteeFirstName.OptionsFilter.AllowFilter = False
        Me.gcolGranteeFirstName.Visible = True
        Me.gcolGranteeFirstName.VisibleIndex = 2
        '
        'gcolGranteeID
        '
        Me.gcolGranteeID.Caption = "PartyID"
        Me.gcolGranteeID.FieldName = "PartyID"
        Me.gcolGranteeID.Name = "gcolGranteeID"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(201, 155)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(244, 23)
        Me.btnRefresh.TabIndex = 10
        Me.btnRefresh.Text = "Refresh Last Name and First Name"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'frmPT55Report
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(577, 460)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.gcGrantees)
        Me.Controls.Add(Me.gcGrantors)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.chkExport)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtExemption)
        Me.Controls.Add(Me.txtRN)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtParcelNumber)
        Me.Controls.Add(Me.txtSequenceNumber)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPT55Report"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PT-55 Report"
        CType(Me.gcGrantors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvGrantors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcGrantees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvGrantees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSequenceNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtParcelNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRN As System.Windows.Forms.TextBox
    Friend WithEvents txtExemption As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents chkExport As System.Windows.Forms.CheckBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gcGrantors As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvGrantors As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcGrantees As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvGrantees As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcolGranteeName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolGranteeLastName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolGranteeFirstName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolGrantorName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolGrantorLastName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolGrantorFirstName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolGrantorID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolGranteeID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
End Class
End Namespace
