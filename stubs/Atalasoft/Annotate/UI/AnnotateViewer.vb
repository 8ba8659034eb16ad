' Stand-in for the imaging toolkit's annotating viewer (Atalasoft.Annotate.UI): the image viewer with the
' annotation layers drawn over the image; with InteractMode Author the mouse makes, selects, moves and resizes
' annotations, and a double click types in a text annotation. Annotations are burned into the pixels on request.
Imports System.Drawing.Drawing2D
Imports Atalasoft.Imaging
Imports Atalasoft.Imaging.WinControls

Namespace Atalasoft.Annotate.UI

    ''' <summary>
    ''' Authoring by mouse covers placing a pending annotation, selecting the topmost hit, moving
    ''' it, and resizing it by a single grip at the bottom-right corner. The toolkit viewer also
    ''' lets annotations be rotated, which this stub cannot do, so RotationSnapInterval and
    ''' RotationSnapThreshold are stored here but read by nothing, as are DefaultSecurity and
    ''' ToolTip.
    ''' </summary>
    Public Class AnnotateViewer
        Inherits WorkspaceViewer

        Private Enum DragKind
            None
            Create
            Move
            Resize
        End Enum

        Private Const HandleSize As Integer = 7

        Private _annotations As AnnotationController
        Private _drag As AnnotationUI
        Private _dragKind As DragKind
        Private _dragOrigin As PointF
        Private _dragLocation As PointF
        Private _dragSize As SizeF
        Private _editBox As TextBox
        Private _editing As TextAnnotation

        Public Sub New()
            Dim controller As New AnnotationController()
            controller.Parent = Me
        End Sub

        Public Property Annotations As AnnotationController
            Get
                Return _annotations
            End Get
            Friend Set(value As AnnotationController)
                EndTextEdit()
                _annotations = value
                Invalidate()
            End Set
        End Property

        Public Property DefaultSecurity As Object

        Public Property ToolTip As Object

        Public Property RotationSnapInterval As Single

        Public Property RotationSnapThreshold As Single

        Public Property SmoothingMode As SmoothingMode = SmoothingMode.AntiAlias

        ''' <summary>
        ''' Opens page <paramref name="frame"/> of an image file, with the annotations saved in it when
        ''' <paramref name="loadAnnotations"/> is set (they replace the layers shown).
        ''' </summary>
        Public Sub Open(fileName As String, frame As Integer, loadAnnotations As Boolean)
            ' The file is read once, for the page and for the annotations.
            Dim ms As IO.MemoryStream = ImageFile.ReadFile(fileName)
            Image = New AtalaImage(ImageFile.Load(ms, frame))
            If loadAnnotations Then
                Dim data As Byte() = ImageFile.ReadXmp(ms)
                If data IsNot Nothing Then
                    _annotations.Layers.Clear()
                    _annotations.Load(data, AnnotationDataFormat.Xmp)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Draws the visible layers into the image's pixels and takes their annotations off.
        ''' </summary>
        Public Sub Burn()
            If Image Is Nothing Then Return
            For Each layer As LayerAnnotation In _annotations.Layers
                If layer.Visible Then
                    Burn(layer, Image)
                    layer.Items.Clear()
                End If
            Next
            RefreshImage()
        End Sub

        ''' <summary>
        ''' Draws the layer's annotations into the given image; the layer keeps them.
        ''' </summary>
        Public Sub Burn(layer As LayerAnnotation, image As AtalaImage)
            Using g As Graphics = image.GetGraphics()
                g.SmoothingMode = SmoothingMode
                For Each item As AnnotationUI In layer.Items
                    item.Draw(g)
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Turns the image by a quarter or half turn, and the annotations with it.
        ''' </summary>
        Public Sub RotateDocument(rotation As DocumentRotation)
            Dim img As AtalaImage = Image
            If img Is Nothing Then Return
            Dim w As Single = img.Width, h As Single = img.Height
            img.RotateFlip(If(rotation = DocumentRotation.Clockwise, RotateFlipType.Rotate90FlipNone,
                           If(rotation = DocumentRotation.UpsideDown, RotateFlipType.Rotate180FlipNone, RotateFlipType.Rotate270FlipNone)))
            For Each layer As LayerAnnotation In _annotations.Layers
                For Each item As AnnotationUI In layer.Items
                    Dim r As RectangleF = item.Bounds
                    Select Case rotation
                        Case DocumentRotation.Clockwise
                            item.Location = New PointF(h - r.Bottom, r.X)
                            item.Size = New SizeF(r.Height, r.Width)
                        Case DocumentRotation.UpsideDown
                            item.Location = New PointF(w - r.Right, h - r.Bottom)
                        Case Else
                            item.Location = New PointF(r.Y, w - r.Right)
                            item.Size = New SizeF(r.Height, r.Width)
                    End Select
                Next
            Next
            RefreshImage()
        End Sub

        ''' <summary>
        ''' Runs an image command on the image shown.
        ''' </summary>
        Public Sub ApplyCommand(command As Imaging.ImageProcessing.ImageCommand)
            If Image Is Nothing Then Return
            command.Apply(Image)
            RefreshImage()
        End Sub

#Region "Painting"

        Protected Overrides Sub PaintOverlay(g As Graphics)
            Dim r As Rectangle = ImageRectangle
            Dim state As GraphicsState = g.Save()
            g.SmoothingMode = SmoothingMode
            g.TranslateTransform(r.X, r.Y)
            g.ScaleTransform(CSng(Zoom), CSng(Zoom))
            For Each layer As LayerAnnotation In _annotations.Layers
                If layer.Visible Then
                    For Each item As AnnotationUI In layer.Items
                        item.Draw(g)
                    Next
                End If
            Next
            g.Restore(state)
            Using pen As New Pen(Color.DodgerBlue) With {.DashStyle = DashStyle.Dash}
                For Each item As AnnotationUI In _annotations.SelectedAnnotations
                    Dim cr As Rectangle = ToClientRectangle(item.Bounds)
                    g.DrawRectangle(pen, cr)
                    If item.Data.CanResize Then g.FillRectangle(Brushes.DodgerBlue, HandleRect(cr))
                Next
            End Using
            MyBase.PaintOverlay(g)
        End Sub

        Private Shared Function HandleRect(cr As Rectangle) As Rectangle
            Return New Rectangle(cr.Right - HandleSize \ 2, cr.Bottom - HandleSize \ 2, HandleSize, HandleSize)
        End Function

#End Region

#Region "Mouse"

        Private ReadOnly Property Authoring As Boolean
            Get
                Return Image IsNot Nothing AndAlso _annotations.InteractMode = AnnotateInteractMode.Author AndAlso
                       (MouseTool = MouseToolType.None OrElse MouseTool = MouseToolType.Annotation)
            End Get
        End Property

        ''' <summary>
        ''' The topmost annotation of the visible layers under a client point.
        ''' </summary>
        Private Function HitTest(p As Point, ByRef onHandle As Boolean) As AnnotationUI
            For i As Integer = _annotations.Layers.Count - 1 To 0 Step -1
                Dim layer As LayerAnnotation = _annotations.Layers(i)
                If Not layer.Visible Then Continue For
                For j As Integer = layer.Items.Count - 1 To 0 Step -1
                    Dim item As AnnotationUI = layer.Items(j)
                    Dim cr As Rectangle = ToClientRectangle(item.Bounds)
                    onHandle = item.Selected AndAlso item.Data.CanResize AndAlso HandleRect(cr).Contains(p)
                    If onHandle OrElse cr.Contains(p) Then Return item
                Next
            Next
            Return Nothing
        End Function

        Protected Overrides Sub ToolMouseDown(e As MouseEventArgs)
            If Not Authoring Then
                MyBase.ToolMouseDown(e)
                Return
            End If
            Dim p As PointF = ToImagePoint(e.Location)
            If e.Button = MouseButtons.Left AndAlso _annotations.Pending IsNot Nothing Then
                _drag = _annotations.Pending
                _annotations.Pending = Nothing
                _drag.Location = p
                _drag.Size = SizeF.Empty
                If _annotations.CurrentLayer Is Nothing Then _annotations.Layers.Add(New LayerAnnotation())
                _annotations.CurrentLayer.Items.Add(_drag)
                _annotations.SelectByMouse(_drag)
                _dragKind = DragKind.Create
                _dragOrigin = p
                Return
            End If
            Dim onHandle As Boolean
            Dim hit As AnnotationUI = HitTest(e.Location, onHandle)
            _annotations.SelectByMouse(hit)
            If hit Is Nothing Then Return
            If e.Button = MouseButtons.Right Then
                If hit.ContextMenu IsNot Nothing Then hit.ContextMenu.Show(Me, e.Location)
            ElseIf e.Button = MouseButtons.Left Then
                _drag = hit
                _dragKind = If(onHandle, DragKind.Resize, DragKind.Move)
                _dragOrigin = p
                _dragLocation = hit.Location
                _dragSize = hit.Size
            End If
        End Sub

        Protected Overrides Sub ToolMouseMove(e As MouseEventArgs)
            If _dragKind = DragKind.None Then
                MyBase.ToolMouseMove(e)
                Return
            End If
            Dim p As PointF = ToImagePoint(e.Location)
            Dim dx As Single = p.X - _dragOrigin.X, dy As Single = p.Y - _dragOrigin.Y
            Select Case _dragKind
                Case DragKind.Create
                    _drag.Location = New PointF(Math.Min(p.X, _dragOrigin.X), Math.Min(p.Y, _dragOrigin.Y))
                    _drag.Size = New SizeF(Math.Abs(dx), Math.Abs(dy))
                Case DragKind.Move
                    _drag.Location = New PointF(_dragLocation.X + dx, _dragLocation.Y + dy)
                    _drag.RaiseMoving()
                Case DragKind.Resize
                    _drag.Size = New SizeF(Math.Max(1, _dragSize.Width + dx), Math.Max(1, _dragSize.Height + dy))
            End Select
        End Sub

        Protected Overrides Sub ToolMouseUp(e As MouseEventArgs)
            If _dragKind = DragKind.None Then
                MyBase.ToolMouseUp(e)
                Return
            End If
            Select Case _dragKind
                Case DragKind.Create
                    ' A plain click gives a box of two inches by half an inch.
                    If _drag.Size.Width < 4 OrElse _drag.Size.Height < 4 Then _drag.Size = New SizeF(CSng(Image.Resolution.X * 2), CSng(Image.Resolution.Y / 2))
                Case DragKind.Move
                    If _drag.Location <> _dragLocation Then _annotations.RaiseMoved()
                Case DragKind.Resize
                    If _drag.Size <> _dragSize Then _annotations.RaiseResized()
            End Select
            _dragKind = DragKind.None
            _drag = Nothing
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            If Authoring Then
                Dim onHandle As Boolean
                Dim hit As AnnotationUI = HitTest(e.Location, onHandle)
                If hit IsNot Nothing Then
                    If TypeOf hit Is TextAnnotation Then DirectCast(hit, TextAnnotation).EditMode = True
                    hit.RaiseDoubleClick()
                End If
            End If
            MyBase.OnMouseDoubleClick(e)
        End Sub

#End Region

#Region "Typing in a text annotation"

        Friend Sub BeginTextEdit(annotation As TextAnnotation)
            EndTextEdit()
            _editing = annotation
            _editBox = New TextBox() With {.Multiline = True, .Text = annotation.Text, .Bounds = ToClientRectangle(annotation.Bounds),
                                           .Font = annotation.Font.CreateFont(CSng(Zoom))}
            AddHandler _editBox.Leave, Sub() EndTextEdit()
            Controls.Add(_editBox)
            _editBox.Focus()
            Invalidate()
        End Sub

        ''' <summary>
        ''' Ends typing, keeping the text typed.
        ''' </summary>
        Friend Sub EndTextEdit()
            If _editBox Is Nothing Then Return
            Dim box As TextBox = _editBox, annotation As TextAnnotation = _editing
            _editBox = Nothing
            _editing = Nothing
            annotation.EditEnded()
            annotation.Text = box.Text
            Controls.Remove(box)
            box.Dispose()
            Invalidate()
        End Sub

#End Region

    End Class

End Namespace
