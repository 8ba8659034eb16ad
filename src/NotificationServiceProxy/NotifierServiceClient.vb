Imports System.ServiceModel

Namespace BrateNo.NotificationServiceProxy

    ''' <summary>
    ''' The duplex client of the notification service. The endpoint is built here rather than read
    ''' from the configuration file: a net.tcp binding without transport security, named by the
    ''' configuration name the caller gives, at the remote address.
    ''' </summary>
    Partial Public Class NotifierServiceClient
        Inherits DuplexClientBase(Of INotifierService)
        Implements INotifierService

        Public Sub New(ByVal callbackInstance As InstanceContext, ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(callbackInstance, New NetTcpBinding(SecurityMode.None) With {.Name = endpointConfigurationName}, New EndpointAddress(remoteAddress))
        End Sub

        Public Sub RegisterClient(ByVal value As String) Implements INotifierService.RegisterClient
            MyBase.Channel.RegisterClient(value)
        End Sub

        Public Sub Notify(ByVal notification As String) Implements INotifierService.Notify
            MyBase.Channel.Notify(notification)
        End Sub

    End Class

End Namespace
