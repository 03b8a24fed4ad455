' Presents a remote file store in a Windows Forms explorer by driving the view's folder tree and
' file list and the shell's menus and status bar. It reaches the web service through a lazily
' built proxy factory and a file controller. SetConnection has to run first, because it fills the
' shared authentication header that every request built here passes along; until then GetHeader
' prompts for a login and returns Nothing. Folder, file and info requests go out asynchronously
' through the Begin methods, and the controller's events bring the replies back into the tree, the
' list and the status output. Version, portal and transfer calls run synchronously with the same
' header.
Imports System.Web
Imports DotNetNuke.Modules.IWebCF.Client
Imports IWebCFExplorer.IWebCF

Namespace IWebCFExplorer
    Public Class FileManagerViewPresenter
#Region " Constants "
        Private Const STR_AllFilesFilter As String = "All Files (*.*)|*.*"
        Private Const STR_AboutVersionPattern As String = "IWebCF Version: {0}"
        Private Const STR_NewFolderDefaultName As String = "New Folder"
#End Region

        ''' <summary>
        ''' Mirrors the column order in SetUpListViewColumns and the subitem order in
        ''' AddFilesToListView, so each member's value is that column's index: Name is 0 and Width
        ''' is 5.
        ''' </summary>
        Private Enum ColumnNames
            Name
            Extension
            Type
            Size
            Height
            Width
        End Enum

#Region " Fields "
        ''' <summary>
        ''' One icon loader serves every image lookup for the file list and the folder tree.
        ''' </summary>
        Private iconCtrl As IconController = New IconController()
        ''' <summary>
        ''' Declared WithEvents so that the Handles clauses below receive the controller's reply
        ''' events.
        ''' </summary>
        Private WithEvents fileCtrl As FileController = New FileController()
        Private WithEvents viewField As FileManagerView
        Private WithEvents shellField As MainForm

        ''' <summary>
        ''' Shared, so every presenter instance uses the header that the last SetConnection built.
        ''' </summary>
        Private Shared header As IWebAuthenticationHeader

        Private _factory As ProxyFactory
#End Region

#Region " Sub New "
        ''' <summary>
        ''' Shell and View must be assigned before the next steps, because both the download folder
        ''' setup and SetUpListViewColumns (through SetView) read them.
        ''' </summary>
        Public Sub New(ByVal shell As MainForm, ByVal view As FileManagerView)
            Me.Shell = shell
            Me.View = view
            ' GetDownloadFolder also creates the folder, so the dialog opens on a directory that
            ' exists.
            Me.Shell.DownloadFileDialog.InitialDirectory = GetDownloadFolder()
            'Next, load up all the list box's appropriate columns
            SetUpListViewColumns()
        End Sub
#End Region

#Region " Properties "
        Public ReadOnly Property Factory() As ProxyFactory
            Get
                ' Built on first use from the login form's protocol choice and address, then
                ' cached; later edits on the login form do not reach the cached factory.
                If _factory Is Nothing Then
                    _factory = New ProxyFactory(LoginForm.HttpsRadioButton.Checked, LoginForm.AddressTextBox.Text)
                End If
                Return _factory
            End Get
        End Property

        ''' <summary>
        ''' Reports its outcome as a message in result rather than throwing. The shared header is
        ''' replaced first, so after a failed check it holds a new, unfilled header instead of
        ''' Nothing.
        ''' </summary>
        Friend Sub SetConnection(ByRef result As Object)
            header = New IWebAuthenticationHeader()
            If String.IsNullOrEmpty(My.Settings.WebServiceAddress) Then
                result = "No Webservice address configured."
            ElseIf String.IsNullOrEmpty(My.Settings.Password) Then
                result = "Blank password is not allowed."
            Else
                Dim password = My.Settings.Password
                Dim protocol As String
                If My.Settings.Https = True Then
                    protocol = "https://"
                Else
                    protocol = "http://"
                End If
                ' With encryption on, the password is encrypted with the stored key before URL
                ' encoding, and the flag travels as the text of the Boolean ("True" or "False").
                If My.Settings.Encrypted Then
                    Dim keyMgr As New IWebEncryption()
                    password = keyMgr.Encryption(password, My.Settings.Key)
                End If
                header.Username = My.Settings.Username
                header.Encrypted = My.Settings.Encrypted.ToString()
                header.Password = HttpUtility.UrlEncode(password)
                header.PortalID = Convert.ToInt32(My.Settings.PortalId)
                header.ModuleId = -1 'Must set it or it does not deserialize

                Try
                    ' The proxy is disposed by Using as soon as the version check ends, whatever
                    ' its result.
                    Using service = Factory.GetProxy(Of WebCoreServiceClient)("CoreService")
                        Dim responseString As String = service.GetVersion(header)
                        ' A version reply counts as success when three two-digit groups joined by
                        ' dots appear anywhere in it: "07.01.02" matches, and so does "v07.01.02",
                        ' but "7.1.2" does not.
                        Dim success As Boolean = Text.RegularExpressions.Regex.IsMatch(responseString, "[0-9]{2}\.[0-9]{2}\.[0-9]{2}", Text.RegularExpressions.RegexOptions.Compiled)
                        If success Then
                            result = "Connected."
                        Else
                            result = "Web service connection is not properly configured."
                        End If
                    End Using

                Catch ex As Exception
                    ' Any failure, including an unreachable host, is logged and reported with the
                    ' same message as a reply that does not match.
                    My.Application.Log.WriteException(ex, TraceEventType.Error, "Web service connection is not properly configured.")
                    result = "Web service connection is not properly configured."
                End Try
            End If
        End Sub

        Public Property Shell() As MainForm
            Get
                Return shellField
            End Get
            Set(ByVal value As MainForm)
                shellField = value
            End Set
        End Property

        Public Property View() As FileManagerView
            Get
                Return viewField
            End Get
            Set(ByVal value As FileManagerView)
                viewField = value
            End Set
        End Property
#End Region

#Region " Methods "

#Region " Callbacks "
        ''' <summary>
        ''' The new folder goes under the selected tree node, or under id -1 (Root) when nothing is
        ''' selected; the reply arrives in fileCtrl_FolderCreated.
        ''' </summary>
        Friend Sub BeginAddFolder(ByVal newFolder As String)
            fileCtrl.AddNewFolderAsync(New NewFolderEventArgs(GetHeader(), GetSelectedFolderId(), newFolder))
        End Sub

        ''' <summary>
        ''' Goes through the controller's synchronous download and discards its returned arguments.
        ''' </summary>
        Friend Sub BeginDownloadFiles(ByVal fileId As Integer, ByVal fileName As String)
            fileCtrl.DownloadFile(New DownloadFileEventArgs(GetHeader(), fileId, fileName))
        End Sub

        ''' <summary>
        ''' GetSelectedFileId shows a message and returns -1 unless exactly one item is selected,
        ''' and the request is still sent with that id; the reply arrives in
        ''' fileCtrl_FileInfoReceived.
        ''' </summary>
        Friend Sub BeginGetInfo()
            Dim args As New GetFileInfoEventArgs(GetHeader(), -1, GetSelectedFileId)
            args.Header = GetHeader()
            fileCtrl.GetFileInfoAsync(args)
        End Sub

        ''' <summary>
        ''' The node's Tag holds its folder id, -1 for Root; fileCtrl_FoldersReceived later rebuilds
        ''' this node's children from the reply.
        ''' </summary>
        Friend Sub BeginGetChildFolders(ByVal node As TreeNode)
            Dim tag As Object = node.Tag
            fileCtrl.GetFolderListAsync(New GetFoldersEventArgs(GetHeader(), Convert.ToInt32(tag)))
        End Sub

        Friend Sub BeginGetFilesByFolder(ByVal folderId As Integer)
            fileCtrl.GetFileListAsync(New GetFilesEventArgs(GetHeader(), folderId))
        End Sub

        Private Sub fileCtrl_FileInfoReceived(ByVal sender As Object, ByVal e As GetFileInfoEventArgs) Handles fileCtrl.FileInfoReceived
            SetStatus(e.Status, e.HasError)
            If Not e.HasError Then
                Dim info As FileInfoDataContract = e.File
                ' Fills the default instance of the properties dialog and shows it modelessly, so
                ' each reply reuses the same dialog.
                FilePropertiesDialog.Text = String.Format("{0} Properties", info.FileName)
                FilePropertiesDialog.FileNameLabel.Text = info.FileName
                FilePropertiesDialog.LastModifiedValueLabel.Text = info.LastModified.ToString
                FilePropertiesDialog.IconPictureBox.Image = (New IconController).GetImageByExt(info.Extension)
                FilePropertiesDialog.Show()
            End If
        End Sub

        ''' <summary>
        ''' Replaces the whole list with the reply, without a status update or an error check.
        ''' </summary>
        Private Sub fileCtrl_FilesReceived(ByVal sender As Object, ByVal e As GetFilesEventArgs) Handles fileCtrl.FileListReceived
            AddFilesToListView(e.Files)
        End Sub

        Private Sub fileCtrl_FolderCreated(ByVal sender As Object, ByVal e As NewFolderEventArgs) Handles fileCtrl.FolderCreated
            ' Requests the folder list for the id the reply carries, so fileCtrl_FoldersReceived
            ' then rebuilds the children of the tree node with that id.
            fileCtrl.GetFolderListAsync(New GetFoldersEventArgs(GetHeader(), e.FolderId))
            SetStatus(e.Status, e.HasError)
        End Sub

        Private Sub fileCtrl_FoldersReceived(ByVal sender As Object, ByVal e As GetFoldersEventArgs) Handles fileCtrl.FolderListReceived
            SetStatus(e.Status, e.HasError)
            If Not e.HasError Then
                ' The reply's FolderId names the folder whose children are listed.
                Dim parentFolderId As Integer = e.FolderId
                If View.FolderTreeView.Nodes.Count > 0 Then
                    ' A negative id resolves to the root node itself; otherwise the tree under the
                    ' root is searched depth-first. A reply for a node no longer in the tree is
                    ' dropped.
                    Dim parentFolder As TreeNode = GetTreeNodeByFolderId(View.FolderTreeView.Nodes(0), parentFolderId)
                    If parentFolder IsNot Nothing Then AddChildFolderNodes(parentFolder, e.Folders)
                Else
                    ' With an empty tree, a Root node is built the same way as in
                    ' PopulateRootFolders, and the reply fills its children.
                    View.FolderTreeView.Nodes.Clear()
                    Dim rootNode As New TreeNode()
                    rootNode.Tag = -1
                    rootNode.Text = "Root"
                    rootNode.ImageKey = "Folder"
                    View.FolderTreeView.Nodes.Add(rootNode)
                    AddChildFolderNodes(rootNode, e.Folders)
                End If
            End If
        End Sub
        Private Shared _currentDownloadCount As Integer = 0
        Private Shared _currentUploadCount As Integer = 0

#End Region
#Region " Direct Calls "

#Region " Synchronous methods "
        ''' <summary>
        ''' Blocks until the controller finishes and hands its result arguments back to the caller.
        ''' </summary>
        Friend Function DownloadFile(ByVal fileId As Integer, ByVal filename As String) As DownloadFileEventArgs
            Return fileCtrl.DownloadFile(New DownloadFileEventArgs(GetHeader(), fileId, filename))
        End Function

        Friend Function Uploadfile(ByVal folderId As Integer, ByVal filename As String) As FileTransferEventArgs
            Return fileCtrl.UploadFile(New FileTransferEventArgs(GetHeader(), folderId, filename))
        End Function

        Friend Sub ListPortals()
            View.FileListView.Items.Clear()
            Using service = Factory.GetProxy(Of WebCoreServiceClient)("CoreService")
                ' The whole PortalsOnServer reply becomes a single list item in place of the file
                ' list.
                View.FileListView.Items.Add(service.PortalsOnServer(GetHeader))
            End Using
        End Sub

        Friend Sub ShowVersion()
            ' The About dialog is shown modally inside the Using block, so the proxy stays open
            ' until the dialog closes.
            Using service = Factory.GetProxy(Of WebCoreServiceClient)("CoreService")
                About.IWebVersionLabel.Text = String.Format(STR_AboutVersionPattern, service.GetVersion(GetHeader()))
                About.ShowDialog()
            End Using
        End Sub
#End Region

#End Region
#End Region

#Region " Private Members "
        ''' <summary>
        ''' Each extension's icon is loaded once into both image lists, keyed by the extension, so
        ''' the item's image key resolves in every view mode. The file id in Tag feeds
        ''' GetSelectedFileId, and the subitems follow the column order.
        ''' </summary>
        Private Sub AddFilesToListView(ByVal files As List(Of FileInfoDataContract))
            View.FileListView.Items.Clear()
            For Each file As FileInfoDataContract In files
                If Not View.SmallImageList.Images.ContainsKey(file.Extension) Then
                    View.SmallImageList.Images.Add(file.Extension, iconCtrl.GetImageByExt(file.Extension))
                End If
                If Not View.LargeImageList.Images.ContainsKey(file.Extension) Then
                    View.LargeImageList.Images.Add(file.Extension, iconCtrl.GetImageByExt(file.Extension))
                End If
                Dim item As ListViewItem = View.FileListView.Items.Add(file.FileName, file.Extension)
                item.Tag = file.FileId
                item.SubItems.AddRange(New String() {file.Extension, file.ContentType, file.Size.ToString, file.Height.ToString, file.Width.ToString})
            Next
        End Sub

        ''' <summary>
        ''' Adds a placeholder item with no Tag and no subitems and puts it straight into label
        ''' editing; LabelEdit stays on for the list afterwards.
        ''' </summary>
        Friend Sub AddNewFolderItem()
            Dim newFolder As ListViewItem = New ListViewItem()
            newFolder.Text = STR_NewFolderDefaultName
            View.FileListView.LabelEdit = True
            View.FileListView.Items.Add(newFolder)
            newFolder.BeginEdit()
        End Sub

        ''' <summary>
        ''' Cached for the life of the process and shared by all instances; the first call fills it
        ''' with an IWebExplorer folder under My Documents.
        ''' </summary>
        Private Shared lastDownloadFolder As String = String.Empty
        Friend Function GetDownloadFolder() As String
            If String.IsNullOrEmpty(lastDownloadFolder) Then
                lastDownloadFolder = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "IWebExplorer")
            End If
            ' Runs on every call, so a folder deleted since the last call is created again;
            ' CreateDirectory does nothing when the folder already exists.
            IO.Directory.CreateDirectory(lastDownloadFolder)
            Return lastDownloadFolder
        End Function
#Region " Data Method Calls "
#Region " Setup after connection "
        ''' <summary>
        ''' Resets the tree to a lone Root node (Tag -1), then asks for Root's child folders and
        ''' files. Errors raised while starting the requests are logged and rethrown as
        ''' InvalidOperationException.
        ''' </summary>
        Friend Sub PopulateRootFolders()
            View.FolderTreeView.Nodes.Clear()
            Dim rootNode As New TreeNode()
            rootNode.Tag = -1
            rootNode.Text = "Root"
            rootNode.ImageKey = "Folder"
            View.FolderTreeView.Nodes.Add(rootNode)
            Try
                BeginGetChildFolders(rootNode)
                BeginGetFilesByFolder(-1)
            Catch ex As Exception
                My.Application.Log.WriteException(ex, TraceEventType.Error, "PopulateRootFolders")
                Throw New InvalidOperationException("Could not retrieve a list of files and folders.", ex)

            End Try
        End Sub
#End Region
#End Region

#Region " ListView Controls "
#Region " Columns, sorting "
        ''' <summary>
        ''' Rebuilds the list in ascending key order. SortedDictionary.Add throws ArgumentException
        ''' on a repeated key, so in column 0 two items with the same name stop the sort.
        ''' </summary>
        Friend Sub ReorderFileList(ByVal e As System.Windows.Forms.ColumnClickEventArgs)
            'make a new data structure to store the items in a sorted order.
            Dim tmpList As Generic.SortedDictionary(Of String, ListViewItem) = New Generic.SortedDictionary(Of String, ListViewItem)
            'Add everything into the dictionary
            For Each item As ListViewItem In View.FileListView.Items
                ' Column 0 sorts by name alone; other columns sort by subitem text, compared as
                ' strings, ascending only. An item without that subitem, such as the new folder,
                ' sorts as empty text.
                If e.Column = 0 Then
                    tmpList.Add(item.Text, item)
                Else
                    ' Example on the Size column: files a (100) and b (20) get the keys "100-a"
                    ' and "20-b", and "100-a" sorts first because the comparison is on text.
                    tmpList.Add(If(e.Column < item.SubItems.Count, item.SubItems(e.Column).Text, String.Empty) & "-" & item.Text, item) 'concatenate the item name because a dictionary cannot have the same key twice
                End If
            Next
            'Clear the listview
            View.FileListView.Items.Clear()
            'add all the items back in the sort order.
            For Each key As String In tmpList.Keys
                ' Items go back in the dictionary's key order, which is the new display order.
                View.FileListView.Items.Add(tmpList.Item(key))
            Next
        End Sub

#End Region

#Region " Tree Collapsing "
        Friend Sub ToggleFoldersVisible()
            'Change the state of Shell so linked buttons work
            Shell.FoldersToolStripMenuItem.Checked = Not (Shell.FoldersToolStripMenuItem.Checked)
            ' The menu item's state leads, and the toolbar button copies it, so the two stay in
            ' step.
            Shell.FoldersToolStripButton.Checked = Shell.FoldersToolStripMenuItem.Checked
            'Change the view.
            View.FoldersAndFilesSplitContainer.Panel1Collapsed = Not Shell.FoldersToolStripMenuItem.Checked
        End Sub
#End Region

#Region " File Transfer Panel "
        Friend Sub ToggleFileTransfersVisible()
            'change the shell settings
            Shell.FileTransfersToolStripMenuItem.Checked = Not Shell.FileTransfersToolStripMenuItem.Checked
            ' The menu item and the button each flip their own state, so they agree only if they
            ' agreed before the call.
            Shell.FileTransfersToolStripButton.Checked = Not Shell.FileTransfersToolStripButton.Checked
            'change the view settings
            View.FileTransfersSplitContainer.Panel2Collapsed = Not Shell.FileTransfersToolStripMenuItem.Checked
        End Sub
#End Region

#Region " ContextMenu "
        Friend Sub ShowFileContextMenu(ByVal position As Point)
            ' "Add Folder" is added only when the menu is empty, so repeated right-clicks do not
            ' duplicate it.
            If View.FileListContextMenuStrip.Items.Count = 0 Then
                View.FileListContextMenuStrip.Items.Add("Add Folder")
            End If
            ' The position is taken relative to the file list control.
            View.FileListContextMenuStrip.Show(View.FileListView, position)
        End Sub
#End Region

#Region " Views "
        Friend Sub SetUpListViewColumns()
            ' These columns must stay in the order of ColumnNames and of the subitems built in
            ' AddFilesToListView.
            With View.FileListView.Columns
                .Clear()
                .Add("Name")
                .Add("Extension")
                .Add("Type")
                .Add("Size")
                .Add("Height")
                .Add("Width")
            End With
            'The value for this needs to be sorted
            Me.SetView(System.Windows.Forms.View.Tile)
        End Sub

        ''' <summary>
        ''' The parameter View hides the View property, which is why the last line qualifies the
        ''' property with Me. A value outside the five known views fails a debug assertion and falls
        ''' back to Details.
        ''' </summary>
        Friend Sub SetView(ByVal View As System.Windows.Forms.View)
            'First, select the menu items that need to be checked.
            Dim selectedMenuItem As ToolStripMenuItem = Nothing
            Select Case View
                Case View.Details : selectedMenuItem = Shell.DetailsToolStripMenuItem
                Case View.LargeIcon : selectedMenuItem = Shell.LargeIconsToolStripMenuItem
                Case View.List : selectedMenuItem = Shell.ListToolStripMenuItem
                Case View.SmallIcon : selectedMenuItem = Shell.SmallIconsToolStripMenuItem
                Case View.Tile : selectedMenuItem = Shell.TileToolStripMenuItem
                Case Else
                    Debug.Fail("Unexpected View")
                    View = View.Details
                    selectedMenuItem = Shell.DetailsToolStripMenuItem
            End Select
            'this sets strip items
            For Each menuItem As ToolStripMenuItem In Shell.ListViewToolStripButton.DropDownItems
                If Object.ReferenceEquals(menuItem, selectedMenuItem) Then
                    menuItem.Checked = True
                Else : menuItem.Checked = False : End If
            Next
            'this sets the view of the listview.
            Me.View.FileListView.View = View
        End Sub


#End Region
#End Region

#Region " Status "

        ''' <summary>
        ''' Reloads the selected folder's files, or Root's files (-1) when no tree node is selected.
        ''' </summary>
        Friend Sub RefreshFiles()
            If View.FolderTreeView.SelectedNode IsNot Nothing Then
                BeginGetFilesByFolder(GetSelectedFolderId)
            Else
                BeginGetFilesByFolder(-1)
            End If
        End Sub

#Region " Shell interogation "

#End Region

        Friend Sub AddLineToStatusWindow(ByVal status As String)
            Dim strStatus As New Text.StringBuilder()
            strStatus.AppendLine(status)
            ' AppendLine adds at least a line break, so the text is never empty and Length - 1 is
            ' never negative when the caret moves to the end.
            StatusDialog.StatusTextBox.Text &= strStatus.ToString
            Debug.WriteLine(strStatus.ToString)
            StatusDialog.StatusTextBox.Select(StatusDialog.StatusTextBox.Text.Length - 1, 0)
        End Sub

        ''' <summary>
        ''' An error is logged in full, but its message box shows at most the first 400 characters.
        ''' Any non-empty status also goes to the status bar, cut to 75 characters plus "..." (a
        ''' 100-character status shows its first 75), and in full to the status window.
        ''' </summary>
        Friend Sub SetStatus(ByVal status As String, ByVal hasError As Boolean)
            If hasError Then
                'if it's an error message, log it and give the user a minimal stack trace.
                My.Application.Log.WriteEntry(status, TraceEventType.Error)
                Dim maxLength As Integer = 400
                maxLength = Math.Min(status.Length, maxLength)
                MessageBox.Show(status.Substring(0, maxLength), "An Error Occured.", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
            If Not String.IsNullOrEmpty(status) Then
                If status.Length > 75 Then
                    Shell.ToolStripStatusLabel.Text = status.Substring(0, 75) & "..."
                Else
                    Shell.ToolStripStatusLabel.Text = status
                End If
                AddLineToStatusWindow(status)
            End If
        End Sub
#End Region

#Region " Start of the Folder Tree stuff "

        Private Sub AddChildFolderNodes(ByVal node As TreeNode, ByVal folders As List(Of FolderInfoDataContract))
            ' Existing children are cleared first, so a repeated reply for the same folder
            ' replaces the children rather than adding them again.
            node.Nodes.Clear()
            If Not View.SmallImageList.Images.ContainsKey("folder") Then
                View.SmallImageList.Images.Add("folder", iconCtrl.GetImageByExt("folder"))
            End If
            If Not View.LargeImageList.Images.ContainsKey("folder") Then
                View.LargeImageList.Images.Add("folder", iconCtrl.GetImageByExt("folder"))
            End If

            ' Each child node's Tag holds its folder id, which GetTreeNodeByFolderId and
            ' BeginGetChildFolders read back.
            For Each folderInfo As FolderInfoDataContract In folders
                Dim childFolder As New TreeNode()
                childFolder.Tag = folderInfo.FolderId
                childFolder.Text = folderInfo.FolderName
                childFolder.ImageKey = "folder"
                node.Nodes.Add(childFolder)
            Next
        End Sub

#End Region

#Region " Authentication headers "

        ''' <summary>
        ''' Returns the shared header from the last SetConnection. Without one, it shows a message
        ''' and the login form and returns Nothing, which callers pass on into their requests.
        ''' </summary>
        Private Function GetHeader() As IWebAuthenticationHeader
            If header Is Nothing Then
                MessageBox.Show("No web service connection is configured.")
                LoginForm.Show()
                Return Nothing
            End If
            Return header
        End Function

#End Region
#Region " Helper Functions "

        ''' <summary>
        ''' Root and an empty selection both map to -1, the id the service calls receive for the top
        ''' level.
        ''' </summary>
        Private Function GetSelectedFolderId() As Integer
            If View.FolderTreeView.SelectedNode IsNot Nothing Then
                Return Convert.ToInt32(View.FolderTreeView.SelectedNode.Tag)
            Else
                Return -1
            End If
        End Function

        Private Function GetSelectedFileId() As Integer
            If Not View.FileListView.SelectedItems.Count = 1 Then
                MessageBox.Show("Please select only one file for this operation.")
                Return -1
            End If
            Return Convert.ToInt32(View.FileListView.SelectedItems.Item(0).Tag)
        End Function
        ''' <summary>
        ''' An item without a Tag, such as the new-folder placeholder, converts to 0.
        ''' </summary>
        Private Function GetSelectedFileIds() As List(Of Integer)
            Dim result As New List(Of Integer)
            For Each item As ListViewItem In View.FileListView.SelectedItems
                result.Add(Convert.ToInt32(item.Tag))
            Next
            Return result
        End Function

        ''' <summary>
        ''' Attempt to find a Treenode by Tag = folderId
        ''' </summary>
        ''' <param name="startingNode">The node to begin the search at (don't check this node)</param>
        ''' <param name="folderId">The folder</param>
        ''' <returns>The node or nothing(VB) if not found</returns>
        Private Function GetTreeNodeByFolderId(ByVal startingNode As TreeNode, ByVal folderId As Integer) As TreeNode
            ' Any id of -1 or below returns startingNode itself without searching, so a request
            ' for Root's children resolves to the root node passed in.
            If folderId > -1 Then
                Dim result As TreeNode = Nothing
                For Each folder As TreeNode In startingNode.Nodes
                    If Convert.ToInt32(folder.Tag) = folderId Then
                        result = folder
                        Exit For
                    ElseIf folder.Nodes.Count > 0 Then
                        ' The search goes depth first through nodes that have children, and the
                        ' first match found wins.
                        result = GetTreeNodeByFolderId(folder, folderId)
                        If Not result Is Nothing Then Exit For
                    End If
                Next
                Return result
            Else
                Return startingNode
            End If
        End Function

#End Region
#End Region
    End Class
End Namespace
