' Stand-in for the imaging toolkit's pen (Atalasoft.Imaging.Drawing): a colour and width, drawn with a
' System.Drawing.Pen.
Namespace Atalasoft.Imaging.Drawing

    Public Class AtalaPen
        Private ReadOnly _color As System.Drawing.Color
        Private ReadOnly _width As Single

        Public Sub New(color As System.Drawing.Color, width As Single)
            _color = color
            _width = width
        End Sub

        Friend Function CreatePen() As System.Drawing.Pen
            Return New System.Drawing.Pen(_color, _width)
        End Function
    End Class

End Namespace
