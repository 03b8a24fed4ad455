Namespace IWeb_Core_Connector_CF
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IWeb_Form
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.chkHttps = New System.Windows.Forms.CheckBox
        Me.lblPortal = New System.Windows.Forms.Label
        Me.txtPortal = New System.Windows.Forms.TextBox
        Me.lblUsername = New System.Windows.Forms.Label
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.chkEncrypted = New System.Windows.Forms.CheckBox
        Me.btnGetVersion = New System.Windows.Forms.Button
        Me.lblVersion = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Me.lblAddress.Location = New System.Drawing.Point(12, 15)
        Me.lblAddress.Size = New System.Drawing.Size(80, 20)
        Me.lblAddress.Text = "Address:"
        Me.txtAddress.Location = New System.Drawing.Point(95, 12)
        Me.txtAddress.Size = New System.Drawing.Size(250, 20)
        Me.chkHttps.Location = New System.Drawing.Point(95, 38)
        Me.chkHttps.Size = New System.Drawing.Size(100, 20)
        Me.chkHttps.Text = "https"
        Me.lblPortal.Location = New System.Drawing.Point(12, 67)
        Me.lblPortal.Size = New System.Drawing.Size(80, 20)
        Me.lblPortal.Text = "Portal:"
        Me.txtPortal.Location = New System.Drawing.Point(95, 64)
        Me.txtPortal.Size = New System.Drawing.Size(80, 20)
        Me.txtPortal.Text = "0"
        Me.lblUsername.Location = New System.Drawing.Point(12, 93)
        Me.lblUsername.Size = New System.Drawing.Size(80, 20)
        Me.lblUsername.Text = "User name:"
        Me.txtUsername.Location = New System.Drawing.Point(95, 90)
        Me.txtUsername.Size = New System.Drawing.Size(250, 20)
        Me.lblPassword.Location = New System.Drawing.Point(12, 119)
        Me.lblPassword.Size = New System.Drawing.Size(80, 20)
        Me.lblPassword.Text = "Password:"
        Me.txtPassword.Location = New System.Drawing.Point(95, 116)
        Me.txtPassword.Size = New System.Drawing.Size(250, 20)
        Me.txtPassword.UseSystemPasswordChar = True
        Me.chkEncrypted.Location = New System.Drawing.Point(95, 142)
        Me.chkEncrypted.Size = New System.Drawing.Size(100, 20)
        Me.chkEncrypted.Text = "Encrypted"
        Me.btnGetVersion.Location = New System.Drawing.Point(95, 170)
        Me.btnGetVersion.Size = New System.Drawing.Size(120, 23)
        Me.btnGetVersion.Text = "Get Version"
        Me.lblVersion.Location = New System.Drawing.Point(12, 205)
        Me.lblVersion.Size = New System.Drawing.Size(333, 40)
        Me.AcceptButton = Me.btnGetVersion
        Me.ClientSize = New System.Drawing.Size(360, 255)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblAddress, Me.txtAddress, Me.chkHttps, Me.lblPortal, Me.txtPortal, Me.lblUsername, Me.txtUsername, Me.lblPassword, Me.txtPassword, Me.chkEncrypted, Me.btnGetVersion, Me.lblVersion})
        Me.Name = "IWeb_Form"
        Me.Text = "IWeb Core Connector"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents chkHttps As System.Windows.Forms.CheckBox
    Friend WithEvents lblPortal As System.Windows.Forms.Label
    Friend WithEvents txtPortal As System.Windows.Forms.TextBox
    Friend WithEvents lblUsername As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkEncrypted As System.Windows.Forms.CheckBox
    Friend WithEvents btnGetVersion As System.Windows.Forms.Button
    Friend WithEvents lblVersion As System.Windows.Forms.Label

End Class
End Namespace
