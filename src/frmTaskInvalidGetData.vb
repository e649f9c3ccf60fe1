''' <summary>
''' Collects corrected scheduled start and finish dates for a task, starting from the task's own
''' dates clamped into the project's first and last day. Clicking a date box opens the shared
''' MonthCal through SelectDate, which records that box in mMonthCalTextBox. Enter, Escape, a quick
''' second click or loss of focus then closes the calendar, and a picked date is written into the
''' recorded box. Each box's Validating handler checks the typed or picked date against the working
''' bounds tStart and tFinish, updates them and redraws the project chart. OK re-reads both boxes
''' and writes them to the task, and bCorrectAll passes the state of the "correct all" check box
''' back to the caller.
''' </summary>
Public Class frmTaskInvalidGetData
    Public tTask As cTask
    Public bFormLoaded As Boolean
    ''' <summary>
    ''' Set when a calendar pick is written into a box, and cleared when the calendar is dismissed
    ''' with Escape.
    ''' </summary>
    Public bNeedToSave As Boolean
    ''' <summary>
    ''' Box that the open calendar will write into. It is Nothing when no pick is pending, and each
    ''' validation clears it.
    ''' </summary>
    Private mMonthCalTextBox As TextBox
    Private bEditingStartDate As Boolean 'True = StartDate Editing    False = end date editing
    ''' <summary>
    ''' Working start bound, kept in step with the start box by validation and used to check the
    ''' finish and to open the calendar.
    ''' </summary>
    Private tStart As Date
    Private tFinish As Date
    Public bCorrectAll As Boolean = False
    Private mProject As cDalreliaProject
         
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTask As cTask)
        ' This call inserts the code for the form into the InitializeComponent().
        InitializeComponent()

        tTask = pTask
        mProject = pProject
        With pTask
            tStart = pTask.ScheduledStart
            tFinish = pTask.ScheduledFinish

            ' With a project running from day 1 to day 30, a task from day -2 to day 40 shows day
            ' 1 to day 30 in the editable boxes, while the original boxes keep the unclamped
            ' dates.
            If tStart < mProject.ProjectStartDay.DayDate Then
                tStart = mProject.ProjectStartDay.DayDate
            End If
            tFinish = pTask.ScheduledFinish
            If tFinish > mProject.ProjectEndDay.DayDate Then
                tFinish = mProject.ProjectEndDay.DayDate
            End If
            txtOrigStart.Text = CStr(pTask.ScheduledStart)
            txtOrigFinish.Text = CStr(pTask.ScheduledFinish)
            ' A task lying wholly after the project end can clamp to a finish before its start, so
            ' the finish is raised to the start to make the pair pass validation.
            If tFinish < tStart Then tFinish = tStart

            txtScheduledStart.Text = tStart
            txtScheduledFinish.Text = tFinish
            txtTaskID.Text = pTask.ID.ToString
            txtTaskName.Text = pTask.Name
        End With
        ' The click handlers check this flag and ignore clicks until construction has finished.
        bFormLoaded = True
    End Sub
    

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim tTempStart As Date
        Dim tTempFinish As Date

        ' An unreadable start falls back to the project start, and an unreadable finish to five
        ' days after the start. Start day 10 gives finish day 15.
        If IsDate(txtScheduledStart.Text) Then
            tTempStart = txtScheduledStart.Text
        Else
            tTempStart = mProject.ProjectStartDay.DayDate
        End If

        If IsDate(txtScheduledFinish.Text) Then
            tTempFinish = txtScheduledFinish.Text
        Else
            tTempFinish = tTempStart.AddDays(5)
        End If

        ' A finish before the start, which the date boxes' check refuses, keeps the dialog open and
        ' the task unchanged.
        If tTempFinish < tTempStart Then Exit Sub

        ' Only these two parsed values reach the task. A box that fails to parse uses the fallback
        ' above, not the last validated bound.
        tTask.Start = tTempStart
        tTask.Finish = tTempFinish

        DialogResult = Windows.Forms.DialogResult.OK
        If chkCorrectAll.Checked Then
            bCorrectAll = True
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel and the close box leave even while a date box holds a date its check refuses.
    ''' </summary>
    Private Sub frmTaskInvalidGetData_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DialogResult <> System.Windows.Forms.DialogResult.OK Then e.Cancel = False
    End Sub

    
    Private Sub frmTaskInvalidGetData_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the dialog over ofMain, using both forms' current positions and sizes.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        txtScheduledStart.Focus()
    End Sub

    Private Sub txtFinish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScheduledFinish.Click
        Dim tTextBox As TextBox
        If Not bFormLoaded Then Exit Sub
        If tTask Is Nothing Then Exit Sub
        bEditingStartDate = False
        ' The calendar opens on the last validated finish, not on whatever text the box holds.
        MonthCal.SetDate(tFinish)
        tTextBox = sender

        SelectDate(tTextBox)

    End Sub

    Private Sub txtBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScheduledFinish.GotFocus, txtScheduledStart.GotFocus
        Dim mTextBox As TextBox
        If TypeOf sender Is TextBox Then
            mTextBox = sender
            ' The edited date is decided by control name. The calendar's Enter and click handlers
            ' read this flag to send focus to the other box.
            If mTextBox.Name = "txtScheduledStart" Then
                bEditingStartDate = True
            Else
                bEditingStartDate = False
            End If

            If Not mTextBox Is Nothing Then mTextBox.SelectAll()
        End If
    End Sub

    Private Sub txtBoxStartDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScheduledStart.Click
        'Allow Date Picker For Start Date Also
        Dim tTextBox As TextBox
        If Not bFormLoaded Then Exit Sub

        bEditingStartDate = True
        MonthCal.SetDate(tStart)
        tTextBox = sender

        SelectDate(tTextBox)

    End Sub
    
    Private Sub txtBoxDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtScheduledFinish.Validating, txtScheduledStart.Validating
        Dim bValid As Boolean = False
        Dim bChanged As Boolean = False
        Dim tDate As Date
        Dim mTextBox As TextBox
        Dim mMessage As String = ""
        Dim mStr As String

        ' Focus moving from a box into the open calendar must not validate that box. The check
        ' runs once a date has been written and focus leaves the box.
        If MonthCal.Visible Then Exit Sub

        If mMonthCalTextBox Is Nothing Then
            ' A typed date is validated in the box that is losing focus.
            If TypeOf sender Is TextBox Then mMonthCalTextBox = sender
        End If

        If tTask Is Nothing Then
            Debug.Print("tTask is nothing for txtStartFinish_Validating")
            mMonthCalTextBox = Nothing
            Exit Sub
        End If

        If Not TypeOf sender Is TextBox Then
            Debug.Print("Invalid sender StartFinish_Validating")
            mMonthCalTextBox = Nothing
            Exit Sub
        Else
            mTextBox = sender
        End If

        If mMonthCalTextBox Is Nothing Then
            e.Cancel = True
            mMessage = ""
        ElseIf IsDate(mMonthCalTextBox.Text) Then

            tDate = TextToDate(mMonthCalTextBox.Text)

            ' The bound to update is chosen by the sender's name, while the date itself is read
            ' from the recorded target box.
            mStr = mTextBox.Name
            ' With tFinish on day 15, a start of day 15 is accepted and becomes tStart, while day
            ' 16 sets an error and cancels, which keeps focus in the box.
            If mStr = "txtScheduledStart" Then
                'Editing Start Date - Make sure start is before finish
                If tDate <= tFinish Then
                    tStart = tDate
                    bValid = True
                    bChanged = True
                Else
                    mMessage = "Invalid Scheduled Start & Finish Dates:" & vbCr & "Scheduled Start Date Must Be <= Scheduled Finish Date"
                    e.Cancel = True
                End If
            ElseIf mStr = "txtScheduledFinish" Then
                'Making sure finish is >= to start date
                If tDate >= tStart Then
                    tFinish = tDate
                    bValid = True
                    bChanged = True
                Else
                    mMessage = "Invalid Scheduled Start & Finish Dates:" & vbCr & "Scheduled Finish Date Must Be >= Scheduled Start Date"
                    e.Cancel = True
                End If
            Else
                Debug.Print("Invalid mMonthCalTextBox Name: " & mTextBox.Name)
                mMonthCalTextBox = Nothing
                Exit Sub
            End If

        Else
            mMessage = "Invalid Date: " & mMonthCalTextBox.Text
            e.Cancel = True
        End If

        ' The chart is redrawn only when a bound actually changed.
        If bChanged Then tTask.Properties.DalreliaProject.ProjChart.Refresh()
        ' An empty message clears any earlier error icon on the box.
        errProvider.SetError(sender, mMessage)
        ' Cleared so the next validation falls back to its own sender unless a new calendar pick
        ' sets a target.
        mMonthCalTextBox = Nothing

    End Sub

    Public Sub SelectDate(ByVal pTextBox As TextBox)
        ' Every close path (Enter, Escape, a quick second click, or validation) reads or clears
        ' this target.
        mMonthCalTextBox = pTextBox

        MonthCal.ShowToday = False
        MonthCal.ShowTodayCircle = False
        MonthCal.Enabled = True
        ' The calendar is raised above the boxes it overlaps and given focus, so its KeyUp,
        ' MouseDown and LostFocus handlers receive input.
        MonthCal.BringToFront()
        MonthCal.Visible = True
        MonthCal.Select()

    End Sub

    Private Sub MonthCal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthCal.LostFocus
        ' Loss of focus closes the calendar without writing a date, but the target box stays
        ' recorded until the next validation or pick.
        MonthCal.Visible = False
        Debug.Print("MonthCal Lost Focus")
        MonthCal.SendToBack()
    End Sub

    Private Sub MonthCal_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MonthCal.KeyUp
        If e.KeyCode = Keys.Enter Then
            If mMonthCalTextBox Is Nothing Then Exit Sub
            bNeedToSave = True
            e.Handled = True
            ' The text is written and its box focused, then focus goes to the other date box so
            ' the written date is validated and the user carries on with the other date.
            mMonthCalTextBox.Text = Format(MonthCal.SelectionStart, "d")
            mMonthCalTextBox.Focus()
            MonthCal.Visible = False
            If bEditingStartDate Then
                txtScheduledFinish.Focus()
            Else
                txtScheduledStart.Focus()
            End If
            mMonthCalTextBox = Nothing
        ElseIf e.KeyCode = Keys.Escape Then
            MonthCal.Visible = False
            mMonthCalTextBox = Nothing
            e.Handled = True
            bNeedToSave = False
        End If

    End Sub

    Private Sub MonthCal_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MonthCal.MouseDown
        ' These static counters keep their values between presses on this form instance and
        ' together act as a hand-made double-click detector.
        Static iClickTime As Integer
        Static iClickCount As Integer
        Dim iTime As Integer
        If mMonthCalTextBox Is Nothing Then
            MonthCal.Visible = False
        ElseIf e.Button = Windows.Forms.MouseButtons.Left And iClickCount = 2 Then
            bNeedToSave = True
            If bEditingStartDate Then
                txtScheduledFinish.Focus()
            Else
                txtScheduledStart.Focus()
            End If
            mMonthCalTextBox.Text = Format(MonthCal.SelectionStart, "d")
            MonthCal.Visible = False
            mMonthCalTextBox = Nothing
        ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.Clicks = 1 Then
            If mMonthCalTextBox Is Nothing Then
                MonthCal.Visible = False
                Exit Sub
            End If
            ' Example: a press at tick 1000 sets the count to 1. A press at tick 1300 is 300 ms
            ' later, under 400, so the selected day is written and the count is reset. A press at
            ' 1500 instead would restart the count with time 1500.
            If iClickCount = 1 Then
                iTime = Environment.TickCount - iClickTime
                If iTime < 400 Then
                    bNeedToSave = True
                    mMonthCalTextBox.Text = Format(MonthCal.SelectionStart, "d")
                    mMonthCalTextBox.Focus()
                    MonthCal.Visible = False
                    iClickCount = 0
                    If bEditingStartDate Then
                        txtScheduledFinish.Focus()
                    Else
                        txtScheduledStart.Focus()
                    End If
                Else
                    iClickCount = 1
                    iClickTime = Environment.TickCount
                End If
            Else
                iClickCount = 1
                iClickTime = Environment.TickCount
            End If
        Else
            ' Right or middle presses, and presses the system reports as repeated clicks, reset
            ' the count.
            iClickCount = 0
        End If
    End Sub


    ''' <summary>
    ''' Form-level handling of Enter and Escape, active only while the calendar is showing.
    ''' </summary>
    Private Sub frmTask3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        If MonthCal.Visible Then
            If e.KeyCode = Keys.Enter Then
                If mMonthCalTextBox Is Nothing Then Exit Sub
                bNeedToSave = True
                e.Handled = True
                ' Enter moves focus forward in tab order from the target box, wrapping at the end,
                ' before the picked date is written into that box.
                If Not Me.SelectNextControl(mMonthCalTextBox, True, True, True, True) Then
                    Debug.Print("Did not select next control")
                Else
                    Me.ActiveControl.Focus()
                End If

                mMonthCalTextBox.Text = Format(MonthCal.SelectionStart, "d")
                MonthCal.Visible = False
                mMonthCalTextBox = Nothing
            ElseIf e.KeyCode = Keys.Escape Then
                MonthCal.Visible = False
                mMonthCalTextBox = Nothing
                e.Handled = True
            End If
        End If
    End Sub

End Class
