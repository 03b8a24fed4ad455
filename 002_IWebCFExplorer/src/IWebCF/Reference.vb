' Client-side message types and a proxy for a remote file transfer service reached over
' System.ServiceModel. WebFileTransferManagerClient offers each operation in three shapes: a
' synchronous call, a Begin/End pair and an event-based Async method. The flattened overloads pack
' their arguments into a request message and call through the IWebFileTransferManager interface,
' whose members forward to the channel held by ClientBase. For the event-based shape,
' ClientBase.InvokeAsync drives cached begin, end and completed delegates that pass arguments and
' results as Object arrays, so positions must agree between packer and reader. The
' CompletedEventArgs classes turn those result arrays back into typed Result values, rethrowing
' any error or cancellation first.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.ServiceModel


Namespace IWebCFExplorer.IWebCF
    
    ''' <summary>
    ''' Wrapped request message that carries only the authentication header; because Header is
    ''' marked as a message header, it travels in the message's header section, not inside the body
    ''' wrapper element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", IsWrapped:=true)>  _
    Public Class IWebRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/CoreService")>  _
        Public Header As IWebAuthenticationHeader
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the header in one step; the parameterless constructor leaves Header as Nothing
        ''' until it is assigned.
        ''' </summary>
        Public Sub New(ByVal Header As IWebAuthenticationHeader)
            MyBase.New
            Me.Header = Header
        End Sub
    End Class
    
    ''' <summary>
    ''' Wrapped reply whose body holds one string, Value; Order 0 places it first inside the wrapper
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_String", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", IsWrapped:=true)>  _
    Public Class IWebResponseOf_String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", Order:=0)>  _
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
    ''' Event data for an asynchronous call whose result is a single string; the raw results array
    ''' is kept as given and only read when Result is accessed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class PortalsOnServerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws first if the call failed or was cancelled, so a
                ' failed call never reaches the index below, even when results is Nothing.
                Me.RaiseExceptionIfNecessary
                ' The string is expected at index 0 of results; a value of another type makes this
                ' cast throw.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as PortalsOnServerCompletedEventArgs, for another call whose single result is a
    ''' string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation before reading the array, as in the class above.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The upload reply carries nothing; it is unwrapped, so the reply body is empty.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UploadFileResponse
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Event data raised by DownloadFileCompleted; results is the one-element array built by
    ''' OnEndDownloadFile.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    Public Class DownloadFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the same array object held in results, so every handler reading Result
                ' sees the same bytes, including changes made by an earlier handler.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class WebFileTransferManagerClient
        Inherits System.ServiceModel.ClientBase(Of IWebFileTransferManager)
        Implements IWebFileTransferManager
        
        ''' <summary>
        ''' The begin, end and completed delegates for the event-based upload are created on first
        ''' use in UploadFileAsync and cached in these fields, so repeated calls reuse the same
        ''' instances.
        ''' </summary>
        Private onBeginUploadFileDelegate As System.ServiceModel.ClientBase(Of IWebFileTransferManager).BeginOperationDelegate
        
        Private onEndUploadFileDelegate As System.ServiceModel.ClientBase(Of IWebFileTransferManager).EndOperationDelegate
        
        Private onUploadFileCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy caching for the event-based download, filled in by DownloadFileAsync.
        ''' </summary>
        Private onBeginDownloadFileDelegate As System.ServiceModel.ClientBase(Of IWebFileTransferManager).BeginOperationDelegate
        
        Private onEndDownloadFileDelegate As System.ServiceModel.ClientBase(Of IWebFileTransferManager).EndOperationDelegate
        
        Private onDownloadFileCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Takes the endpoint for this contract from the application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a named endpoint from configuration; the two-argument forms below keep that
        ''' endpoint's settings but replace its address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client from code alone, with no configuration lookup.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UploadFile(ByVal request As UploadFileRequest) As UploadFileResponse Implements IWebFileTransferManager.UploadFile
            Return MyBase.Channel.UploadFile(request)
        End Function
        
        ''' <summary>
        ''' Flattened overload: builds an UploadFileRequest from the four arguments and sends it
        ''' synchronously, returning nothing because the reply has no content.
        ''' </summary>
        Public Sub UploadFile(ByVal Header As IWebAuthenticationHeader, ByVal Content() As Byte, ByVal FileName As String, ByVal FolderId As Integer)
            Dim inValue As UploadFileRequest = New UploadFileRequest()
            inValue.Header = Header
            inValue.Content = Content
            inValue.FileName = FileName
            inValue.FolderId = FolderId
            ' The cast to the interface routes the call to the Implements member above rather than
            ' back to this overload.
            Dim retVal As UploadFileResponse = CType(Me,IWebFileTransferManager).UploadFile(inValue)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginUploadFile(ByVal request As UploadFileRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileTransferManager.BeginUploadFile
            Return MyBase.Channel.BeginUploadFile(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the same UploadFileRequest as the synchronous overload and starts the call; the
        ''' returned IAsyncResult must later be passed to EndUploadFile.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginUploadFile(ByVal Header As IWebAuthenticationHeader, ByVal Content() As Byte, ByVal FileName As String, ByVal FolderId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As UploadFileRequest = New UploadFileRequest()
            inValue.Header = Header
            inValue.Content = Content
            inValue.FileName = FileName
            inValue.FolderId = FolderId
            Return CType(Me,IWebFileTransferManager).BeginUploadFile(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IWebCF_IWebFileTransferManager_EndUploadFile(ByVal result As System.IAsyncResult) As UploadFileResponse Implements IWebFileTransferManager.EndUploadFile
            Return MyBase.Channel.EndUploadFile(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndUploadFile(ByVal result As System.IAsyncResult)
            Dim retVal As UploadFileResponse = CType(Me,IWebFileTransferManager).EndUploadFile(result)
        End Sub
        
        ''' <summary>
        ''' Begin callback for InvokeAsync: unpacks the argument array by position, so its order
        ''' must match the array built in UploadFileAsync (Header, Content, FileName, FolderId).
        ''' </summary>
        Private Function OnBeginUploadFile(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim Content() As Byte = CType(inValues(1),Byte())
            Dim FileName As String = CType(inValues(2),String)
            ' FolderId arrives boxed in the Object array; this unboxes it, and a value of another
            ' type would throw.
            Dim FolderId As Integer = CType(inValues(3),Integer)
            Return Me.BeginUploadFile(Header, Content, FileName, FolderId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' End callback: the upload yields no result, so Nothing is returned in place of a results
        ''' array.
        ''' </summary>
        Private Function OnEndUploadFile(ByVal result As System.IAsyncResult) As Object()
            Me.EndUploadFile(result)
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Completion callback that ClientBase invokes with an InvokeAsyncCompletedEventArgs as its
        ''' state argument.
        ''' </summary>
        Private Sub OnUploadFileCompleted(ByVal state As Object)
            ' UploadFileCompletedEvent is the backing field Visual Basic creates for the event;
            ' the check skips building event data when no handler is attached.
            If (Not (Me.UploadFileCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileTransferManager).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IWebFileTransferManager).InvokeAsyncCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is enough since there is no result to expose;
                ' handlers learn of failure only through Error and Cancelled.
                RaiseEvent UploadFileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Event UploadFileCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Overloads Sub UploadFileAsync(ByVal Header As IWebAuthenticationHeader, ByVal Content() As Byte, ByVal FileName As String, ByVal FolderId As Integer)
            Me.UploadFileAsync(Header, Content, FileName, FolderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based upload: InvokeAsync calls OnBeginUploadFile with the packed arguments, later
        ''' OnEndUploadFile, then OnUploadFileCompleted, which raises UploadFileCompleted carrying
        ''' userState so callers can tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub UploadFileAsync(ByVal Header As IWebAuthenticationHeader, ByVal Content() As Byte, ByVal FileName As String, ByVal FolderId As Integer, ByVal userState As Object)
            If (Me.onBeginUploadFileDelegate Is Nothing) Then
                Me.onBeginUploadFileDelegate = AddressOf Me.OnBeginUploadFile
            End If
            If (Me.onEndUploadFileDelegate Is Nothing) Then
                Me.onEndUploadFileDelegate = AddressOf Me.OnEndUploadFile
            End If
            If (Me.onUploadFileCompletedDelegate Is Nothing) Then
                Me.onUploadFileCompletedDelegate = AddressOf Me.OnUploadFileCompleted
            End If
            ' This array's order is the contract that OnBeginUploadFile reads by index.
            MyBase.InvokeAsync(Me.onBeginUploadFileDelegate, New Object() {Header, Content, FileName, FolderId}, Me.onEndUploadFileDelegate, Me.onUploadFileCompletedDelegate, userState)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function DownloadFile(ByVal request As FileIdRequest) As IWebResponseOf_ArrayOfByte Implements IWebFileTransferManager.DownloadFile
            Return MyBase.Channel.DownloadFile(request)
        End Function
        
        ''' <summary>
        ''' Synchronous download: wraps Header and FileId in a FileIdRequest and returns the reply's
        ''' Value as it arrives.
        ''' </summary>
        Public Function DownloadFile(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer) As Byte()
            Dim inValue As FileIdRequest = New FileIdRequest()
            inValue.Header = Header
            inValue.FileId = FileId
            Dim retVal As IWebResponseOf_ArrayOfByte = CType(Me,IWebFileTransferManager).DownloadFile(inValue)
            Return retVal.Value
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDownloadFile(ByVal request As FileIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileTransferManager.BeginDownloadFile
            Return MyBase.Channel.BeginDownloadFile(request, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginDownloadFile(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As FileIdRequest = New FileIdRequest()
            inValue.Header = Header
            inValue.FileId = FileId
            Return CType(Me,IWebFileTransferManager).BeginDownloadFile(inValue, callback, asyncState)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IWebCF_IWebFileTransferManager_EndDownloadFile(ByVal result As System.IAsyncResult) As IWebResponseOf_ArrayOfByte Implements IWebFileTransferManager.EndDownloadFile
            Return MyBase.Channel.EndDownloadFile(result)
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndDownloadFile(ByVal result As System.IAsyncResult) As Byte()
            Dim retVal As IWebResponseOf_ArrayOfByte = CType(Me,IWebFileTransferManager).EndDownloadFile(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Reads arguments by position, matching the array {Header, FileId} built in
        ''' DownloadFileAsync.
        ''' </summary>
        Private Function OnBeginDownloadFile(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim FileId As Integer = CType(inValues(1),Integer)
            Return Me.BeginDownloadFile(Header, FileId, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the bytes in a one-element array; DownloadFileCompletedEventArgs.Result reads
        ''' index 0, so the two must stay in step.
        ''' </summary>
        Private Function OnEndDownloadFile(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Byte() = Me.EndDownloadFile(result)
            Return New Object() {retVal}
        End Function
        
        Private Sub OnDownloadFileCompleted(ByVal state As Object)
            ' Checks the event's backing field so no event data is built when nobody is listening.
            If (Not (Me.DownloadFileCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileTransferManager).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IWebFileTransferManager).InvokeAsyncCompletedEventArgs)
                ' e.Results is the array returned by OnEndDownloadFile, or left unset on failure,
                ' in which case Result throws before indexing it.
                RaiseEvent DownloadFileCompleted(Me, New DownloadFileCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        Public Event DownloadFileCompleted As System.EventHandler(Of DownloadFileCompletedEventArgs)
        
        Public Overloads Sub DownloadFileAsync(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer)
            Me.DownloadFileAsync(Header, FileId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based download with the same lazy delegate setup as UploadFileAsync;
        ''' DownloadFileCompleted receives the bytes through Result and the userState given here.
        ''' </summary>
        Public Overloads Sub DownloadFileAsync(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer, ByVal userState As Object)
            If (Me.onBeginDownloadFileDelegate Is Nothing) Then
                Me.onBeginDownloadFileDelegate = AddressOf Me.OnBeginDownloadFile
            End If
            If (Me.onEndDownloadFileDelegate Is Nothing) Then
                Me.onEndDownloadFileDelegate = AddressOf Me.OnEndDownloadFile
            End If
            If (Me.onDownloadFileCompletedDelegate Is Nothing) Then
                Me.onDownloadFileCompletedDelegate = AddressOf Me.OnDownloadFileCompleted
            End If
            MyBase.InvokeAsync(Me.onBeginDownloadFileDelegate, New Object() {Header, FileId}, Me.onEndDownloadFileDelegate, Me.onDownloadFileCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
