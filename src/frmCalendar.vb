''' <summary>
''' Edits the calendars of a project span one at a time: the month control shows the chosen
''' calendar, and the form changes its weekday and holiday defaults, single-day overrides, span
''' dates, holidays and name, and can add or delete calendars. Each edit writes into the shared
''' cProjectSpan or cCalendar, rebuilds the span's day data with InitializeCalendarDays or
''' UpdateCalendarDays, and then refreshes the controls through LoadCalInfo. LoadCalInfo clears
''' bFormLoaded while it fills the controls, so the combo and default-workday handlers that its
''' writes trigger return early. mCalTimeWorking holds the working time seen at the last load. When
''' the calendar's current total differs from it, the public mCalTimeWorkingUpdated flag is raised
''' for the owner to read.
''' </summary>
Public Class frmCalendar
    ''' <summary>
    ''' Stays Nothing when the form is built through the date-range constructor; the title, the
    ''' radio buttons in LoadCalInfo and the delete-button state test for that case.
    ''' </summary>
    Private mProject As cDalreliaProject
    Private mCalSpan As cProjectSpan
    ''' <summary>
    ''' Zero-based position of the shown calendar; its ID in the span's collection is this value
    ''' plus one, so index 0 pairs with Calendars(1), the calendar that cannot be deleted.
    ''' </summary>
    Private mCalZID As Integer
    Private mCalendar As cCalendar
    Private mStartDate As Date
    Private mDisplayDate As Date
    Private mEndDate As Date
    Private bFormLoaded As Boolean
    ''' <summary>
    ''' Only ever set to True by this form and never cleared, so after the dialog closes it tells
    ''' whether any edit during the session may have changed working time.
    ''' </summary>
    Public mCalTimeWorkingUpdated As Boolean = False
    ''' <summary>
    ''' Baseline taken at the end of every LoadCalInfo; compared with mCalendar.TimeWorking before
    ''' each reload.
    ''' </summary>
    Private mCalTimeWorking As TimeSpan

    ''' <summary>
    ''' Snapshot made by CaptureScreen and drawn by the PrintPage handler; each capture disposes the
    ''' previous bitmap before replacing it.
    ''' </summary>
    Private memoryImage As Bitmap

    ''' <summary>
    ''' Opens on calendar index 0 over the span's own start and end dates; the month control is
    ''' bound to that index before its dates are set.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pCal As cProjectSpan)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mProject = pProject
        mCalSpan = pCal
        mCalZID = 0
        mCalendar = mCalSpan.Calendars(mCalZID + 1)
        mStartDate = mCalSpan.SpanStart
        mDisplayDate = mStartDate
        mEndDate = mCalSpan.SpanEnd
        mycalMonth.ParentCalForm = Me
        mycalMonth.ProjectSpan(0, mCalSpan)
        mycalMonth.StartDate = mStartDate
        mycalMonth.EndDate = mEndDate
        mycalMonth.ParentCalForm = Me
        ' With multiple calendars turned off, both the New and Time Blocks buttons are hidden; the
        ' next assignment sets cmdNew from the same flag, so both branches end with the same
        ' cmdNew state.
        If sFeatureMultipleCalendars Then
            cmdNew.Visible = True
        Else
            btnTimeBlocks.Visible = False
            cmdNew.Visible = False
        End If
        cmdNew.Visible = sFeatureMultipleCalendars
    End Sub


    ''' <summary>
    ''' Takes an explicit date range instead of the span's own and no project, so mProject stays
    ''' Nothing; the New button is shown whatever the feature flag says.
    ''' </summary>
    Public Sub New(ByVal pCal As cProjectSpan, ByVal pStartDate As Date, ByVal pEndDate As Date)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        mCalSpan = pCal
        mCalZID = 0
        mCalendar = mCalSpan.Calendars(mCalZID + 1)
        mStartDate = pStartDate
        mDisplayDate = mStartDate
        mEndDate = pEndDate
        mycalMonth.ParentCalForm = Me
        mycalMonth.ProjectSpan(0, mCalSpan)
        mycalMonth.StartDate = mStartDate
        mycalMonth.ParentCalForm = Me
        cmdNew.Visible = True
    End Sub
    ''' <summary>
    ''' Dialog settings are saved whatever way the form closes, not only through OK.
    ''' </summary>
    Private Sub frmCalendar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)

    End Sub
    Private Sub frmCalendar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Centres the form on the main window, e.g. main Top 100 and Height 800 with this form 400
        ' high gives Top = 100 + 400 - 200 = 300.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        ' The "P:<project ID>-" prefix appears only when a project is attached, e.g. "P:7-Edit
        ' Calendar"; otherwise the title is just "Edit Calendar".
        Me.Text = If(mProject Is Nothing, "", "P:" & mProject.ID.ToString & "-") & "Edit Calendar"
        LoadDialogSettingsFromFile(Me, True, True, True)
        mycalMonth.FormLoaded = True
        LoadCalInfo()


    End Sub
    ''' <summary>
    ''' Refreshes every control from mCalendar and mCalSpan and ends by taking a new mCalTimeWorking
    ''' baseline, so any caller must compare working time before calling it. bFormLoaded stays False
    ''' for the whole fill, so the combo and default-workday handlers raised by these writes do
    ''' nothing. When no calendar is set it returns before touching anything, and bFormLoaded keeps
    ''' its previous value.
    ''' </summary>
    Public Sub LoadCalInfo()
        '****************************************************************
        'BUGFIX 2.2.15.02
        'DESCRIPTION: Compare to a Nothing Object
        'CAUSE: Not checking against a nothing object
        '       calendar object may have been deleted
        'SOLUTION: Add Check
        '****************************************************************
        If mCalendar Is Nothing Then Exit Sub
        'End BUG FIX

        bFormLoaded = False
        txtCalendarName.Text = mCalendar.Name

        ' Rebuilding the combo sets SelectedIndex to mCalZID; the resulting SelectedIndexChanged
        ' is ignored because bFormLoaded is already False.
        LoadCalIDs()

        txtSpanStart.Text = mCalSpan.SpanStart.ToString("MM/dd/yyyy")
        txtSpanEnd.Text = mCalSpan.SpanEnd.ToString("MM/dd/yyyy")
        ' TotalHours prints as a decimal, e.g. 7 hours 30 minutes shows as "7.5".
        txtWorkHours.Text = mCalendar.TimeWorking.TotalHours.ToString
        txtWorkDays.Text = mCalendar.TotalWorkDays.ToString
        txtSpanDays.Text = mCalSpan.TotalSpanDays

        txtCalGUID.Text = mCalendar.globalID

        LoadNoWorkDays()
        ' Index 0 is the first calendar of the span, and its name cannot be edited here.
        If mCalZID = 0 Then
            txtCalendarName.Enabled = False
        Else
            txtCalendarName.Enabled = True
        End If
        ' The duration/span radio pair is set only from a project; with no project both keep their
        ' designer state.
        If Not (mProject Is Nothing) Then
            If mProject.mCalendarUpdateMaintainDuration Then
                rbnCalendarEditMaintainTaskDuration.Checked = True
            Else
                rbnCalendarEditMaintainTaskSpan.Checked = True
            End If
        End If

        mCalTimeWorking = mCalendar.TimeWorking
        '****************************************************************
        'BUGFIX 2.1.10.12
        'DESCRIPTION: Organizing Calendars
        'CAUSE: N/A
        'SOLUTION: Provide a button to select calendar to be tied defaulted to chart
        '          Provide a listbox that show calendars assigned to selected tasks
        '          provide a combo box the user can select calendars to assign to specific activities
        '****************************************************************
        If mCalendar.ID = 1 Then
            btnDelete.Enabled = False
            btnDelete.BackColor = Color.Gray
            lblActiveCal.Text = "DEFAULT CAL"
            lblActiveCal.Visible = True
        Else
            lblActiveCal.Text = "ACTIVE CAL"
            If Not (mProject Is Nothing) Then
                If mCalZID = mProject.DisplayedCalendarZID Then
                    btnDelete.Enabled = False
                    btnDelete.BackColor = Color.Gray
                    lblActiveCal.Visible = True
                Else
                    btnDelete.Enabled = True
                    btnDelete.BackColor = Color.Red
                    lblActiveCal.Visible = False
                End If
            Else
                lblActiveCal.Visible = False
                btnDelete.Enabled = True
                btnDelete.BackColor = Color.Red
            End If
            '****************************************************************
            'END BUGFIX 2.1.10.12
            '****************************************************************
        End If
        bFormLoaded = True

    End Sub
    ''' <summary>
    ''' The boxes show work days, the inverse of each entry's NoWork flag: a day stored with NoWork
    ''' = True appears unchecked. The "Holidays" entry is inverted the same way as the seven
    ''' weekdays.
    ''' </summary>
    Private Sub LoadNoWorkDays()
        '****************************************************************
        ' Purpose:  Change NoWork to WorkDay
        '
        ' Inputs:   none
        '
        ' Outputs:  Boolean properties relating to work days in project span
        '
        ' Dependencies: none
        '       
        ' Revision History:
        '   Date:       Reason for Change
        '   2/21/08     Initial Code
        '
        ' Assumptions: Assume a WorkDay is NOT a NoWorkDay, And holiday is a nWD
        '
        '*****************************************************************
        'BUGFIX: 2.1.12
        'Change NoWork to WorkDay on Calendar Form
        '4.19.09

        Dim nwds As colNoWorkDays
        nwds = mCalendar.NoWorkDays

        chkDefaultWorkdayMonday.Checked = Not nwds("Monday").NoWork
        chkDefaultWorkdayTuesday.Checked = Not nwds("Tuesday").NoWork
        chkDefaultWorkdayWednesday.Checked = Not nwds("Wednesday").NoWork
        chkDefaultWorkdayThursday.Checked = Not nwds("Thursday").NoWork
        chkDefaultWorkdayFriday.Checked = Not nwds("Friday").NoWork
        chkDefaultWorkdaySaturday.Checked = Not nwds("Saturday").NoWork
        chkDefaultWorkdaySunday.Checked = Not nwds("Sunday").NoWork
        chkDefaultWorkdayHolidays.Checked = Not nwds("Holidays").NoWork
        mCalendar.SetWorkDaysPerWeek()
        nwds = Nothing

    End Sub
    ''' <summary>
    ''' The items are the cCalendar objects themselves, so SelectedItem hands back the calendar
    ''' directly. mCalZID must be a valid position in CalendarList, because it is assigned straight
    ''' to SelectedIndex.
    ''' </summary>
    Private Sub LoadCalIDs()
        'load combobox with Calendar IDs from colCalendars
        Dim objCal As cCalendar
        Dim lCals As colCalendars
        lCals = mCalSpan.Calendars
        cboCalendarID.Items.Clear()
        For Each objCal In lCals.CalendarList
            cboCalendarID.Items.Add(objCal)
        Next

        cboCalendarID.SelectedIndex = mCalZID

    End Sub
    ''' <summary>
    ''' Does the same checkbox fill as LoadNoWorkDays, but returns first when no span is attached.
    ''' </summary>
    Private Sub SetDefaultWorkdays()
        If mCalSpan Is Nothing Then
            Exit Sub
        End If
        '****************************************************************
        'BUGFIX 2.1.07
        'DESCRIPTION: Only Default Calendar Default Workday can be set
        'CAUSE: COPY/Paste Code left zcalzid =0
        'SOLUTION: Allow all calendar workdays to be set
        '****************************************************************
        Dim nwds As colNoWorkDays
        nwds = mCalendar.NoWorkDays

        chkDefaultWorkdayMonday.Checked = Not nwds("Monday").NoWork
        chkDefaultWorkdayTuesday.Checked = Not nwds("Tuesday").NoWork
        chkDefaultWorkdayWednesday.Checked = Not nwds("Wednesday").NoWork
        chkDefaultWorkdayThursday.Checked = Not nwds("Thursday").NoWork
        chkDefaultWorkdayFriday.Checked = Not nwds("Friday").NoWork
        chkDefaultWorkdaySaturday.Checked = Not nwds("Saturday").NoWork
        chkDefaultWorkdaySunday.Checked = Not nwds("Sunday").NoWork
        chkDefaultWorkdayHolidays.Checked = Not nwds("Holidays").NoWork
        mCalendar.SetWorkDaysPerWeek()
        nwds = Nothing

    End Sub
    ''' <summary>
    ''' Reverse of LoadNoWorkDays: each unchecked box sets NoWork = True on its entry, written
    ''' straight into the calendar's collection. Then the per-week count is refreshed and both the
    ''' month control and the form repaint. The span's day data is not rebuilt here; both callers
    ''' rebuild it right after.
    ''' </summary>
    Private Sub SaveDefaultWorkdays()

        Dim nwds As colNoWorkDays

        'SAVE DEFAULT WORK AND NO WORK DAYS
        If mCalSpan Is Nothing Then
            Exit Sub
        End If
        '****************************************************************
        'BUGFIX 2.1.07
        'DESCRIPTION: Only Default Calendar Default Workday can be set
        'CAUSE: COPY/Paste Code left zcalzid =0
        'SOLUTION: Allow all calendar workdays to be set
        '****************************************************************

        nwds = mCalendar.NoWorkDays

        nwds("Monday").NoWork = Not chkDefaultWorkdayMonday.Checked
        nwds("Tuesday").NoWork = Not chkDefaultWorkdayTuesday.Checked
        nwds("Wednesday").NoWork = Not chkDefaultWorkdayWednesday.Checked
        nwds("Thursday").NoWork = Not chkDefaultWorkdayThursday.Checked
        nwds("Friday").NoWork = Not chkDefaultWorkdayFriday.Checked
        nwds("Saturday").NoWork = Not chkDefaultWorkdaySaturday.Checked
        nwds("Sunday").NoWork = Not chkDefaultWorkdaySunday.Checked
        nwds("Holidays").NoWork = Not chkDefaultWorkdayHolidays.Checked

        nwds = Nothing


        mCalendar.SetWorkDaysPerWeek()
        mycalMonth.Invalidate()
        Me.Invalidate()

    End Sub
    ''' <summary>
    ''' Steps from the month control's own DisplayDate and copies the result back into mDisplayDate,
    ''' so the two stay in step. AddMonths clamps the day, e.g. the 31st of January plus one month
    ''' lands on the last day of February.
    ''' </summary>
    Private Sub cmdNextMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNextMonth.Click
        mDisplayDate = mycalMonth.DisplayDate.AddMonths(1)
        mycalMonth.DisplayDate = mDisplayDate
        mycalMonth.Invalidate()
        Me.Invalidate()

    End Sub

    Private Sub cmdPrevMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevMonth.Click
        mDisplayDate = mycalMonth.DisplayDate.AddMonths(-1)
        mycalMonth.DisplayDate = mDisplayDate
        mycalMonth.Invalidate()
        Me.Invalidate()

    End Sub

    ''' <summary>
    ''' Same pattern as the month buttons, by years; AddYears from 29 February gives 28 February in
    ''' a non-leap year.
    ''' </summary>
    Private Sub cmdNextYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mDisplayDate = mycalMonth.DisplayDate.AddYears(1)
        mycalMonth.DisplayDate = mDisplayDate
        mycalMonth.Invalidate()
        Me.Invalidate()

    End Sub

    Private Sub cmdPrevYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mDisplayDate = mycalMonth.DisplayDate.AddYears(-1)
        mycalMonth.DisplayDate = mDisplayDate
        mycalMonth.Invalidate()
        Me.Invalidate()

    End Sub


    ''' <summary>
    ''' Keeps the year spinner and month name in step with mDisplayDate. Setting nudYear.Value to a
    ''' different year raises ValueChanged, which moves the month control by that difference.
    ''' </summary>
    Private Sub frmCalendar_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If Not bFormLoaded Then Exit Sub

        nudYear.Value = mDisplayDate.Year
        txtMonth.Text = MonthName(mDisplayDate.Month, False)

    End Sub


    ''' <summary>
    ''' Moves by the gap between the spinner and the shown year, e.g. shown year Y with the spinner
    ''' at Y+2 adds two years. The Decimal gap is converted to Integer for AddYears.
    ''' </summary>
    Private Sub nudYear_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudYear.ValueChanged
        mDisplayDate = mycalMonth.DisplayDate.AddYears(CInt(nudYear.Value - mycalMonth.DisplayDate.Year))
        mycalMonth.DisplayDate = mDisplayDate
        mycalMonth.Invalidate()
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' cProcessSpan asks for new start and stop dates, seeded with the current ones. If the user
    ''' accepts, the span bounds change, days are rebuilt and the form reloads. A project start
    ''' before the new span start, or a project end after the new span end, is moved to the span's
    ''' first or last day. Then the chart's calendar and chart pictures are redrawn. If the user
    ''' cancels, nothing changes except the cursor reset.
    ''' </summary>
    Private Sub cmdSetSpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetSpan.Click
        Me.Cursor = Cursors.WaitCursor
        Dim frmZ As New cProcessSpan(mStartDate, mEndDate)
        frmZ.GetSpan()

        If frmZ.SelectionOK Then
            mStartDate = frmZ.StartDate
            mDisplayDate = mStartDate
            mEndDate = frmZ.StopDate
            mCalSpan.SpanStart = mStartDate
            mCalSpan.SpanEnd = mEndDate
            mCalSpan.InitializeCalendarDays(mProject)

            ' Compared before LoadCalInfo, which overwrites the baseline.
            If mCalendar.TimeWorking <> mCalTimeWorking Then mCalTimeWorkingUpdated = True
            LoadCalInfo()
            mycalMonth.StartDate = mStartDate
            mycalMonth.EndDate = mEndDate
            mycalMonth.Invalidate()
            Me.Invalidate()
            If mProject.ProjectStartDay.DayDate < mCalSpan.SpanStart Then
                mProject.ProjectStartDay = mCalSpan.FirstDay
            End If

            If mProject.ProjectEndDay.DayDate > mCalSpan.SpanEnd Then
                mProject.ProjectEndDay = mCalSpan.Lastday
            End If

            mProject.ProjChart.pbxCalendarRefresh()

            mProject.ProjChart.pbxChartRefresh()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The holiday dialog edits mCalendar.Holidays in place. On OK, the holidays are reset with -1
    ''' (ApplySettings passes mCalZID instead) and Update_Calendar rebuilds and reloads. Task spans
    ''' are recomputed and redrawn only when the project has a chart. The dialog is disposed
    ''' whatever the result.
    ''' </summary>
    Private Sub cmdHolidays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHolidays.Click
        Dim frmZ As frmHolidays
        Dim dlgResult As DialogResult

        frmZ = New frmHolidays(mProject, mCalendar.Holidays, mCalSpan, mCalZID)
        dlgResult = frmZ.ShowDialog

        If dlgResult = DialogResult.OK Then


            'Propagate holiday changes back to calendar database
            mCalSpan.ResetCalendarHolidays(-1)
            Update_Calendar()
            If Not mProject.ProjChart Is Nothing Then
                mProject.Tasks.UpdateTaskSpans()
                mProject.ProjChart.pbxCalendarRefresh()
                mProject.ProjChart.pbxChartRefresh()
            End If
        End If

        frmZ.Dispose()
        frmZ = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the whole span's day data, then moves the view to the day selected in the month
    ''' control, or only shows the control when no day is selected. After the working-time check it
    ''' reloads the form.
    ''' </summary>
    Public Sub Update_Calendar()
        mCalSpan.InitializeCalendarDays(mProject)

        Dim objcal As cCalendarDay
        objcal = mycalMonth.Selected
        If objcal Is Nothing Then
            mycalMonth.Show()
        Else
            mDisplayDate = objcal.DayDate
            mycalMonth.DisplayDate = mDisplayDate
            mycalMonth.Invalidate()
            Me.Invalidate()
        End If
        ' Checked before LoadCalInfo resets the baseline, so holiday edits count as work time changes.
        If mCalendar.TimeWorking <> mCalTimeWorking Then mCalTimeWorkingUpdated = True
        LoadCalInfo()
    End Sub
    ''' <summary>
    ''' A right-click inside the 10 by 10 pixel top-left corner of the form or the span frame
    ''' captures the form and prints it. The coordinates are relative to whichever of the two
    ''' received the click.
    ''' </summary>
    Private Sub ScreenCapture_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, fraCalendarSpan.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then


            If e.X < 10 And e.Y < 10 Then


                CaptureScreen()


                prtScreen.Print()


            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the screen area under the form, from its Location over its full Size, title bar and
    ''' border included, into memoryImage. Because the copy is taken from the screen, any window
    ''' lying over the form appears in the image too.
    ''' </summary>
    Private Sub CaptureScreen()


        Dim myGraphics As Graphics = Me.CreateGraphics()


        Dim s As Size = Me.Size

        If Me.memoryImage IsNot Nothing Then Me.memoryImage.Dispose()
        Me.memoryImage = New Bitmap(s.Width, s.Height, myGraphics)


        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)


        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()
        myGraphics.Dispose()


    End Sub


    ''' <summary>
    ''' Draws the capture unscaled at the page origin, so a form larger than the printable area is
    ''' cut off.
    ''' </summary>
    Private Sub printScreen(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prtScreen.PrintPage

        e.Graphics.DrawImage(memoryImage, 0, 0)


    End Sub


    ''' <summary>
    ''' Applies first so that the close, whose FormClosing handler saves dialog settings, happens
    ''' after the calendar is updated.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ApplySettings()
        Me.Close()


    End Sub

    ''' <summary>
    ''' Writes the name and weekday defaults into mCalendar, resets holidays for this calendar index
    ''' and then updates days across the whole span. Working time is compared before LoadCalInfo
    ''' resets the baseline. The per-day holiday and workday handlers also call this after every
    ''' toggle, so each single-day change runs this full update.
    ''' </summary>
    Private Sub ApplySettings()
        Dim objcal As cCalendarDay
        'SAVE DEFAULT WORK AND NO WORK DAYS
        mCalendar.Name = txtCalendarName.Text

        SaveDefaultWorkdays()

        Me.Cursor = Cursors.WaitCursor

        mCalSpan.ResetCalendarHolidays(mCalZID)
        mCalSpan.UpdateCalendarDays(mProject, Nothing, -1, -1)

        If mCalendar.TimeWorking <> mCalTimeWorking Then mCalTimeWorkingUpdated = True

        objcal = mycalMonth.Selected
        If objcal Is Nothing Then
            mycalMonth.Show()
        Else
            mDisplayDate = objcal.DayDate
            mycalMonth.DisplayDate = mDisplayDate
            mycalMonth.Invalidate()
            Me.Invalidate()
        End If
        LoadCalInfo()

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The new index is the current count, so with three calendars the new one gets index 3, ID 4
    ''' and the name "New Calendar 4". It starts from a clone of the span-level NoWorkDays, not the
    ''' shown calendar's set. mCalZID must change before LoadCalInfo, because LoadCalIDs selects
    ''' that index in the rebuilt combo. The month control is rebound, holidays and work days are
    ''' seeded and days rebuilt before mCalendar switches to the new calendar.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        'CREATE A NEW CALENDAR
        Dim newNoWorkDays As colNoWorkDays
        Dim strCalName As String
        Dim newCal As cCalendar


        mCalTimeWorkingUpdated = True
        newNoWorkDays = mCalSpan.NoWorkDays.Clone
        mCalZID = mCalSpan.Calendars.Count
        strCalName = "New Calendar " & CStr(mCalZID + 1)
        newCal = mCalSpan.AddCalendar(mCalZID + 1, strCalName, newNoWorkDays)  'ZCALZID STARTS WITH 0 (ALWAYS 1 LESS THAT CALID)
        mycalMonth.ProjectSpan(mCalZID, mCalSpan)
        mCalSpan.SetHolidaysForCalendar(newCal)
        mCalSpan.SetWorkDaysForCalendar(newCal)
        mCalSpan.InitializeCalendarDays(mProject)
        mCalendar = newCal
        LoadCalInfo()

    End Sub

    ''' <summary>
    ''' Ignored while LoadCalInfo is filling the combo. A negative index, meaning nothing is
    ''' selected, resets mCalZID to 0 without switching. The outgoing calendar's working time is
    ''' compared before the switch, and the new mCalZID comes from the calendar's own CalZIndex, not
    ''' from the list position.
    ''' </summary>
    Private Sub cboCalendarID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCalendarID.SelectedIndexChanged
        Dim iID As Integer
        Dim tmpCal As cCalendar

        If Not bFormLoaded Then Exit Sub
        iID = cboCalendarID.SelectedIndex

        mCalZID = iID
        If mCalZID < 0 Then
            mCalZID = 0
            Exit Sub
        End If

        If mCalendar.TimeWorking <> mCalTimeWorking Then mCalTimeWorkingUpdated = True

        tmpCal = DirectCast(cboCalendarID.SelectedItem, cCalendar)
        If Not tmpCal Is Nothing Then
            mCalendar = tmpCal
            mCalZID = tmpCal.CalZIndex
            txtCalendarName.Text = mCalendar.Name
        End If
        mycalMonth.ProjectSpan(tmpCal.CalZIndex, mCalSpan)
        mycalMonth.Invalidate()
        LoadCalInfo()
    End Sub

    ''' <summary>
    ''' Acts on the day the month control is showing (its DisplayDate) and is ignored while that
    ''' control is painting. Checking the box passes workday False and holiday True to
    ''' AddOrUpdateHoliday; unchecking passes workday True and holiday False. ApplySettings then
    ''' rebuilds. If the span returns no day for that date, only the repaint runs.
    ''' </summary>
    Private Sub chkHoliday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHoliday.CheckedChanged
        'Add or Remove days selected

        Dim tmpDay As Date
        Dim tmpCalDay As cCalendarDay
        Dim tmpHoliday As Boolean
        Dim obj As cCalendarDay

        If mycalMonth.bPainting Then Exit Sub
        tmpDay = mycalMonth.DisplayDate
        tmpCalDay = mCalSpan.Day(tmpDay)

        If Not tmpCalDay Is Nothing Then
            obj = tmpCalDay
            If chkHoliday.Checked Then
                tmpHoliday = False
            Else
                tmpHoliday = True
            End If

            mCalSpan.AddOrUpdateHoliday(mProject, mCalZID + 1, obj.DayDate, tmpHoliday, chkHoliday.Checked)
            ApplySettings()
            obj = Nothing
        End If

        mycalMonth.Refresh()
    End Sub

    ''' <summary>
    ''' Sets this calendar's Workday flag for the shown day, then stores an override worked out from
    ''' the new box state, the day's holiday flag and whether the date is a standard work day for
    ''' mCalendar. The holiday entry is then written with the box state and the existing holiday
    ''' flag, followed by ApplySettings. It is ignored while the month control paints.
    ''' </summary>
    Private Sub chkWorkDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWorkDay.CheckedChanged
        Dim xIsWorkDay As Boolean
        Dim tmpDay As Date
        Dim tmpCalDay As cCalendarDay
        Dim tmpHoliday As Boolean
        Dim obj As cCalendarDay

        If mycalMonth.bPainting Then Exit Sub
        tmpDay = mycalMonth.DisplayDate
        tmpCalDay = mCalSpan.Day(tmpDay)

        If Not tmpCalDay Is Nothing Then
            obj = tmpCalDay
            If chkWorkDay.Checked Then
                obj.Workday(mCalZID) = True
            Else
                obj.Workday(mCalZID) = False
            End If
            xIsWorkDay = mCalSpan.StandardWorkDay(tmpCalDay.DayDate, mCalendar)
            obj.WorkDayOverride(mCalZID) = mCalSpan.WorkDayOverride(chkWorkDay.Checked, obj.Holiday(mCalZID), xIsWorkDay)

            mCalSpan.AddOrUpdateHoliday(mProject, mCalZID + 1, obj.DayDate, chkWorkDay.Checked, obj.Holiday(mCalZID))
            ApplySettings()
            obj = Nothing
        End If

        mycalMonth.Refresh()
    End Sub

    ''' <summary>
    ''' Edits the span-wide WorkDayTimes, not one calendar; the dialog result is not checked and
    ''' nothing is reloaded afterwards.
    ''' </summary>
    Private Sub btnTimeBlocks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimeBlocks.Click
        '****************************************************************
        'BUGFIX 2.1.10.05
        'DESCRIPTION: Work Hours Change too quickly
        'DETECTION: Very short time span from day to day
        'CAUSE: Workday hours was the value to calculate MinDur
        'SOLUTION: replace workday hours change workhours / MinDurDivisor
        '****************************************************************
        Dim frmZ As New frmWorkTimeBlock2(mCalSpan.WorkDayTimes)
        frmZ.ShowDialog()
        frmZ.Dispose()
    End Sub

    ''' <summary>
    ''' Shared by all eight default-day boxes. It is skipped during LoadCalInfo, and the wait cursor
    ''' serves as a busy guard, so an event raised while one run is in progress is dropped. Each run
    ''' saves the boxes, flags the working time, rebuilds the span's days, reloads and repaints.
    ''' </summary>
    Private Sub chkDefaultWorkdayMonday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDefaultWorkdayMonday.CheckedChanged, chkDefaultWorkdayTuesday.CheckedChanged, chkDefaultWorkdayWednesday.CheckedChanged, chkDefaultWorkdayThursday.CheckedChanged, chkDefaultWorkdayFriday.CheckedChanged, chkDefaultWorkdaySaturday.CheckedChanged, chkDefaultWorkdaySunday.CheckedChanged, chkDefaultWorkdayHolidays.CheckedChanged
        If Not bFormLoaded Then Exit Sub

        If Me.Cursor = Cursors.WaitCursor Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        SaveDefaultWorkdays()
        mCalTimeWorkingUpdated = True
        mCalSpan.InitializeCalendarDays(mProject)
        LoadCalInfo()
        mycalMonth.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Leave and LostFocus both copy the text into the name, so when both fire the same value is
    ''' written twice.
    ''' </summary>
    Private Sub txtCalendarName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalendarName.Leave
        mCalendar.Name = txtCalendarName.Text
    End Sub

    Private Sub txtCalendarName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalendarName.LostFocus
        mCalendar.Name = txtCalendarName.Text

    End Sub

    ''' <summary>
    ''' Radio clicks write straight to the project setting; they do not wait for OK.
    ''' </summary>
    Private Sub rbnCalendarEditMaintainTaskDuration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnCalendarEditMaintainTaskDuration.Click
        mProject.mCalendarUpdateMaintainDuration = True

    End Sub

    Private Sub rbnCalendarEditMaintainTaskSpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnCalendarEditMaintainTaskSpan.Click
        mProject.mCalendarUpdateMaintainDuration = False

    End Sub

    ''' <summary>
    ''' After confirmation, deletion is refused when any task uses this calendar ID, with an
    ''' optional report listing those tasks, or when any class property is assigned to it. Otherwise
    ''' the calendar is removed through mProject.ProjSpan rather than mCalSpan, and the form
    ''' switches to the first remaining calendar. Any exception during removal or reload shows a
    ''' generic message and leaves mCalendar as it stood at the failure.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim response As MsgBoxResult
        Dim colTsks As colTasks
        Dim dsAct As dsActivityList
        Dim frmRpt As frmReportCalendarAssignments
        Dim colProps As colProperties
        'VERIFY THE OPERATION
        response = MsgBox("Delete Calendar " & CStr(mCalendar.ID) & "-" & mCalendar.Name & "?" & vbCrLf & "CAUTION: This process cannot be undone!", MsgBoxStyle.OkCancel + MsgBoxStyle.Question)
        If response = MsgBoxResult.Ok Then


            'Check if calendar is assigned to activities
            colTsks = mProject.Tasks.TasksAssignedToCalendarID(mCalendar.ID)
            If colTsks.Count > 0 Then
                response = MsgBox("Cannot Delete Calendar:" & vbCrLf & "  Activities are assigned to Calendar" & vbCrLf & "  Display Assignments?", MsgBoxStyle.YesNo + MsgBoxStyle.Information)
                If response = MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    dsAct = New dsActivityList(mProject, colTsks)
                    frmRpt = New frmReportCalendarAssignments(mProject, dsAct)
                    Me.Cursor = Cursors.Default
                    frmRpt.ShowDialog()
                    frmRpt.Dispose()
                End If
            Else
                'CHECK IF CALENDAR IS ASSIGNED TO AN ACTIVITY CLASS
                '****************************************************************
                'BUGFIX 2.1.10.12
                'DESCRIPTION: Organizing Calendars
                'CAUSE: N/A
                'SOLUTION: Provide a button to select calendar to be tied defaulted to chart
                '          Provide a listbox that show calendars assigned to selected tasks
                '          provide a combo box the user can select calendars to assign to specific activities
                '****************************************************************

                colProps = mProject.PropertiesCollection.ClassesAssignedToCalendarID(mCalendar.ID)
                If colProps.Count > 0 Then
                    response = MsgBox("Cannot Delete Calendar:" & vbCrLf & "  Classes are assigned to Calendar", MsgBoxStyle.Information)
                Else
                    Try
                        mProject.ProjSpan.Calendars.Remove(mCalendar)
                        mCalendar = mProject.ProjSpan.Calendars.FirstCalendar
                        mCalZID = mCalendar.CalZIndex
                        LoadCalInfo()
                    Catch ex As Exception
                        'FIXBUG 2.1.10.12 removing clindar from collection error
                        MsgBox("Error Deleting Calendar")
                    End Try

                End If

            End If

        End If
    End Sub
End Class
