' Holds the display, chart-behaviour and print options for one task schedule chart. It moves them
' between four places: the binary project file (Save and Load), the per-user application settings
' (LoadUserDefaultSettings and SaveUserDefaultSettings), other instances (SetPropertiesEqual,
' Clone and the SavePropertiesToDefault family), and the drawing code through the public
' properties. Every colour with a transparency partner keeps the rule alpha = 255 - transparency,
' and both setters of the pair enforce it, so whenever fields are filled directly the transparency
' must be set before the colour. Sizes kept in inches also cache a pixel value derived from
' sPixelsXPerInch; the inch setters and UpdatePens recompute it. Load must read fields in exactly
' the order Save writes them, and checks on the file's build number decide which fields an older
' file carries.
Imports System.Drawing.Drawing2D
Imports System.Management

''' <summary>
''' Marked Serializable so the runtime serializer can process instances, with the hooks below only
''' logging. The binary record written by Save and read by Load is a separate, hand-ordered format
''' that does not depend on this attribute.
''' </summary>
<Serializable(), AttributeUsage(AttributeTargets.All)> _
Public Class cPropertiesChart
    Inherits Attribute

    'ChartProperties Properties
    Private mName As String = "Chart Properties"
    'Display Properties
    Private mCustomColors() As Integer
    ''' <summary>
    ''' Colours without a transparency partner are stored exactly as given. ToArgb in Save keeps
    ''' whatever alpha they carry, and Load restores it unchanged.
    ''' </summary>
    Private mHolidayColor As System.Drawing.Color
    Private mNoWorkDayColor As System.Drawing.Color
    Private mHiddenWorkDayColor As System.Drawing.Color
    Private mNoWorkHatchColor As System.Drawing.Color
    Private mNoWorkVertHatch As Boolean
    ''' <summary>
    ''' An enum field. Save writes it as its Int32 value, and Load reads it back with ReadInt32 and
    ''' relies on implicit conversion to HatchStyle.
    ''' </summary>
    Private mNoWorkVerticalHatchStyle As HatchStyle
    Private mNoWorkVerticalHatchForeColor As System.Drawing.Color
    Private mNoWorkVerticalHatchBackColor As System.Drawing.Color
    ''' <summary>
    ''' The constructor builds each display line style from these colours. Color is a value type, so
    ''' a style holds its own copy, and changing one of these fields later does not recolour an
    ''' existing style.
    ''' </summary>
    Private mSecondLineColor As System.Drawing.Color
    Private mMinuteLineColor As System.Drawing.Color
    Private mHourLineColor As System.Drawing.Color
    Private mDayLineColor As System.Drawing.Color
    Private mWeekLineColor As System.Drawing.Color
    Private mMonthLineColor As System.Drawing.Color
    Private mQuarterLineColor As System.Drawing.Color
    Private mYearLineColor As System.Drawing.Color
    ''' <summary>
    ''' The constructor defaults for both stripes use alpha 200 over slightly different grey-blue
    ''' RGB values, so alternating rows are told apart by tint only.
    ''' </summary>
    Private mRowStripeDarkColor As System.Drawing.Color
    Private mRowStripeLightColor As System.Drawing.Color
    Private mBandLineBackgroundColor As System.Drawing.Color
    ''' <summary>
    ''' The initial 50 matters only until LoadUserDefaultSettings or Load overwrite it. While it
    ''' holds, a colour set through BandLineBackgroundColor gets alpha 255 - 50 = 205.
    ''' </summary>
    Private mBandLineBackgroundTransparency As Integer = 50
    ''' <summary>
    ''' Each colour from here to the shadow pair has a transparency partner. The colour's alpha is
    ''' expected to be 255 minus that transparency, which the colour and transparency setters keep
    ''' in step.
    ''' </summary>
    Private mCriticalPathColor As System.Drawing.Color
    Private mCriticalPathTransparency As Integer
    Private mSelectedTaskColor As System.Drawing.Color
    Private mSelectedTaskTransparency As Integer
    ''' <summary>
    ''' Not tied to a transparency field. The constructor derives it once with alpha 75 from the
    ''' selected-task RGB, and afterwards it changes only through its own setter, copies or Load.
    ''' </summary>
    Private mSelectedTaskNameBorderColor As System.Drawing.Color
    Private mLinkLineColor As System.Drawing.Color
    Private mSelectedLinkColor As System.Drawing.Color
    Private mPredecessorColor As System.Drawing.Color
    Private mPredecessorTransparency As Integer
    Private mSuccessorColor As System.Drawing.Color
    Private mSuccessorTransparency As Integer
    Private mFrozenColor As System.Drawing.Color
    Private mFrozenTransparency As Integer
    Private mNoPredecessorsColor As System.Drawing.Color
    Private mNoPredecessorsTransparency As Integer
    Private mMoveImpactedTasksColor As System.Drawing.Color
    Private mMoveImpactedTransparency As Integer
    ''' <summary>
    ''' The three fields hold the highlight height as inches, as inches times sPixelsXPerInch, and
    ''' as half of the rounded pixel count. All three are written only by the
    ''' TaskHighLightHeightInches setter.
    ''' </summary>
    Private mTaskHighLightHeightInches As Single
    Private mTaskHighLightHeightPixels As Single
    Private mTaskHighLightHeightHalfPixels As Single
    ''' <summary>
    ''' The inch value is the one saved. The pixel value is recomputed by the ShadowTextOffsetInches
    ''' setter, so it follows the resolution in effect when that setter last ran.
    ''' </summary>
    Private mShadowTextOffsetInches As Single
    Private mShadowTextOffsetPixels As Single
    Private mShadowTaskColor As Color
    Private mShadowTaskTransparency As Integer
    ''' <summary>
    ''' Display switches. Most of them are saved, copied and exchanged with user settings, and their
    ''' setters mark the instance as changed.
    ''' </summary>
    Private mChartRowBackGroundStrips As Boolean
    Private mChartRowNumbers As Boolean
    Private mDisplayBandNamesOnRows As Boolean
    Private mDisplayBandSummaryBars As Boolean
    Private mDisplayBandLineToParent As Boolean
    Private mDisplayBandAuthorizedUsers As Boolean
    Private mDisplaySecondLines As Boolean
    Private mDisplayMinuteLines As Boolean
    Private mDisplayHourLines As Boolean
    Private mDisplayDayLines As Boolean
    Private mDisplayWeekLines As Boolean
    Private mDisplayMonthLines As Boolean
    Private mDisplayQuarterLines As Boolean
    Private mDisplayYearLines As Boolean
    Private mBandLineBackground As Boolean
    Private mCalendarAtTop As Boolean
    Private mCalendarAtBottom As Boolean
    Private mCalendarOnRows As Boolean
    Private mPrintZoneMarginsDisplay As Boolean
    ''' <summary>
    ''' One line style per calendar unit. Day to year are rebuilt by UpdatePens and copied into
    ''' defaults, while second, minute and hour styles are only cloned and saved.
    ''' </summary>
    Private mDisplaySecondLineStyle As cLineStyle
    Private mDisplayMinuteLineStyle As cLineStyle
    Private mDisplayHourLineStyle As cLineStyle
    Private mDisplayDayLineStyle As cLineStyle
    Private mDisplayWeekLineStyle As cLineStyle
    Private mDisplayMonthLineStyle As cLineStyle
    Private mDisplayQuarterLineStyle As cLineStyle
    Private mDisplayYearLineStyle As cLineStyle
    Private mDisplayCriticalPath As Boolean

    ''' <summary>
    ''' Saved and loaded with the chart, but its setter does not mark the instance as changed.
    ''' </summary>
    Private mDisplayPrintZones As Boolean

    'Chart Properties
    Private mChartShowLinksAll As Boolean
    Private mChartShowLinksInBand As Boolean
    Private mChartShowLinksExitingBand As Boolean
    ''' <summary>
    ''' Defaults to 3 in the constructor. It is saved as Int32 and has no range check.
    ''' </summary>
    Private mChartLinkFreeSlackThreshold As Integer
    ''' <summary>
    ''' Created with the instance. Load replaces it with a fresh object before reading, while
    ''' SetPropertiesEqual and SaveDisplayPropertiesToDefault store clones rather than sharing it.
    ''' </summary>
    Private mPropertiesToolBars As New cPropertiesToolBars
    ''' <summary>
    ''' Inches and pixels are both saved. Load restores the pixel value as stored instead of
    ''' recomputing it from the current sPixelsXPerInch.
    ''' </summary>
    Private mChartCalendarHeightInches As Single
    Private mChartCalendarHeightPixels As Single
    Private mChartDefaultBandsToAdd As Integer
    Private mChartDefaultSubBandsToAdd As Integer
    Private mChartDefaultRowsToAdd As Integer
    ''' <summary>
    ''' Defaults applied to new tasks and links. The duration and lag objects sit beside separate
    ''' unit fields; the constructor sets both to days, and each field is saved on its own.
    ''' </summary>
    Private mChartDefaultTaskDurationUnits As eUnitsTime
    Private mChartDefaultTaskDuration As cDimensionTime
    Private mChartDefaultTaskDurationType As eDurationType
    Private mChartDefaultLinkLagUnits As eUnitsTime
    Private mChartDefaultLinkLag As cDimensionTime
    Private mChartDefaultLinkType As eRelationType
    Private mChartAllowStartedTasksToBeMoved As Boolean
    Private mOnTaskMoveKeepDurationHours As Boolean 'keep duration when moving task 
    Private mOnTaskMoveKeepSpanDays As Boolean 'keep dates span when moving task
    Private mChartSnapsWorkdays As Boolean 'snaps resources to workdays
    Private mDisplayTaskHiddenWorkDays As Boolean
    ''' <summary>
    ''' Created with the instance and handed this chart's properties by SetDefaults in the
    ''' constructor. SetPropertiesEqual replaces it with a clone of the source's object.
    ''' </summary>
    Private mLinkDefault As New cPropertiesRelationship

    ''' <summary>
    ''' The t-prefixed fields are filled only when Load reads a file older than build 127, which
    ''' stored a separate print block. Save does not write them.
    ''' </summary>
    Private tPrintHolidayColor As System.Drawing.Color
    Private tPrintNoWorkDayColor As System.Drawing.Color
    Private tPrintHiddenWorkDayColor As System.Drawing.Color
    Private tPrintNoWorkVertHatch As Boolean
    Private tPrintNoWorkHatchColor As System.Drawing.Color
    Private tPrintNoWorkVerticalHatchStyle As HatchStyle
    Private tPrintNoWorkVerticalHatchForeColor As System.Drawing.Color
    Private tPrintNoWorkVerticalHatchBackColor As System.Drawing.Color
    Private tPrintDayLineColor As System.Drawing.Color
    Private tPrintWeekLineColor As System.Drawing.Color
    Private tPrintMonthLineColor As System.Drawing.Color
    Private tPrintQuarterLineColor As System.Drawing.Color
    Private tPrintYearLineColor As System.Drawing.Color
    Private tPrintRowStripeDarkColor As System.Drawing.Color
    Private tPrintRowStripeLightColor As System.Drawing.Color
    Private mPrintIncludeCollapsedBands As Boolean
    Private tPrintBandLineBackgroundColor As System.Drawing.Color
    Private tPrintBandLineBackgroundTransparency As Integer = 50
    Private tPrintCriticalPathColor As System.Drawing.Color
    Private tPrintCriticalPathTransparency As Integer
    ''' <summary>
    ''' Not part of the binary record. It moves only through SetPropertiesEqual, Clone and the
    ''' copy-to-default methods.
    ''' </summary>
    Private mPrintChartRowBackGroundStrips As Boolean 'for backwardscompatiblitity
    Private tPrintChartRowNumbers As Boolean
    Private tPrintBandNamesOnRows As Boolean
    Private tPrintBandSummaryBars As Boolean
    Private tPrintFrozenColor As System.Drawing.Color
    Private tPrintFrozenTransparency As Integer
    Private tPrintNoPredecessorsColor As System.Drawing.Color
    Private tPrintNoPredecessorsTransparency As Integer
    Private tPrintMoveImpactedTasksColor As System.Drawing.Color
    Private tPrintMoveImpactedTransparency As Integer
    Private tPrintDayLines As Boolean
    Private tPrintWeekLines As Boolean
    Private tPrintMonthLines As Boolean
    Private tPrintQuarterLines As Boolean
    Private tPrintYearLines As Boolean
    Private tPrintBandLineBackground As Boolean
    ''' <summary>
    ''' Print calendar placement is saved in both the old and the current layout, and it is the
    ''' print setting that Clone and SetPropertiesEqual carry over.
    ''' </summary>
    Private mPrintCalendarAtTop As Boolean
    Private mPrintCalendarAtBottom As Boolean
    Private mPrintCalendarOnRows As Boolean

    Private tPrintSecondLineStyle As cLineStyle
    Private tPrintHourLineStyle As cLineStyle
    Private tPrintMinuteLineStyle As cLineStyle
    Private tPrintDayLineStyle As cLineStyle
    Private tPrintWeekLineStyle As cLineStyle
    Private tPrintMonthLineStyle As cLineStyle
    Private tPrintQuarterLineStyle As cLineStyle
    Private tPrintYearLineStyle As cLineStyle
    Private tPrintCriticalPath As Boolean
    ''' <summary>
    ''' Saved and loaded directly after the three print calendar flags. No code in this class
    ''' changes them except Load.
    ''' </summary>
    Private mPrintCalendarLocationTop As Boolean
    Private mPrintCalendarLocationBottom As Boolean
    Private mPrintCalendarLocationRows As Boolean
    Private tPrintRowHeightInches As Single
    Private tPrintRowHeightPixels As Single

    Private mPrintFitToPage As Boolean
    Private mPrintWithColor As Boolean
    Private mPrintOnlyPagesWithTasks As Boolean
    ''' <summary>
    ''' Stored as Integer but exposed through a Short property. Save and Load use Int32, and the
    ''' constructor starts it at 1.
    ''' </summary>
    Private mPrintPageOrientation As Integer 'orientation enumeration
    ''' <summary>
    ''' Saved through SavePrinterSettings and restored through LoadPrinterSettings. The page
    ''' settings below are neither saved nor loaded.
    ''' </summary>
    Private mPrintSettings As System.Drawing.Printing.PrinterSettings
    Private mPrintPageSettings As System.Drawing.Printing.PageSettings

    ''' <summary>
    ''' Starts True and is set True by many setters. Some setters leave it alone, for example those
    ''' for the print options, the task move rules, the default sizes and several transparency
    ''' colours.
    ''' </summary>
    Private mChangesNotSaved As Boolean = True

    ''' <summary>
    ''' Builds a chart from user settings, then applies hard-coded defaults. The order matters
    ''' because some values derived here depend on colours read from the settings.
    ''' </summary>
    Public Sub New()

        ' Runs first. Many assignments below then overwrite fields it just filled, such as the
        ' line switches, row stripes, band background switch, link modes and link colours, so
        ' those settings do not survive construction.
        Call LoadUserDefaultSettings()
        mHolidayColor = Color.Red
        mHiddenWorkDayColor = Color.Red
        mNoWorkDayColor = Color.Crimson
        mNoWorkHatchColor = Color.LightPink
        mNoWorkVerticalHatchStyle = HatchStyle.DiagonalCross
        ' Alpha 200 with the RGB of LightPink, so the hatch lines are slightly see-through.
        mNoWorkVerticalHatchForeColor = Color.FromArgb(200, Color.LightPink)
        mNoWorkVerticalHatchBackColor = Color.WhiteSmoke
        mRowStripeDarkColor = Color.FromArgb(200, 223, 226, 230)
        mRowStripeLightColor = Color.FromArgb(200, 230, 234, 238)
        mSecondLineColor = Color.LightSeaGreen
        mMinuteLineColor = Color.LightSkyBlue
        mHourLineColor = Color.LightPink
        mDayLineColor = Color.DarkGray
        mWeekLineColor = Color.Blue
        mMonthLineColor = Color.Green
        mQuarterLineColor = Color.Brown
        mYearLineColor = Color.Red

        ' Each style is built from the colour assigned just before, a width in inches and
        ' sPixelsXPerInch. These lines must follow the colour assignments, or the styles would get
        ' the fields' empty default colours.
        mDisplaySecondLineStyle = New cLineStyle(mSecondLineColor, 0.01, Drawing2D.DashStyle.Dot, sPixelsXPerInch)
        mDisplayMinuteLineStyle = New cLineStyle(mMinuteLineColor, 0.01, Drawing2D.DashStyle.DashDotDot, sPixelsXPerInch)
        mDisplayHourLineStyle = New cLineStyle(mHourLineColor, 0.01, Drawing2D.DashStyle.DashDot, sPixelsXPerInch)
        mDisplayDayLineStyle = New cLineStyle(mDayLineColor, 0.01, Drawing2D.DashStyle.Dot, sPixelsXPerInch)
        mDisplayWeekLineStyle = New cLineStyle(mWeekLineColor, 0.01, Drawing2D.DashStyle.Dash, sPixelsXPerInch)
        mDisplayMonthLineStyle = New cLineStyle(mMonthLineColor, 0.02, Drawing2D.DashStyle.Solid, sPixelsXPerInch)
        mDisplayQuarterLineStyle = New cLineStyle(mQuarterLineColor, 0.03, Drawing2D.DashStyle.Solid, sPixelsXPerInch)
        mDisplayYearLineStyle = New cLineStyle(mYearLineColor, 0.03, Drawing2D.DashStyle.Solid, sPixelsXPerInch)

        ' These replace the values LoadUserDefaultSettings read for the same fields, so a new
        ' chart shows strips, row numbers, band names and the hatch regardless of the user
        ' settings.
        mChartRowBackGroundStrips = True
        mChartRowNumbers = True
        mDisplayBandNamesOnRows = True
        mNoWorkVertHatch = True
        ' Written straight to the fields. The chosen combination (all links on, in-band and
        ' exiting-band off) already satisfies the exclusivity the setters would enforce.
        mChartShowLinksAll = True
        mChartShowLinksInBand = False
        mChartShowLinksExitingBand = False
        mChartLinkFreeSlackThreshold = 3
        mDisplaySecondLines = False
        mDisplayMinuteLines = False
        mDisplayHourLines = False
        mDisplayDayLines = True
        mDisplayWeekLines = True
        mDisplayMonthLines = True
        mDisplayQuarterLines = True
        mDisplayYearLines = True
        mBandLineBackground = True
        mCalendarAtTop = True
        mCalendarAtBottom = False
        mCalendarOnRows = True
        mPrintZoneMarginsDisplay = False

        mChartDefaultBandsToAdd = 1
        mChartDefaultSubBandsToAdd = 1
        mChartDefaultRowsToAdd = 5
        mChartDefaultTaskDurationUnits = eUnitsTime.Days
        ' A new task defaults to 10 days, and a new link to zero lag of the finish-to-start type.
        mChartDefaultTaskDuration = New cDimensionTime(10, eUnitsTime.Days)
        mChartDefaultLinkLagUnits = eUnitsTime.Days
        mChartDefaultLinkLag = New cDimensionTime(0, eUnitsTime.Days)
        mChartDefaultLinkType = eRelationType.FinishToStart

        ' Uses the RGB of mSelectedTaskColor, which LoadUserDefaultSettings filled at the start of
        ' construction, with alpha 75. Moving that call after this line would derive the border
        ' from an empty colour.
        mSelectedTaskNameBorderColor = System.Drawing.Color.FromArgb(75, mSelectedTaskColor)
        mLinkLineColor = System.Drawing.Color.Red
        mSelectedLinkColor = System.Drawing.Color.BlueViolet
        ' Passes this instance so the link defaults can read the chart values set above. It
        ' therefore has to come after them and before SetLinkGlobals.
        mLinkDefault.SetDefaults(Me)
        mLinkDefault.SetLinkGlobals()

        mPrintIncludeCollapsedBands = True
        mPrintChartRowBackGroundStrips = True 'still must be set from current settings in VB or imported

        mPrintCalendarAtTop = True
        mPrintCalendarAtBottom = False
        mPrintCalendarOnRows = True

        mPrintFitToPage = False
        mPrintWithColor = False
        mPrintOnlyPagesWithTasks = True
        ' Orientation starts at 1. Only the Short property and Save and Load touch it afterwards.
        mPrintPageOrientation = 1
        ' A fresh chart has no printer or page settings, so Save hands SavePrinterSettings a
        ' Nothing value until a caller assigns one.
        mPrintSettings = Nothing
        mPrintPageSettings = Nothing

    End Sub

    ''' <summary>
    ''' Copy constructor. It skips LoadUserDefaultSettings and the hard-coded defaults. Fields start
    ''' at their declared initial values, SetPropertiesEqual then overwrites most of them, and
    ''' fields it does not copy, such as the screen calendar placement, print options and printer
    ''' settings, keep those initial values.
    ''' </summary>
    Public Sub New(ByVal pDefaultProperties As cPropertiesChart)
        LoadProperties(pDefaultProperties)
    End Sub

    '20160418-intercept RtfBox calls to serializable method used in class
    <System.Runtime.Serialization.OnSerializing()> _
    Private Sub OnSerializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        ' The four serialization hooks only write a log line when DebugLevel1 is above 3. They do
        ' not change any field.
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "====>Serializing Properties Chart: " & mName)

    End Sub

    ''' <summary>
    ''' Logs after the runtime serializer has written this instance.
    ''' </summary>
    <System.Runtime.Serialization.OnSerialized()> _
    Private Sub OnSerialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "====<Serialized Properties Chart: " & mName)

    End Sub

    ''' <summary>
    ''' Runs before fields are restored, so mName is not logged here.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "....>OnDeserializing cPropertiesChart")

    End Sub

    ''' <summary>
    ''' Runs after fields are restored, so mName holds the deserialized value by the time it is
    ''' logged.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "....>OnDeserialized cPropertiesChart: " & mName)

    End Sub


    ''' <summary>
    ''' Writes one record: a record-type byte, every saved field in a fixed order, then an Int32 end
    ''' marker. It returns True on success. On any exception it logs when DebugLevel1 is above 2,
    ''' shows a message box and returns False, and bytes written before the failure stay in the
    ''' writer. Load must read the same fields in the same order.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean

        Try
            With pBF
                ' The leading byte lets Load reject a stream that is positioned at some other
                ' record type.
                .Write(CByte(eRecordType.recPropertiesChart)) 'so can confirm
                SaveString(pBF, mName)
                SaveIntegerArray(pBF, mCustomColors)
                ' Colours go out as 32-bit ARGB from ToArgb, so alpha is kept, and LoadColor in
                ' Load reads them back.
                .Write(mHolidayColor.ToArgb)
                .Write(mNoWorkDayColor.ToArgb)
                .Write(mHiddenWorkDayColor.ToArgb)
                .Write(mNoWorkHatchColor.ToArgb)
                .Write(mNoWorkVertHatch)
                ' The hatch style enum is written through its Int32 value, which Load reads back
                ' with ReadInt32.
                .Write(mNoWorkVerticalHatchStyle)
                .Write(mNoWorkVerticalHatchForeColor.ToArgb)
                .Write(mNoWorkVerticalHatchBackColor.ToArgb)
                .Write(mSecondLineColor.ToArgb)
                .Write(mMinuteLineColor.ToArgb)
                .Write(mHourLineColor.ToArgb)
                .Write(mDayLineColor.ToArgb)
                .Write(mWeekLineColor.ToArgb)
                .Write(mMonthLineColor.ToArgb)
                .Write(mQuarterLineColor.ToArgb)
                .Write(mYearLineColor.ToArgb)
                .Write(mRowStripeDarkColor.ToArgb)
                .Write(mRowStripeLightColor.ToArgb)
                .Write(mBandLineBackgroundColor.ToArgb)
                ' Transparency is written beside its colour even though the colour's alpha already
                ' reflects it. Load restores both directly without going through the setters.
                .Write(mBandLineBackgroundTransparency)
                .Write(mCriticalPathColor.ToArgb)
                .Write(mCriticalPathTransparency)
                .Write(mSelectedTaskColor.ToArgb)
                .Write(mSelectedTaskTransparency)
                .Write(mSelectedTaskNameBorderColor.ToArgb)
                .Write(mLinkLineColor.ToArgb)
                .Write(mSelectedLinkColor.ToArgb)
                .Write(mPredecessorColor.ToArgb)
                .Write(mPredecessorTransparency)
                .Write(mSuccessorColor.ToArgb)
                .Write(mSuccessorTransparency)
                .Write(mFrozenColor.ToArgb)
                .Write(mFrozenTransparency)
                .Write(mNoPredecessorsColor.ToArgb)
                .Write(mNoPredecessorsTransparency)
                .Write(mMoveImpactedTasksColor.ToArgb)
                .Write(mMoveImpactedTransparency)
                ' Highlight height and then shadow offset. Load gates these two fields on builds
                ' 146 and 145 in the same order.
                .Write(mTaskHighLightHeightInches)
                .Write(mShadowTextOffsetInches)
                .Write(mShadowTaskColor.ToArgb)
                .Write(mShadowTaskTransparency)
                ' The screen display switches follow as single Booleans, one per field, in the
                ' same order Load reads them.
                .Write(mChartRowBackGroundStrips)
                .Write(mChartRowNumbers)
                .Write(mDisplayBandNamesOnRows)
                .Write(mDisplayBandSummaryBars)
                .Write(mDisplayBandLineToParent)
                .Write(mDisplayBandAuthorizedUsers)
                .Write(mDisplaySecondLines)
                .Write(mDisplayMinuteLines)
                .Write(mDisplayHourLines)
                .Write(mDisplayDayLines)
                .Write(mDisplayWeekLines)
                .Write(mDisplayMonthLines)
                .Write(mDisplayQuarterLines)
                .Write(mDisplayYearLines)
                .Write(mBandLineBackground)
                .Write(mCalendarAtTop)
                .Write(mCalendarAtBottom)
                .Write(mCalendarOnRows)
                .Write(mPrintZoneMarginsDisplay)
                ' Line styles go out in fixed order from second to year, each through
                ' SaveLineStyle, and Load reads them back through LoadLineStyle in the same order.
                SaveLineStyle(pBF, mDisplaySecondLineStyle)
                SaveLineStyle(pBF, mDisplayMinuteLineStyle)
                SaveLineStyle(pBF, mDisplayHourLineStyle)
                SaveLineStyle(pBF, mDisplayDayLineStyle)
                SaveLineStyle(pBF, mDisplayWeekLineStyle)
                SaveLineStyle(pBF, mDisplayMonthLineStyle)
                SaveLineStyle(pBF, mDisplayQuarterLineStyle)
                SaveLineStyle(pBF, mDisplayYearLineStyle)
                ' Files of build 119 or earlier had an extra Boolean just before this one, which
                ' Load skips.
                .Write(mDisplayPrintZones)
                .Write(mChartShowLinksAll)
                .Write(mChartShowLinksInBand)
                .Write(mChartShowLinksExitingBand)
                .Write(mChartLinkFreeSlackThreshold)
                ' The toolbar settings write their own nested record. Load stops with False if
                ' reading it back fails.
                mPropertiesToolBars.Save(pBF) '20101124
                ' Both the inch and pixel values are written, so reloading restores the pixel
                ' value computed at save time.
                .Write(mChartCalendarHeightInches)
                .Write(mChartCalendarHeightPixels)
                .Write(mChartDefaultBandsToAdd)
                .Write(mChartDefaultSubBandsToAdd)
                .Write(mChartDefaultRowsToAdd)
                ' The unit enum is written as Int32, and the duration object then writes itself.
                .Write(mChartDefaultTaskDurationUnits)
                mChartDefaultTaskDuration.Save(pBF)
                .Write(mChartDefaultTaskDurationType)
                .Write(mChartDefaultLinkLagUnits)
                mChartDefaultLinkLag.Save(pBF)
                .Write(mChartDefaultLinkType)
                .Write(mChartAllowStartedTasksToBeMoved)
                .Write(mOnTaskMoveKeepDurationHours)
                .Write(mOnTaskMoveKeepSpanDays)
                .Write(mChartSnapsWorkdays)
                ' The link defaults write their own nested record, which Load checks.
                mLinkDefault.Save(pBF)
                ' From here the order matches the branch Load uses for build 127 and later.
                .Write(mPrintIncludeCollapsedBands)
                .Write(mPrintCalendarAtTop)
                .Write(mPrintCalendarAtBottom)
                .Write(mPrintCalendarOnRows)
                .Write(mPrintCalendarLocationTop)
                .Write(mPrintCalendarLocationBottom)
                .Write(mPrintCalendarLocationRows)

                ' Print options are written as Booleans, with orientation as Int32.
                .Write(mPrintFitToPage)
                .Write(mPrintWithColor)
                .Write(mPrintOnlyPagesWithTasks)
                .Write(mPrintPageOrientation)
                ' Printer settings go through SavePrinterSettings. The page settings are not
                ' written.
                SavePrinterSettings(pBF, mPrintSettings)
                ' Written last before the marker. Load reads it only for build 137 and later.
                .Write(mDisplayTaskHiddenWorkDays)
                ' The end marker is written as Int32. Load compares it with
                ' eEndRecordType.recPropertiesChart for files of build 126 and later.
                .Write(CInt(eEndRecordType.recPropertiesChart)) 'to confirm
            End With

            Return True

        Catch ex As Exception
            ' The log line depends on DebugLevel1, but the message box appears regardless, so Save
            ' is interactive on failure.
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save PropertyChart - Error Saving")
            MsgBox("Error Saving Chart Properties:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        End Try

    End Function
    ''' <summary>
    ''' Reads the record written by Save. It uses pProject.sLoadFileVersion.Build to decide which
    ''' fields an older file carries and which fall back to defaults. Fields are mostly assigned
    ''' directly, so setter clamps and the alpha rule are not reapplied; only the highlight height
    ''' and shadow offset go through their properties. It returns False on a wrong leading byte, a
    ''' failed nested load, a bad end marker or any exception, and by then the instance may already
    ''' be partly overwritten.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Dim tByte As Byte
        Dim m As Boolean
        With pBF
            Try
                ' The first byte must be the chart record type. Anything else falls into the final
                ' Else and returns False.
                tByte = .ReadByte 'to confirm
                    If tByte = eRecordType.recPropertiesChart Then
                        mName = LoadString(pBF)
                        mCustomColors = LoadIntegerArray(pBF)
                        ' Each LoadColor call reads back a colour written with ToArgb by Save,
                        ' alpha included.
                        mHolidayColor = LoadColor(pBF)
                        mNoWorkDayColor = LoadColor(pBF)
                        mHiddenWorkDayColor = LoadColor(pBF)
                        mNoWorkHatchColor = LoadColor(pBF)
                        mNoWorkVertHatch = .ReadBoolean
                        ' The Int32 is converted implicitly into the HatchStyle enum.
                        mNoWorkVerticalHatchStyle = .ReadInt32 'as integer
                        mNoWorkVerticalHatchForeColor = LoadColor(pBF)
                        mNoWorkVerticalHatchBackColor = LoadColor(pBF)
                        mSecondLineColor = LoadColor(pBF)
                        mMinuteLineColor = LoadColor(pBF)
                        mHourLineColor = LoadColor(pBF)
                        mDayLineColor = LoadColor(pBF)
                        mWeekLineColor = LoadColor(pBF)
                        mMonthLineColor = LoadColor(pBF)
                        mQuarterLineColor = LoadColor(pBF)
                        mYearLineColor = LoadColor(pBF)
                        mRowStripeDarkColor = LoadColor(pBF)
                        mRowStripeLightColor = LoadColor(pBF)
                        mBandLineBackgroundColor = LoadColor(pBF)
                        ' Transparency and colour come back exactly as stored, so they agree only
                        ' if they agreed when the file was saved.
                        mBandLineBackgroundTransparency = .ReadInt32
                    mCriticalPathColor = LoadColor(pBF)
                    mCriticalPathTransparency = .ReadInt32
                    mSelectedTaskColor = LoadColor(pBF)
                    mSelectedTaskTransparency = .ReadInt32
                    mSelectedTaskNameBorderColor = LoadColor(pBF)
                    mLinkLineColor = LoadColor(pBF)
                    mSelectedLinkColor = LoadColor(pBF)
                    mPredecessorColor = LoadColor(pBF)
                    mPredecessorTransparency = .ReadInt32
                    mSuccessorColor = LoadColor(pBF)
                    mSuccessorTransparency = .ReadInt32
                    mFrozenColor = LoadColor(pBF)
                    mFrozenTransparency = .ReadInt32
                    mNoPredecessorsColor = LoadColor(pBF)
                    mNoPredecessorsTransparency = .ReadInt32
                    mMoveImpactedTasksColor = LoadColor(pBF)
                    mMoveImpactedTransparency = .ReadInt32
                    ' Example: a build-145 file has no stored highlight height, so it takes the
                    ' user-settings default, but it still reads the shadow offset below. Assigning
                    ' through the property recomputes the pixel and half-pixel values.
                    If pProject.sLoadFileVersion.Build >= 146 Then
                        TaskHighLightHeightInches = .ReadSingle
                    Else
                        TaskHighLightHeightInches = My.Settings.TaskDefaultHeightLightHeightInches
                    End If
                    If pProject.sLoadFileVersion.Build >= 145 Then
                        ShadowTextOffsetInches = .ReadSingle
                    Else
                        ShadowTextOffsetInches = My.Settings.TaskDefaultShadowStatusOffsetInches
                    End If
                    ' Build 144 and later store the shadow colour and its transparency. Older
                    ' files take both from user settings, assigned directly, so the settings
                    ' colour keeps whatever alpha it has.
                    If pProject.sLoadFileVersion.Build >= 144 Then
                        mShadowTaskColor = LoadColor(pBF)
                        mShadowTaskTransparency = .ReadInt32
                    Else
                        mShadowTaskColor = My.Settings.ColorChartShadowTaskColor
                        mShadowTaskTransparency = My.Settings.ColorChartShadowTaskTransparency
                    End If
                    mChartRowBackGroundStrips = .ReadBoolean
                        mChartRowNumbers = .ReadBoolean
                        mDisplayBandNamesOnRows = .ReadBoolean
                        mDisplayBandSummaryBars = .ReadBoolean
                    ' Files from build 142 carry this switch. Older files get True, so band lines
                    ' to parents show.
                    If pProject.sLoadFileVersion.Build >= 142 Then
                        mDisplayBandLineToParent = .ReadBoolean
                    Else
                        mDisplayBandLineToParent = True
                    End If
                    ' Files before build 120 have no field here and leave the current value of
                    ' mDisplayBandAuthorizedUsers in place.
                    If pProject.sLoadFileVersion.Build >= 120 Then
                        mDisplayBandAuthorizedUsers = .ReadBoolean
                    End If
                    mDisplaySecondLines = .ReadBoolean
                        mDisplayMinuteLines = .ReadBoolean
                        mDisplayHourLines = .ReadBoolean
                        mDisplayDayLines = .ReadBoolean
                        mDisplayWeekLines = .ReadBoolean
                        mDisplayMonthLines = .ReadBoolean
                        mDisplayQuarterLines = .ReadBoolean
                        mDisplayYearLines = .ReadBoolean
                        mBandLineBackground = .ReadBoolean
                        mCalendarAtTop = .ReadBoolean
                        mCalendarAtBottom = .ReadBoolean
                        mCalendarOnRows = .ReadBoolean
                        mPrintZoneMarginsDisplay = .ReadBoolean
                        mDisplaySecondLineStyle = LoadLineStyle(pProject, pBF)
                        mDisplayMinuteLineStyle = LoadLineStyle(pProject, pBF)
                        mDisplayHourLineStyle = LoadLineStyle(pProject, pBF)
                        mDisplayDayLineStyle = LoadLineStyle(pProject, pBF)
                        mDisplayWeekLineStyle = LoadLineStyle(pProject, pBF)
                        mDisplayMonthLineStyle = LoadLineStyle(pProject, pBF)
                        mDisplayQuarterLineStyle = LoadLineStyle(pProject, pBF)
                        mDisplayYearLineStyle = LoadLineStyle(pProject, pBF)
                        ' Files of build 119 or earlier hold one extra Boolean before the
                        ' print-zone switch. Reading it keeps every later field aligned.
                        If pProject.sLoadFileVersion.Build <= 119 Then
                            m = .ReadBoolean        'was DisplayPrintZones
                        End If
                        mDisplayPrintZones = .ReadBoolean 'ScheduleDisplay.mShowPrintZones
                        mChartShowLinksAll = .ReadBoolean
                        mChartShowLinksInBand = .ReadBoolean
                        mChartShowLinksExitingBand = .ReadBoolean
                        mChartLinkFreeSlackThreshold = .ReadInt32
                        ' A new toolbar object replaces the old one before loading, so the
                        ' previous object is dropped whether or not the load succeeds.
                        mPropertiesToolBars = New cPropertiesToolBars
                        If Not mPropertiesToolBars.Load(pProject, pBF) Then
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PropertyChart - Error Loading mPropertiesToolBars")
                            Return False 'context - that is reading a file from a folder so no messagebox
                        End If
                        ' Files before build 119 stored row height here, and it goes to the
                        ' project rather than to this chart.
                        If pProject.sLoadFileVersion.Build < 119 Then
                            pProject.mRowHeightInches = .ReadSingle
                            pProject.mRowHeightPixels = .ReadSingle
                        End If
                        ' Calendar height is restored straight into the fields, skipping the 0.44
                        ' to 2 inch clamp of the property.
                        mChartCalendarHeightInches = .ReadSingle
                        mChartCalendarHeightPixels = .ReadSingle
                        mChartDefaultBandsToAdd = .ReadInt32
                        mChartDefaultSubBandsToAdd = .ReadInt32
                        mChartDefaultRowsToAdd = .ReadInt32
                        ' Units, duration type and link type come back as Int32 and are converted
                        ' implicitly to their enums.
                        mChartDefaultTaskDurationUnits = .ReadInt32
                        ' Fresh duration and lag objects are created and then read from the stream
                        ' in the order Save wrote them.
                        mChartDefaultTaskDuration = New cDimensionTime
                        mChartDefaultTaskDuration.Load(pProject, pBF)
                        mChartDefaultTaskDurationType = .ReadInt32
                        mChartDefaultLinkLagUnits = .ReadInt32
                        mChartDefaultLinkLag = New cDimensionTime
                        mChartDefaultLinkLag.Load(pProject, pBF)
                        mChartDefaultLinkType = .ReadInt32
                        mChartAllowStartedTasksToBeMoved = .ReadBoolean
                        mOnTaskMoveKeepDurationHours = .ReadBoolean
                        mOnTaskMoveKeepSpanDays = .ReadBoolean
                        mChartSnapsWorkdays = .ReadBoolean
                        ' Link defaults are rebuilt from the stream. A failed nested load ends the
                        ' whole chart load with False.
                        mLinkDefault = New cPropertiesRelationship
                        If Not mLinkDefault.Load(pProject, pBF) Then
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PropertyChart - Error Loading mLinkDefault")
                            Return False
                        End If
                        ' Files before build 127 carried a separate print block. Its values go
                        ' into the t-prefixed fields, and reading them keeps the stream aligned
                        ' for the printer fields and the end marker.
                        If pProject.sLoadFileVersion.Build < 127 Then
                            tPrintHolidayColor = LoadColor(pBF)
                            tPrintNoWorkDayColor = LoadColor(pBF)
                            tPrintHiddenWorkDayColor = LoadColor(pBF)
                            tPrintNoWorkHatchColor = LoadColor(pBF)
                            tPrintNoWorkVertHatch = .ReadBoolean
                            tPrintNoWorkVerticalHatchStyle = .ReadInt32 'as integer
                            tPrintNoWorkVerticalHatchForeColor = LoadColor(pBF)
                            tPrintNoWorkVerticalHatchBackColor = LoadColor(pBF)
                            tPrintDayLineColor = LoadColor(pBF)
                            tPrintWeekLineColor = LoadColor(pBF)
                            tPrintMonthLineColor = LoadColor(pBF)
                            tPrintQuarterLineColor = LoadColor(pBF)
                            tPrintYearLineColor = LoadColor(pBF)
                            tPrintRowStripeDarkColor = LoadColor(pBF)
                            tPrintRowStripeLightColor = LoadColor(pBF)
                            mPrintIncludeCollapsedBands = .ReadBoolean
                            tPrintBandLineBackgroundColor = LoadColor(pBF)
                            tPrintBandLineBackgroundTransparency = .ReadInt32
                            tPrintCriticalPathColor = LoadColor(pBF)
                            tPrintCriticalPathTransparency = .ReadInt32
                            'Print Chart Row Background Strips not formally saved
                            tPrintChartRowNumbers = .ReadBoolean
                            tPrintBandNamesOnRows = .ReadBoolean
                            tPrintBandSummaryBars = .ReadBoolean
                            tPrintFrozenColor = LoadColor(pBF)
                            tPrintFrozenTransparency = .ReadInt32
                            tPrintNoPredecessorsColor = LoadColor(pBF)
                            tPrintNoPredecessorsTransparency = .ReadInt32
                            tPrintMoveImpactedTasksColor = LoadColor(pBF)
                            tPrintMoveImpactedTransparency = .ReadInt32
                            tPrintDayLines = .ReadBoolean
                            tPrintWeekLines = .ReadBoolean
                            tPrintMonthLines = .ReadBoolean
                            tPrintQuarterLines = .ReadBoolean
                            tPrintYearLines = .ReadBoolean
                            tPrintBandLineBackground = .ReadBoolean

                            ' These three print calendar flags exist in both layouts, so the old
                            ' branch loads them into the same fields the newer branch uses.
                            mPrintCalendarAtTop = .ReadBoolean
                            mPrintCalendarAtBottom = .ReadBoolean
                            mPrintCalendarOnRows = .ReadBoolean

                            ' The legacy print line styles are read in the order second, minute,
                            ' hour, then day to year.
                            tPrintSecondLineStyle = LoadLineStyle(pProject, pBF)
                            tPrintMinuteLineStyle = LoadLineStyle(pProject, pBF)
                            tPrintHourLineStyle = LoadLineStyle(pProject, pBF)
                            tPrintDayLineStyle = LoadLineStyle(pProject, pBF)
                            tPrintWeekLineStyle = LoadLineStyle(pProject, pBF)
                            tPrintMonthLineStyle = LoadLineStyle(pProject, pBF)
                            tPrintQuarterLineStyle = LoadLineStyle(pProject, pBF)
                            tPrintYearLineStyle = LoadLineStyle(pProject, pBF)
                            tPrintCriticalPath = .ReadBoolean 'deleted
                            mPrintCalendarLocationTop = .ReadBoolean
                            mPrintCalendarLocationBottom = .ReadBoolean
                            mPrintCalendarLocationRows = .ReadBoolean
                            tPrintRowHeightInches = .ReadSingle
                            tPrintRowHeightPixels = .ReadSingle

                        ' Both branches finish with the same five printer fields, so everything
                        ' after them lines up whichever layout the file uses.
                        mPrintFitToPage = .ReadBoolean
                        mPrintWithColor = .ReadBoolean
                        mPrintOnlyPagesWithTasks = .ReadBoolean
                        mPrintPageOrientation = .ReadInt32
                        mPrintSettings = LoadPrinterSettings(pBF)
                    Else
                        ' Current layout, in the same order Save writes from
                        ' mPrintIncludeCollapsedBands onward.
                        mPrintIncludeCollapsedBands = .ReadBoolean

                        mPrintCalendarAtTop = .ReadBoolean
                        mPrintCalendarAtBottom = .ReadBoolean
                        mPrintCalendarOnRows = .ReadBoolean

                        mPrintCalendarLocationTop = .ReadBoolean
                        mPrintCalendarLocationBottom = .ReadBoolean
                        mPrintCalendarLocationRows = .ReadBoolean

                        mPrintFitToPage = .ReadBoolean
                        mPrintWithColor = .ReadBoolean
                        mPrintOnlyPagesWithTasks = .ReadBoolean
                        mPrintPageOrientation = .ReadInt32
                        mPrintSettings = LoadPrinterSettings(pBF)
                    End If
                    ' Only files from build 137 carry this switch. Older files keep the current
                    ' value.
                    If pProject.sLoadFileVersion.Build >= 137 Then
                        mDisplayTaskHiddenWorkDays = .ReadBoolean
                    End If
                Else 'not properties record - need to end loop after inserting read error message
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PropertyChart - Invalid Record")
                    Return False
                End If
                ' Success is logged only at DebugLevel1 above 6.
                If DebugLevel1 > 6 Then
                    Dim tMsg As String
                    tMsg = "Loaded PropertyChart"
                    LogMessage(LogFileName, tMsg)
                End If
                'confirmation of load
                If pProject.sLoadFileVersion.Build >= 126 Then
                    ' Files of build 126 and later end with an Int32 marker. Older files stop
                    ' after the last field, and the load counts as successful there.
                    Dim tRecordVerification As Integer
                    tRecordVerification = .ReadInt32
                    If tRecordVerification = eEndRecordType.recPropertiesChart Then
                        Return True
                    Else
                        ' This is the only failure path in Load that shows a message box. The
                        ' others only log.
                        MsgBox("Error Reading Chart Properties Record") '20101117 - might not exit program
                        Return False
                    End If
                Else
                    Return True
                End If
            Catch ex As Exception
                ' Any exception, including reading past the end of the stream, is logged at
                ' DebugLevel1 above 2 and turned into False without a message box.
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cPropertiesChart - " & ex.Message)
                Return False
            End Try
        End With
    End Function
    Public Property SelectedTaskNameBorderColor() As System.Drawing.Color
        Get
            Return mSelectedTaskNameBorderColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mSelectedTaskNameBorderColor = value
        End Set
    End Property

    ''' <summary>
    ''' Clamps to 0..255, then rebuilds the colour's alpha as 255 minus the value. For example, 300
    ''' becomes 255 and gives alpha 0, a fully see-through highlight. It does not mark unsaved
    ''' changes.
    ''' </summary>
    Public Property SelectedTaskTransparency() As Integer
        Get
            Return mSelectedTaskTransparency
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then
                value = 0
            ElseIf value > 255 Then
                value = 255
            End If
            mSelectedTaskTransparency = value
            mSelectedTaskColor = System.Drawing.Color.FromArgb(255 - mSelectedTaskTransparency, mSelectedTaskColor)
        End Set
    End Property
    ''' <summary>
    ''' Keeps the RGB of the value but replaces its alpha. With transparency 100, assigning opaque
    ''' blue stores blue with alpha 155.
    ''' </summary>
    Public Property SelectedTaskColor() As System.Drawing.Color
        Get
            Return mSelectedTaskColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mSelectedTaskColor = System.Drawing.Color.FromArgb(255 - mSelectedTaskTransparency, value)
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the same RGB with alpha 255, an opaque version of the stored colour. The
    ''' setter behaves exactly like SelectedTaskColor.
    ''' </summary>
    Public Property SelectedTaskRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mSelectedTaskColor.R, mSelectedTaskColor.G, mSelectedTaskColor.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mSelectedTaskColor = System.Drawing.Color.FromArgb(255 - mSelectedTaskTransparency, value)
        End Set
    End Property
    ''' <summary>
    ''' Has no transparency partner, so the value is stored as given, alpha included.
    ''' </summary>
    Public Property LinkLineColor() As System.Drawing.Color
        Get
            Return mLinkLineColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mLinkLineColor = value
        End Set
    End Property
    Public Property SelectedLinkColor() As System.Drawing.Color
        Get
            Return mSelectedLinkColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mSelectedLinkColor = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the live object, so changes made through it affect this chart without
    ''' marking unsaved changes.
    ''' </summary>
    Public Property LinkDefault() As cPropertiesRelationship
        'linecolor gets set from link line - ignores relation mLinkDefault.LineColor or thickness
        Get
            Return mLinkDefault
        End Get
        Set(ByVal value As cPropertiesRelationship)
            mLinkDefault = value
        End Set
    End Property


    ''' <summary>
    ''' Each display-line switch marks unsaved changes when set. Only day to year line switches are
    ''' exchanged with user settings.
    ''' </summary>
    Public Property DisplaySecondLines() As Boolean
        Get
            Return mDisplaySecondLines
        End Get
        Set(ByVal value As Boolean)
            mDisplaySecondLines = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayMinuteLines() As Boolean
        Get
            Return mDisplayMinuteLines
        End Get
        Set(ByVal value As Boolean)
            mDisplayMinuteLines = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayHourLines() As Boolean
        Get
            Return mDisplayHourLines
        End Get
        Set(ByVal value As Boolean)
            mDisplayHourLines = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property ChartRowBackGroundStrips() As Boolean
        Get
            Return mChartRowBackGroundStrips
        End Get
        Set(ByVal value As Boolean)
            mChartRowBackGroundStrips = value
            mChangesNotSaved = True
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the array itself, so changing its elements alters this chart without
    ''' marking unsaved changes.
    ''' </summary>
    Public Property CustomColors() As Integer()
        Get
            Return mCustomColors
        End Get
        Set(ByVal value() As Integer)
            mCustomColors = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property HolidayColor() As System.Drawing.Color
        Get
            Return mHolidayColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mHolidayColor = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property NoWorkDayColor() As System.Drawing.Color
        Get
            Return mNoWorkDayColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mNoWorkDayColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property HiddenWorkDayColor() As System.Drawing.Color
        Get
            Return mHiddenWorkDayColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mHiddenWorkDayColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property NoWorkVertHatch() As Boolean
        Get
            Return mNoWorkVertHatch
        End Get
        Set(ByVal value As Boolean)
            mNoWorkVertHatch = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property NoWorkHatchColor() As System.Drawing.Color
        Get
            Return mNoWorkHatchColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mNoWorkHatchColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property NoWorkVerticalHatchForeColor() As System.Drawing.Color
        Get
            Return mNoWorkVerticalHatchForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mNoWorkVerticalHatchForeColor = value
            mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' Setting the name marks unsaved changes. Load assigns mName directly without doing so.
    ''' </summary>
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property NoWorkVerticalHatchBackColor() As System.Drawing.Color
        Get
            Return mNoWorkVerticalHatchBackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mNoWorkVerticalHatchBackColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property SecondLineColor() As System.Drawing.Color
        Get
            Return mSecondLineColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mSecondLineColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property MinuteLineColor() As System.Drawing.Color
        Get
            Return mMinuteLineColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mMinuteLineColor = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property HourLineColor() As System.Drawing.Color
        Get
            Return mHourLineColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mHourLineColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DayLineColor() As System.Drawing.Color
        Get
            Return mDayLineColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mDayLineColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property WeekLineColor() As System.Drawing.Color
        Get
            Return mWeekLineColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mWeekLineColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property MonthLineColor() As System.Drawing.Color
        Get
            Return mMonthLineColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mMonthLineColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property QuarterLineColor() As System.Drawing.Color
        Get
            Return mQuarterLineColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mQuarterLineColor = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property YearLineColor() As System.Drawing.Color
        Get
            Return mYearLineColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mYearLineColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property RowStripeDarkColor() As System.Drawing.Color
        Get
            Return mRowStripeDarkColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mRowStripeDarkColor = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property RowStripeLightColor() As System.Drawing.Color
        Get
            Return mRowStripeLightColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mRowStripeLightColor = value
            mChangesNotSaved = True
        End Set
    End Property
    ''' <summary>
    ''' Applies the alpha rule with the current critical-path transparency and marks unsaved
    ''' changes, unlike the selected-task colour setters.
    ''' </summary>
    Public Property CriticalPathColor() As System.Drawing.Color
        Get
            Return mCriticalPathColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mCriticalPathColor = System.Drawing.Color.FromArgb(255 - mCriticalPathTransparency, value)
            mChangesNotSaved = True
        End Set
    End Property
    ''' <summary>
    ''' Returns the critical-path colour as opaque RGB. The setter matches CriticalPathColor.
    ''' </summary>
    Public Property CriticalPathRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mCriticalPathColor.R, mCriticalPathColor.G, mCriticalPathColor.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mCriticalPathColor = System.Drawing.Color.FromArgb(255 - mCriticalPathTransparency, value)
            mChangesNotSaved = True
        End Set
    End Property
    ''' <summary>
    ''' Example: setting -10 clamps to 0 and gives alpha 255, a solid critical path, and the change
    ''' is marked unsaved.
    ''' </summary>
    Public Property CriticalPathTransparency() As Integer
        Get
            Return mCriticalPathTransparency
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then
                value = 0
            ElseIf value > 255 Then
                value = 255
            End If
            mCriticalPathTransparency = value
            mCriticalPathColor = System.Drawing.Color.FromArgb(255 - mCriticalPathTransparency, mCriticalPathColor)
            mChangesNotSaved = True
        End Set
    End Property
    Public Property NoWorkVerticalHatchStyle() As Drawing2D.HatchStyle
        Get
            Return mNoWorkVerticalHatchStyle
        End Get
        Set(ByVal value As Drawing2D.HatchStyle)
            mNoWorkVerticalHatchStyle = value
            mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' Clamps to 0.44..2 inches and recomputes pixels. For example, 0.3 becomes 0.44, which is
    ''' 42.24 pixels at 96 pixels per inch. This setter does not mark unsaved changes.
    ''' </summary>
    Public Property ChartCalendarHeightInches() As Single
        Get
            Return mChartCalendarHeightInches
        End Get
        Set(ByVal value As Single)
            If value < 0.44 Then 'did min as 0.44, but 12pt font had to be clipped - 10 - 11pt font is ok
                value = 0.44
            ElseIf value > 2 Then
                value = 2
            End If
            mChartCalendarHeightInches = value
            mChartCalendarHeightPixels = value * sPixelsXPerInch
        End Set
    End Property
    ''' <summary>
    ''' Stores pixels without a clamp and derives inches only when sPixelsXPerInch is positive, so a
    ''' zero ratio leaves the inch value unchanged.
    ''' </summary>
    Public Property ChartCalendarHeightPixels() As Single
        Get
            Return mChartCalendarHeightPixels
        End Get
        Set(ByVal value As Single)
            mChartCalendarHeightPixels = value
            If sPixelsXPerInch > 0 Then
                mChartCalendarHeightInches = value / sPixelsXPerInch
            End If
            mChangesNotSaved = True '20100112
        End Set
    End Property
    ''' <summary>
    ''' Converted from the stored inch value each time it is read.
    ''' </summary>
    Public ReadOnly Property ChartCalendarHeightMM() As Single
        Get
            Return InchesToUnits(MeasurementType.eMM, mChartCalendarHeightInches)
        End Get
    End Property

    Public Property ChartRowNumbers() As Boolean
        Get
            Return mChartRowNumbers
        End Get
        Set(ByVal value As Boolean)
            mChartRowNumbers = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayBandNamesOnRows() As Boolean
        Get
            Return mDisplayBandNamesOnRows
        End Get
        Set(ByVal value As Boolean)
            mDisplayBandNamesOnRows = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayBandSummaryBars() As Boolean
        Get
            Return mDisplayBandSummaryBars
        End Get
        Set(ByVal value As Boolean)
            mDisplayBandSummaryBars = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayBandLineToParent() As Boolean
        Get
            Return mDisplayBandLineToParent
        End Get
        Set(ByVal value As Boolean)
            mDisplayBandLineToParent = value
            mChangesNotSaved = True
        End Set
    End Property
    ''' <summary>
    ''' Stored as the last field before the end marker, and copied to default charts and between
    ''' instances.
    ''' </summary>
    Public Property DisplayTaskHiddenWorkDays() As Boolean
        Get
            Return mDisplayTaskHiddenWorkDays
        End Get
        Set(ByVal value As Boolean)
            mDisplayTaskHiddenWorkDays = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property DisplayBandAuthorizedUsers() As Boolean
        Get
            Return mDisplayBandAuthorizedUsers
        End Get
        Set(ByVal value As Boolean)
            mDisplayBandAuthorizedUsers = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property DisplayDayLines() As Boolean
        Get
            Return mDisplayDayLines
        End Get
        Set(ByVal value As Boolean)
            mDisplayDayLines = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayWeekLines() As Boolean
        Get
            Return mDisplayWeekLines
        End Get
        Set(ByVal value As Boolean)
            mDisplayWeekLines = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property DisplayMonthLines() As Boolean
        Get
            Return mDisplayMonthLines
        End Get
        Set(ByVal value As Boolean)
            mDisplayMonthLines = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property DisplayQuarterLines() As Boolean
        Get
            Return mDisplayQuarterLines
        End Get
        Set(ByVal value As Boolean)
            mDisplayQuarterLines = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayYearLines() As Boolean
        Get
            Return mDisplayYearLines
        End Get
        Set(ByVal value As Boolean)
            mDisplayYearLines = value
            mChangesNotSaved = True
        End Set
    End Property
    ''' <summary>
    ''' Does not mark unsaved changes, and neither Clone nor SetPropertiesEqual copy it.
    ''' </summary>
    Public Property PrintIncludeCollapsedBands() As Boolean
        Get
            Return mPrintIncludeCollapsedBands
        End Get
        Set(ByVal value As Boolean)
            mPrintIncludeCollapsedBands = value
        End Set
    End Property

    Public Property BandLineBackground() As Boolean
        Get
            Return mBandLineBackground
        End Get
        Set(ByVal value As Boolean)
            mBandLineBackground = value
            mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' With the initial transparency of 50, any colour assigned here is stored with alpha 205.
    ''' </summary>
    Public Property BandLineBackgroundColor() As System.Drawing.Color
        Get
            Return mBandLineBackgroundColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandLineBackgroundColor = System.Drawing.Color.FromArgb(255 - mBandLineBackgroundTransparency, value)
            mChangesNotSaved = True
        End Set
    End Property

    Public Property BandLineBackgroundRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mBandLineBackgroundColor.R, mBandLineBackgroundColor.G, mBandLineBackgroundColor.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandLineBackgroundColor = System.Drawing.Color.FromArgb(255 - mBandLineBackgroundTransparency, value)
            mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' Clamps, stores, then applies 255 minus the value to the existing band colour's RGB, and
    ''' marks unsaved changes.
    ''' </summary>
    Public Property BandLineBackgroundTransparency() As Integer
        Get
            Return mBandLineBackgroundTransparency
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then
                value = 0
            ElseIf value > 255 Then
                value = 255
            End If
            mBandLineBackgroundTransparency = value
            mBandLineBackgroundColor = System.Drawing.Color.FromArgb(255 - value, mBandLineBackgroundColor)
            mChangesNotSaved = True
        End Set
    End Property
    ''' <summary>
    ''' The calendar placement switches are independent, and nothing here stops all three being True
    ''' or all False.
    ''' </summary>
    Public Property CalendarAtTop() As Boolean
        Get
            Return mCalendarAtTop
        End Get
        Set(ByVal value As Boolean)
            mCalendarAtTop = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property CalendarAtBottom() As Boolean
        Get
            Return mCalendarAtBottom
        End Get
        Set(ByVal value As Boolean)
            mCalendarAtBottom = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property CalendarOnRows() As Boolean
        Get
            Return mCalendarOnRows
        End Get
        Set(ByVal value As Boolean)
            mCalendarOnRows = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property PrintZoneMarginsDisplay() As Boolean
        Get
            Return mPrintZoneMarginsDisplay
        End Get
        Set(ByVal value As Boolean)
            mPrintZoneMarginsDisplay = value
            mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' Shares mDisplayDayLineStyle with DisplayDayLineStyle. The setter stores the reference it is
    ''' given rather than a copy.
    ''' </summary>
    Public Property DayLineStyle() As cLineStyle
        Get
            Return mDisplayDayLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplayDayLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property WeekLineStyle() As cLineStyle
        Get
            Return mDisplayWeekLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplayWeekLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property MonthLineStyle() As cLineStyle
        Get
            Return mDisplayMonthLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplayMonthLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property QuarterLineStyle() As cLineStyle
        Get
            Return mDisplayQuarterLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplayQuarterLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property YearLineStyle() As cLineStyle
        Get
            Return mDisplayYearLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplayYearLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' Still written by Save and read by Load even though setting it leaves the unsaved flag alone.
    ''' </summary>
    Public Property DisplayPrintZones() As Boolean
        Get
            Return mDisplayPrintZones
        End Get
        Set(ByVal value As Boolean)
            mDisplayPrintZones = value
            'NOT CHANGES NOT SAVED
        End Set
    End Property

    ''' <summary>
    ''' Marks unsaved changes, but the value is not part of the binary record written by Save.
    ''' </summary>
    Public Property PrintChartRowBackGroundStrips() As Boolean
        Get
            Return mPrintChartRowBackGroundStrips
        End Get
        Set(ByVal value As Boolean)
            mPrintChartRowBackGroundStrips = value
            mChangesNotSaved = True
        End Set
    End Property


    Public Property PrintCalendarAtTop() As Boolean
        Get
            Return mPrintCalendarAtTop
        End Get
        Set(ByVal value As Boolean)
            mPrintCalendarAtTop = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property PrintCalendarAtBottom() As Boolean
        Get
            Return mPrintCalendarAtBottom
        End Get
        Set(ByVal value As Boolean)
            mPrintCalendarAtBottom = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property PrintCalendarOnRows() As Boolean
        Get
            Return mPrintCalendarOnRows
        End Get
        Set(ByVal value As Boolean)
            mPrintCalendarOnRows = value
            mChangesNotSaved = True
        End Set
    End Property


    ''' <summary>
    ''' Starts from a new instance, which has already read user settings and the constructor
    ''' defaults, and copies only the fields listed. Everything else, such as the name, link
    ''' options, shadow and highlight values, keeps those fresh defaults instead of this chart's
    ''' values.
    ''' </summary>
    Public Function Clone() As cPropertiesChart
        'clones display properties but not print properties or
        'description properties

        Clone = New cPropertiesChart
        With Clone
            .mHolidayColor = mHolidayColor
            .mNoWorkDayColor = mNoWorkDayColor
            .mHiddenWorkDayColor = mHiddenWorkDayColor
            .mNoWorkHatchColor = mNoWorkHatchColor
            .mNoWorkVerticalHatchStyle = mNoWorkVerticalHatchStyle

            .mNoWorkVerticalHatchForeColor = mNoWorkVerticalHatchForeColor
            .mNoWorkVerticalHatchBackColor = mNoWorkVerticalHatchBackColor

            .mDayLineColor = mDayLineColor
            .mWeekLineColor = mWeekLineColor
            .mMonthLineColor = mMonthLineColor
            .mQuarterLineColor = mQuarterLineColor
            .mYearLineColor = mYearLineColor
            .mRowStripeDarkColor = mRowStripeDarkColor
            .mRowStripeLightColor = mRowStripeLightColor
            .mBandLineBackgroundColor = mBandLineBackgroundColor

            .mChartRowNumbers = mChartRowNumbers
            .mDisplayBandNamesOnRows = mDisplayBandNamesOnRows
            .mChartRowBackGroundStrips = mChartRowBackGroundStrips
            .mNoWorkVertHatch = mNoWorkVertHatch
            .mDisplayDayLines = mDisplayDayLines
            .mDisplayWeekLines = mDisplayWeekLines
            .mDisplayMonthLines = mDisplayMonthLines
            .mDisplayQuarterLines = mDisplayQuarterLines
            .mDisplayYearLines = mDisplayYearLines
            .mBandLineBackground = mBandLineBackground

            .mCalendarAtTop = mCalendarAtTop
            .mCalendarAtBottom = mCalendarAtBottom
            .mCalendarOnRows = mCalendarOnRows

            'NOT PRINTABLE
            .mDisplayDayLineStyle = mDisplayDayLineStyle.Clone
            ' Line styles are cloned, so the copy's pens can change without affecting this chart.
            .mDisplayWeekLineStyle = mDisplayWeekLineStyle.Clone
            .mDisplayMonthLineStyle = mDisplayMonthLineStyle.Clone
            .mDisplayQuarterLineStyle = mDisplayQuarterLineStyle.Clone
            .mDisplayYearLineStyle = mDisplayYearLineStyle.Clone

            ' The colour is copied with its alpha, but not its transparency, so the clone's
            ' CriticalPathTransparency still comes from user settings.
            .mCriticalPathColor = mCriticalPathColor

            .mPrintChartRowBackGroundStrips = mPrintChartRowBackGroundStrips

            .mPrintCalendarAtTop = mPrintCalendarAtTop
            .mPrintCalendarAtBottom = mPrintCalendarAtBottom
            .mPrintCalendarOnRows = mPrintCalendarOnRows
        End With

    End Function

    ''' <summary>
    ''' Fills fields from My.Settings. Each transparency field is set before its colour, so the
    ''' colour setter applies the new value.
    ''' </summary>
    Public Sub LoadUserDefaultSettings()
        With My.Settings
            'TaskState
            mBandLineBackground = .ChartShowBandRowBackground
            'ChartColorProperties these are defaults
            mBandLineBackgroundTransparency = .ColorChartBandLineBackgroundTransparency
            ' Example: settings transparency 60 and a red settings colour give red with alpha 195.
            ' Setting the colour first would use the previous transparency instead.
            BandLineBackgroundColor = .ColorChartBandLineBackground
            mCriticalPathTransparency = .ColorChartCriticalTaskTransparency
            CriticalPathColor = .ColorChartCriticalTask
            mSelectedTaskTransparency = .ColorChartTaskSelectedTransparency
            SelectedTaskColor = .ColorChartTaskSelected
            mPredecessorTransparency = .ColorChartPredecessorTransparency
            PredecessorColor = .ColorChartPredecessor
            mSuccessorTransparency = .ColorChartSuccessorTransparency
            SuccessorColor = .ColorChartSuccessor
            ' Link colours have no transparency partner and are stored straight from the settings.
            mLinkLineColor = .ColorChartLinkLine
            mSelectedLinkColor = .ColorChartLinkSelected
            'impacted
            mMoveImpactedTransparency = .ColorChartImpactedTaskTransparency
            MoveImpactedTasksColor = .ColorChartImpactedTaskColor
            ' Goes through the properties, so the pixel and half-pixel caches follow the current
            ' sPixelsXPerInch.
            TaskHighLightHeightInches = .TaskDefaultHeightLightHeightInches
            'shaddows
            ShadowTextOffsetInches = .TaskDefaultShadowStatusOffsetInches 'in inches 
            mShadowTaskTransparency = .ColorChartShadowTaskTransparency
            ShadowTaskColor = .ColorChartShadowTaskColor
            mFrozenTransparency = .ColorChartFrozenTransparency
            FrozenColor = .ColorChartFrozen
            mNoPredecessorsTransparency = .ColorChartNoPredecessorsTransparency
            NoPredecessorsColor = .ColorChartNoPredecessors

            'ChartTaskProperties
            mChartAllowStartedTasksToBeMoved = .ChartTaskAllowStartedToBeMoved
            mOnTaskMoveKeepDurationHours = .ChartTaskMovedKeepDuration 'keep duration when moving task 


            ' Line and row switches are read here, but the constructor overwrites them right
            ' after, so they take effect only when this method is called on an existing chart.
            mDisplayDayLines = .ChartShowDayLines
            mDisplayWeekLines = .ChartShowWeekLines
            mDisplayQuarterLines = .ChartShowQuarterLines
            mDisplayMonthLines = .ChartShowMonthLines
            mDisplayYearLines = .ChartShowYearLines
            mNoWorkVertHatch = .ChartShowNoWorkVerticalHatch
            mChartRowBackGroundStrips = .ChartShowRowBackgroundStripes
            mChartRowNumbers = .ChartShowRowNumbers
            mDisplayBandNamesOnRows = .ChartShowBandNamesOnRows

            ' Assigned directly, so if the settings hold more than one True mode, all of them stay
            ' True here.
            mChartShowLinksAll = .ChartShowLinksAll
            mChartShowLinksExitingBand = .ChartShowLinksExitingBand
            mChartShowLinksInBand = .ChartShowLinksInBand
        End With
    End Sub
    ''' <summary>
    ''' Copies chart values back into My.Settings. Colours are stored with alpha, but
    ''' LoadUserDefaultSettings reapplies alpha from the stored transparency, so a round trip keeps
    ''' both consistent. This method only assigns settings and does not call My.Settings.Save.
    ''' </summary>
    Public Sub SaveUserDefaultSettings()

        With My.Settings
            'TaskState
            .ChartShowBandRowBackground = mBandLineBackground
            'ChartColorProperties these are defaults
            .ColorChartBandLineBackgroundTransparency = mBandLineBackgroundTransparency
            .ColorChartBandLineBackground = mBandLineBackgroundColor
            .ColorChartCriticalTaskTransparency = mCriticalPathTransparency
            .ColorChartCriticalTask = mCriticalPathColor
            .ColorChartTaskSelectedTransparency = mSelectedTaskTransparency
            .ColorChartTaskSelected = mSelectedTaskColor
            .ColorChartPredecessor = mPredecessorColor
            .ColorChartPredecessorTransparency = mPredecessorTransparency
            .ColorChartSuccessor = mSuccessorColor
            .ColorChartSuccessorTransparency = mSuccessorTransparency
            .ColorChartLinkLine = mLinkLineColor
            .ColorChartLinkSelected = mSelectedLinkColor
            'impacted
            .ColorChartImpactedTaskColor = mMoveImpactedTasksColor
            .ColorChartImpactedTaskTransparency = mMoveImpactedTransparency

            'shadows
            .TaskDefaultShadowStatusOffsetInches = mShadowTextOffsetInches
            .TaskDefaultHeightLightHeightInches = mTaskHighLightHeightInches
            .ColorChartShadowTaskColor = mShadowTaskColor
            .ColorChartShadowTaskTransparency = mShadowTaskTransparency
            .ColorChartNoPredecessors = mNoPredecessorsColor
            .ColorChartNoPredecessorsTransparency = mNoPredecessorsTransparency
            .ColorChartFrozen = mFrozenColor
            .ColorChartFrozenTransparency = mFrozenTransparency

            'ChartTaskProperties
            .ChartTaskAllowStartedToBeMoved = mChartAllowStartedTasksToBeMoved
            .ChartTaskMovedKeepDuration = mOnTaskMoveKeepDurationHours 'keep duration when moving task 


            .ChartShowDayLines = mDisplayDayLines
            .ChartShowWeekLines = mDisplayWeekLines
            .ChartShowQuarterLines = mDisplayQuarterLines
            .ChartShowMonthLines = mDisplayMonthLines
            .ChartShowYearLines = mDisplayYearLines
            .ChartShowNoWorkVerticalHatch = mNoWorkVertHatch
            .ChartShowRowBackgroundStripes = mChartRowBackGroundStrips
            .ChartShowRowNumbers = mChartRowNumbers
            .ChartShowBandNamesOnRows = mDisplayBandNamesOnRows
            .ChartShowBandRowBackground = mBandLineBackground
            .ChartShowLinksAll = mChartShowLinksAll
            .ChartShowLinksExitingBand = mChartShowLinksExitingBand
            .ChartShowLinksInBand = mChartShowLinksInBand
        End With

    End Sub
    ''' <summary>
    ''' Delegates the whole copy to SetPropertiesEqual.
    ''' </summary>
    Public Sub LoadProperties(ByVal pPropertiesChart As cPropertiesChart)

        With pPropertiesChart
            SetPropertiesEqual(pPropertiesChart)

        End With
    End Sub

    ''' <summary>
    ''' Clones all eight line styles so the two charts never share a style object. The source must
    ''' have all eight set.
    ''' </summary>
    Private Sub LoadDisplayLineStyles(ByVal pDefaultProperties As cPropertiesChart)

        With pDefaultProperties
            mDisplaySecondLineStyle = .mDisplaySecondLineStyle.Clone
            mDisplayMinuteLineStyle = .mDisplayMinuteLineStyle.Clone
            mDisplayHourLineStyle = .mDisplayHourLineStyle.Clone
            mDisplayDayLineStyle = .DisplayDayLineStyle.Clone
            mDisplayWeekLineStyle = .DisplayWeekLineStyle.Clone
            mDisplayMonthLineStyle = .DisplayMonthLineStyle.Clone
            mDisplayQuarterLineStyle = .DisplayQuarterLineStyle.Clone
            mDisplayYearLineStyle = .DisplayYearLineStyle.Clone
        End With
    End Sub

    ''' <summary>
    ''' Copies most fields from pPropertiesNew. Link defaults, toolbars and line styles are cloned,
    ''' while the custom colour array and the default duration and lag objects are assigned
    ''' directly. Print layout, printer settings and screen calendar placement are not copied.
    ''' </summary>
    Public Sub SetPropertiesEqual(ByVal pPropertiesNew As cPropertiesChart)
        With pPropertiesNew
            mName = .mName
            mCustomColors = .mCustomColors
            mHolidayColor = .HolidayColor
            mNoWorkDayColor = .NoWorkDayColor
            mHiddenWorkDayColor = .HiddenWorkDayColor
            mNoWorkHatchColor = .NoWorkHatchColor
            mNoWorkVerticalHatchStyle = .NoWorkVerticalHatchStyle
            mNoWorkVerticalHatchForeColor = .NoWorkVerticalHatchForeColor
            mNoWorkVerticalHatchBackColor = .NoWorkVerticalHatchBackColor

            mSecondLineColor = .mSecondLineColor
            mMinuteLineColor = .mMinuteLineColor
            mHourLineColor = .mHourLineColor
            mDayLineColor = .mDayLineColor
            mWeekLineColor = .mWeekLineColor
            mMonthLineColor = .mMonthLineColor
            mQuarterLineColor = .mQuarterLineColor
            mYearLineColor = .mYearLineColor
            mRowStripeDarkColor = .mRowStripeDarkColor
            mRowStripeLightColor = .mRowStripeLightColor
            mBandLineBackground = .mBandLineBackground
            mBandLineBackgroundColor = .mBandLineBackgroundColor
            mBandLineBackgroundTransparency = .mBandLineBackgroundTransparency
            mCriticalPathColor = .mCriticalPathColor
            mCriticalPathTransparency = .mCriticalPathTransparency
            mSelectedTaskColor = .mSelectedTaskColor
            mSelectedTaskTransparency = .mSelectedTaskTransparency
            mSelectedTaskNameBorderColor = .mSelectedTaskNameBorderColor
            mLinkLineColor = .mLinkLineColor
            mLinkDefault = .mLinkDefault.Clone
            mSelectedLinkColor = .mSelectedLinkColor
            mPredecessorColor = .mPredecessorColor
            mPredecessorTransparency = .mPredecessorTransparency
            mSuccessorColor = .mSuccessorColor
            mSuccessorTransparency = .mSuccessorTransparency
            mFrozenColor = .mFrozenColor
            mFrozenTransparency = .mFrozenTransparency
            mNoPredecessorsColor = .mNoPredecessorsColor
            mNoPredecessorsTransparency = .mNoPredecessorsTransparency
            mMoveImpactedTasksColor = .mMoveImpactedTasksColor
            mMoveImpactedTransparency = .mMoveImpactedTransparency
            ShadowTextOffsetInches = .mShadowTextOffsetInches 'set the pixels and mm
            TaskHighLightHeightInches = .mTaskHighLightHeightInches
            mShadowTaskColor = .mShadowTaskColor
            mShadowTaskTransparency = .mShadowTaskTransparency

            ' Read through the property, which returns the same field as the others read directly.
            mChartRowBackGroundStrips = .ChartRowBackGroundStrips
            mChartRowNumbers = .mChartRowNumbers
            mDisplayBandNamesOnRows = .mDisplayBandNamesOnRows
            mDisplayBandSummaryBars = .mDisplayBandSummaryBars
            mDisplayBandLineToParent = .mDisplayBandLineToParent
            mDisplayBandAuthorizedUsers = .mDisplayBandAuthorizedUsers
            mNoWorkVertHatch = .mNoWorkVertHatch
            mDisplaySecondLines = .mDisplaySecondLines
            mDisplayMinuteLines = .mDisplayMinuteLines
            mDisplayHourLines = .mDisplayHourLines
            mDisplayDayLines = .mDisplayDayLines
            mDisplayWeekLines = .mDisplayWeekLines
            mDisplayMonthLines = .mDisplayMonthLines
            mDisplayQuarterLines = .mDisplayQuarterLines
            mDisplayYearLines = .mDisplayYearLines
            ' Must run before UpdatePens at the end, since that method refreshes pens on the
            ' styles created here.
            Call LoadDisplayLineStyles(pPropertiesNew)

            mOnTaskMoveKeepDurationHours = .mOnTaskMoveKeepDurationHours
            mOnTaskMoveKeepSpanDays = .mOnTaskMoveKeepSpanDays
            mChartSnapsWorkdays = .mChartSnapsWorkdays

            mPrintChartRowBackGroundStrips = .mPrintChartRowBackGroundStrips

            mPrintCalendarAtTop = .mPrintCalendarAtTop
            mPrintCalendarAtBottom = .mPrintCalendarAtBottom
            mPrintCalendarOnRows = .mPrintCalendarOnRows

            mPrintZoneMarginsDisplay = .mPrintZoneMarginsDisplay

            mDisplayCriticalPath = .mDisplayCriticalPath
            mChartShowLinksAll = .mChartShowLinksAll
            mChartShowLinksInBand = .mChartShowLinksInBand
            mChartShowLinksExitingBand = .mChartShowLinksExitingBand

            mChartLinkFreeSlackThreshold = .mChartLinkFreeSlackThreshold

            mPropertiesToolBars = .mPropertiesToolBars.Clone
            ' Goes through the property, so the value is clamped to 0.44..2 inches and pixels are
            ' recomputed at the current resolution rather than copied.
            ChartCalendarHeightInches = .mChartCalendarHeightInches
            mChartDefaultBandsToAdd = .mChartDefaultBandsToAdd
            mChartDefaultSubBandsToAdd = .mChartDefaultSubBandsToAdd
            mChartDefaultRowsToAdd = .mChartDefaultRowsToAdd
            mChartDefaultTaskDuration = .mChartDefaultTaskDuration
            mChartDefaultTaskDurationType = .mChartDefaultTaskDurationType
            mChartDefaultTaskDurationUnits = .mChartDefaultTaskDurationUnits
            mChartDefaultLinkLag = .mChartDefaultLinkLag
            mChartDefaultLinkLagUnits = .mChartDefaultLinkLagUnits
            mChartDefaultLinkType = .mChartDefaultLinkType
            mChartAllowStartedTasksToBeMoved = .mChartAllowStartedTasksToBeMoved
            mDisplayTaskHiddenWorkDays = .mDisplayTaskHiddenWorkDays

            ' Rebuilds day to year pens from the cloned styles and recomputes the shadow and
            ' highlight pixel caches.
            UpdatePens()

        End With

    End Sub

    ''' <summary>
    ''' Copies display options first, then the print calendar options.
    ''' </summary>
    Public Sub SavePropertiesToDefault(ByVal pDefaultProperties As cPropertiesChart)
        Call SaveDisplayPropertiesToDefault(pDefaultProperties)
        Call SavePrintPropertiesToDefault(pDefaultProperties)
    End Sub

    ''' <summary>
    ''' Copies through the target's setters, so the target is marked as changed.
    ''' </summary>
    Public Sub SavePrintPropertiesToDefault(ByVal pDefaultProperties As cPropertiesChart)
        With pDefaultProperties
            .PrintChartRowBackGroundStrips = mPrintChartRowBackGroundStrips
            .PrintCalendarAtTop = mPrintCalendarAtTop
            .PrintCalendarAtBottom = mPrintCalendarAtBottom
            .PrintCalendarOnRows = mPrintCalendarOnRows

        End With

    End Sub
    ''' <summary>
    ''' Pushes display options into pDefaultProperties, mostly through its setters. Colour setters
    ''' there reapply the target's own transparency. The band colour ends with the copied
    ''' transparency because that transparency is set after the colour. CriticalPathColor takes its
    ''' alpha from the target's CriticalPathTransparency, which is not copied.
    ''' </summary>
    Public Sub SaveDisplayPropertiesToDefault(ByVal pDefaultProperties As cPropertiesChart)
        With pDefaultProperties
            .CustomColors = mCustomColors
            .HolidayColor = mHolidayColor
            .NoWorkDayColor = mNoWorkDayColor
            .HiddenWorkDayColor = mHiddenWorkDayColor
            .NoWorkHatchColor = mNoWorkHatchColor
            .NoWorkVerticalHatchStyle = mNoWorkVerticalHatchStyle
            .NoWorkVerticalHatchForeColor = mNoWorkVerticalHatchForeColor
            .NoWorkVerticalHatchBackColor = mNoWorkVerticalHatchBackColor

            .SecondLineColor = mSecondLineColor
            .MinuteLineColor = mMinuteLineColor
            .DayLineColor = mDayLineColor
            .WeekLineColor = mWeekLineColor
            .MonthLineColor = mMonthLineColor
            .QuarterLineColor = mQuarterLineColor
            .YearLineColor = mYearLineColor
            .RowStripeDarkColor = mRowStripeDarkColor
            .RowStripeLightColor = mRowStripeLightColor
            .BandLineBackgroundColor = mBandLineBackgroundColor
            .BandLineBackgroundTransparency = mBandLineBackgroundTransparency
            .CriticalPathColor = mCriticalPathColor

            .ChartRowNumbers = mChartRowNumbers
            ' These go to the target's fields directly, so they do not mark the target as changed.
            .mDisplayBandNamesOnRows = mDisplayBandNamesOnRows
            .mDisplayBandSummaryBars = mDisplayBandSummaryBars
            .mDisplayBandLineToParent = mDisplayBandLineToParent
            .mDisplayBandAuthorizedUsers = mDisplayBandAuthorizedUsers
            .mPrintChartRowBackGroundStrips = mPrintChartRowBackGroundStrips
            .NoWorkVertHatch = mNoWorkVertHatch
            .DisplayDayLines = mDisplayDayLines
            .DisplayWeekLines = mDisplayWeekLines
            .DisplayMonthLines = mDisplayMonthLines
            .DisplayQuarterLines = mDisplayQuarterLines
            .DisplayYearLines = mDisplayYearLines
            ' Updates the target's existing style objects in place rather than replacing them, so
            ' anything already holding those objects sees the new pen.
            Call SaveDisplayLineStylesToDefault(pDefaultProperties)
            .BandLineBackground = mBandLineBackground

            .DisplayTaskHiddenWorkDays = mDisplayTaskHiddenWorkDays

            ' Going through the target's properties recomputes its pixel caches at the current
            ' resolution.
            .ShadowTextOffsetInches = mShadowTextOffsetInches 'will do the pixels and mm
            .TaskHighLightHeightInches = mTaskHighLightHeightInches
            .PropertiesToolBars = mPropertiesToolBars.Clone()

            ' Refreshes the target's pens and pixel caches after everything is copied.
            .UpdatePens()

        End With

    End Sub
    ''' <summary>
    ''' Calls UpdatePen on the target's day to year styles with this chart's colour, width and dash.
    ''' Second, minute and hour styles are not copied.
    ''' </summary>
    Public Sub SaveDisplayLineStylesToDefault(ByVal pDefaultProperties As cPropertiesChart)

        With pDefaultProperties
            .DisplayDayLineStyle.UpdatePen(mDisplayDayLineStyle.LineColor, mDisplayDayLineStyle.LineWidthInches, mDisplayDayLineStyle.LineDashStyle)
            .DisplayWeekLineStyle.UpdatePen(mDisplayWeekLineStyle.LineColor, mDisplayWeekLineStyle.LineWidthInches, mDisplayWeekLineStyle.LineDashStyle)
            .DisplayMonthLineStyle.UpdatePen(mDisplayMonthLineStyle.LineColor, mDisplayMonthLineStyle.LineWidthInches, mDisplayMonthLineStyle.LineDashStyle)
            .DisplayQuarterLineStyle.UpdatePen(mDisplayQuarterLineStyle.LineColor, mDisplayQuarterLineStyle.LineWidthInches, mDisplayQuarterLineStyle.LineDashStyle)
            .DisplayYearLineStyle.UpdatePen(mDisplayYearLineStyle.LineColor, mDisplayYearLineStyle.LineWidthInches, mDisplayYearLineStyle.LineDashStyle)

        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the day to year pens and reruns the two inch setters with their current values, so
    ''' the pixel caches follow the current sPixelsXPerInch. Second, minute and hour pens are not
    ''' refreshed here.
    ''' </summary>
    Public Sub UpdatePens()
        mDisplayDayLineStyle.UpdatePen()
        mDisplayWeekLineStyle.UpdatePen()
        mDisplayMonthLineStyle.UpdatePen()
        mDisplayQuarterLineStyle.UpdatePen()
        mDisplayYearLineStyle.UpdatePen()
        ShadowTextOffsetInches = mShadowTextOffsetInches
        TaskHighLightHeightInches = mTaskHighLightHeightInches
        'calculate the offset for the impacted highlight band (1/2 of its height)

    End Sub
    ''' <summary>
    ''' The second, minute and hour style setters store the given reference and mark unsaved
    ''' changes.
    ''' </summary>
    Public Property DisplaySecondLineStyle() As cLineStyle
        Get
            Return mDisplaySecondLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplaySecondLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayMinuteLineStyle() As cLineStyle
        Get
            Return mDisplayMinuteLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplayMinuteLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayHourLineStyle() As cLineStyle
        Get
            Return mDisplayHourLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplayHourLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayDayLineStyle() As cLineStyle
        Get
            Return mDisplayDayLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplayDayLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayWeekLineStyle() As cLineStyle
        Get
            Return mDisplayWeekLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplayWeekLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayMonthLineStyle() As cLineStyle
        Get
            Return mDisplayMonthLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplayMonthLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayQuarterLineStyle() As cLineStyle
        Get
            Return mDisplayQuarterLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplayQuarterLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property DisplayYearLineStyle() As cLineStyle
        Get
            Return mDisplayYearLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mDisplayYearLineStyle = value
            mChangesNotSaved = True
        End Set
    End Property
    ''' <summary>
    ''' Setting True clears the other two modes. Setting False leaves them alone, so all three can
    ''' end up False. For example, setting ChartShowLinksAll False after it was the only True mode
    ''' hides every link mode.
    ''' </summary>
    Public Property ChartShowLinksAll() As Boolean
        Get
            Return mChartShowLinksAll
        End Get
        Set(ByVal value As Boolean)
            mChartShowLinksAll = value
            If value = True Then
                mChartShowLinksInBand = False
                mChartShowLinksExitingBand = False
            End If
            mChangesNotSaved = True
        End Set
    End Property
    ''' <summary>
    ''' Setting True turns off the all-links and exiting-band modes.
    ''' </summary>
    Public Property ChartShowLinksInBand() As Boolean
        Get
            Return mChartShowLinksInBand
        End Get
        Set(ByVal value As Boolean)
            mChartShowLinksInBand = value
            If value = True Then
                mChartShowLinksAll = False
                mChartShowLinksExitingBand = False
            End If
            mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' Setting True turns off the all-links and in-band modes.
    ''' </summary>
    Public Property ChartShowLinksExitingBand() As Boolean
        Get
            Return mChartShowLinksExitingBand
        End Get
        Set(ByVal value As Boolean)
            mChartShowLinksExitingBand = value
            If value = True Then
                mChartShowLinksInBand = False
                mChartShowLinksAll = False
            End If
            mChangesNotSaved = True
        End Set
    End Property


    ''' <summary>
    ''' Stored as given, with no range check, and marked unsaved.
    ''' </summary>
    Public Property ChartLinkFreeSlackThreshold() As Integer
        Get
            Return mChartLinkFreeSlackThreshold
        End Get
        Set(ByVal value As Integer)
            mChartLinkFreeSlackThreshold = value
            mChangesNotSaved = True
        End Set
    End Property


    ''' <summary>
    ''' The no-predecessor colour follows the alpha rule but does not mark unsaved changes.
    ''' </summary>
    Public Property NoPredecessorsColor() As System.Drawing.Color
        Get
            Return mNoPredecessorsColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mNoPredecessorsColor = System.Drawing.Color.FromArgb(255 - mNoPredecessorsTransparency, value)
        End Set
    End Property
    Public Property NoPredecessorsRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mNoPredecessorsColor.R, mNoPredecessorsColor.G, mNoPredecessorsColor.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mNoPredecessorsColor = System.Drawing.Color.FromArgb(255 - mNoPredecessorsTransparency, value)
        End Set
    End Property
    ''' <summary>
    ''' Clamps to 0..255 and rebuilds the no-predecessor colour's alpha.
    ''' </summary>
    Public Property NoPredecessorsTransparency() As Integer
        Get
            Return mNoPredecessorsTransparency
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then
                value = 0
            ElseIf value > 255 Then
                value = 255
            End If
            mNoPredecessorsTransparency = value
            mNoPredecessorsColor = System.Drawing.Color.FromArgb(255 - mNoPredecessorsTransparency, mNoPredecessorsColor)
        End Set
    End Property

    ''' <summary>
    ''' Alpha rule for the impacted-task colour, with no unsaved marking.
    ''' </summary>
    Public Property MoveImpactedTasksColor() As System.Drawing.Color
        Get
            Return mMoveImpactedTasksColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mMoveImpactedTasksColor = System.Drawing.Color.FromArgb(255 - mMoveImpactedTransparency, value)
        End Set
    End Property
    Public Property MoveImpactedTasksRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mMoveImpactedTasksColor.R, mMoveImpactedTasksColor.G, mMoveImpactedTasksColor.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mMoveImpactedTasksColor = System.Drawing.Color.FromArgb(255 - mMoveImpactedTransparency, value)
        End Set
    End Property
    ''' <summary>
    ''' Example: a value of 128 gives the impacted-task colour alpha 127.
    ''' </summary>
    Public Property MoveImpactedTransparency() As Integer
        Get
            Return mMoveImpactedTransparency
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then
                value = 0
            ElseIf value > 255 Then
                value = 255
            End If
            mMoveImpactedTransparency = value
            mMoveImpactedTasksColor = System.Drawing.Color.FromArgb(255 - mMoveImpactedTransparency, mMoveImpactedTasksColor)
        End Set
    End Property

    ''' <summary>
    ''' Clamps to -2..2 inches, so negative offsets are allowed. Example: 3 becomes 2, which caches
    ''' 192 pixels at 96 pixels per inch.
    ''' </summary>
    <System.ComponentModel.Description("Activity Shadow Status Text Offset in Inches"), _
    System.ComponentModel.Category("Activity"), _
    System.ComponentModel.Browsable(True)> _
    Public Property ShadowTextOffsetInches() As Single
        Get
            Return mShadowTextOffsetInches
        End Get
        Set(ByVal value As Single)
            If value < -2 Then
                'allow setting to 0 for transition for older files
                value = -2
            ElseIf value > 2 Then
                value = 2
            End If
            mShadowTextOffsetInches = value
            mShadowTextOffsetPixels = value * sPixelsXPerInch
        End Set
    End Property

    ''' <summary>
    ''' Read-only cache, valid for the sPixelsXPerInch in effect when the inch setter last ran.
    ''' </summary>
    <System.ComponentModel.Category("Activity"), _
    System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Activity Shadow Status Text Offset in Pixels")> _
    Public ReadOnly Property ShadowTextOffsetPixels() As Single
        Get
            Return mShadowTextOffsetPixels
        End Get
    End Property

    ''' <summary>
    ''' Computed from the inch value each time it is read.
    ''' </summary>
    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.Category("Activity"), _
    System.ComponentModel.Description("Activity Shadow Status Text Offset in mm")> _
    Public ReadOnly Property ShadowTextOffsetMM() As Single
        Get
            Return InchesToUnits(MeasurementType.eMM, mShadowTextOffsetInches)
        End Get
    End Property

    ''' <summary>
    ''' Clamps to -2..2 inches and derives pixels and half pixels. Every path that sets the height
    ''' goes through this setter, so the three values stay in step.
    ''' </summary>
    <System.ComponentModel.Description("Activity Impacted/Critical HighLight Height in Inches"), _
    System.ComponentModel.Category("Activity"), _
    System.ComponentModel.Browsable(True)> _
    Public Property TaskHighLightHeightInches() As Single
        Get
            Return mTaskHighLightHeightInches
        End Get
        Set(ByVal value As Single)
            If value < -2 Then
                'allow setting to 0 for transition for older files
                value = -2
            ElseIf value > 2 Then
                value = 2
            End If
            mTaskHighLightHeightInches = value
            ' Pixels keep their fraction. For half pixels, CLng first rounds to the nearest whole
            ' number (ties to even), then integer division halves it. For example, 0.07 inch at 96
            ' pixels per inch is 6.72 pixels, rounding gives 7, and the half is 3.
            mTaskHighLightHeightPixels = value * sPixelsXPerInch
            '*** not half pixels in case an odd number in which case using long division truncates off the decimal
            'problem exists when the highlight is to be displayed for activity diamonds (6 then 7 pixels would miss one side of anti aliased diamond
            mTaskHighLightHeightHalfPixels = CLng(mTaskHighLightHeightPixels) \ 2
        End Set
    End Property

    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Activity Impacted/Critical HighLight Height in Pixels"), _
    System.ComponentModel.Category("Activity")> _
    Public ReadOnly Property TaskHighLightHeightPixels() As Single
        Get
            Return mTaskHighLightHeightPixels
        End Get
    End Property

    ''' <summary>
    ''' Returned as a Single, but it always holds the whole number computed in the setter.
    ''' </summary>
    <System.ComponentModel.Description("Activity Impacted/Critical Half of the HighLight Height in Pixels"), _
    System.ComponentModel.Browsable(True), _
    System.ComponentModel.Category("Activity")> _
    Public ReadOnly Property TaskHighLightHeightHalfPixels() As Single
        Get
            Return mTaskHighLightHeightHalfPixels
        End Get
    End Property

    <System.ComponentModel.Browsable(True), _
    System.ComponentModel.Category("Activity"), _
    System.ComponentModel.Description("Activity Shadow Status Text Offset in mm")> _
    Public ReadOnly Property TaskHighLightHeightMM() As Single
        Get
            Return InchesToUnits(MeasurementType.eMM, mTaskHighLightHeightInches)
        End Get
    End Property

    ''' <summary>
    ''' The shadow colour follows the alpha rule, with no unsaved marking.
    ''' </summary>
    Public Property ShadowTaskColor() As System.Drawing.Color
        Get
            Return mShadowTaskColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mShadowTaskColor = System.Drawing.Color.FromArgb(255 - mShadowTaskTransparency, value)
        End Set
    End Property
    Public Property ShadowTaskRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mShadowTaskColor.R, mShadowTaskColor.G, mShadowTaskColor.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mShadowTaskColor = System.Drawing.Color.FromArgb(255 - mShadowTaskTransparency, value)
        End Set
    End Property
    ''' <summary>
    ''' Clamps to 0..255 and rebuilds the shadow colour's alpha from the new value.
    ''' </summary>
    Public Property ShadowTaskTransparency() As Integer
        Get
            Return mShadowTaskTransparency
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then
                value = 0
            ElseIf value > 255 Then
                value = 255
            End If
            mShadowTaskTransparency = value
            mShadowTaskColor = System.Drawing.Color.FromArgb(255 - mShadowTaskTransparency, mShadowTaskColor)
        End Set
    End Property

    ''' <summary>
    ''' The successor and predecessor colours follow the alpha rule with their own transparency
    ''' fields.
    ''' </summary>
    Public Property SuccessorColor() As System.Drawing.Color
        Get
            Return mSuccessorColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mSuccessorColor = System.Drawing.Color.FromArgb(255 - mSuccessorTransparency, value)
        End Set
    End Property

    Public Property PredecessorColor() As System.Drawing.Color
        Get
            Return mPredecessorColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mPredecessorColor = System.Drawing.Color.FromArgb(255 - mPredecessorTransparency, value)
        End Set
    End Property
    Public Property SuccessorRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mSuccessorColor.R, mSuccessorColor.G, mSuccessorColor.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mSuccessorColor = System.Drawing.Color.FromArgb(255 - mSuccessorTransparency, value)
        End Set
    End Property
    Public Property PredecessorRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mPredecessorColor.R, mPredecessorColor.G, mPredecessorColor.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mPredecessorColor = System.Drawing.Color.FromArgb(255 - mPredecessorTransparency, value)
        End Set
    End Property


    ''' <summary>
    ''' Example: 255 makes the predecessor colour fully transparent (alpha 0).
    ''' </summary>
    Public Property PredecessorTransparency() As Integer
        Get
            Return mPredecessorTransparency
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then
                value = 0
            ElseIf value > 255 Then
                value = 255
            End If
            mPredecessorTransparency = value
            mPredecessorColor = System.Drawing.Color.FromArgb(255 - mPredecessorTransparency, mPredecessorColor)
        End Set
    End Property
    Public Property SuccessorTransparency() As Integer
        Get
            Return mSuccessorTransparency
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then
                value = 0
            ElseIf value > 255 Then
                value = 255
            End If
            mSuccessorTransparency = value
            mSuccessorColor = System.Drawing.Color.FromArgb(255 - mSuccessorTransparency, mSuccessorColor)
        End Set
    End Property

    ''' <summary>
    ''' The frozen colour follows the alpha rule with mFrozenTransparency.
    ''' </summary>
    Public Property FrozenColor() As System.Drawing.Color
        Get
            Return mFrozenColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mFrozenColor = System.Drawing.Color.FromArgb(255 - mFrozenTransparency, value)
        End Set
    End Property
    Public Property FrozenRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mFrozenColor.R, mFrozenColor.G, mFrozenColor.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mFrozenColor = System.Drawing.Color.FromArgb(255 - mFrozenTransparency, value)
        End Set
    End Property

    ''' <summary>
    ''' Clamps to 0..255 and reapplies the frozen colour's alpha.
    ''' </summary>
    Public Property FrozenTransparency() As Integer
        Get
            Return mFrozenTransparency
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then
                value = 0
            ElseIf value > 255 Then
                value = 255
            End If
            mFrozenTransparency = value
            mFrozenColor = System.Drawing.Color.FromArgb(255 - mFrozenTransparency, mFrozenColor)
        End Set
    End Property

    ''' <summary>
    ''' Returns the live object. SetPropertiesEqual and SaveDisplayPropertiesToDefault store clones
    ''' instead of sharing it.
    ''' </summary>
    Public Property PropertiesToolBars() As cPropertiesToolBars
        Get
            Return mPropertiesToolBars
        End Get
        Set(ByVal value As cPropertiesToolBars)
            mPropertiesToolBars = value
        End Set
    End Property

    ''' <summary>
    ''' The two task-move switches mark unsaved changes when set.
    ''' </summary>
    Public Property OnTaskMoveKeepSpanDays() As Boolean
        Get
            Return mOnTaskMoveKeepSpanDays
        End Get
        Set(ByVal value As Boolean)
            mOnTaskMoveKeepSpanDays = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property OnTaskMoveKeepDurationHours() As Boolean
        Get
            Return mOnTaskMoveKeepDurationHours
        End Get
        Set(ByVal value As Boolean)
            mOnTaskMoveKeepDurationHours = value
            mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored duration object itself, so edits through it change this chart's default.
    ''' </summary>
    Public Property ChartDefaultTaskDuration() As cDimensionTime
        Get
            Return mChartDefaultTaskDuration
        End Get
        Set(ByVal value As cDimensionTime)
            mChartDefaultTaskDuration = value
        End Set
    End Property

    Public Property ChartDefaultTaskDurationType() As eDurationType
        Get
            Return mChartDefaultTaskDurationType
        End Get
        Set(ByVal value As eDurationType)
            mChartDefaultTaskDurationType = value
        End Set
    End Property

    ''' <summary>
    ''' These task and default-count setters store values without range checks or unsaved marking.
    ''' </summary>
    Public Property ChartSnapsWorkdays() As Boolean
        Get
            Return mChartSnapsWorkdays
        End Get
        Set(ByVal value As Boolean)
            mChartSnapsWorkdays = value
        End Set
    End Property

    Public Property ChartAllowStartedTasksToBeMoved() As Boolean
        Get
            Return mChartAllowStartedTasksToBeMoved
        End Get
        Set(ByVal value As Boolean)
            mChartAllowStartedTasksToBeMoved = value
        End Set
    End Property
    Public Property ChartDefaultTaskDurationUnits() As eUnitsTime
        Get
            Return mChartDefaultTaskDurationUnits
        End Get
        Set(ByVal value As eUnitsTime)
            mChartDefaultTaskDurationUnits = value
        End Set
    End Property

    Public Property ChartDefaultLinkLag() As cDimensionTime
        Get
            Return mChartDefaultLinkLag
        End Get
        Set(ByVal value As cDimensionTime)
            mChartDefaultLinkLag = value
        End Set
    End Property

    Public Property ChartDefaultLinkLagUnits() As eUnitsTime
        Get
            Return mChartDefaultLinkLagUnits
        End Get
        Set(ByVal value As eUnitsTime)
            mChartDefaultLinkLagUnits = value
        End Set
    End Property

    Public Property ChartDefaultLinkType() As eRelationType
        Get
            Return mChartDefaultLinkType
        End Get
        Set(ByVal value As eRelationType)
            mChartDefaultLinkType = value
        End Set
    End Property
    Public Property ChartDefaultBandsToAdd() As Integer
        Get
            Return mChartDefaultBandsToAdd
        End Get
        Set(ByVal value As Integer)
            mChartDefaultBandsToAdd = value
        End Set
    End Property
    Public Property ChartDefaultSubBandsToAdd() As Integer
        Get
            Return mChartDefaultSubBandsToAdd
        End Get
        Set(ByVal value As Integer)
            mChartDefaultSubBandsToAdd = value
        End Set
    End Property
    Public Property ChartDefaultRowsToAdd() As Integer
        Get
            Return mChartDefaultRowsToAdd
        End Get
        Set(ByVal value As Integer)
            mChartDefaultRowsToAdd = value
        End Set
    End Property

    ''' <summary>
    ''' The print switches here do not mark unsaved changes.
    ''' </summary>
    Public Property PrintFitToPage() As Boolean
        Get
            Return mPrintFitToPage
        End Get
        Set(ByVal value As Boolean)
            mPrintFitToPage = value
        End Set
    End Property

    Public Property PrintOnlyPagesWithTasks() As Boolean
        Get
            Return mPrintOnlyPagesWithTasks
        End Get
        Set(ByVal value As Boolean)
            mPrintOnlyPagesWithTasks = value
        End Set
    End Property

    Public Property PrintWithColor() As Boolean
        Get
            Return mPrintWithColor
        End Get
        Set(ByVal value As Boolean)
            mPrintWithColor = value
        End Set
    End Property
    ''' <summary>
    ''' Widened from the Integer field on read. The setter narrows nothing and marks unsaved
    ''' changes.
    ''' </summary>
    Public Property PrintPageOrientation() As Short
        Get
            Return mPrintPageOrientation
        End Get
        Set(ByVal value As Short)
            mPrintPageOrientation = value
            mChangesNotSaved = True
        End Set
    End Property


    ''' <summary>
    ''' Kept only in memory: Save and Load do not include page settings.
    ''' </summary>
    Public Property PrintPageSettings() As System.Drawing.Printing.PageSettings
        Get
            Return mPrintPageSettings
        End Get
        Set(ByVal value As System.Drawing.Printing.PageSettings)
            mPrintPageSettings = value
        End Set
    End Property

    ''' <summary>
    ''' The stored reference is what Save passes to SavePrinterSettings.
    ''' </summary>
    Public Property PrintSettings() As System.Drawing.Printing.PrinterSettings
        Get
            Return mPrintSettings
        End Get
        Set(ByVal value As System.Drawing.Printing.PrinterSettings)
            mPrintSettings = value
        End Set
    End Property


End Class
