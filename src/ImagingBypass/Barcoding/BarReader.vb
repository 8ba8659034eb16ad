Namespace BrateNo.ImagingBypass.Barcoding

    Public Class BarReader
        Public Sub New()

        End Sub
        ''' <summary>
        ''' The image is ignored.
        ''' </summary>
        Public Sub New(image As ImagingBypass.Imaging.AtalaImage)

        End Sub

        ''' <summary>
        ''' Returns Nothing rather than an empty array, so callers must check for Nothing before
        ''' looping.
        ''' </summary>
        Public Function ReadBars(options As ReadOpts) As Barcode()
            Return Nothing
        End Function

        End Class

	Public Class ReadOpts

		Friend Symbology As Symbologies
		Friend Direction As Directions

	End Class

	Public Class Barcode

		Friend ReadDirection As Directions
		Friend DataString As String

	End Class

End Namespace
