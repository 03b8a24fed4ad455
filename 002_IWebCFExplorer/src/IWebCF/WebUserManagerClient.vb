' Calls a remote user-manager service in two ways: it fetches one user record from a single string
' argument, and it creates a user from six strings. Every request carries an authentication
' header. Message contract classes set the wrapper and body layout of each request and response.
' The client class offers three styles for each operation: a blocking call, a Begin/End pair, and
' an Async method that raises an event. Convenience overloads build the request, call the
' interface member through a cast on Me, and return the response's Value. The event path passes
' cached delegates to ClientBase.InvokeAsync, which begins the call, ends it, then posts
' completion back to raise the Completed event.
Imports System.ComponentModel
Imports System.ServiceModel

Namespace IWebCFExplorer.IWebCF
    
    ''' <summary>
    ''' Request wrapper for GetUser. WrapperName and WrapperNamespace must match the element the
    ''' service reads, so changing them breaks the exchange even though the class name itself is
    ''' free to change.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="IWebRequestOf_String", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    Public Class IWebRequestOf_String1
        
        ''' <summary>
        ''' Serialized as a message header, not a body member, so the authentication data travels
        ''' apart from the operation's argument.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager")>  _
        Public Header As IWebAuthenticationHeader
        
        ''' <summary>
        ''' The only body member. Order 0 fixes its place inside the wrapper element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", Order:=0)>  _
        Public Parameter1 As String
        
        ''' <summary>
        ''' Parameterless constructor lets the message serializer create an empty instance and then
        ''' set the fields.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Used when a caller wants to build the request directly. The convenience overloads
        ''' instead create it empty and assign both fields.
        ''' </summary>
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As String)
            MyBase.New
            Me.Header = Header
            Me.Parameter1 = Parameter1
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for GetUser. Its single body member is the user record that the GetUser and
    ''' EndGetUser overloads unwrap and return.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_UserInfoDataContract", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_UserInfoDataContract
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", Order:=0)>  _
        Public Value As UserInfoDataContract
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Value As UserInfoDataContract)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
    
    ''' <summary>
    ''' Request wrapper for CreateUser. Order values 0 through 5 fix the serialized sequence of the
    ''' six string fields. Adding a field means choosing its Order so the wire sequence still
    ''' matches what the service reads.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateUserRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", IsWrapped:=true),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class CreateUserRequest
        
        ''' <summary>
        ''' Same header placement as in the GetUser request, so one header object can serve both
        ''' operations.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager")>  _
        Public Header As IWebAuthenticationHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", Order:=0)>  _
        Public DisplayName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", Order:=1)>  _
        Public Email As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", Order:=2)>  _
        Public FirstName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", Order:=3)>  _
        Public LastName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", Order:=4)>  _
        Public Password As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", Order:=5)>  _
        Public Username As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns every member. Its argument order matches the Order sequence and the array layout
        ''' that CreateUserAsync builds and OnBeginCreateUser unpacks.
        ''' </summary>
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal DisplayName As String, ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Password As String, ByVal Username As String)
            MyBase.New
            Me.Header = Header
            Me.DisplayName = DisplayName
            Me.Email = Email
            Me.FirstName = FirstName
            Me.LastName = LastName
            Me.Password = Password
            Me.Username = Username
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for CreateUser. It holds the single string that EndCreateUser and the
    ''' blocking CreateUser overload return without the wrapper.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_String", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", IsWrapped:=true),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    Public Class IWebResponseOf_String2
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", Order:=0)>  _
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
    ''' Event data for CreateUserCompleted. It wraps the object array produced by OnEndCreateUser
    ''' and exposes slot 0 as a string.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    Public Class CreateUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array from the async pipeline. Only index 0 is read, and only after the error check in
        ''' Result.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws first when the call failed or was cancelled, so a failed call surfaces
                ' its exception here instead of a confusing cast or index error on the line below.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for GetUserCompleted. It mirrors the CreateUser version but types slot 0 as the
    ''' user record.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    Public Class GetUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UserInfoDataContract
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast matches because OnEndGetUser places the unwrapped UserInfoDataContract,
                ' which may be Nothing, at index 0.
                Return CType(Me.results(0),UserInfoDataContract)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' ClientBase owns the channel. Each operation appears as an interface member that forwards to
    ''' Channel, with convenience overloads layered on top that build requests and unwrap responses.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    Public Class WebUserManagerClient
        Inherits System.ServiceModel.ClientBase(Of IWebUserManager)
        Implements IWebUserManager
        
        ''' <summary>
        ''' These three GetUser delegates are created on the first GetUserAsync call and reused by
        ''' later calls.
        ''' </summary>
        Private onBeginGetUserDelegate As BeginOperationDelegate
        
        Private onEndGetUserDelegate As EndOperationDelegate
        
        Private onGetUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazy caching for the CreateUser path, filled in by CreateUserAsync.
        ''' </summary>
        Private onBeginCreateUserDelegate As BeginOperationDelegate
        
        Private onEndCreateUserDelegate As EndOperationDelegate
        
        Private onCreateUserCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the endpoint taken from configuration. The other constructors choose a named
        ''' endpoint, or override the address or the binding, and pass straight to ClientBase.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised by OnGetUserCompleted once a GetUserAsync call finishes. If no handler is
        ''' attached when completion arrives, the result is discarded.
        ''' </summary>
        Public Event GetUserCompleted As System.EventHandler(Of GetUserCompletedEventArgs)
        
        Public Event CreateUserCompleted As System.EventHandler(Of CreateUserCompletedEventArgs)
        
        ''' <summary>
        ''' Interface implementation. The channel does the actual send and receive and returns the
        ''' whole response wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetUser(ByVal request As IWebRequestOf_String1) As IWebResponseOf_UserInfoDataContract Implements IWebUserManager.GetUser
            Return MyBase.Channel.GetUser(request)
        End Function
        
        ''' <summary>
        ''' Builds a request from the loose arguments, calls the interface member, and returns only
        ''' Value. For example, GetUser(h, "x") sends a request with Header h and Parameter1 "x" and
        ''' returns the record inside the reply.
        ''' </summary>
        Public Function GetUser(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As String) As UserInfoDataContract
            Dim inValue As IWebRequestOf_String1 = New IWebRequestOf_String1()
            inValue.Header = Header
            inValue.Parameter1 = Parameter1
            ' Casting Me to the interface reaches the Implements member. This matters most for the
            ' End methods, where the implementing member has a different name.
            Dim retVal As IWebResponseOf_UserInfoDataContract = CType(Me,IWebUserManager).GetUser(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Begins the call on the channel. The result must later be passed to the matching End
        ''' method to obtain the reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetUser(ByVal request As IWebRequestOf_String1, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebUserManager.BeginGetUser
            Return MyBase.Channel.BeginGetUser(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Convenience Begin overload. It wraps the arguments into a request and starts the same
        ''' channel call as the interface member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginGetUser(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As IWebRequestOf_String1 = New IWebRequestOf_String1()
            inValue.Header = Header
            inValue.Parameter1 = Parameter1
            Return CType(Me,IWebUserManager).BeginGetUser(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Carries a prefixed name because EndGetUser is used by the overload that returns the
        ''' unwrapped record. Code inside the class reaches it through the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IWebCF_IWebUserManager_EndGetUser(ByVal result As System.IAsyncResult) As IWebResponseOf_UserInfoDataContract Implements IWebUserManager.EndGetUser
            Return MyBase.Channel.EndGetUser(result)
        End Function
        
        ''' <summary>
        ''' Finishes a call started by either BeginGetUser overload and returns Value instead of the
        ''' wrapper. Any fault from the service surfaces here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndGetUser(ByVal result As System.IAsyncResult) As UserInfoDataContract
            Dim retVal As IWebResponseOf_UserInfoDataContract = CType(Me,IWebUserManager).EndGetUser(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Matches BeginOperationDelegate. It unpacks the array built in GetUserAsync, with the
        ''' header at index 0 and the parameter at index 1, so the array layout and these indexes
        ''' must stay in step.
        ''' </summary>
        Private Function OnBeginGetUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim Parameter1 As String = CType(inValues(1),String)
            Return Me.BeginGetUser(Header, Parameter1, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single result in a one-element array, because GetUserCompletedEventArgs reads
        ''' index 0.
        ''' </summary>
        Private Function OnEndGetUser(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As UserInfoDataContract = Me.EndGetUser(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs through the SendOrPostCallback given to InvokeAsync. The state is ClientBase's
        ''' completed-args object, which carries the results, error, cancellation flag and user
        ''' state.
        ''' </summary>
        Private Sub OnGetUserCompleted(ByVal state As Object)
            ' Reads the event's backing field so that no event args are built when nobody is
            ' subscribed.
            If (Not (Me.GetUserCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebUserManager).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IWebUserManager).InvokeAsyncCompletedEventArgs)
                RaiseEvent GetUserCompleted(Me, New GetUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as the overload below with no user state, so the handler receives Nothing in
        ''' UserState.
        ''' </summary>
        Public Overloads Sub GetUserAsync(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As String)
            Me.GetUserAsync(Header, Parameter1, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back in the event args, which lets a handler tell overlapping calls
        ''' apart.
        ''' </summary>
        Public Overloads Sub GetUserAsync(ByVal Header As IWebAuthenticationHeader, ByVal Parameter1 As String, ByVal userState As Object)
            If (Me.onBeginGetUserDelegate Is Nothing) Then
                Me.onBeginGetUserDelegate = AddressOf Me.OnBeginGetUser
            End If
            If (Me.onEndGetUserDelegate Is Nothing) Then
                Me.onEndGetUserDelegate = AddressOf Me.OnEndGetUser
            End If
            If (Me.onGetUserCompletedDelegate Is Nothing) Then
                Me.onGetUserCompletedDelegate = AddressOf Me.OnGetUserCompleted
            End If
            ' ClientBase calls the begin delegate with the packed array, then the end delegate
            ' when the reply arrives, then posts the completed delegate with the results or error.
            MyBase.InvokeAsync(Me.onBeginGetUserDelegate, New Object() {Header, Parameter1}, Me.onEndGetUserDelegate, Me.onGetUserCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Interface implementation for CreateUser. It forwards the prepared request to the channel
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function CreateUser(ByVal request As CreateUserRequest) As IWebResponseOf_String2 Implements IWebUserManager.CreateUser
            Return MyBase.Channel.CreateUser(request)
        End Function
        
        ''' <summary>
        ''' Copies the seven arguments into a request, calls the interface member, and returns only
        ''' the string Value from the reply.
        ''' </summary>
        Public Function CreateUser(ByVal Header As IWebAuthenticationHeader, ByVal DisplayName As String, ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Password As String, ByVal Username As String) As String
            Dim inValue As CreateUserRequest = New CreateUserRequest()
            inValue.Header = Header
            inValue.DisplayName = DisplayName
            inValue.Email = Email
            inValue.FirstName = FirstName
            inValue.LastName = LastName
            inValue.Password = Password
            inValue.Username = Username
            Dim retVal As IWebResponseOf_String2 = CType(Me,IWebUserManager).CreateUser(inValue)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Begins CreateUser on the channel. The returned IAsyncResult must be passed to an End
        ''' method to read the reply.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateUser(ByVal request As CreateUserRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IWebUserManager.BeginCreateUser
            Return MyBase.Channel.BeginCreateUser(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the request the same way as the blocking overload, then starts the asynchronous
        ''' channel call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginCreateUser(ByVal Header As IWebAuthenticationHeader, ByVal DisplayName As String, ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Password As String, ByVal Username As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As CreateUserRequest = New CreateUserRequest()
            inValue.Header = Header
            inValue.DisplayName = DisplayName
            inValue.Email = Email
            inValue.FirstName = FirstName
            inValue.LastName = LastName
            inValue.Password = Password
            inValue.Username = Username
            Return CType(Me,IWebUserManager).BeginCreateUser(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Prefixed for the same reason as the GetUser counterpart: EndCreateUser is used by the
        ''' overload that returns the plain string.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IWebCF_IWebUserManager_EndCreateUser(ByVal result As System.IAsyncResult) As IWebResponseOf_String2 Implements IWebUserManager.EndCreateUser
            Return MyBase.Channel.EndCreateUser(result)
        End Function
        
        ''' <summary>
        ''' Completes a CreateUser call and returns Value. Any error from the service is thrown
        ''' here.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndCreateUser(ByVal result As System.IAsyncResult) As String
            Dim retVal As IWebResponseOf_String2 = CType(Me,IWebUserManager).EndCreateUser(result)
            Return retVal.Value
        End Function
        
        ''' <summary>
        ''' Indexes 0 to 6 mirror the array built in CreateUserAsync: header, then display name,
        ''' email, first name, last name, password and username. Because all six values are strings,
        ''' a reordered array would put them in the wrong fields without raising any error.
        ''' </summary>
        Private Function OnBeginCreateUser(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim Header As IWebAuthenticationHeader = CType(inValues(0),IWebAuthenticationHeader)
            Dim DisplayName As String = CType(inValues(1),String)
            Dim Email As String = CType(inValues(2),String)
            Dim FirstName As String = CType(inValues(3),String)
            Dim LastName As String = CType(inValues(4),String)
            Dim Password As String = CType(inValues(5),String)
            Dim Username As String = CType(inValues(6),String)
            Return Me.BeginCreateUser(Header, DisplayName, Email, FirstName, LastName, Password, Username, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Places the string result at index 0, which CreateUserCompletedEventArgs.Result reads.
        ''' </summary>
        Private Function OnEndCreateUser(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndCreateUser(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Builds CreateUserCompletedEventArgs from ClientBase's completed state and raises the
        ''' event, but only when a handler is attached.
        ''' </summary>
        Private Sub OnCreateUserCompleted(ByVal state As Object)
            If (Not (Me.CreateUserCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of IWebUserManager).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of IWebUserManager).InvokeAsyncCompletedEventArgs)
                RaiseEvent CreateUserCompleted(Me, New CreateUserCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Calls the full overload with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub CreateUserAsync(ByVal Header As IWebAuthenticationHeader, ByVal DisplayName As String, ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Password As String, ByVal Username As String)
            Me.CreateUserAsync(Header, DisplayName, Email, FirstName, LastName, Password, Username, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates each delegate once and stores it in a field, so repeated calls reuse the same
        ''' delegate objects.
        ''' </summary>
        Public Overloads Sub CreateUserAsync(ByVal Header As IWebAuthenticationHeader, ByVal DisplayName As String, ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Password As String, ByVal Username As String, ByVal userState As Object)
            If (Me.onBeginCreateUserDelegate Is Nothing) Then
                Me.onBeginCreateUserDelegate = AddressOf Me.OnBeginCreateUser
            End If
            If (Me.onEndCreateUserDelegate Is Nothing) Then
                Me.onEndCreateUserDelegate = AddressOf Me.OnEndCreateUser
            End If
            If (Me.onCreateUserCompletedDelegate Is Nothing) Then
                Me.onCreateUserCompletedDelegate = AddressOf Me.OnCreateUserCompleted
            End If
            ' The array order here must match the indexes read in OnBeginCreateUser.
            MyBase.InvokeAsync(Me.onBeginCreateUserDelegate, New Object() {Header, DisplayName, Email, FirstName, LastName, Password, Username}, Me.onEndCreateUserDelegate, Me.onCreateUserCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
