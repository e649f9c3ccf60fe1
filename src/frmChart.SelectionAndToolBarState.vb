Option Strict Off
Option Explicit On

Imports Dalrelia.DalreliaGeneral

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

#Region " Selection Properties "

    ''' <summary>
    ''' Setting an activity selects it; an earlier single selection that is not part of the
    ''' selected collection is deselected.
    ''' </summary>
    Public Property SelectedTask() As cTask
        Get
            ' The getter returns the stored reference as it is; selecting a Nothing value through
            ' the setter leaves mSelectedTask empty.
            Return mSelectedTask
        End Get
        Set(ByVal value As cTask)
            ' Both tests must pass before the old single selection loses its highlight: it must
            ' differ from the new value and must not also be a member of mSelectedTasks. That way
            ' an activity picked earlier during a multiple selection stays highlighted when
            ' another one becomes the single selection.
            If Not mSelectedTask Is Nothing Then
                If Not mSelectedTask.Equals(value) And Not mSelectedTasks.TaskList.Contains(mSelectedTask) Then mSelectedTask.Selected = False
            End If
            mSelectedTask = value
            If Not mSelectedTask Is Nothing Then
                mSelectedTask.Selected = True
                ' The name is kept next to the reference; ResetSelectedTasks clears both together.
                mSelectedTaskName = mSelectedTask.TaskName
            End If
        End Set
    End Property

    ''' <summary>
    ''' The activities searches hand to the chart become the selection.
    ''' </summary>
    Public Property SelectedTasks() As colTasks
        Get
            Return mSelectedTasks
        End Get
        Set(ByVal value As colTasks)
            ' A Nothing value is ignored, so this setter never leaves mSelectedTasks empty.
            If value Is Nothing Then Exit Property
            ' Only the members of the new collection get their Selected flag set below. The
            ' Selected flags of the members of the collection that is replaced are not touched
            ' here.
            mSelectedTasks = value
            For Each lTask As cTask In mSelectedTasks.TaskList
                lTask.Selected = True
            Next
        End Set
    End Property

    ''' <summary>
    ''' Setting a band selects it and makes it the active band.
    ''' </summary>
    Public Property SelectedBand() As cBand
        Get
            Return mSelectedBand
        End Get
        Set(ByVal value As cBand)
            If value Is Nothing Then
                ' Clearing through Nothing only drops the highlight and the reference; the active
                ' band stays as it was.
                If Not mSelectedBand Is Nothing Then mSelectedBand.Selected = False
                mSelectedBand = Nothing
            Else
                ' Passing True makes SetActiveBand do the full selection: it deselects the
                ' previous band, stores the name, shows the band status strip and refreshes the
                ' check-out buttons.
                SetActiveBand(value, True)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike SelectedTasks, this setter does not set the Selected flag of the bands in the new
    ''' collection. A Nothing value is ignored in the same way.
    ''' </summary>
    Public Property SelectedBands() As colBands
        Get
            Return mSelectedBands
        End Get
        Set(ByVal value As colBands)
            If value Is Nothing Then Exit Property
            mSelectedBands = value
        End Set
    End Property

#End Region

#Region " Selection "

    ''' <summary>
    ''' Clears every selection on the chart: activities, links, bands, notes, marker lines and
    ''' images. The active band and the selected print zone stay.
    ''' </summary>
    Public Sub ResetSelections()
        ' Activities and links go first through their own reset routines. Bands, notes, marker
        ' lines and images follow, so nothing on the chart keeps a highlight afterwards.
        ResetSelectedTasks()
        ResetSelectedLinks()

        If Not mSelectedBands Is Nothing Then
            ' The Selected flags are cleared while the collection still holds the bands; after
            ' Clear the references would be gone and the bands would stay highlighted.
            For Each lBand As cBand In mSelectedBands.BandList
                lBand.Selected = False
            Next
            mSelectedBands.Clear()
        End If
        ' The single band is cleared separately because it need not be a member of mSelectedBands,
        ' for example when it was set through SetActiveBand.
        If Not mSelectedBand Is Nothing Then mSelectedBand.Selected = False
        mSelectedBand = Nothing
        mSelectedBandName = Nothing

        ResetSelectedTextBox()
        ResetSelectedMarkerLine()

        If Not mSelectedImage Is Nothing Then mSelectedImage.IsSelected = False
        mSelectedImage = Nothing

        ' The note strip is hidden inside ResetSelectedTextBox. The mouse-position strip is not
        ' touched here.
        ssTaskSelected.Visible = False
        ssBandSelected.Visible = False
        ssLinkSelected.Visible = False
    End Sub

    Public Sub ResetSelectedTasks()
        If Not mSelectedTasks Is Nothing Then
            ' DeSelect runs before Clear for the same reason as with bands: once the collection is
            ' cleared, its members can no longer be reached to drop their flags.
            mSelectedTasks.DeSelect()
            mSelectedTasks.Clear()
        End If
        ' The single selection may be outside the collection, so its own flag is cleared as well.
        If Not mSelectedTask Is Nothing Then mSelectedTask.Selected = False
        mSelectedTask = Nothing
        mSelectedTaskName = Nothing
        ' The hovered activity is dropped too, so no activity keeps a hover state after a reset.
        HoveredTask = Nothing
    End Sub

    Private Sub ResetSelectedLinks()
        If Not mSelectedLinks Is Nothing Then
            ' Links are deselected before the collection is emptied, and the single link is
            ' cleared afterwards.
            mSelectedLinks.DeSelect()
            mSelectedLinks.Clear()
        End If
        If Not mSelectedLink Is Nothing Then mSelectedLink.Selected = False
        mSelectedLink = Nothing
    End Sub

    Private Sub ResetSelectedTextBox()
        If Not mSelectedTextBox Is Nothing Then mSelectedTextBox.IsSelected = False
        mSelectedTextBox = Nothing
        ' The single note and the note collection are cleared together, and the note status strip
        ' is hidden.
        If Not mSelectedTextBoxes Is Nothing Then mSelectedTextBoxes.Clear()
        ssSelectedNote.Visible = False
    End Sub

    Private Sub ResetSelectedMarkerLine()
        If Not mSelectedMarkerLine Is Nothing Then mSelectedMarkerLine.Selected = False
        mSelectedMarkerLine = Nothing
    End Sub

    ''' <summary>
    ''' Adds the selected activity to the selected collection.
    ''' </summary>
    Public Sub AddSelectedTaskToSelectedCollection()
        ' With no single selection there is nothing to add. Otherwise the activity is flagged
        ' before it is put into the collection, so every member added here is highlighted.
        If mSelectedTask Is Nothing Then Exit Sub
        mSelectedTask.Selected = True
        ' mSelectedTasks must already exist here. The SelectedTasks setter never assigns Nothing
        ' to it.
        mSelectedTasks.Add(mSelectedTask, False)
    End Sub

    ''' <summary>
    ''' Selects an activity picked on the chart. Without multiple selection it replaces every other
    ''' selection. With multiple selection a second pick on a selected activity takes it out of the
    ''' selection. The activity's band becomes the active band.
    ''' </summary>
    Private Sub SelectTask(ByVal pTask As cTask)
        ' In multiple-select mode the activity's current Selected flag decides. When the flag is
        ' already False on entry, the activity is taken out of the collection and the method
        ' stops. In that case the active band, the status strip and the resources editor stay as
        ' they were.
        If mMultipleSelect Then
            If Not pTask.Selected Then
                mSelectedTasks.Remove(pTask, False)
                ' The single selection is dropped only when it is the activity being removed.
                If pTask.Equals(mSelectedTask) Then mSelectedTask = Nothing
                Exit Sub
            End If
        Else
            ' A pick without multiple selection clears links, bands, notes, marker lines and
            ' images as well as activities.
            ResetSelections()
        End If
        mSelectedTask = pTask
        mSelectedTaskName = pTask.TaskName
        HoveredTask = pTask
        ' After a pick the single selection is always also a member of the collection, so later
        ' deletes and drags that work on the collection include it.
        AddSelectedTaskToSelectedCollection()
        ' False makes the activity's band active without selecting it. DisplaySelectedBand is
        ' therefore not called, and the task strip shown on the next line stays visible.
        SetActiveBand(pTask.Band, False)
        DisplaySelectedTask(pTask)
        ' The resources editor form is refreshed only while it is open and not disposed.
        If Not ofResourcesEdit Is Nothing AndAlso Not ofResourcesEdit.IsDisposed Then ofResourcesEdit.UpdateSelectedResourceAssignmentDisplay(pTask)
    End Sub

    Private Sub SelectLink(ByVal pLink As cRelationship)
        ' With multiple selection the new link is added to the links already picked. Bands and
        ' activities also stay selected in that case.
        If Not mMultipleSelect Then ResetSelections()
        mSelectedLink = pLink
        pLink.Selected = True
        ' The link is kept both as the single selection and in the collection; DeleteLinks prefers
        ' the collection.
        mSelectedLinks.Add(pLink)
        DisplaySelectedLink(pLink)
    End Sub

    Private Sub SelectBand(ByVal pBand As cBand)
        If Not mMultipleSelect Then ResetSelections()
        ' The band is flagged and stored here, so SetActiveBand is called with False below to
        ' avoid doing the same work twice.
        mSelectedBand = pBand
        mSelectedBandName = pBand.BandName
        pBand.Selected = True
        mSelectedBands.Add(pBand)
        ' The band becomes active before its details are written to the status strip.
        SetActiveBand(pBand, False)
        DisplaySelectedBand(pBand)
        If Not ofResourcesEdit Is Nothing AndAlso Not ofResourcesEdit.IsDisposed Then ofResourcesEdit.UpdateSelectedResourceAssignmentDisplay(pBand)
    End Sub

    ''' <summary>
    ''' Makes pBand the active band. With pSelectBand the band is also selected, as if picked in
    ''' the active band list; otherwise only the list shows it.
    ''' </summary>
    Public Sub SetActiveBand(ByVal pBand As cBand, ByVal pSelectBand As Boolean)
        ' A Nothing band is ignored, so the current active band is kept.
        If pBand Is Nothing Then Exit Sub
        ' UpdateActiveBand runs before mActiveBand is reassigned, so during that call mActiveBand
        ' still holds the previous band.
        UpdateActiveBand(pBand)
        mActiveBand = pBand
        If pSelectBand Then
            If Not mSelectedBand Is Nothing Then
                ' The previous band loses its highlight only when it is a different band.
                ' Reselecting the same band keeps its flag set.
                If Not mSelectedBand.Equals(pBand) Then mSelectedBand.Selected = False
            End If
            mSelectedBand = pBand
            mSelectedBandName = pBand.BandName
            pBand.Selected = True
            DisplaySelectedBand(pBand)
        End If
        ' The check-out and check-in buttons are refreshed in both modes, because they follow the
        ' active band.
        SetBandCheckOutCheckInButtons()
    End Sub

#End Region

#Region " Selection Status Strips "

    Private Sub DisplaySelectedTask(ByVal pTask As cTask)
        ' A Nothing activity leaves the strip and its visibility unchanged.
        If pTask Is Nothing Then Exit Sub
        With pTask
            sslTaskID.Text = .ID.ToString
            sslTaskStart.Text = .Start.ToShortDateString
            sslTaskFinish.Text = .Finish.ToShortDateString
            ' Duration works the minutes out from the dates; DurationDays only divides the minutes
            ' last worked out, which a drag of the finish leaves behind.
            sslTaskDuration.Text = Format(.Duration / If(.DurationType = eDurationType.WorkTime, conWorkMinutesPerDay, conMinutesPerDay), "0.##")
            ' Only SpanTime shows "Cal"; any other duration type is labelled "Work".
            If .DurationType = eDurationType.SpanTime Then
                sslTaskDurationType.Text = "Cal"
            Else
                sslTaskDurationType.Text = "Work"
            End If
            sslConstraintType.Text = .ConstraintType
            ' Comparing a Date with Nothing tests for the default Date value, so an activity
            ' without a constraint date gets an empty label instead of that default date.
            If .ConstraintDate = Nothing Then
                sslContraintDate.Text = ""
            Else
                sslContraintDate.Text = .ConstraintDate.ToShortDateString
            End If
            ' When the activity has no Properties, this label is not written and keeps whatever
            ' text it had before.
            If Not .Properties Is Nothing Then sslPropertyClass.Text = .Properties.Name
        End With
        ' Only one of the task, band and link strips is visible at a time, and the mouse-position
        ' strip is hidden while a selection is shown.
        ssBandSelected.Visible = False
        ssLinkSelected.Visible = False
        ssMouseAt.Visible = False
        ssTaskSelected.Visible = True
    End Sub

    Private Sub DisplaySelectedBand(ByVal pBand As cBand)
        If pBand Is Nothing Then Exit Sub
        With pBand
            sslBandID.Text = .ID.ToString
            sslBandStart.Text = .SpanStart.ToShortDateString
            sslBandFinish.Text = .SpanEnd.ToShortDateString
            sslBandSpanDays.Text = .SpanDays.ToString
            sslBandActivities.Text = .Tasks.Count.ToString
            sslBandLevel.Text = .Level.ToString
            sslBandSubBands.Text = .SubBands.Count.ToString
            sslBandTotalActivities.Text = .TotalTasks.ToString
            If .ParentBand Is Nothing Then
                sslBandParent.Text = ""
            Else
                ' The parent is shown as its ID and name joined by a dash, for example
                ' "12-Design". A root band shows an empty label.
                sslBandParent.Text = .ParentBand.ID & "-" & .ParentBand.Name
            End If
        End With
        ' The same one-strip-at-a-time rule as DisplaySelectedTask applies: only the band strip
        ' stays visible.
        ssTaskSelected.Visible = False
        ssLinkSelected.Visible = False
        ssMouseAt.Visible = False
        ssBandSelected.Visible = True
    End Sub

    Private Sub DisplaySelectedLink(ByVal pLink As cRelationship)
        If pLink Is Nothing Then Exit Sub
        With pLink
            sslLinkID.Text = .ID
            ' A missing predecessor or successor leaves its label with the text it had before.
            If Not .Predecessor Is Nothing Then sslLinkPred.Text = .Predecessor.ID.ToString
            If Not .Successor Is Nothing Then sslLinkSucc.Text = .Successor.ID.ToString
            sslLinkLag.Text = .RelationshipLag.ToString
            sslLinkFreeSlack.Text = .FreeSlackDays.ToString
            sslLinkType.Text = .RelationShipTypeName
        End With
        ssTaskSelected.Visible = False
        ssBandSelected.Visible = False
        ssMouseAt.Visible = False
        ssLinkSelected.Visible = True
    End Sub

    ''' <summary>
    ''' The note strip is shown on its own. Unlike the task, band and link strips, it does not hide
    ''' the other selection strips.
    ''' </summary>
    Private Sub DisplaySelectedTextBox(ByVal pTextBox As cTextBox)
        If pTextBox Is Nothing Then Exit Sub
        With pTextBox
            ssNoteID.Text = .ID.ToString
            ssNoteType.Text = .NoteType.ToString
            ssNoteGUID.Text = .globalID
        End With
        ssSelectedNote.Visible = True
    End Sub

#End Region

#Region " Delete, Paste and Impacted "

    ''' <summary>
    ''' Deletes the selected activities (or the one selected activity) after the user agrees.
    ''' Restricted activities and activities of bands not checked out stop the delete.
    ''' </summary>
    Private Sub DeleteTasks()
        ' The delete works on the set of activities returned by TasksToDrag. An empty set ends the
        ' method before any message appears.
        Dim lTasks As colTasks = TasksToDrag()
        If lTasks.Count = 0 Then Exit Sub
        ' Every activity is checked before anything is deleted. One restricted or not-checked-out
        ' activity stops the whole delete, and the message names the first one found.
        For Each lTask As cTask In lTasks.TaskList
            If lTask.UserRestricted Then
                MsgBox("Cannot Delete Activity " & lTask.ID & " - User Restricted", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Check-out is tested only when the project requires check-out and check-in.
            If mProject.sProjectRequireCheckoutCheckin And Not lTask.Band.CheckedOut Then
                MsgBox("Cannot Delete Activity " & lTask.ID & " - Not Checked Out", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' The prompt shows the count, for example "Delete 3 Selected Activities?". Answering No
        ' leaves the activities and the selection unchanged.
        If MsgBox("Delete " & lTasks.Count & " Selected Activities?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            mTasks.DeleteTasks(lTasks, mProject)
            ' The selection is reset after the delete so that no selection field still refers to a
            ' removed activity.
            ResetSelections()
            pbxChartRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected links (or the one selected link).
    ''' </summary>
    Private Sub DeleteLinks()
        Dim lLinks As colRelationships = mSelectedLinks
        ' When the collection is empty, the single selected link is wrapped in a new collection so
        ' both cases go through the same restriction check and the same delete call.
        If lLinks.Count = 0 Then
            If mSelectedLink Is Nothing Then Exit Sub
            lLinks = New colRelationships(mProject)
            lLinks.Add(mSelectedLink)
        End If
        ' As with activities, one user-restricted link stops the delete of all of them.
        For Each lLink As cRelationship In lLinks.RelationsList
            If lLink.UserRestricted Then
                MsgBox("Cannot Delete Link - User Restricted", MsgBoxStyle.Information)
                Exit Sub
            End If
        Next
        ' Unlike activities and bands, links are deleted without asking the user to confirm.
        mLinks.DeleteLinks(lLinks, mProject)
        ResetSelections()
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Deletes a band with its activities, links and sub-bands after the user agrees.
    ''' </summary>
    Private Sub DeleteBand(ByVal pBand As cBand)
        If pBand Is Nothing Then Exit Sub
        ' A frozen band is refused with the same message as a user-restricted one.
        If pBand.UserRestricted Or pBand.Frozen Then
            MsgBox("Cannot Delete Band - User Restricted", MsgBoxStyle.Information)
            Exit Sub
        End If
        If mProject.sProjectRequireCheckoutCheckin And Not pBand.CheckedOut Then
            MsgBox("Cannot Delete Band - Not Checked Out", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Delete Band " & pBand.ID & "-" & pBand.Name & " with its Activities and Sub-Bands?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' When the user answers No, nothing changes. When Yes, the band is deleted through its
            ' own Delete method.
            pBand.Delete(mProject)
            ' The active band is cleared when it was the deleted band, so the chart does not keep
            ' using it. The rest of the selection is not reset here.
            If pBand.Equals(mActiveBand) Then mActiveBand = Nothing
            ' The active band list is rebuilt from mBands so that the deleted band is no longer
            ' offered.
            LoadBandsForActiveBandCombo(mBands)
        End If
    End Sub

    ''' <summary>
    ''' Pastes the copied band on the row under the mouse, starting on the day under the mouse. The
    ''' pasted band is left selected and active.
    ''' </summary>
    Private Sub PasteBand(ByVal pBand As cBand)
        If pBand Is Nothing Then Exit Sub
        ' Pasting needs a chart row under the mouse; without one the user is told and nothing is
        ' pasted.
        If mouseAtRow Is Nothing Then
            MsgBox("Cannot Paste Band on Selected Chart Row", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The new start defaults to the copied band's own start. Outside the day scale, the band
        ' is pasted at its original dates. Both the original start and the new start are handed to
        ' Paste.
        Dim lNewStart As Date = pBand.SpanStart
        If Not mouseAtDay Is Nothing Then lNewStart = mouseAtDay.DayDate

        Dim lNewBand As cBand = pBand.Paste(mProject, mouseAtRow, pBand.SpanStart, lNewStart)
        ' When Paste returns no band, the selection and the chart are left unchanged.
        If lNewBand Is Nothing Then Exit Sub

        ' The old selection is cleared first so that the new band ends up as the only selected
        ' item.
        ResetSelections()
        mSelectedBand = lNewBand
        lNewBand.Selected = True
        UpdateActiveBand(lNewBand, True)
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Pastes the copied activities into the active band. The earliest pasted activity starts on
    ''' the day under the mouse and the top one goes on the row under the mouse; the others keep
    ''' their distance to them. The pasted activities become the selection.
    ''' </summary>
    Private Sub PasteTasks(ByVal pProject As cDalreliaProject)
        ' There must be copied activities and an active band to paste into; otherwise nothing
        ' happens.
        If mCopiedTasks Is Nothing Then Exit Sub
        If mCopiedTasks.Count = 0 Then Exit Sub
        If mActiveBand Is Nothing Then Exit Sub

        ' The copies are created together with the copied links, and mouseAtRow is handed over as
        ' well. The returned collection holds only the new activities.
        Dim lNewTasks As colTasks = pProject.Tasks.Add(pProject, mCopiedTasks, mActiveBand, mouseAtRow, mCopiedLinks, Me)
        ' MaxValue sentinels make any real start date or row ID smaller. They remain at MaxValue
        ' only when no activity is returned, or, for the row, when no pasted activity has a chart
        ' row.
        Dim lFirstStart As Date = Date.MaxValue
        Dim lFirstTask As cTask = Nothing
        Dim lTopRowID As Long = Long.MaxValue

        For Each lTask As cTask In lNewTasks.TaskList
            ' Every pasted activity is moved into the active band, whatever band it was copied
            ' from.
            lTask.ChangeBand(mActiveBand)
            ' The strict comparison keeps the first activity found when several share the earliest
            ' start.
            If lTask.Start < lFirstStart Then
                lFirstStart = lTask.Start
                lFirstTask = lTask
            End If
            ' The top row is the smallest row ID among the pasted activities. Activities without a
            ' row go straight onto the row under the mouse and do not count toward that top row.
            If Not lTask.ChartRow Is Nothing Then
                If lTask.ChartRow.ID < lTopRowID Then lTopRowID = lTask.ChartRow.ID
            ElseIf Not mouseAtRow Is Nothing Then
                lTask.PasteToNewRow(mouseAtRow)
            End If
        Next

        If Not mouseAtDay Is Nothing And lFirstStart <> Date.MaxValue Then
            ' The day shift is measured from the earliest activity's start day to the day under
            ' the mouse, and the whole collection is moved by it. For example, a shift of 6 days
            ' for the earliest activity moves every pasted activity 6 days, so their spacing is
            ' kept.
            lNewTasks.MoveStart(mProjSpan, TaskMoveDays(lFirstTask, lFirstTask.StartDay, mouseAtDay), True, True)
        End If
        If Not mouseAtRow Is Nothing And lTopRowID <> Long.MaxValue Then
            ' The row offset is the mouse row minus the top row. With the top activity on row 7
            ' and the mouse on row 12, every activity moves down 5 rows. A mouse row above the top
            ' gives a negative offset and moves them up.
            lNewTasks.PasteToNewRows(CInt(mouseAtRow.ID - lTopRowID), mChartRows)
        End If
        ' Off the rows (below the last one) the activities go on the rows they were copied from.
        If mouseAtRow Is Nothing And lTopRowID <> Long.MaxValue Then lNewTasks.PasteToNewRows(0, mChartRows)

        ' The active band's span is reset through ResetSpanFromRootBand only after every activity
        ' has its final day and row, and before the chart is redrawn.
        mActiveBand.ResetSpanFromRootBand()
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Clears the impacted highlight on the activities of a band, or of every band when pBand is
    ''' Nothing.
    ''' </summary>
    Public Sub ImpactedTasksClear(ByVal pBand As cBand)
        ' With no band given, every band in mBands is cleared. In both cases the chart is redrawn
        ' once at the end.
        If pBand Is Nothing Then
            For Each lBand As cBand In mBands.BandList
                lBand.ClearImpactedTasks()
            Next
        Else
            pBand.ClearImpactedTasks()
        End If
        pbxChartRefresh()
    End Sub

#End Region

#Region " Saved Views "

    ''' <summary>
    ''' Steps back to the view saved before the current one.
    ''' </summary>
    Private Sub RestorePreviousView()
        ' At view 0 there is no earlier view to show.
        If mCurrentViewNo <= 0 Then Exit Sub
        Dim lView As cChartView = mSavedViews.Item(mCurrentViewNo - 1)
        ' A missing saved view ends the step without changing the buttons.
        If lView Is Nothing Then Exit Sub
        DisplaySavedView(lView)
        ' Both button states are set after DisplaySavedView. This method never changes
        ' mCurrentViewNo itself, and the Previous button is worked out from its value after the
        ' call.
        tsbViewNext.Enabled = True
        tsbViewPrevious.Enabled = (mCurrentViewNo > 0)
    End Sub

    ''' <summary>
    ''' Steps forward to the view saved after the current one.
    ''' </summary>
    Private Sub RestoreNextView()
        ' At the last saved view (index TotalSavedViews - 1) there is no later one to show.
        If mCurrentViewNo >= TotalSavedViews - 1 Then Exit Sub
        Dim lView As cChartView = mSavedViews.Item(mCurrentViewNo + 1)
        If lView Is Nothing Then Exit Sub
        DisplaySavedView(lView)
        ' This mirrors RestorePreviousView: Previous is enabled, and Next is worked out from
        ' mCurrentViewNo after DisplaySavedView.
        tsbViewPrevious.Enabled = True
        tsbViewNext.Enabled = (mCurrentViewNo < TotalSavedViews - 1)
    End Sub

#End Region

#Region " Band and Row Layout "

    ''' <summary>
    ''' Lays out every band again ("Dalrelia"): root bands in start date order from the top, each
    ''' band's activities on the rows below it, then its sub-bands. With pResetChartRows every row
    ''' is emptied first (after an import); otherwise frozen bands keep their rows.
    ''' </summary>
    Public Sub DalreliaAllBands(Optional ByVal pResetChartRows As Boolean = False)
        ' With no bands there is nothing to lay out, and the chart is not redrawn.
        If mBands Is Nothing Then Exit Sub
        Dim lRootBands As colBands = mBands.RootBands
        ' True empties every row of activities and bands. False takes only the root bands, and the
        ' bands under them, off their rows before the layout places them again.
        If pResetChartRows Then
            mChartRows.ClearTasksAndBands()
        Else
            lRootBands.RemoveFromChartRows()
        End If
        ' The minimum date gap and the name reset option are read from the settings on every call,
        ' so a changed setting takes effect on the next layout.
        lRootBands.DalreliaBands(mChartRows, My.Settings.DalreliaTasksDateMinGap, My.Settings.DalreliaTasksNameResetToTaskLength, 0)
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Puts new bands (from the MS Project tree) on the chart and lays them out.
    ''' </summary>
    Public Sub AddBandsToChart(ByVal pBands As colBands)
        If pBands Is Nothing Then Exit Sub
        ' The old selection is cleared before mBands is replaced, so nothing from the previous
        ' bands stays selected.
        ResetSelections()
        mBands = pBands
        ' The activity collection is taken from the project again so that it matches the new
        ' bands.
        mTasks = mProject.Tasks
        ' True clears every row before the layout, so nothing from an earlier layout remains.
        DalreliaAllBands(True)
        LoadBandsForActiveBandCombo(mBands)
        ' The first band becomes active only when there is at least one band.
        If mBands.Count > 0 Then UpdateActiveBand(mBands.FirstBand)
        UpdateToolBars()
    End Sub

    ''' <summary>
    ''' Puts activities on the rows from pStartRow down in start date order, each on the first row
    ''' where it overlaps no other activity. Returns the last row used.
    ''' </summary>
    Public Function MoveTasksToNewRow(ByVal pTasks As colTasks, ByVal pStartRow As Integer) As Integer
        ' When pTasks is empty, the start row itself is returned.
        Dim lLastRow As Integer = pStartRow
        Dim lRow As cChartRow

        ' The sort fills TaskStartDateList, which the loop walks, so earlier activities claim rows
        ' first.
        pTasks.SortByStartDate()
        For Each lTask As cTask In pTasks.TaskStartDateList
            ' When the start row lies beyond the last row, the missing rows plus 5 spare ones are
            ' added. For example, with 20 rows and pStartRow 23, 8 rows are added, giving 28.
            ' After that the test is false for every later activity.
            If pStartRow > mChartRows.Count Then mChartRows.AddRows(pStartRow - mChartRows.Count + 5)
            lRow = mChartRows.ChartRowWithNoDateOverlapForTask(lTask, pStartRow)
            ' When no row from pStartRow down is free for the activity's dates, one new row is
            ' appended and used.
            If lRow Is Nothing Then
                mChartRows.AddRows(1)
                lRow = mChartRows.LastRow
            End If
            ' An activity without a row is pasted onto the chosen row. One on another row is moved
            ' there. One already on the chosen row is left alone.
            If lTask.ChartRow Is Nothing Then
                lTask.PasteToNewRow(lRow)
            ElseIf lTask.ChartRow.ID <> lRow.ID Then
                lTask.MoveToNewRow(lRow)
            End If
            ' lLastRow keeps the highest row ID used. The Long ID is converted with CInt for the
            ' Integer result.
            If lRow.ID > lLastRow Then lLastRow = CInt(lRow.ID)
        Next
        Return lLastRow
    End Function

    ''' <summary>
    ''' Fits activity names to their bars for a band (with its sub-bands), a collection of
    ''' activities, one activity, or every activity when nothing is given.
    ''' </summary>
    Public Sub ResizeTaskNameTextBoxesUsingAutoSize(Optional ByVal pItem As Object = Nothing)
        Dim lTasks As colTasks = Nothing
        ' The Graphics of the chart picture box is used to measure the name text. It is disposed
        ' before the redraw.
        Dim g As Graphics = pbxChart.CreateGraphics()

        With mProject
            ' The runtime type of pItem picks the set: an activity is resized on its own, a band
            ' brings in its own and its sub-bands' activities, a collection is used as it is, and
            ' anything else, including Nothing, falls back to all activities in mTasks.
            If TypeOf pItem Is cTask Then
                CType(pItem, cTask).ResizeTaskNameTextBoxUsingAutosize(g, CInt(.mChartStartXOffset), .mChartBoundsPixels, CInt(.mChartStartYoffset), _
                    .Properties.TaskBarOffset, .Properties.TaskBarOffsetHalf, .mDisplayTaskNumbers, .mDisplayTaskNames, .mDisplayTaskActivityIDs)
            Else
                If TypeOf pItem Is cBand Then
                    lTasks = CType(pItem, cBand).AllBandAndSubBandTasks()
                ElseIf TypeOf pItem Is colTasks Then
                    lTasks = CType(pItem, colTasks)
                Else
                    lTasks = mTasks
                End If
                ' When mTasks is Nothing as well, no activity is resized, but the chart is still
                ' redrawn.
                If Not lTasks Is Nothing Then
                    lTasks.ResizeTaskNameTextBoxUsingAutoSize(g, CInt(.mChartStartXOffset), .mChartBoundsPixels, CInt(.mChartStartYoffset), _
                        .Properties.TaskBarOffset, .Properties.TaskBarOffsetHalf, .mDisplayTaskNumbers, .mDisplayTaskNames, .mDisplayTaskActivityIDs)
                End If
            End If
        End With

        g.Dispose()
        pbxChartRefresh()
    End Sub

#End Region

#Region " ToolBar State "

    ''' <summary>
    ''' Sets every toolbar button and menu check from the project's display and movement settings.
    ''' </summary>
    Public Sub UpdateToolBars()
        ' Without a project there are no settings to show, so every control keeps its state.
        If mProject Is Nothing Then Exit Sub

        ' Each setting is copied to its toolbar button and to every menu and context menu item
        ' that shows it, so all of them stay in step however the setting was changed.
        With mProject.PropertiesChart
            tsbNoWorkVertHatch.Checked = .NoWorkVertHatch
            mnuViewChartCalendarLinesNoWork.Checked = .NoWorkVertHatch
            mnuChartDisplayNoWorkVerticalHatch.Checked = .NoWorkVertHatch
            tsbDrawDayLines.Checked = .DisplayDayLines
            mnuViewChartCalendarLinesDay.Checked = .DisplayDayLines
            mnuChartDisplayDayLines.Checked = .DisplayDayLines
            tsbDrawWeekLines.Checked = .DisplayWeekLines
            mnuViewChartCalendarLinesWeek.Checked = .DisplayWeekLines
            mnuChartDisplayWeekLines.Checked = .DisplayWeekLines
            tsbDrawMonthLines.Checked = .DisplayMonthLines
            mnuViewChartCalendarLinesMonth.Checked = .DisplayMonthLines
            mnuChartDisplayMonthLines.Checked = .DisplayMonthLines
            tsbDrawQuarterLines.Checked = .DisplayQuarterLines
            mnuViewChartCalendarLinesQuarter.Checked = .DisplayQuarterLines
            mnuChartDisplayQuarterLines.Checked = .DisplayQuarterLines
            tsbDrawYearLines.Checked = .DisplayYearLines
            mnuViewChartCalendarLinesYear.Checked = .DisplayYearLines
            mnuChartDisplayYearLines.Checked = .DisplayYearLines

            tsbChartRowBackgroundStripes.Checked = .ChartRowBackGroundStrips
            mnuViewChartRowBackgroundStripes.Checked = .ChartRowBackGroundStrips
            mnuChartRowBackgroundStripes.Checked = .ChartRowBackGroundStrips
            cmuChartDisplayBackgroundStripes.Checked = .ChartRowBackGroundStrips
            tsbBandSummaryTaskBackground.Checked = .BandLineBackground
            mnuViewChartRowBandSummaryBackground.Checked = .BandLineBackground
            mnuChartDisplayBandSummaryTaskBackgroundColor.Checked = .BandLineBackground
            tsbDisplayBandRowNumbers.Checked = .ChartRowNumbers
            mnuViewChartRowNumbers.Checked = .ChartRowNumbers
            cmuChartDisplayRowNumbers.Checked = .ChartRowNumbers
            tsbDisplayBandNamesOnRows.Checked = .DisplayBandNamesOnRows
            mnuViewChartRowBandNames.Checked = .DisplayBandNamesOnRows
            cmuChartDisplayBandNamesOnRows.Checked = .DisplayBandNamesOnRows
            cmuBandDisplayNameOnRow.Checked = .DisplayBandNamesOnRows

            tsbBandDisplaySummaryBar.Checked = .DisplayBandSummaryBars
            mnuViewChartBandSummaryBars.Checked = .DisplayBandSummaryBars
            mnuChartDisplayBandSummaryTasks.Checked = .DisplayBandSummaryBars
            tsbBandDisplayLineToParent.Checked = .DisplayBandLineToParent
            mnuViewChartBandLineToParent.Checked = .DisplayBandLineToParent

            tsbDisplayLinksAll.Checked = .ChartShowLinksAll
            mnuViewChartLinkAll.Checked = .ChartShowLinksAll
            tsbDisplayLinksInBand.Checked = .ChartShowLinksInBand
            mnuViewChartLinkInSelectedBand.Checked = .ChartShowLinksInBand
            tsbDisplayLinksExitingBand.Checked = .ChartShowLinksExitingBand
            mnuViewChartLinkExitingSelectedBand.Checked = .ChartShowLinksExitingBand

            tsbAllowStartedTaskMove.Checked = .ChartAllowStartedTasksToBeMoved
            tsbSnapsWorkdays.Checked = .ChartSnapsWorkdays
            mnuChartSnapsWorkDays.Checked = .ChartSnapsWorkdays
            tsbOnTaskMoveKeepDuration.Checked = .OnTaskMoveKeepDurationHours
            mnuChartDisplayOnTaskMoveMaintainWorkDuration.Checked = .OnTaskMoveKeepDurationHours

            ' The print zone button and menu item are both set to the inverse of
            ' DisplayPrintZones, so they are checked when zones are not displayed.
            tsbPrintZoneHide.Checked = Not .DisplayPrintZones
            mnuChartDisplayPrintZones.Checked = Not .DisplayPrintZones

            ' The duration type goes through the same routine as the toolbar choice. That routine
            ' writes the value back to the properties and updates the dropdown text.
            If .ChartDefaultTaskDurationType = eDurationType.SpanTime Then
                SetTaskDurationTypePropertyFromCbo("Cal")
            Else
                SetTaskDurationTypePropertyFromCbo("Work")
            End If
            ' This call and the next also write the units and the link type back to the properties
            ' while updating their controls.
            SetChartDefaultTaskDuration(.ChartDefaultTaskDurationUnits)
            SetLinkTypeToolBarMenu(.ChartDefaultLinkType)
        End With

        ' The hidden-day buttons are set only when a project span exists; otherwise they keep
        ' their previous state.
        If Not mProjSpan Is Nothing Then
            With mProjSpan.ChartHiddenDays
                tsbNoSaturday.Checked = .Saturday
                mnuScaleNoSaturday.Checked = .Saturday
                mnuViewChartCalendarSaturdays.Checked = .Saturday
                tsbNoSunday.Checked = .Sunday
                mnuScaleNoSunday.Checked = .Sunday
                mnuViewChartCalendarSundays.Checked = .Sunday
                tsbNoHoliday.Checked = .Holidays
                mnuScaleNoHoliday.Checked = .Holidays
                mnuViewChartCalendarHolidays.Checked = .Holidays
            End With
        End If

        With mProject
            tsbBandDisplayNumbers.Checked = .mDisplayBandNumbers
            mnuViewChartBandNumber.Checked = .mDisplayBandNumbers
            tsbBandDisplayNames.Checked = .mDisplayBandNames
            mnuViewChartBandName.Checked = .mDisplayBandNames
            tsbBandDisplayWbsId.Checked = .mDisplayBandWbsID
            mnuViewChartBandWbsID.Checked = .mDisplayBandWbsID
            tsbBandHideComplete.Checked = .mBandHideCompleted
            mnuViewChartBandHideCompleted.Checked = .mBandHideCompleted

            tsbTaskDisplayNumber.Checked = .mDisplayTaskNumbers
            mnuViewChartActivityNumber.Checked = .mDisplayTaskNumbers
            cmuTaskDisplayNumber.Checked = .mDisplayTaskNumbers
            tsbTaskDisplayNames.Checked = .mDisplayTaskNames
            mnuViewChartActivityName.Checked = .mDisplayTaskNames
            cmuTaskDisplayName.Checked = .mDisplayTaskNames
            tsbTaskDisplayActivityID.Checked = .mDisplayTaskActivityIDs
            mnuViewChartActivityID.Checked = .mDisplayTaskActivityIDs
            tsbDisplayTaskProgress.Checked = .mDisplayTaskProgress
            mnuViewChartActivityProgress.Checked = .mDisplayTaskProgress
            cmuTaskDisplayProgress.Checked = .mDisplayTaskProgress
            ' The hide-complete button is the inverse of mDisplayTaskCompleted, while its menu
            ' item shows the setting directly.
            tsbHideTaskComplete.Checked = Not .mDisplayTaskCompleted
            mnuViewChartActivityCompleted.Checked = .mDisplayTaskCompleted
            mnuViewChartActivityMilestones.Checked = .mDisplayTaskMilestones
            tsbDisplayTotalFloat.Checked = .mDisplayTotalFloat
            mnuViewChartActivityTotalFloat.Checked = .mDisplayTotalFloat
            tsbDrawMarkerLineAnchorLines.Checked = .mDisplayMarkerLineAnchorLines

            tsbDisplayCriticalTasks.Checked = .mDisplayCriticalPath
            ' The forward and backward pass buttons can be used only while the critical path is
            ' displayed.
            tsbEarlyStartFwdPass.Enabled = .mDisplayCriticalPath
            tsbLateStartBkwdPass.Enabled = .mDisplayCriticalPath
            tsbDisplayLinksHighlightNegFreeSlack.Checked = .mDisplayNegFreeSlackHighLighted

            tsbLockDay.Checked = .mMoveLockDay
            tsbLockRow.Checked = .mMoveLockRow
            tsbMaintainPredIntegrity.Checked = .sChartMaintainPredecessorIntegrity
            mnuChartMaintainIntegrityPredecessors.Checked = .sChartMaintainPredecessorIntegrity
            tsbMaintainSuccIntegrity.Checked = .sChartMaintainSuccessorIntegrity
            mnuChartMaintainIntegritySuccessors.Checked = .sChartMaintainSuccessorIntegrity

            tsbHideEmptyRows.Checked = .mHideEmptyRows
            tsbHideActivities.Checked = .mHideActivities

            tsbQuickEditNameOnKeyPress.Checked = .mTaskNameQuickEdit
            mnuChartActivityNameQuickEdit.Checked = .mTaskNameQuickEdit
            tsbQuickEditNoteOnKeyPress.Checked = .mTaskModNoteQuickEdit
            mnuChartActivityNoteQuickEdit.Checked = .mTaskModNoteQuickEdit

            tsbNotesDisplayAll.Checked = .Properties.ChartShowNotes
        End With

        ' The link highlight controls follow the link collection and are left alone when there is
        ' none.
        If Not mLinks Is Nothing Then
            tsbHighlightTaskLinks.Checked = mLinks.HighlightSelectedTaskLinks
            mnuViewChartLinkForSelectedActivity.Checked = mLinks.HighlightSelectedTaskLinks
        End If

        ' The scale is shown as a percentage with at least two integer digits and one decimal. For
        ' example, 1.25 shows "125.0%", 0.5 shows "50.0%" and 0.05 shows "05.0%".
        tsbZoomScale.Text = Format(mZoomScale * 100, "00.0") & "%"
        SetBandCheckOutCheckInButtons()
    End Sub

    ''' <summary>
    ''' Puts the chart toolbars back at their places: the layout stored with the project when there
    ''' is one, otherwise every visible toolbar in the top panel.
    ''' </summary>
    Public Sub SetToolBarLocations()
        ' A layout saved with the project takes priority, and the Exit Sub skips the default
        ' placement.
        With mProject.PropertiesChart.PropertiesToolBars.ToolBars
            If .Count > 0 Then
                .RestoreToolStripLayouts(Me, tscChart)
                Exit Sub
            End If
        End With
        ' Without a saved layout, each visible strip in this list is joined to row 0 of the top
        ' panel. Hidden strips are skipped.
        For Each lToolStrip As ToolStrip In New ToolStrip() {tsChartView, tsChartScale, tsChartRows, tsBands, tsTaskView, tsLinkView, tsLinkType, _
                                                              tsTaskPropertiesMove, tsCriticalPath, tsFence, tsPrintZones, tsTaskSnap, tsNoteView, tsTaskFilters}
            If lToolStrip.Visible Then tscChart.TopToolStripPanel.Join(lToolStrip, 0)
        Next
    End Sub

    ''' <summary>
    ''' Makes pLinkType the default for new links and shows it on the link toolbars and menus.
    ''' </summary>
    Private Sub SetLinkTypeToolBarMenu(ByVal pLinkType As DalreliaGeneral.eRelationType)
        ' The default is stored first, so the project keeps it even when no menu item matches.
        mProject.PropertiesChart.ChartDefaultLinkType = pLinkType
        For Each lItem As ToolStripMenuItem In New ToolStripMenuItem() {tsiDefaultLinkFF, tsiDefaultLinkFS, tsiDefaultLinkSF, tsiDefaultLinkSS}
            ' Each dropdown item carries its link type as a number in Tag. The matching item is
            ' checked and lends its text and image to the dropdown button. If no Tag matches, the
            ' button keeps its old text and image.
            If CInt(lItem.Tag) = pLinkType Then
                lItem.Checked = True
                tsbDefaultLinkType.Text = lItem.Text
                tsbDefaultLinkType.Image = lItem.Image
            Else
                lItem.Checked = False
            End If
        Next
        ' When pLinkType is one of the four types, exactly one of the four buttons is checked. The
        ' menu items then copy the button states.
        tsbLinkFF.Checked = (pLinkType = eRelationType.FinishToFinish)
        tsbLinkFS.Checked = (pLinkType = eRelationType.FinishToStart)
        tsbLinkSF.Checked = (pLinkType = eRelationType.StartToFinish)
        tsbLinkSS.Checked = (pLinkType = eRelationType.StartToStart)
        mnuChartLinkTypeFF.Checked = tsbLinkFF.Checked
        mnuChartLinkTypeFS.Checked = tsbLinkFS.Checked
        mnuChartLinkTypeSF.Checked = tsbLinkSF.Checked
        mnuChartLinkTypeSS.Checked = tsbLinkSS.Checked
    End Sub

    ''' <summary>
    ''' Makes pUnits the units of the default activity duration and shows the default duration in
    ''' those units.
    ''' </summary>
    Private Sub SetChartDefaultTaskDuration(ByVal pUnits As eUnitsTime)
        Dim lUnitsItem As ToolStripMenuItem
        ' The calendar and work variants of seconds, minutes and hours share one menu item. Any
        ' unit not listed, days included, falls to the days item.
        Select Case pUnits
            Case eUnitsTime.Seconds, eUnitsTime.WorkSeconds
                lUnitsItem = tsiDefaultTaskDurationUnitsSeconds
            Case eUnitsTime.Minutes, eUnitsTime.WorkMinutes
                lUnitsItem = tsiDefaultTaskDurationUnitsMinutes
            Case eUnitsTime.Hours, eUnitsTime.WorkHours
                lUnitsItem = tsiDefaultTaskDurationUnitsHours
            Case eUnitsTime.Weeks5d
                lUnitsItem = tsiDefaultTaskDurationUnitsWeeks5d
            Case eUnitsTime.Weeks7d
                lUnitsItem = tsiDefaultTaskDurationUnitsWeeks7d
            Case eUnitsTime.Months
                lUnitsItem = tsiDefaultTaskDurationUnitsMonths30d
            Case eUnitsTime.Years
                lUnitsItem = tsiDefaultTaskDurationUnitsYears365d
            Case Else
                lUnitsItem = tsiDefaultTaskDurationUnitsDays
        End Select
        For Each lItem As ToolStripItem In tsbDefaultTaskDurationUnits.DropDownItems
            ' Only menu items are checked or unchecked; separators and other items in the dropdown
            ' are skipped.
            If TypeOf lItem Is ToolStripMenuItem Then CType(lItem, ToolStripMenuItem).Checked = lItem.Equals(lUnitsItem)
        Next
        tsbDefaultTaskDurationUnits.Text = lUnitsItem.Text

        With mProject.PropertiesChart
            ' The units are stored before the value is shown.
            .ChartDefaultTaskDurationUnits = pUnits
            If Not .ChartDefaultTaskDuration Is Nothing Then
                ' The default duration is converted to the chosen units and shown with at most two
                ' decimals. With no default duration, the text box keeps its old value.
                tsbDefaultTaskDuration.Text = Format(.ChartDefaultTaskDuration.GetValueDouble(pUnits), "0.##")
            End If
        End With
    End Sub

    ''' <summary>
    ''' "Cal" makes calendar span the default duration type of new activities, anything else work
    ''' span.
    ''' </summary>
    Private Sub SetTaskDurationTypePropertyFromCbo(ByVal pDurationType As String)
        ' Only the exact string "Cal" selects calendar span. The two dropdown items are always set
        ' opposite to each other, and the button shows the text of the checked one.
        If pDurationType = "Cal" Then
            mProject.PropertiesChart.ChartDefaultTaskDurationType = eDurationType.SpanTime
            tsiDefaultTaskDurationTypeCal.Checked = True
            tsiDefaultTaskDurationTypeWork.Checked = False
            tsbDefaultTaskDurationType.Text = tsiDefaultTaskDurationTypeCal.Text
        Else
            mProject.PropertiesChart.ChartDefaultTaskDurationType = eDurationType.WorkTime
            tsiDefaultTaskDurationTypeCal.Checked = False
            tsiDefaultTaskDurationTypeWork.Checked = True
            tsbDefaultTaskDurationType.Text = tsiDefaultTaskDurationTypeWork.Text
        End If
    End Sub

#End Region

End Class
