' Stand-in for the style-sheet part of the ActiveReports for .NET reporting library: the DDCssLib style rules a
' report's designer code adds, and the reading of the CSS-like Style strings its controls carry.

Imports System.Drawing

Namespace DDCssLib

    ''' <summary>One named style rule ("Normal", "Heading1" ...), optionally based on another.</summary>
    Public Class StyleSheetRule
        Private ReadOnly _css As String
        Private ReadOnly _name As String
        Private ReadOnly _basedOn As String

        Public Sub New(ByVal cssText As String, ByVal name As String)
            Me.New(cssText, name, Nothing)
        End Sub

        Public Sub New(ByVal cssText As String, ByVal name As String, ByVal basedOn As String)
            _css = cssText
            _name = name
            _basedOn = basedOn
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Friend ReadOnly Property CssText As String
            Get
                Return _css
            End Get
        End Property

        Friend ReadOnly Property BasedOn As String
            Get
                Return _basedOn
            End Get
        End Property
    End Class

    ''' <summary>The rules of one report, by name.</summary>
    Public Class StyleSheet
        Inherits System.Collections.ObjectModel.Collection(Of StyleSheetRule)

        ''' <summary>The properties a named rule gives, with the rules it is based on beneath it.</summary>
        Friend Function Resolve(ByVal name As String) As Dictionary(Of String, String)
            Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim rule As StyleSheetRule = Nothing
            For Each r As StyleSheetRule In Me
                If String.Equals(r.Name, name, StringComparison.OrdinalIgnoreCase) Then rule = r
            Next
            If rule Is Nothing Then Return result
            If Not String.IsNullOrEmpty(rule.BasedOn) AndAlso Not String.Equals(rule.BasedOn, name, StringComparison.OrdinalIgnoreCase) Then
                For Each kv In Resolve(rule.BasedOn)
                    result(kv.Key) = kv.Value
                Next
            End If
            DataDynamics.ActiveReports.StyleParser.Merge(result, rule.CssText)
            Return result
        End Function
    End Class

End Namespace

Namespace DataDynamics.ActiveReports

    ''' <summary>Reads and writes the CSS-like declarations of a Style string.</summary>
    Friend NotInheritable Class StyleParser

        Private Sub New()
        End Sub

        Public Shared Sub Merge(ByVal target As Dictionary(Of String, String), ByVal css As String)
            If String.IsNullOrEmpty(css) Then Return
            For Each decl As String In css.Split(";"c)
                Dim i As Integer = decl.IndexOf(":"c)
                If i <= 0 Then Continue For
                Dim key As String = decl.Substring(0, i).Trim().ToLowerInvariant()
                Dim value As String = decl.Substring(i + 1).Trim()
                If key.Length > 0 Then target(key) = value
            Next
        End Sub

        Public Shared Function Write(ByVal source As Dictionary(Of String, String)) As String
            Dim parts As New List(Of String)
            For Each kv In source
                parts.Add(kv.Key & ": " & kv.Value)
            Next
            Return String.Join("; ", parts)
        End Function

        ''' <summary>A CSS font size ("8.25pt", "12px", "10") in points.</summary>
        Public Shared Function ParseSize(ByVal value As String, ByVal fallback As Single) As Single
            If String.IsNullOrEmpty(value) Then Return fallback
            Dim v As String = value.Trim().ToLowerInvariant()
            Dim factor As Single = 1
            If v.EndsWith("pt") Then
                v = v.Substring(0, v.Length - 2)
            ElseIf v.EndsWith("px") Then
                v = v.Substring(0, v.Length - 2) : factor = 0.75F
            ElseIf v.EndsWith("in") Then
                v = v.Substring(0, v.Length - 2) : factor = 72
            End If
            Dim d As Double
            If Double.TryParse(v, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) AndAlso d > 0 Then
                Return CSng(d) * factor
            End If
            Return fallback
        End Function

        Public Shared Function ParseColor(ByVal value As String, ByVal fallback As Color) As Color
            If String.IsNullOrEmpty(value) Then Return fallback
            Dim v As String = value.Trim()
            Try
                If v.StartsWith("#") Then Return ColorTranslator.FromHtml(v)
                If v.StartsWith("rgb", StringComparison.OrdinalIgnoreCase) Then
                    Dim inner As String = v.Substring(v.IndexOf("("c) + 1).TrimEnd(")"c)
                    Dim p() As String = inner.Split(","c)
                    Return Color.FromArgb(CInt(p(0).Trim()), CInt(p(1).Trim()), CInt(p(2).Trim()))
                End If
                Dim c As Color = Color.FromName(v)
                If c.IsKnownColor Then Return c
            Catch ex As Exception
            End Try
            Return fallback
        End Function

        Public Shared Function FormatColor(ByVal c As Color) As String
            If c.IsNamedColor Then Return c.Name
            Return String.Format("rgb({0},{1},{2})", c.R, c.G, c.B)
        End Function

        Public Shared Function FormatSize(ByVal points As Single) As String
            Return points.ToString(Globalization.CultureInfo.InvariantCulture) & "pt"
        End Function

    End Class

    ''' <summary>The resolved look of one text control: font, colour and alignment.</summary>
    Friend Class TextLook
        Public FontFamily As String = "Arial"
        Public FontSize As Single = 10
        Public FontStyle As FontStyle = FontStyle.Regular
        Public Color As Color = Color.Black
        Public BackColor As Color = Color.Empty
        Public Align As TextAlignment = TextAlignment.Left
        Public VAlign As VerticalTextAlignment = VerticalTextAlignment.Top
        Public NoWrap As Boolean

        Public Shared Function FromStyle(ByVal s As Dictionary(Of String, String)) As TextLook
            Dim look As New TextLook
            Dim v As String = Nothing
            If s.TryGetValue("font-family", v) AndAlso v.Length > 0 Then look.FontFamily = v.Split(","c)(0).Trim().Trim("'"c, """"c)
            If s.TryGetValue("font-size", v) Then look.FontSize = StyleParser.ParseSize(v, look.FontSize)
            If s.TryGetValue("font-weight", v) AndAlso (v.ToLowerInvariant() = "bold" OrElse v.ToLowerInvariant() = "bolder" OrElse Val(v) >= 600) Then look.FontStyle = look.FontStyle Or FontStyle.Bold
            If s.TryGetValue("font-style", v) AndAlso (v.ToLowerInvariant() = "italic" OrElse v.ToLowerInvariant() = "oblique") Then look.FontStyle = look.FontStyle Or FontStyle.Italic
            If s.TryGetValue("text-decoration", v) Then
                If v.ToLowerInvariant().Contains("underline") Then look.FontStyle = look.FontStyle Or FontStyle.Underline
                If v.ToLowerInvariant().Contains("line-through") Then look.FontStyle = look.FontStyle Or FontStyle.Strikeout
            End If
            If s.TryGetValue("color", v) Then look.Color = StyleParser.ParseColor(v, look.Color)
            If s.TryGetValue("background-color", v) Then look.BackColor = StyleParser.ParseColor(v, look.BackColor)
            If s.TryGetValue("text-align", v) Then
                Select Case v.ToLowerInvariant()
                    Case "center" : look.Align = TextAlignment.Center
                    Case "right" : look.Align = TextAlignment.Right
                    Case "justify" : look.Align = TextAlignment.Justify
                    Case Else : look.Align = TextAlignment.Left
                End Select
            End If
            If s.TryGetValue("vertical-align", v) Then
                Select Case v.ToLowerInvariant()
                    Case "middle" : look.VAlign = VerticalTextAlignment.Middle
                    Case "bottom" : look.VAlign = VerticalTextAlignment.Bottom
                    Case Else : look.VAlign = VerticalTextAlignment.Top
                End Select
            End If
            If s.TryGetValue("white-space", v) AndAlso v.ToLowerInvariant() = "nowrap" Then look.NoWrap = True
            Return look
        End Function
    End Class

End Namespace
