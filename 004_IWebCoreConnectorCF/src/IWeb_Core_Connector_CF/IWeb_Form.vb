Imports DotNetNuke.Modules.IWebCF.Client

Namespace IWeb_Core_Connector_CF
''' <summary>
''' Takes the service's address and the credentials that IWebAuthentication attaches, and asks the
''' core service for its version.
''' </summary>
Public Class IWeb_Form

    ''' <summary>
    ''' Built from the address as it is typed now, without the protocol.
    ''' </summary>
    Public ReadOnly Property Factory() As ProxyFactory
        Get
            Return New ProxyFactory(chkHttps.Checked, txtAddress.Text)
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            Return txtPassword.Text
        End Get
    End Property

    Private Sub btnGetVersion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetVersion.Click
        Try
            Dim info As IWebVersion_Info = IWebVersion.GetVersion()
            lblVersion.Text = String.Format("Version: {0} (number {1})", info.VersionName, info.VersionNumber)
        Catch ex As Exception
            lblVersion.Text = "Could not get the version: " & ex.Message
        End Try
    End Sub
End Class
End Namespace
