Imports System.IO
Imports IWebCFExplorer

''' <summary>
''' The rules, branches and error paths the Explorer's features rest on.
''' </summary>
<Collection("Explorer")>
Public Class ExplorerRuleTests
    Private ReadOnly fx As ExplorerFixture
    Private ReadOnly fileView As FileManagerView

    Public Sub New(ByVal fixture As ExplorerFixture)
        fx = fixture
        fileView = fx.Shell.FileManagerView
    End Sub

    Private Function SetConnectionWith(ByVal address As String, ByVal password As String) As String
        Dim saved As String = Global.My.MySettings.Default.WebServiceAddress
        Global.My.MySettings.Default.WebServiceAddress = address
        fx.UseCredentials(password, False)
        Dim result As Object = Nothing
        Try
            fx.Presenter.SetConnection(result)
        Finally
            Global.My.MySettings.Default.WebServiceAddress = saved
            fx.Connect()
        End Try
        Return result.ToString()
    End Function

    <Fact>
    Public Sub SetConnectionAnswersForEachMistake()
        Dim address As String = Global.My.MySettings.Default.WebServiceAddress
        Assert.Equal("No Webservice address configured.", SetConnectionWith("", "secret"))
        Assert.Equal("Blank password is not allowed.", SetConnectionWith(address, ""))
        Assert.Equal("Web service connection is not properly configured.", SetConnectionWith(address, "wrong"))
        Assert.Equal("Connected.", SetConnectionWith(address, "secret"))
    End Sub

    <Fact>
    Public Sub EncryptedPasswordIsAcceptedWithTheKey()
        fx.UseCredentials("secret", True)
        Dim result As Object = Nothing
        fx.Presenter.SetConnection(result)
        Assert.Equal("Connected.", result)
        Global.My.MySettings.Default.Key = "other"
        fx.Presenter.SetConnection(result)
        Assert.Equal("Web service connection is not properly configured.", result)
        fx.Connect()
    End Sub

    <Fact>
    Public Sub UploadOverTheMaximumRequestLengthIsRefused()
        fx.Connect()
        Dim local As String = Path.GetTempFileName()
        File.WriteAllBytes(local, New Byte(65 * 1024) {})
        Dim result = fx.Presenter.Uploadfile(-1, local)
        Assert.True(result.HasError)
        Assert.Equal("File too large maximum request length is: 0.06MB", result.Status)
        Assert.False(File.Exists(Path.Combine(fx.Portal, Path.GetFileName(local))))
    End Sub

    <Fact>
    Public Sub EmptyFolderNameReportsTheServiceErrorInAMessageBox()
        fx.Connect()
        fileView.FolderTreeView.SelectedNode = Nothing
        Dim shown As List(Of String) = fx.ClosingDialogs(Sub() fx.Presenter.BeginAddFolder(""))
        Assert.StartsWith("An Error Occured.", shown.Single())
        Assert.Equal("A folder name is required.", fx.Shell.ToolStripStatusLabel.Text)
    End Sub

    <Fact>
    Public Sub FailedListingLeavesAnEmptyFileList()
        fx.Connect()
        fx.Presenter.BeginGetFilesByFolder(-1)
        Assert.NotEqual(0, fileView.FileListView.Items.Count)
        fx.Presenter.BeginGetFilesByFolder(9999)
        Assert.Equal(0, fileView.FileListView.Items.Count)
    End Sub

    <Fact>
    Public Sub FolderReplyAttachesChildrenToTheNodeWithItsId()
        fx.Connect()
        fx.Presenter.PopulateRootFolders()
        Directory.CreateDirectory(Path.Combine(fx.Portal, "Images", "Icons"))
        Dim images As TreeNode = fx.FindNode("Images")
        fx.Presenter.BeginGetChildFolders(images)
        Assert.Equal("Images", fx.FindNode("Icons").Parent.Text)
        Assert.Equal(1, images.Nodes.Count)
        Dim icons As TreeNode = fx.FindNode("Icons")
        fx.Presenter.PopulateRootFolders()
        fx.Presenter.BeginGetChildFolders(icons)
        Assert.Null(fx.FindNode("Icons"))
    End Sub

    <Fact>
    Public Sub ColumnClickSortsByThatColumnThenName()
        fileView.FileListView.Items.Clear()
        For Each row As String() In {New String() {"b.txt", "txt"}, New String() {"c.gif", "gif"}, New String() {"a.txt", "txt"}}
            fileView.FileListView.Items.Add(row(0)).SubItems.Add(row(1))
        Next
        fx.Presenter.ReorderFileList(New ColumnClickEventArgs(1))
        Assert.Equal(New String() {"c.gif", "a.txt", "b.txt"}, fileView.FileListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
        fx.Presenter.ReorderFileList(New ColumnClickEventArgs(0))
        Assert.Equal(New String() {"a.txt", "b.txt", "c.gif"}, fileView.FileListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
        fileView.FileListView.Items.Add("New Folder")
        fx.Presenter.ReorderFileList(New ColumnClickEventArgs(1))
        Assert.Equal(New String() {"c.gif", "New Folder", "a.txt", "b.txt"}, fileView.FileListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
    End Sub

    <Fact>
    Public Sub SetViewChecksExactlyTheChosenItem()
        fx.Presenter.SetView(View.Details)
        fx.Presenter.SetView(View.SmallIcon)
        Dim checkedItems = fx.Shell.ListViewToolStripButton.DropDownItems.Cast(Of ToolStripMenuItem)().Where(Function(i) i.Checked)
        Assert.Same(fx.Shell.SmallIconsToolStripMenuItem, checkedItems.Single())
        Assert.Equal(View.SmallIcon, fileView.FileListView.View)
    End Sub

    <Fact>
    Public Sub IconControllerPicksTheExtensionsIconOrMissing()
        Dim icons As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Icons")
        Using image As New Bitmap(5, 7)
            image.Save(Path.Combine(icons, "zzz.gif"), Imaging.ImageFormat.Gif)
        End Using
        Dim controller As New IconController()
        Assert.Equal(New Size(5, 7), controller.GetImageByExt("zzz").Size)
        Assert.Equal(New Size(16, 16), controller.GetImageByExt("unknown").Size)
        Assert.Equal(New Size(16, 16), controller.GetImageByExt("folder").Size)
        File.Delete(Path.Combine(icons, "zzz.gif"))
    End Sub
End Class
