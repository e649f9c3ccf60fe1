' A dialog that lets the user show or hide the chart window's tool strips through check boxes. The
' constructor reads each tool strip's visibility into its matching check box. Some check boxes
' then drive their strip directly: checking one shows the strip, and re-docks it on the chart if
' it is not in a container. The dialog's own layout is restored on Load and written back on
' FormClosing.
Partial Public Class frmToolBars
    Inherits System.Windows.Forms.Form

    Sub New(ByVal pProject As cDalreliaProject, ByVal pChart As frmChart)
        InitializeComponent()
        ' The chart must be stored before LoadToolBarSettings runs, because that method reads
        ' every strip through mChart.
        mChart = pChart
        mProject = pProject

        ' This runs after InitializeComponent has wired the Handles clauses. A box that changes
        ' from its designer state here raises CheckStateChanged. Its handler then writes the same
        ' visibility back to the strip.
        Call LoadToolBarSettings()
    End Sub

    ''' <summary>
    ''' Copies the chart's current strip visibility into the check boxes one for one. No strip's
    ''' visibility or position is changed here except through handlers fired by the Checked changes.
    ''' Movement, filters, links, notes, critical path, print and bands are only read; none of their
    ''' boxes has a handler.
    ''' </summary>
    Private Sub LoadToolBarSettings()
        With mChart
            If .tsChartView.Visible Then
                chkCalendarDisplayItems.Checked = True
            Else
                chkCalendarDisplayItems.Checked = False
            End If

            If .tsChartScale.Visible Then
                chkScale.Checked = True
            Else
                chkScale.Checked = False
            End If

            If .tsFence.Visible Then
                chkFence.Checked = True
            Else
                chkFence.Checked = False
            End If

            If .tsChartRows.Visible Then
                chkChartRows.Checked = True
            Else
                chkChartRows.Checked = False
            End If

            If .tsBands.Visible Then
                chkBandDisplay.Checked = True
            Else
                chkBandDisplay.Checked = False
            End If

            If .tsTaskView.Visible Then
                chkActivities.Checked = True
            Else
                chkActivities.Checked = False
            End If

            If .tsTaskPropertiesMove.Visible Then
                chkActivityMovement.Checked = True
            Else
                chkActivityMovement.Checked = False
            End If

            If .tsTaskFilters.Visible Then
                chkActivityFilters.Checked = True
            Else
                chkActivityFilters.Checked = False
            End If

            If .tsLinkView.Visible Then
                chkLinks.Checked = True
            Else
                chkLinks.Checked = False
            End If

            If .tsNoteView.Visible Then
                chkNotes.Checked = True
            Else
                chkNotes.Checked = False
            End If

            If .tsCriticalPath.Visible Then
                chkCriticalPath.Checked = True
            Else
                chkCriticalPath.Checked = False
            End If

            If .tsPrintZones.Visible Then
                chkPrint.Checked = True
            Else
                chkPrint.Checked = False
            End If
        End With
    End Sub


    ''' <summary>
    ''' Closing by OK triggers FormClosing below, so the layout is saved whichever way the dialog is
    ''' closed.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmToolBars_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Both saves happen on every close, including Cancel or the window's close box, not only
        ' on OK.
        Call ToolStripManager.SaveSettings(Me, "ToolBarSettings")
        Call SaveDialogSettingsToFile(Me)

    End Sub

    Private Sub frmToolBars_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the dialog over ofMain. For example, with ofMain.Top 100 and Height 600 and this
        ' form 200 high: 100 + 300 - 100 = 300. CInt rounds any half-pixel result to the nearest
        ' even number.
        Me.Top = CInt(ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt(ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2))

        Me.Text = mProject.Name & " - Tool Bar Settings"

        ' Restores the layout of strips on this dialog under the same key that FormClosing saves
        ' to. The check states set in the constructor are not affected.
        Call ToolStripManager.LoadSettings(Me, "ToolBarSettings")
        Call LoadDialogSettingsFromFile(Me, True, True, True)
    End Sub

    Private Sub chkCalendarDisplayItems_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCalendarDisplayItems.CheckStateChanged
        If chkCalendarDisplayItems.Checked = True Then
            mChart.tsChartView.Visible = True
            ' A strip with no container control ancestor is not docked on the chart. Joining it to
            ' row 0 of the chart's top panel makes the newly visible strip appear. Without this,
            ' setting Visible alone could leave it off the form.
            If mChart.tsChartView.GetContainerControl Is Nothing Then
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsChartView, 0)
            End If
        Else
            ' Hiding only clears Visible and leaves the strip where it is, so re-checking shows it
            ' in its old position.
            mChart.tsChartView.Visible = False
        End If
    End Sub

    Private Sub chkScale_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkScale.CheckStateChanged
        If chkScale.Checked = True Then
            mChart.tsChartScale.Visible = True
            If mChart.tsChartScale.GetContainerControl Is Nothing Then
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsChartScale, 0)
            End If
        Else
            mChart.tsChartScale.Visible = False
        End If
    End Sub
    Private Sub chkFence_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFence.CheckStateChanged
        If chkFence.Checked = True Then
            mChart.tsFence.Visible = True
            If mChart.tsFence.GetContainerControl Is Nothing Then
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsFence, 0)
            End If
        Else
            mChart.tsFence.Visible = False
        End If

    End Sub
    Private Sub chkChartRows_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkChartRows.CheckStateChanged
        If chkChartRows.Checked = True Then
            mChart.tsChartRows.Visible = True
            If mChart.tsChartRows.GetContainerControl Is Nothing Then
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsChartRows, 0)
            End If
        Else
            mChart.tsChartRows.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The Activities box controls tsTaskView, the strip that LoadToolBarSettings reads for this
    ''' box.
    ''' </summary>
    Private Sub chkActivities_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkActivities.CheckStateChanged
        If chkActivities.Checked = True Then
            mChart.tsTaskView.Visible = True
            If mChart.tsTaskView.GetContainerControl Is Nothing Then
                mChart.tscChart.TopToolStripPanel.Join(mChart.tsTaskView, 0)
            End If
        Else
            mChart.tsTaskView.Visible = False
        End If
    End Sub

End Class
