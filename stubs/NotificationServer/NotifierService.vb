' Stand-in for the notification server, another program that tells the workstations about received eRecording
' packages. It offers the service the program's proxy calls (BrateNo.NotificationServiceProxy.INotifierService):
' RegisterClient keeps the caller's callback channel, and every notification sent to it with Notify is passed on to
' all registered clients. It listens on net.tcp at the address and port of its settings.
Imports System.ServiceModel

Namespace NotificationServer

    <ServiceContract([Namespace]:="http://services.notifier.example", ConfigurationName:="NotificationServiceProxy.INotifierService", CallbackContract:=GetType(INotifierServiceCallback))>
    Public Interface INotifierService
        <OperationContract(Action:="http://services.notifier.example/INotifierService/RegisterClient", ReplyAction:="http://services.notifier.example/INotifierService/RegisterClientResponse")>
        Sub RegisterClient(ByVal value As String)

        <OperationContract(IsOneWay:=True, Action:="http://services.notifier.example/INotifierService/Notify")>
        Sub Notify(ByVal notification As String)
    End Interface

    Public Interface INotifierServiceCallback
        <OperationContract(IsOneWay:=True, Action:="http://services.notifier.example/INotifierService/NotificationReceived")>
        Sub NotificationReceived(ByVal notification As String)
    End Interface

    <ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
    Public Class NotifierService
        Implements INotifierService

        Private ReadOnly _clients As New Dictionary(Of String, INotifierServiceCallback)

        Public Sub RegisterClient(ByVal value As String) Implements INotifierService.RegisterClient
            Dim callback As INotifierServiceCallback = OperationContext.Current.GetCallbackChannel(Of INotifierServiceCallback)()
            SyncLock _clients
                ' A machine that registers again replaces its earlier channel.
                _clients(value) = callback
            End SyncLock
            Console.WriteLine("{0:T} registered {1}", DateTime.Now, value)
        End Sub

        ''' <summary>
        ''' Sends the notification to every registered client; a client whose channel fails is dropped.
        ''' </summary>
        Public Sub Notify(ByVal notification As String) Implements INotifierService.Notify
            Dim clients As List(Of KeyValuePair(Of String, INotifierServiceCallback))
            SyncLock _clients
                clients = New List(Of KeyValuePair(Of String, INotifierServiceCallback))(_clients)
            End SyncLock

            For Each client In clients
                Try
                    client.Value.NotificationReceived(notification)
                    Console.WriteLine("{0:T} sent ""{1}"" to {2}", DateTime.Now, notification, client.Key)
                Catch ex As Exception
                    SyncLock _clients
                        _clients.Remove(client.Key)
                    End SyncLock
                    Console.WriteLine("{0:T} dropped {1}: {2}", DateTime.Now, client.Key, ex.Message)
                End Try
            Next
        End Sub

    End Class

End Namespace
