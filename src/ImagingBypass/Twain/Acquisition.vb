Imports System.Windows.Forms

Namespace BrateNo.ImagingBypass.Twain

	Public Class Acquisition
		Inherits Control

		''' <summary>
		''' Defaults to False and nothing here sets it, so the machine always looks as if it has no
		''' TWAIN support.
		''' </summary>
		Friend SystemHasTwain As Boolean
		Friend Devices As New DeviceCollection

		''' <summary>
		''' Does nothing, so neither AcquireFinished nor ImageAcquired is ever raised.
		''' </summary>
		Public Sub Acquire()
		End Sub
		Public Sub ShowSelectSource()

		End Sub

		Public Event AcquireFinished(ByVal sender As Object, ByVal e As EventArgs)
		Public Event ImageAcquired(ByVal sender As Object, ByVal e As AcquireEventArgs)

	End Class

End Namespace
