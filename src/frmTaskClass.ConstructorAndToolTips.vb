' Constructs a dialog for editing how activities (duration lines or rectangles), their names,
' milestone symbols and milestone names are drawn, and describes its controls with hover hints.
' The constructor stores the project and property set it is given, builds the designer controls,
' resets the state flags, fills the working copies and controls, and then opens the form with
' nothing marked as pending. LoadToolTips sets up one shared ToolTip and attaches a hint to each
' editing control and to the Apply, Cancel, New and OK buttons.
Imports Microsoft.VisualBasic.PowerPacks
Partial Public Class frmTaskClass
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first because it creates every control that the rest of this
    ''' constructor and LoadToolTips refer to; touching btnApply or the tooltip targets before it
    ''' would fail on controls that do not exist yet.
    ''' </summary>
    Sub New(ByVal pProject As cDalreliaProject, ByVal pProperties As cProperties)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        mProject = pProject
        ' Both references are stored before InitializeTempVariables and LoadProperties are called,
        ' so those routines can already use the project and property set passed in.
        mProperties = pProperties

        ' Cleared before the two load calls, so any code that checks this flag while they run sees
        ' the form as not yet loaded.
        bFormLoaded = False

        ' Working variables are initialised before LoadProperties, so that loading writes into
        ' prepared values rather than leftovers.
        InitializeTempVariables()
        LoadProperties()

        ' Apply is disabled and bNeedToSaveChanges is cleared only after loading, so anything that
        ' set them while controls were being filled is overwritten. The dialog therefore opens
        ' with no changes pending until the user edits something.
        btnApply.Enabled = False
        btnOK.Focus()
        bNeedToSaveChanges = False

    End Sub

    ''' <summary>
    ''' A single ToolTip component serves every control. Because it is a field initializer, it
    ''' exists before the constructor body runs.
    ''' </summary>
    Private ChkBoxTip As New ToolTip

#Region "Tool Tips"
    ''' <summary>
    ''' Applies the shared delays and then attaches one hint per control. Calling SetToolTip again
    ''' on the same control replaces its earlier text, so running this routine twice does not add
    ''' duplicate hints.
    ''' </summary>
    Private Sub LoadToolTips()
        ' All delays are in milliseconds. A hint stays up for 10000 ms (10 s), appears after
        ' hovering for 600 ms, and reappears 500 ms after the pointer moves to another control.
        ChkBoxTip.AutoPopDelay = 10000
        ChkBoxTip.InitialDelay = 600
        ChkBoxTip.ReshowDelay = 500
        ' Shows hints even when this form is not the active window.
        ChkBoxTip.ShowAlways = True


        ' Hints for the activity drawing-style radio buttons; the lines after them cover colours,
        ' line style, width and rectangle height.
        ChkBoxTip.SetToolTip(rbnTaskStyleLineRound, "Display the Activity duration as a line with round ends")
        ChkBoxTip.SetToolTip(rbnTaskStyleLineSqRnd, "Display the Activity duration as a line with a square start and a round end")
        ChkBoxTip.SetToolTip(rbnTaskStyleLineSquare, "Display the Activity duration as a line with square ends")
        ChkBoxTip.SetToolTip(rbnTaskStyleRectangle, "Display the Activity duration as a rectangle with a border and a fill color")
        ChkBoxTip.SetToolTip(txtTaskLineColor, "The color of the Activity duration line (or border color in case of a rectangle style)")
        ChkBoxTip.SetToolTip(txtNormalTaskColor, "The color of the filled regions for incomplete Activity durations")
        ChkBoxTip.SetToolTip(txtTaskCompleteColor, "The color of the filled regions for completed Activity durations")
        ChkBoxTip.SetToolTip(cboTaskLineStyle, "The line type for Activity duration (Solid, Dash, Dot, ...)")
        ChkBoxTip.SetToolTip(nudTaskLineWidth, "The width of the Activity duration line")
        ChkBoxTip.SetToolTip(nudTaskRectangleHeight, "The height of Rectangle shaped activities")
        ' Progress-bar settings are described separately from the duration line, with their own
        ' colour, style, width and vertical offset.
        ChkBoxTip.SetToolTip(txtTaskProgressLineColor, "The color of the Activity progress bar line")
        ChkBoxTip.SetToolTip(cboTaskProgressLineStyle, "The line type for Activity progress (Solid, Dash, Dot, ...)")
        ChkBoxTip.SetToolTip(nudTaskProgressLineWidth, "The width of the Activity progress bar")
        ChkBoxTip.SetToolTip(nudTaskProgressLineOffset, "The vertical offset location of the Activity progress bar relative to the Activity centerline")
        ' The vbCrLf splits the hint onto two lines; the leading space indents the second line
        ' slightly.
        ChkBoxTip.SetToolTip(rbnTaskNameAutoSize, "Resize the text border to fit the name within the activity" & vbCrLf & " duration or the minimum name length setting")
        ChkBoxTip.SetToolTip(rbnTaskNameAutoScale, "Rescale the text border to span the same days and rows " & vbCrLf & " whenever the days per inch or rows per inch settings are changed")
        ChkBoxTip.SetToolTip(rbnTaskNameFixed, "Fixed text border size, does not re-scale or autosize")
        ChkBoxTip.SetToolTip(chkTaskNameShowBorder, "Display a border around the Activity name")
        ChkBoxTip.SetToolTip(chkTaskNameAllCaps, "Display the Activity name in all capital letters")
        ChkBoxTip.SetToolTip(nudTaskNameXOffsetInches, "X-Offset for the Activity name from the duration start")
        ChkBoxTip.SetToolTip(nudTaskNameYOffsetInches, "Y-Offset for the Activity name from the duration start")
        ChkBoxTip.SetToolTip(nudTaskNameMinLength, "The minimum width for the Activity name textbox when autosizing or scaling")
        ChkBoxTip.SetToolTip(tbarTaskNameBackTransparency, "The transparency setting for the Activity name background fill color")
        ' The font preview picture box and the colour text boxes say "click to change", because
        ' their values are edited by clicking rather than typing.
        ChkBoxTip.SetToolTip(pbxTaskName, "Activity Name font, click to change")
        ChkBoxTip.SetToolTip(txtTaskNameFontColor, "Activity Name text color, click to change")
        ChkBoxTip.SetToolTip(txtTaskNameBackColor, "Activity Name text box background fill color, click to change")
        ChkBoxTip.SetToolTip(txtTaskNameBorderColor, "Activity Name Text box border color when enabled, click to change")
        ChkBoxTip.SetToolTip(cboTaskNameBorderStyle, "The line type for Activity name textbox border (Solid, Dash, Dot, ...)")
        ChkBoxTip.SetToolTip(nudTaskNameBorderWidth, "The width of the Activity name textbox border line")
        ' Milestone hints follow the same grouping as the activity ones: symbol shape and size,
        ' fill and border, placement within the day and row, then the name text box.
        ChkBoxTip.SetToolTip(cboMileStoneSymbolStyle, "The MileStone Symbol Style (Triangle, Square, Diamond, or Arrow)")
        ChkBoxTip.SetToolTip(nudMileStoneHeight, "The height of the MileStone symbol")
        ChkBoxTip.SetToolTip(nudMileStoneRotation, "The rotation angle of the MileStone Symbol in degrees")
        ChkBoxTip.SetToolTip(txtMileStoneFillColor, "The color of the filled regions for the MileStone Symbol")
        ChkBoxTip.SetToolTip(txtMileStoneCompleteColor, "The color of the filled regions for a completed MileStone")
        ChkBoxTip.SetToolTip(tbarMileStoneFillTransparency, "The transparency setting for the MileStone symbol background fill color")
        ChkBoxTip.SetToolTip(txtMileStoneBorderColor, "The MileStone symbol border color, click to change")
        ChkBoxTip.SetToolTip(cboMileStoneBorderLineStyle, "The line type for MileStone symbol border (Solid, Dash, Dot, ...)")
        ChkBoxTip.SetToolTip(nudMileStoneBorderLineWidth, "The width of the MileStone symbol border line")
        ' The day and row placement radio buttons each anchor the symbol's centre, to the start,
        ' centre or end of the day and to the top, centre or bottom of the row.
        ChkBoxTip.SetToolTip(rbnMileStoneLocationDayStart, "Draw the MileStone symbol centered on the start of day")
        ChkBoxTip.SetToolTip(rbnMileStoneLocationDayCenter, "Draw the MileStone symbol centered at the center of the day")
        ChkBoxTip.SetToolTip(rbnMileStoneLocationDayEnd, "Draw the MileStone symbol centered on the end of day")
        ChkBoxTip.SetToolTip(rbnMilestoneLocationRowBottom, "Draw the MileStone symbol centered on the bottom of the row")
        ChkBoxTip.SetToolTip(rbnMilestoneLocationRowCenter, "Draw the MileStone symbol centered at the center of the row")
        ChkBoxTip.SetToolTip(rbnMilestoneLocationRowTop, "Draw the MileStone symbol centered on the top of the row")
        ' Reuses the activity auto-scale wording. The milestone name has only auto-scale and fixed
        ' options here, with no auto-size hint.
        ChkBoxTip.SetToolTip(rbnMileStoneNameAutoScale, "Rescale the text border to span the same days and rows " & vbCrLf & " whenever the days per inch or rows per inch settings are changed")
        ChkBoxTip.SetToolTip(rbnMileStoneNameFixed, "Fixed text border size, does not re-scale or autosize")
        ChkBoxTip.SetToolTip(chkMileStoneNameShowBorder, "Display a border around the MileStone name")
        ChkBoxTip.SetToolTip(chkMileStoneNameAllCaps, "Display the MileStone name in all capital letters")
        ChkBoxTip.SetToolTip(nudMileStoneNameXOffsetInches, "X-Offset for the MileStone name from the symbol origin")
        ChkBoxTip.SetToolTip(nudMileStoneNameYOffsetInches, "Y-Offset for the MilesStone name from the symbol origin")
        ChkBoxTip.SetToolTip(nudMileStoneNameMinLength, "The minimum width for the MileStone name textbox when autosizing or scaling")
        ChkBoxTip.SetToolTip(tbarMileStoneNameBackTransparency, "The transparency setting for the MileStone name background fill color")
        ChkBoxTip.SetToolTip(pbxMileStoneName, "MileStone Name font, click to change")
        ChkBoxTip.SetToolTip(txtMileStoneNameColor, "MileStone Name text color, click to change")
        ChkBoxTip.SetToolTip(txtMileStoneNameBackColor, "MileStone Name text box background fill color, click to change")
        ChkBoxTip.SetToolTip(txtMileStoneNameBorderColor, "MileStone Text box border color when enabled, click to change")
        ChkBoxTip.SetToolTip(cboMileStoneNameBorderStyle, "The line type for MileStone name textbox border (Solid, Dash, Dot, ...)")
        ChkBoxTip.SetToolTip(nudMileStoneNameBorderWidth, "The width of the MileStone name textbox border line")

        ' The dialog buttons: Apply and OK both commit changes to the selected property class, OK
        ' also closes the window, Cancel discards the changes, and New starts a new class from the
        ' one currently selected.
        ChkBoxTip.SetToolTip(btnApply, "Apply the changes made to the selected property class")
        ChkBoxTip.SetToolTip(btnCancel, "Abort the changes made and close the window")
        ChkBoxTip.SetToolTip(btnNew, "Create a new property class based on the current property class selected")
        ChkBoxTip.SetToolTip(btnOK, "Apply the changes made to the selected property class and close the window")
    End Sub
#End Region

End Class
