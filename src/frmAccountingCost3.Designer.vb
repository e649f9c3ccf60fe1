Partial Class frmAccountingCost3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountingCost3))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabBand = New System.Windows.Forms.TabPage
        Me.txtBandAccountNumber = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.txtBandName = New System.Windows.Forms.TextBox
        Me.gbxBandDuration = New System.Windows.Forms.GroupBox
        Me.txtBandPercentComplete = New System.Windows.Forms.TextBox
        Me.txtBandDurationComplete = New System.Windows.Forms.TextBox
        Me.txtBandDuration = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.gbxBandAccountingValues = New System.Windows.Forms.GroupBox
        Me.gbxBand = New System.Windows.Forms.GroupBox
        Me.btnBandActualCostTable = New System.Windows.Forms.Button
        Me.txtBandActualCost = New System.Windows.Forms.TextBox
        Me.txtBandEarnedValue = New System.Windows.Forms.TextBox
        Me.txtBandPlannedValue = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblBandActualCostTable = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnBandPlannedValueTable = New System.Windows.Forms.Button
        Me.lblBandPlannedValueTable = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboBandEarnedOn = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtBandAccrualDate = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.gbxBandResource = New System.Windows.Forms.GroupBox
        Me.txtBandResourceActualCost = New System.Windows.Forms.TextBox
        Me.txtBandResourceEarnedValue = New System.Windows.Forms.TextBox
        Me.txtBandResourcePlannedValue = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.gbxBandActivityResourceAssignedValues = New System.Windows.Forms.GroupBox
        Me.txtBandTaskResourceActualCost = New System.Windows.Forms.TextBox
        Me.txtBandTaskResourceEarnedValue = New System.Windows.Forms.TextBox
        Me.txtBandTaskResourcePlannedValue = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.gbxBandTotal = New System.Windows.Forms.GroupBox
        Me.txtBandTotalActualCost = New System.Windows.Forms.TextBox
        Me.txtBandTotalEarnedValue = New System.Windows.Forms.TextBox
        Me.txtBandTotalPlannedValue = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.gbxSubBand = New System.Windows.Forms.GroupBox
        Me.txtSubBandActualCost = New System.Windows.Forms.TextBox
        Me.txtSubBandEarnedValue = New System.Windows.Forms.TextBox
        Me.txtSubBandPlannedValue = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.gbxBandTaskDirectValues = New System.Windows.Forms.GroupBox
        Me.txtBandTaskActualCost = New System.Windows.Forms.TextBox
        Me.txtBandTaskEarnedValue = New System.Windows.Forms.TextBox
        Me.txtBandTaskPlannedValue = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.tabActivity = New System.Windows.Forms.TabPage
        Me.txtTaskAccountNumber = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.gbxActivityDuration = New System.Windows.Forms.GroupBox
        Me.txtTaskPercentComplete = New System.Windows.Forms.TextBox
        Me.txtTaskDurationComplete = New System.Windows.Forms.TextBox
        Me.txtTaskDuration = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtTaskName = New System.Windows.Forms.TextBox
        Me.gbxTaskAccountingValues = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboTaskEarnedOn = New System.Windows.Forms.ComboBox
        Me.txtTaskAccrualDate = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.gbxTaskTotalValues = New System.Windows.Forms.GroupBox
        Me.txtTaskTotalActualCost = New System.Windows.Forms.TextBox
        Me.txtTaskTotalEarnedValue = New System.Windows.Forms.TextBox
        Me.txtTaskTotalPlannedValue = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.gbxTaskResourceValues = New System.Windows.Forms.GroupBox
        Me.txtTaskResourceActualCost = New System.Windows.Forms.TextBox
        Me.txtTaskResourceEarnedValue = New System.Windows.Forms.TextBox
        Me.txtTaskResourcePlannedValue = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.gbxTaskDirectValues = New System.Windows.Forms.GroupBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.btnTaskPlannedValueTable = New System.Windows.Forms.Button
        Me.lblTaskPlannedValueTable = New System.Windows.Forms.Label
        Me.btnTaskActualCostTable = New System.Windows.Forms.Button
        Me.txtTaskActualCost = New System.Windows.Forms.TextBox
        Me.txtTaskEarnedValue = New System.Windows.Forms.TextBox
        Me.txtTaskPlannedValue = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.lblTaskActualCostTable = New System.Windows.Forms.Label
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Label46 = New System.Windows.Forms.Label
        Me.tabProject = New System.Windows.Forms.TabPage
        Me.txtProjectAccountNumber = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.txtProjectName = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtProjectPercentComplete = New System.Windows.Forms.TextBox
        Me.txtProjectDurationComplete = New System.Windows.Forms.TextBox
        Me.txtProjectDuration = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtProjActualBandsCost = New System.Windows.Forms.TextBox
        Me.txtProjEarnedBandsValue = New System.Windows.Forms.TextBox
        Me.txtProjPlannedBandsValue = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtProjActualBandsResourceCost = New System.Windows.Forms.TextBox
        Me.txtProjEarnedBandsResourceValue = New System.Windows.Forms.TextBox
        Me.txtProjPlannedBandsResourceValue = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtProjActualTasksResourceCost = New System.Windows.Forms.TextBox
        Me.txtProjEarnedTasksResourceValue = New System.Windows.Forms.TextBox
        Me.txtProjPlannedTasksResourceValue = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtProjActualTotalCost = New System.Windows.Forms.TextBox
        Me.txtProjEarnedTotalValue = New System.Windows.Forms.TextBox
        Me.txtProjPlannedTotalValue = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.txtProjActualTasksCost = New System.Windows.Forms.TextBox
        Me.txtProjEarnedTasksValue = New System.Windows.Forms.TextBox
        Me.txtProjPlannedTasksValue = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.tabProperties = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.chkResourceActualCostDecimal = New System.Windows.Forms.CheckBox
        Me.chkResourceEarnedValueDecimal = New System.Windows.Forms.CheckBox
        Me.chkTaskActualCostDecimal = New System.Windows.Forms.CheckBox
        Me.chkTaskEarnedValueDecimal = New System.Windows.Forms.CheckBox
        Me.chkBandActualCostDecimal = New System.Windows.Forms.CheckBox
        Me.chkBandEarnedValueDecimal = New System.Windows.Forms.CheckBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.chkBandPlannedValueDecimal = New System.Windows.Forms.CheckBox
        Me.chkResourcePlannedValueDecimal = New System.Windows.Forms.CheckBox
        Me.chkTaskPlannedValueDecimal = New System.Windows.Forms.CheckBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnPropertiesAccounting = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnTopmost = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.tabBand.SuspendLayout()
        Me.gbxBandDuration.SuspendLayout()
        Me.gbxBandAccountingValues.SuspendLayout()
        Me.gbxBand.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbxBandResource.SuspendLayout()
        Me.gbxBandActivityResourceAssignedValues.SuspendLayout()
        Me.gbxBandTotal.SuspendLayout()
        Me.gbxSubBand.SuspendLayout()
        Me.gbxBandTaskDirectValues.SuspendLayout()
        Me.tabActivity.SuspendLayout()
        Me.gbxActivityDuration.SuspendLayout()
        Me.gbxTaskAccountingValues.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbxTaskTotalValues.SuspendLayout()
        Me.gbxTaskResourceValues.SuspendLayout()
        Me.gbxTaskDirectValues.SuspendLayout()
        Me.tabProject.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.tabProperties.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabBand)
        Me.TabControl1.Controls.Add(Me.tabActivity)
        Me.TabControl1.Controls.Add(Me.tabProject)
        Me.TabControl1.Controls.Add(Me.tabProperties)
        Me.TabControl1.Location = New System.Drawing.Point(7, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(357, 527)
        Me.TabControl1.TabIndex = 16
        '
        'tabBand
        '
        Me.tabBand.Controls.Add(Me.txtBandAccountNumber)
        Me.tabBand.Controls.Add(Me.Label68)
        Me.tabBand.Controls.Add(Me.txtBandName)
        Me.tabBand.Controls.Add(Me.gbxBandDuration)
        Me.tabBand.Controls.Add(Me.Label5)
        Me.tabBand.Controls.Add(Me.gbxBandAccountingValues)
        Me.tabBand.Location = New System.Drawing.Point(4, 22)
        Me.tabBand.Name = "tabBand"
        Me.tabBand.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBand.Size = New System.Drawing.Size(349, 501)
        Me.tabBand.TabIndex = 0
        Me.tabBand.Text = "Band"
        Me.tabBand.UseVisualStyleBackColor = True
        '
        'txtBandAccountNumber
        '
        Me.txtBandAccountNumber.Location = New System.Drawing.Point(264, 18)
        Me.txtBandAccountNumber.Name = "txtBandAccountNumber"
        Me.txtBandAccountNumber.Size = New System.Drawing.Size(76, 20)
        Me.txtBandAccountNumber.TabIndex = 21
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(261, 4)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(50, 13)
        Me.Label68.TabIndex = 15
        Me.Label68.Text = "Account:"
        '
        'txtBandName
        '
        Me.txtBandName.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtBandName.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandName.Location = New System.Drawing.Point(5, 18)
        Me.txtBandName.Name = "txtBandName"
        Me.txtBandName.ReadOnly = True
        Me.txtBandName.Size = New System.Drawing.Size(253, 20)
        Me.txtBandName.TabIndex = 5
        Me.txtBandName.TabStop = False
        '
        'gbxBandDuration
        '
        Me.gbxBandDuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.gbxBandDuration.Controls.Add(Me.txtBandPercentComplete)
        Me.gbxBandDuration.Controls.Add(Me.txtBandDurationComplete)
        Me.gbxBandDuration.Controls.Add(Me.txtBandDuration)
        Me.gbxBandDuration.Controls.Add(Me.Label7)
        Me.gbxBandDuration.Controls.Add(Me.Label4)
        Me.gbxBandDuration.Controls.Add(Me.Label6)
        Me.gbxBandDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxBandDuration.ForeColor = System.Drawing.Color.DarkGreen
        Me.gbxBandDuration.Location = New System.Drawing.Point(1, 44)
        Me.gbxBandDuration.Name = "gbxBandDuration"
        Me.gbxBandDuration.Size = New System.Drawing.Size(345, 41)
        Me.gbxBandDuration.TabIndex = 10
        Me.gbxBandDuration.TabStop = False
        Me.gbxBandDuration.Text = "Band Duration (Days):"
        '
        'txtBandPercentComplete
        '
        Me.txtBandPercentComplete.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandPercentComplete.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandPercentComplete.Location = New System.Drawing.Point(299, 15)
        Me.txtBandPercentComplete.Name = "txtBandPercentComplete"
        Me.txtBandPercentComplete.ReadOnly = True
        Me.txtBandPercentComplete.Size = New System.Drawing.Size(40, 20)
        Me.txtBandPercentComplete.TabIndex = 11
        Me.txtBandPercentComplete.TabStop = False
        Me.txtBandPercentComplete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandDurationComplete
        '
        Me.txtBandDurationComplete.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandDurationComplete.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandDurationComplete.Location = New System.Drawing.Point(176, 15)
        Me.txtBandDurationComplete.Name = "txtBandDurationComplete"
        Me.txtBandDurationComplete.ReadOnly = True
        Me.txtBandDurationComplete.Size = New System.Drawing.Size(61, 20)
        Me.txtBandDurationComplete.TabIndex = 10
        Me.txtBandDurationComplete.TabStop = False
        Me.txtBandDurationComplete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandDuration
        '
        Me.txtBandDuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandDuration.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandDuration.Location = New System.Drawing.Point(57, 15)
        Me.txtBandDuration.Name = "txtBandDuration"
        Me.txtBandDuration.ReadOnly = True
        Me.txtBandDuration.Size = New System.Drawing.Size(61, 20)
        Me.txtBandDuration.TabIndex = 9
        Me.txtBandDuration.TabStop = False
        Me.txtBandDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Scheduled:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(238, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "% Complete:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(120, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Completed:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Name:"
        '
        'gbxBandAccountingValues
        '
        Me.gbxBandAccountingValues.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.gbxBandAccountingValues.Controls.Add(Me.gbxBand)
        Me.gbxBandAccountingValues.Controls.Add(Me.GroupBox1)
        Me.gbxBandAccountingValues.Controls.Add(Me.gbxBandResource)
        Me.gbxBandAccountingValues.Controls.Add(Me.gbxBandActivityResourceAssignedValues)
        Me.gbxBandAccountingValues.Controls.Add(Me.gbxBandTotal)
        Me.gbxBandAccountingValues.Controls.Add(Me.gbxSubBand)
        Me.gbxBandAccountingValues.Controls.Add(Me.gbxBandTaskDirectValues)
        Me.gbxBandAccountingValues.Controls.Add(Me.ShapeContainer1)
        Me.gbxBandAccountingValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxBandAccountingValues.ForeColor = System.Drawing.Color.DarkGreen
        Me.gbxBandAccountingValues.Location = New System.Drawing.Point(1, 86)
        Me.gbxBandAccountingValues.Name = "gbxBandAccountingValues"
        Me.gbxBandAccountingValues.Size = New System.Drawing.Size(345, 411)
        Me.gbxBandAccountingValues.TabIndex = 14
        Me.gbxBandAccountingValues.TabStop = False
        Me.gbxBandAccountingValues.Text = "Band Accounting Values:"
        '
        'gbxBand
        '
        Me.gbxBand.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.gbxBand.Controls.Add(Me.btnBandActualCostTable)
        Me.gbxBand.Controls.Add(Me.txtBandActualCost)
        Me.gbxBand.Controls.Add(Me.txtBandEarnedValue)
        Me.gbxBand.Controls.Add(Me.txtBandPlannedValue)
        Me.gbxBand.Controls.Add(Me.Label3)
        Me.gbxBand.Controls.Add(Me.Label2)
        Me.gbxBand.Controls.Add(Me.Label8)
        Me.gbxBand.Controls.Add(Me.Label9)
        Me.gbxBand.Controls.Add(Me.Label10)
        Me.gbxBand.Controls.Add(Me.lblBandActualCostTable)
        Me.gbxBand.Controls.Add(Me.Label1)
        Me.gbxBand.Controls.Add(Me.btnBandPlannedValueTable)
        Me.gbxBand.Controls.Add(Me.lblBandPlannedValueTable)
        Me.gbxBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxBand.Location = New System.Drawing.Point(3, 70)
        Me.gbxBand.Name = "gbxBand"
        Me.gbxBand.Size = New System.Drawing.Size(336, 54)
        Me.gbxBand.TabIndex = 0
        Me.gbxBand.TabStop = False
        Me.gbxBand.Text = "Band Direct"
        '
        'btnBandActualCostTable
        '
        Me.btnBandActualCostTable.Image = My.Resources.Resources.TableHS
        Me.btnBandActualCostTable.Location = New System.Drawing.Point(310, 10)
        Me.btnBandActualCostTable.Name = "btnBandActualCostTable"
        Me.btnBandActualCostTable.Size = New System.Drawing.Size(22, 18)
        Me.btnBandActualCostTable.TabIndex = 9
        Me.btnBandActualCostTable.UseVisualStyleBackColor = True
        '
        'txtBandActualCost
        '
        Me.txtBandActualCost.Location = New System.Drawing.Point(229, 29)
        Me.txtBandActualCost.Name = "txtBandActualCost"
        Me.txtBandActualCost.Size = New System.Drawing.Size(102, 20)
        Me.txtBandActualCost.TabIndex = 2
        Me.txtBandActualCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandEarnedValue
        '
        Me.txtBandEarnedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandEarnedValue.Location = New System.Drawing.Point(119, 29)
        Me.txtBandEarnedValue.Name = "txtBandEarnedValue"
        Me.txtBandEarnedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtBandEarnedValue.TabIndex = 0
        Me.txtBandEarnedValue.TabStop = False
        Me.txtBandEarnedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandPlannedValue
        '
        Me.txtBandPlannedValue.Location = New System.Drawing.Point(10, 29)
        Me.txtBandPlannedValue.Name = "txtBandPlannedValue"
        Me.txtBandPlannedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtBandPlannedValue.TabIndex = 1
        Me.txtBandPlannedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(227, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Actual Cost"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(117, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Earned Value"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(109, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "$"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(219, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "$"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(-1, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "$"
        '
        'lblBandActualCostTable
        '
        Me.lblBandActualCostTable.AutoSize = True
        Me.lblBandActualCostTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBandActualCostTable.ForeColor = System.Drawing.Color.Red
        Me.lblBandActualCostTable.Location = New System.Drawing.Point(299, 8)
        Me.lblBandActualCostTable.Margin = New System.Windows.Forms.Padding(0)
        Me.lblBandActualCostTable.Name = "lblBandActualCostTable"
        Me.lblBandActualCostTable.Size = New System.Drawing.Size(16, 20)
        Me.lblBandActualCostTable.TabIndex = 10
        Me.lblBandActualCostTable.Text = "*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Planned Value"
        '
        'btnBandPlannedValueTable
        '
        Me.btnBandPlannedValueTable.BackColor = System.Drawing.Color.Transparent
        Me.btnBandPlannedValueTable.Image = My.Resources.Resources.TableHS
        Me.btnBandPlannedValueTable.Location = New System.Drawing.Point(95, 10)
        Me.btnBandPlannedValueTable.Name = "btnBandPlannedValueTable"
        Me.btnBandPlannedValueTable.Size = New System.Drawing.Size(22, 18)
        Me.btnBandPlannedValueTable.TabIndex = 11
        Me.btnBandPlannedValueTable.UseVisualStyleBackColor = False
        '
        'lblBandPlannedValueTable
        '
        Me.lblBandPlannedValueTable.AutoSize = True
        Me.lblBandPlannedValueTable.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.lblBandPlannedValueTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBandPlannedValueTable.ForeColor = System.Drawing.Color.Red
        Me.lblBandPlannedValueTable.Location = New System.Drawing.Point(85, 7)
        Me.lblBandPlannedValueTable.Margin = New System.Windows.Forms.Padding(0)
        Me.lblBandPlannedValueTable.Name = "lblBandPlannedValueTable"
        Me.lblBandPlannedValueTable.Size = New System.Drawing.Size(16, 20)
        Me.lblBandPlannedValueTable.TabIndex = 12
        Me.lblBandPlannedValueTable.Text = "*"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.cboBandEarnedOn)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtBandAccrualDate)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(336, 52)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Band Accrual:"
        '
        'cboBandEarnedOn
        '
        Me.cboBandEarnedOn.FormattingEnabled = True
        Me.cboBandEarnedOn.Items.AddRange(New Object() {"Completion", "Start", "1/2 Complete", "% Work Completed", "Specified Date"})
        Me.cboBandEarnedOn.Location = New System.Drawing.Point(6, 27)
        Me.cboBandEarnedOn.Name = "cboBandEarnedOn"
        Me.cboBandEarnedOn.Size = New System.Drawing.Size(217, 21)
        Me.cboBandEarnedOn.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(234, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Accrual Date:"
        '
        'txtBandAccrualDate
        '
        Me.txtBandAccrualDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandAccrualDate.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandAccrualDate.Location = New System.Drawing.Point(237, 27)
        Me.txtBandAccrualDate.Name = "txtBandAccrualDate"
        Me.txtBandAccrualDate.ReadOnly = True
        Me.txtBandAccrualDate.Size = New System.Drawing.Size(94, 20)
        Me.txtBandAccrualDate.TabIndex = 8
        Me.txtBandAccrualDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Earned On:"
        '
        'gbxBandResource
        '
        Me.gbxBandResource.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.gbxBandResource.Controls.Add(Me.txtBandResourceActualCost)
        Me.gbxBandResource.Controls.Add(Me.txtBandResourceEarnedValue)
        Me.gbxBandResource.Controls.Add(Me.txtBandResourcePlannedValue)
        Me.gbxBandResource.Controls.Add(Me.Label21)
        Me.gbxBandResource.Controls.Add(Me.Label22)
        Me.gbxBandResource.Controls.Add(Me.Label23)
        Me.gbxBandResource.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxBandResource.Location = New System.Drawing.Point(3, 126)
        Me.gbxBandResource.Name = "gbxBandResource"
        Me.gbxBandResource.Size = New System.Drawing.Size(336, 43)
        Me.gbxBandResource.TabIndex = 13
        Me.gbxBandResource.TabStop = False
        Me.gbxBandResource.Text = "Band Resource"
        '
        'txtBandResourceActualCost
        '
        Me.txtBandResourceActualCost.BackColor = System.Drawing.SystemColors.Window
        Me.txtBandResourceActualCost.ForeColor = System.Drawing.Color.Black
        Me.txtBandResourceActualCost.Location = New System.Drawing.Point(229, 18)
        Me.txtBandResourceActualCost.Name = "txtBandResourceActualCost"
        Me.txtBandResourceActualCost.Size = New System.Drawing.Size(102, 20)
        Me.txtBandResourceActualCost.TabIndex = 2
        Me.txtBandResourceActualCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandResourceEarnedValue
        '
        Me.txtBandResourceEarnedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandResourceEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandResourceEarnedValue.Location = New System.Drawing.Point(119, 18)
        Me.txtBandResourceEarnedValue.Name = "txtBandResourceEarnedValue"
        Me.txtBandResourceEarnedValue.ReadOnly = True
        Me.txtBandResourceEarnedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtBandResourceEarnedValue.TabIndex = 0
        Me.txtBandResourceEarnedValue.TabStop = False
        Me.txtBandResourceEarnedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandResourcePlannedValue
        '
        Me.txtBandResourcePlannedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandResourcePlannedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandResourcePlannedValue.Location = New System.Drawing.Point(10, 18)
        Me.txtBandResourcePlannedValue.Name = "txtBandResourcePlannedValue"
        Me.txtBandResourcePlannedValue.ReadOnly = True
        Me.txtBandResourcePlannedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtBandResourcePlannedValue.TabIndex = 1
        Me.txtBandResourcePlannedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(109, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(13, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "$"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(219, 21)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(13, 13)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "$"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(-1, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(13, 13)
        Me.Label23.TabIndex = 5
        Me.Label23.Text = "$"
        '
        'gbxBandActivityResourceAssignedValues
        '
        Me.gbxBandActivityResourceAssignedValues.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.gbxBandActivityResourceAssignedValues.Controls.Add(Me.txtBandTaskResourceActualCost)
        Me.gbxBandActivityResourceAssignedValues.Controls.Add(Me.txtBandTaskResourceEarnedValue)
        Me.gbxBandActivityResourceAssignedValues.Controls.Add(Me.txtBandTaskResourcePlannedValue)
        Me.gbxBandActivityResourceAssignedValues.Controls.Add(Me.Label39)
        Me.gbxBandActivityResourceAssignedValues.Controls.Add(Me.Label40)
        Me.gbxBandActivityResourceAssignedValues.Controls.Add(Me.Label41)
        Me.gbxBandActivityResourceAssignedValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxBandActivityResourceAssignedValues.Location = New System.Drawing.Point(3, 217)
        Me.gbxBandActivityResourceAssignedValues.Name = "gbxBandActivityResourceAssignedValues"
        Me.gbxBandActivityResourceAssignedValues.Size = New System.Drawing.Size(336, 43)
        Me.gbxBandActivityResourceAssignedValues.TabIndex = 16
        Me.gbxBandActivityResourceAssignedValues.TabStop = False
        Me.gbxBandActivityResourceAssignedValues.Text = "Activity Resource"
        '
        'txtBandTaskResourceActualCost
        '
        Me.txtBandTaskResourceActualCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandTaskResourceActualCost.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTaskResourceActualCost.Location = New System.Drawing.Point(229, 17)
        Me.txtBandTaskResourceActualCost.Name = "txtBandTaskResourceActualCost"
        Me.txtBandTaskResourceActualCost.ReadOnly = True
        Me.txtBandTaskResourceActualCost.Size = New System.Drawing.Size(102, 20)
        Me.txtBandTaskResourceActualCost.TabIndex = 2
        Me.txtBandTaskResourceActualCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandTaskResourceEarnedValue
        '
        Me.txtBandTaskResourceEarnedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandTaskResourceEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTaskResourceEarnedValue.Location = New System.Drawing.Point(119, 17)
        Me.txtBandTaskResourceEarnedValue.Name = "txtBandTaskResourceEarnedValue"
        Me.txtBandTaskResourceEarnedValue.ReadOnly = True
        Me.txtBandTaskResourceEarnedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtBandTaskResourceEarnedValue.TabIndex = 0
        Me.txtBandTaskResourceEarnedValue.TabStop = False
        Me.txtBandTaskResourceEarnedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandTaskResourcePlannedValue
        '
        Me.txtBandTaskResourcePlannedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandTaskResourcePlannedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTaskResourcePlannedValue.Location = New System.Drawing.Point(10, 17)
        Me.txtBandTaskResourcePlannedValue.Name = "txtBandTaskResourcePlannedValue"
        Me.txtBandTaskResourcePlannedValue.ReadOnly = True
        Me.txtBandTaskResourcePlannedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtBandTaskResourcePlannedValue.TabIndex = 1
        Me.txtBandTaskResourcePlannedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(109, 20)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(13, 13)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "$"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(219, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(13, 13)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "$"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(-1, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(13, 13)
        Me.Label41.TabIndex = 5
        Me.Label41.Text = "$"
        '
        'gbxBandTotal
        '
        Me.gbxBandTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.gbxBandTotal.Controls.Add(Me.txtBandTotalActualCost)
        Me.gbxBandTotal.Controls.Add(Me.txtBandTotalEarnedValue)
        Me.gbxBandTotal.Controls.Add(Me.txtBandTotalPlannedValue)
        Me.gbxBandTotal.Controls.Add(Me.Label33)
        Me.gbxBandTotal.Controls.Add(Me.Label34)
        Me.gbxBandTotal.Controls.Add(Me.Label35)
        Me.gbxBandTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxBandTotal.Location = New System.Drawing.Point(3, 315)
        Me.gbxBandTotal.Name = "gbxBandTotal"
        Me.gbxBandTotal.Size = New System.Drawing.Size(336, 44)
        Me.gbxBandTotal.TabIndex = 14
        Me.gbxBandTotal.TabStop = False
        Me.gbxBandTotal.Text = "Band Total Assigned Values:"
        '
        'txtBandTotalActualCost
        '
        Me.txtBandTotalActualCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandTotalActualCost.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTotalActualCost.Location = New System.Drawing.Point(229, 18)
        Me.txtBandTotalActualCost.Name = "txtBandTotalActualCost"
        Me.txtBandTotalActualCost.ReadOnly = True
        Me.txtBandTotalActualCost.Size = New System.Drawing.Size(102, 20)
        Me.txtBandTotalActualCost.TabIndex = 2
        Me.txtBandTotalActualCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandTotalEarnedValue
        '
        Me.txtBandTotalEarnedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandTotalEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTotalEarnedValue.Location = New System.Drawing.Point(119, 18)
        Me.txtBandTotalEarnedValue.Name = "txtBandTotalEarnedValue"
        Me.txtBandTotalEarnedValue.ReadOnly = True
        Me.txtBandTotalEarnedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtBandTotalEarnedValue.TabIndex = 0
        Me.txtBandTotalEarnedValue.TabStop = False
        Me.txtBandTotalEarnedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandTotalPlannedValue
        '
        Me.txtBandTotalPlannedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandTotalPlannedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTotalPlannedValue.Location = New System.Drawing.Point(10, 18)
        Me.txtBandTotalPlannedValue.Name = "txtBandTotalPlannedValue"
        Me.txtBandTotalPlannedValue.ReadOnly = True
        Me.txtBandTotalPlannedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtBandTotalPlannedValue.TabIndex = 1
        Me.txtBandTotalPlannedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(109, 21)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(14, 13)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "$"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(219, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(14, 13)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "$"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(-1, 21)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(14, 13)
        Me.Label35.TabIndex = 5
        Me.Label35.Text = "$"
        '
        'gbxSubBand
        '
        Me.gbxSubBand.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.gbxSubBand.Controls.Add(Me.txtSubBandActualCost)
        Me.gbxSubBand.Controls.Add(Me.txtSubBandEarnedValue)
        Me.gbxSubBand.Controls.Add(Me.txtSubBandPlannedValue)
        Me.gbxSubBand.Controls.Add(Me.Label27)
        Me.gbxSubBand.Controls.Add(Me.Label28)
        Me.gbxSubBand.Controls.Add(Me.Label29)
        Me.gbxSubBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxSubBand.Location = New System.Drawing.Point(3, 262)
        Me.gbxSubBand.Name = "gbxSubBand"
        Me.gbxSubBand.Size = New System.Drawing.Size(336, 43)
        Me.gbxSubBand.TabIndex = 1
        Me.gbxSubBand.TabStop = False
        Me.gbxSubBand.Text = "Sub-Band Direct && Resource"
        '
        'txtSubBandActualCost
        '
        Me.txtSubBandActualCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtSubBandActualCost.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtSubBandActualCost.Location = New System.Drawing.Point(229, 17)
        Me.txtSubBandActualCost.Name = "txtSubBandActualCost"
        Me.txtSubBandActualCost.ReadOnly = True
        Me.txtSubBandActualCost.Size = New System.Drawing.Size(102, 20)
        Me.txtSubBandActualCost.TabIndex = 2
        Me.txtSubBandActualCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSubBandEarnedValue
        '
        Me.txtSubBandEarnedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtSubBandEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtSubBandEarnedValue.Location = New System.Drawing.Point(119, 17)
        Me.txtSubBandEarnedValue.Name = "txtSubBandEarnedValue"
        Me.txtSubBandEarnedValue.ReadOnly = True
        Me.txtSubBandEarnedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtSubBandEarnedValue.TabIndex = 0
        Me.txtSubBandEarnedValue.TabStop = False
        Me.txtSubBandEarnedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSubBandPlannedValue
        '
        Me.txtSubBandPlannedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtSubBandPlannedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtSubBandPlannedValue.Location = New System.Drawing.Point(10, 17)
        Me.txtSubBandPlannedValue.Name = "txtSubBandPlannedValue"
        Me.txtSubBandPlannedValue.ReadOnly = True
        Me.txtSubBandPlannedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtSubBandPlannedValue.TabIndex = 1
        Me.txtSubBandPlannedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(109, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(13, 13)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "$"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(219, 20)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(13, 13)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "$"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(-1, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(13, 13)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "$"
        '
        'gbxBandTaskDirectValues
        '
        Me.gbxBandTaskDirectValues.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.gbxBandTaskDirectValues.Controls.Add(Me.txtBandTaskActualCost)
        Me.gbxBandTaskDirectValues.Controls.Add(Me.txtBandTaskEarnedValue)
        Me.gbxBandTaskDirectValues.Controls.Add(Me.txtBandTaskPlannedValue)
        Me.gbxBandTaskDirectValues.Controls.Add(Me.Label15)
        Me.gbxBandTaskDirectValues.Controls.Add(Me.Label16)
        Me.gbxBandTaskDirectValues.Controls.Add(Me.Label17)
        Me.gbxBandTaskDirectValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxBandTaskDirectValues.Location = New System.Drawing.Point(3, 172)
        Me.gbxBandTaskDirectValues.Name = "gbxBandTaskDirectValues"
        Me.gbxBandTaskDirectValues.Size = New System.Drawing.Size(336, 43)
        Me.gbxBandTaskDirectValues.TabIndex = 12
        Me.gbxBandTaskDirectValues.TabStop = False
        Me.gbxBandTaskDirectValues.Text = "Activity Direct"
        '
        'txtBandTaskActualCost
        '
        Me.txtBandTaskActualCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandTaskActualCost.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTaskActualCost.Location = New System.Drawing.Point(229, 17)
        Me.txtBandTaskActualCost.Name = "txtBandTaskActualCost"
        Me.txtBandTaskActualCost.ReadOnly = True
        Me.txtBandTaskActualCost.Size = New System.Drawing.Size(102, 20)
        Me.txtBandTaskActualCost.TabIndex = 2
        Me.txtBandTaskActualCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandTaskEarnedValue
        '
        Me.txtBandTaskEarnedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandTaskEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTaskEarnedValue.Location = New System.Drawing.Point(119, 17)
        Me.txtBandTaskEarnedValue.Name = "txtBandTaskEarnedValue"
        Me.txtBandTaskEarnedValue.ReadOnly = True
        Me.txtBandTaskEarnedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtBandTaskEarnedValue.TabIndex = 0
        Me.txtBandTaskEarnedValue.TabStop = False
        Me.txtBandTaskEarnedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandTaskPlannedValue
        '
        Me.txtBandTaskPlannedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtBandTaskPlannedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTaskPlannedValue.Location = New System.Drawing.Point(10, 17)
        Me.txtBandTaskPlannedValue.Name = "txtBandTaskPlannedValue"
        Me.txtBandTaskPlannedValue.ReadOnly = True
        Me.txtBandTaskPlannedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtBandTaskPlannedValue.TabIndex = 1
        Me.txtBandTaskPlannedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(109, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "$"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(219, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "$"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(-1, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "$"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(339, 392)
        Me.ShapeContainer1.TabIndex = 15
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderWidth = 2
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 4
        Me.LineShape1.X2 = 335
        Me.LineShape1.Y1 = 293
        Me.LineShape1.Y2 = 293
        '
        'tabActivity
        '
        Me.tabActivity.Controls.Add(Me.txtTaskAccountNumber)
        Me.tabActivity.Controls.Add(Me.Label73)
        Me.tabActivity.Controls.Add(Me.gbxActivityDuration)
        Me.tabActivity.Controls.Add(Me.txtTaskName)
        Me.tabActivity.Controls.Add(Me.gbxTaskAccountingValues)
        Me.tabActivity.Controls.Add(Me.Label46)
        Me.tabActivity.Location = New System.Drawing.Point(4, 22)
        Me.tabActivity.Name = "tabActivity"
        Me.tabActivity.Padding = New System.Windows.Forms.Padding(3)
        Me.tabActivity.Size = New System.Drawing.Size(349, 501)
        Me.tabActivity.TabIndex = 1
        Me.tabActivity.Text = "Activity"
        Me.tabActivity.UseVisualStyleBackColor = True
        '
        'txtTaskAccountNumber
        '
        Me.txtTaskAccountNumber.Location = New System.Drawing.Point(264, 18)
        Me.txtTaskAccountNumber.Name = "txtTaskAccountNumber"
        Me.txtTaskAccountNumber.Size = New System.Drawing.Size(76, 20)
        Me.txtTaskAccountNumber.TabIndex = 29
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(261, 4)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(50, 13)
        Me.Label73.TabIndex = 28
        Me.Label73.Text = "Account:"
        '
        'gbxActivityDuration
        '
        Me.gbxActivityDuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.gbxActivityDuration.Controls.Add(Me.txtTaskPercentComplete)
        Me.gbxActivityDuration.Controls.Add(Me.txtTaskDurationComplete)
        Me.gbxActivityDuration.Controls.Add(Me.txtTaskDuration)
        Me.gbxActivityDuration.Controls.Add(Me.Label43)
        Me.gbxActivityDuration.Controls.Add(Me.Label44)
        Me.gbxActivityDuration.Controls.Add(Me.Label45)
        Me.gbxActivityDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxActivityDuration.ForeColor = System.Drawing.Color.DarkGreen
        Me.gbxActivityDuration.Location = New System.Drawing.Point(1, 44)
        Me.gbxActivityDuration.Name = "gbxActivityDuration"
        Me.gbxActivityDuration.Size = New System.Drawing.Size(345, 41)
        Me.gbxActivityDuration.TabIndex = 26
        Me.gbxActivityDuration.TabStop = False
        Me.gbxActivityDuration.Text = "Activity Duration (Days):"
        '
        'txtTaskPercentComplete
        '
        Me.txtTaskPercentComplete.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskPercentComplete.Location = New System.Drawing.Point(299, 15)
        Me.txtTaskPercentComplete.Name = "txtTaskPercentComplete"
        Me.txtTaskPercentComplete.Size = New System.Drawing.Size(40, 20)
        Me.txtTaskPercentComplete.TabIndex = 11
        Me.txtTaskPercentComplete.TabStop = False
        Me.txtTaskPercentComplete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaskDurationComplete
        '
        Me.txtTaskDurationComplete.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtTaskDurationComplete.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskDurationComplete.Location = New System.Drawing.Point(176, 15)
        Me.txtTaskDurationComplete.Name = "txtTaskDurationComplete"
        Me.txtTaskDurationComplete.ReadOnly = True
        Me.txtTaskDurationComplete.Size = New System.Drawing.Size(61, 20)
        Me.txtTaskDurationComplete.TabIndex = 10
        Me.txtTaskDurationComplete.TabStop = False
        Me.txtTaskDurationComplete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaskDuration
        '
        Me.txtTaskDuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtTaskDuration.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskDuration.Location = New System.Drawing.Point(57, 15)
        Me.txtTaskDuration.Name = "txtTaskDuration"
        Me.txtTaskDuration.ReadOnly = True
        Me.txtTaskDuration.Size = New System.Drawing.Size(61, 20)
        Me.txtTaskDuration.TabIndex = 9
        Me.txtTaskDuration.TabStop = False
        Me.txtTaskDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(238, 17)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(65, 13)
        Me.Label43.TabIndex = 8
        Me.Label43.Text = "% Complete:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(120, 17)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(60, 13)
        Me.Label44.TabIndex = 7
        Me.Label44.Text = "Completed:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(0, 17)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(61, 13)
        Me.Label45.TabIndex = 6
        Me.Label45.Text = "Scheduled:"
        '
        'txtTaskName
        '
        Me.txtTaskName.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtTaskName.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskName.Location = New System.Drawing.Point(5, 18)
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.ReadOnly = True
        Me.txtTaskName.Size = New System.Drawing.Size(253, 20)
        Me.txtTaskName.TabIndex = 25
        Me.txtTaskName.TabStop = False
        '
        'gbxTaskAccountingValues
        '
        Me.gbxTaskAccountingValues.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.gbxTaskAccountingValues.Controls.Add(Me.GroupBox2)
        Me.gbxTaskAccountingValues.Controls.Add(Me.gbxTaskTotalValues)
        Me.gbxTaskAccountingValues.Controls.Add(Me.gbxTaskResourceValues)
        Me.gbxTaskAccountingValues.Controls.Add(Me.gbxTaskDirectValues)
        Me.gbxTaskAccountingValues.Controls.Add(Me.ShapeContainer2)
        Me.gbxTaskAccountingValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTaskAccountingValues.ForeColor = System.Drawing.Color.DarkGreen
        Me.gbxTaskAccountingValues.Location = New System.Drawing.Point(1, 86)
        Me.gbxTaskAccountingValues.Name = "gbxTaskAccountingValues"
        Me.gbxTaskAccountingValues.Size = New System.Drawing.Size(345, 410)
        Me.gbxTaskAccountingValues.TabIndex = 27
        Me.gbxTaskAccountingValues.TabStop = False
        Me.gbxTaskAccountingValues.Text = "Activity Accounting Values:"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.cboTaskEarnedOn)
        Me.GroupBox2.Controls.Add(Me.txtTaskAccrualDate)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(336, 52)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Activity Accrual:"
        '
        'cboTaskEarnedOn
        '
        Me.cboTaskEarnedOn.FormattingEnabled = True
        Me.cboTaskEarnedOn.Items.AddRange(New Object() {"Completion", "Start", "1/2 Complete", "% Work Completed", "Specified Date"})
        Me.cboTaskEarnedOn.Location = New System.Drawing.Point(6, 27)
        Me.cboTaskEarnedOn.Name = "cboTaskEarnedOn"
        Me.cboTaskEarnedOn.Size = New System.Drawing.Size(217, 21)
        Me.cboTaskEarnedOn.TabIndex = 8
        '
        'txtTaskAccrualDate
        '
        Me.txtTaskAccrualDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtTaskAccrualDate.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskAccrualDate.Location = New System.Drawing.Point(237, 27)
        Me.txtTaskAccrualDate.Name = "txtTaskAccrualDate"
        Me.txtTaskAccrualDate.ReadOnly = True
        Me.txtTaskAccrualDate.Size = New System.Drawing.Size(94, 20)
        Me.txtTaskAccrualDate.TabIndex = 8
        Me.txtTaskAccrualDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(234, 13)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(72, 13)
        Me.Label42.TabIndex = 7
        Me.Label42.Text = "Accrual Date:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Earned On:"
        '
        'gbxTaskTotalValues
        '
        Me.gbxTaskTotalValues.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.gbxTaskTotalValues.Controls.Add(Me.txtTaskTotalActualCost)
        Me.gbxTaskTotalValues.Controls.Add(Me.txtTaskTotalEarnedValue)
        Me.gbxTaskTotalValues.Controls.Add(Me.txtTaskTotalPlannedValue)
        Me.gbxTaskTotalValues.Controls.Add(Me.Label62)
        Me.gbxTaskTotalValues.Controls.Add(Me.Label63)
        Me.gbxTaskTotalValues.Controls.Add(Me.Label64)
        Me.gbxTaskTotalValues.Location = New System.Drawing.Point(3, 180)
        Me.gbxTaskTotalValues.Name = "gbxTaskTotalValues"
        Me.gbxTaskTotalValues.Size = New System.Drawing.Size(336, 43)
        Me.gbxTaskTotalValues.TabIndex = 14
        Me.gbxTaskTotalValues.TabStop = False
        Me.gbxTaskTotalValues.Text = "Activity Total Assigned Values:"
        '
        'txtTaskTotalActualCost
        '
        Me.txtTaskTotalActualCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtTaskTotalActualCost.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskTotalActualCost.Location = New System.Drawing.Point(229, 17)
        Me.txtTaskTotalActualCost.Name = "txtTaskTotalActualCost"
        Me.txtTaskTotalActualCost.ReadOnly = True
        Me.txtTaskTotalActualCost.Size = New System.Drawing.Size(102, 20)
        Me.txtTaskTotalActualCost.TabIndex = 2
        Me.txtTaskTotalActualCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaskTotalEarnedValue
        '
        Me.txtTaskTotalEarnedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtTaskTotalEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskTotalEarnedValue.Location = New System.Drawing.Point(119, 17)
        Me.txtTaskTotalEarnedValue.Name = "txtTaskTotalEarnedValue"
        Me.txtTaskTotalEarnedValue.ReadOnly = True
        Me.txtTaskTotalEarnedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtTaskTotalEarnedValue.TabIndex = 0
        Me.txtTaskTotalEarnedValue.TabStop = False
        Me.txtTaskTotalEarnedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaskTotalPlannedValue
        '
        Me.txtTaskTotalPlannedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtTaskTotalPlannedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskTotalPlannedValue.Location = New System.Drawing.Point(10, 17)
        Me.txtTaskTotalPlannedValue.Name = "txtTaskTotalPlannedValue"
        Me.txtTaskTotalPlannedValue.ReadOnly = True
        Me.txtTaskTotalPlannedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtTaskTotalPlannedValue.TabIndex = 1
        Me.txtTaskTotalPlannedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(109, 20)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(14, 13)
        Me.Label62.TabIndex = 3
        Me.Label62.Text = "$"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(219, 20)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(14, 13)
        Me.Label63.TabIndex = 4
        Me.Label63.Text = "$"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(-1, 20)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(14, 13)
        Me.Label64.TabIndex = 5
        Me.Label64.Text = "$"
        '
        'gbxTaskResourceValues
        '
        Me.gbxTaskResourceValues.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.gbxTaskResourceValues.Controls.Add(Me.txtTaskResourceActualCost)
        Me.gbxTaskResourceValues.Controls.Add(Me.txtTaskResourceEarnedValue)
        Me.gbxTaskResourceValues.Controls.Add(Me.txtTaskResourcePlannedValue)
        Me.gbxTaskResourceValues.Controls.Add(Me.Label56)
        Me.gbxTaskResourceValues.Controls.Add(Me.Label57)
        Me.gbxTaskResourceValues.Controls.Add(Me.Label58)
        Me.gbxTaskResourceValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTaskResourceValues.Location = New System.Drawing.Point(3, 126)
        Me.gbxTaskResourceValues.Name = "gbxTaskResourceValues"
        Me.gbxTaskResourceValues.Size = New System.Drawing.Size(336, 43)
        Me.gbxTaskResourceValues.TabIndex = 13
        Me.gbxTaskResourceValues.TabStop = False
        Me.gbxTaskResourceValues.Text = "Activity Resource"
        '
        'txtTaskResourceActualCost
        '
        Me.txtTaskResourceActualCost.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaskResourceActualCost.Location = New System.Drawing.Point(229, 18)
        Me.txtTaskResourceActualCost.Name = "txtTaskResourceActualCost"
        Me.txtTaskResourceActualCost.Size = New System.Drawing.Size(102, 20)
        Me.txtTaskResourceActualCost.TabIndex = 2
        Me.txtTaskResourceActualCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaskResourceEarnedValue
        '
        Me.txtTaskResourceEarnedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtTaskResourceEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskResourceEarnedValue.Location = New System.Drawing.Point(119, 18)
        Me.txtTaskResourceEarnedValue.Name = "txtTaskResourceEarnedValue"
        Me.txtTaskResourceEarnedValue.ReadOnly = True
        Me.txtTaskResourceEarnedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtTaskResourceEarnedValue.TabIndex = 0
        Me.txtTaskResourceEarnedValue.TabStop = False
        Me.txtTaskResourceEarnedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaskResourcePlannedValue
        '
        Me.txtTaskResourcePlannedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtTaskResourcePlannedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskResourcePlannedValue.Location = New System.Drawing.Point(10, 18)
        Me.txtTaskResourcePlannedValue.Name = "txtTaskResourcePlannedValue"
        Me.txtTaskResourcePlannedValue.ReadOnly = True
        Me.txtTaskResourcePlannedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtTaskResourcePlannedValue.TabIndex = 1
        Me.txtTaskResourcePlannedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(109, 21)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(13, 13)
        Me.Label56.TabIndex = 3
        Me.Label56.Text = "$"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(219, 21)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(13, 13)
        Me.Label57.TabIndex = 4
        Me.Label57.Text = "$"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(-1, 21)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(13, 13)
        Me.Label58.TabIndex = 5
        Me.Label58.Text = "$"
        '
        'gbxTaskDirectValues
        '
        Me.gbxTaskDirectValues.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.gbxTaskDirectValues.Controls.Add(Me.Label49)
        Me.gbxTaskDirectValues.Controls.Add(Me.btnTaskPlannedValueTable)
        Me.gbxTaskDirectValues.Controls.Add(Me.lblTaskPlannedValueTable)
        Me.gbxTaskDirectValues.Controls.Add(Me.btnTaskActualCostTable)
        Me.gbxTaskDirectValues.Controls.Add(Me.txtTaskActualCost)
        Me.gbxTaskDirectValues.Controls.Add(Me.txtTaskEarnedValue)
        Me.gbxTaskDirectValues.Controls.Add(Me.txtTaskPlannedValue)
        Me.gbxTaskDirectValues.Controls.Add(Me.Label47)
        Me.gbxTaskDirectValues.Controls.Add(Me.Label48)
        Me.gbxTaskDirectValues.Controls.Add(Me.Label50)
        Me.gbxTaskDirectValues.Controls.Add(Me.Label51)
        Me.gbxTaskDirectValues.Controls.Add(Me.Label52)
        Me.gbxTaskDirectValues.Controls.Add(Me.lblTaskActualCostTable)
        Me.gbxTaskDirectValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTaskDirectValues.Location = New System.Drawing.Point(3, 70)
        Me.gbxTaskDirectValues.Name = "gbxTaskDirectValues"
        Me.gbxTaskDirectValues.Size = New System.Drawing.Size(336, 54)
        Me.gbxTaskDirectValues.TabIndex = 0
        Me.gbxTaskDirectValues.TabStop = False
        Me.gbxTaskDirectValues.Text = "Activity Direct"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(7, 16)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(89, 13)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Planned Value"
        '
        'btnTaskPlannedValueTable
        '
        Me.btnTaskPlannedValueTable.BackColor = System.Drawing.Color.Transparent
        Me.btnTaskPlannedValueTable.Image = My.Resources.Resources.TableHS
        Me.btnTaskPlannedValueTable.Location = New System.Drawing.Point(95, 10)
        Me.btnTaskPlannedValueTable.Name = "btnTaskPlannedValueTable"
        Me.btnTaskPlannedValueTable.Size = New System.Drawing.Size(22, 18)
        Me.btnTaskPlannedValueTable.TabIndex = 13
        Me.btnTaskPlannedValueTable.UseVisualStyleBackColor = False
        '
        'lblTaskPlannedValueTable
        '
        Me.lblTaskPlannedValueTable.AutoSize = True
        Me.lblTaskPlannedValueTable.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.lblTaskPlannedValueTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskPlannedValueTable.ForeColor = System.Drawing.Color.Red
        Me.lblTaskPlannedValueTable.Location = New System.Drawing.Point(85, 7)
        Me.lblTaskPlannedValueTable.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTaskPlannedValueTable.Name = "lblTaskPlannedValueTable"
        Me.lblTaskPlannedValueTable.Size = New System.Drawing.Size(16, 20)
        Me.lblTaskPlannedValueTable.TabIndex = 14
        Me.lblTaskPlannedValueTable.Text = "*"
        '
        'btnTaskActualCostTable
        '
        Me.btnTaskActualCostTable.Image = My.Resources.Resources.TableHS
        Me.btnTaskActualCostTable.Location = New System.Drawing.Point(310, 10)
        Me.btnTaskActualCostTable.Name = "btnTaskActualCostTable"
        Me.btnTaskActualCostTable.Size = New System.Drawing.Size(22, 18)
        Me.btnTaskActualCostTable.TabIndex = 10
        Me.btnTaskActualCostTable.UseVisualStyleBackColor = True
        '
        'txtTaskActualCost
        '
        Me.txtTaskActualCost.Location = New System.Drawing.Point(229, 29)
        Me.txtTaskActualCost.Name = "txtTaskActualCost"
        Me.txtTaskActualCost.Size = New System.Drawing.Size(102, 20)
        Me.txtTaskActualCost.TabIndex = 2
        Me.txtTaskActualCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaskEarnedValue
        '
        Me.txtTaskEarnedValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtTaskEarnedValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskEarnedValue.Location = New System.Drawing.Point(119, 29)
        Me.txtTaskEarnedValue.Name = "txtTaskEarnedValue"
        Me.txtTaskEarnedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtTaskEarnedValue.TabIndex = 0
        Me.txtTaskEarnedValue.TabStop = False
        Me.txtTaskEarnedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaskPlannedValue
        '
        Me.txtTaskPlannedValue.Location = New System.Drawing.Point(10, 29)
        Me.txtTaskPlannedValue.Name = "txtTaskPlannedValue"
        Me.txtTaskPlannedValue.Size = New System.Drawing.Size(102, 20)
        Me.txtTaskPlannedValue.TabIndex = 1
        Me.txtTaskPlannedValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(227, 16)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(72, 13)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Actual Cost"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(117, 16)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(83, 13)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Earned Value"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(109, 33)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(13, 13)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "$"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(219, 33)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(13, 13)
        Me.Label51.TabIndex = 4
        Me.Label51.Text = "$"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(-1, 33)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(13, 13)
        Me.Label52.TabIndex = 5
        Me.Label52.Text = "$"
        '
        'lblTaskActualCostTable
        '
        Me.lblTaskActualCostTable.AutoSize = True
        Me.lblTaskActualCostTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskActualCostTable.ForeColor = System.Drawing.Color.Red
        Me.lblTaskActualCostTable.Location = New System.Drawing.Point(299, 8)
        Me.lblTaskActualCostTable.Margin = New System.Windows.Forms.Padding(0)
        Me.lblTaskActualCostTable.Name = "lblTaskActualCostTable"
        Me.lblTaskActualCostTable.Size = New System.Drawing.Size(16, 20)
        Me.lblTaskActualCostTable.TabIndex = 11
        Me.lblTaskActualCostTable.Text = "*"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(339, 391)
        Me.ShapeContainer2.TabIndex = 15
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderWidth = 2
        Me.LineShape2.Name = "LineShape1"
        Me.LineShape2.X1 = 3
        Me.LineShape2.X2 = 333
        Me.LineShape2.Y1 = 157
        Me.LineShape2.Y2 = 157
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(1, 4)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(38, 13)
        Me.Label46.TabIndex = 24
        Me.Label46.Text = "Name:"
        '
        'tabProject
        '
        Me.tabProject.Controls.Add(Me.txtProjectAccountNumber)
        Me.tabProject.Controls.Add(Me.Label74)
        Me.tabProject.Controls.Add(Me.txtProjectName)
        Me.tabProject.Controls.Add(Me.Label72)
        Me.tabProject.Controls.Add(Me.GroupBox3)
        Me.tabProject.Controls.Add(Me.GroupBox4)
        Me.tabProject.Location = New System.Drawing.Point(4, 22)
        Me.tabProject.Name = "tabProject"
        Me.tabProject.Size = New System.Drawing.Size(349, 501)
        Me.tabProject.TabIndex = 2
        Me.tabProject.Text = "Project"
        Me.tabProject.UseVisualStyleBackColor = True
        '
        'txtProjectAccountNumber
        '
        Me.txtProjectAccountNumber.Location = New System.Drawing.Point(264, 18)
        Me.txtProjectAccountNumber.Name = "txtProjectAccountNumber"
        Me.txtProjectAccountNumber.Size = New System.Drawing.Size(76, 20)
        Me.txtProjectAccountNumber.TabIndex = 23
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(261, 4)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(50, 13)
        Me.Label74.TabIndex = 22
        Me.Label74.Text = "Account:"
        '
        'txtProjectName
        '
        Me.txtProjectName.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.txtProjectName.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjectName.Location = New System.Drawing.Point(5, 18)
        Me.txtProjectName.Name = "txtProjectName"
        Me.txtProjectName.ReadOnly = True
        Me.txtProjectName.Size = New System.Drawing.Size(253, 20)
        Me.txtProjectName.TabIndex = 18
        Me.txtProjectName.TabStop = False
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(1, 4)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(38, 13)
        Me.Label72.TabIndex = 17
        Me.Label72.Text = "Name:"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.txtProjectPercentComplete)
        Me.GroupBox3.Controls.Add(Me.txtProjectDurationComplete)
        Me.GroupBox3.Controls.Add(Me.txtProjectDuration)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.DarkGreen
        Me.GroupBox3.Location = New System.Drawing.Point(1, 44)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(345, 41)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Project Duration Days"
        '
        'txtProjectPercentComplete
        '
        Me.txtProjectPercentComplete.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjectPercentComplete.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjectPercentComplete.Location = New System.Drawing.Point(299, 15)
        Me.txtProjectPercentComplete.Name = "txtProjectPercentComplete"
        Me.txtProjectPercentComplete.ReadOnly = True
        Me.txtProjectPercentComplete.Size = New System.Drawing.Size(40, 20)
        Me.txtProjectPercentComplete.TabIndex = 11
        Me.txtProjectPercentComplete.TabStop = False
        Me.txtProjectPercentComplete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjectDurationComplete
        '
        Me.txtProjectDurationComplete.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjectDurationComplete.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjectDurationComplete.Location = New System.Drawing.Point(176, 15)
        Me.txtProjectDurationComplete.Name = "txtProjectDurationComplete"
        Me.txtProjectDurationComplete.ReadOnly = True
        Me.txtProjectDurationComplete.Size = New System.Drawing.Size(61, 20)
        Me.txtProjectDurationComplete.TabIndex = 10
        Me.txtProjectDurationComplete.TabStop = False
        Me.txtProjectDurationComplete.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjectDuration
        '
        Me.txtProjectDuration.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjectDuration.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjectDuration.Location = New System.Drawing.Point(57, 15)
        Me.txtProjectDuration.Name = "txtProjectDuration"
        Me.txtProjectDuration.ReadOnly = True
        Me.txtProjectDuration.Size = New System.Drawing.Size(61, 20)
        Me.txtProjectDuration.TabIndex = 9
        Me.txtProjectDuration.TabStop = False
        Me.txtProjectDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(0, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Scheduled:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(238, 17)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 13)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "% Complete:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(120, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(60, 13)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Completed:"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Controls.Add(Me.GroupBox8)
        Me.GroupBox4.Controls.Add(Me.GroupBox9)
        Me.GroupBox4.Controls.Add(Me.GroupBox11)
        Me.GroupBox4.Controls.Add(Me.ShapeContainer3)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.DarkGreen
        Me.GroupBox4.Location = New System.Drawing.Point(1, 86)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(345, 411)
        Me.GroupBox4.TabIndex = 16
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Project Accounting Values:"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.GroupBox5.Controls.Add(Me.txtProjActualBandsCost)
        Me.GroupBox5.Controls.Add(Me.txtProjEarnedBandsValue)
        Me.GroupBox5.Controls.Add(Me.txtProjPlannedBandsValue)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(3, 20)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(336, 54)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Band Direct Assigned Values:"
        '
        'txtProjActualBandsCost
        '
        Me.txtProjActualBandsCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjActualBandsCost.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjActualBandsCost.Location = New System.Drawing.Point(229, 29)
        Me.txtProjActualBandsCost.Name = "txtProjActualBandsCost"
        Me.txtProjActualBandsCost.Size = New System.Drawing.Size(102, 20)
        Me.txtProjActualBandsCost.TabIndex = 2
        Me.txtProjActualBandsCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjEarnedBandsValue
        '
        Me.txtProjEarnedBandsValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjEarnedBandsValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjEarnedBandsValue.Location = New System.Drawing.Point(119, 29)
        Me.txtProjEarnedBandsValue.Name = "txtProjEarnedBandsValue"
        Me.txtProjEarnedBandsValue.Size = New System.Drawing.Size(102, 20)
        Me.txtProjEarnedBandsValue.TabIndex = 0
        Me.txtProjEarnedBandsValue.TabStop = False
        Me.txtProjEarnedBandsValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjPlannedBandsValue
        '
        Me.txtProjPlannedBandsValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjPlannedBandsValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjPlannedBandsValue.Location = New System.Drawing.Point(10, 29)
        Me.txtProjPlannedBandsValue.Name = "txtProjPlannedBandsValue"
        Me.txtProjPlannedBandsValue.Size = New System.Drawing.Size(102, 20)
        Me.txtProjPlannedBandsValue.TabIndex = 1
        Me.txtProjPlannedBandsValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(229, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Actual Cost"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(119, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(83, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Earned Value"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(10, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 13)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Planned Value"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(109, 33)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(13, 13)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = "$"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(219, 33)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(13, 13)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "$"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(-1, 33)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(13, 13)
        Me.Label31.TabIndex = 5
        Me.Label31.Text = "$"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.GroupBox7.Controls.Add(Me.txtProjActualBandsResourceCost)
        Me.GroupBox7.Controls.Add(Me.txtProjEarnedBandsResourceValue)
        Me.GroupBox7.Controls.Add(Me.txtProjPlannedBandsResourceValue)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.Controls.Add(Me.Label38)
        Me.GroupBox7.Controls.Add(Me.Label53)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(3, 76)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(336, 43)
        Me.GroupBox7.TabIndex = 13
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Band Resource Assigned Values:"
        '
        'txtProjActualBandsResourceCost
        '
        Me.txtProjActualBandsResourceCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjActualBandsResourceCost.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjActualBandsResourceCost.Location = New System.Drawing.Point(229, 18)
        Me.txtProjActualBandsResourceCost.Name = "txtProjActualBandsResourceCost"
        Me.txtProjActualBandsResourceCost.ReadOnly = True
        Me.txtProjActualBandsResourceCost.Size = New System.Drawing.Size(102, 20)
        Me.txtProjActualBandsResourceCost.TabIndex = 2
        Me.txtProjActualBandsResourceCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjEarnedBandsResourceValue
        '
        Me.txtProjEarnedBandsResourceValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjEarnedBandsResourceValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjEarnedBandsResourceValue.Location = New System.Drawing.Point(119, 18)
        Me.txtProjEarnedBandsResourceValue.Name = "txtProjEarnedBandsResourceValue"
        Me.txtProjEarnedBandsResourceValue.ReadOnly = True
        Me.txtProjEarnedBandsResourceValue.Size = New System.Drawing.Size(102, 20)
        Me.txtProjEarnedBandsResourceValue.TabIndex = 0
        Me.txtProjEarnedBandsResourceValue.TabStop = False
        Me.txtProjEarnedBandsResourceValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjPlannedBandsResourceValue
        '
        Me.txtProjPlannedBandsResourceValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjPlannedBandsResourceValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjPlannedBandsResourceValue.Location = New System.Drawing.Point(10, 18)
        Me.txtProjPlannedBandsResourceValue.Name = "txtProjPlannedBandsResourceValue"
        Me.txtProjPlannedBandsResourceValue.ReadOnly = True
        Me.txtProjPlannedBandsResourceValue.Size = New System.Drawing.Size(102, 20)
        Me.txtProjPlannedBandsResourceValue.TabIndex = 1
        Me.txtProjPlannedBandsResourceValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(109, 21)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(13, 13)
        Me.Label37.TabIndex = 3
        Me.Label37.Text = "$"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(219, 21)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(13, 13)
        Me.Label38.TabIndex = 4
        Me.Label38.Text = "$"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(-1, 21)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(13, 13)
        Me.Label53.TabIndex = 5
        Me.Label53.Text = "$"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.GroupBox8.Controls.Add(Me.txtProjActualTasksResourceCost)
        Me.GroupBox8.Controls.Add(Me.txtProjEarnedTasksResourceValue)
        Me.GroupBox8.Controls.Add(Me.txtProjPlannedTasksResourceValue)
        Me.GroupBox8.Controls.Add(Me.Label54)
        Me.GroupBox8.Controls.Add(Me.Label55)
        Me.GroupBox8.Controls.Add(Me.Label59)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(3, 167)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(336, 43)
        Me.GroupBox8.TabIndex = 16
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Activity Resource Assigned Values:"
        '
        'txtProjActualTasksResourceCost
        '
        Me.txtProjActualTasksResourceCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjActualTasksResourceCost.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjActualTasksResourceCost.Location = New System.Drawing.Point(229, 17)
        Me.txtProjActualTasksResourceCost.Name = "txtProjActualTasksResourceCost"
        Me.txtProjActualTasksResourceCost.ReadOnly = True
        Me.txtProjActualTasksResourceCost.Size = New System.Drawing.Size(102, 20)
        Me.txtProjActualTasksResourceCost.TabIndex = 2
        Me.txtProjActualTasksResourceCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjEarnedTasksResourceValue
        '
        Me.txtProjEarnedTasksResourceValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjEarnedTasksResourceValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjEarnedTasksResourceValue.Location = New System.Drawing.Point(119, 17)
        Me.txtProjEarnedTasksResourceValue.Name = "txtProjEarnedTasksResourceValue"
        Me.txtProjEarnedTasksResourceValue.ReadOnly = True
        Me.txtProjEarnedTasksResourceValue.Size = New System.Drawing.Size(102, 20)
        Me.txtProjEarnedTasksResourceValue.TabIndex = 0
        Me.txtProjEarnedTasksResourceValue.TabStop = False
        Me.txtProjEarnedTasksResourceValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjPlannedTasksResourceValue
        '
        Me.txtProjPlannedTasksResourceValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjPlannedTasksResourceValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjPlannedTasksResourceValue.Location = New System.Drawing.Point(10, 17)
        Me.txtProjPlannedTasksResourceValue.Name = "txtProjPlannedTasksResourceValue"
        Me.txtProjPlannedTasksResourceValue.ReadOnly = True
        Me.txtProjPlannedTasksResourceValue.Size = New System.Drawing.Size(102, 20)
        Me.txtProjPlannedTasksResourceValue.TabIndex = 1
        Me.txtProjPlannedTasksResourceValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(109, 20)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(13, 13)
        Me.Label54.TabIndex = 3
        Me.Label54.Text = "$"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(219, 20)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(13, 13)
        Me.Label55.TabIndex = 4
        Me.Label55.Text = "$"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(-1, 20)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(13, 13)
        Me.Label59.TabIndex = 5
        Me.Label59.Text = "$"
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.GroupBox9.Controls.Add(Me.txtProjActualTotalCost)
        Me.GroupBox9.Controls.Add(Me.txtProjEarnedTotalValue)
        Me.GroupBox9.Controls.Add(Me.txtProjPlannedTotalValue)
        Me.GroupBox9.Controls.Add(Me.Label60)
        Me.GroupBox9.Controls.Add(Me.Label61)
        Me.GroupBox9.Controls.Add(Me.Label65)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(3, 224)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(336, 44)
        Me.GroupBox9.TabIndex = 14
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Project Total Assigned Values:"
        '
        'txtProjActualTotalCost
        '
        Me.txtProjActualTotalCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjActualTotalCost.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjActualTotalCost.Location = New System.Drawing.Point(229, 18)
        Me.txtProjActualTotalCost.Name = "txtProjActualTotalCost"
        Me.txtProjActualTotalCost.ReadOnly = True
        Me.txtProjActualTotalCost.Size = New System.Drawing.Size(102, 20)
        Me.txtProjActualTotalCost.TabIndex = 2
        Me.txtProjActualTotalCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjEarnedTotalValue
        '
        Me.txtProjEarnedTotalValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjEarnedTotalValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjEarnedTotalValue.Location = New System.Drawing.Point(119, 18)
        Me.txtProjEarnedTotalValue.Name = "txtProjEarnedTotalValue"
        Me.txtProjEarnedTotalValue.ReadOnly = True
        Me.txtProjEarnedTotalValue.Size = New System.Drawing.Size(102, 20)
        Me.txtProjEarnedTotalValue.TabIndex = 0
        Me.txtProjEarnedTotalValue.TabStop = False
        Me.txtProjEarnedTotalValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjPlannedTotalValue
        '
        Me.txtProjPlannedTotalValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjPlannedTotalValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjPlannedTotalValue.Location = New System.Drawing.Point(10, 18)
        Me.txtProjPlannedTotalValue.Name = "txtProjPlannedTotalValue"
        Me.txtProjPlannedTotalValue.ReadOnly = True
        Me.txtProjPlannedTotalValue.Size = New System.Drawing.Size(102, 20)
        Me.txtProjPlannedTotalValue.TabIndex = 1
        Me.txtProjPlannedTotalValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(109, 21)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(14, 13)
        Me.Label60.TabIndex = 3
        Me.Label60.Text = "$"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(219, 21)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(14, 13)
        Me.Label61.TabIndex = 4
        Me.Label61.Text = "$"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(-1, 21)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(14, 13)
        Me.Label65.TabIndex = 5
        Me.Label65.Text = "$"
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.GroupBox11.Controls.Add(Me.txtProjActualTasksCost)
        Me.GroupBox11.Controls.Add(Me.txtProjEarnedTasksValue)
        Me.GroupBox11.Controls.Add(Me.txtProjPlannedTasksValue)
        Me.GroupBox11.Controls.Add(Me.Label69)
        Me.GroupBox11.Controls.Add(Me.Label70)
        Me.GroupBox11.Controls.Add(Me.Label71)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(3, 122)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(336, 43)
        Me.GroupBox11.TabIndex = 12
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Activity Direct Assigned Values:"
        '
        'txtProjActualTasksCost
        '
        Me.txtProjActualTasksCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjActualTasksCost.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjActualTasksCost.Location = New System.Drawing.Point(229, 17)
        Me.txtProjActualTasksCost.Name = "txtProjActualTasksCost"
        Me.txtProjActualTasksCost.ReadOnly = True
        Me.txtProjActualTasksCost.Size = New System.Drawing.Size(102, 20)
        Me.txtProjActualTasksCost.TabIndex = 2
        Me.txtProjActualTasksCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjEarnedTasksValue
        '
        Me.txtProjEarnedTasksValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjEarnedTasksValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjEarnedTasksValue.Location = New System.Drawing.Point(119, 17)
        Me.txtProjEarnedTasksValue.Name = "txtProjEarnedTasksValue"
        Me.txtProjEarnedTasksValue.ReadOnly = True
        Me.txtProjEarnedTasksValue.Size = New System.Drawing.Size(102, 20)
        Me.txtProjEarnedTasksValue.TabIndex = 0
        Me.txtProjEarnedTasksValue.TabStop = False
        Me.txtProjEarnedTasksValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtProjPlannedTasksValue
        '
        Me.txtProjPlannedTasksValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtProjPlannedTasksValue.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtProjPlannedTasksValue.Location = New System.Drawing.Point(10, 17)
        Me.txtProjPlannedTasksValue.Name = "txtProjPlannedTasksValue"
        Me.txtProjPlannedTasksValue.ReadOnly = True
        Me.txtProjPlannedTasksValue.Size = New System.Drawing.Size(102, 20)
        Me.txtProjPlannedTasksValue.TabIndex = 1
        Me.txtProjPlannedTasksValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(109, 20)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(13, 13)
        Me.Label69.TabIndex = 3
        Me.Label69.Text = "$"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(219, 20)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(13, 13)
        Me.Label70.TabIndex = 4
        Me.Label70.Text = "$"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(-1, 20)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(13, 13)
        Me.Label71.TabIndex = 5
        Me.Label71.Text = "$"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(339, 392)
        Me.ShapeContainer3.TabIndex = 15
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.BorderWidth = 2
        Me.LineShape3.Name = "LineShape1"
        Me.LineShape3.X1 = 2
        Me.LineShape3.X2 = 333
        Me.LineShape3.Y1 = 200
        Me.LineShape3.Y2 = 200
        '
        'tabProperties
        '
        Me.tabProperties.Controls.Add(Me.GroupBox12)
        Me.tabProperties.Location = New System.Drawing.Point(4, 22)
        Me.tabProperties.Name = "tabProperties"
        Me.tabProperties.Size = New System.Drawing.Size(349, 501)
        Me.tabProperties.TabIndex = 3
        Me.tabProperties.Text = "Properties"
        Me.tabProperties.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.chkResourceActualCostDecimal)
        Me.GroupBox12.Controls.Add(Me.chkResourceEarnedValueDecimal)
        Me.GroupBox12.Controls.Add(Me.chkTaskActualCostDecimal)
        Me.GroupBox12.Controls.Add(Me.chkTaskEarnedValueDecimal)
        Me.GroupBox12.Controls.Add(Me.chkBandActualCostDecimal)
        Me.GroupBox12.Controls.Add(Me.chkBandEarnedValueDecimal)
        Me.GroupBox12.Controls.Add(Me.Label77)
        Me.GroupBox12.Controls.Add(Me.Label76)
        Me.GroupBox12.Controls.Add(Me.Label75)
        Me.GroupBox12.Controls.Add(Me.chkBandPlannedValueDecimal)
        Me.GroupBox12.Controls.Add(Me.chkResourcePlannedValueDecimal)
        Me.GroupBox12.Controls.Add(Me.chkTaskPlannedValueDecimal)
        Me.GroupBox12.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(342, 113)
        Me.GroupBox12.TabIndex = 29
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Show Decimal Places for Costs:"
        '
        'chkResourceActualCostDecimal
        '
        Me.chkResourceActualCostDecimal.AutoSize = True
        Me.chkResourceActualCostDecimal.Location = New System.Drawing.Point(241, 83)
        Me.chkResourceActualCostDecimal.Name = "chkResourceActualCostDecimal"
        Me.chkResourceActualCostDecimal.Size = New System.Drawing.Size(85, 17)
        Me.chkResourceActualCostDecimal.TabIndex = 12
        Me.chkResourceActualCostDecimal.Text = "Actual Costs"
        Me.chkResourceActualCostDecimal.UseVisualStyleBackColor = True
        '
        'chkResourceEarnedValueDecimal
        '
        Me.chkResourceEarnedValueDecimal.AutoSize = True
        Me.chkResourceEarnedValueDecimal.Location = New System.Drawing.Point(241, 60)
        Me.chkResourceEarnedValueDecimal.Name = "chkResourceEarnedValueDecimal"
        Me.chkResourceEarnedValueDecimal.Size = New System.Drawing.Size(95, 17)
        Me.chkResourceEarnedValueDecimal.TabIndex = 11
        Me.chkResourceEarnedValueDecimal.Text = "Earned Values"
        Me.chkResourceEarnedValueDecimal.UseVisualStyleBackColor = True
        '
        'chkTaskActualCostDecimal
        '
        Me.chkTaskActualCostDecimal.AutoSize = True
        Me.chkTaskActualCostDecimal.Location = New System.Drawing.Point(116, 83)
        Me.chkTaskActualCostDecimal.Name = "chkTaskActualCostDecimal"
        Me.chkTaskActualCostDecimal.Size = New System.Drawing.Size(85, 17)
        Me.chkTaskActualCostDecimal.TabIndex = 10
        Me.chkTaskActualCostDecimal.Text = "Actual Costs"
        Me.chkTaskActualCostDecimal.UseVisualStyleBackColor = True
        '
        'chkTaskEarnedValueDecimal
        '
        Me.chkTaskEarnedValueDecimal.AutoSize = True
        Me.chkTaskEarnedValueDecimal.Location = New System.Drawing.Point(116, 60)
        Me.chkTaskEarnedValueDecimal.Name = "chkTaskEarnedValueDecimal"
        Me.chkTaskEarnedValueDecimal.Size = New System.Drawing.Size(95, 17)
        Me.chkTaskEarnedValueDecimal.TabIndex = 9
        Me.chkTaskEarnedValueDecimal.Text = "Earned Values"
        Me.chkTaskEarnedValueDecimal.UseVisualStyleBackColor = True
        '
        'chkBandActualCostDecimal
        '
        Me.chkBandActualCostDecimal.AutoSize = True
        Me.chkBandActualCostDecimal.Location = New System.Drawing.Point(7, 83)
        Me.chkBandActualCostDecimal.Name = "chkBandActualCostDecimal"
        Me.chkBandActualCostDecimal.Size = New System.Drawing.Size(85, 17)
        Me.chkBandActualCostDecimal.TabIndex = 8
        Me.chkBandActualCostDecimal.Text = "Actual Costs"
        Me.chkBandActualCostDecimal.UseVisualStyleBackColor = True
        '
        'chkBandEarnedValueDecimal
        '
        Me.chkBandEarnedValueDecimal.AutoSize = True
        Me.chkBandEarnedValueDecimal.Location = New System.Drawing.Point(7, 60)
        Me.chkBandEarnedValueDecimal.Name = "chkBandEarnedValueDecimal"
        Me.chkBandEarnedValueDecimal.Size = New System.Drawing.Size(95, 17)
        Me.chkBandEarnedValueDecimal.TabIndex = 7
        Me.chkBandEarnedValueDecimal.Text = "Earned Values"
        Me.chkBandEarnedValueDecimal.UseVisualStyleBackColor = True
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(238, 21)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(67, 13)
        Me.Label77.TabIndex = 6
        Me.Label77.Text = "RESOURCE"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(113, 21)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(55, 13)
        Me.Label76.TabIndex = 5
        Me.Label76.Text = "ACTIVITY"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(4, 21)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(37, 13)
        Me.Label75.TabIndex = 4
        Me.Label75.Text = "BAND"
        '
        'chkBandPlannedValueDecimal
        '
        Me.chkBandPlannedValueDecimal.AutoSize = True
        Me.chkBandPlannedValueDecimal.Location = New System.Drawing.Point(7, 37)
        Me.chkBandPlannedValueDecimal.Name = "chkBandPlannedValueDecimal"
        Me.chkBandPlannedValueDecimal.Size = New System.Drawing.Size(95, 17)
        Me.chkBandPlannedValueDecimal.TabIndex = 3
        Me.chkBandPlannedValueDecimal.Text = "Planned Value"
        Me.chkBandPlannedValueDecimal.UseVisualStyleBackColor = True
        '
        'chkResourcePlannedValueDecimal
        '
        Me.chkResourcePlannedValueDecimal.AutoSize = True
        Me.chkResourcePlannedValueDecimal.Location = New System.Drawing.Point(242, 37)
        Me.chkResourcePlannedValueDecimal.Name = "chkResourcePlannedValueDecimal"
        Me.chkResourcePlannedValueDecimal.Size = New System.Drawing.Size(95, 17)
        Me.chkResourcePlannedValueDecimal.TabIndex = 1
        Me.chkResourcePlannedValueDecimal.Text = "Planned Value"
        Me.chkResourcePlannedValueDecimal.UseVisualStyleBackColor = True
        '
        'chkTaskPlannedValueDecimal
        '
        Me.chkTaskPlannedValueDecimal.AutoSize = True
        Me.chkTaskPlannedValueDecimal.Location = New System.Drawing.Point(116, 37)
        Me.chkTaskPlannedValueDecimal.Name = "chkTaskPlannedValueDecimal"
        Me.chkTaskPlannedValueDecimal.Size = New System.Drawing.Size(95, 17)
        Me.chkTaskPlannedValueDecimal.TabIndex = 0
        Me.chkTaskPlannedValueDecimal.Text = "Planned Value"
        Me.chkTaskPlannedValueDecimal.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Location = New System.Drawing.Point(130, 536)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(58, 32)
        Me.btnClear.TabIndex = 19
        Me.btnClear.TabStop = False
        Me.btnClear.Text = "Clear $"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnPropertiesAccounting
        '
        Me.btnPropertiesAccounting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPropertiesAccounting.Location = New System.Drawing.Point(54, 536)
        Me.btnPropertiesAccounting.Name = "btnPropertiesAccounting"
        Me.btnPropertiesAccounting.Size = New System.Drawing.Size(70, 32)
        Me.btnPropertiesAccounting.TabIndex = 17
        Me.btnPropertiesAccounting.TabStop = False
        Me.btnPropertiesAccounting.Text = "Properties"
        Me.btnPropertiesAccounting.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(306, 536)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(58, 32)
        Me.btnOK.TabIndex = 18
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnTopmost
        '
        Me.btnTopmost.Image = My.Resources.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(7, 536)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 32)
        Me.btnTopmost.TabIndex = 20
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'frmAccountingCost3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(198, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(368, 572)
        Me.Controls.Add(Me.btnTopmost)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnPropertiesAccounting)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAccountingCost3"
        Me.Text = "Accounting Costs"
        Me.TabControl1.ResumeLayout(False)
        Me.tabBand.ResumeLayout(False)
        Me.tabBand.PerformLayout()
        Me.gbxBandDuration.ResumeLayout(False)
        Me.gbxBandDuration.PerformLayout()
        Me.gbxBandAccountingValues.ResumeLayout(False)
        Me.gbxBand.ResumeLayout(False)
        Me.gbxBand.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbxBandResource.ResumeLayout(False)
        Me.gbxBandResource.PerformLayout()
        Me.gbxBandActivityResourceAssignedValues.ResumeLayout(False)
        Me.gbxBandActivityResourceAssignedValues.PerformLayout()
        Me.gbxBandTotal.ResumeLayout(False)
        Me.gbxBandTotal.PerformLayout()
        Me.gbxSubBand.ResumeLayout(False)
        Me.gbxSubBand.PerformLayout()
        Me.gbxBandTaskDirectValues.ResumeLayout(False)
        Me.gbxBandTaskDirectValues.PerformLayout()
        Me.tabActivity.ResumeLayout(False)
        Me.tabActivity.PerformLayout()
        Me.gbxActivityDuration.ResumeLayout(False)
        Me.gbxActivityDuration.PerformLayout()
        Me.gbxTaskAccountingValues.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbxTaskTotalValues.ResumeLayout(False)
        Me.gbxTaskTotalValues.PerformLayout()
        Me.gbxTaskResourceValues.ResumeLayout(False)
        Me.gbxTaskResourceValues.PerformLayout()
        Me.gbxTaskDirectValues.ResumeLayout(False)
        Me.gbxTaskDirectValues.PerformLayout()
        Me.tabProject.ResumeLayout(False)
        Me.tabProject.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.tabProperties.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
