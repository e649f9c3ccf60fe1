''' <summary>
''' Edits two task settings: Load copies them from My.Settings into the controls and centres the
''' form over ofMain, and OK writes them back, saves and closes. Dialog settings are restored from
''' file on load and saved again on every close, including the Close that OK calls.
''' </summary>
Public Class frmPropertiesDalrelia
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim iTmp As Integer
        ' The magnitude check keeps CInt from overflowing; text that is not numeric or is too
        ' large stores 0.
        If IsNumeric(Me.txtMinGapdays.Text) = True AndAlso Math.Abs(CDbl(Me.txtMinGapdays.Text)) < Integer.MaxValue Then
            iTmp = CInt(Me.txtMinGapdays.Text)
            ' Negative gaps are clamped to 0, and CInt rounds, so "2.6" stores 3.
            If iTmp >= 0 Then
                My.Settings.DalreliaTasksDateMinGap = iTmp
            Else
                My.Settings.DalreliaTasksDateMinGap = 0
            End If
        Else
            My.Settings.DalreliaTasksDateMinGap = 0
        End If

        My.Settings.DalreliaTasksNameResetToTaskLength = Me.chkResetTaskNameToTaskLength.Checked

        My.Settings.Save()
        Me.Close()

    End Sub

    Private Sub frmPropertiesDalrelia_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmPropertiesDalrelia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtMinGapdays.Text = My.Settings.DalreliaTasksDateMinGap.ToString
        Me.chkResetTaskNameToTaskLength.Checked = My.Settings.DalreliaTasksNameResetToTaskLength

        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2

        LoadDialogSettingsFromFile(Me, True, True, True)
    End Sub
End Class
