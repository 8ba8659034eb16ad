' Stand-in for the page content of the ActiveReports for .NET reporting library: the drawing operations a
' page is recorded as (positions in inches), and their replay onto System.Drawing.

Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace DataDynamics.ActiveReports.Document

    Friend Interface ICanvas
        Sub DrawText(ByVal op As TextOp)
        Sub DrawLine(ByVal op As LineOp)
        Sub DrawRect(ByVal op As RectOp)
        Sub DrawImage(ByVal op As ImageOp)
    End Interface

    ''' <summary>One thing drawn on a page, at a position in inches.</summary>
    Friend MustInherit Class DrawOp
        Public MustOverride ReadOnly Property Top As Single
        Public MustOverride ReadOnly Property Bottom As Single
        Public MustOverride Function Moved(ByVal dx As Single, ByVal dy As Single) As DrawOp
        Public MustOverride Sub Draw(ByVal canvas As ICanvas)
    End Class

    ''' <summary>A drawing operation in a box (TextOp, RectOp, ImageOp).</summary>
    Friend MustInherit Class BoxOp
        Inherits DrawOp
        Public X, Y, W, H As Single

        Public Overrides ReadOnly Property Top As Single
            Get
                Return Y
            End Get
        End Property

        Public Overrides ReadOnly Property Bottom As Single
            Get
                Return Y + H
            End Get
        End Property

        Public Overrides Function Moved(ByVal dx As Single, ByVal dy As Single) As DrawOp
            Dim c As BoxOp = CType(MemberwiseClone(), BoxOp)
            c.X += dx : c.Y += dy
            Return c
        End Function
    End Class

    ''' <summary>Lines of text laid out in a box: each line drawn LineHeight below the one before, clipped to the box.</summary>
    Friend Class TextOp
        Inherits BoxOp
        Public Lines As String()
        Public LineHeight As Single
        Public FontFamily As String
        Public FontSize As Single
        Public FontStyle As FontStyle
        Public Color As Color
        Public Align As TextAlignment
        Public TextOffset As Single

        Public Overrides Sub Draw(ByVal canvas As ICanvas)
            canvas.DrawText(Me)
        End Sub
    End Class

    Friend Class LineOp
        Inherits DrawOp
        Public X1, Y1, X2, Y2 As Single
        Public Color As Color
        Public Width As Single
        Public Dash As DashStyle

        Public Overrides ReadOnly Property Top As Single
            Get
                Return Math.Min(Y1, Y2)
            End Get
        End Property

        Public Overrides ReadOnly Property Bottom As Single
            Get
                Return Math.Max(Y1, Y2)
            End Get
        End Property

        Public Overrides Function Moved(ByVal dx As Single, ByVal dy As Single) As DrawOp
            Dim c As LineOp = CType(MemberwiseClone(), LineOp)
            c.X1 += dx : c.X2 += dx : c.Y1 += dy : c.Y2 += dy
            Return c
        End Function

        Public Overrides Sub Draw(ByVal canvas As ICanvas)
            canvas.DrawLine(Me)
        End Sub
    End Class

    ''' <summary>A rectangle (rounded when Radius &gt; 0), filled when Fill is not empty, outlined when Stroke is not empty.</summary>
    Friend Class RectOp
        Inherits BoxOp
        Public Fill As Color = Color.Empty
        Public Stroke As Color = Color.Empty
        Public Width As Single
        Public Radius As Single

        Public Overrides Sub Draw(ByVal canvas As ICanvas)
            canvas.DrawRect(Me)
        End Sub
    End Class

    Friend Class ImageOp
        Inherits BoxOp
        Public Image As Image
        Public SizeMode As SizeModes

        Public Overrides Sub Draw(ByVal canvas As ICanvas)
            canvas.DrawImage(Me)
        End Sub

        ''' <summary>Where the image goes inside its box, after its size mode.</summary>
        Public Function ImageRect() As RectangleF
            If Image Is Nothing Then Return RectangleF.Empty
            Select Case SizeMode
                Case SizeModes.Stretch
                    Return New RectangleF(X, Y, W, H)
                Case SizeModes.Zoom
                    Dim iw As Single = Image.Width / Math.Max(1.0F, Image.HorizontalResolution)
                    Dim ih As Single = Image.Height / Math.Max(1.0F, Image.VerticalResolution)
                    Dim f As Single = Math.Min(W / iw, H / ih)
                    Return New RectangleF(X + (W - iw * f) / 2, Y + (H - ih * f) / 2, iw * f, ih * f)
                Case Else
                    Return New RectangleF(X, Y, Image.Width / Math.Max(1.0F, Image.HorizontalResolution), Image.Height / Math.Max(1.0F, Image.VerticalResolution))
            End Select
        End Function
    End Class

    ''' <summary>Replays operations on a Graphics in its page units (pixels, or points when printing): inches times the
    ''' device resolution and the zoom, from an origin in the same units.</summary>
    Friend Class GdiCanvas
        Implements ICanvas

        Private ReadOnly _g As Graphics
        Private ReadOnly _ox, _oy, _sx, _sy As Single

        Public Sub New(ByVal g As Graphics, ByVal originX As Single, ByVal originY As Single, ByVal zoom As Single)
            _g = g
            _ox = originX : _oy = originY
            _sx = g.DpiX * zoom : _sy = g.DpiY * zoom
        End Sub

        Private Function PX(ByVal x As Single) As Single
            Return _ox + x * _sx
        End Function

        Private Function PY(ByVal y As Single) As Single
            Return _oy + y * _sy
        End Function

        Private Function Box(ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single) As RectangleF
            Return New RectangleF(PX(x), PY(y), w * _sx, h * _sy)
        End Function

        Public Sub DrawText(ByVal op As TextOp) Implements ICanvas.DrawText
            If op.Lines Is Nothing OrElse op.Lines.Length = 0 Then Return
            Dim clip As Region = _g.Clip
            _g.SetClip(Box(op.X, op.Y, op.W, op.H), CombineMode.Intersect)
            Using f As Font = TextMeasure.MakeFont(op.FontFamily, op.FontSize * _sy / 72, op.FontStyle, GraphicsUnit.World), b As New SolidBrush(op.Color)
                Dim y As Single = op.Y + op.TextOffset
                For Each line As String In op.Lines
                    Dim x As Single = PX(op.X)
                    If op.Align = TextAlignment.Center OrElse op.Align = TextAlignment.Right Then
                        Dim w As Single = _g.MeasureString(line, f, PointF.Empty, StringFormat.GenericTypographic).Width
                        x = If(op.Align = TextAlignment.Center, PX(op.X + op.W / 2) - w / 2, PX(op.X + op.W) - w)
                    End If
                    _g.DrawString(line, f, b, x, PY(y), StringFormat.GenericTypographic)
                    y += op.LineHeight
                Next
            End Using
            _g.Clip = clip
        End Sub

        Public Sub DrawLine(ByVal op As LineOp) Implements ICanvas.DrawLine
            Using p As New Pen(op.Color, Math.Max(op.Width * _sx, 1))
                p.DashStyle = op.Dash
                _g.DrawLine(p, PX(op.X1), PY(op.Y1), PX(op.X2), PY(op.Y2))
            End Using
        End Sub

        Public Sub DrawRect(ByVal op As RectOp) Implements ICanvas.DrawRect
            Using path As GraphicsPath = RectPath(Box(op.X, op.Y, op.W, op.H), op.Radius * _sx)
                If Not op.Fill.IsEmpty AndAlso op.Fill.A > 0 Then
                    Using b As New SolidBrush(op.Fill)
                        _g.FillPath(b, path)
                    End Using
                End If
                If Not op.Stroke.IsEmpty AndAlso op.Stroke.A > 0 Then
                    Using p As New Pen(op.Stroke, Math.Max(op.Width * _sx, 1))
                        _g.DrawPath(p, path)
                    End Using
                End If
            End Using
        End Sub

        Public Sub DrawImage(ByVal op As ImageOp) Implements ICanvas.DrawImage
            If op.Image Is Nothing Then Return
            Dim clip As Region = _g.Clip
            _g.SetClip(Box(op.X, op.Y, op.W, op.H), CombineMode.Intersect)
            Dim r As RectangleF = op.ImageRect()
            _g.DrawImage(op.Image, Box(r.X, r.Y, r.Width, r.Height))
            _g.Clip = clip
        End Sub

        Private Shared Function RectPath(ByVal rect As RectangleF, ByVal radius As Single) As GraphicsPath
            Dim path As New GraphicsPath
            Dim r As Single = Math.Min(radius, Math.Min(rect.Width, rect.Height) / 2)
            If r <= 0 Then
                path.AddRectangle(rect)
            Else
                Dim d As Single = r * 2
                path.AddArc(rect.X, rect.Y, d, d, 180, 90)
                path.AddArc(rect.Right - d, rect.Y, d, d, 270, 90)
                path.AddArc(rect.Right - d, rect.Bottom - d, d, d, 0, 90)
                path.AddArc(rect.X, rect.Bottom - d, d, d, 90, 90)
                path.CloseFigure()
            End If
            Return path
        End Function
    End Class

    ''' <summary>Text measuring in inches, shared by the layout and the GDI replay so that both break lines alike.</summary>
    Friend NotInheritable Class TextMeasure
        Private Shared _g As Graphics
        Private Shared ReadOnly _lock As New Object

        Private Sub New()
        End Sub

        Public Shared Function MakeFont(ByVal family As String, ByVal size As Single, ByVal style As FontStyle, Optional ByVal unit As GraphicsUnit = GraphicsUnit.Point) As Font
            Try
                Return New Font(family, Math.Max(size, 0.5F), style, unit)
            Catch ex As ArgumentException
                Return New Font(FontFamily.GenericSansSerif, Math.Max(size, 0.5F), style, unit)
            End Try
        End Function

        Private Shared ReadOnly Property G As Graphics
            Get
                If _g Is Nothing Then
                    Dim bmp As New Bitmap(1, 1)
                    bmp.SetResolution(96, 96)
                    _g = Graphics.FromImage(bmp)
                    _g.PageUnit = GraphicsUnit.Pixel
                End If
                Return _g
            End Get
        End Property

        Public Shared Function Width(ByVal text As String, ByVal f As Font) As Single
            If String.IsNullOrEmpty(text) Then Return 0
            SyncLock _lock
                Return G.MeasureString(text, f, PointF.Empty, StringFormat.GenericTypographic).Width / 96.0F
            End SyncLock
        End Function

        Public Shared Function LineHeight(ByVal f As Font) As Single
            Return f.GetHeight(96.0F) / 96.0F
        End Function

        ''' <summary>Breaks text into the lines that fit a width: at line breaks always, between words when wrapping.</summary>
        Public Shared Function Wrap(ByVal text As String, ByVal f As Font, ByVal maxWidth As Single, ByVal wrapWords As Boolean) As String()
            Dim result As New List(Of String)
            If String.IsNullOrEmpty(text) Then Return result.ToArray()
            For Each para As String In text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ChrW(10))
                para = para.Replace(vbTab, "    ")
                If Not wrapWords OrElse Width(para, f) <= maxWidth Then
                    result.Add(para)
                    Continue For
                End If
                Dim line As String = ""
                For Each word As String In para.Split(" "c)
                    Dim candidate As String = If(line.Length = 0, word, line & " " & word)
                    If Width(candidate, f) <= maxWidth Then
                        line = candidate
                        Continue For
                    End If
                    If line.Length > 0 Then result.Add(line)
                    line = word
                    ' A word wider than the box is broken between characters.
                    While line.Length > 1 AndAlso Width(line, f) > maxWidth
                        Dim n As Integer = line.Length - 1
                        While n > 1 AndAlso Width(line.Substring(0, n), f) > maxWidth
                            n -= 1
                        End While
                        result.Add(line.Substring(0, n))
                        line = line.Substring(n)
                    End While
                Next
                result.Add(line)
            Next
            Return result.ToArray()
        End Function
    End Class

End Namespace
