''' <summary>
''' The DataSets the tables, reports and exports read, each filled from a project made in code the
''' way the program fills it. The project (2 March - 30 June 2026) has Band 1 with activity A
''' (9-13 March, planned value 1000, its whole duration done) linked finish-to-start to B
''' (16-27 March, planned value 500, the resource CREW at 40 a day assigned twice over), and the
''' band Site (planned value 200, CREW assigned once) with activity C (6-10 April) on the second
''' calendar "Site Calendar". What the report tests (ReportTests) already read from these
''' DataSets is not checked again here.
''' </summary>
Public Class DataSetTests
    Implements IDisposable

    Private ReadOnly mFolder As String
    Private ReadOnly mProject As cDalreliaProject
    Private ReadOnly mBand As cBand
    Private ReadOnly mSite As cBand
    Private ReadOnly mTaskA As cTask
    Private ReadOnly mTaskB As cTask
    Private ReadOnly mTaskC As cTask
    Private ReadOnly mSiteCalendar As cCalendar

    Public Sub New()
        mFolder = Path.Combine(Path.GetTempPath(), "DataSetTests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(mFolder)
        TestScreen.SetScreenDpiWhenUnset()

        mProject = New cDalreliaProject(#3/2/2026#, #6/30/2026#)
        mProject.Name = "Depot"
        mBand = AddBand("Band 1")
        mSite = AddBand("Site")
        mTaskA = AddActivity(mBand, "A", #3/9/2026#, #3/13/2026#)
        mTaskB = AddActivity(mBand, "B", #3/16/2026#, #3/27/2026#)
        mTaskC = AddActivity(mSite, "C", #4/6/2026#, #4/10/2026#)
        mProject.Relationships.CreateRelationshipBetweenTasks(mTaskA, mTaskB, eRelationType.FinishToStart, 0)

        ' A new calendar as the calendar window makes one.
        mSiteCalendar = mProject.ProjSpan.AddCalendar(2, "Site Calendar", mProject.ProjSpan.NoWorkDays.Clone)
        mProject.ProjSpan.SetHolidaysForCalendar(mSiteCalendar)
        mProject.ProjSpan.SetWorkDaysForCalendar(mSiteCalendar)
        mProject.ProjSpan.InitializeCalendarDays(mProject)
        mTaskC.TaskCalendar = mSiteCalendar

        mTaskA.PlannedTaskValue = 1000
        mTaskB.PlannedTaskValue = 500
        mSite.PlannedBandValue = 200
        mTaskA.DurationComplete = mTaskA.Duration

        Dim lCategory As New cResourceCategory(mProject)
        lCategory.Name = "Labor"
        mProject.ResourceCategories.Add(lCategory)
        Dim lCrew As New cResource(mProject)
        lCrew.Name = "CREW"
        lCrew.CostRate = 40.0F
        lCrew.Category = lCategory
        mProject.Resources.Add(lCrew, 1, "")
        lCategory.Resources.Add(lCrew, 1, "")
        Dim lOnB As New cResourceAssignment(lCrew, mTaskB, eWorkType.WorkAmountFromDuration, 0, eFixedWorkAmountUnits.WorkAmountHours, 2)
        mTaskB.ResourceAssignments.Add(lOnB)
        lCrew.ResourceAssignments.Add(lOnB)
        Dim lOnSite As New cResourceAssignment(lCrew, mSite, eWorkType.WorkAmountFromDuration, 0, eFixedWorkAmountUnits.WorkAmountHours, 1)
        mSite.ResourceAssignments.Add(lOnSite)
        lCrew.ResourceAssignments.Add(lOnSite)

        ' What the chart's report and table handlers do before they build a DataSet.
        mProject.Resources.UpdateAssignments()
        mProject.SetAccountingValues(Nothing)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(mFolder, True)
        Catch ex As IOException
        End Try
    End Sub

    Private Function AddBand(ByVal pName As String) As cBand
        Return GetOrCreateBandWithName(mProject, 0, pName, mProject.Bands, mProject.Properties, mProject.ChartRows)
    End Function

    Private Function AddActivity(ByVal pBand As cBand, ByVal pName As String, ByVal pStart As Date, ByVal pFinish As Date) As cTask
        Dim lTask As New cTask(mProject, mProject.DefaultTaskProperties, 0, pName, pStart, pFinish, False)
        mProject.Tasks.Add(lTask, False)
        pBand.AddTaskToBandAndRow(lTask, mProject.ChartRows, True, 0, False)
        Return lTask
    End Function

    Private Shared Function RowOf(ByVal pTable As DataTable, ByVal pColumn As String, ByVal pValue As Object) As DataRow
        Return pTable.AsEnumerable().Single(Function(r) r(pColumn).Equals(pValue))
    End Function

#Region " Accounting "

    ''' <summary>
    ''' The cost accounting tables (frmTableAccounting, frmTableAccountingBands): the typed
    ''' dsCostAccounting filled by InitializeData, its band-to-activity relation the band grid
    ''' binds to, and the predecessor list a selected activity fills.
    ''' </summary>
    <Fact>
    Public Sub CostAccountingTables_HoldBandsActivitiesLookupsAndTheLinksOfTheSelectedActivity()
        Dim lDs As New dsCostAccounting()
        lDs.InitializeData(mProject)

        Assert.Equal(2, lDs.AccountingMethod.Count)
        Assert.Equal(5, lDs.AccrualMethodTasks.Count)
        Assert.Equal(5, lDs.AccrualMethodBands.Count)

        Dim lProject As dsCostAccounting.ProjectsRow = lDs.Projects.Single()
        Assert.Equal("Depot", lProject.ProjectName)
        Assert.Equal(33, lProject.ProjectSpanDays)
        Assert.Equal(8, lProject.ProjectStartDayOfProject)
        Assert.Equal(2700.0F, lProject.ProjectPlannedValue)
        ' A's 5 done work days of the 20 the two bands take.
        Assert.Equal(0.25F, lProject.ProjectPercentComplete, 3)

        Dim lBand As dsCostAccounting.BandsRow = lDs.Bands.FindByBandID(mBand.ID)
        Assert.Equal(19, lBand.BandSpanDays)
        Assert.Equal(15, lBand.BandWorkDays)
        Assert.Equal(2, lBand.BandTasks)
        Assert.Equal(200.0F, lDs.Bands.FindByBandID(mSite.ID).BandPlannedValue)
        Assert.Equal(New String() {"A", "B"}, lBand.GetChildRows("Bands_Tasks").Select(Function(r) CStr(r("Name"))).ToArray())

        Dim lB As dsCostAccounting.TasksRow = lDs.Tasks.FindByTaskID(mTaskB.ID)
        Assert.Equal(10.0F, lB.Duration)
        Assert.Equal(10.0, CDbl(lB("DurationRemaining")))
        Assert.Equal(15, lB.StartDayOfProject)
        Assert.Equal(26, lB.FinishDayOfProject)
        Assert.Equal(1, lB.PredTasks)
        Assert.Equal("CREW(2)", lB.Resources)
        Assert.Equal("002:Site Calendar", lDs.Tasks.FindByTaskID(mTaskC.ID).Calendar)
        Assert.Equal(5.0, CDbl(lDs.Tasks.FindByTaskID(mTaskA.ID)("DurationComplete")))

        ' Selecting B in the activity grid lists its predecessor A.
        lDs.AddPredTasks(mTaskB.Predecessors, lDs.Predecessors)
        Assert.Equal("A", lDs.Predecessors.Single().Name)

        ' Fill rebuilds every table from the project as it now stands.
        mTaskB.PlannedTaskValue = 600
        lDs.Fill()
        Assert.Equal(3, lDs.Tasks.Count)
        Assert.Equal(600.0F, lDs.Tasks.FindByTaskID(mTaskB.ID).PlannedValue)
    End Sub

    ''' <summary>
    ''' The data of the accounting by band and activity report (cDataSetAccounting): band rows
    ''' with their own values, tasks reached through the band relation, and the band accrual
    ''' columns that only activities of a band accounted by band carry.
    ''' </summary>
    <Fact>
    Public Sub AccountingReportData_HoldsBandsWithTheirActivitiesAndBandAccrualForBandsAccountedByBand()
        mSite.AccountingMethod = eAccountingMethod.Band

        Dim lDs As DataSet = New cDataSetAccounting(mProject).AccountingDS

        Dim lSite As DataRow = RowOf(lDs.Tables("Bands"), "BandID", mSite.ID)
        Assert.Equal(200.0F, CSng(lSite("BandPlannedValue")))
        Assert.Equal(5, CInt(lSite("BandWorkDays")))
        Assert.Equal("By Band", lSite.GetParentRow("AccountingMethod_Bands")("AccountingMethodName"))
        Assert.Equal(New String() {"C"}, lSite.GetChildRows("Bands_Tasks").Select(Function(r) CStr(r("Name"))).ToArray())

        Dim lC As DataRow = RowOf(lDs.Tables("Tasks"), "TaskID", mTaskC.ID)
        Assert.False(lC.IsNull("BandAccrualMethod"))
        Assert.True(RowOf(lDs.Tables("Tasks"), "TaskID", mTaskB.ID).IsNull("BandAccrualMethod"))
        Assert.Equal(0.25F, CSng(lDs.Tables("Projects").Rows(0)("ProjectPercentComplete")), 3)
    End Sub

    ''' <summary>
    ''' The accounting by date (dsDayAccounting) as the chart's table and reports fill it: the band's
    ''' own planned value and its resource spread over the band's work days in band rows, and the
    ''' week of the project each day falls in.
    ''' </summary>
    <Fact>
    Public Sub AccountingByDate_SpreadsTheBandValuesOverItsWorkDaysAndNumbersTheWeeksOfTheProject()
        Dim lDs As New dsDayAccounting(mProject)
        mProject.SetAccountingValues(lDs)
        lDs.AddProjects(mProject, Nothing)

        Dim lBandRows = lDs.TableAccounting.AsEnumerable().Where(Function(r) CInt(r("RecType")) = eAccountingRecordType.Band).ToList()
        Assert.Equal(New Date() {#4/6/2026#, #4/7/2026#, #4/8/2026#, #4/9/2026#, #4/10/2026#}, lBandRows.Select(Function(r) CDate(r("AccountingDate"))).ToArray())
        Assert.All(lBandRows, Sub(r) Assert.Equal("Site", r("BandName")))
        Assert.Equal(200.0, lBandRows.Sum(Function(r) CDbl(r("PlannedValue"))), 3)
        Assert.Equal(200.0, lBandRows.Sum(Function(r) CDbl(r("ResourcePlannedValue"))), 3)
        Assert.All(lBandRows, Sub(r) Assert.True(r.IsNull("TaskName")))

        ' The project starts on Monday 2 March: 17 March is in its third week, 6 April in its sixth.
        Dim lB17 As DataRow = lDs.TableAccounting.AsEnumerable().Single(Function(r) r("TaskName").Equals("B") AndAlso CDate(r("AccountingDate")) = #3/17/2026#)
        Assert.Equal(3, CInt(lB17("AccountingWeekOfProject")))
        Assert.Equal(6, CInt(lBandRows(0)("AccountingWeekOfProject")))
        Assert.Equal(0.25F, CSng(lDs.ProjectsTable.Single()("ProjectPercentComplete")), 3)
    End Sub

#End Region

#Region " Resources "

    ''' <summary>
    ''' The resource report data (dsResources): each resource with the days and quantity of all
    ''' its assignments, the band and task rows with their resource values, and one assignment row
    ''' per task or band assignment.
    ''' </summary>
    <Fact>
    Public Sub ResourceData_TotalsEachResourcesAssignmentsAndValuesTheBandsAndActivities()
        Dim lDs As New dsResources(mProject, True)

        Dim lCrew As DataRow = lDs.Tables("Resources").Rows(0)
        Assert.Equal(15, CInt(lCrew("TotalDaysAssigned")))
        Assert.Equal(25.0F, CSng(lCrew("TotalQuantityAssigned")))
        Assert.Equal("Labor", lCrew("CategoryName"))

        Dim lOnB As DataRow = lDs.Tables("TaskAssignments").Rows(0)
        Assert.Equal(mTaskB.ID, CLng(lOnB("TaskID")))
        Assert.Equal(10, CInt(lOnB("DaysAssigned")))
        Assert.Equal(800.0F, CSng(lOnB("PlannedValue")))
        Dim lOnSite As DataRow = lDs.Tables("BandAssignments").Rows(0)
        Assert.Equal("Site", lOnSite("BandName"))
        Assert.Equal(5, CInt(lOnSite("DaysAssigned")))
        Assert.Equal(200.0F, CSng(lOnSite("PlannedValue")))

        Dim lSite As DataRow = RowOf(lDs.Tables("Bands"), "BandID", mSite.ID)
        Assert.Equal(200.0F, CSng(lSite("PlannedBandResourceValue")))
        Assert.Equal(400.0F, CSng(lSite("PlannedTotalValue")))
        Dim lB As DataRow = RowOf(lDs.Tables("Tasks"), "TaskID", mTaskB.ID)
        Assert.Equal(800.0F, CSng(lB("PlannedTaskResourceValue")))
        Assert.Equal(1300.0F, CSng(lB("PlannedTotalValue")))
        Assert.Equal(100.0F, CSng(RowOf(lDs.Tables("Tasks"), "TaskID", mTaskA.ID)("PercentComplete")))
    End Sub

    ''' <summary>
    ''' The resource assignments (dsResourceAssignments): the report lists band assignments beside
    ''' the activity ones; the P3 export, whose resources belong to activities only, leaves them out.
    ''' </summary>
    <Fact>
    Public Sub ResourceAssignments_ListBandAssignmentsForTheReportButNotForTheP3Export()
        Dim lReport As DataTable = New dsResourceAssignments(mProject, True).Assignments
        Dim lExport As DataTable = New dsResourceAssignments(mProject, False).Assignments

        Dim lOnSite As DataRow = RowOf(lReport, "AssignmentType", "Band")
        Assert.Equal(mSite.ID, CLng(lOnSite("BandID")))
        Assert.Equal("Site", lOnSite("Name"))
        Assert.Equal(5, CInt(lOnSite("DaysAssigned")))
        Assert.Equal(200.0F, CSng(lOnSite("PlannedValue")))
        Assert.Equal(2, lReport.Rows.Count)
        Assert.Equal("Activity", lExport.Rows.Cast(Of DataRow)().Single()("AssignmentType"))
    End Sub

#End Region

#Region " Calendars "

    ''' <summary>
    ''' The calendar table and report data (dsCalendar) with a holiday set on the second calendar
    ''' the way the chart's calendar menu sets it: one header row per calendar with its work days
    ''' and holidays, and one day row per calendar and date whose work day count stops on the
    ''' holiday.
    ''' </summary>
    <Fact>
    Public Sub CalendarData_HoldsEachCalendarsDaysWithItsOwnHolidaysAndWorkDayCount()
        Dim lDay As cCalendarDay = mProject.ProjSpan.Day(#4/8/2026#)
        lDay.Holiday(1) = True
        lDay.Workday(1) = False
        mProject.ProjSpan.AddOrUpdateHoliday(mProject, 2, lDay.DayDate, False, True)
        mProject.ProjSpan.UpdateCalendarDays(mProject)

        Dim lDs As New dsCalendar(mProject)

        Dim lDefault As DataRow = RowOf(lDs.Projects, "CalendarID", 1)
        Dim lSite As DataRow = RowOf(lDs.Projects, "CalendarID", 2)
        Assert.Equal("Site Calendar", lSite("CalendarName"))
        Assert.Equal(0, CInt(lDefault("CalendarHolidays")))
        Assert.Equal(1, CInt(lSite("CalendarHolidays")))
        Assert.Equal(CInt(lDefault("CalendarWorkDays")) - 1, CInt(lSite("CalendarWorkDays")))

        Assert.Equal(2 * 121, lDs.Calendars.Rows.Count)
        Dim lHoliday As DataRow = RowOf(lDs.Calendars, "CalIDDateKey", "002-2026-04-08")
        Assert.True(CBool(lHoliday("Holiday")))
        Assert.False(CBool(lHoliday("WorkDay")))
        Assert.False(CBool(RowOf(lDs.Calendars, "CalIDDateKey", "001-2026-04-08")("Holiday")))
        Dim lNextDefault As Integer = CInt(RowOf(lDs.Calendars, "CalIDDateKey", "001-2026-04-09")("WorkDayNumber"))
        Assert.Equal(lNextDefault - 1, CInt(RowOf(lDs.Calendars, "CalIDDateKey", "002-2026-04-09")("WorkDayNumber")))
    End Sub

    ''' <summary>
    ''' The activities a calendar's delete refuses for (dsActivityList on the activities assigned
    ''' to the calendar), as the calendar windows list them.
    ''' </summary>
    <Fact>
    Public Sub ActivityList_OfACalendarsActivitiesHoldsThemWithTheirCalendarAndBand()
        Dim lTable As DataTable = New dsActivityList(mProject, mProject.Tasks.TasksAssignedToCalendarID(mSiteCalendar.ID)).ActivityTable

        Dim lC As DataRow = lTable.Rows.Cast(Of DataRow)().Single()
        Assert.Equal("C", lC("Name"))
        Assert.Equal(2, CInt(lC("CalendarID")))
        Assert.Equal("Site Calendar", lC("CalendarName"))
        Assert.Equal("Site", lC("BandName"))
        Assert.Equal(#4/6/2026#, CDate(lC("Start")))
    End Sub

#End Region

#Region " Activity tables, trend and shadow "

    ''' <summary>
    ''' The activities table (cDataSetTasks): all activities with their work durations and links,
    ''' or, for the impacted activities table, only the activities marked impacted.
    ''' </summary>
    <Fact>
    Public Sub ActivityTables_HoldAllActivitiesOrOnlyTheImpactedOnes()
        mTaskB.ImpactedTask = True

        Dim lAll As New cDataSetTasks(mProject, mProject.Tasks, eDataSetTableType.All)
        Dim lImpacted As DataSet = New cDataSetTasks(mProject, mProject.Tasks, eDataSetTableType.Impacted).DalreliaTasksDS

        Assert.Equal("Depot", lAll.DalreliaTasksDS.DataSetName)
        Assert.Equal(New String() {"A", "B", "C"}, lAll.TableTasks.AsEnumerable().Select(Function(r) CStr(r("TaskName"))).ToArray())
        Dim lA As DataRow = RowOf(lAll.TableTasks, "TaskID", mTaskA.ID)
        Assert.Equal(5.0, CDbl(lA("Duration")))
        Assert.Equal(5.0, CDbl(lA("DurationComplete")))
        Assert.Equal(0.0, CDbl(lA("DurationRemaining")))
        Assert.Equal(1, CInt(lA("SuccTasks")))
        Assert.Equal(mBand.ID, CLng(lA("BandID")))
        Assert.Null(lImpacted.Tables("Tasks"))
        Assert.Equal(New String() {"B"}, lImpacted.Tables("TasksImpacted").AsEnumerable().Select(Function(r) CStr(r("TaskName"))).ToArray())
    End Sub

    ''' <summary>
    ''' Trend data saved on two data dates with B moved a week later in between (dsTrendData): each
    ''' data date is paired with the finish B had on it.
    ''' </summary>
    <Fact>
    Public Sub TrendData_PairsEachSavedDataDateWithTheFinishOnThatDate()
        mTaskB.TrendData = True
        mProject.Bands.TrendDataSave(#3/16/2026#)
        mProject.Tasks.TrendDataSave(#3/16/2026#)
        mTaskB.MoveStart(mProject.ProjSpan, 5, True)
        mProject.Bands.TrendDataSave(#3/23/2026#)
        mProject.Tasks.TrendDataSave(#3/23/2026#)

        Dim lDs As New dsTrendData(mProject)

        Dim lPoints As List(Of DataRow) = lDs.TrendData.AsEnumerable().ToList()
        Assert.Equal(New Date() {#3/16/2026#, #3/23/2026#}, lPoints.Select(Function(r) CDate(r("DataDate"))).ToArray())
        Assert.Equal(New Date() {#3/27/2026#, #4/3/2026#}, lPoints.Select(Function(r) CDate(r("CompleteDate")).Date).ToArray())
        Assert.All(lPoints, Sub(r) Assert.Equal("Activity", r("ItemType")))
        Assert.Equal(33, CInt(lDs.ProjectData.Rows(0)("ProjectSpanDays")))
    End Sub

    ''' <summary>
    ''' A summary activity (its band fields left empty in the task tables) that finishes a week
    ''' later than in the shadow is listed as delayed, with no band, instead of stopping the build
    ''' of the shadow DataSet.
    ''' </summary>
    <Fact>
    Public Sub ShadowData_ListsADelayedSummaryActivityWithoutItsBand()
        mTaskC.Summary = True
        Dim lFile As String = Path.Combine(mFolder, "shadow.cdb")
        Assert.True(mProject.SaveProject(lFile, False))
        Assert.True(mProject.LoadShadowProject(lFile))
        mTaskC.MoveStart(mProject.ProjSpan, 5, True)

        Dim lDs As DataSet = New cDataSetShadow(mProject).ShadowDataSet

        Dim lDelayed As DataRow = lDs.Tables("ActivitiesDelay").Rows.Cast(Of DataRow)().Single()
        Assert.Equal("C", lDelayed("Name"))
        Assert.True(lDelayed.IsNull("BandID"))
        Assert.True(lDelayed.IsNull("RowID"))
        Assert.True(CInt(lDelayed("DaysDelay")) > 0)
    End Sub

    ''' <summary>
    ''' The shadow project table (cDataSetShadow, as frmTableShadow shows it): the project and its
    ''' shadow as rows 1 and 2, both schedules in full, and the bands and links added, deleted and
    ''' changed since the shadow was saved.
    ''' </summary>
    <Fact>
    Public Sub ShadowData_ListsTheBandsAndLinksAddedDeletedAndChangedAgainstTheShadow()
        Dim lLinkBC As cRelationship = mProject.Relationships.CreateRelationshipBetweenTasks(mTaskB, mTaskC, eRelationType.FinishToStart, 0)
        Dim lFile As String = Path.Combine(mFolder, "shadow.cdb")
        Assert.True(mProject.SaveProject(lFile, False))
        Assert.True(mProject.LoadShadowProject(lFile))

        Dim lLinkAB As cRelationship = mTaskB.TaskRelationships.RelationsList.Single(Function(l) l.Predecessor Is mTaskA)
        lLinkAB.RelationshipLag = 2 * conWorkMinutesPerDay
        mProject.Relationships.Delete(lLinkBC)
        Dim lLinkAC As cRelationship = mProject.Relationships.CreateRelationshipBetweenTasks(mTaskA, mTaskC, eRelationType.StartToStart, 0)
        Dim lYard As cBand = AddBand("Yard")
        AddActivity(lYard, "D", #5/4/2026#, #5/8/2026#)

        Dim lDs As DataSet = New cDataSetShadow(mProject).ShadowDataSet

        Assert.Equal(New Integer() {1, 2}, lDs.Tables("Projects").AsEnumerable().Select(Function(r) CInt(r("ProjectID"))).ToArray())
        Assert.Equal(4, lDs.Tables("Tasks").Rows.Count)
        Assert.Equal(3, lDs.Tables("ShadowTasks").Rows.Count)
        Assert.Equal(3, lDs.Tables("Bands").Rows.Count)
        Assert.Equal(2, lDs.Tables("ShadowRelationships").Rows.Count)

        Assert.Equal("Yard", lDs.Tables("BandsAdded").Rows.Cast(Of DataRow)().Single()("BandName"))
        Assert.Empty(lDs.Tables("BandsDeleted").Rows)
        Dim lAdded As DataRow = lDs.Tables("LinksAdded").Rows.Cast(Of DataRow)().Single()
        Assert.Equal(lLinkAC.globalID, lAdded("GUID"))
        Assert.Equal(mTaskC.ID, CLng(lAdded("SuccID")))
        Dim lDeleted As DataRow = lDs.Tables("LinksDeleted").Rows.Cast(Of DataRow)().Single()
        Assert.Equal(lLinkBC.globalID, lDeleted("GUID"))
        Assert.Equal(mTaskB.ID, CLng(lDeleted("PredID")))
        Dim lChanged As DataRow = lDs.Tables("LinksModified").Rows.Cast(Of DataRow)().Single()
        Assert.Equal(lLinkAB.globalID, lChanged("GUID"))
        Assert.Equal(2, CInt(lChanged("LinkLag")))
        Assert.Equal(0, CInt(lChanged("ShadowLinkLag")))
        Assert.Equal("D", lDs.Tables("ActivitiesAdded").Rows.Cast(Of DataRow)().Single()("Name"))
    End Sub

#End Region

End Class
