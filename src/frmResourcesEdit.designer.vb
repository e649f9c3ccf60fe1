Partial Class frmResourcesEdit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResourcesEdit))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnNewResource = New System.Windows.Forms.Button
        Me.btnNewCategory = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.tvwResources = New System.Windows.Forms.TreeView
        Me.cmuTreeView = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmuTreeViewAddCategory = New System.Windows.Forms.ToolStripMenuItem
        Me.cmuTreeViewAddResource = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTreeViewRename = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.cmuTreeViewDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tabResources = New System.Windows.Forms.TabControl
        Me.tabAssignmentSettings = New System.Windows.Forms.TabPage
        Me.pnlEditResource = New System.Windows.Forms.GroupBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtSelectedAssignmentTotalWorkUnits = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtSelectedAssignmentQtyUnits = New System.Windows.Forms.TextBox
        Me.txtSelectedAssignmentQtyAssigned = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.rbnSelectedAssignmentDurationWorkAmount = New System.Windows.Forms.RadioButton
        Me.rbnSelectedAssignmentFixedWorkAmount = New System.Windows.Forms.RadioButton
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtSelectedAssignmentTotalWorkAmount = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.pbxResourceColor = New System.Windows.Forms.PictureBox
        Me.txtResourceName = New System.Windows.Forms.TextBox
        Me.txtResourceID = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtDurationQuantityUnits = New System.Windows.Forms.TextBox
        Me.nudDurationAssignQuantity = New System.Windows.Forms.NumericUpDown
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.cboFixedAssignmentTotalWorkUnits = New System.Windows.Forms.ComboBox
        Me.txtFixedAssignmentTotalWork = New System.Windows.Forms.TextBox
        Me.rbnNextAssignmentDurationWorkAmount = New System.Windows.Forms.RadioButton
        Me.rbnNextAssignmentFixedWorkAmount = New System.Windows.Forms.RadioButton
        Me.tabResourceSettings = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtInfoResourceOverThreshold = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtInfoResourceTotalDaysAssigned = New System.Windows.Forms.TextBox
        Me.btnShowResourceTable = New System.Windows.Forms.Button
        Me.txtInfoResourceTotalQtyUnits = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtInfoResourceTotalQtyAssigned = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtInfoResourceTotalQtyWorked = New System.Windows.Forms.TextBox
        Me.txtInfoResourceDailyThreshold = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbnWorkAmountPerDayMinutes = New System.Windows.Forms.RadioButton
        Me.rbnWorkAmountPerDayHours = New System.Windows.Forms.RadioButton
        Me.txtFixedAmtPerDay = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtResourceOvrTimeRate = New System.Windows.Forms.TextBox
        Me.cboOvrTimeCostInterval = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboCostInterval = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtResourceCost = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAccountNumber = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtInfoResourceInitials = New System.Windows.Forms.TextBox
        Me.cboInfoResourceType = New System.Windows.Forms.ComboBox
        Me.txtInfoResourceEmail = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.cboInfoResourceAutoContactType = New System.Windows.Forms.ComboBox
        Me.txtInfoResourceName = New System.Windows.Forms.TextBox
        Me.txtInfoResourceID = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.tabDisplaySettings = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbnSummary = New System.Windows.Forms.RadioButton
        Me.rbnGraph = New System.Windows.Forms.RadioButton
        Me.rbnGraphSummaryNone = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbnByBand = New System.Windows.Forms.RadioButton
        Me.rbnByProject = New System.Windows.Forms.RadioButton
        Me.pnlViewSummary = New System.Windows.Forms.GroupBox
        Me.chkSummaryActDaily = New System.Windows.Forms.CheckBox
        Me.chkSummarySchCum = New System.Windows.Forms.CheckBox
        Me.chkSummarySchDaily = New System.Windows.Forms.CheckBox
        Me.txtDailyTotalWarningThreshold = New System.Windows.Forms.TextBox
        Me.chkSummaryActCum = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlViewName = New System.Windows.Forms.GroupBox
        Me.chkShowNames = New System.Windows.Forms.CheckBox
        Me.rbnViewUnder = New System.Windows.Forms.RadioButton
        Me.rbnViewRight = New System.Windows.Forms.RadioButton
        Me.mnuEdit = New System.Windows.Forms.MenuStrip
        Me.mnuPushPin = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAsDefault = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExpandAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCollapseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDisplay = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDisplayNames = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDisplayGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDisplaySummary = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDisplayFont = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.cmuTreeView.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabResources.SuspendLayout()
        Me.tabAssignmentSettings.SuspendLayout()
        Me.pnlEditResource.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.pbxResourceColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.nudDurationAssignQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.tabResourceSettings.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabDisplaySettings.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlViewSummary.SuspendLayout()
        Me.pnlViewName.SuspendLayout()
        Me.mnuEdit.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnNewResource)
        Me.Panel1.Controls.Add(Me.btnNewCategory)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 555)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(298, 28)
        Me.Panel1.TabIndex = 1
        '
        'btnNewResource
        '
        Me.btnNewResource.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewResource.Location = New System.Drawing.Point(98, 3)
        Me.btnNewResource.Name = "btnNewResource"
        Me.btnNewResource.Size = New System.Drawing.Size(65, 22)
        Me.btnNewResource.TabIndex = 2
        Me.btnNewResource.Text = "New Res"
        Me.btnNewResource.UseVisualStyleBackColor = True
        '
        'btnNewCategory
        '
        Me.btnNewCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewCategory.Location = New System.Drawing.Point(27, 3)
        Me.btnNewCategory.Name = "btnNewCategory"
        Me.btnNewCategory.Size = New System.Drawing.Size(65, 22)
        Me.btnNewCategory.TabIndex = 1
        Me.btnNewCategory.Text = "New Cat"
        Me.btnNewCategory.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(238, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(51, 22)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'tvwResources
        '
        Me.tvwResources.CheckBoxes = True
        Me.tvwResources.ContextMenuStrip = Me.cmuTreeView
        Me.tvwResources.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwResources.DrawMode = System.Windows.Forms.TreeViewDrawMode.OwnerDrawText
        Me.tvwResources.FullRowSelect = True
        Me.tvwResources.ImageIndex = 0
        Me.tvwResources.ImageList = Me.ImageList1
        Me.tvwResources.LabelEdit = True
        Me.tvwResources.Location = New System.Drawing.Point(0, 24)
        Me.tvwResources.Name = "tvwResources"
        Me.tvwResources.SelectedImageIndex = 0
        Me.tvwResources.Size = New System.Drawing.Size(298, 161)
        Me.tvwResources.TabIndex = 2
        '
        'cmuTreeView
        '
        Me.cmuTreeView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuTreeViewAddCategory, Me.cmuTreeViewAddResource, Me.ToolStripSeparator3, Me.cmuTreeViewRename, Me.ToolStripSeparator4, Me.cmuTreeViewDelete})
        Me.cmuTreeView.Name = "cmuTreeView"
        Me.cmuTreeView.Size = New System.Drawing.Size(148, 104)
        '
        'cmuTreeViewAddCategory
        '
        Me.cmuTreeViewAddCategory.Image = My.Resources.Resources.NewFolderHS
        Me.cmuTreeViewAddCategory.Name = "cmuTreeViewAddCategory"
        Me.cmuTreeViewAddCategory.Size = New System.Drawing.Size(147, 22)
        Me.cmuTreeViewAddCategory.Text = "Add Category"
        Me.cmuTreeViewAddCategory.ToolTipText = "Add New Category Under Current Category"
        '
        'cmuTreeViewAddResource
        '
        Me.cmuTreeViewAddResource.Image = My.Resources.Resources.Resource
        Me.cmuTreeViewAddResource.Name = "cmuTreeViewAddResource"
        Me.cmuTreeViewAddResource.Size = New System.Drawing.Size(147, 22)
        Me.cmuTreeViewAddResource.Text = "Add Resource"
        Me.cmuTreeViewAddResource.ToolTipText = "Add Resource To Current Category"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(144, 6)
        '
        'cmuTreeViewRename
        '
        Me.cmuTreeViewRename.Name = "cmuTreeViewRename"
        Me.cmuTreeViewRename.Size = New System.Drawing.Size(147, 22)
        Me.cmuTreeViewRename.Text = "Rename"
        Me.cmuTreeViewRename.ToolTipText = "Rename the Selected Category/Resource"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(144, 6)
        '
        'cmuTreeViewDelete
        '
        Me.cmuTreeViewDelete.Image = My.Resources.Resources.DeleteHS
        Me.cmuTreeViewDelete.Name = "cmuTreeViewDelete"
        Me.cmuTreeViewDelete.Size = New System.Drawing.Size(147, 22)
        Me.cmuTreeViewDelete.Text = "Delete"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "NewFolderHS.png")
        Me.ImageList1.Images.SetKeyName(1, "Resource.ico")
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'tabResources
        '
        Me.tabResources.Controls.Add(Me.tabAssignmentSettings)
        Me.tabResources.Controls.Add(Me.tabResourceSettings)
        Me.tabResources.Controls.Add(Me.tabDisplaySettings)
        Me.tabResources.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tabResources.Location = New System.Drawing.Point(0, 185)
        Me.tabResources.Name = "tabResources"
        Me.tabResources.SelectedIndex = 0
        Me.tabResources.Size = New System.Drawing.Size(298, 370)
        Me.tabResources.TabIndex = 6
        '
        'tabAssignmentSettings
        '
        Me.tabAssignmentSettings.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.tabAssignmentSettings.Controls.Add(Me.pnlEditResource)
        Me.tabAssignmentSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabAssignmentSettings.Name = "tabAssignmentSettings"
        Me.tabAssignmentSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAssignmentSettings.Size = New System.Drawing.Size(290, 344)
        Me.tabAssignmentSettings.TabIndex = 0
        Me.tabAssignmentSettings.Text = "Assignment Settings"
        Me.tabAssignmentSettings.ToolTipText = "Resource Next Assignment Settings, Selected Resource Assignment"
        Me.tabAssignmentSettings.UseVisualStyleBackColor = True
        '
        'pnlEditResource
        '
        Me.pnlEditResource.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.pnlEditResource.Controls.Add(Me.GroupBox7)
        Me.pnlEditResource.Controls.Add(Me.pbxResourceColor)
        Me.pnlEditResource.Controls.Add(Me.txtResourceName)
        Me.pnlEditResource.Controls.Add(Me.txtResourceID)
        Me.pnlEditResource.Controls.Add(Me.GroupBox4)
        Me.pnlEditResource.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEditResource.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlEditResource.Location = New System.Drawing.Point(3, 3)
        Me.pnlEditResource.Name = "pnlEditResource"
        Me.pnlEditResource.Size = New System.Drawing.Size(284, 338)
        Me.pnlEditResource.TabIndex = 3
        Me.pnlEditResource.TabStop = False
        Me.pnlEditResource.Text = "Selected Resource"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtSelectedAssignmentTotalWorkUnits)
        Me.GroupBox7.Controls.Add(Me.Label46)
        Me.GroupBox7.Controls.Add(Me.Label45)
        Me.GroupBox7.Controls.Add(Me.txtSelectedAssignmentQtyUnits)
        Me.GroupBox7.Controls.Add(Me.txtSelectedAssignmentQtyAssigned)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.rbnSelectedAssignmentDurationWorkAmount)
        Me.GroupBox7.Controls.Add(Me.rbnSelectedAssignmentFixedWorkAmount)
        Me.GroupBox7.Controls.Add(Me.Label38)
        Me.GroupBox7.Controls.Add(Me.txtSelectedAssignmentTotalWorkAmount)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Location = New System.Drawing.Point(2, 220)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(282, 112)
        Me.GroupBox7.TabIndex = 28
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Resource Assignment for Selected"
        '
        'txtSelectedAssignmentTotalWorkUnits
        '
        Me.txtSelectedAssignmentTotalWorkUnits.Enabled = False
        Me.txtSelectedAssignmentTotalWorkUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelectedAssignmentTotalWorkUnits.Location = New System.Drawing.Point(206, 75)
        Me.txtSelectedAssignmentTotalWorkUnits.Name = "txtSelectedAssignmentTotalWorkUnits"
        Me.txtSelectedAssignmentTotalWorkUnits.Size = New System.Drawing.Size(66, 20)
        Me.txtSelectedAssignmentTotalWorkUnits.TabIndex = 60
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(154, 78)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(57, 13)
        Me.Label46.TabIndex = 59
        Me.Label46.Text = "Wrk Units:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(6, 44)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(72, 13)
        Me.Label45.TabIndex = 58
        Me.Label45.Text = "Qty Assigned:"
        '
        'txtSelectedAssignmentQtyUnits
        '
        Me.txtSelectedAssignmentQtyUnits.Enabled = False
        Me.txtSelectedAssignmentQtyUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelectedAssignmentQtyUnits.Location = New System.Drawing.Point(206, 41)
        Me.txtSelectedAssignmentQtyUnits.Name = "txtSelectedAssignmentQtyUnits"
        Me.txtSelectedAssignmentQtyUnits.Size = New System.Drawing.Size(65, 20)
        Me.txtSelectedAssignmentQtyUnits.TabIndex = 56
        '
        'txtSelectedAssignmentQtyAssigned
        '
        Me.txtSelectedAssignmentQtyAssigned.Enabled = False
        Me.txtSelectedAssignmentQtyAssigned.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelectedAssignmentQtyAssigned.Location = New System.Drawing.Point(88, 41)
        Me.txtSelectedAssignmentQtyAssigned.Name = "txtSelectedAssignmentQtyAssigned"
        Me.txtSelectedAssignmentQtyAssigned.Size = New System.Drawing.Size(57, 20)
        Me.txtSelectedAssignmentQtyAssigned.TabIndex = 55
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(6, 20)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(34, 13)
        Me.Label43.TabIndex = 53
        Me.Label43.Text = "Type:"
        '
        'rbnSelectedAssignmentDurationWorkAmount
        '
        Me.rbnSelectedAssignmentDurationWorkAmount.AutoSize = True
        Me.rbnSelectedAssignmentDurationWorkAmount.Enabled = False
        Me.rbnSelectedAssignmentDurationWorkAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnSelectedAssignmentDurationWorkAmount.Location = New System.Drawing.Point(51, 18)
        Me.rbnSelectedAssignmentDurationWorkAmount.Name = "rbnSelectedAssignmentDurationWorkAmount"
        Me.rbnSelectedAssignmentDurationWorkAmount.Size = New System.Drawing.Size(102, 17)
        Me.rbnSelectedAssignmentDurationWorkAmount.TabIndex = 51
        Me.rbnSelectedAssignmentDurationWorkAmount.TabStop = True
        Me.rbnSelectedAssignmentDurationWorkAmount.Text = "Activity Duration"
        Me.rbnSelectedAssignmentDurationWorkAmount.UseVisualStyleBackColor = True
        '
        'rbnSelectedAssignmentFixedWorkAmount
        '
        Me.rbnSelectedAssignmentFixedWorkAmount.AutoSize = True
        Me.rbnSelectedAssignmentFixedWorkAmount.Enabled = False
        Me.rbnSelectedAssignmentFixedWorkAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnSelectedAssignmentFixedWorkAmount.Location = New System.Drawing.Point(158, 18)
        Me.rbnSelectedAssignmentFixedWorkAmount.Name = "rbnSelectedAssignmentFixedWorkAmount"
        Me.rbnSelectedAssignmentFixedWorkAmount.Size = New System.Drawing.Size(118, 17)
        Me.rbnSelectedAssignmentFixedWorkAmount.TabIndex = 52
        Me.rbnSelectedAssignmentFixedWorkAmount.TabStop = True
        Me.rbnSelectedAssignmentFixedWorkAmount.Text = "Fixed Work Amount"
        Me.rbnSelectedAssignmentFixedWorkAmount.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(6, 78)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(76, 13)
        Me.Label38.TabIndex = 24
        Me.Label38.Text = "Wrk Assigned:"
        '
        'txtSelectedAssignmentTotalWorkAmount
        '
        Me.txtSelectedAssignmentTotalWorkAmount.Enabled = False
        Me.txtSelectedAssignmentTotalWorkAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelectedAssignmentTotalWorkAmount.Location = New System.Drawing.Point(88, 75)
        Me.txtSelectedAssignmentTotalWorkAmount.Name = "txtSelectedAssignmentTotalWorkAmount"
        Me.txtSelectedAssignmentTotalWorkAmount.Size = New System.Drawing.Size(57, 20)
        Me.txtSelectedAssignmentTotalWorkAmount.TabIndex = 23
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(154, 44)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(53, 13)
        Me.Label44.TabIndex = 57
        Me.Label44.Text = "Qty Units:"
        '
        'pbxResourceColor
        '
        Me.pbxResourceColor.BackColor = System.Drawing.Color.Blue
        Me.pbxResourceColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxResourceColor.Location = New System.Drawing.Point(241, 13)
        Me.pbxResourceColor.Name = "pbxResourceColor"
        Me.pbxResourceColor.Size = New System.Drawing.Size(30, 20)
        Me.pbxResourceColor.TabIndex = 27
        Me.pbxResourceColor.TabStop = False
        '
        'txtResourceName
        '
        Me.txtResourceName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResourceName.Location = New System.Drawing.Point(41, 13)
        Me.txtResourceName.Name = "txtResourceName"
        Me.txtResourceName.Size = New System.Drawing.Size(197, 20)
        Me.txtResourceName.TabIndex = 16
        '
        'txtResourceID
        '
        Me.txtResourceID.Enabled = False
        Me.txtResourceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResourceID.Location = New System.Drawing.Point(6, 13)
        Me.txtResourceID.Name = "txtResourceID"
        Me.txtResourceID.Size = New System.Drawing.Size(32, 20)
        Me.txtResourceID.TabIndex = 15
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox9)
        Me.GroupBox4.Controls.Add(Me.GroupBox8)
        Me.GroupBox4.Controls.Add(Me.rbnNextAssignmentDurationWorkAmount)
        Me.GroupBox4.Controls.Add(Me.rbnNextAssignmentFixedWorkAmount)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 35)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(282, 191)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Settings for Next Assignment:"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtDurationQuantityUnits)
        Me.GroupBox9.Controls.Add(Me.nudDurationAssignQuantity)
        Me.GroupBox9.Controls.Add(Me.Label41)
        Me.GroupBox9.Controls.Add(Me.Label42)
        Me.GroupBox9.Location = New System.Drawing.Point(3, 32)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(138, 147)
        Me.GroupBox9.TabIndex = 52
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Duration Assignment"
        '
        'txtDurationQuantityUnits
        '
        Me.txtDurationQuantityUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDurationQuantityUnits.Location = New System.Drawing.Point(76, 65)
        Me.txtDurationQuantityUnits.Name = "txtDurationQuantityUnits"
        Me.txtDurationQuantityUnits.Size = New System.Drawing.Size(57, 20)
        Me.txtDurationQuantityUnits.TabIndex = 54
        '
        'nudDurationAssignQuantity
        '
        Me.nudDurationAssignQuantity.DecimalPlaces = 2
        Me.nudDurationAssignQuantity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudDurationAssignQuantity.Location = New System.Drawing.Point(38, 28)
        Me.nudDurationAssignQuantity.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudDurationAssignQuantity.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudDurationAssignQuantity.Name = "nudDurationAssignQuantity"
        Me.nudDurationAssignQuantity.Size = New System.Drawing.Size(95, 20)
        Me.nudDurationAssignQuantity.TabIndex = 49
        Me.nudDurationAssignQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudDurationAssignQuantity.ThousandsSeparator = True
        Me.nudDurationAssignQuantity.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(9, 68)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(53, 13)
        Me.Label41.TabIndex = 55
        Me.Label41.Text = "Qty Units:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(9, 31)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(26, 13)
        Me.Label42.TabIndex = 48
        Me.Label42.Text = "Qty:"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label37)
        Me.GroupBox8.Controls.Add(Me.Label35)
        Me.GroupBox8.Controls.Add(Me.cboFixedAssignmentTotalWorkUnits)
        Me.GroupBox8.Controls.Add(Me.txtFixedAssignmentTotalWork)
        Me.GroupBox8.Location = New System.Drawing.Point(143, 32)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(138, 147)
        Me.GroupBox8.TabIndex = 51
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Fixed Assignment"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(6, 52)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(102, 13)
        Me.Label37.TabIndex = 23
        Me.Label37.Text = "Work Amount Units:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(6, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(121, 13)
        Me.Label35.TabIndex = 22
        Me.Label35.Text = "Work Amount to Assign:"
        '
        'cboFixedAssignmentTotalWorkUnits
        '
        Me.cboFixedAssignmentTotalWorkUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFixedAssignmentTotalWorkUnits.FormattingEnabled = True
        Me.cboFixedAssignmentTotalWorkUnits.Items.AddRange(New Object() {"Minutes", "Hours", "Days", "Weeks", "Months"})
        Me.cboFixedAssignmentTotalWorkUnits.Location = New System.Drawing.Point(9, 65)
        Me.cboFixedAssignmentTotalWorkUnits.Name = "cboFixedAssignmentTotalWorkUnits"
        Me.cboFixedAssignmentTotalWorkUnits.Size = New System.Drawing.Size(121, 21)
        Me.cboFixedAssignmentTotalWorkUnits.TabIndex = 21
        '
        'txtFixedAssignmentTotalWork
        '
        Me.txtFixedAssignmentTotalWork.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFixedAssignmentTotalWork.Location = New System.Drawing.Point(9, 28)
        Me.txtFixedAssignmentTotalWork.Name = "txtFixedAssignmentTotalWork"
        Me.txtFixedAssignmentTotalWork.Size = New System.Drawing.Size(121, 20)
        Me.txtFixedAssignmentTotalWork.TabIndex = 20
        '
        'rbnNextAssignmentDurationWorkAmount
        '
        Me.rbnNextAssignmentDurationWorkAmount.AutoSize = True
        Me.rbnNextAssignmentDurationWorkAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnNextAssignmentDurationWorkAmount.Location = New System.Drawing.Point(14, 14)
        Me.rbnNextAssignmentDurationWorkAmount.Name = "rbnNextAssignmentDurationWorkAmount"
        Me.rbnNextAssignmentDurationWorkAmount.Size = New System.Drawing.Size(102, 17)
        Me.rbnNextAssignmentDurationWorkAmount.TabIndex = 49
        Me.rbnNextAssignmentDurationWorkAmount.TabStop = True
        Me.rbnNextAssignmentDurationWorkAmount.Text = "Activity Duration"
        Me.rbnNextAssignmentDurationWorkAmount.UseVisualStyleBackColor = True
        '
        'rbnNextAssignmentFixedWorkAmount
        '
        Me.rbnNextAssignmentFixedWorkAmount.AutoSize = True
        Me.rbnNextAssignmentFixedWorkAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnNextAssignmentFixedWorkAmount.Location = New System.Drawing.Point(152, 14)
        Me.rbnNextAssignmentFixedWorkAmount.Name = "rbnNextAssignmentFixedWorkAmount"
        Me.rbnNextAssignmentFixedWorkAmount.Size = New System.Drawing.Size(118, 17)
        Me.rbnNextAssignmentFixedWorkAmount.TabIndex = 50
        Me.rbnNextAssignmentFixedWorkAmount.TabStop = True
        Me.rbnNextAssignmentFixedWorkAmount.Text = "Fixed Work Amount"
        Me.rbnNextAssignmentFixedWorkAmount.UseVisualStyleBackColor = True
        '
        'tabResourceSettings
        '
        Me.tabResourceSettings.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.tabResourceSettings.Controls.Add(Me.GroupBox3)
        Me.tabResourceSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabResourceSettings.Name = "tabResourceSettings"
        Me.tabResourceSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResourceSettings.Size = New System.Drawing.Size(290, 344)
        Me.tabResourceSettings.TabIndex = 2
        Me.tabResourceSettings.Text = "Resource Settings"
        Me.tabResourceSettings.ToolTipText = "Resource Information, Work Amount/Day, Cost Rate..."
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtAccountNumber)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.txtInfoResourceInitials)
        Me.GroupBox3.Controls.Add(Me.cboInfoResourceType)
        Me.GroupBox3.Controls.Add(Me.txtInfoResourceEmail)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.cboInfoResourceAutoContactType)
        Me.GroupBox3.Controls.Add(Me.txtInfoResourceName)
        Me.GroupBox3.Controls.Add(Me.txtInfoResourceID)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(284, 338)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Selected Resource Information"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtInfoResourceOverThreshold)
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.txtInfoResourceTotalDaysAssigned)
        Me.GroupBox6.Controls.Add(Me.btnShowResourceTable)
        Me.GroupBox6.Controls.Add(Me.txtInfoResourceTotalQtyUnits)
        Me.GroupBox6.Controls.Add(Me.Label28)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.txtInfoResourceTotalQtyAssigned)
        Me.GroupBox6.Controls.Add(Me.Label27)
        Me.GroupBox6.Controls.Add(Me.txtInfoResourceTotalQtyWorked)
        Me.GroupBox6.Controls.Add(Me.txtInfoResourceDailyThreshold)
        Me.GroupBox6.Location = New System.Drawing.Point(1, 225)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(273, 112)
        Me.GroupBox6.TabIndex = 55
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Resource Assignments"
        '
        'txtInfoResourceOverThreshold
        '
        Me.txtInfoResourceOverThreshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfoResourceOverThreshold.Location = New System.Drawing.Point(178, 31)
        Me.txtInfoResourceOverThreshold.Name = "txtInfoResourceOverThreshold"
        Me.txtInfoResourceOverThreshold.ReadOnly = True
        Me.txtInfoResourceOverThreshold.Size = New System.Drawing.Size(59, 20)
        Me.txtInfoResourceOverThreshold.TabIndex = 51
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(207, 72)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(53, 13)
        Me.Label34.TabIndex = 22
        Me.Label34.Text = "Qty Units:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(5, 72)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(72, 13)
        Me.Label33.TabIndex = 24
        Me.Label33.Text = "Qty Assigned:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(5, 15)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 13)
        Me.Label31.TabIndex = 26
        Me.Label31.Text = "Days Assigned:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(73, 54)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(173, 13)
        Me.Label29.TabIndex = 54
        Me.Label29.Text = "Show Resource Assignment Table:"
        '
        'txtInfoResourceTotalDaysAssigned
        '
        Me.txtInfoResourceTotalDaysAssigned.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfoResourceTotalDaysAssigned.Location = New System.Drawing.Point(8, 31)
        Me.txtInfoResourceTotalDaysAssigned.Name = "txtInfoResourceTotalDaysAssigned"
        Me.txtInfoResourceTotalDaysAssigned.ReadOnly = True
        Me.txtInfoResourceTotalDaysAssigned.Size = New System.Drawing.Size(80, 20)
        Me.txtInfoResourceTotalDaysAssigned.TabIndex = 25
        '
        'btnShowResourceTable
        '
        Me.btnShowResourceTable.Image = My.Resources.Resources.TableHS
        Me.btnShowResourceTable.Location = New System.Drawing.Point(247, 51)
        Me.btnShowResourceTable.Name = "btnShowResourceTable"
        Me.btnShowResourceTable.Size = New System.Drawing.Size(22, 18)
        Me.btnShowResourceTable.TabIndex = 53
        Me.btnShowResourceTable.UseVisualStyleBackColor = True
        '
        'txtInfoResourceTotalQtyUnits
        '
        Me.txtInfoResourceTotalQtyUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfoResourceTotalQtyUnits.Location = New System.Drawing.Point(210, 86)
        Me.txtInfoResourceTotalQtyUnits.Name = "txtInfoResourceTotalQtyUnits"
        Me.txtInfoResourceTotalQtyUnits.ReadOnly = True
        Me.txtInfoResourceTotalQtyUnits.Size = New System.Drawing.Size(59, 20)
        Me.txtInfoResourceTotalQtyUnits.TabIndex = 32
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(175, 15)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(83, 13)
        Me.Label28.TabIndex = 52
        Me.Label28.Text = "Over Threshold:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(106, 72)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 13)
        Me.Label26.TabIndex = 44
        Me.Label26.Text = "Qty Worked:"
        '
        'txtInfoResourceTotalQtyAssigned
        '
        Me.txtInfoResourceTotalQtyAssigned.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfoResourceTotalQtyAssigned.Location = New System.Drawing.Point(8, 86)
        Me.txtInfoResourceTotalQtyAssigned.Name = "txtInfoResourceTotalQtyAssigned"
        Me.txtInfoResourceTotalQtyAssigned.ReadOnly = True
        Me.txtInfoResourceTotalQtyAssigned.Size = New System.Drawing.Size(98, 20)
        Me.txtInfoResourceTotalQtyAssigned.TabIndex = 43
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(92, 15)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(83, 13)
        Me.Label27.TabIndex = 50
        Me.Label27.Text = "Daily Threshold:"
        '
        'txtInfoResourceTotalQtyWorked
        '
        Me.txtInfoResourceTotalQtyWorked.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfoResourceTotalQtyWorked.Location = New System.Drawing.Point(109, 86)
        Me.txtInfoResourceTotalQtyWorked.Name = "txtInfoResourceTotalQtyWorked"
        Me.txtInfoResourceTotalQtyWorked.ReadOnly = True
        Me.txtInfoResourceTotalQtyWorked.Size = New System.Drawing.Size(98, 20)
        Me.txtInfoResourceTotalQtyWorked.TabIndex = 48
        '
        'txtInfoResourceDailyThreshold
        '
        Me.txtInfoResourceDailyThreshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfoResourceDailyThreshold.Location = New System.Drawing.Point(95, 31)
        Me.txtInfoResourceDailyThreshold.Name = "txtInfoResourceDailyThreshold"
        Me.txtInfoResourceDailyThreshold.ReadOnly = True
        Me.txtInfoResourceDailyThreshold.Size = New System.Drawing.Size(59, 20)
        Me.txtInfoResourceDailyThreshold.TabIndex = 49
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbnWorkAmountPerDayMinutes)
        Me.GroupBox5.Controls.Add(Me.rbnWorkAmountPerDayHours)
        Me.GroupBox5.Controls.Add(Me.txtFixedAmtPerDay)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.txtResourceOvrTimeRate)
        Me.GroupBox5.Controls.Add(Me.cboOvrTimeCostInterval)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.cboCostInterval)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.txtResourceCost)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(1, 108)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(273, 117)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Resource Settings:"
        '
        'rbnWorkAmountPerDayMinutes
        '
        Me.rbnWorkAmountPerDayMinutes.AutoSize = True
        Me.rbnWorkAmountPerDayMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnWorkAmountPerDayMinutes.Location = New System.Drawing.Point(195, 28)
        Me.rbnWorkAmountPerDayMinutes.Name = "rbnWorkAmountPerDayMinutes"
        Me.rbnWorkAmountPerDayMinutes.Size = New System.Drawing.Size(61, 17)
        Me.rbnWorkAmountPerDayMinutes.TabIndex = 47
        Me.rbnWorkAmountPerDayMinutes.TabStop = True
        Me.rbnWorkAmountPerDayMinutes.Text = "minutes"
        Me.rbnWorkAmountPerDayMinutes.UseVisualStyleBackColor = True
        '
        'rbnWorkAmountPerDayHours
        '
        Me.rbnWorkAmountPerDayHours.AutoSize = True
        Me.rbnWorkAmountPerDayHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnWorkAmountPerDayHours.Location = New System.Drawing.Point(138, 28)
        Me.rbnWorkAmountPerDayHours.Name = "rbnWorkAmountPerDayHours"
        Me.rbnWorkAmountPerDayHours.Size = New System.Drawing.Size(51, 17)
        Me.rbnWorkAmountPerDayHours.TabIndex = 46
        Me.rbnWorkAmountPerDayHours.TabStop = True
        Me.rbnWorkAmountPerDayHours.Text = "hours"
        Me.rbnWorkAmountPerDayHours.UseVisualStyleBackColor = True
        '
        'txtFixedAmtPerDay
        '
        Me.txtFixedAmtPerDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFixedAmtPerDay.Location = New System.Drawing.Point(12, 27)
        Me.txtFixedAmtPerDay.Name = "txtFixedAmtPerDay"
        Me.txtFixedAmtPerDay.Size = New System.Drawing.Size(106, 20)
        Me.txtFixedAmtPerDay.TabIndex = 39
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Work Amount / Day"
        '
        'txtResourceOvrTimeRate
        '
        Me.txtResourceOvrTimeRate.Enabled = False
        Me.txtResourceOvrTimeRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResourceOvrTimeRate.Location = New System.Drawing.Point(12, 93)
        Me.txtResourceOvrTimeRate.Name = "txtResourceOvrTimeRate"
        Me.txtResourceOvrTimeRate.Size = New System.Drawing.Size(81, 20)
        Me.txtResourceOvrTimeRate.TabIndex = 43
        '
        'cboOvrTimeCostInterval
        '
        Me.cboOvrTimeCostInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOvrTimeCostInterval.Enabled = False
        Me.cboOvrTimeCostInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOvrTimeCostInterval.FormattingEnabled = True
        Me.cboOvrTimeCostInterval.Items.AddRange(New Object() {"per Span Work Hour", "per Span Work  Day", "per Span Work Week", "per Span Hour", "per Span Day", "per Span 7d Week", "per Span 30d Month", "per Assignment", "per Band Work Hour", "per Band Work Day", "per Band 5d Work Week", "per Band 6d Work Week", "per Band 7d Work Week", "per Band 30d Work Month"})
        Me.cboOvrTimeCostInterval.Location = New System.Drawing.Point(103, 92)
        Me.cboOvrTimeCostInterval.MaxDropDownItems = 10
        Me.cboOvrTimeCostInterval.Name = "cboOvrTimeCostInterval"
        Me.cboOvrTimeCostInterval.Size = New System.Drawing.Size(166, 21)
        Me.cboOvrTimeCostInterval.TabIndex = 41
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(2, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "$"
        '
        'cboCostInterval
        '
        Me.cboCostInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCostInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCostInterval.FormattingEnabled = True
        Me.cboCostInterval.Items.AddRange(New Object() {"per Span Work Hour", "per Span Work  Day", "per Span Work Week", "per Span Hour", "per Span Day", "per Span 7d Week", "per Span 30d Month", "per Assignment", "per Band Work Hour", "per Band Work Day", "per Band 5d Work Week", "per Band 6d Work Week", "per Band 7d Work Week", "per Band 30d Work Month"})
        Me.cboCostInterval.Location = New System.Drawing.Point(103, 59)
        Me.cboCostInterval.MaxDropDownItems = 10
        Me.cboCostInterval.Name = "cboCostInterval"
        Me.cboCostInterval.Size = New System.Drawing.Size(166, 21)
        Me.cboCostInterval.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(136, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Work Amount Units"
        '
        'txtResourceCost
        '
        Me.txtResourceCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResourceCost.Location = New System.Drawing.Point(12, 59)
        Me.txtResourceCost.Name = "txtResourceCost"
        Me.txtResourceCost.Size = New System.Drawing.Size(81, 20)
        Me.txtResourceCost.TabIndex = 25
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(1, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "$"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Cost Rate:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(99, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Cost Interval"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Overtime Rate:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(99, 79)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "Overtime Interval"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(191, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Account:"
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountNumber.Location = New System.Drawing.Point(194, 48)
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.Size = New System.Drawing.Size(76, 20)
        Me.txtAccountNumber.TabIndex = 48
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(105, 71)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 13)
        Me.Label25.TabIndex = 47
        Me.Label25.Text = "Initials:"
        '
        'txtInfoResourceInitials
        '
        Me.txtInfoResourceInitials.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfoResourceInitials.Location = New System.Drawing.Point(108, 86)
        Me.txtInfoResourceInitials.Name = "txtInfoResourceInitials"
        Me.txtInfoResourceInitials.Size = New System.Drawing.Size(34, 20)
        Me.txtInfoResourceInitials.TabIndex = 46
        '
        'cboInfoResourceType
        '
        Me.cboInfoResourceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInfoResourceType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInfoResourceType.FormattingEnabled = True
        Me.cboInfoResourceType.Items.AddRange(New Object() {"Material", "Labor", "Equipment", "Cost"})
        Me.cboInfoResourceType.Location = New System.Drawing.Point(6, 86)
        Me.cboInfoResourceType.MaxDropDownItems = 10
        Me.cboInfoResourceType.Name = "cboInfoResourceType"
        Me.cboInfoResourceType.Size = New System.Drawing.Size(97, 21)
        Me.cboInfoResourceType.TabIndex = 40
        '
        'txtInfoResourceEmail
        '
        Me.txtInfoResourceEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfoResourceEmail.Location = New System.Drawing.Point(6, 48)
        Me.txtInfoResourceEmail.Name = "txtInfoResourceEmail"
        Me.txtInfoResourceEmail.Size = New System.Drawing.Size(185, 20)
        Me.txtInfoResourceEmail.TabIndex = 39
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(3, 34)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(76, 13)
        Me.Label30.TabIndex = 33
        Me.Label30.Text = "Email Address:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 71)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 13)
        Me.Label32.TabIndex = 19
        Me.Label32.Text = "Resource Type:"
        '
        'cboInfoResourceAutoContactType
        '
        Me.cboInfoResourceAutoContactType.AccessibleDescription = "cboInfoAutoContactType"
        Me.cboInfoResourceAutoContactType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInfoResourceAutoContactType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInfoResourceAutoContactType.FormattingEnabled = True
        Me.cboInfoResourceAutoContactType.Items.AddRange(New Object() {"None", "Email"})
        Me.cboInfoResourceAutoContactType.Location = New System.Drawing.Point(148, 86)
        Me.cboInfoResourceAutoContactType.MaxDropDownItems = 10
        Me.cboInfoResourceAutoContactType.Name = "cboInfoResourceAutoContactType"
        Me.cboInfoResourceAutoContactType.Size = New System.Drawing.Size(121, 21)
        Me.cboInfoResourceAutoContactType.TabIndex = 23
        '
        'txtInfoResourceName
        '
        Me.txtInfoResourceName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfoResourceName.Location = New System.Drawing.Point(41, 13)
        Me.txtInfoResourceName.Name = "txtInfoResourceName"
        Me.txtInfoResourceName.Size = New System.Drawing.Size(228, 20)
        Me.txtInfoResourceName.TabIndex = 16
        '
        'txtInfoResourceID
        '
        Me.txtInfoResourceID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfoResourceID.Location = New System.Drawing.Point(6, 13)
        Me.txtInfoResourceID.Name = "txtInfoResourceID"
        Me.txtInfoResourceID.ReadOnly = True
        Me.txtInfoResourceID.Size = New System.Drawing.Size(32, 20)
        Me.txtInfoResourceID.TabIndex = 15
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(145, 71)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(99, 13)
        Me.Label36.TabIndex = 28
        Me.Label36.Text = "Auto Contact Type:"
        '
        'tabDisplaySettings
        '
        Me.tabDisplaySettings.BackColor = System.Drawing.Color.DarkGoldenrod
        Me.tabDisplaySettings.Controls.Add(Me.GroupBox2)
        Me.tabDisplaySettings.Controls.Add(Me.GroupBox1)
        Me.tabDisplaySettings.Controls.Add(Me.pnlViewSummary)
        Me.tabDisplaySettings.Controls.Add(Me.pnlViewName)
        Me.tabDisplaySettings.Location = New System.Drawing.Point(4, 22)
        Me.tabDisplaySettings.Name = "tabDisplaySettings"
        Me.tabDisplaySettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDisplaySettings.Size = New System.Drawing.Size(290, 344)
        Me.tabDisplaySettings.TabIndex = 1
        Me.tabDisplaySettings.Text = "Display Settings"
        Me.tabDisplaySettings.ToolTipText = "Display Options for Resources"
        Me.tabDisplaySettings.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GroupBox2.Controls.Add(Me.rbnSummary)
        Me.GroupBox2.Controls.Add(Me.rbnGraph)
        Me.GroupBox2.Controls.Add(Me.rbnGraphSummaryNone)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(284, 80)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bar Graph / Summary Table:"
        '
        'rbnSummary
        '
        Me.rbnSummary.AutoSize = True
        Me.rbnSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnSummary.Location = New System.Drawing.Point(188, 34)
        Me.rbnSummary.Name = "rbnSummary"
        Me.rbnSummary.Size = New System.Drawing.Size(52, 17)
        Me.rbnSummary.TabIndex = 6
        Me.rbnSummary.TabStop = True
        Me.rbnSummary.Text = "Table"
        Me.rbnSummary.UseVisualStyleBackColor = True
        '
        'rbnGraph
        '
        Me.rbnGraph.AutoSize = True
        Me.rbnGraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnGraph.Location = New System.Drawing.Point(100, 34)
        Me.rbnGraph.Name = "rbnGraph"
        Me.rbnGraph.Size = New System.Drawing.Size(54, 17)
        Me.rbnGraph.TabIndex = 5
        Me.rbnGraph.TabStop = True
        Me.rbnGraph.Text = "Graph"
        Me.rbnGraph.UseVisualStyleBackColor = True
        '
        'rbnGraphSummaryNone
        '
        Me.rbnGraphSummaryNone.AutoSize = True
        Me.rbnGraphSummaryNone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnGraphSummaryNone.Location = New System.Drawing.Point(14, 34)
        Me.rbnGraphSummaryNone.Name = "rbnGraphSummaryNone"
        Me.rbnGraphSummaryNone.Size = New System.Drawing.Size(51, 17)
        Me.rbnGraphSummaryNone.TabIndex = 4
        Me.rbnGraphSummaryNone.TabStop = True
        Me.rbnGraphSummaryNone.Text = "None"
        Me.rbnGraphSummaryNone.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.GroupBox1.Controls.Add(Me.rbnByBand)
        Me.GroupBox1.Controls.Add(Me.rbnByProject)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 82)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(284, 74)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Total Summary Table By:"
        '
        'rbnByBand
        '
        Me.rbnByBand.AutoSize = True
        Me.rbnByBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnByBand.Location = New System.Drawing.Point(143, 30)
        Me.rbnByBand.Name = "rbnByBand"
        Me.rbnByBand.Size = New System.Drawing.Size(110, 17)
        Me.rbnByBand.TabIndex = 5
        Me.rbnByBand.TabStop = True
        Me.rbnByBand.Text = "By Selected Band"
        Me.rbnByBand.UseVisualStyleBackColor = True
        '
        'rbnByProject
        '
        Me.rbnByProject.AutoSize = True
        Me.rbnByProject.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnByProject.Location = New System.Drawing.Point(14, 30)
        Me.rbnByProject.Name = "rbnByProject"
        Me.rbnByProject.Size = New System.Drawing.Size(73, 17)
        Me.rbnByProject.TabIndex = 4
        Me.rbnByProject.TabStop = True
        Me.rbnByProject.Text = "By Project"
        Me.rbnByProject.UseVisualStyleBackColor = True
        '
        'pnlViewSummary
        '
        Me.pnlViewSummary.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.pnlViewSummary.Controls.Add(Me.chkSummaryActDaily)
        Me.pnlViewSummary.Controls.Add(Me.chkSummarySchCum)
        Me.pnlViewSummary.Controls.Add(Me.chkSummarySchDaily)
        Me.pnlViewSummary.Controls.Add(Me.txtDailyTotalWarningThreshold)
        Me.pnlViewSummary.Controls.Add(Me.chkSummaryActCum)
        Me.pnlViewSummary.Controls.Add(Me.Label7)
        Me.pnlViewSummary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlViewSummary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlViewSummary.Location = New System.Drawing.Point(3, 156)
        Me.pnlViewSummary.Name = "pnlViewSummary"
        Me.pnlViewSummary.Size = New System.Drawing.Size(284, 113)
        Me.pnlViewSummary.TabIndex = 13
        Me.pnlViewSummary.TabStop = False
        Me.pnlViewSummary.Text = "Display Summary Table Totals for:"
        '
        'chkSummaryActDaily
        '
        Me.chkSummaryActDaily.AutoSize = True
        Me.chkSummaryActDaily.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSummaryActDaily.Location = New System.Drawing.Point(143, 20)
        Me.chkSummaryActDaily.Name = "chkSummaryActDaily"
        Me.chkSummaryActDaily.Size = New System.Drawing.Size(82, 17)
        Me.chkSummaryActDaily.TabIndex = 2
        Me.chkSummaryActDaily.Text = "Actual Daily"
        Me.chkSummaryActDaily.UseVisualStyleBackColor = True
        '
        'chkSummarySchCum
        '
        Me.chkSummarySchCum.AutoSize = True
        Me.chkSummarySchCum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSummarySchCum.Location = New System.Drawing.Point(14, 47)
        Me.chkSummarySchCum.Name = "chkSummarySchCum"
        Me.chkSummarySchCum.Size = New System.Drawing.Size(100, 17)
        Me.chkSummarySchCum.TabIndex = 1
        Me.chkSummarySchCum.Text = "Sch Cumulative"
        Me.chkSummarySchCum.UseVisualStyleBackColor = True
        '
        'chkSummarySchDaily
        '
        Me.chkSummarySchDaily.AutoSize = True
        Me.chkSummarySchDaily.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSummarySchDaily.Location = New System.Drawing.Point(14, 20)
        Me.chkSummarySchDaily.Name = "chkSummarySchDaily"
        Me.chkSummarySchDaily.Size = New System.Drawing.Size(103, 17)
        Me.chkSummarySchDaily.TabIndex = 0
        Me.chkSummarySchDaily.Text = "Scheduled Daily"
        Me.chkSummarySchDaily.UseVisualStyleBackColor = True
        '
        'txtDailyTotalWarningThreshold
        '
        Me.txtDailyTotalWarningThreshold.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDailyTotalWarningThreshold.Location = New System.Drawing.Point(201, 72)
        Me.txtDailyTotalWarningThreshold.Name = "txtDailyTotalWarningThreshold"
        Me.txtDailyTotalWarningThreshold.Size = New System.Drawing.Size(69, 20)
        Me.txtDailyTotalWarningThreshold.TabIndex = 32
        '
        'chkSummaryActCum
        '
        Me.chkSummaryActCum.AutoSize = True
        Me.chkSummaryActCum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSummaryActCum.Location = New System.Drawing.Point(143, 47)
        Me.chkSummaryActCum.Name = "chkSummaryActCum"
        Me.chkSummaryActCum.Size = New System.Drawing.Size(111, 17)
        Me.chkSummaryActCum.TabIndex = 3
        Me.chkSummaryActCum.Text = "Actual Cumulative"
        Me.chkSummaryActCum.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(194, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Daily Warning Display Threshold (units):"
        '
        'pnlViewName
        '
        Me.pnlViewName.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.pnlViewName.Controls.Add(Me.chkShowNames)
        Me.pnlViewName.Controls.Add(Me.rbnViewUnder)
        Me.pnlViewName.Controls.Add(Me.rbnViewRight)
        Me.pnlViewName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlViewName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlViewName.Location = New System.Drawing.Point(3, 269)
        Me.pnlViewName.Name = "pnlViewName"
        Me.pnlViewName.Size = New System.Drawing.Size(284, 72)
        Me.pnlViewName.TabIndex = 12
        Me.pnlViewName.TabStop = False
        Me.pnlViewName.Text = "Display Assigned Resource Names:"
        '
        'chkShowNames
        '
        Me.chkShowNames.AutoSize = True
        Me.chkShowNames.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowNames.Location = New System.Drawing.Point(6, 32)
        Me.chkShowNames.Name = "chkShowNames"
        Me.chkShowNames.Size = New System.Drawing.Size(60, 17)
        Me.chkShowNames.TabIndex = 3
        Me.chkShowNames.Text = "Display"
        Me.chkShowNames.UseVisualStyleBackColor = True
        '
        'rbnViewUnder
        '
        Me.rbnViewUnder.AutoSize = True
        Me.rbnViewUnder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnViewUnder.Location = New System.Drawing.Point(73, 31)
        Me.rbnViewUnder.Name = "rbnViewUnder"
        Me.rbnViewUnder.Size = New System.Drawing.Size(91, 17)
        Me.rbnViewUnder.TabIndex = 2
        Me.rbnViewUnder.TabStop = True
        Me.rbnViewUnder.Text = "Under Activity"
        Me.rbnViewUnder.UseVisualStyleBackColor = True
        '
        'rbnViewRight
        '
        Me.rbnViewRight.AutoSize = True
        Me.rbnViewRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnViewRight.Location = New System.Drawing.Point(170, 31)
        Me.rbnViewRight.Name = "rbnViewRight"
        Me.rbnViewRight.Size = New System.Drawing.Size(99, 17)
        Me.rbnViewRight.TabIndex = 1
        Me.rbnViewRight.TabStop = True
        Me.rbnViewRight.Text = "Right of Activity"
        Me.rbnViewRight.UseVisualStyleBackColor = True
        '
        'mnuEdit
        '
        Me.mnuEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPushPin, Me.mnuFile, Me.mnuExpandAll, Me.mnuCollapseAll, Me.mnuDisplay, Me.mnuDisplayFont})
        Me.mnuEdit.Location = New System.Drawing.Point(0, 0)
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(298, 24)
        Me.mnuEdit.TabIndex = 6
        Me.mnuEdit.Text = "MenuStrip1"
        '
        'mnuPushPin
        '
        Me.mnuPushPin.Image = My.Resources.Resources.PushpinHS1
        Me.mnuPushPin.Name = "mnuPushPin"
        Me.mnuPushPin.Size = New System.Drawing.Size(28, 20)
        Me.mnuPushPin.ToolTipText = "Lock the Window on the Top of Chart"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.ToolStripSeparator5, Me.mnuSaveAs, Me.mnuSaveAsDefault, Me.ToolStripSeparator1, Me.mnuFileExport, Me.ToolStripSeparator2, Me.mnuFileClose})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        Me.mnuFile.ToolTipText = "Open a Saved Resource File, Save a Resource File, Export Resources, Close Window"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Image = My.Resources.Resources.OpenSelectedItemHS
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(153, 22)
        Me.mnuFileOpen.Text = "Open"
        Me.mnuFileOpen.ToolTipText = "Open and Load a Resource File"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(150, 6)
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(153, 22)
        Me.mnuSaveAs.Text = "&Save as ..."
        Me.mnuSaveAs.ToolTipText = "Save the Currently Defined Resources to a File"
        '
        'mnuSaveAsDefault
        '
        Me.mnuSaveAsDefault.Name = "mnuSaveAsDefault"
        Me.mnuSaveAsDefault.Size = New System.Drawing.Size(153, 22)
        Me.mnuSaveAsDefault.Text = "Save as &Default"
        Me.mnuSaveAsDefault.ToolTipText = "Save the Currently Defined Resources as the Default Resources to be used when cr" & _
            "eating a new project"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(150, 6)
        '
        'mnuFileExport
        '
        Me.mnuFileExport.Name = "mnuFileExport"
        Me.mnuFileExport.Size = New System.Drawing.Size(153, 22)
        Me.mnuFileExport.Text = "Export"
        Me.mnuFileExport.ToolTipText = "Export the Resources as a CSV File"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(150, 6)
        '
        'mnuFileClose
        '
        Me.mnuFileClose.Name = "mnuFileClose"
        Me.mnuFileClose.Size = New System.Drawing.Size(153, 22)
        Me.mnuFileClose.Text = "Close"
        '
        'mnuExpandAll
        '
        Me.mnuExpandAll.Name = "mnuExpandAll"
        Me.mnuExpandAll.Size = New System.Drawing.Size(27, 20)
        Me.mnuExpandAll.Text = "+"
        Me.mnuExpandAll.ToolTipText = "Expand All Categories"
        '
        'mnuCollapseAll
        '
        Me.mnuCollapseAll.Name = "mnuCollapseAll"
        Me.mnuCollapseAll.Size = New System.Drawing.Size(29, 20)
        Me.mnuCollapseAll.Text = "--"
        Me.mnuCollapseAll.ToolTipText = "Collapse All Sub Categories"
        '
        'mnuDisplay
        '
        Me.mnuDisplay.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDisplayNames, Me.mnuDisplayGraph, Me.mnuDisplaySummary})
        Me.mnuDisplay.Image = My.Resources.Resources.Resource
        Me.mnuDisplay.Name = "mnuDisplay"
        Me.mnuDisplay.Size = New System.Drawing.Size(73, 20)
        Me.mnuDisplay.Text = "Display"
        Me.mnuDisplay.ToolTipText = "Display Resourcs"
        '
        'mnuDisplayNames
        '
        Me.mnuDisplayNames.Image = My.Resources.Resources.ResourceDisplay
        Me.mnuDisplayNames.Name = "mnuDisplayNames"
        Me.mnuDisplayNames.Size = New System.Drawing.Size(125, 22)
        Me.mnuDisplayNames.Text = "Names"
        Me.mnuDisplayNames.ToolTipText = "Display Resource Names on the Assigned Activities"
        '
        'mnuDisplayGraph
        '
        Me.mnuDisplayGraph.Image = My.Resources.Resources.ResourceGraph
        Me.mnuDisplayGraph.Name = "mnuDisplayGraph"
        Me.mnuDisplayGraph.Size = New System.Drawing.Size(125, 22)
        Me.mnuDisplayGraph.Text = "Graph"
        Me.mnuDisplayGraph.ToolTipText = "Display the Resource Graph"
        '
        'mnuDisplaySummary
        '
        Me.mnuDisplaySummary.Image = My.Resources.Resources.ResourceSummary
        Me.mnuDisplaySummary.Name = "mnuDisplaySummary"
        Me.mnuDisplaySummary.Size = New System.Drawing.Size(125, 22)
        Me.mnuDisplaySummary.Text = "Summary"
        '
        'mnuDisplayFont
        '
        Me.mnuDisplayFont.Image = My.Resources.Resources.FontHS
        Me.mnuDisplayFont.Name = "mnuDisplayFont"
        Me.mnuDisplayFont.Size = New System.Drawing.Size(59, 20)
        Me.mnuDisplayFont.Text = "Font"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(183, 50)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(85, 20)
        Me.TextBox2.TabIndex = 48
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(115, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 13)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "Qty Units:"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(118, 50)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(63, 20)
        Me.TextBox3.TabIndex = 46
        '
        'TextBox4
        '
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(12, 122)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(81, 20)
        Me.TextBox4.TabIndex = 43
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(9, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 13)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "Overtime Rate:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 183)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(194, 13)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Daily Warning Display Threshold (units):"
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(200, 180)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(69, 20)
        Me.TextBox5.TabIndex = 32
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Enabled = False
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"per Span Work Hour", "per Span Work  Day", "per Span Work Week", "per Span Hour", "per Span Day", "per Span 7d Week", "per Span 30d Month", "per Assignment", "per Band Work Hour", "per Band Work Day", "per Band 5d Work Week", "per Band 6d Work Week", "per Band 7d Work Week", "per Band 30d Work Month"})
        Me.ComboBox2.Location = New System.Drawing.Point(102, 121)
        Me.ComboBox2.MaxDropDownItems = 10
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(166, 21)
        Me.ComboBox2.TabIndex = 41
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(99, 107)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 13)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "Overtime Interval"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(1, 121)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "$"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"Minutes", "Hours", "Days", "Weeks", "Months"})
        Me.ComboBox3.Location = New System.Drawing.Point(151, 157)
        Me.ComboBox3.MaxDropDownItems = 10
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(116, 21)
        Me.ComboBox3.TabIndex = 40
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(12, 157)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(109, 20)
        Me.TextBox6.TabIndex = 39
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(9, 143)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(102, 13)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Work Amount / Day"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Blue
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(241, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(30, 20)
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 2
        Me.NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.Location = New System.Drawing.Point(7, 50)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(108, 20)
        Me.NumericUpDown1.TabIndex = 20
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown1.ThousandsSeparator = True
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(12, 86)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(81, 20)
        Me.TextBox7.TabIndex = 25
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(9, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "Cost Rate:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 36)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 13)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "Qty to Assign:"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"per Span Work Hour", "per Span Work  Day", "per Span Work Week", "per Span Hour", "per Span Day", "per Span 7d Week", "per Span 30d Month", "per Assignment", "per Band Work Hour", "per Band Work Day", "per Band 5d Work Week", "per Band 6d Work Week", "per Band 7d Work Week", "per Band 30d Work Month"})
        Me.ComboBox4.Location = New System.Drawing.Point(102, 85)
        Me.ComboBox4.MaxDropDownItems = 10
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(166, 21)
        Me.ComboBox4.TabIndex = 23
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(99, 71)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 13)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "Cost Interval"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(148, 143)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 13)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "Work Units"
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(41, 13)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(197, 20)
        Me.TextBox8.TabIndex = 16
        '
        'TextBox9
        '
        Me.TextBox9.Enabled = False
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(6, 13)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(32, 20)
        Me.TextBox9.TabIndex = 15
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(1, 83)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(13, 13)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "$"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(182, 36)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 13)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "Account:"
        '
        'frmResourcesEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LemonChiffon
        Me.ClientSize = New System.Drawing.Size(298, 583)
        Me.Controls.Add(Me.tvwResources)
        Me.Controls.Add(Me.tabResources)
        Me.Controls.Add(Me.mnuEdit)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmResourcesEdit"
        Me.Text = "Resources"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.cmuTreeView.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabResources.ResumeLayout(False)
        Me.tabAssignmentSettings.ResumeLayout(False)
        Me.pnlEditResource.ResumeLayout(False)
        Me.pnlEditResource.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.pbxResourceColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.nudDurationAssignQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.tabResourceSettings.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tabDisplaySettings.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlViewSummary.ResumeLayout(False)
        Me.pnlViewSummary.PerformLayout()
        Me.pnlViewName.ResumeLayout(False)
        Me.pnlViewName.PerformLayout()
        Me.mnuEdit.ResumeLayout(False)
        Me.mnuEdit.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
