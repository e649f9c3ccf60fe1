Imports System.IO

''' <summary>
''' Rules computed by the model records: activity search codes, actual costs and accounting costs.
''' </summary>
Public Class ModelRulesTests

    Public Sub New()
        TestScreen.SetScreenDpiWhenUnset()
    End Sub

    Private Shared Function LoadedProject() As cDalreliaProject
        Dim lProject As New cDalreliaProject()
        ' Files of build 169 and later carry every field and end marker.
        lProject.sLoadFileVersion = New Version(3, 2, 169, 0)
        Return lProject
    End Function

#Region " Activity search codes "

    <Fact>
    Public Sub ActivityCodes_SaveLoad_RoundTripKeepsCodesInNameOrder()
        Dim lCodes As New colActivityCodes
        Dim lArea As New cActivitySearchCode(Nothing, "AREA", "N", "North area")
        lArea.DisplayIndex = 2
        lCodes.Add(New cActivitySearchCode(Nothing, "PHASE", "1", "First phase"))
        lCodes.Add(lArea)

        Dim lStream As New MemoryStream
        Assert.True(lCodes.Save(New BinaryWriter(lStream)))
        lStream.Position = 0
        Dim lLoaded As New colActivityCodes
        Assert.True(lLoaded.Load(LoadedProject(), New BinaryReader(lStream)))

        Assert.Equal(2, lLoaded.Count)
        Assert.Equal(lStream.Length, lStream.Position)
        Dim lFirst As cActivitySearchCode = lLoaded.ItemIndexOf(1)
        Assert.Equal("AREA:N", lFirst.NameValue)
        Assert.Equal("North area", lFirst.Description)
        Assert.Equal(2, lFirst.DisplayIndex)
        Assert.Equal(lArea.ID, lFirst.ID)
        Assert.Same(lFirst, lLoaded.ItemIDof(lArea.ID))
        Assert.Equal("PHASE:1", lLoaded.ItemIndexOf(2).NameValue)
        Assert.Equal(lCodes.MaxID, lLoaded.MaxID)

        ' A record that does not start with the code's marker is refused.
        Dim lWrongMarker As New MemoryStream(New Byte() {69, 0, 0, 0})
        Assert.False(New cActivitySearchCode().Load(LoadedProject(), New BinaryReader(lWrongMarker)))
    End Sub

    <Fact>
    Public Sub ActivityCode_SavedInSearchCriteria_IsFoundByItsLeadingMarker()
        ' cSearchActCodeCriteria peeks the next character to tell a saved code ("D") from an
        ' empty slot (0).
        Dim lCode As New cActivitySearchCode(Nothing, "AREA", "S", "South")
        lCode.ID = 7
        Dim lCriteria As New cSearchActCodeCriteria(True, lCode, Nothing, Nothing, DalreliaSearch.eSearchMethod.InSequence, True)

        Dim lStream As New MemoryStream
        Assert.True(lCriteria.Save(New BinaryWriter(lStream)))
        lStream.Position = 0
        Dim lLoaded As New cSearchActCodeCriteria
        Assert.True(lLoaded.Load(LoadedProject(), New BinaryReader(lStream)))

        Assert.Equal("AREA:S", lLoaded.SearchCode1.NameValue)
        Assert.Equal(7L, lLoaded.SearchCode1.ID)
        Assert.Null(lLoaded.SearchCode2)
    End Sub

    <Fact>
    Public Sub ActivityCodes_Add_NumbersNewCodesRefusesASecondOfTheSameNameValueAndCloneCopiesThem()
        Dim lCodes As New colActivityCodes
        Dim lFirst As cActivitySearchCode = lCodes.Add(New cActivitySearchCode(Nothing, "AREA", "N", "North"))
        Dim lSecond As cActivitySearchCode = lCodes.Add(New cActivitySearchCode(Nothing, "AREA", "S", "South"))

        Assert.Equal(1L, lFirst.ID)
        Assert.Equal(2L, lSecond.ID)
        Assert.Null(lCodes.Add(New cActivitySearchCode(Nothing, "AREA", "N", "Again")))
        Assert.Equal("North", lCodes.Item("AREA:N").Description)
        Assert.Equal(2, lCodes.Count)

        ' A clone holds copies: editing one leaves the original as it was.
        lFirst.DisplayIndex = 3
        Dim lCopy As cActivitySearchCode = lCodes.Clone.Item("AREA:N")
        lCopy.Description = "Changed"
        Assert.NotSame(lFirst, lCopy)
        Assert.Equal(lFirst.ID, lCopy.ID)
        Assert.Equal(3, lCopy.DisplayIndex)
        Assert.Equal("North", lFirst.Description)
    End Sub

#End Region

#Region " Actual costs "

    <Fact>
    Public Sub ActualCosts_SaveLoad_RoundTripKeepsEntriesTotalAndNumbering()
        Dim lCosts As New colActualCosts
        Dim lDate As New Date(2024, 3, 5)
        Dim lFirst As New cActualCost(100.5F, lDate, "INV-1", "4000", "Steel", "ann")
        lCosts.Add(lFirst)
        Dim lSecond As New cActualCost(50.0F, lDate.AddDays(1), "INV-2", "4010", Nothing, "bob")
        lCosts.Add(lSecond)
        lCosts.Remove(lSecond)

        Dim lStream As New MemoryStream
        Assert.True(lCosts.Save(New BinaryWriter(lStream)))
        lStream.Position = 0
        Dim lLoaded As New colActualCosts
        Assert.True(lLoaded.Load(LoadedProject(), New BinaryReader(lStream)))

        Assert.Equal(lStream.Length, lStream.Position)
        Assert.Equal(1, lLoaded.Count)
        Dim lCost As cActualCost = lLoaded(1)
        Assert.Equal(100.5F, lCost.ActualCost)
        Assert.Equal(lDate, lCost.CostDate)
        Assert.Equal("INV-1", lCost.InvoiceNumber)
        Assert.Equal("4000", lCost.AccountNumber)
        Assert.Equal("Steel", lCost.Description)
        Assert.Equal("ann", lCost.EditedBy)
        Assert.Equal(lFirst.EditDate, lCost.EditDate)
        Assert.Equal(100.5F, lLoaded.TotalCost)
        ' The removed entry's number is not handed out again.
        Assert.Equal(3, lLoaded.Add(New cActualCost))
    End Sub

    <Fact>
    Public Sub ActualCost_Load_ReadsFilesWithoutAccountNumber()
        ' Before build 164 the record has no account number.
        Dim lStream As New MemoryStream
        Dim lWriter As New BinaryWriter(lStream)
        lWriter.Write(CByte(73))
        lWriter.Write(4)
        SaveString(lWriter, "INV-9")
        SaveString(lWriter, "Old")
        lWriter.Write(12.0F)
        lWriter.Write(New Date(2010, 1, 2).ToBinary)
        lWriter.Write(New Date(2010, 1, 3).ToBinary)
        SaveString(lWriter, "eve")
        lWriter.Write(1072)
        lStream.Position = 0
        Dim lProject As cDalreliaProject = LoadedProject()
        lProject.sLoadFileVersion = New Version(3, 2, 150, 0)

        Dim lCost As New cActualCost
        Assert.True(lCost.Load(lProject, New BinaryReader(lStream)))
        Assert.Equal("", lCost.AccountNumber)
        Assert.Equal("Old", lCost.Description)
        Assert.Equal(12.0F, lCost.ActualCost)
        Assert.Equal(New Date(2010, 1, 2), lCost.CostDate)
    End Sub

#End Region

#Region " Accounting costs "

    <Fact>
    Public Sub AccountingCost_IsAddedToItsAccrualDayOnly()
        Dim lProject As New cDalreliaProject(#1/5/2026#, #3/27/2026#)
        Dim lSpan As cProjectSpan = lProject.ProjSpan
        Dim lDay As cCalendarDay = lSpan.Day(#2/10/2026#)
        Dim lOtherDay As cCalendarDay = lSpan.Day(#2/11/2026#)
        Dim lCost As New cAccountingCost
        lCost.PlannedValue = 100
        lCost.EarnedValue = 40
        lCost.ActualCost = 55

        ' Without an accrual day the values go nowhere.
        lSpan.AccountingCostAdd(lCost)
        lCost.AccrualDay = lDay
        lSpan.AccountingCostAdd(lCost)
        lSpan.AccountingCostAdd(lCost)

        Assert.Equal(200.0, lDay.PlannedValue)
        Assert.Equal(80.0, lDay.EarnedValue)
        Assert.Equal(110.0, lDay.ActualCost)
        Assert.Equal(0.0, lOtherDay.PlannedValue)
    End Sub

#End Region

#Region " Activity scheduling and values "

    ''' <summary>
    ''' Activity menu > Enforce Succ Integrity / 0 FS after Chart > Activity > Duration Type made
    ''' both activities calendar span: the successor starts the day after its predecessor's finish
    ''' and keeps its five days.
    ''' </summary>
    <Fact>
    Public Sub EnforceSuccessorIntegrity_AfterADurationTypeChange_KeepsTheSuccessorsDays()
        WithNewProject(
        Sub(lProject As cDalreliaProject)
            Dim lTasks As New colTasks(lProject)
            For Each lDates As Date() In {New Date() {#3/9/2026#, #3/13/2026#}, New Date() {#3/23/2026#, #3/27/2026#}}
                Dim lTask As New cTask(lProject, 0, "Work", lProject.ProjSpan.Day(lDates(0)), lProject.ProjSpan.Day(lDates(1)), lProject.DefaultTaskProperties, False)
                lProject.Tasks.Add(lTask, False)
                lProject.Bands.FirstBand.AddTaskToBandAndRow(lTask, lProject.ChartRows, True, 0, False)
                lTasks.Add(lTask, False)
            Next
            Dim lPred As cTask = lTasks.ItemIndexOf(1)
            Dim lSucc As cTask = lTasks.ItemIndexOf(2)
            lProject.Relationships.CreateRelationshipBetweenTasks(lPred, lSucc, eRelationType.FinishToStart, 0)
            lTasks.ChangeDurationType(eDurationType.SpanTime)

            lProject.Tasks.CalculateEarlyStartsBeginningWithTaskSuccessorsUseImmedPreds(lPred)

            Assert.Equal(#3/14/2026#, lSucc.Start.Date)
            Assert.Equal(#3/18/2026#, lSucc.Finish.Date)
        End Sub)
    End Sub

    ''' <summary>
    ''' The end date an activity's work reaches from a start: no work done yet ends on the start
    ''' day itself, and a start months past the chart's last day still finds its day.
    ''' </summary>
    <Fact>
    Public Sub EndDateFromStartAndDuration_WithNoWorkOrAStartFarPastTheSpan_EndsOnTheStartDay()
        WithNewProject(
        Sub(lProject As cDalreliaProject)
            Dim lTask As New cTask(lProject, lProject.DefaultTaskProperties, 0, "A", #3/9/2026#, #3/13/2026#, False)
            lProject.Tasks.Add(lTask, False)
            lProject.Bands.FirstBand.AddTaskToBandAndRow(lTask, lProject.ChartRows, True, 0, False)

            Assert.Equal(#3/9/2026#, lTask.EndDateFromStartAndDuration(#3/9/2026#, 0).Date)
            Assert.Equal(#12/7/2026#, lTask.EndDateFromStartAndDuration(#12/7/2026#, 240).Date)
        End Sub)
    End Sub

    ''' <summary>
    ''' Maintaining successor integrity over a work-time finish-to-start link with a 2-day lag
    ''' starts the successor after two whole work days following its predecessor's finish.
    ''' </summary>
    <Fact>
    Public Sub MaintainSuccessorIntegrity_OverAWorkTimeLinkWithALag_LeavesTheLagDaysFree()
        WithNewProject(
        Sub(lProject As cDalreliaProject)
            Dim lPred As New cTask(lProject, 0, "Pour", lProject.ProjSpan.Day(#3/9/2026#), lProject.ProjSpan.Day(#3/13/2026#), lProject.DefaultTaskProperties, False)
            Dim lSucc As New cTask(lProject, 0, "Strip", lProject.ProjSpan.Day(#3/9/2026#), lProject.ProjSpan.Day(#3/13/2026#), lProject.DefaultTaskProperties, False)
            For Each lTask As cTask In {lPred, lSucc}
                lProject.Tasks.Add(lTask, False)
                lProject.Bands.FirstBand.AddTaskToBandAndRow(lTask, lProject.ChartRows, True, 0, False)
            Next
            Dim lLink As cRelationship = lProject.Relationships.CreateRelationshipBetweenTasks(lPred, lSucc, eRelationType.FinishToStart, 2 * MainModule.conWorkMinutesPerDay)

            lPred.ChartMaintainSuccessorIntegrity(lProject, False, 0, False)

            Assert.Equal(eDurationType.WorkTime, lSucc.DurationType)
            Assert.Equal(#3/18/2026#, lSucc.Start.Date)
            Assert.Equal(#3/24/2026#, lSucc.Finish.Date)
            Assert.Equal(0, lLink.FreeSlackDays)
        End Sub)
    End Sub

    ''' <summary>
    ''' An activity given a start before the chart's first day (Activity properties > Start): the
    ''' days are added in front and the bar starts on the new day.
    ''' </summary>
    <Fact>
    Public Sub Start_SetBeforeTheSpanStart_AddsTheDaysAndStartsOnThem()
        WithNewProject(
        Sub(lProject As cDalreliaProject)
            Dim lTask As New cTask(lProject, lProject.DefaultTaskProperties, 0, "A", #3/9/2026#, #3/13/2026#, False)
            lProject.Tasks.Add(lTask, False)
            lProject.Bands.FirstBand.AddTaskToBandAndRow(lTask, lProject.ChartRows, True, 0, False)
            Dim lEarlier As Date = lProject.ProjSpan.SpanStart.AddDays(-10)

            lTask.Start = lEarlier

            Assert.Equal(lEarlier, lProject.ProjSpan.SpanStart)
            Assert.Same(lProject.ProjSpan.Day(lEarlier), lTask.StartDay)
            Assert.Equal(lEarlier, lTask.StartDisplayed)
        End Sub)
    End Sub

    ''' <summary>
    ''' Chart > Accept Late Start before any late dates were computed leaves the activities where
    ''' they are.
    ''' </summary>
    <Fact>
    Public Sub AcceptLateStart_WithoutComputedLateDates_KeepsTheActivityDates()
        WithNewProject(
        Sub(lProject As cDalreliaProject)
            Dim lTask As New cTask(lProject, 0, "Survey", lProject.ProjSpan.Day(#3/9/2026#), lProject.ProjSpan.Day(#3/13/2026#), lProject.DefaultTaskProperties, False)
            lProject.Tasks.Add(lTask, False)
            lProject.Bands.FirstBand.AddTaskToBandAndRow(lTask, lProject.ChartRows, True, 0, False)

            lProject.Tasks.AcceptLateStartAsScheduledStart(False, False)

            Assert.Equal(#3/9/2026#, lTask.Start.Date)
            Assert.Equal(#3/13/2026#, lTask.Finish.Date)
        End Sub)
    End Sub

    ''' <summary>
    ''' The bar of a calendar-span activity from Wednesday to the next Monday is one span, weekend
    ''' and all, though the Sunday before its finish is a no-work day.
    ''' </summary>
    <Fact>
    Public Sub CalendarSpan_OfASpanTimeActivityEndingAfterAWeekend_IsOneSpan()
        Dim lProject As New cDalreliaProject(#3/2/2026#, #6/30/2026#)
        Dim lSpan As cProjectSpan = lProject.ProjSpan
        Assert.False(lSpan.Day(#3/15/2026#).Workday(0))

        Dim lCalSpan As New cCalendarSpan(0, lSpan, lSpan.Day(#3/11/2026#), lSpan.Day(#3/16/2026#), New ArrayList, 0, eDurationType.SpanTime)

        Assert.Equal(1, lCalSpan.AllSpans.Count)
        Assert.Equal(#3/11/2026#, lCalSpan.AllSpans.FirstSpan.SpanStartDay.DayDate)
        Assert.Equal(#3/16/2026#, lCalSpan.AllSpans.FirstSpan.SpanEndDay.DayDate)
    End Sub

    ''' <summary>
    ''' Planned values entered in the planned-value table (or imported into it) are the activity's
    ''' planned value: its total and, once complete, its earned value.
    ''' </summary>
    <Fact>
    Public Sub AccountingValues_OfAnActivityAndABandWithItemizedPlannedValues_CountTheirTotals()
        WithNewProject(
        Sub(lProject As cDalreliaProject)
            Dim lTask As New cTask(lProject, lProject.DefaultTaskProperties, 0, "A", #3/9/2026#, #3/13/2026#, False)
            lProject.Tasks.Add(lTask, False)
            lProject.Bands.FirstBand.AddTaskToBandAndRow(lTask, lProject.ChartRows, True, 0, False)
            lTask.AccrualMethod = eAccrualMethod.OnComplete
            lTask.PlannedValues.Add(New cPlannedValue(1200.0F, #3/10/2026#, "INV-1", "7000", "Excavation", "Ann"))
            lTask.PlannedValues.Add(New cPlannedValue(300.0F, #3/12/2026#, "INV-2", "7000", "Permit", "Ann"))
            lTask.MarkProgressComplete()
            lProject.Bands.FirstBand.PlannedValues.Add(New cPlannedValue(250.0F, #3/11/2026#, "INV-3", "7000", "Site", "Ann"))

            lProject.SetAccountingValues()

            Assert.Equal(1500.0F, lTask.PlannedTotalValue)
            Assert.Equal(1500.0F, lTask.EarnedTaskValue)
            Assert.Equal(1750.0F, lProject.PlannedTotalValue)
        End Sub)
    End Sub

    ''' <summary>
    ''' A band accrued at half complete (Band properties > Accounting > accrual method) earns its
    ''' planned value once its activities are half done, and nothing before.
    ''' </summary>
    <Fact>
    Public Sub AccountingValues_OfABandAccruedAtHalfComplete_EarnItsValueFromHalfDone()
        Dim lProject As New cDalreliaProject(#3/2/2026#, #6/30/2026#)
        Dim lBand As cBand = GetOrCreateBandWithName(lProject, 0, "Band 1", lProject.Bands, lProject.Properties, lProject.ChartRows)
        Dim lTask As New cTask(lProject, lProject.DefaultTaskProperties, 0, "A", #3/9/2026#, #3/20/2026#, False)
        lProject.Tasks.Add(lTask, False)
        lBand.AddTaskToBandAndRow(lTask, lProject.ChartRows, True, 0, False)
        lBand.AccrualMethod = eAccrualMethod.OnMidComplete
        lBand.PlannedBandValue = 400

        lTask.DurationComplete = lTask.Duration \ 5
        lProject.SetAccountingValues(Nothing)
        Assert.Equal(0.0F, lBand.EarnedBandValue)

        lTask.DurationComplete = lTask.Duration \ 2
        lProject.SetAccountingValues(Nothing)
        Assert.Equal(400.0F, lBand.EarnedBandValue)
        Assert.Equal(400.0F, lProject.EarnedTotalValue)
    End Sub

    ''' <summary>
    ''' The calendar-span start reached back from a finish at noon on the activity's finish day
    ''' lies the duration before it: two hours back is 10:00.
    ''' </summary>
    <Fact>
    Public Sub SpanStartDateFromEndDateAndDuration_FromNoonOnTheFinishDay_LiesTheDurationBefore()
        Dim lProject As New cDalreliaProject(#3/2/2026#, #6/30/2026#)
        Dim lTask As New cTask(lProject, lProject.DefaultTaskProperties, 0, "A", #3/9/2026#, #3/13/2026#, False)

        Assert.Equal(#3/13/2026 10:00:00 AM#, lTask.SpanStartDateFromEndDateAndDuration(#3/13/2026 12:00:00 PM#, 120))
    End Sub

    ''' <summary>
    ''' The invalid-dates dialog under a day-first regional setting: 12 March picked in its
    ''' calendar (Enter) and OK give the activity a 12 March finish.
    ''' </summary>
    <Fact>
    Public Sub InvalidDatesDialog_DatePickedUnderADayFirstCulture_IsTheActivitysFinish()
        WithNewProject(
        Sub(lProject As cDalreliaProject)
            Dim lTask As New cTask(lProject, lProject.DefaultTaskProperties, 0, "A", #3/9/2026#, #3/13/2026#, False)
            lProject.Tasks.Add(lTask, False)
            lProject.Bands.FirstBand.AddTaskToBandAndRow(lTask, lProject.ChartRows, True, 0, False)
            Dim lCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            Dim lForm As frmTaskInvalidGetData = Nothing
            Try
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
                lForm = New frmTaskInvalidGetData(lProject, lTask)
                lForm.SelectDate(lForm.txtScheduledFinish)
                lForm.MonthCal.SetDate(#3/12/2026#)
                Dim lFlags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                GetType(Control).GetMethod("OnKeyUp", lFlags).Invoke(lForm.MonthCal, New Object() {New KeyEventArgs(Keys.Enter)})
                GetType(Button).GetMethod("OnClick", lFlags).Invoke(lForm.OK_Button, New Object() {EventArgs.Empty})

                Assert.Equal(#3/9/2026#, lTask.Start.Date)
                Assert.Equal(#3/12/2026#, lTask.Finish.Date)
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = lCulture
                If lForm IsNot Nothing Then lForm.Dispose()
            End Try
        End Sub)
    End Sub

    ''' <summary>
    ''' Runs pTest on a project made by File > New, with its chart window.
    ''' </summary>
    Private Shared Sub WithNewProject(ByVal pTest As Action(Of cDalreliaProject))
        MainModule.OpenFileName = Nothing
        Dim lMain As New frmMain
        lMain.Show()
        Application.DoEvents()
        Try
            lMain.CreateNewProject(#3/2/2026#, #6/30/2026#)
            pTest(CType(lMain.ActiveMdiChild, frmChart).Project)
        Finally
            lMain.Dispose()
            MainModule.ofMain = Nothing
            MainModule.CasProj = Nothing
        End Try
    End Sub

#End Region

#Region " Calendar days and no-work days "

    ''' <summary>
    ''' Stepping display days on a chart without naming a set of hidden days uses the chart's own
    ''' set: with Saturdays and Sundays hidden, 3 days from Thursday 12 March 2026 is Tuesday.
    ''' </summary>
    <Fact>
    Public Sub DayForDisplayDaysFromDate_WithoutHiddenDays_UsesTheChartsHiddenDays()
        WithNewProject(
        Sub(lProject As cDalreliaProject)
            Dim lSpan As cProjectSpan = lProject.ProjSpan
            lSpan.ChartHiddenDays.Saturday = True
            lSpan.ChartHiddenDays.Sunday = True

            Dim lDay As cCalendarDay = lSpan.DayForDisplayDaysFromDate(0, lSpan.Day(#3/12/2026#), 3)

            Assert.Equal(#3/17/2026#, lDay.DayDate)
        End Sub)
    End Sub

    ''' <summary>
    ''' A day added to the work-day list a second time stays a day of the span.
    ''' </summary>
    <Fact>
    Public Sub AddWorkDay_OfADayAlreadyListed_KeepsTheDayInTheSpan()
        WithNewProject(
        Sub(lProject As cDalreliaProject)
            Dim lSpan As cProjectSpan = lProject.ProjSpan
            Dim lDay As cCalendarDay = lSpan.Day(#3/12/2026#)
            Dim lCount As Integer = lSpan.Count

            lSpan.AddWorkDay(lDay)
            lSpan.AddWorkDay(lDay)

            Assert.Same(lDay, lSpan.Day(#3/12/2026#))
            Assert.Equal(lCount, lSpan.Count)
            Assert.Same(lDay, lSpan.WorkDays(#3/12/2026#))
        End Sub)
    End Sub

    ''' <summary>
    ''' The work between two times of one working day is the work between them: one hour from 9:00
    ''' to 10:00, less one hour the other way, half an hour from noon past the lunch break to 13:30,
    ''' and the whole day from midnight to midnight.
    ''' </summary>
    <Fact>
    Public Sub WorkSecondsBetween_TwoTimesOnOneDate_CountsTheWorkBetweenThem()
        Dim lProject As New cDalreliaProject(#3/2/2026#, #6/30/2026#)
        Dim lSpan As cProjectSpan = lProject.ProjSpan

        Assert.Equal(3600.0, lSpan.WorkSecondsBetween(0, #3/10/2026 9:00:00 AM#, #3/10/2026 10:00:00 AM#))
        Assert.Equal(-3600.0, lSpan.WorkSecondsBetween(0, #3/10/2026 10:00:00 AM#, #3/10/2026 9:00:00 AM#))
        Assert.Equal(1800.0, lSpan.WorkSecondsBetween(0, #3/10/2026 12:00:00 PM#, #3/10/2026 1:30:00 PM#))
        Assert.Equal(lSpan.Day(#3/10/2026#).SecondsWorking(0), lSpan.WorkSecondsBetween(0, #3/10/2026#, #3/10/2026#))
    End Sub

    ''' <summary>
    ''' Re-adding Monday as a working day replaces the old Monday, so the week keeps five working
    ''' days; a saved set with Saturday worked loads back with six.
    ''' </summary>
    <Fact>
    Public Sub NoWorkDays_ReAddingAWorkingDay_KeepsTheWorkDaysPerWeek()
        Dim lNoWorkDays As New colNoWorkDays
        Dim lMonday As New cNoWorkDay
        lMonday.Name = "Monday"
        lMonday.NoWork = False

        lNoWorkDays.Add(lMonday)
        Assert.Equal(5, lNoWorkDays.WorkDaysPerWeek)

        lNoWorkDays("Saturday").NoWork = False
        Dim lStream As New MemoryStream
        Assert.True(lNoWorkDays.Save(New BinaryWriter(lStream)))
        lStream.Position = 0
        Dim lLoaded As New colNoWorkDays
        Assert.True(lLoaded.Load(LoadedProject(), New BinaryReader(lStream)))
        Assert.Equal(6, lLoaded.WorkDaysPerWeek)
    End Sub

#End Region

End Class
