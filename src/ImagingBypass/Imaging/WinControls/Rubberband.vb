Imports System.Drawing

Namespace BrateNo.ImagingBypass.Imaging.WinControls

	Public Class Rubberband

		''' <summary>
		''' Neither event is ever raised. Cancel does nothing, and AspectRatio starts at 0.
		''' </summary>
		Public Event Changing(ByVal sender As Object, ByVal e As RubberbandEventArgs)
		Public Event Changed(ByVal sender As Object, ByVal e As RubberbandEventArgs)

		Friend Active As Boolean
		Friend Parent As Viewport
		Friend Bounds As Rectangle
		Friend AspectRatio As Single

		Public Sub Cancel()

		End Sub
	End Class

	Public Class RubberbandEventArgs

	End Class

	Public Class RectangleSelection
		Inherits Rubberband
	End Class

    Public Class ImageViewer
        Inherits Viewport
    End Class

End Namespace
