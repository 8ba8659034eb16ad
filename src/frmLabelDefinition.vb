' A Windows Forms editor for label templates, with a live preview, printing and document-label
' output. A tree with two root nodes, PrimaryPage and SecondaryPage, holds the LabelItem objects
' in node Tags, and a property grid edits whichever item node is selected. The tree is the working
' copy: BuildLabel rebuilds mLabelDef from it before each preview or save, and OpenTemplate pushes
' a loaded definition back into it. After every tree clear, LoadItemTree must run again so that
' AddItem and BuildLabel can find the two roots by key. bDirty is set by edits and cleared by
' open, new and save, and SaveIfDirty checks it before New, Open and a user close.
Imports System.IO

Namespace BrateNo
Public Class frmLabelDefinition
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The same filter is assigned to both the open and save dialogs.
    ''' </summary>
    Private Const FILE_FILTER As String = "Document Pro Label Template (*.xml)|*.xml"
    ''' <summary>
    ''' This is the definition that preview, print and document labels render from. BuildLabel
    ''' replaces it and copies only the items and OnePerPage, so SaveTemplate and RenderLabel set
    ''' the remaining header values from the form controls.
    ''' </summary>
    Private mLabelDef As New LabelDefinition
    ''' <summary>
    ''' This stays empty until a template is opened or saved, and an empty value sends Save down the
    ''' Save As path.
    ''' </summary>
    Private mFileName As String
    Private bDirty As Boolean

    Public Sub OpenTemplate()
        'Load an item into the form
        Dim sFile As String
        Dim oItem As LabelItem

        'First, set up the dialog so we only see XML files
        dlgOpen.Filter = FILE_FILTER

        'What kind of window do you want this to be?
        If dlgOpen.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then sFile = dlgOpen.FileName
        ' If the dialog is cancelled, sFile stays Nothing, and VB compares Nothing as equal to "",
        ' so the method does nothing.
        If sFile <> "" Then
            If File.Exists(sFile) Then
                mFileName = sFile
                mLabelDef.Open(sFile)

                'Make sure in the program when you OPEN
                'you set our form object to the opened label
                'def see below
                txtLabelName.Text = mLabelDef.DisplayName
                ' Setting the width and height boxes raises their TextChanged handlers, which
                ' re-render the preview and set bDirty.
                txtWidth.Text = CStr(mLabelDef.Width)
                txtHeight.Text = CStr(mLabelDef.Height)
                chkOnePerPage.Checked = mLabelDef.OnePerPage
                ' Any type other than DocumentLabel is shown as "Return".
                If mLabelDef.LabelType = LabelTypeEnum.DocumentLabel Then
                    cboType.Text = "Document"
                Else
                    cboType.Text = "Return"
                End If

                'Repopulate the treeview
                tvwItems.Nodes.Clear()
                ' Clearing the tree removes the root nodes, so they must be recreated before
                ' AddItem looks them up by key.
                LoadItemTree()
                ' Items are added unselected and in file order, so BuildLabel later reads them
                ' back in that same order.
                For Each oItem In mLabelDef.PrimaryItems
                    AddItem(oItem, True, False)
                Next
                For Each oItem In mLabelDef.SecondaryItems
                    AddItem(oItem, False, False)
                Next
                ' This reset comes last because the control assignments above fire change handlers
                ' that set bDirty.
                bDirty = False

            End If
        End If
    End Sub
    ''' <summary>
    ''' Clearing the text boxes fires their TextChanged handlers, so bDirty is reset only at the
    ''' end. A blank width then makes RenderLabel skip drawing, and the preview is cleared
    ''' explicitly instead.
    ''' </summary>
    Public Sub NewTemplate()
        'Clear out all the items so we can start
        'a new template
        'first clear out the definition and filename properties
        mLabelDef = New LabelDefinition
        mFileName = ""

        'next clear out the form
        txtLabelName.Text = ""
        txtWidth.Text = ""
        txtHeight.Text = ""
        chkOnePerPage.Checked = False
        tvwItems.Nodes.Clear()

        LoadItemTree()

        picPreview.Image = Nothing

        bDirty = False

    End Sub
    ''' <summary>
    ''' The new node goes under the root named by Primary. Its icon and caption come from the item
    ''' type: 1 for Text, 3 for Barcode, 4 for Box. An item of any other type gets a node with no
    ''' caption. The parent is expanded so the new child is visible.
    ''' </summary>
    Public Sub AddItem(ByVal li As LabelItem, ByVal Primary As Boolean, ByVal Selected As Boolean)
        Dim tnParent As TreeNode
        Dim tnItem As TreeNode

        If Primary Then
            tnParent = tvwItems.Nodes("PrimaryPage")
        Else
            tnParent = tvwItems.Nodes("SecondaryPage")
        End If
        tnItem = New TreeNode

        Select Case li.ItemType
            Case LabelItem.LabelItemType.Text
                tnItem.ImageIndex = 1 'Text
                tnItem.SelectedImageIndex = 1
                tnItem.Text = li.Text
            Case LabelItem.LabelItemType.Barcode
                tnItem.ImageIndex = 3 'Barcode
                tnItem.SelectedImageIndex = 3
                tnItem.Text = "Barcode"
            Case LabelItem.LabelItemType.Box
                tnItem.ImageIndex = 4
                tnItem.SelectedImageIndex = 4
                tnItem.Text = "Box"
        End Select

        ' The node stores the LabelItem itself, so edits made in the property grid change the same
        ' object that BuildLabel later collects.
        tnItem.Tag = li

        tnParent.Nodes.Add(tnItem)

        If Selected Then
            tvwItems.SelectedNode = tnItem
        End If
        tnParent.Expand()

    End Sub
    ''' <summary>
    ''' This returns True only when a path is known and Save has run. A cancelled Save As dialog
    ''' returns False, which SaveIfDirty passes on to stop the pending new, open or close. Note that
    ''' mLabelDef is rebuilt from the tree even when no file is chosen.
    ''' </summary>
    Public Function SaveTemplate(ByVal SaveAs As Boolean) As Boolean
        Dim sFile As String
        Dim bRetval As Boolean = False

        If SaveAs Then
            dlgSave.Filter = FILE_FILTER
            'What kind of window do you want this to be?
            If dlgSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then sFile = dlgSave.FileName
        Else
            sFile = mFileName
        End If

        mLabelDef = BuildLabel()

        If sFile <> "" Then

            mLabelDef.DisplayName = txtLabelName.Text
            ' Val reads only the leading number, so "2.5in" gives 2.5, and empty or non-numeric
            ' text gives 0.
            mLabelDef.Width = Val(txtWidth.Text)
            mLabelDef.Height = Val(txtHeight.Text)
            mLabelDef.OnePerPage = chkOnePerPage.Checked
            If cboType.Text = "Document" Then
                mLabelDef.LabelType = LabelTypeEnum.DocumentLabel
            Else
                mLabelDef.LabelType = LabelTypeEnum.ReturnLabel
            End If

            mLabelDef.Save(sFile)
            mFileName = sFile
            bDirty = False

            bRetval = True
        End If

        Return bRetval

    End Function
    ''' <summary>
    ''' The keys "PrimaryPage" and "SecondaryPage" are what AddItem and BuildLabel look up.
    ''' PrimaryPage is added first, which gives it index 0, and NewItem relies on that.
    ''' </summary>
    Public Sub LoadItemTree()
        Dim tnParent As TreeNode

        tnParent = tvwItems.Nodes.Add("PrimaryPage", "Primary Page", 0)
        tnParent.Tag = "PrimaryPage"


        tnParent = tvwItems.Nodes.Add("SecondaryPage", "Secondary Page", 0)
        tnParent.Tag = "SecondaryPage"

    End Sub

    Private Sub frmLabelDefinition_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close started by the user is checked. If the save prompt is cancelled or the save
        ' fails, the form stays open.
        If e.CloseReason = CloseReason.UserClosing Then
            If Not SaveIfDirty() Then
                e.Cancel = True
            End If
        End If

    End Sub
    Private Sub frmLabelDefinition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both dialogs start in the Labels folder under the configured resource path.
        dlgOpen.InitialDirectory = GetOption("resource_path") & "\Labels"
        dlgSave.InitialDirectory = GetOption("resource_path") & "\Labels"

        LoadTypes()
        LoadItemTree()

    End Sub
    Public Sub LoadTypes()
        cboType.Items.Clear()
        cboType.Items.Add("Document")
        cboType.Items.Add("Return")
    End Sub
    ''' <summary>
    ''' The page is chosen from the current selection. A selected item node is replaced by its
    ''' parent root, and anything that is not a root ends the method.
    ''' </summary>
    Public Sub NewItem(ByVal Type As LabelItem.LabelItemType)
        Dim li As New LabelItem
        Dim tnParent As TreeNode
        Dim iNodeCount As Integer


        tnParent = tvwItems.SelectedNode
        If tnParent Is Nothing Then
            Exit Sub
        End If

        If tnParent.Level = 1 Then
            tnParent = tnParent.Parent
        End If

        If tnParent Is Nothing Then
            Exit Sub
        End If

        If tnParent.Level <> 0 Then
            Exit Sub
        End If

        ' The caption number is one more than the page's current item count. For example, with two
        ' items already on the page, a new Text item is named "Text3".
        iNodeCount = tnParent.Nodes.Count + 1

        Select Case Type
            Case LabelItem.LabelItemType.Text
                li.FontFace = "Verdana"
                li.FontBold = False
                li.FontItalic = False
                li.FontSize = 10
                li.FontColor = System.Drawing.Color.Black
            Case LabelItem.LabelItemType.Barcode
                ' Barcode items default to a barcode font at 24 points, while Text and Box items
                ' get Verdana at 10.
                li.FontFace = "3 of 9 Barcode"
                li.FontBold = False
                li.FontItalic = False
                li.FontSize = 24
                li.FontColor = System.Drawing.Color.Black
            Case LabelItem.LabelItemType.Box
                li.FontFace = "Verdana"
                li.FontBold = False
                li.FontItalic = False
                li.FontSize = 10
                li.FontColor = System.Drawing.Color.Black
                ' Only Box items get a default position and a half-unit size here.
                li.Left = 0
                li.Top = 0
                li.Width = 0.5
                li.Height = 0.5
        End Select
        li.Text = Type.ToString & iNodeCount
        li.ItemType = Type

        ' Index 0 is the PrimaryPage root, because LoadItemTree adds it first.
        If 0 = tnParent.Index Then
            AddItem(li, True, True)
        Else
            AddItem(li, False, True)
        End If

        bDirty = True

    End Sub

    Private Sub tvwItems_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwItems.AfterSelect
        Dim tn As TreeNode

        tn = tvwItems.SelectedNode

        ' The grid is cleared first, so selecting a root node leaves nothing to edit.
        pgItem.SelectedObject = Nothing

        If tn IsNot Nothing Then

            If tn.Level = 1 Then
                pgItem.SelectedObject = tn.Tag
            End If

        End If

    End Sub
    ''' <summary>
    ''' This builds a new definition whose item lists reference the tree's LabelItem objects in tree
    ''' order. DisplayName, size and type are not copied here.
    ''' </summary>
    Public Function BuildLabel() As LabelDefinition
        Dim ldRet As New LabelDefinition
        Dim i As Integer
        Dim li As LabelItem
        Dim LevelOneNode As TreeNode
        Dim LevelTwoNode As TreeNode


        i = 0
        LevelOneNode = tvwItems.Nodes("PrimaryPage")

        For Each LevelTwoNode In LevelOneNode.Nodes
            li = LevelTwoNode.Tag
            ldRet.PrimaryItems.Add(li)
            i += 1
        Next

        i = 0
        LevelOneNode = tvwItems.Nodes("SecondaryPage")

        For Each LevelTwoNode In LevelOneNode.Nodes
            li = LevelTwoNode.Tag
            ldRet.SecondaryItems.Add(li)
            i += 1
        Next

        ldRet.OnePerPage = chkOnePerPage.Checked

        Return ldRet

    End Function
    ''' <summary>
    ''' The preview is sized from the width and height boxes multiplied by the screen DPI. For
    ''' example, 4 by 2 at 96 DPI gives a 384 by 192 pixel bitmap. When either size is 0, the old
    ''' preview image is left in place.
    ''' </summary>
    Public Sub RenderLabel()
        Dim bmLabel As Bitmap
        Dim iWidth As Double
        Dim iHeight As Double

        Dim g As Graphics

        g = CreateGraphics()

        iWidth = Val(txtWidth.Text) * g.DpiX
        iHeight = Val(txtHeight.Text) * g.DpiY

        If iWidth = 0 Or iHeight = 0 Then
            Exit Sub
        End If

        bmLabel = New Bitmap(iWidth, iHeight, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

        Dim i As System.Drawing.Image
        ' The bitmap is turned into an Image through a GDI bitmap handle, and the drawing is done
        ' on that Image.
        i = System.Drawing.Image.FromHbitmap(bmLabel.GetHbitmap)

        g = Graphics.FromImage(i)

        g.Clear(Color.White)

        ' These values are copied in because BuildLabel leaves the size unset.
        mLabelDef.Width = Val(txtWidth.Text)
        mLabelDef.Height = Val(txtHeight.Text)
        mLabelDef.RenderToGraphics(g, 1)

        picPreview.Image = i


        'Render the CURRENT label to the PICTUREBOX on the form

    End Sub
    ''' <summary>
    ''' Printing is limited to page 1, and colour is used only if the printer supports it. Print
    ''' raises PrintPage, which renders the current mLabelDef.
    ''' </summary>
    Public Sub PrintLabel()
        Dim psSafe As New System.Drawing.Printing.PaperSize
        With pdLabel.DefaultPageSettings.PrinterSettings
            .MinimumPage = 1
            .MaximumPage = 1
            .FromPage = 1
            .ToPage = 1
        End With
        pdLabel.DefaultPageSettings.Color = pdLabel.PrinterSettings.SupportsColor
        pdLabel.Print()

    End Sub
    ''' <summary>
    ''' The preview always reflects the tree as it is now, not the last saved file.
    ''' </summary>
    Public Sub PreviewLabel()
        mLabelDef = BuildLabel()
        RenderLabel()
    End Sub
    ''' <summary>
    ''' The preview is redrawn first, then the node caption is refreshed from the edited item, and
    ''' then the change is marked.
    ''' </summary>
    Private Sub pgItem_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles pgItem.PropertyValueChanged
        PreviewLabel()
        UpdateSelectedItem()
        bDirty = True
    End Sub
    ''' <summary>
    ''' The grid only shows item nodes, so the selected node's Tag is expected to be a LabelItem.
    ''' Box nodes keep their caption unchanged.
    ''' </summary>
    Public Sub UpdateSelectedItem()
        Dim tnParent As TreeNode
        Dim li As LabelItem

        tnParent = tvwItems.SelectedNode

        If tnParent Is Nothing Then
            Exit Sub
        End If

        li = tnParent.Tag

        Select Case li.ItemType
            Case LabelItem.LabelItemType.Text
                tnParent.ImageIndex = 1 'Text
                tnParent.SelectedImageIndex = 1
                tnParent.Text = li.Text
            Case LabelItem.LabelItemType.Barcode
                tnParent.ImageIndex = 3 'Barcode
                tnParent.SelectedImageIndex = 3
                tnParent.Text = "Barcode"
            Case LabelItem.LabelItemType.Box
        End Select


    End Sub
    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        ' The open proceeds only if the user saved successfully or chose not to save.
        If SaveIfDirty() Then
            OpenTemplate()
            PreviewLabel()
        End If
    End Sub

    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click
        ' An empty file name forces the Save As dialog.
        If mFileName = "" Then
            SaveTemplate(True)
        Else
            SaveTemplate(False)
        End If
    End Sub
    Private Sub mnuFileClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileClose.Click
        Me.Close()

    End Sub
    Private Sub mnuInsertText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertText.Click
        NewItem(LabelItem.LabelItemType.Text)
        PreviewLabel()

    End Sub
    Private Sub mnuViewRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewRefresh.Click
        PreviewLabel()

    End Sub
    Private Sub mnuInsertBarcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertBarcode.Click
        NewItem(LabelItem.LabelItemType.Barcode)
        PreviewLabel()

    End Sub
    ''' <summary>
    ''' Every keystroke re-renders the preview. Partial or empty text gives 0 through Val, so
    ''' RenderLabel skips drawing.
    ''' </summary>
    Private Sub txtWidth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWidth.TextChanged
        RenderLabel()
        bDirty = True
    End Sub
    Private Sub txtHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHeight.TextChanged
        RenderLabel()
        bDirty = True
    End Sub
    Private Sub pdLabel_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdLabel.PrintPage
        ' Printing draws in pixel units and always produces a single page.
        e.Graphics.PageUnit = GraphicsUnit.Pixel

        mLabelDef.RenderToGraphics(e.Graphics, 1)

        e.HasMorePages = False


    End Sub

    ''' <summary>
    ''' The document number is looked up within the current user's department, and an ID greater
    ''' than 0 counts as found. The labels come from mLabelDef, the definition last built or opened.
    ''' The two Boolean flags are the reverse of those used by Preview.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Dim sDocNumber As String
        Dim iDocID As Integer
        Dim ldPrint As New LabelDefinition

        sDocNumber = InputBox("Enter doc number to preview", "Doc Number")

        If sDocNumber <> "" Then
            iDocID = GetDocIDFromDocNumber(sDocNumber, CurrentUser.CurrentDeptID)
            If iDocID > 0 Then
                ldPrint = BuildLabel()
                mLabelDef.PrintDocLabels(iDocID, False, True, Nothing)
            Else
                MessageBox.Show("Couldn't find a document with that number.", "No document found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the same flow as Print, but with the first two flags swapped.
    ''' </summary>
    Private Sub PreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewToolStripMenuItem.Click
        Dim sDocNumber As String
        Dim iDocID As Integer
        Dim ldPrint As New LabelDefinition

        sDocNumber = InputBox("Enter doc number to preview", "Doc Number")

        If sDocNumber <> "" Then
            iDocID = GetDocIDFromDocNumber(sDocNumber, CurrentUser.CurrentDeptID)
            If iDocID > 0 Then
                ldPrint = BuildLabel()
                mLabelDef.PrintDocLabels(iDocID, True, False, Nothing)
            Else
                MessageBox.Show("Couldn't find a document with that number.", "No document found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

    End Sub

    Private Sub mnuFileNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileNew.Click
        If SaveIfDirty() Then
            NewTemplate()
        End If

    End Sub

    Private Sub mnuFileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSaveAs.Click
        SaveTemplate(True)
    End Sub
    ''' <summary>
    ''' True means the caller may continue. Yes returns the result of the save, No returns True, and
    ''' Cancel returns False. A clean form returns True without asking.
    ''' </summary>
    Public Function SaveIfDirty() As Boolean
        Dim res As DialogResult

        If bDirty Then
            res = MessageBox.Show("Save changes to label template?", "Save changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If res = Windows.Forms.DialogResult.Yes Then
                If mFileName <> "" Then
                    Return SaveTemplate(False)
                Else
                    Return SaveTemplate(True)
                End If
            ElseIf res = Windows.Forms.DialogResult.No Then
                Return True
            ElseIf res = Windows.Forms.DialogResult.Cancel Then
                Return False
            End If
        Else
            Return True
        End If

    End Function

    Private Sub txtLabelName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLabelName.TextChanged
        bDirty = True
    End Sub

    Private Sub chkOnePerPage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOnePerPage.CheckedChanged
        bDirty = True
    End Sub

    Private Sub mnuEditDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditDeleteItem.Click
        DeleteItem()
    End Sub

    ''' <summary>
    ''' Only item nodes (level 1) are removed, so the two root pages cannot be deleted. The preview
    ''' is then rebuilt without the removed item.
    ''' </summary>
    Public Sub DeleteItem()
        Dim tnParent As TreeNode

        tnParent = tvwItems.SelectedNode
        If tnParent Is Nothing Then
            Exit Sub
        End If

        If tnParent.Level = 1 Then
            tnParent.Remove()
            bDirty = True
            PreviewLabel()
        End If


    End Sub

    Private Sub tvwItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvwItems.KeyDown
        ' The Delete key follows the same rules as the Edit menu command.
        If e.KeyCode = Keys.Delete Then
            DeleteItem()
        End If

    End Sub

    Private Sub BoxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoxToolStripMenuItem.Click
        NewItem(LabelItem.LabelItemType.Box)
        PreviewLabel()
    End Sub
End Class
End Namespace
