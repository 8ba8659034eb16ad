' Stand-in for the imaging toolkit's image printing (Atalasoft.Imaging.WinControls): a
' System.Drawing.Printing.PrintDocument that prints one image per page.
Imports System.Drawing.Printing
Imports System.Linq

Namespace Atalasoft.Imaging.WinControls

    Public Enum PrintScaleMode
        ''' <summary>
        ''' Printed at the size its resolution gives.
        ''' </summary>
        None
        ''' <summary>
        ''' Scaled, keeping its shape, to fill the page within the margins.
        ''' </summary>
        FitToMargins
    End Enum

    Public Class PrintImageEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Prints Images, one per page, from the top left corner of the margins (or centred, with Center), and
    ''' raises AfterPrintPage after each. A page range chosen in the print dialog is honoured.
    ''' </summary>
    Public Class ImagePrintDocument
        Inherits PrintDocument

        Public Event AfterPrintPage(sender As Object, e As PrintImageEventArgs)

        Private _index As Integer
        Private _last As Integer

        Public Property Images As AtalaImage()

        Public Property ScaleMode As PrintScaleMode

        Public Property Center As Boolean

        Public Sub SetImagesFromImageCollection(images As ImageCollection)
            Me.Images = images.ToArray()
        End Sub

        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            _index = 0
            _last = If(Images Is Nothing, -1, Images.Length - 1)
            If PrinterSettings.PrintRange = PrintRange.SomePages Then
                _index = Math.Max(0, PrinterSettings.FromPage - 1)
                _last = Math.Min(_last, PrinterSettings.ToPage - 1)
            End If
            MyBase.OnBeginPrint(e)
        End Sub

        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            If _index > _last Then Return
            Dim img As AtalaImage = Images(_index)
            Dim m As Rectangle = e.MarginBounds
            ' Page units are hundredths of an inch.
            Dim w As Single = CSng(img.Width / img.Resolution.X * 100), h As Single = CSng(img.Height / img.Resolution.Y * 100)
            If ScaleMode = PrintScaleMode.FitToMargins Then
                Dim s As Single = Math.Min(m.Width / w, m.Height / h)
                w *= s
                h *= s
            End If
            Dim x As Single = m.Left, y As Single = m.Top
            If Center Then
                x += (m.Width - w) / 2
                y += (m.Height - h) / 2
            End If
            e.Graphics.DrawImage(img.Bitmap, x, y, w, h)
            RaiseEvent AfterPrintPage(Me, New PrintImageEventArgs())
            _index += 1
            e.HasMorePages = _index <= _last
        End Sub
    End Class

End Namespace
