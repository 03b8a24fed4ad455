Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports IWeb_Core_Connector_CF

''' <summary>
''' IWebVersion through IWeb_Form as a user fills it in, against the service stand-in.
''' </summary>
Public Class IWebVersionTests
    Private Shared ReadOnly address As String = StartService()
    Private ReadOnly form As IWeb_Form = Global.My.MyProject.Forms.IWeb_Form

    Private Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    Private Shared Function StartService() As String
        Dim portal As String = Path.Combine(Path.GetTempPath(), "iwebcf-core-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(portal)
        Dim port As Integer = FreePort()
        IWebCFService.Program.Start(New String() {portal, port.ToString(), "iwebcf", "host", "secret", "k3y", "0", "64"})
        Return "127.0.0.1:" & port & "/iwebcf"
    End Function

    Public Sub New()
        form.Show()
        form.txtAddress.Text = address
        form.txtPortal.Text = "0"
        form.txtUsername.Text = "host"
        form.txtPassword.Text = "secret"
        form.chkEncrypted.Checked = False
    End Sub

    <Fact>
    Public Sub GetVersionShowsTheServersVersionAndItsDigits()
        form.btnGetVersion.PerformClick()
        Assert.Equal("Version: 02.01.05 (number 020105)", form.lblVersion.Text)

        form.txtPassword.Text = "wrong"
        form.btnGetVersion.PerformClick()
        Assert.StartsWith("Could not get the version: ", form.lblVersion.Text)
    End Sub

    <Fact>
    Public Sub CheckVersionComparesWithTheServersNumber()
        Assert.True(IWebVersion.CheckVersion(20105))
        Assert.True(IWebVersion.CheckVersion(10000))
        Assert.False(IWebVersion.CheckVersion(20106))
        IWebCFService.PortalService.Version = "3.0"
        Try
            Assert.True(IWebVersion.CheckVersion(20105))
        Finally
            IWebCFService.PortalService.Version = "02.01.05"
        End Try
        form.txtAddress.Text = "127.0.0.1:" & FreePort() & "/iwebcf"
        Assert.False(IWebVersion.CheckVersion(1))
    End Sub
End Class
