' Stand-in for the outside licensing library (namespace MelvaZo): AuthenticatedLicenseInstallForm,
' where a licence is installed from a licence key or retrieved from the licence server. The
' stand-in accepts no key and never reaches the server, which refuses, so it never gives a licence.
Namespace Global.MelvaZo

    ''' <summary>
    ''' Lets the user enter a licence key or ask the licence server for a licence. Neither gives a
    ''' licence here: every key is refused, and the server is not reached and refuses.
    ''' </summary>
    Public Class AuthenticatedLicenseInstallForm
        Inherits Form

        Private lblKey As Label
        Private txtLicenseKey As TextBox
        Private WithEvents btnInstallKey As Button
        Private WithEvents btnRetrieve As Button
        Private WithEvents btnCancel As Button
        Private lblStatus As Label

        Public Sub New()
            InitializeComponent()
        End Sub

        Private Sub InitializeComponent()
            lblKey = New Label
            txtLicenseKey = New TextBox
            btnInstallKey = New Button
            btnRetrieve = New Button
            btnCancel = New Button
            lblStatus = New Label
            Me.SuspendLayout()

            lblKey.Name = "lblKey"
            lblKey.Text = "Licence key:"
            lblKey.Location = New Point(12, 15)
            lblKey.Size = New Size(80, 20)

            txtLicenseKey.Name = "txtLicenseKey"
            txtLicenseKey.Location = New Point(96, 12)
            txtLicenseKey.Size = New Size(312, 20)
            txtLicenseKey.TabIndex = 0

            btnInstallKey.Name = "btnInstallKey"
            btnInstallKey.Text = "Install &Key"
            btnInstallKey.Location = New Point(12, 44)
            btnInstallKey.Size = New Size(128, 25)
            btnInstallKey.TabIndex = 1

            btnRetrieve.Name = "btnRetrieve"
            btnRetrieve.Text = "&Retrieve from Server"
            btnRetrieve.Location = New Point(146, 44)
            btnRetrieve.Size = New Size(128, 25)
            btnRetrieve.TabIndex = 2

            btnCancel.Name = "btnCancel"
            btnCancel.Text = "Cancel"
            btnCancel.Location = New Point(280, 44)
            btnCancel.Size = New Size(128, 25)
            btnCancel.TabIndex = 3

            lblStatus.Name = "lblStatus"
            lblStatus.Location = New Point(12, 80)
            lblStatus.Size = New Size(396, 36)

            Me.Controls.Add(lblKey)
            Me.Controls.Add(txtLicenseKey)
            Me.Controls.Add(btnInstallKey)
            Me.Controls.Add(btnRetrieve)
            Me.Controls.Add(btnCancel)
            Me.Controls.Add(lblStatus)
            Me.AcceptButton = btnInstallKey
            Me.CancelButton = btnCancel
            Me.ClientSize = New Size(420, 124)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Name = "AuthenticatedLicenseInstallForm"
            Me.Text = "Install Licence"
            Me.ResumeLayout(False)
        End Sub

        ''' <summary>
        ''' Shows the form modally and returns the licence in force when it closes: pCurrentLicense,
        ''' since no new licence can be installed. pLicenseFile is where a licence would be kept.
        ''' </summary>
        Public Overloads Function ShowDialog(ByVal pLicenseFile As String,
                                             ByVal pCurrentLicense As AuthenticatedLicense) As AuthenticatedLicense
            MyBase.ShowDialog()
            Return pCurrentLicense
        End Function

        Private Sub btnInstallKey_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInstallKey.Click
            If txtLicenseKey.Text.Trim() = "" Then
                lblStatus.Text = "Enter a licence key."
            Else
                lblStatus.Text = "The licence key is not valid for this product."
            End If
        End Sub

        Private Sub btnRetrieve_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRetrieve.Click
            lblStatus.Text = "The licence server refused the request; no licence was retrieved."
        End Sub

        Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
            Me.Close()
        End Sub

    End Class

End Namespace
