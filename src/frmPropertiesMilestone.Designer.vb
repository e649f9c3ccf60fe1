<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertiesMilestone
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPropertiesMilestone))
        Me.pnlSelectedTask = New System.Windows.Forms.Panel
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
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chkApplyToClassSettings = New System.Windows.Forms.CheckBox
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.rbnMilestoneLocationRowTop = New System.Windows.Forms.RadioButton
        Me.rbnMilestoneLocationRowCenter = New System.Windows.Forms.RadioButton
        Me.rbnMilestoneLocationRowBottom = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.nudMileStoneRotation = New System.Windows.Forms.NumericUpDown
        Me.nudMileStoneHeight = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.rbnMileStoneLocationDayEnd = New System.Windows.Forms.RadioButton
        Me.rbnMileStoneLocationDayCenter = New System.Windows.Forms.RadioButton
        Me.rbnMileStoneLocationDayStart = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblMilestoneSymbolFillTransparency = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label186 = New System.Windows.Forms.Label
        Me.txtMileStoneCompleteColor = New System.Windows.Forms.TextBox
        Me.tbarMileStoneFillTransparency = New System.Windows.Forms.TrackBar
        Me.txtMileStoneFillColor = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboMileStoneBorderLineStyle = New System.Windows.Forms.ComboBox
        Me.txtMileStoneBorderColor = New System.Windows.Forms.TextBox
        Me.nudMileStoneBorderLineWidth = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.pbxMileStoneBorderLineStyle = New System.Windows.Forms.PictureBox
        Me.cboMileStoneSymbolStyle = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.nudMileStoneNameMinLength = New System.Windows.Forms.NumericUpDown
        Me.pbxMileStoneName = New System.Windows.Forms.PictureBox
        Me.nudMileStoneNameBorderWidth = New System.Windows.Forms.NumericUpDown
        Me.Label27 = New System.Windows.Forms.Label
        Me.lblMileStoneNameBackgroundTransparency = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtMileStoneNameBorderColor = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtMileStoneNameBackColor = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.chkMileStoneNameShowBorder = New System.Windows.Forms.CheckBox
        Me.chkMileStoneNameAllCaps = New System.Windows.Forms.CheckBox
        Me.txtMileStoneNameColor = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbarMileStoneNameBackTransparency = New System.Windows.Forms.TrackBar
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnReset = New System.Windows.Forms.Button
        Me.pnlSelectedTask.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudMileStoneRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMileStoneHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.tbarMileStoneFillTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudMileStoneBorderLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxMileStoneBorderLineStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.nudMileStoneNameMinLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxMileStoneName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMileStoneNameBorderWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarMileStoneNameBackTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlSelectedTask
        '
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
        Me.pnlSelectedTask.Size = New System.Drawing.Size(389, 93)
        Me.pnlSelectedTask.TabIndex = 55
        '
        'cboBands
        '
        Me.cboBands.FormattingEnabled = True
        Me.cboBands.Location = New System.Drawing.Point(114, 3)
        Me.cboBands.Name = "cboBands"
        Me.cboBands.Size = New System.Drawing.Size(265, 21)
        Me.cboBands.TabIndex = 69
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(79, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 68
        Me.Label17.Text = "Band:"
        '
        'cboProperties
        '
        Me.cboProperties.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProperties.FormattingEnabled = True
        Me.cboProperties.Location = New System.Drawing.Point(58, 68)
        Me.cboProperties.Name = "cboProperties"
        Me.cboProperties.Size = New System.Drawing.Size(321, 21)
        Me.cboProperties.TabIndex = 66
        Me.cboProperties.TabStop = False
        '
        'cboCalendars
        '
        Me.cboCalendars.Enabled = False
        Me.cboCalendars.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCalendars.FormattingEnabled = True
        Me.cboCalendars.Location = New System.Drawing.Point(58, 47)
        Me.cboCalendars.Name = "cboCalendars"
        Me.cboCalendars.Size = New System.Drawing.Size(321, 21)
        Me.cboCalendars.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Calendar:"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(58, 27)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(321, 20)
        Me.txtName.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 28)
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
        Me.Label16.Location = New System.Drawing.Point(26, 71)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 67
        Me.Label16.Text = "Class:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(261, 506)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(58, 24)
        Me.btnOK.TabIndex = 72
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox4.Controls.Add(Me.chkApplyToClassSettings)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 360)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(379, 38)
        Me.GroupBox4.TabIndex = 71
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Class Properties"
        '
        'chkApplyToClassSettings
        '
        Me.chkApplyToClassSettings.AutoSize = True
        Me.chkApplyToClassSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApplyToClassSettings.Location = New System.Drawing.Point(5, 18)
        Me.chkApplyToClassSettings.Name = "chkApplyToClassSettings"
        Me.chkApplyToClassSettings.Size = New System.Drawing.Size(245, 17)
        Me.chkApplyToClassSettings.TabIndex = 66
        Me.chkApplyToClassSettings.Text = "Apply Changes to All Milestones in Same Class"
        Me.chkApplyToClassSettings.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(197, 506)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(58, 24)
        Me.btnApply.TabIndex = 65
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(325, 506)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(58, 24)
        Me.btnCancel.TabIndex = 73
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Location = New System.Drawing.Point(1, 95)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(386, 405)
        Me.Panel1.TabIndex = 76
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox3.Controls.Add(Me.GroupBox8)
        Me.GroupBox3.Controls.Add(Me.GroupBox2)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Controls.Add(Me.pbxMileStoneBorderLineStyle)
        Me.GroupBox3.Controls.Add(Me.cboMileStoneSymbolStyle)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 97)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(379, 261)
        Me.GroupBox3.TabIndex = 82
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "MileStone Symbol"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox8.Controls.Add(Me.rbnMilestoneLocationRowTop)
        Me.GroupBox8.Controls.Add(Me.rbnMilestoneLocationRowCenter)
        Me.GroupBox8.Controls.Add(Me.rbnMilestoneLocationRowBottom)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(4, 209)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(369, 43)
        Me.GroupBox8.TabIndex = 83
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Row Location"
        '
        'rbnMilestoneLocationRowTop
        '
        Me.rbnMilestoneLocationRowTop.AutoSize = True
        Me.rbnMilestoneLocationRowTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMilestoneLocationRowTop.Location = New System.Drawing.Point(296, 19)
        Me.rbnMilestoneLocationRowTop.Name = "rbnMilestoneLocationRowTop"
        Me.rbnMilestoneLocationRowTop.Size = New System.Drawing.Size(69, 17)
        Me.rbnMilestoneLocationRowTop.TabIndex = 2
        Me.rbnMilestoneLocationRowTop.TabStop = True
        Me.rbnMilestoneLocationRowTop.Text = "Row Top"
        Me.rbnMilestoneLocationRowTop.UseVisualStyleBackColor = True
        '
        'rbnMilestoneLocationRowCenter
        '
        Me.rbnMilestoneLocationRowCenter.AutoSize = True
        Me.rbnMilestoneLocationRowCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMilestoneLocationRowCenter.Location = New System.Drawing.Point(149, 19)
        Me.rbnMilestoneLocationRowCenter.Name = "rbnMilestoneLocationRowCenter"
        Me.rbnMilestoneLocationRowCenter.Size = New System.Drawing.Size(81, 17)
        Me.rbnMilestoneLocationRowCenter.TabIndex = 1
        Me.rbnMilestoneLocationRowCenter.TabStop = True
        Me.rbnMilestoneLocationRowCenter.Text = "Row Center"
        Me.rbnMilestoneLocationRowCenter.UseVisualStyleBackColor = True
        '
        'rbnMilestoneLocationRowBottom
        '
        Me.rbnMilestoneLocationRowBottom.AutoSize = True
        Me.rbnMilestoneLocationRowBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMilestoneLocationRowBottom.Location = New System.Drawing.Point(20, 19)
        Me.rbnMilestoneLocationRowBottom.Name = "rbnMilestoneLocationRowBottom"
        Me.rbnMilestoneLocationRowBottom.Size = New System.Drawing.Size(83, 17)
        Me.rbnMilestoneLocationRowBottom.TabIndex = 0
        Me.rbnMilestoneLocationRowBottom.TabStop = True
        Me.rbnMilestoneLocationRowBottom.Text = "Row Bottom"
        Me.rbnMilestoneLocationRowBottom.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.nudMileStoneRotation)
        Me.GroupBox2.Controls.Add(Me.nudMileStoneHeight)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(143, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(230, 40)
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(69, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "inches"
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
        Me.GroupBox7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox7.Controls.Add(Me.rbnMileStoneLocationDayEnd)
        Me.GroupBox7.Controls.Add(Me.rbnMileStoneLocationDayCenter)
        Me.GroupBox7.Controls.Add(Me.rbnMileStoneLocationDayStart)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(4, 164)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(369, 43)
        Me.GroupBox7.TabIndex = 82
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Day Location"
        '
        'rbnMileStoneLocationDayEnd
        '
        Me.rbnMileStoneLocationDayEnd.AutoSize = True
        Me.rbnMileStoneLocationDayEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMileStoneLocationDayEnd.Location = New System.Drawing.Point(296, 19)
        Me.rbnMileStoneLocationDayEnd.Name = "rbnMileStoneLocationDayEnd"
        Me.rbnMileStoneLocationDayEnd.Size = New System.Drawing.Size(66, 17)
        Me.rbnMileStoneLocationDayEnd.TabIndex = 2
        Me.rbnMileStoneLocationDayEnd.TabStop = True
        Me.rbnMileStoneLocationDayEnd.Text = "Day End"
        Me.rbnMileStoneLocationDayEnd.UseVisualStyleBackColor = True
        '
        'rbnMileStoneLocationDayCenter
        '
        Me.rbnMileStoneLocationDayCenter.AutoSize = True
        Me.rbnMileStoneLocationDayCenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMileStoneLocationDayCenter.Location = New System.Drawing.Point(149, 19)
        Me.rbnMileStoneLocationDayCenter.Name = "rbnMileStoneLocationDayCenter"
        Me.rbnMileStoneLocationDayCenter.Size = New System.Drawing.Size(78, 17)
        Me.rbnMileStoneLocationDayCenter.TabIndex = 1
        Me.rbnMileStoneLocationDayCenter.TabStop = True
        Me.rbnMileStoneLocationDayCenter.Text = "Day Center"
        Me.rbnMileStoneLocationDayCenter.UseVisualStyleBackColor = True
        '
        'rbnMileStoneLocationDayStart
        '
        Me.rbnMileStoneLocationDayStart.AutoSize = True
        Me.rbnMileStoneLocationDayStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnMileStoneLocationDayStart.Location = New System.Drawing.Point(20, 19)
        Me.rbnMileStoneLocationDayStart.Name = "rbnMileStoneLocationDayStart"
        Me.rbnMileStoneLocationDayStart.Size = New System.Drawing.Size(69, 17)
        Me.rbnMileStoneLocationDayStart.TabIndex = 0
        Me.rbnMileStoneLocationDayStart.TabStop = True
        Me.rbnMileStoneLocationDayStart.Text = "Day Start"
        Me.rbnMileStoneLocationDayStart.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.lblMilestoneSymbolFillTransparency)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Label186)
        Me.GroupBox6.Controls.Add(Me.txtMileStoneCompleteColor)
        Me.GroupBox6.Controls.Add(Me.tbarMileStoneFillTransparency)
        Me.GroupBox6.Controls.Add(Me.txtMileStoneFillColor)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(4, 51)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(265, 62)
        Me.GroupBox6.TabIndex = 81
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "MileStone Symbol Fill Color"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(136, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Fill Transparency"
        '
        'lblMilestoneSymbolFillTransparency
        '
        Me.lblMilestoneSymbolFillTransparency.AutoSize = True
        Me.lblMilestoneSymbolFillTransparency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilestoneSymbolFillTransparency.Location = New System.Drawing.Point(230, 43)
        Me.lblMilestoneSymbolFillTransparency.Name = "lblMilestoneSymbolFillTransparency"
        Me.lblMilestoneSymbolFillTransparency.Size = New System.Drawing.Size(33, 13)
        Me.lblMilestoneSymbolFillTransparency.TabIndex = 17
        Me.lblMilestoneSymbolFillTransparency.Text = "100%"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Complete:"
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
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.cboMileStoneBorderLineStyle)
        Me.GroupBox1.Controls.Add(Me.txtMileStoneBorderColor)
        Me.GroupBox1.Controls.Add(Me.nudMileStoneBorderLineWidth)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 114)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(265, 49)
        Me.GroupBox1.TabIndex = 79
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "MileStone Symbol Border Line"
        '
        'cboMileStoneBorderLineStyle
        '
        Me.cboMileStoneBorderLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(199, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Width:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(153, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Color:"
        '
        'pbxMileStoneBorderLineStyle
        '
        Me.pbxMileStoneBorderLineStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxMileStoneBorderLineStyle.Location = New System.Drawing.Point(273, 59)
        Me.pbxMileStoneBorderLineStyle.Name = "pbxMileStoneBorderLineStyle"
        Me.pbxMileStoneBorderLineStyle.Size = New System.Drawing.Size(100, 100)
        Me.pbxMileStoneBorderLineStyle.TabIndex = 25
        Me.pbxMileStoneBorderLineStyle.TabStop = False
        '
        'cboMileStoneSymbolStyle
        '
        Me.cboMileStoneSymbolStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMileStoneSymbolStyle.FormattingEnabled = True
        Me.cboMileStoneSymbolStyle.Items.AddRange(New Object() {"Triangle", "Square", "Diamond", "Arrow"})
        Me.cboMileStoneSymbolStyle.Location = New System.Drawing.Point(2, 21)
        Me.cboMileStoneSymbolStyle.Name = "cboMileStoneSymbolStyle"
        Me.cboMileStoneSymbolStyle.Size = New System.Drawing.Size(135, 21)
        Me.cboMileStoneSymbolStyle.TabIndex = 24
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox5.Controls.Add(Me.nudMileStoneNameMinLength)
        Me.GroupBox5.Controls.Add(Me.pbxMileStoneName)
        Me.GroupBox5.Controls.Add(Me.nudMileStoneNameBorderWidth)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.lblMileStoneNameBackgroundTransparency)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.txtMileStoneNameBorderColor)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.txtMileStoneNameBackColor)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.chkMileStoneNameShowBorder)
        Me.GroupBox5.Controls.Add(Me.chkMileStoneNameAllCaps)
        Me.GroupBox5.Controls.Add(Me.txtMileStoneNameColor)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.tbarMileStoneNameBackTransparency)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(379, 94)
        Me.GroupBox5.TabIndex = 81
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "MileStone Name"
        '
        'nudMileStoneNameMinLength
        '
        Me.nudMileStoneNameMinLength.DecimalPlaces = 1
        Me.nudMileStoneNameMinLength.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudMileStoneNameMinLength.Location = New System.Drawing.Point(313, 10)
        Me.nudMileStoneNameMinLength.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudMileStoneNameMinLength.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudMileStoneNameMinLength.Name = "nudMileStoneNameMinLength"
        Me.nudMileStoneNameMinLength.Size = New System.Drawing.Size(50, 20)
        Me.nudMileStoneNameMinLength.TabIndex = 32
        Me.nudMileStoneNameMinLength.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'pbxMileStoneName
        '
        Me.pbxMileStoneName.BackColor = System.Drawing.Color.White
        Me.pbxMileStoneName.Location = New System.Drawing.Point(234, 34)
        Me.pbxMileStoneName.Name = "pbxMileStoneName"
        Me.pbxMileStoneName.Size = New System.Drawing.Size(140, 55)
        Me.pbxMileStoneName.TabIndex = 31
        Me.pbxMileStoneName.TabStop = False
        '
        'nudMileStoneNameBorderWidth
        '
        Me.nudMileStoneNameBorderWidth.DecimalPlaces = 2
        Me.nudMileStoneNameBorderWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudMileStoneNameBorderWidth.Location = New System.Drawing.Point(173, 61)
        Me.nudMileStoneNameBorderWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudMileStoneNameBorderWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudMileStoneNameBorderWidth.Name = "nudMileStoneNameBorderWidth"
        Me.nudMileStoneNameBorderWidth.Size = New System.Drawing.Size(56, 20)
        Me.nudMileStoneNameBorderWidth.TabIndex = 29
        Me.nudMileStoneNameBorderWidth.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(161, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(72, 13)
        Me.Label27.TabIndex = 30
        Me.Label27.Text = "Border Width:"
        '
        'lblMileStoneNameBackgroundTransparency
        '
        Me.lblMileStoneNameBackgroundTransparency.AutoSize = True
        Me.lblMileStoneNameBackgroundTransparency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMileStoneNameBackgroundTransparency.Location = New System.Drawing.Point(132, 77)
        Me.lblMileStoneNameBackgroundTransparency.Name = "lblMileStoneNameBackgroundTransparency"
        Me.lblMileStoneNameBackgroundTransparency.Size = New System.Drawing.Size(33, 13)
        Me.lblMileStoneNameBackgroundTransparency.TabIndex = 27
        Me.lblMileStoneNameBackgroundTransparency.Text = "100%"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 13)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "0"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(25, 76)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(106, 13)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "Backg Transparency"
        '
        'txtMileStoneNameBorderColor
        '
        Me.txtMileStoneNameBorderColor.BackColor = System.Drawing.Color.Black
        Me.txtMileStoneNameBorderColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMileStoneNameBorderColor.Location = New System.Drawing.Point(88, 29)
        Me.txtMileStoneNameBorderColor.Name = "txtMileStoneNameBorderColor"
        Me.txtMileStoneNameBorderColor.Size = New System.Drawing.Size(36, 20)
        Me.txtMileStoneNameBorderColor.TabIndex = 23
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(84, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 13)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Border:"
        '
        'txtMileStoneNameBackColor
        '
        Me.txtMileStoneNameBackColor.BackColor = System.Drawing.Color.Black
        Me.txtMileStoneNameBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMileStoneNameBackColor.Location = New System.Drawing.Point(45, 29)
        Me.txtMileStoneNameBackColor.Name = "txtMileStoneNameBackColor"
        Me.txtMileStoneNameBackColor.Size = New System.Drawing.Size(36, 20)
        Me.txtMileStoneNameBackColor.TabIndex = 21
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(42, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 13)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "Back:"
        '
        'chkMileStoneNameShowBorder
        '
        Me.chkMileStoneNameShowBorder.AutoSize = True
        Me.chkMileStoneNameShowBorder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMileStoneNameShowBorder.Location = New System.Drawing.Point(148, 10)
        Me.chkMileStoneNameShowBorder.Name = "chkMileStoneNameShowBorder"
        Me.chkMileStoneNameShowBorder.Size = New System.Drawing.Size(87, 17)
        Me.chkMileStoneNameShowBorder.TabIndex = 19
        Me.chkMileStoneNameShowBorder.Text = "Show Border"
        Me.chkMileStoneNameShowBorder.UseVisualStyleBackColor = True
        '
        'chkMileStoneNameAllCaps
        '
        Me.chkMileStoneNameAllCaps.AutoSize = True
        Me.chkMileStoneNameAllCaps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMileStoneNameAllCaps.Location = New System.Drawing.Point(148, 27)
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
        Me.txtMileStoneNameColor.Location = New System.Drawing.Point(5, 29)
        Me.txtMileStoneNameColor.Name = "txtMileStoneNameColor"
        Me.txtMileStoneNameColor.Size = New System.Drawing.Size(36, 20)
        Me.txtMileStoneNameColor.TabIndex = 9
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(2, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Fore:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(259, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(48, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Min Len:"
        '
        'tbarMileStoneNameBackTransparency
        '
        Me.tbarMileStoneNameBackTransparency.AutoSize = False
        Me.tbarMileStoneNameBackTransparency.LargeChange = 10
        Me.tbarMileStoneNameBackTransparency.Location = New System.Drawing.Point(4, 48)
        Me.tbarMileStoneNameBackTransparency.Maximum = 255
        Me.tbarMileStoneNameBackTransparency.Name = "tbarMileStoneNameBackTransparency"
        Me.tbarMileStoneNameBackTransparency.Size = New System.Drawing.Size(159, 35)
        Me.tbarMileStoneNameBackTransparency.SmallChange = 5
        Me.tbarMileStoneNameBackTransparency.TabIndex = 25
        Me.tbarMileStoneNameBackTransparency.TickFrequency = 10
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(363, 11)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(15, 13)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "in"
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Location = New System.Drawing.Point(123, 506)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(58, 24)
        Me.btnReset.TabIndex = 77
        Me.btnReset.Text = "Reset"
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'frmPropertiesMilestone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(389, 534)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.pnlSelectedTask)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPropertiesMilestone"
        Me.Text = "MileStone Properties"
        Me.pnlSelectedTask.ResumeLayout(False)
        Me.pnlSelectedTask.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudMileStoneRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMileStoneHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.tbarMileStoneFillTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudMileStoneBorderLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxMileStoneBorderLineStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.nudMileStoneNameMinLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxMileStoneName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMileStoneNameBorderWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarMileStoneNameBackTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlSelectedTask As System.Windows.Forms.Panel
    Friend WithEvents cboBands As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboProperties As System.Windows.Forms.ComboBox
    Friend WithEvents cboCalendars As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkApplyToClassSettings As System.Windows.Forms.CheckBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents pbxMileStoneName As System.Windows.Forms.PictureBox
    Friend WithEvents nudMileStoneNameBorderWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblMileStoneNameBackgroundTransparency As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtMileStoneNameBorderColor As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtMileStoneNameBackColor As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkMileStoneNameShowBorder As System.Windows.Forms.CheckBox
    Friend WithEvents chkMileStoneNameAllCaps As System.Windows.Forms.CheckBox
    Friend WithEvents txtMileStoneNameColor As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tbarMileStoneNameBackTransparency As System.Windows.Forms.TrackBar
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents nudMileStoneRotation As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMileStoneHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnMileStoneLocationDayEnd As System.Windows.Forms.RadioButton
    Friend WithEvents rbnMileStoneLocationDayCenter As System.Windows.Forms.RadioButton
    Friend WithEvents rbnMileStoneLocationDayStart As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblMilestoneSymbolFillTransparency As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents txtMileStoneCompleteColor As System.Windows.Forms.TextBox
    Friend WithEvents tbarMileStoneFillTransparency As System.Windows.Forms.TrackBar
    Friend WithEvents txtMileStoneFillColor As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboMileStoneBorderLineStyle As System.Windows.Forms.ComboBox
    Friend WithEvents txtMileStoneBorderColor As System.Windows.Forms.TextBox
    Friend WithEvents nudMileStoneBorderLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pbxMileStoneBorderLineStyle As System.Windows.Forms.PictureBox
    Friend WithEvents cboMileStoneSymbolStyle As System.Windows.Forms.ComboBox
    Friend WithEvents nudMileStoneNameMinLength As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnMilestoneLocationRowTop As System.Windows.Forms.RadioButton
    Friend WithEvents rbnMilestoneLocationRowCenter As System.Windows.Forms.RadioButton
    Friend WithEvents rbnMilestoneLocationRowBottom As System.Windows.Forms.RadioButton
End Class
