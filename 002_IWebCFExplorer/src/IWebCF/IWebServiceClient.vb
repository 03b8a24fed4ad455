' Declares the client-side WCF service contracts for four remote services: a core service, a file
' manager, a file transfer manager and a user manager. Each operation appears three times: a
' synchronous method, and a Begin/End pair marked AsyncPattern. All three forms of one operation
' carry the same Action and ReplyAction, so they send and expect identical messages. A client or
' channel built on one of these interfaces turns each call into a SOAP message whose action header
' must match what the server dispatches on. Request and response wrappers are distinct types per
' contract, even where their names differ only by a numeric suffix.
Namespace IWebCFExplorer.IWebCF


''' <summary>
''' Namespace sets the XML namespace of this contract's messages and must match the service's.
''' ConfigurationName is the contract name a client endpoint in the application configuration must
''' use to find its binding and address. GeneratedCodeAttribute marks the interface as
''' tool-generated, so regenerating it replaces hand edits.
''' </summary>
<System.ServiceModel.ServiceContractAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", ConfigurationName:="IWebCF.IWebCoreService"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
Public Interface IWebCoreService
    
    ''' <summary>
    ''' Action is a short bare string here, while ReplyAction is fully qualified. The server must
    ''' dispatch on exactly this Action, and the reply must carry exactly this ReplyAction. The
    ''' reply URI is split with &amp; _ only to keep the line short; the pieces join into one
    ''' constant with nothing between them, so edits must not add spaces.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="PortalsOnServer", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/PortalsOnServerR"& _ 
        "esponse")>  _
    Function PortalsOnServer(ByVal request As IWebRequest) As IWebResponseOf_String
    
    ''' <summary>
    ''' AsyncPattern:=True tells WCF that this Begin method and EndPortalsOnServer form one
    ''' asynchronous operation. Its Action and ReplyAction must repeat the synchronous form's
    ''' exactly, since WCF merges all of them into the same wire operation.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="PortalsOnServer", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/PortalsOnServerR"& _ 
        "esponse")>  _
    Function BeginPortalsOnServer(ByVal request As IWebRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' End methods carry no attribute; WCF pairs them with the Begin method by name. Call it with
    ''' the IAsyncResult from BeginPortalsOnServer, typically inside the callback, to get the
    ''' response or to have any fault or transport error rethrown here.
    ''' </summary>
    Function EndPortalsOnServer(ByVal result As System.IAsyncResult) As IWebResponseOf_String
    
    ''' <summary>
    ''' Uses the same short-Action style as PortalsOnServer, with the same IWebRequest wrapper going
    ''' out and IWebResponseOf_String coming back.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="GetVersion", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/GetVersionResp"& _ 
        "onse")>  _
    Function GetVersion(ByVal request As IWebRequest) As IWebResponseOf_String
    
    ''' <summary>
    ''' The asyncState argument is not sent to the server; it comes back as the IAsyncResult's
    ''' AsyncState, so the callback can recover its own context.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetVersion", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/CoreService/IWebCoreService/GetVersionResp"& _ 
        "onse")>  _
    Function BeginGetVersion(ByVal request As IWebRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' If called before the operation completes, it blocks until the reply arrives or the call
    ''' fails.
    ''' </summary>
    Function EndGetVersion(ByVal result As System.IAsyncResult) As IWebResponseOf_String
End Interface

''' <summary>
''' Unlike the other three contracts, every Action here is a full URI: this contract's namespace,
''' then the interface name, then the operation name. Each ReplyAction is that same URI with
''' Response appended.
''' </summary>
<System.ServiceModel.ServiceContractAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", ConfigurationName:="IWebCF.IWebFileManager"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
Public Interface IWebFileManager
    
    ''' <summary>
    ''' AddFolder is the only operation in this contract with a dedicated response type; every other
    ''' one replies with an IWebResponseOf_* wrapper.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/AddFolder", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/AddFolderResp"& _ 
        "onse")>  _
    Function AddFolder(ByVal request As AddFolderRequest) As AddFolderResponse
    
    ''' <summary>
    ''' Must keep the same Action and ReplyAction as AddFolder, since WCF merges the synchronous and
    ''' asynchronous forms into one operation.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/AddFolder", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/AddFolderResp"& _ 
        "onse")>  _
    Function BeginAddFolder(ByVal request As AddFolderRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' Returns AddFolderResponse. Pass only an IAsyncResult obtained from BeginAddFolder on the
    ''' same client.
    ''' </summary>
    Function EndAddFolder(ByVal result As System.IAsyncResult) As AddFolderResponse
    
    ''' <summary>
    ''' Replies with IWebResponseOf_String1, a type separate from the core contract's
    ''' IWebResponseOf_String. GetPortalSpaceUsed shares this reply type.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/CopyFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/CopyFileRespo"& _ 
        "nse")>  _
    Function CopyFile(ByVal request As CopyFileRequest) As IWebResponseOf_String1
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/CopyFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/CopyFileRespo"& _ 
        "nse")>  _
    Function BeginCopyFile(ByVal request As CopyFileRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndCopyFile(ByVal result As System.IAsyncResult) As IWebResponseOf_String1
    
    ''' <summary>
    ''' DefaultProtectedFolders, GetFilesByFolder, GetFoldersByParent and GetFolderById all take the
    ''' same FolderIdRequest; only the reply type differs among them.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DefaultProtectedFo"& _ 
        "lders", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DefaultProt"& _ 
        "ectedFoldersResponse")>  _
    Function DefaultProtectedFolders(ByVal request As FolderIdRequest) As IWebResponseOf_Boolean
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DefaultProtectedFo"& _ 
        "lders", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DefaultProt"& _ 
        "ectedFoldersResponse")>  _
    Function BeginDefaultProtectedFolders(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndDefaultProtectedFolders(ByVal result As System.IAsyncResult) As IWebResponseOf_Boolean
    
    ''' <summary>
    ''' Returns a list wrapper whose element type, FileInfoDataContract, is also what GetFileById
    ''' returns as a single item.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFilesByFolder", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFilesByFol"& _ 
        "derResponse")>  _
    Function GetFilesByFolder(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FileInfoDataContract
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFilesByFolder", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFilesByFol"& _ 
        "derResponse")>  _
    Function BeginGetFilesByFolder(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndGetFilesByFolder(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FileInfoDataContract
    
    ''' <summary>
    ''' Takes FileIdRequest1, not the FileIdRequest used by DownloadFile in the transfer contract.
    ''' They are different types and cannot stand in for each other.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFileById", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFileByIdR"& _ 
        "esponse")>  _
    Function GetFileById(ByVal request As FileIdRequest1) As IWebResponseOf_FileInfoDataContract
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFileById", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFileByIdR"& _ 
        "esponse")>  _
    Function BeginGetFileById(ByVal request As FileIdRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndGetFileById(ByVal result As System.IAsyncResult) As IWebResponseOf_FileInfoDataContract
    
    ''' <summary>
    ''' GetPortalRootFolders returns the same folder-list wrapper type, so one handler can process
    ''' both replies.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFoldersByParent", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolders"& _ 
        "ByParentResponse")>  _
    Function GetFoldersByParent(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FolderInfoDataContract
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFoldersByParent", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolders"& _ 
        "ByParentResponse")>  _
    Function BeginGetFoldersByParent(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndGetFoldersByParent(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FolderInfoDataContract
    
    ''' <summary>
    ''' Shares FolderIdRequest with the list operations but returns a wrapper around a single
    ''' FolderInfoDataContract.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolderById", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolderBy"& _ 
        "IdResponse")>  _
    Function GetFolderById(ByVal request As FolderIdRequest) As IWebResponseOf_FolderInfoDataContract
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolderById", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolderBy"& _ 
        "IdResponse")>  _
    Function BeginGetFolderById(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndGetFolderById(ByVal result As System.IAsyncResult) As IWebResponseOf_FolderInfoDataContract
    
    ''' <summary>
    ''' Takes the bare IWebRequest1 and replies with a 64-bit integer wrapper. IWebRequest1 is a
    ''' distinct type from the core contract's IWebRequest.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetMaxRequestLength", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetMaxRequest"& _ 
        "LengthResponse")>  _
    Function GetMaxRequestLength(ByVal request As IWebRequest1) As IWebResponseOf_Int64
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetMaxRequestLength", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetMaxRequest"& _ 
        "LengthResponse")>  _
    Function BeginGetMaxRequestLength(ByVal request As IWebRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndGetMaxRequestLength(ByVal result As System.IAsyncResult) As IWebResponseOf_Int64
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalRootFolders", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalRoot"& _ 
        "FoldersResponse")>  _
    Function GetPortalRootFolders(ByVal request As IWebRequest1) As IWebResponseOf_ListOf_FolderInfoDataContract
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalRootFolders", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalRoot"& _ 
        "FoldersResponse")>  _
    Function BeginGetPortalRootFolders(ByVal request As IWebRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndGetPortalRootFolders(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FolderInfoDataContract
    
    ''' <summary>
    ''' The Action literal is split inside the word Used, so the joined value ends in
    ''' GetPortalSpaceUsed. Breaking or padding either piece changes the Action, and the server
    ''' would then not recognise the call.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalSpaceUse"& _ 
        "d", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalSpace"& _ 
        "UsedResponse")>  _
    Function GetPortalSpaceUsed(ByVal request As IWebRequestOf_Boolean) As IWebResponseOf_String1
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalSpaceUse"& _ 
        "d", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalSpace"& _ 
        "UsedResponse")>  _
    Function BeginGetPortalSpaceUsed(ByVal request As IWebRequestOf_Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndGetPortalSpaceUsed(ByVal result As System.IAsyncResult) As IWebResponseOf_String1
    
    ''' <summary>
    ''' Takes IWebRequestOf_String, not the IWebRequestOf_String1 used by GetUser in the user
    ''' contract.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/IsFileTypeAllowed", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/IsFileType"& _ 
        "AllowedResponse")>  _
    Function IsFileTypeAllowed(ByVal request As IWebRequestOf_String) As IWebResponseOf_Boolean
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/IsFileTypeAllowed", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/IsFileType"& _ 
        "AllowedResponse")>  _
    Function BeginIsFileTypeAllowed(ByVal request As IWebRequestOf_String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndIsFileTypeAllowed(ByVal result As System.IAsyncResult) As IWebResponseOf_Boolean
End Interface

''' <summary>
''' Uses the short-Action style again: UploadFile and DownloadFile are sent with their bare names as
''' Action, paired with fully qualified ReplyActions under this contract's namespace.
''' </summary>
<System.ServiceModel.ServiceContractAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", ConfigurationName:="IWebCF.IWebFileTransferManager"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
Public Interface IWebFileTransferManager
    
    ''' <summary>
    ''' UploadFile has its own request and response types, unlike DownloadFile, which uses an
    ''' IWebResponseOf_* wrapper.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="UploadFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager/IWebFileTran"& _ 
        "sferManager/UploadFileResponse")>  _
    Function UploadFile(ByVal request As UploadFileRequest) As UploadFileResponse
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="UploadFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager/IWebFileTran"& _ 
        "sferManager/UploadFileResponse")>  _
    Function BeginUploadFile(ByVal request As UploadFileRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndUploadFile(ByVal result As System.IAsyncResult) As UploadFileResponse
    
    ''' <summary>
    ''' Takes FileIdRequest and replies with a wrapper named for a byte array. A large array in this
    ''' reply counts toward the client binding's maximum received message size.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="DownloadFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager/IWebFileTran"& _ 
        "sferManager/DownloadFileResponse")>  _
    Function DownloadFile(ByVal request As FileIdRequest) As IWebResponseOf_ArrayOfByte
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="DownloadFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager/IWebFileTran"& _ 
        "sferManager/DownloadFileResponse")>  _
    Function BeginDownloadFile(ByVal request As FileIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndDownloadFile(ByVal result As System.IAsyncResult) As IWebResponseOf_ArrayOfByte
End Interface

''' <summary>
''' Also uses short Actions. CreateUser replies with IWebResponseOf_String2, a third string-reply
''' type distinct from those of the core and file manager contracts.
''' </summary>
<System.ServiceModel.ServiceContractAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", ConfigurationName:="IWebCF.IWebUserManager"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
Public Interface IWebUserManager
    
    ''' <summary>
    ''' Takes IWebRequestOf_String1 and replies with a wrapper around UserInfoDataContract.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="GetUser", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager/IWebUserManager/GetUse"& _ 
        "rResponse")>  _
    Function GetUser(ByVal request As IWebRequestOf_String1) As IWebResponseOf_UserInfoDataContract
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="GetUser", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager/IWebUserManager/GetUse"& _ 
        "rResponse")>  _
    Function BeginGetUser(ByVal request As IWebRequestOf_String1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    Function EndGetUser(ByVal result As System.IAsyncResult) As IWebResponseOf_UserInfoDataContract
    
    <System.ServiceModel.OperationContractAttribute(Action:="CreateUser", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager/IWebUserManager/CreateUs"& _ 
        "erResponse")>  _
    Function CreateUser(ByVal request As CreateUserRequest) As IWebResponseOf_String2
    
    <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="CreateUser", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager/IWebUserManager/CreateUs"& _ 
        "erResponse")>  _
    Function BeginCreateUser(ByVal request As CreateUserRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    
    ''' <summary>
    ''' As with every End method here, call it once per IAsyncResult from the matching Begin. A
    ''' failed CreateUser call raises its exception from this End call, not from BeginCreateUser.
    ''' </summary>
    Function EndCreateUser(ByVal result As System.IAsyncResult) As IWebResponseOf_String2
End Interface
End Namespace
