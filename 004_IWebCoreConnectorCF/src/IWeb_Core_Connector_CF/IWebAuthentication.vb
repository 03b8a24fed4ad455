' Builds a new IWebAuthenticationHeader from IWeb_Form's portal, username, password and Encrypted
' checkbox, converting the portal text to Integer and the checked state to text.
Imports IWebCFExplorer.IWebCF

Namespace IWeb_Core_Connector_CF
Public Class IWebAuthentication

    Dim IWeb As New WebCoreServiceClient

    Public Shared Function AttachCredentials() As IWebAuthenticationHeader

        Dim header As New IWebAuthenticationHeader

        header.PortalID = IWeb_Form.txtPortal.Text
        header.Username = IWeb_Form.txtUsername.Text
        header.Password = IWeb_Form.Password
        header.Encrypted = IWeb_Form.chkEncrypted.Checked

        Return header

    End Function
End Class
End Namespace
