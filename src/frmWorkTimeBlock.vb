''' <summary>
''' Centers the form over ofMain on load, using each form's top, left, height and width, then
''' restores stored dialog settings, and saves those settings to file when closing.
''' </summary>
Public Class frmWorkTimeBlock

    Private Sub frmWorkTimeBlock_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmWorkTimeBlock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Top = CInt((ofMain.Top + (ofMain.Height / 2)) - (Me.Height / 2))
        Me.Left = CInt((ofMain.Left + (ofMain.Width / 2)) - (Me.Width / 2))
        LoadDialogSettingsFromFile(Me, True, True, True)
    End Sub


End Class
