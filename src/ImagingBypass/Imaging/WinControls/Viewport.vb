Imports BrateNo.ImagingBypass.Annotate.UI
Imports BrateNo.ImagingBypass.Annotate
Imports System.Windows.Forms
Imports BrateNo.ImagingBypass.Imaging.Drawing
Imports BrateNo.ImagingBypass.Imaging.Codec
Imports BrateNo.ImagingBypass.Imaging.ImageProcessing
Imports System.IO
Imports System.Drawing

Namespace BrateNo.ImagingBypass.Imaging.WinControls

	Public Class Viewport
		Inherits Control

		''' <summary>
		''' Created with the control, so it is never Nothing. Zoom starts at 0.
		''' </summary>
		Friend Annotations As New AnnotationController
		Friend Images As New Collection
		Friend Undos As New Collection
		Public Event ZoomChanged(ByVal sender As Object, ByVal e As EventArgs)
		Friend AutoZoom As AutoZoomMode
		Friend MouseTool As MouseToolType
		Friend Zoom As Double
		''' <summary>
		''' Created up front, so it is not Nothing, even though Open loads nothing.
		''' </summary>
		Friend Image As New AtalaImage
		Friend AntialiasDisplay As AntialiasDisplayMode
		Friend Selection As Rubberband
		Friend Centered As Boolean
		Friend ScrollPosition As Point
		Friend ImageBorderPen As AtalaPen
		Friend ImageRectangle As Rectangle

		Public Sub RotateDocument(rotation As DocumentRotation)

		End Sub
		Public Sub ApplyCommand(command As ImageCommand)

		End Sub

		Public Sub Burn(annotation As LayerAnnotation, image As AtalaImage)

		End Sub
		''' <summary>
		''' No file is read, and annotations are not loaded whatever loadAnnotations says.
		''' </summary>
		Public Sub Open(fileName As String, frameIndex As Integer, loadAnnotations As Boolean)

		End Sub
        Public Sub Burn()

        End Sub


		''' <summary>
		''' None of the Save overloads write any output, and the stream is left untouched.
		''' </summary>
		Public Sub Save(fileName As String, encoder As ImageEncoder)
		End Sub
		Public Sub Save(fileName As String, encoder As ImageEncoder, frameIndex As Integer)
		End Sub
		Public Sub Save(stream As Stream, encoder As ImageEncoder)
		End Sub

	End Class

End Namespace
