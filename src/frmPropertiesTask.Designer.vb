Partial Class frmPropertiesTask
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPropertiesTask))
        Me.pnlSelectedTask = New System.Windows.Forms.Panel
        Me.lblGUID = New System.Windows.Forms.Label
        Me.cboBands = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cboProperties = New System.Windows.Forms.ComboBox
        Me.cboCalendars = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkConstrained = New System.Windows.Forms.CheckBox
        Me.cboConstraintType = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtConstraintDate = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.MonthCal = New System.Windows.Forms.MonthCalendar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkFrozen = New System.Windows.Forms.CheckBox
        Me.chkComplete = New System.Windows.Forms.CheckBox
        Me.chkSummary = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.gbActivityNameProperties = New System.Windows.Forms.GroupBox
        Me.nudTaskNameMinLength = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.pbxTaskName = New System.Windows.Forms.PictureBox
        Me.nudTaskNameBorderWidth = New System.Windows.Forms.NumericUpDown
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtTaskNameBorderColor = New System.Windows.Forms.TextBox
        Me.txtTaskNameBackColor = New System.Windows.Forms.TextBox
        Me.Label181 = New System.Windows.Forms.Label
        Me.txtTaskNameFontColor = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.tbarTaskNameBackTransparency = New System.Windows.Forms.TrackBar
        Me.chkTaskNameAllCaps = New System.Windows.Forms.CheckBox
        Me.chkTaskNameShowBorder = New System.Windows.Forms.CheckBox
        Me.Label180 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox30 = New System.Windows.Forms.GroupBox
        Me.nudTaskProgressLineOffset = New System.Windows.Forms.NumericUpDown
        Me.cboTaskProgressLineStyle = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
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
        Me.Label36 = New System.Windows.Forms.Label
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.chkFillEndHandle = New System.Windows.Forms.CheckBox
        Me.txtTaskLineColor = New System.Windows.Forms.TextBox
        Me.cboTaskLineStyle = New System.Windows.Forms.ComboBox
        Me.txtNormalTaskColor = New System.Windows.Forms.TextBox
        Me.nudTaskLineWidth = New System.Windows.Forms.NumericUpDown
        Me.pbxTaskLineStyle = New System.Windows.Forms.PictureBox
        Me.lblTaskDisplayLineWidthUnits = New System.Windows.Forms.Label
        Me.lblNormalTaskColor = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chkApplyToClassSettings = New System.Windows.Forms.CheckBox
        Me.gbxNormalTaskStyle = New System.Windows.Forms.GroupBox
        Me.nudTaskRectangleHeight = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.rbnTaskStyleRectangle = New System.Windows.Forms.RadioButton
        Me.rbnTaskStyleLineSqRnd = New System.Windows.Forms.RadioButton
        Me.rbnTaskStyleLineRound = New System.Windows.Forms.RadioButton
        Me.rbnTaskStyleLineSquare = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.rbnDurationTypeSpan = New System.Windows.Forms.RadioButton
        Me.rbnDurationTypeWork = New System.Windows.Forms.RadioButton
        Me.btnApply = New System.Windows.Forms.Button
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.pnlSelectedTask.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbActivityNameProperties.SuspendLayout()
        CType(Me.nudTaskNameMinLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxTaskName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTaskNameBorderWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarTaskNameBackTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox30.SuspendLayout()
        CType(Me.nudTaskProgressLineOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTaskProgressLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxTaskProgressLineStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxTaskProgressLineHatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox28.SuspendLayout()
        CType(Me.nudTaskLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxTaskLineStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.gbxNormalTaskStyle.SuspendLayout()
        CType(Me.nudTaskRectangleHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSelectedTask
        '
        Me.pnlSelectedTask.Controls.Add(Me.lblGUID)
        Me.pnlSelectedTask.Controls.Add(Me.cboBands)
        Me.pnlSelectedTask.Controls.Add(Me.Label17)
        Me.pnlSelectedTask.Controls.Add(Me.cboProperties)
        Me.pnlSelectedTask.Controls.Add(Me.cboCalendars)
        Me.pnlSelectedTask.Controls.Add(Me.Label9)
        Me.pnlSelectedTask.Controls.Add(Me.txtName)
        Me.pnlSelectedTask.Controls.Add(Me.Label2)
        Me.pnlSelectedTask.Controls.Add(Me.txtID)
        Me.pnlSelectedTask.Controls.Add(Me.Label1)
        Me.pnlSelectedTask.Controls.Add(Me.Label16)
        Me.pnlSelectedTask.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSelectedTask.Location = New System.Drawing.Point(0, 0)
        Me.pnlSelectedTask.Name = "pnlSelectedTask"
        Me.pnlSelectedTask.Size = New System.Drawing.Size(393, 116)
        Me.pnlSelectedTask.TabIndex = 54
        '
        'lblGUID
        '
        Me.lblGUID.AutoSize = True
        Me.lblGUID.Location = New System.Drawing.Point(79, 5)
        Me.lblGUID.Name = "lblGUID"
        Me.lblGUID.Size = New System.Drawing.Size(39, 13)
        Me.lblGUID.TabIndex = 70
        Me.lblGUID.Text = "Label6"
        '
        'cboBands
        '
        Me.cboBands.Enabled = False
        Me.cboBands.FormattingEnabled = True
        Me.cboBands.Location = New System.Drawing.Point(114, 27)
        Me.cboBands.Name = "cboBands"
        Me.cboBands.Size = New System.Drawing.Size(271, 21)
        Me.cboBands.TabIndex = 69
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(79, 29)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 68
        Me.Label17.Text = "Band:"
        '
        'cboProperties
        '
        Me.cboProperties.Enabled = False
        Me.cboProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProperties.FormattingEnabled = True
        Me.cboProperties.Location = New System.Drawing.Point(58, 91)
        Me.cboProperties.Name = "cboProperties"
        Me.cboProperties.Size = New System.Drawing.Size(327, 21)
        Me.cboProperties.TabIndex = 66
        Me.cboProperties.TabStop = False
        '
        'cboCalendars
        '
        Me.cboCalendars.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCalendars.FormattingEnabled = True
        Me.cboCalendars.Location = New System.Drawing.Point(58, 71)
        Me.cboCalendars.Name = "cboCalendars"
        Me.cboCalendars.Size = New System.Drawing.Size(327, 21)
        Me.cboCalendars.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Calendar:"
        '
        'txtName
        '
        Me.txtName.Enabled = False
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(58, 51)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(327, 20)
        Me.txtName.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name:"
        '
        'txtID
        '
        Me.txtID.Enabled = False
        Me.txtID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(24, 2)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(49, 20)
        Me.txtID.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ID:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(26, 94)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 67
        Me.Label16.Text = "Class:"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.chkConstrained)
        Me.GroupBox2.Controls.Add(Me.cboConstraintType)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtConstraintDate)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(0, 156)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(391, 40)
        Me.GroupBox2.TabIndex = 64
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Constraint"
        '
        'chkConstrained
        '
        Me.chkConstrained.AutoSize = True
        Me.chkConstrained.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConstrained.Location = New System.Drawing.Point(12, 16)
        Me.chkConstrained.Name = "chkConstrained"
        Me.chkConstrained.Size = New System.Drawing.Size(82, 17)
        Me.chkConstrained.TabIndex = 6
        Me.chkConstrained.Text = "Constrained"
        Me.chkConstrained.UseVisualStyleBackColor = True
        '
        'cboConstraintType
        '
        Me.cboConstraintType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboConstraintType.FormattingEnabled = True
        Me.cboConstraintType.Location = New System.Drawing.Point(165, 14)
        Me.cboConstraintType.Name = "cboConstraintType"
        Me.cboConstraintType.Size = New System.Drawing.Size(63, 21)
        Me.cboConstraintType.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(128, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Type:"
        '
        'txtConstraintDate
        '
        Me.txtConstraintDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstraintDate.Location = New System.Drawing.Point(306, 14)
        Me.txtConstraintDate.Name = "txtConstraintDate"
        Me.txtConstraintDate.Size = New System.Drawing.Size(61, 20)
        Me.txtConstraintDate.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(271, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Date:"
        '
        'MonthCal
        '
        Me.MonthCal.Location = New System.Drawing.Point(214, 192)
        Me.MonthCal.Name = "MonthCal"
        Me.MonthCal.TabIndex = 44
        Me.MonthCal.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.chkFrozen)
        Me.GroupBox1.Controls.Add(Me.chkComplete)
        Me.GroupBox1.Controls.Add(Me.chkSummary)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 117)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(268, 39)
        Me.GroupBox1.TabIndex = 63
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Activity Status"
        '
        'chkFrozen
        '
        Me.chkFrozen.AutoSize = True
        Me.chkFrozen.Enabled = False
        Me.chkFrozen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFrozen.Location = New System.Drawing.Point(149, 16)
        Me.chkFrozen.Name = "chkFrozen"
        Me.chkFrozen.Size = New System.Drawing.Size(58, 17)
        Me.chkFrozen.TabIndex = 7
        Me.chkFrozen.Text = "Frozen"
        Me.chkFrozen.UseVisualStyleBackColor = True
        '
        'chkComplete
        '
        Me.chkComplete.AutoSize = True
        Me.chkComplete.Enabled = False
        Me.chkComplete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkComplete.Location = New System.Drawing.Point(76, 16)
        Me.chkComplete.Name = "chkComplete"
        Me.chkComplete.Size = New System.Drawing.Size(70, 17)
        Me.chkComplete.TabIndex = 6
        Me.chkComplete.Text = "Complete"
        Me.chkComplete.UseVisualStyleBackColor = True
        '
        'chkSummary
        '
        Me.chkSummary.AutoSize = True
        Me.chkSummary.Enabled = False
        Me.chkSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSummary.Location = New System.Drawing.Point(4, 16)
        Me.chkSummary.Name = "chkSummary"
        Me.chkSummary.Size = New System.Drawing.Size(69, 17)
        Me.chkSummary.TabIndex = 4
        Me.chkSummary.Text = "Summary"
        Me.chkSummary.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(333, 553)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(58, 24)
        Me.btnOK.TabIndex = 66
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(176, 553)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(58, 24)
        Me.btnCancel.TabIndex = 67
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.SeaShell
        Me.GroupBox3.Controls.Add(Me.gbActivityNameProperties)
        Me.GroupBox3.Controls.Add(Me.GroupBox30)
        Me.GroupBox3.Controls.Add(Me.GroupBox28)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.gbxNormalTaskStyle)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(0, 197)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(391, 350)
        Me.GroupBox3.TabIndex = 68
        Me.GroupBox3.TabStop = False
        '
        'gbActivityNameProperties
        '
        Me.gbActivityNameProperties.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbActivityNameProperties.Controls.Add(Me.nudTaskNameMinLength)
        Me.gbActivityNameProperties.Controls.Add(Me.Label15)
        Me.gbActivityNameProperties.Controls.Add(Me.Label28)
        Me.gbActivityNameProperties.Controls.Add(Me.pbxTaskName)
        Me.gbActivityNameProperties.Controls.Add(Me.nudTaskNameBorderWidth)
        Me.gbActivityNameProperties.Controls.Add(Me.Label23)
        Me.gbActivityNameProperties.Controls.Add(Me.Label24)
        Me.gbActivityNameProperties.Controls.Add(Me.txtTaskNameBorderColor)
        Me.gbActivityNameProperties.Controls.Add(Me.txtTaskNameBackColor)
        Me.gbActivityNameProperties.Controls.Add(Me.Label181)
        Me.gbActivityNameProperties.Controls.Add(Me.txtTaskNameFontColor)
        Me.gbActivityNameProperties.Controls.Add(Me.Label5)
        Me.gbActivityNameProperties.Controls.Add(Me.Label22)
        Me.gbActivityNameProperties.Controls.Add(Me.tbarTaskNameBackTransparency)
        Me.gbActivityNameProperties.Controls.Add(Me.chkTaskNameAllCaps)
        Me.gbActivityNameProperties.Controls.Add(Me.chkTaskNameShowBorder)
        Me.gbActivityNameProperties.Controls.Add(Me.Label180)
        Me.gbActivityNameProperties.Controls.Add(Me.Label26)
        Me.gbActivityNameProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbActivityNameProperties.Location = New System.Drawing.Point(4, 207)
        Me.gbActivityNameProperties.Name = "gbActivityNameProperties"
        Me.gbActivityNameProperties.Size = New System.Drawing.Size(381, 101)
        Me.gbActivityNameProperties.TabIndex = 67
        Me.gbActivityNameProperties.TabStop = False
        Me.gbActivityNameProperties.Text = "Activity Name Properties"
        '
        'nudTaskNameMinLength
        '
        Me.nudTaskNameMinLength.DecimalPlaces = 1
        Me.nudTaskNameMinLength.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudTaskNameMinLength.Location = New System.Drawing.Point(308, 16)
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
        Me.Label15.Location = New System.Drawing.Point(254, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 13)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "Min Len:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(358, 17)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(15, 13)
        Me.Label28.TabIndex = 37
        Me.Label28.Text = "in"
        '
        'pbxTaskName
        '
        Me.pbxTaskName.BackColor = System.Drawing.Color.White
        Me.pbxTaskName.Location = New System.Drawing.Point(235, 39)
        Me.pbxTaskName.Name = "pbxTaskName"
        Me.pbxTaskName.Size = New System.Drawing.Size(140, 55)
        Me.pbxTaskName.TabIndex = 27
        Me.pbxTaskName.TabStop = False
        '
        'nudTaskNameBorderWidth
        '
        Me.nudTaskNameBorderWidth.DecimalPlaces = 2
        Me.nudTaskNameBorderWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskNameBorderWidth.Location = New System.Drawing.Point(172, 64)
        Me.nudTaskNameBorderWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudTaskNameBorderWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskNameBorderWidth.Name = "nudTaskNameBorderWidth"
        Me.nudTaskNameBorderWidth.Size = New System.Drawing.Size(56, 20)
        Me.nudTaskNameBorderWidth.TabIndex = 25
        Me.nudTaskNameBorderWidth.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(133, 84)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(33, 13)
        Me.Label23.TabIndex = 23
        Me.Label23.Text = "100%"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(12, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(13, 13)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "0"
        '
        'txtTaskNameBorderColor
        '
        Me.txtTaskNameBorderColor.BackColor = System.Drawing.Color.Black
        Me.txtTaskNameBorderColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaskNameBorderColor.Location = New System.Drawing.Point(89, 35)
        Me.txtTaskNameBorderColor.Name = "txtTaskNameBorderColor"
        Me.txtTaskNameBorderColor.Size = New System.Drawing.Size(36, 20)
        Me.txtTaskNameBorderColor.TabIndex = 17
        '
        'txtTaskNameBackColor
        '
        Me.txtTaskNameBackColor.AcceptsTab = True
        Me.txtTaskNameBackColor.BackColor = System.Drawing.Color.Black
        Me.txtTaskNameBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaskNameBackColor.Location = New System.Drawing.Point(46, 35)
        Me.txtTaskNameBackColor.Name = "txtTaskNameBackColor"
        Me.txtTaskNameBackColor.Size = New System.Drawing.Size(36, 20)
        Me.txtTaskNameBackColor.TabIndex = 15
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.Location = New System.Drawing.Point(43, 21)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(35, 13)
        Me.Label181.TabIndex = 14
        Me.Label181.Text = "Back:"
        '
        'txtTaskNameFontColor
        '
        Me.txtTaskNameFontColor.BackColor = System.Drawing.Color.Black
        Me.txtTaskNameFontColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaskNameFontColor.Location = New System.Drawing.Point(5, 35)
        Me.txtTaskNameFontColor.Name = "txtTaskNameFontColor"
        Me.txtTaskNameFontColor.Size = New System.Drawing.Size(36, 20)
        Me.txtTaskNameFontColor.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(2, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Fore:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(26, 83)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(106, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "Backg Transparency"
        '
        'tbarTaskNameBackTransparency
        '
        Me.tbarTaskNameBackTransparency.AutoSize = False
        Me.tbarTaskNameBackTransparency.LargeChange = 10
        Me.tbarTaskNameBackTransparency.Location = New System.Drawing.Point(5, 55)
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
        Me.chkTaskNameAllCaps.Location = New System.Drawing.Point(146, 34)
        Me.chkTaskNameAllCaps.Name = "chkTaskNameAllCaps"
        Me.chkTaskNameAllCaps.Size = New System.Drawing.Size(64, 17)
        Me.chkTaskNameAllCaps.TabIndex = 12
        Me.chkTaskNameAllCaps.Text = "All Caps"
        Me.chkTaskNameAllCaps.UseVisualStyleBackColor = True
        '
        'chkTaskNameShowBorder
        '
        Me.chkTaskNameShowBorder.AutoSize = True
        Me.chkTaskNameShowBorder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTaskNameShowBorder.Location = New System.Drawing.Point(146, 17)
        Me.chkTaskNameShowBorder.Name = "chkTaskNameShowBorder"
        Me.chkTaskNameShowBorder.Size = New System.Drawing.Size(87, 17)
        Me.chkTaskNameShowBorder.TabIndex = 18
        Me.chkTaskNameShowBorder.Text = "Show Border"
        Me.chkTaskNameShowBorder.UseVisualStyleBackColor = True
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.Location = New System.Drawing.Point(85, 21)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(41, 13)
        Me.Label180.TabIndex = 16
        Me.Label180.Text = "Border:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(161, 51)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(72, 13)
        Me.Label26.TabIndex = 26
        Me.Label26.Text = "Border Width:"
        '
        'GroupBox30
        '
        Me.GroupBox30.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox30.Controls.Add(Me.nudTaskProgressLineOffset)
        Me.GroupBox30.Controls.Add(Me.cboTaskProgressLineStyle)
        Me.GroupBox30.Controls.Add(Me.Label35)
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
        Me.GroupBox30.Controls.Add(Me.Label36)
        Me.GroupBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox30.Location = New System.Drawing.Point(4, 124)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(381, 81)
        Me.GroupBox30.TabIndex = 66
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Class Activity Progress Properties"
        '
        'nudTaskProgressLineOffset
        '
        Me.nudTaskProgressLineOffset.DecimalPlaces = 2
        Me.nudTaskProgressLineOffset.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskProgressLineOffset.Location = New System.Drawing.Point(197, 56)
        Me.nudTaskProgressLineOffset.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudTaskProgressLineOffset.Minimum = New Decimal(New Integer() {6, 0, 0, -2147483648})
        Me.nudTaskProgressLineOffset.Name = "nudTaskProgressLineOffset"
        Me.nudTaskProgressLineOffset.Size = New System.Drawing.Size(56, 20)
        Me.nudTaskProgressLineOffset.TabIndex = 72
        Me.nudTaskProgressLineOffset.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'cboTaskProgressLineStyle
        '
        Me.cboTaskProgressLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaskProgressLineStyle.FormattingEnabled = True
        Me.cboTaskProgressLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot", "Pattern"})
        Me.cboTaskProgressLineStyle.Location = New System.Drawing.Point(84, 32)
        Me.cboTaskProgressLineStyle.Name = "cboTaskProgressLineStyle"
        Me.cboTaskProgressLineStyle.Size = New System.Drawing.Size(111, 21)
        Me.cboTaskProgressLineStyle.TabIndex = 25
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(151, 58)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 13)
        Me.Label35.TabIndex = 70
        Me.Label35.Text = "Y-Offset:"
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
        Me.pbxTaskProgressLineStyle.Location = New System.Drawing.Point(268, 14)
        Me.pbxTaskProgressLineStyle.Name = "pbxTaskProgressLineStyle"
        Me.pbxTaskProgressLineStyle.Size = New System.Drawing.Size(107, 57)
        Me.pbxTaskProgressLineStyle.TabIndex = 11
        Me.pbxTaskProgressLineStyle.TabStop = False
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label148.Location = New System.Drawing.Point(87, 16)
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
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(254, 59)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(15, 13)
        Me.Label36.TabIndex = 71
        Me.Label36.Text = "in"
        '
        'GroupBox28
        '
        Me.GroupBox28.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox28.Controls.Add(Me.chkFillEndHandle)
        Me.GroupBox28.Controls.Add(Me.txtTaskLineColor)
        Me.GroupBox28.Controls.Add(Me.cboTaskLineStyle)
        Me.GroupBox28.Controls.Add(Me.txtNormalTaskColor)
        Me.GroupBox28.Controls.Add(Me.nudTaskLineWidth)
        Me.GroupBox28.Controls.Add(Me.pbxTaskLineStyle)
        Me.GroupBox28.Controls.Add(Me.lblTaskDisplayLineWidthUnits)
        Me.GroupBox28.Controls.Add(Me.lblNormalTaskColor)
        Me.GroupBox28.Controls.Add(Me.Label118)
        Me.GroupBox28.Controls.Add(Me.Label134)
        Me.GroupBox28.Controls.Add(Me.Label140)
        Me.GroupBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.Location = New System.Drawing.Point(4, 65)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(381, 57)
        Me.GroupBox28.TabIndex = 65
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Class Activity Bar Properties"
        '
        'chkFillEndHandle
        '
        Me.chkFillEndHandle.AutoSize = True
        Me.chkFillEndHandle.Location = New System.Drawing.Point(63, 15)
        Me.chkFillEndHandle.Name = "chkFillEndHandle"
        Me.chkFillEndHandle.Size = New System.Drawing.Size(15, 14)
        Me.chkFillEndHandle.TabIndex = 25
        Me.chkFillEndHandle.UseVisualStyleBackColor = True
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
        'cboTaskLineStyle
        '
        Me.cboTaskLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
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
        'nudTaskLineWidth
        '
        Me.nudTaskLineWidth.DecimalPlaces = 2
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
        Me.pbxTaskLineStyle.Location = New System.Drawing.Point(269, 10)
        Me.pbxTaskLineStyle.Name = "pbxTaskLineStyle"
        Me.pbxTaskLineStyle.Size = New System.Drawing.Size(106, 45)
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
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox4.Controls.Add(Me.chkApplyToClassSettings)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(4, 310)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(381, 35)
        Me.GroupBox4.TabIndex = 64
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Apply Name Settings To"
        '
        'chkApplyToClassSettings
        '
        Me.chkApplyToClassSettings.AutoSize = True
        Me.chkApplyToClassSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApplyToClassSettings.Location = New System.Drawing.Point(127, 12)
        Me.chkApplyToClassSettings.Name = "chkApplyToClassSettings"
        Me.chkApplyToClassSettings.Size = New System.Drawing.Size(123, 17)
        Me.chkApplyToClassSettings.TabIndex = 66
        Me.chkApplyToClassSettings.Text = "Class Name Settings"
        Me.chkApplyToClassSettings.UseVisualStyleBackColor = True
        '
        'gbxNormalTaskStyle
        '
        Me.gbxNormalTaskStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbxNormalTaskStyle.Controls.Add(Me.nudTaskRectangleHeight)
        Me.gbxNormalTaskStyle.Controls.Add(Me.Label6)
        Me.gbxNormalTaskStyle.Controls.Add(Me.rbnTaskStyleRectangle)
        Me.gbxNormalTaskStyle.Controls.Add(Me.rbnTaskStyleLineSqRnd)
        Me.gbxNormalTaskStyle.Controls.Add(Me.rbnTaskStyleLineRound)
        Me.gbxNormalTaskStyle.Controls.Add(Me.rbnTaskStyleLineSquare)
        Me.gbxNormalTaskStyle.Controls.Add(Me.Label7)
        Me.gbxNormalTaskStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxNormalTaskStyle.Location = New System.Drawing.Point(4, 10)
        Me.gbxNormalTaskStyle.Name = "gbxNormalTaskStyle"
        Me.gbxNormalTaskStyle.Size = New System.Drawing.Size(381, 53)
        Me.gbxNormalTaskStyle.TabIndex = 57
        Me.gbxNormalTaskStyle.TabStop = False
        Me.gbxNormalTaskStyle.Text = "Class Activity Bar Style"
        '
        'nudTaskRectangleHeight
        '
        Me.nudTaskRectangleHeight.DecimalPlaces = 2
        Me.nudTaskRectangleHeight.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskRectangleHeight.Location = New System.Drawing.Point(308, 31)
        Me.nudTaskRectangleHeight.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudTaskRectangleHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskRectangleHeight.Name = "nudTaskRectangleHeight"
        Me.nudTaskRectangleHeight.Size = New System.Drawing.Size(57, 20)
        Me.nudTaskRectangleHeight.TabIndex = 18
        Me.nudTaskRectangleHeight.Value = New Decimal(New Integer() {3, 0, 0, 131072})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(364, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "in"
        '
        'rbnTaskStyleRectangle
        '
        Me.rbnTaskStyleRectangle.AutoSize = True
        Me.rbnTaskStyleRectangle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnTaskStyleRectangle.Image = CType(resources.GetObject("rbnTaskStyleRectangle.Image"), System.Drawing.Image)
        Me.rbnTaskStyleRectangle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbnTaskStyleRectangle.Location = New System.Drawing.Point(173, 34)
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
        Me.rbnTaskStyleLineSqRnd.Location = New System.Drawing.Point(173, 15)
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
        Me.rbnTaskStyleLineRound.Location = New System.Drawing.Point(25, 34)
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
        Me.rbnTaskStyleLineSquare.Location = New System.Drawing.Point(25, 15)
        Me.rbnTaskStyleLineSquare.Name = "rbnTaskStyleLineSquare"
        Me.rbnTaskStyleLineSquare.Size = New System.Drawing.Size(140, 17)
        Me.rbnTaskStyleLineSquare.TabIndex = 0
        Me.rbnTaskStyleLineSquare.TabStop = True
        Me.rbnTaskStyleLineSquare.Text = "     Line w/ Square Ends"
        Me.rbnTaskStyleLineSquare.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(270, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Height:"
        '
        'rbnDurationTypeSpan
        '
        Me.rbnDurationTypeSpan.AutoSize = True
        Me.rbnDurationTypeSpan.Location = New System.Drawing.Point(67, 15)
        Me.rbnDurationTypeSpan.Name = "rbnDurationTypeSpan"
        Me.rbnDurationTypeSpan.Size = New System.Drawing.Size(50, 17)
        Me.rbnDurationTypeSpan.TabIndex = 70
        Me.rbnDurationTypeSpan.TabStop = True
        Me.rbnDurationTypeSpan.Text = "Span"
        Me.rbnDurationTypeSpan.UseVisualStyleBackColor = True
        '
        'rbnDurationTypeWork
        '
        Me.rbnDurationTypeWork.AutoSize = True
        Me.rbnDurationTypeWork.Location = New System.Drawing.Point(6, 15)
        Me.rbnDurationTypeWork.Name = "rbnDurationTypeWork"
        Me.rbnDurationTypeWork.Size = New System.Drawing.Size(51, 17)
        Me.rbnDurationTypeWork.TabIndex = 69
        Me.rbnDurationTypeWork.TabStop = True
        Me.rbnDurationTypeWork.Text = "Work"
        Me.rbnDurationTypeWork.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(269, 553)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(58, 24)
        Me.btnApply.TabIndex = 65
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = False
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox6.Controls.Add(Me.rbnDurationTypeSpan)
        Me.GroupBox6.Controls.Add(Me.rbnDurationTypeWork)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(269, 117)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(122, 39)
        Me.GroupBox6.TabIndex = 69
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Duration Type"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(210, 16)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(54, 17)
        Me.CheckBox1.TabIndex = 8
        Me.CheckBox1.Text = "Trend"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'frmPropertiesTask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(393, 581)
        Me.Controls.Add(Me.MonthCal)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlSelectedTask)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPropertiesTask"
        Me.Text = "Class/Activity Properties"
        Me.TransparencyKey = System.Drawing.Color.Magenta
        Me.pnlSelectedTask.ResumeLayout(False)
        Me.pnlSelectedTask.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.gbActivityNameProperties.ResumeLayout(False)
        Me.gbActivityNameProperties.PerformLayout()
        CType(Me.nudTaskNameMinLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxTaskName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTaskNameBorderWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarTaskNameBackTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        CType(Me.nudTaskProgressLineOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTaskProgressLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxTaskProgressLineStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxTaskProgressLineHatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        CType(Me.nudTaskLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxTaskLineStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gbxNormalTaskStyle.ResumeLayout(False)
        Me.gbxNormalTaskStyle.PerformLayout()
        CType(Me.nudTaskRectangleHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
