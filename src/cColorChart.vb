' Holds the color scheme for a chart's bands, tasks, progress bars and notes, and moves it between
' this object, a project's binary file and the My.Settings defaults. Most band and task colors are
' paired with a transparency from 0 to 255, and the setters keep each color's alpha equal to 255
' minus that value, so a transparency has to be set before its color for the pair to agree. Save
' writes one record in a fixed field order that Load reads back, and Load branches on the file's
' build number. For builds below 138, Load also fills a second set of t-prefixed fields, which
' SetColorsForPropertiesChart and SetColorsForPropertiesCalendar pass on and the ZeroOut methods
' clear. The constructor seeds every m-prefixed field from settings or fixed colors, and the
' deserialization callback refills four band and progress colors from settings when they arrive
' empty.
Imports System.IO
Imports System.Runtime.Serialization
<Serializable(), AttributeUsage(AttributeTargets.All)> _
Public Class cColorChart

#Region " Chart Colors Serialization "

    ''' <summary>
    ''' Current colors, written by Save and read by Load. Each ...Transparency integer belongs to
    ''' the color declared just above it and runs from 0 (opaque) to 255 (fully transparent). The
    ''' transparency setters turn it into that color's alpha as 255 minus the value.
    ''' </summary>
    Private mBandSummary As System.Drawing.Color
    Private mBandSummaryTransparency As Integer
    Private mBandSummaryEnd As System.Drawing.Color
    Private mBandSummaryEndTransparency As Integer
    Private mBandSummaryToParent As System.Drawing.Color
    Private mBandSummaryToParentTransparency As Integer
    Private mBandSelected As System.Drawing.Color
    Private mBandSelectedTransparency As Integer
    Private mBandActive As System.Drawing.Color
    Private mBandActiveTransparency As Integer
    Private mTaskFill As System.Drawing.Color
    Private mTaskLine As System.Drawing.Color
    Private mTaskComplete As System.Drawing.Color
    Private mTaskSummary As System.Drawing.Color
    Private mProgress As System.Drawing.Color
    ''' <summary>
    ''' Save writes this with CInt and Load casts the Int32 back with CType, so the file holds the
    ''' enum's integer value.
    ''' </summary>
    Private mProgressHatchStyle As System.Drawing.Drawing2D.HatchStyle
    Private mProgressHatchForeground As System.Drawing.Color
    Private mProgressHatchBackground As System.Drawing.Color
    Private mProgressTransparency As Integer
    Private mConstrained As System.Drawing.Color
    Private mConstrainedTransparency As Integer
    Private mTaskNoWorkColor As System.Drawing.Color
    Private mTaskNoWorkTransparency As Integer
    Private mTaskTextFontColor As System.Drawing.Color
    Private mChartHiddenNoteFontColor As System.Drawing.Color
    Private mChartNoteFontColor As System.Drawing.Color
    Private mChartNoteBackColor As System.Drawing.Color
    Private mChartNoteBorderColor As System.Drawing.Color
    Private mBandNoteFontColor As System.Drawing.Color
    Private mBandNoteBackColor As System.Drawing.Color
    Private mBandNoteBorderColor As System.Drawing.Color
    Private mTaskNoteFontColor As System.Drawing.Color
    Private mTaskNoteBackColor As System.Drawing.Color
    Private mTaskNoteBorderColor As System.Drawing.Color

    'Moved to chart.
    Private tPredecessor As System.Drawing.Color
    ''' <summary>
    ''' Save never writes any t-prefixed field. Load fills them only from files with a build below
    ''' 138, and they are read back out only by SetColorsForPropertiesChart and
    ''' SetColorsForPropertiesCalendar.
    ''' </summary>
    Private tSuccessor As System.Drawing.Color
    Private tFrozen As System.Drawing.Color
    Private tNoPredecessors As System.Drawing.Color
    Private tMoveImpactedTasks As System.Drawing.Color
    Private tBandLineBackground As System.Drawing.Color
    ''' <summary>
    ''' A zero here, whether never loaded or cleared by ZeroOutPropertiesMovedToPropertiesChart,
    ''' makes SetColorsForPropertiesChart use the My.Settings band line background in place of
    ''' tBandLineBackground. The critical path, no predecessors, move impacted, frozen, predecessor,
    ''' successor and selected task transparencies below act the same way for their colors.
    ''' </summary>
    Private tBandLineBackgroundTransparency As Integer
    Private tMileStoneBorderLine As System.Drawing.Color
    Private tMileStoneFill As System.Drawing.Color
    Private tCriticalPath As System.Drawing.Color
    Private tSelectedTask As System.Drawing.Color
    Private tSelectedTaskNameBorder As System.Drawing.Color
    Private tSelectedTaskTransparency As Integer
    Private tPredecessorTransparency As Integer
    Private tSuccessorTransparency As Integer
    Private tNoPredecessorsTransparency As Integer
    Private tCriticalPathTransparency As Integer
    Private tMoveImpactedTransparency As Integer
    Private tFrozenTransparency As Integer
    Private tMileStoneFillTransparency As Integer
    Private tLinkLine As System.Drawing.Color
    Private tSelectedLink As System.Drawing.Color
    Private tHorzStripeDark As System.Drawing.Color
    Private tHorzStripeLight As System.Drawing.Color
    Private tMarkerLineBorderColor As System.Drawing.Color
    Private tMarkerLineFillColor As System.Drawing.Color

    ''' <summary>
    ''' Non-working-time shading and grid line colors, read from legacy files in this order. Those
    ''' that SetColorsForPropertiesChart copies get no settings fallback, so an empty value arrives
    ''' there empty.
    ''' </summary>
    Private tHoliday As System.Drawing.Color
    Private tNoWorkDay As System.Drawing.Color
    Private tHiddenWorkDay As System.Drawing.Color
    Private tNoWorkVerticalHatchColor As System.Drawing.Color	'Color Chart Vertical Hatching Color
    Private tNoWorkVerticalHatchStyle As System.Drawing.Drawing2D.HatchStyle
    Private tNoWorkVerticalHatchForeground As System.Drawing.Color
    Private tNoWorkVerticalHatchBackground As System.Drawing.Color
    Private tSecondLine As System.Drawing.Color
    Private tMinuteLine As System.Drawing.Color
    Private tHourlyLine As System.Drawing.Color
    Private tDailyLine As System.Drawing.Color
    Private tWeeklyLine As System.Drawing.Color
    Private tMonthlyLine As System.Drawing.Color
    Private tQuarterlyLine As System.Drawing.Color
    Private tYearlyLine As System.Drawing.Color

    ''' <summary>
    ''' Calendar heading text colors for each time unit. SetColorsForPropertiesCalendar passes them
    ''' unchanged to a cPropertiesCalendar, and ZeroOutPropertiesMovedToPropertiesCalendar clears
    ''' them together.
    ''' </summary>
    Private tCalendarTextSecondFontColor As System.Drawing.Color
    Private tCalendarTextMinuteFontColor As System.Drawing.Color
    Private tCalendarTextHourFontColor As System.Drawing.Color
    Private tCalendarTextDayFontColor As System.Drawing.Color
    Private tCalendarTextWeekFontColor As System.Drawing.Color
    Private tCalendarTextMonthFontColor As System.Drawing.Color
    Private tCalendarTextQuarterFontColor As System.Drawing.Color
    Private tCalendarTextYearFontColor As System.Drawing.Color

    ''' <summary>
    ''' The serialization framework calls this before it restores the fields. It only writes a trace
    ''' line, and only when DebugLevel1 is above 3.
    ''' </summary>
    <OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim tmsg As String
            tmsg = "....>OnDeserializing ChartColor"
            LogMessage(LogFileName, tmsg)
        End If
    End Sub
    ''' <summary>
    ''' Runs after the formatter has restored the fields. A color equal to Color.Empty is treated as
    ''' unset: its transparency is taken from My.Settings first, and then the color is set through
    ''' its property, which applies alpha = 255 - transparency. For example, a settings transparency
    ''' of 64 gives the band summary an alpha of 191.
    ''' </summary>
    <OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim tmsg As String
            tmsg = "....>OnDeserialized cColorChart"
            LogMessage(LogFileName, tmsg)
        End If
        ' The transparency is assigned before BandSummary because the property setter reads
        ' mBandSummaryTransparency. Swapping the two lines would build the alpha from whatever
        ' transparency had been restored.
        If mBandSummary.IsEmpty Then
            mBandSummaryTransparency = My.Settings.ColorChartBandLineTransparency
            Me.BandSummary = My.Settings.ColorChartBandLine
        End If
        If mBandSummaryEnd.IsEmpty Then
            mBandSummaryEndTransparency = My.Settings.ColorChartBandLineEndTransparency
            Me.BandSummaryEnd = My.Settings.ColorChartBandLineEnd
        End If
        If mBandSummaryToParent.IsEmpty Then
            mBandSummaryToParentTransparency = My.Settings.ColorChartBandLineToParentTransparency
            Me.BandSummaryToParent = My.Settings.ColorChartBandLineToParent
        End If
        ' Only these four colors get this fallback. Any other field restored as Color.Empty stays
        ' empty.
        If mProgress.IsEmpty Then
            mProgressTransparency = My.Settings.ColorChartTaskProgressTransparency
            Me.Progress = My.Settings.ColorChartTaskProgress
        End If
    End Sub

    ''' <summary>
    ''' Writes one chart color record: a record-type byte, then each current color as a 32-bit ARGB
    ''' integer, with its transparency Int32 after it where it has one, then the recChartColor end
    ''' marker as an Int32. The record carries no field tags, so this order must match the newest
    ''' branch of Load exactly. Returns True on success. On any exception it shows a message box and
    ''' returns False, and the bytes already written stay in the stream.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        Try
            With pBF
                ' The type byte lets Load reject a stream that is not positioned at a chart color
                ' record.
                .Write(CByte(eRecordType.recChartColor))
                .Write(mBandSummary.ToArgb())
                .Write(mBandSummaryTransparency)
                .Write(mBandSummaryEnd.ToArgb())
                .Write(mBandSummaryEndTransparency)
                .Write(mBandSummaryToParent.ToArgb())
                .Write(mBandSummaryToParentTransparency)
                .Write(mBandSelected.ToArgb())
                .Write(mBandSelectedTransparency)
                .Write(mBandActive.ToArgb())
                .Write(mBandActiveTransparency)
                .Write(mTaskFill.ToArgb())
                .Write(mTaskLine.ToArgb())
                .Write(mTaskComplete.ToArgb())
                .Write(mTaskSummary.ToArgb())
                ' Progress is followed by its transparency, the hatch style and the two hatch
                ' colors. Load reads these five values as one group in every build.
                .Write(mProgress.ToArgb())
                .Write(mProgressTransparency)
                .Write(CInt(mProgressHatchStyle))
                .Write(mProgressHatchForeground.ToArgb())
                .Write(mProgressHatchBackground.ToArgb())
                ' The constrained and no-work transparencies sit directly after their colors. Load
                ' expects them there only for builds 138 and later, where the legacy t-fields no
                ' longer come between the values.
                .Write(mConstrained.ToArgb())
                .Write(mConstrainedTransparency)
                .Write(mTaskNoWorkColor.ToArgb())
                .Write(mTaskNoWorkTransparency)
                .Write(mTaskTextFontColor.ToArgb())
                .Write(mChartHiddenNoteFontColor.ToArgb())
                .Write(mChartNoteFontColor.ToArgb())
                .Write(mChartNoteBackColor.ToArgb())
                .Write(mChartNoteBorderColor.ToArgb())
                .Write(mBandNoteFontColor.ToArgb())
                .Write(mBandNoteBackColor.ToArgb())
                .Write(mBandNoteBorderColor.ToArgb())
                .Write(mTaskNoteFontColor.ToArgb())
                .Write(mTaskNoteBackColor.ToArgb())
                .Write(mTaskNoteBorderColor.ToArgb())
                ' Load checks this marker for builds 126 and later to confirm that the layout it
                ' chose consumed exactly this record.
                .Write(CInt(eEndRecordType.recChartColor))
            End With
            Save = True
        Catch ex As Exception
            MsgBox("Error Saving Chart Colors:" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try

    End Function

    ''' <summary>
    ''' Reads one chart color record, using pProject.sLoadFileVersion.Build to decide which fields
    ''' the file holds. Below build 138 the legacy colors appear inline and fill the t-fields; from
    ''' 142 the band end and to-parent colors are stored; from 167 the selected and active band
    ''' colors are stored; from 126 an end marker follows. Newer fields missing from an older file
    ''' take their My.Settings values. Returns False for a wrong type byte, a wrong end marker or
    ''' any exception, and fields read before a failure keep their new values.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Try
            Dim tRecordId As Byte
            With pBF
                ' The byte is consumed even when it does not match, so after a False return the
                ' stream sits one byte past where the record was expected.
                tRecordId = .ReadByte
                If tRecordId = eRecordType.recChartColor Then
                    'Band Details
                    If pProject.sLoadFileVersion.Build < 138 Then
                        ' Files below build 138 store the band line background ahead of the band
                        ' summary. It is kept in tBandLineBackground for
                        ' SetColorsForPropertiesChart.
                        tBandLineBackground = LoadColor(pBF)
                        tBandLineBackgroundTransparency = .ReadInt32
                    End If
                    mBandSummary = LoadColor(pBF)
                    mBandSummaryTransparency = .ReadInt32
                    ' Build 142 added the end and to-parent band colors. A build 140 file, for
                    ' example, skips this block and takes both colors and their transparencies
                    ' from My.Settings. They are assigned to the fields directly, so each color
                    ' keeps the alpha stored in settings.
                    If pProject.sLoadFileVersion.Build >= 142 Then
                        mBandSummaryEnd = LoadColor(pBF)
                        mBandSummaryEndTransparency = .ReadInt32
                        mBandSummaryToParent = LoadColor(pBF)
                        mBandSummaryToParentTransparency = .ReadInt32
                    Else
                        'Take color from default settings.
                        mBandSummaryEnd = My.Settings.ColorChartBandLineEnd
                        mBandSummaryEndTransparency = My.Settings.ColorChartBandLineEndTransparency
                        mBandSummaryToParent = My.Settings.ColorChartBandLineToParent
                        mBandSummaryToParentTransparency = My.Settings.ColorChartBandLineToParentTransparency
                    End If
                    ' Build 167 added the selected and active band colors. Older files get the
                    ' My.Settings values, assigned directly in the same way.
                    If pProject.sLoadFileVersion.Build >= 167 Then
                        mBandSelected = LoadColor(pBF)
                        mBandSelectedTransparency = .ReadInt32
                        mBandActive = LoadColor(pBF)
                        mBandActiveTransparency = .ReadInt32
                    Else
                        'Take color from default settings.
                        mBandSelected = My.Settings.ColorChartBandSelected
                        mBandSelectedTransparency = My.Settings.ColorChartBandSelectedTransparency
                        mBandActive = My.Settings.ColorChartBandActive
                        mBandActiveTransparency = My.Settings.ColorChartBandActiveTransparency
                    End If
                    'Task Details
                    mTaskFill = LoadColor(pBF)
                    mTaskLine = LoadColor(pBF)
                    mTaskComplete = LoadColor(pBF)
                    mTaskSummary = LoadColor(pBF)
                    ' In files below build 138, the legacy dependency-highlight colors sit between
                    ' the task summary color and the progress group, each followed by its
                    ' transparency.
                    If pProject.sLoadFileVersion.Build < 138 Then
                        tPredecessor = LoadColor(pBF)
                        tPredecessorTransparency = .ReadInt32
                        tSuccessor = LoadColor(pBF)
                        tSuccessorTransparency = .ReadInt32
                        tFrozen = LoadColor(pBF)
                        tFrozenTransparency = .ReadInt32
                        tNoPredecessors = LoadColor(pBF)
                        tNoPredecessorsTransparency = .ReadInt32
                        tMoveImpactedTasks = LoadColor(pBF)
                        tMoveImpactedTransparency = .ReadInt32
                    End If
                    mProgress = LoadColor(pBF)
                    mProgressTransparency = .ReadInt32
                    ' Casts the Int32 straight back to HatchStyle, matching the CInt write in
                    ' Save.
                    mProgressHatchStyle = CType(.ReadInt32, System.Drawing.Drawing2D.HatchStyle)
                    mProgressHatchForeground = LoadColor(pBF)
                    mProgressHatchBackground = LoadColor(pBF)
                    ' In legacy files, the milestone and critical path colors follow the progress
                    ' group. Only the milestone fill and the critical path carry a transparency.
                    If pProject.sLoadFileVersion.Build < 138 Then
                        tMileStoneBorderLine = LoadColor(pBF)
                        tMileStoneFill = LoadColor(pBF)
                        tMileStoneFillTransparency = .ReadInt32
                        tCriticalPath = LoadColor(pBF)
                        tCriticalPathTransparency = .ReadInt32
                    End If
                    ' Below build 138 the selected task colors follow mConstrained in the stream.
                    ' From 138 on, its transparency takes that position instead, so an older file
                    ' leaves mConstrainedTransparency at whatever value it had before Load.
                    mConstrained = LoadColor(pBF)
                    If pProject.sLoadFileVersion.Build < 138 Then
                        tSelectedTask = LoadColor(pBF)
                        tSelectedTaskTransparency = .ReadInt32
                        tSelectedTaskNameBorder = LoadColor(pBF)
                    Else
                        mConstrainedTransparency = .ReadInt32
                    End If
                    mTaskNoWorkColor = LoadColor(pBF)
                    ' Below build 138 the link, stripe, marker, shading, grid line and calendar
                    ' text colors follow the no-work color. From 138 on, only the no-work
                    ' transparency sits there, and an older file leaves mTaskNoWorkTransparency
                    ' unchanged.
                    If pProject.sLoadFileVersion.Build < 138 Then
                        tLinkLine = LoadColor(pBF)
                        tSelectedLink = LoadColor(pBF)
                        tHorzStripeDark = LoadColor(pBF)
                        tHorzStripeLight = LoadColor(pBF)
                        tMarkerLineBorderColor = LoadColor(pBF)
                        tMarkerLineFillColor = LoadColor(pBF)

                        tHoliday = LoadColor(pBF)
                        tNoWorkDay = LoadColor(pBF)
                        tHiddenWorkDay = LoadColor(pBF)
                        tNoWorkVerticalHatchColor = LoadColor(pBF)
                        tNoWorkVerticalHatchStyle = CType(.ReadInt32, System.Drawing.Drawing2D.HatchStyle)
                        tNoWorkVerticalHatchForeground = LoadColor(pBF)
                        tNoWorkVerticalHatchBackground = LoadColor(pBF)
                        tSecondLine = LoadColor(pBF)
                        tMinuteLine = LoadColor(pBF)
                        tHourlyLine = LoadColor(pBF)
                        tDailyLine = LoadColor(pBF)
                        tWeeklyLine = LoadColor(pBF)
                        tMonthlyLine = LoadColor(pBF)
                        tQuarterlyLine = LoadColor(pBF)
                        tYearlyLine = LoadColor(pBF)

                        tCalendarTextSecondFontColor = LoadColor(pBF)
                        tCalendarTextMinuteFontColor = LoadColor(pBF)
                        tCalendarTextHourFontColor = LoadColor(pBF)
                        tCalendarTextDayFontColor = LoadColor(pBF)
                        tCalendarTextWeekFontColor = LoadColor(pBF)
                        tCalendarTextMonthFontColor = LoadColor(pBF)
                        tCalendarTextQuarterFontColor = LoadColor(pBF)
                        tCalendarTextYearFontColor = LoadColor(pBF)
                    Else
                        mTaskNoWorkTransparency = .ReadInt32
                    End If
                    ' The text and note colors close the record in every build, in the same order
                    ' Save writes them.
                    mTaskTextFontColor = LoadColor(pBF)
                    mChartHiddenNoteFontColor = LoadColor(pBF)
                    mChartNoteFontColor = LoadColor(pBF)
                    mChartNoteBackColor = LoadColor(pBF)
                    mChartNoteBorderColor = LoadColor(pBF)
                    mBandNoteFontColor = LoadColor(pBF)
                    mBandNoteBackColor = LoadColor(pBF)
                    mBandNoteBorderColor = LoadColor(pBF)

                    mTaskNoteFontColor = LoadColor(pBF)

                    mTaskNoteBackColor = LoadColor(pBF)

                    mTaskNoteBorderColor = LoadColor(pBF)

                    ' Written only when DebugLevel1 is above 2; it records that the color fields
                    ' were consumed, before the end-marker check.
                    If DebugLevel1 > 2 Then
                        Dim tmsg As String = "Loaded Colors:"
                        LogMessage(LogFileName, tmsg)
                    End If
                    ' Files from build 126 on end with the recChartColor end marker. A different
                    ' value means the layout chosen above did not line up with the file, so Load
                    ' shows a message and returns False. Older files have no marker and are
                    ' accepted as read.
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        Dim tTestEndCode As Integer
                        tTestEndCode = .ReadInt32
                        If tTestEndCode = eEndRecordType.recChartColor Then
                            Load = True
                        Else
                            MsgBox("Error Reading Chart Color Record")
                            Load = False
                        End If
                    Else
                        Load = True
                    End If
                Else
                    ' Reached when the first byte is some other record type. No further bytes are
                    ' read, and the caller sees False.
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Colors - Invalid Record")
                    Load = False
                End If
            End With

        Catch ex As Exception
            ' Any read failure, such as the BinaryReader running past the end of the stream, lands
            ' here. The message is logged only when DebugLevel1 is above 2, and the caller gets
            ' False with no dialog, unlike a bad end marker.
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cChartColor - " & ex.Message)
            Load = False
        End Try
    End Function

    ''' <summary>
    ''' A new instance starts from the My.Settings defaults, so a later Load from an older file
    ''' overrides only the fields that file contains.
    ''' </summary>
    Public Sub New()
        'Set Color defaults
        Call SetChartColorDefaults()
    End Sub

#End Region

    ''' <summary>
    ''' Resets the legacy chart fields: Nothing gives a value type its default, so the colors become
    ''' Color.Empty and the transparencies and hatch style become 0. After this,
    ''' SetColorsForPropertiesChart falls back to My.Settings for every color guarded by a zero
    ''' transparency. Unguarded colors, such as holiday or link line, are passed on as Color.Empty.
    ''' Calling it before SetColorsForPropertiesChart therefore discards the values read from a
    ''' legacy file.
    ''' </summary>
    Public Sub ZeroOutPropertiesMovedToPropertiesChart()
        tHoliday = Nothing
        tNoWorkDay = Nothing
        tHiddenWorkDay = Nothing
        tNoWorkVerticalHatchColor = Nothing
        tNoWorkVerticalHatchStyle = Nothing
        tNoWorkVerticalHatchForeground = Nothing
        tNoWorkVerticalHatchBackground = Nothing
        tDailyLine = Nothing
        tWeeklyLine = Nothing
        tMonthlyLine = Nothing
        tQuarterlyLine = Nothing
        tYearlyLine = Nothing
        tHorzStripeDark = Nothing
        tHorzStripeLight = Nothing
        tBandLineBackground = Nothing
        tBandLineBackgroundTransparency = Nothing
        tCriticalPath = Nothing
        tCriticalPathTransparency = Nothing
        tNoPredecessors = Nothing
        tNoPredecessorsTransparency = Nothing
        tMoveImpactedTasks = Nothing
        tMoveImpactedTransparency = Nothing
        tFrozen = Nothing
        tFrozenTransparency = Nothing
        tPredecessor = Nothing
        tPredecessorTransparency = Nothing
        tSuccessor = Nothing
        tSuccessorTransparency = Nothing
        tSelectedTask = Nothing
        tLinkLine = Nothing
        tSelectedLink = Nothing
        tSelectedTaskNameBorder = Nothing
        tSelectedTaskTransparency = Nothing
    End Sub

    ''' <summary>
    ''' Sets the legacy calendar text colors to Color.Empty. Calling it before
    ''' SetColorsForPropertiesCalendar would hand Color.Empty to every calendar text color.
    ''' </summary>
    Public Sub ZeroOutPropertiesMovedToPropertiesCalendar()
        tCalendarTextSecondFontColor = Nothing
        tCalendarTextMinuteFontColor = Nothing
        tCalendarTextHourFontColor = Nothing
        tCalendarTextDayFontColor = Nothing
        tCalendarTextWeekFontColor = Nothing
        tCalendarTextMonthFontColor = Nothing
        tCalendarTextQuarterFontColor = Nothing
        tCalendarTextYearFontColor = Nothing
    End Sub


    ''' <summary>
    ''' Copies the eight calendar text colors into pPropertiesCalendar as they stand, with no
    ''' settings fallback. For an instance whose t-fields were never loaded from a legacy file, the
    ''' colors passed are Color.Empty.
    ''' </summary>
    Public Sub SetColorsForPropertiesCalendar(ByVal pPropertiesCalendar As cPropertiesCalendar)
        With pPropertiesCalendar
            .CalendarTextSecondFontColor = tCalendarTextSecondFontColor
            .CalendarTextMinuteFontColor = tCalendarTextMinuteFontColor
            .CalendarTextHourFontColor = tCalendarTextHourFontColor
            .CalendarTextDayFontColor = tCalendarTextDayFontColor
            .CalendarTextWeekFontColor = tCalendarTextWeekFontColor
            .CalendarTextMonthFontColor = tCalendarTextMonthFontColor
            .CalendarTextQuarterFontColor = tCalendarTextQuarterFontColor
            .CalendarTextYearFontColor = tCalendarTextYearFontColor
        End With
    End Sub

    ''' <summary>
    ''' Transfers the legacy chart colors read by Load into pPropertiesChart. Plain colors are
    ''' copied as they stand. Each color that has a transparency is copied only when that
    ''' transparency is nonzero; otherwise both the color and the transparency come from
    ''' My.Settings.
    ''' </summary>
    Public Sub SetColorsForPropertiesChart(ByVal pPropertiesChart As cPropertiesChart)
        With pPropertiesChart
            .HolidayColor = tHoliday
            .NoWorkDayColor = tNoWorkDay
            .HiddenWorkDayColor = tHiddenWorkDay
            .NoWorkHatchColor = tNoWorkVerticalHatchColor
            .NoWorkVerticalHatchStyle = tNoWorkVerticalHatchStyle
            .NoWorkVerticalHatchForeColor = tNoWorkVerticalHatchForeground
            .NoWorkVerticalHatchBackColor = tNoWorkVerticalHatchBackground
            .DayLineColor = tDailyLine
            .WeekLineColor = tWeeklyLine
            .MonthLineColor = tMonthlyLine
            .QuarterLineColor = tQuarterlyLine
            .YearLineColor = tYearlyLine
            .RowStripeDarkColor = tHorzStripeDark
            .RowStripeLightColor = tHorzStripeLight

            ' A zero transparency signals that no legacy value was loaded or that it was cleared.
            ' For example, a build 130 file storing transparency 40 passes 40 and
            ' tBandLineBackground through, while a build 150 file leaves 0 here, so the settings
            ' background and its transparency are used. A stored transparency of exactly 0 is
            ' handled the same way.
            If tBandLineBackgroundTransparency = 0 Then
                .BandLineBackgroundTransparency = My.Settings.ColorChartBandLineBackgroundTransparency
                .BandLineBackgroundColor = My.Settings.ColorChartBandLineBackground
            Else
                .BandLineBackgroundTransparency = tBandLineBackgroundTransparency
                .BandLineBackgroundColor = tBandLineBackground
            End If

            ' Same zero-transparency fallback as above, applied to the critical path pair.
            If tCriticalPathTransparency = 0 Then
                .CriticalPathTransparency = My.Settings.ColorChartCriticalTaskTransparency
                .CriticalPathColor = My.Settings.ColorChartCriticalTask
            Else
                .CriticalPathTransparency = tCriticalPathTransparency
                .CriticalPathColor = tCriticalPath
            End If

            If tNoPredecessorsTransparency = 0 Then
                .NoPredecessorsTransparency = My.Settings.ColorChartNoPredecessorsTransparency
                .NoPredecessorsColor = My.Settings.ColorChartNoPredecessors
            Else
                .NoPredecessorsTransparency = tNoPredecessorsTransparency
                .NoPredecessorsColor = tNoPredecessors
            End If

            ' The move-impacted pair uses the ColorChartImpactedTask settings as its fallback.
            If tMoveImpactedTransparency = 0 Then
                .MoveImpactedTransparency = My.Settings.ColorChartImpactedTaskTransparency
                .MoveImpactedTasksColor = My.Settings.ColorChartImpactedTaskColor
            Else
                .MoveImpactedTransparency = tMoveImpactedTransparency
                .MoveImpactedTasksColor = tMoveImpactedTasks
            End If

            If tFrozenTransparency = 0 Then
                .FrozenTransparency = My.Settings.ColorChartFrozenTransparency
                .FrozenColor = My.Settings.ColorChartFrozen
            Else
                .FrozenTransparency = tFrozenTransparency
                .FrozenColor = tFrozen
            End If

            If tPredecessorTransparency = 0 Then
                .PredecessorTransparency = My.Settings.ColorChartPredecessorTransparency
                .PredecessorColor = My.Settings.ColorChartPredecessor
            Else
                .PredecessorTransparency = tPredecessorTransparency
                .PredecessorColor = tPredecessor
            End If

            If tSuccessorTransparency = 0 Then
                .SuccessorTransparency = My.Settings.ColorChartSuccessorTransparency
                .SuccessorColor = My.Settings.ColorChartSuccessor
            Else
                .SuccessorTransparency = tSuccessorTransparency
                .SuccessorColor = tSuccessor
            End If

            ' The selected task fallback uses the ColorChartTaskSelected settings.
            ' tSelectedTaskNameBorder below is copied without any guard.
            If tSelectedTaskTransparency = 0 Then
                .SelectedTaskTransparency = My.Settings.ColorChartTaskSelectedTransparency
                .SelectedTaskColor = My.Settings.ColorChartTaskSelected
            Else
                .SelectedTaskTransparency = tSelectedTaskTransparency
                .SelectedTaskColor = tSelectedTask
            End If

            ' The link, selected link and selected task name border colors have no fallback and
            ' are copied even when they are Color.Empty.
            .LinkLineColor = tLinkLine

            .SelectedLinkColor = tSelectedLink

            .SelectedTaskNameBorderColor = tSelectedTaskNameBorder

        End With
    End Sub

    ''' <summary>
    ''' Fills every m-prefixed field from My.Settings or from fixed colors. The task summary, task
    ''' text and all note colors are always fixed (black, white or dark blue) rather than read from
    ''' settings. All colors except progress are assigned to fields directly, so they keep the alpha
    ''' stored in settings and are not rebuilt from their transparency.
    ''' </summary>
    Public Sub SetChartColorDefaults()
        With My.Settings
            mBandSelectedTransparency = .ColorChartBandSelectedTransparency
            mBandSelected = .ColorChartBandSelected

            mBandActiveTransparency = .ColorChartBandActiveTransparency
            mBandActive = .ColorChartBandActive

            mBandSummaryTransparency = .ColorChartBandLineTransparency
            mBandSummary = .ColorChartBandLine

            mBandSummaryEndTransparency = .ColorChartBandLineEndTransparency
            mBandSummaryEnd = .ColorChartBandLineEnd

            mBandSummaryToParentTransparency = .ColorChartBandLineToParentTransparency
            mBandSummaryToParent = .ColorChartBandLineToParent

            ' mProgressTransparency must be set before Progress, because the Progress setter
            ' replaces the settings color's alpha with 255 minus this transparency. With a
            ' transparency of 100, for example, the progress color ends up with alpha 155,
            ' whatever alpha the setting held.
            mProgressTransparency = .ColorChartTaskProgressTransparency
            mTaskComplete = .ColorChartTaskComplete
            mTaskSummary = Color.Black
            mTaskFill = .ColorChartTaskFill
            mTaskLine = .ColorChartTaskLine
            Progress = .ColorChartTaskProgress

            mProgressHatchStyle = .TaskDefaultProgressHatchStyle
            mProgressHatchForeground = .TaskDefaultProgressHatchForegroundColor
            mProgressHatchBackground = .TaskDefaultProgressHatchBackgroundColor

            mConstrained = .ColorChartTaskConstrained
            mConstrainedTransparency = .ColorChartTaskConstrainedTransparency

            mTaskNoWorkColor = .ColorChartTaskNoWork
            mTaskNoWorkTransparency = .ColorChartTaskNoWorkTransparency

            mTaskTextFontColor = Color.Black
            mChartHiddenNoteFontColor = Color.DarkBlue

            mChartNoteFontColor = Color.Black
            mChartNoteBackColor = Color.White
            mChartNoteBorderColor = Color.Black

            mBandNoteFontColor = Color.Black
            mBandNoteBackColor = Color.White
            mBandNoteBorderColor = Color.Black

            mTaskNoteFontColor = Color.Black
            mTaskNoteBackColor = Color.White
            mTaskNoteBorderColor = Color.Black
        End With
    End Sub

    ''' <summary>
    ''' Copies the current band, task, progress, constrained and no-work colors and their
    ''' transparencies back into My.Settings, so that SetChartColorDefaults, and with it every new
    ''' instance, starts from them. Each color goes with its current alpha. The note, text and task
    ''' summary colors are not stored here, matching SetChartColorDefaults, which uses fixed values
    ''' for them.
    ''' </summary>
    Public Sub SaveChartColorDefaults()
        With My.Settings
            .ColorChartBandSelected = mBandSelected
            .ColorChartBandSelectedTransparency = mBandSelectedTransparency

            .ColorChartBandActive = mBandActive
            .ColorChartBandActiveTransparency = CStr(mBandActiveTransparency)

            .ColorChartBandLine = mBandSummary
            .ColorChartBandLineTransparency = mBandSummaryTransparency

            .ColorChartBandLineEnd = mBandSummaryEnd
            .ColorChartBandLineEndTransparency = mBandSummaryEndTransparency

            .ColorChartBandLineToParent = mBandSummaryToParent
            .ColorChartBandLineToParentTransparency = mBandSummaryToParentTransparency


            .ColorChartTaskComplete = mTaskComplete
            .ColorChartTaskFill = mTaskFill
            .ColorChartTaskLine = mTaskLine
            .ColorChartTaskProgress = mProgress
            ' The progress color goes to two settings: ColorChartTaskProgress, which
            ' SetChartColorDefaults reads back, and TaskDefaultProgressColor.
            .TaskDefaultProgressColor = mProgress

            .TaskDefaultProgressHatchStyle = mProgressHatchStyle
            .TaskDefaultProgressHatchBackgroundColor = mProgressHatchBackground
            .TaskDefaultProgressHatchForegroundColor = mProgressHatchForeground

            .ColorChartTaskConstrained = mConstrained
            .ColorChartTaskConstrainedTransparency = mConstrainedTransparency

            .ColorChartTaskNoWork = mTaskNoWorkColor
            .ColorChartTaskNoWorkTransparency = mTaskNoWorkTransparency
            .ColorChartTaskProgressTransparency = mProgressTransparency

        End With
    End Sub


    ''' <summary>
    ''' The Category, Browsable and Description attributes group and label this property in a
    ''' PropertyGrid. The setter clamps the value to 0..255 and rebuilds mBandSelected with alpha
    ''' 255 minus it, keeping the RGB. For example, 300 is stored as 255 and gives alpha 0
    ''' (invisible), and -10 becomes 0 and gives alpha 255 (opaque).
    ''' </summary>
    <System.ComponentModel.Category("Band"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Band Selected Bar Transparency")> _
    Public Property BandSelectedTransparency() As Integer
        Get
            Return mBandSelectedTransparency
        End Get
        Set(ByVal tValue As Integer)
            If tValue < 0 Then tValue = 0
            If tValue > 255 Then tValue = 255
            mBandSelectedTransparency = tValue
            mBandSelected = System.Drawing.Color.FromArgb((255 - mBandSelectedTransparency), mBandSelected)
        End Set
    End Property

    ''' <summary>
    ''' Same clamp and alpha rule as BandSelectedTransparency, applied to mBandActive.
    ''' </summary>
    <System.ComponentModel.Category("Band"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Band Active Bar Transparency")> _
    Public Property BandActiveTransparency() As Integer
        Get
            Return mBandActiveTransparency
        End Get
        Set(ByVal tValue As Integer)
            If tValue < 0 Then tValue = 0
            If tValue > 255 Then tValue = 255
            mBandActiveTransparency = tValue
            mBandActive = System.Drawing.Color.FromArgb((255 - mBandActiveTransparency), mBandActive)
        End Set
    End Property
    ''' <summary>
    ''' Clamps to 0..255 and re-alphas mBandSummary. OnDeserialized and SetChartColorDefaults set
    ''' this field directly, so they do not rebuild the color.
    ''' </summary>
    <System.ComponentModel.Category("Band"), _
      System.ComponentModel.Browsable(True), _
     System.ComponentModel.Description("Band Summary Bar Transparency")> _
    Public Property BandSummaryTransparency() As Integer
        Get
            Return mBandSummaryTransparency
        End Get
        Set(ByVal tValue As Integer)
            If tValue < 0 Then tValue = 0
            If tValue > 255 Then tValue = 255
            mBandSummaryTransparency = tValue
            mBandSummary = System.Drawing.Color.FromArgb((255 - mBandSummaryTransparency), mBandSummary)
        End Set
    End Property
    ''' <summary>
    ''' Clamps to 0..255 and re-alphas mBandSummaryEnd. A value of 128 gives alpha 127.
    ''' </summary>
    <System.ComponentModel.Category("Band"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Band Summary Bar End Transparency")> _
  Public Property BandSummaryEndTransparency() As Integer
        Get
            Return mBandSummaryEndTransparency
        End Get
        Set(ByVal tValue As Integer)
            If tValue < 0 Then tValue = 0
            If tValue > 255 Then tValue = 255
            mBandSummaryEndTransparency = tValue
            mBandSummaryEnd = System.Drawing.Color.FromArgb((255 - mBandSummaryEndTransparency), mBandSummaryEnd)
        End Set
    End Property
    ''' <summary>
    ''' Clamps to 0..255 and re-alphas mBandSummaryToParent, keeping its RGB.
    ''' </summary>
    <System.ComponentModel.Category("Band"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Band Summary Bar To Parent Transparency")> _
 Public Property BandSummaryToParentTransparency() As Integer
        Get
            Return mBandSummaryToParentTransparency
        End Get
        Set(ByVal tValue As Integer)
            If tValue < 0 Then tValue = 0
            If tValue > 255 Then tValue = 255
            mBandSummaryToParentTransparency = tValue
            mBandSummaryToParent = System.Drawing.Color.FromArgb((255 - mBandSummaryToParentTransparency), mBandSummaryToParent)
        End Set
    End Property
    ''' <summary>
    ''' Clamps to 0..255 and re-alphas mProgress. Later Progress or ProgressRGB assignments reuse
    ''' this stored value to pick their alpha.
    ''' </summary>
    <System.ComponentModel.Category("Activity"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Activity Progress Bar Transparency")> _
    Public Property ProgressTransparency() As Integer
        Get
            Return mProgressTransparency
        End Get
        Set(ByVal tValue As Integer)
            If tValue < 0 Then tValue = 0
            If tValue > 255 Then tValue = 255
            mProgressTransparency = tValue
            mProgress = System.Drawing.Color.FromArgb((255 - mProgressTransparency), mProgress)
        End Set
    End Property
    ''' <summary>
    ''' Clamps to 0..255 and re-alphas mTaskNoWorkColor. The TaskNoWorkColor setter does not apply
    ''' this rule, so it must be set before this property for the alpha to follow it.
    ''' </summary>
    <System.ComponentModel.Category("Activity"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Activity No Work Span Transparency")> _
    Public Property TaskNoWorkTransparency() As Integer
        Get
            Return mTaskNoWorkTransparency
        End Get
        Set(ByVal tValue As Integer)
            If tValue < 0 Then tValue = 0
            If tValue > 255 Then tValue = 255
            mTaskNoWorkTransparency = tValue
            mTaskNoWorkColor = System.Drawing.Color.FromArgb((255 - mTaskNoWorkTransparency), mTaskNoWorkColor)
        End Set
    End Property
    ''' <summary>
    ''' Clamps to 0..255 and re-alphas mConstrained. As with the no-work color, setting Constrained
    ''' afterwards replaces the alpha with whatever the new color carries.
    ''' </summary>
    <System.ComponentModel.Category("Activity"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Activity Constrained Transparency")> _
    Public Property ConstrainedTransparency() As Integer
        Get
            Return mConstrainedTransparency
        End Get
        Set(ByVal tValue As Integer)
            If tValue < 0 Then tValue = 0
            If tValue > 255 Then tValue = 255
            mConstrainedTransparency = tValue
            mConstrained = System.Drawing.Color.FromArgb((255 - mConstrainedTransparency), mConstrained)
        End Set
    End Property

    ''' <summary>
    ''' Note and text colors have no transparency partner and are stored and returned exactly as
    ''' given, alpha included.
    ''' </summary>
    <System.ComponentModel.Category("Chart"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Chart Note Font Color for Hidden Note Symbol")> _
    Public Property ChartHiddenNoteFont() As System.Drawing.Color
        Get
            Return mChartHiddenNoteFontColor
        End Get

        Set(ByVal value As System.Drawing.Color)
            mChartHiddenNoteFontColor = value
        End Set
    End Property

    <System.ComponentModel.Category("Chart"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Chart Note Font Color")> _
    Public Property ChartNoteFont() As System.Drawing.Color
        Get
            Return mChartNoteFontColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mChartNoteFontColor = value
        End Set
    End Property

    <System.ComponentModel.Category("Chart"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Chart Note Background Color")> _
    Public Property ChartNoteBack() As System.Drawing.Color
        Get
            Return mChartNoteBackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mChartNoteBackColor = value
        End Set
    End Property

    <System.ComponentModel.Category("Chart"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Chart Note Border Color")> _
    Public Property ChartNoteBorder() As System.Drawing.Color
        Get
            Return mChartNoteBorderColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mChartNoteBorderColor = value
        End Set
    End Property

    ''' <summary>
    ''' Task note colors follow the same plain store-and-return pattern; SaveChartColorDefaults does
    ''' not keep them in settings.
    ''' </summary>
    <System.ComponentModel.Category("Activity"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Activity Note Font Color")> _
      Public Property TaskNoteFont() As System.Drawing.Color
        Get
            Return mTaskNoteFontColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mTaskNoteFontColor = value
        End Set
    End Property
    <System.ComponentModel.Category("Activity"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Activity Note Background Color")> _
    Public Property TaskNoteBack() As System.Drawing.Color
        Get
            Return mTaskNoteBackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mTaskNoteBackColor = value
        End Set
    End Property

    <System.ComponentModel.Category("Activity"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Activity Note Border Color")> _
    Public Property TaskNoteBorder() As System.Drawing.Color
        Get
            Return mTaskNoteBorderColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mTaskNoteBorderColor = value
        End Set
    End Property

    ''' <summary>
    ''' Band note colors use the same plain pattern and are reset to black on white by
    ''' SetChartColorDefaults.
    ''' </summary>
    <System.ComponentModel.Category("Band"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Band Note Font Color")> _
   Public Property BandNoteFont() As System.Drawing.Color
        Get
            Return mBandNoteFontColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandNoteFontColor = value
        End Set
    End Property

    <System.ComponentModel.Category("Band"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Band Note Background Color")> _
     Public Property BandNoteBack() As System.Drawing.Color
        Get
            Return mBandNoteBackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandNoteBackColor = value
        End Set
    End Property

    <System.ComponentModel.Category("Band"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Band Note Border Color")> _
       Public Property BandNoteBorder() As System.Drawing.Color
        Get
            Return mBandNoteBorderColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandNoteBorderColor = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, alpha included. SaveChartColorDefaults copies it to ColorChartTaskLine.
    ''' </summary>
    <System.ComponentModel.Category("Activity"), _
     System.ComponentModel.Browsable(True), _
    System.ComponentModel.Description("Activity Line Default Color")> _
    Public Property TaskLine() As System.Drawing.Color
        Get
            Return mTaskLine
        End Get
        Set(ByVal value As System.Drawing.Color)
            mTaskLine = value
        End Set
    End Property
    <System.ComponentModel.Category("Activity"), _
     System.ComponentModel.Browsable(True), _
   System.ComponentModel.Description("Activity Name Font Color")> _
    Public Property TaskTextFontColor() As System.Drawing.Color
        Get
            Return mTaskTextFontColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mTaskTextFontColor = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the transparency-paired band and progress setters, this setter stores the color as
    ''' given. Its alpha can therefore differ from 255 minus ConstrainedTransparency until
    ''' ConstrainedTransparency is set again.
    ''' </summary>
    Public Property Constrained() As System.Drawing.Color
        Get
            Return mConstrained
        End Get
        Set(ByVal value As System.Drawing.Color)
            mConstrained = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, like Constrained. Setting TaskNoWorkTransparency afterwards brings its
    ''' alpha back in line with the transparency.
    ''' </summary>
    Public Property TaskNoWorkColor() As System.Drawing.Color
        Get
            Return mTaskNoWorkColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            mTaskNoWorkColor = value
        End Set
    End Property
    ''' <summary>
    ''' The incoming alpha is discarded and replaced by 255 minus the current transparency. With
    ''' ProgressTransparency at 80, for example, setting opaque red stores red with alpha 175.
    ''' </summary>
    Public Property Progress() As System.Drawing.Color
        Get
            Return mProgress
        End Get
        Set(ByVal value As System.Drawing.Color)

            mProgress = System.Drawing.Color.FromArgb((255 - mProgressTransparency), value)
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the progress RGB with alpha 255, dropping the transparency. The setter
    ''' behaves the same as Progress.
    ''' </summary>
    Public Property ProgressRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mProgress.R, mProgress.G, mProgress.B)
        End Get
        Set(ByVal value As System.Drawing.Color)

            mProgress = System.Drawing.Color.FromArgb((255 - mProgressTransparency), value)
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. Save writes it as an Int32, and SaveChartColorDefaults copies it to
    ''' TaskDefaultProgressHatchStyle.
    ''' </summary>
    Public Property ProgressHatchStyle() As System.Drawing.Drawing2D.HatchStyle
        Get
            Return mProgressHatchStyle
        End Get
        Set(ByVal value As System.Drawing.Drawing2D.HatchStyle)
            mProgressHatchStyle = value
        End Set
    End Property

    ''' <summary>
    ''' The hatch colors are stored as given, with no transparency rule, and are read in every
    ''' build.
    ''' </summary>
    Public Property ProgressHatchForeground() As System.Drawing.Color
        Get
            Return mProgressHatchForeground
        End Get
        Set(ByVal value As System.Drawing.Color)
            mProgressHatchForeground = value
        End Set
    End Property

    Public Property ProgressHatchBackground() As System.Drawing.Color
        Get
            Return mProgressHatchBackground
        End Get
        Set(ByVal value As System.Drawing.Color)
            mProgressHatchBackground = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. SetChartColorDefaults takes it from ColorChartTaskFill.
    ''' </summary>
    Public Property TaskFill() As System.Drawing.Color
        Get
            Return mTaskFill
        End Get
        Set(ByVal value As System.Drawing.Color)
            mTaskFill = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the incoming alpha with 255 minus mBandSelectedTransparency, the same rule as
    ''' Progress.
    ''' </summary>
    Public Property BandSelected() As System.Drawing.Color
        Get
            Return mBandSelected
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandSelected = System.Drawing.Color.FromArgb((255 - mBandSelectedTransparency), value)
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the selected band RGB as an opaque color. The setter matches
    ''' BandSelected.
    ''' </summary>
    Public Property BandSelectedRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mBandSelected.R, mBandSelected.G, mBandSelected.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandSelected = System.Drawing.Color.FromArgb((255 - mBandSelectedTransparency), value)
        End Set
    End Property
    ''' <summary>
    ''' Replaces the incoming alpha with 255 minus mBandActiveTransparency.
    ''' </summary>
    Public Property BandActive() As System.Drawing.Color
        Get
            Return mBandActive
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandActive = System.Drawing.Color.FromArgb((255 - mBandActiveTransparency), value)
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the active band RGB with alpha 255. The setter matches BandActive.
    ''' </summary>
    Public Property BandActiveRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mBandActive.R, mBandActive.G, mBandActive.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandActive = System.Drawing.Color.FromArgb((255 - mBandActiveTransparency), value)
        End Set
    End Property
    ''' <summary>
    ''' Replaces the incoming alpha with 255 minus mBandSummaryTransparency. OnDeserialized relies
    ''' on this after it sets the transparency.
    ''' </summary>
    Public Property BandSummary() As System.Drawing.Color
        Get
            Return mBandSummary
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandSummary = System.Drawing.Color.FromArgb((255 - mBandSummaryTransparency), value)
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the summary band RGB with alpha 255. The setter matches BandSummary.
    ''' </summary>
    Public Property BandSummaryRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mBandSummary.R, mBandSummary.G, mBandSummary.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandSummary = System.Drawing.Color.FromArgb((255 - mBandSummaryTransparency), value)
        End Set
    End Property

    ''' <summary>
    ''' Replaces the incoming alpha with 255 minus mBandSummaryEndTransparency.
    ''' </summary>
    Public Property BandSummaryEnd() As System.Drawing.Color
        Get
            Return mBandSummaryEnd
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandSummaryEnd = System.Drawing.Color.FromArgb((255 - mBandSummaryEndTransparency), value)
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the band end RGB with alpha 255. The setter matches BandSummaryEnd.
    ''' </summary>
    Public Property BandSummaryEndRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mBandSummaryEnd.R, mBandSummaryEnd.G, mBandSummaryEnd.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandSummaryEnd = System.Drawing.Color.FromArgb((255 - mBandSummaryEndTransparency), value)
        End Set
    End Property

    ''' <summary>
    ''' Replaces the incoming alpha with 255 minus mBandSummaryToParentTransparency.
    ''' </summary>
    Public Property BandSummaryToParent() As System.Drawing.Color
        Get
            Return mBandSummaryToParent
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandSummaryToParent = System.Drawing.Color.FromArgb((255 - mBandSummaryToParentTransparency), value)
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the to-parent RGB with alpha 255. The setter matches BandSummaryToParent.
    ''' </summary>
    Public Property BandSummaryToParentRGB() As System.Drawing.Color
        Get
            Return System.Drawing.Color.FromArgb(mBandSummaryToParent.R, mBandSummaryToParent.G, mBandSummaryToParent.B)
        End Get
        Set(ByVal value As System.Drawing.Color)
            mBandSummaryToParent = System.Drawing.Color.FromArgb((255 - mBandSummaryToParentTransparency), value)
        End Set
    End Property
    ''' <summary>
    ''' Starts as Color.Black from SetChartColorDefaults and is not copied into My.Settings by
    ''' SaveChartColorDefaults.
    ''' </summary>
    Public Property TaskSummary() As System.Drawing.Color
        Get
            Return mTaskSummary
        End Get
        Set(ByVal value As System.Drawing.Color)
            mTaskSummary = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. It round-trips through ColorChartTaskComplete in the settings defaults.
    ''' </summary>
    Public Property TaskComplete() As System.Drawing.Color
        Get
            Return mTaskComplete
        End Get
        Set(ByVal value As System.Drawing.Color)
            mTaskComplete = value
        End Set
    End Property

End Class
