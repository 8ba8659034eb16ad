' Draws an inch ruler: a bottom baseline and a left edge, then for each whole inch that fits a
' numbered full-height tick plus shorter half and quarter ticks, spaced DPI pixels apart. Setting
' DPI or resizing invalidates the control so OnPaint redraws with the new spacing.
Namespace BrateNo
Public Class ctlDPIRuler
    Private mDPI As Long
    Private lLeftPad As Long = 5
    Private lRightPad As Long = 5
    Private lTopPad As Long = 15
    Private lBottomPad As Long = 5

    Private Sub ctlDPIRuler_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' mDPI starts at 0 when no DPI has been set, so Load replaces it with 72; values from 5 to
        ' 500 are kept.
        If mDPI < 5 Or mDPI > 500 Then mDPI = 72
    End Sub

    Property DPI() As Long
        Get
            Return mDPI
        End Get
        Set(ByVal Value As Long)
            ' Only 11 through 499 are accepted, and anything else resets to 72, which keeps the
            ' tick spacing positive.
            If Value > 10 And Value < 500 Then
                mDPI = Value
            Else
                mDPI = 72
            End If
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim pnBlack As System.Drawing.Pen = New System.Drawing.Pen(Drawing.Color.Black)
        Dim ptFrom As New Drawing.Point
        Dim ptTo As New Drawing.Point
        Dim Zero As New Drawing.SolidBrush(Drawing.Color.Black)
        Dim fmt As New System.Drawing.StringFormat
        Dim fnt As New System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 8, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point)
        fnt.Dispose()
        fnt = New System.Drawing.Font("Arial", 10)

        'draw horizontal line
        ptFrom.X = lLeftPad
        ' Pads are pixel offsets from the control's edges, so the baseline sits 5 px above the
        ' bottom.
        ptFrom.Y = Me.Height - lBottomPad
        ptTo.X = Me.Width - lRightPad
        ptTo.Y = Me.Height - lBottomPad
        e.Graphics.DrawLine(pnBlack, ptFrom, ptTo)

        'draw vertical line
        ptFrom.X = lLeftPad
        ptFrom.Y = lTopPad
        ptTo.X = lLeftPad
        ptTo.Y = Me.Height - lBottomPad
        e.Graphics.DrawLine(pnBlack, ptFrom, ptTo)

        e.Graphics.DrawString("0", fnt, Zero, 0, 0, fmt)

        'Draw the more inches
        Dim StopAt As Long = Me.Width - (lLeftPad + lRightPad)
        Dim inches As Long = 1
        ' Whole inches that fit; e.g. width 300 at 72 DPI gives StopAt 290 and x = 4.
        Dim x As Long = Int(StopAt / mDPI)
        Do While inches <= x
            ptFrom.X = lLeftPad + (mDPI * inches)
            ptFrom.Y = lTopPad
            ptTo.X = ptFrom.X
            ptTo.Y = Me.Height - lBottomPad
            e.Graphics.DrawLine(pnBlack, ptFrom, ptTo)
            ' Labels are drawn at y 0, inside the 15 px top pad above the tick.
            e.Graphics.DrawString(inches.ToString, fnt, Zero, ptFrom.X - 5, 0, fmt)

            ' The half-inch tick starts 5 px lower than the inch tick, so it is shorter; the
            ' quarter ticks start 10 px lower.
            ptFrom.X = lLeftPad + (mDPI * (inches - 0.5))
            ptFrom.Y = lTopPad + 5
            ptTo.X = ptFrom.X
            ptTo.Y = Me.Height - lBottomPad
            e.Graphics.DrawLine(pnBlack, ptFrom, ptTo)

            ' Quarter ticks fall at 0.25 and 0.75 of each inch, e.g. x = 23 and 59 for the first
            ' inch at 72 DPI.
            ptFrom.X = lLeftPad + (mDPI * (inches - 0.75))
            ptFrom.Y = lTopPad + 10
            ptTo.X = ptFrom.X
            ptTo.Y = Me.Height - lBottomPad
            e.Graphics.DrawLine(pnBlack, ptFrom, ptTo)

            ptFrom.X = lLeftPad + (mDPI * (inches - 0.25))
            ptFrom.Y = lTopPad + 10
            ptTo.X = ptFrom.X
            ptTo.Y = Me.Height - lBottomPad
            e.Graphics.DrawLine(pnBlack, ptFrom, ptTo)
            inches = inches + 1
        Loop
        ' The pen, brush and font are created on every paint, so they are released here.
        fnt.Dispose()
        Zero.Dispose()
        pnBlack.Dispose()
    End Sub

    Private Sub ctlDPIRuler_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Repaint on resize because the baseline length and the number of inches drawn depend on
        ' Width.
        Me.Invalidate()
    End Sub
End Class
End Namespace
