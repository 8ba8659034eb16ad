Imports BrateNo.ImagingBypass.Imaging.Metadata

Namespace BrateNo.ImagingBypass.Ocr.Tesseract

    ''' <summary>
    ''' Declares no members beyond those inherited from OcrEngine.
    ''' </summary>
    Public Class TesseractEngine
        Inherits OcrEngine
    End Class

End Namespace

Namespace BrateNo.ImagingBypass.Imaging.ImageProcessing

    Public Class Histogram

        Public Sub New()
        End Sub

        Public Sub New(image As AtalaImage)
        End Sub

        ''' <summary>
        ''' Returns Nothing whichever constructor was used, and the image argument is not kept.
        ''' </summary>
        Public Function GetDocumentHistogram() As Integer()
            Return Nothing
        End Function

    End Class

End Namespace

Namespace BrateNo.ImagingBypass.Imaging.ImageProcessing.Document

    Public Class AutoDeskewCommand
        Inherits ImageCommand
    End Class

End Namespace
