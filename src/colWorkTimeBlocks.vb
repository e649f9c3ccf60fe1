''' <summary>
''' Holds one ordered set of cWorkTimeBlock entries keyed by block ID and answers working-time
''' questions for a day by walking the blocks in ID order, treating that order as chronological and
''' using only the time of day of any Date passed in. Drawing and mouse hit tests are passed on to
''' each block, and the first matching block decides a selection. Save and Load use the same record
''' pattern as the other collections: header, count, blocks and an end marker that is checked only
''' for build 126 onward. cProcessSpan holds a start and stop date and can replace them through a
''' modal date-selection dialog.
''' </summary>
<System.Serializable()> _
Public Class colWorkTimeBlocks
#Region "Class Members"
    Private mID As Int64 = 0
    ''' <summary>
    ''' The highest block ID seen so far; Add numbers blocks with ID 0 from it.
    ''' </summary>
    Private mMaxID As Int64 = 0
    Private mClonedFromID As Int64 = 0
    Private mName As String
    Private mWorkTimeBlocks As New SortedList(Of Int64, cWorkTimeBlock)
    ''' <summary>
    ''' A live view of mWorkTimeBlocks.Values in ascending ID order, which every walk in this class
    ''' uses.
    ''' </summary>
    Private mWorkTimeList As IList(Of cWorkTimeBlock) = mWorkTimeBlocks.Values
#End Region

    ''' <summary>
    ''' Writes the record byte, ID, max ID, cloned-from ID, name, block count, each block in ID
    ''' order and the end marker as an Int32.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eRecordType.recWorkTimeBlockCollection))
                .Write(mID)
                .Write(mMaxID)
                .Write(mClonedFromID)
                MainModule.SaveString(pBF, mName)
                If mWorkTimeBlocks.Count > 0 Then
                    .Write(mWorkTimeBlocks.Count)
                    For Each de In mWorkTimeList
                        If Not de.Save(pBF) Then Return False
                    Next de
                Else
                    .Write(0&)
                End If
                .Write(CInt(eEndRecordType.recWorkTimeBlockCollection))
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Work Time Blocks:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Expects the stream at this collection's record byte; the two return paths below differ in
    ''' how they read the count area before the optional end-marker check.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        With pBF
            Dim lRecordType As Byte = .ReadByte()
            If lRecordType = eRecordType.recWorkTimeBlockCollection Then
                mID = .ReadInt64()
                ' The stored counter is read only to keep the stream position and is then dropped.
                ' From here Add raises mMaxID to the highest block ID it is given.
                mMaxID = .ReadInt64() : mMaxID = 0
                mClonedFromID = .ReadInt64()
                mName = MainModule.LoadString(pBF)
                Dim pCount As Integer = pBF.ReadInt32
                ' Save writes a count of zero as an 8-byte long, so its other four bytes come before
                ' the trailing check value.
                If pCount > 0 Then
                    For Indx As Integer = 1 To pCount
                        Dim newWorkTimeBlock As New cWorkTimeBlock
                        If newWorkTimeBlock.Load(pProject, pBF) Then
                            Add(newWorkTimeBlock)
                        Else
                            ' A failed block leaves the blocks already loaded in the collection
                            ' and stops the whole load.
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load colWorkTimeBlocks:" & mID.ToString & " Invalid WorkDayTime Record)")
                            Return False
                        End If
                    Next Indx
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Loaded colWorkDayTimes:" & mID.ToString & "  " & pCount.ToString & " Time Blocks")
                    ' Files older than build 126 carry no end marker after the blocks.
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        Dim Chk As Integer = .ReadInt32
                        If Chk = eEndRecordType.recWorkTimeBlockCollection Then
                            Return True
                        Else
                            MsgBox("Error Reading WorkTimeBlock Collection Record")
                            Return False
                        End If
                    Else
                        Return True
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Loaded colWorkDayTimes: No Time Blocks")
                    .ReadInt32()
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        If .ReadInt32 <> eEndRecordType.recWorkTimeBlockCollection Then
                            MsgBox("Error Reading WorkTimeBlock Collection Record")
                            Return False
                        End If
                    End If
                    Return True
                End If
            Else
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load colWorkDayTimes: Invalid Record")
                Return False
            End If
        End With
    End Function

    ''' <summary>
    ''' The copy keeps ID 0 and records the source ID in ClonedFromID; the blocks are numbered by
    ''' the copy's own Add.
    ''' </summary>
    Public Function Clone() As colWorkTimeBlocks
        Dim nWB As New colWorkTimeBlocks
        With nWB
            .ClonedFromID = mID
            .Name = mName
            For Each de As cWorkTimeBlock In mWorkTimeList
                .Add(de.Clone)
            Next de
        End With
        Return nWB
    End Function
#Region "Class Properites"
    Public Property ClonedFromID As Int64
        Get
            Return mClonedFromID
        End Get
        Set(ByVal value As Int64)
            mClonedFromID = value
        End Set
    End Property

    ''' <summary>
    ''' If Name is empty or Nothing, it builds a label from the zero-padded ID and stores it in
    ''' Name, so the label is kept and saved later; ID 7 gives "#007-".
    ''' </summary>
    Public Overrides Function toString() As String
        If Name = "" Then
            Name = "#" & Format(mID, "000") & "-" & mName
        End If
        Return Name
    End Function

    Property WorkTimeBlocks() As SortedList(Of Int64, cWorkTimeBlock)
        Get
            Return mWorkTimeBlocks
        End Get
        Set(ByVal value As SortedList(Of Int64, cWorkTimeBlock))
            mWorkTimeBlocks = value
            ' The list view is rebound here, so WorkTimeList and every walk in this class follow
            ' the new SortedList.
            mWorkTimeList = mWorkTimeBlocks.Values
        End Set
    End Property
    Public ReadOnly Property WorkTimeList As IList(Of cWorkTimeBlock)
        Get
            Return mWorkTimeList
        End Get
    End Property
    ''' <summary>
    ''' Replaces a block with the same ID; an ID-0 block gets mMaxID plus one, and any higher
    ''' explicit ID raises mMaxID, so IDs stay unique within the set.
    ''' </summary>
    Public Function Add(ByRef Value As cWorkTimeBlock) As Int64
        If mWorkTimeBlocks.ContainsKey(Value.ID) Then Remove(Value)
        If Value.ID = 0 Then
            mMaxID += 1
            Value.ID = mMaxID
        End If
        If Value.ID > mMaxID Then mMaxID = Value.ID
        Try
            mWorkTimeBlocks.Add(Value.ID, Value)
        Catch ex As Exception
            Debug.Print("colWorkTimeBlocks:Add: " & ex.Message)
            Return 0
        End Try
        Return Value.ID
    End Function
    Public ReadOnly Property Count() As Integer
        Get
            ' Creates an empty list when the field is Nothing, so Count returns 0 instead of
            ' throwing.
            If mWorkTimeBlocks Is Nothing Then
                mWorkTimeBlocks = New SortedList(Of Int64, cWorkTimeBlock)
            End If
            Return mWorkTimeBlocks.Count
        End Get
    End Property
    Public Sub Remove(ByVal Value As cWorkTimeBlock)
        Try
            mWorkTimeBlocks.Remove(Value.ID)
        Catch ex As Exception
            Debug.Print("colWorkTimeBlocks:Remove: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The default indexer is 1-based, unlike the 0-based indexer of colWorkDayTimes; out of range
    ''' returns Nothing.
    ''' </summary>
    Default Public ReadOnly Property ItemIndexOf(ByVal pIndex As Integer) As cWorkTimeBlock
        Get
            Try
                Return mWorkTimeList(pIndex - 1)
            Catch ex As Exception
                Debug.Print("colWorkTimeBlocks:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
        End Get
    End Property
    Public Function GetUniqueID() As Int64
        Return mMaxID + 1
    End Function
    Public ReadOnly Property Item(ByVal pKey As Int64) As cWorkTimeBlock
        Get
            Dim info As cWorkTimeBlock = Nothing
            If (mWorkTimeBlocks.TryGetValue(pKey, info)) Then
                Return info
            End If
            Return Nothing
        End Get
    End Property

    Property ID As Int64
        Get
            Return mID
        End Get
        Set(ByVal value As Int64)
            mID = value
        End Set
    End Property
    Property Name As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Each block draws itself with the same scale and offsets, in ID order.
    ''' </summary>
    Public Sub Draw(ByRef pG As System.Drawing.Graphics, ByVal pPixelsPerHour As Single, ByVal pXoffset As Single, ByVal pYoffset As Single, ByVal pScaleStartHour As Int32, ByVal pScaleEndHour As Int32)
        For Each de In mWorkTimeList
            de.Draw(pG, pPixelsPerHour, pXoffset, pYoffset, pScaleStartHour, pScaleEndHour)
        Next de
    End Sub
    Public Sub ClearSelected()
        Dim newRect As New Rectangle
        For Each de In mWorkTimeList
            de.Selected = False
        Next de
    End Sub
    ''' <summary>
    ''' Returns the first block in ID order containing the point, or Nothing; blocks after it are
    ''' deselected, while earlier blocks and the found block keep their Selected state.
    ''' </summary>
    Public Function Selected(ByVal pPt As Point) As cWorkTimeBlock
        Dim SelectedBlock As cWorkTimeBlock = Nothing
        Dim SelectedFound As Boolean = False
        Dim newRect As New Rectangle
        For Each de In mWorkTimeList
            If Not SelectedFound Then
                If de.Contains(pPt) Then
                    SelectedBlock = de
                    SelectedFound = True
                End If
            Else
                de.Selected = False
            End If
        Next de
        Return SelectedBlock
    End Function
    ''' <summary>
    ''' These three hit tests return True as soon as any block reports the point over that part.
    ''' </summary>
    Public Function OverStartHandle(ByVal pPt As Point) As Boolean
        For Each de In mWorkTimeList
            If de.OverStartHandle(pPt) Then Return True
        Next de
        Return False
    End Function
    Public Function OverEndHandle(ByVal pPt As Point) As Boolean
        For Each de In mWorkTimeList
            If de.OverEndHandle(pPt) Then Return True
        Next de
        Return False
    End Function
    Public Function OverTimeBar(ByVal pPt As Point) As Boolean
        For Each de In mWorkTimeList
            If de.OverTimeBar(pPt) Then Return True
        Next de
        Return False
    End Function

    Public ReadOnly Property TimeWorking As TimeSpan
        Get
            Dim result As New TimeSpan
            For Each de In mWorkTimeList
                result += de.TimeWorking
            Next de
            Return result
        End Get
    End Property

    ''' <summary>
    ''' Time worked from pStartTime's time of day to pEndTime's; with the default blocks and 9:00 to
    ''' 14:00, block one gives 1h, block two adds its TimeWorking, and block three adds 14:00-13:00
    ''' = 1h and stops.
    ''' </summary>
    Public ReadOnly Property TimeWorkingBetween(ByVal pStartTime As Date, ByVal pEndTime As Date) As TimeSpan
        Get
            Dim Accum As New TimeSpan
            Dim StartTime As TimeSpan = pStartTime.TimeOfDay
            Dim EndTime As TimeSpan = pEndTime.TimeOfDay
            For Each de In mWorkTimeList
                If Accum = TimeSpan.Zero Then
                    ' Counting starts only in the block that contains the start time, so a start
                    ' in a gap such as 12:30 leaves the total at zero.
                    If StartTime >= de.StartTimeSpan And StartTime < de.EndTimeSpan Then
                        If EndTime < de.EndTimeSpan Then
                            Accum = EndTime.Subtract(StartTime)
                            Exit For
                        Else
                            Accum = de.EndTimeSpan.Subtract(StartTime)
                        End If
                    End If
                Else
                    ' The first block ending after the end time adds only the part before the end
                    ' time, if any, and ends the walk.
                    If EndTime < de.EndTimeSpan Then
                        If EndTime > de.StartTimeSpan Then Accum += EndTime.Subtract(de.StartTimeSpan)
                        Exit For
                    Else
                        Accum += de.TimeWorking
                    End If
                End If
            Next de
            Return Accum
        End Get
    End Property

    ''' <summary>
    ''' Time worked from pStartTime's time of day to the end of the last block; 9:30 with the
    ''' default blocks gives 0:30 plus the TimeWorking of the other three.
    ''' </summary>
    Public ReadOnly Property TimeWorkingAfter(ByVal pStartTime As Date) As TimeSpan
        Get
            Dim Accum As New TimeSpan
            Dim StartTime As TimeSpan = pStartTime.TimeOfDay
            For Each de In mWorkTimeList
                If Accum = TimeSpan.Zero Then
                    ' A start of exactly midnight counts the first block's full length and then
                    ' all the others.
                    If StartTime.TotalHours = 0 Then
                        Accum = de.EndTimeSpan.Subtract(de.StartTimeSpan)
                    Else
                        If StartTime >= de.StartTimeSpan And StartTime < de.EndTimeSpan Then
                            Accum = de.EndTimeSpan.Subtract(StartTime)
                        End If
                    End If
                Else
                    Accum += de.TimeWorking
                End If
            Next de
            Return Accum
        End Get
    End Property

    ''' <summary>
    ''' Time worked from the start of the day up to pEndTime's time of day; 11:00 gives block one's
    ''' TimeWorking plus 11:00-10:15 = 0:45.
    ''' </summary>
    Public ReadOnly Property TimeWorkingBefore(ByVal pEndTime As Date) As TimeSpan
        Get
            Dim Accum As New TimeSpan
            Dim EndTime As TimeSpan = pEndTime.TimeOfDay
            For Each de In mWorkTimeList
                ' An end of exactly midnight is treated as the end of the day, so every block's
                ' full TimeWorking is added.
                If EndTime.TotalHours = 0 Then
                    Accum += de.TimeWorking
                Else
                    If EndTime < de.EndTimeSpan Then
                        If EndTime > de.StartTimeSpan Then
                            Accum += EndTime.Subtract(de.StartTimeSpan)
                        End If
                        Exit For
                    Else
                        Accum += de.TimeWorking
                    End If
                End If
            Next de
            Return Accum
        End Get
    End Property

    ''' <summary>
    ''' Sums the blocks' seconds in an Int64 and returns the total as a Double; MinutesWorking and
    ''' HoursWorking follow the same pattern, with HoursWorking summing in a Single.
    ''' </summary>
    Public ReadOnly Property SecondsWorking As Double
        Get
            Dim Accum As Int64
            For Each de In mWorkTimeList
                Accum += de.SecondsWorking
            Next de
            Return Accum
        End Get
    End Property
    Public ReadOnly Property MinutesWorking As Double
        Get
            Dim Accum As Int64
            For Each de In mWorkTimeList
                Accum += de.MinutesWorking
            Next de
            Return Accum
        End Get
    End Property
    Public ReadOnly Property HoursWorking As Double
        Get
            Dim Accum As Single
            For Each de In mWorkTimeList
                Accum += de.HoursWorking
            Next de
            Return Accum
        End Get
    End Property
    ''' <summary>
    ''' Returns the time of day reached after working pWorkDuration from the first block; 3h with
    ''' block one worth 2h leaves 1h, which block two (10:15 start) covers, giving 11:15.
    ''' </summary>
    Public ReadOnly Property TimeSpanAfterSecondsWorking(ByVal pWorkDuration As TimeSpan) As TimeSpan
        Get
            Dim BlockDuration As TimeSpan = pWorkDuration
            Dim lastWTB As cWorkTimeBlock = Nothing
            For Each de In mWorkTimeList
                If de.SecondsWorking >= BlockDuration.TotalSeconds Then
                    Return de.StartTimeSpan + BlockDuration
                Else
                    BlockDuration = BlockDuration.Subtract(de.TimeWorking)
                    lastWTB = de
                End If
            Next de
            ' An empty set returns TimeSpan.MinValue; a duration longer than all blocks returns
            ' the last block's end time.
            If lastWTB Is Nothing Then
                Return TimeSpan.MinValue
            Else
                Debug.Print("Working overtime")
                Return lastWTB.EndTimeSpan
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same walk as the seconds version, but each block's capacity is compared in whole minutes of
    ''' the remaining duration.
    ''' </summary>
    ReadOnly Property TimeSpanAfterMinutesWorking(ByVal pWorkDuration As TimeSpan) As TimeSpan
        Get
            Dim BlockDuration As TimeSpan = pWorkDuration
            Dim lastWTB As cWorkTimeBlock = Nothing
            For Each de In mWorkTimeList
                If de.MinutesWorking >= BlockDuration.TotalMinutes Then
                    Return de.StartTimeSpan + BlockDuration
                Else
                    BlockDuration = BlockDuration.Subtract(de.TimeWorking)
                    lastWTB = de
                End If
            Next de
            If lastWTB Is Nothing Then
                Return TimeSpan.MinValue
            Else
                Debug.Print("Working overtime")
                Return lastWTB.EndTimeSpan
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same walk again, comparing each block's HoursWorking with the remaining duration in hours.
    ''' </summary>
    ReadOnly Property TimeSpanAfterHoursWorking(ByVal pWorkDuration As TimeSpan) As TimeSpan
        Get
            Dim BlockDuration As TimeSpan = pWorkDuration
            Dim lastWTB As cWorkTimeBlock = Nothing
            For Each de In mWorkTimeList
                If de.HoursWorking >= BlockDuration.TotalHours Then
                    Return de.StartTimeSpan + BlockDuration
                Else
                    BlockDuration = BlockDuration.Subtract(de.TimeWorking)
                    lastWTB = de
                End If
            Next de
            If lastWTB Is Nothing Then
                Return TimeSpan.MinValue
            Else
                Debug.Print("Working overtime")
                Return lastWTB.EndTimeSpan
            End If
        End Get
    End Property
End Class
''' <summary>
''' Holds a start and stop date, with month numbers kept as strings, and lets the user replace the
''' dates through frmSelectDateSpan.
''' </summary>
<System.Serializable()> _
Public Class cProcessSpan
    Private mStartDate As Date
    Private mStopDate As Date
    Private mStartMonth As String
    Private mStopMonth As String

    Public SelectionOK As Boolean
    Public SelectionComplete As Boolean

    Private ofSPS As frmSelectDateSpan
#Region "Constructors"
    ''' <summary>
    ''' Defaults to the first day of the current month through twelve months after today, with the
    ''' month strings left unset.
    ''' </summary>
    Sub New()
        mStartDate = New Date(DateAndTime.Year(DateAndTime.Now), DateAndTime.Month(DateAndTime.Now), 1)
        mStopDate = DateAndTime.Now.Date.AddMonths(12)
    End Sub
    Sub New(pStart As Date, pStop As Date)
        mStartDate = pStart
        ' The month number is converted to a String when it is stored.
        mStartMonth = DateAndTime.Month(pStart)
        mStopDate = pStop
        mStopMonth = DateAndTime.Month(pStop)
    End Sub
#End Region

    Property StartDate As Date
        Get
            StartDate = mStartDate
            ' Reading the date also refreshes the stored month string.
            mStartMonth = DateAndTime.Month(mStartDate)
        End Get
        Set(value As Date)
            mStartDate = value
            mStartMonth = DateAndTime.Month(value)
        End Set
    End Property
    Property StopDate As Date
        Get
            StopDate = mStopDate
            mStopMonth = DateAndTime.Month(mStopDate)
        End Get
        Set(value As Date)
            mStopDate = value
            mStopMonth = DateAndTime.Month(value)
        End Set
    End Property

    ''' <summary>
    ''' Shows the dialog modally with the current dates preset and one-day selection in each picker,
    ''' then disposes the dialog whatever the result.
    ''' </summary>
    Public Sub GetSpan()
        ofSPS = New frmSelectDateSpan
        ofSPS.mvwStart.SetDate(mStartDate)
        ofSPS.mvwStop.SetDate(mStopDate)
        ofSPS.mvwStart.MaxSelectionCount = 1
        ofSPS.mvwStop.MaxSelectionCount = 1
        ofSPS.TopLevel = True
        Dim DlgRes = ofSPS.ShowDialog
        SelectionOK = False
        If DlgRes = DialogResult.OK Then
            mStartDate = ofSPS.mvwStart.SelectionStart.Date
            mStopDate = ofSPS.mvwStop.SelectionStart.Date
            ' The stop date must be strictly later than the start date; a same-day choice is
            ' rejected.
            If mStopDate > mStartDate Then
                SelectionOK = True
            Else
                ' A rejected or cancelled selection resets both dates to Nothing, which is
                ' Date.MinValue, and leaves SelectionOK False.
                mStartDate = Nothing
                mStopDate = Nothing
            End If
        Else
            mStartDate = Nothing
            mStopDate = Nothing
        End If
        ofSPS.Dispose()
        ofSPS = Nothing
    End Sub
End Class
