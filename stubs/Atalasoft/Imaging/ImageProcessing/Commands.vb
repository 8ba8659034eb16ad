' Stand-in for the imaging toolkit's image commands (Atalasoft.Imaging.ImageProcessing and its Channels, Document
' and Transforms namespaces), done on System.Drawing pixels. Every command changes the image it is given and
' returns that image in its results.
Imports System.Drawing.Drawing2D
Imports GdiFormat = System.Drawing.Imaging.PixelFormat

Namespace Atalasoft.Imaging.ImageProcessing

    Public Class ImageResults

        Friend Sub New(image As AtalaImage)
            Me.Image = image
        End Sub

        Public ReadOnly Property Image As AtalaImage
    End Class

    Public MustInherit Class ImageCommand
        Public Function Apply(image As AtalaImage) As ImageResults
            Process(image)
            Return New ImageResults(image)
        End Function

        Protected MustOverride Sub Process(image As AtalaImage)
    End Class

    ''' <summary>
    ''' Pixel counts: per palette index for an indexed image, per grey level (256) otherwise.
    ''' </summary>
    Public Class Histogram
        Private ReadOnly _image As AtalaImage

        Public Sub New(image As AtalaImage)
            _image = image
        End Sub

        Public Function GetDocumentHistogram() As Integer()
            Dim bmp As Bitmap = _image.Bitmap
            If Not Raster.IsIndexed(bmp) Then
                Dim counts(255) As Integer
                For Each g As Byte In Raster.Gray(bmp)
                    counts(g) += 1
                Next
                Return counts
            End If
            Dim bits As Integer = System.Drawing.Image.GetPixelFormatSize(bmp.PixelFormat)
            Dim result(bmp.Palette.Entries.Length - 1) As Integer
            Dim stride As Integer
            Dim bytes As Byte() = Raster.IndexBytes(bmp, stride)
            Dim mask As Integer = (1 << bits) - 1
            For y As Integer = 0 To bmp.Height - 1
                For x As Integer = 0 To bmp.Width - 1
                    Dim bit As Integer = x * bits
                    result((bytes(y * stride + (bit >> 3)) >> (8 - bits - (bit And 7))) And mask) += 1
                Next
            Next
            Return result
        End Function
    End Class

    ''' <summary>
    ''' Helpers shared by the document commands, on black-and-white masks.
    ''' </summary>
    Friend Module MaskTools
        ''' <summary>
        ''' Turns the mask back into the image's pixels (the image becomes 1-bit).
        ''' </summary>
        Friend Sub Store(image As AtalaImage, mask As Boolean())
            image.Bitmap = Raster.FromMask(mask, image.Width, image.Height, image.Bitmap)
        End Sub

        ''' <summary>
        ''' Rotates an image about its centre by <paramref name="degrees"/> (clockwise), on a white ground. With
        ''' <paramref name="expand"/> the canvas grows to hold the whole rotated image. A 1-bit image stays 1-bit.
        ''' </summary>
        Friend Sub RotateFree(image As AtalaImage, degrees As Double, expand As Boolean)
            Dim src As Bitmap = image.Bitmap
            Dim a As Double = degrees * Math.PI / 180
            Dim w As Integer = src.Width, h As Integer = src.Height
            If expand Then
                w = CInt(Math.Ceiling(Math.Abs(src.Width * Math.Cos(a)) + Math.Abs(src.Height * Math.Sin(a))))
                h = CInt(Math.Ceiling(Math.Abs(src.Width * Math.Sin(a)) + Math.Abs(src.Height * Math.Cos(a))))
            End If
            Dim dest As New Bitmap(w, h, GdiFormat.Format24bppRgb)
            dest.SetResolution(src.HorizontalResolution, src.VerticalResolution)
            Using g As Graphics = Graphics.FromImage(dest)
                g.Clear(Color.White)
                g.InterpolationMode = InterpolationMode.HighQualityBilinear
                g.TranslateTransform(w / 2.0F, h / 2.0F)
                g.RotateTransform(CSng(degrees))
                g.TranslateTransform(-src.Width / 2.0F, -src.Height / 2.0F)
                g.DrawImage(src, New Rectangle(0, 0, src.Width, src.Height))
            End Using
            If src.PixelFormat = GdiFormat.Format1bppIndexed Then
                image.Bitmap = Raster.Convert(dest, GdiFormat.Format1bppIndexed)
                dest.Dispose()
            Else
                image.Bitmap = dest
            End If
        End Sub
    End Module

End Namespace

Namespace Atalasoft.Imaging.ImageProcessing.Channels

    ''' <summary>
    ''' Inverts the pixels: the index bits of a 1-bit image (its palette stays), the palette of other indexed
    ''' images, and the colour channels of the rest.
    ''' </summary>
    Public Class InvertCommand
        Inherits ImageCommand

        Protected Overrides Sub Process(image As AtalaImage)
            Dim bmp As Bitmap = image.Bitmap
            If Raster.IsIndexed(bmp) AndAlso bmp.PixelFormat <> GdiFormat.Format1bppIndexed Then
                Dim pal As System.Drawing.Imaging.ColorPalette = bmp.Palette
                For i As Integer = 0 To pal.Entries.Length - 1
                    Dim c As Color = pal.Entries(i)
                    pal.Entries(i) = Color.FromArgb(c.A, 255 - c.R, 255 - c.G, 255 - c.B)
                Next
                bmp.Palette = pal
                Return
            End If
            If Not Raster.IsIndexed(bmp) AndAlso bmp.PixelFormat <> GdiFormat.Format24bppRgb Then
                image.Bitmap = Raster.Convert(bmp, GdiFormat.Format24bppRgb)
                bmp = image.Bitmap
            End If
            ' 1-bit index bits and 24-bit colour bytes alike: every byte is inverted.
            Dim stride As Integer
            Dim bytes As Byte() = Raster.IndexBytes(bmp, stride)
            For i As Integer = 0 To bytes.Length - 1
                bytes(i) = CByte(bytes(i) Xor &HFF)
            Next
            Raster.WriteIndexBytes(bmp, bytes)
        End Sub
    End Class

End Namespace

Namespace Atalasoft.Imaging.ImageProcessing.Transforms

    ''' <summary>
    ''' Rotates clockwise by Angle degrees; quarter turns are exact, other angles grow the canvas.
    ''' </summary>
    Public Class RotateCommand
        Inherits ImageCommand

        Public Property Angle As Double

        Protected Overrides Sub Process(image As AtalaImage)
            Dim a As Double = ((Angle Mod 360) + 360) Mod 360
            Select Case a
                Case 0
                Case 90 : image.RotateFlip(RotateFlipType.Rotate90FlipNone)
                Case 180 : image.RotateFlip(RotateFlipType.Rotate180FlipNone)
                Case 270 : image.RotateFlip(RotateFlipType.Rotate270FlipNone)
                Case Else : RotateFree(image, a, True)
            End Select
        End Sub
    End Class

End Namespace

Namespace Atalasoft.Imaging.ImageProcessing.Document

    Public Enum BorderRemovalEdges
        All = 15
        AllEdges = 15
    End Enum

    ''' <summary>
    ''' Makes a 1-bit image of a colour or grey one, with a threshold that follows the local brightness (the mean
    ''' of the surrounding window), so shading and uneven light do not turn into black areas.
    ''' </summary>
    Public Class DynamicThresholdCommand
        Inherits ImageCommand

        Protected Overrides Sub Process(image As AtalaImage)
            If image.Bitmap.PixelFormat = GdiFormat.Format1bppIndexed Then Return
            Dim w As Integer = image.Width, h As Integer = image.Height
            Dim g As Byte() = Raster.Gray(image.Bitmap)
            Dim sum((w + 1) * (h + 1) - 1) As Long
            For y As Integer = 1 To h
                Dim rowSum As Long = 0
                For x As Integer = 1 To w
                    rowSum += g((y - 1) * w + x - 1)
                    sum(y * (w + 1) + x) = sum((y - 1) * (w + 1) + x) + rowSum
                Next
            Next
            Dim r As Integer = Math.Max(4, Math.Max(w, h) \ 32)
            Dim mask(w * h - 1) As Boolean
            For y As Integer = 0 To h - 1
                Dim y0 As Integer = Math.Max(0, y - r), y1 As Integer = Math.Min(h, y + r + 1)
                For x As Integer = 0 To w - 1
                    Dim x0 As Integer = Math.Max(0, x - r), x1 As Integer = Math.Min(w, x + r + 1)
                    Dim total As Long = sum(y1 * (w + 1) + x1) - sum(y0 * (w + 1) + x1) - sum(y1 * (w + 1) + x0) + sum(y0 * (w + 1) + x0)
                    Dim count As Long = CLng(y1 - y0) * (x1 - x0)
                    ' Dark against its surroundings (15% below the local mean), or dark outright.
                    mask(y * w + x) = CLng(g(y * w + x)) * count * 100 < total * 85 OrElse g(y * w + x) < 64
                Next
            Next
            Store(image, mask)
        End Sub
    End Class

    ''' <summary>
    ''' Removes specks: a black pixel with at most one black neighbour (of eight) becomes white. The image
    ''' becomes 1-bit.
    ''' </summary>
    Public Class DocumentDespeckleCommand
        Inherits ImageCommand

        Protected Overrides Sub Process(image As AtalaImage)
            Dim w As Integer = image.Width, h As Integer = image.Height
            Dim mask As Boolean() = Raster.BlackMask(image.Bitmap)
            Dim result As Boolean() = CType(mask.Clone(), Boolean())
            For y As Integer = 0 To h - 1
                For x As Integer = 0 To w - 1
                    If Not mask(y * w + x) Then Continue For
                    Dim n As Integer = 0
                    For dy As Integer = -1 To 1
                        For dx As Integer = -1 To 1
                            Dim nx As Integer = x + dx, ny As Integer = y + dy
                            If (dx <> 0 OrElse dy <> 0) AndAlso nx >= 0 AndAlso ny >= 0 AndAlso nx < w AndAlso ny < h AndAlso mask(ny * w + nx) Then n += 1
                        Next
                    Next
                    If n <= 1 Then result(y * w + x) = False
                Next
            Next
            Store(image, result)
        End Sub
    End Class

    ''' <summary>
    ''' Whitens the dark bands along the page edges that scanning leaves: from each edge inwards, every row or
    ''' column that is at least half black, up to the first one that is not, and at most the search percent of the
    ''' page.
    ''' </summary>
    Public Class BorderRemovalCommand
        Inherits ImageCommand

        Private ReadOnly _searchPercent As Integer

        Public Sub New()
            Me.New(BorderRemovalEdges.All, 10)
        End Sub

        ''' <param name="searchPercent">How far in from each edge a border may reach, in percent of the page.</param>
        Public Sub New(edges As BorderRemovalEdges, searchPercent As Integer)
            Me.Edges = edges
            _searchPercent = searchPercent
        End Sub

        Public Property Edges As BorderRemovalEdges

        Protected Overrides Sub Process(image As AtalaImage)
            Dim w As Integer = image.Width, h As Integer = image.Height
            Dim mask As Boolean() = Raster.BlackMask(image.Bitmap)
            Dim maxX As Integer = w * _searchPercent \ 100, maxY As Integer = h * _searchPercent \ 100
            Dim top As Integer = Band(maxY, Function(i) Dark(mask, w, 0, i, 1, 0, w))
            Dim bottom As Integer = Band(maxY, Function(i) Dark(mask, w, 0, h - 1 - i, 1, 0, w))
            Dim left As Integer = Band(maxX, Function(i) Dark(mask, w, i, 0, 0, 1, h))
            Dim right As Integer = Band(maxX, Function(i) Dark(mask, w, w - 1 - i, 0, 0, 1, h))
            If top + bottom + left + right = 0 Then Return
            If image.Bitmap.PixelFormat = GdiFormat.Format1bppIndexed Then
                For y As Integer = 0 To h - 1
                    For x As Integer = 0 To w - 1
                        If y < top OrElse y >= h - bottom OrElse x < left OrElse x >= w - right Then mask(y * w + x) = False
                    Next
                Next
                Store(image, mask)
            Else
                Using g As Graphics = image.GetGraphics()
                    g.FillRectangle(Brushes.White, 0, 0, w, top)
                    g.FillRectangle(Brushes.White, 0, h - bottom, w, bottom)
                    g.FillRectangle(Brushes.White, 0, 0, left, h)
                    g.FillRectangle(Brushes.White, w - right, 0, right, h)
                End Using
            End If
        End Sub

        Private Shared Function Band(limit As Integer, isDark As Func(Of Integer, Boolean)) As Integer
            Dim n As Integer = 0
            Do While n < limit AndAlso isDark(n)
                n += 1
            Loop
            Return n
        End Function

        ''' <summary>
        ''' True when at least half of the line (from x, y, stepping dx, dy, count pixels) is black.
        ''' </summary>
        Private Shared Function Dark(mask As Boolean(), w As Integer, x As Integer, y As Integer, dx As Integer, dy As Integer, count As Integer) As Boolean
            Dim black As Integer = 0
            For i As Integer = 0 To count - 1
                If mask((y + i * dy) * w + x + i * dx) Then black += 1
            Next
            Return black * 2 >= count
        End Function
    End Class

    ''' <summary>
    ''' Straightens a page scanned at a slant: finds the angle (within 5 degrees) at which the tops of the dark
    ''' marks line up best in rows, and rotates the page back by it.
    ''' </summary>
    Public Class AutoDeskewCommand
        Inherits ImageCommand

        Protected Overrides Sub Process(image As AtalaImage)
            Dim w As Integer = image.Width, h As Integer = image.Height
            Dim mask As Boolean() = Raster.BlackMask(image.Bitmap)
            Dim xs As New List(Of Integer), ys As New List(Of Integer)
            For y As Integer = 1 To h - 1
                For x As Integer = 0 To w - 1
                    If mask(y * w + x) AndAlso Not mask((y - 1) * w + x) Then
                        xs.Add(x)
                        ys.Add(y)
                    End If
                Next
            Next
            If xs.Count < 50 Then Return
            Dim stepN As Integer = Math.Max(1, xs.Count \ 100000)
            Dim spread As Integer = CInt(w * Math.Tan(5.5 * Math.PI / 180)) + 1
            Dim bins(h + 2 * spread) As Integer
            Dim bestAngle As Double = 0, bestScore As Double = -1
            For tenth As Integer = -50 To 50
                Dim t As Double = Math.Tan(tenth / 10.0 * Math.PI / 180)
                Array.Clear(bins, 0, bins.Length)
                For i As Integer = 0 To xs.Count - 1 Step stepN
                    bins(CInt(ys(i) - xs(i) * t) + spread) += 1
                Next
                Dim score As Double = 0
                For Each c As Integer In bins
                    score += CDbl(c) * c
                Next
                If score > bestScore OrElse (score = bestScore AndAlso Math.Abs(tenth / 10.0) < Math.Abs(bestAngle)) Then
                    bestScore = score
                    bestAngle = tenth / 10.0
                End If
            Next
            If bestAngle = 0 Then Return
            RotateFree(image, -bestAngle, False)
        End Sub
    End Class

End Namespace
