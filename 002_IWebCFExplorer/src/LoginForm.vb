Namespace IWebCFExplorer
    ''' <summary>
    ''' Takes the connection settings. The fields are filled from My.Settings when the form is
    ''' made, so a new instance still holds the saved address and protocol for the ProxyFactory.
    ''' </summary>
    Public Class LoginForm

        Public Sub New()
            InitializeComponent()
            AddressTextBox.Text = My.Settings.WebServiceAddress
            HttpsRadioButton.Checked = My.Settings.Https
            UsernameTextBox.Text = My.Settings.Username
            PasswordTextBox.Text = My.Settings.Password
            PortalIdTextBox.Text = My.Settings.PortalId
            EncryptedCheckBox.Checked = My.Settings.Encrypted
            KeyTextBox.Text = My.Settings.Key
        End Sub

        ''' <summary>
        ''' Saves the fields, tests the connection and, once connected, lists the root folder.
        ''' </summary>
        Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
            My.Settings.WebServiceAddress = AddressTextBox.Text
            My.Settings.Https = HttpsRadioButton.Checked
            My.Settings.Username = UsernameTextBox.Text
            My.Settings.Password = PasswordTextBox.Text
            My.Settings.PortalId = PortalIdTextBox.Text
            My.Settings.Encrypted = EncryptedCheckBox.Checked
            My.Settings.Key = KeyTextBox.Text
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Hide()

            Dim presenter As FileManagerViewPresenter = MainForm.FileManagerView.presenter
            Dim result As Object = Nothing
            Try
                presenter.SetConnection(result)
            Catch ex As Exception
                result = ex.Message
            End Try
            Dim connected As Boolean = (result.ToString = "Connected.")
            presenter.SetStatus(result.ToString, Not connected)
            If connected Then
                presenter.PopulateRootFolders()
            End If
        End Sub
    End Class
End Namespace
