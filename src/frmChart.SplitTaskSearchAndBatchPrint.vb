' Splits a chart task into two tasks at a chosen day, links the pieces and shares the completed
' duration between them. The rest of the file handles chart menus, toolbar buttons and context
' menus: resetting user settings, inserting and deleting pictures, calendar rows, opening the
' search forms, display toggles, print-zone menus, batch printing and the shadow-project file
' menu. Most display toggles write a flag on mProject or its chart properties, set the matching
' toolbar and menu check marks to agree, and then redraw the chart picture box. Search handlers
' clear the current selections first and pass the form's own task, band or selection collections
' to the search forms, which open without blocking.
Option Explicit On

Imports System.IO
Imports System.Collections.Generic

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits pTask so that the original keeps the days before the split point and a new task runs
    ''' from the split point to the original finish day. A one-day task is refused. The new task is
    ''' registered in the task list, its chart row and its band. Successor links are added and
    ''' completion is shared out. TaskSpanChange is set on the original even when no last day was
    ''' found for it.
    ''' </summary>
    Public Sub SplitTask(ByVal pTask As cTask, ByVal pAtDay As cCalendarDay)
        Dim tmpTask As cTask
        Dim tmpDuration As Long
        Dim NewTaskDuration As Long, tmpNewTaskCompleteDuration As Long
        Dim OldComplete As Long, tmpOldTaskCompleteDuration As Long

        With pTask
            ' tmpDuration and NewTaskDuration are read before FinishDay is moved. NewTaskDuration
            ' is overwritten further down with the shortened original's duration before it is
            ' used.
            tmpDuration = pTask.Duration
            NewTaskDuration = pTask.DurationRemainingMinutes
            ' OldComplete holds the completion from before the split. It is the total that gets
            ' shared between the two pieces later.
            OldComplete = pTask.DurationComplete
            Dim tmpAtDay As cCalendarDay
            Dim tmpAtStartDay As cCalendarDay
            Dim tmpNewFinishDay As cCalendarDay

            ' The original finish day is captured here because pTask.FinishDay is changed further
            ' down. The new task needs the old finish day.
            tmpNewFinishDay = pTask.FinishDay

            If pTask.StartDay = pTask.FinishDay Then
                MsgBox("Cannot Split an Activity of 1 Day Duration", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' If the split is at the start day, the original keeps only its start day and the new
            ' task begins on the next day. A SpanTime task uses the next calendar day; any other
            ' task uses the next working day on its own calendar.
            If pTask.StartDay = pAtDay Then
                tmpAtStartDay = pTask.StartDay
                If pTask.DurationType = eDurationType.SpanTime Then
                    tmpAtDay = mProjSpan.NextDayFromDay(pAtDay)
                Else
                    tmpAtDay = mProjSpan.NextWorkDayFromDay(pTask.TaskCalendar.CalZIndex, pAtDay)
                End If
                ' If no next day is found, nothing has been created yet, so leaving here makes no
                ' change.
                If tmpAtDay Is Nothing Then
                    Exit Sub
                End If
            Else
                ' If the split is after the start, the new task begins on pAtDay and the original
                ' ends on the previous calendar or working day. That day is clamped so the
                ' original never ends before it starts.
                tmpAtDay = pAtDay
                If pTask.DurationType = eDurationType.SpanTime Then
                    tmpAtStartDay = mProjSpan.PrevDayFromDay(pAtDay)
                    If tmpAtStartDay < pTask.StartDay Then
                        tmpAtStartDay = pTask.StartDay
                    End If
                Else
                    tmpAtStartDay = mProjSpan.PrevWorkDayFromDay(pTask.TaskCalendar.CalZIndex, pAtDay)
                    If tmpAtStartDay < pTask.StartDay Then
                        tmpAtStartDay = pTask.StartDay
                    End If
                End If
            End If

            ' The new task is created with ID 0 and copies the original's project, name and
            ' properties. It spans from tmpAtDay to the captured original finish day.
            tmpTask = New cTask(pTask.Project, 0, pTask.Name, tmpAtDay, tmpNewFinishDay, pTask.Properties)

            With tmpTask
                .Created = Now.Date
                tmpOldTaskCompleteDuration = .Duration
                ' The new task is placed on the same chart row and band as the original. It is
                ' then added to the form's task list, the row's task list and the band, so it is
                ' drawn and scheduled with the original.
                .TaskRow = pTask.ChartRow.ID
                .Band = pTask.Band
                .ChartRow = pTask.ChartRow
                mTasks.Add(tmpTask, False)
                pTask.ChartRow.Tasks.Add(tmpTask, False)
                pTask.Band.TaskAdd(tmpTask, True)
            End With
            ' Links and completion are only adjusted when a last day for the original is known.
            ' Otherwise the new task exists but the original keeps its full span.
            If Not tmpAtStartDay Is Nothing Then
                ' Links are created while the original still has its full span. Its finish day is
                ' moved to tmpAtStartDay only afterwards.
                SplitTaskLinkUpdate(pTask, tmpTask)
                pTask.FinishDay = tmpAtStartDay
                ' NewTaskDuration now holds the shortened original's duration, not the new task's
                ' duration.
                NewTaskDuration = pTask.Duration

                ' Completion beyond what the shortened original can hold is carried to the new
                ' task. For example, OldComplete 8 and an original duration of 5 carry 3.
                ' OldComplete 3 gives -3, which is clamped to 0.
                tmpNewTaskCompleteDuration = OldComplete - NewTaskDuration
                If tmpNewTaskCompleteDuration < 0 Then
                    tmpNewTaskCompleteDuration = 0
                End If

                ' If the original is longer than its completed amount, it stays partly done. With
                ' zero progress its actual start and finish are cleared. With some progress it
                ' keeps OldComplete and gets an actual start.
                If NewTaskDuration > OldComplete Then
                    If OldComplete = 0 Then
                        pTask.ActualStart = DateTime.MinValue
                        pTask.DurationComplete = 0
                        pTask.ActualFinish = DateTime.MinValue
                    ElseIf OldComplete > 0 Then
                        pTask.DurationComplete = OldComplete
                        pTask.ActualStart = pTask.Start
                    Else
                    End If
                ElseIf NewTaskDuration <= OldComplete Then
                    pTask.ActualStart = pTask.Start
                    pTask.ActualFinish = pTask.Finish
                    pTask.DurationComplete = NewTaskDuration
                End If
                ' The new task takes the carried-over amount. If that is less than its duration,
                ' it becomes partly complete with an actual start. Otherwise it is marked fully
                ' complete. For example, a carry of 3 on a duration of 4 gives partial 3, while a
                ' carry of 6 on a duration of 4 gives complete 4 and the extra 2 is dropped.
                If tmpNewTaskCompleteDuration > 0 Then
                    If tmpNewTaskCompleteDuration < tmpTask.Duration Then
                        tmpTask.ActualStart = tmpTask.Start
                        tmpTask.DurationComplete = tmpNewTaskCompleteDuration
                    Else
                        tmpTask.ActualStart = tmpTask.Start
                        tmpTask.ActualFinish = tmpTask.Finish
                        tmpTask.DurationComplete = tmpTask.Duration
                    End If
                End If

            End If
            .TaskSpanChange = True
        End With
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Re-links around a split where pPredTask is the original piece and pSuccTask is the new
    ''' piece. Each incoming relation of the original is copied onto the new task with the same type
    ''' and lag. Each outgoing relation, other than one already pointing at the new task, is moved
    ''' so it starts from the new task. Finally the original is chained to the new task with
    ''' finish-to-start, lag 0.
    ''' </summary>
    Private Sub SplitPartialCompleteTaskLinkUpdate(ByVal pPredTask As cTask, ByVal pSuccTask As cTask)
        Dim aPredTask As cTask
        Dim aSuccTask As cTask
        Dim aRelation As cRelationship
        ' Collects the outgoing relations that have been replaced. They are deleted in one call
        ' after both loops, so the relation lists are not changed while they are being enumerated.
        Dim tmpRel As New colRelationships(Me.mProject)

        ' For each predecessor task, the original's relation list is scanned for the relation that
        ' runs from that predecessor into the original.
        For Each aPredTask In pPredTask.Predecessors.TaskList
            For Each aRelation In pPredTask.TaskRelationships.RelationsList
                If aRelation.PredecessorID = aPredTask.ID And aRelation.SuccessorID = pPredTask.ID Then
                    Me.mLinks.CreateRelationshipBetweenTasks(aPredTask, pSuccTask, aRelation.RelationShipType, aRelation.RelationshipLag)

                End If
            Next
        Next
        ' For each successor task, the matching relation from the original is recreated from the
        ' new task. A relation that already runs from the original to the new task is skipped, so
        ' it is neither copied nor deleted.
        For Each aSuccTask In pPredTask.Successors.TaskList
            For Each aRelation In pPredTask.TaskRelationships.RelationsList
                If aRelation.PredecessorID = pPredTask.ID And aRelation.SuccessorID = pSuccTask.ID Then
                Else
                    If aRelation.PredecessorID = pPredTask.ID And aRelation.SuccessorID = aSuccTask.ID Then
                        Me.mLinks.CreateRelationshipBetweenTasks(pSuccTask, aSuccTask, aRelation.RelationShipType, aRelation.RelationshipLag)
                        tmpRel.Add(aRelation)
                    End If
                End If
            Next

        Next
        Me.mLinks.DeleteList(tmpRel)
        ' The chaining link is added last, after the old outgoing relations are deleted, so the
        ' deletion list never includes it.
        Me.mLinks.CreateRelationshipBetweenTasks(pPredTask, pSuccTask, eRelationType.FinishToStart, 0)
    End Sub

    ''' <summary>
    ''' Re-links after SplitTask. The new task gets a finish-to-start, lag 0 link to each of the
    ''' original's successors, whatever type and lag the original links had. The original's own
    ''' successor links are left in place, and the original is then chained to the new task.
    ''' </summary>
    Private Sub SplitTaskLinkUpdate(ByVal pPredTask As cTask, ByVal pSuccTask As cTask)
        Dim aSuccTask As cTask

        ' The loop runs over the original's successors before the original-to-new link is created
        ' on the last line.
        For Each aSuccTask In pPredTask.Successors.TaskList
            Me.mLinks.CreateRelationshipBetweenTasks(pSuccTask, aSuccTask, eRelationType.FinishToStart, 0)
        Next
        Me.mLinks.CreateRelationshipBetweenTasks(pPredTask, pSuccTask, eRelationType.FinishToStart, 0)

    End Sub

    Private Sub mnuEditResetUserPreferencesToDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditResetUserPreferencesToDefault.Click
        ' Asks for confirmation before restoring every user setting to its default.
        Dim returnValue As DialogResult = MsgBox("Reset your User Settings" & vbNewLine & "To DalreLia Default Settings?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
        If returnValue = DialogResult.Yes Then
            ' Reset would also clear the registration and site numbers. They are read first and
            ' written back before Save, so they survive the reset.
            Dim aRegistrationNumber As Integer = My.Settings.DalreLiaRegistrationNumber
            Dim aSiteNumber As Integer = My.Settings.DalreLiaSiteNumber
            My.Settings.Reset()
            My.Settings.DalreLiaRegistrationNumber = aRegistrationNumber
            My.Settings.DalreLiaSiteNumber = aSiteNumber
            My.Settings.Save()
            MsgBox("Your User Settings have been Reset")
        End If

    End Sub


    Private Sub frmChart_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    Private Sub pbxChart_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxChart.MouseHover
    End Sub

    Private Sub frmChart_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub hsBarChart_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsBarChart.MouseHover

    End Sub

    Private Sub hsBarChart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsBarChart.MouseEnter

    End Sub

    Private Sub vsBarChart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsBarChart.MouseEnter

    End Sub

    Private Sub vsBarChart_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsBarChart.MouseHover

    End Sub

    Private Sub vsBarChart_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles vsBarChart.DragLeave

    End Sub

    Private Sub vsBarChart_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles vsBarChart.DragDrop

    End Sub

    Private Sub vsBarChart_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles vsBarChart.DragEnter

    End Sub

    Private Sub vsBarChart_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles vsBarChart.DragOver

    End Sub

    Private Sub frmChart_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
    End Sub

    Private Sub mnuEditProjectSettingsTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditProjectSettingsTable.Click
        Dim frmSettings As New frmSettingsProperties(Me.mProject)

        frmSettings.ShowDialog()
    End Sub

    ''' <summary>
    ''' Places a picture at the day, row and pixel position last recorded for the mouse on the
    ''' chart. It is stretched to fit and has no border.
    ''' </summary>
    Private Sub cmuChartInsertImageFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartInsertImageFile.Click
        Dim aImage As New cImage(mProject, Me.mouseAtDay, Me.mouseAtRow)
        With aImage
            .ImageSizeMode = PictureBoxSizeMode.StretchImage
            .ImagePictureBox.BorderStyle = BorderStyle.None
            .ImageLocation = New Point(Me.mouseX, Me.mouseY)
            .ImageFile = OpenImageFile()
            ' An empty path means the file dialog was cancelled. The image object is then dropped
            ' and never added to the project.
            If Not .ImageFile = "" Then
                .GetPictureFromFile(.ImageFile)
                Me.mProject.Images.AddByGUID(aImage)
                Me.pbxChart.Refresh()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows the picture file dialog and returns the chosen file's full path, or an empty string on
    ''' cancel. The starting folder comes from user settings.
    ''' </summary>
    Private Function OpenImageFile() As String
        Dim openFileReturn As DialogResult
        Dim filePath As String
        Dim FileToOpen As String

        ' The starting folder is chosen in order. A non-empty last-used path wins. If there is
        ' none and no default path is set, a default is built from the Documents folder and the
        ' default directory name and stored. Otherwise the default path is used and also recorded
        ' as the last path. The settings are changed here but not saved.
        If Not My.Settings.DalreLiaProjectLastFilePath = "" Then
            filePath = My.Settings.DalreLiaProjectLastFilePath
        ElseIf My.Settings.DalreliaProjectDefaultPath = "" Then
            filePath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            My.Settings.DalreliaProjectDefaultPath = filePath
        Else
            filePath = My.Settings.DalreliaProjectDefaultPath
            My.Settings.DalreLiaProjectLastFilePath = filePath
        End If

        FileToOpen = ""


        'open a file selection dialog and go to where the user selects a file or presses cancel
        OpenFileDialog.Title = "Select Picture File"
        OpenFileDialog.Multiselect = False
        OpenFileDialog.InitialDirectory = filePath
        OpenFileDialog.DefaultExt = "*.bmp"
        OpenFileDialog.FileName = FileToOpen
        ' Filter pairs are separated by "|". The bitmap entry comes first, so it is the filter
        ' selected when the dialog opens.
        OpenFileDialog.Filter = "Picture Files (*.bmp)|*.bmp|(*.jpg)|*.jpg|(*.gif)|*.gif|(*.png)|*.png|All Files (*.*)|*.*"
        openFileReturn = OpenFileDialog.ShowDialog()

        If openFileReturn = Windows.Forms.DialogResult.OK Then

            Dim ImageFile As System.IO.FileInfo

            ImageFile = My.Computer.FileSystem.GetFileInfo(OpenFileDialog.FileName)
            Return ImageFile.FullName

        Else
            Return ""
        End If

    End Function

    Private Sub cmuImageDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuImageDelete.Click
        ' Requires a selected picture. After removal, the selection is cleared so no handler keeps
        ' pointing at the removed image.
        If mSelectedImage Is Nothing Then Return
        Dim returnValue As DialogResult = MsgBox("Delete Selected Picture?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
        If returnValue = DialogResult.Yes Then
            Me.mProject.Images.Remove(mSelectedImage)
            mSelectedImage = Nothing
            Me.pbxChart.Refresh()
        End If
    End Sub

    Private Sub cmuImageProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuImageProperties.Click
        Dim aProperties As New frmPropertiesImage(Me.mProject, Me.mSelectedImage)
        aProperties.ShowDialog()
    End Sub

    Private Sub cmuChartCalendarRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartCalendarRow.Click
        ' Acts on the row under the mouse when the context menu opened, and does nothing if there
        ' was none. The chart is redrawn either way.
        If Me.mouseAtRow Is Nothing Then Return
        If mouseAtRow.CalendarOnRow = False Then
            mouseAtRow.CalendarOnRow = True
        End If
        Me.pbxChart.Refresh()
    End Sub

    Private Sub cmuChartRemoveCalendarRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartRemoveCalendarRow.Click
        If Me.mouseAtRow Is Nothing Then Return
        If mouseAtRow.CalendarOnRow = True Then
            mouseAtRow.CalendarOnRow = False
        End If
        Me.pbxChart.Refresh()
    End Sub

    Private Sub mnuSearchActivitiesByClass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSearchActivitiesByClass.Click
        ' Clears the current selections first, so the search form starts from an empty selection
        ' on the shared collections. The form opens without blocking, so the chart stays usable.
        ResetSelections()
        Dim frmSearchActivitiesByClass As New frmSearchActivitiesByClass(mTasks, Me.mProject.PropertiesCollection, mSelectedTasks, mProject)
        frmSearchActivitiesByClass.Show()

        pbxChart.Refresh()
    End Sub

    Private Sub mnuSearchActivitiesByCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSearchActivitiesByCode.Click
        ' With no activity codes defined, there is nothing to search. The user is told how to
        ' create and assign codes instead of being shown the form.
        If Me.mProject.ActivityCodes.Count = 0 Then
            MsgBox("No activity search codes have been defined" & vbNewLine & _
            "Goto 'Menu:Edit:Activity_Search_Codes' to define" & vbNewLine & _
            "Then assign search codes to activities by:" & vbNewLine & _
            "Right click on activity and 'Assign Search Codes'", MsgBoxStyle.Information)

        Else
            ResetSelections()
            Dim frmSearchActivitiesByCode As New frmSearchActivitiesByCode(Me.mProject, Me.mTasks, Me.mSelectedTasks)

            frmSearchActivitiesByCode.Show()
            pbxChart.Refresh()
        End If
    End Sub

    Private Sub mnuSearchActivitiesByName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSearchActivitiesByName.Click
        ResetSelections()
        Dim frmSearchActivitiesByName As New frmSearchActivitiesByName(mTasks, mSelectedTasks, mProject)

        frmSearchActivitiesByName.Show()
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Keeps a single task search-codes window in ofTaskSearch. A new one is created when none
    ''' exists or the last one was closed and disposed. Otherwise the open window is switched to the
    ''' selected task and its name box is focused with the text selected.
    ''' </summary>
    Private Sub cmuTaskSearchCodes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTaskSearchCodes.Click
        If Me.mSelectedTask Is Nothing Then Exit Sub
        If ofTaskSearch Is Nothing Then
            ofTaskSearch = New frmTaskSearchCodes(Me.mProject, Me.mSelectedTask)

            ofTaskSearch.AllowTransparency = True
            ofTaskSearch.TopMost = True
            ofTaskSearch.Show()
        Else
            If ofTaskSearch.IsDisposed Then
                ofTaskSearch = New frmTaskSearchCodes(Me.mProject, Me.mSelectedTask)

                ofTaskSearch.AllowTransparency = True
                ofTaskSearch.TopMost = True
                ofTaskSearch.Show()
            Else
                ofTaskSearch.DisplayTask(Me.mSelectedTask)
                ofTaskSearch.Focus()
                ofTaskSearch.txtTaskName.Focus()
                ofTaskSearch.txtTaskName.SelectAll()

            End If
        End If

    End Sub

    Private Sub mnuEditActivitySearchCodes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditActivitySearchCodes.Click
        Dim frmActivitySearchCodes As New frmActivitySearchCodes(Me.mProject, Me.mProject.ActivityCodes)
        frmActivitySearchCodes.Show()
    End Sub

    Private Sub tsbTaskDisplaySearchCodes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTaskDisplaySearchCodes.Click
        ' The button's own check state is flipped and copied to the project flag, so the two
        ' always agree after a click.
        If tsbTaskDisplaySearchCodes.Checked Then
            tsbTaskDisplaySearchCodes.Checked = False
            mProject.mDisplayTaskSearchCodes = False
        Else
            tsbTaskDisplaySearchCodes.Checked = True
            mProject.mDisplayTaskSearchCodes = True

        End If
        pbxChartRefresh()
    End Sub


    Private Sub mnuSearchBandsByName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSearchBandsByName.Click
        ResetSelections()
        Dim frmSearchBandsByName As New frmSearchBandsByName(mBands, mSelectedBands, mProject)

        frmSearchBandsByName.Show()
        pbxChart.Refresh()
    End Sub

    Private Sub mnuSearchResourcesByName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSearchResourcesByName.Click
        SearchResourcesByName()
    End Sub

    Private Sub ReadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MainModule.DisplayXMLActivities()
    End Sub

    ''' <summary>
    ''' Shared by the toolbar button, the View menu item and the context menu item. The check state
    ''' of the control that was clicked decides the new value. A button click updates the button and
    ''' the View item. A menu-item click updates the button, the clicked item and the View item.
    ''' </summary>
    Private Sub tsbTaskHiddenWorkDays_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTaskHiddenWorkDays.Click, mnuViewChartActivityHiddenWorkDays.Click, cmuTaskDisplayShowHiddenWorkdays.Click
        If TypeOf (sender) Is ToolStripButton Then
            Dim toolStripButton As ToolStripButton = CType(sender, ToolStripButton)
            If toolStripButton.Checked Then
                Me.mProject.PropertiesChart.DisplayTaskHiddenWorkDays = False
                toolStripButton.Checked = False
                mnuViewChartActivityHiddenWorkDays.Checked = False
            Else
                Me.mProject.PropertiesChart.DisplayTaskHiddenWorkDays = True
                toolStripButton.Checked = True
                mnuViewChartActivityHiddenWorkDays.Checked = True
            End If
        ElseIf TypeOf (sender) Is ToolStripMenuItem Then
            Dim toolStripMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            If toolStripMenuItem.Checked Then
                Me.mProject.PropertiesChart.DisplayTaskHiddenWorkDays = False
                tsbTaskHiddenWorkDays.Checked = False
                toolStripMenuItem.Checked = False
                mnuViewChartActivityHiddenWorkDays.Checked = False
            Else
                Me.mProject.PropertiesChart.DisplayTaskHiddenWorkDays = True
                tsbTaskHiddenWorkDays.Checked = True
                toolStripMenuItem.Checked = True
                mnuViewChartActivityHiddenWorkDays.Checked = True
            End If
        End If
        pbxChartRefresh()
    End Sub

    Private Sub mnuEditCalendars_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditCalendars.Click
        ' Needs an open project with a span. The calendar editor is modal, so the checks below see
        ' its final state.
        If mProject Is Nothing Then Exit Sub

        If mProject.ProjSpan Is Nothing Then Exit Sub

        With Me.mProject
            Dim frmCal As New frmCalendar(mProject, .ProjSpan)
            frmCal.ShowDialog()
            If Not .ProjChart Is Nothing Then
                ' When working time changed and the project is set to keep durations, each task's
                ' end day is recalculated from its duration. The chart is then flagged as
                ' calendar-updated and redrawn, whether or not anything changed.
                If frmCal.mCalTimeWorkingUpdated Then
                    If .Tasks.Count > 0 Then
                        If .mCalendarUpdateMaintainDuration Then
                            .Tasks.ResetEndDayFromDuration()

                        End If
                    End If
                End If
                Me.mProject.mCalendarWasUpdated = True
                .ProjChart.RedrawChart()
            End If
        End With


    End Sub

    Private Sub cmuTaskChangeBand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTaskChangeBand.Click
        ' Refuses tasks without a band, tasks restricted for the user, and, when check-out is
        ' required, tasks whose band is not checked out.
        If mSelectedTask Is Nothing Then Return
        If mSelectedTask.Band Is Nothing Then Exit Sub
        With Me.mSelectedTask
            If .UserRestricted Then
                MsgBox("Cannot Change Band - User Restricted", MsgBoxStyle.Information)
                Exit Sub
            End If
            If mProject.sProjectRequireCheckoutCheckin And Not .Band.CheckedOut Then
                MsgBox("Cannot Change Band - Not Checked Out", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Only starts band-change mode. It sets mChangingTaskBand and prompts in the main
            ' form's status text. No band is changed in this method.
            mChangingTaskBand = True
            MainModule.ofMain.sslCommand.Text = "Select New Band for Task (in drop down band list or left click band on chart): " & .ID & "-" & .TaskName.Text & "  (Current Band: " & .Band.ID & "-" & .Band.BandName.Text & ")"

        End With

    End Sub


    ''' <summary>
    ''' Shared by the toolbar button, the View menu item and the context menu item. The clicked
    ''' control's check state drives the toggle. A menu-item click syncs the clicked item, the
    ''' button and the View item. A button click syncs the button and the View item.
    ''' </summary>
    Private Sub tsbDisplayTotalFloat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDisplayTotalFloat.Click, mnuViewChartActivityTotalFloat.Click, cmuTaskDisplayTotalFloat.Click
        If TypeOf (sender) Is ToolStripMenuItem Then
            Dim toolStripMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            If toolStripMenuItem.Checked Then
                Me.mProject.mDisplayTotalFloat = False
                toolStripMenuItem.Checked = False
                Me.tsbDisplayTotalFloat.Checked = False
                mnuViewChartActivityTotalFloat.Checked = False
            Else
                Me.mProject.mDisplayTotalFloat = True
                toolStripMenuItem.Checked = True
                Me.tsbDisplayTotalFloat.Checked = True
                mnuViewChartActivityTotalFloat.Checked = True
            End If
        ElseIf TypeOf (sender) Is ToolStripButton Then
            Dim toolStripButton As ToolStripButton = CType(sender, ToolStripButton)
            If toolStripButton.Checked Then
                Me.mProject.mDisplayTotalFloat = False
                toolStripButton.Checked = False
                mnuViewChartActivityTotalFloat.Checked = False

            Else
                Me.mProject.mDisplayTotalFloat = True
                toolStripButton.Checked = True
                mnuViewChartActivityTotalFloat.Checked = True
            End If
        End If
        pbxChartRefresh()
    End Sub

    Private Sub mnuSearchActivitiesByNumber_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSearchActivitiesByNumber.Click
        ResetSelections()
        Dim frmSearchActivitiesByNumber As New frmSearchActivitiesByNumber(mTasks, mSelectedTasks, Me.mProject)
        frmSearchActivitiesByNumber.Show()
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Toggles from the project flag rather than the sender's check state. The toolbar button and
    ''' the context menu item therefore flip the same value, and the button and View item are set to
    ''' match.
    ''' </summary>
    Private Sub tsbTaskDisplayActivityID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTaskDisplayActivityID.Click, cmuTaskDisplayActivityID.Click
        If mProject.mDisplayTaskActivityIDs Then
            tsbTaskDisplayActivityID.Checked = False
            Me.mnuViewChartActivityID.Checked = False
            mProject.mDisplayTaskActivityIDs = False
        Else
            tsbTaskDisplayActivityID.Checked = True
            Me.mnuViewChartActivityID.Checked = True
            mProject.mDisplayTaskActivityIDs = True
        End If
        pbxChartRefresh()
    End Sub

    Private Sub mnuViewChartActivityID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuViewChartActivityID.Click
        ' The View item's own check state drives the toggle. The project flag and the toolbar
        ' button are set to agree with it.
        Dim itm As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        If itm.Checked Then
            mProject.mDisplayTaskActivityIDs = False
            tsbTaskDisplayActivityID.Checked = False
            itm.Checked = False
        Else
            mProject.mDisplayTaskActivityIDs = True
            tsbTaskDisplayActivityID.Checked = True
            itm.Checked = True
        End If
        pbxChartRefresh()

    End Sub

    Private Sub mnuSearchActivitiesByActivityID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSearchActivitiesByActivityID.Click
        ResetSelections()
        Dim frmSearchActivitiesByActivityID As New frmSearchActivitiesByActivityID(mTasks, mSelectedTasks, mProject)
        frmSearchActivitiesByActivityID.Show()
        pbxChart.Refresh()
    End Sub

    Private Sub mnuViewGoToActivityID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuViewGoToActivityID.Click
        Dim returnValue As DialogResult
        Dim frmGoto As New frmGotoActivity
        frmGoto.Text = "Goto Activity ID"
        frmGoto.lblGoto.Text = "Activity ID:"
        ' Reuses the generic go-to dialog with relabelled text. The chart only moves if a
        ' non-empty ID matches an activity. Otherwise nothing happens and no message is shown.
        returnValue = frmGoto.ShowDialog()
        If returnValue = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Dim ActivityID As String
            Dim aTask As cTask
            ActivityID = frmGoto.txtTaskID.Text
            If Not ActivityID = "" Then
                aTask = Me.mTasks.ItemWithActivityID(ActivityID)
                If Not aTask Is Nothing Then
                    GoToActivity(aTask)
                End If
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' The toolbar button shows the hidden state, so it is checked when zones are hidden and
    ''' unchecked when they are shown.
    ''' </summary>
    Private Sub cmuChartHidePrintZones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartHidePrintZones.Click, cmuPrintZoneHidePrintZones.Click
        Me.mProject.PropertiesChart.DisplayPrintZones = False
        tsbPrintZoneHide.Checked = True
        pbxChart.Refresh()
    End Sub

    Private Sub cmuChartShowPrintZones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartShowPrintZones.Click, cmuPrintZoneShowPrintZones.Click
        Me.mProject.PropertiesChart.DisplayPrintZones = True
        tsbPrintZoneHide.Checked = False
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Every print-zone item is hidden first, then only the ones that apply are shown. Hide or show
    ''' appears when zones exist, depending on whether they are displayed. Copy and delete need
    ''' displayed zones and a selected zone. Paste needs a copied zone held in MainModule and a
    ''' non-null zone collection.
    ''' </summary>
    Private Sub cmuPrintZone_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmuPrintZone.Opening
        cmuPrintZoneShowPrintZones.Visible = False
        cmuPrintZoneHidePrintZones.Visible = False
        cmuPrintZoneCopy.Visible = False
        cmuPrintZonePaste.Visible = False
        cmuPrintZoneDelete.Visible = False
        If mPrintZones IsNot Nothing Then
            If mPrintZones.Count > 0 Then
                If mProject.PropertiesChart.DisplayPrintZones Then
                    cmuPrintZoneHidePrintZones.Visible = True
                    If Not mSelectedPrintZone Is Nothing Then
                        cmuPrintZoneCopy.Visible = True
                        cmuPrintZoneDelete.Visible = True
                    End If
                Else
                    cmuPrintZoneShowPrintZones.Visible = True
                End If
                pbxChart.Refresh()
            End If
            If Not MainModule.mCopiedPrintZone Is Nothing Then
                cmuPrintZonePaste.Visible = True
            End If

        End If

    End Sub


    ''' <summary>
    ''' Prints, in list order, each zone marked for batch printing. An exception stops the remaining
    ''' zones and is reported. The cursor is restored after the Try block in both cases.
    ''' </summary>
    Private Sub mnuFilePrintBatchPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFilePrintBatchPrint.Click
        Dim returnValue As DialogResult = MsgBox("Print All Batch Print Zones?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel)
        If returnValue = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Try
                If Not PrintZones Is Nothing Then
                    Dim tmpPrintZone As cPrintZone
                    For Each tmpPrintZone In PrintZones.PrintZoneList
                        If tmpPrintZone.PrintBatch Then
                            tmpPrintZone.Print()
                        End If
                    Next
                End If
            Catch ex As Exception
                MsgBox("Error Batch Printing" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
            End Try
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Same flow as batch printing, but each marked zone is opened in print preview.
    ''' </summary>
    Private Sub mnuFilePrintBatchPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFilePrintBatchPreview.Click
        Dim returnValue As DialogResult = MsgBox("Preview Batch Print Zones?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel)
        If returnValue = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Try
                If Not PrintZones Is Nothing Then
                    Dim tmpPrintZone As cPrintZone
                    For Each tmpPrintZone In PrintZones.PrintZoneList
                        If tmpPrintZone.PrintBatch Then
                            tmpPrintZone.PrintPreview()
                        End If
                    Next
                End If
            Catch ex As Exception
                MsgBox("Error Batch Preview" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
            End Try
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub mnuFilePrintBatchChangeBatchPrinter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFilePrintBatchChangeBatchPrinter.Click
        ' The form is built from the zone collection. When its NewPrinterName is the no-zones
        ' text, the dialog is not shown.
        Dim frmChangePrinter As New frmPrinterChangeBatchPrinter(mPrintZones)
        If Not frmChangePrinter.NewPrinterName = "No Printzones defined" Then
            Dim retnValue As DialogResult = frmChangePrinter.ShowDialog
            If retnValue = DialogResult.OK Then
            End If
            frmChangePrinter.Dispose()
            frmChangePrinter = Nothing
        End If
    End Sub


    Private Sub tsbTaskShadowDisplay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbTaskShadowDisplay.Click, cmuTaskDisplayShadowTasks.Click
        ' The project flag drives the toggle, so the button and the context menu item flip the
        ' same value.
        If mProject.mDisplayShadowTasks Then
            mProject.mDisplayShadowTasks = False
            Me.tsbTaskShadowDisplay.Checked = False
        Else
            mProject.mDisplayShadowTasks = True
            Me.tsbTaskShadowDisplay.Checked = True
        End If
        pbxChart.Refresh()
    End Sub

    Private Sub mnuFileOpenShadowProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileOpenShadowProject.Click
        mProject.OpenShadowProject()
    End Sub

    ''' <summary>
    ''' Exactly one of the open and close shadow-project items is visible, chosen by whether a
    ''' shadow project is loaded.
    ''' </summary>
    Friend Sub mnuFile_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.DropDownOpening
        If mProject.mShadowProject Is Nothing Then
            mnuFileOpenShadowProject.Visible = True
            mnuFileCloseShadowProject.Visible = False
        Else
            mnuFileOpenShadowProject.Visible = False
            mnuFileCloseShadowProject.Visible = True
        End If
    End Sub

End Class
