' Handles the chart's display toggles, note and marker-line creation, navigation to a band or
' activity, mouse-centred zoom, the default task class drop-down, and placing the inline editors
' over chart labels. Most handlers change a flag on mProject, the form's selection or a toolbar
' check mark, then redraw through pbxChartRefresh or pbxChart.Refresh. Navigation and zoom follow
' one pattern: work out a new start row and start day, fall back to the first row or the first
' project day when a lookup returns Nothing, call SetChartStartDay, then refresh the calendar and
' chart and call ChartVerticalScroll. The editing methods place txtTaskName or the rich text panel
' over a cTextBox, scaled by mZoomScale, and set an mEditing flag that records which label is
' being edited.
Option Strict Off
Option Explicit On

Imports Dalrelia.DalreliaGeneral

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Toolbar"
    ''' <summary>
    ''' The toolbar button and the context menu item both route here. The project flag decides the
    ''' new state, the toolbar button's Checked is set to match it, and the chart is redrawn.
    ''' </summary>
    Private Sub tsbTaskDisplayNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTaskDisplayNumber.Click, cmuTaskDisplayNumber.Click
        If mProject.mDisplayTaskNumbers = True Then
            tsbTaskDisplayNumber.Checked = False
            mProject.mDisplayTaskNumbers = False
        Else
            tsbTaskDisplayNumber.Checked = True
            mProject.mDisplayTaskNumbers = True
        End If
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Uses the same toggle pattern as the task number handler, here for mDisplayTaskNames.
    ''' </summary>
    Private Sub tsbTaskDisplayNames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTaskDisplayNames.Click, cmuTaskDisplayName.Click
        If mProject.mDisplayTaskNames = True Then
            tsbTaskDisplayNames.Checked = False
            mProject.mDisplayTaskNames = False
        Else
            tsbTaskDisplayNames.Checked = True
            mProject.mDisplayTaskNames = True
        End If
        pbxChartRefresh()
    End Sub
    ''' <summary>
    ''' The toolbar button's own Checked state decides the direction here, not a project flag.
    ''' Turning it off also disables the early and late start buttons and clears both of their
    ''' display flags. Turning it on clears those flags too, so the chart starts in plain critical
    ''' path view, enables the two buttons, and recalculates.
    ''' </summary>
    Private Sub tsbDisplayCriticalTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDisplayCriticalTasks.Click
        If tsbDisplayCriticalTasks.Checked = True Then
            tsbDisplayCriticalTasks.Checked = False
            mProject.mDisplayCriticalPath = False
            tsbEarlyStartFwdPass.Enabled = False
            tsbLateStartBkwdPass.Enabled = False
            mProject.mDisplayTasksAtEarlyStart = False
            mProject.mDisplayTasksAtLateStart = False
        Else
            tsbDisplayCriticalTasks.Checked = True
            mProject.mDisplayCriticalPath = True
            mProject.mDisplayTasksAtEarlyStart = False
            mProject.mDisplayTasksAtLateStart = False
            tsbEarlyStartFwdPass.Enabled = True
            tsbLateStartBkwdPass.Enabled = True
            ' The wait cursor covers the recalculation. When mDisplayNearCritical is set, the
            ' near-critical routine runs and receives that value; otherwise only the plain
            ' critical path is computed.
            Me.Cursor = Cursors.WaitCursor
            If mDisplayNearCritical Then
                mTasks.GetNearCriticalTasks2(mDisplayNearCritical)
            Else
                mTasks.CalculateCriticalPath()
            End If
            Me.Cursor = Cursors.Default
        End If
        pbxChartRefresh()
    End Sub
#End Region

#Region "ChartPopUp"

    ''' <summary>
    ''' Creates a band note at the day under the mouse for the selected band and marks it selected.
    ''' With no day under the mouse, nothing happens. With no selected band, nothing is created but
    ''' the chart still redraws.
    ''' </summary>
    Private Sub cmuAddBandNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuAddBandNote.Click
        'Get editing mouse down at that point for the row outside the top band
        'Create text fox with text collection
        If mouseAtDay Is Nothing Then Exit Sub
        If Not mSelectedBand Is Nothing Then
            mSelectedTextBox = New cTextBox(mProject, mSelectedBand, mouseAtDay)
            mSelectedTextBox.IsSelected = True
        End If
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Adds two marker lines to mMarkerLines, one on the project's start day flagged
    ''' ProjectStartLine and one on its end day flagged ProjectEndLine. Both use the current
    ''' mProperties.
    ''' </summary>
    Public Sub CreateMarkerLinesForProjectAtCalendarStartEnd()
        Dim ml As cMarkerLine
        ml = New cMarkerLine(mProject, mProperties, mProject.ProjectStartDay)
        ml.ProjectStartLine = True
        mMarkerLines.Add(ml)
        ml = New cMarkerLine(mProject, mProperties, mProject.ProjectEndDay)
        ml.ProjectEndLine = True
        mMarkerLines.Add(ml)
        ml = Nothing
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Needs both the day and the row under the mouse. ResetSelectedTextBox runs before
    ''' mSelectedTextBox is replaced, so the previous selection is cleared before the new plain note
    ''' becomes the selected one.
    ''' </summary>
    Private Sub cmuChartCreateChartNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartCreateChartNote.Click
        'Get editing mouse down at that point for the row outside the top band
        'Create text fox with text collection
        If mouseAtDay Is Nothing Then Exit Sub

        If mouseAtRow Is Nothing Then Exit Sub

        ResetSelectedTextBox()
        mSelectedTextBox = New cTextBox(mProject, mouseAtDay, mouseAtRow, mProperties, False)
        mSelectedTextBox.IsSelected = True
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Differs from the plain note handler only in the True passed as the constructor's last
    ''' argument.
    ''' </summary>
    Private Sub cmuChartCreateRichNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartCreateRichNote.Click
        'Get editing mouse down at that point for the row outside the top band
        'Create text fox with text collection
        If mouseAtDay Is Nothing Then Exit Sub

        If mouseAtRow Is Nothing Then Exit Sub

        ResetSelectedTextBox()
        mSelectedTextBox = New cTextBox(mProject, mouseAtDay, mouseAtRow, mProperties, True)
        mSelectedTextBox.IsSelected = True
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Removes the selected marker line and clears the reference, so later handlers no longer act
    ''' on the removed line.
    ''' </summary>
    Private Sub tsbDeleteMarkerLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuMarkerLineDelete.Click
        If mSelectedMarkerLine Is Nothing Then Exit Sub
        mMarkerLines.Remove(mSelectedMarkerLine)
        mSelectedMarkerLine = Nothing
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Requires a day under the mouse in both paths. With more than one selected task, every
    ''' selected task is marked complete and the mouse day is not used. With one or none in
    ''' mSelectedTasks, only mSelectedTask is marked up to the mouse day. For example, 3 selected
    ''' tasks take the first path.
    ''' </summary>
    Private Sub cmuTaskCompleteToDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskCompleteToDate.Click
        If mouseAtDay Is Nothing Then Exit Sub
        If mSelectedTasks.Count > 1 Then
            mSelectedTasks.MarkProgressComplete()
            If Not mSelectedTask Is Nothing Then
                'Update the window if open
                If Not ofAccountingCost Is Nothing Then
                    If ofAccountingCost.Visible Then
                        ' The band and task flags are set before DisplayTask so the accounting
                        ' window opens in task mode, and then the activity tab is brought forward.
                        ' In this path only the accounting window is refreshed.
                        ofAccountingCost.mEditBand = False
                        ofAccountingCost.mEditTask = True
                        ofAccountingCost.DisplayTask(mSelectedTask, False)
                        ofAccountingCost.TabControl1.SelectTab("tabActivity")
                    End If
                End If
            End If
        ElseIf Not mSelectedTask Is Nothing Then
            mSelectedTask.MarkProgressToDate(mouseAtDay)
            'Update the window if open
            If Not ofTaskDetails Is Nothing Then
                If ofTaskDetails.Visible Then
                    ' The task details window is refreshed only if it exists and is visible, so a
                    ' closed window is not reopened.
                    ofTaskDetails.DisplayTaskDetail(mSelectedTask)
                End If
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
        pbxChartRefresh()
    End Sub
#End Region

#Region "ChartSelectionKeyListeners"
    ''' <summary>
    ''' The Using block disposes the dialog after it closes. Only OK with an ID greater than zero
    ''' leads to a lookup, and an ID with no matching task does nothing.
    ''' </summary>
    Private Sub mnuViewGoToActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewGoToActivity.Click
        Using ofGotoActivity As New frmGotoActivity
        ofGotoActivity.Text = "Goto Activity #"
        ofGotoActivity.lblGoto.Text = "Activity #:"
        Dim answer As DialogResult = ofGotoActivity.ShowDialog()
        If answer = Windows.Forms.DialogResult.OK Then
            'where to go
            Dim ATID As Long = CLng(ofGotoActivity.txtTaskID.Text)
            If ATID > 0 Then
                Dim at As cTask = mTasks.Item(ATID)
                If Not at Is Nothing Then
                    GoToActivity(at)
                End If
            End If
        End If

        End Using
    End Sub

    ''' <summary>
    ''' Positions the chart so the band sits near the top left. The start day is the day before the
    ''' band starts, which leaves a day of context on the left. If there is no previous day, the
    ''' band's own start day is used; if that is Nothing, the project's first day is used.
    ''' pBand.ChartRow must not be Nothing.
    ''' </summary>
    Public Sub GotoBand(ByVal pBand As cBand)
        If pBand Is Nothing Then Exit Sub

        'Move 1 day back
        Dim BandCalendarDay As cCalendarDay = mProject.ProjSpan.PrevDayFromDay(pBand.SpanStartDay)
        If BandCalendarDay Is Nothing Then
            BandCalendarDay = pBand.SpanStartDay
            If BandCalendarDay Is Nothing Then
                BandCalendarDay = mProject.ProjSpan.FirstDay
            End If
        End If
        SetChartStartDay(BandCalendarDay)

        Dim chartRow As cChartRow
        ' A band on row 1 or above starts at the first row. Any other band starts one row above
        ' its own, and the first row is the fallback when PrevRow is Nothing.
        If pBand.ChartRow.ID <= 1 Then
            chartRow = mChartRows.FirstRow
        Else
            chartRow = pBand.ChartRow.PrevRow
        End If

        If chartRow Is Nothing Then
            mProject.mChartStartRow = mChartRows.FirstRow
        Else
            mProject.mChartStartRow = chartRow
        End If

        pbxCalendar.Refresh()
        pbxChart.Refresh()
        ChartVerticalScroll()
    End Sub

    ''' <summary>
    ''' Clears the selections and selects the activity. If the activity was not drawn, the view is
    ''' recentred on it before its band is made active and its details are shown. The chart redraw
    ''' at the end happens in both cases.
    ''' </summary>
    Public Sub GoToActivity(ByVal pActivity As cTask)
        If pActivity Is Nothing Then Exit Sub

        'Ensure the Task is visible in the chart
        If pActivity Is Nothing Then Exit Sub
        ResetSelections()
        mSelectedTask = pActivity
        pActivity.Selected = True
        ' The row span is end row ID minus start row ID, halved with integer division. For
        ' example, start 10 and end 40 give a span of 30 and a half of 15, so an activity on row
        ' 100 gives a new start row of 85 and appears mid-screen. A start of 1 or below snaps to
        ' the first row.
        If pActivity.Drawn = False Then
            'Ensure the chartrow is visible in the chart
            Dim rowSpan As Integer = CInt(mProject.mChartEndRow.ID - mProject.mChartStartRow.ID)
            'find the half way point
            Dim halfSpan As Integer = rowSpan \ 2
            Dim newStartRowID As Integer = pActivity.ChartRow.ID - halfSpan
            Dim newStartChartRow As cChartRow
            If newStartRowID <= 1 Then
                newStartChartRow = mChartRows.FirstRow
            Else
                newStartChartRow = mChartRows.ItemWithRowNumberOf(newStartRowID)
            End If

            If newStartChartRow Is Nothing Then
                mProject.mChartStartRow = mChartRows.FirstRow
            Else
                mProject.mChartStartRow = newStartChartRow
            End If

            'Find the half way point
            Dim daySpan As Integer = mProject.mChartEndDay.DayDate.Subtract(mProject.mChartStartDay.DayDate).Days
            ' The days work the same way. If the chart shows 20 days, the half is 10, so the new
            ' start date is the activity's start minus 10 days. If that date is not in the span,
            ' the project's first day is used, then the activity's own start day.
            Dim halfDaySpan As Integer = daySpan \ 2
            'Make sure the ctivity is visible in the chart
            Dim newStartCalendarDayDate As Date = pActivity.Start.AddDays(-halfDaySpan)
            Dim newStartCalendarDay As cCalendarDay = mProjSpan.Day(newStartCalendarDayDate)
            If newStartCalendarDay Is Nothing Then
                newStartCalendarDay = mProject.ProjSpan.FirstDay
                If newStartCalendarDay Is Nothing Then
                    newStartCalendarDay = pActivity.StartDay
                End If
            End If
            SetChartStartDay(newStartCalendarDay)
            ' Only the calendar is refreshed here; the chart redraw comes from pbxChartRefresh at
            ' the end of the method.
            pbxCalendar.Refresh()
        End If
        SetActiveBand(pActivity.Band, False)
        DisplaySelectedTask(pActivity)
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Zooms in by 10%, capped at 5, and keeps the row and day under the mouse near the pointer.
    ''' Both mouseAtRow and mouseAtDay are needed. Any exception ends the zoom silently at the point
    ''' where it occurred.
    ''' </summary>
    Private Sub ZoomInAtMouseLocation()
        If mouseAtRow Is Nothing Then Exit Sub
        If mouseAtDay Is Nothing Then Exit Sub
        Try
            ' rowHere is how many rows the mouse sits below the first visible row.
            Dim rowHere As Integer = mouseAtRow.ID - mProject.mChartStartRow.ID
            Dim oldScale As Single = mZoomScale
            Dim newScale As Single = CSng(mZoomScale + (mZoomScale * 0.1))
            If newScale > 5 Then
                newScale = 5
            End If
            ''zoom onto the scale at the mouse pointer
            'THIS ROW UNDER THE MOUSE IN THE ORIGINAL CALC SHOULD STAY UNDER THE POINTER 
            'FIND WHAT ROW IS THE PERVIOUS SCALE AT THE MOUSE POINTER
            Dim scaleChange As Single = oldScale / newScale
            Dim changeRowSpan As Single = rowHere * scaleChange
            Dim newStartRowID As Integer = CInt(mouseAtRow.ID - changeRowSpan)
            mZoomScale = newScale
            ' The zoom box shows the scale as a percentage, so 1.1 appears as "110.0%".
            tsbZoomScale.Text = Format(mZoomScale * 100, "00.0") & "%"
            Dim newStartChartRow As cChartRow
            If newStartRowID <= 1 Then
                newStartChartRow = mChartRows.FirstRow
            Else
                newStartChartRow = mChartRows.ItemWithRowNumberOf(newStartRowID)
            End If

            If newStartChartRow Is Nothing Then
                mProject.mChartStartRow = mChartRows.FirstRow
            Else
                mProject.mChartStartRow = newStartChartRow
            End If

            ' Days are counted in the displayed calendar between the chart start and the mouse
            ' day. For 30 days, dayChange is 27.27, and the start moves forward CInt(2.73) = 3
            ' display days.
            Dim daysInScale As Integer = mProjSpan.DisplayDaysBetween(mProject.mDisplayedCalendarZID, mProject.mChartStartDay, mouseAtDay, Nothing)
            Dim dayChange As Single = daysInScale * scaleChange

            Dim newStartDay As cCalendarDay = mProjSpan.DisplayDaysFromDay(mProject.mChartStartDay, CInt(daysInScale - dayChange))
            If newStartDay Is Nothing Then
                newStartDay = mProject.ProjSpan.FirstDay
            End If
            SetChartStartDay(newStartDay)
            pbxCalendar.Refresh()
            pbxChart.Refresh()
            ChartVerticalScroll()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirrors ZoomInAtMouseLocation, shrinking the scale by 10% down to a floor of 0.05. Any
    ''' exception is discarded in the same way.
    ''' </summary>
    Private Sub ZoomOutAtMouseLocation()
        If mouseAtRow Is Nothing Then Exit Sub
        If mouseAtDay Is Nothing Then Exit Sub
        Try
            Dim rowHere As Integer = mouseAtRow.ID - mProject.mChartStartRow.ID
            Dim oldScale As Single = mZoomScale
            Dim newScale As Single = CSng(mZoomScale - (mZoomScale * 0.1))
            If newScale < 0.05 Then
                newScale = 0.05
            End If
            ''zoom onto the scale at the mouse pointer
            'THIS ROW UNDER THE MOUSE IN THE ORIGINAL CALC SHOULD STAY UNDER THE POINTER 
            'FIND WHAT ROW IS THE PERVIOUS SCALE AT THE MOUSE POINTER
            Dim scaleChange As Single = oldScale / newScale
            Dim changeRowSpan As Single = rowHere * scaleChange
            Dim newStartRowID As Integer = CInt(mouseAtRow.ID - changeRowSpan)
            mZoomScale = newScale
            tsbZoomScale.Text = Format(mZoomScale * 100, "00.0") & "%"
            Dim newStartChartRow As cChartRow
            If newStartRowID <= 1 Then
                newStartChartRow = mChartRows.FirstRow
            Else
                newStartChartRow = mChartRows.ItemWithRowNumberOf(newStartRowID)
            End If

            If newStartChartRow Is Nothing Then
                mProject.mChartStartRow = mChartRows.FirstRow
            Else
                mProject.mChartStartRow = newStartChartRow
            End If

            ' For 30 days, dayChange is 33.33, so DisplayDaysFromDay gets CInt(-3.33) = -3. If no
            ' day is found, the start falls back to the project's first day.
            Dim daysInScale As Integer = mProjSpan.DisplayDaysBetween(mProject.mDisplayedCalendarZID, mProject.mChartStartDay, mouseAtDay, Nothing)
            Dim dayChange As Single = daysInScale * scaleChange

            Dim newStartDay As cCalendarDay = mProjSpan.DisplayDaysFromDay(mProject.mChartStartDay, CInt(daysInScale - dayChange))
            If newStartDay Is Nothing Then
                newStartDay = mProject.ProjSpan.FirstDay
            End If
            SetChartStartDay(newStartDay)
            pbxCalendar.Refresh()
            pbxChart.Refresh()
            ChartVerticalScroll()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Flips the chart row number setting held in PropertiesChart and keeps the toolbar check mark
    ''' in line with it.
    ''' </summary>
    Private Sub tsbDisplayBandRowNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDisplayBandRowNumbers.Click, cmuChartDisplayRowNumbers.Click
        If mProject.PropertiesChart.ChartRowNumbers = True Then
            tsbDisplayBandRowNumbers.Checked = False
            mProject.PropertiesChart.ChartRowNumbers = False
        Else
            tsbDisplayBandRowNumbers.Checked = True
            mProject.PropertiesChart.ChartRowNumbers = True
        End If

        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Three controls route here. The toolbar button and the band context menu item both have their
    ''' check marks set from the new value.
    ''' </summary>
    Private Sub tsbDisplayBandNamesOnRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDisplayBandNamesOnRows.Click, cmuChartDisplayBandNamesOnRows.Click, cmuBandDisplayNameOnRow.Click
        If mProject.PropertiesChart.DisplayBandNamesOnRows = True Then
            tsbDisplayBandNamesOnRows.Checked = False
            mProject.PropertiesChart.DisplayBandNamesOnRows = False
            cmuBandDisplayNameOnRow.Checked = False
        Else
            tsbDisplayBandNamesOnRows.Checked = True
            mProject.PropertiesChart.DisplayBandNamesOnRows = True
            cmuBandDisplayNameOnRow.Checked = True
        End If
        pbxChartRefresh()
    End Sub
    ''' <summary>
    ''' Item Tags come from LoadPropertiesCollectionToTSB: a class ID, or -1 for the "New Class"
    ''' item. Clicks are ignored until the form has loaded, and an item with no numeric Tag only
    ''' redraws the chart.
    ''' </summary>
    Private Sub tsbTaskPropertiesClass_Click(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsbDefaultTaskPropertyClass.DropDownItemClicked
        If bFormLoaded = False Then Exit Sub
        Dim tsbClicked As ToolStripMenuItem = e.ClickedItem
        Dim pPropsCol As colProperties = mProject.PropertiesCollection

        If tsbClicked.Tag Is Nothing Then
            pbxChart.Refresh()
            Exit Sub
        End If
        If IsNumeric(tsbClicked.Tag) = False Then
            pbxChart.Refresh()
            Exit Sub
        End If
        Dim Pid As Integer = CInt(tsbClicked.Tag)
        If Pid = -1 Then
            'Add a new class then open the class dialog
            Dim newProp As cProperties = mProperties.Clone(mProject)
            newProp.Name = mProperties.Name & " (Copy)"
            pPropsCol.Add(newProp)
            Dim classDialog As New frmTaskClass(mProject, newProp)
            classDialog.ShowDialog()

            'Refresh the PropertiesCollectionList form
            LoadPropertiesCollectionToTSB(Nothing)
            If mProject.PropertiesChart.ChartDefaultTaskDurationType = eDurationType.SpanTime Then
                SetTaskDurationTypePropertyFromCbo("Cal")
            Else
                SetTaskDurationTypePropertyFromCbo("Work")
            End If
            SetChartDefaultTaskDuration(mProject.PropertiesChart.ChartDefaultTaskDurationUnits)
            pbxChart.Refresh()
        Else
            'Use this class from now on
            Dim pProps As cProperties = pPropsCol.Item(Pid)
            If pProps IsNot Nothing Then
                mProject.DefaultTaskProperties = pProps
                tsbDefaultTaskPropertyClass.Text = pProps.Name
                tsbDefaultTaskPropertyClass.Tag = pProps
                If mProject.PropertiesChart.ChartDefaultTaskDurationType = eDurationType.SpanTime Then
                    SetTaskDurationTypePropertyFromCbo("Cal")
                Else
                    SetTaskDurationTypePropertyFromCbo("Work")
                End If
                SetChartDefaultTaskDuration(mProject.PropertiesChart.ChartDefaultTaskDurationUnits)
                'Applay the PropertyClass to the selected tasks in the chart
                Dim selectedCount As Integer
                ' When no tasks are selected but a band is, every task in the band and its
                ' sub-bands is added to the selection. That selection stays in place after the
                ' prompt, whatever the answer.
                If mSelectedTasks.Count = 0 Then
                    If Not mSelectedBand Is Nothing Then
                        mSelectedTasks.AddCollection(mSelectedBand.AllBandAndSubBandTasks(), False)
                    End If
                End If
                selectedCount = mSelectedTasks.Count
                If selectedCount > 0 Then
                    Dim Ans As DialogResult
                    Dim strAct As String
                    If selectedCount = 1 Then
                        strAct = "Activity"
                    Else
                        strAct = "Activities"
                    End If
                    Ans = MsgBox("Change " & selectedCount.ToString & " Selected " & strAct & " to Class:" _
                    & pProps.ID & "-" & pProps.Name _
                    & vbCrLf & vbCrLf & "Note: Completed Activities will not be changed", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                    ' MsgBox returns a MsgBoxResult. Its Yes has the same value, 6, as
                    ' DialogResult.Yes, so the comparison holds under Option Strict Off.
                    If Ans = Windows.Forms.DialogResult.Yes Then
                        mSelectedTasks.ChangeClass(pProps)
                    End If
                End If
            End If
        End If

        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' The drop-down button's Tag holds the current cProperties, so the list is rebuilt with the
    ''' same class still current. A Tag of Nothing falls through to the first-property-set default.
    ''' </summary>
    Public Sub ReloadProperties()
        Dim pP As cProperties = CType(tsbDefaultTaskPropertyClass.Tag, cProperties)
        LoadPropertiesCollectionToTSB(pP)
    End Sub

    ''' <summary>
    ''' Rebuilds the class drop-down and sets mProperties. With no argument, the project default is
    ''' reset to FirstPropertySet. With an argument, that set is used and the project default is
    ''' left unchanged.
    ''' </summary>
    Public Sub LoadPropertiesCollectionToTSB(Optional ByVal pProperties As cProperties = Nothing)
        tsbDefaultTaskPropertyClass.DropDownItems.Clear()
        Dim pPropsCol As colProperties = mProject.PropertiesCollection

        Dim pProps As cProperties
        If pProperties Is Nothing Then
            mProject.DefaultTaskProperties = mProject.PropertiesCollection.FirstPropertySet
            pProps = mProject.DefaultTaskProperties
        Else
            pProps = pProperties
        End If

        ' If no set has been chosen yet, Item(1) is used. An empty collection exits here, leaving
        ' the drop-down empty without even the "New Class" item.
        If pProps Is Nothing Then
            If mProject.PropertiesCollection.Count < 1 Then
                Exit Sub
            End If
            pProps = mProject.PropertiesCollection.Item(1)
        End If
        mProperties = pProps
        Dim PID As Integer = CInt(pProps.ID)

        For Each pProperty As cProperties In pPropsCol.PropertiesList
            Dim tsbTaskPropertyClass As New ToolStripMenuItem(pProperty.Name)
            tsbTaskPropertyClass.DisplayStyle = ToolStripItemDisplayStyle.Text
            tsbTaskPropertyClass.Tag = pProperty.ID

            tsbDefaultTaskPropertyClass.DropDownItems.Add(tsbTaskPropertyClass)
            ' For the current class, the button shows the first 10 characters of its name and
            ' stores the object in its Tag.
            If pProperty.ID = PID Then
                Dim shortName As String = Strings.Left(pProperty.Name, 10)
                tsbDefaultTaskPropertyClass.Text = shortName
                tsbDefaultTaskPropertyClass.Tag = pProperty
            End If
        Next

        'Add item for new PropertiesClass
        Dim tsbNewTaskPropertyClass As New ToolStripMenuItem("New Class")
        tsbNewTaskPropertyClass.DisplayStyle = ToolStripItemDisplayStyle.Text
        ' -1 is the value the click handler treats as a request to create a new class.
        tsbNewTaskPropertyClass.Tag = -1

        tsbDefaultTaskPropertyClass.DropDownItems.Add(tsbNewTaskPropertyClass)
    End Sub
#End Region

#Region "EditLabelCode"
    ''' <summary>
    ''' Overlays txtTaskName as a fixed 500×100 editor at the band name box's zoomed position, kept
    ''' inside pbxChart. For example, with Right at 800 and X at 400, 400 + 500 passes 800, so X
    ''' becomes 290; a negative X or Y becomes 10. The whole text is selected so typing replaces it.
    ''' </summary>
    Private Sub WBSNoteEdit(ByVal pBand As cBand)
        Dim tb As cTextBox
        tb = pBand.BandName
        txtTaskName.Text = pBand.WbsName

        Dim newLocation As New Point(CInt(tb.Location.X * mZoomScale), CInt(tb.Location.Y * mZoomScale))
        If newLocation.X + 500 > pbxChart.Right Then
            newLocation.X = pbxChart.Right - 510
        End If
        If newLocation.X < 0 Then newLocation.X = 10
        If newLocation.Y + 100 > pbxChart.Bottom Then
            newLocation.Y = pbxChart.Bottom - 110
        End If
        If newLocation.Y < 0 Then newLocation.Y = 10
        Dim newSize As New Size(500, 100)
        txtTaskName.Location = newLocation
        txtTaskName.Size = newSize
        txtTaskName.ForeColor = tb.PropertiesNote.ForeColor
        txtTaskName.BackColor = tb.PropertiesNote.BackColorRGB
        txtTaskName.Font = tb.PropertiesNote.TextFont
        txtTaskName.Visible = True
        txtTaskName.Focus()
        txtTaskName.Select(0, Len(pBand.WbsName))
        mEditingBandWBSNote = True
        tb = Nothing
    End Sub
    ''' <summary>
    ''' Uses the same layout and clamping as WBSNoteEdit, anchored to the task name box. It edits
    ''' the activity ID and sets mEditingActivityID.
    ''' </summary>
    Private Sub ActivityIDEdit(ByVal pTask As cTask)
        Dim tb As cTextBox
        tb = pTask.TaskName
        txtTaskName.Text = pTask.ActivityID

        Dim newLocation As New Point(CInt(tb.Location.X * mZoomScale), CInt(tb.Location.Y * mZoomScale))
        If newLocation.X + 500 > pbxChart.Right Then
            newLocation.X = pbxChart.Right - 510
        End If
        If newLocation.X < 0 Then newLocation.X = 10
        If newLocation.Y + 100 > pbxChart.Bottom Then
            newLocation.Y = pbxChart.Bottom - 110
        End If
        If newLocation.Y < 0 Then newLocation.Y = 10
        Dim newSize As New Size(500, 100)
        txtTaskName.Location = newLocation
        txtTaskName.Size = newSize
        txtTaskName.ForeColor = tb.PropertiesNote.ForeColor
        txtTaskName.BackColor = tb.PropertiesNote.BackColorRGB
        txtTaskName.Font = tb.PropertiesNote.TextFont
        txtTaskName.Visible = True
        txtTaskName.Focus()
        txtTaskName.Select(0, Len(pTask.ActivityID))
        mEditingActivityID = True
        tb = Nothing
    End Sub
    ''' <summary>
    ''' Uses the same layout again to edit the task's modified note, setting mEditingTaskModNote.
    ''' </summary>
    Private Sub ModNoteEdit(ByVal pTask As cTask)
        Dim tb As cTextBox
        tb = pTask.TaskName
        txtTaskName.Text = pTask.ModifiedNote

        Dim newLocation As New Point(CInt(tb.Location.X * mZoomScale), CInt(tb.Location.Y * mZoomScale))
        If newLocation.X + 500 > pbxChart.Right Then
            newLocation.X = pbxChart.Right - 510
        End If
        If newLocation.X < 0 Then newLocation.X = 10
        If newLocation.Y + 100 > pbxChart.Bottom Then
            newLocation.Y = pbxChart.Bottom - 110
        End If
        If newLocation.Y < 0 Then newLocation.Y = 10
        Dim newSize As New Size(500, 100)
        txtTaskName.Location = newLocation
        txtTaskName.Size = newSize
        txtTaskName.ForeColor = tb.PropertiesNote.ForeColor
        txtTaskName.BackColor = tb.PropertiesNote.BackColorRGB
        txtTaskName.Font = tb.PropertiesNote.TextFont
        txtTaskName.Visible = True
        txtTaskName.Focus()
        txtTaskName.Select(0, Len(pTask.ModifiedNote))
        mEditingTaskModNote = True
        tb = Nothing
    End Sub

    ''' <summary>
    ''' Rich notes open the panel and are not reopened while one is already being edited. For plain
    ''' boxes, the edit mode is chosen only when mEditingTextBox is False. Position is scaled by
    ''' mZoomScale, but size uses the box's unscaled width and height.
    ''' </summary>
    Private Sub TextBoxEdit(ByVal pTextBox As cTextBox)

        Dim tb As cTextBox = pTextBox
        If pTextBox.IsChartNoteRTF = True Then
            If mEditingRichTextBox = True Then Exit Sub
            ' The panel is shifted up by the toolbar's height so the rich text toolbar sits above
            ' the note and the editor covers the note itself.
            Dim newLocation As New Point(CInt(tb.Left * mZoomScale), CInt(tb.Top * mZoomScale - tbRichText.Height))
            pnlRichTextBox.Location = newLocation
            pnlRichTextBox.AutoSize = False
            Dim newSize As New Size(CInt(tb.Width), CInt(tb.Height + tbRichText.Height))
            pnlRichTextBox.Size = newSize
            rtbText.ForeColor = tb.ForeColor
            rtbText.BackColor = tb.BackColorRGB
            rtbText.Rtf = tb.Text
            pnlRichTextBox.Visible = True
            UpdateRichTextToolBar()
            rtbText.Focus()
            mEditingRichTextBox = True
        Else
            If mEditingTextBox = False Then
                ' A band name is edited as the name when names are shown, and as the selected
                ' band's WBS name when only WBS IDs are shown. If neither is shown, band names are
                ' switched on and the toolbars updated.
                If pTextBox.IsBandName = True Then
                    If mProject.mDisplayBandNames = True Then
                        mEditingBandName = True
                        txtTaskName.Text = tb.Text
                    Else
                        If mProject.mDisplayBandWbsID = True Then
                            mEditingBandWBSNote = True
                            txtTaskName.Text = mSelectedBand.WbsName
                        Else
                            'THIS STATE SHOULD NOT HAPPEN
                            mEditingBandName = True
                            mProject.mDisplayBandNames = True
                            txtTaskName.Text = tb.Text
                            'Update the toolbars
                            UpdateToolBars()
                        End If
                    End If
                Else
                    txtTaskName.Text = tb.Text
                    mEditingBandName = False
                End If

                ' A task name box edits the name when names are shown, and mSelectedTask's
                ' activity ID when only IDs are shown. Any box not flagged as a task name, band
                ' names included, sets mEditingTextBox.
                If pTextBox.IsTaskName = True Then
                    If mProject.mDisplayTaskNames = True Then
                        mEditingTaskName = True
                    Else
                        If mProject.mDisplayTaskActivityIDs = True Then
                            mEditingActivityID = True
                            txtTaskName.Text = mSelectedTask.ActivityID
                        Else
                            'THIS STATE SHOULD NOT HAPPEN
                            mEditingTextBox = True
                        End If
                    End If
                Else
                    mEditingTextBox = True
                End If
            End If

            'Continue with code 
            Dim newLocation As New Point(CInt(tb.Left * mZoomScale), CInt(tb.Top * mZoomScale))
            txtTaskName.Location = newLocation
            txtTaskName.AutoSize = False
            Dim newSize As New Size(CInt(tb.Width), CInt(tb.Height))
            txtTaskName.Size = newSize
            txtTaskName.ForeColor = tb.ForeColor
            txtTaskName.BackColor = tb.BackColorRGB
            txtTaskName.Font = tb.PropertiesNote.TextFont
            txtTaskName.Visible = True
            txtTaskName.Focus()
            txtTaskName.Select(0, Len(tb.Text))
        End If
        tb = Nothing
    End Sub

    ''' <summary>
    ''' Shows the rich text toolbar and sets its buttons from the formatting at the caret. Bold,
    ''' italic and underline are bit tests on the font style. Exactly one alignment button is
    ''' checked for left, center or right, and the colour button's background shows the selection
    ''' colour.
    ''' </summary>
    Private Sub UpdateRichTextToolBar()
        tbRichText.Visible = True
        If (rtbText.SelectionFont.Style And FontStyle.Bold) <> 0 Then
            tbRtfBold.Checked = True
        Else
            tbRtfBold.Checked = False
        End If
        If (rtbText.SelectionFont.Style And FontStyle.Italic) <> 0 Then
            tbRtfItalics.Checked = True
        Else
            tbRtfItalics.Checked = False
        End If
        If (rtbText.SelectionFont.Style And FontStyle.Underline) <> 0 Then
            tbRtfUnderline.Checked = True
        Else
            tbRtfUnderline.Checked = False
        End If
        Try
            If rtbText.SelectionAlignment = HorizontalAlignment.Left Then
                tbRtfLeft.Checked = True
                tbRtfCenter.Checked = False
                tbRtfRight.Checked = False
            ElseIf rtbText.SelectionAlignment = HorizontalAlignment.Center Then
                tbRtfLeft.Checked = False
                tbRtfCenter.Checked = True
                tbRtfRight.Checked = False
            ElseIf rtbText.SelectionAlignment = HorizontalAlignment.Right Then
                tbRtfLeft.Checked = False
                tbRtfCenter.Checked = False
                tbRtfRight.Checked = True
            End If
        Catch ex As NullReferenceException
            ' Mono: SelectionAlignment throws while the caret is on a wrapped line of the first
            ' paragraph (its Document.ParagraphStart reads before line 1); the buttons stay as they are.
        End Try
        tbRtfColor.BackColor = rtbText.SelectionColor

    End Sub
#End Region
End Class
