' Starts in-place editing of chart items when the user types on the chart, handles the keys that
' commit, cancel or abort chart actions, and applies the typed text back to the model. It also
' copies chart preferences to and from My.Settings. When a key is typed on a selected task, note
' or band, frmChart_KeyPress sizes, styles and shows the shared txtTaskName box (or the rich-text
' panel) and sets one mEditing flag. frmChart_KeyUp commits by moving focus away, or cancels
' through CancelNameEdit. Losing focus raises txtTaskName_Validating and then
' txtTaskName_Validated, which writes the text to whichever item the flags name and then clears
' every flag. Because all of these handlers read and reset the same mEditing flags, any new edit
' mode has to be set in KeyPress, cleared in CancelNameEdit and applied in Validated.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Dalrelia.DalreliaGeneral

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

#Region "Chart Key Events"
    ''' <summary>
    ''' Target priority is the selected task, then the selected text box, then the selected band,
    ''' and only one editor opens per key press. For task names, activity IDs and band names the
    ''' typed character replaces the whole text, so typing starts a fresh value. For the modified
    ''' note and for ordinary notes the character is appended to the existing text.
    ''' </summary>
    Private Sub frmChart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'On KeyPress on the chart - if NOT editing near critical float then start editing in relation to selected items
        If Not mEditingDisplayNearCritical Then
            Dim TextPoint As New System.Drawing.Point
            Dim TextSize As Size

            ' Nothing opens unless one of the project's quick-edit options is on;
            ' LoadUserChartSavedSettings always turns mTaskModNoteQuickEdit off, so after a load
            ' only the name quick edit can be active.
            If mProject.mTaskNameQuickEdit Or mProject.mTaskModNoteQuickEdit Then
                ' A selected task wins even if a text box or band is also selected, because the
                ' ElseIf chain stops at the first match.
                If mSelectedTask Is Nothing = False Then
                    ' This branch runs only while no task editor is open and task names are
                    ' displayed, so the box edits the name that is visible on the chart.
                    If mProject.mTaskNameQuickEdit = True And mEditingTaskName = False And mEditingTaskModNote = False And _
                        mEditingActivityID = False And mProject.mDisplayTaskNames = True Then

                        ' Refuses the edit before anything is shown, so a restricted task never
                        ' gets the edit box or an mEditing flag.
                        If mSelectedTask.UserRestricted Then
                            MsgBox("Cannot Edit Task Name: User Restricted", MsgBoxStyle.Information)
                            Exit Sub
                        End If
                        ' With check-out/check-in required, the name can be changed only while the
                        ' task's active band is checked out.
                        If mProject.sProjectRequireCheckoutCheckin = True And mActiveBand.CheckedOut = False Then
                            MsgBox("Cannot Edit Task Name: Band Not Checked Out", MsgBoxStyle.Information)
                            Exit Sub
                        End If

                        'Task Name Format
                        Dim tName As cTextBox
                        tName = mSelectedTask.TaskName
                        ' The typed character becomes the entire text, so the old name is
                        ' overwritten rather than extended.
                        txtTaskName.Text = e.KeyChar
                        ' Location is scaled by mZoomScale to reach chart pixels but Size is
                        ' copied unscaled; at zoom 1.5 a name at (100, 40) gets its box at (150,
                        ' 60) with the name's own width and height.
                        TextPoint = New Point(tName.Location.X * mZoomScale, tName.Location.Y * mZoomScale)
                        TextSize = New Size(tName.Size.Width, tName.Size.Height)
                        txtTaskName.Location = TextPoint
                        txtTaskName.Size = TextSize
                        txtTaskName.ForeColor = tName.PropertiesNote.ForeColor
                        txtTaskName.BackColor = tName.PropertiesNote.BackColorRGB
                        txtTaskName.Font = tName.PropertiesNote.TextFont
                        'Show the textbox and enable editing of named objects
                        txtTaskName.Visible = True
                        txtTaskName.Focus()
                        ' Puts the caret after the single typed character so that further keys
                        ' continue the new name.
                        txtTaskName.Select(1, 0)

                        ' This flag later tells txtTaskName_Validated to write the text to the
                        ' task's Name and its TaskName text.
                        mEditingTaskName = True

                        tName = Nothing
                    ElseIf mProject.mTaskNameQuickEdit = True And mEditingTaskName = False And mEditingTaskModNote = False And _
                           mEditingActivityID = False And mProject.mDisplayTaskNames = False And mProject.mDisplayTaskActivityIDs = True Then

                        ' This branch is reached only when task names are hidden and activity IDs
                        ' are shown. The box is placed over the TaskName text, and the flag that
                        ' is set routes the commit to ActivityID instead of Name.
                        Dim tName As cTextBox
                        tName = mSelectedTask.TaskName
                        txtTaskName.Text = e.KeyChar
                        TextPoint = New Point(tName.Location.X * mZoomScale, tName.Location.Y * mZoomScale)
                        TextSize = New Size(tName.Size.Width, tName.Size.Height)
                        txtTaskName.Location = TextPoint
                        txtTaskName.Size = TextSize
                        txtTaskName.ForeColor = tName.PropertiesNote.ForeColor
                        txtTaskName.BackColor = tName.PropertiesNote.BackColorRGB
                        txtTaskName.Font = tName.PropertiesNote.TextFont
                        'Show the textbox and enable editing of named objects
                        txtTaskName.Visible = True
                        txtTaskName.Focus()
                        txtTaskName.Select(1, 0)

                        mEditingActivityID = True

                        tName = Nothing
                    ElseIf mProject.mTaskModNoteQuickEdit = True And mEditingTaskModNote = False And mEditingActivityID = False Then
                        'Task Mod Note Format
                        Dim tName As cTextBox
                        tName = mSelectedTask.TaskName
                        ' The modified note keeps its existing text, and the keystroke is added to
                        ' the end of it.
                        txtTaskName.Text = mSelectedTask.ModifiedNote & e.KeyChar
                        TextPoint = New Point(tName.Location.X * mZoomScale, tName.Location.Y * mZoomScale)
                        ' The note box has a fixed size of 500 by 100 and is clamped so it stays
                        ' inside the chart picture box. With X = 900 and pbxChart.Right = 1200,
                        ' 900 + 500 overflows, so X becomes 690. A negative X or Y is reset to 10.
                        TextSize = New Size(500, 100)
                        If TextPoint.X + 500 > pbxChart.Right Then TextPoint.X = pbxChart.Right - 510
                        If TextPoint.X < 0 Then TextPoint.X = 10
                        If TextPoint.Y + 100 > pbxChart.Bottom Then TextPoint.Y = pbxChart.Bottom - 110
                        If TextPoint.Y < 0 Then TextPoint.Y = 10
                        txtTaskName.Location = TextPoint
                        txtTaskName.Size = TextSize
                        txtTaskName.ForeColor = tName.PropertiesNote.ForeColor
                        txtTaskName.BackColor = tName.PropertiesNote.BackColorRGB
                        txtTaskName.Font = tName.PropertiesNote.TextFont
                        'Show the textbox and enable editing of named objects
                        txtTaskName.Visible = True
                        txtTaskName.Focus()
                        ' Places the caret at the end so that typing continues after the existing
                        ' note.
                        txtTaskName.Select(txtTaskName.Text.Length + 1, 0)

                        mEditingTaskModNote = True

                        tName = Nothing
                    End If

                ElseIf mSelectedTextBox Is Nothing = False Then
                    ' Rich-text notes go to pnlRichTextBox and rtbText, while plain notes reuse
                    ' txtTaskName; the Escape key ends either one through CancelNameEdit.
                    Dim tBox As cTextBox
                    tBox = mSelectedTextBox

                    ' When the panel is already open, key presses fall through to rtbText itself
                    ' instead of reopening and repositioning the panel.
                    If mSelectedTextBox.IsChartNoteRTF = True Then
                        'Placement of RichTextbox for editing
                        If mEditingRichTextBox = False Then
                            ' The panel is raised by the toolbar's height so that the toolbar sits
                            ' above the note and the text area lines up with it. The panel's
                            ' height grows by the same amount to make room.
                            pnlRichTextBox.Location = New Point(tBox.Left * mZoomScale, (tBox.Top * mZoomScale) - tbRichText.Height)
                            pnlRichTextBox.AutoSize = False
                            pnlRichTextBox.Size = New Size(tBox.Width, tBox.Height + tbRichText.Height)

                            rtbText.ForeColor = tBox.ForeColor
                            rtbText.BackColor = tBox.BackColorRGB
                            ' For an empty note the character replaces the text; otherwise it is
                            ' appended to rtbText's current content. In both cases the caret is
                            ' moved to the end.
                            If tBox.Text = "" Then
                                rtbText.Text = e.KeyChar
                                rtbText.SelectionStart = rtbText.TextLength
                                rtbText.SelectionLength = 0
                            Else
                                rtbText.AppendText(e.KeyChar)
                                rtbText.SelectionStart = rtbText.TextLength
                                rtbText.SelectionLength = 0
                            End If

                            pnlRichTextBox.Visible = True
                            UpdateRichTextToolBar()
                            rtbText.Focus()

                            mEditingRichTextBox = True
                        End If
                    Else
                        ' A plain note is refused when its owning task or band is user restricted,
                        ' or when check-out is required and that band is not checked out; the
                        ' message names which rule applied.
                        If mEditingTextBox = False Then
                            Dim UserRestricted As Boolean = False
                            If tBox.NoteType = eNoteType.TaskNote Then
                                If tBox.Task.UserRestricted Then
                                    UserRestricted = True
                                    MsgBox("Cannot Edit Task Note: User Restricted", MsgBoxStyle.Information)
                                ElseIf mProject.sProjectRequireCheckoutCheckin = True And tBox.Task.Band.CheckedOut = False Then
                                    UserRestricted = True
                                    MsgBox("Cannot Edit Task Note: Band Not Checked Out", MsgBoxStyle.Information)
                                End If
                            ElseIf tBox.NoteType = eNoteType.BandNote Then
                                If tBox.Band.UserRestricted Then
                                    UserRestricted = True
                                    MsgBox("Cannot Edit Band Note: User Restricted", MsgBoxStyle.Information)
                                ElseIf mProject.sProjectRequireCheckoutCheckin = True And tBox.Band.CheckedOut = False Then
                                    UserRestricted = True
                                    MsgBox("Cannot Edit Band Note: Band Not Checked Out", MsgBoxStyle.Information)
                                End If
                            End If
                            ' The editor opens only when exactly one of task names and activity
                            ' IDs is displayed. When both are shown, or both are hidden, neither
                            ' condition holds and the key press does nothing.
                            If UserRestricted = False Then

                                'Task Name Format
                                If mEditingTaskName = False And mProject.mDisplayTaskNames = True And _
                                   mEditingActivityID = False And mProject.mDisplayTaskActivityIDs = False Then
                                    txtTaskName.Text = mSelectedTextBox.Text
                                    If txtTaskName.Text = "" Then
                                        txtTaskName.Text = e.KeyChar
                                        txtTaskName.Select(1, 0)
                                    Else
                                        txtTaskName.Text = txtTaskName.Text & e.KeyChar
                                        txtTaskName.Select(Len(txtTaskName.Text), 0)
                                    End If

                                    ' Unlike the task-name editor, this one takes its colours
                                    ' straight from the note box. Position is zoom-scaled and size
                                    ' is not.
                                    txtTaskName.Location = New Point(tBox.Left * mZoomScale, tBox.Top * mZoomScale)
                                    txtTaskName.Size = New Size(tBox.Width, tBox.Height)
                                    txtTaskName.ForeColor = tBox.ForeColor
                                    txtTaskName.BackColor = tBox.BackColorRGB
                                    txtTaskName.Font = tBox.PropertiesNote.TextFont
                                    'Show the textbox and enable editing of named objects
                                    txtTaskName.Visible = True
                                    txtTaskName.Focus()

                                    mEditingTextBox = True

                                ElseIf mEditingActivityID = False And mProject.mDisplayTaskNames = False And _
                                       mProject.mDisplayTaskActivityIDs = True Then
                                    txtTaskName.Text = mSelectedTextBox.Text
                                    If txtTaskName.Text = "" Then
                                        txtTaskName.Text = e.KeyChar
                                        txtTaskName.Select(1, 0)
                                    Else
                                        txtTaskName.Text = txtTaskName.Text & e.KeyChar
                                        txtTaskName.Select(Len(txtTaskName.Text), 0)
                                    End If

                                    txtTaskName.Location = New Point(tBox.Left * mZoomScale, tBox.Top * mZoomScale)
                                    txtTaskName.Size = New Size(tBox.Width, tBox.Height)
                                    txtTaskName.ForeColor = tBox.ForeColor
                                    txtTaskName.BackColor = tBox.BackColorRGB
                                    txtTaskName.Font = tBox.PropertiesNote.TextFont
                                    'Show the textbox and enable editing of named objects
                                    txtTaskName.Visible = True
                                    txtTaskName.Focus()

                                    mEditingTextBox = True
                                End If
                            End If
                        End If
                    End If
                    tBox = Nothing

                ElseIf mSelectedBand Is Nothing = False Then
                    Dim tBand As cBand
                    tBand = mSelectedBand

                    ' The band must itself report Selected; a band that is referenced by
                    ' mSelectedBand but not marked selected does not open an editor.
                    If tBand.Selected = True Then
                        If tBand.UserRestricted Then
                            MsgBox("Cannot Edit Band Name: User Restricted", MsgBoxStyle.Information)
                        ElseIf mProject.sProjectRequireCheckoutCheckin = True And tBand.CheckedOut = False Then
                            MsgBox("Cannot Edit Band Name: Not Checked Out", MsgBoxStyle.Information)
                        Else
                            ' Band names are edited when they are displayed and WBS IDs are
                            ' hidden, and WBS IDs when the reverse holds. When both or neither are
                            ' displayed, no editor opens.
                            If mEditingBandName = False And mProject.mDisplayBandNames = True And _
                                    mEditingBandWBSNote = False And mProject.mDisplayBandWbsID = False Then
                                txtTaskName.Text = e.KeyChar
                                TextPoint = New Point(tBand.BandName.Location.X * mZoomScale, tBand.BandName.Location.Y * mZoomScale)
                                TextSize = New Size(tBand.BandName.Size.Width, tBand.BandName.Size.Height)
                                txtTaskName.Location = TextPoint
                                txtTaskName.Size = TextSize
                                txtTaskName.ForeColor = tBand.Properties.ChartColor.TaskTextFontColor
                                ' Band editors use a fixed WhiteSmoke background and the band's
                                ' default task-name font and colour, not a style of their own.
                                txtTaskName.BackColor = System.Drawing.Color.WhiteSmoke
                                txtTaskName.Font = tBand.Properties.TaskNameDefault.TextFont
                                'Show the textbox and enable editing of named objects
                                txtTaskName.Visible = True
                                txtTaskName.Focus()
                                txtTaskName.Select(1, 0)

                                mEditingBandName = True
                            ElseIf mEditingBandWBSNote = False And mProject.mDisplayBandNames = False And _
                                   mProject.mDisplayBandWbsID = True Then
                                txtTaskName.Text = e.KeyChar
                                TextPoint = New Point(tBand.BandName.Location.X * mZoomScale, tBand.BandName.Location.Y * mZoomScale)
                                TextSize = New Size(tBand.BandName.Size.Width, tBand.BandName.Size.Height)
                                txtTaskName.Location = TextPoint
                                txtTaskName.Size = TextSize
                                txtTaskName.ForeColor = tBand.Properties.ChartColor.TaskTextFontColor
                                txtTaskName.BackColor = System.Drawing.Color.WhiteSmoke
                                txtTaskName.Font = tBand.Properties.TaskNameDefault.TextFont
                                'Show the textbox and enable editing of named objects
                                txtTaskName.Visible = True
                                txtTaskName.Focus()
                                txtTaskName.Select(1, 0)

                                mEditingBandWBSNote = True
                            End If
                        End If
                    End If
                    tBand = Nothing
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the Shift key for other chart handlers that read mChartShiftKeyDown.
    ''' </summary>
    Private Sub frmChart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.ShiftKey Then mChartShiftKeyDown = True
    End Sub

    Private Sub frmChart_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' This runs on every key release, not only Shift, so releasing any key clears the flag.
        mChartShiftKeyDown = False  'Release the shift key - if it was being held down

        ' The state checks run in a fixed priority, and only the first matching state handles the
        ' key. Delete acts only when no edit or selection mode is active.
        If mEditingRichTextBox Then
            If e.KeyCode = Keys.Escape Then
                CancelNameEdit()
                e.Handled = True
            End If
        ElseIf mEditingDisplayNearCritical Then
            ' Enter commits the near-critical value by taking focus back to the chart. Escape
            ' restores the text from mDisplayNearCritical and leaves the editing state unchanged.
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                pbxChart.Focus()
            ElseIf e.KeyCode = Keys.Escape Then
                txtDisplayNearCritical.Text = mDisplayNearCritical.ToString
                e.Handled = True
            End If
        ElseIf mEditingTaskName Or mEditingBandName Or mEditingTextBox Or mEditingTaskModNote Or mEditingBandWBSNote Or _
            mEditingActivityID Then
            ' Enter commits and Shift+Enter keeps the box open. Escape discards the edit.
            If e.KeyCode = Keys.Enter Then
                e.Handled = True

                If e.Shift Then
                    'if User holds down shift key when Enter is hit then don't close the editing box.  Allow Enter in the text box to carriage return
                    Exit Sub
                Else
                    'carriage return characters and line feeds and form feeds
                    Dim lineBreakChars() As Char = {ControlChars.Cr, ControlChars.Lf, ControlChars.FormFeed}

                    ' Strips any trailing carriage return, line feed or form feed, so that a line
                    ' break left by the Enter key is not saved with the text.
                    txtTaskName.Text = txtTaskName.Text.TrimEnd(lineBreakChars)
                    txtTaskName.Visible = False
                    ' Moving focus off txtTaskName raises its Validating and Validated events, and
                    ' Validated is where the text is actually written to the model.
                    SelectNextControl(txtTaskName, True, True, False, False)
                    pbxChart.Focus()
                End If
            ElseIf e.KeyCode = Keys.Escape Then
                ' CancelNameEdit clears every edit flag before focus leaves the box. Validated
                ' then finds no flag set, exits early, and the typed text is never applied.
                CancelNameEdit()
                e.Handled = True
            End If
        ElseIf Me.mSelectingPredecessor Or Me.mSelectingSuccessor Then
            'If the user is in the process of selecting a predecessor or successor - check to see if the user
            'hit the escape key to terminate this editing session
            If e.KeyCode = Keys.Escape Then
                ' Escape abandons the pick entirely, including a link that is partway through
                ' creation, and blanks the main form's command status text.
                mSelectingPredecessor = False
                mSelectingSuccessor = False
                mCreatingLink = False
                ofMain.sslCommand.Text = ""
                e.Handled = True
            End If
        ElseIf mChangingSubBand Then
            If e.KeyCode = Keys.Escape Then
                'If the user hit Escape during subband, then stop the sub band selection and set to false
                e.Handled = True
                mChangingSubBand = False
                ofMain.sslCommand.Text = ""
            End If
        ElseIf mChangingTaskBand Then
            If e.KeyCode = Keys.Escape Then
                'If the user hit Escape during task change band, then stop that selection and set to false
                e.Handled = True
                mChangingTaskBand = False
                ofMain.sslCommand.Text = ""
            End If
        ElseIf e.KeyCode = Keys.Delete Then
            ' Delete acts on one kind of selection only, in this priority: tasks, then links, then
            ' a band.
            If mSelectedTask Is Nothing = False Then
                DeleteTasks()
            ElseIf mSelectedLink Is Nothing = False Then
                DeleteLinks()
            ElseIf mSelectedBand Is Nothing = False Then
                ' After a band is deleted, the selections are reset and the active band and chart
                ' are refreshed, so the chart never keeps pointing at or drawing the removed band.
                DeleteBand(mSelectedBand)
                ResetSelections()
                UpdateActiveBand(mSelectedBand, True)
                pbxChartRefresh()
            End If
        Else
            e.Handled = False
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Discards every in-place edit without applying it: all edit flags, including the rich-text
    ''' one, are cleared and both editors are hidden. The model is not touched here.
    ''' </summary>
    Private Sub CancelNameEdit()
        mEditingTaskName = False
        mEditingTaskModNote = False
        mEditingActivityID = False
        mEditingBandWBSNote = False
        mEditingBandName = False
        mEditingTextBox = False
        mEditingRichTextBox = False
        txtTaskName.Visible = False
        pnlRichTextBox.Visible = False
    End Sub

#Region " Chart - Name Edit Validating events "
    ''' <summary>
    ''' Only task-name and band-name edits are checked here; every other mode just clears the error
    ''' provider. e.Cancel is never set, so focus always leaves the box and Validated follows.
    ''' </summary>
    Private Sub txtTaskName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTaskName.Validating
        Dim errorMessage As String = ""

        'Name Edit Validation
        If mEditingTaskName Or mEditingBandName Then
            ' A blank name is replaced with the stored name. Because Validated then runs anyway,
            ' the restored name is what gets written back, so clearing a name leaves it as it was.
            If ValidTaskName(txtTaskName.Text, errorMessage) = False Then
                If mEditingTaskName Then
                    txtTaskName.Text = mSelectedTask.Name
                Else
                    txtTaskName.Text = mSelectedBand.Name
                End If
                ' errorMessage is empty whichever way ValidTaskName returns, so this call clears
                ' the error icon rather than showing one.
                errProvider.SetError(txtTaskName, errorMessage)
            End If
        ElseIf mEditingTextBox Then
            errProvider.SetError(txtTaskName, errorMessage)
        ElseIf mEditingTaskModNote Then
            errProvider.SetError(txtTaskName, errorMessage)
        ElseIf mEditingActivityID Then
            errProvider.SetError(txtTaskName, errorMessage)
        ElseIf mEditingBandWBSNote Then
            errProvider.SetError(txtTaskName, errorMessage)
        Else
            errProvider.SetError(txtTaskName, errorMessage)
        End If
    End Sub

    ''' <summary>
    ''' The result depends on the current length of txtTaskName.Text. Zero shows a critical message
    ''' box and returns False, and any other length returns True. errorMessage is set to empty in
    ''' both cases.
    ''' </summary>
    Private Function ValidTaskName(ByVal pName As String, ByRef errorMessage As String) As Boolean

        If txtTaskName.Text.Length = 0 Then
            errorMessage = ""
            MsgBox("Name Cannot Be Blank", MsgBoxStyle.Critical)
            Return False
        Else
            errorMessage = ""
            Return True
        End If
    End Function

    ''' <summary>
    ''' Writes the edited text to the target chosen by the first set flag, in this order: task name,
    ''' modified note, activity ID, band WBS name, band name, note text box.
    ''' </summary>
    Private Sub txtTaskName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaskName.Validated
        Dim tb As TextBox = CType(sender, TextBox)

        ' With no edit flag set (after Escape, or when focus moves for some other reason) only the
        ' cursor is restored, and nothing in the model changes.
        If mEditingTaskName = False And mEditingBandName = False And mEditingTextBox = False And _
           mEditingTaskModNote = False And mEditingActivityID = False And mEditingBandWBSNote = False Then
            Cursor.Show()
            Exit Sub
        End If

        If mEditingTaskName Then
            ' When mEditedTextBox is set it receives the text ahead of the selection. For task
            ' names the task's Name is still updated as well.
            If mEditedTextBox Is Nothing = False Then
                mEditedTextBox.Text = tb.Text
                mSelectedTask.Name = tb.Text
            ElseIf mSelectedTask Is Nothing = False Then
                mSelectedTask.Name = tb.Text
                mSelectedTask.TaskName.Text = tb.Text
            End If
        ElseIf mEditingTaskModNote Then
            If mSelectedTask Is Nothing = False Then
                mSelectedTask.ModifiedNote = tb.Text
            End If
        ElseIf mEditingActivityID Then
            If mSelectedTask Is Nothing = False Then
                mSelectedTask.ActivityID = tb.Text
            End If
        ElseIf mEditingBandWBSNote Then
            If mSelectedBand Is Nothing = False Then
                mSelectedBand.WbsName = tb.Text
            End If
        ElseIf mEditingBandName Then
            If mEditedTextBox Is Nothing = False Then
                mEditedTextBox.Text = tb.Text
            ElseIf mSelectedBand Is Nothing = False Then
                mSelectedBand.Name = tb.Text
                mSelectedBand.BandName.Text = tb.Text
                ' A renamed band is pushed through UpdateActiveBand so that the displays which
                ' depend on the active band pick up the new name.
                UpdateActiveBand(mSelectedBand, True)
            End If
        ElseIf mEditingTextBox Then
            If mEditedTextBox Is Nothing = False Then
                mEditedTextBox.Text = tb.Text
            ElseIf mSelectedTextBox Is Nothing = False Then
                mSelectedTextBox.Text = tb.Text
            End If
        End If

        'Tasks command processed - set errorprovider to nothing - hide the box - set booleaan editing to false
        errProvider.SetError(txtTaskName, "")
        ' Every editing flag is cleared here, including the near-critical one, along with
        ' mEditedTextBox. The next key press therefore starts a fresh edit.
        mEditingDisplayNearCritical = False
        mEditingTaskName = False
        mEditingTaskModNote = False
        mEditingActivityID = False
        mEditingBandWBSNote = False
        mEditingBandName = False
        mEditingTextBox = False
        mEditedTextBox = Nothing
        tb.Visible = False
        Cursor.Show()

        ' Refresh repaints at once, so the committed text shows on the chart straight after the
        ' box hides.
        pbxChart.Refresh()
    End Sub
#End Region

    ''' <summary>
    ''' Creates a new note box for the selected task and marks it selected, so that the next key
    ''' press on the chart opens it for editing through the text-box path.
    ''' </summary>
    Private Sub cmuAddTaskNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTaskAddTaskNote.Click
        If mSelectedTask Is Nothing = False Then
            mSelectedTextBox = New cTextBox(mProject, mSelectedTask)
            mSelectedTextBox.IsSelected = True
        End If
        pbxChart.Refresh()
    End Sub

#Region " Chart - Save User Defaults - Load User Defaults"
    ''' <summary>
    ''' Copies the current chart, calendar, display and task-bar settings from the project and the
    ''' toolbar into My.Settings, so they can become the user's defaults for the next project.
    ''' </summary>
    Public Sub SaveChartSettingsForUser()
        Dim mysets As My.MySettings = My.Settings

        mysets.ChartEditTaskNamesOnKeyPress = mProject.mTaskNameQuickEdit  'Set the users default when they select the next project
        ' The toolbar shows locks while the settings store permissions, so each value is inverted.
        ' A checked tsbLockDay saves ChartTaskAllowDayMove as False.
        mysets.ChartTaskAllowDayMove = Not (tsbLockDay.Checked)            'Set the users default when they select the next project
        mysets.ChartTaskAllowRowMove = Not (tsbLockRow.Checked)            'Set the users default when they select the next project
        mysets.ChartTaskPredIntegrityOn = mProject.sChartMaintainPredecessorIntegrity
        mysets.ChartTaskSuccIntegrityOn = mProject.sChartMaintainSuccessorIntegrity
        mysets.ChartZoomScale = mZoomScale  'Set the default zoom for the user
        mysets.ChartStartDay = mProject.mChartStartDay.DayDate
        mysets.CalendarUpdateMaintainDuration = mProject.mCalendarUpdateMaintainDuration
        ' Only the ID of the start row is saved, converted to Integer, not the row object itself.
        mysets.ChartStartRow = CInt(mProject.mChartStartRow.ID)
        mysets.ChartHideEmptyRows = mProject.mHideEmptyRows
        mysets.ChartHideActivities = mProject.mHideActivities
        'Chart Properties
        mysets.CalendarHideSaturdays = mProjSpan.ChartHiddenDays.Saturday
        mysets.CalendarHideSundays = mProjSpan.ChartHiddenDays.Sunday
        mysets.CalendarHideHolidays = mProjSpan.ChartHiddenDays.Holidays
        mysets.CalendarHideNoWorkDays = mProjSpan.PropertiesCalendar.CalendarHideNoWorkDays
        mysets.ChartShowBandSummaryBars = mProject.PropertiesChart.DisplayBandSummaryBars
        mysets.ChartShowBandLineToParent = mProject.PropertiesChart.DisplayBandLineToParent
        mysets.ChartShowTaskHiddenWorkDays = mProject.PropertiesChart.DisplayTaskHiddenWorkDays
        mysets.DisplayUsersAuthorized = mProject.PropertiesChart.DisplayBandAuthorizedUsers
        'Task Default Properties
        mysets.TaskDefaultTaskBarType = mProject.Properties.TaskBarStyle
        mysets.TaskDefaultTaskBarWidthInches = mProject.Properties.TaskLineStyle.LineWidthInches
        mysets.TaskDefaultTaskBarColor = mProject.Properties.TaskLineStyle.LineColor
        mysets.TaskDefaultTaskBarDashStyle = mProject.Properties.TaskLineStyle.LineDashStyle
        mysets.TaskDefaultProgressColor = mProject.Properties.TaskLineProgressStyle.LineColor
        mysets.TaskDefaultProgressWidthInches = mProject.Properties.TaskLineProgressStyle.LineWidthInches
        mysets.TaskDefaultProgressDashStyle = mProject.Properties.TaskLineProgressStyle.LineDashStyle
        mysets.TaskDefaultSelectionHeightInches = mProject.Properties.TaskSelectionHeightInches
        mysets.DisplayBandNames = mProject.mDisplayBandNames
        mysets.DisplayBandNumbers = mProject.mDisplayBandNumbers
        mysets.DisplayBandWbsIds = mProject.mDisplayBandWbsID
        mysets.DisplayTaskNames = mProject.mDisplayTaskNames
        mysets.DisplayTaskNumbers = mProject.mDisplayTaskNumbers
        mysets.DisplayTaskActivityIDs = mProject.mDisplayTaskActivityIDs
        mysets.DisplayTaskNumberFormat = mProject.mDisplayTaskNumberFormat
        mysets.DisplayTotalFloat = mProject.mDisplayTotalFloat
        mysets.DisplayTaskProgress = mProject.mDisplayTaskProgress
        mysets.DisplayMarkerLineAnchorLines = mProject.mDisplayMarkerLineAnchorLines
        mysets.ChartHighlightTasksWithSelectedBand = mProject.mHighlightTasksWithSelectedBand
        mysets.PrintZoneFormStartLocation = mProject.mPrintZoneDisplayLocation

    End Sub

    ''' <summary>
    ''' Applies the user's saved preferences to the project and the toolbar. Quick edit, move locks,
    ''' link integrity, duration handling, hiding and highlight settings are always applied.
    ''' Calendar hidden days, display flags and chart properties are applied only when
    ''' pResetUserChartDefaults is True, so otherwise the project keeps its own.
    ''' </summary>
    Public Sub LoadUserChartSavedSettings(ByVal pResetUserChartDefaults As Boolean)
        Dim mysets As My.MySettings = My.Settings

        tsbQuickEditNameOnKeyPress.Checked = mysets.ChartEditTaskNamesOnKeyPress    'Set the projects quick edit name setting to the users setting
        mProject.mTaskNameQuickEdit = mysets.ChartEditTaskNamesOnKeyPress           'Set the projects quick edit name setting to the users setting
        ' Modified-note quick edit is not a saved preference, so it always starts off after a
        ' load.
        mProject.mTaskModNoteQuickEdit = False
        ' This reverses the inversion made on save: ChartTaskAllowDayMove True gives an unchecked
        ' tsbLockDay and mMoveLockDay False. The toolbar and the project flag are set together so
        ' that they agree.
        tsbLockDay.Checked = Not (mysets.ChartTaskAllowDayMove)                     'Set the projects lock day setting to the users setting
        mProject.mMoveLockDay = Not (mysets.ChartTaskAllowDayMove)                  'Set the projects lock day setting to the users setting
        tsbLockRow.Checked = Not (mysets.ChartTaskAllowRowMove)                     'Set the projects lock row setting to the users setting
        mProject.mMoveLockRow = Not (mysets.ChartTaskAllowRowMove)                  'Set the projects lock row setting to the users setting
        mProject.sChartMaintainPredecessorIntegrity = mysets.ChartTaskPredIntegrityOn       'Set the projects predecessor integrity to the users setting
        mProject.sChartMaintainSuccessorIntegrity = mysets.ChartTaskSuccIntegrityOn         'Set the projects successor integrity to the users setting
        mProject.mCalendarUpdateMaintainDuration = mysets.CalendarUpdateMaintainDuration    'Set the projects maintain duration setting to the users setting
        mProject.mHideActivities = mysets.ChartHideActivities   'Set the projects hide activities flag to the users setting
        mProject.mHideEmptyRows = mysets.ChartHideEmptyRows     'Set the projects Hide Empty Rows flag to the users setting
        mProject.mPrintZoneDisplayLocation = mysets.PrintZoneFormStartLocation    'Set Print Zone Form start location to the users setting
        mProject.mDisplayMarkerLineAnchorLines = mysets.DisplayMarkerLineAnchorLines    'Set marker line anchor lines to the users setting
        mProject.mHighlightTasksWithSelectedBand = mysets.ChartHighlightTasksWithSelectedBand    'Set the to highlight tasks with selected band to the users setting
        ' When this is False, the project's own calendar and display settings are kept and the
        ' user defaults are skipped.
        If pResetUserChartDefaults Then
            mProjSpan.ChartHiddenDays.Saturday = mysets.CalendarHideSaturdays                   'Set the projects Calendar Settings to the users setting
            mProjSpan.ChartHiddenDays.Sunday = mysets.CalendarHideSundays                       'Set the projects Calendar Settings to the users setting
            mProjSpan.ChartHiddenDays.Holidays = mysets.CalendarHideHolidays                    'Set the projects Calendar Settings to the users setting
            mProjSpan.PropertiesCalendar.CalendarHideNoWorkDays = mysets.CalendarHideNoWorkDays 'Set the projects Calendar Settings to the users setting
            mProject.mDisplayBandNames = mysets.DisplayBandNames                                'Set the projects Display Properties to the users setting
            mProject.mDisplayBandNumbers = mysets.DisplayBandNumbers                            'Set the projects Display Properties to the users setting
            mProject.mDisplayBandWbsID = mysets.DisplayBandWbsIds                               'Set the projects Display Properties to the users setting
            mProject.mDisplayTaskNames = mysets.DisplayTaskNames                                'Set the projects Display Properties to the users setting
            mProject.mDisplayTaskNumbers = mysets.DisplayTaskNumbers                            'Set the projects Display Properties to the users setting
            mProject.mDisplayTaskNumberFormat = mysets.DisplayTaskNumberFormat                  'Set the projects Display Properties to the users setting
            mProject.mDisplayTotalFloat = mysets.DisplayTotalFloat                              'Set the projects Display Properties to the users setting
            mProject.mDisplayTaskProgress = mysets.DisplayTaskProgress                          'Set the projects Display Properties to the users setting
            mProject.mDisplayTaskActivityIDs = mysets.DisplayTaskActivityIDs                    'Set the projects Display Properties to the users setting
            mProject.PropertiesChart.DisplayBandSummaryBars = mysets.ChartShowBandSummaryBars   'Set the projects chart settings to the users setting
            mProject.PropertiesChart.DisplayBandLineToParent = mysets.ChartShowBandLineToParent 'Set the projects chart settings to the users setting
            mProject.PropertiesChart.DisplayTaskHiddenWorkDays = mysets.ChartShowTaskHiddenWorkDays 'Set the projects chart settings to the users setting
            mProject.PropertiesChart.DisplayBandAuthorizedUsers = mysets.DisplayUsersAuthorized 'Set the projects chart settings to the users setting
        End If
        ' Called last so that the toolbars reflect the flags just loaded.
        UpdateToolBars()
    End Sub
#End Region


End Class
