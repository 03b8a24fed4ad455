Imports System.IO
Imports IWebCFExplorer

''' <summary>
''' One test for each feature of IWebCF Explorer, through its forms and presenter against the service stand-in.
''' </summary>
<Collection("Explorer")>
Public Class ExplorerFeatureTests
    Private ReadOnly fx As ExplorerFixture
    Private ReadOnly fileView As FileManagerView

    Public Sub New(ByVal fixture As ExplorerFixture)
        fx = fixture
        fileView = fx.Shell.FileManagerView
        Assert.Equal("Connected.", fx.Connect())
    End Sub

    <Fact>
    Public Sub ProgramStartsAndStaysUp()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "IWebCFExplorer.exe")
        Using program As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Threading.Thread.Sleep(5000)
            Assert.False(program.HasExited)
            program.Kill()
        End Using
    End Sub

    <Fact>
    Public Sub LoginConnectsAndListsTheRoot()
        Dim login As LoginForm = Global.My.MyProject.Forms.LoginForm
        login.Show()
        login.PasswordTextBox.Text = "secret"
        login.EncryptedCheckBox.Checked = True
        login.OK_Button.PerformClick()

        Assert.Contains("Connected." & Environment.NewLine, Global.My.MyProject.Forms.StatusDialog.StatusTextBox.Text)
        Dim root As TreeNode = fileView.FolderTreeView.Nodes(0)
        Assert.Equal(New String() {"Docs", "Images"}, root.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).Take(2).ToArray())
        Assert.Contains("readme.txt", fileView.FileListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub BrowsingAFolderListsItsFilesWithColumnsAndIcons()
        fx.Presenter.PopulateRootFolders()
        Dim images As TreeNode = fx.FindNode("Images")
        fx.Presenter.BeginGetChildFolders(images)
        fx.Presenter.BeginGetFilesByFolder(CInt(images.Tag))

        Assert.Matches("^0 subfolders\. \d+ bytes used\.$", fx.Shell.ToolStripStatusLabel.Text)
        Assert.Equal(New String() {"Name", "Extension", "Type", "Size", "Height", "Width"}, fileView.FileListView.Columns.Cast(Of ColumnHeader)().Select(Function(c) c.Text).ToArray())
        Dim item As ListViewItem = fileView.FileListView.Items.Cast(Of ListViewItem)().Single()
        Assert.Equal(New String() {"pic.gif", "gif", "image/gif", "178", "16", "16"}, item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray())
        Assert.Equal("gif", item.ImageKey)
        Assert.True(fileView.SmallImageList.Images.ContainsKey("gif"))
    End Sub

    <Fact>
    Public Sub NewFolderIsCreatedAndAppearsUnderTheSelectedFolder()
        fx.Presenter.PopulateRootFolders()
        fx.Presenter.BeginGetChildFolders(fx.FindNode("Docs"))
        fileView.FolderTreeView.SelectedNode = fx.FindNode("Docs")
        fx.Presenter.BeginAddFolder("Reports")

        Assert.True(Directory.Exists(Path.Combine(fx.Portal, "Docs", "Reports")))
        Assert.Equal("Docs", fx.FindNode("Reports").Parent.Text)
        Assert.Equal("Reports was created.", fx.Shell.ToolStripStatusLabel.Text)
    End Sub

    <Fact>
    Public Sub UploadedFileLandsInTheFolderAndDownloadsBack()
        Dim local As String = Path.GetTempFileName()
        File.WriteAllText(local, "uploaded content")
        Dim up = fx.Presenter.Uploadfile(-1, local)
        Assert.False(up.HasError, up.Status)
        Assert.Equal("uploaded content", File.ReadAllText(Path.Combine(fx.Portal, Path.GetFileName(local))))
        File.Open(local, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()

        fx.Presenter.BeginGetFilesByFolder(-1)
        Dim uploaded As ListViewItem = fileView.FileListView.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = Path.GetFileName(local))
        Dim target As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), "copy.txt")
        Dim down = fx.Presenter.DownloadFile(CInt(uploaded.Tag), target)
        Assert.Equal("File saved to " & target, down.Status)
        Assert.Equal("uploaded content", File.ReadAllText(target))
    End Sub

    <Fact>
    Public Sub PropertiesDialogShowsTheSelectedFile()
        fx.Presenter.BeginGetFilesByFolder(-1)
        Dim readme As ListViewItem = fileView.FileListView.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "readme.txt")
        fileView.FileListView.SelectedItems.Clear()
        readme.Selected = True
        fx.Presenter.BeginGetInfo()

        Dim dialog As FilePropertiesDialog = Global.My.MyProject.Forms.FilePropertiesDialog
        Assert.Equal("readme.txt", dialog.FileNameLabel.Text)
        Assert.Equal(File.GetLastWriteTime(Path.Combine(fx.Portal, "readme.txt")).ToString(), dialog.LastModifiedValueLabel.Text)
        Assert.NotNull(dialog.IconPictureBox.Image)
        dialog.Hide()
    End Sub

    <Fact>
    Public Sub ViewsSortingAndPanesChangeTheWindow()
        fx.Presenter.SetView(View.LargeIcon)
        Assert.Equal(View.LargeIcon, fileView.FileListView.View)
        fx.Presenter.ToggleFoldersVisible()
        Assert.True(fileView.FoldersAndFilesSplitContainer.Panel1Collapsed)
        fx.Presenter.ToggleFoldersVisible()
        Assert.False(fileView.FoldersAndFilesSplitContainer.Panel1Collapsed)
        fx.Presenter.ToggleFileTransfersVisible()
        Assert.True(fileView.FileTransfersSplitContainer.Panel2Collapsed)
        Assert.False(fx.Shell.FileTransfersToolStripButton.Checked)
        fx.Presenter.ToggleFileTransfersVisible()
        Assert.False(fileView.FileTransfersSplitContainer.Panel2Collapsed)
    End Sub

    <Fact>
    Public Sub StatusBarShowsAtMost75CharactersAndTheWindowKeepsAll()
        Dim status As String = New String("s"c, 100)
        fx.Presenter.SetStatus(status, False)
        Assert.Equal(New String("s"c, 75) & "...", fx.Shell.ToolStripStatusLabel.Text)
        Assert.Contains(status & Environment.NewLine, Global.My.MyProject.Forms.StatusDialog.StatusTextBox.Text)
    End Sub

    <Fact>
    Public Sub AboutShowsTheServiceVersion()
        Dim shown As List(Of String) = fx.ClosingDialogs(Sub() fx.Presenter.ShowVersion())
        Assert.StartsWith("About IWebCF Explorer|IWebCF Version: 02.01.05|", shown.Single())
    End Sub

    <Fact>
    Public Sub PortalsOnTheServerAppearInTheFileList()
        fx.Presenter.ListPortals()
        Assert.Equal("0: " & Path.GetFileName(fx.Portal), fileView.FileListView.Items.Cast(Of ListViewItem)().Single().Text)
    End Sub
End Class
