' Holds the property accessors, task-bar drawing and hit-testing members of cTask. Setting
' FinishDay swaps in the project span's own day for that date, stretches scheduled or actual
' finish to the end of that day, and raises mTaskSpanChange. DrawLineTaskSpan reads that flag to
' rebuild its cached calendar span. DrawTaskBar picks a drawing path from the display properties'
' bar style. The linear styles draw the progress line before the bar. The hit-test functions read
' the selection rectangle, end handles and name label stored on the task. Some of them also set or
' clear mSelected and the name label's selection as a side effect.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Public Class cTask

#Region " Properties "


#Region "  Standard Properties "

#Region "  Day Properties "

    ''' <summary>
    ''' Setting stores the project span's own day object for the passed day's date, not the passed
    ''' object itself. The display finish day follows it, and the span-change flag makes the next
    ''' linear draw rebuild its calendar span.
    ''' </summary>
    Public Property FinishDay() As cCalendarDay
        Get
            Return mFinishDay
        End Get
        Set(ByVal value As cCalendarDay)
            ' A Nothing value is only reported to the debug output and leaves every field
            ' unchanged.
            If value Is Nothing Then
                Debug.Print("cTask:FinishDay Error - Finish Day is nothing")
                Exit Property
            End If
            ' The old finish day is kept so the band can be given both the old and new span end
            ' below.
            Dim mPrevFinishDay As cCalendarDay
            mPrevFinishDay = mFinishDay
            mFinishDay = mProject.ProjSpan.Day(value.DayDate)
            mDisplayFinishDay = mFinishDay
            mTaskSpanChange = True

            ' #12:00:00 AM# is the default Date value, so this branch handles a task with no
            ' recorded actual finish. The Else branch treats the new day as the actual finish of
            ' an already finished task.
            If mActualFinish = #12:00:00 AM# Then
                mScheduledFinish = mFinishDay.DayDate
                If mScheduledFinish > #12:00:00 AM# Then
                    ' Any time earlier than 23:59:59 is moved to 23:59:59 on the same date, so a
                    ' day stored at 00:00 gives a finish at the last second of that day.
                    If mScheduledFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then
                        mScheduledFinish = mScheduledFinish.Date.Add(#11:59:59 PM#.TimeOfDay)
                    End If
                End If
                ' If progress has already reached or passed the new finish day, the task becomes
                ' complete. Actual finish is set to the end of that day, completed duration is set
                ' to the full Duration, and the progress end day is recomputed.
                If Not mProgressEndDay Is Nothing Then
                    If mProgressEndDay.DayDate >= mFinishDay.DayDate Then
                        mActualFinish = mFinishDay.DayDate
                        If mActualFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then
                            mActualFinish = mActualFinish.Date.Add(#11:59:59 PM#.TimeOfDay)
                        End If
                        mDurationComplete = Duration
                        SetProgressEndDay(mProject, -1)
                    End If
                End If
            Else
                mActualFinish = mFinishDay.DayDate

                If mActualFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then
                    mActualFinish = mActualFinish.Date.Add(#11:59:59 PM#.TimeOfDay)
                End If
                ' A finished task that never had an actual start takes its start day's date as the
                ' actual start.
                If mActualStart = #12:00:00 AM# Then
                    mActualStart = mStartDay.DayDate
                End If
            End If
            ' The band, when present, is given both the new and the previous finish day.
            If Not mBand Is Nothing Then
                mBand.CheckSpanEnd(mFinishDay, mPrevFinishDay)
            End If
            ' Every accepted change stamps today's date, without a time, as the modification date
            ' and clears the modification note.
            mModified = Now.Date
            mModifiedNote = ""
        End Set
    End Property
    ''' <summary>
    ''' Looks the finish date up again in the project span, so the result is the span's day object
    ''' for that date. Returns Nothing when no finish day is set.
    ''' </summary>
    Public ReadOnly Property FinishDayTaskCal() As cCalendarDay
        Get
            If mFinishDay Is Nothing Then
                Return Nothing
            Else
                Return mProject.ProjSpan.Day(mFinishDay.DayDate)
            End If
        End Get
    End Property

#End Region


    Public Property Work() As Double
        Get
            Work = mWork
        End Get
        Set(ByVal Value As Double)
            mWork = Value
        End Set
    End Property
    Public Property ActualWork() As Double
        Get
            ActualWork = mActualWork
        End Get
        Set(ByVal Value As Double)
            mActualWork = Value
        End Set
    End Property
    Public Property RemainingWork() As Double
        Get
            RemainingWork = mRemainingWork
        End Get
        Set(ByVal Value As Double)
            mRemainingWork = Value
        End Set
    End Property
    Public Property ConstraintDate() As Date
        Get
            ConstraintDate = mConstraintDate
        End Get
        Set(ByVal Value As Date)
            ' .Date drops the time part, so a value at 14:30 is stored as midnight of the same
            ' day; Created, Modified and Deadline do the same.
            mConstraintDate = Value.Date
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the same field as ConstraintType, but as the raw integer.
    ''' </summary>
    Public Property ConstraintID() As Integer
        Get
            ConstraintID = mConstraintType
        End Get
        Set(ByVal Value As Integer)
            mConstraintType = Value
        End Set
    End Property
    Public ReadOnly Property ConstraintType() As String
        Get
            ' Maps the stored constraint number to its short text; any number outside the listed
            ' cases gives four question marks rather than an error.
            Select Case mConstraintType
                Case eConstraintType.CALAP
                    Return "ALAP"
                Case eConstraintType.CASAP
                    Return "ASAP"
                Case eConstraintType.CFNET
                    Return "FNET"
                Case eConstraintType.CFNLT
                    Return "FNLT"
                Case eConstraintType.CMFO
                    Return "MFO"
                Case eConstraintType.CMSO
                    Return "MSO"
                Case eConstraintType.CSNET
                    Return "SNET"
                Case eConstraintType.CSNLT
                    Return "SNLT"
                Case Else
                    Return "????"
            End Select
        End Get
    End Property

    Public Property Constrained() As Boolean
        Get
            Constrained = mConstrained
        End Get
        Set(ByVal Value As Boolean)
            mConstrained = Value
        End Set
    End Property
    ''' <summary>
    ''' Changing the duration type raises the span-change flag. DrawLineTaskSpan then rebuilds its
    ''' calendar span, which depends on this type.
    ''' </summary>
    Public Property DurationType() As DalreliaGeneral.eDurationType
        Get
            DurationType = mDurationType
        End Get
        Set(ByVal Value As DalreliaGeneral.eDurationType)
            mDurationType = Value
            mTaskSpanChange = True
        End Set
    End Property
    Public Property Created() As Date
        Get
            Created = mCreated
        End Get
        Set(ByVal Value As Date)
            mCreated = Value.Date
        End Set
    End Property
    Public Property Modified() As Date
        Get
            Modified = mModified
        End Get
        Set(ByVal Value As Date)
            mModified = Value.Date
        End Set
    End Property
    Public Property ModifiedNote() As String
        Get
            ModifiedNote = mModifiedNote
        End Get
        Set(ByVal pValue As String)
            mModifiedNote = pValue
        End Set
    End Property
    Public Property Deadline() As Date
        Get
            Deadline = mDeadline
        End Get
        Set(ByVal Value As Date)
            mDeadline = Value.Date
        End Set
    End Property
    Public Property SearchSelected() As Boolean
        Get
            SearchSelected = mSearchSelected
        End Get
        Set(ByVal Value As Boolean)
            mSearchSelected = Value
        End Set
    End Property
    Public Property Selected() As Boolean
        Get
            Selected = mSelected
        End Get
        Set(ByVal pValue As Boolean)
            ' The name label's selection always mirrors the task's. Deselecting also clears both
            ' end-handle selections.
            mSelected = pValue
            mTaskName.IsSelected = pValue
            If pValue = False Then
                mStartHandleSelected = False
                mEndHandleSelected = False
            End If
        End Set
    End Property
    Public Property Hovered() As Boolean
        Get
            Hovered = mHovered
        End Get
        Set(ByVal pValue As Boolean)
            ' Turning hover off also clears start and finish hover, so no end can stay highlighted
            ' on an unhovered task.
            mHovered = pValue
            If mHovered = False Then
                mHoveredStart = False
                mHoveredFinish = False
            End If
        End Set
    End Property
    Public Property HoveredStart() As Boolean
        Get
            HoveredStart = mHoveredStart
        End Get
        Set(ByVal Value As Boolean)
            mHoveredStart = Value
        End Set
    End Property
    Public Property HoveredFinish() As Boolean
        Get
            HoveredFinish = mHoveredFinish
        End Get
        Set(ByVal Value As Boolean)
            mHoveredFinish = Value
        End Set
    End Property
    ''' <summary>
    ''' Shifts the bar by the given deltas and keeps YLoc equal to the bar's new top. For example, Y
    ''' 40 with pY 10 gives 50 for both.
    ''' </summary>
    Public Sub Move(ByVal pX As Integer, ByVal pY As Integer)
        mTaskBar.X = mTaskBar.X + pX
        mTaskBar.Y = mTaskBar.Y + pY
        YLoc = mTaskBar.Y
    End Sub

#End Region

#Region " ID's "
    Public Property ID() As Long
        Get
            ID = mID
        End Get
        Set(ByVal Value As Long)
            mID = Value
        End Set
    End Property

    Public ReadOnly Property IDstr() As String
        Get
            ' The Long ID is converted to text implicitly, which Option Strict Off allows.
            Return ID
        End Get
    End Property
    Public Property gID() As Guid
        Get
            gID = mGUID
        End Get
        Set(ByVal Value As Guid)
            mGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' The GUID in its standard string form.
    ''' </summary>
    Public ReadOnly Property globalID() As String
        Get
            Return mGUID.ToString
        End Get
    End Property

#End Region

    Public Property Name() As String
        Get
            Name = mName
        End Get
        Set(ByVal Value As String)
            ' Also updates the name label's text, so the drawn name follows the property.
            mName = Value
            mTaskName.Text = Value
        End Set
    End Property
#Region "  ActivityID "
    Public Property ActivityID() As String
        Get
            ActivityID = mActivityID
            Exit Property
        End Get
        Set(ByVal Value As String)
            mActivityID = Value
        End Set
    End Property
#End Region

#Region " Drawn "
    ''' <summary>
    ''' Returns the stored flag only when the chart row exists and is drawn, its activities are not
    ''' hidden, the band is expanded, and the band level is below the project's maximum display
    ''' sub-level. For example, with a maximum of 3, level 2 returns the flag and level 3 returns
    ''' False. Every other case returns False, so a value just set can read back differently.
    ''' </summary>
    Public Property Drawn() As Boolean
        Get
            If mChartRow Is Nothing Then Return False
            If mChartRow.Drawn = False Then Return False
            If mChartRow.ActivitiesHidden Then Return False
            If mBand.IsExpanded Then
                If mChartRow.Drawn Then
                    If mBand.Level >= (mProject.mDisplayBandMaxSubLevel) Then
                        Return False
                    Else
                        Return mDrawn
                    End If
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            mDrawn = Value
        End Set
    End Property

#End Region

    Public Function ContainsResourceName(ByVal pName As String) As Boolean
        ' Delegates the exact-name match to the resource assignment collection.
        If mResourceAssignments.ContainsName(pName) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function ContainsResourceNameIgnoreCase(ByVal pName As String) As Boolean
        If mResourceAssignments.ContainsNameIgnoreCase(pName) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds the task's day list. StartDay is added unconditionally, even before checking the
    ''' calendar. The loop then walks the task calendar's next work days through the project span,
    ''' adding each one dated on or before Finish. It stops at the first later day or when the span
    ''' has no further work day.
    ''' </summary>
    Public Function WorkDays() As colDays
        Dim mcolWorkDays As New colDays
        Dim mFirstDay As cCalendarDay
        Dim mSpan As cProjectSpan
        Dim mDay As cCalendarDay

        mSpan = mProject.ProjSpan

        mcolWorkDays.Add(StartDay)

        mFirstDay = mSpan.NextWorkDayFromDay(mTaskCalendarZid, StartDay)
        If Not mFirstDay Is Nothing Then
            mDay = mFirstDay
            Do While mDay.DayDate <= Finish
                mcolWorkDays.Add(mDay)
                mDay = mSpan.NextWorkDayFromDay(mTaskCalendarZid, mDay)
                If mDay Is Nothing Then Exit Do
            Loop
        End If
        mSpan = Nothing

        Return mcolWorkDays
    End Function


    ''' <summary>
    ''' Pixel origin of the bar as last stored on the task. DrawTaskBar passes the X value as the
    ''' progress line's start, and DrawMilestone anchors on both values.
    ''' </summary>
    Public ReadOnly Property DrawnXStartPixels() As Integer
        Get
            Return mDrawXStartPixels
        End Get
    End Property
    Public ReadOnly Property DrawnYStartPixels() As Integer
        Get
            Return mDrawYStartPixels
        End Get
    End Property

    Public ReadOnly Property DisplayStartDay() As cCalendarDay
        Get
            Return mDisplayStartDay
        End Get
    End Property
    Public ReadOnly Property DisplayFinishDay() As cCalendarDay
        Get
            Return mDisplayFinishDay
        End Get
    End Property

#End Region

#Region " Methods 1 "

    ''' <summary>
    ''' Dispatches on the display properties' bar style. Rectangular hands everything, including the
    ''' progress pen, to DrawRectangleTaskBar. Each linear style first draws the progress line from
    ''' mDrawXStartPixels, then draws its bar, so the bar is painted over the line. A style value
    ''' outside these four draws nothing.
    ''' </summary>
    Public Sub DrawTaskBar(ByVal pG As Graphics, ByVal pProjCal As cProjectSpan,
        ByVal pPen As Pen, ByVal pBrush As Brush, ByVal pPenProgress As Pen,
        ByVal pRect As Rectangle, ByVal pLineWidth As Integer,
        ByVal pXScale As Single,
        ByVal pDrawStart As Boolean, ByVal pDrawEnd As Boolean,
        ByVal pXoffset As Single, ByVal pYOffset As Single, ByVal pYScale As Single,
        ByVal pDisplayNoWorkVerticalHatch As Boolean,
        ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer, ByVal pChartEndDayXEndPixels As Integer,
        ByVal pDisplayCriticalPath As Boolean, ByVal pDisplayTasksAtEarlyStart As Boolean, ByVal pDisplayTasksAtLateStart As Boolean,
        ByVal pDisplayTaskProgress As Boolean, ByVal pDisplayTaskHiddenWorkDays As Boolean,
        ByVal pDefaultDisplayCalendarZID As Integer,
        ByVal pDisplayProperties As cProperties, ByVal pDisplayChartRow As cChartRow)
        Select Case pDisplayProperties.TaskBarStyle
            Case DalreliaGeneral.eTaskBarStyle.Rectangular
                Me.DrawRectangleTaskBar(pG, pProjCal, pPen, pBrush, pPenProgress,
                    pRect, pLineWidth, pDrawStart, pDrawEnd, pXoffset, pXScale, pYOffset, pYScale,
                    pDisplayNoWorkVerticalHatch,
                    pChartStartXOffset, pChartZoomWidth, pChartEndDayXEndPixels,
                    pDisplayCriticalPath, pDisplayTasksAtEarlyStart, pDisplayTasksAtLateStart,
                    pDisplayTaskProgress, pDefaultDisplayCalendarZID, pDisplayProperties, pDisplayChartRow)

            Case DalreliaGeneral.eTaskBarStyle.Linear
                Me.DrawProgress(pG, pProjCal, pPenProgress, Me.mDrawXStartPixels, pXScale,
                    pChartStartXOffset, pChartZoomWidth,
                        pDisplayCriticalPath, pDisplayTasksAtEarlyStart, pDisplayTasksAtLateStart,
                        pDisplayTaskProgress, pDisplayProperties)
                Me.DrawLineCircleTaskBar(pG, pProjCal, pPen, pBrush, pRect, pLineWidth,
                    pDrawStart, pDrawEnd, pXoffset, pXScale, pYOffset, pYScale,
                    pChartStartXOffset, pChartZoomWidth,
                    pDisplayNoWorkVerticalHatch,
                    pDisplayTaskHiddenWorkDays, pDefaultDisplayCalendarZID,
                    pDisplayProperties, pDisplayChartRow)
            Case DalreliaGeneral.eTaskBarStyle.LinearSquare
                Me.DrawProgress(pG, pProjCal, pPenProgress, Me.mDrawXStartPixels, pXScale,
                    pChartStartXOffset, pChartZoomWidth,
                        pDisplayCriticalPath, pDisplayTasksAtEarlyStart, pDisplayTasksAtLateStart,
                        pDisplayTaskProgress, pDisplayProperties)
                Me.DrawLineSquareTaskBar(pG, pProjCal, pPen, pBrush, pRect, pLineWidth,
                    pDrawStart, pDrawEnd, pXoffset, pXScale, pYOffset, pYScale,
                    pChartStartXOffset, pChartZoomWidth,
                    pDisplayNoWorkVerticalHatch,
                    pDisplayTaskHiddenWorkDays, pDefaultDisplayCalendarZID,
                    pDisplayProperties, pDisplayChartRow)

            Case DalreliaGeneral.eTaskBarStyle.LinearSquareCircle
                Me.DrawProgress(pG, pProjCal, pPenProgress, Me.mDrawXStartPixels, pXScale,
                    pChartStartXOffset, pChartZoomWidth,
                        pDisplayCriticalPath, pDisplayTasksAtEarlyStart, pDisplayTasksAtLateStart,
                        pDisplayTaskProgress, pDisplayProperties)
                Me.DrawLineSquareCircleTaskBar(pG, pProjCal, pPen, pBrush, pRect, pLineWidth,
                    pDrawStart, pDrawEnd, pXoffset, pXScale, pYOffset, pYScale,
                    pChartStartXOffset, pChartZoomWidth,
                    pDisplayNoWorkVerticalHatch,
                    pDisplayTaskHiddenWorkDays, pDefaultDisplayCalendarZID,
                    pDisplayProperties, pDisplayChartRow)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a horizontal progress line only when progress display is on and neither early-start
    ''' nor late-start display is active. Milestones, tasks without an actual start and tasks with
    ''' no completed duration leave the end at 0, so nothing is drawn.
    ''' </summary>
    Private Sub DrawProgress(ByVal pG As Graphics, ByVal pProjCal As cProjectSpan, ByVal pPen As Pen,
        ByVal pXStart As Single, ByVal pXScale As Single,
        ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer,
        ByVal pDisplayCriticalPath As Boolean,
        ByVal pDisplayTasksAtEarlyStart As Boolean,
        ByVal pDisplayTasksAtLateStart As Boolean,
        ByVal pDisplayTaskProgress As Boolean,
        ByVal pDisplayProperties As cProperties)
        Dim mXProgressEnd As Integer = 0

        If pDisplayTaskProgress And (pDisplayTasksAtEarlyStart = False And pDisplayTasksAtLateStart = False) Then

            If mActualStart > #12:00:00 AM# And mMileStone = False Then
                If DurationComplete > 0 Then
                    ' The progress end day is recomputed before its pixels are read, so the line
                    ' uses current progress.
                    SetProgressEndDay(mProject, -1)
                    ' End X is the progress end day's display pixel times the zoom. For example,
                    ' 300 at scale 1.5 gives 450, rounded when stored as an Integer.
                    If Not mProgressEndDay Is Nothing Then mXProgressEnd = mProgressEndDay.XEndDisplayPixels(pChartStartXOffset) * pXScale
                End If
            End If

            If mXProgressEnd > 0 Then
                ' Clamped to the visible chart width, so 450 with a width of 400 draws to 400.
                If mXProgressEnd > pChartZoomWidth Then mXProgressEnd = pChartZoomWidth
                ' The line sits 0.12 inch below the bar's Y plus a configured offset. At 96 DPI, a
                ' Y of 100 and an offset of 2 give 113.52, stored as 114.
                Dim mVertPosn As Integer = mDrawYStartPixels + (0.12 * pG.DpiY) + pDisplayProperties.TaskProgressOffsetPixels
                ' In hatch mode, shadow tasks use the passed pen and other tasks use the
                ' properties' hatch pen. Otherwise the properties' solid progress pen is used and
                ' the passed pen is ignored.
                If pDisplayProperties.DisplayTaskProgressAsHatchStyle Then
                    If mIAMShadowTask Then
                        pG.DrawLine(pPen, pXStart, mVertPosn, mXProgressEnd, mVertPosn)
                    Else
                        pG.DrawLine(pDisplayProperties.PenHatchProgress, pXStart, mVertPosn, mXProgressEnd, mVertPosn)
                    End If
                Else
                    pG.DrawLine(pDisplayProperties.PenProgress, pXStart, mVertPosn, mXProgressEnd, mVertPosn)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds a new calendar span on every call and stores it in mCalSpan. Each span whose first
    ''' day is not a work day in the task calendar gets a filled rectangle. The rectangle is inset
    ''' by half a line width top and bottom and clipped to the chart width.
    ''' </summary>
    Private Sub DrawRectTaskNoWorkSpan(ByVal pG As Graphics, ByVal pProjCal As cProjectSpan, ByVal pPen As Pen, ByVal pRect As Rectangle,
        ByVal pLineWidth As Integer, ByVal pXOffset As Single, ByVal pXScale As Single, ByVal pChartZoomWidth As Integer, ByVal pDefaultDisplayCalendarZID As Integer)
        Dim rr As Rectangle
        Dim mTaskCalZ As Integer = mTaskCalendarZid
        Dim mSpan As cSpan
        mCalSpan = New cCalendarSpan(mTaskCalZ, pProjCal, mDisplayStartDay, mDisplayFinishDay, mcolHiddenWorkDays, pDefaultDisplayCalendarZID, mDurationType)
        Dim mXStart As Integer
        Dim mXEnd As Integer
        Dim mSkip As Boolean
        For Each mSpan In mCalSpan.AllSpans.SpanList
            If mSpan.SpanStartDay.Workday(mTaskCalZ) = False Then
                mSkip = False
                ' Chart pixels minus the scroll offset, times the zoom. For example, a day
                ' starting at 500 with offset 200 and scale 2 gives 600.
                mXStart = (mSpan.SpanStartDay.XStartPixels - pXOffset) * pXScale
                mXEnd = (mSpan.SpanEndDay.XEndPixels - pXOffset) * pXScale
                ' A span starting left of the chart is skipped if it ends at or before 0 or past
                ' the right edge; otherwise its start is clamped to 0.
                If mXStart < 0 Then
                    If mXEnd <= 0 Then
                        mSkip = True
                    ElseIf mXEnd > pChartZoomWidth Then
                        mSkip = True
                    Else
                        mXStart = 0
                    End If
                ElseIf mXStart >= pChartZoomWidth Then
                    If mXEnd > pChartZoomWidth Then
                        mSkip = True
                    ElseIf mXEnd < 0 Then
                        mSkip = True
                    Else
                        mXStart = pChartZoomWidth
                    End If
                Else
                    ' A span starting inside the chart only has its end clamped into the range 0
                    ' to width.
                    If mXEnd < 0 Then
                        mXEnd = 0
                    ElseIf mXEnd > pChartZoomWidth Then
                        mXEnd = pChartZoomWidth
                    End If
                End If
                If mSkip = False Then
                    rr = New Rectangle(mXStart, pRect.Y + (pLineWidth / 2), mXEnd - mXStart, pRect.Height - pLineWidth)
                    pG.FillRectangle(mProperties.BrushTaskNoWorkSpan, rr)
                End If
            End If
        Next
    End Sub
    Public Sub ResizeTaskNameTextBoxUsingAutosize(ByVal Pg As Graphics, ByVal pChartStartXOffset As Integer,
        ByVal pChartBoundsPixels As Rectangle, ByVal pYOffset As Integer, ByVal pTaskBarOffsetPixels As Single,
        ByVal pTaskBarOffsetHalfPixels As Single,
        ByVal pDisplayNumbers As Boolean, ByVal pDisplayNames As Boolean, ByVal pDisplayIds As Boolean)
        mTaskName.ResizeTaskNameTextBox(Pg, pChartStartXOffset, pChartBoundsPixels, pYOffset,
            pTaskBarOffsetPixels, pTaskBarOffsetHalfPixels,
            pDisplayNumbers, pDisplayNames, pDisplayIds)
    End Sub
    ''' <summary>
    ''' Anchors the milestone symbol by day location (start, center or end of the day) and by row
    ''' location (row bottom or top shifted by pYOffset, or the bar's Y). It then fills and outlines
    ''' the rotated symbol moved to that anchor. The returned handle is a square of the symbol
    ''' height, centred horizontally on the anchor and vertically on mDrawYStartPixels.
    ''' </summary>
    Private Function DrawMilestone(ByVal pG As Graphics, ByVal pRect As Rectangle,
        ByVal pXOffset As Single, ByVal pXScale As Single,
        ByVal pYOffset As Single, ByVal pYScale As Single, ByVal pDisplayChartRow As cChartRow) As Rectangle

        'Draw a milestone for a task determine the based upon the position of the row

        Dim mPropertiesMS As cPropertiesMileStone = mPropertiesMileStone
        Dim mMileStoneLocation As System.Drawing.Size
        ' The Size is used as a point: Width holds X and Height holds Y. For example, center
        ' location with X 120 and a half day of 10 gives 130. An unmatched day location leaves the
        ' anchor at 0,0.
        Select Case mPropertiesMS.DayLocation
            Case DalreliaGeneral.eMileStoneDayLocation.DayStartCoord
                mMileStoneLocation = New Size(mDrawXStartPixels, mDrawYStartPixels)
            Case DalreliaGeneral.eMileStoneDayLocation.DayCenterCoord
                mMileStoneLocation = New Size(mDrawXStartPixels + mProject.mDayWidthPixelsHalf, mDrawYStartPixels)
            Case DalreliaGeneral.eMileStoneDayLocation.DayEndCoord
                mMileStoneLocation = New Size(mDrawXStartPixels + mProject.mDayWidthPixels, mDrawYStartPixels)
        End Select
        Select Case mPropertiesMS.RowLocation
            Case DalreliaGeneral.eMileStoneRowLocation.Bottom
                mMileStoneLocation.Height = pDisplayChartRow.RowBottom + pYOffset
            Case DalreliaGeneral.eMileStoneRowLocation.Center
                mMileStoneLocation.Height = mDrawYStartPixels
            Case DalreliaGeneral.eMileStoneRowLocation.Top
                mMileStoneLocation.Height = pDisplayChartRow.RowTop + pYOffset
        End Select

        ' When printing, the symbol paths are rebuilt on every call and the update flag is set.
        ' The next on-screen draw therefore rebuilds them once more before clearing the flag.
        Dim mPrint As Boolean = MainModule.sPrinting
        Dim mBrush As Brush
        Dim mPen As Pen
        If mPrint Then
            If mActualFinish > #12:00:00 AM# Then
                mBrush = mPropertiesMS.BrushComplete
            Else
                mBrush = mPropertiesMS.BrushFill
            End If
            mPen = mPropertiesMS.PenBorder
            mPropertiesMileStone.MileStoneBorderPath = mPropertiesMileStone.InitSymbol(mPropertiesMileStone.HeightInches)
            mPropertiesMileStone.MileStoneBorderPathRotated = mPropertiesMileStone.RotateSymbol(100)
            bNeedToUpdateMileStonePath = True
        Else
            If bNeedToUpdateMileStonePath Then
                mPropertiesMileStone.MileStoneBorderPath = mPropertiesMileStone.InitSymbol(mPropertiesMileStone.HeightInches)
                mPropertiesMileStone.MileStoneBorderPathRotated = mPropertiesMileStone.RotateSymbol(100)
                bNeedToUpdateMileStonePath = False
            End If
            ' On screen, selection takes first priority and also draws the rotate handle. The
            ' search-hide options and trend display use the same selected brush. Only otherwise
            ' does the brush depend on whether an actual finish exists.
            If mSelected Then
                mBrush = mProperties.BrushTaskSelected
                DrawMilestoneRotateHandle(pG, mMileStoneLocation)
            ElseIf (mProject.mDisplayHideTaskSearchSelected And mSearchSelected) Then
                mBrush = mProperties.BrushTaskSelected
            ElseIf (mProject.mDisplayHideTaskSearchUnSelected And Not mSearchSelected) Then
                mBrush = mProperties.BrushTaskSelected
            ElseIf (mProject.mDisplayTrendEnabled And mTrendData) Then
                mBrush = mProperties.BrushTaskSelected
            Else
                If mActualFinish > #12:00:00 AM# Then
                    mBrush = mPropertiesMS.BrushComplete
                Else
                    mBrush = mPropertiesMS.BrushFill
                End If
            End If
            mPen = mPropertiesMS.PenBorder
        End If

        mPropertiesMS.LocationCoord = mMileStoneLocation

        ' Clone copies the rotated point array, so moving the points to the anchor leaves the
        ' stored rotated symbol unchanged.
        Dim mSymbol As PointF() = mPropertiesMS.MileStoneBorderPathRotated.Clone

        Dim HeightQtr As Integer
        Dim HeightQtrRT As Integer
        Dim HeightQtrSize As Single

        Dim mMileStoneHandleLocation As New Rectangle(mMileStoneLocation.Width - mPropertiesMS.HalfHeightPixels,
                                                      mDrawYStartPixels - mPropertiesMS.HalfHeightPixels,
                                                      mPropertiesMS.HeightPixels, mPropertiesMS.HeightPixels)

        ' The lock mark sits at the top left of the drawn symbol, inset and sized as on a task bar.
        HeightQtrRT = mMileStoneLocation.Width - mPropertiesMS.HalfHeightPixels + mProperties.TaskBarOffsetHalf
        ' Top-left of the lock mark. For example, an anchor X of 200, a half symbol height of 8
        ' and a half bar offset of 3 give an X of 195.
        HeightQtr = mMileStoneLocation.Height - mPropertiesMS.HalfHeightPixels
        HeightQtrSize = mProperties.TaskBarOffset

        ' Each symbol point is moved by the anchor, whose Width and Height act as the X and Y
        ' shift.
        For mIndex As Integer = 0 To mSymbol.Length - 1
            mSymbol(mIndex) = PointF.Add(mSymbol(mIndex), mMileStoneLocation)
        Next

        mPropertiesMS.MileStoneBorderPathRotatedOffset = mSymbol
        pG.FillPolygon(mBrush, mPropertiesMS.MileStoneBorderPathRotatedOffset)
        pG.DrawPolygon(mPen, mPropertiesMS.MileStoneBorderPathRotatedOffset)

        mPropertiesMS = Nothing

        ' The lock is drawn on screen only. The user-restricted check comes first and uses a dark
        ' red pen; frozen uses the properties' pen. The 0.05 inch drop is 4.8 pixels at 96 DPI.
        If MainModule.sPrinting = False Then
            If mUserRestricted Then
                With mProperties
                    MainModule.DrawFrozenLock(pG, System.Drawing.Pens.DarkRed, .BrushFrozen,
                        New Rectangle(HeightQtrRT, HeightQtr + 0.05 * pG.DpiY, HeightQtrSize, HeightQtrSize),
                        .TaskBarOffset, .TaskBarOffset2X, .TaskBarOffsetHalf)
                End With
            ElseIf mFrozen Then
                With mProperties
                    MainModule.DrawFrozenLock(pG, .PenFrozen, .BrushFrozen,
                        New Rectangle(HeightQtrRT, HeightQtr + 0.05 * pG.DpiY, HeightQtrSize, HeightQtrSize),
                        .TaskBarOffset, .TaskBarOffset2X, .TaskBarOffsetHalf)
                End With
            End If
        End If
        Return mMileStoneHandleLocation
    End Function

    ''' <summary>
    ''' Reuses the cached calendar span unless it is missing or the span-change flag is set. The
    ''' flag is raised by FinishDay and DurationType and is cleared here once the span is rebuilt.
    ''' </summary>
    Private Sub DrawLineTaskSpan(ByVal pG As Graphics, ByVal pProjCal As cProjectSpan, ByVal pPen As Pen,
        ByVal pXStart As Integer, ByVal pXEnd As Integer, ByVal pXOffset As Single, ByVal pXScale As Single,
        ByVal pYStart As Integer, ByVal pYOffset As Single, ByVal pYScale As Single,
        ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer,
        ByVal pDisplayNoWorkVerticalHatch As Boolean,
        ByVal pDisplayTaskHiddenWorkDays As Boolean, ByVal pDefaultDisplayCalendarZID As Integer,
        ByVal pDisplayProperties As cProperties)


        If mCalSpan Is Nothing Or mTaskSpanChange Then
            mCalSpan = New cCalendarSpan(mTaskCalendarZid, pProjCal, Me.mDisplayStartDay, Me.mDisplayFinishDay, Me.mcolHiddenWorkDays, pDefaultDisplayCalendarZID, mDurationType)
            mTaskSpanChange = False
        End If

        ' Work-time tasks draw each span separately: work spans with the given pen and non-work
        ' spans with the no-work pen. Other duration types draw one straight line from pXStart to
        ' pXEnd.
        If mDurationType = DalreliaGeneral.eDurationType.WorkTime Then
            Dim mSpan As cSpan
            Dim mPdStart As Integer, mPdEnd As Integer
            Dim mSkip As Boolean
            For Each mSpan In mCalSpan.AllSpans.SpanList
                mSkip = False
                ' Start and end come from the span's days with the chart start offset, then are
                ' shifted by pXOffset and scaled. They are clipped with the same rules as
                ' DrawRectTaskNoWorkSpan.
                mPdStart = (mSpan.SpanStartDay(pChartStartXOffset) - pXOffset) * pXScale
                mPdEnd = (mSpan.SpanEndDay.XEndDisplayPixels(pChartStartXOffset) - pXOffset) * pXScale
                If mPdStart < 0 Then
                    If mPdEnd <= 0 Then
                        mSkip = True
                    ElseIf mPdEnd > pChartZoomWidth Then
                        mSkip = True
                    Else
                        mPdStart = 0
                    End If
                ElseIf mPdStart >= pChartZoomWidth Then
                    If mPdEnd > pChartZoomWidth Then
                        mSkip = True
                    ElseIf mPdEnd < 0 Then
                        mSkip = True
                    Else
                        mPdStart = pChartZoomWidth
                    End If
                Else
                    If mPdEnd < 0 Then
                        mPdEnd = 0
                    ElseIf mPdEnd > pChartZoomWidth Then
                        mPdEnd = pChartZoomWidth
                    End If
                End If
                If mSkip = False Then
                    If mSpan.SpanStartIsWorkday Then
                        pG.DrawLine(pPen, mPdStart, pYStart, mPdEnd, pYStart)
                    Else
                        pG.DrawLine(pDisplayProperties.PenTaskNoWorkSpan, mPdStart, pYStart, mPdEnd, pYStart)
                    End If
                End If
            Next
        Else
            pG.DrawLine(pPen, pXStart, pYStart, pXEnd, pYStart)
        End If

        ' For each group of hidden work days, an orange L-shaped mark is drawn at the group's
        ' first day. It runs one to two bar offsets below the line, then one offset to the right.
        ' The group's day count is written beside it in a bold copy of the note font.
        If pDisplayTaskHiddenWorkDays Then
            If Not mcolHiddenWorkDays Is Nothing Then
                If mcolHiddenWorkDays.Count > 0 Then
                    Dim HidSpcCalDays As colCalendarDays
                    Dim HidSpcText As String
                    Dim HidSpcCalDay As cCalendarDay
                    Dim mHidSpcPosX As Integer
                    Dim HidSectioWidth As Integer = pDisplayProperties.TaskBarOffset
                    Dim HidSectioWidth2 As Integer = HidSectioWidth * 2
                    Dim HidSectioWidth3 As Integer = HidSectioWidth * 3
                    Dim HidSectioWidth_Half As Integer = pDisplayProperties.TaskBarOffsetHalf
                    ' The bold font is created per call and disposed after the loop.
                    Dim mFont As Font = New Font(mTaskName.PropertiesNote.TextFont, Drawing.FontStyle.Bold)
                    Dim mBrush As System.Drawing.SolidBrush = mTaskName.PropertiesNote.TextBrush
                    Dim mPen As Pen = New Pen(Color.Orange, 0.3 * MainModule.sPixelsXPerInch)
                    For Each HidSpcCalDays In mcolHiddenWorkDays
                        HidSpcText = CStr(HidSpcCalDays.Count())
                        HidSpcCalDay = HidSpcCalDays.FirstDay
                        ' For example, a first day at 400 with offset 100 and scale 1.5 places the
                        ' mark at 450.
                        mHidSpcPosX = (HidSpcCalDay(pChartStartXOffset) - pXOffset) * pXScale
                        pG.DrawLine(Pens.Orange, mHidSpcPosX, pYStart + HidSectioWidth, mHidSpcPosX, pYStart + HidSectioWidth2)
                        pG.DrawLine(Pens.Orange, mHidSpcPosX, pYStart + HidSectioWidth2, mHidSpcPosX + HidSectioWidth, pYStart + HidSectioWidth2)
                        pG.DrawString(HidSpcText, mFont, mBrush, mHidSpcPosX + HidSectioWidth, pYStart + HidSectioWidth)
                    Next
                    mFont.Dispose()
                    mPen.Dispose()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Zeroes the name label's X and Y deltas.
    ''' </summary>
    Public Sub TextPositionReset()
        mTaskName.TextDeltaXLoc = 0
        mTaskName.TextDeltaYLoc = 0
    End Sub

    ''' <summary>
    ''' Top, Left, Width and Height report the stored bar rectangle.
    ''' </summary>
    Public ReadOnly Property Top() As Integer
        Get
            Return mTaskBar.Top
        End Get
    End Property
    Public ReadOnly Property Left() As Integer
        Get
            Return mTaskBar.Left
        End Get
    End Property
    Public ReadOnly Property Width() As Integer
        Get
            Return mTaskBar.Width
        End Get
    End Property
    Public ReadOnly Property Height() As Integer
        Get
            Return mTaskBar.Height
        End Get
    End Property

    ''' <summary>
    ''' An end-handle hit returns True before anything else and does not change selection. An empty
    ''' selection rectangle clears selection. A relationship under the point returns False, so
    ''' relationships win over the bar. Otherwise the point must pass the task's default indexed
    ''' member and a positive row before an inside point selects the task. A miss leaves the current
    ''' selection as it was.
    ''' </summary>
    Public Function ContainsTaskBar(ByVal pPt As System.Drawing.Point,
        ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer, ByVal pHideTasksForClassesNotSelected As Boolean) As Boolean
        If TaskEndHandleSelected(pPt) Then
            Return True
        End If
        If mTaskSelectionRectangle.IsEmpty Then
            mSelected = False
            mTaskName.IsSelected = False
            Return False
        End If
        Dim mR As cRelationship = mTaskRelationships.Contains(pPt)
        If Not mR Is Nothing Then Return False
        If Me(pChartStartXOffset, pChartZoomWidth, pHideTasksForClassesNotSelected) Then
            If mTaskRow > 0 Then
                If mTaskSelectionRectangle.Contains(pPt) Then
                    mSelected = True
                    mTaskName.IsSelected = True
                    Return True
                End If
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' An empty selection rectangle clears selection even when the point is over the name. A name
    ''' hit selects the task, and a miss changes nothing.
    ''' </summary>
    Public Function ContainsTaskName(ByVal pPt As System.Drawing.Point) As Boolean
        If mTaskSelectionRectangle.IsEmpty Then
            mSelected = False
            mTaskName.IsSelected = False
        ElseIf mTaskName.Contains(pPt) Then
            mSelected = True
            mTaskName.IsSelected = True
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Differs from ContainsTaskBar in three ways. The empty-rectangle check runs first, so handles
    ''' are ignored then. An undrawn chart row returns False. A hit on the name label also selects.
    ''' </summary>
    Public Function Contains(ByVal pPt As System.Drawing.Point, ByVal pChartStartXOffset As Integer,
        ByVal pChartZoomWidth As Integer, ByVal pHideTasksForClassesNotSelected As Boolean) As Boolean
        If mTaskSelectionRectangle.IsEmpty Then
            mSelected = False
            mTaskName.IsSelected = False
        Else


            If mChartRow.Drawn = False Then Return False
            If TaskEndHandleSelected(pPt) Then
                Return True
            End If

            Dim mR As cRelationship = mTaskRelationships.Contains(pPt)
            If Not mR Is Nothing Then
                Return False
            End If

            If Me(pChartStartXOffset, pChartZoomWidth, pHideTasksForClassesNotSelected) Then
                If mTaskRow > 0 Then
                    If mTaskSelectionRectangle.Contains(pPt) Then
                        mSelected = True
                        mTaskName.IsSelected = True
                        Return True
                    ElseIf mTaskName.Contains(pPt) Then
                        mSelected = True
                        mTaskName.IsSelected = True
                        Return True
                    End If
                End If
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' True when the point is over either the start or the end handle.
    ''' </summary>
    Public Function OverTaskEndHandle(ByVal pPt As System.Drawing.Point) As Boolean
        If mStartHandle.Contains(pPt) Then
            Return True
        ElseIf mEndHandle.Contains(pPt) Then
            Return True
        End If
        Return False
    End Function
    Public Function OverTaskBar(ByVal pPt As System.Drawing.Point) As Boolean
        If mTaskSelectionRectangle.Contains(pPt) Then
            Return True
        End If
        Return False
    End Function
    Public Function OverMilestoneRotateHandle(ByVal pPt As System.Drawing.Point) As Boolean
        ' An empty rectangle means no rotate handle is recorded, so the answer is False.
        If mMilestoneRotateHandle = Rectangle.Empty Then Return False
        If mMilestoneRotateHandle.Contains(pPt) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Tests the bar rectangle, then the name label's IsOver, and never changes selection.
    ''' </summary>
    Public Function OverTaskBarOrTaskName(ByVal pPt As System.Drawing.Point) As Boolean
        If mTaskSelectionRectangle.Contains(pPt) Then
            Return True
        ElseIf mTaskName.IsOver(pPt) Then
            Return True
        End If
        Return False
    End Function


#End Region

End Class
