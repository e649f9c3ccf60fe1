Partial Class frmTask3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTask3))
        Me.tscTask = New System.Windows.Forms.ToolStripContainer
        Me.MonthCal = New System.Windows.Forms.MonthCalendar
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lvwPredecessors = New System.Windows.Forms.ListView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lvwSuccessors = New System.Windows.Forms.ListView
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.btnTopmost = New System.Windows.Forms.Button
        Me.btnGoTo = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.txtConstraintDate = New System.Windows.Forms.TextBox
        Me.cboConstraintType = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.chkConstrained = New System.Windows.Forms.CheckBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.txtFreeSlackDays = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkTaskCritical = New System.Windows.Forms.CheckBox
        Me.chkMilestone = New System.Windows.Forms.CheckBox
        Me.chkSummary = New System.Windows.Forms.CheckBox
        Me.pnlDuration = New System.Windows.Forms.Panel
        Me.rbnDurationTypeSpan = New System.Windows.Forms.RadioButton
        Me.rbnDurationTypeWork = New System.Windows.Forms.RadioButton
        Me.cboDurationUnits = New System.Windows.Forms.ComboBox
        Me.txtDurationRemaining = New System.Windows.Forms.TextBox
        Me.txtDurationComplete = New System.Windows.Forms.TextBox
        Me.txtDurationScheduled = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.pnlTaskSchedule = New System.Windows.Forms.Panel
        Me.txtReportedStart = New System.Windows.Forms.TextBox
        Me.txtReportedFinish = New System.Windows.Forms.TextBox
        Me.txtLateFinish = New System.Windows.Forms.TextBox
        Me.txtLateStart = New System.Windows.Forms.TextBox
        Me.txtEarlyFinish = New System.Windows.Forms.TextBox
        Me.txtEarlyStart = New System.Windows.Forms.TextBox
        Me.txtActualFinish = New System.Windows.Forms.TextBox
        Me.txtActualStart = New System.Windows.Forms.TextBox
        Me.txtScheduledFinish = New System.Windows.Forms.TextBox
        Me.txtScheduledStart = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtActivityID = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtGUID = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboProperties = New System.Windows.Forms.ComboBox
        Me.txtBand = New System.Windows.Forms.TextBox
        Me.cboTaskCalendar = New System.Windows.Forms.ComboBox
        Me.txtTaskName = New System.Windows.Forms.TextBox
        Me.txtTaskID = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTotalSlack = New System.Windows.Forms.TextBox
        Me.txtTotalFloat = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbnAccrualOnPercentComplete = New System.Windows.Forms.RadioButton
        Me.rbnAccrualOnHalfComplete = New System.Windows.Forms.RadioButton
        Me.rbnAccrualOnComlete = New System.Windows.Forms.RadioButton
        Me.rbnAccrualOnStart = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtActualValue = New System.Windows.Forms.TextBox
        Me.txtEarnedValue = New System.Windows.Forms.TextBox
        Me.txtPlannedValue = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.prtScreen = New System.Drawing.Printing.PrintDocument
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tscTask.ContentPanel.SuspendLayout()
        Me.tscTask.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.pnlDuration.SuspendLayout()
        Me.pnlTaskSchedule.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tscTask
        '
        '
        'tscTask.ContentPanel
        '
        Me.tscTask.ContentPanel.Controls.Add(Me.MonthCal)
        Me.tscTask.ContentPanel.Controls.Add(Me.GroupBox2)
        Me.tscTask.ContentPanel.Controls.Add(Me.GroupBox1)
        Me.tscTask.ContentPanel.Controls.Add(Me.Panel7)
        Me.tscTask.ContentPanel.Controls.Add(Me.Panel6)
        Me.tscTask.ContentPanel.Controls.Add(Me.Panel5)
        Me.tscTask.ContentPanel.Controls.Add(Me.Panel1)
        Me.tscTask.ContentPanel.Controls.Add(Me.GroupBox4)
        Me.tscTask.ContentPanel.Controls.Add(Me.GroupBox3)
        Me.tscTask.ContentPanel.Size = New System.Drawing.Size(376, 587)
        Me.tscTask.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tscTask.Location = New System.Drawing.Point(0, 0)
        Me.tscTask.Name = "tscTask"
        Me.tscTask.Size = New System.Drawing.Size(376, 612)
        Me.tscTask.TabIndex = 0
        Me.tscTask.Text = "ToolStripContainer1"
        '
        'MonthCal
        '
        Me.MonthCal.Location = New System.Drawing.Point(109, 197)
        Me.MonthCal.Name = "MonthCal"
        Me.MonthCal.TabIndex = 43
        Me.MonthCal.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lvwPredecessors)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Location = New System.Drawing.Point(0, 370)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(376, 90)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Predecessors:"
        '
        'lvwPredecessors
        '
        Me.lvwPredecessors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwPredecessors.Location = New System.Drawing.Point(3, 16)
        Me.lvwPredecessors.Name = "lvwPredecessors"
        Me.lvwPredecessors.Size = New System.Drawing.Size(370, 71)
        Me.lvwPredecessors.TabIndex = 1
        Me.lvwPredecessors.UseCompatibleStateImageBehavior = False
        Me.lvwPredecessors.View = System.Windows.Forms.View.Details
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lvwSuccessors)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 460)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 90)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Successors:"
        '
        'lvwSuccessors
        '
        Me.lvwSuccessors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwSuccessors.Location = New System.Drawing.Point(3, 16)
        Me.lvwSuccessors.Name = "lvwSuccessors"
        Me.lvwSuccessors.Size = New System.Drawing.Size(370, 71)
        Me.lvwSuccessors.TabIndex = 1
        Me.lvwSuccessors.UseCompatibleStateImageBehavior = False
        Me.lvwSuccessors.View = System.Windows.Forms.View.Details
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.btnTopmost)
        Me.Panel7.Controls.Add(Me.btnGoTo)
        Me.Panel7.Controls.Add(Me.btnCancel)
        Me.Panel7.Controls.Add(Me.btnSave)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 550)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(376, 37)
        Me.Panel7.TabIndex = 8
        '
        'btnTopmost
        '
        Me.btnTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopmost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnTopmost.Image = My.Resources.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(3, 4)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 27)
        Me.btnTopmost.TabIndex = 28
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'btnGoTo
        '
        Me.btnGoTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGoTo.Location = New System.Drawing.Point(45, 6)
        Me.btnGoTo.Name = "btnGoTo"
        Me.btnGoTo.Size = New System.Drawing.Size(58, 24)
        Me.btnGoTo.TabIndex = 7
        Me.btnGoTo.TabStop = False
        Me.btnGoTo.Text = "&Go To"
        Me.btnGoTo.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(239, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(58, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.TabStop = False
        Me.btnCancel.Text = "&Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(303, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(58, 24)
        Me.btnSave.TabIndex = 6
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel9)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Controls.Add(Me.pnlDuration)
        Me.Panel6.Controls.Add(Me.pnlTaskSchedule)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 123)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(376, 155)
        Me.Panel6.TabIndex = 7
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.txtConstraintDate)
        Me.Panel9.Controls.Add(Me.cboConstraintType)
        Me.Panel9.Controls.Add(Me.Label19)
        Me.Panel9.Controls.Add(Me.Label20)
        Me.Panel9.Controls.Add(Me.chkConstrained)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel9.Location = New System.Drawing.Point(257, 66)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(119, 89)
        Me.Panel9.TabIndex = 19
        '
        'txtConstraintDate
        '
        Me.txtConstraintDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstraintDate.Location = New System.Drawing.Point(37, 56)
        Me.txtConstraintDate.Name = "txtConstraintDate"
        Me.txtConstraintDate.Size = New System.Drawing.Size(69, 20)
        Me.txtConstraintDate.TabIndex = 44
        '
        'cboConstraintType
        '
        Me.cboConstraintType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConstraintType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboConstraintType.FormattingEnabled = True
        Me.cboConstraintType.Location = New System.Drawing.Point(37, 29)
        Me.cboConstraintType.Name = "cboConstraintType"
        Me.cboConstraintType.Size = New System.Drawing.Size(69, 21)
        Me.cboConstraintType.TabIndex = 41
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 59)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(33, 13)
        Me.Label19.TabIndex = 43
        Me.Label19.Text = "Date:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 32)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 13)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "Type:"
        '
        'chkConstrained
        '
        Me.chkConstrained.AutoSize = True
        Me.chkConstrained.Location = New System.Drawing.Point(24, 6)
        Me.chkConstrained.Name = "chkConstrained"
        Me.chkConstrained.Size = New System.Drawing.Size(82, 17)
        Me.chkConstrained.TabIndex = 10
        Me.chkConstrained.Text = "Constrained"
        Me.chkConstrained.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.txtFreeSlackDays)
        Me.Panel8.Controls.Add(Me.Label6)
        Me.Panel8.Controls.Add(Me.chkTaskCritical)
        Me.Panel8.Controls.Add(Me.chkMilestone)
        Me.Panel8.Controls.Add(Me.chkSummary)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(166, 66)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(210, 89)
        Me.Panel8.TabIndex = 18
        '
        'txtFreeSlackDays
        '
        Me.txtFreeSlackDays.Enabled = False
        Me.txtFreeSlackDays.Location = New System.Drawing.Point(31, 24)
        Me.txtFreeSlackDays.Name = "txtFreeSlackDays"
        Me.txtFreeSlackDays.Size = New System.Drawing.Size(44, 20)
        Me.txtFreeSlackDays.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "FS:"
        '
        'chkTaskCritical
        '
        Me.chkTaskCritical.AutoSize = True
        Me.chkTaskCritical.Enabled = False
        Me.chkTaskCritical.Location = New System.Drawing.Point(5, 5)
        Me.chkTaskCritical.Name = "chkTaskCritical"
        Me.chkTaskCritical.Size = New System.Drawing.Size(60, 17)
        Me.chkTaskCritical.TabIndex = 14
        Me.chkTaskCritical.TabStop = False
        Me.chkTaskCritical.Text = "Critical:"
        Me.chkTaskCritical.UseVisualStyleBackColor = True
        '
        'chkMilestone
        '
        Me.chkMilestone.AutoSize = True
        Me.chkMilestone.Location = New System.Drawing.Point(5, 66)
        Me.chkMilestone.Name = "chkMilestone"
        Me.chkMilestone.Size = New System.Drawing.Size(71, 17)
        Me.chkMilestone.TabIndex = 15
        Me.chkMilestone.Text = "Milestone"
        Me.chkMilestone.UseVisualStyleBackColor = True
        '
        'chkSummary
        '
        Me.chkSummary.AutoSize = True
        Me.chkSummary.Location = New System.Drawing.Point(5, 47)
        Me.chkSummary.Name = "chkSummary"
        Me.chkSummary.Size = New System.Drawing.Size(69, 17)
        Me.chkSummary.TabIndex = 14
        Me.chkSummary.Text = "Summary"
        Me.chkSummary.UseVisualStyleBackColor = True
        '
        'pnlDuration
        '
        Me.pnlDuration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDuration.Controls.Add(Me.rbnDurationTypeSpan)
        Me.pnlDuration.Controls.Add(Me.rbnDurationTypeWork)
        Me.pnlDuration.Controls.Add(Me.cboDurationUnits)
        Me.pnlDuration.Controls.Add(Me.txtDurationRemaining)
        Me.pnlDuration.Controls.Add(Me.txtDurationComplete)
        Me.pnlDuration.Controls.Add(Me.txtDurationScheduled)
        Me.pnlDuration.Controls.Add(Me.Label13)
        Me.pnlDuration.Controls.Add(Me.Label12)
        Me.pnlDuration.Controls.Add(Me.Label11)
        Me.pnlDuration.Controls.Add(Me.Label10)
        Me.pnlDuration.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlDuration.Location = New System.Drawing.Point(0, 66)
        Me.pnlDuration.Name = "pnlDuration"
        Me.pnlDuration.Size = New System.Drawing.Size(166, 89)
        Me.pnlDuration.TabIndex = 2
        Me.pnlDuration.TabStop = True
        '
        'rbnDurationTypeSpan
        '
        Me.rbnDurationTypeSpan.AutoSize = True
        Me.rbnDurationTypeSpan.Location = New System.Drawing.Point(86, 0)
        Me.rbnDurationTypeSpan.Name = "rbnDurationTypeSpan"
        Me.rbnDurationTypeSpan.Size = New System.Drawing.Size(50, 17)
        Me.rbnDurationTypeSpan.TabIndex = 38
        Me.rbnDurationTypeSpan.TabStop = True
        Me.rbnDurationTypeSpan.Text = "Span"
        Me.rbnDurationTypeSpan.UseVisualStyleBackColor = True
        '
        'rbnDurationTypeWork
        '
        Me.rbnDurationTypeWork.AutoSize = True
        Me.rbnDurationTypeWork.Location = New System.Drawing.Point(28, 0)
        Me.rbnDurationTypeWork.Name = "rbnDurationTypeWork"
        Me.rbnDurationTypeWork.Size = New System.Drawing.Size(51, 17)
        Me.rbnDurationTypeWork.TabIndex = 37
        Me.rbnDurationTypeWork.TabStop = True
        Me.rbnDurationTypeWork.Text = "Work"
        Me.rbnDurationTypeWork.UseVisualStyleBackColor = True
        '
        'cboDurationUnits
        '
        Me.cboDurationUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDurationUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDurationUnits.FormattingEnabled = True
        Me.cboDurationUnits.Location = New System.Drawing.Point(70, 63)
        Me.cboDurationUnits.Name = "cboDurationUnits"
        Me.cboDurationUnits.Size = New System.Drawing.Size(80, 21)
        Me.cboDurationUnits.TabIndex = 8
        Me.cboDurationUnits.TabStop = False
        '
        'txtDurationRemaining
        '
        Me.txtDurationRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDurationRemaining.Location = New System.Drawing.Point(5, 63)
        Me.txtDurationRemaining.Name = "txtDurationRemaining"
        Me.txtDurationRemaining.Size = New System.Drawing.Size(60, 20)
        Me.txtDurationRemaining.TabIndex = 12
        '
        'txtDurationComplete
        '
        Me.txtDurationComplete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDurationComplete.Location = New System.Drawing.Point(89, 29)
        Me.txtDurationComplete.Name = "txtDurationComplete"
        Me.txtDurationComplete.Size = New System.Drawing.Size(60, 20)
        Me.txtDurationComplete.TabIndex = 13
        '
        'txtDurationScheduled
        '
        Me.txtDurationScheduled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDurationScheduled.Location = New System.Drawing.Point(6, 29)
        Me.txtDurationScheduled.Name = "txtDurationScheduled"
        Me.txtDurationScheduled.Size = New System.Drawing.Size(60, 20)
        Me.txtDurationScheduled.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(67, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Units:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Remaining:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(86, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Complete:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Duration Time:"
        '
        'pnlTaskSchedule
        '
        Me.pnlTaskSchedule.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTaskSchedule.Controls.Add(Me.txtReportedStart)
        Me.pnlTaskSchedule.Controls.Add(Me.txtReportedFinish)
        Me.pnlTaskSchedule.Controls.Add(Me.txtLateFinish)
        Me.pnlTaskSchedule.Controls.Add(Me.txtLateStart)
        Me.pnlTaskSchedule.Controls.Add(Me.txtEarlyFinish)
        Me.pnlTaskSchedule.Controls.Add(Me.txtEarlyStart)
        Me.pnlTaskSchedule.Controls.Add(Me.txtActualFinish)
        Me.pnlTaskSchedule.Controls.Add(Me.txtActualStart)
        Me.pnlTaskSchedule.Controls.Add(Me.txtScheduledFinish)
        Me.pnlTaskSchedule.Controls.Add(Me.txtScheduledStart)
        Me.pnlTaskSchedule.Controls.Add(Me.Label3)
        Me.pnlTaskSchedule.Controls.Add(Me.Label1)
        Me.pnlTaskSchedule.Controls.Add(Me.Label2)
        Me.pnlTaskSchedule.Controls.Add(Me.Label22)
        Me.pnlTaskSchedule.Controls.Add(Me.Label23)
        Me.pnlTaskSchedule.Controls.Add(Me.Label24)
        Me.pnlTaskSchedule.Controls.Add(Me.Label14)
        Me.pnlTaskSchedule.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTaskSchedule.Location = New System.Drawing.Point(0, 0)
        Me.pnlTaskSchedule.Name = "pnlTaskSchedule"
        Me.pnlTaskSchedule.Size = New System.Drawing.Size(376, 66)
        Me.pnlTaskSchedule.TabIndex = 0
        Me.pnlTaskSchedule.TabStop = True
        '
        'txtReportedStart
        '
        Me.txtReportedStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReportedStart.Location = New System.Drawing.Point(303, 19)
        Me.txtReportedStart.Name = "txtReportedStart"
        Me.txtReportedStart.Size = New System.Drawing.Size(60, 20)
        Me.txtReportedStart.TabIndex = 9
        '
        'txtReportedFinish
        '
        Me.txtReportedFinish.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReportedFinish.Location = New System.Drawing.Point(303, 42)
        Me.txtReportedFinish.Name = "txtReportedFinish"
        Me.txtReportedFinish.Size = New System.Drawing.Size(60, 20)
        Me.txtReportedFinish.TabIndex = 10
        '
        'txtLateFinish
        '
        Me.txtLateFinish.Enabled = False
        Me.txtLateFinish.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLateFinish.Location = New System.Drawing.Point(237, 42)
        Me.txtLateFinish.Name = "txtLateFinish"
        Me.txtLateFinish.Size = New System.Drawing.Size(60, 20)
        Me.txtLateFinish.TabIndex = 8
        '
        'txtLateStart
        '
        Me.txtLateStart.Enabled = False
        Me.txtLateStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLateStart.Location = New System.Drawing.Point(237, 18)
        Me.txtLateStart.Name = "txtLateStart"
        Me.txtLateStart.Size = New System.Drawing.Size(60, 20)
        Me.txtLateStart.TabIndex = 7
        '
        'txtEarlyFinish
        '
        Me.txtEarlyFinish.Enabled = False
        Me.txtEarlyFinish.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEarlyFinish.Location = New System.Drawing.Point(171, 42)
        Me.txtEarlyFinish.Name = "txtEarlyFinish"
        Me.txtEarlyFinish.Size = New System.Drawing.Size(60, 20)
        Me.txtEarlyFinish.TabIndex = 6
        '
        'txtEarlyStart
        '
        Me.txtEarlyStart.Enabled = False
        Me.txtEarlyStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEarlyStart.Location = New System.Drawing.Point(171, 18)
        Me.txtEarlyStart.Name = "txtEarlyStart"
        Me.txtEarlyStart.Size = New System.Drawing.Size(60, 20)
        Me.txtEarlyStart.TabIndex = 5
        '
        'txtActualFinish
        '
        Me.txtActualFinish.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActualFinish.Location = New System.Drawing.Point(105, 42)
        Me.txtActualFinish.Name = "txtActualFinish"
        Me.txtActualFinish.Size = New System.Drawing.Size(60, 20)
        Me.txtActualFinish.TabIndex = 4
        '
        'txtActualStart
        '
        Me.txtActualStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActualStart.Location = New System.Drawing.Point(105, 18)
        Me.txtActualStart.Name = "txtActualStart"
        Me.txtActualStart.Size = New System.Drawing.Size(60, 20)
        Me.txtActualStart.TabIndex = 3
        '
        'txtScheduledFinish
        '
        Me.txtScheduledFinish.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScheduledFinish.Location = New System.Drawing.Point(39, 41)
        Me.txtScheduledFinish.Name = "txtScheduledFinish"
        Me.txtScheduledFinish.Size = New System.Drawing.Size(60, 20)
        Me.txtScheduledFinish.TabIndex = 2
        '
        'txtScheduledStart
        '
        Me.txtScheduledStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScheduledStart.Location = New System.Drawing.Point(39, 18)
        Me.txtScheduledStart.Name = "txtScheduledStart"
        Me.txtScheduledStart.Size = New System.Drawing.Size(60, 20)
        Me.txtScheduledStart.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Finish:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "Start:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(183, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Early:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(111, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(51, 13)
        Me.Label22.TabIndex = 48
        Me.Label22.Text = "Updated:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(250, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 44
        Me.Label23.Text = "Late:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(39, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 13)
        Me.Label24.TabIndex = 43
        Me.Label24.Text = "Scheduled:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(312, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 61
        Me.Label14.Text = "Actual:"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txtActivityID)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.txtGUID)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.cboProperties)
        Me.Panel5.Controls.Add(Me.txtBand)
        Me.Panel5.Controls.Add(Me.cboTaskCalendar)
        Me.Panel5.Controls.Add(Me.txtTaskName)
        Me.Panel5.Controls.Add(Me.txtTaskID)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(376, 123)
        Me.Panel5.TabIndex = 0
        Me.Panel5.TabStop = True
        '
        'txtActivityID
        '
        Me.txtActivityID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActivityID.Location = New System.Drawing.Point(38, 98)
        Me.txtActivityID.MaxLength = 10
        Me.txtActivityID.Name = "txtActivityID"
        Me.txtActivityID.Size = New System.Drawing.Size(116, 20)
        Me.txtActivityID.TabIndex = 70
        Me.txtActivityID.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(3, 101)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(37, 13)
        Me.Label26.TabIndex = 69
        Me.Label26.Text = "ActID:"
        '
        'txtGUID
        '
        Me.txtGUID.Enabled = False
        Me.txtGUID.Location = New System.Drawing.Point(138, 3)
        Me.txtGUID.Name = "txtGUID"
        Me.txtGUID.Size = New System.Drawing.Size(231, 20)
        Me.txtGUID.TabIndex = 68
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(103, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "GUID:"
        '
        'cboProperties
        '
        Me.cboProperties.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProperties.FormattingEnabled = True
        Me.cboProperties.Location = New System.Drawing.Point(186, 98)
        Me.cboProperties.Name = "cboProperties"
        Me.cboProperties.Size = New System.Drawing.Size(183, 21)
        Me.cboProperties.TabIndex = 65
        Me.cboProperties.TabStop = False
        '
        'txtBand
        '
        Me.txtBand.Location = New System.Drawing.Point(57, 53)
        Me.txtBand.Name = "txtBand"
        Me.txtBand.Size = New System.Drawing.Size(312, 20)
        Me.txtBand.TabIndex = 64
        Me.txtBand.TabStop = False
        '
        'cboTaskCalendar
        '
        Me.cboTaskCalendar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaskCalendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTaskCalendar.FormattingEnabled = True
        Me.cboTaskCalendar.Location = New System.Drawing.Point(57, 75)
        Me.cboTaskCalendar.Name = "cboTaskCalendar"
        Me.cboTaskCalendar.Size = New System.Drawing.Size(312, 21)
        Me.cboTaskCalendar.TabIndex = 12
        Me.cboTaskCalendar.TabStop = False
        '
        'txtTaskName
        '
        Me.txtTaskName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaskName.Location = New System.Drawing.Point(57, 26)
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.Size = New System.Drawing.Size(312, 20)
        Me.txtTaskName.TabIndex = 0
        '
        'txtTaskID
        '
        Me.txtTaskID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaskID.Location = New System.Drawing.Point(23, 3)
        Me.txtTaskID.Name = "txtTaskID"
        Me.txtTaskID.Size = New System.Drawing.Size(71, 20)
        Me.txtTaskID.TabIndex = 2
        Me.txtTaskID.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "Band:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 77)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 13)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "Calendar:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(3, 29)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 13)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "Name:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "#:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(153, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Class:"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtTotalSlack)
        Me.Panel1.Controls.Add(Me.txtTotalFloat)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Location = New System.Drawing.Point(0, 277)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(376, 27)
        Me.Panel1.TabIndex = 44
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Total Slack:"
        '
        'txtTotalSlack
        '
        Me.txtTotalSlack.Location = New System.Drawing.Point(84, 3)
        Me.txtTotalSlack.Name = "txtTotalSlack"
        Me.txtTotalSlack.Size = New System.Drawing.Size(41, 20)
        Me.txtTotalSlack.TabIndex = 2
        '
        'txtTotalFloat
        '
        Me.txtTotalFloat.Location = New System.Drawing.Point(256, 3)
        Me.txtTotalFloat.Name = "txtTotalFloat"
        Me.txtTotalFloat.Size = New System.Drawing.Size(41, 20)
        Me.txtTotalFloat.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(195, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Total Float:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbnAccrualOnPercentComplete)
        Me.GroupBox4.Controls.Add(Me.rbnAccrualOnHalfComplete)
        Me.GroupBox4.Controls.Add(Me.rbnAccrualOnComlete)
        Me.GroupBox4.Controls.Add(Me.rbnAccrualOnStart)
        Me.GroupBox4.Location = New System.Drawing.Point(216, 303)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(160, 63)
        Me.GroupBox4.TabIndex = 46
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Accrual Method On:"
        '
        'rbnAccrualOnPercentComplete
        '
        Me.rbnAccrualOnPercentComplete.AutoSize = True
        Me.rbnAccrualOnPercentComplete.Location = New System.Drawing.Point(76, 37)
        Me.rbnAccrualOnPercentComplete.Name = "rbnAccrualOnPercentComplete"
        Me.rbnAccrualOnPercentComplete.Size = New System.Drawing.Size(80, 17)
        Me.rbnAccrualOnPercentComplete.TabIndex = 3
        Me.rbnAccrualOnPercentComplete.TabStop = True
        Me.rbnAccrualOnPercentComplete.Text = "% Complete"
        Me.rbnAccrualOnPercentComplete.UseVisualStyleBackColor = True
        '
        'rbnAccrualOnHalfComplete
        '
        Me.rbnAccrualOnHalfComplete.AutoSize = True
        Me.rbnAccrualOnHalfComplete.Location = New System.Drawing.Point(67, 17)
        Me.rbnAccrualOnHalfComplete.Name = "rbnAccrualOnHalfComplete"
        Me.rbnAccrualOnHalfComplete.Size = New System.Drawing.Size(89, 17)
        Me.rbnAccrualOnHalfComplete.TabIndex = 2
        Me.rbnAccrualOnHalfComplete.TabStop = True
        Me.rbnAccrualOnHalfComplete.Text = "1/2 Complete"
        Me.rbnAccrualOnHalfComplete.UseVisualStyleBackColor = True
        '
        'rbnAccrualOnComlete
        '
        Me.rbnAccrualOnComlete.AutoSize = True
        Me.rbnAccrualOnComlete.Location = New System.Drawing.Point(4, 37)
        Me.rbnAccrualOnComlete.Name = "rbnAccrualOnComlete"
        Me.rbnAccrualOnComlete.Size = New System.Drawing.Size(69, 17)
        Me.rbnAccrualOnComlete.TabIndex = 1
        Me.rbnAccrualOnComlete.TabStop = True
        Me.rbnAccrualOnComlete.Text = "Complete"
        Me.rbnAccrualOnComlete.UseVisualStyleBackColor = True
        '
        'rbnAccrualOnStart
        '
        Me.rbnAccrualOnStart.AutoSize = True
        Me.rbnAccrualOnStart.Location = New System.Drawing.Point(4, 17)
        Me.rbnAccrualOnStart.Name = "rbnAccrualOnStart"
        Me.rbnAccrualOnStart.Size = New System.Drawing.Size(47, 17)
        Me.rbnAccrualOnStart.TabIndex = 0
        Me.rbnAccrualOnStart.TabStop = True
        Me.rbnAccrualOnStart.Text = "Start"
        Me.rbnAccrualOnStart.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtActualValue)
        Me.GroupBox3.Controls.Add(Me.txtEarnedValue)
        Me.GroupBox3.Controls.Add(Me.txtPlannedValue)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 303)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(217, 63)
        Me.GroupBox3.TabIndex = 45
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Accounting Values:"
        '
        'txtActualValue
        '
        Me.txtActualValue.Location = New System.Drawing.Point(147, 34)
        Me.txtActualValue.Name = "txtActualValue"
        Me.txtActualValue.Size = New System.Drawing.Size(63, 20)
        Me.txtActualValue.TabIndex = 5
        '
        'txtEarnedValue
        '
        Me.txtEarnedValue.Enabled = False
        Me.txtEarnedValue.Location = New System.Drawing.Point(78, 34)
        Me.txtEarnedValue.Name = "txtEarnedValue"
        Me.txtEarnedValue.Size = New System.Drawing.Size(63, 20)
        Me.txtEarnedValue.TabIndex = 4
        '
        'txtPlannedValue
        '
        Me.txtPlannedValue.Location = New System.Drawing.Point(7, 34)
        Me.txtPlannedValue.Name = "txtPlannedValue"
        Me.txtPlannedValue.Size = New System.Drawing.Size(63, 20)
        Me.txtPlannedValue.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(144, 21)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Actual:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(75, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(44, 13)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Earned:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Planned:"
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'frmTask3
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(376, 612)
        Me.Controls.Add(Me.tscTask)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmTask3"
        Me.Text = "Activity Detail"
        Me.TopMost = True
        Me.tscTask.ContentPanel.ResumeLayout(False)
        Me.tscTask.ResumeLayout(False)
        Me.tscTask.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.pnlDuration.ResumeLayout(False)
        Me.pnlDuration.PerformLayout()
        Me.pnlTaskSchedule.ResumeLayout(False)
        Me.pnlTaskSchedule.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
