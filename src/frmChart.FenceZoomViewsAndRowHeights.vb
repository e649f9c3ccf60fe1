Imports System.Drawing.Drawing2D

Imports System.Math

Partial Public Class frmChart
	Inherits System.Windows.Forms.Form

#Region "  Variables"

	'...'and this Display Chart (the current zoom level)

#End Region

#Region "  Fence selection and zoom"

	Private Sub tsiSelectAllOutside_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiFenceSelectAllOutside.Click
		'...purpose:  selects all tasks that lie completely outside the fence

		Dim oTask As cTask
		Dim oRowTop As Integer
		Dim oXloc As Integer

		' The previous selection is always cleared, even when there is no fence and the routine
		' exits next.
		mSelectedTasks.DeSelect()
		mSelectedTasks.Clear()

		If mFenceBox Is Nothing Then Exit Sub 'no fence, no fence 

		oXloc = CType(mProject.mChartStartXOffset, Integer)
		' The Y offset is the negative of the start row's top; YLoc counts from the first row.
		oRowTop = -CType(mProject.mChartStartYoffset, Integer)

		For Each oTask In mTasks.TaskList
			With oTask
				' Only the two end points are tested, both at the task's row height, so a task
				' whose bar crosses the fence with both ends outside it is still selected. Task
				' positions are shifted by the chart start offsets so they are in the same space
				' as the fence.
				If mFenceBox.Contains(.StartDay.XStartPixels - oXloc, .YLoc - oRowTop) = False Then 'the task starts outside the fence
					If mFenceBox.Contains(.FinishDay.XEndPixels - oXloc, .YLoc - oRowTop) = False Then 'the task ends outside the fence
						.Selected = True
						mSelectedTasks.Add(oTask, False)
					End If
				End If
			End With
		Next

		'...'turn fence off
		tsbFence.Checked = False
		mFenceBox = Nothing

		' The copy is only made when at least one task was selected.
		If mSelectedTasks.Count > 0 Then
			mCopiedTasks = mSelectedTasks.Copy(mProject, mActiveBand, Nothing)
		End If

		pbxChart.Refresh()
	End Sub 'tsiSelectAllOutside_Click

	Private Sub tsiFenceZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiFenceZoom.Click
		'...purpose:  zooms the chart to the area of the fence

		Dim tDeltaX As Single
		Dim tDeltaY As Single
		Dim tScaleX As Single
		Dim tScaleY As Single
		Dim tStartDay As cCalendarDay
		Dim tEndDay As cCalendarDay
		Dim tStartRow As cChartRow
		Dim tEndRow As cChartRow
		Dim tProject As cDalreliaProject

		Dim tCleared As Boolean = False

		If mProjSpan Is Nothing Then
			Debug.Print("Cannot Zoom: mProjSpan is nothing")
			Exit Sub
		End If
		If mProjSpan.TotalSpanDays = 0 Then
			Debug.Print("Cannot Zoom: Total Span Days = 0")
			Exit Sub
		End If
		If mFenceBox Is Nothing Then
			Debug.Print("Cannot Zoom: mFenceBox is nothing")
			Exit Sub
		End If
		' A negative view number means no view has been saved yet. The current view is saved first
		' so Previous can return to the state before the zoom.
		If mCurrentViewNo < 0 Then
			SaveCurrentView()
		End If
		tProject = mProject


		' Any fence edge left unset falls back to the current chart bounds or the first and last
		' rows.
		tStartDay = mFenceBox.StartDay
		If tStartDay Is Nothing Then
			tStartDay = tProject.mChartStartDay
		End If

		tEndDay = mFenceBox.EndDay
		If tEndDay Is Nothing Then
			tEndDay = tProject.mChartEndDay
		End If

		tStartRow = mFenceBox.StartRow
		If tStartRow Is Nothing Then
			tStartRow = mChartRows.FirstRow
		End If

		tEndRow = mFenceBox.EndRow
		If tEndRow Is Nothing Then
			tEndRow = mChartRows.LastRow
		End If

		tDeltaX = tEndDay.XEndPixels - tStartDay.XStartPixels
		' Stops a zero or negative span from giving a divide by zero or a negative scale.
		If tDeltaX < 1 Then
			Debug.Print("CannotZoom: tDeltaX < 1")
			Exit Sub
		End If
		tScaleX = pbxChart.Width / tDeltaX

		tDeltaY = tEndRow.DisplayRowBottom - tStartRow.DisplayRowTop
		If tDeltaY < 1 Then
			Debug.Print("Cannot Zoom: tDeltaY < 1")
			Exit Sub
		End If
		tScaleY = pbxChart.Height / tDeltaY
		' The smaller scale is used so the whole fenced area fits in both directions. For example,
		' an 800 x 600 chart and a 400 x 200 fence give scaleX 2 and scaleY 3, so 2 is used and
		' shown as "200.0%".
		If tScaleX <= tScaleY Then 'use smallest scale
			mZoomScale = tScaleX
		Else
			mZoomScale = tScaleY
		End If

		tProject.mChartStartDay = tStartDay
		tProject.mChartStartXOffset = tProject.mChartStartDay.XStartPixels

		tProject.mChartStartRow = tStartRow
		' The Y offset is the negative of the start row's display top, while the X offset is the
		' start day's pixel position.
		tProject.mChartStartYoffset = -tProject.mChartStartRow.DisplayRowTop

		'...show the new zoom value
		tsbZoomScale.Text = Format((mZoomScale * 100), "00.0") & "%"

		' The fence is cleared once it has been used for the zoom.
		mFenceBox = Nothing

		'reset tbrChartRowHeight setting for new zoom value

		setTrackBarRowHeight(CType(mProject.mRowHeightPixels, Integer))

		pbxCalendar.Refresh()
		pbxChart.Refresh()

		' Called after the repaint so the scroll bars match the new start row and scale.
		ChartVerticalScroll()
		SaveCurrentView()

		tProject = Nothing
	End Sub 'tsiFenceZoom_Click

	Public Property ZoomScale() As Single
		Get
			Return mZoomScale
		End Get

		Set(ByVal Value As Single)
			mZoomScale = Value
			tsbZoomScale.Text = Format((Value * 100), "00.0") & "%"
		End Set
	End Property 'ZoomScale 

	Public Sub ZoomChart(ByVal pStartDay As cCalendarDay, ByVal pPixelsPerDay As Integer, ByVal pStartRow As cChartRow, ByVal pPixelsPerRow As Integer)
		If mCurrentViewNo < 0 Then
			SaveCurrentView()
		End If
		' The view takes the current zoom scale. SaveCurrentView afterwards records the resulting
		' state as the newest view.
		Dim tView As New cChartView(mProject, "", pStartDay, pPixelsPerDay, pStartRow, pPixelsPerRow, mZoomScale, mBands)
		DisplaySavedView(tView)
		SaveCurrentView()
	End Sub 'ZoomChart

#End Region

	Private Sub tsbPrintBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintZoneNew.Click
		'...purpose - stes a Print Box to be created on the chart via mouse click

		tsbPrintZoneNew.Checked = True

		'set the cursor
		Cursor = Cursors.WaitCursor

		' When a zone is already selected, the new zone is built from it.
		If mSelectedPrintZone Is Nothing Then
			mSelectedPrintZone = New cPrintZone(mProjSpan, Me)
		Else
			mSelectedPrintZone = New cPrintZone(mProjSpan, Me, mSelectedPrintZone)
		End If

		mPrintZones.Add(mSelectedPrintZone)

		'display the print zone dialogue (modeless)
		Try
			' One dialog instance is created and reused for later zones.
			If ofPrintZone Is Nothing Then
				ofPrintZone = New frmPrintZone(mProject)
			End If
			ofPrintZone.DisplayPrintZone(mSelectedPrintZone)
			ofPrintZone.Hide()
			' Adding a zone turns zone display back on, so the button and menu go back to their
			' unhidden state.
			tsbPrintZoneHide.Checked = False
			mnuChartDisplayPrintZones.Checked = False
			mProject.PropertiesChart.DisplayPrintZones = True
		Catch ex As Exception
			MsgBox("New PrintZone Error:" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
		End Try

		' Reached after the Catch as well, so an error does not leave the wait cursor showing.
		Cursor = Cursors.Default

		'refresh
		pbxChart.Refresh()

	End Sub 'tsbPrintBox_Click

	Public Sub GoToRowDay(ByVal pRow As cChartRow, ByVal pDay As cCalendarDay, Optional ByVal pPixelsPerRow As Integer = 0, Optional ByVal pPixelsPerDay As Integer = 0)
		'...purpose - handles clicks to the Calendar Date Picker Dialog

		If pRow Is Nothing Or pDay Is Nothing Then
			Exit Sub
		End If
		SetChartStartDay(pDay)
		mProject.mChartStartRow = pRow
		' A day width of 0, the default, keeps the current width.
		If pPixelsPerDay > 0 Then
			mProjSpan.ChangeDayWidth(mProject, mProject.mDisplayedCalendarZID, pPixelsPerDay)
		End If

		If Not mPrintZones Is Nothing Then 'make sure zones still match (as if they ever do?)
			mPrintZones.SnapZonesToRowSpans()
		End If

		pbxCalendar.Refresh()
		pbxChart.Refresh()
	End Sub 'GoToRowDay

	Public Sub DisplaySavedView(ByVal pView As cChartView)
		'...purpose - sets the Chart to match a saved view
		pView.SetNodesToExpandedState()

		' The row height is applied before the start row and day are set from the view.
		If pView.PixelsPerRow <> mProject.mRowHeightPixels Then
			ChangeRowHeight(pView.PixelsPerRow)
		End If

		mProject.mChartStartRow = pView.ViewStartRow
		mProject.mChartStartDay = pView.ViewStartDay

		If pView.PixelsPerDay <> CType(mProject.mDayWidthPixels, Integer) Then
			mProjSpan.ChangeDayWidth(mProject, mProject.mDisplayedCalendarZID, pView.PixelsPerDay)
		End If

		' The view's ID becomes the current position in the history, as in SaveCurrentView.
		mCurrentViewNo = CType(pView.ID, Integer)
		mZoomScale = pView.ChartScale
		tsbZoomScale.Text = Format((mZoomScale * 100), "00.0") & "%"

		If Not mPrintZones Is Nothing Then 'make sure zones still match (as if you ever do?)
			mPrintZones.SnapZonesToDayRowSpans()
		End If

		RedrawChart()

	End Sub 'DisplaySavedView

	Public Sub SaveCurrentView()
		'...purpose - saves the current view 

		Dim tView As New cChartView(mProject, "", mProject.mChartStartDay, CType(mProject.mDayWidthPixels, Integer), mProject.mChartStartRow, CType(mProject.mRowHeightPixels, Integer), mZoomScale, mBands)
		mSavedViews.Add(tView)
		mCurrentViewNo = CType(tView.ID, Integer)

		tsbViewPrevious.Enabled = True
		tsbViewNext.Enabled = False
		tsbViewDelete.Enabled = True
	End Sub

	Public Sub SaveCurrentPrintZone()
		mPrintZones.Add(mSelectedPrintZone)
	End Sub 'SaveCurrentPrintZone

	Private Sub tsbViewPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbViewPrevious.Click
		' View 0 is the oldest view. Pressing Previous there only disables the button.
		If mCurrentViewNo > 0 Then
			RestorePreviousView()
		Else
			tsbViewPrevious.Enabled = False
		End If

		' Delete stays enabled while either navigation button is enabled.
		If tsbViewPrevious.Enabled = False And tsbViewNext.Enabled = False Then
			tsbViewDelete.Enabled = False
		Else
			tsbViewDelete.Enabled = True
		End If
	End Sub 'tsbViewPrevious_Click

	Private Sub tsbViewNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbViewNext.Click
		If mCurrentViewNo < TotalSavedViews - 1 Then
			RestoreNextView()
		Else
			tsbViewNext.Enabled = False
		End If

		If tsbViewPrevious.Enabled = False And tsbViewNext.Enabled = False Then
			tsbViewDelete.Enabled = False
		Else
			tsbViewDelete.Enabled = True
		End If
	End Sub 'tsbViewNext_Click

	Public ReadOnly Property TotalPrintZones() As Integer
		Get
			Return mPrintZones.Count
		End Get
	End Property 'TotalPrintZones 

	Public ReadOnly Property TotalSavedViews() As Integer
		Get
			Return mSavedViews.Count
		End Get
	End Property 'TotalSavedViews

	Private Sub tsbViewDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbViewDelete.Click
		mSavedViews.DeleteViews()
		tsbViewPrevious.Enabled = False
		tsbViewNext.Enabled = False
		tsbViewDelete.Enabled = False
		' -1 marks an empty history, so the next zoom or fit saves the current view before
		' changing it.
		mCurrentViewNo = -1

	End Sub 'tsbViewDelete_Click

	Private Sub tsbViewFit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbViewFit.Click
		'...purpose - sets the zoom range for the chart based on the first 
		'   day loaded and the first row loaded to last day loaded and last row loaded

		Dim tDeltaX As Single
		Dim tDeltaY As Single
		Dim tWidthScale As Single 'divide value 
		Dim tHeightScale As Single 'divide value
		Dim tStartDay As cCalendarDay 'start of date range
		Dim tEndDay As cCalendarDay 'end of date range
		Dim tStartRow As cChartRow 'beginning row
		Dim tEndRow As cChartRow 'end row
		Dim tProject As cDalreliaProject

		Dim tCleared As Boolean = False

		If mProjSpan Is Nothing Then
			Debug.Print("Cannot Zoom: mProjSpan is nothing")
			Exit Sub
		End If
		If mProjSpan.TotalSpanDays = 0 Then
			Debug.Print("Cannot Zoom: Total Span Days = 0")
			Exit Sub
		End If
		If mBands.Count = 0 Then
			Debug.Print("Cannot Zoom: mBands.count = 0")
			Exit Sub
		End If

		tStartDay = mBands.SpanStartDay
		If tStartDay Is Nothing Then
			tStartDay = mProjSpan.FirstDay
		End If

		tEndDay = mBands.SpanEndDay
		If tEndDay Is Nothing Then
			tEndDay = mProjSpan.Lastday
		End If

		tStartRow = mChartRows.FirstRowWithBand
		If tStartRow Is Nothing Then
			tStartRow = mChartRows.FirstRow
		End If

		If tStartRow Is Nothing Then
			Debug.Print("Cannot Zoom: FirstRowWithBand is nothing)")
			Exit Sub
		End If
		tEndRow = mChartRows.LastRowWithTask
		If tEndRow Is Nothing Then
			tEndRow = mChartRows.LastRow
		End If
		If tEndRow Is Nothing Then
			Debug.Print("Cannot Zoom: LastRowWithBand is nothing)")
			Exit Sub
		End If

		tDeltaX = tEndDay.XEndPixels - tStartDay.XStartPixels
		If tDeltaX < 1 Then
			Debug.Print("CannotZoom: tDeltaX < 1")
			Exit Sub
		End If
		tWidthScale = pbxChart.Width / tDeltaX

		tDeltaY = tEndRow.RowBottom - tStartRow.RowTop
		If tDeltaY < 1 Then
			Debug.Print("Cannot Zoom: tDeltaY < 1")
			Exit Sub
		End If

		'...make sure we have a current saved view to return to
		If mCurrentViewNo < 0 Then
			SaveCurrentView()
		End If

		tHeightScale = pbxChart.Height / tDeltaY
		If tWidthScale <= tHeightScale Then 'use smallest scale
			mZoomScale = tWidthScale
		Else
			mZoomScale = tHeightScale
		End If

		tProject = mProject
		' Bands and rows are expanded before the start row's display top is read.
		mBands.ExpandAll()
		mChartRows.ExpandAll()
		tProject.mChartStartDay = tStartDay
		tProject.mChartStartXOffset = tProject.mChartStartDay.XStartPixels

		tProject.mChartStartRow = tStartRow
		tProject.mChartStartYoffset = -tProject.mChartStartRow.DisplayRowTop

		'...reset flags
		mFenceBox = Nothing

		'...repaint
		pbxCalendar.Refresh()
		pbxChart.Refresh()

		'...call even if not a multi-level chart will work for 1 level chart
		tsbZoomScale.Text = Format(mZoomScale * 100, "00.0") & "%"

		'reset tbrChartRowHeight setting for new zoom value
		setTrackBarRowHeight(CType(mProject.mRowHeightPixels, Integer))

		'...handles scroll bars (without this call there is a possibility the scroll bars will not update (based on user action)
		ChartVerticalScroll()
		'...allow 'unzoom'
		SaveCurrentView()

		tProject = Nothing
	End Sub 'tsbViewFit_Click

#Region "    Changing Row Heights"
	Public Sub ChangeRowHeight(ByVal pHeightPixels As Integer)
		'...purpose: set the structure compression level
		'...     : call by Ctrl+Win+pageUp
		'...     : call by changing the 'chart row height' trackbar value 

		mProject.RowHeightPixels = pHeightPixels
		setTrackBarRowHeight(pHeightPixels)
		pbxChart.Refresh()
	End Sub

	Public Sub ChangeRowHeight(ByVal pHeightInches As Single)
		'...purpose: set the structure compression level
		mProject.RowHeightPixels = pHeightInches * sPixelsYPerInch
		setTrackBarRowHeight(CType(mProject.mRowHeightPixels, Integer))
		pbxChart.Refresh()
	End Sub

	Public Sub ChangeRowHeightInchesPerRow(ByVal pInchesPerRow As Single)
		'...purpose:  Called from chart header button drop down menu
		Dim tHeight As Single

		tHeight = pInchesPerRow * sPixelsYPerInch

		' Heights under 5 pixels are ignored. For example, if sPixelsYPerInch were 96, 0.05 inch
		' gives 4.8 pixels and nothing changes.
		If tHeight < 5 Then 'arbitrary minimum
			Exit Sub
		End If
		ChangeRowHeight(CType(tHeight, Integer)) 'call 
	End Sub

	Public Sub ChangeRowsHeight()
		'...purpose:  changes the heights of the very first valid RowGroup
		'and sets all other RowGroups to the same height
		Dim tHeightInches As Single

		tHeightInches = mProject.mRowHeightInches

		' A zero height in inches is replaced with the 0.4 default.
		If tHeightInches = 0 Then
			mProject.RowHeightInches = 0.4 ' default
			tHeightInches = 0.4
		End If

		setTrackBarRowHeight(CType(tHeightInches * sPixelsYPerInch, Integer))
	End Sub

#End Region

	Private Sub setTrackBarRowHeight(ByVal pRowHeight As Integer)
		'...purpose - sets the Track Bar position based on the Row Height 
		'...keep within the trackBar width

		If pRowHeight > 0 Then
			' Inverse scale, so taller rows move the thumb lower. For example, with Maximum 100
			' and a 20 pixel row the value is 100 / 20 * 10 = 50.
			tbrChartRowHeight.Value = Max(tbrChartRowHeight.Minimum, Min(tbrChartRowHeight.Maximum, CType((tbrChartRowHeight.Maximum / pRowHeight * 10), Integer)))
		End If
	End Sub

	Private Sub tsbHighlightTaskLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbHighlightTaskLinks.Click
		' The collection flag and the shared cRelationship flag are kept in step.
		mLinks.HighlightSelectedTaskLinks = Not mLinks.HighlightSelectedTaskLinks
		If mLinks.HighlightSelectedTaskLinks Then
			tsbHighlightTaskLinks.Checked = True
			cRelationship.sHighlightSelectedTaskLinks = True
		Else
			tsbHighlightTaskLinks.Checked = False
			cRelationship.sHighlightSelectedTaskLinks = False
		End If
		pbxChart.Refresh()
	End Sub

	Private Sub cmuChartProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartProperties.Click
		Dim tDialog As New frmPropertiesChart(mProject, mProject.PropertiesChart)
		Dim tDialogResult As DialogResult

		tDialogResult = tDialog.ShowDialog()
		tDialog.Dispose()

		If tDialogResult = Windows.Forms.DialogResult.OK Then
			pbxChart.Refresh()
		End If
	End Sub

	Private Sub tsbResetTextPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTaskResetTextStartPosition.Click
		'...purpose - for a selected Band or tasks or task.Reset the Start Text Positions back to the default value
		If Not mSelectedBand Is Nothing Then
			mSelectedBand.Tasks.TextPositionReset()
		Else
			If mSelectedTasks.Count > 0 Then
				mSelectedTasks.TextPositionReset()
			Else
				If Not mSelectedTask Is Nothing Then
					mSelectedTask.TextPositionReset()
				End If
			End If
		End If
		Refresh()
	End Sub 'tsbResetTextPosition_Click

#Region "   Save Print Zone Coords on change"

	Private Sub tsbPrintZoneHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintZoneHide.Click

		Dim tButton As ToolStripButton = CType(sender, ToolStripButton)
		Dim tMenu As ToolStripMenuItem
		' A checked button means the zones are hidden, so it is always the inverse of
		' DisplayPrintZones. The menu item mirrors the button.
		If tButton.Checked Then
			mProject.PropertiesChart.DisplayPrintZones = True
			tButton.Checked = False
			tMenu = mnuChartDisplayPrintZones
			If Not tMenu Is Nothing Then
				tMenu.Checked = False
			End If
		Else
			mProject.PropertiesChart.DisplayPrintZones = False
			tButton.Checked = True
			tMenu = mnuChartDisplayPrintZones
			If Not tMenu Is Nothing Then
				tMenu.Checked = True
			End If
		End If
		pbxChartRefresh()

	End Sub 'tsbPrintZoneHide_Click

	Public Property PrintZones() As colPrintZones	'WARNING> This is NOT a memory (copied) object
		Get
			Return mPrintZones
		End Get
		Set(ByVal Value As colPrintZones)
			mPrintZones = Value
		End Set
	End Property 'PrintZones - only a reference

	Public Property SelectedPrintZone() As cPrintZone
		Get
			Return mSelectedPrintZone
		End Get
		Set(ByVal Value As cPrintZone)
			mSelectedPrintZone = Value
		End Set
	End Property 'SelectedPrintZone

#End Region

#Region "    Public TableViews Chart Menu Links (opens the associated tableView form)"

	Private Sub mnuViewTableBands_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewTableBands.Click
		Me.Cursor = Cursors.WaitCursor
		' Opened modeless, and a new form is created on every click.
		Dim t As New frmTableBands(mProject, mBands)
		t.Show()
		Me.Cursor = Cursors.Default
	End Sub

	Private Sub mnuViewTableTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewTableTasks.Click
		Me.Cursor = Cursors.WaitCursor
		Dim t As New frmTableTasks(mProject, mTasks)
		t.Show()
		Me.Cursor = Cursors.Default
	End Sub

	Private Sub mnuViewTableLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewTableLinks.Click
		Me.Cursor = Cursors.WaitCursor
		Dim t As New frmTableLinks(mProject)
		t.Show()
		Me.Cursor = Cursors.Default
	End Sub

#End Region

#Region "    Display Task Links "

	Private Sub tsbDisplayLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDisplayLinksAll.Click, tsbDisplayLinksInBand.Click, tsbDisplayLinksExitingBand.Click
		If TypeOf sender Is ToolStripButton Then
			Dim tToolStripButton As ToolStripButton
			Dim tToolTipText As String

			Cursor = Cursors.WaitCursor

			tToolStripButton = CType(sender, ToolStripButton)
			tToolTipText = tToolStripButton.Text
			' The branch is chosen by the button's Text, so it must be "All", "InBand" or
			' "ExitingBand". Any other text clears all three. The modes exclude each other, and
			' clicking the checked one turns every link display off.
			Select Case tToolTipText
				Case "All"
					If tsbDisplayLinksAll.Checked Then
						tsbDisplayLinksAll.Checked = False
						mProject.PropertiesChart.ChartShowLinksAll = False
					Else
						tsbDisplayLinksAll.Checked = True
						mProject.PropertiesChart.ChartShowLinksAll = True
					End If
					tsbDisplayLinksInBand.Checked = False
					tsbDisplayLinksExitingBand.Checked = False
					mProject.PropertiesChart.ChartShowLinksInBand = False
					mProject.PropertiesChart.ChartShowLinksExitingBand = False
				Case "InBand"
					If tsbDisplayLinksInBand.Checked Then
						tsbDisplayLinksInBand.Checked = False
						mProject.PropertiesChart.ChartShowLinksInBand = False
					Else
						tsbDisplayLinksInBand.Checked = True
						mProject.PropertiesChart.ChartShowLinksInBand = True
					End If
					tsbDisplayLinksAll.Checked = False
					tsbDisplayLinksExitingBand.Checked = False
					mProject.PropertiesChart.ChartShowLinksAll = False
					mProject.PropertiesChart.ChartShowLinksExitingBand = False
				Case "ExitingBand"
					If tsbDisplayLinksExitingBand.Checked Then
						tsbDisplayLinksExitingBand.Checked = False
						mProject.PropertiesChart.ChartShowLinksExitingBand = False
					Else
						tsbDisplayLinksExitingBand.Checked = True
						mProject.PropertiesChart.ChartShowLinksExitingBand = True
					End If
					tsbDisplayLinksAll.Checked = False
					tsbDisplayLinksInBand.Checked = False
					mProject.PropertiesChart.ChartShowLinksAll = False
					mProject.PropertiesChart.ChartShowLinksInBand = False
				Case Else 'remove all checks
					tsbDisplayLinksAll.Checked = False
					tsbDisplayLinksInBand.Checked = False
					tsbDisplayLinksExitingBand.Checked = False
					mProject.PropertiesChart.ChartShowLinksAll = False
					mProject.PropertiesChart.ChartShowLinksInBand = False
					mProject.PropertiesChart.ChartShowLinksExitingBand = False
			End Select
			Cursor = Cursors.Default

			pbxChartRefresh()
		End If
	End Sub

#End Region

End Class 'frmChart
