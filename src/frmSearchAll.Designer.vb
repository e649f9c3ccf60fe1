Partial Class frmSearchAll
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchAll))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnTopmost = New System.Windows.Forms.Button()
        Me.btnResetAll = New System.Windows.Forms.Button()
        Me.lblBandsFound = New System.Windows.Forms.Label()
        Me.lblActivitiesFound = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.gbxDisplaySearchSelection = New System.Windows.Forms.GroupBox()
        Me.chkHideAllUnSelected = New System.Windows.Forms.CheckBox()
        Me.chkHideAllSelected = New System.Windows.Forms.CheckBox()
        Me.btnLoadSearchSelection = New System.Windows.Forms.Button()
        Me.btnSaveSearchSelection = New System.Windows.Forms.Button()
        Me.btnClearSelected = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.tabcontrolSearchAll = New System.Windows.Forms.TabControl()
        Me.tabActivityNumber = New System.Windows.Forms.TabPage()
        Me.gbxActivityNumberSearchOutput = New System.Windows.Forms.GroupBox()
        Me.rbnActivityNumberResultDeSelect = New System.Windows.Forms.RadioButton()
        Me.rbnActivityNumberResultSelect = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnResetActNumber = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbnActivityNumberSearchSourceCurSel = New System.Windows.Forms.RadioButton()
        Me.rbnActivityNumberSearchSourceAll = New System.Windows.Forms.RadioButton()
        Me.gbxByActivityNumber = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtActivityNumberEndRange = New System.Windows.Forms.TextBox()
        Me.txtActivityNumberStartRange = New System.Windows.Forms.TextBox()
        Me.txtActivityNumber = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tabActivityName = New System.Windows.Forms.TabPage()
        Me.gbxActivityNameSearchOutput = New System.Windows.Forms.GroupBox()
        Me.rbnActivityNameResultDeSelect = New System.Windows.Forms.RadioButton()
        Me.rbnActivityNameResultSelect = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnResetActName = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.rbnActivityNameSearchSourceCurSel = New System.Windows.Forms.RadioButton()
        Me.rbnActivityNameSearchSourceAll = New System.Windows.Forms.RadioButton()
        Me.gbxByActivityName = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtActivityName3 = New System.Windows.Forms.TextBox()
        Me.txtActivityName2 = New System.Windows.Forms.TextBox()
        Me.chkActivityNameIgnoreCase = New System.Windows.Forms.CheckBox()
        Me.txtActivityName1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.gbxActivityNameSearchMethod = New System.Windows.Forms.GroupBox()
        Me.rbnActivityNameContainingAny = New System.Windows.Forms.RadioButton()
        Me.rbnActivityNameContainingAll = New System.Windows.Forms.RadioButton()
        Me.tabActivityClass = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnResetActClass = New System.Windows.Forms.Button()
        Me.gbxActivityClassSearchOutput = New System.Windows.Forms.GroupBox()
        Me.rbnActivityClassResultDeSelect = New System.Windows.Forms.RadioButton()
        Me.rbnActivityClassResultSelect = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.rbnActivityClassSearchSourceCurSel = New System.Windows.Forms.RadioButton()
        Me.rbnActivityClassSearchSourceAll = New System.Windows.Forms.RadioButton()
        Me.gbxByActivityClass = New System.Windows.Forms.GroupBox()
        Me.lvwClasses = New System.Windows.Forms.ListView()
        Me.chNumber = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chGUID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.tabActivityID = New System.Windows.Forms.TabPage()
        Me.gbxActivityIDSearchResultOutput = New System.Windows.Forms.GroupBox()
        Me.rbnActivityIDResultDeSelect = New System.Windows.Forms.RadioButton()
        Me.rbnActivityIDResultSelect = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btnResetActID = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.rbnActivityIDSearchSourceCurSel = New System.Windows.Forms.RadioButton()
        Me.rbnActivityIDSearchSourceAll = New System.Windows.Forms.RadioButton()
        Me.gbxByActivityID = New System.Windows.Forms.GroupBox()
        Me.chkActivityIDIgnoreCase = New System.Windows.Forms.CheckBox()
        Me.txtActivityID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabActivityCode = New System.Windows.Forms.TabPage()
        Me.gbxActivityCodeSearchOutput = New System.Windows.Forms.GroupBox()
        Me.rbnActivityCodeResultDeSelect = New System.Windows.Forms.RadioButton()
        Me.rbnActivityCodeResultSelect = New System.Windows.Forms.RadioButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.btnResetActCode = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.rbnActivityCodeSearchSourceCurSel = New System.Windows.Forms.RadioButton()
        Me.rbnActivityCodeSearchSourceAll = New System.Windows.Forms.RadioButton()
        Me.gbxbyActivityCodes = New System.Windows.Forms.GroupBox()
        Me.cboSearchCode3 = New System.Windows.Forms.ComboBox()
        Me.cboSearchCode2 = New System.Windows.Forms.ComboBox()
        Me.cboSearchCode1 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.gbxActivityCodeSearchMethod = New System.Windows.Forms.GroupBox()
        Me.rbnActivityCodeContaining = New System.Windows.Forms.RadioButton()
        Me.rbnActivityCodeAnySequence = New System.Windows.Forms.RadioButton()
        Me.rbnActivityCodeInSequence = New System.Windows.Forms.RadioButton()
        Me.tabBandName = New System.Windows.Forms.TabPage()
        Me.gbxBandNameSearchOutput = New System.Windows.Forms.GroupBox()
        Me.rbnBandNameResultDeSelect = New System.Windows.Forms.RadioButton()
        Me.rbnBandNameResultSelect = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnResetBandName = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.rbnBandNameSearchSourceCurSel = New System.Windows.Forms.RadioButton()
        Me.rbnBandNameSearchSourceAll = New System.Windows.Forms.RadioButton()
        Me.gbxByBandName = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtBandNameSearchField3 = New System.Windows.Forms.TextBox()
        Me.txtBandNameSearchField2 = New System.Windows.Forms.TextBox()
        Me.chkBandNameIgnoreCase = New System.Windows.Forms.CheckBox()
        Me.txtBandNameSearchField1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.gbxBandNameSearchMethod = New System.Windows.Forms.GroupBox()
        Me.rbnBandNameContainingAny = New System.Windows.Forms.RadioButton()
        Me.rbnBandNameContainingAll = New System.Windows.Forms.RadioButton()
        Me.tabResourceName = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnResetResourceName = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbnResourceNameResultDeSelect = New System.Windows.Forms.RadioButton()
        Me.rbnResourceNameResultSelect = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbnResourceNameSearchSourceCurSel = New System.Windows.Forms.RadioButton()
        Me.rbnResourceNameSearchSourceAll = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtResourceName3 = New System.Windows.Forms.TextBox()
        Me.txtResourceName2 = New System.Windows.Forms.TextBox()
        Me.chkResourceNameIgnoreCase = New System.Windows.Forms.CheckBox()
        Me.txtResourceName1 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbnResourceNameContainingAny = New System.Windows.Forms.RadioButton()
        Me.rbnResourceNameContainingAll = New System.Windows.Forms.RadioButton()
        Me.tabWBS = New System.Windows.Forms.TabPage()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.btnResetWbsName = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.rbnWbsNameResultDeSelect = New System.Windows.Forms.RadioButton()
        Me.rbnWbsNameResultSelect = New System.Windows.Forms.RadioButton()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.rbnWbsNameSearchSourceCurSel = New System.Windows.Forms.RadioButton()
        Me.rbnWbsNameSearchSourceAll = New System.Windows.Forms.RadioButton()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtWBSName3 = New System.Windows.Forms.TextBox()
        Me.txtWBSName2 = New System.Windows.Forms.TextBox()
        Me.chkWbsNameIgnoreCase = New System.Windows.Forms.CheckBox()
        Me.txtWBSName1 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.rbnWbsNameContainingAny = New System.Windows.Forms.RadioButton()
        Me.rbnWbsNameContainingAll = New System.Windows.Forms.RadioButton()
        Me.lvwSearchCriteria = New System.Windows.Forms.ListView()
        Me.chType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chInput = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSearch1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSearch2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSearch3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chIgnoreCase = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chSearchMethod = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chOutputSelect = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnCreateTable = New System.Windows.Forms.Button()
        Me.btnMoveDn = New System.Windows.Forms.Button()
        Me.btnMoveUp = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.gbxDisplaySearchSelection.SuspendLayout()
        Me.tabcontrolSearchAll.SuspendLayout()
        Me.tabActivityNumber.SuspendLayout()
        Me.gbxActivityNumberSearchOutput.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.gbxByActivityNumber.SuspendLayout()
        Me.tabActivityName.SuspendLayout()
        Me.gbxActivityNameSearchOutput.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.gbxByActivityName.SuspendLayout()
        Me.gbxActivityNameSearchMethod.SuspendLayout()
        Me.tabActivityClass.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.gbxActivityClassSearchOutput.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.gbxByActivityClass.SuspendLayout()
        Me.tabActivityID.SuspendLayout()
        Me.gbxActivityIDSearchResultOutput.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.gbxByActivityID.SuspendLayout()
        Me.tabActivityCode.SuspendLayout()
        Me.gbxActivityCodeSearchOutput.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.gbxbyActivityCodes.SuspendLayout()
        Me.gbxActivityCodeSearchMethod.SuspendLayout()
        Me.tabBandName.SuspendLayout()
        Me.gbxBandNameSearchOutput.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.gbxByBandName.SuspendLayout()
        Me.gbxBandNameSearchMethod.SuspendLayout()
        Me.tabResourceName.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tabWBS.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnTopmost)
        Me.Panel1.Controls.Add(Me.btnResetAll)
        Me.Panel1.Controls.Add(Me.lblBandsFound)
        Me.Panel1.Controls.Add(Me.lblActivitiesFound)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.gbxDisplaySearchSelection)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 398)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(508, 64)
        Me.Panel1.TabIndex = 0
        '
        'btnTopmost
        '
        Me.btnTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopmost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnTopmost.Image = My.Resources.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(3, 35)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 27)
        Me.btnTopmost.TabIndex = 27
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'btnResetAll
        '
        Me.btnResetAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResetAll.BackColor = System.Drawing.Color.OrangeRed
        Me.btnResetAll.ForeColor = System.Drawing.Color.White
        Me.btnResetAll.Location = New System.Drawing.Point(358, 37)
        Me.btnResetAll.Name = "btnResetAll"
        Me.btnResetAll.Size = New System.Drawing.Size(75, 23)
        Me.btnResetAll.TabIndex = 26
        Me.btnResetAll.Text = "Reset All"
        Me.btnResetAll.UseVisualStyleBackColor = False
        '
        'lblBandsFound
        '
        Me.lblBandsFound.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBandsFound.AutoSize = True
        Me.lblBandsFound.Location = New System.Drawing.Point(228, 42)
        Me.lblBandsFound.Name = "lblBandsFound"
        Me.lblBandsFound.Size = New System.Drawing.Size(91, 13)
        Me.lblBandsFound.TabIndex = 25
        Me.lblBandsFound.Text = "0 Bands Selected"
        '
        'lblActivitiesFound
        '
        Me.lblActivitiesFound.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblActivitiesFound.AutoSize = True
        Me.lblActivitiesFound.Location = New System.Drawing.Point(71, 42)
        Me.lblActivitiesFound.Name = "lblActivitiesFound"
        Me.lblActivitiesFound.Size = New System.Drawing.Size(103, 13)
        Me.lblActivitiesFound.TabIndex = 21
        Me.lblActivitiesFound.Text = "0 Activities Selected"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.Crimson
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(451, 37)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(54, 23)
        Me.btnClose.TabIndex = 20
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'gbxDisplaySearchSelection
        '
        Me.gbxDisplaySearchSelection.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.gbxDisplaySearchSelection.Controls.Add(Me.chkHideAllUnSelected)
        Me.gbxDisplaySearchSelection.Controls.Add(Me.chkHideAllSelected)
        Me.gbxDisplaySearchSelection.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbxDisplaySearchSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDisplaySearchSelection.Location = New System.Drawing.Point(0, 0)
        Me.gbxDisplaySearchSelection.Name = "gbxDisplaySearchSelection"
        Me.gbxDisplaySearchSelection.Size = New System.Drawing.Size(508, 35)
        Me.gbxDisplaySearchSelection.TabIndex = 15
        Me.gbxDisplaySearchSelection.TabStop = False
        Me.gbxDisplaySearchSelection.Text = "Display Search Selection:"
        '
        'chkHideAllUnSelected
        '
        Me.chkHideAllUnSelected.AutoSize = True
        Me.chkHideAllUnSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideAllUnSelected.Location = New System.Drawing.Point(176, 16)
        Me.chkHideAllUnSelected.Name = "chkHideAllUnSelected"
        Me.chkHideAllUnSelected.Size = New System.Drawing.Size(164, 17)
        Me.chkHideAllUnSelected.TabIndex = 8
        Me.chkHideAllUnSelected.Text = "Hide All Search Not Selected"
        Me.chkHideAllUnSelected.UseVisualStyleBackColor = True
        '
        'chkHideAllSelected
        '
        Me.chkHideAllSelected.AutoSize = True
        Me.chkHideAllSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideAllSelected.Location = New System.Drawing.Point(10, 16)
        Me.chkHideAllSelected.Name = "chkHideAllSelected"
        Me.chkHideAllSelected.Size = New System.Drawing.Size(151, 17)
        Me.chkHideAllSelected.TabIndex = 7
        Me.chkHideAllSelected.Text = "Hide All Search Selections"
        Me.chkHideAllSelected.UseVisualStyleBackColor = True
        '
        'btnLoadSearchSelection
        '
        Me.btnLoadSearchSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLoadSearchSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadSearchSelection.Location = New System.Drawing.Point(61, 5)
        Me.btnLoadSearchSelection.Name = "btnLoadSearchSelection"
        Me.btnLoadSearchSelection.Size = New System.Drawing.Size(51, 23)
        Me.btnLoadSearchSelection.TabIndex = 24
        Me.btnLoadSearchSelection.Text = "Load"
        Me.btnLoadSearchSelection.UseVisualStyleBackColor = True
        '
        'btnSaveSearchSelection
        '
        Me.btnSaveSearchSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveSearchSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveSearchSelection.Location = New System.Drawing.Point(4, 5)
        Me.btnSaveSearchSelection.Name = "btnSaveSearchSelection"
        Me.btnSaveSearchSelection.Size = New System.Drawing.Size(51, 23)
        Me.btnSaveSearchSelection.TabIndex = 23
        Me.btnSaveSearchSelection.Text = "Save"
        Me.btnSaveSearchSelection.UseVisualStyleBackColor = True
        '
        'btnClearSelected
        '
        Me.btnClearSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearSelected.BackColor = System.Drawing.Color.Gold
        Me.btnClearSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearSelected.Location = New System.Drawing.Point(323, 5)
        Me.btnClearSelected.Name = "btnClearSelected"
        Me.btnClearSelected.Size = New System.Drawing.Size(55, 23)
        Me.btnClearSelected.TabIndex = 22
        Me.btnClearSelected.Text = "Clear"
        Me.btnClearSelected.UseVisualStyleBackColor = False
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.BackColor = System.Drawing.Color.Green
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.White
        Me.btnSearch.Location = New System.Drawing.Point(449, 5)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(55, 23)
        Me.btnSearch.TabIndex = 19
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'tabcontrolSearchAll
        '
        Me.tabcontrolSearchAll.Controls.Add(Me.tabActivityNumber)
        Me.tabcontrolSearchAll.Controls.Add(Me.tabActivityName)
        Me.tabcontrolSearchAll.Controls.Add(Me.tabActivityClass)
        Me.tabcontrolSearchAll.Controls.Add(Me.tabActivityID)
        Me.tabcontrolSearchAll.Controls.Add(Me.tabActivityCode)
        Me.tabcontrolSearchAll.Controls.Add(Me.tabBandName)
        Me.tabcontrolSearchAll.Controls.Add(Me.tabResourceName)
        Me.tabcontrolSearchAll.Controls.Add(Me.tabWBS)
        Me.tabcontrolSearchAll.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tabcontrolSearchAll.Location = New System.Drawing.Point(0, 156)
        Me.tabcontrolSearchAll.Name = "tabcontrolSearchAll"
        Me.tabcontrolSearchAll.SelectedIndex = 0
        Me.tabcontrolSearchAll.ShowToolTips = True
        Me.tabcontrolSearchAll.Size = New System.Drawing.Size(508, 242)
        Me.tabcontrolSearchAll.TabIndex = 1
        '
        'tabActivityNumber
        '
        Me.tabActivityNumber.Controls.Add(Me.gbxActivityNumberSearchOutput)
        Me.tabActivityNumber.Controls.Add(Me.Panel5)
        Me.tabActivityNumber.Controls.Add(Me.GroupBox7)
        Me.tabActivityNumber.Controls.Add(Me.gbxByActivityNumber)
        Me.tabActivityNumber.Location = New System.Drawing.Point(4, 22)
        Me.tabActivityNumber.Name = "tabActivityNumber"
        Me.tabActivityNumber.Padding = New System.Windows.Forms.Padding(3)
        Me.tabActivityNumber.Size = New System.Drawing.Size(500, 216)
        Me.tabActivityNumber.TabIndex = 3
        Me.tabActivityNumber.Text = "Act #"
        Me.tabActivityNumber.ToolTipText = "Search for Activity Number"
        Me.tabActivityNumber.UseVisualStyleBackColor = True
        '
        'gbxActivityNumberSearchOutput
        '
        Me.gbxActivityNumberSearchOutput.BackColor = System.Drawing.SystemColors.Control
        Me.gbxActivityNumberSearchOutput.Controls.Add(Me.rbnActivityNumberResultDeSelect)
        Me.gbxActivityNumberSearchOutput.Controls.Add(Me.rbnActivityNumberResultSelect)
        Me.gbxActivityNumberSearchOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxActivityNumberSearchOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxActivityNumberSearchOutput.Location = New System.Drawing.Point(205, 3)
        Me.gbxActivityNumberSearchOutput.Name = "gbxActivityNumberSearchOutput"
        Me.gbxActivityNumberSearchOutput.Size = New System.Drawing.Size(232, 42)
        Me.gbxActivityNumberSearchOutput.TabIndex = 23
        Me.gbxActivityNumberSearchOutput.TabStop = False
        Me.gbxActivityNumberSearchOutput.Text = "Search Result Output"
        '
        'rbnActivityNumberResultDeSelect
        '
        Me.rbnActivityNumberResultDeSelect.AutoSize = True
        Me.rbnActivityNumberResultDeSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityNumberResultDeSelect.Location = New System.Drawing.Point(112, 19)
        Me.rbnActivityNumberResultDeSelect.Name = "rbnActivityNumberResultDeSelect"
        Me.rbnActivityNumberResultDeSelect.Size = New System.Drawing.Size(117, 17)
        Me.rbnActivityNumberResultDeSelect.TabIndex = 6
        Me.rbnActivityNumberResultDeSelect.TabStop = True
        Me.rbnActivityNumberResultDeSelect.Text = "De-Select Activities"
        Me.rbnActivityNumberResultDeSelect.UseVisualStyleBackColor = True
        '
        'rbnActivityNumberResultSelect
        '
        Me.rbnActivityNumberResultSelect.AutoSize = True
        Me.rbnActivityNumberResultSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityNumberResultSelect.Location = New System.Drawing.Point(6, 19)
        Me.rbnActivityNumberResultSelect.Name = "rbnActivityNumberResultSelect"
        Me.rbnActivityNumberResultSelect.Size = New System.Drawing.Size(100, 17)
        Me.rbnActivityNumberResultSelect.TabIndex = 4
        Me.rbnActivityNumberResultSelect.TabStop = True
        Me.rbnActivityNumberResultSelect.Text = "Select Activities"
        Me.rbnActivityNumberResultSelect.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.Controls.Add(Me.btnResetActNumber)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(437, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(60, 42)
        Me.Panel5.TabIndex = 31
        '
        'btnResetActNumber
        '
        Me.btnResetActNumber.BackColor = System.Drawing.Color.OrangeRed
        Me.btnResetActNumber.ForeColor = System.Drawing.Color.White
        Me.btnResetActNumber.Location = New System.Drawing.Point(4, 9)
        Me.btnResetActNumber.Name = "btnResetActNumber"
        Me.btnResetActNumber.Size = New System.Drawing.Size(54, 23)
        Me.btnResetActNumber.TabIndex = 8
        Me.btnResetActNumber.Text = "Reset"
        Me.btnResetActNumber.UseVisualStyleBackColor = False
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox7.Controls.Add(Me.rbnActivityNumberSearchSourceCurSel)
        Me.GroupBox7.Controls.Add(Me.rbnActivityNumberSearchSourceAll)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(202, 42)
        Me.GroupBox7.TabIndex = 30
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Search Source"
        '
        'rbnActivityNumberSearchSourceCurSel
        '
        Me.rbnActivityNumberSearchSourceCurSel.AutoSize = True
        Me.rbnActivityNumberSearchSourceCurSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityNumberSearchSourceCurSel.Location = New System.Drawing.Point(92, 19)
        Me.rbnActivityNumberSearchSourceCurSel.Name = "rbnActivityNumberSearchSourceCurSel"
        Me.rbnActivityNumberSearchSourceCurSel.Size = New System.Drawing.Size(106, 17)
        Me.rbnActivityNumberSearchSourceCurSel.TabIndex = 6
        Me.rbnActivityNumberSearchSourceCurSel.TabStop = True
        Me.rbnActivityNumberSearchSourceCurSel.Text = "Current Selection"
        Me.rbnActivityNumberSearchSourceCurSel.UseVisualStyleBackColor = True
        '
        'rbnActivityNumberSearchSourceAll
        '
        Me.rbnActivityNumberSearchSourceAll.AutoSize = True
        Me.rbnActivityNumberSearchSourceAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityNumberSearchSourceAll.Location = New System.Drawing.Point(6, 19)
        Me.rbnActivityNumberSearchSourceAll.Name = "rbnActivityNumberSearchSourceAll"
        Me.rbnActivityNumberSearchSourceAll.Size = New System.Drawing.Size(81, 17)
        Me.rbnActivityNumberSearchSourceAll.TabIndex = 4
        Me.rbnActivityNumberSearchSourceAll.TabStop = True
        Me.rbnActivityNumberSearchSourceAll.Text = "All Activities"
        Me.rbnActivityNumberSearchSourceAll.UseVisualStyleBackColor = True
        '
        'gbxByActivityNumber
        '
        Me.gbxByActivityNumber.Controls.Add(Me.Label21)
        Me.gbxByActivityNumber.Controls.Add(Me.Label19)
        Me.gbxByActivityNumber.Controls.Add(Me.Label3)
        Me.gbxByActivityNumber.Controls.Add(Me.Label4)
        Me.gbxByActivityNumber.Controls.Add(Me.txtActivityNumberEndRange)
        Me.gbxByActivityNumber.Controls.Add(Me.txtActivityNumberStartRange)
        Me.gbxByActivityNumber.Controls.Add(Me.txtActivityNumber)
        Me.gbxByActivityNumber.Controls.Add(Me.Label2)
        Me.gbxByActivityNumber.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbxByActivityNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxByActivityNumber.Location = New System.Drawing.Point(3, 45)
        Me.gbxByActivityNumber.Name = "gbxByActivityNumber"
        Me.gbxByActivityNumber.Size = New System.Drawing.Size(494, 168)
        Me.gbxByActivityNumber.TabIndex = 24
        Me.gbxByActivityNumber.TabStop = False
        Me.gbxByActivityNumber.Text = "by Number:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Firebrick
        Me.Label21.Location = New System.Drawing.Point(270, 59)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(151, 13)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "(Leave Blank to Search All #s)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Firebrick
        Me.Label19.Location = New System.Drawing.Point(3, 59)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(203, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "(Leave # Blank to Select All #s in Range)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(364, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "End:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(270, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Start:"
        '
        'txtActivityNumberEndRange
        '
        Me.txtActivityNumberEndRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActivityNumberEndRange.Location = New System.Drawing.Point(367, 35)
        Me.txtActivityNumberEndRange.Name = "txtActivityNumberEndRange"
        Me.txtActivityNumberEndRange.Size = New System.Drawing.Size(92, 20)
        Me.txtActivityNumberEndRange.TabIndex = 5
        '
        'txtActivityNumberStartRange
        '
        Me.txtActivityNumberStartRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActivityNumberStartRange.Location = New System.Drawing.Point(273, 35)
        Me.txtActivityNumberStartRange.Name = "txtActivityNumberStartRange"
        Me.txtActivityNumberStartRange.Size = New System.Drawing.Size(88, 20)
        Me.txtActivityNumberStartRange.TabIndex = 4
        '
        'txtActivityNumber
        '
        Me.txtActivityNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActivityNumber.Location = New System.Drawing.Point(6, 35)
        Me.txtActivityNumber.Name = "txtActivityNumber"
        Me.txtActivityNumber.Size = New System.Drawing.Size(187, 20)
        Me.txtActivityNumber.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Find Activities with Number Containing:"
        '
        'tabActivityName
        '
        Me.tabActivityName.Controls.Add(Me.gbxActivityNameSearchOutput)
        Me.tabActivityName.Controls.Add(Me.Panel6)
        Me.tabActivityName.Controls.Add(Me.GroupBox8)
        Me.tabActivityName.Controls.Add(Me.gbxByActivityName)
        Me.tabActivityName.Controls.Add(Me.gbxActivityNameSearchMethod)
        Me.tabActivityName.Location = New System.Drawing.Point(4, 22)
        Me.tabActivityName.Name = "tabActivityName"
        Me.tabActivityName.Padding = New System.Windows.Forms.Padding(3)
        Me.tabActivityName.Size = New System.Drawing.Size(500, 216)
        Me.tabActivityName.TabIndex = 1
        Me.tabActivityName.Text = "Act Name"
        Me.tabActivityName.ToolTipText = "Search for Activity Name"
        Me.tabActivityName.UseVisualStyleBackColor = True
        '
        'gbxActivityNameSearchOutput
        '
        Me.gbxActivityNameSearchOutput.BackColor = System.Drawing.SystemColors.Control
        Me.gbxActivityNameSearchOutput.Controls.Add(Me.rbnActivityNameResultDeSelect)
        Me.gbxActivityNameSearchOutput.Controls.Add(Me.rbnActivityNameResultSelect)
        Me.gbxActivityNameSearchOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxActivityNameSearchOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxActivityNameSearchOutput.Location = New System.Drawing.Point(205, 3)
        Me.gbxActivityNameSearchOutput.Name = "gbxActivityNameSearchOutput"
        Me.gbxActivityNameSearchOutput.Size = New System.Drawing.Size(232, 42)
        Me.gbxActivityNameSearchOutput.TabIndex = 23
        Me.gbxActivityNameSearchOutput.TabStop = False
        Me.gbxActivityNameSearchOutput.Text = "Search Result Output"
        '
        'rbnActivityNameResultDeSelect
        '
        Me.rbnActivityNameResultDeSelect.AutoSize = True
        Me.rbnActivityNameResultDeSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityNameResultDeSelect.Location = New System.Drawing.Point(112, 19)
        Me.rbnActivityNameResultDeSelect.Name = "rbnActivityNameResultDeSelect"
        Me.rbnActivityNameResultDeSelect.Size = New System.Drawing.Size(117, 17)
        Me.rbnActivityNameResultDeSelect.TabIndex = 6
        Me.rbnActivityNameResultDeSelect.TabStop = True
        Me.rbnActivityNameResultDeSelect.Text = "De-Select Activities"
        Me.rbnActivityNameResultDeSelect.UseVisualStyleBackColor = True
        '
        'rbnActivityNameResultSelect
        '
        Me.rbnActivityNameResultSelect.AutoSize = True
        Me.rbnActivityNameResultSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityNameResultSelect.Location = New System.Drawing.Point(6, 19)
        Me.rbnActivityNameResultSelect.Name = "rbnActivityNameResultSelect"
        Me.rbnActivityNameResultSelect.Size = New System.Drawing.Size(100, 17)
        Me.rbnActivityNameResultSelect.TabIndex = 4
        Me.rbnActivityNameResultSelect.TabStop = True
        Me.rbnActivityNameResultSelect.Text = "Select Activities"
        Me.rbnActivityNameResultSelect.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.btnResetActName)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(437, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(60, 42)
        Me.Panel6.TabIndex = 32
        '
        'btnResetActName
        '
        Me.btnResetActName.BackColor = System.Drawing.Color.OrangeRed
        Me.btnResetActName.ForeColor = System.Drawing.Color.White
        Me.btnResetActName.Location = New System.Drawing.Point(4, 9)
        Me.btnResetActName.Name = "btnResetActName"
        Me.btnResetActName.Size = New System.Drawing.Size(54, 23)
        Me.btnResetActName.TabIndex = 8
        Me.btnResetActName.Text = "Reset"
        Me.btnResetActName.UseVisualStyleBackColor = False
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox8.Controls.Add(Me.rbnActivityNameSearchSourceCurSel)
        Me.GroupBox8.Controls.Add(Me.rbnActivityNameSearchSourceAll)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(202, 42)
        Me.GroupBox8.TabIndex = 30
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Search Source"
        '
        'rbnActivityNameSearchSourceCurSel
        '
        Me.rbnActivityNameSearchSourceCurSel.AutoSize = True
        Me.rbnActivityNameSearchSourceCurSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityNameSearchSourceCurSel.Location = New System.Drawing.Point(92, 19)
        Me.rbnActivityNameSearchSourceCurSel.Name = "rbnActivityNameSearchSourceCurSel"
        Me.rbnActivityNameSearchSourceCurSel.Size = New System.Drawing.Size(106, 17)
        Me.rbnActivityNameSearchSourceCurSel.TabIndex = 6
        Me.rbnActivityNameSearchSourceCurSel.TabStop = True
        Me.rbnActivityNameSearchSourceCurSel.Text = "Current Selection"
        Me.rbnActivityNameSearchSourceCurSel.UseVisualStyleBackColor = True
        '
        'rbnActivityNameSearchSourceAll
        '
        Me.rbnActivityNameSearchSourceAll.AutoSize = True
        Me.rbnActivityNameSearchSourceAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityNameSearchSourceAll.Location = New System.Drawing.Point(6, 19)
        Me.rbnActivityNameSearchSourceAll.Name = "rbnActivityNameSearchSourceAll"
        Me.rbnActivityNameSearchSourceAll.Size = New System.Drawing.Size(81, 17)
        Me.rbnActivityNameSearchSourceAll.TabIndex = 4
        Me.rbnActivityNameSearchSourceAll.TabStop = True
        Me.rbnActivityNameSearchSourceAll.Text = "All Activities"
        Me.rbnActivityNameSearchSourceAll.UseVisualStyleBackColor = True
        '
        'gbxByActivityName
        '
        Me.gbxByActivityName.Controls.Add(Me.Label5)
        Me.gbxByActivityName.Controls.Add(Me.Label6)
        Me.gbxByActivityName.Controls.Add(Me.Label7)
        Me.gbxByActivityName.Controls.Add(Me.txtActivityName3)
        Me.gbxByActivityName.Controls.Add(Me.txtActivityName2)
        Me.gbxByActivityName.Controls.Add(Me.chkActivityNameIgnoreCase)
        Me.gbxByActivityName.Controls.Add(Me.txtActivityName1)
        Me.gbxByActivityName.Controls.Add(Me.Label8)
        Me.gbxByActivityName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbxByActivityName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxByActivityName.Location = New System.Drawing.Point(3, 45)
        Me.gbxByActivityName.Name = "gbxByActivityName"
        Me.gbxByActivityName.Size = New System.Drawing.Size(494, 122)
        Me.gbxByActivityName.TabIndex = 24
        Me.gbxByActivityName.TabStop = False
        Me.gbxByActivityName.Text = "by Name:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "2:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "3:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "1:"
        '
        'txtActivityName3
        '
        Me.txtActivityName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActivityName3.Location = New System.Drawing.Point(22, 86)
        Me.txtActivityName3.Name = "txtActivityName3"
        Me.txtActivityName3.Size = New System.Drawing.Size(309, 20)
        Me.txtActivityName3.TabIndex = 13
        '
        'txtActivityName2
        '
        Me.txtActivityName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActivityName2.Location = New System.Drawing.Point(22, 60)
        Me.txtActivityName2.Name = "txtActivityName2"
        Me.txtActivityName2.Size = New System.Drawing.Size(309, 20)
        Me.txtActivityName2.TabIndex = 12
        '
        'chkActivityNameIgnoreCase
        '
        Me.chkActivityNameIgnoreCase.AutoSize = True
        Me.chkActivityNameIgnoreCase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActivityNameIgnoreCase.Location = New System.Drawing.Point(216, 14)
        Me.chkActivityNameIgnoreCase.Name = "chkActivityNameIgnoreCase"
        Me.chkActivityNameIgnoreCase.Size = New System.Drawing.Size(83, 17)
        Me.chkActivityNameIgnoreCase.TabIndex = 6
        Me.chkActivityNameIgnoreCase.Text = "Ignore Case"
        Me.chkActivityNameIgnoreCase.UseVisualStyleBackColor = True
        '
        'txtActivityName1
        '
        Me.txtActivityName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActivityName1.Location = New System.Drawing.Point(22, 34)
        Me.txtActivityName1.Name = "txtActivityName1"
        Me.txtActivityName1.Size = New System.Drawing.Size(309, 20)
        Me.txtActivityName1.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(181, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Find Activities with Name Containing:"
        '
        'gbxActivityNameSearchMethod
        '
        Me.gbxActivityNameSearchMethod.Controls.Add(Me.rbnActivityNameContainingAny)
        Me.gbxActivityNameSearchMethod.Controls.Add(Me.rbnActivityNameContainingAll)
        Me.gbxActivityNameSearchMethod.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbxActivityNameSearchMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxActivityNameSearchMethod.Location = New System.Drawing.Point(3, 167)
        Me.gbxActivityNameSearchMethod.Name = "gbxActivityNameSearchMethod"
        Me.gbxActivityNameSearchMethod.Size = New System.Drawing.Size(494, 46)
        Me.gbxActivityNameSearchMethod.TabIndex = 25
        Me.gbxActivityNameSearchMethod.TabStop = False
        Me.gbxActivityNameSearchMethod.Text = "Search Method:"
        '
        'rbnActivityNameContainingAny
        '
        Me.rbnActivityNameContainingAny.AutoSize = True
        Me.rbnActivityNameContainingAny.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityNameContainingAny.Location = New System.Drawing.Point(189, 19)
        Me.rbnActivityNameContainingAny.Name = "rbnActivityNameContainingAny"
        Me.rbnActivityNameContainingAny.Size = New System.Drawing.Size(126, 17)
        Me.rbnActivityNameContainingAny.TabIndex = 2
        Me.rbnActivityNameContainingAny.TabStop = True
        Me.rbnActivityNameContainingAny.Text = "Containing 1 or 2 or 3"
        Me.rbnActivityNameContainingAny.UseVisualStyleBackColor = True
        '
        'rbnActivityNameContainingAll
        '
        Me.rbnActivityNameContainingAll.AutoSize = True
        Me.rbnActivityNameContainingAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityNameContainingAll.Location = New System.Drawing.Point(10, 19)
        Me.rbnActivityNameContainingAll.Name = "rbnActivityNameContainingAll"
        Me.rbnActivityNameContainingAll.Size = New System.Drawing.Size(120, 17)
        Me.rbnActivityNameContainingAll.TabIndex = 1
        Me.rbnActivityNameContainingAll.TabStop = True
        Me.rbnActivityNameContainingAll.Text = "Containing 1 && 2 && 3"
        Me.rbnActivityNameContainingAll.UseVisualStyleBackColor = True
        '
        'tabActivityClass
        '
        Me.tabActivityClass.Controls.Add(Me.Panel7)
        Me.tabActivityClass.Controls.Add(Me.gbxActivityClassSearchOutput)
        Me.tabActivityClass.Controls.Add(Me.GroupBox9)
        Me.tabActivityClass.Controls.Add(Me.gbxByActivityClass)
        Me.tabActivityClass.Location = New System.Drawing.Point(4, 22)
        Me.tabActivityClass.Name = "tabActivityClass"
        Me.tabActivityClass.Padding = New System.Windows.Forms.Padding(3)
        Me.tabActivityClass.Size = New System.Drawing.Size(500, 216)
        Me.tabActivityClass.TabIndex = 5
        Me.tabActivityClass.Text = "Act Class"
        Me.tabActivityClass.ToolTipText = "Search for Activity Class"
        Me.tabActivityClass.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.Controls.Add(Me.btnResetActClass)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel7.Location = New System.Drawing.Point(437, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(60, 42)
        Me.Panel7.TabIndex = 33
        '
        'btnResetActClass
        '
        Me.btnResetActClass.BackColor = System.Drawing.Color.OrangeRed
        Me.btnResetActClass.ForeColor = System.Drawing.Color.White
        Me.btnResetActClass.Location = New System.Drawing.Point(4, 9)
        Me.btnResetActClass.Name = "btnResetActClass"
        Me.btnResetActClass.Size = New System.Drawing.Size(54, 23)
        Me.btnResetActClass.TabIndex = 8
        Me.btnResetActClass.Text = "Reset"
        Me.btnResetActClass.UseVisualStyleBackColor = False
        '
        'gbxActivityClassSearchOutput
        '
        Me.gbxActivityClassSearchOutput.BackColor = System.Drawing.SystemColors.Control
        Me.gbxActivityClassSearchOutput.Controls.Add(Me.rbnActivityClassResultDeSelect)
        Me.gbxActivityClassSearchOutput.Controls.Add(Me.rbnActivityClassResultSelect)
        Me.gbxActivityClassSearchOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxActivityClassSearchOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxActivityClassSearchOutput.Location = New System.Drawing.Point(205, 3)
        Me.gbxActivityClassSearchOutput.Name = "gbxActivityClassSearchOutput"
        Me.gbxActivityClassSearchOutput.Size = New System.Drawing.Size(292, 42)
        Me.gbxActivityClassSearchOutput.TabIndex = 23
        Me.gbxActivityClassSearchOutput.TabStop = False
        Me.gbxActivityClassSearchOutput.Text = "Search Result Output"
        '
        'rbnActivityClassResultDeSelect
        '
        Me.rbnActivityClassResultDeSelect.AutoSize = True
        Me.rbnActivityClassResultDeSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityClassResultDeSelect.Location = New System.Drawing.Point(112, 19)
        Me.rbnActivityClassResultDeSelect.Name = "rbnActivityClassResultDeSelect"
        Me.rbnActivityClassResultDeSelect.Size = New System.Drawing.Size(117, 17)
        Me.rbnActivityClassResultDeSelect.TabIndex = 6
        Me.rbnActivityClassResultDeSelect.TabStop = True
        Me.rbnActivityClassResultDeSelect.Text = "De-Select Activities"
        Me.rbnActivityClassResultDeSelect.UseVisualStyleBackColor = True
        '
        'rbnActivityClassResultSelect
        '
        Me.rbnActivityClassResultSelect.AutoSize = True
        Me.rbnActivityClassResultSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityClassResultSelect.Location = New System.Drawing.Point(6, 19)
        Me.rbnActivityClassResultSelect.Name = "rbnActivityClassResultSelect"
        Me.rbnActivityClassResultSelect.Size = New System.Drawing.Size(100, 17)
        Me.rbnActivityClassResultSelect.TabIndex = 4
        Me.rbnActivityClassResultSelect.TabStop = True
        Me.rbnActivityClassResultSelect.Text = "Select Activities"
        Me.rbnActivityClassResultSelect.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox9.Controls.Add(Me.rbnActivityClassSearchSourceCurSel)
        Me.GroupBox9.Controls.Add(Me.rbnActivityClassSearchSourceAll)
        Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(202, 42)
        Me.GroupBox9.TabIndex = 30
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Search Source"
        '
        'rbnActivityClassSearchSourceCurSel
        '
        Me.rbnActivityClassSearchSourceCurSel.AutoSize = True
        Me.rbnActivityClassSearchSourceCurSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityClassSearchSourceCurSel.Location = New System.Drawing.Point(92, 19)
        Me.rbnActivityClassSearchSourceCurSel.Name = "rbnActivityClassSearchSourceCurSel"
        Me.rbnActivityClassSearchSourceCurSel.Size = New System.Drawing.Size(106, 17)
        Me.rbnActivityClassSearchSourceCurSel.TabIndex = 6
        Me.rbnActivityClassSearchSourceCurSel.TabStop = True
        Me.rbnActivityClassSearchSourceCurSel.Text = "Current Selection"
        Me.rbnActivityClassSearchSourceCurSel.UseVisualStyleBackColor = True
        '
        'rbnActivityClassSearchSourceAll
        '
        Me.rbnActivityClassSearchSourceAll.AutoSize = True
        Me.rbnActivityClassSearchSourceAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityClassSearchSourceAll.Location = New System.Drawing.Point(6, 19)
        Me.rbnActivityClassSearchSourceAll.Name = "rbnActivityClassSearchSourceAll"
        Me.rbnActivityClassSearchSourceAll.Size = New System.Drawing.Size(81, 17)
        Me.rbnActivityClassSearchSourceAll.TabIndex = 4
        Me.rbnActivityClassSearchSourceAll.TabStop = True
        Me.rbnActivityClassSearchSourceAll.Text = "All Activities"
        Me.rbnActivityClassSearchSourceAll.UseVisualStyleBackColor = True
        '
        'gbxByActivityClass
        '
        Me.gbxByActivityClass.Controls.Add(Me.lvwClasses)
        Me.gbxByActivityClass.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbxByActivityClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxByActivityClass.Location = New System.Drawing.Point(3, 45)
        Me.gbxByActivityClass.Name = "gbxByActivityClass"
        Me.gbxByActivityClass.Size = New System.Drawing.Size(494, 168)
        Me.gbxByActivityClass.TabIndex = 24
        Me.gbxByActivityClass.TabStop = False
        Me.gbxByActivityClass.Text = "by Class:"
        '
        'lvwClasses
        '
        Me.lvwClasses.CheckBoxes = True
        Me.lvwClasses.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chNumber, Me.chID, Me.chName, Me.chGUID})
        Me.lvwClasses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwClasses.FullRowSelect = True
        Me.lvwClasses.Location = New System.Drawing.Point(3, 16)
        Me.lvwClasses.Name = "lvwClasses"
        Me.lvwClasses.Size = New System.Drawing.Size(488, 149)
        Me.lvwClasses.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvwClasses.TabIndex = 0
        Me.lvwClasses.UseCompatibleStateImageBehavior = False
        Me.lvwClasses.View = System.Windows.Forms.View.Details
        '
        'chNumber
        '
        Me.chNumber.Text = "#"
        Me.chNumber.Width = 30
        '
        'chID
        '
        Me.chID.Text = "ID"
        Me.chID.Width = 40
        '
        'chName
        '
        Me.chName.Text = "Name"
        Me.chName.Width = 180
        '
        'chGUID
        '
        Me.chGUID.Text = "GUID"
        Me.chGUID.Width = 230
        '
        'tabActivityID
        '
        Me.tabActivityID.Controls.Add(Me.gbxActivityIDSearchResultOutput)
        Me.tabActivityID.Controls.Add(Me.Panel8)
        Me.tabActivityID.Controls.Add(Me.GroupBox10)
        Me.tabActivityID.Controls.Add(Me.gbxByActivityID)
        Me.tabActivityID.Location = New System.Drawing.Point(4, 22)
        Me.tabActivityID.Name = "tabActivityID"
        Me.tabActivityID.Padding = New System.Windows.Forms.Padding(3)
        Me.tabActivityID.Size = New System.Drawing.Size(500, 216)
        Me.tabActivityID.TabIndex = 0
        Me.tabActivityID.Text = "Act ID"
        Me.tabActivityID.ToolTipText = "Search for ActivityID"
        Me.tabActivityID.UseVisualStyleBackColor = True
        '
        'gbxActivityIDSearchResultOutput
        '
        Me.gbxActivityIDSearchResultOutput.BackColor = System.Drawing.SystemColors.Control
        Me.gbxActivityIDSearchResultOutput.Controls.Add(Me.rbnActivityIDResultDeSelect)
        Me.gbxActivityIDSearchResultOutput.Controls.Add(Me.rbnActivityIDResultSelect)
        Me.gbxActivityIDSearchResultOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxActivityIDSearchResultOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxActivityIDSearchResultOutput.Location = New System.Drawing.Point(205, 3)
        Me.gbxActivityIDSearchResultOutput.Name = "gbxActivityIDSearchResultOutput"
        Me.gbxActivityIDSearchResultOutput.Size = New System.Drawing.Size(232, 42)
        Me.gbxActivityIDSearchResultOutput.TabIndex = 22
        Me.gbxActivityIDSearchResultOutput.TabStop = False
        Me.gbxActivityIDSearchResultOutput.Text = "Search Result Output"
        '
        'rbnActivityIDResultDeSelect
        '
        Me.rbnActivityIDResultDeSelect.AutoSize = True
        Me.rbnActivityIDResultDeSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityIDResultDeSelect.Location = New System.Drawing.Point(112, 19)
        Me.rbnActivityIDResultDeSelect.Name = "rbnActivityIDResultDeSelect"
        Me.rbnActivityIDResultDeSelect.Size = New System.Drawing.Size(117, 17)
        Me.rbnActivityIDResultDeSelect.TabIndex = 6
        Me.rbnActivityIDResultDeSelect.TabStop = True
        Me.rbnActivityIDResultDeSelect.Text = "De-Select Activities"
        Me.rbnActivityIDResultDeSelect.UseVisualStyleBackColor = True
        '
        'rbnActivityIDResultSelect
        '
        Me.rbnActivityIDResultSelect.AutoSize = True
        Me.rbnActivityIDResultSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityIDResultSelect.Location = New System.Drawing.Point(6, 19)
        Me.rbnActivityIDResultSelect.Name = "rbnActivityIDResultSelect"
        Me.rbnActivityIDResultSelect.Size = New System.Drawing.Size(100, 17)
        Me.rbnActivityIDResultSelect.TabIndex = 4
        Me.rbnActivityIDResultSelect.TabStop = True
        Me.rbnActivityIDResultSelect.Text = "Select Activities"
        Me.rbnActivityIDResultSelect.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.Controls.Add(Me.btnResetActID)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(437, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(60, 42)
        Me.Panel8.TabIndex = 34
        '
        'btnResetActID
        '
        Me.btnResetActID.BackColor = System.Drawing.Color.OrangeRed
        Me.btnResetActID.ForeColor = System.Drawing.Color.White
        Me.btnResetActID.Location = New System.Drawing.Point(4, 9)
        Me.btnResetActID.Name = "btnResetActID"
        Me.btnResetActID.Size = New System.Drawing.Size(54, 23)
        Me.btnResetActID.TabIndex = 8
        Me.btnResetActID.Text = "Reset"
        Me.btnResetActID.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox10.Controls.Add(Me.rbnActivityIDSearchSourceCurSel)
        Me.GroupBox10.Controls.Add(Me.rbnActivityIDSearchSourceAll)
        Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(202, 42)
        Me.GroupBox10.TabIndex = 31
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Search Source"
        '
        'rbnActivityIDSearchSourceCurSel
        '
        Me.rbnActivityIDSearchSourceCurSel.AutoSize = True
        Me.rbnActivityIDSearchSourceCurSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityIDSearchSourceCurSel.Location = New System.Drawing.Point(92, 19)
        Me.rbnActivityIDSearchSourceCurSel.Name = "rbnActivityIDSearchSourceCurSel"
        Me.rbnActivityIDSearchSourceCurSel.Size = New System.Drawing.Size(106, 17)
        Me.rbnActivityIDSearchSourceCurSel.TabIndex = 6
        Me.rbnActivityIDSearchSourceCurSel.TabStop = True
        Me.rbnActivityIDSearchSourceCurSel.Text = "Current Selection"
        Me.rbnActivityIDSearchSourceCurSel.UseVisualStyleBackColor = True
        '
        'rbnActivityIDSearchSourceAll
        '
        Me.rbnActivityIDSearchSourceAll.AutoSize = True
        Me.rbnActivityIDSearchSourceAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityIDSearchSourceAll.Location = New System.Drawing.Point(6, 19)
        Me.rbnActivityIDSearchSourceAll.Name = "rbnActivityIDSearchSourceAll"
        Me.rbnActivityIDSearchSourceAll.Size = New System.Drawing.Size(81, 17)
        Me.rbnActivityIDSearchSourceAll.TabIndex = 4
        Me.rbnActivityIDSearchSourceAll.TabStop = True
        Me.rbnActivityIDSearchSourceAll.Text = "All Activities"
        Me.rbnActivityIDSearchSourceAll.UseVisualStyleBackColor = True
        '
        'gbxByActivityID
        '
        Me.gbxByActivityID.Controls.Add(Me.chkActivityIDIgnoreCase)
        Me.gbxByActivityID.Controls.Add(Me.txtActivityID)
        Me.gbxByActivityID.Controls.Add(Me.Label1)
        Me.gbxByActivityID.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbxByActivityID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxByActivityID.Location = New System.Drawing.Point(3, 45)
        Me.gbxByActivityID.Name = "gbxByActivityID"
        Me.gbxByActivityID.Size = New System.Drawing.Size(494, 168)
        Me.gbxByActivityID.TabIndex = 10
        Me.gbxByActivityID.TabStop = False
        Me.gbxByActivityID.Text = "by Activity ID:"
        '
        'chkActivityIDIgnoreCase
        '
        Me.chkActivityIDIgnoreCase.AutoSize = True
        Me.chkActivityIDIgnoreCase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActivityIDIgnoreCase.Location = New System.Drawing.Point(216, 16)
        Me.chkActivityIDIgnoreCase.Name = "chkActivityIDIgnoreCase"
        Me.chkActivityIDIgnoreCase.Size = New System.Drawing.Size(83, 17)
        Me.chkActivityIDIgnoreCase.TabIndex = 6
        Me.chkActivityIDIgnoreCase.Text = "Ignore Case"
        Me.chkActivityIDIgnoreCase.UseVisualStyleBackColor = True
        '
        'txtActivityID
        '
        Me.txtActivityID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActivityID.Location = New System.Drawing.Point(6, 36)
        Me.txtActivityID.Name = "txtActivityID"
        Me.txtActivityID.Size = New System.Drawing.Size(341, 20)
        Me.txtActivityID.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Find Activities with Activity ID Containing:"
        '
        'tabActivityCode
        '
        Me.tabActivityCode.Controls.Add(Me.gbxActivityCodeSearchOutput)
        Me.tabActivityCode.Controls.Add(Me.Panel9)
        Me.tabActivityCode.Controls.Add(Me.GroupBox11)
        Me.tabActivityCode.Controls.Add(Me.gbxbyActivityCodes)
        Me.tabActivityCode.Controls.Add(Me.gbxActivityCodeSearchMethod)
        Me.tabActivityCode.Location = New System.Drawing.Point(4, 22)
        Me.tabActivityCode.Name = "tabActivityCode"
        Me.tabActivityCode.Padding = New System.Windows.Forms.Padding(3)
        Me.tabActivityCode.Size = New System.Drawing.Size(500, 216)
        Me.tabActivityCode.TabIndex = 2
        Me.tabActivityCode.Text = "Act Code"
        Me.tabActivityCode.ToolTipText = "Search for Activity Codes"
        Me.tabActivityCode.UseVisualStyleBackColor = True
        '
        'gbxActivityCodeSearchOutput
        '
        Me.gbxActivityCodeSearchOutput.BackColor = System.Drawing.SystemColors.Control
        Me.gbxActivityCodeSearchOutput.Controls.Add(Me.rbnActivityCodeResultDeSelect)
        Me.gbxActivityCodeSearchOutput.Controls.Add(Me.rbnActivityCodeResultSelect)
        Me.gbxActivityCodeSearchOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxActivityCodeSearchOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxActivityCodeSearchOutput.Location = New System.Drawing.Point(205, 3)
        Me.gbxActivityCodeSearchOutput.Name = "gbxActivityCodeSearchOutput"
        Me.gbxActivityCodeSearchOutput.Size = New System.Drawing.Size(232, 42)
        Me.gbxActivityCodeSearchOutput.TabIndex = 24
        Me.gbxActivityCodeSearchOutput.TabStop = False
        Me.gbxActivityCodeSearchOutput.Text = "Search Result Output"
        '
        'rbnActivityCodeResultDeSelect
        '
        Me.rbnActivityCodeResultDeSelect.AutoSize = True
        Me.rbnActivityCodeResultDeSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityCodeResultDeSelect.Location = New System.Drawing.Point(112, 19)
        Me.rbnActivityCodeResultDeSelect.Name = "rbnActivityCodeResultDeSelect"
        Me.rbnActivityCodeResultDeSelect.Size = New System.Drawing.Size(117, 17)
        Me.rbnActivityCodeResultDeSelect.TabIndex = 6
        Me.rbnActivityCodeResultDeSelect.TabStop = True
        Me.rbnActivityCodeResultDeSelect.Text = "De-Select Activities"
        Me.rbnActivityCodeResultDeSelect.UseVisualStyleBackColor = True
        '
        'rbnActivityCodeResultSelect
        '
        Me.rbnActivityCodeResultSelect.AutoSize = True
        Me.rbnActivityCodeResultSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityCodeResultSelect.Location = New System.Drawing.Point(6, 19)
        Me.rbnActivityCodeResultSelect.Name = "rbnActivityCodeResultSelect"
        Me.rbnActivityCodeResultSelect.Size = New System.Drawing.Size(100, 17)
        Me.rbnActivityCodeResultSelect.TabIndex = 4
        Me.rbnActivityCodeResultSelect.TabStop = True
        Me.rbnActivityCodeResultSelect.Text = "Select Activities"
        Me.rbnActivityCodeResultSelect.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.Control
        Me.Panel9.Controls.Add(Me.btnResetActCode)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel9.Location = New System.Drawing.Point(437, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(60, 42)
        Me.Panel9.TabIndex = 35
        '
        'btnResetActCode
        '
        Me.btnResetActCode.BackColor = System.Drawing.Color.OrangeRed
        Me.btnResetActCode.ForeColor = System.Drawing.Color.White
        Me.btnResetActCode.Location = New System.Drawing.Point(4, 9)
        Me.btnResetActCode.Name = "btnResetActCode"
        Me.btnResetActCode.Size = New System.Drawing.Size(54, 23)
        Me.btnResetActCode.TabIndex = 8
        Me.btnResetActCode.Text = "Reset"
        Me.btnResetActCode.UseVisualStyleBackColor = False
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox11.Controls.Add(Me.rbnActivityCodeSearchSourceCurSel)
        Me.GroupBox11.Controls.Add(Me.rbnActivityCodeSearchSourceAll)
        Me.GroupBox11.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(202, 42)
        Me.GroupBox11.TabIndex = 31
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Search Source"
        '
        'rbnActivityCodeSearchSourceCurSel
        '
        Me.rbnActivityCodeSearchSourceCurSel.AutoSize = True
        Me.rbnActivityCodeSearchSourceCurSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityCodeSearchSourceCurSel.Location = New System.Drawing.Point(92, 19)
        Me.rbnActivityCodeSearchSourceCurSel.Name = "rbnActivityCodeSearchSourceCurSel"
        Me.rbnActivityCodeSearchSourceCurSel.Size = New System.Drawing.Size(106, 17)
        Me.rbnActivityCodeSearchSourceCurSel.TabIndex = 6
        Me.rbnActivityCodeSearchSourceCurSel.TabStop = True
        Me.rbnActivityCodeSearchSourceCurSel.Text = "Current Selection"
        Me.rbnActivityCodeSearchSourceCurSel.UseVisualStyleBackColor = True
        '
        'rbnActivityCodeSearchSourceAll
        '
        Me.rbnActivityCodeSearchSourceAll.AutoSize = True
        Me.rbnActivityCodeSearchSourceAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityCodeSearchSourceAll.Location = New System.Drawing.Point(6, 19)
        Me.rbnActivityCodeSearchSourceAll.Name = "rbnActivityCodeSearchSourceAll"
        Me.rbnActivityCodeSearchSourceAll.Size = New System.Drawing.Size(81, 17)
        Me.rbnActivityCodeSearchSourceAll.TabIndex = 4
        Me.rbnActivityCodeSearchSourceAll.TabStop = True
        Me.rbnActivityCodeSearchSourceAll.Text = "All Activities"
        Me.rbnActivityCodeSearchSourceAll.UseVisualStyleBackColor = True
        '
        'gbxbyActivityCodes
        '
        Me.gbxbyActivityCodes.Controls.Add(Me.cboSearchCode3)
        Me.gbxbyActivityCodes.Controls.Add(Me.cboSearchCode2)
        Me.gbxbyActivityCodes.Controls.Add(Me.cboSearchCode1)
        Me.gbxbyActivityCodes.Controls.Add(Me.Label16)
        Me.gbxbyActivityCodes.Controls.Add(Me.Label17)
        Me.gbxbyActivityCodes.Controls.Add(Me.Label18)
        Me.gbxbyActivityCodes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbxbyActivityCodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxbyActivityCodes.Location = New System.Drawing.Point(3, 45)
        Me.gbxbyActivityCodes.Name = "gbxbyActivityCodes"
        Me.gbxbyActivityCodes.Size = New System.Drawing.Size(494, 122)
        Me.gbxbyActivityCodes.TabIndex = 25
        Me.gbxbyActivityCodes.TabStop = False
        Me.gbxbyActivityCodes.Text = "Search Codes:"
        '
        'cboSearchCode3
        '
        Me.cboSearchCode3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchCode3.FormattingEnabled = True
        Me.cboSearchCode3.Location = New System.Drawing.Point(25, 63)
        Me.cboSearchCode3.Name = "cboSearchCode3"
        Me.cboSearchCode3.Size = New System.Drawing.Size(343, 21)
        Me.cboSearchCode3.TabIndex = 8
        '
        'cboSearchCode2
        '
        Me.cboSearchCode2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchCode2.FormattingEnabled = True
        Me.cboSearchCode2.Location = New System.Drawing.Point(25, 39)
        Me.cboSearchCode2.Name = "cboSearchCode2"
        Me.cboSearchCode2.Size = New System.Drawing.Size(343, 21)
        Me.cboSearchCode2.TabIndex = 7
        '
        'cboSearchCode1
        '
        Me.cboSearchCode1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchCode1.FormattingEnabled = True
        Me.cboSearchCode1.Location = New System.Drawing.Point(25, 16)
        Me.cboSearchCode1.Name = "cboSearchCode1"
        Me.cboSearchCode1.Size = New System.Drawing.Size(343, 21)
        Me.cboSearchCode1.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(5, 43)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "2:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(5, 66)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "3:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(5, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "1:"
        '
        'gbxActivityCodeSearchMethod
        '
        Me.gbxActivityCodeSearchMethod.Controls.Add(Me.rbnActivityCodeContaining)
        Me.gbxActivityCodeSearchMethod.Controls.Add(Me.rbnActivityCodeAnySequence)
        Me.gbxActivityCodeSearchMethod.Controls.Add(Me.rbnActivityCodeInSequence)
        Me.gbxActivityCodeSearchMethod.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbxActivityCodeSearchMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxActivityCodeSearchMethod.Location = New System.Drawing.Point(3, 167)
        Me.gbxActivityCodeSearchMethod.Name = "gbxActivityCodeSearchMethod"
        Me.gbxActivityCodeSearchMethod.Size = New System.Drawing.Size(494, 46)
        Me.gbxActivityCodeSearchMethod.TabIndex = 26
        Me.gbxActivityCodeSearchMethod.TabStop = False
        Me.gbxActivityCodeSearchMethod.Text = "Search Method:"
        '
        'rbnActivityCodeContaining
        '
        Me.rbnActivityCodeContaining.AutoSize = True
        Me.rbnActivityCodeContaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityCodeContaining.Location = New System.Drawing.Point(143, 19)
        Me.rbnActivityCodeContaining.Name = "rbnActivityCodeContaining"
        Me.rbnActivityCodeContaining.Size = New System.Drawing.Size(123, 17)
        Me.rbnActivityCodeContaining.TabIndex = 2
        Me.rbnActivityCodeContaining.TabStop = True
        Me.rbnActivityCodeContaining.Text = "Containing 1or2or3..."
        Me.rbnActivityCodeContaining.UseVisualStyleBackColor = True
        '
        'rbnActivityCodeAnySequence
        '
        Me.rbnActivityCodeAnySequence.AutoSize = True
        Me.rbnActivityCodeAnySequence.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityCodeAnySequence.Location = New System.Drawing.Point(273, 19)
        Me.rbnActivityCodeAnySequence.Name = "rbnActivityCodeAnySequence"
        Me.rbnActivityCodeAnySequence.Size = New System.Drawing.Size(95, 17)
        Me.rbnActivityCodeAnySequence.TabIndex = 1
        Me.rbnActivityCodeAnySequence.TabStop = True
        Me.rbnActivityCodeAnySequence.Text = "Any Sequence"
        Me.rbnActivityCodeAnySequence.UseVisualStyleBackColor = True
        '
        'rbnActivityCodeInSequence
        '
        Me.rbnActivityCodeInSequence.AutoSize = True
        Me.rbnActivityCodeInSequence.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnActivityCodeInSequence.Location = New System.Drawing.Point(6, 19)
        Me.rbnActivityCodeInSequence.Name = "rbnActivityCodeInSequence"
        Me.rbnActivityCodeInSequence.Size = New System.Drawing.Size(134, 17)
        Me.rbnActivityCodeInSequence.TabIndex = 0
        Me.rbnActivityCodeInSequence.TabStop = True
        Me.rbnActivityCodeInSequence.Text = "In Sequence 1->2->3..."
        Me.rbnActivityCodeInSequence.UseVisualStyleBackColor = True
        '
        'tabBandName
        '
        Me.tabBandName.Controls.Add(Me.gbxBandNameSearchOutput)
        Me.tabBandName.Controls.Add(Me.Panel4)
        Me.tabBandName.Controls.Add(Me.GroupBox6)
        Me.tabBandName.Controls.Add(Me.gbxByBandName)
        Me.tabBandName.Controls.Add(Me.gbxBandNameSearchMethod)
        Me.tabBandName.Location = New System.Drawing.Point(4, 22)
        Me.tabBandName.Name = "tabBandName"
        Me.tabBandName.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBandName.Size = New System.Drawing.Size(500, 216)
        Me.tabBandName.TabIndex = 4
        Me.tabBandName.Text = "Band Name"
        Me.tabBandName.ToolTipText = "Search for Band Name"
        Me.tabBandName.UseVisualStyleBackColor = True
        '
        'gbxBandNameSearchOutput
        '
        Me.gbxBandNameSearchOutput.BackColor = System.Drawing.SystemColors.Control
        Me.gbxBandNameSearchOutput.Controls.Add(Me.rbnBandNameResultDeSelect)
        Me.gbxBandNameSearchOutput.Controls.Add(Me.rbnBandNameResultSelect)
        Me.gbxBandNameSearchOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxBandNameSearchOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxBandNameSearchOutput.Location = New System.Drawing.Point(205, 3)
        Me.gbxBandNameSearchOutput.Name = "gbxBandNameSearchOutput"
        Me.gbxBandNameSearchOutput.Size = New System.Drawing.Size(232, 41)
        Me.gbxBandNameSearchOutput.TabIndex = 12
        Me.gbxBandNameSearchOutput.TabStop = False
        Me.gbxBandNameSearchOutput.Text = "Search Result Output:"
        '
        'rbnBandNameResultDeSelect
        '
        Me.rbnBandNameResultDeSelect.AutoSize = True
        Me.rbnBandNameResultDeSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnBandNameResultDeSelect.Location = New System.Drawing.Point(112, 19)
        Me.rbnBandNameResultDeSelect.Name = "rbnBandNameResultDeSelect"
        Me.rbnBandNameResultDeSelect.Size = New System.Drawing.Size(117, 17)
        Me.rbnBandNameResultDeSelect.TabIndex = 3
        Me.rbnBandNameResultDeSelect.TabStop = True
        Me.rbnBandNameResultDeSelect.Text = "De-Select Activities"
        Me.rbnBandNameResultDeSelect.UseVisualStyleBackColor = True
        '
        'rbnBandNameResultSelect
        '
        Me.rbnBandNameResultSelect.AutoSize = True
        Me.rbnBandNameResultSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnBandNameResultSelect.Location = New System.Drawing.Point(6, 19)
        Me.rbnBandNameResultSelect.Name = "rbnBandNameResultSelect"
        Me.rbnBandNameResultSelect.Size = New System.Drawing.Size(100, 17)
        Me.rbnBandNameResultSelect.TabIndex = 0
        Me.rbnBandNameResultSelect.TabStop = True
        Me.rbnBandNameResultSelect.Text = "Select Activities"
        Me.rbnBandNameResultSelect.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.btnResetBandName)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(437, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(60, 41)
        Me.Panel4.TabIndex = 30
        '
        'btnResetBandName
        '
        Me.btnResetBandName.BackColor = System.Drawing.Color.OrangeRed
        Me.btnResetBandName.ForeColor = System.Drawing.Color.White
        Me.btnResetBandName.Location = New System.Drawing.Point(4, 9)
        Me.btnResetBandName.Name = "btnResetBandName"
        Me.btnResetBandName.Size = New System.Drawing.Size(54, 23)
        Me.btnResetBandName.TabIndex = 8
        Me.btnResetBandName.Text = "Reset"
        Me.btnResetBandName.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox6.Controls.Add(Me.rbnBandNameSearchSourceCurSel)
        Me.GroupBox6.Controls.Add(Me.rbnBandNameSearchSourceAll)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(202, 41)
        Me.GroupBox6.TabIndex = 29
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Search Source"
        '
        'rbnBandNameSearchSourceCurSel
        '
        Me.rbnBandNameSearchSourceCurSel.AutoSize = True
        Me.rbnBandNameSearchSourceCurSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnBandNameSearchSourceCurSel.Location = New System.Drawing.Point(92, 19)
        Me.rbnBandNameSearchSourceCurSel.Name = "rbnBandNameSearchSourceCurSel"
        Me.rbnBandNameSearchSourceCurSel.Size = New System.Drawing.Size(106, 17)
        Me.rbnBandNameSearchSourceCurSel.TabIndex = 6
        Me.rbnBandNameSearchSourceCurSel.TabStop = True
        Me.rbnBandNameSearchSourceCurSel.Text = "Current Selection"
        Me.rbnBandNameSearchSourceCurSel.UseVisualStyleBackColor = True
        '
        'rbnBandNameSearchSourceAll
        '
        Me.rbnBandNameSearchSourceAll.AutoSize = True
        Me.rbnBandNameSearchSourceAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnBandNameSearchSourceAll.Location = New System.Drawing.Point(6, 19)
        Me.rbnBandNameSearchSourceAll.Name = "rbnBandNameSearchSourceAll"
        Me.rbnBandNameSearchSourceAll.Size = New System.Drawing.Size(81, 17)
        Me.rbnBandNameSearchSourceAll.TabIndex = 4
        Me.rbnBandNameSearchSourceAll.TabStop = True
        Me.rbnBandNameSearchSourceAll.Text = "All Activities"
        Me.rbnBandNameSearchSourceAll.UseVisualStyleBackColor = True
        '
        'gbxByBandName
        '
        Me.gbxByBandName.Controls.Add(Me.Label9)
        Me.gbxByBandName.Controls.Add(Me.Label10)
        Me.gbxByBandName.Controls.Add(Me.Label11)
        Me.gbxByBandName.Controls.Add(Me.txtBandNameSearchField3)
        Me.gbxByBandName.Controls.Add(Me.txtBandNameSearchField2)
        Me.gbxByBandName.Controls.Add(Me.chkBandNameIgnoreCase)
        Me.gbxByBandName.Controls.Add(Me.txtBandNameSearchField1)
        Me.gbxByBandName.Controls.Add(Me.Label12)
        Me.gbxByBandName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbxByBandName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxByBandName.Location = New System.Drawing.Point(3, 44)
        Me.gbxByBandName.Name = "gbxByBandName"
        Me.gbxByBandName.Size = New System.Drawing.Size(494, 123)
        Me.gbxByBandName.TabIndex = 13
        Me.gbxByBandName.TabStop = False
        Me.gbxByBandName.Text = "by Name:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "2:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 91)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "3:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "1:"
        '
        'txtBandNameSearchField3
        '
        Me.txtBandNameSearchField3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBandNameSearchField3.Location = New System.Drawing.Point(23, 88)
        Me.txtBandNameSearchField3.Name = "txtBandNameSearchField3"
        Me.txtBandNameSearchField3.Size = New System.Drawing.Size(321, 20)
        Me.txtBandNameSearchField3.TabIndex = 8
        '
        'txtBandNameSearchField2
        '
        Me.txtBandNameSearchField2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBandNameSearchField2.Location = New System.Drawing.Point(23, 62)
        Me.txtBandNameSearchField2.Name = "txtBandNameSearchField2"
        Me.txtBandNameSearchField2.Size = New System.Drawing.Size(321, 20)
        Me.txtBandNameSearchField2.TabIndex = 7
        '
        'chkBandNameIgnoreCase
        '
        Me.chkBandNameIgnoreCase.AutoSize = True
        Me.chkBandNameIgnoreCase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBandNameIgnoreCase.Location = New System.Drawing.Point(261, 16)
        Me.chkBandNameIgnoreCase.Name = "chkBandNameIgnoreCase"
        Me.chkBandNameIgnoreCase.Size = New System.Drawing.Size(83, 17)
        Me.chkBandNameIgnoreCase.TabIndex = 6
        Me.chkBandNameIgnoreCase.Text = "Ignore Case"
        Me.chkBandNameIgnoreCase.UseVisualStyleBackColor = True
        '
        'txtBandNameSearchField1
        '
        Me.txtBandNameSearchField1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBandNameSearchField1.Location = New System.Drawing.Point(23, 36)
        Me.txtBandNameSearchField1.Name = "txtBandNameSearchField1"
        Me.txtBandNameSearchField1.Size = New System.Drawing.Size(321, 20)
        Me.txtBandNameSearchField1.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(209, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Find Activities with Band Name Containing:"
        '
        'gbxBandNameSearchMethod
        '
        Me.gbxBandNameSearchMethod.Controls.Add(Me.rbnBandNameContainingAny)
        Me.gbxBandNameSearchMethod.Controls.Add(Me.rbnBandNameContainingAll)
        Me.gbxBandNameSearchMethod.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gbxBandNameSearchMethod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxBandNameSearchMethod.Location = New System.Drawing.Point(3, 167)
        Me.gbxBandNameSearchMethod.Name = "gbxBandNameSearchMethod"
        Me.gbxBandNameSearchMethod.Size = New System.Drawing.Size(494, 46)
        Me.gbxBandNameSearchMethod.TabIndex = 14
        Me.gbxBandNameSearchMethod.TabStop = False
        Me.gbxBandNameSearchMethod.Text = "Search Method:"
        '
        'rbnBandNameContainingAny
        '
        Me.rbnBandNameContainingAny.AutoSize = True
        Me.rbnBandNameContainingAny.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnBandNameContainingAny.Location = New System.Drawing.Point(189, 19)
        Me.rbnBandNameContainingAny.Name = "rbnBandNameContainingAny"
        Me.rbnBandNameContainingAny.Size = New System.Drawing.Size(126, 17)
        Me.rbnBandNameContainingAny.TabIndex = 2
        Me.rbnBandNameContainingAny.TabStop = True
        Me.rbnBandNameContainingAny.Text = "Containing 1 or 2 or 3"
        Me.rbnBandNameContainingAny.UseVisualStyleBackColor = True
        '
        'rbnBandNameContainingAll
        '
        Me.rbnBandNameContainingAll.AutoSize = True
        Me.rbnBandNameContainingAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnBandNameContainingAll.Location = New System.Drawing.Point(10, 19)
        Me.rbnBandNameContainingAll.Name = "rbnBandNameContainingAll"
        Me.rbnBandNameContainingAll.Size = New System.Drawing.Size(120, 17)
        Me.rbnBandNameContainingAll.TabIndex = 1
        Me.rbnBandNameContainingAll.TabStop = True
        Me.rbnBandNameContainingAll.Text = "Containing 1 && 2 && 3"
        Me.rbnBandNameContainingAll.UseVisualStyleBackColor = True
        '
        'tabResourceName
        '
        Me.tabResourceName.Controls.Add(Me.Panel3)
        Me.tabResourceName.Controls.Add(Me.GroupBox2)
        Me.tabResourceName.Controls.Add(Me.GroupBox5)
        Me.tabResourceName.Controls.Add(Me.GroupBox4)
        Me.tabResourceName.Controls.Add(Me.GroupBox3)
        Me.tabResourceName.Location = New System.Drawing.Point(4, 22)
        Me.tabResourceName.Name = "tabResourceName"
        Me.tabResourceName.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResourceName.Size = New System.Drawing.Size(500, 216)
        Me.tabResourceName.TabIndex = 6
        Me.tabResourceName.Text = "Resource Name"
        Me.tabResourceName.ToolTipText = "Search for Resource Name"
        Me.tabResourceName.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.btnResetResourceName)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(437, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(60, 43)
        Me.Panel3.TabIndex = 29
        '
        'btnResetResourceName
        '
        Me.btnResetResourceName.BackColor = System.Drawing.Color.OrangeRed
        Me.btnResetResourceName.ForeColor = System.Drawing.Color.White
        Me.btnResetResourceName.Location = New System.Drawing.Point(4, 9)
        Me.btnResetResourceName.Name = "btnResetResourceName"
        Me.btnResetResourceName.Size = New System.Drawing.Size(54, 23)
        Me.btnResetResourceName.TabIndex = 8
        Me.btnResetResourceName.Text = "Reset"
        Me.btnResetResourceName.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.rbnResourceNameResultDeSelect)
        Me.GroupBox2.Controls.Add(Me.rbnResourceNameResultSelect)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(205, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(292, 43)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Search Result Output"
        '
        'rbnResourceNameResultDeSelect
        '
        Me.rbnResourceNameResultDeSelect.AutoSize = True
        Me.rbnResourceNameResultDeSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnResourceNameResultDeSelect.Location = New System.Drawing.Point(110, 19)
        Me.rbnResourceNameResultDeSelect.Name = "rbnResourceNameResultDeSelect"
        Me.rbnResourceNameResultDeSelect.Size = New System.Drawing.Size(117, 17)
        Me.rbnResourceNameResultDeSelect.TabIndex = 6
        Me.rbnResourceNameResultDeSelect.TabStop = True
        Me.rbnResourceNameResultDeSelect.Text = "De-Select Activities"
        Me.rbnResourceNameResultDeSelect.UseVisualStyleBackColor = True
        '
        'rbnResourceNameResultSelect
        '
        Me.rbnResourceNameResultSelect.AutoSize = True
        Me.rbnResourceNameResultSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnResourceNameResultSelect.Location = New System.Drawing.Point(6, 19)
        Me.rbnResourceNameResultSelect.Name = "rbnResourceNameResultSelect"
        Me.rbnResourceNameResultSelect.Size = New System.Drawing.Size(100, 17)
        Me.rbnResourceNameResultSelect.TabIndex = 4
        Me.rbnResourceNameResultSelect.TabStop = True
        Me.rbnResourceNameResultSelect.Text = "Select Activities"
        Me.rbnResourceNameResultSelect.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox5.Controls.Add(Me.rbnResourceNameSearchSourceCurSel)
        Me.GroupBox5.Controls.Add(Me.rbnResourceNameSearchSourceAll)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(202, 43)
        Me.GroupBox5.TabIndex = 28
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Search Source"
        '
        'rbnResourceNameSearchSourceCurSel
        '
        Me.rbnResourceNameSearchSourceCurSel.AutoSize = True
        Me.rbnResourceNameSearchSourceCurSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnResourceNameSearchSourceCurSel.Location = New System.Drawing.Point(92, 19)
        Me.rbnResourceNameSearchSourceCurSel.Name = "rbnResourceNameSearchSourceCurSel"
        Me.rbnResourceNameSearchSourceCurSel.Size = New System.Drawing.Size(106, 17)
        Me.rbnResourceNameSearchSourceCurSel.TabIndex = 6
        Me.rbnResourceNameSearchSourceCurSel.TabStop = True
        Me.rbnResourceNameSearchSourceCurSel.Text = "Current Selection"
        Me.rbnResourceNameSearchSourceCurSel.UseVisualStyleBackColor = True
        '
        'rbnResourceNameSearchSourceAll
        '
        Me.rbnResourceNameSearchSourceAll.AutoSize = True
        Me.rbnResourceNameSearchSourceAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnResourceNameSearchSourceAll.Location = New System.Drawing.Point(6, 19)
        Me.rbnResourceNameSearchSourceAll.Name = "rbnResourceNameSearchSourceAll"
        Me.rbnResourceNameSearchSourceAll.Size = New System.Drawing.Size(81, 17)
        Me.rbnResourceNameSearchSourceAll.TabIndex = 4
        Me.rbnResourceNameSearchSourceAll.TabStop = True
        Me.rbnResourceNameSearchSourceAll.Text = "All Activities"
        Me.rbnResourceNameSearchSourceAll.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.txtResourceName3)
        Me.GroupBox4.Controls.Add(Me.txtResourceName2)
        Me.GroupBox4.Controls.Add(Me.chkResourceNameIgnoreCase)
        Me.GroupBox4.Controls.Add(Me.txtResourceName1)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(3, 46)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(494, 121)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "by Name:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(5, 61)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(16, 13)
        Me.Label22.TabIndex = 16
        Me.Label22.Text = "2:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(5, 89)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(16, 13)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "3:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(5, 37)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(16, 13)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "1:"
        '
        'txtResourceName3
        '
        Me.txtResourceName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResourceName3.Location = New System.Drawing.Point(22, 86)
        Me.txtResourceName3.Name = "txtResourceName3"
        Me.txtResourceName3.Size = New System.Drawing.Size(309, 20)
        Me.txtResourceName3.TabIndex = 13
        '
        'txtResourceName2
        '
        Me.txtResourceName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResourceName2.Location = New System.Drawing.Point(22, 60)
        Me.txtResourceName2.Name = "txtResourceName2"
        Me.txtResourceName2.Size = New System.Drawing.Size(309, 20)
        Me.txtResourceName2.TabIndex = 12
        '
        'chkResourceNameIgnoreCase
        '
        Me.chkResourceNameIgnoreCase.AutoSize = True
        Me.chkResourceNameIgnoreCase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkResourceNameIgnoreCase.Location = New System.Drawing.Point(248, 14)
        Me.chkResourceNameIgnoreCase.Name = "chkResourceNameIgnoreCase"
        Me.chkResourceNameIgnoreCase.Size = New System.Drawing.Size(83, 17)
        Me.chkResourceNameIgnoreCase.TabIndex = 6
        Me.chkResourceNameIgnoreCase.Text = "Ignore Case"
        Me.chkResourceNameIgnoreCase.UseVisualStyleBackColor = True
        '
        'txtResourceName1
        '
        Me.txtResourceName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResourceName1.Location = New System.Drawing.Point(22, 34)
        Me.txtResourceName1.Name = "txtResourceName1"
        Me.txtResourceName1.Size = New System.Drawing.Size(309, 20)
        Me.txtResourceName1.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(230, 13)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Find Activities with Resource Name Containing:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbnResourceNameContainingAny)
        Me.GroupBox3.Controls.Add(Me.rbnResourceNameContainingAll)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 167)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(494, 46)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Search Method:"
        '
        'rbnResourceNameContainingAny
        '
        Me.rbnResourceNameContainingAny.AutoSize = True
        Me.rbnResourceNameContainingAny.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnResourceNameContainingAny.Location = New System.Drawing.Point(189, 19)
        Me.rbnResourceNameContainingAny.Name = "rbnResourceNameContainingAny"
        Me.rbnResourceNameContainingAny.Size = New System.Drawing.Size(126, 17)
        Me.rbnResourceNameContainingAny.TabIndex = 2
        Me.rbnResourceNameContainingAny.TabStop = True
        Me.rbnResourceNameContainingAny.Text = "Containing 1 or 2 or 3"
        Me.rbnResourceNameContainingAny.UseVisualStyleBackColor = True
        '
        'rbnResourceNameContainingAll
        '
        Me.rbnResourceNameContainingAll.AutoSize = True
        Me.rbnResourceNameContainingAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnResourceNameContainingAll.Location = New System.Drawing.Point(10, 19)
        Me.rbnResourceNameContainingAll.Name = "rbnResourceNameContainingAll"
        Me.rbnResourceNameContainingAll.Size = New System.Drawing.Size(120, 17)
        Me.rbnResourceNameContainingAll.TabIndex = 1
        Me.rbnResourceNameContainingAll.TabStop = True
        Me.rbnResourceNameContainingAll.Text = "Containing 1 && 2 && 3"
        Me.rbnResourceNameContainingAll.UseVisualStyleBackColor = True
        '
        'tabWBS
        '
        Me.tabWBS.Controls.Add(Me.Panel10)
        Me.tabWBS.Controls.Add(Me.GroupBox12)
        Me.tabWBS.Controls.Add(Me.GroupBox13)
        Me.tabWBS.Controls.Add(Me.GroupBox14)
        Me.tabWBS.Controls.Add(Me.GroupBox15)
        Me.tabWBS.Location = New System.Drawing.Point(4, 22)
        Me.tabWBS.Name = "tabWBS"
        Me.tabWBS.Size = New System.Drawing.Size(500, 216)
        Me.tabWBS.TabIndex = 7
        Me.tabWBS.Text = "WBS Name"
        Me.tabWBS.ToolTipText = "Define Search Criteria for Work Break Down Structure"
        Me.tabWBS.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.SystemColors.Control
        Me.Panel10.Controls.Add(Me.btnResetWbsName)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel10.Location = New System.Drawing.Point(440, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(60, 43)
        Me.Panel10.TabIndex = 34
        '
        'btnResetWbsName
        '
        Me.btnResetWbsName.BackColor = System.Drawing.Color.OrangeRed
        Me.btnResetWbsName.ForeColor = System.Drawing.Color.White
        Me.btnResetWbsName.Location = New System.Drawing.Point(4, 9)
        Me.btnResetWbsName.Name = "btnResetWbsName"
        Me.btnResetWbsName.Size = New System.Drawing.Size(54, 23)
        Me.btnResetWbsName.TabIndex = 8
        Me.btnResetWbsName.Text = "Reset"
        Me.btnResetWbsName.UseVisualStyleBackColor = False
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox12.Controls.Add(Me.rbnWbsNameResultDeSelect)
        Me.GroupBox12.Controls.Add(Me.rbnWbsNameResultSelect)
        Me.GroupBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(202, 0)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(298, 43)
        Me.GroupBox12.TabIndex = 30
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Search Result Output"
        '
        'rbnWbsNameResultDeSelect
        '
        Me.rbnWbsNameResultDeSelect.AutoSize = True
        Me.rbnWbsNameResultDeSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnWbsNameResultDeSelect.Location = New System.Drawing.Point(110, 19)
        Me.rbnWbsNameResultDeSelect.Name = "rbnWbsNameResultDeSelect"
        Me.rbnWbsNameResultDeSelect.Size = New System.Drawing.Size(117, 17)
        Me.rbnWbsNameResultDeSelect.TabIndex = 6
        Me.rbnWbsNameResultDeSelect.TabStop = True
        Me.rbnWbsNameResultDeSelect.Text = "De-Select Activities"
        Me.rbnWbsNameResultDeSelect.UseVisualStyleBackColor = True
        '
        'rbnWbsNameResultSelect
        '
        Me.rbnWbsNameResultSelect.AutoSize = True
        Me.rbnWbsNameResultSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnWbsNameResultSelect.Location = New System.Drawing.Point(6, 19)
        Me.rbnWbsNameResultSelect.Name = "rbnWbsNameResultSelect"
        Me.rbnWbsNameResultSelect.Size = New System.Drawing.Size(100, 17)
        Me.rbnWbsNameResultSelect.TabIndex = 4
        Me.rbnWbsNameResultSelect.TabStop = True
        Me.rbnWbsNameResultSelect.Text = "Select Activities"
        Me.rbnWbsNameResultSelect.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox13.Controls.Add(Me.rbnWbsNameSearchSourceCurSel)
        Me.GroupBox13.Controls.Add(Me.rbnWbsNameSearchSourceAll)
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(202, 43)
        Me.GroupBox13.TabIndex = 33
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Search Source"
        '
        'rbnWbsNameSearchSourceCurSel
        '
        Me.rbnWbsNameSearchSourceCurSel.AutoSize = True
        Me.rbnWbsNameSearchSourceCurSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnWbsNameSearchSourceCurSel.Location = New System.Drawing.Point(92, 19)
        Me.rbnWbsNameSearchSourceCurSel.Name = "rbnWbsNameSearchSourceCurSel"
        Me.rbnWbsNameSearchSourceCurSel.Size = New System.Drawing.Size(106, 17)
        Me.rbnWbsNameSearchSourceCurSel.TabIndex = 6
        Me.rbnWbsNameSearchSourceCurSel.TabStop = True
        Me.rbnWbsNameSearchSourceCurSel.Text = "Current Selection"
        Me.rbnWbsNameSearchSourceCurSel.UseVisualStyleBackColor = True
        '
        'rbnWbsNameSearchSourceAll
        '
        Me.rbnWbsNameSearchSourceAll.AutoSize = True
        Me.rbnWbsNameSearchSourceAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnWbsNameSearchSourceAll.Location = New System.Drawing.Point(6, 19)
        Me.rbnWbsNameSearchSourceAll.Name = "rbnWbsNameSearchSourceAll"
        Me.rbnWbsNameSearchSourceAll.Size = New System.Drawing.Size(81, 17)
        Me.rbnWbsNameSearchSourceAll.TabIndex = 4
        Me.rbnWbsNameSearchSourceAll.TabStop = True
        Me.rbnWbsNameSearchSourceAll.Text = "All Activities"
        Me.rbnWbsNameSearchSourceAll.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label13)
        Me.GroupBox14.Controls.Add(Me.Label14)
        Me.GroupBox14.Controls.Add(Me.Label15)
        Me.GroupBox14.Controls.Add(Me.txtWBSName3)
        Me.GroupBox14.Controls.Add(Me.txtWBSName2)
        Me.GroupBox14.Controls.Add(Me.chkWbsNameIgnoreCase)
        Me.GroupBox14.Controls.Add(Me.txtWBSName1)
        Me.GroupBox14.Controls.Add(Me.Label20)
        Me.GroupBox14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(0, 43)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(500, 127)
        Me.GroupBox14.TabIndex = 32
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "by Work Break Down Structure:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 61)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "2:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(5, 89)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 13)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "3:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 37)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 13)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "1:"
        '
        'txtWBSName3
        '
        Me.txtWBSName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWBSName3.Location = New System.Drawing.Point(22, 86)
        Me.txtWBSName3.Name = "txtWBSName3"
        Me.txtWBSName3.Size = New System.Drawing.Size(309, 20)
        Me.txtWBSName3.TabIndex = 13
        '
        'txtWBSName2
        '
        Me.txtWBSName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWBSName2.Location = New System.Drawing.Point(22, 60)
        Me.txtWBSName2.Name = "txtWBSName2"
        Me.txtWBSName2.Size = New System.Drawing.Size(309, 20)
        Me.txtWBSName2.TabIndex = 12
        '
        'chkWbsNameIgnoreCase
        '
        Me.chkWbsNameIgnoreCase.AutoSize = True
        Me.chkWbsNameIgnoreCase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWbsNameIgnoreCase.Location = New System.Drawing.Point(248, 14)
        Me.chkWbsNameIgnoreCase.Name = "chkWbsNameIgnoreCase"
        Me.chkWbsNameIgnoreCase.Size = New System.Drawing.Size(83, 17)
        Me.chkWbsNameIgnoreCase.TabIndex = 6
        Me.chkWbsNameIgnoreCase.Text = "Ignore Case"
        Me.chkWbsNameIgnoreCase.UseVisualStyleBackColor = True
        '
        'txtWBSName1
        '
        Me.txtWBSName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWBSName1.Location = New System.Drawing.Point(22, 34)
        Me.txtWBSName1.Name = "txtWBSName1"
        Me.txtWBSName1.Size = New System.Drawing.Size(309, 20)
        Me.txtWBSName1.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(178, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Find Activities with WBS Containing:"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.rbnWbsNameContainingAny)
        Me.GroupBox15.Controls.Add(Me.rbnWbsNameContainingAll)
        Me.GroupBox15.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(0, 170)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(500, 46)
        Me.GroupBox15.TabIndex = 31
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Search Method:"
        '
        'rbnWbsNameContainingAny
        '
        Me.rbnWbsNameContainingAny.AutoSize = True
        Me.rbnWbsNameContainingAny.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnWbsNameContainingAny.Location = New System.Drawing.Point(189, 19)
        Me.rbnWbsNameContainingAny.Name = "rbnWbsNameContainingAny"
        Me.rbnWbsNameContainingAny.Size = New System.Drawing.Size(126, 17)
        Me.rbnWbsNameContainingAny.TabIndex = 2
        Me.rbnWbsNameContainingAny.TabStop = True
        Me.rbnWbsNameContainingAny.Text = "Containing 1 or 2 or 3"
        Me.rbnWbsNameContainingAny.UseVisualStyleBackColor = True
        '
        'rbnWbsNameContainingAll
        '
        Me.rbnWbsNameContainingAll.AutoSize = True
        Me.rbnWbsNameContainingAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnWbsNameContainingAll.Location = New System.Drawing.Point(10, 19)
        Me.rbnWbsNameContainingAll.Name = "rbnWbsNameContainingAll"
        Me.rbnWbsNameContainingAll.Size = New System.Drawing.Size(120, 17)
        Me.rbnWbsNameContainingAll.TabIndex = 1
        Me.rbnWbsNameContainingAll.TabStop = True
        Me.rbnWbsNameContainingAll.Text = "Containing 1 && 2 && 3"
        Me.rbnWbsNameContainingAll.UseVisualStyleBackColor = True
        '
        'lvwSearchCriteria
        '
        Me.lvwSearchCriteria.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chType, Me.chInput, Me.chSearch1, Me.chSearch2, Me.chSearch3, Me.chIgnoreCase, Me.chSearchMethod, Me.chOutputSelect})
        Me.lvwSearchCriteria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwSearchCriteria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwSearchCriteria.FullRowSelect = True
        Me.lvwSearchCriteria.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwSearchCriteria.HideSelection = False
        Me.lvwSearchCriteria.LabelWrap = False
        Me.lvwSearchCriteria.Location = New System.Drawing.Point(0, 0)
        Me.lvwSearchCriteria.MultiSelect = False
        Me.lvwSearchCriteria.Name = "lvwSearchCriteria"
        Me.lvwSearchCriteria.Size = New System.Drawing.Size(508, 156)
        Me.lvwSearchCriteria.TabIndex = 0
        Me.lvwSearchCriteria.UseCompatibleStateImageBehavior = False
        Me.lvwSearchCriteria.View = System.Windows.Forms.View.Details
        '
        'chType
        '
        Me.chType.Text = "Type"
        Me.chType.Width = 65
        '
        'chInput
        '
        Me.chInput.Text = "Source"
        Me.chInput.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chSearch1
        '
        Me.chSearch1.Text = "Search-1"
        '
        'chSearch2
        '
        Me.chSearch2.Text = "Search-2"
        '
        'chSearch3
        '
        Me.chSearch3.Text = "Search-3"
        '
        'chIgnoreCase
        '
        Me.chIgnoreCase.Text = "Ignore Case"
        Me.chIgnoreCase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chIgnoreCase.Width = 70
        '
        'chSearchMethod
        '
        Me.chSearchMethod.Text = "Method"
        Me.chSearchMethod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chSearchMethod.Width = 50
        '
        'chOutputSelect
        '
        Me.chOutputSelect.Text = "Result"
        Me.chOutputSelect.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chOutputSelect.Width = 55
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel2.Controls.Add(Me.btnCreateTable)
        Me.Panel2.Controls.Add(Me.btnMoveDn)
        Me.Panel2.Controls.Add(Me.btnClearSelected)
        Me.Panel2.Controls.Add(Me.btnLoadSearchSelection)
        Me.Panel2.Controls.Add(Me.btnMoveUp)
        Me.Panel2.Controls.Add(Me.btnSaveSearchSelection)
        Me.Panel2.Controls.Add(Me.btnDelete)
        Me.Panel2.Controls.Add(Me.btnAdd)
        Me.Panel2.Controls.Add(Me.btnSearch)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 125)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(508, 31)
        Me.Panel2.TabIndex = 1
        '
        'btnCreateTable
        '
        Me.btnCreateTable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateTable.Image = My.Resources.Resources.TableHS1
        Me.btnCreateTable.Location = New System.Drawing.Point(155, 5)
        Me.btnCreateTable.Name = "btnCreateTable"
        Me.btnCreateTable.Size = New System.Drawing.Size(23, 23)
        Me.btnCreateTable.TabIndex = 25
        Me.btnCreateTable.UseVisualStyleBackColor = True
        '
        'btnMoveDn
        '
        Me.btnMoveDn.Image = My.Resources.Resources.FillDownHS
        Me.btnMoveDn.Location = New System.Drawing.Point(238, 5)
        Me.btnMoveDn.Name = "btnMoveDn"
        Me.btnMoveDn.Size = New System.Drawing.Size(23, 23)
        Me.btnMoveDn.TabIndex = 3
        Me.btnMoveDn.UseVisualStyleBackColor = True
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Image = My.Resources.Resources.FillUpHS
        Me.btnMoveUp.Location = New System.Drawing.Point(212, 5)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(23, 23)
        Me.btnMoveUp.TabIndex = 2
        Me.btnMoveUp.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackColor = System.Drawing.Color.Crimson
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.btnDelete.Location = New System.Drawing.Point(297, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(26, 23)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "X"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.Color.RoyalBlue
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.White
        Me.btnAdd.Location = New System.Drawing.Point(390, 5)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(55, 23)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Panel2)
        Me.Panel11.Controls.Add(Me.lvwSearchCriteria)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(508, 156)
        Me.Panel11.TabIndex = 3
        '
        'frmSearchAll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(508, 462)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.tabcontrolSearchAll)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(524, 500)
        Me.Name = "frmSearchAll"
        Me.Text = "Search Criteria"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gbxDisplaySearchSelection.ResumeLayout(False)
        Me.gbxDisplaySearchSelection.PerformLayout()
        Me.tabcontrolSearchAll.ResumeLayout(False)
        Me.tabActivityNumber.ResumeLayout(False)
        Me.gbxActivityNumberSearchOutput.ResumeLayout(False)
        Me.gbxActivityNumberSearchOutput.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.gbxByActivityNumber.ResumeLayout(False)
        Me.gbxByActivityNumber.PerformLayout()
        Me.tabActivityName.ResumeLayout(False)
        Me.gbxActivityNameSearchOutput.ResumeLayout(False)
        Me.gbxActivityNameSearchOutput.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.gbxByActivityName.ResumeLayout(False)
        Me.gbxByActivityName.PerformLayout()
        Me.gbxActivityNameSearchMethod.ResumeLayout(False)
        Me.gbxActivityNameSearchMethod.PerformLayout()
        Me.tabActivityClass.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.gbxActivityClassSearchOutput.ResumeLayout(False)
        Me.gbxActivityClassSearchOutput.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.gbxByActivityClass.ResumeLayout(False)
        Me.tabActivityID.ResumeLayout(False)
        Me.gbxActivityIDSearchResultOutput.ResumeLayout(False)
        Me.gbxActivityIDSearchResultOutput.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.gbxByActivityID.ResumeLayout(False)
        Me.gbxByActivityID.PerformLayout()
        Me.tabActivityCode.ResumeLayout(False)
        Me.gbxActivityCodeSearchOutput.ResumeLayout(False)
        Me.gbxActivityCodeSearchOutput.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.gbxbyActivityCodes.ResumeLayout(False)
        Me.gbxbyActivityCodes.PerformLayout()
        Me.gbxActivityCodeSearchMethod.ResumeLayout(False)
        Me.gbxActivityCodeSearchMethod.PerformLayout()
        Me.tabBandName.ResumeLayout(False)
        Me.gbxBandNameSearchOutput.ResumeLayout(False)
        Me.gbxBandNameSearchOutput.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.gbxByBandName.ResumeLayout(False)
        Me.gbxByBandName.PerformLayout()
        Me.gbxBandNameSearchMethod.ResumeLayout(False)
        Me.gbxBandNameSearchMethod.PerformLayout()
        Me.tabResourceName.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tabWBS.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
