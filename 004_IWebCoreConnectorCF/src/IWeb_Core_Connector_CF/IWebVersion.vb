Imports System.Text.RegularExpressions
Imports IWebCFExplorer.IWebCF

Namespace IWeb_Core_Connector_CF
Public Class IWebVersion

    Public Shared Function GetVersion() As IWebVersion_Info
        Using ws As WebCoreServiceClient = IWeb_Form.Factory.GetProxy(Of WebCoreServiceClient)("CoreService")

            Dim versionInfo As New IWebVersion_Info

            versionInfo.VersionName = ws.GetVersion(IWebAuthentication.AttachCredentials)
            ' Only digits survive, so "1.2.3" gives "123".
            versionInfo.VersionNumber = Regex.Replace(versionInfo.VersionName, "\D", "")

            Return versionInfo

        End Using
    End Function

    Public Shared Function CheckVersion(ByVal VersionToCheck As Integer) As Boolean

        Dim ws As WebCoreServiceClient = IWeb_Form.Factory.GetProxy(Of WebCoreServiceClient)("CoreService")

        Try

            ' Any exception below leaves this False, so a too long digit string reports False.
            CheckVersion = False

            ' True when the server number is at least VersionToCheck. Each part of the server's
            ' version counts as two digits and a missing part as 00: "02.01.05" gives 20105 and
            ' "3.0" gives 30000, so 30001 returns False and 30000 returns True.
            If VersionToCheck > CInt(Regex.Replace(Regex.Replace(ws.GetVersion(IWebAuthentication.AttachCredentials), "\d+", Function(m) m.Value.PadLeft(2, "0"c)), "\D", "").PadRight(6, "0"c)) Then
                Return False
            Else
                Return True
            End If

        Catch ex As Exception
            CheckVersion = False
        Finally
            If (ws IsNot Nothing) Then
                DirectCast(ws, IDisposable).Dispose()
            End If
        End Try

    End Function
End Class
End Namespace
