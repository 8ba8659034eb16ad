' Stand-in for the report controls of the ActiveReports for .NET reporting library (DataDynamics.ActiveReports):
' Label, TextBox, CheckBox, Picture, Line, Shape, SubReport, PageBreak and RichTextBox, each with the properties
' the program's designer code sets, and each able to lay itself out as drawing operations.

Imports System.ComponentModel
Imports System.Drawing
Imports DataDynamics.ActiveReports.Document

Namespace DataDynamics.ActiveReports

    ''' <summary>The four edges drawn around a control.</summary>
    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class Border
        Public Property TopStyle As BorderLineStyle
        Public Property BottomStyle As BorderLineStyle
        Public Property LeftStyle As BorderLineStyle
        Public Property RightStyle As BorderLineStyle
        Public Property TopColor As Color = Color.Black
        Public Property BottomColor As Color = Color.Black
        Public Property LeftColor As Color = Color.Black
        Public Property RightColor As Color = Color.Black

        Friend Sub AddOps(ByVal ops As List(Of DrawOp), ByVal w As Single, ByVal h As Single)
            AddEdge(ops, TopStyle, TopColor, 0, 0, w, 0)
            AddEdge(ops, BottomStyle, BottomColor, 0, h, w, h)
            AddEdge(ops, LeftStyle, LeftColor, 0, 0, 0, h)
            AddEdge(ops, RightStyle, RightColor, w, 0, w, h)
        End Sub

        Private Shared Sub AddEdge(ByVal ops As List(Of DrawOp), ByVal style As BorderLineStyle, ByVal c As Color, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
            If style = BorderLineStyle.None Then Return
            Dim op As New LineOp With {.X1 = x1, .Y1 = y1, .X2 = x2, .Y2 = y2, .Color = c, .Width = 1 / 96.0F}
            If style = BorderLineStyle.Dash Then op.Dash = Drawing2D.DashStyle.Dash
            If style = BorderLineStyle.Dot Then op.Dash = Drawing2D.DashStyle.Dot
            ops.Add(op)
        End Sub

        Friend Function Clone() As Border
            Return CType(MemberwiseClone(), Border)
        End Function
    End Class

    ''' <summary>What one control lays out as: its height after growing or shrinking, and its drawing operations
    ''' relative to its own top-left corner.</summary>
    Friend Class ControlBox
        Public Height As Single
        Public ReadOnly Ops As New List(Of DrawOp)
    End Class

    ''' <summary>Base of every report control; positions and sizes are in inches.</summary>
    <ToolboxItem(False), DesignTimeVisible(False)>
    Public MustInherit Class ARControl
        Inherits Component
        Implements ISupportInitialize

        Private _name As String = ""
        Private _left, _top, _width, _height As Single
        Private _visible As Boolean = True
        Private _border As New Border
        Friend StyleValues As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Friend Section As Section

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property

        Public Overridable Property Left As Single
            Get
                Return _left
            End Get
            Set(ByVal value As Single)
                _left = value
            End Set
        End Property

        Public Overridable Property Top As Single
            Get
                Return _top
            End Get
            Set(ByVal value As Single)
                _top = value
            End Set
        End Property

        Public Overridable Property Width As Single
            Get
                Return _width
            End Get
            Set(ByVal value As Single)
                _width = value
            End Set
        End Property

        Public Overridable Property Height As Single
            Get
                Return _height
            End Get
            Set(ByVal value As Single)
                _height = value
            End Set
        End Property

        <Browsable(False)>
        Public Property Location As PointF
            Get
                Return New PointF(Left, Top)
            End Get
            Set(ByVal value As PointF)
                Left = value.X
                Top = value.Y
            End Set
        End Property

        <Browsable(False)>
        Public Property Size As SizeF
            Get
                Return New SizeF(Width, Height)
            End Get
            Set(ByVal value As SizeF)
                Width = value.Width
                Height = value.Height
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
            End Set
        End Property

        ''' <summary>The field of the current record this control shows.</summary>
        Public Property DataField As String

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Border As Border
            Get
                Return _border
            End Get
        End Property

        ''' <summary>CSS-like declarations: font-family, font-size, font-weight, font-style, text-decoration, color,
        ''' background-color, text-align, vertical-align, white-space.</summary>
        Public Property Style As String
            Get
                Return StyleParser.Write(StyleValues)
            End Get
            Set(ByVal value As String)
                StyleParser.Merge(StyleValues, value)
            End Set
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Font As Font
            Get
                Dim look As TextLook = TextLook.FromStyle(StyleValues)
                Return TextMeasure.MakeFont(look.FontFamily, look.FontSize, look.FontStyle)
            End Get
            Set(ByVal value As Font)
                If value Is Nothing Then Return
                StyleValues("font-family") = If(String.IsNullOrEmpty(value.OriginalFontName), value.FontFamily.Name, value.OriginalFontName)
                StyleValues("font-size") = StyleParser.FormatSize(value.SizeInPoints)
                StyleValues("font-weight") = If(value.Bold, "bold", "normal")
                StyleValues("font-style") = If(value.Italic, "italic", "normal")
                StyleValues("text-decoration") = If(value.Underline, "underline", If(value.Strikeout, "line-through", "none"))
            End Set
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ForeColor As Color
            Get
                Return StyleParser.ParseColor(StyleValue("color"), Color.Black)
            End Get
            Set(ByVal value As Color)
                StyleValues("color") = StyleParser.FormatColor(value)
            End Set
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property BackColor As Color
            Get
                Return StyleParser.ParseColor(StyleValue("background-color"), Color.Transparent)
            End Get
            Set(ByVal value As Color)
                StyleValues("background-color") = StyleParser.FormatColor(value)
            End Set
        End Property

        Friend Function StyleValue(ByVal key As String) As String
            Dim v As String = Nothing
            StyleValues.TryGetValue(key, v)
            Return v
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Takes the value of the control's DataField from the current record.</summary>
        Friend Overridable Sub BindValue(ByVal value As Object)
        End Sub

        ''' <summary>Lays the control out for the current record.</summary>
        Friend MustOverride Function Render(ByVal ctx As RenderContext) As ControlBox

        ''' <summary>A copy of the control's state, to put back with RestoreFrom.</summary>
        Friend Overridable Function Snapshot() As ARControl
            Dim c As ARControl = CType(MemberwiseClone(), ARControl)
            c.StyleValues = New Dictionary(Of String, String)(StyleValues, StringComparer.OrdinalIgnoreCase)
            c._border = _border.Clone()
            Return c
        End Function

        Friend Overridable Sub RestoreFrom(ByVal state As ARControl)
            _left = state._left : _top = state._top : _width = state._width : _height = state._height
            _visible = state._visible
            StyleValues = New Dictionary(Of String, String)(state.StyleValues, StringComparer.OrdinalIgnoreCase)
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function

        ''' <summary>The control's look: the report's Normal style beneath the control's own Style.</summary>
        Friend Function Look(ByVal ctx As RenderContext) As TextLook
            Dim merged As New Dictionary(Of String, String)(ctx.BaseStyle, StringComparer.OrdinalIgnoreCase)
            For Each kv In StyleValues
                merged(kv.Key) = kv.Value
            Next
            Return TextLook.FromStyle(merged)
        End Function

        ''' <summary>Lays out text in the control's box: background, lines of text and border.</summary>
        Friend Function RenderText(ByVal ctx As RenderContext, ByVal text As String, ByVal canGrow As Boolean, ByVal canShrink As Boolean, ByVal wordWrap As Boolean, ByVal multiLine As Boolean) As ControlBox
            Dim box As New ControlBox
            Dim lk As TextLook = Look(ctx)
            If text Is Nothing Then text = ""
            If Not multiLine Then text = text.Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " ")
            Dim lines() As String
            Dim lineH As Single
            Using f As Font = TextMeasure.MakeFont(lk.FontFamily, lk.FontSize, lk.FontStyle)
                lines = TextMeasure.Wrap(text, f, Width, wordWrap AndAlso Not lk.NoWrap)
                lineH = TextMeasure.LineHeight(f)
            End Using
            Dim contentH As Single = lines.Length * lineH
            Dim h As Single = Height
            If canGrow AndAlso contentH > h Then h = contentH
            If canShrink AndAlso contentH < h Then h = contentH
            box.Height = h
            If Not lk.BackColor.IsEmpty AndAlso lk.BackColor.A > 0 Then box.Ops.Add(New RectOp With {.W = Width, .H = h, .Fill = lk.BackColor})
            If lines.Length > 0 Then
                Dim offset As Single = 0
                If lk.VAlign = VerticalTextAlignment.Middle Then offset = Math.Max(0, (h - contentH) / 2)
                If lk.VAlign = VerticalTextAlignment.Bottom Then offset = Math.Max(0, h - contentH)
                box.Ops.Add(New TextOp With {.W = Width, .H = h, .Lines = lines, .LineHeight = lineH, .FontFamily = lk.FontFamily,
                    .FontSize = lk.FontSize, .FontStyle = lk.FontStyle, .Color = lk.Color, .Align = lk.Align, .TextOffset = offset})
            End If
            Border.AddOps(box.Ops, Width, h)
            Return box
        End Function

        ''' <summary>A value as text, through a Visual Basic format string when one is given.</summary>
        Friend Shared Function FormatValue(ByVal value As Object, ByVal outputFormat As String) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If String.IsNullOrEmpty(outputFormat) Then Return value.ToString()
            If TypeOf value Is String Then
                Dim s As String = CStr(value)
                Dim d As Double
                If Double.TryParse(s, d) Then
                    value = d
                ElseIf IsDate(s) Then
                    value = CDate(s)
                Else
                    Return s
                End If
            End If
            Try
                Return Strings.Format(value, outputFormat)
            Catch ex As Exception
                Return value.ToString()
            End Try
        End Function
    End Class

    ''' <summary>The controls of one section, in drawing order.</summary>
    Public Class ControlCollection
        Inherits System.Collections.ObjectModel.Collection(Of ARControl)

        Private ReadOnly _owner As Section

        Friend Sub New(ByVal owner As Section)
            _owner = owner
        End Sub

        Public Sub AddRange(ByVal controls() As ARControl)
            For Each c As ARControl In controls
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As ARControl)
            item.Section = _owner
            MyBase.InsertItem(index, item)
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As ARControl)
            item.Section = _owner
            MyBase.SetItem(index, item)
        End Sub
    End Class

    ''' <summary>Fixed text.</summary>
    Public Class Label
        Inherits ARControl

        Private _text As String = ""

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
            End Set
        End Property

        Public Property HyperLink As String
        Public Property MultiLine As Boolean = True

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Alignment As TextAlignment
            Get
                Return TextLook.FromStyle(StyleValues).Align
            End Get
            Set(ByVal value As TextAlignment)
                StyleValues("text-align") = value.ToString().ToLowerInvariant()
            End Set
        End Property

        Friend Overrides Sub BindValue(ByVal value As Object)
            _text = FormatValue(value, Nothing)
        End Sub

        Friend Overrides Function Render(ByVal ctx As RenderContext) As ControlBox
            Return RenderText(ctx, _text, False, False, True, MultiLine)
        End Function

        Friend Overrides Sub RestoreFrom(ByVal state As ARControl)
            MyBase.RestoreFrom(state)
            _text = CType(state, Label)._text
        End Sub
    End Class

    ''' <summary>Text bound to a field or set by code, formatted with OutputFormat; it can grow, shrink and summarise.</summary>
    Public Class TextBox
        Inherits ARControl

        Private _text As String = ""
        Private _value As Object

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = If(value, "")
                _value = value
            End Set
        End Property

        ''' <summary>The value behind the text; setting it formats the text with OutputFormat.</summary>
        <Browsable(False)>
        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(ByVal v As Object)
                _value = v
                _text = FormatValue(v, OutputFormat)
            End Set
        End Property

        Public Property OutputFormat As String
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property MultiLine As Boolean = True
        Public Property WordWrap As Boolean = True
        Public Property HyperLink As String
        Public Property SummaryType As SummaryType
        Public Property SummaryRunning As SummaryRunning
        Public Property SummaryFunc As SummaryFunc
        Public Property SummaryGroup As String
        Public Property DistinctField As String

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Alignment As TextAlignment
            Get
                Return TextLook.FromStyle(StyleValues).Align
            End Get
            Set(ByVal value As TextAlignment)
                StyleValues("text-align") = value.ToString().ToLowerInvariant()
            End Set
        End Property

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property VerticalAlignment As VerticalTextAlignment
            Get
                Return TextLook.FromStyle(StyleValues).VAlign
            End Get
            Set(ByVal value As VerticalTextAlignment)
                StyleValues("vertical-align") = value.ToString().ToLowerInvariant()
            End Set
        End Property

        Friend Overrides Sub BindValue(ByVal v As Object)
            Value = v
        End Sub

        Friend Overrides Function Render(ByVal ctx As RenderContext) As ControlBox
            Return RenderText(ctx, _text, CanGrow, CanShrink, WordWrap, MultiLine)
        End Function

        Friend Overrides Sub RestoreFrom(ByVal state As ARControl)
            MyBase.RestoreFrom(state)
            _text = CType(state, TextBox)._text
            _value = CType(state, TextBox)._value
        End Sub
    End Class

    ''' <summary>A check box with its caption.</summary>
    Public Class CheckBox
        Inherits ARControl

        Public Property Text As String = ""

        Friend Overrides Function Render(ByVal ctx As RenderContext) As ControlBox
            Dim side As Single = Math.Min(Height, 0.14F)
            Dim box As New ControlBox
            Dim caption As ControlBox = RenderText(ctx, Text, False, False, True, True)
            box.Height = Height
            box.Ops.Add(New RectOp With {.X = 0, .Y = (Height - side) / 2, .W = side, .H = side, .Stroke = Color.Black, .Width = 1 / 96.0F})
            For Each op As DrawOp In caption.Ops
                box.Ops.Add(op.Moved(side + 0.05F, 0))
            Next
            Return box
        End Function

        Friend Overrides Sub RestoreFrom(ByVal state As ARControl)
            MyBase.RestoreFrom(state)
            Text = CType(state, CheckBox).Text
        End Sub
    End Class

    ''' <summary>An image, sized to its box after SizeMode.</summary>
    Public Class Picture
        Inherits ARControl

        Private _imageData As IO.Stream

        Public Property Image As Image
        Public Property SizeMode As SizeModes
        Public Property LineColor As Color = Color.Black
        Public Property LineWeight As Single

        ''' <summary>The image as a stream of an image file; setting it loads the image.</summary>
        <Browsable(False)>
        Public Property ImageData As IO.Stream
            Get
                Return _imageData
            End Get
            Set(ByVal value As IO.Stream)
                _imageData = value
                If value IsNot Nothing Then
                    Try
                        value.Position = 0
                        Image = Image.FromStream(value)
                    Catch ex As ArgumentException
                    End Try
                End If
            End Set
        End Property

        Friend Overrides Function Render(ByVal ctx As RenderContext) As ControlBox
            Dim box As New ControlBox With {.Height = Height}
            Dim bc As Color = BackColor
            If bc.A > 0 Then box.Ops.Add(New RectOp With {.W = Width, .H = Height, .Fill = bc})
            If Image IsNot Nothing Then box.Ops.Add(New ImageOp With {.W = Width, .H = Height, .Image = Image, .SizeMode = SizeMode})
            If LineWeight > 0 Then box.Ops.Add(New RectOp With {.W = Width, .H = Height, .Stroke = LineColor, .Width = LineWeight / 96.0F})
            Border.AddOps(box.Ops, Width, Height)
            Return box
        End Function
    End Class

    ''' <summary>A straight line from (X1, Y1) to (X2, Y2), in inches within its section.</summary>
    Public Class Line
        Inherits ARControl

        Public Property X1 As Single
        Public Property Y1 As Single
        Public Property X2 As Single
        Public Property Y2 As Single
        Public Property LineColor As Color = Color.Black
        Public Property LineWeight As Single = 1

        Public Overrides Property Left As Single
            Get
                Return Math.Min(X1, X2)
            End Get
            Set(ByVal value As Single)
                Dim d As Single = value - Left
                X1 += d : X2 += d
            End Set
        End Property

        Public Overrides Property Top As Single
            Get
                Return Math.Min(Y1, Y2)
            End Get
            Set(ByVal value As Single)
                Dim d As Single = value - Top
                Y1 += d : Y2 += d
            End Set
        End Property

        Public Overrides Property Width As Single
            Get
                Return Math.Abs(X2 - X1)
            End Get
            Set(ByVal value As Single)
                If X2 >= X1 Then X2 = X1 + value Else X1 = X2 + value
            End Set
        End Property

        Public Overrides Property Height As Single
            Get
                Return Math.Abs(Y2 - Y1)
            End Get
            Set(ByVal value As Single)
                If Y2 >= Y1 Then Y2 = Y1 + value Else Y1 = Y2 + value
            End Set
        End Property

        Friend Overrides Function Render(ByVal ctx As RenderContext) As ControlBox
            Dim box As New ControlBox With {.Height = Height}
            box.Ops.Add(New LineOp With {.X1 = X1 - Left, .Y1 = Y1 - Top, .X2 = X2 - Left, .Y2 = Y2 - Top, .Color = LineColor, .Width = LineWeight / 96.0F})
            Return box
        End Function

        Friend Overrides Sub RestoreFrom(ByVal state As ARControl)
            Dim s As Line = CType(state, Line)
            X1 = s.X1 : Y1 = s.Y1 : X2 = s.X2 : Y2 = s.Y2
            Visible = s.Visible
        End Sub
    End Class

    ''' <summary>A rectangle, with corners rounded by RoundingRadius (per cent of the shorter side).</summary>
    Public Class Shape
        Inherits ARControl

        Public Property RoundingRadius As Single
        Public Property LineColor As Color = Color.Black
        Public Property LineStyle As LineStyle
        Public Property LineWeight As Single = 1

        Friend Overrides Function Render(ByVal ctx As RenderContext) As ControlBox
            Dim box As New ControlBox With {.Height = Height}
            Dim op As New RectOp With {.W = Width, .H = Height, .Width = LineWeight / 96.0F, .Radius = Math.Min(Width, Height) * RoundingRadius / 100}
            If BackColor.A > 0 Then op.Fill = BackColor
            If LineStyle <> LineStyle.Transparent Then op.Stroke = LineColor
            box.Ops.Add(op)
            Border.AddOps(box.Ops, Width, Height)
            Return box
        End Function
    End Class

    ''' <summary>Another report run inside this one's section, once for each time the section prints.</summary>
    Public Class SubReport
        Inherits ARControl

        Public Property Report As ActiveReport
        Public Property ReportName As String
        Public Property CloseBorder As Boolean

        Friend Overrides Function Render(ByVal ctx As RenderContext) As ControlBox
            Dim box As New ControlBox
            If Report Is Nothing Then Return box
            Dim band As Band = Report.RunEmbedded(ctx.Report)
            box.Height = band.Height
            box.Ops.AddRange(band.Ops)
            Border.AddOps(box.Ops, Width, box.Height)
            Return box
        End Function
    End Class

    ''' <summary>Starts a new page at its position in the section while Enabled.</summary>
    Public Class PageBreak
        Inherits ARControl

        Public Property Enabled As Boolean = True

        Friend Overrides Function Render(ByVal ctx As RenderContext) As ControlBox
            Return New ControlBox
        End Function
    End Class

    ''' <summary>Rich text, shown as its plain text in the control's font.</summary>
    Public Class RichTextBox
        Inherits ARControl

        Private _text As String = ""
        Private _rtf As String = ""

        ''' <summary>The content as RTF; setting it sets the text.</summary>
        Public Property RTF As String
            Get
                Return _rtf
            End Get
            Set(ByVal value As String)
                _rtf = If(value, "")
                _text = RtfText.PlainText(_rtf)
            End Set
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = If(value, "")
                _rtf = ""
            End Set
        End Property

        ''' <summary>Replaces [!FieldName] in the text with that field of the current record.</summary>
        Public Property AutoReplaceFields As Boolean
        Public Property CanShrink As Boolean
        Public Property SelectedText As String = ""
        Public Property SelectionBackColor As Color
        Public Property SelectionBullet As Boolean
        Public Property SelectionCharOffset As Single
        Public Property SelectionColor As Color
        Public Property SelectionFont As Font
        Public Property SelectionHangingIndent As Single
        Public Property SelectionIndent As Single
        Public Property SelectionLength As Integer
        Public Property SelectionRightIndent As Single
        Public Property SelectionStart As Integer

        Friend Overrides Sub BindValue(ByVal value As Object)
            Dim s As String = FormatValue(value, Nothing)
            If s.TrimStart().StartsWith("{\rtf") Then RTF = s Else Text = s
        End Sub

        Friend Overrides Function Render(ByVal ctx As RenderContext) As ControlBox
            Dim s As String = _text
            If AutoReplaceFields Then s = ctx.ReplaceFields(s)
            Return RenderText(ctx, s, True, CanShrink, True, True)
        End Function

        Friend Overrides Sub RestoreFrom(ByVal state As ARControl)
            MyBase.RestoreFrom(state)
            _text = CType(state, RichTextBox)._text
            _rtf = CType(state, RichTextBox)._rtf
        End Sub
    End Class

    ''' <summary>Reads the plain text out of RTF: groups, control words, escapes and unicode characters.</summary>
    Friend NotInheritable Class RtfText
        Private Sub New()
        End Sub

        Public Shared Function PlainText(ByVal rtf As String) As String
            If String.IsNullOrEmpty(rtf) OrElse Not rtf.TrimStart().StartsWith("{\rtf") Then Return If(rtf, "")
            Dim sb As New System.Text.StringBuilder
            Dim skip As New Stack(Of Boolean)
            Dim skipping As Boolean = False
            Dim ucSkip As Integer = 0
            Dim i As Integer = 0
            While i < rtf.Length
                Dim ch As Char = rtf(i)
                If ch = "{"c Then
                    skip.Push(skipping) : i += 1
                ElseIf ch = "}"c Then
                    skipping = If(skip.Count > 0, skip.Pop(), False) : i += 1
                ElseIf ch = "\"c AndAlso i + 1 < rtf.Length Then
                    Dim nx As Char = rtf(i + 1)
                    If nx = "\"c OrElse nx = "{"c OrElse nx = "}"c Then
                        If Not skipping Then sb.Append(nx)
                        i += 2
                    ElseIf nx = "'"c AndAlso i + 3 < rtf.Length Then
                        If Not skipping AndAlso ucSkip = 0 Then sb.Append(ChrW(Convert.ToInt32(rtf.Substring(i + 2, 2), 16)))
                        If ucSkip > 0 Then ucSkip -= 1
                        i += 4
                    ElseIf nx = "*"c Then
                        skipping = True : i += 2
                    ElseIf Char.IsLetter(nx) Then
                        Dim j As Integer = i + 1
                        While j < rtf.Length AndAlso Char.IsLetter(rtf(j))
                            j += 1
                        End While
                        Dim word As String = rtf.Substring(i + 1, j - i - 1)
                        Dim k As Integer = j
                        If k < rtf.Length AndAlso (rtf(k) = "-"c OrElse Char.IsDigit(rtf(k))) Then
                            k += 1
                            While k < rtf.Length AndAlso Char.IsDigit(rtf(k))
                                k += 1
                            End While
                        End If
                        Dim param As String = rtf.Substring(j, k - j)
                        If k < rtf.Length AndAlso rtf(k) = " "c Then k += 1
                        Select Case word
                            Case "par", "line" : If Not skipping Then sb.Append(vbCrLf)
                            Case "tab" : If Not skipping Then sb.Append(vbTab)
                            Case "u"
                                If Not skipping Then
                                    Dim code As Integer = CInt(Val(param))
                                    If code < 0 Then code += 65536
                                    sb.Append(ChrW(code))
                                End If
                                ucSkip = 1
                            Case "fonttbl", "colortbl", "stylesheet", "info", "pict", "header", "footer", "listtable", "listoverridetable", "generator"
                                skipping = True
                        End Select
                        i = k
                    Else
                        i += 2
                    End If
                ElseIf ch = vbCr OrElse ch = vbLf Then
                    i += 1
                Else
                    If Not skipping Then
                        If ucSkip > 0 Then ucSkip -= 1 Else sb.Append(ch)
                    End If
                    i += 1
                End If
            End While
            Return sb.ToString().TrimEnd(ChrW(13), ChrW(10))
        End Function
    End Class

End Namespace
