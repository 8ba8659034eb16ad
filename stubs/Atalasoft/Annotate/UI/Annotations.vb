' Stand-in for the imaging toolkit's annotation objects (Atalasoft.Annotate.UI): text and rectangle annotations
' held in layers, in image pixel coordinates, drawn with System.Drawing.
Imports System.Collections.ObjectModel

Namespace Atalasoft.Annotate.UI

    Public Class AnnotationData
        Public Property Name As String
        Public Property CanResize As Boolean = True
    End Class

    Public MustInherit Class AnnotationUI
        Private _location As PointF
        Private _size As SizeF
        Private _selected As Boolean

        Public Event Moving(sender As Object, e As AnnotationLocationChangedEventArgs)
        Public Event DoubleClick As EventHandler
        Public Event PropertyChanging(sender As Object, e As AnnotationPropertyChangingEventArgs)

        ''' <summary>
        ''' The layer holding the annotation, or Nothing.
        ''' </summary>
        Friend Layer As LayerAnnotation

        Public Property Location As PointF
            Get
                Return _location
            End Get
            Set(value As PointF)
                _location = value
                Invalidate()
            End Set
        End Property

        Public Property Size As SizeF
            Get
                Return _size
            End Get
            Set(value As SizeF)
                _size = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property Data As New AnnotationData()

        Public Property Fill As AnnotationBrush

        Public Property Outline As AnnotationPen

        Public Property CanRotate As Boolean = True

        Public Property AllowClickThrough As Boolean

        ''' <summary>
        ''' Shown when the annotation is clicked with the right button.
        ''' </summary>
        Public Property ContextMenu As ContextMenu

        ''' <summary>
        ''' Selecting makes the annotation the controller's active one; it raises no SelectionChanged (only
        ''' the mouse does).
        ''' </summary>
        Public Property Selected As Boolean
            Get
                Return _selected
            End Get
            Set(value As Boolean)
                _selected = value
                If Controller IsNot Nothing Then
                    If value Then
                        Controller.ActiveAnnotation = Me
                    ElseIf Controller.ActiveAnnotation Is Me Then
                        Controller.ActiveAnnotation = Nothing
                    End If
                End If
                Invalidate()
            End Set
        End Property

        Public Sub Remove()
            If Layer IsNot Nothing Then Layer.Items.Remove(Me)
        End Sub

        Friend ReadOnly Property Bounds As RectangleF
            Get
                Return New RectangleF(_location, _size)
            End Get
        End Property

        Friend ReadOnly Property Controller As AnnotationController
            Get
                Return If(Layer Is Nothing, Nothing, Layer.Owner)
            End Get
        End Property

        Friend Sub Invalidate()
            If Controller IsNot Nothing Then Controller.Invalidate()
        End Sub

        Friend Sub RaiseMoving()
            RaiseEvent Moving(Me, New AnnotationLocationChangedEventArgs())
        End Sub

        Friend Sub RaiseDoubleClick()
            RaiseEvent DoubleClick(Me, EventArgs.Empty)
        End Sub

        Protected Sub OnPropertyChanging(propertyName As String, newValue As Object)
            RaiseEvent PropertyChanging(Me, New AnnotationPropertyChangingEventArgs(propertyName, newValue))
        End Sub

        ''' <summary>
        ''' Draws the annotation; the Graphics is in image pixel coordinates.
        ''' </summary>
        Friend Overridable Sub Draw(g As Graphics)
            Dim r As RectangleF = Bounds
            If Fill IsNot Nothing Then
                Using b As Brush = Fill.CreateBrush()
                    g.FillRectangle(b, r)
                End Using
            End If
            If Outline IsNot Nothing Then
                Using p As Pen = Outline.CreatePen()
                    g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height)
                End Using
            End If
        End Sub
    End Class

    Public Class RectangleAnnotation
        Inherits AnnotationUI
    End Class

    Public Class TextAnnotation
        Inherits AnnotationUI

        Private _text As String = ""
        Private _editMode As Boolean

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                If value = _text Then Return
                OnPropertyChanging("Text", value)
                _text = value
                Invalidate()
            End Set
        End Property

        Public Property Font As AnnotationFont = New AnnotationFont("Arial", 12)

        Public Property Alignment As StringAlignment = StringAlignment.Near

        ''' <summary>
        ''' True while the user types the text in a box over the annotation; False ends the typing and keeps
        ''' the text.
        ''' </summary>
        Public Property EditMode As Boolean
            Get
                Return _editMode
            End Get
            Set(value As Boolean)
                If value = _editMode Then Return
                _editMode = value
                Dim viewer As AnnotateViewer = If(Controller Is Nothing, Nothing, Controller.Parent)
                If viewer Is Nothing Then Return
                If value Then viewer.BeginTextEdit(Me) Else viewer.EndTextEdit()
            End Set
        End Property

        Friend Sub EditEnded()
            _editMode = False
        End Sub

        Friend Overrides Sub Draw(g As Graphics)
            MyBase.Draw(g)
            If _editMode OrElse _text = "" Then Return
            Using f As Font = Font.CreateFont(1), sf As New StringFormat() With {.Alignment = Alignment}
                g.DrawString(_text, f, Brushes.Black, Bounds, sf)
            End Using
        End Sub
    End Class

    Public Class AnnotationCollection
        Inherits Collection(Of AnnotationUI)

        Private ReadOnly _layer As LayerAnnotation

        Friend Sub New(layer As LayerAnnotation)
            _layer = layer
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As AnnotationUI)
            MyBase.InsertItem(index, item)
            item.Layer = _layer
            _layer.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Release(Me(index))
            MyBase.RemoveItem(index)
            _layer.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each item As AnnotationUI In Me
                Release(item)
            Next
            MyBase.ClearItems()
            _layer.Invalidate()
        End Sub

        Private Sub Release(item As AnnotationUI)
            Dim t As TextAnnotation = TryCast(item, TextAnnotation)
            If t IsNot Nothing AndAlso t.EditMode Then t.EditMode = False
            item.Selected = False
            item.Layer = Nothing
        End Sub
    End Class

    Public Class LayerAnnotation
        Private _visible As Boolean = True

        Friend Owner As AnnotationController

        Public Sub New()
            Items = New AnnotationCollection(Me)
        End Sub

        Public ReadOnly Property Items As AnnotationCollection

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Invalidate()
            End Set
        End Property

        Friend Sub Invalidate()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    Public Class LayerCollection
        Inherits Collection(Of LayerAnnotation)

        Friend Owner As AnnotationController

        Protected Overrides Sub InsertItem(index As Integer, item As LayerAnnotation)
            MyBase.InsertItem(index, item)
            item.Owner = Owner
            item.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Release(Me(index))
            MyBase.RemoveItem(index)
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each layer As LayerAnnotation In Me
                Release(layer)
            Next
            MyBase.ClearItems()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        ''' <summary>
        ''' A layer leaving the controller takes no selection or text typing with it.
        ''' </summary>
        Private Shared Sub Release(layer As LayerAnnotation)
            For Each item As AnnotationUI In layer.Items
                Dim t As TextAnnotation = TryCast(item, TextAnnotation)
                If t IsNot Nothing AndAlso t.EditMode Then t.EditMode = False
                item.Selected = False
            Next
            layer.Owner = Nothing
        End Sub
    End Class

End Namespace
