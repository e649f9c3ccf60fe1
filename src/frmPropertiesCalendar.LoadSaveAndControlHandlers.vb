' Loads the calendar settings of a project into this dialog's controls and writes edits back. On
' Load the form centres itself, restores its dialog settings and calls LoadProperties, which fills
' the chart-wide calendar options and then calls LoadCalInfo for the selected calendar;
' LoadCalInfo in turn rebuilds the calendar combo through LoadCalIDs. While controls are being
' filled, bFormLoaded is False, so the handlers that test it ignore the programmatic changes. User
' edits set bNeedToSaveChanges and call SetButtonsEnabled. SaveProperties pushes everything out to
' mPropertiesCalendar, mProjectSpan, mProject, mCalendar and the user settings, finishing with
' SaveDefaultWorkdays.
Imports Microsoft.VisualBasic.PowerPacks
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Partial Public Class frmPropertiesCalendar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the dialog state out in a fixed order: text colours and fonts into
    ''' mPropertiesCalendar, then that object into the span's PropertiesCalendar, then hidden days
    ''' and height, row pens, text offsets, sequential numbering (also kept as user defaults) and
    ''' finally work days, after which bNeedToSaveChanges is cleared.
    ''' </summary>
    Private Sub SaveProperties()
        With mPropertiesCalendar
            ' Each colour is read from the BackColor of its swatch text box, which LoadProperties
            ' and txtColor_Click keep up to date.
            .CalendarTextDayFontColor = txtCalendarTextDayFontColor.BackColor
            .CalendarTextWeekFontColor = txtCalendarTextWeekFontColor.BackColor
            .CalendarTextMonthFontColor = txtCalendarTextMonthFontColor.BackColor
            .CalendarTextQuarterFontColor = txtCalendarTextQuarterFontColor.BackColor
            .CalendarTextYearFontColor = txtCalendarTextYearFontColor.BackColor
            ' Fonts come from the Tag of each font text box, because Tag holds the Font object
            ' chosen in txtChartFont_Click or loaded in LoadProperties; the Text shows only the
            ' name.
            .CalendarTextDayFont = txtChartCalendarTextDayFont.Tag
            .CalendarTextWeekFont = txtChartCalendarTextWeekFont.Tag
            .CalendarTextMonthFont = txtChartCalendarTextMonthFont.Tag
            .CalendarTextQuarterFont = txtChartCalendarTextQuarterFont.Tag
            .CalendarTextYearFont = txtChartCalendarTextYearFont.Tag
            .CalendarHideNoWorkDays = chkHideNoWorkDays.Checked
            ' tCalendarFill already carries its alpha as 255 minus the transparency, built by
            ' SetDisplayTransparency or pbxCalendarFill_Click.
            .CalendarFillColor = tCalendarFill
            .CalendarFillTransparency = tCalendarFillTransparency
        End With

        With mProjectSpan
            ' mPropertiesCalendar must be fully filled above before it is loaded into the span's
            ' own properties object.
            Call .PropertiesCalendar.LoadProperties(mPropertiesCalendar)
            .ChartHiddenDays.Sunday = chkHideSunday.Checked
            .ChartHiddenDays.Monday = chkHideMonday.Checked
            .ChartHiddenDays.Tuesday = chkHideTuesday.Checked
            .ChartHiddenDays.Wednesday = chkHideWednesday.Checked
            .ChartHiddenDays.Thursday = chkHideThursday.Checked
            .ChartHiddenDays.Friday = chkHideFriday.Checked
            .ChartHiddenDays.Saturday = chkHideSaturday.Checked
            .ChartHiddenDays.Holidays = chkHideHolidays.Checked

            .CalendarHeightInches = nudCalendarHeightInches.Value
        End With

        With mProject
            ' Row pens are updated only after the span's calendar properties have been reloaded on
            ' the line above.
            Call .ProjChart.UpdateRowPens()

            ' NumericUpDown values are Decimal and are converted on assignment to the project's
            ' offset fields.
            .mCalendarDayTextYOffset = nudCalDayYOffset.Value
            .mCalendarWeekTextYOffset = nudCalWeekYOffset.Value
            .mCalendarMonthTextYOffset = nudCalMonthYOffset.Value
            .mCalendarQuarterTextYOffset = nudCalQuarterYOffset.Value
            .mCalendarYearTextYOffset = nudCalYearYOffset.Value

        End With

        With mCalendar
            .CalendarSequential = chkUseSequentialNumbering.Checked
            .CalendarSeqDay = chkSeqDay.Checked
            ' Each sequential-numbering flag goes both to the calendar and to
            ' SettingsCalendar.Default, so the choice also becomes the remembered default; the
            ' single Save call below persists all of them.
            SettingsCalendar.Default.DisplaySeqDay = .CalendarSeqDay
            .CalendarSeqWeek = chkSeqWeek.Checked
            SettingsCalendar.Default.DisplaySeqWeek = .CalendarSeqWeek
            .CalendarSeqMonth = chkSeqMonth.Checked
            SettingsCalendar.Default.DisplaySeqMonth = .CalendarSeqMonth
            .CalendarSeqQtr = chkSeqQtr.Checked
            SettingsCalendar.Default.DisplaySeqQuarter = .CalendarSeqQtr
            .CalendarSeqYear = chkSeqYear.Checked
            SettingsCalendar.Default.DisplaySeqYear = .CalendarSeqYear
            ' Combo index 0..6 maps to weekday 1..7, so index 2 stores 3; no selection (-1) or any
            ' other index falls back to 1. LoadCalInfo reverses this by subtracting 1.
            If cboSeqCalFirstDayOfWeek.SelectedIndex >= 0 And cboSeqCalFirstDayOfWeek.SelectedIndex <= 6 Then
                .CalendarSeqFirstDayOfWeek = cboSeqCalFirstDayOfWeek.SelectedIndex + 1 'weekdays are 1 based, not 0 based
            Else
                .CalendarSeqFirstDayOfWeek = 1
            End If
            ' The stored setting receives the value after the fallback, never the raw combo index.
            SettingsCalendar.Default.CalendarSeqFirstDayOfWeek = .CalendarSeqFirstDayOfWeek
            SettingsCalendar.Default.Save()

        End With

        ' Work-day check boxes are written last, into the calendar found at mCalZID + 1.
        Call SaveDefaultWorkdays()
        bNeedToSaveChanges = False

    End Sub
    ''' <summary>
    ''' Every keystroke is swallowed, so the selection can only change by picking an existing entry.
    ''' </summary>
    Private Sub cboCalendarID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboCalendarID.KeyPress
        e.Handled = True

    End Sub
    ''' <summary>
    ''' Programmatic selections made by LoadCalIDs run while bFormLoaded is False and return at
    ''' once; a user selection makes the chosen calendar current and reloads the calendar section.
    ''' </summary>
    Private Sub cboCalendarID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCalendarID.SelectedIndexChanged
        If bFormLoaded = False Then
            Exit Sub
        Else
            With CType(sender, ComboBox)

                If .Items.Count > 0 Then
                    mCalZID = .SelectedIndex
                    ' SelectedIndex -1 means nothing is selected: the index is reset to 0 and
                    ' nothing is reloaded.
                    If mCalZID < 0 Then
                        mCalZID = 0
                        Exit Sub
                    End If
                Else
                    mCalZID = 0
                End If

                ' The items are cCalendar objects added by LoadCalIDs, so CalZIndex from the item
                ' replaces the raw list position.
                Dim oCal As cCalendar = CType(cboCalendarID.SelectedItem, cCalendar)
                If Not oCal Is Nothing Then
                    mCalendar = oCal
                    mCalZID = oCal.CalZIndex
                    txtCalendarName.Text = oCal.Name
                End If
            End With
            bNeedToSaveChanges = True
            Call SetButtonsEnabled()
            ' LoadCalInfo reselects mCalZID in the rebuilt combo, but it clears bFormLoaded first,
            ' so this handler does not run again.
            Call LoadCalInfo()

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the combo from CalendarList in list order and selects mCalZID; that must be -1 or
    ''' below the item count, or setting SelectedIndex throws. Callers clear bFormLoaded first so
    ''' the selection handler exits.
    ''' </summary>
    Private Sub LoadCalIDs()
        With mProjectSpan.Calendars
            cboCalendarID.Items.Clear()
            For Each oCal As cCalendar In .CalendarList
                cboCalendarID.Items.Add(oCal)

            Next
            cboCalendarID.SelectedIndex = mCalZID

        End With
    End Sub
    ''' <summary>
    ''' Fills the section for the current calendar: name, combo, span dates, GUID, work days,
    ''' displayed flag, delete button and numbering options. It always leaves bFormLoaded True,
    ''' whatever it was on entry.
    ''' </summary>
    Public Sub LoadCalInfo()
        If mCalendar Is Nothing Then Exit Sub
        With mCalendar

            bFormLoaded = False
            txtCalendarName.Text = .Name
            Call LoadCalIDs()
            ' Format "d" gives the current culture's short date, which the span buttons parse back
            ' with CDate.
            txtProjSpanStart.Text = Format(mProjectSpan.SpanStart, "d")
            txtProjSpanEnd.Text = Format(mProjectSpan.SpanEnd, "d")
            txtCalGUID.Text = .globalID
            Call LoadNoWorkDays()
            ' A calendar counts as displayed when its zero-based index equals the project's
            ' mDisplayedCalendarZID.
            If mCalZID = mProject.mDisplayedCalendarZID Then
                chkDisplayedCalendar.Checked = True
            Else
                chkDisplayedCalendar.Checked = False
            End If
            ' Calendar index 0 has its name locked. Its displayed box is disabled while checked,
            ' because unchecking any calendar falls back to index 0 anyway.
            If mCalZID = 0 Then
                txtCalendarName.Enabled = False
                If chkDisplayedCalendar.Checked = True Then
                    chkDisplayedCalendar.Enabled = False
                Else
                    chkDisplayedCalendar.Enabled = True
                End If
            Else
                chkDisplayedCalendar.Enabled = True
                txtCalendarName.Enabled = True
            End If

            ' The calendar with ID 1 cannot be deleted, so the button is disabled and greyed; any
            ' other ID gets a red, enabled button.
            If .ID = 1 Then
                btnDelete.Enabled = False
                btnDelete.BackColor = Color.Gray
            Else
                btnDelete.Enabled = True
                btnDelete.BackColor = Color.Red
            End If
            chkUseSequentialNumbering.Checked = .CalendarSequential
            chkSeqDay.Checked = .CalendarSeqDay
            chkSeqWeek.Checked = .CalendarSeqWeek
            chkSeqMonth.Checked = .CalendarSeqMonth
            chkSeqQtr.Checked = .CalendarSeqQtr
            chkSeqYear.Checked = .CalendarSeqYear
            ' Reverse of the mapping in SaveProperties: weekday 1 selects index 0, and weekday 7
            ' selects index 6.
            cboSeqCalFirstDayOfWeek.SelectedIndex = .CalendarSeqFirstDayOfWeek - 1

        End With
        bFormLoaded = True

    End Sub
    ''' <summary>
    ''' A checked box means a work day, the inverse of NoWork. Setting Checked fires the shared
    ''' CheckedChanged handler, which has no bFormLoaded guard and so marks changes pending.
    ''' </summary>
    Private Sub LoadNoWorkDays()
        With mCalendar.NoWorkDays
            chkDefaultWorkdayMonday.Checked = Not .Item("Monday").NoWork
            chkDefaultWorkdayTuesday.Checked = Not .Item("Tuesday").NoWork
            chkDefaultWorkdayWednesday.Checked = Not .Item("Wednesday").NoWork
            chkDefaultWorkdayThursday.Checked = Not .Item("Thursday").NoWork
            chkDefaultWorkdayFriday.Checked = Not .Item("Friday").NoWork
            chkDefaultWorkdaySaturday.Checked = Not .Item("Saturday").NoWork
            chkDefaultWorkdaySunday.Checked = Not .Item("Sunday").NoWork
            chkDefaultWorkdayHolidays.Checked = Not .Item("Holidays").NoWork

            Call mCalendar.SetWorkDaysPerWeek()

        End With
    End Sub
    ''' <summary>
    ''' Fills the chart-wide controls from the span's PropertiesCalendar, hidden days, height,
    ''' project offsets and edit modes, then the calendar section. With no span it returns early and
    ''' bFormLoaded stays False.
    ''' </summary>
    Private Sub LoadProperties()
        bFormLoaded = False
        If mProjectSpan Is Nothing Then Exit Sub
        With mProjectSpan.PropertiesCalendar
            txtChartCalendarTextDayFont.ForeColor = .CalendarTextDayFontColor
            ' Each colour swatch's Tag points to the matching font text box, so txtColor_Click can
            ' recolour that sample text.
            txtCalendarTextDayFontColor.Tag = txtChartCalendarTextDayFont
            txtCalendarTextDayFontColor.BackColor = .CalendarTextDayFontColor
            txtChartCalendarTextWeekFont.ForeColor = .CalendarTextWeekFontColor
            txtCalendarTextWeekFontColor.Tag = txtChartCalendarTextWeekFont
            txtCalendarTextWeekFontColor.BackColor = .CalendarTextWeekFontColor
            txtChartCalendarTextMonthFont.ForeColor = .CalendarTextMonthFontColor
            txtCalendarTextMonthFontColor.Tag = txtChartCalendarTextMonthFont
            txtCalendarTextMonthFontColor.BackColor = .CalendarTextMonthFontColor
            txtChartCalendarTextQuarterFont.ForeColor = .CalendarTextQuarterFontColor
            txtCalendarTextQuarterFontColor.Tag = txtChartCalendarTextQuarterFont
            txtCalendarTextQuarterFontColor.BackColor = .CalendarTextQuarterFontColor
            txtChartCalendarTextYearFont.ForeColor = .CalendarTextYearFontColor
            txtCalendarTextYearFontColor.Tag = txtChartCalendarTextYearFont
            txtCalendarTextYearFontColor.BackColor = .CalendarTextYearFontColor
            tCalendarFill = .CalendarFillColor
            tCalendarFillTransparency = .CalendarFillTransparency
            ' BackColor keeps the colour with its alpha; the Tag below gets an opaque RGB copy
            ' that pbxCalendarFill_Click hands to the colour dialog.
            pbxCalendarFill.BackColor = tCalendarFill
            'need a custom property to save the fill color
            pbxCalendarFill.Tag = Color.FromArgb(tCalendarFill.R, tCalendarFill.G, tCalendarFill.B)
            ' The track bar holds transparency from 0 to 255, and the label shows it as a
            ' percentage: 64 / 255 is about 0.251, shown as "25%".
            tbarCalendarFill.Value = tCalendarFillTransparency
            lblCalendarFill.Text = Format(tCalendarFillTransparency / 255, "##0%")
            txtChartCalendarTextDayFont.Font = .CalendarTextDayFont
            txtChartCalendarTextDayFont.Tag = .CalendarTextDayFont
            txtChartCalendarTextDayFont.Text = .CalendarTextDayFont.Name
            txtChartCalendarTextWeekFont.Font = .CalendarTextWeekFont
            txtChartCalendarTextWeekFont.Tag = .CalendarTextWeekFont
            txtChartCalendarTextWeekFont.Text = .CalendarTextWeekFont.Name
            txtChartCalendarTextMonthFont.Font = .CalendarTextMonthFont
            txtChartCalendarTextMonthFont.Tag = .CalendarTextMonthFont
            txtChartCalendarTextMonthFont.Text = .CalendarTextMonthFont.Name
            txtChartCalendarTextQuarterFont.Font = .CalendarTextQuarterFont
            txtChartCalendarTextQuarterFont.Tag = .CalendarTextQuarterFont
            txtChartCalendarTextQuarterFont.Text = .CalendarTextQuarterFont.Name
            txtChartCalendarTextYearFont.Font = .CalendarTextYearFont
            txtChartCalendarTextYearFont.Tag = .CalendarTextYearFont
            txtChartCalendarTextYearFont.Text = .CalendarTextYearFont.Name
            chkHideNoWorkDays.Checked = .CalendarHideNoWorkDays


        End With

        With mProjectSpan
            chkHideSunday.Checked = .ChartHiddenDays.Sunday
            chkHideMonday.Checked = .ChartHiddenDays.Monday
            chkHideTuesday.Checked = .ChartHiddenDays.Tuesday
            chkHideWednesday.Checked = .ChartHiddenDays.Wednesday
            chkHideThursday.Checked = .ChartHiddenDays.Thursday
            chkHideFriday.Checked = .ChartHiddenDays.Friday
            chkHideSaturday.Checked = .ChartHiddenDays.Saturday
            chkHideHolidays.Checked = .ChartHiddenDays.Holidays

            ' Stored values must lie within each control's Minimum..Maximum range, or setting
            ' Value throws.
            nudCalendarHeightInches.Value = mProjectSpan.CalendarHeightInches
        End With

        With mProject
            nudCalDayYOffset.Value = .mCalendarDayTextYOffset
            nudCalWeekYOffset.Value = .mCalendarWeekTextYOffset
            nudCalMonthYOffset.Value = .mCalendarMonthTextYOffset
            nudCalQuarterYOffset.Value = .mCalendarQuarterTextYOffset
            nudCalYearYOffset.Value = .mCalendarYearTextYOffset
            ' The radio buttons only display the choice. Their Click handlers write it back to the
            ' project immediately, not through SaveProperties.
            If .mCalendarUpdateMaintainDuration = True Then
                rbnCalendarEditMaintainTaskDuration.Checked = True
            Else
                rbnCalendarEditMaintainTaskSpan.Checked = True
            End If
            ' Setting Checked fires that box's handler, which writes the same value back to the
            ' project and to My.Settings.
            chkCalendarUpdateForActivitiesOnClassCalendarChange.Checked = .mCalendarClassChangeUpdateAllTasksInClass
        End With

        ' LoadCalInfo already sets bFormLoaded True on its own way out; the next line repeats this
        ' for the whole load.
        Call LoadCalInfo()
        bFormLoaded = True

    End Sub
    Private Sub cboCalendarID_Validating(sender As Object, e As CancelEventArgs) Handles cboCalendarID.Validating
        If bFormLoaded = False Then Exit Sub

    End Sub
    ''' <summary>
    ''' Pending changes are applied before the form closes; FormClosing then saves the dialog
    ''' settings.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Call ApplyChanges()
        Me.Close()

    End Sub
    ''' <summary>
    ''' Closing without applying leaves the values that handlers write straight to the model in
    ''' place: edit mode, displayed calendar, class-change option, calendar name and custom colours.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
    ''' <summary>
    ''' Same mapping as LoadNoWorkDays, but for the calendar found at mCalZID + 1 in the span
    ''' (mCalZID 0 reads Item(1)). It does nothing without a span or a found calendar.
    ''' </summary>
    Private Sub LoadDefaultWorkdays()
        If mProjectSpan Is Nothing Then Exit Sub
        Dim oCal As cCalendar = mProjectSpan.Calendars.Item(mCalZID + 1)
        If Not oCal Is Nothing Then
            With oCal.NoWorkDays
                chkDefaultWorkdayMonday.Checked = Not .Item("Monday").NoWork
                chkDefaultWorkdayTuesday.Checked = Not .Item("Tuesday").NoWork
                chkDefaultWorkdayWednesday.Checked = Not .Item("Wednesday").NoWork
                chkDefaultWorkdayThursday.Checked = Not .Item("Thursday").NoWork
                chkDefaultWorkdayFriday.Checked = Not .Item("Friday").NoWork
                chkDefaultWorkdaySaturday.Checked = Not .Item("Saturday").NoWork
                chkDefaultWorkdaySunday.Checked = Not .Item("Sunday").NoWork
                chkDefaultWorkdayHolidays.Checked = Not .Item("Holidays").NoWork
                Call .SetWorkDaysPerWeek()
            End With
        End If

    End Sub
    ''' <summary>
    ''' Writes the check boxes back as NoWork flags, the inverse of Checked, into the calendar at
    ''' mCalZID + 1. For the calendar with ID 1, the span's NoWorkDays is also assigned to
    ''' CalendarDefaultNoWorkDays and then gets the same flags.
    ''' </summary>
    Private Sub SaveDefaultWorkdays()
        If mProjectSpan Is Nothing Then Exit Sub
        Dim oCal As cCalendar = mProjectSpan.Calendars.Item(mCalZID + 1)
        If Not oCal Is Nothing Then
            With oCal
                With .NoWorkDays
                    .Item("Monday").NoWork = Not chkDefaultWorkdayMonday.Checked
                    .Item("Tuesday").NoWork = Not chkDefaultWorkdayTuesday.Checked

                    .Item("Wednesday").NoWork = Not chkDefaultWorkdayWednesday.Checked

                    .Item("Thursday").NoWork = Not chkDefaultWorkdayThursday.Checked

                    .Item("Friday").NoWork = Not chkDefaultWorkdayFriday.Checked

                    .Item("Saturday").NoWork = Not chkDefaultWorkdaySaturday.Checked

                    .Item("Sunday").NoWork = Not chkDefaultWorkdaySunday.Checked

                    .Item("Holidays").NoWork = Not chkDefaultWorkdayHolidays.Checked

                End With
                If .ID = 1 Then

                    With mProjectSpan.PropertiesCalendar
                        .CalendarDefaultNoWorkDays = mProjectSpan.NoWorkDays
                        With mProjectSpan.NoWorkDays
                            .Item("Monday").NoWork = Not chkDefaultWorkdayMonday.Checked
                            .Item("Tuesday").NoWork = Not chkDefaultWorkdayTuesday.Checked

                            .Item("Wednesday").NoWork = Not chkDefaultWorkdayWednesday.Checked

                            .Item("Thursday").NoWork = Not chkDefaultWorkdayThursday.Checked

                            .Item("Friday").NoWork = Not chkDefaultWorkdayFriday.Checked

                            .Item("Saturday").NoWork = Not chkDefaultWorkdaySaturday.Checked

                            .Item("Sunday").NoWork = Not chkDefaultWorkdaySunday.Checked

                            .Item("Holidays").NoWork = Not chkDefaultWorkdayHolidays.Checked

                        End With
                    End With
                End If
                ' SetWorkDaysPerWeek runs only after every flag, including the span's, has been
                ' written.
                Call .SetWorkDaysPerWeek()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Runs on every close, whatever the result, so the dialog settings are saved each time.
    ''' </summary>
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Call SaveDialogSettingsToFile(Me)

    End Sub
    Private Sub frmPropertiesCalendar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the dialog over ofMain. For example, a main top of 100 and height of 800 with a
        ' dialog height of 400 gives 100 + 400 - 200 = 300.
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        Me.Text = "P:" & mProject.ID.ToString & "-Calendar Properties"
        Call LoadDialogSettingsFromFile(Me, True, True, True)
        ' Loading fires CheckedChanged and ValueChanged handlers that set bNeedToSaveChanges, so
        ' the flag is reset below and the dialog opens with Apply disabled.
        Call LoadProperties()
        cmdApply.Enabled = False
        OK_Button.Enabled = False
        Cancel_Button.Enabled = True
        Cancel_Button.Focus()
        cmdImport.Enabled = True
        cmdExport.Enabled = True
        bNeedToSaveChanges = False
        Call SetButtonsEnabled()

    End Sub
    ''' <summary>
    ''' With pending changes Apply is enabled and focus goes to OK; otherwise Apply is disabled and
    ''' focus goes to Cancel. OK is enabled in both branches.
    ''' </summary>
    Private Sub SetButtonsEnabled()
        If bNeedToSaveChanges = True Then
            cmdApply.Enabled = True
            OK_Button.Enabled = True
            OK_Button.Focus()
        Else
            cmdApply.Enabled = False
            OK_Button.Enabled = True
            Cancel_Button.Focus()
        End If
        Me.Refresh()

    End Sub
    ''' <summary>
    ''' Shared by the hide-day, sequence and work-day boxes. It has no bFormLoaded guard, so it also
    ''' runs during programmatic loads and raises all four flags each time.
    ''' </summary>
    Private Sub CheckedChanged(sender As Object, e As EventArgs) Handles chkHideSunday.CheckedChanged, chkHideSaturday.CheckedChanged, chkHideMonday.CheckedChanged, chkHideTuesday.CheckedChanged, chkHideFriday.CheckedChanged, chkHideNoWorkDays.CheckedChanged, chkHideHolidays.CheckedChanged, chkHideWednesday.CheckedChanged, chkHideThursday.CheckedChanged, chkUseSequentialNumbering.CheckedChanged, chkSeqYear.CheckedChanged, chkSeqWeek.CheckedChanged, chkSeqQtr.CheckedChanged, chkSeqMonth.CheckedChanged, chkSeqDay.CheckedChanged, chkDefaultWorkdayWednesday.CheckedChanged, chkDefaultWorkdayTuesday.CheckedChanged, chkDefaultWorkdayThursday.CheckedChanged, chkDefaultWorkdaySunday.CheckedChanged, chkDefaultWorkdaySaturday.CheckedChanged, chkDefaultWorkdayMonday.CheckedChanged, chkDefaultWorkdayHolidays.CheckedChanged, chkDefaultWorkdayFriday.CheckedChanged
        bNeedToSaveChanges = True
        bNeedToUpdateCalendarDisplay = True
        bNeedToUpdateCalendarSpan = True
        bCalendarTimeWorkingUpdated = True
        Call SetButtonsEnabled()

    End Sub
    ''' <summary>
    ''' bFormLoaded is cleared while the FontDialog is open, so guarded handlers ignore events in
    ''' the meantime. Changes are marked pending even when the dialog is cancelled.
    ''' </summary>
    Private Sub txtChartFont_Click(sender As Object, e As EventArgs) Handles txtChartCalendarTextDayFont.Click, txtChartCalendarTextQuarterFont.Click, txtChartCalendarTextYearFont.Click, txtChartCalendarTextWeekFont.Click, txtChartCalendarTextMonthFont.Click
        If bFormLoaded = False Then Exit Sub
        bFormLoaded = False
        With CType(sender, TextBox)
            Dim pTag As Font = .Tag
            ' The dialog works on a clone, so cancelling leaves the Font in Tag untouched.
            Dim tFont As Font = pTag.Clone
            Dim fd As FontDialog = New FontDialog()
            fd.Font = tFont
            Dim Result As DialogResult = fd.ShowDialog()
            If Result = Windows.Forms.DialogResult.OK Then
                .Tag = fd.Font
                .Font = fd.Font
            End If
            bNeedToSaveChanges = True
            SetButtonsEnabled()

        End With
        bFormLoaded = True

    End Sub
    ''' <summary>
    ''' Opens a colour dialog seeded with the swatch colour and the project's custom colours. On OK
    ''' the swatch and its linked font box take the new colour, custom colours go back to the
    ''' project, and changes are marked pending.
    ''' </summary>
    Private Sub txtColor_Click(sender As Object, e As EventArgs) Handles txtCalendarTextDayFontColor.Click, txtCalendarTextQuarterFontColor.Click, txtCalendarTextWeekFontColor.Click, txtCalendarTextYearFontColor.Click, txtCalendarTextMonthFontColor.Click
        If bFormLoaded = False Then Exit Sub
        bFormLoaded = False
        With CType(sender, TextBox)
            Dim fd As New ColorDialog()
            fd.Color = .BackColor
            ' Custom colours are passed to the dialog only when the project has a non-empty array.
            If Not mProject.Properties.CustomColors Is Nothing Then
                If mProject.Properties.CustomColors.Length > 0 Then fd.CustomColors = mProject.Properties.CustomColors
            End If
            Dim Result As DialogResult = fd.ShowDialog()
            If Result = Windows.Forms.DialogResult.OK Then
                .BackColor = fd.Color
                If TypeOf .Tag Is TextBox Then
                    CType(.Tag, TextBox).ForeColor = .BackColor
                End If
                If fd.CustomColors.Length > 0 Then mProject.Properties.CustomColors = fd.CustomColors
                bNeedToSaveChanges = True
            End If
            Call SetButtonsEnabled()
            bFormLoaded = True
            Call Me.Refresh()

        End With

    End Sub
    ''' <summary>
    ''' Validated fires whenever focus leaves one of these boxes, edited or not, so merely tabbing
    ''' through them marks changes pending.
    ''' </summary>
    Private Sub CalFontChanged(Sender As Object, e As EventArgs) Handles txtChartCalendarTextDayFont.Validated, txtChartCalendarTextQuarterFont.Validated, txtChartCalendarTextYearFont.Validated, txtChartCalendarTextWeekFont.Validated, txtChartCalendarTextMonthFont.Validated, txtCalendarTextDayFontColor.Validated, txtCalendarTextQuarterFontColor.Validated, txtCalendarTextYearFontColor.Validated, txtCalendarTextWeekFontColor.Validated, txtCalendarTextMonthFontColor.Validated, txtProjSpanEnd.Validated, txtProjSpanStart.Validated
        bNeedToSaveChanges = True
        Call SetButtonsEnabled()

    End Sub
    ''' <summary>
    ''' Apply keeps the dialog open, clears the pending flag and updates the buttons to match.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        Call ApplyChanges()
        bNeedToSaveChanges = False
        Call SetButtonsEnabled()

    End Sub
    ''' <summary>
    ''' The current start text is parsed with CDate, matching the short-date format written by
    ''' LoadCalInfo. An OK result writes the picked date back as text; changes are flagged even on
    ''' cancel.
    ''' </summary>
    Private Sub btnCalendarSpanStart_Click(sender As Object, e As EventArgs) Handles btnCalendarSpanStart.Click
        Dim ofSelectDate As New frmSelectDate(CDate(txtProjSpanStart.Text))
        Dim result As DialogResult = ofSelectDate.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            txtProjSpanStart.Text = ofSelectDate.mvwCal.SelectionStart.Date
        End If
        ' Forms shown with ShowDialog are not disposed on close, so Dispose is called explicitly.
        ofSelectDate.Close()
        ofSelectDate.Dispose()
        ofSelectDate = Nothing
        bNeedToSaveChanges = True
        bNeedToUpdateCalendarSpan = True
        Call SetButtonsEnabled()

    End Sub
    ''' <summary>
    ''' Same flow as the start-date button, applied to the span end text.
    ''' </summary>
    Private Sub btnCalendarSpanEnd_Click(sender As Object, e As EventArgs) Handles btnCalendarSpanEnd.Click
        Dim ofSelectDate As New frmSelectDate(CDate(txtProjSpanEnd.Text))
        Dim result As DialogResult = ofSelectDate.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            txtProjSpanEnd.Text = ofSelectDate.mvwCal.SelectionStart.Date
        End If
        ofSelectDate.Close()
        ofSelectDate.Dispose()
        ofSelectDate = Nothing
        bNeedToSaveChanges = True
        bNeedToUpdateCalendarSpan = True
        Call SetButtonsEnabled()

    End Sub
    ''' <summary>
    ''' One handler serves the calendar height and all five text offsets.
    ''' </summary>
    Private Sub nudCalDayYOffset_ValueChanged(sender As Object, e As EventArgs) Handles nudCalendarHeightInches.ValueChanged, nudCalYearYOffset.ValueChanged, nudCalWeekYOffset.ValueChanged, nudCalQuarterYOffset.ValueChanged, nudCalMonthYOffset.ValueChanged, nudCalDayYOffset.ValueChanged
        bNeedToSaveChanges = True
        Call SetButtonsEnabled()
    End Sub
    ''' <summary>
    ''' The name is written straight to mCalendar on Leave and LostFocus, outside SaveProperties, so
    ''' Cancel does not undo it.
    ''' </summary>
    Private Sub txtCalendarName_Leave(sender As Object, e As EventArgs) Handles txtCalendarName.Leave
        mCalendar.Name = txtCalendarName.Text

    End Sub

    Private Sub txtCalendarName_LostFocus(sender As Object, e As EventArgs) Handles txtCalendarName.LostFocus
        If mProjectSpan Is Nothing Then Exit Sub
        mCalendar.Name = txtCalendarName.Text

    End Sub

    ''' <summary>
    ''' The dialog is seeded from the opaque Tag colour; a missing Tag yields the default Color. The
    ''' chosen RGB is combined with the alpha implied by the current transparency, and both
    ''' BackColor and Tag receive the result.
    ''' </summary>
    Private Sub pbxCalendarFill_Click(sender As Object, e As EventArgs) Handles pbxCalendarFill.Click
        Dim pv As Color
        Dim pbx As PictureBox = sender
        Dim fd As New ColorDialog()
        Dim o As Object = pbx.Tag
        pv = CType(IIf(o Is Nothing, Nothing, o), Color)
        fd.SolidColorOnly = False
        fd.Color = pv
        If Not mProject.Properties.CustomColors Is Nothing Then
            If mProject.Properties.CustomColors.Length > 0 Then fd.CustomColors = mProject.Properties.CustomColors
        End If

        Dim Result As DialogResult = fd.ShowDialog()
        If Result = Windows.Forms.DialogResult.OK Then
            If fd.CustomColors.Length > 0 Then mProject.Properties.CustomColors = fd.CustomColors
            ' Alpha is 255 minus the transparency: a transparency of 64 with pure red gives ARGB
            ' (191, 255, 0, 0).
            tCalendarFill = Color.FromArgb(255 - tCalendarFillTransparency, fd.Color)
            pbx.BackColor = tCalendarFill
            pbx.Tag = tCalendarFill
        End If
        ' Changes are flagged even when the dialog is cancelled, and only Apply is enabled
        ' directly, without SetButtonsEnabled.
        bNeedToSaveChanges = True

        cmdApply.Enabled = True
        cmdApply.Focus()

    End Sub
    ''' <summary>
    ''' Keeps the RGB and recomputes only the alpha. A value of 255 gives alpha 0, fully
    ''' transparent, labelled "100%"; a value of 0 gives an opaque fill, labelled "0%".
    ''' </summary>
    Private Sub SetDisplayTransparency(pTB As TrackBar)
        tCalendarFillTransparency = pTB.Value
        lblCalendarFill.Text = Format(tCalendarFillTransparency / 255, "##0%")
        tCalendarFill = Color.FromArgb(255 - tCalendarFillTransparency, tCalendarFill.R, tCalendarFill.G, tCalendarFill.B)
        pbxCalendarFill.BackColor = tCalendarFill
        pbxCalendarFill.Refresh()

    End Sub
    ''' <summary>
    ''' Ignored while loading. Otherwise the fill preview is updated, and only Apply is enabled.
    ''' </summary>
    Private Sub tbarCalendarFill_Scroll(sender As Object, e As EventArgs) Handles tbarCalendarFill.Scroll
        If bFormLoaded = False Then Exit Sub
        With CType(sender, TrackBar)
            Call SetDisplayTransparency(CType(sender, TrackBar))

            bNeedToSaveChanges = True
            cmdApply.Enabled = True

        End With

    End Sub

    ''' <summary>
    ''' Written immediately to the project rather than staged for SaveProperties.
    ''' </summary>
    Private Sub rbnCalendarEditMaintainTaskDuration_Click(sender As Object, e As EventArgs) Handles rbnCalendarEditMaintainTaskDuration.Click
        mProject.mCalendarUpdateMaintainDuration = True

    End Sub

    Private Sub rbnCalendarEditMaintainTaskSpan_Click(sender As Object, e As EventArgs) Handles rbnCalendarEditMaintainTaskSpan.Click
        mProject.mCalendarUpdateMaintainDuration = False

    End Sub

    ''' <summary>
    ''' Checking makes the current calendar the displayed one; unchecking reverts to index 0 and
    ''' FirstCalendar. LoadCalInfo sets this box while bFormLoaded is False, so loading does not
    ''' reach here.
    ''' </summary>
    Private Sub chkDisplaydCalendar_CheckedChanged(sender As Object, e As EventArgs) Handles chkDisplayedCalendar.CheckedChanged
        If bFormLoaded = False Then Exit Sub
        If chkDisplayedCalendar.Checked = True Then
            mProject.mDisplayedCalendarZID = mCalZID
            mProject.ProjChart.mSelectedCalendar = mCalendar
        Else
            mProject.mDisplayedCalendarZID = 0
            mProject.ProjChart.mSelectedCalendar = mProjectSpan.Calendars.FirstCalendar
            MsgBox("Default Calendar 1 is now set to be displayed", MsgBoxStyle.Information)
        End If
        ' Same enable rules as LoadCalInfo: index 0 cannot be unchecked once it is displayed.
        If mCalZID = 0 Then
            If chkDisplayedCalendar.Checked = True Then
                chkDisplayedCalendar.Enabled = False
            Else
                chkDisplayedCalendar.Enabled = True

            End If
        Else
            chkDisplayedCalendar.Enabled = True
            txtCalendarName.Enabled = True
        End If
        bNeedToSaveChanges = True
        cmdApply.Enabled = True

    End Sub

    ''' <summary>
    ''' Has no bFormLoaded guard, so the Checked assignment in LoadProperties also runs it. Both the
    ''' project field and My.Settings follow the box.
    ''' </summary>
    Private Sub chkCalendarUpdateForActivitiesOnClassCalendarChange_CheckedChanged(sender As Object, e As EventArgs) Handles chkCalendarUpdateForActivitiesOnClassCalendarChange.CheckedChanged
        If chkCalendarUpdateForActivitiesOnClassCalendarChange.Checked = True Then
            mProject.mCalendarClassChangeUpdateAllTasksInClass = True
            My.Settings.CalendarClassChangeUpdateAllTasks = True
        Else
            mProject.mCalendarClassChangeUpdateAllTasksInClass = False
            My.Settings.CalendarClassChangeUpdateAllTasks = False
        End If

    End Sub
    ''' <summary>
    ''' After confirmation, deletion is refused while tasks (with an offer to list them) or classes
    ''' use the calendar. Otherwise the calendar is removed, FirstCalendar becomes current, the
    ''' display moves to index 0 if needed, and the section reloads.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim myResult As DialogResult
        myResult = MsgBox("Delete Calendar " & mCalendar.ID & "-" & mCalendar.Name & "?" & vbNewLine & "CAUTION: This process cannot be undone!", vbOKCancel + vbQuestion)
        If myResult = Windows.Forms.DialogResult.OK Then
            'check calendar is not assigned to Tasks or Classes
            Dim oTasks As colTasks = mProject.Tasks.TasksAssignedToCalendarID(mCalendar.ID)
            If oTasks.Count > 0 Then
                myResult = MsgBox("Cannot Delete Calendar:" & vbNewLine & "  Activities are assigned to Calendar" & vbNewLine & "  Display Assignments?", vbInformation + vbYesNo)
                If myResult = Windows.Forms.DialogResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim dsTasks As New dsActivityList(mProject, oTasks)
                    Dim frm As New frmReportCalendarAssignments(mProject, dsTasks)
                    Me.Cursor = Cursors.Default
                    Call frm.ShowDialog()
                    frm.Dispose()
                End If
            Else
                Dim oClasses As colProperties = mProject.PropertiesCollection.ClassesAssignedToCalendarID(mCalendar.ID)
                If oClasses.Count > 0 Then
                    myResult = MsgBox("Cannot Delete Calendar:" & vbNewLine & "  Classes are assigned to Calendar", vbInformation)
                Else
                    Try
                        ' Compared before Remove, while mCalZID still refers to the calendar being
                        ' deleted.
                        Dim bWasDisplayed As Boolean = (mCalZID = mProject.mDisplayedCalendarZID)
                        mProjectSpan.Calendars.Remove(mCalendar)
                        mCalendar = mProjectSpan.Calendars.FirstCalendar
                        If bWasDisplayed Then
                            mProject.mDisplayedCalendarZID = 0
                            mProject.ProjChart.mSelectedCalendar = mCalendar
                        End If
                        ' mCalZID must be updated before LoadCalInfo, because LoadCalIDs selects
                        ' that index in the rebuilt combo.
                        mCalZID = mCalendar.CalZIndex
                        Call LoadCalInfo()
                    Catch ex As Exception
                        MsgBox("Error Deleting Calendar")
                    End Try
                End If
            End If
        End If

    End Sub
End Class
