' Code-behind for a document card whose Approve and Reject toggles record a decision on the
' DocumentBinding held in DataContext. A user choice writes document.IsApproved and raises a
' bubbling routed event for ancestor elements. Approval is refused while any action item is
' unvalidated. When the DataContext changes, the toggles are set from the document with
' _loadingData raised, so the Checked handlers ignore those programmatic changes.
Imports BrateNo.eRecording.UI
Imports ERecordingModule
Imports System.Windows

Namespace BrateNo
Partial Public Class eRecDocCardExpanded

    ''' <summary>
    ''' Bubbling registration lets any ancestor element handle Approved without holding a reference
    ''' to this card.
    ''' </summary>
    Public Shared ReadOnly ApprovedEvent As RoutedEvent = EventManager.RegisterRoutedEvent("Approved", RoutingStrategy.Bubble, GetType(RoutedEventHandler), GetType(eRecDocCardExpanded))
    ''' <summary>
    ''' Forwards subscriptions to the routed event system, so handlers attached in markup and in
    ''' code share one list.
    ''' </summary>
    Public Custom Event Approved As RoutedEventHandler
        AddHandler(ByVal value As RoutedEventHandler)
            Me.AddHandler(ApprovedEvent, value)
        End AddHandler
        RemoveHandler(ByVal value As RoutedEventHandler)
            Me.RemoveHandler(ApprovedEvent, value)
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As RoutedEventArgs)
            Me.RaiseEvent(e)
        End RaiseEvent
    End Event


    Public Shared ReadOnly RejectedEvent As RoutedEvent = EventManager.RegisterRoutedEvent("Rejected", RoutingStrategy.Bubble, GetType(RoutedEventHandler), GetType(eRecDocCardExpanded))
    Public Custom Event Rejected As RoutedEventHandler
        AddHandler(ByVal value As RoutedEventHandler)
            Me.AddHandler(RejectedEvent, value)
        End AddHandler
        RemoveHandler(ByVal value As RoutedEventHandler)
            Me.RemoveHandler(RejectedEvent, value)
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As RoutedEventArgs)
            Me.RaiseEvent(e)
        End RaiseEvent
    End Event

    ''' <summary>
    ''' True only while DataContextChanged sets the toggles, so the Checked handlers skip their side
    ''' effects.
    ''' </summary>
    Private _loadingData As Boolean = False

    Public Sub New()
        ' This call is required by the design tools.
        InitializeComponent()

    End Sub

    Private Sub Approve_Checked() Handles Approve.Checked
        ' Without this guard, setting the toggles from a loaded document would write IsApproved
        ' back and raise events.
        If _loadingData Then Return
        Dim binding = CType(Me.DataContext, DocumentBinding)
        Dim document As IERecordDocument = binding.Document
        Dim check As Boolean = False
        ' Any single unvalidated item blocks approval, so the scan stops at the first one found.
        For Each item As IActionItem In document.ActionItems
            If Not item.IsValidated Then
                check = True
                Exit For
            End If
        Next

        ' A blocked approval is undone by unchecking Approve, so the document and listeners see no
        ' change.
        If check Then
            'Approve is not clickable
            Approve.IsChecked = False
        Else
            ' Approve is checked at this point, so Reject ends up unchecked and the two stay
            ' exclusive.
            Reject.IsChecked = Not Approve.IsChecked
            document.IsApproved = True
            RaiseEvent Approved(Me, New RoutedEventArgs(ApprovedEvent))
        End If

    End Sub

    Private Sub Reject_Checked() Handles Reject.Checked
        If _loadingData Then Return
        ' Clears Approve before the document is updated, keeping exactly one toggle on after a
        ' rejection.
        Approve.IsChecked = Not Reject.IsChecked
        Dim binding = CType(Me.DataContext, DocumentBinding)
        Dim document As IERecordDocument = binding.Document
        document.IsApproved = False
        RaiseEvent Rejected(Me, New RoutedEventArgs(RejectedEvent))
    End Sub

    Private Sub eRecDocCardExpanded_DataContextChanged(sender As Object, e As System.Windows.DependencyPropertyChangedEventArgs) Handles Me.DataContextChanged
        ' Raised before any toggle changes so the Checked handlers see it and return early.
        _loadingData = True
        Try
            ' If the new value is not a DocumentBinding, the exception is caught and the toggles
            ' keep their previous state.
            Dim binding = CType(e.NewValue, DocumentBinding)
            'Set the state of the document, it will be reset in the next block
            Approve.IsChecked = False
            Reject.IsChecked = False
            If binding.Document.IsApproved Then
                Approve.IsChecked = True
            ElseIf binding.Document.IsApproved = False Then
                Reject.IsChecked = True
            End If
        Catch ex As Exception
        End Try
        ' Cleared outside the Try, so user clicks are handled again even after a failed load.
        _loadingData = False
    End Sub

End Class
End Namespace
