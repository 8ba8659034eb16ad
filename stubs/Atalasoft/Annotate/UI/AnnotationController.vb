' Stand-in for the imaging toolkit's annotation controller (Atalasoft.Annotate.UI): the layers of annotations
' shown on an AnnotateViewer, their selection, creation by mouse, and saving and loading (XmpFormatter).
Imports System.ComponentModel

Namespace Atalasoft.Annotate.UI

    Public Class AnnotationController
        Inherits Component

        Public Event Moved(sender As Object, e As AnnotationEventArgs)
        Public Event Resized(sender As Object, e As AnnotationEventArgs)
        Public Event SelectionChanged As EventHandler

        Private _layers As New LayerCollection()
        Private _currentLayer As LayerAnnotation
        Private _active As AnnotationUI
        Private _parent As AnnotateViewer

        ''' <summary>
        ''' The annotation the next click on the image places (CreateAnnotation).
        ''' </summary>
        Friend Pending As AnnotationUI

        Public Sub New()
            _layers.Owner = Me
        End Sub

        ''' <summary>
        ''' The viewer that shows these layers; setting it makes this the viewer's Annotations.
        ''' </summary>
        Public Property Parent As AnnotateViewer
            Get
                Return _parent
            End Get
            Set(value As AnnotateViewer)
                _parent = value
                If value IsNot Nothing Then value.Annotations = Me
            End Set
        End Property

        Public Property Layers As LayerCollection
            Get
                Return _layers
            End Get
            Set(value As LayerCollection)
                If value Is Nothing Then Return
                _layers = value
                value.Owner = Me
                For Each layer As LayerAnnotation In value
                    layer.Owner = Me
                Next
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The layer new annotations go into; while it is not one of Layers, the first layer.
        ''' </summary>
        Public Property CurrentLayer As LayerAnnotation
            Get
                If _currentLayer IsNot Nothing AndAlso _layers.Contains(_currentLayer) Then Return _currentLayer
                Return If(_layers.Count > 0, _layers(0), Nothing)
            End Get
            Set(value As LayerAnnotation)
                _currentLayer = value
            End Set
        End Property

        Public Property ActiveAnnotation As AnnotationUI
            Get
                If _active IsNot Nothing AndAlso _active.Controller IsNot Me Then _active = Nothing
                Return _active
            End Get
            Set(value As AnnotationUI)
                _active = value
            End Set
        End Property

        Public ReadOnly Property SelectedAnnotations As List(Of AnnotationUI)
            Get
                Dim result As New List(Of AnnotationUI)
                For Each layer As LayerAnnotation In _layers
                    For Each item As AnnotationUI In layer.Items
                        If item.Selected Then result.Add(item)
                    Next
                Next
                Return result
            End Get
        End Property

        Public ReadOnly Property CountAnnotations As Integer
            Get
                Dim n As Integer = 0
                For Each layer As LayerAnnotation In _layers
                    n += layer.Items.Count
                Next
                Return n
            End Get
        End Property

        ''' <summary>
        ''' Author: annotations can be made, selected, moved, resized and typed in; View and None: only shown.
        ''' </summary>
        Public Property InteractMode As AnnotateInteractMode = AnnotateInteractMode.Author

        Public Property ClipToDocument As Boolean

        Public Property DefaultSecurity As Object

        Public Property RotationSnapInterval As Single

        Public Property RotationSnapThreshold As Single

        Public Property SmoothingMode As System.Drawing.Drawing2D.SmoothingMode

        Public Property ToolTip As Object

        Public ReadOnly Property UndoManager As New Imaging.WinControls.UndoSettings()

        Public Sub ClearSelection()
            For Each item As AnnotationUI In SelectedAnnotations
                item.Selected = False
            Next
        End Sub

        ''' <summary>
        ''' The next click (or drag) on the image places the annotation in the current layer.
        ''' </summary>
        Public Sub CreateAnnotation(annotation As AnnotationUI, mode As CreateAnnotationMode)
            Pending = annotation
        End Sub

        ''' <summary>
        ''' All layers and annotations as the formatter's bytes.
        ''' </summary>
        Public Function Save(formatter As Formatters.XmpFormatter) As Byte()
            Return formatter.Serialize(_layers)
        End Function

        ''' <summary>
        ''' Adds the layers held in the data (from Save).
        ''' </summary>
        Public Sub Load(data As Byte(), format As AnnotationDataFormat)
            For Each layer As LayerAnnotation In New Formatters.XmpFormatter(Xml.Formatting.None).Deserialize(data)
                _layers.Add(layer)
            Next
        End Sub

        Friend Sub Invalidate()
            If _parent IsNot Nothing Then _parent.Invalidate()
        End Sub

        ''' <summary>
        ''' Selects only the given annotation (or none) as a mouse click does, raising SelectionChanged when the
        ''' selection changes.
        ''' </summary>
        Friend Sub SelectByMouse(annotation As AnnotationUI)
            Dim selected As List(Of AnnotationUI) = SelectedAnnotations
            If annotation IsNot Nothing AndAlso selected.Count = 1 AndAlso selected(0) Is annotation Then Return
            If annotation Is Nothing AndAlso selected.Count = 0 Then Return
            For Each item As AnnotationUI In selected
                item.Selected = False
            Next
            If annotation IsNot Nothing Then annotation.Selected = True
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseMoved()
            RaiseEvent Moved(Me, New AnnotationEventArgs())
        End Sub

        Friend Sub RaiseResized()
            RaiseEvent Resized(Me, New AnnotationEventArgs())
        End Sub
    End Class

End Namespace
