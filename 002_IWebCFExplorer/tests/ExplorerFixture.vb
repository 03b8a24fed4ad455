Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports IWebCFExplorer

''' <summary>
''' Serves a portal folder (Docs, Images/pic.gif, readme.txt) through the service stand-in and opens
''' the Explorer's main window against it, as a user who logged in would have it.
''' </summary>
Public Class ExplorerFixture
    Public ReadOnly Portal As String = Path.Combine(Path.GetTempPath(), "iwebcf-portal-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Shell As MainForm
    Public ReadOnly Presenter As FileManagerViewPresenter

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(Portal, "Docs"))
        Directory.CreateDirectory(Path.Combine(Portal, "Images"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Icons", "folder.gif"), Path.Combine(Portal, "Images", "pic.gif"))
        File.WriteAllText(Path.Combine(Portal, "readme.txt"), "hello")
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        IWebCFService.Program.Start(New String() {Portal, port.ToString(), "iwebcf", "host", "secret", "k3y", "0", "64"})
        Global.My.MySettings.Default.WebServiceAddress = "127.0.0.1:" & port & "/iwebcf"
        Global.My.MySettings.Default.Https = False
        UseCredentials("secret", False)
        Shell = Global.My.MyProject.Forms.MainForm
        Shell.Show()
        Presenter = Shell.FileManagerView.presenter
    End Sub

    Public Sub UseCredentials(ByVal password As String, ByVal encrypted As Boolean)
        Global.My.MySettings.Default.Username = "host"
        Global.My.MySettings.Default.Password = password
        Global.My.MySettings.Default.PortalId = "0"
        Global.My.MySettings.Default.Encrypted = encrypted
        Global.My.MySettings.Default.Key = "k3y"
    End Sub

    ''' <summary>Logs in with the right credentials and answers what SetConnection answered.</summary>
    Public Function Connect() As String
        UseCredentials("secret", False)
        Dim result As Object = Nothing
        Presenter.SetConnection(result)
        Return result.ToString()
    End Function

    Public Function FindNode(ByVal text As String) As TreeNode
        Return AllNodes(Shell.FileManagerView.FolderTreeView.Nodes).FirstOrDefault(Function(n) n.Text = text)
    End Function

    Private Function AllNodes(ByVal nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return nodes.Cast(Of TreeNode)().SelectMany(Function(n) {n}.Concat(AllNodes(n.Nodes)))
    End Function

    ''' <summary>
    ''' Runs action while a timer closes every dialog that opens (message boxes, About); answers
    ''' the title and labels of each one closed.
    ''' </summary>
    Public Function ClosingDialogs(ByVal action As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New Timer()
        timer.Interval = 200
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If form.Modal Then
                                           seen.Add(form.Text & "|" & String.Join("|", form.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                                           form.Close()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
        Return seen
    End Function
End Class

<CollectionDefinition("Explorer")>
Public Class ExplorerCollection
    Implements ICollectionFixture(Of ExplorerFixture)
End Class
