Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher
Imports System.Threading

Namespace Global.DotNetNuke.Modules.IWebCF.Client
    ''' <summary>
    ''' Builds clients for the IWebCF services at one address, typed without the protocol; the
    ''' binding is made in code, so no configuration file is needed.
    ''' </summary>
    Public Class ProxyFactory
        Private ReadOnly https As Boolean
        Private ReadOnly address As String

        Public Sub New(ByVal https As Boolean, ByVal address As String)
            Me.https = https
            Me.address = address
        End Sub

        ''' <summary>
        ''' T is a generated client with a (Binding, EndpointAddress) constructor; serviceName is
        ''' the service file's name without ".svc", such as CoreService.
        ''' </summary>
        Public Function GetProxy(Of T)(ByVal serviceName As String) As T
            Dim binding As New BasicHttpBinding(If(https, BasicHttpSecurityMode.Transport, BasicHttpSecurityMode.None))
            ' Whole files travel as one byte array, so the message and array limits are raised.
            binding.MaxReceivedMessageSize = Integer.MaxValue
            binding.MaxBufferSize = Integer.MaxValue
            binding.ReaderQuotas.MaxArrayLength = Integer.MaxValue
            binding.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
            binding.ReaderQuotas.MaxBytesPerRead = Integer.MaxValue
            Dim endpoint As New EndpointAddress(If(https, "https://", "http://") & address & "/" & serviceName & ".svc")
            Dim client As Object = Activator.CreateInstance(GetType(T), binding, endpoint)
            Dim withoutContext As New CallWithoutSynchronizationContext()
            client.Endpoint.Behaviors.Add(withoutContext)
            AddHandler CType(client, ICommunicationObject).Closed, AddressOf withoutContext.Restore
            Return CType(client, T)
        End Function

        ''' <summary>
        ''' Under Mono the HTTP channel can post its completion to the caller's Windows Forms
        ''' context while a synchronous call blocks that same thread, so each call runs without
        ''' one; it is put back when the reply arrives, or when the client closes after a failure.
        ''' </summary>
        Private Class CallWithoutSynchronizationContext
            Implements IEndpointBehavior, IClientMessageInspector

            Private saved As SynchronizationContext

            Public Function BeforeSendRequest(ByRef request As Message, ByVal channel As IClientChannel) As Object Implements IClientMessageInspector.BeforeSendRequest
                If SynchronizationContext.Current IsNot Nothing Then saved = SynchronizationContext.Current
                SynchronizationContext.SetSynchronizationContext(Nothing)
                Return Nothing
            End Function

            Public Sub AfterReceiveReply(ByRef reply As Message, ByVal correlationState As Object) Implements IClientMessageInspector.AfterReceiveReply
                Restore(Nothing, EventArgs.Empty)
            End Sub

            Public Sub Restore(ByVal sender As Object, ByVal e As EventArgs)
                If saved IsNot Nothing AndAlso SynchronizationContext.Current Is Nothing Then SynchronizationContext.SetSynchronizationContext(saved)
            End Sub

            Public Sub ApplyClientBehavior(ByVal endpoint As ServiceEndpoint, ByVal clientRuntime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
                clientRuntime.MessageInspectors.Add(Me)
            End Sub

            Public Sub AddBindingParameters(ByVal endpoint As ServiceEndpoint, ByVal bindingParameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
            End Sub

            Public Sub ApplyDispatchBehavior(ByVal endpoint As ServiceEndpoint, ByVal endpointDispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
            End Sub

            Public Sub Validate(ByVal endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
            End Sub
        End Class
    End Class
End Namespace
