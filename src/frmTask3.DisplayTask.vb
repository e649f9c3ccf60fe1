' Fills the task form's controls from a cTask. The constructor stores the project and calls
' DisplayTask, which first saves pending edits to the previously shown task when bNeedToSave is
' set, then loads every field. DisplayTaskDetail refreshes the same fields without saving and
' reloads the value and accrual controls only when a different task arrives. Both methods exit
' early while bFormSaving is set, and keep bFormLoaded False while filling. DisplayTaskDates and
' the predecessor list loader are helpers used by both paths and read mDisplayedTask, so it must
' be set before them.
Partial Public Class frmTask3
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTask As cTask)

        ' This call is required by the Windows Form Designer.
        mSelectingDate = False

        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Me.txtTaskID.Enabled = False
        ' mProject must be assigned before DisplayTask, which reads its chart properties and
        ' default duration units.
        mProject = pProject
        DisplayTask(pTask)
        mChart = pProject.ProjChart

    End Sub


    Public Sub DisplayTask(ByVal pTask As cTask)

        ' If the form is being saved, get out to prevnet 
        ' recursive loops

        If bFormSaving Then Exit Sub

        ' See if the newly selected task is different from
        ' the old task.

        If Not mDisplayedTask Is Nothing And bNeedToSave Then

            ' Runs while mDisplayedTask still refers to the old task, so the pending edits go to
            ' that task and not the one being shown.
            SaveTaskChanges()
            mDisplayedTask.Properties.DalreliaProject.ProjChart.Refresh()

        End If

        ' Set the task

        bFormLoaded = False

        ' Set before the loaders below, because LoadAccrualMethod and LoadListViewWithPredecessors
        ' read mDisplayedTask rather than taking the task as a parameter.
        mDisplayedTask = pTask

        With pTask
            txtTaskID.Text = .IDstr
            txtGUID.Text = .globalID
            txtActivityID.Text = .ActivityID
            txtTaskName.Text = .Name
            ' The band is shown as its ID and name joined by a hyphen, so band 3 named Design
            ' shows as "3-Design".
            txtBand.Text = CType(.Band.ID, String) + "-" + .Band.Name

            DisplayTaskDates(pTask)

            chkSummary.Checked = .Summary
            chkMilestone.Checked = .Milestone
            chkTaskCritical.Checked = .Critical
            ' Critical is computed, not edited, so the box is display-only and turns red when the
            ' task is critical.
            chkTaskCritical.Enabled = False
            If chkTaskCritical.Checked Then
                chkTaskCritical.ForeColor = Color.Red
            Else
                chkTaskCritical.ForeColor = Color.Black
            End If
            txtFreeSlackDays.Text = CType(.FreeSlackDays, String)

            'Earned Value
            txtPlannedValue.Text = Format(.PlannedTaskValue, "$0,000")
            ' The "$0,000" pattern pads with zeros, so 12 shows as "$0,012" and 1234 as "$1,234".
            txtEarnedValue.Text = Format(.EarnedTaskValue, "$0,000")
            txtActualValue.Text = Format(.ActualTaskCost, "$0,000")

            LoadListViewWithPredecessors(Me.lvwPredecessors, .Predecessors)
            LoadListViewWithSuccessors(Me.lvwSuccessors, .Successors)

            LoadCalendars(.TaskCalendar)
            LoadPropertiesCollection(.Properties)
            LoadConstraintTypes(.ConstraintID)
            chkConstrained.Checked = .Constrained
            txtConstraintDate.Text = DateToText(.ConstraintDate)
            LoadDurationUnits()

            LoadAccrualMethod(.AccrualMethod)

            ' Durations are shown in the chart's default task duration units, not in units stored
            ' on the task.
            DisplayDurationData(mProject.PropertiesChart.ChartDefaultTaskDurationUnits)

        End With

        Me.mChart = mProject.ProjChart

        ' bFormLoaded stays False for the whole fill, marking that the controls are being set by
        ' code rather than by the user.
        bFormLoaded = True

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' With band accounting, all four accrual buttons are disabled and cleared, so no method
    ''' appears selected. Otherwise they are enabled and the one matching pAccrualMethod is checked.
    ''' pAccrualMethod is ignored in the band case, and the band is read from mDisplayedTask, not
    ''' from the argument.
    ''' </summary>
    Public Sub LoadAccrualMethod(ByVal pAccrualMethod As Dalrelia.DalreliaGeneral.eAccrualMethod)

        'NOTE: Only enable this control if the method of acccount is Rate Based
        Dim lTask As cTask = mDisplayedTask

        If lTask.Band.AccountingMethod = eAccountingMethod.Band Then
            rbnAccrualOnComlete.Enabled = False
            rbnAccrualOnHalfComplete.Enabled = False
            rbnAccrualOnPercentComplete.Enabled = False
            rbnAccrualOnStart.Enabled = False
            rbnAccrualOnComlete.Checked = False
            rbnAccrualOnHalfComplete.Checked = False
            rbnAccrualOnPercentComplete.Checked = False
            rbnAccrualOnStart.Checked = False
        Else
            rbnAccrualOnComlete.Enabled = True
            rbnAccrualOnHalfComplete.Enabled = True
            rbnAccrualOnPercentComplete.Enabled = True
            rbnAccrualOnStart.Enabled = True
            ' A value matching none of the four cases checks no button, leaving whatever was
            ' checked before.
            Select Case pAccrualMethod
                Case Is = eAccrualMethod.OnComplete
                    rbnAccrualOnComlete.Checked = True
                Case Is = eAccrualMethod.OnStart
                    rbnAccrualOnStart.Checked = True
                Case Is = eAccrualMethod.OnHalfComplete
                    rbnAccrualOnHalfComplete.Checked = True
                Case Is = eAccrualMethod.OnPercentComplete
                    rbnAccrualOnPercentComplete.Checked = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Refreshes the form for pTask without saving edits first, so callers that need pending
    ''' changes kept must use DisplayTask instead.
    ''' </summary>
    Public Sub DisplayTaskDetail(ByVal pTask As cTask)

        ' See if the newly selected task is different from
        ' the old task.

        ' If the form is being saved, get out to prevnet 
        ' recursive loops

        If bFormSaving Then Exit Sub

        bFormLoaded = False

        ' This needs a task already displayed, so the form must have gone through DisplayTask
        ' first. Unlike DisplayTask, this method saves no pending edits. The value and accrual
        ' controls are reloaded only for another task, since SaveTaskChanges writes them back.
        If Not mDisplayedTask.Equals(pTask) Then
            Me.mDisplayedTask = pTask
            Me.mChart = mProject.ProjChart
            txtPlannedValue.Text = Format(pTask.PlannedTaskValue, "$0,000")
            txtEarnedValue.Text = Format(pTask.EarnedTaskValue, "$0,000")
            txtActualValue.Text = Format(pTask.ActualTaskCost, "$0,000")
            LoadAccrualMethod(pTask.AccrualMethod)
        End If

        ' These fields are reloaded on every call, even for the same task, so any changed dates,
        ' links or flags of the task are shown.
        With pTask
            txtTaskID.Text = .IDstr
            txtTaskName.Text = .Name
            txtGUID.Text = .globalID
            txtActivityID.Text = .ActivityID
            txtBand.Text = CType(.Band.ID, String) + "-" + .Band.Name

            DisplayTaskDates(pTask)

            chkSummary.Checked = .Summary
            chkMilestone.Checked = .Milestone
            chkTaskCritical.Checked = .Critical
            chkTaskCritical.Enabled = False
            If chkTaskCritical.Checked Then
                chkTaskCritical.ForeColor = Color.Red
            Else
                chkTaskCritical.ForeColor = Color.Black
            End If
            txtFreeSlackDays.Text = CType(.FreeSlackDays, String)

            LoadListViewWithPredecessors(Me.lvwPredecessors, .Predecessors)
            LoadListViewWithSuccessors(Me.lvwSuccessors, .Successors)

            LoadCalendars(.TaskCalendar)
            LoadPropertiesCollection(.Properties)
            LoadConstraintTypes(.ConstraintID)
            chkConstrained.Checked = .Constrained
            txtConstraintDate.Text = DateToText(.ConstraintDate)
            LoadDurationUnits()

            DisplayDurationData(mProject.PropertiesChart.ChartDefaultTaskDurationUnits)

        End With

        bFormLoaded = True

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Fills the date, float and slack boxes. Early dates depend on a scheduled start and late
    ''' dates on a scheduled finish.
    ''' </summary>
    Public Sub DisplayTaskDates(ByVal pTask As cTask)

        Dim lTask As cTask = pTask
        ' Left uninitialized, NoDate holds the DateTime default value and serves as the marker for
        ' a date that was never set.
        Dim NoDate As System.DateTime

        ' Show scheduled dates

        With lTask

            txtScheduledStart.Text = DateToText(.ScheduledStart)
            txtScheduledFinish.Text = DateToText(.ScheduledFinish)

            txtActualStart.Text = DateToText(.ActualStart)
            txtActualFinish.Text = DateToText(.ActualFinish)

            ' With no scheduled start, the early dates show the word "Scheduled" instead of a
            ' date. The late pair below follows the same rule using the scheduled finish.
            If NoDate.Equals(.ScheduledStart) Then
                txtEarlyStart.Text = "Scheduled"
                txtEarlyFinish.Text = "Scheduled"
            Else
                txtEarlyStart.Text = DateToText(.EarlyStart)
                txtEarlyFinish.Text = DateToText(.EarlyFinish)
            End If

            If NoDate.Equals(.ScheduledFinish) Then
                txtLateStart.Text = "Scheduled"
                txtLateFinish.Text = "Scheduled"
            Else
                txtLateFinish.Text = DateToText(.LateFinish)
                txtLateStart.Text = DateToText(.LateStart)
            End If

            txtReportedStart.Text = DateToText(.ReportedStart)
            txtReportedFinish.Text = DateToText(.ReportedFinish)

            txtTotalFloat.Text = CType(.TotalFloat, String)
            txtTotalSlack.Text = CType(.TotalSlack, String)

        End With

        ' Clears only the local reference; the caller's task is untouched.
        lTask = Nothing

        Me.Refresh()

    End Sub

    'Get all tasks where the displayed task is a successor and display those links
    Public Sub LoadListViewWithPredecessors(ByVal pLvwLinks As ListView, ByVal pTasks As colTasks)
        ' Each task in pTasks is asked for its successor relationship to mDisplayedTask. Tasks
        ' with no such link return Nothing and are skipped, so the list shows only real
        ' predecessors.
        Dim Prede As cTask
        Dim R As cRelationship
        Dim RelationName As String
        Dim lag As Long
        Dim FS As Long

        ' Clear removes columns as well as items, so re-adding the columns on every call does not
        ' duplicate them.
        pLvwLinks.Clear()
        pLvwLinks.View = View.Details
        pLvwLinks.FullRowSelect = True
        pLvwLinks.Columns.Add("#", 45, HorizontalAlignment.Right)
        pLvwLinks.Columns.Add("Name", 100, HorizontalAlignment.Left)
        pLvwLinks.Columns.Add("Type", 40, HorizontalAlignment.Center)
        pLvwLinks.Columns.Add("Lag", 35, HorizontalAlignment.Right)
        pLvwLinks.Columns.Add("FS", 35, HorizontalAlignment.Right)

        pLvwLinks.Columns.Add("Start", 60, HorizontalAlignment.Center)
        pLvwLinks.Columns.Add("Finish", 60, HorizontalAlignment.Center)

        For Each Prede In pTasks.TaskList
            ' Get the relationship
            R = Prede.GetSuccessorRelationship(mDisplayedTask)
            If Not R Is Nothing Then
                RelationName = R.RelationshipName
                lag = R.RelationshipLag
                FS = R.FreeSlackDays
                Dim lvItem As New ListViewItem(Prede.IDstr)
                ' The row keeps the predecessor task object in its Tag.
                lvItem.Tag = Prede
                lvItem.SubItems.Add(Prede.Name)
                lvItem.SubItems.Add(R.RelationShipTypeName)
                ' The stored lag is divided by 480 for display, so a lag of 960 shows as "2" and
                ' 240 as "0.5"; the division yields a Double, so fractions are kept.
                lvItem.SubItems.Add(CType((lag / 480), String))
                lvItem.SubItems.Add(CType(FS, String))
                lvItem.SubItems.Add(Format(Prede.Start, "MM/dd/yy"))
                lvItem.SubItems.Add(Format(Prede.Finish, "MM/dd/yy"))

                pLvwLinks.Items.Add(lvItem)

            End If

        Next

    End Sub

End Class
