Imports System.ServiceModel
Imports System.ServiceModel.Channels

Namespace BrateNo.NotificationServiceProxy

    ''' <summary>
    ''' The duplex client of the notification service. The endpoint is built here rather than read
    ''' from the configuration file: a net.tcp binding without transport security and without
    ''' transaction flow, named by the configuration name the caller gives, at the remote address.
    ''' </summary>
    Partial Public Class NotifierServiceClient
        Inherits DuplexClientBase(Of INotifierService)
        Implements INotifierService

        Public Sub New(ByVal callbackInstance As InstanceContext, ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(callbackInstance, TcpBinding(endpointConfigurationName), New EndpointAddress(remoteAddress))
        End Sub

        ' Mono's net.tcp binding always carries transaction flow, whose channel leaves an ambient
        ' transaction open on the thread that opens it; notifications need none.
        Private Shared Function TcpBinding(ByVal name As String) As Binding
            Dim elements = New NetTcpBinding(SecurityMode.None).CreateBindingElements()
            Return New CustomBinding(elements.Where(Function(b) Not TypeOf b Is TransactionFlowBindingElement)) With {.Name = name}
        End Function

        Public Sub RegisterClient(ByVal value As String) Implements INotifierService.RegisterClient
            MyBase.Channel.RegisterClient(value)
        End Sub

        Public Sub Notify(ByVal notification As String) Implements INotifierService.Notify
            MyBase.Channel.Notify(notification)
        End Sub

    End Class

End Namespace
