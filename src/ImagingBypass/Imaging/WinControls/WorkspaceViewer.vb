Namespace BrateNo.ImagingBypass.Imaging.WinControls

	''' <summary>
	''' Gets every member from Viewport, and none of them do anything.
	''' </summary>
	Public Class WorkspaceViewer
		Inherits Viewport

	End Class

End Namespace
