''' <summary>
''' The project file (.cdb): a project built through the program's own classes (bands on chart
''' rows, activities in the bands, links, a second calendar with a holiday, notes and resources)
''' is saved by cDalreliaProject.SaveProject and read back by LoadProject into a new project.
''' </summary>
Public Class ProjectFileTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own empty folder, so tests that reuse file names such as
    ''' Clinic.cdb or Shared.cdb never read one another's files.
    ''' </summary>
    Private ReadOnly mFolder As String

    Public Sub New()
        ' The "N" format gives the Guid as 32 hex digits with no dashes, which keeps the folder
        ' name a single plain path segment.
        mFolder = Path.Combine(Path.GetTempPath(), "ProjectFileTests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(mFolder)
        ' Runs in the constructor, so it happens before any test builds a project.
        TestScreen.SetScreenDpiWhenUnset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Deletes the folder with everything the test saved in it. An IOException, such as a file
        ' still held open, is swallowed so cleanup cannot fail the test; any other exception still
        ' propagates.
        Try
            Directory.Delete(mFolder, True)
        Catch ex As IOException
        End Try
    End Sub

#Region " Building a project in code "
    ''' <summary>
    ''' Makes a band that starts on the span's day for pStart and ties it to chart row pRow both
    ''' ways. It is added to the project's band list and the row's band list, and ResetLevels runs
    ''' last, once the band is in both lists.
    ''' </summary>
    Private Shared Function AddBand(pProject As cDalreliaProject, pName As String, pRow As Long, pStart As Date) As cBand
        Dim lRow As cChartRow = pProject.ChartRows(pRow)
        Dim lBand As New cBand(pName, pProject, pProject.Properties, pProject.ProjSpan.Day(pStart))
        lBand.ChartRow = lRow
        lBand.ID = 0
        pProject.Bands.Add(lBand)
        lRow.Bands.Add(lBand)
        lBand.ResetLevels()
        Return lBand
    End Function

    ''' <summary>
    ''' Makes a task from pStart to pFinish as days of the project span and registers it in three
    ''' places: the project's tasks, the band's chart-row tasks and the band itself. The task's row
    ''' is taken from the band, so the band must already be on a row, as AddBand ensures.
    ''' </summary>
    Private Shared Function AddTask(pProject As cDalreliaProject, pBand As cBand, pName As String, pStart As Date, pFinish As Date) As cTask
        Dim lTask As New cTask(pProject, 0, pName, pProject.ProjSpan.Day(pStart), pProject.ProjSpan.Day(pFinish), pProject.Properties)
        lTask.Band = pBand
        lTask.ChartRow = pBand.ChartRow
        pProject.Tasks.Add(lTask, False)
        pBand.ChartRow.Tasks.Add(lTask, False)
        pBand.TaskAdd(lTask, True)
        Return lTask
    End Function

    ''' <summary>
    ''' Builds the fixture that the round-trip tests compare against. It has a span from 5 Jan to 30
    ''' Jun 2026, one extra calendar, two bands, three tasks, two links, optionally two notes, two
    ''' resources and a second property class made the default. It also sets an update day and a few
    ''' flags.
    ''' </summary>
    Private Shared Function MakeProject(Optional pWithNotes As Boolean = True) As cDalreliaProject
        Dim lProject As New cDalreliaProject(#1/5/2026#, #6/30/2026#)
        lProject.Name = "Clinic Extension"

        ' The loaded project is expected to have two calendars, so the span already holds one
        ' before this one is added. The single holiday, 25 May 2026, is checked after loading.
        Dim lCalendar As New cCalendar(0, "Site Calendar", New colHolidays, New colNoWorkDays)
        lCalendar.Holidays.Add(New cHoliday(#5/25/2026#))
        lProject.ProjSpan.Calendars.Add(lCalendar)

        ' Design sits on row 1 and Build on row 3. Row 4 is used only by the chart note, and row 2
        ' stays empty.
        Dim lDesign As cBand = AddBand(lProject, "Design", 1, #1/12/2026#)
        Dim lBuild As cBand = AddBand(lProject, "Build", 3, #2/9/2026#)

        ' Survey ends Friday 23 Jan and Drawings starts Monday 26 Jan. Drawings ends Friday 6 Feb
        ' and Foundations starts Monday 9 Feb, the Build band's start.
        Dim lSurvey As cTask = AddTask(lProject, lDesign, "Survey", #1/12/2026#, #1/23/2026#)
        Dim lDrawings As cTask = AddTask(lProject, lDesign, "Drawings", #1/26/2026#, #2/6/2026#)
        Dim lFoundations As cTask = AddTask(lProject, lBuild, "Foundations", #2/9/2026#, #3/6/2026#)

        ' The result is a chain, Survey → Drawings → Foundations. Drawings therefore has exactly
        ' one predecessor and one successor, which the round-trip test asserts. The 480 lag is
        ' compared only as a number that must survive the file.
        lProject.Relationships.CreateRelationshipBetweenTasks(lSurvey, lDrawings, eRelationType.FinishToStart, 0)
        lProject.Relationships.CreateRelationshipBetweenTasks(lDrawings, lFoundations, eRelationType.StartToStart, 480)

        If pWithNotes Then
            ' No list is added to here: the constructors alone tie one note to the Survey task and
            ' the other to a day on row 4. The load test then expects both texts among the chart
            ' notes, with the survey note also listed once on the task.
            Dim lTaskNote As New cTextBox(lProject, lSurvey)
            lTaskNote.Text = "Check the boundary survey"
            Dim lChartNote As New cTextBox(lProject, lProject.ProjSpan.Day(#3/2/2026#), lProject.ChartRows(4), lProject.Properties)
            lChartNote.Text = "Permits due"
        End If

        ' Resources are compared by name after sorting, so their order in the file does not
        ' matter.
        Dim lCrew As New cResource(lProject)
        lCrew.Name = "Site Crew"
        lProject.Resources.Add(lCrew)
        Dim lCrane As New cResource(lProject)
        lCrane.Name = "Crane"
        lProject.Resources.Add(lCrane)

        ' The clone becomes the project's second property class and the default for new
        ' activities. The load test expects a collection count of 2 and checks that the default is
        ' found again by GUID.
        Dim lSiteClass As cProperties = lProject.Properties.Clone(lProject)
        lSiteClass.Name = "Site Work"
        lProject.PropertiesCollection.Add(lSiteClass)
        lProject.DefaultTaskProperties = lSiteClass

        ' The update day must be an actual day object of the span. The load test checks this with
        ' Assert.Same against the loaded span's day.
        lProject.ProjectUpdateDay = lProject.ProjSpan.Day(#2/2/2026#)
        lProject.AccountNumber = "CX-12"
        lProject.mDisplayCriticalPath = True
        lProject.sProjectRequireCheckoutCheckin = True
        Return lProject
    End Function
#End Region

    <Fact>
    Public Sub AProjectMadeInCodeLoadsBackFromItsFileEqual()
        Dim lSaved As cDalreliaProject = MakeProject()
        Dim lFile As String = Path.Combine(mFolder, "Clinic.cdb")

        ' The first save, with False, fixes mOpenedFileName. The second save, with True, goes to
        ' another name and must leave that field unchanged, as the next assert checks.
        Assert.True(lSaved.SaveProject(lFile, False))
        ' An autosave writes a copy and leaves the project's file as it is.
        Assert.True(lSaved.SaveProject(Path.Combine(mFolder, "Clinic__00.cdb"), True))
        Assert.Equal(lFile, lSaved.mOpenedFileName)
        Dim lLoaded As New cDalreliaProject
        ' LoadProject is called on the saved project but fills lLoaded, the project passed as
        ' target. Every later assert reads lLoaded and compares it with lSaved.
        Assert.True(lSaved.LoadProject(lFile, lLoaded))

        Assert.Equal(lSaved.Name, lLoaded.Name)
        Assert.Equal(lSaved.globalID, lLoaded.globalID)
        Assert.Equal(169, lLoaded.sLoadFileVersion.Build)
        Assert.Equal(lFile, lLoaded.mOpenedFileName)
        Assert.Equal("CX-12", lLoaded.AccountNumber)
        Assert.True(lLoaded.mDisplayCriticalPath)
        Assert.True(lLoaded.sProjectRequireCheckoutCheckin)

        'property classes: the project's own and the class of new activities
        Assert.Equal(2, lLoaded.PropertiesCollection.Count)
        Assert.Equal(lSaved.Properties.gID, lLoaded.Properties.gID)
        Assert.Equal("Site Work", lLoaded.DefaultTaskProperties.Name)
        ' Assert.Same shows that the loaded default class is the very object held in the
        ' collection under the saved GUID, not a separate copy.
        Assert.Same(lLoaded.PropertiesCollection.ItemGUIDof(lSaved.DefaultTaskProperties.gID), lLoaded.DefaultTaskProperties)

        'span of days and calendars
        Assert.Equal(#1/5/2026#, lLoaded.ProjSpan.FirstDay.DayDate)
        Assert.Equal(#6/30/2026#, lLoaded.ProjSpan.Lastday.DayDate)
        Assert.Equal(lSaved.ProjSpan.Count, lLoaded.ProjSpan.Count)
        Assert.Equal(2, lLoaded.ProjSpan.Calendars.Count)
        Dim lSite As cCalendar = lLoaded.ProjSpan.Calendars.CalendarList.Single(Function(c) c.Name = "Site Calendar")
        Assert.NotNull(lSite.Holidays(#5/25/2026#))
        Assert.Equal(#2/2/2026#, lLoaded.ProjectUpdateDay.DayDate)
        ' Day objects are shared, not duplicated: looking up 2 Feb in the loaded span returns the
        ' same instance as ProjectUpdateDay.
        Assert.Same(lLoaded.ProjSpan.Day(#2/2/2026#), lLoaded.ProjectUpdateDay)

        'bands on their rows
        Assert.Equal(2, lLoaded.Bands.Count)
        For Each lBand As cBand In lSaved.Bands.BandList
            Dim lLoadedBand As cBand = lLoaded.Bands.Item(lBand.globalID)
            Assert.NotNull(lLoadedBand)
            Assert.Equal(lBand.Name, lLoadedBand.Name)
            Assert.Equal(lBand.ChartRow.ID, lLoadedBand.ChartRow.ID)
            ' Besides having an equal row ID, the band must hold the loaded project's own row
            ' object.
            Assert.Same(lLoaded.ChartRows(lBand.ChartRow.ID), lLoadedBand.ChartRow)
            Assert.Equal(lBand.Tasks.Count, lLoadedBand.Tasks.Count)
        Next

        'activities in their bands, on days of the loaded span
        Assert.Equal(3, lLoaded.Tasks.Count)
        For Each lTask As cTask In lSaved.Tasks.TaskList
            Dim lLoadedTask As cTask = lLoaded.Tasks.ItemGUID(lTask.globalID)
            Assert.NotNull(lLoadedTask)
            Assert.Equal(lTask.Name, lLoadedTask.Name)
            Assert.Equal(lTask.StartDay.DayDate, lLoadedTask.StartDay.DayDate)
            Assert.Equal(lTask.FinishDay.DayDate, lLoadedTask.FinishDay.DayDate)
            ' Start days of loaded tasks must be instances from the loaded span, not copies
            ' carrying the same date.
            Assert.Same(lLoaded.ProjSpan.Day(lTask.StartDay.DayDate), lLoadedTask.StartDay)
            Assert.Equal(lTask.Band.globalID, lLoadedTask.Band.globalID)
            Assert.Same(lLoaded.Bands.Item(lTask.Band.globalID), lLoadedTask.Band)
        Next

        'links between the loaded activities
        Assert.Equal(2, lLoaded.Relationships.Count)
        For Each lLink As cRelationship In lSaved.Relationships.RelationsList
            Dim lLoadedLink As cRelationship = lLoaded.Relationships.ItemByGUID(lLink.globalID)
            Assert.NotNull(lLoadedLink)
            ' Links must point at the loaded task objects, which are found again by the GUIDs of
            ' the saved tasks.
            Assert.Same(lLoaded.Tasks.ItemGUID(lLink.Predecessor.globalID), lLoadedLink.Predecessor)
            Assert.Same(lLoaded.Tasks.ItemGUID(lLink.Successor.globalID), lLoadedLink.Successor)
            Assert.Equal(lLink.RelationShipType, lLoadedLink.RelationShipType)
            Assert.Equal(lLink.RelationshipLag, lLoadedLink.RelationshipLag)
        Next
        Dim lLoadedDrawings As cTask = lLoaded.Tasks.ItemWithName("Drawings")
        Assert.Equal(1, lLoadedDrawings.Predecessors.Count)
        Assert.Equal(1, lLoadedDrawings.Successors.Count)

        'notes: the chart note and the note of the survey, once each
        Dim lNotes As List(Of String) = lLoaded.ChartTextBoxes.TextBoxList.Select(Function(n) n.Text).OrderBy(Function(t) t).ToList()
        Assert.Equal(New List(Of String) From {"Check the boundary survey", "Permits due"}, lNotes)
        Dim lLoadedSurvey As cTask = lLoaded.Tasks.ItemWithName("Survey")
        ' Count 1 shows that the survey note is attached only once, even though it also appears in
        ' the chart note list.
        Assert.Equal(1, lLoadedSurvey.TaskNotes.Count)
        Assert.Equal("Check the boundary survey", lLoadedSurvey.TaskNotes.TextBoxList(0).Text)

        'resources
        Assert.Equal(New List(Of String) From {"Crane", "Site Crew"}, lLoaded.Resources.ResourceList.Select(Function(r) r.Name).OrderBy(Function(n) n).ToList())
    End Sub

    ''' <summary>
    ''' A second link between two activities that already have a link from the file keeps both.
    ''' </summary>
    <Fact>
    Public Sub ALinkAddedAfterLoadingKeepsTheLoadedLinkBetweenTheSameActivities()
        Dim lFile As String = Path.Combine(mFolder, "Clinic.cdb")
        Assert.True(MakeProject().SaveProject(lFile, False))
        Dim lLoaded As New cDalreliaProject
        Assert.True(lLoaded.LoadProject(lFile, lLoaded))
        Dim lSurvey As cTask = lLoaded.Tasks.ItemWithName("Survey")
        Dim lDrawings As cTask = lLoaded.Tasks.ItemWithName("Drawings")
        ' Single throws unless exactly one loaded link ends at Drawings, so this line also checks
        ' the loaded link set.
        Dim lLoadedLink As cRelationship = lLoaded.Relationships.RelationsList.Single(Function(l) l.Successor Is lDrawings)

        ' This link joins the same pair as the loaded finish-to-start link but has another type.
        ' The asserts require both links to be kept, both in the project and on the Drawings task.
        Dim lNewLink As cRelationship = lLoaded.Relationships.CreateRelationshipBetweenTasks(lSurvey, lDrawings, eRelationType.FinishToFinish, 0)

        Assert.Equal(3, lLoaded.Relationships.Count)
        Assert.Contains(lLoadedLink, lLoaded.Relationships.RelationsList)
        Assert.Contains(lNewLink, lLoaded.Relationships.RelationsList)
        Assert.Equal(2, lDrawings.TaskRelationships.RelationsList.Where(Function(l) l.Predecessor Is lSurvey).Count())
    End Sub

    <Fact>
    Public Sub ABandCheckedOutFromTheSharedFileIsCheckedOutInThatFile()
        Dim lFile As String = Path.Combine(mFolder, "Shared.cdb")
        Dim lUserProject As cDalreliaProject = MakeProject()
        Assert.True(lUserProject.SaveProject(lFile, False))
        Dim lDesign As cBand = lUserProject.Bands.ItemWithName("Design")
        ' The collection passed to the checkout holds only Design, so Build must stay checked in.
        Dim lChosen As New colBands(lUserProject)
        lChosen.Add(lDesign)
        Dim lUser As New cUserForProject
        lUser.Name = "Planner"

        Dim lShared As New cDalreliaProject
        ' The third argument makes the loaded band's chart row the shared project's
        ' mChartStartRow, as the next assert checks.
        Assert.True(lUserProject.LoadProject(lFile, lShared, lDesign))
        Assert.Same(lShared.Bands.Item(lDesign.globalID).ChartRow, lShared.mChartStartRow)
        ' No SaveProject follows, yet the reread file shows Design checked out. The checkout
        ' therefore writes into the file itself.
        lShared.CheckOutProjectForUser(lUserProject, lUser, lChosen)

        Dim lReread As New cDalreliaProject
        Assert.True(lUserProject.LoadProject(lFile, lReread))
        Assert.True(lReread.Bands.Item(lDesign.globalID).CheckedOut)
        Assert.False(lReread.Bands.ItemWithName("Build").CheckedOut)
    End Sub

    <Fact>
    Public Sub ABandRenamedByTheUserIsRenamedInTheSharedFileAtCheckIn()
        Dim lFile As String = Path.Combine(mFolder, "Shared.cdb")
        Dim lUserProject As cDalreliaProject = MakeProject(pWithNotes:=False)
        Assert.True(lUserProject.SaveProject(lFile, False))
        Dim lDesign As cBand = lUserProject.Bands.ItemWithName("Design")
        ' The rename happens after the save, so the file still holds "Design"; lShared is loaded
        ' with that old name.
        lDesign.Name = "Design Phase"
        Dim lUser As New cUserForProject
        lUser.Name = "Planner"

        Dim lShared As New cDalreliaProject
        Assert.True(lUserProject.LoadProject(lFile, lShared))
        ' Check-in carries the user's new band name into the file. The reread then checks that
        ' counts of bands, tasks and links are unchanged.
        lShared.CheckInProjectForUser(lUser, lUserProject)

        Dim lReread As New cDalreliaProject
        Assert.True(lUserProject.LoadProject(lFile, lReread))
        Assert.Equal("Design Phase", lReread.Bands.Item(lDesign.globalID).Name)
        Assert.Equal(2, lReread.Bands.Count)
        Assert.Equal(3, lReread.Tasks.Count)
        Assert.Equal(2, lReread.Relationships.Count)
    End Sub

    <Fact>
    Public Sub TheSavedFileOpensAsTheShadowOfTheProjectBoundToIt()
        Dim lFile As String = Path.Combine(mFolder, "Baseline.cdb")
        Dim lProject As cDalreliaProject = MakeProject()
        Assert.True(lProject.SaveProject(lFile, False))

        ' The shadow is read from the same file the project was just saved to, so every shadow
        ' task has a matching task in the master by GUID.
        Assert.True(lProject.LoadShadowProject(lFile))

        Dim lShadow As cDalreliaProject = lProject.mShadowProject
        Assert.NotNull(lShadow)
        Assert.True(lShadow.mIAMShadowProject)
        Assert.Same(lProject, lShadow.mMasterProject)
        Assert.Equal(lProject.Tasks.Count, lShadow.Tasks.Count)
        For Each lShadowTask As cTask In lShadow.Tasks.TaskList
            Dim lTask As cTask = lProject.Tasks.ItemGUID(lShadowTask.globalID)
            ' Shadow tasks report the master as their project and share the master's day and row
            ' objects. Comparisons between the shadow and the master therefore work on identical
            ' instances.
            Assert.Same(lProject, lShadowTask.Project)
            Assert.Same(lTask.StartDay, lShadowTask.StartDay)
            Assert.Same(lTask.ChartRow, lShadowTask.ChartRow)
        Next

        ' After closing, the master no longer holds a shadow.
        lProject.CloseShadowProject()
        Assert.Null(lProject.mShadowProject)
    End Sub

    ''' <summary>
    ''' A marker line drawn in a class that was later deleted opens in the shadow project with
    ''' the first class of the shadow, as it does when the file is opened as the project.
    ''' </summary>
    <Fact>
    Public Sub AMarkerLineOfADeletedClassOpensInTheShadowProject()
        Dim lFile As String = Path.Combine(mFolder, "Baseline.cdb")
        Dim lProject As cDalreliaProject = MakeProject(pWithNotes:=False)
        Dim lSiteClass As cProperties = lProject.DefaultTaskProperties
        ' The marker line uses the Site Work class. The default is moved back to the project's own
        ' class before Site Work is removed, so the saved file has a marker line whose class is no
        ' longer in the collection.
        lProject.MarkerLines.Add(New cMarkerLine(lProject, lSiteClass, lProject.ProjSpan.Day(#3/2/2026#)))
        lProject.DefaultTaskProperties = lProject.Properties
        lProject.PropertiesCollection.Remove(lSiteClass)
        Assert.True(lProject.SaveProject(lFile, False))

        Assert.True(lProject.LoadShadowProject(lFile))

        Dim lShadowLine As cMarkerLine = lProject.mShadowProject.MarkerLines.MarkerLineList.Single()
        ' When its class is missing, the marker line falls back to the shadow's first property
        ' set.
        Assert.Same(lProject.mShadowProject.PropertiesCollection.FirstPropertySet, lShadowLine.Properties)
        lProject.CloseShadowProject()
    End Sub

    <Fact>
    Public Sub TheDayNumberOfADateCountsFromTheProjectStartWithoutADayZero()
        Dim lProject As cDalreliaProject = MakeProject()
        ' Day numbers count from 12 Jan. 14 Jan is day 3, and the time of day is ignored. There is
        ' no day 0: 11 Jan is -1, and 5 Jan, seven days before the start, is -7.
        lProject.ProjectStartDay = lProject.ProjSpan.Day(#1/12/2026#)

        Assert.Equal(1, lProject(#1/12/2026#))
        Assert.Equal(3, lProject(#1/14/2026 3:30:00 PM#))
        Assert.Equal(-1, lProject(#1/11/2026#))
        Assert.Equal(-7, lProject(#1/5/2026#))
        ' Dates before the span, such as 31 Dec 2025 and Date.MinValue, give 0.
        Assert.Equal(0, lProject(#12/31/2025#))
        Assert.Equal(0, lProject(Date.MinValue))
    End Sub

    ''' <summary>
    ''' A band asked for by its outline number, as an outline import groups activities, is made
    ''' once, under the band of the outline above it, and each band keeps its own outline.
    ''' </summary>
    <Fact>
    Public Sub ABandAskedForByOutlineIsMadeOnceUnderTheBandOfItsParentOutline()
        Dim lProject As cDalreliaProject = MakeProject(pWithNotes:=False)

        ' Asking for 4.1 also creates its parent band for outline 4. Asking for 4.2 then reuses
        ' that parent instead of making another.
        Dim lFirst As cBand = lProject.Bands.GetBandForOutlineLevel("4.1")
        Dim lSecond As cBand = lProject.Bands.GetBandForOutlineLevel("4.2")

        ' A repeated request for the same outline returns the existing band.
        Assert.Same(lFirst, lProject.Bands.GetBandForOutlineLevel("4.1"))
        Assert.Equal("Band 4.1", lFirst.Name)
        Assert.Equal("Band 4", lFirst.ParentBand.Name)
        Assert.Same(lFirst.ParentBand, lSecond.ParentBand)
        Assert.Equal(2, lFirst.ParentBand.SubBands.Count)
        ' The project started with two bands, and its list grows by only one across the parent and
        ' its two sub-bands.
        Assert.Equal(3, lProject.Bands.Count)
        Assert.Equal("4.1", lFirst.Outline.OutlineNumberString)
        Assert.Equal("4.2", lSecond.Outline.OutlineNumberString)
        Assert.Equal("4", lFirst.ParentBand.Outline.OutlineNumberString)
    End Sub

    ''' <summary>
    ''' A resource category copied into another project takes copies of its subcategories, so a
    ''' subcategory added to the copy stays out of the original.
    ''' </summary>
    <Fact>
    Public Sub ASubcategoryAddedToACopiedResourceCategoryStaysOutOfTheOriginal()
        Dim lProject As cDalreliaProject = MakeProject(pWithNotes:=False)
        Dim lTrades As New cResourceCategory(lProject)
        lTrades.Name = "Trades"
        lProject.ResourceCategories.Add(lTrades)
        Dim lCarpentry As New cResourceCategory(lProject)
        lCarpentry.Name = "Carpentry"
        lTrades.Add(lCarpentry)
        Dim lOther As cDalreliaProject = MakeProject(pWithNotes:=False)

        ' The clone belongs to lOther and receives copies of the subcategories. After a new
        ' subcategory is added, the copy has two, while the original's list still names only
        ' Carpentry.
        Dim lCopy As cResourceCategory = lTrades.Clone(lOther)
        lCopy.Add(New cResourceCategory(lOther))

        Assert.Equal(2, lCopy.CategoryCount)
        Assert.Equal(New String() {"Carpentry"}, lTrades.Categories.CategoryList.Select(Function(c) c.Name).ToArray())
    End Sub

    ''' <summary>
    ''' The user's default holidays, as the holiday list saves them to Holidays.chf, are read into a
    ''' calendar of the project.
    ''' </summary>
    <Fact>
    Public Sub TheUsersDefaultHolidaysFileIsReadIntoACalendar()
        Dim lDefaults As New colHolidays
        lDefaults.Add(New cHoliday(#12/25/2026#))
        ' The path is built under the user's Documents folder, so the test touches a real user
        ' file and must restore it afterwards.
        Dim lFile As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" &
            Dalrelia.My.MySettingsProperty.Settings.DalreliaProjectDefaultDirectory & "\Holidays.chf"
        ' The user's existing file is kept in memory first. Nothing is kept when no file exists,
        ' and the Finally block then deletes the file the test wrote.
        Dim lKept As Byte() = If(File.Exists(lFile), File.ReadAllBytes(lFile), Nothing)
        Try
            ' SaveHolidaysToFile returns the path it wrote, and that path must equal the one built
            ' above.
            Assert.Equal(lFile, lDefaults.SaveHolidaysToFile())
            Dim lProject As cDalreliaProject = MakeProject()

            ' After the load, the holiday from the file must appear in Site Calendar, the calendar
            ' MakeProject added.
            lProject.ProjSpan.LoadUserDefaultHolidays(2)

            Dim lSite As cCalendar = lProject.ProjSpan.Calendars.CalendarList.Single(Function(c) c.Name = "Site Calendar")
            Assert.NotNull(lSite.Holidays(#12/25/2026#))
        Finally
            If lKept Is Nothing Then File.Delete(lFile) Else File.WriteAllBytes(lFile, lKept)
        End Try
    End Sub

End Class
