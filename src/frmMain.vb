''' <summary>
''' The main window: the MDI parent that holds one chart window (frmChart) per open project. Its
''' menu takes in the menu of the active chart (MatchOnly on "&File", "Import", "Primavera",
''' "Export", "&Edit" and "&Help"; the chart's other items go in at their MergeIndex). It sets the
''' start-up globals that only a window can give, opens the file named on the command line, and
''' holds the entry points nothing else opens: new/open project, import into a new project,
''' login, undo/redo, features, licence and process dialogs.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' The chart whose menu items the File submenus hold (MergeChartMenu).
    ''' </summary>
    Private mMenuChart As frmChart

    Public Sub New()
        InitializeComponent()
        ' Dialogs centre themselves on ofMain in their Load, so it is set before any of them opens.
        ofMain = Me
    End Sub

#Region " Form Events "

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The start-up counted more running copies than allowed and told the user so.
        If sMaxUsersExceeded Then
            Me.Close()
            Exit Sub
        End If

        SetDisplayGlobals()
        LoadMoveCursors()
        LogFileName = CreateLogFile("DalreliaLog.txt")
        DefaultHolidays.LoadHolidaysFromFile(Nothing)

        ' Without a valid licence the program keeps the base version's activity limit.
        If bValidLicense Then
            DalreliaMaximumActivities = Integer.MaxValue
        Else
            DalreliaMaximumActivities = 100
        End If

        sDalreliaUsers.LoadUsersFromFile(Nothing)
        LoadUserLogin()

        RestoreWindowGeometry()

        ' The file named on the command line (a *.cdb opened from its file association).
        If OpenFileName <> "" Then
            OpenProjectFile(OpenFileName)
        End If
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A chart whose save prompt was cancelled keeps the program open.
        If e.Cancel Then Exit Sub
        With My.Settings
            .DalreLiaProjectMainFormMaximized = (Me.WindowState = FormWindowState.Maximized)
            If Me.WindowState = FormWindowState.Normal Then
                .DalreLiaProjectMainFromLocation = Me.Location
                .DalreLiaProjectMainFormSize = Me.Size
            End If
        End With
    End Sub

    Private Sub frmMain_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate
        Dim lChart As frmChart = TryCast(Me.ActiveMdiChild, frmChart)
        MergeChartMenu(lChart)
        If lChart Is Nothing Then
            tsbSave.Enabled = False
            Exit Sub
        End If
        If Not lChart.Project Is CasProj Then
            SetActiveProject(lChart.Project)
        End If
    End Sub

    ''' <summary>
    ''' Merges the menu of pChart, the active chart, into msMain. Mono merges a chart's menu as it
    ''' is activated but takes the previous chart's items back only two levels deep: its items in
    ''' File > Import, File > Import > Primavera and File > Export stay (acting on its project) and
    ''' those submenus take no items of the next chart. So each submenu gives back the items it
    ''' holds for another menu, deepest first, before the active chart's menu is merged again.
    ''' </summary>
    Private Sub MergeChartMenu(ByVal pChart As frmChart)
        If pChart Is mMenuChart Then Exit Sub
        mMenuChart = pChart
        If Not pChart Is Nothing Then ToolStripManager.RevertMerge(msMain, pChart.msMain)
        RevertSubMenuMerges(msMain.Items)
        If Not pChart Is Nothing Then ToolStripManager.Merge(pChart.msMain, msMain)
    End Sub

    Private Sub RevertSubMenuMerges(ByVal pItems As ToolStripItemCollection)
        For Each lItem As ToolStripMenuItem In pItems.OfType(Of ToolStripMenuItem)().ToList()
            RevertSubMenuMerges(lItem.DropDownItems)
            Dim lSource As ToolStrip = lItem.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Owner).FirstOrDefault(Function(o) Not o Is lItem.DropDown)
            If Not lSource Is Nothing Then ToolStripManager.RevertMerge(lItem.DropDown, lSource)
        Next
    End Sub

#End Region

#Region " Start-up Globals "

    ''' <summary>
    ''' Screen resolution and the bounds of all screens together; dialogs restore saved positions
    ''' only inside overallDisplayBounds.
    ''' </summary>
    Private Sub SetDisplayGlobals()
        Using g As Graphics = Me.CreateGraphics()
            sPixelsXPerInch = g.DpiX
            sPixelsYPerInch = g.DpiY
        End Using
        sPixelsXPerInchDisplay = sPixelsXPerInch
        sPixelsYPerInchDisplay = sPixelsYPerInch
        sPixelsXPerPoint = sPixelsXPerInch / 72.0!
        sPixelsYPerPoint = sPixelsYPerInch / 72.0!

        overallDisplayBounds = Rectangle.Empty
        For Each lScreen As Screen In Screen.AllScreens
            If overallDisplayBounds.IsEmpty Then
                overallDisplayBounds = lScreen.Bounds
            Else
                overallDisplayBounds = Rectangle.Union(overallDisplayBounds, lScreen.Bounds)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The drag cursors of notes, activities and bands, kept as cursor files in the resources.
    ''' </summary>
    Private Sub LoadMoveCursors()
        curMoveText = New Cursor(New IO.MemoryStream(My.Resources.MoveText1))
        curMoveTask = New Cursor(New IO.MemoryStream(My.Resources.MoveTask1))
        curMoveTaskHorz = New Cursor(New IO.MemoryStream(My.Resources.MoveTaskHorz1))
        curMoveTaskVert = New Cursor(New IO.MemoryStream(My.Resources.MoveTaskVert1))
        curMoveTaskLocked = New Cursor(New IO.MemoryStream(My.Resources.MoveTaskLocked1))
        curMoveBand = New Cursor(New IO.MemoryStream(My.Resources.MoveBand))
        curMoveBandHorz = New Cursor(New IO.MemoryStream(My.Resources.MoveBandHorz1))
        curMoveBandVert = New Cursor(New IO.MemoryStream(My.Resources.MoveBandVert1))
        curMoveBandLocked = New Cursor(New IO.MemoryStream(My.Resources.MoveBandLocked1))
    End Sub

    ''' <summary>
    ''' Puts the window where it was closed, if that place is still on a screen.
    ''' </summary>
    Private Sub RestoreWindowGeometry()
        With My.Settings
            Dim lBounds As New Rectangle(.DalreLiaProjectMainFromLocation, .DalreLiaProjectMainFormSize)
            If lBounds.Width > 0 And lBounds.Height > 0 And overallDisplayBounds.Contains(lBounds) Then
                Me.Bounds = lBounds
            End If
            If .DalreLiaProjectMainFormMaximized Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End With
    End Sub

#End Region

#Region " Projects "

    ''' <summary>
    ''' Makes pProject the one the main window, the module globals and the dialogs act on; the main
    ''' window and the project's chart are titled with its name (an import names the project after
    ''' its chart opened).
    ''' </summary>
    Public Sub SetActiveProject(ByVal pProject As cDalreliaProject)
        If pProject Is Nothing Then Exit Sub
        ' The project that stops being active keeps its values of the shared memory.
        If Not CasProj Is Nothing AndAlso Not CasProj Is pProject Then CasProj.SaveSharedMemoryToProjectMemory()
        CasProj = pProject
        pProject.SetSharedMemoryForProjectChange()
        pProject.SetChartName()
        tsbSave.Enabled = True
    End Sub

    ''' <summary>
    ''' A new project over pStart to pFinish with its first band, shown in its own chart window and
    ''' made the active project (CasProj).
    ''' </summary>
    Public Sub CreateNewProject(ByVal pStart As Date, ByVal pFinish As Date)
        If Not CasProj Is Nothing Then CasProj.SaveSharedMemoryToProjectMemory()
        Dim lProject As New cDalreliaProject(pStart, pFinish)
        ' Band 1, the band that takes the activities no other band claims.
        GetOrCreateBand(lProject, 1, "", lProject.Bands, lProject.Properties, lProject.ChartRows)
        OpenProjectChart(lProject)
    End Sub

    ''' <summary>
    ''' Saves pProject to the file it was opened from or last saved to; a project without one asks
    ''' for a file name.
    ''' </summary>
    Public Sub SaveProject(ByVal pProject As cDalreliaProject)
        Dim lFileName As String = pProject.mOpenedFileName
        If lFileName = "" Then
            lFileName = GetProjectFileNameForSave(pProject)
            If lFileName = "" Then Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim lSaved As Boolean = pProject.SaveProject(lFileName, False)
        Me.Cursor = Cursors.Default
        If Not lSaved Then Exit Sub
        ' Band check-in and check-out reload the project from this file.
        My.Settings.DalreLiaProjectLastFileName = lFileName
        My.Settings.DalreLiaProjectLastFilePath = IO.Path.GetDirectoryName(lFileName)
        If Not pProject.ProjChart Is Nothing Then
            pProject.ProjChart.ResetAutoSaveTimers()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the toolbar layout of pProject's chart as the user's toolbar settings file.
    ''' </summary>
    Public Sub SaveUserToolbarSettings(ByVal pProject As cDalreliaProject)
        pProject.ProjChart.SaveToolStripPanelLayouts()
    End Sub

    ''' <summary>
    ''' Puts back the toolbar layout kept by SaveUserToolbarSettings on pProject's chart.
    ''' </summary>
    Public Sub LoadToolBarSettings(ByVal pProject As cDalreliaProject)
        ' The same file the chart's SaveToolStripPanelLayouts writes.
        With pProject.PropertiesChart.PropertiesToolBars
            .RestoreProperties()
            .ToolBars.RestoreToolStripLayouts(pProject.ProjChart, pProject.ProjChart.tscChart)
        End With
    End Sub

    ''' <summary>
    ''' Adds pProject to the open projects, makes it active and opens its chart window.
    ''' </summary>
    Private Sub OpenProjectChart(ByVal pProject As cDalreliaProject)
        Projects.Add(pProject)
        SetActiveProject(pProject)
        Dim lChart As New frmChart(pProject)
        lChart.MdiParent = Me
        AddHandler lChart.FormClosed, AddressOf Chart_FormClosed
        ' Mono raises MdiChildActivate only now and then when a chart comes to the front again (from
        ' the Window list or a click on it); the chart's Activated comes each time.
        AddHandler lChart.Activated, AddressOf frmMain_MdiChildActivate
        ' After a dialog Mono enables the main window (and paints its menu) before the charts, so the
        ' chart's items in that menu would stay drawn greyed.
        AddHandler lChart.EnabledChanged, Sub() msMain.Invalidate()
        lChart.Show()
    End Sub

    ''' <summary>
    ''' A closed chart's project is no longer open.
    ''' </summary>
    Private Sub Chart_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        Projects.Remove(CType(sender, frmChart).Project)
    End Sub

    ''' <summary>
    ''' Loads a project file (*.cdb) into a new project and opens its chart.
    ''' </summary>
    Private Sub OpenProjectFile(ByVal pFileName As String)
        If Not IO.File.Exists(pFileName) Then
            MsgBox("Cannot Open File: " & pFileName, MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not CasProj Is Nothing Then CasProj.SaveSharedMemoryToProjectMemory()
        Dim lProject As New cDalreliaProject
        Me.Cursor = Cursors.WaitCursor
        Dim lLoaded As Boolean = lProject.LoadProject(pFileName, lProject)
        Me.Cursor = Cursors.Default
        If lLoaded Then
            My.Settings.DalreLiaProjectLastFileName = pFileName
            My.Settings.DalreLiaProjectLastFilePath = IO.Path.GetDirectoryName(pFileName)
            OpenProjectChart(lProject)
        End If
    End Sub

    ''' <summary>
    ''' The folder of the last project file, or the program's folder under My Documents.
    ''' </summary>
    Private Function ProjectFolder() As String
        If My.Settings.DalreLiaProjectLastFilePath <> "" AndAlso IO.Directory.Exists(My.Settings.DalreLiaProjectLastFilePath) Then
            Return My.Settings.DalreLiaProjectLastFilePath
        End If
        Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), My.Settings.DalreliaProjectDefaultDirectory)
    End Function

    Private Function GetProjectFileNameForSave(ByVal pProject As cDalreliaProject) As String
        With SaveFileDialog
            .InitialDirectory = ProjectFolder()
            .DefaultExt = sDalreliaProjectDataFileDefaultExtension
            .Filter = sDalreliaProjectFileFilters
            .FileName = GetFileNameFromProjectName(pProject)
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Return .FileName
            End If
        End With
        Return ""
    End Function

#End Region

#Region " File Menu "

    Private Sub mnuFileNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileNew.Click, tsbNew.Click
        CreateNewProject(Today, Today.AddYears(1))
    End Sub

    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click, tsbOpen.Click
        With OpenFileDialog
            .InitialDirectory = ProjectFolder()
            .DefaultExt = sDalreliaProjectDataFileDefaultExtension
            .Filter = sDalreliaProjectFileFilters
            .FileName = ""
            .Multiselect = False
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                OpenProjectFile(.FileName)
            End If
        End With
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        If Not CasProj Is Nothing Then SaveProject(CasProj)
    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        ' Each chart asks whether to save its project as the main window closes.
        Me.Close()
    End Sub

    Private Sub mnuLoginLogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoginLogout.Click
        If sDalreliaUser Is Nothing Then
            Dim lLogin As New frmLogin(sDalreliaUsers)
            If lLogin.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                mnuLoginLogout.Text = "Logout (" & sDalreliaUserName & ")"
            End If
        Else
            sDalreliaUser = Nothing
            sDalreliaUserName = ""
            sDalreliaUserPassword = ""
            sDalreliaUserRememberMe = False
            DeleteUserLogin()
            mnuLoginLogout.Text = "Login"
        End If
        ' The bands the user may edit follow the login.
        If Not CasProj Is Nothing Then
            CasProj.CheckForRestrictedEditing()
            If Not CasProj.ProjChart Is Nothing Then CasProj.ProjChart.pbxChartRefresh()
        End If
    End Sub

#End Region

#Region " File Import "

    Private Sub mnuFileImportMSP2007XML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImportMSP2007XML.Click
        Dim lMap As New cMSP07ImportMap
        Dim lMapForm As New frmImportMSP07Map(lMap)
        ' The map form picks the activities file and opens the calendar and resource maps; only
        ' its Import button answers OK.
        Dim lResult As DialogResult = lMapForm.ShowDialog(Me)
        lMapForm.Dispose()
        If lResult <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim lStatus As New frmImportStatus
        Me.Cursor = Cursors.WaitCursor
        OpenMSP07XMLFile(lMap.ActivitysLastXMLFilePath, lMap, lStatus)
        SetActiveProject(CasProj)
        Me.Cursor = Cursors.Default
        lStatus.ShowDialog(Me)
        lStatus.Dispose()
    End Sub

    Private Sub mnuFileImportP6v2XML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImportP6v2XML.Click
        Dim lMap As New cP6v2ImportMap
        Dim lMapForm As New frmImportP6v2Map(lMap)
        ' The map form picks the activities file; only its Import button answers OK.
        If lMapForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            OpenP6v2XMLFile(lMap.P6ActivitysLastXMLFilePath, lMap)
            SetActiveProject(CasProj)
            Me.Cursor = Cursors.Default
        End If
        lMapForm.Dispose()
    End Sub

    Private Sub mnuFileImportP6v7XML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImportP6v7XML.Click
        Dim lMap As New cP6v7ImportMap
        Dim lMapForm As New frmImportP6v7Map(lMap)
        If lMapForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            OpenP6v7XMLFile(lMap.P6ActivitysLastXMLFilePath, lMap)
            SetActiveProject(CasProj)
            Me.Cursor = Cursors.Default
        End If
        lMapForm.Dispose()
    End Sub

    Private Sub mnuFileImportP3XML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImportP3XML.Click
        Dim lMap As New cP3ImportMap
        Dim lMapForm As New frmImportP3Map(lMap)
        If lMapForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            OpenP3XMLFile(lMap.P3ActivitysLastXMLFilePath, lMap)
            SetActiveProject(CasProj)
            Me.Cursor = Cursors.Default
        End If
        lMapForm.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Once merged, the chart's File items stand in this menu and the chart's own File menu never
    ''' opens, so the active chart sets them as this menu opens.
    ''' </summary>
    Private Sub mnuFile_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.DropDownOpening
        If Not mMenuChart Is Nothing Then mMenuChart.mnuFile_DropDownOpening(sender, e)
    End Sub

#Region " Edit Menu "

    Private Sub mnuEdit_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.DropDownOpening
        ' The chart's Edit items go in from the top (MergeIndex 0 on), so Undo and Redo are put back at the top.
        mnuEdit.DropDownItems.Insert(0, mnuEditRedo)
        mnuEdit.DropDownItems.Insert(0, mnuEditUndo)
        Dim lUndoList As cUndoList = ActiveUndoList()
        mnuEditUndo.Enabled = Not lUndoList Is Nothing AndAlso lUndoList.Count > 0
        mnuEditRedo.Enabled = Not lUndoList Is Nothing AndAlso lUndoList.RedoCount > 0
    End Sub

    Private Sub mnuEditUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditUndo.Click
        Dim lUndoList As cUndoList = ActiveUndoList()
        If lUndoList Is Nothing OrElse lUndoList.Count = 0 Then Exit Sub
        lUndoList.Undo(CasProj.Tasks, CasProj.Bands)
        CasProj.ProjChart.RedrawChart()
    End Sub

    Private Sub mnuEditRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditRedo.Click
        Dim lUndoList As cUndoList = ActiveUndoList()
        If lUndoList Is Nothing OrElse lUndoList.RedoCount = 0 Then Exit Sub
        lUndoList.Redo(CasProj.Tasks, CasProj.Bands)
        CasProj.ProjChart.RedrawChart()
    End Sub

    ''' <summary>
    ''' The undo list of the active project's chart, or Nothing when no chart is open.
    ''' </summary>
    Private Function ActiveUndoList() As cUndoList
        If CasProj Is Nothing OrElse CasProj.ProjChart Is Nothing Then Return Nothing
        Return CasProj.ProjChart.mUndoList
    End Function

#End Region

#Region " Options, Window and Help Menus "

    Private Sub mnuOptionsFeatures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionsFeatures.Click
        Dim lFeatures As New frmFeaturesEnabled
        lFeatures.ShowDialog(Me)
    End Sub

    Private Sub mnuWindowCascade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindowCascade.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub mnuWindowTileHorizontal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindowTileHorizontal.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub mnuWindowTileVertical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindowTileVertical.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub mnuWindowArrangeIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindowArrangeIcons.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub mnuHelpLicenseStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpLicenseStatus.Click
        Dim lStatus As New frmLicenseStatus
        lStatus.ShowDialog(Me)
    End Sub

    Private Sub mnuHelpLicenseAgreement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpLicenseAgreement.Click
        Dim lAgreement As New frmLicenseAgreement
        lAgreement.ShowDialog(Me)
    End Sub

    Private Sub mnuHelpProcesses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpProcesses.Click
        Dim lProcesses As New frmDalreliaProcesses
        lProcesses.ShowDialog(Me)
    End Sub

#End Region

End Class
