Imports System.Data.Common
Imports System.Reflection
Imports Dalrelia.My

''' <summary>
''' Excel and Primavera P3 import and export through the OLE DB provider registered as
''' System.Data.OleDb (stubs/OleDb, installed by stubs/OleDb/install.sh): each export writes a real
''' .xls, .xlsx or .dbf file and the matching import reads it back into a new project; blank forms
''' filled in as a user would import; a file that lacks a column or a sheet imports nothing and says
''' why. Message boxes are answered as a user would: a timer clicks their first button.
''' </summary>
Public Class ExcelP3Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, because xUnit builds a new
    ''' instance of the class for every test. Every workbook and DBF file a test writes is placed
    ''' here, and Dispose deletes the folder with everything in it.
    ''' </summary>
    Private ReadOnly mFolder As String
    ''' <summary>
    ''' Holds the charts that NewProject creates, one for each project, so that Dispose can close
    ''' them once the test ends.
    ''' </summary>
    Private ReadOnly mCharts As New List(Of frmChart)
    ''' <summary>
    ''' Collects the text of every message box shown inside Answering, across all of a test's calls.
    ''' Tests that check a single step clear it first, because earlier steps may have left "has been
    ''' saved" and other texts in it.
    ''' </summary>
    Private ReadOnly mMessages As New List(Of String)
    ''' <summary>The P3 import settings a test changes, with their values before it.</summary>
    Private ReadOnly mSettings As New Dictionary(Of String, Object)

    ''' <summary>
    ''' Runs before each test. It sets up the empty folder and the shared main form that the import
    ''' and export code reaches through MainModule. The screen DPI is set before any form is built.
    ''' </summary>
    Public Sub New()
        ' The "N" format writes the GUID as bare hex digits. This gives each instance a folder
        ' name that no other instance uses.
        mFolder = Path.Combine(Path.GetTempPath(), "ExcelP3Tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(mFolder)
        TestScreen.SetScreenDpiWhenUnset()
        ' ofMain is shared across the whole program, not held per test. Tests in one xUnit class
        ' run one after another, so each test can replace the form here and clear it again in
        ' Dispose.
        MainModule.ofMain = New frmMain
    End Sub

    ''' <summary>
    ''' Undoes the constructor and SetSetting in this order: settings first, then the charts and the
    ''' main form, then the shared references, and last the folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' mSettings keeps only the value a setting had before the test first changed it. Writing
        ' those values back stops a P3 grouping or unit choice from carrying into the next test.
        For Each lSetting As KeyValuePair(Of String, Object) In mSettings
            MySettingsProperty.Settings(lSetting.Key) = lSetting.Value
        Next
        For Each lChart As frmChart In mCharts
            lChart.Dispose()
        Next
        ' The form is disposed and then the field is cleared, so the next constructor starts from
        ' Nothing and not from a disposed form.
        MainModule.ofMain.Dispose()
        MainModule.ofMain = Nothing
        ' The shared project reference is cleared as well, so no project from this test is still
        ' reachable when the next one starts.
        MainModule.CasProj = Nothing
        ' The delete is recursive. An IOException, such as one from a file that is still open, is
        ' swallowed: the folder stays in the temp path and the test result stands.
        Try
            Directory.Delete(mFolder, True)
        Catch ex As IOException
        End Try
    End Sub

#Region " Dalrelia Excel data: export and import "

    ''' <summary>
    ''' Round trip through an .xls file. The sample's three activities and one extra activity, whose
    ''' start equals its finish, are exported, then read into an empty project and compared field by
    ''' field.
    ''' </summary>
    <Fact>
    Public Sub ActivitiesExportedToXlsImportIntoANewProject()
        Dim lSource As cDalreliaProject = SampleProject()
        ' The handover activity starts and finishes on the same day, so the loop below also checks
        ' that the Milestone flag survives the round trip.
        Dim lHandover As New cTask(lSource, lSource.Properties, 0, "Handover", #3/30/2026#, #3/30/2026#, True)
        lHandover.ActivityID = "A130"
        lSource.Tasks.Add(lHandover, False)
        ' The handover is added to the task list and placed in the first band, following the same
        ' two steps as AddActivity.
        lSource.Bands.FirstBand.AddTaskToBandAndRow(lHandover, lSource.ChartRows, False, 0, False)
        Dim lFile As String = FileIn("Activities.xls")
        Dim lData As New DataSet("ActivityData")
        ' The table name "Activities" becomes the sheet name in the workbook, and the reader looks
        ' for a sheet by that name.
        lData.Tables.Add(New cDataTableTasks(lSource.Tasks, "Activities").TableTasks)
        ' The export reports its result in a message box. Without Answering that box would wait
        ' for a click, and the test would never finish.
        Answering(Sub() WriteDataSetToExcel(lSource, lFile, lData))
        ' Checks that the file exists and begins with these leading bytes. The .xlsx test checks a
        ' different pair, so the file extension alone decides which workbook format is written.
        AssertFileKind(lFile, New Byte() {&HD0, &HCF, &H11, &HE0})
        Assert.Contains(mMessages, Function(m) m.Contains("has been saved"))

        ' The new project has band 1 and no activities, so any task found afterwards came from the
        ' file.
        Dim lTarget As cDalreliaProject = NewProject()
        Answering(Sub() ReadExcelTasksDataSet(lTarget, lFile, lTarget.Bands, lTarget.Tasks, lTarget.Relationships, lTarget.Properties, lTarget.ChartRows))

        ' Four is the three sample activities plus the handover.
        Assert.Equal(4, lTarget.Tasks.TaskList.Count)
        For Each lTask As cTask In lSource.Tasks.TaskList
            ' Copies are found by ActivityID, not by task ID, because the target project numbers
            ' its own tasks. TaskWithActivityID uses Single, so a missing or duplicated ID fails
            ' here.
            Dim lCopy As cTask = TaskWithActivityID(lTarget, lTask.ActivityID)
            Assert.Equal(lTask.Name, lCopy.Name)
            ' Only the day part of each date is compared, so a different time of day after the
            ' round trip does not fail the test.
            Assert.Equal(lTask.Start.Date, lCopy.Start.Date)
            Assert.Equal(lTask.WorkDurationDays, lCopy.WorkDurationDays)
            Assert.Equal(lTask.Milestone, lCopy.Milestone)
        Next
        ' The sheet's bands are not read here: the activities go into the new project's first band.
        Assert.Same(lTarget.Bands.FirstBand, TaskWithActivityID(lTarget, "A110").Band)
    End Sub

    ''' <summary>
    ''' Round trip through an .xlsx file, with the project row, activities, bands and links in one
    ''' workbook. The links must come back joining the same activity IDs, and the bands must keep
    ''' their names and their parent.
    ''' </summary>
    <Fact>
    Public Sub BandsActivitiesAndLinksExportedToXlsxImportWithTheirBandsAndLinks()
        Dim lSource As cDalreliaProject = SampleProject()
        Dim lFile As String = FileIn("BandsActivitiesLinks.xlsx")
        Dim lData As New DataSet("ProjectData")
        ' The Projects table is written alongside the other three, so the workbook holds the same
        ' set of sheets an export of the whole project would.
        lData.Tables.Add(New cDataTableProject(lSource, "Projects").TableProject)
        Dim lTasks As DataTable = New cDataTableTasks(lSource.Tasks, "Activities").TableTasks
        Dim lBands As DataTable = New cDataTableBands(lSource.Bands, "Bands").TableBands
        ' Lags are written in minutes. The sample's finish-to-start lag is one day, so it is
        ' written as conWorkMinutesPerDay.
        Dim lLinks As DataTable = New cDataTableLinks(lSource.Relationships, "Links", eRelationUnits.Minutes).TableLinks
        lData.Tables.Add(lTasks)
        lData.Tables.Add(lBands)
        lData.Tables.Add(lLinks)
        ' DataSet.Relations.Add creates a unique constraint on the parent column and a foreign key
        ' on the child column by default. Each BandID and TaskID must therefore be unique, and
        ' each link end must name an existing task; otherwise these lines throw before anything is
        ' written.
        lData.Relations.Add("TaskBand", lBands.Columns("BandID"), lTasks.Columns("BandID"))
        lData.Relations.Add("LinkPredTask", lTasks.Columns("TaskID"), lLinks.Columns("PredID"))
        lData.Relations.Add("LinkSuccTask", lTasks.Columns("TaskID"), lLinks.Columns("SuccID"))
        Answering(Sub() WriteDataSetToExcel(lSource, lFile, lData))
        ' A different leading pair from the .xls test, which shows the .xlsx extension gave a
        ' different workbook format.
        AssertFileKind(lFile, New Byte() {&H50, &H4B})

        Dim lTarget As cDalreliaProject = NewProject()
        Answering(Sub() ReadExcelBandsTasksLinksDataSet(lTarget, lFile, lTarget.Bands, lTarget.Tasks, lTarget.Relationships, lTarget.Properties, lTarget.ChartRows))

        ' Only messages containing "Invalid" or "Unable" count as failures here. Other messages,
        ' such as the export's "has been saved", may stay in the list.
        Assert.Empty(mMessages.Where(Function(m) m.Contains("Invalid") Or m.Contains("Unable")))
        Assert.Equal("Phase 1", TaskWithActivityID(lTarget, "A100").Band.Name)
        Assert.Equal("Phase 2", TaskWithActivityID(lTarget, "A110").Band.Name)
        ' Phase 2 must come back as a sub-band of Phase 1, not as a second root band.
        Assert.Equal("Phase 1", TaskWithActivityID(lTarget, "A110").Band.ParentBand.Name)
        AssertSameLinks(lSource, lTarget)
    End Sub

    ''' <summary>
    ''' Activities exported again into a workbook that holds an Activities sheet are not written,
    ''' and the message says so instead of saying the file has been saved.
    ''' </summary>
    <Fact>
    Public Sub ActivitiesExportedOverAnEarlierExportSayTheyWereNotWritten()
        ' Exports the same activities twice into one workbook. The second export finds an
        ' Activities sheet already in the file.
        Dim lSource As cDalreliaProject = SampleProject()
        Dim lFile As String = FileIn("Again.xls")
        For lExport As Integer = 1 To 2
            Dim lData As New DataSet("ActivityData")
            lData.Tables.Add(New cDataTableTasks(lSource.Tasks, "Activities").TableTasks)
            ' Cleared on each pass, so after the loop the list holds only the second export's
            ' messages.
            mMessages.Clear()
            Answering(Sub() WriteDataSetToExcel(lSource, lFile, lData))
        Next

        Assert.DoesNotContain(mMessages, Function(m) m.Contains("has been saved"))
        ' The refusal message must name the sheet that could not be written.
        Assert.Contains(mMessages, Function(m) m.Contains("Cannot Write Tables to Excel") AndAlso m.Contains("Activities"))
    End Sub

    ''' <summary>
    ''' A blank form saved again over the workbook it was saved to before says it cannot write the
    ''' sheet, and the program goes on.
    ''' </summary>
    <Fact>
    Public Sub BlankFormSavedOverAnEarlierOneSaysItCannotWriteTheSheet()
        ' The first write is not wrapped in Answering, so it is expected to show no message box;
        ' if it showed one, the test would hang here.
        Dim lProject As cDalreliaProject = NewProject()
        Dim lFile As String = FileIn("FormAgain.xls")
        WriteActivitiesFormToExcel(lProject, lFile, lProject.Bands, lProject.Tasks)

        ' The second write goes to the same file, which already holds the form's sheets.
        Answering(Sub() WriteActivitiesFormToExcel(lProject, lFile, lProject.Bands, lProject.Tasks))

        Assert.Contains(mMessages, Function(m) m.Contains("Cannot Write Tables to Excel"))
    End Sub

    <Fact>
    Public Sub BandsExportedToXlsImportWithTheirNamesAndParents()
        ' Exports only the bands of the sample, Phase 1 with Phase 2 under it.
        Dim lSource As cDalreliaProject = SampleProject()
        Dim lFile As String = FileIn("Bands.xls")
        Dim lData As New DataSet("BandData")
        lData.Tables.Add(New cDataTableBands(lSource.Bands, "Bands").TableBands)
        Answering(Sub() WriteDataSetToExcel(lSource, lFile, lData))

        Dim lTarget As cDalreliaProject = NewProject()
        Answering(Sub() ReadExcelBandsDataSet(lTarget, lFile, lTarget.Bands, lTarget.Tasks, lTarget.Relationships, lTarget.Properties, lTarget.ChartRows))

        ' Two bands in the target, not three: the file's first band is merged into the band the
        ' project already had.
        Assert.Equal(2, lTarget.Bands.Count)
        ' The file's band 1 renames the project's own band 1; band 2 is new, under it.
        Assert.Equal("Phase 1", lTarget.Bands.FirstBand.Name)
        Assert.Same(lTarget.Bands.FirstBand, lTarget.Bands.ItemWithName("Phase 2").ParentBand)
    End Sub

    <Fact>
    Public Sub LinksExportedToXlsJoinTheSameActivitiesOnceHoweverOftenTheyAreImported()
        ' Exports only the links table. Its rows name activities by task ID.
        Dim lSource As cDalreliaProject = SampleProject()
        Dim lFile As String = FileIn("Links.xls")
        Dim lData As New DataSet("LinkData")
        ' Lags in minutes, as in the .xlsx test, so the reader must convert them back to the same
        ' values.
        lData.Tables.Add(New cDataTableLinks(lSource.Relationships, "Links", eRelationUnits.Minutes).TableLinks)
        Answering(Sub() WriteDataSetToExcel(lSource, lFile, lData))

        ' The same activities, made in the same order, have the same task IDs the links name.
        Dim lTarget As cDalreliaProject = SampleProject(pWithLinks:=False)
        Answering(Sub() ReadExcelLinksDataSet(lTarget, lFile, lTarget.Bands, lTarget.Tasks, lTarget.Relationships, lTarget.Properties, lTarget.ChartRows))
        AssertSameLinks(lSource, lTarget)

        ' A second import of the same file must not add the links again. The count stays at the
        ' source's two links.
        Answering(Sub() ReadExcelLinksDataSet(lTarget, lFile, lTarget.Bands, lTarget.Tasks, lTarget.Relationships, lTarget.Properties, lTarget.ChartRows))
        Assert.Equal(lSource.Relationships.Count, lTarget.Relationships.Count)
    End Sub

    ''' <summary>
    ''' Writes the blank forms, fills them in as a user would, then imports bands, activities,
    ''' progress and links from them into the same project.
    ''' </summary>
    <Fact>
    Public Sub BlankFormsFilledInImportAsBandsActivitiesProgressAndLinks()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lFile As String = FileIn("Forms.xls")
        ' Creates the Bands, Activities and Links sheets with only their header rows. The rows
        ' added below must use those header names.
        WriteAllFormsToExcel(lProject, lFile, lProject.Bands, lProject.Tasks)
        ' Numbers are passed as Double, the type the sheet's numeric cells hold. Band 11 names
        ' band 10 as its parent, which is how the Site/Build hierarchy asserted below is built.
        AddRow(lFile, "Bands", "BandID, BandName, ParentBandID", 10.0, "Site", 0.0)
        AddRow(lFile, "Bands", "BandID, BandName, ParentBandID", 11.0, "Build", 10.0)
        ' Clear starts on a Monday and runs for three work days, with all three complete and 100
        ' percent. Its finish is therefore Wednesday of the same week, and it counts as finished.
        AddRow(lFile, "Activities", "ActivityID, ActivityName, StartDate, DurationDays, DaysComplete, PercentComplete, BandID", 1.0, "Clear", #3/9/2026#, 3.0, 3.0, 100.0, 10.0)
        ' Frame has zero days and zero percent complete, so it must come in with no actual start.
        AddRow(lFile, "Activities", "ActivityID, ActivityName, StartDate, DurationDays, DaysComplete, PercentComplete, BandID", 2.0, "Frame", #3/16/2026#, 5.0, 0.0, 0.0, 11.0)
        ' A finish-to-start link from activity 1 to activity 2 with a lag of two days. The reader
        ' maps "FS" to FinishToStart and days to work minutes.
        AddRow(lFile, "Links", "PredID, SuccID, LinkType, LagDays", 1.0, 2.0, "FS", 2.0)

        Answering(Sub() ReadExcelBandsTasksLinksDataSet(lProject, lFile, lProject.Bands, lProject.Tasks, lProject.Relationships, lProject.Properties, lProject.ChartRows))

        Dim lClear As cTask = TaskWithActivityID(lProject, "1")
        Dim lFrame As cTask = TaskWithActivityID(lProject, "2")
        Assert.Equal("Site", lClear.Band.Name)
        Assert.Equal("Build", lFrame.Band.Name)
        Assert.Equal("Site", lFrame.Band.ParentBand.Name)
        ' Monday plus three work days ends on the third of them, Wednesday.
        Assert.Equal(#3/11/2026#, lClear.Finish.Date)
        Assert.NotEqual(Nothing, lClear.ActualFinish)
        Assert.Equal(Nothing, lFrame.ActualStart)
        Dim lLink As cRelationship = lProject.Relationships.RelationsList.Single()
        Assert.Equal(lClear.ID, lLink.PredecessorID)
        Assert.Equal(lFrame.ID, lLink.SuccessorID)
        Assert.Equal(eRelationType.FinishToStart, lLink.RelationShipType)
        ' The lag is stored in minutes: two days times conWorkMinutesPerDay.
        Assert.Equal(2L * MainModule.conWorkMinutesPerDay, lLink.RelationshipLag)
    End Sub

    ''' <summary>
    ''' Two files the reader must refuse: an Activities sheet without a StartDate column, and a
    ''' workbook with no sheet the reader knows. In both cases the project must stay unchanged.
    ''' </summary>
    <Fact>
    Public Sub WorkbooksWithoutARequiredColumnOrSheetImportNothingAndSayWhy()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lFile As String = FileIn("NoStart.xlsx")
        ' CREATE TABLE through the Excel provider creates both the workbook and a sheet with these
        ' headers. StartDate is left out on purpose.
        Execute(lFile, "CREATE TABLE Activities (ActivityID TEXT, ActivityName TEXT, DurationDays INTEGER)")
        AddRow(lFile, "Activities", "ActivityID, ActivityName, DurationDays", "A1", "Dig", 4.0)

        Answering(Sub() ReadExcelTasksDataSet(lProject, lFile, lProject.Bands, lProject.Tasks, lProject.Relationships, lProject.Properties, lProject.ChartRows))
        ' The whole sheet is refused, not only the field: even the row with a name and a duration
        ' makes no activity.
        Assert.Empty(lProject.Tasks.TaskList)
        Assert.Contains(mMessages, Function(m) m.Contains("Invalid name for StartDate column header"))

        Dim lOther As String = FileIn("Other.xls")
        ' A workbook whose only sheet, Costs, matches none of the sheets the bands, activities and
        ' links reader looks for.
        Execute(lOther, "CREATE TABLE Costs (Item TEXT, Amount REAL)")
        mMessages.Clear()
        Answering(Sub() ReadExcelBandsTasksLinksDataSet(lProject, lOther, lProject.Bands, lProject.Tasks, lProject.Relationships, lProject.Properties, lProject.ChartRows))
        Assert.Empty(lProject.Tasks.TaskList)
        ' Still only band 1, the band NewProject made, so no band was read from the Costs sheet.
        Assert.Equal(1, lProject.Bands.Count)
        Assert.Contains(mMessages, Function(m) m.Contains("No Valid Tables found"))
    End Sub

#End Region

#Region " Resources, planned values and actual costs "

    ''' <summary>
    ''' Round trip of the sample's resource through an .xls file, into a project that has a category
    ''' and into one that has none.
    ''' </summary>
    <Fact>
    Public Sub ResourcesExportedToXlsImportWithTheirRatesAndAccounts()
        Dim lSource As cDalreliaProject = SampleProject()
        Dim lFile As String = FileIn("Resources.xls")
        Dim lData As New DataSet("ProjectData")
        lData.Tables.Add(New cDataTableProject(lSource, "Projects").TableProject)
        ' The resources table takes the project as well as its resource list.
        lData.Tables.Add(New cDataTableResources(lSource.Resources, "Resources", lSource).TableResources)
        Answering(Sub() WriteDataSetToExcel(lSource, lFile, lData))

        ' The export has no category column: the resources go into the project's first category.
        Dim lTarget As cDalreliaProject = NewProject()
        ' Imported is the target's only category, so it is also its first one.
        AddCategory(lTarget, "Imported")
        Answering(Sub() ReadExcelResourceDataSet(lTarget, lFile))

        Dim lCrew As cResource = lTarget.Resources.ItemWithResourceName("CREW")
        Assert.NotNull(lCrew)
        ' 45.5 is an exact binary fraction, so the Single comparison holds exactly after the round
        ' trip.
        Assert.Equal(45.5F, lCrew.CostRate)
        Assert.Equal(eResourceCostInterval.perSpanWorkDay, lCrew.CostInterval)
        Assert.Equal("5100", lCrew.AccountNumber)
        Assert.Equal("Imported", lCrew.Category.Name)

        ' A project without a category, as File > New makes it, gets one for them.
        Dim lNew As cDalreliaProject = NewProject()
        ' NewProject makes no resource category, so the reader must create one before it can place
        ' CREW.
        Answering(Sub() ReadExcelResourceDataSet(lNew, lFile))
        Assert.Same(lNew.ResourceCategories.FirstCategory, lNew.Resources.ItemWithResourceName("CREW").Category)
    End Sub

    ''' <summary>
    ''' Fills in the resource form's four sheets and imports them into the sample project.
    ''' Categories, the new resource, its rate and its assignments to an activity and to a band are
    ''' all read.
    ''' </summary>
    <Fact>
    Public Sub ResourceFormFilledInImportsCategoriesResourcesAndAssignments()
        Dim lProject As cDalreliaProject = SampleProject(pWithLinks:=False)
        Dim lFile As String = FileIn("ResourceForm.xlsx")
        ' Writes the Categories, Resources, ActivityAssignments and BandAssignments sheets with
        ' header rows only.
        WriteResourceFormToExcel(lProject, lFile)
        AddRow(lFile, "Categories", "CategoryName, CategoryParent", "Trades", "")
        ' Masons names Trades as its parent by name. The parent's row was added first.
        AddRow(lFile, "Categories", "CategoryName, CategoryParent", "Masons", "Trades")
        ' The type "labor" and the interval "perday" are given as text. The reader must turn
        ' "perday" into perSpanWorkDay, which is asserted below.
        AddRow(lFile, "Resources", "CategoryName, ResourceName, ResourceType, CostRate, CostInterval, AccountNumber", "Masons", "Bricklayer", "labor", 38.0, "perday", "6200")
        ' ActivityNumber holds the task ID, not the activity ID, written as a Double.
        AddRow(lFile, "ActivityAssignments", "ActivityNumber, ResourceName, AssignedQuantity", CDbl(TaskWithActivityID(lProject, "A110").ID), "Bricklayer", 2.0)
        ' Band assignments find their band by its name, here Phase 2.
        AddRow(lFile, "BandAssignments", "BandName, ResourceName, AssignedQuantity", "Phase 2", "Bricklayer", 1.0)

        Answering(Sub() ReadExcelResourceDataSet(lProject, lFile))

        Dim lBricklayer As cResource = lProject.Resources.ItemWithResourceName("Bricklayer")
        Assert.Equal("Masons", lBricklayer.Category.Name)
        Assert.Equal("Trades", lBricklayer.Category.Parent.Name)
        Assert.Equal(38.0F, lBricklayer.CostRate)
        Assert.Equal(eResourceCostInterval.perSpanWorkDay, lBricklayer.CostInterval)
        Assert.Equal("6200", lBricklayer.AccountNumber)
        Dim lAssignment As cResourceAssignment = TaskWithActivityID(lProject, "A110").ResourceAssignments.ResourceAssignmentList.Single()
        Assert.Same(lBricklayer, lAssignment.Resource)
        ' Each assignment carries the resource's account.
        Assert.Equal("6200", lAssignment.AccountNumber)
        Assert.Equal("6200", lProject.Bands.ItemWithName("Phase 2").ResourceAssignments.ResourceAssignmentList.Single().AccountNumber)
    End Sub

    ''' <summary>
    ''' Assignment rows naming a resource the project does not have yet make one resource, in the
    ''' project's resources and in the first category, that all those rows assign.
    ''' </summary>
    <Fact>
    Public Sub AssignmentRowsNamingANewResourceMakeItOnce()
        ' Three assignment rows name Scaffolder, which the project does not yet have. The reader
        ' must create it once and point all three rows at that one resource.
        Dim lProject As cDalreliaProject = SampleProject(pWithLinks:=False)
        Dim lFile As String = FileIn("Assignments.xlsx")
        WriteResourceFormToExcel(lProject, lFile)
        For Each lActivityID As String In {"A100", "A110", "A120"}
            ' Each row names a different activity by its task ID.
            AddRow(lFile, "ActivityAssignments", "ActivityNumber, ResourceName, AssignedQuantity", CDbl(TaskWithActivityID(lProject, lActivityID).ID), "Scaffolder", 1.0)
        Next

        Answering(Sub() ReadExcelResourceDataSet(lProject, lFile))

        Dim lScaffolder As cResource = lProject.Resources.ItemWithResourceName("Scaffolder")
        Assert.NotNull(lScaffolder)
        ' Counts resources named Scaffolder in the first category. Exactly one proves the second
        ' and third rows reused the resource the first row made.
        Assert.Equal(1, lProject.ResourceCategories.FirstCategory.Resources.ResourceList.Where(Function(r) r.Name = "Scaffolder").Count())
        For Each lActivityID As String In {"A100", "A110", "A120"}
            ' Same checks that each activity's Scaffolder assignment points at the one shared
            ' resource object.
            Assert.Same(lScaffolder, TaskWithActivityID(lProject, lActivityID).ResourceAssignments.ResourceAssignmentList.Single(Function(a) a.Resource.Name = "Scaffolder").Resource)
        Next
    End Sub

    ''' <summary>
    ''' On the form, which has no ActivityID column, a row with a blank number finds its activity
    ''' by ActivityName, and a row with neither makes no activity.
    ''' </summary>
    <Fact>
    Public Sub AssignmentRowWithABlankNumberFindsItsActivityByName()
        ' Three assignment rows: one by number, one by name only, and one with neither. The third
        ' must not create an activity.
        Dim lProject As cDalreliaProject = SampleProject(pWithLinks:=False)
        ' The bands' spans, as the chart keeps them.
        lProject.Bands.ResetRootBandsSpanStartEnd()
        Dim lFile As String = FileIn("AssignmentsByName.xlsx")
        WriteResourceFormToExcel(lProject, lFile)
        ' Adds an ActivityName column that the form itself does not have.
        Dim lColumns As String = "ActivityNumber, ActivityName, ResourceName, AssignedQuantity"
        AddRow(lFile, "ActivityAssignments", lColumns, CDbl(TaskWithActivityID(lProject, "A110").ID), "Foundations", "Scaffolder", 1.0)
        ' A blank number with the name "Walls", which is A120's name.
        AddRow(lFile, "ActivityAssignments", lColumns, DBNull.Value, "Walls", "Scaffolder", 1.0)
        ' Both number and name are blank. DBNull leaves the cells empty.
        AddRow(lFile, "ActivityAssignments", lColumns, DBNull.Value, DBNull.Value, "Scaffolder", 1.0)

        Answering(Sub() ReadExcelResourceDataSet(lProject, lFile))

        ' Three tasks, as before the import, so the row with neither number nor name made no new
        ' activity.
        Assert.Equal(3, lProject.Tasks.TaskList.Count)
        ' A120 has no other assignment, so its only assignment must be the one the name lookup
        ' made.
        Assert.Equal("Scaffolder", TaskWithActivityID(lProject, "A120").ResourceAssignments.ResourceAssignmentList.Single().Resource.Name)
    End Sub

    ''' <summary>
    ''' Planned values are added to an activity and to a band. A second import of the same file must
    ''' update the values, matched by invoice number, and not add them again.
    ''' </summary>
    <Fact>
    Public Sub PlannedValueFormFilledInAddsValuesAndAReimportUpdatesThemByInvoice()
        Dim lProject As cDalreliaProject = SampleProject(pWithLinks:=False)
        Dim lTask As cTask = TaskWithActivityID(lProject, "A100")
        Dim lFile As String = FileIn("PlannedValues.xls")
        WritePlannedValueFormToExcel(lProject, lFile)
        ' BandNumber 0 with the activity's task ID sends the value to the activity.
        AddRow(lFile, "PlannedValues", "BandNumber, ActivityNumber, InvoiceNumber, AccountNumber, ValueDate, PlannedValue, Description, EditedBy", 0.0, CDbl(lTask.ID), "INV-1", "7000", #3/10/2026#, 1200.0, "Excavation", "Ann")
        ' A band ID with ActivityNumber 0 sends the value to band 1. Its date is after the
        ' project's end, which NewProject set.
        AddRow(lFile, "PlannedValues", "BandNumber, ActivityNumber, InvoiceNumber, AccountNumber, ValueDate, PlannedValue, Description, EditedBy", CDbl(lProject.Bands.FirstBand.ID), 0.0, "INV-2", "7001", #9/1/2027#, 300.0, "Permit", "Ann")

        Answering(Sub() ReadExcelPlannedValuesDataSet(lProject, lFile, lProject.Bands, lProject.Tasks))

        Dim lValue As cPlannedValue = lTask.PlannedValues.PlannedValueList.Single()
        Assert.Equal(1200.0F, lValue.PlannedValue)
        Assert.Equal(#3/10/2026#, lValue.ValueDate.Date)
        ' A date after the project's end is moved to its last day.
        Assert.Equal(#6/30/2026#, lProject.Bands.FirstBand.PlannedValues.PlannedValueList.Single().ValueDate.Date)

        ' The same file again. INV-1 is already there, so the activity still holds one value.
        Answering(Sub() ReadExcelPlannedValuesDataSet(lProject, lFile, lProject.Bands, lProject.Tasks))
        Assert.Single(lTask.PlannedValues.PlannedValueList)
    End Sub

    ''' <summary>
    ''' One actual cost row for A110 by task ID. Its amount, date and invoice must reach the
    ''' activity.
    ''' </summary>
    <Fact>
    Public Sub ActualCostFormFilledInAddsCostsToTheActivity()
        Dim lProject As cDalreliaProject = SampleProject(pWithLinks:=False)
        Dim lTask As cTask = TaskWithActivityID(lProject, "A110")
        Dim lFile As String = FileIn("ActualCosts.xlsx")
        WriteActualCostFormToExcel(lProject, lFile)
        AddRow(lFile, "ActualCosts", "BandNumber, ActivityNumber, InvoiceNumber, AccountNumber, CostDate, ActualCost, Description, EditedBy", 0.0, CDbl(lTask.ID), "R-77", "7100", #3/18/2026#, 860.25, "Concrete", "Bo")

        Answering(Sub() ReadExcelActualCostsDataSet(lProject, lFile, lProject.Bands, lProject.Tasks))

        Dim lCost As cActualCost = lTask.ActualCosts.ActualCostList.Single()
        ' 860.25 is an exact binary fraction, so it survives conversion to Single without
        ' rounding.
        Assert.Equal(860.25F, lCost.ActualCost)
        Assert.Equal(#3/18/2026#, lCost.CostDate.Date)
        Assert.Equal("R-77", lCost.InvoiceNumber)
    End Sub

#End Region

#Region " Primavera P3 "

    ''' <summary>
    ''' Exports the sample to P3ACT, P3SUC and P3RES DBF files, then reads the three files back into
    ''' an empty project. Activities, links, the resource assignment and the direct cost must all
    ''' match the source.
    ''' </summary>
    <Fact>
    Public Sub P3DbfExportReadsBackActivitiesSuccessorsAndResources()
        Dim lSource As cDalreliaProject = SampleProject()
        ' An activity drawn on the chart has no activity ID until one is typed: its task ID stands in.
        Dim lWalls As cTask = TaskWithActivityID(lSource, "A120")
        ' Walls gets no activity ID, so the export must write its task ID in its place.
        lWalls.ActivityID = Nothing
        ExportP3Dbf(lSource)
        Assert.Contains(mMessages, Function(m) m.Contains("The following Files were Exported"))
        For Each lName As String In New String() {"P3ACT.DBF", "P3SUC.DBF", "P3RES.DBF"}
            ' Each of the three DBF files must exist and start with this leading byte.
            AssertFileKind(Path.Combine(mFolder, lName), New Byte() {3})
        Next
        ' No activity has started: P3ACT holds no actual start or finish.
        Dim lP3Act As DataTable = Query("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & mFolder & ";Extended Properties=dBase III;", "SELECT * FROM P3ACT.DBF")
        ' Every row is checked, so no activity may carry an actual start (AS) or actual finish
        ' (AF).
        Assert.All(lP3Act.Rows.Cast(Of DataRow)(), Sub(r) Assert.True(r.IsNull("AS") AndAlso r.IsNull("AF")))

        ' The P3 readers take their grouping and units from settings. SetSetting records the old
        ' values so Dispose can restore them.
        SetSetting("P3BandGroupMethod", 0)
        SetSetting("P3ActivityDurationUnits", 0)
        SetSetting("P3LinkLagDurationUnits", 0)
        Dim lTarget As cDalreliaProject = NewProject()
        ' Drops the export's messages so that the assertion below covers only the three readers.
        mMessages.Clear()
        Answering(Sub()
                      ' The tasks reader runs first. The successors and resources readers receive
                      ' lTarget.Tasks, so the activities they name must already be there.
                      ReadP3DbfTasksDataSet(lTarget, New FileInfo(Path.Combine(mFolder, "P3ACT.DBF")), lTarget.Bands, lTarget.Tasks, lTarget.Relationships, lTarget.Properties, lTarget.ChartRows)
                      ReadP3DbfLinksDataSet(lTarget, New FileInfo(Path.Combine(mFolder, "P3SUC.DBF")), lTarget.Tasks, lTarget.Relationships)
                      ReadP3DbfResourcesDataSet(lTarget, New FileInfo(Path.Combine(mFolder, "P3RES.DBF")), lTarget.Tasks, lTarget.ResourceCategories, lTarget.Resources)
                  End Sub)
        ' Any message at all, warning or error, fails the import.
        Assert.Empty(mMessages)

        Assert.Equal(3, lTarget.Tasks.TaskList.Count)
        ' The reimported Walls carries its source task ID as its activity ID. Setting the same
        ' value on the source lets the loop below find it.
        lWalls.ActivityID = lWalls.ID.ToString
        For Each lTask As cTask In lSource.Tasks.TaskList
            Dim lCopy As cTask = TaskWithActivityID(lTarget, lTask.ActivityID)
            Assert.Equal(lTask.Name, lCopy.Name)
            Assert.Equal(lTask.Start.Date, lCopy.Start.Date)
            Assert.Equal(lTask.Finish.Date, lCopy.Finish.Date)
        Next
        AssertSameLinks(lSource, lTarget)
        ' The assignment comes back on its activity; the task without one keeps its direct cost.
        Assert.Equal("CREW", TaskWithActivityID(lTarget, "A100").ResourceAssignments.ResourceAssignmentList.Single().Resource.Name)
        ' A110 has no resource, and its direct cost of 500 comes back as its planned task value.
        Assert.Equal(500.0F, TaskWithActivityID(lTarget, "A110").PlannedTaskValue)
    End Sub

    ''' <summary>
    ''' A resource counted in weeks exports its five-day assignment as one week of work days.
    ''' </summary>
    <Fact>
    Public Sub P3DbfExportGivesAnAssignmentInWeeksItsWorkWeeks()
        Dim lSource As cDalreliaProject = SampleProject()
        ' "W" makes CREW count in weeks instead of the sample's "D".
        lSource.Resources.ItemWithResourceName("CREW").QuantityUnits = "W"
        ' The assignment counts its days, as the chart does after an edit.
        lSource.Resources.UpdateAssignments()
        ExportP3Dbf(lSource)

        Dim lP3Res As DataTable = Query("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & mFolder & ";Extended Properties=dBase III;", "SELECT * FROM P3RES.DBF")
        Dim lCrew As DataRow = lP3Res.Rows.Cast(Of DataRow)().Single(Function(r) r("RES").ToString.Trim = "CREW")
        ' BQ holds the quantity in CREW's units: five work days divided by five days a week gives
        ' 1.0.
        Assert.Equal(1.0, CDbl(lCrew("BQ")))
    End Sub

    ''' <summary>
    ''' An activity with a direct cost and two resources has one direct-cost record in P3RES.
    ''' </summary>
    <Fact>
    Public Sub P3DbfExportWritesADirectCostOnceForAnActivityWithTwoResources()
        Dim lSource As cDalreliaProject = SampleProject()
        Dim lFoundations As cTask = TaskWithActivityID(lSource, "A110")
        Dim lHoist As New cResource(lSource)
        lHoist.Name = "HOIST"
        lHoist.Category = lSource.ResourceCategories.FirstCategory
        ' HOIST goes into the project's resource list. Its Category property points at the first
        ' category.
        lSource.Resources.Add(lHoist, 1, "")
        For Each lResource As cResource In {lSource.Resources.ItemWithResourceName("CREW"), lHoist}
            ' Each assignment is added on both sides, to the activity and to the resource, the
            ' same way SampleProject adds CREW's.
            Dim lAssignment As New cResourceAssignment(lResource, lFoundations, eWorkType.WorkAmountFromDuration, 0, eFixedWorkAmountUnits.WorkAmountHours, 1)
            lFoundations.ResourceAssignments.Add(lAssignment)
            lResource.ResourceAssignments.Add(lAssignment)
        Next
        ExportP3Dbf(lSource)

        Dim lP3Res As DataTable = Query("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & mFolder & ";Extended Properties=dBase III;", "SELECT * FROM P3RES.DBF")
        Dim lA110 As DataRow() = lP3Res.Rows.Cast(Of DataRow)().Where(Function(r) r("ACT").ToString.Trim = "A110").ToArray()
        ' Three rows: CREW, HOIST and the cost row. A direct cost repeated per resource would give
        ' more.
        Assert.Equal(3, lA110.Length)
        ' The direct-cost row is the one with a blank RES. Single also proves there is only one
        ' such row, and its BC holds the 500.
        Assert.Equal(500.0, CDbl(lA110.Single(Function(r) r("RES").ToString.Trim = "")("BC")))
    End Sub

    ''' <summary>
    ''' Exports pSource to P3 DBF files in the test's folder through the export dialog.
    ''' </summary>
    Private Sub ExportP3Dbf(ByVal pSource As cDalreliaProject)
        ' The export dialog stores its folder and WBS choice in the settings.
        For Each lName As String In New String() {"P3ExportDirectory", "P3ExportWbsMethod", "P3ExportWbsSeparator"}
            SetSetting(lName, MySettingsProperty.Settings(lName))
        Next
        Dim lExport As New frmP3ExportFromDalreliaSettings(pSource)
        ' The dialog is shown because Button.PerformClick does nothing unless the button can be
        ' selected, which needs a visible form.
        lExport.Show()
        ' The files go into the test folder, where the tests then look for P3ACT.DBF and the other
        ' two files.
        lExport.txtExportDbfFileLocations.Text = mFolder
        lExport.rbnNoWbsExported.Checked = True
        ' The export reports its result in a message box. The tests look in mMessages for the list
        ' of exported files.
        Answering(Sub() lExport.btnExport.PerformClick())
        ' The dialog is disposed here, since it is not added to mCharts.
        lExport.Dispose()
    End Sub

    ''' <summary>
    ''' A P3 workbook with WBS codes. The activities must be banded by WBS, progress must be read
    ''' from OD, RD and PCT, and links from the Relationships sheet.
    ''' </summary>
    <Fact>
    Public Sub P3ExcelImportGroupsActivitiesByWbsAndLinksThem()
        Dim lFile As String = FileIn("P3.xls")
        ' Column names follow P3: ACT id, TITLE, ES/EF early start and finish, OD/RD original and
        ' remaining duration, PCT percent complete.
        Execute(lFile, "CREATE TABLE Activities (ACT TEXT(10), TITLE TEXT(48), ES DATETIME, EF DATETIME, OD INTEGER, RD INTEGER, PCT REAL, WBS TEXT(48))")
        Execute(lFile, "CREATE TABLE Relationships (ACT TEXT(10), SUC TEXT(10), REL TEXT(2), LAG INTEGER)")
        AddRow(lFile, "Activities", "ACT, TITLE, ES, EF, OD, RD, PCT, WBS", "1000", "Survey", #3/9/2026#, #3/13/2026#, 5.0, 5.0, 0.0, "Civil")
        ' OD 5 with RD 2 and 60 percent: three days are done, so Trench has started and its actual
        ' start is its ES.
        AddRow(lFile, "Activities", "ACT, TITLE, ES, EF, OD, RD, PCT, WBS", "1010", "Trench", #3/16/2026#, #3/20/2026#, 5.0, 2.0, 60.0, "Civil")
        AddRow(lFile, "Activities", "ACT, TITLE, ES, EF, OD, RD, PCT, WBS", "1020", "Pipe", #3/23/2026#, #3/24/2026#, 2.0, 2.0, 0.0, "Mech")
        AddRow(lFile, "Relationships", "ACT, SUC, REL, LAG", "1000", "1010", "FS", 0.0)
        ' A start-to-start link with one day of lag, which the reader converts to work minutes.
        AddRow(lFile, "Relationships", "ACT, SUC, REL, LAG", "1010", "1020", "SS", 1.0)

        ' Group method 2 is the one under which the bands come from the WBS column. The six code
        ' names are cleared, so no code column is grouped.
        SetSetting("P3BandGroupMethod", 2)
        For lCode As Integer = 1 To 6
            SetSetting("P3Code" & lCode & "Name", "")
        Next
        Dim lProject As cDalreliaProject = NewProject()
        Answering(Sub() ReadExcelP3TasksDataSet(lProject, lFile, lProject.Bands, lProject.Tasks, lProject.Relationships, lProject.Properties, lProject.ChartRows))

        Assert.Equal("Civil", TaskWithActivityID(lProject, "1000").Band.Name)
        Assert.Equal("Civil", TaskWithActivityID(lProject, "1010").Band.Name)
        Assert.Equal("Mech", TaskWithActivityID(lProject, "1020").Band.Name)
        ' Fewer days remaining than planned means the activity has started.
        Assert.Equal(#3/16/2026#, TaskWithActivityID(lProject, "1010").ActualStart.Date)
        Assert.Equal(Nothing, TaskWithActivityID(lProject, "1000").ActualStart)
        ' The link is picked by its successor Pipe, because there are two links.
        Dim lLink As cRelationship = lProject.Relationships.RelationsList.Single(Function(r) r.SuccessorID = TaskWithActivityID(lProject, "1020").ID)
        Assert.Equal(TaskWithActivityID(lProject, "1010").ID, lLink.PredecessorID)
        Assert.Equal(eRelationType.StartToStart, lLink.RelationShipType)
        ' A lag of one day stored as one day of work minutes.
        Assert.Equal(CLng(MainModule.conWorkMinutesPerDay), lLink.RelationshipLag)
        ' Two links: Survey to Trench and Trench to Pipe, with nothing added twice.
        Assert.Equal(2, lProject.Relationships.Count)
    End Sub

    ''' <summary>
    ''' Two empty projects import the same code-grouped sheet one after the other. The second import
    ''' must give its activities bands of its own project, not bands left from the first.
    ''' </summary>
    <Fact>
    Public Sub P3ExcelImportGroupedByCodeGivesTheNextProjectItsOwnBands()
        Dim lFile As String = FileIn("P3Codes.xls")
        ' AREA is the code column the grouping settings name.
        Execute(lFile, "CREATE TABLE Activities (ACT TEXT(10), TITLE TEXT(48), ES DATETIME, EF DATETIME, OD INTEGER, RD INTEGER, PCT REAL, AREA TEXT(10))")
        Execute(lFile, "CREATE TABLE Relationships (ACT TEXT(10), SUC TEXT(10), REL TEXT(2), LAG INTEGER)")
        AddRow(lFile, "Activities", "ACT, TITLE, ES, EF, OD, RD, PCT, AREA", "1000", "Survey", #3/9/2026#, #3/13/2026#, 5.0, 5.0, 0.0, "N")
        AddRow(lFile, "Activities", "ACT, TITLE, ES, EF, OD, RD, PCT, AREA", "1020", "Pipe", #3/23/2026#, #3/24/2026#, 2.0, 2.0, 0.0, "S")
        AddRow(lFile, "Activities", "ACT, TITLE, ES, EF, OD, RD, PCT, AREA", "1030", "Backfill", #3/25/2026#, #3/26/2026#, 2.0, 2.0, 0.0, "N")
        AddRow(lFile, "Relationships", "ACT, SUC, REL, LAG", "1000", "1020", "FS", 0.0)

        ' Groups by AREA alone.
        GroupP3ByAreaCode()
        ' The second import starts with the group the first one ended with.
        For Each lProject As cDalreliaProject In {NewProject(), NewProject()}
            Answering(Sub() ReadExcelP3TasksDataSet(lProject, lFile, lProject.Bands, lProject.Tasks, lProject.Relationships, lProject.Properties, lProject.ChartRows))
            ' The band name joins the code column and its value: AREA, a hyphen, and N.
            Assert.Equal("AREA-N", TaskWithActivityID(lProject, "1000").Band.Name)
            ' Each task's band must be an object in the same project's band list.
            Assert.All(lProject.Tasks.TaskList, Sub(t) Assert.Contains(lProject.Bands.BandList, Function(b) b Is t.Band))
            Assert.Equal(1, lProject.Relationships.Count)
        Next
    End Sub

    ''' <summary>
    ''' The same check as the Excel test above, from a DBF file written through the dBase provider.
    ''' </summary>
    <Fact>
    Public Sub P3DbfImportGroupedByCodeGivesTheNextProjectItsOwnBands()
        Dim lFile As String = FileIn("P3CODE.DBF")
        ' The dBase connection uses the folder as its data source, so table P3CODE is the file
        ' P3CODE.DBF. The file name and the table name must match.
        Execute(lFile, "CREATE TABLE P3CODE (ACT TEXT(10), TITLE TEXT(48), ES DATETIME, EF DATETIME, OD FLOAT, RD FLOAT, PCT FLOAT, AREA TEXT(10))")
        For Each lRow As Object() In {New Object() {"1000", "Survey", #3/9/2026#, #3/13/2026#, 5.0, 5.0, 0.0, "N"},
                                      New Object() {"1020", "Pipe", #3/23/2026#, #3/24/2026#, 2.0, 2.0, 0.0, "S"},
                                      New Object() {"1030", "Backfill", #3/25/2026#, #3/26/2026#, 2.0, 2.0, 0.0, "N"}}
            ' Values go in through ? markers in the order given, one row per statement.
            Execute(lFile, "INSERT INTO [P3CODE] (ACT, TITLE, ES, EF, OD, RD, PCT, AREA) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", lRow)
        Next

        GroupP3ByAreaCode()
        For Each lProject As cDalreliaProject In {NewProject(), NewProject()}
            Answering(Sub() ReadP3DbfTasksDataSet(lProject, New FileInfo(lFile), lProject.Bands, lProject.Tasks, lProject.Relationships, lProject.Properties, lProject.ChartRows))
            Assert.Equal("AREA-N", TaskWithActivityID(lProject, "1000").Band.Name)
            Assert.All(lProject.Tasks.TaskList, Sub(t) Assert.Contains(lProject.Bands.BandList, Function(b) b Is t.Band))
        Next
    End Sub

    ''' <summary>
    ''' The bands, activities and links reader takes a second workbook into the next project
    ''' without the activity IDs of the first: no duplicate is reported and the links join the
    ''' next project's own activities.
    ''' </summary>
    <Fact>
    Public Sub P3ExcelBandsActivitiesLinksReadTwiceLinksEachProjectsOwnActivities()
        Dim lFile As String = FileIn("P3All.xls")
        Execute(lFile, "CREATE TABLE Activities (ACT TEXT(10), TITLE TEXT(48), ES DATETIME, EF DATETIME, OD INTEGER, RD INTEGER, PCT REAL, WBS TEXT(48))")
        Execute(lFile, "CREATE TABLE Relationships (ACT TEXT(10), SUC TEXT(10), REL TEXT(2), LAG INTEGER)")
        AddRow(lFile, "Activities", "ACT, TITLE, ES, EF, OD, RD, PCT, WBS", "1000", "Survey", #3/9/2026#, #3/13/2026#, 5.0, 5.0, 0.0, "Civil")
        AddRow(lFile, "Activities", "ACT, TITLE, ES, EF, OD, RD, PCT, WBS", "1010", "Trench", #3/16/2026#, #3/20/2026#, 5.0, 5.0, 0.0, "Civil")
        AddRow(lFile, "Relationships", "ACT, SUC, REL, LAG", "1000", "1010", "FS", 0.0)
        SetSetting("P3BandGroupMethod", 2)
        For lCode As Integer = 1 To 6
            SetSetting("P3Code" & lCode & "Name", "")
        Next
        ' The reader is Friend Shared in moduleP3Excel, so it is found by reflection. Invoke wraps
        ' anything it throws in a TargetInvocationException.
        Dim lReader As MethodInfo = GetType(cDalreliaProject).Assembly.GetType("Dalrelia.moduleP3Excel").GetMethod("ReadExcelP3BandsTasksLinksDataSet", BindingFlags.NonPublic Or BindingFlags.Static)

        For Each lProject As cDalreliaProject In {NewProject(), NewProject()}
            Answering(Sub() lReader.Invoke(Nothing, New Object() {lProject, lFile, lProject.Bands, lProject.Tasks, lProject.Relationships, lProject.Properties, lProject.ChartRows}))
            Dim lLink As cRelationship = lProject.Relationships.RelationsList.Single()
            ' The link's ends are looked up in this project's own task list, so they must be this
            ' project's own tasks.
            Assert.Same(TaskWithActivityID(lProject, "1000"), lProject.Tasks.Item(lLink.PredecessorID))
            Assert.Same(TaskWithActivityID(lProject, "1010"), lProject.Tasks.Item(lLink.SuccessorID))
        Next
        ' Checked after both imports, so neither one may report a duplicate activity ID.
        Assert.DoesNotContain(mMessages, Function(m) m.Contains("Duplicate Activity ID"))
    End Sub

    ''' <summary>
    ''' The links reader takes the links form's Links sheet, and the same columns on a sheet named
    ''' Relationships.
    ''' </summary>
    <Fact>
    Public Sub P3ExcelLinksFormFilledInLinksTheActivities()
        ' Two workbooks, one written as the links form and one built by hand with a Relationships
        ' sheet. Both must give the same single link.
        Dim lLinksForm As String = FileIn("LinksForm.xls")
        Dim lRelationships As String = FileIn("Relationships.xls")
        Dim lSource As cDalreliaProject = SampleProject(pWithLinks:=False)
        ' Writes the form, which includes a Links sheet with the columns used below.
        WriteLinksFormToP3Excel(lSource, lLinksForm, lSource.Bands, lSource.Tasks)
        ' The same four columns, on a sheet named Relationships.
        Execute(lRelationships, "CREATE TABLE Relationships (PredID INTEGER, SuccID INTEGER, LinkType TEXT(2), LagDays INTEGER)")
        Dim lReader As MethodInfo = GetType(cDalreliaProject).Assembly.GetType("Dalrelia.moduleP3Excel").GetMethod("ReadExcelP3LinksDataSet", BindingFlags.NonPublic Or BindingFlags.Static)

        For Each lFile As String In {lLinksForm, lRelationships}
            ' The same activities, made in the same order, have the same task IDs.
            Dim lProject As cDalreliaProject = SampleProject(pWithLinks:=False)
            Dim lSheet As String = If(lFile = lLinksForm, "Links", "Relationships")
            ' PredID and SuccID are task IDs. The new sample project numbers its activities in the
            ' same order, so these IDs match its own A100 and A110.
            AddRow(lFile, lSheet, "PredID, SuccID, LinkType, LagDays", CDbl(TaskWithActivityID(lProject, "A100").ID), CDbl(TaskWithActivityID(lProject, "A110").ID), "FS", 1.0)
            Answering(Sub() lReader.Invoke(Nothing, New Object() {lProject, lFile, lProject.Bands, lProject.Tasks, lProject.Relationships, lProject.Properties, lProject.ChartRows}))
            Dim lLink As cRelationship = lProject.Relationships.RelationsList.Single()
            Assert.Same(TaskWithActivityID(lProject, "A100"), lProject.Tasks.Item(lLink.PredecessorID))
            Assert.Same(TaskWithActivityID(lProject, "A110"), lProject.Tasks.Item(lLink.SuccessorID))
        Next
    End Sub

    ''' <summary>
    ''' Activity IDs typed as plain numbers come in as numbers: the activities keep them and the
    ''' relationships join them.
    ''' </summary>
    <Fact>
    Public Sub P3ExcelImportKeepsNumericActivityIDsAndLinksThem()
        Dim lFile As String = FileIn("P3Numbers.xls")
        ' FLOAT makes ACT numeric, not text.
        Execute(lFile, "CREATE TABLE Activities (ACT FLOAT, TITLE TEXT(48), ES DATETIME, EF DATETIME, OD INTEGER, RD INTEGER, PCT REAL)")
        Execute(lFile, "CREATE TABLE Relationships (ACT FLOAT, SUC FLOAT, REL TEXT(2), LAG INTEGER)")
        AddRow(lFile, "Activities", "ACT, TITLE, ES, EF, OD, RD, PCT", 1000.0, "Survey", #3/9/2026#, #3/13/2026#, 5.0, 5.0, 0.0)
        AddRow(lFile, "Activities", "ACT, TITLE, ES, EF, OD, RD, PCT", 1010.0, "Trench", #3/16/2026#, #3/20/2026#, 5.0, 5.0, 0.0)
        AddRow(lFile, "Relationships", "ACT, SUC, REL, LAG", 1000.0, 1010.0, "FS", 0.0)
        SetSetting("P3BandGroupMethod", 0)

        Dim lProject As cDalreliaProject = NewProject()
        Answering(Sub() ReadExcelP3TasksDataSet(lProject, lFile, lProject.Bands, lProject.Tasks, lProject.Relationships, lProject.Properties, lProject.ChartRows))

        ' No message, so no ID was rejected and none was reported as a duplicate.
        Assert.Empty(mMessages)
        Dim lLink As cRelationship = lProject.Relationships.RelationsList.Single()
        ' The number 1000.0 becomes the activity ID "1000", with no decimal part, and the link
        ' finds it by that text.
        Assert.Same(TaskWithActivityID(lProject, "1000"), lProject.Tasks.Item(lLink.PredecessorID))
        Assert.Same(TaskWithActivityID(lProject, "1010"), lProject.Tasks.Item(lLink.SuccessorID))
    End Sub

    ''' <summary>
    ''' A start typed as text with a two-digit month and day and the actual mark " A" starts the
    ''' activity on that day, from a P3 Excel sheet and from a P3 DBF file.
    ''' </summary>
    <Fact>
    Public Sub P3ImportsReadATextStartWithAnActualMark()
        Dim lFile As String = FileIn("P3Text.xls")
        Execute(lFile, "CREATE TABLE Activities (ACT TEXT(10), TITLE TEXT(48), ES TEXT(12), EF TEXT(12), OD INTEGER, RD INTEGER, PCT REAL)")
        ' RD 0 and 100 percent: the activity is complete. Its start and finish are given as text,
        ' two digits each for month, day and year, followed by " A".
        AddRow(lFile, "Activities", "ACT, TITLE, ES, EF, OD, RD, PCT", "1000", "Survey", "03/16/26 A", "03/20/26 A", 5.0, 0.0, 100.0)
        Dim lDbf As String = FileIn("P3TEXT.DBF")
        Execute(lDbf, "CREATE TABLE P3TEXT (ACT TEXT(10), TITLE TEXT(48), ES TEXT(12), EF TEXT(12), OD FLOAT, RD FLOAT, PCT FLOAT)")
        ' AddRow would address the table as [P3TEXT$], which is a sheet name, so the DBF row is
        ' inserted here directly.
        Execute(lDbf, "INSERT INTO [P3TEXT] (ACT, TITLE, ES, EF, OD, RD, PCT) VALUES (?, ?, ?, ?, ?, ?, ?)", "1000", "Survey", "03/16/26 A", "03/20/26 A", 5.0, 0.0, 100.0)
        SetSetting("P3BandGroupMethod", 0)

        Dim lProject As cDalreliaProject = NewProject()
        ' The start must fall on the day the ES text gives.
        Answering(Sub() ReadExcelP3TasksDataSet(lProject, lFile, lProject.Bands, lProject.Tasks, lProject.Relationships, lProject.Properties, lProject.ChartRows))
        Assert.Equal(#3/16/2026#, TaskWithActivityID(lProject, "1000").Start.Date)
        ' A fresh project, so the DBF import does not meet the activity the Excel import made.
        lProject = NewProject()
        Answering(Sub() ReadP3DbfTasksDataSet(lProject, New FileInfo(lDbf), lProject.Bands, lProject.Tasks, lProject.Relationships, lProject.Properties, lProject.ChartRows))
        Assert.Equal(#3/16/2026#, TaskWithActivityID(lProject, "1000").Start.Date)
    End Sub

    ''' <summary>
    ''' The P3 imports group activities into bands by the code column AREA alone.
    ''' </summary>
    Private Sub GroupP3ByAreaCode()
        ' Group method 1 is the one used for grouping by codes.
        SetSetting("P3BandGroupMethod", 1)
        SetSetting("P3Code1Name", "AREA")
        ' Level 1 groups by code 1, the AREA column.
        SetSetting("P3GroupLevel1", 1)
        ' Codes 2 to 6 lose their names and levels. Settings left from other runs therefore add no
        ' further grouping levels.
        For lLevel As Integer = 2 To 6
            SetSetting("P3Code" & lLevel & "Name", "")
            SetSetting("P3GroupLevel" & lLevel, 0)
        Next
    End Sub

#End Region

#Region " Projects, files and message boxes "

    ''' <summary>
    ''' Sets a setting for this test; Dispose puts the value before it back.
    ''' </summary>
    Private Sub SetSetting(ByVal pName As String, ByVal pValue As Object)
        ' Only the first change to a name records the old value. Setting the same name twice still
        ' restores the value from before the test.
        If Not mSettings.ContainsKey(pName) Then mSettings(pName) = MySettingsProperty.Settings(pName)
        MySettingsProperty.Settings(pName) = pValue
    End Sub

    ''' <summary>
    ''' An empty project, running from a Monday until the last day of June, with band 1 and a chart.
    ''' </summary>
    Private Function NewProject() As cDalreliaProject
        Dim lProject As New cDalreliaProject(#3/2/2026#, #6/30/2026#)
        ' Band 1, as File > New makes it.
        GetOrCreateBand(lProject, 1, "", lProject.Bands, lProject.Properties, lProject.ChartRows)
        ' Each project gets a chart, which Dispose closes.
        mCharts.Add(New frmChart(lProject))
        Return lProject
    End Function

    ''' <summary>
    ''' A project with bands Phase 1 and, under it, Phase 2; activities A100 (Mon 9 - Fri 13 March)
    ''' and A120 in Phase 1 and A110 (16 - 20 March) in Phase 2; the links A100 → A110 (FS, one day
    ''' of lag) and A110 → A120 (SS); the resource CREW (45.50 a day, account 5100) assigned to
    ''' A100, and a direct cost of 500 on A110.
    ''' </summary>
    Private Function SampleProject(Optional ByVal pWithLinks As Boolean = True) As cDalreliaProject
        Dim lProject As cDalreliaProject = NewProject()
        Dim lPhase1 As cBand = lProject.Bands.FirstBand
        lPhase1.Name = "Phase 1"
        ' Phase 2 is created as a band and then made a sub-band of Phase 1.
        Dim lPhase2 As cBand = GetOrCreateBand(lProject, 0, "Phase 2", lProject.Bands, lProject.Properties, lProject.ChartRows, True)
        lPhase2.ChangeToSubBandofParentBand(lPhase1)

        Dim lA100 As cTask = AddActivity(lProject, lPhase1, "A100", "Excavate", #3/9/2026#, #3/13/2026#)
        Dim lA110 As cTask = AddActivity(lProject, lPhase2, "A110", "Foundations", #3/16/2026#, #3/20/2026#)
        Dim lA120 As cTask = AddActivity(lProject, lPhase1, "A120", "Walls", #3/23/2026#, #3/27/2026#)
        ' A110 has no resource, so this 500 stands as its direct cost.
        lA110.PlannedTaskValue = 500

        If pWithLinks Then
            Dim lLinks As New cCopiedLinksList
            ' A one-day lag given in work minutes.
            lLinks.Add("0", lA100.ID, lA110.ID, eRelationType.FinishToStart, MainModule.conWorkMinutesPerDay)
            lLinks.Add("0", lA110.ID, lA120.ID, eRelationType.StartToStart, 0)
            ' The links are added through the task list's integrity check, not written into the
            ' relationships list directly.
            lProject.Tasks.AddRelationshipsCheckLinkIntegrity(lLinks)
        End If

        Dim lCategory As cResourceCategory = AddCategory(lProject, "Labor")
        Dim lCrew As New cResource(lProject)
        lCrew.Name = "CREW"
        lCrew.CostRate = 45.5F
        lCrew.CostInterval = eResourceCostInterval.perSpanWorkDay
        lCrew.AccountNumber = "5100"
        lCrew.QuantityUnits = "D"
        lCrew.Category = lCategory
        ' CREW is added to the project's resource list and to its category's list, so both hold
        ' it.
        lProject.Resources.Add(lCrew, 1, "")
        lCategory.Resources.Add(lCrew, 1, "")
        Dim lAssignment As New cResourceAssignment(lCrew, lA100, eWorkType.WorkAmountFromDuration, 0, eFixedWorkAmountUnits.WorkAmountHours, 1)
        lA100.ResourceAssignments.Add(lAssignment)
        ' The assignment is added on both sides, to A100 and to CREW, so each side finds it.
        lCrew.ResourceAssignments.Add(lAssignment)
        Return lProject
    End Function

    ''' <summary>
    ''' Adds a task with the given activity ID to the task list and then to a row of pBand.
    ''' </summary>
    Private Shared Function AddActivity(ByVal pProject As cDalreliaProject, ByVal pBand As cBand, ByVal pActivityID As String, ByVal pName As String, ByVal pStart As Date, ByVal pFinish As Date) As cTask
        Dim lTask As New cTask(pProject, 0, pName, pStart, pFinish, pProject.Properties)
        lTask.ActivityID = pActivityID
        pProject.Tasks.Add(lTask, False)
        pBand.AddTaskToBandAndRow(lTask, pProject.ChartRows, False, 0, False)
        Return lTask
    End Function

    Private Shared Function AddCategory(ByVal pProject As cDalreliaProject, ByVal pName As String) As cResourceCategory
        Dim lCategory As New cResourceCategory(pProject)
        lCategory.Name = pName
        pProject.ResourceCategories.Add(lCategory)
        Return lCategory
    End Function

    ''' <summary>
    ''' VB's = on strings treats Nothing and "" as equal, so a task with no activity ID matches "".
    ''' Single fails when the ID is missing or appears more than once.
    ''' </summary>
    Private Shared Function TaskWithActivityID(ByVal pProject As cDalreliaProject, ByVal pActivityID As String) As cTask
        Return pProject.Tasks.TaskList.Single(Function(t) t.ActivityID = pActivityID)
    End Function

    ''' <summary>
    ''' Both projects hold the same links: between the activities of the same IDs, of the same type
    ''' and lag.
    ''' </summary>
    Private Shared Sub AssertSameLinks(ByVal pSource As cDalreliaProject, ByVal pTarget As cDalreliaProject)
        Assert.Equal(pSource.Relationships.Count, pTarget.Relationships.Count)
        For Each lLink As cRelationship In pSource.Relationships.RelationsList
            Dim lPred As String = pSource.Tasks.Item(lLink.PredecessorID).ActivityID
            Dim lSucc As String = pSource.Tasks.Item(lLink.SuccessorID).ActivityID
            Dim lCopy As cRelationship = pTarget.Relationships.RelationsList.Single( _
                Function(r) pTarget.Tasks.Item(r.PredecessorID).ActivityID = lPred AndAlso pTarget.Tasks.Item(r.SuccessorID).ActivityID = lSucc)
            Assert.Equal(lLink.RelationShipType, lCopy.RelationShipType)
            Assert.Equal(lLink.RelationshipLag, lCopy.RelationshipLag)
        Next
    End Sub

    Private Function FileIn(ByVal pName As String) As String
        Return Path.Combine(mFolder, pName)
    End Function

    ''' <summary>
    ''' Reads the whole file and compares its first bytes. A file shorter than pStart yields fewer
    ''' bytes and fails the Equal.
    ''' </summary>
    Private Shared Sub AssertFileKind(ByVal pFile As String, ByVal pStart As Byte())
        Assert.True(File.Exists(pFile), pFile & " was not written")
        Dim lBytes As Byte() = File.ReadAllBytes(pFile)
        Assert.Equal(pStart, lBytes.Take(pStart.Length).ToArray())
    End Sub

    ''' <summary>
    ''' Runs a statement on a workbook through the System.Data.OleDb provider, as Excel's own
    ''' connection strings name it.
    ''' </summary>
    Private Shared Sub Execute(ByVal pFile As String, ByVal pStatement As String, ByVal ParamArray pValues() As Object)
        ' Called before GetFactory so that the invariant name "System.Data.OleDb" resolves;
        ' GetFactory throws for a name that has not been registered.
        moduleExcel.UseConfiguredOleDbProvider()
        Dim lFactory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.OleDb")
        Using lConnection As DbConnection = lFactory.CreateConnection()
            ' The extension picks the connection, and EndsWith is case-sensitive. ".xlsx" gives an
            ' Excel 12 workbook, ".DBF" in capitals gives dBase with the folder as data source,
            ' and any other name gives an Excel 8 workbook. HDR=YES makes the first row hold the
            ' column names.
            If pFile.EndsWith(".xlsx") Then
                lConnection.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pFile & ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""
            ElseIf pFile.EndsWith(".DBF") Then
                lConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.GetDirectoryName(pFile) & ";Extended Properties=dBase III;"
            Else
                lConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pFile & ";Extended Properties=""Excel 8.0;HDR=YES;"""
            End If
            lConnection.Open()
            Using lCommand As DbCommand = lConnection.CreateCommand()
                lCommand.CommandText = pStatement
                ' Parameters have no names. OLE DB binds them to the ? markers by position, so
                ' pValues must follow the order of the markers.
                For Each lValue As Object In pValues
                    Dim lParameter As DbParameter = lCommand.CreateParameter()
                    lParameter.Value = lValue
                    lCommand.Parameters.Add(lParameter)
                Next
                lCommand.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The rows a SELECT gives through the System.Data.OleDb provider.
    ''' </summary>
    Private Shared Function Query(ByVal pConnectionString As String, ByVal pStatement As String) As DataTable
        moduleExcel.UseConfiguredOleDbProvider()
        Dim lFactory As DbProviderFactory = DbProviderFactories.GetFactory("System.Data.OleDb")
        ' The connection is never opened here. DbDataAdapter.Fill opens a closed connection itself
        ' and closes it again afterwards.
        Using lConnection As DbConnection = lFactory.CreateConnection()
            lConnection.ConnectionString = pConnectionString
            Dim lAdapter As DbDataAdapter = lFactory.CreateDataAdapter()
            lAdapter.SelectCommand = lConnection.CreateCommand()
            lAdapter.SelectCommand.CommandText = pStatement
            Dim lTable As New DataTable
            lAdapter.Fill(lTable)
            Return lTable
        End Using
    End Function

    ''' <summary>
    ''' Adds a row to a sheet, as a user filling in a form would.
    ''' </summary>
    Private Shared Sub AddRow(ByVal pFile As String, ByVal pSheet As String, ByVal pColumns As String, ByVal ParamArray pValues() As Object)
        ' One ? marker per value, so pColumns must list exactly as many columns as values are
        ' given. DBNull.Value leaves a cell empty.
        Dim lMarkers As String = String.Join(", ", pValues.Select(Function(v) "?"))
        ' The Excel provider addresses a worksheet as [Name$], so pSheet is the plain sheet name.
        Execute(pFile, "INSERT INTO [" & pSheet & "$] (" & pColumns & ") VALUES (" & lMarkers & ")", pValues)
    End Sub

    ''' <summary>
    ''' Runs pAction while a timer answers each message box it shows with its first button (OK,
    ''' Yes), keeping the messages' texts in mMessages.
    ''' </summary>
    Private Sub Answering(ByVal pAction As Action)
        ' The texts are appended, not swapped in, so one test's messages build up across its calls
        ' until it clears them.
        mMessages.AddRange(AnsweringMessageBoxes(pAction))
    End Sub

#End Region

End Class
