' Holds a work calendar: its name, a local ID, a GUID and reference ID, holiday and no-work-day
' collections, working-time totals and sequential-calendar flags. Save and Load write and read one
' calendar record in a fixed field order, framed by a start byte and an end integer marker. The
' holiday and no-work-day collections write and read their own sub-records in the middle of that
' stream. Work days per week is not stored but recomputed from the no-work-day collection via
' SetWorkDaysPerWeek, which ResetCollectionsAfterLoad calls.
Imports System.IO

<Serializable()> Public Class cCalendar
    'user editable
    Private mName As String
    Private mID As Integer 'pk local version
    Private mGUID As Guid 'pk on file
    Private mReferenceID As Integer

    'calendar contents
    Private mHolidays As colHolidays
    ''' <summary>
    ''' Stored on file as a tick count, so its full TimeSpan precision survives a save and load.
    ''' </summary>
    Private mTimeWorking As TimeSpan  'derived (in case days per week used as basis for work)
    Private mTotalWorkHours As Double
    Private mTotalWorkDays As Long
    Private mWorkDaysPerWeek As Integer
    Private mNoWorkDays As colNoWorkDays
    Private mIsDefaultCalendar As Boolean
    ''' <summary>
    ''' Set only by Load, either from the record itself or from the project's file version; it
    ''' decides whether the end marker is read.
    ''' </summary>
    Private mDalreliaVersionNumber As Version

    Public Function Clone() As cCalendar
        Dim mclone As cCalendar
        ' The copy gets ID 0 and a cloned name, and passes both collections through the
        ' constructor, which stores their Clone results instead of the instances given.
        mclone = New cCalendar(0, CStr(Me.mName.Clone), Me.mHolidays, mNoWorkDays)
        With mclone
            ' Overwrites the fresh GUID made by the constructor, so the copy keeps the source's
            ' global identity; ReferenceID, CalZIndex and the loaded version number are not
            ' carried over.
            .mGUID = Me.mGUID
            .mTimeWorking = Me.mTimeWorking
            .mTotalWorkHours = Me.mTotalWorkHours
            .mTotalWorkDays = Me.mTotalWorkDays
            .mWorkDaysPerWeek = Me.mWorkDaysPerWeek
            .mIsDefaultCalendar = False 'need to force a choice
            .mCalendarSequential = Me.mCalendarSequential
            .mCalendarSeqDay = Me.mCalendarSeqDay
            .mCalendarSeqWeek = Me.mCalendarSeqWeek
            .mCalendarSeqMonth = Me.mCalendarSeqMonth
            .mCalendarSeqQtr = Me.mCalendarSeqQtr
            .mCalendarSeqYear = Me.mCalendarSeqYear
            .mCalendarSeqFirstDayOfWeek = Me.mCalendarSeqFirstDayOfWeek
        End With
        Return mclone
    End Function
    Public Sub New() 'New blank calendar 
        ' Holidays is left unset here, and Save calls into it, so it must be assigned before
        ' saving.
        mNoWorkDays = New colNoWorkDays
        gID = Guid.NewGuid()
    End Sub
    Public Sub New(ByVal pID As Integer, ByVal pName As String, ByVal pHolidays As colHolidays, ByVal pNoWorkDays As colNoWorkDays)
        mID = pID
        gID = Guid.NewGuid()
        mName = pName
        ' Clone is called on both arguments, so neither collection may be Nothing.
        mHolidays = pHolidays.Clone 'copy
        mNoWorkDays = pNoWorkDays.Clone 'copy
    End Sub
    Public Property Name As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property
    Public Property ID As Integer
        Get
            Return mID
        End Get
        Set(ByVal value As Integer)
            mID = value
        End Set
    End Property
    Public Property CalZIndex As Integer
        Get
            Return mCalZIndex
        End Get
        Set(ByVal value As Integer)
            mCalZIndex = value
        End Set
    End Property
    Public Property gID As Guid
        Get
            Return mGUID
        End Get
        Set(ByVal value As Guid)
            mGUID = value
        End Set
    End Property
    ''' <summary>
    ''' The GUID as text in the default hyphenated 36-character form.
    ''' </summary>
    Public ReadOnly Property globalID As String
        Get
            Return mGUID.ToString
        End Get
    End Property
    Public Property Holidays As colHolidays
        Get
            Return mHolidays
        End Get
        Set(ByVal value As colHolidays)
            mHolidays = value
        End Set
    End Property
    Public Property ReferenceID As Integer
        Get
            Return mReferenceID
        End Get
        Set(ByVal value As Integer)
            mReferenceID = value
        End Set
    End Property
    Private mCalZIndex As Integer

    Private mCalendarSequential As Boolean = False
    Private mCalendarSeqDay As Boolean = True
    Private mCalendarSeqWeek As Boolean = True
    Private mCalendarSeqMonth As Boolean = False
    Private mCalendarSeqQtr As Boolean = False
    Private mCalendarSeqYear As Boolean = False
    Private mCalendarSeqFirstDayOfWeek As Integer = 1

    Public Property CalendarSequential As Boolean
        Get
            Return mCalendarSequential
        End Get
        Set(ByVal value As Boolean)
            mCalendarSequential = value
        End Set
    End Property
    Public Property CalendarSeqDay As Boolean
        Get
            Return mCalendarSeqDay
        End Get
        Set(ByVal value As Boolean)
            mCalendarSeqDay = value
        End Set
    End Property
    Public Property CalendarSeqWeek As Boolean
        Get
            Return mCalendarSeqWeek
        End Get
        Set(ByVal value As Boolean)
            mCalendarSeqWeek = value
        End Set
    End Property
    Public Property CalendarSeqMonth As Boolean
        Get
            Return mCalendarSeqMonth
        End Get
        Set(ByVal value As Boolean)
            mCalendarSeqMonth = value
        End Set
    End Property
    Public Property CalendarSeqQtr As Boolean
        Get
            Return mCalendarSeqQtr
        End Get
        Set(ByVal value As Boolean)
            mCalendarSeqQtr = value
        End Set
    End Property
    Public Property CalendarSeqYear As Boolean
        Get
            Return mCalendarSeqYear
        End Get
        Set(ByVal value As Boolean)
            mCalendarSeqYear = value
        End Set
    End Property
    Public Property CalendarSeqFirstDayOfWeek As Integer
        Get
            Return mCalendarSeqFirstDayOfWeek
        End Get
        Set(ByVal value As Integer)
            mCalendarSeqFirstDayOfWeek = value
        End Set
    End Property

    Public Property TimeWorking As TimeSpan
        Get
            Return mTimeWorking
        End Get
        Set(ByVal value As TimeSpan)
            mTimeWorking = value
        End Set
    End Property
    Public Property TotalWorkHours As Double
        Get
            Return mTotalWorkHours
        End Get
        Set(ByVal value As Double)
            mTotalWorkHours = value
        End Set
    End Property
    Public Property TotalWorkDays As Long
        Get
            Return mTotalWorkDays
        End Get
        Set(ByVal value As Long)
            mTotalWorkDays = value
        End Set
    End Property
    ''' <summary>
    ''' Read-only and never serialized; it holds whatever the last SetWorkDaysPerWeek call computed,
    ''' and is 0 until then.
    ''' </summary>
    Public ReadOnly Property WorkDaysPerWeek As Integer
        Get
            Return mWorkDaysPerWeek
        End Get
    End Property
    ''' <summary>
    ''' Call after NoWorkDays changes or after a load, otherwise WorkDaysPerWeek keeps its old
    ''' value.
    ''' </summary>
    Public Sub SetWorkDaysPerWeek()
        mWorkDaysPerWeek = mNoWorkDays.SetWorkDaysPerWeek
    End Sub
    Public Property NoWorkDays As colNoWorkDays
        Get
            Return mNoWorkDays
        End Get
        Set(ByVal value As colNoWorkDays)
            mNoWorkDays = value
        End Set
    End Property
    Public Property IsDefaultCalendar As Boolean
        Get
            Return mIsDefaultCalendar
        End Get
        Set(ByVal value As Boolean)
            mIsDefaultCalendar = value
        End Set
    End Property

    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        Try
            With pBF
                'marker for calendar record
                .Write(CByte(eRecordType.recCalendar)) 'decimal 64=40 Hex

                ' Written with no project, which matches the branch in Load that reads the version
                ' from the stream when no project is given.
                SaveVersionNumber(pBF, Nothing)
                SaveString(pBF, mName)
                .Write(mID) 'NB local id only- GUID is PK
                ' Always 16 bytes, which Load reads back with ReadBytes(16).
                .Write(mGUID.ToByteArray)
                .Write(mReferenceID)
                ' A failed sub-record ends the save at once, leaving a partial calendar record
                ' with no end marker in the stream.
                If Not mHolidays.Save(pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Calendar: " & CStr(mID) & " - Invalid Holidays Record")
                    Return False
                End If

                ' Written as an Int64 so Load can rebuild the TimeSpan with New TimeSpan(ticks).
                Dim lTicks As Long = mTimeWorking.Ticks
                .Write(lTicks)
                .Write(mTotalWorkHours)
                ' TotalWorkDays is a Long, so this writes eight bytes, matched by ReadInt64 in
                ' Load.
                .Write(mTotalWorkDays)
                If Not mNoWorkDays.Save(pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Calendar:" & CStr(mID) & " - Invalid No Work Days Record")
                    Return False
                End If
                .Write(mIsDefaultCalendar)
                .Write(mCalendarSequential)
                .Write(mCalendarSeqDay)
                .Write(mCalendarSeqWeek)
                .Write(mCalendarSeqMonth)
                .Write(mCalendarSeqQtr)
                .Write(mCalendarSeqYear)
                .Write(mCalendarSeqFirstDayOfWeek)
                ' Written as an Int32; Load compares it against the same enum value to confirm the
                ' record ended where expected.
                .Write(CInt(eEndRecordType.recCalendar))
            End With

            Return True
        Catch ex As Exception
            MsgBox("Error Saving Calendar:" & mID.ToString & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        End Try

    End Function
    ''' <summary>
    ''' Reads one record written by Save, in the same order. The record carries its own version
    ''' (from build 132 on), and the end marker is read only when that version is build 126 or
    ''' later. Returns False on a wrong marker, a failed holiday or no-work-day record, a wrong end
    ''' marker or any read error.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Dim lByte As Byte
        Dim lEnd As Integer
        Try
            With pBF
                lByte = .ReadByte
                ' A mismatch here means the stream is not positioned at a calendar record, so
                ' nothing else is read.
                If lByte <> eRecordType.recCalendar Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Calendar - Invalid Record")
                    Return False
                End If

                ' Example: a project file of build 130 has a version inside each calendar record
                ' and it is read here; at build 120 nothing is read and the project's version is
                ' used instead.
                If pProject Is Nothing Then
                    mDalreliaVersionNumber = LoadVersionNumber(pBF)
                ElseIf pProject.sLoadFileVersion.Build >= 132 Then
                    mDalreliaVersionNumber = LoadVersionNumber(pBF)
                Else
                    mDalreliaVersionNumber = pProject.sLoadFileVersion
                End If

                mName = LoadString(pBF)
                mID = .ReadInt32
                ' The 16 bytes written by ToByteArray in Save rebuild the same GUID.
                mGUID = New Guid(.ReadBytes(16))
                mReferenceID = .ReadInt32

                ' Fresh collections are created before loading, so any earlier contents are
                ' replaced and not merged.
                mHolidays = New colHolidays
                If Not mHolidays.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Calendar: " & CStr(mID) & " - Invalid Holidays Record")
                    Return False
                End If

                ' Rebuilds the TimeSpan from the tick count written by Save.
                mTimeWorking = New TimeSpan(.ReadInt64)
                mTotalWorkHours = .ReadDouble
                mTotalWorkDays = .ReadInt64

                mNoWorkDays = New colNoWorkDays
                If Not mNoWorkDays.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Calendar: " & CStr(mID) & " - Invalid No Work Days Record")
                    Return False
                End If
                ' These reads must stay in the same order as the writes in Save; reordering either
                ' side shifts every later field.
                mIsDefaultCalendar = .ReadBoolean
                mCalendarSequential = .ReadBoolean
                mCalendarSeqDay = .ReadBoolean
                mCalendarSeqWeek = .ReadBoolean
                mCalendarSeqMonth = .ReadBoolean
                mCalendarSeqQtr = .ReadBoolean
                mCalendarSeqYear = .ReadBoolean
                mCalendarSeqFirstDayOfWeek = .ReadInt32

                ' Example: with a version of build 126 or later the Int32 end marker is read and
                ' checked; at build 120 the record ends after the first-day-of-week value.
                If mDalreliaVersionNumber.Build >= 126 Then
                    lEnd = .ReadInt32
                    If lEnd <> eEndRecordType.recCalendar Then
                        ' A wrong end marker shows a message box, unlike the other failures here,
                        ' which are only logged.
                        MsgBox("Error Reading Calendar Record")
                        Return False
                    End If
                End If
            End With
            Return True
        Catch ex As Exception
            ' Read errors such as running past the end of the stream are logged only when
            ' DebugLevel1 is above 2, and the result is False.
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cCalendar - " & ex.Message)
            Return False
        End Try
    End Function
    Public Sub ResetCollectionsAfterLoad()
        ' Needed after Load because the work-days-per-week value is not in the record and would
        ' otherwise stay 0.
        SetWorkDaysPerWeek() 'not serialised
    End Sub
    Public Overrides Function ToString() As String
        ' The ID is padded to at least three digits and followed by a colon, so ID 7 named
        ' Standard gives "007:Standard" and ID 1234 gives "1234:Standard".
        Return Format(mID, "000:") & mName
    End Function

End Class
