' Lets the user edit the task held in mDisplayedTask and keeps the project chart in step with each
' accepted edit. Load, resize, a hidden right-click screen print and the pushpin button set up the
' window. Validating handlers for the name, date, duration and value boxes parse the text, check
' it against the task's other dates or durations and write it into the task. They then redraw the
' chart and the form's date and duration fields. A handler sets e.Cancel to keep focus in a
' rejected box and always ends by passing its message to errProvider, where an empty message
' clears the icon. State shared across handlers includes bFormLoaded (which mutes handlers during
' population), bNeedToSave, mMonthCalTextBox, mSelectingDate and memoryImage.
Partial Public Class frmTask3
  Inherits System.Windows.Forms.Form

  Private Sub frmTask3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Centers the form over ofMain. For example, ofMain.Top 100, ofMain.Height 800 and Me.Height
    ' 500 give 100 + (400 - 250) = 250. The "/" division yields a Double, which is converted
    ' implicitly to the integer Top and Left.
    Me.Top = ofMain.Top + ((ofMain.Height / 2) - (Me.Height / 2))
    Me.Left = ofMain.Left + ((ofMain.Width / 2) - (Me.Width / 2))
    Me.Text = "P" & mProject.ID.ToString & "-Activity Detail"

    ' The pushpin image is picked only after the stored settings are applied, so it matches
    ' whatever TopMost value the form has at that point.
    LoadDialogSettingsFromFile(Me, True, False, True)
    If TopMost Then btnTopmost.Image = My.Resources.PushpinHS2 Else btnTopmost.Image = My.Resources.PushpinHS1

    Me.Focus()
    ' Focus goes to the name box with its text selected, so typing replaces the whole name.
    txtTaskName.Focus()
    txtTaskName.SelectAll()
  End Sub
  Private Sub ScreenCapture_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown, tscTask.MouseDown, Panel5.MouseDown
    ' Right-clicking within the first 10 by 10 pixels of the form, tscTask or Panel5 triggers the
    ' print. The coordinates are relative to whichever control raised the event. The capture must
    ' come before Print because the PrintPage handler draws memoryImage.
    If e.Button = Windows.Forms.MouseButtons.Right And e.X < 10 And e.Y < 10 Then
      Call CaptureScreen()
      prtScreen.Print()
    End If
  End Sub

  ''' <summary>
  ''' Copies the screen pixels under the form's outer bounds, frame included, into memoryImage. Any
  ''' window lying over the form is captured as well. The previous bitmap is disposed first, so
  ''' repeated captures do not keep old images alive.
  ''' </summary>
  Private Sub CaptureScreen()
    Dim myGraphics As Graphics = Me.CreateGraphics()
    Dim s As Size = Me.Size
    Dim memoryGraphics As Graphics
    If memoryImage IsNot Nothing Then memoryImage.Dispose()
    memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
    memoryGraphics = Graphics.FromImage(memoryImage)
    memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
    memoryGraphics.Dispose()
    myGraphics.Dispose()
  End Sub

  Private Sub printScreen(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles prtScreen.PrintPage
    ' Draws the capture at the page origin. HasMorePages is left false, so the job is a single
    ' page.
    e.Graphics.DrawImage(memoryImage, 0, 0)
  End Sub

  Private Sub txtFinish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScheduledFinish.Click
    ' The bFormLoaded guard stops the calendar from opening while the form is still being filled.
    If Not bFormLoaded Then Exit Sub
    If mDisplayedTask Is Nothing Then Exit Sub

    ' The calendar opens on the task's Finish date, and the clicked box is passed to SelectDate.
    MonthCal.SetDate(mDisplayedTask.Finish)
    SelectDate(sender)
  End Sub

  Private Sub txtName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTaskName.Validating
    Dim sErr As String = ""

    If mDisplayedTask Is Nothing Then Exit Sub

    ' An empty name cancels validation, so focus stays in the box. Any other text is written to
    ' the task at once and the chart is redrawn.
    If txtTaskName.Text.Length = 0 Then
      sErr = "Please enter a name"
      e.Cancel = True
    Else
      mDisplayedTask.Name = txtTaskName.Text
      mDisplayedTask.Properties.DalreliaProject.ProjChart.Refresh()
    End If

    errProvider.SetError(sender, sErr)

  End Sub

  Private Sub txtBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtActualStart.GotFocus, txtScheduledStart.GotFocus, txtActualFinish.GotFocus, txtScheduledFinish.GotFocus, txtReportedStart.GotFocus, txtReportedFinish.GotFocus, txtConstraintDate.GotFocus
    Dim txtBox As TextBox

    ' The type test makes the assignment to a TextBox safe before SelectAll, so a newly typed date
    ' replaces the old one.
    If TypeOf sender Is TextBox Then
      txtBox = sender
      If Not txtBox Is Nothing Then txtBox.SelectAll()
    End If
  End Sub

  Private Sub txtBoxDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtActualStart.Validating, txtScheduledStart.Validating, txtActualFinish.Validating, txtScheduledFinish.Validating, txtReportedStart.Validating, txtReportedFinish.Validating, txtConstraintDate.Validating

    Dim bNeedsSave As Boolean = False
    Dim bNeedsRefresh As Boolean = False
    Dim dInputDate As DateTime

    Dim txtBox As TextBox
    Dim sErr As String = ""

    ' Nothing is validated while the month calendar is showing, because a date is still being
    ' picked.
    If MonthCal.Visible Then Exit Sub

    ' Clearing both fields here keeps a stale calendar target from being applied on a later
    ' validation.
    If mDisplayedTask Is Nothing Then
      Debug.Print("mDisplayedTask is nothing for txtStartFinish_Validating")
      mMonthCalTextBox = Nothing
      mSelectingDate = False
      Exit Sub
    End If
    ' The event handler receives an argument of type CancelEventArgs.
    ' Set Cancel to True to indicate a problem with the data.

    If TypeOf sender Is TextBox Then
      txtBox = CType(sender, TextBox)
    Else
      Debug.Print("Invalid sender StartFinish_Validating")
      mMonthCalTextBox = Nothing
      mSelectingDate = False
      Exit Sub
    End If

    ' A date is applied only when mMonthCalTextBox is set and mSelectingDate is True. Otherwise
    ' the handler just resets mSelectingDate and clears the error.
    If mMonthCalTextBox Is Nothing Then
      sErr = ""
    Else ' Validate the date input
      With mDisplayedTask
        If mMonthCalTextBox IsNot Nothing And mSelectingDate Then
          If IsDate(mMonthCalTextBox.Text) Then
            ' The date is read from mMonthCalTextBox, while the branch below is chosen by the name
            ' of the sender box.
            dInputDate = TextToDate(mMonthCalTextBox.Text)
            Select Case txtBox.Name
              Case "txtScheduledStart"
                ' A scheduled start is accepted only if it is not after the task's Finish. For
                ' example, with Finish on 10 March, an input of 12 March cancels and shows the
                ' message.
                If dInputDate <= mDisplayedTask.Finish Then
                  mDisplayedTask.ScheduledStart = dInputDate
                  bNeedsSave = True
                  bNeedsRefresh = True
                Else
                  sErr = "Invalid Scheduled Start & Finish Dates:" & vbCr & _
                  "Scheduled Start Date Must Be <= Scheduled Finish Date"
                  e.Cancel = True
                End If
              Case "txtScheduledFinish"
                If dInputDate >= mDisplayedTask.ScheduledStart Then
                  mDisplayedTask.ScheduledFinish = dInputDate
                  bNeedsSave = True
                  bNeedsRefresh = True
                Else
                  sErr = "Invalid Scheduled Start & Finish Dates:" & vbCr & _
                  "Scheduled Finish Date Must Be >= Scheduled Start Date"
                  e.Cancel = True
                End If
              Case "txtActualStart"
                ' Date.MinValue marks an unset date. With no actual finish, any actual start is
                ' accepted.
                If mDisplayedTask.ActualFinish > Date.MinValue Then
                  If dInputDate <= mDisplayedTask.ActualFinish Then
                    mDisplayedTask.ActualStart = dInputDate
                    bNeedsSave = True
                    bNeedsRefresh = True
                  Else
                    sErr = "Invalid Updated Start & Finish Dates:" & vbCr & _
                        "Updated Start Date Must Be <= Updated Finish Date"
                    e.Cancel = True
                  End If
                Else
                  mDisplayedTask.ActualStart = dInputDate
                  bNeedsSave = True
                  bNeedsRefresh = True
                End If

              Case "txtActualFinish"
                ' When an actual start exists, the finish must not precede it.
                If mDisplayedTask.ActualStart > Date.MinValue Then
                  If dInputDate >= mDisplayedTask.ActualStart Then
                    mDisplayedTask.ActualFinish = dInputDate
                    bNeedsSave = True
                    bNeedsRefresh = True
                  Else
                    sErr = "Invalid Updated Start & Finish Dates:" & vbCr & _
                        "Updated Finish Date Must Be >= Updated Start Date"
                    e.Cancel = True
                  End If
                Else ' No updated start so set updated to scheduled
                  ' With no actual start, a finish on or after the scheduled start fills both
                  ' ends. For example, scheduled start 3 March and input 7 March set actual start
                  ' to 3 March and actual finish to 7 March.
                  If dInputDate >= mDisplayedTask.ScheduledStart Then
                    mDisplayedTask.ActualStart = mDisplayedTask.ScheduledStart
                    mDisplayedTask.ActualFinish = dInputDate
                    bNeedsSave = True
                    bNeedsRefresh = True
                  Else
                    sErr = "No Updated Start Defined, using Scheduled Start for Updated:" & vbCr & _
                        "Updated Finish Date Must Be >= Scheduled Start Date"
                    e.Cancel = True
                  End If
                End If
              Case "txtReportedStart"
                ' Reported dates follow the same pairing rule. They never set bNeedsSave or
                ' bNeedsRefresh, so no integrity pass or chart redraw follows them.
                If mDisplayedTask.ReportedFinish > Date.MinValue Then
                  If dInputDate <= mDisplayedTask.ReportedFinish Then
                    mDisplayedTask.ReportedStart = dInputDate
                  Else
                    sErr = "Invalid Actual Start & Finish Dates:" & vbCr & _
                        "Actual Start Date Must Be <= Actual Finish Date"
                    e.Cancel = True
                  End If
                Else
                  mDisplayedTask.ReportedStart = dInputDate
                End If
              Case "txtReportedFinish"
                If mDisplayedTask.ReportedStart > Date.MinValue Then
                  If dInputDate >= mDisplayedTask.ReportedStart Then
                    mDisplayedTask.ReportedFinish = dInputDate
                  Else
                    sErr = "Invalid Actual Start & Finish Dates:" & vbCr & _
                        "Actual Finish Date Must Be >= Actual Start Date"
                    e.Cancel = True
                  End If
                Else
                  mDisplayedTask.ReportedFinish = dInputDate
                End If
              Case "txtConstraintDate"

                ' The constraint must fall within the project span, with the first and last day
                ' both allowed.
                If dInputDate < mProject.ProjSpan.FirstDay.DayDate Then
                  sErr = "Invalid Constraint Date:" & vbCr & _
                      "Constraint Must Be >= Project Start Date"
                  e.Cancel = True
                ElseIf dInputDate > mProject.ProjSpan.Lastday.DayDate Then
                  sErr = "Invalid Constraint Date:" & vbCr & _
                      "Constraint Must Be <= Project Finish Date"
                  e.Cancel = True
                Else
                  mDisplayedTask.ConstraintDate = dInputDate
                End If

              ' An unknown box name resets the selection state and leaves without touching
              ' errProvider.
              Case Else
                Debug.Print("Invalid mMonthCalTextBox Name: " & txtBox.Name)
                mMonthCalTextBox = Nothing
                mSelectingDate = False
                Exit Sub
            End Select
          Else
            ' Text that is not a date cancels validation, unless it is empty. Empty text clears
            ' the error and leaves the task unchanged.
            If mMonthCalTextBox.Text = "" Then
              sErr = ""
            Else
              sErr = "Invalid Date: " & mMonthCalTextBox.Text
              e.Cancel = True
            End If
          End If
        End If

        ' After a scheduled or actual change, successor and then predecessor integrity run if the
        ' project enables them. Both use the chart's rule for moving started tasks.
        ' sLinksIntegrityCircularCheck is cleared before these passes, and a redraw is forced.
        If bNeedsSave Then
          sLinksIntegrityCircularCheck.Clear()
          If mProject.sChartMaintainSuccessorIntegrity Then
            .ChartMaintainSuccessorIntegrity(mProject, mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved, 0, False)
          End If
          If mProject.sChartMaintainPredecessorIntegrity Then
            .ChartMaintainPredecessorIntegrity(mProject, mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved, 0, False)
          End If
          bNeedsRefresh = True
        End If

        If bNeedsRefresh Then
          mDisplayedTask.Properties.DalreliaProject.ProjChart.Refresh()
          DisplayDurationData(mProject.PropertiesChart.ChartDefaultTaskDurationUnits)
        End If
      End With
    End If

    ' mSelectingDate is reset on every path that gets here. A later validation with no new
    ' calendar selection therefore applies nothing.
    mSelectingDate = False
    ' If the date is not in the correct format, tell the user.
    errProvider.SetError(txtBox, sErr)
  End Sub

  Private Sub txtTaskDuration_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDurationComplete.Validating, txtDurationRemaining.Validating
    Dim sErr As String = ""

    Dim dblPercentage As Double
    Dim iPercentSignposition As Integer
    Dim txtbox As TextBox
    Dim dblDuration As Double
    Dim duration As cDimensionTime


    If mDisplayedTask Is Nothing Then
      Debug.Print("mDisplayedTask is nothing for txtDurationComplete_Validating")
      Exit Sub
    End If
    ' The event handler receives an argument of type CancelEventArgs.
    ' Set Cancel to True to indicate a problem with the data.

    If TypeOf sender Is TextBox Then
      txtbox = CType(sender, TextBox)
    Else
      Debug.Print("Invalid sender txtDurationComplete_Validating")
      Exit Sub
    End If
    With mDisplayedTask
      ' A "%" anywhere in the text switches to percentage parsing. Only the text before the first
      ' "%" is read.
      iPercentSignposition = InStr(1, txtbox.Text, "%")
      Select Case txtbox.Name
        Case "txtDurationComplete" 'This is the % Complete textbox
          If iPercentSignposition > 0 Then ' Percentage Entered so calculate duration from that, else return an ERROR
            ' "50%" gives Mid$ the text "50", which becomes 0.5. A prefix that is not numeric
            ' leaves dblPercentage at 0, and that is rejected below.
            If IsNumeric(Mid$(txtbox.Text, 1, iPercentSignposition - 1)) Then dblPercentage = CDbl(Mid$(txtbox.Text, 1, iPercentSignposition - 1)) / 100
            ' The percentage must lie in (0, 1], so "0%" is rejected.
            If dblPercentage > 0 And dblPercentage <= 1 Then
              ' The percentage applies to the work minutes between Start and ScheduledFinish. For
              ' example, 2400 minutes times 0.5 gives 1200 complete. An amount above the scheduled
              ' work only shows a message and is not stored, but the actual start is still
              ' defaulted.
              dblDuration = .WorkDurationMinutesBetweenDates(.Start, .ScheduledFinish) * dblPercentage
              If dblDuration > .WorkDurationScheduledMinutes Then
                MsgBox("Actual Duration Exceeds Scheduled Duration" & vbCr & _
                "Please Update Scheduled Finish or Set Task to Complete", vbInformation)
              Else
                .DurationComplete = dblDuration
              End If
              If .ActualStart = Date.MinValue Then
                .ActualStart = .ScheduledStart
              End If
              mDisplayedTask.Properties.DalreliaProject.ProjChart.Refresh()
            Else
              sErr = "Invalid work complete %, Must be between 1% and 100%"
              e.Cancel = True
            End If
          Else
            ' A plain number is read in the chart's default duration units.
            If IsNumeric(txtbox.Text) Then
              dblDuration = txtbox.Text
              ' Zero clears all progress: actual start, actual finish and the completed work. The
              ' handler then returns before the completion check and the errProvider call at the
              ' end.
              If dblDuration = 0 Then
                mDisplayedTask.ActualStart = Date.MinValue
                mDisplayedTask.DurationComplete = 0
                mDisplayedTask.ActualFinish = Date.MinValue
                mDisplayedTask.Properties.DalreliaProject.ProjChart.Refresh()
                DisplayTaskDates(mDisplayedTask)
                DisplayDurationData(DalreliaGeneral.eUnitsTime.Days)
                Exit Sub
              ElseIf dblDuration > 0 Then
                ' A positive amount is converted to work minutes and stored even when it exceeds
                ' the scheduled work. The message after it is only informative.
                duration = New cDimensionTime(dblDuration, mProject.PropertiesChart.ChartDefaultTaskDurationUnits)
                .DurationComplete = duration.WorkMinutes
                If .ActualStart = Date.MinValue Then .ActualStart = .ScheduledStart
                mDisplayedTask.Properties.DalreliaProject.ProjChart.Refresh()
                If .DurationComplete > .WorkDurationScheduledMinutes Then
                  MsgBox("Actual Duration Exceeds Scheduled Duration" & vbCr & _
                  "Please Update Scheduled Finish or Set Task to Complete", vbInformation)
                End If
              Else
                sErr = "Invalid Duration, Must be > than 0"
                e.Cancel = True
              End If
            Else
              sErr = "Invalid Duration: " & txtbox.Text
              e.Cancel = True
            End If
          End If
        Case "txtDurationRemaining" 'This is the % Remaining textbox
          If iPercentSignposition > 0 Then ' Percentage Entered so calculate remaining duration from that, else return an ERROR
            If IsNumeric(Mid$(txtbox.Text, 1, iPercentSignposition - 1)) Then dblPercentage = CDbl(Mid$(txtbox.Text, 1, iPercentSignposition - 1)) / 100
            If dblPercentage > 0 And dblPercentage <= 1 Then
              ' The completed work is the span's work minutes times (1 - p). For example, 25%
              ' remaining of 2400 minutes gives 1800 complete, and 100% remaining gives 0.
              dblDuration = .WorkDurationMinutesBetweenDates(.Start, .ScheduledFinish) * (1 - dblPercentage)
              .DurationComplete = dblDuration
              If .ActualStart = Date.MinValue Then
                .ActualStart = .ScheduledStart
              End If
              mDisplayedTask.Properties.DalreliaProject.ProjChart.Refresh()
            Else
              sErr = "Invalid work remaining %, Must be between 1% and 100%"
              e.Cancel = True
            End If
          Else
            If IsNumeric(txtbox.Text) Then
              dblDuration = txtbox.Text
              If dblDuration = 0 Then 'Set % Remaining to 0, completing the task
                ' Zero remaining completes the task. Missing actual dates are taken from the
                ' scheduled dates, and the completed work is set to the actual work minutes.
                If .ActualStart = Date.MinValue Then .ActualStart = .ScheduledStart
                If .ActualFinish = Date.MinValue Then .ActualFinish = .ScheduledFinish

                .DurationComplete = .WorkDurationActualMinutes
                mDisplayedTask.Properties.DalreliaProject.ProjChart.Refresh()
              ElseIf dblDuration > 0 Then
                duration = New cDimensionTime(dblDuration, mProject.PropertiesChart.ChartDefaultTaskDurationUnits)
                dblDuration = .WorkDurationScheduledMinutes
                ' Remaining work equal to the scheduled work resets progress, and more than the
                ' scheduled work is rejected. Otherwise, completed work is the scheduled minus the
                ' remaining work. For example, 2400 - 600 gives 1800.
                If duration.WorkMinutes = dblDuration Then
                  .DurationComplete = 0
                  .ActualStart = Date.MinValue
                  .ActualFinish = Date.MinValue
                ElseIf duration.WorkMinutes > dblDuration Then
                  sErr = "Invalid Work Remaining Value" & vbCr & _
                  "Greater Than Total Scheulded Duration"
                  e.Cancel = True

                Else
                  .DurationComplete = dblDuration - duration.WorkMinutes
                  If .ActualStart = Date.MinValue Then
                    .ActualStart = .ScheduledStart
                  End If
                  mDisplayedTask.Properties.DalreliaProject.ProjChart.Refresh()
                End If

              Else
                sErr = "Invalid Duration, Must be > than 0"
                e.Cancel = True
              End If
            Else
              sErr = "Invalid Duration: " & txtbox.Text
              e.Cancel = True
            End If
          End If

        ' An unexpected box name leaves before any redisplay.
        Case Else

          Debug.Print("Invalid Duration TextBox Name: " & txtbox.Name)
          Exit Sub
      End Select

      ' This check also runs after rejected input. Once the completed work reaches
      ' WorkDurationMinutes, the actual finish is derived from the actual start plus the completed
      ' minutes.
      If .DurationComplete >= .WorkDurationMinutes Then 'Task Complete so Set ActualFinish 
        .ActualFinish = .DurationEndDate(.ActualStart, .DurationComplete)
      End If
    End With
    ' The duration fields are always redisplayed in days here, not in the chart's default units.
    DisplayTaskDates(mDisplayedTask)
    DisplayDurationData(DalreliaGeneral.eUnitsTime.Days)
    Me.Refresh()
    ' If the date is not in the correct format, tell the user.
    errProvider.SetError(txtbox, sErr)
  End Sub
  Private Sub txtDurationScheduled_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDurationScheduled.Validating
    Dim sErr As String = ""

    Dim duration As cDimensionTime
    Dim dblDuration As Double
    Dim dtFinish As Date
    Dim iPercentSignposition As Integer
    Dim txtbox As TextBox

    ' Unlike the handlers above, a missing task or a sender that is not a TextBox cancels
    ' validation, which keeps focus in the box.
    If mDisplayedTask Is Nothing Then
      Debug.Print("mDisplayedTask is nothing for txtDurationComplete_Validating")
      e.Cancel = True
      Exit Sub
    End If
    ' The event handler receives an argument of type CancelEventArgs.
    ' Set Cancel to True to indicate a problem with the data.

    If TypeOf sender Is TextBox Then
      txtbox = CType(sender, TextBox)
    Else
      Debug.Print("Invalid sender txtDurationComplete_Validating")
      e.Cancel = True
      Exit Sub
    End If


    With mDisplayedTask
      iPercentSignposition = InStr(1, txtbox.Text, "%")
      Select Case txtbox.Name
        Case "txtDurationScheduled"
          ' A positive number in the default units becomes work minutes. The new Finish is then
          ' computed forward from Start, so the start date never moves.
          If IsNumeric(txtbox.Text) Then
            dblDuration = txtbox.Text
            If dblDuration <= 0 Then
              sErr = "Invalid Duration: " & txtbox.Text
              e.Cancel = True
            Else
              duration = New cDimensionTime(dblDuration, mProject.PropertiesChart.ChartDefaultTaskDurationUnits)
              dtFinish = .EndDateFromStartAndDuration(.Start, duration.WorkMinutes)
              .Finish = dtFinish
              mDisplayedTask.Properties.DalreliaProject.ProjChart.Refresh()
              DisplayTaskDates(mDisplayedTask)
            End If
          Else
            sErr = "Invalid Duration: " & txtbox.Text
            e.Cancel = True
          End If
      End Select
      ' This completion check matches the one in the handler for the completed and remaining
      ' boxes, because a shorter schedule can make existing progress complete.
      If .DurationComplete >= .WorkDurationMinutes Then 'Task Complete so Set ActualFinish 
        .ActualFinish = .DurationEndDate(.ActualStart, .DurationComplete)
      End If
    End With
    DisplayTaskDates(mDisplayedTask)
    DisplayDurationData(DalreliaGeneral.eUnitsTime.Days)
    Me.Refresh()
    ' If the date is not in the correct format, tell the user.
    errProvider.SetError(txtbox, sErr)

  End Sub
  ''' <summary>
  ''' Handles both link lists. The first selected row's Tag holds the linked task.
  ''' </summary>
  Private Sub lvwLinks_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwPredecessors.SelectedIndexChanged, lvwSuccessors.SelectedIndexChanged
    Dim lv As ListView
    Dim oTask As cTask
    Dim chart As frmChart
    If Not bFormLoaded Then Exit Sub

    If TypeOf sender Is ListView Then
      lv = sender
      If Not lv Is Nothing Then
        With lv
          If .SelectedItems.Count > 0 Then
            oTask = .SelectedItems(0).Tag

            If Not oTask Is Nothing Then

              ' The chart's selection is replaced by the linked task, the chart is redrawn, and
              ' the form switches to show that task.
              chart = mProject.ProjChart
              chart.SelectedTasks.DeSelect()
              chart.SelectedTasks.Clear()
              chart.SelectedTask = oTask

              chart.Refresh()
              chart = Nothing
              DisplayTask(oTask)
            End If
          End If
        End With
      End If
    End If
  End Sub

  Private Sub frmTask3_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    ' Any resize below 384 by 501 snaps back to that minimum.
    If Me.Width < 384 Then
      Me.Width = 384
    End If
    If Me.Height < 501 Then
      Me.Height = 501
    End If

  End Sub

  Private Sub rbnDurationTypeSpan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnDurationTypeSpan.Click
    If Not bFormLoaded Then Exit Sub
    ' Switching the duration type only flags the task as needing a save.
    bNeedToSave = True
  End Sub

  Private Sub rbnDurationTypeWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnDurationTypeWork.Click
    If Not bFormLoaded Then Exit Sub
    bNeedToSave = True
  End Sub

  Private Sub btnGoTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoTo.Click
    If mDisplayedTask Is Nothing Then
      Exit Sub
    End If

    ' Asks mChart to bring the displayed task into view.
    mChart.GoToActivity(mDisplayedTask)
  End Sub
  Private Sub cboProperties_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProperties.SelectedIndexChanged
    Dim cb As ComboBox
    Dim pr As cProperties
    Dim ct As cTask
    If Not bFormLoaded Then Exit Sub
    cb = CType(sender, ComboBox)
    pr = cb.SelectedItem
    If Not pr Is Nothing Then
      If Not mDisplayedTask Is Nothing Then
        ct = mDisplayedTask
        ' The calendar list is reloaded only when the chosen properties use a calendar with a
        ' different globalID. The comparison must happen before ct.Properties is assigned.
        If ct.TaskCalendar.globalID <> pr.ClassCalendar.globalID Then
          LoadCalendars(pr.ClassCalendar)
        End If
        ct.Properties = pr
        ' TaskSpanChange is set after the properties change so the task's span is marked as
        ' changed.
        ct.TaskSpanChange = True
        ct = Nothing
      End If
    End If

  End Sub
  ''' <summary>
  ''' Choosing a calendar only flags the form as needing a save and enables Save. The task's
  ''' calendar is not changed here.
  ''' </summary>
  Private Sub cboTaskCalendar_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboTaskCalendar.SelectedIndexChanged
    Dim cal As cCalendar
    Dim cb As ComboBox
    If Not bFormLoaded Then Exit Sub
    If TypeOf sender Is ComboBox Then
      cb = CType(sender, ComboBox)
      cal = cb.SelectedItem
      If Not cal Is Nothing Then
        bNeedToSave = True
        btnSave.Enabled = True
      End If
    End If
  End Sub

  Private Sub txtEarnedValue_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPlannedValue.Validating, txtEarnedValue.Validating, txtActualValue.Validating
    Dim bNeedsSave As Boolean = False
    Dim bNeedsRefresh As Boolean = False
    Dim sngInputValue As Single
    Dim txtBox As TextBox
    Dim sErr As String = ""
    Dim oTask As cTask
    ' The event handler receives an argument of type CancelEventArgs.
    ' Set Cancel to True to indicate a problem with the data.

    If TypeOf sender Is TextBox Then
      txtBox = CType(sender, TextBox)
    Else
      Debug.Print("Invalid sender Value_Validating")
      mMonthCalTextBox = Nothing
      Exit Sub
    End If
    oTask = mDisplayedTask
    ' bNeedToSave is set before parsing, so even rejected input marks the form as needing a save.
    bNeedToSave = True
    ' The "$" that DisplayTask writes is dropped before the text is read as a number.
    If IsNumeric(Replace(txtBox.Text, "$", "")) Then
      ' The stripped text is converted implicitly to Single.
      sngInputValue = Replace(txtBox.Text, "$", "")
      Select Case txtBox.Name
        Case "txtPlannedValue"
          mDisplayedTask.PlannedTaskValue = sngInputValue
          bNeedsRefresh = True
        ' An earned value is parsed for validity but not stored on the task. It only triggers a
        ' redraw.
        Case "txtEarnedValue"
          bNeedsRefresh = True
        Case "txtActualValue"
          mDisplayedTask.ActualTaskCost = sngInputValue
          bNeedsRefresh = True
      End Select
    Else
      sErr = "Invalid Value: " & txtBox.Text
      e.Cancel = True
    End If
    If bNeedsRefresh Then
      mDisplayedTask.Properties.DalreliaProject.ProjChart.Refresh()
      DisplayDurationData(mProject.PropertiesChart.ChartDefaultTaskDurationUnits)
    End If
    oTask = Nothing

    ' If the value is not in the correct format, tell the user.
    errProvider.SetError(txtBox, sErr)
  End Sub
  Private Sub rbnAccrualOnHalfComplete_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbnAccrualOnComlete.CheckedChanged, rbnAccrualOnHalfComplete.CheckedChanged, rbnAccrualOnPercentComplete.CheckedChanged, rbnAccrualOnStart.CheckedChanged
    If Not bFormLoaded Then Exit Sub
    bNeedToSave = True
  End Sub
  Private Sub txtActivityID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtActivityID.TextChanged
    If Not bFormLoaded Then Exit Sub
    bNeedToSave = True
  End Sub

  Private Sub btnTopmost_Click(sender As System.Object, e As System.EventArgs) Handles btnTopmost.Click
    If Not bFormLoaded Then Exit Sub

    ' Toggles TopMost. PushpinHS2 shows the pinned state and PushpinHS1 the unpinned state,
    ' matching the choice made on load.
    If Me.TopMost Then
      Me.TopMost = False
      btnTopmost.Image = My.Resources.PushpinHS1
    Else
      Me.TopMost = True
      btnTopmost.Image = My.Resources.PushpinHS2
    End If
  End Sub


End Class
