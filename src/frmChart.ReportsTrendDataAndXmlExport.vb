' Menu and context-menu handlers on the chart form open accounting, trend-data and calendar
' reports, import and export project data, and switch how the chart draws tasks, bands, print
' zones and links. Most report handlers run in the same order: show the wait cursor, refresh
' resource assignments, build a data set from mProject, pass both to a report form, restore the
' cursor, then show the form modally. Display handlers change flags on mProject or on the selected
' band or task, then call pbxChart.Refresh so the chart is drawn again with the new state. The
' handlers share form-level state: mProject, mBands, mTasks, the selection fields mSelectedTask,
' mSelectedTasks, mSelectedBand and mSelectedBands, and mCopiedPrintZone, which holds a print zone
' between a copy and any number of later pastes.
#Region " Imports "

Imports System.Math
Imports System.Xml
Imports System.IO
Imports System.Data.SqlClient

#End Region

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

    #Region " Class Level Variables "


#End Region

#Region " Accounting Reports "

    ''' <summary>
    ''' Builds the day-accounting data for the quarter graph. Assignments are refreshed first and
    ''' accounting values are set next, so the values written into ds match the current resource
    ''' assignments. The cursor is restored before ShowDialog because the call blocks until the
    ''' report closes. Without that, the chart form would keep the wait cursor while the report is
    ''' open.
    ''' </summary>
    Private Sub mnuViewReportAccountingByQuarterGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewReportAccountingByQuarterGraph.Click
        Me.Cursor = Cursors.WaitCursor
        mProject.Resources.UpdateAssignments()
        Dim ds As dsDayAccounting = New dsDayAccounting(mProject)
        mProject.SetAccountingValues(ds)
        ' The second argument is Nothing in every dsDayAccounting handler here, so the four
        ' date-based reports get project rows filled the same way.
        ds.AddProjects(mProject, Nothing)
        Dim f As frmReportAccountingByQuarterGraph
        f = New frmReportAccountingByQuarterGraph(mProject, ds)
        Me.Cursor = Cursors.Default
        f.ShowDialog()
    End Sub

#Region " Accounting Report By Month, Week, Year "
    ''' <summary>
    ''' Prepares data the same way as the quarter, year and week handlers, and only the report form
    ''' differs. A change to the data preparation in one of them has to be repeated in the others to
    ''' keep the reports consistent.
    ''' </summary>
    Private Sub mnuViewReportAccountingByMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewReportAccountingByMonth.Click
        Me.Cursor = Cursors.WaitCursor
        mProject.Resources.UpdateAssignments()
        Dim ds As dsDayAccounting = New dsDayAccounting(mProject)
        mProject.SetAccountingValues(ds)
        ds.AddProjects(mProject, Nothing)
        Dim f As frmReportAccountingByMonth
        f = New frmReportAccountingByMonth(mProject, ds)
        Me.Cursor = Cursors.Default
        f.ShowDialog()
    End Sub
#End Region

#Region " Accounting Report By Band, Activity "
    ''' <summary>
    ''' This report does not use a dsDayAccounting. Its data set comes from cDataSetAccounting,
    ''' which is built from mProject after the accounting values are set.
    ''' </summary>
    Private Sub mnuViewReportAccountingByBandActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewReportAccountingByBandActivity.Click
        '==========================================================
        ' currently does not include milestones
        ' does not include summary tasks
        '==========================================================
        Me.Cursor = Cursors.WaitCursor
        mProject.Resources.UpdateAssignments()
        ' Passes Nothing instead of a day data set. The values are applied to the project only,
        ' and the data the report reads is then produced by cDataSetAccounting on the next line.
        mProject.SetAccountingValues(Nothing)
        Dim da As New cDataSetAccounting(mProject)
        Dim f As frmReportAccountingCost
        f = New frmReportAccountingCost(mProject, da.AccountingDS)
        f.ShowDialog()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Trends "

    ''' <summary>
    ''' Opens the tabular trend report. Unlike the accounting reports it does not refresh
    ''' assignments or accounting values, and its dsTrendData is built directly from mProject.
    ''' </summary>
    Private Sub mnuViewReportTrendData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewReportTrendData.Click
        Me.Cursor = Cursors.WaitCursor
        '---------------------------------------------------
        ' build trend data set for instantiating form
        '---------------------------------------------------
        Dim dsTd As dsTrendData = New dsTrendData(mProject)
        Dim f As frmReportTrendData
        f = New frmReportTrendData(mProject, dsTd)
        Me.Cursor = Cursors.Default
        f.ShowDialog()
    End Sub

#End Region

#Region " Accounting Report By Quarter, Week, Year "
    ''' <summary>
    ''' Year report. It prepares data exactly as the month, week and quarter-graph handlers do, and
    ''' only the report form passed the data set differs.
    ''' </summary>
    Private Sub mnuViewReportAccountingByYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewReportAccountingByYear.Click
        Me.Cursor = Cursors.WaitCursor
        mProject.Resources.UpdateAssignments()
        Dim ds As dsDayAccounting = New dsDayAccounting(mProject)
        mProject.SetAccountingValues(ds)
        ds.AddProjects(mProject, Nothing)
        Dim f As frmReportAccountingByYear
        f = New frmReportAccountingByYear(mProject, ds)
        Me.Cursor = Cursors.Default
        f.ShowDialog()
    End Sub


    ''' <summary>
    ''' Week report. It uses the same preparation order: assignments, then accounting values into
    ''' ds, then project rows, then the form.
    ''' </summary>
    Private Sub mnuViewReportAccountingByWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewReportAccountingByWeek.Click
        Me.Cursor = Cursors.WaitCursor
        mProject.Resources.UpdateAssignments()
        Dim ds As dsDayAccounting = New dsDayAccounting(mProject)
        mProject.SetAccountingValues(ds)
        ds.AddProjects(mProject, Nothing)
        Dim f As frmReportAccountingByWeek
        f = New frmReportAccountingByWeek(mProject, ds)
        Me.Cursor = Cursors.Default
        f.ShowDialog()
    End Sub
#End Region

#End Region

#Region " Import "

#Region " Import Primavera 3 Excel "
    ''' <summary>
    ''' The mapping and grouping dialog is shown first and its result is not checked, so the file
    ''' prompt follows whether it was confirmed or closed.
    ''' </summary>
    Private Sub mnuFileImportPrimaveraP3Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImportPrimaveraP3Excel.Click

        Dim ff As frmImportP3MapGrouping = New frmImportP3MapGrouping()
        ff.ShowDialog()

        ' Only a non-empty path that points to an existing file starts the import. An empty path
        ' or a missing file leaves the chart unchanged and shows no message.
        Dim FilePath As String = GetExcelFilePath(OpenFileDialog)
        If FilePath <> "" Then
            If File.Exists(FilePath) Then
                ' Reads the spreadsheet into the form's band, task, link and chart-row collections
                ' and the project properties. The band combo is then reloaded and the first band
                ' selected, so the combo lists the imported bands instead of the old ones.
                ReadExcelP3TasksDataSet(mProject, FilePath, mBands, mTasks, mLinks, mProject.Properties, mChartRows)
                LoadBandsForActiveBandCombo(mBands)
                SelectActiveBand(mBands.FirstBand)
                pbxChart.Refresh()
            End If
        End If

    End Sub
#End Region

#End Region

#Region " Export "

#Region " Report Calendars "

    ''' <summary>
    ''' Opens the calendar table modelessly with Show, so this handler returns at once while the
    ''' table stays open. Its grid is set to programmatic edit mode before the form is shown, so
    ''' users cannot edit cells directly.
    ''' </summary>
    Private Sub mnuViewTableCalendars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewTableCalendars.Click
        ' Brings up Calendar List Editor Form based on project
        Me.Cursor = Cursors.WaitCursor
        Dim dsCal As dsCalendar = New dsCalendar(mProject)
        Dim f As frmTableCalendars
        f = New frmTableCalendars(mProject, dsCal)
        ' Begin Edit, No modifications from here
        f.dgvCalendars.EditMode = DataGridViewEditMode.EditProgrammatically
        f.Show()
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Calendar detail report. It builds the same dsCalendar from mProject as the calendar table,
    ''' but shows the report modally.
    ''' </summary>
    Private Sub mnuViewReportCalendarDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewReportCalendarDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dsCal As dsCalendar = New dsCalendar(mProject)
        Dim f As frmReportCalendarDetail
        f = New frmReportCalendarDetail(mProject, dsCal)
        Me.Cursor = Cursors.Default
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' The assignments report needs the task list as well as the project, because dsActivityList is
    ''' built from both. This is the only report handler here that disposes its form after the modal
    ''' dialog returns.
    ''' </summary>
    Private Sub mnuViewReportCalendarAssignments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewReportCalendarAssignments.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dsAL As dsActivityList = New dsActivityList(mProject, mTasks)
        Dim f As frmReportCalendarAssignments
        f = New frmReportCalendarAssignments(mProject, dsAL)

        Me.Cursor = Cursors.Default

        f.ShowDialog()
        f.Dispose()

    End Sub

    ''' <summary>
    ''' Passes the project, its mShadowProject and its task list to the paste form. The form is
    ''' shown modelessly, so the chart stays usable while it is open.
    ''' </summary>
    Private Sub PasteCalendarsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteCalendarsToolStripMenuItem.Click
        Dim f As New frmPasteToDifferentProject(mProject, mProject.mShadowProject, mProject.Tasks)
        f.Show()
    End Sub

#End Region

#Region " Export XML - P6, MSP2007 "

    ''' <summary>
    ''' All three XML export handlers work out the folder and file name the same way and differ only
    ''' in the save routine they call. The folder is the last-used path setting when one is stored.
    ''' Otherwise it is the default-path setting.
    ''' </summary>
    Private Sub mnuFileExportP6XML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportP6v2XML.Click
        Dim ActPath, ActivitiesFilePath, ActFileName As String
        Dim alen As Integer = mProject.Name.Length
        ' Project names shorter than 5 characters do not give the file name. A stored XML file
        ' name is used instead, or "DalreliaActivities.xml" when none is stored. For example, a
        ' 3-character name falls back, and a 5-character name gives the derived name plus
        ' "_Activities.xml".
        If alen < 5 Then
            If My.Settings.DalreliaXMLFileName <> "" Then
                ActFileName = My.Settings.DalreliaXMLFileName
            Else
                ActFileName = "DalreliaActivities.xml"
            End If
        Else
            ActFileName = GetFileNameFromProjectName(mProject) & "_Activities.xml"
        End If
        ' A stored last path always wins over the default path, so exports go back to the folder
        ' used last.
        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            ActPath = My.Settings.DalreLiaProjectLastFilePath
            ActivitiesFilePath = ActPath & "\" & ActFileName
        Else
            ' On first use the default path is empty, so it is built from the user's Personal
            ' folder plus the default-directory setting and written back to the settings for later
            ' exports. For example, a Personal folder of C:\Docs and a directory setting of Plans
            ' give C:\Docs\Plans.
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                ActPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = ActPath
            End If
            ActPath = My.Settings.DalreliaProjectDefaultPath
            ActivitiesFilePath = ActPath & "\" & ActFileName
        End If
        ' The folder and file name go to the save routine as separate values, together with the
        ' form's shared SaveFileDialog.
        SaveProjectAsP6v2XML(mProject, ActPath, ActFileName, SaveFileDialog)
    End Sub

    ''' <summary>
    ''' Same name and folder resolution as the previous export. The short-name fallback and the
    ''' last-path-then-default-path order are repeated here unchanged.
    ''' </summary>
    Private Sub mnuFileExportP6v7XML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportP6v7XML.Click

        Dim ActPath, ActivitiesFilePath, ActFileName As String
        Dim alen As Integer = mProject.Name.Length
        If alen < 5 Then
            If My.Settings.DalreliaXMLFileName <> "" Then
                ActFileName = My.Settings.DalreliaXMLFileName
            Else
                ActFileName = "DalreliaActivities.xml"
            End If
        Else
            ActFileName = GetFileNameFromProjectName(mProject) & "_Activities.xml"
        End If
        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            ActPath = My.Settings.DalreLiaProjectLastFilePath
            ActivitiesFilePath = ActPath & "\" & ActFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                ActPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = ActPath
            End If
            ActPath = My.Settings.DalreliaProjectDefaultPath
            ActivitiesFilePath = ActPath & "\" & ActFileName
        End If
        ' Only this call differs from the other two XML export handlers.
        SaveProjectAsP6v7XML(mProject, ActPath, ActFileName, SaveFileDialog)
    End Sub
    ''' <summary>
    ''' Third copy of the export path logic. If the naming or folder rule changes, all three
    ''' handlers must be updated together.
    ''' </summary>
    Private Sub mnuFileExportMSP2007XML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportMSP2007XML.Click
        Dim ActPath, ActivitiesFilePath, ActFileName As String
        Dim alen As Integer = mProject.Name.Length
        If alen < 5 Then
            If My.Settings.DalreliaXMLFileName <> "" Then
                ActFileName = My.Settings.DalreliaXMLFileName
            Else
                ActFileName = "DalreliaActivities.xml"
            End If
        Else
            ActFileName = GetFileNameFromProjectName(mProject) & "_Activities.xml"
        End If
        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            ActPath = My.Settings.DalreLiaProjectLastFilePath
            ActivitiesFilePath = ActPath & "\" & ActFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                ActPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = ActPath
            End If
            ActPath = My.Settings.DalreliaProjectDefaultPath
            ActivitiesFilePath = ActPath & "\" & ActFileName
        End If
        ' Hands the resolved folder and file name to SaveProjectAsXML3 rather than to one of the
        ' versioned save routines.
        SaveProjectAsXML3(mProject, ActPath, ActFileName, SaveFileDialog)
    End Sub

#End Region

#End Region

#Region " Display Tasks Menu "

#Region " Display Right Resource Name "
    ''' <summary>
    ''' Cycles the resource-name display through three states. Hidden becomes shown on the right,
    ''' shown on the right becomes hidden, and shown under the task moves to the right instead of
    ''' hiding. For example, names shown under a task move to the right on one click and are hidden
    ''' on the next.
    ''' </summary>
    Private Sub cmuTaskDisplayResourceNamesRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskDisplayResourceNamesRight.Click
        If mProject.mDisplayResourceNames And mProject.mDisplayResourceLocation = DalreliaGeneral.eResourceDisplayLocation.Under Then
            mProject.mDisplayResourceLocation = DalreliaGeneral.eResourceDisplayLocation.Right
        ElseIf mProject.mDisplayResourceNames Then
            mProject.mDisplayResourceNames = False
        Else
            mProject.mDisplayResourceNames = True
            mProject.mDisplayResourceLocation = DalreliaGeneral.eResourceDisplayLocation.Right
        End If
        pbxChart.Refresh()
    End Sub
#End Region

#Region " Display Under Resource Name "
    ''' <summary>
    ''' Mirror of the Right handler with the two locations swapped. Hidden becomes shown under,
    ''' shown under becomes hidden, and shown on the right moves under.
    ''' </summary>
    Private Sub cmuTaskDisplayResourceNamesUnder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskDisplayResourceNamesUnder.Click
        If mProject.mDisplayResourceNames And mProject.mDisplayResourceLocation = DalreliaGeneral.eResourceDisplayLocation.Right Then
            mProject.mDisplayResourceLocation = DalreliaGeneral.eResourceDisplayLocation.Under
        ElseIf mProject.mDisplayResourceNames Then
            mProject.mDisplayResourceNames = False
        Else
            mProject.mDisplayResourceNames = True
            mProject.mDisplayResourceLocation = DalreliaGeneral.eResourceDisplayLocation.Under
        End If
        pbxChart.Refresh()
    End Sub

#Region " Display Accounting "

    ''' <summary>
    ''' Clicking the value already shown turns the accounting display off. Clicking while another
    ''' value is shown switches to planned value and leaves the display on. Clicking while the
    ''' display is off turns it on with planned value.
    ''' </summary>
    Private Sub cmuTaskDisplayAccountingPlannedValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskDisplayAccountingPlannedValue.Click
        If mProject.mDisplayTaskAccounting And mProject.mDisplayTaskAccountingValue = DalreliaGeneral.eTaskDisplayAccountingValue.PlannedValue Then
            mProject.mDisplayTaskAccounting = False

        ElseIf mProject.mDisplayTaskAccounting Then
            mProject.mDisplayTaskAccountingValue = DalreliaGeneral.eTaskDisplayAccountingValue.PlannedValue
        Else
            mProject.mDisplayTaskAccounting = True
            mProject.mDisplayTaskAccountingValue = DalreliaGeneral.eTaskDisplayAccountingValue.PlannedValue
        End If
        pbxChart.Refresh()
    End Sub
    ''' <summary>
    ''' Same three-way toggle as planned value, for earned value. A second click on this item hides
    ''' the figures again.
    ''' </summary>
    Private Sub cmuTaskDisplayAccountingEarnedValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskDisplayAccountingEarnedValue.Click
        If mProject.mDisplayTaskAccounting And mProject.mDisplayTaskAccountingValue = DalreliaGeneral.eTaskDisplayAccountingValue.EarnedValue Then
            mProject.mDisplayTaskAccounting = False

        ElseIf mProject.mDisplayTaskAccounting Then
            mProject.mDisplayTaskAccountingValue = DalreliaGeneral.eTaskDisplayAccountingValue.EarnedValue
        Else
            mProject.mDisplayTaskAccounting = True
            mProject.mDisplayTaskAccountingValue = DalreliaGeneral.eTaskDisplayAccountingValue.EarnedValue
        End If
        pbxChart.Refresh()
    End Sub



    ''' <summary>
    ''' Same three-way toggle, for actual cost. All three accounting items share the one
    ''' mDisplayTaskAccounting flag, so only one value can be shown at a time.
    ''' </summary>
    Private Sub cmuTaskDisplayAccountingActualCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskDisplayAccountingActualCost.Click
        If mProject.mDisplayTaskAccounting And mProject.mDisplayTaskAccountingValue = DalreliaGeneral.eTaskDisplayAccountingValue.ActualCost Then
            mProject.mDisplayTaskAccounting = False

        ElseIf mProject.mDisplayTaskAccounting Then
            mProject.mDisplayTaskAccountingValue = DalreliaGeneral.eTaskDisplayAccountingValue.ActualCost
        Else
            mProject.mDisplayTaskAccounting = True
            mProject.mDisplayTaskAccountingValue = DalreliaGeneral.eTaskDisplayAccountingValue.ActualCost
        End If
        pbxChart.Refresh()
    End Sub

#End Region

#End Region

#End Region

#Region " Print Zone Menu "

    ''' <summary>
    ''' Copying builds a new cPrintZone from the selected zone instead of keeping a reference to it,
    ''' so later edits to the selected zone do not change the copy. With no zone selected, an
    ''' earlier copy is kept as it was.
    ''' </summary>
    Private Sub cmuPrintZoneCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuPrintZoneCopy.Click
        Me.Cursor = Cursors.WaitCursor
        ' Copies current PrintZone into a global variable
        If mSelectedPrintZone IsNot Nothing Then
            mCopiedPrintZone = New cPrintZone(mProject, mProjSpan, Me, mSelectedPrintZone)
            mCopiedPrintZone.PropertiesChart = mSelectedPrintZone.PropertiesChart
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each paste builds a separate cPrintZone from mCopiedPrintZone, so one copy can be pasted
    ''' many times. The new zone is moved to the day and row last recorded for the mouse, using the
    ''' displayed calendar and the project's day width and row height in inches.
    ''' </summary>
    Private Sub cmuPrintZonePaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuPrintZonePaste.Click, cmuChartPastePrintZone.Click
        Me.Cursor = Cursors.WaitCursor
        ' Paste PrintZone from global variable to chart, starting at mouse position
        If mCopiedPrintZone IsNot Nothing Then
            mSelectedPrintZone = New cPrintZone(mProject, mProjSpan, Me, mCopiedPrintZone)
            mSelectedPrintZone.PropertiesChart = mCopiedPrintZone.PropertiesChart
            mSelectedPrintZone.MovePrintZoneToDayRow(mouseAtDay, mouseAtRow, mProject.DisplayedCalendarZID, mProject.mDayWidthInches, mProject.mRowHeightInches)
        Else
            Exit Sub
        End If

        ' interface chart with new print zone
        mSelectedPrintZone.ID = mPrintZones.UniqueID
        mPrintZones.Add(mSelectedPrintZone)

        ' The print zone form is created on first use and reused after that. It shows the new zone
        ' and is then hidden, and the toolbar and menu check marks are cleared to match. Any
        ' failure is reported in a message box, and the chart is still refreshed after it.
        Try
            If ofPrintZone Is Nothing Then
                ofPrintZone = New frmPrintZone(mProject)
            End If
            ofPrintZone.DisplayPrintZone(mSelectedPrintZone)

            ofPrintZone.Hide()
            tsbPrintZoneHide.Checked = False
            mnuChartDisplayPrintZones.Checked = False
        Catch ex As Exception
            MsgBox("New PrintZonePaste Error:" & vbNewLine & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
        End Try
        pbxChart.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Band Menu Item Click "

    ''' <summary>
    ''' Flips whether the selected band's activities are hidden. With no band selected only the
    ''' refresh runs.
    ''' </summary>
    Private Sub cmuBandDiaplayHideActivities_Click(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) Handles cmuBandDiaplayHideActivities.Click
        If mSelectedBand IsNot Nothing Then
            If mSelectedBand.HideActivities Then
                mSelectedBand.HideActivities = False
            Else
                mSelectedBand.HideActivities = True
            End If
        End If
        pbxChart.Refresh()

    End Sub

#Region " Import Primavera 3 DBF "
    ''' <summary>
    ''' The import dialog does the reading. When it closes, the band combo is reloaded and the first
    ''' band selected whatever the dialog result, so the combo always reflects mBands.
    ''' </summary>
    Private Sub mnuFileImportPrimaveraP3Dbf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImportPrimaveraP3Dbf.Click
        ' Future could add other databases, not just Primavera P3 12.10 for Windows database files

        Dim f As New frmImportP3DbfMapGrouping(mProject)
        f.ShowDialog()

        LoadBandsForActiveBandCombo(mBands)
        SelectActiveBand(mBands.FirstBand)
        pbxChart.Refresh()

    End Sub
#End Region

#Region " Export P3 DBF "
    ''' <summary>
    ''' All export settings and the writing itself happen inside the modal form, and this handler
    ''' does nothing after it closes.
    ''' </summary>
    Private Sub mnuFileExportP3DBF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportP3DBF.Click
        Dim f As New frmP3ExportFromDalreliaSettings(mProject)
        f.ShowDialog()

    End Sub
#End Region

#Region " Band Display Max SubLevel Splitbutton "

    ''' <summary>
    ''' One handler serves the All item and levels 1 to 9. The level comes from each item's Tag
    ''' through CInt, so a new item needs a numeric Tag and an entry in the Handles list. The split
    ''' button takes the clicked item's image so it shows the current choice.
    ''' </summary>
    Private Sub tsbBandDisplayMaxBandSubLevelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBandDisplayMaxBandSubLevelAll.Click, tsbBandDisplayMaxSubLevel1.Click, tsbBandDisplayMaxSubLevel2.Click, tsbBandDisplayMaxSubLevel3.Click, tsbBandDisplayMaxSubLevel4.Click, tsbBandDisplayMaxSubLevel5.Click, tsbBandDisplayMaxSubLevel6.Click, tsbBandDisplayMaxSubLevel7.Click, tsbBandDisplayMaxSubLevel8.Click, tsbBandDisplayMaxSubLevel9.Click

        Dim t As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        mProject.mDisplayBandMaxSubLevel = CInt(t.Tag)

        ' Different levels in setting max band sub level
        ' All , 1: Root Bands Only, 2: And Level 1 Sub Bands, 3: And 2 levels Sub Bands, ... 9: And 8 levels of SubBands

        tsbBandDisplayMaxSubLevel.Image = t.Image
        pbxChart.Refresh()

    End Sub


#End Region

#End Region

#Region " Task Menu Item Click "

    ''' <summary>
    ''' The target value comes from the single selected task: its current TrendData flag is flipped,
    ''' or True is used when no single task is selected. That value goes to every multi-selected
    ''' task when there are any, otherwise to the single task alone. For example, a selected task
    ''' with TrendData True and three multi-selected tasks sets all three to False. With neither
    ''' kind of selection nothing changes.
    ''' </summary>
    Private Sub cmuTaskMaintainTrendData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskMaintainTrendData.Click
        ' If Activity exists and has trend data or activities exist which have trend data then clear record
        ' Else set trend data to true for activities
        Dim bAddTrendData As Boolean = False
        If mSelectedTask IsNot Nothing Then
            bAddTrendData = Not mSelectedTask.TrendData
        Else
            bAddTrendData = True
        End If

        Dim bDidntDoSelectedTasks As Boolean = False
        If mSelectedTasks IsNot Nothing Then
            If mSelectedTasks.Count > 0 Then
                For Each tsk As cTask In mSelectedTasks.TaskList
                    tsk.TrendData = bAddTrendData
                Next
            Else
                bDidntDoSelectedTasks = True
            End If
        Else
            bDidntDoSelectedTasks = True
        End If

            If bDidntDoSelectedTasks AndAlso mSelectedTask IsNot Nothing Then
                mSelectedTask.TrendData = bAddTrendData
            End If

    End Sub
#End Region

#Region " Project Menu Item Click "


#Region " Trend Data "

    ''' <summary>
    ''' Only OK saves anything. The date part of the calendar's selection start is passed to bands
    ''' first and then tasks as the trend date. The dialog is closed and disposed whichever button
    ''' ended it.
    ''' </summary>
    Private Sub mnuEditProjectTrendDataSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditProjectTrendDataSave.Click
        Me.Cursor = Cursors.WaitCursor
        '----------------------------------------------
        ' Show Date (Starting Date for this trend set is also the trend data Date)
        ' Save Trend Data for all tasks based upon % Complete and Band %Complete 
        '----------------------------------------------
        Dim dr As System.Windows.Forms.DialogResult
        Dim f As New frmSelectDate

        dr = f.ShowDialog()
        If dr = Windows.Forms.DialogResult.OK Then
            Dim d As Date = f.mvwCal.SelectionStart.Date

            mBands.TrendDataSave(d)
            mTasks.TrendDataSave(d)
        End If

        f.Close()
        f.Dispose()
        f = Nothing

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Any answer other than Yes returns before the cursor changes. A Yes clears trend data on
    ''' bands and then on tasks.
    ''' </summary>
    Private Sub mnuProjectTrendDataClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProjectTrendDataClear.Click
        Dim dr As System.Windows.Forms.DialogResult
        '----------------------------------------------
        ' Clear all trend data for all activities
        '----------------------------------------------

        dr = CType(MsgBox("Clear All Trend Data for All Activities/Milestones/Bands?", _
                           MsgBoxStyle.Question + MsgBoxStyle.YesNo, Nothing), _
                           System.Windows.Forms.DialogResult)

        If dr <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        mBands.TrendDataClear()
        mTasks.TrendDataClear()

        Me.Cursor = Cursors.Default
    End Sub

#End Region


#End Region

#Region " Band Menu Item Click "

    ''' <summary>
    ''' Band version of the task trend toggle. It flips the single selected band's flag, or uses
    ''' True when no band is selected, then applies the value to all multi-selected bands, or to the
    ''' single band when no multi-selection exists.
    ''' </summary>
    Private Sub cmuBandMaintainTrendData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandMaintainTrendData.Click
        ' If Band exists and has trend data or bands exist which have trend data then clear record
        ' Else set trend data to true for bands
        Dim bAddTrendData As Boolean = False
        If mSelectedBand IsNot Nothing Then
            bAddTrendData = Not mSelectedBand.TrendData
        Else
            bAddTrendData = True
        End If

        Dim bDidntDoSelectedBands As Boolean = False
        If mSelectedBands IsNot Nothing Then
            If mSelectedBands.Count > 0 Then
                For Each b As cBand In mSelectedBands.BandList
                    b.TrendData = bAddTrendData
                Next
            Else
                bDidntDoSelectedBands = True
            End If
        Else
            bDidntDoSelectedBands = True
        End If

        If bDidntDoSelectedBands AndAlso mSelectedBand IsNot Nothing Then
            mSelectedBand.TrendData = bAddTrendData
        End If
    End Sub
#End Region

#Region " Reports "

#Region " Trends "
    ''' <summary>
    ''' Same data preparation as the tabular trend report, but the dsTrendData goes to the graph
    ''' form.
    ''' </summary>
    Private Sub mnuViewReportTrendDataGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewReportTrendDataGraph.Click
        Me.Cursor = Cursors.WaitCursor
        '---------------------------------------------------
        ' build trend data set for instantiating form
        '---------------------------------------------------
        Dim dsTd As dsTrendData = New dsTrendData(mProject)
        Dim f As frmReportTrendDataGraph
        f = New frmReportTrendDataGraph(mProject, dsTd)
        Me.Cursor = Cursors.Default
        f.ShowDialog()

    End Sub

#End Region

#End Region

#Region " View Menu Click "

#Region " Display Trend Data "

    ''' <summary>
    ''' Clears the search and selection marks on all tasks and resets selections before marking
    ''' anything. It then takes the trend-data subset, marks it and makes it the current
    ''' multi-selection. Clearing first means tasks marked by an earlier search do not stay
    ''' highlighted alongside the trend tasks.
    ''' </summary>
    Private Sub mnuVewChartActivityTrendEnabled_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles mnuViewChartActivityTrendEnabled.Click

        mProject.Tasks.SetSearchAndSelected = False
        Dim tsks As New colTasks(mProject)
        ResetSelections()

        tsks = mProject.Tasks.TrendData()
        tsks.SetSearchAndSelected = True

        mSelectedTasks = tsks

        pbxChart.Refresh()
    End Sub

#End Region

#End Region

#Region " Context Menus "

    ''' <summary>
    ''' Clears both project-level hide flags and unmarks every band, sub-bands included, so all
    ''' bands are drawn again. Selections are reset before the refresh.
    ''' </summary>
    Private Sub cmuChartDisplayHiddenBands_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles cmuChartDisplayHiddenBands.Click
        ' Sets all bands unhidden on the chart - no menu command for setting all back to hidden
        Me.Cursor = Cursors.WaitCursor

        mProject.mDisplayHideBandSearchSelected = False
        mProject.mDisplayHideBandSearchUnSelected = False
        mBands.SetSearchSelectedIncludingSubBands = False
        ResetSelections()

        Me.Cursor = Cursors.Default
        pbxChart.Refresh()

    End Sub

#End Region

#Region " Band Menu "

#Region " Band Display Hide "
    ''' <summary>
    ''' A single selected band toggles its own hidden mark. Marking it also sets the project flag so
    ''' hidden bands are applied, and unmarking leaves that flag as it is. With no single band,
    ''' every multi-selected band is marked and the flag is set. Selections are cleared afterwards
    ''' in every case.
    ''' </summary>
    Private Sub cmuBandDisplayHideBand_Click(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles cmuBandDisplayHideBand.Click

        '----------------------------------------------------------------------
        ' Toggle Hide Band except create hidden
        '----------------------------------------------------------------------

        ' hide band or set multiple bands to hidden except create hidden
        If mSelectedBand IsNot Nothing Then
            If mSelectedBand.SearchSelected Then
                mSelectedBand.SearchSelected = False
            Else
                mSelectedBand.SearchSelected = True
                mProject.mDisplayHideBandSearchSelected = True
            End If
        ElseIf mSelectedBands IsNot Nothing Then
            mSelectedBands.SetSearchSelected = True
            mProject.mDisplayHideBandSearchSelected = True
        ElseIf mSelectedBand IsNot Nothing Then
            mSelectedBand.SearchSelected = True
            mProject.mDisplayHideBandSearchSelected = True
        End If
        ResetSelections()
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' When both a multi-selection and a single band exist, the single band's current state decides
    ''' for all of them. If it is marked, it and the whole multi-selection are unmarked with their
    ''' sub-bands. Otherwise all are marked. A multi-selection with no single band is always marked,
    ''' and a single band on its own toggles with its sub-bands.
    ''' </summary>
    Private Sub cmuBandDisplayHideBandAndSubBands_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles cmuBandDisplayHideBandAndSubBands.Click

        '----------------------------------------------------------------------
        ' Toggle Hide Band except create hidden
        '----------------------------------------------------------------------
        ' Works for single bands or selected multiple bands
        ' Sets ALL or selected bands to Hide Band so this feature is NOT dependent on Toggle Vis

        ' hide selected bands, unhide just hidden bands
        If mSelectedBands IsNot Nothing Then
            If mSelectedBand IsNot Nothing Then
                If mSelectedBand.SearchSelected Then
                    mSelectedBand.SearchSelectedIncludingSubBands = False
                    mProject.mDisplayHideBandSearchSelected = False
                    mSelectedBands.SetSearchSelectedIncludingSubBands = False
                    mProject.mDisplayHideBandSearchSelected = False
                Else
                    mSelectedBand.SearchSelectedIncludingSubBands = True
                    mProject.mDisplayHideBandSearchSelected = True
                    mSelectedBands.SetSearchSelectedIncludingSubBands = True
                    mProject.mDisplayHideBandSearchSelected = True
                End If
            Else
                ' hide selected bands
                mSelectedBands.SetSearchSelectedIncludingSubBands = True
                mProject.mDisplayHideBandSearchSelected = True
            End If
        ElseIf mSelectedBand IsNot Nothing Then
            ' If hidden, sets searchselected false and visible
            If mSelectedBand.SearchSelected Then
                mSelectedBand.SearchSelectedIncludingSubBands = False
                mProject.mDisplayHideBandSearchSelected = False
            Else
                mSelectedBand.SearchSelectedIncludingSubBands = True
                mProject.mDisplayHideBandSearchSelected = True
            End If
        End If
        ResetSelections()
        pbxChart.Refresh()
    End Sub
#End Region

#Region " Band Lock "

    ''' <summary>
    ''' Freezing is refused with a message when the band is user-restricted, or when the project
    ''' requires checkout and the band is not checked out. Only otherwise does the frozen state flip
    ''' and the chart redraw.
    ''' </summary>
    Private Sub cmuBandLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandLock.Click
        If mSelectedBand.UserRestricted Then
            MsgBox("Cannot Edit - User Restricted", MsgBoxStyle.Information)
        ElseIf mProject.sProjectRequireCheckoutCheckin And Not (mSelectedBand.CheckedOut) Then
            MsgBox("Cannot Edit - Not Checked Out", MsgBoxStyle.Information)
        Else
            mSelectedBand.ToggleFrozen()
            pbxChart.Refresh()
        End If
    End Sub
#End Region

#End Region

#Region " Chart Menu "

#Region " Display Hidden Band Boundaries "
    ''' <summary>
    ''' Plain toggle of the hidden-band boundary display, followed by a redraw.
    ''' </summary>
    Private Sub cmuChartDisplayBandHiddenBoundaries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartDisplayBandHiddenBoundaries.Click
        mProject.mDisplayBandHiddenBoundaries = Not mProject.mDisplayBandHiddenBoundaries
        pbxChart.Refresh()

    End Sub
#End Region

#Region " Display Trend Enabled "

    ''' <summary>
    ''' Plain toggle of the trend-enabled display. Unlike the task and band menus, it does not
    ''' change any task's or band's trend flag.
    ''' </summary>
    Private Sub cmuChartDisplayTrendEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartDisplayTrendEnabled.Click
        mProject.mDisplayTrendEnabled = Not mProject.mDisplayTrendEnabled
        pbxChart.Refresh()
    End Sub

#End Region

#End Region

#Region " Maintain TrendData "

    ''' <summary>
    ''' Asks for confirmation, then disables trend data on bands and then on tasks. Any answer other
    ''' than Yes changes nothing.
    ''' </summary>
    Private Sub mnuProjectTrendDataDisableAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProjectTrendDataDisableAll.Click
        ' disables all trend activities/milestones and bands in the project
        Dim dr As System.Windows.Forms.DialogResult
        dr = CType(MsgBox("Disable Trend Data for All Activities/Milestones/Bands?", _
                           MsgBoxStyle.Question + MsgBoxStyle.YesNo, Nothing), _
                           System.Windows.Forms.DialogResult)

        If dr <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        mBands.TrendDataDisable()
        mTasks.TrendDataDisable()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Resources "

#Region " Import Resources Spreadsheet with Accounting "

    ''' <summary>
    ''' After the read, assignments are refreshed before accounting values are set, and root band
    ''' spans are recomputed from the imported data. The band combo is then reloaded. The completion
    ''' message appears only on this path, so a cancelled prompt or a missing file ends silently.
    ''' </summary>
    Private Sub mnuFileImportExcelResources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImportExcelResources.Click
        '===========================================================================
        ' read resource spreadsheet form with accounting
        ' resource name, isHuman, ShortName, responsible planner, totals cost, qty, workdays, and a column for each month
        ' accounting are assignments by resource and month
        ' This gives cost and quantity per month
        ' so now a resource has a resource name, ishuman, short name, responsible planner, 
        ' monthly assignments for workdays, cost and quantity for each day of each assignment
        ' GetExcelFilePath will query user for the spreadsheet
        '===========================================================================

        Dim FilePath As String = GetExcelFilePath(OpenFileDialog)
        If FilePath <> "" Then
            If File.Exists(FilePath) Then
                ReadExcelResourceDataSet(mProject, FilePath)
                mProject.Resources.UpdateAssignments()
                mProject.SetAccountingValues(Nothing)
                mBands.ResetRootBandsSpanStartEnd()

                LoadBandsForActiveBandCombo(mBands)
                SelectActiveBand(mBands.FirstBand)
                pbxChart.Refresh()
                MsgBox("Import Resource Spreadsheet Complete" & vbNewLine & FilePath, MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            End If
        End If


    End Sub

#End Region

#Region " Export Excel Resources Form with Accounting "

    ''' <summary>
    ''' The xls and xlsx exports differ only in the extension passed to SaveAsExcelFile. The
    ''' resource form is written, and completion reported, only when a non-empty path comes back.
    ''' </summary>
    Private Sub mnuFileExportExcelXlsFormResources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportExcelXlsFormResources.Click
        Dim filepath As String = SaveAsExcelFile(mProject, SaveFileDialog, "Resources", "xls")
        If filepath <> "" Then
            WriteResourceFormToExcel(mProject, filepath)
            MsgBox("Export Resource Spreadsheet Complete" & vbNewLine & filepath, MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Same as the xls export with the xlsx extension. WriteResourceFormToExcel gets the same
    ''' project and the chosen path.
    ''' </summary>
    Private Sub mnuFileExportExcelXlsxFormResources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportExcelXlsxFormResources.Click
        Dim filepath As String = SaveAsExcelFile(mProject, SaveFileDialog, "Resources", "xlsx")
        If filepath <> "" Then
            WriteResourceFormToExcel(mProject, filepath)
            MsgBox("Export Resource Spreadsheet Complete" & vbNewLine & filepath, MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        End If
    End Sub

#End Region

#End Region

#Region " Search "

    ''' <summary>
    ''' Selections are reset before the search form is built, so it receives mSelectedTasks after
    ''' the reset. The form is shown modelessly, and the chart is refreshed right away to drop the
    ''' old selection marks.
    ''' </summary>
    Private Sub mnuSearchCombined_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSearchCombined.Click
        ' displays combined search form - tasks, bands, trend data, etc.
        ResetSelections()
        Dim fsa As New frmSearchAll(mProject, mBands, mTasks, mSelectedTasks)
        fsa.Show()
        pbxChart.Refresh()
    End Sub

#End Region

#Region " Task Menu "

    ''' <summary>
    ''' The day limit comes from the clicked item's Tag. Any value below 1 means no limit and shows
    ''' NoLimit, and any other value shows "&lt;" plus the days. For example, Tag 30 gives "&lt;30".
    ''' bFormLoaded is set before the refresh so the redraw uses the new limit.
    ''' </summary>
    Private Sub tsiDisplayLinksFSLimitAll_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles tsiDisplayLinksFSLimitNone.Click, tsiDisplayLinksFSLimit002.Click, tsiDisplayLinksFSLimit003.Click, tsiDisplayLinksFSLimit004.Click, tsiDisplayLinksFSLimit005.Click, tsiDisplayLinksFSLimit010.Click, tsiDisplayLinksFSLimit015.Click, tsiDisplayLinksFSLimit030.Click, tsiDisplayLinksFSLimit060.Click, tsiDisplayLinksFSLimit090.Click, tsiDisplayLinksFSLimit120.Click, tsiDisplayLinksFSLimit180.Click, tsiDisplayLinksFSLimit365.Click

        Dim dayLim As Integer = 0
        Dim t As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        dayLim = CInt(t.Tag)
        mProject.mDisplayLinksFSLimit = dayLim
        If dayLim < 1 Then
            tsbDisplayLinksFSLimit.Text = "NoLimit"
        Else
            tsbDisplayLinksFSLimit.Text = "<" + dayLim.ToString
        End If

        bFormLoaded = True
        pbxChart.Refresh()

    End Sub

#End Region


End Class
