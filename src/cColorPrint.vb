' Holds the colour scheme for printing a chart and fills it from a binary project file. Load reads
' a record-type byte, then every colour through LoadColor and each transparency or hatch style as
' an Int32, in one fixed sequence. For newer files it then reads a closing end marker. The read
' order is the file layout, so it must match whatever writes this record. Any field after a
' misplaced or missing read receives the wrong bytes.
Option Strict Off
Option Explicit On

''' <summary>
''' Marked serializable, so .NET binary serialization copies every private field below as it stands.
''' </summary>
<Serializable()> Public Class cColorPrint
    Private mBlackAndWhite As Boolean
    Private mBandLineBackground As Color
    ''' <summary>
    ''' Each transparency is stored as a raw Int32 read straight after its colour, and Load applies
    ''' no range check to it.
    ''' </summary>
    Private mBandLineBackgroundTransparency As Integer
    Private mBandSummary As Color
    Private mBandSummaryTransparency As Integer
    Private mTaskTextFontColor As Color
    Private mTaskLine As Color
    Private mTaskFill As Color
    Private mTaskComplete As Color
    Private mTaskSummary As Color
    Private mMileStoneBorderLine As Color
    Private mMileStoneFill As Color
    Private mCriticalPath As Color
    Private mNoPredecessors As Color
    Private mProgress As Color
    Private mProgressHatchStyle As Drawing2D.HatchStyle
    Private mProgressHatchForeground As Color
    Private mProgressHatchBackground As Color
    Private mConstrained As Color
    Private mFrozen As Color
    Private mMoveImpactedTasks As Color
    Private mSelectedTask As Color
    Private mPredecessor As Color
    Private mSuccessor As Color
    Private mTaskNoWorkColor As Color
    Private mSelectedTaskTransparency As Integer
    Private mProgressTransparency As Integer
    Private mPredecessorTransparency As Integer
    Private mSuccessorTransparency As Integer
    Private mNoPredecessorsTransparency As Integer
    Private mCriticalPathTransparency As Integer
    Private mMoveImpactedTransparency As Integer
    Private mFrozenTransparency As Integer
    Private mMileStoneFillTransparency As Integer

    Private mLinkLine As Color
    Private mSelectedLink As Color

    Private mMarkerLineBorderColor As Color
    Private mMarkerLineFillColor As Color

    Private mHorzStripeDark As Color
    Private mHorzStripeLight As Color
    Private mHoliday As Color
    Private mHiddenWorkDay As Color
    Private mNoWorkDay As Color
    Private mNoWorkVerticalHatchColor As Color
    Private mNoWorkVerticalHatchStyle As Drawing2D.HatchStyle
    Private mNoWorkVerticalHatchForeground As Color
    Private mNoWorkVerticalHatchBackground As Color
    ' Calendar Text Color for the Top and Bottom displays
    Private mCalendarTextSecondFontColor As Color
    Private mCalendarTextMinuteFontColor As Color
    Private mCalendarTextHourFontColor As Color
    Private mCalendarTextDayFontColor As Color
    Private mCalendarTextWeekFontColor As Color
    Private mCalendarTextMonthFontColor As Color
    Private mCalendarTextQuarterFontColor As Color
    Private mCalendarTextYearFontColor As Color

    'Calendar Lines for the Top and Bottom Displays

    Private mSecondLine As Color
    Private mMinuteLine As Color
    Private mHourlyLine As Color
    Private mDailyLine As Color
    Private mWeeklyLine As Color
    Private mMonthlyLine As Color
    Private mQuarterlyLine As Color
    Private mYearlyLine As Color

    Private mChartHiddenNoteFontColor As Color
    Private mChartNoteFontColor As Color
    Private mChartNoteBackColor As Color
    Private mChartNoteBorderColor As Color

    Private mBandNoteFontColor As Color
    Private mBandNoteBackColor As Color
    Private mBandNoteBorderColor As Color

    Private mTaskNoteFontColor As Color
    Private mTaskNoteBackColor As Color
    Private mTaskNoteBorderColor As Color

    ''' <summary>
    ''' Returns True on success. Returns False on a wrong record type, on any exception, or on a
    ''' mismatched end marker. Fields assigned before a failure keep their newly read values, so a
    ''' failed load can leave a mix of old and new colours.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As IO.BinaryReader) As Boolean

        With pBF
            Try
                Dim lRecordType As Byte
                Dim mMsg As String
                Dim lEndRecord As Integer

                ' The first byte must equal recPrintColor. If it does not, only that byte has been
                ' consumed when False is returned.
                lRecordType = .ReadByte
                If lRecordType <> eRecordType.recPrintColor Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Colors - Invalid Record")
                    Return False
                End If
                ' From here on, the sequence of reads defines the record layout. Swapping two
                ' lines, or changing a colour to carry a transparency, shifts every later value.
                mBandLineBackground = LoadColor(pBF)
                mBandLineBackgroundTransparency = .ReadInt32

                mBandSummary = LoadColor(pBF)
                mBandSummaryTransparency = .ReadInt32

                mTaskFill = LoadColor(pBF)
                mTaskLine = LoadColor(pBF)
                mTaskComplete = LoadColor(pBF)
                mTaskSummary = LoadColor(pBF)

                mPredecessor = LoadColor(pBF)
                mPredecessorTransparency = .ReadInt32

                mSuccessor = LoadColor(pBF)
                mSuccessorTransparency = .ReadInt32

                mFrozen = LoadColor(pBF)
                mFrozenTransparency = .ReadInt32

                mNoPredecessors = LoadColor(pBF)
                mNoPredecessorsTransparency = .ReadInt32

                mMoveImpactedTasks = LoadColor(pBF)
                mMoveImpactedTransparency = .ReadInt32

                mProgress = LoadColor(pBF)
                mProgressTransparency = .ReadInt32

                ' Option Strict Off lets this Int32 convert implicitly to the HatchStyle enum, and
                ' nothing checks that the number is a defined style.
                mProgressHatchStyle = .ReadInt32
                mProgressHatchForeground = LoadColor(pBF)
                mProgressHatchBackground = LoadColor(pBF)

                mMileStoneBorderLine = LoadColor(pBF)
                mMileStoneFill = LoadColor(pBF)
                mMileStoneFillTransparency = .ReadInt32

                mCriticalPath = LoadColor(pBF)
                mCriticalPathTransparency = .ReadInt32

                mConstrained = LoadColor(pBF)
                mSelectedTask = LoadColor(pBF)
                mSelectedTaskTransparency = .ReadInt32
                ' This colour has no transparency of its own in the file, unlike most of the
                ' task-state colours above.
                mTaskNoWorkColor = LoadColor(pBF)
                mLinkLine = LoadColor(pBF)
                mSelectedLink = LoadColor(pBF)

                mHorzStripeDark = LoadColor(pBF)
                mHorzStripeLight = LoadColor(pBF)
                mMarkerLineBorderColor = LoadColor(pBF)
                mMarkerLineFillColor = LoadColor(pBF)

                mHoliday = LoadColor(pBF)
                mNoWorkDay = LoadColor(pBF)
                mHiddenWorkDay = LoadColor(pBF)

                mNoWorkVerticalHatchColor = LoadColor(pBF)
                ' The hatch style is read between the hatch colour and its foreground and
                ' background, and it uses the same implicit enum conversion as the progress hatch.
                mNoWorkVerticalHatchStyle = .ReadInt32
                mNoWorkVerticalHatchForeground = LoadColor(pBF)
                mNoWorkVerticalHatchBackground = LoadColor(pBF)
                ' Grid-line colours run from the finest unit (second) to the coarsest (year), and
                ' the calendar text colours that follow use the same order.
                mSecondLine = LoadColor(pBF)
                mMinuteLine = LoadColor(pBF)
                mHourlyLine = LoadColor(pBF)
                mDailyLine = LoadColor(pBF)
                mWeeklyLine = LoadColor(pBF)
                mMonthlyLine = LoadColor(pBF)
                mQuarterlyLine = LoadColor(pBF)
                mYearlyLine = LoadColor(pBF)
                mCalendarTextSecondFontColor = LoadColor(pBF)
                mCalendarTextMinuteFontColor = LoadColor(pBF)
                mCalendarTextHourFontColor = LoadColor(pBF)
                mCalendarTextDayFontColor = LoadColor(pBF)
                mCalendarTextWeekFontColor = LoadColor(pBF)
                mCalendarTextMonthFontColor = LoadColor(pBF)
                mCalendarTextQuarterFontColor = LoadColor(pBF)
                mCalendarTextYearFontColor = LoadColor(pBF)
                ' The task text colour comes after the calendar text colours in the file, even
                ' though its field is declared near the top of the class.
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

                ' Only a heading is logged here, not the loaded values.
                If DebugLevel1 > 2 Then
                    mMsg = "Loaded Colors:"
                    LogMessage(LogFileName, mMsg)
                End If

                ' The end marker exists only in files whose load version Build is 126 or higher.
                ' For example, Build 125 returns True straight after the last note colour, while
                ' Build 126 reads one more Int32 and checks it.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    lEndRecord = .ReadInt32
                    If lEndRecord = eEndRecordType.recPrintColor Then
                        Return True
                    Else
                        ' A wrong marker is reported to the user here instead of being logged, and
                        ' the marker's four bytes have already been consumed.
                        MsgBox("Error Reading Print Color Record")
                        Return False
                    End If
                Else
                    Return True
                End If

            Catch ex As Exception
                ' A truncated stream makes a read throw, for example EndOfStreamException, and so
                ' does any exception raised by LoadColor. Each case ends here as False, and the
                ' message is logged only above debug level 2.
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cChartColor - " & ex.Message)
                Return False
            End Try
        End With

    End Function


End Class
