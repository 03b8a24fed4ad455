' Maps a file extension to an icon picture loaded from the Icons folder beside the application,
' falling back to a stock picture.
Namespace IWebCFExplorer
    Public Class IconController
        Private Shared defaultIcon As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Icons", "missing.gif")
        Dim imageDirectory As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Icons")
        Public Function GetImageByExt(ByVal ext As String) As Image
            Dim imagePath As String = ""
            imagePath = IO.Path.Combine(imageDirectory, "File.gif")

            Try
                ' "folder" gets folder.gif, an extension with a matching .gif gets that file, and
                ' empty or unknown extensions or path errors get missing.gif.
                If ext = "folder" Then
                    imagePath = IO.Path.Combine(imageDirectory, "folder.gif")
                ElseIf ext <> "" AndAlso IO.File.Exists(IO.Path.Combine(imageDirectory, ext & ".gif")) Then
                    imagePath = IO.Path.Combine(imageDirectory, ext & ".gif")
                Else
                    imagePath = defaultIcon
                End If
            Catch ex As Exception
                imagePath = defaultIcon
            End Try
            Return New Bitmap(imagePath)
        End Function
    End Class
End Namespace
