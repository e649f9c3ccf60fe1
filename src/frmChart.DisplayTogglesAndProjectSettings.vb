' Event handlers on the chart form that flip display and editing options, keep toolbar buttons and
' menu items in step, and open the dialogs for tasks, bands, resources, print zones and project
' settings. Most toggles follow one path: read the current Checked state or project flag, write
' the opposite into the matching mProject field, mirror it onto every control bound to that
' option, then redraw the chart. The quick-edit handlers use bFormLoaded as a busy flag, so a
' handler that starts while another is updating controls returns at once. Band edits first check
' for user restriction and then for check-out, in that order.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms

Partial Public Class frmChart
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' The button's Checked state, not the project flag, decides the direction; the handler sets
  ''' Checked itself. After the visible-row set is rebuilt, the chart is redrawn. Print zones then
  ''' recompute their row bounds from the new visible rows, and the chart is redrawn again.
  ''' </summary>
  Private Sub tsbHideEmptyRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbHideEmptyRows.Click
    With mProject
      Dim tsb As ToolStripButton = CType(sender, ToolStripButton)
      If tsb.Checked Then
        .mHideEmptyRows = False

        tsb.Checked = False
        mChartRows.SetEmptyVisibleRows(.mHideEmptyRows, .mHideActivities, .mDisplayTaskCompleted)
      Else
        .mHideEmptyRows = True
        tsb.Checked = True
        mChartRows.SetEmptyVisibleRows(.mHideEmptyRows, .mHideActivities, .mDisplayTaskCompleted)
        ' Hiding rows can leave the current top row invisible, so the chart restarts at the first
        ' visible row. If every row is hidden, it falls back to the first row, so mChartStartRow
        ' is never left Nothing.
        .mChartStartRow = mChartRows.FirstVisibleRow()
        If .mChartStartRow Is Nothing Then .mChartStartRow = mChartRows.FirstRow
      End If
    End With
    pbxChartRefresh()
    If Not mPrintZones Is Nothing Then
      ' Print zone row limits depend on which rows are visible, so they must be recomputed after
      ' SetEmptyVisibleRows. An open print zone window then shows the updated bounds.
      mPrintZones.ReSetMinMaxRows()
      If Not mSelectedPrintZone Is Nothing Then
        If ofPrintZone.Visible Then ofPrintZone.DisplayPrintZone(mSelectedPrintZone)
      End If
    End If

    pbxChartRefresh()
  End Sub
  Private Sub cmuTaskColors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTaskPropertiesColor.Click
    Dim cms As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

    ' The dialog is modal; the chart repaints only after it closes, so any color changes show at
    ' once.
    Dim f As New frmTaskSpecialColors(mProject, Nothing)
    f.ShowDialog()

    pbxChart.Refresh()
  End Sub


  ''' <summary>
  ''' Only sets ImpactedTask; flags set by earlier calls are never cleared here. The comparison is
  ''' inclusive: a task whose Modified equals pDate exactly is marked.
  ''' </summary>
  Private Sub HighLightModifiedTasksAfter(ByVal pDate As Date)
    For Each tsk As cTask In mTasks.TaskList
      If tsk.Modified >= pDate Then
        tsk.ImpactedTask = True
      End If
    Next
  End Sub
  Private Sub cmuBandProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandPropertiesBand.Click
    ' With no band selected, the empty first branch makes the click do nothing.
    If mSelectedBand Is Nothing Then
    ElseIf mSelectedBand.UserRestricted Then
      MsgBox("Cannot Change Band Properties - User Restricted", MsgBoxStyle.Information)
      Exit Sub
    ElseIf (mProject.sProjectRequireCheckoutCheckin And mSelectedBand.CheckedOut = False) Then
      MsgBox("Cannot Change Band Properties - Not Checked Out", MsgBoxStyle.Information)
      Exit Sub
    Else
      Dim ms As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
      Dim f As New frmPropertiesBand(mProject, mSelectedBand, Nothing)
      f.ShowDialog()
      pbxChart.Refresh()
    End If
  End Sub

  Private Sub mnuChartActivityNameQuickEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChartActivityNameQuickEdit.Click
    ' Exits before the form has loaded. Also exits while another quick-edit handler has cleared
    ' bFormLoaded during its own control updates.
    If Not bFormLoaded Then Exit Sub
    bFormLoaded = False
    Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
    ' Name and note quick edit are mutually exclusive. Either branch turns the note checkmarks
    ' off, and mTaskModNoteQuickEdit is forced False after the If.
    If tsmi.Checked Then
      mnuChartActivityNameQuickEdit.Checked = False
      tsbQuickEditNameOnKeyPress.Checked = False
      mProject.mTaskNameQuickEdit = False
      mnuChartActivityNoteQuickEdit.Checked = False
      tsbQuickEditNoteOnKeyPress.Checked = False
    Else
      mnuChartActivityNameQuickEdit.Checked = True
      tsbQuickEditNameOnKeyPress.Checked = True
      ' Quick-editing names needs the names on screen, so turning it on also turns on task and
      ' band name display.
      mProject.mDisplayTaskNames = True
      mProject.mDisplayBandNames = True

      mProject.mTaskNameQuickEdit = True
      mnuChartActivityNoteQuickEdit.Checked = False
      tsbQuickEditNoteOnKeyPress.Checked = False
    End If
    mProject.mTaskModNoteQuickEdit = False
    bFormLoaded = True
    pbxChartRefresh()
  End Sub

  Private Sub mnuChartActivityNoteQuickEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChartActivityNoteQuickEdit.Click
    If Not bFormLoaded Then Exit Sub
    bFormLoaded = False
    Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
    ' Turning note quick edit off does not just leave names off. It restores name quick edit to
    ' whatever the ChartEditTaskNamesOnKeyPress user setting prefers.
    If tsmi.Checked Then
      mnuChartActivityNoteQuickEdit.Checked = False
      tsbQuickEditNoteOnKeyPress.Checked = False
      mProject.mTaskModNoteQuickEdit = False
      If My.Settings.ChartEditTaskNamesOnKeyPress Then
        mProject.mTaskNameQuickEdit = True
        mnuChartActivityNameQuickEdit.Checked = True
        tsbQuickEditNameOnKeyPress.Checked = True
      Else
        mProject.mTaskNameQuickEdit = False
        mnuChartActivityNameQuickEdit.Checked = False
        tsbQuickEditNameOnKeyPress.Checked = False
      End If
    Else
      mnuChartActivityNoteQuickEdit.Checked = True
      tsbQuickEditNoteOnKeyPress.Checked = True

      tsbQuickEditNameOnKeyPress.Checked = False
      mnuChartActivityNameQuickEdit.Checked = False
      mProject.mTaskModNoteQuickEdit = True
      mProject.mTaskNameQuickEdit = False
    End If

    bFormLoaded = True
    pbxChartRefresh()
  End Sub

  ''' <summary>
  ''' Syncs the name quick-edit checkmark from the project flag each time this menu is clicked, so
  ''' it matches changes made through the toolbar.
  ''' </summary>
  Private Sub mnuChartTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChartTask.Click
    If mProject.mTaskNameQuickEdit Then
      mnuChartActivityNameQuickEdit.Checked = True
    Else
      mnuChartActivityNameQuickEdit.Checked = False
    End If
  End Sub

  Private Sub mnuFileSaveUserSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSaveUserSettings.Click

    ' Stores the current project's display settings as the defaults for this user.
    mProject.SaveProjectSettingsAsUserDefaultSettings()
  End Sub

  Private Sub mnuFileResetUserSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileResetUserSettings.Click

    mProject.ResetUserSettings()
  End Sub

  ''' <summary>
  ''' Needs a day under the mouse; without one the click is ignored. The dialog gets the span's
  ''' default work day times as well as the day's own times.
  ''' </summary>
  Private Sub WorkTimesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WorkTimesToolStripMenuItem.Click
    If mouseAtDay Is Nothing Then Exit Sub
    Dim f As New frmWorkTimeBlock2(mProjSpan.WorkDayTimes, mouseAtDay.WorkTimes)
    ' The title joins the weekday name and the date formatted as MM/dd/yy.
    f.Text = mouseAtDay.WeekDayName & ": " & Format(mouseAtDay.DayDate, "MM/dd/yy") & " - Work Times"
    Dim dr As DialogResult = f.ShowDialog()
    ' The day's times are replaced only on OK; Cancel leaves them untouched.
    If dr = Windows.Forms.DialogResult.OK Then
      mouseAtDay.WorkTimes = f.WorkTimes
    End If

  End Sub

  Private Sub cmuBandChangeToSubBand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandChangeToSubBand.Click
    If mSelectedBand Is Nothing Then
      Exit Sub
    ElseIf mSelectedBand.UserRestricted Then
      MsgBox("Cannot Change to SubBand - User Restricted", MsgBoxStyle.Information)
      Exit Sub
    ElseIf (mProject.sProjectRequireCheckoutCheckin And mSelectedBand.CheckedOut = False) Then
      MsgBox("Cannot Change to SubBand - Not Checked Out", MsgBoxStyle.Information)
      Exit Sub
    Else
      ' Nothing is reparented here. This only arms mChangingSubBand, shows a prompt in the main
      ' status bar and remembers the band in mSelectedSubBand. The band is deselected so the next
      ' band the user picks can be taken as the new parent.
      With mSelectedBand
        mChangingSubBand = True
        'Select New Parent Band

        If .ParentBand Is Nothing Then
          ofMain.sslCommand.Text = "Select Parent Band for Band: " & .ID & "-" & .BandName.Text
        Else
          ofMain.sslCommand.Text = "Select New Parent Band for Band: " & .ID & "-" & .BandName.Text & "  (Current Parent: " & .ParentBand.ID & "-" & .ParentBand.BandName.Text & ")"
        End If
        mSelectedSubBand = mSelectedBand
        mSelectedSubBand.Selected = False
      End With
    End If

  End Sub

  Private Sub cmuBandChangeToRootBand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandChangeToRootBand.Click
    If mSelectedBand Is Nothing Then
      Exit Sub
    ElseIf mSelectedBand.UserRestricted Then
      MsgBox("Cannot Change to Root Band - User Restricted", MsgBoxStyle.Information)
      Exit Sub
    ElseIf (mProject.sProjectRequireCheckoutCheckin And mSelectedBand.CheckedOut = False) Then
      MsgBox("Cannot Change to Root Band - Not Checked Out", MsgBoxStyle.Information)
      Exit Sub
    Else
      With mSelectedBand
        ' A band with no parent is already a root, so there is nothing to do.
        If .ParentBand Is Nothing Then Exit Sub
        Dim b As cBand = .ParentBand
        ' The old parent's span is recomputed after the band leaves its sub-band list, because
        ' that span no longer covers the detached band.
        b.SubBandRemove(mSelectedBand)
        b.ResetSpanFromRootBand()
        .ParentBand = Nothing
        ' Runs after ParentBand is cleared, so the band's own span is rebuilt with it standing
        ' alone as a root.
        mSelectedBand.ResetSpanFromRootBand()
        UpdateActiveBand(mSelectedBand, True)
        pbxChartRefresh()
      End With
    End If

  End Sub

  ''' <summary>
  ''' One resource editor window is kept and reused; a new one is built only when none exists or the
  ''' old one was closed and disposed.
  ''' </summary>
  Private Sub mnuEditResources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewResources.Click, mnuEditResources.Click
    Dim bCreateNewResources As Boolean = False
    Dim mi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
    If sFeatureResoursesEnabled Then
      If ofResourcesEdit Is Nothing Then
        bCreateNewResources = True
      ElseIf ofResourcesEdit.IsDisposed = True Then
        bCreateNewResources = True
      End If
      If bCreateNewResources Then
        ' Resetting band-based display happens only when the editor is created, so a reused editor
        ' keeps its current mode.
        mProject.mDisplayResourcesByBand = False
        ' The editor opens on the selected task if there is one, else the selected band, else in
        ' assignment mode.
        If mSelectedTask IsNot Nothing Then
          ofResourcesEdit = New frmResourcesEdit(mProject, mSelectedTask)
        ElseIf mSelectedBand IsNot Nothing Then
          ofResourcesEdit = New frmResourcesEdit(mProject, mSelectedBand)
        Else
          ofResourcesEdit = New frmResourcesEdit(mProject, DalreliaGeneral.eResourceDisplayMode.AssignmentSetting)
        End If
      End If
      ' Both menu items share this handler. The sender's Name picks the tab: the view item opens
      ' tab index 2, the edit item tab index 1.
      If mi.Name = "mnuViewResources" Then
        ofResourcesEdit.tabResources.SelectedIndex = 2
      Else
        ofResourcesEdit.tabResources.SelectedIndex = 1
      End If
      ofResourcesEdit.TopMost = True
      ofResourcesEdit.Show()

    Else
      MsgBox("This feature is not enabled.", MsgBoxStyle.Information)
    End If
  End Sub
  ''' <summary>
  ''' The resource graph and the resource summary share Panel2 of spcChartResources, so showing one
  ''' hides the other. Example: with the summary showing, ViewResourceGraph(True) calls
  ''' ViewResourceSummary(False), which clears the summary flag and collapses the panel. Back here,
  ''' the last line expands it again for the graph. A False call never recurses, so the pair cannot
  ''' loop.
  ''' </summary>
  Public Sub ViewResourceGraph(ByVal pDisplay As Boolean)
    mProject.mDisplayResourceGraph = pDisplay
    If pDisplay Then
      If mProject.mDisplayResourceSummary Then ViewResourceSummary(False)
    End If
    spcChartResources.Panel2Collapsed = Not pDisplay
  End Sub
  ''' <summary>
  ''' Mirror of ViewResourceGraph with the two flags swapped; see the trace there.
  ''' </summary>
  Public Sub ViewResourceSummary(ByVal pDisplay As Boolean)
    mProject.mDisplayResourceSummary = pDisplay
    If pDisplay Then
      If mProject.mDisplayResourceGraph Then ViewResourceGraph(False)
    End If
    spcChartResources.Panel2Collapsed = Not pDisplay
  End Sub
  Private Sub cmuPrintZoneDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuPrintZoneDelete.Click
    If mSelectedPrintZone Is Nothing Then Exit Sub
    ' When the print zone window is open and visible, it performs the deletion. Otherwise this
    ' form asks for confirmation and deletes the zone itself.
    If ofPrintZone Is Nothing Then
      DeletePrintZone()
    Else
      If ofPrintZone.Visible = False Then
        DeletePrintZone()
      Else
        ofPrintZone.PrintZoneDelete(mSelectedPrintZone)
      End If
    End If

  End Sub
  Private Sub DeletePrintZone()
    Dim dr As DialogResult
    If mSelectedPrintZone Is Nothing Then Exit Sub
    ' Nothing is removed unless the user answers Yes. The chart is redrawn either way.
    dr = MsgBox("Do you really want to Delete Printzone:" & vbNewLine & mSelectedPrintZone.ID & "-" & mSelectedPrintZone.PrinterName, MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
    If dr = Windows.Forms.DialogResult.Yes Then
      ' A neighbour to show after deletion is chosen first: the previous zone, else the next one.
      ' This lookup runs before Remove, while the zone is still in mPrintZones.
      Dim pz As cPrintZone = mPrintZones.PrevZone(mSelectedPrintZone)
      If pz Is Nothing Then pz = mPrintZones.NextZone(mSelectedPrintZone)
      If Not pz Is Nothing Then
        ' Drops the neighbour if the lookup returned the zone being deleted, so a removed zone is
        ' never displayed.
        If pz Is mSelectedPrintZone Then
          pz = Nothing
        Else
        End If
      End If

      mPrintZones.Remove(mSelectedPrintZone)
      mSelectedPrintZone = Nothing
      If Not pz Is Nothing Then
        ' The print zone window is rebuilt if it was never made or was disposed. It then shows the
        ' neighbour if visible, or only loads it if hidden.
        If ofPrintZone Is Nothing Then
          ofPrintZone = New frmPrintZone(mProject)
        ElseIf ofPrintZone.IsDisposed Then
          ofPrintZone = New frmPrintZone(mProject)
        End If
        If ofPrintZone.Visible Then
          ofPrintZone.DisplayPrintZone(pz)
        Else
          ofPrintZone.LoadPrintZone(pz)
        End If
      End If
    End If
    pbxChartRefresh()
  End Sub
  Private Sub cmuTaskDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskDetails.Click
    If mSelectedTask Is Nothing Then Exit Sub
    ' A single task details window is reused. It is recreated when missing or disposed; otherwise
    ' it is switched to the selected task.
    If ofTaskDetails Is Nothing Then
      ofTaskDetails = New frmTask3(mProject, mSelectedTask)
      ofTaskDetails.AllowTransparency = True
      ofTaskDetails.TopMost = True
      ofTaskDetails.Show()
    ElseIf ofTaskDetails.IsDisposed Then
      ofTaskDetails = New frmTask3(mProject, mSelectedTask)
      ofTaskDetails.AllowTransparency = True
      ofTaskDetails.TopMost = True
      ofTaskDetails.Show()
    Else
      ofTaskDetails.DisplayTask(mSelectedTask)
      ofTaskDetails.Focus()
      ' Focuses the name box with its text selected, so typing replaces the task name straight
      ' away.
      ofTaskDetails.txtTaskName.Focus()
      ofTaskDetails.txtTaskName.SelectAll()
    End If
  End Sub

  Private Sub cmuLinkResetOffsets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuLinkResetOffsets.Click
    ' A multi-link selection takes priority over the single selected link. Refresh repaints the
    ' whole form, not just the chart box.
    If mSelectedLinks.Count > 0 Then
      mSelectedLinks.ResetUserOffsets()
      Refresh()
    ElseIf Not mSelectedLink Is Nothing Then
      mSelectedLink.ResetUserOffsets()
      Refresh()
    End If
  End Sub

  Private Sub tsbHideTaskComplete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbHideTaskComplete.Click, cmuTaskDisplayHideCompleted.Click
    ' The option is stored inverted: a checked hide button means mDisplayTaskCompleted is False.
    ' The button and the menu item share this handler, so the sender's type decides which
    ' control's state drives the toggle.
    If TypeOf sender Is ToolStripButton Then
      Dim tsb As ToolStripButton = CType(sender, ToolStripButton)
      If tsb.Checked Then
        mProject.mDisplayTaskCompleted = True
        tsb.Checked = False
      Else
        mProject.mDisplayTaskCompleted = False
        tsb.Checked = True
      End If
    ElseIf TypeOf sender Is ToolStripMenuItem Then
      ' Clicking the menu item also updates the toolbar button so both show the same state.
      Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
      If tsmi.Checked Then
        mProject.mDisplayTaskCompleted = True
        tsbHideTaskComplete.Checked = False
        tsmi.Checked = False
      Else
        mProject.mDisplayTaskCompleted = False
        tsbHideTaskComplete.Checked = True
        tsmi.Checked = True
      End If

    End If

    pbxChartRefresh()
  End Sub

    Private Sub mnuEditProjectSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditProjectSettings.Click
        ' Settings may be edited when the project has no owner user, or when the current user is
        ' not barred from project settings.
        If mProject.ProjectOwnerUser Is Nothing Or mProject.ProjectUserRestrictedFromProjectSettings() = False Then
            Dim f As New frmDalreliaSettings(mProject)
            f.ShowDialog()
            ' The timer is stopped before the interval changes, so the new interval starts
            ' counting fresh. Minutes become milliseconds, e.g. 5 minutes gives 5 × 60 × 1000 =
            ' 300000.
            tmrAutoSave.Stop()
            tmrAutoSave.Interval = My.Settings.DalreliaProjectAutoSaveIntervalMinutes * 60 * 1000 'convert to ms
            If My.Settings.DalreliaProjectAutoSaveEnabled Then
                tmrAutoSave.Start()
            Else
                tmrAutoSave.Stop()
            End If
            ' The dialog may have changed the check-out requirement, so the check-in/check-out
            ' controls are refreshed.
            SetBandCheckOutCheckInButtons()
            pbxChartRefresh()
        End If
    End Sub
  ''' <summary>
  ''' Check-in and check-out controls appear only when the project requires check-out. Their enabled
  ''' state follows the active band: a checked-out band can be checked in but not out, and the
  ''' reverse. With no active band, enabled states are left as they were.
  ''' </summary>
  Private Sub SetBandCheckOutCheckInButtons()
    If mProject.sProjectRequireCheckoutCheckin Then
      tsbBandCheckIn.Visible = True
      tsbBandCheckOut.Visible = True
      If Not mActiveBand Is Nothing Then
        If mActiveBand.CheckedOut Then
          tsbBandCheckOut.Enabled = False
          tsbBandCheckIn.Enabled = True
          cmuBandCheckout.Visible = False
          cmuBandCheckin.Visible = True
        Else
          tsbBandCheckOut.Enabled = True
          tsbBandCheckIn.Enabled = False
          cmuBandCheckout.Visible = True
          cmuBandCheckin.Visible = False
        End If
      End If
    Else
      tsbBandCheckIn.Visible = False
      tsbBandCheckOut.Visible = False
      cmuBandCheckout.Visible = False
      cmuBandCheckin.Visible = False
    End If
    ' Keeps the tsTaskDefault strip one pixel to the right of tsExpandCollapseBands after
    ' visibility changes.
    tsTaskDefault.Left = tsExpandCollapseBands.Right + 1

  End Sub

  Private Sub tsbTaskProgressReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTaskProgressReset.Click, cmuTaskProgressReset.Click
    ' Progress is cleared on the selected task first. Any open task details or accounting cost
    ' window is then redrawn from it, and the accounting window is switched to activity editing.
    If Not mSelectedTask Is Nothing Then
      mSelectedTask.ClearProgress()
      If Not ofTaskDetails Is Nothing Then
        If ofTaskDetails.Visible Then ofTaskDetails.DisplayTaskDetail(mSelectedTask)
      End If

      If Not ofAccountingCost Is Nothing Then
        If ofAccountingCost.Visible Then
          ofAccountingCost.mEditBand = False
          ofAccountingCost.mEditTask = True
          ofAccountingCost.DisplayTask(mSelectedTask, False)
          ofAccountingCost.TabControl1.SelectTab("tabActivity")
        End If
      End If
    End If

    If Not mSelectedTasks Is Nothing Then
      ' Bulk clearing runs only when the multi-selection holds more than one task.
      If mSelectedTasks.Count > 1 Then mSelectedTasks.ClearProgress()
    End If
    RedrawChart()
  End Sub

  ''' <summary>
  ''' Toolbar twin of mnuChartActivityNameQuickEdit_Click. It uses the same busy-flag guard, the
  ''' same mutual exclusion with note quick edit, and the same forcing of name display.
  ''' </summary>
  Private Sub tsbQuickEditNameOnKeyPress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbQuickEditNameOnKeyPress.Click
    If Not bFormLoaded Then Exit Sub
    bFormLoaded = False
    If tsbQuickEditNameOnKeyPress.Checked Then
      tsbQuickEditNameOnKeyPress.Checked = False
      mnuChartActivityNameQuickEdit.Checked = False
      mProject.mTaskNameQuickEdit = False
      mnuChartActivityNoteQuickEdit.Checked = False
      tsbQuickEditNoteOnKeyPress.Checked = False
    Else
      tsbQuickEditNameOnKeyPress.Checked = True
      mProject.mTaskNameQuickEdit = True
      mProject.mDisplayTaskNames = True
      mProject.mDisplayBandNames = True
      mnuChartActivityNameQuickEdit.Checked = True
      mnuChartActivityNoteQuickEdit.Checked = False
      tsbQuickEditNoteOnKeyPress.Checked = False
    End If
    mProject.mTaskModNoteQuickEdit = False
    bFormLoaded = True
    pbxChartRefresh()
  End Sub

  ''' <summary>
  ''' Toolbar twin of mnuChartActivityNoteQuickEdit_Click. Turning it off restores name quick edit
  ''' from the ChartEditTaskNamesOnKeyPress user setting.
  ''' </summary>
  Private Sub tsbQuickEditNoteOnKeyPress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbQuickEditNoteOnKeyPress.Click
    If Not bFormLoaded Then Exit Sub
    bFormLoaded = False
    If tsbQuickEditNoteOnKeyPress.Checked Then
      tsbQuickEditNoteOnKeyPress.Checked = False
      mProject.mTaskModNoteQuickEdit = False
      If My.Settings.ChartEditTaskNamesOnKeyPress Then
        mProject.mTaskNameQuickEdit = True
        mnuChartActivityNameQuickEdit.Checked = True
        tsbQuickEditNameOnKeyPress.Checked = True
      Else
        mProject.mTaskNameQuickEdit = False
        mnuChartActivityNameQuickEdit.Checked = False
        tsbQuickEditNameOnKeyPress.Checked = False
      End If
    Else
      tsbQuickEditNoteOnKeyPress.Checked = True
      mProject.mTaskModNoteQuickEdit = True
      mnuChartActivityNoteQuickEdit.Checked = True
      tsbQuickEditNameOnKeyPress.Checked = False
      mnuChartActivityNameQuickEdit.Checked = False
      mProject.mTaskNameQuickEdit = False
    End If

    bFormLoaded = True
    pbxChartRefresh()
  End Sub


  Private Sub mnuChartDisplayMarkerLineAnchors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuChartDisplayMarkerLineAnchors.Click
    ' The menu checkmark drives the toggle, and the matching toolbar button is set to the same
    ' state.
    If mnuChartDisplayMarkerLineAnchors.Checked Then
      tsbDrawMarkerLineAnchorLines.Checked = False
      mProject.mDisplayMarkerLineAnchorLines = False
      mnuChartDisplayMarkerLineAnchors.Checked = False
    Else
      tsbDrawMarkerLineAnchorLines.Checked = True
      mProject.mDisplayMarkerLineAnchorLines = True
      mnuChartDisplayMarkerLineAnchors.Checked = True
    End If
    pbxChartRefresh()
  End Sub

  Private Sub tsbDisplayModifiedTasks_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTaskDisplayModifiedTasks.Click, tsbTasksModifiedDisplay.Click
    Dim f As New frmDisplayModifiedTasks
    With f
      ' The picker is limited to the span from the project's start day to now.
      .dtpModified.MaxDate = Now
      .dtpModified.MinDate = mProject.ProjectStartDay.DayDate
      ' The default is one week ago. It is clamped because DateTimePicker throws when Value falls
      ' outside MinDate..MaxDate. For example, if the project started three days ago, the default
      ' becomes the project start day.
      Dim dt As Date = Now.Subtract(TimeSpan.FromDays(7))
      If dt < .dtpModified.MinDate Then dt = .dtpModified.MinDate
      .dtpModified.Value = dt
      Dim dr As DialogResult = .ShowDialog
      If dr = Windows.Forms.DialogResult.OK Then
        ' Tasks are highlighted only on OK, and only tasks modified at or after the chosen moment
        ' are marked.
        HighLightModifiedTasksAfter(.dtpModified.Value)
        pbxChart.Refresh()
      End If
    End With

  End Sub

  Private Sub tsbTasksWithNoSuccsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTaskDisplayHighlightNoSuccs.Click, tsbTasksWithNoSuccs.Click
    ' Same button/menu sync pattern as the completed-task toggle, but not inverted: a checked
    ' control means tasks with no successors are highlighted.
    If TypeOf sender Is ToolStripButton Then
      Dim tsb As ToolStripButton = CType(sender, ToolStripButton)
      If tsb.Checked Then
        mProject.mDisplayTaskNoSuccs = False
        tsb.Checked = False
      Else
        mProject.mDisplayTaskNoSuccs = True
        tsb.Checked = True
      End If
    ElseIf TypeOf sender Is ToolStripMenuItem Then
      Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
      If tsmi.Checked Then
        mProject.mDisplayTaskNoSuccs = False
        tsbTasksWithNoSuccs.Checked = False
        tsmi.Checked = False
      Else
        mProject.mDisplayTaskNoSuccs = True
        tsbTasksWithNoSuccs.Checked = True
        tsmi.Checked = True
      End If

    End If

    pbxChartRefresh()
  End Sub


  Private Sub tsbTasksWithNoPredsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTasksWithNoPreds.Click, cmuTaskDisplayHighlightNoPreds.Click
    ' Same pattern as the no-successor toggle: a checked control means tasks with no predecessors
    ' are highlighted.
    If TypeOf sender Is ToolStripButton Then
      Dim tsb As ToolStripButton = CType(sender, ToolStripButton)
      If tsb.Checked Then
        mProject.mDisplayTaskNoPreds = False
        tsb.Checked = False
      Else
        mProject.mDisplayTaskNoPreds = True
        tsb.Checked = True
      End If
    ElseIf TypeOf sender Is ToolStripMenuItem Then
      Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
      If tsmi.Checked Then
        mProject.mDisplayTaskNoPreds = False
        tsbTasksWithNoPreds.Checked = False
        tsmi.Checked = False
      Else
        mProject.mDisplayTaskNoPreds = True
        tsbTasksWithNoPreds.Checked = True
        tsmi.Checked = True
      End If
    End If

    pbxChartRefresh()
  End Sub

  Private Sub tsbTaskFilterByClass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTaskFilterByClass.Click
    ' The modal class filter dialog changes what the chart shows, so the chart is redrawn after it
    ' closes.
    Dim f As New frmViewPropertyClass(mProject)
    f.ShowDialog()
    pbxChartRefresh()
  End Sub


  Private Sub tsbTaskResourceNamesDisplay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbTaskResourceNamesDisplay.Click
    ' The button's own Checked state is the source of truth; it is flipped together with
    ' mDisplayResourceNames.
    If tsbTaskResourceNamesDisplay.Checked Then
      tsbTaskResourceNamesDisplay.Checked = False
      mProject.mDisplayResourceNames = False
    Else
      tsbTaskResourceNamesDisplay.Checked = True
      mProject.mDisplayResourceNames = True
    End If

    pbxChartRefresh()
  End Sub


  Private Sub tsbNotesDisplayAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNotesDisplayAll.Click, cmuChartDisplayAllNotes.Click
    With mProject
      ' Unlike the button-driven toggles, this one reads the stored project property. A click from
      ' the button or the menu item therefore flips the same value.
      If .Properties.ChartShowNotes Then
        tsbNotesDisplayAll.Checked = False
        .Properties.ChartShowNotes = False
        mChartTextBoxes.Hide()
      Else
        tsbNotesDisplayAll.Checked = True
        .Properties.ChartShowNotes = True

        mChartTextBoxes.Show()
      End If
      pbxChartRefresh()
    End With
  End Sub

  Private Sub tsbNotesChartDisplay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNotesChartDisplay.Click, cmuChartDisplayChartNotes.Click
    With mProject
      ' Driven by mDisplayChartNotes. The chart's text boxes are shown or hidden to match before
      ' the redraw.
      If .mDisplayChartNotes Then
        tsbNotesChartDisplay.Checked = False
        .mDisplayChartNotes = False
        mChartTextBoxes.HideChartNotes()
      Else
        tsbNotesChartDisplay.Checked = True
        .mDisplayChartNotes = True

        mChartTextBoxes.ShowChartNotes()
      End If
      pbxChartRefresh()
    End With
  End Sub

  Private Sub tsbNotesBandDisplay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNotesBandDisplay.Click, cmuBandDisplayBandNotes.Click, cmuChartDisplayBandNotes.Click
    With mProject
      ' Three controls share this handler. The flag decides the direction, and the band
      ' context-menu checkmark is updated along with the toolbar button.
      If .mDisplayBandNotes Then
        tsbNotesBandDisplay.Checked = False
        .mDisplayBandNotes = False
        mChartTextBoxes.HideBandNotes()
        cmuBandDisplayBandNotes.Checked = False
      Else
        tsbNotesBandDisplay.Checked = True
        .mDisplayBandNotes = True

        mChartTextBoxes.ShowBandNotes()
        cmuBandDisplayBandNotes.Checked = True
      End If
      pbxChartRefresh()
    End With

  End Sub

  Private Sub tsbNotesTaskDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNotesTaskDisplay.Click, cmuTaskDisplayActivityNotes.Click, cmuChartDisplayTaskNotes.Click
    With mProject
      ' Driven by mDisplayTaskNotes, so the toolbar button and both menu items toggle the same
      ' state.
      If .mDisplayTaskNotes Then
        tsbNotesTaskDisplay.Checked = False
        .mDisplayTaskNotes = False
        mChartTextBoxes.HideTaskNotes()
      Else
        tsbNotesTaskDisplay.Checked = True
        .mDisplayTaskNotes = True

        mChartTextBoxes.ShowTaskNotes()
      End If
      pbxChartRefresh()
    End With
  End Sub

  Private Sub tsbChartRowsAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbChartRowsAdd.Click
    ' Each click appends five rows to the chart.
    mChartRows.AddRows(5)
    pbxChart.Refresh()
  End Sub

  Private Sub vsBarResources_ValueChanged(sender As Object, e As EventArgs) Handles vsBarResources.ValueChanged
    ' bUpdatingVerticalScroll blocks re-entry while this handler runs. Changes before the chart
    ' and form finish loading are ignored.
    If bUpdatingVerticalScroll Then Exit Sub
    If bChartLoaded = False Then Exit Sub
    If bFormLoaded = False Then Exit Sub
    bUpdatingVerticalScroll = True
    With mProject.Resources
      Dim vs As VScrollBar = CType(sender, VScrollBar)
      ' The scroll value is clamped to a valid start row. For example, with Count 10: value 0
      ' gives 1, value 12 gives 9, and value 7 gives 7.
      If vs.Value <= 1 Then
        .mResourceStartRow = 1
      ElseIf vs.Value > .Count Then
        .mResourceStartRow = .Count - 1
      Else
        .mResourceStartRow = vs.Value
      End If
      pbxResources.Refresh()
      bUpdatingVerticalScroll = False
    End With

  End Sub

  Private Sub tsbForcePredIntegrity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskMovementEnforcePredIntegrity.Click, cmuChartTaskMovementEnforcePredIntegrity.Click, tsbForcePredIntegrity.Click
    ' The circular-link tracking set is emptied first, so entries from an earlier run do not carry
    ' into this one. With a band selected, only that band is enforced; otherwise every task in the
    ' project is.
    sLinksIntegrityCircularCheck.Clear()
    If mSelectedBand IsNot Nothing Then
      mSelectedBand.ForcePredecessorIntegrity(mProject)
    Else
      mProject.Tasks.ForcePredecessorIntegrity(mProject)
    End If

    pbxChart.Refresh()
  End Sub

  Private Sub tsbForceSuccIntegrity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskMovementEnforceSuccIntegrity.Click, cmuChartTaskMovementEnforceSuccIntegrity.Click, tsbForceSuccIntegrity.Click
    ' Same as predecessor enforcement: tracking is cleared first, and the scope is the selected
    ' band or else all project tasks.
    sLinksIntegrityCircularCheck.Clear()
    If mSelectedBand IsNot Nothing Then
      mSelectedBand.ForceSuccessorIntegrity(mProject)
    Else
      mProject.Tasks.ForceSuccessorIntegrity(mProject)
    End If

    pbxChart.Refresh()
  End Sub

  Private Sub mnuEditProjectUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditProjectUsers.Click
    ' The users dialog is modal; nothing on the chart is redrawn afterwards.
    Dim f As New frmUsers(mProject)
    f.Text = "Project Users"
    Dim dr As DialogResult = f.ShowDialog()
    f = Nothing
  End Sub

  Private Sub mnuViewUsersAuthorized_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewUsersAuthorized.Click
    Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
    ' The menu item's Checked state decides the direction, and the chart property follows it.
    If tsmi.Checked Then
      mProject.PropertiesChart.DisplayBandAuthorizedUsers = False
      tsmi.Checked = False
    Else
      mProject.PropertiesChart.DisplayBandAuthorizedUsers = True
      tsmi.Checked = True
    End If
    pbxChartRefresh()
  End Sub

  Private Sub mnuBandCheckIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBandCheckIn.Click
    ' The current shared memory is written into the project first. The saved file is then loaded
    ' into a separate cDalreliaProject, and check-in runs on that loaded copy.
    Dim p As New cDalreliaProject
    mProject.SaveSharedMemoryToProjectMemory()
    ' Check-in runs only when LoadProject reports success.
    If mProject.LoadProject(My.Settings.DalreLiaProjectLastFileName, p) Then
      p.CheckInProjectForUser(sDalreliaUser, mProject)
    End If
    ' Runs whether or not the load succeeded.
    mProject.SetSharedMemoryForProjectChange()
    pbxChartRefresh()
  End Sub

  Private Sub tsbBandCheckIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBandCheckIn.Click

    ' Toolbar check-in defers entirely to BandCheckIn.
    BandCheckIn()
  End Sub

  Private Sub mnuBandCheckOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBandCheckOut.Click
    ' Menu check-out defers entirely to BandCheckOut.
    BandCheckOut()
  End Sub

  Private Sub mnuHelpStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpStatus.Click
    ' The status window is opened non-modally, so the chart stays usable while it is open.
    Dim f As New frmProjectStatus(mProject)
    f.Show()
    f = Nothing
  End Sub


End Class
