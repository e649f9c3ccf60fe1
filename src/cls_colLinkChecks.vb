''' <summary>
''' Holds predecessor IDs for checking links for conflicts, sorted by ID with at most one entry per
''' ID. cLinkCheck pairs an ID with an ignore flag, and colLinkChecks wraps a SortedList plus a live
''' view of its values, which the iterating members walk in ascending ID order. An entry whose flag
''' is set stays stored, but Contains reports it as absent. Adding an ID that is already present is
''' silently skipped, so the first entry is kept.
''' </summary>
Public Class cLinkCheck

    Public mPredID As Long
    Public mLinkIgnore As Boolean 'set true to exclude link from checking for conflicts

    Public Sub New(ByVal pPredID As Long)
        mPredID = pPredID
        mLinkIgnore = False
    End Sub
End Class
Public Class colLinkChecks
    Private mLinkChecks As SortedList(Of Long, cLinkCheck)
    Private mLinkCheckList As IList(Of cLinkCheck)

#Region "New & Clear"
    Public Sub New()
        mLinkChecks = New SortedList(Of Long, cLinkCheck)
        mLinkCheckList = mLinkChecks.Values
    End Sub
    Public Sub Add(ByVal pValue As cLinkCheck)
        If Not mLinkChecks.ContainsKey(pValue.mPredID) Then
            mLinkChecks.Add(pValue.mPredID, pValue)
        End If
    End Sub
    ''' <summary>
    ''' True only when the ID is stored and its entry is not flagged to be ignored.
    ''' </summary>
    Public Function Contains(ByVal pPredID As Long) As Boolean
        Dim lLink As cLinkCheck = Nothing
        If mLinkChecks.TryGetValue(pPredID, lLink) Then
            If lLink.mLinkIgnore Then
                Return False
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Position of the entry's ID in ascending order, or -1 when the ID is not stored.
    ''' </summary>
    Public Function IndexOf(ByVal pValue As cLinkCheck) As Integer
        Return mLinkChecks.IndexOfKey(pValue.mPredID)
    End Function
    Public Function Count() As Integer
        Return mLinkChecks.Count
    End Function
    Public Sub AddRange(ByVal pPredLinks As colLinkChecks)
        Dim lLink As cLinkCheck
        For Each lLink In pPredLinks.mLinkCheckList
            If Not mLinkChecks.ContainsKey(lLink.mPredID) Then
                Me.Add(lLink)
            End If
        Next lLink
    End Sub
    Default Public ReadOnly Property Item(ByVal pPredID As Long) As cLinkCheck
        Get
            Dim lLink As cLinkCheck = Nothing
            If mLinkChecks.TryGetValue(pPredID, lLink) Then
                Return lLink
            Else
                Return Nothing
            End If
        End Get

    End Property

    Public Sub Remove(ByVal pValue As cLinkCheck)
        If mLinkChecks.ContainsKey(pValue.mPredID) Then
            mLinkChecks.Remove(pValue.mPredID)
        End If

    End Sub
    Public Sub Clear()

        mLinkChecks.Clear()

    End Sub


#End Region 'New & Clear
    Public Property LinkChecks() As SortedList(Of Long, cLinkCheck)
        Get
            Return mLinkChecks
        End Get
        Set(ByVal value As SortedList(Of Long, cLinkCheck))
            ' The view must be rebound with the list; otherwise the iterating members would still
            ' walk the old list's values.
            mLinkChecks = value
            mLinkCheckList = mLinkChecks.Values
        End Set
    End Property

    ''' <summary>
    ''' Lists IDs in ascending order from the given one onward, each followed by a comma: with IDs
    ''' 2, 5, 9 and start 5 the result is "5,9,". An absent start ID gives an empty string, and
    ''' ignored entries are included.
    ''' </summary>
    Public Function LoopPath(ByVal pStartPredID As Long) As String
        Dim lStarted As Boolean
        Dim lCheck As cLinkCheck
        Dim lPath As String = ""
        For Each lCheck In mLinkCheckList
            If lCheck.mPredID = pStartPredID Then lStarted = True
            If lStarted Then
                lPath = lPath & lCheck.mPredID.ToString & ","
            End If
        Next lCheck
        Return lPath
    End Function
    Public Overrides Function ToString() As String
        Dim lCheck As cLinkCheck
        Dim lPath As String = ""
        For Each lCheck In mLinkCheckList
            lPath = lPath & lCheck.mPredID.ToString & ","
        Next lCheck
        Return lPath
    End Function

End Class
