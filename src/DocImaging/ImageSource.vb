' Wraps one page image and hands it back as a Bitmap on demand. The image is either kept as an
' in-memory copy or written to a temp TIFF file, as chosen by ImageSourceModes, and CacheToDisk is
' the default. Constructors from a stream or a Bitmap do the storing. GetImage reads the in-memory
' copy if there is one, and otherwise loads _filename.
Imports System.Drawing.Imaging
Imports System.IO

Namespace BrateNo.DocImaging
    Public Class ImageSource
        Implements IImageSource

        Private _image As System.Drawing.Image
        ''' <summary>
        ''' Used by every one-argument constructor.
        ''' </summary>
        Private Const _defaultMode As ImageSourceModes = ImageSourceModes.CacheToDisk
        Private _sourceType As ImageSourceTypeEnum
        Private _sourceMode As ImageSourceModes

        Public ReadOnly Property SourceType As ImageSourceTypeEnum Implements IImageSource.SourceType
            Get
                Return _sourceType
            End Get
        End Property

        Public ReadOnly Property SourceMode As ImageSourceModes Implements IImageSource.SourceMode
            Get
                Return _sourceMode
            End Get
        End Property

        Public Sub New(ByVal filename As String)
            Me.New(filename, _defaultMode)
        End Sub

        Public Sub New(ByVal filename As String, mode As ImageSourceModes)
            ' Both filename constructors end here, because the one-argument form chains to this
            ' one, so building from a file name throws.
            Throw New NotImplementedException("Don't know how to handle files yet.")
        End Sub

        Public Sub New(ByVal stream As IO.Stream)
            Me.New(stream, _defaultMode)
        End Sub

        Public Sub New(ByVal stream As Stream, mode As ImageSourceModes)
            _sourceType = ImageSourceTypeEnum.MemoryStream

            ' The decoded image is only a source: each mode either copies it or saves it, so it
            ' can be disposed at the end.
            Dim img As System.Drawing.Image = System.Drawing.Image.FromStream(stream)
            Select Case mode
                Case ImageSourceModes.CacheToDisk
                    CacheToDisk(img)
                Case ImageSourceModes.KeepInMemory
                    ' New Bitmap makes an independent copy, so the dispose below doesn't affect
                    ' _image.
                    _image = New Bitmap(img)
                Case ImageSourceModes.LinkToSourceFile
                    ' Throws before the dispose at the end of this constructor is reached.
                    Throw New ArgumentException("Can't link to source file on stream", "mode")
            End Select
            img.Dispose()
        End Sub

        Public Sub New(ByVal image As Bitmap)
            Me.New(image, _defaultMode)
        End Sub

        Public Sub New(ByVal image As Bitmap, mode As ImageSourceModes)
            _sourceType = ImageSourceTypeEnum.ImageObject
            Select Case mode
                Case ImageSourceModes.CacheToDisk
                    ' Saves a copy of the caller's image. When the caller selected a frame, as
                    ' ImageList does, the copy holds that active frame. The copy is disposed once
                    ' its file is written.
                    Using copy As New Bitmap(image)
                        CacheToDisk(copy)
                    End Using
                Case ImageSourceModes.KeepInMemory
                    ' Copies the caller's bitmap, so the caller may dispose or reuse its own image
                    ' afterwards.
                    _image = New Bitmap(image)
                Case ImageSourceModes.LinkToSourceFile
                    Throw New ArgumentException("Can't link to source file on in-memory image", "mode")
            End Select

        End Sub
        Private _filename As String
        Public Function GetImage() As System.Drawing.Bitmap Implements IImageSource.GetImage
            Dim ret As Bitmap
            ' With no in-memory image the page was cached to disk, and each call loads a new
            ' Bitmap from that file. KeepInMemory returns the same instance every time, so a
            ' caller disposing it breaks later calls.
            If _image Is Nothing Then
                ret = System.Drawing.Image.FromFile(_filename)
            Else
                ret = _image
            End If

            Return ret
        End Function
        Private Sub CacheToDisk(ByVal img As Bitmap)
            Dim fn As String = GetTempFilename()

            ' Path.GetTempFileName has already created an empty file under this name, and Save
            ' overwrites it with TIFF data.
            img.Save(fn, ImageFormat.Tiff)
            _filename = fn
        End Sub

        Private Function GetTempFilename() As String
            Return Path.GetTempFileName
        End Function
    End Class
End Namespace
