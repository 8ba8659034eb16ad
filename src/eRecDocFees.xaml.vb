' Code-behind for a fee-editing panel that acts as an IeRecDialog. OK and Cancel both raise
' Closing with this panel as sender, and the host reads DialogStatus.Cancelled to tell the two
' apart. Edits to a fee value refresh the FeeSum total by hand.
Imports BrateNo.eRecording.UI
Imports System.Windows


Namespace BrateNo
Partial Public Class eRecDocFees
    Inherits System.Windows.Controls.UserControl
    Implements IeRecDialog

    ''' <summary>
    ''' Tagged with this panel, so whoever receives the status can reach the dialog it came from.
    ''' </summary>
    Private _status As eRecDialogStatus = New eRecDialogStatus

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _status.Tag = Me
        _status.Cancelled = False
    End Sub

    Public Event Closing(sender As IeRecDialog) Implements IeRecDialog.Closing

    ''' <summary>
    ''' Only sizes the panel; showing it and waiting for Closing are left to the caller.
    ''' </summary>
    Public Sub ShowDialog(width As Integer, height As Integer) Implements IeRecDialog.ShowDialog
        Me.Width = width
        Me.Height = height
    End Sub



    Public ReadOnly Property DialogStatus As eRecDialogStatus Implements IeRecDialog.DialogStatus
        Get
            Return _status
        End Get
    End Property

    Private Sub OKClick(sender As Object, e As RoutedEventArgs)
        _status.Cancelled = False
        RaiseEvent Closing(Me)
    End Sub

    Private Sub CancelClick(sender As Object, e As RoutedEventArgs)
        _status.Cancelled = True
        RaiseEvent Closing(Me)
    End Sub

    Private Sub FeeValueChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)
        ' Forces the FeeSum text to re-read its source, so the total follows each edit without
        ' waiting for a property change.
        Dim binding = System.Windows.Data.BindingOperations.GetBindingExpression(FeeSum, System.Windows.Controls.TextBlock.TextProperty)
        binding.UpdateTarget()
    End Sub
End Class
End Namespace
