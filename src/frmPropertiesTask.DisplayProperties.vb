' Lets the user edit one task's scheduling and display settings by copying them into form-level
' temporary fields (the t-prefixed ones), changing those temporaries through the controls, and
' writing them back only when Apply runs SaveProperties. frm_Load fills the controls from
' mDisplayedTask, then calls InitializeTempVariables and DisplayTask, while LoadProperties and
' LoadTaskDisplayProperties push values into the controls. The bFormLoaded flag is False while
' controls are filled from code, so every change handler that checks it returns early instead of
' marking changes. Several controls share one cLineStyle or cPropertiesTextBox object through
' their Tag, so an edit made through one control is what the preview boxes paint and what the save
' routines store. Handlers mark pending work with bNeedToSaveChanges and enable btnApply.
Partial Public Class frmPropertiesTask
    Inherits System.Windows.Forms.Form

#Region "Customize Task Values"

    ''' <summary>
    ''' Checks the date in the constraint box against the project span before focus leaves it.
    ''' Setting e.Cancel keeps focus in the box, and the error provider shows the message. The text
    ''' is read from mMonthCalTextBox, while the sender decides which rule applies. After the first
    ''' null check, every exit clears mMonthCalTextBox, so each validation uses it up and the next
    ''' one needs it set again.
    ''' </summary>
    Private Sub txtBoxDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtConstraintDate.Validating
        Dim bTaskChanged As Boolean = False
        Dim bError As Boolean = False 'Use for validating text

        If bFormLoaded = False Then Exit Sub

        ' No validation happens while the month calendar is showing, so a date is not rejected
        ' while it is still being picked.
        If MonthCal.Visible = True Then Exit Sub
        If mMonthCalTextBox Is Nothing Then
            Debug.Print("txtStartFinish_Validating - Nothing to validate")
            Exit Sub
        End If
        If mDisplayedTask Is Nothing Then
            Debug.Print("mDisplayedTask is nothing for txtStartFinish_Validating")
            mMonthCalTextBox = Nothing
            Exit Sub
        End If
        Dim tdate As Date
        Dim txtBox As TextBox
        If TypeOf sender Is TextBox Then
            txtBox = sender
        Else
            Debug.Print("Invalid sender StartFinish_Validating")
            mMonthCalTextBox = Nothing
            Exit Sub
        End If
        Dim sToolTip As String = ""
        If mMonthCalTextBox Is Nothing Then
            e.Cancel = True
            sToolTip = ""
        Else
            Dim t As cTask = mDisplayedTask
            '*****************We have a date ********************************
            If IsDate(mMonthCalTextBox.Text) Then
                ' IsDate has already accepted the text, so TextToDate only ever gets text that
                ' parses.
                tdate = TextToDate(mMonthCalTextBox.Text)

                Select Case txtBox.Name
                    Case "txtConstraintDate"
                        ' Example: if the project runs from day 10 to day 40, day 5 fails this
                        ' test, day 45 fails the next one, and day 20 is written to the task.
                        If tdate < mProject.ProjSpan.FirstDay.DayDate Then
                            '******************INVALID CONSTRAINT **************************
                            sToolTip = "Invalid Constraint Date:" & vbCr & "Constraint Must Be >= Project Start Date"
                            e.Cancel = True
                        ElseIf tdate > mProject.ProjSpan.Lastday.DayDate Then
                            '******************INVALID CONSTRAINT **************************
                            sToolTip = "Invalid Constraint Date:" & vbCr & "Constraint Must Be <= Project Finish Date"
                            e.Cancel = True
                        Else
                            '******************VALID CONSTRAINT Date **************************
                            'SET the new Constraint Date
                            mDisplayedTask.ConstraintDate = tdate
                            bTaskChanged = True
                        End If

                    ' Only txtConstraintDate has a rule. Any other sender returns here without
                    ' touching the error provider.
                    Case Else
                        Debug.Print("Invalid mMonthCalTextBox Name: " & txtBox.Name)
                        mMonthCalTextBox = Nothing
                        Exit Sub
                End Select
            Else
                'Invalid Date String
                sToolTip = "Invalid Date: " & mMonthCalTextBox.Text
                e.Cancel = True
            End If
            If bTaskChanged = True Then mChart.Refresh()
            t = Nothing
        End If
        ' An empty tooltip removes any earlier error shown on the box.
        errProvider.SetError(sender, sToolTip)
        mMonthCalTextBox = Nothing
    End Sub

    ''' <summary>
    ''' Switching the property class takes effect on the task at once. The calendar list is reloaded
    ''' only when the class calendar differs from the task's calendar, and the temporaries are
    ''' rebuilt so the controls show the new class's values.
    ''' </summary>
    Private Sub cboProperties_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProperties.SelectedIndexChanged
        If bFormLoaded = False Then Exit Sub
        Dim cbo As ComboBox = sender
        Dim p As cProperties
        p = cbo.SelectedItem
        If p Is Nothing Then Exit Sub
        If mDisplayedTask Is Nothing Then Exit Sub
        With mDisplayedTask
            If .TaskCalendar.globalID <> p.ClassCalendar.globalID Then
                LoadCalendars(p.ClassCalendar)
            End If
            .Properties = p
            .TaskSpanChange = True
            InitializeTempVariables()
            DisplayTask(Nothing)
            btnApply.Enabled = True
            btnOK.Focus()
        End With
    End Sub

    ''' <summary>
    ''' Opens a color dialog that starts at the box's current color and the project's saved custom
    ''' colors. On OK it writes the color to the box and to the cLineStyle in its Tag, and keeps the
    ''' dialog's custom colors on the project.
    ''' </summary>
    Private Sub TaskLineColor_Click(ByVal sender As Object, ByVal e As EventArgs)
        If bFormLoaded = False Then Exit Sub

        Dim txtbox As TextBox = sender
        Dim colorD As New ColorDialog
        colorD.Color = txtbox.BackColor
        Dim p As cProperties = mProject.Properties
        ' This parses as (CustomColors Is Nothing) = False, which means the array exists.
        If p.CustomColors Is Nothing = False Then
            If p.CustomColors.Length > 0 Then colorD.CustomColors = p.CustomColors
        End If
        Dim result As DialogResult
        result = colorD.ShowDialog
        If result = DialogResult.OK Then
            bNeedToSaveChanges = True
            txtbox.BackColor = colorD.Color
            ' Custom colors are stored on the project's properties, so the next color dialog opens
            ' with the same swatches.
            If colorD.CustomColors.Length > 0 Then p.CustomColors = colorD.CustomColors
            If TypeOf txtbox.Tag Is cLineStyle Then
                Dim lineS As cLineStyle = txtbox.Tag
                lineS.LineColor = txtbox.BackColor
            End If
            btnApply.Enabled = True
        End If
        p = Nothing
        btnOK.Focus()
        Me.Refresh()
    End Sub
    Private Sub cboTaskDisplayLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTaskLineStyle.SelectedIndexChanged
        If bFormLoaded = False Then Exit Sub
        Dim cbo As ComboBox = sender
        ' The Tag holds the shared tTaskLineStyle set in LoadTaskDisplayProperties, so
        ' SetLineDashStyle changes the object the preview paints and the save stores.
        Dim lin As cLineStyle = cbo.Tag
        If cbo.Name = "cboTaskProgressLineStyle" Then
            '******************ONLY ALLOPW Dash, Dot, DashDot, DAshDotDot or hatch; No fancy Custom Styles ***************
            If cbo.SelectedIndex > 5 Then cbo.SelectedIndex = 5
            If cbo.SelectedIndex = 5 Then
                'hatch selected
                txtTaskProgressLineColor.Visible = False
                pbxTaskProgressLineHatch.Visible = True
                mProperties.DisplayTaskProgressAsHatchStyle = True
            Else 'Not hatch selected
                lin.SetLineDashStyle(cbo.SelectedIndex)
                txtTaskProgressLineColor.Visible = True
                pbxTaskProgressLineHatch.Visible = False
                mProperties.DisplayTaskProgressAsHatchStyle = False
            End If
        Else
            ' The index is clamped to 0–4 so only the first five dash styles can be chosen.
            ' Setting SelectedIndex here raises this event once more with the clamped value, and
            ' that pass does the work.
            If cbo.SelectedIndex >= 5 Then cbo.SelectedIndex = 4
            If TypeOf cbo.Tag Is cLineStyle Then
                lin.SetLineDashStyle(cbo.SelectedIndex)
                bNeedToSaveChanges = True
                Me.Refresh()
            End If
        End If
        btnApply.Enabled = True
        btnOK.Focus()
        ' Both previews are repainted because both read the shared line style objects.
        pbxTaskLineStyle.Refresh()
        pbxTaskProgressLineStyle.Refresh()
    End Sub

    ''' <summary>
    ''' In the progress combo, indices 0–4 are dash styles and index 5 means hatch. A higher choice
    ''' is clamped to 5, which raises this event again. Hatch mode hides the progress color box and
    ''' shows the hatch picture instead.
    ''' </summary>
    Private Sub cboTaskProgressLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTaskProgressLineStyle.SelectedIndexChanged
        If bFormLoaded = False Then Exit Sub
        '******************ONLY ALLOPW Dash, Dot, DashDot, DAshDotDot or hatch; No fancy Custom Styles ***************
        If cboTaskProgressLineStyle.SelectedIndex >= 6 Then cboTaskProgressLineStyle.SelectedIndex = 5
        If cboTaskProgressLineStyle.SelectedIndex = 5 Then
            'hatch selected
            txtTaskProgressLineColor.Visible = False
            pbxTaskProgressLineHatch.Visible = True
            ' The hatch flag is written to mProperties itself, not to a temporary, so it is in
            ' force before Apply is pressed.
            mProperties.DisplayTaskProgressAsHatchStyle = True
        Else 'Not hatch selected
            txtTaskProgressLineColor.Visible = True
            pbxTaskProgressLineHatch.Visible = False
            mProperties.DisplayTaskProgressAsHatchStyle = False
        End If
        btnApply.Enabled = True
        btnOK.Focus()
        pbxTaskProgressLineStyle.Refresh()
    End Sub

    ''' <summary>
    ''' One handler serves seven color boxes, and the Tag decides where the new color goes. A
    ''' cLineStyle Tag updates that shared style. A Color Tag is replaced with the new color. The
    ''' Select below then also copies the color into the matching temporary or task-name property.
    ''' </summary>
    Private Sub txtColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtNormalTaskColor.Click, txtTaskLineColor.Click, txtTaskCompleteColor.Click, txtTaskProgressLineColor.Click, txtTaskNameBorderColor.Click, txtTaskNameBackColor.Click, txtTaskNameFontColor.Click
        If bFormLoaded = False Then Exit Sub
        Dim txtBox As TextBox = sender
        Dim colorD As New ColorDialog
        colorD.Color = txtBox.BackColor
        If mProject.Properties.CustomColors Is Nothing = False Then
            If mProject.Properties.CustomColors.Length > 0 Then colorD.CustomColors = mProject.Properties.CustomColors
        End If
        Dim result As DialogResult
        result = colorD.ShowDialog
        If result = DialogResult.OK Then
            txtBox.BackColor = colorD.Color
            If TypeOf txtBox.Tag Is cLineStyle Then
                Dim lineS As cLineStyle = txtBox.Tag
                lineS.LineColor = txtBox.BackColor
            ElseIf TypeOf txtBox.Tag Is Color Then
                ' Color is a value type, so the Tag must be reassigned. Changing a copy of it
                ' would leave the Tag as it was.
                txtBox.Tag = txtBox.BackColor
            End If
            If colorD.CustomColors.Length > 0 Then mProject.Properties.CustomColors = colorD.CustomColors

            ' Boxes not listed here, such as line, progress and border, are handled only through
            ' the shared cLineStyle in their Tag above.
            Select Case txtBox.Name
                Case "txtNormalTaskColor"
                    tTaskLineNormalColor = txtBox.BackColor
                Case "txtTaskCompleteColor"
                    tTaskLineCompleteColor = txtBox.BackColor
                Case "txtTaskNameFontColor"
                    tPropertiesTaskName.ForeColor = txtBox.BackColor
                Case "txtTaskNameBackColor"
                    tPropertiesTaskName.BackColor = txtBox.BackColor
            End Select
            bNeedToSaveChanges = True
            btnApply.Enabled = True
        End If
        btnOK.Focus()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Clearing bFormLoaded first stops the ValueChanged and SelectedIndexChanged handlers from
    ''' treating these programmatic updates as user edits. The flag is set True again near the end.
    ''' </summary>
    Private Sub LoadProperties()
        bFormLoaded = False
        lblGUID.Text = mProperties.globalID
        If mProperties.DisplayTaskProgressAsHatchStyle = True Then
            'hatch selected
            txtTaskProgressLineColor.Visible = False
            pbxTaskProgressLineHatch.Visible = True
        Else 'Not hatch selected
            txtTaskProgressLineColor.Visible = True
            pbxTaskProgressLineHatch.Visible = False
        End If
        tTaskLineHeightInches = mProperties.TaskLineHeightInches
        tTaskRectangleHeightInches = mProperties.TaskRectangleHeightInches

        If mProperties.TaskBarStyle = eTaskBarStyle.Rectangle Then
            nudTaskRectangleHeight.Enabled = True
        Else
            nudTaskRectangleHeight.Enabled = False
        End If
        ' NumericUpDown.Value throws if the value lies outside the control's Minimum to Maximum
        ' range, so the stored height must fit the control's limits.
        nudTaskRectangleHeight.Value = tTaskRectangleHeightInches
        LoadDisplaySettings()
        ' The radio buttons carry their eDurationType in Tag, and tTaskDurationType chooses which
        ' one starts checked.
        rbnDurationTypeSpan.Tag = eDurationType.SpanTime
        rbnDurationTypeWork.Tag = eDurationType.WorkTime
        If tTaskDurationType = eDurationType.SpanTime Then
            rbnDurationTypeSpan.Checked = True
            rbnDurationTypeWork.Checked = False
        Else
            rbnDurationTypeSpan.Checked = False
            rbnDurationTypeWork.Checked = True
        End If
        '************************************** TASK PROGRESS - Temp variables **********************************************************
        'Progress Line Style
        If tTaskProgressHatchBrush IsNot Nothing Then tTaskProgressHatchBrush.Dispose()
        tTaskProgressHatchBrush = New System.Drawing.Drawing2D.HatchBrush(tTaskProgressHatchStyle, tTaskProgressHatchForeColor, tTaskProgressHatchBackColor)
        bFormLoaded = True
        gbActivityNameProperties.Text = "Activity Name Properties - " & mPropertiesName.globalID
        ' The controls now match the stored values, so there is nothing to apply yet.
        btnApply.Enabled = False
        btnOK.Focus()
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Sets the bar-style radios and then the line and name controls. It does not change
    ''' bFormLoaded itself, so if it is called while the flag is True, the change handlers react to
    ''' what it sets.
    ''' </summary>
    Public Sub LoadDisplaySettings()
        LoadTaskStyle(mProperties.TaskBarStyle)
        LoadTaskDisplayProperties()
    End Sub
    Private Sub LoadTaskDisplayProperties()
        chkFillEndHandle.Checked = tTaskFillEndHandle
        '***************** ACTIVITY LINE If Using LineStyle as Type ****************************
        txtNormalTaskColor.Tag = tTaskLineNormalColor
        txtNormalTaskColor.BackColor = tTaskLineNormalColor
        txtTaskCompleteColor.BackColor = tTaskLineCompleteColor
        'Progress Line Style
        If tTaskProgressHatchBrush IsNot Nothing Then tTaskProgressHatchBrush.Dispose()
        tTaskProgressHatchBrush = New System.Drawing.Drawing2D.HatchBrush(tTaskProgressHatchStyle, tTaskProgressHatchForeColor, tTaskProgressHatchBackColor)
        With tTaskLineStyle
            txtTaskLineColor.BackColor = .LineColorRGB
            nudTaskLineWidth.Value = .LineWidthInches
            ' The same tTaskLineStyle object is placed in four Tags: width, color, combo and
            ' preview. An edit through any of them shows in pbxTaskLineStyle and is saved by
            ' SaveClassDisplaySettings.
            nudTaskLineWidth.Tag = tTaskLineStyle
            txtTaskLineColor.Tag = tTaskLineStyle
            cboTaskLineStyle.Tag = (tTaskLineStyle)
            pbxTaskLineStyle.Tag = (tTaskLineStyle)
            ' A dash style index beyond the combo's items leaves the selection as it is. For
            ' example, with six items, style 7 is ignored.
            If .LineDashStyle < cboTaskLineStyle.Items.Count Then cboTaskLineStyle.SelectedIndex = .LineDashStyle
        End With
        'Progress Line Style
        With tTaskLineProgressStyle
            txtTaskProgressLineColor.BackColor = .LineColorRGB
            nudTaskProgressLineWidth.Value = .LineWidthInches
            nudTaskProgressLineWidth.Tag = tTaskLineProgressStyle
            txtTaskProgressLineColor.Tag = tTaskLineProgressStyle
            cboTaskProgressLineStyle.Tag = tTaskLineProgressStyle
            pbxTaskProgressLineStyle.Tag = tTaskLineProgressStyle
            If .LineDashStyle < cboTaskProgressLineStyle.Items.Count Then cboTaskProgressLineStyle.SelectedIndex = .LineDashStyle
            nudTaskProgressLineOffset.Value = tTaskLineProgressOffsetInches
        End With
        '********************** TASK NAME PROPERTIES *********************************************
        With tPropertiesTaskName
            pbxTaskName.Tag = tPropertiesTaskName
            ' An out-of-range minimum width is reset to half an inch before it is assigned, so the
            ' up-down control does not throw. Only the upper limit is checked.
            If .TextMinWidthInches > nudTaskNameMinLength.Maximum Then .TextMinWidthInches = 0.5
            nudTaskNameMinLength.Value = .TextMinWidthInches
            chkTaskNameAllCaps.Checked = .AllCaps
            chkTaskNameShowBorder.Checked = .DisplayBorderLine
            txtTaskNameBorderColor.Tag = .BorderLineStyle
            nudTaskNameBorderWidth.Value = .BorderLineStyle.LineWidthInches
            nudTaskNameBorderWidth.Tag = .BorderLineStyle
            txtTaskNameFontColor.BackColor = .ForeColor
            txtTaskNameBackColor.BackColor = .BackColorRGB
            tbarTaskNameBackTransparency.Value = .BackColorTransparency

        End With
        ' In hatch mode the progress combo is forced to index 5. Otherwise it shows the progress
        ' style's own dash index.
        If mProperties.DisplayTaskProgressAsHatchStyle = True Then
            'hatch selected
            txtTaskProgressLineColor.Visible = False
            pbxTaskProgressLineHatch.Visible = True
            cboTaskProgressLineStyle.SelectedIndex = 5
        Else 'Not hatch selected
            txtTaskProgressLineColor.Visible = True
            pbxTaskProgressLineHatch.Visible = False
            If tTaskLineProgressStyle.LineDashStyle < cboTaskProgressLineStyle.Items.Count Then cboTaskProgressLineStyle.SelectedIndex = tTaskLineProgressStyle.LineDashStyle
        End If
    End Sub
    ''' <summary>
    ''' Checks exactly one style radio. An unknown style falls back to LineSquare, the same fallback
    ''' SaveTaskStyle uses.
    ''' </summary>
    Private Sub LoadTaskStyle(ByVal pStyle As eTaskBarStyle)
        Select Case pStyle
            Case eTaskBarStyle.Rectangle
                rbnTaskStyleRectangle.Checked = True
                rbnTaskStyleLineSquare.Checked = False
                rbnTaskStyleLineRound.Checked = False
                rbnTaskStyleLineSqRnd.Checked = False
            Case eTaskBarStyle.LineSquare
                rbnTaskStyleRectangle.Checked = False
                rbnTaskStyleLineSquare.Checked = True
                rbnTaskStyleLineRound.Checked = False
                rbnTaskStyleLineSqRnd.Checked = False
            Case eTaskBarStyle.LineCircle 'LineRound
                rbnTaskStyleRectangle.Checked = False
                rbnTaskStyleLineSquare.Checked = False
                rbnTaskStyleLineRound.Checked = True
                rbnTaskStyleLineSqRnd.Checked = False
            Case eTaskBarStyle.LineSquareCircle 'LineSqRnd
                rbnTaskStyleRectangle.Checked = False
                rbnTaskStyleLineSquare.Checked = False
                rbnTaskStyleLineRound.Checked = False
                rbnTaskStyleLineSqRnd.Checked = True
            Case Else
                rbnTaskStyleRectangle.Checked = False
                rbnTaskStyleLineSquare.Checked = True
                rbnTaskStyleLineRound.Checked = False
                rbnTaskStyleLineSqRnd.Checked = False
        End Select
    End Sub
    ''' <summary>
    ''' Draws a horizontal bar line with a square handle at each end. Each square is outlined with
    ''' the pen and filled with the brush, inset by one pixel. Example: radius 4, height 8, pX 100,
    ''' pY 50, pWidth 60 give a line from x 104 to 156 at y 50, a left square at (96,46) of size 8×8
    ''' filled at (97,47) 6×6, and a right square at (156,46).
    ''' </summary>
    Private Sub DrawLineSquareTaskBar( _
                   ByVal pG As Graphics, _
                   ByVal pX As Single, _
                   ByVal pY As Single, _
                   ByVal pWidth As Single, _
                   ByVal pPen As Pen, _
                   ByVal pBrush As SolidBrush _
    )

        Dim iX As Integer
        Dim iWidth As Integer
        Dim lineWidth As Single
        Dim lineX As Single
        Dim lineY As Single
        Dim lineHeight As Single
        Dim tRadius As Single
        Dim tHeight As Single
        Dim rectL As RectangleF
        Dim rect As Rectangle
        tRadius = mDisplayedTask.Properties.TaskLineEndRadiusPixels
        'get the Task Line Height in the Y Direction
        'in this case the height and width are the same
        tHeight = mDisplayedTask.Properties.TaskLineHeightPixels
        lineX = pX - tRadius
        lineY = pY - tRadius
        lineHeight = tHeight
        lineWidth = tHeight
        ' CInt rounds to the nearest integer, with halves going to the even number. The line
        ' therefore covers the width minus one handle height, starting one radius to the right of
        ' pX.
        iWidth = CInt(pWidth - tHeight)
        iX = CInt(pX + tRadius)
        '***************DRAW the Task Line***********************************
        pG.DrawLine(pPen, iX, pY, iWidth + iX, pY)
        rect = New Rectangle(CInt(lineX), CInt(lineY), CInt(lineHeight), CInt(lineWidth))
        rectL = New RectangleF(lineX + 1, lineY + 1, lineHeight - 2, lineWidth - 2)
        pG.DrawRectangle(pPen, rect)
        pG.FillRectangle(pBrush, rectL)

        ' The right handle is the left handle moved by pWidth, so it starts where the line ends.
        rect = New Rectangle(CInt(lineX + pWidth), CInt(lineY), CInt(lineHeight), CInt(lineWidth))
        rectL = New RectangleF(lineX + pWidth + 1, lineY + 1, lineHeight - 2, lineWidth - 2)
        pG.DrawRectangle(pPen, rect)
        pG.FillRectangle(pBrush, rectL)
    End Sub

    ''' <summary>
    ''' Writes the class display settings first, then the task-level choices, and then has the
    ''' properties recompute their pixel values using the horizontal pixels per inch.
    ''' SaveTaskPropertyChanges can replace the task's Properties with the combo's choice.
    ''' cboProperties_SelectedIndexChanged already makes that same assignment, so both steps usually
    ''' act on one object.
    ''' </summary>
    Private Sub SaveProperties()
        SaveClassDisplaySettings(mDisplayedTask)
        SaveTaskPropertyChanges(mDisplayedTask)
        mDisplayedTask.Properties.UpdateTaskProperties(sPixelsXPerInch)
        gbActivityNameProperties.Text = "Activity Name Properties - " & mDisplayedTask.TaskName.PropertiesNote.globalID
        bNeedToSaveChanges = False
        btnApply.Enabled = False
    End Sub

    ''' <summary>
    ''' Copies the calendar, constraint, duration type and task-name settings from the controls and
    ''' temporaries onto the task. It then rebuilds the class pens and brushes so drawing reflects
    ''' the changes.
    ''' </summary>
    Private Sub SaveTaskPropertyChanges(ByVal pTask As cTask)
        With pTask
            Dim lCalendar As cCalendar = cboCalendars.SelectedItem
            ' The short-circuit operators keep globalID from being read on a missing calendar. An
            ' unchanged calendar is not reassigned, and the end day is not recomputed.
            If Not lCalendar Is Nothing AndAlso (.TaskCalendar Is Nothing OrElse lCalendar.globalID <> .TaskCalendar.globalID) Then
                .TaskCalendar = lCalendar
                If mProject.mCalendarUpdateMaintainDuration = True Then
                    .ResetEndDayFromDuration()
                End If
            End If
            '******************Save information On Constraints*******************************************
            .Constrained = chkConstrained.Checked
            .Properties = cboProperties.SelectedItem
            If .Constrained = True Then
                'Make sure we save the information about the constraint
                .ConstraintDate = TextToDate(txtConstraintDate.Text)
                ' The constraint ID is the combo's position, so the order of the combo items is
                ' the numbering the task stores.
                .ConstraintID = cboConstraintType.SelectedIndex
            Else 'No Constraint so set variables back to Nothing!
                ' Assigning Nothing to a Date gives Date.MinValue.
                .ConstraintDate = Nothing
                .ConstraintID = 0
            End If
            If tTaskDurationType = eDurationType.WorkTime Then
                .DurationType = eDurationType.WorkTime
            Else
                .DurationType = eDurationType.SpanTime
            End If
            ' When checked, the edited name settings become the class default, and the project's
            ' tasks are given that class default. Otherwise only this task's name gets
            ' tPropertiesTaskName.
            If chkApplyToClassSettings.Checked = True Then
                'Modify the task name class properties
                .Properties.TaskNameDefault.SetPropertiesEqual(tPropertiesTaskName)
                mProject.Tasks.SetTaskNamePropertiesToClassDefault(.Properties)
            Else
                .TaskName.PropertiesNote = tPropertiesTaskName
            End If
            'Recreate the pens & brushes for the class to match any changes
            .Properties.UpdatePensAndBrushes()


        End With
    End Sub

    ''' <summary>
    ''' Writes the temporaries into the task's current class properties and its chart colors. The
    ''' line and progress colors are taken from the shared style objects, which the color handlers
    ''' have already updated.
    ''' </summary>
    Private Sub SaveClassDisplaySettings(ByVal pTask As cTask)
        With pTask.Properties
            .TaskLineHeightInches = tTaskLineHeightInches
            .TaskRectangleHeightInches = tTaskRectangleHeightInches
            .TaskBarStyle = SaveTaskStyle()
            .TaskLineStyle = tTaskLineStyle
            .TaskLineProgressStyle = tTaskLineProgressStyle
            .TaskProgressOffsetInches = tTaskLineProgressOffsetInches
            .TaskFillEndHandle = tTaskFillEndHandle
        End With
        'Set The Color Chart Colors
        With pTask.Properties.ChartColor
            .TaskLine = tTaskLineStyle.LineColor
            .TaskTextFontColor = tPropertiesTaskName.ForeColor
            .TaskFill = tTaskLineNormalColor
            .Progress = tTaskLineProgressStyle.LineColor
            .ProgressHatchStyle = tTaskProgressHatchStyle
            .ProgressHatchForeground = tTaskProgressHatchForeColor
            .ProgressHatchBackground = tTaskProgressHatchBackColor
            .TaskComplete = tTaskLineCompleteColor
        End With
    End Sub

    ''' <summary>
    ''' The first checked radio wins, in the order Rectangle, LineSquare, LineSquareCircle,
    ''' LineCircle. If none is checked, the result is LineSquare.
    ''' </summary>
    Private Function SaveTaskStyle() As eTaskBarStyle
        If rbnTaskStyleRectangle.Checked = True Then
            Return eTaskBarStyle.Rectangle
        ElseIf rbnTaskStyleLineSquare.Checked = True Then
            Return eTaskBarStyle.LineSquare
        ElseIf rbnTaskStyleLineSqRnd.Checked = True Then
            Return eTaskBarStyle.LineSquareCircle
        ElseIf rbnTaskStyleLineRound.Checked = True Then
            Return eTaskBarStyle.LineCircle
        Else
            Return eTaskBarStyle.LineSquare
        End If
    End Function

    ''' <summary>
    ''' SaveProperties already clears the pending flag and disables Apply. This handler adds the
    ''' chart repaint so the changes show.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveProperties()
        bNeedToSaveChanges = False
        btnApply.Enabled = False
        btnOK.Focus()
        mChart.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Opens the hatch picker, starting from the current hatch temporaries. On OK it stores the
    ''' choices and rebuilds the preview brush. The dialog is disposed explicitly because a form
    ''' shown with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub pbxTaskProgressLineHatch_Click(ByVal sender As Object, ByVal e As EventArgs)
        If bFormLoaded = False Then Exit Sub

        Dim pictBox As PictureBox = sender
        Dim frmHatch As New frmBrushHatchSelect(mProject, tTaskProgressHatchForeColor, tTaskProgressHatchBackColor, tTaskProgressHatchStyle)
        Dim result As DialogResult = frmHatch.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            tTaskProgressHatchStyle = frmHatch.SelectedHatchStyle
            tTaskProgressHatchForeColor = frmHatch.SelectedForeColor
            tTaskProgressHatchBackColor = frmHatch.SelectedBackColor
            If tTaskProgressHatchBrush IsNot Nothing Then tTaskProgressHatchBrush.Dispose()
            tTaskProgressHatchBrush = New System.Drawing.Drawing2D.HatchBrush(tTaskProgressHatchStyle, tTaskProgressHatchForeColor, tTaskProgressHatchBackColor)
        End If
        frmHatch.Dispose()
        bNeedToSaveChanges = True
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' The brush is created in LoadProperties, so painting is skipped until the form has finished
    ''' loading.
    ''' </summary>
    Private Sub pbxTaskProgressLineHatch_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        If bFormLoaded = False Then Exit Sub

        e.Graphics.FillRectangle(tTaskProgressHatchBrush, tTaskProgressHatchBox)
    End Sub

    ''' <summary>
    ''' A style click only marks changes and repaints the preview. The chosen style is read later
    ''' from the radios by SaveTaskStyle and by the preview paint handler.
    ''' </summary>
    Private Sub rbnTaskDisplayStyle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnTaskStyleRectangle.Click, rbnTaskStyleLineSqRnd.Click, rbnTaskStyleLineRound.Click, rbnTaskStyleLineSquare.Click
        '********************* DALRELIA CHART **********************************
        If bFormLoaded = False Then Exit Sub

        bNeedToSaveChanges = True
        pbxTaskLineStyle.Refresh()
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' The transparency goes into the name temporary straight away, and the form refresh repaints
    ''' the name preview with it.
    ''' </summary>
    Private Sub tbarTaskNameBackTransparency_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbarTaskNameBackTransparency.Scroll
        If bFormLoaded = False Then Exit Sub

        tPropertiesTaskName.BackColorTransparency = tbarTaskNameBackTransparency.Value
        Me.Refresh()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub
    ''' <summary>
    ''' Centers the form on the main window, restores saved dialog settings, fills the basic task
    ''' fields, builds the temporaries and bands, sets a fixed size, and then displays the task.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bFormLoaded = False

        ' The centering uses the height the form has before it is set to 613 below. Example: main
        ' Top 100, main Height 800 and form Height 613 give 100 + 400 − 306.5 = 193.5, which is
        ' rounded to 194.
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        LoadDialogSettingsFromFile(Me, True, True, True)
        With mDisplayedTask
            LoadCalendars(.TaskCalendar)
            LoadPropertiesCollection(.Properties)
            txtID.Text = .IDstr
            txtName.Text = .Name
            chkSummary.Checked = .Summary
            chkFrozen.Checked = .Frozen
            chkComplete.Checked = .Completed
        End With
        Call InitializeTempVariables()
        LoadBandsCombo(mChart.Bands)
        Me.Width = 399
        Me.Height = 613
        Call DisplayTask(Nothing)
    End Sub

    ''' <summary>
    ''' The Tag font is cloned so the dialog works on a copy. The Tag and the box font change only
    ''' when OK is pressed.
    ''' </summary>
    Private Sub txtTaskNameFont_Click(ByVal sender As Object, ByVal e As EventArgs)
        If bFormLoaded = False Then Exit Sub
        Dim lClonedFont As Font
        Dim txtBox As TextBox = sender
        Dim fontP As Font = txtBox.Tag

        lClonedFont = fontP.Clone
        Dim lFontDialog As FontDialog = New FontDialog()
        lFontDialog.Font = lClonedFont
        'To set the Default we place what we want as Default Font in the Dialog
        Dim result As DialogResult = lFontDialog.ShowDialog
        If result = DialogResult.OK Then
            txtBox.Tag = lFontDialog.Font
            txtBox.Font = lFontDialog.Font
        End If
        bNeedToSaveChanges = True
        btnApply.Focus()
    End Sub

    ''' <summary>
    ''' All-caps goes straight into the name temporary, and the form repaints the preview with it.
    ''' </summary>
    Private Sub chkTaskNameAllCaps_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTaskNameAllCaps.Click
        If bFormLoaded = False Then Exit Sub

        Dim chkBox As CheckBox = sender
        tPropertiesTaskName.AllCaps = chkBox.Checked
        bNeedToSaveChanges = True
        Me.Refresh()
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub chkTaskNameShowBorder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTaskNameShowBorder.Click
        If bFormLoaded = False Then Exit Sub

        Dim chkBox As CheckBox = sender
        tPropertiesTaskName.DisplayBorderLine = chkBox.Checked
        bNeedToSaveChanges = True
        pbxTaskName.Refresh()
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' One handler serves both width controls, and the Tag picks which shared line style gets the
    ''' new width. Inches are turned into pixels using the vertical pixels per inch.
    ''' </summary>
    Private Sub nudTaskDisplayLineWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTaskLineWidth.ValueChanged, nudTaskProgressLineWidth.ValueChanged
        If bFormLoaded = False Then Exit Sub

        Dim nudTask As NumericUpDown = sender
        If TypeOf nudTask.Tag Is cLineStyle Then
            Dim lineD As cLineStyle = nudTask.Tag
            lineD.SetLineWidthInches(CSng(nudTask.Value), sPixelsYPerInch)
            pbxTaskLineStyle.Refresh()
            pbxTaskProgressLineStyle.Refresh()
            bNeedToSaveChanges = True
        End If
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub nudTaskNameBorderWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTaskNameBorderWidth.ValueChanged
        If bFormLoaded = False Then Exit Sub

        ' The border width is converted using the horizontal pixels per inch, unlike the line
        ' widths above.
        tPropertiesTaskName.BorderLineStyle.SetLineWidthInches(CSng(nudTaskNameBorderWidth.Value), sPixelsXPerInch)
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Only the temporary is updated. The preview is not repainted for this value.
    ''' </summary>
    Private Sub nudTaskNameMinLength_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTaskNameMinLength.ValueChanged
        If bFormLoaded = False Then Exit Sub
        tPropertiesTaskName.TextMinWidthInches = CSng(nudTaskNameMinLength.Value)
        btnApply.Enabled = True
        btnOK.Focus()
        bNeedToSaveChanges = True
    End Sub
    ''' <summary>
    ''' In rectangle style the preview draws a full-width outline whose height is the rectangle
    ''' height times sPixelsXPerInch. For example, 0.2 inch at 96 pixels per inch gives 19.2 pixels.
    ''' The other styles draw a fixed line from x 0 to 114 at y 10.
    ''' </summary>
    Private Sub pbxTaskDisplayLineStyle_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxTaskLineStyle.Paint
        Dim pic As PictureBox = sender
        If TypeOf pic.Tag Is cLineStyle Then
            Dim lineD As cLineStyle = pic.Tag
            If rbnTaskStyleRectangle.Checked = True Then
                e.Graphics.DrawRectangle(lineD.LinePen, 2, 2, pbxTaskLineStyle.Width - 4, tTaskRectangleHeightInches * sPixelsXPerInch)
            Else
                e.Graphics.DrawLine(lineD.LinePen, 0, 10, 114, 10)
            End If
        End If
    End Sub

    ''' <summary>
    ''' In hatch mode the preview uses the class's hatch progress pen instead of the progress line
    ''' style's own pen.
    ''' </summary>
    Private Sub pbxTaskProgressLineStyle_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxTaskProgressLineStyle.Paint
        Dim pic As PictureBox = sender
        If TypeOf pic.Tag Is cLineStyle Then
            Dim lineD As cLineStyle = pic.Tag
            If mProperties.DisplayTaskProgressAsHatchStyle = True Then
                e.Graphics.DrawLine(mProperties.PenHatchProgress, 0, 10, 114, 10)
            Else
                e.Graphics.DrawLine(lineD.LinePen, 0, 10, 114, 10)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Fills an area inset 4 pixels on each side with the name's box brush, adds the border when
    ''' enabled, and writes the font's name in that font, in capitals when AllCaps is set. Example:
    ''' a 120×40 box gives a rectangle at (4,4) of size 112×32.
    ''' </summary>
    Private Sub pbxName_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxTaskName.Paint
        Dim pictBox As PictureBox = sender
        If TypeOf pictBox.Tag Is cPropertiesTextBox Then
            Dim tProperty As cPropertiesTextBox = pictBox.Tag

            Dim rect As Rectangle
            Dim g As Graphics = e.Graphics
            Dim sName As String
            rect = New Rectangle(4, 4, pictBox.Width - 8, pictBox.Height - 8)
            g.FillRectangle(tProperty.TextBoxBrush, rect)
            If tProperty.DisplayBorderLine = True Then g.DrawRectangle(tProperty.BorderLineStyle.LinePen, rect)
            If tProperty.AllCaps = True Then
                sName = tProperty.TextFont.Name.ToUpper
            Else
                sName = tProperty.TextFont.Name
            End If
            g.DrawString(sName, tProperty.TextFont, tProperty.TextBrush, rect, tProperty.TextFormat)
            g = Nothing
        End If
    End Sub
#End Region
End Class
