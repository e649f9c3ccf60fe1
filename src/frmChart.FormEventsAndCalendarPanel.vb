' Partial of the chart form that drives the calendar strip above the chart and several form-wide
' behaviours. It saves the toolbar layout, keeps the two split containers and both scroll bars in
' step with the project's view state, and sets the day-width scale. It also scrolls the visible
' start day while skipping hidden days, toggles hidden weekdays and holidays, and edits a day's
' holiday or workday status from the calendar context menu. The view state lives on mProject
' (start day, day width, displayed calendar ZID) and mProjSpan. Calendar must bind mProjSpan
' before painting or scrolling can do anything, and the load flags make the event handlers return
' early until loading is done.
Option Explicit On
Option Strict Off
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Image

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

#Region "Class Variables"
    '-------Class Variables------------


    ' --- Project Calendar Variables ---

    Private f As String

#End Region

    '---------------------Form Level Toolstrip Panel Layout Functions----------------------

    Public Sub SaveToolStripPanelLayouts()
        ' Walks the rows of the top, left and right toolstrip panels in that order and records
        ' each visible ToolStrip with its panel, a 1-based row number and an order key. The bottom
        ' panel is not visited.
        Dim ctlItem As Control
        Dim RowNumber As Integer = 0
        Dim DisplayOrder As Integer = 0
        Try
            ' The toolbar collection is cleared before it is refilled, so the saved layout
            ' reflects only the strips that are visible in this pass.
            Dim ToolbarsTouched As colToolBars = mProject.PropertiesChart.PropertiesToolBars.ToolBars
            Dim ToolbarPanel As ToolStrip
            ToolbarsTouched.Clear()    'These are clearer of the collection and settings
            Dim ToolbarPanelRow As ToolStripPanelRow
            'Save the Top Toolstrip 
            For Each ToolbarPanelRow In tscChart.TopToolStripPanel.Rows
                ' Display order restarts in every row, while RowNumber counts the rows of the
                ' current panel.
                DisplayOrder = 0
                RowNumber += 1
                For Each ctlItem In ToolbarPanelRow.Controls
                    If TypeOf ctlItem Is ToolStrip Then
                        ToolbarPanel = ctlItem
                        If ToolbarPanel.Visible = True Then
                            DisplayOrder += 1
                            ' The order key counts down from 99. With three visible strips in a
                            ' row they get 99, 98 and 97. Hidden strips do not use up a number.
                            ToolbarsTouched.Add(New cToolBar(ToolbarPanel, DalreliaGeneral.eToolStripPanelLocation.Top, RowNumber, 100 - DisplayOrder))
                        End If
                    End If
                Next
            Next
            ' Row numbering restarts for each panel, so the first left row and the first top row
            ' are both row 1.
            RowNumber = 0
            For Each ToolbarPanelRow In tscChart.LeftToolStripPanel.Rows
                RowNumber += 1
                DisplayOrder = 0
                For Each ctlItem In ToolbarPanelRow.Controls
                    If TypeOf ctlItem Is ToolStrip Then
                        ToolbarPanel = ctlItem
                        If ToolbarPanel.Visible = True Then
                            DisplayOrder += 1
                            With ToolbarPanel
                                ToolbarsTouched.Add(New cToolBar(ToolbarPanel, DalreliaGeneral.eToolStripPanelLocation.Left, RowNumber, 100 - DisplayOrder))
                            End With
                        End If
                    End If
                Next
            Next
            RowNumber = 0
            For Each ToolbarPanelRow In tscChart.RightToolStripPanel.Rows
                RowNumber += 1
                DisplayOrder = 0
                For Each ctlItem In ToolbarPanelRow.Controls
                    If TypeOf ctlItem Is ToolStrip Then
                        ToolbarPanel = ctlItem
                        If ToolbarPanel.Visible = True Then
                            DisplayOrder += 1
                            ToolbarsTouched.Add(New cToolBar(ToolbarPanel, DalreliaGeneral.eToolStripPanelLocation.Right, RowNumber, 100 - DisplayOrder))
                        End If
                    End If
                Next
            Next
            ToolbarsTouched = Nothing
            ' Persists the rebuilt toolbar collection through the chart properties.
            mProject.PropertiesChart.PropertiesToolBars.SaveProperties("")
        Catch exErr As Exception
            ' Any exception ends the save part-way. The collection may already be cleared or half
            ' refilled, and the only report is this debug line.
            System.Diagnostics.Debug.Print("Error Saving ToolStrip Panel Layouts - {0}", exErr.Message)
        End Try
    End Sub

#Region "Form Level Events"

    ''' <summary>
    ''' Exposes bFormLoaded, which the paint, mouse and resize handlers here check before doing any
    ''' work.
    ''' </summary>
    Public Property FormLoaded() As Boolean
        Get
            Return bFormLoaded
        End Get
        Set(ByVal value As Boolean)
            bFormLoaded = value
        End Set
    End Property

    Private Sub frmDalreliaTSPD_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If Not bFormLoaded Then Exit Sub
        If mProjSpan Is Nothing Then Exit Sub

    End Sub

    ''' <summary>
    ''' Both picture boxes repaint on a form resize, but only once bChartLoaded is set.
    ''' </summary>
    Private Sub frmDalreliaTSPD_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If Not bChartLoaded Then Exit Sub
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Moves vsBarChart to the display row number of the first visible chart row. If no start or
    ''' end row is set yet, the first and last chart rows are used.
    ''' </summary>
    Private Sub ChartVerticalScroll()
        Dim sBar As VScrollBar

        If Not bChartLoaded Then Exit Sub
        If mChartRows.Count = 0 Then Exit Sub
        If mProject.mChartStartRow Is Nothing Then mProject.mChartStartRow = mChartRows.FirstRow
        If mProject.mChartEndRow Is Nothing Then mProject.mChartEndRow = mChartRows.LastRow

        sBar = vsBarChart
        'detect start of scroll down for task row
        bUpdatingVerticalScroll = True
        ' Maximum is raised before Value is assigned because a ScrollBar rejects a Value above its
        ' Maximum. For example, start row 120 with Maximum 100 first lifts Maximum to 120. A row
        ' below Minimum snaps the bar to Minimum.
        If sBar.Value <> mProject.mChartStartRow.DisplayRowNumber Then
            If mProject.mChartStartRow.DisplayRowNumber > sBar.Maximum Then
                sBar.Maximum = mProject.mChartStartRow.DisplayRowNumber
            End If

            If mProject.mChartStartRow.DisplayRowNumber < sBar.Minimum Then
                sBar.Value = sBar.Minimum
            Else
                sBar.Value = mProject.mChartStartRow.DisplayRowNumber
            End If
        End If

        ' After positioning, the range is reset to 1 through the display row number of the last
        ' chart row.
        If sBar.Minimum <> 1 Then sBar.Minimum = 1
        If sBar.Maximum <> mChartRows.LastRow.DisplayRowNumber Then sBar.Maximum = mChartRows.LastRow.DisplayRowNumber

        sBar.Visible = True
        bUpdatingVerticalScroll = False
        sBar = Nothing
    End Sub


    ''' <summary>
    ''' Sets hsBarChart to span 1 through the day count of the project span, with Value at the start
    ''' day's SpanDays. SpanDays must fall in that range, because the bar rejects any Value outside
    ''' it.
    ''' </summary>
    Public Sub ChartHorizontalScroll()

        Dim sBar As HScrollBar
        If Not bChartLoaded Then Exit Sub
        ' bChartLoaded stays False for the duration, so any handler here that checks it, such as
        ' resize or vertical sync, returns at once.
        bChartLoaded = False 'MakeSure the reintered Chart scroll event does not moveit again

        sBar = hsBarChart
        sBar.Minimum = 1
        sBar.Maximum = mProjSpan.Days.Count
        sBar.Value = mProject.mChartStartDay.SpanDays
        sBar.Visible = True
        sBar = Nothing
        bChartLoaded = True
    End Sub

#End Region
#Region "Form Level Calendar Functions"


    ''' <summary>
    ''' Focusing the calendar makes this form's project the active one in the main form when a
    ''' different project is active.
    ''' </summary>
    Private Sub pbxCalendar_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxCalendar.GotFocus
        If MainModule.CasProj.ID <> mProject.ID Then
            MainModule.ofMain.SetActiveProject(mProject)
        End If
    End Sub

    Private Sub pbxCalendar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxCalendar.LostFocus
        TaskHoverWindow.Hide()
    End Sub
 

    ''' <summary>
    ''' Entering the calendar resets the cursor and clears every drag flag and movement counter, so
    ''' a drag started elsewhere does not carry over.
    ''' </summary>
    Private Sub pbxCalendar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxCalendar.MouseEnter
        Me.Cursor = System.Windows.Forms.Cursors.Default
        mChartMouseDown = False
        mCalendarMouseDown = False
        mChartMouseDown = False
        mTreeViewMouseDown = False
        mCalPosBtnDn = False
        mXspaceMouseMoved = 0
        mYspaceMouseMoved = 0
    End Sub

    ''' <summary>
    ''' A single mouse-up handler for both split containers, the calendar and the active-project
    ''' panel. It ends every drag mode, including band moving, and hides the hover window.
    ''' </summary>
    Private Sub form_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spcChart.MouseUp, spcCalendar.MouseUp, pbxCalendar.MouseUp, pnlActiveProject.MouseUp
        mCalendarMouseDown = False
        mChartMouseDown = False
        mTreeViewMouseDown = False
        mCalPosBtnDn = False
        mXspaceMouseMoved = 0
        mYspaceMouseMoved = 0
        mMovingBand = False
        TaskHoverWindow.Hide()
    End Sub

    Public Property SplitterDistanceRatio() As Single
        Get
            Return mSplitterDistanceRatio
        End Get
        Set(ByVal value As Single)
            mSplitterDistanceRatio = value
        End Set
    End Property

    Public ReadOnly Property CalendarHeight() As Integer
        Get
            Return mCalendarHeight
        End Get
    End Property

    ''' <summary>
    ''' Caches the calendar's client rectangle. It also keeps spcCalendar as tall as the header
    ''' panel plus the calendar strip, so the container follows height changes made during paint.
    ''' </summary>
    Private Sub pbxCalendar_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxCalendar.Resize
        mCalBounds = pbxCalendar.ClientRectangle
        spcCalendar.Height = pnlActiveProject.Height + pbxCalendar.Height
    End Sub

    ''' <summary>
    ''' Returns the same field as ChartPixelsXPerInch.
    ''' </summary>
    Public Function XPixelsPerInch() As Single
        Return mXPixelsPerInch
    End Function

    Public Function YPixelsPerInch() As Single
        Return mYPixelsPerInch
    End Function

    ''' <summary>
    ''' Binds a project span to the form. Scale factors are reset to 1, day text is drawn black in
    ''' the form's font, and a project with no day width gets 0.2 inch of screen pixels (96 pixels
    ''' per inch gives 19.2) plus its half-width.
    ''' </summary>
    Public Sub Calendar(ByRef pCal As cProjectSpan)
        If pCal Is Nothing Then Exit Sub
        mProjSpan = pCal
        mProject.mScaleX = 1
        mYscale = 1
        mDayBrush = New SolidBrush(Color.Black)
        mTextFont = Me.Font
        If mProject.mDayWidthPixels = 0 Then
            mProject.DayWidthPixels = MainModule.sPixelsXPerInch * 0.2
            mProject.mDayWidthPixelsHalf = mProject.mDayWidthPixels / 2
        End If

        mProjSpan.GetBrushes(mProject)
        ' Calendars are indexed from 1 while the displayed ZID counts from 0, hence the +1. If
        ' that calendar is missing, the first calendar is used and the ZID falls back to 0.
        mSelectedCalendar = mProjSpan.Calendars(mProject.mDisplayedCalendarZID + 1)

        If mSelectedCalendar Is Nothing Then
            mSelectedCalendar = mProjSpan.Calendars.FirstCalendar
            mProject.mDisplayedCalendarZID = 0
        End If

    End Sub

#Region "Calendar Panel Mouse Scroll Right and Left"

    ''' <summary>
    ''' Turns an x pixel into a calendar day. The offset from the first visible day's XStart is
    ''' integer-divided by the day width: with XStart 0 and width 20, pX 65 gives 3, so the start
    ''' date plus 3 days. The result counts plain dates, not visible columns. \ truncates toward
    ''' zero, so pX -5 gives 0 and -25 gives -1. An offset past the span's total days returns
    ''' Nothing.
    ''' </summary>
    Private Function GetCalendarDayFromX(ByVal pX As Integer) As cCalendarDay
        Dim tmpDate As Date
        Dim I As Integer
        Dim FirstDay As cCalendarDay
        Dim tProjSpan As cProjectSpan

        tProjSpan = mProjSpan
        FirstDay = mProject.mChartStartDay
        I = (pX - FirstDay.XStart) \ mProject.mDayWidthPixels
        If FirstDay.SpanDays + I > tProjSpan.TotalSpanDays Then Return Nothing

        tmpDate = FirstDay.DayDate
        Return tProjSpan.Day(tmpDate.AddDays(I))
    End Function

    ''' <summary>
    ''' X is divided by mZoomScale because the calendar paint scales only horizontally. This gives
    ''' unzoomed calendar coordinates, while Y stays in pixels. The day under the press is kept in
    ''' mouseStartDay, which the context-menu holiday and workday commands act on.
    ''' </summary>
    Private Sub pbxCalendar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbxCalendar.MouseDown
        If Not bFormLoaded Then Exit Sub

        mTrackBarXY = e.Location
        mouseX = e.X / mZoomScale
        mouseY = e.Y
        mouseStartX = e.X / mZoomScale
        mouseStartY = e.Y
        mouseStartDay = mProjSpan.DayAtXLoc(mouseStartX)
        mCalendarMouseDown = True

        mChangeWidth = 0
        ' A right press also stores its point separately, so a right click is marked apart from a
        ' left-button drag start.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            mouseXright = mouseStartX
            mouseYright = mouseStartY
            mouseRightClick = True
        Else
            mouseRightClick = False
        End If

    End Sub

    ''' <summary>
    ''' The scale presets each pick a day width so that about one day, week, month, quarter or year
    ''' fills the chart width, minus a small margin. For a 700-pixel chart: day 690, week 90, month
    ''' about 22.3, quarter about 7.3, year 2.8.
    ''' </summary>
    Public Sub CalDayScale()
        mProjSpan.ChangeDayWidth(mProject, mProject.mDisplayedCalendarZID, pbxChart.Width - 10)
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub

    Public Sub CalWeekScale()
        mProjSpan.ChangeDayWidth(mProject, mProject.mDisplayedCalendarZID, (pbxChart.Width / 7.0F) - 10.0F)
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub

    Public Sub CalMonthScale()
        mProjSpan.ChangeDayWidth(mProject, mProject.mDisplayedCalendarZID, (pbxChart.Width / 30.0F) - 1.0F)
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub

    Public Sub CalQuarterScale()
        mProjSpan.ChangeDayWidth(mProject, mProject.mDisplayedCalendarZID, (pbxChart.Width / 90.0F) - 0.5F)
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub

    Public Sub CalYearScale()
        mProjSpan.ChangeDayWidth(mProject, mProject.mDisplayedCalendarZID, pbxChart.Width / 250.0F)
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub


    ''' <summary>
    ''' Width requests under 0.001 inch, or that convert to less than one pixel, are ignored. At 96
    ''' pixels per inch, 0.005 inch is 0.48 pixels and is rejected.
    ''' </summary>
    Public Sub CalendarScaleInchesPerDay(ByVal pInchesPerDay As Single)
        Dim tmpPixelsPerDay As Single

        If pInchesPerDay < 0.001 Then Exit Sub
        tmpPixelsPerDay = pInchesPerDay * MainModule.sPixelsXPerInch
        If tmpPixelsPerDay < 1 Then Exit Sub

        mProjSpan.ChangeDayWidth(mProject, mProject.mDisplayedCalendarZID, tmpPixelsPerDay)
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub


    ''' <summary>
    ''' Painting is skipped while printing, before load, or with no active project. Otherwise the
    ''' strip height is recomputed from inches, the span draws scaled only along x over the chart
    ''' width in unzoomed units, and the horizontal bar is resynced afterwards.
    ''' </summary>
    Private Sub pbxCalendar_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxCalendar.Paint

        If Not bFormLoaded Then Exit Sub
        If MainModule.sPrinting Then Exit Sub
        If MainModule.CasProj Is Nothing Then Exit Sub
        Dim gCalendar As Graphics = e.Graphics

        If Not mProjSpan Is Nothing Then
            ' Assigning Height inside Paint raises pbxCalendar_Resize whenever it changes, which
            ' updates mCalBounds and the calendar container height.
            pbxCalendar.Height = mProjSpan.CalendarHeightInches * MainModule.sPixelsYPerInch
            gCalendar.ScaleTransform(mZoomScale, 1)
            pbxCalendar.BackColor = mProjSpan.PropertiesCalendar.CalendarFillColor
            mProject.mChartZoomWidth = pbxChart.ClientRectangle.Width / mZoomScale
            mProjSpan.Draw(mProject.mDisplayedCalendarZID, gCalendar, mProject.mScaleX, mYscale, mProject.mChartStartDay, 0, pbxChart.Bounds.Width / mZoomScale, mProject, mZoomScale, mProject.mDayWidthPixels, False)
            ChartHorizontalScroll()
        End If
        ' The first calendar paint marks the calendar loaded and repaints the chart once, so the
        ' chart finishes loading after the calendar has laid out its days.
        If Not bCalendarLoaded Then
            bCalendarLoaded = True
            'Load to finish loading after first paint of calendar.
            pbxChart.Refresh()
        End If

    End Sub

    Public Function ChartPixelsXPerInch() As Single
        Return mXPixelsPerInch
    End Function

    Public Function ChartPixelsYPerInch() As Single
        Return mYPixelsPerInch
    End Function

    ''' <summary>
    ''' These one-day step handlers have no Handles clause here, so they act only if wired
    ''' elsewhere.
    ''' </summary>
    Private Sub pbxScrollRight_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MoveCalendar(+1)
    End Sub

    Private Sub pbxScrollLeft_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MoveCalendar(-1)
    End Sub

    ''' <summary>
    ''' Shifts the chart's first visible day by pDays, left for negative and right for positive.
    ''' Fractions are widened to a full day (-0.3 becomes -1, 0.3 becomes 1). The landing day then
    ''' moves further in the same direction until it reaches a day that is not hidden. A move that
    ''' would leave the span gives up and only redraws.
    ''' </summary>
    Private Sub MoveCalendar(ByVal pDays As Single, Optional ByVal RefreshChart As Boolean = True)
        Dim tDay As cCalendarDay
        Dim EndDay As cCalendarDay
        Dim NewStartDay As cCalendarDay
        Dim tmpDate As Date
        Dim bHideHolidays As Boolean
        Dim tProjSpan As cProjectSpan
        If mProjSpan Is Nothing Then Exit Sub
        
        NewStartDay = mProject.mChartStartDay
        EndDay = mProject.mChartEndDay

        ' A start day later than the end day is logged, and the local end is pulled back to the
        ' start before continuing.
        If NewStartDay > EndDay Then
            Debug.Print("frmChart:MoveCalendar - Invalid End Day")
            EndDay = NewStartDay
            RedrawChart()
        End If
        tProjSpan = mProjSpan
        ' Whether non-work days count as hidden comes from the span's calendar properties and is
        ' passed to each Hidden check.
        bHideHolidays = tProjSpan.PropertiesCalendar.CalendarHideNoWorkDays

        If pDays < 0 Then   'Scroll Left
            If pDays > -1 And pDays < 0 Then pDays = -1
            ' The start must sit at least |pDays| days after SpanStart. For example, a start 10
            ' days in with pDays -3 lands 7 days in, while a start 2 days in with -3 stops here.
            If NewStartDay.DayDate >= tProjSpan.SpanStart.AddDays(-1 * pDays) Then
                tmpDate = NewStartDay.DayDate
                tmpDate = tmpDate.AddDays(pDays)
                tDay = mProjSpan.Day(tmpDate)
                If tDay Is Nothing Then
                    If RefreshChart Then RedrawChart()
                    Exit Sub
                End If
                'Skip Hidden Days

                While tDay.Hidden(0, mProjSpan.ChartHiddenDays, bHideHolidays)
                    tmpDate = tmpDate.AddDays(-1)
                    If tmpDate >= tProjSpan.SpanStart.Date Then
                        tDay = tProjSpan.Day(tmpDate)
                    Else
                        If RefreshChart Then RedrawChart()
                        Exit Sub
                    End If
                End While

                If tmpDate > EndDay.DayDate Then
                    Debug.Print("frmChart:MoveCalendar - Invalid End Day")
                    EndDay = NewStartDay
                    RedrawChart()
                End If
                NewStartDay = tDay
                ' The pixel offset follows the new start day's XStartPixels so drawing begins at
                ' that day.
                mProject.mChartStartXOffset = NewStartDay.XStartPixels
                mProject.mChartStartDay = NewStartDay

            Else
                If RefreshChart Then RedrawChart()
                Exit Sub
            End If

        ElseIf pDays > 0 Then   'scroll right

            If pDays < 1 Then pDays = 1
            ' The mirror guard for the right: the start must be at least pDays before SpanEnd.
            If NewStartDay.DayDate <= tProjSpan.SpanEnd.AddDays(-1 * pDays) Then
                tmpDate = NewStartDay.DayDate
                tmpDate = tmpDate.AddDays(pDays)
                tDay = tProjSpan.Day(tmpDate)
                If tDay Is Nothing Then
                    If RefreshChart Then RedrawChart()
                    Exit Sub
                End If

                ' Walks forward over hidden days and abandons the move if it passes SpanEnd.
                While tDay.Hidden(0, tProjSpan.ChartHiddenDays, bHideHolidays)
                    tmpDate = tmpDate.AddDays(1)
                    If tmpDate <= tProjSpan.SpanEnd.Date Then
                        tDay = tProjSpan.Day(tmpDate)
                    Else
                        If RefreshChart Then RedrawChart()
                        Exit Sub
                    End If
                End While

                ' A landing day beyond the current last visible day is clamped to that day, so
                ' scrolling right never puts the start past the end.
                If tmpDate > EndDay.DayDate Then
                    tmpDate = EndDay.DayDate
                    tDay = EndDay
                End If
                NewStartDay = tDay
                mProject.mChartStartXOffset = NewStartDay.XStartPixels
                mProject.mChartStartDay = NewStartDay
            Else
                If RefreshChart Then RedrawChart()
                Exit Sub
            End If
        Else
            ' pDays of 0 keeps the start day and only resets the offset to 1.
            mProject.mChartStartXOffset = 1
        End If
        tProjSpan = Nothing

        ' After a successful move the calendar always repaints, but the chart redraws only when
        ' RefreshChart is set.
        pbxCalendar.Refresh()

        If RefreshChart Then RedrawChart()

    End Sub

    ''' <summary>
    ''' Sets the start day without repainting, so callers refresh afterwards. The offset of 1
    ''' matches the zero-day case of MoveCalendar.
    ''' </summary>
    Public Sub SetChartStartDay(ByVal pStartDay As cCalendarDay)
        If pStartDay Is Nothing Then Exit Sub
        mProject.mChartStartDay = pStartDay
        mProject.mChartStartXOffset = 1
    End Sub

#End Region

#End Region

#Region "Form Splitter Move Events"


    ''' <summary>
    ''' Aligns the chart splitter with the calendar splitter so the calendar columns stay above the
    ''' chart. Nothing happens while bCalendarSplitterMoving is raised.
    ''' </summary>
    Private Sub spcCalendar_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles spcCalendar.SplitterMoved
        If bCalendarSplitterMoving Then Exit Sub
        spcChart.SplitterDistance = spcCalendar.SplitterDistance
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub

    Private Sub spcCalendar_SplitterMoving(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterCancelEventArgs) Handles spcCalendar.SplitterMoving
        If bChartSplitterMoving Then Exit Sub
        ' The flag is raised around the copy so the SplitterMoved handlers, which check it, do not
        ' copy the distance straight back.
        bCalendarSplitterMoving = True
        spcChart.SplitterDistance = spcCalendar.SplitterDistance
        bCalendarSplitterMoving = False
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub

#End Region

#Region "Calendar Context Menu"


    Private Sub mnuScaleDay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScaleDay.Click

    End Sub

    Private Sub mnuScaleWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScaleWeek.Click

    End Sub

    Private Sub mnuScaleMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScaleMonth.Click

    End Sub

    Private Sub mnuScaleQuarter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScaleQuarter.Click

    End Sub

    Private Sub mnuScaleYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScaleYear.Click

    End Sub

    ''' <summary>
    ''' Toggles hiding Saturdays and keeps the menu item and the tsbNoSaturday toolbar button in the
    ''' same checked state. A missing button is skipped, since keyed lookup returns Nothing. Day
    ''' coordinates of the displayed calendar are then recomputed before the calendar and chart
    ''' repaint.
    ''' </summary>
    Private Sub mnuScaleNoSaturday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScaleNoSaturday.Click
        Dim mnuItem As System.Windows.Forms.ToolStripMenuItem
        Dim tsb As System.Windows.Forms.ToolStripButton
        mnuItem = sender

        If mnuItem.Checked Then
            mProjSpan.ChartHiddenDays.Saturday = False
            mnuItem.Checked = False
            tsb = tsChartView.Items("tsbNoSaturday")
            If Not tsb Is Nothing Then tsb.Checked = False
        Else
            mProjSpan.ChartHiddenDays.Saturday = True
            mnuItem.Checked = True
            tsb = tsChartView.Items("tsbNoSaturday")
            If Not tsb Is Nothing Then tsb.Checked = True
        End If
        mProjSpan.UpdateCalendarCoordinates(mProject, mProject.mDisplayedCalendarZID)
        pbxCalendar.Refresh()
        RedrawChart()

    End Sub

    ''' <summary>
    ''' Toggles the holiday flag of the last day pressed in the displayed calendar. Durations of
    ''' tasks that include that day are saved first. Turning holiday on clears workday, turning it
    ''' off sets workday, and both clear the override. The change is stored under the 1-based
    ''' calendar id, days are recomputed, tasks are checked for the status change, and the project
    ''' is marked as having a changed calendar.
    ''' </summary>
    Private Sub cmuCalendarHoliday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuCalendarHoliday.Click
        Dim tasksAffected As colTasks
        Dim calZID As Integer
        If mouseStartDay Is Nothing Then Exit Sub
        tasksAffected = mTasks.GetTasksWithDay(mProject, mouseStartDay)
        If Not tasksAffected Is Nothing Then
            If tasksAffected.Count > 0 Then tasksAffected.SaveDuration()
        End If
        calZID = mProject.mDisplayedCalendarZID
        If mouseStartDay.Holiday(calZID) Then
            mouseStartDay.Holiday(calZID) = False
            mouseStartDay.Workday(calZID) = True
            mouseStartDay.WorkDayOverride(calZID) = False
        Else
            mouseStartDay.Holiday(calZID) = True
            mouseStartDay.Workday(calZID) = False
            mouseStartDay.WorkDayOverride(calZID) = False
        End If
        mProjSpan.AddOrUpdateHoliday(mProject, calZID + 1, mouseStartDay.DayDate, mouseStartDay.Workday(calZID), mouseStartDay.Holiday(calZID))
        mProjSpan.UpdateCalendarDays(mProject)
        mTasks.CheckTasksForDayStatusChange(mProject, mouseStartDay)
        mProject.mCalendarWasUpdated = True
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Flips the workday flag of the last day pressed and leaves its holiday flag as it was. The
    ''' override is asked of the span from the new workday value, the holiday flag and whether the
    ''' date is a standard workday for that calendar. Unlike the holiday toggle, task durations are
    ''' not saved first.
    ''' </summary>
    Private Sub cmuCalendarWorkDay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuCalendarWorkDay.Click

        Dim aDay As cCalendarDay
        Dim calZID As Integer
        Dim newHoliday As Boolean
        Dim newWorkday As Boolean
        Dim newStandardWorkday As Boolean
        If mouseStartDay Is Nothing Then Exit Sub
        calZID = mProject.mDisplayedCalendarZID
        aDay = mouseStartDay
        If aDay.Workday(calZID) Then
            newWorkday = False
            aDay.Workday(calZID) = False
            newHoliday = aDay.Holiday(calZID)
            newStandardWorkday = mProjSpan.StandardWorkDay(aDay.DayDate, calZID + 1)
            aDay.WorkDayOverride(calZID) = mProjSpan.WorkDayOverride(False, newHoliday, newStandardWorkday)
        Else
            newWorkday = True
            aDay.Workday(calZID) = True
            newHoliday = aDay.Holiday(calZID)
            newStandardWorkday = mProjSpan.StandardWorkDay(aDay.DayDate, calZID + 1)
            aDay.WorkDayOverride(calZID) = mProjSpan.WorkDayOverride(True, newHoliday, newStandardWorkday)
        End If
        mProjSpan.AddOrUpdateHoliday(mProject, calZID + 1, mouseStartDay.DayDate, newWorkday, newHoliday)
        mProjSpan.UpdateCalendarDays(mProject, Nothing, -1, -1)
        mTasks.CheckTasksForDayStatusChange(mProject, mouseStartDay)
        mProject.mCalendarWasUpdated = True
        aDay = Nothing
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Opening the menu makes this project active and sets both check marks from the day under the
    ''' last mouse press. It then rebuilds the calendar list in the combo.
    ''' </summary>
    Private Sub cmuCalendar_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmuCalendar.Opening
        MainModule.ofMain.SetActiveProject(mProject)
        If Not mouseStartDay Is Nothing Then
            If mouseStartDay.Workday(mProject.mDisplayedCalendarZID) Then
                cmuCalendarWorkDay.Checked = True
            Else
                cmuCalendarWorkDay.Checked = False
            End If
            If mouseStartDay.Holiday(mProject.mDisplayedCalendarZID) Then
                cmuCalendarHoliday.Checked = True
            Else
                cmuCalendarHoliday.Checked = False
            End If
        End If
        LoadCalIDs()
    End Sub

    ''' <summary>
    ''' Selection events raised while LoadCalIDs fills the combo are ignored. A negative index or
    ''' one past the last calendar becomes 0. Only a real change updates the displayed ZID and the
    ''' selected calendar (falling back to the first), recomputes days and repaints. Focus returns
    ''' to the chart either way.
    ''' </summary>
    Private Sub cmuCalendarComboDefaultDisplay_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuCalendarComboDefaultDisplay.SelectedIndexChanged
        Dim tmpID As Integer
        Dim aCal As cCalendar
        If bLoadingCalendarIDs Then Exit Sub
        With mProject
            tmpID = cmuCalendarComboDefaultDisplay.SelectedIndex
            If tmpID < 0 Then tmpID = 0
            If tmpID > .ProjSpan.Calendars.Count - 1 Then tmpID = 0
            If .DisplayedCalendarZID <> tmpID Then
                .DisplayedCalendarZID = tmpID
                aCal = .ProjSpan.Calendars(tmpID + 1)
                If aCal Is Nothing Then aCal = .ProjSpan.Calendars.FirstCalendar
                .ProjChart.mSelectedCalendar = aCal
                .ProjSpan.UpdateCalendarDays(mProject, Nothing, -1, -1)
                .ProjChart.pbxCalendarRefresh()
                .ProjChart.pbxChartRefresh()
            End If
            .ProjChart.Focus()
        End With
    End Sub

    ''' <summary>
    ''' Refills the combo with every calendar in CalendarList order and selects the displayed ZID,
    ''' so list position stands for the zero-based calendar id. The flag stops the
    ''' SelectedIndexChanged handler from treating this refill as a user choice.
    ''' </summary>
    Private Sub LoadCalIDs()
        Dim objCal As cCalendar
        Dim tCals As colCalendars

        bLoadingCalendarIDs = True
        tCals = mProject.ProjSpan.Calendars
        With cmuCalendarComboDefaultDisplay
            .Items.Clear()
            For Each objCal In tCals.CalendarList
                .Items.Add(objCal)
            Next
            .SelectedIndex = mProject.DisplayedCalendarZID
        End With
        bLoadingCalendarIDs = False
    End Sub


    ''' <summary>
    ''' The same toggle pattern as the Saturday handler, applied to Sundays and the tsbNoSunday
    ''' button.
    ''' </summary>
    Private Sub mnuScaleNoSunday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScaleNoSunday.Click

        Dim mnuItem As System.Windows.Forms.ToolStripMenuItem
        Dim tsb As System.Windows.Forms.ToolStripButton
        mnuItem = sender
        If mnuItem.Checked Then
            mProjSpan.ChartHiddenDays.Sunday = False
            mnuItem.Checked = False
            tsb = tsChartView.Items("tsbNoSunday")
            If Not tsb Is Nothing Then tsb.Checked = False
        Else
            mProjSpan.ChartHiddenDays.Sunday = True
            mnuItem.Checked = True
            tsb = tsChartView.Items("tsbNoSunday")
            If Not tsb Is Nothing Then tsb.Checked = True
        End If
        mProjSpan.UpdateCalendarCoordinates(mProject, mProject.mDisplayedCalendarZID)
        pbxCalendar.Refresh()
        RedrawChart()
    End Sub

    ''' <summary>
    ''' The same toggle pattern for holidays and the tsbNoHoliday button.
    ''' </summary>
    Private Sub mnuScaleNoHoliday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScaleNoHoliday.Click

        Dim mnuItem As System.Windows.Forms.ToolStripMenuItem
        Dim tsb As System.Windows.Forms.ToolStripButton
        mnuItem = sender
        If mnuItem.Checked Then
            mProjSpan.ChartHiddenDays.Holidays = False
            mnuItem.Checked = False
            tsb = tsChartView.Items("tsbNoHoliday")
            If Not tsb Is Nothing Then tsb.Checked = False
        Else
            mProjSpan.ChartHiddenDays.Holidays = True
            mnuItem.Checked = True
            tsb = tsChartView.Items("tsbNoHoliday")
            If Not tsb Is Nothing Then tsb.Checked = True
        End If
        mProjSpan.UpdateCalendarCoordinates(mProject, mProject.mDisplayedCalendarZID)
        pbxCalendar.Refresh()
        RedrawChart()
    End Sub


#End Region

#Region "Printing"

    ''' <summary>
    ''' A right click inside the top-left 10 by 10 pixels of the chart container captures the form
    ''' and prints it.
    ''' </summary>
    Private Sub spcChart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spcChart.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If (e.X < 10) Then
                If (e.Y < 10) Then
                    CaptureScreen()
                    prtScreen.Print()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the screen area at the form's Location and Size into memoryImage, so whatever is on
    ''' screen over the form is copied too. Any earlier capture is disposed first.
    ''' </summary>
    Private Sub CaptureScreen()
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        If Not memoryImage Is Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()
        myGraphics.Dispose()
    End Sub

    Private Sub printScreen(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles prtScreen.PrintPage
        ' Draws the capture at the page origin. HasMorePages is never set, so the job is one page.
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub

#End Region

#Region "Form Chart Controls"


    ''' <summary>
    ''' The mirror of the calendar splitter sync. It also returns early while
    ''' bCalendarSplitterMoving is raised.
    ''' </summary>
    Private Sub spcChart_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles spcChart.SplitterMoved
        If bCalendarSplitterMoving Then Exit Sub
        spcCalendar.SplitterDistance = spcChart.SplitterDistance
        pbxCalendar.Refresh()
        pbxChart.Refresh()
    End Sub


    ''' <summary>
    ''' Focusing the chart makes this form's project the active one when a different project is
    ''' active.
    ''' </summary>
    Private Sub pbxChart_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxChart.GotFocus
        If MainModule.CasProj.ID <> mProject.ID Then
            MainModule.ofMain.SetActiveProject(mProject)
        End If
    End Sub

    ''' <summary>
    ''' Leaving the chart resets the cursor and ends only a chart drag. The other drag flags are
    ''' left unchanged.
    ''' </summary>
    Private Sub pbxChart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxChart.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Default
        mChartMouseDown = False

    End Sub

    ''' <summary>
    ''' Stores the chart's client rectangle and its size in unzoomed units, for example 800 pixels
    ''' wide at zoom 2 gives 400. Print zones are then snapped to day and row spans.
    ''' </summary>
    Private Sub pbxChart_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxChart.Resize
        If Not bFormLoaded Then Exit Sub
        If mProject Is Nothing Then Exit Sub
        mProject.mChartBoundsPixels = pbxChart.ClientRectangle
        mProject.mChartZoomHeight = mProject.mChartBoundsPixels.Height / mZoomScale
        mProject.mChartZoomWidth = mProject.mChartBoundsPixels.Width / mZoomScale
        If Not mPrintZones Is Nothing Then mPrintZones.SnapZonesToDayRowSpans()
    End Sub


#End Region


    ''' <summary>
    ''' This Printing property is separate from MainModule.sPrinting, which is the flag the calendar
    ''' paint checks.
    ''' </summary>
    Public Property Printing As Boolean
    Public Property ID As Long


End Class
