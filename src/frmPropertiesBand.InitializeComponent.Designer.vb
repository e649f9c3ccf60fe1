Partial Class frmPropertiesBand
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPropertiesBand))
        Me.btnApply = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.prtScreen = New System.Drawing.Printing.PrintDocument()
        Me.chkNameOnRows = New System.Windows.Forms.CheckBox()
        Me.chkRowBackground = New System.Windows.Forms.CheckBox()
        Me.chkSummaryBar = New System.Windows.Forms.CheckBox()
        Me.gbxBandOptions = New System.Windows.Forms.GroupBox()
        Me.chkDisplayVerticalLineToParent = New System.Windows.Forms.CheckBox()
        Me.chkCompletedBands = New System.Windows.Forms.CheckBox()
        Me.pbxBandSummaryBarStyle = New System.Windows.Forms.PictureBox()
        Me.chkHighlightTasksInSelectedBand = New System.Windows.Forms.CheckBox()
        Me.nudBandSummaryBarEndHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.cboBandSummaryBarEndLineStyle = New System.Windows.Forms.ComboBox()
        Me.nudBandSummaryBarEndWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.cboBandSummaryBarLineStyle = New System.Windows.Forms.ComboBox()
        Me.nudBandSummaryBarWidth = New System.Windows.Forms.NumericUpDown()
        Me.lblTaskDisplayLineWidthUnits = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.btnDalreliaUsers = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtGUID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.cboBandSummaryBarToParentLineStyle = New System.Windows.Forms.ComboBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.nudBandSummaryBarToParentWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.chkMaintainTrendData = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabBandDefaultColors = New System.Windows.Forms.TabPage()
        Me.lblSelectedBand = New System.Windows.Forms.Label()
        Me.pbxSelectedBand = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbarSelectedBand = New System.Windows.Forms.TrackBar()
        Me.tbarBandSummaryBar = New System.Windows.Forms.TrackBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSelectedTaskColor = New System.Windows.Forms.Label()
        Me.pbxBandSummaryBar = New System.Windows.Forms.PictureBox()
        Me.lblActiveBand = New System.Windows.Forms.Label()
        Me.lblSummaryBar = New System.Windows.Forms.Label()
        Me.pbxActiveBand = New System.Windows.Forms.PictureBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.tbarActiveBand = New System.Windows.Forms.TrackBar()
        Me.tBarBandSummaryBarEnd = New System.Windows.Forms.TrackBar()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pbxBandSummaryBarEnd = New System.Windows.Forms.PictureBox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.lblSummaryBarEnd = New System.Windows.Forms.Label()
        Me.lblSummaryBarToParent = New System.Windows.Forms.Label()
        Me.pbxBandSummaryBarToParent = New System.Windows.Forms.PictureBox()
        Me.lblWorkCompletedColor = New System.Windows.Forms.Label()
        Me.tBarBandSummaryBarToParent = New System.Windows.Forms.TrackBar()
        Me.tbarBandRowBackground = New System.Windows.Forms.TrackBar()
        Me.lblBandRowBackground = New System.Windows.Forms.Label()
        Me.pbxBandRowBackground = New System.Windows.Forms.PictureBox()
        Me.tabBandCustomColors = New System.Windows.Forms.TabPage()
        Me.nudBandSummaryBarEndCustomHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboBandSummaryBarEndCustomLineStyle = New System.Windows.Forms.ComboBox()
        Me.nudBandSummaryBarEndCustomWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboBandSummaryBarCustomLineStyle = New System.Windows.Forms.ComboBox()
        Me.nudBandSummaryBarCustomWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rbnUseCustomColors = New System.Windows.Forms.RadioButton()
        Me.rbnUseDefaultColors = New System.Windows.Forms.RadioButton()
        Me.tbarBandSummaryBarCustom = New System.Windows.Forms.TrackBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pbxBandSummaryBarCustom = New System.Windows.Forms.PictureBox()
        Me.lblSummaryBarCustom = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbarBandSummaryBarEndCustom = New System.Windows.Forms.TrackBar()
        Me.pbxBandSummaryBarEndCustom = New System.Windows.Forms.PictureBox()
        Me.lblSummaryBarEndCustom = New System.Windows.Forms.Label()
        Me.chkUseBandIdforWBS = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbxBandOptions.SuspendLayout()
        CType(Me.pbxBandSummaryBarStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBandSummaryBarEndHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBandSummaryBarEndWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBandSummaryBarWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox33.SuspendLayout()
        CType(Me.nudBandSummaryBarToParentWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tabBandDefaultColors.SuspendLayout()
        CType(Me.pbxSelectedBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarSelectedBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarBandSummaryBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBandSummaryBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxActiveBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarActiveBand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBarBandSummaryBarEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBandSummaryBarEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBandSummaryBarToParent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tBarBandSummaryBarToParent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarBandRowBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBandRowBackground, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBandCustomColors.SuspendLayout()
        CType(Me.nudBandSummaryBarEndCustomHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBandSummaryBarEndCustomWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudBandSummaryBarCustomWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarBandSummaryBarCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBandSummaryBarCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarBandSummaryBarEndCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxBandSummaryBarEndCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnApply.Location = New System.Drawing.Point(125, 7)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(48, 25)
        Me.btnApply.TabIndex = 27
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.11287!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.88713!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnApply, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 2, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 530)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(353, 40)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(26, 7)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(48, 25)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.Location = New System.Drawing.Point(252, 7)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(48, 25)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'chkNameOnRows
        '
        Me.chkNameOnRows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNameOnRows.Image = My.Resources.Resources.BandDisplayNames
        Me.chkNameOnRows.Location = New System.Drawing.Point(6, 13)
        Me.chkNameOnRows.Name = "chkNameOnRows"
        Me.chkNameOnRows.Size = New System.Drawing.Size(124, 25)
        Me.chkNameOnRows.TabIndex = 48
        Me.chkNameOnRows.Text = "Name On Rows"
        Me.chkNameOnRows.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkNameOnRows.UseVisualStyleBackColor = True
        '
        'chkRowBackground
        '
        Me.chkRowBackground.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRowBackground.Image = My.Resources.Resources.BandSummaryTaskBackground
        Me.chkRowBackground.Location = New System.Drawing.Point(6, 32)
        Me.chkRowBackground.Name = "chkRowBackground"
        Me.chkRowBackground.Size = New System.Drawing.Size(133, 25)
        Me.chkRowBackground.TabIndex = 49
        Me.chkRowBackground.Text = "Row Background"
        Me.chkRowBackground.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkRowBackground.UseVisualStyleBackColor = True
        '
        'chkSummaryBar
        '
        Me.chkSummaryBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSummaryBar.Image = My.Resources.Resources.DisplayBandSummaryTasks16v2
        Me.chkSummaryBar.Location = New System.Drawing.Point(6, 53)
        Me.chkSummaryBar.Name = "chkSummaryBar"
        Me.chkSummaryBar.Size = New System.Drawing.Size(109, 25)
        Me.chkSummaryBar.TabIndex = 50
        Me.chkSummaryBar.Text = "Summary Bar"
        Me.chkSummaryBar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkSummaryBar.UseVisualStyleBackColor = True
        '
        'gbxBandOptions
        '
        Me.gbxBandOptions.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbxBandOptions.Controls.Add(Me.chkDisplayVerticalLineToParent)
        Me.gbxBandOptions.Controls.Add(Me.chkCompletedBands)
        Me.gbxBandOptions.Controls.Add(Me.pbxBandSummaryBarStyle)
        Me.gbxBandOptions.Controls.Add(Me.chkHighlightTasksInSelectedBand)
        Me.gbxBandOptions.Controls.Add(Me.chkSummaryBar)
        Me.gbxBandOptions.Controls.Add(Me.chkRowBackground)
        Me.gbxBandOptions.Controls.Add(Me.chkNameOnRows)
        Me.gbxBandOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxBandOptions.Location = New System.Drawing.Point(0, 51)
        Me.gbxBandOptions.Name = "gbxBandOptions"
        Me.gbxBandOptions.Size = New System.Drawing.Size(353, 141)
        Me.gbxBandOptions.TabIndex = 51
        Me.gbxBandOptions.TabStop = False
        Me.gbxBandOptions.Text = "Display Options - All Bands"
        '
        'chkDisplayVerticalLineToParent
        '
        Me.chkDisplayVerticalLineToParent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisplayVerticalLineToParent.Image = My.Resources.Resources.BandDisplayBarToParent
        Me.chkDisplayVerticalLineToParent.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDisplayVerticalLineToParent.Location = New System.Drawing.Point(6, 73)
        Me.chkDisplayVerticalLineToParent.Name = "chkDisplayVerticalLineToParent"
        Me.chkDisplayVerticalLineToParent.Size = New System.Drawing.Size(153, 25)
        Me.chkDisplayVerticalLineToParent.TabIndex = 53
        Me.chkDisplayVerticalLineToParent.Text = "Vertical Line To Parent"
        Me.chkDisplayVerticalLineToParent.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkDisplayVerticalLineToParent.UseVisualStyleBackColor = True
        '
        'chkCompletedBands
        '
        Me.chkCompletedBands.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompletedBands.Image = My.Resources.Resources.BandHideCompleted
        Me.chkCompletedBands.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkCompletedBands.Location = New System.Drawing.Point(6, 94)
        Me.chkCompletedBands.Name = "chkCompletedBands"
        Me.chkCompletedBands.Size = New System.Drawing.Size(132, 25)
        Me.chkCompletedBands.TabIndex = 52
        Me.chkCompletedBands.Text = "Completed Bands"
        Me.chkCompletedBands.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkCompletedBands.UseVisualStyleBackColor = True
        '
        'pbxBandSummaryBarStyle
        '
        Me.pbxBandSummaryBarStyle.BackColor = System.Drawing.Color.White
        Me.pbxBandSummaryBarStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxBandSummaryBarStyle.Location = New System.Drawing.Point(161, 13)
        Me.pbxBandSummaryBarStyle.Name = "pbxBandSummaryBarStyle"
        Me.pbxBandSummaryBarStyle.Size = New System.Drawing.Size(186, 106)
        Me.pbxBandSummaryBarStyle.TabIndex = 11
        Me.pbxBandSummaryBarStyle.TabStop = False
        '
        'chkHighlightTasksInSelectedBand
        '
        Me.chkHighlightTasksInSelectedBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHighlightTasksInSelectedBand.Image = My.Resources.Resources.HighlightSelectedBandsSubBands
        Me.chkHighlightTasksInSelectedBand.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkHighlightTasksInSelectedBand.Location = New System.Drawing.Point(6, 115)
        Me.chkHighlightTasksInSelectedBand.Name = "chkHighlightTasksInSelectedBand"
        Me.chkHighlightTasksInSelectedBand.Size = New System.Drawing.Size(343, 25)
        Me.chkHighlightTasksInSelectedBand.TabIndex = 51
        Me.chkHighlightTasksInSelectedBand.Text = "Highlight Activities && Sub-Band Bars for Selected Band"
        Me.chkHighlightTasksInSelectedBand.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkHighlightTasksInSelectedBand.UseVisualStyleBackColor = True
        '
        'nudBandSummaryBarEndHeight
        '
        Me.nudBandSummaryBarEndHeight.DecimalPlaces = 2
        Me.nudBandSummaryBarEndHeight.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBandSummaryBarEndHeight.Location = New System.Drawing.Point(275, 182)
        Me.nudBandSummaryBarEndHeight.Maximum = New Decimal(New Integer() {20, 0, 0, 65536})
        Me.nudBandSummaryBarEndHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudBandSummaryBarEndHeight.Name = "nudBandSummaryBarEndHeight"
        Me.nudBandSummaryBarEndHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nudBandSummaryBarEndHeight.Size = New System.Drawing.Size(57, 20)
        Me.nudBandSummaryBarEndHeight.TabIndex = 41
        Me.nudBandSummaryBarEndHeight.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.Location = New System.Drawing.Point(319, 166)
        Me.Label126.Name = "Label126"
        Me.Label126.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label126.Size = New System.Drawing.Size(15, 13)
        Me.Label126.TabIndex = 43
        Me.Label126.Text = "in"
        '
        'cboBandSummaryBarEndLineStyle
        '
        Me.cboBandSummaryBarEndLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBandSummaryBarEndLineStyle.FormattingEnabled = True
        Me.cboBandSummaryBarEndLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboBandSummaryBarEndLineStyle.Location = New System.Drawing.Point(67, 181)
        Me.cboBandSummaryBarEndLineStyle.Name = "cboBandSummaryBarEndLineStyle"
        Me.cboBandSummaryBarEndLineStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBandSummaryBarEndLineStyle.Size = New System.Drawing.Size(111, 21)
        Me.cboBandSummaryBarEndLineStyle.TabIndex = 40
        '
        'nudBandSummaryBarEndWidth
        '
        Me.nudBandSummaryBarEndWidth.DecimalPlaces = 2
        Me.nudBandSummaryBarEndWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBandSummaryBarEndWidth.Location = New System.Drawing.Point(195, 182)
        Me.nudBandSummaryBarEndWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudBandSummaryBarEndWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBandSummaryBarEndWidth.Name = "nudBandSummaryBarEndWidth"
        Me.nudBandSummaryBarEndWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nudBandSummaryBarEndWidth.Size = New System.Drawing.Size(57, 20)
        Me.nudBandSummaryBarEndWidth.TabIndex = 39
        Me.nudBandSummaryBarEndWidth.Value = New Decimal(New Integer() {3, 0, 0, 131072})
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.Location = New System.Drawing.Point(270, 166)
        Me.Label127.Name = "Label127"
        Me.Label127.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label127.Size = New System.Drawing.Size(41, 13)
        Me.Label127.TabIndex = 42
        Me.Label127.Text = "Height:"
        '
        'cboBandSummaryBarLineStyle
        '
        Me.cboBandSummaryBarLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBandSummaryBarLineStyle.FormattingEnabled = True
        Me.cboBandSummaryBarLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboBandSummaryBarLineStyle.Location = New System.Drawing.Point(67, 154)
        Me.cboBandSummaryBarLineStyle.Name = "cboBandSummaryBarLineStyle"
        Me.cboBandSummaryBarLineStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBandSummaryBarLineStyle.Size = New System.Drawing.Size(111, 21)
        Me.cboBandSummaryBarLineStyle.TabIndex = 24
        '
        'nudBandSummaryBarWidth
        '
        Me.nudBandSummaryBarWidth.DecimalPlaces = 2
        Me.nudBandSummaryBarWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBandSummaryBarWidth.Location = New System.Drawing.Point(195, 154)
        Me.nudBandSummaryBarWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudBandSummaryBarWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBandSummaryBarWidth.Name = "nudBandSummaryBarWidth"
        Me.nudBandSummaryBarWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.nudBandSummaryBarWidth.Size = New System.Drawing.Size(57, 20)
        Me.nudBandSummaryBarWidth.TabIndex = 13
        Me.nudBandSummaryBarWidth.Value = New Decimal(New Integer() {3, 0, 0, 131072})
        '
        'lblTaskDisplayLineWidthUnits
        '
        Me.lblTaskDisplayLineWidthUnits.AutoSize = True
        Me.lblTaskDisplayLineWidthUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaskDisplayLineWidthUnits.Location = New System.Drawing.Point(237, 140)
        Me.lblTaskDisplayLineWidthUnits.Name = "lblTaskDisplayLineWidthUnits"
        Me.lblTaskDisplayLineWidthUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaskDisplayLineWidthUnits.Size = New System.Drawing.Size(15, 13)
        Me.lblTaskDisplayLineWidthUnits.TabIndex = 17
        Me.lblTaskDisplayLineWidthUnits.Text = "in"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label134.Location = New System.Drawing.Point(191, 141)
        Me.Label134.Name = "Label134"
        Me.Label134.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label134.Size = New System.Drawing.Size(38, 13)
        Me.Label134.TabIndex = 14
        Me.Label134.Text = "Width:"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(11, 184)
        Me.Label121.Name = "Label121"
        Me.Label121.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label121.Size = New System.Drawing.Size(55, 13)
        Me.Label121.TabIndex = 38
        Me.Label121.Text = "End Style:"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(8, 157)
        Me.Label118.Name = "Label118"
        Me.Label118.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label118.Size = New System.Drawing.Size(60, 13)
        Me.Label118.TabIndex = 12
        Me.Label118.Text = "Horiz Style:"
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(9, 506)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(193, 17)
        Me.CheckBox1.TabIndex = 68
        Me.CheckBox1.Text = "Lock Band For UnAuthorized Users"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'btnDalreliaUsers
        '
        Me.btnDalreliaUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDalreliaUsers.Location = New System.Drawing.Point(209, 502)
        Me.btnDalreliaUsers.Name = "btnDalreliaUsers"
        Me.btnDalreliaUsers.Size = New System.Drawing.Size(132, 23)
        Me.btnDalreliaUsers.TabIndex = 69
        Me.btnDalreliaUsers.Text = "Authorized Users"
        Me.btnDalreliaUsers.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(0, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "ID:"
        '
        'txtGUID
        '
        Me.txtGUID.Enabled = False
        Me.txtGUID.Location = New System.Drawing.Point(120, 4)
        Me.txtGUID.Name = "txtGUID"
        Me.txtGUID.Size = New System.Drawing.Size(229, 20)
        Me.txtGUID.TabIndex = 73
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(85, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 72
        Me.Label4.Text = "GUID:"
        '
        'txtID
        '
        Me.txtID.Enabled = False
        Me.txtID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(19, 4)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(58, 20)
        Me.txtID.TabIndex = 71
        Me.txtID.TabStop = False
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.cboBandSummaryBarToParentLineStyle)
        Me.GroupBox33.Controls.Add(Me.Label125)
        Me.GroupBox33.Controls.Add(Me.Label123)
        Me.GroupBox33.Controls.Add(Me.nudBandSummaryBarToParentWidth)
        Me.GroupBox33.Controls.Add(Me.Label124)
        Me.GroupBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox33.Location = New System.Drawing.Point(0, 443)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(353, 55)
        Me.GroupBox33.TabIndex = 74
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Connecting Line Between Parent Band and Sub-Band"
        '
        'cboBandSummaryBarToParentLineStyle
        '
        Me.cboBandSummaryBarToParentLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBandSummaryBarToParentLineStyle.FormattingEnabled = True
        Me.cboBandSummaryBarToParentLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboBandSummaryBarToParentLineStyle.Location = New System.Drawing.Point(83, 27)
        Me.cboBandSummaryBarToParentLineStyle.Name = "cboBandSummaryBarToParentLineStyle"
        Me.cboBandSummaryBarToParentLineStyle.Size = New System.Drawing.Size(111, 21)
        Me.cboBandSummaryBarToParentLineStyle.TabIndex = 34
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label125.Location = New System.Drawing.Point(209, 15)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(38, 13)
        Me.Label125.TabIndex = 32
        Me.Label125.Text = "Width:"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(253, 15)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(15, 13)
        Me.Label123.TabIndex = 33
        Me.Label123.Text = "in"
        '
        'nudBandSummaryBarToParentWidth
        '
        Me.nudBandSummaryBarToParentWidth.DecimalPlaces = 2
        Me.nudBandSummaryBarToParentWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBandSummaryBarToParentWidth.Location = New System.Drawing.Point(211, 28)
        Me.nudBandSummaryBarToParentWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudBandSummaryBarToParentWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBandSummaryBarToParentWidth.Name = "nudBandSummaryBarToParentWidth"
        Me.nudBandSummaryBarToParentWidth.Size = New System.Drawing.Size(57, 20)
        Me.nudBandSummaryBarToParentWidth.TabIndex = 31
        Me.nudBandSummaryBarToParentWidth.Value = New Decimal(New Integer() {3, 0, 0, 131072})
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.Location = New System.Drawing.Point(2, 30)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(83, 13)
        Me.Label124.TabIndex = 30
        Me.Label124.Text = "To Parent Style:"
        '
        'chkMaintainTrendData
        '
        Me.chkMaintainTrendData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMaintainTrendData.Image = My.Resources.Resources.Band1
        Me.chkMaintainTrendData.Location = New System.Drawing.Point(6, 26)
        Me.chkMaintainTrendData.Name = "chkMaintainTrendData"
        Me.chkMaintainTrendData.Size = New System.Drawing.Size(242, 25)
        Me.chkMaintainTrendData.TabIndex = 75
        Me.chkMaintainTrendData.Text = "Maintain Trend Data for Selected Band"
        Me.chkMaintainTrendData.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkMaintainTrendData.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabBandDefaultColors)
        Me.TabControl1.Controls.Add(Me.tabBandCustomColors)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 195)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(353, 242)
        Me.TabControl1.TabIndex = 76
        '
        'tabBandDefaultColors
        '
        Me.tabBandDefaultColors.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabBandDefaultColors.Controls.Add(Me.nudBandSummaryBarEndHeight)
        Me.tabBandDefaultColors.Controls.Add(Me.lblSelectedBand)
        Me.tabBandDefaultColors.Controls.Add(Me.Label126)
        Me.tabBandDefaultColors.Controls.Add(Me.pbxSelectedBand)
        Me.tabBandDefaultColors.Controls.Add(Me.cboBandSummaryBarEndLineStyle)
        Me.tabBandDefaultColors.Controls.Add(Me.Label1)
        Me.tabBandDefaultColors.Controls.Add(Me.nudBandSummaryBarEndWidth)
        Me.tabBandDefaultColors.Controls.Add(Me.tbarSelectedBand)
        Me.tabBandDefaultColors.Controls.Add(Me.Label127)
        Me.tabBandDefaultColors.Controls.Add(Me.tbarBandSummaryBar)
        Me.tabBandDefaultColors.Controls.Add(Me.cboBandSummaryBarLineStyle)
        Me.tabBandDefaultColors.Controls.Add(Me.nudBandSummaryBarWidth)
        Me.tabBandDefaultColors.Controls.Add(Me.Label6)
        Me.tabBandDefaultColors.Controls.Add(Me.lblTaskDisplayLineWidthUnits)
        Me.tabBandDefaultColors.Controls.Add(Me.lblSelectedTaskColor)
        Me.tabBandDefaultColors.Controls.Add(Me.Label134)
        Me.tabBandDefaultColors.Controls.Add(Me.pbxBandSummaryBar)
        Me.tabBandDefaultColors.Controls.Add(Me.Label121)
        Me.tabBandDefaultColors.Controls.Add(Me.lblActiveBand)
        Me.tabBandDefaultColors.Controls.Add(Me.Label118)
        Me.tabBandDefaultColors.Controls.Add(Me.lblSummaryBar)
        Me.tabBandDefaultColors.Controls.Add(Me.pbxActiveBand)
        Me.tabBandDefaultColors.Controls.Add(Me.Label128)
        Me.tabBandDefaultColors.Controls.Add(Me.tbarActiveBand)
        Me.tabBandDefaultColors.Controls.Add(Me.tBarBandSummaryBarEnd)
        Me.tabBandDefaultColors.Controls.Add(Me.Label5)
        Me.tabBandDefaultColors.Controls.Add(Me.pbxBandSummaryBarEnd)
        Me.tabBandDefaultColors.Controls.Add(Me.Label129)
        Me.tabBandDefaultColors.Controls.Add(Me.lblSummaryBarEnd)
        Me.tabBandDefaultColors.Controls.Add(Me.lblSummaryBarToParent)
        Me.tabBandDefaultColors.Controls.Add(Me.pbxBandSummaryBarToParent)
        Me.tabBandDefaultColors.Controls.Add(Me.lblWorkCompletedColor)
        Me.tabBandDefaultColors.Controls.Add(Me.tBarBandSummaryBarToParent)
        Me.tabBandDefaultColors.Controls.Add(Me.tbarBandRowBackground)
        Me.tabBandDefaultColors.Controls.Add(Me.lblBandRowBackground)
        Me.tabBandDefaultColors.Controls.Add(Me.pbxBandRowBackground)
        Me.tabBandDefaultColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabBandDefaultColors.Location = New System.Drawing.Point(4, 22)
        Me.tabBandDefaultColors.Name = "tabBandDefaultColors"
        Me.tabBandDefaultColors.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBandDefaultColors.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tabBandDefaultColors.Size = New System.Drawing.Size(345, 216)
        Me.tabBandDefaultColors.TabIndex = 0
        Me.tabBandDefaultColors.Text = "Default Settings-All Bands"
        Me.tabBandDefaultColors.UseVisualStyleBackColor = True
        '
        'lblSelectedBand
        '
        Me.lblSelectedBand.AutoSize = True
        Me.lblSelectedBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedBand.Location = New System.Drawing.Point(308, 116)
        Me.lblSelectedBand.Name = "lblSelectedBand"
        Me.lblSelectedBand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelectedBand.Size = New System.Drawing.Size(33, 13)
        Me.lblSelectedBand.TabIndex = 72
        Me.lblSelectedBand.Text = "100%"
        '
        'pbxSelectedBand
        '
        Me.pbxSelectedBand.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxSelectedBand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxSelectedBand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxSelectedBand.Location = New System.Drawing.Point(5, 115)
        Me.pbxSelectedBand.Name = "pbxSelectedBand"
        Me.pbxSelectedBand.Size = New System.Drawing.Size(39, 20)
        Me.pbxSelectedBand.TabIndex = 70
        Me.pbxSelectedBand.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(154, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(154, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "0% - Transparency - 100%"
        '
        'tbarSelectedBand
        '
        Me.tbarSelectedBand.AutoSize = False
        Me.tbarSelectedBand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarSelectedBand.LargeChange = 10
        Me.tbarSelectedBand.Location = New System.Drawing.Point(124, 116)
        Me.tbarSelectedBand.Maximum = 255
        Me.tbarSelectedBand.Name = "tbarSelectedBand"
        Me.tbarSelectedBand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbarSelectedBand.Size = New System.Drawing.Size(184, 18)
        Me.tbarSelectedBand.SmallChange = 5
        Me.tbarSelectedBand.TabIndex = 69
        Me.tbarSelectedBand.TickFrequency = 25
        Me.tbarSelectedBand.Value = 1
        '
        'tbarBandSummaryBar
        '
        Me.tbarBandSummaryBar.AutoSize = False
        Me.tbarBandSummaryBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarBandSummaryBar.LargeChange = 10
        Me.tbarBandSummaryBar.Location = New System.Drawing.Point(124, 18)
        Me.tbarBandSummaryBar.Maximum = 255
        Me.tbarBandSummaryBar.Name = "tbarBandSummaryBar"
        Me.tbarBandSummaryBar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbarBandSummaryBar.Size = New System.Drawing.Size(184, 18)
        Me.tbarBandSummaryBar.SmallChange = 5
        Me.tbarBandSummaryBar.TabIndex = 27
        Me.tbarBandSummaryBar.TickFrequency = 25
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(46, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Selected Band"
        '
        'lblSelectedTaskColor
        '
        Me.lblSelectedTaskColor.AutoSize = True
        Me.lblSelectedTaskColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedTaskColor.Location = New System.Drawing.Point(46, 19)
        Me.lblSelectedTaskColor.Name = "lblSelectedTaskColor"
        Me.lblSelectedTaskColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelectedTaskColor.Size = New System.Drawing.Size(69, 13)
        Me.lblSelectedTaskColor.TabIndex = 20
        Me.lblSelectedTaskColor.Text = "Summary Bar"
        '
        'pbxBandSummaryBar
        '
        Me.pbxBandSummaryBar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxBandSummaryBar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxBandSummaryBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxBandSummaryBar.Location = New System.Drawing.Point(5, 15)
        Me.pbxBandSummaryBar.Name = "pbxBandSummaryBar"
        Me.pbxBandSummaryBar.Size = New System.Drawing.Size(39, 20)
        Me.pbxBandSummaryBar.TabIndex = 36
        Me.pbxBandSummaryBar.TabStop = False
        '
        'lblActiveBand
        '
        Me.lblActiveBand.AutoSize = True
        Me.lblActiveBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveBand.Location = New System.Drawing.Point(308, 99)
        Me.lblActiveBand.Name = "lblActiveBand"
        Me.lblActiveBand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblActiveBand.Size = New System.Drawing.Size(33, 13)
        Me.lblActiveBand.TabIndex = 67
        Me.lblActiveBand.Text = "100%"
        '
        'lblSummaryBar
        '
        Me.lblSummaryBar.AutoSize = True
        Me.lblSummaryBar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSummaryBar.Location = New System.Drawing.Point(308, 23)
        Me.lblSummaryBar.Name = "lblSummaryBar"
        Me.lblSummaryBar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSummaryBar.Size = New System.Drawing.Size(33, 13)
        Me.lblSummaryBar.TabIndex = 46
        Me.lblSummaryBar.Text = "100%"
        '
        'pbxActiveBand
        '
        Me.pbxActiveBand.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxActiveBand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxActiveBand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxActiveBand.Location = New System.Drawing.Point(5, 95)
        Me.pbxActiveBand.Name = "pbxActiveBand"
        Me.pbxActiveBand.Size = New System.Drawing.Size(39, 20)
        Me.pbxActiveBand.TabIndex = 66
        Me.pbxActiveBand.TabStop = False
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.Location = New System.Drawing.Point(46, 39)
        Me.Label128.Name = "Label128"
        Me.Label128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label128.Size = New System.Drawing.Size(72, 13)
        Me.Label128.TabIndex = 62
        Me.Label128.Text = "Summary End"
        '
        'tbarActiveBand
        '
        Me.tbarActiveBand.AutoSize = False
        Me.tbarActiveBand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarActiveBand.LargeChange = 10
        Me.tbarActiveBand.Location = New System.Drawing.Point(124, 96)
        Me.tbarActiveBand.Maximum = 255
        Me.tbarActiveBand.Name = "tbarActiveBand"
        Me.tbarActiveBand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbarActiveBand.Size = New System.Drawing.Size(184, 18)
        Me.tbarActiveBand.SmallChange = 5
        Me.tbarActiveBand.TabIndex = 65
        Me.tbarActiveBand.TickFrequency = 25
        Me.tbarActiveBand.Value = 1
        '
        'tBarBandSummaryBarEnd
        '
        Me.tBarBandSummaryBarEnd.AutoSize = False
        Me.tBarBandSummaryBarEnd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tBarBandSummaryBarEnd.LargeChange = 10
        Me.tBarBandSummaryBarEnd.Location = New System.Drawing.Point(124, 37)
        Me.tBarBandSummaryBarEnd.Maximum = 255
        Me.tBarBandSummaryBarEnd.Name = "tBarBandSummaryBarEnd"
        Me.tBarBandSummaryBarEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBarBandSummaryBarEnd.Size = New System.Drawing.Size(184, 18)
        Me.tBarBandSummaryBarEnd.SmallChange = 5
        Me.tBarBandSummaryBarEnd.TabIndex = 59
        Me.tBarBandSummaryBarEnd.TickFrequency = 25
        Me.tBarBandSummaryBarEnd.Value = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(46, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "Active Band"
        '
        'pbxBandSummaryBarEnd
        '
        Me.pbxBandSummaryBarEnd.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxBandSummaryBarEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxBandSummaryBarEnd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxBandSummaryBarEnd.Location = New System.Drawing.Point(5, 35)
        Me.pbxBandSummaryBarEnd.Name = "pbxBandSummaryBarEnd"
        Me.pbxBandSummaryBarEnd.Size = New System.Drawing.Size(39, 20)
        Me.pbxBandSummaryBarEnd.TabIndex = 60
        Me.pbxBandSummaryBarEnd.TabStop = False
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.Location = New System.Drawing.Point(46, 58)
        Me.Label129.Name = "Label129"
        Me.Label129.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label129.Size = New System.Drawing.Size(54, 13)
        Me.Label129.TabIndex = 63
        Me.Label129.Text = "To Parent"
        '
        'lblSummaryBarEnd
        '
        Me.lblSummaryBarEnd.AutoSize = True
        Me.lblSummaryBarEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSummaryBarEnd.Location = New System.Drawing.Point(308, 42)
        Me.lblSummaryBarEnd.Name = "lblSummaryBarEnd"
        Me.lblSummaryBarEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSummaryBarEnd.Size = New System.Drawing.Size(33, 13)
        Me.lblSummaryBarEnd.TabIndex = 61
        Me.lblSummaryBarEnd.Text = "100%"
        '
        'lblSummaryBarToParent
        '
        Me.lblSummaryBarToParent.AutoSize = True
        Me.lblSummaryBarToParent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSummaryBarToParent.Location = New System.Drawing.Point(308, 61)
        Me.lblSummaryBarToParent.Name = "lblSummaryBarToParent"
        Me.lblSummaryBarToParent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSummaryBarToParent.Size = New System.Drawing.Size(33, 13)
        Me.lblSummaryBarToParent.TabIndex = 58
        Me.lblSummaryBarToParent.Text = "100%"
        '
        'pbxBandSummaryBarToParent
        '
        Me.pbxBandSummaryBarToParent.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxBandSummaryBarToParent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxBandSummaryBarToParent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxBandSummaryBarToParent.Location = New System.Drawing.Point(5, 55)
        Me.pbxBandSummaryBarToParent.Name = "pbxBandSummaryBarToParent"
        Me.pbxBandSummaryBarToParent.Size = New System.Drawing.Size(39, 20)
        Me.pbxBandSummaryBarToParent.TabIndex = 57
        Me.pbxBandSummaryBarToParent.TabStop = False
        '
        'lblWorkCompletedColor
        '
        Me.lblWorkCompletedColor.AutoSize = True
        Me.lblWorkCompletedColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkCompletedColor.Location = New System.Drawing.Point(46, 78)
        Me.lblWorkCompletedColor.Name = "lblWorkCompletedColor"
        Me.lblWorkCompletedColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWorkCompletedColor.Size = New System.Drawing.Size(78, 13)
        Me.lblWorkCompletedColor.TabIndex = 12
        Me.lblWorkCompletedColor.Text = "Row Backgrnd"
        '
        'tBarBandSummaryBarToParent
        '
        Me.tBarBandSummaryBarToParent.AutoSize = False
        Me.tBarBandSummaryBarToParent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tBarBandSummaryBarToParent.LargeChange = 10
        Me.tBarBandSummaryBarToParent.Location = New System.Drawing.Point(124, 57)
        Me.tBarBandSummaryBarToParent.Maximum = 255
        Me.tBarBandSummaryBarToParent.Name = "tBarBandSummaryBarToParent"
        Me.tBarBandSummaryBarToParent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tBarBandSummaryBarToParent.Size = New System.Drawing.Size(184, 18)
        Me.tBarBandSummaryBarToParent.SmallChange = 5
        Me.tBarBandSummaryBarToParent.TabIndex = 56
        Me.tBarBandSummaryBarToParent.TickFrequency = 25
        Me.tBarBandSummaryBarToParent.Value = 1
        '
        'tbarBandRowBackground
        '
        Me.tbarBandRowBackground.AutoSize = False
        Me.tbarBandRowBackground.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarBandRowBackground.LargeChange = 10
        Me.tbarBandRowBackground.Location = New System.Drawing.Point(124, 76)
        Me.tbarBandRowBackground.Maximum = 255
        Me.tbarBandRowBackground.Name = "tbarBandRowBackground"
        Me.tbarBandRowBackground.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbarBandRowBackground.Size = New System.Drawing.Size(184, 18)
        Me.tbarBandRowBackground.SmallChange = 5
        Me.tbarBandRowBackground.TabIndex = 29
        Me.tbarBandRowBackground.TickFrequency = 25
        Me.tbarBandRowBackground.Value = 1
        '
        'lblBandRowBackground
        '
        Me.lblBandRowBackground.AutoSize = True
        Me.lblBandRowBackground.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBandRowBackground.Location = New System.Drawing.Point(308, 79)
        Me.lblBandRowBackground.Name = "lblBandRowBackground"
        Me.lblBandRowBackground.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBandRowBackground.Size = New System.Drawing.Size(33, 13)
        Me.lblBandRowBackground.TabIndex = 47
        Me.lblBandRowBackground.Text = "100%"
        '
        'pbxBandRowBackground
        '
        Me.pbxBandRowBackground.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxBandRowBackground.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxBandRowBackground.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxBandRowBackground.Location = New System.Drawing.Point(5, 75)
        Me.pbxBandRowBackground.Name = "pbxBandRowBackground"
        Me.pbxBandRowBackground.Size = New System.Drawing.Size(39, 20)
        Me.pbxBandRowBackground.TabIndex = 37
        Me.pbxBandRowBackground.TabStop = False
        '
        'tabBandCustomColors
        '
        Me.tabBandCustomColors.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabBandCustomColors.Controls.Add(Me.nudBandSummaryBarEndCustomHeight)
        Me.tabBandCustomColors.Controls.Add(Me.Label7)
        Me.tabBandCustomColors.Controls.Add(Me.cboBandSummaryBarEndCustomLineStyle)
        Me.tabBandCustomColors.Controls.Add(Me.nudBandSummaryBarEndCustomWidth)
        Me.tabBandCustomColors.Controls.Add(Me.Label9)
        Me.tabBandCustomColors.Controls.Add(Me.cboBandSummaryBarCustomLineStyle)
        Me.tabBandCustomColors.Controls.Add(Me.nudBandSummaryBarCustomWidth)
        Me.tabBandCustomColors.Controls.Add(Me.Label10)
        Me.tabBandCustomColors.Controls.Add(Me.Label11)
        Me.tabBandCustomColors.Controls.Add(Me.Label12)
        Me.tabBandCustomColors.Controls.Add(Me.Label13)
        Me.tabBandCustomColors.Controls.Add(Me.rbnUseCustomColors)
        Me.tabBandCustomColors.Controls.Add(Me.rbnUseDefaultColors)
        Me.tabBandCustomColors.Controls.Add(Me.tbarBandSummaryBarCustom)
        Me.tabBandCustomColors.Controls.Add(Me.Label3)
        Me.tabBandCustomColors.Controls.Add(Me.pbxBandSummaryBarCustom)
        Me.tabBandCustomColors.Controls.Add(Me.lblSummaryBarCustom)
        Me.tabBandCustomColors.Controls.Add(Me.Label8)
        Me.tabBandCustomColors.Controls.Add(Me.tbarBandSummaryBarEndCustom)
        Me.tabBandCustomColors.Controls.Add(Me.pbxBandSummaryBarEndCustom)
        Me.tabBandCustomColors.Controls.Add(Me.lblSummaryBarEndCustom)
        Me.tabBandCustomColors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabBandCustomColors.Location = New System.Drawing.Point(4, 22)
        Me.tabBandCustomColors.Name = "tabBandCustomColors"
        Me.tabBandCustomColors.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBandCustomColors.Size = New System.Drawing.Size(345, 216)
        Me.tabBandCustomColors.TabIndex = 1
        Me.tabBandCustomColors.Text = "Custom Settings-Selected Band"
        Me.tabBandCustomColors.UseVisualStyleBackColor = True
        '
        'nudBandSummaryBarEndCustomHeight
        '
        Me.nudBandSummaryBarEndCustomHeight.DecimalPlaces = 2
        Me.nudBandSummaryBarEndCustomHeight.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBandSummaryBarEndCustomHeight.Location = New System.Drawing.Point(275, 182)
        Me.nudBandSummaryBarEndCustomHeight.Maximum = New Decimal(New Integer() {20, 0, 0, 65536})
        Me.nudBandSummaryBarEndCustomHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudBandSummaryBarEndCustomHeight.Name = "nudBandSummaryBarEndCustomHeight"
        Me.nudBandSummaryBarEndCustomHeight.Size = New System.Drawing.Size(57, 20)
        Me.nudBandSummaryBarEndCustomHeight.TabIndex = 81
        Me.nudBandSummaryBarEndCustomHeight.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(319, 166)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 13)
        Me.Label7.TabIndex = 83
        Me.Label7.Text = "in"
        '
        'cboBandSummaryBarEndCustomLineStyle
        '
        Me.cboBandSummaryBarEndCustomLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBandSummaryBarEndCustomLineStyle.FormattingEnabled = True
        Me.cboBandSummaryBarEndCustomLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboBandSummaryBarEndCustomLineStyle.Location = New System.Drawing.Point(67, 181)
        Me.cboBandSummaryBarEndCustomLineStyle.Name = "cboBandSummaryBarEndCustomLineStyle"
        Me.cboBandSummaryBarEndCustomLineStyle.Size = New System.Drawing.Size(111, 21)
        Me.cboBandSummaryBarEndCustomLineStyle.TabIndex = 80
        '
        'nudBandSummaryBarEndCustomWidth
        '
        Me.nudBandSummaryBarEndCustomWidth.DecimalPlaces = 2
        Me.nudBandSummaryBarEndCustomWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBandSummaryBarEndCustomWidth.Location = New System.Drawing.Point(195, 182)
        Me.nudBandSummaryBarEndCustomWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudBandSummaryBarEndCustomWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBandSummaryBarEndCustomWidth.Name = "nudBandSummaryBarEndCustomWidth"
        Me.nudBandSummaryBarEndCustomWidth.Size = New System.Drawing.Size(57, 20)
        Me.nudBandSummaryBarEndCustomWidth.TabIndex = 79
        Me.nudBandSummaryBarEndCustomWidth.Value = New Decimal(New Integer() {3, 0, 0, 131072})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(270, 166)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 82
        Me.Label9.Text = "Height:"
        '
        'cboBandSummaryBarCustomLineStyle
        '
        Me.cboBandSummaryBarCustomLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBandSummaryBarCustomLineStyle.FormattingEnabled = True
        Me.cboBandSummaryBarCustomLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboBandSummaryBarCustomLineStyle.Location = New System.Drawing.Point(67, 154)
        Me.cboBandSummaryBarCustomLineStyle.Name = "cboBandSummaryBarCustomLineStyle"
        Me.cboBandSummaryBarCustomLineStyle.Size = New System.Drawing.Size(111, 21)
        Me.cboBandSummaryBarCustomLineStyle.TabIndex = 77
        '
        'nudBandSummaryBarCustomWidth
        '
        Me.nudBandSummaryBarCustomWidth.DecimalPlaces = 2
        Me.nudBandSummaryBarCustomWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBandSummaryBarCustomWidth.Location = New System.Drawing.Point(195, 154)
        Me.nudBandSummaryBarCustomWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudBandSummaryBarCustomWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBandSummaryBarCustomWidth.Name = "nudBandSummaryBarCustomWidth"
        Me.nudBandSummaryBarCustomWidth.Size = New System.Drawing.Size(57, 20)
        Me.nudBandSummaryBarCustomWidth.TabIndex = 74
        Me.nudBandSummaryBarCustomWidth.Value = New Decimal(New Integer() {3, 0, 0, 131072})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(237, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = "in"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(191, 141)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 75
        Me.Label11.Text = "Width:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 184)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "End Style:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 157)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "Horiz Style:"
        '
        'rbnUseCustomColors
        '
        Me.rbnUseCustomColors.AutoSize = True
        Me.rbnUseCustomColors.Location = New System.Drawing.Point(186, 4)
        Me.rbnUseCustomColors.Name = "rbnUseCustomColors"
        Me.rbnUseCustomColors.Size = New System.Drawing.Size(131, 17)
        Me.rbnUseCustomColors.TabIndex = 72
        Me.rbnUseCustomColors.TabStop = True
        Me.rbnUseCustomColors.Text = "Use Custom Colors"
        Me.rbnUseCustomColors.UseVisualStyleBackColor = True
        '
        'rbnUseDefaultColors
        '
        Me.rbnUseDefaultColors.AutoSize = True
        Me.rbnUseDefaultColors.Location = New System.Drawing.Point(15, 4)
        Me.rbnUseDefaultColors.Name = "rbnUseDefaultColors"
        Me.rbnUseDefaultColors.Size = New System.Drawing.Size(131, 17)
        Me.rbnUseDefaultColors.TabIndex = 71
        Me.rbnUseDefaultColors.TabStop = True
        Me.rbnUseDefaultColors.Text = "Use Default Colors"
        Me.rbnUseDefaultColors.UseVisualStyleBackColor = True
        '
        'tbarBandSummaryBarCustom
        '
        Me.tbarBandSummaryBarCustom.AutoSize = False
        Me.tbarBandSummaryBarCustom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarBandSummaryBarCustom.LargeChange = 10
        Me.tbarBandSummaryBarCustom.Location = New System.Drawing.Point(123, 28)
        Me.tbarBandSummaryBarCustom.Maximum = 255
        Me.tbarBandSummaryBarCustom.Name = "tbarBandSummaryBarCustom"
        Me.tbarBandSummaryBarCustom.Size = New System.Drawing.Size(184, 18)
        Me.tbarBandSummaryBarCustom.SmallChange = 5
        Me.tbarBandSummaryBarCustom.TabIndex = 64
        Me.tbarBandSummaryBarCustom.TickFrequency = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(45, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Summary Bar"
        '
        'pbxBandSummaryBarCustom
        '
        Me.pbxBandSummaryBarCustom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxBandSummaryBarCustom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxBandSummaryBarCustom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxBandSummaryBarCustom.Location = New System.Drawing.Point(4, 25)
        Me.pbxBandSummaryBarCustom.Name = "pbxBandSummaryBarCustom"
        Me.pbxBandSummaryBarCustom.Size = New System.Drawing.Size(39, 20)
        Me.pbxBandSummaryBarCustom.TabIndex = 65
        Me.pbxBandSummaryBarCustom.TabStop = False
        '
        'lblSummaryBarCustom
        '
        Me.lblSummaryBarCustom.AutoSize = True
        Me.lblSummaryBarCustom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSummaryBarCustom.Location = New System.Drawing.Point(307, 33)
        Me.lblSummaryBarCustom.Name = "lblSummaryBarCustom"
        Me.lblSummaryBarCustom.Size = New System.Drawing.Size(33, 13)
        Me.lblSummaryBarCustom.TabIndex = 66
        Me.lblSummaryBarCustom.Text = "100%"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(45, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 70
        Me.Label8.Text = "Summary End"
        '
        'tbarBandSummaryBarEndCustom
        '
        Me.tbarBandSummaryBarEndCustom.AutoSize = False
        Me.tbarBandSummaryBarEndCustom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarBandSummaryBarEndCustom.LargeChange = 10
        Me.tbarBandSummaryBarEndCustom.Location = New System.Drawing.Point(123, 47)
        Me.tbarBandSummaryBarEndCustom.Maximum = 255
        Me.tbarBandSummaryBarEndCustom.Name = "tbarBandSummaryBarEndCustom"
        Me.tbarBandSummaryBarEndCustom.Size = New System.Drawing.Size(184, 18)
        Me.tbarBandSummaryBarEndCustom.SmallChange = 5
        Me.tbarBandSummaryBarEndCustom.TabIndex = 67
        Me.tbarBandSummaryBarEndCustom.TickFrequency = 25
        Me.tbarBandSummaryBarEndCustom.Value = 1
        '
        'pbxBandSummaryBarEndCustom
        '
        Me.pbxBandSummaryBarEndCustom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxBandSummaryBarEndCustom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxBandSummaryBarEndCustom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxBandSummaryBarEndCustom.Location = New System.Drawing.Point(4, 45)
        Me.pbxBandSummaryBarEndCustom.Name = "pbxBandSummaryBarEndCustom"
        Me.pbxBandSummaryBarEndCustom.Size = New System.Drawing.Size(39, 20)
        Me.pbxBandSummaryBarEndCustom.TabIndex = 68
        Me.pbxBandSummaryBarEndCustom.TabStop = False
        '
        'lblSummaryBarEndCustom
        '
        Me.lblSummaryBarEndCustom.AutoSize = True
        Me.lblSummaryBarEndCustom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSummaryBarEndCustom.Location = New System.Drawing.Point(307, 52)
        Me.lblSummaryBarEndCustom.Name = "lblSummaryBarEndCustom"
        Me.lblSummaryBarEndCustom.Size = New System.Drawing.Size(33, 13)
        Me.lblSummaryBarEndCustom.TabIndex = 69
        Me.lblSummaryBarEndCustom.Text = "100%"
        '
        'chkUseBandIdforWBS
        '
        Me.chkUseBandIdforWBS.AutoSize = True
        Me.chkUseBandIdforWBS.Location = New System.Drawing.Point(245, 30)
        Me.chkUseBandIdforWBS.Name = "chkUseBandIdforWBS"
        Me.chkUseBandIdforWBS.Size = New System.Drawing.Size(102, 17)
        Me.chkUseBandIdforWBS.TabIndex = 77
        Me.chkUseBandIdforWBS.Text = "Use ID for WBS"
        Me.chkUseBandIdforWBS.UseVisualStyleBackColor = True
        '
        'frmPropertiesBand
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(353, 570)
        Me.Controls.Add(Me.chkUseBandIdforWBS)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.chkMaintainTrendData)
        Me.Controls.Add(Me.GroupBox33)
        Me.Controls.Add(Me.txtGUID)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.btnDalreliaUsers)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.gbxBandOptions)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPropertiesBand"
        Me.Text = "Band Properties"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbxBandOptions.ResumeLayout(False)
        CType(Me.pbxBandSummaryBarStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBandSummaryBarEndHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBandSummaryBarEndWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBandSummaryBarWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        CType(Me.nudBandSummaryBarToParentWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tabBandDefaultColors.ResumeLayout(False)
        Me.tabBandDefaultColors.PerformLayout()
        CType(Me.pbxSelectedBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarSelectedBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarBandSummaryBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBandSummaryBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxActiveBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarActiveBand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBarBandSummaryBarEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBandSummaryBarEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBandSummaryBarToParent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tBarBandSummaryBarToParent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarBandRowBackground, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBandRowBackground, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBandCustomColors.ResumeLayout(False)
        Me.tabBandCustomColors.PerformLayout()
        CType(Me.nudBandSummaryBarEndCustomHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBandSummaryBarEndCustomWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudBandSummaryBarCustomWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarBandSummaryBarCustom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBandSummaryBarCustom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarBandSummaryBarEndCustom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxBandSummaryBarEndCustom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
