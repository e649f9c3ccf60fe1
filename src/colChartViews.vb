' Keeps a set of cChartView objects ordered by their ID in a SortedList, and exposes the list's
' live Values view for index-based access, so positions follow ascending ID rather than the order
' views were added. Each instance takes its ID from a shared counter in the constructor. The
' project reference is not serialized and is restored when the object is deserialized.
Option Strict On
Option Explicit On
Imports System.Runtime.Serialization

<Serializable()> Public Class colChartViews

    '****************************************************************************************
    'Collection of cChartView objects to scroll down through on the chart
    'only created by cMultiProjectChart
    '****************************************************************************************

#Region "Serialisation"


    ''' <summary>
    ''' Excluded from serialization; OnDeserializing refills it from CasProj before the other fields
    ''' are read back.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject                   'pointer to the project
    <OnDeserializing()> Private Sub OnDeserializing(ByVal context As StreamingContext)
        mProject = CasProj
    End Sub
    <OnDeserialized()> Private Sub OnDeserialized(ByVal context As StreamingContext)
    End Sub
#End Region

    ''' <summary>
    ''' Shared by all instances and only ever incremented, so each collection built with New gets
    ''' the next number: the first gets 1, the second 2.
    ''' </summary>
    Public Shared sTotalViewCollections As Long

    Private mChartViews As New SortedList(Of Long, cChartView)
    ''' <summary>
    ''' The Values view of mChartViews follows later adds and removes, but it must be taken again
    ''' whenever mChartViews is replaced, as DeleteViews does.
    ''' </summary>
    Private mChartViewList As IList(Of cChartView) = mChartViews.Values

    Public Sub New(ByVal pProject As cDalreliaProject)

        sTotalViewCollections = sTotalViewCollections + 1
        mID = sTotalViewCollections
        mProject = pProject
    End Sub
    Private mID As Long
    Public ReadOnly Property ID As Long
        Get
            Return mID
        End Get

    End Property

    Public Sub AddCollection(ByVal pViews As colChartViews)
        If pViews Is Nothing Then Exit Sub
        For Each lView As cChartView In pViews.ChartViewList
            Me.Add(lView)
        Next
    End Sub
    Public Function Add(ByRef Value As cChartView) As Long
        ' Any entry with the same ID is removed first, so the new object replaces it instead of
        ' making the add throw on a duplicate key; if the add still fails, 0 is returned.
        If mChartViews.ContainsKey(Value.ID) = True Then Me.Remove(Value)
        With Value
            Try
                mChartViews.Add(.ID, Value)
            Catch ex As Exception
                Debug.Print("colViews:Add View:{0} Err:{1}", .ID, ex.Message)
                Return 0
            End Try
            Add = .ID
        End With
    End Function

    Public ReadOnly Property Count() As Integer
        Get
            Count = mChartViews.Count
        End Get
    End Property

    Public Sub Remove(Value As cChartView)

        Try
            mChartViews.Remove(Value.ID)
        Catch ex As Exception
            Debug.Print("colChartViews:Remove: " & ex.Message)
        End Try
    End Sub
    '----returns the n-th item in the collection given its zero-based index
    Default Public ReadOnly Property ItemWithZeroIndexOf(pZeroIndex As Integer) As cChartView
        Get
            Try
                ' Position follows ascending ID: with views of IDs 7, 3 and 12, index 0 gives ID 3
                ' and index 2 gives ID 12. An index out of range is caught and gives Nothing.
                Return mChartViewList.Item(pZeroIndex)
            Catch ex As Exception
                Debug.Print("colChartViews:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
        End Get
    End Property
    Public ReadOnly Property Item(ByVal pKey As Long) As cChartView
        Get
            Dim lView As cChartView = Nothing
            If mChartViews.TryGetValue(pKey, lView) Then
                Return lView
            Else
                Return Nothing
            End If
        End Get
    End Property


    Public ReadOnly Property ZeroIndexOfItem(pView As cChartView) As Integer
        Get
            Try
                ' IndexOfKey already gives -1 for an ID that is not held; the catch also returns
                ' -1 when pView is Nothing.
                Return mChartViews.IndexOfKey(pView.ID)
            Catch ex As Exception
                Debug.Print("colChartViews:ZeroIndexOfItem: ", ex.Message)
                Return -1
            End Try

        End Get
    End Property

    Public ReadOnly Property FirstView() As cChartView
        Get
            If mChartViews.Count = 0 Then Return Nothing
            Return mChartViewList.Item(0)
        End Get
    End Property

    Public ReadOnly Property LastView() As cChartView
        Get
            If mChartViews.Count = 0 Then Return Nothing
            Return mChartViewList.Item(mChartViews.Count - 1)
        End Get
    End Property

    Public ReadOnly Property ChartViewList() As IList(Of cChartView)
        Get
            Return mChartViewList
        End Get
    End Property

    Public Sub DeleteViews()
        ' A new list drops every view at once, and the shared ID counter is left unchanged.
        mChartViews = New SortedList(Of Long, cChartView)
        mChartViewList = mChartViews.Values
    End Sub

End Class
