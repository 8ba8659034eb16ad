Namespace BrateNo.ImagingBypass.Imaging.ImageProcessing
    ''' <summary>
    ''' ImageCommand is the base class for all image commands
    ''' </summary>
    Public Class ImageCommand

        ''' <summary>
        ''' Always returns Nothing, so callers must check for Nothing before reading the result's
        ''' Image.
        ''' </summary>
        Public Function Apply(image As AtalaImage) As ImageResults
            Return Nothing
        End Function

    End Class

    ''' <summary>
    ''' Provides the results returned by the ImageCommand
    ''' </summary>
    Public Class ImageResults

        Friend Image As AtalaImage

    End Class
End Namespace
