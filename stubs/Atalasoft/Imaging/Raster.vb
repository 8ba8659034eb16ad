' Pixel helpers of the imaging stand-in (System.Drawing and LockBits): copies, format changes, grey levels and
' black-and-white masks.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports GdiFormat = System.Drawing.Imaging.PixelFormat

Namespace Atalasoft.Imaging

    Friend Module Raster

        Friend Function ToGdi(format As PixelFormat) As GdiFormat
            Select Case format
                Case PixelFormat.Pixel1bppIndexed : Return GdiFormat.Format1bppIndexed
                Case PixelFormat.Pixel4bppIndexed : Return GdiFormat.Format4bppIndexed
                Case PixelFormat.Pixel8bppIndexed : Return GdiFormat.Format8bppIndexed
                Case PixelFormat.Pixel32bppBgr : Return GdiFormat.Format32bppRgb
                Case PixelFormat.Pixel32bppBgra : Return GdiFormat.Format32bppArgb
                Case Else : Return GdiFormat.Format24bppRgb
            End Select
        End Function

        Friend Function FromGdi(format As GdiFormat) As PixelFormat
            Select Case format
                Case GdiFormat.Format1bppIndexed : Return PixelFormat.Pixel1bppIndexed
                Case GdiFormat.Format4bppIndexed : Return PixelFormat.Pixel4bppIndexed
                Case GdiFormat.Format8bppIndexed : Return PixelFormat.Pixel8bppIndexed
                Case GdiFormat.Format32bppRgb : Return PixelFormat.Pixel32bppBgr
                Case GdiFormat.Format32bppArgb : Return PixelFormat.Pixel32bppBgra
                Case Else : Return PixelFormat.Pixel24bppBgr
            End Select
        End Function

        Friend Function IsIndexed(bmp As Bitmap) As Boolean
            Return (bmp.PixelFormat And GdiFormat.Indexed) <> 0
        End Function

        Private Function IsKept(format As GdiFormat) As Boolean
            Select Case format
                Case GdiFormat.Format1bppIndexed, GdiFormat.Format4bppIndexed, GdiFormat.Format8bppIndexed,
                     GdiFormat.Format24bppRgb, GdiFormat.Format32bppRgb, GdiFormat.Format32bppArgb
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>
        ''' A copy that owns its pixels. Formats an image keeps are copied as they are; any other becomes 24-bit.
        ''' </summary>
        Friend Function Copy(img As System.Drawing.Image) As Bitmap
            Dim bmp As Bitmap = TryCast(img, Bitmap)
            If bmp IsNot Nothing AndAlso IsKept(bmp.PixelFormat) Then
                Dim c As Bitmap = bmp.Clone(New Rectangle(0, 0, bmp.Width, bmp.Height), bmp.PixelFormat)
                If bmp.HorizontalResolution > 0 Then c.SetResolution(bmp.HorizontalResolution, bmp.VerticalResolution)
                Return c
            End If
            Return Redraw(img, GdiFormat.Format24bppRgb)
        End Function

        Private Function Redraw(img As System.Drawing.Image, format As GdiFormat) As Bitmap
            Dim c As New Bitmap(img.Width, img.Height, format)
            ' A bitmap made in memory under Mono has no resolution (0), which SetResolution refuses.
            If img.HorizontalResolution > 0 Then c.SetResolution(img.HorizontalResolution, img.VerticalResolution)
            Using g As Graphics = Graphics.FromImage(c)
                g.Clear(Color.White)
                g.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height))
            End Using
            Return c
        End Function

        ''' <summary>
        ''' A new bitmap in the given format: 1-bit by a threshold at mid-grey, 24/32-bit by drawing.
        ''' </summary>
        Friend Function Convert(bmp As Bitmap, format As GdiFormat) As Bitmap
            Select Case format
                Case GdiFormat.Format1bppIndexed
                    Return FromMask(BlackMask(bmp), bmp.Width, bmp.Height, bmp)
                Case GdiFormat.Format24bppRgb, GdiFormat.Format32bppRgb, GdiFormat.Format32bppArgb
                    Return Redraw(bmp, format)
                Case Else
                    Throw New NotSupportedException("Conversion to " & format.ToString() & " is not supported.")
            End Select
        End Function

        ''' <summary>
        ''' The grey level (0-255) of every pixel, row by row.
        ''' </summary>
        Friend Function Gray(bmp As Bitmap) As Byte()
            Dim w As Integer = bmp.Width, h As Integer = bmp.Height
            Dim result(w * h - 1) As Byte
            Using argb As Bitmap = Redraw(bmp, GdiFormat.Format32bppArgb)
                Dim data As BitmapData = argb.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, GdiFormat.Format32bppArgb)
                Dim row(w - 1) As Integer
                For y As Integer = 0 To h - 1
                    Marshal.Copy(data.Scan0 + y * data.Stride, row, 0, w)
                    For x As Integer = 0 To w - 1
                        Dim p As Integer = row(x)
                        result(y * w + x) = CByte((((p >> 16) And &HFF) * 299 + ((p >> 8) And &HFF) * 587 + (p And &HFF) * 114) \ 1000)
                    Next
                Next
                argb.UnlockBits(data)
            End Using
            Return result
        End Function

        ''' <summary>
        ''' The raw pixel bytes of a bitmap (the index bits of an indexed one), row by row with the bitmap's stride.
        ''' </summary>
        Friend Function IndexBytes(bmp As Bitmap, ByRef stride As Integer) As Byte()
            Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadOnly, bmp.PixelFormat)
            stride = data.Stride
            Dim bytes(data.Stride * bmp.Height - 1) As Byte
            Marshal.Copy(data.Scan0, bytes, 0, bytes.Length)
            bmp.UnlockBits(data)
            Return bytes
        End Function

        Friend Sub WriteIndexBytes(bmp As Bitmap, bytes As Byte())
            Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.WriteOnly, bmp.PixelFormat)
            Marshal.Copy(bytes, 0, data.Scan0, Math.Min(bytes.Length, data.Stride * bmp.Height))
            bmp.UnlockBits(data)
        End Sub

        ''' <summary>
        ''' Sets every pixel of an indexed bitmap to one palette index.
        ''' </summary>
        Friend Sub FillIndex(bmp As Bitmap, index As Integer)
            Dim stride As Integer
            Dim bytes As Byte() = IndexBytes(bmp, stride)
            Dim bits As Integer = System.Drawing.Image.GetPixelFormatSize(bmp.PixelFormat)
            Dim value As Byte = 0
            For i As Integer = 0 To 8 \ bits - 1
                value = CByte(value Or (index << (i * bits)))
            Next
            For i As Integer = 0 To bytes.Length - 1
                bytes(i) = value
            Next
            WriteIndexBytes(bmp, bytes)
        End Sub

        ''' <summary>
        ''' True for each dark pixel. A 1-bit image is read through its palette, anything else by grey level.
        ''' </summary>
        Friend Function BlackMask(bmp As Bitmap) As Boolean()
            Dim w As Integer = bmp.Width, h As Integer = bmp.Height
            Dim mask(w * h - 1) As Boolean
            If bmp.PixelFormat = GdiFormat.Format1bppIndexed Then
                Dim blackBit As Integer = If(bmp.Palette.Entries(1).GetBrightness() < bmp.Palette.Entries(0).GetBrightness(), 1, 0)
                Dim stride As Integer
                Dim bytes As Byte() = IndexBytes(bmp, stride)
                For y As Integer = 0 To h - 1
                    For x As Integer = 0 To w - 1
                        mask(y * w + x) = ((bytes(y * stride + (x >> 3)) >> (7 - (x And 7))) And 1) = blackBit
                    Next
                Next
            Else
                Dim g As Byte() = Gray(bmp)
                For i As Integer = 0 To mask.Length - 1
                    mask(i) = g(i) < 128
                Next
            End If
            Return mask
        End Function

        ''' <summary>
        ''' A 1-bit bitmap from a mask: palette entry 0 black, entry 1 white, and the resolution of
        ''' <paramref name="resolutionOf"/>.
        ''' </summary>
        Friend Function FromMask(mask As Boolean(), w As Integer, h As Integer, resolutionOf As System.Drawing.Image) As Bitmap
            Dim bmp As New Bitmap(w, h, GdiFormat.Format1bppIndexed)
            Dim pal As ColorPalette = bmp.Palette
            pal.Entries(0) = Color.Black
            pal.Entries(1) = Color.White
            bmp.Palette = pal
            Dim stride As Integer
            Dim bytes As Byte() = IndexBytes(bmp, stride)
            Array.Clear(bytes, 0, bytes.Length)
            For y As Integer = 0 To h - 1
                For x As Integer = 0 To w - 1
                    If Not mask(y * w + x) Then
                        Dim i As Integer = y * stride + (x >> 3)
                        bytes(i) = CByte(bytes(i) Or (&H80 >> (x And 7)))
                    End If
                Next
            Next
            WriteIndexBytes(bmp, bytes)
            If resolutionOf IsNot Nothing AndAlso resolutionOf.HorizontalResolution > 0 Then bmp.SetResolution(resolutionOf.HorizontalResolution, resolutionOf.VerticalResolution)
            Return bmp
        End Function

    End Module

End Namespace
