' Lets the user pick rejection reasons for one request package. The constructor loads the known
' reasons from DataController into an observable list that ReasonList displays. Pressing Enter in
' AdditionalReason appends a custom reason to that same list. Reject copies every selected reason
' into the request's status errors, while Cancel only flags the shared status as cancelled. Both
' handlers then raise Closing.
Imports BrateNo
Imports ERecordingModule
Imports ERecordingModule.Domain
Imports System.Windows.Controls
Imports System.Windows
Imports System.Windows.Input

Namespace BrateNo
Public Class eRecRejection
    Implements IeRecDialog

    Private _status As New eRecDialogStatus
    Private _request As IRequestPackage
    Private _rejections As New SafeObservableCollection(Of IRecordingError)
    ''' <summary>
    ''' Holds -1 only until the constructor stores the caller's sequence, which is stamped on custom
    ''' reasons.
    ''' </summary>
    Private _documentSequence As Integer = -1
   

#Region "Object View"

    Public Sub New(ByVal requestPackage As IRequestPackage, ByVal documentSequence As Integer)
        InitializeComponent()

        _request = requestPackage
        _documentSequence = documentSequence
        _rejections.AppendList(DataController.Rejections.GetRejectionReasons)

        ReasonList.ItemsSource = _rejections

        ' Tag points back to this dialog, so a listener holding only DialogStatus can still reach
        ' the dialog.
        _status.Tag = Me
        _status.Cancelled = False
    End Sub

#End Region
#Region "Actions View"

    Private Sub RejectButton_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles RejectButton.Click
        Dim rej As IRecordingError

        ' Items mirrors _rejections, so custom reasons added with Enter are included when they are
        ' selected.
        For Each rej In ReasonList.Items
            If rej.IsSelected Then _request.Status.Errors.Add(rej)
        Next

        ' Cleared again here so that a Reject click always reports a non-cancelled result.
        _status.Cancelled = False

        RaiseEvent Closing(Me)
    End Sub

    Private Sub CancelButton_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles CancelButton.Click
        _status.Cancelled = True
        RaiseEvent Closing(Me)
    End Sub

#End Region
#Region "IeRecDialog Implementation"

    Public Event Closing As IeRecDialog.ClosingEventHandler Implements IeRecDialog.Closing

    Public Sub ShowDialog(width As Integer, height As Integer) Implements IeRecDialog.ShowDialog
        Me.Width = width
        Me.Height = height
    End Sub

    Public ReadOnly Property DialogStatus As eRecDialogStatus Implements IeRecDialog.DialogStatus
        Get
            Return _status
        End Get
    End Property

#End Region
#Region "Key Handlers"

    Private Sub eRecRejection_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs) Handles Me.KeyDown
        If e.Key = Key.Enter Then
            ' Enter inside AdditionalReason adds a new reason and keeps the dialog open. Enter
            ' anywhere else acts as a Reject click.
            If AdditionalReason.IsFocused Then
                _rejections.Add(New RecordingError With {.IsRejection = True, .IsSelected = True, .Message = AdditionalReason.Text, .PRIADocumentIndex = _documentSequence})
                AdditionalReason.Text = String.Empty
            Else
                ' KeyEventArgs derives from RoutedEventArgs, so the key event arguments can be
                ' passed straight to the click handler.
                RejectButton_Click(Me, e)
            End If
        End If
    End Sub

#End Region


End Class
End Namespace
