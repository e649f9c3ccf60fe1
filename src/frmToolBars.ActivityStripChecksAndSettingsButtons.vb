' Checking a box on this form shows a matching tool strip on the chart form held in mChart, and
' unchecking it hides that strip; three buttons save, reload or reset the toolbar settings. Every
' check handler follows the same pattern. When checked, it sets the strip visible and, if the
' strip has no container, joins it to the top tool strip panel of tscChart at row 0. When
' unchecked, it only hides the strip. The load and reset buttons first apply settings and then
' call this form's own LoadToolBarSettings, in that order.
Partial Public Class frmToolBars
    Inherits System.Windows.Forms.Form

    Private Sub chkActivityMovement_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActivityMovement.CheckStateChanged
        If chkActivityMovement.Checked = True Then
            mChart.tsTaskPropertiesMove.Visible = True
            ' Join is called only when GetContainerControl returns Nothing, so a strip that is
            ' already docked keeps its position and is not moved back to the top panel.
            If mChart.tsTaskPropertiesMove.GetContainerControl Is Nothing Then
                ' Row 0 places the strip in the first row of the top panel.
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsTaskPropertiesMove, 0)
            End If
        Else
            ' Hiding leaves the strip in its container. When the box is checked again, the
            ' container test fails and the strip reappears where it was.
            mChart.tsTaskPropertiesMove.Visible = False
        End If

    End Sub

    Private Sub chkActivityFilters_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActivityFilters.CheckStateChanged
        If chkActivityFilters.Checked = True Then
            mChart.tsTaskFilters.Visible = True
            If mChart.tsTaskFilters.GetContainerControl Is Nothing Then
                ' A filters strip that has no container is docked the same way as the movement
                ' strip.
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsTaskFilters, 0)
            End If
        Else
            mChart.tsTaskFilters.Visible = False
        End If
    End Sub

    Private Sub chkLinks_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLinks.CheckStateChanged
        If chkLinks.Checked = True Then
            mChart.tsLinkView.Visible = True

            If mChart.tsLinkView.GetContainerControl Is Nothing Then
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsLinkView, 0)
            End If
        Else
            ' As with the other strips, hiding keeps the link strip in its container.
            mChart.tsLinkView.Visible = False
        End If
    End Sub

    Private Sub chkNotes_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNotes.CheckStateChanged
        If chkNotes.Checked = True Then
            mChart.tsNoteView.Visible = True
            If mChart.tsNoteView.GetContainerControl Is Nothing Then
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsNoteView, 0)
            End If
        Else
            mChart.tsNoteView.Visible = False
        End If
    End Sub

    Private Sub chkCriticalPath_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCriticalPath.CheckStateChanged
        If chkCriticalPath.Checked = True Then
            mChart.tsCriticalPath.Visible = True
            If mChart.tsCriticalPath.GetContainerControl Is Nothing Then
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsCriticalPath, 0)
            End If
        Else
            mChart.tsCriticalPath.Visible = False
        End If
    End Sub

    Private Sub chkPrint_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrint.CheckStateChanged
        If chkPrint.Checked = True Then
            mChart.tsPrintZones.Visible = True
            If mChart.tsPrintZones.GetContainerControl Is Nothing Then
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsPrintZones, 0)
            End If
        Else
            mChart.tsPrintZones.Visible = False
        End If
    End Sub

    Private Sub btnSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSettings.Click
        ' The save is delegated to ofMain, keyed by the current mProject.
        ofMain.SaveUserToolbarSettings(mProject)
    End Sub

    Private Sub btnLoadSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadSettings.Click
        ' ofMain applies the stored settings first, so the local LoadToolBarSettings on the next
        ' line runs against the settings that were just loaded.
        ofMain.LoadToolBarSettings(mProject)
        LoadToolBarSettings()
    End Sub

    Private Sub btnResetSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetSettings.Click

        ' The "Reset" key is applied first and "DalreliaChartToolStrip" second. Where both keys
        ' hold a setting, the second one wins.
        ToolStripManager.LoadSettings(Me, "Reset")
        ToolStripManager.LoadSettings(Me, "DalreliaChartToolStrip")
        ' Chart toolbar positions are set again after both setting keys are applied and before
        ' this form reloads its own settings.
        mChart.SetToolBarLocations()
        LoadToolBarSettings()
    End Sub

    Private Sub chkMiscellaneous_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMiscellaneous.CheckStateChanged
        If chkMiscellaneous.Checked = True Then
            mChart.tsTaskSnap.Visible = True
            If mChart.tsTaskSnap.GetContainerControl Is Nothing Then
                ' The snap strip is joined at row 0 only if it has no container yet.
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsTaskSnap, 0)
            End If
        Else
            mChart.tsTaskSnap.Visible = False
        End If
    End Sub

    Private Sub chkBandDisplay_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBandDisplay.CheckStateChanged
        If chkBandDisplay.Checked = True Then
            mChart.tsBands.Visible = True

            If mChart.tsBands.GetContainerControl Is Nothing Then
                ' The bands strip follows the same rule: it is docked only when it has no
                ' container.
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsBands, 0)
            End If
        Else
            mChart.tsBands.Visible = False
        End If
    End Sub
End Class
