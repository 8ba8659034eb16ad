' A view model for the e-recording queue that listens to a notifier. For each notification whose
' data parses to a positive package id, it loads that package from storage and appends it to the
' queue. The queue is Shared and created lazily, so every instance adds to and binds against one
' list. AttachEvent must run before packages can arrive.
Imports BrateNoNotificationModule
Imports ERecordingModule

Namespace BrateNo.ViewModel
Public Class ERecordingQueueModelView
    Implements IPackageObserver

    Private Shared _eRecordingQueue As SafeObservableCollection(Of IRequestPackage)
    Private _brateNoNotifier As BrateNoNotifier

    ''' <summary>
    ''' Setting this replaces the list for all instances; if it is set to Nothing, the next Get
    ''' creates a new empty one.
    ''' </summary>
    Public Shared Property ERecordingQueue() As SafeObservableCollection(Of IRequestPackage)
        Get
            If _eRecordingQueue Is Nothing Then
                _eRecordingQueue = New SafeObservableCollection(Of IRequestPackage)
            End If
            Return _eRecordingQueue
        End Get
        Set(ByVal value As SafeObservableCollection(Of IRequestPackage))
            _eRecordingQueue = value
        End Set
    End Property

    Public Property SelectedRecord As IRequestPackage

    Public Sub New()
    End Sub

    Public Sub AttachEvent(ByVal subject As BrateNoNotifier) Implements IPackageObserver.AttachEvent
        _brateNoNotifier = subject
        ' Removing before adding means a repeat AttachEvent with the same notifier does not
        ' subscribe twice and queue each package twice.
        RemoveHandler _brateNoNotifier.PackageReceived, AddressOf PackageReceived
        AddHandler _brateNoNotifier.PackageReceived, AddressOf PackageReceived
    End Sub

    Public Sub PackageReceived(ByVal sender As Object, ByVal e As BrateNoEventArgs(Of INotification)) Implements IPackageObserver.PackageReceived
        Dim notification As INotification = e.Value
        Dim packageId As Integer
        Dim requestPackage As IRequestPackage

        If notification IsNot Nothing Then
            packageId = 0
            ' A failed parse leaves packageId at 0, so non-numeric data and "-5" are both ignored,
            ' while "42" loads package 42.
            Integer.TryParse(CStr(notification.Data), packageId)
            If packageId > 0 Then
                requestPackage = ERecordingModule.DataController.Packages.RetrievePackageFromStorage(packageId)
                ERecordingQueue.Add(requestPackage)
            End If
        End If
    End Sub
End Class
End Namespace
