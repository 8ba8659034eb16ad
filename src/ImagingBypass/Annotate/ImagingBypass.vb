Imports System.Drawing.Imaging

Namespace BrateNo.ImagingBypass.Annotate
''' <summary>
''' Classes in this namespace mirror the annotation types used by callers; their constructors ignore
''' every argument.
''' </summary>
Public Class AnnotationBrush

    Sub New(color As Color)

    End Sub

    Sub New(hatchStyle As Drawing2D.HatchStyle, foreColor As Color, backColor As Color)

    End Sub
End Class

Public Class AnnotationPen

    Sub New(color As Color)

    End Sub

    Sub New(brush As AnnotationBrush)

    End Sub
End Class
Public Class AnnotationFont

    Friend Bold As Boolean
    Friend Italic As Boolean
    Friend Underline As Boolean
    Friend Strikeout As Boolean
    Friend Name As String
    Friend Size As Integer

    ''' <summary>
    ''' Arguments are ignored, so Name stays Nothing, Size stays 0 and every style flag stays False.
    ''' </summary>
    Sub New(fontName As String, size As Single)

    End Sub

    Sub New(fontName As String, size As Single, bold As Boolean, italic As Boolean,
            underline As Boolean, strikout As Boolean)

    End Sub
End Class
Public Class AnnotationEventArgs

End Class
Public Class AnnotationPropertyChangingEventArgs
    Friend PropertyName As String
    Friend NewValue As String
End Class
Public Class AnnotationLocationChangedEventArgs

End Class
Public Class AnnotationData

    Friend Name As String
    Friend CanResize As Boolean

End Class
End Namespace

Namespace BrateNo.ImagingBypass.Imaging
''' <summary>
''' Holds no pixel data, and every operation returns at once.
''' </summary>
Partial Public Class AtalaImage
    Implements IDisposable

    Friend Resolution As Dpi
    Friend ColorDepth As Integer
    Friend Width As Integer
    Friend Height As Integer
    Friend PixelFormat As PixelFormat
    Friend Palette As New Palette

    ''' <summary>
    ''' Every instance reports a resolution of 100 by 100; Width, Height and ColorDepth stay 0
    ''' whichever constructor is used.
    ''' </summary>
    Public Sub New()
        Resolution = New Dpi
        Resolution.X = 100
        Resolution.Y = 100
    End Sub

    Sub New(fileStream As IO.FileStream)
        Me.New()

    End Sub

    Sub New(fileName As String)
        Me.New()
    End Sub

    Sub New(width As Integer, height As Integer, pixelFormat As PixelFormat)
        Me.New()
    End Sub

    Sub New(width As Integer, height As Integer, pixelFormat As PixelFormat, fillColor As Color)
        Me.New()
    End Sub

    Public Shared Function FromBitmap(bitmap As Bitmap) As AtalaImage
        Return New AtalaImage
    End Function

    ''' <summary>
    ''' The ownership flag is ignored; the bitmap is neither kept nor disposed.
    ''' </summary>
    Public Shared Function FromBitmap(bitmap As Bitmap, atalaImageWillOwnBitmap As Boolean) As AtalaImage
        Return FromBitmap(bitmap)
    End Function

    Public Function Clone() As Object
        Return New AtalaImage
    End Function

    ''' <summary>
    ''' Always a new blank 10 by 10 bitmap, which the caller owns and must dispose.
    ''' </summary>
    Public Function ToBitmap() As Bitmap
        Return New Bitmap(10, 10)
    End Function

    ''' <summary>
    ''' Nothing is written to disk, and Nothing is returned.
    ''' </summary>
    Public Function Save(fileName As String, encoder As Codec.TiffEncoder, progess As Object) As Object
        Return Nothing
    End Function

    Public Function Save(fileName As String, encoder As Codec.ImageType, progess As Object) As Object
        Return Nothing
    End Function

    ''' <summary>
    ''' Callers get Nothing and must not draw on the result.
    ''' </summary>
    Public Function GetGraphics() As Graphics
        Return Nothing
    End Function

    Public Sub CopyToClipboard(ownerHandle As System.IntPtr)

    End Sub

    Public Function GetChangedPixelFormat(newPixelFormat As PixelFormat) As AtalaImage
        Return Nothing
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean = False        ' Used to detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' There are no resources to release; the flag only records that Dispose ran.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        System.GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
Public Class Dpi
    Friend X As Double = 0
    Friend Y As Double = 0
    Friend Units As ResolutionUnit

    Sub New()

    End Sub

    ''' <summary>
    ''' Arguments are ignored, so X and Y stay 0.
    ''' </summary>
    Sub New(x As Integer, y As Integer, units As ResolutionUnit)

    End Sub

End Class
''' <summary>
''' Every entry reads as White and every colour maps to index 0; SetEntry stores nothing.
''' </summary>
Public Class Palette

    Public Function GetEntry(ByVal index As Integer) As Color
        Return Color.White
    End Function

    Public Sub SetEntry(ByVal index As Integer, ByVal newColor As Color)
    End Sub

    Public Function GetClosestPaletteIndex(ByVal color As Color) As Integer
        Return 0
    End Function

End Class

End Namespace

Namespace BrateNo.ImagingBypass.Ocr
Public Class OcrEngine

    Public Sub Initialize()

    End Sub

    Public Sub Shutdown()

    End Sub

    ''' <summary>
    ''' Always Nothing, so callers must check the result before calling GetTextString.
    ''' </summary>
    Public Function Recognize(image As Imaging.AtalaImage, bounds As Rectangle) As OcrPage
        Return Nothing
    End Function

End Class

Public Class OcrPage

    Public Function GetTextString(ByVal removeLineBreaks As Boolean) As String
        Return ""
    End Function

End Class

Public Class GlyphReader
    Inherits OcrEngine

End Class

Public Class GlyphReaderLoader


End Class


End Namespace

Namespace BrateNo.ImagingBypass.Twain
''' <summary>
''' Scanner settings are plain fields, and Open, Close and Acquire do nothing, so no image is ever
''' acquired.
''' </summary>
Public Class Device


    Friend Identity As TwainIdentity
    Friend CanOpen As Boolean
    Friend HideInterface As Boolean
    Friend PixelType As ImagePixelType
    Friend FileFormat As SourceImageFormat
    Friend DuplexEnabled As Boolean
    Friend AutoDiscardBlankPages As AutoDiscardMode
    Friend FrameSize As StaticFrameSizeType
    Friend DocumentFeeder As DocumentFeeder
    Friend Threshold As Single
    Friend Brightness As Single
    Friend Contrast As Single
    Friend ModalAcquire As Boolean
    Friend DisplayProgressIndicator As Boolean
    Friend AutomaticBorderDetection As Boolean
    Friend Units As UnitType
    Friend Frame As System.Drawing.RectangleF
    Friend FlipRotation As FlipRotationMode

    Public Sub Open()

    End Sub
    Public Sub Close()

    End Sub

    Public Sub Acquire()

    End Sub

    ''' <summary>
    ''' Always returns False, so every capability reads as unsupported.
    ''' </summary>
    Public Function QueryCapability(ByVal capability As DeviceCapability, ByVal canSet As Boolean) As Boolean

    End Function

End Class
End Namespace
