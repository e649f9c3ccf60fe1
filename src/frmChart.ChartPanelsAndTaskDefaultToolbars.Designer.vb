Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChart))
        Me.tbRtfScale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbRtfScale200, Me.tbRtfScale175, Me.tbRtfScale150, Me.tbRtfScale120, Me.tbRtfScale110, Me.tbRtfScale100, Me.tbRtfScale90, Me.tbRtfScale80, Me.tbRtfScale70, Me.tbRtfScale60, Me.tbRtfScale50, Me.tbRtfScale45, Me.tbRtfScale40, Me.tbRtfScale35, Me.tbRtfScale30, Me.tbRtfScale25})
        Me.tbRtfScale.Image = CType(resources.GetObject("tbRtfScale.Image"), System.Drawing.Image)
        Me.tbRtfScale.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbRtfScale.Name = "tbRtfScale"
        Me.tbRtfScale.Size = New System.Drawing.Size(48, 22)
        Me.tbRtfScale.Text = "100%"
        Me.tbRtfScale.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tbRtfScale.ToolTipText = "Select Zoom Scale"
        '
        'tbRtfScale200
        '
        Me.tbRtfScale200.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale200.Name = "tbRtfScale200"
        Me.tbRtfScale200.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale200.Tag = "2.0"
        Me.tbRtfScale200.Text = "200%"
        Me.tbRtfScale200.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale175
        '
        Me.tbRtfScale175.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale175.Name = "tbRtfScale175"
        Me.tbRtfScale175.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale175.Tag = "1.75"
        Me.tbRtfScale175.Text = "175%"
        Me.tbRtfScale175.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale150
        '
        Me.tbRtfScale150.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale150.Name = "tbRtfScale150"
        Me.tbRtfScale150.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale150.Tag = "1.5"
        Me.tbRtfScale150.Text = "150%"
        Me.tbRtfScale150.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale120
        '
        Me.tbRtfScale120.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale120.Name = "tbRtfScale120"
        Me.tbRtfScale120.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale120.Tag = "1.2"
        Me.tbRtfScale120.Text = "120%"
        Me.tbRtfScale120.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale110
        '
        Me.tbRtfScale110.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale110.Name = "tbRtfScale110"
        Me.tbRtfScale110.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale110.Tag = "1.1"
        Me.tbRtfScale110.Text = "110%"
        Me.tbRtfScale110.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale100
        '
        Me.tbRtfScale100.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale100.Name = "tbRtfScale100"
        Me.tbRtfScale100.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale100.Tag = "1.0"
        Me.tbRtfScale100.Text = "100%"
        Me.tbRtfScale100.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale90
        '
        Me.tbRtfScale90.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale90.Name = "tbRtfScale90"
        Me.tbRtfScale90.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale90.Tag = "0.9"
        Me.tbRtfScale90.Text = "90%"
        Me.tbRtfScale90.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale80
        '
        Me.tbRtfScale80.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale80.Name = "tbRtfScale80"
        Me.tbRtfScale80.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale80.Tag = "0.8"
        Me.tbRtfScale80.Text = "80%"
        Me.tbRtfScale80.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale70
        '
        Me.tbRtfScale70.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale70.Name = "tbRtfScale70"
        Me.tbRtfScale70.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale70.Tag = ".70"
        Me.tbRtfScale70.Text = "70%"
        Me.tbRtfScale70.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale60
        '
        Me.tbRtfScale60.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale60.Name = "tbRtfScale60"
        Me.tbRtfScale60.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale60.Tag = ".60"
        Me.tbRtfScale60.Text = "60%"
        Me.tbRtfScale60.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale50
        '
        Me.tbRtfScale50.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale50.Name = "tbRtfScale50"
        Me.tbRtfScale50.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale50.Tag = ".5"
        Me.tbRtfScale50.Text = "50%"
        Me.tbRtfScale50.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale45
        '
        Me.tbRtfScale45.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale45.Name = "tbRtfScale45"
        Me.tbRtfScale45.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale45.Tag = ".45"
        Me.tbRtfScale45.Text = "45%"
        Me.tbRtfScale45.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale40
        '
        Me.tbRtfScale40.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale40.Name = "tbRtfScale40"
        Me.tbRtfScale40.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale40.Tag = ".40"
        Me.tbRtfScale40.Text = "40%"
        Me.tbRtfScale40.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale35
        '
        Me.tbRtfScale35.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale35.Name = "tbRtfScale35"
        Me.tbRtfScale35.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale35.Tag = ".35"
        Me.tbRtfScale35.Text = "35%"
        Me.tbRtfScale35.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale30
        '
        Me.tbRtfScale30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale30.Name = "tbRtfScale30"
        Me.tbRtfScale30.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale30.Tag = ".30"
        Me.tbRtfScale30.Text = "30%"
        Me.tbRtfScale30.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'tbRtfScale25
        '
        Me.tbRtfScale25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbRtfScale25.Name = "tbRtfScale25"
        Me.tbRtfScale25.Size = New System.Drawing.Size(102, 22)
        Me.tbRtfScale25.Tag = ".25"
        Me.tbRtfScale25.Text = "25%"
        Me.tbRtfScale25.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        Me.ToolStripSeparator46.Size = New System.Drawing.Size(6, 25)
        '
        'tbRtfFont
        '
        Me.tbRtfFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbRtfFont.Image = My.Resources.Resources.FontHS
        Me.tbRtfFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbRtfFont.Name = "tbRtfFont"
        Me.tbRtfFont.Size = New System.Drawing.Size(23, 22)
        Me.tbRtfFont.Text = "Font"
        Me.tbRtfFont.ToolTipText = "Change Font"
        '
        'tbRtfColor
        '
        Me.tbRtfColor.BackColor = System.Drawing.SystemColors.Control
        Me.tbRtfColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbRtfColor.Image = My.Resources.Resources.FontColor2
        Me.tbRtfColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbRtfColor.Name = "tbRtfColor"
        Me.tbRtfColor.Size = New System.Drawing.Size(23, 22)
        Me.tbRtfColor.Text = "ToolStripButton1"
        Me.tbRtfColor.ToolTipText = "Change Font Color"
        '
        'ToolStripSeparator47
        '
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(6, 25)
        '
        'tbRtfLeft
        '
        Me.tbRtfLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbRtfLeft.Image = CType(resources.GetObject("tbRtfLeft.Image"), System.Drawing.Image)
        Me.tbRtfLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbRtfLeft.Name = "tbRtfLeft"
        Me.tbRtfLeft.Size = New System.Drawing.Size(23, 22)
        Me.tbRtfLeft.Text = "Left"
        Me.tbRtfLeft.ToolTipText = "Justify Left"
        '
        'tbRtfCenter
        '
        Me.tbRtfCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbRtfCenter.Image = CType(resources.GetObject("tbRtfCenter.Image"), System.Drawing.Image)
        Me.tbRtfCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbRtfCenter.Name = "tbRtfCenter"
        Me.tbRtfCenter.Size = New System.Drawing.Size(23, 22)
        Me.tbRtfCenter.Text = "Center"
        Me.tbRtfCenter.ToolTipText = "Justify Center"
        '
        'tbRtfRight
        '
        Me.tbRtfRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbRtfRight.Image = CType(resources.GetObject("tbRtfRight.Image"), System.Drawing.Image)
        Me.tbRtfRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbRtfRight.Name = "tbRtfRight"
        Me.tbRtfRight.Size = New System.Drawing.Size(23, 22)
        Me.tbRtfRight.Text = "Right"
        Me.tbRtfRight.ToolTipText = "Justify Right"
        '
        'ToolStripSeparator48
        '
        Me.ToolStripSeparator48.Name = "ToolStripSeparator48"
        Me.ToolStripSeparator48.Size = New System.Drawing.Size(6, 25)
        '
        'tbRtfBold
        '
        Me.tbRtfBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbRtfBold.Image = CType(resources.GetObject("tbRtfBold.Image"), System.Drawing.Image)
        Me.tbRtfBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbRtfBold.Name = "tbRtfBold"
        Me.tbRtfBold.Size = New System.Drawing.Size(23, 22)
        Me.tbRtfBold.Text = "Bold"
        '
        'tbRtfItalics
        '
        Me.tbRtfItalics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbRtfItalics.Image = CType(resources.GetObject("tbRtfItalics.Image"), System.Drawing.Image)
        Me.tbRtfItalics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbRtfItalics.Name = "tbRtfItalics"
        Me.tbRtfItalics.Size = New System.Drawing.Size(23, 22)
        Me.tbRtfItalics.Text = "Italic"
        '
        'tbRtfUnderline
        '
        Me.tbRtfUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbRtfUnderline.Image = CType(resources.GetObject("tbRtfUnderline.Image"), System.Drawing.Image)
        Me.tbRtfUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbRtfUnderline.Name = "tbRtfUnderline"
        Me.tbRtfUnderline.Size = New System.Drawing.Size(23, 22)
        Me.tbRtfUnderline.Text = "Underline"
        '
        'pbxChart
        '
        Me.pbxChart.BackColor = System.Drawing.Color.GhostWhite
        Me.pbxChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbxChart.Location = New System.Drawing.Point(0, 0)
        Me.pbxChart.Name = "pbxChart"
        Me.pbxChart.Size = New System.Drawing.Size(915, 70)
        Me.pbxChart.TabIndex = 17
        Me.pbxChart.TabStop = False
        '
        'hsBarChart
        '
        Me.hsBarChart.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.hsBarChart.Location = New System.Drawing.Point(0, 70)
        Me.hsBarChart.Name = "hsBarChart"
        Me.hsBarChart.Size = New System.Drawing.Size(915, 16)
        Me.hsBarChart.TabIndex = 22
        '
        'vsBarChart
        '
        Me.vsBarChart.Dock = System.Windows.Forms.DockStyle.Right
        Me.vsBarChart.Location = New System.Drawing.Point(915, 0)
        Me.vsBarChart.Name = "vsBarChart"
        Me.vsBarChart.Size = New System.Drawing.Size(17, 86)
        Me.vsBarChart.TabIndex = 21
        '
        'vsBarResources
        '
        Me.vsBarResources.Dock = System.Windows.Forms.DockStyle.Right
        Me.vsBarResources.Location = New System.Drawing.Point(915, 0)
        Me.vsBarResources.Name = "vsBarResources"
        Me.vsBarResources.Size = New System.Drawing.Size(17, 113)
        Me.vsBarResources.TabIndex = 22
        '
        'pbxResources
        '
        Me.pbxResources.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxResources.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxResources.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbxResources.Location = New System.Drawing.Point(0, 0)
        Me.pbxResources.Name = "pbxResources"
        Me.pbxResources.Size = New System.Drawing.Size(932, 113)
        Me.pbxResources.TabIndex = 0
        Me.pbxResources.TabStop = False
        '
        'spcCalendar
        '
        Me.spcCalendar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spcCalendar.Dock = System.Windows.Forms.DockStyle.Top
        Me.spcCalendar.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcCalendar.IsSplitterFixed = True
        Me.spcCalendar.Location = New System.Drawing.Point(0, 0)
        Me.spcCalendar.Name = "spcCalendar"
        '
        'spcCalendar.Panel1
        '
        Me.spcCalendar.Panel1.Controls.Add(Me.tsHideActivitiesAndEmptyRows)
        Me.spcCalendar.Panel1MinSize = 20
        '
        'spcCalendar.Panel2
        '
        Me.spcCalendar.Panel2.Controls.Add(Me.pbxCalendar)
        Me.spcCalendar.Panel2.Controls.Add(Me.pnlActiveProject)
        Me.spcCalendar.Size = New System.Drawing.Size(957, 66)
        Me.spcCalendar.SplitterDistance = 21
        Me.spcCalendar.SplitterWidth = 2
        Me.spcCalendar.TabIndex = 49
        '
        'tsHideActivitiesAndEmptyRows
        '
        Me.tsHideActivitiesAndEmptyRows.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tsHideActivitiesAndEmptyRows.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsHideActivitiesAndEmptyRows.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbHideActivities, Me.tsbHideEmptyRows})
        Me.tsHideActivitiesAndEmptyRows.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.tsHideActivitiesAndEmptyRows.Location = New System.Drawing.Point(0, 0)
        Me.tsHideActivitiesAndEmptyRows.Name = "tsHideActivitiesAndEmptyRows"
        Me.tsHideActivitiesAndEmptyRows.Size = New System.Drawing.Size(19, 64)
        Me.tsHideActivitiesAndEmptyRows.TabIndex = 0
        Me.tsHideActivitiesAndEmptyRows.Text = "ToolStrip1"
        '
        'tsbHideActivities
        '
        Me.tsbHideActivities.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHideActivities.Image = My.Resources.Resources.BandSubBands
        Me.tsbHideActivities.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHideActivities.Name = "tsbHideActivities"
        Me.tsbHideActivities.Size = New System.Drawing.Size(17, 20)
        Me.tsbHideActivities.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsbHideActivities.ToolTipText = "Toggle the Display of Activities"
        '
        'tsbHideEmptyRows
        '
        Me.tsbHideEmptyRows.AutoSize = False
        Me.tsbHideEmptyRows.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHideEmptyRows.Image = My.Resources.Resources.HideEmptyRows2
        Me.tsbHideEmptyRows.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHideEmptyRows.Name = "tsbHideEmptyRows"
        Me.tsbHideEmptyRows.Size = New System.Drawing.Size(17, 20)
        Me.tsbHideEmptyRows.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        Me.tsbHideEmptyRows.ToolTipText = "Hide Empty Rows"
        '
        'pbxCalendar
        '
        Me.pbxCalendar.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pbxCalendar.ContextMenuStrip = Me.cmuCalendar
        Me.pbxCalendar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pbxCalendar.Location = New System.Drawing.Point(0, 25)
        Me.pbxCalendar.Name = "pbxCalendar"
        Me.pbxCalendar.Size = New System.Drawing.Size(932, 40)
        Me.pbxCalendar.TabIndex = 49
        Me.pbxCalendar.TabStop = False
        '
        'cmuCalendar
        '
        Me.cmuCalendar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuCalendarWorkDay, Me.cmuCalendarHoliday, Me.ToolStripSeparator4, Me.WorkTimesToolStripMenuItem, Me.ToolStripSeparator27, Me.cmuCalendarProperties, Me.KeyInDayWidthToolStripMenuItem, Me.cmuCalendarComboDefaultDisplay})
        Me.cmuCalendar.Name = "cmuCalendar"
        Me.cmuCalendar.Size = New System.Drawing.Size(182, 153)
        Me.cmuCalendar.Text = "Calendar"
        '
        'cmuCalendarWorkDay
        '
        Me.cmuCalendarWorkDay.Image = My.Resources.Resources.CalendarWorkDay3
        Me.cmuCalendarWorkDay.Name = "cmuCalendarWorkDay"
        Me.cmuCalendarWorkDay.Size = New System.Drawing.Size(181, 22)
        Me.cmuCalendarWorkDay.Text = "Working Day"
        '
        'cmuCalendarHoliday
        '
        Me.cmuCalendarHoliday.Image = My.Resources.Resources.CalendarHoliday
        Me.cmuCalendarHoliday.Name = "cmuCalendarHoliday"
        Me.cmuCalendarHoliday.Size = New System.Drawing.Size(181, 22)
        Me.cmuCalendarHoliday.Text = "Holiday"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(178, 6)
        '
        'WorkTimesToolStripMenuItem
        '
        Me.WorkTimesToolStripMenuItem.Name = "WorkTimesToolStripMenuItem"
        Me.WorkTimesToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.WorkTimesToolStripMenuItem.Text = "Work Times"
        Me.WorkTimesToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(178, 6)
        Me.ToolStripSeparator27.Visible = False
        '
        'cmuCalendarProperties
        '
        Me.cmuCalendarProperties.Image = My.Resources.Resources.PropertiesHS
        Me.cmuCalendarProperties.Name = "cmuCalendarProperties"
        Me.cmuCalendarProperties.Size = New System.Drawing.Size(181, 22)
        Me.cmuCalendarProperties.Text = "Properties"
        '
        'KeyInDayWidthToolStripMenuItem
        '
        Me.KeyInDayWidthToolStripMenuItem.Name = "KeyInDayWidthToolStripMenuItem"
        Me.KeyInDayWidthToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.KeyInDayWidthToolStripMenuItem.Text = "Key-In Day Width"
        '
        'cmuCalendarComboDefaultDisplay
        '
        Me.cmuCalendarComboDefaultDisplay.Name = "cmuCalendarComboDefaultDisplay"
        Me.cmuCalendarComboDefaultDisplay.Size = New System.Drawing.Size(121, 23)
        '
        'pnlActiveProject
        '
        Me.pnlActiveProject.Controls.Add(Me.tsTaskDefault)
        Me.pnlActiveProject.Controls.Add(Me.tsExpandCollapseBands)
        Me.pnlActiveProject.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlActiveProject.Location = New System.Drawing.Point(0, 0)
        Me.pnlActiveProject.Name = "pnlActiveProject"
        Me.pnlActiveProject.Size = New System.Drawing.Size(932, 25)
        Me.pnlActiveProject.TabIndex = 50
        '
        'tsTaskDefault
        '
        Me.tsTaskDefault.AllowItemReorder = True
        Me.tsTaskDefault.Dock = System.Windows.Forms.DockStyle.None
        Me.tsTaskDefault.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsTaskDefault.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslNewActivity, Me.tsbDefaultTaskDuration, Me.tsbDefaultTaskDurationType, Me.tsbDefaultTaskDurationUnits, Me.tsbDefaultTaskConstraintType, Me.tsbDefaultTaskPropertyClass, Me.ToolStripSeparator37, Me.tslNewLink, Me.tsbDefaultLinkType})
        Me.tsTaskDefault.Location = New System.Drawing.Point(418, 0)
        Me.tsTaskDefault.Name = "tsTaskDefault"
        Me.tsTaskDefault.Size = New System.Drawing.Size(474, 25)
        Me.tsTaskDefault.TabIndex = 50
        '
        'tslNewActivity
        '
        Me.tslNewActivity.Image = CType(resources.GetObject("tslNewActivity.Image"), System.Drawing.Image)
        Me.tslNewActivity.Name = "tslNewActivity"
        Me.tslNewActivity.Size = New System.Drawing.Size(93, 22)
        Me.tslNewActivity.Text = "New Activity:"
        Me.tslNewActivity.ToolTipText = "Default Settings for New Activities"
        '
        'tsbDefaultTaskDuration
        '
        Me.tsbDefaultTaskDuration.AutoSize = False
        Me.tsbDefaultTaskDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tsbDefaultTaskDuration.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "12", "14", "15", "20", "24", "30", "45", "60", "90", "120", "180", "365"})
        Me.tsbDefaultTaskDuration.Name = "tsbDefaultTaskDuration"
        Me.tsbDefaultTaskDuration.Size = New System.Drawing.Size(40, 21)
        Me.tsbDefaultTaskDuration.ToolTipText = "Default Activity Duration when creating a new Activity"
        '
        'tsbDefaultTaskDurationType
        '
        Me.tsbDefaultTaskDurationType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbDefaultTaskDurationType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiDefaultTaskDurationTypeCal, Me.tsiDefaultTaskDurationTypeWork})
        Me.tsbDefaultTaskDurationType.Image = CType(resources.GetObject("tsbDefaultTaskDurationType.Image"), System.Drawing.Image)
        Me.tsbDefaultTaskDurationType.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDefaultTaskDurationType.Name = "tsbDefaultTaskDurationType"
        Me.tsbDefaultTaskDurationType.Size = New System.Drawing.Size(49, 22)
        Me.tsbDefaultTaskDurationType.Text = "Span"
        Me.tsbDefaultTaskDurationType.ToolTipText = "Duration Type: Calendar Span or Work Span"
        '
        'tsiDefaultTaskDurationTypeCal
        '
        Me.tsiDefaultTaskDurationTypeCal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDefaultTaskDurationTypeCal.Name = "tsiDefaultTaskDurationTypeCal"
        Me.tsiDefaultTaskDurationTypeCal.Size = New System.Drawing.Size(102, 22)
        Me.tsiDefaultTaskDurationTypeCal.Text = "Cal"
        Me.tsiDefaultTaskDurationTypeCal.ToolTipText = "Calendar Span Duration (ignore non-work days)"
        '
        'tsiDefaultTaskDurationTypeWork
        '
        Me.tsiDefaultTaskDurationTypeWork.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDefaultTaskDurationTypeWork.Name = "tsiDefaultTaskDurationTypeWork"
        Me.tsiDefaultTaskDurationTypeWork.Size = New System.Drawing.Size(102, 22)
        Me.tsiDefaultTaskDurationTypeWork.Text = "Work"
        Me.tsiDefaultTaskDurationTypeWork.ToolTipText = "Work Span duration type"
        '
        'tsbDefaultTaskDurationUnits
        '
        Me.tsbDefaultTaskDurationUnits.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbDefaultTaskDurationUnits.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiDefaultTaskDurationUnitsSeconds, Me.tsiDefaultTaskDurationUnitsMinutes, Me.tsiDefaultTaskDurationUnitsHours, Me.tsiDefaultTaskDurationUnitsDays, Me.tsiDefaultTaskDurationUnitsWeeks5d, Me.tsiDefaultTaskDurationUnitsWeeks7d, Me.tsiDefaultTaskDurationUnitsMonths30d, Me.tsiDefaultTaskDurationUnitsYears365d})
        Me.tsbDefaultTaskDurationUnits.Image = CType(resources.GetObject("tsbDefaultTaskDurationUnits.Image"), System.Drawing.Image)
        Me.tsbDefaultTaskDurationUnits.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDefaultTaskDurationUnits.Name = "tsbDefaultTaskDurationUnits"
        Me.tsbDefaultTaskDurationUnits.Size = New System.Drawing.Size(48, 22)
        Me.tsbDefaultTaskDurationUnits.Text = "Days"
        Me.tsbDefaultTaskDurationUnits.ToolTipText = "Duration Units"
        '
        'tsiDefaultTaskDurationUnitsSeconds
        '
        Me.tsiDefaultTaskDurationUnitsSeconds.Name = "tsiDefaultTaskDurationUnitsSeconds"
        Me.tsiDefaultTaskDurationUnitsSeconds.Size = New System.Drawing.Size(134, 22)
        Me.tsiDefaultTaskDurationUnitsSeconds.Text = "Seconds"
        Me.tsiDefaultTaskDurationUnitsSeconds.ToolTipText = "86,400 Seconds per Day"
        '
        'tsiDefaultTaskDurationUnitsMinutes
        '
        Me.tsiDefaultTaskDurationUnitsMinutes.Name = "tsiDefaultTaskDurationUnitsMinutes"
        Me.tsiDefaultTaskDurationUnitsMinutes.Size = New System.Drawing.Size(134, 22)
        Me.tsiDefaultTaskDurationUnitsMinutes.Text = "Minutes"
        '
        'tsiDefaultTaskDurationUnitsHours
        '
        Me.tsiDefaultTaskDurationUnitsHours.Name = "tsiDefaultTaskDurationUnitsHours"
        Me.tsiDefaultTaskDurationUnitsHours.Size = New System.Drawing.Size(134, 22)
        Me.tsiDefaultTaskDurationUnitsHours.Text = "Hours"
        '
        'tsiDefaultTaskDurationUnitsDays
        '
        Me.tsiDefaultTaskDurationUnitsDays.Name = "tsiDefaultTaskDurationUnitsDays"
        Me.tsiDefaultTaskDurationUnitsDays.Size = New System.Drawing.Size(134, 22)
        Me.tsiDefaultTaskDurationUnitsDays.Text = "Days"
        '
        'tsiDefaultTaskDurationUnitsWeeks5d
        '
        Me.tsiDefaultTaskDurationUnitsWeeks5d.Name = "tsiDefaultTaskDurationUnitsWeeks5d"
        Me.tsiDefaultTaskDurationUnitsWeeks5d.Size = New System.Drawing.Size(134, 22)
        Me.tsiDefaultTaskDurationUnitsWeeks5d.Text = "Weeks5d"
        '
        'tsiDefaultTaskDurationUnitsWeeks7d
        '
        Me.tsiDefaultTaskDurationUnitsWeeks7d.Name = "tsiDefaultTaskDurationUnitsWeeks7d"
        Me.tsiDefaultTaskDurationUnitsWeeks7d.Size = New System.Drawing.Size(134, 22)
        Me.tsiDefaultTaskDurationUnitsWeeks7d.Text = "Weeks7d"
        '
        'tsiDefaultTaskDurationUnitsMonths30d
        '
        Me.tsiDefaultTaskDurationUnitsMonths30d.Name = "tsiDefaultTaskDurationUnitsMonths30d"
        Me.tsiDefaultTaskDurationUnitsMonths30d.Size = New System.Drawing.Size(134, 22)
        Me.tsiDefaultTaskDurationUnitsMonths30d.Text = "Months30d"
        '
        'tsiDefaultTaskDurationUnitsYears365d
        '
        Me.tsiDefaultTaskDurationUnitsYears365d.Name = "tsiDefaultTaskDurationUnitsYears365d"
        Me.tsiDefaultTaskDurationUnitsYears365d.Size = New System.Drawing.Size(134, 22)
        Me.tsiDefaultTaskDurationUnitsYears365d.Text = "Years365d"
        '
        'tsbDefaultTaskConstraintType
        '
        Me.tsbDefaultTaskConstraintType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbDefaultTaskConstraintType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiDefaultTaskConstraintASAP, Me.tsiDefaultTaskConstraintALAP, Me.tsiDefaultTaskConstraintMSO, Me.tsiDefaultTaskConstraintMFO, Me.tsiDefaultTaskConstraintSNET, Me.tsiDefaultTaskConstraintSNLT, Me.tsiDefaultTaskConstraintFNET, Me.tsiDefaultTaskConstraintFNLT})
        Me.tsbDefaultTaskConstraintType.Image = CType(resources.GetObject("tsbDefaultTaskConstraintType.Image"), System.Drawing.Image)
        Me.tsbDefaultTaskConstraintType.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDefaultTaskConstraintType.Name = "tsbDefaultTaskConstraintType"
        Me.tsbDefaultTaskConstraintType.Size = New System.Drawing.Size(52, 22)
        Me.tsbDefaultTaskConstraintType.Text = "ASAP"
        Me.tsbDefaultTaskConstraintType.ToolTipText = "Constraint Type"
        '
        'tsiDefaultTaskConstraintASAP
        '
        Me.tsiDefaultTaskConstraintASAP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDefaultTaskConstraintASAP.Name = "tsiDefaultTaskConstraintASAP"
        Me.tsiDefaultTaskConstraintASAP.Size = New System.Drawing.Size(189, 22)
        Me.tsiDefaultTaskConstraintASAP.Text = "As Soon As Possible"
        '
        'tsiDefaultTaskConstraintALAP
        '
        Me.tsiDefaultTaskConstraintALAP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDefaultTaskConstraintALAP.Name = "tsiDefaultTaskConstraintALAP"
        Me.tsiDefaultTaskConstraintALAP.Size = New System.Drawing.Size(189, 22)
        Me.tsiDefaultTaskConstraintALAP.Text = "As Late As Possible"
        '
        'tsiDefaultTaskConstraintMSO
        '
        Me.tsiDefaultTaskConstraintMSO.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDefaultTaskConstraintMSO.Name = "tsiDefaultTaskConstraintMSO"
        Me.tsiDefaultTaskConstraintMSO.Size = New System.Drawing.Size(189, 22)
        Me.tsiDefaultTaskConstraintMSO.Text = "Must Start On"
        '
        'tsiDefaultTaskConstraintMFO
        '
        Me.tsiDefaultTaskConstraintMFO.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDefaultTaskConstraintMFO.Name = "tsiDefaultTaskConstraintMFO"
        Me.tsiDefaultTaskConstraintMFO.Size = New System.Drawing.Size(189, 22)
        Me.tsiDefaultTaskConstraintMFO.Text = "Must Finish On"
        '
        'tsiDefaultTaskConstraintSNET
        '
        Me.tsiDefaultTaskConstraintSNET.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDefaultTaskConstraintSNET.Name = "tsiDefaultTaskConstraintSNET"
        Me.tsiDefaultTaskConstraintSNET.Size = New System.Drawing.Size(189, 22)
        Me.tsiDefaultTaskConstraintSNET.Text = "Start No Earlier Than"
        '
        'tsiDefaultTaskConstraintSNLT
        '
        Me.tsiDefaultTaskConstraintSNLT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDefaultTaskConstraintSNLT.Name = "tsiDefaultTaskConstraintSNLT"
        Me.tsiDefaultTaskConstraintSNLT.Size = New System.Drawing.Size(189, 22)
        Me.tsiDefaultTaskConstraintSNLT.Text = "Start No Later Than"
        '
        'tsiDefaultTaskConstraintFNET
        '
        Me.tsiDefaultTaskConstraintFNET.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDefaultTaskConstraintFNET.Name = "tsiDefaultTaskConstraintFNET"
        Me.tsiDefaultTaskConstraintFNET.Size = New System.Drawing.Size(189, 22)
        Me.tsiDefaultTaskConstraintFNET.Text = "Finish No Earlier Than"
        '
        'tsiDefaultTaskConstraintFNLT
        '
        Me.tsiDefaultTaskConstraintFNLT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsiDefaultTaskConstraintFNLT.Name = "tsiDefaultTaskConstraintFNLT"
        Me.tsiDefaultTaskConstraintFNLT.Size = New System.Drawing.Size(189, 22)
        Me.tsiDefaultTaskConstraintFNLT.Text = "Finish No Later Than"
        '
        'tsbDefaultTaskPropertyClass
        '
        Me.tsbDefaultTaskPropertyClass.BackColor = System.Drawing.SystemColors.Control
        Me.tsbDefaultTaskPropertyClass.Image = CType(resources.GetObject("tsbDefaultTaskPropertyClass.Image"), System.Drawing.Image)
        Me.tsbDefaultTaskPropertyClass.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDefaultTaskPropertyClass.Name = "tsbDefaultTaskPropertyClass"
        Me.tsbDefaultTaskPropertyClass.Size = New System.Drawing.Size(74, 22)
        Me.tsbDefaultTaskPropertyClass.Text = "Default"
        Me.tsbDefaultTaskPropertyClass.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tsbDefaultTaskPropertyClass.ToolTipText = "Property Class Assigned to New Activities"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(6, 25)
        '
        'tslNewLink
        '
        Me.tslNewLink.Name = "tslNewLink"
        Me.tslNewLink.Size = New System.Drawing.Size(59, 22)
        Me.tslNewLink.Text = "New Link:"
        '
        'tsbDefaultLinkType
        '
        Me.tsbDefaultLinkType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiDefaultLinkFF, Me.tsiDefaultLinkFS, Me.tsiDefaultLinkSF, Me.tsiDefaultLinkSS})
        Me.tsbDefaultLinkType.Image = My.Resources.Resources.LinkTypeFS
        Me.tsbDefaultLinkType.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDefaultLinkType.Name = "tsbDefaultLinkType"
        Me.tsbDefaultLinkType.Size = New System.Drawing.Size(48, 22)
        Me.tsbDefaultLinkType.Text = "FS"
        '
        'tsiDefaultLinkFF
        '
        Me.tsiDefaultLinkFF.AutoSize = False
        Me.tsiDefaultLinkFF.Image = My.Resources.Resources.LinkTypeFF
        Me.tsiDefaultLinkFF.Name = "tsiDefaultLinkFF"
        Me.tsiDefaultLinkFF.Size = New System.Drawing.Size(60, 22)
        Me.tsiDefaultLinkFF.Tag = "0"
        Me.tsiDefaultLinkFF.Text = "FF"
        '
        'tsiDefaultLinkFS
        '
        Me.tsiDefaultLinkFS.AutoSize = False
        Me.tsiDefaultLinkFS.Image = My.Resources.Resources.LinkTypeFS
        Me.tsiDefaultLinkFS.Name = "tsiDefaultLinkFS"
        Me.tsiDefaultLinkFS.Size = New System.Drawing.Size(60, 22)
        Me.tsiDefaultLinkFS.Tag = "1"
        Me.tsiDefaultLinkFS.Text = "FS"
        '
        'tsiDefaultLinkSF
        '
        Me.tsiDefaultLinkSF.AutoSize = False
        Me.tsiDefaultLinkSF.Image = My.Resources.Resources.LinkTypeSF
        Me.tsiDefaultLinkSF.Name = "tsiDefaultLinkSF"
        Me.tsiDefaultLinkSF.Size = New System.Drawing.Size(60, 22)
        Me.tsiDefaultLinkSF.Tag = "2"
        Me.tsiDefaultLinkSF.Text = "SF"
        '
        'tsiDefaultLinkSS
        '
        Me.tsiDefaultLinkSS.AutoSize = False
        Me.tsiDefaultLinkSS.Image = My.Resources.Resources.LinkStypeSS
        Me.tsiDefaultLinkSS.Name = "tsiDefaultLinkSS"
        Me.tsiDefaultLinkSS.Size = New System.Drawing.Size(60, 22)
        Me.tsiDefaultLinkSS.Tag = "3"
        Me.tsiDefaultLinkSS.Text = "SS"
        '
        'tsExpandCollapseBands
        '
        Me.tsExpandCollapseBands.Dock = System.Windows.Forms.DockStyle.None
        Me.tsExpandCollapseBands.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsExpandCollapseBands.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbExpandAll, Me.tsbCollapseAll, Me.tsCboActiveBand, Me.tsbActiveBandGo, Me.tsbBandCheckOut, Me.tsbBandCheckIn})
        Me.tsExpandCollapseBands.Location = New System.Drawing.Point(0, 0)
        Me.tsExpandCollapseBands.Name = "tsExpandCollapseBands"
        Me.tsExpandCollapseBands.Size = New System.Drawing.Size(427, 25)
        Me.tsExpandCollapseBands.TabIndex = 2
        '
        'tsbExpandAll
        '
        Me.tsbExpandAll.AutoSize = False
        Me.tsbExpandAll.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tsbExpandAll.Image = My.Resources.Resources.PlusSm
        Me.tsbExpandAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExpandAll.Name = "tsbExpandAll"
        Me.tsbExpandAll.Size = New System.Drawing.Size(41, 20)
        Me.tsbExpandAll.Text = "All"
        Me.tsbExpandAll.ToolTipText = "Expand All Bands"
        '
        'tsbCollapseAll
        '
        Me.tsbCollapseAll.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tsbCollapseAll.Image = My.Resources.Resources.MinusSm
        Me.tsbCollapseAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCollapseAll.Name = "tsbCollapseAll"
        Me.tsbCollapseAll.Size = New System.Drawing.Size(41, 22)
        Me.tsbCollapseAll.Text = "All"
        Me.tsbCollapseAll.ToolTipText = "Collapse All Bands"
        '
        'tsCboActiveBand
        '
        Me.tsCboActiveBand.AutoSize = False
        Me.tsCboActiveBand.DropDownWidth = 250
        Me.tsCboActiveBand.Name = "tsCboActiveBand"
        Me.tsCboActiveBand.Size = New System.Drawing.Size(200, 23)
        Me.tsCboActiveBand.ToolTipText = "The active band to apply edit actions."
        '
        'tsbActiveBandGo
        '
        Me.tsbActiveBandGo.Image = CType(resources.GetObject("tsbActiveBandGo.Image"), System.Drawing.Image)
        Me.tsbActiveBandGo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbActiveBandGo.Name = "tsbActiveBandGo"
        Me.tsbActiveBandGo.Size = New System.Drawing.Size(56, 22)
        Me.tsbActiveBandGo.Text = "GoTo"
        Me.tsbActiveBandGo.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tsbActiveBandGo.ToolTipText = "Display the Active Band in the Chart Area"
        '
        'tsbBandCheckOut
        '
        Me.tsbBandCheckOut.Image = CType(resources.GetObject("tsbBandCheckOut.Image"), System.Drawing.Image)
        Me.tsbBandCheckOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandCheckOut.Name = "tsbBandCheckOut"
        Me.tsbBandCheckOut.Size = New System.Drawing.Size(47, 22)
        Me.tsbBandCheckOut.Text = "Out"
        Me.tsbBandCheckOut.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tsbBandCheckOut.ToolTipText = "Check Out Band to Edit"
        '
        'tsbBandCheckIn
        '
        Me.tsbBandCheckIn.Image = CType(resources.GetObject("tsbBandCheckIn.Image"), System.Drawing.Image)
        Me.tsbBandCheckIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBandCheckIn.Name = "tsbBandCheckIn"
        Me.tsbBandCheckIn.Size = New System.Drawing.Size(37, 22)
        Me.tsbBandCheckIn.Text = "In"
        Me.tsbBandCheckIn.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.tsbBandCheckIn.ToolTipText = "Check In Band After Editing"
        '
        'tsTaskSnap
        '
        Me.tsTaskSnap.AllowItemReorder = True
        Me.tsTaskSnap.Dock = System.Windows.Forms.DockStyle.None
        Me.tsTaskSnap.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSnapsWorkdays, Me.tsbSnaps})
        Me.tsTaskSnap.Location = New System.Drawing.Point(0, 3)
        Me.tsTaskSnap.Name = "tsTaskSnap"
        Me.tsTaskSnap.Size = New System.Drawing.Size(33, 57)
        Me.tsTaskSnap.TabIndex = 5
        '
        'tsbSnapsWorkdays
        '
        Me.tsbSnapsWorkdays.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSnapsWorkdays.Image = My.Resources.Resources.NoStartFinishOnNonWorkday
        Me.tsbSnapsWorkdays.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSnapsWorkdays.Name = "tsbSnapsWorkdays"
        Me.tsbSnapsWorkdays.Size = New System.Drawing.Size(31, 20)
        Me.tsbSnapsWorkdays.Text = "ToolStripButton1"
        Me.tsbSnapsWorkdays.ToolTipText = "Prevent Calendar Span Activities from Start or Finish on Non-Working Days"
        '
        'tsbSnaps
        '
        Me.tsbSnaps.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSnaps.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSnapsYear, Me.tsbSnapsQuarter, Me.tsbSnapsMonth, Me.tsbSnapsWeek, Me.tsbSnapsDay, Me.tsbSnapsHour, Me.tsbSnapsMinute, Me.tsbSnapsSecond})
        Me.tsbSnaps.Image = My.Resources.Resources.SnapToDay
        Me.tsbSnaps.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSnaps.Name = "tsbSnaps"
        Me.tsbSnaps.Size = New System.Drawing.Size(31, 20)
        Me.tsbSnaps.Text = "ToolStripSplitButton1"
        Me.tsbSnaps.ToolTipText = "Force Activities Start or Finish to Snap to Time Unit"
        '
        'tsbSnapsYear
        '
        Me.tsbSnapsYear.Image = My.Resources.Resources.SnapToYear
        Me.tsbSnapsYear.Name = "tsbSnapsYear"
        Me.tsbSnapsYear.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsYear.Text = "Year Snap"
        Me.tsbSnapsYear.ToolTipText = "Snap Activities to the Nearest Year Boundary"
        '
        'tsbSnapsQuarter
        '
        Me.tsbSnapsQuarter.Image = My.Resources.Resources.SnapToQuarter
        Me.tsbSnapsQuarter.Name = "tsbSnapsQuarter"
        Me.tsbSnapsQuarter.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsQuarter.Text = "Quarter Snap"
        Me.tsbSnapsQuarter.ToolTipText = "Snap Activities to the Nearest Quarter Boundary"
        '
        'tsbSnapsMonth
        '
        Me.tsbSnapsMonth.Image = My.Resources.Resources.SnapToMonth
        Me.tsbSnapsMonth.Name = "tsbSnapsMonth"
        Me.tsbSnapsMonth.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsMonth.Text = "Month Snap"
        Me.tsbSnapsMonth.ToolTipText = "Snap Activities to the Nearest Month Boundary"
        '
        'tsbSnapsWeek
        '
        Me.tsbSnapsWeek.Image = My.Resources.Resources.SnapToWeek
        Me.tsbSnapsWeek.Name = "tsbSnapsWeek"
        Me.tsbSnapsWeek.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsWeek.Text = "Week Snap"
        Me.tsbSnapsWeek.ToolTipText = "Snap Activities to the Nearest Week Boundary"
        '
        'tsbSnapsDay
        '
        Me.tsbSnapsDay.Image = My.Resources.Resources.SnapToDay
        Me.tsbSnapsDay.Name = "tsbSnapsDay"
        Me.tsbSnapsDay.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsDay.Text = "Day Snap"
        Me.tsbSnapsDay.ToolTipText = "Snap Activities to the Nearest Day Boundary"
        '
        'tsbSnapsHour
        '
        Me.tsbSnapsHour.Image = My.Resources.Resources.SnapToHour
        Me.tsbSnapsHour.Name = "tsbSnapsHour"
        Me.tsbSnapsHour.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsHour.Text = "Hour Snap"
        Me.tsbSnapsHour.ToolTipText = "Snap Activities to the Nearest Hour Boundary"
        '
        'tsbSnapsMinute
        '
        Me.tsbSnapsMinute.Image = My.Resources.Resources.SnapToMinute
        Me.tsbSnapsMinute.Name = "tsbSnapsMinute"
        Me.tsbSnapsMinute.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsMinute.Text = "Minute Snap"
        Me.tsbSnapsMinute.ToolTipText = "Snap Activities to the Nearest Minute Boundary"
        '
        'tsbSnapsSecond
        '
        Me.tsbSnapsSecond.Image = My.Resources.Resources.SnapToSecond
        Me.tsbSnapsSecond.Name = "tsbSnapsSecond"
        Me.tsbSnapsSecond.Size = New System.Drawing.Size(143, 22)
        Me.tsbSnapsSecond.Text = "Second Snap"
        Me.tsbSnapsSecond.ToolTipText = "Snap Activities to the Nearest Second Boundary"
        '
        'tsPrintZones
        '
        Me.tsPrintZones.AllowItemReorder = True
        Me.tsPrintZones.Dock = System.Windows.Forms.DockStyle.None
        Me.tsPrintZones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPrintZoneNew, Me.tsbPrintZoneHide})
        Me.tsPrintZones.Location = New System.Drawing.Point(0, 98)
        Me.tsPrintZones.Name = "tsPrintZones"
        Me.tsPrintZones.Size = New System.Drawing.Size(24, 57)
        Me.tsPrintZones.TabIndex = 6
        '
        'tsbPrintZoneNew
        '
        Me.tsbPrintZoneNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintZoneNew.Image = CType(resources.GetObject("tsbPrintZoneNew.Image"), System.Drawing.Image)
        Me.tsbPrintZoneNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintZoneNew.Name = "tsbPrintZoneNew"
        Me.tsbPrintZoneNew.Size = New System.Drawing.Size(22, 20)
        Me.tsbPrintZoneNew.Text = "ToolStripButton1"
        Me.tsbPrintZoneNew.ToolTipText = "Create a new Print Zone"
        '
        'tsbPrintZoneHide
        '
        Me.tsbPrintZoneHide.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintZoneHide.Image = CType(resources.GetObject("tsbPrintZoneHide.Image"), System.Drawing.Image)
        Me.tsbPrintZoneHide.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintZoneHide.Name = "tsbPrintZoneHide"
        Me.tsbPrintZoneHide.Size = New System.Drawing.Size(22, 20)
        Me.tsbPrintZoneHide.Text = "ToolStripButton1"
        Me.tsbPrintZoneHide.ToolTipText = "Hide / Show Print Zones"
        '
        'tsTaskPropertiesMove
        '
        Me.tsTaskPropertiesMove.AllowItemReorder = True
        Me.tsTaskPropertiesMove.Dock = System.Windows.Forms.DockStyle.None
        Me.tsTaskPropertiesMove.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbLock, Me.tsbLockDay, Me.tsbLockRow, Me.ToolStripSeparator43, Me.tsbMaintainPredIntegrity, Me.tsbMaintainSuccIntegrity, Me.tsbForcePredIntegrity, Me.tsbForceSuccIntegrity, Me.ToolStripSeparator14, Me.tsbClearImpactedTasks, Me.tsbAllowStartedTaskMove, Me.tsbOnTaskMoveKeepDuration})
        Me.tsTaskPropertiesMove.Location = New System.Drawing.Point(0, 3)
        Me.tsTaskPropertiesMove.Name = "tsTaskPropertiesMove"
        Me.tsTaskPropertiesMove.Size = New System.Drawing.Size(24, 253)
        Me.tsTaskPropertiesMove.TabIndex = 48
        '
        'tsbLock
        '
        Me.tsbLock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLock.Image = My.Resources.Resources.ProtectFormHS
        Me.tsbLock.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLock.Name = "tsbLock"
        Me.tsbLock.Size = New System.Drawing.Size(22, 20)
        Me.tsbLock.ToolTipText = "Toggle the 'Lock In Place' for Selected Activities or Bands"
        '
        'tsbLockDay
        '
        Me.tsbLockDay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLockDay.Image = CType(resources.GetObject("tsbLockDay.Image"), System.Drawing.Image)
        Me.tsbLockDay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLockDay.Name = "tsbLockDay"
        Me.tsbLockDay.Size = New System.Drawing.Size(22, 20)
        Me.tsbLockDay.Text = "ToolStripButton1"
        Me.tsbLockDay.ToolTipText = "Day Lock prevents movements to other days"
        '
        'tsbLockRow
        '
        Me.tsbLockRow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLockRow.Image = CType(resources.GetObject("tsbLockRow.Image"), System.Drawing.Image)
        Me.tsbLockRow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLockRow.Name = "tsbLockRow"
        Me.tsbLockRow.Size = New System.Drawing.Size(22, 20)
        Me.tsbLockRow.Text = "ToolStripButton1"
        Me.tsbLockRow.ToolTipText = "Row Lock prevents movements to other rows"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(22, 6)
        '
        'tsbMaintainPredIntegrity
        '
        Me.tsbMaintainPredIntegrity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMaintainPredIntegrity.Image = CType(resources.GetObject("tsbMaintainPredIntegrity.Image"), System.Drawing.Image)
        Me.tsbMaintainPredIntegrity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMaintainPredIntegrity.Name = "tsbMaintainPredIntegrity"
        Me.tsbMaintainPredIntegrity.Size = New System.Drawing.Size(22, 20)
        Me.tsbMaintainPredIntegrity.ToolTipText = "Maintain Predecessor Integrity on Activity Move"
        '
        'tsbMaintainSuccIntegrity
        '
        Me.tsbMaintainSuccIntegrity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMaintainSuccIntegrity.Image = CType(resources.GetObject("tsbMaintainSuccIntegrity.Image"), System.Drawing.Image)
        Me.tsbMaintainSuccIntegrity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMaintainSuccIntegrity.Name = "tsbMaintainSuccIntegrity"
        Me.tsbMaintainSuccIntegrity.Size = New System.Drawing.Size(22, 20)
        Me.tsbMaintainSuccIntegrity.ToolTipText = "Maintain Successor Integrity on Activity Move"
        '
        'tsbForcePredIntegrity
        '
        Me.tsbForcePredIntegrity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbForcePredIntegrity.Image = CType(resources.GetObject("tsbForcePredIntegrity.Image"), System.Drawing.Image)
        Me.tsbForcePredIntegrity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbForcePredIntegrity.Name = "tsbForcePredIntegrity"
        Me.tsbForcePredIntegrity.Size = New System.Drawing.Size(22, 20)
        Me.tsbForcePredIntegrity.Text = "ToolStripButton1"
        Me.tsbForcePredIntegrity.ToolTipText = "Enforce Predecessor Integrity for Selected Band or All Bands"
        '
        'tsbForceSuccIntegrity
        '
        Me.tsbForceSuccIntegrity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbForceSuccIntegrity.Image = CType(resources.GetObject("tsbForceSuccIntegrity.Image"), System.Drawing.Image)
        Me.tsbForceSuccIntegrity.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbForceSuccIntegrity.Name = "tsbForceSuccIntegrity"
        Me.tsbForceSuccIntegrity.Size = New System.Drawing.Size(22, 20)
        Me.tsbForceSuccIntegrity.Text = "ToolStripButton1"
        Me.tsbForceSuccIntegrity.ToolTipText = "Enforce Successor Integrity for Selected Band or All Bands"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(22, 6)
        '
        'tsbClearImpactedTasks
        '
        Me.tsbClearImpactedTasks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClearImpactedTasks.Image = My.Resources.Resources.ImpactedTasksClear
        Me.tsbClearImpactedTasks.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearImpactedTasks.Name = "tsbClearImpactedTasks"
        Me.tsbClearImpactedTasks.Size = New System.Drawing.Size(22, 20)
        Me.tsbClearImpactedTasks.Text = "Clear Impacted Activities Display (when an Activity is moved from a predecessor o" & _
            "r successor relation)"
        Me.tsbClearImpactedTasks.ToolTipText = "Clear Impacted Activities"
        '
        'tsbAllowStartedTaskMove
        '
        Me.tsbAllowStartedTaskMove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAllowStartedTaskMove.Image = My.Resources.Resources.AllowStartedTaskMove
        Me.tsbAllowStartedTaskMove.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAllowStartedTaskMove.Name = "tsbAllowStartedTaskMove"
        Me.tsbAllowStartedTaskMove.Size = New System.Drawing.Size(22, 20)
        Me.tsbAllowStartedTaskMove.ToolTipText = "Allow an Activity that has been started to be moved"
        '
        'tsbOnTaskMoveKeepDuration
        '
        Me.tsbOnTaskMoveKeepDuration.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOnTaskMoveKeepDuration.Image = My.Resources.Resources.OnTaskMoveMaintainDuration
        Me.tsbOnTaskMoveKeepDuration.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOnTaskMoveKeepDuration.Name = "tsbOnTaskMoveKeepDuration"
        Me.tsbOnTaskMoveKeepDuration.Size = New System.Drawing.Size(22, 20)
    End Sub

End Class
