Option Explicit On

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

#Region " Print Zone Menu "

    ''' <summary>
    ''' Chart > Display > Print Zones toggles the display of the print zones, as the hide button
    ''' of the print zone tool strip does: the item and the button are checked while the zones are
    ''' hidden.
    ''' </summary>
    Private Sub mnuChartDisplayPrintZones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChartDisplayPrintZones.Click
        If mProject Is Nothing Then Exit Sub

        If mProject.PropertiesChart.DisplayPrintZones Then
            mProject.PropertiesChart.DisplayPrintZones = False
            mnuChartDisplayPrintZones.Checked = True
            tsbPrintZoneHide.Checked = True
        Else
            mProject.PropertiesChart.DisplayPrintZones = True
            mnuChartDisplayPrintZones.Checked = False
            tsbPrintZoneHide.Checked = False
        End If
        pbxChartRefresh()
    End Sub

#End Region

End Class
