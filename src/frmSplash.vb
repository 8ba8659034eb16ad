Namespace BrateNo
''' <summary>
''' Start-up window that Sub Main shows while it connects. CloseWhenReady closes it once it has been
''' up for a moment; later calls, after it has closed, do nothing.
''' </summary>
Public Class frmSplash

    ''' <summary>
    ''' Shortest time in milliseconds the splash stays up, so it does not only flash.
    ''' </summary>
    Private Const MinimumShowTime As Integer = 1500
    Private _shownAt As Date = Now

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The product's name as the program itself reports it at run time.
        Me.Text = Application.ProductName
        lblProduct.Text = Application.ProductName
        lblVersion.Text = "Version " & Application.ProductVersion
        lblStatus.Text = "Connecting to database..."
        _shownAt = Now
    End Sub

    Public Sub CloseWhenReady()
        If Me.IsDisposed Then Exit Sub

        Dim remaining As Double = MinimumShowTime - (Now - _shownAt).TotalMilliseconds
        If remaining <= 0 Then
            Me.Close()
        Else
            ' The timer ticks in the next message loop, the connect screen's or the main window's.
            tmrClose.Interval = CInt(remaining)
            tmrClose.Enabled = True
        End If
    End Sub

    Private Sub tmrClose_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrClose.Tick
        tmrClose.Enabled = False
        Me.Close()
    End Sub
End Class
End Namespace
