' Defines the WCF types exchanged with the IWebCF file-transfer service: four data contracts (an
' authentication header plus user, file and folder records) and three message contracts for an
' upload request, a file-id request and a byte-array reply. Each data contract keeps its values in
' private backing fields. Each data member setter compares the incoming value with the stored one,
' and only on a difference writes it and raises PropertyChanged, so bound controls hear only of
' changes. ExtensionData keeps unrecognised XML elements across round trips. The message contracts
' send IWebAuthenticationHeader as a SOAP header and their other fields as ordered body elements.
Option Strict On
Option Explicit On

Imports System
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.Collections.Generic

Namespace IWebCFExplorer.IWebCF
    
    ''' <summary>
    ''' The contract name and namespace here are what DataContractSerializer matches against the XML
    ''' element names and namespace, so they must stay identical to the service's contract or its
    ''' members will not be matched. Serializable together with OptionalField on each field lets the
    ''' classic formatters read streams that lack a field. DebuggerStepThrough makes the debugger
    ''' step over these accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="IWebAuthenticationHeader", [Namespace]:="http://schemas.datacontract.org/2004/07/DotN"& _ 
        "etNuke.Modules.IWebCF"),  _
     System.SerializableAttribute()>  _
    Public Class IWebAuthenticationHeader
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the binary formatter from writing the extension data; only the data
        ''' contract serializer fills and reads it, through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization succeed when a stream lacks this field,
        ''' leaving it at Nothing; the fields below behave the same, with Integer fields left at 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EncryptedField As String
        
        ''' <summary>
        ''' Integer fields are value types, so when absent they read as 0, which cannot be told
        ''' apart from a real 0 sent by the server.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ModuleIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PasswordField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PortalIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsernameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WebPageCallField As String
        
        ''' <summary>
        ''' On read, DataContractSerializer stores here any XML elements this class has no member
        ''' for, and on write it emits them again, so fields added on the server are passed back
        ''' unchanged. Browsable(false) hides it from property grids, and its setter raises no
        ''' PropertyChanged.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name or Order given, each member is written under its property name and members
        ''' are ordered alphabetically on the wire: Encrypted, ModuleId, Password, PortalID, UserID,
        ''' Username, WebPageCall. IsRequired stays False, so a missing element leaves the field at
        ''' its default. Encrypted is typed String, so a Boolean assigned to it is sent as the text
        ''' "True" or "False".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Encrypted() As String
            Get
                Return Me.EncryptedField
            End Get
            Set
                ' Strings are compared by reference, not content: assigning a different String
                ' instance holding the same text still stores it and raises PropertyChanged, while
                ' reassigning the same instance, or Nothing over Nothing, raises nothing. Every
                ' String setter in this file follows the same rule.
                If (Object.ReferenceEquals(Me.EncryptedField, value) <> true) Then
                    Me.EncryptedField = value
                    Me.RaisePropertyChanged("Encrypted")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ModuleId() As Integer
            Get
                Return Me.ModuleIdField
            End Get
            Set
                ' Integer.Equals compares values, so setting ModuleId to 5 when it is already 5
                ' neither writes nor raises PropertyChanged; PortalID and UserID below work the
                ' same way.
                If (Me.ModuleIdField.Equals(value) <> true) Then
                    Me.ModuleIdField = value
                    Me.RaisePropertyChanged("ModuleId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Password() As String
            Get
                Return Me.PasswordField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PasswordField, value) <> true) Then
                    Me.PasswordField = value
                    Me.RaisePropertyChanged("Password")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PortalID() As Integer
            Get
                Return Me.PortalIDField
            End Get
            Set
                If (Me.PortalIDField.Equals(value) <> true) Then
                    Me.PortalIDField = value
                    Me.RaisePropertyChanged("PortalID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserID() As Integer
            Get
                Return Me.UserIDField
            End Get
            Set
                If (Me.UserIDField.Equals(value) <> true) Then
                    Me.UserIDField = value
                    Me.RaisePropertyChanged("UserID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Username() As String
            Get
                Return Me.UsernameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UsernameField, value) <> true) Then
                    Me.UsernameField = value
                    Me.RaisePropertyChanged("Username")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property WebPageCall() As String
            Get
                Return Me.WebPageCallField
            End Get
            Set
                If (Object.ReferenceEquals(Me.WebPageCallField, value) <> true) Then
                    Me.WebPageCallField = value
                    Me.RaisePropertyChanged("WebPageCall")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by each data member setter after the field is updated, so handlers read the new
        ''' value; with no handlers attached, RaiseEvent does nothing.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each setter passes its own property name as a string literal, so renaming a property
        ''' means changing the literal too, or listeners keyed on the name stop matching.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender is Me and the arguments carry only the name; listeners read the new value
            ' back from the property.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same pattern as IWebAuthenticationHeader, under the name UserInfoDataContract in the same
    ''' contract namespace; its members serialize alphabetically from AffiliateID to Username.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserInfoDataContract", [Namespace]:="http://schemas.datacontract.org/2004/07/DotNetN"& _ 
        "uke.Modules.IWebCF"),  _
     System.SerializableAttribute()>  _
    Public Class UserInfoDataContract
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AffiliateIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DisplayNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EmailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IsSuperUserField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PasswordField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PortalIDField As Integer
        
        ''' <summary>
        ''' Roles stays Nothing when the element is absent, so iterating it without a Nothing check
        ''' throws NullReferenceException.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RolesField As System.Collections.Generic.List(Of String)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UsernameField As String
        
        ''' <summary>
        ''' Holds user elements this class does not model, for example fields a newer server adds,
        ''' so they are written back when this record is sent again.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' AffiliateID is compared by value; writing the current number again raises nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property AffiliateID() As Integer
            Get
                Return Me.AffiliateIDField
            End Get
            Set
                If (Me.AffiliateIDField.Equals(value) <> true) Then
                    Me.AffiliateIDField = value
                    Me.RaisePropertyChanged("AffiliateID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DisplayName() As String
            Get
                Return Me.DisplayNameField
            End Get
            Set
                ' DisplayName, Email, FirstName and LastName all use reference comparison, so
                ' reloading the same text from another source raises PropertyChanged for each even
                ' though nothing visible changed.
                If (Object.ReferenceEquals(Me.DisplayNameField, value) <> true) Then
                    Me.DisplayNameField = value
                    Me.RaisePropertyChanged("DisplayName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Email() As String
            Get
                Return Me.EmailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EmailField, value) <> true) Then
                    Me.EmailField = value
                    Me.RaisePropertyChanged("Email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> true) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IsSuperUser() As Boolean
            Get
                Return Me.IsSuperUserField
            End Get
            Set
                ' Boolean.Equals compares values, so only a real flip from False to True or back
                ' raises PropertyChanged.
                If (Me.IsSuperUserField.Equals(value) <> true) Then
                    Me.IsSuperUserField = value
                    Me.RaisePropertyChanged("IsSuperUser")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LastNameField, value) <> true) Then
                    Me.LastNameField = value
                    Me.RaisePropertyChanged("LastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Password() As String
            Get
                Return Me.PasswordField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PasswordField, value) <> true) Then
                    Me.PasswordField = value
                    Me.RaisePropertyChanged("Password")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PortalID() As Integer
            Get
                Return Me.PortalIDField
            End Get
            Set
                If (Me.PortalIDField.Equals(value) <> true) Then
                    Me.PortalIDField = value
                    Me.RaisePropertyChanged("PortalID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The getter hands out the stored list itself, so a caller that edits it changes this
        ''' record without going through the setter.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Roles() As System.Collections.Generic.List(Of String)
            Get
                Return Me.RolesField
            End Get
            Set
                ' Only replacing the list with another instance raises PropertyChanged; adding or
                ' removing roles on the existing list changes it in place and raises nothing,
                ' since the reference is unchanged.
                If (Object.ReferenceEquals(Me.RolesField, value) <> true) Then
                    Me.RolesField = value
                    Me.RaisePropertyChanged("Roles")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserID() As Integer
            Get
                Return Me.UserIDField
            End Get
            Set
                If (Me.UserIDField.Equals(value) <> true) Then
                    Me.UserIDField = value
                    Me.RaisePropertyChanged("UserID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Username() As String
            Get
                Return Me.UsernameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UsernameField, value) <> true) Then
                    Me.UsernameField = value
                    Me.RaisePropertyChanged("Username")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' File metadata record; members serialize alphabetically: ContentType, Extension, FileId,
    ''' FileName, FolderId, Height, LastModified, Size, Width.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FileInfoDataContract", [Namespace]:="http://schemas.datacontract.org/2004/07/DotNetN"& _ 
        "uke.Modules.IWebCF"),  _
     System.SerializableAttribute()>  _
    Public Class FileInfoDataContract
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContentTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ExtensionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FileNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FolderIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HeightField As Integer
        
        ''' <summary>
        ''' Date is a value type, so an absent element leaves it at Date.MinValue rather than
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastModifiedField As Date
        
        ''' <summary>
        ''' Size is an Integer, so it holds at most 2147483647; a larger number in the XML cannot be
        ''' read into it and fails deserialization.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SizeField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private WidthField As Integer
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ContentType and Extension are plain strings taken from the XML; nothing here checks that
        ''' they agree with FileName.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContentType() As String
            Get
                Return Me.ContentTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContentTypeField, value) <> true) Then
                    Me.ContentTypeField = value
                    Me.RaisePropertyChanged("ContentType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Extension() As String
            Get
                Return Me.ExtensionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ExtensionField, value) <> true) Then
                    Me.ExtensionField = value
                    Me.RaisePropertyChanged("Extension")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileId() As Integer
            Get
                Return Me.FileIdField
            End Get
            Set
                If (Me.FileIdField.Equals(value) <> true) Then
                    Me.FileIdField = value
                    Me.RaisePropertyChanged("FileId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FileName() As String
            Get
                Return Me.FileNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FileNameField, value) <> true) Then
                    Me.FileNameField = value
                    Me.RaisePropertyChanged("FileName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FolderId() As Integer
            Get
                Return Me.FolderIdField
            End Get
            Set
                If (Me.FolderIdField.Equals(value) <> true) Then
                    Me.FolderIdField = value
                    Me.RaisePropertyChanged("FolderId")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Height and Width are Integers with no range check; they read as 0 when the server omits
        ''' them.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Height() As Integer
            Get
                Return Me.HeightField
            End Get
            Set
                If (Me.HeightField.Equals(value) <> true) Then
                    Me.HeightField = value
                    Me.RaisePropertyChanged("Height")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LastModified() As Date
            Get
                Return Me.LastModifiedField
            End Get
            Set
                ' Date.Equals compares only the tick count and ignores Kind, so assigning the same
                ' ticks with a different Kind (Local versus Utc) neither stores the new value nor
                ' raises PropertyChanged.
                If (Me.LastModifiedField.Equals(value) <> true) Then
                    Me.LastModifiedField = value
                    Me.RaisePropertyChanged("LastModified")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Size() As Integer
            Get
                Return Me.SizeField
            End Get
            Set
                If (Me.SizeField.Equals(value) <> true) Then
                    Me.SizeField = value
                    Me.RaisePropertyChanged("Size")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Width() As Integer
            Get
                Return Me.WidthField
            End Get
            Set
                If (Me.WidthField.Equals(value) <> true) Then
                    Me.WidthField = value
                    Me.RaisePropertyChanged("Width")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Smallest record: just FolderId and FolderName, serialized in that order, with the same
    ''' change notification and extension data behaviour.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FolderInfoDataContract", [Namespace]:="http://schemas.datacontract.org/2004/07/DotNetN"& _ 
        "uke.Modules.IWebCF"),  _
     System.SerializableAttribute()>  _
    Public Class FolderInfoDataContract
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FolderIdField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FolderNameField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' FolderId is compared by value; FolderName below is compared by reference, like the other
        ''' strings.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FolderId() As Integer
            Get
                Return Me.FolderIdField
            End Get
            Set
                If (Me.FolderIdField.Equals(value) <> true) Then
                    Me.FolderIdField = value
                    Me.RaisePropertyChanged("FolderId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property FolderName() As String
            Get
                Return Me.FolderNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FolderNameField, value) <> true) Then
                    Me.FolderNameField = value
                    Me.RaisePropertyChanged("FolderName")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' IsWrapped True puts the body members inside one wrapper element named UploadFileRequest in
    ''' the given namespace, which must match what the service operation expects. Unlike the data
    ''' contracts, this class has no change notification or extension data, and its members are
    ''' plain public fields.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UploadFileRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWe"& _ 
        "bFileTransferManager", IsWrapped:=true)>  _
    Public Class UploadFileRequest
        
        ''' <summary>
        ''' Sent as a SOAP header rather than in the body, serialized with the
        ''' IWebAuthenticationHeader data contract, so the credentials travel apart from the file
        ''' payload.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager")>  _
        Public Header As IWebAuthenticationHeader
        
        ''' <summary>
        ''' Order fixes the body sequence as Content, FileName, FolderId; with a text encoding the
        ''' byte array is written as base64.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", Order:=0)>  _
        Public Content() As Byte
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", Order:=1)>  _
        Public FileName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", Order:=2)>  _
        Public FolderId As Integer
        
        ''' <summary>
        ''' The parameterless constructor lets WCF create an instance and fill the public fields
        ''' when reading a message; callers may also set the fields afterwards.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given references as they are; Content keeps the caller's array, so changes to
        ''' that array before the message is sent show up in the upload.
        ''' </summary>
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal Content() As Byte, ByVal FileName As String, ByVal FolderId As Integer)
            MyBase.New
            Me.Header = Header
            Me.Content = Content
            Me.FileName = FileName
            Me.FolderId = FolderId
        End Sub
    End Class
    
    ''' <summary>
    ''' Wrapped request carrying only the credentials header and a file id in the body, for
    ''' operations that act on one file by its id.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="FileIdRequest", WrapperNamespace:="http://webservices.DotNetNuke.com/2007/12/IWebFi"& _ 
        "leTransferManager", IsWrapped:=true)>  _
    Public Class FileIdRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager")>  _
        Public Header As IWebAuthenticationHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", Order:=0)>  _
        Public FileId As Integer
        
        ''' <summary>
        ''' Needed so WCF can create the request when reading a message; the fields are then set
        ''' directly.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the header reference given, so one header object can be shared by several
        ''' requests, and changing it later affects every one not yet sent.
        ''' </summary>
        Public Sub New(ByVal Header As IWebAuthenticationHeader, ByVal FileId As Integer)
            MyBase.New
            Me.Header = Header
            Me.FileId = FileId
        End Sub
    End Class
    
    ''' <summary>
    ''' Wrapped reply with no header; the body holds a single Value element with the returned bytes,
    ''' and the wrapper name must match the service's reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IWebResponseOf_ArrayOfByte", WrapperNamespace:="http://webservices.DotNetNuke.com/"& _ 
        "2007/12/IWebFileTransferManager", IsWrapped:=true)>  _
    Public Class IWebResponseOf_ArrayOfByte
        
        ''' <summary>
        ''' An absent Value element leaves this Nothing, so reading Length without a check throws
        ''' NullReferenceException.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://webservices.DotNetNuke.com/2007/12/IWebFileTransferManager", Order:=0)>  _
        Public Value() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given array reference in Value without copying it.
        ''' </summary>
        Public Sub New(ByVal Value() As Byte)
            MyBase.New
            Me.Value = Value
        End Sub
    End Class
End Namespace
