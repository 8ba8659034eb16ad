' Stand-in for the imaging toolkit's annotation types (Atalasoft.Annotate): brushes, pens, fonts, event
' arguments and the data of lines, polygons and image stamps, drawn with System.Drawing.
Imports System.Drawing.Drawing2D
Imports System.Globalization

Namespace Atalasoft.Annotate

    Public Enum AnnotateInteractMode
        None
        View
        Author
    End Enum

    Public Enum AnnotationDataFormat
        Xmp
    End Enum

    Public Enum CreateAnnotationMode
        ''' <summary>
        ''' The next click on the image places the annotation (at a default size); a drag gives its size.
        ''' </summary>
        SingleClick
    End Enum

    Public Enum DocumentRotation
        Clockwise
        UpsideDown
        CounterClockwise
    End Enum

    ''' <summary>
    ''' A solid colour, or a hatch of two colours.
    ''' </summary>
    Public Class AnnotationBrush
        Private ReadOnly _color As Color
        Private ReadOnly _hatch As HatchStyle?
        Private ReadOnly _back As Color

        Public Sub New(color As Color)
            _color = color
        End Sub

        Public Sub New(hatchStyle As HatchStyle, foreColor As Color, backColor As Color)
            _hatch = hatchStyle
            _color = foreColor
            _back = backColor
        End Sub

        Friend Function CreateBrush() As Brush
            If _hatch.HasValue Then Return New HatchBrush(_hatch.Value, _color, _back)
            Return New SolidBrush(_color)
        End Function

        ''' <summary>
        ''' Text form for saving: "#AARRGGBB" or "Style #AARRGGBB #AARRGGBB".
        ''' </summary>
        Friend Function ToText() As String
            If _hatch.HasValue Then Return _hatch.Value.ToString() & " " & ColorText(_color) & " " & ColorText(_back)
            Return ColorText(_color)
        End Function

        Friend Shared Function FromText(text As String) As AnnotationBrush
            If String.IsNullOrEmpty(text) Then Return Nothing
            Dim parts As String() = text.Split(" "c)
            If parts.Length = 3 Then Return New AnnotationBrush(CType([Enum].Parse(GetType(HatchStyle), parts(0)), HatchStyle), ParseColor(parts(1)), ParseColor(parts(2)))
            Return New AnnotationBrush(ParseColor(parts(0)))
        End Function

        Private Shared Function ColorText(c As Color) As String
            Return "#" & c.ToArgb().ToString("X8")
        End Function

        Private Shared Function ParseColor(text As String) As Color
            Return Color.FromArgb(Integer.Parse(text.TrimStart("#"c), NumberStyles.HexNumber))
        End Function
    End Class

    Public Class AnnotationPen
        Public Sub New(color As Color)
            Brush = New AnnotationBrush(color)
        End Sub

        Public Sub New(brush As AnnotationBrush)
            Me.Brush = brush
        End Sub

        Public Property Brush As AnnotationBrush

        Public Property Width As Single = 1

        Friend Function CreatePen() As Pen
            Using b As Brush = Brush.CreateBrush()
                Return New Pen(b, Width)
            End Using
        End Function

        ''' <summary>
        ''' Text form for saving: the width, a space, and the brush.
        ''' </summary>
        Friend Function ToText() As String
            Return Width.ToString(CultureInfo.InvariantCulture) & " " & Brush.ToText()
        End Function

        Friend Shared Function FromText(text As String) As AnnotationPen
            If String.IsNullOrEmpty(text) Then Return Nothing
            Dim i As Integer = text.IndexOf(" "c)
            Return New AnnotationPen(AnnotationBrush.FromText(text.Substring(i + 1))) With {.Width = Single.Parse(text.Substring(0, i), CultureInfo.InvariantCulture)}
        End Function
    End Class

    ''' <summary>
    ''' A font whose Size is in image pixels.
    ''' </summary>
    Public Class AnnotationFont
        Public Sub New(fontName As String, size As Single)
            Me.New(fontName, size, False, False, False, False)
        End Sub

        Public Sub New(fontName As String, size As Single, bold As Boolean, italic As Boolean, underline As Boolean, strikeout As Boolean)
            Name = fontName
            Me.Size = size
            Me.Bold = bold
            Me.Italic = italic
            Me.Underline = underline
            Me.Strikeout = strikeout
        End Sub

        Public ReadOnly Property Name As String

        Public ReadOnly Property Size As Single

        Public ReadOnly Property Bold As Boolean

        Public ReadOnly Property Italic As Boolean

        Public ReadOnly Property Underline As Boolean

        Public ReadOnly Property Strikeout As Boolean

        Friend Function CreateFont(scale As Single) As Font
            Dim style As FontStyle = If(Bold, FontStyle.Bold, FontStyle.Regular) Or If(Italic, FontStyle.Italic, FontStyle.Regular) Or
                                     If(Underline, FontStyle.Underline, FontStyle.Regular) Or If(Strikeout, FontStyle.Strikeout, FontStyle.Regular)
            Return New Font(Name, Math.Max(1.0F, Size * scale), style, GraphicsUnit.Pixel)
        End Function
    End Class

    Public Class AnnotationEventArgs
        Inherits EventArgs
    End Class

    Public Class AnnotationLocationChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class AnnotationPropertyChangingEventArgs
        Inherits EventArgs

        Friend Sub New(propertyName As String, newValue As Object)
            Me.PropertyName = propertyName
            Me.NewValue = newValue
        End Sub

        Public ReadOnly Property PropertyName As String

        Public ReadOnly Property NewValue As Object
    End Class

    ''' <summary>
    ''' A straight line and the pen that draws it (only handed to the WPF stand-in, which draws nothing).
    ''' </summary>
    Public Class LineData
        Public Sub New(pen As AnnotationPen, startPoint As PointF, endPoint As PointF)
        End Sub
    End Class

    Public Class PolygonData
        Public ReadOnly Property Points As New List(Of PointF)
    End Class

    ''' <summary>
    ''' The picture of an image stamp (only handed to the WPF stand-in, which draws nothing).
    ''' </summary>
    Public Class AnnotationImage
        Public Sub New(image As System.Drawing.Image)
        End Sub
    End Class

End Namespace
