''' <summary>
''' Edits a chart's property set in a dialog whose colour, display and size controls are generated
''' from the three shared tables, each colour and size control carrying in its Tag the property name
''' it reads and writes through late-bound CallByName. The constructor clones the chart's properties
''' into a working copy, and Load builds the controls and fills them from that copy while
''' bFormLoaded is False, so the change handlers ignore the fill. After that, every edit writes
''' straight into the working copy and marks it changed. OK (only when something changed) and Apply
''' copy the working copy back into the chart and redraw it. Cancel closes without copying.
''' </summary>
Public Class frmPropertiesChart

    ''' <summary>
    ''' Used for the title bar and to reach the project's chart for toolbar updates and redraws
    ''' after saving.
    ''' </summary>
    Private mProject As cDalreliaProject
    ''' <summary>
    ''' The chart's live property set, written only by SaveProperties.
    ''' </summary>
    Private mPropertiesChart As cPropertiesChart
    ''' <summary>
    ''' Working copy the controls edit; nothing reaches the chart before OK or Apply.
    ''' </summary>
    Private tPropertiesChart As cPropertiesChart
    ''' <summary>
    ''' Gate for every change handler: while False, control events raised by building or filling the
    ''' controls leave the working copy alone and do not mark it changed.
    ''' </summary>
    Private bFormLoaded As Boolean
    ''' <summary>
    ''' Set by any accepted edit and cleared by SaveProperties; OK saves only when this is True.
    ''' </summary>
    Private bNeedToSaveChanges As Boolean

    ''' <summary>
    ''' Colours by caption and property; a colour with a transparency has it beside it.
    ''' </summary>
    Private Shared ReadOnly sColorProperties(,) As String = { _
        {"Selected Activity", "SelectedTaskRGB", "SelectedTaskTransparency"}, _
        {"Selected Name Border", "SelectedTaskNameBorderColor", ""}, _
        {"Critical Path", "CriticalPathRGB", "CriticalPathTransparency"}, _
        {"Predecessor Highlight", "PredecessorRGB", "PredecessorTransparency"}, _
        {"Successor Highlight", "SuccessorRGB", "SuccessorTransparency"}, _
        {"No Predecessors", "NoPredecessorsRGB", "NoPredecessorsTransparency"}, _
        {"Impacted Activities", "MoveImpactedTasksRGB", "MoveImpactedTransparency"}, _
        {"Frozen Activities", "FrozenRGB", "FrozenTransparency"}, _
        {"Shadow Activities", "ShadowTaskRGB", "ShadowTaskTransparency"}, _
        {"Band Row Background", "BandLineBackgroundRGB", "BandLineBackgroundTransparency"}, _
        {"Link Line", "LinkLineColor", ""}, _
        {"Selected Link", "SelectedLinkColor", ""}, _
        {"Holiday", "HolidayColor", ""}, _
        {"No Work Day", "NoWorkDayColor", ""}, _
        {"Hidden Work Day", "HiddenWorkDayColor", ""}, _
        {"No Work Hatch", "NoWorkHatchColor", ""}, _
        {"Day Lines", "DayLineColor", ""}, _
        {"Week Lines", "WeekLineColor", ""}, _
        {"Month Lines", "MonthLineColor", ""}, _
        {"Quarter Lines", "QuarterLineColor", ""}, _
        {"Year Lines", "YearLineColor", ""}, _
        {"Row Stripe Dark", "RowStripeDarkColor", ""}, _
        {"Row Stripe Light", "RowStripeLightColor", ""}}

    ''' <summary>
    ''' Caption and Boolean property per row. Row i must stay at checklist index i, because
    ''' clbDisplay_ItemCheck finds the property by e.Index.
    ''' </summary>
    Private Shared ReadOnly sDisplayProperties(,) As String = { _
        {"Chart Row Numbers", "ChartRowNumbers"}, _
        {"Row Background Stripes", "ChartRowBackGroundStrips"}, _
        {"Band Row Background", "BandLineBackground"}, _
        {"Band Names on Rows", "DisplayBandNamesOnRows"}, _
        {"Band Summary Bars", "DisplayBandSummaryBars"}, _
        {"Band Line to Parent", "DisplayBandLineToParent"}, _
        {"Band Authorized Users", "DisplayBandAuthorizedUsers"}, _
        {"Activity Hidden Work Days", "DisplayTaskHiddenWorkDays"}, _
        {"Day Lines", "DisplayDayLines"}, _
        {"Week Lines", "DisplayWeekLines"}, _
        {"Month Lines", "DisplayMonthLines"}, _
        {"Quarter Lines", "DisplayQuarterLines"}, _
        {"Year Lines", "DisplayYearLines"}, _
        {"No Work Vertical Hatch", "NoWorkVertHatch"}, _
        {"Print Zones", "DisplayPrintZones"}, _
        {"All Links", "ChartShowLinksAll"}, _
        {"Links in Selected Band", "ChartShowLinksInBand"}, _
        {"Links Exiting Selected Band", "ChartShowLinksExitingBand"}, _
        {"Snap to Work Days", "ChartSnapsWorkdays"}, _
        {"Allow Started Activities to Move", "ChartAllowStartedTasksToBeMoved"}, _
        {"On Move Keep Work Duration", "OnTaskMoveKeepDurationHours"}, _
        {"Calendar at Top", "CalendarAtTop"}, _
        {"Calendar at Bottom", "CalendarAtBottom"}, _
        {"Calendar on Rows", "CalendarOnRows"}, _
        {"Print Collapsed Bands", "PrintIncludeCollapsedBands"}}

    ''' <summary>
    ''' Sizes in inches (two decimals) and whole-number defaults: caption, property, maximum,
    ''' decimal places.
    ''' </summary>
    Private Shared ReadOnly sSizeProperties(,) As String = { _
        {"Calendar Height (in)", "ChartCalendarHeightInches", "5", "2"}, _
        {"Shadow Text Offset (in)", "ShadowTextOffsetInches", "2", "2"}, _
        {"Activity Highlight Height (in)", "TaskHighLightHeightInches", "2", "2"}, _
        {"Link Free Slack Threshold (days)", "ChartLinkFreeSlackThreshold", "3650", "0"}, _
        {"Bands Added at a Time", "ChartDefaultBandsToAdd", "100", "0"}, _
        {"Sub-Bands Added at a Time", "ChartDefaultSubBandsToAdd", "100", "0"}, _
        {"Rows Added at a Time", "ChartDefaultRowsToAdd", "1000", "0"}}

    ''' <summary>
    ''' Chart context menu > Properties: the chart's colours, display switches, sizes and defaults.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pPropertiesChart As cPropertiesChart)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
        mPropertiesChart = pPropertiesChart
        ' The clone is then made equal to the source with SetPropertiesEqual, the same call
        ' SaveProperties makes in the other direction.
        tPropertiesChart = pPropertiesChart.Clone
        tPropertiesChart.SetPropertiesEqual(pPropertiesChart)
    End Sub

    Private Sub frmPropertiesChart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ofMain IsNot Nothing Then
            ' Centres the dialog over ofMain; for example a main window at Top 100 and Height 800
            ' with a 400-high dialog gives Top 100 + 400 - 200 = 300.
            Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
            Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        End If
        Me.Text = "P:" & mProject.ID.ToString & "-Chart Properties"
        ' Cleared before building, because building and loading raise ValueChanged, ItemCheck and
        ' TextChanged events that would otherwise write into the working copy and enable Apply.
        bFormLoaded = False
        BuildControls()
        LoadProperties()
        bFormLoaded = True
        bNeedToSaveChanges = False
        btnApply.Enabled = False
    End Sub

    Private Sub BuildControls()
        tlpColors.RowCount = sColorProperties.GetLength(0)
        For i As Integer = 0 To sColorProperties.GetLength(0) - 1
            Dim lLabel As New Label
            lLabel.Text = sColorProperties(i, 0)
            lLabel.AutoSize = True
            lLabel.Anchor = AnchorStyles.Left
            Dim lSwatch As New TextBox
            ' The Tag, not the Name, is what the load and change code use to find the property.
            lSwatch.Name = "txt" & sColorProperties(i, 1)
            lSwatch.ReadOnly = True
            lSwatch.Width = 50
            lSwatch.Cursor = Cursors.Hand
            lSwatch.Tag = sColorProperties(i, 1)
            AddHandler lSwatch.Click, AddressOf ColorSwatch_Click
            tlpColors.Controls.Add(lLabel, 0, i)
            tlpColors.Controls.Add(lSwatch, 1, i)
            ' Only rows with a third column get a transparency box, limited to 0 through 255.
            If sColorProperties(i, 2) <> "" Then
                Dim lTransparency As New NumericUpDown
                lTransparency.Name = "nud" & sColorProperties(i, 2)
                lTransparency.Maximum = 255
                lTransparency.Width = 60
                lTransparency.Tag = sColorProperties(i, 2)
                AddHandler lTransparency.ValueChanged, AddressOf NumericValue_Changed
                Dim lPanel As New FlowLayoutPanel
                lPanel.AutoSize = True
                lPanel.Margin = New Padding(0)
                Dim lTransparencyLabel As New Label
                lTransparencyLabel.Text = "Transparency:"
                lTransparencyLabel.AutoSize = True
                lTransparencyLabel.Margin = New Padding(3, 6, 0, 0)
                lPanel.Controls.Add(lTransparencyLabel)
                lPanel.Controls.Add(lTransparency)
                tlpColors.Controls.Add(lPanel, 2, i)
            End If
        Next

        clbDisplay.Items.Clear()
        For i As Integer = 0 To sDisplayProperties.GetLength(0) - 1
            clbDisplay.Items.Add(sDisplayProperties(i, 0))
        Next

        tlpSizes.RowCount = sSizeProperties.GetLength(0)
        For i As Integer = 0 To sSizeProperties.GetLength(0) - 1
            Dim lLabel As New Label
            lLabel.Text = sSizeProperties(i, 0)
            lLabel.AutoSize = True
            lLabel.Anchor = AnchorStyles.Left
            Dim lValue As New NumericUpDown
            lValue.Name = "nud" & sSizeProperties(i, 1)
            ' The decimals column also picks the step: the inch sizes move by 0.01 up to their
            ' maximum (for example 0 to 5.00 for the calendar height), and the whole-number
            ' defaults move by 1.
            lValue.DecimalPlaces = CInt(sSizeProperties(i, 3))
            If lValue.DecimalPlaces > 0 Then lValue.Increment = 0.01D
            lValue.Maximum = CDec(sSizeProperties(i, 2))
            lValue.Width = 80
            lValue.Tag = sSizeProperties(i, 1)
            AddHandler lValue.ValueChanged, AddressOf NumericValue_Changed
            tlpSizes.Controls.Add(lLabel, 0, i)
            tlpSizes.Controls.Add(lValue, 1, i)
        Next
    End Sub

    Private Sub LoadProperties()
        ' The earlier flag is restored at the end rather than forced to True, so the handlers stay
        ' quiet during a reload whatever state the form was in.
        Dim bWasLoaded As Boolean = bFormLoaded
        bFormLoaded = False
        txtName.Text = tPropertiesChart.Name
        ' Only text boxes (swatches) and flow panels (holding a transparency box) are read; labels
        ' are skipped.
        For Each lControl As Control In tlpColors.Controls
            If TypeOf lControl Is TextBox Then
                ' A swatch shows the colour without its transparency (a text box cannot be see-through).
                lControl.BackColor = Color.FromArgb(255, CType(CallByName(tPropertiesChart, CStr(lControl.Tag), CallType.Get), Color))
            ElseIf TypeOf lControl Is FlowLayoutPanel Then
                For Each lInner As Control In lControl.Controls
                    If TypeOf lInner Is NumericUpDown Then SetNumericValue(CType(lInner, NumericUpDown))
                Next
            End If
        Next
        For i As Integer = 0 To sDisplayProperties.GetLength(0) - 1
            ' SetItemChecked raises ItemCheck, which the cleared flag turns into a no-op.
            clbDisplay.SetItemChecked(i, CBool(CallByName(tPropertiesChart, sDisplayProperties(i, 1), CallType.Get)))
        Next
        For Each lControl As Control In tlpSizes.Controls
            If TypeOf lControl Is NumericUpDown Then SetNumericValue(CType(lControl, NumericUpDown))
        Next
        bFormLoaded = bWasLoaded
    End Sub

    Private Sub SetNumericValue(ByVal pNud As NumericUpDown)
        ' The stored value is clamped to the control's range because assigning a Value outside
        ' Minimum to Maximum throws. For example, a stored calendar height of 6.5 shows as 5.
        ' Because the handler is gated off here, the working copy keeps 6.5 until the user changes
        ' that control.
        Dim lValue As Decimal = CDec(CallByName(tPropertiesChart, CStr(pNud.Tag), CallType.Get))
        If lValue < pNud.Minimum Then lValue = pNud.Minimum
        If lValue > pNud.Maximum Then lValue = pNud.Maximum
        pNud.Value = lValue
    End Sub

    Private Sub MarkChanged()
        ' Apply stays enabled until the next SaveProperties.
        bNeedToSaveChanges = True
        btnApply.Enabled = True
    End Sub

    Private Sub ColorSwatch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lSwatch As TextBox = CType(sender, TextBox)
        Dim lColorDialog As New ColorDialog
        ' The dialog opens on the swatch's opaque colour and, when the working copy has any, its
        ' saved custom colours. Cancelling the dialog changes nothing.
        lColorDialog.Color = lSwatch.BackColor
        If Not tPropertiesChart.CustomColors Is Nothing AndAlso tPropertiesChart.CustomColors.Length > 0 Then
            lColorDialog.CustomColors = tPropertiesChart.CustomColors
        End If
        If lColorDialog.ShowDialog = DialogResult.OK Then
            lSwatch.BackColor = lColorDialog.Color
            If lColorDialog.CustomColors.Length > 0 Then tPropertiesChart.CustomColors = lColorDialog.CustomColors
            ' The picked colour goes into the property named by the swatch's Tag.
            CallByName(tPropertiesChart, CStr(lSwatch.Tag), CallType.Let, lColorDialog.Color)
            MarkChanged()
        End If
    End Sub

    Private Sub NumericValue_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not bFormLoaded Then Exit Sub
        Dim lNud As NumericUpDown = CType(sender, NumericUpDown)
        ' The Decimal value is passed as is to the property named by the control's Tag.
        CallByName(tPropertiesChart, CStr(lNud.Tag), CallType.Let, lNud.Value)
        MarkChanged()
    End Sub

    Private Sub clbDisplay_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbDisplay.ItemCheck
        If Not bFormLoaded Then Exit Sub
        ' ItemCheck fires before the item's state changes, so the new state comes from e.NewValue
        ' rather than from the list.
        CallByName(tPropertiesChart, sDisplayProperties(e.Index, 1), CallType.Let, e.NewValue = CheckState.Checked)
        MarkChanged()
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If Not bFormLoaded Then Exit Sub
        ' Each keystroke updates the working copy's name.
        tPropertiesChart.Name = txtName.Text
        MarkChanged()
    End Sub

    ''' <summary>
    ''' The chart takes the working copy, its pens are rebuilt and the chart with its toolbars is
    ''' redrawn.
    ''' </summary>
    Private Sub SaveProperties()
        ' Pens are rebuilt only after the copy, so they reflect the new colours. The working copy
        ' stays in use, so later edits continue from the saved state.
        mPropertiesChart.SetPropertiesEqual(tPropertiesChart)
        mPropertiesChart.UpdatePens()
        bNeedToSaveChanges = False
        btnApply.Enabled = False
        ' The toolbars and redraw are skipped when the project has no open chart, but the
        ' properties are still saved.
        If mProject.ProjChart IsNot Nothing Then
            mProject.ProjChart.UpdateToolBars()
            mProject.ProjChart.RedrawChart()
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With no changes, OK closes without touching the chart.
        If bNeedToSaveChanges Then SaveProperties()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveProperties()
    End Sub

    ''' <summary>
    ''' Edits not yet applied are discarded with the working copy; anything already applied stays in
    ''' the chart.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' New projects start from these settings.
    ''' </summary>
    Private Sub btnSaveAsDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAsDefault.Click
        ' Saves the working copy, including edits not yet applied to the chart, and leaves the
        ' chart and the Apply state untouched; My.Settings.Save then persists the application's
        ' user settings.
        tPropertiesChart.SaveUserDefaultSettings()
        My.Settings.Save()
        MsgBox("Chart Properties saved as your default", MsgBoxStyle.Information)
    End Sub

End Class
