' Keeps this machine registered with a notification server over a net.tcp duplex channel and
' passes received notifications on to BrateNoNotifier. The constructor wires the timer to
' RegisterClient and probes the server with a plain socket to build the endpoint address, and the
' caller then calls RegisterClient. A channel fault starts the timer, which retries registration
' until it succeeds or the failure count passes three. _serviceIsFaulted and _reconnectAttempts
' are shared by the fault handler and the retry path, and stopReconnectionProcess resets both.
Imports NotificationModel = BrateNoNotificationModule
Imports System.Timers
Imports System.Net.Sockets
Imports System.Net
Imports BrateNo.NotificationServiceProxy
Imports BrateNo.Notifications.Service

Namespace BrateNo
Public Class NotificationConnectionManager


    ''' <summary>
    ''' The binding name for the connection defined on the app.config
    ''' </summary>
    ''' <remarks></remarks>
    Friend Const BindingName As String = "NetTcpBinding_INotifierService"

    Private _callbackContract As NotifcationCallback
    Private _serverAddress As String = String.Empty
    Private _serverName As String = String.Empty

    ''' <summary>
    ''' Stays false until a fault arrives, so the fault handler can tell a first fault, logged as
    ''' Errored, from later ones that count as reconnect attempts.
    ''' </summary>
    Private _serviceIsFaulted As Boolean = False
    ''' <summary>
    ''' The interval is 10000 ms. The timer stays stopped until startReconnectionProcess; after that
    ''' AutoReset, true by default, makes it fire again every ten seconds until it is stopped.
    ''' </summary>
    Private _rconnectionAttemptTimer As New Timers.Timer(10000)
    ''' <summary>
    ''' Counts failed registrations and repeat faults. Only stopReconnectionProcess sets it back to
    ''' zero.
    ''' </summary>
    Private _reconnectAttempts As Integer = 0

#Region "Properties"

    Public Property CallbackContract As NotifcationCallback
        Get
            Return _callbackContract
        End Get
        Set(value As NotifcationCallback)
            _callbackContract = value
        End Set
    End Property
#End Region
#Region "Events"

#End Region
#Region "Methods"

    Public Sub RegisterClient()
        ' Each call makes a new callback, so afterwards CallbackContract returns the one bound to
        ' the latest proxy.
        _callbackContract = New NotifcationCallback()
        AddHandler _callbackContract.BroadcastReceived, AddressOf receiveBroadcast
        AddHandler _callbackContract.ERecordingBroadcast, AddressOf receiveERecording

        Dim instance As New System.ServiceModel.InstanceContext(_callbackContract)
        Try
            Dim proxy As New NotificationServiceProxy.NotifierServiceClient(instance, BindingName, _serverAddress)
            AddHandler proxy.InnerChannel.Faulted, AddressOf BrateNoServerFaulted
            AddHandler proxy.InnerChannel.Closing, Sub() NotificationLogController.LogEvent(NotificationLogType.Closed)
            proxy.RegisterClient(Environment.MachineName)
            NotificationLogController.LogEvent(NotificationLogType.Registered)

            stopReconnectionProcess()

        Catch ex As Exception
            ' Each failure is logged and counted as an attempt here, as a failed call raises no
            ' channel fault. Past three attempts the retries stop; until then the timer keeps retrying.
            NotificationLogController.LogEvent("Registering with BrateNo server failed. Error: {0}", ex.Message)
            ' Repeat faults in BrateNoServerFaulted add to the same count, so fewer than four
            ' failed calls can stop the retries.
            _reconnectAttempts += 1
            If _reconnectAttempts > 3 Then
                NotificationLogController.LogEvent("Attempts to reconnect to BrateNo server have been stopped, use the manual connection process. Error: {0}", ex.Message)
                stopReconnectionProcess()
            End If
        End Try

    End Sub

    Public Sub New(serverNameOrAddress As String, portNumber As Integer)

        AddHandler _rconnectionAttemptTimer.Elapsed, Sub() RegisterClient()

        ' Must run before the log line below, which reports the address set here. If no address
        ' connects, _serverAddress stays empty.
        resolveServerName(serverNameOrAddress, portNumber)
        NotificationLogController.LogEvent("Attempting to connect to BrateNo Server at IP:{0}", _serverAddress)

    End Sub

    Private Function resolveServerName(ByVal serverNameOrAddress As String, portNumber As Integer)
        Dim ipAddress As Net.IPAddress
        Dim ipAddressCollection() As Net.IPAddress
        Try
            ' A failed DNS lookup is caught by the outer handler and leaves _serverAddress empty.
            ipAddressCollection = Dns.GetHostAddresses(serverNameOrAddress)
            For Each ipAddress In ipAddressCollection
                ' Only IPv4 sockets are created. An exception from Connect is logged and the loop
                ' goes on to the next address.
                Try
                    Dim sock As New Net.Sockets.Socket(Net.Sockets.AddressFamily.InterNetwork, Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.Tcp)
                    sock.Connect(ipAddress, portNumber)
                    If sock.Connected Then
                        ' The socket only probes the server, so it is closed again at once.
                        sock.Close()
                        _serverAddress = "net.tcp://" + serverNameOrAddress + ":" + portNumber.ToString()
                        Exit For
                    End If
                Catch ex As Exception
                    NotificationLogController.LogEvent("Errors occurred while connecting or with the server's location. Message:{0}", ex.Message)
                End Try

            Next
        Catch ex As Exception
            NotificationLogController.LogEvent("Errors occurred while connecting or with the server's location. Message:{0}", ex.Message)
        End Try

    End Function

    Private Sub receiveBroadcast(ByVal sender As Object, ByVal e As NotificationEventArgs)

    End Sub
    Private Sub receiveERecording(ByVal sender As Object, ByVal e As NotificationEventArgs)
        ' Wraps the received notification in event args and hands it to BrateNoNotifier.
        BrateNoNotifier.OnNewPackageArrived(New BrateNoEventArgs(Of NotificationModel.INotification)(e.Notification))
    End Sub
    Private Sub BrateNoServerFaulted(ByVal sender As Object, ByVal e As EventArgs)
        If _serviceIsFaulted Then
            NotificationLogController.LogEvent("Attempting to reconnect to BrateNo server @{0}...", New Object() {System.DateTime.Now.ToString("hh:mm:ss")})
            _reconnectAttempts += 1
        Else
            NotificationLogController.LogEvent(NotificationLogType.Errored)
        End If
        startReconnectionProcess()

    End Sub

    Private Sub startReconnectionProcess()
        _serviceIsFaulted = True
        _rconnectionAttemptTimer.Start()
    End Sub
    ''' <summary>
    ''' Called after a successful registration or when retries give up. Clearing the flag makes the
    ''' next fault count as a first fault again.
    ''' </summary>
    Private Sub stopReconnectionProcess()
        _rconnectionAttemptTimer.Stop()
        _serviceIsFaulted = False
        _reconnectAttempts = 0
    End Sub


#End Region

End Class
End Namespace
