Imports System.Runtime.Serialization

Namespace BrateNo.ImagingBypass.Annotate.UI

	Public Class AnnotationController

		Public Event Moved(ByVal sender As Object, ByVal e As AnnotationEventArgs)
		Public Event Resized(ByVal sender As Object, ByVal e As AnnotationEventArgs)
		Public Event SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)

		''' <summary>
		''' Starts empty. CurrentLayer is created up front, so it is never Nothing.
		''' </summary>
		Friend Layers As New List(Of Object)
		Friend CurrentLayer As New LayerAnnotation
		Friend InteractMode As AnnotateInteractMode
		Friend ActiveAnnotation As AnnotationUI
		Friend SelectedAnnotations As New Collection
		Friend Parent As AnnotateViewer

		''' <summary>
		''' The data is ignored, so no annotations appear.
		''' </summary>
		Public Sub Load(data() As Byte, format As AnnotationDataFormat)

		End Sub
		''' <summary>
		''' The array is not filled in, and it keeps whatever it held.
		''' </summary>
		Public Sub Save(annotationData() As Byte, format As AnnotationDataFormat)

		End Sub
		''' <summary>
		''' Returns Nothing, not an empty array.
		''' </summary>
		Public Function Save(formatter As IFormatter) As Byte()
            Return Nothing
        End Function

        Public Sub ClearSelection()

		End Sub

		Public Sub CreateAnnotation(annotation As AnnotationUI, createMode As CreateAnnotationMode)

		End Sub

        ''' <summary>
        ''' Always 0, even after CreateAnnotation, which stores nothing.
        ''' </summary>
        Public Function CountAnnotations() As Integer
            Return 0
        End Function

    End Class

	Public Class LayerAnnotation

		Friend Visible As Boolean
        Friend Items As New Collection

    End Class

	Public Class AnnotationUI

		Friend Data As AnnotationData
		Friend Selected As Boolean
		Friend CanRotate As Boolean

		Public Sub Remove()

		End Sub

	End Class


    Public Class RectangleAnnotation
        Inherits AnnotationUI

        Friend Fill As AnnotationBrush

    End Class

    Public Class TextAnnotation
        Inherits AnnotationUI

        Public Event PropertyChanging(ByVal sender As Object, ByVal e As AnnotationPropertyChangingEventArgs)
        Public Event DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        Public Event Moving(ByVal sender As Object, ByVal e As AnnotationLocationChangedEventArgs)

        Friend Fill As AnnotationBrush
        Friend Outline As AnnotationPen
        Friend Font As AnnotationFont
        Friend AllowClickThrough As Boolean
        Friend ContextMenu As ContextMenu

        Friend EditMode As Boolean
        Friend Text As String
        Friend Location As PointF
        Friend Size As SizeF
        Friend Alignment As StringAlignment

    End Class
End Namespace
