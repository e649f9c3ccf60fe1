<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertiesAccounting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPropertiesAccounting))
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label240 = New System.Windows.Forms.Label
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.pbxActualFont = New System.Windows.Forms.PictureBox
        Me.pbxEarnedFont = New System.Windows.Forms.PictureBox
        Me.pbxPlannedFont = New System.Windows.Forms.PictureBox
        Me.pbxActualTextColor = New System.Windows.Forms.PictureBox
        Me.pbxEarnedTextColor = New System.Windows.Forms.PictureBox
        Me.pbxPlannedTextColor = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboPlannedLineStyle = New System.Windows.Forms.ComboBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.nudActualLineWidthInches = New System.Windows.Forms.NumericUpDown
        Me.nudEarnedLineWidthInches = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbarActualTransparency = New System.Windows.Forms.TrackBar
        Me.cboActualLineStyle = New System.Windows.Forms.ComboBox
        Me.cboEarnedLineStyle = New System.Windows.Forms.ComboBox
        Me.tbarEarnedTransparency = New System.Windows.Forms.TrackBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.pbxActualLineColor = New System.Windows.Forms.PictureBox
        Me.pbxEarnedLineColor = New System.Windows.Forms.PictureBox
        Me.tbarPlannedTransparency = New System.Windows.Forms.TrackBar
        Me.pbxPlannedLineColor = New System.Windows.Forms.PictureBox
        Me.nudPlannedLineWidthInches = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label241 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblPlannedTransValue = New System.Windows.Forms.Label
        Me.lblEarnedTransValue = New System.Windows.Forms.Label
        Me.lblActualTransValue = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkIncludeActual = New System.Windows.Forms.CheckBox
        Me.chkIncludeEarned = New System.Windows.Forms.CheckBox
        Me.chkIncludePlanned = New System.Windows.Forms.CheckBox
        Me.btnViewGraph = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtProjectAccountNumber = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtConcatenateChar = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkConcatenateAccountNumber = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnApplyToAllTasksNow = New System.Windows.Forms.Button
        Me.btnApplyToAllBandsNow = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboDefaultAccrualMethodTasks = New System.Windows.Forms.ComboBox
        Me.cboDefaultAccrualMethodBands = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkTaskDirectCostsDecimal = New System.Windows.Forms.CheckBox
        Me.chkResourceCostsDecimal = New System.Windows.Forms.CheckBox
        Me.chkResourceRatesDecimal = New System.Windows.Forms.CheckBox
        Me.chkBandDirectCostsDecimal = New System.Windows.Forms.CheckBox
        Me.GroupBox19.SuspendLayout()
        CType(Me.pbxActualFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxEarnedFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxPlannedFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxActualTextColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxEarnedTextColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxPlannedTextColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudActualLineWidthInches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEarnedLineWidthInches, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarActualTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarEarnedTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxActualLineColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxEarnedLineColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarPlannedTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxPlannedLineColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPlannedLineWidthInches, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(370, 497)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(67, 23)
        Me.btnApply.TabIndex = 1
        Me.btnApply.Text = "Apply"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(443, 497)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(67, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'Label240
        '
        Me.Label240.AutoSize = True
        Me.Label240.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label240.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label240.Location = New System.Drawing.Point(377, 18)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(56, 13)
        Me.Label240.TabIndex = 12
        Me.Label240.Text = "Line Style:"
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox19.Controls.Add(Me.pbxActualFont)
        Me.GroupBox19.Controls.Add(Me.pbxEarnedFont)
        Me.GroupBox19.Controls.Add(Me.pbxPlannedFont)
        Me.GroupBox19.Controls.Add(Me.pbxActualTextColor)
        Me.GroupBox19.Controls.Add(Me.pbxEarnedTextColor)
        Me.GroupBox19.Controls.Add(Me.pbxPlannedTextColor)
        Me.GroupBox19.Controls.Add(Me.Label7)
        Me.GroupBox19.Controls.Add(Me.Label4)
        Me.GroupBox19.Controls.Add(Me.Label5)
        Me.GroupBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(4, 78)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(506, 119)
        Me.GroupBox19.TabIndex = 22
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Accounting Cost Text Settings"
        '
        'pbxActualFont
        '
        Me.pbxActualFont.BackColor = System.Drawing.Color.White
        Me.pbxActualFont.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxActualFont.Location = New System.Drawing.Point(350, 46)
        Me.pbxActualFont.Name = "pbxActualFont"
        Me.pbxActualFont.Size = New System.Drawing.Size(150, 65)
        Me.pbxActualFont.TabIndex = 83
        Me.pbxActualFont.TabStop = False
        '
        'pbxEarnedFont
        '
        Me.pbxEarnedFont.BackColor = System.Drawing.Color.White
        Me.pbxEarnedFont.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxEarnedFont.Location = New System.Drawing.Point(176, 46)
        Me.pbxEarnedFont.Name = "pbxEarnedFont"
        Me.pbxEarnedFont.Size = New System.Drawing.Size(150, 65)
        Me.pbxEarnedFont.TabIndex = 82
        Me.pbxEarnedFont.TabStop = False
        '
        'pbxPlannedFont
        '
        Me.pbxPlannedFont.BackColor = System.Drawing.Color.White
        Me.pbxPlannedFont.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxPlannedFont.Location = New System.Drawing.Point(6, 46)
        Me.pbxPlannedFont.Name = "pbxPlannedFont"
        Me.pbxPlannedFont.Size = New System.Drawing.Size(150, 65)
        Me.pbxPlannedFont.TabIndex = 81
        Me.pbxPlannedFont.TabStop = False
        '
        'pbxActualTextColor
        '
        Me.pbxActualTextColor.BackColor = System.Drawing.Color.Red
        Me.pbxActualTextColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxActualTextColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxActualTextColor.Location = New System.Drawing.Point(350, 19)
        Me.pbxActualTextColor.Name = "pbxActualTextColor"
        Me.pbxActualTextColor.Size = New System.Drawing.Size(39, 20)
        Me.pbxActualTextColor.TabIndex = 80
        Me.pbxActualTextColor.TabStop = False
        '
        'pbxEarnedTextColor
        '
        Me.pbxEarnedTextColor.BackColor = System.Drawing.Color.Green
        Me.pbxEarnedTextColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxEarnedTextColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxEarnedTextColor.Location = New System.Drawing.Point(176, 19)
        Me.pbxEarnedTextColor.Name = "pbxEarnedTextColor"
        Me.pbxEarnedTextColor.Size = New System.Drawing.Size(39, 20)
        Me.pbxEarnedTextColor.TabIndex = 76
        Me.pbxEarnedTextColor.TabStop = False
        '
        'pbxPlannedTextColor
        '
        Me.pbxPlannedTextColor.BackColor = System.Drawing.Color.MediumBlue
        Me.pbxPlannedTextColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxPlannedTextColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxPlannedTextColor.Location = New System.Drawing.Point(6, 19)
        Me.pbxPlannedTextColor.Name = "pbxPlannedTextColor"
        Me.pbxPlannedTextColor.Size = New System.Drawing.Size(39, 20)
        Me.pbxPlannedTextColor.TabIndex = 71
        Me.pbxPlannedTextColor.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(47, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 13)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "Planned Value"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(217, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 74
        Me.Label4.Text = "Earned Value"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(391, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 78
        Me.Label5.Text = "Actual Cost"
        '
        'cboPlannedLineStyle
        '
        Me.cboPlannedLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlannedLineStyle.FormattingEnabled = True
        Me.cboPlannedLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboPlannedLineStyle.Location = New System.Drawing.Point(380, 33)
        Me.cboPlannedLineStyle.Name = "cboPlannedLineStyle"
        Me.cboPlannedLineStyle.Size = New System.Drawing.Size(121, 21)
        Me.cboPlannedLineStyle.TabIndex = 22
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(275, 497)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.nudActualLineWidthInches)
        Me.GroupBox1.Controls.Add(Me.nudEarnedLineWidthInches)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.tbarActualTransparency)
        Me.GroupBox1.Controls.Add(Me.cboActualLineStyle)
        Me.GroupBox1.Controls.Add(Me.cboEarnedLineStyle)
        Me.GroupBox1.Controls.Add(Me.tbarEarnedTransparency)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.pbxActualLineColor)
        Me.GroupBox1.Controls.Add(Me.pbxEarnedLineColor)
        Me.GroupBox1.Controls.Add(Me.tbarPlannedTransparency)
        Me.GroupBox1.Controls.Add(Me.pbxPlannedLineColor)
        Me.GroupBox1.Controls.Add(Me.nudPlannedLineWidthInches)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label241)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lblPlannedTransValue)
        Me.GroupBox1.Controls.Add(Me.cboPlannedLineStyle)
        Me.GroupBox1.Controls.Add(Me.lblEarnedTransValue)
        Me.GroupBox1.Controls.Add(Me.Label240)
        Me.GroupBox1.Controls.Add(Me.lblActualTransValue)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 204)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(506, 131)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Accounting Cost Line Settings"
        '
        'nudActualLineWidthInches
        '
        Me.nudActualLineWidthInches.DecimalPlaces = 2
        Me.nudActualLineWidthInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudActualLineWidthInches.Location = New System.Drawing.Point(318, 86)
        Me.nudActualLineWidthInches.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudActualLineWidthInches.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudActualLineWidthInches.Name = "nudActualLineWidthInches"
        Me.nudActualLineWidthInches.Size = New System.Drawing.Size(50, 20)
        Me.nudActualLineWidthInches.TabIndex = 91
        Me.nudActualLineWidthInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'nudEarnedLineWidthInches
        '
        Me.nudEarnedLineWidthInches.DecimalPlaces = 2
        Me.nudEarnedLineWidthInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudEarnedLineWidthInches.Location = New System.Drawing.Point(318, 60)
        Me.nudEarnedLineWidthInches.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudEarnedLineWidthInches.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudEarnedLineWidthInches.Name = "nudEarnedLineWidthInches"
        Me.nudEarnedLineWidthInches.Size = New System.Drawing.Size(50, 20)
        Me.nudEarnedLineWidthInches.TabIndex = 90
        Me.nudEarnedLineWidthInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label10.Location = New System.Drawing.Point(4, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 89
        Me.Label10.Text = "Line Color:"
        '
        'tbarActualTransparency
        '
        Me.tbarActualTransparency.AutoSize = False
        Me.tbarActualTransparency.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarActualTransparency.LargeChange = 10
        Me.tbarActualTransparency.Location = New System.Drawing.Point(123, 89)
        Me.tbarActualTransparency.Maximum = 255
        Me.tbarActualTransparency.Name = "tbarActualTransparency"
        Me.tbarActualTransparency.Size = New System.Drawing.Size(159, 17)
        Me.tbarActualTransparency.SmallChange = 5
        Me.tbarActualTransparency.TabIndex = 79
        Me.tbarActualTransparency.TickFrequency = 25
        Me.tbarActualTransparency.Value = 1
        '
        'cboActualLineStyle
        '
        Me.cboActualLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboActualLineStyle.FormattingEnabled = True
        Me.cboActualLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboActualLineStyle.Location = New System.Drawing.Point(380, 85)
        Me.cboActualLineStyle.Name = "cboActualLineStyle"
        Me.cboActualLineStyle.Size = New System.Drawing.Size(121, 21)
        Me.cboActualLineStyle.TabIndex = 88
        '
        'cboEarnedLineStyle
        '
        Me.cboEarnedLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEarnedLineStyle.FormattingEnabled = True
        Me.cboEarnedLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboEarnedLineStyle.Location = New System.Drawing.Point(380, 59)
        Me.cboEarnedLineStyle.Name = "cboEarnedLineStyle"
        Me.cboEarnedLineStyle.Size = New System.Drawing.Size(121, 21)
        Me.cboEarnedLineStyle.TabIndex = 87
        '
        'tbarEarnedTransparency
        '
        Me.tbarEarnedTransparency.AutoSize = False
        Me.tbarEarnedTransparency.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarEarnedTransparency.LargeChange = 10
        Me.tbarEarnedTransparency.Location = New System.Drawing.Point(123, 63)
        Me.tbarEarnedTransparency.Maximum = 255
        Me.tbarEarnedTransparency.Name = "tbarEarnedTransparency"
        Me.tbarEarnedTransparency.Size = New System.Drawing.Size(159, 17)
        Me.tbarEarnedTransparency.SmallChange = 5
        Me.tbarEarnedTransparency.TabIndex = 75
        Me.tbarEarnedTransparency.TickFrequency = 25
        Me.tbarEarnedTransparency.Value = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label2.Location = New System.Drawing.Point(129, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 13)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "0% - Line Transparency - 100%"
        '
        'pbxActualLineColor
        '
        Me.pbxActualLineColor.BackColor = System.Drawing.Color.Red
        Me.pbxActualLineColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxActualLineColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxActualLineColor.Location = New System.Drawing.Point(7, 85)
        Me.pbxActualLineColor.Name = "pbxActualLineColor"
        Me.pbxActualLineColor.Size = New System.Drawing.Size(39, 20)
        Me.pbxActualLineColor.TabIndex = 86
        Me.pbxActualLineColor.TabStop = False
        '
        'pbxEarnedLineColor
        '
        Me.pbxEarnedLineColor.BackColor = System.Drawing.Color.Green
        Me.pbxEarnedLineColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxEarnedLineColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxEarnedLineColor.Location = New System.Drawing.Point(7, 59)
        Me.pbxEarnedLineColor.Name = "pbxEarnedLineColor"
        Me.pbxEarnedLineColor.Size = New System.Drawing.Size(39, 20)
        Me.pbxEarnedLineColor.TabIndex = 84
        Me.pbxEarnedLineColor.TabStop = False
        '
        'tbarPlannedTransparency
        '
        Me.tbarPlannedTransparency.AutoSize = False
        Me.tbarPlannedTransparency.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarPlannedTransparency.LargeChange = 10
        Me.tbarPlannedTransparency.Location = New System.Drawing.Point(123, 37)
        Me.tbarPlannedTransparency.Maximum = 255
        Me.tbarPlannedTransparency.Name = "tbarPlannedTransparency"
        Me.tbarPlannedTransparency.Size = New System.Drawing.Size(159, 17)
        Me.tbarPlannedTransparency.SmallChange = 5
        Me.tbarPlannedTransparency.TabIndex = 70
        Me.tbarPlannedTransparency.TickFrequency = 25
        Me.tbarPlannedTransparency.Value = 1
        '
        'pbxPlannedLineColor
        '
        Me.pbxPlannedLineColor.BackColor = System.Drawing.Color.MediumBlue
        Me.pbxPlannedLineColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxPlannedLineColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxPlannedLineColor.Location = New System.Drawing.Point(7, 33)
        Me.pbxPlannedLineColor.Name = "pbxPlannedLineColor"
        Me.pbxPlannedLineColor.Size = New System.Drawing.Size(39, 20)
        Me.pbxPlannedLineColor.TabIndex = 82
        Me.pbxPlannedLineColor.TabStop = False
        '
        'nudPlannedLineWidthInches
        '
        Me.nudPlannedLineWidthInches.DecimalPlaces = 2
        Me.nudPlannedLineWidthInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudPlannedLineWidthInches.Location = New System.Drawing.Point(318, 34)
        Me.nudPlannedLineWidthInches.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudPlannedLineWidthInches.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudPlannedLineWidthInches.Name = "nudPlannedLineWidthInches"
        Me.nudPlannedLineWidthInches.Size = New System.Drawing.Size(50, 20)
        Me.nudPlannedLineWidthInches.TabIndex = 13
        Me.nudPlannedLineWidthInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(48, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 81
        Me.Label1.Text = "Planned Value"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(48, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 13)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "Earned Value"
        '
        'Label241
        '
        Me.Label241.AutoSize = True
        Me.Label241.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label241.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label241.Location = New System.Drawing.Point(315, 18)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(61, 13)
        Me.Label241.TabIndex = 14
        Me.Label241.Text = "Line Width:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(48, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 13)
        Me.Label9.TabIndex = 85
        Me.Label9.Text = "Actual Cost"
        '
        'lblPlannedTransValue
        '
        Me.lblPlannedTransValue.AutoSize = True
        Me.lblPlannedTransValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlannedTransValue.Location = New System.Drawing.Point(279, 34)
        Me.lblPlannedTransValue.Name = "lblPlannedTransValue"
        Me.lblPlannedTransValue.Size = New System.Drawing.Size(33, 13)
        Me.lblPlannedTransValue.TabIndex = 72
        Me.lblPlannedTransValue.Text = "100%"
        '
        'lblEarnedTransValue
        '
        Me.lblEarnedTransValue.AutoSize = True
        Me.lblEarnedTransValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEarnedTransValue.Location = New System.Drawing.Point(279, 60)
        Me.lblEarnedTransValue.Name = "lblEarnedTransValue"
        Me.lblEarnedTransValue.Size = New System.Drawing.Size(33, 13)
        Me.lblEarnedTransValue.TabIndex = 77
        Me.lblEarnedTransValue.Text = "100%"
        '
        'lblActualTransValue
        '
        Me.lblActualTransValue.AutoSize = True
        Me.lblActualTransValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActualTransValue.Location = New System.Drawing.Point(279, 86)
        Me.lblActualTransValue.Name = "lblActualTransValue"
        Me.lblActualTransValue.Size = New System.Drawing.Size(33, 13)
        Me.lblActualTransValue.TabIndex = 81
        Me.lblActualTransValue.Text = "100%"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.chkIncludeActual)
        Me.GroupBox2.Controls.Add(Me.chkIncludeEarned)
        Me.GroupBox2.Controls.Add(Me.chkIncludePlanned)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 337)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(506, 45)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Graph and Report Includes:"
        '
        'chkIncludeActual
        '
        Me.chkIncludeActual.AutoSize = True
        Me.chkIncludeActual.Location = New System.Drawing.Point(394, 19)
        Me.chkIncludeActual.Name = "chkIncludeActual"
        Me.chkIncludeActual.Size = New System.Drawing.Size(86, 17)
        Me.chkIncludeActual.TabIndex = 2
        Me.chkIncludeActual.Text = "Actual Value"
        Me.chkIncludeActual.UseVisualStyleBackColor = True
        '
        'chkIncludeEarned
        '
        Me.chkIncludeEarned.AutoSize = True
        Me.chkIncludeEarned.Location = New System.Drawing.Point(213, 20)
        Me.chkIncludeEarned.Name = "chkIncludeEarned"
        Me.chkIncludeEarned.Size = New System.Drawing.Size(90, 17)
        Me.chkIncludeEarned.TabIndex = 1
        Me.chkIncludeEarned.Text = "Earned Value"
        Me.chkIncludeEarned.UseVisualStyleBackColor = True
        '
        'chkIncludePlanned
        '
        Me.chkIncludePlanned.AutoSize = True
        Me.chkIncludePlanned.Location = New System.Drawing.Point(28, 19)
        Me.chkIncludePlanned.Name = "chkIncludePlanned"
        Me.chkIncludePlanned.Size = New System.Drawing.Size(95, 17)
        Me.chkIncludePlanned.TabIndex = 0
        Me.chkIncludePlanned.Text = "Planned Value"
        Me.chkIncludePlanned.UseVisualStyleBackColor = True
        '
        'btnViewGraph
        '
        Me.btnViewGraph.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnViewGraph.Location = New System.Drawing.Point(12, 497)
        Me.btnViewGraph.Name = "btnViewGraph"
        Me.btnViewGraph.Size = New System.Drawing.Size(82, 23)
        Me.btnViewGraph.TabIndex = 25
        Me.btnViewGraph.Text = "View Graph"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox3.Controls.Add(Me.txtProjectAccountNumber)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtConcatenateChar)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.chkConcatenateAccountNumber)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(506, 70)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Account Number Settings"
        '
        'txtProjectAccountNumber
        '
        Me.txtProjectAccountNumber.Location = New System.Drawing.Point(350, 24)
        Me.txtProjectAccountNumber.MaxLength = 50
        Me.txtProjectAccountNumber.Name = "txtProjectAccountNumber"
        Me.txtProjectAccountNumber.Size = New System.Drawing.Size(150, 20)
        Me.txtProjectAccountNumber.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(347, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(123, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Project Account Number"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(233, 27)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "(1 Char)"
        '
        'txtConcatenateChar
        '
        Me.txtConcatenateChar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConcatenateChar.Location = New System.Drawing.Point(190, 24)
        Me.txtConcatenateChar.MaxLength = 1
        Me.txtConcatenateChar.Name = "txtConcatenateChar"
        Me.txtConcatenateChar.Size = New System.Drawing.Size(41, 23)
        Me.txtConcatenateChar.TabIndex = 6
        Me.txtConcatenateChar.Text = "-"
        Me.txtConcatenateChar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(187, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "(Project-Band-Activity-Resource)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(187, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Concatenate Separator"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "(ProjectBandActivityResource)"
        '
        'chkConcatenateAccountNumber
        '
        Me.chkConcatenateAccountNumber.AutoSize = True
        Me.chkConcatenateAccountNumber.Location = New System.Drawing.Point(9, 16)
        Me.chkConcatenateAccountNumber.Name = "chkConcatenateAccountNumber"
        Me.chkConcatenateAccountNumber.Size = New System.Drawing.Size(170, 17)
        Me.chkConcatenateAccountNumber.TabIndex = 0
        Me.chkConcatenateAccountNumber.Text = "Concatenate Account Number"
        Me.chkConcatenateAccountNumber.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox4.Controls.Add(Me.btnApplyToAllTasksNow)
        Me.GroupBox4.Controls.Add(Me.btnApplyToAllBandsNow)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.cboDefaultAccrualMethodTasks)
        Me.GroupBox4.Controls.Add(Me.cboDefaultAccrualMethodBands)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 383)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(506, 72)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Defalut Accrual Method::"
        '
        'btnApplyToAllTasksNow
        '
        Me.btnApplyToAllTasksNow.Location = New System.Drawing.Point(312, 42)
        Me.btnApplyToAllTasksNow.Name = "btnApplyToAllTasksNow"
        Me.btnApplyToAllTasksNow.Size = New System.Drawing.Size(168, 22)
        Me.btnApplyToAllTasksNow.TabIndex = 13
        Me.btnApplyToAllTasksNow.Text = "Apply to All Activities Now"
        Me.btnApplyToAllTasksNow.UseVisualStyleBackColor = True
        '
        'btnApplyToAllBandsNow
        '
        Me.btnApplyToAllBandsNow.Location = New System.Drawing.Point(312, 14)
        Me.btnApplyToAllBandsNow.Name = "btnApplyToAllBandsNow"
        Me.btnApplyToAllBandsNow.Size = New System.Drawing.Size(168, 22)
        Me.btnApplyToAllBandsNow.TabIndex = 12
        Me.btnApplyToAllBandsNow.Text = "Apply to All Bands Now"
        Me.btnApplyToAllBandsNow.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Activities:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Bands:"
        '
        'cboDefaultAccrualMethodTasks
        '
        Me.cboDefaultAccrualMethodTasks.FormattingEnabled = True
        Me.cboDefaultAccrualMethodTasks.Items.AddRange(New Object() {"Completion", "Start", "1/2 Complete", "% Work Completed", "Specified Date"})
        Me.cboDefaultAccrualMethodTasks.Location = New System.Drawing.Point(69, 42)
        Me.cboDefaultAccrualMethodTasks.Name = "cboDefaultAccrualMethodTasks"
        Me.cboDefaultAccrualMethodTasks.Size = New System.Drawing.Size(217, 21)
        Me.cboDefaultAccrualMethodTasks.TabIndex = 9
        '
        'cboDefaultAccrualMethodBands
        '
        Me.cboDefaultAccrualMethodBands.FormattingEnabled = True
        Me.cboDefaultAccrualMethodBands.Items.AddRange(New Object() {"Completion", "Start", "1/2 Complete", "% Work Completed", "Specified Date"})
        Me.cboDefaultAccrualMethodBands.Location = New System.Drawing.Point(69, 15)
        Me.cboDefaultAccrualMethodBands.Name = "cboDefaultAccrualMethodBands"
        Me.cboDefaultAccrualMethodBands.Size = New System.Drawing.Size(217, 21)
        Me.cboDefaultAccrualMethodBands.TabIndex = 7
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkBandDirectCostsDecimal)
        Me.GroupBox5.Controls.Add(Me.chkResourceRatesDecimal)
        Me.GroupBox5.Controls.Add(Me.chkResourceCostsDecimal)
        Me.GroupBox5.Controls.Add(Me.chkTaskDirectCostsDecimal)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 453)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(506, 38)
        Me.GroupBox5.TabIndex = 28
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Decimal Places for Costs:"
        '
        'chkTaskDirectCostsDecimal
        '
        Me.chkTaskDirectCostsDecimal.AutoSize = True
        Me.chkTaskDirectCostsDecimal.Location = New System.Drawing.Point(12, 15)
        Me.chkTaskDirectCostsDecimal.Name = "chkTaskDirectCostsDecimal"
        Me.chkTaskDirectCostsDecimal.Size = New System.Drawing.Size(120, 17)
        Me.chkTaskDirectCostsDecimal.TabIndex = 0
        Me.chkTaskDirectCostsDecimal.Text = "Activity Direct Costs"
        Me.chkTaskDirectCostsDecimal.UseVisualStyleBackColor = True
        '
        'chkResourceCostsDecimal
        '
        Me.chkResourceCostsDecimal.AutoSize = True
        Me.chkResourceCostsDecimal.Location = New System.Drawing.Point(275, 15)
        Me.chkResourceCostsDecimal.Name = "chkResourceCostsDecimal"
        Me.chkResourceCostsDecimal.Size = New System.Drawing.Size(101, 17)
        Me.chkResourceCostsDecimal.TabIndex = 1
        Me.chkResourceCostsDecimal.Text = "Resource Costs"
        Me.chkResourceCostsDecimal.UseVisualStyleBackColor = True
        '
        'chkResourceRatesDecimal
        '
        Me.chkResourceRatesDecimal.AutoSize = True
        Me.chkResourceRatesDecimal.Location = New System.Drawing.Point(394, 15)
        Me.chkResourceRatesDecimal.Name = "chkResourceRatesDecimal"
        Me.chkResourceRatesDecimal.Size = New System.Drawing.Size(103, 17)
        Me.chkResourceRatesDecimal.TabIndex = 2
        Me.chkResourceRatesDecimal.Text = "Resource Rates"
        Me.chkResourceRatesDecimal.UseVisualStyleBackColor = True
        '
        'chkBandDirectCostsDecimal
        '
        Me.chkBandDirectCostsDecimal.AutoSize = True
        Me.chkBandDirectCostsDecimal.Location = New System.Drawing.Point(147, 15)
        Me.chkBandDirectCostsDecimal.Name = "chkBandDirectCostsDecimal"
        Me.chkBandDirectCostsDecimal.Size = New System.Drawing.Size(111, 17)
        Me.chkBandDirectCostsDecimal.TabIndex = 3
        Me.chkBandDirectCostsDecimal.Text = "Band Direct Costs"
        Me.chkBandDirectCostsDecimal.UseVisualStyleBackColor = True
        '
        'frmPropertiesAccounting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(522, 532)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnViewGraph)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox19)
        Me.Controls.Add(Me.btnCancel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPropertiesAccounting"
        Me.Text = "Properties - Accounting Cost"
        Me.TopMost = True
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.pbxActualFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxEarnedFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxPlannedFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxActualTextColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxEarnedTextColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxPlannedTextColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudActualLineWidthInches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEarnedLineWidthInches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarActualTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarEarnedTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxActualLineColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxEarnedLineColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarPlannedTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxPlannedLineColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPlannedLineWidthInches, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label240 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents cboPlannedLineStyle As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pbxPlannedTextColor As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pbxActualTextColor As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pbxEarnedTextColor As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pbxActualLineColor As System.Windows.Forms.PictureBox
    Friend WithEvents pbxEarnedLineColor As System.Windows.Forms.PictureBox
    Friend WithEvents pbxPlannedLineColor As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents nudActualLineWidthInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudEarnedLineWidthInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbarActualTransparency As System.Windows.Forms.TrackBar
    Friend WithEvents cboActualLineStyle As System.Windows.Forms.ComboBox
    Friend WithEvents cboEarnedLineStyle As System.Windows.Forms.ComboBox
    Friend WithEvents tbarEarnedTransparency As System.Windows.Forms.TrackBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbarPlannedTransparency As System.Windows.Forms.TrackBar
    Friend WithEvents nudPlannedLineWidthInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label241 As System.Windows.Forms.Label
    Friend WithEvents lblPlannedTransValue As System.Windows.Forms.Label
    Friend WithEvents lblEarnedTransValue As System.Windows.Forms.Label
    Friend WithEvents lblActualTransValue As System.Windows.Forms.Label
    Friend WithEvents pbxActualFont As System.Windows.Forms.PictureBox
    Friend WithEvents pbxEarnedFont As System.Windows.Forms.PictureBox
    Friend WithEvents pbxPlannedFont As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIncludeActual As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeEarned As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludePlanned As System.Windows.Forms.CheckBox
    Friend WithEvents btnViewGraph As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Private WithEvents txtConcatenateChar As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkConcatenateAccountNumber As System.Windows.Forms.CheckBox
    Private WithEvents txtProjectAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDefaultAccrualMethodBands As System.Windows.Forms.ComboBox
    Friend WithEvents btnApplyToAllTasksNow As System.Windows.Forms.Button
    Friend WithEvents btnApplyToAllBandsNow As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboDefaultAccrualMethodTasks As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTaskDirectCostsDecimal As System.Windows.Forms.CheckBox
    Friend WithEvents chkBandDirectCostsDecimal As System.Windows.Forms.CheckBox
    Friend WithEvents chkResourceRatesDecimal As System.Windows.Forms.CheckBox
    Friend WithEvents chkResourceCostsDecimal As System.Windows.Forms.CheckBox
End Class
