Partial Class frmAccountingCost2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountingCost2))
        Me.gbxBand = New System.Windows.Forms.GroupBox
        Me.txtBandActualCost = New System.Windows.Forms.TextBox
        Me.txtBandEarnedValue = New System.Windows.Forms.TextBox
        Me.txtBandPlannedValue = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbnBandOnSpecifiedDate = New System.Windows.Forms.RadioButton
        Me.txtBandAccrualDate = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.rbnBandOnPercentComplete = New System.Windows.Forms.RadioButton
        Me.rbnBandOnComplete = New System.Windows.Forms.RadioButton
        Me.rbnBandOnHalfComplete = New System.Windows.Forms.RadioButton
        Me.rbnBandOnStart = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBandName = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnPropertiesAccounting = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtBandPercentComplete = New System.Windows.Forms.TextBox
        Me.txtBandDurationComplete = New System.Windows.Forms.TextBox
        Me.txtBandDuration = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.gbxTask = New System.Windows.Forms.GroupBox
        Me.txtBandTaskActualCost = New System.Windows.Forms.TextBox
        Me.txtBandTaskEarnedValue = New System.Windows.Forms.TextBox
        Me.txtBandTaskPlannedValue = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.gbxResource = New System.Windows.Forms.GroupBox
        Me.txtBandResourceActualCost = New System.Windows.Forms.TextBox
        Me.txtBandResourceEarnedValue = New System.Windows.Forms.TextBox
        Me.txtBandResourcePlannedValue = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtBandTaskResourceActualCost = New System.Windows.Forms.TextBox
        Me.txtBandTaskResourceEarnedValue = New System.Windows.Forms.TextBox
        Me.txtBandTaskResourcePlannedValue = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.gbxBandTotal = New System.Windows.Forms.GroupBox
        Me.txtBandTotalActualCost = New System.Windows.Forms.TextBox
        Me.txtBandTotalEarnedValue = New System.Windows.Forms.TextBox
        Me.txtBandTotalPlannedValue = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.gbxSubBand = New System.Windows.Forms.GroupBox
        Me.txtSubBandActualCost = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.txtSubBandPlannedValue = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabBand = New System.Windows.Forms.TabPage
        Me.txtBandID = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.tabActivity = New System.Windows.Forms.TabPage
        Me.txtTaskID = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtTaskPercentComplete = New System.Windows.Forms.TextBox
        Me.txtTaskDurationComplete = New System.Windows.Forms.TextBox
        Me.txtTaskDuration = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtTaskName = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.gbxTaskTotalValues = New System.Windows.Forms.GroupBox
        Me.txtTaskTotalActualCost = New System.Windows.Forms.TextBox
        Me.txtTaskTotalEarnedValue = New System.Windows.Forms.TextBox
        Me.txtTaskTotalPlannedValue = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.gbxTaskResourceValues = New System.Windows.Forms.GroupBox
        Me.txtTaskResourceActualCost = New System.Windows.Forms.TextBox
        Me.txtTaskResourceEarnedValue = New System.Windows.Forms.TextBox
        Me.txtTaskResourcePlannedValue = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.gbxTaskDirectValues = New System.Windows.Forms.GroupBox
        Me.txtTaskActualCost = New System.Windows.Forms.TextBox
        Me.txtTaskEarnedValue = New System.Windows.Forms.TextBox
        Me.txtTaskPlannedValue = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.rbnTaskOnSpecifiedDate = New System.Windows.Forms.RadioButton
        Me.txtTaskAccrualDate = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.rbnTaskOnPercentComplete = New System.Windows.Forms.RadioButton
        Me.rbnTaskOnComplete = New System.Windows.Forms.RadioButton
        Me.rbnTaskOnHalfComplete = New System.Windows.Forms.RadioButton
        Me.rbnTaskOnStart = New System.Windows.Forms.RadioButton
        Me.Label46 = New System.Windows.Forms.Label
        Me.gbxBand.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbxTask.SuspendLayout()
        Me.gbxResource.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gbxBandTotal.SuspendLayout()
        Me.gbxSubBand.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabBand.SuspendLayout()
        Me.tabActivity.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.gbxTaskTotalValues.SuspendLayout()
        Me.gbxTaskResourceValues.SuspendLayout()
        Me.gbxTaskDirectValues.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxBand
        '
        Me.gbxBand.Controls.Add(Me.txtBandActualCost)
        Me.gbxBand.Controls.Add(Me.txtBandEarnedValue)
        Me.gbxBand.Controls.Add(Me.txtBandPlannedValue)
        Me.gbxBand.Controls.Add(Me.Label3)
        Me.gbxBand.Controls.Add(Me.Label2)
        Me.gbxBand.Controls.Add(Me.Label1)
        Me.gbxBand.Controls.Add(Me.Label8)
        Me.gbxBand.Controls.Add(Me.Label9)
        Me.gbxBand.Controls.Add(Me.Label10)
        Me.gbxBand.Location = New System.Drawing.Point(6, 19)
        Me.gbxBand.Name = "gbxBand"
        Me.gbxBand.Size = New System.Drawing.Size(248, 54)
        Me.gbxBand.TabIndex = 0
        Me.gbxBand.TabStop = False
        Me.gbxBand.Text = "Band Direct Assigned Values:"
        '
        'txtBandActualCost
        '
        Me.txtBandActualCost.Location = New System.Drawing.Point(176, 28)
        Me.txtBandActualCost.Name = "txtBandActualCost"
        Me.txtBandActualCost.Size = New System.Drawing.Size(65, 20)
        Me.txtBandActualCost.TabIndex = 2
        '
        'txtBandEarnedValue
        '
        Me.txtBandEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandEarnedValue.Location = New System.Drawing.Point(96, 28)
        Me.txtBandEarnedValue.Name = "txtBandEarnedValue"
        Me.txtBandEarnedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtBandEarnedValue.TabIndex = 0
        Me.txtBandEarnedValue.TabStop = False
        '
        'txtBandPlannedValue
        '
        Me.txtBandPlannedValue.Location = New System.Drawing.Point(16, 28)
        Me.txtBandPlannedValue.Name = "txtBandPlannedValue"
        Me.txtBandPlannedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtBandPlannedValue.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(173, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Actual Cost"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(93, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Earned Value"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Planned Value"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(85, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "$"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(165, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "$"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "$"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbnBandOnSpecifiedDate)
        Me.GroupBox2.Controls.Add(Me.txtBandAccrualDate)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.rbnBandOnPercentComplete)
        Me.GroupBox2.Controls.Add(Me.rbnBandOnComplete)
        Me.GroupBox2.Controls.Add(Me.rbnBandOnHalfComplete)
        Me.GroupBox2.Controls.Add(Me.rbnBandOnStart)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 33)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(104, 172)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Earned On:"
        '
        'rbnBandOnSpecifiedDate
        '
        Me.rbnBandOnSpecifiedDate.AutoSize = True
        Me.rbnBandOnSpecifiedDate.Location = New System.Drawing.Point(6, 109)
        Me.rbnBandOnSpecifiedDate.Name = "rbnBandOnSpecifiedDate"
        Me.rbnBandOnSpecifiedDate.Size = New System.Drawing.Size(95, 17)
        Me.rbnBandOnSpecifiedDate.TabIndex = 9
        Me.rbnBandOnSpecifiedDate.TabStop = True
        Me.rbnBandOnSpecifiedDate.Text = "Specified Date"
        Me.rbnBandOnSpecifiedDate.UseVisualStyleBackColor = True
        '
        'txtBandAccrualDate
        '
        Me.txtBandAccrualDate.Location = New System.Drawing.Point(6, 145)
        Me.txtBandAccrualDate.Name = "txtBandAccrualDate"
        Me.txtBandAccrualDate.ReadOnly = True
        Me.txtBandAccrualDate.Size = New System.Drawing.Size(89, 20)
        Me.txtBandAccrualDate.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 129)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Accrual Date:"
        '
        'rbnBandOnPercentComplete
        '
        Me.rbnBandOnPercentComplete.AutoSize = True
        Me.rbnBandOnPercentComplete.Location = New System.Drawing.Point(6, 86)
        Me.rbnBandOnPercentComplete.Name = "rbnBandOnPercentComplete"
        Me.rbnBandOnPercentComplete.Size = New System.Drawing.Size(80, 17)
        Me.rbnBandOnPercentComplete.TabIndex = 6
        Me.rbnBandOnPercentComplete.TabStop = True
        Me.rbnBandOnPercentComplete.Text = "% Complete"
        Me.rbnBandOnPercentComplete.UseVisualStyleBackColor = True
        '
        'rbnBandOnComplete
        '
        Me.rbnBandOnComplete.AutoSize = True
        Me.rbnBandOnComplete.Location = New System.Drawing.Point(6, 63)
        Me.rbnBandOnComplete.Name = "rbnBandOnComplete"
        Me.rbnBandOnComplete.Size = New System.Drawing.Size(77, 17)
        Me.rbnBandOnComplete.TabIndex = 5
        Me.rbnBandOnComplete.TabStop = True
        Me.rbnBandOnComplete.Text = "Completion"
        Me.rbnBandOnComplete.UseVisualStyleBackColor = True
        '
        'rbnBandOnHalfComplete
        '
        Me.rbnBandOnHalfComplete.AutoSize = True
        Me.rbnBandOnHalfComplete.Location = New System.Drawing.Point(6, 40)
        Me.rbnBandOnHalfComplete.Name = "rbnBandOnHalfComplete"
        Me.rbnBandOnHalfComplete.Size = New System.Drawing.Size(89, 17)
        Me.rbnBandOnHalfComplete.TabIndex = 4
        Me.rbnBandOnHalfComplete.TabStop = True
        Me.rbnBandOnHalfComplete.Text = "1/2 Complete"
        Me.rbnBandOnHalfComplete.UseVisualStyleBackColor = True
        '
        'rbnBandOnStart
        '
        Me.rbnBandOnStart.AutoSize = True
        Me.rbnBandOnStart.Location = New System.Drawing.Point(6, 17)
        Me.rbnBandOnStart.Name = "rbnBandOnStart"
        Me.rbnBandOnStart.Size = New System.Drawing.Size(47, 17)
        Me.rbnBandOnStart.TabIndex = 3
        Me.rbnBandOnStart.TabStop = True
        Me.rbnBandOnStart.Text = "Start"
        Me.rbnBandOnStart.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(82, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Name:"
        '
        'txtBandName
        '
        Me.txtBandName.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandName.Location = New System.Drawing.Point(117, 7)
        Me.txtBandName.Name = "txtBandName"
        Me.txtBandName.ReadOnly = True
        Me.txtBandName.Size = New System.Drawing.Size(258, 20)
        Me.txtBandName.TabIndex = 5
        Me.txtBandName.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(338, 455)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(58, 32)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnPropertiesAccounting
        '
        Me.btnPropertiesAccounting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPropertiesAccounting.Location = New System.Drawing.Point(9, 455)
        Me.btnPropertiesAccounting.Name = "btnPropertiesAccounting"
        Me.btnPropertiesAccounting.Size = New System.Drawing.Size(70, 32)
        Me.btnPropertiesAccounting.TabIndex = 8
        Me.btnPropertiesAccounting.TabStop = False
        Me.btnPropertiesAccounting.Text = "Properties"
        Me.btnPropertiesAccounting.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(173, 455)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(58, 32)
        Me.btnClear.TabIndex = 9
        Me.btnClear.TabStop = False
        Me.btnClear.Text = "Clear $"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtBandPercentComplete)
        Me.GroupBox3.Controls.Add(Me.txtBandDurationComplete)
        Me.GroupBox3.Controls.Add(Me.txtBandDuration)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 207)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(104, 141)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Band Duration:"
        '
        'txtBandPercentComplete
        '
        Me.txtBandPercentComplete.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandPercentComplete.Location = New System.Drawing.Point(6, 108)
        Me.txtBandPercentComplete.Name = "txtBandPercentComplete"
        Me.txtBandPercentComplete.ReadOnly = True
        Me.txtBandPercentComplete.Size = New System.Drawing.Size(89, 20)
        Me.txtBandPercentComplete.TabIndex = 11
        Me.txtBandPercentComplete.TabStop = False
        '
        'txtBandDurationComplete
        '
        Me.txtBandDurationComplete.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandDurationComplete.Location = New System.Drawing.Point(6, 70)
        Me.txtBandDurationComplete.Name = "txtBandDurationComplete"
        Me.txtBandDurationComplete.ReadOnly = True
        Me.txtBandDurationComplete.Size = New System.Drawing.Size(89, 20)
        Me.txtBandDurationComplete.TabIndex = 10
        Me.txtBandDurationComplete.TabStop = False
        '
        'txtBandDuration
        '
        Me.txtBandDuration.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandDuration.Location = New System.Drawing.Point(6, 33)
        Me.txtBandDuration.Name = "txtBandDuration"
        Me.txtBandDuration.ReadOnly = True
        Me.txtBandDuration.Size = New System.Drawing.Size(89, 20)
        Me.txtBandDuration.TabIndex = 9
        Me.txtBandDuration.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "% Complete:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Completed:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Scheduled:"
        '
        'gbxTask
        '
        Me.gbxTask.Controls.Add(Me.txtBandTaskActualCost)
        Me.gbxTask.Controls.Add(Me.txtBandTaskEarnedValue)
        Me.gbxTask.Controls.Add(Me.txtBandTaskPlannedValue)
        Me.gbxTask.Controls.Add(Me.Label12)
        Me.gbxTask.Controls.Add(Me.Label13)
        Me.gbxTask.Controls.Add(Me.Label14)
        Me.gbxTask.Controls.Add(Me.Label15)
        Me.gbxTask.Controls.Add(Me.Label16)
        Me.gbxTask.Controls.Add(Me.Label17)
        Me.gbxTask.Location = New System.Drawing.Point(6, 75)
        Me.gbxTask.Name = "gbxTask"
        Me.gbxTask.Size = New System.Drawing.Size(248, 54)
        Me.gbxTask.TabIndex = 12
        Me.gbxTask.TabStop = False
        Me.gbxTask.Text = "Band Activity Direct Assigned Values:"
        '
        'txtBandTaskActualCost
        '
        Me.txtBandTaskActualCost.Location = New System.Drawing.Point(176, 28)
        Me.txtBandTaskActualCost.Name = "txtBandTaskActualCost"
        Me.txtBandTaskActualCost.ReadOnly = True
        Me.txtBandTaskActualCost.Size = New System.Drawing.Size(65, 20)
        Me.txtBandTaskActualCost.TabIndex = 2
        '
        'txtBandTaskEarnedValue
        '
        Me.txtBandTaskEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTaskEarnedValue.Location = New System.Drawing.Point(96, 28)
        Me.txtBandTaskEarnedValue.Name = "txtBandTaskEarnedValue"
        Me.txtBandTaskEarnedValue.ReadOnly = True
        Me.txtBandTaskEarnedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtBandTaskEarnedValue.TabIndex = 0
        Me.txtBandTaskEarnedValue.TabStop = False
        '
        'txtBandTaskPlannedValue
        '
        Me.txtBandTaskPlannedValue.Location = New System.Drawing.Point(16, 28)
        Me.txtBandTaskPlannedValue.Name = "txtBandTaskPlannedValue"
        Me.txtBandTaskPlannedValue.ReadOnly = True
        Me.txtBandTaskPlannedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtBandTaskPlannedValue.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(173, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Actual Cost"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(93, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Earned Value"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Planned Value"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(85, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "$"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(165, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "$"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(5, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "$"
        '
        'gbxResource
        '
        Me.gbxResource.Controls.Add(Me.txtBandResourceActualCost)
        Me.gbxResource.Controls.Add(Me.txtBandResourceEarnedValue)
        Me.gbxResource.Controls.Add(Me.txtBandResourcePlannedValue)
        Me.gbxResource.Controls.Add(Me.Label18)
        Me.gbxResource.Controls.Add(Me.Label19)
        Me.gbxResource.Controls.Add(Me.Label20)
        Me.gbxResource.Controls.Add(Me.Label21)
        Me.gbxResource.Controls.Add(Me.Label22)
        Me.gbxResource.Controls.Add(Me.Label23)
        Me.gbxResource.Location = New System.Drawing.Point(6, 131)
        Me.gbxResource.Name = "gbxResource"
        Me.gbxResource.Size = New System.Drawing.Size(248, 54)
        Me.gbxResource.TabIndex = 13
        Me.gbxResource.TabStop = False
        Me.gbxResource.Text = "Band Resource Assigned Values:"
        '
        'txtBandResourceActualCost
        '
        Me.txtBandResourceActualCost.Location = New System.Drawing.Point(176, 28)
        Me.txtBandResourceActualCost.Name = "txtBandResourceActualCost"
        Me.txtBandResourceActualCost.ReadOnly = True
        Me.txtBandResourceActualCost.Size = New System.Drawing.Size(65, 20)
        Me.txtBandResourceActualCost.TabIndex = 2
        '
        'txtBandResourceEarnedValue
        '
        Me.txtBandResourceEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandResourceEarnedValue.Location = New System.Drawing.Point(96, 28)
        Me.txtBandResourceEarnedValue.Name = "txtBandResourceEarnedValue"
        Me.txtBandResourceEarnedValue.ReadOnly = True
        Me.txtBandResourceEarnedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtBandResourceEarnedValue.TabIndex = 0
        Me.txtBandResourceEarnedValue.TabStop = False
        '
        'txtBandResourcePlannedValue
        '
        Me.txtBandResourcePlannedValue.Location = New System.Drawing.Point(16, 28)
        Me.txtBandResourcePlannedValue.Name = "txtBandResourcePlannedValue"
        Me.txtBandResourcePlannedValue.ReadOnly = True
        Me.txtBandResourcePlannedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtBandResourcePlannedValue.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(173, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Actual Cost"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(93, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(71, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Earned Value"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Planned Value"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(85, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(13, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "$"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(165, 31)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(13, 13)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "$"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(5, 31)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(13, 13)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "$"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.gbxBandTotal)
        Me.GroupBox1.Controls.Add(Me.gbxSubBand)
        Me.GroupBox1.Controls.Add(Me.gbxResource)
        Me.GroupBox1.Controls.Add(Me.gbxBand)
        Me.GroupBox1.Controls.Add(Me.gbxTask)
        Me.GroupBox1.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox1.Location = New System.Drawing.Point(117, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(261, 366)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Band Accounting Values:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtBandTaskResourceActualCost)
        Me.GroupBox4.Controls.Add(Me.txtBandTaskResourceEarnedValue)
        Me.GroupBox4.Controls.Add(Me.txtBandTaskResourcePlannedValue)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 187)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(248, 54)
        Me.GroupBox4.TabIndex = 16
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Band Activity Resource Assigned Values:"
        '
        'txtBandTaskResourceActualCost
        '
        Me.txtBandTaskResourceActualCost.Location = New System.Drawing.Point(176, 28)
        Me.txtBandTaskResourceActualCost.Name = "txtBandTaskResourceActualCost"
        Me.txtBandTaskResourceActualCost.ReadOnly = True
        Me.txtBandTaskResourceActualCost.Size = New System.Drawing.Size(65, 20)
        Me.txtBandTaskResourceActualCost.TabIndex = 2
        '
        'txtBandTaskResourceEarnedValue
        '
        Me.txtBandTaskResourceEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTaskResourceEarnedValue.Location = New System.Drawing.Point(96, 28)
        Me.txtBandTaskResourceEarnedValue.Name = "txtBandTaskResourceEarnedValue"
        Me.txtBandTaskResourceEarnedValue.ReadOnly = True
        Me.txtBandTaskResourceEarnedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtBandTaskResourceEarnedValue.TabIndex = 0
        Me.txtBandTaskResourceEarnedValue.TabStop = False
        '
        'txtBandTaskResourcePlannedValue
        '
        Me.txtBandTaskResourcePlannedValue.Location = New System.Drawing.Point(16, 28)
        Me.txtBandTaskResourcePlannedValue.Name = "txtBandTaskResourcePlannedValue"
        Me.txtBandTaskResourcePlannedValue.ReadOnly = True
        Me.txtBandTaskResourcePlannedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtBandTaskResourcePlannedValue.TabIndex = 1
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(173, 15)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(61, 13)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Actual Cost"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(93, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(71, 13)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Earned Value"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(13, 15)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(76, 13)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Planned Value"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(85, 31)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(13, 13)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "$"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(165, 31)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(13, 13)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "$"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(5, 31)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(13, 13)
        Me.Label41.TabIndex = 5
        Me.Label41.Text = "$"
        '
        'gbxBandTotal
        '
        Me.gbxBandTotal.Controls.Add(Me.txtBandTotalActualCost)
        Me.gbxBandTotal.Controls.Add(Me.txtBandTotalEarnedValue)
        Me.gbxBandTotal.Controls.Add(Me.txtBandTotalPlannedValue)
        Me.gbxBandTotal.Controls.Add(Me.Label30)
        Me.gbxBandTotal.Controls.Add(Me.Label31)
        Me.gbxBandTotal.Controls.Add(Me.Label32)
        Me.gbxBandTotal.Controls.Add(Me.Label33)
        Me.gbxBandTotal.Controls.Add(Me.Label34)
        Me.gbxBandTotal.Controls.Add(Me.Label35)
        Me.gbxBandTotal.Location = New System.Drawing.Point(6, 306)
        Me.gbxBandTotal.Name = "gbxBandTotal"
        Me.gbxBandTotal.Size = New System.Drawing.Size(248, 54)
        Me.gbxBandTotal.TabIndex = 14
        Me.gbxBandTotal.TabStop = False
        Me.gbxBandTotal.Text = "Band Total Assigned Values:"
        '
        'txtBandTotalActualCost
        '
        Me.txtBandTotalActualCost.Location = New System.Drawing.Point(176, 28)
        Me.txtBandTotalActualCost.Name = "txtBandTotalActualCost"
        Me.txtBandTotalActualCost.ReadOnly = True
        Me.txtBandTotalActualCost.Size = New System.Drawing.Size(65, 20)
        Me.txtBandTotalActualCost.TabIndex = 2
        '
        'txtBandTotalEarnedValue
        '
        Me.txtBandTotalEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTotalEarnedValue.Location = New System.Drawing.Point(96, 28)
        Me.txtBandTotalEarnedValue.Name = "txtBandTotalEarnedValue"
        Me.txtBandTotalEarnedValue.ReadOnly = True
        Me.txtBandTotalEarnedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtBandTotalEarnedValue.TabIndex = 0
        Me.txtBandTotalEarnedValue.TabStop = False
        '
        'txtBandTotalPlannedValue
        '
        Me.txtBandTotalPlannedValue.Location = New System.Drawing.Point(16, 28)
        Me.txtBandTotalPlannedValue.Name = "txtBandTotalPlannedValue"
        Me.txtBandTotalPlannedValue.ReadOnly = True
        Me.txtBandTotalPlannedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtBandTotalPlannedValue.TabIndex = 1
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(173, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(61, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Actual Cost"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(93, 15)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(71, 13)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Earned Value"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(13, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(76, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Planned Value"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(85, 31)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(13, 13)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "$"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(165, 31)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 13)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "$"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(5, 31)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(13, 13)
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "$"
        '
        'gbxSubBand
        '
        Me.gbxSubBand.Controls.Add(Me.txtSubBandActualCost)
        Me.gbxSubBand.Controls.Add(Me.TextBox2)
        Me.gbxSubBand.Controls.Add(Me.txtSubBandPlannedValue)
        Me.gbxSubBand.Controls.Add(Me.Label24)
        Me.gbxSubBand.Controls.Add(Me.Label25)
        Me.gbxSubBand.Controls.Add(Me.Label26)
        Me.gbxSubBand.Controls.Add(Me.Label27)
        Me.gbxSubBand.Controls.Add(Me.Label28)
        Me.gbxSubBand.Controls.Add(Me.Label29)
        Me.gbxSubBand.Location = New System.Drawing.Point(6, 243)
        Me.gbxSubBand.Name = "gbxSubBand"
        Me.gbxSubBand.Size = New System.Drawing.Size(248, 54)
        Me.gbxSubBand.TabIndex = 1
        Me.gbxSubBand.TabStop = False
        Me.gbxSubBand.Text = "Sub-Band Assigned Values:"
        '
        'txtSubBandActualCost
        '
        Me.txtSubBandActualCost.Location = New System.Drawing.Point(176, 28)
        Me.txtSubBandActualCost.Name = "txtSubBandActualCost"
        Me.txtSubBandActualCost.ReadOnly = True
        Me.txtSubBandActualCost.Size = New System.Drawing.Size(65, 20)
        Me.txtSubBandActualCost.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.ForeColor = System.Drawing.Color.MediumBlue
        Me.TextBox2.Location = New System.Drawing.Point(96, 28)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(65, 20)
        Me.TextBox2.TabIndex = 0
        Me.TextBox2.TabStop = False
        '
        'txtSubBandPlannedValue
        '
        Me.txtSubBandPlannedValue.Location = New System.Drawing.Point(16, 28)
        Me.txtSubBandPlannedValue.Name = "txtSubBandPlannedValue"
        Me.txtSubBandPlannedValue.ReadOnly = True
        Me.txtSubBandPlannedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtSubBandPlannedValue.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(173, 15)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Actual Cost"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(93, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 13)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Earned Value"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(13, 15)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(76, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Planned Value"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(85, 31)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(13, 13)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "$"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(165, 31)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(13, 13)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "$"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(5, 31)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(13, 13)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "$"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(255, 347)
        Me.ShapeContainer1.TabIndex = 15
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderWidth = 2
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 4
        Me.LineShape1.X2 = 250
        Me.LineShape1.Y1 = 285
        Me.LineShape1.Y2 = 285
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabBand)
        Me.TabControl1.Controls.Add(Me.tabActivity)
        Me.TabControl1.Location = New System.Drawing.Point(9, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(390, 441)
        Me.TabControl1.TabIndex = 15
        '
        'tabBand
        '
        Me.tabBand.Controls.Add(Me.txtBandID)
        Me.tabBand.Controls.Add(Me.Label65)
        Me.tabBand.Controls.Add(Me.txtBandName)
        Me.tabBand.Controls.Add(Me.GroupBox1)
        Me.tabBand.Controls.Add(Me.GroupBox2)
        Me.tabBand.Controls.Add(Me.GroupBox3)
        Me.tabBand.Controls.Add(Me.Label5)
        Me.tabBand.Location = New System.Drawing.Point(4, 22)
        Me.tabBand.Name = "tabBand"
        Me.tabBand.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBand.Size = New System.Drawing.Size(382, 415)
        Me.tabBand.TabIndex = 0
        Me.tabBand.Text = "Band"
        Me.tabBand.UseVisualStyleBackColor = True
        '
        'txtBandID
        '
        Me.txtBandID.Location = New System.Drawing.Point(22, 7)
        Me.txtBandID.Name = "txtBandID"
        Me.txtBandID.ReadOnly = True
        Me.txtBandID.Size = New System.Drawing.Size(60, 20)
        Me.txtBandID.TabIndex = 16
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(4, 10)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(21, 13)
        Me.Label65.TabIndex = 15
        Me.Label65.Text = "ID:"
        '
        'tabActivity
        '
        Me.tabActivity.Controls.Add(Me.txtTaskID)
        Me.tabActivity.Controls.Add(Me.Label66)
        Me.tabActivity.Controls.Add(Me.GroupBox5)
        Me.tabActivity.Controls.Add(Me.txtTaskName)
        Me.tabActivity.Controls.Add(Me.GroupBox8)
        Me.tabActivity.Controls.Add(Me.GroupBox10)
        Me.tabActivity.Controls.Add(Me.Label46)
        Me.tabActivity.Location = New System.Drawing.Point(4, 22)
        Me.tabActivity.Name = "tabActivity"
        Me.tabActivity.Padding = New System.Windows.Forms.Padding(3)
        Me.tabActivity.Size = New System.Drawing.Size(382, 415)
        Me.tabActivity.TabIndex = 1
        Me.tabActivity.Text = "Activity"
        Me.tabActivity.UseVisualStyleBackColor = True
        '
        'txtTaskID
        '
        Me.txtTaskID.Location = New System.Drawing.Point(21, 7)
        Me.txtTaskID.Name = "txtTaskID"
        Me.txtTaskID.ReadOnly = True
        Me.txtTaskID.Size = New System.Drawing.Size(60, 20)
        Me.txtTaskID.TabIndex = 29
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(3, 10)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(21, 13)
        Me.Label66.TabIndex = 28
        Me.Label66.Text = "ID:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtTaskPercentComplete)
        Me.GroupBox5.Controls.Add(Me.txtTaskDurationComplete)
        Me.GroupBox5.Controls.Add(Me.txtTaskDuration)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 233)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(371, 61)
        Me.GroupBox5.TabIndex = 26
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Activity Duration:"
        '
        'txtTaskPercentComplete
        '
        Me.txtTaskPercentComplete.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskPercentComplete.Location = New System.Drawing.Point(268, 33)
        Me.txtTaskPercentComplete.Name = "txtTaskPercentComplete"
        Me.txtTaskPercentComplete.Size = New System.Drawing.Size(89, 20)
        Me.txtTaskPercentComplete.TabIndex = 11
        Me.txtTaskPercentComplete.TabStop = False
        '
        'txtTaskDurationComplete
        '
        Me.txtTaskDurationComplete.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskDurationComplete.Location = New System.Drawing.Point(137, 33)
        Me.txtTaskDurationComplete.Name = "txtTaskDurationComplete"
        Me.txtTaskDurationComplete.ReadOnly = True
        Me.txtTaskDurationComplete.Size = New System.Drawing.Size(89, 20)
        Me.txtTaskDurationComplete.TabIndex = 10
        Me.txtTaskDurationComplete.TabStop = False
        '
        'txtTaskDuration
        '
        Me.txtTaskDuration.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskDuration.Location = New System.Drawing.Point(6, 33)
        Me.txtTaskDuration.Name = "txtTaskDuration"
        Me.txtTaskDuration.ReadOnly = True
        Me.txtTaskDuration.Size = New System.Drawing.Size(89, 20)
        Me.txtTaskDuration.TabIndex = 9
        Me.txtTaskDuration.TabStop = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(265, 18)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(65, 13)
        Me.Label43.TabIndex = 8
        Me.Label43.Text = "% Complete:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(134, 18)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(60, 13)
        Me.Label44.TabIndex = 7
        Me.Label44.Text = "Completed:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(3, 17)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(61, 13)
        Me.Label45.TabIndex = 6
        Me.Label45.Text = "Scheduled:"
        '
        'txtTaskName
        '
        Me.txtTaskName.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskName.Location = New System.Drawing.Point(116, 7)
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.ReadOnly = True
        Me.txtTaskName.Size = New System.Drawing.Size(258, 20)
        Me.txtTaskName.TabIndex = 25
        Me.txtTaskName.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.gbxTaskTotalValues)
        Me.GroupBox8.Controls.Add(Me.gbxTaskResourceValues)
        Me.GroupBox8.Controls.Add(Me.gbxTaskDirectValues)
        Me.GroupBox8.Controls.Add(Me.ShapeContainer2)
        Me.GroupBox8.Location = New System.Drawing.Point(116, 33)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(261, 198)
        Me.GroupBox8.TabIndex = 27
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Activity Accounting Values:"
        '
        'gbxTaskTotalValues
        '
        Me.gbxTaskTotalValues.Controls.Add(Me.txtTaskTotalActualCost)
        Me.gbxTaskTotalValues.Controls.Add(Me.txtTaskTotalEarnedValue)
        Me.gbxTaskTotalValues.Controls.Add(Me.txtTaskTotalPlannedValue)
        Me.gbxTaskTotalValues.Controls.Add(Me.Label59)
        Me.gbxTaskTotalValues.Controls.Add(Me.Label60)
        Me.gbxTaskTotalValues.Controls.Add(Me.Label61)
        Me.gbxTaskTotalValues.Controls.Add(Me.Label62)
        Me.gbxTaskTotalValues.Controls.Add(Me.Label63)
        Me.gbxTaskTotalValues.Controls.Add(Me.Label64)
        Me.gbxTaskTotalValues.Location = New System.Drawing.Point(6, 137)
        Me.gbxTaskTotalValues.Name = "gbxTaskTotalValues"
        Me.gbxTaskTotalValues.Size = New System.Drawing.Size(248, 54)
        Me.gbxTaskTotalValues.TabIndex = 14
        Me.gbxTaskTotalValues.TabStop = False
        Me.gbxTaskTotalValues.Text = "Activity Total Assigned Values:"
        '
        'txtTaskTotalActualCost
        '
        Me.txtTaskTotalActualCost.Location = New System.Drawing.Point(176, 28)
        Me.txtTaskTotalActualCost.Name = "txtTaskTotalActualCost"
        Me.txtTaskTotalActualCost.ReadOnly = True
        Me.txtTaskTotalActualCost.Size = New System.Drawing.Size(65, 20)
        Me.txtTaskTotalActualCost.TabIndex = 2
        '
        'txtTaskTotalEarnedValue
        '
        Me.txtTaskTotalEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskTotalEarnedValue.Location = New System.Drawing.Point(96, 28)
        Me.txtTaskTotalEarnedValue.Name = "txtTaskTotalEarnedValue"
        Me.txtTaskTotalEarnedValue.ReadOnly = True
        Me.txtTaskTotalEarnedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtTaskTotalEarnedValue.TabIndex = 0
        Me.txtTaskTotalEarnedValue.TabStop = False
        '
        'txtTaskTotalPlannedValue
        '
        Me.txtTaskTotalPlannedValue.Location = New System.Drawing.Point(16, 28)
        Me.txtTaskTotalPlannedValue.Name = "txtTaskTotalPlannedValue"
        Me.txtTaskTotalPlannedValue.ReadOnly = True
        Me.txtTaskTotalPlannedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtTaskTotalPlannedValue.TabIndex = 1
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(173, 15)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(61, 13)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "Actual Cost"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(93, 15)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(71, 13)
        Me.Label60.TabIndex = 0
        Me.Label60.Text = "Earned Value"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(13, 15)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(76, 13)
        Me.Label61.TabIndex = 0
        Me.Label61.Text = "Planned Value"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(85, 31)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(13, 13)
        Me.Label62.TabIndex = 3
        Me.Label62.Text = "$"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(165, 31)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(13, 13)
        Me.Label63.TabIndex = 4
        Me.Label63.Text = "$"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(5, 31)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(13, 13)
        Me.Label64.TabIndex = 5
        Me.Label64.Text = "$"
        '
        'gbxTaskResourceValues
        '
        Me.gbxTaskResourceValues.Controls.Add(Me.txtTaskResourceActualCost)
        Me.gbxTaskResourceValues.Controls.Add(Me.txtTaskResourceEarnedValue)
        Me.gbxTaskResourceValues.Controls.Add(Me.txtTaskResourcePlannedValue)
        Me.gbxTaskResourceValues.Controls.Add(Me.Label53)
        Me.gbxTaskResourceValues.Controls.Add(Me.Label54)
        Me.gbxTaskResourceValues.Controls.Add(Me.Label55)
        Me.gbxTaskResourceValues.Controls.Add(Me.Label56)
        Me.gbxTaskResourceValues.Controls.Add(Me.Label57)
        Me.gbxTaskResourceValues.Controls.Add(Me.Label58)
        Me.gbxTaskResourceValues.Location = New System.Drawing.Point(6, 74)
        Me.gbxTaskResourceValues.Name = "gbxTaskResourceValues"
        Me.gbxTaskResourceValues.Size = New System.Drawing.Size(248, 54)
        Me.gbxTaskResourceValues.TabIndex = 13
        Me.gbxTaskResourceValues.TabStop = False
        Me.gbxTaskResourceValues.Text = "Activity Resource Assigned Values:"
        '
        'txtTaskResourceActualCost
        '
        Me.txtTaskResourceActualCost.Location = New System.Drawing.Point(176, 28)
        Me.txtTaskResourceActualCost.Name = "txtTaskResourceActualCost"
        Me.txtTaskResourceActualCost.ReadOnly = True
        Me.txtTaskResourceActualCost.Size = New System.Drawing.Size(65, 20)
        Me.txtTaskResourceActualCost.TabIndex = 2
        '
        'txtTaskResourceEarnedValue
        '
        Me.txtTaskResourceEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskResourceEarnedValue.Location = New System.Drawing.Point(96, 28)
        Me.txtTaskResourceEarnedValue.Name = "txtTaskResourceEarnedValue"
        Me.txtTaskResourceEarnedValue.ReadOnly = True
        Me.txtTaskResourceEarnedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtTaskResourceEarnedValue.TabIndex = 0
        Me.txtTaskResourceEarnedValue.TabStop = False
        '
        'txtTaskResourcePlannedValue
        '
        Me.txtTaskResourcePlannedValue.Location = New System.Drawing.Point(16, 28)
        Me.txtTaskResourcePlannedValue.Name = "txtTaskResourcePlannedValue"
        Me.txtTaskResourcePlannedValue.ReadOnly = True
        Me.txtTaskResourcePlannedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtTaskResourcePlannedValue.TabIndex = 1
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(173, 15)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(61, 13)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "Actual Cost"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(93, 15)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(71, 13)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Earned Value"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(13, 15)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(76, 13)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "Planned Value"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(85, 31)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(13, 13)
        Me.Label56.TabIndex = 3
        Me.Label56.Text = "$"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(165, 31)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(13, 13)
        Me.Label57.TabIndex = 4
        Me.Label57.Text = "$"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(5, 31)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(13, 13)
        Me.Label58.TabIndex = 5
        Me.Label58.Text = "$"
        '
        'gbxTaskDirectValues
        '
        Me.gbxTaskDirectValues.Controls.Add(Me.txtTaskActualCost)
        Me.gbxTaskDirectValues.Controls.Add(Me.txtTaskEarnedValue)
        Me.gbxTaskDirectValues.Controls.Add(Me.txtTaskPlannedValue)
        Me.gbxTaskDirectValues.Controls.Add(Me.Label47)
        Me.gbxTaskDirectValues.Controls.Add(Me.Label48)
        Me.gbxTaskDirectValues.Controls.Add(Me.Label49)
        Me.gbxTaskDirectValues.Controls.Add(Me.Label50)
        Me.gbxTaskDirectValues.Controls.Add(Me.Label51)
        Me.gbxTaskDirectValues.Controls.Add(Me.Label52)
        Me.gbxTaskDirectValues.Location = New System.Drawing.Point(6, 18)
        Me.gbxTaskDirectValues.Name = "gbxTaskDirectValues"
        Me.gbxTaskDirectValues.Size = New System.Drawing.Size(248, 54)
        Me.gbxTaskDirectValues.TabIndex = 0
        Me.gbxTaskDirectValues.TabStop = False
        Me.gbxTaskDirectValues.Text = "Activity Direct Assigned Values:"
        '
        'txtTaskActualCost
        '
        Me.txtTaskActualCost.Location = New System.Drawing.Point(176, 28)
        Me.txtTaskActualCost.Name = "txtTaskActualCost"
        Me.txtTaskActualCost.Size = New System.Drawing.Size(65, 20)
        Me.txtTaskActualCost.TabIndex = 2
        '
        'txtTaskEarnedValue
        '
        Me.txtTaskEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskEarnedValue.Location = New System.Drawing.Point(96, 28)
        Me.txtTaskEarnedValue.Name = "txtTaskEarnedValue"
        Me.txtTaskEarnedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtTaskEarnedValue.TabIndex = 0
        Me.txtTaskEarnedValue.TabStop = False
        '
        'txtTaskPlannedValue
        '
        Me.txtTaskPlannedValue.Location = New System.Drawing.Point(16, 28)
        Me.txtTaskPlannedValue.Name = "txtTaskPlannedValue"
        Me.txtTaskPlannedValue.Size = New System.Drawing.Size(65, 20)
        Me.txtTaskPlannedValue.TabIndex = 1
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(173, 15)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(61, 13)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Actual Cost"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(93, 15)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(71, 13)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Earned Value"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(13, 15)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(76, 13)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Planned Value"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(85, 31)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(13, 13)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "$"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(165, 31)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(13, 13)
        Me.Label51.TabIndex = 4
        Me.Label51.Text = "$"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(5, 31)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(13, 13)
        Me.Label52.TabIndex = 5
        Me.Label52.Text = "$"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(255, 179)
        Me.ShapeContainer2.TabIndex = 15
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderWidth = 2
        Me.LineShape2.Name = "LineShape1"
        Me.LineShape2.X1 = 4
        Me.LineShape2.X2 = 250
        Me.LineShape2.Y1 = 117
        Me.LineShape2.Y2 = 117
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.rbnTaskOnSpecifiedDate)
        Me.GroupBox10.Controls.Add(Me.txtTaskAccrualDate)
        Me.GroupBox10.Controls.Add(Me.Label42)
        Me.GroupBox10.Controls.Add(Me.rbnTaskOnPercentComplete)
        Me.GroupBox10.Controls.Add(Me.rbnTaskOnComplete)
        Me.GroupBox10.Controls.Add(Me.rbnTaskOnHalfComplete)
        Me.GroupBox10.Controls.Add(Me.rbnTaskOnStart)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 33)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(104, 198)
        Me.GroupBox10.TabIndex = 23
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Earned On:"
        '
        'rbnTaskOnSpecifiedDate
        '
        Me.rbnTaskOnSpecifiedDate.AutoSize = True
        Me.rbnTaskOnSpecifiedDate.Location = New System.Drawing.Point(6, 117)
        Me.rbnTaskOnSpecifiedDate.Name = "rbnTaskOnSpecifiedDate"
        Me.rbnTaskOnSpecifiedDate.Size = New System.Drawing.Size(95, 17)
        Me.rbnTaskOnSpecifiedDate.TabIndex = 9
        Me.rbnTaskOnSpecifiedDate.TabStop = True
        Me.rbnTaskOnSpecifiedDate.Text = "Specified Date"
        Me.rbnTaskOnSpecifiedDate.UseVisualStyleBackColor = True
        '
        'txtTaskAccrualDate
        '
        Me.txtTaskAccrualDate.Location = New System.Drawing.Point(6, 165)
        Me.txtTaskAccrualDate.Name = "txtTaskAccrualDate"
        Me.txtTaskAccrualDate.ReadOnly = True
        Me.txtTaskAccrualDate.Size = New System.Drawing.Size(89, 20)
        Me.txtTaskAccrualDate.TabIndex = 8
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(3, 149)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 13)
        Me.Label42.TabIndex = 7
        Me.Label42.Text = "Accrual Date:"
        '
        'rbnTaskOnPercentComplete
        '
        Me.rbnTaskOnPercentComplete.AutoSize = True
        Me.rbnTaskOnPercentComplete.Location = New System.Drawing.Point(6, 92)
        Me.rbnTaskOnPercentComplete.Name = "rbnTaskOnPercentComplete"
        Me.rbnTaskOnPercentComplete.Size = New System.Drawing.Size(80, 17)
        Me.rbnTaskOnPercentComplete.TabIndex = 6
        Me.rbnTaskOnPercentComplete.TabStop = True
        Me.rbnTaskOnPercentComplete.Text = "% Complete"
        Me.rbnTaskOnPercentComplete.UseVisualStyleBackColor = True
        '
        'rbnTaskOnComplete
        '
        Me.rbnTaskOnComplete.AutoSize = True
        Me.rbnTaskOnComplete.Location = New System.Drawing.Point(6, 67)
        Me.rbnTaskOnComplete.Name = "rbnTaskOnComplete"
        Me.rbnTaskOnComplete.Size = New System.Drawing.Size(77, 17)
        Me.rbnTaskOnComplete.TabIndex = 5
        Me.rbnTaskOnComplete.TabStop = True
        Me.rbnTaskOnComplete.Text = "Completion"
        Me.rbnTaskOnComplete.UseVisualStyleBackColor = True
        '
        'rbnTaskOnHalfComplete
        '
        Me.rbnTaskOnHalfComplete.AutoSize = True
        Me.rbnTaskOnHalfComplete.Location = New System.Drawing.Point(6, 42)
        Me.rbnTaskOnHalfComplete.Name = "rbnTaskOnHalfComplete"
        Me.rbnTaskOnHalfComplete.Size = New System.Drawing.Size(89, 17)
        Me.rbnTaskOnHalfComplete.TabIndex = 4
        Me.rbnTaskOnHalfComplete.TabStop = True
        Me.rbnTaskOnHalfComplete.Text = "1/2 Complete"
        Me.rbnTaskOnHalfComplete.UseVisualStyleBackColor = True
        '
        'rbnTaskOnStart
        '
        Me.rbnTaskOnStart.AutoSize = True
        Me.rbnTaskOnStart.Location = New System.Drawing.Point(6, 17)
        Me.rbnTaskOnStart.Name = "rbnTaskOnStart"
        Me.rbnTaskOnStart.Size = New System.Drawing.Size(47, 17)
        Me.rbnTaskOnStart.TabIndex = 3
        Me.rbnTaskOnStart.TabStop = True
        Me.rbnTaskOnStart.Text = "Start"
        Me.rbnTaskOnStart.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(80, 10)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(38, 13)
        Me.Label46.TabIndex = 24
        Me.Label46.Text = "Name:"
        '
        'frmAccountingCost2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(405, 491)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnPropertiesAccounting)
        Me.Controls.Add(Me.btnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAccountingCost2"
        Me.Text = "Cost Accounting"
        Me.TopMost = True
        Me.gbxBand.ResumeLayout(False)
        Me.gbxBand.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gbxTask.ResumeLayout(False)
        Me.gbxTask.PerformLayout()
        Me.gbxResource.ResumeLayout(False)
        Me.gbxResource.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gbxBandTotal.ResumeLayout(False)
        Me.gbxBandTotal.PerformLayout()
        Me.gbxSubBand.ResumeLayout(False)
        Me.gbxSubBand.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabBand.ResumeLayout(False)
        Me.tabBand.PerformLayout()
        Me.tabActivity.ResumeLayout(False)
        Me.tabActivity.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.gbxTaskTotalValues.ResumeLayout(False)
        Me.gbxTaskTotalValues.PerformLayout()
        Me.gbxTaskResourceValues.ResumeLayout(False)
        Me.gbxTaskResourceValues.PerformLayout()
        Me.gbxTaskDirectValues.ResumeLayout(False)
        Me.gbxTaskDirectValues.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
