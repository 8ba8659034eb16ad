' Shows a Reject and a Cancel button, and either button raises the same Closing event with this
' dialog as the sender. Neither handler changes any other state.
Imports System.Windows

Namespace BrateNo
Public Class eRecRejectPrompt
    Implements IeRecDialog

    Public Sub New()

        InitializeComponent()

    End Sub
#Region "IeRecDialog Implementation"

    Public Event Closing As IeRecDialog.ClosingEventHandler Implements IeRecDialog.Closing

    Public ReadOnly Property DialogStatus As eRecDialogStatus Implements IeRecDialog.DialogStatus
        Get

        End Get
    End Property

    ''' <summary>
    ''' Only applies the caller's width and height to the dialog and does not change its visibility.
    ''' </summary>
    Public Sub ShowDialog(width As Integer, height As Integer) Implements IeRecDialog.ShowDialog
        Me.Width = width
        Me.Height = height
    End Sub
#End Region

    Private Sub RejectButton_Click(sender As Object, e As RoutedEventArgs) Handles RejectButton.Click
        RaiseEvent Closing(Me)
    End Sub

    Private Sub CancelButton_Click(sender As Object, e As RoutedEventArgs) Handles CancelButton.Click
        RaiseEvent Closing(Me)
    End Sub

End Class
End Namespace
