Public Class frmLogin

    Private mConfirmPassword As Boolean
    Private mUsers As colUsersForProject

    Public Sub New(ByVal pConfirmPassword As Boolean)
        InitializeComponent()
        mConfirmPassword = pConfirmPassword

        Me.lblConfirmPassword.Visible = True
        Me.txtLoginConfirmPassword.Visible = True

        Me.btnOK.NotifyDefault(True)
    End Sub

    Public Sub New(ByVal pUsers As colUsersForProject)
        InitializeComponent()
        mUsers = pUsers

        Me.lblConfirmPassword.Visible = False
        Me.txtLoginConfirmPassword.Visible = False

        Me.btnOK.NotifyDefault(True)
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim lUserLogin As UserLogin
        Dim lUserForProject As cUserForProject

        With lUserLogin
            .Name = Me.txtLoginUserName.Text
            .Password = Me.txtLoginPassword.Text
            .RememberMe = Me.chkLoginRememberMe.Checked
        End With

        If txtLoginPassword.Text = "<MASTER_PASSWORD>" Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Retry
            Me.Close()
            Exit Sub
        End If

        If lUserLogin.Name = "" Then
            MsgBox("Invalid Login Name", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If mConfirmPassword Then
            'if confirming - the only need is that the passwords match
            If Me.txtLoginPassword.Text = Me.txtLoginConfirmPassword.Text Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MsgBox("Password does not match Confirmation", MsgBoxStyle.Critical)
                txtLoginPassword.Text = ""
                txtLoginConfirmPassword.Text = ""
            End If
        Else
            If LoginOK(lUserLogin, mUsers) Then
                sDalreliaUserName = lUserLogin.Name
                sDalreliaUserPassword = lUserLogin.Password
                sDalreliaUserRememberMe = lUserLogin.RememberMe

                If sDalreliaUserRememberMe Then
                    SaveUserLogin(lUserLogin)
                Else
                    DeleteUserLogin()
                End If

                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                'look for a user with this name
                lUserForProject = mUsers.UserWithName(lUserLogin.Name)
                If Not (lUserForProject Is Nothing) Then
                    If lUserForProject.Password <> lUserLogin.Password Then
                        MsgBox("Invalid Password", MsgBoxStyle.Critical)
                    Else
                        sDalreliaUser = lUserForProject
                        sDalreliaUserName = lUserLogin.Name
                        sDalreliaUserPassword = lUserLogin.Password
                        sDalreliaUserRememberMe = lUserLogin.RememberMe

                        If sDalreliaUserRememberMe Then
                            SaveUserLogin(lUserLogin)
                        Else
                            DeleteUserLogin()
                        End If

                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                Else
                    MsgBox("Login Name not found: " & lUserLogin.Name, MsgBoxStyle.Critical)
                End If

                txtLoginPassword.Text = ""
                txtLoginConfirmPassword.Text = ""
            End If
        End If

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        DeleteUserLogin()
        Me.Close()
    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)

        If sDalreliaUserName = "" Then
            sDalreliaUserName = My.User.Name
        End If

        Me.txtLoginUserName.Text = sDalreliaUserName
        Me.txtLoginPassword.Text = sDalreliaUserPassword
        Me.txtLoginConfirmPassword.Text = ""
        Me.chkLoginRememberMe.Checked = sDalreliaUserRememberMe
    End Sub
End Class
