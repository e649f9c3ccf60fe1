' Handles the chart form's menu, toolbar and context-menu commands: debug logging switches,
' autosave timer settings, band check-out and check-in, marker lines and legends, pasting bands,
' tasks and notes, row insertion, accepting early or late starts, display toggles and task
' splitting. Most handlers change a flag on the current project (mProject) or a selection field of
' the form. They then set every menu item that mirrors that flag to the same checked state and
' repaint the chart picture box. Check-out and check-in reload the last saved project file into a
' new project object and pass it to ChangeProject. Splitting a partly completed task adds a second
' task for the remaining span and divides the recorded completed duration between the two.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO.Path
Imports System.Security
Imports System.Xml.XPath
Imports Microsoft.Reporting.WinForms
Partial Public Class frmChart
    Inherits Form

    Private Sub mnuHelpLogFilesErrorMessages_Click(sender As Object, e As EventArgs) Handles mnuHelpLogFilesErrorMessages.Click
        ' Toggles error logging from the item's own check state: checked sets DebugLevel1 to 10,
        ' unchecked sets it to 0.
        If mnuHelpLogFilesErrorMessages.Checked Then
            mnuHelpLogFilesErrorMessages.Checked = False
            DebugLevel1 = 0
        Else
            mnuHelpLogFilesErrorMessages.Checked = True
            DebugLevel1 = 10
        End If
    End Sub

    Private Sub mnuHelpLogFilesCriticalPath_Click(sender As Object, e As EventArgs) Handles mnuHelpLogFilesCriticalPath.Click
        If mnuHelpLogFilesCriticalPath.Checked Then
            mnuHelpLogFilesCriticalPath.Checked = False
            DebugCriticalPath = False
        Else
            mnuHelpLogFilesCriticalPath.Checked = True
            DebugCriticalPath = True
        End If
    End Sub

    ''' <summary>
    ''' Applies autosave settings after the settings dialog closes, whether or not the user
    ''' confirmed it, so the timer always matches the stored settings.
    ''' </summary>
    Private Sub mnuEditAutoSaveSettings_Click(sender As Object, e As EventArgs) Handles mnuEditAutoSaveSettings.Click
        Dim ofAutoSaveSettings As New frmDalreliaSettings(mProject, 1)
        ofAutoSaveSettings.ShowDialog()
        ' Stopping before the interval is changed lets a later Start begin a full new countdown
        ' instead of running on the old one.
        tmrAutoSave.Stop()
        ' The setting is stored in minutes and the timer takes milliseconds, so 5 minutes becomes
        ' 5 * 60 * 1000 = 300000.
        tmrAutoSave.Interval = My.Settings.DalreliaProjectAutoSaveIntervalMinutes * 60 * 1000
        If My.Settings.DalreliaProjectAutoSaveEnabled Then
            tmrAutoSave.Start()
        Else
            tmrAutoSave.Stop()
        End If
        ' The settings dialog is constructed with the project, so the check-out and check-in
        ' buttons are re-evaluated before the chart is repainted.
        SetBandCheckOutCheckInButtons()
        pbxChartRefresh()
    End Sub

    Private Sub mnuEditProjectProperties_Click(sender As Object, e As EventArgs) Handles mnuEditProjectProperties.Click
        If mProject Is Nothing Then Exit Sub
        Dim ofProperties As New frmProperties(mProject, mProject.Properties)
        ofProperties.ShowDialog()
        ' The property dialog can change the autosave settings too, so the timer is rebuilt the
        ' same way as after the autosave dialog.
        tmrAutoSave.Stop()
        tmrAutoSave.Interval = My.Settings.DalreliaProjectAutoSaveIntervalMinutes * 60 * 1000
        If My.Settings.DalreliaProjectAutoSaveEnabled Then
            tmrAutoSave.Start()
        Else
            tmrAutoSave.Stop()
        End If
    End Sub

    Private Sub cmuBandPropertiesUserRestrictions_Click(sender As Object, e As EventArgs) Handles cmuBandPropertiesUserRestrictions.Click
        If mSelectedBand IsNot Nothing Then
            Dim ofUsers As New frmUsers(mProject, mSelectedBand, True)
            ' The title shows the band as ID-Name, e.g. "Users Assigned to Band:12-Foundations".
            ofUsers.Text = "Users Assigned to Band:" & mSelectedBand.ID.ToString & "-" & mSelectedBand.Name
            Dim result As DialogResult = ofUsers.ShowDialog
            ofUsers = Nothing
            pbxChartRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Scrolls the chart so the active band is near the top-left, with one day and one row of
    ''' margin before it.
    ''' </summary>
    Private Sub tsBtnActiveBandGo_Click(sender As Object, e As EventArgs) Handles tsbActiveBandGo.Click
        If mActiveBand Is Nothing Then Exit Sub
        ' Starts the chart one day before the band so its first bar is not flush with the left
        ' edge; falls back to the band's own start day, then to the project's first day, when no
        ' earlier day exists.
        Dim ofDay As cCalendarDay = mProject.ProjSpan.PrevDayFromDay(mActiveBand.SpanStartDay)
        Dim chartRow As cChartRow
        If ofDay Is Nothing Then
            ofDay = mActiveBand.SpanStartDay
            If ofDay Is Nothing Then
                ofDay = mProject.ProjSpan.FirstDay
            End If
        End If

        SetChartStartDay(ofDay)
        ' A band on row 1 or lower cannot get a row of margin above it, so it is shown from the
        ' first row.
        If mActiveBand.ChartRow.ID <= 1 Then
            chartRow = mChartRows.FirstRow
        Else
            chartRow = mActiveBand.ChartRow.PrevRow
        End If
        ' PrevRow can be Nothing, so the first row is the fallback as well.
        If chartRow Is Nothing Then
            mProject.mChartStartRow = mChartRows.FirstRow
        Else
            mProject.mChartStartRow = chartRow
        End If
        ' Calendar and chart are repainted before ChartVerticalScroll so the scroll position
        ' follows the new start row.
        pbxCalendar.Refresh()
        pbxChart.Refresh()
        ChartVerticalScroll()
    End Sub

    Private Sub tsbBandCheckOut_Click(sender As Object, e As EventArgs) Handles tsbBandCheckOut.Click
        BandCheckOut()
    End Sub

    ''' <summary>
    ''' Saves shared memory first, so the load reads the current state. The last saved project file
    ''' is then loaded into a fresh project, and the selected bands are checked out for the user
    ''' only if that load succeeded. A failed load (its message already shown) leaves the chart on
    ''' its project.
    ''' </summary>
    Public Sub BandCheckOut()
        If mActiveBand Is Nothing Then
            MsgBox("Must Select a band to Check Out", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' A band picked in the active band list is not among the selected bands: it is checked out alone.
        Dim lBands As colBands = mSelectedBands
        ' When the active band is one of the selected bands, the whole selection is checked out
        ' together.
        If Not lBands.ContainsValue(mActiveBand) Then
            lBands = New colBands(mProject)
            lBands.Add(mActiveBand)
        End If

        ' A new project object receives the reloaded file; mProject stays the chart's project
        ' until ChangeProject runs.
        Dim ofVersion7Project As New cDalreliaProject
        mProject.SaveSharedMemoryToProjectMemory()
        Dim result As Boolean = mProject.LoadProject(My.Settings.DalreLiaProjectLastFileName, ofVersion7Project, mActiveBand)
        If result Then

            ' The current project is passed as well as the bands, so the check-out can read the
            ' in-memory state of the project being replaced.
            ofVersion7Project.CheckOutProjectForUser(mProject, sDalreliaUser, lBands)
        End If
        If Not result Then Exit Sub
        ' The reloaded project writes its shared memory before it becomes the chart's project, in
        ' the same order used for mProject above.
        ofVersion7Project.SaveSharedMemoryToProjectMemory()
        ChangeProject(ofVersion7Project)
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Works like BandCheckOut without a band argument: saves shared memory, reloads the last saved
    ''' file, checks in the user's work against the current project, and switches projects only when
    ''' the load succeeded. Unlike check-out it needs no active band and does not repaint the chart
    ''' itself.
    ''' </summary>
    Public Sub BandCheckIn()

        Dim ofVersion7Project As New cDalreliaProject
        mProject.SaveSharedMemoryToProjectMemory()
        Dim result As Boolean = mProject.LoadProject(My.Settings.DalreLiaProjectLastFileName, ofVersion7Project)
        If result Then

            ofVersion7Project.CheckInProjectForUser(sDalreliaUser, mProject)
        End If
        If Not result Then Exit Sub
        ofVersion7Project.SaveSharedMemoryToProjectMemory()
        ChangeProject(ofVersion7Project)
    End Sub


    Private Sub cmuBandCheckout_Click(sender As Object, e As EventArgs) Handles cmuBandCheckout.Click
        BandCheckOut()
    End Sub

    Private Sub cmuBandCheckin_Click(sender As Object, e As EventArgs) Handles cmuBandCheckin.Click
        BandCheckIn()
    End Sub
    Private Sub cmuChartCreateMarkerLine_Click(sender As Object, e As EventArgs) Handles cmuChartCreateMarkerLine.Click
        If mouseAtDay Is Nothing Then Exit Sub
        ' The marker line is placed on the day under the mouse and takes the form's properties.
        Dim ofMarkerLine As New cMarkerLine(mProject, mProperties, mouseAtDay)
        mMarkerLines.Add(ofMarkerLine)
        ' A marker flagged as the project start line moves the project's start, so the calendar
        ' days are recalculated (with -1, -1 as the last arguments) and the calendar strip is
        ' repainted.
        If ofMarkerLine.ProjectStartLine Then
            mProjSpan.UpdateCalendarDays(mProject, Nothing, -1, -1)
            pbxCalendarRefresh()
        End If
        pbxChartRefresh()
    End Sub

    Private Sub cmuChartCreateClassLegend_Click(sender As Object, e As EventArgs) Handles cmuChartCreateClassLegend.Click
        If mouseAtDay Is Nothing Then Exit Sub
        If mouseAtRow Is Nothing Then Exit Sub
        ' Any previously selected text box is released first so only the new legend is selected.
        Call ResetSelectedTextBox()
        ' A class legend is built from the project's properties collection; the resource legend
        ' below is built from its resources instead.
        mSelectedTextBox = New cTextBox(mProject, mouseAtDay, mouseAtRow, mProject.PropertiesCollection)
        mSelectedTextBox.IsSelected = True
        pbxChartRefresh()
    End Sub

    Private Sub cmuChartCreateResourceLegend_Click_1(sender As Object, e As EventArgs) Handles cmuChartCreateResourceLegend.Click
        If mouseAtDay Is Nothing Then Exit Sub
        If mouseAtRow Is Nothing Then Exit Sub
        ResetSelectedTextBox()
        mSelectedTextBox = New cTextBox(mProject, mouseAtDay, mouseAtRow, mProject.Resources)
        mSelectedTextBox.IsSelected = True
        pbxChartRefresh()
    End Sub

    Private Sub cmuChartPasteBand_Click(sender As Object, e As EventArgs) Handles cmuChartPasteBand.Click
        ' Band pasting is refused while any row is collapsed, and the user is asked to expand all
        ' rows first.
        If mChartRows.AllRowsExpanded Then
            PasteBand(mCopiedBand)
        Else
            MsgBox("It is best to only paste bands with all rows expanded" & vbNewLine &
                   "Please expand all rows then try to paste the band again", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub cmuChartPasteAsSubBand_Click(sender As Object, e As EventArgs) Handles cmuChartPasteAsSubBand.Click
        If mChartRows.AllRowsExpanded Then
            ' The active band is remembered because, after PasteBand, the code treats
            ' mSelectedBand as the newly pasted band.
            Dim ofBand As cBand = mActiveBand
            PasteBand(mCopiedBand)
            ' The pasted band becomes the sub-band and the remembered band becomes its parent
            ' before ChangeSubBand links them.
            mSelectedSubBand = mSelectedBand
            mSelectedBand = ofBand
            ChangeSubBand()
            pbxChart.Refresh()
        Else
            MsgBox("It is best to only paste bands with all rows expanded" & vbNewLine &
                   "Please expand all rows then try to paste the band again", MsgBoxStyle.Information)
        End If
    End Sub


    ''' <summary>
    ''' Shared by three menu items; checks run in order: rows must be expanded, the active band must
    ''' not be user restricted, and when the project requires check-out the band must be checked
    ''' out.
    ''' </summary>
    Private Sub cmuChartPasteTask_Click(sender As Object, e As EventArgs) Handles cmuChartPasteTask.Click, cmuTaskPaste.Click, cmuPasteTasksBtn.Click
        If mChartRows.AllRowsExpanded Then
            If mActiveBand.UserRestricted Then
                MsgBox("Cannot Paste to User Restricted Band", MsgBoxStyle.Information)
            ElseIf mProject.sProjectRequireCheckoutCheckin And Not mActiveBand.CheckedOut Then
                MsgBox("Cannot Paste to Selected Band - Not Checked Out", MsgBoxStyle.Information)
            Else
                PasteTasks(mProject)
            End If
        Else
            MsgBox("It is best to only paste activities with all rows expanded" & vbNewLine &
                   "Please expand all rows then try to paste the activities again", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub cmuChartPasteNote_Click(sender As Object, e As EventArgs) Handles cmuChartPasteNote.Click
        If mCopiedTextBox Is Nothing Then Exit Sub
        If mChartRows.AllRowsExpanded Then
            ' Deselects the current note so only the pasted copy appears selected.
            If mSelectedTextBox IsNot Nothing Then mSelectedTextBox.IsSelected = False
            ' The clipboard note is cloned into the current project and detached, so it is not
            ' tied to whatever the original was attached to.
            mSelectedTextBox = mCopiedTextBox.Clone(mProject)
            mSelectedTextBox.Detach()
            ' A new GUID keeps the copy distinct from the original and from any earlier paste of
            ' the same note.
            mSelectedTextBox.gID = System.Guid.NewGuid
            ' If the note cannot be placed at the mouse day and row, the copy is discarded and
            ' never added to the chart's text boxes.
            If mSelectedTextBox.MoveToMouse(mouseAtDay, mouseAtRow) Then
                mSelectedTextBox.IsSelected = True
                mChartTextBoxes.Add(mSelectedTextBox)
                pbxChart.Refresh()
            Else
                mSelectedTextBox = Nothing
            End If
        Else
            MsgBox("It is best to only paste notes with all rows expanded" & vbNewLine &
                   "Please expand all rows then try to paste the note again", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub cmuChartInsetProjectFile_Click(sender As Object, e As EventArgs) Handles cmuChartInsetDalreliaFile.Click

    End Sub

    ''' <summary>
    ''' One handler for five insert-row items; each item's Tag holds the Int32 passed as the second
    ''' argument to InsertRowBefore, and the rows are inserted before the row under the mouse.
    ''' </summary>
    Private Sub cmuChartInsertRow_Click(sender As Object, e As EventArgs) Handles cmuChartInsertRow1.Click, cmuChartInsertRow2.Click, cmuChartInsertRow3.Click, cmuChartInsertRow4.Click, cmuChartInsertRow5.Click
        If mouseAtRow Is Nothing Then Exit Sub
        Dim oMnu As ToolStripMenuItem = sender
        Dim rowID As Int32 = CType(oMnu.Tag, Int32)
        mChartRows.InsertRowBefore(mouseAtRow.ID, rowID)
        pbxChart.Refresh()
    End Sub

    Private Sub cmuChartEnforceSuccessorIntegrityZeroFreeSlack_Click(sender As Object, e As EventArgs) Handles cmuTaskEnforceSuccessorIntegrityZeroFreeSlack.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The circular-check collection is cleared first so entries left from a previous check
        ' cannot be reported as a loop.
        sLinksIntegrityCircularCheck.Clear()
        If mSelectedTask IsNot Nothing Then
            ' CheckLinkIntegrity returns False when no loop is found from the selected task; only
            ' then are early starts recalculated from its successors.
            If mSelectedTask.Successors.CheckLinkIntegrity(mSelectedTask.ID) = False Then
                mTasks.CalculateEarlyStartsBeginningWithTaskSuccessorsUseImmedPreds(mSelectedTask)
                ' After the starts move, critical-path display and the early/late pass buttons are
                ' switched off so the chart does not show positions from the earlier calculation.
                tsbDisplayCriticalTasks.Checked = False
                mProject.mDisplayCriticalPath = False
                tsbEarlyStartFwdPass.Enabled = False
                tsbLateStartBkwdPass.Enabled = False
                mProject.mDisplayTasksAtEarlyStart = False
                mProject.mDisplayTasksAtLateStart = False
            Else
                MsgBox("Circular Relationship Loop", MsgBoxStyle.Exclamation)
            End If
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        pbxChart.Refresh()
    End Sub
    Private Sub cmuMarkerLineAcceptEarlyStart_Click(sender As Object, e As EventArgs) Handles cmuMarkerLineAcceptEarlyStart.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The critical path is calculated before the dialog opens so the early starts it will
        ' accept are current.
        mTasks.CalculateCriticalPath()
        Dim ofAccept As New frmAcceptEarlyStartLateStart
        ofAccept.Text = "Change Scheduled Starts to Early Starts?"
        If mSelectedBand IsNot Nothing Then
            ofAccept.txtSelectedBand.Text = mSelectedBand.ToString
        ElseIf mActiveBand IsNot Nothing Then
            mSelectedBand = mActiveBand
            ofAccept.txtSelectedBand.Text = mSelectedBand.ToString
        Else
            ' With no band at all, the dialog's band-only option is disabled and its scope is
            ' forced to the whole project.
            ofAccept.txtSelectedBand.Text = "Band Not Selected"
            ofAccept.rbnSelectedBandOnly.Enabled = False
            ofAccept.mScopeSelectedBand = False
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Dim result As DialogResult = ofAccept.ShowDialog
        If result = System.Windows.Forms.DialogResult.OK Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            If Not ofAccept.mScopeSelectedBand Then
                ' Span updates are frozen during the bulk change and the root band spans are reset
                ' once afterwards, instead of being recomputed for each moved task.
                mBands.SpanChangeFreeze(True)
                mTasks.AcceptEarlyStartAsScheduledStart(ofAccept.mActivitiesStartedOnly, ofAccept.mEnforceSuccessorIntegrity)
                mBands.SpanChangeFreeze(False)
                mBands.ResetRootBandsSpanStartEnd()
            Else
                ' The band-only path freezes just this band and resets its span from its root band
                ' afterwards.
                mSelectedBand.SpanChangeFreeze = True
                mSelectedBand.Tasks.AcceptEarlyStartAsScheduledStart(ofAccept.mActivitiesStartedOnly, ofAccept.mEnforceSuccessorIntegrity)
                mSelectedBand.SpanChangeFreeze = False
                mSelectedBand.ResetSpanFromRootBand()
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
        ' Display toggles are cleared whether or not the user confirmed, so the chart returns to
        ' scheduled positions.
        tsbEarlyStartFwdPass.Checked = False
        mProject.mDisplayCriticalPath = False
        mProject.mDisplayTasksAtEarlyStart = False
        mProject.mDisplayTasksAtLateStart = False
        tsbDisplayCriticalTasks.Checked = False
        tsbLateStartBkwdPass.Checked = False
        tsbEarlyStartFwdPass.Checked = False
        pbxChart.Refresh()
    End Sub

    Private Sub cmuMarkerLine_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmuMarkerLine.Opening
        If mSelectedMarkerLine Is Nothing Then Exit Sub
        ' Start and update lines offer accepting early starts, the end line offers accepting late
        ' starts, and any other marker hides both items and their separator.
        If mSelectedMarkerLine.ProjectStartLine Or mSelectedMarkerLine.ProjectUpdateLine Then
            cmuMarkerLineAcceptEarlyStart.Visible = True
            cmuMarkerLineAcceptLateStart.Visible = False
            cmuMarkerLineUpdateSeparator.Visible = True
        ElseIf mSelectedMarkerLine.ProjectEndLine Then
            cmuMarkerLineAcceptEarlyStart.Visible = False
            cmuMarkerLineAcceptLateStart.Visible = True
            cmuMarkerLineUpdateSeparator.Visible = True
        Else
            cmuMarkerLineAcceptEarlyStart.Visible = False
            cmuMarkerLineAcceptLateStart.Visible = False
            cmuMarkerLineUpdateSeparator.Visible = False
        End If
        ' Syncs the anchor-line check mark with the project flag each time the menu opens.
        cmuMarkerLinesAnchorLines.Checked = mProject.mDisplayMarkerLineAnchorLines
    End Sub

    Private Sub cmuMarkerLineAcceptLateStart_Click(sender As Object, e As EventArgs) Handles cmuMarkerLineAcceptLateStart.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        mTasks.CalculateCriticalPath()
        Dim ofAccept As New frmAcceptEarlyStartLateStart
        ofAccept.Text = "Change Scheduled Starts to Late Starts?"
        ' Unlike the early-start handler, there is no fallback to the active band; with no
        ' selected band the scope is the whole project.
        If mSelectedBand IsNot Nothing Then
            ofAccept.txtSelectedBand.Text = mSelectedBand.ToString
        Else
            ofAccept.txtSelectedBand.Text = "Band Not Selected"
            ofAccept.rbnSelectedBandOnly.Enabled = False
            ofAccept.mScopeSelectedBand = False
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Dim result As DialogResult = ofAccept.ShowDialog
        If result = System.Windows.Forms.DialogResult.OK Then
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            If Not ofAccept.mScopeSelectedBand Then
                mBands.SpanChangeFreeze(True)
                mTasks.AcceptLateStartAsScheduledStart(ofAccept.mActivitiesStartedOnly, ofAccept.mEnforceSuccessorIntegrity)
                mBands.SpanChangeFreeze(False)
                mBands.ResetRootBandsSpanStartEnd()
            Else
                mSelectedBand.SpanChangeFreeze = True
                mSelectedBand.Tasks.AcceptLateStartAsScheduledStart(ofAccept.mActivitiesStartedOnly, ofAccept.mEnforceSuccessorIntegrity)
                mSelectedBand.SpanChangeFreeze = False
                mSelectedBand.ResetSpanFromRootBand()
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
        tsbLateStartBkwdPass.Checked = False
        mProject.mDisplayCriticalPath = False
        mProject.mDisplayTasksAtEarlyStart = False
        mProject.mDisplayTasksAtLateStart = False
        tsbDisplayCriticalTasks.Checked = False
        tsbLateStartBkwdPass.Checked = False
        tsbEarlyStartFwdPass.Checked = False
        pbxChart.Refresh()
    End Sub

    Private Sub cmuTaskSelectAllInClass_Click(sender As Object, e As EventArgs) Handles cmuTaskSelectAllInClass.Click
        If mSelectedTask Is Nothing Then Exit Sub
        ' Tasks belong to the same class when their Properties share this globalID.
        Dim classGlobalID As String = mSelectedTask.Properties.globalID
        ' Matching tasks are added to the current selection; tasks already selected are not
        ' cleared first.
        For Each oTask As cTask In mTasks.TaskList
            If classGlobalID = oTask.Properties.globalID Then
                oTask.Selected = True
                mSelectedTasks.Add(oTask, False)
            End If
        Next
        pbxChart.Refresh()
    End Sub

    Private Sub mnuViewChartBandName_Click(sender As Object, e As EventArgs) Handles mnuViewChartBandName.Click
        Dim oMnu As ToolStripMenuItem = sender
        ' The new state is taken from this menu item's own check mark; the band toolbar button is
        ' updated only while that toolbar is visible.
        If oMnu.Checked Then
            mProject.mDisplayBandNames = False
            oMnu.Checked = False
        Else
            mProject.mDisplayBandNames = True
            oMnu.Checked = True
        End If
        If tsBands.Visible Then tsbBandDisplayNames.Checked = oMnu.Checked
        pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartBandNumber_Click(sender As Object, e As EventArgs) Handles mnuViewChartBandNumber.Click
        Dim oMnu As ToolStripMenuItem = sender
        If oMnu.Checked Then
            mProject.mDisplayBandNumbers = False
            oMnu.Checked = False
        Else
            mProject.mDisplayBandNumbers = True
            oMnu.Checked = True
        End If
        If tsBands.Visible Then tsbBandDisplayNumbers.Checked = oMnu.Checked
        pbxChartRefresh()
    End Sub

    Private Sub tsbBandDisplaySummaryBar_Click(sender As Object, e As EventArgs) Handles tsbBandDisplaySummaryBar.Click, cmuBandDisplaySummaryBar.Click, cmuChartDisplayBandSummaryBars.Click, mnuChartDisplayBandSummaryTasks.Click
        ' Four controls share this handler and the flip is driven by the project setting, not by
        ' the control clicked, so all four check marks always end up agreeing.
        If mProject.PropertiesChart.DisplayBandSummaryBars Then
            mProject.PropertiesChart.DisplayBandSummaryBars = False
            tsbBandDisplaySummaryBar.Checked = False
            mnuChartDisplayBandSummaryTasks.Checked = False
            cmuBandDisplaySummaryBar.Checked = False
        Else
            mProject.PropertiesChart.DisplayBandSummaryBars = True
            tsbBandDisplaySummaryBar.Checked = True
            mnuChartDisplayBandSummaryTasks.Checked = True
            cmuBandDisplaySummaryBar.Checked = True
        End If
        pbxChartRefresh()
    End Sub

    Private Sub tsbBandDisplayLineToParent_Click(sender As Object, e As EventArgs) Handles tsbBandDisplayLineToParent.Click, cmuBandDisplayLineToParent.Click
        If mProject.PropertiesChart.DisplayBandLineToParent Then
            mProject.PropertiesChart.DisplayBandLineToParent = False
            tsbBandDisplayLineToParent.Checked = False
            mnuViewChartBandLineToParent.Checked = False
            cmuBandDisplayLineToParent.Checked = False
        Else
            mProject.PropertiesChart.DisplayBandLineToParent = True
            tsbBandDisplayLineToParent.Checked = True
            mnuViewChartBandLineToParent.Checked = True
            cmuBandDisplayLineToParent.Checked = True
        End If
        pbxChartRefresh()
    End Sub

    Private Sub tsbBandDisplayNumbers_Click(sender As Object, e As EventArgs) Handles tsbBandDisplayNumbers.Click, cmuBandDisplayNumber.Click
        If mProject.mDisplayBandNumbers Then
            tsbBandDisplayNumbers.Checked = False
            mProject.mDisplayBandNumbers = False
            cmuBandDisplayNumber.Checked = False
        Else
            tsbBandDisplayNumbers.Checked = True
            mProject.mDisplayBandNumbers = True
            cmuBandDisplayNumber.Checked = True
        End If
        pbxChartRefresh()
    End Sub


    Private Sub tsbBandDisplayNames_Click(sender As Object, e As EventArgs) Handles tsbBandDisplayNames.Click, cmuBandDisplayName.Click
        If mProject.mDisplayBandNames Then
            tsbBandDisplayNames.Checked = False
            mProject.mDisplayBandNames = False
            cmuBandDisplayName.Checked = False
        Else
            tsbBandDisplayNames.Checked = True
            mProject.mDisplayBandNames = True
            cmuBandDisplayName.Checked = True
        End If
        pbxChartRefresh()
    End Sub

    Private Sub tsBandHideComplete_Click(sender As Object, e As EventArgs) Handles tsbBandHideComplete.Click, cmuBandDisplayHideCompleted.Click
        ' Same flag as the View menu handler below, which also keeps the toolbar button in step.
        If mProject.mBandHideCompleted Then
            tsbBandHideComplete.Checked = False
            mProject.mBandHideCompleted = False
            cmuBandDisplayHideCompleted.Checked = False
        Else
            tsbBandHideComplete.Checked = True
            mProject.mBandHideCompleted = True
            cmuBandDisplayHideCompleted.Checked = True
        End If
        pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartBandHideCompleted_Click(sender As Object, e As EventArgs) Handles mnuViewChartBandHideCompleted.Click
        Dim oMnu As ToolStripMenuItem = sender
        If oMnu.Checked Then
            mProject.mBandHideCompleted = False
            tsbBandHideComplete.Checked = False
            oMnu.Checked = False
        Else
            mProject.mBandHideCompleted = True
            tsbBandHideComplete.Checked = True
            oMnu.Checked = True
        End If
        pbxChartRefresh()
    End Sub


    Private Sub tsbDrawMarkerLineAnchorLines_Click_1(sender As Object, e As EventArgs) Handles tsbDrawMarkerLineAnchorLines.Click, cmuMarkerLinesAnchorLines.Click
        If mProject.mDisplayMarkerLineAnchorLines Then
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

    Private Sub cmuTaskSplit_Click(sender As Object, e As EventArgs) Handles cmuTaskSplit.Click
        ' Splitting needs both a day under the mouse and a selected task; the day is the split
        ' point passed to SplitTask.
        If mouseAtDay Is Nothing Then Exit Sub
        If mSelectedTask IsNot Nothing Then
            ' The task is held in a local because ResetSelections runs before the split.
            Dim OfTask As cTask = mSelectedTask
            Call ResetSelections()
            Call SplitTask(OfTask, mouseAtDay)
            ' Open detail and cost windows are refreshed with the split task only while they are
            ' visible; the cost window is switched to task editing on its activity tab.
            If ofTaskDetails IsNot Nothing Then
                If ofTaskDetails.Visible Then ofTaskDetails.DisplayTaskDetail(OfTask)
            End If
            If ofAccountingCost IsNot Nothing Then
                If ofAccountingCost.Visible Then
                    ofAccountingCost.mEditBand = False
                    ofAccountingCost.mEditTask = True
                    ofAccountingCost.DisplayTask(OfTask, False)
                    ofAccountingCost.TabControl1.SelectTab("tabActivity")
                End If
            End If

            pbxChartRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Splits a task at its progress point into a first part ending on the progress-end day and a
    ''' new task running from the next day to the original finish day. The completed duration is
    ''' shared so the first part is filled first and the rest carries to the new task. Returns the
    ''' new task, or Nothing when the task is frozen, user restricted, lasts one day, has no
    ''' following day, or (with enforced integrity) when a predecessor limit is found.
    ''' </summary>
    Public Function SplitPartialCompletedTask(ByVal pTask As cTask) As cTask
        Dim OldDuration As Int64
        Dim NewDuration As Int64
        Dim DurCom As Int64
        Dim ofDayStart As cCalendarDay
        Dim ofDayEnd As cCalendarDay
        Dim ofDayNext As cCalendarDay
        Dim datStart As Date
        Dim datFinish As Date
        Dim OfTask As cTask = pTask
        Dim OfTaskNew As cTask
        If OfTask.Frozen Or OfTask.UserRestricted Then Return Nothing
        OldDuration = OfTask.Duration
        Dim oldRemain As Int64 = OfTask.DurationRemainingMinutes
        DurCom = OfTask.DurationComplete
        ofDayEnd = OfTask.FinishDay
        ' A task that starts and finishes on the same day has no day to split at.
        If OfTask.StartDay = OfTask.FinishDay Then
            Return Nothing
        End If
        ' With no progress beyond the first day, the split is made after the start day so the
        ' first part keeps at least one day.
        If OfTask.StartDay = OfTask.ProgressEndDay Then
            ofDayStart = OfTask.StartDay
            ' Span-time tasks split on the next calendar day; others use the next work day of the
            ' task's own calendar.
            If OfTask.DurationType = eDurationType.SpanTime Then
                ofDayNext = mProjSpan.NextDayFromDay(OfTask.ProgressEndDay)
            Else
                ofDayNext = mProjSpan.NextWorkDayFromDay(OfTask.TaskCalendar.CalZIndex, OfTask.ProgressEndDay)
            End If
            If ofDayNext Is Nothing Then Return Nothing
        Else
            ofDayStart = OfTask.ProgressEndDay
            If OfTask.DurationType = eDurationType.SpanTime Then
                ofDayNext = mProjSpan.NextDayFromDay(ofDayStart)
                ' Keeps the next day from falling before the split day when the lookup returns an
                ' earlier day.
                If ofDayNext < ofDayStart Then ofDayNext = ofDayStart
            Else
                ofDayNext = mProjSpan.NextWorkDayFromDay(OfTask.TaskCalendar.CalZIndex, ofDayStart)
                If ofDayNext < ofDayStart Then ofDayNext = ofDayStart
            End If
        End If

        ' The new task gets ID 0, the same name and properties, and runs from the day after the
        ' split to the original finish day.
        OfTaskNew = New cTask(OfTask.Project, 0&, OfTask.Name, ofDayNext, ofDayEnd, OfTask.Properties)
        OfTaskNew.Created = Now.Date
        NewDuration = OfTaskNew.Duration
        ' Row, band and chart row are copied so the new part is drawn on the same row as the
        ' original.
        OfTaskNew.TaskRow = OfTask.ChartRow.ID
        OfTaskNew.Band = OfTask.Band
        OfTaskNew.ChartRow = OfTask.ChartRow

        mTasks.Add(OfTaskNew, False)
        If OfTask.EnforcedIntegrityFlag Then
            OfTaskNew.EnforcedIntegrityFlag = True
        End If
        ' The new task is registered in the project task list, its chart row and its band, so each
        ' of those collections can find it.
        OfTask.ChartRow.Tasks.Add(OfTaskNew, False)
        OfTask.Band.TaskAdd(OfTaskNew, True)
        If ofDayStart IsNot Nothing Then
            Dim dateMaxFinish As Date
            Dim success As Boolean

            If OfTask.EnforcedIntegrityFlag Then
                success = False
                ' With enforced integrity, the latest predecessor finish plus FS lag (or start
                ' plus SS lag) is calculated; when that succeeds the function stops here and
                ' returns Nothing.
                dateMaxFinish = OfTask.Predecessors.MaxFinishPlusFsLagOrStartPlusSsLag(pTask, success)
                If success Then
                    Return Nothing
                End If
            End If

            ' Links are updated before the original is shortened, while it still has its full
            ' finish day.
            SplitPartialCompleteTaskLinkUpdate(pTask, OfTaskNew)
            OfTask.FinishDay = ofDayStart
            ' Duration is read again after the finish moves, so it now holds the shortened first
            ' part.
            oldduration = OfTask.Duration
            ' Completed duration beyond the first part carries to the new task: with DurCom 960
            ' and a first part of 480, the new task gets 480; with a first part of 1440, the
            ' result is -480 and is clamped to 0.
            newDuration = DurCom - oldduration
            If newDuration < 0 Then newDuration = 0
            ' The first part is longer than the completed work: progress is cleared when nothing
            ' was done, otherwise the completed amount is kept and the actual start set to the
            ' start.
            If oldduration > DurCom Then
                If DurCom = 0 Then
                    OfTask.ActualStart = Date.MinValue
                    OfTask.DurationComplete = 0
                    OfTask.ActualFinish = Date.MinValue
                ElseIf DurCom > 0 Then
                    OfTask.DurationComplete = DurCom
                    OfTask.ActualStart = OfTask.Start
                Else
                End If
            ElseIf oldduration <= DurCom Then
                If OfTask.EnforcedIntegrityFlag Then
                    ' With enforced integrity, the actual finish is taken from the predecessor
                    ' limit and the start is found by stepping back the first part's duration
                    ' converted to days through conWorkMinutesPerDay.
                    datFinish = dateMaxFinish
                    datStart = OfTask.GetDateFromDateAndDuration(datFinish,
                                                                 -(oldduration / conWorkMinutesPerDay))
                Else
                    datStart = OfTask.Start
                    datFinish = OfTask.Finish
                End If
                If IsDate(datFinish) Then
                    If IsDate(datStart) Then
                        OfTask.ActualStart = datStart
                        OfTask.ActualFinish = datFinish
                    Else
                        OfTask.ActualStart = OfTask.Start
                        OfTask.ActualFinish = datFinish
                    End If
                Else
                    OfTask.ActualStart = OfTask.Start
                    OfTask.ActualFinish = OfTask.Finish
                End If

            End If

            If newDuration > 0 Then
                ' A carried-over amount shorter than the new task makes it partly complete;
                ' otherwise it is marked fully complete with its own start and finish as actuals.
                If newDuration < OfTaskNew.Duration Then
                    OfTaskNew.ActualStart = OfTaskNew.Start
                    OfTaskNew.DurationComplete = newDuration
                Else
                    OfTaskNew.ActualStart = OfTaskNew.Start
                    OfTaskNew.ActualFinish = OfTaskNew.Finish
                    OfTaskNew.DurationComplete = OfTaskNew.Duration
                End If

            Else
            End If

        End If
        ' Flags the original's span change so its changed finish is taken into account by code
        ' that reads TaskSpanChange.
        OfTask.TaskSpanChange = True
        OfTask = Nothing
        Return OfTaskNew
    End Function

End Class
