Namespace IWebCFExplorer
    ''' <summary>
    ''' Shows one file's name, last modified time and icon, filled in by the presenter.
    ''' </summary>
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Public Class FilePropertiesDialog
        Inherits System.Windows.Forms.Form

        Friend WithEvents IconPictureBox As System.Windows.Forms.PictureBox
        Friend WithEvents FileNameLabel As System.Windows.Forms.Label
        Friend WithEvents LastModifiedLabel As System.Windows.Forms.Label
        Friend WithEvents LastModifiedValueLabel As System.Windows.Forms.Label
        Friend WithEvents OK_Button As System.Windows.Forms.Button

        Public Sub New()
            Me.IconPictureBox = New System.Windows.Forms.PictureBox
            Me.FileNameLabel = New System.Windows.Forms.Label
            Me.LastModifiedLabel = New System.Windows.Forms.Label
            Me.LastModifiedValueLabel = New System.Windows.Forms.Label
            Me.OK_Button = New System.Windows.Forms.Button
            Me.IconPictureBox.Location = New System.Drawing.Point(12, 12)
            Me.IconPictureBox.Size = New System.Drawing.Size(32, 32)
            Me.FileNameLabel.Location = New System.Drawing.Point(56, 20)
            Me.FileNameLabel.Size = New System.Drawing.Size(250, 20)
            Me.LastModifiedLabel.Location = New System.Drawing.Point(12, 56)
            Me.LastModifiedLabel.Size = New System.Drawing.Size(90, 20)
            Me.LastModifiedLabel.Text = "Last modified:"
            Me.LastModifiedValueLabel.Location = New System.Drawing.Point(105, 56)
            Me.LastModifiedValueLabel.Size = New System.Drawing.Size(200, 20)
            Me.OK_Button.Location = New System.Drawing.Point(231, 88)
            Me.OK_Button.Size = New System.Drawing.Size(75, 23)
            Me.OK_Button.Text = "OK"
            Me.AcceptButton = Me.OK_Button
            Me.ClientSize = New System.Drawing.Size(318, 123)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.IconPictureBox, Me.FileNameLabel, Me.LastModifiedLabel, Me.LastModifiedValueLabel, Me.OK_Button})
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
        End Sub

        ''' <summary>
        ''' Hide, not Close, so the presenter can fill and show the same dialog again.
        ''' </summary>
        Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
            Me.Hide()
        End Sub
    End Class
End Namespace
