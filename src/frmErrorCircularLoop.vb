''' <summary>
''' Dialog that shows the text in mLoopPath and reports OK or Cancel through DialogResult. The
''' caller must set mLoopPath before the form loads, because Load copies it into txtLoopPath only
''' once. Dialog settings are loaded from file on Load and saved on closing.
''' </summary>
Public Class frmErrorCircularLoop

    Public mLoopPath As String
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmErrorCircularLoop_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmErrorCircularLoop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the dialog over ofMain before the saved dialog settings are loaded.
        Top = ofMain.Top + (ofMain.Height / 2) - (Height / 2)
        Left = ofMain.Left + (ofMain.Width / 2) - (Width / 2)
        txtLoopPath.Text = mLoopPath
        LoadDialogSettingsFromFile(Me, True, True, True)
    End Sub
End Class
