' Lets the user edit how one milestone task is drawn: symbol, size, rotation, border, fill,
' placement, and the style of its name label. The constructor takes the objects returned by Clone
' of the task's milestone and name settings as working copies (tPropertiesMileStone and
' tPropertiesMileStoneName). Every control handler edits those copies and sets bNeedToSaveChanges,
' and the two picture boxes paint previews from them. SaveProperties assigns them to the task,
' either as the task's own "Custom" settings or as the class defaults pushed to every task of that
' class. Band and calendar choices are different: they are written to the task as soon as they are
' picked. bFormLoaded is lowered while loaders fill the controls so that handlers ignore those
' programmatic changes.
Option Strict Off
Option Explicit On

Imports Dalrelia.DalreliaGeneral
Imports System.Drawing.Printing
Imports System.Windows.Forms

Public Class frmPropertiesMilestone
    ''' <summary>
    ''' Set by every edit handler and cleared only by SaveProperties. btnOK_Click asks "Save
    ''' Changes?" only while it is True.
    ''' </summary>
    Private bNeedToSaveChanges As Boolean
    ''' <summary>
    ''' Every change handler begins by testing this flag. Loaders set it False before assigning
    ''' control values, so their assignments are not taken as user edits.
    ''' </summary>
    Private bFormLoaded As Boolean
    Private bFormSaving As Boolean

    ''' <summary>
    ''' The live task being edited. Band and calendar changes, and SaveProperties, write to it
    ''' directly.
    ''' </summary>
    Private mDisplayedMileStone As cTask
    ''' <summary>
    ''' Captured once in the constructor from the task's class. DrawMileStone reads its
    ''' TaskSelectionHeightPixels. Picking another class in cboProperties does not reassign it.
    ''' </summary>
    Private mProperties As cProperties
    ''' <summary>
    ''' Working copy of the milestone symbol settings. Control Tags point at its BorderStyle, so
    ''' color and dash edits reach it through the Tag.
    ''' </summary>
    Private tPropertiesMileStone As cPropertiesMileStone
    ''' <summary>
    ''' Working copy of the name label settings. It is painted by pbxName_Paint and edited by the
    ''' name controls.
    ''' </summary>
    Private tPropertiesMileStoneName As cPropertiesTextBox


    Private mMonthCalTextBox As TextBox

    Private mChart As frmChart
    Private mProjectSpan As cProjectSpan
    Private mProject As cDalreliaProject
    Private ToolTips As New ToolTip

    '--------------------< New Style Panel Verions >
    Public Sub New(ByVal pProject As cDalreliaProject _
                                , ByVal pTask As cTask _
                                , ByVal pChart As frmChart _
                                , ByVal pProjectSpan As cProjectSpan)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mDisplayedMileStone = pTask
        ' The ID is shown for reference only and cannot be edited here.
        txtID.Enabled = False

        mProperties = mDisplayedMileStone.Properties
        ' The dialog edits the objects returned by Clone, not the task's own objects, until
        ' SaveProperties assigns them to the task. Cancel only closes the form, so edits that were
        ' never applied are not written anywhere.
        tPropertiesMileStone = mDisplayedMileStone.PropertiesMileStone.Clone
        tPropertiesMileStoneName = mDisplayedMileStone.TaskName.PropertiesNote.Clone

        mChart = pChart
        mProjectSpan = pProjectSpan
        mProject = pProject
    End Sub
    ''' <summary>
    ''' Runs for OK, Cancel and closing the window alike, so the dialog's settings are saved
    ''' whichever way it closes.
    ''' </summary>
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' File I/O Form Settings File
        MainModule.SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialize Dimensions and Location of Form
        Me.Top = MainModule.ofMain.Top + (MainModule.ofMain.Height / 2) - (Me.Height / 2)
        ' Centers the dialog over the main form before the saved settings are applied. For
        ' example, a main form at Left 100 and Width 800 with a dialog Width of 400 gives Left =
        ' 100 + 400 - 200 = 300.
        Me.Left = MainModule.ofMain.Left + (MainModule.ofMain.Width / 2) - (Me.Width / 2)

        ' File I/O Load Form Settings from File and assign Default Values
        MainModule.LoadDialogSettingsFromFile(Me, True, True, True)

        ' The title bar carries the project ID, for example "P:7-Milestone Properties".
        Me.Text = "P:" & mProject.ID.ToString & "-Milestone Properties"

        ' activity populate comboboxes and display data
        DisplayMileStone()
        LoadToolTips()
    End Sub
    Private Sub LoadToolTips()
        ' The delays are in milliseconds: a tip stays up 7 s, appears after 0.7 s, and reappears
        ' after 0.5 s when moving between controls. ShowAlways lets tips appear even when the form
        ' is not the active window.
        ToolTips.AutoPopDelay = 7000
        ToolTips.InitialDelay = 700
        ToolTips.ReshowDelay = 500
        ToolTips.ShowAlways = True

        ToolTips.SetToolTip(Me.cboMileStoneSymbolStyle _
                                , "Select the Style of Symbol to be used for the MileStone")
        ToolTips.SetToolTip(Me.nudMileStoneHeight _
                                , "The height of the Milestone in inches")
        ToolTips.SetToolTip(Me.nudMileStoneRotation _
                                , "The angle to rotate the MileStone" & ControlChars.CrLf _
                                    & " Positive angles rotate clockwise")

        ToolTips.SetToolTip(Me.cboMileStoneBorderLineStyle _
                        , "Sets the style of the MileStone Border" & ControlChars.CrLf _
                        & " Solid Line / Dash Line / Dotted Line ...")
        ToolTips.SetToolTip(Me.txtMileStoneBorderColor _
                        , "The color of the MileStone Border Line")
        ToolTips.SetToolTip(Me.nudMileStoneBorderLineWidth _
                        , "The width of the MileStone Border Line")

        ToolTips.SetToolTip(Me.txtMileStoneFillColor _
                        , "The color of the filled interior of the MileStone")
        ToolTips.SetToolTip(Me.tbarMileStoneFillTransparency _
                        , "The transparency setting for the fill color" & ControlChars.CrLf _
                        & " 0% transparency is opaque")
        ToolTips.SetToolTip(Me.txtMileStoneCompleteColor _
                , "The fill color of the MileStone when its activity is complete")

        ToolTips.SetToolTip(Me.rbnMileStoneLocationDayStart _
                                , "Draw the MileStone Center at the Beginning of the Day")
        ToolTips.SetToolTip(Me.rbnMileStoneLocationDayCenter _
                                , "Draw the MileStone Center at the Center of the Day")
        ToolTips.SetToolTip(Me.rbnMileStoneLocationDayEnd _
                                , "Draw the MileStone Center at the End of the Day")

        ToolTips.SetToolTip(Me.rbnMilestoneLocationRowBottom _
                        , "Draw the MileStone Center at the Bottom of the Row")
        ToolTips.SetToolTip(Me.rbnMilestoneLocationRowCenter _
                        , "Draw the MileStone Center at the Center of the Row")
        ToolTips.SetToolTip(Me.rbnMilestoneLocationRowTop _
                        , "Draw the MileStone Center at the Top of the Row")

        ToolTips.SetToolTip(Me.nudMileStoneNameMinLength _
                , "The Minimum width for the MileStone Name textbox")

        ToolTips.SetToolTip(Me.btnReset _
                        , "Reset the Selected MileStone's Properties to the Selected Class'" & ControlChars.CrLf _
                        & " Default Milestone Property Settings")

    End Sub

    ''' <summary>
    ''' With no argument it redisplays the current task. With a task it switches the dialog to that
    ''' task first. It reloads all controls from the task and from the working copies, not from the
    ''' task's saved milestone properties.
    ''' </summary>
    Public Sub DisplayMileStone(Optional ByVal pTask As cTask = Nothing)
        ' Edit the Displayed Activity
        If pTask Is Nothing And mDisplayedMileStone Is Nothing Then
            ' Returns with nothing changed when there is neither a new task nor a current one.
            Exit Sub
        End If

        ' Lowered so that filling the calendar, class and band combos does not run their change
        ' handlers.
        bFormLoaded = False
        If pTask IsNot Nothing Then
            mDisplayedMileStone = pTask
        End If

        With mDisplayedMileStone
            ' The calendar and class combos are rebuilt from the project span and project lists
            ' each time, with the task's current entries selected.
            LoadCalendars(.TaskCalendar)
            LoadPropertiesCollection(.Properties)

            txtID.Text = .IDstr
            txtName.Text = .Name
            LoadBandsCombo(mChart.Bands)
            ' Reads tPropertiesMileStone and tPropertiesMileStoneName, so pending edits in the
            ' working copies stay on screen.
            LoadMileStoneProperties()
        End With

        Me.Refresh()
        ' Raised only after every loader has finished, so later user changes are handled again.
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Clears the band list and refills it from pBands, selecting the task's current band.
    ''' </summary>
    Public Sub LoadBandsCombo(ByVal pBands As colBands)
        ' The list is cleared before the Nothing check, so a missing band collection leaves the
        ' combo empty.
        cboBands.Items.Clear()
        If pBands Is Nothing Then
            Exit Sub
        End If

        bFormLoaded = False
        AddBandsToAvtiveBandCombo(pBands)
        ' If the task's band is not among the added items, the ComboBox ends up with no selection.
        cboBands.SelectedItem = (mDisplayedMileStone.Band)
        ' This sets the flag True on return even when DisplayMileStone had lowered it. The steps
        ' that follow run ungated until LoadMileStoneProperties lowers it again.
        bFormLoaded = True
    End Sub
    Private Sub AddBandsToAvtiveBandCombo(ByVal pBands As colBands)
        Dim tBand As cBand
        For Each tBand In pBands.BandList
            cboBands.Items.Add(tBand)
        Next
    End Sub
    Private Sub cboBands_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBands.KeyPress
        ' Marks every key press as handled, so the band can only be chosen from the list and not
        ' typed.
        e.Handled = True
    End Sub
    ''' <summary>
    ''' A band change is applied to the task and chart at once, after a Yes/No confirmation, rather
    ''' than waiting for SaveProperties.
    ''' </summary>
    Private Sub cboBands_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBands.SelectedValueChanged
        If bFormLoaded = False Then
            Exit Sub
        End If

        Dim tDR As DialogResult
        Dim tBand As cBand = cboBands.SelectedItem
        If tBand Is Nothing = False Then
            tDR = MsgBox("Change Activity " & mDisplayedMileStone.Name _
                        & " To Band: " & tBand.ID & ":" & tBand.BandName.Text _
                        , MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
            If tDR = Windows.Forms.DialogResult.Yes Then
                ' The chart's active band is updated before the task is moved into the new band.
                mChart.UpdateActiveBand(tBand, False)
                mDisplayedMileStone.ChangeBand(tBand)
            Else
                ' On No, the previous band is reselected with the gate lowered, so this handler
                ' does not run again and ask a second time.
                bFormLoaded = False
                cboBands.SelectedItem = mDisplayedMileStone.Band
                bFormLoaded = True
            End If
        End If

        Me.Refresh()
        ' The chart is repainted even when no band is selected.
        mChart.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Lists every calendar of the project span and selects the one whose globalID matches
    ''' pDefCalendar, which must not be Nothing.
    ''' </summary>
    Private Sub LoadCalendars(ByVal pDefCalendar As cCalendar)
        Dim tCalendar As cCalendar
        Dim tInt As Integer = 0
        Dim tDefIndex As Integer = -1
        cboCalendars.Items.Clear()
        For Each tCalendar In mProjectSpan.Calendars.CalendarList
            cboCalendars.Items.Add(tCalendar)
            If tCalendar.globalID = pDefCalendar.globalID Then
                ' For example, with three calendars and a match on the second, tDefIndex becomes
                ' 1. There is no early exit, so the last match wins.
                tDefIndex = tInt
            End If
            tInt += 1
        Next
        ' When nothing matched, -1 leaves the combo with no calendar selected.
        cboCalendars.SelectedIndex = tDefIndex
    End Sub
    ''' <summary>
    ''' Lists the project's class properties and selects the entry whose ID equals the task's class
    ''' ID.
    ''' </summary>
    Private Sub LoadPropertiesCollection(ByVal pTaskProperties As cProperties)
        Dim tProperties As cProperties
        cboProperties.Items.Clear()
        Dim tInt As Integer = -1
        Dim tCurrIndex As Integer = 0
        Dim tColProperties As colProperties = mProject.PropertiesCollection
        For Each tProperties In tColProperties.PropertiesList
            cboProperties.Items.Add(tProperties)
            If tProperties.ID = pTaskProperties.ID Then
                tInt = tCurrIndex
            End If
            tCurrIndex += 1
        Next
        ' With no match the combo keeps the empty selection left by Items.Clear. With duplicate
        ' IDs the last match is selected.
        If tInt >= 0 Then
            cboProperties.SelectedIndex = tInt
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim tDR As DialogResult
        ' Answering No discards only the working-copy edits. Band and calendar changes were
        ' already written to the task when they were picked.
        If bNeedToSaveChanges = True Then
            tDR = MsgBox("Save Changes?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
            If tDR = Windows.Forms.DialogResult.Yes Then
                SaveProperties()
            End If
        End If
        mChart.Refresh()
        ' The chart rebuilds the milestone's symbol path when the dialog returns OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the chosen dash style into the cLineStyle held in the combo's Tag, which
    ''' LoadMileStoneDisplayProperties sets to the working copy's BorderStyle.
    ''' </summary>
    Private Sub cboTaskDisplayLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboMileStoneBorderLineStyle.SelectedIndexChanged
        If bFormLoaded = False Then
            Exit Sub
        End If

        Dim tComboBox As ComboBox = sender
        ' Only the first five entries are accepted. For example, picking index 6 resets the
        ' selection to 4, which runs this handler again with index 4.
        If tComboBox.SelectedIndex >= 5 Then
            tComboBox.SelectedIndex = 4
        End If

        If TypeOf (tComboBox.Tag) Is cLineStyle Then
            Dim tLineStyle As cLineStyle = tComboBox.Tag
            tLineStyle.SetLineDashStyle(tComboBox.SelectedIndex)
            bNeedToSaveChanges = True
            Me.Refresh()
        End If

        ' Apply is enabled even when the Tag holds no line style.
        btnApply.Enabled = True
        btnOK.Focus()
        pbxMileStoneBorderLineStyle.Refresh()
    End Sub

    ''' <summary>
    ''' Assigns the picked calendar straight to the task. SaveProperties later assigns the combo's
    ''' selection again.
    ''' </summary>
    Private Sub CalendarChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCalendars.SelectedIndexChanged
        If bFormLoaded = False Then
            Return
        End If
        If TypeOf (sender) Is ComboBox Then
            Dim tComboBox As ComboBox
            tComboBox = CType(sender, ComboBox)
            Dim tSelectedCalendar As cCalendar = tComboBox.SelectedItem
            If tSelectedCalendar Is Nothing = False Then
                If mDisplayedMileStone Is Nothing = False Then
                    mDisplayedMileStone.TaskCalendar = tSelectedCalendar
                    bNeedToSaveChanges = True
                    Me.Refresh()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Typing alone does not set bNeedToSaveChanges; only Enter does, so OK will not prompt for a
    ''' name typed without Enter. Escape reloads the name from the task and redisplays the working
    ''' copies as they stand; the flag keeps its state, since other edits may still be pending.
    ''' </summary>
    Private Sub InfotxtBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        If e.KeyCode = Keys.Enter Then
            bNeedToSaveChanges = True
            e.Handled = True
            btnApply.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            DisplayMileStone(mDisplayedMileStone)
            txtName.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Choosing a class replaces both working copies with clones of that class's defaults, so any
    ''' unapplied edits to them are lost. The task's own Properties is not changed here.
    ''' </summary>
    Private Sub cboProperties_SelectedIndexChanged(ByVal sender As System.Object _
                                                   , ByVal e As System.EventArgs) Handles cboProperties.SelectedIndexChanged
        If bFormLoaded = False Then
            Exit Sub
        End If

        Dim tComboBox As ComboBox = sender
        Dim tProperties As cProperties = tComboBox.SelectedItem
        If tProperties Is Nothing = False Then
            tPropertiesMileStone = tProperties.MileStoneDefault.Clone
            tPropertiesMileStoneName = tProperties.MileStoneNameDefault.Clone
            If mDisplayedMileStone Is Nothing = False Then
                With mDisplayedMileStone
                    ' The gate is up here, so LoadCalendars selecting the class calendar runs
                    ' CalendarChange. That assigns the class calendar to the task and sets
                    ' bNeedToSaveChanges. TaskSpanChange marks that the task's span must be worked
                    ' out again.
                    If .TaskCalendar.globalID <> tProperties.ClassCalendar.globalID Then
                        LoadCalendars(tProperties.ClassCalendar)
                        .TaskSpanChange = True
                    End If
                    ' Called without an argument, it refreshes every control for the same task
                    ' from the new working copies.
                    DisplayMileStone()
                End With
            End If

        End If
    End Sub

    ''' <summary>
    ''' Fills the symbol controls from tPropertiesMileStone with the gate lowered.
    ''' NumericUpDown.Value throws when a stored value falls outside the control's Minimum and
    ''' Maximum.
    ''' </summary>
    Private Sub LoadMileStoneProperties()
        bFormLoaded = False

        With tPropertiesMileStone
            nudMileStoneRotation.Value = .RotatedDegrees
            nudMileStoneHeight.Value = .HeightInches

        End With

        LoadMileStoneSymbolLocation()
        LoadMileStoneSymbolType()
        LoadMileStoneDisplayProperties()
        btnOK.Focus()

        bFormLoaded = True
    End Sub

    Private Sub LoadMileStoneSymbolType()
        ' A symbol number beyond the list is ignored and the previous selection is kept. For
        ' example, with three symbols a stored value of 5 leaves the combo as it was.
        If tPropertiesMileStone.MileStoneSymbol < cboMileStoneSymbolStyle.Items.Count Then
            cboMileStoneSymbolStyle.SelectedIndex = tPropertiesMileStone.MileStoneSymbol
        End If
    End Sub

    ''' <summary>
    ''' Shows the working border's color, width in inches and dash style.
    ''' LoadMileStoneDisplayProperties calls it last.
    ''' </summary>
    Private Sub LoadMileStoneBorderDisplayStyle()
        Dim tLineStyle As cLineStyle = tPropertiesMileStone.BorderStyle
        txtMileStoneBorderColor.BackColor = tLineStyle.LineColorRGB()
        nudMileStoneBorderLineWidth.Value = tLineStyle.LineWidthInches

        ' A dash style past the end of the list is skipped, keeping the previous selection.
        If tLineStyle.LineDashStyle < cboMileStoneBorderLineStyle.Items.Count Then
            cboMileStoneBorderLineStyle.SelectedIndex = tLineStyle.LineDashStyle
        End If
        tLineStyle = Nothing
    End Sub

    Private Sub LoadMileStoneSymbolLocation()
        ' Set Tags for the various Day Location Radio Buttons
        rbnMileStoneLocationDayStart.Tag = eMileStoneDayLocation.DayStart
        rbnMileStoneLocationDayCenter.Tag = eMileStoneDayLocation.DayCenter
        rbnMileStoneLocationDayEnd.Tag = eMileStoneDayLocation.DayEnd

        rbnMilestoneLocationRowBottom.Tag = eMileStoneRowLocation.RowBottom
        rbnMilestoneLocationRowCenter.Tag = eMileStoneRowLocation.RowCenter
        rbnMilestoneLocationRowTop.Tag = eMileStoneRowLocation.RowTop

        ' Set the checks according to the Location of Milestones in the Task Properties
        Select Case tPropertiesMileStone.DayLocation
            Case eMileStoneDayLocation.DayStart
                rbnMileStoneLocationDayStart.Checked = True
                rbnMileStoneLocationDayCenter.Checked = False
                rbnMileStoneLocationDayEnd.Checked = False
            Case eMileStoneDayLocation.DayCenter
                rbnMileStoneLocationDayStart.Checked = False
                rbnMileStoneLocationDayCenter.Checked = True
                rbnMileStoneLocationDayEnd.Checked = False
            Case eMileStoneDayLocation.DayEnd
                rbnMileStoneLocationDayStart.Checked = False
                rbnMileStoneLocationDayCenter.Checked = False
                rbnMileStoneLocationDayEnd.Checked = True
        End Select

        Select Case tPropertiesMileStone.RowLocation
            Case eMileStoneRowLocation.RowBottom
                rbnMilestoneLocationRowBottom.Checked = True
                rbnMilestoneLocationRowCenter.Checked = False
                rbnMilestoneLocationRowTop.Checked = False
            Case eMileStoneRowLocation.RowCenter
                rbnMilestoneLocationRowBottom.Checked = False
                rbnMilestoneLocationRowCenter.Checked = True
                rbnMilestoneLocationRowTop.Checked = False
            Case eMileStoneRowLocation.RowTop
                rbnMilestoneLocationRowBottom.Checked = False
                rbnMilestoneLocationRowCenter.Checked = False
                rbnMilestoneLocationRowTop.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Fills the border, fill and name controls and points each control's Tag at the object it
    ''' edits. txtColor_Click, the dash handler and the name picture box handlers use these Tags.
    ''' </summary>
    Private Sub LoadMileStoneDisplayProperties()
        ' Manage Display of Properties of Milestone
        Dim tLineStyle As cLineStyle = tPropertiesMileStone.BorderStyle
        txtMileStoneBorderColor.BackColor = tLineStyle.LineColorRGB
        nudMileStoneBorderLineWidth.Value = tLineStyle.LineWidthInches()
        ' The border color box, width box, dash combo and preview box all share the same working
        ' BorderStyle object.
        txtMileStoneBorderColor.Tag = tPropertiesMileStone.BorderStyle
        nudMileStoneBorderLineWidth.Tag = tPropertiesMileStone.BorderStyle
        cboMileStoneBorderLineStyle.Tag = tPropertiesMileStone.BorderStyle
        pbxMileStoneBorderLineStyle.Tag = tPropertiesMileStone.BorderStyle

        If tLineStyle.LineDashStyle < cboMileStoneBorderLineStyle.Items.Count Then
            cboMileStoneBorderLineStyle.SelectedIndex = tLineStyle.LineDashStyle
        End If

        tLineStyle = Nothing

        Dim tNamePropertiesNote As cPropertiesTextBox = tPropertiesMileStoneName
        ' pbxName_Paint and pbxName_Click act only when this Tag is a cPropertiesTextBox.
        pbxMileStoneName.Tag = tPropertiesMileStoneName
        nudMileStoneNameMinLength.Value = tNamePropertiesNote.TextMinWidthInches
        nudMileStoneNameMinLength.Tag = tPropertiesMileStoneName

        chkMileStoneNameAllCaps.Checked = tNamePropertiesNote.AllCaps

        ' The name border color has no case in txtColor_Click's Select. Its color reaches the name
        ' border only through this Tag.
        txtMileStoneNameBorderColor.Tag = tNamePropertiesNote.BorderLineStyle
        nudMileStoneNameBorderWidth.Value = tNamePropertiesNote.BorderLineStyle.LineWidthInches

        nudMileStoneNameBorderWidth.Tag = tNamePropertiesNote.BorderLineStyle
        txtMileStoneNameColor.BackColor = tNamePropertiesNote.ForeColor
        txtMileStoneNameBackColor.BackColor = tNamePropertiesNote.BackColorRGB

        ' TrackBar.Value throws if the stored transparency lies outside the bar's Minimum and
        ' Maximum.
        tbarMileStoneNameBackTransparency.Value = tNamePropertiesNote.BackColorTransparency
        tNamePropertiesNote = Nothing

        With tPropertiesMileStone
            txtMileStoneFillColor.BackColor = .FillColorRGB
            txtMileStoneCompleteColor.BackColor = .CompleteColor
            tbarMileStoneFillTransparency.Value = .FillColorTransparency
        End With

        LoadMileStoneBorderDisplayStyle()
    End Sub
    ''' <summary>
    ''' Me.Refresh repaints pbxMileStoneName, so the preview switches to upper case at once.
    ''' </summary>
    Private Sub chkMileStoneNameAllCaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMileStoneNameAllCaps.Click
        If bFormLoaded = False Then
            Return
        End If

        Dim tCheckBox As CheckBox = sender
        tPropertiesMileStoneName.AllCaps = tCheckBox.Checked
        bNeedToSaveChanges = True
        Me.Refresh()
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub



    ''' <summary>
    ''' The base symbol path is rebuilt at the new height, then the rotated path is derived from it,
    ''' then the preview is repainted.
    ''' </summary>
    Private Sub nudHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMileStoneHeight.ValueChanged
        If bFormLoaded = True Then
            tPropertiesMileStone.HeightInches = nudMileStoneHeight.Value
            tPropertiesMileStone.MileStoneBorderPath = tPropertiesMileStone.InitSymbol(CSng(nudMileStoneHeight.Value))
            tPropertiesMileStone.MileStoneBorderPathRotated = tPropertiesMileStone.RotateSymbol(100)
            pbxMileStoneBorderLineStyle.Refresh()
            bNeedToSaveChanges = True
            btnApply.Enabled = True
            btnOK.Focus()
        End If
    End Sub

    Private Sub nudRotation_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMileStoneRotation.ValueChanged
        If bFormLoaded = False Then
            Exit Sub
        End If

        ' Only the rotated path is rebuilt here. The base path does not depend on the angle.
        tPropertiesMileStone.RotatedDegrees = nudMileStoneRotation.Value
        tPropertiesMileStone.MileStoneBorderPathRotated = tPropertiesMileStone.RotateSymbol(100)
        pbxMileStoneBorderLineStyle.Refresh()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' The combo's index is stored as the symbol number, so the list order must match the symbol
    ''' numbering.
    ''' </summary>
    Private Sub cboSymbolStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMileStoneSymbolStyle.SelectedIndexChanged
        If bFormLoaded = False Then
            Exit Sub
        End If

        ' Need to Init The Symbol and Rotate it
        tPropertiesMileStone.MileStoneSymbol = cboMileStoneSymbolStyle.SelectedIndex
        tPropertiesMileStone.MileStoneBorderPath = tPropertiesMileStone.InitSymbol(tPropertiesMileStone.MileStoneSymbol)
        tPropertiesMileStone.MileStoneBorderPathRotated = tPropertiesMileStone.RotateSymbol(100)
        pbxMileStoneBorderLineStyle.Refresh()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub rbnDayLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnMileStoneLocationDayStart.Click, rbnMileStoneLocationDayCenter.Click, rbnMileStoneLocationDayEnd.Click
        If bFormLoaded = False Then
            Exit Sub
        End If

        If bFormLoaded = False Then
            Exit Sub
        End If

        Dim tRadioButton As RadioButton = sender
        ' The Tag holds the eMileStoneDayLocation value set in LoadMileStoneSymbolLocation.
        ' Unchecking the other buttons is left to the radio group.
        tPropertiesMileStone.DayLocation = tRadioButton.Tag
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub rbnRowLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnMilestoneLocationRowTop.Click, rbnMilestoneLocationRowBottom.Click, rbnMilestoneLocationRowCenter.Click
        If bFormLoaded = False Then
            Exit Sub
        End If

        If bFormLoaded = False Then
            Exit Sub
        End If

        Dim tRadioButton As RadioButton = sender
        ' The Tag holds the eMileStoneRowLocation value set in LoadMileStoneSymbolLocation.
        tPropertiesMileStone.RowLocation = tRadioButton.Tag
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' Scroll is raised only when the user moves the slider, not when
    ''' LoadMileStoneDisplayProperties assigns Value.
    ''' </summary>
    Private Sub tbarBackgroundTransparency_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbarMileStoneFillTransparency.Scroll
        If bFormLoaded = False Then
            Exit Sub
        End If

        tPropertiesMileStone.FillColorTransparency = tbarMileStoneFillTransparency.Value
        pbxMileStoneBorderLineStyle.Refresh()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub pbxMileStone_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxMileStoneBorderLineStyle.Paint
        DrawMileStone(e.Graphics)
    End Sub
    ''' <summary>
    ''' Paints the preview from the working copy's rotated path. The border pen is taken from the
    ''' same BorderStyle that the controls edit through their Tags.
    ''' </summary>
    Private Sub DrawMileStone(ByVal pG As Graphics)
        ' An empty path means no symbol has been built, so nothing is drawn.
        If tPropertiesMileStone.MileStoneBorderPath.Length = 0 Then
            Exit Sub
        End If

        Dim tRect As New Rectangle(24, 12, mProperties.TaskSelectionHeightPixels, mProperties.TaskSelectionHeightPixels)

        ' Draw MileStone Here
        With tPropertiesMileStone
            ' Called with a 50 by 50 size before the offset path is read, so the symbol is placed
            ' for this preview box.
            .MileStoneCenter(New Size(50, 50))
            ' The fill is drawn before the outline, so the border stays visible on top of it.
            pG.FillPolygon(.BrushFill, .MileStoneBorderPathRotatedOffset)
            pG.DrawPolygon(.BorderStyle.LinePen, .MileStoneBorderPathRotatedOffset)

            Dim tTextLocationRect As Rectangle = New Rectangle(tRect.Right, tRect.Y, tRect.Width * 4, .HeightInches * sPixelsYPerInch)

        End With

    End Sub

    Private Sub chkMileStoneNameShowBorder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMileStoneNameShowBorder.Click
        If bFormLoaded = False Then
            Exit Sub
        End If
        Dim tCheckBox As CheckBox = sender
        ' The border is drawn by pbxName_Paint only while DisplayBorderLine is True.
        tPropertiesMileStoneName.DisplayBorderLine = tCheckBox.Checked
        bNeedToSaveChanges = True
        Me.Refresh()
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub tbarMileStoneNameBackTransparency_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles tbarMileStoneNameBackTransparency.Scroll
        If bFormLoaded = False Then
            Exit Sub
        End If

        tPropertiesMileStoneName.BackColorTransparency = tbarMileStoneNameBackTransparency.Value
        Me.Refresh()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub nudMileStoneNameBorderWidth_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudMileStoneNameBorderWidth.ValueChanged
        If bFormLoaded = False Then
            Exit Sub
        End If

        ' The width is passed together with the horizontal pixels per inch. Me.Refresh then
        ' repaints the name preview with the new pen.
        tPropertiesMileStoneName.BorderLineStyle.SetLineWidthInches(nudMileStoneNameBorderWidth.Value, sPixelsXPerInch)
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Paints a sample of the name style: background, optional border, then the font's own name as
    ''' sample text.
    ''' </summary>
    Private Sub pbxName_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxMileStoneName.Paint
        Dim tPictureBox As PictureBox = sender
        Dim tPropertiesTextBox As cPropertiesTextBox
        If TypeOf (tPictureBox.Tag) Is cPropertiesTextBox Then
            tPropertiesTextBox = tPictureBox.Tag
            Dim tG As Graphics = e.Graphics
            ' Inset 4 pixels on every side. For example, a 120 by 40 box gives a rectangle at (4,
            ' 4) sized 112 by 32.
            Dim tRect As New Rectangle(4, 4, tPictureBox.Width - 8, tPictureBox.Height - 8)

            tG.FillRectangle(tPropertiesTextBox.TextBoxBrush, tRect)
            If tPropertiesTextBox.DisplayBorderLine = True Then
                tG.DrawRectangle(tPropertiesTextBox.BorderLineStyle.LinePen, tRect)
            End If

            Dim tText As String
            If tPropertiesTextBox.AllCaps = True Then
                ' When AllCaps is set the sample is upper-cased, matching how the option is shown
                ' on the chart.
                tText = tPropertiesTextBox.TextFont.Name.ToUpper
            Else
                tText = tPropertiesTextBox.TextFont.Name
            End If

            tG.DrawString(tText, tPropertiesTextBox.TextFont, tPropertiesTextBox.TextBrush, tRect, tPropertiesTextBox.TextFormat)
            tG = Nothing
        End If
    End Sub

    Private Sub pbxName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxMileStoneName.Click
        If bFormLoaded = False Then
            Exit Sub
        End If

        Dim tPictureBox As PictureBox = sender
        If TypeOf (tPictureBox.Tag) Is cPropertiesTextBox Then

        Else
            Exit Sub
        End If

        ' The Tag is cast a second time rather than held in a variable, but both casts refer to
        ' the same working name style.
        Dim tFont As Font = CType(tPictureBox.Tag, cPropertiesTextBox).TextFont
        Dim tNewFont As Font = tFont.Clone

        ' Set Font Dialog to Default Values
        Dim tFD As New FontDialog
        ' The dialog opens on a clone of the current font, so cancelling leaves the stored font
        ' untouched.
        tFD.Font = tNewFont
        Dim tDR As DialogResult = tFD.ShowDialog
        If tDR = Windows.Forms.DialogResult.OK Then
            'replace old font with new font
            CType(tPictureBox.Tag, cPropertiesTextBox).TextFont = tFD.Font
            bNeedToSaveChanges = True
            btnApply.Enabled = True
        End If
        btnOK.Focus()
        tPictureBox.Refresh()
    End Sub
    ''' <summary>
    ''' Writes the dialog's state to the task: name, band and calendar from the controls, then the
    ''' milestone and name styles in one of two ways chosen by chkApplyToClassSettings.
    ''' </summary>
    Private Sub SaveProperties()
        Me.Cursor = Cursors.WaitCursor

        With mDisplayedMileStone
            .Name = txtName.Text
            .Band = cboBands.SelectedItem
            .TaskCalendar = cboCalendars.SelectedItem

            ' Border color and fill are written to the task's existing PropertiesMileStone object
            ' before either branch replaces the task's reference.
            .PropertiesMileStone.BorderStyle.LineColor = tPropertiesMileStone.BorderStyle.LineColor
            .PropertiesMileStone.FillColor = tPropertiesMileStone.FillColor

            ' Unchecked: the working copies themselves become the task's settings, named "Custom".
            ' Until the dialog reloads them, later edits here change the task's objects directly.
            If chkApplyToClassSettings.Checked = False Then
                tPropertiesMileStone.ClassName = "Custom"
                .PropertiesMileStone = tPropertiesMileStone
                ' Pens and brushes are rebuilt from the updated settings before the chart next
                ' draws with them.
                tPropertiesMileStone.UpdatePensAndBrushes()
                .TaskName.PropertiesNote = tPropertiesMileStoneName
            Else
                ' Checked: the class defaults take the working values, the task points at those
                ' defaults, and every task of the class is given the same settings.
                .Properties.MileStoneDefault.SetPropertiesEqual(tPropertiesMileStone)
                .Properties.MileStoneNameDefault.SetPropertiesEqual(tPropertiesMileStoneName)
                .PropertiesMileStone = .Properties.MileStoneDefault
                .TaskName.PropertiesNote = .Properties.MileStoneNameDefault
                mProject.Tasks.SetMilestonePropertiesForClass(.Properties.globalID, .Properties.MileStoneDefault)
                mProject.Tasks.SetMilestoneNamePropertiesToClassDefault(.Properties)
            End If
        End With

        If mChart.mSelectedTasks Is Nothing = False Then
            ' When more than one task is selected in the chart, all of them receive the same name
            ' label style.
            If mChart.mSelectedTasks.Count > 1 Then
                mChart.mSelectedTasks.UpdateMilestoneNameProperties(tPropertiesMileStoneName)
            End If
        End If

        Me.Cursor = Cursors.Default
        ' Clearing the flag and disabling Apply mark the dialog as having nothing left to save.
        bNeedToSaveChanges = False
        btnApply.Enabled = False
    End Sub

    ''' <summary>
    ''' Makes the class picked in cboProperties the task's class straight away. It then reclones
    ''' both working copies from that class's defaults and reloads the symbol controls.
    ''' </summary>
    Private Sub ResetProperties()
        With mDisplayedMileStone
            .Properties = cboProperties.SelectedItem
            tPropertiesMileStone = .Properties.MileStoneDefault.Clone
            tPropertiesMileStoneName = .Properties.MileStoneNameDefault.Clone
        End With
        LoadMileStoneProperties()
        bNeedToSaveChanges = True
    End Sub

    ''' <summary>
    ''' Saves without closing, then repaints the chart so the change can be seen while the dialog
    ''' stays open.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveProperties()
        mChart.pbxChartRefresh()
    End Sub

    Private Sub txtColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtMileStoneCompleteColor.Click, txtMileStoneNameBorderColor.Click, txtMileStoneNameColor.Click, txtMileStoneNameBackColor.Click, txtMileStoneFillColor.Click, txtMileStoneBorderColor.Click
        'TextBox Click Events are used by many widgets across all forms that use the textbox to display and select colors
        'Textboxes for displaying selected colors have Text=Empty
        'Textbox backcolor = selected color to display.

        If bFormLoaded = False Then
            Exit Sub
        End If

        ' The color dialog opens on the box's current color and the project's custom colors. On OK
        ' the new color goes to the box, to any cLineStyle in its Tag, and to the working copy
        ' field chosen by the box's name.
        Dim tTextBox As TextBox = sender
        Dim tLineStyle As cLineStyle

        Dim tCDialog As New ColorDialog()
        tCDialog.Color = tTextBox.BackColor
        If mProject.Properties.CustomColors Is Nothing = False Then
            If mProject.Properties.CustomColors.Length > 0 Then
                tCDialog.CustomColors = mProject.Properties.CustomColors
            End If
        End If
        Dim tDr As DialogResult = tCDialog.ShowDialog()
        If tDr = Windows.Forms.DialogResult.OK Then
            tTextBox.BackColor = tCDialog.Color
            If TypeOf (tTextBox.Tag) Is cLineStyle Then
                tLineStyle = tTextBox.Tag
                tLineStyle.LineColor = tTextBox.BackColor
            End If

            ' The dialog's custom colors are stored back on the project, so they are offered again
            ' the next time any color box is clicked.
            If tCDialog.CustomColors.Length > 0 Then
                mProject.Properties.CustomColors = tCDialog.CustomColors
            End If

            ' Both border color boxes are handled only through their cLineStyle Tags above, so
            ' neither has a case here.
            Select Case tTextBox.Name
                Case "txtMileStoneNameColor"
                    tPropertiesMileStoneName.ForeColor = tTextBox.BackColor
                Case "txtMileStoneNameBackColor"
                    tPropertiesMileStoneName.BackColor = tTextBox.BackColor
                Case "txtMileStoneFillColor"
                    tPropertiesMileStone.FillColor = tTextBox.BackColor
                Case "txtMileStoneCompleteColor"
                    tPropertiesMileStone.CompleteColor = tTextBox.BackColor
            End Select

            bNeedToSaveChanges = True
            btnApply.Enabled = True
        End If

        btnOK.Focus()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Reverts both working copies to the defaults of the class selected in cboProperties. The
    ''' change is marked for saving, so the task's stored settings change only when saved.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ResetProperties()
        btnApply.Enabled = True
        btnOK.Focus()
        bNeedToSaveChanges = True
        Me.Refresh()
    End Sub

    Private Sub nudMileStoneNameMinLength_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudMileStoneNameMinLength.ValueChanged
        If bFormLoaded = False Then
            Exit Sub
        End If

        ' Only the working copy is updated. No repaint is needed because neither preview draws the
        ' minimum width.
        tPropertiesMileStoneName.TextMinWidthInches = nudMileStoneNameMinLength.Value
        btnApply.Enabled = True
        btnOK.Focus()
        bNeedToSaveChanges = True
    End Sub

    Private Sub nudMileStoneBorderLineWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMileStoneBorderLineWidth.ValueChanged
        If bFormLoaded = False Then
            Exit Sub
        End If

        ' Me.Refresh repaints the symbol preview, whose border pen is taken from this BorderStyle.
        tPropertiesMileStone.BorderStyle.SetLineWidthInches(nudMileStoneBorderLineWidth.Value, sPixelsXPerInch)
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Toggling only marks the form as changed. The checkbox is read by SaveProperties to choose
    ''' between task-only and class-wide saving.
    ''' </summary>
    Private Sub chkApplyToClassSettings_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApplyToClassSettings.CheckedChanged
        If bFormLoaded = False Then
            Exit Sub
        End If
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
        Me.Refresh()
    End Sub
End Class
