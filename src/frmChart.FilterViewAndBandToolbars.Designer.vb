Partial Class frmChart
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChart))
        Me.tsbOnTaskMoveKeepDuration.ToolTipText = "When an Activity is Moved, Keep Work Duration Constant by Changing Activity Finish"& _ 
" Date to Account for Non-Workdays"
        '
        'tsTaskFilters
        '
        Me.tsTaskFilters.AllowItemReorder = True
        Me.tsTaskFilters.Dock = System.Windows.Forms.DockStyle.None
        Me.tsTaskFilters.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbTasksWithNoPreds, Me.tsbTasksWithNoSuccs, Me.tsbTasksModifiedDisplay, Me.tsbTaskShadowDisplay, Me.ToolStripSeparator15, Me.tsbTaskFilterByClass, Me.tsbTaskResourceNamesDisplay, Me.tsbTaskDisplaySearchCodes, Me.tsbTaskDisplayAccountingCost})
        Me.tsTaskFilters.Location = New System.Drawing.Point(3, 0)
        Me.tsTaskFilters.Name = "tsTaskFilters"
        Me.tsTaskFilters.Size = New System.Drawing.Size(202, 25)
        Me.tsTaskFilters.TabIndex = 59
        '
        'tsbTasksWithNoPreds
        '
        Me.tsbTasksWithNoPreds.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTasksWithNoPreds.Image = CType(resources.GetObject("tsbTasksWithNoPreds.Image"), System.Drawing.Image)
        Me.tsbTasksWithNoPreds.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTasksWithNoPreds.Name = "tsbTasksWithNoPreds"
        Me.tsbTasksWithNoPreds.Size = New System.Drawing.Size(23, 22)
        Me.tsbTasksWithNoPreds.Text = "ToolStripButton1"
        Me.tsbTasksWithNoPreds.ToolTipText = "Highlight Activities with No Predecessors"
        '
        'tsbTasksWithNoSuccs
        '
        Me.tsbTasksWithNoSuccs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTasksWithNoSuccs.Image = CType(resources.GetObject("tsbTasksWithNoSuccs.Image"), System.Drawing.Image)
        Me.tsbTasksWithNoSuccs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTasksWithNoSuccs.Name = "tsbTasksWithNoSuccs"
        Me.tsbTasksWithNoSuccs.Size = New System.Drawing.Size(23, 22)
        Me.tsbTasksWithNoSuccs.Text = "ToolStripButton1"
        Me.tsbTasksWithNoSuccs.ToolTipText = "Highlight Activities with No Successors"
        '
        'tsbTasksModifiedDisplay
        '
        Me.tsbTasksModifiedDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTasksModifiedDisplay.Image = CType(resources.GetObject("tsbTasksModifiedDisplay.Image"), System.Drawing.Image)
        Me.tsbTasksModifiedDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTasksModifiedDisplay.Name = "tsbTasksModifiedDisplay"
        Me.tsbTasksModifiedDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbTasksModifiedDisplay.Text = "ToolStripButton1"
        Me.tsbTasksModifiedDisplay.ToolTipText = "Highlight All Activities Modified after a Selected Date"
        '
        'tsbTaskShadowDisplay
        '
        Me.tsbTaskShadowDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskShadowDisplay.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tsbTaskShadowDisplay.Image = My.Resources.Resources.TaskShadow
        Me.tsbTaskShadowDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskShadowDisplay.Name = "tsbTaskShadowDisplay"
        Me.tsbTaskShadowDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskShadowDisplay.ToolTipText = "Display Shadow Activities"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'tsbTaskFilterByClass
        '
        Me.tsbTaskFilterByClass.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskFilterByClass.Image = CType(resources.GetObject("tsbTaskFilterByClass.Image"), System.Drawing.Image)
        Me.tsbTaskFilterByClass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskFilterByClass.Name = "tsbTaskFilterByClass"
        Me.tsbTaskFilterByClass.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskFilterByClass.Text = "ToolStripButton1"
        Me.tsbTaskFilterByClass.ToolTipText = "Display Activities for Selected Property Classes"
        '
        'tsbTaskResourceNamesDisplay
        '
        Me.tsbTaskResourceNamesDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskResourceNamesDisplay.Image = My.Resources.Resources.ResourceDisplay
        Me.tsbTaskResourceNamesDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskResourceNamesDisplay.Name = "tsbTaskResourceNamesDisplay"
        Me.tsbTaskResourceNamesDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskResourceNamesDisplay.Text = "ToolStripButton1"
        Me.tsbTaskResourceNamesDisplay.ToolTipText = "Display Activity Resource Names"
        '
        'tsbTaskDisplaySearchCodes
        '
        Me.tsbTaskDisplaySearchCodes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskDisplaySearchCodes.Image = My.Resources.Resources.TaskSearchv2
        Me.tsbTaskDisplaySearchCodes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskDisplaySearchCodes.Name = "tsbTaskDisplaySearchCodes"
        Me.tsbTaskDisplaySearchCodes.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskDisplaySearchCodes.Text = "ToolStripButton1"
        Me.tsbTaskDisplaySearchCodes.ToolTipText = "Display Activity Search Codes"
        '
        'tsbTaskDisplayAccountingCost
        '
        Me.tsbTaskDisplayAccountingCost.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskDisplayAccountingCost.Image = My.Resources.Resources.CostAccounting
        Me.tsbTaskDisplayAccountingCost.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskDisplayAccountingCost.Name = "tsbTaskDisplayAccountingCost"
        Me.tsbTaskDisplayAccountingCost.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskDisplayAccountingCost.Text = "ToolStripButton1"
        Me.tsbTaskDisplayAccountingCost.ToolTipText = "Display Activity Accounting Values Graph"
        '
        'tsChartRows
        '
        Me.tsChartRows.AllowItemReorder = True
        Me.tsChartRows.Dock = System.Windows.Forms.DockStyle.None
        Me.tsChartRows.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbChartRowBackgroundStripes, Me.tsbDisplayBandRowNumbers, Me.tsbDisplayBandNamesOnRows, Me.tsbBandSummaryTaskBackground, Me.tsbDrawMarkerLineAnchorLines, Me.ToolStripSeparator41, Me.tsbChartRowsAdd})
        Me.tsChartRows.Location = New System.Drawing.Point(3, 25)
        Me.tsChartRows.Name = "tsChartRows"
        Me.tsChartRows.Size = New System.Drawing.Size(156, 25)
        Me.tsChartRows.TabIndex = 55
        '
        'tsbChartRowBackgroundStripes
        '
        Me.tsbChartRowBackgroundStripes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbChartRowBackgroundStripes.Image = CType(resources.GetObject("tsbChartRowBackgroundStripes.Image"), System.Drawing.Image)
        Me.tsbChartRowBackgroundStripes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbChartRowBackgroundStripes.Name = "tsbChartRowBackgroundStripes"
        Me.tsbChartRowBackgroundStripes.Size = New System.Drawing.Size(23, 22)
        Me.tsbChartRowBackgroundStripes.Text = "ToolStripButton1"
        Me.tsbChartRowBackgroundStripes.ToolTipText = "Display Chart Row Background Stripes"
        '
        'tsbDisplayBandRowNumbers
        '
        Me.tsbDisplayBandRowNumbers.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayBandRowNumbers.Image = My.Resources.Resources.DisplayChartRowNumbers
        Me.tsbDisplayBandRowNumbers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayBandRowNumbers.Name = "tsbDisplayBandRowNumbers"
        Me.tsbDisplayBandRowNumbers.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayBandRowNumbers.Text = "ToolStripButton1"
        Me.tsbDisplayBandRowNumbers.ToolTipText = "Display Row Numbers"
        '
        'tsbDisplayBandNamesOnRows
        '
        Me.tsbDisplayBandNamesOnRows.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayBandNamesOnRows.Image = CType(resources.GetObject("tsbDisplayBandNamesOnRows.Image"), System.Drawing.Image)
        Me.tsbDisplayBandNamesOnRows.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayBandNamesOnRows.Name = "tsbDisplayBandNamesOnRows"
        Me.tsbDisplayBandNamesOnRows.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayBandNamesOnRows.Text = "ToolStripButton1"
        Me.tsbDisplayBandNamesOnRows.ToolTipText = "Display Band Names on Rows"
        '
        'tsbBandSummaryTaskBackground
        '
        Me.tsbBandSummaryTaskBackground.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandSummaryTaskBackground.Image = CType(resources.GetObject("tsbBandSummaryTaskBackground.Image"), System.Drawing.Image)
        Me.tsbBandSummaryTaskBackground.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandSummaryTaskBackground.Name = "tsbBandSummaryTaskBackground"
        Me.tsbBandSummaryTaskBackground.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandSummaryTaskBackground.Text = "ToolStripButton1"
        Me.tsbBandSummaryTaskBackground.ToolTipText = "Display of Band Summary Background Color"
        '
        'tsbDrawMarkerLineAnchorLines
        '
        Me.tsbDrawMarkerLineAnchorLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDrawMarkerLineAnchorLines.Image = CType(resources.GetObject("tsbDrawMarkerLineAnchorLines.Image"), System.Drawing.Image)
        Me.tsbDrawMarkerLineAnchorLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDrawMarkerLineAnchorLines.Name = "tsbDrawMarkerLineAnchorLines"
        Me.tsbDrawMarkerLineAnchorLines.Size = New System.Drawing.Size(23, 22)
        Me.tsbDrawMarkerLineAnchorLines.ToolTipText = "Display Anchor Lines for Project Start Line, Finish Line, and Update Line"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(6, 25)
        '
        'tsbChartRowsAdd
        '
        Me.tsbChartRowsAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbChartRowsAdd.Image = My.Resources.Resources.AddBandRows
        Me.tsbChartRowsAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbChartRowsAdd.Name = "tsbChartRowsAdd"
        Me.tsbChartRowsAdd.Size = New System.Drawing.Size(23, 22)
        Me.tsbChartRowsAdd.Text = "ToolStripButton1"
        Me.tsbChartRowsAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsbChartRowsAdd.ToolTipText = "Add 5 Rows to Bottom of Chart"
        '
        'tsRtbText
        '
        Me.tsRtbText.AllowItemReorder = True
        Me.tsRtbText.Dock = System.Windows.Forms.DockStyle.None
        Me.tsRtbText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrScale, Me.ToolStripSeparator45, Me.tbrFont, Me.tbrFontColor, Me.ToolStripSeparator28, Me.tbrLeft, Me.tbrCenter, Me.tbrRight, Me.ToolStripSeparator29, Me.tbrBold, Me.tbrItalic, Me.tbrUnderline})
        Me.tsRtbText.Location = New System.Drawing.Point(3, 25)
        Me.tsRtbText.Name = "tsRtbText"
        Me.tsRtbText.Size = New System.Drawing.Size(262, 25)
        Me.tsRtbText.TabIndex = 54
        Me.tsRtbText.Text = "ToolStrip1"
        Me.tsRtbText.Visible = False
        '
        'tbrScale
        '
        Me.tbrScale.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrScale200, Me.tbrScale175, Me.tbrScale150, Me.tbrScale120, Me.tbrScale110, Me.tbrScale100, Me.tbrScale90, Me.tbrScale80, Me.tbrScale70, Me.tbrScale60, Me.tbrScale50, Me.tbrScale45, Me.tbrScale40, Me.tbrScale35, Me.tbrScale30, Me.tbrScale25})
        Me.tbrScale.Image = CType(resources.GetObject("tbrScale.Image"), System.Drawing.Image)
        Me.tbrScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrScale.Name = "tbrScale"
        Me.tbrScale.Size = New System.Drawing.Size(48, 22)
        Me.tbrScale.Text = "100%"
        Me.tbrScale.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tbrScale.ToolTipText = "Select Zoom Scale"
        '
        'tbrScale200
        '
        Me.tbrScale200.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale200.Name = "tbrScale200"
        Me.tbrScale200.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale200.Tag = "2.0"
        Me.tbrScale200.Text = "200%"
        Me.tbrScale200.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale175
        '
        Me.tbrScale175.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale175.Name = "tbrScale175"
        Me.tbrScale175.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale175.Tag = "1.75"
        Me.tbrScale175.Text = "175%"
        Me.tbrScale175.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale150
        '
        Me.tbrScale150.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale150.Name = "tbrScale150"
        Me.tbrScale150.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale150.Tag = "1.5"
        Me.tbrScale150.Text = "150%"
        Me.tbrScale150.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale120
        '
        Me.tbrScale120.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale120.Name = "tbrScale120"
        Me.tbrScale120.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale120.Tag = "1.2"
        Me.tbrScale120.Text = "120%"
        Me.tbrScale120.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale110
        '
        Me.tbrScale110.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale110.Name = "tbrScale110"
        Me.tbrScale110.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale110.Tag = "1.1"
        Me.tbrScale110.Text = "110%"
        Me.tbrScale110.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale100
        '
        Me.tbrScale100.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale100.Name = "tbrScale100"
        Me.tbrScale100.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale100.Tag = "1.0"
        Me.tbrScale100.Text = "100%"
        Me.tbrScale100.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale90
        '
        Me.tbrScale90.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale90.Name = "tbrScale90"
        Me.tbrScale90.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale90.Tag = "0.9"
        Me.tbrScale90.Text = "90%"
        Me.tbrScale90.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale80
        '
        Me.tbrScale80.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale80.Name = "tbrScale80"
        Me.tbrScale80.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale80.Tag = "0.8"
        Me.tbrScale80.Text = "80%"
        Me.tbrScale80.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale70
        '
        Me.tbrScale70.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale70.Name = "tbrScale70"
        Me.tbrScale70.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale70.Tag = ".70"
        Me.tbrScale70.Text = "70%"
        Me.tbrScale70.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale60
        '
        Me.tbrScale60.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale60.Name = "tbrScale60"
        Me.tbrScale60.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale60.Tag = ".60"
        Me.tbrScale60.Text = "60%"
        Me.tbrScale60.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale50
        '
        Me.tbrScale50.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale50.Name = "tbrScale50"
        Me.tbrScale50.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale50.Tag = ".5"
        Me.tbrScale50.Text = "50%"
        Me.tbrScale50.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale45
        '
        Me.tbrScale45.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale45.Name = "tbrScale45"
        Me.tbrScale45.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale45.Tag = ".45"
        Me.tbrScale45.Text = "45%"
        Me.tbrScale45.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale40
        '
        Me.tbrScale40.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale40.Name = "tbrScale40"
        Me.tbrScale40.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale40.Tag = ".40"
        Me.tbrScale40.Text = "40%"
        Me.tbrScale40.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale35
        '
        Me.tbrScale35.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale35.Name = "tbrScale35"
        Me.tbrScale35.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale35.Tag = ".35"
        Me.tbrScale35.Text = "35%"
        Me.tbrScale35.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale30
        '
        Me.tbrScale30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale30.Name = "tbrScale30"
        Me.tbrScale30.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale30.Tag = ".30"
        Me.tbrScale30.Text = "30%"
        Me.tbrScale30.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbrScale25
        '
        Me.tbrScale25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrScale25.Name = "tbrScale25"
        Me.tbrScale25.Size = New System.Drawing.Size(102, 22)
        Me.tbrScale25.Tag = ".25"
        Me.tbrScale25.Text = "25%"
        Me.tbrScale25.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(6, 25)
        '
        'tbrFont
        '
        Me.tbrFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrFont.Image = My.Resources.Resources.FontHS
        Me.tbrFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrFont.Name = "tbrFont"
        Me.tbrFont.Size = New System.Drawing.Size(23, 22)
        Me.tbrFont.Text = "Font"
        Me.tbrFont.ToolTipText = "Change Font"
        '
        'tbrFontColor
        '
        Me.tbrFontColor.BackColor = System.Drawing.SystemColors.Control
        Me.tbrFontColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrFontColor.Image = My.Resources.Resources.FontColor2
        Me.tbrFontColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrFontColor.Name = "tbrFontColor"
        Me.tbrFontColor.Size = New System.Drawing.Size(23, 22)
        Me.tbrFontColor.Text = "ToolStripButton1"
        Me.tbrFontColor.ToolTipText = "Change Font Color"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 25)
        '
        'tbrLeft
        '
        Me.tbrLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrLeft.Image = CType(resources.GetObject("tbrLeft.Image"), System.Drawing.Image)
        Me.tbrLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrLeft.Name = "tbrLeft"
        Me.tbrLeft.Size = New System.Drawing.Size(23, 22)
        Me.tbrLeft.Text = "Left"
        Me.tbrLeft.ToolTipText = "Justify Left"
        '
        'tbrCenter
        '
        Me.tbrCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrCenter.Image = CType(resources.GetObject("tbrCenter.Image"), System.Drawing.Image)
        Me.tbrCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrCenter.Name = "tbrCenter"
        Me.tbrCenter.Size = New System.Drawing.Size(23, 22)
        Me.tbrCenter.Text = "Center"
        Me.tbrCenter.ToolTipText = "Justify Center"
        '
        'tbrRight
        '
        Me.tbrRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrRight.Image = CType(resources.GetObject("tbrRight.Image"), System.Drawing.Image)
        Me.tbrRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrRight.Name = "tbrRight"
        Me.tbrRight.Size = New System.Drawing.Size(23, 22)
        Me.tbrRight.Text = "Right"
        Me.tbrRight.ToolTipText = "Justify Right"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 25)
        '
        'tbrBold
        '
        Me.tbrBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrBold.Image = CType(resources.GetObject("tbrBold.Image"), System.Drawing.Image)
        Me.tbrBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrBold.Name = "tbrBold"
        Me.tbrBold.Size = New System.Drawing.Size(23, 22)
        Me.tbrBold.Text = "Bold"
        '
        'tbrItalic
        '
        Me.tbrItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrItalic.Image = CType(resources.GetObject("tbrItalic.Image"), System.Drawing.Image)
        Me.tbrItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrItalic.Name = "tbrItalic"
        Me.tbrItalic.Size = New System.Drawing.Size(23, 22)
        Me.tbrItalic.Text = "Italic"
        '
        'tbrUnderline
        '
        Me.tbrUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrUnderline.Image = CType(resources.GetObject("tbrUnderline.Image"), System.Drawing.Image)
        Me.tbrUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrUnderline.Name = "tbrUnderline"
        Me.tbrUnderline.Size = New System.Drawing.Size(23, 22)
        Me.tbrUnderline.Text = "Underline"
        '
        'tsChartView
        '
        Me.tsChartView.AllowItemReorder = True
        Me.tsChartView.Dock = System.Windows.Forms.DockStyle.None
        Me.tsChartView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNoSaturday, Me.tsbNoSunday, Me.tsbNoHoliday, Me.ToolStripSeparator13, Me.tsbNoWorkVertHatch, Me.tsbDrawDayLines, Me.tsbDrawWeekLines, Me.tsbDrawMonthLines, Me.tsbDrawQuarterLines, Me.tsbDrawYearLines, Me.ToolStripSeparator22})
        Me.tsChartView.Location = New System.Drawing.Point(3, 50)
        Me.tsChartView.Name = "tsChartView"
        Me.tsChartView.Size = New System.Drawing.Size(231, 25)
        Me.tsChartView.TabIndex = 47
        Me.tsChartView.Text = "ToolStrip1"
        '
        'tsbNoSaturday
        '
        Me.tsbNoSaturday.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNoSaturday.Image = My.Resources.Resources.HideSaturdays2
        Me.tsbNoSaturday.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNoSaturday.Name = "tsbNoSaturday"
        Me.tsbNoSaturday.Size = New System.Drawing.Size(23, 22)
        Me.tsbNoSaturday.Text = "ToolStripButton2"
        Me.tsbNoSaturday.ToolTipText = "Do Not Display Non-Working Saturdays"
        '
        'tsbNoSunday
        '
        Me.tsbNoSunday.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNoSunday.Image = CType(resources.GetObject("tsbNoSunday.Image"), System.Drawing.Image)
        Me.tsbNoSunday.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNoSunday.Name = "tsbNoSunday"
        Me.tsbNoSunday.Size = New System.Drawing.Size(23, 22)
        Me.tsbNoSunday.Text = "ToolStripButton3"
        Me.tsbNoSunday.ToolTipText = "Do Not Display Non-Working Sundays"
        '
        'tsbNoHoliday
        '
        Me.tsbNoHoliday.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNoHoliday.Image = CType(resources.GetObject("tsbNoHoliday.Image"), System.Drawing.Image)
        Me.tsbNoHoliday.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNoHoliday.Name = "tsbNoHoliday"
        Me.tsbNoHoliday.Size = New System.Drawing.Size(23, 22)
        Me.tsbNoHoliday.Text = "ToolStripButton4"
        Me.tsbNoHoliday.ToolTipText = "Do Not Display Non-Working Holidays"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'tsbNoWorkVertHatch
        '
        Me.tsbNoWorkVertHatch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNoWorkVertHatch.Image = CType(resources.GetObject("tsbNoWorkVertHatch.Image"), System.Drawing.Image)
        Me.tsbNoWorkVertHatch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNoWorkVertHatch.Name = "tsbNoWorkVertHatch"
        Me.tsbNoWorkVertHatch.Size = New System.Drawing.Size(23, 22)
        Me.tsbNoWorkVertHatch.Text = "ToolStripButton5"
        Me.tsbNoWorkVertHatch.ToolTipText = "Display Vertical Hatch for Non-Work Days"
        '
        'tsbDrawDayLines
        '
        Me.tsbDrawDayLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDrawDayLines.Image = CType(resources.GetObject("tsbDrawDayLines.Image"), System.Drawing.Image)
        Me.tsbDrawDayLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDrawDayLines.Name = "tsbDrawDayLines"
        Me.tsbDrawDayLines.Size = New System.Drawing.Size(23, 22)
        Me.tsbDrawDayLines.Text = "ToolStripButton1"
        Me.tsbDrawDayLines.ToolTipText = "Display Vertical Day Lines"
        '
        'tsbDrawWeekLines
        '
        Me.tsbDrawWeekLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDrawWeekLines.Image = CType(resources.GetObject("tsbDrawWeekLines.Image"), System.Drawing.Image)
        Me.tsbDrawWeekLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDrawWeekLines.Name = "tsbDrawWeekLines"
        Me.tsbDrawWeekLines.Size = New System.Drawing.Size(23, 22)
        Me.tsbDrawWeekLines.Text = "ToolStripButton1"
        Me.tsbDrawWeekLines.ToolTipText = "Display Vertical Week Lines"
        '
        'tsbDrawMonthLines
        '
        Me.tsbDrawMonthLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDrawMonthLines.Image = CType(resources.GetObject("tsbDrawMonthLines.Image"), System.Drawing.Image)
        Me.tsbDrawMonthLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDrawMonthLines.Name = "tsbDrawMonthLines"
        Me.tsbDrawMonthLines.Size = New System.Drawing.Size(23, 22)
        Me.tsbDrawMonthLines.Text = "ToolStripButton2"
        Me.tsbDrawMonthLines.ToolTipText = "Display Vertical Month Lines"
        '
        'tsbDrawQuarterLines
        '
        Me.tsbDrawQuarterLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDrawQuarterLines.Image = CType(resources.GetObject("tsbDrawQuarterLines.Image"), System.Drawing.Image)
        Me.tsbDrawQuarterLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDrawQuarterLines.Name = "tsbDrawQuarterLines"
        Me.tsbDrawQuarterLines.Size = New System.Drawing.Size(23, 22)
        Me.tsbDrawQuarterLines.Text = "ToolStripButton3"
        Me.tsbDrawQuarterLines.ToolTipText = "Display Vertical Quarter Lines"
        '
        'tsbDrawYearLines
        '
        Me.tsbDrawYearLines.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDrawYearLines.Image = CType(resources.GetObject("tsbDrawYearLines.Image"), System.Drawing.Image)
        Me.tsbDrawYearLines.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDrawYearLines.Name = "tsbDrawYearLines"
        Me.tsbDrawYearLines.Size = New System.Drawing.Size(23, 22)
        Me.tsbDrawYearLines.Text = "ToolStripButton4"
        Me.tsbDrawYearLines.ToolTipText = "Display Vertical Year Lines"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'tsLinkView
        '
        Me.tsLinkView.Dock = System.Windows.Forms.DockStyle.None
        Me.tsLinkView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbDisplayLinksAll, Me.tsbDisplayLinksInBand, Me.tsbDisplayLinksExitingBand, Me.tsbHighlightTaskLinks, Me.tsbDisplayLinksFSLimit, Me.tsbDisplayLinksHighlightNegFreeSlack})
        Me.tsLinkView.Location = New System.Drawing.Point(3, 75)
        Me.tsLinkView.Name = "tsLinkView"
        Me.tsLinkView.Size = New System.Drawing.Size(156, 25)
        Me.tsLinkView.TabIndex = 52
        '
        'tsbDisplayLinksAll
        '
        Me.tsbDisplayLinksAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayLinksAll.Image = CType(resources.GetObject("tsbDisplayLinksAll.Image"), System.Drawing.Image)
        Me.tsbDisplayLinksAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayLinksAll.Name = "tsbDisplayLinksAll"
        Me.tsbDisplayLinksAll.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayLinksAll.Text = "All"
        Me.tsbDisplayLinksAll.ToolTipText = "Display All Activity Relationships"
        '
        'tsbDisplayLinksInBand
        '
        Me.tsbDisplayLinksInBand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayLinksInBand.Image = CType(resources.GetObject("tsbDisplayLinksInBand.Image"), System.Drawing.Image)
        Me.tsbDisplayLinksInBand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayLinksInBand.Name = "tsbDisplayLinksInBand"
        Me.tsbDisplayLinksInBand.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayLinksInBand.Text = "InBand"
        Me.tsbDisplayLinksInBand.ToolTipText = "Display Relationships within the Selected Band"
        '
        'tsbDisplayLinksExitingBand
        '
        Me.tsbDisplayLinksExitingBand.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayLinksExitingBand.Image = CType(resources.GetObject("tsbDisplayLinksExitingBand.Image"), System.Drawing.Image)
        Me.tsbDisplayLinksExitingBand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayLinksExitingBand.Name = "tsbDisplayLinksExitingBand"
        Me.tsbDisplayLinksExitingBand.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayLinksExitingBand.Text = "ExitingBand"
        Me.tsbDisplayLinksExitingBand.ToolTipText = "Display Relationships Exiting Selected Band"
        '
        'tsbHighlightTaskLinks
        '
        Me.tsbHighlightTaskLinks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHighlightTaskLinks.Image = My.Resources.Resources.ShowTaskLinks
        Me.tsbHighlightTaskLinks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHighlightTaskLinks.Name = "tsbHighlightTaskLinks"
        Me.tsbHighlightTaskLinks.Size = New System.Drawing.Size(23, 22)
        Me.tsbHighlightTaskLinks.ToolTipText = "Highlight All Links for Selected Activity"
        '
        'tsbDisplayLinksFSLimit
        '
        Me.tsbDisplayLinksFSLimit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiDisplayLinksFSLimitNone, Me.tsiDisplayLinksFSLimit002, Me.tsiDisplayLinksFSLimit003, Me.tsiDisplayLinksFSLimit004, Me.tsiDisplayLinksFSLimit005, Me.tsiDisplayLinksFSLimit010, Me.tsiDisplayLinksFSLimit015, Me.tsiDisplayLinksFSLimit030, Me.tsiDisplayLinksFSLimit060, Me.tsiDisplayLinksFSLimit090, Me.tsiDisplayLinksFSLimit120, Me.tsiDisplayLinksFSLimit180, Me.tsiDisplayLinksFSLimit365})
        Me.tsbDisplayLinksFSLimit.Image = CType(resources.GetObject("tsbDisplayLinksFSLimit.Image"), System.Drawing.Image)
        Me.tsbDisplayLinksFSLimit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayLinksFSLimit.Name = "tsbDisplayLinksFSLimit"
        Me.tsbDisplayLinksFSLimit.Size = New System.Drawing.Size(29, 22)
        Me.tsbDisplayLinksFSLimit.ToolTipText = "Display Relationships only for Activities with Free Slack < # days"
        '
        'tsiDisplayLinksFSLimitNone
        '
        Me.tsiDisplayLinksFSLimitNone.Name = "tsiDisplayLinksFSLimitNone"
        Me.tsiDisplayLinksFSLimitNone.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimitNone.Tag = "0"
        Me.tsiDisplayLinksFSLimitNone.Text = "NoLimit"
        '
        'tsiDisplayLinksFSLimit002
        '
        Me.tsiDisplayLinksFSLimit002.Name = "tsiDisplayLinksFSLimit002"
        Me.tsiDisplayLinksFSLimit002.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit002.Tag = "2"
        Me.tsiDisplayLinksFSLimit002.Text = "FS < 2"
        '
        'tsiDisplayLinksFSLimit003
        '
        Me.tsiDisplayLinksFSLimit003.Name = "tsiDisplayLinksFSLimit003"
        Me.tsiDisplayLinksFSLimit003.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit003.Tag = "3"
        Me.tsiDisplayLinksFSLimit003.Text = "FS < 3"
        '
        'tsiDisplayLinksFSLimit004
        '
        Me.tsiDisplayLinksFSLimit004.Name = "tsiDisplayLinksFSLimit004"
        Me.tsiDisplayLinksFSLimit004.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit004.Tag = "4"
        Me.tsiDisplayLinksFSLimit004.Text = "FS < 4"
        '
        'tsiDisplayLinksFSLimit005
        '
        Me.tsiDisplayLinksFSLimit005.Name = "tsiDisplayLinksFSLimit005"
        Me.tsiDisplayLinksFSLimit005.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit005.Tag = "5"
        Me.tsiDisplayLinksFSLimit005.Text = "FS < 5"
        '
        'tsiDisplayLinksFSLimit010
        '
        Me.tsiDisplayLinksFSLimit010.Name = "tsiDisplayLinksFSLimit010"
        Me.tsiDisplayLinksFSLimit010.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit010.Tag = "10"
        Me.tsiDisplayLinksFSLimit010.Text = "FS < 10"
        '
        'tsiDisplayLinksFSLimit015
        '
        Me.tsiDisplayLinksFSLimit015.Name = "tsiDisplayLinksFSLimit015"
        Me.tsiDisplayLinksFSLimit015.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit015.Tag = "15"
        Me.tsiDisplayLinksFSLimit015.Text = "FS < 15"
        '
        'tsiDisplayLinksFSLimit030
        '
        Me.tsiDisplayLinksFSLimit030.Name = "tsiDisplayLinksFSLimit030"
        Me.tsiDisplayLinksFSLimit030.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit030.Tag = "30"
        Me.tsiDisplayLinksFSLimit030.Text = "FS < 30"
        '
        'tsiDisplayLinksFSLimit060
        '
        Me.tsiDisplayLinksFSLimit060.Name = "tsiDisplayLinksFSLimit060"
        Me.tsiDisplayLinksFSLimit060.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit060.Tag = "60"
        Me.tsiDisplayLinksFSLimit060.Text = "FS < 60"
        '
        'tsiDisplayLinksFSLimit090
        '
        Me.tsiDisplayLinksFSLimit090.Name = "tsiDisplayLinksFSLimit090"
        Me.tsiDisplayLinksFSLimit090.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit090.Tag = "90"
        Me.tsiDisplayLinksFSLimit090.Text = "FS < 90"
        '
        'tsiDisplayLinksFSLimit120
        '
        Me.tsiDisplayLinksFSLimit120.Name = "tsiDisplayLinksFSLimit120"
        Me.tsiDisplayLinksFSLimit120.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit120.Tag = "120"
        Me.tsiDisplayLinksFSLimit120.Text = "FS < 120"
        '
        'tsiDisplayLinksFSLimit180
        '
        Me.tsiDisplayLinksFSLimit180.Name = "tsiDisplayLinksFSLimit180"
        Me.tsiDisplayLinksFSLimit180.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit180.Tag = "180"
        Me.tsiDisplayLinksFSLimit180.Text = "FS < 180"
        '
        'tsiDisplayLinksFSLimit365
        '
        Me.tsiDisplayLinksFSLimit365.Name = "tsiDisplayLinksFSLimit365"
        Me.tsiDisplayLinksFSLimit365.Size = New System.Drawing.Size(118, 22)
        Me.tsiDisplayLinksFSLimit365.Tag = "365"
        Me.tsiDisplayLinksFSLimit365.Text = "FS < 365"
        '
        'tsbDisplayLinksHighlightNegFreeSlack
        '
        Me.tsbDisplayLinksHighlightNegFreeSlack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayLinksHighlightNegFreeSlack.Image = CType(resources.GetObject("tsbDisplayLinksHighlightNegFreeSlack.Image"), System.Drawing.Image)
        Me.tsbDisplayLinksHighlightNegFreeSlack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayLinksHighlightNegFreeSlack.Name = "tsbDisplayLinksHighlightNegFreeSlack"
        Me.tsbDisplayLinksHighlightNegFreeSlack.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayLinksHighlightNegFreeSlack.ToolTipText = "Highlight any Relationship that has negative Free Slack"
        '
        'tsTaskView
        '
        Me.tsTaskView.AllowItemReorder = True
        Me.tsTaskView.Dock = System.Windows.Forms.DockStyle.None
        Me.tsTaskView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbQuickEditNameOnKeyPress, Me.tsbQuickEditNoteOnKeyPress, Me.ToolStripSeparator16, Me.tsbTaskDisplayNumber, Me.tsbTaskDisplayActivityID, Me.tsbTaskDisplayNames, Me.tsbDisplayTaskProgress, Me.tsbHideTaskComplete, Me.tsbTaskProgressReset, Me.tsbTaskHiddenWorkDays, Me.tsbMultiLineText, Me.tsbTaskResetTextStartPosition, Me.tsbTaskResetTextLength})
        Me.tsTaskView.Location = New System.Drawing.Point(3, 100)
        Me.tsTaskView.Name = "tsTaskView"
        Me.tsTaskView.Size = New System.Drawing.Size(271, 25)
        Me.tsTaskView.TabIndex = 51
        '
        'tsbQuickEditNameOnKeyPress
        '
        Me.tsbQuickEditNameOnKeyPress.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbQuickEditNameOnKeyPress.Image = My.Resources.Resources.TaskNameEdit
        Me.tsbQuickEditNameOnKeyPress.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbQuickEditNameOnKeyPress.Name = "tsbQuickEditNameOnKeyPress"
        Me.tsbQuickEditNameOnKeyPress.Size = New System.Drawing.Size(23, 22)
        Me.tsbQuickEditNameOnKeyPress.ToolTipText = "Quick Edit Mode for Activity Name (Edit Selected Activity Name on Key Press)"
        '
        'tsbQuickEditNoteOnKeyPress
        '
        Me.tsbQuickEditNoteOnKeyPress.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbQuickEditNoteOnKeyPress.Image = My.Resources.Resources.NoteModificationEdit
        Me.tsbQuickEditNoteOnKeyPress.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbQuickEditNoteOnKeyPress.Name = "tsbQuickEditNoteOnKeyPress"
        Me.tsbQuickEditNoteOnKeyPress.Size = New System.Drawing.Size(23, 22)
        Me.tsbQuickEditNoteOnKeyPress.Text = "ToolStripButton1"
        Me.tsbQuickEditNoteOnKeyPress.ToolTipText = "Quick Edit Mode for Modified Note (Edit the Selected Activity's Modified Note On"& _ 
" Key Press)"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'tsbTaskDisplayNumber
        '
        Me.tsbTaskDisplayNumber.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskDisplayNumber.Image = CType(resources.GetObject("tsbTaskDisplayNumber.Image"), System.Drawing.Image)
        Me.tsbTaskDisplayNumber.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskDisplayNumber.Name = "tsbTaskDisplayNumber"
        Me.tsbTaskDisplayNumber.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskDisplayNumber.Text = "ToolStripButton1"
        Me.tsbTaskDisplayNumber.ToolTipText = "Display the Activity Number"
        '
        'tsbTaskDisplayActivityID
        '
        Me.tsbTaskDisplayActivityID.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskDisplayActivityID.Image = CType(resources.GetObject("tsbTaskDisplayActivityID.Image"), System.Drawing.Image)
        Me.tsbTaskDisplayActivityID.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskDisplayActivityID.Name = "tsbTaskDisplayActivityID"
        Me.tsbTaskDisplayActivityID.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskDisplayActivityID.Text = "ToolStripButton1"
        Me.tsbTaskDisplayActivityID.ToolTipText = "Display the Activity ID"
        '
        'tsbTaskDisplayNames
        '
        Me.tsbTaskDisplayNames.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskDisplayNames.Image = CType(resources.GetObject("tsbTaskDisplayNames.Image"), System.Drawing.Image)
        Me.tsbTaskDisplayNames.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskDisplayNames.Name = "tsbTaskDisplayNames"
        Me.tsbTaskDisplayNames.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskDisplayNames.Text = "Display Task Names"
        Me.tsbTaskDisplayNames.ToolTipText = "Display Activity Names"
        '
        'tsbDisplayTaskProgress
        '
        Me.tsbDisplayTaskProgress.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayTaskProgress.Image = My.Resources.Resources.DisplayTaskProgress
        Me.tsbDisplayTaskProgress.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayTaskProgress.Name = "tsbDisplayTaskProgress"
        Me.tsbDisplayTaskProgress.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayTaskProgress.ToolTipText = "Display Activity Progress"
        '
        'tsbHideTaskComplete
        '
        Me.tsbHideTaskComplete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHideTaskComplete.Image = CType(resources.GetObject("tsbHideTaskComplete.Image"), System.Drawing.Image)
        Me.tsbHideTaskComplete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHideTaskComplete.Name = "tsbHideTaskComplete"
        Me.tsbHideTaskComplete.Size = New System.Drawing.Size(23, 22)
        Me.tsbHideTaskComplete.Text = "ToolStripButton1"
        Me.tsbHideTaskComplete.ToolTipText = "Hide Completed Activities (All Locked Activities will still display)"
        '
        'tsbTaskProgressReset
        '
        Me.tsbTaskProgressReset.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskProgressReset.Image = CType(resources.GetObject("tsbTaskProgressReset.Image"), System.Drawing.Image)
        Me.tsbTaskProgressReset.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskProgressReset.Name = "tsbTaskProgressReset"
        Me.tsbTaskProgressReset.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskProgressReset.Text = "ToolStripButton1"
        Me.tsbTaskProgressReset.ToolTipText = "Clear Activity Progress Completed"
        '
        'tsbTaskHiddenWorkDays
        '
        Me.tsbTaskHiddenWorkDays.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskHiddenWorkDays.Image = My.Resources.Resources.TaskHiddenWorkDays
        Me.tsbTaskHiddenWorkDays.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskHiddenWorkDays.Name = "tsbTaskHiddenWorkDays"
        Me.tsbTaskHiddenWorkDays.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskHiddenWorkDays.Text = "ToolStripButton1"
        Me.tsbTaskHiddenWorkDays.ToolTipText = "Display Hidden Work Days for Activities"
        '
        'tsbMultiLineText
        '
        Me.tsbMultiLineText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMultiLineText.Image = My.Resources.Resources.MultiLineText
        Me.tsbMultiLineText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMultiLineText.Name = "tsbMultiLineText"
        Me.tsbMultiLineText.Size = New System.Drawing.Size(23, 22)
        Me.tsbMultiLineText.Text = "Enable Multiline Task Text"
        Me.tsbMultiLineText.ToolTipText = "Permit Activity Names to Span Multiple Lines "
        Me.tsbMultiLineText.Visible = False
        '
        'tsbTaskResetTextStartPosition
        '
        Me.tsbTaskResetTextStartPosition.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskResetTextStartPosition.Image = CType(resources.GetObject("tsbTaskResetTextStartPosition.Image"), System.Drawing.Image)
        Me.tsbTaskResetTextStartPosition.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskResetTextStartPosition.Name = "tsbTaskResetTextStartPosition"
        Me.tsbTaskResetTextStartPosition.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskResetTextStartPosition.ToolTipText = "Reset the Activity Text to Default Start Position"
        '
        'tsbTaskResetTextLength
        '
        Me.tsbTaskResetTextLength.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbTaskResetTextLength.Image = CType(resources.GetObject("tsbTaskResetTextLength.Image"), System.Drawing.Image)
        Me.tsbTaskResetTextLength.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTaskResetTextLength.Name = "tsbTaskResetTextLength"
        Me.tsbTaskResetTextLength.Size = New System.Drawing.Size(23, 22)
        Me.tsbTaskResetTextLength.ToolTipText = "Reset Activity Name Length to Activity Duration Length for Selected Band or Acti"& _ 
"vities"
        '
        'tsBands
        '
        Me.tsBands.AllowItemReorder = True
        Me.tsBands.Dock = System.Windows.Forms.DockStyle.None
        Me.tsBands.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbBandDisplaySummaryBar, Me.tsbBandDisplayLineToParent, Me.tsbBandDisplayMaxSubLevel, Me.tsbBandDisplayNumbers, Me.tsbBandDisplayNames, Me.tsbBandDisplayWbsId, Me.tsbBandHideComplete, Me.tsbDalreliaAllTasks, Me.tsbDalreliaBandTasks})
        Me.tsBands.Location = New System.Drawing.Point(3, 125)
        Me.tsBands.Name = "tsBands"
        Me.tsBands.Size = New System.Drawing.Size(228, 25)
        Me.tsBands.TabIndex = 56
        '
        'tsbBandDisplaySummaryBar
        '
        Me.tsbBandDisplaySummaryBar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplaySummaryBar.Image = CType(resources.GetObject("tsbBandDisplaySummaryBar.Image"), System.Drawing.Image)
        Me.tsbBandDisplaySummaryBar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandDisplaySummaryBar.Name = "tsbBandDisplaySummaryBar"
        Me.tsbBandDisplaySummaryBar.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandDisplaySummaryBar.Text = "ToolStripButton2"
        Me.tsbBandDisplaySummaryBar.ToolTipText = "Display Band Summary Bar"
        '
        'tsbBandDisplayLineToParent
        '
        Me.tsbBandDisplayLineToParent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayLineToParent.Image = My.Resources.Resources.BandDisplayBarToParent
        Me.tsbBandDisplayLineToParent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandDisplayLineToParent.Name = "tsbBandDisplayLineToParent"
        Me.tsbBandDisplayLineToParent.Size = New System.Drawing.Size(23, 22)
        Me.tsbBandDisplayLineToParent.Text = "ToolStripButton1"
        Me.tsbBandDisplayLineToParent.ToolTipText = "Display Line from Sub-Band to Parent Band"
        '
        'tsbBandDisplayMaxSubLevel
        '
        Me.tsbBandDisplayMaxSubLevel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbBandDisplayMaxBandSubLevelAll, Me.tsbBandDisplayMaxSubLevel1, Me.tsbBandDisplayMaxSubLevel2, Me.tsbBandDisplayMaxSubLevel3, Me.tsbBandDisplayMaxSubLevel4, Me.tsbBandDisplayMaxSubLevel5, Me.tsbBandDisplayMaxSubLevel6, Me.tsbBandDisplayMaxSubLevel7, Me.tsbBandDisplayMaxSubLevel8, Me.tsbBandDisplayMaxSubLevel9})
        Me.tsbBandDisplayMaxSubLevel.Image = My.Resources.Resources.BandMaxLevelAll
        Me.tsbBandDisplayMaxSubLevel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandDisplayMaxSubLevel.Name = "tsbBandDisplayMaxSubLevel"
        Me.tsbBandDisplayMaxSubLevel.Size = New System.Drawing.Size(32, 22)
        Me.tsbBandDisplayMaxSubLevel.Text = "Max Lvl"
        Me.tsbBandDisplayMaxSubLevel.ToolTipText = "Maximum Band Level to Display"
        '
        'tsbBandDisplayMaxBandSubLevelAll
        '
        Me.tsbBandDisplayMaxBandSubLevelAll.AutoSize = False
        Me.tsbBandDisplayMaxBandSubLevelAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxBandSubLevelAll.Image = My.Resources.Resources.BandMaxLevelAll
        Me.tsbBandDisplayMaxBandSubLevelAll.Name = "tsbBandDisplayMaxBandSubLevelAll"
        Me.tsbBandDisplayMaxBandSubLevelAll.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxBandSubLevelAll.Tag = "100"
        Me.tsbBandDisplayMaxBandSubLevelAll.Text = "All"
        '
        'tsbBandDisplayMaxSubLevel1
        '
        Me.tsbBandDisplayMaxSubLevel1.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel1.Image = CType(resources.GetObject("tsbBandDisplayMaxSubLevel1.Image"), System.Drawing.Image)
        Me.tsbBandDisplayMaxSubLevel1.Name = "tsbBandDisplayMaxSubLevel1"
        Me.tsbBandDisplayMaxSubLevel1.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel1.Tag = "1"
        Me.tsbBandDisplayMaxSubLevel1.Text = "1"
        '
        'tsbBandDisplayMaxSubLevel2
        '
        Me.tsbBandDisplayMaxSubLevel2.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel2.Image = My.Resources.Resources.BandMaxLevel2
        Me.tsbBandDisplayMaxSubLevel2.Name = "tsbBandDisplayMaxSubLevel2"
        Me.tsbBandDisplayMaxSubLevel2.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel2.Tag = "2"
        Me.tsbBandDisplayMaxSubLevel2.Text = "2"
        '
        'tsbBandDisplayMaxSubLevel3
        '
        Me.tsbBandDisplayMaxSubLevel3.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel3.Image = My.Resources.Resources.BandMaxLevel3
        Me.tsbBandDisplayMaxSubLevel3.Name = "tsbBandDisplayMaxSubLevel3"
        Me.tsbBandDisplayMaxSubLevel3.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel3.Tag = "3"
        Me.tsbBandDisplayMaxSubLevel3.Text = "3"
        '
        'tsbBandDisplayMaxSubLevel4
        '
        Me.tsbBandDisplayMaxSubLevel4.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel4.Image = My.Resources.Resources.BandMaxLevel4
        Me.tsbBandDisplayMaxSubLevel4.Name = "tsbBandDisplayMaxSubLevel4"
        Me.tsbBandDisplayMaxSubLevel4.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel4.Tag = "4"
        Me.tsbBandDisplayMaxSubLevel4.Text = "4"
        '
        'tsbBandDisplayMaxSubLevel5
        '
        Me.tsbBandDisplayMaxSubLevel5.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel5.Image = My.Resources.Resources.BandMaxLevel5
        Me.tsbBandDisplayMaxSubLevel5.Name = "tsbBandDisplayMaxSubLevel5"
        Me.tsbBandDisplayMaxSubLevel5.Size = New System.Drawing.Size(25, 22)
        Me.tsbBandDisplayMaxSubLevel5.Tag = "5"
        Me.tsbBandDisplayMaxSubLevel5.Text = "5"
        '
        'tsbBandDisplayMaxSubLevel6
        '
        Me.tsbBandDisplayMaxSubLevel6.AutoSize = False
        Me.tsbBandDisplayMaxSubLevel6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBandDisplayMaxSubLevel6.Image = My.Resources.Resources.BandMaxLevel6
        Me.tsbBandDisplayMaxSubLevel6.Name = "tsbBandDisplayMaxSubLevel6"

    End Sub

End Class
