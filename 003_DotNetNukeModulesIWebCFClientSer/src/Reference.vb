
''' <summary>
''' Declares the client-side WCF service contracts for three remote services: folder and file
''' queries, file upload and download, and user lookup and creation. Each operation sends one
''' request message object and gets back one response object, and the IWebResponseOf_ types wrap the
''' payload, such as a list, a Boolean, a string or a byte array. Each interface's ServiceContract
''' namespace and ConfigurationName link it to its own client endpoint entry in configuration. The
''' Action and ReplyAction strings on each OperationContract are the values the SOAP messages carry,
''' so they must match what the service expects exactly.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", ConfigurationName:="Service.IWebFileManager")>  _
Public Interface IWebFileManager
    
    ''' <summary>
    ''' Action and ReplyAction are built by joining string pieces with &amp;, so the line breaks
    ''' fall outside the URI and the message header carries one unbroken value. Editing one piece
    ''' changes the action the service must match. This is the only operation in this contract whose
    ''' request and response are both dedicated types rather than shared wrappers.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/AddFolder", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/AddFolderResp"& _ 
        "onse")>  _
    Function AddFolder(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.AddFolderRequest) As DotNetNuke.Modules.IWebCF.Client.Service.AddFolderResponse
    
    ''' <summary>
    ''' Returns IWebResponseOf_String1, the same response type as GetPortalSpaceUsed, so a change to
    ''' that type affects both operations.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/CopyFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/CopyFileRes"& _ 
        "ponse")>  _
    Function CopyFile(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.CopyFileRequest) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_String1
    
    ''' <summary>
    ''' Takes FolderIdRequest, which it shares with GetFilesByFolder, GetFoldersByParent and
    ''' GetFolderById. The Boolean result comes back inside IWebResponseOf_Boolean, the same wrapper
    ''' IsFileTypeAllowed returns.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DefaultProt"& _ 
        "ectedFolders", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/DefaultProtectedF"& _ 
        "oldersResponse")>  _
    Function DefaultProtectedFolders(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.FolderIdRequest) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_Boolean
    
    ''' <summary>
    ''' The folder's files arrive as a list of FileInfoDataContract inside a response wrapper, not
    ''' as a bare collection.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFilesBy"& _ 
        "Folder", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFilesByFolderRespons"& _ 
        "e")>  _
    Function GetFilesByFolder(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.FolderIdRequest) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_ListOf_FileInfoDataContract
    
    ''' <summary>
    ''' Uses FileIdRequest1, a different type from the FileIdRequest that DownloadFile takes, so the
    ''' two requests cannot be swapped.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFileById"& _ 
        "", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFileByIdResponse")>  _
    Function GetFileById(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.FileIdRequest1) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_FileInfoDataContract
    
    ''' <summary>
    ''' Returns child folders in the same list wrapper as GetPortalRootFolders, so the same handling
    ''' code can serve both results.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFoldersB"& _ 
        "yParent", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFoldersByParentRes"& _ 
        "ponse")>  _
    Function GetFoldersByParent(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.FolderIdRequest) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_ListOf_FolderInfoDataContract
    
    ''' <summary>
    ''' Uses the same FolderIdRequest as the list operations but returns a single
    ''' FolderInfoDataContract wrapper instead of a list.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolderB"& _ 
        "yId", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetFolderByIdResponse")>  _
    Function GetFolderById(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.FolderIdRequest) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_FolderInfoDataContract
    
    ''' <summary>
    ''' Takes the plain IWebRequest1, which carries no operation-specific argument type, and returns
    ''' its value as an Int64.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetMaxRequ"& _ 
        "estLength", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetMaxRequestLengthR"& _ 
        "esponse")>  _
    Function GetMaxRequestLength(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.IWebRequest1) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_Int64
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalR"& _ 
        "ootFolders", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalRootFolder"& _ 
        "sResponse")>  _
    Function GetPortalRootFolders(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.IWebRequest1) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_ListOf_FolderInfoDataContract
    
    ''' <summary>
    ''' The request wraps a Boolean argument, and the result comes back as a string rather than a
    ''' number, so callers that need arithmetic must parse it.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalS"& _ 
        "paceUsed", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/GetPortalSpaceUsedRes"& _ 
        "ponse")>  _
    Function GetPortalSpaceUsed(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.IWebRequestOf_Boolean) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_String1
    
    ''' <summary>
    ''' The value to check is sent as a string through IWebRequestOf_String, which is a different
    ''' type from the IWebRequestOf_String1 that GetUser takes.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/IsFileType"& _ 
        "Allowed", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager/IWebFileManager/IsFileTypeAllowedRespo"& _ 
        "nse")>  _
    Function IsFileTypeAllowed(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.IWebRequestOf_String) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_Boolean
End Interface

''' <summary>
''' Separate contract with its own namespace and ConfigurationName, so it needs its own endpoint
''' entry. Its Action values are bare operation names while its ReplyAction values are full URIs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", ConfigurationName:="Service.IWebFileTransferManager")>  _
Public Interface IWebFileTransferManager
    
    ''' <summary>
    ''' Request messages for this operation carry just the bare action value, which the service must
    ''' match as written.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="UploadFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager/IWebFileTransferManager/UploadFileResponse")>  _
    Function UploadFile(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.UploadFileRequest) As DotNetNuke.Modules.IWebCF.Client.Service.UploadFileResponse
    
    ''' <summary>
    ''' The file content comes back as a byte array inside the response wrapper, so the whole file
    ''' travels in one reply message.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="DownloadFile", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager/IWebFileTransferManager/DownloadFileResponse")>  _
    Function DownloadFile(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.FileIdRequest) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_ArrayOfByte
End Interface

''' <summary>
''' User contract, with its own endpoint configuration name and the same pattern of bare actions and
''' full-URI replies.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", ConfigurationName:="Service.IWebUserManager")>  _
Public Interface IWebUserManager
    
    ''' <summary>
    ''' Sends a string argument through IWebRequestOf_String1 and receives the user inside an
    ''' IWebResponseOf_UserInfoDataContract wrapper.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="GetUser", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager/IWebUserManager/GetUserResponse")>  _
    Function GetUser(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.IWebRequestOf_String1) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_UserInfoDataContract
    
    ''' <summary>
    ''' Returns IWebResponseOf_String2, a string-response type distinct from the
    ''' IWebResponseOf_String1 that the file contract uses.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="CreateUser", ReplyAction:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager/IWebUserManager/CreateUserResponse")>  _
    Function CreateUser(ByVal request As DotNetNuke.Modules.IWebCF.Client.Service.CreateUserRequest) As DotNetNuke.Modules.IWebCF.Client.Service.IWebResponseOf_String2
End Interface
