' A Windows Forms designer for a custom layout (receipt, marriage licence or certificate, picked
' by DesignerMode) drawn on an Atalasoft image viewer with an annotation layer. The layout object
' in _Layout owns the field items and subsections. Each field is shown as a LayoutAnnotation whose
' Tag points back to its CustomLayoutItem. Edits flow both ways: dragging or resizing copies
' annotation geometry into the item, and property grid edits copy the item back into the
' annotation. The tree view chooses whether the base layout or one subsection is shown, and
' DrawLayout rebuilds the canvas on every choice. bDirty tracks unsaved changes for the close
' prompt.
Imports System.Drawing.Printing
Imports Atalasoft.Imaging
Imports BrateNo.CustomLayouts
Imports Atalasoft.Annotate

Namespace BrateNo
Public Class frmLayoutDesigner

#Region "Properties"
    ''' <summary>
    ''' The layout being edited. NewLayout replaces it with a new object, while OpenLayout refills
    ''' the existing object from a file.
    ''' </summary>
    Private _Layout As CustomLayoutBase
    ''' <summary>
    ''' Set by every edit and cleared only by a completed save or by NewLayout; FormClosing reads it
    ''' to decide whether to prompt.
    ''' </summary>
    Private bDirty As Boolean = False
    ''' <summary>
    ''' Path of the last save or open. While it is empty, a plain save still shows the save dialog.
    ''' </summary>
    Private sFilename As String

    ''' <summary>
    ''' Next ID handed out by NewField. IDs are integer strings that DeleteSelectedField matches to
    ''' find an item; NewLayout resets this to 1 and SetItemIDs moves it past the last renumbered
    ''' item.
    ''' </summary>
    Dim iNextID As Integer

    ''' <summary>
    ''' Read only in NewLayout, so it must be set before the form loads to get a non-receipt layout.
    ''' </summary>
    Private _designerMode As DesignerModeEnum = DesignerModeEnum.ReceiptMode

    Public Property DesignerMode As DesignerModeEnum
        Get
            Return _designerMode
        End Get
        Set(value As DesignerModeEnum)
            _designerMode = value
        End Set
    End Property

    ''' <summary>
    ''' Selects which CustomLayoutBase subclass NewLayout creates.
    ''' </summary>
    Public Enum DesignerModeEnum
        ReceiptMode = 0
        MarriageLicenseMode = 1
        Certificate = 2
    End Enum

#End Region

    ''' <summary>
    ''' Prompts only when the user closes the form with unsaved edits. DialogResult and MsgBoxResult
    ''' share numeric values for Yes, No and Cancel, so the cast keeps the meaning.
    ''' </summary>
    Private Sub frmLayoutDesigner_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim response As MsgBoxResult

        If e.CloseReason = CloseReason.UserClosing And bDirty Then
            response = CType(MessageBox.Show("Would you like to save changes to this layout before closing?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3), MsgBoxResult)
            Select Case response
                Case MsgBoxResult.Yes
                    Call SaveLayout()
                    ' If the save dialog was cancelled, SaveLayout leaves bDirty True, so the
                    ' close is cancelled rather than losing the edits.
                    If bDirty Then e.Cancel = True
                Case MsgBoxResult.No
                    'Do Nothing
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub


#Region "Loading"
    Private Sub frmLayoutDesigner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run first, because every step below reads properties of _Layout.
        NewLayout()
        imgPreview.AutoZoom = Atalasoft.Imaging.WinControls.AutoZoomMode.None
        imgPreview.Zoom = 1
        imgPreview.Centered = True
        imgPreview.ImageBorderPen = New Atalasoft.Imaging.Drawing.AtalaPen(Color.Black, 1)
        'Setup Resource Directory
        Dim sResDir As String = modMain.GetOption("resource_path") & "\" & _Layout.ResourceDirectoryName
        ' The folder is the resource_path option plus the layout's own subfolder. If creating it
        ' throws, the dialogs are still pointed at that path.
        If Not IO.Directory.Exists(sResDir) Then
            Try
                IO.Directory.CreateDirectory(sResDir)
            Catch ex As Exception

            End Try
        End If

        dlgOpen.InitialDirectory = sResDir
        dlgSave.InitialDirectory = sResDir

        ' For a layout type named Receipt with extension .rcp, this yields "Receipt Layout|*.rcp".
        dlgOpen.Filter = _Layout.LayoutTypeName & " Layout|*" & _Layout.FileExtension
        dlgSave.Filter = _Layout.LayoutTypeName & " Layout|*" & _Layout.FileExtension

        ' The root node sits at level 0 and each subsection gets a level 1 child whose text is its
        ' name. DrawLayout uses the level, and GetSelectedSection matches the text.
        tvParts.Nodes.Add("nBase", _Layout.LayoutTypeName)
        For Each sub_ As CustomLayoutSubSection In _Layout.SubSections
            tvParts.Nodes("nBase").Nodes.Add("n" & sub_.Name, sub_.Name)
        Next

        Me.Text = _Layout.LayoutTypeName & " Designer"
        tsbPrint.Visible = _Layout.CanPrintAndPreview
        tsbPreview.Visible = _Layout.CanPrintAndPreview
        tvParts.ExpandAll()

        'Add default layer, giving at least one layer
        imgPreview.Annotations.Layers.Add(New Atalasoft.Annotate.UI.LayerAnnotation())

        'Change the default layer to the first one in the list
        imgPreview.Annotations.CurrentLayer = imgPreview.Annotations.Layers(0)
    End Sub
#End Region

#Region " Layout Handling Functions "
#Region "Drawing"
    ''' <summary>
    ''' Rebuilds the canvas from _Layout: clears the annotation layers, makes a blank white image of
    ''' the layout size, and then adds annotations for whichever part the tree has selected.
    ''' </summary>
    Public Sub DrawLayout()
        annControl.Layers.Clear()
        'Add default layer, giving at least one layer
        annControl.Layers.Add(New Atalasoft.Annotate.UI.LayerAnnotation())

        ' Width and Height are taken as pixels at 100 dpi, so 850 by 1100 gives an 8.5 by 11 inch
        ' page.
        Dim TempImage As New AtalaImage(CInt(_Layout.Width), CInt(_Layout.Height), PixelFormat.Pixel24bppBgr)
        TempImage.Resolution = New Dpi(100, 100, ResolutionUnit.DotsPerInch)
        TempImage.GetGraphics.Clear(Color.White)
        imgPreview.Image = TempImage

        ' With no tree node selected, the base layout is shown, the same as when the root is
        ' selected.
        If tvParts.SelectedNode Is Nothing OrElse tvParts.SelectedNode.Level = 0 Then
            'Only draw the background image on the base form
            If Not _Layout.Background Is Nothing Then TempImage.GetGraphics.DrawImage(_Layout.Background, 0, 0)
            AddBands()
            For Each Item As CustomLayoutItem In _Layout.LayoutItems
                AddFieldToDesigner(Item)
            Next
        ElseIf tvParts.SelectedNode.Level = 1 Then
            Dim SelectedSection As CustomLayoutSubSection = GetSelectedSection()
            For Each Item As CustomLayoutItem In SelectedSection.Items
                AddFieldToDesigner(Item)
            Next
        End If

        ' AddFieldToDesigner leaves each new field selected, so this clears the selection and a
        ' redraw ends with nothing selected.
        For Each ann As Atalasoft.Annotate.UI.AnnotationUI In annControl.SelectedAnnotations
            ann.Selected = False
        Next
    End Sub

    ''' <summary>
    ''' Removes the field behind the active annotation from whichever list the tree selection shows,
    ''' matching by ID, and then removes the annotation. The caller must ensure the active
    ''' annotation is a LayoutAnnotation with a Tag.
    ''' </summary>
    Public Sub DeleteSelectedField()
        Dim ft As String = ""
        Dim Selected As LayoutAnnotation = CType(annControl.ActiveAnnotation, LayoutAnnotation)
        Dim CItem As CustomLayoutItem = CType(Selected.Tag, CustomLayoutItem)
        Dim sID As String = CItem.ID
        If tvParts.SelectedNode Is Nothing OrElse tvParts.SelectedNode.Level = 0 Then
            For Each Item As CustomLayoutItem In _Layout.LayoutItems
                If Item.ID = sID Then
                    _Layout.LayoutItems.Remove(Item)
                    ' Leaving the loop right after Remove stops the For Each from enumerating a
                    ' list it has just changed.
                    Exit For
                End If
            Next
        ElseIf tvParts.SelectedNode.Level = 1 Then
            Dim SelectedSection As CustomLayoutSubSection = GetSelectedSection()
            For Each Item As CustomLayoutItem In SelectedSection.Items
                If Item.ID = sID Then
                    SelectedSection.Items.Remove(Item)
                    Exit For
                End If
            Next
        End If

        Selected.Remove()
        bDirty = True
    End Sub

    ''' <summary>
    ''' Draws one hatched band per subsection, 20 units tall and spanning the width at the section's
    ''' Top. The section name is stored in Data.Name so BandMoving can find the section again.
    ''' </summary>
    Public Sub AddBands()
        For Each Section As CustomLayoutSubSection In _Layout.SubSections
            'Visual Band
            Dim BandAnn As New Atalasoft.Annotate.UI.TextAnnotation
            BandAnn.Text = Section.Name
            BandAnn.Fill = New Atalasoft.Annotate.AnnotationBrush(Drawing2D.HatchStyle.Percent25, Color.LightGray, Color.Transparent)
            BandAnn.Outline = New Atalasoft.Annotate.AnnotationPen(Color.LightGray)
            BandAnn.Data.CanResize = False
            BandAnn.Location = New Point(2, Section.Top)
            BandAnn.Size = New Size(CInt(_Layout.Width - 2), 20)
            BandAnn.Data.Name = Section.Name
            BandAnn.CanRotate = False
            AddHandler BandAnn.Moving, AddressOf BandMoving
            AddHandler BandAnn.DoubleClick, AddressOf BandEdit
            annControl.CurrentLayer.Items.Add(BandAnn)
        Next
    End Sub

    ''' <summary>
    ''' Turning off edit mode on double-click keeps the band's label, which is the section name,
    ''' from being typed over.
    ''' </summary>
    Public Sub BandEdit(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CBand As Atalasoft.Annotate.UI.TextAnnotation = CType(sender, Atalasoft.Annotate.UI.TextAnnotation)
        CBand.EditMode = False
    End Sub
    ''' <summary>
    ''' Keeps a dragged band inside the page and writes its Y into the section's Top. For example,
    ''' with Height 1100, Y 1095 becomes 1080 and Y -5 becomes 0. Resetting X to 2 makes bands move
    ''' only vertically. A band whose name matches no section is left alone.
    ''' </summary>
    Public Sub BandMoving(ByVal sender As Object, ByVal e As Atalasoft.Annotate.AnnotationLocationChangedEventArgs)
        Dim Band As Atalasoft.Annotate.UI.TextAnnotation = CType(sender, Atalasoft.Annotate.UI.TextAnnotation)
        Dim bp As Integer = CInt(Band.Location.Y)
        Dim Section As CustomLayoutSubSection = Nothing

        For Each tempSection As CustomLayoutSubSection In _Layout.SubSections
            If tempSection.Name = Band.Data.Name Then Section = tempSection
        Next

        If Not Section Is Nothing Then
            If bp < 0 Then
                bp = 0
            ElseIf bp > _Layout.Height - 20 Then
                bp = CInt(_Layout.Height - 20)
            End If
            Section.Top = bp
            Band.Location = New Point(2, bp)
            bDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Creates an 80 by 18 field at (20,20) in 10 pt Tahoma. It goes into the base list when the
    ''' root or no node is selected, otherwise into the selected section.
    ''' </summary>
    Public Sub NewField()
        Dim FieldItem As New CustomLayoutItem
        FieldItem.Size = New Size(80, 18)
        FieldItem.Location = New Point(20, 20)
        FieldItem.Text = "New Field"
        FieldItem.Font = New Font("Tahoma", 10, FontStyle.Regular, GraphicsUnit.Point)
        FieldItem.ID = CStr(iNextID)
        iNextID += 1

        If tvParts.SelectedNode Is Nothing OrElse tvParts.SelectedNode.Level = 0 Then
            _Layout.LayoutItems.Add(FieldItem)
        Else
            Dim SelectedSection As CustomLayoutSubSection = GetSelectedSection()
            SelectedSection.Items.Add(FieldItem)
        End If

        AddFieldToDesigner(FieldItem)
        bDirty = True
    End Sub

    ''' <summary>
    ''' Returns the first subsection whose name equals the selected level 1 node's text. Returns
    ''' Nothing for no selection, the root node or no match.
    ''' </summary>
    Public Function GetSelectedSection() As CustomLayoutSubSection
        If tvParts.SelectedNode IsNot Nothing AndAlso tvParts.SelectedNode.Level = 1 Then
            For Each Section As CustomLayoutSubSection In _Layout.SubSections
                If Section.Name = tvParts.SelectedNode.Text Then Return Section
            Next
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds a hatched-outline annotation mirroring the item and links it back through Tag. The
    ''' new field becomes the only selected annotation, and the property grid shows its item.
    ''' </summary>
    Public Sub AddFieldToDesigner(ByVal Item As CustomLayoutItem)
        Dim NewField As New LayoutAnnotation

        Dim pen As New Pen(Color.LightGray)
        Dim tn As New TreeNode
        pen.Brush = New System.Drawing.Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent50, Color.LightGray, Color.Transparent)

        NewField.Outline = New Atalasoft.Annotate.AnnotationPen(New Atalasoft.Annotate.AnnotationBrush(Drawing2D.HatchStyle.Percent50, Color.LightGray, Color.Transparent))
        NewField.Fill = New Atalasoft.Annotate.AnnotationBrush(Color.Transparent)
        NewField.Location = Item.Location
        NewField.Size = Item.Size
        NewField.Text = Item.Text
        ' Converts the System.Drawing font into the annotation's own font type, keeping name, size
        ' and each style flag.
        NewField.Font = New Atalasoft.Annotate.AnnotationFont(Item.Font.Name, Item.Font.Size, Item.Font.Bold, Item.Font.Italic, Item.Font.Underline, Item.Font.Strikeout)
        NewField.Alignment = ToStringAlign(Item.HAlignment)
        NewField.AllowClickThrough = False

        ' Only text edits made on the canvas reach the item through this handler; geometry is
        ' synced by the Moved and Resized handlers.
        AddHandler NewField.PropertyChanging, AddressOf AnnPropChange

        annControl.CurrentLayer.Items.Add(NewField)
        For Each ann As Atalasoft.Annotate.UI.AnnotationUI In annControl.SelectedAnnotations
            ann.Selected = False
        Next
        NewField.Selected = True
        propMain.SelectedObject = Item

        NewField.Tag = Item
    End Sub

    Public Sub AnnPropChange(ByVal sender As Object, ByVal e As Atalasoft.Annotate.AnnotationPropertyChangingEventArgs)
        ' Copies the typed text into the item at once, so saving never loses in-place text edits.
        If e.PropertyName = "Text" Then
            Dim ann As LayoutAnnotation = CType(sender, LayoutAnnotation)

            Dim Item As CustomLayoutItem = CType(ann.Tag, CustomLayoutItem)
            Item.Text = CStr(e.NewValue)

            bDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Band annotations are not LayoutAnnotations, so only field moves update an item. Any move
    ''' still marks the layout dirty, since BandMoving has already changed the section.
    ''' </summary>
    Private Sub annControl_Move(ByVal sender As Object, ByVal e As Atalasoft.Annotate.AnnotationEventArgs) Handles annControl.Moved
        If TypeOf annControl.ActiveAnnotation Is LayoutAnnotation Then
            UpdateLayoutItem()
        End If
        bDirty = True
    End Sub

    Private Sub annControl_Resize(ByVal sender As Object, ByVal e As Atalasoft.Annotate.AnnotationEventArgs) Handles annControl.Resized
        If TypeOf annControl.ActiveAnnotation Is Atalasoft.Annotate.UI.TextAnnotation Then
            Dim ann As LayoutAnnotation = CType(annControl.ActiveAnnotation, LayoutAnnotation)
            ' The Tag check limits the update to annotations that carry a layout item.
            If TypeOf ann.Tag Is CustomLayoutItem Then UpdateLayoutItem()

            bDirty = True
        End If
    End Sub

    ''' <summary>
    ''' The grid shows the item for a field, nothing for a band, and the whole layout when nothing
    ''' is active.
    ''' </summary>
    Private Sub annControl_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles annControl.SelectionChanged
        If Not annControl.ActiveAnnotation Is Nothing Then
            If TypeOf annControl.ActiveAnnotation Is LayoutAnnotation Then
                Dim ann As LayoutAnnotation = CType(annControl.ActiveAnnotation, LayoutAnnotation)

                Dim Item As CustomLayoutItem = CType(ann.Tag, CustomLayoutItem)
                propMain.SelectedObject = Item
            Else
                propMain.SelectedObject = Nothing
            End If
        Else
            propMain.SelectedObject = _Layout
        End If
    End Sub

    ''' <summary>
    ''' Copies the active annotation's size, position, text, font and alignment into its item. CInt
    ''' rounds half to even, so a width of 20.5 becomes 20 and 21.5 becomes 22.
    ''' </summary>
    Public Sub UpdateLayoutItem()
        Dim ann As LayoutAnnotation = CType(annControl.ActiveAnnotation, LayoutAnnotation)

        Dim Item As CustomLayoutItem = CType(ann.Tag, CustomLayoutItem)

        Item.Size = New Size(CInt(ann.Size.Width), CInt(ann.Size.Height))
        Item.Location = New Point(CInt(ann.Location.X), CInt(ann.Location.Y))
        Item.Text = ann.Text
        Item.Font = FontFromAnnFont(ann.Font)
        Item.HAlignment = ToHAlign(ann.Alignment)

        propMain.SelectedObject = Item
    End Sub

    Public Function FontFromAnnFont(ByVal annfont As Atalasoft.Annotate.AnnotationFont) As Font
        ' Nothing converts to FontStyle.Regular (0), and each set flag is ORed in. Bold plus
        ' Underline gives 1 Or 4 = 5.
        Dim fs As FontStyle = Nothing
        If annfont.Bold Then
            fs = fs Or FontStyle.Bold
        End If
        If annfont.Italic Then
            fs = fs Or FontStyle.Italic
        End If
        If annfont.Underline Then
            fs = fs Or FontStyle.Underline
        End If
        If annfont.Strikeout Then
            fs = fs Or FontStyle.Strikeout
        End If
        Return New Font(annfont.Name, annfont.Size, fs)
    End Function

    Public Function AnnFontFromFont(ByVal font As Font) As Atalasoft.Annotate.AnnotationFont
        Return New Atalasoft.Annotate.AnnotationFont(font.Name, font.Size, font.Bold, font.Italic, font.Underline, font.Strikeout)
    End Function

    ''' <summary>
    ''' Reverse of UpdateLayoutItem: pushes the item's values onto the active annotation after a
    ''' property grid edit.
    ''' </summary>
    Public Sub UpdateAnnotation()
        Dim ann As LayoutAnnotation = CType(annControl.ActiveAnnotation, LayoutAnnotation)

        Dim Item As CustomLayoutItem = CType(ann.Tag, CustomLayoutItem)

        ann.Size = New Size(Item.Size.Width, Item.Size.Height)
        ann.Location = New Point(Item.Location.X, Item.Location.Y)
        ann.Text = Item.Text
        ann.Font = AnnFontFromFont(Item.Font)
        ann.Alignment = ToStringAlign(Item.HAlignment)
    End Sub

    ''' <summary>
    ''' An item edit only needs its annotation refreshed. A layout edit may change size, background
    ''' or band data, so the whole canvas is redrawn.
    ''' </summary>
    Private Sub propMain_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles propMain.PropertyValueChanged
        'update item
        If TypeOf propMain.SelectedObject Is CustomLayoutItem Then
            Dim Txt As Atalasoft.Annotate.UI.TextAnnotation = CType(annControl.ActiveAnnotation, Atalasoft.Annotate.UI.TextAnnotation)

            Dim Item As CustomLayoutItem = CType(propMain.SelectedObject, CustomLayoutItem)

            UpdateAnnotation()
        ElseIf TypeOf propMain.SelectedObject Is CustomLayoutBase Then
            DrawLayout()
        End If
        bDirty = True
    End Sub


#End Region

    ''' <summary>
    ''' Reuses the last file unless SaveAs is requested or no file is known. A cancelled dialog
    ''' leaves sFile empty, so nothing is saved and bDirty keeps its value.
    ''' </summary>
    Public Sub SaveLayout(Optional ByVal SaveAs As Boolean = False)
        Dim sFile As String = ""
        If sFilename <> "" And Not SaveAs Then
            sFile = sFilename
        ElseIf dlgSave.ShowDialog = DialogResult.OK Then
            sFile = dlgSave.FileName
        End If
        If sFile <> "" Then
            _Layout.Save(sFile)
            sFilename = sFile
            bDirty = False
        End If
    End Sub

    Public Sub OpenLayout()
        ' Clearing the name stops the dialog from offering the previously chosen file.
        dlgOpen.FileName = ""
        If dlgOpen.ShowDialog = DialogResult.OK Then
            Dim sFile As String = dlgOpen.FileName
            ' Loads into the existing layout object. Loaded items then get new IDs before they are
            ' drawn.
            _Layout.Open(sFile)
            SetItemIDs()
            sFilename = sFile
            propMain.SelectedObject = _Layout
            DrawLayout()
        End If
    End Sub

    ''' <summary>
    ''' Numbers base items first, then each section's items in order. Two base items and a section
    ''' of three get IDs 1 to 5, and the next new field gets 6.
    ''' </summary>
    Public Sub SetItemIDs()
        Dim iNext As Integer = 1
        For Each Item As CustomLayoutItem In _Layout.LayoutItems
            Item.ID = CStr(iNext)
            iNext += 1
        Next
        For Each Section As CustomLayoutSubSection In _Layout.SubSections
            For Each Item As CustomLayoutItem In Section.Items
                Item.ID = CStr(iNext)
                iNext += 1
            Next
        Next
        iNextID = iNext
    End Sub
#End Region


#Region "Toolbar"
    ''' <summary>
    ''' Every change of tree selection redraws the canvas for the chosen part.
    ''' </summary>
    Private Sub tvParts_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvParts.AfterSelect
        DrawLayout()
    End Sub

    Private Sub imgPreview_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles imgPreview.KeyDown
        ' The checks here supply what DeleteSelectedField needs: focus on the viewer and an active
        ' field annotation that has a Tag.
        If e.KeyCode = Keys.Delete And imgPreview.Focused = True Then
            If annControl.ActiveAnnotation IsNot Nothing AndAlso TypeOf annControl.ActiveAnnotation Is LayoutAnnotation Then
                Dim Selected As LayoutAnnotation = CType(annControl.ActiveAnnotation, LayoutAnnotation)
                If Selected.Tag IsNot Nothing Then
                    DeleteSelectedField()
                End If
            End If
        End If
    End Sub
    Private Sub tsbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOpen.Click
        OpenLayout()
    End Sub
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        ' Holding Shift while clicking Save forces the save dialog, acting as Save As.
        If My.Computer.Keyboard.ShiftKeyDown Then
            SaveLayout(True)
        Else
            SaveLayout()
        End If
    End Sub
    Private Sub tsbAddField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddField.Click
        NewField()
    End Sub

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        PrintLayout(False)
    End Sub
    ''' <summary>
    ''' Asks for a receipt number, looks up its ReceiptID with a positional OleDb parameter, and
    ''' prints or previews when an ID above zero is found. An empty entry, or a lookup returning
    ''' Nothing (which Convert.ToInt32 turns into 0), skips printing.
    ''' </summary>
    Public Sub PrintLayout(ByVal Preview As Boolean)
        Dim NewLayout As CustomLayouts.ReceiptLayout = CType(_Layout, CustomLayouts.ReceiptLayout)
        Dim ReceiptID As Integer
        Dim smexcute As String = InputBox("Enter a receipt number:", "Preview Receipt")
        If smexcute <> "" Then
            Dim conn As New OleDb.OleDbConnection
            Dim com As New OleDb.OleDbCommand
            conn.ConnectionString = DBConStr
            conn.Open()
            com.Connection = conn
            Dim sQuery As String = "SELECT ReceiptID FROM Receipts WHERE ReceiptNumber = ?"
            com.CommandText = sQuery
            com.Parameters.AddWithValue("ReceiptNumber", smexcute)
            ReceiptID = Convert.ToInt32(com.ExecuteScalar)
            com.Dispose()
            conn.Close()
            conn.Dispose()
        End If

        If ReceiptID > 0 Then
            NewLayout.Print(ReceiptID, Preview)
        End If
    End Sub
    ''' <summary>
    ''' Maps Left to Near, Center to Center and Right to Far, which is how the annotation aligns
    ''' text.
    ''' </summary>
    Public Function ToStringAlign(ByVal HAlign As HorizontalAlignment) As StringAlignment
        Select Case HAlign
            Case HorizontalAlignment.Left
                Return StringAlignment.Near
            Case HorizontalAlignment.Center
                Return StringAlignment.Center
            Case HorizontalAlignment.Right
                Return StringAlignment.Far
        End Select
    End Function
    ''' <summary>
    ''' Reverse of ToStringAlign, used when copying annotation alignment back into an item.
    ''' </summary>
    Public Function ToHAlign(ByVal StringAlign As StringAlignment) As HorizontalAlignment
        Select Case StringAlign
            Case StringAlignment.Near
                Return HorizontalAlignment.Left
            Case StringAlignment.Center
                Return HorizontalAlignment.Center
            Case StringAlignment.Far
                Return HorizontalAlignment.Right
        End Select
    End Function
    Private Sub tsbPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPreview.Click
        PrintLayout(True)
    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        NewLayout()
    End Sub

    ''' <summary>
    ''' Creates an empty layout of the type chosen by DesignerMode, resets the ID counter and file
    ''' path, draws it, shows it in the grid and marks it clean.
    ''' </summary>
    Public Sub NewLayout()
        Dim CreatedLayout As CustomLayoutBase = Nothing

        Select Case _designerMode
            Case DesignerModeEnum.ReceiptMode
                CreatedLayout = New CustomLayouts.ReceiptLayout
            Case DesignerModeEnum.MarriageLicenseMode
                CreatedLayout = New MarriageLayout
            Case DesignerModeEnum.Certificate
                CreatedLayout = New CertificateLayout
        End Select

        iNextID = 1
        sFilename = ""

        _Layout = CreatedLayout
        DrawLayout()
        propMain.SelectedObject = _Layout
        bDirty = False
    End Sub

    Private Sub propMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles propMain.Click

    End Sub

    Private Sub miRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miRemove.Click
        ' Clears the background, then refreshes the grid and the canvas so both stop showing the
        ' old image.
        _Layout.Background = Nothing
        propMain.Refresh()
        DrawLayout()
    End Sub

    Private Sub menuProps_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles menuProps.Opening
        'Only show the Remove button for background images
        If propMain.SelectedGridItem.Label = "Background" Then
            miRemove.Enabled = True
        Else
            miRemove.Enabled = False
        End If
    End Sub
#End Region

End Class
End Namespace
