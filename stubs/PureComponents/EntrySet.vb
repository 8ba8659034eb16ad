' Stands in for PureComponents EntrySet: the Header caption bar (image and text on a gradient) and the
' run-time licence key that Sub Main sets (kept as a plain value).

Namespace PureComponents.EntrySet

    Public Class Licensing
        Public Shared Property RunTimeLicenseKey As String
    End Class

End Namespace

Namespace PureComponents.EntrySet.Controls

    ''' <summary>The colours of a Header: a gradient from BackColor to FadeColor.</summary>
    Public Class HeaderStyle
        Private ReadOnly mOwner As Control
        Private mBackColor As Color = SystemColors.ActiveCaption
        Private mFadeColor As Color = SystemColors.GradientActiveCaption

        Friend Sub New(owner As Control)
            mOwner = owner
        End Sub

        Public Property BackColor As Color
            Get
                Return mBackColor
            End Get
            Set(value As Color)
                mBackColor = value
                mOwner.Invalidate()
            End Set
        End Property

        Public Property FadeColor As Color
            Get
                Return mFadeColor
            End Get
            Set(value As Color)
                mFadeColor = value
                mOwner.Invalidate()
            End Set
        End Property
    End Class

    Public Class Header
        Inherits Control

        Private mImage As Image

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
            Style = New HeaderStyle(Me)
        End Sub

        Public ReadOnly Property Style As HeaderStyle

        Public Property Image As Image
            Get
                Return mImage
            End Get
            Set(value As Image)
                mImage = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r As Rectangle = ClientRectangle
            If r.Width <= 0 OrElse r.Height <= 0 Then Return
            Using b As New Drawing2D.LinearGradientBrush(r, Style.BackColor, Style.FadeColor, Drawing2D.LinearGradientMode.Horizontal)
                e.Graphics.FillRectangle(b, r)
            End Using
            Dim x As Integer = 4
            If mImage IsNot Nothing Then
                Dim size As Integer = Math.Min(mImage.Height, r.Height - 4)
                e.Graphics.DrawImage(mImage, x, (r.Height - size) \ 2, size * mImage.Width \ Math.Max(1, mImage.Height), size)
                x += size * mImage.Width \ Math.Max(1, mImage.Height) + 4
            End If
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(x, 0, r.Width - x, r.Height), ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub
    End Class

End Namespace
