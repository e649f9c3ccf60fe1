' Fills the task dialog's list and combo controls, writes its edits back to the displayed task,
' shows stored minute durations in a chosen unit, and runs a pop-up month calendar for the date
' boxes. Form-wide flags carry the flow. bFormLoaded stops most click and change handlers while
' controls are being filled. bNeedToSave is set by clicks, Enter keys and calendar picks, and is
' cleared by a save or by Escape. Date boxes pass themselves to SelectDate, which stores the
' target in mMonthCalTextBox; Enter, a quick second click or Escape on the calendar then writes or
' drops the date and clears that target. The combo item orders in the loaders must match the
' handlers that read SelectedIndex back.
Partial Public Class frmTask3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists every task in pTasks that names mDisplayedTask as a predecessor, which makes each row
    ''' a successor of the displayed task. Tasks without such a relationship are skipped, so an
    ''' empty list means no successors. Clear also removes the columns, so all seven are rebuilt on
    ''' each call, and each row's Tag keeps its cTask object.
    ''' </summary>
    Public Sub LoadListViewWithSuccessors(ByVal pLvwLinks As ListView, _
                                          ByVal pTasks As colTasks)

        Dim tmpTask As cTask
        Dim wRelationship As cRelationship
        Dim wItem As ListViewItem
        Dim wLagStr As String
        Dim wLag As Long
        Dim wFreeSlack As Long
        With pLvwLinks

            .Clear()
            .View = View.Details
            .FullRowSelect = True

            .Columns.Add("#", 45, HorizontalAlignment.Right)
            .Columns.Add("Name", 100, HorizontalAlignment.Left)
            .Columns.Add("Type", 40, HorizontalAlignment.Center)
            .Columns.Add("Lag", 35, HorizontalAlignment.Right)
            .Columns.Add("FS", 35, HorizontalAlignment.Right)
            .Columns.Add("Start", 60, HorizontalAlignment.Center)
            .Columns.Add("Finish", 60, HorizontalAlignment.Center)

            For Each tmpTask In pTasks.TaskList

                ' A Nothing result skips this task.
                wRelationship = tmpTask.GetPredecessorRelationship(mDisplayedTask)

                If Not wRelationship Is Nothing Then
                    wLagStr = wRelationship.RelationshipName
                    wLag = wRelationship.RelationshipLag
                    wFreeSlack = wRelationship.FreeSlackDays

                    wItem = New ListViewItem(tmpTask.IDstr)
                    wItem.Tag = tmpTask
                    wItem.SubItems.Add(tmpTask.Name)
                    wItem.SubItems.Add(wRelationship.RelationShipTypeName)
                    ' The lag is shown as wLag / 480, and the / operator gives a Double; for
                    ' example, a lag of 960 shows as 2 and 240 shows as 0.5.
                    wItem.SubItems.Add(wLag / 480)
                    wItem.SubItems.Add(wFreeSlack)
                    ' Start and finish show as two-digit month/day/year with no time part.
                    wItem.SubItems.Add(Format(tmpTask.Start, "MM/dd/yy"))
                    wItem.SubItems.Add(Format(tmpTask.Finish, "MM/dd/yy"))
                    pLvwLinks.Items.Add(wItem)
                End If

            Next
        End With
    End Sub

    ''' <summary>
    ''' Fills the unit combo in the order that cboDurationUnits_SelectedIndexChanged maps back by
    ''' index, so reordering items here needs the same change there. With a task shown, the chart's
    ''' saved default picks the item. Plain and work variants of one unit share an item; for
    ''' example, Hours and WorkHours both select index 2. An unlisted unit falls back to index 0.
    ''' </summary>
    Private Sub LoadDurationUnits()
        With cboDurationUnits
            .Items.Clear()
            .Items.Add("Work Secs")
            .Items.Add("Work Min")
            .Items.Add("Work Hrs")
            .Items.Add("Work Days")
            .Items.Add("Weeks 5d")
            .Items.Add("Weeks 7d")
            .Items.Add("Months 30d")
            .Items.Add("Years 365d")
            'Set default duration units while force above index changed events to run
            If mDisplayedTask Is Nothing Then
                ' With no task shown, Work Min is preselected.
                cboDurationUnits.SelectedIndex = 1
            Else
                Select Case mProject.PropertiesChart.ChartDefaultTaskDurationUnits
                    Case eUnitsTime.Seconds, eUnitsTime.WorkSeconds
                        cboDurationUnits.SelectedIndex = 0
                    Case eUnitsTime.WorkMinutes, eUnitsTime.Minutes
                        cboDurationUnits.SelectedIndex = 1
                    Case eUnitsTime.WorkHours, eUnitsTime.Hours
                        cboDurationUnits.SelectedIndex = 2
                    Case eUnitsTime.WorkDays, eUnitsTime.Days
                        cboDurationUnits.SelectedIndex = 3
                    Case eUnitsTime.Weeks5d
                        cboDurationUnits.SelectedIndex = 4
                    Case eUnitsTime.Weeks7d
                        cboDurationUnits.SelectedIndex = 5
                    Case eUnitsTime.Months
                        cboDurationUnits.SelectedIndex = 6
                    Case eUnitsTime.Years
                        cboDurationUnits.SelectedIndex = 7
                    Case Else
                        cboDurationUnits.SelectedIndex = 0
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each item's text starts with its own index, and SaveTaskChanges stores SelectedIndex
    ''' straight into ConstraintID, so the list order is the constraint code. An ID outside 0 to 7,
    ''' such as -1 or 8, selects 0-ASAP.
    ''' </summary>
    Private Sub LoadConstraintTypes(ByVal pTypeID As Integer)

        With cboConstraintType
            .Items.Clear()
            .Items.Add("0-ASAP")
            .Items.Add("1-ALAP")
            .Items.Add("2-MSO")
            .Items.Add("3-MFO")
            .Items.Add("4-SNET")
            .Items.Add("5-SNLT")
            .Items.Add("6-FNET")
            .Items.Add("7-FNLT")
            If pTypeID >= 0 And pTypeID < 8 Then
                .SelectedIndex = pTypeID
            Else
                .SelectedIndex = 0
            End If
        End With
    End Sub

    ''' <summary>
    ''' Adds every project calendar object and selects the one whose globalID matches
    ''' pDefCalendarID. pDefCalendarID is read on each pass, so it must not be Nothing while any
    ''' calendar exists. With no match, SelectedIndex is set to -1 and nothing is selected, which
    ''' SaveTaskChanges treats as no calendar change.
    ''' </summary>
    Private Sub LoadCalendars(ByVal pDefCalendarID As cCalendar)

        With cboTaskCalendar
            Dim wCalCount As Integer = 0
            Dim wDefCalendarPos As Integer = -1
            Dim wCalendar As cCalendar
            .Items.Clear()
            For Each wCalendar In mProject.ProjSpan.Calendars.CalendarList
                .Items.Add(wCalendar)
                If wCalendar.globalID = pDefCalendarID.globalID Then
                    wDefCalendarPos = wCalCount
                End If
                wCalCount += 1
            Next
            ' Setting SelectedIndex raises SelectedValueChanged, which txtBox_Click handles. That
            ' handler does nothing while bFormLoaded is False; after load, it would also mark the
            ' form dirty and assign the calendar to the task.
            .SelectedIndex = wDefCalendarPos
        End With
    End Sub

    ''' <summary>
    ''' Matches the task's properties by ID, not by object reference. If none match, the combo has
    ''' no selection, because Clear already removed the old one.
    ''' </summary>
    Private Sub LoadPropertiesCollection(ByVal pTaskProperties As cProperties)

        With cboProperties
            .Items.Clear()

            Dim wPropertiesList As colProperties
            Dim wProperties As cProperties
            Dim wPropertiesPos As Integer = -1
            Dim wCount As Integer = 0
            wPropertiesList = mProject.PropertiesCollection
            'Fill combo from list, get task selected properties in list
            For Each wProperties In wPropertiesList.PropertiesList
                .Items.Add(wProperties)
                If wProperties.ID = pTaskProperties.ID Then
                    wPropertiesPos = wCount
                End If
                wCount += 1
            Next

            If wPropertiesPos >= 0 Then
                .SelectedIndex = wPropertiesPos
            End If

        End With
    End Sub

    ''' <summary>
    ''' With unsaved edits, only a Yes result saves before closing and only No closes without
    ''' saving; Cancel and any other result keep the form open. Every Close call raises FormClosing,
    ''' which writes the dialog settings.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If bNeedToSave Then
            Dim wSave As MsgBoxResult = MsgBox("Save Changes?", _
                    MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question)
            Select Case wSave
                Case MsgBoxResult.Yes
                    ' The save runs first, so its DisplayTaskDetail redraw happens before the form
                    ' closes.
                    SaveTaskChanges()
                    Close()
                Case MsgBoxResult.No
                    Close()
                Case MsgBoxResult.Cancel 'Returns to form
            End Select
        Else
            Close()
        End If

    End Sub

    ''' <summary>
    ''' Does nothing when the form is not marked dirty. After saving, the chart reached through the
    ''' displayed task's properties is refreshed so the tasks drawn on it pick up the new values.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If bNeedToSave = False Then Exit Sub
        SaveTaskChanges()
        'Used to refresh tasks drawn on controls pChart
        mDisplayedTask.Properties.DalreliaProject.ofChart.Refresh()
    End Sub

    ''' <summary>
    ''' Shared by text-box clicks, calendar combo changes and the constrained check box. Only the
    ''' combo path changes data: the chosen calendar is written to the displayed task at once, not
    ''' on save, so the task keeps it even if the form is then closed without saving.
    ''' </summary>
    Private Sub txtBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtDurationScheduled.Click, txtDurationRemaining.Click, _
            txtTaskName.Click, cboTaskCalendar.SelectedValueChanged, chkConstrained.CheckedChanged
        If bFormLoaded = False Then Exit Sub
        Dim wCalendar As cCalendar
        ' Any click in the handled boxes, or a change of the constrained box, marks the form dirty,
        ' even if nothing is typed.
        bNeedToSave = True
        If TypeOf sender Is ComboBox Then
            Dim wCombo As ComboBox = CType(sender, ComboBox)
            With wCombo
                wCalendar = CType(.SelectedItem, cCalendar)
                If Not wCalendar Is Nothing Then
                    If Not mDisplayedTask Is Nothing Then
                        mDisplayedTask.TaskCalendar = wCalendar
                        ' ResetEndDayFromDuration runs only when the project's
                        ' mCalendarUpdateMaintainDuration flag is set; otherwise only the calendar
                        ' reference changes.
                        If mProject.mCalendarUpdateMaintainDuration Then
                            mDisplayedTask.ResetEndDayFromDuration()
                        End If
                        Me.Refresh()
                    End If
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Writes the edited controls back to mDisplayedTask, then redraws the form from the task so
    ''' the boxes show what was stored. Duration boxes are not read here.
    ''' </summary>
    Private Sub SaveTaskChanges()
        If mDisplayedTask Is Nothing Then Exit Sub
        ' This parses as (IDstr = txtTaskID.Text) = False, so the save is dropped when the ID box
        ' does not match the task the form holds.
        If mDisplayedTask.IDstr = txtTaskID.Text = False Then
            Debug.Print("Displayed Task Out of Sync")
            Exit Sub
        End If

        'by setting property this disables other form controls from
        '  triggering property change events
        bFormSaving = True
        'set task object item
        With mDisplayedTask
            ' Any state other than the Work button being checked, including neither button
            ' checked, saves as SpanTime.
            If rbnDurationTypeWork.Checked Then
                .DurationType = eDurationType.WorkTime
            Else
                .DurationType = eDurationType.SpanTime
            End If
            .Name = txtTaskName.Text
            .ActivityID = txtActivityID.Text
            .Summary = chkSummary.Checked
            .Milestone = chkMilestone.Checked

            ' Each date box goes through TextToDate; the calendar handlers fill these boxes as
            ' MM/dd/yy.
            .ScheduledStart = TextToDate(txtScheduledStart.Text)
            .ScheduledFinish = TextToDate(txtScheduledFinish.Text)

            .ActualStart = TextToDate(txtActualStart.Text)
            .ActualFinish = TextToDate(txtActualFinish.Text)

            .ReportedStart = TextToDate(txtReportedStart.Text)
            .ReportedFinish = TextToDate(txtReportedFinish.Text)

            ' Unchecking clears only the Constrained flag; the task keeps its old ConstraintID and
            ' ConstraintDate.
            If chkConstrained.Checked Then
                .Constrained = True
                .ConstraintID = cboConstraintType.SelectedIndex
                .ConstraintDate = TextToDate(txtConstraintDate.Text)
            Else
                .Constrained = False
            End If

            ' An index of -1 (no calendar selected), or one at or past the project's calendar
            ' count, leaves the task's calendar unchanged.
            If Me.cboTaskCalendar.SelectedIndex > -1 And
                    Me.cboTaskCalendar.SelectedIndex < mProject.ProjSpan.Calendars.Count Then

                .TaskCalendar = CType(cboTaskCalendar.SelectedItem, cCalendar)
                If mProject.mCalendarUpdateMaintainDuration Then
                    .ResetEndDayFromDuration()
                End If
            End If

            ' CSng throws InvalidCastException on text that is not a number, including an empty
            ' box. The "$" that DisplayTask writes is dropped first, since it parses only where "$"
            ' is the culture's currency symbol.
            .PlannedTaskValue = CSng(Replace(txtPlannedValue.Text, "$", ""))
            .ActualTaskCost = CSng(Replace(txtActualValue.Text, "$", ""))

            ' The accrual method is written only for tasks that have a Band. When none of the
            ' first three buttons is checked, the method falls to OnPercentWorkComplete.
            If Not .Band Is Nothing Then
                If Me.rbnAccrualOnStart.Checked Then
                    .AccrualMethod = eAccrualMethod.OnStart
                ElseIf Me.rbnAccrualOnComlete.Checked Then
                    .AccrualMethod = eAccrualMethod.OnComplete
                ElseIf Me.rbnAccrualOnHalfComplete.Checked Then
                    .AccrualMethod = eAccrualMethod.OnHalfComplete
                Else
                    .AccrualMethod = eAccrualMethod.OnPercentWorkComplete
                End If
            End If

            ' TaskSpanChange is set on every save that gets this far, whether or not any date
            ' changed.
            .TaskSpanChange = True
        End With

        ' Both flags are reset before DisplayTaskDetail refills the controls, so the redraw runs
        ' with the form neither saving nor dirty.
        bFormSaving = False
        bNeedToSave = False

        'show new settings
        DisplayTaskDetail(mDisplayedTask)

    End Sub

    ''' <summary>
    ''' Durations come from the task in minutes and are shown in pUnits, which defaults to Days.
    ''' Work and plain variants of a unit share a branch, so the task's DurationType, not the unit,
    ''' decides how long a day is.
    ''' </summary>
    Private Sub DisplayDurationData(Optional ByVal pUnits As eUnitsTime = eUnitsTime.Days)
        If mDisplayedTask Is Nothing Then Exit Sub
        Dim wDuration As Long
        Dim wDurComplete As Long
        Dim wRemainingDuration As Long
        Dim wMinutesPerDay As Integer

        If mDisplayedTask.DurationType = eDurationType.WorkTime Then
            rbnDurationTypeWork.Checked = True
            rbnDurationTypeSpan.Checked = False
            ' wMinutesPerDay holds conWorkMinutesPerDay or conMinutesPerDay. Day, week, month and
            ' year units therefore divide minutes by the per-day count of the task's duration
            ' type.
            wMinutesPerDay = conWorkMinutesPerDay
        Else
            rbnDurationTypeWork.Checked = False
            rbnDurationTypeSpan.Checked = True
            wMinutesPerDay = conMinutesPerDay
        End If
        wDuration = mDisplayedTask.Duration
        wDurComplete = mDisplayedTask.DurationComplete
        wRemainingDuration = mDisplayedTask.DurationRemainingMinutes

        Select Case pUnits
            Case eUnitsTime.Seconds, eUnitsTime.WorkSeconds
                Me.txtDurationScheduled.Text = wDuration * conSecondsPerMinute
                Me.txtDurationComplete.Text = wDurComplete * conSecondsPerMinute
                Me.txtDurationRemaining.Text = wRemainingDuration * conSecondsPerMinute
            Case eUnitsTime.Minutes, eUnitsTime.WorkMinutes
                'duration is stored in minutes, so no conversion
                Me.txtDurationScheduled.Text = wDuration
                Me.txtDurationComplete.Text = wDurComplete
                Me.txtDurationRemaining.Text = wRemainingDuration
            Case eUnitsTime.Hours, eUnitsTime.WorkHours
                ' "00.0" pads to two integer digits and one decimal, so a quotient of 1.5 shows as
                ' 01.5.
                Me.txtDurationScheduled.Text = Format(wDuration / conMinutesPerHour, "00.0")
                Me.txtDurationComplete.Text = Format(wDurComplete / conMinutesPerHour, "00.0")
                Me.txtDurationRemaining.Text = Format(wRemainingDuration / conMinutesPerHour, "00.0")
            Case eUnitsTime.Days, eUnitsTime.WorkDays
                ' Scheduled days use "0.0" while complete and remaining use "00.0", so a quotient
                ' of 1.5 shows as 1.5 in the first box and 01.5 in the other two.
                Me.txtDurationScheduled.Text = Format(wDuration / wMinutesPerDay, "0.0")
                Me.txtDurationComplete.Text = Format(wDurComplete / wMinutesPerDay, "00.0")
                Me.txtDurationRemaining.Text = Format(wRemainingDuration / wMinutesPerDay, "00.0")
            Case eUnitsTime.Weeks5d
                Me.txtDurationScheduled.Text = Format(wDuration / (wMinutesPerDay * conDaysPerWorkWeek), "00.0")
                Me.txtDurationComplete.Text = Format(wDurComplete / (wMinutesPerDay * conDaysPerWorkWeek), "00.0")
                Me.txtDurationRemaining.Text = Format(wRemainingDuration / (wMinutesPerDay * conDaysPerWorkWeek), "00.0")
            Case eUnitsTime.Weeks7d
                Me.txtDurationScheduled.Text = Format(wDuration / (wMinutesPerDay * conDaysPerWeek), "00.0")
                Me.txtDurationComplete.Text = Format(wDurComplete / (wMinutesPerDay * conDaysPerWeek), "00.0")
                Me.txtDurationRemaining.Text = Format(wRemainingDuration / (wMinutesPerDay * conDaysPerWeek), "00.0")
            Case eUnitsTime.Months
                ' A month counts as 30 days of wMinutesPerDay each, with two decimals, so 45 days'
                ' worth of minutes shows as 01.50. Years use 365 days the same way, so 73 days
                ' shows as 00.20.
                Me.txtDurationScheduled.Text = Format(wDuration / (wMinutesPerDay * 30), "00.00")
                Me.txtDurationComplete.Text = Format(wDurComplete / (wMinutesPerDay * 30), "00.00")
                Me.txtDurationRemaining.Text = Format(wRemainingDuration / (wMinutesPerDay * 30), "00.00")
            Case eUnitsTime.Years
                Me.txtDurationScheduled.Text = Format(wDuration / (wMinutesPerDay * 365), "00.00")
                Me.txtDurationComplete.Text = Format(wDurComplete / (wMinutesPerDay * 365), "00.00")
                Me.txtDurationRemaining.Text = Format(wRemainingDuration / (wMinutesPerDay * 365), "00.00")
            ' Any other unit shows the raw minutes.
            Case Else
                'duration is stored in minutes, so no conversion
                Me.txtDurationScheduled.Text = wDuration
                Me.txtDurationComplete.Text = wDurComplete
                Me.txtDurationRemaining.Text = wRemainingDuration
        End Select

    End Sub

    ''' <summary>
    ''' Maps the combo index back to the work variant of each unit, in LoadDurationUnits' item
    ''' order. The choice is saved as the chart's default, so the next LoadDurationUnits preselects
    ''' it, and the duration boxes are redrawn. For example, index 3 gives WorkDays, and
    ''' DisplayDurationData then divides minutes by the task's per-day count. Any other index maps
    ''' to WorkMinutes.
    ''' </summary>
    Private Sub cboDurationUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDurationUnits.SelectedIndexChanged
        'verify form is not needing to load here
        If bFormLoaded = False Then Exit Sub
        'verify task exists first
        If mDisplayedTask Is Nothing Then Exit Sub
        Dim wUnits As eUnitsTime
        Select Case cboDurationUnits.SelectedIndex
            Case 0
                wUnits = eUnitsTime.WorkSeconds
            Case 1
                wUnits = eUnitsTime.WorkMinutes
            Case 2
                wUnits = eUnitsTime.WorkHours
            Case 3
                wUnits = eUnitsTime.WorkDays
            Case 4
                wUnits = eUnitsTime.Weeks5d
            Case 5
                wUnits = eUnitsTime.Weeks7d
            Case 6
                wUnits = eUnitsTime.Months
            Case 7
                wUnits = eUnitsTime.Years
            Case Else
                wUnits = eUnitsTime.WorkMinutes
        End Select
        'set options property default changed
        mProject.PropertiesChart.ChartDefaultTaskDurationUnits = wUnits
        DisplayDurationData(wUnits)
    End Sub

    ''' <summary>
    ''' Enter marks the form dirty and moves focus to the scheduled start box. Escape calls
    ''' DisplayTask with the displayed task, returns focus to the name box and clears the dirty
    ''' flag. Neither key saves.
    ''' </summary>
    Private Sub InfotxtBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles txtTaskName.KeyUp
        If e.KeyCode = Keys.Enter Then
            bNeedToSave = True
            'handle here so dialog does not fire default
            '  key code of the form
            e.Handled = True
            txtScheduledStart.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            DisplayTask(mDisplayedTask)
            txtTaskName.Focus()
            bNeedToSave = False
        End If
    End Sub

    ''' <summary>
    ''' Enter marks the form dirty and moves forward through the tab stops in pnlTaskSchedule,
    ''' wrapping past the last one. If no control there can take focus, SelectNextControl returns
    ''' False and focus stays put. Escape acts as in InfotxtBox_KeyUp.
    ''' </summary>
    Private Sub ScheduletxtBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles txtScheduledStart.KeyUp, txtScheduledFinish.KeyUp, _
        txtActualStart.KeyUp, txtActualFinish.KeyUp, _
        txtReportedStart.KeyUp, txtReportedFinish.KeyUp
        If e.KeyCode = Keys.Enter Then
            bNeedToSave = True
            e.Handled = True
            ' The arguments are: forward, tab stops only, include nested controls, wrap around.
            If Not pnlTaskSchedule.SelectNextControl(sender, True, True, True, True) Then
                Debug.Print("Did not select next control")
            Else
                Me.ActiveControl.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            DisplayTask(mDisplayedTask)
            txtTaskName.Focus()
            bNeedToSave = False
        End If
    End Sub

    ''' <summary>
    ''' Same Enter and Escape handling as ScheduletxtBox_KeyUp, but tabbing stays within
    ''' pnlDuration. Enter only marks the form dirty, since SaveTaskChanges does not read these
    ''' boxes.
    ''' </summary>
    Private Sub DurationtxtBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles txtDurationComplete.KeyUp, _
        txtDurationScheduled.KeyUp, cboDurationUnits.KeyUp, _
        txtDurationRemaining.KeyUp
        If e.KeyCode = Keys.Enter Then
            bNeedToSave = True
            e.Handled = True
            If Not pnlDuration.SelectNextControl(sender, True, True, True, True) Then
                Debug.Print("Did not select next control")
            Else
                Me.ActiveControl.Focus()
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            DisplayTask(mDisplayedTask)
            txtTaskName.Focus()
            bNeedToSave = False
        End If
    End Sub

    ''' <summary>
    ''' Choosing any constraint type after load checks the constrained box; its CheckedChanged then
    ''' runs txtBox_Click, which marks the form dirty.
    ''' </summary>
    Private Sub cboConstraintType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If bFormLoaded = False Then Exit Sub
        chkConstrained.Checked = True
    End Sub

    ''' <summary>
    ''' Clearing the date unchecks the box and resets the type to 0-ASAP. Any other text, even a
    ''' partly typed date, checks it.
    ''' </summary>
    Private Sub txtConstraintDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConstraintDate.TextChanged
        If bFormLoaded = False Then Exit Sub
        If txtConstraintDate.Text = "" Then
            chkConstrained.Checked = False
            cboConstraintType.SelectedIndex = 0
        Else
            chkConstrained.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Seeds the calendar from the task's actual start, or from its planned Start when ActualStart
    ''' equals Nothing (for a Date, its default value). An empty box receives that date as text, and
    ''' the box's error message is cleared. Senders that are not TextBox exit.
    ''' </summary>
    Private Sub txtBoxActualStartDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtActualStart.Click
        If bFormLoaded = False Then Exit Sub
        Dim wDate As Date
        Dim wtxtBox As TextBox
        If TypeOf sender Is TextBox Then
            wtxtBox = CType(sender, TextBox)
        Else
            'use this event for calendar acive for many controls
            Exit Sub
        End If
        If mDisplayedTask.ActualStart = Nothing Then
            wDate = mDisplayedTask.Start
        Else
            wDate = mDisplayedTask.ActualStart
        End If
        MonthCal.SetDate(wDate)
        If wtxtBox.Text = "" Then
            ' Assigning a Date to Text uses the current culture's date format, not the MM/dd/yy
            ' that the calendar handlers write.
            wtxtBox.Text = wDate
        End If
        Dim wMsg As String = ""
        errProvider.SetError(Me.txtActualStart, wMsg)
        SelectDate(sender)
    End Sub
    ''' <summary>
    ''' Seeds the calendar with the date part of ActualFinish, or of Finish when there is none. When
    ''' no actual start exists, the task's ActualStart is set to its Start right away, not on save,
    ''' and shown in the start box.
    ''' </summary>
    Private Sub txtBoxActualFinishDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtActualFinish.Click
        If bFormLoaded = False Then Exit Sub
        If mDisplayedTask.ActualFinish = Nothing Then
            MonthCal.SetDate(mDisplayedTask.Finish.Date)
        Else
            MonthCal.SetDate(mDisplayedTask.ActualFinish.Date)
        End If
        If mDisplayedTask.ActualStart = Nothing Then
            mDisplayedTask.ActualStart = mDisplayedTask.Start
            txtActualStart.Text = DateToText(mDisplayedTask.ActualStart)
        End If
        Dim wMsg As String = ""
        errProvider.SetError(Me.txtActualFinish, wMsg)
        SelectDate(sender)
    End Sub

    ''' <summary>
    ''' Seeds the calendar from the task's current Finish, not from the text in the box.
    ''' </summary>
    Private Sub txtBoxFinishDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScheduledFinish.Click
        If bFormLoaded = False Then Exit Sub
        MonthCal.SetDate(mDisplayedTask.Finish)
        Dim wMsg As String = ""
        errProvider.SetError(Me.txtScheduledFinish, wMsg)
        SelectDate(sender)
    End Sub

    ''' <summary>
    ''' Seeds the calendar from the task's current Start, not from the text in the box.
    ''' </summary>
    Private Sub txtBoxStartDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScheduledStart.Click
        If bFormLoaded = False Then Exit Sub
        MonthCal.SetDate(mDisplayedTask.Start)
        Dim wMsg As String = ""
        errProvider.SetError(Me.txtScheduledStart, wMsg)
        SelectDate(sender)
    End Sub

    ''' <summary>
    ''' An empty box seeds the calendar from the actual finish, or from the planned finish when
    ''' there is none. A box with text seeds it from the stored ReportedFinish, or from Finish. An
    ''' empty reported start box is filled from the actual start, or from the planned start when
    ''' there is none.
    ''' </summary>
    Private Sub txtBoxReportedFinishDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReportedFinish.Click
        If bFormLoaded = False Then Exit Sub
        If txtReportedFinish.Text = "" Then
            If mDisplayedTask.ActualFinish = Nothing Then
                MonthCal.SetDate(mDisplayedTask.Finish.Date)
            Else
                MonthCal.SetDate(mDisplayedTask.ActualFinish.Date)
            End If
        Else
            If mDisplayedTask.ReportedFinish = Nothing Then
                MonthCal.SetDate(mDisplayedTask.Finish.Date)
            Else
                MonthCal.SetDate(mDisplayedTask.ReportedFinish.Date)
            End If
        End If

        If txtReportedStart.Text = "" Then
            If mDisplayedTask.ActualStart = Nothing Then
                txtReportedStart.Text = DateToText(mDisplayedTask.Start)
            Else
                txtReportedStart.Text = DateToText(mDisplayedTask.ActualStart)
            End If
        End If
        Dim wMsg As String = ""
        errProvider.SetError(Me.txtReportedFinish, wMsg)
        SelectDate(sender)
    End Sub

    ''' <summary>
    ''' An empty box seeds the calendar from ActualStart, or from Start when there is none. A box
    ''' with text seeds it from the stored ReportedStart, or from Start.
    ''' </summary>
    Private Sub txtBoxReportedStartDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReportedStart.Click
        If bFormLoaded = False Then Exit Sub
        If txtReportedStart.Text = "" Then
            If mDisplayedTask.ActualStart = Nothing Then
                MonthCal.SetDate(mDisplayedTask.Start)
            Else
                MonthCal.SetDate(mDisplayedTask.ActualStart)
            End If
        Else
            If mDisplayedTask.ReportedStart = Nothing Then
                MonthCal.SetDate(mDisplayedTask.Start)
            Else
                MonthCal.SetDate(mDisplayedTask.ReportedStart)
            End If
        End If
        Dim wMsg As String = ""
        errProvider.SetError(Me.txtReportedStart, wMsg)
        SelectDate(sender)
    End Sub

    ''' <summary>
    ''' Non-empty text goes through CDate, which throws InvalidCastException on text that is not a
    ''' date.
    ''' </summary>
    Private Sub txtBoxConstraintDate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If bFormLoaded = False Then Exit Sub
        If txtConstraintDate.Text = "" Then
            MonthCal.SetDate(mDisplayedTask.Start)
        Else
            MonthCal.SetDate(CDate(txtConstraintDate.Text))
        End If
        SelectDate(sender)
    End Sub


    ''' <summary>
    ''' Records which box will receive the pick, shows the calendar above other controls without the
    ''' today marker, and gives it focus. MonthCal_LostFocus hides it again once focus leaves.
    ''' </summary>
    Public Sub SelectDate(ByVal pTextBox As TextBox)
        mMonthCalTextBox = pTextBox
        MonthCal.ShowToday = False
        MonthCal.ShowTodayCircle = False
        MonthCal.Enabled = True
        MonthCal.BringToFront()
        MonthCal.Visible = True
        mSelectingDate = True
        MonthCal.Select()
    End Sub

    ''' <summary>
    ''' Fires whenever focus leaves, including when the Enter and click handlers move focus to the
    ''' next control. mMonthCalTextBox is not cleared here.
    ''' </summary>
    Private Sub MonthCal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthCal.LostFocus
        MonthCal.Visible = False
        MonthCal.SendToBack()
    End Sub

    ''' <summary>
    ''' Enter first moves focus to the next box in pnlTaskSchedule. It then writes SelectionStart as
    ''' MM/dd/yy into the stored box and clears the target; with no target, Enter does nothing.
    ''' Escape hides the calendar and drops the target without writing.
    ''' </summary>
    Private Sub MonthCal_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MonthCal.KeyUp
        If e.KeyCode = Keys.Enter Then
            If mMonthCalTextBox Is Nothing Then Exit Sub
            bNeedToSave = True
            e.Handled = True
            If Not pnlTaskSchedule.SelectNextControl(mMonthCalTextBox, True, True, True, True) Then
                Debug.Print("Did not select next control")
            Else
                Me.ActiveControl.Focus()
            End If
            ' Focus has already moved, so the date goes to the stored box, not to the focused
            ' control.
            mMonthCalTextBox.Text = Format(MonthCal.SelectionStart, "MM/dd/yy")
            MonthCal.Visible = False
            mMonthCalTextBox = Nothing
        ElseIf e.KeyCode = Keys.Escape Then
            MonthCal.Visible = False
            mMonthCalTextBox = Nothing
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Click counter and Environment.TickCount stamp of the first click. Together they detect a
    ''' double click made of two MouseDown events.
    ''' </summary>
    Private m_MonthCallClickCount As Integer
    Private m_StartClickTickCount As Integer

    ''' <summary>
    ''' Picks a date on a second left click within 350 ticks of the first. For example, if the first
    ''' click stamps 10000, a second click at 10200 gives 200, which is below 350, so the date is
    ''' written; a second click at 10400 gives 400 and restarts the pair from that click. Clicks at
    ''' Y 43 or less, and non-left buttons, reset the count and pick nothing. With no target box,
    ''' the calendar just hides.
    ''' </summary>
    Private Sub MonthCal_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MonthCal.MouseDown
        Dim wElapsedTicks As Integer

        If mMonthCalTextBox Is Nothing Then
            MonthCal.Visible = False
        ElseIf e.Y <= 43 Then
            m_MonthCallClickCount = 0
        ElseIf e.Button = Windows.Forms.MouseButtons.Left And m_MonthCallClickCount = 2 Then
            bNeedToSave = True
            If Not Me.SelectNextControl(mMonthCalTextBox, True, True, True, True) Then
                Debug.Print("Did not select next control")
            Else
                Me.ActiveControl.Focus()
            End If
            mMonthCalTextBox.Text = Format(MonthCal.SelectionStart, "MM/dd/yy")
            MonthCal.Visible = False
            mMonthCalTextBox = Nothing
        ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.Clicks = 1 Then
            ' just pass first click over to form for use 
            '   NOTE worry about double click -> non-client area by puting down "single" event here

            If mMonthCalTextBox Is Nothing Then
                MonthCal.Visible = False
                Exit Sub
            End If
            ' A click while the count is 1 is checked against the stored stamp; any other count
            ' starts a new pair.
            If m_MonthCallClickCount = 1 Then
                wElapsedTicks = Environment.TickCount - m_StartClickTickCount
                If wElapsedTicks < 350 Then
                    bNeedToSave = True
                    mMonthCalTextBox.Text = Format(MonthCal.SelectionStart, "MM/dd/yy")
                    mMonthCalTextBox.Focus()
                    MonthCal.Visible = False
                    m_MonthCallClickCount = 0

                    ' Focus moves only after the text is written and the calendar is hidden.
                    If Not pnlTaskSchedule.SelectNextControl(mMonthCalTextBox, True, True, True, True) Then
                        Debug.Print("Did not select next control")
                    Else
                        Me.ActiveControl.Focus()
                    End If

                Else
                    m_MonthCallClickCount = 1
                    m_StartClickTickCount = Environment.TickCount
                End If
            Else
                m_MonthCallClickCount = 1
                m_StartClickTickCount = Environment.TickCount
            End If
        Else
            m_MonthCallClickCount = 0
        End If
    End Sub

    ''' <summary>
    ''' Form-level copy of the calendar's Enter and Escape handling, which acts only while the
    ''' calendar is visible. It tabs through the whole form rather than only pnlTaskSchedule.
    ''' </summary>
    Private Sub frmTask3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        'handles dialog default key options
        If MonthCal.Visible Then
            If e.KeyCode = Keys.Enter Then
                If mMonthCalTextBox Is Nothing Then Exit Sub
                bNeedToSave = True
                e.Handled = True
                If Not Me.SelectNextControl(mMonthCalTextBox, True, True, True, True) Then
                    Debug.Print("Did not select next control")
                Else
                    Me.ActiveControl.Focus()
                End If
                mMonthCalTextBox.Text = Format(MonthCal.SelectionStart, "MM/dd/yy")
                MonthCal.Visible = False
                mMonthCalTextBox = Nothing
            ElseIf e.KeyCode = Keys.Escape Then
                MonthCal.Visible = False
                mMonthCalTextBox = Nothing
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every close path, including the Close calls in btnCancel_Click, and saves the
    ''' dialog's settings through SaveDialogSettingsToFile.
    ''' </summary>
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub
End Class
