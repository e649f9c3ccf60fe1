''' <summary>
''' Trend data of a project for the trend reports: a ProjectData table with one header row and a
''' TrendData table with one row per saved trend point of each band and activity marked for trend
''' data. The parameterless constructor builds the two empty tables, which the report designers
''' bind to by name.
''' </summary>
Partial Public Class dsTrendData
    Inherits DataSet

    Private mProject As cDalreliaProject
    Private mtableProject As DataTable
    Private mtableTrend As DataTable

    Public Sub New()
        MyBase.New()

        Me.DataSetName = "dsTrendData"

        '   Setup Project Table
        mtableProject = New DataTable("ProjectData")
        With mtableProject.Columns
            .Add("ProjectID", GetType(Long))
            .Add("ProjectName", GetType(String))
            .Add("ProjectStart", GetType(Date))
            .Add("ProjectFinish", GetType(Date))
            .Add("ProjectSpanDays", GetType(Integer))
            .Add("ProjectUpdate", GetType(Date))
        End With
        Tables.Add(mtableProject)

        '   Setup Trend Table
        mtableTrend = New DataTable("TrendData")
        With mtableTrend.Columns
            .Add("ItemType", GetType(String))
            .Add("ItemID", GetType(Long))
            .Add("ActivityID", GetType(String))
            .Add("ItemName", GetType(String))
            .Add("DataDate", GetType(Date))
            .Add("CompleteDate", GetType(Date))
        End With
        Tables.Add(mtableTrend)

    End Sub

    ''' <summary>
    ''' Fills the header row from pProject and the trend rows from its bands and activities.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        Me.New()

        mProject = pProject

        AddProject(pProject)
        AddTrendData(pProject)

    End Sub

    Private Sub AddProject(ByVal pProject As cDalreliaProject)

        If pProject Is Nothing Then Exit Sub

        Dim dr As DataRow = mtableProject.NewRow()

        With pProject
            dr("ProjectID") = 1
            dr("ProjectName") = .Name

            If Not .Bands Is Nothing Then
                dr("ProjectStart") = .Bands.SpanStart
                dr("ProjectFinish") = .Bands.SpanEnd
                ' The span counts both ends: a finish 9 days after the start gives 10.
                dr("ProjectSpanDays") = (.Bands.SpanEnd.Subtract(.Bands.SpanStart).Days + 1)
            End If

            If Not .ProjectUpdateDay Is Nothing Then
                dr("ProjectUpdate") = .ProjectModifiedDate
            End If
        End With

        mtableProject.Rows.Add(dr)

    End Sub

    ''' <summary>
    ''' One row per saved trend point: index i of an item's TrendDataDates pairs with index i of
    ''' its TrendCompleteDates (the band's span end or the activity's finish at that data date).
    ''' Bands come first, then activities; items not marked for trend data add no rows.
    ''' </summary>
    Private Sub AddTrendData(ByVal pProject As cDalreliaProject)

        If pProject Is Nothing Then Exit Sub

        For Each b As cBand In pProject.Bands.BandList
            If b.TrendData Then
                AddTrendPoints("Band", b.ID, "", b.Name, b.TrendDataDates, b.TrendCompleteDates)
            End If
        Next

        For Each t As cTask In pProject.Tasks.TaskList
            If t.TrendData Then
                AddTrendPoints("Activity", t.ID, t.ActivityID, t.Name, t.TrendDataDates, t.TrendCompleteDates)
            End If
        Next

    End Sub

    Private Sub AddTrendPoints(ByVal pItemType As String, ByVal pItemID As Long, ByVal pActivityID As String, ByVal pItemName As String, _
                               ByVal pDataDates As ArrayList, ByVal pCompleteDates As ArrayList)

        ' TrendDataSave adds to both lists, but a task's TrendDateSave adds a complete date alone,
        ' so only the entries that have a partner make rows.
        For x As Integer = 0 To Math.Min(pDataDates.Count, pCompleteDates.Count) - 1
            Dim dr As DataRow = mtableTrend.NewRow()

            dr("ItemType") = pItemType
            dr("ItemID") = pItemID
            dr("ActivityID") = pActivityID
            dr("ItemName") = pItemName
            dr("DataDate") = pDataDates(x)
            dr("CompleteDate") = pCompleteDates(x)

            mtableTrend.Rows.Add(dr)
        Next

    End Sub

    Public ReadOnly Property ProjectTable() As DataTable
        Get
            Return mtableProject
        End Get
    End Property

    Public ReadOnly Property ProjectData() As DataTable
        Get
            Return mtableProject
        End Get
    End Property

    Public ReadOnly Property TrendTable() As DataTable
        Get
            Return mtableTrend
        End Get
    End Property

    Public ReadOnly Property TrendData() As DataTable
        Get
            Return mtableTrend
        End Get
    End Property

End Class
