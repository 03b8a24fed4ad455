' Stand-in for the IWebCF web services that the module serves inside a DotNetNuke site. It serves a
' folder on disk as one portal's files, checks every header against its configured user, and
' answers the operations the clients call; the others throw NotSupportedException.
Imports System.IO
Imports System.Security.Cryptography
Imports System.ServiceModel
Imports System.Text
Imports System.Web
Imports IWebCFExplorer.IWebCF

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Public Class PortalService
    Implements IWebCoreService, IWebFileManager, IWebFileTransferManager

    Public Shared Version As String = "02.01.05"

    Private ReadOnly root As String
    Private ReadOnly user As String
    Private ReadOnly password As String
    Private ReadOnly key As String
    Private ReadOnly portalId As Integer
    Private ReadOnly maxRequestLengthKB As Long
    ' Ids are handed out as paths are first listed; -1 is the root folder.
    Private ReadOnly folders As New List(Of String)
    Private ReadOnly files As New List(Of String)

    Public Sub New(ByVal root As String, ByVal user As String, ByVal password As String, ByVal key As String, ByVal portalId As Integer, ByVal maxRequestLengthKB As Long)
        Me.root = Path.GetFullPath(root)
        Me.user = user
        Me.password = password
        Me.key = key
        Me.portalId = portalId
        Me.maxRequestLengthKB = maxRequestLengthKB
    End Sub

    Private Sub Check(ByVal header As IWebAuthenticationHeader)
        If header Is Nothing Then Throw New FaultException("No authentication header.")
        Dim sent As String = HttpUtility.UrlDecode(If(header.Password, ""))
        If header.Encrypted = "True" Then
            Try
                sent = Decrypt(sent)
            Catch ex As Exception
                Throw New FaultException("Password could not be decrypted.")
            End Try
        End If
        If header.Username <> user OrElse sent <> password OrElse header.PortalID <> portalId Then
            Throw New FaultException("Invalid user name, password or portal.")
        End If
    End Sub

    ' The client's IWebEncryption: Triple DES keyed by the MD5 hash of the key, Base64 text.
    Private Function Decrypt(ByVal text As String) As String
        Using md5 As New MD5CryptoServiceProvider(), des As New TripleDESCryptoServiceProvider()
            des.Key = md5.ComputeHash(Encoding.UTF8.GetBytes(key))
            des.Mode = CipherMode.ECB
            Dim cipher() As Byte = Convert.FromBase64String(text)
            Return Encoding.UTF8.GetString(des.CreateDecryptor().TransformFinalBlock(cipher, 0, cipher.Length))
        End Using
    End Function

    Private Shared Function IdOf(ByVal list As List(Of String), ByVal fullPath As String) As Integer
        If Not list.Contains(fullPath) Then list.Add(fullPath)
        Return list.IndexOf(fullPath) + 1
    End Function

    Private Function FolderPath(ByVal folderId As Integer) As String
        If folderId = -1 Then Return root
        If folderId < 1 OrElse folderId > folders.Count OrElse Not Directory.Exists(folders(folderId - 1)) Then
            Throw New FaultException("Unknown folder id " & folderId & ".")
        End If
        Return folders(folderId - 1)
    End Function

    Private Function FilePath(ByVal fileId As Integer) As String
        If fileId < 1 OrElse fileId > files.Count OrElse Not File.Exists(files(fileId - 1)) Then
            Throw New FaultException("Unknown file id " & fileId & ".")
        End If
        Return files(fileId - 1)
    End Function

    Private Function Describe(ByVal fullPath As String) As FileInfoDataContract
        Dim info As New FileInfoDataContract()
        info.FileId = IdOf(files, fullPath)
        info.FileName = Path.GetFileName(fullPath)
        info.Extension = Path.GetExtension(fullPath).TrimStart("."c)
        info.ContentType = MimeMapping.GetMimeMapping(fullPath)
        info.Size = CInt(New FileInfo(fullPath).Length)
        info.LastModified = File.GetLastWriteTime(fullPath)
        Dim parent As String = Path.GetDirectoryName(fullPath)
        info.FolderId = If(parent = root, -1, IdOf(folders, parent))
        If info.ContentType.StartsWith("image/") Then
            Try
                Using image As Drawing.Image = Drawing.Image.FromFile(fullPath)
                    info.Height = image.Height
                    info.Width = image.Width
                End Using
            Catch ex As Exception
            End Try
        End If
        Return info
    End Function

    Public Function GetVersion(ByVal request As IWebRequest) As IWebResponseOf_String Implements IWebCoreService.GetVersion
        Check(request.Header)
        Return New IWebResponseOf_String(Version)
    End Function

    Public Function PortalsOnServer(ByVal request As IWebRequest) As IWebResponseOf_String Implements IWebCoreService.PortalsOnServer
        Check(request.Header)
        Return New IWebResponseOf_String(String.Format("{0}: {1}", portalId, Path.GetFileName(root)))
    End Function

    Public Function GetFoldersByParent(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IWebFileManager.GetFoldersByParent
        Check(request.Header)
        Dim result As New List(Of FolderInfoDataContract)
        For Each folder As String In Directory.GetDirectories(FolderPath(request.FolderID)).OrderBy(Function(f) f)
            Dim info As New FolderInfoDataContract()
            info.FolderId = IdOf(folders, folder)
            info.FolderName = Path.GetFileName(folder)
            result.Add(info)
        Next
        Return New IWebResponseOf_ListOf_FolderInfoDataContract(result)
    End Function

    Public Function GetFilesByFolder(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FileInfoDataContract Implements IWebFileManager.GetFilesByFolder
        Check(request.Header)
        Dim result As List(Of FileInfoDataContract) = Directory.GetFiles(FolderPath(request.FolderID)).OrderBy(Function(f) f).Select(AddressOf Describe).ToList()
        Return New IWebResponseOf_ListOf_FileInfoDataContract(result)
    End Function

    Public Function GetFileById(ByVal request As FileIdRequest1) As IWebResponseOf_FileInfoDataContract Implements IWebFileManager.GetFileById
        Check(request.Header)
        Return New IWebResponseOf_FileInfoDataContract(Describe(FilePath(request.FileId)))
    End Function

    Public Function GetPortalSpaceUsed(ByVal request As IWebRequestOf_Boolean) As IWebResponseOf_String1 Implements IWebFileManager.GetPortalSpaceUsed
        Check(request.Header)
        Dim used As Long = Directory.GetFiles(root, "*", SearchOption.AllDirectories).Sum(Function(f) New FileInfo(f).Length)
        Return New IWebResponseOf_String1(String.Format("{0} bytes used.", used))
    End Function

    Public Function GetMaxRequestLength(ByVal request As IWebRequest1) As IWebResponseOf_Int64 Implements IWebFileManager.GetMaxRequestLength
        Check(request.Header)
        Return New IWebResponseOf_Int64(maxRequestLengthKB)
    End Function

    Public Function AddFolder(ByVal request As AddFolderRequest) As AddFolderResponse Implements IWebFileManager.AddFolder
        Check(request.Header)
        If String.IsNullOrEmpty(request.NewFolderName) OrElse request.NewFolderName.Trim() = "" Then
            Throw New FaultException("A folder name is required.")
        End If
        Directory.CreateDirectory(Path.Combine(FolderPath(request.ParentFolderId), request.NewFolderName))
        Return New AddFolderResponse()
    End Function

    Public Function UploadFile(ByVal request As UploadFileRequest) As UploadFileResponse Implements IWebFileTransferManager.UploadFile
        Check(request.Header)
        If request.Content Is Nothing OrElse request.Content.Length > maxRequestLengthKB * 1024 Then
            Throw New FaultException("Maximum request length exceeded.")
        End If
        ' The client sends its own local path; only the last part names the file here.
        Dim name As String = request.FileName.Split("/"c, "\"c).Last()
        File.WriteAllBytes(Path.Combine(FolderPath(request.FolderId), name), request.Content)
        Return New UploadFileResponse()
    End Function

    Public Function DownloadFile(ByVal request As FileIdRequest) As IWebResponseOf_ArrayOfByte Implements IWebFileTransferManager.DownloadFile
        Check(request.Header)
        Return New IWebResponseOf_ArrayOfByte(File.ReadAllBytes(FilePath(request.FileId)))
    End Function

    Public Function IWebCoreService_BeginPortalsOnServer(ByVal request As IWebRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebCoreService.BeginPortalsOnServer
        Throw New NotSupportedException() : End Function
    Public Function IWebCoreService_EndPortalsOnServer(ByVal result As System.IAsyncResult) As IWebResponseOf_String Implements IWebCoreService.EndPortalsOnServer
        Throw New NotSupportedException() : End Function
    Public Function IWebCoreService_BeginGetVersion(ByVal request As IWebRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebCoreService.BeginGetVersion
        Throw New NotSupportedException() : End Function
    Public Function IWebCoreService_EndGetVersion(ByVal result As System.IAsyncResult) As IWebResponseOf_String Implements IWebCoreService.EndGetVersion
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_BeginAddFolder(ByVal request As AddFolderRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginAddFolder
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_EndAddFolder(ByVal result As System.IAsyncResult) As AddFolderResponse Implements IWebFileManager.EndAddFolder
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_CopyFile(ByVal request As CopyFileRequest) As IWebResponseOf_String1 Implements IWebFileManager.CopyFile
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_BeginCopyFile(ByVal request As CopyFileRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginCopyFile
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_EndCopyFile(ByVal result As System.IAsyncResult) As IWebResponseOf_String1 Implements IWebFileManager.EndCopyFile
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_DefaultProtectedFolders(ByVal request As FolderIdRequest) As IWebResponseOf_Boolean Implements IWebFileManager.DefaultProtectedFolders
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_BeginDefaultProtectedFolders(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginDefaultProtectedFolders
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_EndDefaultProtectedFolders(ByVal result As System.IAsyncResult) As IWebResponseOf_Boolean Implements IWebFileManager.EndDefaultProtectedFolders
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_BeginGetFilesByFolder(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetFilesByFolder
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_EndGetFilesByFolder(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FileInfoDataContract Implements IWebFileManager.EndGetFilesByFolder
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_BeginGetFileById(ByVal request As FileIdRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetFileById
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_EndGetFileById(ByVal result As System.IAsyncResult) As IWebResponseOf_FileInfoDataContract Implements IWebFileManager.EndGetFileById
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_BeginGetFoldersByParent(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetFoldersByParent
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_EndGetFoldersByParent(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IWebFileManager.EndGetFoldersByParent
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_GetFolderById(ByVal request As FolderIdRequest) As IWebResponseOf_FolderInfoDataContract Implements IWebFileManager.GetFolderById
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_BeginGetFolderById(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetFolderById
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_EndGetFolderById(ByVal result As System.IAsyncResult) As IWebResponseOf_FolderInfoDataContract Implements IWebFileManager.EndGetFolderById
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_BeginGetMaxRequestLength(ByVal request As IWebRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetMaxRequestLength
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_EndGetMaxRequestLength(ByVal result As System.IAsyncResult) As IWebResponseOf_Int64 Implements IWebFileManager.EndGetMaxRequestLength
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_GetPortalRootFolders(ByVal request As IWebRequest1) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IWebFileManager.GetPortalRootFolders
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_BeginGetPortalRootFolders(ByVal request As IWebRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetPortalRootFolders
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_EndGetPortalRootFolders(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IWebFileManager.EndGetPortalRootFolders
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_BeginGetPortalSpaceUsed(ByVal request As IWebRequestOf_Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetPortalSpaceUsed
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_EndGetPortalSpaceUsed(ByVal result As System.IAsyncResult) As IWebResponseOf_String1 Implements IWebFileManager.EndGetPortalSpaceUsed
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_IsFileTypeAllowed(ByVal request As IWebRequestOf_String) As IWebResponseOf_Boolean Implements IWebFileManager.IsFileTypeAllowed
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_BeginIsFileTypeAllowed(ByVal request As IWebRequestOf_String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginIsFileTypeAllowed
        Throw New NotSupportedException() : End Function
    Public Function IWebFileManager_EndIsFileTypeAllowed(ByVal result As System.IAsyncResult) As IWebResponseOf_Boolean Implements IWebFileManager.EndIsFileTypeAllowed
        Throw New NotSupportedException() : End Function
    Public Function IWebFileTransferManager_BeginUploadFile(ByVal request As UploadFileRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileTransferManager.BeginUploadFile
        Throw New NotSupportedException() : End Function
    Public Function IWebFileTransferManager_EndUploadFile(ByVal result As System.IAsyncResult) As UploadFileResponse Implements IWebFileTransferManager.EndUploadFile
        Throw New NotSupportedException() : End Function
    Public Function IWebFileTransferManager_BeginDownloadFile(ByVal request As FileIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileTransferManager.BeginDownloadFile
        Throw New NotSupportedException() : End Function
    Public Function IWebFileTransferManager_EndDownloadFile(ByVal result As System.IAsyncResult) As IWebResponseOf_ArrayOfByte Implements IWebFileTransferManager.EndDownloadFile
        Throw New NotSupportedException() : End Function
End Class
