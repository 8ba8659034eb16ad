' Declares the WCF contracts for a duplex notifier service. Clients call RegisterClient and Notify
' on the service. The service sends strings back through NotificationReceived on the callback
' contract, which each client must implement. Every payload crosses the wire as a plain string.
Imports BrateNoNotificationModule
Imports System.CodeDom.Compiler
Imports System.ServiceModel

Namespace BrateNo.NotificationServiceProxy

    <GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     ServiceContract([Namespace]:="http://services.notifier.example", ConfigurationName:="NotificationServiceProxy.INotifierService", CallbackContract:=GetType(INotifierServiceCallback))> _
    Public Interface INotifierService
        ''' <summary>
        ''' Request-reply: the caller waits for the RegisterClientResponse message before returning.
        ''' </summary>
        <OperationContract(Action:="http://services.notifier.example/INotifierService/RegisterClient", ReplyAction:="http://services.notifier.example/INotifierService/RegisterClientResponse")> _
        Sub RegisterClient(ByVal value As String)

        ''' <summary>
        ''' One-way: the call returns without waiting for any reply from the service.
        ''' </summary>
        <OperationContract(IsOneWay:=True, Action:="http://services.notifier.example/INotifierService/Notify")> _
        Sub Notify(ByVal notification As String)
    End Interface

    <GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Interface INotifierServiceCallback

        <OperationContract(IsOneWay:=True, Action:="http://services.notifier.example/INotifierService/NotificationReceived")> _
        Sub NotificationReceived(ByVal notification As String)
    End Interface

End Namespace
