''' <summary>
''' Edits a set of work days, each a collection of time blocks, laid out on a horizontal hour scale
''' drawn in a picture box. The mouse handlers turn a pointer X position into an hour and minute,
''' then drag the selected block's start, its end, or the whole bar, while the numeric up-downs edit
''' the same block fields directly. The picture box's Paint handler reloads every text and numeric
''' field from mWorkDay and mSelectedTimeBlock before drawing, so almost every change ends with
''' pbxTimeBlock.Refresh to bring the screen back in step. bFormLoaded is cleared while the code
''' itself writes to controls, so that the change handlers which check it ignore those writes.
''' CheckScale only widens mScaleStartHour and mScaleEndHour, so the scale always covers every block
''' of the selected day.
''' </summary>
Public Class frmWorkTimeBlock2

    ''' <summary>
    ''' Block being edited, picked by MouseDown through mWorkDay.Selected or created by
    ''' btnNewTimeBlock; Nothing makes LoadWorkTimeBlock blank the block fields and disable delete.
    ''' </summary>
    Private mSelectedTimeBlock As cWorkTimeBlock
    Private mouseX As Integer
    Private mouseY As Integer
    Private mMouseDown As Boolean = False
    Private mMouseLeftBtn As Boolean = False
    ''' <summary>
    ''' The three hover flags are set only while the button is up, so whichever one is set at the
    ''' press fixes the drag mode for the whole drag.
    ''' </summary>
    Private mMouseOverTimeBar As Boolean = False
    Private mMouseOverStart As Boolean = False
    Private mMouseOverEnd As Boolean = False
    Private mouseLocation As Point
    ''' <summary>
    ''' Set in DrawWorkDay from the picture width and DPI; the mouse handlers reuse the value from
    ''' the most recent paint.
    ''' </summary>
    Private mPixelsPerHour As Single

    Private mWorkDays As colWorkDayTimes
    Private mWorkDay As colWorkTimeBlocks
    ''' <summary>
    ''' Drag anchor: set on MouseDown, and moved to the pointer only after a whole-bar move is
    ''' accepted, so each accepted move shifts the bar by the distance since the last accepted one.
    ''' </summary>
    Private MouseStartHour As Integer
    Private MouseStartMinute As Integer
    Private MouseAtHour As Integer
    Private MouseAtMinute As Integer
    Private MouseDeltaMinutes As Integer

    Private mScaleWidth As Single
    Private mMargin As Single
    Private mScaleHeight As Single
    Private mBlockHeight As Single
    ''' <summary>
    ''' Guard flag: False means a control is being written by code, and the handlers that test it
    ''' return at once.
    ''' </summary>
    Private bFormLoaded As Boolean = False
    ''' <summary>
    ''' Default scale runs from 0 to 24; CheckScale and the two scale up-downs change it.
    ''' </summary>
    Private mScaleStartHour As Integer = 0
    Private mScaleEndHour As Integer = 24

    Public Sub New(ByVal pWorkDays As colWorkDayTimes)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mWorkDays = pWorkDays

    End Sub

    ''' <summary>
    ''' pWorkTimes becomes the day preselected in the combo, if LoadWorkDays finds it in the list.
    ''' </summary>
    Public Sub New(ByVal pWorkDays As colWorkDayTimes, ByVal pWorkTimes As colWorkTimeBlocks)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mWorkDays = pWorkDays
        mWorkDay = pWorkTimes

    End Sub

    Private Sub frmWorkTimeBlock2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MainModule.SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmWorkTimeBlock2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'Center to main form
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)

        'load settings from the last time
        MainModule.LoadDialogSettingsFromFile(Me, True, True, True)

        ' LoadWorkDays must run first: it sets mWorkDay from the combo selection, and LoadWorkDay
        ' reads both that and cboWorkdays.SelectedIndex.
        LoadWorkDays()
        LoadWorkDay()

    End Sub


    Private Sub frmWorkTimeBlock2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The picture box's Paint writes the numeric up-downs through LoadWorkTimeBlock; Refresh
        ' paints at once, so clearing the flag around it keeps their ValueChanged handlers from
        ' acting on those writes.
        bFormLoaded = False
        pbxTimeBlock.Refresh()
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' The day selected when the dialog closes, which the caller reads after OK.
    ''' </summary>
    Public ReadOnly Property WorkTimes() As colWorkTimeBlocks
        Get
            Return mWorkDay
        End Get
    End Property

    Private Sub pbxTimeBlock_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbxTimeBlock.MouseDown
        mouseLocation = e.Location
        mMouseDown = True

        Dim PixelsFromLeftMargin As Single
        Dim ExactHour As Single

        ' mMargin + 7 is the x origin handed to the Draw calls, so hour 0 of the scale sits at
        ' that pixel. Example at 96 DPI with a 624-pixel box: margin 24, origin 31, 576 / 25 =
        ' 23.04 pixels per hour; X = 100 gives 69 pixels, ExactHour about 2.995, hour 2.
        PixelsFromLeftMargin = mouseLocation.X - (mMargin + 7)

        ExactHour = PixelsFromLeftMargin / mPixelsPerHour + mScaleStartHour

        ' Int floors, so a press left of the origin gives an hour below the scale start, which the
        ' next line clamps.
        MouseStartHour = Int(PixelsFromLeftMargin / mPixelsPerHour) + mScaleStartHour
        If MouseStartHour < mScaleStartHour Then MouseStartHour = mScaleStartHour
        ' Anything right of the last full hour clamps to mScaleEndHour - 1; the minute then comes
        ' out at conMinutesPerHour or more and is clamped to 59, so the latest time reachable is
        ' (end - 1):59.
        If MouseStartHour > mScaleEndHour - 1 Then MouseStartHour = mScaleEndHour - 1
        ' The fraction of the hour times conMinutesPerHour, rounded on conversion to Integer; in
        ' the example above, the 0.995 fraction rounds past 59 and is clamped.
        MouseStartMinute = (ExactHour - MouseStartHour) * conMinutesPerHour
        If MouseStartMinute < 0 Then MouseStartMinute = 0
        If MouseStartMinute > 59 Then MouseStartMinute = 59

        If e.Button = Windows.Forms.MouseButtons.Left Then
            mMouseLeftBtn = True
        Else
            mMouseLeftBtn = False
        End If

        ' Hit-tests the day's blocks at the press point; the repaint below then shows the chosen
        ' block's fields, or blank fields when there is none.
        mSelectedTimeBlock = mWorkDay.Selected(mouseLocation)

        pbxTimeBlock.Refresh()

    End Sub

    Private Sub pbxTimeBlock_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxTimeBlock.MouseLeave

        ' Leaving the picture box ends any drag and clears the hover mode, so coming back with the
        ' button held does nothing until the next press.
        mMouseDown = False
        mMouseLeftBtn = False
        mMouseOverTimeBar = False
        mMouseOverStart = False
        mMouseOverEnd = False
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub pbxTimeBlock_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbxTimeBlock.MouseMove

        Dim PixelsFromLeftMargin As Single
        Dim ExactHour As Single


        mouseLocation = e.Location


        ' Same pixel-to-time conversion and clamping as MouseDown, giving the pointer's current
        ' hour and minute.
        PixelsFromLeftMargin = mouseLocation.X - (mMargin + 7)

        ExactHour = PixelsFromLeftMargin / mPixelsPerHour + mScaleStartHour

        MouseAtHour = Int(PixelsFromLeftMargin / mPixelsPerHour) + mScaleStartHour
        If MouseAtHour < mScaleStartHour Then MouseAtHour = mScaleStartHour
        If MouseAtHour > mScaleEndHour - 1 Then MouseAtHour = mScaleEndHour - 1
        MouseAtMinute = (ExactHour - MouseAtHour) * conMinutesPerHour
        If MouseAtMinute < 0 Then MouseAtMinute = 0
        If MouseAtMinute > 59 Then MouseAtMinute = 59

        ' Signed minute distance from the anchor to the pointer: positive when moving right,
        ' negative when moving left.
        MouseDeltaMinutes = (MouseAtHour * conMinutesPerHour + MouseAtMinute) - (MouseStartHour * conMinutesPerHour + MouseStartMinute)

        If mMouseDown And Not mSelectedTimeBlock Is Nothing Then

            With mSelectedTimeBlock

                ' Whole-bar move: both ends shift by the same delta, so the block's length stays
                ' the same.
                If mMouseOverTimeBar Then
                    If MouseDeltaMinutes > 0 Then
                        Dim newStart As TimeSpan = .StartTimeSpan.Add(New TimeSpan(0, MouseDeltaMinutes, 0))
                        Dim newEnd As TimeSpan = .EndTimeSpan.Add(New TimeSpan(0, MouseDeltaMinutes, 0))
                        ' TimeSpan.Hours drops whole days, so an end pushed past midnight wraps to
                        ' a small value and fails this test. Example: 20:00 to 23:50 moved by 20
                        ' minutes gives an end of 00:10 the next day, which compares as 10 minutes
                        ' and is refused.
                        If newEnd.Hours * conMinutesPerHour + newEnd.Minutes > newStart.Hours * conMinutesPerHour + newStart.Minutes Then
                            .EndHour = newEnd.Hours
                            .EndMinute = newEnd.Minutes
                            .StartHour = newStart.Hours
                            .StartMinute = newStart.Minutes
                            .SetStartTimeSpan()
                            .SetEndTimeSpan()
                            .ResetTimeWorking()
                            ' The anchor moves only when the move is applied, so refused motion
                            ' keeps adding to the delta on the next event.
                            MouseStartHour = MouseAtHour
                            MouseStartMinute = MouseAtMinute
                        End If

                    ElseIf MouseDeltaMinutes < 0 Then
                        ' Subtracting the negated delta moves the start left by the same amount
                        ' the end moves.
                        Dim newStart As TimeSpan = .StartTimeSpan.Subtract(New TimeSpan(0, -MouseDeltaMinutes, 0))
                        Dim newEnd As TimeSpan = .EndTimeSpan.Add(New TimeSpan(0, MouseDeltaMinutes, 0))

                        ' The new start must stay above zero minutes, so dragging left stops just
                        ' short of 0:00.
                        If newStart.TotalMinutes > 0 Then
                            .StartHour = newStart.Hours
                            .StartMinute = newStart.Minutes
                            .EndHour = newEnd.Hours
                            .EndMinute = newEnd.Minutes
                            .SetStartTimeSpan()
                            .SetEndTimeSpan()
                            .ResetTimeWorking()
                            MouseStartHour = MouseAtHour
                            MouseStartMinute = MouseAtMinute
                        End If

                    End If

                ElseIf mMouseOverStart Then
                    ' The new start must be below end minus one minute, so at least two minutes
                    ' remain between start and end.
                    If MouseAtHour * conMinutesPerHour + MouseAtMinute < .EndTimeSpan.TotalMinutes - 1 Then
                        .StartHour = MouseAtHour
                        .StartMinute = MouseAtMinute
                        .SetStartTimeSpan()
                        .ResetTimeWorking()
                    End If

                ElseIf mMouseOverEnd Then
                    ' Same two-minute rule as the start handle, from the other side.
                    If MouseAtHour * conMinutesPerHour + MouseAtMinute > .StartTimeSpan.TotalMinutes + 1 Then
                        .EndHour = MouseAtHour
                        .EndMinute = MouseAtMinute
                        .SetEndTimeSpan()
                        .ResetTimeWorking()
                    End If

                End If

                ' Repainting also reloads the numeric fields from the block.
                pbxTimeBlock.Refresh()

            End With

        ElseIf Not mWorkDay Is Nothing Then

            ' The order of these tests decides precedence where the start handle, end handle and
            ' bar regions overlap.
            If mWorkDay.OverStartHandle(mouseLocation) Then
                Me.Cursor = Cursors.VSplit
                mMouseOverStart = True
                mMouseOverTimeBar = False
                mMouseOverEnd = False
            ElseIf mWorkDay.OverEndHandle(mouseLocation) Then
                Me.Cursor = Cursors.VSplit
                mMouseOverEnd = True
                mMouseOverStart = False
                mMouseOverTimeBar = False
            ElseIf mWorkDay.OverTimeBar(mouseLocation) Then
                Me.Cursor = Cursors.SizeAll
                mMouseOverTimeBar = True
                mMouseOverStart = False
                mMouseOverEnd = False
            Else
                Me.Cursor = Cursors.Default
                mMouseOverEnd = False
                mMouseOverStart = False
                mMouseOverTimeBar = False
            End If

        End If

    End Sub

    Private Sub LoadWorkDays()

        ' With no work day collection there is nothing to list, and the combo stays as it was.
        If mWorkDays Is Nothing Then

        Else
            ' Index 0 is the fallback selection when no entry equals mWorkDay, as when the dialog
            ' was built without a current day.
            Dim i As Integer = 0
            ' Cleared so that clearing and refilling the combo and setting SelectedIndex do not
            ' run cboWorkdays_SelectedValueChanged.
            bFormLoaded = False
            Try
                With cboWorkdays
                    .Items.Clear()
                    For Each wDay As colWorkTimeBlocks In mWorkDays.WorkDayList
                        .Items.Add(wDay)
                        If wDay.Equals(mWorkDay) Then
                            i = .Items.Count - 1
                        End If

                    Next
                    ' An empty list makes setting index 0 throw, which ends in the error message
                    ' below.
                    .SelectedIndex = i

                End With

                ' mWorkDay is taken back from the combo, so a day not found in the list is
                ' replaced by the first one.
                mWorkDay = cboWorkdays.SelectedItem

                ' Widens the scale to cover the newly selected day's blocks.
                CheckScale()

                pbxTimeBlock.Refresh()
            Catch ex As Exception
                MsgBox("Error Loading WorkDay: " & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
            Finally
                ' Restored in Finally so a failed load cannot leave every guarded handler switched
                ' off.
                bFormLoaded = True
            End Try
        End If

    End Sub

    Private Sub LoadWorkDay()

        If Not mWorkDay Is Nothing Then

            With mWorkDay
                txtWdID.Text = .ID
                txtWdTimeBlocks.Text = .WorkTimeBlocks.Count
                txtWdHoursWorking.Text = Format(.HoursWorking, "00.00")
                txtWdMinutesWorking.Text = Format(.MinutesWorking, "0000.0")

            End With

            ' Delete is allowed for any day except the first in the combo.
            If cboWorkdays.SelectedIndex = 0 Then
                btnDeleteWorkDay.Enabled = False
            Else
                btnDeleteWorkDay.Enabled = True

            End If

        Else
            btnDeleteWorkDay.Enabled = False
        End If

    End Sub

    Private Sub LoadWorkTimeBlock()

        If Not mSelectedTimeBlock Is Nothing Then
            With mSelectedTimeBlock

                ' Copies the block into the edit controls; the fields are refreshed on every paint
                ' of the picture box.
                txtWtbID.Text = .ID
                txtWtbName.Text = .Name
                nudWtbStartHr.Value = .StartHour
                nudWtbStartMin.Value = .StartMinute
                nudWtbEndHr.Value = .EndHour
                nudWtbEndMin.Value = .EndMinute
                txtWtbHoursWorking.Text = Format(.HoursWorking, "00.00")
                txtWtbMinutesWorking.Text = Format(.MinutesWorking, "0000.0")

            End With

            btnDeleteTimeBlock.Enabled = True

        Else

            ' Without a block the fields show blank and zero, and delete is disabled.
            txtWtbID.Text = ""
            txtWtbName.Text = ""
            nudWtbStartHr.Value = 0
            nudWtbStartMin.Value = 0
            nudWtbEndHr.Value = 0
            nudWtbEndMin.Value = 0
            txtWtbHoursWorking.Text = ""
            txtWtbMinutesWorking.Text = ""

            btnDeleteTimeBlock.Enabled = False
        End If

    End Sub

    Private Sub pbxTimeBlock_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbxTimeBlock.MouseUp
        ' Hover flags are kept, so a new press in the same place starts the same kind of drag.
        mMouseDown = False
        mMouseLeftBtn = False

    End Sub

    Private Sub pbxTimeBlock_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxTimeBlock.Paint

        ' Every repaint reloads the day and block fields, which keeps the controls in step with
        ' drags and edits.
        LoadWorkDay()
        LoadWorkTimeBlock()

        If mWorkDay IsNot Nothing Then
            ' The day with ID 1 cannot be renamed.
            If mWorkDay.ID = 1 Then
                btnRename.Enabled = False
            Else
                btnRename.Enabled = True
            End If
        End If


        DrawWorkDay(e.Graphics)

    End Sub

    Private Sub DrawWorkDay(ByVal pG As Graphics)
        ' Layout is set in inches through DPI: a quarter-inch margin, labels down to 0.15 inch,
        ' and block ticks down to half an inch.
        mMargin = 0.25 * pG.DpiY
        mScaleWidth = pbxTimeBlock.Width - mMargin * 2
        ' The scale has one slot more than its hour span because labels sit at both ends. Example:
        ' 0 to 24 gives 25 slots.
        mPixelsPerHour = mScaleWidth / (mScaleEndHour - mScaleStartHour + 1)
        mScaleHeight = 0.15 * pG.DpiY
        mBlockHeight = 0.5 * pG.DpiY

        Dim sBrush As New SolidBrush(Color.Black)
        Dim sFont As Font
        Dim sPen As New Pen(Color.Gray, 1)
        sFont = New Font("Arial", 7, FontStyle.Bold)

        Dim x As Single
        Dim y As Single
        Dim hour As Integer

        y = 2

        If mWorkDays.Count > 0 Then
            If Not mWorkDay Is Nothing Then
                ' Blocks are drawn from the same origin, mMargin + 7, that the mouse handlers use,
                ' 20 pixels from the top.
                mWorkDay.Draw(pG, mPixelsPerHour, mMargin + 7, 20, mScaleStartHour, mScaleEndHour)
            End If

        End If
        If Not mSelectedTimeBlock Is Nothing Then
            ' The selected block is drawn a second time, on top of the day's blocks.
            mSelectedTimeBlock.Draw(pG, mPixelsPerHour, mMargin + 7, 20, mScaleStartHour, mScaleEndHour)
        End If

        For i As Integer = 0 To mScaleEndHour - mScaleStartHour
            x = mMargin + i * mPixelsPerHour
            ' Top row shows 24-hour labels; Str adds a leading space to non-negative numbers.
            pG.DrawString(Str(mScaleStartHour + i), sFont, sBrush, x, y)
            ' The tick is 7 pixels right of the label start, matching the mMargin + 7 origin.
            pG.DrawLine(Pens.Gray, x + 7, mScaleHeight, x + 7, mBlockHeight)
            hour = mScaleStartHour + i
            ' Bottom row is the 12-hour form: 13 to 24 become 1 to 12, while 0 and 12 stay as they
            ' are.
            If hour > 12 Then
                hour = hour - 12
            End If
            pG.DrawString(Str(hour), sFont, sBrush, x, mBlockHeight + 2)

        Next

        ' Only the font, pen and brush created here are disposed; Pens.Gray is a shared system
        ' pen.
        sFont.Dispose()
        sPen.Dispose()
        sBrush.Dispose()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' The caller reads WorkTimes after an OK result; FormClosing saves the dialog settings
        ' whatever the result.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnNewTimeBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewTimeBlock.Click

        ' The block count staggers new blocks by 3 minutes each. Example: with two blocks already
        ' present, the new one runs 12:06 to 14:06.
        Dim blockCount As Integer = mWorkDay.WorkTimeBlocks.Count

        Dim aTime As New cWorkTimeBlock(0, "New Time Block", 12, blockCount * 3, 14, blockCount * 3)
        If Not mWorkDay Is Nothing Then
            ' Other blocks are deselected, so only the new block shows as selected.
            mWorkDay.ClearSelected()
            aTime.Selected = True
            mSelectedTimeBlock = aTime
            mWorkDay.Add(aTime)
            pbxTimeBlock.Refresh()
        End If
    End Sub

    Private Sub btnNewWorkDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewWorkDay.Click

        If Not mWorkDays Is Nothing Then

            Dim temp As colWorkTimeBlocks
            ' The new day is a Clone of the current day with its selection cleared, or an empty
            ' collection when no day is current.
            If Not mWorkDay Is Nothing Then
                mWorkDay.ClearSelected()
                mSelectedTimeBlock = Nothing
                temp = mWorkDay.Clone()
                mWorkDay = temp
            Else
                temp = New colWorkTimeBlocks
                mWorkDay = temp
            End If
            With temp
                .Name = "New Work Day"
            End With
            ' mWorkDay now refers to the new day, so LoadWorkDays looks for it in the rebuilt list
            ' and selects it.
            mWorkDays.Add(mWorkDay)
            LoadWorkDays()
            LoadWorkDay()
            pbxTimeBlock.Refresh()
        End If

    End Sub

    Private Sub btnDeleteTimeBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteTimeBlock.Click

        If Not mSelectedTimeBlock Is Nothing Then
            ' The block with ID 1 is protected, so a day keeps at least that block.
            If mSelectedTimeBlock.ID = 1 Then
                MsgBox("Cannot delete - Must Have At Least 1 Work Time Block!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information)
            Else
                If Not mWorkDay Is Nothing Then
                    mWorkDay.Remove(mSelectedTimeBlock)
                    mSelectedTimeBlock = Nothing
                    pbxTimeBlock.Refresh()
                End If
            End If

        End If

    End Sub

    Private Sub btnDeleteWorkDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteWorkDay.Click

        If Not mWorkDay Is Nothing Then
            ' The day with ID 1 is protected as the default day.
            If mWorkDay.ID = 1 Then
                MsgBox("Cannot delete the Default Work Day!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information)
            Else
                If Not mWorkDays Is Nothing Then
                    mWorkDays.Remove(mWorkDay)
                    mSelectedTimeBlock = Nothing
                    ' mWorkDay still refers to the removed day, so LoadWorkDays chooses the
                    ' selection again and falls back to index 0 unless another entry compares
                    ' Equal to it.
                    LoadWorkDays()
                    LoadWorkDay()
                    pbxTimeBlock.Refresh()
                End If
            End If

        End If


    End Sub

    Private Sub nudWtbStartHr_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudWtbStartHr.ValueChanged
        If Not bFormLoaded Then Exit Sub

        If Not mSelectedTimeBlock Is Nothing Then
            With mSelectedTimeBlock
                ' Refuses any start hour that puts the start at or after the end. Example: end
                ' 14:00, start minute 30, hour set to 14 gives 14:30 and is refused.
                If nudWtbStartHr.Value * conMinutesPerHour + .StartMinute >= .EndTimeSpan.TotalMinutes Then
                    bFormLoaded = False
                    ' The old value is written back with the guard off, so this handler does not
                    ' run again for it.
                    nudWtbStartHr.Value = .StartHour
                    bFormLoaded = True
                Else
                    mSelectedTimeBlock.StartHour = nudWtbStartHr.Value
                    mSelectedTimeBlock.SetStartTimeSpan()
                    mSelectedTimeBlock.ResetTimeWorking()
                    pbxTimeBlock.Refresh()
                End If

            End With
        End If

    End Sub

    ''' <summary>
    ''' Start minutes are handled on Click, and ValueChanged is left empty, so only user clicks
    ''' change the block.
    ''' </summary>
    Private Sub nudWtbStartMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudWtbStartMin.Click

        If Not bFormLoaded Then Exit Sub
        If Not mSelectedTimeBlock Is Nothing Then
            With mSelectedTimeBlock
                ' A minute that puts the start at or after the end is undone on the control.
                If .StartHour * conMinutesPerHour + nudWtbStartMin.Value >= .EndTimeSpan.TotalMinutes Then
                    bFormLoaded = False
                    nudWtbStartMin.Value = .StartMinute
                    bFormLoaded = True
                    pbxTimeBlock.Refresh()

                ' With stored and displayed minute both at 59, the click rolls the start forward
                ' into the next hour at :00, only below hour 22 and only while that hour still
                ' starts before the end.
                ElseIf .StartMinute = 59 And nudWtbStartMin.Value = 59 Then
                    bFormLoaded = False
                    If .StartHour < 22 And (.StartHour + 1) * conMinutesPerHour < .EndTimeSpan.TotalMinutes Then

                        .StartHour = .StartHour + 1
                        .StartMinute = 0
                        ' The hour control is written while the guard is off, so
                        ' nudWtbStartHr_ValueChanged does not also apply it.
                        nudWtbStartHr.Value = .StartHour
                        nudWtbStartMin.Value = 0
                        .SetStartTimeSpan()
                        .ResetTimeWorking()
                        bFormLoaded = True
                        pbxTimeBlock.Refresh()
                    End If
                    bFormLoaded = True
                ' With both at 0, the click rolls the start back to :59 of the previous hour;
                ' moving earlier cannot pass the end, so only hour 0 is refused.
                ElseIf .StartMinute = 0 And nudWtbStartMin.Value = 0 Then
                    bFormLoaded = False
                    If .StartHour > 0 Then

                        .StartHour = .StartHour - 1
                        .StartMinute = 59
                        nudWtbStartHr.Value = .StartHour
                        nudWtbStartMin.Value = 59
                        .SetStartTimeSpan()
                        .ResetTimeWorking()
                        bFormLoaded = True
                        pbxTimeBlock.Refresh()
                    End If
                    bFormLoaded = True
                Else
                    .StartMinute = nudWtbStartMin.Value
                    .SetStartTimeSpan()
                    .ResetTimeWorking()
                    pbxTimeBlock.Refresh()

                End If
            End With

        End If

    End Sub

    Private Sub nudWtbStartMin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudWtbStartMin.ValueChanged

    End Sub

    Private Sub nudWtbEndHr_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudWtbEndHr.ValueChanged
        If Not bFormLoaded Then Exit Sub

        If Not mSelectedTimeBlock Is Nothing Then
            With mSelectedTimeBlock
                ' Refuses an end hour that puts the end at or before the start, reverting the
                ' control with the guard off.
                If .StartTimeSpan.TotalMinutes >= nudWtbEndHr.Value * conMinutesPerHour + .EndMinute Then
                    bFormLoaded = False
                    nudWtbEndHr.Value = .EndHour
                    bFormLoaded = True
                Else
                    mSelectedTimeBlock.EndHour = nudWtbEndHr.Value
                    mSelectedTimeBlock.SetEndTimeSpan()
                    mSelectedTimeBlock.ResetTimeWorking()
                    pbxTimeBlock.Refresh()
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' End minutes follow the same Click-only pattern as start minutes.
    ''' </summary>
    Private Sub nudWtbEndMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudWtbEndMin.Click
        If Not bFormLoaded Then Exit Sub
        If Not mSelectedTimeBlock Is Nothing Then
            With mSelectedTimeBlock
                If .StartTimeSpan.TotalMinutes >= .EndHour * conMinutesPerHour + nudWtbEndMin.Value Then
                    bFormLoaded = False
                    nudWtbEndMin.Value = .EndMinute
                    bFormLoaded = True
                    pbxTimeBlock.Refresh()
                ' Roll forward into the next hour at :00, only while the end hour is below 22.
                ElseIf .EndMinute = 59 And nudWtbEndMin.Value = 59 Then
                    bFormLoaded = False
                    If .EndHour < 22 Then
                        .EndHour = .EndHour + 1
                        .EndMinute = 0
                        nudWtbEndHr.Value = .EndHour
                        nudWtbEndMin.Value = 0
                        .SetEndTimeSpan()
                        .ResetTimeWorking()
                        bFormLoaded = True
                        pbxTimeBlock.Refresh()
                    End If
                    bFormLoaded = True
                ElseIf .EndMinute = 0 And nudWtbEndMin.Value = 0 Then
                    bFormLoaded = False
                    ' Roll back to :59 of the previous hour, only while that time stays after the
                    ' start.
                    If .EndHour > 0 And (.EndHour - 1) * conMinutesPerHour + 59 > .StartTimeSpan.TotalMinutes Then

                        .EndHour = .EndHour - 1
                        .EndMinute = 59
                        nudWtbEndHr.Value = .EndHour
                        nudWtbEndMin.Value = 59
                        .SetEndTimeSpan()
                        .ResetTimeWorking()
                        bFormLoaded = True
                        pbxTimeBlock.Refresh()
                    End If
                    bFormLoaded = True
                Else
                    .EndMinute = nudWtbEndMin.Value
                    .SetEndTimeSpan()
                    .ResetTimeWorking()
                    pbxTimeBlock.Refresh()

                End If
            End With

        End If

    End Sub

    Private Sub nudWtbEndMin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudWtbEndMin.ValueChanged

    End Sub

    Private Sub nudScaleStartHr_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudScaleStartHr.ValueChanged
        Dim iVal As Integer

        iVal = nudScaleStartHr.Value

        ' A negative value is reset to 0 and the handler exits; that reset raises ValueChanged
        ' again and the second pass does the work.
        If iVal < 0 Then
            nudScaleStartHr.Value = 0
            Exit Sub
        End If

        ' The start is kept at least one hour below the scale end.
        If iVal >= nudScaleEndHr.Value Then
            iVal = nudScaleEndHr.Value - 1
        End If

        mScaleStartHour = iVal

        ' CheckScale can push the start lower to reach an earlier block, so the control is written
        ' back afterwards.
        CheckScale()

        bFormLoaded = False
        ' There is no bFormLoaded test in this handler, so a changed write-back runs it again;
        ' that pass works out the same value and stops.
        nudScaleStartHr.Value = mScaleStartHour
        bFormLoaded = True

        pbxTimeBlock.Refresh()

    End Sub

    ''' <summary>
    ''' Only widens the scale to cover the combo's selected day, never narrows it. Example: blocks
    ''' from 6 to 18 and a scale start set to 8 puts the start back to 6.
    ''' </summary>
    Public Sub CheckScale()
        Dim wDay As colWorkTimeBlocks
        wDay = cboWorkdays.SelectedItem
        If Not wDay Is Nothing Then

            For Each wtb As cWorkTimeBlock In wDay.WorkTimeList
                If wtb.StartHour < mScaleStartHour Then
                    mScaleStartHour = wtb.StartHour
                End If
                If wtb.EndHour > mScaleEndHour Then
                    mScaleEndHour = wtb.EndHour

                End If
            Next


        End If


    End Sub

    Private Sub nudScaleEndHr_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudScaleEndHr.ValueChanged
        Dim iVal As Integer

        ' Unlike the start handler, this one is skipped while the guard is off.
        If Not bFormLoaded Then Exit Sub

        iVal = nudScaleEndHr.Value

        ' Above 24 the control is reset to 24 and the handler exits; the reset runs the handler
        ' again with the guard on.
        If iVal > 24 Then
            nudScaleEndHr.Value = 24
            Exit Sub
        End If


        ' The end is kept at least one hour above the scale start.
        If iVal <= nudScaleStartHr.Value Then
            iVal = nudScaleStartHr.Value + 1
        End If

        mScaleEndHour = iVal

        CheckScale()

        bFormLoaded = False

        nudScaleEndHr.Value = mScaleEndHour

        bFormLoaded = True
        pbxTimeBlock.Refresh()

    End Sub

    Private Sub cboWorkdays_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboWorkdays.KeyUp
        ' After any key the text goes back to the day's name, so typing in the combo never renames
        ' a day; renaming goes through btnRename.
        cboWorkdays.Text = mWorkDay.Name
    End Sub

    Private Sub cboWorkdays_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWorkdays.SelectedValueChanged
        ' Skipped while LoadWorkDays rebuilds the list.
        If Not bFormLoaded Then Exit Sub

        mWorkDay = cboWorkdays.SelectedItem

        If Not mSelectedTimeBlock Is Nothing Then
            ' The old block's Selected flag is cleared, so it does not show as selected when its
            ' day is shown again.
            mSelectedTimeBlock.Selected = False
            mSelectedTimeBlock = Nothing
        End If

        CheckScale()
        ' Delete here is disabled by ID 1, while LoadWorkDay disables it by combo index 0; both
        ' run on the next paint.
        If mWorkDay.ID = 1 Then
            btnDeleteWorkDay.Enabled = False

        Else
            btnDeleteWorkDay.Enabled = True
        End If
        pbxTimeBlock.Refresh()

    End Sub

    Private Sub btnRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRename.Click

        If Not mWorkDay Is Nothing Then
            Dim aForm As frmNewName
            ' frmNewName is given the day object itself to edit; the combo list is rebuilt after
            ' the dialog closes so it shows the day's current state.
            aForm = New frmNewName(mWorkDay)
            aForm.ShowDialog()
            aForm.Dispose()

            LoadWorkDays()

        End If
    End Sub
End Class
