<Serializable()> Public Class colRichTextLines
    Private mID As Long                        ' an ID for this list of lines
    Private mClonedFromID As Long              ' if this list was cloned from another list, then this is the source ID
    Private mRichTextLines As SortedList(Of Long, cRichTextLine)
    Private mRichTextLineList As IList(Of cRichTextLine)
    Private mMaxID As Long

    Public Sub New()
        mRichTextLines = New SortedList(Of Long, cRichTextLine)
        ' Values is a live view of the sorted list, so this stays in key order and tracks every
        ' later add or remove without rebuilding.
        mRichTextLineList = mRichTextLines.Values
    End Sub

    Public Function Clone() As colRichTextLines
        Clone = New colRichTextLines
        With Clone
            .mID = 0
            .mClonedFromID = mID


            For Each lLine As cRichTextLine In mRichTextLineList
                Dim lClone As cRichTextLine = lLine.Clone
                .Add(lClone)
            Next
        End With

    End Function

    Public ReadOnly Property ID() As Long
        Get
            ID = mID
        End Get
    End Property

    ''' <summary>
    ''' Returns the key used, or 0 if the add failed. A line with ID 0 gets its ID set here.
    ''' </summary>
    Public Function Add(ByRef Value As cRichTextLine) As Long
        With Value
            Try
                ' A new key is one more than the highest key held, so it never matches a line
                ' already there.
                If .ID = 0 Then .ID = If(mRichTextLines.Count = 0, 1, mRichTextLines.Keys(mRichTextLines.Count - 1) + 1)
                ' Removing first lets a line with an existing key replace the old one instead of
                ' throwing on a duplicate key.
                If mRichTextLines.ContainsKey(Value.ID) Then Remove(Value)
                mRichTextLines.Add(.ID, Value)
            Catch ex As Exception
                Debug.Print("colRichTextLines:Add Line:{0} Err:{1}", .ID, ex.Message)
                Add = 0
                Exit Function
            End Try
            Add = .ID
        End With


    End Function

    ''' <summary>
    ''' returns the count of lines in the list
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            Count = mRichTextLines.Count
        End Get
    End Property

    ''' <summary>
    ''' removes the line object from the list
    ''' </summary>
    Public Sub Remove(ByVal Value As cRichTextLine)
        Try
            mRichTextLines.Remove(Value.ID)
        Catch ex As Exception
            Debug.Print("colRichTextLines:Remove: " & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' returns the ith richtext line object held in the list
    ''' </summary>
    ''' <param name="pZeroIndex">
    ''' The index of the required object, between 0 and Me.Count-1
    ''' </param>
    Default Public ReadOnly Property ItemWithZeroIndexOf(ByVal pZeroIndex As Integer) As cRichTextLine
        Get
            Try
                ' An index outside 0 to Count-1 yields Nothing.
                ItemWithZeroIndexOf = mRichTextLineList.Item(pZeroIndex)
            Catch ex As Exception
                Debug.Print("colRichTextLines:ItemIndexOf: " & ex.Message)
                ItemWithZeroIndexOf = Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Returns the line object held in the list with the specified key
    ''' </summary>
    Public ReadOnly Property Item(ByVal pKey As Long) As cRichTextLine
        Get
            Dim lLine As cRichTextLine = Nothing

            If mRichTextLines.TryGetValue(pKey, lLine) Then Return lLine
            Return Nothing


        End Get
    End Property

    ''' <summary>
    ''' returns the ZERO-based index of the supplied line
    ''' </summary>
    Public ReadOnly Property ZeroIndexOfItem(ByVal pLine As cRichTextLine) As Long
        Get
            Try
                ' Gives -1 when the key is absent, and also when the lookup throws.
                ZeroIndexOfItem = mRichTextLines.IndexOfKey(pLine.ID)
            Catch ex As Exception
                Debug.Print("colRichTextLines:ZeroIndexOfItem: ", ex.Message)
                ZeroIndexOfItem = -1
            End Try

        End Get

    End Property

    Public ReadOnly Property FirstLine() As cRichTextLine
        Get
            If mRichTextLines.Count = 0 Then Return Nothing
            Return mRichTextLineList(0)
        End Get
    End Property

    Public ReadOnly Property LastLine() As cRichTextLine
        Get
            If mRichTextLines.Count = 0 Then Return Nothing
            Return mRichTextLineList(mRichTextLines.Count - 1)
        End Get
    End Property

    Public ReadOnly Property RichTextLineList() As IList(Of cRichTextLine)
        Get
            RichTextLineList = mRichTextLineList
        End Get
    End Property

    Public Sub DeleteLines()
        ' A new list is built instead of clearing, so views handed out earlier still hold the old
        ' lines.
        mRichTextLines = New SortedList(Of Long, cRichTextLine)
        mRichTextLineList = mRichTextLines.Values
    End Sub

End Class
