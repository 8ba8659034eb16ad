Namespace BrateNo.ImagingBypass.Imaging.ImageProcessing.Document
    ''' <summary>
    ''' Adds no members, so Apply still returns Nothing.
    ''' </summary>
    Public Class DynamicThresholdCommand
        Inherits ImageCommand
    End Class
End Namespace
