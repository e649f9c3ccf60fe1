''' <summary>
''' A list of activities with the calendar and class each one uses, for the calendar assignments
''' report. The parameterless constructor builds the empty Tasks table, which the report designer
''' binds to by name.
''' </summary>
Partial Public Class dsActivityList
    Inherits DataSet

    Private mProject As cDalreliaProject
    Private mtableActivities As DataTable

    Public Sub New()
        MyBase.New()

        Me.DataSetName = "dsActivityList"

        '   Setup Activity Table
        mtableActivities = New DataTable("Tasks")
        With mtableActivities.Columns
            .Add("TaskID", GetType(Long))
            .Add("ActivityID", GetType(String))
            .Add("Name", GetType(String))
            .Add("BandName", GetType(String))
            .Add("CalendarID", GetType(Integer))
            .Add("CalendarName", GetType(String))
            .Add("PropertyClass", GetType(String))
            .Add("Start", GetType(Date))
            .Add("Finish", GetType(Date))
        End With
        Tables.Add(mtableActivities)

    End Sub

    ''' <summary>
    ''' One row per activity of pTasks, in the collection's order.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTasks As colTasks)
        Me.New()

        mProject = pProject

        AddActivities(pTasks)

    End Sub

    Private Sub AddActivities(ByVal pTasks As colTasks)

        If pTasks Is Nothing Then Exit Sub

        For Each t As cTask In pTasks.TaskList
            Dim dr As DataRow = mtableActivities.NewRow()

            dr("TaskID") = t.ID
            dr("ActivityID") = t.ActivityID
            dr("Name") = t.Name
            dr("BandName") = t.BandName
            dr("CalendarID") = t.TaskCalendar.ID
            dr("CalendarName") = t.TaskCalendar.Name
            dr("PropertyClass") = t.Properties.ToString
            dr("Start") = t.Start
            dr("Finish") = t.Finish

            mtableActivities.Rows.Add(dr)
        Next

    End Sub

    Public ReadOnly Property ActivityTable() As DataTable
        Get
            Return mtableActivities
        End Get
    End Property

End Class
