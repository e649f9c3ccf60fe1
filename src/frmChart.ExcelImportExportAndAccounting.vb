Imports Dalrelia.DalreliaGeneral

Partial Public Class frmChart
   Inherits System.Windows.Forms.Form


   ''' <summary>
   ''' Close a Chart 'Shadow' Project
   ''' </summary>
   Private Sub mnuFileCloseShadowProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileCloseShadowProject.Click

      'close the shadow project
      mProject.CloseShadowProject()

      'uncheck the shadow display button
      tsbTaskShadowDisplay.Checked = False

      'refresh the chart control
      pbxChart.Refresh()

   End Sub

   Private Sub mnuView_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuView.DropDownOpening

      'set enabled for shadow table and reports
      If mProject.mShadowProject Is Nothing Then
         mnuViewReportShadow.Enabled = False
         mnuViewTableShadowProject.Enabled = False
      Else
         mnuViewReportShadow.Enabled = True
         mnuViewTableShadowProject.Enabled = True
      End If

   End Sub

   Private Sub mnuViewTableImpactedActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewTableImpactedActivities.Click

      ' Show returns at once, so the wait cursor covers only building the form, not its time on
      ' screen.
      Cursor = Cursors.WaitCursor

      'create the frmTableTaskImpacted form
      Dim ofImpacted As New frmTableTasksImpacted(mProject, mTasks, DalreliaGeneral.eDataSetTableType.Impacted)

      ofImpacted.Show()

      Cursor = Cursors.Default

   End Sub

   Private Sub mnuViewTableTasksModified_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewTableTasksModified.Click

      'run a dialog box to get the Date of change
      Dim ofDlg As New frmDisplayModifiedTasks
      ' MaxDate is set first so the MinDate test below compares against today, and no change date
      ' in the future can be picked.
      ofDlg.dtpModified.MaxDate = Now
      ' DateTimePicker rejects a MinDate later than MaxDate, so when the project starts today or
      ' later, the chart span's first day is used as the lower bound instead of the project start.
      If mProject.ProjectStartDay.DayDate >= ofDlg.dtpModified.MaxDate.Date Then
         ofDlg.dtpModified.MinDate = mProjSpan.FirstDay.DayDate
      Else
         ofDlg.dtpModified.MinDate = mProject.ProjectStartDay.DayDate
      End If
      ' The default is one week before now, clamped up to MinDate because assigning a Value
      ' outside MinDate..MaxDate throws. For example, with a project that started three days ago,
      ' the picker opens on the project start day rather than seven days back.
      Dim newDate As Date = Now.Subtract(System.TimeSpan.FromDays(7))
      If newDate < ofDlg.dtpModified.MinDate Then
         newDate = ofDlg.dtpModified.MinDate
      End If
      ' newDate is never later than now and never earlier than MinDate, so this assignment stays
      ' inside the picker's range.
      ofDlg.dtpModified.Value = newDate

      'display the dialog window
      ofDlg.ShowDialog()

      'if the user presed the ok button, then update the display
      If ofDlg.DialogResult = Windows.Forms.DialogResult.OK Then

         'show the busy wait cursor
         Cursor = Cursors.WaitCursor

         'now highlight the tasks that have been modified
         HighLightModifiedTasksAfter(ofDlg.dtpModified.Value)

         'refresh the chart
         pbxChart.Refresh()

         'create the form
         Dim ofImpacted As New frmTableTasksImpacted(mProject, mTasks, DalreliaGeneral.eDataSetTableType.Modified)

         'display the form
         ofImpacted.Text = "Activities Modified after " & ofDlg.dtpModified.Value.ToString
         ofImpacted.Show()

         'set the wait cursor back to default
         Cursor = Cursors.Default

      End If

   End Sub

   Private Sub mnuViewActivityReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewActivityReport.Click

      Dim ofRpt As New frmMSRVActivityReport(mProject)
      ofRpt.ShowDialog()

   End Sub

   Private Sub cmuBandSelectAllTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandSelectAllTasks.Click

      'if a band has been selected then get all sub-band tasks
      If mSelectedBand IsNot Nothing Then
         ' Selection moves from the band to all tasks in it and its sub-bands. Band selections are
         ' then cleared, so only those tasks show as selected.
         mSelectedTasks = mSelectedBand.SelectAllBandAndSubBandTasks
         mSelectedBand.ResetAllSelected()
         mSelectedBands.ResetAllSelected()
         pbxChart.Refresh()
      End If

   End Sub

   Private Sub mnuViewTableShadowProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewTableShadowProject.Click

      Cursor = Cursors.WaitCursor
      Dim ofTable As New frmTableShadow(mProject)
      ofTable.Show()
      Cursor = Cursors.Default

   End Sub

   Private Sub ActivitiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivitiesToolStripMenuItem.Click

      Dim ofDataSet As cDataSetShadow = New cDataSetShadow(mProject)
      Dim ofRptShadow2 As frmReportShadowActivities2 = New frmReportShadowActivities2(mProject, ofDataSet.ShadowDataSet)
      ofRptShadow2.ShowDialog()

   End Sub

   Private Sub mnuViewReportResourceAssignments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewReportResourceAssignments.Click

      Cursor = Cursors.WaitCursor

      'make sure the resource assignment lists are updated
      mProject.Resources.UpdateAssignments()
      ' Assignments are updated before accounting values are set, so costs are taken from current
      ' resource assignments. No day dataset is passed here, unlike the by-date table.
      mProject.SetAccountingValues(Nothing)

      'get a dataset to fill with the data
      Dim ofResourceAllocationDataSet As dsResourceAssignments = New dsResourceAssignments(mProject, True)

      'create a new report form
      Dim ofRptResAssignment As frmReportResAssignments
      ' The wait cursor is reset before ShowDialog, because ShowDialog blocks until the report
      ' closes. Resetting it afterwards would leave the wait cursor on while the user reads the
      ' report.
      ofRptResAssignment = New frmReportResAssignments(mProject, ofResourceAllocationDataSet)

      Cursor = Cursors.Default

      'display the form
      ofRptResAssignment.ShowDialog()

   End Sub

   Private Sub cmuEditModNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuEditModNote.Click

      ' Nothing happens when no task is selected.
      If mSelectedTask Is Nothing Then

      Else
         ModNoteEdit(mSelectedTask)
      End If

   End Sub

   Private Sub cmuEditBandWBSNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandEditWBS.Click

      ' Nothing happens when no band is selected.
      If mSelectedBand Is Nothing Then

      Else
         WBSNoteEdit(mSelectedBand)
      End If

   End Sub

   ''' <summary>
   ''' Turn on or off Accounting values of band and Tasks
   ''' </summary>
   Private Sub AccountingCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewAccountingCost.Click, tsbTaskDisplayAccountingCost.Click

      'if the accounting values are on, then turn them off
      If mProject.mDrawChartAccountingValues Then

         'turn it off
         mProject.mDrawChartAccountingValues = False
         ' The menu item and the toolbar button are both tied to this handler, so both check marks
         ' must change with the project flag.
         mnuViewAccountingCost.Checked = False
         tsbTaskDisplayAccountingCost.Checked = False

         'set the status strip values
         Me.sslAccountingSeparator1.Visible = False
         Me.sslAccountingPlannedValue.Visible = False
         Me.sslAccountingPlannedValueNumber.Visible = False
         Me.sslAccountingSeparator2.Visible = False
         Me.sslAccountingEarnedValue.Visible = False
         Me.sslAccountingEarnedValueNumber.Visible = False
         Me.sslAccountingSeparator3.Visible = False
         Me.sslAccountingActualCost.Visible = False
         Me.sslAccountingActualCostNumber.Visible = False

      Else

         'turn it on
         mProject.mDrawChartAccountingValues = True
         mnuViewAccountingCost.Checked = True
         tsbTaskDisplayAccountingCost.Checked = True

         'set the status strip values
         Me.sslAccountingSeparator1.Visible = True
         Me.sslAccountingPlannedValue.Visible = True
         Me.sslAccountingPlannedValueNumber.Visible = True
         Me.sslAccountingSeparator2.Visible = True
         Me.sslAccountingEarnedValue.Visible = True
         Me.sslAccountingEarnedValueNumber.Visible = True
         Me.sslAccountingSeparator3.Visible = True
         Me.sslAccountingActualCost.Visible = True
         Me.sslAccountingActualCostNumber.Visible = True

      End If

      ' Refresh repaints at once, and drawing cost values can take time, so the wait cursor covers
      ' it.
      Cursor = Cursors.WaitCursor
      pbxChart.Refresh()
      Cursor = Cursors.Default

   End Sub


   ''' <summary>
   ''' Show the Form to Edit Accounting Values
   ''' </summary>
   Private Sub mnuEditAccountingCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditAccountingCost.Click

      If mSelectedTask IsNot Nothing Then

         ' Only one cost window is kept. It is created again when it has never been made or was
         ' closed, because a closed modeless form is disposed and cannot be shown again.
         If ofAccountingCost Is Nothing Then
            ofAccountingCost = New frmAccountingCost3(mProject, mSelectedTask)
            ' The window is modeless and TopMost, so it stays above the chart while tasks or bands
            ' are picked.
            ofAccountingCost.AllowTransparency = True
            ofAccountingCost.TopMost = True
            ' Show runs before DisplayTask, so the window exists on screen when the task values
            ' are loaded into it.
            ofAccountingCost.Show()
            ofAccountingCost.mEditBand = False
            ofAccountingCost.mEditTask = True
            ofAccountingCost.DisplayTask(mSelectedTask, True)
         ElseIf ofAccountingCost.IsDisposed Then
            ofAccountingCost = New frmAccountingCost3(mProject, mSelectedTask)
            ofAccountingCost.AllowTransparency = True
            ofAccountingCost.TopMost = True
            ofAccountingCost.Show()
            ofAccountingCost.mEditBand = False
            ofAccountingCost.mEditTask = True
            ofAccountingCost.DisplayTask(mSelectedTask, True)
         Else
            ' The window is already open, so it is only switched to task editing and loaded with
            ' the newly selected task.
            ofAccountingCost.mEditBand = False
            ofAccountingCost.mEditTask = True
            ofAccountingCost.DisplayTask(mSelectedTask, True)
         End If

      ElseIf mSelectedBand IsNot Nothing Then

         ' With no task selected, the selected band is edited instead. Task selection takes
         ' priority over band selection.
         If ofAccountingCost Is Nothing Then
            ofAccountingCost = New frmAccountingCost3(mProject, mSelectedBand)
            ofAccountingCost.AllowTransparency = True
            ofAccountingCost.TopMost = True
            ofAccountingCost.Show()
            ofAccountingCost.DisplayBand(mSelectedBand, True)
         ElseIf ofAccountingCost.IsDisposed Then
            ofAccountingCost = New frmAccountingCost3(mProject, mSelectedBand)
            ofAccountingCost.AllowTransparency = True
            ofAccountingCost.TopMost = True
            ofAccountingCost.Show()
            ofAccountingCost.DisplayBand(mSelectedBand, True)
         Else
            ofAccountingCost.DisplayBand(mSelectedBand, True)
         End If

      Else

         ' With neither a task nor a band selected, the window opens on the band tab without
         ' loaded values.
         If ofAccountingCost Is Nothing Then
            ofAccountingCost = New frmAccountingCost3(mProject)
            ofAccountingCost.AllowTransparency = True
            ofAccountingCost.TopMost = True
            ofAccountingCost.Show()
            ofAccountingCost.TabControl1.SelectTab("tabBand")
         ElseIf ofAccountingCost.IsDisposed Then
            ofAccountingCost = New frmAccountingCost3(mProject)
            ofAccountingCost.AllowTransparency = True
            ofAccountingCost.TopMost = True
            ofAccountingCost.Show()
            ofAccountingCost.TabControl1.SelectTab("tabBand")
         Else
            ' An open window is brought forward with the planned value field selected, so typing
            ' replaces that value.
            ofAccountingCost.Focus()
            ofAccountingCost.TabControl1.SelectTab("tabBand")
            ofAccountingCost.txtBandPlannedValue.Focus()
            ofAccountingCost.txtBandPlannedValue.SelectAll()
         End If

      End If

   End Sub

   ''' <summary>
   ''' Form to Edit Project Accounting Properties
   ''' </summary>
   Private Sub mnuEditPropertiesAccounting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditPropertiesAccounting.Click

      Dim ofAccountingProperties As frmPropertiesAccounting
      ofAccountingProperties = New frmPropertiesAccounting(mProject, mProject.ProjSpan.PropertiesAccounting)
      ofAccountingProperties.ShowDialog()

   End Sub




   Private Sub mnuViewTableAccountingCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewTableAccountingCost.Click

      Cursor = Cursors.WaitCursor
      Dim ofTable As New frmTableAccounting(mProject, mTasks)
      ofTable.Show()
      Cursor = Cursors.Default

   End Sub



   ''' <summary>
   ''' This one handler serves both the toolbar button and the band context menu. It sets all three
   ''' check marks and the project flag together so they never disagree.
   ''' </summary>
   Private Sub tsbBandDisplayWbsId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBandDisplayWbsId.Click, cmuBandDisplayWbsID.Click

      'Toggle the ID value display for bands
      If mProject.mDisplayBandWbsID Then
         tsbBandDisplayWbsId.Checked = False
         mnuViewChartBandWbsID.Checked = False
         mProject.mDisplayBandWbsID = False
         cmuBandDisplayWbsID.Checked = False
      Else
         tsbBandDisplayWbsId.Checked = True
         mnuViewChartBandWbsID.Checked = True
         mProject.mDisplayBandWbsID = True
         cmuBandDisplayWbsID.Checked = True
      End If
      ' Band root levels are reset after the WBS ID display flag changes, before the chart is
      ' redrawn.
      mBands.ResetRootLevels()
      pbxChart.Refresh()

   End Sub

   Private Sub mnuViewChartBandWbsID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartBandWbsID.Click

      'Toggle the ID value display for bands
      Dim ofMenu As ToolStripMenuItem
      ' Reads the check state of the menu item that raised the event to decide the new display
      ' state.
      ofMenu = CType(sender, Windows.Forms.ToolStripMenuItem)

      If ofMenu.Checked Then
         mProject.mDisplayBandWbsID = False
         tsbBandDisplayWbsId.Checked = False
         ofMenu.Checked = False
      Else
         mProject.mDisplayBandWbsID = True
         tsbBandDisplayWbsId.Checked = True
         ofMenu.Checked = True
      End If
      pbxChart.Refresh()

   End Sub

   Private Sub mnuViewTableBandEarnedValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewTableBandEarnedValue.Click

      Cursor = Cursors.WaitCursor
      Dim ofTable As New frmTableAccountingBands(mProject, mTasks)
      ofTable.Show()
      Cursor = Cursors.Default

   End Sub

   Private Sub mnuViewTableResourcesAssigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewTableResourcesAssigned.Click

      ' With no resources defined, a message points to where they are set up instead of opening an
      ' empty table.
      If mProject.Resources.Count > 0 Then
         Cursor = Cursors.WaitCursor
         Dim ofTable As New frmTableCategoryResources(mProject)
         ofTable.Show()
         Cursor = Cursors.Default
      Else
         MsgBox("No Resources have been defined." & ControlChars.CrLf &
                "Use Edit->Resources to define Resources", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
      End If

   End Sub

   Sub mnuViewTableAccountingByDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewTableAccountingByDate.Click

      'set the cursor to 'wait'
      Cursor = Cursors.WaitCursor

      'create the dataset of accounting values by date
      Dim ofDayAccounting As dsDayAccounting = New dsDayAccounting(mProject)
      ' Setting the accounting values with a dataset fills it, which is why it comes before the
      ' table form that reads it is built.
      mProject.SetAccountingValues(ofDayAccounting)

      'create a form to show the accounting values per day by Resource
      Dim ofTable As New frmTableAccountingByDate(mProject, ofDayAccounting)

      'display the form to the user
      ofTable.Show()

      'set the cursor back to 'end wait'
      Cursor = Cursors.Default

   End Sub

   Private Sub mnuFileImportExcelActivitiesBandLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImportExcelActivitiesBandLinks.Click

      Dim ofName As String = GetExcelFilePath(OpenFileDialog)
      ' An empty name means the dialog was cancelled. A missing file also ends the import without
      ' a message.
      If ofName = "" Then Exit Sub             'if the user hit canceled
      If Not IO.File.Exists(ofName) Then Exit Sub
      ReadExcelBandsTasksLinksDataSet(mProject, ofName, mBands, mTasks, mLinks, mProject.Properties, mChartRows)
      ' An import can change the band list, so the active band combo is reloaded and the first
      ' band is selected before the redraw.
      LoadBandsForActiveBandCombo(mBands)
      SelectActiveBand(mBands.FirstBand)
      pbxChart.Refresh()

   End Sub
   Private Sub mnuFileImportExcelActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImportExcelActivities.Click

      Dim ofName As String = GetExcelFilePath(OpenFileDialog)
      If ofName = "" Then Exit Sub             'if the user hit canceled
      If Not IO.File.Exists(ofName) Then Exit Sub
      ReadExcelTasksDataSet(mProject, ofName, mBands, mTasks, mLinks, mProject.Properties, mChartRows)
      LoadBandsForActiveBandCombo(mBands)
      SelectActiveBand(mBands.FirstBand)
      pbxChart.Refresh()

   End Sub
   Private Sub mnuFileImportExcelBands_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImportExcelBands.Click

      Dim ofName As String = GetExcelFilePath(OpenFileDialog)
      If ofName = "" Then Exit Sub             'if the user hit canceled
      If Not IO.File.Exists(ofName) Then Exit Sub
      ReadExcelBandsDataSet(mProject, ofName, mBands, mTasks, mLinks, mProject.Properties, mChartRows)
      LoadBandsForActiveBandCombo(mBands)
      SelectActiveBand(mBands.FirstBand)
      pbxChart.Refresh()

   End Sub
   Private Sub mnuFileImportExcelLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImportExcelLinks.Click

      Dim ofName As String = GetExcelFilePath(OpenFileDialog)
      If ofName = "" Then Exit Sub             'if the user hit canceled
      If Not IO.File.Exists(ofName) Then Exit Sub
      ReadExcelLinksDataSet(mProject, ofName, mBands, mTasks, mLinks, mProject.Properties, mChartRows)
      LoadBandsForActiveBandCombo(mBands)
      SelectActiveBand(mBands.FirstBand)
      pbxChart.Refresh()

   End Sub

   Private Sub mnuFileExportExcelXlsActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsActivities.Click

      'Copy project information to data tables
      Dim ofProjectData As cDataTableTasks
      ' A DataTable can belong to only one DataSet, so every export builds fresh tables rather
      ' than reusing ones added to an earlier set.
      ofProjectData = New cDataTableTasks(mTasks, "Activities")
      Dim ofDataSetProject As DataSet = New DataSet("ActivityData")
      ofDataSetProject.Tables.Add(ofProjectData.TableTasks)

      'get the file name and then write the Activity data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Activities", "xls")

      ' An empty name from the save dialog means it was cancelled, and nothing is written.
      If ofName <> "" Then
         WriteDataSetToExcel(mProject, ofName, ofDataSetProject)
      End If

   End Sub

   Private Sub mnuFileExportXlsBands_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsBands.Click

      'Copy project information to data tables
      Dim ofBands As cDataTableBands
      ofBands = New cDataTableBands(mBands, "Bands")
      Dim ofDataSetProject As DataSet = New DataSet("BandData")
      ofDataSetProject.Tables.Add(ofBands.TableBands)

      'get the file name and then write the Band data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Bands", "xls")

      If ofName <> "" Then
         WriteDataSetToExcel(mProject, ofName, ofDataSetProject)
      End If

   End Sub

   Private Sub mnuFileExportXlsLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsLinks.Click

      'Copy project information to data tables
      Dim ofLinks As cDataTableLinks
      ' Link lags are exported in minutes.
      ofLinks = New cDataTableLinks(mLinks, "Links", eRelationUnits.Minutes)
      Dim ofDataSetProject As DataSet = New DataSet("LinkData")
      ofDataSetProject.Tables.Add(ofLinks.TableLinks)

      'get the file name and then write the Link data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Links", "xls")

      If ofName <> "" Then
         WriteDataSetToExcel(mProject, ofName, ofDataSetProject)
      End If

   End Sub

   Private Sub mnuFileExportXlsActivitiesBandsLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsActivitiesBandsLinks.Click

      'Copy project information to data tables
      Dim ofDataSetProject As DataSet = New DataSet("ProjectData")

      'PROJECT - create a data table for the PROJECT data
      Dim ofProjects As cDataTableProject = New cDataTableProject(mProject, "Projects")
      ofDataSetProject.Tables.Add(ofProjects.TableProject)

      'TASKS - create a data table for the TASK data
      Dim ofTasks As cDataTableTasks = New cDataTableTasks(mTasks, "Activities")
      ofDataSetProject.Tables.Add(ofTasks.TableTasks)

      'BANDS - create a data table for the BAND data, and create master><detail relationship with TASK data
      Dim ofBands As cDataTableBands = New cDataTableBands(mBands, "Bands")
      ofDataSetProject.Tables.Add(ofBands.TableBands)

      'LINKS - create a data table for the LINK data, and create master><detail relationship with TASK data
      Dim ofLinks As cDataTableLinks = New cDataTableLinks(mLinks, "Links", eRelationUnits.Minutes)
      ofDataSetProject.Tables.Add(ofLinks.TableLinks)

      'add master-detail relationships for the data
      ofDataSetProject.Relations.Add("TaskBand", ofBands.TableBands.Columns("BandID"), ofTasks.TableTasks.Columns("BandID"))   '---------------BAND to TASK relationship
      ' Each relation also creates a unique constraint on the parent column and a foreign key on
      ' the child column. Adding it throws if a task's BandID has no band row, or if a link's
      ' PredID or SuccID has no task row. Duplicate parent IDs make it throw as well.
      ofDataSetProject.Relations.Add("LinkPredTask", ofTasks.TableTasks.Columns("TaskID"), ofLinks.TableLinks.Columns("PredID"))       'PRED
      ofDataSetProject.Relations.Add("LinkSuccTask", ofTasks.TableTasks.Columns("TaskID"), ofLinks.TableLinks.Columns("SuccID"))       'SUCC

      'SAVE FILE
      'get the file name and then write the project data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "BandsActivitiesLinks", "xls")
      If ofName <> "" Then WriteDataSetToExcel(mProject, ofName, ofDataSetProject)

   End Sub

   Private Sub mnuFileExportExcelAccounting(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsFormsAll.Click
   End Sub

   Private Sub mnuFileExportXlsFormsActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsFormsActivities.Click

      'get the file name and then write the Activity data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Activities", "xls")

      If ofName <> "" Then
         WriteActivitiesFormToExcel(mProject, ofName, mBands, mTasks)
      End If

   End Sub

   Private Sub mnuFileExportXlsFormsBands_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsFormsBands.Click

      'get the file name and then write the Band data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Bands", "xls")

      If ofName <> "" Then
         WriteBandsFormToExcel(mProject, ofName, mBands, mTasks)
      End If

   End Sub

   Private Sub mnuFileExportExcelFormsLinksXls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsFormsLinks.Click

      'get the file name and then write the Link data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Links", "xls")

      If ofName <> "" Then
         WriteLinksFormToExcel(mProject, ofName, mBands, mTasks)
      End If

   End Sub

   Private Sub mnuFileExportExcelFormsAllXls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsFormsAll.Click

      'get the file name and then write the project data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "ActivitiesBandsLinks", "xls")

      If ofName <> "" Then
         WriteAllFormsToExcel(mProject, ofName, mBands, mTasks)
      End If

   End Sub

   Private Sub mnuFileExportXlsAccountingData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsAccountingData.Click

      'Copy project information to data tables
      Dim ofProjectData As cDataTableTasks
      ofProjectData = New cDataTableTasks(mTasks, "Activities")
      Dim ofDataSetProject As DataSet = New DataSet("ActivitiesData")
      ofDataSetProject.Tables.Add(ofProjectData.TableTasks)

      'get the file name and then write the Activity data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "ActivitiesBandsLinks", "xlsx")

      If ofName <> "" Then
         WriteDataSetToExcel(mProject, ofName, ofDataSetProject)
      End If

   End Sub

   ''' <summary>
   ''' Turn on or off Negative Free Slack highlighting for Planner
   ''' </summary>
   Private Sub cmuLinkHighLightNegFreeSlack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuLinkHighLightNegFreeSlack.Click

      ' The setting is saved in user settings, so later sessions start with the same highlight
      ' choice. The toolbar button is kept in step with it.
      mProject.mDisplayNegFreeSlackHighLighted = Not mProject.mDisplayNegFreeSlackHighLighted
      My.Settings.DisplayNegFreeSlackHighlighted = mProject.mDisplayNegFreeSlackHighLighted
      tsbDisplayLinksHighlightNegFreeSlack.Checked = mProject.mDisplayNegFreeSlackHighLighted
      pbxChart.Refresh()

   End Sub

   Private Sub mnuFileExportXlsxActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsxActivities.Click

      'Copy project information to data tables
      Dim ofProjectData As cDataTableTasks
      ofProjectData = New cDataTableTasks(mTasks, "Activities")
      Dim ofDataSetProject As DataSet = New DataSet("ActivitiesData")
      ofDataSetProject.Tables.Add(ofProjectData.TableTasks)

      'get the file name and then write the Activity data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Activities", "xlsx")

      If ofName <> "" Then
         WriteDataSetToExcel(mProject, ofName, ofDataSetProject)
      End If

   End Sub

   Private Sub mnuFileExportXlsxBands_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsxBands.Click

      'Copy project information to data tables
      Dim ofBands As cDataTableBands
      ofBands = New cDataTableBands(mBands, "Bands")
      Dim ofDataSetProject As DataSet = New DataSet("BandData")
      ofDataSetProject.Tables.Add(ofBands.TableBands)

      'get the file name and then write the Band data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Bands", "xlsx")

      If ofName <> "" Then
         WriteDataSetToExcel(mProject, ofName, ofDataSetProject)
      End If

   End Sub
   Private Sub mnuFileExportXlsxLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsxLinks.Click

      'Copy project information to data tables
      Dim ofLinks As cDataTableLinks
      ofLinks = New cDataTableLinks(mLinks, "Links", eRelationUnits.Minutes)
      Dim ofDataSetProject As DataSet = New DataSet("LinkData")
      ofDataSetProject.Tables.Add(ofLinks.TableLinks)

      'get the file name and then write the Link data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Links", "xlsx")

      If ofName <> "" Then
         WriteDataSetToExcel(mProject, ofName, ofDataSetProject)
      End If

   End Sub

   Private Sub mnuFileExportXlsxAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsxAll.Click

      'turn on the wait cursor
      Cursor = Cursors.WaitCursor

      'update the resources assignments of activities
      mProject.Resources.UpdateAssignments()
      ' Assignments and accounting values are refreshed before the tables are copied, so the
      ' exported values match the current plan.
      mProject.SetAccountingValues(Nothing)

      'Copy project information to data tables
      Dim ofDataSetProject As DataSet = New DataSet("ProjectData")

      'PROJECT - create a data table for the PROJECT data
      Dim ofProjects As cDataTableProject = New cDataTableProject(mProject, "Projects")
      ofDataSetProject.Tables.Add(ofProjects.TableProject)

      'TASKS - create a data table for the TASK data
      Dim ofTasks As cDataTableTasks = New cDataTableTasks(mTasks, "Activities")
      ofDataSetProject.Tables.Add(ofTasks.TableTasks)

      'BANDS - create a data table for the BAND data, and create master><detail relationship with TASK data
      Dim ofBands As cDataTableBands = New cDataTableBands(mBands, "Bands")
      ofDataSetProject.Tables.Add(ofBands.TableBands)

      'LINKS - create a data table for the LINK data, and create master><detail relationship with TASK data
      Dim ofLinks As cDataTableLinks = New cDataTableLinks(mLinks, "Links", eRelationUnits.Minutes)
      ofDataSetProject.Tables.Add(ofLinks.TableLinks)

      'add master-detail relationships for the data
      ofDataSetProject.Relations.Add("TaskBand", ofBands.TableBands.Columns("BandID"), ofTasks.TableTasks.Columns("BandID"))   '---------------BAND to TASK relationship
      ' The same constraints apply here as in the bands, activities and links export. Any orphaned
      ' link or task stops the export before the save dialog opens.
      ofDataSetProject.Relations.Add("LinkPredTask", ofTasks.TableTasks.Columns("TaskID"), ofLinks.TableLinks.Columns("PredID"))       'PRED
      ofDataSetProject.Relations.Add("LinkSuccTask", ofTasks.TableTasks.Columns("TaskID"), ofLinks.TableLinks.Columns("SuccID"))       'SUCC

      'SAVE FILE
      'get the file name and then write the project data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "BandsActivitiesLinks", "xlsx")
      If ofName <> "" Then WriteDataSetToExcel(mProject, ofName, ofDataSetProject)

      'set the cursor back to default
      Cursor = Cursors.Default

   End Sub

   Private Sub mnuFileExportXlsResources_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsResources.Click

      'turn on the wait cursor
      Cursor = Cursors.WaitCursor

      'update the resources assignments of activities
      mProject.Resources.UpdateAssignments()
      ' The refresh comes first here as well, because the resource table and the task table carry
      ' values that depend on assignments.
      mProject.SetAccountingValues(Nothing)

      'Copy project information to data tables
      Dim ofDataSetProject As DataSet = New DataSet("ProjectData")

      'PROJECT - create a data table for the PROJECT data
      Dim ofProjects As cDataTableProject = New cDataTableProject(mProject, "Projects")
      ofDataSetProject.Tables.Add(ofProjects.TableProject)

      'TASKS - create a data table for the TASK data
      Dim ofTasks As cDataTableTasks = New cDataTableTasks(mTasks, "Activities")
      ofDataSetProject.Tables.Add(ofTasks.TableTasks)

      'BANDS - create a data table for the BAND data, and create master><detail relationship with TASK data
      Dim ofBands As cDataTableBands = New cDataTableBands(mBands, "Bands")
      ofDataSetProject.Tables.Add(ofBands.TableBands)

      'RESOURCES - create a data table for the RESOURCE data
      Dim ofResources As cDataTableResources = New cDataTableResources(mProject.Resources, "Resources", mProject)
      ofDataSetProject.Tables.Add(ofResources.TableResources)

      '----Add master-detail relationships for the data
      ofDataSetProject.Relations.Add("TaskBand", ofBands.TableBands.Columns("BandID"), ofTasks.TableTasks.Columns("BandID"))   '---------------BAND to TASK relationship

      'SAVE FILE
      'get the file name and then write the project data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Resources", "xls")
      If ofName <> "" Then
         If IO.File.Exists(ofName) Then
            Try
               ' An existing file is deleted first so the write starts with no file. If the delete
               ' fails, for example because the workbook is open elsewhere, the catch shows the
               ' message and nothing is written.
               IO.File.Delete(ofName)
               WriteDataSetToExcel(mProject, ofName, ofDataSetProject)
            Catch ex As Exception
               MsgBox("Unable to Save File:" & ControlChars.CrLf & _
              ex.Message, MsgBoxStyle.Critical)
            End Try
         Else
            Try
               WriteDataSetToExcel(mProject, ofName, ofDataSetProject)
            Catch ex As Exception
               MsgBox("Unable to Save File:" & ControlChars.CrLf & _
              ex.Message, MsgBoxStyle.Critical)
            End Try
         End If
      End If

      'set the cursor back to default
      Cursor = Cursors.Default

   End Sub

   Private Sub mnuFileExportXlsxAccountingData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsxAccountingData.Click

      ' The xls item already writes the accounting data as xlsx.
      mnuFileExportXlsAccountingData_Click(sender, e)

   End Sub

   Private Sub mnuFileExportXlsxFormsActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsxFormsActivities.Click

      'get the file name and then write the Activity data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Activities", "xlsx")

      If ofName <> "" Then
         WriteActivitiesFormToExcel(mProject, ofName, mBands, mTasks)
      End If

   End Sub

   Private Sub mnuFileExportXlsxFormsBands_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsxFormsBands.Click

      'get the file name and then write the Band data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Bands", "xlsx")

      If ofName <> "" Then
         WriteBandsFormToExcel(mProject, ofName, mBands, mTasks)
      End If

   End Sub

   Private Sub mnuFileExportXlsxFormsLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsxFormsLinks.Click

      'get the file name and then write the Link data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "Links", "xlsx")

      If ofName <> "" Then
         WriteLinksFormToExcel(mProject, ofName, mBands, mTasks)
      End If

   End Sub

   Private Sub mnuFileExportXlsxFormsAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExportXlsxFormsAll.Click

      'get the file name and then write the project data
      Dim ofName As String
      ofName = SaveAsExcelFile(mProject, SaveFileDialog, "ActivitiesBandsLinks", "xlsx")

      If ofName <> "" Then
         WriteAllFormsToExcel(mProject, ofName, mBands, mTasks)
      End If

   End Sub

   ''' <summary>
   ''' Changing the calendar in the task context menu assigns it to the selected task. It does
   ''' nothing when no task is selected, and does nothing while tCalendarIDsLoaded is False, because
   ''' filling the combo raises this event too.
   ''' </summary>
   Private Sub cmucboTaskCalendar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmucboTaskCalendar.SelectedIndexChanged

      'exit if no task was selected
      If mSelectedTask Is Nothing Then Exit Sub

      'do not run this if we are still loading the calendar IDs
      If tCalendarIDsLoaded = False Then Exit Sub

      'if we have a Calendar, set it to the Task
      Dim ofCalendar As cCalendar = CType(cmucboTaskCalendar.SelectedItem, cCalendar)

      ' SelectedItem is Nothing when nothing is selected, and the task is then left unchanged.
      ' When the project's mCalendarUpdateMaintainDuration is set, the end day is recomputed from
      ' the duration on the new calendar. Otherwise only the calendar changes.
      If Not ofCalendar Is Nothing Then
         ' The task is flagged with TaskSpanChange after the calendar is set, and focus goes back
         ' to the chart so keyboard input leaves the combo.
         mSelectedTask.TaskCalendar = ofCalendar

         'adjust the task duration?
         If mProject.mCalendarUpdateMaintainDuration Then mSelectedTask.ResetEndDayFromDuration()

         'Mark the Task as Changed
         mSelectedTask.TaskSpanChange = True

         'force a re-draw
         pbxChart.Refresh()

      End If

      'set the focus back to the Chart
      pbxChart.Focus()

   End Sub

   Private Sub cmuBandClearImpactedActivities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandClearImpactedActivities.Click

      ImpactedTasksClear(mSelectedBand)

   End Sub

   Private Sub cmuTaskClearImpactedHighlighting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskClearImpactedHighlighting.Click

      If mSelectedTask Is Nothing Then
      Else
         mSelectedTask.ImpactedTask = False
      End If

   End Sub

   Private Sub cmuBandInsertRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandInsertRows.Click

      If mSelectedBand Is Nothing Then Exit Sub

      'set initial variables
      Dim ofTotalRows As Integer = mSelectedBand.TotalRows
      Dim ofFirstID As Integer = mSelectedBand.FirstRowID
      ' The first and last IDs move down one row unless they are already the chart's last row.
      ' Example: with band rows 5..8 and a last chart row of 20, inserts happen before rows 6, 7,
      ' 8 and 9. With band rows 18..20, only rows 19 and 20 get one, so the band gains two rows,
      ' not three.
      If ofFirstID < mChartRows.LastRow.ID Then ofFirstID += 1
      Dim ofLastID As Integer = mSelectedBand.LastRowID
      If ofLastID < mChartRows.LastRow.ID Then ofLastID += 1

      'Now add in the Rows
      For i As Integer = ofLastID To ofFirstID Step -1
         ' The loop walks from the highest ID down to the lowest and inserts one row before each
         ' ID. Each insert lands at or after the rows still to be visited, so their IDs do not
         ' move.
         mChartRows.InsertRowBefore(i, 1)
      Next

      'Now refresh the chart -- even if no rows were actually added
      pbxChart.Refresh()

   End Sub

   Private Sub mnuViewReportAccountingByQuarter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewReportAccountingByQuarter.Click

      'set the cursor to 'wait'
      Cursor = Cursors.WaitCursor

      'get the accounting data to be displayed
      mProject.Resources.UpdateAssignments()

      'create the accounting values dataset
      Dim ofDayAccounting As dsDayAccounting = New dsDayAccounting(mProject)
      ' The day dataset is filled with accounting values first, and projects are added after. The
      ' graph form receives the dataset only when both steps are done.
      mProject.SetAccountingValues(ofDayAccounting)
      ofDayAccounting.AddProjects(mProject, Nothing)

      'create the form and process the data
      Dim ofGraph As frmReportAccountingByQuarter
      ofGraph = New frmReportAccountingByQuarter(mProject, ofDayAccounting)

      'set the cursor back to 'end wait'
      Cursor = Cursors.Default

      'now display the graph
      ofGraph.ShowDialog()

   End Sub
   Private Sub mnuViewReportAccountingCumByQuarterGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewReportAccountingCumByQuarterGraph.Click

      'set the cursor to 'wait'
      Cursor = Cursors.WaitCursor

      'get the accounting data to be displayed
      mProject.Resources.UpdateAssignments()

      'create the accounting values dataset
      Dim ofDayAccounting As dsDayAccounting = New dsDayAccounting(mProject)
      ' The order is the same as for the quarterly graph: assignments, then accounting values into
      ' the day dataset, then projects.
      mProject.SetAccountingValues(ofDayAccounting)
      ofDayAccounting.AddProjects(mProject, Nothing)

      'create the form and process the data
      Dim ofGraph As frmReportAccountingCumByQuarterGraph
      ofGraph = New frmReportAccountingCumByQuarterGraph(mProject, ofDayAccounting)

      'set the cursor back to 'end wait'
      Cursor = Cursors.Default

      'now display the graph
      ofGraph.ShowDialog()

   End Sub

End Class
