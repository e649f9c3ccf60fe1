' Holds three calendar setting types for the binary project file: which weekdays and holidays are
' hidden, single holidays, and named no-work days. Each Save writes a one-byte record-type header,
' the fields in a fixed order, then an end-of-record marker. Each Load reads them back in the same
' order and rejects a stream whose header byte is wrong. The end marker is checked only when the
' version being loaded has a build of 126 or later, so records without it still load. Load reports
' failure by returning False. The Clone methods copy content but leave the copy with ID 0,
' pointing back to its source.
Option Explicit On
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports Dalrelia.ModCDSupport
Imports Dalrelia.DalreliaGeneral

''' <summary>
''' Eight flags, one per weekday plus one for holidays; all start False, so a new instance hides
''' nothing until it is set or loaded.
''' </summary>
<Serializable()> Public Class cHiddenDays
    Private mSunday As Boolean = False
    Private mMonday As Boolean = False
    Private mTuesday As Boolean = False
    Private mWednesday As Boolean = False
    Private mThursday As Boolean = False
    Private mFriday As Boolean = False
    Private mSaturday As Boolean = False
    Private mHolidays As Boolean = False
    ''' <summary>
    ''' Returns False and shows a message box if the writer throws; on success the record is the
    ''' header byte, eight one-byte Booleans and the end marker.
    ''' </summary>
    Public Function Save(ByVal pBF As IO.BinaryWriter) As Boolean
        Try
            With pBF
                ' The header is narrowed to a byte because Load reads it with ReadByte; the flags
                ' follow in Sunday-to-Saturday order, then holidays.
                .Write(CByte(eCD_recordType.HiddenDays))
                .Write(mSunday)
                .Write(mMonday)
                .Write(mTuesday)
                .Write(mWednesday)
                .Write(mThursday)
                .Write(mFriday)
                .Write(mSaturday)
                .Write(mHolidays)
                ' The end marker is written without the byte conversion, and Load reads it back
                ' with ReadInt32, so the two must stay matched if either side changes.
                .Write(eCD_recordType.HiddenDaysEnd)
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Hidden-Days:" & vbCr & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' pProject supplies the version being loaded and must not be Nothing, since its version is
    ''' read after the flags. The header byte is consumed even when it does not match. A read error
    ''' may leave some flags already overwritten, and the method then returns False; only an
    ''' end-marker mismatch shows a message box.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As IO.BinaryReader) As Boolean
        With pBF
            Try
                Dim lHeaderByte As Byte = .ReadByte

                If lHeaderByte = eCD_recordType.HiddenDays Then
                    ' The order must mirror Save exactly; swapping two lines here would silently
                    ' swap the days.
                    mSunday = .ReadBoolean
                    mMonday = .ReadBoolean
                    mTuesday = .ReadBoolean
                    mWednesday = .ReadBoolean
                    mThursday = .ReadBoolean
                    mFriday = .ReadBoolean
                    mSaturday = .ReadBoolean
                    mHolidays = .ReadBoolean
                    ' Prints the eight flags as True/False words run together, in SMTWTFSH order.
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Loaded HiddenDays(SMTWTFSH):" & mSunday.ToString & mMonday.ToString & mTuesday.ToString & mWednesday.ToString & mThursday.ToString & mFriday.ToString & mSaturday.ToString & mHolidays.ToString)

                    ' For files below build 126 no end marker is read, so none is expected after
                    ' the flags in those files.
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        Dim lEndRecord As Integer = .ReadInt32
                        If lEndRecord = eCD_recordType.HiddenDaysEnd Then
                            'Hidden-Days Loaded OK
                        Else
                            MsgBox("Error Reading Hidden Days Record")
                            Return False
                        End If
                    End If

                    Return True
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load HiddenDays - Invalid Record")
                    Return False
                End If
            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cHiddenDays - " & ex.Message)
                Return False
            End Try
        End With
    End Function

    Public Property Holidays() As Boolean
        Get
            Return mHolidays
        End Get
        Set(ByVal Value As Boolean)
            mHolidays = Value
        End Set
    End Property
    Public Property Saturday() As Boolean
        Get
            Return mSaturday
        End Get
        Set(ByVal Value As Boolean)
            mSaturday = Value
        End Set
    End Property
    Public Property Friday() As Boolean
        Get
            Return mFriday
        End Get
        Set(ByVal Value As Boolean)
            mFriday = Value
        End Set
    End Property
    Public Property Thursday() As Boolean
        Get
            Return mThursday
        End Get
        Set(ByVal Value As Boolean)
            mThursday = Value
        End Set
    End Property
    Public Property Wednesday() As Boolean
        Get
            Return mWednesday
        End Get
        Set(ByVal Value As Boolean)
            mWednesday = Value
        End Set
    End Property
    Public Property Tuesday() As Boolean
        Get
            Return mTuesday
        End Get
        Set(ByVal Value As Boolean)
            mTuesday = Value
        End Set
    End Property
    Public Property Monday() As Boolean
        Get
            Return mMonday
        End Get
        Set(ByVal Value As Boolean)
            mMonday = Value
        End Set
    End Property
    Public Property Sunday() As Boolean
        Get
            Return mSunday
        End Get
        Set(ByVal Value As Boolean)
            mSunday = Value
        End Set
    End Property
End Class
''' <summary>
''' A single holiday date with a name and a work-day flag, plus the program version it carries and
''' the ID of the holiday it was cloned from.
''' </summary>
<Serializable()> Public Class cHoliday

#Region " Properties "

    Private mID As Long = 0
    Private mClonedFromID As Long = 0
    Private mHolidayDate As Date
    Private mName As String
    Private mWorkDay As Boolean
    ''' <summary>
    ''' Starts as the running application version; Load replaces it and Clone copies it.
    ''' </summary>
    Private mDalreliaVersionNumber As Version = My.Application.Info.Version

#End Region

#Region "Saving and Loading"
    ''' <summary>
    ''' The record layout is header byte, 64-bit ID, version, 64-bit cloned-from ID, the date as a
    ''' 64-bit ToBinary value, name, work-day flag and end marker; Load must read the fields in that
    ''' order.
    ''' </summary>
    Public Function Save(ByVal pBF As IO.BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eCD_recordType.Holiday))
                .Write(mID)
                ' Always writes the running version, not mDalreliaVersionNumber, so a resave stamps
                ' the holiday with the current version.
                MainModule.SaveVersionNumber(pBF, My.Application.Info.Version)

                .Write(mClonedFromID)
                .Write(mHolidayDate.ToBinary)
                MainModule.SaveString(pBF, mName)
                .Write(mWorkDay)
                If DebugLevel1 > 6 Then
                    Dim lMessage As String = "Saved Holiday:" & mID.ToString & " - " & mHolidayDate.ToShortDateString
                    LogMessage(LogFileName, lMessage)
                End If
                .Write(eCD_recordType.HolidayEnd)
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Holiday:" & vbCr & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' With no project, every holiday is assumed to carry its own version in the stream. With a
    ''' project, only files of build 132 or later carry one, and older files use the file's version
    ''' instead. That per-holiday version, not the file's, then decides whether an end marker
    ''' follows, so a holiday whose version build is below 126 is read without one.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As IO.BinaryReader) As Boolean
        With pBF
            Try
                Dim lHeaderByte As Byte = .ReadByte
                If lHeaderByte = eCD_recordType.Holiday Then
                    mID = .ReadInt64
                    If pProject Is Nothing Then
                        mDalreliaVersionNumber = LoadVersionNumber(pBF)
                    Else
                        If pProject.sLoadFileVersion.Build >= 132 Then
                            mDalreliaVersionNumber = LoadVersionNumber(pBF)
                        Else
                            mDalreliaVersionNumber = pProject.sLoadFileVersion
                        End If
                    End If
                    mClonedFromID = .ReadInt64
                    mHolidayDate = LoadDate(pBF)
                    mName = LoadString(pBF)
                    mWorkDay = .ReadBoolean
                    If DebugLevel1 > 7 Then
                        Dim lMessage As String = "Loaded Holiday:" & mID.ToString & " - " & mHolidayDate.ToShortDateString
                        LogMessage(LogFileName, lMessage)
                    End If

                    If mDalreliaVersionNumber.Build >= 126 Then
                        Dim lEndRecord As Integer = .ReadInt32
                        If lEndRecord = eCD_recordType.HolidayEnd Then
                            'Holiday Loaded OK
                        Else
                            MsgBox("Error Reading Holiday Record")
                            Return False
                        End If
                    End If

                    Return True
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Holiday - Invalid Record")
                    Return False
                End If
            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Holiday - " & ex.Message)
                Return False
            End Try
        End With
    End Function
#End Region

    ''' <summary>
    ''' The copy gets ID 0 and records this holiday's ID as ClonedFromID, so the caller must assign
    ''' a new ID. If this holiday has no version, it is first given the running version, which also
    ''' changes the source; the copy then gets its own Version object. A failure is only printed to
    ''' debug output, and a partly filled copy is still returned.
    ''' </summary>
    Public Function Clone() As cHoliday
        Dim lNewHoliday As New cHoliday
        With lNewHoliday
            Try
                .mClonedFromID = mID
                .mHolidayDate = mHolidayDate
                .mName = mName
                .mWorkDay = mWorkDay
                If mDalreliaVersionNumber Is Nothing Then mDalreliaVersionNumber = My.Application.Info.Version
                .mDalreliaVersionNumber = DirectCast(mDalreliaVersionNumber.Clone, Version)
            Catch ex As Exception
                Debug.Print("Date:" & mHolidayDate.ToString)
            End Try
        End With
        Return lNewHoliday
    End Function

#Region "New Methods"

    Property ClonedFromID() As Long
        Get
            Return mClonedFromID
        End Get
        Set(ByVal value As Long)
            mClonedFromID = value
        End Set
    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' A holiday for the given date that keeps ID 0, takes the default name Holiday and is not a
    ''' work day.
    ''' </summary>
    Public Sub New(ByVal pDate As Date)
        mHolidayDate = pDate
        mName = "Holiday"
        mWorkDay = False
    End Sub

    ''' <summary>
    ''' A holiday with the given ID on today's date, named from the ID; for example, ID 7 gives "New
    ''' Holiday - 7".
    ''' </summary>
    Public Sub New(ByVal pID As Long)
        mID = pID
        mHolidayDate = Today.Date
        mName = "New Holiday - " & mID.ToString
        mWorkDay = False
    End Sub

    Property DalreliaVersionNumber() As Version
        Get
            Return mDalreliaVersionNumber
        End Get
        Set(ByVal value As Version)
            mDalreliaVersionNumber = value
        End Set
    End Property

#End Region

    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal Value As Long)
            mID = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds a sortable yyyyMMdd key from the zero-padded year, month and day. For example, month
    ''' 3 and day 5 add 0305 after the four-digit year, so string order matches date order. Two
    ''' holidays on the same date share a key.
    ''' </summary>
    ReadOnly Property Key() As String
        Get
            Dim p1 As String = mHolidayDate.Year.ToString("0000")
            Dim p2 As String = mHolidayDate.Month.ToString("00")
            Dim p3 As String = mHolidayDate.Day.ToString("00")
            Return p1 & p2 & p3
        End Get
    End Property

    Property HolidayDate() As Date
        Get
            Return mHolidayDate
        End Get
        Set(ByVal value As Date)
            mHolidayDate = value
        End Set
    End Property

    Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    Property WorkDay() As Boolean
        Get
            Return mWorkDay
        End Get
        Set(ByVal value As Boolean)
            mWorkDay = value
        End Set
    End Property

End Class
''' <summary>
''' A named no-work flag with a 32-bit ID and cloned-from ID; unlike cHoliday it carries no date or
''' version.
''' </summary>
<Serializable()> Public Class cNoWorkDay

#Region "Properties"
    Private mID As Integer = 0
    Private mClonedFromID As Integer = 0
    Private mName As String
    Private mNoWork As Boolean

#End Region

#Region "Saving and Loading"
    ''' <summary>
    ''' A write failure is not caught here and reaches the caller as an exception; otherwise the
    ''' result is always True. IDs are written as 32-bit values to match ReadInt32 in Load.
    ''' </summary>
    Public Function Save(ByVal pBF As IO.BinaryWriter) As Boolean
        With pBF
            .Write(CByte(eCD_recordType.NoWorkDay))
            .Write(mID)
            .Write(mClonedFromID)
            MainModule.SaveString(pBF, mName)
            .Write(mNoWork)
            .Write(eCD_recordType.NoWorkDayEnd)
        End With
        Return True
    End Function
    ''' <summary>
    ''' Needs a non-Nothing project for its file version. Any read error is logged when the debug
    ''' level is above 2 and is also shown in a message box, then False is returned.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As IO.BinaryReader) As Boolean
        With pBF
            Try
                Dim lHeaderByte As Byte = .ReadByte

                If lHeaderByte = eCD_recordType.NoWorkDay Then
                    mID = .ReadInt32
                    mClonedFromID = .ReadInt32
                    mName = LoadString(pBF)
                    mNoWork = .ReadBoolean
                    If DebugLevel1 > 6 Then
                        LogMessage(LogFileName, "Loaded NoWorkDay:" & mID.ToString & _
                                                "  Name:" & mName & _
                                                " NoWork:" & mNoWork.ToString)
                    End If

                    If pProject.sLoadFileVersion.Build >= 126 Then
                        Dim lEndRecord As Integer = .ReadInt32
                        If lEndRecord = eCD_recordType.NoWorkDayEnd Then
                            'NoWorkDay Loaded OK
                        Else
                            MsgBox("Error Reading NoWork Day Record")
                            Return False
                        End If
                    End If

                    Return True
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load NoWorkDay - Invalid Record")
                    Return False
                End If
            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cNoWorkDay - " & ex.Message)
                MsgBox("Error Loading No-Work Day:" & vbCr & ex.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End With
    End Function
#End Region

#Region "New Methods"
    ''' <summary>
    ''' Copies the name and flag through the properties; the copy keeps ID 0 and points back to this
    ''' record through ClonedFromID.
    ''' </summary>
    Public Function Clone() As cNoWorkDay
        Dim lNewNoWorkDay As New cNoWorkDay
        With lNewNoWorkDay
            .ClonedFromID = mID
            .Name = mName
            .NoWork = mNoWork
        End With
        Return lNewNoWorkDay
    End Function

    Property ClonedFromID() As Integer
        Get
            Return mClonedFromID
        End Get
        Set(ByVal value As Integer)
            mClonedFromID = value
        End Set
    End Property

    Property NoWork() As Boolean
        Get
            Return mNoWork
        End Get
        Set(ByVal value As Boolean)
            mNoWork = value
        End Set
    End Property

    Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    Property ID() As Integer
        Get
            Return mID
        End Get
        Set(ByVal value As Integer)
            mID = value
        End Set
    End Property
#End Region

End Class
