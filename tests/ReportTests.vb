Imports System.ComponentModel
Imports System.Reflection
Imports Microsoft.Reporting.WinForms

''' <summary>
''' The reports, opened from the chart's menus on a project made in code: which report form each
''' menu item opens, the report definition it loads, and the data sources and parameters it hands
''' to the report viewer. The project has Band 1 with activity A (9-13 March, planned value 1000,
''' its whole duration done, an actual cost of 400 on 11 March) and activity B (23 March - 10 April, planned value
''' 300, the resource CREW at 45.50 a day), and a holiday on 17 March in the default calendar.
''' </summary>
Public Class ReportTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the constructor rebuilds this project, chart,
    ''' band and both activities before every test, and no test sees another's changes.
    ''' </summary>
    Private ReadOnly mProject As cDalreliaProject
    Private ReadOnly mChart As frmChart
    Private ReadOnly mBand As cBand
    Private ReadOnly mTaskA As cTask
    Private ReadOnly mTaskB As cTask
    ''' <summary>
    ''' A new folder for each instance, created in the constructor and removed in Dispose;
    ''' ChangeAgainstShadow writes its saved project here.
    ''' </summary>
    Private ReadOnly mFolder As String

    ''' <summary>
    ''' A report as a report form handed it to its viewer.
    ''' </summary>
    Private Class ShownReport
        Public FormType As Type
        Public Report As String
        ''' <summary>
        ''' Keyed by parameter name; a parameter with several values is kept as one comma-joined
        ''' string, so a Boolean parameter reads as "True" or "False".
        ''' </summary>
        Public Parameters As New Dictionary(Of String, String)
        ''' <summary>
        ''' Keyed by data source name; each value is the BindingSource the form passed to the
        ''' viewer.
        ''' </summary>
        Public Sources As New Dictionary(Of String, BindingSource)

        Public Function Rows(ByVal pSource As String) As List(Of DataRowView)
            ' Works only for sources whose list holds DataRowView items, that is, tables bound
            ' through a view; for a source bound to a list of objects the cast throws, so such
            ' sources are read through Sources directly.
            Return Sources(pSource).List.Cast(Of DataRowView)().ToList()
        End Function
    End Class

    ''' <summary>
    ''' The date frmSelectDate is answered with.
    ''' </summary>
    Private ReadOnly mSelectDate As Date = #3/16/2026#
    ''' <summary>
    ''' Runs on each report form while it is shown, before its report is read and it is closed.
    ''' </summary>
    Private mOnReportShown As Action(Of Form)

    Public Sub New()
        ' The GUID keeps repeated or parallel runs from sharing a folder.
        mFolder = IO.Path.Combine(IO.Path.GetTempPath(), "ReportTests-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(mFolder)
        MainModule.OpenFileName = Nothing
        Dim lMain As New frmMain
        lMain.Show()
        lMain.Size = New Size(1400, 1000)
        ' DoEvents lets the main window finish showing and resizing before the project is created
        ' in it.
        Application.DoEvents()

        ' File > New as the main window does it: a project and its chart window.
        lMain.CreateNewProject(#3/2/2026#, #6/30/2026#)
        Application.DoEvents()
        ' The new chart must be the active MDI child here; if any other child were active, the
        ' cast would throw.
        mChart = CType(lMain.ActiveMdiChild, frmChart)
        mProject = mChart.Project

        mBand = mProject.Bands.FirstBand
        mTaskA = AddActivity("A", #3/9/2026#, #3/13/2026#)
        mTaskB = AddActivity("B", #3/23/2026#, #4/10/2026#)
        ' Values are set after both activities exist: A 1000, B 300, and CREW's 682.50 on B make
        ' the project total of 1982.50 that the accounting tests expect.
        mTaskA.PlannedTaskValue = 1000
        mTaskB.PlannedTaskValue = 300
        ' Completing A's whole duration makes it 100% done, so its earned value equals its planned
        ' 1000 and B's stays 0.
        mTaskA.DurationComplete = mTaskA.Duration
        mTaskA.ActualCosts.Add(New cActualCost(400.0F, #3/11/2026#, "INV-1", "4000", "Steel", "ann"))
        mProject.ProjSpan.AddHoliday(mProject, 1, #3/17/2026#)

        ' The links are set on both sides by the code itself: CREW goes into the project's and the
        ' category's resource lists, and the assignment into both B's and CREW's assignment lists.
        Dim lCategory As New cResourceCategory(mProject)
        lCategory.Name = "Labor"
        mProject.ResourceCategories.Add(lCategory)
        Dim lCrew As New cResource(mProject)
        lCrew.Name = "CREW"
        lCrew.CostRate = 45.5F
        lCrew.AccountNumber = "5100"
        lCrew.QuantityUnits = "D"
        lCrew.Category = lCategory
        mProject.Resources.Add(lCrew, 1, "")
        lCategory.Resources.Add(lCrew, 1, "")
        ' The work amount follows the duration, so CREW is booked for B's 15 work days: 15 × 45.50
        ' = 682.50.
        Dim lAssignment As New cResourceAssignment(lCrew, mTaskB, eWorkType.WorkAmountFromDuration, 0, eFixedWorkAmountUnits.WorkAmountHours, 1)
        mTaskB.ResourceAssignments.Add(lAssignment)
        lCrew.ResourceAssignments.Add(lAssignment)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The chart is disposed first, then the main window; the shared module references are
        ' cleared so the next test's constructor starts with no main window or current project.
        mChart.Dispose()
        MainModule.ofMain.Dispose()
        MainModule.ofMain = Nothing
        MainModule.CasProj = Nothing
        Try
            ' Only an IOException is caught, so a file still locked in the folder leaves it behind
            ' without failing the test.
            IO.Directory.Delete(mFolder, True)
        Catch ex As IO.IOException
        End Try
    End Sub

    Private Function AddActivity(ByVal pName As String, ByVal pStart As Date, ByVal pFinish As Date) As cTask
        ' The task joins the project's task list first and is then placed in the band and its
        ' chart row; the task is returned for the caller to set values on.
        Dim lTask As New cTask(mProject, mProject.DefaultTaskProperties, 0, pName, pStart, pFinish, False)
        mProject.Tasks.Add(lTask, False)
        mBand.AddTaskToBandAndRow(lTask, mProject.ChartRows, True, 0, False)
        Return lTask
    End Function

    ''' <summary>
    ''' Saves the project as it stands and opens the file as its shadow; then B moves 7 work days
    ''' later, C (13-17 April) 3 work days earlier, D is deleted and E is added.
    ''' </summary>
    Private Sub ChangeAgainstShadow()
        ' C and D are made before the save, so both exist in the shadow; E is made after it, so it
        ' exists only in the current project.
        Dim lC As cTask = AddActivity("C", #4/13/2026#, #4/17/2026#)
        Dim lD As cTask = AddActivity("D", #4/20/2026#, #4/24/2026#)
        Dim lFile As String = IO.Path.Combine(mFolder, "shadow.cdb")
        ' The save must succeed before the file is loaded as the shadow, so the shadow holds every
        ' activity at its position before the moves below.
        Assert.True(mProject.SaveProject(lFile, False))
        Assert.True(mProject.LoadShadowProject(lFile))
        ' B finishes on a Friday; 7 work days on cross two weekends, so its finish lands 11
        ' calendar days later, the delay the shadow test expects. C, also ending on a Friday,
        ' moves 3 work days back to a Tuesday, 3 days early.
        mTaskB.MoveStart(mProject.ProjSpan, 7, True)
        lC.MoveStart(mProject.ProjSpan, -3, True)
        mProject.Tasks.DeleteTask(lD)
        AddActivity("E", #5/4/2026#, #5/8/2026#)
    End Sub

#Region " Menus and dialogs "

    Private Function MenuItem(ByVal pName As String, Optional ByVal pChart As frmChart = Nothing) As ToolStripMenuItem
        ' The menu items are reached through non-public instance properties. A wrong name makes
        ' GetProperty return Nothing, and the GetValue call then fails with a
        ' NullReferenceException. With no chart given, the test's own chart is used.
        Return CType(GetType(frmChart).GetProperty(pName, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(If(pChart, mChart)), ToolStripMenuItem)
    End Function

    ''' <summary>
    ''' Clicks a chart menu item while a timer answers the modal windows it opens: a message box
    ''' with its first button (Yes), the date dialog with mSelectDate, and each report form is read
    ''' and closed. Returns the reports in the order they were shown.
    ''' </summary>
    Private Function Click(ByVal pItem As String, Optional ByVal pChart As frmChart = Nothing) As List(Of ShownReport)
        ' Reports are added in the order their forms are read.
        Dim lShown As New List(Of ShownReport)
        ' A form closed on one tick can still be listed as open on the next; this set keeps any
        ' form from being answered or read twice.
        Dim lHandled As New HashSet(Of Form)
        ' A Windows Forms timer ticks on the UI thread. PerformClick blocks while a modal window
        ' runs its own message loop, and that loop still dispatches the ticks, so the handler
        ' answers each modal window from inside the click.
        Using lTimer As New System.Windows.Forms.Timer()
            lTimer.Interval = 50
            AddHandler lTimer.Tick,
                Sub()
                    ' The list is copied first, because closing a form changes
                    ' Application.OpenForms while it is being walked.
                    For Each lForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        ' Only modal, visible forms are handled; the main and chart windows, and
                        ' any form shown modeless, are passed over.
                        If Not lForm.Modal OrElse Not lForm.Visible OrElse lHandled.Contains(lForm) Then Continue For
                        lHandled.Add(lForm)
                        ' The message box is known by its internal type name; its leftmost button
                        ' is the first one, Yes in a Yes/No box.
                        If lForm.GetType().Name = "MessageBoxForm" Then
                            lForm.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).First().PerformClick()
                        ElseIf TypeOf lForm Is frmSelectDate Then
                            Dim lDialog As frmSelectDate = CType(lForm, frmSelectDate)
                            ' The date is set on the calendar before OK is clicked, so the dialog
                            ' closes with mSelectDate as its answer.
                            lDialog.mvwCal.SetDate(mSelectDate)
                            lDialog.cmdOK.PerformClick()
                        Else
                            ' The hook runs before Read, so any control it changes, such as an
                            ' unchecked box, is already changed when the parameters are read.
                            If mOnReportShown IsNot Nothing Then mOnReportShown(lForm)
                            lShown.Add(Read(lForm))
                            ' Closing ends the form's modal loop, so the menu item's handler can
                            ' go on to its next window or return.
                            lForm.Close()
                        End If
                    Next
                End Sub
            lTimer.Start()
            MenuItem(pItem, pChart).PerformClick()
            ' PerformClick has returned, so every modal window it opened has been closed and the
            ' timer can stop.
            lTimer.Stop()
        End Using
        Return lShown
    End Function

    ''' <summary>
    ''' The report a menu item opens; the item must open exactly one.
    ''' </summary>
    Private Function ReportFrom(ByVal pItem As String) As ShownReport
        Dim lShown As List(Of ShownReport) = Click(pItem)
        ' Fails if the item opened no report or more than one.
        Assert.Equal(1, lShown.Count)
        Return lShown(0)
    End Function

    Private Shared Function Read(ByVal pForm As Form) As ShownReport
        ' The search goes through nested containers; Single throws if the form holds no viewer or
        ' more than one.
        Dim lViewer As ReportViewer = AllControls(pForm).OfType(Of ReportViewer)().Single()
        Dim lReport As New ShownReport
        lReport.FormType = pForm.GetType()
        ' The embedded resource name, later matched against the program's manifest resources.
        lReport.Report = lViewer.LocalReport.ReportEmbeddedResource
        For Each lParameter As ReportParameterInfo In lViewer.LocalReport.GetParameters()
            ' GetParameters gives every parameter the loaded definition declares, with its current
            ' values.
            lReport.Parameters(lParameter.Name) = String.Join(",", lParameter.Values)
        Next
        For Each lSource As ReportDataSource In lViewer.LocalReport.DataSources
            ' The cast throws if the form bound a data source to anything other than a
            ' BindingSource.
            lReport.Sources(lSource.Name) = CType(lSource.Value, BindingSource)
        Next
        Return lReport
    End Function

    ''' <summary>
    ''' Depth-first, each control yielded before its own children.
    ''' </summary>
    Private Shared Iterator Function AllControls(ByVal pParent As Control) As IEnumerable(Of Control)
        For Each lControl As Control In pParent.Controls
            Yield lControl
            For Each lChild As Control In AllControls(lControl)
                Yield lChild
            Next
        Next
    End Function

#End Region

#Region " Cost accounting "

    <Theory>
    <InlineData("mnuViewReportAccountingByWeek", GetType(frmReportAccountingByWeek), "Dalrelia.rptAccountingByWeek.rdlc")>
    <InlineData("mnuViewReportAccountingByMonth", GetType(frmReportAccountingByMonth), "Dalrelia.rptAccountingByMonth.rdlc")>
    <InlineData("mnuViewReportAccountingByQuarter", GetType(frmReportAccountingByQuarter), "Dalrelia.rptAccountingByQuarter.rdlc")>
    <InlineData("mnuViewReportAccountingByYear", GetType(frmReportAccountingByYear), "Dalrelia.rptAccountingByYear.rdlc")>
    <InlineData("mnuViewReportAccountingByQuarterGraph", GetType(frmReportAccountingByQuarterGraph), "Dalrelia.rptAccountingByQuarterGraph.rdlc")>
    <InlineData("mnuViewReportAccountingCumByQuarterGraph", GetType(frmReportAccountingCumByQuarterGraph), "Dalrelia.rptAccountingByQuarterCumGraph.rdlc")>
    Public Sub AccountingReportMenu_OpensItsOneReportOnTheDailyCostsOfTheProject(ByVal pItem As String, ByVal pForm As Type, ByVal pReport As String)
        ' Each item must open its own form type and definition, yet all six read the same daily
        ' accounting table and project totals.
        Dim lReport As ShownReport = ReportFrom(pItem)

        Assert.Equal(pForm, lReport.FormType)
        Assert.Equal(pReport, lReport.Report)
        Dim lDays As List(Of DataRowView) = lReport.Rows("dsDayAccounting_tableAccountingByDate")
        ' A: 1000 spread over its 5 days of week 11, its actual cost on 11 March; B: 300 and
        ' CREW's 15 days at 45.50 over weeks 13 to 15, all in the second quarter but its first week.
        Assert.Equal(1000.0, lDays.Where(Function(r) r("TaskName").Equals("A")).Sum(Function(r) CDbl(r("PlannedValue"))), 3)
        ' Single: exactly one day row may carry an actual cost, A's 400 with account 4000.
        Dim lCost As DataRowView = lDays.Single(Function(r) CDbl(r("ActualCost")) > 0)
        Assert.Equal(400.0, CDbl(lCost("ActualCost")), 3)
        Assert.Equal(#3/11/2026#, CDate(lCost("AccountingDate")))
        Assert.Equal("4000", lCost("AccountNumber"))
        Assert.Equal(300.0, lDays.Where(Function(r) r("TaskName").Equals("B")).Sum(Function(r) CDbl(r("PlannedValue"))), 3)
        ' Summed over every day row: CREW's 15 days × 45.50 = 682.50.
        Assert.Equal(682.5, lDays.Sum(Function(r) CDbl(r("ResourcePlannedValue"))), 3)
        ' Distinct and OrderBy make the check independent of row order and of how many days fall
        ' in each quarter.
        Assert.Equal(New Integer() {1, 2}, lDays.Select(Function(r) CInt(r("AccountingQuarter"))).Distinct().OrderBy(Function(q) q).ToArray())
        Dim lProject As DataRowView = lReport.Rows("dsDayAccounting_tableProjects").Single()
        ' 1000 + 300 + 682.50 = 1982.50 planned; earned is only A's 1000, since B has nothing
        ' done; actual is A's 400.
        Assert.Equal(1982.5, CDbl(lProject("ProjectPlannedValue")), 3)
        Assert.Equal(1000.0, CDbl(lProject("ProjectEarnedValue")), 3)
        Assert.Equal(400.0, CDbl(lProject("ProjectActualCost")), 3)
    End Sub

    <Fact>
    Public Sub AccountingByWeek_OpensWithBothDetailsAndUncheckingBandDetailSendsFalseAndLocksActivityDetail()
        ' Starts True, so the last assertion fails if the hook never ran.
        Dim lActivityDetailEnabled As Boolean = True
        ' Opened first without a hook: band details default to True.
        Assert.Equal("True", ReportFrom("mnuViewReportAccountingByWeek").Parameters("ReportBandDetails"))

        mOnReportShown = Sub(f)
                             Dim lForm As frmReportAccountingByWeek = CType(f, frmReportAccountingByWeek)
                             lForm.chkIncludeBandDetail.Checked = False
                             lActivityDetailEnabled = lForm.chkIncludeActivityDetail.Enabled
                         End Sub
        Dim lReport As ShownReport = ReportFrom("mnuViewReportAccountingByWeek")

        ' After the hook, band details go out as False while activity details keep True; the
        ' activity checkbox is only disabled, not unchecked.
        Assert.Equal("False", lReport.Parameters("ReportBandDetails"))
        Assert.Equal("True", lReport.Parameters("ReportActivityDetails"))
        Assert.False(lActivityDetailEnabled)
    End Sub

    <Fact>
    Public Sub AccountingByWeek_OfAProjectWithoutActivities_OpensWithTheProjectRowAndNoDays()
        ' File > New once more: a chart whose band has no activity yet.
        MainModule.ofMain.CreateNewProject(#3/2/2026#, #6/30/2026#)
        Application.DoEvents()
        ' CreateNewProject made the new chart the active child, so its menu is clicked rather than
        ' the chart built in the constructor.
        Dim lChart As frmChart = CType(MainModule.ofMain.ActiveMdiChild, frmChart)

        Dim lReport As ShownReport = Click("mnuViewReportAccountingByWeek", lChart).Single()

        ' With no activity there are no day rows, yet the table of projects still holds one row,
        ' with 0 planned.
        Assert.Empty(lReport.Rows("dsDayAccounting_tableAccountingByDate"))
        Assert.Equal(0.0, CDbl(lReport.Rows("dsDayAccounting_tableProjects").Single()("ProjectPlannedValue")), 3)
    End Sub

    <Fact>
    Public Sub AccountingByBandActivity_HandsOneRowPerActivityWithItsCostsAndTheProjectTotals()
        Dim lReport As ShownReport = ReportFrom("mnuViewReportAccountingByBandActivity")

        Assert.Equal(GetType(frmReportAccountingCost), lReport.FormType)
        Assert.Equal("Dalrelia.rptAccountingActivities.rdlc", lReport.Report)
        Dim lTasks As List(Of DataRowView) = lReport.Rows("dsAccounting_Activities")
        ' One row per activity, in the order A then B.
        Assert.Equal(New String() {"A", "B"}, lTasks.Select(Function(r) CStr(r("Name"))).ToArray())
        Assert.Equal(1000.0, CDbl(lTasks(0)("PlannedValue")), 3)
        Assert.Equal(1000.0, CDbl(lTasks(0)("EarnedValue")), 3)
        Assert.Equal(400.0, CDbl(lTasks(0)("ActualCost")), 3)
        ' B has no completed duration, so it has earned nothing.
        Assert.Equal(0.0, CDbl(lTasks(1)("EarnedValue")), 3)
        Assert.Equal("Band 1", lTasks(1)("BandName"))
        ' The same 1982.50 total as in the daily accounting reports.
        Assert.Equal(1982.5, CDbl(lReport.Rows("dsAccounting_Projects").Single()("ProjectPlannedValue")), 3)
    End Sub

#End Region

#Region " Activities and shadow "

    <Fact>
    Public Sub ActivityReport_HandsOneActivityPerTaskWithItsScheduleAndCosts()
        Dim lReport As ShownReport = ReportFrom("mnuViewActivityReport")

        Assert.Equal(GetType(frmMSRVActivityReport), lReport.FormType)
        Assert.Equal("Dalrelia.rptMSRVActivities.rdlc", lReport.Report)
        ' This source is bound to a list of cTaskForReport objects rather than a table, so it is
        ' read here without Rows.
        Dim lRows As List(Of cTaskForReport) = lReport.Sources("Dalrelia_cTaskForReport").List.Cast(Of cTaskForReport)().ToList()
        Assert.Equal(New String() {"A", "B"}, lRows.Select(Function(t) t.Name).ToArray())
        ' 100 because A's completed duration equals its duration.
        Assert.Equal(100, lRows(0).PercentComplete)
        Assert.Equal(300.0F, lRows(1).PlannedValue)
        ' Only the date part is compared, so a time of day on Start does not matter.
        Assert.Equal(#3/23/2026#, lRows(1).Start.Date)
        Assert.Equal("Band 1", lRows(1).BandName)
    End Sub

    <Fact>
    Public Sub ShadowReport_HandsTheActivitiesEarlierLaterAddedAndDeletedAgainstTheShadow()
        ChangeAgainstShadow()

        Dim lReport As ShownReport = ReportFrom("ActivitiesToolStripMenuItem")

        Assert.Equal(GetType(frmReportShadowActivities2), lReport.FormType)
        Assert.Equal("Dalrelia.rptShadowReportActivities.rdlc", lReport.Report)
        Dim lEarly As DataRowView = lReport.Rows("ShadowReport_ActivitiesEarly").Single()
        Assert.Equal("C", lEarly("Name"))
        ' C moved 3 work days back from a Friday, a Tuesday, 3 calendar days early; its shadow
        ' finish is its finish before the move.
        Assert.Equal(3, CInt(lEarly("DaysEarly")))
        Assert.Equal(#4/17/2026#, CDate(lEarly("ShadowFinish")))
        Dim lDelay As DataRowView = lReport.Rows("ShadowReport_ActivitiesDelay").Single()
        Assert.Equal("B", lDelay("Name"))
        ' 7 work days from B's Friday finish, across two weekends: 11 calendar days.
        Assert.Equal(11, CInt(lDelay("DaysDelay")))
        Assert.Equal("E", lReport.Rows("ShadowReport_ActivitiesAdded").Single()("Name"))
        Assert.Equal("D", lReport.Rows("ShadowReport_ActivitiesDeleted").Single()("Name"))
        ' First rather than Single, so more rows in the project table do not fail the check.
        Assert.Equal(mProject.Name, lReport.Rows("ShadowReport_Projects").First()("ProjectName"))
    End Sub

    <Fact>
    Public Sub ActivityReport_ShowsEachActivitysShadowCopyUntilTheShadowIsClosed()
        ChangeAgainstShadow()

        Dim lRows As List(Of cTaskForReport) = ReportFrom("mnuViewActivityReport").Sources("Dalrelia_cTaskForReport").List.Cast(Of cTaskForReport)().ToList()
        Dim lB As cTaskForReport = lRows.Single(Function(t) t.Name = "B")
        Assert.Equal("B", lB.ShadowName)
        Assert.Equal(#3/23/2026#, lB.ShadowStart.Date)
        ' B moved later, so its current start is after the start its shadow copy kept.
        Assert.True(lB.Start.Date > lB.ShadowStart.Date)
        ' E was added after the save, so it has no shadow copy and its shadow name is empty.
        Assert.Equal("", lRows.Single(Function(t) t.Name = "E").ShadowName)

        ' Clicked without Click's timer, so this item must open no modal window, or the test would
        ' block here.
        MenuItem("mnuFileCloseShadowProject").PerformClick()
        lRows = ReportFrom("mnuViewActivityReport").Sources("Dalrelia_cTaskForReport").List.Cast(Of cTaskForReport)().ToList()
        ' With the shadow closed, every activity's shadow name is empty.
        Assert.All(lRows, Sub(t) Assert.Equal("", t.ShadowName))
    End Sub

#End Region

#Region " Calendars and resources "

    <Fact>
    Public Sub CalendarDetails_HandsEveryDayOfTheSpanAndAllThreeDayKindParameters()
        Dim lReport As ShownReport = ReportFrom("mnuViewReportCalendarDetails")

        Assert.Equal(GetType(frmReportCalendarDetail), lReport.FormType)
        Assert.Equal("Dalrelia.rptCalendarDetail.rdlc", lReport.Report)
        Assert.Equal("True", lReport.Parameters("ReportIncludeWorkdays"))
        Assert.Equal("True", lReport.Parameters("ReportIncludeHolidays"))
        Assert.Equal("True", lReport.Parameters("ReportIncludeNoWorkNonHolidays"))
        Dim lDays As List(Of DataRowView) = lReport.Rows("dsCalendar_tableCalendar")
        ' Every day of the project span, counted inclusive: 30 in March from the 2nd, then 30, 31
        ' and 30 = 121.
        Assert.Equal(121, lDays.Count)
        ' The one holiday added in the constructor.
        Assert.True(CBool(lDays.Single(Function(r) CDate(r("DayDate")) = #3/17/2026#)("Holiday")))
        ' A Saturday: no work day, though not a holiday.
        Assert.False(CBool(lDays.Single(Function(r) CDate(r("DayDate")) = #3/14/2026#)("WorkDay")))
        Dim lCalendar As DataRowView = lReport.Rows("dsCalendar_tableProjects").Single()
        Assert.Equal("Default", lCalendar("CalendarName"))
        Assert.Equal(1, CInt(lCalendar("CalendarHolidays")))
    End Sub

    <Fact>
    Public Sub CalendarDetails_UncheckingHolidaysSendsFalseForHolidaysAlone()
        ' The hook unchecks the holiday box alone, so only that parameter turns False.
        mOnReportShown = Sub(f) CType(f, frmReportCalendarDetail).chkIncludeHolidays.Checked = False

        Dim lReport As ShownReport = ReportFrom("mnuViewReportCalendarDetails")

        Assert.Equal("True", lReport.Parameters("ReportIncludeWorkdays"))
        Assert.Equal("False", lReport.Parameters("ReportIncludeHolidays"))
        Assert.Equal("True", lReport.Parameters("ReportIncludeNoWorkNonHolidays"))
    End Sub

    <Fact>
    Public Sub CalendarAssignments_HandsEachActivityWithItsCalendar()
        Dim lReport As ShownReport = ReportFrom("mnuViewReportCalendarAssignments")

        Assert.Equal(GetType(frmReportCalendarAssignments), lReport.FormType)
        Assert.Equal("Dalrelia.rptActivityCalendarAssignments.rdlc", lReport.Report)
        Dim lTasks As List(Of DataRowView) = lReport.Rows("dsActivityList_Tasks")
        Assert.Equal(New String() {"A", "B"}, lTasks.Select(Function(r) CStr(r("Name"))).ToArray())
        ' No activity is given another calendar, so each one shows the default.
        Assert.All(lTasks, Sub(r) Assert.Equal("Default", r("CalendarName")))
    End Sub

    <Fact>
    Public Sub ResourceAssignments_HandsEachAssignmentWithItsDaysAndPlannedValue()
        Dim lReport As ShownReport = ReportFrom("mnuViewReportResourceAssignments")

        Assert.Equal(GetType(frmReportResAssignments), lReport.FormType)
        Assert.Equal("Dalrelia.rptResAssignments.rdlc", lReport.Report)
        Dim lAssignment As DataRowView = lReport.Rows("dsResourceAssignments_Assignments").Single()
        Assert.Equal("CREW", lAssignment("ResName"))
        Assert.Equal("B", lAssignment("Name"))
        ' B's 15 work days, and 15 × 45.50 = 682.50 planned.
        Assert.Equal(15, CInt(lAssignment("DaysAssigned")))
        Assert.Equal(682.5, CDbl(lAssignment("PlannedValue")), 3)
    End Sub

    <Fact>
    Public Sub ResourceReport_HandsResourcesCategoriesAndAssignments()
        ' Built directly with a new resource data set rather than through a menu; it is shown
        ' modeless, so no timer is needed, and DoEvents lets it load its viewer before Read.
        Dim lForm As New frmReportResourceAssignments(mProject, New dsResources(mProject, True))
        lForm.Show()
        Application.DoEvents()
        Dim lReport As ShownReport = Read(lForm)
        lForm.Close()

        Assert.Equal("Dalrelia.rptResourceReport.rdlc", lReport.Report)
        Assert.Equal("CREW", lReport.Rows("dsResources_Resources").Single()("ResourceName"))
        Assert.Equal("Labor", lReport.Rows("dsResources_Categories").Single()("CategoryName"))
        Assert.Equal("B", lReport.Rows("dsResources_TaskAssignments").Single()("TaskName"))
        ' CREW is assigned to an activity only, so no band assignment rows exist.
        Assert.Empty(lReport.Rows("dsResources_BandAssignments"))
    End Sub

#End Region

#Region " Trend data "

    <Fact>
    Public Sub TrendDataSavedFromTheMenus_AppearsInTheTrendReportAndGraphWithTheFinishOfThatDate()
        ' The context menu items act on the selected task and band, so each selection is set just
        ' before its click.
        mChart.SelectedTask = mTaskB
        mChart.cmuTaskMaintainTrendData.PerformClick()
        mChart.SelectedBand = mBand
        mChart.cmuBandMaintainTrendData.PerformClick()
        ' Saved through Click, so the date dialog is answered with mSelectDate, which becomes
        ' every point's DataDate.
        Click("mnuEditProjectTrendDataSave")

        ' The report and the graph read the same tables under different data source names.
        For Each lItem As String() In {New String() {"mnuViewReportTrendData", "Dalrelia.rptTrendData.rdlc", "dsTrendData_Project"},
                                       New String() {"mnuViewReportTrendDataGraph", "Dalrelia.rptTrendDataGraph.rdlc", "dsTrendData_ProjectData"}}
            Dim lReport As ShownReport = ReportFrom(lItem(0))
            Dim lPoints As List(Of DataRowView) = lReport.Rows("dsTrendData_TrendData")

            Assert.Equal(lItem(1), lReport.Report)
            Assert.Equal(mProject.Name, lReport.Rows(lItem(2)).Single()("ProjectName"))
            ' One point per item: the band first, then B.
            Assert.Equal(New String() {"Band 1", "B"}, lPoints.Select(Function(r) CStr(r("ItemName"))).ToArray())
            Assert.All(lPoints, Sub(r) Assert.Equal(#3/16/2026#, CDate(r("DataDate"))))
            ' Both complete on B's finish, which is also the latest finish in the band.
            Assert.Equal(#4/10/2026#, CDate(lPoints(0)("CompleteDate")).Date)
            Assert.Equal(#4/10/2026#, CDate(lPoints(1)("CompleteDate")).Date)
        Next
    End Sub

    <Fact>
    Public Sub TrendDataClearedAndDisabledFromTheMenus_LeavesTheTrendReportEmpty()
        ' The flags are set directly here instead of through the context menus.
        mTaskB.TrendData = True
        mBand.TrendData = True
        Click("mnuEditProjectTrendDataSave")

        Click("mnuProjectTrendDataClear")

        ' Clearing removes the saved points but, as the next line checks, leaves the flags set.
        Assert.Empty(ReportFrom("mnuViewReportTrendData").Rows("dsTrendData_TrendData"))
        Assert.True(mTaskB.TrendData)

        Click("mnuProjectTrendDataDisableAll")
        ' With every flag off, saving again stores no point.
        Click("mnuEditProjectTrendDataSave")

        Assert.False(mTaskB.TrendData)
        Assert.False(mBand.TrendData)
        Assert.Empty(ReportFrom("mnuViewReportTrendData").Rows("dsTrendData_TrendData"))
    End Sub

#End Region

#Region " Report definitions "

    ''' <summary>
    ''' Every report definition a report form loads is embedded in the program under the name the
    ''' form asks for; its data sets are the data sources the form hands over, each field is a
    ''' column of the data handed to it, and it declares the parameters the form sets.
    ''' </summary>
    <Fact>
    Public Sub EachReportDefinition_IsEmbeddedAndMatchesTheDataAndParametersItsFormHandsOver()
        ' The shadow is loaded first, so the shadow report item can open its report in the loop
        ' below.
        ChangeAgainstShadow()
        Dim lReports As New List(Of ShownReport)
        For Each lItem As String In {"mnuViewReportAccountingByWeek", "mnuViewReportAccountingByMonth", "mnuViewReportAccountingByQuarter",
                                     "mnuViewReportAccountingByYear", "mnuViewReportAccountingByQuarterGraph", "mnuViewReportAccountingCumByQuarterGraph",
                                     "mnuViewReportAccountingByBandActivity", "mnuViewActivityReport", "ActivitiesToolStripMenuItem",
                                     "mnuViewReportCalendarDetails", "mnuViewReportCalendarAssignments", "mnuViewReportResourceAssignments",
                                     "mnuViewReportTrendData", "mnuViewReportTrendDataGraph"}
            ' AddRange, since one item could show more than one report form.
            lReports.AddRange(Click(lItem))
        Next
        ' The resource report has no menu item here, so its form is built and read by hand.
        Dim lForm As New frmReportResourceAssignments(mProject, New dsResources(mProject, True))
        lForm.Show()
        Application.DoEvents()
        lReports.Add(Read(lForm))
        lForm.Close()

        ' The report definition schema namespace; every element looked up below is qualified with
        ' it, so elements in another namespace would not be found.
        Dim lNs As String = "http://schemas.microsoft.com/sqlserver/reporting/2008/01/reportdefinition"
        Dim lProgram As Assembly = GetType(frmChart).Assembly
        ' The 14 items and the resource form must load 15 different definitions; two forms sharing
        ' one would lower the count.
        Assert.Equal(15, lReports.Select(Function(r) r.Report).Distinct().Count())
        For Each lReport As ShownReport In lReports
            Dim lDefinition As XDocument
            ' GetManifestResourceStream returns Nothing when no resource has that name, and the
            ' assertion catches that before Load.
            Using lStream As IO.Stream = lProgram.GetManifestResourceStream(lReport.Report)
                Assert.True(lStream IsNot Nothing, lReport.Report & " is not embedded")
                lDefinition = XDocument.Load(lStream)
            End Using
            Dim lDataSets = lDefinition.Descendants(XName.Get("DataSet", lNs)).ToList()
            ' Both lists of names are sorted, so order does not matter, but any data set without a
            ' source, or source without a data set, fails.
            Assert.Equal(lReport.Sources.Keys.OrderBy(Function(k) k), lDataSets.Select(Function(d) d.Attribute("Name").Value).OrderBy(Function(k) k))
            For Each lDataSet As XElement In lDataSets
                ' GetItemProperties(Nothing) gives the columns of a bound table or the properties
                ' of a bound object list alike, so one check covers both kinds of source.
                Dim lColumns As New HashSet(Of String)(lReport.Sources(lDataSet.Attribute("Name").Value).GetItemProperties(Nothing).Cast(Of PropertyDescriptor)().Select(Function(p) p.Name))
                For Each lField As XElement In lDataSet.Descendants(XName.Get("DataField", lNs))
                    Assert.True(lColumns.Contains(lField.Value), lReport.Report & ": " & lField.Value)
                Next
            Next
            Dim lDeclared = lDefinition.Descendants(XName.Get("ReportParameter", lNs)).Select(Function(p) p.Attribute("Name").Value)
            ' Declared and set parameters must match as sets; sorting removes any effect of order.
            Assert.Equal(lDeclared.OrderBy(Function(k) k), lReport.Parameters.Keys.OrderBy(Function(k) k))
        Next
    End Sub

#End Region

End Class
