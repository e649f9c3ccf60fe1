' Models one calendar date within a cProjectSpan: fields derived from the date, project-relative
' numbering, per-calendar work-day and holiday flags, chart pixel positions, work-time queries and
' daily cost totals. SetDateProperties fills the calendar fields whenever the date changes, and
' SetProjectDatePropeties fills the project fields that the dual-mode properties return in
' sequential display. Arrays indexed by pCalZID hold one entry per calendar. After Load or
' deserialization, ResetCollectionsAfterLoad must reattach the span and finish the date fields.
' Drawing uses Shared fonts, pens and positions set by callers, and Shared flags that carry
' boundaries across zero-width days, so the order of draw calls matters.
Imports System.IO
Imports System.Math

''' <summary>
''' Instance fields without NonSerialized travel with .NET serialization; the pixel positions, tCal
''' and mProject do not, so the owner must restore the project and recompute positions after
''' deserializing.
''' </summary>
<Serializable()> Public Class cCalendarDay
    ''' <summary>
    ''' Owning span, set by the constructors, ResetCollectionsAfterLoad or the ProjectSpan setter.
    ''' It is cleared while the formatter writes the day, so the span is not serialized with each
    ''' day.
    ''' </summary>
    Dim mProjectSpan As cProjectSpan
    Dim mCalendars As colCalendars
    ''' <summary>
    ''' Holds the span between OnSerializing and OnSerialized so it can be put back once the day has
    ''' been written.
    ''' </summary>
    <NonSerialized()> Private tCal As cProjectSpan
    <NonSerialized()> Private mProject As cDalreliaProject
    ''' <summary>
    ''' Span ID captured by OnSerializing and by the ProjectSpan setter. Load replaces the stored
    ''' value with its pCalID argument, and the two-argument ResetCollectionsAfterLoad only tests
    ''' whether it is positive.
    ''' </summary>
    Dim mCalID As Int64
    ''' <summary>
    ''' A clone starts with ID 0 until its owner assigns one, while mClonedFromID keeps the source
    ''' day's ID.
    ''' </summary>
    Dim mID As Int64 = 0
    Dim mClonedFromID As Int64 = 0
    Dim mName As String = "" '(string) name of DAY
    Dim mKey As String '(int64) % strformat("0000",mYearNo) % strformat("00",mMonthNo) % strformat("00",DayNo)  -- 20090505
    Dim mDayDate As Date '(Date) CurrentDay
    ''' <summary>
    ''' Day number within the span. The detailed constructor sets it to the day ID, and
    ''' SetProjectDatePropeties and DisplayDayText subtract the project start day's value from it to
    ''' number days relative to the project.
    ''' </summary>
    Dim mSpanDays As Integer '(int64) day datevalue
    'Work days may be different for each Calendar... 
    Dim mWorkDays() As Integer = {0}       'total work days. maintained on a calendar basis
    ''' <summary>
    ''' mWorkDays above and these flag arrays hold one entry per calendar, indexed by pCalZID. Every
    ''' lookup indexes them directly, so pCalZID must be below the length set by
    ''' InitializeArraysForCalendars or the detailed constructor. mWorkDay starts from
    ''' DefaultWorkDay, Monday to Friday.
    ''' </summary>
    Dim mWorkDay() As Boolean = {False}    'total work day. maintained on a calendar basis
    Dim mHoliday() As Boolean = {False}    'holiday. maintained on a calendar basis
    ''' <summary>
    ''' Only the inch position is saved; the pixel fields below are filled by the caller for each
    ''' layout and are not serialized.
    ''' </summary>
    Dim mXStartInches As Single = 0        'X-Location in inches
    ''' <summary>
    ''' Absolute pixel position of the day's left edge. Draw converts it with (mXStartPixels -
    ''' pXoffset) * pXscale, and the display properties subtract the chart's scroll offset.
    ''' </summary>
    <NonSerialized()> Dim mXStartPixels As Integer = 0        'X-Location in pixels
    <NonSerialized()> Dim mXStart As Integer = 0              'adjusted XStartPixels
    <NonSerialized()> Dim mXCenterPixels As Integer = 0       'adjusted XCenter pixels
    <NonSerialized()> Dim mXEndPixels As Integer = 0         'X-Location in pixels
    ''' <summary>
    ''' Width in pixels set through SetDayWidth. Zero marks a day that takes no room on the chart,
    ''' and the drawing code then passes its boundary lines and week labels on to the next day with
    ''' width.
    ''' </summary>
    <NonSerialized()> Dim mDayWidth As Integer = 0            'Display Width in pixels
    Dim mWorkDayOverride() As Boolean = {False} 'initial setting or work day. maintained on a calendar basis
 
    ''' <summary>
    ''' Work time blocks for the day. The constructors and ResetCollectionsAfterLoad point it at the
    ''' span's DefaultWorkTimes collection and Clone copies the reference, so unless replaced it is
    ''' one collection shared with other days.
    ''' </summary>
    Dim mWorkTimes As colWorkTimeBlocks
    ''' <summary>
    ''' Calendar-week flags from SetDateProperties: Monday is first, Wednesday mid and Friday last
    ''' (DayOfWeek values 1, 3 and 5).
    ''' </summary>
    Dim mIsFirstDayOfWeek As Boolean = False
    Dim mIsMidDayOfWeek As Boolean = False
    Dim mIsLastDayOfWeek As Boolean = False
    Dim mIsWeekDay As Boolean = False
    Dim mIsFirstDayOfMonth As Boolean = False
    Dim mIsFirstDayOfQuarter As Boolean = False
    Dim mIsFirstDayOfYear As Boolean = False
    Dim mIsFirstMonthOfYear As Boolean = False
    ''' <summary>
    ''' mWeek7dOfYear is 1 on January 1 and steps up each Monday; mWeek5dOfYear steps up every five
    ''' days from an offset set by January 1's weekday.
    ''' </summary>
    Dim mWeek5dOfYear As Integer
    Dim mWeek7dOfYear As Integer
    Dim mMonthOfYear As Integer 'NOTE: YearlyMonth - 1 = monthIndex item
    Dim mQuarterOfYear As Integer
    Dim mYearNo As Integer
    Dim mDayOfYear As Integer
    Dim mDayOfMonth As Integer
    Dim mDayOfWeek As Integer
    ''' <summary>
    ''' When True, the dual-mode properties (QuarterOfYear, YearNo, DayOfMonth, MonthOfYear, the
    ''' IsFirst and IsLast properties and the name properties) return project-numbered values
    ''' instead of calendar values. The constructors start it False; SetProjectDatePropeties copies
    ''' it from a cCalendar and Clone copies it from the source day.
    ''' </summary>
    Dim mDisplaySequentialCalendar As Boolean = False
    Dim mDisplaySeqDay As Boolean = False
    Dim mDisplaySeqWeek As Boolean = False
    Dim mDisplaySeqMonth As Boolean = False
    Dim mDisplaySeqQtr As Boolean = False
    Dim mDisplaySeqYear As Boolean = False
    ''' <summary>
    ''' Cycle position that SetProjectDatePropeties treats as the first day of a project-numbered
    ''' 5-day or 7-day week.
    ''' </summary>
    Dim mDisplaySeqFirstDayOfWeek As Integer = 1
    ''' <summary>
    ''' Project-relative numbering filled by SetProjectDatePropeties: days, weeks, months, quarters
    ''' and years counted from the project start day with fixed 5- and 7-day weeks, 30-day months,
    ''' 3-month quarters and 360-day years. Values are positive from the start day and negative
    ''' before it. None of them is written by Save, and DisplayDayText also rewrites mDayOfProject.
    ''' </summary>
    Dim mDayOfProject As Integer
    Dim mDayOfProject5dWeek As Integer  'display 5 - say Friday, then return back to Monday
    Dim mDayOfProject7dWeek As Integer
    Dim mDayOfProjectMonth As Integer
    Dim mDayOfProjectYear As Integer
    Dim mWeek5dOfProject As Integer
    Dim mWeek7dOfProject As Integer
    Dim mWeekOfProject As Integer
    Dim mMonthOfProjectQuarter As Integer
    Dim mMonthOfProject As Integer
    Dim mMonthOfProjectYear As Integer
    Dim mQuarterOfProject As Integer
    Dim mQuarterOfProjectYear As Integer
    Dim mYearOfProject As Integer
    Dim mIsBeforeProjectStart As Boolean = False
    Dim mIsAfterProjectFinish As Boolean = False
    Dim mIsFirstDayOfProject5dWeek As Boolean = False
    Dim mIsFirstDayOfProject7dWeek As Boolean = False
    Dim mIsMidDayOfProject5dWeek As Boolean = False
    Dim mIsMidDayOfProject7dWeek As Boolean = False
    Dim mIsLastDayOfProject5dWeek As Boolean = False
    Dim mIsLastDayOfProject7dWeek As Boolean = False
    Dim mIsFirstDayOfProjectMonth As Boolean = False
    Dim mIsFirstDayOfProjectQuarter As Boolean = False
    Dim mIsFirstDayOfProjectYear As Boolean = False
    Dim mIsFirstMonthOfProjectYear As Boolean = False
    Dim mWeekStartDate As Date
    Dim mDayOfMonthName As String 'day name for display
    Dim mWeekDayName As String 'week name for display
    Dim mWeekDayName3 As String 'week name for display
    Dim mWeekDayName1 As String 'week name for display
    Dim mDayName As String 'day name for display
    Dim mYearName As String 'year name for display
    Dim mMonthName As String 'month name for display
    Dim mMonthName3 As String 'month name for display
    Dim mMonthName1 As String 'month name for display
    Dim mQuarterName As String 'quarter name
    ''' <summary>
    ''' Shared layout values, fonts, brushes and pens used by every day's drawing methods. They
    ''' start as zero or Nothing and must be assigned by the owner before any draw call.
    ''' </summary>
    <NonSerialized()> Public Shared sCalendarHeightInches As Single
    <NonSerialized()> Public Shared sDayLineLengthInches As Single
    <NonSerialized()> Public Shared sWeekLineLengthInches As Single
    <NonSerialized()> Public Shared sMonthLineLengthInches As Single
    <NonSerialized()> Public Shared sQuarterLineLengthInches As Single
    <NonSerialized()> Public Shared sYearLineLengthInches As Single
    <NonSerialized()> Public Shared sDayLineYStartPixels As Single
    <NonSerialized()> Public Shared sDayLineYStopPixels As Single
    <NonSerialized()> Public Shared sDayTextYStartPixels As Single
    <NonSerialized()> Public Shared sWeekLineYStartPixels As Single
    <NonSerialized()> Public Shared sWeekLineYStopPixels As Single
    <NonSerialized()> Public Shared sWeekTextYStartPixels As Single
    <NonSerialized()> Public Shared sMonthLineYStartPixels As Single
    <NonSerialized()> Public Shared sMonthLineYStopPixels As Single
    <NonSerialized()> Public Shared sMonthTextYStartPixels As Single
    <NonSerialized()> Public Shared sQuarterLineYStartPixels As Single
    <NonSerialized()> Public Shared sQuarterLineYStopPixels As Single
    <NonSerialized()> Public Shared sQuarterTextYStartPixels As Single
    <NonSerialized()> Public Shared sYearLineYStartPixels As Single
    <NonSerialized()> Public Shared sYearLineYStopPixels As Single
    <NonSerialized()> Public Shared sYearTextYStartPixels As Single
    <NonSerialized()> Public Shared sXHalfInch As Single
    <NonSerialized()> Public Shared sXPixelsPerPoint As Single
    <NonSerialized()> Public Shared sDayTextCharWidth As Single
    <NonSerialized()> Public Shared sDayTextCharHeight As Single
    <NonSerialized()> Public Shared sWeekTextCharWidth As Single
    <NonSerialized()> Public Shared sWeekTextCharHeight As Single
    <NonSerialized()> Public Shared sMonthTextCharWidth As Single
    <NonSerialized()> Public Shared sMonthTextCharHeight As Single
    <NonSerialized()> Public Shared sQuarterTextCharWidth As Single
    <NonSerialized()> Public Shared sQuarterTextCharHeight As Single
    <NonSerialized()> Public Shared sYearTextCharWidth As Single
    <NonSerialized()> Public Shared sYearTextCharHeight As Single
    <NonSerialized()> Public Shared sYearBrush As SolidBrush
    <NonSerialized()> Public Shared sQuarterBrush As SolidBrush
    <NonSerialized()> Public Shared sMonthBrush As SolidBrush
    <NonSerialized()> Public Shared sWeekBrush As SolidBrush
    <NonSerialized()> Public Shared sDayBrush As SolidBrush
    <NonSerialized()> Public Shared sHourBrush As SolidBrush
    <NonSerialized()> Public Shared sMinuteBrush As SolidBrush
    <NonSerialized()> Public Shared sSecondBrush As SolidBrush
    <NonSerialized()> Public Shared sHolidayBrush As SolidBrush
    <NonSerialized()> Public Shared sHiddenWorkDayBrush As SolidBrush
    <NonSerialized()> Public Shared sEndOfProjectPen As Pen
    <NonSerialized()> Public Shared gDayPen As Pen
    <NonSerialized()> Public Shared gWeekPen As Pen
    <NonSerialized()> Public Shared gMonthPen As Pen
    <NonSerialized()> Public Shared gQuarterPen As Pen
    <NonSerialized()> Public Shared gYearPen As Pen
    <NonSerialized()> Public Shared sYearFont As Font
    <NonSerialized()> Public Shared sQuarterFont As Font
    <NonSerialized()> Public Shared sMonthFont As Font
    <NonSerialized()> Public Shared sWeekFont As Font
    <NonSerialized()> Public Shared sDayFont As Font
    <NonSerialized()> Public Shared sHourFont As Font
    <NonSerialized()> Public Shared sMinuteFont As Font
    <NonSerialized()> Public Shared sSecondFont As Font
    ''' <summary>
    ''' Carry flags shared by all days: when a zero-width day falls on a year, quarter, month or
    ''' week boundary, DrawChartDayLine (and, for weeks, the label helpers) sets the flag so the
    ''' next day with width draws that boundary and clears it. This works only when days are drawn
    ''' in date order.
    ''' </summary>
    <NonSerialized()> Private Shared sFirstDayOfYearHidden As Boolean = False
    <NonSerialized()> Private Shared sFirstDayOfQuarterHidden As Boolean = False
    <NonSerialized()> Private Shared sFirstDayOfMonthHidden As Boolean = False
    <NonSerialized()> Private Shared sFirstDayOfWeekHidden As Boolean = False
    ''' <summary>
    ''' Running count of default work days per calendar over every day built by the detailed
    ''' constructor. Nothing in this class resets it, so the count covers every such day created in
    ''' the process.
    ''' </summary>
    <NonSerialized()> Private Shared sTotalWorkDays() As Integer = {0}
    ''' <summary>
    ''' Cached result of the last Hidden call. Draw, Draw2 and IsHidden read only this cache, so
    ''' Hidden (or Visible) must run for the current settings before the day is drawn.
    ''' </summary>
    Dim mHidden As Boolean = False
    Dim mFixedCostAccrual As Integer 'Number of days for a fixed cost to accrue total cost
    ''' <summary>
    ''' Per-day earned-value amounts: the Add methods accumulate contributions for this date,
    ''' ClearAccountingValues zeroes them together with the cumulative totals, and callers set the
    ''' cumulative totals directly.
    ''' </summary>
    Dim mPlannedValue As Double
    Dim mEarnedValue As Double
    Dim mActualCost As Double
    Dim mAccountingCosts As ArrayList
    Dim mAccountingCost As New cAccountingCost
    Dim mAccrualMethod As DalreliaGeneral.eAccrualMethod
    Dim mAccountingMethod As DalreliaGeneral.eAccountingMethod
    Dim mPlannedCumTotal As Double
    Dim mEarnedCumTotal As Double
    Dim mActualCumTotal As Double
#Region "Serialization"
    ''' <summary>
    ''' Before the formatter writes this day, the span reference moves into the NonSerialized tCal
    ''' and its ID is kept in mCalID, so the span is not serialized along with the day; OnSerialized
    ''' puts it back.
    ''' </summary>
    <System.Runtime.Serialization.OnSerializing()> Private Sub OnSerializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        If mProjectSpan IsNot Nothing Then
            mCalID = mProjectSpan.ID
            tCal = mProjectSpan
            mProjectSpan = Nothing
        Else
            mCalID = 0
            tCal = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Restores the span detached by OnSerializing; without it the live object would be left with
    ''' no span after being written.
    ''' </summary>
    <System.Runtime.Serialization.OnSerialized()> Private Sub OnSerialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        mProjectSpan = tCal
        tCal = Nothing
    End Sub
    <System.Runtime.Serialization.OnDeserializing()> Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            Dim msg As String = "....>OnDeserializing Day"
            LogMessage(LogFileName, msg)
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the date-derived fields from mDayDate. mProjectSpan comes back as Nothing because
    ''' it was detached before writing, so the owner still has to call ResetCollectionsAfterLoad.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()> Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            Dim msg As String = "....>OnDeserialized cCalendarDay:" & mID.ToString & "-" & mDayDate.ToShortDateString
            LogMessage(LogFileName, msg)
        End If
        SetDateProperties()
    End Sub
    ''' <summary>
    ''' Writes one calendar-day record: a record-type byte, the fields in a fixed order, the work
    ''' time blocks and an Int32 end marker; Load must read exactly this order. mProjectSpan and
    ''' mWorkTimes must be set. Any exception is shown in a message box and returns False, and a
    ''' failing work-time save returns False after part of the record is already written.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eRecordType.recCalendarDay)) 'RecType CalendarDay
                .Write(mID) '(Long)   mID
                .Write(mClonedFromID) '(Long)
                SaveString(pBF, mName) '(String) mName:      Name of the calendar DAY
                ' The parent span ID is written here, but Load discards it in favour of its pCalID
                ' argument.
                .Write(mProjectSpan.ID) '(Int64) mCalendar.ID for parent calendar
                SaveString(pBF, mKey) '(String) mKey:       year, month, day identifier
                .Write(mDayDate.ToBinary) '(Date) mDayDate)   Current day
                .Write(mSpanDays) '(Integer) mSpanDays:    number of days since beginning of calendar
                ' Each per-calendar array is written whole; Load reads these back as arrays only
                ' for files of build 118 and later.
                SaveIntegerArray(pBF, mWorkDays) '(Integer()) mWorkDays
                SaveBooleanArray(pBF, mWorkDay) '(boolean) mWorkDay(YearDay):     is Work Day
                SaveBooleanArray(pBF, mHoliday) '(boolean)
                .Write(mXStartInches) '(Single) mXstart inches
                SaveBooleanArray(pBF, mWorkDayOverride)
                If mWorkTimes.Save(pBF) = False Then
                    Save = False
                    Exit Function
                End If
                .Write(mIsFirstDayOfWeek)
                .Write(mIsLastDayOfWeek)
                .Write(mIsFirstDayOfMonth)
                .Write(mIsFirstDayOfQuarter)
                .Write(mIsFirstDayOfYear)
                .Write(mIsFirstMonthOfYear)
                .Write(mWeek5dOfYear)
                .Write(mWeek7dOfYear)
                .Write(mMonthOfYear) 'NOTE: YearlyMonth - 1 = monthIndex item
                .Write(mQuarterOfYear)
                .Write(mYearNo)
                .Write(mDayOfYear)
                .Write(mDayOfMonth)
                .Write(mDayOfWeek)
                SaveString(pBF, mDayOfMonthName)
                SaveString(pBF, mWeekDayName)
                SaveString(pBF, mWeekDayName3)
                SaveString(pBF, mWeekDayName1)
                SaveString(pBF, mDayName)
                SaveString(pBF, mYearName)
                SaveString(pBF, mMonthName)
                SaveString(pBF, mMonthName3)
                SaveString(pBF, mMonthName1)
                SaveString(pBF, mQuarterName)
                ' The hidden flag is stored, but the next Hidden or Visible call recomputes it
                ' from the current settings.
                .Write(mHidden)
                ' End marker that Load checks for files of build 126 and later to detect a record
                ' read out of step.
                .Write(CInt(eEndRecordType.recCalendarDay))
            End With
            Save = True
        Catch ex As Exception
            MsgBox("Error Saving Calendar Day:" & mDayDate.ToString & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try
    End Function

    ''' <summary>
    ''' Reads the record written by Save, gated on the build of the file being loaded: older files
    ''' hold single values instead of per-calendar arrays (before 118), a single override flag
    ''' (before 161) and no end marker (before 126). Returns False on a wrong record type, bad work
    ''' times, a wrong end marker or any exception. It neither sets the span nor recomputes fields
    ''' missing from the record, such as mIsWeekDay and mWeekStartDate; ResetCollectionsAfterLoad
    ''' does both.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader, ByVal pCalID As Integer) As Boolean
        Try
            Dim recType As Byte
            With pBF
                recType = .ReadByte
                If recType = eRecordType.recCalendarDay Then
                    mID = .ReadInt64

                    mClonedFromID = .ReadInt64
                    mName = LoadString(pBF)
                    ' The stored span ID must still be read to advance the stream, then pCalID
                    ' replaces it.
                    mCalID = .ReadInt64  '8
                    mCalID = pCalID
                    mKey = LoadString(pBF)
                    mDayDate = LoadDate(pBF)
                    mSpanDays = .ReadInt32
                    If pProject.sLoadFileVersion.Build >= 118 Then
                        mWorkDays = LoadIntegerArray(pBF)
                        mWorkDay = LoadBooleanArray(pBF)
                        mHoliday = LoadBooleanArray(pBF)
                    Else
                        ' Older files store one value, placed in element 0 of the single-element
                        ' default arrays; other calendars need InitializeArraysForCalendars before
                        ' they can be indexed.
                        mWorkDays(0) = .ReadInt32
                        mWorkDay(0) = .ReadBoolean
                        mHoliday(0) = .ReadBoolean
                    End If
                    mXStartInches = .ReadSingle  '4
                    If pProject.sLoadFileVersion.Build >= 161 Then
                        mWorkDayOverride = LoadBooleanArray(pBF)
                    Else
                        mWorkDayOverride(0) = .ReadBoolean
                    End If
                    ' A new collection is loaded here, so after Load the day has its own work
                    ' times unless ResetCollectionsAfterLoad finds them empty and falls back to
                    ' the span's defaults.
                    mWorkTimes = New Dalrelia.colWorkTimeBlocks
                    If mWorkTimes.Load(pProject, pBF) = False Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load CalendarDay:" & mDayDate.ToShortDateString & " - Invalid WorkTime")
                        Return False
                    End If
                    mIsFirstDayOfWeek = .ReadBoolean
                    mIsLastDayOfWeek = .ReadBoolean
                    mIsFirstDayOfMonth = .ReadBoolean
                    mIsFirstDayOfQuarter = .ReadBoolean
                    mIsFirstDayOfYear = .ReadBoolean
                    mIsFirstMonthOfYear = .ReadBoolean
                    mWeek5dOfYear = .ReadInt32
                    mWeek7dOfYear = .ReadInt32
                    mMonthOfYear = .ReadInt32 'NOTE: YearlyMonth - 1 = monthIndex item
                    mQuarterOfYear = .ReadInt32
                    mYearNo = .ReadInt32
                    mDayOfYear = .ReadInt32
                    mDayOfMonth = .ReadInt32
                    mDayOfWeek = .ReadInt32
                    mDayOfMonthName = LoadString(pBF)
                    mWeekDayName = LoadString(pBF)
                    mWeekDayName3 = LoadString(pBF)
                    mWeekDayName1 = LoadString(pBF)
                    mDayName = LoadString(pBF)
                    mYearName = LoadString(pBF)
                    mMonthName = LoadString(pBF)
                    mMonthName3 = LoadString(pBF)
                    mMonthName1 = LoadString(pBF)
                    mQuarterName = LoadString(pBF)
                    mHidden = .ReadBoolean
                    If DebugLevel1 > 7 Then
                        Dim msg As String = "Loaded Day:" & mID.ToString & " - " & mDayDate.ToShortDateString
                        LogMessage(LogFileName, msg)
                    End If
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        Dim lEndRecord As Integer = .ReadInt32
                        If lEndRecord <> eEndRecordType.recCalendarDay Then
                            MsgBox("Error Reading Calendar Day Record")
                            Return False
                        End If
                    End If
                    Return True
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load CalendarDay - Invalid Record")
                    Return False
                End If
            End With
        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cCalendarDay - " & ex.Message)
            Return False
        End Try
    End Function
#End Region
    ''' <summary>
    ''' The value must not be Nothing, since its ID is read into mCalID as soon as it is set.
    ''' </summary>
    Public Property ProjectSpan As cProjectSpan
        Get
            Return mProjectSpan
        End Get
        Set(ByVal value As cProjectSpan)
            mProjectSpan = value
            mCalID = mProjectSpan.ID
        End Set
    End Property
    ''' <summary>
    ''' Reattaches the day after loading: a positive mCalID selects the project's own span, zero
    ''' selects calendar 1 of pCalendars. Absent or empty work times fall back to the span's
    ''' defaults, and SetDateProperties runs last so the fields Load does not restore, such as
    ''' mIsWeekDay and mWeekStartDate, are filled.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pCalendars As colProjectCalendars)
        'Convert from 1.2.6 files to assign mProjectSpan
        mProject = pProject
        If mCalID > 0 Then
            mProjectSpan = pProject.ProjSpan
        Else
            mProjectSpan = pCalendars(1)
        End If
        If mWorkTimes Is Nothing Then
            mWorkTimes = mProjectSpan.DefaultWorkTimes
        End If
        If mWorkTimes.Count = 0 Then
            mWorkTimes = mProjectSpan.DefaultWorkTimes
        End If
        SetDateProperties()
    End Sub
    ''' <summary>
    ''' Same as the overload above, but always attaches to the project's own span.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject)
        mProject = pProject
        mProjectSpan = pProject.ProjSpan
        If mWorkTimes Is Nothing Then
            mWorkTimes = mProjectSpan.DefaultWorkTimes
        End If
        If mWorkTimes.Count = 0 Then
            mWorkTimes = mProjectSpan.DefaultWorkTimes
        End If
        SetDateProperties()
    End Sub

    ''' <summary>
    ''' Builds a copy bound to pProjSpan with ID 0 and ClonedFromID pointing at this day. The
    ''' per-calendar arrays are copied into new arrays, so flag changes on the copy do not reach the
    ''' source. Setting DayDate recomputes the calendar fields, but the project-relative numbering
    ''' is not copied and needs SetProjectDatePropeties.
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject, ByVal pProjSpan As cProjectSpan) As cCalendarDay
        ' The short constructor is used, so making a copy adds nothing to the Shared
        ' sTotalWorkDays.
        Dim newDay As New cCalendarDay(pProject, pProjSpan)
        With newDay
            .ID = 0
            .mProjectSpan = pProjSpan
            .ClonedFromID = mID
            .mName = mName
            .DayDate = mDayDate
            .SpanDays = mSpanDays
            .WorkDays = CType(mWorkDays.Clone, Integer())
            .Workday = CType(mWorkDay.Clone, Boolean())
            .Holiday = CType(mHoliday.Clone, Boolean())
            .mXStartInches = mXStartInches
            .mXStartPixels = mXStartPixels
            .mXStart = mXStart
            .mXCenterPixels = mXCenterPixels
            .mXEndPixels = mXEndPixels
            .mDayWidth = mDayWidth
            .mWorkDayOverride = CType(mWorkDayOverride.Clone, Boolean())
            ' Same collection object as the source day, not a copy.
            .WorkTimes = mWorkTimes
            .mDisplaySequentialCalendar = mDisplaySequentialCalendar
            .mDisplaySeqDay = mDisplaySeqDay
            .mDisplaySeqWeek = mDisplaySeqWeek
            .mDisplaySeqMonth = mDisplaySeqMonth
            .mDisplaySeqQtr = mDisplaySeqQtr
            .mDisplaySeqYear = mDisplaySeqYear
            .mDisplaySeqFirstDayOfWeek = mDisplaySeqFirstDayOfWeek
        End With
        Return newDay
    End Function

#Disable Warning IDE1006 ' Naming Styles
    Public Property ClonedFromID() As Long
#Enable Warning IDE1006 ' Naming Styles
        Get
            Return mClonedFromID
        End Get
        Set(ByVal value As Long)
            mClonedFromID = value
        End Set
    End Property

    ''' <summary>
    ''' Minimal constructor used by Clone: attaches project and span and takes the default
    ''' sequential display settings, leaving date, ID and per-calendar arrays at their defaults.
    ''' With a Nothing span only the project is stored.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByRef pProjectSpan As cProjectSpan)
        mProject = pProject
        mProjectSpan = pProjectSpan
        If mProjectSpan IsNot Nothing Then
            mWorkTimes = mProjectSpan.DefaultWorkTimes
            mCalendars = pProjectSpan.Calendars
            mDisplaySeqFirstDayOfWeek = SettingsCalendar.Default.CalendarSeqFirstDayOfWeek
            mDisplaySequentialCalendar = False
            mDisplaySeqDay = SettingsCalendar.Default.DisplaySeqDay
            mDisplaySeqWeek = SettingsCalendar.Default.DisplaySeqWeek
            mDisplaySeqMonth = SettingsCalendar.Default.DisplaySeqMonth
            mDisplaySeqQtr = SettingsCalendar.Default.DisplaySeqQuarter
            mDisplaySeqYear = SettingsCalendar.Default.DisplaySeqYear
        End If
    End Sub

    ''' <summary>
    ''' Creates the day for pDate in a span, with pId also used as mSpanDays. Order matters:
    ''' mDayOfWeek is set before DefaultWorkDaysForCalendars because DefaultWorkDay reads it, and
    ''' that call sizes the arrays for the span's calendar count and adds this day to the Shared
    ''' sTotalWorkDays before the snapshot into mWorkDays is taken.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByRef pProjectSpan As cProjectSpan, ByVal pId As Long, ByVal pDate As Date, ByVal pType As String)
        'pType: Day, Week, Month, Quarter, Year...
        mProject = pProject
        mID = pId
        mDayDate = pDate
        mDayOfWeek = mDayDate.DayOfWeek
        mWorkDay = DefaultWorkDaysForCalendars(pProjectSpan)
        mSpanDays = pId
        ' Snapshot of the Shared totals after counting this day. If the totals start at zero and
        ' days are created in date order, element i is the number of default work days in calendar
        ' i up to and including this date, e.g. 5 for the first Friday of a sequence starting on a
        ' Monday.
        mWorkDays = CType(sTotalWorkDays.Clone, Integer())
        mProjectSpan = pProjectSpan
        mWorkTimes = pProjectSpan.DefaultWorkTimes
        mCalendars = pProjectSpan.Calendars
        mDisplaySeqFirstDayOfWeek = SettingsCalendar.Default.CalendarSeqFirstDayOfWeek
        mDisplaySequentialCalendar = False
        mDisplaySeqDay = SettingsCalendar.Default.DisplaySeqDay
        mDisplaySeqWeek = SettingsCalendar.Default.DisplaySeqWeek
        mDisplaySeqMonth = SettingsCalendar.Default.DisplaySeqMonth
        mDisplaySeqQtr = SettingsCalendar.Default.DisplaySeqQuarter
        mDisplaySeqYear = SettingsCalendar.Default.DisplaySeqYear
        SetDateProperties()
    End Sub
    Public ReadOnly Property IsWeekDay() As Boolean
        Get
            Return mIsWeekDay
        End Get
    End Property
    Public Sub SetDayWidth(ByVal pNewDayWidth As Integer)
        mDayWidth = pNewDayWidth
    End Sub
    Public ReadOnly Property Week5dOfYear As Integer
        Get
            Return mWeek5dOfYear
        End Get
    End Property
    Public ReadOnly Property Week7dOfYear As Integer
        Get
            Return mWeek7dOfYear
        End Get
    End Property
    ''' <summary>
    ''' These dual-mode getters return the project-relative value when sequential display is on,
    ''' else the calendar value; before the project start the project values are negative.
    ''' </summary>
    Public ReadOnly Property QuarterOfYear() As Integer
        Get
            If mDisplaySequentialCalendar Then
                Return mQuarterOfProject
            Else
                Return mQuarterOfYear
            End If
        End Get
    End Property
    Public ReadOnly Property YearNo() As Integer
        Get
            If mDisplaySequentialCalendar Then
                Return mYearOfProject
            Else
                Return mYearNo
            End If
        End Get
    End Property
    Public ReadOnly Property DayOfYear() As Integer
        Get
            If mDisplaySequentialCalendar Then
                Return mDayOfProjectYear
            Else
                Return mDayOfYear
            End If
        End Get
    End Property
    Public ReadOnly Property DayOfMonth() As Integer
        Get
            If mDisplaySequentialCalendar Then
                Return mDayOfProjectMonth
            Else
                Return mDayOfMonth
            End If
        End Get
    End Property
    ''' <summary>
    ''' Always the calendar weekday, 0 for Sunday to 6 for Saturday, even in sequential mode.
    ''' </summary>
    Public ReadOnly Property DayOfWeek() As Integer
        Get
            Return mDayOfWeek
        End Get
    End Property
    Public ReadOnly Property WeekDayName() As String
        Get
            Return mWeekDayName
        End Get
    End Property
    Public ReadOnly Property WeekDayName3() As String
        Get
            Return mWeekDayName3
        End Get
    End Property

    Public ReadOnly Property WeekDayName1() As String
        Get
            Return mWeekDayName1
        End Get
    End Property

    Public ReadOnly Property DayName() As String
        Get
            Return mDayName
        End Get
    End Property
    Public ReadOnly Property MonthName() As String
        Get
            Return mMonthName
        End Get
    End Property
    Public ReadOnly Property MonthName3() As String
        Get
            Return mMonthName3
        End Get
    End Property
    Public ReadOnly Property MonthName1() As String
        Get
            Return mMonthName1
        End Get
    End Property
    Public ReadOnly Property DayOfProject() As Integer
        Get
            Return mDayOfProject
        End Get
    End Property
    Public ReadOnly Property DayOfProject5dWeek() As Integer
        Get
            Return mDayOfProject5dWeek
        End Get
    End Property
    Public ReadOnly Property DayOfProject7dWeek() As Integer
        Get
            Return mDayOfProject7dWeek
        End Get
    End Property
    Public ReadOnly Property DayOfProjectMonth() As Integer
        Get
            Return mDayOfProjectMonth
        End Get
    End Property
    Public ReadOnly Property DayOfProjectYear() As Integer
        Get
            Return mDayOfProjectYear
        End Get
    End Property

    ''' <summary>
    ''' Returns the 7-day project week, the same value as Week7dOfProject.
    ''' </summary>
    Public ReadOnly Property WeekOfProject() As Integer
        Get
            Return mWeek7dOfProject
        End Get
    End Property
    Public ReadOnly Property Week5dOfProject() As Integer
        Get
            Return mWeek5dOfProject
        End Get
    End Property
    ReadOnly Property Week7dOfProject() As Integer
        Get
            Return mWeek7dOfProject
        End Get
    End Property
    Public ReadOnly Property MonthOfProject() As Integer
        Get
            Return mMonthOfProject
        End Get
    End Property
    Public ReadOnly Property MonthOfProjectQuarter() As Integer
        Get
            Return mMonthOfProjectQuarter
        End Get
    End Property
    Public ReadOnly Property MonthOfProjectYear() As Integer
        Get
            Return mMonthOfProjectYear
        End Get
    End Property
    Public ReadOnly Property QuarterOfProject() As Integer
        Get
            Return mQuarterOfProject
        End Get
    End Property
    Public ReadOnly Property QuarterOfProjectYear() As Integer
        Get
            Return mQuarterOfProjectYear
        End Get
    End Property
    Public ReadOnly Property YearOfProject() As Integer
        Get
            Return mYearOfProject
        End Get
    End Property
    Public Property XStartInches As Single
        Get
            Return mXStartInches
        End Get
        Set(ByVal value As Single)
            mXStartInches = value
        End Set
    End Property
    Public Property XStartPixels As Integer
        Get
            Return mXStartPixels
        End Get
        Set(value As Integer)
            mXStartPixels = value
        End Set
    End Property
    ''' <summary>
    ''' Default property: day(offset) gives the left edge relative to the chart's scroll offset,
    ''' e.g. 1200 - 1000 = 200 pixels; the centre and end variants below work the same way.
    ''' </summary>
    Default Public ReadOnly Property XStartDisplayPixels(pChartStartXOffset As Integer) As Integer
        Get
            Return mXStartPixels - pChartStartXOffset
        End Get
    End Property
    ''' <summary>
    ''' Zero-based position of the day in its span's day list; for the chart start day, the index of
    ''' the chart's first column. The position does not depend on pChartStartXOffset, the scroll
    ''' offset of the caller's drawing pass. A day without a span gives -1.
    ''' </summary>
    Public ReadOnly Property Index(pChartStartXOffset As Single) As Integer
        Get
            If mProjectSpan Is Nothing Then Return -1
            Return mProjectSpan.IndexOfItem(Me)
        End Get
    End Property
    Public Property XStart As Integer
        Get
            Return mXStart
        End Get
        Set(value As Integer)
            mXStart = value
        End Set
    End Property

    Public Property XCenterPixels() As Integer
        Get
            Return mXCenterPixels
        End Get
        Set(ByVal value As Integer)
            mXCenterPixels = value
        End Set
    End Property
    Public ReadOnly Property XCenterDisplayPixels(pChartStartXOffset As Integer) As Integer
        Get
            Return mXCenterPixels - pChartStartXOffset
        End Get
    End Property
    Public Property XEndPixels() As Integer
        Get
            Return mXEndPixels
        End Get
        Set(ByVal Value As Integer)
            mXEndPixels = Value
        End Set
    End Property
    Public ReadOnly Property XEndDisplayPixels(pChartStartXOffset As Integer) As Integer
        Get
            Return mXEndPixels - pChartStartXOffset
        End Get
    End Property
    ''' <summary>
    ''' Work time of the day's blocks whether or not any calendar marks this a work day;
    ''' TimeWorking(pCalZID) applies that check.
    ''' </summary>
    Public ReadOnly Property TotalWorkTime() As TimeSpan
        Get
            Return mWorkTimes.TimeWorking
        End Get
    End Property
    ''' <summary>
    ''' Reads the Shared running total, so every day returns the same figure for a calendar; the
    ''' day's own snapshot is in WorkDays.
    ''' </summary>
    Public ReadOnly Property TotalWorkDays(pCalZID As Integer) As Integer
        Get
            Return sTotalWorkDays(pCalZID)
        End Get
    End Property
    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal Value As Long)
            mID = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the date recomputes all calendar-derived fields and the key, but not the
    ''' per-calendar work-day flags or the project-relative numbering.
    ''' </summary>
    Public Property DayDate() As Date
        Get
            Return mDayDate
        End Get
        Set(ByVal value As Date)
            mDayDate = value
            SetDateProperties()
        End Set
    End Property
    Public ReadOnly Property WeekStartDate() As Date
        Get
            Return mWeekStartDate
        End Get
    End Property

    ''' <summary>
    ''' Numbers this day relative to pProjectStartDay and copies the sequential display settings
    ''' from pCalendar; nothing happens if either is Nothing. There is no day 0: the start day is 1
    ''' and the day before it is -1.
    ''' </summary>
    Public Sub SetProjectDatePropeties(pProjectStartDay As cCalendarDay, pCalendar As cCalendar)
        'Set the day variables for the project calendar days relative to the project start day.
        'Calendar days from the project start day on are 1 based; days before the project start are negative.
        Dim sjDay As Integer
        Dim pDayOffset As Integer
        If pProjectStartDay Is Nothing Then Exit Sub
        If pCalendar Is Nothing Then Exit Sub
        ' The start day's span index is the origin, so both days must come from the same span
        ' numbering.
        sjDay = pProjectStartDay.mSpanDays
        With pCalendar
            mDisplaySequentialCalendar = .CalendarSequential
            mDisplaySeqFirstDayOfWeek = .CalendarSeqFirstDayOfWeek
            mDisplaySeqDay = .CalendarSeqDay
            mDisplaySeqWeek = .CalendarSeqWeek
            mDisplaySeqMonth = .CalendarSeqMonth
            mDisplaySeqQtr = .CalendarSeqQtr
            mDisplaySeqYear = .CalendarSeqYear
            If mSpanDays >= sjDay Then
                ' Example: a start day with mSpanDays 10 and this day at 45 give day 36 of the
                ' project.
                mDayOfProject = mSpanDays - sjDay + 1 '1 based
                mIsBeforeProjectStart = False
            Else
                mDayOfProject = mSpanDays - sjDay
                mIsBeforeProjectStart = True
                mIsAfterProjectFinish = False
            End If
            ' Before the start, integer division truncates toward zero and Mod keeps the
            ' dividend's sign, so periods count back from -1 and positions run -1, -2 and so on,
            ' with a remainder of 0 mapped to the full negative length. Example: day -1 gives week
            ' -1, month -1, day of month -1 and 5-day position -1. The first-of-month,
            ' first-of-quarter and first-of-year project flags are always False in this branch.
            If mIsBeforeProjectStart Then
                mWeek5dOfProject = mDayOfProject \ 5 - 1
                mWeek7dOfProject = mDayOfProject \ 7 - 1
                mMonthOfProject = mDayOfProject \ 30 - 1
                mQuarterOfProject = mMonthOfProject \ 3 - 1
                mYearOfProject = mMonthOfProject \ 12 - 1
                pDayOffset = mDayOfProject Mod 30
                If pDayOffset = 0 Then
                    mDayOfProjectMonth = -30
                Else
                    mDayOfProjectMonth = pDayOffset
                End If
                If pDayOffset = -1 Then
                    mIsFirstDayOfProjectMonth = False
                Else
                    mIsFirstDayOfProjectMonth = False
                End If
                pDayOffset = mMonthOfProject Mod 12
                If pDayOffset = 0 Then
                    mMonthOfProjectYear = -12
                Else
                    mMonthOfProjectYear = pDayOffset
                End If
                Dim yearDays As Integer = 360
                pDayOffset = mDayOfProject Mod yearDays
                If pDayOffset = 0 Then
                    mDayOfProjectYear = 0 - yearDays
                Else
                    mDayOfProjectYear = pDayOffset
                End If
                'mixed 5-day weeks.  The dayweeks cause you to set IsLast and IsFirst based on the current and next weeks
                pDayOffset = mDayOfProject Mod 5
                If pDayOffset = 0 Then
                    mDayOfProject5dWeek = -5
                Else
                    mDayOfProject5dWeek = pDayOffset
                End If
                ' Negative positions mirror the forward rule: with mDisplaySeqFirstDayOfWeek 1,
                ' position -1 is first and -3 is mid in the 5-day cycle; in the 7-day block below,
                ' -1 is first and -4 mid.
                If mDayOfProject5dWeek = 0 - mDisplaySeqFirstDayOfWeek Then
                    mIsFirstDayOfProject5dWeek = True
                    mIsMidDayOfProject5dWeek = False
                ElseIf mDayOfProject5dWeek = 0 - mDisplaySeqFirstDayOfWeek - 2 Then
                    mIsFirstDayOfProject5dWeek = False
                    mIsMidDayOfProject5dWeek = True
                Else
                    mIsFirstDayOfProject5dWeek = False
                    mIsMidDayOfProject5dWeek = False
                End If
                pDayOffset = mDayOfProject Mod 7
                If pDayOffset = 0 Then
                    mDayOfProject7dWeek = -7
                Else
                    mDayOfProject7dWeek = pDayOffset
                End If
                If mDayOfProject7dWeek = 0 - mDisplaySeqFirstDayOfWeek Then
                    mIsFirstDayOfProject7dWeek = True
                    mIsMidDayOfProject7dWeek = False
                ElseIf mDayOfProject7dWeek = 0 - mDisplaySeqFirstDayOfWeek - 3 Then
                    mIsFirstDayOfProject7dWeek = False
                    mIsMidDayOfProject7dWeek = True
                Else
                    mIsFirstDayOfProject7dWeek = False
                    mIsMidDayOfProject7dWeek = False
                End If

                pDayOffset = mQuarterOfProject Mod 4
                If pDayOffset = 0 Then
                    mQuarterOfProjectYear = -4
                Else
                    mQuarterOfProjectYear = pDayOffset
                End If
                pDayOffset = mMonthOfProjectYear Mod 3
                If pDayOffset = 0 Then
                    mMonthOfProjectQuarter = -3
                Else
                    mMonthOfProjectQuarter = pDayOffset
                End If
                If pDayOffset = -1 And mIsFirstDayOfProjectMonth Then
                    mIsFirstDayOfProjectQuarter = False
                Else
                    mIsFirstDayOfProjectQuarter = False
                End If
                If mMonthOfProjectYear = -1 And mIsFirstDayOfProjectMonth Then
                    mIsFirstDayOfProjectYear = False
                Else
                    mIsFirstDayOfProjectYear = False
                End If
            Else
                ' Counting from a 0-based offset puts day 1 in week, month, quarter and year 1.
                ' Example: day 36 has offset 35, giving 5-day week 8, 7-day week 6, month 2,
                ' quarter 1 and year 1.
                pDayOffset = mDayOfProject - 1 '0 based
                mWeek5dOfProject = pDayOffset \ 5 + 1
                mWeek7dOfProject = pDayOffset \ 7 + 1
                mMonthOfProject = pDayOffset \ 30 + 1
                mQuarterOfProject = (mMonthOfProject - 1) \ 3 + 1
                mYearOfProject = (mMonthOfProject - 1) \ 12 + 1
                ' The 1-based day is used so day 30 stays 30 and day 31 starts the next month at
                ' 1; the same remainder-0 rule follows for years, weeks, quarters and months of a
                ' quarter. Example: day 36 is day 6 of its month and position 1 of both week
                ' cycles.
                pDayOffset = mDayOfProject Mod 30
                If pDayOffset = 0 Then
                    mDayOfProjectMonth = 30
                Else
                    mDayOfProjectMonth = pDayOffset
                End If
                If pDayOffset = 1 Then
                    mIsFirstDayOfProjectMonth = True
                Else
                    mIsFirstDayOfProjectMonth = False
                End If
                ' Month 12 gives remainder 0 and maps to 12 and month 13 maps to 1, so
                ' mMonthOfProjectYear runs 1 to 12.
                pDayOffset = mMonthOfProject Mod 12
                If pDayOffset = 0 Then
                    mMonthOfProjectYear = 12
                Else
                    mMonthOfProjectYear = pDayOffset
                End If
                Dim yearDays As Integer = 360
                pDayOffset = mDayOfProject Mod yearDays
                If pDayOffset = 0 Then
                    mDayOfProjectYear = yearDays
                Else
                    mDayOfProjectYear = pDayOffset
                End If
                pDayOffset = mDayOfProject Mod 5
                If pDayOffset = 0 Then
                    mDayOfProject5dWeek = 5
                Else
                    mDayOfProject5dWeek = pDayOffset
                End If
                ' Week cycles run from the project start, not from weekdays: the position equal to
                ' mDisplaySeqFirstDayOfWeek is first, and the position two (5-day) or three
                ' (7-day) later is mid. With first day 1, positions 1 and 3 are first and mid in
                ' the 5-day cycle.
                If mDayOfProject5dWeek = mDisplaySeqFirstDayOfWeek Then
                    mIsFirstDayOfProject5dWeek = True
                    mIsMidDayOfProject5dWeek = False
                ElseIf mDayOfProject5dWeek = mDisplaySeqFirstDayOfWeek + 2 Then
                    mIsFirstDayOfProject5dWeek = False
                    mIsMidDayOfProject5dWeek = True
                Else
                    mIsFirstDayOfProject5dWeek = False
                    mIsMidDayOfProject5dWeek = False
                End If
                pDayOffset = mDayOfProject Mod 7
                If pDayOffset = 0 Then
                    mDayOfProject7dWeek = 7
                Else
                    mDayOfProject7dWeek = pDayOffset
                End If
                If mDayOfProject7dWeek = mDisplaySeqFirstDayOfWeek Then
                    mIsFirstDayOfProject7dWeek = True
                    mIsMidDayOfProject7dWeek = False
                ElseIf mDayOfProject7dWeek = mDisplaySeqFirstDayOfWeek + 3 Then
                    mIsFirstDayOfProject7dWeek = False
                    mIsMidDayOfProject7dWeek = True
                Else
                    mIsFirstDayOfProject7dWeek = False
                    mIsMidDayOfProject7dWeek = False
                End If
                pDayOffset = mQuarterOfProject Mod 4
                If pDayOffset = 0 Then
                    mQuarterOfProjectYear = 4
                Else
                    mQuarterOfProjectYear = pDayOffset
                End If
                pDayOffset = mMonthOfProjectYear Mod 3
                If pDayOffset = 0 Then
                    mMonthOfProjectQuarter = 3
                Else
                    mMonthOfProjectQuarter = pDayOffset
                End If
                ' A remainder of 1 means month 1, 4, 7 or 10 of the project year, so a project
                ' quarter starts on day 1 of those months.
                If pDayOffset = 1 And mIsFirstDayOfProjectMonth Then
                    mIsFirstDayOfProjectQuarter = True
                Else
                    mIsFirstDayOfProjectQuarter = False
                End If
                If mMonthOfProjectYear = 1 And mIsFirstDayOfProjectMonth Then
                    mIsFirstDayOfProjectYear = True
                Else
                    mIsFirstDayOfProjectYear = False
                End If
            End If
            ' Shared by both branches. The last-day tests take the position just before the first
            ' day, wrapping round: first day 1 makes position 5 last in the 5-day cycle ((1+3) Mod
            ' 5 + 1) and 7 last in the 7-day cycle ((1+5) Mod 7 + 1). Negative positions before
            ' the start never match, so those days are never flagged last or first month.
            mIsFirstMonthOfProjectYear = (mMonthOfProjectYear = 1)
            mIsLastDayOfProject5dWeek = (mDayOfProject5dWeek = (mDisplaySeqFirstDayOfWeek + 3) Mod 5 + 1)
            mIsLastDayOfProject7dWeek = (mDayOfProject7dWeek = (mDisplaySeqFirstDayOfWeek + 5) Mod 7 + 1)
        End With
    End Sub
    ''' <summary>
    ''' Derives every calendar field from mDayDate: day numbers, week numbers, quarter, flags,
    ''' display names and the key. It is run by the detailed constructor, the DayDate setter,
    ''' OnDeserialized and ResetCollectionsAfterLoad, and never touches the per-calendar arrays or
    ''' the project-relative numbering.
    ''' </summary>
    Private Sub SetDateProperties()
        mDayOfYear = mDayDate.DayOfYear
        mDayOfMonth = mDayDate.Day
        ' DayOfWeek converts to 0 for Sunday through 6 for Saturday; every weekday test in this
        ' class relies on that numbering.
        mDayOfWeek = mDayDate.DayOfWeek
        Dim jd As Date = CDate("1/1/" & mDayDate.Year.ToString)
        Dim jdow As Integer = jd.DayOfWeek 'determine day of week Jan 1 for year (Sunday = first day of week)
        ' Example: when January 1 is a Thursday (jdow 4), January 4 gives Fix(6 / 7) + 1 = 1 and
        ' Monday January 5 gives Fix(7 / 7) + 1 = 2, so the 7-day week number steps up on Mondays.
        mWeek7dOfYear = Fix((mDayOfYear + (jdow - 2)) / 7) + 1 'leftover/first week
        mWeek5dOfYear = Fix((mDayOfYear + (jdow - 2)) / 5) + 1 'leftover/first week
        ' Monday of the date's week: a Wednesday (3) goes back two days, while a Sunday (0) moves
        ' forward one day to the following Monday.
        mWeekStartDate = mDayDate.AddDays(1 - mDayOfWeek)
        mMonthOfYear = mDayDate.Month
        mYearNo = mDayDate.Year
        mIsFirstDayOfWeek = (mDayOfWeek = 1)
        mIsMidDayOfWeek = (mDayOfWeek = 3)
        mIsLastDayOfWeek = (mDayOfWeek = 5)
        mIsWeekDay = (mDayOfWeek >= 1 And mDayOfWeek <= 5)
        mIsFirstDayOfYear = (mDayOfYear = 1)
        mIsFirstDayOfMonth = (mDayOfMonth = 1)
        mIsFirstDayOfQuarter = ((mMonthOfYear = 1 Or mMonthOfYear = 4 Or mMonthOfYear = 7 Or mMonthOfYear = 10) And mDayOfMonth = 1)
        mIsFirstMonthOfYear = (mMonthOfYear = 1)
        ' Months 1-3, 4-6 and 7-9 map to quarters 1-3, and any other value, including 10-12, to
        ' quarter 4.
        If mMonthOfYear >= 1 And mMonthOfYear < 4 Then
            mQuarterOfYear = 1
            mQuarterName = "Q1"
        ElseIf mMonthOfYear >= 4 And mMonthOfYear < 7 Then
            mQuarterOfYear = 2
            mQuarterName = "Q2"
        ElseIf mMonthOfYear >= 7 And mMonthOfYear < 10 Then
            mQuarterOfYear = 3
            mQuarterName = "Q3"
        Else
            mQuarterOfYear = 4
            mQuarterName = "Q4"
        End If
        mDayOfMonthName = mDayDate.Day.ToString
        ' Day names come from the DayOfWeek enum and month names from MonthString, so both are
        ' English whatever the culture; the short forms are the leading 3 and 1 characters, e.g.
        ' Thursday, Thu, T.
        mWeekDayName = mDayDate.DayOfWeek.ToString
        mWeekDayName3 = Left(mWeekDayName, 3)
        mWeekDayName1 = Left(mWeekDayName, 1)
        mMonthName = MonthString()
        mMonthName3 = Left(mMonthName, 3)
        mMonthName1 = Left(mMonthName, 1)
        mYearName = mDayDate.Year.ToString()
        ' Built last so mYearNo and mMonthOfYear are already current; fixed-width zero padding
        ' makes keys sort in date order as strings.
        mKey = mYearNo.ToString("0000") & mMonthOfYear.ToString("00") & mDayOfMonth.ToString("00")
    End Sub
    ''' <summary>
    ''' Converts a duration counted from this day into a date. Day and week counts include this day
    ''' and subtract one: 1 day returns this date, and 2 five-day weeks give the date 9 calendar
    ''' days later, counting calendar days rather than work days. Seconds, minutes, hours, months
    ''' and years are added without that adjustment, and any other unit returns this date.
    ''' </summary>
    Public Function GetDateFrom(ByVal pTime As cDimensionTime) As Date
        Select Case pTime.DimensionUnits
            Case eUnitsTime.Seconds, eUnitsTime.SecondsElapsed
                Return mDayDate.AddSeconds(pTime.Seconds)
            Case eUnitsTime.Minutes, eUnitsTime.MinutesElapsed
                Return mDayDate.AddMinutes(pTime.Minutes)
            Case eUnitsTime.Hours, eUnitsTime.HoursElapsed
                Return mDayDate.AddHours(pTime.Hours)
            Case eUnitsTime.Days, eUnitsTime.DaysElapsed
                Return mDayDate.AddDays(pTime.Days - 1)
            Case eUnitsTime.Weeks5d
                Return mDayDate.AddDays(pTime.Weeks5d * 5 - 1)
            Case eUnitsTime.Weeks7d
                Return mDayDate.AddDays(pTime.Weeks7d * 7 - 1)
            Case eUnitsTime.Months
                Return mDayDate.AddMonths(pTime.Months)
            Case eUnitsTime.Years
                Return mDayDate.AddYears(pTime.Years)
            Case Else
                Return mDayDate
        End Select
    End Function
  
    Public ReadOnly Property Key() As String
        Get
            Return mKey
        End Get
    End Property

    ''' <summary>
    ''' Grows the per-calendar arrays, including the Shared sTotalWorkDays, so index pCount is
    ''' valid; -1 means the span's calendar count minus one. Arrays never shrink, and ReDim Preserve
    ''' keeps existing entries while new ones start False or 0. Example: 3 calendars give pCount 2
    ''' and arrays of length 3.
    ''' </summary>
    Public Sub InitializeArraysForCalendars(ByVal pProjectSpan As cProjectSpan, Optional ByVal pCalenderCount As Integer = -1)
        'General resize of the per-calendar arrays.
        Dim pCount As Integer
        If pCalenderCount = -1 Then
            pCount = pProjectSpan.Calendars.Count - 1
        Else
            pCount = pCalenderCount
        End If
        If mWorkDay.Length <= pCount Then
            ReDim Preserve mWorkDay(pCount)
        End If
        ' sTotalWorkDays is Shared, so growing it here grows it for every day.
        If sTotalWorkDays.Length <= pCount Then
            ReDim Preserve sTotalWorkDays(pCount)
        End If
        If mWorkDays.Length <= pCount Then
            ReDim Preserve WorkDays(pCount)
        End If
        If mHoliday.Length <= pCount Then
            ReDim Preserve mHoliday(pCount)
        End If
        If mWorkDayOverride.Length <= pCount Then
            ReDim Preserve mWorkDayOverride(pCount)
        End If
    End Sub
    ''' <summary>
    ''' Sizes the per-calendar arrays for the span, marks this day as a default work day in every
    ''' calendar when it falls Monday to Friday, clears the overrides and adds 1 to each calendar's
    ''' Shared total for a work day. It returns mWorkDay itself, which the constructor assigns back.
    ''' mHoliday is not resized here, so holidays for calendars beyond 0 need
    ''' InitializeArraysForCalendars first.
    ''' </summary>
    Private Function DefaultWorkDaysForCalendars(ByVal pProjectSpan As cProjectSpan) As Boolean()
        'sTotalWorkDays(x) - the total number of days for the calendar is prepopulated when using this function.  
        'No one should change the values of sTotalWorkDays(x)
        Dim pCount As Integer = pProjectSpan.Calendars.Count - 1
        If mWorkDay.Length <= pCount Then
            ReDim Preserve mWorkDay(pCount)
        End If
        If sTotalWorkDays.Length <= pCount Then
            ReDim Preserve sTotalWorkDays(pCount)
        End If
        If mWorkDays.Length <= pCount Then
            ReDim Preserve WorkDays(pCount)
        End If
        If mWorkDayOverride.Length <= pCount Then
            ReDim Preserve mWorkDayOverride(pCount)
        End If
        For i As Integer = 0 To pCount
            mWorkDay(i) = DefaultWorkDay()
            If mWorkDay(i) Then
                sTotalWorkDays(i) += 1
            End If
            mWorkDayOverride(i) = False 'no WorkDayOverrides 
        Next i
        Return mWorkDay
    End Function
    ''' <summary>
    ''' Work-day status from a calendar's weekday settings, looked up by English weekday name: True
    ''' unless that weekday's NoWork flag is set. Holidays and overrides are not considered and the
    ''' result is not stored.
    ''' </summary>
    Public Function CalendarWorkDay(pNoWorkDays As colNoWorkDays) As Boolean
        CalendarWorkDay = True
        Select Case mDayOfWeek
            Case 0
                If pNoWorkDays.Item("Sunday").NoWork Then CalendarWorkDay = False
            Case 1
                If pNoWorkDays.Item("Monday").NoWork Then CalendarWorkDay = False
            Case 2
                If pNoWorkDays.Item("Tuesday").NoWork Then CalendarWorkDay = False
            Case 3
                If pNoWorkDays.Item("Wednesday").NoWork Then CalendarWorkDay = False
            Case 4
                If pNoWorkDays.Item("Thursday").NoWork Then CalendarWorkDay = False
            Case 5
                If pNoWorkDays.Item("Friday").NoWork Then CalendarWorkDay = False
            Case 6
                If pNoWorkDays.Item("Saturday").NoWork Then CalendarWorkDay = False
        End Select
    End Function
    Private Function DefaultWorkDay() As Boolean
        Select Case mDayOfWeek
            Case 0
                Return False 'Sunday
            Case 1
                Return True 'Monday
            Case 2
                Return True 'Tuesday
            Case 3
                Return True 'Wednesday
            Case 4
                Return True 'Thursday
            Case 5
                Return True 'Friday
            Case 6
                Return False 'Saturday
        End Select
    End Function
    Public Property SpanDays As Integer
        Get
            Return mSpanDays
        End Get
        Set(ByVal value As Integer)
            mSpanDays = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the span's chart hidden-day settings as the default set; evaluating it also updates the
    ''' cached mHidden.
    ''' </summary>
    Public ReadOnly Property Visible(pCalZID As Integer, pCalendarHideNoWorkDays As Boolean, Optional pHiddenDays As cHiddenDays = Nothing) As Boolean
        Get
            Return Not Hidden(pCalZID, mProjectSpan.ChartHiddenDays, pCalendarHideNoWorkDays, pHiddenDays)
        End Get
    End Property
    ''' <summary>
    ''' A day is hidden when the display settings hide its weekday, or it is a holiday and holidays
    ''' are hidden, or, with pCalendarHideNoWorkDays, when it is not a work day in calendar pCalZID.
    ''' Example: a Saturday whose weekday is not hidden but which is no work day is hidden when
    ''' pCalendarHideNoWorkDays is True. The result is cached in mHidden for the drawing methods.
    ''' </summary>
    Public ReadOnly Property Hidden(pCalZID As Integer, pProjectHiddenDays As cHiddenDays, pCalendarHideNoWorkDays As Boolean, Optional pHiddenDays As cHiddenDays = Nothing) As Boolean
        Get
            mHidden = HiddenOnDisplay(pCalZID, pProjectHiddenDays, pHiddenDays)
            If mHidden = False Then 'current day not hidden
                If pCalendarHideNoWorkDays Then
                    If mWorkDay(pCalZID) = False Then mHidden = True
                End If
            End If
            Return mHidden
        End Get
    End Property
    ''' <summary>
    ''' pHiddenDays, when given, replaces the project settings entirely rather than being combined
    ''' with them.
    ''' </summary>
    Private Function HiddenOnDisplay(pCalZID As Integer, pProjectHiddenDays As cHiddenDays, Optional pHiddenDays As cHiddenDays = Nothing) As Boolean
        If pHiddenDays Is Nothing Then pHiddenDays = pProjectHiddenDays
        If mHoliday(pCalZID) And pHiddenDays.Holidays Then Return True
        Select Case mDayOfWeek
            Case 0
                If pHiddenDays.Sunday Then Return True
            Case 1
                If pHiddenDays.Monday Then Return True
            Case 2
                If pHiddenDays.Tuesday Then Return True
            Case 3
                If pHiddenDays.Wednesday Then Return True
            Case 4
                If pHiddenDays.Thursday Then Return True
            Case 5
                If pHiddenDays.Friday Then Return True
            Case 6
                If pHiddenDays.Saturday Then Return True
            Case Else
                Return False
        End Select
        Return False
    End Function
    ''' <summary>
    ''' Printing variant: a work day in calendar pCalZID is never hidden here; otherwise the same
    ''' holiday and weekday rules apply.
    ''' </summary>
    Private Function HiddenOnPrint(pCalZID As Integer, pProjectHiddenDays As cHiddenDays, Optional pHiddenDays As cHiddenDays = Nothing) As Boolean
        If pHiddenDays Is Nothing Then pHiddenDays = pProjectHiddenDays
        If mWorkDay(pCalZID) Then Return False
        If mHoliday(pCalZID) And pHiddenDays.Holidays Then Return True
        Select Case mDayOfWeek
            Case 0
                If pHiddenDays.Sunday Then Return True
            Case 1
                If pHiddenDays.Monday Then Return True
            Case 2
                If pHiddenDays.Tuesday Then Return True
            Case 3
                If pHiddenDays.Wednesday Then Return True
            Case 4
                If pHiddenDays.Thursday Then Return True
            Case 5
                If pHiddenDays.Friday Then Return True
            Case 6
                If pHiddenDays.Saturday Then Return True
            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' Returns the cached value from the last Hidden or Visible call: False for a new day until one
    ''' runs, and after Load the value stored with the day.
    ''' </summary>
    Public Function IsHidden() As Boolean
        Return mHidden
    End Function

    ''' <summary>
    ''' Draws this day's part of the calendar header: one boundary line at most, chosen by priority
    ''' (any January day when year lines are on, the first day of a quarter, the first day seen in a
    ''' month not yet marked in pMonthsDrawn, a week start, then day lines), plus year, quarter,
    ''' day-of-month and day labels sized to the space. pMonthsDrawn is shared by the caller across
    ''' one pass and needs 12 entries indexed by month - 1. Errors are shown in message boxes rather
    ''' than thrown.
    ''' </summary>
    Public Sub Draw(pProject As cDalreliaProject, pCalZID As Integer, ByRef pGcalendar As Graphics, pXLimit As Integer, pY As Single _
                    , pPixelsPerInchX As Integer, pPixelsPerInchY As Integer, pHeight As Single _
                    , pXscale As Single, pXoffset As Integer, pYscale As Single, pYoffset As Integer _
                    , pChartStartXOffset As Integer, pChartZoomWidth As Integer _
                    , pYearLines As Boolean, pQuarterLines As Boolean, pMonthLines As Boolean _
                    , pWeekLines As Boolean, pDayLines As Boolean, pHourLines As Boolean _
                    , pMinutesLines As Boolean, pSecondLines As Boolean, ByRef pMonthsDrawn As Boolean() _
                    , pCalendarDaysDrawnPerMonth As Integer, pZoomScale As Single _
                    , Optional pNeedToUpdateBrushes As Boolean = False _
                    , Optional pPixelsPerDay As Integer = 0 _
                    , Optional pDrawAtPageBottom As Boolean = False)
        'Draw Work Day background for multiple calendars.

        Dim text As String
        Dim pixelsPerDay As Integer
        Dim zoomPixelsPerDayScale As Single
        Dim fillBrush As Brush
        Dim pPenBackground As Pen = Pens.Black
        Dim needToDrawLine As Boolean
        Dim weekLineTextStartPixels As Integer
        Dim textSize As SizeF
        Dim textRightPositionPixels As Integer
        Dim textStartXPos As Integer
        Dim hourTextYPos As Integer
        Dim yStartPixels As Integer, yStopPixels As Integer
        Dim yearDrawn As Boolean
        Dim monthToff As Integer
        Dim pDrawMonths As Boolean
        Dim dayXStart As Integer
        Try
            ' Converts the stored absolute position to the drawing surface, e.g. position 1200
            ' with offset 1000 and scale 0.5 gives 100.
            dayXStart = (mXStartPixels - pXoffset) * pXscale
            pixelsPerDay = pPixelsPerDay
            ' Labels are drawn only when pPixelsPerDay scaled by the zoom exceeds 2; day lines
            ' need at least 3.
            zoomPixelsPerDayScale = pixelsPerDay * pZoomScale
            If mDayWidth = 0 Then pixelsPerDay = pPixelsPerDay
            ' While the project's cached day width is zero, each day drawn copies its own width
            ' into it; later days use that cached width, not their own, when choosing label sizes.
            If pProject.mDayWidthPixels = 0 Then
                pProject.mDayWidthPixels = mDayWidth
                pProject.mDayWidthPixelsHalf = mDayWidth / 2
            End If

            ' A day at or left of the left edge (dayXStart <= 1) with year lines on starts a new
            ' pass: all 12 month markers are cleared and the year label is drawn half an inch in,
            ' except on the last 12 days of December.
            If pYearLines = True And dayXStart <= 1 Then
                For k = 0 To 11
                    pMonthsDrawn(k) = False
                Next k
                If mMonthOfYear < 12 Or (mMonthOfYear = 12 And mDayOfMonth < 20) Then
                    yearDrawn = True
                    pGcalendar.DrawString(mYearName, sYearFont, sYearBrush, dayXStart + sXHalfInch, sYearTextYStartPixels)
                    If mIsFirstDayOfYear Then
                        pPenBackground = gYearPen
                        needToDrawLine = True
                        If pMonthsDrawn(mMonthOfYear - 1) = False Then
                            pMonthsDrawn(mMonthOfYear - 1) = True
                        End If
                    End If
                    yStartPixels = sYearLineYStartPixels
                    yStopPixels = sYearLineYStopPixels
                    ' Day numbers are drawn on Mondays, Fridays and the first day with width after
                    ' a zero-width week start, and only above zoom 2.
                    If mIsFirstDayOfWeek Or sFirstDayOfWeekHidden Or mIsLastDayOfWeek Then
                        If zoomPixelsPerDayScale > 2 Then DrawDayOfMonthNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                    End If
                End If
            End If
            ' A day at the left edge marks its month as drawn and uses the month line height,
            ' drawing the line only on the 1st; the mDayOfMonth < 31 test leaves the 31st out.
            If dayXStart <= 1 And mDayOfMonth < 31 Then
                If dayXStart <= pXLimit Then
                    pDrawMonths = True
                    yStartPixels = sMonthLineYStartPixels
                    yStopPixels = sMonthLineYStopPixels
                    If pMonthsDrawn(mMonthOfYear - 1) = False Then
                        pMonthsDrawn(mMonthOfYear - 1) = True
                    End If
                    If mIsFirstDayOfMonth Then
                        pPenBackground = gMonthPen
                        needToDrawLine = True
                    End If
                    If mIsFirstDayOfWeek Or sFirstDayOfWeekHidden Or mIsLastDayOfWeek Then
                        If zoomPixelsPerDayScale > 2 Then DrawDayOfMonthNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                    End If
                Else
                    System.Diagnostics.Debug.Print("cCalendarDay:Draw - Xstart <= pXLimit")
                End If
            End If
            ' With year lines on, every January day takes the year pen and draws the year label
            ' 0.05 inch right of its start, about 5 pixels at 96 pixels per inch; quarter starts
            ' come next, with quarter text skipped within 35 pixels of the left edge.
            If pYearLines And mIsFirstMonthOfYear Then
                monthToff = dayXStart + pPixelsPerInchX * 0.05F
                pPenBackground = gYearPen
                If monthToff <= pXLimit Then
                    needToDrawLine = True
                    yStartPixels = sYearLineYStartPixels
                    yStopPixels = sYearLineYStopPixels
                    yearDrawn = True
                    pGcalendar.DrawString(mYearName, sYearFont, sYearBrush, monthToff, sYearTextYStartPixels)
                    If pMonthsDrawn(mMonthOfYear - 1) = False Then
                        pMonthsDrawn(mMonthOfYear - 1) = True
                    End If
                    If mIsFirstDayOfWeek Or sFirstDayOfWeekHidden Or mIsLastDayOfWeek Then
                        If zoomPixelsPerDayScale > 2 Then DrawDayOfMonthNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                    End If
                End If
            ElseIf pQuarterLines And mIsFirstDayOfQuarter Then
                monthToff = dayXStart + pPixelsPerInchX * 0.05F
                pPenBackground = gQuarterPen
                If monthToff <= pXLimit Then
                    needToDrawLine = True
                    yStartPixels = sQuarterLineYStartPixels
                    yStopPixels = sQuarterLineYStopPixels
                    If monthToff > 35 Then
                        pGcalendar.DrawString(mQuarterName, sQuarterFont, sQuarterBrush, monthToff, sQuarterTextYStartPixels)
                    End If
                    If pMonthsDrawn(mMonthOfYear - 1) = False Then
                        pMonthsDrawn(mMonthOfYear - 1) = True
                    End If
                    If mIsFirstDayOfWeek Or sFirstDayOfWeekHidden Or mIsLastDayOfWeek Then
                        If zoomPixelsPerDayScale > 2 Then DrawDayOfMonthNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                    End If
                End If
            Else
                ' The first day seen in a month not yet marked gets the month line even when it is
                ' not the 1st, so a month that begins off screen still gets a line.
                If pMonthsDrawn(mMonthOfYear - 1) = False Then
                    pPenBackground = gMonthPen
                    If dayXStart < pXLimit Then
                        pDrawMonths = True
                        needToDrawLine = True
                        yStartPixels = sMonthLineYStartPixels
                        yStopPixels = sMonthLineYStopPixels
                        pMonthsDrawn(mMonthOfYear - 1) = True
                        If mIsFirstDayOfWeek Or sFirstDayOfWeekHidden Or mIsLastDayOfWeek Then
                            If zoomPixelsPerDayScale > 2 Then DrawDayOfMonthNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                        End If
                    End If
                ElseIf pWeekLines And (mIsFirstDayOfWeek Or sFirstDayOfWeekHidden) Then
                    If dayXStart < pXLimit Then
                        ' The week line is drawn only when zoom exceeds 2, the day is inside
                        ' pXLimit and the label helper reports a usable day width;
                        ' sFirstDayOfWeekHidden lets the first day with width after a zero-width
                        ' week start take the line.
                        If zoomPixelsPerDayScale > 2 Then needToDrawLine = DrawWeekOfProjectNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                    End If
                    pPenBackground = Pens.Black
                    yStartPixels = sWeekLineYStartPixels
                    yStopPixels = sWeekLineYStopPixels
                ElseIf pDayLines Then
                    pPenBackground = Pens.Black
                    yStartPixels = sDayLineYStartPixels
                    yStopPixels = sDayLineYStopPixels
                    ' Plain day lines need zoom of at least 3; below that only the higher-level
                    ' lines are drawn.
                    If zoomPixelsPerDayScale < 3 Then
                        needToDrawLine = False
                    Else
                        needToDrawLine = True
                    End If
                Else
                    pPenBackground = Pens.Black
                    yStartPixels = sDayLineYStartPixels
                    yStopPixels = sDayLineYStopPixels
                End If
            End If
            ' Hidden days stop here, after any year or quarter labels drawn above: no line and no
            ' day text, only an asterisk when the day is still a work day in this calendar.
            If mHidden Then
                If mWorkDay(pCalZID) Then pGcalendar.DrawString("*", sDayFont, sHiddenWorkDayBrush, dayXStart, sDayTextYStartPixels)
                Return
            End If
        Catch ex As Exception
            MsgBox("Error 01: Draw Day Line - " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        If needToDrawLine Then
            Try
                pGcalendar.DrawLine(pPenBackground, dayXStart, yStartPixels, dayXStart, yStopPixels)
                If zoomPixelsPerDayScale > 2 Then
                    Dim pGotoNewDay As Boolean = True
                    Dim pDisplayHours As Integer = 0 '24, 8 or 4 hour labels
                    weekLineTextStartPixels = sDayTextYStartPixels
                    ' Label form by the cached project day width in day-font character widths:
                    ' under 1 character no day text; under 2.5 the 1-letter weekday; under 4 the
                    ' letter and day number; under 7 the 3-letter weekday and day number; wider
                    ' the full weekday with hour labels, whose count depends on this day's own
                    ' width in inches. In sequential mode DisplayDayText returns the project day
                    ' number instead.
                    If pProject.mDayWidthPixels < sDayTextCharWidth Then
                        text = DisplayDayText(pProject, mWeekDayName1)
                        pGotoNewDay = False
                        pDisplayHours = 0
                    ElseIf pProject.mDayWidthPixels < sDayTextCharWidth * 2.5 Then
                        text = DisplayDayText(pProject, mWeekDayName1)
                        pDisplayHours = 0
                    ElseIf pProject.mDayWidthPixels < sDayTextCharWidth * 4 Then
                        text = DisplayDayText(pProject, mWeekDayName1, mDayOfMonth)
                        pDisplayHours = 0
                    ElseIf pProject.mDayWidthPixels < sDayTextCharWidth * 7 Then
                        text = DisplayDayText(pProject, mWeekDayName3, mDayOfMonth)
                        pDisplayHours = 0
                    Else
                        ' With hour labels, the hours take the day text row and the day text moves
                        ' to the week text row.
                        hourTextYPos = sDayTextYStartPixels
                        weekLineTextStartPixels = sWeekTextYStartPixels
                        ' Example at 96 pixels per inch: a 120-pixel day is under 144 and gets 4
                        ' hour labels, a 200-pixel day is under 336 and gets 8, and wider days get
                        ' 24.
                        If mDayWidth < pPixelsPerInchX * 1.5 Then
                            text = DisplayDayText(pProject, mWeekDayName, mDayDate.Day.ToString)
                            pDisplayHours = 4
                        ElseIf mDayWidth < pPixelsPerInchX * 3.5 Then
                            text = DisplayDayText(pProject, mWeekDayName, mMonthName3 & " " & mDayOfMonthName)
                            pDisplayHours = 8
                        Else
                            text = DisplayDayText(pProject, mWeekDayName, mMonthName3 & " " & mDayOfMonthName)
                            pDisplayHours = 24
                        End If
                    End If
                    If pGotoNewDay Then
                        If mHoliday(pCalZID) Then
                            fillBrush = sHolidayBrush
                        Else
                            fillBrush = sDayBrush
                        End If
                        ' On a Friday the day of month is drawn again at the day start.
                        If mIsLastDayOfWeek Then DrawDayOfMonthNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                        textSize = pGcalendar.MeasureString(text, sDayFont)
                        ' Centres the label in pPixelsPerDay: a 60-pixel day and 40-pixel text
                        ' start 10 pixels in. Text that would cross pXLimit is skipped together
                        ' with its hour labels.
                        textRightPositionPixels = (pPixelsPerDay - textSize.Width) / 2
                        textStartXPos = dayXStart + textRightPositionPixels
                        If textStartXPos + textSize.Width < pXLimit Then
                            If pDisplayHours > 0 Then DrawCalendarHours(pDisplayHours, pGcalendar, dayXStart, hourTextYPos)
                            pGcalendar.DrawString(text, sDayFont, fillBrush, textStartXPos, weekLineTextStartPixels)
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox("Error 02: Draw Day Line - " & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sequential-aware variant of Draw: it reads the dual-mode properties, so lines, labels and
    ''' month markers follow project-numbered periods when this day's sequential mode is on. The
    ''' pDisplaySeq arguments decide only pPrintThisDay, whether day text is printed, while the
    ''' period values come from the mode SetProjectDatePropeties gave this day.
    ''' </summary>
    Public Sub Draw2(pProject As cDalreliaProject, pCalZID As Integer, ByRef pGcalendar As Graphics, pXLimit As Integer, pY As Single _
                    , pPixelsPerInchX As Integer, pPixelsPerInchY As Integer, pHeight As Single _
                    , pXscale As Single, pXoffset As Integer, pYscale As Single, pYoffset As Integer _
                    , pChartStartXOffset As Integer, pChartZoomWidth As Integer _
                    , pYearLines As Boolean, pQuarterLines As Boolean, pMonthLines As Boolean _
                    , pWeekLines As Boolean, pDayLines As Boolean, pHourLines As Boolean _
                    , pMinutesLines As Boolean, pSecondLines As Boolean, ByRef pMonthsDrawn As Boolean() _
                    , pCalendarDaysDrawnPerMonth As Integer, pZoomScale As Single _
                    , pDisplaySequentialCalendar As Boolean, pDisplaySeqDay As Boolean, pDisplaySeqWeek As Boolean _
                    , pDisplaySeqMonth As Boolean, pDisplaySeqQtr As Boolean, pDisplaySeqYear As Boolean _
                    , Optional pNeedToUpdateBrushes As Boolean = False _
                    , Optional pPixelsPerDay As Integer = 0 _
                    , Optional pDrawAtPageBottom As Boolean = False)
        'Draw Work Day background for multiple calendars.

        Dim text As String
        Dim pixelsPerDay As Integer
        Dim zoomPixelsPerDayScale As Single
        Dim fillBrush As Brush
        Dim pPenBackground As Pen = Pens.Black
        Dim needToDrawLine As Boolean
        Dim pGotoNewDay As Boolean
        Dim pDisplayHours As Integer
        Dim weekLineTextStartPixels As Integer
        Dim textSize As SizeF
        Dim textRightPositionPixels As Integer
        Dim textStartXPos As Integer
        Dim hourTextYPos As Integer
        Dim yStartPixels As Integer, yStopPixels As Integer
        Dim yearDrawn As Boolean
        Dim monthToff As Integer
        Dim pDrawMonths As Boolean
        Dim pPrintThisDay As Boolean = False
        Dim pMonthsDrawnIndex As Integer
        Dim pDrawMonth As Boolean = False
        Dim dayXStart As Integer
        Try
            ' In sequential mode MonthOfYear is negative before the project start, so this index
            ' can be negative and every use of pMonthsDrawn below is guarded; project month 12
            ' maps to index 11.
            pMonthsDrawnIndex = MonthOfYear - 1
            dayXStart = (mXStartPixels - pXoffset) * pXscale
            pixelsPerDay = pPixelsPerDay
            zoomPixelsPerDayScale = pixelsPerDay * pZoomScale
            If mDayWidth = 0 Then pixelsPerDay = pPixelsPerDay
            If pProject.mDayWidthPixels = 0 Then
                pProject.mDayWidthPixels = mDayWidth
                pProject.mDayWidthPixelsHalf = mDayWidth / 2
            End If
            If pYearLines = True And dayXStart <= 1 Then
                For k = 0 To 11
                    pMonthsDrawn(k) = False
                Next k
                If YearIsDrawn() Then
                    yearDrawn = True
                    pGcalendar.DrawString(YearName, sYearFont, sYearBrush, dayXStart + sXHalfInch, sYearTextYStartPixels)
                    If IsFirstDayOfYear Then
                        pPenBackground = gYearPen
                        needToDrawLine = True
                        If pMonthsDrawnIndex >= 0 Then
                            If pMonthsDrawn(pMonthsDrawnIndex) = False Then
                                pMonthsDrawn(pMonthsDrawnIndex) = True
                            End If
                        End If
                    End If
                    yStartPixels = sYearLineYStartPixels
                    yStopPixels = sYearLineYStopPixels
                    If IsFirstDayOf7dWeek Or sFirstDayOfWeekHidden Or IsLastDayOf7dWeek Then
                        ' Draw2 puts the project week number where Draw puts the day of month; in
                        ' calendar mode WeekOfProjectName gives the day of month anyway.
                        If zoomPixelsPerDayScale > 2 Then DrawWeekOfProjectNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                    End If
                End If
            End If
            ' pDrawMonth records whether this month was already marked before this day and stays
            ' fixed while the branches below mark it.
            If pMonthsDrawnIndex >= 0 Then
                If pMonthsDrawn(pMonthsDrawnIndex) Then
                    pDrawMonth = True
                End If
            End If
            ' DayOfMonth > 0 keeps days before the project start out of the left-edge month
            ' handling in sequential mode.
            If dayXStart <= 1 And DayOfMonth < 31 And DayOfMonth > 0 Then
                If dayXStart <= pXLimit Then
                    pDrawMonths = True
                    yStartPixels = sMonthLineYStartPixels
                    yStopPixels = sMonthLineYStopPixels
                    If pDrawMonth = False Then
                        If pMonthsDrawnIndex >= 0 Then
                            pMonthsDrawn(pMonthsDrawnIndex) = True
                        End If
                    End If
                    If IsFirstDayOfMonth Then
                        pPenBackground = gMonthPen
                        needToDrawLine = True
                    End If
                    If IsFirstDayOf7dWeek Or sFirstDayOfWeekHidden Or IsLastDayOf7dWeek Then
                        If zoomPixelsPerDayScale > 2 Then DrawWeekOfProjectNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                    End If
                Else
                    System.Diagnostics.Debug.Print("cCalendarDay:Draw - Xstart <= pXLimit")
                End If
            End If
            If pYearLines And IsFirstMonthOfYear Then
                monthToff = dayXStart + pPixelsPerInchX * 0.05F
                pPenBackground = gYearPen
                If monthToff <= pXLimit Then
                    needToDrawLine = True
                    ' In sequential mode the day label is printed only when project day labels are
                    ' enabled; in calendar mode it always is.
                    If pDisplaySequentialCalendar Then
                        If pDisplaySeqDay Then
                            pPrintThisDay = True
                        Else
                            pPrintThisDay = False
                        End If
                    Else
                        pPrintThisDay = True
                    End If
                    yStartPixels = sYearLineYStartPixels
                    yStopPixels = sYearLineYStopPixels
                    yearDrawn = True
                    pGcalendar.DrawString(YearName, sYearFont, sYearBrush, monthToff, sYearTextYStartPixels)
                    If pDrawMonth = False Then
                        If pMonthsDrawnIndex >= 0 Then
                            pMonthsDrawn(pMonthsDrawnIndex) = True
                        End If
                    End If
                    If IsFirstDayOf7dWeek Or sFirstDayOfWeekHidden Or IsLastDayOf7dWeek Then
                        If zoomPixelsPerDayScale > 2 Then DrawWeekOfProjectNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                    End If
                End If
            ElseIf pQuarterLines And IsFirstDayOfQuarter Then
                monthToff = dayXStart + pPixelsPerInchX * 0.05F
                pPenBackground = gQuarterPen
                If monthToff <= pXLimit Then
                    needToDrawLine = True
                    If pDisplaySequentialCalendar Then
                        If pDisplaySeqDay Then
                            pPrintThisDay = True
                        Else
                            pPrintThisDay = False
                        End If
                    Else
                        pPrintThisDay = True
                    End If
                    yStartPixels = sQuarterLineYStartPixels
                    yStopPixels = sQuarterLineYStopPixels
                    If monthToff > 35 Then
                        pGcalendar.DrawString(QuarterName, sQuarterFont, sQuarterBrush, monthToff, sQuarterTextYStartPixels)
                    End If
                    If pDrawMonth = False Then
                        If pMonthsDrawnIndex >= 0 Then
                            pMonthsDrawn(pMonthsDrawnIndex) = True
                        End If
                    End If
                    If IsFirstDayOf7dWeek Or sFirstDayOfWeekHidden Or IsLastDayOf7dWeek Then
                        If zoomPixelsPerDayScale > 2 Then DrawWeekOfProjectNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                    End If
                End If
            Else
                If pDrawMonth = False And pMonthsDrawnIndex >= 0 Then
                    pPenBackground = gMonthPen
                    If dayXStart < pXLimit Then
                        If pMonthsDrawnIndex >= 0 Then
                            pDrawMonths = True
                            needToDrawLine = True
                            If pDisplaySequentialCalendar Then
                                If pDisplaySeqDay Then
                                    pPrintThisDay = True
                                Else
                                    pPrintThisDay = False
                                End If
                            Else
                                pPrintThisDay = True
                            End If
                            yStartPixels = sMonthLineYStartPixels
                            yStopPixels = sMonthLineYStopPixels
                            pMonthsDrawn(pMonthsDrawnIndex) = True
                            If IsFirstDayOf7dWeek Or sFirstDayOfWeekHidden Or IsLastDayOf7dWeek Then
                                If zoomPixelsPerDayScale > 2 Then DrawWeekOfProjectNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                            End If
                        End If
                    End If
                ElseIf pWeekLines And (IsFirstDayOf7dWeek Or sFirstDayOfWeekHidden) Then
                    If dayXStart < pXLimit Then
                        If zoomPixelsPerDayScale > 2 Then needToDrawLine = DrawWeekOfProjectNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                    End If
                    pPenBackground = Pens.Black
                    yStartPixels = sWeekLineYStartPixels
                    yStopPixels = sWeekLineYStopPixels
                    If pDisplaySequentialCalendar Then
                        If pDisplaySeqDay Then
                            pPrintThisDay = True
                        Else
                            pPrintThisDay = False
                        End If
                    Else
                        pPrintThisDay = True
                    End If
                ElseIf pDayLines Then
                    pPenBackground = Pens.Black
                    yStartPixels = sDayLineYStartPixels
                    yStopPixels = sDayLineYStopPixels
                    If zoomPixelsPerDayScale < 3 Then
                        'No labels for each day
                        needToDrawLine = False
                        pPrintThisDay = False
                    Else
                        needToDrawLine = True
                        pPrintThisDay = True
                    End If
                Else
                    pPenBackground = Pens.Black
                    yStartPixels = sDayLineYStartPixels
                    yStopPixels = sDayLineYStopPixels
                    pPrintThisDay = False
                End If
            End If
            If mHidden Then
                If mWorkDay(pCalZID) Then pGcalendar.DrawString("*", sDayFont, sHiddenWorkDayBrush, dayXStart, sDayTextYStartPixels)
                Return
            End If
        Catch ex As Exception
            MsgBox("Error 01: Draw Day Line - " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
        If needToDrawLine Then
            Try

                pGcalendar.DrawLine(pPenBackground, dayXStart, yStartPixels, dayXStart, yStopPixels)
                ' The label is attempted only if pPrintThisDay allows it in sequential mode; the
                ' narrowest width still suppresses it in either mode.
                If pDisplaySequentialCalendar Then
                    If pPrintThisDay Then
                        pGotoNewDay = True
                    Else
                        pGotoNewDay = False
                    End If
                Else
                    pGotoNewDay = True
                End If

                If zoomPixelsPerDayScale > 2 Then
                    weekLineTextStartPixels = sDayTextYStartPixels
                    If pProject.mDayWidthPixels < sDayTextCharWidth Then
                        text = DisplayDayText(pProject, mWeekDayName1)
                        pGotoNewDay = False
                        pDisplayHours = 0
                    ElseIf pProject.mDayWidthPixels < sDayTextCharWidth * 2.5 Then
                        text = DisplayDayText(pProject, mWeekDayName1)
                        pDisplayHours = 0
                    ElseIf pProject.mDayWidthPixels < sDayTextCharWidth * 4 Then
                        text = DisplayDayText(pProject, mWeekDayName1, mDayOfMonth)
                        pDisplayHours = 0
                    ElseIf pProject.mDayWidthPixels < sDayTextCharWidth * 7 Then
                        text = DisplayDayText(pProject, mWeekDayName3, mDayOfMonth)
                        pDisplayHours = 0
                    Else
                        hourTextYPos = sDayTextYStartPixels
                        weekLineTextStartPixels = sWeekTextYStartPixels
                        If mDayWidth < pPixelsPerInchX * 1.5 Then
                            text = DisplayDayText(pProject, mWeekDayName, mDayDate.Day.ToString)
                            pDisplayHours = 4
                        ElseIf mDayWidth < pPixelsPerInchX * 3.5 Then
                            text = DisplayDayText(pProject, mWeekDayName, mMonthName3 & " " & mDayOfMonthName)
                            pDisplayHours = 8
                        Else
                            text = DisplayDayText(pProject, mWeekDayName, mMonthName3 & " " & mDayOfMonthName)
                            pDisplayHours = 24
                        End If
                    End If
                    If pGotoNewDay Then
                        If mHoliday(pCalZID) Then
                            fillBrush = sHolidayBrush
                        Else
                            fillBrush = sDayBrush
                        End If
                        If IsLastDayOf7dWeek Then DrawDayOfMonthNumber(pGcalendar, dayXStart, pXLimit, pPixelsPerInchX, pPixelsPerDay, pixelsPerDay)
                        textSize = pGcalendar.MeasureString(text, sDayFont)
                        textRightPositionPixels = (pPixelsPerDay - textSize.Width) / 2
                        textStartXPos = dayXStart + textRightPositionPixels
                        If textStartXPos + textSize.Width < pXLimit Then
                            If pDisplayHours > 0 Then DrawCalendarHours(pDisplayHours, pGcalendar, dayXStart, hourTextYPos)
                            ' Hour labels are still drawn when the day text itself is suppressed.
                            If pPrintThisDay Then
                                pGcalendar.DrawString(text, sDayFont, fillBrush, textStartXPos, weekLineTextStartPixels)
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox("Error 02: Draw Day Line - " & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' These flag properties pick the project-numbered flag in sequential mode and the calendar
    ''' flag otherwise; in calendar mode the 5-day and 7-day variants return the same Monday or
    ''' Friday flag.
    ''' </summary>
    Public ReadOnly Property IsFirstDayOf7dWeek() As Boolean
        Get
            If mDisplaySequentialCalendar Then
                If mIsFirstDayOfProject7dWeek Then Return True
            Else
                If mIsFirstDayOfWeek Then Return True
            End If
            Return False
        End Get
    End Property
    Public ReadOnly Property IsFirstDayOf5dWeek() As Boolean
        Get
            If mDisplaySequentialCalendar Then
                If mIsFirstDayOfProject5dWeek Then Return True
            Else
                If mIsFirstDayOfWeek Then Return True
            End If
            Return False
        End Get
    End Property
    Public ReadOnly Property IsLastDayOf7dWeek() As Boolean
        Get
            If mDisplaySequentialCalendar Then
                If mIsLastDayOfProject7dWeek Then Return True
            Else
                If mIsLastDayOfWeek Then Return True
            End If
            Return False
        End Get
    End Property
    Public ReadOnly Property IsLastDayOf5dWeek() As Boolean
        Get
            If mDisplaySequentialCalendar Then
                If mIsLastDayOfProject5dWeek Then Return True
            Else
                If mIsLastDayOfWeek Then Return True
            End If
            Return False
        End Get
    End Property
    Public ReadOnly Property IsFirstDayOfMonth() As Boolean
        Get
            If mDisplaySequentialCalendar Then
                If mIsFirstDayOfProjectMonth Then Return True
            Else
                If mIsFirstDayOfMonth Then Return True
            End If
            Return False
        End Get
    End Property
    Public ReadOnly Property IsFirstMonthOfYear() As Boolean
        Get
            If mDisplaySequentialCalendar Then
                If mIsFirstMonthOfProjectYear Then Return True
            Else
                If mIsFirstMonthOfYear Then Return True
            End If
            Return False
        End Get
    End Property
    Public ReadOnly Property IsFirstDayOfQuarter() As Boolean
        Get
            If mDisplaySequentialCalendar Then
                If mIsFirstDayOfProjectQuarter Then Return True
            Else
                If mIsFirstDayOfQuarter Then Return True
            End If
            Return False
        End Get
    End Property
    Public ReadOnly Property IsFirstDayOfYear() As Boolean
        Get
            If mDisplaySequentialCalendar Then
                If mIsFirstDayOfProjectYear Then Return True
            Else
                If mIsFirstDayOfYear Then Return True
            End If
            Return False
        End Get
    End Property
    ''' <summary>
    ''' The year label is drawn while the month is before 12, or in month 12 while the day of month
    ''' is under 20. Sequential mode applies the same test to the project month and project day of
    ''' month.
    ''' </summary>
    Public Function YearIsDrawn() As Boolean
        If mDisplaySequentialCalendar Then
            If mMonthOfProjectYear < 12 Or (mMonthOfProjectYear = 12 And mDayOfProjectMonth < 20) Then Return True
        Else
            If mMonthOfYear < 12 Or (mMonthOfYear = 12 And mDayOfMonth < 20) Then Return True
        End If
        Return False
    End Function
    Public ReadOnly Property IsBeforeProjectStart() As Boolean
        Get
            Return mIsBeforeProjectStart
        End Get
    End Property
    Public ReadOnly Property MonthOfYear() As Integer
        Get
            If mDisplaySequentialCalendar Then
                Return mMonthOfProjectYear
            Else
                Return mMonthOfYear
            End If
        End Get
    End Property
    ''' <summary>
    ''' In calendar mode this returns the day of month, not a week number, so week labels show the
    ''' date of the week's first day.
    ''' </summary>
    Public ReadOnly Property WeekOfProjectName() As String
        Get
            If mDisplaySequentialCalendar Then
                Return mWeek7dOfProject.ToString
            Else
                Return mDayOfMonthName
            End If
        End Get
    End Property
    Public ReadOnly Property DayOfMonthName() As String
        Get
            If mDisplaySequentialCalendar Then
                Return mDayOfProjectMonth.ToString
            Else
                Return mDayOfMonthName
            End If
        End Get
    End Property
    Public ReadOnly Property QuarterName() As String
        Get
            If mDisplaySequentialCalendar Then
                Return mQuarterOfProject.ToString
            Else
                Return mQuarterName
            End If
        End Get
    End Property
    Public ReadOnly Property YearName() As String
        Get
            If mDisplaySequentialCalendar Then
                Return mYearOfProject.ToString
            Else
                Return mYearName
            End If
        End Get
    End Property
    ''' <summary>
    ''' In sequential mode returns the project day number and overwrites mDayOfProject with it; days
    ''' before the start become the positive distance back, e.g. start 10 and day 7 give 3 where
    ''' SetProjectDatePropeties stored -3. The project must have a ProjectStartDay. In calendar mode
    ''' returns the weekday name, joined to pDayOfMonth with a hyphen when given, e.g. Thu-5.
    ''' </summary>
    Private Function DisplayDayText(pProject As cDalreliaProject, pWeekDayName As String, Optional ByVal pDayOfMonth As String = "") As String
        'Find project start offset and then display (+ or -) days from project start.
        Dim pProjectDayOffset As Integer
        If mDisplaySequentialCalendar Then
            pProjectDayOffset = pProject.ProjectStartDay.mSpanDays
            If mSpanDays >= pProjectDayOffset Then
                mDayOfProject = mSpanDays - pProjectDayOffset + 1
            Else
                mDayOfProject = pProjectDayOffset - mSpanDays
            End If
            Return mDayOfProject.ToString
        Else
            If pDayOfMonth <> "" Then
                Return pWeekDayName & "-" & pDayOfMonth
            Else
                Return pWeekDayName
            End If
        End If
    End Function
    ''' <summary>
    ''' Draws the week label at pXStart when one week-font character fits before pXLimit and days
    ''' are narrower than 2.5 such characters. A zero-width day draws nothing and sets
    ''' sFirstDayOfWeekHidden so the next day takes the label. Returns False only when the label
    ''' position fits and the default day width is under 1% of an inch, telling the caller to skip
    ''' the line.
    ''' </summary>
    Private Function DrawWeekOfProjectNumber(pG As Graphics, pXStart As Single, pXLimit As Single, pPixelsXPerInch As Single, pPixelsPerDay As Single, pDefaultDayWidth As Single) As Boolean
        Dim pDrawLine As Boolean = True
        Dim pX As Single = pXStart
        If pX + sWeekTextCharWidth <= pXLimit Then
            If pDefaultDayWidth < pPixelsXPerInch * 0.01F Then
                pDrawLine = False
            End If
            If pPixelsPerDay < sWeekTextCharWidth * 2.5F Then
                If mDayWidth > 0 Then
                    pG.DrawString(WeekOfProjectName, sWeekFont, sWeekBrush, pX, sWeekTextYStartPixels)
                    sFirstDayOfWeekHidden = False
                Else 'if mDayWidth = 0 dont use the calendar day-weekname to reset sFirstDayOfWeekHidden
                    sFirstDayOfWeekHidden = True
                End If
            End If
        End If
        Return pDrawLine
    End Function
    ''' <summary>
    ''' Same rules as DrawWeekOfProjectNumber, but the label is the day of month, or the project day
    ''' of month in sequential mode.
    ''' </summary>
    Private Function DrawDayOfMonthNumber(pG As Graphics, pXStart As Single, pXLimit As Single, pPixelsXPerInch As Single, pPixelsPerDay As Single, pDefaultDayWidth As Single) As Boolean
        Dim pDrawLine As Boolean = True
        Dim pX As Single = pXStart
        If pX + sWeekTextCharWidth <= pXLimit Then
            If pDefaultDayWidth < pPixelsXPerInch * 0.01F Then
                pDrawLine = False
            End If
            If pPixelsPerDay < sWeekTextCharWidth * 2.5F Then
                If mDayWidth > 0 Then
                    pG.DrawString(DayOfMonthName, sWeekFont, sWeekBrush, pX, sWeekTextYStartPixels)
                    sFirstDayOfWeekHidden = False
                Else 'if mDayWidth = 0 dont use the calendar day-weekname to reset sFirstDayOfWeekHidden
                    sFirstDayOfWeekHidden = True
                End If
            End If
        End If
        Return pDrawLine
    End Function
    ''' <summary>
    ''' Splits this day's width into pNumberOfHours slots and labels each boundary after the first:
    ''' 'a' before the middle, 'N' at it and 'p' after. Example with 4: 6-hour slots labelled 6a, N
    ''' and 6p at a quarter, half and three quarters of the day. With 24 labels, hours wider than 50
    ''' pixels also get minute labels, finer as the hour widens.
    ''' </summary>
    Public Sub DrawCalendarHours(pNumberOfHours As Integer, ByVal pGcalendar As Graphics, pX As Single, pYHourText As Single)
        Dim pHourWidth As Single
        Dim pHourText As String
        Dim textSize As SizeF
        Dim textXStart As Single
        Dim pXCurrent As Single
        Dim pHourInterval As Integer
        pHourWidth = mDayWidth / pNumberOfHours
        'pX currently begin of day/month (where text is placed, not the line)
        pXCurrent = pX
        ' Integer division: 4, 8 and 24 slots give 6, 3 and 1 hour per slot.
        pHourInterval = 24 \ pNumberOfHours
        For i As Integer = 0 To pNumberOfHours - 1
            If i > 0 Then
                If i < pNumberOfHours \ 2 Then

                    pHourText = (pHourInterval * i).ToString & "a"
                ElseIf i = pNumberOfHours \ 2 Then
                    pHourText = "N"
                Else
                    pHourText = (pHourInterval * i - 12).ToString & "p"
                End If
                textSize = pGcalendar.MeasureString(pHourText, sHourFont)
                textXStart = pXCurrent - textSize.Width / 2
                pGcalendar.DrawString(pHourText, sHourFont, sHourBrush, textXStart, pYHourText)
            End If
            ' Example: a 2400-pixel day gives 100-pixel hours and 2 minute slots labelled 30;
            ' 600-pixel hours get 30 two-minute slots.
            If pHourInterval = 1 And pHourWidth > 50 Then
                If pHourWidth < 150 Then
                    DrawCalendarMinutes(2, pGcalendar, pXCurrent, pYHourText, pHourWidth)
                ElseIf pHourWidth < 200 Then
                    DrawCalendarMinutes(4, pGcalendar, pXCurrent, pYHourText, pHourWidth)
                ElseIf pHourWidth < 250 Then
                    DrawCalendarMinutes(6, pGcalendar, pXCurrent, pYHourText, pHourWidth)
                ElseIf pHourWidth < 500 Then
                    DrawCalendarMinutes(12, pGcalendar, pXCurrent, pYHourText, pHourWidth)
                ElseIf pHourWidth < 1000 Then
                    DrawCalendarMinutes(30, pGcalendar, pXCurrent, pYHourText, pHourWidth)
                Else
                    DrawCalendarMinutes(60, pGcalendar, pXCurrent, pYHourText, pHourWidth)
                End If
            End If
            pXCurrent += pHourWidth
        Next

    End Sub
    ''' <summary>
    ''' Same scheme within one hour: pNumberOfMinutes slots of 60 \ n minutes, labelled at each
    ''' boundary after the hour line, e.g. 12 slots give 5, 10 and so on to 55.
    ''' </summary>
    Public Sub DrawCalendarMinutes(pNumberOfMinutes As Integer, ByVal pGcalendar As Graphics, pX As Single, pYMinuteText As Single, pHourWidth As Single)
        Dim pMinuteWidth As Single
        Dim pMinuteOfHour As Integer
        Dim pMinutesOfHourText As String
        Dim textSize As SizeF
        Dim textXStart As Single
        Dim pXCurrent As Single
        Dim pMinuteInterval As Integer
        pMinuteWidth = pHourWidth / pNumberOfMinutes
        'pX currently begin of day/month (where text is placed, not the line)
        pXCurrent = pX
        pMinuteInterval = 60 \ pNumberOfMinutes
        For i As Integer = 0 To pNumberOfMinutes - 1
            If i > 0 Then
                pMinuteOfHour = pMinuteInterval * i 'i minutes display
                pMinutesOfHourText = (pMinuteOfHour).ToString
                textSize = pGcalendar.MeasureString(pMinutesOfHourText, sMinuteFont)
                textXStart = pXCurrent - textSize.Width / 2
                pGcalendar.DrawString(pMinutesOfHourText, sMinuteFont, sMinuteBrush, textXStart, pYMinuteText)
            End If
            ' Seconds appear only for one-minute slots over 50 pixels, which with 60 slots means
            ' hours over 3000 pixels wide.
            If pMinuteInterval = 1 And pMinuteWidth > 50 Then
                If pMinuteWidth < 150 Then
                    DrawCalendarSeconds(2, pGcalendar, pXCurrent, pYMinuteText, pMinuteWidth)
                ElseIf pMinuteWidth < 200 Then
                    DrawCalendarSeconds(4, pGcalendar, pXCurrent, pYMinuteText, pMinuteWidth)
                ElseIf pMinuteWidth < 250 Then
                    DrawCalendarSeconds(6, pGcalendar, pXCurrent, pYMinuteText, pMinuteWidth)
                ElseIf pMinuteWidth < 500 Then
                    DrawCalendarSeconds(12, pGcalendar, pXCurrent, pYMinuteText, pMinuteWidth)
                ElseIf pMinuteWidth < 1000 Then
                    DrawCalendarSeconds(30, pGcalendar, pXCurrent, pYMinuteText, pMinuteWidth)
                Else
                    DrawCalendarSeconds(60, pGcalendar, pXCurrent, pYMinuteText, pMinuteWidth)
                End If
            End If
            pXCurrent += pMinuteWidth
        Next
    End Sub
    ''' <summary>
    ''' Finest level: labels second boundaries inside one minute, e.g. 4 slots give 15, 30 and 45;
    ''' nothing finer is drawn.
    ''' </summary>
    Public Sub DrawCalendarSeconds(pNumberOfSeconds As Integer, ByVal pGcalendar As Graphics, pX As Single, pYSecondText As Single, pMinuteWidth As Single)
        Dim pSecondWidth As Single
        Dim pSecondOfMinute As Integer
        Dim pSecondsOfMinuteText As String
        Dim textSize As SizeF
        Dim textXStart As Single
        Dim pXCurrent As Single
        Dim pSecondInterval As Integer
        pSecondWidth = pMinuteWidth / pNumberOfSeconds
        'pX currently begin of day/month (where text is placed, not the line)
        pXCurrent = pX + pSecondWidth
        pSecondInterval = 60 \ pNumberOfSeconds
        ' The loop starts one slot in because the boundary at pX belongs to the minute or hour
        ' level above.
        For i As Integer = 1 To pNumberOfSeconds - 1
            pSecondOfMinute = pSecondInterval * i 'i seconds display
            pSecondsOfMinuteText = (pSecondOfMinute).ToString
            textSize = pGcalendar.MeasureString(pSecondsOfMinuteText, sSecondFont)
            textXStart = pXCurrent - textSize.Width / 2
            pGcalendar.DrawString(pSecondsOfMinuteText, sSecondFont, sSecondBrush, textXStart, pYSecondText)
            pXCurrent += pSecondWidth
        Next
    End Sub
    ''' <summary>
    ''' Draws the vertical grid line through the chart body at pX, choosing one pen by priority
    ''' year, quarter, month, week, day. A zero-width day on a boundary draws nothing and raises the
    ''' matching Shared carry flag, so the next day with width draws that boundary and clears it;
    ''' e.g. a zero-width Monday passes the week line to Tuesday. With no line type enabled nothing
    ''' is drawn, and a failure lists the Shared pens still Nothing.
    ''' </summary>
    Public Sub DrawChartDayLine(ByRef pGchart As Graphics, pX As Single, pYOffset As Single, pChartHeight As Single _
                                , pYearLines As Boolean, pQuarterLines As Boolean, pMonthLines As Boolean _
                                , pWeekLines As Boolean, pDayLines As Boolean, pHourLines As Boolean _
                                , pMinutesLines As Boolean, pSecondLines As Boolean _
                                , Optional ByVal pPropertiesPrintZone As cPropertiesChart = Nothing)
        Dim sliceLine As Boolean
        Dim pPen As Pen
        Try
            If pYearLines And (IsFirstDayOfYear Or sFirstDayOfYearHidden) Then
                If mDayWidth > 0 Then
                    pPen = gYearPen
                    sliceLine = True
                    sFirstDayOfYearHidden = False
                Else
                    sFirstDayOfYearHidden = True
                    Exit Sub
                End If
            ElseIf pQuarterLines And (IsFirstDayOfQuarter Or sFirstDayOfQuarterHidden) Then
                If mDayWidth > 0 Then
                    pPen = gQuarterPen
                    sliceLine = True
                    sFirstDayOfQuarterHidden = False
                Else
                    sFirstDayOfQuarterHidden = True
                    Exit Sub
                End If
            ElseIf pMonthLines And (IsFirstDayOfMonth Or sFirstDayOfMonthHidden) Then
                If mDayWidth > 0 Then
                    pPen = gMonthPen
                    sliceLine = True
                    sFirstDayOfMonthHidden = False
                Else
                    sFirstDayOfMonthHidden = True
                    Exit Sub
                End If
            ElseIf pWeekLines And (IsFirstDayOf7dWeek Or sFirstDayOfWeekHidden) Then
                If mDayWidth > 0 Then
                    pPen = gWeekPen
                    sliceLine = True
                    sFirstDayOfWeekHidden = False
                Else
                    sFirstDayOfWeekHidden = True
                    Exit Sub
                End If
            ElseIf pDayLines Then
                If mDayWidth > 0 Then
                    pPen = gDayPen
                    sliceLine = True
                Else
                    Exit Sub
                End If
            Else
                pPen = gDayPen
                sliceLine = False
            End If
            If sliceLine Then pGchart.DrawLine(pPen, pX, pYOffset, pX, pChartHeight + pYOffset)
        Catch ex As Exception
            Dim pMsg As String = "Error Display Chart Day Line - Invalid Pens: "
            If gDayPen Is Nothing Then pMsg &= vbCrLf & "   " & "--- gDayPen"
            If gWeekPen Is Nothing Then pMsg &= vbCrLf & "   " & "--- gWeekPen"
            If gMonthPen Is Nothing Then pMsg &= vbCrLf & "   " & "--- gMonthPen"
            If gQuarterPen Is Nothing Then pMsg &= vbCrLf & "   " & "--- gQuarterPen"
            If gYearPen Is Nothing Then pMsg &= vbCrLf & "   " & "--- gYearPen"
            If pPropertiesPrintZone IsNot Nothing Then
                With pPropertiesPrintZone
                End With
            End If
            MsgBox(pMsg, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Public Sub DrawEndOfProject(ByRef pGcalendar As Graphics, pY As Single, pPixelsPerInchX As Single, pHeight As Single _
                                , pXscale As Single, pXoffset As Single, pYscale As Single, pYoffset As Single)
        Dim pX As Integer
        Dim pEndOfProjectLineHeight As Single
        pX = (mXEndPixels - pXoffset) * pXscale
        pEndOfProjectLineHeight = pHeight + 15
        pGcalendar.DrawLine(sEndOfProjectPen, pX, pY, pX, pY + pEndOfProjectLineHeight)
    End Sub
    ''' <summary>
    ''' Same end marker through the chart body at a caller-supplied x.
    ''' </summary>
    Public Sub DrawEndOfProjectDayLine(ByRef pGchart As Graphics, pX As Single, pYOffset As Single, pChartHeight As Single)
        pGchart.DrawLine(sEndOfProjectPen, pX, pYOffset, pX, pChartHeight + pYOffset)
    End Sub
    ''' <summary>
    ''' Draws the month label at pX for a month pMonthWidthPixels wide. It tries the full text, then
    ''' the 3-letter and 1-letter forms, centring the first that fits; in sequential mode the forms
    ''' are Month-n, Mon-n and Mn for the project month. Example: a 200-pixel month and 60-pixel
    ''' text start 70 pixels in.
    ''' </summary>
    Public Sub DrawMonth(pProject As cDalreliaProject, ByRef pG As Graphics, pX As Single, pY As Single, pTextCharWidth As Single _
                         , pChartZoomWidth As Integer, pCalendarDaysDrawnPerMonth As Integer, pMonthWidthPixels As Integer)
        Dim textSize As SizeF
        Dim text As String
        Dim abbrText As String
        Dim abbrText1 As String
        Dim monthTextLength As Integer
        Dim monthTextWidth As Integer
        Dim monthToff As Integer
        Dim dayWidthPixels As Single
        Dim monthTextX As Single
        ' A zero-width day falls back to the project's cached day width.
        If mDayWidth = 0 Then
            dayWidthPixels = pProject.mDayWidthPixels
        Else
            dayWidthPixels = mDayWidth
        End If
        If mDisplaySequentialCalendar Then
            text = "Month-" & mMonthOfProject.ToString
            abbrText = "Mon-" & mMonthOfProject.ToString
            abbrText1 = "M" & mMonthOfProject.ToString
        Else
            text = mMonthName
            abbrText = mMonthName3
            abbrText1 = mMonthName1
        End If
        monthTextLength = text.Length
        textSize = pG.MeasureString(text, sMonthFont)
        monthTextWidth = textSize.Width
        If pMonthWidthPixels > monthTextWidth Then
            monthToff = (pMonthWidthPixels - monthTextWidth) \ 2
        Else
            monthTextLength = mMonthName3.Length
            textSize = pG.MeasureString(abbrText, sMonthFont)
            monthTextWidth = textSize.Width
            If pMonthWidthPixels > monthTextWidth Then
                monthToff = (pMonthWidthPixels - monthTextWidth) \ 2
                text = abbrText
            Else
                monthTextLength = abbrText1.Length
                textSize = pG.MeasureString(abbrText1, sMonthFont)
                monthTextWidth = textSize.Width
                If pMonthWidthPixels > monthTextWidth Then
                    monthToff = (pMonthWidthPixels - monthTextWidth) \ 2
                    text = abbrText1
                Else
                    monthToff = 2
                    text = abbrText1
                End If
            End If
        End If
        ' If three days are wider than one character, the centred label is drawn when it fits
        ' before pChartZoomWidth, otherwise shifted to one day, half a day or three characters in.
        ' Narrower days draw the abbreviation only on days before the 25th, days of 1 pixel or
        ' less the letter form, and a zero width the chosen text.
        If dayWidthPixels * 3 > pTextCharWidth Then
            'put month name at beginning (left side of chart)
            monthTextX = pX + monthToff
            If monthTextX > 0 Then
                'whole month
                If monthTextX + monthTextWidth < pChartZoomWidth Then
                    pG.DrawString(text, sMonthFont, sMonthBrush, monthTextX, pY)
                ElseIf pX + monthTextWidth + mDayWidth < pChartZoomWidth Then
                    pG.DrawString(text, sMonthFont, sMonthBrush, pX + mDayWidth, pY)
                ElseIf pX + monthTextWidth + mDayWidth / 2 < pChartZoomWidth Then
                    pG.DrawString(text, sMonthFont, sMonthBrush, pX + mDayWidth / 2, pY)
                ElseIf pX + monthTextWidth + pTextCharWidth * 3 < pChartZoomWidth Then
                    pG.DrawString(text, sMonthFont, sMonthBrush, pX + pTextCharWidth * 3, pY)
                End If
            End If
        ElseIf dayWidthPixels > 1 Then
            If DayOfMonth < 25 Then pG.DrawString(abbrText, sMonthFont, sMonthBrush, pX + 2, pY)
        ElseIf dayWidthPixels > 0 Then
            pG.DrawString(abbrText1, sMonthFont, sMonthBrush, pX + 2, pY)
        Else
            pG.DrawString(text, sMonthFont, sMonthBrush, pX + 2, pY)
        End If
    End Sub
    ''' <summary>
    ''' Maps mMonthOfYear 1 to 12 to English names; any other value, such as 0 before a date is set,
    ''' gives Unknown.
    ''' </summary>
    Public Function MonthString() As String
        Select Case mMonthOfYear - 1
            Case 0
                Return "January"
            Case 1
                Return "February"
            Case 2
                Return "March"
            Case 3
                Return "April"
            Case 4
                Return "May"
            Case 5
                Return "June"
            Case 6
                Return "July"
            Case 7
                Return "August"
            Case 8
                Return "September"
            Case 9
                Return "October"
            Case 10
                Return "November"
            Case 11
                Return "December"
            Case Else
                Return "Unknown"
        End Select
    End Function
    ''' <summary>
    ''' Zeroes the daily amounts and the cumulative totals; the accounting cost list and object are
    ''' left untouched.
    ''' </summary>
    Public Sub ClearAccountingValues()
        mActualCost = 0
        mPlannedValue = 0
        mEarnedValue = 0
        mActualCumTotal = 0
        mPlannedCumTotal = 0
        mEarnedCumTotal = 0
    End Sub

    ''' <summary>
    ''' Adds one contribution's planned value, earned value and actual cost to this day's totals;
    ''' the cumulative totals are not updated here.
    ''' </summary>
    Public Sub AccountingCostAdd(pAccountingCost As cAccountingCost)
        With pAccountingCost
            mPlannedValue += .PlannedValue
            mEarnedValue += .EarnedValue
            mActualCost += .ActualCost
        End With
    End Sub
    Public Sub ActualCostAdd(pActualCost As Double)
        mActualCost += pActualCost
    End Sub
    Public Property ActualCost As Double
        Get
            Return mActualCost
        End Get
        Set(value As Double)
            mActualCost = value
        End Set
    End Property
    Public Sub PlannedValueAdd(pPlannedValue As Double)
        mPlannedValue += pPlannedValue
    End Sub
    Public Property PlannedValue As Double
        Get
            Return mPlannedValue
        End Get
        Set(value As Double)
            mPlannedValue = value
        End Set
    End Property
    Public Sub EarnedValueAdd(pEarnedValue As Double)
        mEarnedValue += pEarnedValue
    End Sub
    Public Property EarnedValue As Double
        Get
            Return mEarnedValue
        End Get
        Set(value As Double)
            mEarnedValue = value
        End Set
    End Property
    Public Property ActualCumTotal As Double
        Get
            Return mActualCumTotal
        End Get
        Set(value As Double)
            mActualCumTotal = value
        End Set
    End Property
    Public Property PlannedCumTotal As Double
        Get
            Return mPlannedCumTotal
        End Get
        Set(value As Double)
            mPlannedCumTotal = value
        End Set
    End Property
    Public Property EarnedCumTotal As Double
        Get
            Return mEarnedCumTotal
        End Get
        Set(value As Double)
            mEarnedCumTotal = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the stored array itself, so a caller that changes elements changes this day.
    ''' </summary>
    Public Property WorkDays As Integer()
        Get
            Return mWorkDays
        End Get
        Set(value As Integer())
            mWorkDays = value
        End Set
    End Property
    Public Property Workday As Boolean()
        Get
            Return mWorkDay
        End Get
        Set(ByVal value As Boolean())
            mWorkDay = value
        End Set
    End Property
    Public Property Holiday As Boolean()
        Get
            Return mHoliday
        End Get
        Set(ByVal value As Boolean())
            mHoliday = value
        End Set
    End Property
    Public Property WorkDayOverride As Boolean()
        Get
            Return mWorkDayOverride
        End Get
        Set(ByVal value As Boolean())
            mWorkDayOverride = value
        End Set
    End Property
    Public Property WorkTimes As colWorkTimeBlocks
        Get
            Return mWorkTimes
        End Get
        Set(ByVal value As colWorkTimeBlocks)
            mWorkTimes = value
        End Set
    End Property
#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' These per-calendar work properties return zero for a day that is not a work day in calendar
    ''' pCalZID, whatever its work time blocks hold; otherwise they delegate to WorkTimes.
    ''' </summary>
    Public ReadOnly Property TimeWorking(pCalZID As Integer) As TimeSpan
#Enable Warning IDE1006 ' Naming Styles
        Get
            If mWorkDay(pCalZID) Then
                Return WorkTimes.TimeWorking
            Else
                Return New TimeSpan()
            End If
        End Get
    End Property
    Public ReadOnly Property SecondsWorking(pCalZID As Integer) As Double
        Get
            If mWorkDay(pCalZID) Then
                Return WorkTimes.SecondsWorking
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property MinutesWorking(pCalZID As Integer) As Double
        Get
            If mWorkDay(pCalZID) Then
                ' MinutesWorking alone falls back to the span's default blocks when none are set,
                ' and keeps that fallback.
                If mWorkTimes Is Nothing Then mWorkTimes = mProjectSpan.DefaultWorkTimes
                Return WorkTimes.MinutesWorking
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property HoursWorking(pCalZID As Integer) As Double
        Get
            If mWorkDay(pCalZID) Then
                Return WorkTimes.HoursWorking
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Both times must fall on the same date, else 0 is returned after a debug message; the minutes
    ''' and hours variants below convert the same TimeSpan.
    ''' </summary>
    Public ReadOnly Property WorkSecondsBetweenTimes(pCalZID As Integer, pStartTime As Date, pEndTime As Date) As Double
        Get
            'Time Start must be greater than day start time
            If pStartTime.Date.Equals(pEndTime.Date) = False Then
                Debug.Print("Invalid start day({0}) / end day({1})", CStr(pStartTime.Date), CStr(pEndTime.Date))
                Return 0
            Else
                If mWorkDay(pCalZID) Then
                    Dim pts As TimeSpan = WorkTimes.TimeWorkingBetween(pStartTime, pEndTime)
                    Return pts.TotalSeconds
                Else
                    Return 0
                End If
            End If
        End Get
    End Property
    Public ReadOnly Property WorkMinutesBetweenTimes(pCalZID As Integer, pStartTime As Date, pEndTime As Date) As Double
        Get
            'Time Start must be greater than day start time
            If pStartTime.Date.Equals(pEndTime.Date) = False Then
                Debug.Print("Invalid start day({0}) / end day({1})", CStr(pStartTime.Date), CStr(pEndTime.Date))
                Return 0
            Else
                If mWorkDay(pCalZID) Then
                    Dim pts As TimeSpan = WorkTimes.TimeWorkingBetween(pStartTime, pEndTime)
                    Return pts.TotalMinutes
                Else
                    Return 0
                End If
            End If
        End Get
    End Property
    Public ReadOnly Property WorkHoursBetweenTimes(pCalZID As Integer, pStartTime As Date, pEndTime As Date) As Double
        Get
            'Time Start must be greater than day start time
            If pStartTime.Date.Equals(pEndTime.Date) = False Then
                Debug.Print("Invalid start day({0}) / end day({1})", CStr(pStartTime.Date), CStr(pEndTime.Date))
                Return 0
            Else
                If mWorkDay(pCalZID) Then
                    Dim pts As TimeSpan = WorkTimes.TimeWorkingBetween(pStartTime, pEndTime)
                    Return pts.TotalHours
                Else
                    Return 0
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Work time in the day's blocks before pEndTime; the From variants below measure the work time
    ''' after pStartTime.
    ''' </summary>
    Public ReadOnly Property WorkSecondsBeforeEndTime(pCalZID As Integer, pEndTime As Date) As Double
        Get
            If mWorkDay(pCalZID) Then
                Return WorkTimes.TimeWorkingBefore(pEndTime).TotalSeconds
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property WorkMinutesBeforeEndTime(pCalZID As Integer, pEndTime As Date) As Double
        Get
            If mWorkDay(pCalZID) Then
                Return WorkTimes.TimeWorkingBefore(pEndTime).TotalMinutes
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property WorkHoursBeforeEndTime(pCalZID As Integer, pEndTime As Date) As Double
        Get
            If mWorkDay(pCalZID) Then
                Return WorkTimes.TimeWorkingBefore(pEndTime).TotalHours
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property WorkSecondsFromStartTime(pCalZID As Integer, pStartTime As Date) As Double
        Get
            If mWorkDay(pCalZID) Then
                Return WorkTimes.TimeWorkingAfter(pStartTime).TotalSeconds
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property WorkMinutesFromStartTime(pCalZID As Integer, pStartTime As Date) As Double
        Get
            If mWorkDay(pCalZID) Then
                Return WorkTimes.TimeWorkingAfter(pStartTime).TotalMinutes
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property WorkHoursFromStartTime(pCalZID As Integer, pStartTime As Date) As Double
        Get
            If mWorkDay(pCalZID) Then
                Return WorkTimes.TimeWorkingAfter(pStartTime).TotalHours
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Adds the span returned by the work time blocks for pWorkDuration to mDayDate to give a time
    ''' on this day; these three properties do not check the work-day flag.
    ''' </summary>
    Public ReadOnly Property WorkTimeOfDayAfterSecondsWorking(pWorkDuration As TimeSpan) As Date
        Get
            Dim pTimeSpan As TimeSpan
            pTimeSpan = WorkTimes.TimeSpanAfterSecondsWorking(pWorkDuration)
            Return mDayDate.Add(pTimeSpan)
        End Get
    End Property
    Public ReadOnly Property WorkTimeOfDayAfterMinutesWorking(pWorkDuration As TimeSpan) As Date
        Get
            Dim pTimeSpan As TimeSpan
            pTimeSpan = WorkTimes.TimeSpanAfterMinutesWorking(pWorkDuration)
            Return mDayDate.Add(pTimeSpan)
        End Get
    End Property

    Public ReadOnly Property WorkTimeOfDayAfterHoursWorking(pWorkDuration As TimeSpan) As Date
        Get
            Dim pTimeSpan As TimeSpan
            pTimeSpan = WorkTimes.TimeSpanAfterHoursWorking(pWorkDuration)
            Return mDayDate.Add(pTimeSpan)
        End Get
    End Property
    ''' <summary>
    ''' Equality compares only DayDate, so days from different spans with the same date are equal.
    ''' It reads DayDate from both operands, so tests for Nothing must use Is or IsNot.
    ''' </summary>
    Public Shared Operator =(pDay1 As cCalendarDay, pDay2 As cCalendarDay) As Boolean
        If pDay1.DayDate.Equals(pDay2.DayDate) Then
            Return True
        Else
            Return False
        End If
    End Operator
    ''' <summary>
    ''' A Nothing operand makes &lt;&gt; return False, so day &lt;&gt; Nothing is False.
    ''' </summary>
    Public Shared Operator <>(pDay1 As cCalendarDay, pDay2 As cCalendarDay) As Boolean
        If pDay1 Is Nothing Or pDay2 Is Nothing Then Return False
        If pDay1.DayDate.Equals(pDay2.DayDate) Then
            Return False
        Else
            Return True
        End If
    End Operator
    Public Shared Operator >(pDay1 As cCalendarDay, pDay2 As cCalendarDay) As Boolean
        If pDay1.DayDate > pDay2.DayDate Then
            Return True
        Else
            Return False
        End If
    End Operator

    Public Shared Operator <(pDay1 As cCalendarDay, pDay2 As cCalendarDay) As Boolean
        If pDay1.DayDate < pDay2.DayDate Then
            Return True
        Else
            Return False
        End If
    End Operator
    Public Shared Operator >=(pDay1 As cCalendarDay, pDay2 As cCalendarDay) As Boolean
        If pDay1.DayDate >= pDay2.DayDate Then
            Return True
        Else
            Return False
        End If
    End Operator

    Public Shared Operator <=(pDay1 As cCalendarDay, pDay2 As cCalendarDay) As Boolean
        If pDay1.DayDate <= pDay2.DayDate Then
            Return True
        Else
            Return False
        End If
    End Operator
    ''' <summary>
    ''' Whole days from pDay2 to pDay1, e.g. 10 March minus 3 March is 7; the result is also 0 when
    ''' either operand is Nothing.
    ''' </summary>
    Public Shared Operator -(pDay1 As cCalendarDay, pDay2 As cCalendarDay) As Integer

        If pDay1 Is Nothing Or pDay2 Is Nothing Then Return 0
        Dim pInt As Integer
        pInt = pDay1.DayDate.Subtract(pDay2.DayDate).Days
        Return pInt

    End Operator
    ''' <summary>
    ''' Returns the span's day pDays calendar days from pDay1, growing the span when the target
    ''' falls outside it; pDays may be negative. Zero returns pDay1 itself and a Nothing pDay1 gives
    ''' Nothing. Growth adds a 30-day margin beyond the target and refreshes the project chart's
    ''' calendar; Nothing is returned if growing fails.
    ''' </summary>
    Public Shared Operator +(pDay1 As cCalendarDay, pDays As Integer) As cCalendarDay
        Dim pDate As Date
        Dim pDay As cCalendarDay = Nothing
        Dim pDayCnt As Integer
        If pDay1 Is Nothing Then Return Nothing
        If pDays = 0 Then Return pDay1
        pDate = pDay1.mDayDate.AddDays(pDays)
        If pDate < pDay1.mProjectSpan.SpanStart Then
            'go before spanstart
            Dim pTimeSpan As TimeSpan
            pTimeSpan = pDate.Subtract(pDay1.mProjectSpan.SpanStart)
            ' Example: SpanStart 31 January and a target of 21 January give -10 days, so 40 days
            ' are inserted at the front.
            pDayCnt = pTimeSpan.Days - 30
            If pDay1.mProjectSpan.InsertDays(pDay1.mProject, 0 - pDayCnt) Then
                pDay = pDay1.mProjectSpan.Day(pDate)
                pDay1.mProject.ProjChart.pbxCalendarRefresh()
            Else
                Debug.Print("Error Inserting Days for + operator")
            End If
        ElseIf pDate > pDay1.mProjectSpan.SpanEnd Then
            'go beyond spanend
            Dim pTimeSpan As TimeSpan
            pTimeSpan = pDate.Subtract(pDay1.mProjectSpan.SpanEnd)
            ' Example: SpanEnd 31 December and a target of 5 January give 5 days, so 35 days are
            ' appended.
            pDayCnt = pTimeSpan.Days + 30
            If pDayCnt > 0 Then
                If pDay1.ProjectSpan.AddDays(pDay1.mProject, pDayCnt) Then
                    pDay = pDay1.mProjectSpan.Day(pDate)
                    pDay1.mProject.ProjChart.pbxCalendarRefresh()
                Else
                    Debug.Print("Error adding Days for + operator")
                End If
            End If
        Else
            pDay = pDay1.mProjectSpan.Day(pDate)
        End If
        Return pDay
    End Operator
End Class
