' Stand-in for the outside licensing library (namespace MelvaZo): EvaluationDialog and
' EvaluationDialogResult, the dialog that shows how far the evaluation has gone and lets the user
' continue it (only within its 30 days), install a licence, or exit.
Namespace Global.MelvaZo

    ''' <summary>
    ''' The choice made in the EvaluationDialog.
    ''' </summary>
    Public Enum EvaluationDialogResult
        ContinueEvaluation
        ExitApplication
        InstallLicense
    End Enum

    ''' <summary>
    ''' Shows the day of the 30-day evaluation. Continue is offered only while the evaluation data
    ''' is valid and the day is within the 30 days; Exit and Install licence are always offered.
    ''' Closing the dialog any other way counts as Exit.
    ''' </summary>
    Public Class EvaluationDialog
        Inherits Form

        ''' <summary>
        ''' Length of the evaluation in days.
        ''' </summary>
        Private Const EvaluationDays As Integer = 30

        Private mMonitor As RegistryEvaluationMonitor
        Private mResult As EvaluationDialogResult = EvaluationDialogResult.ExitApplication

        Private lblMessage As Label
        Private WithEvents btnContinue As Button
        Private WithEvents btnInstallLicense As Button
        Private WithEvents btnExit As Button

        Public Sub New(ByVal pMonitor As RegistryEvaluationMonitor)
            mMonitor = pMonitor
            InitializeComponent()

            Dim lCanContinue As Boolean = False
            If mMonitor Is Nothing OrElse mMonitor.Invalid Then
                lblMessage.Text = "The evaluation data on this computer is not valid." & vbNewLine &
                                  "Install a licence to go on using the program."
            ElseIf mMonitor.DaysInUse <= EvaluationDays Then
                lblMessage.Text = "This is day " & mMonitor.DaysInUse & " of your " & EvaluationDays &
                                  "-day evaluation." & vbNewLine &
                                  (EvaluationDays - mMonitor.DaysInUse) & " day(s) of the evaluation remain."
                lCanContinue = True
            Else
                lblMessage.Text = "Your " & EvaluationDays & "-day evaluation has ended (this is day " &
                                  mMonitor.DaysInUse & ")." & vbNewLine &
                                  "Install a licence to go on using the program."
            End If
            btnContinue.Enabled = lCanContinue
            If lCanContinue Then
                Me.AcceptButton = btnContinue
            Else
                Me.AcceptButton = btnInstallLicense
            End If
        End Sub

        Private Sub InitializeComponent()
            lblMessage = New Label
            btnContinue = New Button
            btnInstallLicense = New Button
            btnExit = New Button
            Me.SuspendLayout()

            lblMessage.Name = "lblMessage"
            lblMessage.Location = New Point(12, 12)
            lblMessage.Size = New Size(396, 60)

            btnContinue.Name = "btnContinue"
            btnContinue.Text = "&Continue Evaluation"
            btnContinue.Location = New Point(12, 84)
            btnContinue.Size = New Size(128, 25)
            btnContinue.TabIndex = 0

            btnInstallLicense.Name = "btnInstallLicense"
            btnInstallLicense.Text = "&Install Licence..."
            btnInstallLicense.Location = New Point(146, 84)
            btnInstallLicense.Size = New Size(128, 25)
            btnInstallLicense.TabIndex = 1

            btnExit.Name = "btnExit"
            btnExit.Text = "E&xit"
            btnExit.Location = New Point(280, 84)
            btnExit.Size = New Size(128, 25)
            btnExit.TabIndex = 2

            Me.Controls.Add(lblMessage)
            Me.Controls.Add(btnContinue)
            Me.Controls.Add(btnInstallLicense)
            Me.Controls.Add(btnExit)
            Me.CancelButton = btnExit
            Me.ClientSize = New Size(420, 121)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.ShowInTaskbar = True
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Name = "EvaluationDialog"
            Me.Text = "Evaluation"
            Me.ResumeLayout(False)
        End Sub

        ''' <summary>
        ''' Shows the dialog modally and returns the choice made in it.
        ''' </summary>
        Public Shadows Function ShowDialog() As EvaluationDialogResult
            mResult = EvaluationDialogResult.ExitApplication
            MyBase.ShowDialog()
            Return mResult
        End Function

        Private Sub btnContinue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnContinue.Click
            mResult = EvaluationDialogResult.ContinueEvaluation
            Me.Close()
        End Sub

        Private Sub btnInstallLicense_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInstallLicense.Click
            mResult = EvaluationDialogResult.InstallLicense
            Me.Close()
        End Sub

        Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click
            mResult = EvaluationDialogResult.ExitApplication
            Me.Close()
        End Sub

    End Class

End Namespace
