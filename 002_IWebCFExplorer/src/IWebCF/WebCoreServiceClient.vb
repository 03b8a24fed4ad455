' Gives callers three ways to run two remote operations through a WCF client proxy: a blocking
' call, a Begin/End pair, and an event-based Async call. Each caller-facing overload wraps the
' authentication header in a fresh IWebRequest, casts Me to the contract to reach the explicit
' implementation that talks to MyBase.Channel, and returns the Value of the string response
' wrapper. On the event path, XAsync caches three delegates and hands them to
' ClientBase.InvokeAsync. InvokeAsync runs OnBeginX, then OnEndX, which packs the string into a
' one-element array, then posts OnXCompleted to raise the Completed event. The file also declares
' message contracts, where requests carry the header as a message header and response wrappers
' hold one Value. It also declares completed-event argument types that read their result from
' element 0 of a results array.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.ServiceModel
Imports System.Collections.Generic
Imports DotNetNuke.Modules.IWebCF.Client

Namespace IWebCFExplorer.IWebCF
    ''' <summary>
    ''' Proxy that both inherits ClientBase and implements the contract. The caller-facing overloads
    ''' can therefore cast Me to the interface and reach the implementing members, which forward
    ''' unchanged to MyBase.Channel. DebuggerStepThrough makes the debugger step over these members,
    ''' so breakpoints belong in the calling code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class WebCoreServiceClient
        Inherits System.ServiceModel.ClientBase(Of IWebCFExplorer.IWebCF.IWebCoreService)
        Implements IWebCFExplorer.IWebCF.IWebCoreService
        
        ''' <summary>
        ''' Cached BeginOperationDelegate for PortalsOnServerAsync. It is Nothing until the first
        ''' Async call on this instance and is then reused for every later call, so no new delegate
        ''' is allocated per request.
        ''' </summary>
        Private onBeginPortalsOnServerDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' Cached end adapter. Its Object array becomes e.Results in the completion callback, and
        ''' the event arguments later read element 0 of that array.
        ''' </summary>
        Private onEndPortalsOnServerDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Completion callback that ClientBase.InvokeAsync posts through the AsyncOperation it
        ''' creates. In a UI application this means the Completed event is raised on the thread that
        ''' started the call.
        ''' </summary>
        Private onPortalsOnServerCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The GetVersion triple mirrors the PortalsOnServer one. Keeping separate fields lets both
        ''' operations be in flight at once without sharing delegates.
        ''' </summary>
        Private onBeginGetVersionDelegate As BeginOperationDelegate
        
        Private onEndGetVersionDelegate As EndOperationDelegate
        
        Private onGetVersionCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The base resolves the endpoint for this contract from the application configuration, so
        ''' a matching client endpoint must exist there.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Uses the configuration endpoint element with this name, which lets one application hold
        ''' several endpoints for the same contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviours from the named configuration endpoint but replaces its
        ''' address with this URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but an EndpointAddress object can also carry identity and
        ''' address headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file: the binding and address supplied in code fully define the
        ''' endpoint.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised only from OnPortalsOnServerCompleted, after an Async call finishes, fails or is
        ''' cancelled. The arguments wrap the results array whose element 0 is the returned string.
        ''' </summary>
        Public Event PortalsOnServerCompleted As System.EventHandler(Of PortalsOnServerCompletedEventArgs)
        
        ''' <summary>
        ''' GetVersion counterpart of PortalsOnServerCompleted, fed from the results array built by
        ''' OnEndGetVersion.
        ''' </summary>
        Public Event GetVersionCompleted As System.EventHandler(Of GetVersionCompletedEventArgs)
        
        ''' <summary>
        ''' Contract member that sends the whole request message and returns the raw response
        ''' wrapper. EditorBrowsable Advanced hides it from normal completion lists, so callers use
        ''' the header-based overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IWebCF_IWebCoreService_PortalsOnServer(ByVal request As IWebRequest) As IWebResponseOf_String Implements IWebCFExplorer.IWebCF.IWebCoreService.PortalsOnServer
            Return MyBase.Channel.PortalsOnServer(request)
        End Function
        
        ''' <summary>
        ''' Blocking call that builds the request from the header alone, waits for the reply and
        ''' returns its Value. For example, a reply whose wrapper holds Value "a" returns "a".
        ''' Communication errors and faults from the channel propagate to the caller.
        ''' </summary>
        Public Function PortalsOnServer(ByVal Header As IWebAuthenticationHeader) As String
            Dim inValue As IWebRequest = New IWebRequest()
            inValue.Header = Header
            ' The cast is required because the member implementing the contract has a different
            ' name. Calling it by interface member name routes to that member rather than to this
            ' overload.
            Dim retVal As IWebResponseOf_String = CType(Me,IWebCFExplorer.IWebCF.IWebCoreService).PortalsOnServer(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Starts the asynchronous channel call. The callback and asyncState pass through
        ''' untouched, so the callback sees the state supplied here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IWebCF_IWebCoreService_BeginPortalsOnServer(ByVal request As IWebRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebCFExplorer.IWebCF.IWebCoreService.BeginPortalsOnServer
            Return MyBase.Channel.BeginPortalsOnServer(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the request from the header and starts the call. The returned IAsyncResult must
        ''' later be passed to EndPortalsOnServer to obtain the string or the exception.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginPortalsOnServer(ByVal Header As IWebAuthenticationHeader, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As IWebRequest = New IWebRequest()
            inValue.Header = Header
            Return CType(Me,IWebCFExplorer.IWebCF.IWebCoreService).BeginPortalsOnServer(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the channel call for this IAsyncResult and returns the raw wrapper. Errors
        ''' raised during the call surface here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IWebCF_IWebCoreService_EndPortalsOnServer(ByVal result As System.IAsyncResult) As IWebResponseOf_String Implements IWebCFExplorer.IWebCF.IWebCoreService.EndPortalsOnServer
            Return MyBase.Channel.EndPortalsOnServer(result)
        End Function
        
        ''' <summary>
        ''' Unwraps the response so that the Begin/End pair exchanges a plain string, matching the
        ''' blocking overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndPortalsOnServer(ByVal result As System.IAsyncResult) As String
            Dim retVal As IWebResponseOf_String = CType(Me,IWebCFExplorer.IWebCF.IWebCoreService).EndPortalsOnServer(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Adapter with the BeginOperationDelegate shape. InvokeAsync passes back the array built
        ''' in PortalsOnServerAsync, so inValues(0) must be the header; changing that array's order
        ''' or length breaks this cast.
        ''' </summary>
        Private Function OnBeginPortalsOnServer(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Return Me.BeginPortalsOnServer(Header, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Adapter with the EndOperationDelegate shape. The single string is placed at index 0
        ''' because the completed event arguments read that position.
        ''' </summary>
        Private Function OnEndPortalsOnServer(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndPortalsOnServer(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs through the posted SendOrPostCallback. If nobody has subscribed, the outcome,
        ''' including any error, is dropped without notice.
        ''' </summary>
        Private Sub OnPortalsOnServerCompleted(ByVal state As Object)
            ' PortalsOnServerCompletedEvent is the hidden delegate field Visual Basic creates for
            ' the event. Testing it skips building arguments when there are no handlers.
            If (Not (Me.PortalsOnServerCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebCFExplorer.IWebCF.IWebCoreService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IWebCFExplorer.IWebCF.IWebCoreService).InvokeAsyncCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied from the base completion
                ' arguments unchanged, so handlers receive both the outcome and the caller's
                ' state.
                RaiseEvent PortalsOnServerCompleted(Me, New PortalsOnServerCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload that starts the call with Nothing as user state, so concurrent
        ''' calls through it cannot be told apart in the event.
        ''' </summary>
        Public Overloads Sub PortalsOnServerAsync(ByVal Header As IWebAuthenticationHeader)
            Me.PortalsOnServerAsync(Header, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once; the outcome arrives only through PortalsOnServerCompleted. The
        ''' userState is handed back in the event arguments, which lets one handler distinguish
        ''' several calls on the same proxy. The delegates are created on first use and kept for
        ''' later calls.
        ''' </summary>
        Public Overloads Sub PortalsOnServerAsync(ByVal Header As IWebAuthenticationHeader, ByVal userState As Object)
            If (Me.onBeginPortalsOnServerDelegate Is Nothing) Then
                Me.onBeginPortalsOnServerDelegate = AddressOf Me.OnBeginPortalsOnServer
            End If
            If (Me.onEndPortalsOnServerDelegate Is Nothing) Then
                Me.onEndPortalsOnServerDelegate = AddressOf Me.OnEndPortalsOnServer
            End If
            If (Me.onPortalsOnServerCompletedDelegate Is Nothing) Then
                Me.onPortalsOnServerCompletedDelegate = AddressOf Me.OnPortalsOnServerCompleted
            End If
            ' The header goes into a one-element array, which is exactly what
            ' OnBeginPortalsOnServer unpacks at index 0.
            MyBase.InvokeAsync(Me.onBeginPortalsOnServerDelegate, New Object() {Header}, Me.onEndPortalsOnServerDelegate, Me.onPortalsOnServerCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Contract member for GetVersion. It forwards the request message unchanged to the
        ''' channel, as the PortalsOnServer member does.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IWebCF_IWebCoreService_GetVersion(ByVal request As IWebRequest) As IWebResponseOf_String Implements IWebCFExplorer.IWebCF.IWebCoreService.GetVersion
            Return MyBase.Channel.GetVersion(request)
        End Function
        
        ''' <summary>
        ''' Blocking GetVersion. It builds the header-only request, casts to the contract to reach
        ''' the implementing member, and returns the wrapper's Value.
        ''' </summary>
        Public Function GetVersion(ByVal Header As IWebAuthenticationHeader) As String
            Dim inValue As IWebRequest = New IWebRequest()
            inValue.Header = Header
            Dim retVal As IWebResponseOf_String = CType(Me,IWebCFExplorer.IWebCF.IWebCoreService).GetVersion(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Starts GetVersion on the channel, passing callback and state through unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IWebCF_IWebCoreService_BeginGetVersion(ByVal request As IWebRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebCFExplorer.IWebCF.IWebCoreService.BeginGetVersion
            Return MyBase.Channel.BeginGetVersion(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Header-based Begin for GetVersion. The result must be completed with EndGetVersion.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetVersion(ByVal Header As IWebAuthenticationHeader, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As IWebRequest = New IWebRequest()
            inValue.Header = Header
            Return CType(Me,IWebCFExplorer.IWebCF.IWebCoreService).BeginGetVersion(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the channel call and returns the raw string wrapper, surfacing any error from
        ''' the call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IWebCF_IWebCoreService_EndGetVersion(ByVal result As System.IAsyncResult) As IWebResponseOf_String Implements IWebCFExplorer.IWebCF.IWebCoreService.EndGetVersion
            Return MyBase.Channel.EndGetVersion(result)
        End Function
        
        ''' <summary>
        ''' Unwraps Value so the Begin/End pair yields a plain string.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetVersion(ByVal result As System.IAsyncResult) As String
            Dim retVal As IWebResponseOf_String = CType(Me,IWebCFExplorer.IWebCF.IWebCoreService).EndGetVersion(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Begin adapter for InvokeAsync that reads the header from index 0 of the array built in
        ''' GetVersionAsync.
        ''' </summary>
        Private Function OnBeginGetVersion(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Return Me.BeginGetVersion(Header, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End adapter that places the returned string at index 0 of the results array.
        ''' </summary>
        Private Function OnEndGetVersion(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndGetVersion(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises GetVersionCompleted only when a handler is attached; otherwise the result and any
        ''' error are discarded.
        ''' </summary>
        Private Sub OnGetVersionCompleted(ByVal state As Object)
            If (Not (Me.GetVersionCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebCFExplorer.IWebCF.IWebCoreService).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IWebCFExplorer.IWebCF.IWebCoreService).InvokeAsyncCompletedEventArgs)
                ' Error, Cancelled and UserState are copied from the base completion arguments, as
                ' for PortalsOnServer.
                RaiseEvent GetVersionCompleted(Me, New GetVersionCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts GetVersion with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub GetVersionAsync(ByVal Header As IWebAuthenticationHeader)
            Me.GetVersionAsync(Header, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the three GetVersion delegates on first use, then starts the call and returns
        ''' immediately.
        ''' </summary>
        Public Overloads Sub GetVersionAsync(ByVal Header As IWebAuthenticationHeader, ByVal userState As Object)
            If (Me.onBeginGetVersionDelegate Is Nothing) Then
                Me.onBeginGetVersionDelegate = AddressOf Me.OnBeginGetVersion
            End If
            If (Me.onEndGetVersionDelegate Is Nothing) Then
                Me.onEndGetVersionDelegate = AddressOf Me.OnEndGetVersion
            End If
            If (Me.onGetVersionCompletedDelegate Is Nothing) Then
                Me.onGetVersionCompletedDelegate = AddressOf Me.OnGetVersionCompleted
            End If
            ' This one-element array carries the header to OnBeginGetVersion.
            MyBase.InvokeAsync(Me.onBeginGetVersionDelegate, New Object() {Header}, Me.onEndGetVersionDelegate, Me.onGetVersionCompletedDelegate, userState)
        End Sub
        
    End Class
    
    ''' <summary>
    ''' Wrapped request message. The body members sit inside an element named AddFolderRequest,
    ''' while Header travels in the message header section, so the folder fields and the
    ''' authentication data are serialized separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="AddFolderRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class AddFolderRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        ''' <summary>
        ''' The Order values fix element order in the body: name first, then parent id. Changing
        ''' them changes the message layout the service expects.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public NewFolderName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=1)>  _
        Public ParentFolderId As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the fields as given with no checks, so a Nothing folder name or any integer id
        ''' is sent unchanged.
        ''' </summary>
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal NewFolderName As String, ByVal ParentFolderId As Integer)
            MyBase.New
            Me.Header = Header
            Me.NewFolderName = NewFolderName
            Me.ParentFolderId = ParentFolderId
        End Sub
    End Class
    
    ''' <summary>
    ''' Unwrapped contract with no members, so the reply carries an empty body and only signals that
    ''' the operation completed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AddFolderResponse
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Copy request with three ordered body members: source file id, target file name and target
    ''' folder id. The header carries authentication separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CopyFileRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class CopyFileRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public SourceFileID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=1)>  _
        Public TargetFileName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=2)>  _
        Public TargetFolderId As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills all four fields without validation. Header may be Nothing, in which case no
        ''' authentication header is sent.
        ''' </summary>
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal SourceFileID As Integer, ByVal TargetFileName As String, ByVal TargetFolderId As Integer)
            MyBase.New
            Me.Header = Header
            Me.SourceFileID = SourceFileID
            Me.TargetFileName = TargetFileName
            Me.TargetFolderId = TargetFolderId
        End Sub
    End Class
    
    ''' <summary>
    ''' The wire wrapper name differs from the class name. Only the wrapper name and namespace
    ''' identify the message, so this class can carry the same response shape as the
    ''' IWebResponseOf_String type used by the client above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_String", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_String1
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As String)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' Request carrying one folder id in the body, with authentication in the header.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="FolderIdRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class FolderIdRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public FolderID As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer)
            MyBase.New
            Me.Header = Header
            Me.FolderID = FolderID
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper whose single body member is a Boolean result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_Boolean", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As Boolean)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper holding a list of file records as its single body member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_ListOf_FileInfoDataContract", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_ListOf_FileInfoDataContract
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As System.Collections.Generic.List(Of FileInfoDataContract)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As System.Collections.Generic.List(Of FileInfoDataContract))
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' The numeric suffix keeps the class name distinct, while the wire wrapper name stays
    ''' FileIdRequest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="FileIdRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class FileIdRequest1
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public FileId As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer)
            MyBase.New
            Me.Header = Header
            Me.FileId = FileId
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for a single file record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_FileInfoDataContract", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_FileInfoDataContract
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As FileInfoDataContract
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As FileInfoDataContract)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for a list of folder records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_ListOf_FolderInfoDataContract", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_ListOf_FolderInfoDataContract
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As System.Collections.Generic.List(Of FolderInfoDataContract)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As System.Collections.Generic.List(Of FolderInfoDataContract))
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for a single folder record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_FolderInfoDataContract", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_FolderInfoDataContract
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As FolderInfoDataContract
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As FolderInfoDataContract)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' Header-only request: it has no body members, so the wrapper element named IWebRequest is
    ''' sent empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebRequest1
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Header As IWebAuthenticationHeader)
            MyBase.New
            Me.Header = Header
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper carrying a 64-bit integer value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_Int64", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_Int64
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Value As Long
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As Long)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' Request with one Boolean body member named Parameter1 alongside the authentication header.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebRequestOf_Boolean", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebRequestOf_Boolean
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Parameter1 As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As Boolean)
            MyBase.New
            Me.Header = Header
            Me.Parameter1 = Parameter1
        End Sub
    End Class
    
    ''' <summary>
    ''' Request with one String body member named Parameter1 alongside the authentication header.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebRequestOf_String", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true)>  _
    Public Class IWebRequestOf_String
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
        Public Header As IWebAuthenticationHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
        Public Parameter1 As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As String)
            MyBase.New
            Me.Header = Header
            Me.Parameter1 = Parameter1
        End Sub
    End Class
    
    ''' <summary>
    ''' Completion arguments for an asynchronous copy. They hold the results array produced by the
    ''' end adapter, and element 0 is the returned string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class CopyFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary runs before indexing. A failed or cancelled call therefore
        ''' throws here, even when results is empty or Nothing, instead of failing on the array
        ''' access.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result unboxes element 0 as a Boolean after the same error and
    ''' cancellation check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DefaultProtectedFoldersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' With Option Strict On, CType converts the Object; a Nothing element yields False instead
        ''' of throwing.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments that return element 0 as a list of file records, after checking for
    ''' error or cancellation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetFilesByFolderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of FileInfoDataContract)
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Collections.Generic.List(Of FileInfoDataContract))
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result gives the single file record stored at index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetFileByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FileInfoDataContract
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FileInfoDataContract)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments returning a list of folder records from index 0 once the call is known
    ''' to have succeeded.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetFoldersByParentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of FolderInfoDataContract)
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Collections.Generic.List(Of FolderInfoDataContract))
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result gives the single folder record at index 0, throwing first
    ''' if the call failed or was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetFolderByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FolderInfoDataContract
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FolderInfoDataContract)
            End Get
        End Property
    End Class
    
End Namespace
