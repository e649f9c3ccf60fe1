<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTableAccounting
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTableAccounting))
        Me.btnGotoActivity = New System.Windows.Forms.Button
        Me.dgvTasks = New System.Windows.Forms.DataGridView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkIncludeLinkInfo = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.dgvSuccessors = New System.Windows.Forms.DataGridView
        Me.btnSaveCSV = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgvPredecessors = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnTopmost = New System.Windows.Forms.Button
        Me.btnGotoBand = New System.Windows.Forms.Button
        Me.btnSaveSchema = New System.Windows.Forms.Button
        Me.btnSaveXML = New System.Windows.Forms.Button
        Me.SaveCSVFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.SaveXMLFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabActivities = New System.Windows.Forms.TabPage
        Me.tabBands = New System.Windows.Forms.TabPage
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.tvwBands = New System.Windows.Forms.TreeView
        Me.cmuTvwBands = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmuTvwBandsExpandAll = New System.Windows.Forms.ToolStripMenuItem
        Me.tvwBandsCollapseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.dgvBands = New System.Windows.Forms.DataGridView
        Me.DsCostAccounting = New Dalrelia.dsCostAccounting
        Me.DsCostAccountingBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BandID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandStart = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandStartDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandFinish = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandFinishDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandSpanDays = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandWorkDays = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandPercentComplete = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandPlannedValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandEarnedValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandActualCost = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandAccrualDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandAccrualDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandAccrualMethod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandAccrualMethodName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandAccountingMethod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandAccountingMethodName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandWbsID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandWbsName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandLevel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandRowID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandTasks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandSubBands = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandNotes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandParentID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProjectID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandGUID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandPropertyGUID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandWbsGUID = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvSuccessors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPredecessors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabActivities.SuspendLayout()
        Me.tabBands.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.cmuTvwBands.SuspendLayout()
        CType(Me.dgvBands, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCostAccounting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCostAccountingBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnGotoActivity
        '
        Me.btnGotoActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGotoActivity.Location = New System.Drawing.Point(829, 3)
        Me.btnGotoActivity.Name = "btnGotoActivity"
        Me.btnGotoActivity.Size = New System.Drawing.Size(71, 36)
        Me.btnGotoActivity.TabIndex = 4
        Me.btnGotoActivity.Text = "GoTo Activity"
        Me.btnGotoActivity.UseVisualStyleBackColor = True
        '
        'dgvTasks
        '
        Me.dgvTasks.AllowUserToAddRows = False
        Me.dgvTasks.AllowUserToDeleteRows = False
        Me.dgvTasks.AllowUserToOrderColumns = True
        Me.dgvTasks.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
        Me.dgvTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTasks.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvTasks.Location = New System.Drawing.Point(3, 16)
        Me.dgvTasks.Name = "dgvTasks"
        Me.dgvTasks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvTasks.Size = New System.Drawing.Size(969, 397)
        Me.dgvTasks.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvTasks)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(975, 416)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Activity List"
        '
        'chkIncludeLinkInfo
        '
        Me.chkIncludeLinkInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkIncludeLinkInfo.AutoSize = True
        Me.chkIncludeLinkInfo.Location = New System.Drawing.Point(552, 14)
        Me.chkIncludeLinkInfo.Name = "chkIncludeLinkInfo"
        Me.chkIncludeLinkInfo.Size = New System.Drawing.Size(196, 17)
        Me.chkIncludeLinkInfo.TabIndex = 3
        Me.chkIncludeLinkInfo.Text = "Include Link Information (Type+Lag)"
        Me.chkIncludeLinkInfo.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgvSuccessors)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox3.Location = New System.Drawing.Point(3, 503)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(975, 82)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Successors"
        '
        'dgvSuccessors
        '
        Me.dgvSuccessors.AllowUserToOrderColumns = True
        Me.dgvSuccessors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSuccessors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSuccessors.Location = New System.Drawing.Point(3, 16)
        Me.dgvSuccessors.Name = "dgvSuccessors"
        Me.dgvSuccessors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSuccessors.Size = New System.Drawing.Size(969, 63)
        Me.dgvSuccessors.TabIndex = 0
        '
        'btnSaveCSV
        '
        Me.btnSaveCSV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveCSV.Location = New System.Drawing.Point(445, 3)
        Me.btnSaveCSV.Name = "btnSaveCSV"
        Me.btnSaveCSV.Size = New System.Drawing.Size(71, 36)
        Me.btnSaveCSV.TabIndex = 2
        Me.btnSaveCSV.Text = "Save as Text"
        Me.btnSaveCSV.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(906, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(71, 36)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvPredecessors
        '
        Me.dgvPredecessors.AllowUserToOrderColumns = True
        Me.dgvPredecessors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPredecessors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPredecessors.Location = New System.Drawing.Point(3, 16)
        Me.dgvPredecessors.Name = "dgvPredecessors"
        Me.dgvPredecessors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPredecessors.Size = New System.Drawing.Size(969, 65)
        Me.dgvPredecessors.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvPredecessors)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(3, 419)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(975, 84)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Predecessors"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnTopmost)
        Me.Panel1.Controls.Add(Me.btnGotoBand)
        Me.Panel1.Controls.Add(Me.btnSaveSchema)
        Me.Panel1.Controls.Add(Me.btnGotoActivity)
        Me.Panel1.Controls.Add(Me.chkIncludeLinkInfo)
        Me.Panel1.Controls.Add(Me.btnSaveCSV)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSaveXML)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 614)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(989, 43)
        Me.Panel1.TabIndex = 6
        '
        'btnTopmost
        '
        Me.btnTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopmost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnTopmost.Image = My.Resources.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(8, 7)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 29)
        Me.btnTopmost.TabIndex = 23
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'btnGotoBand
        '
        Me.btnGotoBand.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGotoBand.Location = New System.Drawing.Point(754, 3)
        Me.btnGotoBand.Name = "btnGotoBand"
        Me.btnGotoBand.Size = New System.Drawing.Size(71, 36)
        Me.btnGotoBand.TabIndex = 7
        Me.btnGotoBand.Text = "GoTo Band"
        Me.btnGotoBand.UseVisualStyleBackColor = True
        '
        'btnSaveSchema
        '
        Me.btnSaveSchema.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveSchema.Location = New System.Drawing.Point(291, 3)
        Me.btnSaveSchema.Name = "btnSaveSchema"
        Me.btnSaveSchema.Size = New System.Drawing.Size(71, 36)
        Me.btnSaveSchema.TabIndex = 6
        Me.btnSaveSchema.Text = "Save XML Schema"
        Me.btnSaveSchema.UseVisualStyleBackColor = True
        '
        'btnSaveXML
        '
        Me.btnSaveXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveXML.Location = New System.Drawing.Point(368, 3)
        Me.btnSaveXML.Name = "btnSaveXML"
        Me.btnSaveXML.Size = New System.Drawing.Size(71, 36)
        Me.btnSaveXML.TabIndex = 0
        Me.btnSaveXML.Text = "Save as XML"
        Me.btnSaveXML.UseVisualStyleBackColor = True
        '
        'SaveCSVFileDialog
        '
        '
        'SaveXMLFileDialog
        '
        Me.SaveXMLFileDialog.DefaultExt = "xml"
        Me.SaveXMLFileDialog.FileName = "DalreliaTasks.xml"
        Me.SaveXMLFileDialog.Filter = "Dalrelia XML Files (*.xml)|*.xml|All Files (*.*)|*.*"
        Me.SaveXMLFileDialog.InitialDirectory = "Dalrelia"
        Me.SaveXMLFileDialog.Title = "Save Dalrelia XML File"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabActivities)
        Me.TabControl1.Controls.Add(Me.tabBands)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(989, 614)
        Me.TabControl1.TabIndex = 10
        '
        'tabActivities
        '
        Me.tabActivities.Controls.Add(Me.GroupBox2)
        Me.tabActivities.Controls.Add(Me.GroupBox1)
        Me.tabActivities.Controls.Add(Me.GroupBox3)
        Me.tabActivities.Location = New System.Drawing.Point(4, 22)
        Me.tabActivities.Name = "tabActivities"
        Me.tabActivities.Padding = New System.Windows.Forms.Padding(3)
        Me.tabActivities.Size = New System.Drawing.Size(981, 588)
        Me.tabActivities.TabIndex = 0
        Me.tabActivities.Text = "Activities"
        Me.tabActivities.UseVisualStyleBackColor = True
        '
        'tabBands
        '
        Me.tabBands.Controls.Add(Me.SplitContainer1)
        Me.tabBands.Location = New System.Drawing.Point(4, 22)
        Me.tabBands.Name = "tabBands"
        Me.tabBands.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBands.Size = New System.Drawing.Size(981, 588)
        Me.tabBands.TabIndex = 1
        Me.tabBands.Text = "Bands"
        Me.tabBands.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvwBands)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvBands)
        Me.SplitContainer1.Size = New System.Drawing.Size(975, 582)
        Me.SplitContainer1.SplitterDistance = 209
        Me.SplitContainer1.TabIndex = 2
        '
        'tvwBands
        '
        Me.tvwBands.ContextMenuStrip = Me.cmuTvwBands
        Me.tvwBands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwBands.Location = New System.Drawing.Point(0, 0)
        Me.tvwBands.Name = "tvwBands"
        Me.tvwBands.Size = New System.Drawing.Size(209, 582)
        Me.tvwBands.TabIndex = 0
        '
        'cmuTvwBands
        '
        Me.cmuTvwBands.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmuTvwBandsExpandAll, Me.tvwBandsCollapseAll})
        Me.cmuTvwBands.Name = "cmuTvwBands"
        Me.cmuTvwBands.Size = New System.Drawing.Size(137, 48)
        '
        'cmuTvwBandsExpandAll
        '
        Me.cmuTvwBandsExpandAll.Name = "cmuTvwBandsExpandAll"
        Me.cmuTvwBandsExpandAll.Size = New System.Drawing.Size(136, 22)
        Me.cmuTvwBandsExpandAll.Text = "Expand All"
        '
        'tvwBandsCollapseAll
        '
        Me.tvwBandsCollapseAll.Name = "tvwBandsCollapseAll"
        Me.tvwBandsCollapseAll.Size = New System.Drawing.Size(136, 22)
        Me.tvwBandsCollapseAll.Text = "Collapse All"
        '
        'dgvBands
        '
        Me.dgvBands.AllowUserToOrderColumns = True
        Me.dgvBands.AutoGenerateColumns = False
        Me.dgvBands.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.dgvBands.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBands.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BandID, Me.BandName, Me.BandStart, Me.BandStartDayOfProject, Me.BandFinish, Me.BandFinishDayOfProject, Me.BandSpanDays, Me.BandWorkDays, Me.BandPercentComplete, Me.BandPlannedValue, Me.BandEarnedValue, Me.BandActualCost, Me.BandAccrualDate, Me.BandAccrualDayOfProject, Me.BandAccrualMethod, Me.BandAccrualMethodName, Me.BandAccountingMethod, Me.BandAccountingMethodName, Me.BandWbsID, Me.BandWbsName, Me.BandLevel, Me.BandRowID, Me.BandTasks, Me.BandSubBands, Me.BandNotes, Me.BandParentID, Me.ProjectID, Me.BandGUID, Me.BandPropertyGUID, Me.BandWbsGUID})
        Me.dgvBands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBands.Location = New System.Drawing.Point(0, 0)
        Me.dgvBands.Name = "dgvBands"
        Me.dgvBands.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvBands.Size = New System.Drawing.Size(762, 582)
        Me.dgvBands.TabIndex = 1
        '
        'DsCostAccounting
        '
        Me.DsCostAccounting.DataSetName = "dsCostAccounting"
        Me.DsCostAccounting.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DsCostAccountingBindingSource
        '
        Me.DsCostAccountingBindingSource.DataSource = Me.DsCostAccounting
        Me.DsCostAccountingBindingSource.Position = 0
        '
        'BandID
        '
        Me.BandID.DataPropertyName = "BandID"
        Me.BandID.HeaderText = "Band#"
        Me.BandID.Name = "BandID"
        Me.BandID.ReadOnly = True
        Me.BandID.Width = 64
        '
        'BandName
        '
        Me.BandName.DataPropertyName = "BandName"
        Me.BandName.HeaderText = "Band Name"
        Me.BandName.Name = "BandName"
        Me.BandName.ReadOnly = True
        Me.BandName.Width = 81
        '
        'BandStart
        '
        Me.BandStart.DataPropertyName = "BandStart"
        Me.BandStart.HeaderText = "Start"
        Me.BandStart.Name = "BandStart"
        Me.BandStart.ReadOnly = True
        Me.BandStart.Width = 54
        '
        'BandStartDayOfProject
        '
        Me.BandStartDayOfProject.DataPropertyName = "BandStartDayOfProject"
        Me.BandStartDayOfProject.HeaderText = "Start"
        Me.BandStartDayOfProject.Name = "BandStartDayOfProject"
        Me.BandStartDayOfProject.ReadOnly = True
        Me.BandStartDayOfProject.Width = 54
        '
        'BandFinish
        '
        Me.BandFinish.DataPropertyName = "BandFinish"
        Me.BandFinish.HeaderText = "Finish"
        Me.BandFinish.Name = "BandFinish"
        Me.BandFinish.ReadOnly = True
        Me.BandFinish.Width = 59
        '
        'BandFinishDayOfProject
        '
        Me.BandFinishDayOfProject.DataPropertyName = "BandFinishDayOfProject"
        Me.BandFinishDayOfProject.HeaderText = "Finish"
        Me.BandFinishDayOfProject.Name = "BandFinishDayOfProject"
        Me.BandFinishDayOfProject.ReadOnly = True
        Me.BandFinishDayOfProject.Width = 59
        '
        'BandSpanDays
        '
        Me.BandSpanDays.DataPropertyName = "BandSpanDays"
        Me.BandSpanDays.HeaderText = "Span Days"
        Me.BandSpanDays.Name = "BandSpanDays"
        Me.BandSpanDays.ReadOnly = True
        Me.BandSpanDays.Width = 78
        '
        'BandWorkDays
        '
        Me.BandWorkDays.DataPropertyName = "BandWorkDays"
        Me.BandWorkDays.HeaderText = "Work Days"
        Me.BandWorkDays.Name = "BandWorkDays"
        Me.BandWorkDays.ReadOnly = True
        Me.BandWorkDays.Width = 79
        '
        'BandPercentComplete
        '
        Me.BandPercentComplete.DataPropertyName = "BandPercentComplete"
        Me.BandPercentComplete.HeaderText = "% Complete"
        Me.BandPercentComplete.Name = "BandPercentComplete"
        Me.BandPercentComplete.ReadOnly = True
        Me.BandPercentComplete.Width = 80
        '
        'BandPlannedValue
        '
        Me.BandPlannedValue.DataPropertyName = "BandPlannedValue"
        Me.BandPlannedValue.HeaderText = "Planned Value"
        Me.BandPlannedValue.Name = "BandPlannedValue"
        Me.BandPlannedValue.ReadOnly = True
        Me.BandPlannedValue.Width = 93
        '
        'BandEarnedValue
        '
        Me.BandEarnedValue.DataPropertyName = "BandEarnedValue"
        Me.BandEarnedValue.HeaderText = "Earned Value"
        Me.BandEarnedValue.Name = "BandEarnedValue"
        Me.BandEarnedValue.ReadOnly = True
        Me.BandEarnedValue.Width = 88
        '
        'BandActualCost
        '
        Me.BandActualCost.DataPropertyName = "BandActualCost"
        Me.BandActualCost.HeaderText = "Actual Cost"
        Me.BandActualCost.Name = "BandActualCost"
        Me.BandActualCost.ReadOnly = True
        Me.BandActualCost.Width = 79
        '
        'BandAccrualDate
        '
        Me.BandAccrualDate.DataPropertyName = "BandAccrualDate"
        Me.BandAccrualDate.HeaderText = "Accrual Date"
        Me.BandAccrualDate.Name = "BandAccrualDate"
        Me.BandAccrualDate.ReadOnly = True
        Me.BandAccrualDate.Width = 87
        '
        'BandAccrualDayOfProject
        '
        Me.BandAccrualDayOfProject.DataPropertyName = "BandAccrualDayOfProject"
        Me.BandAccrualDayOfProject.HeaderText = "Accrual Day"
        Me.BandAccrualDayOfProject.Name = "BandAccrualDayOfProject"
        Me.BandAccrualDayOfProject.ReadOnly = True
        Me.BandAccrualDayOfProject.Width = 83
        '
        'BandAccrualMethod
        '
        Me.BandAccrualMethod.DataPropertyName = "BandAccrualMethod"
        Me.BandAccrualMethod.HeaderText = "Accrual Method"
        Me.BandAccrualMethod.Name = "BandAccrualMethod"
        Me.BandAccrualMethod.ReadOnly = True
        Me.BandAccrualMethod.Width = 98
        '
        'BandAccrualMethodName
        '
        Me.BandAccrualMethodName.DataPropertyName = "BandAccrualMethodName"
        Me.BandAccrualMethodName.HeaderText = "Accrual Name"
        Me.BandAccrualMethodName.Name = "BandAccrualMethodName"
        Me.BandAccrualMethodName.ReadOnly = True
        Me.BandAccrualMethodName.Width = 91
        '
        'BandAccountingMethod
        '
        Me.BandAccountingMethod.DataPropertyName = "BandAccountingMethod"
        Me.BandAccountingMethod.HeaderText = "Accounting Method"
        Me.BandAccountingMethod.Name = "BandAccountingMethod"
        Me.BandAccountingMethod.ReadOnly = True
        Me.BandAccountingMethod.Width = 115
        '
        'BandAccountingMethodName
        '
        Me.BandAccountingMethodName.DataPropertyName = "BandAccountingMethodName"
        Me.BandAccountingMethodName.HeaderText = "Accounting Name"
        Me.BandAccountingMethodName.Name = "BandAccountingMethodName"
        Me.BandAccountingMethodName.ReadOnly = True
        Me.BandAccountingMethodName.Width = 107
        '
        'BandWbsID
        '
        Me.BandWbsID.DataPropertyName = "BandWbsID"
        Me.BandWbsID.HeaderText = "WBS ID"
        Me.BandWbsID.Name = "BandWbsID"
        Me.BandWbsID.ReadOnly = True
        Me.BandWbsID.Width = 66
        '
        'BandWbsName
        '
        Me.BandWbsName.DataPropertyName = "BandWbsName"
        Me.BandWbsName.HeaderText = "WBS Name"
        Me.BandWbsName.Name = "BandWbsName"
        Me.BandWbsName.ReadOnly = True
        Me.BandWbsName.Width = 81
        '
        'BandLevel
        '
        Me.BandLevel.DataPropertyName = "BandLevel"
        Me.BandLevel.HeaderText = "Level"
        Me.BandLevel.Name = "BandLevel"
        Me.BandLevel.ReadOnly = True
        Me.BandLevel.Width = 58
        '
        'BandRowID
        '
        Me.BandRowID.DataPropertyName = "BandRowID"
        Me.BandRowID.HeaderText = "Row#"
        Me.BandRowID.Name = "BandRowID"
        Me.BandRowID.ReadOnly = True
        Me.BandRowID.Width = 61
        '
        'BandTasks
        '
        Me.BandTasks.DataPropertyName = "BandTasks"
        Me.BandTasks.HeaderText = "#Tasks"
        Me.BandTasks.Name = "BandTasks"
        Me.BandTasks.ReadOnly = True
        Me.BandTasks.Width = 68
        '
        'BandSubBands
        '
        Me.BandSubBands.DataPropertyName = "BandSubBands"
        Me.BandSubBands.HeaderText = "#SubBands"
        Me.BandSubBands.Name = "BandSubBands"
        Me.BandSubBands.ReadOnly = True
        Me.BandSubBands.Width = 88
        '
        'BandNotes
        '
        Me.BandNotes.DataPropertyName = "BandNotes"
        Me.BandNotes.HeaderText = "#Notes"
        Me.BandNotes.Name = "BandNotes"
        Me.BandNotes.ReadOnly = True
        Me.BandNotes.Width = 67
        '
        'BandParentID
        '
        Me.BandParentID.DataPropertyName = "BandParentID"
        Me.BandParentID.HeaderText = "Parent#"
        Me.BandParentID.Name = "BandParentID"
        Me.BandParentID.ReadOnly = True
        Me.BandParentID.Width = 70
        '
        'ProjectID
        '
        Me.ProjectID.DataPropertyName = "ProjectID"
        Me.ProjectID.HeaderText = "Project#"
        Me.ProjectID.Name = "ProjectID"
        Me.ProjectID.ReadOnly = True
        Me.ProjectID.Width = 72
        '
        'BandGUID
        '
        Me.BandGUID.DataPropertyName = "BandGUID"
        Me.BandGUID.HeaderText = "Band GUID"
        Me.BandGUID.Name = "BandGUID"
        Me.BandGUID.ReadOnly = True
        Me.BandGUID.Width = 80
        '
        'BandPropertyGUID
        '
        Me.BandPropertyGUID.DataPropertyName = "BandPropertyGUID"
        Me.BandPropertyGUID.HeaderText = "Property GUID"
        Me.BandPropertyGUID.Name = "BandPropertyGUID"
        Me.BandPropertyGUID.ReadOnly = True
        Me.BandPropertyGUID.Width = 93
        '
        'BandWbsGUID
        '
        Me.BandWbsGUID.DataPropertyName = "BandWbsGUID"
        Me.BandWbsGUID.HeaderText = "WBS GUID"
        Me.BandWbsGUID.Name = "BandWbsGUID"
        Me.BandWbsGUID.ReadOnly = True
        Me.BandWbsGUID.Width = 80
        '
        'frmTableAccounting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(989, 657)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTableAccounting"
        Me.Text = "Activity Cost Accounting"
        CType(Me.dgvTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgvSuccessors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPredecessors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabActivities.ResumeLayout(False)
        Me.tabBands.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.cmuTvwBands.ResumeLayout(False)
        CType(Me.dgvBands, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCostAccounting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCostAccountingBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGotoActivity As System.Windows.Forms.Button
    Friend WithEvents dgvTasks As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIncludeLinkInfo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvSuccessors As System.Windows.Forms.DataGridView
    Friend WithEvents btnSaveCSV As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvPredecessors As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSaveXML As System.Windows.Forms.Button
    Friend WithEvents SaveCSVFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveXMLFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnSaveSchema As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabActivities As System.Windows.Forms.TabPage
    Friend WithEvents tabBands As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvBands As System.Windows.Forms.DataGridView
    Friend WithEvents tvwBands As System.Windows.Forms.TreeView
    Friend WithEvents btnGotoBand As System.Windows.Forms.Button
    Friend WithEvents cmuTvwBands As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmuTvwBandsExpandAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tvwBandsCollapseAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnTopmost As System.Windows.Forms.Button
    Friend WithEvents BandID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandStart As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandStartDayOfProject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandFinish As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandFinishDayOfProject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandSpanDays As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandWorkDays As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandPercentComplete As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandPlannedValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandEarnedValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandActualCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandAccrualDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandAccrualDayOfProject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandAccrualMethod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandAccrualMethodName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandAccountingMethod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandAccountingMethodName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandWbsID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandWbsName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandLevel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandRowID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandTasks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandSubBands As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandParentID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProjectID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandGUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandPropertyGUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BandWbsGUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DsCostAccountingBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DsCostAccounting As Dalrelia.dsCostAccounting
End Class
