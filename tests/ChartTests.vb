Imports System.Reflection

''' <summary>
''' The chart window (frmChart) on a project with one band and two activities: clicks select
''' what is under the mouse, and a drag moves activities through the chart's own mouse handlers,
''' with the locks and movement rules the drag goes through. The mouse is simulated on the chart's
''' picture box at pixel positions computed from the project's days and rows.
''' </summary>
Public Class ChartTests
    Implements IDisposable

    Private ReadOnly mProject As cDalreliaProject
    Private ReadOnly mChart As frmChart
    Private ReadOnly mPicture As PictureBox
    Private ReadOnly mTaskA As cTask
    Private ReadOnly mTaskB As cTask

    Public Sub New()
        MainModule.OpenFileName = Nothing
        Dim lMain As New frmMain
        lMain.Show()
        lMain.WindowState = FormWindowState.Normal
        lMain.Size = New Size(1400, 1000)
        Application.DoEvents()

        ' File > New as the main window does it: a project and its chart window.
        lMain.CreateNewProject(#3/2/2026#, #6/30/2026#)
        Application.DoEvents()
        mChart = CType(lMain.ActiveMdiChild, frmChart)
        mProject = mChart.Project
        mChart.WindowState = FormWindowState.Normal
        mChart.Size = New Size(1200, 800)
        Application.DoEvents()

        mProject.PropertiesChart.ChartSnapsWorkdays = False
        mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved = False
        mProject.mMoveLockDay = False
        mProject.mMoveLockRow = False
        mProject.sProjectRequireCheckoutCheckin = False
        mProject.sChartMaintainPredecessorIntegrity = False
        mProject.sChartMaintainSuccessorIntegrity = False

        Dim lBand As cBand = mProject.Bands.FirstBand
        mTaskA = AddActivity(lBand, "A", #3/9/2026#, #3/13/2026#)
        mTaskB = AddActivity(lBand, "B", #3/23/2026#, #3/27/2026#)

        ' Empty rows below the activities to drag them onto.
        mProject.ChartRows.AddRows(20)
        mChart.SetChartStartDay(mProject.ProjSpan.Day(#3/2/2026#))
        mProject.mChartStartRow = mProject.ChartRows.FirstRow
        mChart.RedrawChart()
        Application.DoEvents()

        mPicture = CType(mChart.Controls.Find("pbxChart", True)(0), PictureBox)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mChart.Dispose()
        MainModule.ofMain.Dispose()
        MainModule.ofMain = Nothing
        MainModule.CasProj = Nothing
    End Sub

    Private Function AddActivity(ByVal pBand As cBand, ByVal pName As String, ByVal pStart As Date, ByVal pFinish As Date) As cTask
        Dim lTask As New cTask(mProject, mProject.DefaultTaskProperties, 0, pName, pStart, pFinish, False)
        lTask.DurationType = eDurationType.SpanTime
        mProject.Tasks.Add(lTask, False)
        pBand.AddTaskToBandAndRow(lTask, mProject.ChartRows, True, 0, False)
        Return lTask
    End Function

#Region " Mouse "

    ''' <summary>
    ''' Screen pixel on the chart at the middle of a day and of a row, in the units the chart is
    ''' painted in (days from the chart start day, rows from the chart start row) times the zoom.
    ''' </summary>
    Private Function PixelAt(ByVal pDate As Date, ByVal pRow As cChartRow) As Point
        Dim lDay As cCalendarDay = mProject.ProjSpan.Day(pDate)
        Dim lX As Single = (lDay.XStartPixels + lDay.XEndPixels) / 2.0F - mProject.mChartStartDay.XStartPixels
        Dim lY As Single = (pRow.DisplayRowTop + pRow.DisplayRowBottom) / 2.0F - mProject.mChartStartRow.DisplayRowTop
        Return New Point(CInt(lX * mChart.ZoomScale), CInt(lY * mChart.ZoomScale))
    End Function

    Private Sub Mouse(ByVal pEvent As String, ByVal pButton As MouseButtons, ByVal pAt As Point)
        Dim lMethod As MethodInfo = GetType(Control).GetMethod(pEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {GetType(MouseEventArgs)}, Nothing)
        lMethod.Invoke(mPicture, New Object() {New MouseEventArgs(pButton, 1, pAt.X, pAt.Y, 0)})
        Application.DoEvents()
    End Sub

    Private Sub Click(ByVal pAt As Point)
        Mouse("OnMouseDown", MouseButtons.Left, pAt)
        Mouse("OnMouseUp", MouseButtons.Left, pAt)
    End Sub

    Private Sub Drag(ByVal pFrom As Point, ByVal pTo As Point)
        Mouse("OnMouseDown", MouseButtons.Left, pFrom)
        Mouse("OnMouseMove", MouseButtons.Left, New Point((pFrom.X + pTo.X) \ 2, (pFrom.Y + pTo.Y) \ 2))
        Mouse("OnMouseMove", MouseButtons.Left, pTo)
        Mouse("OnMouseUp", MouseButtons.Left, pTo)
    End Sub

    Private Function RowBelow(ByVal pRow As cChartRow, ByVal pRows As Integer) As cChartRow
        Return mProject.ChartRows.Item(pRow.ID + pRows)
    End Function

#End Region

    <Fact>
    Public Sub AClickSelectsTheActivityUnderTheMouseAndAClickOnEmptyChartClearsIt()
        Click(PixelAt(#3/11/2026#, mTaskA.ChartRow))

        Assert.Same(mTaskA, mChart.SelectedTask)
        Assert.True(mTaskA.Selected)
        Assert.False(mTaskB.Selected)
        Assert.Equal(1, mChart.SelectedTasks.Count)

        Click(PixelAt(#3/11/2026#, RowBelow(mTaskA.ChartRow, 6)))

        Assert.Null(mChart.SelectedTask)
        Assert.False(mTaskA.Selected)
        Assert.Equal(0, mChart.SelectedTasks.Count)
    End Sub

    <Fact>
    Public Sub ShiftClicksAddToTheSelectionAndASecondShiftClickTakesAnActivityOut()
        Click(PixelAt(#3/11/2026#, mTaskA.ChartRow))
        mChart.mChartShiftKeyDown = True
        Click(PixelAt(#3/25/2026#, mTaskB.ChartRow))

        Assert.True(mTaskA.Selected)
        Assert.True(mTaskB.Selected)
        Assert.Equal(2, mChart.SelectedTasks.Count)

        Click(PixelAt(#3/11/2026#, mTaskA.ChartRow))
        mChart.mChartShiftKeyDown = False

        Assert.False(mTaskA.Selected)
        Assert.True(mTaskB.Selected)
        Assert.Equal(1, mChart.SelectedTasks.Count)
    End Sub

    <Fact>
    Public Sub DraggingAnActivityMovesItsDatesAndRowAndTheProjectRecordsThem()
        Dim lRow As cChartRow = mTaskA.ChartRow
        Dim lDuration As Long = mTaskA.Duration

        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/17/2026#, RowBelow(lRow, 2)))

        Dim lRecorded As cTask = mProject.Tasks.Item(mTaskA.ID)
        Assert.Equal(#3/16/2026#, lRecorded.Start.Date)
        Assert.Equal(#3/20/2026#, lRecorded.Finish.Date)
        Assert.Equal(lDuration, lRecorded.Duration)
        Assert.Equal(lRow.ID + 2, lRecorded.ChartRow.ID)
        Assert.Equal(#3/23/2026#, mTaskB.Start.Date)
        ' One drag is one undo step.
        Assert.Equal(1, mChart.mUndoList.Count)
    End Sub

    <Fact>
    Public Sub TheDayLockKeepsTheDatesAndTheRowLockKeepsTheRow()
        Dim lRow As cChartRow = mTaskA.ChartRow

        mProject.mMoveLockDay = True
        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/17/2026#, RowBelow(lRow, 2)))

        Assert.Equal(#3/9/2026#, mTaskA.Start.Date)
        Assert.Equal(lRow.ID + 2, mTaskA.ChartRow.ID)

        mProject.mMoveLockDay = False
        mProject.mMoveLockRow = True
        Dim lLockedRow As cChartRow = mTaskA.ChartRow
        mChart.pbxChartRefresh()
        Drag(PixelAt(#3/10/2026#, lLockedRow), PixelAt(#3/12/2026#, RowBelow(lLockedRow, 3)))

        Assert.Equal(#3/11/2026#, mTaskA.Start.Date)
        Assert.Equal(lLockedRow.ID, mTaskA.ChartRow.ID)
    End Sub

    <Fact>
    Public Sub AFrozenActivityDoesNotMove()
        mTaskA.Frozen = True
        Dim lRow As cChartRow = mTaskA.ChartRow

        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/17/2026#, lRow))

        Assert.Equal(#3/9/2026#, mTaskA.Start.Date)
        Assert.Equal(#3/13/2026#, mTaskA.Finish.Date)
        Assert.Equal(0, mChart.mUndoList.Count)
    End Sub

    <Fact>
    Public Sub AStartedActivityMovesOnlyWhenTheChartAllowsStartedActivitiesToMove()
        mTaskA.ActualStart = #3/9/2026#
        Dim lRow As cChartRow = mTaskA.ChartRow

        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/12/2026#, lRow))
        Assert.Equal(#3/9/2026#, mTaskA.Start.Date)

        mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved = True
        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/12/2026#, lRow))
        Assert.Equal(#3/11/2026#, mTaskA.Start.Date)
    End Sub

    ''' <summary>
    ''' Undo and Redo given the bands alone stop at a drag's activity entry and keep it for a call
    ''' given the activities.
    ''' </summary>
    <Fact>
    Public Sub AnUndoOrRedoGivenOnlyTheBandsKeepsTheActivityEntryOfADrag()
        Dim lRow As cChartRow = mTaskA.ChartRow
        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/17/2026#, lRow))

        mChart.mUndoList.Undo(Nothing, mProject.Bands)
        Assert.Equal(1, mChart.mUndoList.Count)
        mChart.mUndoList.Undo(mProject.Tasks, mProject.Bands)
        Assert.Equal(#3/9/2026#, mTaskA.Start.Date)

        mChart.mUndoList.Redo(Nothing, mProject.Bands)
        Assert.Equal(1, mChart.mUndoList.RedoCount)
        mChart.mUndoList.Redo(mProject.Tasks, mProject.Bands)
        Assert.Equal(#3/16/2026#, mTaskA.Start.Date)
    End Sub

    <Fact>
    Public Sub ADragAfterAnUndoLeavesNothingToRedo()
        Dim lRow As cChartRow = mTaskA.ChartRow
        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/17/2026#, lRow))
        mChart.mUndoList.Undo(mProject.Tasks, mProject.Bands)
        mChart.RedrawChart()

        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/12/2026#, lRow))
        Assert.Equal(#3/11/2026#, mTaskA.Start.Date)
        Assert.Equal(0, mChart.mUndoList.RedoCount)

        mChart.mUndoList.Redo(mProject.Tasks, mProject.Bands)
        Assert.Equal(#3/11/2026#, mTaskA.Start.Date)
    End Sub

    ''' <summary>
    ''' The calendar strip paints before the chart: zoomed out, it lays its month names out over the
    ''' chart width of the new zoom, not over the width of the last chart paint.
    ''' </summary>
    <Fact>
    Public Sub AZoomOutLaysTheCalendarStripOutOverTheNewChartWidth()
        Dim lCalendar As PictureBox = CType(mChart.Controls.Find("pbxCalendar", True)(0), PictureBox)
        Dim lWidthAtCalendarPaint As Integer = 0
        AddHandler lCalendar.Paint, Sub() lWidthAtCalendarPaint = mProject.mChartZoomWidth

        mChart.tsiZoomScale50.PerformClick()

        Assert.Equal(mPicture.ClientRectangle.Width * 2, lWidthAtCalendarPaint)
    End Sub

#Region " Work time and the status strip "

    ''' <summary>
    ''' A work-time activity moves by work days: dragged a week on, across a weekend, it starts a
    ''' week later, where the mouse took it.
    ''' </summary>
    <Fact>
    Public Sub AWorkTimeActivityDraggedAcrossAWeekendFollowsTheMouse()
        mTaskA.DurationType = eDurationType.WorkTime
        Dim lRow As cChartRow = mTaskA.ChartRow

        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/17/2026#, lRow))

        Assert.Equal(#3/16/2026#, mTaskA.Start.Date)
        Assert.Equal(#3/20/2026#, mTaskA.Finish.Date)
    End Sub

    ''' <summary>
    ''' Dragging the finish handle shows the new duration in the selected activity's strip.
    ''' </summary>
    <Fact>
    Public Sub DraggingTheFinishShowsTheNewDurationInTheStatusStrip()
        Dim lRow As cChartRow = mTaskA.ChartRow
        Dim lFinish As Point = PixelAt(#3/13/2026#, lRow)
        lFinish.X += CInt(mProject.mDayWidthPixels * mChart.ZoomScale / 2)
        Click(PixelAt(#3/11/2026#, lRow))
        Assert.Equal("5", mChart.sslTaskDuration.Text)

        Drag(lFinish, PixelAt(#3/19/2026#, lRow))

        Assert.Equal(#3/19/2026#, mTaskA.Finish.Date)
        Assert.Equal("11", mChart.sslTaskDuration.Text)
    End Sub

#End Region

#Region " Band rows and the resources window "

    ''' <summary>
    ''' The band rows are painted with the chart's band row colour and its transparency from the
    ''' start, as a properties save paints them.
    ''' </summary>
    <Fact>
    Public Sub BandRowsStartWithTheTransparencyAPropertiesSaveGivesThem()
        Dim lColor As Color = mProject.PropertiesChart.BandLineBackgroundColor
        Assert.True(lColor.A < 255)
        Assert.Equal(lColor.ToArgb, mProject.ChartRows.FirstRow.BandLineBrush.Color.ToArgb)

        mProject.Properties.UpdatePensAndBrushes()
        Assert.Equal(lColor.ToArgb, mProject.ChartRows.FirstRow.BandLineBrush.Color.ToArgb)
    End Sub

    ''' <summary>
    ''' An open resources window edits the activity clicked on the chart after it was opened.
    ''' </summary>
    <Fact>
    Public Sub AnOpenResourcesWindowEditsTheActivityClickedNext()
        Dim lCrew As New cResource(mProject)
        lCrew.Name = "Crew"
        mProject.Resources.Add(lCrew, 1, "")
        Dim lOnB As New cResourceAssignment(lCrew, mTaskB, eWorkType.WorkAmountFromDuration, 0, eFixedWorkAmountUnits.WorkAmountHours, 3)
        mTaskB.ResourceAssignments.Add(lOnB)
        lCrew.ResourceAssignments.Add(lOnB)
        Dim lEnabled As Boolean = MainModule.sFeatureResoursesEnabled
        MainModule.sFeatureResoursesEnabled = True

        Click(PixelAt(#3/11/2026#, mTaskA.ChartRow))
        mChart.mnuEditResources.PerformClick()
        Application.DoEvents()
        Dim lWindow As frmResourcesEdit = CType(GetType(frmChart).GetField("ofResourcesEdit", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(mChart), frmResourcesEdit)
        lWindow.tvwResources.SelectedNode = lWindow.tvwResources.Nodes(0)
        Assert.Equal(" ", lWindow.txtSelectedAssignmentQtyAssigned.Text)

        Click(PixelAt(#3/25/2026#, mTaskB.ChartRow))
        Assert.Equal("3", lWindow.txtSelectedAssignmentQtyAssigned.Text)
        Assert.Contains("Activity:" & mTaskB.ID & "-", lWindow.Text)
        Assert.True(lWindow.tvwResources.Nodes(0).Checked)

        lWindow.Close()
        MainModule.sFeatureResoursesEnabled = lEnabled
    End Sub

#End Region

#Region " Critical path and tool strip layout "

    ''' <summary>
    ''' Calculate &amp; Display Critical Activities marks a chain of linked activities critical and a
    ''' loose activity, with float to the project end, not.
    ''' </summary>
    <Fact>
    Public Sub TheCriticalPathButtonMarksTheLinkedChainAndNotTheLooseActivity()
        Dim lBand As cBand = mProject.Bands.FirstBand
        Dim lTaskC As cTask = AddActivity(lBand, "C", #4/6/2026#, #4/10/2026#)
        Dim lLoose As cTask = AddActivity(lBand, "D", #3/9/2026#, #3/13/2026#)
        mProject.Relationships.CreateRelationshipBetweenTasks(mTaskA, mTaskB, eRelationType.FinishToStart, 0)
        mProject.Relationships.CreateRelationshipBetweenTasks(mTaskB, lTaskC, eRelationType.FinishToStart, 0)

        mChart.tsbDisplayCriticalTasks.PerformClick()

        Assert.True(mTaskA.Critical And mTaskB.Critical And lTaskC.Critical)
        Assert.False(lLoose.Critical)
    End Sub

    ''' <summary>
    ''' The Critical Path and Activity Filters strips of a new chart lie inside the top tool strip
    ''' panel, not below it behind the chart.
    ''' </summary>
    <Fact>
    Public Sub TheCriticalPathAndFilterStripsOfANewChartLieInsideTheTopPanel()
        For Each lStrip As ToolStrip In New ToolStrip() {mChart.tsCriticalPath, mChart.tsTaskFilters}
            Assert.True(lStrip.Visible)
            Assert.True(lStrip.Bottom <= mChart.tscChart.TopToolStripPanel.Height, lStrip.Name & " bottom " & lStrip.Bottom)
        Next
    End Sub

    ''' <summary>
    ''' View &gt; Toolbars: two strips hidden, Save Settings, both shown again, Load Settings: the
    ''' strips are back in their saved panels, rows and order, and the two stay hidden.
    ''' </summary>
    <Fact>
    Public Sub LoadSettingsGivesBackTheSavedToolStripLayout()
        mChart.tsTaskView.Visible = False
        mChart.tsLinkView.Visible = False
        Dim lSaved As String = ToolStripRows()
        MainModule.ofMain.SaveUserToolbarSettings(mProject)
        mChart.tsTaskView.Visible = True
        mChart.tsLinkView.Visible = True

        MainModule.ofMain.LoadToolBarSettings(mProject)

        Assert.Equal(lSaved, ToolStripRows())
        Assert.False(mChart.tsTaskView.Visible Or mChart.tsLinkView.Visible)
    End Sub

    ''' <summary>
    ''' With a default project folder set, as an import leaves it, Load Settings reads the layout
    ''' Save Settings wrote there, with no message.
    ''' </summary>
    <Fact>
    Public Sub LoadSettingsReadsTheLayoutSavedWhileADefaultProjectFolderIsSet()
        Dim lFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "DalreliaProjects" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(lFolder)
        Dim lDefaultPath As String = Dalrelia.My.MySettingsProperty.Settings.DalreliaProjectDefaultPath
        Dalrelia.My.MySettingsProperty.Settings.DalreliaProjectDefaultPath = lFolder
        Try
            mChart.tsTaskView.Visible = False
            Dim lSaved As String = ToolStripRows()
            Dim lMessages As List(Of String) = AnsweringMessageBoxes(
                Sub()
                    MainModule.ofMain.SaveUserToolbarSettings(mProject)
                    mChart.tsTaskView.Visible = True
                    MainModule.ofMain.LoadToolBarSettings(mProject)
                End Sub)

            Assert.Empty(lMessages)
            Assert.Equal(lSaved, ToolStripRows())
        Finally
            Dalrelia.My.MySettingsProperty.Settings.DalreliaProjectDefaultPath = lDefaultPath
            IO.Directory.Delete(lFolder, True)
        End Try
    End Sub

    ''' <summary>
    ''' The visible strips of the chart's tool strip panels, row by row, left to right, with their
    ''' sizes, and the width of the chart area the side panels leave.
    ''' </summary>
    Private Function ToolStripRows() As String
        Dim lRows As New List(Of String)
        For Each lPanel As ToolStripPanel In New ToolStripPanel() {mChart.tscChart.TopToolStripPanel, mChart.tscChart.LeftToolStripPanel, mChart.tscChart.RightToolStripPanel}
            For Each lRow As ToolStripPanelRow In lPanel.Rows
                Dim lStrips = lRow.Controls.Where(Function(pStrip) pStrip.Visible).OrderBy(Function(pStrip) If(lPanel.Orientation = Orientation.Horizontal, pStrip.Left, pStrip.Top))
                If lStrips.Any Then lRows.Add(lPanel.Dock.ToString & ":" & String.Join(",", lStrips.Select(Function(pStrip) pStrip.Name & " " & pStrip.Size.ToString)))
            Next
        Next
        Return String.Join(" | ", lRows) & " | " & mChart.tscChart.ContentPanel.Width
    End Function

#End Region

#Region " Rich note lines "

    ''' <summary>
    ''' A rich note line of one block whose font could not be made (its family lacks the style
    ''' asked for) is drawn in the previous line's font.
    ''' </summary>
    <Fact>
    Public Sub AOneBlockRichNoteLineWhoseFontCouldNotBeMadeIsDrawnInThePreviousLinesFont()
        Dim lFirst As New cRichTextLine
        lFirst.AddBlock(RichBlock("Pour", True))
        Dim lSecond As New cRichTextLine
        lSecond.AddBlock(RichBlock("slab", False))

        Using lBitmap As New Bitmap(300, 80), lG As Graphics = Graphics.FromImage(lBitmap)
            lG.Clear(Color.White)
            Dim lArea As New Rectangle(0, 0, 300, 80)
            lFirst.Draw(lG, 0, 0, lArea, Nothing)
            lSecond.Draw(lG, 0, 40, lArea, lFirst)

            Assert.True(HasInk(lBitmap, New Rectangle(0, 40, 300, 40)))
        End Using
    End Sub

    ''' <summary>
    ''' A rich note block whose font could not be made is drawn after the blocks before it in the
    ''' largest font of its line.
    ''' </summary>
    <Fact>
    Public Sub ARichNoteBlockWhoseFontCouldNotBeMadeIsDrawnInTheLinesLargestFont()
        Dim lLine As New cRichTextLine
        lLine.AddBlock(RichBlock("then", True))
        lLine.AddBlock(RichBlock("cure", False))

        Using lBitmap As New Bitmap(300, 40), lG As Graphics = Graphics.FromImage(lBitmap)
            lG.Clear(Color.White)
            lLine.Draw(lG, 0, 0, New Rectangle(0, 0, 300, 40), Nothing)

            Dim lThen As Integer = CInt(lG.MeasureString("then", CType(lLine.RtfBlocks.Peek, DalreliaRTF.rtfBlock).Format.TextFont).Width)
            Assert.True(HasInk(lBitmap, New Rectangle(lThen + 2, 0, 300 - lThen - 2, 40)))
        End Using
    End Sub

    Private Shared Function RichBlock(ByVal pText As String, ByVal pFontMade As Boolean) As DalreliaRTF.rtfBlock
        Dim lBlock As New DalreliaRTF.rtfBlock
        lBlock.Text = pText
        lBlock.Format = New cRichTextFormat(0, "DejaVu Sans", 12)
        ' As when the font cannot be made: the format keeps no font.
        If Not pFontMade Then GetType(cRichTextFormat).GetField("mTextFont", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(lBlock.Format, Nothing)
        lBlock.RtfColor = New cRichTextColor(0, 0, 0)
        Return lBlock
    End Function

    Private Shared Function HasInk(ByVal pBitmap As Bitmap, ByVal pArea As Rectangle) As Boolean
        For lX As Integer = pArea.Left To pArea.Right - 1
            For lY As Integer = pArea.Top To pArea.Bottom - 1
                If pBitmap.GetPixel(lX, lY).GetBrightness() < 0.5F Then Return True
            Next
        Next
        Return False
    End Function

#End Region

#Region " Fence "

    ''' <summary>
    ''' A fence drawn up and to the left stays anchored where the drag started when it is hit-tested
    ''' during the drag, so the next mouse move still spans it from the start to the mouse.
    ''' </summary>
    <Fact>
    Public Sub AFenceHitTestedDuringAnUpLeftDragStaysAnchoredWhereTheDragStarted()
        Dim lRow As cChartRow = mTaskA.ChartRow
        Dim lStart As Point = PixelAt(#3/20/2026#, RowBelow(lRow, 8))
        Dim lMiddle As Point = PixelAt(#3/16/2026#, RowBelow(lRow, 5))
        Dim lEnd As Point = PixelAt(#3/12/2026#, RowBelow(lRow, 3))
        Dim lZoom As Single = mChart.ZoomScale
        mChart.tsbFence.PerformClick()

        Mouse("OnMouseDown", MouseButtons.Left, lStart)
        Mouse("OnMouseMove", MouseButtons.Left, lMiddle)
        Dim lFence As cFenceBox = CType(GetType(frmChart).GetField("mFenceBox", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(mChart), cFenceBox)
        Assert.True(lFence.Contains(CInt((lStart.X + lMiddle.X) / 2 / lZoom), CInt((lStart.Y + lMiddle.Y) / 2 / lZoom)))
        Mouse("OnMouseMove", MouseButtons.Left, lEnd)
        Mouse("OnMouseUp", MouseButtons.Left, lEnd)

        Dim lStartX As Integer = CInt(lStart.X / lZoom)
        Dim lStartY As Integer = CInt(lStart.Y / lZoom)
        Assert.Equal(New Rectangle(lStartX, lStartY, CInt(lEnd.X / lZoom) - lStartX, CInt(lEnd.Y / lZoom) - lStartY), lFence.FenceBox)
    End Sub

#End Region

#Region " Bands "

    ''' <summary>
    ''' The first band collection of a project counts its bands into the project's band total.
    ''' </summary>
    <Fact>
    Public Sub ANewBandAddedToTheProjectBandCollectionCountsOnceInTheBandTotal()
        Dim lProject As New cDalreliaProject
        Dim lBands As New colBands(lProject, lProject.Properties)

        lBands.Add(New cBand("Second", mProject, mProject.Properties, mProject.ProjSpan.Day(#3/9/2026#)))

        Assert.Equal(1L, lProject.sTotalBands)
    End Sub

    <Fact>
    Public Sub ASubBandCollectionLoadedBackFindsItsParentBandInTheProjectBands()
        Dim lParent As cBand = mProject.Bands.FirstBand
        Dim lLoaded As New colBands(mProject, mProject.Properties)
        Using lStream As New MemoryStream
            Assert.True(lParent.SubBands.Save(New BinaryWriter(lStream)))
            lStream.Position = 0
            Assert.True(lLoaded.Load(mProject, New BinaryReader(lStream)))
        End Using

        lLoaded.ResetCollectionsAfterLoad(mProject, mProject.ChartRows, mProject.Bands, mProject.Tasks, mProject.PropertiesCollection, mProject.UsersForProject)

        Assert.Same(lParent, lLoaded.ParentBand)
    End Sub

    ''' <summary>
    ''' A saved copy of a band puts its activities' dates back on the band it was copied from, and
    ''' a collection without that band leaves it alone.
    ''' </summary>
    <Fact>
    Public Sub UndoWithASavedBandCopyRestoresItsSourceBandAndSkipsACollectionWithoutIt()
        Dim lBand As cBand = mProject.Bands.FirstBand
        Dim lSaved As cBand = lBand.Copy(mProject)
        mTaskA.Start = #3/16/2026#
        mTaskA.Finish = #3/20/2026#

        lBand.SubBands.Undo(lSaved)
        Assert.Equal(#3/16/2026#, mTaskA.Start.Date)

        mProject.Bands.Undo(lSaved)
        Assert.Equal(#3/9/2026#, mTaskA.Start.Date)
        Assert.Equal(#3/13/2026#, mTaskA.Finish.Date)
    End Sub

#End Region

End Class
