Imports System.Xml
Imports Dalrelia.My

''' <summary>
''' The XML imports and exports: a project built in code is written as MS Project 2007 XML and as
''' Primavera P6 6.2 and 7 XML, and the matching import reads each file back into a new project
''' with the same activities, links (types and lags) and holiday; a P3 XML file of rows is
''' imported into bands by code; and each importer meets a bad record. Imports end in message
''' boxes, which a timer answers with OK as a user would.
''' </summary>
Public Class XmlImportExportTests
    Implements IDisposable

    ''' <summary>
    ''' Temporary folder for the files this test writes. Its name carries a fresh GUID, and xUnit
    ''' builds a new instance of the class for each test, so two tests never share files.
    ''' </summary>
    Private ReadOnly mFolder As String
    ''' <summary>
    ''' Texts of the boxes that AnswerMessageBoxes clicked, in the order it met them. Tests search
    ''' this list for an import's error box or for its closing summary.
    ''' </summary>
    Private ReadOnly mMessages As New List(Of String)
    ''' <summary>
    ''' The setting's value from before this test ran. Dispose writes it back, so the change made in
    ''' the constructor does not outlast the test.
    ''' </summary>
    Private ReadOnly mP3LinkLagDurationUnits As Integer

    ''' <summary>
    ''' The steps run in this order: the folder comes first, then the screen DPI, then the P3 lag
    ''' setting, and the main window last. The DPI has to be set before frmMain or any project is
    ''' built, because the classes size everything from it.
    ''' </summary>
    Public Sub New()
        ' The "N" format gives 32 hex digits with no hyphens, so the folder name holds only
        ' letters, digits and one hyphen.
        mFolder = Path.Combine(Path.GetTempPath(), "XmlImportExportTests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(mFolder)
        TestScreen.SetScreenDpiWhenUnset()
        ' The P3 import reads its lag units from the settings; P3 lags here are in days.
        mP3LinkLagDurationUnits = MySettingsProperty.Settings.P3LinkLagDurationUnits
        MySettingsProperty.Settings.P3LinkLagDurationUnits = 0
        ' Imports open their chart in MainModule.ofMain, so a main window must exist even though
        ' most tests never show it.
        MainModule.ofMain = New frmMain
    End Sub

    ''' <summary>
    ''' Cleanup undoes what the constructor and the imports changed in shared state. That state is
    ''' the forms, MainModule's two fields, and the setting. The next test then starts with no
    ''' window, no current project and the user's lag units.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The main window was never shown, so it and the charts the imports opened in it are not in OpenForms.
        MainModule.ofMain.Dispose()
        ' The list is copied first because disposing a form takes it out of OpenForms, which would
        ' break a live enumeration. Dialogs a test left open are disposed here too.
        For Each lForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            lForm.Dispose()
        Next
        ' MainModule's fields are shared by every test in the process. Clearing them stops the
        ' next test's RunImport from comparing against a project made here.
        MainModule.ofMain = Nothing
        MainModule.CasProj = Nothing
        MySettingsProperty.Settings.P3LinkLagDurationUnits = mP3LinkLagDurationUnits
        ' A file still held open makes Directory.Delete throw IOException. The folder is then left
        ' in the temp directory rather than failing a test that already passed.
        Try
            Directory.Delete(mFolder, True)
        Catch ex As IOException
        End Try
    End Sub

#Region " Building a project in code "
    ''' <summary>
    ''' Makes a band that starts on the project day of pStart and puts it in chart row pRow. The
    ''' band is linked both ways, since the band points at its row and the row lists the band, and
    ''' it is also added to the project's band list. ResetLevels runs only after the band sits in
    ''' its row.
    ''' </summary>
    Private Shared Function AddBand(pProject As cDalreliaProject, pName As String, pRow As Long, pStart As Date) As cBand
        Dim lRow As cChartRow = pProject.ChartRows(pRow)
        ' ProjSpan.Day turns a calendar date into the project's day object. Bands and tasks are
        ' built from these day objects, not from dates.
        Dim lBand As New cBand(pName, pProject, pProject.Properties, pProject.ProjSpan.Day(pStart))
        lBand.ChartRow = lRow
        lBand.ID = 0
        pProject.Bands.Add(lBand)
        lRow.Bands.Add(lBand)
        lBand.ResetLevels()
        Return lBand
    End Function

    ''' <summary>
    ''' Makes an activity from the day of pStart to the day of pFinish and places it in pBand and
    ''' pBand's chart row. It is added to the project, row and band lists, in that order. The
    ''' activity ID is "A" followed by the first three letters of the name, so "Survey" gives
    ''' "ASur", which the P6 6.2 test reads back. A name shorter than three characters makes
    ''' Substring throw.
    ''' </summary>
    Private Shared Function AddTask(pProject As cDalreliaProject, pBand As cBand, pName As String, pStart As Date, pFinish As Date) As cTask
        Dim lTask As New cTask(pProject, 0, pName, pProject.ProjSpan.Day(pStart), pProject.ProjSpan.Day(pFinish), pProject.Properties)
        lTask.ActivityID = "A" & pName.Substring(0, 3)
        lTask.Band = pBand
        lTask.ChartRow = pBand.ChartRow
        pProject.Tasks.Add(lTask, False)
        pBand.ChartRow.Tasks.Add(lTask, False)
        pBand.TaskAdd(lTask, True)
        Return lTask
    End Function

    ''' <summary>
    ''' Two bands, four activities, three links (one with a one-day lag, one start-to-start), a
    ''' holiday on the first calendar and a resource.
    ''' </summary>
    Private Shared Function MakeProject() As cDalreliaProject
        ' The project span must cover every band and task date used below, because ProjSpan.Day
        ' looks each of them up inside it.
        Dim lProject As New cDalreliaProject(#1/5/2026#, #6/30/2026#)
        lProject.Name = "Clinic Extension"
        ' The holiday is a Monday in the middle of Foundations. Each round-trip test checks that
        ' it comes back on the first calendar.
        lProject.ProjSpan.Calendars.FirstCalendar.Holidays.Add(New cHoliday(#2/16/2026#))

        ' Design sits in row 1 and Build in row 3. The MS Project import later rebuilds them from
        ' their summary tasks.
        Dim lDesign As cBand = AddBand(lProject, "Design", 1, #1/12/2026#)
        Dim lBuild As cBand = AddBand(lProject, "Build", 3, #2/9/2026#)

        ' Survey and Drawings each run Monday to Friday over two weeks. Foundations starts on the
        ' Tuesday after Drawings ends, because the Monday between is taken by the 480-minute lag.
        Dim lSurvey As cTask = AddTask(lProject, lDesign, "Survey", #1/12/2026#, #1/23/2026#)
        Dim lDrawings As cTask = AddTask(lProject, lDesign, "Drawings", #1/26/2026#, #2/6/2026#)
        Dim lFoundations As cTask = AddTask(lProject, lBuild, "Foundations", #2/10/2026#, #3/6/2026#)
        Dim lFrame As cTask = AddTask(lProject, lBuild, "Frame", #3/9/2026#, #3/20/2026#)

        ' Lags are in minutes. 480 is one 8-hour work day, matching the MinutesPerDay of 480 that
        ' the last test finds in the export. LinkList shows these three links as "Survey>Drawings
        ' FinishToStart 0", "Drawings>Foundations FinishToStart 480" and "Foundations>Frame
        ' StartToStart 0".
        lProject.Relationships.CreateRelationshipBetweenTasks(lSurvey, lDrawings, eRelationType.FinishToStart, 0)
        lProject.Relationships.CreateRelationshipBetweenTasks(lDrawings, lFoundations, eRelationType.FinishToStart, 480)
        lProject.Relationships.CreateRelationshipBetweenTasks(lFoundations, lFrame, eRelationType.StartToStart, 0)

        ' The resource goes into both the project's list and its category's list. An import
        ' without the category must still give Crew a category of its own.
        Dim lTrades As New cResourceCategory(lProject)
        lTrades.Name = "Trades"
        lProject.ResourceCategories.Add(lTrades)
        Dim lCrew As New cResource(lProject)
        lCrew.Name = "Crew"
        lCrew.Category = lTrades
        lProject.Resources.Add(lCrew, 1, "")
        lTrades.Resources.Add(lCrew, 1, "")
        Return lProject
    End Function
#End Region

#Region " Comparing "
    ''' <summary>
    ''' The imported project has the saved project's activities (by name, with their first and
    ''' last days) and its links (by the names at both ends, with type and lag in minutes).
    ''' </summary>
    Private Shared Sub AssertSameActivitiesAndLinks(pSaved As cDalreliaProject, pImported As cDalreliaProject)
        ' The counts are compared first. After that, Single finds each saved name exactly once,
        ' and it throws if an import dropped a name or wrote it twice.
        Assert.Equal(pSaved.Tasks.Count, pImported.Tasks.Count)
        For Each lTask As cTask In pSaved.Tasks.TaskList
            Dim lImported As cTask = pImported.Tasks.TaskList.Single(Function(t) t.Name = lTask.Name)
            Assert.Equal(lTask.StartDay.DayDate, lImported.StartDay.DayDate)
            Assert.Equal(lTask.FinishDay.DayDate, lImported.FinishDay.DayDate)
        Next
        ' Both lists are sorted strings, so the order in which an importer created its links does
        ' not matter. A missing, extra or changed link, or a changed lag, still fails the test.
        Assert.Equal(LinkList(pSaved), LinkList(pImported))
    End Sub

    ''' <summary>
    ''' Each link becomes "Predecessor&gt;Successor Type Lag", for example "Drawings&gt;Foundations
    ''' FinishToStart 480". The lag is in minutes. The list is sorted so that two projects can be
    ''' compared by sequence.
    ''' </summary>
    Private Shared Function LinkList(pProject As cDalreliaProject) As List(Of String)
        Return pProject.Relationships.RelationsList.
            Select(Function(l) l.Predecessor.Name & ">" & l.Successor.Name & " " & l.RelationShipType.ToString & " " & l.RelationshipLag).
            OrderBy(Function(s) s).ToList()
    End Function
#End Region

#Region " Running an import "
    ''' <summary>
    ''' Runs pImport while a timer answers every message box with OK, keeping the texts of the
    ''' boxes it answered. Returns the project the import made, or Nothing.
    ''' </summary>
    Private Function RunImport(pImport As Action) As cDalreliaProject
        ' An import that gives up before making a project leaves CasProj as it was. Comparing by
        ' reference against the value kept here is how a failed import shows up as Nothing.
        Dim lBefore As cDalreliaProject = MainModule.CasProj
        ' A Windows Forms timer ticks on this thread's message loop, and a modal message box runs
        ' its own loop. Ticks therefore still fire while pImport is blocked inside a box, and
        ' clicking OK lets the import go on.
        Using lTimer As New System.Windows.Forms.Timer()
            lTimer.Interval = 100
            AddHandler lTimer.Tick, Sub() AnswerMessageBoxes()
            lTimer.Start()
            pImport()
            lTimer.Stop()
        End Using
        ' Messages queued during the import, such as the closing of the boxes just answered, are
        ' handled before the current project is read.
        Application.DoEvents()
        If MainModule.CasProj Is lBefore Then Return Nothing
        Return MainModule.CasProj
    End Function

    ''' <summary>
    ''' On each tick, every visible form except the main window and the charts gets its first button
    ''' whose text, without the mnemonic ampersand, is OK clicked once. The box's text is recorded
    ''' just before the click.
    ''' </summary>
    Private Sub AnswerMessageBoxes()
        For Each lForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ' The main window and the charts are left alone, so only the boxes and dialogs an
            ' import raises get answered.
            If Not lForm.Visible OrElse TypeOf lForm Is frmMain OrElse TypeOf lForm Is frmChart Then Continue For
            For Each lControl As Control In lForm.Controls
                ' Replace drops the ampersand, so a button captioned "&OK" also matches.
                If TypeOf lControl Is Button AndAlso lControl.Text.Replace("&", "") = "OK" Then
                    ' The text is read before the click, while the box's fields still hold its
                    ' message.
                    mMessages.Add(MessageText(lForm))
                    CType(lControl, Button).PerformClick()
                    ' Only one button is pressed per form on each tick.
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' The text a message box shows: the longest string field of its form.
    ''' </summary>
    Private Shared Function MessageText(pForm As Form) As String
        ' The form's caption is the fallback. Any private string field longer than the caption
        ' replaces it, and the longest such field wins. On ties the field met first is kept, and
        ' fields holding Nothing are skipped.
        Dim lText As String = pForm.Text
        For Each lField As Reflection.FieldInfo In pForm.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If lField.FieldType Is GetType(String) Then
                Dim lValue As String = CStr(lField.GetValue(pForm))
                If lValue IsNot Nothing AndAlso lValue.Length > lText.Length Then lText = lValue
            End If
        Next
        Return lText
    End Function

    ''' <summary>
    ''' A P3 map with the P3 column names, the complete ACT as activity ID and no grouping, whatever
    ''' an earlier test left in the settings the map loads from.
    ''' </summary>
    Private Shared Function NewP3Map() As cP3ImportMap
        ' Every field the P3 import reads is set here, so no value loaded from the settings leaks
        ' in from an earlier test. Empty code names mean no activity codes are read until a test
        ' names one, as the grouping test does with AREA.
        Dim lMap As New cP3ImportMap
        With lMap
            .ActivityIDName = "ACT"
            .ActivityDescriptionName = "TITLE"
            .OriginalDurationName = "OD"
            .RemainingDurationName = "RD"
            .EarlyStartName = "ES"
            .EarlyFinishName = "EF"
            .ActualStartName = "AS"
            .ActualFinishName = "AF"
            .Code1Name = ""
            .Code2Name = ""
            .Code3Name = ""
            .Code4Name = ""
            .Code5Name = ""
            .Code6Name = ""
            .UseActivityIDSubFields = False
            .ActivityIDFromField = eP3ActivityIDFromField.CompleteField
            .GroupByDescription = False
            .GroupLevel1 = eP3GroupItem.NotSelected
            .GroupLevel2 = eP3GroupItem.NotSelected
            .GroupLevel3 = eP3GroupItem.NotSelected
            .GroupLevel4 = eP3GroupItem.NotSelected
            .GroupLevel5 = eP3GroupItem.NotSelected
            .GroupLevel6 = eP3GroupItem.NotSelected
            ' Successor records are "Row" elements like the activities. ACT is the predecessor,
            ' SUC the successor, REL the type and LAG the lag. This matches the rows the P3 tests
            ' write.
            .P3SuccessorRecordName = "Row"
            .P3SuccessorPredecessorActivityIDName = "ACT"
            .P3SuccessorActivityIDName = "SUC"
            .P3SuccessorRelationTypeName = "REL"
            .P3SuccessorRelationLagDaysName = "LAG"
            .P3SuccessorIncludeRelationships = True
            ' The successors are read from the same file as the activities, so each P3 test needs
            ' only one file.
            .P3SuccessorsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
            .P3CodeIncludeActivityCodes = False
        End With
        Return lMap
    End Function

    ''' <summary>
    ''' Writes pName in the test folder through pWrite and returns the full path. Passing true to
    ''' WriteStartDocument marks the declaration standalone="yes". WriteEndDocument closes any
    ''' element pWrite left open.
    ''' </summary>
    Private Function WriteFile(pName As String, pWrite As Action(Of XmlTextWriter)) As String
        Dim lFile As String = Path.Combine(mFolder, pName)
        Using lStream As FileStream = File.Create(lFile)
            Dim lWriter As New XmlTextWriter(lStream, System.Text.Encoding.UTF8)
            lWriter.Formatting = Formatting.Indented
            lWriter.WriteStartDocument(True)
            pWrite(lWriter)
            lWriter.WriteEndDocument()
            ' The writer is never closed. Flush is what pushes its buffered text into the stream
            ' before Using closes the file.
            lWriter.Flush()
        End Using
        Return lFile
    End Function
#End Region

    <Fact>
    Public Sub AnMSProjectExportImportsBackWithTheSameActivitiesLinksAndHoliday()
        Dim lSaved As cDalreliaProject = MakeProject()
        Dim lFile As String = WriteFile("Clinic.xml", Sub(w) moduleXML.WriteDalreliaProjectAsXML(lSaved, w))

        ' The file is read back as plain XML, so the export is checked apart from the import that
        ' follows.
        Dim lRoot As XElement = XDocument.Load(lFile).Root
        Dim lNs As XNamespace = "http://schemas.microsoft.com/project"
        Assert.Equal(lNs + "Project", lRoot.Name)
        Dim lFoundations As XElement = lRoot.Descendants(lNs + "Task").Single(Function(t) t.Element(lNs + "Name").Value = "Foundations")
        Assert.NotNull(lFoundations.Element(lNs + "ID"))
        ' For a task whose UID is 7, the WBS must end in ".7".
        Assert.EndsWith("." & lFoundations.Element(lNs + "UID").Value, lFoundations.Element(lNs + "WBS").Value)
        ' The MS Project schema fixes the order of a task's elements and allows no others.
        Dim lTaskOrder As String() = {"UID", "ID", "Name", "Type", "IsNull", "WBS", "OutlineNumber", "OutlineLevel", "Start", "Finish",
            "Duration", "DurationFormat", "Estimated", "Milestone", "Summary", "Critical", "FixedCostAccrual", "PercentComplete",
            "RegularWork", "RemainingDuration", "ConstraintType", "CalendarUID", "ConstraintDate", "PredecessorLink"}
        ' Where keeps the schema's order but only the names the export wrote. An element outside
        ' the list, or one out of order, makes the two sequences differ.
        Dim lWritten As List(Of String) = lFoundations.Elements().Select(Function(e) e.Name.LocalName).ToList()
        Assert.Equal(lTaskOrder.Where(Function(n) lWritten.Contains(n)), lWritten)

        Dim lMap As New cMSP07ImportMap
        ' With WBS bands on, each band's summary task becomes a band again and its activities go
        ' into it.
        lMap.UseWbsForActivityBands = True
        lMap.PredecessorIncludeRelationships = True
        Dim lStatus As New frmImportStatus
        ' lStatus is passed in so that its error box can be checked after the import.
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleMSProject2007.OpenMSP07XMLFile(lFile, lMap, lStatus))

        Assert.NotNull(lImported)
        Assert.Equal("Clinic Extension", lImported.Name)
        AssertSameActivitiesAndLinks(lSaved, lImported)
        Assert.NotNull(lImported.ProjSpan.Calendars.FirstCalendar.Holidays(#2/16/2026#))
        ' The summary tasks of the two bands come back as bands holding their activities.
        Dim lFrame As cTask = lImported.Tasks.TaskList.Single(Function(t) t.Name = "Frame")
        Assert.Equal("Build", lFrame.Band.Name)
        ' A clean round trip writes nothing containing "Error" to the status box.
        Assert.DoesNotContain("Error", lStatus.txtErrorMsg.Text)
        ' The new project has no resource category yet: the resource gets one.
        Assert.Same(lImported.ResourceCategories.FirstCategory, lImported.Resources.ItemWithResourceName("Crew").Category)
    End Sub

    <Fact>
    Public Sub AnMSProjectFileReadIntoTheFirstBandSkipsItsSummaryTasks()
        Dim lSaved As cDalreliaProject = MakeProject()
        Dim lFile As String = WriteFile("Clinic.xml", Sub(w) moduleXML.WriteDalreliaProjectAsXML(lSaved, w))

        Dim lMap As New cMSP07ImportMap
        ' With WBS bands off, every activity goes into the first band. The summary tasks written
        ' for Design and Build must not come back as activities.
        lMap.UseWbsForActivityBands = False
        lMap.PredecessorIncludeRelationships = True
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleMSProject2007.OpenMSP07XMLFile(lFile, lMap, New frmImportStatus))

        ' The summary task of the second band follows an activity: it adds no copy of it.
        AssertSameActivitiesAndLinks(lSaved, lImported)
        ' Together with the task count checked in AssertSameActivitiesAndLinks, this proves that
        ' neither summary task became an activity.
        Assert.True(lImported.Tasks.TaskList.All(Function(t) t.Band Is lImported.Bands.FirstBand))
    End Sub

    <Fact>
    Public Sub FileExportOfTheMainMenuHoldsTheItemsOfTheChartInFront()
        Dim lMain As frmMain = MainModule.ofMain
        ' Unlike the other tests, this one shows the main window so that its new charts open as
        ' its children. Dispose still disposes it.
        lMain.Show()
        lMain.CreateNewProject(#3/2/2026#, #6/30/2026#)
        ' DoEvents lets the new chart become the active child before ActiveMdiChild is read.
        Application.DoEvents()
        Dim lFirst As frmChart = CType(lMain.ActiveMdiChild, frmChart)
        lMain.CreateNewProject(#3/2/2026#, #6/30/2026#)
        Application.DoEvents()
        Dim lSecond As frmChart = CType(lMain.ActiveMdiChild, frmChart)

        ' The items are compared by reference. The export entry must be the second chart's own
        ' menu item, not one left over from the first chart.
        Dim lItems As List(Of ToolStripItem) = lMain.mnuFileExport.DropDownItems.Cast(Of ToolStripItem)().ToList()
        Assert.Contains(lSecond.mnuFileExportMSP2007XML, lItems)
        Assert.DoesNotContain(lFirst.mnuFileExportMSP2007XML, lItems)
    End Sub

    <Fact>
    Public Sub AP6v62ExportImportsBackThroughTheWbsWithTheSameActivitiesLinksAndHoliday()
        Dim lSaved As cDalreliaProject = MakeProject()
        ' The third argument is the namespace the export writes. The same writer serves both P6
        ' versions, and only this namespace differs.
        Dim lFile As String = WriteFile("Clinic62.xml", Sub(w) moduleP6Export.WriteDalreliaProjectAsP6XML(lSaved, w, "http://schemas.primavera.com/2008/API/6.2/prmbo"))

        Dim lMap As New cP6v2ImportMap
        lMap.UseWbsForActivityBands = True
        lMap.P6SuccessorIncludeRelationships = True
        ' Relationships are read from the same file as the activities, and activity codes are not
        ' read.
        lMap.P6SuccessorsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
        lMap.P6CodeIncludeActivityCodes = False
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleP6.OpenP6v2XMLFile(lFile, lMap))

        Assert.NotNull(lImported)
        Assert.Equal("Clinic Extension", lImported.Name)
        AssertSameActivitiesAndLinks(lSaved, lImported)
        ' The activity ID survives the round trip unchanged, as AddTask built it.
        Assert.Equal("ASur", lImported.Tasks.TaskList.Single(Function(t) t.Name = "Survey").ActivityID)
        Assert.Equal("Build", lImported.Tasks.TaskList.Single(Function(t) t.Name = "Frame").Band.Name)
        Assert.NotNull(lImported.ProjSpan.Calendars.FirstCalendar.Holidays(#2/16/2026#))
    End Sub

    <Fact>
    Public Sub AP6v7ExportImportsBackThroughTheWbsWithTheSameActivitiesLinksAndHoliday()
        Dim lSaved As cDalreliaProject = MakeProject()
        Dim lFile As String = WriteFile("Clinic7.xml", Sub(w) moduleP6Export.WriteDalreliaProjectAsP6XML(lSaved, w, "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects"))
        Dim lNs As XNamespace = "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects"
        ' In this version's namespace the export writes relationship types as words. Foundations
        ' to Frame must appear as "Start to Start".
        Assert.Contains(XDocument.Load(lFile).Descendants(lNs + "Type"), Function(t) t.Value = "Start to Start")

        Dim lMap As New cP6v7ImportMap
        lMap.UseWbsForActivityBands = True
        lMap.P6SuccessorIncludeRelationships = True
        lMap.P6SuccessorsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
        lMap.P6CodeIncludeActivityCodes = False
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleP6.OpenP6v7XMLFile(lFile, lMap))

        Assert.NotNull(lImported)
        Assert.Equal("Clinic Extension", lImported.Name)
        AssertSameActivitiesAndLinks(lSaved, lImported)
        Assert.Equal("Build", lImported.Tasks.TaskList.Single(Function(t) t.Name = "Frame").Band.Name)
        Assert.NotNull(lImported.ProjSpan.Calendars.FirstCalendar.Holidays(#2/16/2026#))
    End Sub

    ''' <summary>
    ''' The grouping dialog of a P6 7 map shows that map's code names and description choice.
    ''' </summary>
    <Fact>
    Public Sub TheP6v7GroupingDialogShowsTheCodeNamesOfItsOwnMap()
        Dim lMap As New cP6v7ImportMap
        lMap.Code1Name = "AREA"
        lMap.GroupByDescription = True
        Dim lForm As New frmImportP6MapGrouping(lMap)
        ' The dialog is disposed in Finally so that a failed assertion does not leave it open for
        ' the next test.
        Try
            lForm.Show()
            Application.DoEvents()
            ' The box shows the code name set on this map, not one loaded from the settings.
            Assert.Equal("AREA", lForm.txtCode1.Text)
            Assert.True(lForm.chkUseDescriptionField.Checked)
        Finally
            lForm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The grouping dialog opened on a P6 6.2 or a P6 7 map saved with four activity ID sub-fields,
    ''' and the P3 map dialog opened on such a P3 map, show the four-sub-field box ticked, as the
    ''' enabled fourth range says.
    ''' </summary>
    <Fact>
    Public Sub AMapSavedWithFourActivityIDSubFieldsOpensWithTheFourSubFieldBoxTicked()
        ' All three maps are set the same way: sub-fields in use, with grouping by sub-fields 3
        ' and 4.
        Dim lP6v2 As New cP6v2ImportMap
        lP6v2.UseActivityIDSubFields = True
        lP6v2.GroupByActivityIDSubFields3 = True
        lP6v2.GroupByActivityIDSubFields4 = True
        Dim lP6v7 As New cP6v7ImportMap
        lP6v7.UseActivityIDSubFields = True
        lP6v7.GroupByActivityIDSubFields3 = True
        lP6v7.GroupByActivityIDSubFields4 = True
        Dim lP3 As cP3ImportMap = NewP3Map()
        lP3.UseActivityIDSubFields = True
        lP3.GroupByActivityIDSubFields3 = True
        lP3.GroupByActivityIDSubFields4 = True
        ' Shows pForm and asks pFourSubFields whether the fourth range is enabled and its box ticked.
        Dim lCheck As Action(Of Form, Func(Of Boolean)) =
            Sub(pForm, pFourSubFields)
                ' Show and DoEvents let the form's load code fill its controls from the map before
                ' the check reads them.
                Try
                    pForm.Show()
                    Application.DoEvents()
                    Assert.True(pFourSubFields())
                Finally
                    pForm.Dispose()
                End Try
            End Sub
        Dim lV2Form As New frmImportP6MapGrouping(lP6v2)
        ' The lambda reads the dialog's controls only after lCheck has shown it. Both the fourth
        ' range and the tick are required.
        lCheck(lV2Form, Function() lV2Form.nudActivityField4End.Enabled AndAlso lV2Form.chkBreakActivityIDInto4SubFields.Checked)
        Dim lV7Form As New frmImportP6MapGrouping(lP6v7)
        lCheck(lV7Form, Function() lV7Form.nudActivityField4End.Enabled AndAlso lV7Form.chkBreakActivityIDInto4SubFields.Checked)
        Dim lP3Form As New frmImportP3Map(lP3)
        lCheck(lP3Form, Function() lP3Form.nudActivityField4End.Enabled AndAlso lP3Form.chkBreakActivityIDInto4SubFields.Checked)
    End Sub

    ''' <summary>
    ''' In the P3 map dialog with sub-fields in use, grouping level 5 by sub-field 1 opens level 6,
    ''' and grouping level 3 by it opens level 4 alone.
    ''' </summary>
    <Fact>
    Public Sub TheP3MapDialogsSubFieldOneChoiceOpensOnlyTheNextGroupLevel()
        Dim lMap As cP3ImportMap = NewP3Map()
        lMap.UseActivityIDSubFields = True
        Dim lForm As New frmImportP3Map(lMap)
        Try
            lForm.Show()
            Application.DoEvents()
            ' Levels 1 and 2 are grouped by code 1 first, so grouping by sub-field 1 is tried at
            ' level 3.
            lForm.rbnCode1Level1.PerformClick()
            lForm.rbnCode1Level2.PerformClick()
            lForm.rbnSub1ActivityIDLevel3.PerformClick()
            ' Grouping level 3 by sub-field 1 opens level 4 but leaves level 6 closed.
            Assert.True(lForm.gbxLevel4.Enabled)
            Assert.False(lForm.gbxLevel6.Enabled)
            ' Level 4 is filled so that level 5 can be reached, and choosing sub-field 1 there
            ' opens level 6.
            lForm.rbnCode1Level4.PerformClick()
            lForm.rbnSub1ActivityIDLevel5.PerformClick()
            Assert.True(lForm.gbxLevel6.Enabled)
        Finally
            lForm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' In the P3 map dialog, sub-fields ticked while three sub-fields are in use, then three
    ''' sub-fields unticked and sub-fields ticked off and on again give field 2 the whole ID (10
    ''' characters) again, and the dialog's boxes still answer.
    ''' </summary>
    <Fact>
    Public Sub TheP3MapDialogGivesFieldTwoTheWholeIDAgainAfterThreeSubFieldsAreDropped()
        Dim lForm As New frmImportP3Map(NewP3Map())
        Try
            lForm.Show()
            Application.DoEvents()
            ' The boxes are toggled through the states in the summary, one at a time. Each change
            ' runs the dialog's handlers before the next.
            lForm.chkUseActivitySubFields.Checked = True
            lForm.chkBreakActivityIDInto3SubFields.Checked = True
            lForm.chkUseActivitySubFields.Checked = False
            lForm.chkUseActivitySubFields.Checked = True
            lForm.chkBreakActivityIDInto3SubFields.Checked = False
            lForm.chkUseActivitySubFields.Checked = False
            lForm.chkUseActivitySubFields.Checked = True
            ' NumericUpDown.Value is a Decimal, hence 10D. Field 2 must end at character 10 again,
            ' not at the end it had while three sub-fields were in use.
            Assert.Equal(10D, lForm.nudActivityField2End.Value)
            lForm.chkUseActivitySubFields.Checked = False
            ' Unticking sub-fields must still disable the first range after all the toggling.
            Assert.False(lForm.nudActivityField1Start.Enabled)
        Finally
            lForm.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A P3 map saved with successors and activity codes included, saved again from its dialog with
    ''' both boxes unticked, leaves both out and opens again with both boxes unticked.
    ''' </summary>
    <Fact>
    Public Sub AP3MapSavedWithSuccessorsAndActivityCodesUntickedLeavesThemOut()
        Dim lMap As cP3ImportMap = NewP3Map()
        ' Activity codes start included, and NewP3Map already includes successors, so both boxes
        ' open ticked.
        lMap.P3CodeIncludeActivityCodes = True
        Dim lForm As New frmImportP3Map(lMap)
        Try
            lForm.Show()
            Application.DoEvents()
            lForm.chkIncludeSuccessorRelationships.Checked = False
            lForm.chkIncludeActivityCodes.Checked = False
            ' Save & Close writes the boxes back into lMap and into the settings the map loads
            ' from.
            lForm.btnSaveClose.PerformClick()
        Finally
            lForm.Dispose()
        End Try
        Assert.False(lMap.P3SuccessorIncludeRelationships)
        Assert.False(lMap.P3CodeIncludeActivityCodes)
        ' A new map loads from the settings, so this dialog shows what the first one saved.
        lForm = New frmImportP3Map(New cP3ImportMap)
        Try
            lForm.Show()
            Application.DoEvents()
            Assert.False(lForm.chkIncludeSuccessorRelationships.Checked)
            Assert.False(lForm.chkIncludeActivityCodes.Checked)
        Finally
            lForm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AP3XmlFileImportsIntoBandsByCodeWithItsLinks()
        Dim lFile As String = Path.Combine(mFolder, "P3.xml")
        ' Three activity rows carry an AREA code, and two successor rows follow them. The FS link
        ' from A100 has a lag of 1 day.
        File.WriteAllText(lFile,
            "<Activities>" &
            "<Row><ACT>A100</ACT><TITLE>Excavate</TITLE><OD>5</OD><RD>5</RD><ES>2026-03-02</ES><EF>2026-03-06</EF><AREA>N</AREA></Row>" &
            "<Row><ACT>A110</ACT><TITLE>Pour</TITLE><OD>5</OD><RD>5</RD><ES>2026-03-10</ES><EF>2026-03-16</EF><AREA>N</AREA></Row>" &
            "<Row><ACT>A200</ACT><TITLE>Roof</TITLE><OD>3</OD><RD>3</RD><ES>2026-03-18</ES><EF>2026-03-20</EF><AREA>S</AREA></Row>" &
            "<Row><ACT>A100</ACT><SUC>A110</SUC><REL>FS</REL><LAG>1</LAG></Row>" &
            "<Row><ACT>A110</ACT><SUC>A200</SUC><REL>SS</REL><LAG>0</LAG></Row>" &
            "</Activities>")
        Dim lMap As cP3ImportMap = NewP3Map()
        lMap.Code1Name = "AREA"
        ' Grouping level 1 by code 1 names each band after the code and its value, so AREA with N
        ' gives the band "AREA-N".
        lMap.GroupLevel1 = eP3GroupItem.Code1
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleP3Xml.OpenP3XMLFile(lFile, lMap))

        Assert.NotNull(lImported)
        Assert.Equal(3, lImported.Tasks.Count)
        Dim lPour As cTask = lImported.Tasks.TaskList.Single(Function(t) t.ActivityID = "A110")
        Assert.Equal("Pour", lPour.Name)
        Assert.Equal(#3/10/2026#, lPour.StartDay.DayDate)
        Assert.Equal("AREA-N", lPour.Band.Name)
        Assert.Equal("AREA-S", lImported.Tasks.TaskList.Single(Function(t) t.ActivityID = "A200").Band.Name)
        ' The lag of 1 is read in days, because the constructor set the units to 0. It is stored
        ' as 480 minutes, one 8-hour day. The SS link keeps its lag of 0.
        Assert.Equal({"Excavate>Pour FinishToStart 480", "Pour>Roof StartToStart 0"}, LinkList(lImported))
    End Sub

    ''' <summary>
    ''' A start or finish given as a number beyond the dates the OLE Automation form can hold reads
    ''' as no date (the start and finish sentinels) in a P6 6.2 and a P3 record, instead of
    ''' throwing out of the reader.
    ''' </summary>
    <Fact>
    Public Sub ADateNumberBeyondTheDateRangeReadsAsNoDate()
        Dim lNs As XNamespace = "http://schemas.primavera.com/2008/API/6.2/prmbo"
        Dim lP6Map As New cP6v2ImportMap
        lP6Map.ActualStartName = "ActualStartDate"
        lP6Map.ActualFinishName = "ActualFinishDate"
        ' 99999999 is past the end of the range the OLE Automation date form can hold, so
        ' converting it would throw.
        Dim lP6Rec As New XElement(lNs + "Activity", New XElement(lNs + "ActualStartDate", "99999999"), New XElement(lNs + "ActualFinishDate", "99999999"))
        ' A start that cannot be read becomes Date.MaxValue, and a finish becomes Date.MinValue.
        ' These are the sentinels the importers use for no date.
        Assert.Equal(Date.MaxValue, lP6Map.P6XmlStartDate(lP6Rec))
        Assert.Equal(Date.MinValue, lP6Map.P6XmlFinishDate(lP6Rec))

        Dim lP3Map As cP3ImportMap = NewP3Map()
        Dim lP3Rec As XElement = XElement.Parse("<Row><ACT>A100</ACT><AS>99999999</AS><AF>99999999</AF></Row>")
        Assert.Equal(Date.MaxValue, lP3Map.P3XmlStartDate(lP3Rec))
        Assert.Equal(Date.MinValue, lP3Map.P3XmlFinishDate(lP3Rec))
    End Sub

    <Fact>
    Public Sub AnMSProjectLinkWithoutLagFormatIsLoggedAndDropsOnlyItsTasksLinks()
        Dim lSaved As cDalreliaProject = MakeProject()
        Dim lFile As String = WriteFile("Clinic.xml", Sub(w) moduleXML.WriteDalreliaProjectAsXML(lSaved, w))
        Dim lDoc As XDocument = XDocument.Load(lFile)
        Dim lNs As XNamespace = "http://schemas.microsoft.com/project"
        Dim lFrame As XElement = lDoc.Descendants(lNs + "Task").Single(Function(t) t.Element(lNs + "Name").Value = "Frame")
        ' The export writes a PredecessorLink for Frame because Frame has Foundations as its
        ' predecessor. Only that link loses its LagFormat.
        lFrame.Element(lNs + "PredecessorLink").Element(lNs + "LagFormat").Remove()
        lDoc.Save(lFile)

        Dim lMap As New cMSP07ImportMap
        lMap.UseWbsForActivityBands = True
        lMap.PredecessorIncludeRelationships = True
        Dim lStatus As New frmImportStatus
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleMSProject2007.OpenMSP07XMLFile(lFile, lMap, lStatus))

        Assert.NotNull(lImported)
        Assert.Equal(4, lImported.Tasks.Count)
        ' The log names the successor by its UID, which is taken from the edited file itself.
        Assert.Contains("Invalid LagFormat for SuccID:" & lFrame.Element(lNs + "UID").Value, lStatus.txtErrorMsg.Text)
        ' Only Frame's incoming link is gone. The other two links and all four activities import.
        Assert.Equal({"Drawings>Foundations FinishToStart 480", "Survey>Drawings FinishToStart 0"}, LinkList(lImported))
    End Sub

    <Fact>
    Public Sub AP6ActivityWithATextObjectIdIsReportedAndSkipped()
        Dim lSaved As cDalreliaProject = MakeProject()
        Dim lFile As String = WriteFile("Clinic62.xml", Sub(w) moduleP6Export.WriteDalreliaProjectAsP6XML(lSaved, w, "http://schemas.primavera.com/2008/API/6.2/prmbo"))
        Dim lDoc As XDocument = XDocument.Load(lFile)
        Dim lNs As XNamespace = "http://schemas.primavera.com/2008/API/6.2/prmbo"
        Dim lFrame As XElement = lDoc.Descendants(lNs + "Activity").Single(Function(t) t.Element(lNs + "Name").Value = "Frame")
        ' A text ObjectId cannot be read as the activity's number, so Frame's record is rejected.
        lFrame.Element(lNs + "ObjectId").Value = "F-1"
        lDoc.Save(lFile)

        ' Read without the WBS: all activities go to the first band.
        Dim lMap As New cP6v2ImportMap
        ' Every group level is None and custom bands are off, so no grouping choice loaded from
        ' the settings can move the activities.
        lMap.UseWbsForActivityBands = False
        lMap.UseCustomBandGroups = False
        lMap.GroupLevel1 = eP6GroupItem.None
        lMap.GroupLevel2 = eP6GroupItem.None
        lMap.GroupLevel3 = eP6GroupItem.None
        lMap.GroupLevel4 = eP6GroupItem.None
        lMap.GroupLevel5 = eP6GroupItem.None
        lMap.GroupLevel6 = eP6GroupItem.None
        lMap.P6SuccessorIncludeRelationships = True
        lMap.P6SuccessorsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
        lMap.P6CodeIncludeActivityCodes = False
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleP6.OpenP6v2XMLFile(lFile, lMap))

        Assert.NotNull(lImported)
        ' The error box was answered by the timer, and its text was kept in mMessages.
        Assert.Contains(mMessages, Function(m) m.Contains("P6 Activity Record Import Error"))
        Assert.Equal({"Drawings", "Foundations", "Survey"}, lImported.Tasks.TaskList.Select(Function(t) t.Name).OrderBy(Function(n) n).ToArray())
        ' Frame is gone, so its link from Foundations is gone too. The other two links are kept.
        Assert.Equal({"Drawings>Foundations FinishToStart 480", "Survey>Drawings FinishToStart 0"}, LinkList(lImported))
    End Sub

    <Fact>
    Public Sub AP6FileGroupedByNameAgainGetsBandsOfItsOwnProject()
        Dim lFile As String = WriteFile("Clinic7.xml", Sub(w) moduleP6Export.WriteDalreliaProjectAsP6XML(MakeProject(), w, "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects"))
        Dim lMap As New cP6v7ImportMap
        ' Level 1 groups by the first three characters of the description, so "Frame" goes into a
        ' band named "Fra".
        lMap.UseWbsForActivityBands = False
        lMap.UseCustomBandGroups = True
        lMap.GroupLevel1 = eP6GroupItem.ActivityDescription
        lMap.GroupDescriptionCharacters = 3
        lMap.GroupLevel2 = eP6GroupItem.None
        lMap.P6SuccessorIncludeRelationships = False
        lMap.P6CodeIncludeActivityCodes = False
        Dim lFirst As cDalreliaProject = RunImport(Sub() moduleP6.OpenP6v7XMLFile(lFile, lMap))
        ' The same file and map are imported a second time, into a new project.
        Dim lSecond As cDalreliaProject = RunImport(Sub() moduleP6.OpenP6v7XMLFile(lFile, lMap))

        Assert.NotSame(lFirst, lSecond)
        Assert.Equal("Fra", lSecond.Tasks.TaskList.Single(Function(t) t.Name = "Frame").Band.Name)
        ' Each activity of the second project must sit in a band of that project, not in a band
        ' the first import made.
        Assert.All(lSecond.Tasks.TaskList, Sub(t) Assert.Contains(lSecond.Bands.BandList, Function(b) b Is t.Band))
    End Sub

    ''' <summary>
    ''' Three activity ID sub-fields set in the P3 map dialog, with the third as the activity ID and
    ''' no grouping by it, give the imported activity the third sub-field as its ID.
    ''' </summary>
    <Fact>
    Public Sub AP3ImportTakesTheActivityIDFromTheThirdSubFieldSetInTheMapDialog()
        Dim lFile As String = Path.Combine(mFolder, "P3.xml")
        ' With 1-based inclusive ranges, "AB1234" splits into "AB", "12" and "34".
        File.WriteAllText(lFile,
            "<Activities>" &
            "<Row><ACT>AB1234</ACT><TITLE>Excavate</TITLE><OD>5</OD><RD>5</RD><ES>2026-03-02</ES><EF>2026-03-06</EF></Row>" &
            "</Activities>")
        Dim lMap As cP3ImportMap = NewP3Map()
        Dim lForm As New frmImportP3Map(lMap)
        Try
            lForm.Show()
            Application.DoEvents()
            lForm.chkUseActivitySubFields.Checked = True
            lForm.chkBreakActivityIDInto3SubFields.Checked = True
            lForm.nudActivityField1Start.Value = 1
            lForm.nudActivityField1End.Value = 2
            lForm.nudActivityField2Start.Value = 3
            lForm.nudActivityField2End.Value = 4
            lForm.nudActivityField3Start.Value = 5
            lForm.nudActivityField3End.Value = 6
            ' The third sub-field, characters 5 to 6, becomes the activity ID. Successors are
            ' turned off because the file has no successor rows.
            lForm.rbnSubField3ForActivityID.Checked = True
            lForm.chkIncludeSuccessorRelationships.Checked = False
            lForm.btnSaveClose.PerformClick()
        Finally
            lForm.Dispose()
        End Try

        Dim lImported As cDalreliaProject = RunImport(Sub() moduleP3Xml.OpenP3XMLFile(lFile, lMap))

        ' "34" is the third sub-field of "AB1234".
        Assert.Equal("34", lImported.Tasks.TaskList.Single().ActivityID)
    End Sub

    <Fact>
    Public Sub AP3RelationshipOfAnUnknownTypeIsSkipped()
        Dim lFile As String = Path.Combine(mFolder, "P3.xml")
        File.WriteAllText(lFile,
            "<Activities>" &
            "<Row><ACT>A100</ACT><TITLE>Excavate</TITLE><OD>5</OD><RD>5</RD><ES>2026-03-02</ES><EF>2026-03-06</EF></Row>" &
            "<Row><ACT>A110</ACT><TITLE>Pour</TITLE><OD>5</OD><RD>5</RD><ES>2026-03-10</ES><EF>2026-03-16</EF></Row>" &
            "<Row><ACT>A200</ACT><TITLE>Roof</TITLE><OD>3</OD><RD>3</RD><ES>2026-03-18</ES><EF>2026-03-20</EF></Row>" &
            "<Row><ACT>A100</ACT><SUC>A110</SUC><REL>XX</REL><LAG>0</LAG></Row>" &
            "<Row><ACT>A110</ACT><SUC>A200</SUC><REL>FS</REL><LAG>0</LAG></Row>" &
            "</Activities>")
        Dim lMap As cP3ImportMap = NewP3Map()
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleP3Xml.OpenP3XMLFile(lFile, lMap))

        Assert.NotNull(lImported)
        Assert.Equal(3, lImported.Tasks.Count)
        ' The unknown link is dropped. The FS link after it and all three activities still import.
        Assert.Equal({"Pour>Roof FinishToStart 0"}, LinkList(lImported))
    End Sub

    <Fact>
    Public Sub AP6RelationshipWithoutLagIsSkippedAndTheOtherLinksAreKept()
        Dim lSaved As cDalreliaProject = MakeProject()
        Dim lFile As String = WriteFile("Clinic62.xml", Sub(w) moduleP6Export.WriteDalreliaProjectAsP6XML(lSaved, w, "http://schemas.primavera.com/2008/API/6.2/prmbo"))
        Dim lDoc As XDocument = XDocument.Load(lFile)
        Dim lNs As XNamespace = "http://schemas.primavera.com/2008/API/6.2/prmbo"
        ' Relationships name their activities by ObjectId, so Frame's ObjectId picks out the one
        ' link into Frame, Foundations to Frame.
        Dim lFrameId As String = lDoc.Descendants(lNs + "Activity").Single(Function(t) t.Element(lNs + "Name").Value = "Frame").Element(lNs + "ObjectId").Value
        Dim lToFrame As XElement = lDoc.Descendants(lNs + "Relationship").Single(Function(r) r.Element(lNs + "SuccessorActivityObjectId").Value = lFrameId)
        ' Only that relationship loses its Lag element.
        lToFrame.Element(lNs + "Lag").Remove()
        lDoc.Save(lFile)

        Dim lMap As New cP6v2ImportMap
        lMap.UseWbsForActivityBands = True
        lMap.P6SuccessorIncludeRelationships = True
        lMap.P6SuccessorsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
        lMap.P6CodeIncludeActivityCodes = False
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleP6.OpenP6v2XMLFile(lFile, lMap))

        Assert.NotNull(lImported)
        Assert.Equal(4, lImported.Tasks.Count)
        ' The link without a lag is skipped. The other two links and all four activities are kept.
        Assert.Equal({"Drawings>Foundations FinishToStart 480", "Survey>Drawings FinishToStart 0"}, LinkList(lImported))
    End Sub

    <Fact>
    Public Sub AP6FileGroupedOnlyAtLevelFiveGetsABandPerName()
        Dim lFile As String = WriteFile("Clinic62.xml", Sub(w) moduleP6Export.WriteDalreliaProjectAsP6XML(MakeProject(), w, "http://schemas.primavera.com/2008/API/6.2/prmbo"))
        Dim lMap As New cP6v2ImportMap
        lMap.UseWbsForActivityBands = False
        lMap.UseCustomBandGroups = True
        lMap.GroupLevel1 = eP6GroupItem.None
        lMap.GroupLevel2 = eP6GroupItem.None
        lMap.GroupLevel3 = eP6GroupItem.None
        lMap.GroupLevel4 = eP6GroupItem.None
        ' Levels 1 to 4 are None, so only level 5 groups, by the first three characters of the
        ' description.
        lMap.GroupLevel5 = eP6GroupItem.ActivityDescription
        lMap.GroupDescriptionCharacters = 3
        lMap.GroupLevel6 = eP6GroupItem.None
        lMap.P6SuccessorIncludeRelationships = False
        lMap.P6CodeIncludeActivityCodes = False
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleP6.OpenP6v2XMLFile(lFile, lMap))

        Assert.NotNull(lImported)
        ' The four names start differently, so each activity gets its own band: Dra, Fou, Fra and
        ' Sur.
        Assert.Equal({"Dra", "Fou", "Fra", "Sur"}, lImported.Tasks.TaskList.Select(Function(t) t.Band.Name).OrderBy(Function(n) n).ToArray())
    End Sub

    <Fact>
    Public Sub AP6v7RelationshipWithAnEmptyPredecessorAddsNoLinkOfItsOwn()
        Dim lSaved As cDalreliaProject = MakeProject()
        Dim lFile As String = WriteFile("Clinic7.xml", Sub(w) moduleP6Export.WriteDalreliaProjectAsP6XML(lSaved, w, "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects"))
        Dim lDoc As XDocument = XDocument.Load(lFile)
        Dim lNs As XNamespace = "http://xmlns.oracle.com/Primavera/P6/V7/API/BusinessObjects"
        Dim lFrameId As String = lDoc.Descendants(lNs + "Activity").Single(Function(t) t.Element(lNs + "Name").Value = "Frame").Element(lNs + "ObjectId").Value
        Dim lToFrame As XElement = lDoc.Descendants(lNs + "Relationship").Single(Function(r) r.Element(lNs + "SuccessorActivityObjectId").Value = lFrameId)
        ' Only Frame's incoming relationship loses its predecessor, and the other relationships
        ' stay as written.
        lToFrame.Element(lNs + "PredecessorActivityObjectId").Value = ""
        lDoc.Save(lFile)

        Dim lMap As New cP6v7ImportMap
        lMap.UseWbsForActivityBands = True
        lMap.P6SuccessorIncludeRelationships = True
        lMap.P6SuccessorsXMLDataLocation = eP6XMLDataLocation.EmbeddedInActivitiesXMLFile
        lMap.P6CodeIncludeActivityCodes = False
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleP6.OpenP6v7XMLFile(lFile, lMap))

        Assert.NotNull(lImported)
        ' No link is made for the empty predecessor, and the two links that do not end at Frame
        ' remain.
        Assert.Equal({"Drawings>Foundations FinishToStart 480", "Survey>Drawings FinishToStart 0"}, LinkList(lImported))
    End Sub

    ''' <summary>
    ''' Each calendar of an MS Project file keeps its own holidays and work week: a second calendar
    ''' that works on Saturday and has a holiday of its own changes nothing on the first calendar,
    ''' and the summary counts the holidays of both.
    ''' </summary>
    <Fact>
    Public Sub AnMSProjectCalendarKeepsItsOwnHolidaysAndWorkWeek()
        Dim lFile As String = WriteFile("Clinic.xml", Sub(w) moduleXML.WriteDalreliaProjectAsXML(MakeProject(), w))
        Dim lDoc As XDocument = XDocument.Load(lFile)
        Dim lNs As XNamespace = "http://schemas.microsoft.com/project"
        ' The second calendar is added next to the exported one, with its own work week and a
        ' one-day exception that is not a working day.
        lDoc.Root.Element(lNs + "Calendars").Add(
            New XElement(lNs + "Calendar",
                New XElement(lNs + "UID", "2"),
                New XElement(lNs + "Name", "Weekend Crew"),
                New XElement(lNs + "IsBaseCalendar", "0"),
                New XElement(lNs + "WeekDays",
                    New XElement(lNs + "WeekDay", New XElement(lNs + "DayType", "7"), New XElement(lNs + "DayWorking", "1")),
                    New XElement(lNs + "WeekDay", New XElement(lNs + "DayType", "2"), New XElement(lNs + "DayWorking", "0"))),
                New XElement(lNs + "Exceptions",
                    New XElement(lNs + "Exception",
                        New XElement(lNs + "TimePeriod", New XElement(lNs + "FromDate", "2026-03-16T00:00:00"), New XElement(lNs + "ToDate", "2026-03-16T23:59:00")),
                        New XElement(lNs + "DayWorking", "0")))))
        ' The edited file is saved over the export, so the import reads the added calendar.
        lDoc.Save(lFile)

        Dim lMap As New cMSP07ImportMap
        lMap.UseWbsForActivityBands = True
        lMap.PredecessorIncludeRelationships = True
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleMSProject2007.OpenMSP07XMLFile(lFile, lMap, New frmImportStatus))

        Assert.NotNull(lImported)
        Dim lFirst As cCalendar = lImported.ProjSpan.Calendars.FirstCalendar
        Assert.NotNull(lFirst.Holidays(#2/16/2026#))
        ' The second calendar's holiday must not reach the first calendar.
        Assert.Null(lFirst.Holidays(#3/16/2026#))
        ' The first calendar keeps Saturday as a day off, even though the second calendar works on
        ' it.
        Assert.True(lFirst.NoWorkDays("Saturday").NoWork)
        Assert.NotNull(lImported.ProjSpan.Calendars.ItemNameof("Weekend Crew").Holidays(#3/16/2026#))
        ' The summary line counts two holidays, one on each calendar.
        Assert.Contains(mMessages, Function(m) m.Contains("Holidays:" & vbTab & vbTab & vbTab & "2"))
    End Sub

    ''' <summary>
    ''' An MS Project export of a project that has not started yet carries its resource
    ''' assignments, which the import gives back to the activity, and gives a band's summary task
    ''' its work days in hours of a work day (8), as the file's MinutesPerDay says.
    ''' </summary>
    <Fact>
    Public Sub AnMSProjectExportBeforeAnyProgressKeepsAssignmentsAndBandWorkHours()
        Dim lSaved As cDalreliaProject = MakeProject()
        Dim lFoundations As cTask = lSaved.Tasks.TaskList.Single(Function(t) t.Name = "Foundations")
        Dim lCrew As cResource = lSaved.Resources.ItemWithResourceName("Crew")
        ' The assignment is added to both the task's list and the resource's list.
        Dim lAssignment As New cResourceAssignment(lCrew, lFoundations, eWorkType.WorkAmountFromDuration, 0, eFixedWorkAmountUnits.WorkAmountHours, 1)
        lFoundations.ResourceAssignments.Add(lAssignment)
        lCrew.ResourceAssignments.Add(lAssignment)
        Dim lFile As String = WriteFile("Clinic.xml", Sub(w) moduleXML.WriteDalreliaProjectAsXML(lSaved, w))

        Dim lNs As XNamespace = "http://schemas.microsoft.com/project"
        Dim lRoot As XElement = XDocument.Load(lFile).Root
        Assert.Equal("480", lRoot.Element(lNs + "MinutesPerDay").Value)
        ' Design runs from Monday 12 January to Friday 6 February 2026: 20 work days.
        Dim lDesign As XElement = lRoot.Descendants(lNs + "Task").Single(Function(t) t.Element(lNs + "Name").Value = "Design")
        ' 20 work days at 480 minutes a day is 9600 minutes, or 160 hours.
        Assert.Equal("PT160H0M0S", lDesign.Element(lNs + "Duration").Value)

        Dim lMap As New cMSP07ImportMap
        lMap.UseWbsForActivityBands = True
        lMap.PredecessorIncludeRelationships = True
        Dim lImported As cDalreliaProject = RunImport(Sub() moduleMSProject2007.OpenMSP07XMLFile(lFile, lMap, New frmImportStatus))

        Assert.NotNull(lImported)
        Dim lImportedFoundations As cTask = lImported.Tasks.TaskList.Single(Function(t) t.Name = "Foundations")
        ' The assignment comes back on Foundations with the resource named Crew.
        Assert.Equal("Crew", lImportedFoundations.ResourceAssignments.ResourceAssignmentList.Single().Resource.Name)
    End Sub

End Class
