' Holds a chart's marker lines in a SortedList keyed by line ID and tracks the selected line, the
' lines flagged as project start, end and update, and the shared properties applied to them. The
' lines are written and read as one binary record: a record-type byte, the properties ID, a count,
' each line's own record, then an end marker. After a load, ResetCollectionsAfterLoad or its
' shadow form passes the project collections down to each line and turns the stored properties ID
' back into an object. Hit testing, selection, navigation and drawing all walk the lines in
' ascending ID order.
Option Strict On
Option Explicit On
Imports System.Drawing
Imports System.IO
Imports System.Runtime.Serialization

<Serializable()> Public Class colMarkerLines

#Region "Save Load"
    ''' <summary>
    ''' Not serialized; OnDeserializing refills it from CasProj.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject                   'pointer to the project
    Private mID As Long
    Private mProperties As cProperties      'Properties of this group - line width, style, colour etc.
    ''' <summary>
    ''' Not serialized, so it is zero after deserialization; Save sets it from mProperties, Load
    ''' reads it, and the Reset methods turn it back into mProperties.
    ''' </summary>
    <NonSerialized()> Private mPropertiesID As Long

    <OnDeserializing()> Private Sub OnDeserializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserializing colMarkerLines")
        End If
        mProject = CasProj
    End Sub
    <OnDeserialized()> Private Sub OnDeserialized(context As StreamingContext)
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserialized colMarkerLines:" & mID.ToString)
        End If
    End Sub
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows,
                                         ByVal pBands As colBands, ByVal pTasks As colTasks,
                                         ByVal pcolProperties As colProperties)

        For Each lLine In mMarkerLineList
            lLine.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties)
        Next

        ' A nonzero ID is looked up in pcolProperties. Zero falls back to the project's own
        ' properties; Save writes zero when there were no properties, and deserialization also
        ' leaves it at zero.
        If mPropertiesID > 0 Then
            mProperties = pcolProperties.Item(mPropertiesID)
        Else
            mProperties = pProject.Properties
        End If

    End Sub

    Public Sub ResetShadowCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows,
                               ByVal pBands As colBands, ByVal pTasks As colTasks,
                               ByVal pcolProperties As colProperties)


        For Each lLine As cMarkerLine In mMarkerLineList
            lLine.ResetShadowCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties)
        Next

        If mPropertiesID > 0 Then
            mProperties = pcolProperties.Item(mPropertiesID)
        Else
            mProperties = pProject.Properties
        End If

    End Sub

    Public Function Save(pBF As BinaryWriter) As Boolean
        Try

            ' Load reads these fields back in the same order: a type byte, the Int64 properties
            ' ID, an Int32 count, the lines, and an Int32 end marker.
            pBF.Write(CByte(eRecordType.recMarkerLineCollection))    'marker line collection record
            If mProperties Is Nothing Then
                mPropertiesID = 0
            Else
                mPropertiesID = mProperties.ID
            End If
            pBF.Write(mPropertiesID)

            ' An empty collection still writes a zero count, so Load finds the Int32 it expects
            ' and skips its line loop.
            If mMarkerLines.Count > 0 Then 'save actual data
                pBF.Write(mMarkerLines.Count)
                For Each lLine As cMarkerLine In mMarkerLineList
                    ' A failed line stops the save at once, and the end marker is not written.
                    If lLine.Save(pBF) = False Then
                        Return False
                    End If
                Next
            Else
                pBF.Write(0)
            End If

            ' CInt writes an Int32, matching the ReadInt32 in Load.
            pBF.Write(CInt(eEndRecordType.recMarkerLineCollection))     'end of marker line collection record
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Marker Lines:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    Public Function Load(ByVal pProject As cDalreliaProject, pBF As BinaryReader) As Boolean

        mProject = pProject
        With pProject

            ' Only one byte is read before the type check, so on a mismatch the reader is left
            ' just past it and False is returned.
            Dim lRecordType As Byte = pBF.ReadByte
            If lRecordType = eRecordType.recMarkerLineCollection Then

                ' Kept only as an ID here; the Reset methods later resolve it against
                ' pcolProperties.
                mPropertiesID = pBF.ReadInt64

                Dim lNum As Integer = pBF.ReadInt32
                If lNum > 0 Then
                    Dim lline As cMarkerLine

                    For i = 1 To lNum

                        lline = New cMarkerLine(pProject)
                        ' Lines go through Add, so a loaded ID of 0 gets the next free ID and the
                        ' last loaded line ends up selected. A failed line returns False, with the
                        ' earlier lines already in the collection.
                        If lline.Load(mProject, pBF) Then


                            Me.Add(lline)
                        Else
                            Return False 'error in loading - should bail out
                        End If

                    Next
                End If
                ' Files from builds below 126 have no end marker, so the reader stops right after
                ' the last line. Newer files must end with the matching Int32 marker, or the load
                ' fails.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    Dim lEND As Integer = pBF.ReadInt32
                    If lEND = eEndRecordType.recMarkerLineCollection Then
                        Return True
                    Else
                        MsgBox("Error Reading Marker Line Collection Record")
                        Return False
                    End If
                Else    'before 126 - returns file as is.....
                    Return True
                End If

            Else
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load cMakerLines - Invalid Record")
                End If
                Return False 'file error
            End If

        End With

    End Function
#End Region

    ''' <summary>
    ''' Keyed by line ID, so every ordered walk, index lookup and Next or Prev step follows
    ''' ascending ID.
    ''' </summary>
    Private mMarkerLines As New SortedList(Of Long, cMarkerLine)
    ''' <summary>
    ''' A live Values view; it must be taken again whenever mMarkerLines is replaced, as DeleteLines
    ''' does.
    ''' </summary>
    Private mMarkerLineList As IList(Of cMarkerLine) = mMarkerLines.Values
    ''' <summary>
    ''' The highest line ID this collection has seen; Add raises it and GetUniqueID builds on it.
    ''' </summary>
    Private mMaxID As Long

    Public Sub New()


    End Sub
    Public Sub New(pProject As cDalreliaProject)
        mProperties = pProject.Properties

        ' mMaxID is a per-instance field that starts at 0, so this sets both mID and mMaxID to 1,
        ' and the first line added with ID 0 then gets ID 2.
        mMaxID = mMaxID + 1
        mID = mMaxID
        mProject = pProject

    End Sub
    Public ReadOnly Property ID As Long

        Get
            Return mID
        End Get

    End Property
    Public Sub AddCollection(ByVal pLines As colMarkerLines)
        If pLines Is Nothing Then Exit Sub
        For Each lLine As cMarkerLine In pLines.MarkerLineList
            Me.Add(lLine)
        Next
    End Sub

    Public Sub ClearSelectedLines()
        For Each lLine As cMarkerLine In mMarkerLineList
            lLine.Selected = False
        Next
    End Sub

    Public Sub ClearProjectStartLines()
        For Each lLine As cMarkerLine In mMarkerLineList
            If lLine.ProjectStartLine = True Then lLine.ProjectStartLine = False
        Next
    End Sub

    Public Sub ClearProjectEndLines()
        For Each lLine As cMarkerLine In mMarkerLineList
            If lLine.ProjectEndLine = True Then lLine.ProjectEndLine = False
        Next
    End Sub

    Public Sub ClearProjectUpdateLines()
        For Each lLine As cMarkerLine In mMarkerLineList
            If lLine.ProjectUpdateLine = True Then lLine.ProjectUpdateLine = False
        Next
    End Sub
    Public Function ProjectStartDay() As cCalendarDay
        ' Starts at the largest date, so any start line that has a day replaces it; if no start
        ' line has a day, Nothing is returned. On equal dates the lower ID wins, because the test
        ' is strict.
        Dim lDate As Date = Date.MaxValue
        Dim lDay As cCalendarDay = Nothing
        For Each lLine As cMarkerLine In mMarkerLineList
            If lLine.ProjectStartLine Then
                If lLine.LineDay IsNot Nothing Then
                    If lLine.LineDay.DayDate < lDate Then
                        lDate = lLine.LineDay.DayDate
                        lDay = lLine.LineDay
                    End If
                End If
            End If
        Next
        Return lDay
    End Function
    Public Function ProjectEndDay() As cCalendarDay
        ' Looks for the latest day among end-flagged lines, starting from the smallest date; gives
        ' Nothing when no such line has a day.
        Dim lDate As Date = Date.MinValue
        Dim lDay As cCalendarDay = Nothing
        For Each lLine As cMarkerLine In mMarkerLineList
            If lLine.ProjectEndLine Then
                If lLine.LineDay IsNot Nothing Then
                    If lLine.LineDay.DayDate > lDate Then
                        lDate = lLine.LineDay.DayDate
                        lDay = lLine.LineDay
                    End If
                End If
            End If
        Next
        Return lDay
    End Function
    Public Function ProjectUpdateDay() As cCalendarDay
        ' Same search as ProjectEndDay over update-flagged lines, so when several exist the latest
        ' one is returned.
        Dim lDate As Date = Date.MinValue
        Dim lDay As cCalendarDay = Nothing
        For Each lLine As cMarkerLine In mMarkerLineList
            If lLine.ProjectUpdateLine Then
                If lLine.LineDay IsNot Nothing Then
                    If lLine.LineDay.DayDate > lDate Then
                        lDate = lLine.LineDay.DayDate
                        lDay = lLine.LineDay
                    End If
                End If
            End If
        Next
        Return lDay
    End Function

    Public Sub SetBrushes()

        For Each lLine In mMarkerLineList
            lLine.LoadPropertiesMarkerline()
        Next

    End Sub
    'draw all the lines in the collection
    Public Sub Draw(ByVal pG As Graphics, pXscale As Single, pYscale As Single, pYoffset As Integer,
                    pChartStartDay As cCalendarDay, pChartEndDay As cCalendarDay,
                    pChartZoomWidth As Integer, pChartZoomHeight As Integer, pChartBoundsPixels As Rectangle)
        ' Lines are drawn in ascending ID order, so a line with a higher ID is painted over lower
        ' ones where they overlap.
        For Each lLine As cMarkerLine In mMarkerLineList
            lLine.Draw(pG, pXscale, pYscale, pYoffset, pChartStartDay, pChartEndDay, pChartZoomWidth, pChartZoomHeight, pChartBoundsPixels)
        Next
    End Sub

    Public Function Add(ByRef Value As cMarkerLine) As Long
        ' A line already held under this ID is replaced. Remove is called with the incoming
        ' object, so that object's DeleteAllNotes runs before it is stored.
        If mMarkerLines.ContainsKey(Value.ID) = True Then Me.Remove(Value)
        With Value
            ' An ID of 0 means unassigned: with mMaxID at 8 the line gets 9, and the next check
            ' raises mMaxID to 9.
            If .ID = 0 Then .ID = GetUniqueID()
            If .ID > mMaxID Then mMaxID = .ID
            Try

                ' Only one line is selected at a time: all others are cleared and the added line
                ' becomes selected, so AddCollection leaves its last line selected.
                Me.ClearSelectedLines()    'unselect all other lines

                mMarkerLines.Add(.ID, Value)
                .Selected = True    'and make this line selected
            Catch ex As Exception
                Debug.Print("colMarkerLines:Add Line:{0} Err:{1}", .ID, ex.Message)
                Return 0
            End Try
            Add = .ID
        End With
    End Function

    Public Function GetUniqueID() As Long
        ' Does not reserve the value, so two calls with no Add between them return the same ID.
        Return mMaxID + 1
    End Function

    Public ReadOnly Property MaxID As Long
        Get
            Return mMaxID
        End Get

    End Property

    'find if a point is inside or near a line
    Public Function SelectLineContaining(ByVal pX As Integer, ByVal pY As Integer) As cMarkerLine

        SelectLineContaining = Nothing
        Dim lFound As Boolean = False

        For Each lLine As cMarkerLine In mMarkerLineList
            ' And does not short-circuit, so Contains runs on every line. Only the first hit in ID
            ' order is selected, and every other line is deselected, even one that also lies under
            ' the point.
            If lFound = False And lLine.Contains(pX, pY) = True Then
                lLine.Selected = True
                SelectLineContaining = lLine 'returns the first line found
                lFound = True
            Else
                lLine.Selected = False
            End If

        Next

    End Function
    Public Sub SetChart(ByVal pChart As frmChart)
        For Each lLine As cMarkerLine In mMarkerLineList
            ' Gives every line this collection's shared properties and clears selection when the
            ' lines move to a new chart.
            lLine.SetProperties(mProperties)
            lLine.Selected = False 'keep on editing it when go into new chart
        Next

    End Sub

    'return the selected line
    Public Function SelectedMarkerLine() As cMarkerLine
        For Each lLine As cMarkerLine In mMarkerLineList
            If lLine.Selected = True Then Return lLine
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Selects the first line under pPt, as SelectLineContaining does, so that SelectedMarkerLine
    ''' returns it afterwards. False, with every line deselected, when no line is hit.
    ''' </summary>
    Public Function OverMarkerLine(ByVal pPt As Point) As Boolean
        Return SelectLineContaining(pPt.X, pPt.Y) IsNot Nothing
    End Function

    Public Function Over(pPt As Point) As Boolean
        ' Unlike OverMarkerLine, this check leaves every line's selection unchanged.
        If Me.Contains(pPt) = True Then Return True

        Return False

    End Function
    Default Public ReadOnly Property Contains(ByVal pPt As Point) As Boolean
        Get
            For Each lLine As cMarkerLine In mMarkerLineList
                If lLine.Contains(pPt) = True Then Return True

            Next
            Return False
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Count = mMarkerLines.Count
        End Get

    End Property
    Public Sub Remove(Value As cMarkerLine)

        Try
            ' The line's notes are deleted before it leaves the list; an exception from either
            ' step is only logged.
            Value.DeleteAllNotes()

            mMarkerLines.Remove(Value.ID)

        Catch ex As Exception
            Debug.Print("colMarkerLines:Remove: " & ex.Message)
        End Try
    End Sub
    '----returns the n-th item in the collection given its zero-based index
    Public ReadOnly Property ItemWithZeroIndexOf(pZeroIndex As Integer) As cMarkerLine
        Get
            Try
                Return mMarkerLineList.Item(pZeroIndex)
            Catch ex As Exception
                Debug.Print("colMarkerLines:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
        End Get
    End Property
    '############################################################################################
    Public ReadOnly Property Item(ByVal pKey As Long) As cMarkerLine
        Get
            Dim lMarkerLine As cMarkerLine = Nothing
            If mMarkerLines.TryGetValue(pKey, lMarkerLine) Then
                Return lMarkerLine
            Else
                Return Nothing
            End If
        End Get
    End Property


    Public ReadOnly Property ZeroIndexOfItem(pLine As cMarkerLine) As Long
        Get
            Try
                Return mMarkerLines.IndexOfKey(pLine.ID)
            Catch ex As Exception
                Debug.Print("colMarkerLines:ZeroIndexOfItem: ", ex.Message)
                Return -1
            End Try

        End Get
    End Property
    Public ReadOnly Property NextLine(pLine As cMarkerLine) As cMarkerLine
        Get
            If mMarkerLines.Count = 0 Then Return Nothing 'no lines
            ' Wraps around: with lines of IDs 2, 5 and 9, NextLine of 9 returns 2. A line that is
            ' not held gives an index of -1, so the first line is returned.
            Dim lIndex As Long = Me.ZeroIndexOfItem(pLine)
            If lIndex < (mMarkerLines.Count - 1) Then
                Return Me.ItemWithZeroIndexOf(CInt(lIndex + 1))
            Else
                Return FirstLine ' last line so return the first line
            End If

        End Get
    End Property
    Public ReadOnly Property PrevLine(pLine As cMarkerLine) As cMarkerLine
        Get
            If mMarkerLines.Count = 0 Then Return Nothing 'no lines
            ' With lines of IDs 2, 5 and 9, PrevLine of 2 returns 9. A line that is not held gives
            ' -1 and also returns the last line.
            Dim lIndex As Long = Me.ZeroIndexOfItem(pLine)
            If lIndex > 0 Then
                Return Me.ItemWithZeroIndexOf(CInt(lIndex - 1))
            Else
                Return LastLine ' first line so return the last line
            End If

        End Get
    End Property

    Public ReadOnly Property FirstLine() As cMarkerLine
        Get
            If mMarkerLines.Count = 0 Then Return Nothing
            Return mMarkerLineList.Item(0)
        End Get
    End Property

    Public ReadOnly Property LastLine() As cMarkerLine
        Get
            If mMarkerLines.Count = 0 Then Return Nothing
            Return mMarkerLineList.Item(mMarkerLines.Count - 1)
        End Get
    End Property

    Public ReadOnly Property MarkerLineList() As IList(Of cMarkerLine)
        Get
            Return mMarkerLineList
        End Get
    End Property

    Public Sub DeleteLines()
        ' Drops all lines without deleting their notes. mMaxID is kept, so later IDs continue
        ' above the old highest one.
        mMarkerLines = New SortedList(Of Long, cMarkerLine)
        mMarkerLineList = mMarkerLines.Values
    End Sub
End Class
