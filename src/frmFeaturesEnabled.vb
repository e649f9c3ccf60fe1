''' <summary>
''' Lets the user turn three global settings on or off. On load, each check box copies its flag. The
''' OK button copies each box back to its flag before closing, so closing the dialog without OK
''' leaves every flag as it was.
''' </summary>
Public Class frmFeaturesEnabled

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If chkMultipleCalendars.Checked = True Then
            sFeatureMultipleCalendars = True
        Else
            sFeatureMultipleCalendars = False
        End If
        If chkResourses.Checked = True Then
            sFeatureResoursesEnabled = True
        Else
            sFeatureResoursesEnabled = False
        End If

        ' The debug flag sDebugShowActivitySelectionArea is paired with chkShowTaskSelection,
        ' although their names differ.
        If chkShowTaskSelection.Checked = True Then
            sDebugShowActivitySelectionArea = True
        Else
            sDebugShowActivitySelectionArea = False
        End If
        Me.Close()
    End Sub

    Private Sub frmFeaturesEnabled_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the dialog over ofMain. For example, with ofMain.Top 100, ofMain.Height 600 and
        ' a form height of 200, Top becomes 100 + 300 - 100 = 300.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)

        If sFeatureMultipleCalendars = True Then
            chkMultipleCalendars.Checked = True
        Else
            chkMultipleCalendars.Checked = False
        End If
        If sFeatureResoursesEnabled = True Then
            chkResourses.Checked = True
        Else
            chkResourses.Checked = False
        End If
        If sDebugShowActivitySelectionArea = True Then
            chkShowTaskSelection.Checked = True
        Else
            chkShowTaskSelection.Checked = False
        End If
    End Sub
End Class
