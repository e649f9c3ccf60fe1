Imports System.Reflection

''' <summary>
''' The chart window's menu, toolbar and context-menu items that change the project: create,
''' delete, link, copy and paste, lock, link integrity and the defaults of new activities. Each
''' item is clicked (PerformClick) on the chart of a project made in code; the context menus act
''' on what a right button press on the chart picked, as they do in the program. Message boxes
''' are answered by a timer.
''' </summary>
Public Class ChartMenuTests
    Implements IDisposable

    Private ReadOnly mProject As cDalreliaProject
    Private ReadOnly mChart As frmChart
    Private ReadOnly mPicture As PictureBox
    Private ReadOnly mBand As cBand
    Private ReadOnly mTaskA As cTask
    Private ReadOnly mTaskB As cTask
    Private ReadOnly mMessages As New List(Of String)

    Public Sub New()
        MainModule.OpenFileName = Nothing
        Dim lMain As New frmMain
        lMain.Show()
        lMain.WindowState = FormWindowState.Normal
        lMain.Size = New Size(1400, 1000)
        Application.DoEvents()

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

        mBand = mProject.Bands.FirstBand
        mTaskA = AddActivity("A", #3/9/2026#, #3/13/2026#)
        mTaskB = AddActivity("B", #3/23/2026#, #3/27/2026#)

        mProject.ChartRows.AddRows(20)
        mChart.SetChartStartDay(mProject.ProjSpan.Day(#3/2/2026#))
        mProject.mChartStartRow = mProject.ChartRows.FirstRow
        mChart.RedrawChart()
        Application.DoEvents()

        mPicture = CType(mChart.Controls.Find("pbxChart", True)(0), PictureBox)

        ' New activities: calendar span, five days.
        mChart.tsiDefaultTaskDurationTypeCal.PerformClick()
        mChart.tsiDefaultTaskDurationUnitsDays.PerformClick()
        mChart.tsbDefaultTaskDuration.SelectedItem = "5"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mChart.Dispose()
        MainModule.ofMain.Dispose()
        MainModule.ofMain = Nothing
        MainModule.CasProj = Nothing
    End Sub

    Private Function AddActivity(ByVal pName As String, ByVal pStart As Date, ByVal pFinish As Date) As cTask
        Dim lTask As New cTask(mProject, mProject.DefaultTaskProperties, 0, pName, pStart, pFinish, False)
        lTask.DurationType = eDurationType.SpanTime
        mProject.Tasks.Add(lTask, False)
        mBand.AddTaskToBandAndRow(lTask, mProject.ChartRows, True, 0, False)
        Return lTask
    End Function

    Private Function NewTasks() As List(Of cTask)
        Return mProject.Tasks.TaskList.Where(Function(t) Not t Is mTaskA AndAlso Not t Is mTaskB).ToList()
    End Function

#Region " Mouse and message boxes "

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

    ''' <summary>
    ''' A key event on the chart window, as the keyboard raises it there.
    ''' </summary>
    Private Sub Key(ByVal pEvent As String, ByVal pArgs As EventArgs)
        Dim lMethod As MethodInfo = GetType(Control).GetMethod(pEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {pArgs.GetType()}, Nothing)
        lMethod.Invoke(mChart, New Object() {pArgs})
        Application.DoEvents()
    End Sub

    Private Sub Click(ByVal pAt As Point, Optional ByVal pButton As MouseButtons = MouseButtons.Left)
        Mouse("OnMouseDown", pButton, pAt)
        Mouse("OnMouseUp", pButton, pAt)
    End Sub

    ''' <summary>
    ''' A right button press, as when the context menu of what is under the mouse opens there.
    ''' </summary>
    Private Sub RightClick(ByVal pAt As Point)
        Click(pAt, MouseButtons.Right)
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

    ''' <summary>
    ''' Clicks pItem while a timer answers every message box with the button pAnswer, keeping the
    ''' texts of the boxes it answered.
    ''' </summary>
    Private Sub ClickAnswering(ByVal pItem As ToolStripItem, ByVal pAnswer As String)
        Using lTimer As New System.Windows.Forms.Timer()
            lTimer.Interval = 100
            AddHandler lTimer.Tick, Sub() AnswerMessageBoxes(pAnswer)
            lTimer.Start()
            pItem.PerformClick()
            lTimer.Stop()
        End Using
        Application.DoEvents()
    End Sub

    Private Sub AnswerMessageBoxes(ByVal pAnswer As String)
        For Each lForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not lForm.Visible OrElse TypeOf lForm Is frmMain OrElse TypeOf lForm Is frmChart Then Continue For
            For Each lButton As Button In AllControls(lForm).OfType(Of Button)()
                If lButton.Text.Replace("&", "") = pAnswer Then
                    mMessages.Add(String.Join(" ", AllControls(lForm).Select(Function(c) c.Text)) & " " & MessageText(lForm))
                    lButton.PerformClick()
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Shared Function AllControls(ByVal pParent As Control) As IEnumerable(Of Control)
        Return pParent.Controls.Cast(Of Control)().SelectMany(Function(c) New Control() {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>
    ''' The text a message box shows: the longest string field of its form.
    ''' </summary>
    Private Shared Function MessageText(ByVal pForm As Form) As String
        Dim lText As String = pForm.Text
        For Each lField As FieldInfo In pForm.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
            If lField.FieldType Is GetType(String) Then
                Dim lValue As String = CStr(lField.GetValue(pForm))
                If lValue IsNot Nothing AndAlso lValue.Length > lText.Length Then lText = lValue
            End If
        Next
        Return lText
    End Function

    ''' <summary>
    ''' A point on the drawn line of pLink that no activity bar covers, in screen pixels of the
    ''' chart.
    ''' </summary>
    Private Function PointOnLink(ByVal pLink As cRelationship) As Point
        Dim lWidth As Integer = CInt(mPicture.Width / mChart.ZoomScale)
        Dim lHeight As Integer = CInt(mPicture.Height / mChart.ZoomScale)
        For lY As Integer = 0 To lHeight Step 2
            For lX As Integer = 0 To lWidth Step 2
                Dim lPt As New Point(lX, lY)
                If mProject.Relationships.Contains(lPt) Is pLink AndAlso mProject.Tasks.IsOverTaskBar(lPt) Is Nothing Then
                    Return New Point(CInt(lX * mChart.ZoomScale), CInt(lY * mChart.ZoomScale))
                End If
            Next
        Next
        Throw New InvalidOperationException("The link is not drawn.")
    End Function

#End Region

#Region " Create "

    <Fact>
    Public Sub CreateActivityMakesAnActivityOfTheActiveBandOnTheRowAndDayOfTheMenu()
        Dim lRow As cChartRow = RowBelow(mTaskA.ChartRow, 5)
        Click(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        RightClick(PixelAt(#4/6/2026#, lRow))

        mChart.cmuChartCreateTask.PerformClick()

        Dim lTask As cTask = NewTasks().Single()
        Assert.Equal(#4/6/2026#, lTask.Start.Date)
        Assert.Equal(#4/10/2026#, lTask.Finish.Date)
        Assert.False(lTask.Milestone)
        Assert.Same(mBand, lTask.Band)
        Assert.Same(lRow, lTask.ChartRow)
        Assert.Contains(lTask, mBand.Tasks.TaskList)
        Assert.Contains(lTask, lRow.Tasks.TaskList)
        Assert.Same(lTask, mChart.SelectedTask)

        RightClick(PixelAt(#4/20/2026#, lRow))
        mChart.cmuChartCreateMilestone.PerformClick()

        Dim lMilestone As cTask = NewTasks().Single(Function(t) Not t Is lTask)
        Assert.True(lMilestone.Milestone)
        Assert.Equal(#4/20/2026#, lMilestone.Start.Date)
        Assert.Equal(#4/20/2026#, lMilestone.Finish.Date)
    End Sub

    <Fact>
    Public Sub NoActivityIsCreatedInAUserRestrictedBandOrPastTheActivityLimit()
        Dim lRow As cChartRow = RowBelow(mTaskA.ChartRow, 5)
        Click(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        RightClick(PixelAt(#4/6/2026#, lRow))

        mBand.UserRestricted = True
        ClickAnswering(mChart.cmuChartCreateTask, "OK")
        Assert.Empty(NewTasks())
        Assert.Contains("User Restricted", mMessages.Last())

        mBand.UserRestricted = False
        Dim lLimit As Integer = MainModule.DalreliaMaximumActivities
        MainModule.DalreliaMaximumActivities = mProject.Tasks.Count
        Try
            ClickAnswering(mChart.cmuChartCreateMilestone, "OK")
        Finally
            MainModule.DalreliaMaximumActivities = lLimit
        End Try
        Assert.Empty(NewTasks())
        Assert.Contains("Maximum Activity Count", mMessages.Last())
    End Sub

    ''' <summary>
    ''' The units items show the default duration in their units, and a duration picked in the
    ''' list is read in them. A duration of part of a day gives a one-day activity.
    ''' </summary>
    <Fact>
    Public Sub TheNewActivityDurationIsPickedInTheUnitsChosenOnTheToolbar()
        mChart.tsiDefaultTaskDurationUnitsWeeks7d.PerformClick()

        Assert.Equal(eUnitsTime.Weeks7d, mProject.PropertiesChart.ChartDefaultTaskDurationUnits)
        Assert.Equal("Weeks7d", mChart.tsbDefaultTaskDurationUnits.Text)
        Assert.Equal(5.0 / 7.0, CDbl(mChart.tsbDefaultTaskDuration.Text), 2)

        mChart.tsbDefaultTaskDuration.SelectedItem = "2"
        Assert.Equal(14.0, mProject.PropertiesChart.ChartDefaultTaskDuration.Days, 6)

        Dim lRow As cChartRow = RowBelow(mTaskA.ChartRow, 5)
        Click(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        RightClick(PixelAt(#4/6/2026#, lRow))
        mChart.cmuChartCreateTask.PerformClick()
        Dim lTwoWeeks As cTask = NewTasks().Single()
        Assert.Equal(#4/19/2026#, lTwoWeeks.Finish.Date)

        mChart.tsiDefaultTaskDurationUnitsHours.PerformClick()
        Assert.Equal("336", mChart.tsbDefaultTaskDuration.Text)
        mChart.tsbDefaultTaskDuration.SelectedItem = "12"
        Assert.Equal(0.5, mProject.PropertiesChart.ChartDefaultTaskDuration.Days, 6)

        RightClick(PixelAt(#4/27/2026#, lRow))
        mChart.cmuChartCreateTask.PerformClick()
        Dim lHalfDay As cTask = NewTasks().Single(Function(t) Not t Is lTwoWeeks)
        Assert.Equal(#4/27/2026#, lHalfDay.Start.Date)
        Assert.Equal(#4/27/2026#, lHalfDay.Finish.Date)
    End Sub

    ''' <summary>
    ''' A key typed on a new chart note opens the editor on it and Enter writes the text into that
    ''' note, also after another note's edit was closed by a click on the chart.
    ''' </summary>
    <Fact>
    Public Sub TextTypedOnANewChartNoteGoesIntoThatNote()
        Dim lRow As cChartRow = RowBelow(mTaskA.ChartRow, 3)
        Dim lNewNote As Func(Of Date, cTextBox) = _
            Function(d)
                RightClick(PixelAt(d, lRow))
                mChart.cmuChartCreateChartNote.PerformClick()
                Return mProject.ChartTextBoxes.TextBoxList.Single(Function(n) n.IsSelected)
            End Function

        Dim lFirst As cTextBox = lNewNote(#3/16/2026#)
        Key("OnKeyPress", New KeyPressEventArgs("a"c))
        Click(PixelAt(#4/6/2026#, RowBelow(lRow, 4)))
        Assert.Equal("a", lFirst.Text)

        Dim lSecond As cTextBox = lNewNote(#3/30/2026#)
        Key("OnKeyPress", New KeyPressEventArgs("b"c))
        Key("OnKeyUp", New KeyEventArgs(Keys.Enter))
        Assert.Equal("b", lSecond.Text)
        Assert.Equal("a", lFirst.Text)
    End Sub

    ''' <summary>
    ''' With activity IDs shown in place of names, a key typed on a selected chart note (no
    ''' activity selected) still opens the editor on that note, and Enter writes the text into it.
    ''' </summary>
    <Fact>
    Public Sub TextTypedOnAChartNoteGoesIntoItWhenActivityIDsAreShownInsteadOfNames()
        mProject.mTaskNameQuickEdit = True
        mProject.mDisplayTaskNames = False
        mProject.mDisplayTaskActivityIDs = True
        RightClick(PixelAt(#3/16/2026#, RowBelow(mTaskA.ChartRow, 3)))
        mChart.cmuChartCreateChartNote.PerformClick()
        Dim lNote As cTextBox = mProject.ChartTextBoxes.TextBoxList.Single(Function(n) n.IsSelected)
        Assert.Null(mChart.SelectedTask)

        Key("OnKeyPress", New KeyPressEventArgs("c"c))
        Key("OnKeyUp", New KeyEventArgs(Keys.Enter))

        Assert.Equal("c", lNote.Text)
    End Sub

    ''' <summary>
    ''' Add Marker Line Note on a marker line below the last row says a note needs a row and adds
    ''' none.
    ''' </summary>
    <Fact>
    Public Sub AMarkerLineNoteIsNotAddedBelowTheLastRow()
        RightClick(PixelAt(#3/18/2026#, mBand.ChartRow))
        mChart.cmuChartCreateMarkerLine.PerformClick()
        Dim lLine As cMarkerLine = mProject.MarkerLines.MarkerLineList.Single()
        mProject.mChartStartRow = mProject.ChartRows.LastRow
        mChart.RedrawChart()
        Application.DoEvents()
        Dim lNotes As Integer = mProject.ChartTextBoxes.Count

        Dim lLineX As Single = lLine.LineDay.XStartPixels - mProject.mChartStartDay.XStartPixels
        RightClick(New Point(CInt(lLineX * mChart.ZoomScale), mPicture.Height - 10))
        Assert.Same(lLine, mChart.SelectedMarkerLine)
        ClickAnswering(mChart.cmuAddMarkerLineNote, "OK")

        Assert.Contains("valid row", mMessages.Single())
        Assert.Equal(lNotes, mProject.ChartTextBoxes.Count)
    End Sub

#End Region

#Region " Delete "

    <Fact>
    Public Sub DeleteOnTheActivityMenuRemovesTheActivityOnlyWhenTheUserAgrees()
        Click(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        RightClick(PixelAt(#3/10/2026#, mTaskA.ChartRow))

        ClickAnswering(mChart.cmuTaskDelete, "No")
        Assert.Same(mTaskA, mProject.Tasks.Item(mTaskA.ID))

        ClickAnswering(mChart.cmuTaskDelete, "Yes")
        Assert.Null(mProject.Tasks.Item(mTaskA.ID))
        Assert.DoesNotContain(mTaskA, mBand.Tasks.TaskList)
        Assert.Same(mTaskB, mProject.Tasks.Item(mTaskB.ID))
    End Sub

    <Fact>
    Public Sub DeleteOnTheBandMenuRemovesTheBandWithItsActivities()
        RightClick(PixelAt(#3/10/2026#, mBand.ChartRow))
        Assert.Same(mBand, mChart.SelectedBand)

        ClickAnswering(mChart.cmuBandDelete, "Yes")

        Assert.DoesNotContain(mBand, mProject.Bands.BandList)
        Assert.Null(mProject.Tasks.Item(mTaskA.ID))
        Assert.Null(mProject.Tasks.Item(mTaskB.ID))
    End Sub

#End Region

#Region " Link "

    ''' <summary>
    ''' Link to Successor waits for the next activity clicked; the link takes the type set on the
    ''' link type toolbar. Delete on the link menu removes it.
    ''' </summary>
    <Fact>
    Public Sub LinkToSuccessorLinksTheNextActivityClickedAndDeleteOnTheLinkMenuRemovesTheLink()
        mChart.tsbLinkSS.PerformClick()
        Assert.Equal(eRelationType.StartToStart, mProject.PropertiesChart.ChartDefaultLinkType)
        Assert.True(mChart.mnuChartLinkTypeSS.Checked)
        Assert.False(mChart.tsbLinkFS.Checked)

        Click(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        RightClick(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        mChart.cmuTaskLinkToSuccessor.PerformClick()
        Click(PixelAt(#3/25/2026#, mTaskB.ChartRow))

        Dim lLink As cRelationship = mProject.Relationships.RelationsList.Single()
        Assert.Same(mTaskA, lLink.Predecessor)
        Assert.Same(mTaskB, lLink.Successor)
        Assert.Equal(eRelationType.StartToStart, lLink.RelationShipType)

        ' The link mode ended with the link: another click makes no second link.
        Click(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        Assert.Single(mProject.Relationships.RelationsList)

        RightClick(PointOnLink(lLink))
        mChart.cmuLinkDelete.PerformClick()

        Assert.Empty(mProject.Relationships.RelationsList)
        Assert.Equal(0, mTaskB.Predecessors.Count)
    End Sub

    ''' <summary>
    ''' On a chart scrolled to a later day the link is drawn from its predecessor's finish.
    ''' </summary>
    <Fact>
    Public Sub ALinkIsDrawnFromThePredecessorOnAChartScrolledToALaterDay()
        mChart.SetChartStartDay(mProject.ProjSpan.Day(#3/9/2026#))
        mChart.RedrawChart()
        Click(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        RightClick(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        mChart.cmuTaskLinkToSuccessor.PerformClick()
        Click(PixelAt(#3/25/2026#, mTaskB.ChartRow))
        mChart.pbxChartRefresh()

        ' The topmost point of the link lies at the predecessor's finish.
        Dim lAt As Point = PointOnLink(mProject.Relationships.RelationsList.Single())
        Assert.InRange(lAt.X, PixelAt(#3/13/2026#, mTaskA.ChartRow).X, PixelAt(#3/14/2026#, mTaskA.ChartRow).X)
    End Sub

#End Region

#Region " Fence "

    ''' <summary>
    ''' A right click on a drawn fence opens the fence menu; Select All Outside then selects the
    ''' activities outside the fence, also on a chart scrolled down.
    ''' </summary>
    <Fact>
    Public Sub TheFenceMenuSelectsTheActivitiesOutsideTheFenceOnAScrolledChart()
        mProject.mChartStartRow = mProject.ChartRows.Item(mTaskA.ChartRow.ID - 1)
        mChart.pbxChartRefresh()
        Dim lHalfRow As Integer = CInt(mTaskA.ChartRow.DisplayRowHeight * mChart.ZoomScale / 2) - 2
        Dim lFrom As Point = PixelAt(#3/8/2026#, mTaskA.ChartRow)
        Dim lTo As Point = PixelAt(#3/14/2026#, mTaskA.ChartRow)
        lFrom.Y -= lHalfRow
        lTo.Y += lHalfRow

        mChart.tsbFence.PerformClick()
        Drag(lFrom, lTo)
        RightClick(PixelAt(#4/20/2026#, RowBelow(mTaskA.ChartRow, 6)))
        Assert.Same(mChart.cmuFence, mPicture.ContextMenuStrip)

        mChart.tsiFenceSelectAllOutside.PerformClick()
        Assert.False(mTaskA.Selected)
        Assert.True(mTaskB.Selected)
    End Sub

#End Region

#Region " Split "

    ''' <summary>
    ''' A started activity split at its progress, as scheduling does it, hands each of its
    ''' successor links to the remaining part with the link's own type and lag, once.
    ''' </summary>
    <Fact>
    Public Sub ASplitAtProgressHandsEachSuccessorLinkToTheRemainingPartWithItsType()
        Dim lTaskC As cTask = AddActivity("C", #3/23/2026#, #3/27/2026#)
        mProject.Relationships.CreateRelationshipBetweenTasks(mTaskA, mTaskB, eRelationType.FinishToStart, 0)
        Dim lLag As Long = mProject.Relationships.CreateRelationshipBetweenTasks(mTaskA, lTaskC, eRelationType.StartToStart, 1440).RelationshipLag
        mTaskA.MarkProgressToDate(mProject.ProjSpan.Day(#3/10/2026#))
        mTaskA.SetProgressEndDay(mProject)

        Dim lSecond As cTask = mChart.SplitPartialCompletedTask(mTaskA)

        Dim lLinks As List(Of cRelationship) = mProject.Relationships.RelationsList.Where(Function(r) r.Predecessor Is lSecond).ToList()
        Assert.Equal(2, lLinks.Count)
        Assert.Equal(eRelationType.FinishToStart, lLinks.Single(Function(r) r.Successor Is mTaskB).RelationShipType)
        Dim lToC As cRelationship = lLinks.Single(Function(r) r.Successor Is lTaskC)
        Assert.Equal(eRelationType.StartToStart, lToC.RelationShipType)
        Assert.Equal(lLag, lToC.RelationshipLag)
        Assert.Single(mProject.Relationships.RelationsList.Where(Function(r) r.Predecessor Is mTaskA))
    End Sub

#End Region

#Region " Copy and Paste "

    <Fact>
    Public Sub CopyAndCutOnTheActivityMenuPasteAtTheRowAndDayOfTheChartMenu()
        Click(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        RightClick(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        mChart.cmuTaskCopy.PerformClick()

        Dim lRow As cChartRow = RowBelow(mTaskA.ChartRow, 5)
        RightClick(PixelAt(#4/6/2026#, lRow))
        mChart.cmuChartPasteTask.PerformClick()

        Dim lCopy As cTask = NewTasks().Single()
        Assert.Equal("A", lCopy.Name)
        Assert.Equal(#4/6/2026#, lCopy.Start.Date)
        Assert.Equal(#4/10/2026#, lCopy.Finish.Date)
        Assert.Same(lRow, lCopy.ChartRow)
        Assert.Equal(#3/9/2026#, mTaskA.Start.Date)

        Click(PixelAt(#3/25/2026#, mTaskB.ChartRow))
        RightClick(PixelAt(#3/25/2026#, mTaskB.ChartRow))
        ClickAnswering(mChart.cmuTaskCut, "Yes")
        Assert.Null(mProject.Tasks.Item(mTaskB.ID))

        RightClick(PixelAt(#4/20/2026#, lRow))
        mChart.cmuChartPasteTask.PerformClick()
        Dim lCutCopy As cTask = mProject.Tasks.TaskList.Single(Function(t) t.Name = "B")
        Assert.Equal(#4/20/2026#, lCutCopy.Start.Date)
        Assert.Equal(#4/24/2026#, lCutCopy.Finish.Date)
    End Sub

    ''' <summary>
    ''' Pasted below the last row, the activity goes on the row it was copied from.
    ''' </summary>
    <Fact>
    Public Sub PastedBelowTheLastRowTheActivityKeepsItsRow()
        Dim lLast As cChartRow = mProject.ChartRows.LastRow
        Click(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        RightClick(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        mChart.cmuTaskCopy.PerformClick()
        ' Scrolled to the bottom, the chart shows space below the last row.
        With mChart.vsBarChart
            .Value = .Maximum - .LargeChange + 1
        End With

        Dim lBelow As Point = PixelAt(#4/6/2026#, lLast)
        lBelow.Y += CInt(lLast.DisplayRowHeight * 2 * mChart.ZoomScale)
        RightClick(lBelow)
        mChart.cmuChartPasteTask.PerformClick()

        Dim lCopy As cTask = NewTasks().Single()
        Assert.Equal(#4/6/2026#, lCopy.Start.Date)
        Assert.Same(mTaskA.ChartRow, lCopy.ChartRow)
        Assert.Contains(lCopy, lCopy.ChartRow.Tasks.TaskList)
    End Sub

    ''' <summary>
    ''' An activity copied on one chart pastes on the chart of another open project, and stays in its
    ''' band in the first.
    ''' </summary>
    <Fact>
    Public Sub AnActivityCopiedInOneProjectPastesIntoAnother()
        Click(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        RightClick(PixelAt(#3/10/2026#, mTaskA.ChartRow))
        mChart.cmuTaskCopy.PerformClick()

        MainModule.ofMain.CreateNewProject(#3/2/2026#, #6/30/2026#)
        Application.DoEvents()
        Dim lOther As frmChart = CType(MainModule.ofMain.ActiveMdiChild, frmChart)
        Try
            Dim lProject As cDalreliaProject = lOther.Project
            Dim lRow As cChartRow = lProject.ChartRows.LastRow
            Dim lDay As cCalendarDay = lProject.ProjSpan.Day(#4/6/2026#)
            Dim lAt As New Point(CInt(((lDay.XStartPixels + lDay.XEndPixels) / 2.0F - lProject.mChartStartDay.XStartPixels) * lOther.ZoomScale), _
                                 CInt(((lRow.DisplayRowTop + lRow.DisplayRowBottom) / 2.0F - lProject.mChartStartRow.DisplayRowTop) * lOther.ZoomScale))
            lOther.pbxChart_MouseDown(Nothing, New MouseEventArgs(MouseButtons.Right, 1, lAt.X, lAt.Y, 0))
            lOther.cmuChartPasteTask.PerformClick()

            Dim lCopy As cTask = lProject.Tasks.TaskList.Single()
            Assert.Equal("A", lCopy.Name)
            Assert.Equal(#4/6/2026#, lCopy.Start.Date)
            Assert.Equal(#3/9/2026#, mTaskA.Start.Date)
            Assert.Contains(mTaskA, mBand.Tasks.TaskList)
        Finally
            lOther.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' An activity cloned into another project takes the row index of the row it goes on there,
    ''' also when rows were inserted above it on its own chart.
    ''' </summary>
    <Fact>
    Public Sub AnActivityClonedIntoAnotherProjectTakesTheIndexOfItsRowThere()
        RightClick(PixelAt(#3/2/2026#, mTaskA.ChartRow))
        mChart.cmuChartInsertRow2.PerformClick()
        Dim lOther As New cDalreliaProject(#3/2/2026#, #6/30/2026#)

        Dim lClone As cTask = mTaskA.Clone(lOther)

        Assert.Same(lOther.ChartRows(mTaskA.ChartRow.ID), lClone.ChartRow)
        Assert.Equal(CInt(lClone.ChartRow.ID), lClone.TaskRow)
    End Sub

    ''' <summary>
    ''' An activity cloned into a project whose span starts earlier takes that project's days, and
    ''' keeps its own days on its own chart.
    ''' </summary>
    <Fact>
    Public Sub AnActivityClonedIntoAnotherProjectKeepsItsOwnDays()
        Dim lOther As New cDalreliaProject(#2/2/2026#, #6/30/2026#)

        Dim lClone As cTask = mTaskA.Clone(lOther)

        Assert.Same(lOther.ProjSpan.Day(#3/9/2026#), lClone.StartDay)
        Assert.Same(lOther.ProjSpan.Day(#3/13/2026#), lClone.FinishDay)
        Assert.Same(mProject.ProjSpan.Day(#3/9/2026#), mTaskA.StartDay)
        Assert.Same(mProject.ProjSpan.Day(#3/13/2026#), mTaskA.FinishDay)
    End Sub

    ''' <summary>
    ''' An activity cloned into another project has its class there on the class calendar copied
    ''' into that project.
    ''' </summary>
    <Fact>
    Public Sub AnActivityClonedIntoAnotherProjectHasItsClassOnACalendarOfThatProject()
        Dim lOther As New cDalreliaProject(#3/2/2026#, #6/30/2026#)

        Dim lClone As cTask = mTaskA.Clone(lOther)

        Dim lCalendar As cCalendar = lOther.ProjSpan.Calendars.ItemGUIDof(mTaskA.Properties.ClassCalendar.gID)
        Assert.NotNull(lCalendar)
        Assert.Same(lCalendar, lClone.Properties.ClassCalendar)
    End Sub

    ''' <summary>
    ''' Copied or cloned to a given row that the other project lacks, the activity goes on that
    ''' row once the rows are added there.
    ''' </summary>
    <Fact>
    Public Sub AnActivityCopiedToANewRowOfAnotherProjectGoesOnThatRow()
        Dim lRowNumber As Long = mProject.ChartRows.Count + 3
        Dim lNewRow As New cChartRow(mProject, mProject.ChartRows) With {.ID = lRowNumber}
        Dim lOther As New cDalreliaProject(#3/2/2026#, #6/30/2026#)
        Using lMapping As New frmPasteToDifferentProject(mProject, lOther, mProject.Tasks)
            Dim lCopy As cTask = mTaskA.Copy(lOther, Nothing, lNewRow, 0, lMapping)
            Assert.Same(lOther.ChartRows.ItemWithRowNumberOf(lRowNumber), lCopy.ChartRow)
        End Using

        Dim lCloneTo As New cDalreliaProject(#3/2/2026#, #6/30/2026#)
        Dim lClone As cTask = mTaskA.Clone(lCloneTo, Nothing, lNewRow, 0)
        Assert.Same(lCloneTo.ChartRows.ItemWithRowNumberOf(lRowNumber), lClone.ChartRow)
    End Sub

    ''' <summary>
    ''' Pasted to another project with its class mapped to a class of that project, the activity
    ''' takes that class, whose calendar stays as it was.
    ''' </summary>
    <Fact>
    Public Sub AClassMappedOnPasteToAnotherProjectKeepsItsCalendar()
        Dim lOther As New cDalreliaProject(#3/2/2026#, #6/30/2026#)
        Dim lClass As cProperties = lOther.DefaultTaskProperties
        Dim lCalendar As cCalendar = lClass.ClassCalendar
        Using lMapping As New frmPasteToDifferentProject(mProject, lOther, mProject.Tasks)
            lMapping.Show()
            lMapping.dgvPasteClasses.Rows(0).Cells("ToClass").Value = "Project:" & lOther.ID.ToString & "-" & lClass.Name
            lMapping.Close()

            Dim lCopy As cTask = mTaskA.Copy(lOther, Nothing, Nothing, 0, lMapping)

            Assert.Same(lClass, lCopy.Properties)
        End Using
        Assert.Same(lCalendar, lClass.ClassCalendar)
    End Sub

    <Fact>
    Public Sub CopyOnTheBandMenuPastesTheBandWithItsActivities()
        RightClick(PixelAt(#3/10/2026#, mBand.ChartRow))
        Assert.Same(mBand, mChart.SelectedBand)
        mChart.cmuBandCopy.PerformClick()

        RightClick(PixelAt(#4/6/2026#, RowBelow(mTaskB.ChartRow, 5)))
        mChart.cmuChartPasteBand.PerformClick()

        Assert.Equal(2, mProject.Bands.Count)
        Dim lPasted As cBand = mProject.Bands.BandList.Single(Function(b) Not b Is mBand)
        Assert.Equal(New String() {"A", "B"}, lPasted.Tasks.TaskList.Select(Function(t) t.Name).OrderBy(Function(n) n).ToArray())
        Assert.Equal(#4/6/2026#, lPasted.SpanStart.Date)
        Assert.Equal(4, mProject.Tasks.Count)
    End Sub

    ''' <summary>
    ''' A new rich note, whose text holds no whole line yet, is copied on its menu and pasted at the
    ''' row and day of the chart menu as a second rich note.
    ''' </summary>
    <Fact>
    Public Sub ANewRichNoteCopiedOnItsMenuPastesAsASecondRichNote()
        Dim lRow As cChartRow = RowBelow(mTaskA.ChartRow, 3)
        RightClick(PixelAt(#3/16/2026#, lRow))
        mChart.cmuChartCreateRichNote.PerformClick()
        Dim lNote As cTextBox = mProject.ChartTextBoxes.TextBoxList.Single(Function(n) n.IsSelected)

        mChart.cmuTextBoxCopy.PerformClick()
        RightClick(PixelAt(#4/6/2026#, RowBelow(lRow, 4)))
        mChart.cmuChartPasteNote.PerformClick()

        Dim lPasted As cTextBox = mProject.ChartTextBoxes.TextBoxList.Single(Function(n) Not n Is lNote)
        Assert.True(lPasted.IsChartNoteRTF)
    End Sub

    ''' <summary>
    ''' The text of a rich note is read as written: a lowercase-letter page number format, escaped
    ''' braces and backslash, the double quote keywords, and a bold word closed by its group before plain text.
    ''' </summary>
    <Fact>
    Public Sub ARichNoteKeepsEscapedCharactersQuotesAndABoldWordBeforePlainText()
        Dim lText As New cRichText("{\rtf1\pgnlcltr {\b bold} plain \{x\} a\\b \ldblquote q\rdblquote\par}")

        Assert.Equal(1, lText.RtfLines.Count)
        Dim lBlocks = lText.RtfLines.FirstLine.RtfBlocks.Cast(Of DalreliaRTF.rtfBlock)().ToList()
        Assert.Equal("bold plain {x} a\b ""q""", String.Concat(lBlocks.Select(Function(b) b.Text)))
        Assert.Equal("bold", lBlocks.Where(Function(b) b.CharProp.Bold).Single().Text)
    End Sub

#End Region

#Region " Lock and Movement "

    <Fact>
    Public Sub LockActivityKeepsTheSelectedActivityInPlaceUntilItIsUnlocked()
        Dim lRow As cChartRow = mTaskA.ChartRow
        Click(PixelAt(#3/10/2026#, lRow))
        RightClick(PixelAt(#3/10/2026#, lRow))
        mChart.cmuTaskMovementLockTask.PerformClick()
        Assert.True(mTaskA.Frozen)
        Assert.False(mTaskB.Frozen)

        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/12/2026#, lRow))
        Assert.Equal(#3/9/2026#, mTaskA.Start.Date)

        mChart.tsbLock.PerformClick()
        Assert.False(mTaskA.Frozen)
        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/12/2026#, lRow))
        Assert.Equal(#3/11/2026#, mTaskA.Start.Date)
    End Sub

    ''' <summary>
    ''' With no activity selected the lock button locks the selected band and its activities.
    ''' </summary>
    <Fact>
    Public Sub TheLockButtonLocksTheSelectedBandWhenNoActivityIsSelected()
        Click(PixelAt(#3/10/2026#, mBand.ChartRow))
        Assert.Same(mBand, mChart.SelectedBand)

        mChart.tsbLock.PerformClick()

        Assert.True(mBand.Frozen)
        Assert.True(mTaskA.Frozen)
        Assert.True(mTaskB.Frozen)
    End Sub

    ''' <summary>
    ''' Lock Activities with Progress is the reverse of Allow Started Activity to Move: both flip
    ''' one setting, and a started activity moves only while it is allowed.
    ''' </summary>
    <Fact>
    Public Sub LockActivitiesWithProgressIsTheReverseOfAllowStartedActivitiesToMove()
        mTaskA.ActualStart = #3/9/2026#
        Dim lRow As cChartRow = mTaskA.ChartRow

        mChart.cmuTaskMovementLockTasksWithProgress.PerformClick()
        Assert.True(mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved)
        Assert.True(mChart.tsbAllowStartedTaskMove.Checked)
        Assert.True(mChart.mnuAllowStartedTaskMove.Checked)
        Assert.False(mChart.cmuChartTaskMovementLockTasksWithProgress.Checked)
        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/12/2026#, lRow))
        Assert.Equal(#3/11/2026#, mTaskA.Start.Date)

        mChart.mnuAllowStartedTaskMove.PerformClick()
        Assert.False(mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved)
        Assert.True(mChart.cmuTaskMovementLockTasksWithProgress.Checked)
        Drag(PixelAt(#3/12/2026#, lRow), PixelAt(#3/16/2026#, lRow))
        Assert.Equal(#3/11/2026#, mTaskA.Start.Date)
    End Sub

    ''' <summary>
    ''' An undo given only the activities keeps a dragged band's move on the undo list, so Undo on
    ''' the Edit menu still moves the band back.
    ''' </summary>
    <Fact>
    Public Sub AnUndoGivenOnlyTheActivitiesKeepsABandMoveForUndoOnTheEditMenu()
        Dim lRow As cChartRow = mBand.ChartRow
        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/10/2026#, RowBelow(lRow, 3)))
        Assert.Equal(lRow.ID + 3, mBand.ChartRow.ID)

        mChart.mUndoList.Undo(mProject.Tasks, Nothing)
        Assert.Equal(1, mChart.mUndoList.Count)

        MainModule.ofMain.mnuEditUndo.PerformClick()
        Assert.Same(lRow, mBand.ChartRow)
    End Sub

    ''' <summary>
    ''' A locked milestone shows the lock mark on the milestone, and nowhere else on the chart.
    ''' </summary>
    <Fact>
    Public Sub ALockedMilestoneShowsItsLockMarkOnTheMilestone()
        Dim lMilestone As New cTask(mProject, mProject.DefaultTaskProperties, 0, "M", #3/18/2026#, #3/18/2026#, True)
        mProject.Tasks.Add(lMilestone, False)
        mBand.AddTaskToBandAndRow(lMilestone, mProject.ChartRows, True, 0, False)
        Dim lOpen As Bitmap = ChartImage()
        lMilestone.Frozen = True
        Dim lLocked As Bitmap = ChartImage()

        Dim lMark As Rectangle = lMilestone.TaskSelectionRectangle
        lMark.Inflate(lMark.Width, lMark.Height)
        lMark = New Rectangle(CInt(lMark.X * mChart.ZoomScale), CInt(lMark.Y * mChart.ZoomScale), CInt(lMark.Width * mChart.ZoomScale), CInt(lMark.Height * mChart.ZoomScale))
        Dim lOnMilestone As Integer = 0
        Dim lElsewhere As Integer = 0
        For lX As Integer = 0 To lOpen.Width - 1
            For lY As Integer = 0 To lOpen.Height - 1
                If lOpen.GetPixel(lX, lY) <> lLocked.GetPixel(lX, lY) Then
                    If lMark.Contains(lX, lY) Then lOnMilestone += 1 Else lElsewhere += 1
                End If
            Next
        Next
        Assert.True(lOnMilestone > 0)
        Assert.Equal(0, lElsewhere)
    End Sub

    ''' <summary>
    ''' The chart as its paint draws it.
    ''' </summary>
    Private Function ChartImage() As Bitmap
        Dim lImage As New Bitmap(mPicture.Width, mPicture.Height)
        Using lGraphics As Graphics = Graphics.FromImage(lImage)
            Dim lMethod As MethodInfo = GetType(Control).GetMethod("OnPaint", BindingFlags.NonPublic Or BindingFlags.Instance)
            lMethod.Invoke(mPicture, New Object() {New PaintEventArgs(lGraphics, mPicture.ClientRectangle)})
        End Using
        Return lImage
    End Function

#End Region

#Region " Integrity "

    ''' <summary>
    ''' Maintain Succ Integrity on the activity menu, the Chart menu and the toolbar switch one
    ''' setting: while it is on, a predecessor dragged into its successor pushes the successor.
    ''' </summary>
    <Fact>
    Public Sub MaintainSuccessorIntegrityMakesADraggedPredecessorPushItsSuccessor()
        mProject.Relationships.CreateRelationshipBetweenTasks(mTaskA, mTaskB, eRelationType.FinishToStart, 0)
        Dim lRow As cChartRow = mTaskA.ChartRow

        Click(PixelAt(#3/10/2026#, lRow))
        RightClick(PixelAt(#3/10/2026#, lRow))
        mChart.cmuTaskMovementMaintainSuccIntegrity.PerformClick()
        Assert.True(mProject.sChartMaintainSuccessorIntegrity)
        Assert.True(mChart.tsbMaintainSuccIntegrity.Checked)
        Assert.True(mChart.mnuChartMaintainIntegritySuccessors.Checked)
        Assert.True(mChart.cmuChartTaskMovementMaintainSuccIntegrity.Checked)

        Drag(PixelAt(#3/10/2026#, lRow), PixelAt(#3/24/2026#, lRow))
        Assert.Equal(#3/27/2026#, mTaskA.Finish.Date)
        Assert.True(mTaskB.Start.Date > mTaskA.Finish.Date)
        Dim lPushedStart As Date = mTaskB.Start.Date

        mChart.tsbMaintainSuccIntegrity.PerformClick()
        Assert.False(mProject.sChartMaintainSuccessorIntegrity)
        Assert.False(mChart.cmuTaskMovementMaintainSuccIntegrity.Checked)
        Drag(PixelAt(#3/24/2026#, lRow), PixelAt(#4/7/2026#, lRow))
        Assert.Equal(lPushedStart, mTaskB.Start.Date)
    End Sub

#End Region

#Region " Band Check-Out "

    ''' <summary>
    ''' Check Out reloads the project last saved; when that file is gone the load says so and the
    ''' chart keeps its project.
    ''' </summary>
    <Fact>
    Public Sub CheckOutWithTheLastProjectFileGoneKeepsTheChartOnItsProject()
        Dim lLastFileName As String = Dalrelia.My.MySettingsProperty.Settings.DalreLiaProjectLastFileName
        Dalrelia.My.MySettingsProperty.Settings.DalreLiaProjectLastFileName = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".cdb")
        Try
            mProject.sProjectRequireCheckoutCheckin = True
            RightClick(PixelAt(#3/10/2026#, mBand.ChartRow))
            Assert.True(mChart.cmuBandCheckout.Available)

            ClickAnswering(mChart.cmuBandCheckout, "OK")

            Assert.Contains("Not Found", mMessages.Single())
            Assert.Same(mProject, mChart.Project)
            Assert.Same(mTaskA, mProject.Tasks.Item(mTaskA.ID))
        Finally
            Dalrelia.My.MySettingsProperty.Settings.DalreLiaProjectLastFileName = lLastFileName
        End Try
    End Sub

#End Region

#Region " Display "

    ''' <summary>
    ''' A display item of the View menu flips its setting and its button on the shown tool strip
    ''' takes the same check, whichever other strip is hidden.
    ''' </summary>
    <Fact>
    Public Sub ViewMenuDisplayItemsGiveTheirToolbarButtonsTheSameCheck()
        mChart.tsChartRows.Visible = False
        mChart.tsBands.Visible = True
        mChart.tsTaskView.Visible = True
        Application.DoEvents()

        mChart.mnuViewChartBandNumber.PerformClick()
        Assert.Equal(mProject.mDisplayBandNumbers, mChart.tsbBandDisplayNumbers.Checked)
        mChart.mnuViewChartBandWbsID.PerformClick()
        Assert.Equal(mProject.mDisplayBandWbsID, mChart.tsbBandDisplayWbsId.Checked)
        mChart.mnuViewChartActivityName.PerformClick()
        Assert.Equal(mProject.mDisplayTaskNames, mChart.tsbTaskDisplayNames.Checked)
        mChart.mnuViewChartActivityID.PerformClick()
        Assert.Equal(mProject.mDisplayTaskActivityIDs, mChart.tsbTaskDisplayActivityID.Checked)

        mChart.tsChartRows.Visible = True
        mChart.tsBands.Visible = False
        Application.DoEvents()
        mChart.mnuViewChartRowBandNames.PerformClick()
        Assert.Equal(mProject.PropertiesChart.DisplayBandNamesOnRows, mChart.tsbDisplayBandNamesOnRows.Checked)
    End Sub

    ''' <summary>
    ''' A toolbar toggle and its Chart and View menu twins flip one setting and show one check.
    ''' The max band sub-level combo of the chart menu sets the level as the toolbar's items do.
    ''' </summary>
    <Fact>
    Public Sub TwinDisplayItemsFlipOneSettingAndShowTheSameCheck()
        Dim lWeekLines As Boolean = mProject.PropertiesChart.DisplayWeekLines

        mChart.tsbDrawWeekLines.PerformClick()
        Assert.Equal(Not lWeekLines, mProject.PropertiesChart.DisplayWeekLines)
        Assert.Equal(Not lWeekLines, mChart.mnuChartDisplayWeekLines.Checked)
        Assert.Equal(Not lWeekLines, mChart.mnuViewChartCalendarLinesWeek.Checked)

        mChart.mnuChartDisplayWeekLines.PerformClick()
        Assert.Equal(lWeekLines, mProject.PropertiesChart.DisplayWeekLines)
        Assert.Equal(lWeekLines, mChart.tsbDrawWeekLines.Checked)

        mChart.cmuChartDisplayMaxBandSubLevel.SelectedIndex = 3
        Assert.Equal(3, mProject.mDisplayBandMaxSubLevel)
        mChart.cmuBandDisplayMaxBandSubLevel.SelectedIndex = 0
        Assert.Equal(100, mProject.mDisplayBandMaxSubLevel)
    End Sub

#End Region

#Region " Band Check-Out and Go To "

    ''' <summary>
    ''' With check-out required, Checkout Band on the band menu checks the band out in the saved
    ''' file; the band menu then offers Checkin Band, which writes the renamed band back. The
    ''' toolbar's Out and In do the same for the band picked in the active band list.
    ''' </summary>
    <Fact>
    Public Sub CheckOutOnTheBandMenuOffersCheckInThatSavesTheRenamedBand()
        Dim lLastFileName As String = Dalrelia.My.MySettingsProperty.Settings.DalreLiaProjectLastFileName
        Dim lFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".cdb")
        sDalreliaUser = New cUserForProject(eUserRoles.EditAll)
        Try
            mProject.sProjectRequireCheckoutCheckin = True
            mProject.mOpenedFileName = lFile
            MainModule.ofMain.SaveProject(mProject)
            RightClick(PixelAt(#3/10/2026#, mBand.ChartRow))
            ClickAnswering(mChart.cmuBandCheckout, "OK")

            Dim lBand As cBand = mChart.Project.Bands.FirstBand
            Assert.True(lBand.CheckedOut)
            Assert.True(mChart.cmuBandCheckin.Available)
            lBand.Name = "Renamed"
            ClickAnswering(mChart.cmuBandCheckin, "OK")
            mChart.tsCboActiveBand.SelectedItem = mChart.Project.Bands.FirstBand
            ClickAnswering(mChart.tsbBandCheckOut, "OK")
            Assert.True(mChart.Project.Bands.FirstBand.CheckedOut)
            ClickAnswering(mChart.tsbBandCheckIn, "OK")

            Dim lSaved As New cDalreliaProject
            Assert.True(lSaved.LoadProject(lFile, lSaved))
            Assert.Equal("Renamed", lSaved.Bands.FirstBand.Name)
            Assert.False(lSaved.Bands.FirstBand.CheckedOut)
            Assert.Empty(mMessages)
        Finally
            sDalreliaUser = Nothing
            Dalrelia.My.MySettingsProperty.Settings.DalreLiaProjectLastFileName = lLastFileName
            File.Delete(lFile)
        End Try
    End Sub

    ''' <summary>
    ''' An activity and the band given another class in the checked-out band, and a band made with
    ''' that class in the checked-out copy, keep that class in the saved file after Checkin Band.
    ''' </summary>
    <Fact>
    Public Sub CheckInSavesTheClassesGivenInTheCheckedOutBand()
        Dim lLastFileName As String = Dalrelia.My.MySettingsProperty.Settings.DalreLiaProjectLastFileName
        Dim lFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".cdb")
        sDalreliaUser = New cUserForProject(eUserRoles.EditAll)
        Try
            Dim lSiteClass As cProperties = mProject.Properties.Clone(mProject)
            lSiteClass.Name = "Site Work"
            mProject.PropertiesCollection.Add(lSiteClass)
            mProject.sProjectRequireCheckoutCheckin = True
            mProject.mOpenedFileName = lFile
            MainModule.ofMain.SaveProject(mProject)
            RightClick(PixelAt(#3/10/2026#, mBand.ChartRow))
            ClickAnswering(mChart.cmuBandCheckout, "OK")

            Dim lCheckedOut As cDalreliaProject = mChart.Project
            lCheckedOut.Tasks.ItemGUID(mTaskA.globalID).Properties = lCheckedOut.PropertiesCollection.ItemNameof("Site Work")
            lCheckedOut.Bands.Item(mBand.globalID).Properties = lCheckedOut.PropertiesCollection.ItemNameof("Site Work")
            mChart.CreateBandOnRow(5)
            Dim lMade As cBand = lCheckedOut.Bands.BandList.Single(Function(b) b.globalID <> mBand.globalID)
            lMade.Properties = lCheckedOut.PropertiesCollection.ItemNameof("Site Work")
            ClickAnswering(mChart.cmuBandCheckin, "OK")

            Dim lSaved As New cDalreliaProject
            Assert.True(lSaved.LoadProject(lFile, lSaved))
            Assert.Equal("Site Work", lSaved.Tasks.ItemGUID(mTaskA.globalID).Properties.Name)
            Assert.Equal(mProject.Properties.Name, lSaved.Tasks.ItemGUID(mTaskB.globalID).Properties.Name)
            Assert.Equal("Site Work", lSaved.Bands.Item(mBand.globalID).Properties.Name)
            Assert.Equal("Site Work", lSaved.Bands.Item(lMade.globalID).Properties.Name)
            Assert.Empty(mMessages)
        Finally
            sDalreliaUser = Nothing
            Dalrelia.My.MySettingsProperty.Settings.DalreLiaProjectLastFileName = lLastFileName
            File.Delete(lFile)
        End Try
    End Sub

    ''' <summary>
    ''' The active band list takes every band, also two whose name and number run together into
    ''' the same text ("D1" numbered 1 and "D" numbered 11).
    ''' </summary>
    <Fact>
    Public Sub TheActiveBandListTakesBandsWhoseNameAndNumberRunTogetherAlike()
        Dim lLast As cBand = mBand
        Dim lRow As Integer = CInt(mTaskA.ChartRow.ID)
        Do Until lLast.ID.ToString = "1" & mBand.ID.ToString
            lRow += 1
            mChart.CreateBandOnRow(lRow)
            lLast = mProject.Bands.BandList.OrderBy(Function(b) b.ID).Last()
        Loop
        mBand.Name = "D1"
        lLast.Name = "D"

        mChart.UpdateActiveBand(lLast, True)

        Assert.Equal(mProject.Bands.Count, mChart.tsCboActiveBand.Items.Count)
        Assert.Contains(mBand, mChart.tsCboActiveBand.Items.Cast(Of cBand)())
        Assert.Same(lLast, mChart.tsCboActiveBand.SelectedItem)
    End Sub

    ''' <summary>
    ''' View > Go To Activity # shows the activity selected, in the status strip and repainted,
    ''' whether it is on screen or scrolled away.
    ''' </summary>
    <Fact>
    Public Sub GoToActivityShowsTheActivitySelectedOnScreenOrScrolledAway()
        GoToActivityNumber(mTaskB.ID)
        Assert.True(mTaskB.Selected)
        Assert.Equal(mTaskB.ID.ToString, mChart.sslTaskID.Text)

        mChart.SetChartStartDay(mProject.ProjSpan.Day(#5/4/2026#))
        mChart.RedrawChart()
        Application.DoEvents()
        Assert.False(mTaskA.Drawn)
        GoToActivityNumber(mTaskA.ID)
        Assert.True(mTaskA.Drawn)
        Assert.Equal(mTaskA.ID.ToString, mChart.sslTaskID.Text)
    End Sub

    ''' <summary>
    ''' Clicks View > Go To Activity # while a timer types pID into the dialog and presses GO.
    ''' </summary>
    Private Sub GoToActivityNumber(ByVal pID As Long)
        Using lTimer As New System.Windows.Forms.Timer()
            lTimer.Interval = 100
            AddHandler lTimer.Tick,
                Sub()
                    For Each lForm As frmGotoActivity In Application.OpenForms.OfType(Of frmGotoActivity)().Where(Function(f) f.Visible).ToList()
                        lForm.txtTaskID.Text = pID.ToString
                        lForm.btnGo.PerformClick()
                    Next
                End Sub
            lTimer.Start()
            mChart.mnuViewGoToActivity.PerformClick()
            lTimer.Stop()
        End Using
        Application.DoEvents()
    End Sub

#End Region

End Class
