' Both buttons set the form's DialogResult and hide the form rather than closing it, so the caller
' can read which button was pressed and show the instance again.
Namespace IWebCFExplorer

    Public Class StatusDialog

        Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Hide()
        End Sub

        Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Hide()
        End Sub

    End Class
End Namespace
