' Carries the outcome of four asynchronous service calls to the handlers of their completion
' events: portal root folders, maximum request length, portal space used, and whether a file type
' is allowed. Each class passes the error, cancel flag and caller state to the
' AsyncCompletedEventArgs base and keeps the call's return values in a private object array.
' Reading Result first lets the base class throw if the call failed or was cancelled, and then
' casts the first array element to the operation's return type.
Imports System.ComponentModel
Imports System.ServiceModel

Namespace IWebCFExplorer.IWebCF
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetPortalRootFoldersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's return values; only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of FolderInfoDataContract)
            Get
                ' Throws when Error is set or Cancelled is true, so the cast below runs only after
                ' a successful call.
                Me.RaiseExceptionIfNecessary
                ' If element 0 is Nothing, the cast yields Nothing rather than an empty list.
                Return CType(Me.results(0),System.Collections.Generic.List(Of FolderInfoDataContract))
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetMaxRequestLengthCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' CType turns a Nothing element into 0, so a missing value looks like a length of
                ' zero.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetPortalSpaceUsedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The space used comes back as text, not a number, so callers must parse it
                ' themselves if they need a value.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IsFileTypeAllowedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing element converts to False, the same as a disallowed file type.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

End Namespace
