Namespace IWebCFExplorer
    ''' <summary>
    ''' The shell: its menus and tool strip hand every command to the file view's presenter.
    ''' </summary>
    Public Class MainForm

        Private ReadOnly Property Presenter() As FileManagerViewPresenter
            Get
                Return FileManagerView.presenter
            End Get
        End Property

        Private Sub LoginToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LoginToolStripMenuItem.Click
            LoginForm.ShowDialog(Me)
        End Sub

        Private Sub ListPortalsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListPortalsToolStripMenuItem.Click
            Try
                Presenter.ListPortals()
            Catch ex As Exception
                Presenter.SetStatus(ex.Message, True)
            End Try
        End Sub

        Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
            Me.Close()
        End Sub

        Private Sub Folders_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FoldersToolStripMenuItem.Click, FoldersToolStripButton.Click
            Presenter.ToggleFoldersVisible()
        End Sub

        Private Sub FileTransfers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FileTransfersToolStripMenuItem.Click, FileTransfersToolStripButton.Click
            Presenter.ToggleFileTransfersVisible()
        End Sub

        Private Sub StatusToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StatusToolStripMenuItem.Click
            StatusDialog.Show(Me)
        End Sub

        Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
            Try
                Presenter.ShowVersion()
            Catch ex As Exception
                Presenter.SetStatus(ex.Message, True)
            End Try
        End Sub

        Private Sub ViewItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DetailsToolStripMenuItem.Click, LargeIconsToolStripMenuItem.Click, ListToolStripMenuItem.Click, SmallIconsToolStripMenuItem.Click, TileToolStripMenuItem.Click
            If sender Is DetailsToolStripMenuItem Then
                Presenter.SetView(View.Details)
            ElseIf sender Is LargeIconsToolStripMenuItem Then
                Presenter.SetView(View.LargeIcon)
            ElseIf sender Is ListToolStripMenuItem Then
                Presenter.SetView(View.List)
            ElseIf sender Is SmallIconsToolStripMenuItem Then
                Presenter.SetView(View.SmallIcon)
            Else
                Presenter.SetView(View.Tile)
            End If
        End Sub
    End Class
End Namespace
