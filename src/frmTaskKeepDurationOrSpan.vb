''' <summary>
''' Dialog that lets the user choose whether calendar updates keep a task's duration or its start
''' and finish dates, writing the choice straight into the project's mCalendarUpdateMaintainDuration
''' flag on each click, with dialog settings restored on load and saved on close.
''' </summary>
Public Class frmTaskKeepDurationOrSpan
    Private mProject As cDalreliaProject

    Public Sub New(ByVal pProject As cDalreliaProject)
        InitializeComponent()
        mProject = pProject
    End Sub

    Private Sub frm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub


    Private Sub frmTaskKeepDurationOrSpan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Centres the dialog over ofMain, e.g. ofMain.Top 100, Height 600 and dialog Height 200
        ' give Top = 100 + 300 - 100 = 300.
        Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2

        ' Load last form settings
        LoadDialogSettingsFromFile(Me, True, True, True)

        ' Set defaults
        If mProject.mCalendarUpdateMaintainDuration = True Then
            ' Runs after the settings load, so the radio buttons end up matching the project flag.
            rbnMaintainDuration.Checked = True
            rbnMaintainStartFinish.Checked = False
        Else
            rbnMaintainDuration.Checked = False
            rbnMaintainStartFinish.Checked = True
        End If

    End Sub

    Private Sub rbnMaintainDuration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnMaintainDuration.Click
        ' The flag changes at click time, not when the dialog closes.
        rbnMaintainStartFinish.Checked = False
        mProject.mCalendarUpdateMaintainDuration = True
    End Sub

    Private Sub rbnMaintainStartFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnMaintainStartFinish.Click
        rbnMaintainDuration.Checked = False
        mProject.mCalendarUpdateMaintainDuration = False
    End Sub
End Class
