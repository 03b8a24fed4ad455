Imports System.ServiceModel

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
            Return CType(Activator.CreateInstance(GetType(T), binding, endpoint), T)
        End Function
    End Class
End Namespace
