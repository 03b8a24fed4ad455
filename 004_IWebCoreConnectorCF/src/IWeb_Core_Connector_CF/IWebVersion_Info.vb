Namespace IWeb_Core_Connector_CF
''' <summary>
''' The service's version as it answers it, and its digits alone.
''' </summary>
Public Class IWebVersion_Info

    Private _VersionName As String
    Private _VersionNumber As String

    Public Property VersionName() As String
        Get
            Return _VersionName
        End Get
        Set(ByVal value As String)
            _VersionName = value
        End Set
    End Property

    Public Property VersionNumber() As String
        Get
            Return _VersionNumber
        End Get
        Set(ByVal value As String)
            _VersionNumber = value
        End Set
    End Property
End Class
End Namespace
