Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class frmTaskClass
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskClass))
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.cboProperties = New System.Windows.Forms.ComboBox
        Me.rbnDurationTypeSpan = New System.Windows.Forms.RadioButton
        Me.rbnDurationTypeWork = New System.Windows.Forms.RadioButton
        Me.cboClassCalendar = New System.Windows.Forms.ComboBox
        Me.txtPropertiesID = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblCalendarGUID = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblClassGUID = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange = New System.Windows.Forms.CheckBox
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.cboTaskLineStyle = New System.Windows.Forms.ComboBox
        Me.txtNormalTaskColor = New System.Windows.Forms.TextBox
        Me.txtTaskLineColor = New System.Windows.Forms.TextBox
        Me.nudTaskLineWidth = New System.Windows.Forms.NumericUpDown
        Me.pbxTaskLineStyle = New System.Windows.Forms.PictureBox
        Me.lblTaskDisplayLineWidthUnits = New System.Windows.Forms.Label
        Me.lblNormalTaskColor = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.GroupBox30 = New System.Windows.Forms.GroupBox
        Me.nudTaskProgressLineOffset = New System.Windows.Forms.NumericUpDown
        Me.cboTaskProgressLineStyle = New System.Windows.Forms.ComboBox
        Me.txtTaskCompleteColor = New System.Windows.Forms.TextBox
        Me.nudTaskProgressLineWidth = New System.Windows.Forms.NumericUpDown
        Me.pbxTaskProgressLineStyle = New System.Windows.Forms.PictureBox
        Me.Label148 = New System.Windows.Forms.Label
        Me.txtTaskProgressLineColor = New System.Windows.Forms.TextBox
        Me.pbxTaskProgressLineHatch = New System.Windows.Forms.PictureBox
        Me.lblTaskDisplayProgressLineWidthUnits = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.Label149 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.gbClassActivityName = New System.Windows.Forms.GroupBox
        Me.nudTaskNameYOffsetInches = New System.Windows.Forms.NumericUpDown
        Me.nudTaskNameXOffsetInches = New System.Windows.Forms.NumericUpDown
        Me.rbnTaskNameFixed = New System.Windows.Forms.RadioButton
        Me.rbnTaskNameAutoScale = New System.Windows.Forms.RadioButton
        Me.rbnTaskNameAutoSize = New System.Windows.Forms.RadioButton
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.nudTaskNameMinLength = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.pbxTaskName = New System.Windows.Forms.PictureBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtTaskNameBackColor = New System.Windows.Forms.TextBox
        Me.Label181 = New System.Windows.Forms.Label
        Me.txtTaskNameFontColor = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.tbarTaskNameBackTransparency = New System.Windows.Forms.TrackBar
        Me.chkTaskNameAllCaps = New System.Windows.Forms.CheckBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.nudTaskNameBorderWidth = New System.Windows.Forms.NumericUpDown
        Me.txtTaskNameBorderColor = New System.Windows.Forms.TextBox
        Me.chkTaskNameShowBorder = New System.Windows.Forms.CheckBox
        Me.Label180 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.btnNew = New System.Windows.Forms.Button
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.nudMileStoneRotation = New System.Windows.Forms.NumericUpDown
        Me.nudMileStoneHeight = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rbnMilestoneLocationRowTop = New System.Windows.Forms.RadioButton
        Me.rbnMilestoneLocationRowCenter = New System.Windows.Forms.RadioButton
        Me.rbnMilestoneLocationRowBottom = New System.Windows.Forms.RadioButton
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.rbnMileStoneLocationDayEnd = New System.Windows.Forms.RadioButton
        Me.rbnMileStoneLocationDayCenter = New System.Windows.Forms.RadioButton
        Me.rbnMileStoneLocationDayStart = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label187 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label186 = New System.Windows.Forms.Label
        Me.txtMileStoneCompleteColor = New System.Windows.Forms.TextBox
        Me.tbarMileStoneFillTransparency = New System.Windows.Forms.TrackBar
        Me.txtMileStoneFillColor = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cboMileStoneBorderLineStyle = New System.Windows.Forms.ComboBox
        Me.txtMileStoneBorderColor = New System.Windows.Forms.TextBox
        Me.nudMileStoneBorderLineWidth = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.pbxMileStoneBorderLineStyle = New System.Windows.Forms.PictureBox
        Me.cboMileStoneSymbolStyle = New System.Windows.Forms.ComboBox
        Me.gbMileStoneName = New System.Windows.Forms.GroupBox
        Me.nudMileStoneNameYOffsetInches = New System.Windows.Forms.NumericUpDown
        Me.nudMileStoneNameXOffsetInches = New System.Windows.Forms.NumericUpDown
        Me.rbnMileStoneNameFixed = New System.Windows.Forms.RadioButton
        Me.rbnMileStoneNameAutoScale = New System.Windows.Forms.RadioButton
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.nudMileStoneNameMinLength = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.pbxMileStoneName = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtMileStoneNameBackColor = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkMileStoneNameAllCaps = New System.Windows.Forms.CheckBox
        Me.txtMileStoneNameColor = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.tbarMileStoneNameBackTransparency = New System.Windows.Forms.TrackBar
        Me.nudMileStoneNameBorderWidth = New System.Windows.Forms.NumericUpDown
        Me.txtMileStoneNameBorderColor = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkMileStoneNameShowBorder = New System.Windows.Forms.CheckBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.gbxNormalTaskStyle = New System.Windows.Forms.GroupBox
        Me.nudTaskRectangleHeight = New System.Windows.Forms.NumericUpDown
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.rbnTaskStyleRectangle = New System.Windows.Forms.RadioButton
        Me.rbnTaskStyleLineSqRnd = New System.Windows.Forms.RadioButton
        Me.rbnTaskStyleLineRound = New System.Windows.Forms.RadioButton
        Me.rbnTaskStyleLineSquare = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.cboTaskNameBorderStyle = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cboMileStoneNameBorderStyle = New System.Windows.Forms.ComboBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.Panel5.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        CType(Me.nudTaskLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxTaskLineStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox30.SuspendLayout()
        CType(Me.nudTaskProgressLineOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTaskProgressLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxTaskProgressLineStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxTaskProgressLineHatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbClassActivityName.SuspendLayout()
        CType(Me.nudTaskNameYOffsetInches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTaskNameXOffsetInches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTaskNameMinLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxTaskName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarTaskNameBackTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTaskNameBorderWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudMileStoneRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMileStoneHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.tbarMileStoneFillTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nudMileStoneBorderLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxMileStoneBorderLineStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMileStoneName.SuspendLayout()
        CType(Me.nudMileStoneNameYOffsetInches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMileStoneNameXOffsetInches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMileStoneNameMinLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxMileStoneName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarMileStoneNameBackTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMileStoneNameBorderWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxNormalTaskStyle.SuspendLayout()
        CType(Me.nudTaskRectangleHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.cboProperties)
        Me.Panel5.Controls.Add(Me.rbnDurationTypeSpan)
        Me.Panel5.Controls.Add(Me.rbnDurationTypeWork)
        Me.Panel5.Controls.Add(Me.cboClassCalendar)
        Me.Panel5.Controls.Add(Me.txtPropertiesID)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.lblCalendarGUID)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.lblClassGUID)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.chkCalendarUpdateForActivitiesOnClassCalendarChange)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(770, 55)
        Me.Panel5.TabIndex = 1
        Me.Panel5.TabStop = True
        '
        'cboProperties
        '
        Me.cboProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProperties.FormattingEnabled = True
        Me.cboProperties.Location = New System.Drawing.Point(42, 22)
        Me.cboProperties.Name = "cboProperties"
        Me.cboProperties.Size = New System.Drawing.Size(281, 21)
        Me.cboProperties.TabIndex = 67
        Me.cboProperties.TabStop = False
        '
        'rbnDurationTypeSpan
        '
        Me.rbnDurationTypeSpan.AutoSize = True
        Me.rbnDurationTypeSpan.Location = New System.Drawing.Point(652, 21)
        Me.rbnDurationTypeSpan.Name = "rbnDurationTypeSpan"
        Me.rbnDurationTypeSpan.Size = New System.Drawing.Size(110, 17)
        Me.rbnDurationTypeSpan.TabIndex = 66
        Me.rbnDurationTypeSpan.Text = "Calendar Duration"
        Me.rbnDurationTypeSpan.UseVisualStyleBackColor = True
        '
        'rbnDurationTypeWork
        '
        Me.rbnDurationTypeWork.AutoSize = True
        Me.rbnDurationTypeWork.Location = New System.Drawing.Point(552, 21)
        Me.rbnDurationTypeWork.Name = "rbnDurationTypeWork"
        Me.rbnDurationTypeWork.Size = New System.Drawing.Size(94, 17)
        Me.rbnDurationTypeWork.TabIndex = 65
        Me.rbnDurationTypeWork.Text = "Work Duration"
        Me.rbnDurationTypeWork.UseVisualStyleBackColor = True
        '
        'cboClassCalendar
        '
        Me.cboClassCalendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboClassCalendar.FormattingEnabled = True
        Me.cboClassCalendar.Location = New System.Drawing.Point(329, 21)
        Me.cboClassCalendar.Name = "cboClassCalendar"
        Me.cboClassCalendar.Size = New System.Drawing.Size(216, 21)
        Me.cboClassCalendar.TabIndex = 12
        Me.cboClassCalendar.TabStop = False
        '
        'txtPropertiesID
        '
        Me.txtPropertiesID.Enabled = False
        Me.txtPropertiesID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropertiesID.Location = New System.Drawing.Point(4, 22)
        Me.txtPropertiesID.Name = "txtPropertiesID"
        Me.txtPropertiesID.Size = New System.Drawing.Size(32, 20)
        Me.txtPropertiesID.TabIndex = 2
        Me.txtPropertiesID.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(1, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "#:"
        '
        'lblCalendarGUID
        '
        Me.lblCalendarGUID.AutoSize = True
        Me.lblCalendarGUID.Location = New System.Drawing.Point(411, 6)
        Me.lblCalendarGUID.Name = "lblCalendarGUID"
        Me.lblCalendarGUID.Size = New System.Drawing.Size(45, 13)
        Me.lblCalendarGUID.TabIndex = 69
        Me.lblCalendarGUID.Text = "Label39"
        Me.lblCalendarGUID.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(326, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 13)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "Class Calendar:"
        '
        'lblClassGUID
        '
        Me.lblClassGUID.AutoSize = True
        Me.lblClassGUID.Location = New System.Drawing.Point(105, 6)
        Me.lblClassGUID.Name = "lblClassGUID"
        Me.lblClassGUID.Size = New System.Drawing.Size(44, 13)
        Me.lblClassGUID.TabIndex = 68
        Me.lblClassGUID.Text = "lblGUID"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(39, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 13)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "Class Name:"
        '
        'chkCalendarUpdateForActivitiesOnClassCalendarChange
        '
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.Location = New System.Drawing.Point(531, 3)
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.Name = "chkCalendarUpdateForActivitiesOnClassCalendarChange"
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.Size = New System.Drawing.Size(231, 20)
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.TabIndex = 70
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.Text = "Update Activities in Class to Class Calendar"
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox28.Controls.Add(Me.cboTaskLineStyle)
        Me.GroupBox28.Controls.Add(Me.txtNormalTaskColor)
        Me.GroupBox28.Controls.Add(Me.txtTaskLineColor)
        Me.GroupBox28.Controls.Add(Me.nudTaskLineWidth)
        Me.GroupBox28.Controls.Add(Me.pbxTaskLineStyle)
        Me.GroupBox28.Controls.Add(Me.lblTaskDisplayLineWidthUnits)
        Me.GroupBox28.Controls.Add(Me.lblNormalTaskColor)
        Me.GroupBox28.Controls.Add(Me.Label118)
        Me.GroupBox28.Controls.Add(Me.Label140)
        Me.GroupBox28.Controls.Add(Me.Label134)
        Me.GroupBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.Location = New System.Drawing.Point(2, 141)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(379, 71)
        Me.GroupBox28.TabIndex = 17
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Class Activity Display Line"
        '
        'cboTaskLineStyle
        '
        Me.cboTaskLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaskLineStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTaskLineStyle.FormattingEnabled = True
        Me.cboTaskLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboTaskLineStyle.Location = New System.Drawing.Point(84, 29)
        Me.cboTaskLineStyle.Name = "cboTaskLineStyle"
        Me.cboTaskLineStyle.Size = New System.Drawing.Size(111, 21)
        Me.cboTaskLineStyle.TabIndex = 24
        '
        'txtNormalTaskColor
        '
        Me.txtNormalTaskColor.BackColor = System.Drawing.Color.AntiqueWhite
        Me.txtNormalTaskColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNormalTaskColor.Location = New System.Drawing.Point(45, 29)
        Me.txtNormalTaskColor.Name = "txtNormalTaskColor"
        Me.txtNormalTaskColor.Size = New System.Drawing.Size(36, 20)
        Me.txtNormalTaskColor.TabIndex = 18
        '
        'txtTaskLineColor
        '
        Me.txtTaskLineColor.BackColor = System.Drawing.Color.Black
        Me.txtTaskLineColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaskLineColor.Location = New System.Drawing.Point(6, 29)
        Me.txtTaskLineColor.Name = "txtTaskLineColor"
        Me.txtTaskLineColor.Size = New System.Drawing.Size(36, 20)
        Me.txtTaskLineColor.TabIndex = 10
        '
        'nudTaskLineWidth
        '
        Me.nudTaskLineWidth.DecimalPlaces = 2
        Me.nudTaskLineWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTaskLineWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskLineWidth.Location = New System.Drawing.Point(198, 29)
        Me.nudTaskLineWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudTaskLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskLineWidth.Name = "nudTaskLineWidth"
        Me.nudTaskLineWidth.Size = New System.Drawing.Size(57, 20)
        Me.nudTaskLineWidth.TabIndex = 13
        Me.nudTaskLineWidth.Value = New Decimal(New Integer() {3, 0, 0, 131072})
        '
        'pbxTaskLineStyle
        '
        Me.pbxTaskLineStyle.BackColor = System.Drawing.Color.White
        Me.pbxTaskLineStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxTaskLineStyle.Location = New System.Drawing.Point(269, 9)
        Me.pbxTaskLineStyle.Name = "pbxTaskLineStyle"
        Me.pbxTaskLineStyle.Size = New System.Drawing.Size(106, 55)
        Me.pbxTaskLineStyle.TabIndex = 11
        Me.pbxTaskLineStyle.TabStop = False
        '
        'lblTaskDisplayLineWidthUnits
        '
        Me.lblTaskDisplayLineWidthUnits.AutoSize = True
        Me.lblTaskDisplayLineWidthUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskDisplayLineWidthUnits.Location = New System.Drawing.Point(254, 36)
        Me.lblTaskDisplayLineWidthUnits.Name = "lblTaskDisplayLineWidthUnits"
        Me.lblTaskDisplayLineWidthUnits.Size = New System.Drawing.Size(15, 13)
        Me.lblTaskDisplayLineWidthUnits.TabIndex = 17
        Me.lblTaskDisplayLineWidthUnits.Text = "in"
        '
        'lblNormalTaskColor
        '
        Me.lblNormalTaskColor.AutoSize = True
        Me.lblNormalTaskColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNormalTaskColor.Location = New System.Drawing.Point(42, 16)
        Me.lblNormalTaskColor.Name = "lblNormalTaskColor"
        Me.lblNormalTaskColor.Size = New System.Drawing.Size(22, 13)
        Me.lblNormalTaskColor.TabIndex = 19
        Me.lblNormalTaskColor.Text = "Fill:"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(81, 16)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(33, 13)
        Me.Label118.TabIndex = 12
        Me.Label118.Text = "Style:"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label140.Location = New System.Drawing.Point(4, 16)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(30, 13)
        Me.Label140.TabIndex = 5
        Me.Label140.Text = "Line:"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.Location = New System.Drawing.Point(196, 16)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(38, 13)
        Me.Label134.TabIndex = 14
        Me.Label134.Text = "Width:"
        '
        'GroupBox30
        '
        Me.GroupBox30.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox30.Controls.Add(Me.nudTaskProgressLineOffset)
        Me.GroupBox30.Controls.Add(Me.cboTaskProgressLineStyle)
        Me.GroupBox30.Controls.Add(Me.txtTaskCompleteColor)
        Me.GroupBox30.Controls.Add(Me.nudTaskProgressLineWidth)
        Me.GroupBox30.Controls.Add(Me.pbxTaskProgressLineStyle)
        Me.GroupBox30.Controls.Add(Me.Label148)
        Me.GroupBox30.Controls.Add(Me.txtTaskProgressLineColor)
        Me.GroupBox30.Controls.Add(Me.pbxTaskProgressLineHatch)
        Me.GroupBox30.Controls.Add(Me.lblTaskDisplayProgressLineWidthUnits)
        Me.GroupBox30.Controls.Add(Me.Label8)
        Me.GroupBox30.Controls.Add(Me.Label147)
        Me.GroupBox30.Controls.Add(Me.Label149)
        Me.GroupBox30.Controls.Add(Me.Label35)
        Me.GroupBox30.Controls.Add(Me.Label36)
        Me.GroupBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox30.Location = New System.Drawing.Point(2, 213)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(379, 77)
        Me.GroupBox30.TabIndex = 18
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Class Progress Display Line"
        '
        'nudTaskProgressLineOffset
        '
        Me.nudTaskProgressLineOffset.DecimalPlaces = 2
        Me.nudTaskProgressLineOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTaskProgressLineOffset.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskProgressLineOffset.Location = New System.Drawing.Point(197, 54)
        Me.nudTaskProgressLineOffset.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudTaskProgressLineOffset.Minimum = New Decimal(New Integer() {6, 0, 0, -2147483648})
        Me.nudTaskProgressLineOffset.Name = "nudTaskProgressLineOffset"
        Me.nudTaskProgressLineOffset.Size = New System.Drawing.Size(56, 20)
        Me.nudTaskProgressLineOffset.TabIndex = 52
        Me.nudTaskProgressLineOffset.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'cboTaskProgressLineStyle
        '
        Me.cboTaskProgressLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaskProgressLineStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTaskProgressLineStyle.FormattingEnabled = True
        Me.cboTaskProgressLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot", "Pattern"})
        Me.cboTaskProgressLineStyle.Location = New System.Drawing.Point(84, 32)
        Me.cboTaskProgressLineStyle.Name = "cboTaskProgressLineStyle"
        Me.cboTaskProgressLineStyle.Size = New System.Drawing.Size(111, 21)
        Me.cboTaskProgressLineStyle.TabIndex = 25
        '
        'txtTaskCompleteColor
        '
        Me.txtTaskCompleteColor.BackColor = System.Drawing.Color.ForestGreen
        Me.txtTaskCompleteColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaskCompleteColor.Location = New System.Drawing.Point(45, 31)
        Me.txtTaskCompleteColor.Name = "txtTaskCompleteColor"
        Me.txtTaskCompleteColor.Size = New System.Drawing.Size(36, 20)
        Me.txtTaskCompleteColor.TabIndex = 20
        '
        'nudTaskProgressLineWidth
        '
        Me.nudTaskProgressLineWidth.DecimalPlaces = 2
        Me.nudTaskProgressLineWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTaskProgressLineWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskProgressLineWidth.Location = New System.Drawing.Point(197, 31)
        Me.nudTaskProgressLineWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudTaskProgressLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskProgressLineWidth.Name = "nudTaskProgressLineWidth"
        Me.nudTaskProgressLineWidth.Size = New System.Drawing.Size(57, 20)
        Me.nudTaskProgressLineWidth.TabIndex = 13
        Me.nudTaskProgressLineWidth.Value = New Decimal(New Integer() {5, 0, 0, 131072})
        '
        'pbxTaskProgressLineStyle
        '
        Me.pbxTaskProgressLineStyle.BackColor = System.Drawing.Color.White
        Me.pbxTaskProgressLineStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxTaskProgressLineStyle.Location = New System.Drawing.Point(268, 13)
        Me.pbxTaskProgressLineStyle.Name = "pbxTaskProgressLineStyle"
        Me.pbxTaskProgressLineStyle.Size = New System.Drawing.Size(107, 59)
        Me.pbxTaskProgressLineStyle.TabIndex = 11
        Me.pbxTaskProgressLineStyle.TabStop = False
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.Location = New System.Drawing.Point(85, 16)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(33, 13)
        Me.Label148.TabIndex = 12
        Me.Label148.Text = "Style:"
        '
        'txtTaskProgressLineColor
        '
        Me.txtTaskProgressLineColor.BackColor = System.Drawing.Color.Green
        Me.txtTaskProgressLineColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaskProgressLineColor.Location = New System.Drawing.Point(6, 31)
        Me.txtTaskProgressLineColor.Name = "txtTaskProgressLineColor"
        Me.txtTaskProgressLineColor.Size = New System.Drawing.Size(36, 20)
        Me.txtTaskProgressLineColor.TabIndex = 6
        '
        'pbxTaskProgressLineHatch
        '
        Me.pbxTaskProgressLineHatch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pbxTaskProgressLineHatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxTaskProgressLineHatch.Location = New System.Drawing.Point(6, 31)
        Me.pbxTaskProgressLineHatch.Name = "pbxTaskProgressLineHatch"
        Me.pbxTaskProgressLineHatch.Size = New System.Drawing.Size(36, 20)
        Me.pbxTaskProgressLineHatch.TabIndex = 17
        Me.pbxTaskProgressLineHatch.TabStop = False
        Me.pbxTaskProgressLineHatch.Visible = False
        '
        'lblTaskDisplayProgressLineWidthUnits
        '
        Me.lblTaskDisplayProgressLineWidthUnits.AutoSize = True
        Me.lblTaskDisplayProgressLineWidthUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskDisplayProgressLineWidthUnits.Location = New System.Drawing.Point(254, 31)
        Me.lblTaskDisplayProgressLineWidthUnits.Name = "lblTaskDisplayProgressLineWidthUnits"
        Me.lblTaskDisplayProgressLineWidthUnits.Size = New System.Drawing.Size(15, 13)
        Me.lblTaskDisplayProgressLineWidthUnits.TabIndex = 18
        Me.lblTaskDisplayProgressLineWidthUnits.Text = "in"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(36, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Complete:"
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label147.Location = New System.Drawing.Point(196, 16)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(38, 13)
        Me.Label147.TabIndex = 14
        Me.Label147.Text = "Width:"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.Location = New System.Drawing.Point(4, 16)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(30, 13)
        Me.Label149.TabIndex = 5
        Me.Label149.Text = "Line:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(151, 56)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 13)
        Me.Label35.TabIndex = 50
        Me.Label35.Text = "Y-Offset:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(254, 57)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(15, 13)
        Me.Label36.TabIndex = 51
        Me.Label36.Text = "in"
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(632, 457)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(64, 27)
        Me.btnApply.TabIndex = 23
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(702, 457)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(64, 27)
        Me.btnOK.TabIndex = 24
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'gbClassActivityName
        '
        Me.gbClassActivityName.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gbClassActivityName.Controls.Add(Me.nudTaskNameYOffsetInches)
        Me.gbClassActivityName.Controls.Add(Me.nudTaskNameXOffsetInches)
        Me.gbClassActivityName.Controls.Add(Me.rbnTaskNameFixed)
        Me.gbClassActivityName.Controls.Add(Me.rbnTaskNameAutoScale)
        Me.gbClassActivityName.Controls.Add(Me.rbnTaskNameAutoSize)
        Me.gbClassActivityName.Controls.Add(Me.Label30)
        Me.gbClassActivityName.Controls.Add(Me.Label31)
        Me.gbClassActivityName.Controls.Add(Me.nudTaskNameMinLength)
        Me.gbClassActivityName.Controls.Add(Me.Label15)
        Me.gbClassActivityName.Controls.Add(Me.pbxTaskName)
        Me.gbClassActivityName.Controls.Add(Me.Label23)
        Me.gbClassActivityName.Controls.Add(Me.Label24)
        Me.gbClassActivityName.Controls.Add(Me.txtTaskNameBackColor)
        Me.gbClassActivityName.Controls.Add(Me.Label181)
        Me.gbClassActivityName.Controls.Add(Me.txtTaskNameFontColor)
        Me.gbClassActivityName.Controls.Add(Me.Label5)
        Me.gbClassActivityName.Controls.Add(Me.Label22)
        Me.gbClassActivityName.Controls.Add(Me.tbarTaskNameBackTransparency)
        Me.gbClassActivityName.Controls.Add(Me.chkTaskNameAllCaps)
        Me.gbClassActivityName.Controls.Add(Me.Label32)
        Me.gbClassActivityName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbClassActivityName.Location = New System.Drawing.Point(2, 291)
        Me.gbClassActivityName.Name = "gbClassActivityName"
        Me.gbClassActivityName.Size = New System.Drawing.Size(379, 115)
        Me.gbClassActivityName.TabIndex = 59
        Me.gbClassActivityName.TabStop = False
        Me.gbClassActivityName.Text = "Class Activity Name"
        '
        'nudTaskNameYOffsetInches
        '
        Me.nudTaskNameYOffsetInches.DecimalPlaces = 2
        Me.nudTaskNameYOffsetInches.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTaskNameYOffsetInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskNameYOffsetInches.Location = New System.Drawing.Point(306, 91)
        Me.nudTaskNameYOffsetInches.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudTaskNameYOffsetInches.Minimum = New Decimal(New Integer() {6, 0, 0, -2147483648})
        Me.nudTaskNameYOffsetInches.Name = "nudTaskNameYOffsetInches"
        Me.nudTaskNameYOffsetInches.Size = New System.Drawing.Size(56, 20)
        Me.nudTaskNameYOffsetInches.TabIndex = 49
        Me.nudTaskNameYOffsetInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'nudTaskNameXOffsetInches
        '
        Me.nudTaskNameXOffsetInches.DecimalPlaces = 2
        Me.nudTaskNameXOffsetInches.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTaskNameXOffsetInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskNameXOffsetInches.Location = New System.Drawing.Point(238, 91)
        Me.nudTaskNameXOffsetInches.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudTaskNameXOffsetInches.Minimum = New Decimal(New Integer() {6, 0, 0, -2147483648})
        Me.nudTaskNameXOffsetInches.Name = "nudTaskNameXOffsetInches"
        Me.nudTaskNameXOffsetInches.Size = New System.Drawing.Size(56, 20)
        Me.nudTaskNameXOffsetInches.TabIndex = 48
        Me.nudTaskNameXOffsetInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'rbnTaskNameFixed
        '
        Me.rbnTaskNameFixed.AutoSize = True
        Me.rbnTaskNameFixed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnTaskNameFixed.Location = New System.Drawing.Point(156, 55)
        Me.rbnTaskNameFixed.Name = "rbnTaskNameFixed"
        Me.rbnTaskNameFixed.Size = New System.Drawing.Size(50, 17)
        Me.rbnTaskNameFixed.TabIndex = 46
        Me.rbnTaskNameFixed.TabStop = True
        Me.rbnTaskNameFixed.Text = "Fixed"
        Me.rbnTaskNameFixed.UseVisualStyleBackColor = True
        '
        'rbnTaskNameAutoScale
        '
        Me.rbnTaskNameAutoScale.AutoSize = True
        Me.rbnTaskNameAutoScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnTaskNameAutoScale.Location = New System.Drawing.Point(156, 39)
        Me.rbnTaskNameAutoScale.Name = "rbnTaskNameAutoScale"
        Me.rbnTaskNameAutoScale.Size = New System.Drawing.Size(77, 17)
        Me.rbnTaskNameAutoScale.TabIndex = 45
        Me.rbnTaskNameAutoScale.TabStop = True
        Me.rbnTaskNameAutoScale.Text = "Auto Scale"
        Me.rbnTaskNameAutoScale.UseVisualStyleBackColor = True
        '
        'rbnTaskNameAutoSize
        '
        Me.rbnTaskNameAutoSize.AutoSize = True
        Me.rbnTaskNameAutoSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnTaskNameAutoSize.Location = New System.Drawing.Point(156, 23)
        Me.rbnTaskNameAutoSize.Name = "rbnTaskNameAutoSize"
        Me.rbnTaskNameAutoSize.Size = New System.Drawing.Size(70, 17)
        Me.rbnTaskNameAutoSize.TabIndex = 44
        Me.rbnTaskNameAutoSize.TabStop = True
        Me.rbnTaskNameAutoSize.Text = "Auto Size"
        Me.rbnTaskNameAutoSize.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(235, 75)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 13)
        Me.Label30.TabIndex = 39
        Me.Label30.Text = "X-Offset:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(303, 75)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(48, 13)
        Me.Label31.TabIndex = 41
        Me.Label31.Text = "Y-Offset:"
        '
        'nudTaskNameMinLength
        '
        Me.nudTaskNameMinLength.DecimalPlaces = 1
        Me.nudTaskNameMinLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTaskNameMinLength.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudTaskNameMinLength.Location = New System.Drawing.Point(176, 91)
        Me.nudTaskNameMinLength.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudTaskNameMinLength.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudTaskNameMinLength.Name = "nudTaskNameMinLength"
        Me.nudTaskNameMinLength.Size = New System.Drawing.Size(50, 20)
        Me.nudTaskNameMinLength.TabIndex = 38
        Me.nudTaskNameMinLength.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(173, 75)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 13)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "Min Len:"
        '
        'pbxTaskName
        '
        Me.pbxTaskName.BackColor = System.Drawing.Color.White
        Me.pbxTaskName.Location = New System.Drawing.Point(235, 21)
        Me.pbxTaskName.Name = "pbxTaskName"
        Me.pbxTaskName.Size = New System.Drawing.Size(140, 51)
        Me.pbxTaskName.TabIndex = 27
        Me.pbxTaskName.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(133, 97)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(33, 13)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "100%"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(12, 97)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(13, 13)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "0"
        '
        'txtTaskNameBackColor
        '
        Me.txtTaskNameBackColor.AcceptsTab = True
        Me.txtTaskNameBackColor.BackColor = System.Drawing.Color.Black
        Me.txtTaskNameBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaskNameBackColor.Location = New System.Drawing.Point(46, 41)
        Me.txtTaskNameBackColor.Name = "txtTaskNameBackColor"
        Me.txtTaskNameBackColor.Size = New System.Drawing.Size(36, 20)
        Me.txtTaskNameBackColor.TabIndex = 15
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.Location = New System.Drawing.Point(43, 27)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(41, 13)
        Me.Label181.TabIndex = 14
        Me.Label181.Text = "Backg:"
        '
        'txtTaskNameFontColor
        '
        Me.txtTaskNameFontColor.BackColor = System.Drawing.Color.Black
        Me.txtTaskNameFontColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaskNameFontColor.Location = New System.Drawing.Point(5, 41)
        Me.txtTaskNameFontColor.Name = "txtTaskNameFontColor"
        Me.txtTaskNameFontColor.Size = New System.Drawing.Size(36, 20)
        Me.txtTaskNameFontColor.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(2, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Text:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(26, 96)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(106, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Backg Transparency"
        '
        'tbarTaskNameBackTransparency
        '
        Me.tbarTaskNameBackTransparency.AutoSize = False
        Me.tbarTaskNameBackTransparency.LargeChange = 10
        Me.tbarTaskNameBackTransparency.Location = New System.Drawing.Point(5, 68)
        Me.tbarTaskNameBackTransparency.Maximum = 255
        Me.tbarTaskNameBackTransparency.Name = "tbarTaskNameBackTransparency"
        Me.tbarTaskNameBackTransparency.Size = New System.Drawing.Size(159, 35)
        Me.tbarTaskNameBackTransparency.SmallChange = 5
        Me.tbarTaskNameBackTransparency.TabIndex = 21
        Me.tbarTaskNameBackTransparency.TickFrequency = 10
        '
        'chkTaskNameAllCaps
        '
        Me.chkTaskNameAllCaps.AutoSize = True
        Me.chkTaskNameAllCaps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTaskNameAllCaps.Location = New System.Drawing.Point(88, 42)
        Me.chkTaskNameAllCaps.Name = "chkTaskNameAllCaps"
        Me.chkTaskNameAllCaps.Size = New System.Drawing.Size(64, 17)
        Me.chkTaskNameAllCaps.TabIndex = 12
        Me.chkTaskNameAllCaps.Text = "All Caps"
        Me.chkTaskNameAllCaps.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(363, 94)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(15, 13)
        Me.Label32.TabIndex = 47
        Me.Label32.Text = "in"
        '
        'nudTaskNameBorderWidth
        '
        Me.nudTaskNameBorderWidth.DecimalPlaces = 2
        Me.nudTaskNameBorderWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTaskNameBorderWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskNameBorderWidth.Location = New System.Drawing.Point(307, 14)
        Me.nudTaskNameBorderWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudTaskNameBorderWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskNameBorderWidth.Name = "nudTaskNameBorderWidth"
        Me.nudTaskNameBorderWidth.Size = New System.Drawing.Size(56, 20)
        Me.nudTaskNameBorderWidth.TabIndex = 25
        Me.nudTaskNameBorderWidth.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'txtTaskNameBorderColor
        '
        Me.txtTaskNameBorderColor.BackColor = System.Drawing.Color.Black
        Me.txtTaskNameBorderColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaskNameBorderColor.Location = New System.Drawing.Point(207, 14)
        Me.txtTaskNameBorderColor.Name = "txtTaskNameBorderColor"
        Me.txtTaskNameBorderColor.Size = New System.Drawing.Size(36, 20)
        Me.txtTaskNameBorderColor.TabIndex = 17
        '
        'chkTaskNameShowBorder
        '
        Me.chkTaskNameShowBorder.AutoSize = True
        Me.chkTaskNameShowBorder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTaskNameShowBorder.Location = New System.Drawing.Point(6, 16)
        Me.chkTaskNameShowBorder.Name = "chkTaskNameShowBorder"
        Me.chkTaskNameShowBorder.Size = New System.Drawing.Size(53, 17)
        Me.chkTaskNameShowBorder.TabIndex = 18
        Me.chkTaskNameShowBorder.Text = "Show"
        Me.chkTaskNameShowBorder.UseVisualStyleBackColor = True
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.Location = New System.Drawing.Point(169, 18)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(41, 13)
        Me.Label180.TabIndex = 16
        Me.Label180.Text = "Border:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(249, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(61, 13)
        Me.Label26.TabIndex = 26
        Me.Label26.Text = "Line Width:"
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Location = New System.Drawing.Point(356, 457)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(64, 27)
        Me.btnNew.TabIndex = 61
        Me.btnNew.Text = "New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox3.Controls.Add(Me.GroupBox2)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.pbxMileStoneBorderLineStyle)
        Me.GroupBox3.Controls.Add(Me.cboMileStoneSymbolStyle)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(387, 56)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(379, 234)
        Me.GroupBox3.TabIndex = 79
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Class MileStone Symbol"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.nudMileStoneRotation)
        Me.GroupBox2.Controls.Add(Me.nudMileStoneHeight)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(143, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(233, 40)
        Me.GroupBox2.TabIndex = 78
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Height / Rotation"
        '
        'nudMileStoneRotation
        '
        Me.nudMileStoneRotation.Increment = New Decimal(New Integer() {15, 0, 0, 0})
        Me.nudMileStoneRotation.Location = New System.Drawing.Point(126, 15)
        Me.nudMileStoneRotation.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nudMileStoneRotation.Minimum = New Decimal(New Integer() {360, 0, 0, -2147483648})
        Me.nudMileStoneRotation.Name = "nudMileStoneRotation"
        Me.nudMileStoneRotation.Size = New System.Drawing.Size(51, 20)
        Me.nudMileStoneRotation.TabIndex = 16
        '
        'nudMileStoneHeight
        '
        Me.nudMileStoneHeight.DecimalPlaces = 2
        Me.nudMileStoneHeight.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.nudMileStoneHeight.Location = New System.Drawing.Point(16, 15)
        Me.nudMileStoneHeight.Maximum = New Decimal(New Integer() {75, 0, 0, 131072})
        Me.nudMileStoneHeight.Minimum = New Decimal(New Integer() {10, 0, 0, 131072})
        Me.nudMileStoneHeight.Name = "nudMileStoneHeight"
        Me.nudMileStoneHeight.Size = New System.Drawing.Size(51, 20)
        Me.nudMileStoneHeight.TabIndex = 14
        Me.nudMileStoneHeight.Value = New Decimal(New Integer() {25, 0, 0, 131072})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(69, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "inches"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(176, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "degrees"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox7.Controls.Add(Me.rbnMilestoneLocationRowTop)
        Me.GroupBox7.Controls.Add(Me.rbnMilestoneLocationRowCenter)
        Me.GroupBox7.Controls.Add(Me.rbnMilestoneLocationRowBottom)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.rbnMileStoneLocationDayEnd)
        Me.GroupBox7.Controls.Add(Me.rbnMileStoneLocationDayCenter)
        Me.GroupBox7.Controls.Add(Me.rbnMileStoneLocationDayStart)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(2, 182)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(374, 49)
        Me.GroupBox7.TabIndex = 82
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Class MileStone Center Location"
        '
        'rbnMilestoneLocationRowTop
        '
        Me.rbnMilestoneLocationRowTop.AutoSize = True
        Me.rbnMilestoneLocationRowTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMilestoneLocationRowTop.Location = New System.Drawing.Point(319, 27)
        Me.rbnMilestoneLocationRowTop.Name = "rbnMilestoneLocationRowTop"
        Me.rbnMilestoneLocationRowTop.Size = New System.Drawing.Size(44, 17)
        Me.rbnMilestoneLocationRowTop.TabIndex = 7
        Me.rbnMilestoneLocationRowTop.TabStop = True
        Me.rbnMilestoneLocationRowTop.Text = "Top"
        Me.rbnMilestoneLocationRowTop.UseVisualStyleBackColor = True
        '
        'rbnMilestoneLocationRowCenter
        '
        Me.rbnMilestoneLocationRowCenter.AutoSize = True
        Me.rbnMilestoneLocationRowCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMilestoneLocationRowCenter.Location = New System.Drawing.Point(261, 27)
        Me.rbnMilestoneLocationRowCenter.Name = "rbnMilestoneLocationRowCenter"
        Me.rbnMilestoneLocationRowCenter.Size = New System.Drawing.Size(56, 17)
        Me.rbnMilestoneLocationRowCenter.TabIndex = 6
        Me.rbnMilestoneLocationRowCenter.TabStop = True
        Me.rbnMilestoneLocationRowCenter.Text = "Center"
        Me.rbnMilestoneLocationRowCenter.UseVisualStyleBackColor = True
        '
        'rbnMilestoneLocationRowBottom
        '
        Me.rbnMilestoneLocationRowBottom.AutoSize = True
        Me.rbnMilestoneLocationRowBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMilestoneLocationRowBottom.Location = New System.Drawing.Point(201, 27)
        Me.rbnMilestoneLocationRowBottom.Name = "rbnMilestoneLocationRowBottom"
        Me.rbnMilestoneLocationRowBottom.Size = New System.Drawing.Size(58, 17)
        Me.rbnMilestoneLocationRowBottom.TabIndex = 5
        Me.rbnMilestoneLocationRowBottom.TabStop = True
        Me.rbnMilestoneLocationRowBottom.Text = "Bottom"
        Me.rbnMilestoneLocationRowBottom.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(199, 16)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(167, 13)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "----------------------- Row ---------------------"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(18, 16)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(158, 13)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "---------------------- Day --------------------"
        '
        'rbnMileStoneLocationDayEnd
        '
        Me.rbnMileStoneLocationDayEnd.AutoSize = True
        Me.rbnMileStoneLocationDayEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMileStoneLocationDayEnd.Location = New System.Drawing.Point(133, 27)
        Me.rbnMileStoneLocationDayEnd.Name = "rbnMileStoneLocationDayEnd"
        Me.rbnMileStoneLocationDayEnd.Size = New System.Drawing.Size(44, 17)
        Me.rbnMileStoneLocationDayEnd.TabIndex = 2
        Me.rbnMileStoneLocationDayEnd.TabStop = True
        Me.rbnMileStoneLocationDayEnd.Text = "End"
        Me.rbnMileStoneLocationDayEnd.UseVisualStyleBackColor = True
        '
        'rbnMileStoneLocationDayCenter
        '
        Me.rbnMileStoneLocationDayCenter.AutoSize = True
        Me.rbnMileStoneLocationDayCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMileStoneLocationDayCenter.Location = New System.Drawing.Point(73, 27)
        Me.rbnMileStoneLocationDayCenter.Name = "rbnMileStoneLocationDayCenter"
        Me.rbnMileStoneLocationDayCenter.Size = New System.Drawing.Size(56, 17)
        Me.rbnMileStoneLocationDayCenter.TabIndex = 1
        Me.rbnMileStoneLocationDayCenter.TabStop = True
        Me.rbnMileStoneLocationDayCenter.Text = "Center"
        Me.rbnMileStoneLocationDayCenter.UseVisualStyleBackColor = True
        '
        'rbnMileStoneLocationDayStart
        '
        Me.rbnMileStoneLocationDayStart.AutoSize = True
        Me.rbnMileStoneLocationDayStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMileStoneLocationDayStart.Location = New System.Drawing.Point(20, 27)
        Me.rbnMileStoneLocationDayStart.Name = "rbnMileStoneLocationDayStart"
        Me.rbnMileStoneLocationDayStart.Size = New System.Drawing.Size(47, 17)
        Me.rbnMileStoneLocationDayStart.TabIndex = 0
        Me.rbnMileStoneLocationDayStart.TabStop = True
        Me.rbnMileStoneLocationDayStart.Text = "Start"
        Me.rbnMileStoneLocationDayStart.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label187)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label186)
        Me.GroupBox6.Controls.Add(Me.txtMileStoneCompleteColor)
        Me.GroupBox6.Controls.Add(Me.tbarMileStoneFillTransparency)
        Me.GroupBox6.Controls.Add(Me.txtMileStoneFillColor)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(2, 56)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(265, 62)
        Me.GroupBox6.TabIndex = 81
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Class MileStone Symbol Fill Color"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(136, 42)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 13)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "Fill Transparency"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.Location = New System.Drawing.Point(230, 43)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(33, 13)
        Me.Label187.TabIndex = 17
        Me.Label187.Text = "100%"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(4, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 13)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "Complete:"
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label186.Location = New System.Drawing.Point(109, 43)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(13, 13)
        Me.Label186.TabIndex = 16
        Me.Label186.Text = "0"
        '
        'txtMileStoneCompleteColor
        '
        Me.txtMileStoneCompleteColor.BackColor = System.Drawing.Color.ForestGreen
        Me.txtMileStoneCompleteColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMileStoneCompleteColor.Location = New System.Drawing.Point(60, 38)
        Me.txtMileStoneCompleteColor.Name = "txtMileStoneCompleteColor"
        Me.txtMileStoneCompleteColor.Size = New System.Drawing.Size(36, 20)
        Me.txtMileStoneCompleteColor.TabIndex = 18
        '
        'tbarMileStoneFillTransparency
        '
        Me.tbarMileStoneFillTransparency.AutoSize = False
        Me.tbarMileStoneFillTransparency.LargeChange = 10
        Me.tbarMileStoneFillTransparency.Location = New System.Drawing.Point(102, 14)
        Me.tbarMileStoneFillTransparency.Maximum = 255
        Me.tbarMileStoneFillTransparency.Name = "tbarMileStoneFillTransparency"
        Me.tbarMileStoneFillTransparency.Size = New System.Drawing.Size(159, 35)
        Me.tbarMileStoneFillTransparency.SmallChange = 5
        Me.tbarMileStoneFillTransparency.TabIndex = 14
        Me.tbarMileStoneFillTransparency.TickFrequency = 10
        '
        'txtMileStoneFillColor
        '
        Me.txtMileStoneFillColor.BackColor = System.Drawing.Color.AntiqueWhite
        Me.txtMileStoneFillColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMileStoneFillColor.Location = New System.Drawing.Point(60, 16)
        Me.txtMileStoneFillColor.Name = "txtMileStoneFillColor"
        Me.txtMileStoneFillColor.Size = New System.Drawing.Size(36, 20)
        Me.txtMileStoneFillColor.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(16, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Normal:"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox4.Controls.Add(Me.cboMileStoneBorderLineStyle)
        Me.GroupBox4.Controls.Add(Me.txtMileStoneBorderColor)
        Me.GroupBox4.Controls.Add(Me.nudMileStoneBorderLineWidth)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(2, 127)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(265, 49)
        Me.GroupBox4.TabIndex = 79
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Class MileStone Symbol Border Line"
        '
        'cboMileStoneBorderLineStyle
        '
        Me.cboMileStoneBorderLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMileStoneBorderLineStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMileStoneBorderLineStyle.FormattingEnabled = True
        Me.cboMileStoneBorderLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboMileStoneBorderLineStyle.Location = New System.Drawing.Point(36, 20)
        Me.cboMileStoneBorderLineStyle.Name = "cboMileStoneBorderLineStyle"
        Me.cboMileStoneBorderLineStyle.Size = New System.Drawing.Size(111, 21)
        Me.cboMileStoneBorderLineStyle.TabIndex = 23
        '
        'txtMileStoneBorderColor
        '
        Me.txtMileStoneBorderColor.BackColor = System.Drawing.Color.Black
        Me.txtMileStoneBorderColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMileStoneBorderColor.Location = New System.Drawing.Point(156, 25)
        Me.txtMileStoneBorderColor.Name = "txtMileStoneBorderColor"
        Me.txtMileStoneBorderColor.Size = New System.Drawing.Size(36, 20)
        Me.txtMileStoneBorderColor.TabIndex = 10
        '
        'nudMileStoneBorderLineWidth
        '
        Me.nudMileStoneBorderLineWidth.DecimalPlaces = 2
        Me.nudMileStoneBorderLineWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMileStoneBorderLineWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudMileStoneBorderLineWidth.Location = New System.Drawing.Point(202, 25)
        Me.nudMileStoneBorderLineWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudMileStoneBorderLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudMileStoneBorderLineWidth.Name = "nudMileStoneBorderLineWidth"
        Me.nudMileStoneBorderLineWidth.Size = New System.Drawing.Size(56, 20)
        Me.nudMileStoneBorderLineWidth.TabIndex = 13
        Me.nudMileStoneBorderLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(4, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Style:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(199, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Width:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(153, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Color:"
        '
        'pbxMileStoneBorderLineStyle
        '
        Me.pbxMileStoneBorderLineStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxMileStoneBorderLineStyle.Location = New System.Drawing.Point(273, 68)
        Me.pbxMileStoneBorderLineStyle.Name = "pbxMileStoneBorderLineStyle"
        Me.pbxMileStoneBorderLineStyle.Size = New System.Drawing.Size(100, 100)
        Me.pbxMileStoneBorderLineStyle.TabIndex = 25
        Me.pbxMileStoneBorderLineStyle.TabStop = False
        '
        'cboMileStoneSymbolStyle
        '
        Me.cboMileStoneSymbolStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMileStoneSymbolStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMileStoneSymbolStyle.FormattingEnabled = True
        Me.cboMileStoneSymbolStyle.Items.AddRange(New Object() {"Triangle", "Square", "Diamond", "Arrow"})
        Me.cboMileStoneSymbolStyle.Location = New System.Drawing.Point(2, 21)
        Me.cboMileStoneSymbolStyle.Name = "cboMileStoneSymbolStyle"
        Me.cboMileStoneSymbolStyle.Size = New System.Drawing.Size(135, 21)
        Me.cboMileStoneSymbolStyle.TabIndex = 24
        '
        'gbMileStoneName
        '
        Me.gbMileStoneName.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gbMileStoneName.Controls.Add(Me.nudMileStoneNameYOffsetInches)
        Me.gbMileStoneName.Controls.Add(Me.nudMileStoneNameXOffsetInches)
        Me.gbMileStoneName.Controls.Add(Me.rbnMileStoneNameFixed)
        Me.gbMileStoneName.Controls.Add(Me.rbnMileStoneNameAutoScale)
        Me.gbMileStoneName.Controls.Add(Me.Label33)
        Me.gbMileStoneName.Controls.Add(Me.Label34)
        Me.gbMileStoneName.Controls.Add(Me.nudMileStoneNameMinLength)
        Me.gbMileStoneName.Controls.Add(Me.Label4)
        Me.gbMileStoneName.Controls.Add(Me.pbxMileStoneName)
        Me.gbMileStoneName.Controls.Add(Me.Label13)
        Me.gbMileStoneName.Controls.Add(Me.Label3)
        Me.gbMileStoneName.Controls.Add(Me.Label12)
        Me.gbMileStoneName.Controls.Add(Me.Label25)
        Me.gbMileStoneName.Controls.Add(Me.txtMileStoneNameBackColor)
        Me.gbMileStoneName.Controls.Add(Me.Label7)
        Me.gbMileStoneName.Controls.Add(Me.chkMileStoneNameAllCaps)
        Me.gbMileStoneName.Controls.Add(Me.txtMileStoneNameColor)
        Me.gbMileStoneName.Controls.Add(Me.Label14)
        Me.gbMileStoneName.Controls.Add(Me.tbarMileStoneNameBackTransparency)
        Me.gbMileStoneName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMileStoneName.Location = New System.Drawing.Point(387, 291)
        Me.gbMileStoneName.Name = "gbMileStoneName"
        Me.gbMileStoneName.Size = New System.Drawing.Size(379, 115)
        Me.gbMileStoneName.TabIndex = 80
        Me.gbMileStoneName.TabStop = False
        Me.gbMileStoneName.Text = "Class MileStone Name"
        '
        'nudMileStoneNameYOffsetInches
        '
        Me.nudMileStoneNameYOffsetInches.DecimalPlaces = 2
        Me.nudMileStoneNameYOffsetInches.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMileStoneNameYOffsetInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudMileStoneNameYOffsetInches.Location = New System.Drawing.Point(306, 91)
        Me.nudMileStoneNameYOffsetInches.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudMileStoneNameYOffsetInches.Minimum = New Decimal(New Integer() {6, 0, 0, -2147483648})
        Me.nudMileStoneNameYOffsetInches.Name = "nudMileStoneNameYOffsetInches"
        Me.nudMileStoneNameYOffsetInches.Size = New System.Drawing.Size(56, 20)
        Me.nudMileStoneNameYOffsetInches.TabIndex = 51
        Me.nudMileStoneNameYOffsetInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'nudMileStoneNameXOffsetInches
        '
        Me.nudMileStoneNameXOffsetInches.DecimalPlaces = 2
        Me.nudMileStoneNameXOffsetInches.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMileStoneNameXOffsetInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudMileStoneNameXOffsetInches.Location = New System.Drawing.Point(238, 91)
        Me.nudMileStoneNameXOffsetInches.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudMileStoneNameXOffsetInches.Minimum = New Decimal(New Integer() {6, 0, 0, -2147483648})
        Me.nudMileStoneNameXOffsetInches.Name = "nudMileStoneNameXOffsetInches"
        Me.nudMileStoneNameXOffsetInches.Size = New System.Drawing.Size(56, 20)
        Me.nudMileStoneNameXOffsetInches.TabIndex = 50
        Me.nudMileStoneNameXOffsetInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'rbnMileStoneNameFixed
        '
        Me.rbnMileStoneNameFixed.AutoSize = True
        Me.rbnMileStoneNameFixed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMileStoneNameFixed.Location = New System.Drawing.Point(153, 47)
        Me.rbnMileStoneNameFixed.Name = "rbnMileStoneNameFixed"
        Me.rbnMileStoneNameFixed.Size = New System.Drawing.Size(50, 17)
        Me.rbnMileStoneNameFixed.TabIndex = 48
        Me.rbnMileStoneNameFixed.TabStop = True
        Me.rbnMileStoneNameFixed.Text = "Fixed"
        Me.rbnMileStoneNameFixed.UseVisualStyleBackColor = True
        '
        'rbnMileStoneNameAutoScale
        '
        Me.rbnMileStoneNameAutoScale.AutoSize = True
        Me.rbnMileStoneNameAutoScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMileStoneNameAutoScale.Location = New System.Drawing.Point(153, 31)
        Me.rbnMileStoneNameAutoScale.Name = "rbnMileStoneNameAutoScale"
        Me.rbnMileStoneNameAutoScale.Size = New System.Drawing.Size(77, 17)
        Me.rbnMileStoneNameAutoScale.TabIndex = 47
        Me.rbnMileStoneNameAutoScale.TabStop = True
        Me.rbnMileStoneNameAutoScale.Text = "Auto Scale"
        Me.rbnMileStoneNameAutoScale.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(235, 75)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(48, 13)
        Me.Label33.TabIndex = 43
        Me.Label33.Text = "X-Offset:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(303, 75)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(48, 13)
        Me.Label34.TabIndex = 45
        Me.Label34.Text = "Y-Offset:"
        '
        'nudMileStoneNameMinLength
        '
        Me.nudMileStoneNameMinLength.DecimalPlaces = 1
        Me.nudMileStoneNameMinLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMileStoneNameMinLength.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudMileStoneNameMinLength.Location = New System.Drawing.Point(177, 91)
        Me.nudMileStoneNameMinLength.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudMileStoneNameMinLength.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudMileStoneNameMinLength.Name = "nudMileStoneNameMinLength"
        Me.nudMileStoneNameMinLength.Size = New System.Drawing.Size(50, 20)
        Me.nudMileStoneNameMinLength.TabIndex = 35
        Me.nudMileStoneNameMinLength.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(174, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Min Len:"
        '
        'pbxMileStoneName
        '
        Me.pbxMileStoneName.BackColor = System.Drawing.Color.White
        Me.pbxMileStoneName.Location = New System.Drawing.Point(236, 21)
        Me.pbxMileStoneName.Name = "pbxMileStoneName"
        Me.pbxMileStoneName.Size = New System.Drawing.Size(140, 51)
        Me.pbxMileStoneName.TabIndex = 31
        Me.pbxMileStoneName.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(361, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 13)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "in"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(132, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "100%"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 98)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "0"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(25, 97)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(106, 13)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "Backg Transparency"
        '
        'txtMileStoneNameBackColor
        '
        Me.txtMileStoneNameBackColor.BackColor = System.Drawing.Color.Black
        Me.txtMileStoneNameBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMileStoneNameBackColor.Location = New System.Drawing.Point(45, 41)
        Me.txtMileStoneNameBackColor.Name = "txtMileStoneNameBackColor"
        Me.txtMileStoneNameBackColor.Size = New System.Drawing.Size(36, 20)
        Me.txtMileStoneNameBackColor.TabIndex = 21
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(42, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Backg:"
        '
        'chkMileStoneNameAllCaps
        '
        Me.chkMileStoneNameAllCaps.AutoSize = True
        Me.chkMileStoneNameAllCaps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMileStoneNameAllCaps.Location = New System.Drawing.Point(87, 42)
        Me.chkMileStoneNameAllCaps.Name = "chkMileStoneNameAllCaps"
        Me.chkMileStoneNameAllCaps.Size = New System.Drawing.Size(64, 17)
        Me.chkMileStoneNameAllCaps.TabIndex = 12
        Me.chkMileStoneNameAllCaps.Text = "All Caps"
        Me.chkMileStoneNameAllCaps.UseVisualStyleBackColor = True
        '
        'txtMileStoneNameColor
        '
        Me.txtMileStoneNameColor.BackColor = System.Drawing.Color.Black
        Me.txtMileStoneNameColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMileStoneNameColor.Location = New System.Drawing.Point(5, 41)
        Me.txtMileStoneNameColor.Name = "txtMileStoneNameColor"
        Me.txtMileStoneNameColor.Size = New System.Drawing.Size(36, 20)
        Me.txtMileStoneNameColor.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(2, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Text:"
        '
        'tbarMileStoneNameBackTransparency
        '
        Me.tbarMileStoneNameBackTransparency.AutoSize = False
        Me.tbarMileStoneNameBackTransparency.LargeChange = 10
        Me.tbarMileStoneNameBackTransparency.Location = New System.Drawing.Point(4, 69)
        Me.tbarMileStoneNameBackTransparency.Maximum = 255
        Me.tbarMileStoneNameBackTransparency.Name = "tbarMileStoneNameBackTransparency"
        Me.tbarMileStoneNameBackTransparency.Size = New System.Drawing.Size(159, 35)
        Me.tbarMileStoneNameBackTransparency.SmallChange = 5
        Me.tbarMileStoneNameBackTransparency.TabIndex = 25
        Me.tbarMileStoneNameBackTransparency.TickFrequency = 10
        '
        'nudMileStoneNameBorderWidth
        '
        Me.nudMileStoneNameBorderWidth.DecimalPlaces = 2
        Me.nudMileStoneNameBorderWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudMileStoneNameBorderWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudMileStoneNameBorderWidth.Location = New System.Drawing.Point(303, 15)
        Me.nudMileStoneNameBorderWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudMileStoneNameBorderWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudMileStoneNameBorderWidth.Name = "nudMileStoneNameBorderWidth"
        Me.nudMileStoneNameBorderWidth.Size = New System.Drawing.Size(56, 20)
        Me.nudMileStoneNameBorderWidth.TabIndex = 29
        Me.nudMileStoneNameBorderWidth.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'txtMileStoneNameBorderColor
        '
        Me.txtMileStoneNameBorderColor.BackColor = System.Drawing.Color.Black
        Me.txtMileStoneNameBorderColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMileStoneNameBorderColor.Location = New System.Drawing.Point(202, 15)
        Me.txtMileStoneNameBorderColor.Name = "txtMileStoneNameBorderColor"
        Me.txtMileStoneNameBorderColor.Size = New System.Drawing.Size(36, 20)
        Me.txtMileStoneNameBorderColor.TabIndex = 23
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(163, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Border:"
        '
        'chkMileStoneNameShowBorder
        '
        Me.chkMileStoneNameShowBorder.AutoSize = True
        Me.chkMileStoneNameShowBorder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMileStoneNameShowBorder.Location = New System.Drawing.Point(5, 17)
        Me.chkMileStoneNameShowBorder.Name = "chkMileStoneNameShowBorder"
        Me.chkMileStoneNameShowBorder.Size = New System.Drawing.Size(53, 17)
        Me.chkMileStoneNameShowBorder.TabIndex = 19
        Me.chkMileStoneNameShowBorder.Text = "Show"
        Me.chkMileStoneNameShowBorder.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(245, 19)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(61, 13)
        Me.Label27.TabIndex = 30
        Me.Label27.Text = "Line Width:"
        '
        'gbxNormalTaskStyle
        '
        Me.gbxNormalTaskStyle.BackColor = System.Drawing.SystemColors.ControlLight
        Me.gbxNormalTaskStyle.Controls.Add(Me.nudTaskRectangleHeight)
        Me.gbxNormalTaskStyle.Controls.Add(Me.Label37)
        Me.gbxNormalTaskStyle.Controls.Add(Me.Label38)
        Me.gbxNormalTaskStyle.Controls.Add(Me.rbnTaskStyleRectangle)
        Me.gbxNormalTaskStyle.Controls.Add(Me.rbnTaskStyleLineSqRnd)
        Me.gbxNormalTaskStyle.Controls.Add(Me.rbnTaskStyleLineRound)
        Me.gbxNormalTaskStyle.Controls.Add(Me.rbnTaskStyleLineSquare)
        Me.gbxNormalTaskStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxNormalTaskStyle.Location = New System.Drawing.Point(2, 56)
        Me.gbxNormalTaskStyle.Name = "gbxNormalTaskStyle"
        Me.gbxNormalTaskStyle.Size = New System.Drawing.Size(379, 85)
        Me.gbxNormalTaskStyle.TabIndex = 81
        Me.gbxNormalTaskStyle.TabStop = False
        Me.gbxNormalTaskStyle.Text = "Class Activity Style"
        '
        'nudTaskRectangleHeight
        '
        Me.nudTaskRectangleHeight.DecimalPlaces = 2
        Me.nudTaskRectangleHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTaskRectangleHeight.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskRectangleHeight.Location = New System.Drawing.Point(300, 46)
        Me.nudTaskRectangleHeight.Maximum = New Decimal(New Integer() {20, 0, 0, 65536})
        Me.nudTaskRectangleHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskRectangleHeight.Name = "nudTaskRectangleHeight"
        Me.nudTaskRectangleHeight.Size = New System.Drawing.Size(52, 20)
        Me.nudTaskRectangleHeight.TabIndex = 21
        Me.nudTaskRectangleHeight.Value = New Decimal(New Integer() {3, 0, 0, 131072})
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(356, 53)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(15, 13)
        Me.Label37.TabIndex = 22
        Me.Label37.Text = "in"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(262, 50)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(41, 13)
        Me.Label38.TabIndex = 23
        Me.Label38.Text = "Height:"
        '
        'rbnTaskStyleRectangle
        '
        Me.rbnTaskStyleRectangle.AutoSize = True
        Me.rbnTaskStyleRectangle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnTaskStyleRectangle.Image = CType(resources.GetObject("rbnTaskStyleRectangle.Image"), System.Drawing.Image)
        Me.rbnTaskStyleRectangle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbnTaskStyleRectangle.Location = New System.Drawing.Point(162, 49)
        Me.rbnTaskStyleRectangle.Name = "rbnTaskStyleRectangle"
        Me.rbnTaskStyleRectangle.Size = New System.Drawing.Size(89, 17)
        Me.rbnTaskStyleRectangle.TabIndex = 3
        Me.rbnTaskStyleRectangle.TabStop = True
        Me.rbnTaskStyleRectangle.Text = "     Rectangle"
        Me.rbnTaskStyleRectangle.UseVisualStyleBackColor = True
        '
        'rbnTaskStyleLineSqRnd
        '
        Me.rbnTaskStyleLineSqRnd.AutoSize = True
        Me.rbnTaskStyleLineSqRnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnTaskStyleLineSqRnd.Image = CType(resources.GetObject("rbnTaskStyleLineSqRnd.Image"), System.Drawing.Image)
        Me.rbnTaskStyleLineSqRnd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbnTaskStyleLineSqRnd.Location = New System.Drawing.Point(162, 21)
        Me.rbnTaskStyleLineSqRnd.Name = "rbnTaskStyleLineSqRnd"
        Me.rbnTaskStyleLineSqRnd.Size = New System.Drawing.Size(142, 17)
        Me.rbnTaskStyleLineSqRnd.TabIndex = 2
        Me.rbnTaskStyleLineSqRnd.TabStop = True
        Me.rbnTaskStyleLineSqRnd.Text = "     Line w/ Sq Rnd Ends"
        Me.rbnTaskStyleLineSqRnd.UseVisualStyleBackColor = True
        '
        'rbnTaskStyleLineRound
        '
        Me.rbnTaskStyleLineRound.AutoSize = True
        Me.rbnTaskStyleLineRound.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnTaskStyleLineRound.Image = CType(resources.GetObject("rbnTaskStyleLineRound.Image"), System.Drawing.Image)
        Me.rbnTaskStyleLineRound.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbnTaskStyleLineRound.Location = New System.Drawing.Point(18, 49)
        Me.rbnTaskStyleLineRound.Name = "rbnTaskStyleLineRound"
        Me.rbnTaskStyleLineRound.Size = New System.Drawing.Size(138, 17)
        Me.rbnTaskStyleLineRound.TabIndex = 1
        Me.rbnTaskStyleLineRound.TabStop = True
        Me.rbnTaskStyleLineRound.Text = "     Line w/ Round Ends"
        Me.rbnTaskStyleLineRound.UseVisualStyleBackColor = True
        '
        'rbnTaskStyleLineSquare
        '
        Me.rbnTaskStyleLineSquare.AutoSize = True
        Me.rbnTaskStyleLineSquare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnTaskStyleLineSquare.Image = CType(resources.GetObject("rbnTaskStyleLineSquare.Image"), System.Drawing.Image)
        Me.rbnTaskStyleLineSquare.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbnTaskStyleLineSquare.Location = New System.Drawing.Point(18, 21)
        Me.rbnTaskStyleLineSquare.Name = "rbnTaskStyleLineSquare"
        Me.rbnTaskStyleLineSquare.Size = New System.Drawing.Size(140, 17)
        Me.rbnTaskStyleLineSquare.TabIndex = 0
        Me.rbnTaskStyleLineSquare.TabStop = True
        Me.rbnTaskStyleLineSquare.Text = "     Line w/ Square Ends"
        Me.rbnTaskStyleLineSquare.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(517, 457)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(64, 27)
        Me.btnCancel.TabIndex = 82
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox8.Controls.Add(Me.cboTaskNameBorderStyle)
        Me.GroupBox8.Controls.Add(Me.chkTaskNameShowBorder)
        Me.GroupBox8.Controls.Add(Me.nudTaskNameBorderWidth)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Controls.Add(Me.txtTaskNameBorderColor)
        Me.GroupBox8.Controls.Add(Me.Label180)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(2, 407)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(379, 42)
        Me.GroupBox8.TabIndex = 83
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Class Activity Name Border Line"
        '
        'cboTaskNameBorderStyle
        '
        Me.cboTaskNameBorderStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaskNameBorderStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTaskNameBorderStyle.FormattingEnabled = True
        Me.cboTaskNameBorderStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboTaskNameBorderStyle.Location = New System.Drawing.Point(65, 14)
        Me.cboTaskNameBorderStyle.Name = "cboTaskNameBorderStyle"
        Me.cboTaskNameBorderStyle.Size = New System.Drawing.Size(97, 21)
        Me.cboTaskNameBorderStyle.TabIndex = 27
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(363, 18)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(15, 13)
        Me.Label29.TabIndex = 48
        Me.Label29.Text = "in"
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox9.Controls.Add(Me.Label28)
        Me.GroupBox9.Controls.Add(Me.cboMileStoneNameBorderStyle)
        Me.GroupBox9.Controls.Add(Me.chkMileStoneNameShowBorder)
        Me.GroupBox9.Controls.Add(Me.txtMileStoneNameBorderColor)
        Me.GroupBox9.Controls.Add(Me.nudMileStoneNameBorderWidth)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.Label6)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(387, 407)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(379, 42)
        Me.GroupBox9.TabIndex = 84
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Class MileStone Name Border Line"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(361, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(15, 13)
        Me.Label28.TabIndex = 35
        Me.Label28.Text = "in"
        '
        'cboMileStoneNameBorderStyle
        '
        Me.cboMileStoneNameBorderStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMileStoneNameBorderStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMileStoneNameBorderStyle.FormattingEnabled = True
        Me.cboMileStoneNameBorderStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboMileStoneNameBorderStyle.Location = New System.Drawing.Point(61, 15)
        Me.cboMileStoneNameBorderStyle.Name = "cboMileStoneNameBorderStyle"
        Me.cboMileStoneNameBorderStyle.Size = New System.Drawing.Size(97, 21)
        Me.cboMileStoneNameBorderStyle.TabIndex = 28
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(271, 457)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(64, 27)
        Me.btnDelete.TabIndex = 85
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'frmTaskClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 486)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.gbxNormalTaskStyle)
        Me.Controls.Add(Me.gbMileStoneName)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.gbClassActivityName)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.GroupBox30)
        Me.Controls.Add(Me.GroupBox28)
        Me.Controls.Add(Me.Panel5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTaskClass"
        Me.Text = "Class Properties"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        CType(Me.nudTaskLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxTaskLineStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        CType(Me.nudTaskProgressLineOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTaskProgressLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxTaskProgressLineStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxTaskProgressLineHatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbClassActivityName.ResumeLayout(False)
        Me.gbClassActivityName.PerformLayout()
        CType(Me.nudTaskNameYOffsetInches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTaskNameXOffsetInches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTaskNameMinLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxTaskName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarTaskNameBackTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTaskNameBorderWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudMileStoneRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMileStoneHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.tbarMileStoneFillTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.nudMileStoneBorderLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxMileStoneBorderLineStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMileStoneName.ResumeLayout(False)
        Me.gbMileStoneName.PerformLayout()
        CType(Me.nudMileStoneNameYOffsetInches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMileStoneNameXOffsetInches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMileStoneNameMinLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxMileStoneName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarMileStoneNameBackTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMileStoneNameBorderWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxNormalTaskStyle.ResumeLayout(False)
        Me.gbxNormalTaskStyle.PerformLayout()
        CType(Me.nudTaskRectangleHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
