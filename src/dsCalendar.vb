' Builds a dataset with two tables from one project. The "Projects" table gets one row per
' calendar, holding that calendar's totals plus the project's name, GUID, span and update date.
' The "Calendars" table gets one row per calendar per day. The constructor fills Projects first,
' then walks the project span's day list to fill Calendars. In the day table, calendar IDs are
' positions 1, 2, … in each day's Workday list, not the calendars' own IDs.
Partial Public Class dsCalendar

    Partial Class tableProjectsDataTable

        Private Sub tableProjectsDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.ProjectIDColumn.ColumnName) Then
            End If
        End Sub

    End Class

    Private mProject As cDalreliaProject
    Private mtableProjects As tableProjectsDataTable
    Private mtableCalendars As tableCalendarDataTable

    Public Sub New(ByVal pProject As cDalreliaProject)

        mProject = pProject

        '   Setup Projects Table
        mtableProjects = New tableProjectsDataTable
        mtableProjects.TableName = "Projects"

        Tables.Add(mtableProjects)
        ' mtableProjects must be assigned before this call, because AddProjectCalendars falls back
        ' to it when no table is passed.
        AddProjectCalendars(pProject)

        '   Setup Calendar Table
        mtableCalendars = New tableCalendarDataTable
        mtableCalendars.TableName = "Calendars"

        Tables.Add(mtableCalendars)
        AddCalendars(pProject.ProjSpan)

    End Sub

    ''' <summary>
    ''' When pTable is omitted, rows go to the Projects table. A table that is passed must have the
    ''' same column names. Because pTable is ByRef, a caller's variable that holds Nothing is set to
    ''' the Projects table.
    ''' </summary>
    Public Sub AddProjectCalendars(ByRef pMasterProject As cDalreliaProject, Optional ByRef pTable As System.Data.DataTable = Nothing)

        If pMasterProject Is Nothing Then Exit Sub
        If pTable Is Nothing Then
            pTable = mtableProjects
            If pTable Is Nothing Then Exit Sub
        End If

        Dim dr As System.Data.DataRow
        For Each c As cCalendar In pMasterProject.ProjSpan.Calendars.CalendarList

            dr = pTable.NewRow()

            '   Get calendar info
            With c
                dr("CalendarID") = .ID
                dr("CalendarName") = .Name
                dr("CalendarWorkDays") = .TotalWorkDays
                dr("CalendarHolidays") = .Holidays.Count
            End With

            '   Project info
            With pMasterProject
                ' ProjectID is fixed at 1, so every row from one call shares it.
                dr("ProjectID") = 1
                dr("ProjectName") = .Name
                dr("ProjectGUID") = .globalID

                If Not .Bands Is Nothing Then
                    dr("ProjectStart") = .Bands.SpanStart
                    dr("ProjectFinish") = .Bands.SpanEnd
                    ' Inclusive count: a span whose end is nine days after its start gives 9 + 1 =
                    ' 10.
                    dr("ProjectSpanDays") = (.Bands.SpanEnd.Subtract(.Bands.SpanStart).Days + 1)
                End If

                If Not .ProjectUpdateDay Is Nothing Then
                    dr("ProjectUpdate") = .ProjectModifiedDate
                End If
            End With

            pTable.Rows.Add(dr)
        Next

    End Sub

    Private Sub AddCalendars(ByVal pProjSpan As cProjectSpan)
        For Each d As cCalendarDay In pProjSpan.DayList

            AddCalendarDay(d)

        Next
    End Sub
    Private Sub AddCalendarDay(ByVal pDay As cCalendarDay)
        If pDay Is Nothing Then Exit Sub

        ' The Workday count drives the loop, and Holiday and WorkDays use the same index, so those
        ' lists must be at least as long.
        For x As Integer = 0 To pDay.Workday.Count - 1
            Dim dr As System.Data.DataRow = mtableCalendars.NewRow()

            ' For x = 0 the key is "001-" followed by the date as yyyy-MM-dd, so each calendar and
            ' day gets its own key.
            Dim strCalIDDateKey As String = CStr((x + 1).ToString("000")) & "-" & Format(pDay.DayDate, "yyyy-MM-dd")

            dr("CalIDDateKey") = strCalIDDateKey
            dr("CalendarID") = x + 1
            dr("DayDate") = pDay.DayDate
            dr("Holiday") = pDay.Holiday(x)
            dr("Workday") = pDay.Workday(x)
            dr("WorkDayNumber") = pDay.WorkDays(x)
            ' SpanDays belongs to the day, so every calendar row for that day gets the same value.
            dr("CalendarDayNumber") = pDay.SpanDays

            mtableCalendars.Rows.Add(dr)
        Next
    End Sub

    Public ReadOnly Property Calendars() As tableCalendarDataTable
        Get
            Return mtableCalendars
        End Get
    End Property

    Public ReadOnly Property Projects() As tableProjectsDataTable
        Get
            Return mtableProjects
        End Get
    End Property

End Class
