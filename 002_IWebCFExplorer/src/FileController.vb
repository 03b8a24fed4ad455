' Wraps the remote file manager and file transfer services for the explorer. Each operation takes
' an event-args object, runs the service call on the calling thread, and writes the outcome into
' that object's Status and HasError instead of throwing. It then raises the matching event with
' the same object. Every call goes through one ProxyFactory, built lazily from the login form's
' protocol choice and address. A new proxy is opened and disposed per call. Downloads and uploads
' also raise a "-ing" event before the transfer starts, and they return the args so a caller can
' read the result directly.
Imports System.Net
Imports System.IO
Imports DotNetNuke.Modules.IWebCF.Client

Namespace IWebCFExplorer
    Public Class FileController

        Private _factory As ProxyFactory

        ''' <summary>
        ''' Built on first access from the login form's HTTPS option and address text, then cached.
        ''' Editing the login form afterwards does not change the endpoint used by this controller.
        ''' </summary>
        Public ReadOnly Property Factory() As ProxyFactory
            Get
                If _factory Is Nothing Then
                    _factory = New ProxyFactory(LoginForm.HttpsRadioButton.Checked, LoginForm.AddressTextBox.Text)
                End If
                Return _factory
            End Get
        End Property

        Friend Event FolderCreated As EventHandler(Of NewFolderEventArgs)
        Friend Event FilesDeleting As EventHandler(Of DeleteFilesEventArgs)
        Friend Event FilesDeleted As EventHandler(Of DeleteFilesEventArgs)
        Friend Event FileInfoReceived As EventHandler(Of GetFileInfoEventArgs)
        Friend Event FileDownloaded As EventHandler(Of DownloadFileEventArgs)
        Friend Event FileDownloading As EventHandler(Of DownloadFileEventArgs)
        Friend Event FileUploaded As EventHandler(Of FileTransferEventArgs)
        Friend Event FileUploading As EventHandler(Of FileTransferEventArgs)
        Friend Event FolderListReceived As EventHandler(Of GetFoldersEventArgs)
        Friend Event FileListReceived As EventHandler(Of GetFilesEventArgs)

        Friend Sub AddNewFolderAsync(ByVal args As NewFolderEventArgs)
            Try
                ' The proxy is disposed when the Using block ends, so each folder creation gets a
                ' fresh connection.
                Using wfm As IWebCF.WebFileManagerClient = Factory.GetProxy(Of IWebCF.WebFileManagerClient)("IWebFileManager")
                    wfm.AddFolder(args.Header, args.NewFolderName, args.FolderId)
                End Using
                ' HasError is only set on failure; on success it keeps its default of False from
                ' FileManagerEventArgs.
                args.Status = args.NewFolderName & " was created."
            Catch ex As Exception
                args.HasError = True
                args.Status = ex.Message
            End Try

            RaiseEvent FolderCreated(Me, args)
        End Sub

        ''' <summary>
        ''' Handlers of FileDownloading see the "Downloading ..." status before any network work
        ''' starts. The same args object is completed, raised again through FileDownloaded, and
        ''' returned.
        ''' </summary>
        Friend Function DownloadFile(ByVal args As DownloadFileEventArgs) As DownloadFileEventArgs
            args.Status = String.Format("Downloading {0}", args.FileName)

            RaiseEvent FileDownloading(Me, args)
            Try
                Dim fileBytes() As Byte
                Using wftm As IWebCF.WebFileTransferManagerClient = Factory.GetProxy(Of IWebCF.WebFileTransferManagerClient)("IWebFileTransferManager")

                    fileBytes = wftm.DownloadFile(args.Header, args.FileId)
                    ' An empty reply is turned into an IOException so it takes the same error path
                    ' as a service or disk failure: the message goes into Status and HasError
                    ' becomes True.
                    If Not (fileBytes Is Nothing) Then
                        ' args.FileName is a local path; its parent directory is created first so
                        ' WriteAllBytes can succeed in a folder that does not exist yet.
                        System.IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(args.FileName))
                        File.WriteAllBytes(args.FileName, fileBytes)
                    Else
                        Throw New IOException(String.Format("No data was received for {0}", args.FileName))
                    End If
                End Using
                args.Status = String.Format("File saved to {0}", args.FileName)
                args.HasError = False
            Catch ex As Exception
                args.Status = ex.Message
                args.HasError = True
            End Try

            RaiseEvent FileDownloaded(Me, args)
            Return args
        End Function

        Friend Sub GetFileListAsync(ByVal args As GetFilesEventArgs)
            Try
                Using wfm As IWebCF.WebFileManagerClient = Factory.GetProxy(Of IWebCF.WebFileManagerClient)("IWebFileManager")
                    args.Files = wfm.GetFilesByFolder(args.Header, args.FolderId)
                    ' The status joins the file count with the text returned by
                    ' GetPortalSpaceUsed. For example, 12 files gives "12 Files. " followed by
                    ' that text.
                    args.Status = String.Format("{0} Files. {1}", _
                                                args.Files.Count, _
                                                wfm.GetPortalSpaceUsed(args.Header, True))
                End Using
                args.HasError = False
            Catch ex As Exception
                args.HasError = True
                args.Status = ex.Message
                ' On failure an empty list replaces Files, so FileListReceived handlers can
                ' enumerate it without a null check.
                args.Files = New List(Of IWebCF.FileInfoDataContract)
            End Try

            RaiseEvent FileListReceived(Me, args)
        End Sub

        Friend Sub GetFolderListAsync(ByVal args As GetFoldersEventArgs)
            Try
                Using wfm As IWebCF.WebFileManagerClient = Factory.GetProxy(Of IWebCF.WebFileManagerClient)("IWebFileManager")
                    args.Folders = wfm.GetFoldersByParent(args.Header, args.FolderId)
                    args.Status = String.Format("{0} subfolders. {1}", _
                                                args.Folders.Count, _
                                                wfm.GetPortalSpaceUsed(args.Header, True))
                    args.HasError = False
                End Using
            Catch ex As Exception
                args.HasError = True
                args.Status = ex.Message
                ' As with the file list, an empty list is supplied on failure so handlers never
                ' get Nothing for Folders.
                args.Folders = New List(Of IWebCF.FolderInfoDataContract)
            End Try

            RaiseEvent FolderListReceived(Me, args)
        End Sub

        Friend Sub GetFileInfoAsync(ByVal args As GetFileInfoEventArgs)
            Try
                Using wfm As IWebCF.WebFileManagerClient = Factory.GetProxy(Of IWebCF.WebFileManagerClient)("IWebFileManager")
                    Dim file As IWebCF.FileInfoDataContract = wfm.GetFileById(args.Header, args.FileId)
                    args.File = file
                End Using
            Catch ex As Exception
                ' A blank contract is stored on failure so handlers reading args.File do not get
                ' Nothing. HasError is the only way to tell it apart from a real result.
                args.File = New IWebCF.FileInfoDataContract
                args.HasError = True
                args.Status = ex.Message
            End Try

            RaiseEvent FileInfoReceived(Me, args)
        End Sub

        Friend Function UploadFile(ByVal args As FileTransferEventArgs) As FileTransferEventArgs
            args.Status = String.Format("Uploading {0}", args.FileName)

            RaiseEvent FileUploading(Me, args)

            Try
                ' Opening the stream first makes a missing or unreadable local file fail before
                ' any service call; that exception lands in the general Catch below.
                Using fs As New FileStream(args.FileName, FileMode.Open, FileAccess.Read)
                    Using wfm As IWebCF.WebFileManagerClient = Factory.GetProxy(Of IWebCF.WebFileManagerClient)("IWebFileManager")

                        ' The limit is compared against the file size in KB and is divided by 1024
                        ' again for the MB message, so it is treated as kilobytes. For example, a
                        ' 5,242,880-byte file is 5120 KB; with a limit of 4096 the check fails and
                        ' the message reads "4.00MB".
                        Dim requestLength As Long = wfm.GetMaxRequestLength(args.Header)
                        Dim fileSize As Double = New IO.FileInfo(args.FileName).Length / 1024
                        If fileSize > requestLength Then
                            args.Status = "File too large maximum request length is: " & (requestLength / 1024).ToString("0.00") & "MB"
                            args.HasError = True
                        Else
                            ' The whole file is read into memory and sent in one request, which is
                            ' why the size check above runs first.
                            Dim fileBytes() As Byte = System.IO.File.ReadAllBytes(args.FileName)

                            ' Service call.
                            Using wftm As IWebCF.WebFileTransferManagerClient = Factory.GetProxy(Of IWebCF.WebFileTransferManagerClient)("IWebFileTransferManager")

                                wftm.UploadFile(args.Header, fileBytes, args.FileName, args.FolderId)
                            End Using
                            args.HasError = False
                            args.Status = String.Format("Uploaded {0}", args.FileName)
                        End If
                    End Using
                End Using
            Catch ex As WebException
                ' Transport failures are turned into short user-facing messages. Any status not
                ' listed falls back to the enum name.
                Select Case ex.Status
                    Case WebExceptionStatus.ProtocolError, WebExceptionStatus.MessageLengthLimitExceeded
                        args.Status = String.Format("File {0} may have exceeded the maxium request length.", _
                                                    args.FileName)
                    Case WebExceptionStatus.SecureChannelFailure
                        args.Status = "Could not establish SSL connection."
                    Case WebExceptionStatus.Timeout
                        args.Status = String.Format("The request for file {0} has timed out.", args.FileName)
                    Case WebExceptionStatus.ConnectionClosed
                        args.Status = "Connection closed."
                    Case Else
                        args.Status = ex.Status.ToString
                End Select
                args.HasError = True
                ' Only WebExceptions are written to the application log; other exceptions just set
                ' the status.
                My.Application.Log.WriteException(ex, _
                                                   TraceEventType.Error, _
                                                   "During uploading of " & args.FileName)
            Catch ex As Exception
                args.HasError = True
                args.Status = ex.Message
            End Try

            RaiseEvent FileUploaded(Me, args)

            Return args
        End Function

        Private Sub FileController_FilesDeleted(ByVal sender As Object, ByVal e As IWebCFExplorer.DeleteFilesEventArgs) Handles Me.FilesDeleted

        End Sub
    End Class
End Namespace
