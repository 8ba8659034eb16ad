' Stand-in for the OCR engines of the imaging toolkit (Atalasoft.Ocr, Atalasoft.Ocr.Tesseract). Recognition hands on
' to the tesseract command (Debian's tesseract-ocr and tesseract-ocr-eng): the area of the image goes to a temporary
' PNG file, and the text the command writes is the page's text.
Imports System.Diagnostics
Imports System.IO
Imports System.Linq

Namespace Atalasoft.Ocr

    Public MustInherit Class OcrEngine
        ''' <summary>
        ''' Nothing to start: each Recognize runs the command.
        ''' </summary>
        Public Sub Initialize()
        End Sub

        Public Sub ShutDown()
        End Sub

        ''' <summary>
        ''' The text found in the area (image pixels) of the image.
        ''' </summary>
        Public Function Recognize(image As Imaging.AtalaImage, area As Rectangle) As OcrPage
            Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
            Dim part As Rectangle = Rectangle.Intersect(area, New Rectangle(0, 0, image.Width, image.Height))
            Try
                Using page As Bitmap = image.ToBitmap(), piece As New Bitmap(part.Width, part.Height, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
                    If page.HorizontalResolution > 0 Then piece.SetResolution(page.HorizontalResolution, page.VerticalResolution)
                    Using g As Graphics = Graphics.FromImage(piece)
                        g.Clear(Color.White)
                        g.DrawImage(page, New Rectangle(0, 0, part.Width, part.Height), part, GraphicsUnit.Pixel)
                    End Using
                    piece.Save(file, System.Drawing.Imaging.ImageFormat.Png)
                End Using

                Dim start As New ProcessStartInfo("tesseract", """" & file & """ stdout") With {
                    .UseShellExecute = False, .CreateNoWindow = True, .RedirectStandardOutput = True, .RedirectStandardError = True}
                Using p As Process = Process.Start(start)
                    ' Its notes on standard error are not wanted.
                    p.BeginErrorReadLine()
                    Dim text As String = p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                    Return New OcrPage(text)
                End Using
            Finally
                System.IO.File.Delete(file)
            End Try
        End Function
    End Class

    ''' <summary>
    ''' The lines of text found, without the blank lines between paragraphs and the page's closing form feed.
    ''' </summary>
    Public Class OcrPage
        Private ReadOnly _lines As String()

        Friend Sub New(text As String)
            _lines = text.Split({vbLf, vbCr, vbFormFeed}, StringSplitOptions.None).Select(Function(l) l.Trim()).Where(Function(l) l <> "").ToArray()
        End Sub

        Public Function GetTextString(includeLineBreaks As Boolean) As String
            Return String.Join(If(includeLineBreaks, Environment.NewLine, " "), _lines)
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
