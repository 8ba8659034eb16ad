Namespace BrateNo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBookTypeOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBookTypeOptions))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtBookTypeName = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.radPagePerDoc = New System.Windows.Forms.RadioButton
        Me.radPagePerPage = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtMaxPages = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chkEnableAutoBook = New System.Windows.Forms.CheckBox
        Me.txtCurrentBook = New System.Windows.Forms.TextBox
        Me.txtNextAvailPage = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.LinkUncheckAll = New System.Windows.Forms.LinkLabel
        Me.LinkCheckAll = New System.Windows.Forms.LinkLabel
        Me.lvwInstTypes = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lvwAssocInstTypes = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.btnOK = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(349, 387)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtBookTypeName)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(341, 361)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtBookTypeName
        '
        Me.txtBookTypeName.Location = New System.Drawing.Point(17, 32)
        Me.txtBookTypeName.Name = "txtBookTypeName"
        Me.txtBookTypeName.Size = New System.Drawing.Size(304, 20)
        Me.txtBookTypeName.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radPagePerDoc)
        Me.GroupBox2.Controls.Add(Me.radPagePerPage)
        Me.GroupBox2.Location = New System.Drawing.Point(17, 270)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(304, 75)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Auto-Page Incrementing"
        '
        'radPagePerDoc
        '
        Me.radPagePerDoc.AutoSize = True
        Me.radPagePerDoc.Location = New System.Drawing.Point(17, 22)
        Me.radPagePerDoc.Name = "radPagePerDoc"
        Me.radPagePerDoc.Size = New System.Drawing.Size(126, 17)
        Me.radPagePerDoc.TabIndex = 0
        Me.radPagePerDoc.Text = "1 page per document"
        Me.radPagePerDoc.UseVisualStyleBackColor = True
        '
        'radPagePerPage
        '
        Me.radPagePerPage.AutoSize = True
        Me.radPagePerPage.Checked = True
        Me.radPagePerPage.Location = New System.Drawing.Point(17, 45)
        Me.radPagePerPage.Name = "radPagePerPage"
        Me.radPagePerPage.Size = New System.Drawing.Size(177, 17)
        Me.radPagePerPage.TabIndex = 1
        Me.radPagePerPage.TabStop = True
        Me.radPagePerPage.Text = "1 page for each document page"
        Me.radPagePerPage.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtMaxPages)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.chkEnableAutoBook)
        Me.GroupBox1.Controls.Add(Me.txtCurrentBook)
        Me.GroupBox1.Controls.Add(Me.txtNextAvailPage)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 198)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Auto-Book Options"
        '
        'txtMaxPages
        '
        Me.txtMaxPages.Location = New System.Drawing.Point(36, 161)
        Me.txtMaxPages.Name = "txtMaxPages"
        Me.txtMaxPages.Size = New System.Drawing.Size(250, 20)
        Me.txtMaxPages.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(33, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Maximum Pages Allowed:"
        '
        'chkEnableAutoBook
        '
        Me.chkEnableAutoBook.AutoSize = True
        Me.chkEnableAutoBook.Location = New System.Drawing.Point(17, 22)
        Me.chkEnableAutoBook.Name = "chkEnableAutoBook"
        Me.chkEnableAutoBook.Size = New System.Drawing.Size(109, 17)
        Me.chkEnableAutoBook.TabIndex = 0
        Me.chkEnableAutoBook.Text = "Enable AutoBook"
        Me.chkEnableAutoBook.UseVisualStyleBackColor = True
        '
        'txtCurrentBook
        '
        Me.txtCurrentBook.Location = New System.Drawing.Point(36, 66)
        Me.txtCurrentBook.MaxLength = 30
        Me.txtCurrentBook.Name = "txtCurrentBook"
        Me.txtCurrentBook.Size = New System.Drawing.Size(250, 20)
        Me.txtCurrentBook.TabIndex = 2
        '
        'txtNextAvailPage
        '
        Me.txtNextAvailPage.Location = New System.Drawing.Point(36, 113)
        Me.txtNextAvailPage.MaxLength = 7
        Me.txtNextAvailPage.Name = "txtNextAvailPage"
        Me.txtNextAvailPage.Size = New System.Drawing.Size(250, 20)
        Me.txtNextAvailPage.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(33, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Current Book:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(33, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Next Available Page:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Book Type Name:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LinkUncheckAll)
        Me.TabPage2.Controls.Add(Me.LinkCheckAll)
        Me.TabPage2.Controls.Add(Me.lvwInstTypes)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(341, 361)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Instrument Types"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LinkUncheckAll
        '
        Me.LinkUncheckAll.AutoSize = True
        Me.LinkUncheckAll.Location = New System.Drawing.Point(76, 338)
        Me.LinkUncheckAll.Name = "LinkUncheckAll"
        Me.LinkUncheckAll.Size = New System.Drawing.Size(31, 13)
        Me.LinkUncheckAll.TabIndex = 4
        Me.LinkUncheckAll.TabStop = True
        Me.LinkUncheckAll.Text = "Clear"
        '
        'LinkCheckAll
        '
        Me.LinkCheckAll.AutoSize = True
        Me.LinkCheckAll.Location = New System.Drawing.Point(14, 338)
        Me.LinkCheckAll.Name = "LinkCheckAll"
        Me.LinkCheckAll.Size = New System.Drawing.Size(50, 13)
        Me.LinkCheckAll.TabIndex = 3
        Me.LinkCheckAll.TabStop = True
        Me.LinkCheckAll.Text = "Select all"
        '
        'lvwInstTypes
        '
        Me.lvwInstTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvwInstTypes.CheckBoxes = True
        Me.lvwInstTypes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvwInstTypes.FullRowSelect = True
        Me.lvwInstTypes.Location = New System.Drawing.Point(17, 36)
        Me.lvwInstTypes.Name = "lvwInstTypes"
        Me.lvwInstTypes.Size = New System.Drawing.Size(305, 295)
        Me.lvwInstTypes.TabIndex = 2
        Me.lvwInstTypes.UseCompatibleStateImageBehavior = False
        Me.lvwInstTypes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 280
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Book Type Name:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TextBox1)
        Me.TabPage3.Controls.Add(Me.lvwAssocInstTypes)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(341, 361)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Other Associated Instruments"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(15, 11)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(309, 40)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.Text = "The instruments listed below are already associated with another book type and can" & _
            "not be associated with the current one."
        '
        'lvwAssocInstTypes
        '
        Me.lvwAssocInstTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvwAssocInstTypes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvwAssocInstTypes.FullRowSelect = True
        Me.lvwAssocInstTypes.Location = New System.Drawing.Point(15, 57)
        Me.lvwAssocInstTypes.Name = "lvwAssocInstTypes"
        Me.lvwAssocInstTypes.Size = New System.Drawing.Size(309, 271)
        Me.lvwAssocInstTypes.TabIndex = 3
        Me.lvwAssocInstTypes.UseCompatibleStateImageBehavior = False
        Me.lvwAssocInstTypes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Instrument"
        Me.ColumnHeader2.Width = 205
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Book Type"
        Me.ColumnHeader3.Width = 100
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(205, 412)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(286, 412)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmBookTypeOptions
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(373, 447)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBookTypeOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Book Type Options"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtBookTypeName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lvwInstTypes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LinkCheckAll As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkUncheckAll As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lvwAssocInstTypes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrentBook As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents radPagePerDoc As System.Windows.Forms.RadioButton
    Friend WithEvents txtNextAvailPage As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radPagePerPage As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkEnableAutoBook As System.Windows.Forms.CheckBox
    Friend WithEvents txtMaxPages As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
End Namespace
