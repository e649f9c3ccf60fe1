Imports Dalrelia.My

''' <summary>
''' The program's start: MyApplication_Startup with its evaluation gate, then the main window
''' (frmMain) and its first chart. Each test runs the application framework as the program's
''' entry point does, with the licensing stand-in's evaluation data kept in a folder of the test
''' (fresh, aged or tampered). Dialogs are answered as a user would: a timer finds the shown form
''' and clicks its button.
''' </summary>
Public Class StartTests
    Implements IDisposable

    ''' <summary>The stand-in keeps its evaluation data in the folder this variable names.</summary>
    Private Const EvaluationFolderVariable As String = "MELVAZO_EVALUATION_FOLDER"

    Private ReadOnly mFolder As String
    Private ReadOnly mSteps As New Queue(Of Func(Of Boolean))
    Private mEvaluationDialogShown As Boolean

    Public Sub New()
        mFolder = Path.Combine(Path.GetTempPath(), "StartTests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(mFolder)
        Environment.SetEnvironmentVariable(EvaluationFolderVariable, mFolder)
        ' The start counts the running copies of the program by this name.
        MySettingsProperty.Settings.DalreliaProcessName = Process.GetCurrentProcess().ProcessName
        MainModule.ofMain = Nothing
        MainModule.CasProj = Nothing
        MainModule.OpenFileName = Nothing
        MainModule.bValidEval = False
        MainModule.bValidLicense = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable(EvaluationFolderVariable, Nothing)
        Try
            Directory.Delete(mFolder, True)
        Catch ex As IOException
        End Try
    End Sub

    <Fact>
    Public Sub FirstStartContinuesTheEvaluationIntoTheMainWindowAndFileNewOpensAChart()
        Dim lChart As frmChart = Nothing
        Dim lChartParent As Form = Nothing
        Dim lProject As cDalreliaProject = Nothing
        mSteps.Enqueue(Function() ClickOnDialog("btnContinue"))
        mSteps.Enqueue(Function()
                           If MainModule.ofMain Is Nothing OrElse Not MainModule.ofMain.Visible Then Return False
                           MainModule.ofMain.mnuFileNew.PerformClick()
                           lChart = TryCast(MainModule.ofMain.ActiveMdiChild, frmChart)
                           If Not lChart Is Nothing Then lChartParent = lChart.MdiParent
                           lProject = MainModule.CasProj
                           Return True
                       End Function)
        Dim lEditTop As String() = Nothing
        mSteps.Enqueue(Function()
                           MainModule.ofMain.mnuEdit.ShowDropDown()
                           lEditTop = MainModule.ofMain.mnuEdit.DropDownItems.Cast(Of ToolStripItem)().Take(3).Select(Function(i) i.Name).ToArray()
                           MainModule.ofMain.mnuEdit.HideDropDown()
                           Return True
                       End Function)
        mSteps.Enqueue(AddressOf EndProgram)

        Dim lMain As frmMain = RunProgram()

        Assert.True(mEvaluationDialogShown)
        Assert.True(MainModule.bValidEval)
        Assert.Null(MainModule.DalreliaLic)
        Assert.Equal(100, MainModule.DalreliaMaximumActivities)
        Assert.NotNull(lMain)
        Assert.NotNull(lChart)
        Assert.Same(lMain, lChartParent)
        Assert.Same(lProject, lChart.Project)
        Assert.Same(lChart, lProject.ProjChart)
        Assert.True(lProject.Bands.Count >= 1)
        ' Undo and Redo head the Edit menu that takes in the chart's Edit items.
        Assert.Equal(New String() {"mnuEditUndo", "mnuEditRedo", "mnuEditProjectProperties"}, lEditTop)
    End Sub

    <Fact>
    Public Sub TheFileNamedOnTheCommandLineOpensInItsChart()
        Dim lFile As String = Path.Combine(mFolder, "CommandLine.cdb")
        Dim lSavedID As Guid
        ' A first run makes the project file: File > New, then the project saves itself.
        mSteps.Enqueue(Function() ClickOnDialog("btnContinue"))
        mSteps.Enqueue(Function()
                           If MainModule.ofMain Is Nothing OrElse Not MainModule.ofMain.Visible Then Return False
                           MainModule.ofMain.mnuFileNew.PerformClick()
                           lSavedID = MainModule.CasProj.gID
                           Return MainModule.CasProj.SaveProject(lFile)
                       End Function)
        mSteps.Enqueue(AddressOf EndProgram)
        RunProgram()
        MainModule.ofMain = Nothing
        MainModule.CasProj = Nothing

        Dim lProject As cDalreliaProject = Nothing
        mSteps.Enqueue(Function() ClickOnDialog("btnContinue"))
        mSteps.Enqueue(Function()
                           If MainModule.ofMain Is Nothing OrElse Not MainModule.ofMain.Visible Then Return False
                           Dim lChart As frmChart = TryCast(MainModule.ofMain.ActiveMdiChild, frmChart)
                           If Not lChart Is Nothing Then lProject = lChart.Project
                           Return True
                       End Function)
        mSteps.Enqueue(AddressOf EndProgram)

        RunProgram(lFile)

        Assert.NotNull(lProject)
        Assert.Equal(lSavedID, lProject.gID)
        Assert.Equal(lFile, lProject.mOpenedFileName)
        Assert.Same(lProject, MainModule.CasProj)
    End Sub

    <Fact>
    Public Sub AChartBroughtToTheFrontAgainMakesItsProjectTheActiveOne()
        Dim lFirst As frmChart = Nothing
        mSteps.Enqueue(Function() ClickOnDialog("btnContinue"))
        mSteps.Enqueue(Function()
                           If MainModule.ofMain Is Nothing OrElse Not MainModule.ofMain.Visible Then Return False
                           MainModule.ofMain.mnuFileNew.PerformClick()
                           lFirst = CType(MainModule.ofMain.ActiveMdiChild, frmChart)
                           MainModule.ofMain.mnuFileNew.PerformClick()
                           ' Window > first chart, as a user picks it from the list.
                           MainModule.ofMain.mnuWindow.DropDownItems.Cast(Of ToolStripItem)().Last(Function(i) i.Text.EndsWith(lFirst.Text)).PerformClick()
                           Return True
                       End Function)
        mSteps.Enqueue(AddressOf EndProgram)

        RunProgram()

        ' The main toolbar's Save and Edit > Undo act on CasProj.
        Assert.Same(lFirst.Project, MainModule.CasProj)
    End Sub

    ''' <summary>
    ''' File > Import > MS Project 2007 XML: the project takes the file's name after its chart
    ''' opened, and the chart and the main window are titled with that name.
    ''' </summary>
    <Fact>
    Public Sub AnImportedProjectsNameTitlesItsChartAndTheMainWindow()
        Dim lFile As String = Path.Combine(mFolder, "Harbour.xml")
        ' Work minutes as the program's defaults: the import makes them the shared values.
        File.WriteAllText(lFile, "<Project xmlns=""http://schemas.microsoft.com/project""><Name>Harbour Wall</Name>" &
            "<MinutesPerDay>480</MinutesPerDay><MinutesPerWeek>3360</MinutesPerWeek>" &
            "<StartDate>2026-04-06T08:00:00</StartDate><FinishDate>2026-04-17T17:00:00</FinishDate><Tasks><Task><UID>1</UID>" &
            "<ID>1</ID><Name>Piling</Name><Start>2026-04-06T08:00:00</Start><Finish>2026-04-17T17:00:00</Finish></Task></Tasks></Project>")
        ' The map dialog keeps its choices in the settings; they are put back afterwards.
        Dim lSettings As New cMSP07ImportMap
        Dim lChartTitle As String = Nothing
        Dim lMainTitle As String = Nothing
        Dim lRenamedTitles As String = Nothing
        mSteps.Enqueue(Function() ClickOnDialog("btnContinue"))
        mSteps.Enqueue(Function()
                           If MainModule.ofMain Is Nothing OrElse Not MainModule.ofMain.Visible Then Return False
                           MainModule.ofMain.BeginInvoke(New MethodInvoker(AddressOf MainModule.ofMain.mnuFileImportMSP2007XML.PerformClick))
                           Return True
                       End Function)
        mSteps.Enqueue(Function()
                           Dim lMap As frmImportMSP07Map = Application.OpenForms.OfType(Of frmImportMSP07Map)().FirstOrDefault(Function(f) f.Visible)
                           If lMap Is Nothing Then Return False
                           lMap.txtActivitiesXMLFileLocation.Text = lFile
                           lMap.rbnBandsFirstBand.Checked = True
                           lMap.btnImportWithMap.PerformClick()
                           Return True
                       End Function)
        ' The import's summary box is answered OK; the status window shows once it is done.
        mSteps.Enqueue(Function()
                           Dim lStatus As frmImportStatus = Application.OpenForms.OfType(Of frmImportStatus)().FirstOrDefault(Function(f) f.Visible)
                           If lStatus Is Nothing Then
                               Dim lBox As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm")
                               If Not lBox Is Nothing Then lBox.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                               Return False
                           End If
                           lChartTitle = MainModule.CasProj.ProjChart.Text
                           lMainTitle = MainModule.ofMain.Text
                           lStatus.btnOK.PerformClick()
                           MainModule.ofMain.BeginInvoke(New MethodInvoker(AddressOf MainModule.CasProj.ProjChart.mnuEditProjectProperties.PerformClick))
                           Return True
                       End Function)
        ' A rename in Edit > Project Properties retitles both windows at once.
        mSteps.Enqueue(Function()
                           Dim lProperties As frmProperties = Application.OpenForms.OfType(Of frmProperties)().FirstOrDefault(Function(f) f.Visible)
                           If lProperties Is Nothing Then Return False
                           lProperties.txtName.Text = "Harbour Quay"
                           lProperties.btnOK.PerformClick()
                           lRenamedTitles = MainModule.CasProj.ProjChart.Text & "|" & MainModule.ofMain.Text
                           Return True
                       End Function)
        mSteps.Enqueue(AddressOf EndProgram)

        RunProgram()
        lSettings.SaveSettings()

        Assert.StartsWith("Harbour Wall  (", lChartTitle)
        Assert.Equal("DalreLia - Harbour Wall", lMainTitle)
        Assert.StartsWith("Harbour Quay  (", lRenamedTitles)
        Assert.EndsWith("|DalreLia - Harbour Quay", lRenamedTitles)
    End Sub

    <Fact>
    Public Sub ExitCancelledAtTheFirstChartsSavePromptAsksNoOtherChart()
        Dim lPrompts As Integer = 0
        Dim lClosed As Boolean = False
        mSteps.Enqueue(Function() ClickOnDialog("btnContinue"))
        mSteps.Enqueue(Function()
                           If MainModule.ofMain Is Nothing OrElse Not MainModule.ofMain.Visible Then Return False
                           MainModule.ofMain.mnuFileNew.PerformClick()
                           MainModule.ofMain.mnuFileNew.PerformClick()
                           MainModule.ofMain.BeginInvoke(New MethodInvoker(Sub()
                                                                               MainModule.ofMain.mnuFileExit.PerformClick()
                                                                               lClosed = True
                                                                           End Sub))
                           Return True
                       End Function)
        ' Each chart's "Save … Changes?" box is answered Cancel.
        mSteps.Enqueue(Function()
                           Dim lBox As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm")
                           If lBox Is Nothing Then Return lClosed
                           lPrompts += 1
                           lBox.Controls.OfType(Of Button)().First(Function(b) b.Text = "Cancel").PerformClick()
                           Return False
                       End Function)
        mSteps.Enqueue(AddressOf EndProgram)

        RunProgram()

        Assert.Equal(1, lPrompts)
    End Sub

    <Fact>
    Public Sub OnTheThirtyFirstDayTheEvaluationCannotBeContinued()
        WriteEvaluationFirstDay(Today.AddDays(-30))
        Dim lOpenAfterContinue As Boolean = False
        mSteps.Enqueue(Function() ClickOnDialog("btnContinue"))
        mSteps.Enqueue(Function()
                           lOpenAfterContinue = Not FindEvaluationDialog() Is Nothing
                           Return True
                       End Function)
        mSteps.Enqueue(Function() ClickOnDialog("btnExit"))

        Dim lMain As frmMain = RunProgram()

        Assert.True(mEvaluationDialogShown)
        Assert.True(lOpenAfterContinue)
        Assert.False(MainModule.bValidEval)
        Assert.Null(lMain)
    End Sub

    <Fact>
    Public Sub TamperedEvaluationDataStopsTheStartWithoutAnyDialog()
        ' A first day after today: the clock was put back or the data was edited.
        WriteEvaluationFirstDay(Today.AddDays(5))

        Dim lMain As frmMain = RunProgram()

        Assert.False(mEvaluationDialogShown)
        Assert.False(MainModule.bValidEval)
        Assert.Null(lMain)
    End Sub

#Region " Driving the program "

    ''' <summary>
    ''' Runs the program's application framework (Startup, main window, message loop) with
    ''' pArguments as its command line, while a timer plays the queued steps one by one; a step
    ''' is done when it returns True. Returns the main window if one was made.
    ''' </summary>
    Private Function RunProgram(ByVal ParamArray pArguments() As String) As frmMain
        Dim lDeadline As Date = Now.AddSeconds(90)
        Using lTimer As New System.Windows.Forms.Timer()
            lTimer.Interval = 100
            AddHandler lTimer.Tick,
                Sub()
                    If Not FindEvaluationDialog() Is Nothing Then mEvaluationDialogShown = True
                    If Now > lDeadline Then
                        lTimer.Stop()
                        For Each lForm As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                            lForm.Dispose()
                        Next
                        Exit Sub
                    End If
                    If mSteps.Count > 0 AndAlso mSteps.Peek()() Then mSteps.Dequeue()
                End Sub
            lTimer.Start()
            Dim lApplication As New MyApplication()
            lApplication.Run(pArguments)
            lTimer.Stop()
        End Using
        Assert.True(Now <= lDeadline, "The program did not finish its steps in time.")
        Return MainModule.ofMain
    End Function

    Private Shared Function FindEvaluationDialog() As MelvaZo.EvaluationDialog
        For Each lForm As Form In Application.OpenForms
            If TypeOf lForm Is MelvaZo.EvaluationDialog AndAlso lForm.Visible Then Return CType(lForm, MelvaZo.EvaluationDialog)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Clicks the named button of the shown evaluation dialog, as a user would (a disabled button
    ''' does nothing).
    ''' </summary>
    Private Shared Function ClickOnDialog(ByVal pButtonName As String) As Boolean
        Dim lDialog As MelvaZo.EvaluationDialog = FindEvaluationDialog()
        If lDialog Is Nothing Then Return False
        CType(lDialog.Controls.Find(pButtonName, True)(0), Button).PerformClick()
        Return True
    End Function

    ''' <summary>
    ''' Ends the message loop by disposing of the main window after the timer's tick (closing it
    ''' would ask about saving each chart, which is not what these tests are about).
    ''' </summary>
    Private Shared Function EndProgram() As Boolean
        MainModule.ofMain.BeginInvoke(New MethodInvoker(AddressOf MainModule.ofMain.Dispose))
        Return True
    End Function

    ''' <summary>
    ''' Puts pFirstDay into the evaluation data that a first start leaves in the folder.
    ''' </summary>
    Private Sub WriteEvaluationFirstDay(ByVal pFirstDay As Date)
        Dim lMonitor As New MelvaZo.RegistryEvaluationMonitor("MyEvaluationPassword")
        Dim lDataFile As String = Directory.GetFiles(mFolder).Single()
        File.WriteAllText(lDataFile, pFirstDay.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture))
    End Sub

#End Region

End Class
