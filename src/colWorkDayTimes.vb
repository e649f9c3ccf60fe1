' Keeps three ID- or key-ordered collections: project calendars (cProjectSpan), spans (cSpan) and
' named sets of work time blocks (colWorkTimeBlocks). Each class keeps a SortedList plus a live
' IList over its Values, so enumeration, Save and index lookups all follow key order. Save writes
' a record-type byte, any header fields, a count, each nested record and an end marker. Load reads
' the same layout back through Add and checks the end marker only when the file's build is 126 or
' later. The calendar collection also tracks a default and a selected calendar by ID, and both
' fall back when the ID is zero.
Imports System.Runtime.Serialization

''' <summary>
''' Holds the project's calendars keyed by their ID, and tracks which one is the default and which
''' one is selected.
''' </summary>
<Serializable()> Public Class colProjectCalendars
    ''' <summary>
    ''' Not written by the serializer, so OnDeserialized and ResetCollectionsAfterLoad both reattach
    ''' it from the project.
    ''' </summary>
    <NonSerialized()> Private mProperties As cProperties
    Private mCalendars As New SortedList(Of Long, cProjectSpan)
    ''' <summary>
    ''' SortedList.Values is a live view, so this list always reflects mCalendars in ascending ID
    ''' order without being rebuilt after Add or Remove.
    ''' </summary>
    Private mCalendarList As IList(Of cProjectSpan) = mCalendars.Values
    Private mDefaultCalendarID As Long  'Which calendar is the default calendar
    ''' <summary>
    ''' Zero means no calendar has been chosen, and SelectedCalendar then returns the default
    ''' calendar.
    ''' </summary>
    Private mSelectedCalendarID As Long  'Which calendar is currently selected


    ''' <summary>
    ''' The serialization callbacks only write log lines when DebugLevel1 is above 3, except that
    ''' OnDeserialized also restores mProperties.
    ''' </summary>
    <OnSerializing()> _
    Private Sub OnSerializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim lMessage As String = "-->Serializing Calendars: " & mCalendars.Count & " calendars"
            LogMessage(LogFileName, lMessage)

        End If
    End Sub

    <OnSerialized()> _
    Private Sub OnSerialized(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim lMessage As String = "--<Serialized Calendars: " & mCalendars.Count & " calendars"
            LogMessage(LogFileName, lMessage)

        End If
    End Sub



    <OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim lMessage As String = "....>OnDeserializing colProjectCalendars"
            LogMessage(LogFileName, lMessage)
        End If
    End Sub

    <OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim lMessage As String = "....>OnDeserialized colProjectCalendars"
            LogMessage(LogFileName, lMessage)
        End If
        ' mProperties is excluded from the stream, so it is taken from the global CasProj after
        ' deserialization and stays Nothing until then.
        mProperties = CasProj.Properties
    End Sub

    ''' <summary>
    ''' Writes the record byte, the calendar count, each calendar's own record in ID order and then
    ''' the end marker; returns False on the first calendar that fails or on any exception.
    ''' </summary>
    Public Function Save(pBF As System.IO.BinaryWriter) As Boolean
        Try
            pBF.Write(CByte(RecordType.ColCalendars))

            ' An empty collection still writes a zero count, so Load finds the same layout whether
            ' or not calendars exist.
            If mCalendars.Count > 0 Then
                pBF.Write(mCalendars.Count)

                For Each lItem As cProjectSpan In mCalendarList
                    If Not lItem.Save(pBF) Then Return False
                Next

            Else
                pBF.Write(0)
            End If

            pBF.Write(RecordType.ColCalendarsEnd)
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Calendars:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Expects the stream to be positioned at this collection's record byte; any other byte returns
    ''' False without reading further.
    ''' </summary>
    Public Function Load(pProject As cDalreliaProject, pBF As System.IO.BinaryReader) As Boolean
        Dim lRecordType As Byte
        Dim lCalendarCount As Integer
        Dim lLoop As Integer
        Dim lNewCalendar As cProjectSpan

        lRecordType = pBF.ReadByte
        If lRecordType = RecordType.ColCalendars Then

            lCalendarCount = pBF.ReadInt32
            If lCalendarCount > 0 Then

                For lLoop = 1 To lCalendarCount
                    ' Each calendar gets a fresh colWorkDayTimes before its own Load fills it from
                    ' the stream.
                    lNewCalendar = New cProjectSpan(pProject, New colWorkDayTimes)
                    If lNewCalendar.Load(pProject, pBF) Then
                        ' When the collection started empty, Add flags the first loaded calendar
                        ' as default and records its ID, so Load yields a default calendar without
                        ' storing one.
                        Add(lNewCalendar)
                    Else
                        ' Calendars already added by earlier passes of the loop stay in the
                        ' collection after this early return.
                        Return False
                    End If

                Next
            End If

            ' Files from builds before 126 have no end marker, so the method succeeds as soon as
            ' the calendars are read.
            If pProject.sLoadFileVersion.Build >= 126 Then
                Dim lLoadStatus As Integer
                lLoadStatus = pBF.ReadInt32
                If lLoadStatus = RecordType.ColCalendarsEnd Then
                    Return True
                Else
                    MsgBox("Error Reading Calendar Collection Record")
                    Return False
                End If
            Else
                Return True
            End If


        Else
            If DebugLevel1 > 2 Then
                LogMessage(LogFileName, "Load colProjectCalendars - Invalid Record")
            End If
            Return False
        End If

    End Function

    Public Sub New()

    End Sub
    Public ReadOnly Property CalendarList() As IList(Of cProjectSpan)
        Get
            Return mCalendarList
        End Get
    End Property
    ''' <summary>
    ''' Marks the given calendar as default before adding it, but leaves mProperties unset, unlike
    ''' the date-range constructor.
    ''' </summary>
    Public Sub New(pProject As cDalreliaProject, ByRef pCalendar As cProjectSpan)

        pCalendar.IsDefaultCalendar = True
        mDefaultCalendarID = Add(pCalendar)
    End Sub

    Public Sub New(pProject As cDalreliaProject, ByVal pStart As Date, ByVal pEnd As Date, ByRef pProperties As cProperties)

        ' This must come before CreateDefaultCalendar, which passes mProperties into the new
        ' calendar.
        mProperties = pProperties
        CreateDefaultCalendar(pProject, pStart, pEnd)
    End Sub
    ''' <summary>
    ''' Lets each calendar rebuild its internal collections with this collection as parent, then
    ''' reattaches the project's properties.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(pProject As cDalreliaProject)

        For Each lCalendar As cProjectSpan In CalendarList
            lCalendar.ResetCollectionsAfterLoad(pProject, Me)
        Next
        mProperties = pProject.Properties
    End Sub
    ''' <summary>
    ''' Returns the ID under which the calendar was stored, or 0 if the SortedList rejected it.
    ''' </summary>
    Public Function Add(ByRef Value As cProjectSpan) As Long

        ' A calendar with an ID already present replaces the stored one, so duplicates never build
        ' up.
        If mCalendars.ContainsKey(Value.ID) Then Remove(Value)
        ' An ID of zero means not yet assigned; the new ID is one above the current maximum, for
        ' example 8 when the IDs are 1, 3 and 7.
        If Value.ID = 0 Then Value.ID = GetUniqueID()
        ' Only the first calendar in an empty collection becomes the default here; later ones keep
        ' their own IsDefaultCalendar flag unchanged.
        If mCalendars.Count = 0 Then
            Value.IsDefaultCalendar = True
            mDefaultCalendarID = Value.ID
        End If
        Try
            mCalendars.Add(Value.ID, Value)

        Catch ex As Exception
            Debug.Print("colProjectCalendars:Add: " & ex.Message)
            Add = 0
            Exit Function
        End Try
        Add = Value.ID

    End Function
    Public ReadOnly Property Count() As Integer
        Get
            Return mCalendars.Count
        End Get
    End Property
    Public Sub Remove(Value As cProjectSpan)
        Try
            mCalendars.Remove(Value.ID)
        Catch ex As Exception
            Debug.Print("colProjectCalendars:Remove: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up by calendar ID, not by position; an unknown ID returns Nothing instead of throwing.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pKey As Long) As cProjectSpan
        Get
            Item = Nothing
            If mCalendars.TryGetValue(pKey, Item) Then
            Else
                Item = Nothing 'Not Found - return nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' The index is 1-based, so 1 gives the lowest-ID calendar; an out-of-range index is caught and
    ''' returns Nothing.
    ''' </summary>
    Public ReadOnly Property ItemIndexOf(ByVal pIndex As Long) As cProjectSpan
        Get

            Try
                ItemIndexOf = mCalendarList(pIndex - 1)
            Catch ex As Exception
                Debug.Print("colProjectCalendars:ItemIndexOf: " & ex.Message)
                ItemIndexOf = Nothing
            End Try

        End Get
    End Property

    ''' <summary>
    ''' Scans every stored calendar for its highest ID and adds one, so an empty collection yields
    ''' 1; it reserves nothing, so two calls before an Add return the same value.
    ''' </summary>
    Public Function GetUniqueID() As Int64
        'Return one more than the highest ID in the collection

        GetUniqueID = 0
        Dim lProject As cProjectSpan
        For Each lKVP As KeyValuePair(Of Long, cProjectSpan) In mCalendars
            lProject = lKVP.Value
            If lProject IsNot Nothing Then
                If lProject.ID > GetUniqueID Then GetUniqueID = lProject.ID
            End If
        Next
        GetUniqueID += 1
    End Function

    ''' <summary>
    ''' A selected ID that is not in the collection gives Nothing rather than falling back to the
    ''' default.
    ''' </summary>
    Public ReadOnly Property SelectedCalendar() As cProjectSpan
        Get
            If mSelectedCalendarID > 0 Then
                SelectedCalendar = Item(mSelectedCalendarID)
            Else
                SelectedCalendar = DefaultCalendar
            End If
        End Get
    End Property

    Public Property SelectedCalendarID() As Long
        Get
            Return mSelectedCalendarID
        End Get
        Set(pCalID As Long)
            mSelectedCalendarID = pCalID
        End Set
    End Property

    Public WriteOnly Property CalendarHeightInches() As Single
        Set(pHeight As Single)
            For Each lCalendar As cProjectSpan In CalendarList
                lCalendar.CalendarHeightInches = pHeight
            Next
        End Set
    End Property
    Public Property DefaultCalendarID() As Long
        Get
            ' When no default ID is recorded, the first calendar in ID order with
            ' IsDefaultCalendar set is adopted and cached; if none is flagged, 0 is returned.
            If mDefaultCalendarID = 0 Then
                For Each lCalendar As cProjectSpan In mCalendarList
                    If lCalendar.IsDefaultCalendar Then
                        mDefaultCalendarID = lCalendar.ID
                        Return mDefaultCalendarID
                    End If
                Next
            End If
            Return mDefaultCalendarID
        End Get
        Set(pCalendarID As Long)
            mDefaultCalendarID = pCalendarID
        End Set
    End Property
    ''' <summary>
    ''' Creates a calendar named Default covering pStart to pEnd, with a new colWorkDayTimes and the
    ''' next free ID.
    ''' </summary>
    Public Function CreateDefaultCalendar(pProject As cDalreliaProject, ByVal pStart As Date, ByVal pEnd As Date) As cProjectSpan
        Dim lCalendar As New cProjectSpan(GetUniqueID, "Default", pStart, pEnd, pProject, mProperties, New colWorkDayTimes, pProject.PropertiesChart)
        ' The recorded default ID is overwritten even when other calendars exist; in that case Add
        ' does not set the new calendar's IsDefaultCalendar flag.
        mDefaultCalendarID = Add(lCalendar)
        Return lCalendar
    End Function

    ''' <summary>
    ''' Clears the default flag on every calendar and sets it only on the one whose ID matches; if
    ''' none matches, the default ID stays 0 and no calendar is flagged.
    ''' </summary>
    Public Sub SetNewDefaultCalendar(pProject As cDalreliaProject, pCalendar As cProjectSpan)
        mDefaultCalendarID = 0
        For Each lCalendar As cProjectSpan In mCalendarList
            lCalendar.IsDefaultCalendar = False
            If lCalendar.ID = pCalendar.ID Then
                lCalendar.IsDefaultCalendar = True
                mDefaultCalendarID = pCalendar.ID
                ' Also points the project's ProjSpan at the new default when a project is
                ' supplied.
                If pProject IsNot Nothing Then pProject.ProjSpan = lCalendar
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the field directly, so unlike DefaultCalendarID it does no flag scan and returns
    ''' Nothing while the field is zero.
    ''' </summary>
    Public ReadOnly Property DefaultCalendar() As cProjectSpan
        Get
            If mDefaultCalendarID > 0 Then
                Return Item(mDefaultCalendarID)
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' IDs of zero or less, and an empty collection, both return Nothing before any lookup is made.
    ''' </summary>
    Public ReadOnly Property Calendar(ByVal pCalendarID As Long) As cProjectSpan
        Get
            If pCalendarID > 0 Then
                If mCalendars.Count > 0 Then
                    Return Item(pCalendarID)
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property

End Class

''' <summary>
''' Keeps spans keyed by their string Key, so ordering and indexing follow the default string sort
''' of those keys.
''' </summary>
<Serializable()> Public Class colSpans
    Private mSpans As New SortedList(Of String, cSpan)
    Private mSpanList As IList(Of cSpan) = mSpans.Values

    Sub New()

    End Sub
    Public Sub Add(ByRef Value As cSpan)
        'See if item already exists - if so, remove it.
        If mSpans.ContainsKey(Value.Key) Then Remove(Value)
        Try
            ' A rejected add is only printed to the debug output; the span is then simply absent.
            mSpans.Add(Value.Key, Value)

        Catch ex As Exception
            Debug.Print("colSpans:Add Span:{0}-{1} Err:{2}", Value.SpanStartDay, Value.SpanEndDay, ex.Message)
        End Try
    End Sub
    Public Sub Remove(Value As cSpan)
        'remove span from collection.
        Try
            Dim lItem As cSpan = Value
            mSpans.Remove(Value.Key)
            lItem = Nothing
        Catch ex As Exception
            Debug.Print("colSpans:Remove Error Span:{0}-{1} - {2}", Value.SpanStartDay, Value.SpanEndDay, ex.Message)
        End Try
    End Sub
    Public ReadOnly Property SpanList() As IList(Of cSpan)
        Get
            Return mSpanList
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return mSpans.Count
        End Get
    End Property

    Public ReadOnly Property FirstSpan() As cSpan
        Get
            Return ItemWithZeroIndexOf(0)
        End Get
    End Property
    ''' <summary>
    ''' Unlike the calendar collection, this index is 0-based; an out-of-range index returns
    ''' Nothing, so FirstSpan is Nothing when the collection is empty.
    ''' </summary>
    Default Public ReadOnly Property ItemWithZeroIndexOf(pZeroIndex As Integer) As cSpan
        Get

            Try
                ItemWithZeroIndexOf = mSpanList(pZeroIndex)

            Catch ex As Exception
                Debug.Print("colSpans:ItemIndexOf: " & ex.Message)
                ItemWithZeroIndexOf = Nothing
            End Try

        End Get
    End Property

End Class

''' <summary>
''' Holds named sets of work time blocks keyed by set ID, with mMaxID tracking the highest ID issued
''' so new sets get the next number.
''' </summary>
<Serializable()> Public Class colWorkDayTimes
    Private mID As Long = 0
    Private mMaxID As Long = 0
    Private mClonedFromID As Long = 0  'Cloned from a base calendar
    Private mName As String
    Private mWorkDayTimes As New SortedList(Of Long, colWorkTimeBlocks)
    Private mWorkDayList As IList(Of colWorkTimeBlocks) = mWorkDayTimes.Values

    ''' <summary>
    ''' Writes the record byte, ID, max ID, cloned-from ID, name, set count, each set's record in ID
    ''' order and the end marker.
    ''' </summary>
    Public Function Save(pBF As System.IO.BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(RecordType.colWorkTimeBlocks))
                .Write(mID)
                .Write(mMaxID)
                .Write(mClonedFromID)

                SaveString(pBF, mName)

                If mWorkDayTimes.Count > 0 Then
                    .Write(mWorkDayTimes.Count)
                    For Each lItem As colWorkTimeBlocks In mWorkDayList

                        If Not lItem.Save(pBF) Then Return False
                    Next
                Else
                    .Write(0)
                End If

                .Write(RecordType.colWorkTimeBlocksEnd)
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Work Day Times:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads into an instance whose constructor has already added the default set with ID 1.
    ''' </summary>
    Public Function Load(pProject As cDalreliaProject, pBF As System.IO.BinaryReader) As Boolean
        Dim lNoOfRecords As Integer
        Dim lRecordType As Byte
        Dim lLoop As Integer
        Dim lNewTimeBlock As colWorkTimeBlocks

        With pBF
            lRecordType = .ReadByte
            If lRecordType = RecordType.colWorkTimeBlocks Then
                mID = .ReadInt64
                mMaxID = .ReadInt64
                ' The stored max ID is discarded; mMaxID restarts at the highest ID already held
                ' (1 from the constructor's default set), and Add below raises it to the highest
                ' loaded block ID.
                mMaxID = If(mWorkDayTimes.Count > 0, mWorkDayTimes.Keys(mWorkDayTimes.Count - 1), 0L)
                mClonedFromID = .ReadInt64
                mName = LoadString(pBF)
                lNoOfRecords = pBF.ReadInt32

                If lNoOfRecords > 0 Then
                    For lLoop = 1 To lNoOfRecords
                        lNewTimeBlock = New colWorkTimeBlocks
                        If lNewTimeBlock.Load(pProject, pBF) Then
                            ' A loaded set with ID 1 replaces the constructor's default set;
                            ' otherwise the default set remains alongside the loaded ones.
                            Me.Add(lNewTimeBlock)
                        Else
                            Return False
                        End If
                    Next
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Loaded colWorkDayTimes:" & lNoOfRecords.ToString & " Time Blocks")
                    End If
                Else
                    If DebugLevel1 > 2 Then
                        LogMessage(LogFileName, "Loaded colWorkDayTimes: No Time Blocks")
                    End If
                End If

                ' The end marker exists only in files from build 126 onward; older files succeed
                ' once the sets are read.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    Dim lLoadStatus As Integer
                    lLoadStatus = .ReadInt32
                    If lLoadStatus = RecordType.colWorkTimeBlocksEnd Then
                        Return True
                    Else
                        MsgBox("Error Reading WorkDay Times Collection Record")
                        Return False
                    End If
                Else
                    Return True
                End If
            Else
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load colWorkDayTimes: Invalid Record")
                End If
                Return False

            End If
        End With

    End Function

    ''' <summary>
    ''' The copy's own ID stays 0 and ClonedFromID records the source ID.
    ''' </summary>
    Public Function Clone() As colWorkDayTimes
        Clone = New colWorkDayTimes
        With Clone
            .ClonedFromID = mID
            .Name = mName
            For Each lItem As colWorkTimeBlocks In mWorkDayList
                ' Each copied set arrives with ID 0 and is numbered from mMaxID, which the new
                ' instance's default set has already raised to 1; copying sets 1 and 2 therefore
                ' gives IDs 2 and 3 next to the new default set 1.
                .Add(lItem.Clone)
            Next
        End With
    End Function

    Public Property ClonedFromID() As Long
        Get
            Return mClonedFromID
        End Get
        Set(pClonedFromID As Long)
            mClonedFromID = pClonedFromID
        End Set
    End Property
    Public Property WorkDayTimes() As SortedList(Of Long, colWorkTimeBlocks)
        Get
            Return mWorkDayTimes
        End Get
        Set(pWorkDayTimes As SortedList(Of Long, colWorkTimeBlocks))
            ' mWorkDayList is not rebound here, so WorkDayList, Save and Clone keep using the
            ' previous list's values unless WorkDayList is also set to the new list's Values.
            mWorkDayTimes = pWorkDayTimes
        End Set
    End Property
    Public Property WorkDayList() As IList(Of colWorkTimeBlocks)
        Get
            Return mWorkDayList
        End Get
        Set(pWorkDayList As IList(Of colWorkTimeBlocks))
            mWorkDayList = pWorkDayList
        End Set
    End Property


    ''' <summary>
    ''' Every new instance starts with set ID 1, named Default, holding four blocks: 8:00-10:00,
    ''' 10:15-12:00, 13:00-15:00 and 15:15-17:30.
    ''' </summary>
    Public Sub New()
        Dim lTimeBlocks As colWorkTimeBlocks
        lTimeBlocks = New colWorkTimeBlocks
        With lTimeBlocks
            .ID = 1
            .Name = "Default"
            .Add(New cWorkTimeBlock(0, "Morning 8-10", 8, 0, 10, 0))
            .Add(New cWorkTimeBlock(0, "Morning 10:15-12", 10, 15, 12, 0))
            .Add(New cWorkTimeBlock(0, "Afternoon 1-3", 13, 0, 15, 0))
            .Add(New cWorkTimeBlock(0, "Afternoon 3:15-5:30", 15, 15, 17, 30))
        End With
        Me.Add(lTimeBlocks)
        lTimeBlocks = Nothing

    End Sub
    ''' <summary>
    ''' A set with an existing ID replaces the stored one; ID 0 takes mMaxID plus one, and an
    ''' explicit ID above mMaxID raises it, so with mMaxID 1 an ID-0 set gets 2.
    ''' </summary>
    Public Function Add(ByRef Value As colWorkTimeBlocks) As Long

        If mWorkDayTimes.ContainsKey(Value.ID) Then Remove(Value)
        If Value.ID = 0 Then
            mMaxID += 1
            Value.ID = mMaxID
        Else
            If Value.ID > mMaxID Then mMaxID = Value.ID

        End If
        Try
            mWorkDayTimes.Add(Value.ID, Value)
        Catch ex As Exception
            Debug.Print("colWorkDayTimes:Add: " & ex.Message)
            Add = 0
            Exit Function
        End Try
        Add = Value.ID

    End Function
    Public ReadOnly Property Count() As Integer
        Get
            Return mWorkDayTimes.Count
        End Get
    End Property
    Public Sub Remove(Value As colWorkTimeBlocks)
        Try
            mWorkDayTimes.Remove(Value.ID)
        Catch ex As Exception
            Debug.Print("colWorkDayTimes:Remove: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A 0-based position in set-ID order; an out-of-range position returns Nothing.
    ''' </summary>
    Default Public ReadOnly Property ItemWithIndexOf(ByVal pIndex As Integer) As colWorkTimeBlocks
        Get
            Try
                ItemWithIndexOf = mWorkDayList(pIndex)

            Catch ex As Exception
                Debug.Print("colWorkDayTimes:ItemWithIndexOf: " & ex.Message)
                ItemWithIndexOf = Nothing
            End Try

        End Get
    End Property
    ''' <summary>
    ''' Only reports the next number, without reserving it; Add is what advances mMaxID.
    ''' </summary>
    Public Function GetUniqueID() As Long
        GetUniqueID = mMaxID + 1
    End Function

    Public ReadOnly Property Item(ByVal pKey As Long) As colWorkTimeBlocks
        Get
            Item = Nothing
            If mWorkDayTimes.TryGetValue(pKey, Item) Then
            Else
                Item = Nothing 'Not Found - return nothing
            End If
        End Get
    End Property

    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(pID As Long)
            mID = pID

        End Set
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(pName As String)
            mName = pName
        End Set
    End Property

End Class
