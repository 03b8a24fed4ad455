' Message contracts for a WCF client of a set of SOAP services. Request classes put a Header
' object into the SOAP header and their other fields, in a fixed order, into the message body.
' Response classes carry one body member, Value. Each message is wrapped, so WCF writes the fields
' inside an element named by WrapperName in the given WrapperNamespace. Each class has a
' parameterless constructor for WCF to use when it builds the message, and a second constructor
' that only copies its arguments into the fields.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Runtime.CompilerServices
Imports System.ServiceModel


''' <summary>
''' The body holds a wrapper element named EncryptionRequest that contains Key followed by Text, all
''' in the CoreService namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="EncryptionRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", IsWrapped:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class EncryptionRequest
    
    ''' <summary>
    ''' Header is typed As Object, so the compiler does not check what goes here; it is written as a
    ''' SOAP header, not into the body.
    ''' </summary>
    <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/CoreService")>  _
    Public Header As Object
    
    ''' <summary>
    ''' The Order values 0 and 1 fix the element order on the wire. Swapping them changes the
    ''' message the service receives.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", Order:=0)>  _
    Public Key As String
    
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/CoreService", Order:=1)>  _
    Public Text As String
    
    ''' <summary>
    ''' WCF calls this when it reads a message; any field it finds no element for stays Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' No argument is checked, so a Nothing key or text is placed into the message as it is.
    ''' </summary>
    Public Sub New( _
                Header As Object,  _
                Key As String,  _
                Text As String)
        MyBase.New
        Me.Header = Header
        Me.Key = Key
        Me.Text = Text
    End Sub
End Class

''' <summary>
''' Same pattern as EncryptionRequest, but in the IWebFileManager namespace, with the list of file
''' ids as the only body member.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteFilesRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class DeleteFilesRequest
    
    <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager")>  _
    Public Header As Object
    
    ''' <summary>
    ''' The list is serialized as given. An empty list or Nothing is not rejected here.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
    Public FileIds As List(Of Integer)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New( _
                Header As Object,  _
                FileIds As List(Of Integer))
        MyBase.New
        Me.Header = Header
        Me.FileIds = FileIds
    End Sub
End Class

''' <summary>
''' This is a response wrapper. Only Value is read from the body, and it has no header field.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_ListOf_IWebFileInfo", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class IWebResponseOf_ListOf_IWebFileInfo
    
    ''' <summary>
    ''' The items are typed As Object, so callers must cast each one to the type they expect.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
    Public Value As List(Of Object)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(Value As List(Of Object))
        MyBase.New
        Me.Value = Value
    End Sub
End Class

''' <summary>
''' This holds a single item instead of a list. Value is Nothing if the reply carries no matching
''' element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_IWebFileInfo", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class IWebResponseOf_IWebFileInfo
    
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
    Public Value As Object
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(Value As Object)
        MyBase.New
        Me.Value = Value
    End Sub
End Class

''' <summary>
''' Same shape as the file-list response, under its own wrapper name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_ListOf_IWebFolderInfo", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class IWebResponseOf_ListOf_IWebFolderInfo
    
    ''' <summary>
    ''' The items are untyped here too, so callers must cast them.
    ''' </summary>
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
    Public Value As List(Of Object)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(Value As List(Of Object))
        MyBase.New
        Me.Value = Value
    End Sub
End Class

''' <summary>
''' This is the single-object form of the folder response.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_IWebFolderInfo", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", IsWrapped:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class IWebResponseOf_IWebFolderInfo
    
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebFileManager", Order:=0)>  _
    Public Value As Object
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(Value As Object)
        MyBase.New
        Me.Value = Value
    End Sub
End Class

''' <summary>
''' This wrapper uses the IWebUserManager namespace, unlike the file responses. For Value to be
''' read, the namespace must match the one in the reply.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_IWebUserInfoContract", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", IsWrapped:=true),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class IWebResponseOf_IWebUserInfoContract
    
    <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://webservices.DotNetNuke.com/2007/12/IWebUserManager", Order:=0)>  _
    Public Value As Object
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(Value As Object)
        MyBase.New
        Me.Value = Value
    End Sub
End Class
