' Stand-in for the IWebCF web services that the module serves inside a DotNetNuke site: hosts
' CoreService.svc, IWebFileManager.svc and IWebFileTransferManager.svc on 127.0.0.1.
Imports System.ServiceModel
Imports IWebCFExplorer.IWebCF

Public Module Program
    ''' <summary>
    ''' Arguments: folder port basePath user password key portalId maxRequestLengthKB.
    ''' </summary>
    Public Sub Main(ByVal args() As String)
        Dim host As ServiceHost = Start(args)
        Console.WriteLine("Serving {0} at {1}", args(0), host.Description.Endpoints(0).Address)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' One host per service, all sharing the same PortalService; returns the core service's host.
    ''' </summary>
    Public Function Start(ByVal args() As String) As ServiceHost
        Dim service As New PortalService(args(0), args(3), args(4), args(5), Integer.Parse(args(6)), Long.Parse(args(7)))
        Dim baseAddress As String = String.Format("http://127.0.0.1:{0}/{1}/", args(1), args(2).Trim("/"c))
        Dim binding As New BasicHttpBinding()
        binding.MaxReceivedMessageSize = Integer.MaxValue
        binding.ReaderQuotas.MaxArrayLength = Integer.MaxValue
        binding.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
        Dim hosts As New List(Of ServiceHost)
        For Each contract As Type In New Type() {GetType(IWebCoreService), GetType(IWebFileManager), GetType(IWebFileTransferManager)}
            Dim host As New ServiceHost(service)
            ' Faults carry the service's own message to the client.
            Dim debug As Description.ServiceDebugBehavior = host.Description.Behaviors.Find(Of Description.ServiceDebugBehavior)()
            If debug Is Nothing Then
                debug = New Description.ServiceDebugBehavior()
                host.Description.Behaviors.Add(debug)
            End If
            debug.IncludeExceptionDetailInFaults = True
            host.AddServiceEndpoint(contract, binding, baseAddress & If(contract Is GetType(IWebCoreService), "CoreService", contract.Name) & ".svc")
            host.Open()
            hosts.Add(host)
        Next
        Return hosts(0)
    End Function
End Module
