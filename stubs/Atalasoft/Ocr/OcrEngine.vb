' Stand-in for the OCR engines of the imaging toolkit (Atalasoft.Ocr, Atalasoft.Ocr.Tesseract). There is no OCR
' engine here: this plain stand-in lets the code run, and recognition finds no text.
Namespace Atalasoft.Ocr

    Public MustInherit Class OcrEngine
        Public Sub Initialize()
        End Sub

        Public Sub ShutDown()
        End Sub

        ''' <summary>
        ''' The text found in the area of the image: none.
        ''' </summary>
        Public Function Recognize(image As Imaging.AtalaImage, area As Rectangle) As OcrPage
            Return New OcrPage()
        End Function
    End Class

    Public Class OcrPage
        Public Function GetTextString(includeLineBreaks As Boolean) As String
            Return ""
        End Function
    End Class

    Public Class GlyphReaderLoader
    End Class

End Namespace

Namespace Atalasoft.Ocr.Tesseract

    Public Class TesseractEngine
        Inherits OcrEngine
    End Class

End Namespace
