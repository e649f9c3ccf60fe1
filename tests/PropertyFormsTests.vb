Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' The property forms on a project with a chart, one band and two activities: the cost values
''' window (frmAccountingCost3), the band properties (frmPropertiesBand), the class properties
''' (frmTaskClass), the P3 XML map (frmImportP3Map), the activity details (frmTask3) and the
''' note, image and milestone properties the chart opens, and the work time dialog
''' (frmWorkTimeBlock2). Each form is shown, edited through its controls' own events and its
''' edits are read back from the project.
''' </summary>
Public Class PropertyFormsTests
    Implements IDisposable

    ''' <summary>
    ''' The project, chart, band and two activities are built anew for each test by the constructor,
    ''' as xUnit makes a new instance of the class for each Fact and disposes it afterwards, so
    ''' edits made by one test never reach another.
    ''' </summary>
    Private ReadOnly mProject As cDalreliaProject
    Private ReadOnly mChart As frmChart
    Private ReadOnly mBand As cBand
    Private ReadOnly mTaskA As cTask
    Private ReadOnly mTaskB As cTask

    Public Sub New()
        ' The main window must exist before its private display setup is invoked, because that
        ' method is called on this instance; the window is never shown, so its Load never sets
        ' these globals.
        MainModule.ofMain = New frmMain
        ' The screen resolution globals the main window sets in its Load.
        GetType(frmMain).GetMethod("SetDisplayGlobals", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MainModule.ofMain, Nothing)
        ' The project window is given by the two dates; every activity, accrual date and
        ' constraint used below falls inside it, and the refused accrual date falls well after its
        ' end.
        mProject = New cDalreliaProject(#3/2/2026#, #6/30/2026#)
        ' The active project is set before the chart is created, so the chart and the forms opened
        ' later all work on this project.
        MainModule.ofMain.SetActiveProject(mProject)

        mChart = New frmChart(mProject)
        ' A fixed size and Show give the chart real handles and a layout, and DoEvents lets the
        ' messages Show posts run before any test selects items on it.
        mChart.Size = New Size(1000, 700)
        mChart.Show()
        Application.DoEvents()

        ' Both activities go into the project's first band, the second placed two weeks after the
        ' first, so their values can be told apart when the cost window switches between them.
        mBand = mProject.Bands.FirstBand
        mTaskA = AddActivity(mBand, "A", #3/9/2026#, #3/13/2026#)
        mTaskB = AddActivity(mBand, "B", #3/23/2026#, #3/27/2026#)
    End Sub

    ''' <summary>
    ''' The chart is disposed and the main-module globals are cleared, so the next test's
    ''' constructor sets up a fresh main window and project.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        mChart.Dispose()
        MainModule.ofMain.Dispose()
        MainModule.ofMain = Nothing
        MainModule.CasProj = Nothing
    End Sub

    ''' <summary>
    ''' Builds an activity of the project's default class and sets its duration type to span time;
    ''' it is added to the project's task collection first and then placed on a row of the given
    ''' band.
    ''' </summary>
    Private Function AddActivity(ByVal pBand As cBand, ByVal pName As String, ByVal pStart As Date, ByVal pFinish As Date) As cTask
        Dim lTask As New cTask(mProject, mProject.DefaultTaskProperties, 0, pName, pStart, pFinish, False)
        lTask.DurationType = eDurationType.SpanTime
        mProject.Tasks.Add(lTask, False)
        pBand.AddTaskToBandAndRow(lTask, mProject.ChartRows, True, 0, False)
        Return lTask
    End Function

    ''' <summary>
    ''' Types pText into a box and leaves it with the keyboard: its Validating event runs and, when
    ''' that does not cancel, Validated and LostFocus, in the order a Tab gives. Returns False when
    ''' validation refused the text (the box would keep the focus).
    ''' </summary>
    Private Function Enter(ByVal pBox As TextBox, ByVal pText As String) As Boolean
        ' Setting Text from code leaves Modified False, so it is set afterwards, as typing would
        ' set it, and any handler that checks Modified sees a user edit.
        pBox.Text = pText
        pBox.Modified = True
        ' One CancelEventArgs object is passed to Validating, so the test can read back whether a
        ' handler refused the text by setting Cancel.
        Dim lArgs As New CancelEventArgs()
        Raise(pBox, "OnValidating", lArgs)
        If lArgs.Cancel Then Return False
        Raise(pBox, "OnValidated", EventArgs.Empty)
        Raise(pBox, "OnLostFocus", EventArgs.Empty)
        Return True
    End Function

    ''' <summary>
    ''' Raises an event of a control the way a user action does (OnClick, OnScroll, ...).
    ''' </summary>
    Private Sub Raise(ByVal pControl As Control, ByVal pOnEvent As String, Optional ByVal pArgs As EventArgs = Nothing)
        ' When no arguments are given, EventArgs.Empty is used, so the lookup below searches for
        ' an On method taking a plain EventArgs.
        If pArgs Is Nothing Then pArgs = EventArgs.Empty
        ' The method is looked up by its exact parameter type, taken from the arguments' own type,
        ' so OnKeyUp needs a KeyEventArgs and OnValidating a CancelEventArgs; if the name does not
        ' match, lMethod is Nothing and the call below fails the test.
        Dim lMethod As MethodInfo = pControl.GetType().GetMethod(pOnEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {pArgs.GetType()}, Nothing)
        lMethod.Invoke(pControl, New Object() {pArgs})
        ' DoEvents runs any messages the handler posted, so that what they change is visible to
        ' the asserts that follow.
        Application.DoEvents()
    End Sub

#Region " Cost values (frmAccountingCost3) "

    ''' <summary>
    ''' Opens the cost window on the activity: it is shown first, its two edit flags are set to task
    ''' editing, not band editing, and then DisplayTask loads the activity's values into the boxes.
    ''' </summary>
    Private Function ShowCostWindow(ByVal pTask As cTask) As frmAccountingCost3
        Dim lForm As New frmAccountingCost3(mProject, pTask)
        lForm.Show()
        lForm.mEditBand = False
        lForm.mEditTask = True
        lForm.DisplayTask(pTask, True)
        Application.DoEvents()
        Return lForm
    End Function

    <Fact>
    Public Sub AnActivitysPlannedValueAccrualDateAndAccountNumberTypedInTheCostWindowAreKept()
        Dim lForm As frmAccountingCost3 = ShowCostWindow(mTaskA)
        Try
            ' Enter returns True only when validation accepted the text, and the value must then
            ' be on the activity at once, with no Save.
            Assert.True(Enter(lForm.txtTaskPlannedValue, "1500"))
            Assert.Equal(1500.0F, mTaskA.PlannedTaskValue)

            ' The band and project totals take the new planned value.
            Assert.Equal(1500.0F, mBand.PlannedTasksValue)
            Assert.Equal("1,500", lForm.txtBandTaskPlannedValue.Text)

            ' "Specified Date" opens the accrual date for typing.
            lForm.cboTaskEarnedOn.SelectedIndex = CInt(eAccrualMethod.OnSpecifiedDate)
            Assert.Equal(eAccrualMethod.OnSpecifiedDate, mTaskA.AccrualMethod)
            Assert.False(lForm.txtTaskAccrualDate.ReadOnly)
            ' An ISO-style date is accepted and stored as the activity's accrual day, which is
            ' looked up in the project span.
            Assert.True(Enter(lForm.txtTaskAccrualDate, "2026-03-20"))
            Assert.Equal(#3/20/2026#, mTaskA.AccrualDay.DayDate)

            ' The spaces around the account number are trimmed before it is stored.
            Assert.True(Enter(lForm.txtTaskAccountNumber, " 4711 "))
            Assert.Equal("4711", mTaskA.AccountNumber)

            ' Picking another activity on the chart while an amount is still being typed keeps the
            ' amount on the activity it was typed for; the other activity keeps its own values.
            lForm.txtTaskPlannedValue.Text = "1750"
            lForm.txtTaskPlannedValue.Modified = True
            lForm.DisplayTask(mTaskB, False)
            Assert.Equal(1750.0F, mTaskA.PlannedTaskValue)
            ' Activity B has no planned value of its own, so the box shows 0 and B's value stays 0
            ' after the switch.
            Assert.Equal("0", lForm.txtTaskPlannedValue.Text)
            Assert.Equal(0.0F, mTaskB.PlannedTaskValue)
            lForm.DisplayTask(mTaskA, False)
            ' Back on A, the committed 1750 is shown formatted with a separator, and the account
            ' number typed earlier is still there.
            Assert.Equal("1,750", lForm.txtTaskPlannedValue.Text)
            Assert.Equal("4711", lForm.txtTaskAccountNumber.Text)
        Finally
            lForm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AWrongPlannedValueOrAccrualDateIsRefusedAndTheActivityKeepsItsValues()
        ' A planned value and an accrual date are put on the activity first, so the test can check
        ' that refused entries leave them unchanged.
        mTaskA.PlannedTaskValue = 200
        mTaskA.AccrualMethod = eAccrualMethod.OnSpecifiedDate
        mTaskA.AccrualDay = mProject.ProjSpan.Day(#3/12/2026#)
        Dim lForm As frmAccountingCost3 = ShowCostWindow(mTaskA)
        Try
            ' "12x" is not numeric: validation cancels, the error provider holds the message, and
            ' the stored 200 is kept.
            Assert.False(Enter(lForm.txtTaskPlannedValue, "12x"))
            Assert.Equal("Planned Value must be numeric", GetError(lForm, lForm.txtTaskPlannedValue))
            Assert.Equal(200.0F, mTaskA.PlannedTaskValue)
            ' A valid entry clears the error; ErrorProvider.GetError returns an empty string for a
            ' control with no error set.
            Assert.True(Enter(lForm.txtTaskPlannedValue, "200"))
            Assert.Equal("", GetError(lForm, lForm.txtTaskPlannedValue))

            ' A date outside the project and a text that is no date are both refused.
            Assert.False(Enter(lForm.txtTaskAccrualDate, "2027-01-04"))
            Assert.Contains("<= Project Finish Date", GetError(lForm, lForm.txtTaskAccrualDate))
            ' "3/40" has no day 40 and is not read as a date, so it is refused with a different
            ' message than an out-of-range date.
            Assert.False(Enter(lForm.txtTaskAccrualDate, "3/40"))
            Assert.StartsWith("Invalid Date", GetError(lForm, lForm.txtTaskAccrualDate))
            Assert.Equal(#3/12/2026#, mTaskA.AccrualDay.DayDate)
        Finally
            ' A date that validation accepts is put back in the box before Close, so the refused
            ' text is not left in it while the form closes.
            lForm.txtTaskAccrualDate.Text = "2026-03-12"
            lForm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ABandsPlannedValueAndActualCostTypedInTheCostWindowAreKeptAndSummed()
        ' Constructed with the band, the window loads the band's values and opens on the band tab.
        Dim lForm As New frmAccountingCost3(mProject, mBand)
        lForm.Show()
        lForm.DisplayBand(mBand, True)
        Application.DoEvents()
        Try
            Assert.Equal("tabBand", lForm.TabControl1.SelectedTab.Name)
            ' A number written with a grouping separator, "2,000", is accepted as 2000.
            Assert.True(Enter(lForm.txtBandPlannedValue, "2,000"))
            Assert.True(Enter(lForm.txtBandActualCost, "750.5"))
            ' Text that is not a number is refused, and the band's resource actual cost keeps its
            ' 0.
            Assert.False(Enter(lForm.txtBandResourceActualCost, "none"))
            Assert.Equal("Actual Cost must be numeric", GetError(lForm, lForm.txtBandResourceActualCost))

            Assert.Equal(2000.0F, mBand.PlannedBandValue)
            Assert.Equal(750.5F, mBand.ActualBandCost)
            Assert.Equal(0.0F, mBand.ActualBandResourceCost)
            ' The project total is summed over its bands; with the only band at 2000, it is 2000.
            Assert.Equal(2000.0F, mProject.PlannedBandsValue)
        Finally
            ' The refused box gets a valid number back before Close, as in the activity test
            ' above.
            lForm.txtBandResourceActualCost.Text = "0"
            lForm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the form's private ErrorProvider through reflection; the field name must match the
    ''' form's field, and an empty string means the box has no error.
    ''' </summary>
    Private Function GetError(ByVal pForm As frmAccountingCost3, ByVal pBox As Control) As String
        Dim lField As FieldInfo = GetType(frmAccountingCost3).GetField("mErrorProvider", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return CType(lField.GetValue(pForm), ErrorProvider).GetError(pBox)
    End Function

#End Region

#Region " Band properties (frmPropertiesBand) "

    <Fact>
    Public Sub ABandsSummaryBarSettingsAreKeptByApplyAndShownWhenTheDialogOpensAgain()
        ' The chart's current flag is recorded, so the test can check that the click toggled it
        ' without knowing its start value.
        Dim lDisplayed As Boolean = mProject.PropertiesChart.DisplayBandSummaryBars
        Dim lForm As New frmPropertiesBand(mProject, mBand, Nothing)
        lForm.Show()
        Application.DoEvents()
        Try
            ' Raising OnClick on an auto-check box flips its state as a user click would, and runs
            ' the form's Click handlers.
            Raise(lForm.chkSummaryBar, "OnClick")
            lForm.nudBandSummaryBarWidth.Value = 0.2D
            lForm.cboBandSummaryBarLineStyle.SelectedIndex = 2
            lForm.nudBandSummaryBarEndHeight.Value = 1.5D
            ' Setting Value from code does not raise Scroll, so OnScroll is raised afterwards; the
            ' label shows 102 of 255 as 40%.
            lForm.tbarBandSummaryBar.Value = 102
            Raise(lForm.tbarBandSummaryBar, "OnScroll")
            Assert.Equal("40%", lForm.lblSummaryBar.Text)
            ' On a radio button, the raised click checks it; the custom width spinner is then set
            ' for this band alone.
            Raise(lForm.rbnUseCustomColors, "OnClick")
            lForm.nudBandSummaryBarCustomWidth.Value = 0.3D
            ' Apply is enabled by the edits and disabled again once Apply has stored them, which
            ' the assert after the click checks.
            Assert.True(lForm.btnApply.Enabled)

            lForm.btnApply.PerformClick()
            Assert.False(lForm.btnApply.Enabled)
        Finally
            lForm.Close()
        End Try

        ' The summary bar click reversed the chart's display flag once Apply stored it.
        Assert.NotEqual(lDisplayed, mProject.PropertiesChart.DisplayBandSummaryBars)
        With mProject.Properties
            ' Singles are compared to three decimal places, because 0.2 typed into a decimal
            ' spinner and kept as a Single is not exact.
            Assert.Equal(0.2F, .BandSummaryBarLineStyle.LineWidthInches, 3)
            ' Line style index 2 in the combo is stored as a dotted dash style.
            Assert.Equal(Drawing2D.DashStyle.Dot, .BandSummaryBarLineStyle.LineDashStyle)
            Assert.Equal(1.5F, .BandSummaryBarEndHeightInches, 3)
            Assert.Equal(102, .ChartColor.BandSummaryTransparency)
            ' The summary colour's alpha is 255 minus the transparency: 255 − 102 = 153.
            Assert.Equal(255 - 102, .ChartColor.BandSummary.A)
        End With
        Assert.True(mBand.UseCustomColors)
        Assert.Equal(0.3F, mBand.BandSummaryBarCustomLineStyle.LineWidthInches, 3)

        ' A second dialog is built but never shown; its constructor alone loads the stored values,
        ' and loading them does not count as an edit, so Apply stays disabled.
        Dim lAgain As New frmPropertiesBand(mProject, mBand, Nothing)
        Try
            Assert.Equal(0.2D, lAgain.nudBandSummaryBarWidth.Value)
            Assert.Equal(2, lAgain.cboBandSummaryBarLineStyle.SelectedIndex)
            Assert.Equal(102, lAgain.tbarBandSummaryBar.Value)
            Assert.True(lAgain.rbnUseCustomColors.Checked)
            Assert.False(lAgain.btnApply.Enabled)
        Finally
            lAgain.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CancellingTheBandDialogLeavesTheProjectAsItWas()
        ' The current width is recorded, so Cancel can be shown to leave it unchanged after the
        ' edits below.
        Dim lWidth As Single = mProject.Properties.BandSummaryBarLineStyle.LineWidthInches
        Dim lForm As New frmPropertiesBand(mProject, mBand, Nothing)
        lForm.Show()
        Application.DoEvents()
        lForm.nudBandSummaryBarWidth.Value = 0.45D
        Raise(lForm.chkRowBackground, "OnClick")
        lForm.btnCancel.PerformClick()

        Assert.Equal(lWidth, mProject.Properties.BandSummaryBarLineStyle.LineWidthInches)
        ' A modeless form that closes is normally disposed; hidden is also accepted, so either way
        ' of closing passes.
        Assert.True(lForm.IsDisposed Or Not lForm.Visible)
    End Sub

#End Region

#Region " Class properties (frmTaskClass) "

    ''' <summary>
    ''' Opens the class dialog on a class. Activated is raised explicitly after Show, so its
    ''' handlers have run before the test starts editing.
    ''' </summary>
    Private Function ShowClassDialog(ByVal pProperties As cProperties) As frmTaskClass
        Dim lForm As New frmTaskClass(mProject, pProperties)
        lForm.Show()
        Application.DoEvents()
        Raise(lForm, "OnActivated")
        Return lForm
    End Function

    <Fact>
    Public Sub AClassBarStyleAndNameBackgroundChangedInTheClassDialogReachTheClassAndItsActivities()
        Dim lClass As cProperties = mProject.DefaultTaskProperties
        Dim lForm As frmTaskClass = ShowClassDialog(lClass)

        ' Checked is set and Click is raised as well, since the form may react to either; the
        ' rectangle height spinner is enabled only for the rectangle style.
        lForm.rbnTaskStyleRectangle.Checked = True
        Raise(lForm.rbnTaskStyleRectangle, "OnClick")
        Assert.True(lForm.nudTaskRectangleHeight.Enabled)
        lForm.nudTaskRectangleHeight.Value = 0.15D
        lForm.nudTaskLineWidth.Value = 0.04D
        ' Line style index 1 is stored as a dashed style.
        lForm.cboTaskLineStyle.SelectedIndex = 1
        ' Transparency 128 gives a name background alpha of 255 − 128 = 127, and OnScroll is
        ' raised because setting Value does not raise it.
        lForm.tbarTaskNameBackTransparency.Value = 128
        Raise(lForm.tbarTaskNameBackTransparency, "OnScroll")
        lForm.nudMileStoneHeight.Value = 0.3D
        ' The text in the class combo becomes the class name when OK is clicked.
        lForm.cboProperties.Text = "Main Work"

        lForm.btnOK.PerformClick()

        Assert.Equal(eTaskBarStyle.Rectangle, lClass.TaskBarStyle)
        Assert.Equal(0.15F, lClass.TaskRectangleHeightInches, 3)
        Assert.Equal(0.04F, lClass.TaskLineStyle.LineWidthInches, 3)
        Assert.Equal(Drawing2D.DashStyle.Dash, lClass.TaskLineStyle.LineDashStyle)
        Assert.Equal(128, lClass.TaskNameDefault.BackColorTransparency)
        Assert.Equal(255 - 128, lClass.TaskNameDefault.BackColor.A)
        Assert.Equal(0.3F, lClass.MileStoneDefault.HeightInches, 3)
        Assert.Equal("Main Work", lClass.Name)
        ' The activities of the class show the class's name look.
        Assert.Same(lClass.TaskNameDefault, mTaskA.TaskName.PropertiesNote)
        Assert.Equal(128, mTaskB.TaskName.PropertiesNote.BackColorTransparency)
    End Sub

    <Fact>
    Public Sub CancelDropsTheClassEditsAndNewAddsACopyOfTheClass()
        ' The style, width and class count are recorded, so the test can check that Cancel dropped
        ' the edits and that New added exactly one class.
        Dim lClass As cProperties = mProject.DefaultTaskProperties
        Dim lStyle As eTaskBarStyle = lClass.TaskBarStyle
        Dim lWidth As Single = lClass.TaskLineStyle.LineWidthInches
        Dim lCount As Integer = mProject.PropertiesCollection.Count

        Dim lForm As frmTaskClass = ShowClassDialog(lClass)
        lForm.rbnTaskStyleLineRound.Checked = True
        Raise(lForm.rbnTaskStyleLineRound, "OnClick")
        lForm.nudTaskLineWidth.Value = 0.33D
        lForm.btnCancel.PerformClick()

        Assert.Equal(lStyle, lClass.TaskBarStyle)
        Assert.Equal(lWidth, lClass.TaskLineStyle.LineWidthInches)

        ' Reopened on the same class, New adds a copy whose name carries a " (Copy)" suffix,
        ' selects it in the combo, and gives it a globalID of its own.
        lForm = ShowClassDialog(lClass)
        Try
            lForm.btnNew.PerformClick()
            Assert.Equal(lCount + 1, mProject.PropertiesCollection.Count)
            Dim lCopy As cProperties = mProject.PropertiesCollection.ItemNameof(lClass.Name & " (Copy)")
            Assert.NotNull(lCopy)
            Assert.Same(lCopy, lForm.cboProperties.SelectedItem)
            Assert.NotEqual(lClass.globalID, lCopy.globalID)
        Finally
            lForm.Close()
        End Try
    End Sub

#End Region

#Region " P3 XML map (frmImportP3Map) "

    <Fact>
    Public Sub TheP3MapDialogSavesTheFieldNamesSubFieldsAndGroupLevelsIntoTheMap()
        ' Every flag is set False first, so each True read afterwards must come from the dialog's
        ' save.
        Dim lMap As New cP3ImportMap()
        lMap.UseActivityIDSubFields = False
        lMap.GroupByDescription = False
        lMap.P3SuccessorIncludeRelationships = False
        lMap.P3CodeIncludeActivityCodes = False
        Dim lForm As New frmImportP3Map(lMap)
        lForm.Show()
        Application.DoEvents()

        lForm.txtID.Text = "ACT"
        lForm.txtCode3.Text = "AREA"
        ' Sub-fields are turned on before their start and end positions are set, and ticking the
        ' description field enables the name-level radio buttons.
        lForm.chkUseActivitySubFields.Checked = True
        lForm.nudActivityField1Start.Value = 1
        lForm.nudActivityField1End.Value = 2
        lForm.rbnSubField1ForActivityID.Checked = True
        lForm.chkUseDescriptionField.Checked = True
        Assert.True(lForm.rbnNameLevel1.Enabled)
        ' Each group level is chosen with a radio button; on save they become GroupLevel1 to 3,
        ' each with its own group flag and level number.
        lForm.rbnNameLevel1.Checked = True
        lForm.rbnCode3Level2.Checked = True
        lForm.rbnSub1ActivityIDLevel3.Checked = True
        lForm.nudDescriptionCharacters.Value = 4
        lForm.chkIncludeSuccessorRelationships.Checked = False
        lForm.chkIncludeActivityCodes.Checked = False

        lForm.btnSaveClose.PerformClick()

        With lMap
            Assert.Equal("ACT", .ActivityIDName)
            Assert.Equal("AREA", .Code3Name)
            Assert.True(.UseActivityIDSubFields)
            Assert.Equal(1, .ActivitySubField1.StartPos)
            Assert.Equal(2, .ActivitySubField1.EndPos)
            ' The sub-field's level is 3 because its radio button is the one at level 3.
            Assert.Equal(3, .ActivitySubField1.Level)
            Assert.Equal(eP3ActivityIDFromField.SubField1, .ActivityIDFromField)
            Assert.Equal(eP3GroupItem.Description, .GroupLevel1)
            Assert.Equal(1, .GroupDescriptionLevel)
            Assert.Equal(eP3GroupItem.Code3, .GroupLevel2)
            Assert.True(.GroupByCode3)
            Assert.Equal(2, .GroupCode3Level)
            Assert.Equal(eP3GroupItem.ActivityIDSubField1, .GroupLevel3)
            Assert.True(.GroupByActivityIDSubFields1)
            Assert.Equal(4, .GroupDescriptionCharacters)
            ' Code 1 was given no level, so it is not grouped.
            Assert.False(.GroupByCode1)
        End With

        ' Unticking the description field takes the name options out of use.
        Dim lAgain As New frmImportP3Map(lMap)
        lAgain.Show()
        Application.DoEvents()
        Try
            Assert.True(lAgain.chkUseDescriptionField.Checked)
            lAgain.chkUseDescriptionField.Checked = False
            Assert.False(lAgain.rbnNameLevel1.Enabled)
            Assert.False(lAgain.nudDescriptionCharacters.Enabled)
        Finally
            lAgain.Close()
        End Try
    End Sub

#End Region

#Region " Activity details (frmTask3) "

    ''' <summary>
    ''' Opens Activity Details for pTask as the chart's context menu does.
    ''' </summary>
    Private Function ShowActivityDetails(ByVal pTask As cTask) As frmTask3
        ' The chart selection decides which activity the menu opens. Single fails if no details
        ' window is open, or more than one, so each test closes the window it opened.
        mChart.SelectedTask = pTask
        mChart.cmuTaskDetails.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of frmTask3)().Single()
    End Function

    ''' <summary>
    ''' Clicks pButton while a timer answers each message box with its button pAnswer; returns the
    ''' number of boxes answered.
    ''' </summary>
    Private Function ClickAnswering(ByVal pButton As Button, ByVal pAnswer As String) As Integer
        ' The answered message boxes are counted, so tests can tell whether a close asked anything
        ' at all.
        Dim lAnswered As Integer = AnsweringMessageBoxes(Sub() pButton.PerformClick(), pAnswer).Count
        Application.DoEvents()
        Return lAnswered
    End Function

    <Fact>
    Public Sub ActivityDetailsClosesUnaskedWhenNothingChangedAndCloseAsksToSaveAnEdit()
        ' Loading the activity's values (accrual method, activity ID) is no change.
        Dim lForm As frmTask3 = ShowActivityDetails(mTaskA)
        ' Zero planned value is shown in this currency format, and the same text reads back as 0
        ' when the window saves.
        Assert.Equal("$0,000", lForm.txtPlannedValue.Text)
        ' Loading values raises no question, so Cancel closes at once and the window is disposed.
        Assert.Equal(0, ClickAnswering(lForm.btnCancel, "Yes"))
        Assert.True(lForm.IsDisposed)

        ' An edit closed with No is dropped and the window closes.
        lForm = ShowActivityDetails(mTaskA)
        lForm.txtActivityID.Text = "X-1"
        Assert.Equal(1, ClickAnswering(lForm.btnCancel, "No"))
        Assert.True(lForm.IsDisposed)
        ' Answering No drops the typed ID, and the activity keeps no ID.
        Assert.Null(mTaskA.ActivityID)

        ' With Yes the activity ID is kept and the cost boxes, as shown in currency, read back.
        lForm = ShowActivityDetails(mTaskA)
        lForm.txtActivityID.Text = "X-1"
        Assert.Equal(1, ClickAnswering(lForm.btnCancel, "Yes"))
        Assert.True(lForm.IsDisposed)
        Assert.Equal("X-1", mTaskA.ActivityID)
        ' The currency text of the cost boxes is read back as 0, not refused or changed.
        Assert.Equal(0.0F, mTaskA.PlannedTaskValue)
        Assert.Equal(0.0F, mTaskA.ActualTaskCost)
    End Sub

    <Fact>
    Public Sub ActivityDetailsShowingTheNextSelectedActivitySaveItsOwnValues()
        ' A is given a planned value first, so the test can tell whether the save wrote to A or to
        ' B.
        mTaskA.PlannedTaskValue = 1500
        Dim lForm As frmTask3 = ShowActivityDetails(mTaskA)
        ' A click on another bar shows that activity in the open window, as the chart's mouse-up does.
        mChart.SelectedTask = mTaskB
        ' DisplayTaskDetail switches the open window to B and loads B's own values; the save then
        ' writes only to B, and A keeps 1500.
        lForm.DisplayTaskDetail(mTaskB)
        Assert.Equal("$0,000", lForm.txtPlannedValue.Text)
        lForm.txtActivityID.Text = "B-1"
        Assert.Equal(1, ClickAnswering(lForm.btnCancel, "Yes"))
        Assert.Equal("B-1", mTaskB.ActivityID)
        Assert.Equal(0.0F, mTaskB.PlannedTaskValue)
        Assert.Equal(1500.0F, mTaskA.PlannedTaskValue)
    End Sub

    <Fact>
    Public Sub ActivityDetailsShowAConstraintAndRemoveItByItsBoxOrByClearingItsDate()
        Dim lForm As frmTask3 = ShowActivityDetails(mTaskA)
        Try
            lForm.chkConstrained.Checked = True
            ' The constraint date is typed with a two-digit year, the same form in which the
            ' reopened window shows it.
            lForm.txtConstraintDate.Text = "03/20/26"
            lForm.btnSave.PerformClick()
            Assert.True(mTaskA.Constrained)
            Assert.Equal(#3/20/2026#, mTaskA.ConstraintDate)

            ' Opened again, the window shows the constraint, and saving another edit keeps it.
            Assert.Equal(0, ClickAnswering(lForm.btnCancel, "Yes"))
            lForm = ShowActivityDetails(mTaskA)
            Assert.True(lForm.chkConstrained.Checked)
            Assert.Equal("03/20/26", lForm.txtConstraintDate.Text)
            lForm.txtActivityID.Text = "X-1"
            lForm.btnSave.PerformClick()
            Assert.True(mTaskA.Constrained)

            ' Unticking the box removes the constraint when saved.
            lForm.chkConstrained.Checked = False
            lForm.btnSave.PerformClick()
            Assert.False(mTaskA.Constrained)

            lForm.chkConstrained.Checked = True
            lForm.btnSave.PerformClick()
            Assert.True(mTaskA.Constrained)
            ' With the box ticked, an empty date also removes the constraint.
            lForm.txtConstraintDate.Text = ""
            lForm.btnSave.PerformClick()
            Assert.False(mTaskA.Constrained)
        Finally
            lForm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ActivityDetailsAskToSaveAnEditAfterTheDateCalendarIsLeftWithEscape()
        Dim lForm As frmTask3 = ShowActivityDetails(mTaskA)
        Try
            lForm.txtActivityID.Text = "X-1"
            ' A click on the start box opens the month calendar; Escape closes it, and the earlier
            ' ID edit must still bring a save question on Cancel.
            Raise(lForm.txtScheduledStart, "OnClick")
            Assert.True(lForm.MonthCal.Visible)
            Raise(lForm.MonthCal, "OnKeyUp", New KeyEventArgs(Keys.Escape))
            Assert.Equal(1, ClickAnswering(lForm.btnCancel, "Yes"))
            Assert.Equal("X-1", mTaskA.ActivityID)
        Finally
            lForm.Dispose()
        End Try
    End Sub

#End Region

#Region " Item properties opened from the chart "

    ''' <summary>
    ''' Runs pOpen, which shows a dialog of type T modally, and does pAct on the dialog once it
    ''' shows; message boxes are answered with their first button (Yes, OK).
    ''' </summary>
    Private Sub WithDialog(Of T As Form)(ByVal pOpen As Action, ByVal pAct As Action(Of T))
        ' lActed lets pAct run once only, on the first visible dialog of type T, even though the
        ' timer keeps firing.
        Dim lActed As Boolean = False
        Dim lDialog As T = Nothing
        ' An error in the dialog's events is kept and thrown here instead of Mono's error window.
        Dim lError As Exception = Nothing
        ' The handler stores the first error from a dialog event; it is removed again, and the
        ' error is rethrown, after the dialog has closed.
        Dim lOnError As Threading.ThreadExceptionEventHandler = Sub(s, e) lError = e.Exception
        AddHandler Application.ThreadException, lOnError
        ' A Windows Forms timer ticks on the UI thread, so its ticks run inside the dialog's modal
        ' loop while pOpen is blocked in ShowDialog.
        Using lTimer As New System.Windows.Forms.Timer()
            lTimer.Interval = 50
            AddHandler lTimer.Tick,
                Sub()
                    ' The open forms are copied to a list first, because a click or Close in the
                    ' loop can change Application.OpenForms.
                    For Each lForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        ' After an error, dialogs of type T are closed, so pOpen returns and the
                        ' error can be thrown.
                        If lError IsNot Nothing AndAlso TypeOf lForm Is T Then lForm.Close()
                        If Not lForm.Visible Then Continue For
                        ' Message boxes are found by their form class name, and the leftmost
                        ' button, Yes or OK, is clicked.
                        If lForm.GetType().Name = "MessageBoxForm" Then
                            lForm.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).First().PerformClick()
                        ElseIf TypeOf lForm Is T AndAlso Not lActed Then
                            lActed = True
                            lDialog = CType(lForm, T)
                            ' pAct is posted with BeginInvoke, so it runs after the tick returns,
                            ' and message boxes opened by its clicks are answered by later ticks.
                            lForm.BeginInvoke(New Action(Sub() pAct(lDialog)))
                        End If
                    Next
                End Sub
            lTimer.Start()
            pOpen()
            ' pOpen has returned only once the dialog is closed, so the timer is stopped here.
            lTimer.Stop()
        End Using
        Application.DoEvents()
        ' A dialog shown modally is only hidden when it closes.
        If lDialog IsNot Nothing Then lDialog.Dispose()
        RemoveHandler Application.ThreadException, lOnError
        If lError IsNot Nothing Then Throw New InvalidOperationException("The dialog failed.", lError)
    End Sub

    <Fact>
    Public Sub ANoteEditedInItsPropertiesTakesItsOwnLookAndTheOtherNotesKeepTheDefault()
        ' Three notes sit on the same day and row of the same class; the third, created with the
        ' rich flag, opens the rich text dialog.
        Dim lNote As New cTextBox(mProject, mTaskA.StartDay, mTaskA.ChartRow, mProject.DefaultTaskProperties, False)
        Dim lOther As New cTextBox(mProject, mTaskA.StartDay, mTaskA.ChartRow, mProject.DefaultTaskProperties, False)
        Dim lRich As New cTextBox(mProject, mTaskA.StartDay, mTaskA.ChartRow, mProject.DefaultTaskProperties, True)
        Dim lDefault As cPropertiesTextBox = mProject.Properties.NotesDefaultChart
        Dim lCaps As Boolean = lDefault.AllCaps
        Dim lBorder As Boolean = lDefault.DisplayBorderLine

        ' The chart's selected note decides which note the properties menu edits.
        mChart.mSelectedTextBox = lNote
        WithDialog(Of frmPropertiesNote)(Sub() mChart.cmuTextBoxProperties.PerformClick(),
                                         Sub(d)
                                             d.chkNoteAllCaps.Checked = Not lCaps
                                             d.btnOK.PerformClick()
                                         End Sub)
        ' The rich note opens its own dialog, on the default's transparency.
        mChart.mSelectedTextBox = lRich
        WithDialog(Of frmPropertitesRichText)(Sub() mChart.cmuTextBoxProperties.PerformClick(),
                                              Sub(d)
                                                  d.chkNoteDisplayBorder.Checked = Not lBorder
                                                  d.btnOK.PerformClick()
                                              End Sub)

        ' The edited notes have their own properties; the untouched note and the project default
        ' keep the recorded values.
        Assert.Equal(Not lCaps, lNote.PropertiesNote.AllCaps)
        Assert.Equal(Not lBorder, lRich.PropertiesNote.DisplayBorderLine)
        Assert.Equal(lCaps, lOther.PropertiesNote.AllCaps)
        Assert.Equal(lBorder, lOther.PropertiesNote.DisplayBorderLine)
        Assert.Equal(lCaps, lDefault.AllCaps)
        Assert.Equal(lBorder, lDefault.DisplayBorderLine)
    End Sub

    ''' <summary>
    ''' The text of a rich note whose last paragraph has no closing paragraph mark keeps that
    ''' paragraph as its last line.
    ''' </summary>
    <Fact>
    Public Sub ARichNoteKeepsALastParagraphWithoutAParagraphMark()
        ' "One" is closed by \par and "Two" is not, so the text is two lines and the second must
        ' still hold "Two".
        Dim lText As New cRichText("{\rtf1 One\par Two}")

        Assert.Equal(2, lText.RtfLines.Count)
        Dim lLast As cRichTextLine = lText.RtfLines.RichTextLineList.Last()
        ' A line can hold several blocks, so their texts are joined before they are compared.
        Assert.Equal("Two", String.Concat(lLast.RtfBlocks.Cast(Of DalreliaRTF.rtfBlock)().Select(Function(b) b.Text)))
    End Sub

    <Fact>
    Public Sub AnImageBorderChangedInItsPropertiesIsKeptByOK()
        Dim lImage As New cImage(mProject, mTaskA.StartDay, mTaskA.ChartRow)
        ' The image is registered in the project's image collection before the chart selects it.
        mProject.Images.AddByGUID(lImage)
        Dim lBorder As Boolean = lImage.DisplayBorderLine
        mChart.mSelectedImage = lImage
        WithDialog(Of frmPropertiesImage)(Sub() mChart.cmuImageProperties.PerformClick(),
                                          Sub(d)
                                              d.chkDisplayBorder.Checked = Not lBorder
                                              d.btnOK.PerformClick()
                                          End Sub)
        Assert.Equal(Not lBorder, lImage.DisplayBorderLine)
    End Sub

    <Fact>
    Public Sub TheMilestoneDialogKeepsAnEditOnOKAndReturnsOKToTheChart()
        ' The last flag makes this a milestone, with the same start and finish.
        Dim lMilestone As New cTask(mProject, mProject.DefaultTaskProperties, 0, "M", #3/20/2026#, #3/20/2026#, True)
        mProject.Tasks.Add(lMilestone, False)
        mBand.AddTaskToBandAndRow(lMilestone, mProject.ChartRows, True, 0, False)
        Dim lResult As DialogResult
        ' The dialog is built outside WithDialog, so pOpen can store the result ShowDialog
        ' returns.
        Dim lDialog As New frmPropertiesMilestone(mProject, lMilestone, mChart, mProject.ProjSpan)
        WithDialog(Of frmPropertiesMilestone)(Sub() lResult = lDialog.ShowDialog(),
                                              Sub(d)
                                                  d.nudMileStoneHeight.Value = 0.5D
                                                  d.btnOK.PerformClick()
                                              End Sub)
        Assert.Equal(DialogResult.OK, lResult)
        Assert.Equal(0.5F, lMilestone.PropertiesMileStone.HeightInches)
    End Sub

#End Region

#Region " Band actual-cost table (frmAccountingCost3, frmTaskActualCosts) "

    <Fact>
    Public Sub ACostEnteredInTheBandsActualCostTableIsKeptByTheBandAndShownInTheCostWindow()
        Dim lForm As New frmAccountingCost3(mProject, mBand)
        lForm.Show()
        lForm.DisplayBand(mBand, True)
        Application.DoEvents()
        Dim lName As String = Nothing
        Try
            ' Under Mono an error in the table's grid stays inside BeginInvoke, so the table is closed
            ' whatever happens and the results are checked once it is.
            WithDialog(Of frmTaskActualCosts)(Sub() lForm.btnBandActualCostTable.PerformClick(),
                                              Sub(d)
                                                  Try
                                                      ' The table shows the band's name in its name box.
                                                      lName = d.txtTaskName.Text
                                                      ' Two costs typed into new rows, which take their defaults under Mono too.
                                                      With d.dgvActualCosts
                                                          For Each lCost As String In {"250", "100"}
                                                              ' The cell is assigned twice: first on the grid's
                                                              ' new row, then again on whatever row is current
                                                              ' afterwards, so the edit goes to the row the grid
                                                              ' made current.
                                                              .CurrentCell = .Rows(.NewRowIndex).Cells("ActualCost")
                                                              .CurrentCell = .CurrentRow.Cells("ActualCost")
                                                              .BeginEdit(False)
                                                              .EditingControl.Text = lCost
                                                              ' EndEdit commits the typed text into the row before
                                                              ' the next cost is typed.
                                                              .EndEdit()
                                                              Application.DoEvents()
                                                          Next
                                                      End With
                                                      d.btnSave.PerformClick()
                                                  Finally
                                                      ' Close runs even if typing or Save fails, so the
                                                      ' modal table always returns and WithDialog can
                                                      ' rethrow the error.
                                                      d.btnClose.PerformClick()
                                                  End Try
                                              End Sub)
            Assert.Equal(mBand.Name, lName)
            Assert.Equal(2, mBand.ActualCosts.Count)
            ' The band's actual cost is the sum of its table rows: 250 + 100 = 350, and the cost
            ' window shows it.
            Assert.Equal(350.0F, mBand.ActualBandCost)
            Assert.Equal("350", lForm.txtBandActualCost.Text)
            ' The label is shown once the band's cost comes from the table.
            Assert.True(lForm.lblBandActualCostTable.Visible)
        Finally
            lForm.Close()
        End Try
    End Sub

#End Region

#Region " Accounting and calendar properties (frmPropertiesAccounting, frmPropertiesCalendar) "

    <Fact>
    Public Sub TheAccountingDialogAsksOnlyAfterAnEditAndNoKeepsItOpen()
        Dim lAccounting As cPropertiesAccounting = mProject.ProjSpan.PropertiesAccounting
        ' The planned line is drawn by default; loading its check box is no edit, so Cancel asks nothing.
        Dim lForm As New frmPropertiesAccounting(mProject, lAccounting)
        lForm.Show()
        Application.DoEvents()
        ' An empty list of answered boxes shows that Cancel closed without a question.
        Assert.Empty(AnsweringMessageBoxes(Sub() lForm.btnCancel.PerformClick()))
        lForm.Dispose()

        ' Shown modally, as the chart does: Cancel after an edit answered No keeps the dialog open,
        ' answered Yes closes it. Each step runs from the dialog's own message loop.
        Dim lAsked As New List(Of String)
        Dim lOpenAfterNo As Boolean = False
        Dim lTicks As Integer = 0
        Dim lResult As DialogResult
        lForm = New frmPropertiesAccounting(mProject, lAccounting)
        Using lTimer As New System.Windows.Forms.Timer()
            lTimer.Interval = 50
            ' The check waits for a second tick: the dialog's loop ends after the first one when
            ' the No answer has left the dialog closing.
            AddHandler lTimer.Tick,
                Sub()
                    lTicks += 1
                    ' The first tick is skipped, and the check and the Yes answer run on the
                    ' second.
                    If lTicks < 2 Then Return
                    lTimer.Stop()
                    ' After No, the dialog must still be shown.
                    lOpenAfterNo = lForm.Visible
                    lAsked.AddRange(AnsweringMessageBoxes(Sub() lForm.btnCancel.PerformClick(), "Yes"))
                End Sub
            ' The edit and the first Cancel are posted from Shown, so they run inside the modal
            ' loop after the dialog appears.
            AddHandler lForm.Shown,
                Sub() lForm.BeginInvoke(New Action(
                    Sub()
                        ' Toggling the box is the one edit that makes Cancel ask.
                        lForm.chkIncludeEarned.Checked = Not lForm.chkIncludeEarned.Checked
                        lAsked.AddRange(AnsweringMessageBoxes(Sub() lForm.btnCancel.PerformClick(), "No"))
                        ' The timer starts only after the No step, so its ticks count from there.
                        lTimer.Start()
                    End Sub))
            lResult = lForm.ShowDialog()
            lTimer.Stop()
        End Using
        lForm.Dispose()
        Assert.True(lOpenAfterNo)
        Assert.Equal(2, lAsked.Count)
        ' Cancel answered Yes closes the dialog with a Cancel result.
        Assert.Equal(DialogResult.Cancel, lResult)
    End Sub

    <Fact>
    Public Sub DeletingTheDisplayedCalendarDisplaysTheFirstCalendarAgain()
        Dim lFirst As cCalendar = mProject.ProjSpan.Calendars.FirstCalendar
        With mProject.ProjSpan
            ' A second calendar, numbered 2, is added with a copy of the no-work days, and the
            ' span's calendar days are rebuilt so the dialog can list it.
            Dim lSecond As cCalendar = .AddCalendar(2, "Second", .NoWorkDays.Clone)
            .SetHolidaysForCalendar(lSecond)
            .SetWorkDaysForCalendar(lSecond)
            .InitializeCalendarDays(mProject)
        End With
        Dim lForm As New frmPropertiesCalendar(mProject)
        lForm.Show()
        Application.DoEvents()
        Try
            ' Index 1 in the combo is the second calendar, and making it the displayed calendar
            ' sets the project's value to 1.
            lForm.cboCalendarID.SelectedIndex = 1
            lForm.chkDisplayedCalendar.Checked = True
            Assert.Equal(1, mProject.mDisplayedCalendarZID)
            ' The delete confirmation is answered with the first button.
            AnsweringMessageBoxes(Sub() lForm.btnDelete.PerformClick())
        Finally
            lForm.Dispose()
        End Try

        ' Once the displayed calendar is deleted, only the first is left; the displayed value
        ' returns to 0, and the chart selects the first calendar.
        Assert.Equal(1, mProject.ProjSpan.Calendars.Count)
        Assert.Equal(0, mProject.mDisplayedCalendarZID)
        Assert.Same(lFirst, mChart.mSelectedCalendar)
    End Sub

#End Region

#Region " Refused durations (frmTask3), milestone reset (frmPropertiesMilestone) "

    <Fact>
    Public Sub ActivityDetailsRefuseAPercentOfNoNumberAndARemainingDurationOfNoNumber()
        Dim lForm As frmTask3 = ShowActivityDetails(mTaskA)
        Try
            ' Both boxes refuse text that holds no number, and the "%" sign alone does not make it
            ' a number.
            Assert.False(Enter(lForm.txtDurationComplete, "abc%"))
            Assert.False(Enter(lForm.txtDurationRemaining, "abc"))
        Finally
            lForm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AMilestoneEditedAfterResetAndCancelledLeavesTheClassDefaultAsItWas()
        Dim lMilestone As New cTask(mProject, mProject.DefaultTaskProperties, 0, "M", #3/20/2026#, #3/20/2026#, True)
        mProject.Tasks.Add(lMilestone, False)
        mBand.AddTaskToBandAndRow(lMilestone, mProject.ChartRows, True, 0, False)
        ' The class's milestone default is recorded, so Reset followed by Cancel can be checked
        ' not to change it.
        Dim lDefault As cPropertiesMileStone = lMilestone.Properties.MileStoneDefault
        Dim lHeight As Single = lDefault.HeightInches
        Dim lDialog As New frmPropertiesMilestone(mProject, lMilestone, mChart, mProject.ProjSpan)
        WithDialog(Of frmPropertiesMilestone)(Sub() lDialog.ShowDialog(),
                                              Sub(d)
                                                  d.btnReset.PerformClick()
                                                  ' The new height always differs from the current
                                                  ' one: 0.4 when it is 0.5, otherwise 0.5.
                                                  d.nudMileStoneHeight.Value = If(lHeight = 0.5F, 0.4D, 0.5D)
                                                  d.btnCancel.PerformClick()
                                              End Sub)
        Assert.Equal(lHeight, lDefault.HeightInches)
    End Sub

#End Region

#Region " Work times (frmWorkTimeBlock2) "

    ''' <summary>
    ''' In the work time dialog a new block is set to 13:59-14:00 with its spinners; the up arrow
    ''' of the start minute, at its top of 59, would roll the start onto the end. The block keeps
    ''' its minute of work, and the end hour spinner still moves the end afterwards.
    ''' </summary>
    <Fact>
    Public Sub AStartMinuteRolledUpOntoTheEndOfItsWorkTimeBlockIsRefused()
        ' The dialog starts with an empty collection of work times, and the new block is the only
        ' one selected.
        Dim lForm As New frmWorkTimeBlock2(New colWorkDayTimes)
        Try
            lForm.Show()
            Application.DoEvents()
            lForm.btnNewTimeBlock.PerformClick()
            Dim lBlock As cWorkTimeBlock = lForm.WorkTimes.WorkTimeList.Single(Function(b) b.Selected)
            ' Clicks are raised after Value is set, so the click handlers apply the spinner values
            ' to the block.
            lForm.nudWtbEndMin.Value = 0
            Raise(lForm.nudWtbEndMin, "OnClick")
            lForm.nudWtbStartHr.Value = 13
            lForm.nudWtbStartMin.Value = 59
            Raise(lForm.nudWtbStartMin, "OnClick")
            Assert.Equal(New TimeSpan(13, 59, 0), lBlock.StartTimeSpan)
            Assert.Equal(New TimeSpan(14, 0, 0), lBlock.EndTimeSpan)

            ' The start minute is at its top of 59, so the up arrow would roll the start onto
            ' 14:00, the end; it is refused and the start stays 13:59.
            lForm.nudWtbStartMin.UpButton()
            Raise(lForm.nudWtbStartMin, "OnClick")
            Assert.Equal(New TimeSpan(13, 59, 0), lBlock.StartTimeSpan)

            ' Setting Value alone, with no click raised, moves the end to 16:00.
            lForm.nudWtbEndHr.Value = 16
            Assert.Equal(New TimeSpan(16, 0, 0), lBlock.EndTimeSpan)
        Finally
            lForm.Dispose()
        End Try
    End Sub

#End Region

#Region " Cost tables closed by the window's close box "

    <Fact>
    Public Sub ACostTypedInTheBandsActualCostTableIsSavedWhenTheTableIsClosedByItsCloseBoxAndYesIsAnswered()
        Dim lForm As New frmAccountingCost3(mProject, mBand)
        lForm.Show()
        lForm.DisplayBand(mBand, True)
        Application.DoEvents()
        Try
            WithDialog(Of frmTaskActualCosts)(Sub() lForm.btnBandActualCostTable.PerformClick(),
                                              Sub(d)
                                                  Try
                                                      With d.dgvActualCosts
                                                          .CurrentCell = .Rows(.NewRowIndex).Cells("ActualCost")
                                                          .CurrentCell = .CurrentRow.Cells("ActualCost")
                                                          .BeginEdit(False)
                                                          .EditingControl.Text = "250"
                                                          .EndEdit()
                                                          Application.DoEvents()
                                                      End With
                                                  Finally
                                                      ' The save question is answered Yes by WithDialog.
                                                      d.Close()
                                                  End Try
                                              End Sub)
            ' The one typed cost of 250 was saved by the Yes answer when the table closed.
            Assert.Equal(1, mBand.ActualCosts.Count)
            Assert.Equal(250.0F, mBand.ActualBandCost)
        Finally
            lForm.Close()
        End Try
    End Sub

#End Region

#Region " Invalid dates dialog (frmTaskInvalidGetData) "

    <Fact>
    Public Sub AnUnreadableFinishInTheInvalidDatesDialogFallsFiveDaysAfterTheStartTyped()
        ' The dialog is never shown; its boxes are filled and its OK click is raised directly.
        Dim lDialog As New frmTaskInvalidGetData(mProject, mTaskA)
        Try
            lDialog.txtScheduledStart.Text = CStr(#4/20/2026#)
            ' "?" cannot be read as a date, so the finish is taken as five days after the typed
            ' start.
            lDialog.txtScheduledFinish.Text = "?"
            Raise(lDialog.OK_Button, "OnClick")
            Assert.Equal(#4/20/2026#, mTaskA.Start)
            ' .Date drops any time of day from the finish before it is compared.
            Assert.Equal(#4/25/2026#, mTaskA.Finish.Date)
        Finally
            lDialog.Dispose()
        End Try
    End Sub

#End Region

#Region " Search codes (frmTaskSearchCodes) "

    <Fact>
    Public Sub ASearchCodeChosenForAnActivityIsKeptWhenTheWindowIsClosedByItsCloseBox()
        ' The search code is added to the project's codes, and the instance Add returns is the one
        ' the combo selects and the assert compares.
        Dim lCode As New cActivitySearchCode(mProject, "Phase", "P1", "First phase")
        lCode = mProject.ActivityCodes.Add(lCode)
        Dim lForm As New frmTaskSearchCodes(mProject, mTaskA)
        Try
            lForm.Show()
            Application.DoEvents()
            lForm.cboSearchCode1.SelectedItem = lCode
            Raise(lForm.cboSearchCode1, "OnClick")
            ' Closing the form keeps the chosen code on the activity without any save button.
            lForm.Close()
            Assert.Same(lCode, mTaskA.TaskSearchCode1)
        Finally
            lForm.Dispose()
        End Try
    End Sub

#End Region

#Region " Invalid dates dialog closed by its close box "

    <Fact>
    Public Sub TheInvalidDatesDialogClosesByItsCloseBoxWhileItsStartBoxHoldsAStartAfterTheFinish()
        Dim lResult As DialogResult = DialogResult.None
        Dim lClosed As Boolean = False
        Dim lDialog As New frmTaskInvalidGetData(mProject, mTaskA)
        ' The dialog is shown modally, and pOpen stores its result.
        WithDialog(Of frmTaskInvalidGetData)(Sub() lResult = lDialog.ShowDialog(),
                                             Sub(d)
                                                 d.txtScheduledStart.Focus()
                                                 d.txtScheduledStart.Text = CStr(#4/20/2026#)
                                                 ' Refused: the start is after the finish, so focus stays in the box.
                                                 d.txtScheduledFinish.Focus()
                                                 ' The close box sends the same close as Close.
                                                 d.Close()
                                                 Application.DoEvents()
                                                 lClosed = Not d.Visible
                                                 ' If the first Close was refused, a valid start is
                                                 ' put back and Close is tried again, so the modal
                                                 ' dialog always ends.
                                                 If Not lClosed Then
                                                     d.txtScheduledStart.Text = CStr(#3/9/2026#)
                                                     d.Close()
                                                 End If
                                             End Sub)
        Assert.True(lClosed)
        ' Closing by the close box gives a Cancel result, and the activity keeps the start it was
        ' set up with.
        Assert.Equal(DialogResult.Cancel, lResult)
        Assert.Equal(#3/9/2026#, mTaskA.Start)
    End Sub

#End Region

End Class
