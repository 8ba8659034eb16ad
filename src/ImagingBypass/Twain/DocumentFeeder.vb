Namespace BrateNo.ImagingBypass.Twain

	Public Class DocumentFeeder

		''' <summary>
		''' Enabled stays False because nothing here sets either field.
		''' </summary>
		Friend PageOrder As DocumentFeederOrder
		Friend Enabled As Boolean

	End Class

End Namespace
