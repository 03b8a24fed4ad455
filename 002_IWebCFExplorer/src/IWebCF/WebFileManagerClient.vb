Namespace IWebCFExplorer.IWebCF

    ''' <summary>
    ''' Client for IWebFileManager. Each operation is offered in three forms: a blocking call, a
    ''' Begin/End pair, and an XAsync method that reports through an XCompleted event. All three
    ''' build the same request message, and the header is set on every request. DebuggerStepThrough
    ''' makes the debugger step over these members rather than into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")> _
    Public Class WebFileManagerClient
        Inherits System.ServiceModel.ClientBase(Of IWebFileManager)
        Implements IWebFileManager

        ''' <summary>
        ''' Reads the endpoint from the application configuration. This form needs exactly one
        ''' client endpoint for the IWebFileManager contract there; otherwise construction throws
        ''' InvalidOperationException.
        ''' </summary>
        Public Sub New()
            ' The base constructor resolves the configuration entry and builds the channel factory
            ' here, so a missing or broken entry fails at construction rather than on the first
            ' operation. No message is sent yet.
            MyBase.New()
        End Sub

        ''' <summary>
        ''' The name must match a client endpoint entry in the application configuration. Binding
        ''' and address both come from that entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            ' A name with no matching client endpoint entry makes the base constructor throw
            ' InvalidOperationException. No other entry is tried in its place, even when only one
            ' exists.
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' The string replaces the address in the named configuration entry. It must be a valid
        ''' absolute URI, or building the EndpointAddress throws.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' The base class wraps the string in a new EndpointAddress before applying it. One
            ' configuration entry can therefore point at different servers through different
            ' address strings.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Binding settings still come from the named entry. Only the address is taken from the
        ''' argument.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' An EndpointAddress can carry an identity or address headers, which the string
            ' overload cannot express. The object is applied as given.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' No configuration is read. Timeouts and message size quotas are whatever the binding
        ''' passed here sets.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' The base constructor rejects Nothing for either argument with ArgumentNullException.
            ' Because no configuration is involved, the caller's binding alone decides security
            ' mode, encoding and limits.
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' EditorBrowsable Advanced keeps the message-shaped members out of the default member
        ''' list, so the overloads taking plain arguments show first.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function AddFolder(ByVal request As AddFolderRequest) As AddFolderResponse Implements IWebFileManager.AddFolder
            ' Calls run on the channel that ClientBase opens on first use. Once a call faults that
            ' channel, every later call on this client throws CommunicationObjectFaultedException.
            ' A new WebFileManagerClient is then needed.
            Return MyBase.Channel.AddFolder(request)
        End Function

        ''' <summary>
        ''' Blocking form. The calling thread waits until the reply arrives or the binding's send
        ''' timeout expires, in which case a TimeoutException is thrown. Header is copied onto the
        ''' request without any check, so an empty or Nothing header still reaches the channel.
        ''' </summary>
        Public Sub AddFolder(ByVal Header As IWebAuthenticationHeader, ByVal NewFolderName As String, ByVal ParentFolderId As Integer)
            ' A new request object is made for each call, so nothing set by an earlier call
            ' carries over into this one.
            Dim inValue As AddFolderRequest = New AddFolderRequest
            inValue.Header = Header
            inValue.NewFolderName = NewFolderName
            ' No range check is made on this side. Zero, negative or unknown parent ids are sent
            ' unchanged, and how they are handled is up to the service.
            inValue.ParentFolderId = ParentFolderId
            ' The response is not handed back: this overload returns nothing. A failed call shows
            ' up only as an exception thrown by the channel call.
            Dim retVal As AddFolderResponse = CType(Me, IWebFileManager).AddFolder(inValue)
        End Sub

        ''' <summary>
        ''' Starts the call and returns at once. The callback runs when the reply arrives, on a
        ''' thread chosen by the channel rather than through the caller's synchronization context,
        ''' so it must not touch UI controls directly. asyncState comes back as the IAsyncResult's
        ''' AsyncState.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginAddFolder(ByVal request As AddFolderRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginAddFolder
            Return MyBase.Channel.BeginAddFolder(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Builds the same AddFolderRequest as the blocking overload. Pass the returned
        ''' IAsyncResult to EndAddFolder.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginAddFolder(ByVal Header As IWebAuthenticationHeader, ByVal NewFolderName As String, ByVal ParentFolderId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' These are the same three assignments as in the blocking overload. A field added to
            ' AddFolderRequest must be set in both overloads, or the blocking and asynchronous
            ' paths will send different messages.
            Dim inValue As AddFolderRequest = New AddFolderRequest
            inValue.Header = Header
            inValue.NewFolderName = NewFolderName
            inValue.ParentFolderId = ParentFolderId
            ' Calling through the IWebFileManager cast reaches the implementing member by its
            ' interface slot. It therefore lands on the channel method whatever name that member
            ' has in this class.
            Return CType(Me, IWebFileManager).BeginAddFolder(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' This interface member carries a longer name because Visual Basic cannot overload on
        ''' return type alone. Under the short name it would clash with the public
        ''' EndAddFolder(result), which discards the response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_EndAddFolder(ByVal result As System.IAsyncResult) As AddFolderResponse Implements IWebFileManager.EndAddFolder
            ' Ending here returns the whole response wrapper. Of the AddFolder end methods, it is
            ' the only one that hands the response to the caller.
            Return MyBase.Channel.EndAddFolder(result)
        End Function

        ''' <summary>
        ''' Accepts only an IAsyncResult returned by BeginAddFolder on this same client, and each
        ''' one may be ended once. The call blocks until the operation finishes and rethrows any
        ''' error it raised.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Sub EndAddFolder(ByVal result As System.IAsyncResult)
            ' OnEndAddFolder calls this method, so the event-based path discards the response in
            ' the same way.
            Dim retVal As AddFolderResponse = CType(Me, IWebFileManager).EndAddFolder(result)
        End Sub

        ''' <summary>
        ''' This is the begin step that ClientBase.InvokeAsync calls with the Object array built in
        ''' AddFolderAsync. It goes through the public BeginAddFolder overload, so the event path
        ''' builds its request exactly like the Begin/End path.
        ''' </summary>
        Private Function OnBeginAddFolder(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The slots are read by position and must follow the order of the array built in
            ' AddFolderAsync: header, new folder name, parent folder id. A change to that array's
            ' order or length has to be made here as well.
            Dim Header As IWebAuthenticationHeader = CType(inValues(0), IWebAuthenticationHeader)
            ' Nothing and any String pass this cast unchanged. A value of another type throws
            ' InvalidCastException.
            Dim NewFolderName As String = CType(inValues(1), String)
            ' CType from Object follows Visual Basic conversion rules rather than a strict unbox.
            ' A boxed Integer passes through unchanged. A numeric String such as "42" placed in
            ' this slot would be parsed to 42 instead of rejected. Anything else throws
            ' InvalidCastException.
            Dim ParentFolderId As Integer = CType(inValues(2), Integer)
            ' callback and asyncState belong to ClientBase, not to the caller. The callback is
            ' what later runs OnEndAddFolder, and asyncState is ClientBase's own operation
            ' context. Both must reach the channel untouched, or the completion step cannot run.
            Return BeginAddFolder(Header, NewFolderName, ParentFolderId, callback, asyncState)
        End Function

        ''' <summary>
        ''' ClientBase calls this once the channel reports completion. If EndAddFolder throws,
        ''' ClientBase catches the exception and reports it as e.Error in AddFolderCompleted instead
        ''' of letting it escape.
        ''' </summary>
        Private Function OnEndAddFolder(ByVal result As System.IAsyncResult) As Object()
            ' AddFolder yields no result, so Nothing stands in for the result array.
            ' OnAddFolderCompleted never reads e.Results and raises a plain
            ' AsyncCompletedEventArgs instead.
            EndAddFolder(result)
            Return Nothing
        End Function

        ''' <summary>
        ''' Runs as the SendOrPostCallback handed to InvokeAsync, at most once per AddFolderAsync
        ''' call. If no synchronization context was captured, as on a thread-pool thread or in a
        ''' console process, it runs on a thread-pool thread instead.
        ''' </summary>
        Private Sub OnAddFolderCompleted(ByVal state As Object)
            ' ClientBase posts this completion through the synchronization context captured when
            ' AddFolderAsync was called. A call started on the Windows Forms UI thread therefore
            ' raises its event on that thread, and handlers may touch controls directly. When no
            ' handler is attached, the outcome is dropped here, including any error.
            If (Not (Me.AddFolderCompletedEvent) Is Nothing) Then
                ' The state is the InvokeAsyncCompletedEventArgs that ClientBase built from the
                ' array returned by OnEndAddFolder, so the direct cast holds.
                Dim e As System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs)
                ' Handlers receive only the error, the cancellation flag and the user state.
                ' Nothing about the created folder reaches them, so it has to be found by a later
                ' call such as GetFoldersByParent on the same ParentFolderId.
                RaiseEvent AddFolderCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Raised from OnAddFolderCompleted. A failed call raises this same event rather than
        ''' throwing, so handlers must check e.Error before assuming the folder exists. A handler
        ''' attached after the call starts still receives it, because listeners are checked only at
        ''' completion.
        ''' </summary>
        Public Event AddFolderCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)

        ''' <summary>
        ''' Passes Nothing as userState, and handlers then see Nothing in e.UserState. Overlapping
        ''' calls made this way cannot be told apart by their state.
        ''' </summary>
        Public Overloads Sub AddFolderAsync(ByVal Header As IWebAuthenticationHeader, ByVal NewFolderName As String, ByVal ParentFolderId As Integer)
            AddFolderAsync(Header, NewFolderName, ParentFolderId, Nothing)
        End Sub

        ''' <summary>
        ''' Returns as soon as the call is started. An exception thrown while starting, such as a
        ''' failed cast in OnBeginAddFolder, is caught by ClientBase and delivered as e.Error on the
        ''' event. Several calls may be in flight on one client, and nothing here orders their
        ''' completions.
        ''' </summary>
        Public Overloads Sub AddFolderAsync(ByVal Header As IWebAuthenticationHeader, ByVal NewFolderName As String, ByVal ParentFolderId As Integer, ByVal userState As Object)
            ' The three delegates are created on first use and kept for the life of the client, so
            ' repeated calls allocate no new ones. No lock guards this step. Two threads making
            ' the first call together each assign an equivalent delegate, and whichever write
            ' lands last is kept.
            If (Me.onBeginAddFolderDelegate Is Nothing) Then
                Me.onBeginAddFolderDelegate = AddressOf Me.OnBeginAddFolder
            End If
            If (Me.onEndAddFolderDelegate Is Nothing) Then
                ' ClientBase runs this end delegate to turn the finished IAsyncResult into the
                ' result array for the completion step.
                Me.onEndAddFolderDelegate = AddressOf Me.OnEndAddFolder
            End If
            If (Me.onAddFolderCompletedDelegate Is Nothing) Then
                ' ClientBase posts this completion callback through the captured context. It is
                ' the only place AddFolderCompleted is raised.
                Me.onAddFolderCompletedDelegate = AddressOf Me.OnAddFolderCompleted
            End If
            ' This Object array is the only channel to OnBeginAddFolder, which reads it back by
            ' index. userState travels separately and comes back as e.UserState on the completed
            ' event.
            MyBase.InvokeAsync(Me.onBeginAddFolderDelegate, New Object() {Header, NewFolderName, ParentFolderId}, Me.onEndAddFolderDelegate, Me.onAddFolderCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Message form. It returns the whole IWebResponseOf_String1 instead of only its String,
        ''' for callers that need the wrapper itself.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function CopyFile(ByVal request As CopyFileRequest) As IWebResponseOf_String1 Implements IWebFileManager.CopyFile
            Return MyBase.Channel.CopyFile(request)
        End Function

        ''' <summary>
        ''' Blocking copy. SourceFileID and TargetFolderId are both Integer, so swapping them at a
        ''' call site still compiles but sends a different request. TargetFileName is sent as given,
        ''' with no check on this side.
        ''' </summary>
        Public Function CopyFile(ByVal Header As IWebAuthenticationHeader, ByVal SourceFileID As Integer, ByVal TargetFileName As String, ByVal TargetFolderId As Integer) As String
            Dim inValue As CopyFileRequest = New CopyFileRequest
            inValue.Header = Header
            inValue.SourceFileID = SourceFileID
            inValue.TargetFileName = TargetFileName
            inValue.TargetFolderId = TargetFolderId
            ' A channel error, timeout or service fault is thrown from here, and no String is
            ' returned.
            Dim retVal As IWebResponseOf_String1 = CType(Me, IWebFileManager).CopyFile(inValue)
            ' The String is returned unchanged from the response. Nothing here checks or
            ' interprets it.
            Return retVal.Value
        End Function

        ''' <summary>
        ''' Hands the prepared request to the channel and returns at once. The reply is read only
        ''' when one of the CopyFile end methods is called.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginCopyFile(ByVal request As CopyFileRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginCopyFile
            Return MyBase.Channel.BeginCopyFile(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Builds the same CopyFileRequest as the blocking CopyFile. Pass the IAsyncResult to
        ''' EndCopyFile to get the String, or to IWebCF_IWebFileManager_EndCopyFile to get the
        ''' wrapper, and end it only once.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginCopyFile(ByVal Header As IWebAuthenticationHeader, ByVal SourceFileID As Integer, ByVal TargetFileName As String, ByVal TargetFolderId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As CopyFileRequest = New CopyFileRequest
            inValue.Header = Header
            inValue.SourceFileID = SourceFileID
            inValue.TargetFileName = TargetFileName
            inValue.TargetFolderId = TargetFolderId
            Return CType(Me, IWebFileManager).BeginCopyFile(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Renamed for the same reason as IWebCF_IWebFileManager_EndAddFolder: the short name
        ''' EndCopyFile returns only the String.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_EndCopyFile(ByVal result As System.IAsyncResult) As IWebResponseOf_String1 Implements IWebFileManager.EndCopyFile
            Return MyBase.Channel.EndCopyFile(result)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndCopyFile(ByVal result As System.IAsyncResult) As String
            ' Ending blocks until the copy finishes. Only the Value of the response is returned;
            ' the wrapper itself is dropped.
            Dim retVal As IWebResponseOf_String1 = CType(Me, IWebFileManager).EndCopyFile(result)
            Return retVal.Value
        End Function

        ''' <summary>
        ''' This is the begin step for CopyFileAsync, called by ClientBase.InvokeAsync. It forwards
        ''' to the public BeginCopyFile, so this path packs the request the same way as the
        ''' Begin/End path.
        ''' </summary>
        Private Function OnBeginCopyFile(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0), IWebAuthenticationHeader)
            ' The slots are header, source file id, target file name and target folder id, in the
            ' order CopyFileAsync packs them. The source id and the target folder id are both
            ' Integer. Exchanging those two slots would pass every cast and send, for example,
            ' source 7 and folder 3 as source 3 and folder 7.
            Dim SourceFileID As Integer = CType(inValues(1), Integer)
            ' A Nothing slot gives a Nothing file name, which is set on the request as it stands.
            Dim TargetFileName As String = CType(inValues(2), String)
            ' Index 3 must exist. A shorter array throws IndexOutOfRangeException, which
            ' ClientBase turns into e.Error.
            Dim TargetFolderId As Integer = CType(inValues(3), Integer)
            Return BeginCopyFile(Header, SourceFileID, TargetFileName, TargetFolderId, callback, asyncState)
        End Function

        ''' <summary>
        ''' ClientBase runs this after the channel completes. A failure in EndCopyFile escapes to
        ''' ClientBase and becomes e.Error, and in that case e.Results is Nothing.
        ''' </summary>
        Private Function OnEndCopyFile(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = EndCopyFile(result)
            ' This one-element array reaches CopyFileCompletedEventArgs as e.Results.
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Wraps the ClientBase completion in CopyFileCompletedEventArgs, so handlers receive the
        ''' operation's own args type. Nothing is raised when no handler is attached.
        ''' </summary>
        Private Sub OnCopyFileCompleted(ByVal state As Object)
            If (Not (Me.CopyFileCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs)
                ' e.Results, e.Error, e.Cancelled and e.UserState are passed on as ClientBase
                ' delivered them.
                RaiseEvent CopyFileCompleted(Me, New CopyFileCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Raised once per CopyFileAsync call. Overlapping copies can be told apart only through
        ''' e.UserState, so callers that start several at once should pass distinct userState
        ''' values.
        ''' </summary>
        Public Event CopyFileCompleted As System.EventHandler(Of CopyFileCompletedEventArgs)

        ''' <summary>
        ''' Passes Nothing as userState, so handlers see Nothing in e.UserState.
        ''' </summary>
        Public Overloads Sub CopyFileAsync(ByVal Header As IWebAuthenticationHeader, ByVal SourceFileID As Integer, ByVal TargetFileName As String, ByVal TargetFolderId As Integer)
            CopyFileAsync(Header, SourceFileID, TargetFileName, TargetFolderId, Nothing)
        End Sub

        ''' <summary>
        ''' Packs header, source id, target name and target folder id. OnBeginCopyFile unpacks them
        ''' in exactly this order.
        ''' </summary>
        Public Overloads Sub CopyFileAsync(ByVal Header As IWebAuthenticationHeader, ByVal SourceFileID As Integer, ByVal TargetFileName As String, ByVal TargetFolderId As Integer, ByVal userState As Object)
            If (Me.onBeginCopyFileDelegate Is Nothing) Then
                Me.onBeginCopyFileDelegate = AddressOf Me.OnBeginCopyFile
            End If
            If (Me.onEndCopyFileDelegate Is Nothing) Then
                Me.onEndCopyFileDelegate = AddressOf Me.OnEndCopyFile
            End If
            If (Me.onCopyFileCompletedDelegate Is Nothing) Then
                Me.onCopyFileCompletedDelegate = AddressOf Me.OnCopyFileCompleted
            End If
            ' Both Integer ids are boxed into this array here and read back by position in
            ' OnBeginCopyFile.
            MyBase.InvokeAsync(Me.onBeginCopyFileDelegate, New Object() {Header, SourceFileID, TargetFileName, TargetFolderId}, Me.onEndCopyFileDelegate, Me.onCopyFileCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Message form. It returns the whole IWebResponseOf_Boolean wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function DefaultProtectedFolders(ByVal request As FolderIdRequest) As IWebResponseOf_Boolean Implements IWebFileManager.DefaultProtectedFolders
            Return MyBase.Channel.DefaultProtectedFolders(request)
        End Function

        ''' <summary>
        ''' FolderIdRequest is shared with GetFilesByFolder, GetFoldersByParent and GetFolderById.
        ''' The four differ only in which operation receives it. This one answers a Boolean for the
        ''' given FolderID.
        ''' </summary>
        Public Function DefaultProtectedFolders(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer) As Boolean
            ' Only the header and FolderID are set on this request. BeginDefaultProtectedFolders
            ' makes the same two assignments.
            Dim inValue As FolderIdRequest = New FolderIdRequest
            inValue.Header = Header
            inValue.FolderID = FolderID
            ' A channel error or service fault is thrown from here. False is never returned in its
            ' place.
            Dim retVal As IWebResponseOf_Boolean = CType(Me, IWebFileManager).DefaultProtectedFolders(inValue)
            ' The Boolean is passed back unchanged, and what True means is decided by the service.
            Return retVal.Value
        End Function

        ''' <summary>
        ''' Raw Begin form that takes a prepared FolderIdRequest and returns at once.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginDefaultProtectedFolders(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginDefaultProtectedFolders
            Return MyBase.Channel.BeginDefaultProtectedFolders(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Builds the same FolderIdRequest as the blocking overload. End with
        ''' EndDefaultProtectedFolders to get the Boolean.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginDefaultProtectedFolders(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As FolderIdRequest = New FolderIdRequest
            inValue.Header = Header
            inValue.FolderID = FolderID
            Return CType(Me, IWebFileManager).BeginDefaultProtectedFolders(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Renamed so that the short name EndDefaultProtectedFolders can return a plain Boolean
        ''' with the same parameter list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_EndDefaultProtectedFolders(ByVal result As System.IAsyncResult) As IWebResponseOf_Boolean Implements IWebFileManager.EndDefaultProtectedFolders
            Return MyBase.Channel.EndDefaultProtectedFolders(result)
        End Function

        ''' <summary>
        ''' Blocks until the reply arrives, then unwraps Value. A failure is rethrown here, not at
        ''' the Begin call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndDefaultProtectedFolders(ByVal result As System.IAsyncResult) As Boolean
            Dim retVal As IWebResponseOf_Boolean = CType(Me, IWebFileManager).EndDefaultProtectedFolders(result)
            Return retVal.Value
        End Function

        ''' <summary>
        ''' This is the begin step called by ClientBase.InvokeAsync for
        ''' DefaultProtectedFoldersAsync. It forwards to the public Begin overload, so both
        ''' asynchronous paths send the same request.
        ''' </summary>
        Private Function OnBeginDefaultProtectedFolders(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0), IWebAuthenticationHeader)
            ' Only two slots are used here: the header and the folder id.
            Dim FolderID As Integer = CType(inValues(1), Integer)
            Return BeginDefaultProtectedFolders(Header, FolderID, callback, asyncState)
        End Function

        Private Function OnEndDefaultProtectedFolders(ByVal result As System.IAsyncResult) As Object()
            ' The Boolean is boxed into the result array and read back through
            ' DefaultProtectedFoldersCompletedEventArgs.
            Dim retVal As Boolean = EndDefaultProtectedFolders(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises DefaultProtectedFoldersCompleted. On success the boxed Boolean is in e.Results;
        ''' on failure e.Error is set and e.Results is Nothing.
        ''' </summary>
        Private Sub OnDefaultProtectedFoldersCompleted(ByVal state As Object)
            If (Not (Me.DefaultProtectedFoldersCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs)
                RaiseEvent DefaultProtectedFoldersCompleted(Me, New DefaultProtectedFoldersCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Raised once per DefaultProtectedFoldersAsync call, provided a handler is attached when
        ''' the call completes.
        ''' </summary>
        Public Event DefaultProtectedFoldersCompleted As System.EventHandler(Of DefaultProtectedFoldersCompletedEventArgs)

        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub DefaultProtectedFoldersAsync(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer)
            DefaultProtectedFoldersAsync(Header, FolderID, Nothing)
        End Sub

        ''' <summary>
        ''' Follows the same pattern as AddFolderAsync: the delegates are cached on first use, the
        ''' arguments are packed into an array, and the result is delivered only through the event.
        ''' </summary>
        Public Overloads Sub DefaultProtectedFoldersAsync(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal userState As Object)
            If (Me.onBeginDefaultProtectedFoldersDelegate Is Nothing) Then
                Me.onBeginDefaultProtectedFoldersDelegate = AddressOf Me.OnBeginDefaultProtectedFolders
            End If
            If (Me.onEndDefaultProtectedFoldersDelegate Is Nothing) Then
                Me.onEndDefaultProtectedFoldersDelegate = AddressOf Me.OnEndDefaultProtectedFolders
            End If
            If (Me.onDefaultProtectedFoldersCompletedDelegate Is Nothing) Then
                Me.onDefaultProtectedFoldersCompletedDelegate = AddressOf Me.OnDefaultProtectedFoldersCompleted
            End If
            ' The array holds the header, then FolderID, and OnBeginDefaultProtectedFolders reads
            ' them back in that order.
            MyBase.InvokeAsync(Me.onBeginDefaultProtectedFoldersDelegate, New Object() {Header, FolderID}, Me.onEndDefaultProtectedFoldersDelegate, Me.onDefaultProtectedFoldersCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Message form. It returns the whole list wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function GetFilesByFolder(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FileInfoDataContract Implements IWebFileManager.GetFilesByFolder
            Return MyBase.Channel.GetFilesByFolder(request)
        End Function

        ''' <summary>
        ''' Blocking listing of the files in FolderID. The request has the same shape as the folder
        ''' queries; only the operation called differs.
        ''' </summary>
        Public Function GetFilesByFolder(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer) As System.Collections.Generic.List(Of FileInfoDataContract)
            Dim inValue As FolderIdRequest = New FolderIdRequest
            inValue.Header = Header
            inValue.FolderID = FolderID
            ' A fault or channel error is thrown here. A returned Nothing list therefore comes
            ' from the response itself, not from a failure.
            Dim retVal As IWebResponseOf_ListOf_FileInfoDataContract = CType(Me, IWebFileManager).GetFilesByFolder(inValue)
            ' The list comes back exactly as received. No empty list is substituted when Value is
            ' Nothing, so callers that loop over the result need to test for Nothing first.
            Return retVal.Value
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetFilesByFolder(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetFilesByFolder
            Return MyBase.Channel.BeginGetFilesByFolder(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Builds the same FolderIdRequest as the blocking overload. End with EndGetFilesByFolder
        ''' to get the list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetFilesByFolder(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As FolderIdRequest = New FolderIdRequest
            inValue.Header = Header
            inValue.FolderID = FolderID
            Return CType(Me, IWebFileManager).BeginGetFilesByFolder(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Renamed so that EndGetFilesByFolder can return the bare list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_EndGetFilesByFolder(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FileInfoDataContract Implements IWebFileManager.EndGetFilesByFolder
            Return MyBase.Channel.EndGetFilesByFolder(result)
        End Function

        ''' <summary>
        ''' Unwraps Value without substituting an empty list, the same as the blocking form.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndGetFilesByFolder(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of FileInfoDataContract)
            Dim retVal As IWebResponseOf_ListOf_FileInfoDataContract = CType(Me, IWebFileManager).EndGetFilesByFolder(result)
            Return retVal.Value
        End Function

        ''' <summary>
        ''' This is the begin step for GetFilesByFolderAsync. FolderID is read from index 1, after
        ''' the header.
        ''' </summary>
        Private Function OnBeginGetFilesByFolder(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0), IWebAuthenticationHeader)
            Dim FolderID As Integer = CType(inValues(1), Integer)
            Return BeginGetFilesByFolder(Header, FolderID, callback, asyncState)
        End Function

        Private Function OnEndGetFilesByFolder(ByVal result As System.IAsyncResult) As Object()
            ' This passes on whatever EndGetFilesByFolder returned, Nothing included, as the
            ' single element of the result array.
            Dim retVal As System.Collections.Generic.List(Of FileInfoDataContract) = EndGetFilesByFolder(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises GetFilesByFolderCompleted with the list, which may be Nothing, inside e.Results.
        ''' </summary>
        Private Sub OnGetFilesByFolderCompleted(ByVal state As Object)
            If (Not (Me.GetFilesByFolderCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetFilesByFolderCompleted(Me, New GetFilesByFolderCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Raised once per GetFilesByFolderAsync call when a handler is attached at completion.
        ''' </summary>
        Public Event GetFilesByFolderCompleted As System.EventHandler(Of GetFilesByFolderCompletedEventArgs)

        Public Overloads Sub GetFilesByFolderAsync(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer)
            GetFilesByFolderAsync(Header, FolderID, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the listing and returns at once. The files arrive only through
        ''' GetFilesByFolderCompleted.
        ''' </summary>
        Public Overloads Sub GetFilesByFolderAsync(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal userState As Object)
            If (Me.onBeginGetFilesByFolderDelegate Is Nothing) Then
                Me.onBeginGetFilesByFolderDelegate = AddressOf Me.OnBeginGetFilesByFolder
            End If
            If (Me.onEndGetFilesByFolderDelegate Is Nothing) Then
                Me.onEndGetFilesByFolderDelegate = AddressOf Me.OnEndGetFilesByFolder
            End If
            If (Me.onGetFilesByFolderCompletedDelegate Is Nothing) Then
                Me.onGetFilesByFolderCompletedDelegate = AddressOf Me.OnGetFilesByFolderCompleted
            End If
            ' A two-slot array, header then FolderID, which OnBeginGetFilesByFolder reads back by
            ' position.
            MyBase.InvokeAsync(Me.onBeginGetFilesByFolderDelegate, New Object() {Header, FolderID}, Me.onEndGetFilesByFolderDelegate, Me.onGetFilesByFolderCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Message form. Its request type is FileIdRequest1, not the FolderIdRequest used by the
        ''' folder operations.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function GetFileById(ByVal request As FileIdRequest1) As IWebResponseOf_FileInfoDataContract Implements IWebFileManager.GetFileById
            Return MyBase.Channel.GetFileById(request)
        End Function

        ''' <summary>
        ''' The FileInfoDataContract in the response is returned without any check. What an unknown
        ''' FileId yields is decided by the service.
        ''' </summary>
        Public Function GetFileById(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer) As FileInfoDataContract
            ' Only the header and FileId are set on the request.
            Dim inValue As FileIdRequest1 = New FileIdRequest1
            inValue.Header = Header
            inValue.FileId = FileId
            ' Errors are thrown from here, so any returned value comes from a completed reply.
            Dim retVal As IWebResponseOf_FileInfoDataContract = CType(Me, IWebFileManager).GetFileById(inValue)
            Return retVal.Value
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetFileById(ByVal request As FileIdRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetFileById
            Return MyBase.Channel.BeginGetFileById(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Builds the same FileIdRequest1 as the blocking overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetFileById(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As FileIdRequest1 = New FileIdRequest1
            inValue.Header = Header
            inValue.FileId = FileId
            Return CType(Me, IWebFileManager).BeginGetFileById(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Renamed so that EndGetFileById can return the bare FileInfoDataContract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_EndGetFileById(ByVal result As System.IAsyncResult) As IWebResponseOf_FileInfoDataContract Implements IWebFileManager.EndGetFileById
            Return MyBase.Channel.EndGetFileById(result)
        End Function

        ''' <summary>
        ''' Blocks until completion and returns Value as received, including Nothing.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndGetFileById(ByVal result As System.IAsyncResult) As FileInfoDataContract
            Dim retVal As IWebResponseOf_FileInfoDataContract = CType(Me, IWebFileManager).EndGetFileById(result)
            Return retVal.Value
        End Function

        Private Function OnBeginGetFileById(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0), IWebAuthenticationHeader)
            ' The file id is the second slot, after the header, as packed by GetFileByIdAsync.
            Dim FileId As Integer = CType(inValues(1), Integer)
            Return BeginGetFileById(Header, FileId, callback, asyncState)
        End Function

        ''' <summary>
        ''' The contract, Nothing included, becomes the single element of the result array.
        ''' </summary>
        Private Function OnEndGetFileById(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As FileInfoDataContract = EndGetFileById(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises GetFileByIdCompleted. It carries the file contract inside e.Results, or e.Error
        ''' when ending failed.
        ''' </summary>
        Private Sub OnGetFileByIdCompleted(ByVal state As Object)
            If (Not (Me.GetFileByIdCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetFileByIdCompleted(Me, New GetFileByIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Raised once per GetFileByIdAsync call. When several lookups overlap, pass distinct
        ''' userState values to match each reply to its file.
        ''' </summary>
        Public Event GetFileByIdCompleted As System.EventHandler(Of GetFileByIdCompletedEventArgs)

        Public Overloads Sub GetFileByIdAsync(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer)
            GetFileByIdAsync(Header, FileId, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the lookup without blocking. The three delegates are cached on first use, as in
        ''' the other XAsync methods.
        ''' </summary>
        Public Overloads Sub GetFileByIdAsync(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer, ByVal userState As Object)
            If (Me.onBeginGetFileByIdDelegate Is Nothing) Then
                Me.onBeginGetFileByIdDelegate = AddressOf Me.OnBeginGetFileById
            End If
            If (Me.onEndGetFileByIdDelegate Is Nothing) Then
                Me.onEndGetFileByIdDelegate = AddressOf Me.OnEndGetFileById
            End If
            If (Me.onGetFileByIdCompletedDelegate Is Nothing) Then
                Me.onGetFileByIdCompletedDelegate = AddressOf Me.OnGetFileByIdCompleted
            End If
            ' The array holds the header, then FileId, in the order OnBeginGetFileById expects.
            MyBase.InvokeAsync(Me.onBeginGetFileByIdDelegate, New Object() {Header, FileId}, Me.onEndGetFileByIdDelegate, Me.onGetFileByIdCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Message form. It returns the whole folder-list wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function GetFoldersByParent(ByVal request As FolderIdRequest) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IWebFileManager.GetFoldersByParent
            Return MyBase.Channel.GetFoldersByParent(request)
        End Function

        ''' <summary>
        ''' FolderID names the parent whose subfolders are listed. The top level has its own
        ''' operation, GetPortalRootFolders, which takes no folder id.
        ''' </summary>
        Public Function GetFoldersByParent(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer) As System.Collections.Generic.List(Of FolderInfoDataContract)
            ' Here FolderID names the parent. The same request type in GetFolderById names the
            ' folder itself.
            Dim inValue As FolderIdRequest = New FolderIdRequest
            inValue.Header = Header
            inValue.FolderID = FolderID
            Dim retVal As IWebResponseOf_ListOf_FolderInfoDataContract = CType(Me, IWebFileManager).GetFoldersByParent(inValue)
            ' As with the file list, a Nothing Value is returned as Nothing rather than as an
            ' empty list.
            Return retVal.Value
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetFoldersByParent(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetFoldersByParent
            Return MyBase.Channel.BeginGetFoldersByParent(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Builds the same request as the blocking overload. End with EndGetFoldersByParent to get
        ''' the list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetFoldersByParent(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As FolderIdRequest = New FolderIdRequest
            inValue.Header = Header
            inValue.FolderID = FolderID
            Return CType(Me, IWebFileManager).BeginGetFoldersByParent(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Renamed so that EndGetFoldersByParent can return the bare list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_EndGetFoldersByParent(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IWebFileManager.EndGetFoldersByParent
            Return MyBase.Channel.EndGetFoldersByParent(result)
        End Function

        ''' <summary>
        ''' Returns Value as received. A Nothing list is not replaced by an empty one.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndGetFoldersByParent(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of FolderInfoDataContract)
            Dim retVal As IWebResponseOf_ListOf_FolderInfoDataContract = CType(Me, IWebFileManager).EndGetFoldersByParent(result)
            Return retVal.Value
        End Function

        ''' <summary>
        ''' This is the begin step for GetFoldersByParentAsync. The parent id is read from index 1.
        ''' </summary>
        Private Function OnBeginGetFoldersByParent(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0), IWebAuthenticationHeader)
            Dim FolderID As Integer = CType(inValues(1), Integer)
            Return BeginGetFoldersByParent(Header, FolderID, callback, asyncState)
        End Function

        ''' <summary>
        ''' The list from EndGetFoldersByParent, Nothing included, becomes the single element of the
        ''' result array.
        ''' </summary>
        Private Function OnEndGetFoldersByParent(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.Collections.Generic.List(Of FolderInfoDataContract) = EndGetFoldersByParent(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises GetFoldersByParentCompleted with the list inside e.Results.
        ''' </summary>
        Private Sub OnGetFoldersByParentCompleted(ByVal state As Object)
            If (Not (Me.GetFoldersByParentCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetFoldersByParentCompleted(Me, New GetFoldersByParentCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Raised once per GetFoldersByParentAsync call. When several parents are listed at once,
        ''' e.UserState is the only way to tell which parent a reply belongs to.
        ''' </summary>
        Public Event GetFoldersByParentCompleted As System.EventHandler(Of GetFoldersByParentCompletedEventArgs)

        Public Overloads Sub GetFoldersByParentAsync(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer)
            GetFoldersByParentAsync(Header, FolderID, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the listing and returns at once.
        ''' </summary>
        Public Overloads Sub GetFoldersByParentAsync(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal userState As Object)
            If (Me.onBeginGetFoldersByParentDelegate Is Nothing) Then
                Me.onBeginGetFoldersByParentDelegate = AddressOf Me.OnBeginGetFoldersByParent
            End If
            If (Me.onEndGetFoldersByParentDelegate Is Nothing) Then
                Me.onEndGetFoldersByParentDelegate = AddressOf Me.OnEndGetFoldersByParent
            End If
            If (Me.onGetFoldersByParentCompletedDelegate Is Nothing) Then
                Me.onGetFoldersByParentCompletedDelegate = AddressOf Me.OnGetFoldersByParentCompleted
            End If
            ' The array holds the header, then the parent id, which OnBeginGetFoldersByParent
            ' reads back by position.
            MyBase.InvokeAsync(Me.onBeginGetFoldersByParentDelegate, New Object() {Header, FolderID}, Me.onEndGetFoldersByParentDelegate, Me.onGetFoldersByParentCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Message form. It returns the whole folder wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function GetFolderById(ByVal request As FolderIdRequest) As IWebResponseOf_FolderInfoDataContract Implements IWebFileManager.GetFolderById
            Return MyBase.Channel.GetFolderById(request)
        End Function

        ''' <summary>
        ''' Blocking lookup of one folder by its own id.
        ''' </summary>
        Public Function GetFolderById(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer) As FolderInfoDataContract
            Dim inValue As FolderIdRequest = New FolderIdRequest
            inValue.Header = Header
            inValue.FolderID = FolderID
            ' A fault or channel error is thrown here rather than returned as Nothing.
            Dim retVal As IWebResponseOf_FolderInfoDataContract = CType(Me, IWebFileManager).GetFolderById(inValue)
            ' Returns the folder contract from the response as is. The result is not checked
            ' against the FolderID that was asked for.
            Return retVal.Value
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetFolderById(ByVal request As FolderIdRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetFolderById
            Return MyBase.Channel.BeginGetFolderById(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Builds the same request as the blocking overload. End with EndGetFolderById to get the
        ''' contract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetFolderById(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As FolderIdRequest = New FolderIdRequest
            inValue.Header = Header
            inValue.FolderID = FolderID
            Return CType(Me, IWebFileManager).BeginGetFolderById(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Renamed so that EndGetFolderById can return the bare FolderInfoDataContract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_EndGetFolderById(ByVal result As System.IAsyncResult) As IWebResponseOf_FolderInfoDataContract Implements IWebFileManager.EndGetFolderById
            Return MyBase.Channel.EndGetFolderById(result)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndGetFolderById(ByVal result As System.IAsyncResult) As FolderInfoDataContract
            Dim retVal As IWebResponseOf_FolderInfoDataContract = CType(Me, IWebFileManager).EndGetFolderById(result)
            Return retVal.Value
        End Function

        ''' <summary>
        ''' This is the begin step for GetFolderByIdAsync. The folder id is read from index 1.
        ''' </summary>
        Private Function OnBeginGetFolderById(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0), IWebAuthenticationHeader)
            Dim FolderID As Integer = CType(inValues(1), Integer)
            Return BeginGetFolderById(Header, FolderID, callback, asyncState)
        End Function

        ''' <summary>
        ''' The folder contract becomes the single element of the result array.
        ''' </summary>
        Private Function OnEndGetFolderById(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As FolderInfoDataContract = EndGetFolderById(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises GetFolderByIdCompleted, passing e.Results, e.Error, e.Cancelled and e.UserState
        ''' through unchanged.
        ''' </summary>
        Private Sub OnGetFolderByIdCompleted(ByVal state As Object)
            If (Not (Me.GetFolderByIdCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetFolderByIdCompleted(Me, New GetFolderByIdCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        Public Event GetFolderByIdCompleted As System.EventHandler(Of GetFolderByIdCompletedEventArgs)

        Public Overloads Sub GetFolderByIdAsync(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer)
            GetFolderByIdAsync(Header, FolderID, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the lookup without blocking.
        ''' </summary>
        Public Overloads Sub GetFolderByIdAsync(ByVal Header As IWebAuthenticationHeader, ByVal FolderID As Integer, ByVal userState As Object)
            If (Me.onBeginGetFolderByIdDelegate Is Nothing) Then
                Me.onBeginGetFolderByIdDelegate = AddressOf Me.OnBeginGetFolderById
            End If
            If (Me.onEndGetFolderByIdDelegate Is Nothing) Then
                Me.onEndGetFolderByIdDelegate = AddressOf Me.OnEndGetFolderById
            End If
            If (Me.onGetFolderByIdCompletedDelegate Is Nothing) Then
                Me.onGetFolderByIdCompletedDelegate = AddressOf Me.OnGetFolderByIdCompleted
            End If
            ' The array holds the header, then FolderID, in the order OnBeginGetFolderById reads
            ' them.
            MyBase.InvokeAsync(Me.onBeginGetFolderByIdDelegate, New Object() {Header, FolderID}, Me.onEndGetFolderByIdDelegate, Me.onGetFolderByIdCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Here the request-shaped interface method is renamed as well, so the short name
        ''' GetMaxRequestLength belongs only to the overload taking a header. Code written against
        ''' IWebFileManager still reaches this member by its interface name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_GetMaxRequestLength(ByVal request As IWebRequest1) As IWebResponseOf_Int64 Implements IWebFileManager.GetMaxRequestLength
            ' Goes straight to the channel. The header-only GetMaxRequestLength overload builds
            ' the IWebRequest1 and reaches this member through the interface cast.
            Return MyBase.Channel.GetMaxRequestLength(request)
        End Function

        ''' <summary>
        ''' The limit is a 64-bit Long. Keep comparisons against file lengths in Long, since
        ''' narrowing to Integer overflows above 2,147,483,647.
        ''' </summary>
        Public Function GetMaxRequestLength(ByVal Header As IWebAuthenticationHeader) As Long
            ' IWebRequest1 gets only the header; no other field is set.
            Dim inValue As IWebRequest1 = New IWebRequest1
            inValue.Header = Header
            ' A fault or channel error is thrown from here.
            Dim retVal As IWebResponseOf_Int64 = CType(Me, IWebFileManager).GetMaxRequestLength(inValue)
            Return retVal.Value
        End Function

        ''' <summary>
        ''' Renamed for the same reason as the blocking form. The public BeginGetMaxRequestLength
        ''' takes the header directly.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_BeginGetMaxRequestLength(ByVal request As IWebRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetMaxRequestLength
            ' Raw Begin form that takes a prepared IWebRequest1.
            Return MyBase.Channel.BeginGetMaxRequestLength(request, callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetMaxRequestLength(ByVal Header As IWebAuthenticationHeader, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same header-only request as the blocking overload.
            Dim inValue As IWebRequest1 = New IWebRequest1
            inValue.Header = Header
            Return CType(Me, IWebFileManager).BeginGetMaxRequestLength(inValue, callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_EndGetMaxRequestLength(ByVal result As System.IAsyncResult) As IWebResponseOf_Int64 Implements IWebFileManager.EndGetMaxRequestLength
            ' Returns the IWebResponseOf_Int64 wrapper. EndGetMaxRequestLength unwraps it to a
            ' Long.
            Return MyBase.Channel.EndGetMaxRequestLength(result)
        End Function

        ''' <summary>
        ''' Blocks until the reply arrives and returns the Long from Value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndGetMaxRequestLength(ByVal result As System.IAsyncResult) As Long
            Dim retVal As IWebResponseOf_Int64 = CType(Me, IWebFileManager).EndGetMaxRequestLength(result)
            Return retVal.Value
        End Function

        ''' <summary>
        ''' This is the begin step for GetMaxRequestLengthAsync, called by ClientBase.InvokeAsync.
        ''' </summary>
        Private Function OnBeginGetMaxRequestLength(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the header is packed, so the array has a single slot.
            Dim Header As IWebAuthenticationHeader = CType(inValues(0), IWebAuthenticationHeader)
            Return BeginGetMaxRequestLength(Header, callback, asyncState)
        End Function

        Private Function OnEndGetMaxRequestLength(ByVal result As System.IAsyncResult) As Object()
            ' The Long is boxed into the result array and read back through
            ' GetMaxRequestLengthCompletedEventArgs.
            Dim retVal As Long = EndGetMaxRequestLength(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises GetMaxRequestLengthCompleted, with the boxed Long in e.Results on success.
        ''' </summary>
        Private Sub OnGetMaxRequestLengthCompleted(ByVal state As Object)
            If (Not (Me.GetMaxRequestLengthCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetMaxRequestLengthCompleted(Me, New GetMaxRequestLengthCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Raised once per GetMaxRequestLengthAsync call when a handler is attached.
        ''' </summary>
        Public Event GetMaxRequestLengthCompleted As System.EventHandler(Of GetMaxRequestLengthCompletedEventArgs)

        Public Overloads Sub GetMaxRequestLengthAsync(ByVal Header As IWebAuthenticationHeader)
            GetMaxRequestLengthAsync(Header, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the query without blocking. The limit arrives only through the event.
        ''' </summary>
        Public Overloads Sub GetMaxRequestLengthAsync(ByVal Header As IWebAuthenticationHeader, ByVal userState As Object)
            If (Me.onBeginGetMaxRequestLengthDelegate Is Nothing) Then
                Me.onBeginGetMaxRequestLengthDelegate = AddressOf Me.OnBeginGetMaxRequestLength
            End If
            If (Me.onEndGetMaxRequestLengthDelegate Is Nothing) Then
                Me.onEndGetMaxRequestLengthDelegate = AddressOf Me.OnEndGetMaxRequestLength
            End If
            If (Me.onGetMaxRequestLengthCompletedDelegate Is Nothing) Then
                Me.onGetMaxRequestLengthCompletedDelegate = AddressOf Me.OnGetMaxRequestLengthCompleted
            End If
            ' The array holds just the header, and OnBeginGetMaxRequestLength reads only index 0.
            MyBase.InvokeAsync(Me.onBeginGetMaxRequestLengthDelegate, New Object() {Header}, Me.onEndGetMaxRequestLengthDelegate, Me.onGetMaxRequestLengthCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Renamed like GetMaxRequestLength, so the short name belongs to the header-only overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_GetPortalRootFolders(ByVal request As IWebRequest1) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IWebFileManager.GetPortalRootFolders
            ' Goes straight to the channel. The header-only overload reaches this member through
            ' the interface cast.
            Return MyBase.Channel.GetPortalRootFolders(request)
        End Function

        ''' <summary>
        ''' Takes no folder id; the request carries only the header.
        ''' </summary>
        Public Function GetPortalRootFolders(ByVal Header As IWebAuthenticationHeader) As System.Collections.Generic.List(Of FolderInfoDataContract)
            ' Only the header is set on the request.
            Dim inValue As IWebRequest1 = New IWebRequest1
            inValue.Header = Header
            ' Errors are thrown here. A Nothing return comes from the reply's Value, which is
            ' passed on unchanged.
            Dim retVal As IWebResponseOf_ListOf_FolderInfoDataContract = CType(Me, IWebFileManager).GetPortalRootFolders(inValue)
            Return retVal.Value
        End Function

        ''' <summary>
        ''' Same renaming as the blocking form.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_BeginGetPortalRootFolders(ByVal request As IWebRequest1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetPortalRootFolders
            Return MyBase.Channel.BeginGetPortalRootFolders(request, callback, asyncState)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetPortalRootFolders(ByVal Header As IWebAuthenticationHeader, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same header-only request as the blocking overload.
            Dim inValue As IWebRequest1 = New IWebRequest1
            inValue.Header = Header
            Return CType(Me, IWebFileManager).BeginGetPortalRootFolders(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Renamed so that EndGetPortalRootFolders can return the bare list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_EndGetPortalRootFolders(ByVal result As System.IAsyncResult) As IWebResponseOf_ListOf_FolderInfoDataContract Implements IWebFileManager.EndGetPortalRootFolders
            Return MyBase.Channel.EndGetPortalRootFolders(result)
        End Function

        ''' <summary>
        ''' Returns Value as received, without substituting an empty list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndGetPortalRootFolders(ByVal result As System.IAsyncResult) As System.Collections.Generic.List(Of FolderInfoDataContract)
            Dim retVal As IWebResponseOf_ListOf_FolderInfoDataContract = CType(Me, IWebFileManager).EndGetPortalRootFolders(result)
            Return retVal.Value
        End Function

        ''' <summary>
        ''' This is the begin step for GetPortalRootFoldersAsync. It reads only the header, at index
        ''' 0.
        ''' </summary>
        Private Function OnBeginGetPortalRootFolders(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0), IWebAuthenticationHeader)
            Return BeginGetPortalRootFolders(Header, callback, asyncState)
        End Function

        ''' <summary>
        ''' The list, Nothing included, becomes the single element of the result array.
        ''' </summary>
        Private Function OnEndGetPortalRootFolders(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As System.Collections.Generic.List(Of FolderInfoDataContract) = EndGetPortalRootFolders(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises GetPortalRootFoldersCompleted with the list inside e.Results.
        ''' </summary>
        Private Sub OnGetPortalRootFoldersCompleted(ByVal state As Object)
            If (Not (Me.GetPortalRootFoldersCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetPortalRootFoldersCompleted(Me, New GetPortalRootFoldersCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Raised once per GetPortalRootFoldersAsync call when a handler is attached.
        ''' </summary>
        Public Event GetPortalRootFoldersCompleted As System.EventHandler(Of GetPortalRootFoldersCompletedEventArgs)

        Public Overloads Sub GetPortalRootFoldersAsync(ByVal Header As IWebAuthenticationHeader)
            GetPortalRootFoldersAsync(Header, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the root listing and returns at once.
        ''' </summary>
        Public Overloads Sub GetPortalRootFoldersAsync(ByVal Header As IWebAuthenticationHeader, ByVal userState As Object)
            If (Me.onBeginGetPortalRootFoldersDelegate Is Nothing) Then
                Me.onBeginGetPortalRootFoldersDelegate = AddressOf Me.OnBeginGetPortalRootFolders
            End If
            If (Me.onEndGetPortalRootFoldersDelegate Is Nothing) Then
                Me.onEndGetPortalRootFoldersDelegate = AddressOf Me.OnEndGetPortalRootFolders
            End If
            If (Me.onGetPortalRootFoldersCompletedDelegate Is Nothing) Then
                Me.onGetPortalRootFoldersCompletedDelegate = AddressOf Me.OnGetPortalRootFoldersCompleted
            End If
            ' A single-slot array holding the header.
            MyBase.InvokeAsync(Me.onBeginGetPortalRootFoldersDelegate, New Object() {Header}, Me.onEndGetPortalRootFoldersDelegate, Me.onGetPortalRootFoldersCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Message form that takes a prepared IWebRequestOf_Boolean.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function GetPortalSpaceUsed(ByVal request As IWebRequestOf_Boolean) As IWebResponseOf_String1 Implements IWebFileManager.GetPortalSpaceUsed
            Return MyBase.Channel.GetPortalSpaceUsed(request)
        End Function

        ''' <summary>
        ''' The result is a String, not a number, so parsing it is left to the caller. Parameter1 is
        ''' set on the request unchanged, and its effect is decided by the service.
        ''' </summary>
        Public Function GetPortalSpaceUsed(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As Boolean) As String
            ' Header and Parameter1 are the only fields set.
            Dim inValue As IWebRequestOf_Boolean = New IWebRequestOf_Boolean
            inValue.Header = Header
            inValue.Parameter1 = Parameter1
            ' A fault or channel error is thrown here, and no String is returned.
            Dim retVal As IWebResponseOf_String1 = CType(Me, IWebFileManager).GetPortalSpaceUsed(inValue)
            Return retVal.Value
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetPortalSpaceUsed(ByVal request As IWebRequestOf_Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginGetPortalSpaceUsed
            Return MyBase.Channel.BeginGetPortalSpaceUsed(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Builds the same request as the blocking overload. End with EndGetPortalSpaceUsed to get
        ''' the String.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginGetPortalSpaceUsed(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As IWebRequestOf_Boolean = New IWebRequestOf_Boolean
            inValue.Header = Header
            inValue.Parameter1 = Parameter1
            Return CType(Me, IWebFileManager).BeginGetPortalSpaceUsed(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Renamed so that EndGetPortalSpaceUsed can return the bare String.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_EndGetPortalSpaceUsed(ByVal result As System.IAsyncResult) As IWebResponseOf_String1 Implements IWebFileManager.EndGetPortalSpaceUsed
            Return MyBase.Channel.EndGetPortalSpaceUsed(result)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndGetPortalSpaceUsed(ByVal result As System.IAsyncResult) As String
            Dim retVal As IWebResponseOf_String1 = CType(Me, IWebFileManager).EndGetPortalSpaceUsed(result)
            Return retVal.Value
        End Function

        ''' <summary>
        ''' This is the begin step for GetPortalSpaceUsedAsync. Its CType from Object to Boolean
        ''' follows Visual Basic conversion rules: a boxed Boolean passes unchanged, but a String
        ''' such as "True" placed in that slot would be parsed rather than rejected.
        ''' </summary>
        Private Function OnBeginGetPortalSpaceUsed(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0), IWebAuthenticationHeader)
            ' The Boolean slot is read back at index 1, after the header.
            Dim Parameter1 As Boolean = CType(inValues(1), Boolean)
            Return BeginGetPortalSpaceUsed(Header, Parameter1, callback, asyncState)
        End Function

        ''' <summary>
        ''' The String becomes the single element of the result array.
        ''' </summary>
        Private Function OnEndGetPortalSpaceUsed(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = EndGetPortalSpaceUsed(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises GetPortalSpaceUsedCompleted with the String inside e.Results.
        ''' </summary>
        Private Sub OnGetPortalSpaceUsedCompleted(ByVal state As Object)
            If (Not (Me.GetPortalSpaceUsedCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetPortalSpaceUsedCompleted(Me, New GetPortalSpaceUsedCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Raised once per GetPortalSpaceUsedAsync call when a handler is attached.
        ''' </summary>
        Public Event GetPortalSpaceUsedCompleted As System.EventHandler(Of GetPortalSpaceUsedCompletedEventArgs)

        Public Overloads Sub GetPortalSpaceUsedAsync(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As Boolean)
            GetPortalSpaceUsedAsync(Header, Parameter1, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the query and returns at once.
        ''' </summary>
        Public Overloads Sub GetPortalSpaceUsedAsync(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As Boolean, ByVal userState As Object)
            If (Me.onBeginGetPortalSpaceUsedDelegate Is Nothing) Then
                Me.onBeginGetPortalSpaceUsedDelegate = AddressOf Me.OnBeginGetPortalSpaceUsed
            End If
            If (Me.onEndGetPortalSpaceUsedDelegate Is Nothing) Then
                Me.onEndGetPortalSpaceUsedDelegate = AddressOf Me.OnEndGetPortalSpaceUsed
            End If
            If (Me.onGetPortalSpaceUsedCompletedDelegate Is Nothing) Then
                Me.onGetPortalSpaceUsedCompletedDelegate = AddressOf Me.OnGetPortalSpaceUsedCompleted
            End If
            ' The array holds the header, then the boxed Boolean, in the order
            ' OnBeginGetPortalSpaceUsed reads them.
            MyBase.InvokeAsync(Me.onBeginGetPortalSpaceUsedDelegate, New Object() {Header, Parameter1}, Me.onEndGetPortalSpaceUsedDelegate, Me.onGetPortalSpaceUsedCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Message form that takes a prepared IWebRequestOf_String.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IsFileTypeAllowed(ByVal request As IWebRequestOf_String) As IWebResponseOf_Boolean Implements IWebFileManager.IsFileTypeAllowed
            Return MyBase.Channel.IsFileTypeAllowed(request)
        End Function

        ''' <summary>
        ''' Parameter1 is sent exactly as given. No trimming, case folding or extension parsing
        ''' happens on this side, so the caller must supply whatever form the service compares
        ''' against.
        ''' </summary>
        Public Function IsFileTypeAllowed(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As String) As Boolean
            ' Header and Parameter1 are the only fields set.
            Dim inValue As IWebRequestOf_String = New IWebRequestOf_String
            inValue.Header = Header
            inValue.Parameter1 = Parameter1
            ' A fault or channel error is thrown here. A False return therefore comes from the
            ' service, not from a failure.
            Dim retVal As IWebResponseOf_Boolean = CType(Me, IWebFileManager).IsFileTypeAllowed(inValue)
            Return retVal.Value
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginIsFileTypeAllowed(ByVal request As IWebRequestOf_String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebFileManager.BeginIsFileTypeAllowed
            Return MyBase.Channel.BeginIsFileTypeAllowed(request, callback, asyncState)
        End Function

        ''' <summary>
        ''' Builds the same request as the blocking overload. End with EndIsFileTypeAllowed to get
        ''' the Boolean.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function BeginIsFileTypeAllowed(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As IWebRequestOf_String = New IWebRequestOf_String
            inValue.Header = Header
            inValue.Parameter1 = Parameter1
            Return CType(Me, IWebFileManager).BeginIsFileTypeAllowed(inValue, callback, asyncState)
        End Function

        ''' <summary>
        ''' Renamed so that EndIsFileTypeAllowed can return the bare Boolean.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function IWebCF_IWebFileManager_EndIsFileTypeAllowed(ByVal result As System.IAsyncResult) As IWebResponseOf_Boolean Implements IWebFileManager.EndIsFileTypeAllowed
            Return MyBase.Channel.EndIsFileTypeAllowed(result)
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function EndIsFileTypeAllowed(ByVal result As System.IAsyncResult) As Boolean
            Dim retVal As IWebResponseOf_Boolean = CType(Me, IWebFileManager).EndIsFileTypeAllowed(result)
            Return retVal.Value
        End Function

        ''' <summary>
        ''' This is the begin step for IsFileTypeAllowedAsync, called by ClientBase.InvokeAsync.
        ''' </summary>
        Private Function OnBeginIsFileTypeAllowed(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0), IWebAuthenticationHeader)
            ' The String slot is read back at index 1, after the header.
            Dim Parameter1 As String = CType(inValues(1), String)
            Return BeginIsFileTypeAllowed(Header, Parameter1, callback, asyncState)
        End Function

        ''' <summary>
        ''' The Boolean is boxed as the single element of the result array.
        ''' </summary>
        Private Function OnEndIsFileTypeAllowed(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As Boolean = EndIsFileTypeAllowed(result)
            Return New Object() {retVal}
        End Function

        ''' <summary>
        ''' Raises IsFileTypeAllowedCompleted with the boxed Boolean inside e.Results.
        ''' </summary>
        Private Sub OnIsFileTypeAllowedCompleted(ByVal state As Object)
            If (Not (Me.IsFileTypeAllowedCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs = CType(state, System.ServiceModel.ClientBase(Of IWebFileManager).InvokeAsyncCompletedEventArgs)
                RaiseEvent IsFileTypeAllowedCompleted(Me, New IsFileTypeAllowedCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub

        ''' <summary>
        ''' When several types are checked at once, e.UserState is the only link from a reply to the
        ''' value that was asked about.
        ''' </summary>
        Public Event IsFileTypeAllowedCompleted As System.EventHandler(Of IsFileTypeAllowedCompletedEventArgs)

        Public Overloads Sub IsFileTypeAllowedAsync(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As String)
            IsFileTypeAllowedAsync(Header, Parameter1, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the check and returns at once.
        ''' </summary>
        Public Overloads Sub IsFileTypeAllowedAsync(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As String, ByVal userState As Object)
            If (Me.onBeginIsFileTypeAllowedDelegate Is Nothing) Then
                Me.onBeginIsFileTypeAllowedDelegate = AddressOf Me.OnBeginIsFileTypeAllowed
            End If
            If (Me.onEndIsFileTypeAllowedDelegate Is Nothing) Then
                Me.onEndIsFileTypeAllowedDelegate = AddressOf Me.OnEndIsFileTypeAllowed
            End If
            If (Me.onIsFileTypeAllowedCompletedDelegate Is Nothing) Then
                Me.onIsFileTypeAllowedCompletedDelegate = AddressOf Me.OnIsFileTypeAllowedCompleted
            End If
            ' The array holds the header, then Parameter1, which OnBeginIsFileTypeAllowed reads
            ' back by position.
            MyBase.InvokeAsync(Me.onBeginIsFileTypeAllowedDelegate, New Object() {Header, Parameter1}, Me.onEndIsFileTypeAllowedDelegate, Me.onIsFileTypeAllowedCompletedDelegate, userState)
        End Sub

        ''' <summary>
        ''' Each operation owns one begin delegate, one end delegate and one completion callback.
        ''' Each is set lazily by its XAsync method and never cleared.
        ''' </summary>
        Private onBeginAddFolderDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).BeginOperationDelegate

        ''' <summary>
        ''' ClientBase runs this delegate to end the channel call and produce the result array. The
        ''' begin and end delegates of an operation are always passed together in one InvokeAsync
        ''' call.
        ''' </summary>
        Private onEndAddFolderDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).EndOperationDelegate

        ''' <summary>
        ''' A SendOrPostCallback posted through the captured context to raise AddFolderCompleted.
        ''' </summary>
        Private onAddFolderCompletedDelegate As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' The fields from here on repeat the same begin, end and completion triple for each
        ''' remaining operation, each named after its operation.
        ''' </summary>
        Private onBeginCopyFileDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).BeginOperationDelegate

        Private onEndCopyFileDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).EndOperationDelegate

        Private onCopyFileCompletedDelegate As System.Threading.SendOrPostCallback

        Private onBeginDefaultProtectedFoldersDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).BeginOperationDelegate

        Private onEndDefaultProtectedFoldersDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).EndOperationDelegate

        Private onDefaultProtectedFoldersCompletedDelegate As System.Threading.SendOrPostCallback

        Private onBeginGetFilesByFolderDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).BeginOperationDelegate

        Private onEndGetFilesByFolderDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).EndOperationDelegate

        Private onGetFilesByFolderCompletedDelegate As System.Threading.SendOrPostCallback

        Private onBeginGetFileByIdDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).BeginOperationDelegate

        Private onEndGetFileByIdDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).EndOperationDelegate

        Private onGetFileByIdCompletedDelegate As System.Threading.SendOrPostCallback

        Private onBeginGetFoldersByParentDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).BeginOperationDelegate

        Private onEndGetFoldersByParentDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).EndOperationDelegate

        Private onGetFoldersByParentCompletedDelegate As System.Threading.SendOrPostCallback

        Private onBeginGetFolderByIdDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).BeginOperationDelegate

        Private onEndGetFolderByIdDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).EndOperationDelegate

        Private onGetFolderByIdCompletedDelegate As System.Threading.SendOrPostCallback

        Private onBeginGetMaxRequestLengthDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).BeginOperationDelegate

        Private onEndGetMaxRequestLengthDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).EndOperationDelegate

        Private onGetMaxRequestLengthCompletedDelegate As System.Threading.SendOrPostCallback

        Private onBeginGetPortalRootFoldersDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).BeginOperationDelegate

        Private onEndGetPortalRootFoldersDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).EndOperationDelegate

        Private onGetPortalRootFoldersCompletedDelegate As System.Threading.SendOrPostCallback

        Private onBeginGetPortalSpaceUsedDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).BeginOperationDelegate

        Private onEndGetPortalSpaceUsedDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).EndOperationDelegate

        Private onGetPortalSpaceUsedCompletedDelegate As System.Threading.SendOrPostCallback

        Private onBeginIsFileTypeAllowedDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).BeginOperationDelegate

        Private onEndIsFileTypeAllowedDelegate As System.ServiceModel.ClientBase(Of IWebFileManager).EndOperationDelegate

        Private onIsFileTypeAllowedCompletedDelegate As System.Threading.SendOrPostCallback

    End Class

End Namespace
