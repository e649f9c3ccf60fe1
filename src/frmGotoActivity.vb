''' <summary>
''' Centers the dialog over ofMain when it loads, then restores its saved settings from file, and
''' writes those settings back to file when it closes.
''' </summary>
Public Class frmGotoActivity

    Private Sub frmGotoActivity_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmGotoActivity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers vertically over ofMain, e.g. top 100, height 600, dialog height 200 gives 100 +
        ' 300 - 100 = 300.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)

        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)

        LoadDialogSettingsFromFile(Me, True, False, True)
    End Sub
End Class
