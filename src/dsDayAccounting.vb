' Collects one project's daily earned-value figures into a typed DataSet with two tables: one
' holds dated task and band rows, the other holds project summary rows. The constructor stores the
' project and reads the sequential flag from the calendar at index 1 of the project span. It then
' creates both tables, names them and registers them. Callers add rows through the three Add
' methods and read the tables back through the two properties. Task and band rows share one table
' and one column layout, and RecType tells them apart. Every row written here carries the
' constructor's project ID and its sequential flag.
Partial Public Class dsDayAccounting
    Private mProject As cDalreliaProject
    Private mTableAccountingByDate As tableAccountingByDateDataTable
    Private mTableProjects As tableProjectsDataTable
    Private mDefCalendar As cCalendar
    ''' <summary>
    ''' Stays False when calendar 1 is Nothing or not sequential. It is set once and stamped
    ''' unchanged onto every accounting and project row.
    ''' </summary>
    Private mDefCalSeq As Boolean = False

    Sub New(pProject As cDalreliaProject)

        mProject = pProject

        ' Only the calendar at index 1 decides the flag. Later days or calendars are never
        ' consulted.
        mDefCalendar = pProject.ProjSpan.Calendars(1)
        If Not mDefCalendar Is Nothing Then
            If mDefCalendar.CalendarSequential Then mDefCalSeq = True
        End If

        mTableAccountingByDate = New tableAccountingByDateDataTable
        ' The name is set before the table joins the DataSet, so the DataSet holds it under this
        ' name.
        mTableAccountingByDate.TableName = "TableAccountingByDate"
        Me.Tables.Add(mTableAccountingByDate)

        mTableProjects = New tableProjectsDataTable
        mTableProjects.TableName = "tblProjects"
        Me.Tables.Add(mTableProjects)


    End Sub

    Sub AddTaskAssignment(pTask As cTask, pDay As cCalendarDay, pAccountNumber As String, _
        pTaskPV As Double, pTaskEV As Double, pTaskAC As Double, _
        pResPV As Double, pResEV As Double, pResAC As Double)
        Dim newRow As DataRow

        ' All date and project-day columns come from pDay, so without a day no row is written at
        ' all.
        If pDay Is Nothing Then Exit Sub

        'add a task accounting row for each accounting date for each project
        If pTaskPV > 0 Or pTaskEV > 0 Or pTaskAC > 0 Or pResPV > 0 Or pResEV > 0 Or pResAC > 0 Then
            ' A row is written only if at least one of the six values is positive. For example,
            ' all zeros are skipped, and so are values that are all negative. An AC of 5 with
            ' everything else zero writes a row.
            newRow = mTableAccountingByDate.NewRow
            newRow("RecType") = eAccountingRecordType.Task
            newRow("AccountNumber") = pAccountNumber
            'task stuff
            newRow("TaskID") = pTask.ID
            newRow("TaskName") = pTask.Name
            ' pTask.Band is dereferenced without a check, so the task must belong to a band.
            newRow("BandID") = pTask.Band.ID
            newRow("BandName") = pTask.Band.Name
            'date stuff
            newRow("AccountingDate") = pDay.DayDate
            newRow("AccountingYear") = pDay.YearNo
            newRow("AccountingQuarter") = pDay.QuarterOfYear
            newRow("AccountingMonth") = pDay.MonthOfYear
            newRow("AccountingWeek") = pDay.Week7dOfYear
            ' Only task rows set the week start date; band rows leave this column unassigned.
            newRow("AccountingWeekStartDate") = pDay.WeekStartDate
            'project stuff
            newRow("AccountingDayOfProject") = pDay.DayOfProject
            newRow("AccountingYearOfProject") = pDay.YearOfProject
            newRow("AccountingQuarterOfProject") = pDay.QuarterOfProject
            newRow("AccountingMonthOfProject") = pDay.MonthOfProject
            newRow("AccountingWeekOfProject") = pDay.WeekOfProject
            newRow("AccountingWeekStartDayOfProject") = pDay.DayOfProject7dWeek
            'values
            newRow("PlannedValue") = pTaskPV
            newRow("EarnedValue") = pTaskEV
            newRow("ActualCost") = pTaskAC
            newRow("ResourcePlannedValue") = pResPV
            newRow("ResourceEarnedValue") = pResEV
            newRow("ResourceActualCost") = pResAC
            'flags
            newRow("ProjectID") = mProject.ID
            ' The flag describes the project's default calendar, not this particular day.
            newRow("ProjectCalendarSequential") = mDefCalSeq
            mTableAccountingByDate.Rows.Add(newRow)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors AddTaskAssignment with the same positive-value filter. The row is marked Band and
    ''' uses TaskID 0, and TaskName is left unassigned.
    ''' </summary>
    Sub AddBandAssignment(pBand As cBand, pDay As cCalendarDay, pAccountNumber As String, _
        pBandPV As Double, pBandEV As Double, pBandAC As Double, _
        pResPV As Double, pResEV As Double, pResAC As Double)
        Dim newRow As DataRow

        If pDay Is Nothing Then Exit Sub

        'add a band accounting row for each accounting date for each project
        If pBandPV > 0 Or pBandEV > 0 Or pBandAC > 0 Or pResPV > 0 Or pResEV > 0 Or pResAC > 0 Then
            newRow = mTableAccountingByDate.NewRow
            newRow("RecType") = eAccountingRecordType.Band
            newRow("AccountNumber") = pAccountNumber
            'task stuff
            newRow("TaskID") = 0
            newRow("BandID") = pBand.ID
            newRow("BandName") = pBand.Name
            'date stuff
            newRow("AccountingDate") = pDay.DayDate
            newRow("AccountingYear") = pDay.YearNo
            newRow("AccountingQuarter") = pDay.QuarterOfYear
            newRow("AccountingMonth") = pDay.MonthOfYear
            newRow("AccountingWeek") = pDay.Week7dOfYear
            'project stuff
            newRow("AccountingDayOfProject") = pDay.DayOfProject
            newRow("AccountingYearOfProject") = pDay.YearOfProject
            newRow("AccountingQuarterOfProject") = pDay.QuarterOfProject
            newRow("AccountingMonthOfProject") = pDay.MonthOfProject
            newRow("AccountingWeekOfProject") = pDay.WeekOfProject
            newRow("AccountingWeekStartDayOfProject") = pDay.DayOfProject7dWeek
            'values
            newRow("PlannedValue") = pBandPV
            newRow("EarnedValue") = pBandEV
            newRow("ActualCost") = pBandAC
            newRow("ResourcePlannedValue") = pResPV
            newRow("ResourceEarnedValue") = pResEV
            newRow("ResourceActualCost") = pResAC
            'flags
            newRow("ProjectID") = mProject.ID
            newRow("ProjectCalendarSequential") = mDefCalSeq
            mTableAccountingByDate.Rows.Add(newRow)
        End If

    End Sub

    ''' <summary>
    ''' Because pTable is ByRef, when the caller passes no table the internal projects table is
    ''' chosen, and the caller's variable is set to it too.
    ''' </summary>
    Sub AddProjects(ByRef pMasterProject As cDalreliaProject, Optional ByRef pTable As DataTable = Nothing)

        If pMasterProject Is Nothing Then Exit Sub
        If pTable Is Nothing Then
            pTable = mTableProjects
            If pTable Is Nothing Then Exit Sub
        End If

        Dim NewRow As DataRow
        Dim master As cDalreliaProject = pMasterProject
        NewRow = pTable.NewRow
        'end date stuff
        NewRow("ProjectID") = mProject.ID
        NewRow("ProjectName") = master.Name
        NewRow("ProjectGUID") = master.globalID
        If Not master.Bands Is Nothing Then
            NewRow("ProjectStart") = master.Bands.SpanStart
            NewRow("ProjectFinish") = master.Bands.SpanEnd
            ' Span days count both ends. A start and finish two days apart give 2 + 1 = 3.
            NewRow("ProjectSpanDays") = master.Bands.SpanEnd.Subtract(master.Bands.SpanStart).Days + 1
            ' Bands without activities have no span days: the day numbers stay DBNull.
            If Not master.Bands.SpanStartDay Is Nothing Then
                NewRow("ProjectStartDayOfProject") = master.Bands.SpanStartDay.DayOfProject
                NewRow("ProjectFinishDayOfProject") = master.Bands.SpanEndDay.DayOfProject
            End If
        End If
        NewRow("ProjectCalendarSequential") = mDefCalSeq
        NewRow("ProjectPlannedValue") = master.PlannedTotalValue
        NewRow("ProjectEarnedValue") = master.EarnedTotalValue
        NewRow("ProjectActualCost") = master.ActualTotalCost
        ' ProjectUpdate stays DBNull when there is no update day; otherwise it holds the modified
        ' date.
        If Not master.ProjectUpdateDay Is Nothing Then NewRow("ProjectUpdate") = master.ProjectModifiedDate
        NewRow("ProjectPercentComplete") = master.PercentComplete(True)
        pTable.Rows.Add(NewRow)

        ' Clears only the local reference; the caller's pMasterProject is left unchanged.
        master = Nothing
    End Sub

    ReadOnly Property TableAccounting As dsDayAccounting.tableAccountingByDateDataTable
        Get
            ' Returns the same instance the constructor created, so rows added later are visible
            ' through it.
            TableAccounting = mTableAccountingByDate
        End Get
    End Property
    ReadOnly Property ProjectsTable As dsDayAccounting.tableProjectsDataTable
        Get
            ProjectsTable = mTableProjects
        End Get
    End Property


End Class

Partial Class dsDayAccounting
    Partial Public Class tableAccountingByDateDataTable
    End Class

End Class
