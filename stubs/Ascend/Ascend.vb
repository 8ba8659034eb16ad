' Stands in for Ascend.NET (Ascend, Ascend.Windows.Forms): GradientCaption, GradientPanel and
' GradientNavigationButton, WinForms controls that paint a two-colour gradient, with Border and CornerRadius.

Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Namespace Ascend

    ''' <summary>Border widths in pixels, per side.</summary>
    Public Class Border
        Public Sub New(all As Integer)
            Me.New(all, all, all, all)
        End Sub

        Public Sub New(left As Integer, top As Integer, right As Integer, bottom As Integer)
            Me.Left = left
            Me.Top = top
            Me.Right = right
            Me.Bottom = bottom
        End Sub

        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer
    End Class

    Public Class CornerRadius
        Public Sub New(all As Integer)
            Me.All = all
        End Sub

        Public Property All As Integer
    End Class

End Namespace

Namespace Ascend.Windows.Forms

    ''' <summary>Kept by the controls; every mode paints the control's own gradient colours.</summary>
    Public Enum RenderMode
        Gradient
        System
        Whidbey
    End Enum

    Friend Module GradientPainter

        Friend Function RoundedPath(r As Rectangle, radius As Integer) As GraphicsPath
            Dim path As New GraphicsPath
            Dim d As Integer = Math.Min(radius * 2, Math.Min(r.Width, r.Height))
            If d <= 0 Then
                path.AddRectangle(r)
                Return path
            End If
            path.AddArc(r.X, r.Y, d, d, 180, 90)
            path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
            Return path
        End Function

        ''' <summary>Fills r with the gradient from high to low (alpha 0-255), in a rounded shape where radius is set.</summary>
        Friend Sub Fill(g As Graphics, r As Rectangle, high As Color, low As Color, mode As LinearGradientMode, alpha As Integer, radius As CornerRadius, antiAlias As Boolean)
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            g.SmoothingMode = If(antiAlias, SmoothingMode.AntiAlias, SmoothingMode.Default)
            Using b As New LinearGradientBrush(r, Color.FromArgb(alpha * high.A \ 255, high), Color.FromArgb(alpha * low.A \ 255, low), mode)
                Using path As GraphicsPath = RoundedPath(r, If(radius Is Nothing, 0, radius.All))
                    g.FillPath(b, path)
                End Using
            End Using
        End Sub

        ''' <summary>Draws the border's sides, each as wide as the border says, in the control-dark colour.</summary>
        Friend Sub DrawBorder(g As Graphics, r As Rectangle, border As Border)
            If border Is Nothing Then Return
            Using b As New SolidBrush(SystemColors.ControlDark)
                g.FillRectangle(b, r.X, r.Y, border.Left, r.Height)
                g.FillRectangle(b, r.X, r.Y, r.Width, border.Top)
                g.FillRectangle(b, r.Right - border.Right, r.Y, border.Right, r.Height)
                g.FillRectangle(b, r.X, r.Bottom - border.Bottom, r.Width, border.Bottom)
            End Using
        End Sub

    End Module

    ''' <summary>A label on a vertical gradient, with an optional border and rounded corners.</summary>
    Public Class GradientCaption
        Inherits Label

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property GradientHighColor As Color = SystemColors.GradientActiveCaption
        Public Property GradientLowColor As Color = SystemColors.ActiveCaption
        Public Property Alpha As Integer = 255
        Public Property AntiAlias As Boolean
        Public Property Border As Border = New Border(1)
        Public Property CornerRadius As CornerRadius
        Public Property RenderMode As RenderMode = RenderMode.Gradient

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            Fill(e.Graphics, ClientRectangle, GradientHighColor, GradientLowColor, LinearGradientMode.Vertical, Alpha, CornerRadius, AntiAlias)
            DrawBorder(e.Graphics, ClientRectangle, Border)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If AntiAlias Then e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias
            MyBase.OnPaint(e)
        End Sub
    End Class

    ''' <summary>A panel on a gradient in GradientMode, with an optional border.</summary>
    Public Class GradientPanel
        Inherits Panel

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property GradientHighColor As Color = SystemColors.ControlLightLight
        Public Property GradientLowColor As Color = SystemColors.Control
        Public Property GradientMode As LinearGradientMode = LinearGradientMode.Vertical
        Public Property Border As Border = New Border(0)
        Public Property RenderMode As RenderMode = RenderMode.Gradient

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            Fill(e.Graphics, ClientRectangle, GradientHighColor, GradientLowColor, GradientMode, 255, Nothing, False)
            DrawBorder(e.Graphics, ClientRectangle, Border)
        End Sub
    End Class

    ''' <summary>
    ''' A button drawn as a gradient: its own colours at rest, the highlight colours under the mouse and
    ''' the active colours while pressed (and after a click, when StayActiveAfterClick).
    ''' </summary>
    Public Class GradientNavigationButton
        Inherits Button

        Private mHot As Boolean
        Private mPressed As Boolean
        Private mActive As Boolean

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        Public Property GradientHighColor As Color = SystemColors.ControlLightLight
        Public Property GradientLowColor As Color = SystemColors.Control
        Public Property HighlightGradientHighColor As Color = SystemColors.ControlLightLight
        Public Property HighlightGradientLowColor As Color = SystemColors.ControlLight
        Public Property ActiveGradientHighColor As Color = SystemColors.ControlLight
        Public Property ActiveGradientLowColor As Color = SystemColors.ControlDark
        Public Property AntiAlias As Boolean
        Public Property CornerRadius As CornerRadius
        Public Property RenderMode As RenderMode = RenderMode.Gradient
        Public Property StayActiveAfterClick As Boolean

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            If Parent IsNot Nothing Then
                ' The parent's background shows round the corners.
                Dim state As Drawing2D.GraphicsState = g.Save()
                g.TranslateTransform(-Left, -Top)
                InvokePaintBackground(Parent, New PaintEventArgs(g, Bounds))
                g.Restore(state)
            End If
            Dim high As Color = GradientHighColor
            Dim low As Color = GradientLowColor
            If mPressed OrElse mActive Then
                high = ActiveGradientHighColor
                low = ActiveGradientLowColor
            ElseIf mHot AndAlso Enabled Then
                high = HighlightGradientHighColor
                low = HighlightGradientLowColor
            End If
            Fill(g, ClientRectangle, high, low, LinearGradientMode.Vertical, 255, CornerRadius, AntiAlias)

            Dim area As Rectangle = Rectangle.Inflate(ClientRectangle, -Padding.Horizontal \ 2 - 2, -Padding.Vertical \ 2 - 2)
            If Image IsNot Nothing Then
                Dim pt As Point = Place(area, Image.Size, ImageAlign)
                If Enabled Then
                    g.DrawImage(Image, pt.X, pt.Y, Image.Width, Image.Height)
                Else
                    ControlPaint.DrawImageDisabled(g, Image, pt.X, pt.Y, Color.Transparent)
                End If
            End If
            If AntiAlias Then g.TextRenderingHint = TextRenderingHint.AntiAlias
            Dim size As Size = TextRenderer.MeasureText(g, Text, Font)
            Dim tp As Point = Place(area, size, TextAlign)
            TextRenderer.DrawText(g, Text, Font, tp, If(Enabled, ForeColor, SystemColors.GrayText))
            If Focused AndAlso ShowFocusCues Then ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(ClientRectangle, -2, -2))
        End Sub

        ''' <summary>The top-left point of an item of the given size aligned in the area.</summary>
        Private Shared Function Place(area As Rectangle, size As Size, align As ContentAlignment) As Point
            Dim bit As Integer = CInt(Math.Round(Math.Log(CInt(align), 2)))
            Dim col As Integer = bit Mod 4
            Dim row As Integer = bit \ 4
            Dim x As Integer = area.X + col * (area.Width - size.Width) \ 2
            Dim y As Integer = area.Y + row * (area.Height - size.Height) \ 2
            Return New Point(x, y)
        End Function

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            mHot = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            mHot = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            mPressed = True
            Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            mPressed = False
            Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            mActive = StayActiveAfterClick
            Invalidate()
            MyBase.OnClick(e)
        End Sub
    End Class

End Namespace
