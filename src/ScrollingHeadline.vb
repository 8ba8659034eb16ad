' Draws a control's text inside a one-pixel border. When the text is wider than the control less
' 16 pixels, a 50 ms timer scrolls it left by 2 pixels per tick. OnPaint decides each time whether
' the timer runs. Tick shifts the offset and repaints, with a second copy drawn 20 pixels behind
' the first so the loop looks continuous.
Namespace BrateNo
  Public Class ScrollingHeadline

    Private _currentX As Integer = 0
    Private _stringWidth As Integer = 0
    Private _borderColor As Color

    Private WithEvents _timer As New Timer

    Public Property BorderColor() As Color
      Get
        Return Me._borderColor
      End Get
      Set(ByVal value As Color)
        _borderColor = value
      End Set
    End Property

    Sub TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.TextChanged
      Me.Invalidate()
    End Sub

    Public Sub New()
      Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
      Me.DoubleBuffered = True

      InitializeComponent()
      _timer.Interval = 50
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
      MyBase.OnPaint(e)

      Dim sizeF As SizeF = e.Graphics.MeasureString(Me.Text, Me.Font)
      Dim sb As System.Drawing.SolidBrush = New SolidBrush(Me.ForeColor)
      Dim X As Integer, Y As Integer
      Dim border As New Pen(Me._borderColor)

      e.Graphics.DrawRectangle(border, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))

      ' Tick uses this to know when the first copy, plus its 20-pixel gap, has scrolled fully out.
      _stringWidth = sizeF.Width     ' Store string width for ticker

      If _timer.Enabled Then
        X = _currentX
      Else
        X = 8
      End If

      Y = (Me.Height - sizeF.Height) / 2

      e.Graphics.DrawString(Me.Text, Me.Font, sb, X, Y)

      If _timer.Enabled Then
        X = _currentX + sizeF.Width + 20
        If X < Me.Width Then
          e.Graphics.DrawString(Me.Text, Me.Font, sb, X, Y)
        End If
      End If

      If sizeF.Width > Me.Width - 16 Then
        _timer.Enabled = True
      Else
        _timer.Enabled = False
      End If

      sb.Dispose()
      border.Dispose()
    End Sub

    Private Sub _timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _timer.Tick
      ' For text 100 pixels wide, the offset resets at -120. At that point the second copy sits at
      ' 100 + 20 - 120 = 0, exactly where the reset first copy starts, so there is no visible
      ' jump.
      If _currentX + _stringWidth + 20 <= 0 Then
        _currentX = 0
      End If

      _currentX -= 2

      Me.Invalidate()
    End Sub

  End Class
End Namespace
