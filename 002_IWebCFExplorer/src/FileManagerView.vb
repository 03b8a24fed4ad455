' Implements a Windows Forms file-manager view that passes folder tree, file list, menu and
' drag-drop events to a FileManagerViewPresenter, which is created in Load with MainForm and this
' form. Uploads and downloads start one new BackgroundWorker per file. Each worker's DoWork calls
' the presenter, and its RunWorkerCompleted removes the file's name from the uploads or downloads
' list box and reports status through the presenter. Folder ids come from tree node Tags and file
' ids from list item Tags, and both are converted to integers.
Imports System.ComponentModel
Imports System.IO

Namespace IWebCFExplorer
Public Class FileManagerView

    ''' <summary>
    ''' Set only in Load, so every handler below that calls it depends on Load having run first.
    ''' </summary>
    Friend WithEvents presenter As FileManagerViewPresenter

    Private Sub FileManagerView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        presenter = New FileManagerViewPresenter(MainForm, Me)

    End Sub

    Private Sub FolderTreeView_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles FolderTreeView.NodeMouseClick

        ' Starts loading the clicked node's subfolders and the files of the folder whose id is the
        ' node's Tag.
        presenter.BeginGetChildFolders(e.Node)
        presenter.BeginGetFilesByFolder(Convert.ToInt32(e.Node.Tag))

        ' Selecting the node matters because UploadFiles reads the upload target folder id from
        ' SelectedNode.
        FolderTreeView.SelectedNode = e.Node

    End Sub

    Private Sub FileListView_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles FileListView.AfterLabelEdit
        ' LabelEditEventArgs.Label is Nothing when the user cancels the edit without a change, and
        ' that value is passed on as is.
        presenter.BeginAddFolder(e.Label)
    End Sub

    Private Sub FileListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles FileListView.ColumnClick
        presenter.ReorderFileList(e)
    End Sub

    Private Sub FileListView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FileListView.MouseDown
        ' Only the right button opens the context menu, at the click point in list coordinates.
        If e.Button = MouseButtons.Right Then
            presenter.ShowFileContextMenu(e.Location)
        End If
    End Sub

    Private Sub AddFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFolderToolStripMenuItem.Click, FolderNewFolderToolStripMenuItem.Click
        presenter.AddNewFolderItem()

    End Sub

    Friend Sub UploadFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UploadFileToolStripMenuItem.Click, FolderUploadFilesToolStripMenuItem.Click
        ' This checks the form's UploadBackgroundWorker, while UploadFiles runs each file on a
        ' separate worker object.
        If Not UploadBackgroundWorker.IsBusy Then
            Dim ofd As New OpenFileDialog
            With ofd
                .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                .Filter = "All Files (*.*)|*.*"
                .CheckFileExists = True
                .CheckPathExists = True
                .Multiselect = True
            End With
            If ofd.ShowDialog(Me) = DialogResult.OK Then

                ' Copies the selected paths into a list so this path and drag-drop share
                ' UploadFiles.
                UploadFiles(New List(Of String)(ofd.FileNames))

            End If

        Else
            MessageBox.Show("Already uploading files, please wait for current files to complete and try again.", _
                            "Busy", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub FolderDownloadFilesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderDownloadFilesToolStripMenuItem.Click
        ' Selects every listed item because DownloadFiles downloads only SelectedItems, so this
        ' downloads the whole folder.
        For Each lvi As ListViewItem In FileListView.Items
            lvi.Selected = True
        Next
        DownloadFiles()
    End Sub

    Friend Sub DownloadFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveFileToolStripMenuItem.Click, FileListView.DoubleClick

        DownloadFiles()

    End Sub

    Private Sub PropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertiesToolStripMenuItem.Click

        presenter.BeginGetInfo()

    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click, FolderRefreshToolStripMenuItem.Click
        presenter.RefreshFiles()
    End Sub

    Private Sub DownloadBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles DownloadBackgroundWorker.DoWork
        ' The argument is the DownloadFileEventArgs built in DownloadFiles. Whatever
        ' presenter.DownloadFile returns becomes e.Result for the completed handler.
        Dim args As DownloadFileEventArgs = TryCast(e.Argument, DownloadFileEventArgs)
        If args IsNot Nothing Then
            e.Result = presenter.DownloadFile(args.FileId, args.FileName)
        End If
    End Sub

    Private Sub DownloadBackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles DownloadBackgroundWorker.ProgressChanged
        Dim args As FileManagerEventArgs = TryCast(e.UserState, FileManagerEventArgs)
        If args IsNot Nothing Then
            presenter.SetStatus(args.Status, args.HasError)
            ' Removes the "File saved to " prefix and keeps only the name, so it matches the list
            ' box entry; "File saved to C:\d\a.txt" gives "a.txt".
            Dim fileName As String = args.Status.Replace("File saved to ", "").Trim
            fileName = Path.GetFileName(fileName)
            DownloadsListBox.Items.Remove(fileName)
        End If
    End Sub

    Private Sub DownloadBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles DownloadBackgroundWorker.RunWorkerCompleted

        Dim args As DownloadFileEventArgs = TryCast(e.Result, DownloadFileEventArgs)
        If args IsNot Nothing Then
            presenter.SetStatus(args.Status, args.HasError)
            Dim fileName As String = args.Status.Replace("File saved to ", "").Trim
            ' Overwrites the status-derived name with the name part of the target path.
            ' Path.Combine("C:\d", "a.txt") gives back "a.txt", which is the item.Text added in
            ' DownloadFiles.
            fileName = Path.GetFileName(args.FileName)
            DownloadsListBox.Items.Remove(fileName)
        End If

    End Sub

    Private Sub UploadBackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles UploadBackgroundWorker.DoWork
        ' Expects the {folderId, fileName} array built in UploadFiles, in that order.
        Dim args As Object() = TryCast(e.Argument, Object())
        If args IsNot Nothing Then
            Dim folderid As Integer = Convert.ToInt32(args(0))
            Dim fileName As String = args(1).ToString
            e.Result = presenter.Uploadfile(folderid, fileName)
        End If
    End Sub

    Private Sub UploadBackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles UploadBackgroundWorker.ProgressChanged
        ' The cast result is used without a Nothing check, so UserState must be a
        ' FileTransferEventArgs.
        Dim args As FileTransferEventArgs = TryCast(e.UserState, FileTransferEventArgs)
        presenter.SetStatus(args.Status, args.HasError)
    End Sub

    Private Sub UploadBackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles UploadBackgroundWorker.RunWorkerCompleted
        Dim args As FileTransferEventArgs = TryCast(e.Result, FileTransferEventArgs)
        ' ListBox.Items.Remove drops only the first matching entry, so duplicate file names leave
        ' one entry per remaining upload.
        UploadsListBox.Items.Remove(Path.GetFileName(args.FileName))
        If Not args.HasError Then
            ' The file list is reloaded only after a successful upload, so the new file shows up;
            ' the status is shown in either case.
            presenter.RefreshFiles()
        End If
        presenter.SetStatus(args.Status, args.HasError)

    End Sub

    Private Sub FileListView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FileListView.DragDrop
        'Return if the items are not strings.
        Try
            ' Only FileDrop data is handled. File.Exists is False for directories and missing
            ' paths, so those are skipped.
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                Dim files As String() = TryCast(e.Data.GetData(DataFormats.FileDrop), String())

                If files IsNot Nothing Then
                    Dim validFiles As New List(Of String)
                    For Each droppedFile As String In files
                        If File.Exists(droppedFile) Then
                            validFiles.Add(droppedFile)
                        End If
                    Next

                    UploadFiles(validFiles)

                End If
            End If
        Catch ex As Exception
            ' Any exception during the drop is shown to the user instead of escaping the event.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub FileListView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FileListView.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' The effect is left unchanged for data that is not a file drop.
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub UploadFiles(ByVal fileNames As List(Of String))


        ' Stays -1 when no folder node is selected, and that value is sent with every file.
        Dim folderId As Integer = -1
        If FolderTreeView.SelectedNode IsNot Nothing Then
            folderId = Convert.ToInt32(FolderTreeView.SelectedNode.Tag)
        End If

        For Each fileName As String In fileNames

            ' The name is listed before the worker starts, and the completed handler removes it by
            ' that same name.
            UploadsListBox.Items.Add(Path.GetFileName(fileName))

            Dim fileBgw As New BackgroundWorker
            AddHandler fileBgw.DoWork, AddressOf UploadBackgroundWorker_DoWork
            AddHandler fileBgw.RunWorkerCompleted, AddressOf UploadBackgroundWorker_RunWorkerCompleted
            ' Each file gets its own worker, so uploads run at the same time. Only DoWork and
            ' RunWorkerCompleted are attached, and the completed handler runs on the UI thread
            ' that started the worker.
            fileBgw.RunWorkerAsync(New Object() {folderId, fileName})

        Next

    End Sub

    Private Sub DownloadFiles()
        If Not DownloadBackgroundWorker.IsBusy Then
            ' Presets the dialog to the presenter's download folder, and an empty selection falls
            ' back to that folder too.
            MainForm.DownloadFolderBrowserDialog.SelectedPath = presenter.GetDownloadFolder()
            If MainForm.DownloadFolderBrowserDialog.ShowDialog = DialogResult.OK Then
                Dim folder As String = MainForm.DownloadFolderBrowserDialog.SelectedPath
                If String.IsNullOrEmpty(folder) Then
                    folder = presenter.GetDownloadFolder()
                End If

                For Each item As ListViewItem In FileListView.SelectedItems

                    DownloadsListBox.Items.Add(item.Text)

                    ' As with uploads, each selected item downloads on its own worker.
                    Dim fileBgw As New BackgroundWorker
                    AddHandler fileBgw.DoWork, AddressOf DownloadBackgroundWorker_DoWork
                    AddHandler fileBgw.RunWorkerCompleted, AddressOf DownloadBackgroundWorker_RunWorkerCompleted

                    ' Int32.Parse throws if an item's Tag is not an integer string. The target
                    ' path is the chosen folder joined with the item's text, for example "C:\d"
                    ' and "a.txt" give "C:\d\a.txt".
                    Dim downloadEvent As New DownloadFileEventArgs(Nothing, Int32.Parse(item.Tag.ToString), Path.Combine(folder, item.Text))
                    fileBgw.RunWorkerAsync(downloadEvent)

                Next

            End If
        Else
            MessageBox.Show("Already downloading, please wait for current files to complete and try again.", _
                            "Busy", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

End Class
End Namespace
