<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertiesName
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPropertiesName))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbxTaskNameDisplay = New System.Windows.Forms.GroupBox()
        Me.pbxNoteDisplay = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.tbarNoteBackgroundTransparency = New System.Windows.Forms.TrackBar()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.nudTaskNameYOffsetInches = New System.Windows.Forms.NumericUpDown()
        Me.nudTaskNameXOffsetInches = New System.Windows.Forms.NumericUpDown()
        Me.nudTextMinLengthInches = New System.Windows.Forms.NumericUpDown()
        Me.rbnNoteFixed = New System.Windows.Forms.RadioButton()
        Me.rbnNoteAutoScale = New System.Windows.Forms.RadioButton()
        Me.chkNoteAllCaps = New System.Windows.Forms.CheckBox()
        Me.rbnNoteAutoSize = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.nudNoteBorderLineWidth = New System.Windows.Forms.NumericUpDown()
        Me.cboNoteBorderStyle = New System.Windows.Forms.ComboBox()
        Me.chkNoteDisplayBorder = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNoteHiddenColor = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkApplyToAllClasses = New System.Windows.Forms.CheckBox()
        Me.txtNoteBorderColor = New System.Windows.Forms.TextBox()
        Me.chkApplyToClassSettings = New System.Windows.Forms.CheckBox()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.txtNoteBackColor = New System.Windows.Forms.TextBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.txtNoteForeColor = New System.Windows.Forms.TextBox()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnResetToDefault = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lblGUID = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbxTaskNameDisplay.SuspendLayout()
        CType(Me.pbxNoteDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.tbarNoteBackgroundTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudTaskNameYOffsetInches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTaskNameXOffsetInches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTextMinLengthInches, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudNoteBorderLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnApply, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnOK, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(248, 301)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(113, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnApply
        '
        Me.btnApply.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnApply.Location = New System.Drawing.Point(5, 3)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(45, 23)
        Me.btnApply.TabIndex = 1
        Me.btnApply.Text = "Apply"
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.Location = New System.Drawing.Point(61, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(46, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(6, 304)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(59, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'gbxTaskNameDisplay
        '
        Me.gbxTaskNameDisplay.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbxTaskNameDisplay.Controls.Add(Me.pbxNoteDisplay)
        Me.gbxTaskNameDisplay.Controls.Add(Me.GroupBox5)
        Me.gbxTaskNameDisplay.Controls.Add(Me.GroupBox2)
        Me.gbxTaskNameDisplay.Controls.Add(Me.GroupBox1)
        Me.gbxTaskNameDisplay.Controls.Add(Me.txtNoteHiddenColor)
        Me.gbxTaskNameDisplay.Controls.Add(Me.Label1)
        Me.gbxTaskNameDisplay.Controls.Add(Me.chkApplyToAllClasses)
        Me.gbxTaskNameDisplay.Controls.Add(Me.txtNoteBorderColor)
        Me.gbxTaskNameDisplay.Controls.Add(Me.chkApplyToClassSettings)
        Me.gbxTaskNameDisplay.Controls.Add(Me.Label180)
        Me.gbxTaskNameDisplay.Controls.Add(Me.txtNoteBackColor)
        Me.gbxTaskNameDisplay.Controls.Add(Me.Label181)
        Me.gbxTaskNameDisplay.Controls.Add(Me.txtNoteForeColor)
        Me.gbxTaskNameDisplay.Controls.Add(Me.Label182)
        Me.gbxTaskNameDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTaskNameDisplay.Location = New System.Drawing.Point(0, 19)
        Me.gbxTaskNameDisplay.Name = "gbxTaskNameDisplay"
        Me.gbxTaskNameDisplay.Size = New System.Drawing.Size(361, 276)
        Me.gbxTaskNameDisplay.TabIndex = 23
        Me.gbxTaskNameDisplay.TabStop = False
        Me.gbxTaskNameDisplay.Text = "Activity Name Display:"
        '
        'pbxNoteDisplay
        '
        Me.pbxNoteDisplay.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pbxNoteDisplay.BackColor = System.Drawing.Color.White
        Me.pbxNoteDisplay.Location = New System.Drawing.Point(6, 19)
        Me.pbxNoteDisplay.Name = "pbxNoteDisplay"
        Me.pbxNoteDisplay.Size = New System.Drawing.Size(350, 65)
        Me.pbxNoteDisplay.TabIndex = 30
        Me.pbxNoteDisplay.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label187)
        Me.GroupBox5.Controls.Add(Me.Label186)
        Me.GroupBox5.Controls.Add(Me.tbarNoteBackgroundTransparency)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 127)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(171, 59)
        Me.GroupBox5.TabIndex = 26
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Background Transparency"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.Location = New System.Drawing.Point(135, 43)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(33, 13)
        Me.Label187.TabIndex = 17
        Me.Label187.Text = "100%"
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label186.Location = New System.Drawing.Point(10, 43)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(13, 13)
        Me.Label186.TabIndex = 16
        Me.Label186.Text = "0"
        '
        'tbarNoteBackgroundTransparency
        '
        Me.tbarNoteBackgroundTransparency.AutoSize = False
        Me.tbarNoteBackgroundTransparency.LargeChange = 10
        Me.tbarNoteBackgroundTransparency.Location = New System.Drawing.Point(3, 13)
        Me.tbarNoteBackgroundTransparency.Maximum = 255
        Me.tbarNoteBackgroundTransparency.Name = "tbarNoteBackgroundTransparency"
        Me.tbarNoteBackgroundTransparency.Size = New System.Drawing.Size(162, 35)
        Me.tbarNoteBackgroundTransparency.SmallChange = 5
        Me.tbarNoteBackgroundTransparency.TabIndex = 14
        Me.tbarNoteBackgroundTransparency.TickFrequency = 10
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.nudTaskNameYOffsetInches)
        Me.GroupBox2.Controls.Add(Me.nudTaskNameXOffsetInches)
        Me.GroupBox2.Controls.Add(Me.nudTextMinLengthInches)
        Me.GroupBox2.Controls.Add(Me.rbnNoteFixed)
        Me.GroupBox2.Controls.Add(Me.rbnNoteAutoScale)
        Me.GroupBox2.Controls.Add(Me.chkNoteAllCaps)
        Me.GroupBox2.Controls.Add(Me.rbnNoteAutoSize)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Location = New System.Drawing.Point(185, 163)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(171, 88)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Name Display"
        '
        'nudTaskNameYOffsetInches
        '
        Me.nudTaskNameYOffsetInches.DecimalPlaces = 2
        Me.nudTaskNameYOffsetInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskNameYOffsetInches.Location = New System.Drawing.Point(111, 43)
        Me.nudTaskNameYOffsetInches.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudTaskNameYOffsetInches.Minimum = New Decimal(New Integer() {6, 0, 0, -2147483648})
        Me.nudTaskNameYOffsetInches.Name = "nudTaskNameYOffsetInches"
        Me.nudTaskNameYOffsetInches.Size = New System.Drawing.Size(57, 20)
        Me.nudTaskNameYOffsetInches.TabIndex = 51
        Me.nudTaskNameYOffsetInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'nudTaskNameXOffsetInches
        '
        Me.nudTaskNameXOffsetInches.DecimalPlaces = 2
        Me.nudTaskNameXOffsetInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudTaskNameXOffsetInches.Location = New System.Drawing.Point(111, 22)
        Me.nudTaskNameXOffsetInches.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudTaskNameXOffsetInches.Minimum = New Decimal(New Integer() {6, 0, 0, -2147483648})
        Me.nudTaskNameXOffsetInches.Name = "nudTaskNameXOffsetInches"
        Me.nudTaskNameXOffsetInches.Size = New System.Drawing.Size(57, 20)
        Me.nudTaskNameXOffsetInches.TabIndex = 50
        Me.nudTaskNameXOffsetInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'nudTextMinLengthInches
        '
        Me.nudTextMinLengthInches.DecimalPlaces = 1
        Me.nudTextMinLengthInches.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudTextMinLengthInches.Location = New System.Drawing.Point(111, 65)
        Me.nudTextMinLengthInches.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudTextMinLengthInches.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudTextMinLengthInches.Name = "nudTextMinLengthInches"
        Me.nudTextMinLengthInches.Size = New System.Drawing.Size(57, 20)
        Me.nudTextMinLengthInches.TabIndex = 35
        Me.nudTextMinLengthInches.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'rbnNoteFixed
        '
        Me.rbnNoteFixed.AutoSize = True
        Me.rbnNoteFixed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnNoteFixed.Location = New System.Drawing.Point(6, 66)
        Me.rbnNoteFixed.Name = "rbnNoteFixed"
        Me.rbnNoteFixed.Size = New System.Drawing.Size(50, 17)
        Me.rbnNoteFixed.TabIndex = 31
        Me.rbnNoteFixed.TabStop = True
        Me.rbnNoteFixed.Text = "Fixed"
        Me.rbnNoteFixed.UseVisualStyleBackColor = True
        '
        'rbnNoteAutoScale
        '
        Me.rbnNoteAutoScale.AutoSize = True
        Me.rbnNoteAutoScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnNoteAutoScale.Location = New System.Drawing.Point(6, 49)
        Me.rbnNoteAutoScale.Name = "rbnNoteAutoScale"
        Me.rbnNoteAutoScale.Size = New System.Drawing.Size(77, 17)
        Me.rbnNoteAutoScale.TabIndex = 30
        Me.rbnNoteAutoScale.TabStop = True
        Me.rbnNoteAutoScale.Text = "Auto Scale"
        Me.rbnNoteAutoScale.UseVisualStyleBackColor = True
        '
        'chkNoteAllCaps
        '
        Me.chkNoteAllCaps.AutoSize = True
        Me.chkNoteAllCaps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoteAllCaps.Location = New System.Drawing.Point(6, 15)
        Me.chkNoteAllCaps.Name = "chkNoteAllCaps"
        Me.chkNoteAllCaps.Size = New System.Drawing.Size(64, 17)
        Me.chkNoteAllCaps.TabIndex = 22
        Me.chkNoteAllCaps.Text = "All Caps"
        Me.chkNoteAllCaps.UseVisualStyleBackColor = True
        '
        'rbnNoteAutoSize
        '
        Me.rbnNoteAutoSize.AutoSize = True
        Me.rbnNoteAutoSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnNoteAutoSize.Location = New System.Drawing.Point(6, 32)
        Me.rbnNoteAutoSize.Name = "rbnNoteAutoSize"
        Me.rbnNoteAutoSize.Size = New System.Drawing.Size(70, 17)
        Me.rbnNoteAutoSize.TabIndex = 29
        Me.rbnNoteAutoSize.TabStop = True
        Me.rbnNoteAutoSize.Text = "Auto Size"
        Me.rbnNoteAutoSize.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(99, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Offset Inches"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(66, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Min Len:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(97, 27)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "X:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(97, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 13)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Y:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.nudNoteBorderLineWidth)
        Me.GroupBox1.Controls.Add(Me.cboNoteBorderStyle)
        Me.GroupBox1.Controls.Add(Me.chkNoteDisplayBorder)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(185, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(171, 65)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Border Display"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(125, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 13)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "Inches"
        '
        'nudNoteBorderLineWidth
        '
        Me.nudNoteBorderLineWidth.DecimalPlaces = 2
        Me.nudNoteBorderLineWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudNoteBorderLineWidth.Location = New System.Drawing.Point(68, 38)
        Me.nudNoteBorderLineWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudNoteBorderLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudNoteBorderLineWidth.Name = "nudNoteBorderLineWidth"
        Me.nudNoteBorderLineWidth.Size = New System.Drawing.Size(57, 20)
        Me.nudNoteBorderLineWidth.TabIndex = 23
        Me.nudNoteBorderLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'cboNoteBorderStyle
        '
        Me.cboNoteBorderStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNoteBorderStyle.FormattingEnabled = True
        Me.cboNoteBorderStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboNoteBorderStyle.Location = New System.Drawing.Point(68, 14)
        Me.cboNoteBorderStyle.Name = "cboNoteBorderStyle"
        Me.cboNoteBorderStyle.Size = New System.Drawing.Size(97, 21)
        Me.cboNoteBorderStyle.TabIndex = 22
        '
        'chkNoteDisplayBorder
        '
        Me.chkNoteDisplayBorder.AutoSize = True
        Me.chkNoteDisplayBorder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNoteDisplayBorder.Location = New System.Drawing.Point(6, 18)
        Me.chkNoteDisplayBorder.Name = "chkNoteDisplayBorder"
        Me.chkNoteDisplayBorder.Size = New System.Drawing.Size(60, 17)
        Me.chkNoteDisplayBorder.TabIndex = 4
        Me.chkNoteDisplayBorder.Text = "Display"
        Me.chkNoteDisplayBorder.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Line Width:"
        '
        'txtNoteHiddenColor
        '
        Me.txtNoteHiddenColor.BackColor = System.Drawing.Color.Black
        Me.txtNoteHiddenColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoteHiddenColor.Location = New System.Drawing.Point(138, 101)
        Me.txtNoteHiddenColor.Name = "txtNoteHiddenColor"
        Me.txtNoteHiddenColor.Size = New System.Drawing.Size(36, 20)
        Me.txtNoteHiddenColor.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(135, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Hidden:"
        '
        'chkApplyToAllClasses
        '
        Me.chkApplyToAllClasses.AutoSize = True
        Me.chkApplyToAllClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApplyToAllClasses.Location = New System.Drawing.Point(232, 254)
        Me.chkApplyToAllClasses.Name = "chkApplyToAllClasses"
        Me.chkApplyToAllClasses.Size = New System.Drawing.Size(117, 17)
        Me.chkApplyToAllClasses.TabIndex = 68
        Me.chkApplyToAllClasses.Text = "Apply to All Classes"
        Me.chkApplyToAllClasses.UseVisualStyleBackColor = True
        '
        'txtNoteBorderColor
        '
        Me.txtNoteBorderColor.BackColor = System.Drawing.Color.Black
        Me.txtNoteBorderColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoteBorderColor.Location = New System.Drawing.Point(95, 101)
        Me.txtNoteBorderColor.Name = "txtNoteBorderColor"
        Me.txtNoteBorderColor.Size = New System.Drawing.Size(36, 20)
        Me.txtNoteBorderColor.TabIndex = 13
        '
        'chkApplyToClassSettings
        '
        Me.chkApplyToClassSettings.AutoSize = True
        Me.chkApplyToClassSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApplyToClassSettings.Location = New System.Drawing.Point(6, 254)
        Me.chkApplyToClassSettings.Name = "chkApplyToClassSettings"
        Me.chkApplyToClassSettings.Size = New System.Drawing.Size(192, 17)
        Me.chkApplyToClassSettings.TabIndex = 67
        Me.chkApplyToClassSettings.Text = "Apply to All Activities in Same Class"
        Me.chkApplyToClassSettings.UseVisualStyleBackColor = True
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.Location = New System.Drawing.Point(91, 87)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(41, 13)
        Me.Label180.TabIndex = 12
        Me.Label180.Text = "Border:"
        '
        'txtNoteBackColor
        '
        Me.txtNoteBackColor.BackColor = System.Drawing.Color.Black
        Me.txtNoteBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoteBackColor.Location = New System.Drawing.Point(52, 101)
        Me.txtNoteBackColor.Name = "txtNoteBackColor"
        Me.txtNoteBackColor.Size = New System.Drawing.Size(36, 20)
        Me.txtNoteBackColor.TabIndex = 11
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.Location = New System.Drawing.Point(49, 87)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(35, 13)
        Me.Label181.TabIndex = 10
        Me.Label181.Text = "Back:"
        '
        'txtNoteForeColor
        '
        Me.txtNoteForeColor.BackColor = System.Drawing.Color.Black
        Me.txtNoteForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoteForeColor.Location = New System.Drawing.Point(9, 101)
        Me.txtNoteForeColor.Name = "txtNoteForeColor"
        Me.txtNoteForeColor.Size = New System.Drawing.Size(36, 20)
        Me.txtNoteForeColor.TabIndex = 9
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.Location = New System.Drawing.Point(6, 87)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(31, 13)
        Me.Label182.TabIndex = 6
        Me.Label182.Text = "Text:"
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'btnResetToDefault
        '
        Me.btnResetToDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnResetToDefault.Location = New System.Drawing.Point(94, 304)
        Me.btnResetToDefault.Name = "btnResetToDefault"
        Me.btnResetToDefault.Size = New System.Drawing.Size(134, 23)
        Me.btnResetToDefault.TabIndex = 29
        Me.btnResetToDefault.Text = "Reset To Class Default"
        Me.btnResetToDefault.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(3, 3)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(21, 13)
        Me.Label44.TabIndex = 69
        Me.Label44.Text = "ID:"
        '
        'lblGUID
        '
        Me.lblGUID.AutoSize = True
        Me.lblGUID.Location = New System.Drawing.Point(27, 3)
        Me.lblGUID.Name = "lblGUID"
        Me.lblGUID.Size = New System.Drawing.Size(0, 13)
        Me.lblGUID.TabIndex = 70
        '
        'frmPropertiesName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(362, 332)
        Me.Controls.Add(Me.lblGUID)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.btnResetToDefault)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.gbxTaskNameDisplay)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPropertiesName"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmPropertiesName"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbxTaskNameDisplay.ResumeLayout(False)
        Me.gbxTaskNameDisplay.PerformLayout()
        CType(Me.pbxNoteDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.tbarNoteBackgroundTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudTaskNameYOffsetInches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTaskNameXOffsetInches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTextMinLengthInches, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudNoteBorderLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents gbxTaskNameDisplay As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents nudNoteBorderLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboNoteBorderStyle As System.Windows.Forms.ComboBox
    Friend WithEvents chkNoteDisplayBorder As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNoteHiddenColor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents tbarNoteBackgroundTransparency As System.Windows.Forms.TrackBar
    Friend WithEvents txtNoteBorderColor As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents txtNoteBackColor As System.Windows.Forms.TextBox
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents txtNoteForeColor As System.Windows.Forms.TextBox
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkNoteAllCaps As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents rbnNoteAutoSize As System.Windows.Forms.RadioButton
    Friend WithEvents rbnNoteAutoScale As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnNoteFixed As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnResetToDefault As System.Windows.Forms.Button
    Friend WithEvents chkApplyToClassSettings As System.Windows.Forms.CheckBox
    Friend WithEvents chkApplyToAllClasses As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents pbxNoteDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents nudTextMinLengthInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudTaskNameYOffsetInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudTaskNameXOffsetInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGUID As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
End Class
