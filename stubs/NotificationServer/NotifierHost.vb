' Stand-in for the notification server (see NotifierService.vb): starts and stops the service, and sends a
' notification to a running server as any sender would.
Imports System.ServiceModel
Imports System.Linq
Imports System.ServiceModel.Channels

Namespace NotificationServer

    Public Class NotifierHost
        Implements IDisposable

        Private _host As ServiceHost

        ''' <summary>
        ''' Listens at net.tcp://address:port/ without transport security, as the program's client
        ''' binding expects.
        ''' </summary>
        Public Sub Start(ByVal address As String, ByVal port As Integer)
            _host = New ServiceHost(New NotifierService(), New Uri(BaseAddress(address, port)))
            _host.AddServiceEndpoint(GetType(INotifierService), TcpBinding(), "")
            _host.Open()
        End Sub

        ' net.tcp without transport security and without transaction flow, as the program's client binding is.
        Private Shared Function TcpBinding() As Binding
            Dim elements = New NetTcpBinding(SecurityMode.None).CreateBindingElements()
            Return New CustomBinding(elements.Where(Function(b) Not TypeOf b Is TransactionFlowBindingElement))
        End Function

        Public Sub [Stop]()
            If _host IsNot Nothing Then
                _host.Abort()
                _host = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            [Stop]()
        End Sub

        ''' <summary>
        ''' Sends one notification ("PackageReceived:42") to the server at address and port.
        ''' </summary>
        Public Shared Sub Send(ByVal address As String, ByVal port As Integer, ByVal notification As String)
            Dim factory As New DuplexChannelFactory(Of INotifierService)(New InstanceContext(New SenderCallback()), TcpBinding(), New EndpointAddress(BaseAddress(address, port)))
            Try
                factory.CreateChannel().Notify(notification)
            Finally
                ' The one-way message is on its way once Notify returns. Closing the session would
                ' wait for the server's end of it, which Mono's net.tcp never sends, so it is dropped.
                factory.Abort()
            End Try
        End Sub

        Private Shared Function BaseAddress(ByVal address As String, ByVal port As Integer) As String
            Return "net.tcp://" & address & ":" & port & "/"
        End Function

        ''' <summary>
        ''' A sender is not registered, so nothing calls it back.
        ''' </summary>
        Private Class SenderCallback
            Implements INotifierServiceCallback

            Public Sub NotificationReceived(ByVal notification As String) Implements INotifierServiceCallback.NotificationReceived
            End Sub
        End Class

    End Class

End Namespace
