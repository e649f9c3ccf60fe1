''' <summary>
''' Dialog that clears the chart's impacted tasks and redraws the chart. It centres itself over the
''' main window when it loads and saves its settings when it closes.
''' </summary>
Public Class frmDisplayModifiedTasks

    Private Sub btnClearImpacted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearImpacted.Click
        CasProj.ProjChart.ImpactedTasksClear(Nothing)
        CasProj.ProjChart.pbxChartRefresh()
    End Sub
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmDisplayModifiedTasks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For example, a main window with Top 100 and Height 600 and a dialog with Height 200 give
        ' 100 + 300 - 100 = 300.
        Me.Top = CInt((ofMain.Top + (ofMain.Height / 2)) - (Me.Height / 2))
        Me.Left = CInt((ofMain.Left + (ofMain.Width / 2)) - (Me.Width / 2))

        'load last dialog settings
        LoadDialogSettingsFromFile(Me, True, True, True)
    End Sub
End Class
