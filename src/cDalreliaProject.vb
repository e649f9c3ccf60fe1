Imports System.IO

''' <summary>
''' The project document: one plan with its span of calendar days, its property classes, chart
''' rows, bands, activities, links, notes, marker lines, images, resources, activity codes, users
''' and print zones, plus the display state of its chart. The project file (.cdb) is written and
''' read in cDalreliaProject.2.vb; the shared memory, accounting, user settings and printing members
''' are in cDalreliaProject.3.vb.
''' </summary>
<Serializable()> Public Class cDalreliaProject

#Region " Class Variables "
    Private mID As Long
    Private mGUID As Guid
    Private mName As String = ""
    Private mAccountNumber As String = ""

    Private mProjSpan As cProjectSpan
    Private mProperties As cProperties
    Private mDefaultTaskProperties As cProperties
    Private mPropertiesChart As cPropertiesChart
    Private mPropertiesCollection As colProperties
    Private mChartRows As colChartRows
    Private mBands As colBands
    Private mTasks As colTasks
    Private mRelationships As colRelationships
    Private mChartTextBoxes As colTextBoxes
    Private mMarkerLines As colMarkerLines
    Private mImages As colImages
    Private mResources As colResources
    Private mResourceCategories As colResourceCategories
    Private mActivityCodes As colActivityCodes
    Private mUsersForProject As colUsersForProject
    Private mPrintZones As colPrintZones
    Private mProjectOwnerUser As cUserForProject
    ''' <summary>
    ''' The owner is saved by its user GUID and found again among UsersForProject after a load.
    ''' </summary>
    <NonSerialized()> Private mProjectOwnerUserGUID As String = ""

    <NonSerialized()> Private mChart As frmChart
    Private mChartLocation As Point
    Private mChartSize As Size
    Private mChartMaximized As Boolean

    ''' <summary>
    ''' Project copies of the module values that change with the active project (the work time
    ''' constants of MainModule). SaveSharedMemoryToProjectMemory fills them and
    ''' SetSharedMemoryForProjectChange puts them back.
    ''' </summary>
    Private mWorkSecondsPerDay As Integer
    Private mWorkMinutesPerDay As Integer
    Private mWorkMinutesPerWeek5d As Long
    Private mWorkMinutesPerWeek7d As Long
    Private mWorkMinutesPerMonth As Long
    Private mWorkMinutesPerYear As Long
    Private mWorkHoursPerDay As Integer

    'accounting sums of the root bands, set by SetAccountingValues
    Private mPlannedBandsValue As Single
    Private mEarnedBandsValue As Single
    Private mActualBandsCost As Single
    Private mPlannedBandsResourceValue As Single
    Private mEarnedBandsResourceValue As Single
    Private mActualBandsResourceCost As Single
    Private mPlannedTasksValue As Single
    Private mEarnedTasksValue As Single
    Private mActualTasksCost As Single
    Private mPlannedTasksResourceValue As Single
    Private mEarnedTasksResourceValue As Single
    Private mActualTasksResourceCost As Single
    Private mPlannedSubBandsValue As Single
    Private mEarnedSubBandsValue As Single
    Private mActualSubBandsCost As Single
    Private mPlannedTotalValue As Single
    Private mEarnedTotalValue As Single
    Private mActualTotalCost As Single
#End Region

#Region " Shared Project Fields (used directly by the other classes) "
    'file
    Public sLoadFileVersion As Version
    Public mOpenedFileName As String = ""

    'ID counters of the project
    Public sMaxBandID As Long
    Public sMaxTaskID As Long
    Public sMaxTextBoxID As Long
    Public sMaxPropertyID As Long
    Public sMaxResourceID As Long
    Public sMaxCategoryID As Long
    Public sTotalBands As Long
    Public sTotalBandCollections As Long
    Public sTotalTaskCollections As Long
    Public sTotalLinkCollections As Long
    Public sTotalRowCollections As Long
    Public sTotalTextBoxCollections As Long
    Public sTotalProperties As Long
    Public sTotalResources As Long
    Public sTotalResourceAssignments As Long
    Public sTotalCategories As Long

    'project settings
    Public sChartMaintainPredecessorIntegrity As Boolean
    Public sChartMaintainSuccessorIntegrity As Boolean
    Public sProjectRestrictEditing As Boolean
    Public sProjectRequireCheckoutCheckin As Boolean
    Public mAccountNumberConcatenate As Boolean
    Public mAccountNumberSeparator As String = "-"
    Public mUseIdForWbs As Boolean
    Public mCalendarUpdateMaintainDuration As Boolean
    Public mCalendarClassChangeUpdateAllTasksInClass As Boolean
    <NonSerialized()> Public mCalendarWasUpdated As Boolean
    Public mCalendarDayTextYOffset As Single
    Public mCalendarWeekTextYOffset As Single
    Public mCalendarMonthTextYOffset As Single
    Public mCalendarQuarterTextYOffset As Single
    Public mCalendarYearTextYOffset As Single

    'project days (set by the project start, end and update marker lines)
    Public mProjectStartDay As cCalendarDay
    Public mProjectEndDay As cCalendarDay
    Public mProjectUpdateDay As cCalendarDay

    'shadow project
    <NonSerialized()> Public mShadowProject As cDalreliaProject
    <NonSerialized()> Public mMasterProject As cDalreliaProject
    <NonSerialized()> Public mIAMShadowProject As Boolean
    ''' <summary>
    ''' Task notes found twice while a file is loaded are parked here by cTextBox and removed from
    ''' ChartTextBoxes at the end of the load.
    ''' </summary>
    <NonSerialized()> Public mChartTextBoxesDuplicates As colTextBoxes

    'chart state: the visible window of the chart
    <NonSerialized()> Public mChartStartDay As cCalendarDay
    <NonSerialized()> Public mChartEndDay As cCalendarDay
    <NonSerialized()> Public mChartStartRow As cChartRow
    <NonSerialized()> Public mChartEndRow As cChartRow
    Public mChartStartXOffset As Single
    Public mChartStartYoffset As Single
    Public mChartEndXPixels As Single
    Public mChartZoomWidth As Integer
    Public mChartZoomHeight As Integer
    Public mChartBoundsPixels As Rectangle
    Public mScaleX As Single = 1
    Public mScaleY As Single = 1
    Public mDisplayedCalendarZID As Integer

    'day width and row height
    Public mDayWidthInches As Single
    Public mDayWidthPixels As Single
    Public mDayWidthPixelsHalf As Single
    Public mDayWidthPixelsInitial As Single
    Public mRowHeightInches As Single
    Public mRowHeightPixels As Single
    Public mRowHeightPixelsHalf As Integer
    Public mRowHeightPixelsInitial As Single

    'chart editing
    Public mMoveLockDay As Boolean
    Public mMoveLockRow As Boolean
    Public mTaskNameQuickEdit As Boolean
    Public mTaskModNoteQuickEdit As Boolean
    Public mPrintZoneDisplayLocation As Point

    'display of bands
    Public mDisplayBandNames As Boolean
    Public mDisplayBandNumbers As Boolean
    Public mDisplayBandWbsID As Boolean
    Public mDisplayBandNotes As Boolean = True
    Public mDisplayBandHiddenBoundaries As Boolean
    Public mDisplayBandMaxSubLevel As Integer = Integer.MaxValue
    Public mBandHideCompleted As Boolean
    Public mDisplayHideBandSearchSelected As Boolean
    Public mDisplayHideBandSearchUnSelected As Boolean

    'display of activities
    Public mDisplayTaskNames As Boolean
    Public mDisplayTaskNumbers As Boolean
    Public mDisplayTaskNumberFormat As Integer
    Public mDisplayTaskActivityIDs As Boolean
    Public mDisplayTaskNotes As Boolean = True
    Public mDisplayTaskProgress As Boolean
    Public mDisplayTaskCompleted As Boolean = True
    Public mDisplayTaskMilestones As Boolean = True
    Public mDisplayTaskSearchCodes As Boolean
    Public mDisplayTaskNoPreds As Boolean
    Public mDisplayTaskNoSuccs As Boolean
    Public mDisplayTaskAccounting As Boolean
    Public mDisplayTaskAccountingValue As DalreliaGeneral.eTaskDisplayAccountingValue
    Public mDisplayTotalFloat As Boolean
    Public mDisplayTrendEnabled As Boolean
    Public mDisplayTasksAtEarlyStart As Boolean
    Public mDisplayTasksAtLateStart As Boolean
    Public mDisplayCriticalPath As Boolean
    Public mDisplayNegFreeSlackHighLighted As Boolean
    Public mDisplayLinksFSLimit As Integer
    Public mDisplayHideTaskSearchSelected As Boolean
    Public mDisplayHideTaskSearchUnSelected As Boolean
    Public mHighlightTasksWithSelectedBand As Boolean
    Public mHideActivities As Boolean
    Public mHideEmptyRows As Boolean
    Public mHideTasksForClassesNotSelected As Boolean
    Public mDisplayShadowTasks As Boolean
    Public mDisplayShadowTaskLocation As DalreliaGeneral.eShadowTaskDisplayLocation

    'display of notes, marker lines and accounting
    Public mDisplayChartNotes As Boolean = True
    Public mDisplayMarkerLineAnchorLines As Boolean
    Public mDrawChartAccountingValues As Boolean

    'display of resources
    Public mDisplayResourceNames As Boolean
    Public mDisplayResourceLocation As DalreliaGeneral.eResourceDisplayLocation
    Public mDisplayResourcesByBand As Boolean
    Public mDisplayResourceGraph As Boolean
    Public mDisplayResourceSummary As Boolean
    Public mDisplayResourceSummaryScheduledDaily As Boolean = True
    Public mDisplayResourceSummaryScheduledCumulative As Boolean
    Public mDisplayResourceSummaryActualDaily As Boolean = True
    Public mDisplayResourceSummaryActualCumulative As Boolean
#End Region

#Region " Constructors "
    ''' <summary>
    ''' An empty project: a new ID and GUID, the file version of the running program and the
    ''' user's default settings, but no span, classes or collections. It is the target that
    ''' LoadProject fills.
    ''' </summary>
    Public Sub New()
        mID = Projects.GetUniqueID()
        mGUID = Guid.NewGuid
        sLoadFileVersion = My.Application.Info.Version
        mChartTextBoxesDuplicates = New colTextBoxes(Me)
        SetDefaultSettings()
        SaveSharedMemoryToProjectMemory()
    End Sub

    ''' <summary>
    ''' A new project whose span of days runs from pStartDate through pEndDate, with one property
    ''' class (the default), the default chart properties, empty chart rows and empty collections.
    ''' The chart window is attached later through ProjChart.
    ''' </summary>
    Public Sub New(ByVal pStartDate As Date, ByVal pEndDate As Date)
        Me.New()

        mName = "Project " & mID.ToString
        ' The days of the span are laid out with the day width, so it is set first.
        If mDayWidthInches > 0 And sPixelsXPerInch > 0 Then DayWidthPixels = mDayWidthInches * sPixelsXPerInch
        RowHeightInches = mRowHeightInches

        mPropertiesChart = New cPropertiesChart()
        mPropertiesCollection = New colProperties(Me)
        mProperties = New cProperties(Me, sPixelsXPerInch, sPixelsYPerInch)
        mPropertiesCollection.Add(mProperties)
        mDefaultTaskProperties = mProperties

        ProjSpan = New cProjectSpan(1, "Default", pStartDate.Date, pEndDate.Date, Me, mProperties, New colWorkDayTimes, mPropertiesChart)
        If mProjSpan.Count = 0 Then mProjSpan.InitializeCalendarDays(Me)
        mProperties.ClassCalendar = mProjSpan.Calendars.FirstCalendar

        mChartRows = New colChartRows(Me, mPropertiesChart.ChartDefaultRowsToAdd)
        mBands = New colBands(Me, mProperties)
        mTasks = New colTasks(Me)
        mRelationships = New colRelationships(Me)
        mChartTextBoxes = New colTextBoxes(Me)
        mChartTextBoxes.mMasterProjectCollection = True
        mMarkerLines = New colMarkerLines(Me)
        mImages = New colImages
        mResourceCategories = New colResourceCategories(Me)
        mResourceCategories.ProjectCategoryCollection = True
        mResources = New colResources(Me)
        mResources.ProjectResourceCollection = True
        mActivityCodes = New colActivityCodes
        mUsersForProject = New colUsersForProject
        mPrintZones = New colPrintZones(Me)
    End Sub

    ''' <summary>
    ''' Project settings that come from the user's saved defaults. The chart's own defaults
    ''' (LoadUserChartSavedSettings) read the same settings.
    ''' </summary>
    Private Sub SetDefaultSettings()
        Dim mySettings As My.MySettings = My.Settings
        With mySettings
            mAccountNumber = .AccountingDefaultProjectNumber
            mAccountNumberConcatenate = .AccountingConcatenateAccountNumber
            mAccountNumberSeparator = .AccountingConcatenateSeparator

            sProjectRestrictEditing = .DalreliaProjectRestrictEditing
            sProjectRequireCheckoutCheckin = .DalreliaProjectRequireCheckoutCheckin
            sChartMaintainPredecessorIntegrity = .ChartTaskPredIntegrityOn
            sChartMaintainSuccessorIntegrity = .ChartTaskSuccIntegrityOn

            mCalendarUpdateMaintainDuration = .CalendarUpdateMaintainDuration
            mCalendarClassChangeUpdateAllTasksInClass = .CalendarClassChangeUpdateAllTasks
            mCalendarDayTextYOffset = .CalendarDayTextYOffset
            mCalendarWeekTextYOffset = .CalendarWeekTextYOffset
            mCalendarMonthTextYOffset = .CalendarMonthTextYOffset
            mCalendarQuarterTextYOffset = .CalendarQuarterTextYOffset
            mCalendarYearTextYOffset = .CalendarYearTextYOffset

            mDayWidthInches = .CalendarInchesPerDay
            mRowHeightInches = .ChartRowHeightInches

            mTaskNameQuickEdit = .ChartEditTaskNamesOnKeyPress
            mTaskModNoteQuickEdit = False
            mMoveLockDay = Not .ChartTaskAllowDayMove
            mMoveLockRow = Not .ChartTaskAllowRowMove
            mHideActivities = .ChartHideActivities
            mHideEmptyRows = .ChartHideEmptyRows
            mPrintZoneDisplayLocation = .PrintZoneFormStartLocation
            mDisplayMarkerLineAnchorLines = .DisplayMarkerLineAnchorLines
            mHighlightTasksWithSelectedBand = .ChartHighlightTasksWithSelectedBand

            mDisplayBandNames = .DisplayBandNames
            mDisplayBandNumbers = .DisplayBandNumbers
            mDisplayBandWbsID = .DisplayBandWbsIds
            mDisplayTaskNames = .DisplayTaskNames
            mDisplayTaskNumbers = .DisplayTaskNumbers
            mDisplayTaskNumberFormat = .DisplayTaskNumberFormat
            mDisplayTotalFloat = .DisplayTotalFloat
            mDisplayTaskProgress = .DisplayTaskProgress
            mDisplayTaskActivityIDs = .DisplayTaskActivityIDs
        End With
    End Sub
#End Region

#Region " Identity "
    ''' <summary>
    ''' Number of the project among the projects opened in this session (colDalreliaProjects).
    ''' It is not kept in the file: a loaded project gets a new one.
    ''' </summary>
    Public ReadOnly Property ID() As Long
        Get
            Return mID
        End Get
    End Property

    Public Property gID() As Guid
        Get
            Return mGUID
        End Get
        Set(ByVal value As Guid)
            mGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The GUID as text; two project objects are the same plan when it matches.
    ''' </summary>
    Public ReadOnly Property globalID() As String
        Get
            Return mGUID.ToString
        End Get
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = ""
            mName = value
        End Set
    End Property

    Public Property AccountNumber() As String
        Get
            Return mAccountNumber
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = ""
            mAccountNumber = value
        End Set
    End Property

    Public Property ProjectOwnerUser() As cUserForProject
        Get
            Return mProjectOwnerUser
        End Get
        Set(ByVal value As cUserForProject)
            mProjectOwnerUser = value
        End Set
    End Property

    ''' <summary>
    ''' Day number of pDate within the project: the project start day is day 1, the days after it
    ''' count up and the days before it count down from -1 (there is no day 0), the same
    ''' numbering as cCalendarDay.DayOfProject. A date outside the span of days gives 0.
    ''' </summary>
    Default Public ReadOnly Property DayOfProject(ByVal pDate As Date) As Integer
        Get
            If mProjSpan Is Nothing Then Return 0
            Dim lDay As cCalendarDay = mProjSpan.Day(pDate.Date)
            Dim lStartDay As cCalendarDay = ProjectStartDay
            If lDay Is Nothing Or lStartDay Is Nothing Then Return 0
            Dim lDays As Integer = CInt(lDay.DayDate.Subtract(lStartDay.DayDate).TotalDays)
            If lDays >= 0 Then
                Return lDays + 1
            Else
                Return lDays
            End If
        End Get
    End Property
#End Region

#Region " Collections and Properties "
    Public Property ProjSpan() As cProjectSpan
        Get
            Return mProjSpan
        End Get
        Set(ByVal value As cProjectSpan)
            mProjSpan = value
        End Set
    End Property

    ''' <summary>
    ''' The project's own property class (the first of PropertiesCollection).
    ''' </summary>
    Public ReadOnly Property Properties() As cProperties
        Get
            Return mProperties
        End Get
    End Property

    ''' <summary>
    ''' The class given to new activities; the class tool button of the chart changes it.
    ''' </summary>
    Public Property DefaultTaskProperties() As cProperties
        Get
            If mDefaultTaskProperties Is Nothing Then Return mProperties
            Return mDefaultTaskProperties
        End Get
        Set(ByVal value As cProperties)
            mDefaultTaskProperties = value
        End Set
    End Property

    Public ReadOnly Property PropertiesChart() As cPropertiesChart
        Get
            Return mPropertiesChart
        End Get
    End Property

    Public ReadOnly Property PropertiesCollection() As colProperties
        Get
            Return mPropertiesCollection
        End Get
    End Property

    Public ReadOnly Property ChartRows() As colChartRows
        Get
            Return mChartRows
        End Get
    End Property

    Public Property Bands() As colBands
        Get
            Return mBands
        End Get
        Set(ByVal value As colBands)
            mBands = value
        End Set
    End Property

    Public Property Tasks() As colTasks
        Get
            Return mTasks
        End Get
        Set(ByVal value As colTasks)
            mTasks = value
        End Set
    End Property

    Public ReadOnly Property Relationships() As colRelationships
        Get
            Return mRelationships
        End Get
    End Property

    Public ReadOnly Property ChartTextBoxes() As colTextBoxes
        Get
            Return mChartTextBoxes
        End Get
    End Property

    Public ReadOnly Property MarkerLines() As colMarkerLines
        Get
            Return mMarkerLines
        End Get
    End Property

    Public ReadOnly Property Images() As colImages
        Get
            Return mImages
        End Get
    End Property

    Public ReadOnly Property Resources() As colResources
        Get
            Return mResources
        End Get
    End Property

    Public Property ResourceCategories() As colResourceCategories
        Get
            Return mResourceCategories
        End Get
        Set(ByVal value As colResourceCategories)
            mResourceCategories = value
        End Set
    End Property

    Public ReadOnly Property ActivityCodes() As colActivityCodes
        Get
            Return mActivityCodes
        End Get
    End Property

    Public Property UsersForProject() As colUsersForProject
        Get
            Return mUsersForProject
        End Get
        Set(ByVal value As colUsersForProject)
            mUsersForProject = value
        End Set
    End Property

    Public ReadOnly Property PrintZones() As colPrintZones
        Get
            Return mPrintZones
        End Get
    End Property
#End Region

#Region " Chart "
    ''' <summary>
    ''' The chart window that shows this project. ProjChart and ofChart are the same window.
    ''' </summary>
    Public Property ProjChart() As frmChart
        Get
            Return mChart
        End Get
        Set(ByVal value As frmChart)
            mChart = value
        End Set
    End Property

    Public Property ofChart() As frmChart
        Get
            Return mChart
        End Get
        Set(ByVal value As frmChart)
            mChart = value
        End Set
    End Property

    Public Property ChartLocation() As Point
        Get
            Return mChartLocation
        End Get
        Set(ByVal value As Point)
            mChartLocation = value
        End Set
    End Property

    Public Property ChartSize() As Size
        Get
            Return mChartSize
        End Get
        Set(ByVal value As Size)
            mChartSize = value
        End Set
    End Property

    Public Property ChartMaximized() As Boolean
        Get
            Return mChartMaximized
        End Get
        Set(ByVal value As Boolean)
            mChartMaximized = value
        End Set
    End Property

    Public Property DisplayedCalendarZID() As Integer
        Get
            Return mDisplayedCalendarZID
        End Get
        Set(ByVal value As Integer)
            mDisplayedCalendarZID = value
        End Set
    End Property

    Public Property HideTasksForClassesNotSelected() As Boolean
        Get
            Return mHideTasksForClassesNotSelected
        End Get
        Set(ByVal value As Boolean)
            mHideTasksForClassesNotSelected = value
        End Set
    End Property

    ''' <summary>
    ''' Width of a day in inches. ProjSpan.Draw sets it from the day width in pixels at the DPI of
    ''' the graphics it draws on, so the width survives a change of DPI (SetSharedMemoryForDPI).
    ''' </summary>
    Public Property DayWidthInches() As Single
        Get
            Return mDayWidthInches
        End Get
        Set(ByVal value As Single)
            mDayWidthInches = value
        End Set
    End Property

    Public Property DayWidthPixels() As Single
        Get
            Return mDayWidthPixels
        End Get
        Set(ByVal value As Single)
            mDayWidthPixels = value
            mDayWidthPixelsHalf = value / 2
        End Set
    End Property

    ''' <summary>
    ''' Setting the height in inches sets the height in pixels at the current screen DPI, and the
    ''' other way round.
    ''' </summary>
    Public Property RowHeightInches() As Single
        Get
            Return mRowHeightInches
        End Get
        Set(ByVal value As Single)
            mRowHeightInches = value
            mRowHeightPixels = value * sPixelsYPerInch
            mRowHeightPixelsHalf = CInt(mRowHeightPixels / 2)
        End Set
    End Property

    Public Property RowHeightPixels() As Single
        Get
            Return mRowHeightPixels
        End Get
        Set(ByVal value As Single)
            mRowHeightPixels = value
            mRowHeightPixelsHalf = CInt(value / 2)
            If sPixelsYPerInch > 0 Then mRowHeightInches = value / sPixelsYPerInch
        End Set
    End Property
#End Region

#Region " Project Days "
    ''' <summary>
    ''' The day of the project start marker line, or the first day of the span when the project has
    ''' no start line.
    ''' </summary>
    Public Property ProjectStartDay() As cCalendarDay
        Get
            If mProjectStartDay Is Nothing And mProjSpan IsNot Nothing Then Return mProjSpan.FirstDay
            Return mProjectStartDay
        End Get
        Set(ByVal value As cCalendarDay)
            mProjectStartDay = value
        End Set
    End Property

    ''' <summary>
    ''' The day of the project end marker line, or the last day of the span when the project has
    ''' no end line.
    ''' </summary>
    Public Property ProjectEndDay() As cCalendarDay
        Get
            If mProjectEndDay Is Nothing And mProjSpan IsNot Nothing Then Return mProjSpan.Lastday
            Return mProjectEndDay
        End Get
        Set(ByVal value As cCalendarDay)
            mProjectEndDay = value
        End Set
    End Property

    ''' <summary>
    ''' The day of the project update (status) marker line; Nothing when there is none.
    ''' </summary>
    Public Property ProjectUpdateDay() As cCalendarDay
        Get
            Return mProjectUpdateDay
        End Get
        Set(ByVal value As cCalendarDay)
            mProjectUpdateDay = value
        End Set
    End Property

    ''' <summary>
    ''' Date of the project update day; Date.MinValue when there is no update line. The callers
    ''' check ProjectUpdateDay first.
    ''' </summary>
    Public ReadOnly Property ProjectModifiedDate() As Date
        Get
            If mProjectUpdateDay Is Nothing Then Return Date.MinValue
            Return mProjectUpdateDay.DayDate
        End Get
    End Property

    ''' <summary>
    ''' Where the critical path analysis starts: the update day, or the project start day when
    ''' there is no update line.
    ''' </summary>
    Public ReadOnly Property CriticalStartDay() As cCalendarDay
        Get
            If mProjectUpdateDay IsNot Nothing Then Return mProjectUpdateDay
            Return ProjectStartDay
        End Get
    End Property

    ''' <summary>
    ''' Where the critical path analysis ends: the project end day.
    ''' </summary>
    Public Function CriticalEndDay() As cCalendarDay
        Return ProjectEndDay
    End Function

    ''' <summary>
    ''' Takes the next activity ID of the project.
    ''' </summary>
    Public ReadOnly Property NewTaskIDLong() As Long
        Get
            sMaxTaskID += 1
            Return sMaxTaskID
        End Get
    End Property
#End Region

#Region " Accounting Values "
    Public ReadOnly Property PlannedBandsValue() As Single
        Get
            Return mPlannedBandsValue
        End Get
    End Property
    Public ReadOnly Property EarnedBandsValue() As Single
        Get
            Return mEarnedBandsValue
        End Get
    End Property
    Public ReadOnly Property ActualBandsCost() As Single
        Get
            Return mActualBandsCost
        End Get
    End Property
    Public ReadOnly Property PlannedBandsResourceValue() As Single
        Get
            Return mPlannedBandsResourceValue
        End Get
    End Property
    Public ReadOnly Property EarnedBandsResourceValue() As Single
        Get
            Return mEarnedBandsResourceValue
        End Get
    End Property
    Public ReadOnly Property ActualBandsResourceCost() As Single
        Get
            Return mActualBandsResourceCost
        End Get
    End Property
    Public ReadOnly Property PlannedTasksValue() As Single
        Get
            Return mPlannedTasksValue
        End Get
    End Property
    Public ReadOnly Property EarnedTasksValue() As Single
        Get
            Return mEarnedTasksValue
        End Get
    End Property
    Public ReadOnly Property ActualTasksCost() As Single
        Get
            Return mActualTasksCost
        End Get
    End Property
    Public ReadOnly Property PlannedTasksResourceValue() As Single
        Get
            Return mPlannedTasksResourceValue
        End Get
    End Property
    Public ReadOnly Property EarnedTasksResourceValue() As Single
        Get
            Return mEarnedTasksResourceValue
        End Get
    End Property
    Public ReadOnly Property ActualTasksResourceCost() As Single
        Get
            Return mActualTasksResourceCost
        End Get
    End Property
    Public ReadOnly Property PlannedSubBandsValue() As Single
        Get
            Return mPlannedSubBandsValue
        End Get
    End Property
    Public ReadOnly Property EarnedSubBandsValue() As Single
        Get
            Return mEarnedSubBandsValue
        End Get
    End Property
    Public ReadOnly Property ActualSubBandsCost() As Single
        Get
            Return mActualSubBandsCost
        End Get
    End Property
    Public ReadOnly Property PlannedTotalValue() As Single
        Get
            Return mPlannedTotalValue
        End Get
    End Property
    Public ReadOnly Property EarnedTotalValue() As Single
        Get
            Return mEarnedTotalValue
        End Get
    End Property
    Public ReadOnly Property ActualTotalCost() As Single
        Get
            Return mActualTotalCost
        End Get
    End Property

    ''' <summary>
    ''' Percent complete of the project's bands; pReCalc recalculates their progress first.
    ''' </summary>
    Public Function PercentComplete(Optional ByVal pReCalc As Boolean = True) As Single
        If mBands Is Nothing Then Return 0
        Return mBands.PercentComplete(pReCalc)
    End Function
#End Region

End Class
