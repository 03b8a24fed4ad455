Namespace IWebCFExplorer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileManagerView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.FoldersAndFilesSplitContainer = New System.Windows.Forms.SplitContainer
        Me.FolderTreeView = New System.Windows.Forms.TreeView
        Me.FolderTreeViewContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FolderRefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.FolderDeleteFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FolderUploadFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FolderDownloadFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.FolderNewFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SmallImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.FileListView = New System.Windows.Forms.ListView
        Me.LargeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.FileListContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UploadFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.AddFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UploadBackgroundWorker = New System.ComponentModel.BackgroundWorker
        Me.DownloadBackgroundWorker = New System.ComponentModel.BackgroundWorker
        Me.FileTransfersSplitContainer = New System.Windows.Forms.SplitContainer
        Me.MainPanel = New System.Windows.Forms.Panel
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer
        Me.UploadingGroupBox = New System.Windows.Forms.GroupBox
        Me.UploadsListBox = New System.Windows.Forms.ListBox
        Me.DownloadsGroupBox = New System.Windows.Forms.GroupBox
        Me.DownloadsListBox = New System.Windows.Forms.ListBox
        Me.FoldersAndFilesSplitContainer.Panel1.SuspendLayout()
        Me.FoldersAndFilesSplitContainer.Panel2.SuspendLayout()
        Me.FoldersAndFilesSplitContainer.SuspendLayout()
        Me.FolderTreeViewContextMenuStrip.SuspendLayout()
        Me.FileListContextMenuStrip.SuspendLayout()
        Me.FileTransfersSplitContainer.Panel1.SuspendLayout()
        Me.FileTransfersSplitContainer.Panel2.SuspendLayout()
        Me.FileTransfersSplitContainer.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.UploadingGroupBox.SuspendLayout()
        Me.DownloadsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'FoldersAndFilesSplitContainer
        '
        Me.FoldersAndFilesSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FoldersAndFilesSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.FoldersAndFilesSplitContainer.Name = "FoldersAndFilesSplitContainer"
        '
        'FoldersAndFilesSplitContainer.Panel1
        '
        Me.FoldersAndFilesSplitContainer.Panel1.Controls.Add(Me.FolderTreeView)
        '
        'FoldersAndFilesSplitContainer.Panel2
        '
        Me.FoldersAndFilesSplitContainer.Panel2.Controls.Add(Me.FileListView)
        Me.FoldersAndFilesSplitContainer.Size = New System.Drawing.Size(625, 289)
        Me.FoldersAndFilesSplitContainer.SplitterDistance = 207
        Me.FoldersAndFilesSplitContainer.TabIndex = 1
        Me.FoldersAndFilesSplitContainer.Text = "SplitContainer1"
        '
        'FolderTreeView
        '
        Me.FolderTreeView.ContextMenuStrip = Me.FolderTreeViewContextMenuStrip
        Me.FolderTreeView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FolderTreeView.ImageIndex = 0
        Me.FolderTreeView.ImageList = Me.SmallImageList
        Me.FolderTreeView.Location = New System.Drawing.Point(0, 0)
        Me.FolderTreeView.Name = "FolderTreeView"
        Me.FolderTreeView.SelectedImageIndex = 0
        Me.FolderTreeView.ShowLines = False
        Me.FolderTreeView.Size = New System.Drawing.Size(207, 289)
        Me.FolderTreeView.TabIndex = 0
        '
        'FolderTreeViewContextMenuStrip
        '
        Me.FolderTreeViewContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FolderRefreshToolStripMenuItem, Me.ToolStripSeparator4, Me.FolderDeleteFilesToolStripMenuItem, Me.FolderUploadFilesToolStripMenuItem, Me.FolderDownloadFilesToolStripMenuItem, Me.ToolStripSeparator5, Me.FolderNewFolderToolStripMenuItem})
        Me.FolderTreeViewContextMenuStrip.Name = "FileListContextMenuStrip"
        Me.FolderTreeViewContextMenuStrip.Size = New System.Drawing.Size(163, 148)
        '
        'FolderRefreshToolStripMenuItem
        '
        Me.FolderRefreshToolStripMenuItem.Image = My.Resources.Resources.Refresh
        Me.FolderRefreshToolStripMenuItem.Name = "FolderRefreshToolStripMenuItem"
        Me.FolderRefreshToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.FolderRefreshToolStripMenuItem.Text = "Refresh"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(159, 6)
        '
        'FolderDeleteFilesToolStripMenuItem
        '
        Me.FolderDeleteFilesToolStripMenuItem.Enabled = False
        Me.FolderDeleteFilesToolStripMenuItem.Image = My.Resources.Resources.RecycleBin
        Me.FolderDeleteFilesToolStripMenuItem.Name = "FolderDeleteFilesToolStripMenuItem"
        Me.FolderDeleteFilesToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.FolderDeleteFilesToolStripMenuItem.Text = "Delete File(s)"
        Me.FolderDeleteFilesToolStripMenuItem.Visible = False
        '
        'FolderUploadFilesToolStripMenuItem
        '
        Me.FolderUploadFilesToolStripMenuItem.Image = My.Resources.Resources.Upload
        Me.FolderUploadFilesToolStripMenuItem.Name = "FolderUploadFilesToolStripMenuItem"
        Me.FolderUploadFilesToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.FolderUploadFilesToolStripMenuItem.Text = "Upload File(s)"
        '
        'FolderDownloadFilesToolStripMenuItem
        '
        Me.FolderDownloadFilesToolStripMenuItem.Image = My.Resources.Resources.Download
        Me.FolderDownloadFilesToolStripMenuItem.Name = "FolderDownloadFilesToolStripMenuItem"
        Me.FolderDownloadFilesToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.FolderDownloadFilesToolStripMenuItem.Text = "Download File(s)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(159, 6)
        '
        'FolderNewFolderToolStripMenuItem
        '
        Me.FolderNewFolderToolStripMenuItem.Image = My.Resources.Resources.Create
        Me.FolderNewFolderToolStripMenuItem.Name = "FolderNewFolderToolStripMenuItem"
        Me.FolderNewFolderToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.FolderNewFolderToolStripMenuItem.Text = "New Folder"
        '
        'SmallImageList
        '
        Me.SmallImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.SmallImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.SmallImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'FileListView
        '
        Me.FileListView.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.FileListView.AllowColumnReorder = True
        Me.FileListView.AllowDrop = True
        Me.FileListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileListView.FullRowSelect = True
        Me.FileListView.LargeImageList = Me.LargeImageList
        Me.FileListView.Location = New System.Drawing.Point(0, 0)
        Me.FileListView.Name = "FileListView"
        Me.FileListView.Size = New System.Drawing.Size(414, 289)
        Me.FileListView.SmallImageList = Me.SmallImageList
        Me.FileListView.TabIndex = 0
        Me.FileListView.UseCompatibleStateImageBehavior = False
        Me.FileListView.View = System.Windows.Forms.View.Details
        '
        'LargeImageList
        '
        Me.LargeImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.LargeImageList.ImageSize = New System.Drawing.Size(32, 32)
        Me.LargeImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'FileListContextMenuStrip
        '
        Me.FileListContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ToolStripSeparator3, Me.DeleteFileToolStripMenuItem, Me.UploadFileToolStripMenuItem, Me.SaveFileToolStripMenuItem, Me.ToolStripSeparator2, Me.AddFolderToolStripMenuItem, Me.ToolStripSeparator1, Me.PropertiesToolStripMenuItem})
        Me.FileListContextMenuStrip.Name = "FileListContextMenuStrip"
        Me.FileListContextMenuStrip.Size = New System.Drawing.Size(163, 154)
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Image = My.Resources.Resources.Refresh
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(159, 6)
        '
        'DeleteFileToolStripMenuItem
        '
        Me.DeleteFileToolStripMenuItem.Enabled = False
        Me.DeleteFileToolStripMenuItem.Image = My.Resources.Resources.RecycleBin
        Me.DeleteFileToolStripMenuItem.Name = "DeleteFileToolStripMenuItem"
        Me.DeleteFileToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.DeleteFileToolStripMenuItem.Text = "Delete File(s)"
        Me.DeleteFileToolStripMenuItem.Visible = False
        '
        'UploadFileToolStripMenuItem
        '
        Me.UploadFileToolStripMenuItem.Image = My.Resources.Resources.Upload
        Me.UploadFileToolStripMenuItem.Name = "UploadFileToolStripMenuItem"
        Me.UploadFileToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.UploadFileToolStripMenuItem.Text = "Upload File(s)"
        '
        'SaveFileToolStripMenuItem
        '
        Me.SaveFileToolStripMenuItem.Image = My.Resources.Resources.Download
        Me.SaveFileToolStripMenuItem.Name = "SaveFileToolStripMenuItem"
        Me.SaveFileToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.SaveFileToolStripMenuItem.Text = "Download File(s)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(159, 6)
        '
        'AddFolderToolStripMenuItem
        '
        Me.AddFolderToolStripMenuItem.Image = My.Resources.Resources.Create
        Me.AddFolderToolStripMenuItem.Name = "AddFolderToolStripMenuItem"
        Me.AddFolderToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.AddFolderToolStripMenuItem.Text = "New Folder"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(159, 6)
        '
        'PropertiesToolStripMenuItem
        '
        Me.PropertiesToolStripMenuItem.Image = My.Resources.Resources.Information
        Me.PropertiesToolStripMenuItem.Name = "PropertiesToolStripMenuItem"
        Me.PropertiesToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.PropertiesToolStripMenuItem.Text = "Properties"
        '
        'UploadBackgroundWorker
        '
        Me.UploadBackgroundWorker.WorkerReportsProgress = True
        '
        'DownloadBackgroundWorker
        '
        Me.DownloadBackgroundWorker.WorkerReportsProgress = True
        '
        'FileTransfersSplitContainer
        '
        Me.FileTransfersSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileTransfersSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.FileTransfersSplitContainer.Name = "FileTransfersSplitContainer"
        Me.FileTransfersSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'FileTransfersSplitContainer.Panel1
        '
        Me.FileTransfersSplitContainer.Panel1.Controls.Add(Me.FoldersAndFilesSplitContainer)
        '
        'FileTransfersSplitContainer.Panel2
        '
        Me.FileTransfersSplitContainer.Panel2.Controls.Add(Me.MainPanel)
        Me.FileTransfersSplitContainer.Size = New System.Drawing.Size(625, 512)
        Me.FileTransfersSplitContainer.SplitterDistance = 289
        Me.FileTransfersSplitContainer.TabIndex = 2
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.MainSplitContainer)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(625, 219)
        Me.MainPanel.TabIndex = 3
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.MainSplitContainer.Name = "MainSplitContainer"
        Me.MainSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.UploadingGroupBox)
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.Controls.Add(Me.DownloadsGroupBox)
        Me.MainSplitContainer.Size = New System.Drawing.Size(625, 219)
        Me.MainSplitContainer.SplitterDistance = 108
        Me.MainSplitContainer.TabIndex = 3
        '
        'UploadingGroupBox
        '
        Me.UploadingGroupBox.Controls.Add(Me.UploadsListBox)
        Me.UploadingGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UploadingGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.UploadingGroupBox.Name = "UploadingGroupBox"
        Me.UploadingGroupBox.Size = New System.Drawing.Size(625, 108)
        Me.UploadingGroupBox.TabIndex = 1
        Me.UploadingGroupBox.TabStop = False
        Me.UploadingGroupBox.Text = "Current Uploads:"
        '
        'UploadsListBox
        '
        Me.UploadsListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UploadsListBox.FormattingEnabled = True
        Me.UploadsListBox.Location = New System.Drawing.Point(3, 16)
        Me.UploadsListBox.Name = "UploadsListBox"
        Me.UploadsListBox.Size = New System.Drawing.Size(619, 82)
        Me.UploadsListBox.TabIndex = 0
        '
        'DownloadsGroupBox
        '
        Me.DownloadsGroupBox.Controls.Add(Me.DownloadsListBox)
        Me.DownloadsGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DownloadsGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.DownloadsGroupBox.Name = "DownloadsGroupBox"
        Me.DownloadsGroupBox.Size = New System.Drawing.Size(625, 107)
        Me.DownloadsGroupBox.TabIndex = 2
        Me.DownloadsGroupBox.TabStop = False
        Me.DownloadsGroupBox.Text = "Current Downloads:"
        '
        'DownloadsListBox
        '
        Me.DownloadsListBox.AllowDrop = True
        Me.DownloadsListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DownloadsListBox.FormattingEnabled = True
        Me.DownloadsListBox.Location = New System.Drawing.Point(3, 16)
        Me.DownloadsListBox.Name = "DownloadsListBox"
        Me.DownloadsListBox.Size = New System.Drawing.Size(619, 82)
        Me.DownloadsListBox.TabIndex = 1
        '
        'FileManagerView
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FileTransfersSplitContainer)
        Me.Name = "FileManagerView"
        Me.Size = New System.Drawing.Size(625, 512)
        Me.FoldersAndFilesSplitContainer.Panel1.ResumeLayout(False)
        Me.FoldersAndFilesSplitContainer.Panel2.ResumeLayout(False)
        Me.FoldersAndFilesSplitContainer.ResumeLayout(False)
        Me.FolderTreeViewContextMenuStrip.ResumeLayout(False)
        Me.FileListContextMenuStrip.ResumeLayout(False)
        Me.FileTransfersSplitContainer.Panel1.ResumeLayout(False)
        Me.FileTransfersSplitContainer.Panel2.ResumeLayout(False)
        Me.FileTransfersSplitContainer.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        Me.MainSplitContainer.ResumeLayout(False)
        Me.UploadingGroupBox.ResumeLayout(False)
        Me.DownloadsGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FoldersAndFilesSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents FolderTreeView As System.Windows.Forms.TreeView
    Friend WithEvents FileListView As System.Windows.Forms.ListView
    Friend WithEvents FileListContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UploadFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmallImageList As System.Windows.Forms.ImageList
    Friend WithEvents LargeImageList As System.Windows.Forms.ImageList
    Friend WithEvents SaveFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UploadBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents DownloadBackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FolderTreeViewContextMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FolderRefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FolderDeleteFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderDownloadFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderUploadFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FolderNewFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileTransfersSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents UploadingGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents UploadsListBox As System.Windows.Forms.ListBox
    Friend WithEvents DownloadsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents DownloadsListBox As System.Windows.Forms.ListBox

End Class
End Namespace
