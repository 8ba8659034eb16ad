' Displays pages from a list of image sets in an annotation viewer, draws locked margin guide
' lines on an overlay layer and lets the user pan, select, magnify, stamp, print and export.
' Callers add image sets, pick one as current, and then call LoadPage or the next and previous
' methods. LoadPage shows the page bitmap, clears the editable layer, redraws the margin overlay
' and, for the first set only, asks the DocumentBinding in DataContext to load that page's
' annotations. Both layers are created once and reused for every page.
Imports System.Drawing.Drawing2D
Imports Atalasoft.Annotate
Imports Atalasoft.Annotate.Wpf
Imports Atalasoft.Imaging
Imports Atalasoft.Imaging.Codec
Imports Atalasoft.Imaging.WinControls
Imports Atalasoft.Imaging.Wpf
Imports BrateNo.eRecording.UI

Namespace BrateNo
''' <summary>
''' This is the annotation editor control
''' </summary>
''' <remarks></remarks>
Partial Public Class ImageEditor
    Inherits System.Windows.Controls.UserControl


    ''' <summary>
    ''' Image sets the control can show; _currentImageSetIndex picks one, and it is -1 after
    ''' ClearImageSets and 0 after any AddImageSet.
    ''' </summary>
    Private _imageSets As New List(Of BrateNo.DocImaging.IImageList)
    Private _currentImageSetIndex As Integer
    ''' <summary>
    ''' Holds the margin lines, which are locked and redrawn on each page load; ToggleGrid shows or
    ''' hides it.
    ''' </summary>
    Private _baseOverlayLayer As New WpfLayerAnnotation()
    ''' <summary>
    ''' The editable layer that the constructor makes current, so user annotations and loaded
    ''' annotations go here.
    ''' </summary>
    Private _annotationLayer As New WpfLayerAnnotation()
    Private _mouseTool As DocImaging.EditorToolEnum
#Region "Properties"

    ''' <summary>
    ''' Gets/Sets the current editor tool.  Changing this property
    ''' changes the cursor used when interacting with the image.
    ''' </summary>
    ''' <value>EditorToolEnum value</value>
    ''' <remarks></remarks>
    Public Property EditorTool() As DocImaging.EditorToolEnum
        Get
            ' Only Hand, Selector and Magnify install a new mouse tool; any other value is stored
            ' and the viewer's tool is left unchanged.
            Return _mouseTool
        End Get
        Set(ByVal value As DocImaging.EditorToolEnum)
            _mouseTool = value

            Select Case value
                Case DocImaging.EditorToolEnum.Hand
                    ShowHandTool()
                Case DocImaging.EditorToolEnum.Selector
                    ShowSelectorTool()
                Case DocImaging.EditorToolEnum.Magnify
                    ShowMagnifierTool()
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Gets the current imageset displayed in the viewer
    ''' </summary>
    Public ReadOnly Property CurrentImageSet() As DocImaging.IImageList
        Get
            ' Needs at least one image set, because after ClearImageSets the index is -1 and the
            ' list indexer throws.
            Return _imageSets(_currentImageSetIndex)
        End Get
    End Property
#End Region

    ''' <summary>
    ''' InitializeComponent must run first because AnnotationViewer is created from the XAML; the
    ''' layers must exist before any page loads.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        AnnotationViewer.ImageViewer.AutoZoom = Atalasoft.Imaging.Wpf.AutoZoomMode.FitToWidth

        AddAnnotationLayers()

        ' Goes through the property rather than the field so that the panning tool is actually
        ' installed.
        Me.EditorTool = DocImaging.EditorToolEnum.Hand
    End Sub
#Region "Public Methods"

    Private Sub AddAnnotationLayers()
        _annotationLayer.Name = "Annotations"
        AnnotationViewer.Annotations.Layers.Add(_annotationLayer)
        _baseOverlayLayer.Name = "BaseOverlay"
        AnnotationViewer.Annotations.Layers.Add(_baseOverlayLayer)

        ' Rotation snapping settings for annotations on the viewer.
        AnnotationViewer.Annotations.RotationSnapInterval = 90.0
        AnnotationViewer.Annotations.RotationSnapThreshold = 30.0

        ' Makes the editable layer current so new and loaded annotations do not land on the locked
        ' overlay.
        AnnotationViewer.Annotations.CurrentLayer = _annotationLayer
    End Sub

    ''' <summary>
    ''' Removes all images from the display
    ''' </summary>
    Public Sub ClearImageSets()
        _imageSets.Clear()
        _currentImageSetIndex = -1
    End Sub

    ''' <summary>
    ''' Adds an image to the imageset and sets it as current
    ''' </summary>
    Public Sub AddImageSet(ByVal imageset As DocImaging.IImageList)
        _imageSets.Add(imageset)
        ' The index is always reset to 0, so after several adds the first set added stays current
        ' rather than the newest one.
        _currentImageSetIndex = 0
    End Sub

    ''' <summary>
    ''' Gets the number of imagesets
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property ImageSetCount() As Integer
        Get
            Return _imageSets.Count
        End Get
    End Property

    ''' <summary>
    ''' Sets the index of the imageset that is currently being displayed
    ''' </summary>
    ''' <param name="index"></param>
    ''' <returns></returns>
    Public Function SetCurrentImageSet(ByVal index As Integer) As Boolean
        ' An out-of-range index returns False and leaves the current set unchanged; no page is
        ' loaded, so callers must call LoadPage afterwards.
        If (index >= 0 AndAlso index < _imageSets.Count) Then
            _currentImageSetIndex = index
            Return True
        End If
        Return False
    End Function

    Public Function GetImageSet(ByVal index As Integer) As DocImaging.IImageList
        If (index >= 0 AndAlso index < _imageSets.Count) Then
            Return _imageSets(index)
        Else
            ' Returns Nothing rather than throwing when the index is out of range.
            Return Nothing
        End If
    End Function

    Public Sub LoadNextPage()
        ' NextPage moves the set's page position and reports success; LoadPage then repeats the
        ' move with GoToPage and redraws the page.
        If (CurrentImageSet.NextPage()) Then
            LoadPage(CurrentImageSet.CurrentPage)
        End If
    End Sub

    Public Sub LoadPrevPage()
        If (CurrentImageSet.PreviousPage()) Then
            LoadPage(CurrentImageSet.CurrentPage)
        End If
    End Sub

    Public Function HasNextPage() As Boolean
        Return _imageSets(_currentImageSetIndex).HasNextPage
    End Function

    Public Function HasPrevPage() As Boolean
        Return _imageSets(_currentImageSetIndex).HasPreviousPage
    End Function

    ''' <summary>
    ''' Pages are 1-based, matching the 1 To PageCount loop in PrintImages; if GoToPage fails,
    ''' nothing on screen changes.
    ''' </summary>
    Public Sub LoadPage(ByVal page As Integer)
        'call GoToPage because it returns true if success and false otherwise,
        'whereas CurrentPage is an integer and you have to check it against the
        'requested page, and if it doesn't match that, then you grab the proper
        'previous page count to see if the current imageset snapped back to it.
        If (CurrentImageSet.GoToPage(page)) Then
            ' Shows, for example, "3 of 10" for the third page of a ten-page set.
            PageLabel.Content = CurrentImageSet.CurrentPage & " of " & CurrentImageSet.PageCount
            AnnotationViewer.ImageViewer.Image = Atalasoft.Imaging.AtalaImage.FromBitmap(CurrentImageSet.GetCurrentImage())
            If AnnotationViewer.Annotations.CurrentLayer IsNot Nothing Then
                ' Annotations from the previous page are dropped here before the new page's
                ' annotations are loaded.
                AnnotationViewer.Annotations.CurrentLayer.Items.Clear()
            Else
                AnnotationViewer.Annotations.Layers.Add(New WpfLayerAnnotation())
            End If
            ' Must come after the new image is assigned, because the margins are sized from that
            ' image's width, height and resolution.
            AddMargin()

            ' DataContext must be a DocumentBinding; DirectCast throws for any other type and
            ' yields Nothing when DataContext is empty.
            Dim vm As BrateNo.eRecording.UI.DocumentBinding = DirectCast(Me.DataContext, BrateNo.eRecording.UI.DocumentBinding)
            ' Stored annotations are loaded only for the first image set; other sets show a blank
            ' editable layer.
            If _currentImageSetIndex = 0 Then
                vm.LoadAnnotations(AnnotationViewer.Annotations.CurrentLayer, page)
            End If

        End If
    End Sub

    Private Sub AddMargin()
        Dim image As AtalaImage = AnnotationViewer.ImageViewer.Image
        ' Only the horizontal resolution is used, so both axes are measured with the X dpi.
        Dim dpi As Integer = CInt(image.Resolution.X)
        With _baseOverlayLayer
            ' Clearing first keeps lines from piling up as pages change.
            .Items.Clear()
            AddMarginLinesBusted(_baseOverlayLayer, image, dpi)
            LockItems(_baseOverlayLayer)
        End With
    End Sub

    ''' <summary>
    ''' Stops the guide lines from being moved, resized, rotated or selected, so user edits reach
    ''' only the annotation layer.
    ''' </summary>
    Private Sub LockItems(layer As WpfLayerAnnotation)
        For Each ui As WpfAnnotationUI In layer.Items
            ui.CanMove = False
            ui.CanResize = False
            ui.CanRotate = False
            ui.CanSelect = False
        Next
    End Sub

    Private Sub AddMarginRects(layer As WpfLayerAnnotation, image As AtalaImage, dpi As Integer)
        Dim r As New WpfRectangleAnnotation()

        ' The image width is converted to whole inches with CInt, which rounds half to even: 2550
        ' pixels at 300 dpi is 8.5, which becomes 8, so the shape is 2400 by 900 pixels.
        Dim leftMargin As WpfPolygonAnnotation = GetRectAnnotation(CInt(image.Width / dpi), 3, dpi)
        leftMargin.Fill = New AnnotationBrush(Color.FromArgb(86, 255, 0, 0))
        leftMargin.Location = New System.Windows.Point(0.0, 0.0)
        layer.Items.Add(leftMargin)

        ' A shape 1 inch wide and as tall as the image in whole inches, also placed at the origin.
        Dim bottomMargin As WpfPolygonAnnotation = GetRectAnnotation(1, CInt(image.Height / dpi), dpi)
        bottomMargin.Fill = New AnnotationBrush(Color.FromArgb(86, 255, 0, 0))
        bottomMargin.Location = New System.Windows.Point(0.0, 0.0)
        layer.Items.Add(bottomMargin)
    End Sub

    Private Sub AddMarginLines(layer As WpfLayerAnnotation, image As AtalaImage, dpi As Integer)
        Dim pen As New AnnotationPen(Color.DarkRed)
        pen.Width = 20

        Dim data As New PolygonData()
        ' Fixed pixel coordinates: a vertical polygon at x = 300 running the full image height,
        ' with a transparent fill.
        data.Points.Add(New PointF(300, 0))
        data.Points.Add(New PointF(300, image.Height))
        Dim p As New WpfPolygonAnnotation(data)
        p.Fill = New AnnotationBrush(Color.Transparent)


        layer.Items.Add(p)
    End Sub

    Private Sub AddMarginLinesBusted(layer As WpfLayerAnnotation, image As AtalaImage, dpi As Integer)
        Dim pen As New AnnotationPen(Color.DarkRed)
        Dim startPoint As PointF
        Dim endPoint As PointF
        Dim threeWidth As Decimal
        ' The first page gets a 3 inch top margin and every other page 1 inch; at 300 dpi the top
        ' line sits at y = 900 or y = 300.
        If CurrentImageSet.CurrentPage = 1 Then
            threeWidth = 3
        Else
            threeWidth = 1
        End If
        Dim oneWidth As Decimal = 0.5D
        Dim oneHeight As Decimal = 1
        ' The pen is one sixteenth of an inch wide, for example 18.75 pixels at 300 dpi; the brush
        ' alpha of 32 keeps the lines faint.
        pen.Width = CSng(dpi / 16)
        pen.Brush = New AnnotationBrush(Color.FromArgb(32, 255, 0, 0))

        Dim data As LineData

        startPoint = New PointF(oneWidth * dpi, 0)
        endPoint = New PointF(oneWidth * dpi, image.Height)
        data = New LineData(pen, startPoint, endPoint)
        layer.Items.Add(New WpfLineAnnotation(data))

        ' At 300 dpi on an image 2550 pixels wide, the right line sits at x = 2550 - 150 = 2400.
        startPoint = New PointF(image.Width - (oneWidth * dpi), 0)
        endPoint = New PointF(image.Width - (oneWidth * dpi), image.Height)
        data = New LineData(pen, startPoint, endPoint)
        layer.Items.Add(New WpfLineAnnotation(data))

        startPoint = New PointF(0, threeWidth * dpi)
        endPoint = New PointF(image.Width, threeWidth * dpi)
        data = New LineData(pen, startPoint, endPoint)
        layer.Items.Add(New WpfLineAnnotation(data))

        ' At 300 dpi on an image 3300 pixels tall, the bottom line sits at y = 3000.
        startPoint = New PointF(0, (image.Height - (oneHeight * dpi)))
        endPoint = New PointF(image.Width, (image.Height - (oneHeight * dpi)))
        data = New LineData(pen, startPoint, endPoint)
        layer.Items.Add(New WpfLineAnnotation(data))
    End Sub

    ''' <summary>
    ''' Width and height are in inches and are scaled by dpi into a four-corner polygon that starts
    ''' at the origin.
    ''' </summary>
    Private Function GetRectAnnotation(ByVal width As Integer, ByVal height As Integer, ByVal dpi As Integer) As WpfPolygonAnnotation
        Dim data As New PolygonData()
        Dim w As Integer = width * dpi
        Dim h As Integer = height * dpi
        data.Points.Add(New PointF(0, 0))
        data.Points.Add(New PointF(w, 0))
        data.Points.Add(New PointF(w, h))
        data.Points.Add(New PointF(0, h))
        Dim p As New WpfPolygonAnnotation(data)
        Return p
    End Function

    ''' <summary>
    ''' Prints the current image set
    ''' </summary>
    Public Sub PrintImages()
        Dim doc As New ImagePrintDocument()
        Dim dlg As New PrintDialog()

        ' With no pages, no dialog appears and nothing is printed.
        If CurrentImageSet.PageCount > 0 Then

            Dim ic As New ImageCollection()
            For i As Integer = 1 To CurrentImageSet.PageCount
                ' Every page is converted, not only the one on screen, so the printout does not
                ' include the viewer's annotations.
                ic.Add(AtalaImage.FromBitmap(CurrentImageSet.GetImage(i)))
            Next

            doc.SetImagesFromImageCollection(ic)
            doc.Center = True

            dlg.Document = doc
            dlg.AllowSelection = True
            dlg.AllowSomePages = True
            ' Printing happens only when the user confirms the dialog; page range and selection
            ' options are offered there.
            If dlg.ShowDialog() = DialogResult.OK Then
                doc.Print()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns an image of placeholder text to be used as a stamp
    ''' </summary>
    Public Function GetStamp(ByVal dpi As Integer) As System.Drawing.Image
        ' The stamp is 4 by 1 inches at the given dpi, for example 1200 by 300 pixels at 300 dpi.
        Dim stamp As New Bitmap(4 * dpi, 1 * dpi)
        Dim txt As String = "LABEL PLACEHOLDER"

        Dim g As Graphics = Graphics.FromImage(stamp)
        g.Clear(Color.White)

        ' A 10-pixel light gray pen draws the border and the two diagonals that make an X behind
        ' the text.
        Dim p As New Pen(New SolidBrush(Color.FromArgb(255, 230, 230, 230)), 10)
        g.DrawRectangle(p, 5, 5, stamp.Width - 5, stamp.Height - 5)

        g.DrawLine(p, 0, 0, stamp.Width, stamp.Height)
        g.DrawLine(p, 0, stamp.Height, stamp.Width, 0)

        Dim f As New Font("Arial", 48, System.Drawing.FontStyle.Bold)
        Dim s As SizeF = g.MeasureString(txt, f)
        ' The text is centred by subtracting half its measured size from the bitmap's centre
        ' point.
        g.DrawString(txt, f, Brushes.DarkGray, New PointF(CSng(stamp.Width / 2 - (s.Width / 2)), CSng(stamp.Height / 2 - (s.Height / 2))))

        ' The pen, font and graphics objects are released here; the returned bitmap belongs to the
        ' caller.
        p.Dispose()
        f.Dispose()
        g.Dispose()

        Return stamp
    End Function
    ''' <summary>
    ''' Exports the image and all of its changes to the path specified
    ''' </summary>
    ''' <param name="filename">Path to export to</param>
    Public Sub ExportImage(ByVal filename As String)
        Dim e As New TiffEncoder()
        ' Saves whatever image the viewer holds, using the TIFF encoder.
        AnnotationViewer.ImageViewer.Save(filename, e, Nothing)
    End Sub


#End Region

#Region "Private Methods"

    Private Sub ShowHandTool()
        ' Each call builds a fresh tool instance and replaces the viewer's current tool.
        Dim tool As New PanningMouseTool
        AnnotationViewer.ImageViewer.MouseTool = tool
    End Sub

    Private Sub ShowSelectorTool()
        Dim tool As New SelectionMouseTool
        AnnotationViewer.ImageViewer.MouseTool = tool
    End Sub

    Private Sub ShowMagnifierTool()
        Dim tool As New MagnifierMouseTool()
        tool.Magnification = 2.5
        ' The magnifier shows a 300 by 300 square at 2.5 times zoom.
        tool.RenderGeometry = New System.Windows.Media.RectangleGeometry(New System.Windows.Rect(0, 0, 300, 300))
        AnnotationViewer.ImageViewer.MouseTool = tool
    End Sub

#End Region

    Public Sub AddStamp(ByVal img As System.Drawing.Image)
        Dim esi As New WpfEmbeddedImageAnnotation
        esi.Image = New AnnotationImage(img)
        ' Placed 100 pixels below the top and 100 pixels in from the right edge; for an image 2550
        ' pixels wide and a stamp 1200 wide, x = 1250.
        esi.Location = New System.Windows.Point(AnnotationViewer.ImageViewer.Image.Width - (img.Width + 100), 100)
        esi.Size = New System.Windows.Size(img.Width, img.Height)
        With AnnotationViewer
            If .Annotations.CurrentLayer Is Nothing Then
                .Annotations.Layers.Add(New WpfLayerAnnotation())
            End If
            ' The stamp goes to the current layer, which is normally the editable one, so LoadPage
            ' clears it on the next page change.
            .Annotations.CurrentLayer.Items.Add(esi)
        End With

    End Sub

    Private Sub NextPage_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles NextPage.Click
        Me.LoadNextPage()
    End Sub
    Private Sub PreviousPage_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles PreviousPage.Click
        Me.LoadPrevPage()
    End Sub
    Private Sub Selector_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Selector.Click
        Me.EditorTool = DocImaging.EditorToolEnum.Selector
    End Sub
    Private Sub Magnify_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Magnify.Click
        Me.EditorTool = DocImaging.EditorToolEnum.Magnify
    End Sub
    Private Sub Print_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Print.Click
        Me.PrintImages()
    End Sub
    Private Sub Hand_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles Hand.Click
        ' Setting the property also installs the panning tool.
        Me.EditorTool = DocImaging.EditorToolEnum.Hand
    End Sub

    Private Sub ToggleGrid_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles ToggleGrid.Click
        ' The same overlay object is reused across pages, so hiding it stays in effect after the
        ' page changes even though its lines are redrawn.
        _baseOverlayLayer.IsVisible = Not _baseOverlayLayer.IsVisible
    End Sub
End Class
End Namespace
