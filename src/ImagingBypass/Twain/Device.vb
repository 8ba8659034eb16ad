Namespace BrateNo.ImagingBypass.Twain

	Public Class DeviceCollection
		Inherits CollectionBase

		''' <summary>
		''' Always Nothing, and the collection stays empty.
		''' </summary>
		Friend [Default] As Device

	End Class

	Public Class AcquireEventArgs

		Friend Image As Drawing.Bitmap

	End Class

End Namespace
