Namespace IWebCFExplorer
    ''' <summary>
    ''' Shows the service's version, which the presenter writes into IWebVersionLabel.
    ''' </summary>
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Public Class About
        Inherits System.Windows.Forms.Form

        Friend WithEvents IWebVersionLabel As System.Windows.Forms.Label
        Friend WithEvents OK_Button As System.Windows.Forms.Button

        Public Sub New()
            Me.IWebVersionLabel = New System.Windows.Forms.Label
            Me.OK_Button = New System.Windows.Forms.Button
            Me.IWebVersionLabel.Location = New System.Drawing.Point(12, 15)
            Me.IWebVersionLabel.Size = New System.Drawing.Size(300, 40)
            Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.OK_Button.Location = New System.Drawing.Point(237, 65)
            Me.OK_Button.Size = New System.Drawing.Size(75, 23)
            Me.OK_Button.Text = "OK"
            Me.AcceptButton = Me.OK_Button
            Me.CancelButton = Me.OK_Button
            Me.ClientSize = New System.Drawing.Size(324, 100)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.IWebVersionLabel, Me.OK_Button})
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "About IWebCF Explorer"
        End Sub
    End Class
End Namespace
