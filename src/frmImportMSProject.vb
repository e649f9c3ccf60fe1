''' <summary>
''' Import dialog centred over ofMain that restores saved settings on load and saves them on close.
''' Its one button first sets the public CancelRead flag and then closes the form.
''' </summary>
Public Class frmImportMSProject

    Public CancelRead As Boolean = False

    Private Sub btnCancelOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelOK.Click
        ' The button caption doubles as state, so the first click cancels the read and the second
        ' click closes the form.
        If btnCancelOK.Text = "Cancel" Then
            CancelRead = True
            btnCancelOK.Text = "OK"
        Else
            Me.Close()
        End If
    End Sub

    Private Sub frmImportMSProject_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub


    Private Sub frmImportMSProject_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        LoadDialogSettingsFromFile(Me, True, True, True)
    End Sub
End Class
