' A serializable snapshot of a chart view: the start day and its pixel offset, the start row, day
' width, row height, scale, and each band's expanded flag keyed by band ID. The constructor
' captures these from the live chart and band list, and SetNodesToExpandedState later writes the
' stored flags back onto the project's bands. The project reference is not serialized; it is
' restored from CasProj as deserialization begins, so that global must be set before a saved view
' is loaded and reapplied.
Imports System.Runtime.Serialization


<Serializable()> Public Class cChartView

    'parameters for a defined chart view

    Private mID As Long
    Private mName As String

    Private mViewStartDay As cCalendarDay
    ''' <summary>
    ''' Copied once from the start day at construction, so it keeps the day's pixel position at that
    ''' moment even if the calendar layout changes later.
    ''' </summary>
    Private mViewStartXPixels As Single
    Private mViewStartRow As cChartRow

    <NonSerialized()> Private mProject As cDalreliaProject

    Private mDayWidthPixels As Integer
    Private mRowHeightPixels As Integer

    '_______________________________________________________________
    '
    <OnDeserializing()> Private Sub OnDeserializing(ByVal context As StreamingContext)

        ' Sub called on deserializing - 
        ' this is a prerequisite to allow OnDeserialized() to behave as desired.

        mProject = CasProj

    End Sub
    ''_______________________________________________________________
    '
    <OnDeserialized()> Private Sub OnDeserialized(ByVal context As StreamingContext)

        ' SUb called on deserialisation
        ' this can be used to perform other initialisation that is necessary no matter how the class
        ' gets created.

    End Sub
    '
    '_____________________________________________________________-
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pName As String, ByVal pStartDay As cCalendarDay, ByVal pPixelsPerDay As Integer, ByVal pStartRow As cChartRow, ByVal pPixelsPerRow As Integer, ByVal pChartScale As Single, ByVal pbands As colBands)

        ' constructor to save a view for later reuse

        mID = pProject.ProjChart.TotalSavedViews

        mProject = pProject
        mViewStartDay = pStartDay
        mViewStartXPixels = mViewStartDay.XStartPixels
        mViewStartRow = pStartRow
        mDayWidthPixels = pPixelsPerDay
        mRowHeightPixels = pPixelsPerRow

        mChartScale = pChartScale

        ' An empty name falls back to one built from the ID plus one, padded to four digits; ID 4
        ' gives "Saved View 0005".
        If pName = "" Then
            mName = "Saved View " & Format(mID + 1, "0000")
        Else
            mName = pName
        End If

        'save the expanded status of each band
        For Each mBand As cBand In pbands.BandList
            ' Each band ID must be unique here, because a repeated ID makes the Add call fail.
            SaveExpandedState(mBand)
        Next

    End Sub

    Private mChartScale As Single
    Public Property ChartScale() As Single
        Get
            Return mChartScale
        End Get
        Set(ByVal Value As Single)
            mChartScale = Value
        End Set
    End Property

    Public Property PixelsPerDay() As Integer
        Get
            Return mDayWidthPixels
        End Get
        Set(ByVal Value As Integer)
            mDayWidthPixels = Value
        End Set
    End Property

    Public Property PixelsPerRow() As Integer
        Get
            Return mRowHeightPixels
        End Get
        Set(ByVal Value As Integer)
            mRowHeightPixels = Value
        End Set
    End Property

    ''' <summary>
    ''' Keyed by band ID rather than list position, so the flags can be matched to bands even if
    ''' their order changes.
    ''' </summary>
    Private mBandsExpanded As New SortedList(Of Long, Boolean)
    Public ReadOnly Property BandsExpanded() As SortedList(Of Long, Boolean)
        Get
            Return mBandsExpanded
        End Get
    End Property

    ''' <summary>
    ''' A live view of the sorted list's values, so it follows later additions and stays in band-ID
    ''' order.
    ''' </summary>
    Private mBandExpandedList As IList(Of Boolean) = mBandsExpanded.Values
    Public ReadOnly Property BandExpandedList() As IList(Of Boolean)
        Get
            Return mBandExpandedList
        End Get
    End Property

    Public Sub SaveExpandedState(ByVal pBand As cBand)

        ' A failed Add, such as a duplicate ID, is only printed to the debug output, so the first
        ' flag stored for that ID is kept.
        Try
            If pBand.IsExpanded Then
                mBandsExpanded.Add(pBand.ID, True)
            Else
                mBandsExpanded.Add(pBand.ID, False)
            End If
        Catch ex As Exception
            Debug.Print("Error cChartView - " & ex.Message)
        End Try

    End Sub

    Public Sub SetNodesToExpandedState()

        ' Needs mProject, which is set by the constructor or, after loading, from CasProj.
        If mProject.Bands Is Nothing Then Exit Sub
        With mProject.Bands
            For Each kvp As KeyValuePair(Of Long, Boolean) In mBandsExpanded
                Dim vID As Long = kvp.Key
                Dim vBand As cBand = .Item(vID)
                ' A saved ID with no matching band in the project is skipped, and its stored entry
                ' is left in place.
                If Not vBand Is Nothing Then
                    vBand.IsExpanded = kvp.Value
                End If
            Next
        End With

    End Sub
    '
    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal Value As Long)
            mID = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Public ReadOnly Property ViewStartDay() As cCalendarDay
        Get
            Return mViewStartDay
        End Get
    End Property

    ''' <summary>
    ''' Returns the project captured at construction or assigned during deserialization.
    ''' </summary>
    Public ReadOnly Property DalreliaProject() As cDalreliaProject
        Get
            Return mProject
        End Get
    End Property

    Public ReadOnly Property ViewStartRow() As cChartRow
        Get
            Return mViewStartRow
        End Get
    End Property


End Class
