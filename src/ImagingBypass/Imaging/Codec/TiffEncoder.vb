Imports System.IO

Namespace BrateNo.ImagingBypass.Imaging.Codec
    ''' <summary>
    ''' Provides methods that saves an image to Tiff Stream
    ''' </summary>
    Public Class TiffEncoder
        Inherits ImageEncoder

        Friend Xmp As Byte()
        Friend Compression As TiffCompression

        ''' <summary>
        ''' Initializes a new instance of TiffEncoder class
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Initializes a new instance of TiffEncoder class and specifies compression to use
        ''' </summary>
        Public Sub New(compression As TiffCompression)
            ' MyClass.New calls this class's own parameterless constructor. The compression
            ' argument is not kept, so Compression stays Default.
            MyClass.New()
        End Sub

        ''' <summary>
        ''' Initializes a new instance of TiffEncoder class and specifies compression to use
        ''' </summary>
        Public Sub New(compression As TiffCompression, append As Boolean)
            ' Neither compression nor append is kept.
            MyClass.New()
        End Sub
    End Class
End Namespace
