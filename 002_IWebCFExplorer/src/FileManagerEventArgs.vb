' Holds the event-argument types passed between the explorer UI and FileController. Each one
' carries the caller's authentication header, a folder id, a status message and an error flag.
' Subclasses add the inputs for one operation and, for lists and file info, the result slot that
' FileController fills before raising its event. Several subclasses override Status so that, while
' no message has been set, it returns a default sentence built from the operation's own data.
Namespace IWebCFExplorer
    Public Class FileManagerEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Starts as a new header so Header is never Nothing when the parameterless constructor is
        ''' used.
        ''' </summary>
        Private headerField As IWebCF.IWebAuthenticationHeader = New IWebCF.IWebAuthenticationHeader

        Public Sub New()
        End Sub

        Public Sub New(ByVal header As IWebCF.IWebAuthenticationHeader)
            Me.Header = header
        End Sub

        Public Property Header() As IWebCF.IWebAuthenticationHeader
            Get
                Return Me.headerField
            End Get
            Set(ByVal value As IWebCF.IWebAuthenticationHeader)
                Me.headerField = value
            End Set
        End Property

        ''' <summary>
        ''' -1 means no folder was given. FolderId is read-only from outside, so subclasses set this
        ''' field in their constructors.
        ''' </summary>
        Protected folderIdField As Integer = -1
        Public ReadOnly Property FolderId() As Integer
            Get
                Return Me.folderIdField
            End Get
        End Property

        ''' <summary>
        ''' Starts empty so that the Status overrides in subclasses can treat IsNullOrEmpty as "no
        ''' message set" and return their default text.
        ''' </summary>
        Private statusField As String = String.Empty
        Public Overridable Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set(ByVal value As String)
                Me.statusField = value
            End Set
        End Property

        Private hasErrorField As Boolean = False
        Public Property HasError() As Boolean
            Get
                Return Me.hasErrorField
            End Get
            Set(ByVal value As Boolean)
                Me.hasErrorField = value
            End Set
        End Property

    End Class

    Friend Class DeleteFilesEventArgs
        Inherits FileManagerEventArgs

        Private fileNameField As String = String.Empty

        ''' <summary>
        ''' Setting the base Status to empty means the override returns the count message until a
        ''' handler stores its own text.
        ''' </summary>
        Public Sub New(ByVal header As IWebCF.IWebAuthenticationHeader, ByVal fileIds As Integer())
            Me.Header = header
            fileIdsField = fileIds
            MyBase.Status = String.Empty
        End Sub

        Private fileIdsField As Integer()

        Public ReadOnly Property FileIds() As Integer()
            Get
                Return fileIdsField
            End Get
        End Property

        Public Overrides Property Status() As String
            Get
                If String.IsNullOrEmpty(MyBase.Status) Then
                    ' For example, three ids give "3 files deleted.". fileIds must not be Nothing
                    ' when Status is read while no message is set, because Length is taken here.
                    Return String.Format("{0} files deleted.", Me.fileIdsField.Length)
                Else
                    Return MyBase.Status
                End If
            End Get
            Set(ByVal value As String)
                MyBase.Status = value
            End Set
        End Property
    End Class

    Friend Class FileTransferEventArgs
        Inherits FileManagerEventArgs

        Private fileNameField As String = String.Empty

        ''' <summary>
        ''' fileName is the local path that UploadFile opens and reads; folderId is the destination
        ''' folder sent to the service.
        ''' </summary>
        Public Sub New(ByVal header As IWebCF.IWebAuthenticationHeader, ByVal folderId As Integer, ByVal fileName As String)
            Me.Header = header
            folderIdField = folderId
            fileNameField = fileName
        End Sub

        Public ReadOnly Property FileName() As String
            Get
                Return fileNameField
            End Get
        End Property


        Public Overrides Property Status() As String
            Get
                If String.IsNullOrEmpty(MyBase.Status) Then
                    ' UploadFile always assigns Status before raising its events, so this default
                    ' appears only if a handler sets Status back to empty.
                    Return String.Format("{0} transfered.", Me.FileName)
                Else
                    Return MyBase.Status
                End If
            End Get
            Set(ByVal value As String)
                MyBase.Status = value
            End Set
        End Property
    End Class

    Friend Class DownloadFileEventArgs
        Inherits FileManagerEventArgs

        ''' <summary>
        ''' fileId identifies the remote file. fileName is the local target path that DownloadFile
        ''' writes to, creating its directory first.
        ''' </summary>
        Public Sub New(ByVal header As IWebCF.IWebAuthenticationHeader, ByVal fileId As Integer, ByVal fileName As String)
            Me.Header = header
            fileIdField = fileId
            fileNameField = fileName
        End Sub

        Private fileIdField As Integer = -1
        Public ReadOnly Property FileId() As Integer
            Get
                Return fileIdField
            End Get
        End Property

        Private fileNameField As String = String.Empty
        Public ReadOnly Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
        End Property


        ''' <summary>
        ''' Setting Status to Nothing or an empty string brings back the "&lt;name&gt; downloaded."
        ''' default instead of an empty message.
        ''' </summary>
        Public Overrides Property Status() As String
            Get
                If String.IsNullOrEmpty(MyBase.Status) Then
                    Return String.Format("{0} downloaded.", Me.FileName)
                Else
                    Return MyBase.Status
                End If
            End Get
            Set(ByVal value As String)
                MyBase.Status = value
            End Set
        End Property
    End Class

    Public Class GetFileInfoEventArgs
        Inherits FileManagerEventArgs

        ''' <summary>
        ''' No Status override here, so the message stays empty unless GetFileInfoAsync records an
        ''' error.
        ''' </summary>
        Public Sub New(ByVal header As IWebCF.IWebAuthenticationHeader, _
                       ByVal folderId As Integer, _
                       ByVal fileId As Integer)

            Me.Header = header
            folderIdField = folderId
            fileIdField = fileId
        End Sub

        Private fileField As IWebCF.FileInfoDataContract
        ''' <summary>
        ''' Nothing until GetFileInfoAsync runs; afterwards it holds either the service result or a
        ''' blank contract on failure.
        ''' </summary>
        Public Property File() As IWebCF.FileInfoDataContract
            Get
                Return Me.fileField
            End Get
            Set(ByVal value As IWebCF.FileInfoDataContract)
                Me.fileField = value
            End Set
        End Property

        Private fileIdField As Integer = -1
        Public ReadOnly Property FileId() As Integer
            Get
                Return Me.fileIdField
            End Get
        End Property
    End Class

    Public Class GetFilesEventArgs
        Inherits FileManagerEventArgs

        Public Sub New(ByVal header As IWebCF.IWebAuthenticationHeader, ByVal folderId As Integer)
            Me.folderIdField = folderId
            Me.Header = header
        End Sub

        Private filesField As List(Of IWebCF.FileInfoDataContract)


        ''' <summary>
        ''' Nothing until GetFileListAsync runs; it then holds the folder's files or an empty list
        ''' on error.
        ''' </summary>
        Public Property Files() As List(Of IWebCF.FileInfoDataContract)
            Get
                Return Me.filesField
            End Get
            Set(ByVal value As List(Of IWebCF.FileInfoDataContract))
                Me.filesField = value
            End Set
        End Property

    End Class

    Public Class GetFoldersEventArgs
        Inherits FileManagerEventArgs

        Public Sub New(ByVal header As IWebCF.IWebAuthenticationHeader, ByVal folderId As Integer)
            Me.Header = header
            Me.folderIdField = folderId
        End Sub

        Private foldersField As List(Of IWebCF.FolderInfoDataContract)

        ''' <summary>
        ''' Filled by GetFolderListAsync with the subfolders of FolderId, or with an empty list on
        ''' error.
        ''' </summary>
        Public Property Folders() As List(Of IWebCF.FolderInfoDataContract)
            Get
                Return Me.foldersField
            End Get
            Set(ByVal value As List(Of IWebCF.FolderInfoDataContract))
                Me.foldersField = value
            End Set
        End Property
    End Class

    Public Class NewFolderEventArgs
        Inherits FileManagerEventArgs

        Public Sub New(ByVal header As IWebCF.IWebAuthenticationHeader, _
                ByVal parentFolderId As Integer, _
                ByVal newFolderName As String)

            Me.Header = header
            ' The parent folder id is stored as FolderId, which AddNewFolderAsync passes to the
            ' service as the folder that will contain the new one.
            Me.folderIdField = parentFolderId
            newFolderNameField = newFolderName
        End Sub

        Private newFolderNameField As String
        Public ReadOnly Property NewFolderName() As String
            Get
                Return Me.newFolderNameField
            End Get
        End Property

        Public Overrides Property Status() As String
            Get
                If String.IsNullOrEmpty(MyBase.Status) Then
                    ' For example, a folder named "Images" gives "Images created." while no other
                    ' message is set. AddNewFolderAsync always sets its own message, so this
                    ' default is rarely seen.
                    Return String.Format("{0} created.", Me.NewFolderName)
                Else
                    Return MyBase.Status
                End If
            End Get
            Set(ByVal value As String)
                MyBase.Status = value
            End Set
        End Property
    End Class
End Namespace
