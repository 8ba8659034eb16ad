' Stand-in for the imaging toolkit's image viewer (Atalasoft.Imaging.WinControls): a WinForms control that paints
' its image at a zoom, scrolls, fits the image to the window, and drives the mouse tools (pan, rectangle selection,
' zoom to area).
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.IO

Namespace Atalasoft.Imaging.WinControls

    ''' <summary>
    ''' Setting Image or changing the ImageCollection resets scrolling and calls RefreshImage, which
    ''' applies AutoZoom and then UpdateView to lay out the scroll bars and clamp the offset; the
    ''' mouse events go through the overridable ToolMouseDown, ToolMouseMove and ToolMouseUp, which
    ''' AnnotateViewer overrides. Compared with the toolkit viewer, only pan, rectangle selection
    ''' and zoom to area respond to the mouse, no colour profile is applied, and the display modes
    ''' only choose a GDI+ interpolation mode.
    ''' </summary>
    Public Enum AutoZoomMode
        None
        BestFit
        BestFitShrinkOnly
        FitToWidth
        FitWidth = FitToWidth
    End Enum

    Public Enum AntialiasDisplayMode
        None
        ReductionOnly
        ScaleToGray
        Fast
    End Enum

    ''' <summary>
    ''' Only these five tools exist in this stub; the toolkit's enum has more, among them a
    ''' magnifier and zoom in and zoom out tools, so the Magnifier settings are kept but never take
    ''' effect here.
    ''' </summary>
    Public Enum MouseToolType
        None
        Pan
        Selection
        ZoomArea
        Annotation
    End Enum

    ''' <summary>
    ''' Look of the viewer's magnifier.
    ''' </summary>
    Public Class ViewerMagnifier
        Public Property BackColor As Color = Color.White
        Public Property BorderColor As Color = Color.Black
        Public Property Size As Size = New Size(100, 100)
    End Class

    Public Class UndoSettings
        ''' <summary>
        ''' How many steps are kept; 0 keeps none.
        ''' </summary>
        Public Property Levels As Integer = 3
    End Class

    ''' <summary>
    ''' The undo steps of a viewer: each keeps its description and a copy of the image as it was.
    ''' </summary>
    Public Class UndoList
        Private ReadOnly _viewer As WorkspaceViewer
        Private ReadOnly _steps As New List(Of KeyValuePair(Of String, AtalaImage))

        Friend Sub New(viewer As WorkspaceViewer)
            _viewer = viewer
        End Sub

        Public Sub Add(description As String)
            If _viewer.UndoManager.Levels <= 0 OrElse _viewer.Image Is Nothing Then Return
            _steps.Add(New KeyValuePair(Of String, AtalaImage)(description, _viewer.Image.Clone()))
            Do While _steps.Count > _viewer.UndoManager.Levels
                _steps(0).Value.Dispose()
                _steps.RemoveAt(0)
            Loop
        End Sub

        Public Sub Clear()
            For Each s As KeyValuePair(Of String, AtalaImage) In _steps
                s.Value.Dispose()
            Next
            _steps.Clear()
        End Sub
    End Class

    Public Class RubberbandEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' A rectangle the user drags on a viewer whose MouseTool is Selection. Bounds are in image pixels.
    ''' </summary>
    Public Class RectangleSelection
        Private _parent As WorkspaceViewer
        Private _bounds As Rectangle

        Public Event Changing(sender As Object, e As RubberbandEventArgs)
        Public Event Changed(sender As Object, e As RubberbandEventArgs)

        Public Property Active As Boolean

        ''' <summary>
        ''' Width divided by height that a drawn rectangle keeps; 0 leaves it free.
        ''' </summary>
        Public Property AspectRatio As Double

        Public Property Parent As WorkspaceViewer
            Get
                Return _parent
            End Get
            Set(value As WorkspaceViewer)
                _parent = value
                If value IsNot Nothing AndAlso value.Selection IsNot Me Then value.Selection = Me
            End Set
        End Property

        Public Property Bounds As Rectangle
            Get
                Return _bounds
            End Get
            Set(value As Rectangle)
                _bounds = value
                If _parent IsNot Nothing Then _parent.Invalidate()
            End Set
        End Property

        Public Sub Cancel()
            Bounds = Rectangle.Empty
        End Sub

        Friend Sub RaiseChanging()
            RaiseEvent Changing(Me, New RubberbandEventArgs())
        End Sub

        Friend Sub RaiseChanged()
            RaiseEvent Changed(Me, New RubberbandEventArgs())
        End Sub
    End Class

    ''' <summary>
    ''' Shows an image. Image is the first of Images. Scroll bars appear when the zoomed image is larger than the
    ''' window; ScrollPosition is the image's offset (0 or negative, as the control's AutoScrollPosition).
    ''' </summary>
    Public Class WorkspaceViewer
        Inherits Control

        Public Event ZoomChanged As EventHandler

        Private WithEvents _images As New ImageCollection()
        Private ReadOnly _hScroll As New HScrollBar()
        Private ReadOnly _vScroll As New VScrollBar()
        Private _zoom As Double = 1
        Private _autoZoom As AutoZoomMode = AutoZoomMode.None
        Private _centered As Boolean
        Private _scroll As Point
        Private _updating As Boolean
        Private _selection As RectangleSelection
        Private _atalaPen As Drawing.AtalaPen
        Private _borderPen As Pen
        Private _dragging As Boolean
        Private _dragStart As Point
        Private _dragScroll As Point
        Private _selectStart As Point
        Private _zoomRect As Rectangle

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            Undos = New UndoList(Me)
            _hScroll.Visible = False
            _vScroll.Visible = False
            _hScroll.SmallChange = 20
            _vScroll.SmallChange = 20
            Controls.Add(_hScroll)
            Controls.Add(_vScroll)
            AddHandler _hScroll.ValueChanged, AddressOf ScrollBarMoved
            AddHandler _vScroll.ValueChanged, AddressOf ScrollBarMoved
        End Sub

#Region "Image and zoom"

        Public Property Image As AtalaImage
            Get
                Return If(_images.Count > 0, _images(0), Nothing)
            End Get
            Set(value As AtalaImage)
                _images.Clear()
                If value IsNot Nothing Then _images.Add(value)
            End Set
        End Property

        Public ReadOnly Property Images As ImageCollection
            Get
                Return _images
            End Get
        End Property

        Private Sub _images_Changed(sender As Object, e As EventArgs) Handles _images.Changed
            _scroll = Point.Empty
            RefreshImage()
        End Sub

        ''' <summary>
        ''' Lays the view out again after the image or its size changed.
        ''' </summary>
        Friend Sub RefreshImage()
            ApplyAutoZoom()
            UpdateView()
        End Sub

        Public Property Zoom As Double
            Get
                Return _zoom
            End Get
            Set(value As Double)
                _autoZoom = AutoZoomMode.None
                SetZoom(value)
            End Set
        End Property

        Private Sub SetZoom(value As Double)
            If value > 0 AndAlso value <> _zoom Then
                _zoom = value
                UpdateView()
                RaiseEvent ZoomChanged(Me, EventArgs.Empty)
            Else
                UpdateView()
            End If
        End Sub

        Public Property AutoZoom As AutoZoomMode
            Get
                Return _autoZoom
            End Get
            Set(value As AutoZoomMode)
                _autoZoom = value
                RefreshImage()
            End Set
        End Property

        Private Sub ApplyAutoZoom()
            Dim img As AtalaImage = Image
            If img Is Nothing OrElse _autoZoom = AutoZoomMode.None Then Return
            Dim cw As Double = Math.Max(1, ClientSize.Width), ch As Double = Math.Max(1, ClientSize.Height)
            Dim fit As Double = Math.Min(cw / img.Width, ch / img.Height)
            Select Case _autoZoom
                Case AutoZoomMode.BestFit : SetZoom(fit)
                Case AutoZoomMode.BestFitShrinkOnly : SetZoom(Math.Min(1, fit))
                Case AutoZoomMode.FitToWidth
                    Dim z As Double = cw / img.Width
                    If img.Height * z > ch Then z = Math.Max(1, cw - _vScroll.Width) / img.Width
                    SetZoom(z)
            End Select
        End Sub

        Public Property Centered As Boolean
            Get
                Return _centered
            End Get
            Set(value As Boolean)
                _centered = value
                Invalidate()
            End Set
        End Property

        Public Property AntialiasDisplay As AntialiasDisplayMode = AntialiasDisplayMode.ReductionOnly

        Public ReadOnly Property Magnifier As New ViewerMagnifier()

        ''' <summary>
        ''' Colour profiles: the display uses none.
        ''' </summary>
        Public Property DisplayProfile As Object

        Public Property OutputProfile As Object

        Public Property ImageBorderPen As Drawing.AtalaPen
            Get
                Return _atalaPen
            End Get
            Set(value As Drawing.AtalaPen)
                _atalaPen = value
                _borderPen = If(value Is Nothing, Nothing, value.CreatePen())
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property UndoManager As New UndoSettings()

        Public ReadOnly Property Undos As UndoList

        Public Sub Save(stream As Stream, encoder As Codec.ImageEncoder)
            encoder.Save(stream, Image, Nothing)
        End Sub

#End Region

#Region "Layout and scrolling"

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            RefreshImage()
        End Sub

        Private ReadOnly Property DisplaySize As Size
            Get
                Dim img As AtalaImage = Image
                If img Is Nothing Then Return Size.Empty
                Return New Size(CInt(img.Width * _zoom), CInt(img.Height * _zoom))
            End Get
        End Property

        ''' <summary>
        ''' The client area less the visible scroll bars.
        ''' </summary>
        Private ReadOnly Property ViewSize As Size
            Get
                Return New Size(ClientSize.Width - If(_vScroll.Visible, _vScroll.Width, 0), ClientSize.Height - If(_hScroll.Visible, _hScroll.Height, 0))
            End Get
        End Property

        Private Sub UpdateView()
            Dim d As Size = DisplaySize
            Dim needV As Boolean = d.Height > ClientSize.Height
            Dim needH As Boolean = d.Width > ClientSize.Width - If(needV, _vScroll.Width, 0)
            If needH AndAlso Not needV Then needV = d.Height > ClientSize.Height - _hScroll.Height
            _updating = True
            _hScroll.Visible = needH
            _vScroll.Visible = needV
            _hScroll.SetBounds(0, ClientSize.Height - _hScroll.Height, Math.Max(0, ClientSize.Width - If(needV, _vScroll.Width, 0)), _hScroll.Height)
            _vScroll.SetBounds(ClientSize.Width - _vScroll.Width, 0, _vScroll.Width, Math.Max(0, ClientSize.Height - If(needH, _hScroll.Height, 0)))
            Dim v As Size = ViewSize
            _scroll = New Point(Math.Max(0, Math.Min(_scroll.X, d.Width - v.Width)), Math.Max(0, Math.Min(_scroll.Y, d.Height - v.Height)))
            SetBar(_hScroll, d.Width, v.Width, _scroll.X)
            SetBar(_vScroll, d.Height, v.Height, _scroll.Y)
            _updating = False
            Invalidate()
        End Sub

        Private Shared Sub SetBar(bar As ScrollBar, total As Integer, view As Integer, value As Integer)
            If Not bar.Visible Then Return
            bar.Minimum = 0
            bar.Maximum = Math.Max(0, total - 1)
            bar.LargeChange = Math.Max(1, view)
            bar.Value = Math.Min(value, bar.Maximum)
        End Sub

        Private Sub ScrollBarMoved(sender As Object, e As EventArgs)
            If _updating Then Return
            _scroll = New Point(If(_hScroll.Visible, _hScroll.Value, 0), If(_vScroll.Visible, _vScroll.Value, 0))
            Invalidate()
        End Sub

        Public Property ScrollPosition As Point
            Get
                Return New Point(-_scroll.X, -_scroll.Y)
            End Get
            Set(value As Point)
                _scroll = New Point(-value.X, -value.Y)
                UpdateView()
            End Set
        End Property

        ''' <summary>
        ''' Where the zoomed image lies, in client coordinates.
        ''' </summary>
        Public ReadOnly Property ImageRectangle As Rectangle
            Get
                Dim d As Size = DisplaySize, v As Size = ViewSize
                Dim x As Integer = If(d.Width < v.Width, If(_centered, (v.Width - d.Width) \ 2, 0), -_scroll.X)
                Dim y As Integer = If(d.Height < v.Height, If(_centered, (v.Height - d.Height) \ 2, 0), -_scroll.Y)
                Return New Rectangle(x, y, d.Width, d.Height)
            End Get
        End Property

        Friend Function ToImagePoint(p As Point) As PointF
            Dim r As Rectangle = ImageRectangle
            Return New PointF(CSng((p.X - r.X) / _zoom), CSng((p.Y - r.Y) / _zoom))
        End Function

        Friend Function ToClientRectangle(r As RectangleF) As Rectangle
            Dim ir As Rectangle = ImageRectangle
            Return Rectangle.Round(New RectangleF(CSng(ir.X + r.X * _zoom), CSng(ir.Y + r.Y * _zoom), CSng(r.Width * _zoom), CSng(r.Height * _zoom)))
        End Function

#End Region

#Region "Painting"

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Dim img As AtalaImage = Image
            If img IsNot Nothing Then
                Dim r As Rectangle = ImageRectangle
                Dim visible As Rectangle = Rectangle.Intersect(r, New Rectangle(Point.Empty, ViewSize))
                If visible.Width > 0 AndAlso visible.Height > 0 Then
                    ' Each mode only picks a GDI+ interpolation mode here; in the toolkit,
                    ' ScaleToGray is its own way of showing 1-bit images as gray shades, not plain
                    ' bicubic scaling.
                    Select Case AntialiasDisplay
                        Case AntialiasDisplayMode.ScaleToGray : g.InterpolationMode = InterpolationMode.HighQualityBicubic
                        Case AntialiasDisplayMode.ReductionOnly
                            g.InterpolationMode = If(_zoom < 1, InterpolationMode.HighQualityBilinear, InterpolationMode.NearestNeighbor)
                        Case AntialiasDisplayMode.Fast : g.InterpolationMode = InterpolationMode.Bilinear
                        Case Else : g.InterpolationMode = InterpolationMode.NearestNeighbor
                    End Select
                    g.PixelOffsetMode = PixelOffsetMode.Half
                    Dim src As New RectangleF(CSng((visible.X - r.X) / _zoom), CSng((visible.Y - r.Y) / _zoom), CSng(visible.Width / _zoom), CSng(visible.Height / _zoom))
                    g.DrawImage(img.Bitmap, visible, src, GraphicsUnit.Pixel)
                    g.PixelOffsetMode = PixelOffsetMode.Default
                End If
                If _borderPen IsNot Nothing Then g.DrawRectangle(_borderPen, r)
                PaintOverlay(g)
            End If
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>
        ''' Draws what lies over the image: the selection and the zoom rectangle.
        ''' </summary>
        Protected Overridable Sub PaintOverlay(g As Graphics)
            Using pen As New Pen(Color.Blue) With {.DashStyle = DashStyle.Dash}
                If _selection IsNot Nothing AndAlso Not _selection.Bounds.IsEmpty Then
                    g.DrawRectangle(pen, ToClientRectangle(_selection.Bounds))
                End If
                If _dragging AndAlso MouseTool = MouseToolType.ZoomArea Then g.DrawRectangle(pen, _zoomRect)
            End Using
        End Sub

#End Region

#Region "Mouse tools"

        Public Property MouseTool As MouseToolType

        Public Property Selection As RectangleSelection
            Get
                Return _selection
            End Get
            Set(value As RectangleSelection)
                _selection = value
                If value IsNot Nothing AndAlso value.Parent IsNot Me Then value.Parent = Me
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If Not Focused Then Focus()
            ToolMouseDown(e)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            ToolMouseMove(e)
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            ToolMouseUp(e)
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overridable Sub ToolMouseDown(e As MouseEventArgs)
            If e.Button <> MouseButtons.Left OrElse Image Is Nothing Then Return
            _dragging = True
            _dragStart = e.Location
            _dragScroll = _scroll
            _zoomRect = New Rectangle(e.Location, Size.Empty)
            If MouseTool = MouseToolType.Selection AndAlso _selection IsNot Nothing AndAlso _selection.Active Then
                _selectStart = Point.Round(ClampToImage(ToImagePoint(e.Location)))
                _selection.Bounds = New Rectangle(_selectStart, Size.Empty)
            End If
        End Sub

        Protected Overridable Sub ToolMouseMove(e As MouseEventArgs)
            If Not _dragging Then Return
            Select Case MouseTool
                Case MouseToolType.Pan
                    ScrollPosition = New Point(-(_dragScroll.X - (e.X - _dragStart.X)), -(_dragScroll.Y - (e.Y - _dragStart.Y)))
                Case MouseToolType.Selection
                    If _selection IsNot Nothing AndAlso _selection.Active Then
                        Dim p As Point = Point.Round(ClampToImage(ToImagePoint(e.Location)))
                        Dim w As Integer = Math.Abs(p.X - _selectStart.X), h As Integer = Math.Abs(p.Y - _selectStart.Y)
                        If _selection.AspectRatio > 0 Then h = CInt(w / _selection.AspectRatio)
                        _selection.Bounds = New Rectangle(If(p.X < _selectStart.X, _selectStart.X - w, _selectStart.X),
                                                          If(p.Y < _selectStart.Y, _selectStart.Y - h, _selectStart.Y), w, h)
                        _selection.RaiseChanging()
                    End If
                Case MouseToolType.ZoomArea
                    _zoomRect = Rectangle.FromLTRB(Math.Min(_dragStart.X, e.X), Math.Min(_dragStart.Y, e.Y), Math.Max(_dragStart.X, e.X), Math.Max(_dragStart.Y, e.Y))
                    Invalidate()
            End Select
        End Sub

        Protected Overridable Sub ToolMouseUp(e As MouseEventArgs)
            If Not _dragging Then Return
            _dragging = False
            Select Case MouseTool
                Case MouseToolType.Selection
                    If _selection IsNot Nothing AndAlso _selection.Active Then _selection.RaiseChanged()
                Case MouseToolType.ZoomArea
                    Dim r As Rectangle = _zoomRect
                    If r.Width < 4 OrElse r.Height < 4 Then r = New Rectangle(e.X - ViewSize.Width \ 4, e.Y - ViewSize.Height \ 4, ViewSize.Width \ 2, ViewSize.Height \ 2)
                    Dim corner As PointF = ToImagePoint(r.Location)
                    Dim z As Double = _zoom * Math.Min(ViewSize.Width / r.Width, ViewSize.Height / r.Height)
                    _autoZoom = AutoZoomMode.None
                    _scroll = New Point(CInt(corner.X * z), CInt(corner.Y * z))
                    SetZoom(z)
            End Select
        End Sub

        Private Function ClampToImage(p As PointF) As PointF
            Return New PointF(Math.Max(0, Math.Min(Image.Width, p.X)), Math.Max(0, Math.Min(Image.Height, p.Y)))
        End Function

#End Region

    End Class

End Namespace
