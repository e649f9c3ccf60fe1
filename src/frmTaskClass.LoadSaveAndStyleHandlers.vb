Imports System.Drawing.Drawing2D

Partial Public Class frmTaskClass
    Inherits System.Windows.Forms.Form

#Region "Load"

    ''' <summary>
    ''' Copies the class being edited (mProperties) into the temporary values the controls edit. Line
    ''' styles, name and milestone settings are clones, so nothing reaches the class before Apply or
    ''' OK, and Cancel drops every edit.
    ''' </summary>
    Private Sub InitializeTempVariables()
        ' The chart settings object is kept in a field because SaveProperties later writes the
        ' default duration type back into it, not into the class.
        mPropertiesChart = mProject.PropertiesChart

        ' Scalar values are copied as they are. Each cloned object becomes the target of the
        ' control Tags set by the Load routines, so the edit handlers change these clones and
        ' never the class's own objects.
        With mProperties
            tCalID = .ClassCalendar.ID
            tTaskLineHeightInches = .TaskLineHeightInches
            tTaskRectangleHeightInches = .TaskRectangleHeightInches
            tTaskDisplayStyle = .TaskBarStyle
            tTaskLineStyle = .TaskLineStyle.Clone
            tTaskLineProgressStyle = .TaskLineProgressStyle.Clone
            tTaskLineProgressOffsetInches = .TaskProgressOffsetInches
            tPropertiesTaskName = .TaskNameDefault.Clone
            tPropertiesMileStone = .MileStoneDefault.Clone
            tPropertiesMileStoneName = .MileStoneNameDefault.Clone
        End With

        ' The hatch style and its two colours read here are exactly what the HatchBrush
        ' constructor below takes: a HatchStyle, a fore colour and a back colour.
        With mProperties.ChartColor
            tTaskLineColor = .TaskLine
            tTaskLineNormalColor = .TaskFill
            tTaskLineCompleteColor = .TaskComplete
            tTaskLineProgressColor = .Progress
            tTaskProgressHatchForeColor = .ProgressHatchForeground
            tTaskProgressHatchBackColor = .ProgressHatchBackground
            tTaskProgressHatchStyle = .ProgressHatchStyle
        End With

        ' The duration type of new activities is a chart setting: the chart reads it back after
        ' this dialog closes.
        tTaskDurationType = mPropertiesChart.ChartDefaultTaskDurationType

        ' The brush is built once here and then shared by two places: the hatch sample paint and
        ' the progress line preview when "Pattern" is chosen. The sample rectangle uses the
        ' picture box size as it is now and starts at its origin.
        tTaskProgressHatchBrush = New HatchBrush(tTaskProgressHatchStyle, tTaskProgressHatchForeColor, tTaskProgressHatchBackColor)
        tTaskProgressHatchBox = New Rectangle(0, 0, pbxTaskProgressLineHatch.Width, pbxTaskProgressLineHatch.Height)

        ' SaveProperties sets this flag only when the class calendar really changes, and
        ' RefreshChart reads it to pick a full redraw over a plain repaint. Clearing it here means
        ' switching classes does not carry over a stale request.
        bNeedToUpdateCalendarVerticalLines = False
    End Sub

    ''' <summary>
    ''' Fills every control from the temporary values. The change handlers stay inert while this
    ''' runs, and the dialog shows no pending change afterwards.
    ''' </summary>
    Private Sub LoadProperties()
        ' Nearly every change handler starts with "If Not bFormLoaded Then Exit Sub", so clearing
        ' the flag makes them ignore the values set below. The old value is kept so that a call
        ' made before the Load event does not turn the handlers on too early.
        Dim bWasLoaded As Boolean = bFormLoaded
        bFormLoaded = False

        ' The class list, the ID and the GUID label always show the object in mProperties, so they
        ' refresh when New, Delete or a selection replaces it.
        LoadPropertiesCollection()
        txtPropertiesID.Text = mProperties.ID.ToString
        lblClassGUID.Text = mProperties.globalID
        LoadCalendars(mProperties.ClassCalendar)
        ' This checkbox mirrors a project-wide flag, not a class setting, so it shows the same
        ' state for every class. SaveProperties writes it back to the project.
        chkCalendarUpdateForActivitiesOnClassCalendarChange.Checked = mProject.mCalendarClassChangeUpdateAllTasksInClass

        ' The two Tags carry the enum values that rbnDuration_Click copies into tTaskDurationType.
        ' Any stored type other than WorkTime is shown as span time.
        rbnDurationTypeSpan.Tag = eDurationType.SpanTime
        rbnDurationTypeWork.Tag = eDurationType.WorkTime
        If tTaskDurationType = eDurationType.WorkTime Then
            rbnDurationTypeWork.Checked = True
        Else
            rbnDurationTypeSpan.Checked = True
        End If

        LoadTaskStyle(tTaskDisplayStyle)
        ' The same rule is used in rbnTaskStyle_Click: the rectangle height only matters for the
        ' Rectangle bar style.
        nudTaskRectangleHeight.Enabled = (tTaskDisplayStyle = eTaskBarStyle.Rectangle)
        ' NumericUpDown.Value throws if the decimal lies outside the control's Minimum to Maximum.
        ' So the stored height must fit the range set on the control.
        nudTaskRectangleHeight.Value = CDec(tTaskRectangleHeightInches)

        LoadTaskLineProperties()
        LoadTaskNameProperties()
        LoadMileStoneProperties()
        LoadMileStoneNameProperties()

        ' The pending flag and the Apply button are reset after the fill. This drops any pending
        ' state left over from a class that was shown before.
        bFormLoaded = bWasLoaded
        bNeedToSaveChanges = False
        btnApply.Enabled = False
        ' The previews paint from the Tags and temporary values set above, so they must be
        ' repainted after the load to show the new class.
        RefreshPreviews()
    End Sub

    ''' <summary>
    ''' Lists the project's classes with the edited one selected. The list is editable: its text is
    ''' the name of the selected class.
    ''' </summary>
    Private Sub LoadPropertiesCollection()
        ' The items are the cProperties objects themselves, so the list shows their ToString. A
        ' selection hands the object straight to cboProperties_SelectedIndexChanged.
        cboProperties.Items.Clear()
        For Each lProperties As cProperties In mProject.PropertiesCollection.PropertiesList
            cboProperties.Items.Add(lProperties)
            ' Classes are matched by globalID, not by reference. If no entry matches, nothing is
            ' selected, but the text below still shows the name.
            If lProperties.globalID = mProperties.globalID Then cboProperties.SelectedItem = lProperties
        Next
        ' Setting the text after the selection makes the editable box show the class name.
        ' cboProperties_KeyUp and cboProperties_Validated compare against that name.
        cboProperties.Text = mProperties.Name
    End Sub

    ''' <summary>
    ''' Lists the project's calendars and selects the class calendar by globalID. If that calendar
    ''' is not in the list, nothing is selected, and SaveProperties then leaves the class calendar
    ''' unchanged.
    ''' </summary>
    Private Sub LoadCalendars(ByVal pClassCalendar As cCalendar)
        cboClassCalendar.Items.Clear()
        For Each lCalendar As cCalendar In mProject.ProjSpan.Calendars.CalendarList
            cboClassCalendar.Items.Add(lCalendar)
            If lCalendar.globalID = pClassCalendar.globalID Then cboClassCalendar.SelectedItem = lCalendar
        Next
        lblCalendarGUID.Text = pClassCalendar.globalID
    End Sub

    ''' <summary>
    ''' Sets the bar style buttons to match the stored style. SaveTaskStyle reads the same buttons
    ''' back, so the two must stay in step when a style is added.
    ''' </summary>
    Private Sub LoadTaskStyle(ByVal pStyle As eTaskBarStyle)
        Select Case pStyle
            Case eTaskBarStyle.Rectangle
                rbnTaskStyleRectangle.Checked = True
            Case eTaskBarStyle.LineCircle
                rbnTaskStyleLineRound.Checked = True
            Case eTaskBarStyle.LineSquareCircle
                rbnTaskStyleLineSqRnd.Checked = True
            Case Else
                ' Unknown styles show as LineSquare, which is also what SaveTaskStyle returns.
                rbnTaskStyleLineSquare.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' The buttons are tested in a fixed order, and the first checked one wins. For example, with
    ''' the round line button checked the result is LineCircle. With no button checked the result
    ''' falls through to LineSquare.
    ''' </summary>
    Private Function SaveTaskStyle() As eTaskBarStyle
        If rbnTaskStyleRectangle.Checked = True Then
            Return eTaskBarStyle.Rectangle
        ElseIf rbnTaskStyleLineSqRnd.Checked = True Then
            Return eTaskBarStyle.LineSquareCircle
        ElseIf rbnTaskStyleLineRound.Checked = True Then
            Return eTaskBarStyle.LineCircle
        Else
            Return eTaskBarStyle.LineSquare
        End If
    End Function

    ''' <summary>
    ''' The activity line and progress line: each line style is shared through the Tags of its
    ''' colour box, width box, style list and preview, so the handlers edit it through the Tag.
    ''' </summary>
    Private Sub LoadTaskLineProperties()
        With tTaskLineStyle
            txtTaskLineColor.BackColor = .LineColorRGB
            nudTaskLineWidth.Value = CDec(.LineWidthInches)
            txtTaskLineColor.Tag = tTaskLineStyle
            nudTaskLineWidth.Tag = tTaskLineStyle
            cboTaskLineStyle.Tag = tTaskLineStyle
            pbxTaskLineStyle.Tag = tTaskLineStyle
            ' The dash style number doubles as the list index. An index beyond the list leaves the
            ' current selection as it was. With the handlers inert, this only shows the style and
            ' does not call SetLineDashStyle.
            If .LineDashStyle < cboTaskLineStyle.Items.Count Then cboTaskLineStyle.SelectedIndex = .LineDashStyle
        End With

        ' The fill and completed colours belong to no line style, so their boxes have no Tag.
        ' txtColor_Click finds them by control name instead.
        txtNormalTaskColor.BackColor = tTaskLineNormalColor
        txtTaskCompleteColor.BackColor = tTaskLineCompleteColor

        With tTaskLineProgressStyle
            txtTaskProgressLineColor.BackColor = .LineColorRGB
            nudTaskProgressLineWidth.Value = CDec(.LineWidthInches)
            txtTaskProgressLineColor.Tag = tTaskLineProgressStyle
            nudTaskProgressLineWidth.Tag = tTaskLineProgressStyle
            cboTaskProgressLineStyle.Tag = tTaskLineProgressStyle
            pbxTaskProgressLineStyle.Tag = tTaskLineProgressStyle
        End With
        nudTaskProgressLineOffset.Value = CDec(tTaskLineProgressOffsetInches)

        ' The last entry of the progress style list, "Pattern", draws the progress with the hatch
        ' brush, and its colour box gives way to the hatch sample.
        If mProperties.DisplayTaskProgressAsHatchStyle = True Then
            ' Index 5 is chosen whenever the hatch display is on, whatever dash style is stored.
            ' The stored dash style is kept, so switching back to a dash entry still finds it.
            cboTaskProgressLineStyle.SelectedIndex = 5
        ElseIf tTaskLineProgressStyle.LineDashStyle < 5 Then
            cboTaskProgressLineStyle.SelectedIndex = tTaskLineProgressStyle.LineDashStyle
        End If
        ' Whether the colour box or the hatch sample is shown follows the final selection, not the
        ' stored flag alone.
        ShowProgressHatch(cboTaskProgressLineStyle.SelectedIndex = 5)
    End Sub

    ''' <summary>
    ''' Shows exactly one of the two: the progress colour box, or the hatch sample that opens the
    ''' hatch dialog.
    ''' </summary>
    Private Sub ShowProgressHatch(ByVal pHatch As Boolean)
        txtTaskProgressLineColor.Visible = Not pHatch
        pbxTaskProgressLineHatch.Visible = pHatch
    End Sub

    ''' <summary>
    ''' The preview's Tag is the cloned name default, so pbxName_Paint and pbxName_Click work on it.
    ''' The border line style is tagged on its colour, width and dash controls, so the shared
    ''' handlers edit it through the Tag.
    ''' </summary>
    Private Sub LoadTaskNameProperties()
        With tPropertiesTaskName
            pbxTaskName.Tag = tPropertiesTaskName
            ' A stored width above the control's Maximum is replaced by 0.5 inch before it is shown.
            If .TextMinWidthInches > nudTaskNameMinLength.Maximum Then .TextMinWidthInches = 0.5
            nudTaskNameMinLength.Value = CDec(.TextMinWidthInches)
            nudTaskNameXOffsetInches.Value = CDec(.NameOffsetXInches)
            nudTaskNameYOffsetInches.Value = CDec(.NameOffsetYInches)
            chkTaskNameAllCaps.Checked = .AllCaps
            chkTaskNameShowBorder.Checked = .DisplayBorderLine
            txtTaskNameBorderColor.BackColor = .BorderLineStyle.LineColorRGB
            txtTaskNameBorderColor.Tag = .BorderLineStyle
            nudTaskNameBorderWidth.Value = CDec(.BorderLineStyle.LineWidthInches)
            nudTaskNameBorderWidth.Tag = .BorderLineStyle
            cboTaskNameBorderStyle.Tag = .BorderLineStyle
            If .BorderLineStyle.LineDashStyle < cboTaskNameBorderStyle.Items.Count Then cboTaskNameBorderStyle.SelectedIndex = .BorderLineStyle.LineDashStyle
            txtTaskNameFontColor.BackColor = .ForeColor
            txtTaskNameBackColor.BackColor = .BackColorRGB
            ' TrackBar.Value also throws outside the bar's Minimum to Maximum. The stored
            ' transparency must therefore fit the bar's range.
            tbarTaskNameBackTransparency.Value = .BackColorTransparency
            ' AutoSize takes precedence over AutoScale. A name default with neither set is shown
            ' as fixed.
            If .AutoSize Then
                rbnTaskNameAutoSize.Checked = True
            ElseIf .AutoScale Then
                rbnTaskNameAutoScale.Checked = True
            Else
                rbnTaskNameFixed.Checked = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same index rule as the dash lists: a symbol number beyond the list leaves the selection
    ''' unchanged.
    ''' </summary>
    Private Sub LoadMileStoneProperties()
        With tPropertiesMileStone
            If .MileStoneSymbol < cboMileStoneSymbolStyle.Items.Count Then cboMileStoneSymbolStyle.SelectedIndex = .MileStoneSymbol
            nudMileStoneHeight.Value = CDec(.HeightInches)
            ' The rotation is a whole number of degrees and widens to Decimal without an explicit
            ' conversion.
            nudMileStoneRotation.Value = .RotatedDegrees

            ' The location buttons carry the enum value their text names; the click handlers copy
            ' the Tag into the milestone settings.
            rbnMileStoneLocationDayStart.Tag = eMileStoneDayLocation.DayStart
            rbnMileStoneLocationDayCenter.Tag = eMileStoneDayLocation.DayCenter
            rbnMileStoneLocationDayEnd.Tag = eMileStoneDayLocation.DayEnd
            rbnMilestoneLocationRowBottom.Tag = eMileStoneRowLocation.RowBottom
            rbnMilestoneLocationRowCenter.Tag = eMileStoneRowLocation.RowCenter
            rbnMilestoneLocationRowTop.Tag = eMileStoneRowLocation.RowTop
            ' Any day location other than DayStart or DayEnd shows as DayCenter. In the same way,
            ' any row location other than RowBottom or RowTop shows as RowCenter.
            Select Case .DayLocation
                Case eMileStoneDayLocation.DayStart
                    rbnMileStoneLocationDayStart.Checked = True
                Case eMileStoneDayLocation.DayEnd
                    rbnMileStoneLocationDayEnd.Checked = True
                Case Else
                    rbnMileStoneLocationDayCenter.Checked = True
            End Select
            Select Case .RowLocation
                Case eMileStoneRowLocation.RowBottom
                    rbnMilestoneLocationRowBottom.Checked = True
                Case eMileStoneRowLocation.RowTop
                    rbnMilestoneLocationRowTop.Checked = True
                Case Else
                    rbnMilestoneLocationRowCenter.Checked = True
            End Select

            txtMileStoneFillColor.BackColor = .FillColorRGB
            txtMileStoneCompleteColor.BackColor = .CompleteColor
            ' The fill transparency is kept apart from the fill colour. The milestone preview
            ' reads both through BrushFill.
            tbarMileStoneFillTransparency.Value = .FillColorTransparency

            txtMileStoneBorderColor.BackColor = .BorderStyle.LineColorRGB
            nudMileStoneBorderLineWidth.Value = CDec(.BorderStyle.LineWidthInches)
            ' The border style object is tagged on four controls. txtColor_Click sets its colour
            ' through the Tag. The width and dash handlers reach the same object through
            ' tPropertiesMileStone.BorderStyle.
            txtMileStoneBorderColor.Tag = .BorderStyle
            nudMileStoneBorderLineWidth.Tag = .BorderStyle
            cboMileStoneBorderLineStyle.Tag = .BorderStyle
            pbxMileStoneBorderLineStyle.Tag = .BorderStyle
            If .BorderStyle.LineDashStyle < cboMileStoneBorderLineStyle.Items.Count Then cboMileStoneBorderLineStyle.SelectedIndex = .BorderStyle.LineDashStyle
        End With
    End Sub

    ''' <summary>
    ''' Mirrors LoadTaskNameProperties for the milestone name default. The one difference is that
    ''' milestone names offer only scaled or fixed sizing.
    ''' </summary>
    Private Sub LoadMileStoneNameProperties()
        With tPropertiesMileStoneName
            pbxMileStoneName.Tag = tPropertiesMileStoneName
            If .TextMinWidthInches > nudMileStoneNameMinLength.Maximum Then .TextMinWidthInches = 0.5
            nudMileStoneNameMinLength.Value = CDec(.TextMinWidthInches)
            nudMileStoneNameXOffsetInches.Value = CDec(.NameOffsetXInches)
            nudMileStoneNameYOffsetInches.Value = CDec(.NameOffsetYInches)
            chkMileStoneNameAllCaps.Checked = .AllCaps
            chkMileStoneNameShowBorder.Checked = .DisplayBorderLine
            txtMileStoneNameBorderColor.BackColor = .BorderLineStyle.LineColorRGB
            txtMileStoneNameBorderColor.Tag = .BorderLineStyle
            nudMileStoneNameBorderWidth.Value = CDec(.BorderLineStyle.LineWidthInches)
            nudMileStoneNameBorderWidth.Tag = .BorderLineStyle
            cboMileStoneNameBorderStyle.Tag = .BorderLineStyle
            If .BorderLineStyle.LineDashStyle < cboMileStoneNameBorderStyle.Items.Count Then cboMileStoneNameBorderStyle.SelectedIndex = .BorderLineStyle.LineDashStyle
            txtMileStoneNameColor.BackColor = .ForeColor
            txtMileStoneNameBackColor.BackColor = .BackColorRGB
            tbarMileStoneNameBackTransparency.Value = .BackColorTransparency
            ' A milestone name is either scaled with the chart or fixed.
            If .AutoScale Then
                rbnMileStoneNameAutoScale.Checked = True
            Else
                rbnMileStoneNameFixed.Checked = True
            End If
        End With
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Writes the temporary values into the class: name, calendar, activity bar, progress line,
    ''' colours, name and milestone defaults. The activities and milestones of the class take the new
    ''' name and milestone defaults, and the class pens are rebuilt for the next paint.
    ''' </summary>
    Private Sub SaveProperties()
        ' A wait cursor is shown because the save below also pushes the new defaults onto every
        ' activity and milestone of the class. The cursor is restored at the end.
        Me.Cursor = Cursors.WaitCursor

        With mProperties
            ' The name is trimmed, and blank text keeps the old name. For example, "  Design  " is
            ' stored as "Design", and "   " changes nothing.
            If cboProperties.Text.Trim <> "" Then .Name = cboProperties.Text.Trim

            .TaskLineHeightInches = tTaskLineHeightInches
            .TaskRectangleHeightInches = tTaskRectangleHeightInches
            ' The style is read from the buttons again. rbnTaskStyle_Click fills tTaskDisplayStyle
            ' from the same function, so the two agree.
            .TaskBarStyle = SaveTaskStyle()
            ' Cloning again gives the class its own objects. Edits made in the dialog after Apply
            ' keep going to the temporary copies until the next save.
            .TaskLineStyle = tTaskLineStyle.Clone
            .TaskLineProgressStyle = tTaskLineProgressStyle.Clone
            .TaskProgressOffsetInches = tTaskLineProgressOffsetInches
            ' The hatch flag is taken from the list index alone. The progress line style keeps its
            ' last dash value alongside it.
            .DisplayTaskProgressAsHatchStyle = (cboTaskProgressLineStyle.SelectedIndex = 5)

            With .ChartColor
                ' The line and progress colours come from the edited line styles. txtColor_Click
                ' updates those through the colour boxes' Tags.
                .TaskLine = tTaskLineStyle.LineColor
                .TaskFill = tTaskLineNormalColor
                .TaskComplete = tTaskLineCompleteColor
                .Progress = tTaskLineProgressStyle.LineColor
                .ProgressHatchStyle = tTaskProgressHatchStyle
                .ProgressHatchForeground = tTaskProgressHatchForeColor
                .ProgressHatchBackground = tTaskProgressHatchBackColor
                ' The activity text colour in the chart colours is taken from the name default's
                ' font colour, so the two are saved together.
                .TaskTextFontColor = tPropertiesTaskName.ForeColor
            End With

            ' The defaults keep their identity; only their look is copied.
            .TaskNameDefault.SetDisplayPropertiesEqual(tPropertiesTaskName)
            .MileStoneNameDefault.SetDisplayPropertiesEqual(tPropertiesMileStoneName)
            ' The milestone default goes through SetPropertiesEqual rather than the display-only
            ' copy used for the two name defaults.
            .MileStoneDefault.SetPropertiesEqual(tPropertiesMileStone)

            ' A missing selection, or the same calendar picked again (matched by globalID), leaves
            ' the class calendar and its activities alone.
            Dim lCalendar As cCalendar = TryCast(cboClassCalendar.SelectedItem, cCalendar)
            If lCalendar IsNot Nothing Then
                If lCalendar.globalID <> .ClassCalendar.globalID Then
                    .ClassCalendar = lCalendar
                    ' The activities of the class follow the new calendar only when asked to.
                    If chkCalendarUpdateForActivitiesOnClassCalendarChange.Checked Then
                        mProject.Tasks.ChangeClassCalendar(mProperties)
                    End If
                    bNeedToUpdateCalendarVerticalLines = True
                End If
            End If
        End With
        ' The project flag is stored after the calendar step. The test above has already used the
        ' checkbox directly, so the order does not change that outcome.
        mProject.mCalendarClassChangeUpdateAllTasksInClass = chkCalendarUpdateForActivitiesOnClassCalendarChange.Checked
        mPropertiesChart.ChartDefaultTaskDurationType = tTaskDurationType

        ' These calls must follow the updates to the defaults above. Run earlier, they would push
        ' the old name and milestone settings onto the class's activities and milestones.
        With mProject.Tasks
            .SetTaskNamePropertiesToClassDefault(mProperties)
            .SetMilestoneNamePropertiesToClassDefault(mProperties)
            .SetMilestonePropertiesForClass(mProperties.globalID, mProperties.MileStoneDefault)
        End With

        ' The derived drawing values are refreshed from the saved inches using the horizontal
        ' pixels per inch. Then the class's pens and brushes are rebuilt from the new styles.
        mProperties.UpdateTaskProperties(sPixelsXPerInch)
        mProperties.UpdatePensAndBrushes()

        ' The combo shows the class names, so it is refilled for a renamed class.
        Dim bWasLoaded As Boolean = bFormLoaded
        ' The class list is refilled with the handlers off, so selecting the current class again
        ' does not trigger a class switch or the save prompt.
        bFormLoaded = False
        LoadPropertiesCollection()
        bFormLoaded = bWasLoaded

        ' The class now matches the dialog, so the pending state is cleared and Apply turns off
        ' until the next edit.
        bNeedToSaveChanges = False
        btnApply.Enabled = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Redraws the chart with the saved class; a new class calendar also rebuilds the day positions
    ''' of the calendar strip.
    ''' </summary>
    Private Sub RefreshChart()
        ' Without an open chart window there is nothing to redraw. The saved values are then used
        ' the next time the chart paints.
        Dim lChart As frmChart = mProject.ProjChart
        If lChart Is Nothing Then Exit Sub
        ' A changed class calendar needs the full redraw. The flag is cleared here so a later
        ' Apply without a calendar change only repaints.
        If bNeedToUpdateCalendarVerticalLines Then
            lChart.RedrawChart()
            bNeedToUpdateCalendarVerticalLines = False
        Else
            lChart.pbxChartRefresh()
        End If
    End Sub

    ''' <summary>
    ''' Every edit handler calls this. OK saves only while the flag is set, and Apply is clickable
    ''' only while it is set.
    ''' </summary>
    Private Sub SetNeedToSaveChanges()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
    End Sub

#End Region

#Region "Form and Buttons"

    ''' <summary>
    ''' The dialog is loaded once it is shown: from then on the change handlers act.
    ''' </summary>
    Private Sub frmTaskClass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The dialog is centred over the main window. For example, a main window with Top 100 and
        ' Height 800 and a 400-high dialog gives Top 100 + 400 - 200 = 300.
        If ofMain IsNot Nothing Then
            Me.Top = CInt(ofMain.Top + ofMain.Height / 2 - Me.Height / 2)
            Me.Left = CInt(ofMain.Left + ofMain.Width / 2 - Me.Width / 2)
        End If
        ' The stored dialog settings and tooltips load before the flag is set, so any control
        ' changes they cause reach no edit handler.
        LoadDialogSettingsFromFile(Me, True, True, True)
        LoadToolTips()
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Coming back to the dialog puts the focus on OK, as after every edit.
    ''' </summary>
    Private Sub frmTaskClass_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activation that happens before Load has finished is ignored.
        If Not bFormLoaded Then Exit Sub
        btnOK.Focus()
    End Sub

    Private Sub frmTaskClass_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The settings are saved on every close, whether through OK, Cancel or the window's own
        ' close box.
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Apply saves and repaints the chart but keeps the dialog open. After the save, Apply is
        ' disabled again.
        SaveProperties()
        RefreshChart()
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' OK applies the pending changes to the class and closes.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Without pending edits OK only closes, and the class is not written again.
        If bNeedToSaveChanges Then
            SaveProperties()
            RefreshChart()
        End If
        ' DialogResult is set before Close, so the caller's ShowDialog returns OK.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The temporary copies are simply dropped. Anything saved earlier with Apply or through
        ' the save prompt stays in the class.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Creates a new class as a copy of the selected one, adds it to the project and edits it.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' The prompt must come before mProperties is replaced, since SaveProperties writes into
        ' the class that is being edited at that moment.
        AskToSaveChanges()

        ' The copy is made from the stored class, so edits declined at the prompt are not copied.
        ' For example, a class named "Design" gives "Design (Copy)".
        Dim lNewProperties As cProperties = mProperties.Clone(mProject)
        lNewProperties.Name = mProperties.Name & " (Copy)"
        mProject.PropertiesCollection.Add(lNewProperties)

        ' The copy becomes the edited class. Reloading lists it in the class combo and shows its
        ' values with no pending change.
        mProperties = lNewProperties
        InitializeTempVariables()
        LoadProperties()
        cboProperties.Focus()
    End Sub

    ''' <summary>
    ''' Removes the selected class from the project. The project's default class stays; activities of
    ''' a removed class are moved to the default class.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Nothing is deleted when the project has no default class, or when the edited class is
        ' the default class itself.
        Dim lDefault As cProperties = mProject.DefaultTaskProperties
        If lDefault Is Nothing OrElse lDefault.globalID = mProperties.globalID Then
            MsgBox("Cannot Delete the Default Class: " & mProperties.Name, MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Activities are found by the class's numeric ID, while the dialog elsewhere matches
        ' classes by globalID.
        Dim lTasks As colTasks = mProject.Tasks.TasksAssignedToPropertyID(mProperties.ID)
        Dim lMsg As String = "Delete Class: " & mProperties.Name & " ?"
        ' For example, with three activities the question reads "Delete Class: Design ?" followed
        ' on a new line by "3 Activities are moved to Class:" and the default class name.
        If lTasks.Count > 0 Then lMsg = lMsg & vbCrLf & lTasks.Count & " Activities are moved to Class: " & lDefault.Name
        If MsgBox(lMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' The activities are moved to the default class before the class is removed. Each moved
        ' activity gets TaskSpanChange set.
        If lTasks.Count > 0 Then
            lTasks.AssignTasksToNewClass(lDefault)
            For Each lTask As cTask In lTasks.TaskList
                lTask.TaskSpanChange = True
            Next
        End If
        mProject.PropertiesCollection.Remove(mProperties)

        ' The dialog then edits the default class. Pending edits of the deleted class are dropped,
        ' because LoadProperties clears the pending flag.
        mProperties = lDefault
        InitializeTempVariables()
        LoadProperties()
        RefreshChart()
    End Sub

    ''' <summary>
    ''' Before another class is edited, pending edits of this one are saved or dropped.
    ''' </summary>
    Private Sub AskToSaveChanges()
        ' Asks only when edits are pending. Answering Yes saves and repaints the chart.
        If Not bNeedToSaveChanges Then Exit Sub
        If MsgBox("Save Changes to Class: " & mProperties.Name & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            SaveProperties()
            RefreshChart()
        End If
        ' The flag is cleared even on No. The caller then overwrites the temporary values from the
        ' next class, so the declined edits are lost.
        bNeedToSaveChanges = False
    End Sub

#End Region

#Region "Class, Calendar and Duration"

    ''' <summary>
    ''' Reacts only when a different class object is picked. Typed text that matches no item gives a
    ''' null SelectedItem, and choosing the same globalID does nothing.
    ''' </summary>
    Private Sub cboProperties_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProperties.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub

        Dim lProperties As cProperties = TryCast(cboProperties.SelectedItem, cProperties)
        If lProperties Is Nothing Then Exit Sub
        If lProperties.globalID = mProperties.globalID Then Exit Sub

        ' The prompt comes first because SaveProperties writes into mProperties, which is replaced
        ' on the next line.
        AskToSaveChanges()
        mProperties = lProperties
        InitializeTempVariables()
        LoadProperties()
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' The class name is typed in the class list: Enter takes it, Escape restores the stored name.
    ''' </summary>
    Private Sub cboProperties_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProperties.KeyUp
        If Not bFormLoaded Then Exit Sub

        Select Case e.KeyCode
            ' Enter marks a pending rename only when the text is not blank and differs from the
            ' stored name. For example, "Design2" against "Design" enables Apply. Focus then moves
            ' to Apply.
            Case Keys.Enter
                e.Handled = True
                If cboProperties.Text.Trim <> "" And cboProperties.Text <> mProperties.Name Then SetNeedToSaveChanges()
                btnApply.Focus()
            Case Keys.Escape
                e.Handled = True
                ' Escape puts the stored name back and marks nothing.
                cboProperties.Text = mProperties.Name
        End Select
    End Sub

    ''' <summary>
    ''' Repeats the Enter test when focus leaves the list, so a typed name counts even without
    ''' Enter.
    ''' </summary>
    Private Sub cboProperties_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProperties.Validated
        If Not bFormLoaded Then Exit Sub

        If cboProperties.Text.Trim <> "" And cboProperties.Text <> mProperties.Name Then SetNeedToSaveChanges()
    End Sub

    ''' <summary>
    ''' Only the label and the pending flag change here. The class takes the calendar in
    ''' SaveProperties, which reads the list's selection again.
    ''' </summary>
    Private Sub cboClassCalendar_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboClassCalendar.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub

        Dim lCalendar As cCalendar = TryCast(cboClassCalendar.SelectedItem, cCalendar)
        If lCalendar Is Nothing Then Exit Sub
        tCalID = lCalendar.ID
        lblCalendarGUID.Text = lCalendar.globalID
        SetNeedToSaveChanges()
    End Sub

    Private Sub chkCalendarUpdateForActivitiesOnClassCalendarChange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCalendarUpdateForActivitiesOnClassCalendarChange.CheckedChanged
        If Not bFormLoaded Then Exit Sub
        SetNeedToSaveChanges()
    End Sub

    ''' <summary>
    ''' The Tag set in LoadProperties gives the enum value directly. The chart receives it on save.
    ''' </summary>
    Private Sub rbnDuration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnDurationTypeSpan.Click, rbnDurationTypeWork.Click
        If Not bFormLoaded Then Exit Sub

        tTaskDurationType = CType(CType(sender, RadioButton).Tag, eDurationType)
        SetNeedToSaveChanges()
        btnOK.Focus()
    End Sub

#End Region

#Region "Activity Bar and Progress Line"

    Private Sub rbnTaskStyle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnTaskStyleLineRound.Click, rbnTaskStyleLineSqRnd.Click, rbnTaskStyleLineSquare.Click, rbnTaskStyleRectangle.Click
        If Not bFormLoaded Then Exit Sub

        ' tTaskDisplayStyle is refilled from the buttons, so it always matches the checked one.
        ' The preview repaint then draws a rectangle or a line.
        tTaskDisplayStyle = SaveTaskStyle()
        ' The height can be set only for the rectangle style.
        nudTaskRectangleHeight.Enabled = (tTaskDisplayStyle = eTaskBarStyle.Rectangle)
        SetNeedToSaveChanges()
        pbxTaskLineStyle.Refresh()
        btnOK.Focus()
    End Sub

    Private Sub nudTaskRectangleHeight_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTaskRectangleHeight.ValueChanged
        If Not bFormLoaded Then Exit Sub

        ' The height is kept in inches. The preview turns it into pixels with sPixelsYPerInch.
        tTaskRectangleHeightInches = CSng(nudTaskRectangleHeight.Value)
        SetNeedToSaveChanges()
        pbxTaskLineStyle.Refresh()
    End Sub

    ''' <summary>
    ''' Bar and progress line widths, in inches, set on the line style the box is tagged with.
    ''' </summary>
    Private Sub nudTaskLineWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTaskLineWidth.ValueChanged, nudTaskProgressLineWidth.ValueChanged
        If Not bFormLoaded Then Exit Sub

        ' Both width boxes share this handler. The edited line style comes from the sender's Tag,
        ' and both previews are repainted because either may have changed.
        Dim lNud As NumericUpDown = CType(sender, NumericUpDown)
        If TypeOf lNud.Tag Is cLineStyle Then
            CType(lNud.Tag, cLineStyle).SetLineWidthInches(CSng(lNud.Value), sPixelsYPerInch)
        End If
        SetNeedToSaveChanges()
        pbxTaskLineStyle.Refresh()
        pbxTaskProgressLineStyle.Refresh()
    End Sub

    Private Sub nudTaskProgressLineOffset_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTaskProgressLineOffset.ValueChanged
        If Not bFormLoaded Then Exit Sub

        ' The offset is only stored. None of the previews draws it.
        tTaskLineProgressOffsetInches = CSng(nudTaskProgressLineOffset.Value)
        SetNeedToSaveChanges()
    End Sub

    Private Sub cboTaskLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTaskLineStyle.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub
        If cboTaskLineStyle.SelectedIndex < 0 Then Exit Sub

        ' The list index is cast straight to DashStyle. For example, index 2 becomes
        ' DashStyle.Dot, and index 0 becomes Solid.
        tTaskLineStyle.SetLineDashStyle(CType(cboTaskLineStyle.SelectedIndex, DashStyle))
        SetNeedToSaveChanges()
        pbxTaskLineStyle.Refresh()
    End Sub

    ''' <summary>
    ''' Dash styles 0 to 4, or "Pattern" (index 5), which draws the progress with the hatch brush.
    ''' </summary>
    Private Sub cboTaskProgressLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTaskProgressLineStyle.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub
        If cboTaskProgressLineStyle.SelectedIndex < 0 Then Exit Sub

        ' "Pattern" leaves the dash style untouched, so switching back shows the last dash.
        ' SaveProperties stores the choice as DisplayTaskProgressAsHatchStyle.
        If cboTaskProgressLineStyle.SelectedIndex = 5 Then
            ShowProgressHatch(True)
        Else
            tTaskLineProgressStyle.SetLineDashStyle(CType(cboTaskProgressLineStyle.SelectedIndex, DashStyle))
            ShowProgressHatch(False)
        End If
        SetNeedToSaveChanges()
        pbxTaskProgressLineStyle.Refresh()
    End Sub

    ''' <summary>
    ''' Draws from the line style in the Tag. The bar shape comes from the checked button rather
    ''' than tTaskDisplayStyle.
    ''' </summary>
    Private Sub pbxTaskLineStyle_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxTaskLineStyle.Paint
        Dim lPbx As PictureBox = CType(sender, PictureBox)
        If Not TypeOf lPbx.Tag Is cLineStyle Then Exit Sub

        Dim lLineStyle As cLineStyle = CType(lPbx.Tag, cLineStyle)
        Dim lY As Integer = lPbx.Height \ 2
        If rbnTaskStyleRectangle.Checked Then
            ' For example, a 60-pixel box and a 0.25-inch height at 96 pixels per inch give a
            ' 24-pixel bar centred at y 30. The bar runs from y 18 and is inset 4 pixels left and
            ' right.
            Dim lHeight As Single = tTaskRectangleHeightInches * sPixelsYPerInch
            Dim lRect As New RectangleF(4, lY - lHeight / 2, lPbx.Width - 8, lHeight)
            Using lBrush As New SolidBrush(tTaskLineNormalColor)
                e.Graphics.FillRectangle(lBrush, lRect)
            End Using
            e.Graphics.DrawRectangle(lLineStyle.LinePen, lRect.X, lRect.Y, lRect.Width, lRect.Height)
        Else
            e.Graphics.DrawLine(lLineStyle.LinePen, 4, lY, lPbx.Width - 4, lY)
        End If
    End Sub

    Private Sub pbxTaskProgressLineStyle_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxTaskProgressLineStyle.Paint
        Dim lPbx As PictureBox = CType(sender, PictureBox)
        If Not TypeOf lPbx.Tag Is cLineStyle Then Exit Sub

        Dim lLineStyle As cLineStyle = CType(lPbx.Tag, cLineStyle)
        Dim lY As Integer = lPbx.Height \ 2
        ' With "Pattern" chosen, a temporary pen built from the hatch brush draws the line at the
        ' style's pixel width. The Using block disposes that pen after the draw.
        If cboTaskProgressLineStyle.SelectedIndex = 5 And tTaskProgressHatchBrush IsNot Nothing Then
            Using lPen As New Pen(tTaskProgressHatchBrush, lLineStyle.LineWidthPixels)
                e.Graphics.DrawLine(lPen, 4, lY, lPbx.Width - 4, lY)
            End Using
        Else
            e.Graphics.DrawLine(lLineStyle.LinePen, 4, lY, lPbx.Width - 4, lY)
        End If
    End Sub

    ''' <summary>
    ''' Picks the hatch style and colours of the progress pattern.
    ''' </summary>
    Private Sub pbxTaskProgressLineHatch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxTaskProgressLineHatch.Click
        If Not bFormLoaded Then Exit Sub

        ' The hatch dialog opens with the current style and colours. Only OK changes the temporary
        ' values.
        Dim lHatchDialog As New frmBrushHatchSelect(mProject, tTaskProgressHatchForeColor, tTaskProgressHatchBackColor, tTaskProgressHatchStyle)
        If lHatchDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            tTaskProgressHatchStyle = lHatchDialog.SelectedHatchStyle
            tTaskProgressHatchForeColor = lHatchDialog.SelectedForeColor
            tTaskProgressHatchBackColor = lHatchDialog.SelectedBackColor
            ' A hatch brush keeps its style and colours, so a new one is built.
            If tTaskProgressHatchBrush IsNot Nothing Then tTaskProgressHatchBrush.Dispose()
            tTaskProgressHatchBrush = New HatchBrush(tTaskProgressHatchStyle, tTaskProgressHatchForeColor, tTaskProgressHatchBackColor)
            SetNeedToSaveChanges()
        End If
        ' Both hatch views repaint whatever the dialog result, so a cancelled dialog shows the
        ' unchanged brush.
        pbxTaskProgressLineHatch.Refresh()
        pbxTaskProgressLineStyle.Refresh()
        btnOK.Focus()
    End Sub

    Private Sub pbxTaskProgressLineHatch_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxTaskProgressLineHatch.Paint
        If tTaskProgressHatchBrush Is Nothing Then Exit Sub
        ' Fills the fixed rectangle taken when the temporary values were set up.
        e.Graphics.FillRectangle(tTaskProgressHatchBrush, tTaskProgressHatchBox)
    End Sub

#End Region

#Region "Colours"

    ''' <summary>
    ''' Every colour box opens the colour dialog. A box tagged with a line style colours that style;
    ''' the others are matched by name to the colour they stand for.
    ''' </summary>
    Private Sub txtColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMileStoneBorderColor.Click, txtMileStoneCompleteColor.Click, txtMileStoneFillColor.Click, txtMileStoneNameBackColor.Click, txtMileStoneNameBorderColor.Click, txtMileStoneNameColor.Click, txtNormalTaskColor.Click, txtTaskCompleteColor.Click, txtTaskLineColor.Click, txtTaskNameBackColor.Click, txtTaskNameBorderColor.Click, txtTaskNameFontColor.Click, txtTaskProgressLineColor.Click
        If Not bFormLoaded Then Exit Sub

        ' The dialog opens on the box's current colour. The project's custom colours are shared
        ' with it and read back only when the list is not empty.
        Dim lTextBox As TextBox = CType(sender, TextBox)
        Dim lColorDialog As New ColorDialog
        lColorDialog.Color = lTextBox.BackColor
        If mProject.Properties.CustomColors IsNot Nothing Then
            If mProject.Properties.CustomColors.Length > 0 Then lColorDialog.CustomColors = mProject.Properties.CustomColors
        End If
        If lColorDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            lTextBox.BackColor = lColorDialog.Color
            If lColorDialog.CustomColors.Length > 0 Then mProject.Properties.CustomColors = lColorDialog.CustomColors

            ' A tagged box colours its line style. The name test below then updates the matching
            ' temporary colour. The two line colour boxes match both tests. Border colour boxes
            ' match only the Tag.
            If TypeOf lTextBox.Tag Is cLineStyle Then
                CType(lTextBox.Tag, cLineStyle).LineColorRGB = lColorDialog.Color
            End If
            Select Case lTextBox.Name
                Case "txtTaskLineColor"
                    tTaskLineColor = lColorDialog.Color
                Case "txtTaskProgressLineColor"
                    tTaskLineProgressColor = lColorDialog.Color
                Case "txtNormalTaskColor"
                    tTaskLineNormalColor = lColorDialog.Color
                Case "txtTaskCompleteColor"
                    tTaskLineCompleteColor = lColorDialog.Color
                Case "txtTaskNameFontColor"
                    tPropertiesTaskName.ForeColor = lColorDialog.Color
                Case "txtTaskNameBackColor"
                    tPropertiesTaskName.BackColor = lColorDialog.Color
                Case "txtMileStoneNameColor"
                    tPropertiesMileStoneName.ForeColor = lColorDialog.Color
                Case "txtMileStoneNameBackColor"
                    tPropertiesMileStoneName.BackColor = lColorDialog.Color
                Case "txtMileStoneFillColor"
                    tPropertiesMileStone.FillColor = lColorDialog.Color
                Case "txtMileStoneCompleteColor"
                    tPropertiesMileStone.CompleteColor = lColorDialog.Color
            End Select
            SetNeedToSaveChanges()
        End If
        btnOK.Focus()
        RefreshPreviews()
    End Sub

    ''' <summary>
    ''' Repaints the five previews, which draw from the temporary values.
    ''' </summary>
    Private Sub RefreshPreviews()
        ' Each preview reads its own Tag or the temporary values, so repainting all five covers
        ' any colour change.
        pbxTaskLineStyle.Refresh()
        pbxTaskProgressLineStyle.Refresh()
        pbxTaskName.Refresh()
        pbxMileStoneName.Refresh()
        pbxMileStoneBorderLineStyle.Refresh()
    End Sub

    ''' <summary>
    ''' Transparency (0 to 255) of the name backgrounds and of the milestone fill.
    ''' </summary>
    Private Sub tbarTransparency_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbarMileStoneFillTransparency.Scroll, tbarMileStoneNameBackTransparency.Scroll, tbarTaskNameBackTransparency.Scroll
        If Not bFormLoaded Then Exit Sub

        ' Each bar is matched by name, and only the preview that shows its value is repainted.
        Dim lTbar As TrackBar = CType(sender, TrackBar)
        Select Case lTbar.Name
            Case "tbarTaskNameBackTransparency"
                tPropertiesTaskName.BackColorTransparency = lTbar.Value
                pbxTaskName.Refresh()
            Case "tbarMileStoneNameBackTransparency"
                tPropertiesMileStoneName.BackColorTransparency = lTbar.Value
                pbxMileStoneName.Refresh()
            Case "tbarMileStoneFillTransparency"
                tPropertiesMileStone.FillColorTransparency = lTbar.Value
                pbxMileStoneBorderLineStyle.Refresh()
        End Select
        SetNeedToSaveChanges()
    End Sub

#End Region

#Region "Activity and MileStone Names"

    ''' <summary>
    ''' The name previews: the box in its back colour, its border when shown, and the font's own name
    ''' as sample text in the name colour.
    ''' </summary>
    Private Sub pbxName_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxMileStoneName.Paint, pbxTaskName.Paint
        ' Draws inside a 4-pixel inset, using the brushes and format of the name object in the
        ' Tag. With AllCaps set, a font named "Arial" shows as "ARIAL".
        Dim lPbx As PictureBox = CType(sender, PictureBox)
        If Not TypeOf lPbx.Tag Is cPropertiesTextBox Then Exit Sub

        Dim lName As cPropertiesTextBox = CType(lPbx.Tag, cPropertiesTextBox)
        Dim lRect As New Rectangle(4, 4, lPbx.Width - 8, lPbx.Height - 8)
        e.Graphics.FillRectangle(lName.TextBoxBrush, lRect)
        If lName.DisplayBorderLine = True Then e.Graphics.DrawRectangle(lName.BorderLineStyle.LinePen, lRect)
        Dim lText As String = lName.TextFont.Name
        If lName.AllCaps = True Then lText = lText.ToUpper
        e.Graphics.DrawString(lText, lName.TextFont, lName.TextBrush, lRect, lName.TextFormat)
    End Sub

    ''' <summary>
    ''' Picks the font of the name the preview shows.
    ''' </summary>
    Private Sub pbxName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxMileStoneName.Click, pbxTaskName.Click
        If Not bFormLoaded Then Exit Sub

        Dim lPbx As PictureBox = CType(sender, PictureBox)
        If Not TypeOf lPbx.Tag Is cPropertiesTextBox Then Exit Sub

        ' Works on the Tag object, so the same handler serves the activity and milestone name
        ' defaults.
        Dim lName As cPropertiesTextBox = CType(lPbx.Tag, cPropertiesTextBox)
        Dim lFontDialog As New FontDialog
        ' The dialog works on a clone, so the stored font changes only on OK.
        lFontDialog.Font = CType(lName.TextFont.Clone, Font)
        If lFontDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            lName.TextFont = lFontDialog.Font
            SetNeedToSaveChanges()
        End If
        btnOK.Focus()
        lPbx.Refresh()
    End Sub

    Private Sub chkName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMileStoneNameAllCaps.Click, chkMileStoneNameShowBorder.Click, chkTaskNameAllCaps.Click, chkTaskNameShowBorder.Click
        If Not bFormLoaded Then Exit Sub

        ' The checkbox is matched by name to the flag it sets. Both previews repaint because
        ' either may have changed.
        Dim lChk As CheckBox = CType(sender, CheckBox)
        Select Case lChk.Name
            Case "chkTaskNameAllCaps"
                tPropertiesTaskName.AllCaps = lChk.Checked
            Case "chkTaskNameShowBorder"
                tPropertiesTaskName.DisplayBorderLine = lChk.Checked
            Case "chkMileStoneNameAllCaps"
                tPropertiesMileStoneName.AllCaps = lChk.Checked
            Case "chkMileStoneNameShowBorder"
                tPropertiesMileStoneName.DisplayBorderLine = lChk.Checked
        End Select
        SetNeedToSaveChanges()
        pbxTaskName.Refresh()
        pbxMileStoneName.Refresh()
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' Width, dash style of the name borders: the controls are tagged with the border line style.
    ''' </summary>
    Private Sub nudNameBorderWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMileStoneNameBorderWidth.ValueChanged, nudTaskNameBorderWidth.ValueChanged
        If Not bFormLoaded Then Exit Sub

        ' The width box's Tag is the border line style. The width in inches is turned into pixels
        ' with sPixelsXPerInch.
        Dim lNud As NumericUpDown = CType(sender, NumericUpDown)
        If TypeOf lNud.Tag Is cLineStyle Then
            CType(lNud.Tag, cLineStyle).SetLineWidthInches(CSng(lNud.Value), sPixelsXPerInch)
        End If
        SetNeedToSaveChanges()
        pbxTaskName.Refresh()
        pbxMileStoneName.Refresh()
    End Sub

    Private Sub cboNameBorderStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMileStoneNameBorderStyle.SelectedIndexChanged, cboTaskNameBorderStyle.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub

        ' A cleared selection gives index -1 and is ignored. Otherwise the index is cast to
        ' DashStyle, as in the bar lists.
        Dim lCbo As ComboBox = CType(sender, ComboBox)
        If lCbo.SelectedIndex < 0 Then Exit Sub
        If TypeOf lCbo.Tag Is cLineStyle Then
            CType(lCbo.Tag, cLineStyle).SetLineDashStyle(CType(lCbo.SelectedIndex, DashStyle))
        End If
        SetNeedToSaveChanges()
        pbxTaskName.Refresh()
        pbxMileStoneName.Refresh()
    End Sub

    ''' <summary>
    ''' Minimum name width and name offsets, in inches.
    ''' </summary>
    Private Sub nudName_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMileStoneNameMinLength.ValueChanged, nudMileStoneNameXOffsetInches.ValueChanged, nudMileStoneNameYOffsetInches.ValueChanged, nudTaskNameMinLength.ValueChanged, nudTaskNameXOffsetInches.ValueChanged, nudTaskNameYOffsetInches.ValueChanged
        If Not bFormLoaded Then Exit Sub

        ' The decimal is converted to Single and routed by control name. No preview shows these
        ' values, so nothing is repainted.
        Dim lNud As NumericUpDown = CType(sender, NumericUpDown)
        Dim lValue As Single = CSng(lNud.Value)
        Select Case lNud.Name
            Case "nudTaskNameMinLength"
                tPropertiesTaskName.TextMinWidthInches = lValue
            Case "nudTaskNameXOffsetInches"
                tPropertiesTaskName.NameOffsetXInches = lValue
            Case "nudTaskNameYOffsetInches"
                tPropertiesTaskName.NameOffsetYInches = lValue
            Case "nudMileStoneNameMinLength"
                tPropertiesMileStoneName.TextMinWidthInches = lValue
            Case "nudMileStoneNameXOffsetInches"
                tPropertiesMileStoneName.NameOffsetXInches = lValue
            Case "nudMileStoneNameYOffsetInches"
                tPropertiesMileStoneName.NameOffsetYInches = lValue
        End Select
        SetNeedToSaveChanges()
    End Sub

    ''' <summary>
    ''' How a name box is sized: to fit the name (activities only), scaled with the chart, or fixed.
    ''' The setters keep the three exclusive.
    ''' </summary>
    Private Sub rbnNameSizing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnMileStoneNameAutoScale.CheckedChanged, rbnMileStoneNameFixed.CheckedChanged, rbnTaskNameAutoScale.CheckedChanged, rbnTaskNameAutoSize.CheckedChanged, rbnTaskNameFixed.CheckedChanged
        If Not bFormLoaded Then Exit Sub

        Dim lRbn As RadioButton = CType(sender, RadioButton)
        ' CheckedChanged fires for the button turning off as well as for the one turning on. Only
        ' the newly checked button is acted on, so each choice is applied once.
        If Not lRbn.Checked Then Exit Sub
        Select Case lRbn.Name
            Case "rbnTaskNameAutoSize"
                tPropertiesTaskName.AutoSize = True
            Case "rbnTaskNameAutoScale"
                tPropertiesTaskName.AutoScale = True
            Case "rbnTaskNameFixed"
                tPropertiesTaskName.Fixed = True
            Case "rbnMileStoneNameAutoScale"
                tPropertiesMileStoneName.AutoScale = True
            Case "rbnMileStoneNameFixed"
                tPropertiesMileStoneName.Fixed = True
        End Select
        SetNeedToSaveChanges()
    End Sub

#End Region

#Region "MileStone Symbol"

    Private Sub cboMileStoneSymbolStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMileStoneSymbolStyle.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub
        If cboMileStoneSymbolStyle.SelectedIndex < 0 Then Exit Sub

        ' The outline is built for the new symbol, then rotated.
        With tPropertiesMileStone
            ' The list index is cast to the symbol enum. The unrotated outline is rebuilt first,
            ' because the rotation works from it.
            .MileStoneSymbol = CType(cboMileStoneSymbolStyle.SelectedIndex, eMileStoneSymbolType)
            .MileStoneBorderPath = .InitSymbol(.MileStoneSymbol)
            .MileStoneBorderPathRotated = .RotateSymbol(100)
        End With
        SetNeedToSaveChanges()
        pbxMileStoneBorderLineStyle.Refresh()
    End Sub

    Private Sub nudMileStoneHeight_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMileStoneHeight.ValueChanged
        If Not bFormLoaded Then Exit Sub

        With tPropertiesMileStone
            ' The height is stored, the outline is rebuilt, and then it is rotated again so the
            ' preview shows the new size.
            .HeightInches = CSng(nudMileStoneHeight.Value)
            .MileStoneBorderPath = .InitSymbol(CSng(nudMileStoneHeight.Value))
            .MileStoneBorderPathRotated = .RotateSymbol(100)
        End With
        SetNeedToSaveChanges()
        pbxMileStoneBorderLineStyle.Refresh()
    End Sub

    Private Sub nudMileStoneRotation_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMileStoneRotation.ValueChanged
        If Not bFormLoaded Then Exit Sub

        With tPropertiesMileStone
            ' Only the rotation changes, so the existing outline is rotated again and not rebuilt.
            .RotatedDegrees = CInt(nudMileStoneRotation.Value)
            .MileStoneBorderPathRotated = .RotateSymbol(100)
        End With
        SetNeedToSaveChanges()
        pbxMileStoneBorderLineStyle.Refresh()
    End Sub

    Private Sub nudMileStoneBorderLineWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMileStoneBorderLineWidth.ValueChanged
        If Not bFormLoaded Then Exit Sub

        ' Writes straight to the milestone border style, which is the object tagged on the border
        ' controls.
        tPropertiesMileStone.BorderStyle.SetLineWidthInches(CSng(nudMileStoneBorderLineWidth.Value), sPixelsXPerInch)
        SetNeedToSaveChanges()
        pbxMileStoneBorderLineStyle.Refresh()
    End Sub

    Private Sub cboMileStoneBorderLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMileStoneBorderLineStyle.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub
        If cboMileStoneBorderLineStyle.SelectedIndex < 0 Then Exit Sub

        ' A cleared selection is ignored. Otherwise the index is cast to DashStyle.
        tPropertiesMileStone.BorderStyle.SetLineDashStyle(CType(cboMileStoneBorderLineStyle.SelectedIndex, DashStyle))
        SetNeedToSaveChanges()
        pbxMileStoneBorderLineStyle.Refresh()
    End Sub

    Private Sub rbnMileStoneDayLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnMileStoneLocationDayCenter.Click, rbnMileStoneLocationDayEnd.Click, rbnMileStoneLocationDayStart.Click
        If Not bFormLoaded Then Exit Sub

        ' The Tag was set in LoadMileStoneProperties, so the button gives its location enum value
        ' directly.
        tPropertiesMileStone.DayLocation = CType(CType(sender, RadioButton).Tag, eMileStoneDayLocation)
        SetNeedToSaveChanges()
        btnOK.Focus()
    End Sub

    Private Sub rbnMileStoneRowLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnMilestoneLocationRowBottom.Click, rbnMilestoneLocationRowCenter.Click, rbnMilestoneLocationRowTop.Click
        If Not bFormLoaded Then Exit Sub

        ' Same pattern as the day location: the button's Tag is the row location enum value.
        tPropertiesMileStone.RowLocation = CType(CType(sender, RadioButton).Tag, eMileStoneRowLocation)
        SetNeedToSaveChanges()
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' The milestone symbol, filled and outlined, at the centre of its preview box.
    ''' </summary>
    Private Sub pbxMileStoneBorderLineStyle_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxMileStoneBorderLineStyle.Paint
        ' With no milestone settings, or with an empty outline, nothing is drawn.
        If tPropertiesMileStone Is Nothing Then Exit Sub
        Dim lPbx As PictureBox = CType(sender, PictureBox)
        With tPropertiesMileStone
            If .MileStoneBorderPath Is Nothing OrElse .MileStoneBorderPath.Length = 0 Then Exit Sub
            ' The rotated outline is offset to the centre of the box, and the offset copy is then
            ' filled and outlined.
            .MileStoneCenter(New Size(lPbx.Width \ 2, lPbx.Height \ 2))
            e.Graphics.FillPolygon(.BrushFill, .MileStoneBorderPathRotatedOffset)
            e.Graphics.DrawPolygon(.BorderStyle.LinePen, .MileStoneBorderPathRotatedOffset)
        End With
    End Sub

#End Region

End Class
