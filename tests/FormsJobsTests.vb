Imports System.Reflection

''' <summary>
''' The rules the resource, user, search and undo forms apply, on projects built in code: which
''' activities a search finds, which bands a login may edit, which move an undo takes back, and
''' how much of a resource each day carries.
''' </summary>
Public Class FormsJobsTests
    Implements IDisposable

    Private ReadOnly mUserBefore As cUserForProject
    Private ReadOnly mForms As New List(Of Form)

    Public Sub New()
        TestScreen.SetScreenDpiWhenUnset()
        mUserBefore = MainModule.sDalreliaUser
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MainModule.sDalreliaUser = mUserBefore
        For Each lForm As Form In mForms
            lForm.Dispose()
        Next
    End Sub

#Region " Building a project in code "

    Private Shared Function NewProject() As cDalreliaProject
        Dim lProject As New cDalreliaProject(#3/2/2026#, #6/30/2026#)
        lProject.ChartRows.AddRows(12)
        Return lProject
    End Function

    Private Shared Function AddBand(ByVal pProject As cDalreliaProject, ByVal pName As String, ByVal pRow As Long, ByVal pStart As Date) As cBand
        Dim lRow As cChartRow = pProject.ChartRows(pRow)
        Dim lBand As New cBand(pName, pProject, pProject.Properties, pProject.ProjSpan.Day(pStart))
        lBand.ChartRow = lRow
        lBand.ID = 0
        pProject.Bands.Add(lBand)
        lRow.Bands.Add(lBand)
        lBand.ResetLevels()
        Return lBand
    End Function

    Private Shared Function AddTask(ByVal pProject As cDalreliaProject, ByVal pBand As cBand, ByVal pName As String, ByVal pStart As Date, ByVal pFinish As Date, ByVal pRow As Long) As cTask
        Dim lTask As New cTask(pProject, 0, pName, pProject.ProjSpan.Day(pStart), pProject.ProjSpan.Day(pFinish), pProject.Properties)
        lTask.Band = pBand
        lTask.ChartRow = pProject.ChartRows(pRow)
        pProject.Tasks.Add(lTask, False)
        lTask.ChartRow.Tasks.Add(lTask, False)
        pBand.TaskAdd(lTask, True)
        Return lTask
    End Function

    Private Shared Function AddResource(ByVal pProject As cDalreliaProject, ByVal pName As String) As cResource
        Dim lResource As New cResource(pProject)
        lResource.Name = pName
        lResource.CostInterval = eResourceCostInterval.perSpanWorkDay
        pProject.Resources.Add(lResource, 1, "")
        Return lResource
    End Function

    Private Shared Sub Assign(ByVal pResource As cResource, ByVal pTask As cTask, ByVal pQuantity As Single)
        Dim lAssignment As New cResourceAssignment(pResource, pTask, eWorkType.WorkAmountFromDuration, 0, eFixedWorkAmountUnits.WorkAmountHours, pQuantity)
        pTask.ResourceAssignments.Add(lAssignment)
        pResource.ResourceAssignments.Add(lAssignment)
    End Sub

    Private Shared Function NewUser(ByVal pProject As cDalreliaProject, ByVal pName As String, ByVal pRole As eUserRoles) As cUserForProject
        Dim lUser As New cUserForProject(pRole)
        lUser.Name = pName
        pProject.UsersForProject.Add(lUser)
        Return lUser
    End Function

    Private Shared Function Names(ByVal pTasks As colTasks) As String
        Return String.Join(",", pTasks.TaskList.Select(Function(t) t.Name).OrderBy(Function(n) n))
    End Function

    ''' <summary>
    ''' Shows a dialog the way the program opens it: its Load centres it on the main window, so one
    ''' stands in while it loads when no main window is open.
    ''' </summary>
    Private Function Shown(Of T As Form)(ByVal pForm As T) As T
        Dim lMainBefore As frmMain = MainModule.ofMain
        If lMainBefore Is Nothing Then
            MainModule.ofMain = New frmMain
            mForms.Add(MainModule.ofMain)
        End If
        mForms.Add(pForm)
        pForm.Show()
        MainModule.ofMain = lMainBefore
        Return pForm
    End Function

#End Region

#Region " Search "

    <Fact>
    Public Sub SearchByNameFindsActivitiesWithAllFragmentsOrWithAnyFragment()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Structure", 1, #3/2/2026#)
        AddTask(lProject, lBand, "Pour Slab L2", #3/2/2026#, #3/6/2026#, 2)
        AddTask(lProject, lBand, "Pour Wall", #3/9/2026#, #3/13/2026#, 3)
        AddTask(lProject, lBand, "Slab Edge", #3/16/2026#, #3/20/2026#, 4)
        AddTask(lProject, lBand, "Roof", #3/23/2026#, #3/27/2026#, 5)

        Dim lSearch As New frmSearchActivitiesByName(lProject.Tasks, New colTasks(lProject), lProject)
        mForms.Add(lSearch)
        lSearch.txtName1.Text = "pour"
        lSearch.txtName2.Text = "SLAB"

        lSearch.chkIgnoreCase.Checked = True
        Assert.Equal("Pour Slab L2", Names(lSearch.GetActivitiesWithNameAll()))
        Assert.Equal("Pour Slab L2,Pour Wall,Slab Edge", Names(lSearch.GetActivitiesWithNameAny()))

        ' Without Ignore Case the fragments must match the letters exactly.
        lSearch.chkIgnoreCase.Checked = False
        Assert.Equal("", Names(lSearch.GetActivitiesWithNameAll()))
        Assert.Equal("", Names(lSearch.GetActivitiesWithNameAny()))
        lSearch.txtName1.Text = "Pour"
        Assert.Equal("Pour Slab L2,Pour Wall", Names(lSearch.GetActivitiesWithNameAny()))

        ' Empty boxes never block an all-of search and never satisfy an any-of search.
        lSearch.txtName1.Text = ""
        lSearch.txtName2.Text = ""
        Assert.Equal(4, lSearch.GetActivitiesWithNameAll().Count)
        Assert.Equal(0, lSearch.GetActivitiesWithNameAny().Count)
    End Sub

    <Fact>
    Public Sub SearchByNumberTakesAnInclusiveRangeWithOpenOrSwappedBounds()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Structure", 1, #3/2/2026#)
        For i As Integer = 1 To 5
            AddTask(lProject, lBand, "A" & i.ToString, #3/2/2026#, #3/6/2026#, 1 + i)
        Next

        Dim lSearch As New frmSearchActivitiesByNumber(lProject.Tasks, New colTasks(lProject), lProject)
        mForms.Add(lSearch)
        lSearch.txtNumberFrom.Text = "2"
        lSearch.txtNumberTo.Text = "4"
        Assert.Equal("A2,A3,A4", Names(lSearch.GetActivitiesWithNumber()))

        lSearch.txtNumberFrom.Text = "4"
        lSearch.txtNumberTo.Text = "2"
        Assert.Equal("A2,A3,A4", Names(lSearch.GetActivitiesWithNumber()))

        lSearch.txtNumberFrom.Text = ""
        lSearch.txtNumberTo.Text = "2"
        Assert.Equal("A1,A2", Names(lSearch.GetActivitiesWithNumber()))

        lSearch.txtNumberFrom.Text = "4"
        lSearch.txtNumberTo.Text = " "
        Assert.Equal("A4,A5", Names(lSearch.GetActivitiesWithNumber()))

        ' A bound that is not a whole number finds nothing rather than everything.
        lSearch.txtNumberFrom.Text = "two"
        lSearch.txtNumberTo.Text = ""
        Assert.Equal(0, lSearch.GetActivitiesWithNumber().Count)
    End Sub

    <Fact>
    Public Sub ASavedResourceNameCriterionLoadsBackTheSameCriterion()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lSaved As New cSearchResourceNameCriteria(False, "Crew", "", "Crane", True, False, False)

        Dim lStream As New MemoryStream
        Dim lWriter As New BinaryWriter(lStream)
        Assert.True(lSaved.Save(lWriter))
        lWriter.Flush()
        lStream.Position = 0
        Dim lLoaded As New cSearchResourceNameCriteria
        Assert.True(lLoaded.Load(lProject, New BinaryReader(lStream)))

        Assert.Equal(DalreliaSearch.eSearchSource.CurrentSelection, lLoaded.SourceActivitiesToSearch)
        Assert.Equal("Crew", lLoaded.SearchName1)
        Assert.Equal("", lLoaded.SearchName2)
        Assert.Equal("Crane", lLoaded.SearchName3)
        Assert.True(lLoaded.SearchIgnoreCase)
        Assert.False(lLoaded.SearchMethodAND)
        Assert.False(lLoaded.OutputSelectActivities)
        Assert.Equal(lStream.Length, lStream.Position)
    End Sub

    ''' <summary>
    ''' Search > Activities by Class: a click on a column heading sorts the class list by that column.
    ''' </summary>
    <Fact>
    Public Sub AClickOnAColumnHeadingSortsTheClassListByThatColumn()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBeams As cProperties = lProject.Properties.Clone(lProject)
        lBeams.Name = "Beams"
        lProject.PropertiesCollection.Add(lBeams)

        Dim lMainBefore As frmMain = MainModule.ofMain
        If lMainBefore Is Nothing Then mForms.Add(New frmMain)

        Dim lSearch As New frmSearchActivitiesByClass(lProject.Tasks, lProject.PropertiesCollection, New colTasks(lProject), lProject)
        mForms.Add(lSearch)
        lSearch.Show()
        MainModule.ofMain = lMainBefore
        Dim lClasses As ListView = lSearch.lvwClasses
        Assert.Equal("Beams", lClasses.Items(1).SubItems(2).Text)

        GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lClasses, {New ColumnClickEventArgs(2)})
        Assert.Equal({"Beams", lProject.Properties.Name}, lClasses.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text))
    End Sub

    ''' <summary>
    ''' Edit Holidays: a click on the Name heading sorts the holiday list by name.
    ''' </summary>
    <Fact>
    Public Sub AClickOnAColumnHeadingSortsTheHolidayListByThatColumn()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lHolidays As New colHolidays
        lHolidays.Add(New cHoliday(#1/1/2026#) With {.Name = "New Year"})
        lHolidays.Add(New cHoliday(#5/25/2026#) With {.Name = "Memorial"})

        Dim lForm As frmHolidays = Shown(New frmHolidays(lProject, lHolidays))
        Dim lList As ListView = lForm.lvwHolidays

        GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lList, {New ColumnClickEventArgs(2)})
        Assert.Equal({"Memorial", "New Year"}, lList.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text))
    End Sub

#End Region

#Region " Users and restrictions "

    <Fact>
    Public Sub ALoginLeavesEditableOnlyTheBandsItsRoleAllows()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lDesign As cBand = AddBand(lProject, "Design", 1, #3/2/2026#)
        Dim lBuild As cBand = AddBand(lProject, "Build", 4, #3/16/2026#)
        AddTask(lProject, lDesign, "Survey", #3/2/2026#, #3/6/2026#, 2)
        AddTask(lProject, lBuild, "Foundations", #3/16/2026#, #3/27/2026#, 5)
        Dim lAnn As cUserForProject = NewUser(lProject, "Ann", eUserRoles.EditAssignedBands)
        Dim lBob As cUserForProject = NewUser(lProject, "Bob", eUserRoles.ViewOnly)
        Dim lManager As cUserForProject = NewUser(lProject, "Pat", eUserRoles.EditAll)
        lDesign.UsersOfBand.Add(New cUserOfBand(lAnn, eUserRoles.EditAssignedBands))
        lBuild.UsersOfBand.Add(New cUserOfBand(lBob, eUserRoles.ViewOnlyCanCopy))
        lProject.sProjectRestrictEditing = True

        ' Nobody logged in: every band is restricted.
        MainModule.sDalreliaUser = Nothing
        lProject.CheckForRestrictedEditing()
        Assert.True(lDesign.UserRestricted)
        Assert.True(lBuild.UserRestricted)

        ' Ann may edit the band she is assigned to, and only that one.
        MainModule.sDalreliaUser = lAnn
        lProject.CheckForRestrictedEditing()
        Assert.False(lDesign.UserRestricted)
        Assert.True(lBuild.UserRestricted)
        Assert.False(lDesign.Tasks.FirstXTask.UserRestricted)

        ' Assigned with a view-only role is still restricted.
        MainModule.sDalreliaUser = lBob
        lProject.CheckForRestrictedEditing()
        Assert.True(lDesign.UserRestricted)
        Assert.True(lBuild.UserRestricted)

        ' A project manager edits every band, assigned or not.
        MainModule.sDalreliaUser = lManager
        lProject.CheckForRestrictedEditing()
        Assert.False(lDesign.UserRestricted)
        Assert.False(lBuild.UserRestricted)

        ' Without restricted editing the login does not matter.
        MainModule.sDalreliaUser = Nothing
        lProject.sProjectRestrictEditing = False
        lProject.CheckForRestrictedEditing()
        Assert.False(lDesign.UserRestricted)
        Assert.False(lBuild.UserRestricted)
    End Sub

    <Fact>
    Public Sub TheBandUsersDialogAddsCheckedUsersWithTheirRoleAndRemovesUncheckedOnes()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lDesign As cBand = AddBand(lProject, "Design", 1, #3/2/2026#)
        Dim lAnn As cUserForProject = NewUser(lProject, "Ann", eUserRoles.EditAssignedBands)
        Dim lBob As cUserForProject = NewUser(lProject, "Bob", eUserRoles.ViewOnly)
        lDesign.UsersOfBand.Add(New cUserOfBand(lBob, eUserRoles.ViewOnly))

        Dim lDialog As New frmUsers(lProject, lDesign, True)
        mForms.Add(lDialog)
        lDialog.Show()
        Application.DoEvents()

        Dim lAnnItem As ListViewItem = lDialog.lvwUsers.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Ann")
        Dim lBobItem As ListViewItem = lDialog.lvwUsers.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Bob")
        Assert.False(lAnnItem.Checked)
        Assert.True(lBobItem.Checked)

        lAnnItem.Checked = True
        lAnnItem.Selected = True
        Application.DoEvents()
        lDialog.cboRole.SelectedIndex = CInt(eUserRoles.ViewAndEditAccountingAndComments)
        lBobItem.Checked = False
        lDialog.btnOK.PerformClick()

        Assert.True(lDesign.UsersOfBand.IsUserOfBand(lAnn))
        Assert.Equal(eUserRoles.ViewAndEditAccountingAndComments, lDesign.UsersOfBand.Item(lAnn.globalID).BandEditRole)
        Assert.False(lDesign.UsersOfBand.IsUserOfBand(lBob))
        ' The default role of the project user stays as it was.
        Assert.Equal(eUserRoles.EditAssignedBands, lAnn.DefaultUserRole)
    End Sub

    <Fact>
    Public Sub AUserCanBeRemovedFromAListThatBelongsToNoProject()
        ' The login list and a new project's users are not tied to a loaded project.
        Dim lUsers As New colUsersForProject
        Dim lAnn As New cUserForProject(eUserRoles.EditAll)
        lAnn.Name = "Ann"
        lUsers.Add(lAnn)

        Assert.True(lUsers.Remove(lAnn))
        Assert.Equal(0, lUsers.Count)
        Assert.Null(lUsers.UserWithName("Ann"))
    End Sub

    <Fact>
    Public Sub AUserAddedUnderTheNameOfAnotherTakesItsPlace()
        Dim lUsers As New colUsersForProject
        Dim lAnn As New cUserForProject(eUserRoles.ViewOnly)
        lAnn.Name = "Ann"
        lUsers.Add(lAnn)
        Dim lNewAnn As New cUserForProject(eUserRoles.EditAll)
        lNewAnn.Name = "Ann"
        lUsers.Add(lNewAnn)

        Assert.Equal(New List(Of cUserForProject) From {lNewAnn}, lUsers.UserList.ToList())
        Assert.Same(lNewAnn, lUsers.UserWithName("Ann"))
        Assert.Null(lUsers.Item(lAnn.globalID))
    End Sub

#End Region

#Region " Undo "

    <Fact>
    Public Sub UndoTakesBackTheLastMoveOnlyAndRedoRepeatsIt()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Structure", 1, #3/2/2026#)
        Dim lA As cTask = AddTask(lProject, lBand, "A", #3/2/2026#, #3/6/2026#, 2)
        Dim lB As cTask = AddTask(lProject, lBand, "B", #3/9/2026#, #3/13/2026#, 3)
        Dim lUndo As New cUndoList

        ' Move 1: A a week later.
        lUndo.Add(lA, 1)
        lA.Start = #3/9/2026#
        lA.Finish = #3/13/2026#
        ' Move 2: A and B together, two weeks later.
        Dim lBoth As New colTasks(lProject)
        lBoth.Add(lA, False)
        lBoth.Add(lB, False)
        lUndo.Add(lBoth, 2)
        lA.Start = #3/23/2026#
        lA.Finish = #3/27/2026#
        lB.Start = #3/23/2026#
        lB.Finish = #3/27/2026#
        Assert.Equal(3, lUndo.Count)

        lUndo.Undo(lProject.Tasks, lProject.Bands)
        Assert.Equal(#3/9/2026#, lA.Start.Date)
        Assert.Equal(#3/9/2026#, lB.Start.Date)
        Assert.Equal(1, lUndo.Count)
        Assert.Equal(2, lUndo.RedoCount)

        lUndo.Undo(lProject.Tasks, lProject.Bands)
        Assert.Equal(#3/2/2026#, lA.Start.Date)
        Assert.Equal(#3/6/2026#, lA.Finish.Date)
        Assert.Equal(0, lUndo.Count)

        ' Redo repeats the earliest undone move first.
        lUndo.Redo(lProject.Tasks, lProject.Bands)
        Assert.Equal(#3/9/2026#, lA.Start.Date)
        Assert.Equal(#3/9/2026#, lB.Start.Date)
        lUndo.Redo(lProject.Tasks, lProject.Bands)
        Assert.Equal(#3/23/2026#, lA.Start.Date)
        Assert.Equal(#3/23/2026#, lB.Start.Date)
        Assert.Equal(0, lUndo.RedoCount)
    End Sub

    <Fact>
    Public Sub TheLastUndoIsNoActivityWhenABandMoveIsOnTop()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Structure", 1, #3/2/2026#)
        Dim lA As cTask = AddTask(lProject, lBand, "A", #3/2/2026#, #3/6/2026#, 2)
        Dim lUndo As New cUndoList

        lUndo.Add(lA, 1)
        Assert.Equal(lA.ID, lUndo.LastUndo.TaskID)
        lUndo.Add(lBand, 2)
        Assert.Null(lUndo.LastUndo)
        Assert.Equal(2, lUndo.LastUndoMoveID)
    End Sub

#End Region

#Region " Resources "

    <Fact>
    Public Sub EachWorkDayCarriesTheQuantitiesOfTheActivitiesOnIt()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Structure", 1, #3/2/2026#)
        ' A runs Mon 2 - Fri 6 March, B Wed 4 - Tue 10 March (over a weekend).
        Dim lA As cTask = AddTask(lProject, lBand, "A", #3/2/2026#, #3/6/2026#, 2)
        Dim lB As cTask = AddTask(lProject, lBand, "B", #3/4/2026#, #3/10/2026#, 3)
        Dim lCrew As cResource = AddResource(lProject, "Crew")
        Dim lCrane As cResource = AddResource(lProject, "Crane")
        Assign(lCrew, lA, 2)
        Assign(lCrew, lB, 3)
        Assign(lCrane, lB, 1)

        lProject.Resources.UpdateAssignments()

        Dim lTotals As New colResourcesAssignedDailyTotals
        lTotals.AddResourceAssignedDays(lProject, lCrew.AssignedDays)
        Assert.Equal(2, lTotals(#3/2/2026#).Count)
        Assert.Equal(5, lTotals(#3/4/2026#).Count)
        Assert.Equal(5, lTotals(#3/6/2026#).Count)
        Assert.Null(lTotals.Day(#3/7/2026#))
        Assert.Equal(3, lTotals(#3/9/2026#).Count)
        Assert.Equal(#3/10/2026#, lTotals.LastDay.DayDate)
        Assert.Equal(7, lTotals.Count)

        ' The day totals over all resources add the crane on B's days.
        lTotals.AddResourceAssignedDays(lProject, lCrane.AssignedDays)
        Assert.Equal(6, lTotals(#3/4/2026#).Count)
        Assert.Equal(2, lTotals(#3/3/2026#).Count)

        ' The resource totals: 5 + 5 days, 2 x 5 + 3 x 5 units.
        Assert.Equal(10, lCrew.TotalDaysAssigned)
        Assert.Equal(25.0F, lCrew.TotalQuantityAssigned)
    End Sub

    <Fact>
    Public Sub APerActivityQuantityIsSpreadOverTheActivitysWorkDays()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Structure", 1, #3/2/2026#)
        Dim lA As cTask = AddTask(lProject, lBand, "A", #3/2/2026#, #3/5/2026#, 2)
        Dim lPermit As cResource = AddResource(lProject, "Permit")
        lPermit.CostInterval = eResourceCostInterval.perActivity
        Assign(lPermit, lA, 1)

        lProject.Resources.UpdateAssignments()

        Assert.Equal(4, lPermit.AssignedDays.Count)
        Assert.Equal(0.25F, lPermit.AssignedDays(#3/3/2026#).AssignedQuantity)
        Assert.Equal(1.0F, lPermit.TotalQuantityAssigned)
    End Sub

    ''' <summary>
    ''' Edit > Resources > New Res with no category selected, on a project without categories: as
    ''' the imports do, the first new resource makes the category "Resources" and the next joins it.
    ''' </summary>
    <Fact>
    Public Sub NewResourcesWithoutASelectedCategoryGoIntoTheFirstCategory()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lForm As New frmResourcesEdit(lProject, eResourceDisplayMode.AssignmentSetting)
        mForms.Add(lForm)
        lForm.Show()

        lForm.btnNewResource.PerformClick()
        lForm.tvwResources.SelectedNode = Nothing
        lForm.btnNewResource.PerformClick()

        Dim lCategory As cResourceCategory = lProject.ResourceCategories.CategoryList.Single()
        Assert.Equal("Resources", lCategory.Name)
        Assert.Equal(2, lProject.Resources.Count)
        Assert.All(lProject.Resources.ResourceList, Sub(r) Assert.Same(lCategory, r.Category))
        Assert.All(lProject.Resources.ResourceList, Sub(r) Assert.Equal(lCategory.ID, r.CategoryID))
    End Sub

    ''' <summary>
    ''' Edit > Resources > File > Open of a resource file, twice, into a project that has a resource
    ''' of its own: the file's resources come in once, under IDs of their own.
    ''' </summary>
    <Fact>
    Public Sub AResourceFileOpenedTwiceAddsEachOfItsResourcesOnce()
        Dim lFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "FormsJobsTests-" & Guid.NewGuid().ToString("N") & ".crf")
        Try
            Dim lLibrary As cDalreliaProject = NewProject()
            AddResource(lLibrary, "Crew")
            AddResource(lLibrary, "Crane")
            Assert.Equal(lFile, lLibrary.Resources.SaveResourcesToFile(lLibrary.ResourceCategories, lFile))

            Dim lProject As cDalreliaProject = NewProject()
            AddResource(lProject, "Surveyor")
            lProject.Resources.LoadResourcesFromFile(lProject, lProject.ResourceCategories, lFile)
            lProject.Resources.LoadResourcesFromFile(lProject, lProject.ResourceCategories, lFile)

            Assert.Equal(New List(Of String) From {"Crane", "Crew", "Surveyor"}, lProject.Resources.ResourceList.Select(Function(r) r.Name).OrderBy(Function(n) n).ToList())
            Assert.Equal(3, lProject.Resources.ResourceList.Select(Function(r) r.ID).Distinct().Count())
        Finally
            IO.File.Delete(lFile)
        End Try
    End Sub

#End Region

#Region " Tables "

    ''' <summary>
    ''' View > Table > Bands binds the grid to a table of the bands; under Mono the grid's column
    ''' sizing by cells must wait until the bound grid is shown.
    ''' </summary>
    <Fact>
    Public Sub TheBandsTableShowsARowForEachBand()
        Dim lProject As cDalreliaProject = NewProject()
        AddBand(lProject, "Design", 1, #3/2/2026#)
        AddBand(lProject, "Build", 4, #3/16/2026#)
        Dim lMainBefore As frmMain = MainModule.ofMain
        If lMainBefore Is Nothing Then mForms.Add(New frmMain)

        Dim lTable As New frmTableBands(lProject, lProject.Bands)
        mForms.Add(lTable)
        lTable.Show()
        Application.DoEvents()

        Assert.Equal(2, lTable.dgvBands.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        Assert.Equal(DataGridViewAutoSizeColumnsMode.AllCells, lTable.dgvBands.AutoSizeColumnsMode)
        MainModule.ofMain = lMainBefore
    End Sub

    ''' <summary>
    ''' Shows pTable while a timer answers message boxes with OK; returns the texts of the boxes
    ''' and of any error the form's events raised.
    ''' </summary>
    Private Function ShowTable(ByVal pTable As Form) As List(Of String)
        Dim lMessages As New List(Of String)
        mForms.Add(pTable)
        Dim lOnError As Threading.ThreadExceptionEventHandler = Sub(s, e) lMessages.Add(e.Exception.Message)
        AddHandler Application.ThreadException, lOnError
        lMessages.AddRange(AnsweringMessageBoxes(Sub()
                                                     pTable.Show()
                                                     Dim lUntil As Date = Now.AddSeconds(1)
                                                     While Now < lUntil
                                                         Application.DoEvents()
                                                     End While
                                                 End Sub))
        RemoveHandler Application.ThreadException, lOnError
        Return lMessages
    End Function

    ''' <summary>
    ''' View > Table > Cost Accounting: the bands grid is bound while the form loads; its selection
    ''' handler waits for the load, so no "Error Loading Table" box shows.
    ''' </summary>
    <Fact>
    Public Sub TheCostAccountingTableLoadsWithoutAnError()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Design", 1, #3/2/2026#)
        AddTask(lProject, lBand, "Survey", #3/2/2026#, #3/6/2026#, 2)
        Dim lMainBefore As frmMain = MainModule.ofMain
        If lMainBefore Is Nothing Then mForms.Add(New frmMain)

        Dim lTable As New frmTableAccounting(lProject, lProject.Tasks)
        Dim lMessages As List(Of String) = ShowTable(lTable)
        MainModule.ofMain = lMainBefore

        Assert.Empty(lMessages)
        Assert.Equal("Survey", lTable.dgvTasks.Rows(0).Cells(1).Value)
    End Sub

    ''' <summary>
    ''' The cost accounting tables fill their data set from a new project whose band has no
    ''' activities yet.
    ''' </summary>
    <Fact>
    Public Sub TheCostAccountingDataOfANewProjectHasItsProjectAndBandRows()
        ' File > New: a project with its first band.
        Dim lMainBefore As frmMain = MainModule.ofMain
        Dim lProjectBefore As cDalreliaProject = MainModule.CasProj
        MainModule.OpenFileName = Nothing
        Dim lMain As New frmMain
        mForms.Add(lMain)
        lMain.Show()
        lMain.CreateNewProject(#3/2/2026#, #6/30/2026#)
        Dim lProject As cDalreliaProject = CType(lMain.ActiveMdiChild, frmChart).Project

        Dim lData As New dsCostAccounting
        lData.InitializeData(lProject)
        MainModule.ofMain = lMainBefore
        MainModule.CasProj = lProjectBefore

        Assert.Equal(1, lData.Projects.Rows.Count)
        Assert.Equal(lProject.Bands.Count, lData.Bands.Rows.Count)
    End Sub

    ''' <summary>
    ''' View > Table > Band Earned Value: the grids are bound once the bands' binding source is set
    ''' up, so the form is made and shows each band once, with the activities of the first.
    ''' </summary>
    <Fact>
    Public Sub TheBandEarnedValueTableShowsTheBandsAndTheActivitiesOfTheSelectedBand()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Design", 1, #3/2/2026#)
        AddTask(lProject, lBand, "Survey", #3/2/2026#, #3/6/2026#, 2)
        Dim lMainBefore As frmMain = MainModule.ofMain
        If lMainBefore Is Nothing Then mForms.Add(New frmMain)

        Dim lTable As New frmTableAccountingBands(lProject, lProject.Tasks)
        Assert.Empty(ShowTable(lTable))
        MainModule.ofMain = lMainBefore

        Assert.Equal(1, lTable.dgvBands.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        Assert.Equal("Design", lTable.dgvBands.Rows(0).Cells("BandName").Value)
        Assert.Equal("Survey", lTable.dgvTasks.Rows(0).Cells("TaskName").Value)
    End Sub

    ''' <summary>
    ''' The Band Earned Value table closed with its two splitters moved opens again with each
    ''' splitter where it was left.
    ''' </summary>
    <Fact>
    Public Sub TheBandEarnedValueTableOpensWithEachSplitterWhereItWasLeft()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Design", 1, #3/2/2026#)
        AddTask(lProject, lBand, "Survey", #3/2/2026#, #3/6/2026#, 2)
        Dim lMainBefore As frmMain = MainModule.ofMain
        If lMainBefore Is Nothing Then mForms.Add(New frmMain)
        Dim lFile As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" &
            Dalrelia.My.MySettingsProperty.Settings.DalreliaProjectDefaultDirectory & "\DialogSettings\frmTableAccountingBands.csf"
        Try
            Dim lFirst As New frmTableAccountingBands(lProject, lProject.Tasks)
            Assert.Empty(ShowTable(lFirst))
            lFirst.SplitContainer1.SplitterDistance = 200
            lFirst.SplitContainer2.SplitterDistance = 300
            lFirst.Close()

            Dim lAgain As New frmTableAccountingBands(lProject, lProject.Tasks)
            Assert.Empty(ShowTable(lAgain))
            Assert.Equal(200, lAgain.SplitContainer1.SplitterDistance)
            Assert.Equal(300, lAgain.SplitContainer2.SplitterDistance)
        Finally
            MainModule.ofMain = lMainBefore
            IO.File.Delete(lFile)
        End Try
    End Sub

    ''' <summary>
    ''' View > Table > Shadow Project after a five-day activity is changed to a calendar span
    ''' (Change Duration Type) since its shadow was opened: the table shows 5 calendar days, not the
    ''' work minutes last stored for it over the minutes of a calendar day.
    ''' </summary>
    <Fact>
    Public Sub TheShadowTableShowsTheDurationOfAnActivityUnderItsNewDurationType()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Design", 1, #3/2/2026#)
        AddTask(lProject, lBand, "Survey", #3/9/2026#, #3/13/2026#, 2)
        Dim lFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "FormsJobsShadow-" & Guid.NewGuid().ToString("N") & ".cdb")
        Assert.True(lProject.SaveProject(lFile, False))
        Assert.True(lProject.LoadShadowProject(lFile))
        IO.File.Delete(lFile)
        lProject.Tasks.ChangeDurationType(eDurationType.SpanTime)
        Dim lMainBefore As frmMain = MainModule.ofMain
        If lMainBefore Is Nothing Then mForms.Add(New frmMain)

        Dim lTable As New frmTableShadow(lProject)
        Assert.Empty(ShowTable(lTable))
        MainModule.ofMain = lMainBefore
        lTable.cboTables.SelectedItem = "Tasks"

        Assert.Equal("Cal Days", lTable.dgvShadow.Rows(0).Cells("DurationType").Value)
        Assert.Equal(5.0F, CSng(lTable.dgvShadow.Rows(0).Cells("Duration").Value))
    End Sub

    ''' <summary>
    ''' View > Table > Activities: selecting a row, the last one too, lists the activity's links in
    ''' the Predecessors and Successors panes.
    ''' </summary>
    <Fact>
    Public Sub TheActivitiesTableListsTheLinksOfTheSelectedActivity()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Design", 1, #3/2/2026#)
        Dim lSurvey As cTask = AddTask(lProject, lBand, "Survey", #3/2/2026#, #3/6/2026#, 2)
        Dim lDraw As cTask = AddTask(lProject, lBand, "Draw", #3/9/2026#, #3/13/2026#, 3)
        Dim lLinks As New cCopiedLinksList
        lLinks.Add("0", lSurvey.ID, lDraw.ID, eRelationType.FinishToStart, 0)
        lProject.Tasks.AddRelationshipsCheckLinkIntegrity(lLinks)
        Dim lMainBefore As frmMain = MainModule.ofMain
        If lMainBefore Is Nothing Then mForms.Add(New frmMain)

        Dim lTable As New frmTableTasks(lProject, lProject.Tasks)
        Assert.Empty(ShowTable(lTable))
        MainModule.ofMain = lMainBefore

        ' The list's last line is its last activity, and a click on it selects that activity.
        lTable.dgvTasks.CurrentCell = lTable.dgvTasks.Rows(lTable.dgvTasks.Rows.Count - 1).Cells(1)
        Assert.Same(lDraw, lTable.btnGotoActivity.Tag)
        Assert.Equal("Survey", lTable.dgvPredecessors.Rows(0).Cells(1).Value)
        Assert.Equal(0, lTable.dgvSuccessors.Rows.Count)
        lTable.dgvTasks.CurrentCell = lTable.dgvTasks.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = lSurvey.ID).Cells(1)
        Assert.Equal("Draw", lTable.dgvSuccessors.Rows(0).Cells(1).Value)
        Assert.Equal(0, lTable.dgvPredecessors.Rows.Count)
    End Sub

#End Region

#Region " Calendars "

    ''' <summary>
    ''' A holiday added in the calendar's holiday list (Edit Holidays, then OK) counts as a change of
    ''' work time, so the chart keeps work durations and the finish of an activity over the holiday
    ''' moves a day later.
    ''' </summary>
    <Fact>
    Public Sub AHolidayFromTheHolidayListMovesTheFinishOfAnActivityOverIt()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Structure", 1, #3/2/2026#)
        ' A runs Mon 2 - Fri 6 March, five work days.
        Dim lA As cTask = AddTask(lProject, lBand, "A", #3/2/2026#, #3/6/2026#, 2)
        lA.DurationType = eDurationType.WorkTime
        ' Reading Duration stores the work duration the finish is worked out from.
        Dim lDuration As Long = lA.Duration
        Dim lForm As New frmCalendar(lProject, lProject.ProjSpan)
        mForms.Add(lForm)
        lForm.LoadCalInfo()

        Dim lHoliday As New cHoliday
        lHoliday.HolidayDate = #3/4/2026#
        lHoliday.Name = "Closed"
        Dim lCalendar As cCalendar = lProject.ProjSpan.Calendars(1)
        lCalendar.Holidays = New colHolidays
        lCalendar.Holidays.Add(lHoliday)
        lProject.ProjSpan.ResetCalendarHolidays(-1)
        lForm.Update_Calendar()

        Assert.True(lForm.mCalTimeWorkingUpdated)
        lProject.Tasks.ResetEndDayFromDuration()
        Assert.Equal(#3/9/2026#, lA.Finish.Date)
    End Sub

    ''' <summary>
    ''' A calendar span set later at both ends, as the calendar properties set it, starts on its new
    ''' first day and numbers its days from there.
    ''' </summary>
    <Fact>
    Public Sub ASpanMovedLaterAtBothEndsStartsOnItsNewFirstDay()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lSpan As cProjectSpan = lProject.ProjSpan

        lSpan.SpanStart = #3/16/2026#
        lSpan.SpanEnd = #7/31/2026#
        lSpan.InitializeCalendarDays(lProject)

        Assert.Equal(#3/16/2026#, lSpan.FirstDay.DayDate)
        Assert.Equal(#7/31/2026#, lSpan.Lastday.DayDate)
        Assert.Equal(1, lSpan.FirstDay.SpanDays)
        Assert.Equal(138, lSpan.Lastday.SpanDays)
    End Sub

    ''' <summary>
    ''' Under a culture that writes the day first, the calendar window shows the month it displays:
    ''' April 2026 starts on a Wednesday, the third button of its Monday-first week.
    ''' </summary>
    <Fact>
    Public Sub TheCalendarWindowShowsItsMonthUnderADayFirstCulture()
        Dim lCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
            Dim lProject As cDalreliaProject = NewProject()
            Dim lForm As New frmCalendar(lProject, lProject.ProjSpan)
            mForms.Add(lForm)
            Dim lMonth As MyCalendar = lForm.mycalMonth
            lMonth.FormLoaded = True
            lMonth.DisplayDate = #4/15/2026#

            Dim lPaint As MethodInfo = GetType(Control).GetMethod("OnPaint", BindingFlags.NonPublic Or BindingFlags.Instance)
            Using lBitmap As New Bitmap(10, 10), lGraphics As Graphics = Graphics.FromImage(lBitmap)
                lPaint.Invoke(lMonth, New Object() {New PaintEventArgs(lGraphics, New Rectangle(0, 0, 10, 10))})
            End Using

            Dim lFirst As Object = lMonth.Controls.Find("btnDay3", False)(0).Tag
            Assert.IsType(Of cCalendarDay)(lFirst)
            Assert.Equal(#4/1/2026#, CType(lFirst, cCalendarDay).DayDate)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = lCulture
        End Try
    End Sub

    ''' <summary>
    ''' Edit Holidays: a press on a row enables Edit Holiday, and Ctrl takes the row out of the
    ''' selection. Edit Holiday, or a double-click on the list, then opens no editor and disables
    ''' Edit Holiday.
    ''' </summary>
    <Fact>
    Public Sub EditingTheHolidayListWithNoRowSelectedOpensNoEditor()
        Dim lHolidays As New colHolidays
        lHolidays.Add(New cHoliday(#1/1/2026#) With {.Name = "New Year"})
        Dim lForm As frmHolidays = Shown(New frmHolidays(NewProject(), lHolidays))
        Dim lList As ListView = lForm.lvwHolidays
        Dim lRow As Rectangle = lList.Items(0).Bounds
        GetType(ListView).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lList, {New MouseEventArgs(MouseButtons.Left, 1, lRow.X + 2, lRow.Y + 2, 0)})
        lList.Items(0).Selected = False
        Assert.True(lForm.btnEditHoliday.Enabled)

        lForm.btnEditHoliday.PerformClick()
        Assert.False(lForm.btnEditHoliday.Enabled)
        GetType(ListView).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lList, {EventArgs.Empty})
        Assert.False(lForm.btnEditHoliday.Enabled)
    End Sub

    ''' <summary>
    ''' The holiday editor opened with no holiday makes one on Save, from its month, day and year.
    ''' </summary>
    <Fact>
    Public Sub TheHolidayEditorOpenedWithNoHolidaySavesANewOne()
        Dim lEdit As frmEditHoliday = Shown(New frmEditHoliday(Nothing, New colHolidays))
        lEdit.dtpMonth.Value = #7/4/2026#
        lEdit.dtpDay.Value = #7/4/2026#
        lEdit.dtpStartYear.Value = #7/4/2026#
        lEdit.dtpEndYear.Value = #7/4/2026#
        lEdit.txtName.Text = "Independence"

        lEdit.cmdSave.PerformClick()
        Assert.Equal(#7/4/2026#, lEdit.Holiday.HolidayDate)
        Assert.Equal("Independence", lEdit.Holiday.Name)
    End Sub

#End Region

#Region " Chart window "

    ''' <summary>
    ''' File > New in a main window of its own; both windows are disposed with the test's forms.
    ''' </summary>
    Private Function NewChartFromFileNew() As frmChart
        MainModule.OpenFileName = Nothing
        Dim lMain As New frmMain
        mForms.Add(lMain)
        lMain.Show()
        lMain.CreateNewProject(#3/2/2026#, #6/30/2026#)
        Dim lChart As frmChart = CType(lMain.ActiveMdiChild, frmChart)
        mForms.Add(lChart)
        Return lChart
    End Function

    ''' <summary>
    ''' Chart right-click > Create... > Rich Note, then typing: the keys go into the note's rich text
    ''' editor, and leaving it writes the text into the note, which keeps it in the project file.
    ''' </summary>
    <Fact>
    Public Sub TextTypedIntoANewRichNoteIsKeptInTheNoteAndItsFile()
        Dim lMainBefore As frmMain = MainModule.ofMain
        Dim lProjectBefore As cDalreliaProject = MainModule.CasProj
        Dim lChart As frmChart = NewChartFromFileNew()
        Dim lProject As cDalreliaProject = lChart.Project
        Try
            ' Where the right button was pressed.
            GetType(frmChart).GetField("mouseAtDay", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(lChart, lProject.ProjSpan.Day(#3/16/2026#))
            GetType(frmChart).GetField("mouseAtRow", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(lChart, lProject.ChartRows(4))
            lChart.cmuChartCreateRichNote.PerformClick()
            Dim lNote As cTextBox = lChart.mSelectedTextBox
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(lChart, New Object() {New KeyPressEventArgs("B"c)})
            ' The rest is typed in the editor; it wraps in the note's width.
            lChart.rtbText.SelectedText = "eta rich"
            GetType(Control).GetMethod("OnValidated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(lChart.rtbText, New Object() {EventArgs.Empty})
            Assert.Contains("Beta rich", lNote.Text)

            Dim lFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "FormsJobsRichNote-" & Guid.NewGuid().ToString("N") & ".cdb")
            Assert.True(lProject.SaveProject(lFile, False))
            Dim lLoaded As New cDalreliaProject
            Assert.True(lProject.LoadProject(lFile, lLoaded))
            IO.File.Delete(lFile)
            Assert.Contains("Beta rich", lLoaded.ChartTextBoxes.TextBoxList.Single(Function(n) n.IsChartNoteRTF).Text)
        Finally
            MainModule.ofMain = lMainBefore
            MainModule.CasProj = lProjectBefore
        End Try
    End Sub

    ''' <summary>
    ''' File > Export > Excel 07 Data (xlsx) > Accounting Data writes the project's activities into
    ''' the workbook named in the save dialog.
    ''' </summary>
    <Fact>
    Public Sub TheXlsxAccountingDataExportWritesTheProjectsActivities()
        Dim lMainBefore As frmMain = MainModule.ofMain
        Dim lProjectBefore As cDalreliaProject = MainModule.CasProj
        Dim lSettings() As String = {"DalreLiaExportLastFileName", "DalreLiaExportLastFilePath", "DalreLiaExportLastFileNameFullPath", "DalreliaExportFileDefaultExtension"}
        Dim lSettingsBefore() As Object = lSettings.Select(Function(n) Dalrelia.My.MySettingsProperty.Settings(n)).ToArray()
        Dim lChart As frmChart = NewChartFromFileNew()
        AddTask(lChart.Project, lChart.Project.Bands.FirstBand, "Survey", #3/2/2026#, #3/6/2026#, 3)
        Dim lFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "FormsJobsAccounting-" & Guid.NewGuid().ToString("N") & ".xlsx")
        Dim lMessages As New List(Of String)
        Dim lField As Func(Of String, Object) = Function(n) GetType(FileDialog).GetField(n, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(lChart.SaveFileDialog)
        Try
            ' The save dialog gets the file's name, and message boxes are answered with OK.
            Using lTimer As New System.Windows.Forms.Timer()
                lTimer.Interval = 50
                AddHandler lTimer.Tick,
                    Sub()
                        If CType(lField("fileNameComboBox"), ComboBox).Visible Then
                            CType(lField("fileNameComboBox"), ComboBox).Text = lFile
                            CType(lField("openSaveButton"), Button).PerformClick()
                        End If
                        For Each lBox As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm").ToList()
                            lMessages.Add(CStr(lBox.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(lBox)))
                            lBox.Controls.OfType(Of Button)().First().PerformClick()
                        Next
                    End Sub
                lTimer.Start()
                lChart.mnuFileExportXlsxAccountingData.PerformClick()
            End Using

            Assert.Equal("File: " & lFile & vbCrLf & "has been saved", lMessages.Single())
            moduleExcel.UseConfiguredOleDbProvider()
            Dim lActivities As New DataTable
            Using lConnection As Common.DbConnection = moduleExcel.NewOleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & lFile & ";Extended Properties=""Excel 12.0 Xml;HDR=YES;""")
                lConnection.Open()
                lActivities.Load(moduleExcel.NewOleDbCommand("SELECT * FROM [Activities$]", lConnection).ExecuteReader())
            End Using
            Assert.Equal("Survey", lActivities.Rows.Cast(Of DataRow).Single()("TaskName"))
        Finally
            IO.File.Delete(lFile)
            For i As Integer = 0 To lSettings.Length - 1
                Dalrelia.My.MySettingsProperty.Settings(lSettings(i)) = lSettingsBefore(i)
            Next
            MainModule.ofMain = lMainBefore
            MainModule.CasProj = lProjectBefore
        End Try
    End Sub

    ''' <summary>
    ''' Edit > Project Properties, autosave every minute: the chart's autosave timer runs at the new
    ''' interval as soon as the dialog is closed with OK.
    ''' </summary>
    <Fact>
    Public Sub AnAutosaveIntervalSetInTheProjectPropertiesTakesEffectAtOnce()
        Dim lMainBefore As frmMain = MainModule.ofMain
        Dim lProjectBefore As cDalreliaProject = MainModule.CasProj
        Dim lEnabledBefore As Boolean = Dalrelia.My.MySettingsProperty.Settings.DalreliaProjectAutoSaveEnabled
        Dim lMinutesBefore As Integer = Dalrelia.My.MySettingsProperty.Settings.DalreliaProjectAutoSaveIntervalMinutes
        Dim lIntervalBefore As Integer = Dalrelia.My.MySettingsProperty.Settings.DalreLiaProjectAutoSaveInterval
        Dalrelia.My.MySettingsProperty.Settings.DalreliaProjectAutoSaveIntervalMinutes = 10
        Dim lChart As frmChart = NewChartFromFileNew()
        Try
            Using lTimer As New System.Windows.Forms.Timer()
                lTimer.Interval = 50
                AddHandler lTimer.Tick,
                    Sub()
                        For Each lForm As frmProperties In Application.OpenForms.OfType(Of frmProperties)().Where(Function(f) f.Visible).ToList()
                            lForm.chkAutoSaveEnabled.Checked = True
                            lForm.nudAutoSaveIntervalMinutes.Value = 1
                            lForm.btnOK.PerformClick()
                        Next
                    End Sub
                lTimer.Start()
                lChart.mnuEditProjectProperties.PerformClick()
            End Using

            Assert.Equal(MainModule.conSecondsPerMinute * 1000, lChart.tmrAutoSave.Interval)
            Assert.True(lChart.tmrAutoSave.Enabled)
        Finally
            lChart.tmrAutoSave.Stop()
            Dalrelia.My.MySettingsProperty.Settings.DalreliaProjectAutoSaveEnabled = lEnabledBefore
            Dalrelia.My.MySettingsProperty.Settings.DalreliaProjectAutoSaveIntervalMinutes = lMinutesBefore
            Dalrelia.My.MySettingsProperty.Settings.DalreLiaProjectAutoSaveInterval = lIntervalBefore
            MainModule.ofMain = lMainBefore
            MainModule.CasProj = lProjectBefore
        End Try
    End Sub

#End Region

#Region " Image and name properties "

    ''' <summary>
    ''' A picture's Properties show its border line width, and Apply gives the picture the width
    ''' typed in.
    ''' </summary>
    <Fact>
    Public Sub APicturesBorderWidthIsShownAndKeptByApply()
        Dim lMainBefore As frmMain = MainModule.ofMain
        Dim lProjectBefore As cDalreliaProject = MainModule.CasProj
        Try
            Dim lProject As cDalreliaProject = NewChartFromFileNew().Project
            Dim lImage As New cImage(lProject, lProject.ProjSpan.Day(#3/9/2026#), lProject.ChartRows(2))
            lProject.Images.AddByGUID(lImage)
            lImage.ImageBorderLineStyle.SetLineWidthInches(0.05, MainModule.sPixelsXPerInch)
            Dim lForm As New frmPropertiesImage(lProject, lImage)
            mForms.Add(lForm)
            lForm.Show()
            Assert.Equal(0.05D, lForm.nudBorderLineWidth.Value)

            lForm.nudBorderLineWidth.Value = 0.25D
            lForm.btnApply.PerformClick()
            Assert.Equal(0.25F, lImage.ImageBorderLineStyle.LineWidthInches)
        Finally
            MainModule.ofMain = lMainBefore
            MainModule.CasProj = lProjectBefore
        End Try
    End Sub

    ''' <summary>
    ''' Band name properties of a band in a class of its own: Reset to Default, then OK, gives the
    ''' name its class's default and leaves that default as it was.
    ''' </summary>
    <Fact>
    Public Sub ResettingABandNameTakesTheDefaultOfTheBandsClass()
        Dim lMainBefore As frmMain = MainModule.ofMain
        Dim lProjectBefore As cDalreliaProject = MainModule.CasProj
        Try
            Dim lProject As cDalreliaProject = NewChartFromFileNew().Project
            Dim lSteel As cProperties = lProject.Properties.Clone(lProject)
            lSteel.Name = "Steel"
            lProject.PropertiesCollection.Add(lSteel)
            Dim lCaps As Boolean = Not lProject.Properties.BandNameDefault.AllCaps
            lSteel.BandNameDefault.AllCaps = lCaps
            Dim lBand As cBand = lProject.Bands.FirstBand
            lBand.Properties = lSteel
            Dim lForm As New frmPropertiesName(lBand.BandName, lBand, lProject)
            mForms.Add(lForm)
            lForm.Show()

            lForm.btnResetToDefault.PerformClick()
            lForm.btnOK.PerformClick()
            Assert.Equal(lCaps, lSteel.BandNameDefault.AllCaps)
            Assert.Same(lSteel.BandNameDefault, lBand.BandName.PropertiesNote)
        Finally
            MainModule.ofMain = lMainBefore
            MainModule.CasProj = lProjectBefore
        End Try
    End Sub

#End Region

#Region " Cost tables "

    ''' <summary>
    ''' Edit > Cost Accounting, Band tab, band actual-cost table (frmTaskActualCosts, whose new-row
    ''' handling the planned-value tables share): a click into the new-row line starts a row, Return
    ''' moves on to the new-row line and a click into a cell leaves it. Under Mono the grid threw
    ''' there; the row, never given a value, is not saved.
    ''' </summary>
    <Fact>
    Public Sub ANewCostRowLeftWithoutAValueLeavesNoCostAndNoError()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Design", 1, #3/2/2026#)
        Dim lMainBefore As frmMain = MainModule.ofMain
        If lMainBefore Is Nothing Then mForms.Add(New frmMain)
        Dim lTable As New frmTaskActualCosts(lProject, lBand)
        mForms.Add(lTable)
        lTable.Show()
        Try
            With lTable.dgvActualCosts
                .CurrentCell = .Rows(.NewRowIndex).Cells("ActualCost")
                Application.DoEvents()
                .CurrentCell = .Rows(.NewRowIndex).Cells("ActualCost")
                Application.DoEvents()
                .CurrentCell = .Rows(0).Cells("Description")
                Application.DoEvents()
            End With
            lTable.btnSave.PerformClick()
        Finally
            MainModule.ofMain = lMainBefore
        End Try
        Assert.Equal(0, lBand.ActualCosts.Count)
    End Sub

#End Region

#Region " Program folder "

    ''' <summary>
    ''' The start, reading the user's settings, makes the program's folder under Documents, which a
    ''' new user does not have yet; autosaves of unsaved projects and logs go there.
    ''' </summary>
    <Fact>
    Public Sub TheStartMakesTheProgramsFolderUnderDocuments()
        Dim lSettings As Dalrelia.My.MySettings = Dalrelia.My.MySettingsProperty.Settings
        Dim lDirectoryBefore As String = lSettings.DalreliaProjectDefaultDirectory
        lSettings.DalreliaProjectDefaultDirectory = "FormsJobs-" & Guid.NewGuid().ToString("N")
        Dim lFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), lSettings.DalreliaProjectDefaultDirectory)
        Try
            MainModule.SetUserSettingsFromSaved()
            Assert.True(IO.Directory.Exists(lFolder))
        Finally
            If IO.Directory.Exists(lFolder) Then IO.Directory.Delete(lFolder)
            lSettings.DalreliaProjectDefaultDirectory = lDirectoryBefore
        End Try
    End Sub

#End Region

#Region " Search results on the chart "

    ''' <summary>
    ''' Search > Activities by Name, Select, once with all fragments and then with any fragment:
    ''' each search's matches join the search selection, so the second search adds to the first.
    ''' </summary>
    <Fact>
    Public Sub SearchesByNameAddTheirMatchesToTheSearchSelection()
        Dim lMainBefore As frmMain = MainModule.ofMain
        Dim lProjectBefore As cDalreliaProject = MainModule.CasProj
        Dim lChart As frmChart = NewChartFromFileNew()
        Dim lProject As cDalreliaProject = lChart.Project
        Try
            lProject.ChartRows.AddRows(8)
            Dim lBand As cBand = lProject.Bands.FirstBand
            AddTask(lProject, lBand, "Pour Slab L2", #3/2/2026#, #3/6/2026#, 3)
            AddTask(lProject, lBand, "Pour Wall", #3/9/2026#, #3/13/2026#, 4)
            AddTask(lProject, lBand, "Slab Edge", #3/16/2026#, #3/20/2026#, 5)
            AddTask(lProject, lBand, "Roof", #3/23/2026#, #3/27/2026#, 6)

            Dim lSearch As New frmSearchActivitiesByName(lProject.Tasks, lChart.SelectedTasks, lProject)
            mForms.Add(lSearch)
            lSearch.Show()
            lSearch.rbnSelectActivities.Checked = True
            lSearch.rbnActivityNameContainingAll.Checked = True
            lSearch.txtName1.Text = "slab"
            lSearch.btnSearch.PerformClick()
            lSearch.rbnActivityNameContainingAny.Checked = True
            lSearch.txtName1.Text = "roof"
            lSearch.btnSearch.PerformClick()

            Assert.Equal("Pour Slab L2,Roof,Slab Edge", Names(lProject.Tasks.SearchSelected()))
            Assert.Equal("Pour Slab L2,Roof,Slab Edge", Names(lChart.SelectedTasks))
        Finally
            MainModule.ofMain = lMainBefore
            MainModule.CasProj = lProjectBefore
        End Try
    End Sub

    ''' <summary>
    ''' Search > Search All, activity number tab: a start number too long for a whole number opens
    ''' the range like a blank start, and the search runs.
    ''' </summary>
    <Fact>
    Public Sub SearchAllTakesAStartNumberBeyondTheLongRangeAsABlankStart()
        Dim lMainBefore As frmMain = MainModule.ofMain
        Dim lProjectBefore As cDalreliaProject = MainModule.CasProj
        Dim lChart As frmChart = NewChartFromFileNew()
        Dim lProject As cDalreliaProject = lChart.Project
        Try
            lProject.ChartRows.AddRows(8)
            Dim lBand As cBand = lProject.Bands.FirstBand
            AddTask(lProject, lBand, "Survey", #3/2/2026#, #3/6/2026#, 3)
            AddTask(lProject, lBand, "Design", #3/9/2026#, #3/13/2026#, 4)

            Dim lSearch As New frmSearchAll(lProject, lProject.Bands, lProject.Tasks, lChart.SelectedTasks)
            mForms.Add(lSearch)
            lSearch.Show()
            lSearch.tabcontrolSearchAll.SelectedIndex = 0
            lSearch.rbnActivityNumberSearchSourceAll.Checked = True
            lSearch.rbnActivityNumberResultSelect.Checked = True
            lSearch.txtActivityNumber.Text = ""
            lSearch.txtActivityNumberStartRange.Text = "99999999999999999999"
            lSearch.txtActivityNumberEndRange.Text = ""
            lSearch.btnAdd.PerformClick()
            lSearch.btnSearch.PerformClick()

            Assert.Equal("Design,Survey", Names(lChart.SelectedTasks))
            Assert.Equal("2 Activities Found", lSearch.lblActivitiesFound.Text)
        Finally
            MainModule.ofMain = lMainBefore
            MainModule.CasProj = lProjectBefore
        End Try
    End Sub

    ''' <summary>
    ''' Search > Search All, activity code tab, containing any, searching the current selection: an
    ''' activity that has the code as its second code is found, and the selection being searched
    ''' stays as it was.
    ''' </summary>
    <Fact>
    Public Sub SearchAllFindsASecondCodeInTheSelectionWithoutChangingIt()
        Dim lMainBefore As frmMain = MainModule.ofMain
        Dim lProjectBefore As cDalreliaProject = MainModule.CasProj
        Dim lChart As frmChart = NewChartFromFileNew()
        Dim lProject As cDalreliaProject = lChart.Project
        Try
            lProject.ChartRows.AddRows(8)
            Dim lBand As cBand = lProject.Bands.FirstBand
            Dim lArea As New cActivitySearchCode(lProject, "Area", "North", "")
            lArea.ID = 7
            Dim lPhase As New cActivitySearchCode(lProject, "Phase", "One", "")
            lPhase.ID = 8
            Dim lSurvey As cTask = AddTask(lProject, lBand, "Survey", #3/2/2026#, #3/6/2026#, 3)
            lSurvey.TaskSearchCode1 = lPhase
            lSurvey.TaskSearchCode2 = lArea
            Dim lDesign As cTask = AddTask(lProject, lBand, "Design", #3/9/2026#, #3/13/2026#, 4)
            lDesign.TaskSearchCode1 = lPhase

            Dim lSelected As colTasks = lChart.SelectedTasks
            lSelected.Add(lSurvey, False)
            lSelected.Add(lDesign, False)
            Dim lSearch As New frmSearchAll(lProject, lProject.Bands, lProject.Tasks, lSelected)
            mForms.Add(lSearch)

            Dim lFound As colTasks = lSearch.ActivitiesWithSearchCodeContaining(Nothing, lSelected, lSelected, 7, 0, 0, 0, 0, 0)

            Assert.Equal("Survey", Names(lFound))
            Assert.Equal("Design,Survey", Names(lSelected))
        Finally
            MainModule.ofMain = lMainBefore
            MainModule.CasProj = lProjectBefore
        End Try
    End Sub

#End Region

#Region " Activity CSV "

    ''' <summary>
    ''' A project with band Design, its sub-band Walls and Walls' sub-band Doors, one activity in
    ''' each.
    ''' </summary>
    Private Shared Function NestedBandsProject() As cDalreliaProject
        Dim lProject As cDalreliaProject = NewProject()
        Dim lDesign As cBand = AddBand(lProject, "Design", 1, #3/2/2026#)
        Dim lWalls As cBand = AddBand(lProject, "Walls", 3, #3/9/2026#)
        Dim lDoors As cBand = AddBand(lProject, "Doors", 5, #3/16/2026#)
        lWalls.ChangeToSubBandofParentBand(lDesign)
        lDoors.ChangeToSubBandofParentBand(lWalls)
        AddTask(lProject, lDesign, "Survey", #3/2/2026#, #3/6/2026#, 2)
        AddTask(lProject, lWalls, "Brick", #3/9/2026#, #3/13/2026#, 4)
        AddTask(lProject, lDoors, "Hang", #3/16/2026#, #3/20/2026#, 6)
        Return lProject
    End Function

    ''' <summary>
    ''' The fields of each line pWrite writes after pHeader, read as a CSV reader reads them.
    ''' </summary>
    Private Shared Function CsvLines(ByVal pHeader As Action(Of IO.StreamWriter), ByVal pWrite As Action(Of IO.StreamWriter)) As List(Of String())
        Dim lStream As New IO.MemoryStream
        Dim lWriter As New IO.StreamWriter(lStream)
        pHeader(lWriter)
        pWrite(lWriter)
        lWriter.Flush()
        lStream.Position = 0
        Dim lLines As New List(Of String())
        Using lParser As New Microsoft.VisualBasic.FileIO.TextFieldParser(lStream)
            lParser.SetDelimiters(",")
            While Not lParser.EndOfData
                lLines.Add(lParser.ReadFields())
            End While
        End Using
        Return lLines
    End Function

    ''' <summary>
    ''' Save CSV of the Cost Accounting, Activities, Activities Impacted and Band Earned Value
    ''' tables, for bands three levels deep: each band and activity is written once, each line has a
    ''' field under each heading, and a band's ID is under BandID.
    ''' </summary>
    <Fact>
    Public Sub TheActivitiesCsvWritesEachBandOnceWithItsFieldsUnderTheHeadings()
        Dim lProject As cDalreliaProject = NestedBandsProject()
        Dim lAccounting As New frmTableAccounting(lProject, lProject.Tasks)
        mForms.Add(lAccounting)
        Dim lActivities As New frmTableTasks(lProject, lProject.Tasks)
        mForms.Add(lActivities)
        Dim lImpacted As New frmTableTasksImpacted(lProject, lProject.Tasks, eDataSetTableType.Impacted)
        mForms.Add(lImpacted)
        Dim lEarnedValue As New frmTableAccountingBands(lProject, lProject.Tasks)
        mForms.Add(lEarnedValue)

        Dim lFiles As New List(Of List(Of String()))
        lFiles.Add(CsvLines(AddressOf lAccounting.WriteTaskHeader, Sub(w) lAccounting.WriteBands(lProject.Bands, w)))
        lFiles.Add(CsvLines(AddressOf lActivities.WriteTaskHeader, Sub(w) lActivities.WriteBands(lProject.Bands, w)))
        lFiles.Add(CsvLines(AddressOf lImpacted.WriteTaskHeader, Sub(w) lImpacted.WriteBands(lProject.Bands, w)))
        lFiles.Add(CsvLines(AddressOf lEarnedValue.WriteTaskHeader, Sub(w) lEarnedValue.WriteBands(lProject.Bands, w)))

        For Each lLines As List(Of String()) In lFiles
            Dim lHeader As String() = lLines(0)
            Assert.Equal(47, lHeader.Length)
            Assert.Equal({"Design", "Survey", "Walls", "Brick", "Doors", "Hang"}, lLines.Skip(1).Select(Function(f) f(2)).ToArray())
            For Each lFields As String() In lLines
                Assert.Equal(lHeader.Length, lFields.Length)
            Next
            For Each lBand As cBand In lProject.Bands.BandList
                Dim lLine As String() = lLines.Single(Function(f) f(2) = lBand.Name)
                Assert.Equal(lBand.ID.ToString, lLine(Array.IndexOf(lHeader, "BandID")))
                Assert.Equal("None", lLine(Array.IndexOf(lHeader, "AccrualMethod")))
            Next
        Next
    End Sub

#End Region

#Region " Excel resource import "

    ''' <summary>
    ''' File > Import > Excel Resources on a workbook with one sheet, pSheet, whose text columns are
    ''' pColumns, with a line for each of pRows; returns the texts of the message boxes it shows.
    ''' </summary>
    Private Shared Function ImportResourceSheet(ByVal pProject As cDalreliaProject, ByVal pSheet As String, ByVal pColumns As String, ByVal ParamArray pRows As Object()()) As List(Of String)
        Dim lFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "FormsJobs-" & Guid.NewGuid().ToString("N") & ".xlsx")
        moduleExcel.UseConfiguredOleDbProvider()
        Dim lFactory As Data.Common.DbProviderFactory = Data.Common.DbProviderFactories.GetFactory("System.Data.OleDb")
        Try
            Using lConnection As Data.Common.DbConnection = lFactory.CreateConnection()
                lConnection.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & lFile & ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""
                lConnection.Open()
                Using lCommand As Data.Common.DbCommand = lConnection.CreateCommand()
                    lCommand.CommandText = "CREATE TABLE " & pSheet & " (" & pColumns.Replace(",", " TEXT,") & " TEXT)"
                    lCommand.ExecuteNonQuery()
                End Using
                For Each lRow As Object() In pRows
                    Using lCommand As Data.Common.DbCommand = lConnection.CreateCommand()
                        lCommand.CommandText = "INSERT INTO [" & pSheet & "$] (" & pColumns & ") VALUES (" & String.Join(", ", lRow.Select(Function(v) "?")) & ")"
                        For Each lValue As Object In lRow
                            Dim lParameter As Data.Common.DbParameter = lCommand.CreateParameter()
                            lParameter.Value = lValue
                            lCommand.Parameters.Add(lParameter)
                        Next
                        lCommand.ExecuteNonQuery()
                    End Using
                Next
            End Using
            Return AnsweringMessageBoxes(Sub() ReadExcelResourceDataSet(pProject, lFile))
        Finally
            IO.File.Delete(lFile)
        End Try
    End Function

    Private Shared Function CategoriesNamed(ByVal pCategories As colResourceCategories, ByVal pName As String) As List(Of cResourceCategory)
        Dim lFound As New List(Of cResourceCategory)
        For Each lCategory As cResourceCategory In pCategories.CategoryList
            If lCategory.Name = pName Then lFound.Add(lCategory)
            lFound.AddRange(CategoriesNamed(lCategory.Categories, pName))
        Next
        Return lFound
    End Function

    ''' <summary>
    ''' A Categories sheet that lists each category before its parent's own line, two levels deep,
    ''' and the same sheet imported again: each category is made once, under its parent.
    ''' </summary>
    <Fact>
    Public Sub ACategoryListedBeforeItsParentIsMadeOnceUnderIt()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lRows As Object()() = {New Object() {"Masons", "Trades"}, New Object() {"Trades", "Crafts"}, New Object() {"Crafts", ""}}
        For lImport As Integer = 1 To 2
            Assert.Empty(ImportResourceSheet(lProject, "Categories", "CategoryName,CategoryParent", lRows))
            Dim lCrafts As cResourceCategory = CategoriesNamed(lProject.ResourceCategories, "Crafts").Single()
            Dim lTrades As cResourceCategory = CategoriesNamed(lProject.ResourceCategories, "Trades").Single()
            Dim lMasons As cResourceCategory = CategoriesNamed(lProject.ResourceCategories, "Masons").Single()
            Assert.Same(lCrafts, lProject.ResourceCategories.CategoryList.Single())
            Assert.Same(lTrades, lCrafts.Categories.CategoryList.Single())
            Assert.Same(lTrades, lMasons.Parent)
        Next
    End Sub

    ''' <summary>
    ''' With the default activity duration set to 20 days, an ActivityAssignments line that names a
    ''' new activity on a band starting 15 days before the project's last day: the activity is made
    ''' with the default duration, past that day, and the line after it is read too.
    ''' </summary>
    <Fact>
    Public Sub AnActivityImportedOnABandNearTheProjectsEndIsMadeAndTheSheetReadOn()
        Dim lProject As cDalreliaProject = NewProject()
        lProject.PropertiesChart.ChartDefaultTaskDuration = New cDimensionTime(20, eUnitsTime.Days)
        AddBand(lProject, "Close-out", 1, #6/15/2026#)
        Assert.Empty(ImportResourceSheet(lProject, "ActivityAssignments", "ActivityName,ResourceName,BandName", _
                                         New Object() {"Punch List", "Crew", "Close-out"}, New Object() {"Handover", "Crew", "Close-out"}))
        Dim lPunchList As cTask = lProject.Tasks.ItemWithName("Punch List")
        Assert.Equal(#6/15/2026#, lPunchList.Start.Date)
        Assert.True(lPunchList.Finish.Date > #6/30/2026#)
        Assert.Equal("Close-out", lProject.Tasks.ItemWithName("Handover").Band.Name)
    End Sub

    ''' <summary>
    ''' An ActivityAssignments line without a band name, imported into a project whose bands were
    ''' all deleted: the activity goes into a new band.
    ''' </summary>
    <Fact>
    Public Sub AnActivityImportedIntoAProjectWithoutBandsGetsANewBand()
        Dim lProject As cDalreliaProject = NewProject()
        Assert.Empty(ImportResourceSheet(lProject, "ActivityAssignments", "ActivityName,ResourceName", New Object() {"Survey", "Crew"}))
        Dim lSurvey As cTask = lProject.Tasks.ItemWithName("Survey")
        Assert.NotNull(lSurvey.Band)
        Assert.Same(lSurvey.Band, lProject.Bands.BandList.Single())
    End Sub

    ''' <summary>
    ''' File > New, then an ActivityAssignments line without a band name: the activity goes into
    ''' Band 1, which has no activities yet, starting on the project's first day.
    ''' </summary>
    <Fact>
    Public Sub AnActivityImportedIntoANewProjectGoesIntoItsEmptyFirstBand()
        Dim lMainBefore As frmMain = MainModule.ofMain
        Dim lProjectBefore As cDalreliaProject = MainModule.CasProj
        Dim lChart As frmChart = NewChartFromFileNew()
        Dim lProject As cDalreliaProject = lChart.Project
        Try
            Assert.Empty(ImportResourceSheet(lProject, "ActivityAssignments", "ActivityName,ResourceName", New Object() {"Survey", "Crew"}))
            Dim lSurvey As cTask = lProject.Tasks.ItemWithName("Survey")
            Assert.Same(lProject.Bands.FirstBand, lSurvey.Band)
            Assert.Equal(#3/2/2026#, lSurvey.Start.Date)
        Finally
            MainModule.ofMain = lMainBefore
            MainModule.CasProj = lProjectBefore
        End Try
    End Sub

    ''' <summary>
    ''' Two projects, each with an ActivityAssignments line naming a new band: the second project's
    ''' band starts on a day of its own span, not on a day of the first project.
    ''' </summary>
    <Fact>
    Public Sub ANewBandFromASecondProjectsImportStartsInThatProject()
        Dim lFirst As cDalreliaProject = NewProject()
        Assert.Empty(ImportResourceSheet(lFirst, "ActivityAssignments", "ActivityName,ResourceName,BandName", New Object() {"Survey", "Crew", "Phase A"}))
        Dim lSecond As New cDalreliaProject(#9/7/2026#, #12/31/2026#)
        lSecond.ChartRows.AddRows(12)
        Assert.Empty(ImportResourceSheet(lSecond, "ActivityAssignments", "ActivityName,ResourceName,BandName", New Object() {"Survey", "Crew", "Phase B"}))
        Dim lPhaseB As cBand = lSecond.Bands.ItemWithName("Phase B")
        Assert.True(lSecond.ProjSpan.Contains(lPhaseB.SpanStartDay))
        Assert.True(lPhaseB.SpanStart >= #9/7/2026#)
        Assert.Equal(#6/30/2026#, lFirst.ProjSpan.Lastday.DayDate)
    End Sub

#End Region

End Class
