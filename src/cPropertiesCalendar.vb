' Holds the calendar display settings for a project: a font and a text color for each time unit
' from second to year, a fill color with transparency, no-work-day handling and task-move options.
' The settings move three ways. Save and Load write and read one binary record, and Load gates
' blocks of fields on the build number of the file being loaded. LoadUserDefaultProperties and
' SaveUserDefaultSettings exchange the display fields with My.Settings. SetPropertiesEqual and
' LoadDisplayProperties copy from another instance, the first cloning fonts and the second sharing
' references. The parameterless constructor seeds from My.Settings and the other constructor
' copies from a given instance; most property setters raise mChangesNotSaved.
Imports System.IO

<Serializable()> Public Class cPropertiesCalendar

    <NonSerialized()> Private mProject As cDalreliaProject
    <NonSerialized()> Private mProperties As cProperties
    ''' <summary>
    ''' Written by Save and read by Load, but SetPropertiesEqual does not copy it, so a target keeps
    ''' its own ID.
    ''' </summary>
    Private mID As Long
    ''' <summary>
    ''' Copied by SetPropertiesEqual and persisted next to mID as an Int64.
    ''' </summary>
    Private mClonedFromID As Long

    Private mName As String

    ''' <summary>
    ''' Defaults to 1 and is stored as an Int64, but only SetPropertiesEqual and Load change it.
    ''' </summary>
    Private mCalID As Long = 1

    ''' <summary>
    ''' The alpha of this color is kept at 255 minus mCalendarFillTransparency by both fill setters;
    ''' for example, a transparency of 55 gives alpha 200.
    ''' </summary>
    Private mCalendarFillColor As Color
    Private mCalendarFillTransparency As Integer
    Private mCalendarTextSecondFontColor As Color
    Private mCalendarTextMinuteFontColor As Color
    Private mCalendarTextHourFontColor As Color
    Private mCalendarTextDayFontColor As Color
    Private mCalendarTextWeekFontColor As Color
    Private mCalendarTextMonthFontColor As Color
    Private mCalendarTextQuarterFontColor As Color
    Private mCalendarTextYearFontColor As Color

    ''' <summary>
    ''' SetPropertiesEqual gives this instance its own clones of these fonts. LoadDisplayProperties
    ''' and LoadUserDefaultProperties store the same Font references as their source.
    ''' </summary>
    Private mCalendarTextSecondFont As System.Drawing.Font
    Private mCalendarTextMinuteFont As System.Drawing.Font
    Private mCalendarTextHourFont As System.Drawing.Font
    Private mCalendarTextDayFont As System.Drawing.Font
    Private mCalendarTextWeekFont As System.Drawing.Font
    Private mCalendarTextMonthFont As System.Drawing.Font
    Private mCalendarTextQuarterFont As System.Drawing.Font
    Private mCalendarTextYearFont As System.Drawing.Font
    ''' <summary>
    ''' Save never writes these print fields. Load fills them only from files with a build below
    ''' 128, which carried them, so that reading them keeps the reader aligned with the fields that
    ''' follow.
    ''' </summary>
    <NonSerialized()> Private tPrintCalendarTextSecondFontColor As Color
    <NonSerialized()> Private tPrintCalendarTextMinuteFontColor As Color
    <NonSerialized()> Private tPrintCalendarTextHourFontColor As Color
    <NonSerialized()> Private tPrintCalendarTextDayFontColor As Color
    <NonSerialized()> Private tPrintCalendarTextWeekFontColor As Color
    <NonSerialized()> Private tPrintCalendarTextMonthFontColor As Color
    <NonSerialized()> Private tPrintCalendarTextQuarterFontColor As Color
    <NonSerialized()> Private tPrintCalendarTextYearFontColor As Color

    <NonSerialized()> Private tPrintCalendarTextSecondFont As System.Drawing.Font
    <NonSerialized()> Private tPrintCalendarTextMinuteFont As System.Drawing.Font
    <NonSerialized()> Private tPrintCalendarTextHourFont As System.Drawing.Font
    <NonSerialized()> Private tPrintCalendarTextDayFont As System.Drawing.Font
    <NonSerialized()> Private tPrintCalendarTextWeekFont As System.Drawing.Font
    <NonSerialized()> Private tPrintCalendarTextMonthFont As System.Drawing.Font
    <NonSerialized()> Private tPrintCalendarTextQuarterFont As System.Drawing.Font
    <NonSerialized()> Private tPrintCalendarTextYearFont As System.Drawing.Font

    Private mCalendarHideNoWorkDays As Boolean = False
    ''' <summary>
    ''' 25 is also the value Load falls back to for files with a build below 121.
    ''' </summary>
    Private mCalendarDaysDrawnPerMonth As Integer = 25
    Private mCalendarDefaultNoWorkDays As colNoWorkDays = New colNoWorkDays


    Private mOnTaskMoveKeepDurationHours As Boolean
    Private mOnTaskMoveKeepSpanDays As Boolean

    Private mChartSnapsWorkdays As Boolean

    ''' <summary>
    ''' Raised by most setters, and overwritten by Load from files with a build below 128; Save
    ''' neither writes nor clears it.
    ''' </summary>
    Private mChangesNotSaved As Boolean

    ''' <summary>
    ''' Defaults to True and changes only when a file with a build below 128 is loaded.
    ''' </summary>
    <NonSerialized()> Private tLockPrintToDisplaySettings As Boolean = True

    ''' <summary>
    ''' Copies every persisted field except mID, and leaves mChangesNotSaved untouched. Fonts and
    ''' the no-work-day list are given fresh copies via Clone, so later edits to the source's Font
    ''' objects do not reach this instance. A source font of Nothing makes its Clone call throw.
    ''' </summary>
    Public Sub SetPropertiesEqual(ByVal pPropertiesNew As cPropertiesCalendar)


        With pPropertiesNew

            mName = .mName
            mClonedFromID = .mClonedFromID
            mCalID = .mCalID
            mCalendarFillColor = .mCalendarFillColor
            mCalendarFillTransparency = .mCalendarFillTransparency
            mCalendarTextSecondFontColor = .mCalendarTextSecondFontColor
            mCalendarTextMinuteFontColor = .mCalendarTextMinuteFontColor
            mCalendarTextHourFontColor = .mCalendarTextHourFontColor
            mCalendarTextDayFontColor = .mCalendarTextDayFontColor
            mCalendarTextWeekFontColor = .mCalendarTextWeekFontColor
            mCalendarTextMonthFontColor = .mCalendarTextMonthFontColor
            mCalendarTextQuarterFontColor = .mCalendarTextQuarterFontColor
            mCalendarTextYearFontColor = .mCalendarTextYearFontColor

            mCalendarTextSecondFont = .mCalendarTextSecondFont.Clone
            mCalendarTextMinuteFont = .mCalendarTextMinuteFont.Clone
            mCalendarTextHourFont = .mCalendarTextHourFont.Clone
            mCalendarTextDayFont = .mCalendarTextDayFont.Clone
            mCalendarTextWeekFont = .mCalendarTextWeekFont.Clone
            mCalendarTextMonthFont = .mCalendarTextMonthFont.Clone
            mCalendarTextQuarterFont = .mCalendarTextQuarterFont.Clone
            mCalendarTextYearFont = .mCalendarTextYearFont.Clone

            mCalendarHideNoWorkDays = .mCalendarHideNoWorkDays
            mCalendarDaysDrawnPerMonth = .mCalendarDaysDrawnPerMonth
            ' Takes the list's Clone result rather than the source reference, so this instance
            ' does not hold the same list object as pPropertiesNew.
            mCalendarDefaultNoWorkDays = .mCalendarDefaultNoWorkDays.Clone

            mOnTaskMoveKeepDurationHours = .mOnTaskMoveKeepDurationHours
            mOnTaskMoveKeepSpanDays = .mOnTaskMoveKeepSpanDays

            mChartSnapsWorkdays = .mChartSnapsWorkdays

        End With

    End Sub

    ''' <summary>
    ''' Writes one record in the exact order Load reads it, ending with an Int32 marker. Returns
    ''' False without a message if the no-work-day list fails to save. Returns False with a message
    ''' box on any exception. Bytes already written before a failure stay in the stream.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean

        Try
            With pBF
                ' Load accepts only this type byte. Layout differences are keyed on the project
                ' file build number in Load, not on this byte, so a new field has to be appended
                ' here and guarded by build there.
                Const lRecordType As Byte = eRecordType.recPropertiesCalendar
                .Write(lRecordType)

                ' Paired with LoadString in Load; the name is the first field after the type byte.
                SaveString(pBF, mName)
                ' The three IDs are Long and go out as 8 bytes each, matching the three ReadInt64
                ' calls in Load.
                .Write(mID)
                .Write(mClonedFromID)
                .Write(mCalID)

                ' The list writes its own record here, between the IDs and the three Boolean
                ' flags, so Load must call colNoWorkDays.Load at the same point.
                If mCalendarDefaultNoWorkDays.Save(pBF) = False Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Properties - Invalid mCalendarDefaultNoWorkDays Record")

                    Return False
                End If

                .Write(mOnTaskMoveKeepDurationHours)
                .Write(mOnTaskMoveKeepSpanDays)

                .Write(mChartSnapsWorkdays)

                ' The eight fonts go in second-to-year order, which Load reads back
                ' unconditionally for every build.
                SaveFont(pBF, mCalendarTextSecondFont)
                SaveFont(pBF, mCalendarTextMinuteFont)
                SaveFont(pBF, mCalendarTextHourFont)
                SaveFont(pBF, mCalendarTextDayFont)
                SaveFont(pBF, mCalendarTextWeekFont)
                SaveFont(pBF, mCalendarTextMonthFont)
                SaveFont(pBF, mCalendarTextQuarterFont)
                SaveFont(pBF, mCalendarTextYearFont)

                ' Each color goes out as a 32-bit ARGB value, and Load reads the eight back with
                ' LoadColor only for builds 104 and later.
                .Write(mCalendarTextSecondFontColor.ToArgb)
                .Write(mCalendarTextMinuteFontColor.ToArgb)
                .Write(mCalendarTextHourFontColor.ToArgb)
                .Write(mCalendarTextDayFontColor.ToArgb)
                .Write(mCalendarTextWeekFontColor.ToArgb)
                .Write(mCalendarTextMonthFontColor.ToArgb)
                .Write(mCalendarTextQuarterFontColor.ToArgb)
                .Write(mCalendarTextYearFontColor.ToArgb)
                ' Load reads these two only when the file build is 121 or later, and otherwise
                ' substitutes False and 25.
                .Write(mCalendarHideNoWorkDays)
                .Write(mCalendarDaysDrawnPerMonth)

                ' The fill color's alpha already reflects the transparency, and both values are
                ' read back only for builds 139 and later.
                .Write(mCalendarFillColor.ToArgb)
                .Write(mCalendarFillTransparency)
                ' The end marker is an Int32, and Load checks it only for file builds 126 and
                ' later.
                Const lRecordEnd As Integer = eEndRecordType.recPropertiesCalendar
                .Write(lRecordEnd)
            End With

            Save = True

        Catch ex As Exception
            ' Unlike the list-save failure above, an exception here is reported to the user before
            ' returning False.
            MsgBox("Error Saving Calendar Properties:" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try
    End Function

    ''' <summary>
    ''' Reads one record written by Save. Returns False for an unknown type byte, a failed
    ''' no-work-days list, a bad end marker or any exception. Only the end-marker case shows a
    ''' message; the others log only when DebugLevel1 exceeds 2. Fields read before a failure stay
    ''' assigned, so a failed load can leave this instance partly updated.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Dim lRecordType As Byte
        Dim lRecordEnd As Integer
        With pBF
            Try

                ' A type byte other than recPropertiesCalendar returns False after only this one
                ' byte has been consumed.
                lRecordType = .ReadByte
                If lRecordType = eRecordType.recPropertiesCalendar Then

                    mName = LoadString(pBF)

                    mID = .ReadInt64
                    mClonedFromID = .ReadInt64
                    mCalID = .ReadInt64

                    ' A fresh list is created before loading, so entries from an earlier load or
                    ' from the constructor are not mixed in.
                    mCalendarDefaultNoWorkDays = New colNoWorkDays

                    If mCalendarDefaultNoWorkDays.Load(pProject, pBF) = False Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PropertiesCalendar - Invalid mCalendarDefaultNoWorkDays Record")
                        Return False
                    End If

                    mOnTaskMoveKeepDurationHours = .ReadBoolean
                    mOnTaskMoveKeepSpanDays = .ReadBoolean

                    mChartSnapsWorkdays = .ReadBoolean

                    ' The display fonts are present in every build, in the same second-to-year
                    ' order that Save writes them.
                    mCalendarTextSecondFont = LoadFont(pProject, pBF)
                    mCalendarTextMinuteFont = LoadFont(pProject, pBF)

                    mCalendarTextHourFont = LoadFont(pProject, pBF)
                    mCalendarTextDayFont = LoadFont(pProject, pBF)
                    mCalendarTextWeekFont = LoadFont(pProject, pBF)
                    mCalendarTextMonthFont = LoadFont(pProject, pBF)
                    mCalendarTextQuarterFont = LoadFont(pProject, pBF)
                    mCalendarTextYearFont = LoadFont(pProject, pBF)

                    ' Files with a build below 128 hold a lock flag, the changes flag and eight
                    ' print fonts between the display fonts and the colors. These are read even
                    ' though Save no longer writes them, so that later reads land on the right
                    ' bytes. mChangesNotSaved takes the stored value here.
                    If pProject.sLoadFileVersion.Build < 128 Then

                        tLockPrintToDisplaySettings = .ReadBoolean
                        mChangesNotSaved = .ReadBoolean

                        tPrintCalendarTextSecondFont = LoadFont(pProject, pBF)
                        tPrintCalendarTextMinuteFont = LoadFont(pProject, pBF)

                        tPrintCalendarTextHourFont = LoadFont(pProject, pBF)
                        tPrintCalendarTextDayFont = LoadFont(pProject, pBF)
                        tPrintCalendarTextWeekFont = LoadFont(pProject, pBF)
                        tPrintCalendarTextMonthFont = LoadFont(pProject, pBF)
                        tPrintCalendarTextQuarterFont = LoadFont(pProject, pBF)
                        tPrintCalendarTextYearFont = LoadFont(pProject, pBF)

                    End If

                    ' Colors exist only from build 104. A build-110 file yields sixteen colors
                    ' (display then print), a build-130 file yields eight, and a build-100 file
                    ' yields none, which leaves the colors set by the constructor.
                    If pProject.sLoadFileVersion.Build >= 104 Then

                        mCalendarTextSecondFontColor = LoadColor(pBF)
                        mCalendarTextMinuteFontColor = LoadColor(pBF)

                        mCalendarTextHourFontColor = LoadColor(pBF)
                        mCalendarTextDayFontColor = LoadColor(pBF)
                        mCalendarTextWeekFontColor = LoadColor(pBF)
                        mCalendarTextMonthFontColor = LoadColor(pBF)
                        mCalendarTextQuarterFontColor = LoadColor(pBF)
                        mCalendarTextYearFontColor = LoadColor(pBF)

                        If pProject.sLoadFileVersion.Build < 128 Then

                            tPrintCalendarTextSecondFontColor = LoadColor(pBF)
                            tPrintCalendarTextMinuteFontColor = LoadColor(pBF)

                            tPrintCalendarTextHourFontColor = LoadColor(pBF)
                            tPrintCalendarTextDayFontColor = LoadColor(pBF)
                            tPrintCalendarTextWeekFontColor = LoadColor(pBF)
                            tPrintCalendarTextMonthFontColor = LoadColor(pBF)
                            tPrintCalendarTextQuarterFontColor = LoadColor(pBF)
                            tPrintCalendarTextYearFontColor = LoadColor(pBF)

                        End If
                    End If
                    ' The fallback values match the field initializers, so older files behave as
                    ' if these settings had never been changed.
                    If pProject.sLoadFileVersion.Build >= 121 Then
                        mCalendarHideNoWorkDays = .ReadBoolean
                        mCalendarDaysDrawnPerMonth = .ReadInt32
                    Else
                        mCalendarHideNoWorkDays = False
                        mCalendarDaysDrawnPerMonth = 25
                    End If
                    ' Build 139 introduced the fill fields. The loaded color keeps the alpha it
                    ' was saved with, and the transparency is assigned directly without
                    ' recomputing that alpha.
                    If pProject.sLoadFileVersion.Build >= 139 Then
                        mCalendarFillColor = LoadColor(pBF)
                        mCalendarFillTransparency = .ReadInt32
                    Else
                        mCalendarFillColor = Color.White
                        ' This goes through the property setter, which recomputes alpha as 255
                        ' minus 255, so older files get a fully transparent white fill rather than
                        ' an opaque one.
                        Me.CalendarFillTransparency = 255
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PropertiesCalendar - Invalid Record")
                    Return False
                End If

                ' Files older than build 126 have no end marker, so reaching this point counts as
                ' success for them.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    lRecordEnd = .ReadInt32
                    If lRecordEnd = eEndRecordType.recPropertiesCalendar Then
                        Load = True
                    Else
                        ' A wrong marker means the fields above were read out of step with how the
                        ' file was written; they remain assigned even though False is returned.
                        MsgBox("Error Reading Calendar Properties Record")
                        Load = False
                    End If
                Else
                    Load = True
                End If

            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cPropertiesCalendar - " & ex.Message)
                Return False
            End Try
        End With
    End Function
    ''' <summary>
    ''' Seeds the display fields from My.Settings. Days per month, the no-work-day list, the
    ''' task-move flags and the IDs keep their field initializers, so the list starts empty and
    ''' mCalID starts at 1.
    ''' </summary>
    Public Sub New()

        Call LoadUserDefaultProperties()

    End Sub
    ''' <summary>
    ''' Field initializers run first, then the display fields are overwritten with references taken
    ''' from pDefaultProperties. Name, the IDs and days per month are not copied.
    ''' </summary>
    Public Sub New(ByVal pDefaultProperties As cPropertiesCalendar)
        Call LoadProperties(pDefaultProperties)
    End Sub
    ''' <summary>
    ''' This and the other setters below mark mChangesNotSaved unless noted otherwise; the getters
    ''' simply return the field.
    ''' </summary>
    Public Property CalendarHideNoWorkDays() As Boolean
        Get
            Return mCalendarHideNoWorkDays
        End Get
        Set(ByVal Value As Boolean)
            mCalendarHideNoWorkDays = Value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property CalendarDaysDrawnPerMonth() As Integer
        Get
            Return mCalendarDaysDrawnPerMonth
        End Get
        Set(ByVal Value As Integer)
            ' No range is enforced here, so any Integer, including zero or a negative number, is
            ' stored as given.
            mCalendarDaysDrawnPerMonth = Value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property CalendarTextSecondFontColor() As Color
        Get
            Return mCalendarTextSecondFontColor
        End Get
        Set(ByVal Value As Color)
            mCalendarTextSecondFontColor = Value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property CalendarTextMinuteFontColor() As Color
        Get
            Return mCalendarTextMinuteFontColor
        End Get
        Set(ByVal Value As Color)
            mCalendarTextMinuteFontColor = Value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property CalendarTextHourFontColor() As Color
        Get
            Return mCalendarTextHourFontColor
        End Get
        Set(ByVal Value As Color)
            mCalendarTextHourFontColor = Value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property CalendarTextDayFontColor() As Color
        Get
            Return mCalendarTextDayFontColor
        End Get
        Set(ByVal Value As Color)
            mCalendarTextDayFontColor = Value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property CalendarTextWeekFontColor() As Color
        Get
            Return mCalendarTextWeekFontColor
        End Get
        Set(ByVal Value As Color)
            mCalendarTextWeekFontColor = Value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property CalendarTextMonthFontColor() As Color
        Get
            Return mCalendarTextMonthFontColor
        End Get
        Set(ByVal Value As Color)
            mCalendarTextMonthFontColor = Value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property CalendarTextQuarterFontColor() As Color
        Get
            Return mCalendarTextQuarterFontColor
        End Get
        Set(ByVal Value As Color)
            mCalendarTextQuarterFontColor = Value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property CalendarTextYearFontColor() As Color
        Get
            Return mCalendarTextYearFontColor
        End Get
        Set(ByVal Value As Color)
            mCalendarTextYearFontColor = Value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property CalendarTextSecondFont() As System.Drawing.Font
        Get
            Return mCalendarTextSecondFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            ' Stores the caller's Font reference as-is, so disposing it elsewhere affects this
            ' setting; the same holds for the other font setters.
            mCalendarTextSecondFont = Value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property CalendarTextMinuteFont() As System.Drawing.Font
        Get
            Return mCalendarTextMinuteFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            mCalendarTextMinuteFont = Value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property CalendarTextHourFont() As System.Drawing.Font
        Get
            Return mCalendarTextHourFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            mCalendarTextHourFont = Value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property CalendarTextDayFont() As System.Drawing.Font
        Get
            Return mCalendarTextDayFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            mCalendarTextDayFont = Value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property CalendarTextWeekFont() As System.Drawing.Font
        Get
            Return mCalendarTextWeekFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            mCalendarTextWeekFont = Value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property CalendarTextMonthFont() As System.Drawing.Font
        Get
            Return mCalendarTextMonthFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            mCalendarTextMonthFont = Value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property CalendarTextQuarterFont() As System.Drawing.Font
        Get
            Return mCalendarTextQuarterFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            mCalendarTextQuarterFont = Value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property CalendarTextYearFont() As System.Drawing.Font
        Get
            Return mCalendarTextYearFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            mCalendarTextYearFont = Value
            mChangesNotSaved = True
        End Set
    End Property

    ''' <summary>
    ''' Unlike most setters, renaming does not raise mChangesNotSaved.
    ''' </summary>
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    ''' <summary>
    ''' The incoming alpha is discarded and replaced by 255 minus the current transparency; for
    ''' example, with a transparency of 100 any color is stored with alpha 155. This setter does not
    ''' mark a change.
    ''' </summary>
    Public Property CalendarFillColor() As Color
        Get
            Return mCalendarFillColor
        End Get
        Set(ByVal Value As Color)
            mCalendarFillColor = Color.FromArgb(255 - mCalendarFillTransparency, Value)
        End Set
    End Property
    ''' <summary>
    ''' Clamps the value to 0 through 255 and then rebuilds the fill alpha. For example, 300 becomes
    ''' 255 and gives alpha 0 (invisible), while -5 becomes 0 and gives alpha 255 (opaque). No
    ''' change flag is raised.
    ''' </summary>
    Public Property CalendarFillTransparency() As Integer
        Get
            Return mCalendarFillTransparency
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then value = 0
            If value > 255 Then value = 255
            mCalendarFillTransparency = value
            mCalendarFillColor = Color.FromArgb(255 - mCalendarFillTransparency, mCalendarFillColor)
        End Set
    End Property

    ''' <summary>
    ''' Stores the list reference rather than a copy, so edits made through the caller's reference
    ''' show up here.
    ''' </summary>
    Public Property CalendarDefaultNoWorkDays() As colNoWorkDays
        Get
            Return mCalendarDefaultNoWorkDays
        End Get
        Set(ByVal value As colNoWorkDays)
            mCalendarDefaultNoWorkDays = value
            mChangesNotSaved = True
        End Set
    End Property

    Public Property OnTaskMoveKeepDurationHours() As Boolean
        Get
            Return mOnTaskMoveKeepDurationHours
        End Get
        Set(ByVal Value As Boolean)
            mOnTaskMoveKeepDurationHours = Value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property OnTaskMoveKeepSpanDays() As Boolean
        Get
            Return mOnTaskMoveKeepSpanDays
        End Get
        Set(ByVal Value As Boolean)
            mOnTaskMoveKeepSpanDays = Value
            mChangesNotSaved = True
        End Set
    End Property
    Public Property ChartSnapsWorkdays() As Boolean
        Get
            Return mChartSnapsWorkdays
        End Get
        Set(ByVal Value As Boolean)
            mChartSnapsWorkdays = Value
            mChangesNotSaved = True
        End Set
    End Property
    ''' <summary>
    ''' Reads the fill, the sixteen font and color fields and the hide flag from My.Settings. The
    ''' fill color is taken with its stored alpha rather than recomputed from the transparency, and
    ''' mChangesNotSaved is not touched.
    ''' </summary>
    Public Sub LoadUserDefaultProperties()

        With My.Settings

            mCalendarFillColor = .CalendarFillColor
            mCalendarFillTransparency = .CalendarFillTransparency

            mCalendarTextSecondFont = .CalendarTextSecondFont
            mCalendarTextMinuteFont = .CalendarTextMinuteFont
            mCalendarTextHourFont = .CalendarTextHourFont
            mCalendarTextDayFont = .CalendarTextDayFont
            mCalendarTextWeekFont = .CalendarTextWeekFont
            mCalendarTextMonthFont = .CalendarTextMonthFont
            mCalendarTextQuarterFont = .CalendarTextQuarterFont
            mCalendarTextYearFont = .CalendarTextYearFont

            mCalendarTextSecondFontColor = .CalendarTextSecondFontColor
            mCalendarTextMinuteFontColor = .CalendarTextMinuteFontColor
            mCalendarTextHourFontColor = .CalendarTextHourFontColor
            mCalendarTextDayFontColor = .CalendarTextDayFontColor
            mCalendarTextWeekFontColor = .CalendarTextWeekFontColor
            mCalendarTextMonthFontColor = .CalendarTextMonthFontColor
            mCalendarTextQuarterFontColor = .CalendarTextQuarterFontColor
            mCalendarTextYearFontColor = .CalendarTextYearFontColor

            mCalendarHideNoWorkDays = .CalendarHideNoWorkDays

        End With

    End Sub
    ''' <summary>
    ''' Writes back the same set of fields that LoadUserDefaultProperties reads. It does not call
    ''' My.Settings.Save, so this only updates the in-memory settings object.
    ''' </summary>
    Public Sub SaveUserDefaultSettings()

        With My.Settings

            .CalendarFillColor = mCalendarFillColor
            .CalendarFillTransparency = mCalendarFillTransparency

            .CalendarTextSecondFont = mCalendarTextSecondFont
            .CalendarTextMinuteFont = mCalendarTextMinuteFont

            .CalendarTextHourFont = mCalendarTextHourFont
            .CalendarTextDayFont = mCalendarTextDayFont
            .CalendarTextWeekFont = mCalendarTextWeekFont
            .CalendarTextMonthFont = mCalendarTextMonthFont
            .CalendarTextQuarterFont = mCalendarTextQuarterFont
            .CalendarTextYearFont = mCalendarTextYearFont
            .CalendarTextSecondFontColor = mCalendarTextSecondFontColor
            .CalendarTextMinuteFontColor = mCalendarTextMinuteFontColor
            .CalendarTextHourFontColor = mCalendarTextHourFontColor
            .CalendarTextDayFontColor = mCalendarTextDayFontColor
            .CalendarTextWeekFontColor = mCalendarTextWeekFontColor
            .CalendarTextMonthFontColor = mCalendarTextMonthFontColor
            .CalendarTextQuarterFontColor = mCalendarTextQuarterFontColor
            .CalendarTextYearFontColor = mCalendarTextYearFontColor

            .CalendarHideNoWorkDays = mCalendarHideNoWorkDays

        End With
    End Sub

    ''' <summary>
    ''' Forwards directly to LoadDisplayProperties, which holds the whole copy.
    ''' </summary>
    Public Sub LoadProperties(ByVal pCalendarProperties As cPropertiesCalendar)

        Call LoadDisplayProperties(pCalendarProperties)

    End Sub

    ''' <summary>
    ''' Copies the display fields, the no-work-day list and the behavior flags, mostly through the
    ''' source's public getters. Fonts and the list are shared by reference, not cloned as in
    ''' SetPropertiesEqual, so both instances then hold the same objects. Name, the IDs and days per
    ''' month are not copied, and no change is flagged.
    ''' </summary>
    Public Sub LoadDisplayProperties(ByVal pCalendarProperties As cPropertiesCalendar)

        With pCalendarProperties

            ' The fill color is copied with the alpha it already carries, so the fill setter's
            ' recomputation is bypassed here.
            mCalendarFillColor = .CalendarFillColor
            mCalendarFillTransparency = .CalendarFillTransparency

            mCalendarTextSecondFontColor = .CalendarTextSecondFontColor
            mCalendarTextMinuteFontColor = .CalendarTextMinuteFontColor
            mCalendarTextHourFontColor = .CalendarTextHourFontColor
            mCalendarTextDayFontColor = .CalendarTextDayFontColor
            mCalendarTextWeekFontColor = .CalendarTextWeekFontColor
            mCalendarTextMonthFontColor = .CalendarTextMonthFontColor
            mCalendarTextQuarterFontColor = .CalendarTextQuarterFontColor
            mCalendarTextYearFontColor = .CalendarTextYearFontColor

            mCalendarTextSecondFont = .CalendarTextSecondFont
            mCalendarTextMinuteFont = .CalendarTextMinuteFont
            mCalendarTextHourFont = .CalendarTextHourFont
            mCalendarTextDayFont = .CalendarTextDayFont
            mCalendarTextWeekFont = .CalendarTextWeekFont
            mCalendarTextMonthFont = .CalendarTextMonthFont
            mCalendarTextQuarterFont = .CalendarTextQuarterFont
            mCalendarTextYearFont = .CalendarTextYearFont

            ' From here on both instances point to one list, so adding or removing a no-work day
            ' through either one is seen by the other.
            mCalendarDefaultNoWorkDays = .CalendarDefaultNoWorkDays

            mOnTaskMoveKeepDurationHours = .OnTaskMoveKeepDurationHours
            mOnTaskMoveKeepSpanDays = .OnTaskMoveKeepSpanDays

            mChartSnapsWorkdays = .ChartSnapsWorkdays

            ' Reads the source's field directly rather than the CalendarHideNoWorkDays property;
            ' the value is the same either way.
            mCalendarHideNoWorkDays = .mCalendarHideNoWorkDays


        End With

    End Sub
    ''' <summary>
    ''' This setter is the only shown way to clear the flag, since neither Save nor Load with a
    ''' current-build file resets it.
    ''' </summary>
    Public Property ChangesNotSaved() As Boolean
        Get
            Return mChangesNotSaved
        End Get
        Set(ByVal value As Boolean)
            mChangesNotSaved = value
        End Set
    End Property

End Class
