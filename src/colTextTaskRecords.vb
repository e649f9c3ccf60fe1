' Builds and holds task records read from delimited text rows, keyed and sorted by record ID,
' using a header of column names to give each field its meaning. A caller sets TextHeader first
' and then passes each row to ProcessRecord or to ProcessMSProjectTextRecord. Both return False
' only when the user presses Cancel on an error message, so the caller can stop reading rows.
' ProcessMSProjectTextRecord also builds a tree of outline-number bands in mBandTreeView and fills
' mTextLinkRecords with predecessor links as a side effect. After all rows are read,
' AddBandsFromOutlineNumber must run before AddSubBandsFromBandTreeView, because the second only
' links bands that already exist in the colBands it is given.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

<Serializable()> Public Class colTextTaskRecords
    'local variable to hold collection
    Private mID As Long = 0
    ''' <summary>
    ''' Highest ID handed out by Add's auto-numbering. Explicit IDs passed to Add don't raise it,
    ''' and GetUniqueID only reads it.
    ''' </summary>
    Private mMaxID As Long = 0
    ''' <summary>
    ''' Set by Clone to the source collection's ID. It stays 0 on a collection that was not made by
    ''' Clone.
    ''' </summary>
    Private mClonedFromID As Long = 0
    Private mName As String
    ''' <summary>
    ''' Keyed by record ID, so iterating yields records in ascending ID order. A record whose ID is
    ''' already stored replaces the stored one through Add.
    ''' </summary>
    Private mTextRecords As New SortedList(Of Long, cTextTaskRecord)
    ''' <summary>
    ''' SortedList.Values is a live view, so this list follows every Add and Remove. It must be
    ''' re-pointed whenever mTextRecords is replaced, as the TextRecords setter does. ItemIndexOf
    ''' indexes into it.
    ''' </summary>
    Private mTextRecordList As IList(Of cTextTaskRecord) = mTextRecords.Values
    ''' <summary>
    ''' Column names in field order. Field i of a row is interpreted by name i.
    ''' </summary>
    Private mTextHeader() As String
    ''' <summary>
    ''' Cached UBound of the header. A row is parsed only when its own UBound equals this, meaning
    ''' it has the same number of fields.
    ''' </summary>
    Private mTextHeaderUpperBound As Integer
    ''' <summary>
    ''' Starts at MaxValue, and mFinishDate at MinValue, so the first parsed date always replaces
    ''' them. Afterwards they hold the earliest start and latest finish seen across scheduled and
    ''' actual dates of all processed rows.
    ''' </summary>
    Private mStartDate As Date = Date.MaxValue
    Private mFinishDate As Date = Date.MinValue

    ''' <summary>
    ''' Used as an in-memory tree of outline-number segments. Each node's key is one segment, its
    ''' Text is the full outline number down to it (for example "1.2"), and its Tag is the band ID.
    ''' </summary>
    Private mBandTreeView As New TreeView
    ''' <summary>
    ''' Last band ID given to a tree node. IDs start at 1 and follow the order in which each outline
    ''' prefix is first seen.
    ''' </summary>
    Private iMaxBandID As Integer = 0
    ''' <summary>
    ''' Predecessor links gathered by ProcessMSProjectTextRecord through ProcessPredecessorsField.
    ''' </summary>
    Private mTextLinkRecords As New colTextLinkRecords

    ''' <summary>
    ''' The setter keeps the caller's array rather than a copy and trims spaces from its elements in
    ''' place, so the caller's array ends up trimmed too. Only the space character is trimmed. It
    ''' must be set before any row is processed, because both row methods compare against
    ''' mTextHeaderUpperBound and index mTextHeader.
    ''' </summary>
    Property TextHeader() As String()
        Get
            Return mTextHeader
        End Get
        Set(ByVal Value() As String)
            Dim i As Integer

            mTextHeader = Value

            mTextHeaderUpperBound = UBound(mTextHeader)
            For i = 0 To mTextHeaderUpperBound
                mTextHeader(i) = mTextHeader(i).Trim(" "c)
            Next i
        End Set
    End Property

#Region "Links"
    ''' <summary>
    ''' Setting this redirects all later links from ProcessPredecessorsField into the new
    ''' collection.
    ''' </summary>
    Public Property TextLinkRecords() As colTextLinkRecords
        Get
            Return mTextLinkRecords
        End Get
        Set(ByVal Value As colTextLinkRecords)
            mTextLinkRecords = Value

        End Set
    End Property
#End Region

#Region "Text Record Proccess"

    ''' <summary>
    ''' Parses one row, already split into fields, against TextHeader and adds the resulting record.
    ''' The result means "keep going": it is True on success and also when the user presses OK on an
    ''' error message, and False only on Cancel. Header names match case-insensitively, and columns
    ''' with unknown names are ignored.
    ''' </summary>
    Public Function ProcessRecord(ByVal pTextRecord() As String) As Boolean
        Dim lcRecordLength As Integer
        Dim lcMsgResult As MsgBoxResult
        Dim lcString As String
        Dim lcHeaderWord As String
        Dim i As Integer
        Dim lcAddTextRecord As Boolean
        Dim lcTextTaskRecord As cTextTaskRecord
        Dim lcMsg As String
        Dim lcException As Exception

        ' A row whose field count differs from the header's is not parsed at all. It only raises
        ' the message.
        lcRecordLength = UBound(pTextRecord)
        If lcRecordLength <> mTextHeaderUpperBound Then
            ' The first five fields are quoted only when the row has seven or more fields; shorter
            ' rows get the bare text.
            If lcRecordLength > 5 Then
                lcMsg = "Invalid Activity Record" & vbCrLf &
                    pTextRecord(0).ToString & "," &
                    pTextRecord(1).ToString & "," &
                    pTextRecord(2).ToString & "," &
                    pTextRecord(3).ToString & "," &
                    pTextRecord(4).ToString
            Else
                lcMsg = "Invalid Activity Record"
            End If
            lcMsgResult = MsgBox(lcMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel)
            If lcMsgResult = vbCancel Then
                Return False
            End If
            Return True
        End If
        Try
            lcTextTaskRecord = New cTextTaskRecord

            With lcTextTaskRecord
                ' Becomes True once any column yields a usable value. A row whose fields are all
                ' blank or unparsable is reported instead of added.
                lcAddTextRecord = False
                For i = 0 To mTextHeaderUpperBound
                    lcHeaderWord = mTextHeader(i)
                    lcString = pTextRecord(i)
                    ' Numeric and date columns that fail IsNumeric or IsDate leave their property
                    ' at its default and do not count toward adding the row.
                    Select Case lcHeaderWord.ToUpper
                        Case "BANDID"
                            If IsNumeric(lcString) Then
                                .BandID = CLng(lcString)
                                lcAddTextRecord = True
                            End If
                        Case "BANDNAME"
                            .BandName = lcString
                            lcAddTextRecord = True
                        Case "PARENTBANDID"
                            If IsNumeric(lcString) Then
                                .ParentBandID = CLng(lcString)
                                lcAddTextRecord = True
                            End If
                        Case "TASKID"
                            If IsNumeric(lcString) Then
                                .TaskID = CLng(lcString)
                                lcAddTextRecord = True
                            End If
                        Case "TASKNAME"
                            .TaskName = lcString
                            lcAddTextRecord = True
                        Case "ROWID"
                            If IsNumeric(lcString) Then
                                .RowID = CInt(lcString)
                                lcAddTextRecord = True
                            End If
                        ' Start and finish fill each other when only one is known, relying on an
                        ' unset date equalling Date.MinValue, so column order matters. Example: a
                        ' ScheduledStart of "3/1" followed by a blank ScheduledFinish stores the
                        ' start, copies it into the finish because the finish is still MinValue,
                        ' and the blank finish column then copies the start again. If the finish
                        ' column comes first with a date, a blank start column copies the finish
                        ' into the start.
                        Case "SCHEDULEDSTART"
                            If IsDate(lcString) Then
                                .ScheduledStart = CDate(lcString)
                                ' The flag is raised here only when this start widens the
                                ' collection's span or fills an empty finish. A start later than
                                ' mStartDate on a row whose finish is already set does not raise
                                ' it by itself.
                                If .ScheduledStart < mStartDate Then
                                    mStartDate = .ScheduledStart
                                    lcAddTextRecord = True
                                End If
                                If .ScheduledFinish = Date.MinValue Then
                                    .ScheduledFinish = .ScheduledStart
                                    lcAddTextRecord = True
                                End If
                            Else
                                If .ScheduledFinish <> Date.MinValue Then
                                    .ScheduledStart = .ScheduledFinish
                                    lcAddTextRecord = True
                                End If
                            End If
                        Case "SCHEDULEDFINISH"
                            If IsDate(lcString) Then
                                .ScheduledFinish = CDate(lcString)
                                ' As with the start, only widening the span raises the flag.
                                ' Copying the finish into an empty start does not raise it.
                                If .ScheduledFinish > mFinishDate Then
                                    mFinishDate = .ScheduledFinish
                                    lcAddTextRecord = True
                                End If
                                If .ScheduledStart = Date.MinValue Then
                                    .ScheduledStart = .ScheduledFinish
                                End If
                            Else
                                If .ScheduledStart <> Date.MinValue Then
                                    .ScheduledFinish = .ScheduledStart
                                End If
                            End If
                        Case "DURATION"
                            If IsNumeric(lcString) Then
                                .Duration = CSng(lcString)
                                lcAddTextRecord = True
                            End If
                        ' Only the exact, case-sensitive texts "Work" and "Cal" set the type. Any
                        ' other text leaves it unset and does not count toward adding the row.
                        Case "DURATIONTYPE"
                            If lcString = "Work" Then
                                .DurationType = DalreliaGeneral.eDurationType.WorkTime
                                lcAddTextRecord = True
                            ElseIf lcString = "Cal" Then
                                .DurationType = DalreliaGeneral.eDurationType.SpanTime
                                lcAddTextRecord = True
                            End If
                        Case "DURATIONCOMPLETE"
                            If IsNumeric(lcString) Then
                                .DurationComplete = CSng(lcString)
                                lcAddTextRecord = True
                            End If
                        Case "DURATIONREMAINING"
                            If IsNumeric(lcString) Then
                                .DurationRemaining = CSng(lcString)
                                lcAddTextRecord = True
                            End If
                        ' Actual dates also widen the collection's span, so StartDate and
                        ' FinishDate cover both planned and actual dates.
                        Case "ACTUALSTART"
                            If IsDate(lcString) Then
                                .ActualStart = CDate(lcString)
                                lcAddTextRecord = True
                                If .ActualStart < mStartDate Then
                                    mStartDate = .ActualStart
                                End If
                            End If
                        Case "ACTUALFINISH"
                            If IsDate(lcString) Then
                                .ActualFinish = CDate(lcString)
                                lcAddTextRecord = True
                                If .ActualFinish > mFinishDate Then
                                    mFinishDate = .ActualFinish
                                End If
                            End If
                        Case "PREDECESSORS"
                            .Predecessors = lcString
                            lcAddTextRecord = True
                        Case "SUCCESSORS"
                            .Successors = lcString
                            lcAddTextRecord = True
                        ' Any value other than exactly "No", including an empty field or "no",
                        ' makes the record a summary. MILESTONE below follows the same rule.
                        Case "SUMMARY"
                            If lcString = "No" Then
                                .Summary = False
                            Else
                                .Summary = True
                            End If
                            lcAddTextRecord = True
                        Case "MILESTONE"
                            If lcString = "No" Then
                                .MileStone = False
                            Else
                                .MileStone = True
                            End If
                            lcAddTextRecord = True
                    End Select
                Next i
            End With
            ' Add assigns an ID when the record's ID is 0 and replaces any stored record with the
            ' same ID.
            If lcAddTextRecord Then
                Add(lcTextTaskRecord)
            Else
                If lcRecordLength > 5 Then
                    lcMsg = "Invalid Activity Record" & vbCrLf & _
                        pTextRecord(0).ToString & "," & _
                        pTextRecord(1).ToString & "," & _
                        pTextRecord(2).ToString & "," & _
                        pTextRecord(3).ToString & "," & _
                        pTextRecord(4).ToString
                Else
                    lcMsg = "Invalid Activity Record"
                End If
                lcMsgResult = MsgBox(lcMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel)
                If lcMsgResult = vbCancel Then
                    Return False
                Else
                    Return True
                End If
            End If
        Catch lcException
            If lcRecordLength > 5 Then
                lcMsg = "Invalid Activity Record" & vbCrLf &
                    pTextRecord(0).ToString & "," &
                    pTextRecord(1).ToString & "," &
                    pTextRecord(2).ToString & "," &
                    pTextRecord(3).ToString & "," &
                    pTextRecord(4).ToString
            Else
                lcMsg = "Invalid Activity Record"
            End If
            lcMsgResult = MsgBox(lcMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel)
            If lcMsgResult = vbCancel Then
                Return False
            Else
                Return True
            End If
        End Try
        ' Reached only after the record was added.
        Return True

    End Function

    ''' <summary>
    ''' Same contract as ProcessRecord (True to continue, False on Cancel) but for a different set
    ''' of column names. It also derives the record's band from its outline number, registering the
    ''' outline in mBandTreeView, and stores predecessor links in mTextLinkRecords while parsing.
    ''' </summary>
    Public Function ProcessMSProjectTextRecord(ByVal pTextRecord() As String) As Boolean
        Dim lcRecordLength As Integer
        Dim lcMsgResult As MsgBoxResult
        Dim lcString As String
        Dim lcHeaderWord As String
        Dim i As Integer
        Dim lcAddTextRecord As Boolean
        Dim lcTextTaskRecord As cTextTaskRecord
        Dim lcMsg As String
        Dim lcException As Exception
        Dim lcBandID As Long

        lcRecordLength = UBound(pTextRecord)
        If lcRecordLength <> mTextHeaderUpperBound Then
            If lcRecordLength > 5 Then
                lcMsg = "Invalid Activity Record" & vbCrLf &
                    pTextRecord(0).ToString & "," &
                    pTextRecord(1).ToString & "," &
                    pTextRecord(2).ToString & "," &
                    pTextRecord(3).ToString & "," &
                    pTextRecord(4).ToString
            Else
                lcMsg = "Invalid Activity Record"
            End If
            lcMsgResult = MsgBox(lcMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel)
            If lcMsgResult = vbCancel Then
                Return False
            Else
                Return True
            End If
        End If
        Try
            lcTextTaskRecord = New cTextTaskRecord

            With lcTextTaskRecord
                lcAddTextRecord = False
                For i = 0 To mTextHeaderUpperBound
                    lcHeaderWord = mTextHeader(i)
                    lcString = pTextRecord(i)
                    Select Case lcHeaderWord.ToUpper
                        ' Any BandID taken from TEXT2 is overwritten after the loop by the band
                        ' derived from the outline number whenever the row is accepted.
                        Case "TEXT2" ' Outline_Level Number
                            If IsNumeric(lcString) Then
                                .BandID = CLng(lcString)
                                lcAddTextRecord = True
                            End If
                        Case "OUTLINE_NUMBER"
                            .OutlineNumber = lcString
                            lcAddTextRecord = True
                        Case "OUTLINE_LEVEL"
                            If IsNumeric(lcString) Then
                                ' The numeric text is assigned to OutlineLevel directly; Option
                                ' Strict Off performs the conversion.
                                .OutlineLevel = lcString
                                lcAddTextRecord = True
                            End If
                        Case "BANDNAME"
                            .BandName = lcString
                            lcAddTextRecord = True
                        Case "PARENTBANDID"
                            If IsNumeric(lcString) Then
                                .ParentBandID = CLng(lcString)
                                lcAddTextRecord = True
                            End If
                        ' TaskID comes from TEXT1 only when the field is non-empty and numeric.
                        Case "TEXT1" ' ID Number ended up in Text1 also Unique ID !!!!!!! 
                            If lcString <> "" Then
                                If IsNumeric(lcString) Then
                                    .TaskID = CLng(lcString)
                                    lcAddTextRecord = True
                                End If
                            End If
                        ' UNIQUE_ID fills TaskID only if nothing set it earlier in the row. When
                        ' TEXT1 precedes UNIQUE_ID, the TEXT1 value is kept; when TEXT1 follows,
                        ' it overwrites this fallback. The check on two fixed IDs only writes
                        ' debug output and does not change the record.
                        Case "UNIQUE_ID"
                            If IsNumeric(lcString) Then
                                .MspUniqueID = CLng(lcString)
                                If .MspUniqueID = 1006 Or
                                    .MspUniqueID = 1034 Then
                                    Debug.Print("Task Found")
                                End If

                                If .TaskID = 0 Then
                                    .TaskID = .MspUniqueID
                                End If
                                lcAddTextRecord = True
                            End If
                        Case "NAME"
                            .TaskName = lcString
                            lcAddTextRecord = True
                        Case "TEXT3" ' Microsoft Project Row Number ended up in the Text3
                            If IsNumeric(lcString) Then
                                .RowID = CInt(lcString)
                                lcAddTextRecord = True
                            End If
                        Case "START_DATE"
                            ' Debug output only. Apart from this check, the column follows the
                            ' same start and finish fill rules as SCHEDULEDSTART in ProcessRecord.
                            If .TaskID = 1006 Or
                                    .TaskID = 1034 Then
                                Debug.Print("Task Found")
                            End If
                            If IsDate(lcString) Then
                                .ScheduledStart = CDate(lcString)
                                If .ScheduledStart < mStartDate Then
                                    mStartDate = .ScheduledStart
                                    lcAddTextRecord = True
                                End If
                                If .ScheduledFinish = Date.MinValue Then
                                    .ScheduledFinish = .ScheduledStart
                                    lcAddTextRecord = True
                                End If
                            Else
                                If .ScheduledFinish <> Date.MinValue Then
                                    .ScheduledStart = .ScheduledFinish
                                    lcAddTextRecord = True
                                End If
                            End If
                        Case "FINISH_DATE"
                            If IsDate(lcString) Then
                                .ScheduledFinish = CDate(lcString)
                                If .ScheduledFinish > mFinishDate Then
                                    mFinishDate = .ScheduledFinish
                                    lcAddTextRecord = True
                                End If
                                If .ScheduledStart = Date.MinValue Then
                                    .ScheduledStart = .ScheduledFinish
                                End If
                            Else
                                If .ScheduledStart <> Date.MinValue Then
                                    .ScheduledFinish = .ScheduledStart
                                End If
                            End If
                        Case "DURATION"
                            If IsNumeric(lcString) Then
                                .Duration = CSng(lcString)
                                lcAddTextRecord = True
                            End If
                        Case "DURATIONTYPE"
                            If lcString = "Work" Then
                                .DurationType = DalreliaGeneral.eDurationType.WorkTime
                                lcAddTextRecord = True
                            ElseIf lcString = "Cal" Then
                                .DurationType = DalreliaGeneral.eDurationType.SpanTime
                                lcAddTextRecord = True
                            End If
                        Case "DURATIONCOMPLETE"
                            If IsNumeric(lcString) Then
                                .DurationComplete = CSng(lcString)
                                lcAddTextRecord = True
                            End If
                        Case "DURATIONREMAINING"
                            If IsNumeric(lcString) Then
                                .DurationRemaining = CSng(lcString)
                                lcAddTextRecord = True
                            End If
                        Case "ACTUAL_START"
                            If IsDate(lcString) Then
                                .ActualStart = CDate(lcString)
                                lcAddTextRecord = True
                                If .ActualStart < mStartDate Then
                                    mStartDate = .ActualStart
                                End If
                            End If
                        Case "ACTUAL_FINISH"
                            If IsDate(lcString) Then
                                .ActualFinish = CDate(lcString)
                                lcAddTextRecord = True
                                If .ActualFinish > mFinishDate Then
                                    mFinishDate = .ActualFinish
                                End If
                            End If
                        ' Links are stored immediately, using whatever TaskID holds when this
                        ' column is reached, so TEXT1 or UNIQUE_ID must come earlier in the header
                        ' for the links to carry this task's ID. The links stay in
                        ' mTextLinkRecords even if the row is later rejected.
                        Case "UNIQUE_ID_PREDECESSORS"
                            ProcessPredecessors(lcString, .TaskID)
                            lcAddTextRecord = True
                        ' The successor text itself is not read; the column only counts toward
                        ' adding the row.
                        Case "UNIQUE_ID_SUCCESSORS"
                            lcAddTextRecord = True
                        Case "MILESTONE"
                            If lcString = "No" Then
                                .MileStone = False
                            Else
                                .MileStone = True
                            End If
                            lcAddTextRecord = True
                        Case "SUMMARY"
                            If lcString = "No" Then
                                .Summary = False
                            Else
                                .Summary = True
                            End If
                            lcAddTextRecord = True
                        ' Only these eight exact texts set a constraint type. Any other text
                        ' leaves the property unchanged but still counts toward adding the row.
                        Case "CONSTRAINT_TYPE"
                            Dim lcConstraintType As String = lcString
                            Select Case lcConstraintType
                                Case "As Soon As Possible"
                                    .ConstraintType = DalreliaGeneral.eConstrainType.AsSoonAsPossible
                                Case "As Late As Possible"
                                    .ConstraintType = DalreliaGeneral.eConstrainType.AsLateAsPossible
                                Case "Finish No Earlier Than"
                                    .ConstraintType = DalreliaGeneral.eConstrainType.FinishNoEarlierThan
                                Case "Finish No Later Than"
                                    .ConstraintType = DalreliaGeneral.eConstrainType.FinishNoLaterThan
                                Case "Must Finish On"
                                    .ConstraintType = DalreliaGeneral.eConstrainType.MustFinishOn
                                Case "Must Start On"
                                    .ConstraintType = DalreliaGeneral.eConstrainType.MustStartOn
                                Case "Start No Earlier Than"
                                    .ConstraintType = DalreliaGeneral.eConstrainType.StartNoEarlierThan
                                Case "Start No Later Than"
                                    .ConstraintType = DalreliaGeneral.eConstrainType.StartNoLaterThan
                            End Select
                            lcAddTextRecord = True
                        Case "CONSTRAINT_DATE"
                            If IsDate(lcString) Then
                                .ConstraintDate = CDate(lcString)
                                lcAddTextRecord = True
                            End If
                        Case "CREATED"
                            If IsDate(lcString) Then
                                .Created = CDate(lcString)
                                lcAddTextRecord = True
                            End If
                    End Select
                Next i
            End With
            ' Example: a non-summary task with outline "2.3" lands in the band for "2", the same
            ' band a summary task "2" gets. A result of 0, from a blank outline or a non-numeric
            ' first segment, falls back to band 1.
            If lcAddTextRecord Then
                lcBandID = BandIdFromOutlineNumber(lcTextTaskRecord.OutlineNumber, lcTextTaskRecord.Summary)
                If lcBandID = 0 Then
                    lcBandID = 1
                End If
                lcTextTaskRecord.BandID = lcBandID
                ' A summary's band name is its task name. Other records keep any BANDNAME value
                ' or, if it is empty, get "Band " plus the ID, for example "Band 4".
                If lcTextTaskRecord.Summary Then
                    lcTextTaskRecord.BandName = lcTextTaskRecord.TaskName
                ElseIf lcTextTaskRecord.BandName = "" Then
                    lcTextTaskRecord.BandName = "Band " & lcBandID

                End If
                Add(lcTextTaskRecord)
            Else
                If lcRecordLength > 5 Then
                    lcMsg = "Invalid Activity Record" & vbCrLf & _
                        pTextRecord(0).ToString & "," & _
                        pTextRecord(1).ToString & "," & _
                        pTextRecord(2).ToString & "," & _
                        pTextRecord(3).ToString & "," & _
                        pTextRecord(4).ToString
                Else
                    lcMsg = "Invalid Activity Record"
                End If
                lcMsgResult = MsgBox(lcMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel)
                If lcMsgResult = vbCancel Then
                    Return False
                Else
                    Return True
                End If
            End If
        Catch lcException
            If lcRecordLength > 5 Then
                lcMsg = "Invalid Activity Record" & vbCrLf &
                    pTextRecord(0).ToString & "," &
                    pTextRecord(1).ToString & "," &
                    pTextRecord(2).ToString & "," &
                    pTextRecord(3).ToString & "," &
                    pTextRecord(4).ToString
            Else
                lcMsg = "Invalid Activity Record"
            End If
            lcMsgResult = MsgBox(lcMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel)
            If lcMsgResult = vbCancel Then
                Return False
            Else
                Return True
            End If
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Splits an outline number into segments and lets ProcessBands find or create the matching
    ''' tree path, returning that node's band ID. A top-level summary keeps its own number, while a
    ''' top-level non-summary task with no dot is put under segment "1". Example: summary "3" gives
    ''' ["3"], non-summary "3" gives ["1"], and "3.2" gives ["3","2"]. An empty outline returns 0
    ''' before any tree node is created.
    ''' </summary>
    Public Function BandIdFromOutlineNumber(pOutlineNumber As String, pSummary As Boolean) As Long
        Dim lcStrings() As String
        Dim lcDelimiter As String = "."
        If pOutlineNumber.Contains(".") = False Then
            If pSummary Then
                ReDim lcStrings(0)
                lcStrings(0) = pOutlineNumber
            Else
                ReDim lcStrings(0)
                lcStrings(0) = "1"
            End If
        Else
            lcStrings = Split(pOutlineNumber, lcDelimiter)
        End If
        Try
            If pOutlineNumber.Length = 0 Then
                Return 0
            End If
            Return ProcessBands(lcStrings, pSummary)
        Catch lcException As Exception
            MsgBox("Error Processing Band Outline Number:", MsgBoxStyle.Information)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Creates bands for every tree root and, through recursion, for all of their descendants,
    ''' visiting roots in tree order.
    ''' </summary>
    Public Sub AddBandsFromOutlineNumber(pProject As cDalreliaProject, pBands As colBands, pProperties As cProperties, pRows As colChartRows)
        Try
            For Each lcNode As TreeNode In mBandTreeView.Nodes
                AddOutlineBandsToDalreliaBands(pProject, pBands, pProperties, pRows, lcNode)
            Next
        Catch lcException As Exception

            Debug.Print("Add Bands From Outline Number Error")
        End Try
    End Sub

    ''' <summary>
    ''' Works depth first, creating a parent's band before its children's. The band ID is the node's
    ''' Tag and its name is the node's Text, an outline number such as "1.2". An ID already present
    ''' in pBands is left as it is, but its children are still visited. An exception ends only this
    ''' node's remaining children, because each recursive call has its own Catch.
    ''' </summary>
    Public Sub AddOutlineBandsToDalreliaBands(pProject As cDalreliaProject, pBands As colBands, pProperties As cProperties, pRows As colChartRows, pBandTreeNode As TreeNode)
        Dim lcBandID As Long
        Dim lcNewDalreliaBand As cBand
        Try
            lcBandID = pBandTreeNode.Tag
            lcNewDalreliaBand = pBands.Item(lcBandID)
            If lcNewDalreliaBand Is Nothing Then
                lcNewDalreliaBand = New cBand(pProject, lcBandID, pProperties, pRows, True)
                lcNewDalreliaBand.Name = pBandTreeNode.Text
                pBands.Add(lcNewDalreliaBand)
            End If
            For Each lcNode As TreeNode In pBandTreeNode.Nodes
                AddOutlineBandsToDalreliaBands(pProject, pBands, pProperties, pRows, lcNode)
            Next
        Catch lcException As Exception
            Debug.Print("Add AddOutlineBandsToDalreliaBands Error")
        End Try
    End Sub


    ''' <summary>
    ''' Needs the bands created by AddBandsFromOutlineNumber first; nodes without a matching band
    ''' are skipped.
    ''' </summary>
    Public Sub AddSubBandsFromBandTreeView(pBands As colBands)
        Try
            For Each lcBandTreeNode As TreeNode In mBandTreeView.Nodes
                AddSubBandsToBand(pBands, lcBandTreeNode)
            Next
        Catch lcException As Exception
            Debug.Print("Add Sub Bands From TreeView Error")
        End Try
    End Sub

    ''' <summary>
    ''' Attaches each child band that exists to this node's band and recurses into it. A child with
    ''' no band skips its whole subtree, and a missing parent band skips all of its children.
    ''' ResetSpanFromRootBand runs after a band's children are attached and processed, so deeper
    ''' bands are reset before their parents.
    ''' </summary>
    Public Sub AddSubBandsToBand(pbands As colBands, pBandTreeNode As TreeNode)
        Dim lcBand As cBand
        Dim lcBandID As Long
        Dim lcSubBand As cBand
        Dim lcSubBandID As Long

        Try

            lcBandID = pBandTreeNode.Tag
            lcBand = pbands.Item(lcBandID)
            If Not lcBand Is Nothing Then
                For Each lcSubBandNode As TreeNode In pBandTreeNode.Nodes
                    lcSubBandID = lcSubBandNode.Tag
                    lcSubBand = pbands.Item(lcSubBandID)
                    If Not lcSubBand Is Nothing Then
                        lcBand.AddSubBand(lcSubBand)
                        AddSubBandsToBand(pbands, lcSubBandNode)
                    End If
                Next
                lcBand.ResetSpanFromRootBand()
            End If
        Catch lcException As Exception
            Debug.Print("Add Sub Bands to Band Error")
        End Try

    End Sub
    ''' <summary>
    ''' Walks the segments from the root, finding each node by its segment key and adding it with
    ''' the next band ID when missing, and returns the Tag of the deepest node reached. For a
    ''' non-summary task the last segment, the task's own position, is dropped so the task lands in
    ''' its parent's band; a single segment is kept. Example on an empty tree: summary "1.2" creates
    ''' node "1" with ID 1 and child "2" (Text "1.2") with ID 2, returning 2. A later non-summary
    ''' "1.2.5" walks 1 then 2 and also returns 2.
    ''' </summary>
    Public Function ProcessBands(pTextBands() As String, pSummary As Boolean) As Long
        Dim lcBandOutlineNumber As String
        Dim lcMsgResult As MsgBoxResult
        Dim lcTreeNode As TreeNode = Nothing
        Dim lcTreeChildNode As TreeNode
        Dim i As Integer
        Dim lcTextBandNumber As Integer
        Dim lcRecordLength As Integer
        Dim lcValue As String
        Dim lcText As String
        Dim lcException As Exception

        lcBandOutlineNumber = ""
        lcRecordLength = UBound(pTextBands)
        If pSummary = False Then
            If lcRecordLength > 0 Then
                lcRecordLength -= 1
            End If
        End If
        Try
            If lcRecordLength >= 0 Then
                For i = 0 To lcRecordLength
                    lcValue = pTextBands(i)
                    ' A non-numeric segment ends the walk. The deepest node reached so far gives
                    ' the ID, or 0 when the first segment is non-numeric.
                    If IsNumeric(lcValue) Then
                        lcTextBandNumber = CInt(lcValue)
                        If i = 0 Then
                            lcBandOutlineNumber = lcValue
                            ' The key indexer of TreeNodeCollection returns Nothing for an absent
                            ' key, which leads to adding the node. Keys are unique only among
                            ' siblings, so "2" under "1" and a root "2" are different nodes.
                            lcTreeNode = mBandTreeView.Nodes(lcValue)
                            If lcTreeNode Is Nothing Then
                                lcTreeNode = mBandTreeView.Nodes.Add(lcValue, lcBandOutlineNumber)
                                iMaxBandID = iMaxBandID + 1
                                lcTreeNode.Tag = iMaxBandID
                            End If
                        Else
                            lcBandOutlineNumber = lcBandOutlineNumber & "." & lcValue
                            If Not lcTreeNode Is Nothing Then
                                lcTreeChildNode = lcTreeNode.Nodes(lcValue)
                                If lcTreeChildNode Is Nothing Then
                                    lcTreeChildNode = lcTreeNode.Nodes.Add(lcValue, lcBandOutlineNumber)
                                    iMaxBandID = iMaxBandID + 1
                                    lcTreeChildNode.Tag = iMaxBandID
                                End If
                                lcTreeNode = lcTreeChildNode
                            End If
                        End If
                    Else
                        Exit For
                    End If
                Next i
                If Not lcTreeNode Is Nothing Then
                    Return CLng(lcTreeNode.Tag)
                End If
                Return 0
            Else
                Return 0
            End If

        Catch lcException
            ' Both buttons return 0, so the record falls back to band 1 in
            ' ProcessMSProjectTextRecord.
            lcText = "Invalid Band Outline Number Record "
            lcMsgResult = MsgBox(lcText, MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel)
            If lcMsgResult = vbCancel Then
                Return 0
            Else
                Return 0
            End If
        End Try
        Return 0
    End Function


    ''' <summary>
    ''' Entries are comma-separated, each shaped like "12FS+2 days". Empty text adds no links.
    ''' </summary>
    Public Sub ProcessPredecessors(pTextField As String, pSuccID As Long)
        Dim lcStrings() As String
        Dim lcDelimiter As String = ","

        lcStrings = Split(pTextField, lcDelimiter)
        Try
            If pTextField.Length = 0 Then
                Exit Sub
            End If
            ProcessPredecessorsField(lcStrings, pSuccID)
        Catch lcException As Exception
            MsgBox("Error Processing Predecessors:", MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one link per entry, all sharing the successor pSuccID. Each link is added at the start
    ''' of the next iteration, and the last one after the loop. Example: ["3FS+2 days","5"] gives
    ''' (3, FinishToStart, lag 2) and (5, FinishToStart, lag 0). If entry i throws, the links before
    ''' it are already added, and entry i and later ones are not.
    ''' </summary>
    Public Function ProcessPredecessorsField(pTextPredecessors() As String, pSuccID As Long) As Boolean
        Dim lcRecordLength As Integer
        Dim i As Integer
        Dim lcMsgResult As MsgBoxResult
        Dim lcPredecessor As String
        Dim lcAddTextLinkRecord As Boolean
        Dim lcLinkRecord As cTextLinkRecord
        Dim lcMsg As String
        Dim lcException As Exception

        lcRecordLength = UBound(pTextPredecessors)
        Try

            lcAddTextLinkRecord = False
            For i = 0 To lcRecordLength
                If lcAddTextLinkRecord Then
                    mTextLinkRecords.Add(lcLinkRecord)
                End If
                lcLinkRecord = New cTextLinkRecord

                With lcLinkRecord
                    lcPredecessor = pTextPredecessors(i)
                    .PredID = LinkPredIDFromText(lcPredecessor)
                    .LinkType = LinkTypeFromText(lcPredecessor)
                    .LinkLag = LinkLagFromText(lcPredecessor)
                    .SuccID = pSuccID
                    lcAddTextLinkRecord = True
                End With
            Next i
            If lcAddTextLinkRecord Then
                mTextLinkRecords.Add(lcLinkRecord)
            End If
        Catch lcException
            lcMsg = "Invalid Predecessor Record "
            ' The result is ignored by ProcessPredecessors, so Cancel here does not stop the row.
            lcMsgResult = MsgBox(lcMsg, MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel)
            If lcMsgResult = vbCancel Then
                Return False
            Else
                Return True
            End If
        End Try
        Return True
    End Function
#End Region

#Region "Process Predecessors"
    ''' <summary>
    ''' A purely numeric entry is returned as it is, converted under Option Strict Off. Otherwise
    ''' the result is the first run of digits, taken only when a non-digit follows it. Examples:
    ''' "12SS" gives 12 and "3FS+2 days" gives 3, while "SS12", whose digits run to the end, gives
    ''' 0.
    ''' </summary>
    Private Function LinkPredIDFromText(ByVal pPredText As String) As Integer
        Dim lcLinkPredString As String
        Dim lcField As String
        Dim lcEndID As Integer = -1
        Dim lcStartID As Integer = -1
        Dim i As Integer
        Dim lcLinkChar As Char() = {"S"c, "F"c}

        If IsNumeric(pPredText) Then
            Return pPredText
        End If

        For i = 0 To pPredText.Length - 1
            lcField = pPredText.Substring(i, 1)
            If lcStartID < 0 Then
                If IsNumeric(lcField) Then
                    lcStartID = i
                End If
            Else
                If Not IsNumeric(lcField) Then
                    lcEndID = i - 1
                    Exit For
                End If
            End If
        Next
        If lcStartID >= 0 And lcEndID >= lcStartID Then
            lcLinkPredString = pPredText.Substring(lcStartID, lcEndID + 1 - lcStartID)
            Return CInt(lcLinkPredString)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' The sign comes from the first "+" or "-" in the text, and the size comes from the text
    ''' between that sign and " day". Examples: "3FS+2 days" gives 2 and "3FS-1 day" gives -1. No
    ''' sign, no " day", or non-numeric text in between gives 0. CInt rounds fractions, so "1.5"
    ''' becomes 2. lcStartIndex holds the lag value here.
    ''' </summary>
    Function LinkLagFromText(ByVal pPredText As String) As Integer
        Dim lcDaysIndex As Integer
        Dim lcLagText As String

        Dim lcStartIndex As Integer = 0
        Dim lcEndIndex As Integer
        Dim lcLagChar As Char() = {"+"c, "-"c}
        Dim lcPlusMinus As String

        lcEndIndex = pPredText.IndexOfAny(lcLagChar)
        If lcEndIndex > -1 Then
            lcPlusMinus = pPredText.Substring(lcEndIndex, 1)
            lcDaysIndex = pPredText.IndexOf(" day")
            If lcDaysIndex > -1 Then
                lcEndIndex += 1
                lcLagText = pPredText.Substring(lcEndIndex, lcDaysIndex - lcEndIndex)
                If IsNumeric(lcLagText) Then
                    lcStartIndex = CInt(lcLagText)
                    If lcPlusMinus = "-" Then
                        lcStartIndex = 0 - lcStartIndex
                    End If
                End If
            End If

            Return lcStartIndex
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Reads the first uppercase S or F and the character after it; "3FS+2 days" gives "FS". The
    ''' match is case-sensitive, so lowercase letters in "days" don't count. An unrecognised pair,
    ''' or no S or F at all, gives FinishToStart. If the S or F is the last character, Substring
    ''' throws and ProcessPredecessorsField's Catch handles it.
    ''' </summary>
    Function LinkTypeFromText(ByVal pPredText As String) As DalreliaGeneral.eRelationType
        Dim lcStartIndex As Integer
        Dim lcLinkChar As Char() = {"S"c, "F"c}
        Dim lcLinkEndLag As String
        Dim lcLinkType As String


        lcStartIndex = pPredText.IndexOfAny(lcLinkChar)
        If lcStartIndex > -1 Then
            lcLinkEndLag = pPredText.Substring(lcStartIndex, 2)
            lcLinkType = lcLinkEndLag
            Select Case lcLinkType
                Case "FS"
                    Return DalreliaGeneral.eRelationType.FinishToStart
                Case "FF"
                    Return DalreliaGeneral.eRelationType.FinishToFinish
                Case "SS"
                    Return DalreliaGeneral.eRelationType.StartToStart
                Case "SF"
                    Return DalreliaGeneral.eRelationType.StartToFinish
                Case Else
                    Return DalreliaGeneral.eRelationType.FinishToStart
            End Select

        Else
            Return DalreliaGeneral.eRelationType.FinishToStart
        End If
    End Function
#End Region
#Region "Start/Finish Date"
    ''' <summary>
    ''' Earliest scheduled or actual start seen, or Date.MaxValue until a row supplies one.
    ''' </summary>
    ReadOnly Property StartDate() As Date
        Get
            Return mStartDate
        End Get
    End Property
    ''' <summary>
    ''' Latest scheduled or actual finish seen, or Date.MinValue until a row supplies one.
    ''' </summary>
    ReadOnly Property FinishDate() As Date
        Get
            Return mFinishDate
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Copies the name, records the source ID, and adds a clone of each record in ID order through
    ''' Add, so the clone's IDs follow Add's rules. The header, links, band tree, date span and mID
    ''' are not copied and keep their initial values.
    ''' </summary>
    Public Function Clone() As colTextTaskRecords
        Dim lcClone As New colTextTaskRecords

        With lcClone
            .ClonedFromID = mID
            .Name = mName
            For Each lcTextTask As cTextTaskRecord In mTextRecordList
                .Add(lcTextTask.Clone)
            Next
        End With
        Return lcClone

    End Function

    Property ClonedFromID() As Long
        Get
            Return mClonedFromID

        End Get
        Set(ByVal value As Long)
            mClonedFromID = value
        End Set
    End Property

    ''' <summary>
    ''' When Name is empty or Nothing, builds "#", the ID as three digits, "-" and mName, which is
    ''' empty at that point, then stores the result in Name. Later calls return it unchanged even if
    ''' the ID changes. Example: mID 7 gives "#007-".
    ''' </summary>
    Public Overrides Function ToString() As String


        If Name = "" Then
            Name = "#" & Format(mID, "000") & "-" & mName
        End If

        Return Name
    End Function

    ''' <summary>
    ''' The setter swaps the whole store and re-points mTextRecordList at it. mMaxID is not
    ''' recomputed, but Add's auto-ID loop still skips keys already in the new list.
    ''' </summary>
    Property TextRecords() As SortedList(Of Long, cTextTaskRecord)
        Get
            Return mTextRecords
        End Get
        Set(ByVal value As SortedList(Of Long, cTextTaskRecord))
            mTextRecords = value
            mTextRecordList = mTextRecords.Values
        End Set
    End Property

    ''' <summary>
    ''' A live view of the records in ascending ID order.
    ''' </summary>
    ReadOnly Property TextRecordList() As IList(Of cTextTaskRecord)
        Get
            Return mTextRecordList
        End Get
    End Property
    ''' <summary>
    ''' Stores a record under its ID, replacing any stored record with the same ID. A record with ID
    ''' 0 gets the next auto ID, which is written back into it. An auto ID skips any ID already
    ''' stored. If the Add fails, 0 is returned.
    ''' </summary>
    Public Function Add(ByRef Value As cTextTaskRecord) As Long
        ' Removing first avoids the duplicate-key exception of SortedList.Add, so a second record
        ' with the same ID replaces the first.
        If mTextRecords.ContainsKey(Value.ID) Then
            Remove(Value)
        End If
        If Value.ID = 0 Then
            mMaxID += 1
            ' Example: with mMaxID 3 and IDs 4 and 5 already stored explicitly, 4 and 5 are
            ' skipped, the record gets 6, and mMaxID becomes 6.
            Do While mTextRecords.ContainsKey(mMaxID)
                mMaxID += 1
            Loop
            Value.ID = mMaxID
        End If
        Try
            mTextRecords.Add(Value.ID, Value)
        Catch lcException As Exception
            Debug.Print("colTextRecords:Add: " & lcException.Message)
            Return 0
        End Try
        Return Value.ID
    End Function

    Public ReadOnly Property Count() As Integer
        Get
            Return mTextRecords.Count
        End Get
    End Property

    ''' <summary>
    ''' Matches by ID only, so whichever record is stored under this ID is removed. An absent ID
    ''' changes nothing.
    ''' </summary>
    Public Sub Remove(ByVal Value As cTextTaskRecord)
        Try
            mTextRecords.Remove(Value.ID)
        Catch lcException As Exception
            Debug.Print("colTextRecords:Remove: " & lcException.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uses a 1-based position in ID order. Example: with IDs 2, 5 and 9, index 1 gives ID 2, index
    ''' 3 gives ID 9, and index 0 or 4 gives Nothing.
    ''' </summary>
    Default Public ReadOnly Property ItemIndexOf(ByVal pIndex As Integer) As cTextTaskRecord
        Get
            Try
                Return mTextRecordList.Item(pIndex - 1)
            Catch lcException As Exception
                Debug.Print("colTextRecords:ItemIndexOf: " & lcException.Message)
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Returns the next auto ID without reserving it or checking stored keys. If that key is
    ''' already taken, Add assigns a higher one.
    ''' </summary>
    Public Function GetUniqueID() As Long
        Return mMaxID + 1
    End Function

    ''' <summary>
    ''' Looks up by ID key rather than by position, and returns Nothing when the ID is absent.
    ''' </summary>
    ReadOnly Property Item(ByVal pKey As Long) As cTextTaskRecord
        Get
            'declare a local variable
            Dim oTextTaskRecord As cTextTaskRecord = Nothing

            If mTextRecords.TryGetValue(pKey, oTextTaskRecord) Then
                Return oTextTaskRecord
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Read by ToString and copied into a clone's ClonedFromID.
    ''' </summary>
    Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal Value As Long)
            mID = Value

        End Set
    End Property

    Public Property Name As String
        Get
            Return mName
        End Get
        Set(value As String)
            mName = value
        End Set
    End Property
End Class
