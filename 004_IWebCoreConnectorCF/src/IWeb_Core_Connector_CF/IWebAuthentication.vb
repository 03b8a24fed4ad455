Imports IWebCFExplorer.IWebCF

Namespace IWeb_Core_Connector_CF
Public Class IWebAuthentication

    Dim IWeb As New WebCoreServiceClient

    Public Shared Function AttachCredentials() As IWebAuthenticationHeader

        Dim ahTmp As New IWebAuthenticationHeader

        ' CInt conversion of the portal box throws when the text is not a number.
        ahTmp.PortalID = IWeb_Form.txtPortal.Text
        ahTmp.Username = IWeb_Form.txtUsername.Text
        ahTmp.Password = IWeb_Form.Password
        ' Checked becomes the text True or False, since Encrypted is a string.
        ahTmp.Encrypted = IWeb_Form.chkEncrypted.Checked

        Return ahTmp

    End Function
End Class
End Namespace
