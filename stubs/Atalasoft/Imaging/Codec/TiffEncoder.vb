' Stand-in for the imaging toolkit's codecs (Atalasoft.Imaging.Codec, .Codec.Tiff): multi-page TIFF files are
' read and written through BitMiracle.LibTiff.NET, with fax (Group 3/4, RLE) compression for 1-bit pages and the
' XMP packet (tag 700) that carries annotations.
Imports System.Drawing.Imaging
Imports System.IO
Imports BitMiracle.LibTiff.Classic
Imports GdiFormat = System.Drawing.Imaging.PixelFormat
Imports LibTiff = BitMiracle.LibTiff.Classic.Tiff

Namespace Atalasoft.Imaging.Codec

    Public Enum TiffCompression
        [Default] = 0
        Group4FaxEncoding = 2
        Group4Fax = 2
        Group3FaxEncoding = 3
        Rle = 4
    End Enum

    Public MustInherit Class ImageEncoder
        Public MustOverride Sub Save(stream As Stream, image As AtalaImage, progress As Object)
    End Class

    ''' <summary>
    ''' Writes an image as a TIFF file. Fax compressions need 1-bit pixels, so other images are reduced to black
    ''' and white for them; without fax compression a colour or grey image is written as 24-bit RGB (LZW).
    ''' </summary>
    Public Class TiffEncoder
        Inherits ImageEncoder

        Public Sub New()
        End Sub

        Public Sub New(compression As TiffCompression)
            Me.Compression = compression
        End Sub

        ''' <summary>
        ''' The program only calls this with append False: the stream gets this image alone.
        ''' </summary>
        Public Sub New(compression As TiffCompression, append As Boolean)
            Me.Compression = compression
        End Sub

        Public Property Compression As TiffCompression

        ''' <summary>
        ''' XMP packet written into the page (TIFF tag 700).
        ''' </summary>
        Public Property Xmp As Byte()

        Public Overrides Sub Save(stream As Stream, image As AtalaImage, progress As Object)
            TiffCodec.Write(stream, {image}, Compression, Xmp)
        End Sub
    End Class

    Friend Module TiffCodec

        ''' <summary>
        ''' LibTiff closes its stream when done; the streams here belong to the caller.
        ''' </summary>
        Private Class KeepOpenStream
            Inherits TiffStream
            Public Overrides Sub Close(clientData As Object)
            End Sub
        End Class

        Private Function Open(stream As Stream, mode As String) As LibTiff
            Dim t As LibTiff = LibTiff.ClientOpen("image", mode, stream, New KeepOpenStream())
            If t Is Nothing Then Throw New InvalidDataException("The TIFF data cannot be read.")
            Return t
        End Function

        ''' <summary>
        ''' The XMP packet of the first page, or Nothing.
        ''' </summary>
        Friend Function ReadXmp(ms As MemoryStream) As Byte()
            ms.Position = 0
            Dim t As LibTiff = Open(ms, "r")
            Try
                Dim f As FieldValue() = t.GetField(TiffTag.XMLPACKET)
                Return If(f Is Nothing, Nothing, f(1).GetBytes())
            Finally
                t.Close()
            End Try
        End Function

        ''' <summary>
        ''' Page <paramref name="frame"/> (zero-based).
        ''' </summary>
        Friend Function ReadPage(ms As MemoryStream, frame As Integer) As Bitmap
            ms.Position = 0
            Dim t As LibTiff = Open(ms, "r")
            Try
                If Not t.SetDirectory(CShort(frame)) Then Throw New ArgumentOutOfRangeException(NameOf(frame))
                Return Decode(t)
            Finally
                t.Close()
            End Try
        End Function

        ''' <summary>
        ''' Every page, in order.
        ''' </summary>
        Friend Function ReadPages(ms As MemoryStream) As List(Of Bitmap)
            ms.Position = 0
            Dim pages As New List(Of Bitmap)
            Dim t As LibTiff = Open(ms, "r")
            Try
                Do
                    pages.Add(Decode(t))
                Loop While t.ReadDirectory()
            Finally
                t.Close()
            End Try
            Return pages
        End Function

        ''' <summary>
        ''' The current page. Bilevel pages stay 1-bit (palette from the photometric tag); all others are
        ''' decoded to 24-bit RGB.
        ''' </summary>
        Private Function Decode(t As LibTiff) As Bitmap
            Dim w As Integer = t.GetField(TiffTag.IMAGEWIDTH)(0).ToInt()
            Dim h As Integer = t.GetField(TiffTag.IMAGELENGTH)(0).ToInt()
            Dim bps As Integer = t.GetFieldDefaulted(TiffTag.BITSPERSAMPLE)(0).ToInt()
            Dim spp As Integer = t.GetFieldDefaulted(TiffTag.SAMPLESPERPIXEL)(0).ToInt()
            Dim pf As FieldValue() = t.GetField(TiffTag.PHOTOMETRIC)
            Dim photo As Photometric = If(pf Is Nothing, Photometric.MINISWHITE, CType(pf(0).ToInt(), Photometric))
            Dim bmp As Bitmap
            If bps = 1 AndAlso spp = 1 AndAlso Not t.IsTiled() AndAlso
               (photo = Photometric.MINISWHITE OrElse photo = Photometric.MINISBLACK) Then
                bmp = New Bitmap(w, h, GdiFormat.Format1bppIndexed)
                Dim pal As ColorPalette = bmp.Palette
                pal.Entries(0) = If(photo = Photometric.MINISWHITE, Color.White, Color.Black)
                pal.Entries(1) = If(photo = Photometric.MINISWHITE, Color.Black, Color.White)
                bmp.Palette = pal
                Dim stride As Integer
                Dim bytes As Byte() = Raster.IndexBytes(bmp, stride)
                Dim line(t.ScanlineSize() - 1) As Byte
                Dim rowBytes As Integer = Math.Min(line.Length, stride)
                For y As Integer = 0 To h - 1
                    t.ReadScanline(line, y)
                    Buffer.BlockCopy(line, 0, bytes, y * stride, rowBytes)
                Next
                Raster.WriteIndexBytes(bmp, bytes)
            Else
                Dim rgba(w * h - 1) As Integer
                If Not t.ReadRGBAImageOriented(w, h, rgba, Orientation.TOPLEFT) Then Throw New InvalidDataException("The TIFF page cannot be decoded.")
                bmp = New Bitmap(w, h, GdiFormat.Format24bppRgb)
                Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.WriteOnly, GdiFormat.Format24bppRgb)
                Dim row(data.Stride - 1) As Byte
                For y As Integer = 0 To h - 1
                    For x As Integer = 0 To w - 1
                        Dim p As Integer = rgba(y * w + x)
                        row(x * 3) = CByte((p >> 16) And &HFF)
                        row(x * 3 + 1) = CByte((p >> 8) And &HFF)
                        row(x * 3 + 2) = CByte(p And &HFF)
                    Next
                    Runtime.InteropServices.Marshal.Copy(row, 0, data.Scan0 + y * data.Stride, row.Length)
                Next
                bmp.UnlockBits(data)
            End If
            Dim xr As FieldValue() = t.GetField(TiffTag.XRESOLUTION)
            Dim yr As FieldValue() = t.GetField(TiffTag.YRESOLUTION)
            If xr IsNot Nothing AndAlso yr IsNot Nothing AndAlso xr(0).ToFloat() > 0 AndAlso yr(0).ToFloat() > 0 Then
                Dim f As Single = If(t.GetFieldDefaulted(TiffTag.RESOLUTIONUNIT)(0).ToInt() = ResUnit.CENTIMETER, 2.54F, 1.0F)
                bmp.SetResolution(xr(0).ToFloat() * f, yr(0).ToFloat() * f)
            End If
            Return bmp
        End Function

        Private Function IsFax(c As TiffCompression) As Boolean
            Return c = TiffCompression.Group3FaxEncoding OrElse c = TiffCompression.Group4FaxEncoding OrElse c = TiffCompression.Rle
        End Function

        ''' <summary>
        ''' Writes the pages as one TIFF file at the stream's position and cuts off anything after it. The XMP
        ''' packet goes into the first page.
        ''' </summary>
        Friend Sub Write(stream As Stream, pages As IEnumerable(Of AtalaImage), mode As TiffCompression, xmp As Byte())
            Dim ms As New MemoryStream()
            Dim t As LibTiff = Open(ms, "w")
            Dim first As Boolean = True
            For Each page As AtalaImage In pages
                Dim bmp As Bitmap = page.Bitmap
                Dim bilevel As Boolean = bmp.PixelFormat = GdiFormat.Format1bppIndexed OrElse IsFax(mode)
                Dim src As Bitmap = bmp
                If bilevel AndAlso bmp.PixelFormat <> GdiFormat.Format1bppIndexed Then src = Raster.Convert(bmp, GdiFormat.Format1bppIndexed)
                If Not bilevel AndAlso bmp.PixelFormat <> GdiFormat.Format24bppRgb Then src = Raster.Convert(bmp, GdiFormat.Format24bppRgb)
                Dim w As Integer = src.Width, h As Integer = src.Height
                t.SetField(TiffTag.IMAGEWIDTH, w)
                t.SetField(TiffTag.IMAGELENGTH, h)
                t.SetField(TiffTag.PLANARCONFIG, PlanarConfig.CONTIG)
                t.SetField(TiffTag.XRESOLUTION, src.HorizontalResolution)
                t.SetField(TiffTag.YRESOLUTION, src.VerticalResolution)
                t.SetField(TiffTag.RESOLUTIONUNIT, ResUnit.INCH)
                If first AndAlso xmp IsNot Nothing Then t.SetField(TiffTag.XMLPACKET, xmp.Length, xmp)
                If bilevel Then
                    Dim whiteIsZero As Boolean = src.Palette.Entries(0).GetBrightness() > src.Palette.Entries(1).GetBrightness()
                    t.SetField(TiffTag.BITSPERSAMPLE, 1)
                    t.SetField(TiffTag.SAMPLESPERPIXEL, 1)
                    t.SetField(TiffTag.PHOTOMETRIC, If(whiteIsZero, Photometric.MINISWHITE, Photometric.MINISBLACK))
                    Select Case mode
                        Case TiffCompression.Group3FaxEncoding : t.SetField(TiffTag.COMPRESSION, Compression.CCITTFAX3)
                        Case TiffCompression.Rle : t.SetField(TiffTag.COMPRESSION, Compression.CCITTRLE)
                        Case Else : t.SetField(TiffTag.COMPRESSION, Compression.CCITTFAX4)
                    End Select
                    t.SetField(TiffTag.ROWSPERSTRIP, h)
                    Dim stride As Integer
                    Dim bytes As Byte() = Raster.IndexBytes(src, stride)
                    Dim line((w + 7) \ 8 - 1) As Byte
                    For y As Integer = 0 To h - 1
                        Buffer.BlockCopy(bytes, y * stride, line, 0, line.Length)
                        t.WriteScanline(line, y)
                    Next
                Else
                    t.SetField(TiffTag.BITSPERSAMPLE, 8)
                    t.SetField(TiffTag.SAMPLESPERPIXEL, 3)
                    t.SetField(TiffTag.PHOTOMETRIC, Photometric.RGB)
                    t.SetField(TiffTag.COMPRESSION, Compression.LZW)
                    t.SetField(TiffTag.ROWSPERSTRIP, t.DefaultStripSize(0))
                    Dim data As BitmapData = src.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, GdiFormat.Format24bppRgb)
                    Dim line(w * 3 - 1) As Byte
                    For y As Integer = 0 To h - 1
                        Runtime.InteropServices.Marshal.Copy(data.Scan0 + y * data.Stride, line, 0, line.Length)
                        For x As Integer = 0 To w - 1
                            Dim b As Byte = line(x * 3)
                            line(x * 3) = line(x * 3 + 2)
                            line(x * 3 + 2) = b
                        Next
                        t.WriteScanline(line, y)
                    Next
                    src.UnlockBits(data)
                End If
                If src IsNot bmp Then src.Dispose()
                t.WriteDirectory()
                first = False
            Next
            t.Close()
            Dim result As Byte() = ms.ToArray()
            stream.Write(result, 0, result.Length)
            If stream.CanSeek AndAlso stream.Length > stream.Position Then stream.SetLength(stream.Position)
        End Sub

    End Module

End Namespace

Namespace Atalasoft.Imaging.Codec.Tiff

    ''' <summary>
    ''' All pages of a TIFF file, decoded.
    ''' </summary>
    Public Class TiffFile

        Public ReadOnly Property Images As New ImageCollection()

        Public Sub Read(stream As Stream)
            Images.Clear()
            For Each page As Bitmap In TiffCodec.ReadPages(ImageFile.ReadAll(stream))
                Images.Add(New AtalaImage(page))
            Next
        End Sub

        ''' <summary>
        ''' Writes every page: 1-bit pages with Group 4 fax compression, others with LZW.
        ''' </summary>
        Public Sub Save(fileName As String)
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                TiffCodec.Write(fs, Images, TiffCompression.Default, Nothing)
            End Using
        End Sub
    End Class

End Namespace
