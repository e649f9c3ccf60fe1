Partial Class frmTableAccountingBands
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTableAccountingBands))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.tvwBands = New System.Windows.Forms.TreeView
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.dgvBands = New System.Windows.Forms.DataGridView
        Me.BandsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsCostAccounting = New Dalrelia.dsCostAccounting
        Me.dgvTasks = New System.Windows.Forms.DataGridView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnTopmost = New System.Windows.Forms.Button
        Me.btnGotoBand = New System.Windows.Forms.Button
        Me.btnSaveSchema = New System.Windows.Forms.Button
        Me.btnGotoActivity = New System.Windows.Forms.Button
        Me.chkIncludeLinkInfo = New System.Windows.Forms.CheckBox
        Me.btnSaveCSV = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSaveXML = New System.Windows.Forms.Button
        Me.cmuTvwBands = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmuTvwBandsExpandAll = New System.Windows.Forms.ToolStripMenuItem
        Me.tvwBandsCollapseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveCSVFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.SaveXMLFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.AccountingMethodBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AccrualMethodTasksBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AccrualMethodBandsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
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
        Me.BandAccrualMethod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandAccrualMethodName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandAccrualDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandAccrualDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BandGUID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaskID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaskName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Start = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StartDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Finish = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FinishDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlannedValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EarnedValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ActualCost = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AccrualMethod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AccrualDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AccrualDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Duration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DurationComplete = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DurationRemaining = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DurationType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalSlack = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalFloat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ActivityID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Modified = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Milestone = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PredTasks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuccTasks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UpdatedStart = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UpdatedStartDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UpdatedFinish = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UpdatedFinishDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EarlyStart = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EarlyStartDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EarlyFinish = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EarlyFinishDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LateStart = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LateStartDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LateFinish = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LateFinishDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ActualStart = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ActualStartDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ActualFinish = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ActualFinishDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ConstrainDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ConstrainDayOfProject = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Code1Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Code1Value = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Code2Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Code2Value = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Code3Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Code3Value = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Code4Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Code4Value = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Code5Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Code5Value = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Code6Name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Code6Value = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Calendar = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RowID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Notes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProjectID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.dgvBands, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BandsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsCostAccounting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.cmuTvwBands.SuspendLayout()
        CType(Me.AccountingMethodBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccrualMethodTasksBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccrualMethodBandsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvwBands)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1081, 678)
        Me.SplitContainer1.SplitterDistance = 145
        Me.SplitContainer1.TabIndex = 0
        '
        'tvwBands
        '
        Me.tvwBands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwBands.Location = New System.Drawing.Point(0, 0)
        Me.tvwBands.Name = "tvwBands"
        Me.tvwBands.Size = New System.Drawing.Size(145, 678)
        Me.tvwBands.TabIndex = 1
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgvBands)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.dgvTasks)
        Me.SplitContainer2.Size = New System.Drawing.Size(932, 678)
        Me.SplitContainer2.SplitterDistance = 419
        Me.SplitContainer2.TabIndex = 1
        '
        'dgvBands
        '
        Me.dgvBands.AutoGenerateColumns = False
        Me.dgvBands.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBands.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BandID, Me.BandName, Me.BandStart, Me.BandStartDayOfProject, Me.BandFinish, Me.BandFinishDayOfProject, Me.BandSpanDays, Me.BandWorkDays, Me.BandPercentComplete, Me.BandPlannedValue, Me.BandEarnedValue, Me.BandActualCost, Me.BandAccrualMethod, Me.BandAccrualMethodName, Me.BandAccrualDate, Me.BandAccrualDayOfProject, Me.BandAccountingMethod, Me.BandAccountingMethodName, Me.BandWbsID, Me.BandWbsName, Me.BandLevel, Me.BandRowID, Me.BandTasks, Me.BandSubBands, Me.BandNotes, Me.BandParentID, Me.DataGridViewTextBoxColumn1, Me.BandGUID})
        Me.dgvBands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBands.Location = New System.Drawing.Point(0, 0)
        Me.dgvBands.Name = "dgvBands"
        Me.dgvBands.Size = New System.Drawing.Size(932, 419)
        Me.dgvBands.TabIndex = 0
        '
        'BandsBindingSource
        '
        Me.BandsBindingSource.DataMember = "Bands"
        Me.BandsBindingSource.DataSource = Me.DsCostAccounting
        '
        'DsCostAccounting
        '
        Me.DsCostAccounting.DataSetName = "dsCostAccounting"
        Me.DsCostAccounting.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'dgvTasks
        '
        Me.dgvTasks.AutoGenerateColumns = False
        Me.dgvTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTasks.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TaskID, Me.TaskName, Me.Start, Me.StartDayOfProject, Me.Finish, Me.FinishDayOfProject, Me.PlannedValue, Me.EarnedValue, Me.ActualCost, Me.AccrualMethod, Me.AccrualDate, Me.AccrualDayOfProject, Me.Duration, Me.DurationComplete, Me.DurationRemaining, Me.DurationType, Me.TotalSlack, Me.TotalFloat, Me.ActivityID, Me.Modified, Me.Milestone, Me.PredTasks, Me.SuccTasks, Me.UpdatedStart, Me.UpdatedStartDayOfProject, Me.UpdatedFinish, Me.UpdatedFinishDayOfProject, Me.EarlyStart, Me.EarlyStartDayOfProject, Me.EarlyFinish, Me.EarlyFinishDayOfProject, Me.LateStart, Me.LateStartDayOfProject, Me.LateFinish, Me.LateFinishDayOfProject, Me.ActualStart, Me.ActualStartDayOfProject, Me.ActualFinish, Me.ActualFinishDayOfProject, Me.ConstrainDate, Me.ConstrainDayOfProject, Me.Code1Name, Me.Code1Value, Me.Code2Name, Me.Code2Value, Me.Code3Name, Me.Code3Value, Me.Code4Name, Me.Code4Value, Me.Code5Name, Me.Code5Value, Me.Code6Name, Me.Code6Value, Me.Calendar, Me.RowID, Me.Notes, Me.ProjectID, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.dgvTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTasks.Location = New System.Drawing.Point(0, 0)
        Me.dgvTasks.Name = "dgvTasks"
        Me.dgvTasks.Size = New System.Drawing.Size(932, 255)
        Me.dgvTasks.TabIndex = 0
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
        Me.Panel1.Location = New System.Drawing.Point(0, 678)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1081, 51)
        Me.Panel1.TabIndex = 1
        '
        'btnTopmost
        '
        Me.btnTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopmost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnTopmost.Image = Global.Dalrelia.My.Resources.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(12, 11)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 29)
        Me.btnTopmost.TabIndex = 23
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'btnGotoBand
        '
        Me.btnGotoBand.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGotoBand.Location = New System.Drawing.Point(846, 8)
        Me.btnGotoBand.Name = "btnGotoBand"
        Me.btnGotoBand.Size = New System.Drawing.Size(71, 36)
        Me.btnGotoBand.TabIndex = 14
        Me.btnGotoBand.Text = "GoTo Band"
        Me.btnGotoBand.UseVisualStyleBackColor = True
        '
        'btnSaveSchema
        '
        Me.btnSaveSchema.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveSchema.Location = New System.Drawing.Point(383, 8)
        Me.btnSaveSchema.Name = "btnSaveSchema"
        Me.btnSaveSchema.Size = New System.Drawing.Size(71, 36)
        Me.btnSaveSchema.TabIndex = 13
        Me.btnSaveSchema.Text = "Save XML Schema"
        Me.btnSaveSchema.UseVisualStyleBackColor = True
        '
        'btnGotoActivity
        '
        Me.btnGotoActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGotoActivity.Location = New System.Drawing.Point(921, 8)
        Me.btnGotoActivity.Name = "btnGotoActivity"
        Me.btnGotoActivity.Size = New System.Drawing.Size(71, 36)
        Me.btnGotoActivity.TabIndex = 12
        Me.btnGotoActivity.Text = "GoTo Activity"
        Me.btnGotoActivity.UseVisualStyleBackColor = True
        '
        'chkIncludeLinkInfo
        '
        Me.chkIncludeLinkInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkIncludeLinkInfo.AutoSize = True
        Me.chkIncludeLinkInfo.Location = New System.Drawing.Point(644, 18)
        Me.chkIncludeLinkInfo.Name = "chkIncludeLinkInfo"
        Me.chkIncludeLinkInfo.Size = New System.Drawing.Size(196, 17)
        Me.chkIncludeLinkInfo.TabIndex = 11
        Me.chkIncludeLinkInfo.Text = "Include Link Information (Type+Lag)"
        Me.chkIncludeLinkInfo.UseVisualStyleBackColor = True
        '
        'btnSaveCSV
        '
        Me.btnSaveCSV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveCSV.Location = New System.Drawing.Point(537, 8)
        Me.btnSaveCSV.Name = "btnSaveCSV"
        Me.btnSaveCSV.Size = New System.Drawing.Size(71, 36)
        Me.btnSaveCSV.TabIndex = 10
        Me.btnSaveCSV.Text = "Save as Text"
        Me.btnSaveCSV.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(998, 8)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(71, 36)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSaveXML
        '
        Me.btnSaveXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveXML.Location = New System.Drawing.Point(460, 8)
        Me.btnSaveXML.Name = "btnSaveXML"
        Me.btnSaveXML.Size = New System.Drawing.Size(71, 36)
        Me.btnSaveXML.TabIndex = 8
        Me.btnSaveXML.Text = "Save as XML"
        Me.btnSaveXML.UseVisualStyleBackColor = True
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
        'SaveXMLFileDialog
        '
        Me.SaveXMLFileDialog.DefaultExt = "xml"
        Me.SaveXMLFileDialog.FileName = "DalreliaTasks.xml"
        Me.SaveXMLFileDialog.Filter = "Dalrelia XML Files (*.xml)|*.xml|All Files (*.*)|*.*"
        Me.SaveXMLFileDialog.InitialDirectory = "Dalrelia"
        Me.SaveXMLFileDialog.Title = "Save Dalrelia XML File"
        '
        'AccountingMethodBindingSource
        '
        Me.AccountingMethodBindingSource.AllowNew = False
        Me.AccountingMethodBindingSource.DataMember = "AccountingMethod"
        Me.AccountingMethodBindingSource.DataSource = Me.DsCostAccounting
        '
        'AccrualMethodTasksBindingSource
        '
        Me.AccrualMethodTasksBindingSource.AllowNew = False
        Me.AccrualMethodTasksBindingSource.DataMember = "AccrualMethodTasks"
        Me.AccrualMethodTasksBindingSource.DataSource = Me.DsCostAccounting
        '
        'AccrualMethodBandsBindingSource
        '
        Me.AccrualMethodBandsBindingSource.AllowNew = False
        Me.AccrualMethodBandsBindingSource.DataMember = "AccrualMethodBands"
        Me.AccrualMethodBandsBindingSource.DataSource = Me.DsCostAccounting
        '
        'BandID
        '
        Me.BandID.DataPropertyName = "BandID"
        Me.BandID.HeaderText = "Band#"
        Me.BandID.Name = "BandID"
        Me.BandID.ReadOnly = True
        '
        'BandName
        '
        Me.BandName.DataPropertyName = "BandName"
        Me.BandName.HeaderText = "Band Name"
        Me.BandName.Name = "BandName"
        Me.BandName.ReadOnly = True
        '
        'BandStart
        '
        Me.BandStart.DataPropertyName = "BandStart"
        Me.BandStart.HeaderText = "Start"
        Me.BandStart.Name = "BandStart"
        Me.BandStart.ReadOnly = True
        '
        'BandStartDayOfProject
        '
        Me.BandStartDayOfProject.DataPropertyName = "BandStartDayOfProject"
        Me.BandStartDayOfProject.HeaderText = "Start"
        Me.BandStartDayOfProject.Name = "BandStartDayOfProject"
        Me.BandStartDayOfProject.ReadOnly = True
        '
        'BandFinish
        '
        Me.BandFinish.DataPropertyName = "BandFinish"
        Me.BandFinish.HeaderText = "Band Finish"
        Me.BandFinish.Name = "BandFinish"
        Me.BandFinish.ReadOnly = True
        '
        'BandFinishDayOfProject
        '
        Me.BandFinishDayOfProject.DataPropertyName = "BandFinishDayOfProject"
        Me.BandFinishDayOfProject.HeaderText = "Finish"
        Me.BandFinishDayOfProject.Name = "BandFinishDayOfProject"
        Me.BandFinishDayOfProject.ReadOnly = True
        '
        'BandSpanDays
        '
        Me.BandSpanDays.DataPropertyName = "BandSpanDays"
        Me.BandSpanDays.HeaderText = "Span Days"
        Me.BandSpanDays.Name = "BandSpanDays"
        Me.BandSpanDays.ReadOnly = True
        '
        'BandWorkDays
        '
        Me.BandWorkDays.DataPropertyName = "BandWorkDays"
        Me.BandWorkDays.HeaderText = "Work Days"
        Me.BandWorkDays.Name = "BandWorkDays"
        Me.BandWorkDays.ReadOnly = True
        '
        'BandPercentComplete
        '
        Me.BandPercentComplete.DataPropertyName = "BandPercentComplete"
        Me.BandPercentComplete.HeaderText = "% Complete"
        Me.BandPercentComplete.Name = "BandPercentComplete"
        Me.BandPercentComplete.ReadOnly = True
        '
        'BandPlannedValue
        '
        Me.BandPlannedValue.DataPropertyName = "BandPlannedValue"
        Me.BandPlannedValue.HeaderText = "Planned Value"
        Me.BandPlannedValue.Name = "BandPlannedValue"
        Me.BandPlannedValue.ReadOnly = True
        '
        'BandEarnedValue
        '
        Me.BandEarnedValue.DataPropertyName = "BandEarnedValue"
        Me.BandEarnedValue.HeaderText = "Earned Value"
        Me.BandEarnedValue.Name = "BandEarnedValue"
        Me.BandEarnedValue.ReadOnly = True
        '
        'BandActualCost
        '
        Me.BandActualCost.DataPropertyName = "BandActualCost"
        Me.BandActualCost.HeaderText = "Actual Cost"
        Me.BandActualCost.Name = "BandActualCost"
        Me.BandActualCost.ReadOnly = True
        '
        'BandAccrualMethod
        '
        Me.BandAccrualMethod.DataPropertyName = "BandAccrualMethod"
        Me.BandAccrualMethod.HeaderText = "Accrual Method"
        Me.BandAccrualMethod.Name = "BandAccrualMethod"
        Me.BandAccrualMethod.ReadOnly = True
        '
        'BandAccrualMethodName
        '
        Me.BandAccrualMethodName.DataPropertyName = "BandAccrualMethodName"
        Me.BandAccrualMethodName.HeaderText = "Accrual Name"
        Me.BandAccrualMethodName.Name = "BandAccrualMethodName"
        Me.BandAccrualMethodName.ReadOnly = True
        '
        'BandAccrualDate
        '
        Me.BandAccrualDate.DataPropertyName = "BandAccrualDate"
        Me.BandAccrualDate.HeaderText = "Accrual Date"
        Me.BandAccrualDate.Name = "BandAccrualDate"
        Me.BandAccrualDate.ReadOnly = True
        '
        'BandAccrualDayOfProject
        '
        Me.BandAccrualDayOfProject.DataPropertyName = "BandAccrualDayOfProject"
        Me.BandAccrualDayOfProject.HeaderText = "Accrual Day"
        Me.BandAccrualDayOfProject.Name = "BandAccrualDayOfProject"
        Me.BandAccrualDayOfProject.ReadOnly = True
        '
        'BandAccountingMethod
        '
        Me.BandAccountingMethod.DataPropertyName = "BandAccountingMethod"
        Me.BandAccountingMethod.HeaderText = "Accounting Method"
        Me.BandAccountingMethod.Name = "BandAccountingMethod"
        Me.BandAccountingMethod.ReadOnly = True
        '
        'BandAccountingMethodName
        '
        Me.BandAccountingMethodName.DataPropertyName = "BandAccountingMethodName"
        Me.BandAccountingMethodName.HeaderText = "Accounting Name"
        Me.BandAccountingMethodName.Name = "BandAccountingMethodName"
        Me.BandAccountingMethodName.ReadOnly = True
        '
        'BandWbsID
        '
        Me.BandWbsID.DataPropertyName = "BandWbsID"
        Me.BandWbsID.HeaderText = "WBS ID"
        Me.BandWbsID.Name = "BandWbsID"
        '
        'BandWbsName
        '
        Me.BandWbsName.DataPropertyName = "BandWbsName"
        Me.BandWbsName.HeaderText = "WBS Name"
        Me.BandWbsName.Name = "BandWbsName"
        '
        'BandLevel
        '
        Me.BandLevel.DataPropertyName = "BandLevel"
        Me.BandLevel.HeaderText = "Band Level"
        Me.BandLevel.Name = "BandLevel"
        Me.BandLevel.ReadOnly = True
        '
        'BandRowID
        '
        Me.BandRowID.DataPropertyName = "BandRowID"
        Me.BandRowID.HeaderText = "Row#"
        Me.BandRowID.Name = "BandRowID"
        Me.BandRowID.ReadOnly = True
        '
        'BandTasks
        '
        Me.BandTasks.DataPropertyName = "BandTasks"
        Me.BandTasks.HeaderText = "#Tasks"
        Me.BandTasks.Name = "BandTasks"
        Me.BandTasks.ReadOnly = True
        '
        'BandSubBands
        '
        Me.BandSubBands.DataPropertyName = "BandSubBands"
        Me.BandSubBands.HeaderText = "#SubBands"
        Me.BandSubBands.Name = "BandSubBands"
        Me.BandSubBands.ReadOnly = True
        '
        'BandNotes
        '
        Me.BandNotes.DataPropertyName = "BandNotes"
        Me.BandNotes.HeaderText = "#Notes"
        Me.BandNotes.Name = "BandNotes"
        Me.BandNotes.ReadOnly = True
        '
        'BandParentID
        '
        Me.BandParentID.DataPropertyName = "BandParentID"
        Me.BandParentID.HeaderText = "Parent#"
        Me.BandParentID.Name = "BandParentID"
        Me.BandParentID.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ProjectID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Project#"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'BandGUID
        '
        Me.BandGUID.DataPropertyName = "BandGUID"
        Me.BandGUID.HeaderText = "Band GUID"
        Me.BandGUID.Name = "BandGUID"
        Me.BandGUID.ReadOnly = True
        '
        'TaskID
        '
        Me.TaskID.DataPropertyName = "TaskID"
        Me.TaskID.HeaderText = "Task#"
        Me.TaskID.Name = "TaskID"
        Me.TaskID.ReadOnly = True
        '
        'TaskName
        '
        Me.TaskName.DataPropertyName = "Name"
        Me.TaskName.HeaderText = "Task Name"
        Me.TaskName.Name = "TaskName"
        '
        'Start
        '
        Me.Start.DataPropertyName = "Start"
        Me.Start.HeaderText = "Start"
        Me.Start.Name = "Start"
        Me.Start.ReadOnly = True
        '
        'StartDayOfProject
        '
        Me.StartDayOfProject.DataPropertyName = "StartDayOfProject"
        Me.StartDayOfProject.HeaderText = "Start"
        Me.StartDayOfProject.Name = "StartDayOfProject"
        Me.StartDayOfProject.ReadOnly = True
        '
        'Finish
        '
        Me.Finish.DataPropertyName = "Finish"
        Me.Finish.HeaderText = "Finish"
        Me.Finish.Name = "Finish"
        Me.Finish.ReadOnly = True
        '
        'FinishDayOfProject
        '
        Me.FinishDayOfProject.DataPropertyName = "FinishDayOfProject"
        Me.FinishDayOfProject.HeaderText = "Finish"
        Me.FinishDayOfProject.Name = "FinishDayOfProject"
        Me.FinishDayOfProject.ReadOnly = True
        '
        'PlannedValue
        '
        Me.PlannedValue.DataPropertyName = "PlannedValue"
        Me.PlannedValue.HeaderText = "Planned Value"
        Me.PlannedValue.Name = "PlannedValue"
        '
        'EarnedValue
        '
        Me.EarnedValue.DataPropertyName = "EarnedValue"
        Me.EarnedValue.HeaderText = "Earned Value"
        Me.EarnedValue.Name = "EarnedValue"
        '
        'ActualCost
        '
        Me.ActualCost.DataPropertyName = "ActualCost"
        Me.ActualCost.HeaderText = "Actual Cost"
        Me.ActualCost.Name = "ActualCost"
        '
        'AccrualMethod
        '
        Me.AccrualMethod.DataPropertyName = "AccrualMethod"
        Me.AccrualMethod.HeaderText = "Accrual Method"
        Me.AccrualMethod.Name = "AccrualMethod"
        Me.AccrualMethod.ReadOnly = True
        '
        'AccrualDate
        '
        Me.AccrualDate.DataPropertyName = "AccrualDate"
        Me.AccrualDate.HeaderText = "Accrual Date"
        Me.AccrualDate.Name = "AccrualDate"
        '
        'AccrualDayOfProject
        '
        Me.AccrualDayOfProject.DataPropertyName = "AccrualDayOfProject"
        Me.AccrualDayOfProject.HeaderText = "Accrual Day"
        Me.AccrualDayOfProject.Name = "AccrualDayOfProject"
        Me.AccrualDayOfProject.ReadOnly = True
        '
        'Duration
        '
        Me.Duration.DataPropertyName = "Duration"
        Me.Duration.HeaderText = "Duration"
        Me.Duration.Name = "Duration"
        Me.Duration.ReadOnly = True
        '
        'DurationComplete
        '
        Me.DurationComplete.DataPropertyName = "DurationComplete"
        Me.DurationComplete.HeaderText = "Duration Complete"
        Me.DurationComplete.Name = "DurationComplete"
        Me.DurationComplete.ReadOnly = True
        '
        'DurationRemaining
        '
        Me.DurationRemaining.DataPropertyName = "DurationRemaining"
        Me.DurationRemaining.HeaderText = "Duration Remaining"
        Me.DurationRemaining.Name = "DurationRemaining"
        Me.DurationRemaining.ReadOnly = True
        '
        'DurationType
        '
        Me.DurationType.DataPropertyName = "DurationType"
        Me.DurationType.HeaderText = "Duration Type"
        Me.DurationType.Name = "DurationType"
        Me.DurationType.ReadOnly = True
        '
        'TotalSlack
        '
        Me.TotalSlack.DataPropertyName = "TotalSlack"
        Me.TotalSlack.HeaderText = "Total Slack"
        Me.TotalSlack.Name = "TotalSlack"
        '
        'TotalFloat
        '
        Me.TotalFloat.DataPropertyName = "TotalFloat"
        Me.TotalFloat.HeaderText = "Total Float"
        Me.TotalFloat.Name = "TotalFloat"
        Me.TotalFloat.ReadOnly = True
        '
        'ActivityID
        '
        Me.ActivityID.DataPropertyName = "ActivityID"
        Me.ActivityID.HeaderText = "Activity ID"
        Me.ActivityID.Name = "ActivityID"
        '
        'Modified
        '
        Me.Modified.DataPropertyName = "Modified"
        Me.Modified.HeaderText = "Modified"
        Me.Modified.Name = "Modified"
        '
        'Milestone
        '
        Me.Milestone.DataPropertyName = "Milestone"
        Me.Milestone.HeaderText = "Milestone"
        Me.Milestone.Name = "Milestone"
        Me.Milestone.ReadOnly = True
        '
        'PredTasks
        '
        Me.PredTasks.DataPropertyName = "PredTasks"
        Me.PredTasks.HeaderText = "#Pred Tasks"
        Me.PredTasks.Name = "PredTasks"
        Me.PredTasks.ReadOnly = True
        '
        'SuccTasks
        '
        Me.SuccTasks.DataPropertyName = "SuccTasks"
        Me.SuccTasks.HeaderText = "#Succ Tasks"
        Me.SuccTasks.Name = "SuccTasks"
        Me.SuccTasks.ReadOnly = True
        '
        'UpdatedStart
        '
        Me.UpdatedStart.DataPropertyName = "UpdatedStart"
        Me.UpdatedStart.HeaderText = "Updated Start"
        Me.UpdatedStart.Name = "UpdatedStart"
        Me.UpdatedStart.ReadOnly = True
        '
        'UpdatedStartDayOfProject
        '
        Me.UpdatedStartDayOfProject.DataPropertyName = "UpdatedStartDayOfProject"
        Me.UpdatedStartDayOfProject.HeaderText = "Updated Start"
        Me.UpdatedStartDayOfProject.Name = "UpdatedStartDayOfProject"
        Me.UpdatedStartDayOfProject.ReadOnly = True
        '
        'UpdatedFinish
        '
        Me.UpdatedFinish.DataPropertyName = "UpdatedFinish"
        Me.UpdatedFinish.HeaderText = "Updated Finish"
        Me.UpdatedFinish.Name = "UpdatedFinish"
        Me.UpdatedFinish.ReadOnly = True
        '
        'UpdatedFinishDayOfProject
        '
        Me.UpdatedFinishDayOfProject.DataPropertyName = "UpdatedFinishDayOfProject"
        Me.UpdatedFinishDayOfProject.HeaderText = "Updated Finish"
        Me.UpdatedFinishDayOfProject.Name = "UpdatedFinishDayOfProject"
        Me.UpdatedFinishDayOfProject.ReadOnly = True
        '
        'EarlyStart
        '
        Me.EarlyStart.DataPropertyName = "EarlyStart"
        Me.EarlyStart.HeaderText = "Early Start"
        Me.EarlyStart.Name = "EarlyStart"
        Me.EarlyStart.ReadOnly = True
        '
        'EarlyStartDayOfProject
        '
        Me.EarlyStartDayOfProject.DataPropertyName = "EarlyStartDayOfProject"
        Me.EarlyStartDayOfProject.HeaderText = "Early Start"
        Me.EarlyStartDayOfProject.Name = "EarlyStartDayOfProject"
        Me.EarlyStartDayOfProject.ReadOnly = True
        '
        'EarlyFinish
        '
        Me.EarlyFinish.DataPropertyName = "EarlyFinish"
        Me.EarlyFinish.HeaderText = "Early Finish"
        Me.EarlyFinish.Name = "EarlyFinish"
        Me.EarlyFinish.ReadOnly = True
        '
        'EarlyFinishDayOfProject
        '
        Me.EarlyFinishDayOfProject.DataPropertyName = "EarlyFinishDayOfProject"
        Me.EarlyFinishDayOfProject.HeaderText = "Early Finish"
        Me.EarlyFinishDayOfProject.Name = "EarlyFinishDayOfProject"
        Me.EarlyFinishDayOfProject.ReadOnly = True
        '
        'LateStart
        '
        Me.LateStart.DataPropertyName = "LateStart"
        Me.LateStart.HeaderText = "Late Start"
        Me.LateStart.Name = "LateStart"
        Me.LateStart.ReadOnly = True
        '
        'LateStartDayOfProject
        '
        Me.LateStartDayOfProject.DataPropertyName = "LateStartDayOfProject"
        Me.LateStartDayOfProject.HeaderText = "Late Start"
        Me.LateStartDayOfProject.Name = "LateStartDayOfProject"
        Me.LateStartDayOfProject.ReadOnly = True
        '
        'LateFinish
        '
        Me.LateFinish.DataPropertyName = "LateFinish"
        Me.LateFinish.HeaderText = "Late Finish"
        Me.LateFinish.Name = "LateFinish"
        Me.LateFinish.ReadOnly = True
        '
        'LateFinishDayOfProject
        '
        Me.LateFinishDayOfProject.DataPropertyName = "LateFinishDayOfProject"
        Me.LateFinishDayOfProject.HeaderText = "Late Finish"
        Me.LateFinishDayOfProject.Name = "LateFinishDayOfProject"
        Me.LateFinishDayOfProject.ReadOnly = True
        '
        'ActualStart
        '
        Me.ActualStart.DataPropertyName = "ActualStart"
        Me.ActualStart.HeaderText = "Actual Start"
        Me.ActualStart.Name = "ActualStart"
        Me.ActualStart.ReadOnly = True
        '
        'ActualStartDayOfProject
        '
        Me.ActualStartDayOfProject.DataPropertyName = "ActualStartDayOfProject"
        Me.ActualStartDayOfProject.HeaderText = "Actual Start"
        Me.ActualStartDayOfProject.Name = "ActualStartDayOfProject"
        Me.ActualStartDayOfProject.ReadOnly = True
        '
        'ActualFinish
        '
        Me.ActualFinish.DataPropertyName = "ActualFinish"
        Me.ActualFinish.HeaderText = "Actual Finish"
        Me.ActualFinish.Name = "ActualFinish"
        Me.ActualFinish.ReadOnly = True
        '
        'ActualFinishDayOfProject
        '
        Me.ActualFinishDayOfProject.DataPropertyName = "ActualFinishDayOfProject"
        Me.ActualFinishDayOfProject.HeaderText = "Actual Finish"
        Me.ActualFinishDayOfProject.Name = "ActualFinishDayOfProject"
        Me.ActualFinishDayOfProject.ReadOnly = True
        '
        'ConstrainDate
        '
        Me.ConstrainDate.DataPropertyName = "ConstrainDate"
        Me.ConstrainDate.HeaderText = "Constrain Date"
        Me.ConstrainDate.Name = "ConstrainDate"
        Me.ConstrainDate.ReadOnly = True
        '
        'ConstrainDayOfProject
        '
        Me.ConstrainDayOfProject.DataPropertyName = "ConstrainDayOfProject"
        Me.ConstrainDayOfProject.HeaderText = "Constrain Day"
        Me.ConstrainDayOfProject.Name = "ConstrainDayOfProject"
        Me.ConstrainDayOfProject.ReadOnly = True
        '
        'Code1Name
        '
        Me.Code1Name.DataPropertyName = "Code1Name"
        Me.Code1Name.HeaderText = "Code1 Name"
        Me.Code1Name.Name = "Code1Name"
        Me.Code1Name.ReadOnly = True
        '
        'Code1Value
        '
        Me.Code1Value.DataPropertyName = "Code1Value"
        Me.Code1Value.HeaderText = "Code1 Value"
        Me.Code1Value.Name = "Code1Value"
        Me.Code1Value.ReadOnly = True
        '
        'Code2Name
        '
        Me.Code2Name.DataPropertyName = "Code2Name"
        Me.Code2Name.HeaderText = "Code2 Name"
        Me.Code2Name.Name = "Code2Name"
        Me.Code2Name.ReadOnly = True
        '
        'Code2Value
        '
        Me.Code2Value.DataPropertyName = "Code2Value"
        Me.Code2Value.HeaderText = "Code2 Value"
        Me.Code2Value.Name = "Code2Value"
        Me.Code2Value.ReadOnly = True
        '
        'Code3Name
        '
        Me.Code3Name.DataPropertyName = "Code3Name"
        Me.Code3Name.HeaderText = "Code3 Name"
        Me.Code3Name.Name = "Code3Name"
        Me.Code3Name.ReadOnly = True
        '
        'Code3Value
        '
        Me.Code3Value.DataPropertyName = "Code3Value"
        Me.Code3Value.HeaderText = "Code3 Value"
        Me.Code3Value.Name = "Code3Value"
        Me.Code3Value.ReadOnly = True
        '
        'Code4Name
        '
        Me.Code4Name.DataPropertyName = "Code4Name"
        Me.Code4Name.HeaderText = "Code4 Name"
        Me.Code4Name.Name = "Code4Name"
        Me.Code4Name.ReadOnly = True
        '
        'Code4Value
        '
        Me.Code4Value.DataPropertyName = "Code4Value"
        Me.Code4Value.HeaderText = "Code4 Value"
        Me.Code4Value.Name = "Code4Value"
        Me.Code4Value.ReadOnly = True
        '
        'Code5Name
        '
        Me.Code5Name.DataPropertyName = "Code5Name"
        Me.Code5Name.HeaderText = "Code5 Name"
        Me.Code5Name.Name = "Code5Name"
        Me.Code5Name.ReadOnly = True
        '
        'Code5Value
        '
        Me.Code5Value.DataPropertyName = "Code5Value"
        Me.Code5Value.HeaderText = "Code5 Value"
        Me.Code5Value.Name = "Code5Value"
        Me.Code5Value.ReadOnly = True
        '
        'Code6Name
        '
        Me.Code6Name.DataPropertyName = "Code6Name"
        Me.Code6Name.HeaderText = "Code6 Name"
        Me.Code6Name.Name = "Code6Name"
        Me.Code6Name.ReadOnly = True
        '
        'Code6Value
        '
        Me.Code6Value.DataPropertyName = "Code6Value"
        Me.Code6Value.HeaderText = "Code6 Value"
        Me.Code6Value.Name = "Code6Value"
        Me.Code6Value.ReadOnly = True
        '
        'Calendar
        '
        Me.Calendar.DataPropertyName = "Calendar"
        Me.Calendar.HeaderText = "Calendar#"
        Me.Calendar.Name = "Calendar"
        Me.Calendar.ReadOnly = True
        '
        'RowID
        '
        Me.RowID.DataPropertyName = "RowID"
        Me.RowID.HeaderText = "Row#"
        Me.RowID.Name = "RowID"
        Me.RowID.ReadOnly = True
        '
        'Notes
        '
        Me.Notes.DataPropertyName = "Notes"
        Me.Notes.HeaderText = "#Notes"
        Me.Notes.Name = "Notes"
        Me.Notes.ReadOnly = True
        '
        'ProjectID
        '
        Me.ProjectID.DataPropertyName = "ProjectID"
        Me.ProjectID.HeaderText = "Project#"
        Me.ProjectID.Name = "ProjectID"
        Me.ProjectID.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "BandID"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Band#"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "BandName"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Band Name"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'frmTableAccountingBands
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1081, 729)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTableAccountingBands"
        Me.Text = "Accounting Costs - Bands"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.dgvBands, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BandsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsCostAccounting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.cmuTvwBands.ResumeLayout(False)
        CType(Me.AccountingMethodBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccrualMethodTasksBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccrualMethodBandsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
