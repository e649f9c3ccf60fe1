' Holds the weekly working pattern as entries keyed and sorted by name, each flagged NoWork or
' not, with a running count of working entries. A new instance starts with Monday to Sunday plus a
' Holidays entry, and Saturday, Sunday and Holidays are marked NoWork. Add keeps the working count
' in step as entries are inserted or replaced, and SetWorkDaysPerWeek recounts from scratch. Save
' writes a type byte, a count, each entry's record and an end marker; Load reads them back over
' the existing entries.
Imports System.Runtime.Serialization
<Serializable()> Public Class colNoWorkDays
    Private mMaxID As Long = 0
    Private mNoWorkDays As New SortedList(Of String, cNoWorkDay)
    ''' <summary>
    ''' This is a live view of the values in name order. Replacing it through NoWorkDayList does not
    ''' change mNoWorkDays.
    ''' </summary>
    Private mNoWorkDayList As IList(Of cNoWorkDay) = mNoWorkDays.Values
    ''' <summary>
    ''' Counts entries whose NoWork is False. It is updated by Add, the NoWorkDays setter and
    ''' SetWorkDaysPerWeek, but not by Remove or by changing an entry's flag directly.
    ''' </summary>
    Private mWorkDaysPerWeek As Integer
    ''' <summary>
    ''' An upper bound of 7 gives eight slots, 0 to 7.
    ''' </summary>
    Private DaysOfWeek(7) As String

    <OnDeserializing()> Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            Dim lString As String = "....>OnDeserializing colNoWorkDays"
            LogMessage(LogFileName, lString)
        End If

    End Sub
    ''' <summary>
    ''' Only logs; nothing is rebuilt after deserialization.
    ''' </summary>
    <OnDeserialized()> Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            Dim lString As String = "....>OnDeserialized colNoWorkZones"
            LogMessage(LogFileName, lString)
        End If

    End Sub
    ''' <summary>
    ''' The new instance starts with the eight default entries, so those are cleared and the count
    ''' zeroed before the clones are added. Add then counts the working entries again.
    ''' </summary>
    Public Function Clone() As colNoWorkDays
        Dim lClonedCollection As New colNoWorkDays
        With lClonedCollection
            .NoWorkDays.Clear()
            .mWorkDaysPerWeek = 0
            For Each lNoWorkDay As cNoWorkDay In mNoWorkDayList
                .Add(lNoWorkDay.Clone)
            Next
        End With
        Return lClonedCollection
    End Function
    ''' <summary>
    ''' A failed entry Save returns False with no message, while an exception shows a message box.
    ''' An empty collection still writes a count of 0.
    ''' </summary>
    Public Function Save(pBF As IO.BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(RecordTypes.NoWorkDays))
                If mNoWorkDays.Count > 0 Then
                    .Write(mNoWorkDays.Count)
                    For Each lNWD As cNoWorkDay In mNoWorkDayList
                        If lNWD.Save(pBF) = False Then
                            Return False
                        End If
                    Next
                Else
                    .Write(0)
                End If

                .Write(CInt(eEndRecordType.recNoWorkDayCollection))

            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving No-Work Days:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the layout Save writes, starting at the type byte. There is no Try, so a read error
    ''' reaches the caller, and pProject must not be Nothing because its file version decides
    ''' whether an end marker is read. A wrong type byte returns False after one byte has been
    ''' consumed.
    ''' </summary>
    Public Function Load(pProject As cDalreliaProject, pBF As IO.BinaryReader) As Boolean
        ' Loaded entries replace same-name ones via Add, which keeps the count of the whole list.
        With pBF
            Dim lRecordType As Byte = .ReadByte
            If lRecordType = RecordTypes.NoWorkDays Then
                Dim lNoWorkDayCount As Integer = .ReadInt32
                If lNoWorkDayCount > 0 Then
                    For i As Integer = 1 To lNoWorkDayCount
                        Dim lCWD As New cNoWorkDay
                        If lCWD.Load(pProject, pBF) = True Then
                            Add(lCWD)
                        Else
                            Return False
                        End If

                    Next
                End If
                ' Builds below 126 wrote no end marker.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    Dim lEndRecord As Integer = pBF.ReadInt32
                    If lEndRecord = eEndRecordType.recNoWorkDayCollection Then
                        Return True
                    Else
                        MsgBox("Error Reading NoWork Day Collection Record", MsgBoxStyle.OkOnly)
                        Return False
                    End If
                Else
                    Return True
                End If

            Else
                Return False
            End If
        End With

    End Function


    ''' <summary>
    ''' Setting this replaces the whole list, rebuilds the view and recounts the working entries.
    ''' Setting Nothing leaves the view as Nothing and the count at 0.
    ''' </summary>
    Public Property NoWorkDays As SortedList(Of String, cNoWorkDay)
        Get
            Return mNoWorkDays
        End Get
        Set(value As SortedList(Of String, cNoWorkDay))
            mNoWorkDays = value
            mNoWorkDayList = If(value Is Nothing, Nothing, mNoWorkDays.Values)
            mWorkDaysPerWeek = 0
            If Not value Is Nothing Then
                For Each lNWD As cNoWorkDay In mNoWorkDayList
                    If Not lNWD.NoWork Then mWorkDaysPerWeek += 1
                Next
            End If
        End Set
    End Property
    Public ReadOnly Property WorkDaysPerWeek As Integer
        Get
            Return mWorkDaysPerWeek
        End Get
    End Property

    ''' <summary>
    ''' Recounts the working entries. Call it after changing an entry's NoWork flag, because Add
    ''' counts only at insert time. With the defaults it returns 5.
    ''' </summary>
    Public Function SetWorkDaysPerWeek() As Integer
        mWorkDaysPerWeek = 0
        For Each lNWD As cNoWorkDay In mNoWorkDayList
            If Not lNWD.NoWork Then mWorkDaysPerWeek += 1
        Next
        Return mWorkDaysPerWeek
    End Function


    ''' <summary>
    ''' Setting this swaps only the view used by Save, Clone, ItemIndexOf and SetWorkDaysPerWeek.
    ''' Item, Add and Count still use mNoWorkDays.
    ''' </summary>
    Public Property NoWorkDayList As IList(Of cNoWorkDay)
        Get
            Return mNoWorkDayList
        End Get
        Set(value As IList(Of cNoWorkDay))
            mNoWorkDayList = value
        End Set
    End Property

    ''' <summary>
    ''' Each default entry is added with an ID equal to its index. Monday's 0 makes Add assign
    ''' mMaxID + 1, which is 1, and the other nonzero IDs leave mMaxID at 1.
    ''' </summary>
    Public Sub New()
        DaysOfWeek(0) = "Monday"
        DaysOfWeek(1) = "Tuesday"
        DaysOfWeek(2) = "Wednesday"
        DaysOfWeek(3) = "Thursday"
        DaysOfWeek(4) = "Friday"
        DaysOfWeek(5) = "Saturday"
        DaysOfWeek(6) = "Sunday"
        DaysOfWeek(7) = "Holidays"

        '  initialize the CollectionOfNoWorkDays:
        mWorkDaysPerWeek = 0
        For i As Integer = 0 To 7
            Dim lNoWorkDay As New cNoWorkDay
            lNoWorkDay.ID = i
            lNoWorkDay.Name = DaysOfWeek(i)
            ' Indexes 5 to 7 (Saturday, Sunday, Holidays) are non-working, which leaves a count of
            ' 5.
            If i > 4 Then
                lNoWorkDay.NoWork = True
            Else
                lNoWorkDay.NoWork = False
            End If
            Add(lNoWorkDay)
        Next i
    End Sub

    ''' <summary>
    ''' An entry with an existing name replaces it, and the count drops the old one. Returns the
    ''' name, or "" if the insert fails.
    ''' </summary>
    Public Function Add(ByRef Value As cNoWorkDay) As String
        If mNoWorkDays.ContainsKey(Value.Name) Then
            If Not mNoWorkDays(Value.Name).NoWork Then mWorkDaysPerWeek -= 1
            Remove(Value)
        End If
        ' Only an ID of 0 is replaced; a nonzero ID is kept and does not raise mMaxID.
        If Value.ID = 0 Then
            mMaxID += 1
            Value.ID = CInt(mMaxID)
        End If
        Try
            mNoWorkDays.Add(Value.Name, Value)
            ' The entry is counted only after a successful insert. If a replacing insert fails,
            ' the old entry is already removed and uncounted.
            If Not Value.NoWork Then mWorkDaysPerWeek += 1
        Catch ex As Exception
            Debug.Print("colProjectNoWorkDays:Add: " & ex.Message)
            Return ""
        End Try
        Return Value.Name
    End Function

    Public ReadOnly Property Count As Integer
        Get
            Return mNoWorkDays.Count
        End Get
    End Property

    Public Sub Remove(Value As cNoWorkDay)
        Try
            mNoWorkDays.Remove(Value.Name)
        Catch ex As Exception
            Debug.Print("colProjectNoWorkDays:Remove: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lookup uses SortedList's default string comparer, so it is case-sensitive; a missing name
    ''' returns Nothing.
    ''' </summary>
    Public Default ReadOnly Property Item(pName As String) As cNoWorkDay
        Get
            Dim lNoWorkDay As cNoWorkDay = Nothing
            If mNoWorkDays.TryGetValue(pName, lNoWorkDay) Then Return lNoWorkDay
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' pIndex is 1-based in name order, so with the defaults 1 gives Friday and 2 gives Holidays.
    ''' An index out of range returns Nothing.
    ''' </summary>
    Public ReadOnly Property ItemIndexOf(pIndex As Long) As cNoWorkDay
        Get
            Try
                Return mNoWorkDayList.Item(CInt(pIndex - 1))
            Catch ex As Exception
                Debug.Print("colProjectNoWorkDays:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Nothing is reserved; with the defaults this returns 2.
    ''' </summary>
    Public Function GetUniqueID() As Long
        Return mMaxID + 1
    End Function
End Class
