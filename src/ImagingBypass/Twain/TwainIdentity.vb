Namespace BrateNo.ImagingBypass.Twain

	''' <summary>
	''' Nothing here sets ProductName, so it stays Nothing.
	''' </summary>
	Public Class TwainIdentity

		Friend ProductName As String

	End Class

End Namespace
