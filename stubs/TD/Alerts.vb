' Stands in for TD.Eyefinder.Alerts (Divelements Eyefinder): desktop alerts, shown as a small toast window
' at the bottom right of the screen that closes itself after a few seconds.

Namespace TD.Eyefinder.Alerts

    Public Class Alert
        Public Property Header As String = ""
        Public Property Text As String = ""
        Public Property AllowClose As Boolean = True
    End Class

    Public Class DesktopAlert
        Inherits System.ComponentModel.Component

        ''' <summary>The form whose screen the alert shows on, and that owns the toast window.</summary>
        Public Property OwnerForm As Form

        ''' <summary>How long an alert stays up, in milliseconds.</summary>
        Private Const DisplayTime As Integer = 5000

        Public Sub ShowAlert(alert As Alert)
            Dim toast As New ToastForm(alert, DisplayTime)
            Dim area As Rectangle = If(OwnerForm Is Nothing, Screen.PrimaryScreen, Screen.FromControl(OwnerForm)).WorkingArea
            toast.Location = New Point(area.Right - toast.Width - 8, area.Bottom - toast.Height - 8)
            If OwnerForm IsNot Nothing AndAlso Not OwnerForm.IsDisposed Then
                toast.Show(OwnerForm)
            Else
                toast.Show()
            End If
        End Sub

        Private Class ToastForm
            Inherits Form

            Private WithEvents mTimer As New Timer

            Public Sub New(alert As Alert, duration As Integer)
                FormBorderStyle = FormBorderStyle.None
                StartPosition = FormStartPosition.Manual
                ShowInTaskbar = False
                TopMost = True
                BackColor = SystemColors.Info
                ForeColor = SystemColors.InfoText
                Size = New Size(280, 90)
                Padding = New Padding(8)

                Dim body As New Label With {.Text = alert.Text, .Dock = DockStyle.Fill, .AutoEllipsis = True}
                Dim head As New Label With {.Text = alert.Header, .Dock = DockStyle.Top, .Height = 20, .Font = New Font(Font, FontStyle.Bold)}
                Controls.Add(body)
                Controls.Add(head)
                If alert.AllowClose Then
                    Dim close As New Label With {.Text = "×", .AutoSize = True, .Cursor = Cursors.Hand}
                    AddHandler close.Click, Sub() Me.Close()
                    head.Controls.Add(close)
                    close.Location = New Point(head.Width - close.PreferredWidth, 0)
                    close.Anchor = AnchorStyles.Top Or AnchorStyles.Right
                End If

                mTimer.Interval = Math.Max(1, duration)
                mTimer.Start()
            End Sub

            Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
                Get
                    Return True
                End Get
            End Property

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                MyBase.OnPaint(e)
                e.Graphics.DrawRectangle(SystemPens.WindowFrame, 0, 0, Width - 1, Height - 1)
            End Sub

            Private Sub mTimer_Tick(sender As Object, e As EventArgs) Handles mTimer.Tick
                mTimer.Stop()
                Close()
            End Sub

            Protected Overrides Sub Dispose(disposing As Boolean)
                If disposing Then mTimer.Dispose()
                MyBase.Dispose(disposing)
            End Sub
        End Class
    End Class

End Namespace
