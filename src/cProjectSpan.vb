Imports System.Drawing.Drawing2D
Imports System.IO

<Serializable()> Partial Public Class cProjectSpan


#Region "  Class Properties"
    Private mID As Long
    Private mMaxID As Long
    Private mName As String
    Private mProperties As cProperties
    Private mPropertiesID As Long
    Private mPropertiesCalendar As cPropertiesCalendar
    Private mPropertiesAccounting As cPropertiesAccounting
    ''' <summary>
    ''' Not serialized with the span. Load and LoadSpanSettingsFromFile set it from their pProject
    ''' argument, and InitBrushesAndPens reads the project's chart properties through it.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject
    Private mClonedFromID As Long
    ''' <summary>
    ''' Every day of the span, keyed by date. The SortedList keeps them in date order, so mDayList
    ''' and the saved day records follow that order.
    ''' </summary>
    Private mDays As SortedList(Of DateTime, cCalendarDay)
    ''' <summary>
    ''' Set to mDays.Values in the constructor. SortedList.Values is a live view, so days added
    ''' later through mDays show up here without any copy.
    ''' </summary>
    Private mDayList As IList(Of cCalendarDay)
    ''' <summary>
    ''' Work days keyed by date, with mWorkDayList as its live value view, in the same way as mDays
    ''' and mDayList.
    ''' </summary>
    Private mWorkDays As SortedList(Of DateTime, cCalendarDay)
    Private mWorkDayList As IList(Of cCalendarDay)
    Private mDefaultWorkTimes As colWorkTimeBlocks
    Private mCalendar As cCalendar
    Private mHolidays As colHolidays
    Private mTimeWorking As TimeSpan
    Private mTotalWorkHours As Double
    Private mTotalWorkDays As Long
    Private mCalendarNames As String
    Private mcolNoWorkDays As colNoWorkDays
    Private mFirstDayOfWeek As Integer
    Private mSpanStart As DateTime
    Private mSpanEnd As DateTime
    Private mSelectedDay As cCalendarDay
    Private mSelectedItem As Long
    Private mIsDefaultCalendar As Boolean
    Private mCalendarHeightInches As Single
    Private mDayLineLengthInches As Single
    Private mWeekLineLengthInches As Single
    Private mMonthLineLengthInches As Single
    Private mQuarterLineLengthInches As Single
    Private mYearLineLengthInches As Single
    Private mDayWidthPixels As Single
    Private mHalfDayWidth As Single
    Private mDayWidthPixelsXScaled As Single
    Private mDayWidthInches As Single
    Private mRowHeightInches As Single
    Private mRowHeightPixels As Single
    Private mDisplayStartDay As cCalendarDay
    ''' <summary>
    ''' Not serialized. Holds the display start date read by Load until ResetCollectionsAfterLoad
    ''' looks it up as a day in mDisplayStartDay.
    ''' </summary>
    <NonSerialized()> Private mDisplayStartDate As DateTime
    Private mChartEndDay As cCalendarDay
    ''' <summary>
    ''' Holds the chart end date read by Load until ResetCollectionsAfterLoad turns it into
    ''' mChartEndDay. Like mDisplayStartDate, it is not serialized.
    ''' </summary>
    <NonSerialized()> Private mChartEndDate As DateTime
    Private mChartStartXPixels As Single
    Private mXscale As Single
    Private mWidthScale As Single
    Private mDrawSecondLines As Boolean
    Private mDrawMinuteLines As Boolean
    Private mDrawHourLines As Boolean
    Private mDrawDayLines As Boolean
    Private mDrawWeekLines As Boolean
    Private mDrawMonthLines As Boolean
    Private mDrawQuarterLines As Boolean
    Private mDrawYearLines As Boolean
    Private mCalendarLoaded As Boolean
    Private mCalBounds As RectangleF
    Private mChartBounds As RectangleF
    Public mAccountingChartPlannedMin As Single
    Public mAccountingChartPlannedMax As Single
    Public mAccountingChartPlannedCumTotal As Single
    Public mAccountingChartEarnedMin As Single
    Public mAccountingChartEarnedMax As Single
    Public mAccountingChartEarnedCumTotal As Single
    Public mAccountingChartActualMin As Single
    Public mAccountingChartActualMax As Single
    Public mAccountingChartActualCumTotal As Single
    Private mAccountingYAxisZero As Integer
    Private mAccountingPixelsPerCostValue As Single
    Private mAccountingFirstValueDay As cCalendarDay
    Private mAccountingLastValueDay As cCalendarDay
    Private bNeedToUpdateBrushes As Boolean
    ''' <summary>
    ''' Not serialized, like the other drawing objects built after load.
    ''' </summary>
    <NonSerialized()> Private mDisplayNoWorkVerticalHatchBrush As HatchBrush
#End Region

#Region "  Constructors"
    ''' <summary>
    ''' An empty span for pProject: no days yet, one work-time set (pWorkDayTimes, whose first
    ''' work day is the default work times of new days), the calendar and accounting properties
    ''' from the user defaults, and no calendars. Load or Clone fill in the rest.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pWorkDayTimes As colWorkDayTimes)
        ' The collections are created here, before anything reads them. Save, CalendarCount and
        ' the reset methods use mCalendars, mcolNoWorkDays and mChartHiddenDays without checking
        ' for Nothing.
        mProject = pProject
        mDays = New SortedList(Of DateTime, cCalendarDay)
        mDayList = mDays.Values
        mWorkDays = New SortedList(Of DateTime, cCalendarDay)
        mWorkDayList = mWorkDays.Values
        mWorkDayTimes = pWorkDayTimes
        ' With no work-day set, or an empty one, new days get an empty block list instead of
        ' Nothing. Save can then always call mDefaultWorkTimes.Save.
        If mWorkDayTimes IsNot Nothing AndAlso mWorkDayTimes.Count > 0 Then
            mDefaultWorkTimes = mWorkDayTimes(0)
        Else
            mDefaultWorkTimes = New colWorkTimeBlocks
        End If
        mPropertiesCalendar = New cPropertiesCalendar
        mPropertiesAccounting = New cPropertiesAccounting
        mCalendars = New colCalendars
        mcolNoWorkDays = New colNoWorkDays
        mChartHiddenDays = New cHiddenDays
    End Sub

    ''' <summary>
    ''' A span from pStart to pEnd with one default calendar (the program default holidays and no-work
    ''' days), the class properties pProperties, and the display lines of pPropertiesChart. The days
    ''' themselves are made by InitializeCalendarDays once the project can supply its display
    ''' calendar.
    ''' </summary>
    Public Sub New(ByVal pID As Long, ByVal pName As String, ByVal pStart As Date, ByVal pEnd As Date, _
                   ByVal pProject As cDalreliaProject, ByVal pProperties As cProperties, _
                   ByVal pWorkDayTimes As colWorkDayTimes, ByVal pPropertiesChart As cPropertiesChart)
        ' Me.New must be the first statement. It builds the empty collections that AddCalendar and
        ' the property assignments below fill in.
        Me.New(pProject, pWorkDayTimes)
        mID = pID
        mName = pName
        mSpanStart = pStart
        mSpanEnd = pEnd
        mProperties = pProperties
        ' Only the ID is saved. ResetCollectionsAfterLoad resolves it back to a cProperties object
        ' through the project's PropertiesCollection. Without properties the ID stays 0.
        If pProperties IsNot Nothing Then mPropertiesID = pProperties.ID
        mIsDefaultCalendar = True
        ' The default calendar gets ID 0 and the span's own mcolNoWorkDays collection, which is
        ' new and empty at this point.
        AddCalendar(0, "Default", mcolNoWorkDays)
        ' Without chart properties, the calendar height and the day-line settings keep their zero
        ' defaults until a load or a later UpdateDisplayDayLines call sets them.
        If pPropertiesChart IsNot Nothing Then
            CalendarHeightInches = pPropertiesChart.ChartCalendarHeightInches
            UpdateDisplayDayLines(pPropertiesChart)
        End If
    End Sub
#End Region

#Region "  Save / Load Methods"
    '=========================================================================================================
    '= 
    '=   ......Save Procedures
    '=
    '=========================================================================================================
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        ' Writes the full span record in the exact order Load reads it back. A field added here
        ' must be added to Load at the same place, or every later read is misaligned. The first
        ' sub-record that reports failure stops the save with False and leaves a partly written
        ' stream. The failure is logged only when DebugLevel1 is above 2. Exceptions are shown in
        ' a critical message box and also return False.
        Try
            With pBF
                .Write(CByte(eRecordType.recProjectSpan))
                .Write(mID)
                .Write(mClonedFromID)
                SaveString(pBF, mName)
                .Write(mMaxID)
                ' A span without properties stores ID 0 in place of the ID.
                If mProperties IsNot Nothing Then
                    .Write(mProperties.ID)
                Else
                    .Write(CLng(0))
                End If
                If Not mPropertiesCalendar.Save(pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Project Calendar - Invalid PropertiesCalendar Record")
                    Return False
                End If
                If Not mCalendars.Save(pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Calendars - Invalid Calendar Record")
                    Return False
                End If
                ' Writes the days from mDays, which come out in date order.
                If Not SaveCalendarDays(pBF, mDays) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Project Calendar - Invalid Day Record")
                    Return False
                End If

                If Not mDefaultWorkTimes.Save(pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Project Span - Invalid Work Time Record")
                    Return False
                End If

                If Not mWorkDayTimes.Save(pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Project Span - Invalid Work Day Times Record")
                    Return False
                End If

                .Write(mFirstDayOfWeek)

                ' Both dates are written as the 64-bit value from DateTime.ToBinary. Load reads
                ' each one back through LoadDate.
                .Write(mSpanStart.ToBinary)
                .Write(mSpanEnd.ToBinary)

                .Write(mIsDefaultCalendar)

                .Write(mCalendarHeightInches)

                .Write(mDayLineLengthInches)
                .Write(mWeekLineLengthInches)
                .Write(mMonthLineLengthInches)
                .Write(mQuarterLineLengthInches)
                .Write(mYearLineLengthInches)
                .Write(mDayWidthPixels)
                .Write(mHalfDayWidth)
                .Write(mDayWidthPixelsXScaled)
                .Write(mDayWidthInches)
                .Write(mRowHeightInches)
                .Write(mRowHeightPixels)


                ' Only the dates of the display start and chart end days are stored, and Load
                ' restores the day objects from them later. Both days must be set before Save is
                ' called. If either is Nothing, the exception goes to the Catch below and the save
                ' fails.
                .Write(mDisplayStartDay.DayDate.ToBinary)
                .Write(mChartEndDay.DayDate.ToBinary)
                .Write(mChartStartXPixels)
                .Write(mXscale)
                .Write(mWidthScale)

                .Write(mDrawSecondLines)
                .Write(mDrawMinuteLines)
                .Write(mDrawHourLines)
                .Write(mDrawDayLines)
                .Write(mDrawWeekLines)
                .Write(mDrawMonthLines)
                .Write(mDrawQuarterLines)
                .Write(mDrawYearLines)

                SaveRectangleF(pBF, mCalBounds)
                SaveRectangleF(pBF, mChartBounds)

                If Not mChartHiddenDays.Save(pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Project Span - Invalid HiddenDays Record")
                    Return False
                End If

                If Not mPropertiesAccounting.Save(pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Accounting Properties - Invalid Record")
                    Return False
                End If

                ' The end marker is written as an Int32 after the one-byte start marker. Load
                ' checks it only for files from build 126 on.
                .Write(CInt(eEndRecordType.recProjectSpan))

            End With
            Return True

        Catch excep As Exception
            MsgBox("Error Saving Project Span:" & vbCrLf & excep.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes only the display settings: no ID, name, calendars, days, span dates, chart start X or
    ''' bounds. The result is a separate record that LoadSpanSettingsFromFile reads back field for
    ''' field. There is no Try here, so a write exception reaches the caller. A failing hidden-days
    ''' or accounting sub-record returns False, and the end marker is then never written.
    ''' </summary>
    Public Function SaveSpanSettingsToFile(ByVal pBF As BinaryWriter) As Boolean
        With pBF
            .Write(CByte(eRecordType.recProjectSpanSettings))
            .Write(mFirstDayOfWeek)
            .Write(mIsDefaultCalendar)
            .Write(mCalendarHeightInches)
            .Write(mDayLineLengthInches)
            .Write(mWeekLineLengthInches)
            .Write(mMonthLineLengthInches)
            .Write(mQuarterLineLengthInches)
            .Write(mYearLineLengthInches)
            .Write(mDayWidthPixels)
            .Write(mHalfDayWidth)
            .Write(mDayWidthPixelsXScaled)
            .Write(mDayWidthInches)
            .Write(mRowHeightInches)
            .Write(mRowHeightPixels)

            .Write(mXscale)
            .Write(mWidthScale)

            .Write(mDrawSecondLines)
            .Write(mDrawMinuteLines)
            .Write(mDrawHourLines)
            .Write(mDrawDayLines)
            .Write(mDrawWeekLines)
            .Write(mDrawMonthLines)
            .Write(mDrawQuarterLines)
            .Write(mDrawYearLines)

            If Not mChartHiddenDays.Save(pBF) Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Project Span - Invalid HiddenDays Record")
                Return False
            End If

            If Not mPropertiesAccounting.Save(pBF) Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Accounting Properties - Invalid Record")
                Return False
            End If

            .Write(CInt(eEndRecordType.recProjectSpanSettings))
        End With
        Return True
    End Function

    ''' <summary>
    ''' Reads a record written by SaveSpanSettingsToFile into this span and leaves the days and
    ''' calendars alone. It returns True only when the start byte is the settings marker, every
    ''' sub-record loads and the trailing Int32 matches the end marker. A wrong start byte, a failed
    ''' sub-record or an exception all give False. Any fields read before the failure keep their new
    ''' values.
    ''' </summary>
    Public Function LoadSpanSettingsFromFile(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        With pBF
            Try
                mProject = pProject
                Dim vFileMarker As Byte = .ReadByte
                If vFileMarker = eRecordType.recProjectSpanSettings Then
                    mFirstDayOfWeek = .ReadInt32
                    mIsDefaultCalendar = .ReadBoolean
                    ' Assigned through the property rather than the field, as in Load and the
                    ' second constructor.
                    CalendarHeightInches = .ReadSingle
                    mDayLineLengthInches = .ReadSingle
                    mWeekLineLengthInches = .ReadSingle
                    mMonthLineLengthInches = .ReadSingle
                    mQuarterLineLengthInches = .ReadSingle
                    mYearLineLengthInches = .ReadSingle
                    mDayWidthPixels = .ReadSingle
                    mHalfDayWidth = .ReadSingle
                    mDayWidthPixelsXScaled = .ReadSingle
                    mDayWidthInches = .ReadSingle
                    mRowHeightInches = .ReadSingle
                    mRowHeightPixels = .ReadSingle

                    mXscale = .ReadSingle
                    mWidthScale = .ReadSingle

                    mDrawSecondLines = .ReadBoolean
                    mDrawMinuteLines = .ReadBoolean
                    mDrawHourLines = .ReadBoolean
                    mDrawDayLines = .ReadBoolean
                    mDrawWeekLines = .ReadBoolean
                    mDrawMonthLines = .ReadBoolean
                    mDrawQuarterLines = .ReadBoolean
                    mDrawYearLines = .ReadBoolean

                    ' The hidden-days collection is replaced, not merged, before it is read.
                    mChartHiddenDays = New cHiddenDays
                    If Not mChartHiddenDays.Load(mProject, pBF) Then
                        MsgBox("Error Reading Chart Days to Hide", MsgBoxStyle.Critical)
                        Return False
                    End If
                    mPropertiesAccounting = New cPropertiesAccounting
                    ' The accounting record is read only for files from build 150 on. For older
                    ' files the accounting properties stay at the values of a new
                    ' cPropertiesAccounting.
                    If mProject.sLoadFileVersion.Build >= 150 Then
                        If Not mPropertiesAccounting.Load(mProject, pBF) Then
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Accounting Properties- Invalid Record")
                            Return False
                        End If
                    End If

                    Dim vEOPRecord As Integer = .ReadInt32()
                    If vEOPRecord = eEndRecordType.recProjectSpanSettings Then Return True
                    MsgBox("Error Reading Calendar Properties Record")
                    Return False
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Calendar - Invalid Record")
                End If
                Return False
            Catch excep As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cProject Calendar - " & excep.Message)
            End Try
            Return False

        End With
    End Function

    ''' <summary>
    ''' Reads a record written by Save. The Build of pProject.sLoadFileVersion decides which parts
    ''' are present. Builds below 105 carry an extra list of old day records. Builds from 118 on
    ''' carry the calendar collection, and older ones carry holidays, working-time totals and
    ''' no-work days in its place. Builds 119 to 127 have one more single after the calendar height.
    ''' Hidden days come from build 131, accounting from 150, and the end marker from 126. Object
    ''' references such as properties and the display days come back as IDs and dates, which
    ''' ResetCollectionsAfterLoad resolves afterwards.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        With pBF
            Try
                ' Set first, because the version checks below go through mProject as well as
                ' pProject.
                mProject = pProject
                Dim vFileMarker As Byte = .ReadByte
                If vFileMarker = eRecordType.recProjectSpan Then
                    mID = .ReadInt64
                    mClonedFromID = .ReadInt64
                    mName = LoadString(pBF)
                    ' The stored value is read to keep the stream aligned, and the field is then
                    ' set to 0.
                    mMaxID = .ReadInt64
                    mMaxID = 0
                    mPropertiesID = .ReadInt64
                    mPropertiesCalendar = New cPropertiesCalendar
                    If Not mPropertiesCalendar.Load(pProject, pBF) Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Calendar - Invalid PropertiesCalendar Record")
                        Return False
                    End If
                    ' From build 118 on, the calendars come from the file. For older builds,
                    ' mCalendars keeps the collection from the constructor, and
                    ' ConvertOldCalendarsAfterLoad fills it later from the old per-span data.
                    If pProject.sLoadFileVersion.Build >= 118 Then
                        mCalendars = New colCalendars
                        If Not mCalendars.Load(pProject, pBF) Then
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Calendar - Invalid Day Record")
                            Return False
                        End If
                    End If
                    ' The span ID is passed as the calendar ID for each day. CInt throws
                    ' OverflowException for an ID outside the Integer range, and the Catch below
                    ' turns that into False.
                    If Not LoadCalendarDays(pProject, pBF, CInt(mID)) Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Calendar - Invalid Day Record")
                        Return False
                    End If
                    ' Files from builds below 105 hold a second list of day records. It is read
                    ' only to move past it.
                    If pProject.sLoadFileVersion.Build < 105 Then
                        If Not LoadOldCalendarDays(pProject, pBF) Then
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Calendar - Invalid Workday Record")
                            Return False
                        End If
                    End If

                    mDefaultWorkTimes = New colWorkTimeBlocks
                    If Not mDefaultWorkTimes.Load(pProject, pBF) Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Calendar - Invalid Work Time Block Record")
                        Return False
                    End If

                    mWorkDayTimes = New colWorkDayTimes
                    If Not mWorkDayTimes.Load(pProject, pBF) Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Calendar - Invalid Work Day Times Record")
                        Return False
                    End If

                    ' Before build 118, holidays, working-time totals and no-work days belonged to
                    ' the span itself. They are read into the span's own fields so that
                    ' ConvertOldCalendarsAfterLoad can move them into calendars.
                    If pProject.sLoadFileVersion.Build < 118 Then
                        mHolidays = New colHolidays
                        If Not mHolidays.Load(pProject, pBF) Then
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Calendar - Invalid Holiday Record")
                            Return False
                        End If
                        Dim vTimeWorkingTicks As Long = .ReadInt64
                        ' Stored as a tick count. For example, 288000000000 ticks is 8 hours.
                        mTimeWorking = TimeSpan.FromTicks(vTimeWorkingTicks)
                        mTotalWorkHours = .ReadDouble
                        mTotalWorkDays = .ReadInt64
                        mcolNoWorkDays = New colNoWorkDays
                        If Not mcolNoWorkDays.Load(pProject, pBF) Then
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Calendar - Invalid NoWorkDay Record")
                            Return False
                        End If
                    End If
                    mFirstDayOfWeek = .ReadInt32

                    mSpanStart = LoadDate(pBF)
                    mSpanEnd = LoadDate(pBF)

                    mIsDefaultCalendar = .ReadBoolean

                    CalendarHeightInches = .ReadSingle

                    ' Files from builds 119 to 127 have one extra single here. It is read into a
                    ' local and dropped so that the day-line lengths that follow line up.
                    If pProject.sLoadFileVersion.Build >= 119 And pProject.sLoadFileVersion.Build < 128 Then
                        Dim vCalHeight As Single = .ReadSingle
                    End If
                    mDayLineLengthInches = .ReadSingle
                    mWeekLineLengthInches = .ReadSingle
                    mMonthLineLengthInches = .ReadSingle
                    mQuarterLineLengthInches = .ReadSingle
                    mYearLineLengthInches = .ReadSingle
                    mDayWidthPixels = .ReadSingle
                    mHalfDayWidth = .ReadSingle
                    mDayWidthPixelsXScaled = .ReadSingle
                    mDayWidthInches = .ReadSingle
                    mRowHeightInches = .ReadSingle
                    mRowHeightPixels = .ReadSingle

                    ' Only the dates are kept here, in the non-serialized fields. The day objects
                    ' cannot be looked up until the days' references are restored.
                    mDisplayStartDate = LoadDate(pBF)
                    mChartEndDate = LoadDate(pBF)

                    mChartStartXPixels = .ReadSingle()
                    mXscale = .ReadSingle
                    mWidthScale = .ReadSingle

                    mDrawSecondLines = .ReadBoolean
                    mDrawMinuteLines = .ReadBoolean
                    mDrawHourLines = .ReadBoolean

                    mDrawDayLines = .ReadBoolean
                    mDrawWeekLines = .ReadBoolean
                    mDrawMonthLines = .ReadBoolean
                    mDrawQuarterLines = .ReadBoolean
                    mDrawYearLines = .ReadBoolean

                    mCalBounds = LoadRectangleF(pBF)
                    mChartBounds = LoadRectangleF(pBF)

                    mChartHiddenDays = New cHiddenDays
                    ' Files older than build 131 have no hidden-days record, and the span starts
                    ' with an empty set.
                    If mProject.sLoadFileVersion.Build >= 131 Then
                        If Not mChartHiddenDays.Load(mProject, pBF) Then
                            MsgBox("Error Reading Chart Days to Hide", MsgBoxStyle.Critical)
                            Return False
                        End If
                    Else
                        mChartHiddenDays = New cHiddenDays
                    End If

                    mPropertiesAccounting = New cPropertiesAccounting
                    If mProject.sLoadFileVersion.Build >= 150 Then
                        If Not mPropertiesAccounting.Load(mProject, pBF) Then
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Accounting Properties- Invalid Record")
                            Return False
                        End If
                    End If

                    If DebugLevel1 > 4 Then
                        Dim vMessage As String = "Loaded Project Calendar:" & mID.ToString & " - " & mName _
                                                   & "  Days:" & mDays.Count.ToString
                        LogMessage(LogFileName, vMessage)
                    End If

                    ' Only files from build 126 on end with the end marker. A mismatch there fails
                    ' the load even though every field before it was read. Older files return True
                    ' without the check.
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        Dim vEOPRecord As Integer = .ReadInt32()
                        If vEOPRecord = eEndRecordType.recProjectSpan Then Return True
                        MsgBox("Error Reading Project Span Record")
                        Return False
                    End If

                    Return True

                Else
                    ' A wrong start byte consumes only that byte and returns False with the span
                    ' unchanged apart from mProject.
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Calendar - Invalid Record")
                End If
                Return False
            Catch excep As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cProject Calendar - " & excep.Message)
            End Try
            Return False

        End With
    End Function


#End Region
#Region "  Calendars Collection"

    ''' <summary>
    ''' Used as an index into the calendar collection.
    ''' </summary>
    Private mCurrentCalendar As Integer 'index of current calendar record in use
    Private mCalendars As colCalendars

    Public Property Calendars() As colCalendars
        Get
            Return mCalendars
        End Get
        Set(value As colCalendars)
            mCalendars = value
        End Set
    End Property

    Public Function CalendarCount() As Integer
        Return mCalendars.Count
    End Function

    ''' <summary>
    ''' Reads an Int32 count, then that many day records, and adds each one to this span through
    ''' Add, which keys it by date. A count of zero or less reads nothing and succeeds. The first
    ''' day that fails to load stops the loop with False, and the days read before it stay added.
    ''' </summary>
    Private Function LoadCalendarDays(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader _
                                       , ByVal pCalID As Integer) As Boolean
        With pBF
            Dim vCount As Integer = .ReadInt32
            If vCount > 0 Then
                Dim vDay As cCalendarDay
                For vIndex As Integer = 1 To vCount
                    ' Each day is built with both the project and this span, so it can refer back
                    ' to its owner.
                    vDay = New cCalendarDay(pProject, Me)
                    If Not vDay.Load(pProject, pBF, pCalID) Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cProjectCalendar - Invalid Day Record")
                        Return False
                    End If
                    Me.Add(vDay)
                Next
            End If
            Return True
        End With            'pBF
    End Function

    ''' <summary>
    ''' Same record layout as LoadCalendarDays, with calendar ID 0. The days are read and then
    ''' dropped, never added to mDays, so this only moves the reader past the old records.
    ''' </summary>
    Private Function LoadOldCalendarDays(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        With pBF
            Dim vCount As Integer = .ReadInt32
            If vCount > 0 Then
                Dim vDay As cCalendarDay
                For vIndex As Integer = 1 To vCount
                    vDay = New cCalendarDay(pProject, Me)
                    If Not vDay.Load(pProject, pBF, 0) Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cProjectCalendar - Invalid Day Record")
                        Return False
                    End If
                Next
            End If
            Return True
        End With
    End Function

    ''' <summary>
    ''' Replaces the holidays of the calendar returned by ItemIndexOf for pCalID. If that lookup
    ''' returns Nothing, nothing changes. Any exception is only printed to the debug output, so a
    ''' caller cannot tell that it failed.
    ''' </summary>
    Public Sub SetDefaultHolidaysForCalendar(ByVal pCalID As Integer, ByVal pHolidays As colHolidays)
        Try
            Dim vCal As cCalendar = mCalendars.ItemIndexOf(pCalID)
            If vCal IsNot Nothing Then
                vCal.Holidays = pHolidays
            End If

        Catch excep As Exception
            Debug.Print("cProjectSpan.SetDefaultHolidaysForCalendar: " & excep.Message)
        End Try
    End Sub

#End Region
#Region "  Hidden Days Collection"

    Private mChartHiddenDays As cHiddenDays

    Public Property ChartHiddenDays() As cHiddenDays
        Get
            ' Created on first use, so callers never get Nothing, even when the field was set to
            ' Nothing through the setter.
            If mChartHiddenDays Is Nothing Then mChartHiddenDays = New cHiddenDays
            Return mChartHiddenDays
        End Get
        Set(value As cHiddenDays)
            mChartHiddenDays = value
        End Set
    End Property

#End Region
#Region "  Reset after Load Methods"
    ''' <summary>
    ''' Reconnects object references after a load for spans whose calendars come as a
    ''' colProjectCalendars collection. The days must be reset before Day() looks up the display and
    ''' end days by date. The brushes are built only after that, because they read the calendar and
    ''' chart properties. This overload sets the project's chart start day only when the project has
    ''' none, and does not touch its chart end day or this span's calendars.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject _
                                          , ByVal pCalendars As colProjectCalendars)

        ' Resolves the saved properties ID back to the object that Save stored only by ID.
        mProperties = pProject.PropertiesCollection.Item(mPropertiesID)
        For Each vCDay As cCalendarDay In mDayList
            vCDay.ResetCollectionsAfterLoad(pProject, pCalendars)
        Next

        ' Turns the dates kept by Load into day objects of this span, so that Save can later write
        ' their DayDate values.
        mDisplayStartDay = Day(mDisplayStartDate)
        mChartEndDay = Day(mChartEndDate)
        UpdateDisplayDayLines(pProject.PropertiesChart)
        mCalendarLoaded = True
        InitBrushesAndPens()
        If pProject.mChartStartDay Is Nothing Then _
            pProject.mChartStartDay = FirstDay

    End Sub
    ''' <summary>
    ''' The same reconnection for spans that carry their own calendars. Holidays are reset with the
    ''' argument -1, the calendars are reconnected to the project, and the project's chart start and
    ''' end days are always overwritten with this span's display start and chart end days. The day
    ''' lookups come after the days and calendars are reset. The brushes come last, as in the other
    ''' overload.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject)

        mProperties = pProject.PropertiesCollection.Item(mPropertiesID)
        For Each vCDay As cCalendarDay In mDayList
            vCDay.ResetCollectionsAfterLoad(pProject)
        Next
        ResetCalendarHolidays(-1)
        mCalendars.ResetCollectionsAfterLoad(pProject)

        mDisplayStartDay = Day(mDisplayStartDate)
        pProject.mChartStartDay = mDisplayStartDay
        mChartEndDay = Day(mChartEndDate)
        pProject.mChartEndDay = mChartEndDay
        UpdateDisplayDayLines(pProject.PropertiesChart)
        mCalendarLoaded = True
        InitBrushesAndPens()
    End Sub
#End Region
#Region "  Converting Old Formats"

    ''' <summary>
    ''' Moves the holiday and no-work-day data of old per-span calendars into this span's calendar
    ''' collection. The collection is read from index 1. The first old span gives this span its own
    ''' holidays and no-work days, and clones of both go into the existing first calendar. Every
    ''' later old span becomes a new calendar whose ID is its index. With three old spans, the first
    ''' is merged into FirstCalendar and calendars with IDs 2 and 3 are added.
    ''' </summary>
    Public Sub ConvertOldCalendarsAfterLoad(ByVal pProject As cDalreliaProject _
                                            , ByVal pCalendars As colProjectCalendars)

        Dim vCount As Integer = pCalendars.Count
        If vCount > 0 Then
            Dim vOldCal As cProjectSpan = pCalendars.item(1)
            If vOldCal IsNot Nothing Then
                mHolidays = vOldCal.mHolidays
                mcolNoWorkDays = vOldCal.mcolNoWorkDays
                Dim vCal As cCalendar = mCalendars.FirstCalendar
                If vCal IsNot Nothing Then
                    ' This calls mHolidays.Clone on the old span. It throws if that span was
                    ' loaded from a file new enough that its holidays were never read.
                    vCal.Holidays = vOldCal.mHolidays.Clone
                    vCal.NoWorkDays = vOldCal.mcolNoWorkDays.Clone
                End If
            End If
        End If
        If vCount > 1 Then

            For vIndex As Integer = 2 To vCount
                Dim vOldCal As cProjectSpan = pCalendars.item(vIndex)

                ' Unlike the first calendar, these get the old span's collections passed directly
                ' to the constructor, not clones.
                Dim vCal As New cCalendar(vIndex, vOldCal.Name, vOldCal.mHolidays, vOldCal.mcolNoWorkDays)
                mCalendars.Add(vCal)
            Next
            ' The work totals are recomputed only when calendars were added. A single old calendar
            ' leaves them as loaded.
            ResetTotalWorkHours()
            ResetTimeWorking()
            ResetTotalWorkDays()
        End If
    End Sub


    '---------------------------------------------------------------------------------------------------------------------------------
    '   Load User Defined Holidays from last Holidays File
    '---------------------------------------------------------------------------------------------------------------------------------
    Public Sub LoadUserDefaultHolidays(ByVal pCalID As Integer)
        Dim fs As FileStream = Nothing
        Dim vFileName As String
        Try
            vFileName = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" _
                        & My.Settings.DalreliaProjectDefaultDirectory _
                        & "\" & "Holidays.chf"
            If Not IO.File.Exists(vFileName) Then
                vFileName = My.Application.Info.DirectoryPath() & "\Holidays.chf"
            End If

            fs = File.OpenRead(vFileName)

        Catch excep As Exception
            Debug.Print("frmHolidays:LoadDefaultHolidays-OpenRead: " & excep.Message)
            If fs IsNot Nothing Then fs.Close()
            Exit Sub
        End Try

        Dim vHolidays As New colHolidays

        Try
            ' The holidays are read with no project. They are applied only when the whole load
            ' succeeds, so a partly read file leaves the calendar's holidays as they were. The
            ' stream is closed on both the success and the exception path.
            If vHolidays.Load(Nothing, New BinaryReader(fs)) Then SetDefaultHolidaysForCalendar(pCalID, vHolidays)
            fs.Close()
        Catch excep As Exception
            Debug.Print("frmHolidays:LoadDefaultHolidays-Deserialize: " & excep.Message)
            If fs IsNot Nothing Then fs.Close()
            Exit Sub
        End Try
    End Sub

#End Region
#Region "  WorkDay Times Collection"

    ''' <summary>
    ''' The per-day work-time sets. The first constructor takes the first entry of this collection
    ''' as the default work times for new days.
    ''' </summary>
    Private mWorkDayTimes As colWorkDayTimes

    Public Property WorkDayTimes() As colWorkDayTimes
        Get
            Return mWorkDayTimes
        End Get
        Set(value As colWorkDayTimes)
            mWorkDayTimes = value
        End Set
    End Property

#End Region
#Region "  Set Default Values not saved by Binary Writer"
    Public Property DefaultWorkTimes() As colWorkTimeBlocks
        Get
            Return mDefaultWorkTimes
        End Get
        Set(value As colWorkTimeBlocks)
            mDefaultWorkTimes = value
        End Set
    End Property

    '------------------------------------------------------------------------------------------------------
    '--   Initialize Brushes (not saved, and wasted space to save in many places)
    '------------------------------------------------------------------------------------------------------
    Private Sub InitBrushesAndPens()
        If cCalendarDay.sYearBrush IsNot Nothing Then cCalendarDay.sYearBrush.Dispose()
        If cCalendarDay.sQuarterBrush IsNot Nothing Then cCalendarDay.sQuarterBrush.Dispose()
        If cCalendarDay.sMonthBrush IsNot Nothing Then cCalendarDay.sMonthBrush.Dispose()
        If cCalendarDay.sWeekBrush IsNot Nothing Then cCalendarDay.sWeekBrush.Dispose()
        If cCalendarDay.sDayBrush IsNot Nothing Then cCalendarDay.sDayBrush.Dispose()
        If cCalendarDay.sHourBrush IsNot Nothing Then cCalendarDay.sHourBrush.Dispose()
        If cCalendarDay.sMinuteBrush IsNot Nothing Then cCalendarDay.sMinuteBrush.Dispose()
        If cCalendarDay.sSecondBrush IsNot Nothing Then cCalendarDay.sSecondBrush.Dispose()
        If cCalendarDay.sHiddenWorkDayBrush IsNot Nothing Then cCalendarDay.sHiddenWorkDayBrush.Dispose()
        If cCalendarDay.sEndOfProjectPen IsNot Nothing Then cCalendarDay.sEndOfProjectPen.Dispose()
        If cCalendarDay.sHolidayBrush IsNot Nothing Then cCalendarDay.sHolidayBrush.Dispose()
        With mPropertiesCalendar
            cCalendarDay.sYearBrush = New SolidBrush(.CalendarTextYearFontColor)
            cCalendarDay.sQuarterBrush = New SolidBrush(.CalendarTextQuarterFontColor)
            cCalendarDay.sMonthBrush = New SolidBrush(.CalendarTextMonthFontColor)
            cCalendarDay.sWeekBrush = New SolidBrush(.CalendarTextWeekFontColor)
            cCalendarDay.sDayBrush = New SolidBrush(.CalendarTextDayFontColor)
            cCalendarDay.sHourBrush = New SolidBrush(.CalendarTextHourFontColor)
            cCalendarDay.sMinuteBrush = New SolidBrush(.CalendarTextMinuteFontColor)
            cCalendarDay.sSecondBrush = New SolidBrush(.CalendarTextSecondFontColor)
            cCalendarDay.sHiddenWorkDayBrush = New SolidBrush(mProject.PropertiesChart.HiddenWorkDayColor)
            ' The end-of-project pen is always crimson, 4 units wide, whatever the properties say.
            cCalendarDay.sEndOfProjectPen = New Pen(Color.Crimson, 4.0F)
        End With
        cCalendarDay.sHolidayBrush = New SolidBrush(mProject.PropertiesChart.HolidayColor)
        ' The accounting properties rebuild their own pens, and the reset overloads call this
        ' after every load.
        mPropertiesAccounting.UpdatePens()
    End Sub
#End Region

#Region "  Clone Properties"
    ''' <summary>
    ''' Save writes this value and Load reads it right after the span ID.
    ''' </summary>
    Public Property ClonedFromID() As Long
        Get
            Return mClonedFromID
        End Get
        Set(value As Long)
            mClonedFromID = value
        End Set
    End Property
#End Region


End Class   'cProjectSpan
