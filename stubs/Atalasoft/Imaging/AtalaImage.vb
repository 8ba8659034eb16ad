' Stand-in for the imaging toolkit's image types (namespace Atalasoft.Imaging). An AtalaImage holds real pixels
' in a System.Drawing.Bitmap; TIFF files are read and written through BitMiracle.LibTiff.NET (GDI+ under Mono
' turns bilevel TIFF pages into 24-bit ones and cannot write fax compression), other formats through GDI+.
Imports System.Collections.ObjectModel
Imports System.IO
Imports GdiFormat = System.Drawing.Imaging.PixelFormat

Namespace Atalasoft.Imaging

    Public Enum PixelFormat
        Pixel1bppIndexed
        Pixel4bppIndexed
        Pixel8bppIndexed
        Pixel24bppBgr
        Pixel32bppBgr
        Pixel32bppBgra
    End Enum

    Public Enum ResolutionUnit
        Undefined = 0
        DotsPerInch = 1
    End Enum

    Public Structure Dpi
        Public Sub New(x As Double, y As Double, units As ResolutionUnit)
            Me.X = x
            Me.Y = y
            Me.Units = units
        End Sub

        Public ReadOnly Property X As Double

        Public ReadOnly Property Y As Double

        Public ReadOnly Property Units As ResolutionUnit
    End Structure

    ''' <summary>
    ''' An image with its pixels. Every constructor decodes at once, so no file or stream stays open.
    ''' </summary>
    Public Class AtalaImage
        Implements IDisposable

        Private _bitmap As Bitmap

        ''' <summary>
        ''' An empty image, to be replaced before use.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Sub New(fileName As String)
            Me.New(fileName, 0, Nothing)
        End Sub

        ''' <summary>
        ''' Reads page <paramref name="frame"/> (zero-based) of the file.
        ''' </summary>
        Public Sub New(fileName As String, frame As Integer, progress As Object)
            _bitmap = ImageFile.Load(ImageFile.ReadFile(fileName), frame)
        End Sub

        Public Sub New(stream As Stream)
            _bitmap = ImageFile.Load(ImageFile.ReadAll(stream), 0)
        End Sub

        Public Sub New(width As Integer, height As Integer, pixelFormat As PixelFormat)
            _bitmap = New Bitmap(width, height, Raster.ToGdi(pixelFormat))
        End Sub

        Public Sub New(width As Integer, height As Integer, pixelFormat As PixelFormat, fillColor As Color)
            Me.New(width, height, pixelFormat)
            If Raster.IsIndexed(_bitmap) Then
                Raster.FillIndex(_bitmap, Palette.GetClosestPaletteIndex(fillColor))
            Else
                Using g As Graphics = Graphics.FromImage(_bitmap)
                    g.Clear(fillColor)
                End Using
            End If
        End Sub

        Friend Sub New(bitmap As Bitmap)
            _bitmap = bitmap
        End Sub

        ''' <summary>
        ''' Copies the pixels, so the caller may dispose the bitmap afterwards.
        ''' </summary>
        Public Shared Function FromBitmap(bitmap As System.Drawing.Image) As AtalaImage
            Return New AtalaImage(Raster.Copy(bitmap))
        End Function

        ''' <summary>
        ''' The bitmap itself; replacing it disposes the old one and keeps the resolution.
        ''' </summary>
        Friend Property Bitmap As Bitmap
            Get
                Return _bitmap
            End Get
            Set(value As Bitmap)
                If value Is _bitmap Then Return
                If _bitmap.HorizontalResolution > 0 Then value.SetResolution(_bitmap.HorizontalResolution, _bitmap.VerticalResolution)
                _bitmap.Dispose()
                _bitmap = value
            End Set
        End Property

        Public ReadOnly Property Width As Integer
            Get
                Return _bitmap.Width
            End Get
        End Property

        Public ReadOnly Property Height As Integer
            Get
                Return _bitmap.Height
            End Get
        End Property

        Public ReadOnly Property ColorDepth As Integer
            Get
                Return System.Drawing.Image.GetPixelFormatSize(_bitmap.PixelFormat)
            End Get
        End Property

        Public ReadOnly Property PixelFormat As PixelFormat
            Get
                Return Raster.FromGdi(_bitmap.PixelFormat)
            End Get
        End Property

        Public ReadOnly Property Palette As AtalaPalette
            Get
                Return New AtalaPalette(Me)
            End Get
        End Property

        Public Property Resolution As Dpi
            Get
                Return New Dpi(_bitmap.HorizontalResolution, _bitmap.VerticalResolution, ResolutionUnit.DotsPerInch)
            End Get
            Set(value As Dpi)
                _bitmap.SetResolution(CSng(value.X), CSng(value.Y))
            End Set
        End Property

        Public Function Clone() As AtalaImage
            Return New AtalaImage(Raster.Copy(_bitmap))
        End Function

        ''' <summary>
        ''' A copy of the pixels, which the caller owns.
        ''' </summary>
        Public Function ToBitmap() As Bitmap
            Return Raster.Copy(_bitmap)
        End Function

        ''' <summary>
        ''' A Graphics that draws on this image. GDI+ cannot draw on indexed pixels, so an indexed image
        ''' becomes 24-bit first.
        ''' </summary>
        Public Function GetGraphics() As Graphics
            If Raster.IsIndexed(_bitmap) Then Bitmap = Raster.Convert(_bitmap, GdiFormat.Format24bppRgb)
            Return Graphics.FromImage(_bitmap)
        End Function

        Public Function GetChangedPixelFormat(pixelFormat As PixelFormat) As AtalaImage
            Return New AtalaImage(Raster.Convert(_bitmap, Raster.ToGdi(pixelFormat)))
        End Function

        Public Class PixelFormatChanger
            Public Shared Function ChangePixelFormat(image As AtalaImage, pixelFormat As PixelFormat, progress As Object) As AtalaImage
                Return image.GetChangedPixelFormat(pixelFormat)
            End Function
        End Class

        Public Sub Save(fileName As String, encoder As Codec.ImageEncoder, progress As Object)
            Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                encoder.Save(fs, Me, progress)
            End Using
        End Sub

        Public Sub CopyToClipboard(handle As IntPtr)
            Clipboard.SetImage(ToBitmap())
        End Sub

        Friend Sub RotateFlip(type As RotateFlipType)
            _bitmap.RotateFlip(type)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If _bitmap IsNot Nothing Then _bitmap.Dispose()
            _bitmap = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' The colour table of an indexed image; changes are written back to the image.
    ''' </summary>
    Public Class AtalaPalette
        Private ReadOnly _image As AtalaImage

        Friend Sub New(image As AtalaImage)
            _image = image
        End Sub

        Public Function GetEntry(index As Integer) As Color
            Return _image.Bitmap.Palette.Entries(index)
        End Function

        Public Sub SetEntry(index As Integer, color As Color)
            Dim pal As System.Drawing.Imaging.ColorPalette = _image.Bitmap.Palette
            pal.Entries(index) = color
            _image.Bitmap.Palette = pal
        End Sub

        Public Function GetClosestPaletteIndex(color As Color) As Integer
            Dim entries As Color() = _image.Bitmap.Palette.Entries
            Dim best As Integer = 0
            Dim bestDistance As Integer = Integer.MaxValue
            For i As Integer = 0 To entries.Length - 1
                Dim dr As Integer = CInt(entries(i).R) - color.R
                Dim dg As Integer = CInt(entries(i).G) - color.G
                Dim db As Integer = CInt(entries(i).B) - color.B
                Dim d As Integer = dr * dr + dg * dg + db * db
                If d < bestDistance Then
                    best = i
                    bestDistance = d
                End If
            Next
            Return best
        End Function
    End Class

    ''' <summary>
    ''' A list of images; viewers redraw when it changes.
    ''' </summary>
    Public Class ImageCollection
        Inherits Collection(Of AtalaImage)

        Friend Event Changed As EventHandler

        Protected Overrides Sub InsertItem(index As Integer, item As AtalaImage)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As AtalaImage)
            MyBase.SetItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' Decodes one page of an image file: TIFF through LibTiff.NET, anything else through GDI+.
    ''' </summary>
    Friend Module ImageFile
        ''' <summary>
        ''' The rest of the stream, from its current position, in memory.
        ''' </summary>
        Friend Function ReadAll(stream As Stream) As MemoryStream
            Dim ms As New MemoryStream()
            stream.CopyTo(ms)
            ms.Position = 0
            Return ms
        End Function

        ''' <summary>
        ''' The whole file in memory; it may be open for writing elsewhere.
        ''' </summary>
        Friend Function ReadFile(fileName As String) As MemoryStream
            Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Return ReadAll(fs)
            End Using
        End Function

        Friend Function IsTiff(ms As MemoryStream) As Boolean
            Dim b As Byte() = ms.GetBuffer()
            If ms.Length < 4 Then Return False
            Return (b(0) = &H49 AndAlso b(1) = &H49 AndAlso b(2) = 42 AndAlso b(3) = 0) OrElse
                   (b(0) = &H4D AndAlso b(1) = &H4D AndAlso b(2) = 0 AndAlso b(3) = 42)
        End Function

        ''' <summary>
        ''' Page <paramref name="frame"/> of image data read by ReadAll or ReadFile.
        ''' </summary>
        Friend Function Load(ms As MemoryStream, frame As Integer) As Bitmap
            ms.Position = 0
            If IsTiff(ms) Then Return Codec.TiffCodec.ReadPage(ms, frame)
            Using img As System.Drawing.Image = System.Drawing.Image.FromStream(ms)
                If frame > 0 Then img.SelectActiveFrame(System.Drawing.Imaging.FrameDimension.Page, frame)
                Return Raster.Copy(img)
            End Using
        End Function

        ''' <summary>
        ''' The XMP packet of the first page, or Nothing when the data is no TIFF or has none.
        ''' </summary>
        Friend Function ReadXmp(ms As MemoryStream) As Byte()
            If Not IsTiff(ms) Then Return Nothing
            Return Codec.TiffCodec.ReadXmp(ms)
        End Function
    End Module

End Namespace
