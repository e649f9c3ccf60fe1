' Keeps the chart's first visible row and first visible day in step with the scroll bars, mouse
' wheel and splitters, and repaints pbxChart and pbxCalendar after each change. Scroll handlers
' turn a bar value into mProject.mChartStartRow or mChartStartDay, passing over collapsed rows and
' hidden days, and may write the bar value back. The flags bUpdatingVerticalScroll and
' bUpdatingHScrollBar make those write-backs return at once when they re-raise the handler.
' bFormLoaded is cleared whenever code changes the active band combo, so its change handler reacts
' only to user picks. Expand and collapse actions change band state first and then call
' mChartRows.SetExpandedState, so row visibility follows the bands.
Partial Public Class frmChart
  Inherits System.Windows.Forms.Form

#Region " Chart ScrollBars "

  Private Sub vsBarChart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vsBarChart.ValueChanged

    ' Setting b.Value further down raises ValueChanged again. This flag makes that nested call
    ' return at once, so the start row chosen in the outer call is kept.
    If bUpdatingVerticalScroll Then Exit Sub

    If Not bChartLoaded Then Exit Sub
    If Not bFormLoaded Then Exit Sub

    With mProject

      bUpdatingVerticalScroll = True

      ' The old start row's ID is saved before the new row is chosen, because comparing the two
      ' IDs later decides which way to search for an expanded row.
      Dim lStartID As Long = .mChartStartRow.ID
      Dim lStartNumber As Integer = .mChartStartRow.DisplayRowNumber

      Dim b As VScrollBar = sender

      'Check against largest scroll value
      'DevNote 20090714 Can get an Arg Execption when dragging down the bar with the mouse beyond the max
      'Gets to a value larger than max

      If b.Value <= 1 Then
        ' Bar values at or below 1 clamp to display row 1, and values at or above the row count
        ' clamp to the last row. Neither clamp does the expanded-row search.
        .mChartStartRow = mChartRows.DisplayRowNumber(1)

      ElseIf b.Value >= mChartRows.Count Then
        .mChartStartRow = mChartRows.LastRow

      Else

        .mChartStartRow = mChartRows.DisplayRowNumber(b.Value)

        Dim bScrollingDown As Boolean
        ' bScrollingDown is True when the new start row has a smaller ID than the old one. For
        ' example, old ID 40 and new ID 25 gives True, and the search walks backward through
        ' PrevRow. Any other case walks forward.
        If lStartID > .mChartStartRow.ID Then bScrollingDown = True Else bScrollingDown = False

        ' A start row that is not expanded is replaced by the nearest expanded row in the chosen
        ' direction. If the walk runs off the list and oRow becomes Nothing, the unexpanded row
        ' stays as the start row and the bar keeps its value.
        If Not .mChartStartRow.IsExpanded Then
          Dim oRow As cChartRow
          If bScrollingDown Then
            'Find the Next Expanded Row
            oRow = .mChartStartRow.PrevRow
            While Not oRow.IsExpanded
              oRow = oRow.PrevRow
              If oRow Is Nothing Then Exit While
            End While

          Else
            ' The forward search starts at NextVisibleRow and then steps with NextRow.
            oRow = .mChartStartRow.NextVisibleRow
            While Not oRow.IsExpanded
              oRow = oRow.NextRow
              If oRow Is Nothing Then Exit While
            End While

          End If

          If Not oRow Is Nothing Then

            .mChartStartRow = oRow
            ' Moving the bar to the found row's display number keeps the thumb on the row actually
            ' shown. The ValueChanged event this raises is stopped by the flag.
            b.Value = oRow.DisplayRowNumber

          End If

        End If

      End If

      ' The chart is repainted starting from the new mChartStartRow.
      pbxChart.Refresh()

      bUpdatingVerticalScroll = False

    End With

  End Sub

  Private Sub cmuBandExpandCollapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandExpandCollapse.Click

    ' Every band menu action here needs a band picked on the chart; with none picked it does
    ' nothing.
    If mSelectedBand Is Nothing Then Exit Sub

    If mSelectedBand.IsExpanded Then
      mSelectedBand.IsExpanded = False
    Else
      mSelectedBand.IsExpanded = True
    End If

    ' SetExpandedState recomputes row expansion from band states. Without it the toggled band's
    ' rows would keep their old visibility.
    mChartRows.SetExpandedState()
    pbxChart.Refresh()

  End Sub

  Private Sub cmuBandCollapseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandCollapseAllSubBands.Click

    If mSelectedBand Is Nothing Then Exit Sub

    ' Only the selected band's sub-bands are collapsed. The same row sync and repaint follow.
    mSelectedBand.CollapseAll()
    mChartRows.SetExpandedState()
    pbxChart.Refresh()

  End Sub

  Private Sub cmuBandExpandAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuBandExpandAllSubBands.Click

    If mSelectedBand Is Nothing Then Exit Sub

    ' Only the selected band's sub-bands are expanded, followed by the same row sync and repaint.
    mSelectedBand.ExpandAll()
    mChartRows.SetExpandedState()
    pbxChart.Refresh()

  End Sub

  Private Sub tsbExpandAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExpandAll.Click

    ' Expand All sets every band and every chart row expanded directly, rather than deriving row
    ' state through SetExpandedState.
    mBands.ExpandAll()
    mChartRows.ExpandAll()
    pbxChartRefresh()

    ' Expanding changes which rows exist on screen, so print zones recompute their row bounds. The
    ' print-zone window is redrawn only when it is visible and a zone is selected.
    If Not mPrintZones Is Nothing Then
      mPrintZones.ReSetMinMaxRows()
      If Not mSelectedPrintZone Is Nothing Then
        If ofPrintZone.Visible Then ofPrintZone.DisplayPrintZone(mSelectedPrintZone)
      End If
    End If

  End Sub

  Private Sub tsbCollapseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCollapseAll.Click

    mBands.CollapseAll()
    ' Collapse All derives row state from the now-collapsed bands through SetExpandedState. The
    ' print-zone update then follows, the same as for Expand All.
    mChartRows.SetExpandedState()
    pbxChartRefresh()

    If Not mPrintZones Is Nothing Then
      mPrintZones.ReSetMinMaxRows()
      If Not mSelectedPrintZone Is Nothing Then
        If ofPrintZone.Visible Then ofPrintZone.DisplayPrintZone(mSelectedPrintZone)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Moves the first displayed calendar day with the horizontal bar. Days for which Hidden returns
  ''' True are skipped. Hidden is asked about the displayed calendar, the chart's hidden-day
  ''' settings and the hide-non-work-days option. Each skipped day moves the bar value one further,
  ''' so the bar and the start day stay aligned.
  ''' </summary>
  Private Sub hsBarChart_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsBarChart.Scroll

    If bUpdatingHScrollBar Then Exit Sub

    If Not bChartLoaded Then Exit Sub
    If Not bFormLoaded Then Exit Sub

    bUpdatingHScrollBar = True

    With mProject

      Dim bHideNonWorkDays As Boolean = mProjSpan.PropertiesCalendar.CalendarHideNoWorkDays

      Dim HsBar As HScrollBar = CType(sender, HScrollBar)
      Dim oCalendarDay As cCalendarDay

      Dim oHiddenDays As cHiddenDays = mProjSpan.ChartHiddenDays

      ' Bar values at or below 1, and values at or above the span's day count, clamp to the first
      ' and last day of the span with no hidden-day search.
      If HsBar.Value <= 1 Then
        .mChartStartDay = mProjSpan.FirstDay

      ElseIf HsBar.Value >= mProjSpan.Days.Count Then
        .mChartStartDay = mProjSpan.Lastday

      Else

        ' The size of the change picks the path. A change of exactly +1 or -1 steps one day from
        ' the current start day. Any other change looks up the day at index e.NewValue in
        ' mProjSpan.
        Dim lDif = (e.NewValue - e.OldValue)

        If lDif > 0 Then
          'Scroll Down

          If lDif = 1 Then
            'Move to Next Day
            oCalendarDay = mProjSpan.NextDayFromDay(.mChartStartDay)

            If oCalendarDay IsNot Nothing Then
              HsBar.Value = e.NewValue

              ' Worked example: the start day is Friday, the step is +1, and Saturday and Sunday
              ' are hidden. The next day, Saturday, is hidden, so the loop moves through Sunday to
              ' Monday. It adds 1 to the bar twice, ending two past e.NewValue.
              While oCalendarDay.Hidden(.mDisplayedCalendarZID, oHiddenDays, bHideNonWorkDays, Nothing)
                oCalendarDay = mProjSpan.NextDayFromDay(oCalendarDay)
                If oCalendarDay Is Nothing Then Exit While
                HsBar.Value += 1
              End While

              If oCalendarDay IsNot Nothing Then
                .mChartStartDay = oCalendarDay
              End If

            End If

          Else
            'Set To Value
            oCalendarDay = mProjSpan(e.NewValue)
            HsBar.Value = e.NewValue

            ' When the index finds no day, the last work day is used instead, and the forward
            ' search runs from there.
            If oCalendarDay Is Nothing Then oCalendarDay = mProjSpan.LastWorkDay

            While oCalendarDay.Hidden(.mDisplayedCalendarZID, oHiddenDays, bHideNonWorkDays, Nothing)
              oCalendarDay = mProjSpan.NextDayFromDay(oCalendarDay)
              If oCalendarDay Is Nothing Then Exit While
              HsBar.Value += 1
            End While

            If oCalendarDay IsNot Nothing Then
              .mChartStartDay = oCalendarDay
            End If

          End If

        ElseIf lDif < 0 Then
          'Scroll Up

          If lDif = -1 Then
            'Move to Prev Day
            oCalendarDay = mProjSpan.PrevDayFromDay(.mChartStartDay)

            If oCalendarDay IsNot Nothing Then
              HsBar.Value = e.NewValue
              While oCalendarDay.Hidden(.mDisplayedCalendarZID, oHiddenDays, bHideNonWorkDays, Nothing)
                oCalendarDay = mProjSpan.PrevDayFromDay(oCalendarDay)
                If oCalendarDay Is Nothing Then Exit While
                ' Backward searches stop lowering the bar at 1 and end the search there as well.
                ' The day reached at that point becomes the start day even if it is hidden.
                If HsBar.Value > 1 Then
                  HsBar.Value -= 1
                Else
                  Exit While
                End If
              End While
              If oCalendarDay IsNot Nothing Then
                .mChartStartDay = oCalendarDay
              End If
            End If

          Else
            'Set To Value
            oCalendarDay = mProjSpan(e.NewValue)
            HsBar.Value = e.NewValue

            ' When the index finds no day, the first work day is used instead, and the search
            ' walks backward from it.
            If oCalendarDay Is Nothing Then oCalendarDay = mProjSpan.FirstWorkDay

            While oCalendarDay.Hidden(.mDisplayedCalendarZID, oHiddenDays, bHideNonWorkDays, Nothing)
              oCalendarDay = mProjSpan.PrevDayFromDay(oCalendarDay)
              If oCalendarDay Is Nothing Then Exit While
              If HsBar.Value > 1 Then
                HsBar.Value -= 1
              Else
                Exit While
              End If
            End While

            If oCalendarDay IsNot Nothing Then
              .mChartStartDay = oCalendarDay
            End If

          End If

        Else
          ' A zero change does nothing. The flag is cleared here because this exit skips the reset
          ' at the end of the handler.
          bUpdatingHScrollBar = False
          Exit Sub
        End If

        ' Copying the adjusted value into the event arguments makes the control settle where the
        ' handler left the bar, not at the position the user scrolled to.
        e.NewValue = HsBar.Value

      End If

      ' The calendar strip and the chart are both repainted to show the new start day.
      pbxCalendar.Refresh()
      pbxChart.Refresh()

      bUpdatingHScrollBar = False

    End With

  End Sub

  ''' <summary>
  ''' While spcChart's splitter is dragged, spcCalendar's splitter is set to the same distance,
  ''' taken from X or Y by orientation. bChartSplitterMoving is raised only for the copy. A move
  ''' already flagged by bCalendarSplitterMoving is ignored here.
  ''' </summary>
  Private Sub spcChart_SplitterMoving(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterCancelEventArgs) Handles spcChart.SplitterMoving

    If bCalendarSplitterMoving Then Exit Sub

    bChartSplitterMoving = True

    spcCalendar.SplitterDistance = If(spcChart.Orientation = Orientation.Vertical, e.SplitX, e.SplitY)

    bChartSplitterMoving = False

  End Sub

#End Region

#Region " Menu "

  ''' <summary>
  ''' Adds a sub-band under mActiveBand only while the activity count is below the activity limit
  ''' constant. The name comes from a modal frmBandNew dialog.
  ''' </summary>
  Private Sub cmuAddSubBand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuChartAddSubBand.Click

    'Check Trial Version
    If mTasks.Count >= DalreliaMaximumActivities Then
      MsgBox("Trial Version - Maximum Activity Count Reached")
      Exit Sub
    End If

    Dim fBandNew As New frmBandNew
    fBandNew.Text = "Enter New Sub-Band Name for Band:" & mActiveBand.BandName.Text

    Dim drDialogRes = fBandNew.ShowDialog()
    If drDialogRes = Windows.Forms.DialogResult.OK Then

      ' On OK the new sub-band is created and made active. The combo is reloaded first (True) so
      ' the new band is in the list to select.
      Dim oNewBand As cBand = CreateNewSubBandOnChartRow(mActiveBand, fBandNew.BandName)

      UpdateActiveBand(oNewBand, True)

    End If

    ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
    fBandNew.Dispose()
    fBandNew = Nothing

  End Sub

  Private Sub frmChart_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbxChart.MouseWheel, Me.MouseWheel

    ' Mono gives the wheel to the focused control only and passes it to the form first, so the form
    ' takes it unless the chart has the focus and gets it too. .NET passes the chart's wheel on to
    ' the form unless it is marked handled. Either way a notch is taken once.
    If sender Is Me And pbxChart.Focused Then Exit Sub
    If TypeOf e Is HandledMouseEventArgs Then CType(e, HandledMouseEventArgs).Handled = True

    ' While the shift flag is set, the wheel zooms at the mouse position: a negative delta zooms
    ' out and a positive delta zooms in.
    If mChartShiftKeyDown Then
      If e.Delta < 0 Then ZoomOutAtMouseLocation()
      If e.Delta > 0 Then ZoomInAtMouseLocation()

    Else
      ' Otherwise each wheel event moves the vertical bar by exactly one, whatever the size of the
      ' delta, within Minimum and Maximum. The bar's ValueChanged handler then moves the start
      ' row.
      With vsBarChart
        If e.Delta < 0 Then
          If .Value < .Maximum Then .Value += 1

        ElseIf e.Delta > 0 Then
          If .Value > .Minimum Then .Value -= 1

        End If
      End With

    End If

  End Sub

  Private Sub spcChart_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spcChart.MouseWheel

  End Sub
  Private Sub pnlActiveProject_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlActiveProject.MouseWheel

  End Sub


#End Region

#Region " Active Band ToolStripComboBox "

  ''' <summary>
  ''' Rebuilds the active band combo. The items are cleared even when pBands is Nothing, which
  ''' leaves the list empty.
  ''' </summary>
  Public Sub LoadBandsForActiveBandCombo(ByVal pBands As colBands)

    Me.tsCboActiveBand.Items.Clear()

    If pBands Is Nothing Then Exit Sub

    ' bFormLoaded is False while items are added, so any selection event raised during the rebuild
    ' is ignored by the combo's change handler.
    bFormLoaded = False

    AddBandsToActiveBandCombo(pBands)

    bFormLoaded = True

  End Sub

  ''' <summary>
  ''' Only root bands (those with no ParentBand) are gathered here. Sub-bands come in through the
  ''' recursion in AddBandNameToActiveBands. The result is a depth-first list where each band is
  ''' followed by its own sorted sub-bands. For example, roots B and A, with A owning A2 and A1,
  ''' give the order A, A1, A2, B.
  ''' </summary>
  Private Sub AddBandsToActiveBandCombo(ByVal pBands As colBands)

    'Sort The Bands List for adding to the Active Band List
    Dim oTempBands As New colBands(mProject)
    For Each oBand In pBands.BandList
      If oBand.ParentBand Is Nothing Then oTempBands.Add(oBand)
    Next

    SortBandsAddToBandList(oTempBands)

  End Sub

  Private Sub SortBandsAddToBandList(ByVal pBands As colBands)

    Dim oSLHead As New SortedList(Of String, cBand)
    ' SortedList keeps its keys in order, and Values is a live view in key order. Reading
    ' oSLValues after the loop therefore yields the bands sorted.
    Dim oSLValues As IList(Of cBand) = oSLHead.Values

    For Each oBand In pBands.BandList
      ' The key is Name, a space, then ID, so bands sort by name and same-named bands still get
      ' distinct keys; SortedList.Add throws on a duplicate key. The ID is compared as text:
      ' "Design" with IDs 3 and 12 gives "Design 12" before "Design 3".
      oSLHead.Add(oBand.Name & " " & oBand.ID.ToString, oBand)
    Next

    For Each oBand In oSLValues
      AddBandNameToActiveBands(oBand)
    Next

  End Sub

  ''' <summary>
  ''' Each band is added before its sub-bands, which recurse through SortBandsAddToBandList. This
  ''' places every sub-band directly under its parent in the combo.
  ''' </summary>
  Private Sub AddBandNameToActiveBands(ByVal pBand As cBand)

    'Add Band to Active Bands
    tsCboActiveBand.Items.Add(pBand)

    'Add SubBands To ToolStripComboBox
    If pBand.SubBands.Count > 0 Then SortBandsAddToBandList(pBand.SubBands)

  End Sub

  ''' <summary>
  ''' Selects pBand in the combo, or the first entry when pBand is not listed. The selected item
  ''' becomes both mSelectedBand and mActiveBand.
  ''' </summary>
  Public Sub SelectActiveBand(ByVal pBand As cBand)

    'Used to set a Sub Band as the Active Band after Selection MouseDown in pCalendar or pChart

    If pBand Is Nothing Then
      ' This path leaves bFormLoaded unchanged. When it is True, the combo's change handler runs
      ' and does the band bookkeeping itself.
      tsCboActiveBand.SelectedIndex = 0
      Exit Sub
    End If

    ' With bFormLoaded False the change handler returns at once. So this method assigns the band
    ' fields itself, and no reassignment prompt can appear.
    bFormLoaded = False

    If tsCboActiveBand.Items.Contains(pBand) Then
      Dim i As Integer = tsCboActiveBand.Items.IndexOf(pBand)
      tsCboActiveBand.SelectedIndex = i
    Else
      tsCboActiveBand.SelectedIndex = 0
    End If

    mSelectedBand = CType(tsCboActiveBand.SelectedItem, cBand)
    mActiveBand = mSelectedBand
    bFormLoaded = True

    pbxChart.Refresh()

  End Sub

  ''' <summary>
  ''' Optionally reloads the combo from mBands, then selects pBand. Unlike SelectActiveBand, this
  ''' sets only mActiveBand. While bFormLoaded is False the change handler returns at once, so
  ''' mSelectedBand and the bands' Selected flags are left as they were.
  ''' </summary>
  Public Sub UpdateActiveBand(ByVal pBand As cBand, Optional ByVal pReloadBands As Boolean = False)
    'Set as New Active Band

    If pReloadBands Then
      LoadBandsForActiveBandCombo(mBands)
    End If

    ' With no band given, the selection moves to the first entry, or to none (-1) when the list is
    ' empty. bFormLoaded is not cleared on this path.
    If pBand Is Nothing Then
      If tsCboActiveBand.Items.Count < 1 Then
        tsCboActiveBand.SelectedIndex = -1
      Else
        tsCboActiveBand.SelectedIndex = 0
      End If
      Exit Sub
    End If

    bFormLoaded = False

    If tsCboActiveBand.Items.Count = 0 Then
      ' An empty list only writes a debug message; no band becomes active.
      System.Diagnostics.Debug.Print("frmChart.UpdateActiveBand Error - No Bands")

    ElseIf tsCboActiveBand.Items.Contains(pBand) Then
      Dim i As Integer = tsCboActiveBand.Items.IndexOf(pBand)
      tsCboActiveBand.SelectedIndex = i 'tsCboActiveBand_SelectedValueChanged will Be called
      mActiveBand = pBand

    Else
      tsCboActiveBand.SelectedIndex = 0 'tsCboActiveBand_SelectedValueChanged will Be called

    End If

    bFormLoaded = True

  End Sub

  Private Sub tsCboActiveBand_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tsCboActiveBand.KeyPress
    'Disallow Key Actions - User must have Control over the Active Band
    e.Handled = True

  End Sub

  ''' <summary>
  ''' Acts only on user picks, that is, when bFormLoaded is True. The picked item becomes
  ''' mActiveBand. Two pending modes may then run. A pending sub-band change offers to move the old
  ''' selection under the new band when their IDs differ. A pending activity band change offers to
  ''' move the selected activities to the new band. Each mode is cleared, and the status text
  ''' emptied, whatever the answer.
  ''' </summary>
  Private Sub tsCboActiveBand_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsCboActiveBand.SelectedIndexChanged
    'Every Value Change Reloads UpdateActiveBand Except UpdateActiveBand After Tasks or Bands are created

    If Not bFormLoaded Then Exit Sub

    mActiveBand = CType(tsCboActiveBand.SelectedItem, cBand)

    If mActiveBand IsNot Nothing Then

      'Change SubBand
      If Not mSelectedBand Is Nothing Then
        If mChangingSubBand Then
          If mSelectedBand.ID <> mActiveBand.ID Then
            ' The prompt names the band being moved (the previous selection) and the new parent
            ' (the band just picked).
            Dim drYN As Windows.Forms.DialogResult = MsgBox("Change Selected Band:" & SelectedBand.ID & "-" & SelectedBand.Name & vbCrLf & _
            "to a SubBand of Band:" & mActiveBand.ID & "-" & mActiveBand.Name & " ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)

            If drYN = Windows.Forms.DialogResult.Yes Then
              ChangeBandToSubBand(mActiveBand, mSelectedBand)
            End If
          End If

          'Always Do
          mChangingSubBand = False
          ofMain.sslCommand.Text = ""

        End If
        'Always Do 
        mSelectedBand.Selected = False

      End If

      'Set Selected Band
      mSelectedBand = mActiveBand

      ' The old band is deselected before mSelectedBand is reassigned, so at most the new band
      ' keeps Selected set by this handler.
      If Not SelectedBand Is Nothing Then
        mSelectedBand.Selected = True

        'Change Band
        If mChangingTaskBand Then
          If mSelectedTasks.Count > 0 Then

            Dim drYN As Windows.Forms.DialogResult = MsgBox("Change Selected Activities to " & vbCrLf & "Band:" & SelectedBand.ID & "-" & SelectedBand.Name & " ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
            If drYN = Windows.Forms.DialogResult.Yes Then
              mSelectedTasks.ChangeBand(SelectedBand)
            End If
          End If

          'Always Do
          mChangingTaskBand = False
          ofMain.sslCommand.Text = ""

        End If
      End If
    End If

    Me.Refresh()

  End Sub

  ''' <summary>
  ''' The checks look at mSelectedBand rather than the pSubBand argument; the only caller here
  ''' passes mSelectedBand as pSubBand. A user-restricted band is refused with a message. So is a
  ''' band that is not checked out when the project requires checkout. Otherwise ChangeSubBand makes
  ''' the move.
  ''' </summary>
  Private Sub ChangeBandToSubBand(ByVal pParentBand As cBand, ByVal pSubBand As cBand)

    If mSelectedBand Is Nothing Then Exit Sub

    With mSelectedBand
      If .UserRestricted Then
        MsgBox("Cannot Change to SubBand - User Restricted", MsgBoxStyle.Information)
        Exit Sub
      End If

      If mProject.sProjectRequireCheckoutCheckin = True And Not .CheckedOut Then
        MsgBox("Cannot Change to SubBand - Not Checked Out", MsgBoxStyle.Information)
        Exit Sub
      End If

      ChangeSubBand(pParentBand, pSubBand)

    End With

  End Sub

#End Region

#Region " Task Display Early Start / Late Start "

  ''' <summary>
  ''' Toggles drawing activities at their early start. Turning it on also sets mDisplayCriticalPath
  ''' and turns the late-start option and button off, so at most one of the two modes is on. Turning
  ''' it off clears both modes but leaves the critical-path flag as it was.
  ''' </summary>
  Private Sub tsbEarlyStartFwdPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEarlyStartFwdPass.Click

    If mProject.mDisplayTasksAtEarlyStart Then
      mProject.mDisplayTasksAtEarlyStart = False
      mProject.mDisplayTasksAtLateStart = False
      tsbEarlyStartFwdPass.Checked = False

    Else
      tsbEarlyStartFwdPass.Checked = True
      mProject.mDisplayCriticalPath = True
      tsbLateStartBkwdPass.Checked = False
      mProject.mDisplayTasksAtEarlyStart = True
      mProject.mDisplayTasksAtLateStart = False

    End If

    pbxChart.Refresh()

  End Sub

  ''' <summary>
  ''' Works like the early-start toggle, except mDisplayCriticalPath is not changed in either
  ''' branch.
  ''' </summary>
  Private Sub tsbLateStartBkwdPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLateStartBkwdPass.Click

    If mProject.mDisplayTasksAtLateStart Then
      mProject.mDisplayTasksAtLateStart = False
      mProject.mDisplayTasksAtEarlyStart = False
      tsbLateStartBkwdPass.Checked = False

    Else
      tsbLateStartBkwdPass.Checked = True
      tsbEarlyStartFwdPass.Checked = False
      mProject.mDisplayTasksAtEarlyStart = False
      mProject.mDisplayTasksAtLateStart = True

    End If

    pbxChart.Refresh()

  End Sub

#End Region

#Region " Marker Lines "

  ''' <summary>
  ''' Makes the selected marker line the only project-start line: existing start lines are cleared
  ''' before this one is flagged.
  ''' </summary>
  Private Sub cmuMarkerLineProjectStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuMarkerLineProjectStart.Click

    If mSelectedMarkerLine Is Nothing Then Exit Sub

    mMarkerLines.ClearProjectStartLines()

    mSelectedMarkerLine.ProjectStartLine = True

    ' The fill color is set first and UpdatePensAndBrushes runs after it, so the drawing objects
    ' use the new MediumSeaGreen color.
    mSelectedMarkerLine.PropertiesMarkerLine.FillColor = Color.MediumSeaGreen
    mSelectedMarkerLine.PropertiesMarkerLine.UpdatePensAndBrushes()

    If mSelectedMarkerLine.ProjectStartLine Then
      ' The flag was just set, so calendar days are always recomputed here. The calendar strip is
      ' repainted before the chart.
      mProjSpan.UpdateCalendarDays(mProject, Nothing, -1, -1)
      pbxCalendarRefresh()
    End If

    pbxChartRefresh()

  End Sub

  ''' <summary>
  ''' Follows the same single-line rule for the project-end line, drawn in red. Calendar days are
  ''' not recomputed for an end line.
  ''' </summary>
  Private Sub cmuMarkerLineProjectEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuMarkerLineProjectEnd.Click

    If mSelectedMarkerLine Is Nothing Then Exit Sub

    mMarkerLines.ClearProjectEndLines()

    mSelectedMarkerLine.ProjectEndLine = True

    mSelectedMarkerLine.PropertiesMarkerLine.FillColor = Color.Red
    mSelectedMarkerLine.PropertiesMarkerLine.UpdatePensAndBrushes()

    pbxChartRefresh()

  End Sub

  Private Sub cmuMarkerLineProjectUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuMarkerLineProjectUpdate.Click

    ' Only one update line is kept. Unlike the start and end lines, its color is left unchanged.
    If mSelectedMarkerLine Is Nothing Then Exit Sub

    mMarkerLines.ClearProjectUpdateLines()

    mSelectedMarkerLine.ProjectUpdateLine = True

    pbxChartRefresh()

  End Sub

#End Region

#Region " Link ToolBar "

  ''' <summary>
  ''' One handler serves the default-link toolbar items, the context menu and the main menu link
  ''' entries. Each item's Tag holds the eRelationType to apply. The menus are updated first. The
  ''' type is then set on all selected links if there are any, otherwise on the single selected
  ''' link. With neither, only SetLinkTypeToolBarMenu runs.
  ''' </summary>
  Private Sub tsiDefaultLinkSS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDefaultLinkSS.Click, tsiDefaultLinkSF.Click,
           tsiDefaultLinkFS.Click, tsiDefaultLinkFF.Click, cmuLinkSS.Click, cmuLinkSF.Click, cmuLinkFS.Click, cmuLinkFF.Click, mnuChartLinkTypeFF.Click, mnuChartLinkTypeFS.Click, mnuChartLinkTypeSF.Click, mnuChartLinkTypeSS.Click

    Dim tsi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
    SetLinkTypeToolBarMenu(CType(tsi.Tag, DalreliaGeneral.eRelationType))

    If mSelectedLinks.Count > 0 Then
      mSelectedLinks.RelationType = CType(tsi.Tag, DalreliaGeneral.eRelationType)
      Me.Refresh()

    ElseIf Not mSelectedLink Is Nothing Then
      mSelectedLink.RelationShipType = CType(tsi.Tag, DalreliaGeneral.eRelationType)
      Me.Refresh()

    End If

  End Sub

#End Region

#Region " tbrChartRowHeight "

  Private Sub tbrChartRowHeight_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrChartRowHeight.LostFocus
    TaskHoverWindow.Hide()
  End Sub

  Private Sub tbrChartRowHeight_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbrChartRowHeight.MouseDown
    ' The last mouse position over the trackbar is kept so the hover window can be placed next to
    ' the pointer while scrolling.
    mTrackBarXY = e.Location
  End Sub

  Private Sub tbrChartRowHeight_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrChartRowHeight.MouseLeave
    TaskHoverWindow.Hide()
  End Sub

  Private Sub tbrChartRowHeight_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbrChartRowHeight.MouseMove
    mTrackBarXY = e.Location
  End Sub

  Private Sub tbrChartRowHeight_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbrChartRowHeight.MouseUp
    TaskHoverWindow.Hide()
  End Sub

  ''' <summary>
  ''' Row height is Maximum / Value * 10, so the height shrinks as the slider value rises. For
  ''' example, Maximum 100 with Value 20 gives 50, Value 30 gives 33, and Value 4 gives 250. Only
  ''' results from 3 to 549 reach ChangeRowHeight.
  ''' </summary>
  Private Sub tbrChartRowHeight_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrChartRowHeight.Scroll

    Dim tb As TrackBar = CType(sender, TrackBar)
    With tb
      Dim lValue As Integer = CInt(.Maximum / .Value * 10.0)
      Select Case lValue
        Case Is < 550
          If lValue > 2 Then ChangeRowHeight(lValue)
      End Select

      ' The stored trackbar point is converted to screen coordinates. The hover window then shows
      ' the project's current row height in pixels and inches, 50 pixels to the right of that
      ' point.
      Dim oXY As Point = tbrChartRowHeight.PointToScreen(mTrackBarXY)
      TaskHoverWindow.ShowHoverWindow(CInt(mProject.mRowHeightPixels), mProject.mRowHeightInches, oXY.X + 50, oXY.Y)

    End With

  End Sub

#End Region

#Region " Tasks Form and Relate Early Start to Start "

  ''' <summary>
  ''' Asks, through frmAcceptEarlyStartLateStart, whether to make early starts the scheduled starts,
  ''' either for the selected band's activities or for all activities. The selected-band option is
  ''' disabled when no band is selected.
  ''' </summary>
  Private Sub tsbEarlyStartAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEarlyStartAccept.Click

    Dim fAcceptEarlyStartLateStart As New frmAcceptEarlyStartLateStart
    fAcceptEarlyStartLateStart.Text = "Change Scheduled Starts to Early Starts?"

    If Not mSelectedBand Is Nothing Then fAcceptEarlyStartLateStart.txtSelectedBand.Text = mSelectedBand.ToString Else fAcceptEarlyStartLateStart.txtSelectedBand.Text = "Band Not Selected"
    If mSelectedBand Is Nothing Then fAcceptEarlyStartLateStart.rbnSelectedBandOnly.Enabled = False

    Dim drYN = fAcceptEarlyStartLateStart.ShowDialog()

    If drYN = Windows.Forms.DialogResult.OK Then

      ' Span recalculation is frozen while the activities move. Band spans are then recomputed
      ' once: from the root band for a single band, or across all root bands for the whole
      ' project.
      If fAcceptEarlyStartLateStart.mScopeSelectedBand Then
        'Set Selected Band Freeze = True
        mSelectedBand.SpanChangeFreeze = True

        'Sub AcceptEarlyStartAsScheduledStart Relates Early Start to Start
        mSelectedBand.Tasks.AcceptEarlyStartAsScheduledStart(fAcceptEarlyStartLateStart.mActivitiesStartedOnly,
                                                             fAcceptEarlyStartLateStart.mEnforceSuccessorIntegrity)

        'Set Selected Band Freeze = False
        mSelectedBand.SpanChangeFreeze = False

        'Reset Selected Band Span
        mSelectedBand.ResetSpanFromRootBand()
      Else
        'Set Bands Freeze = True
        mBands.SpanChangeFreeze(True)

        'Sub AcceptEarlyStartAsScheduledStart Relates Early Start to Start
        mTasks.AcceptEarlyStartAsScheduledStart(fAcceptEarlyStartLateStart.mActivitiesStartedOnly, fAcceptEarlyStartLateStart.mEnforceSuccessorIntegrity)

        'Set Bands Freeze = False
        mBands.SpanChangeFreeze(False)

        'Reset Root Bands Span
        mBands.ResetRootBandsSpanStartEnd()


      End If

    End If

    ' The dialog is disposed because ShowDialog does not dispose it on close.
    fAcceptEarlyStartLateStart.Dispose()

    ' Whether or not the dialog was accepted, the early-start, late-start and critical-path
    ' displays and their buttons are all switched off before the repaint.
    tsbEarlyStartFwdPass.Checked = False
    mProject.mDisplayCriticalPath = False

    mProject.mDisplayTasksAtEarlyStart = False
    mProject.mDisplayTasksAtLateStart = False
    tsbDisplayCriticalTasks.Checked = False
    tsbLateStartBkwdPass.Checked = False
    tsbEarlyStartFwdPass.Checked = False
    pbxChart.Refresh()

  End Sub

  ''' <summary>
  ''' Same flow as the early-start acceptance, using late starts as the new scheduled starts.
  ''' </summary>
  Private Sub tsbLateStartAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLateStartAccept.Click

    Dim fAcceptEarlyStartLateStart As New frmAcceptEarlyStartLateStart
    fAcceptEarlyStartLateStart.Text = "Change Scheduled Starts to Late Starts?"

    If Not mSelectedBand Is Nothing Then fAcceptEarlyStartLateStart.txtSelectedBand.Text = mSelectedBand.ToString Else fAcceptEarlyStartLateStart.txtSelectedBand.Text = "Band Not Selected"
    If mSelectedBand Is Nothing Then fAcceptEarlyStartLateStart.rbnSelectedBandOnly.Enabled = False

    Dim drYN = fAcceptEarlyStartLateStart.ShowDialog()

    If drYN = Windows.Forms.DialogResult.OK Then

      If fAcceptEarlyStartLateStart.mScopeSelectedBand Then
        'Set Selected Band Freeze = True
        mSelectedBand.SpanChangeFreeze = True

        'Sub AcceptLateStartAsScheduledStart Relates Late Start to Start
        mSelectedBand.Tasks.AcceptLateStartAsScheduledStart(fAcceptEarlyStartLateStart.mActivitiesStartedOnly,
                                                             fAcceptEarlyStartLateStart.mEnforceSuccessorIntegrity)

        'Set Selected Band Freeze = False
        mSelectedBand.SpanChangeFreeze = False

        'Reset Selected Band Span
        mSelectedBand.ResetSpanFromRootBand()
      Else
        'Set Bands Freeze = True
        mBands.SpanChangeFreeze(True)

        'Sub AcceptLateStartAsScheduledStart Relates Late Start to Start
        mTasks.AcceptLateStartAsScheduledStart(fAcceptEarlyStartLateStart.mActivitiesStartedOnly, fAcceptEarlyStartLateStart.mEnforceSuccessorIntegrity)

        'Set Bands Freeze = False
        mBands.SpanChangeFreeze(False)

        'Reset Root Bands Span
        mBands.ResetRootBandsSpanStartEnd()

      End If

    End If

    ' As after the early-start acceptance, every display mode and its button is reset whatever the
    ' dialog returned.
    tsbLateStartBkwdPass.Checked = False
    mProject.mDisplayCriticalPath = False

    mProject.mDisplayTasksAtEarlyStart = False
    mProject.mDisplayTasksAtLateStart = False
    tsbDisplayCriticalTasks.Checked = False
    tsbLateStartBkwdPass.Checked = False
    tsbEarlyStartFwdPass.Checked = False
    pbxChart.Refresh()

  End Sub

#End Region

#Region " Menu - mnuView "

  ''' <summary>
  ''' Opens the calendar properties dialog modally for the project and disposes it afterwards.
  ''' </summary>
  Private Sub cmuCalendarProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuCalendarProperties.Click
    Dim fCalendarProperties As New frmPropertiesCalendar(mProject)
    fCalendarProperties.ShowDialog()
    fCalendarProperties.Dispose()
    fCalendarProperties = Nothing

  End Sub

  ''' <summary>
  ''' Runs on click and on hover, so the check marks show the current hidden-day and grid-line
  ''' settings before the submenu opens.
  ''' </summary>
  Private Sub mnuViewChartCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartCalendar.Click, mnuViewChartCalendar.MouseEnter

    mnuViewChartCalendarSaturdays.Checked = mProjSpan.ChartHiddenDays.Saturday
    mnuViewChartCalendarSundays.Checked = mProjSpan.ChartHiddenDays.Sunday
    mnuViewChartCalendarHolidays.Checked = mProjSpan.ChartHiddenDays.Holidays

    With mProject.PropertiesChart
      mnuViewChartCalendarLinesDay.Checked = .DisplayDayLines
      mnuViewChartCalendarLinesWeek.Checked = .DisplayWeekLines
      mnuViewChartCalendarLinesMonth.Checked = .DisplayMonthLines
      mnuViewChartCalendarLinesQuarter.Checked = .DisplayQuarterLines
      mnuViewChartCalendarLinesYear.Checked = .DisplayYearLines

      mnuViewChartCalendarLinesNoWork.Checked = .NoWorkVertHatch

    End With

  End Sub

  ''' <summary>
  ''' Same sync for the row display options, on click or hover.
  ''' </summary>
  Private Sub mnuViewChartRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartRow.Click, mnuViewChartRow.MouseEnter

    With mProject.PropertiesChart

      mnuViewChartRowBackgroundStripes.Checked = .ChartRowBackGroundStrips
      mnuViewChartRowBandNames.Checked = .DisplayBandNamesOnRows
      mnuViewChartRowBandSummaryBackground.Checked = .BandLineBackground
      mnuViewChartRowNumbers.Checked = .ChartRowNumbers

    End With

  End Sub

  ''' <summary>
  ''' Same sync for the band display options. Most values come from mProject fields rather than the
  ''' With target.
  ''' </summary>
  Private Sub mnuViewChartBand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartBand.Click, mnuViewChartBand.MouseEnter

    With mProject.Properties

      mnuViewChartBandSummaryBars.Checked = mProject.PropertiesChart.DisplayBandSummaryBars
      mnuViewChartBandLineToParent.Checked = mProject.PropertiesChart.DisplayBandLineToParent
      mnuViewChartBandName.Checked = mProject.mDisplayBandNames
      mnuViewChartBandNumber.Checked = mProject.mDisplayBandNumbers
      mnuViewChartBandWbsID.Checked = mProject.mDisplayBandWbsID
      mnuViewChartBandHideCompleted.Checked = mProject.mBandHideCompleted

    End With

  End Sub

  ''' <summary>
  ''' Same sync for the activity labels and markers.
  ''' </summary>
  Private Sub mnuViewChartActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartActivity.Click, mnuViewChartActivity.MouseEnter

    With mProject.Properties

      mnuViewChartActivityName.Checked = mProject.mDisplayTaskNames
      mnuViewChartActivityNumber.Checked = mProject.mDisplayTaskNumbers
      mnuViewChartActivityID.Checked = mProject.mDisplayTaskActivityIDs
      mnuViewChartActivityProgress.Checked = mProject.mDisplayTaskProgress
      mnuViewChartActivityMilestones.Checked = mProject.mDisplayTaskMilestones
      mnuViewChartActivityCompleted.Checked = mProject.mDisplayTaskCompleted
      mnuViewChartActivityTotalFloat.Checked = mProject.mDisplayTotalFloat

    End With

  End Sub

  ''' <summary>
  ''' Same sync for the link display options. The free-slack limit text is also refreshed here.
  ''' </summary>
  Private Sub mnuViewChartLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartLink.Click, mnuViewChartLink.MouseEnter

    With mProject.PropertiesChart
      mnuViewChartLinkAll.Checked = .ChartShowLinksAll
      mnuViewChartLinkInSelectedBand.Checked = .ChartShowLinksInBand
      mnuViewChartLinkExitingSelectedBand.Checked = .ChartShowLinksExitingBand
      mnuViewChartLinkForSelectedActivity.Checked = mLinks.HighlightSelectedTaskLinks

      ' A limit below 1 shows as "None". For example, a limit of 5 shows "FreeSlack Limit <5".
      If mProject.mDisplayLinksFSLimit < 1 Then
        tscDisplayLinksFSLimit.Text = "FreeSlack Limit=None"
      Else
        tscDisplayLinksFSLimit.Text = "FreeSlack Limit <" & mProject.mDisplayLinksFSLimit
      End If

    End With


  End Sub

  ''' <summary>
  ''' Flips hiding of Saturdays on the chart and keeps three controls in step: this menu item, the
  ''' scale menu item and, when the view toolbar is shown, its button.
  ''' </summary>
  Private Sub mnuViewChartCalendarSaturdays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewChartCalendarSaturdays.Click

    Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
    Dim bValue As Boolean = tsmi.Checked

    If bValue Then
      mProjSpan.ChartHiddenDays.Saturday = False
      tsmi.Checked = False
      mnuScaleNoSaturday.Checked = False
    Else
      mProjSpan.ChartHiddenDays.Saturday = True
      tsmi.Checked = True
      mnuScaleNoSaturday.Checked = True
    End If

    If tsChartView.Visible Then tsbNoSaturday.Checked = tsmi.Checked

    ' Calendar coordinates are recomputed for the displayed calendar before both views repaint,
    ' since the set of drawn days has changed.
    mProjSpan.UpdateCalendarCoordinates(mProject, mProject.mDisplayedCalendarZID)
    pbxCalendar.Refresh()
    pbxChart.Refresh()

  End Sub

#End Region

End Class
