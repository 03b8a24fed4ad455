Namespace IWebCFExplorer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.AddressLabel = New System.Windows.Forms.Label
        Me.AddressTextBox = New System.Windows.Forms.TextBox
        Me.HttpRadioButton = New System.Windows.Forms.RadioButton
        Me.HttpsRadioButton = New System.Windows.Forms.RadioButton
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.UsernameTextBox = New System.Windows.Forms.TextBox
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.PasswordTextBox = New System.Windows.Forms.TextBox
        Me.PortalIdLabel = New System.Windows.Forms.Label
        Me.PortalIdTextBox = New System.Windows.Forms.TextBox
        Me.EncryptedCheckBox = New System.Windows.Forms.CheckBox
        Me.KeyLabel = New System.Windows.Forms.Label
        Me.KeyTextBox = New System.Windows.Forms.TextBox
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.AddressLabel.Location = New System.Drawing.Point(12, 15)
        Me.AddressLabel.Size = New System.Drawing.Size(90, 20)
        Me.AddressLabel.Text = "Address:"
        Me.AddressTextBox.Location = New System.Drawing.Point(105, 12)
        Me.AddressTextBox.Size = New System.Drawing.Size(250, 20)
        Me.HttpRadioButton.Checked = True
        Me.HttpRadioButton.Location = New System.Drawing.Point(105, 38)
        Me.HttpRadioButton.Size = New System.Drawing.Size(70, 20)
        Me.HttpRadioButton.Text = "http"
        Me.HttpsRadioButton.Location = New System.Drawing.Point(180, 38)
        Me.HttpsRadioButton.Size = New System.Drawing.Size(70, 20)
        Me.HttpsRadioButton.Text = "https"
        Me.UsernameLabel.Location = New System.Drawing.Point(12, 67)
        Me.UsernameLabel.Size = New System.Drawing.Size(90, 20)
        Me.UsernameLabel.Text = "User name:"
        Me.UsernameTextBox.Location = New System.Drawing.Point(105, 64)
        Me.UsernameTextBox.Size = New System.Drawing.Size(250, 20)
        Me.PasswordLabel.Location = New System.Drawing.Point(12, 93)
        Me.PasswordLabel.Size = New System.Drawing.Size(90, 20)
        Me.PasswordLabel.Text = "Password:"
        Me.PasswordTextBox.Location = New System.Drawing.Point(105, 90)
        Me.PasswordTextBox.Size = New System.Drawing.Size(250, 20)
        Me.PasswordTextBox.UseSystemPasswordChar = True
        Me.PortalIdLabel.Location = New System.Drawing.Point(12, 119)
        Me.PortalIdLabel.Size = New System.Drawing.Size(90, 20)
        Me.PortalIdLabel.Text = "Portal Id:"
        Me.PortalIdTextBox.Location = New System.Drawing.Point(105, 116)
        Me.PortalIdTextBox.Size = New System.Drawing.Size(80, 20)
        Me.EncryptedCheckBox.Location = New System.Drawing.Point(105, 142)
        Me.EncryptedCheckBox.Size = New System.Drawing.Size(100, 20)
        Me.EncryptedCheckBox.Text = "Encrypted"
        Me.KeyLabel.Location = New System.Drawing.Point(12, 171)
        Me.KeyLabel.Size = New System.Drawing.Size(90, 20)
        Me.KeyLabel.Text = "Key:"
        Me.KeyTextBox.Location = New System.Drawing.Point(105, 168)
        Me.KeyTextBox.Size = New System.Drawing.Size(250, 20)
        Me.OK_Button.Location = New System.Drawing.Point(199, 204)
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Text = "OK"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(280, 204)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "Cancel"
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(370, 240)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.AddressLabel, Me.AddressTextBox, Me.HttpRadioButton, Me.HttpsRadioButton, Me.UsernameLabel, Me.UsernameTextBox, Me.PasswordLabel, Me.PasswordTextBox, Me.PortalIdLabel, Me.PortalIdTextBox, Me.EncryptedCheckBox, Me.KeyLabel, Me.KeyTextBox, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoginForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Login"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents AddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HttpRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents HttpsRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents UsernameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PortalIdLabel As System.Windows.Forms.Label
    Friend WithEvents PortalIdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EncryptedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents KeyLabel As System.Windows.Forms.Label
    Friend WithEvents KeyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
End Namespace
