' Handles mouse work on the chart picture box. A double-click opens inline editing of notes, task
' names and band names, after checking user restriction and band checkout, and
' CheckIfLeavingTexboxEditAndValidate later hides the editor and gives focus back to the chart.
' Clicks are tested against hidden notes, print zones, notes and marker lines. Bands are
' re-parented under other bands. While hovering, the cursor shows what can be dragged. The methods
' share form fields such as mSelectedTextBox, mSelectedTask, mSelectedBand, mSelectedLink,
' MouseLocation and mouseRightClick, and they set mouseOver flags that this code never clears.
#Region "Imports"
Imports System.Drawing.Drawing2D
#End Region

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form


#Region " TextBox Editting "

    ''' <summary>
    ''' Targets are checked in a fixed order: the selected note, then the selected task name, then
    ''' the selected band name. The first whose area contains MouseLocation wins and the handler
    ''' exits, so a note lying over a task name is edited as a note. Each target is refused with a
    ''' message when it is user restricted, or when the project requires checkout and the owning
    ''' band is not checked out.
    ''' </summary>
    Private Sub pbxChart_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbxChart.MouseDoubleClick
        If Not mSelectedTextBox Is Nothing Then
            With mSelectedTextBox
                If .Contains(MouseLocation) Then
                    ' For a band note the checkout test uses the note's own band. For a task note
                    ' it uses the task's band. Any other note type goes straight to editing with
                    ' no restriction check.
                    If .NoteType = DalreliaGeneral.eNoteType.BandNote Then
                        If .Band.UserRestricted Then
                            MsgBox("Cannot Edit Band Note: User Restricted", _
                                MsgBoxStyle.Information)
                            Exit Sub
                        ElseIf mProject.sProjectRequireCheckoutCheckin And Not .Band.CheckedOut Then
                            MsgBox("Cannot Edit Band Note: Not Checked Out", _
                                MsgBoxStyle.Information)
                            Exit Sub
                        End If
                    ElseIf .NoteType = DalreliaGeneral.eNoteType.TaskNote Then
                        If .Task.UserRestricted Then
                            MsgBox("Cannot Edit Task Note: User Restricted", _
                                MsgBoxStyle.Information)
                            Exit Sub
                        ElseIf mProject.sProjectRequireCheckoutCheckin And Not .Task.Band.CheckedOut Then
                            MsgBox("Cannot Edit Task Note: Not Checked Out", _
                                MsgBoxStyle.Information)
                            Exit Sub
                        End If
                    End If
                    TextBoxEdit(mSelectedTextBox)
                    Exit Sub
                End If
            End With
        End If
        ' Restriction is read from mSelectedTask, but checkout is read from mActiveBand rather
        ' than from the task's own band.
        If Not mSelectedTaskName Is Nothing Then
            If mSelectedTaskName.Contains(MouseLocation) Then
                If mSelectedTask.UserRestricted Then
                    MsgBox("Cannot Edit Task Name: User Restricted", _
                        MsgBoxStyle.Information)
                    Exit Sub
                ElseIf mProject.sProjectRequireCheckoutCheckin And Not mActiveBand.CheckedOut Then
                    MsgBox("Cannot Edit Task Name: Not Checked Out", _
                        MsgBoxStyle.Information)
                    Exit Sub
                End If
                TextBoxEdit(mSelectedTaskName)
                Exit Sub
            End If
        End If
        If Not mSelectedBandName Is Nothing Then
            If mSelectedBandName.Contains(MouseLocation) Then
                ' A band name can only be edited while a band is selected. Without one, the
                ' double-click on the name does nothing.
                If Not mSelectedBand Is Nothing Then
                    If mSelectedBand.UserRestricted Then
                        MsgBox("Cannot Edit Band Name: User Restricted", _
                            MsgBoxStyle.Information)
                        Exit Sub
                    ElseIf mProject.sProjectRequireCheckoutCheckin And Not mSelectedBand.CheckedOut Then
                        MsgBox("Cannot Edit Band Name: Not Checked Out", _
                            MsgBoxStyle.Information)
                        Exit Sub
                    End If
                    TextBoxEdit(mSelectedBandName)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each editing mode hides its editor and returns keyboard focus to pbxChart. Only the first
    ''' mode flag found True is handled, in the order written. The two note modes also copy
    ''' mSelectedTextBox into mEditedTextBox. When no flag is set, mEditedTextBox is cleared. No
    ''' editing flag is reset here.
    ''' </summary>
    Private Sub CheckIfLeavingTexboxEditAndValidate()
        '---use these functions instead of the lostfocus or pnlTextBox.Hide procs
        '   because you cannot add any other validation criteria and set Handle = False
        If mEditingBandName Then
            txtTaskName.Visible = False
            ' Focus is moved off txtTaskName before the chart takes it, so the text box loses
            ' focus through the normal focus path and not by being hidden.
            Me.SelectNextControl(txtTaskName, True, True, False, False)
            pbxChart.Focus()
            Exit Sub
        End If
        If mEditingTaskName Then
            txtTaskName.Visible = False
            Me.SelectNextControl(txtTaskName, True, True, False, False)
            pbxChart.Focus()
            Exit Sub
        End If
        If mEditingTaskModNote Then
            txtTaskName.Visible = False
            Me.SelectNextControl(txtTaskName, True, True, False, False)
            pbxChart.Focus()
            Exit Sub
        End If
        If mEditingActivityID Then
            txtTaskName.Visible = False
            Me.SelectNextControl(txtTaskName, True, True, False, False)
            pbxChart.Focus()
            Exit Sub
        End If
        If mEditingBandWBSNote Then
            txtTaskName.Visible = False
            Me.SelectNextControl(txtTaskName, True, True, False, False)
            pbxChart.Focus()
            Exit Sub
        End If
        ' Rich text notes are edited in pnlRichTextBox, not txtTaskName, so that panel is the one
        ' hidden.
        If mEditingRichTextBox Then
            mEditedTextBox = mSelectedTextBox
            pnlRichTextBox.Visible = False
            Me.SelectNextControl(txtTaskName, True, True, False, False)
            pbxChart.Focus()
            Exit Sub
        End If
        If mEditingTextBox Then
            mEditedTextBox = mSelectedTextBox
            txtTaskName.Visible = False
            Me.SelectNextControl(txtTaskName, True, True, False, False)
            pbxChart.Focus()
            Exit Sub
        End If
        mEditedTextBox = Nothing
        Me.SelectNextControl(txtTaskName, True, True, False, False)
        pbxChart.Focus()
    End Sub

#End Region

    ''' <summary>
    ''' Returns True only when a hidden note under pPt was handled. The current selection is reset
    ''' before the search, so the old selection is lost even when nothing is found. The second
    ''' argument to OverHidden is the inverse of the chart's show-notes setting.
    ''' </summary>
    Private Function ClickHoveredNote(ByVal pPt As Point) As Boolean
        If mSelectedTextBox Is Nothing Then Return False
        ' While a note is being moved or resized, the cursor is the move-text or NWSE cursor, and
        ' the click is left to that operation.
        If Me.Cursor = curMoveText Or Me.Cursor = Cursors.SizeNWSE Then
            'currently moving a note
            Return False
        End If
        ResetSelectedTextBox()

        mHoveredNote = mChartTextBoxes.OverHidden(pPt, Not mProject.Properties.ChartShowNotes)

        If Not mHoveredNote Is Nothing Then
            ' A right-click only attaches the note context menu and leaves the note hidden. A left
            ' click clears Hide and repaints, which makes the note appear.
            If mouseRightClick Then
                pbxChart.ContextMenuStrip = cmuTextBox
                Return True
            Else
                mHoveredNote.Hide = False
                pbxChart.Refresh()
                Return True
            End If
        Else
            Return False
        End If
    End Function

#Region " Zone "


    ''' <summary>
    ''' Acts only on a selected print zone that is still Creating. It collapses the zone to the
    ''' single cell under the mouse. X is the day's start pixel minus the chart start offset, the
    ''' width is the day's pixel span, and Y and height come from the row's display top and bottom.
    ''' Example: XStart 500, XEnd 520, offset 300, row top 40, row bottom 60 give Rectangle(200, 40,
    ''' 20, 20).
    ''' </summary>
    Private Sub CreatePrintZone()

        ' The cursor is saved so it can be restored on both the success path and the error path.
        Dim curCursor As Cursor = Me.Cursor
        Try
            If Not mSelectedPrintZone Is Nothing Then
                Me.Cursor = Cursors.WaitCursor
                With mSelectedPrintZone
                    If .Creating Then
                        .StartRow = mouseAtRow
                        .EndRow = mouseAtRow
                        .StartDay = mouseAtDay
                        .EndDay = mouseAtDay
                        .Box = New Rectangle(.StartDay.XStartPixels - mProject.mChartStartXOffset _
                            , .StartRow.DisplayRowTop _
                            , .StartDay.XEndPixels - .StartDay.XStartPixels _
                            , .StartRow.DisplayRowBottom - .StartRow.DisplayRowTop)
                    End If
                End With
                Me.Cursor = curCursor
            End If
        Catch ex As Exception
            MsgBox("Error Creating Printzone: " & ex.Message, _
                MsgBoxStyle.Exclamation)
            Me.Cursor = curCursor
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when a print zone takes the click. If the selected zone already has its edge or
    ''' body under the mouse, selections are reset and the chart repainted. Otherwise the zone
    ''' containing pPt becomes selected, and the print zone form is created when it is absent or
    ''' disposed, with bFormLoaded cleared.
    ''' </summary>
    Private Function PrintZoneIsSelected(ByVal pPt As Point) As Boolean
        Dim bNewForm As Boolean = False
        Dim curCursor As Cursor = Me.Cursor
        If Not mSelectedPrintZone Is Nothing Then
            If mSelectedPrintZone.MouseOverEdge Then
                ResetSelections()
                pbxChart.Refresh()
                Return True
            ElseIf mSelectedPrintZone.MouseOverPrintZone Then
                Try
                    ResetSelections()
                Catch ex As Exception
                    MsgBox("PrintZone Error:" & vbNewLine & ex.Message, _
                        MsgBoxStyle.Critical)
                End Try
                pbxChart.Refresh()
                Return True
            End If
        End If
        ' The selected zone is overwritten even on a miss. When nothing contains pPt it becomes
        ' Nothing and the function returns False.
        mSelectedPrintZone = mPrintZones.SelectZoneContaining(pPt)
        If Not mSelectedPrintZone Is Nothing Then
            Me.Cursor = Cursors.WaitCursor
            Try
                If ofPrintZone Is Nothing Then
                    ofPrintZone = New frmPrintZone(mProject)
                ElseIf ofPrintZone.IsDisposed Then
                    bNewForm = True
                    ofPrintZone = New frmPrintZone(mProject)
                End If
                ofPrintZone.bFormLoaded = False
                ResetSelections()
                pbxChart.Refresh()
                Me.Cursor = curCursor
                Return True
            Catch ex As Exception
                MsgBox("Error2 Creating Printzone: " & ex.Message, _
                MsgBoxStyle.Exclamation)
                Me.Cursor = curCursor
                Return True
            End Try
        Else
            Return False
        End If
    End Function

#End Region

#Region " Selections "

    ''' <summary>
    ''' A missing band, task, chart row or task band is recorded as ID 0, so no property of a
    ''' Nothing object is read.
    ''' </summary>
    Private Sub DebugPrintSelections(ByVal pText As String)

        Dim lngSelBandID As Long, lngSelRowID As Long, lngSelTaskID As Long, lngSelTaskBandID As Long, lngSelTaskRowID As Long

        If mSelectedBand Is Nothing Then
            lngSelBandID = 0
            lngSelRowID = 0
        Else
            lngSelBandID = mSelectedBand.ID
            If mSelectedBand.ChartRow Is Nothing Then
                lngSelRowID = 0
            Else
                lngSelRowID = mSelectedBand.ChartRow.ID
            End If
        End If

        If mSelectedTask Is Nothing Then
            lngSelTaskID = 0
            lngSelTaskBandID = 0
            lngSelTaskRowID = 0
        Else
            lngSelTaskID = mSelectedTask.ID
            If mSelectedTask.Band Is Nothing Then
                lngSelTaskBandID = 0
            Else
                lngSelTaskBandID = mSelectedTask.Band.ID
            End If
            If mSelectedTask.ChartRow Is Nothing Then
                lngSelTaskRowID = 0
            Else
                lngSelTaskRowID = mSelectedTask.ChartRow.ID
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves pSubBand under pParentBand. Nothing happens unless both are given. The move is refused
    ''' when the two are the same band, or when pSubBand.HasSubBand(pParentBand) is True, which the
    ''' message reports as the target parent being a sub-band of the band being moved. After the
    ''' move, spans are recomputed from the root and the moved band becomes the active band.
    ''' </summary>
    Private Sub ChangeSubBand(ByVal pParentBand As cBand, ByVal pSubBand As cBand)
        Dim pOldParentBand As cBand
        ' The eight pieces are joined with no separators. For example, IDs 12 and 7 with names
        ' Design and Phase give "12-Design is a Sub-Band Of", a new line, "7-Phase", a new line,
        ' then "Cannot Complete Operation".
        Dim sMsg(7) As String
        If Not pParentBand Is Nothing And Not pSubBand Is Nothing Then
            '---remove the band from its old band
            pOldParentBand = pSubBand.ParentBand
            If Not pOldParentBand Is Nothing Then
                If pSubBand.Equals(pParentBand) Then
                    'cannot make a band a subband of itself
                    MsgBox("Cannot Make a Band a Sub-Band to Itself", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                If pSubBand.HasSubBand(pParentBand) Then
                    'already have this subband
                    sMsg(0) = pParentBand.ID
                    sMsg(1) = "-"
                    sMsg(2) = pParentBand.BandName.Text
                    sMsg(3) = " is a Sub-Band Of" & vbNewLine
                    sMsg(4) = pSubBand.ID
                    sMsg(5) = "-"
                    sMsg(6) = pSubBand.BandName.Text
                    sMsg(7) = vbNewLine & "Cannot Complete Operation"
                    MsgBox(String.Concat(sMsg), MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' The band is removed from its old parent, and that tree's span recomputed, before
                ' it is attached to the new parent, so it never sits in two sub-band lists.
                pOldParentBand.SubBandRemove(pSubBand)
                pOldParentBand.ResetSpanFromRootBand()
                pSubBand.ParentBand = pParentBand
                pParentBand.SubBandAdd(pSubBand)
                pParentBand.ResetSpanFromRootBand()
                Call UpdateActiveBand(pSubBand, True)
            Else
                ' With no old parent, the same two refusal checks run, and the band is attached
                ' and spans recomputed only under the new parent.
                If pSubBand.Equals(pParentBand) Then
                    'cannot make a band a subband of itself
                    MsgBox("Cannot Make a Band a Sub-Band to Itself", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                If pSubBand.HasSubBand(pParentBand) Then
                    'already have this subband
                    sMsg(0) = pParentBand.ID
                    sMsg(1) = "-"
                    sMsg(2) = pParentBand.BandName.Text
                    sMsg(3) = " is a Sub-Band Of" & vbNewLine
                    sMsg(4) = pSubBand.ID
                    sMsg(5) = "-"
                    sMsg(6) = pSubBand.BandName.Text
                    sMsg(7) = vbNewLine & "Cannot Complete Operation"
                    MsgBox(String.Concat(sMsg), MsgBoxStyle.Critical)
                    Exit Sub
                End If
                pSubBand.ParentBand = pParentBand
                pParentBand.SubBandAdd(pSubBand)
                pParentBand.ResetSpanFromRootBand()
                Call UpdateActiveBand(pSubBand, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same move as the overload, but it works on mSelectedBand as the new parent and
    ''' mSelectedSubBand as the band being moved. It also copies a Band accounting method down to
    ''' the moved band. Every path, including both refusals and the case where either band is
    ''' Nothing, ends at resetNoCopy.
    ''' </summary>
    Private Sub ChangeSubBand()
        Dim pOldParentBand As cBand
        Dim sMsg(7) As String
        If Not mSelectedBand Is Nothing And Not mSelectedSubBand Is Nothing Then
            '---remove the band from its old band
            pOldParentBand = mSelectedSubBand.ParentBand
            If Not pOldParentBand Is Nothing Then
                If mSelectedSubBand.Equals(mSelectedBand) Then
                    'cannot make a band a subband of itself
                    MsgBox("Cannot Make a Band a Sub-Band to Itself", MsgBoxStyle.Critical)
                    GoTo resetNoCopy
                End If
                If mSelectedSubBand.HasSubBand(mSelectedBand) Then
                    'already have this subband
                    sMsg(0) = mSelectedBand.ID
                    sMsg(1) = "-"
                    sMsg(2) = mSelectedBand.BandName.Text
                    sMsg(3) = " is a Sub-Band Of" & vbNewLine
                    sMsg(4) = mSelectedSubBand.ID
                    sMsg(5) = "-"
                    sMsg(6) = mSelectedSubBand.BandName.Text
                    sMsg(7) = vbNewLine & "Cannot Complete Operation"
                    MsgBox(String.Concat(sMsg), MsgBoxStyle.Critical)
                    GoTo resetNoCopy
                End If
                pOldParentBand.SubBandRemove(mSelectedSubBand)
                pOldParentBand.ResetSpanFromRootBand()
                mSelectedSubBand.ParentBand = mSelectedBand
                mSelectedBand.SubBandAdd(mSelectedSubBand)
                mSelectedBand.ResetSpanFromRootBand()
                ' Only the Band accounting method is pushed down. With any other parent method,
                ' the sub-band keeps its own method.
                If mSelectedBand.AccountingMethod = DalreliaGeneral.eAccountingMethod.Band Then
                    mSelectedSubBand.AccountingMethod = DalreliaGeneral.eAccountingMethod.Band
                End If
                Call UpdateActiveBand(mSelectedSubBand, True)
            Else
                If mSelectedSubBand.Equals(mSelectedBand) Then
                    'cannot make a band a subband of itself
                    MsgBox("Cannot Make a Band a Sub-Band to Itself", MsgBoxStyle.Critical)
                    GoTo resetNoCopy
                End If
                If mSelectedSubBand.HasSubBand(mSelectedBand) Then
                    'already have this subband
                    sMsg(0) = mSelectedBand.ID
                    sMsg(1) = "-"
                    sMsg(2) = mSelectedBand.BandName.Text
                    sMsg(3) = " is a Sub-Band Of" & vbNewLine
                    sMsg(4) = mSelectedSubBand.ID
                    sMsg(5) = "-"
                    sMsg(6) = mSelectedSubBand.BandName.Text
                    sMsg(7) = vbNewLine & "Cannot Complete Operation"
                    MsgBox(String.Concat(sMsg), MsgBoxStyle.Critical)
                    GoTo resetNoCopy
                End If
                mSelectedSubBand.ParentBand = mSelectedBand
                mSelectedBand.SubBandAdd(mSelectedSubBand)
                mSelectedBand.ResetSpanFromRootBand()
                If mSelectedBand.AccountingMethod = DalreliaGeneral.eAccountingMethod.Band Then
                    mSelectedSubBand.AccountingMethod = DalreliaGeneral.eAccountingMethod.Band
                End If
                Call UpdateActiveBand(mSelectedSubBand, True)
            End If
        End If
' Reached after success, refusal or missing bands. It leaves sub-band change mode, clears the
' status bar command text and drops the pending sub-band.
resetNoCopy:
        mChangingSubBand = False
        ofMain.sslCommand.Text = ""
        mSelectedSubBand = Nothing
    End Sub

    ''' <summary>
    ''' Returns True when the click lands on a note. If the current note's handle or body is under
    ''' pLoc, it stays selected unchanged. Otherwise mSelectedTextBox is replaced by the note hit at
    ''' pLoc, which may be Nothing. A right-click on a note attaches the note context menu.
    ''' </summary>
    Private Function CheckForSelectedTextBox(ByVal pLoc As Point) As Boolean
        Dim curSelectedTextBox As cTextBox
        If Not mSelectedTextBox Is Nothing Then
            If mSelectedTextBox.IsOverHandle(pLoc) Then
                Return True
            ElseIf mSelectedTextBox.IsOver(pLoc) Then
                If mouseRightClick Then pbxChart.ContextMenuStrip = cmuTextBox
                Return True
            End If
        End If

        ' The previous note is kept so that its IsSelected flag can be cleared after the new hit
        ' test.
        curSelectedTextBox = mSelectedTextBox
        mSelectedTextBox = mChartTextBoxes.Selected(pLoc)

        If Not mSelectedTextBox Is Nothing And mouseRightClick Then
            pbxChart.ContextMenuStrip = cmuTextBox
            If Not curSelectedTextBox Is Nothing Then
                ' The old note is deselected only when the hit is a different note, compared by
                ' ID. Clicking the same note again keeps it selected.
                If mSelectedTextBox.ID <> curSelectedTextBox.ID Then
                    curSelectedTextBox.IsSelected = False
                    curSelectedTextBox = Nothing
                End If
            End If
            Return True
        ElseIf Not mSelectedTextBox Is Nothing Then
            If Not curSelectedTextBox Is Nothing Then
                If mSelectedTextBox.ID <> curSelectedTextBox.ID Then
                    curSelectedTextBox.IsSelected = False
                    curSelectedTextBox = Nothing
                End If
            End If
            Return True
        ElseIf Not curSelectedTextBox Is Nothing And Not mCreatingNoteAttachment Then
            curSelectedTextBox.IsSelected = False
            curSelectedTextBox = Nothing
        End If

        'clicked on an empty place on the pane, not on a textbox
        Return False
    End Function

    ''' <summary>
    ''' Returns True when a marker line under pLoc becomes selected. If a note attachment is
    ''' pending, mAttachTextBox is attached to that line, attachment mode ends and the status text
    ''' is cleared. A miss clears the marker line selection. With mMarkerLines Nothing, the function
    ''' reaches its end and returns the Boolean default, False.
    ''' </summary>
    Private Function CheckForSelectedMarkerLine(ByVal pLoc As System.Drawing.Point) As Boolean
        If Not mMarkerLines Is Nothing Then
            If mMarkerLines.OverMarkerLine(pLoc) Then
                mSelectedMarkerLine = mMarkerLines.SelectedMarkerLine
                If Not mSelectedMarkerLine Is Nothing Then
                    If mouseRightClick Then pbxChart.ContextMenuStrip = cmuMarkerLine
                    If mCreatingNoteAttachment Then
                        If Not mAttachTextBox Is Nothing Then mAttachTextBox.AttachToMarkerLine(mSelectedMarkerLine)
                        mCreatingNoteAttachment = False
                        mAttachTextBox = Nothing
                        ofMain.sslCommand.Text = ""
                    End If
                    Return True
                Else
                    Return False
                End If
            Else
                Call ResetSelectedMarkerLine()
                Return False
            End If
        Else
            'no marker lines
        End If
    End Function

    ''' <summary>
    ''' Exposes the current marker line selection, and the setter stores any value given.
    ''' </summary>
    Public Property SelectedMarkerLine() As cMarkerLine
        Get
            Return mSelectedMarkerLine
        End Get
        Set(ByVal value As cMarkerLine)
            mSelectedMarkerLine = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Links are drawn when any one of the three link-display toolbar buttons is checked.
    ''' </summary>
    Private Function DrawLinks() As Boolean
        'returns false if the relationshiplines should not be drawn
        If tsbDisplayLinksAll.Checked Or tsbDisplayLinksInBand.Checked Or tsbDisplayLinksExitingBand.Checked Then
            Return True
        Else
            Return False
        End If
    End Function


#Region " Band / Task Cursor "

    ''' <summary>
    ''' Reads mSelectedBand without a Nothing check, so the caller must have a band selected. The
    ''' band bar takes precedence over the band's tasks. Among the tasks, each task's end handle is
    ''' tested before its bar, and the first hit wins. The cursor becomes No when the item is
    ''' restricted, when checkout is required and not held, or when it is frozen. A started task
    ''' also gets No unless the chart allows started tasks to be moved.
    ''' </summary>
    Private Function MouseOverBandTasks(ByVal pTasks As colTasks, ByVal pProjectRequiresCheckout As Boolean, ByVal pMoveLockRow As Boolean, ByVal pMoveLockDay As Boolean) As Boolean
        If mSelectedBand.Selected Then
            If mSelectedBand.OverBandBar(MouseLocation) Then
                'if the task is over the selected band, it cannot be over a task
                ssMouseAt.Visible = False
                ssBandSelected.Visible = True
                ' Band checkout is tested on mSelectedBand, while the task branches below test
                ' mActiveBand.
                If mSelectedBand.UserRestricted Or (pProjectRequiresCheckout And Not mSelectedBand.CheckedOut) Or mSelectedBand.Frozen Then
                    Me.Cursor = Cursors.No
                    currentBandMoveCursor = Cursors.No
                Else
                    currentBandMoveCursor = BandMoveCursor(pMoveLockRow, pMoveLockDay)
                    Me.Cursor = currentBandMoveCursor
                End If
                Return True
            Else
                'try and select a task
                For Each ct As cTask In pTasks.TaskList
                    If ct.OverTaskEndHandle(MouseLocation) Then
                        If ct.UserRestricted Or (pProjectRequiresCheckout And Not mActiveBand.CheckedOut) Or ct.Frozen Then
                            Me.Cursor = Cursors.No
                            currentTaskMoveCursor = Cursors.No
                        ElseIf Not ct.Started Or mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved Then
                            ' On an allowed end-handle hover only Me.Cursor changes, so
                            ' currentTaskMoveCursor keeps whatever value it already had.
                            Me.Cursor = Cursors.VSplit
                        Else
                            Me.Cursor = Cursors.No
                            currentTaskMoveCursor = Cursors.No
                        End If
                        mouseOverTaskEndHandle = True
                        Return True
                    ElseIf ct.OverTaskBar(MouseLocation) Then
                        'if the task is over the selected band, it cannot be over a task
                        If ct.UserRestricted Or (pProjectRequiresCheckout And Not mActiveBand.CheckedOut) Or ct.Frozen Then
                            Me.Cursor = Cursors.No
                            currentTaskMoveCursor = Cursors.No
                        ElseIf Not ct.Started Or mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved Then
                            currentTaskMoveCursor = TaskMoveCursor(pMoveLockRow, pMoveLockDay)
                            Me.Cursor = currentTaskMoveCursor
                        Else
                            Me.Cursor = Cursors.No
                            currentTaskMoveCursor = Cursors.No
                        End If
                        mouseOverTaskBar = True
                        Return True
                    End If
                Next
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Picks the hover cursor while no mouse button is down. With no selected task, a selected band
    ''' is checked against its bar and tasks. Failing that, a selected link is checked handle by
    ''' handle. With nothing selected, the mouse position readout is shown. With a selected task, a
    ''' milestone is tested on its bar and then its rotate handle, and any other task on its end
    ''' handle and then its bar. Each hit sets the matching mouseOver flag.
    ''' </summary>
    Private Sub MouseOverBandTaskLinkCursor(ByVal pProjectRequiresCheckout As Boolean, ByVal pMoveLockRow As Boolean, ByVal pMoveLockDay As Boolean)
        'mouse is not down and a task or band is not selected
        If mSelectedTask Is Nothing Then
            If Not mSelectedBand Is Nothing Then
                If Not MouseOverBandTasks(mSelectedBand.Tasks, pProjectRequiresCheckout, pMoveLockRow, pMoveLockDay) Then
                    ssTaskSelected.Visible = False
                    ssLinkSelected.Visible = False
                    Me.Cursor = Cursors.Default
                End If
            ElseIf Not mSelectedLink Is Nothing Then
                With mSelectedLink
                    If .OverLinkPredecessorHandle(MouseLocation) Then
                        ' The predecessor handle needs only the predecessor's band checked out,
                        ' and the successor handle only the successor's. The user-routed handles
                        ' below need both bands.
                        If .UserRestricted Or (pProjectRequiresCheckout And Not .Predecessor.Band.CheckedOut) Then
                            Me.Cursor = Cursors.No
                        Else
                            Me.Cursor = Cursors.VSplit
                        End If
                        mouseOverLinkPredHandle = True
                    ElseIf .OverLinkSuccessorHandle(MouseLocation) Then
                        If .UserRestricted Or (pProjectRequiresCheckout And Not .Successor.Band.CheckedOut) Then
                            Me.Cursor = Cursors.No
                        Else
                            Me.Cursor = Cursors.VSplit
                        End If
                        mouseOverLinkSuccHandle = True
                    ElseIf .OverUserMidPtYHandle(MouseLocation) Then
                        If .UserRestricted Or (pProjectRequiresCheckout And (Not .Predecessor.Band.CheckedOut Or Not .Successor.Band.CheckedOut)) Then
                            Me.Cursor = Cursors.No
                        Else
                            ' The mid-point Y handle drags vertically and gets HSplit, while the X
                            ' handles drag sideways and get VSplit.
                            Me.Cursor = Cursors.HSplit
                        End If
                        mouseOverLinkUserYMidPt = True
                    ElseIf .OverUserXHandle(MouseLocation) Then
                        If .UserRestricted Or (pProjectRequiresCheckout And (Not .Predecessor.Band.CheckedOut Or Not .Successor.Band.CheckedOut)) Then
                            Me.Cursor = Cursors.No
                        Else
                            Me.Cursor = Cursors.VSplit
                        End If
                        mouseOverLinkUserXMidPt = True
                    ElseIf .OverUserStartXHandle(MouseLocation) Then
                        If .UserRestricted Or (pProjectRequiresCheckout And (Not .Predecessor.Band.CheckedOut Or Not .Successor.Band.CheckedOut)) Then
                            Me.Cursor = Cursors.No
                        Else
                            Me.Cursor = Cursors.VSplit
                        End If
                        mouseOverLinkUserStartX = True
                    ElseIf .OverUserEndXHandle(MouseLocation) Then
                        If .UserRestricted Or (pProjectRequiresCheckout And (Not .Predecessor.Band.CheckedOut Or Not .Successor.Band.CheckedOut)) Then
                            Me.Cursor = Cursors.No
                        Else
                            Me.Cursor = Cursors.VSplit
                        End If
                        mouseOverLinkUserEndX = True
                    Else
                        Me.Cursor = Cursors.Default
                    End If
                End With
            Else
                DisplayMouseAt()
                Me.Cursor = Cursors.Default
            End If
        ElseIf mSelectedTask.Milestone Then
            If mSelectedTask.OverTaskBar(MouseLocation) Then
                'if the task is over the selected band, it cannot be over a task
                If mSelectedTask.UserRestricted Or (pProjectRequiresCheckout And Not mActiveBand.CheckedOut) Or mSelectedTask.Frozen Then
                    Me.Cursor = Cursors.No
                    currentTaskMoveCursor = Cursors.No
                ElseIf Not mSelectedTask.Started Or mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved Then
                    currentTaskMoveCursor = TaskMoveCursor(pMoveLockRow, pMoveLockDay)
                    Me.Cursor = currentTaskMoveCursor
                Else
                    Me.Cursor = Cursors.No
                    currentTaskMoveCursor = Cursors.No
                End If
                mouseOverTaskBar = True
            ElseIf mSelectedTask.OverMilestoneRotateHandle(MouseLocation) Then
                If mSelectedTask.UserRestricted Or (pProjectRequiresCheckout And Not mActiveBand.CheckedOut) Or mSelectedTask.Frozen Then
                    Me.Cursor = Cursors.No
                    currentTaskMoveCursor = Cursors.No
                ElseIf Not mSelectedTask.Started Or mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved Then
                    currentTaskMoveCursor = Cursors.Hand
                    Me.Cursor = currentTaskMoveCursor
                Else
                    Me.Cursor = Cursors.No
                    currentTaskMoveCursor = Cursors.No
                End If
            Else
                Me.Cursor = Cursors.Default
            End If
        Else
            If mSelectedTask.OverTaskEndHandle(MouseLocation) Then
                If mSelectedTask.UserRestricted Or (pProjectRequiresCheckout And Not mActiveBand.CheckedOut) Or mSelectedTask.Frozen Then
                    Me.Cursor = Cursors.No
                    currentTaskMoveCursor = Cursors.No
                ElseIf Not mSelectedTask.Started Or mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved Then
                    Me.Cursor = Cursors.VSplit
                Else
                    Me.Cursor = Cursors.No
                    currentTaskMoveCursor = Cursors.No
                End If
                mouseOverTaskEndHandle = True
            ElseIf mSelectedTask.OverTaskBar(MouseLocation) Then
                'if the task is over the selected band, it cannot be over a task
                If mSelectedTask.UserRestricted Or (pProjectRequiresCheckout And Not mActiveBand.CheckedOut) Or mSelectedTask.Frozen Then
                    Me.Cursor = Cursors.No
                    currentTaskMoveCursor = Cursors.No
                ElseIf Not mSelectedTask.Started Or mProject.PropertiesChart.ChartAllowStartedTasksToBeMoved Then
                    currentTaskMoveCursor = TaskMoveCursor(pMoveLockRow, pMoveLockDay)
                    Me.Cursor = currentTaskMoveCursor
                Else
                    Me.Cursor = Cursors.No
                    currentTaskMoveCursor = Cursors.No
                End If
                mouseOverTaskBar = True
            Else
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Row lock and day lock together give the locked cursor. Row lock alone gives the horizontal
    ''' cursor, day lock alone the vertical one, and neither lock gives the free move cursor.
    ''' TaskMoveCursor uses the same mapping.
    ''' </summary>
    Private Function BandMoveCursor(ByVal pMoveLockRow As Boolean, ByVal pMoveLockDay As Boolean) As Cursor
        If (pMoveLockRow And pMoveLockDay) Then
            Return curMoveBandLocked
        ElseIf pMoveLockRow Then
            Return curMoveBandHorz
        ElseIf pMoveLockDay Then
            Return curMoveBandVert
        Else
            Return curMoveBand
        End If
    End Function

    Private Function TaskMoveCursor(ByVal pMoveLockRow As Boolean, ByVal pMoveLockDay As Boolean) As Cursor
        If (pMoveLockRow And pMoveLockDay) Then
            Return curMoveTaskLocked
        ElseIf pMoveLockRow Then
            Return curMoveTaskHorz
        ElseIf pMoveLockDay Then
            Return curMoveTaskVert
        Else
            Return curMoveTask
        End If
    End Function

    ''' <summary>
    ''' Records where a drag starts. X and the start day change only when the mouse is over a day,
    ''' and Y and the start row only when it is over a row. Off the grid on one axis, that axis
    ''' keeps its previous start.
    ''' </summary>
    Private Sub ResetMouseStart(ByVal pX As Integer, ByVal pY As Integer)
        If Not mouseAtDay Is Nothing Then
            mouseStartX = pX
            mouseStartDay = mouseAtDay
        End If
        If Not mouseAtRow Is Nothing Then
            mouseStartY = pY
            mouseStartRow = mouseAtRow
        End If
    End Sub

#End Region

End Class
