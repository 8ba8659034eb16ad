Namespace BrateNo.ImagingBypass.Imaging.ImageProcessing.Channels
    ''' <summary>
    ''' Adds no members, so Apply still returns Nothing.
    ''' </summary>
    Public Class InvertCommand
        Inherits ImageCommand
    End Class
End Namespace
