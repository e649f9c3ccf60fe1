Partial Class frmPrintZone
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintZone))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtPrintMarginRight = New System.Windows.Forms.TextBox()
        Me.txtPrintMarginBottom = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPrintMarginTop = New System.Windows.Forms.TextBox()
        Me.txtPrintMarginLeft = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkMarginDisplay = New System.Windows.Forms.CheckBox()
        Me.btnFooter = New System.Windows.Forms.Button()
        Me.btnHeader = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnPrintAreaCalculator = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtStartRow = New System.Windows.Forms.TextBox()
        Me.txtEndRow = New System.Windows.Forms.TextBox()
        Me.txtInchesPerRow = New System.Windows.Forms.TextBox()
        Me.txtTotalRows = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rbnLockScaleYRow = New System.Windows.Forms.RadioButton()
        Me.rbnLockScaleXDay = New System.Windows.Forms.RadioButton()
        Me.txtPrintScaleY = New System.Windows.Forms.TextBox()
        Me.txtPrintAreaHeight = New System.Windows.Forms.TextBox()
        Me.txtPrintScaleX = New System.Windows.Forms.TextBox()
        Me.txtPrintAreaWidth = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtTotalDays = New System.Windows.Forms.TextBox()
        Me.txtEndDay = New System.Windows.Forms.TextBox()
        Me.txtInchesPerDay = New System.Windows.Forms.TextBox()
        Me.txtStartDay = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkPrintBatch = New System.Windows.Forms.CheckBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.cboPrinter = New System.Windows.Forms.ComboBox()
        Me.cboOrientation = New System.Windows.Forms.ComboBox()
        Me.cboPageSize = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cboPrintQuality = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboPaperSource = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkPrintColor = New System.Windows.Forms.CheckBox()
        Me.prtProjectPreViewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtZoneID = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chkPrintCalendarOnRows = New System.Windows.Forms.CheckBox()
        Me.chkPrintCalendarAtBottom = New System.Windows.Forms.CheckBox()
        Me.chkPrintCalendarAtTop = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkPrintToFile = New System.Windows.Forms.CheckBox()
        Me.txtCopies = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkPrintRowStripes = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.btnDisplay = New System.Windows.Forms.Button()
        Me.cboZone = New System.Windows.Forms.ComboBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.btnCreateNewSize = New System.Windows.Forms.Button()
        Me.txtPageHeight = New System.Windows.Forms.TextBox()
        Me.txtPageWidth = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.mnuPrintzone = New System.Windows.Forms.MenuStrip()
        Me.mnuPushPin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.mnuPrintzone.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtPrintMarginRight)
        Me.GroupBox1.Controls.Add(Me.txtPrintMarginBottom)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtPrintMarginTop)
        Me.GroupBox1.Controls.Add(Me.txtPrintMarginLeft)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.chkMarginDisplay)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(142, 234)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(188, 77)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Margins"
        '
        'txtPrintMarginRight
        '
        Me.txtPrintMarginRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrintMarginRight.Location = New System.Drawing.Point(92, 31)
        Me.txtPrintMarginRight.Name = "txtPrintMarginRight"
        Me.txtPrintMarginRight.Size = New System.Drawing.Size(49, 20)
        Me.txtPrintMarginRight.TabIndex = 3
        '
        'txtPrintMarginBottom
        '
        Me.txtPrintMarginBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrintMarginBottom.Location = New System.Drawing.Point(60, 52)
        Me.txtPrintMarginBottom.Name = "txtPrintMarginBottom"
        Me.txtPrintMarginBottom.Size = New System.Drawing.Size(49, 20)
        Me.txtPrintMarginBottom.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(142, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Right:"
        '
        'txtPrintMarginTop
        '
        Me.txtPrintMarginTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrintMarginTop.Location = New System.Drawing.Point(61, 10)
        Me.txtPrintMarginTop.Name = "txtPrintMarginTop"
        Me.txtPrintMarginTop.Size = New System.Drawing.Size(49, 20)
        Me.txtPrintMarginTop.TabIndex = 1
        '
        'txtPrintMarginLeft
        '
        Me.txtPrintMarginLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrintMarginLeft.Location = New System.Drawing.Point(30, 31)
        Me.txtPrintMarginLeft.Name = "txtPrintMarginLeft"
        Me.txtPrintMarginLeft.Size = New System.Drawing.Size(49, 20)
        Me.txtPrintMarginLeft.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(20, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Bottom:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(35, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Top:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Left:"
        '
        'chkMarginDisplay
        '
        Me.chkMarginDisplay.AutoSize = True
        Me.chkMarginDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMarginDisplay.Location = New System.Drawing.Point(127, 10)
        Me.chkMarginDisplay.Name = "chkMarginDisplay"
        Me.chkMarginDisplay.Size = New System.Drawing.Size(53, 17)
        Me.chkMarginDisplay.TabIndex = 20
        Me.chkMarginDisplay.Text = "Show"
        Me.chkMarginDisplay.UseVisualStyleBackColor = True
        '
        'btnFooter
        '
        Me.btnFooter.Image = My.Resources.Resources.RightArrow
        Me.btnFooter.Location = New System.Drawing.Point(48, 105)
        Me.btnFooter.Name = "btnFooter"
        Me.btnFooter.Size = New System.Drawing.Size(27, 23)
        Me.btnFooter.TabIndex = 26
        Me.btnFooter.UseVisualStyleBackColor = True
        '
        'btnHeader
        '
        Me.btnHeader.Image = My.Resources.Resources.RightArrow
        Me.btnHeader.Location = New System.Drawing.Point(48, 83)
        Me.btnHeader.Name = "btnHeader"
        Me.btnHeader.Size = New System.Drawing.Size(27, 23)
        Me.btnHeader.TabIndex = 25
        Me.btnHeader.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(2, 87)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(45, 13)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "Header:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(2, 110)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 13)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "Footer:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnPrintAreaCalculator)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.rbnLockScaleYRow)
        Me.GroupBox2.Controls.Add(Me.rbnLockScaleXDay)
        Me.GroupBox2.Controls.Add(Me.txtPrintScaleY)
        Me.GroupBox2.Controls.Add(Me.txtPrintAreaHeight)
        Me.GroupBox2.Controls.Add(Me.txtPrintScaleX)
        Me.GroupBox2.Controls.Add(Me.txtPrintAreaWidth)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 312)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(327, 140)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Print Area"
        '
        'btnPrintAreaCalculator
        '
        Me.btnPrintAreaCalculator.Image = My.Resources.Resources.Calculator
        Me.btnPrintAreaCalculator.Location = New System.Drawing.Point(296, 10)
        Me.btnPrintAreaCalculator.Name = "btnPrintAreaCalculator"
        Me.btnPrintAreaCalculator.Size = New System.Drawing.Size(27, 23)
        Me.btnPrintAreaCalculator.TabIndex = 40
        Me.btnPrintAreaCalculator.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtStartRow)
        Me.GroupBox5.Controls.Add(Me.txtEndRow)
        Me.GroupBox5.Controls.Add(Me.txtInchesPerRow)
        Me.GroupBox5.Controls.Add(Me.txtTotalRows)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Location = New System.Drawing.Point(170, 49)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(149, 85)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Rows"
        '
        'txtStartRow
        '
        Me.txtStartRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStartRow.Location = New System.Drawing.Point(6, 27)
        Me.txtStartRow.Name = "txtStartRow"
        Me.txtStartRow.Size = New System.Drawing.Size(58, 20)
        Me.txtStartRow.TabIndex = 0
        '
        'txtEndRow
        '
        Me.txtEndRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndRow.Location = New System.Drawing.Point(6, 61)
        Me.txtEndRow.Name = "txtEndRow"
        Me.txtEndRow.Size = New System.Drawing.Size(58, 20)
        Me.txtEndRow.TabIndex = 1
        '
        'txtInchesPerRow
        '
        Me.txtInchesPerRow.Enabled = False
        Me.txtInchesPerRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInchesPerRow.Location = New System.Drawing.Point(85, 27)
        Me.txtInchesPerRow.Name = "txtInchesPerRow"
        Me.txtInchesPerRow.Size = New System.Drawing.Size(58, 20)
        Me.txtInchesPerRow.TabIndex = 31
        Me.txtInchesPerRow.TabStop = False
        '
        'txtTotalRows
        '
        Me.txtTotalRows.Enabled = False
        Me.txtTotalRows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalRows.Location = New System.Drawing.Point(85, 61)
        Me.txtTotalRows.Name = "txtTotalRows"
        Me.txtTotalRows.Size = New System.Drawing.Size(58, 20)
        Me.txtTotalRows.TabIndex = 30
        Me.txtTotalRows.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Start Row:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "End Row:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(76, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(69, 13)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Inches/Row:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(80, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Total Rows:"
        '
        'rbnLockScaleYRow
        '
        Me.rbnLockScaleYRow.AutoCheck = False
        Me.rbnLockScaleYRow.AutoSize = True
        Me.rbnLockScaleYRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnLockScaleYRow.Location = New System.Drawing.Point(273, 33)
        Me.rbnLockScaleYRow.Name = "rbnLockScaleYRow"
        Me.rbnLockScaleYRow.Size = New System.Drawing.Size(49, 17)
        Me.rbnLockScaleYRow.TabIndex = 2
        Me.rbnLockScaleYRow.TabStop = True
        Me.rbnLockScaleYRow.Text = "Lock"
        Me.rbnLockScaleYRow.UseVisualStyleBackColor = True
        '
        'rbnLockScaleXDay
        '
        Me.rbnLockScaleXDay.AutoCheck = False
        Me.rbnLockScaleXDay.AutoSize = True
        Me.rbnLockScaleXDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnLockScaleXDay.Location = New System.Drawing.Point(106, 33)
        Me.rbnLockScaleXDay.Name = "rbnLockScaleXDay"
        Me.rbnLockScaleXDay.Size = New System.Drawing.Size(49, 17)
        Me.rbnLockScaleXDay.TabIndex = 28
        Me.rbnLockScaleXDay.TabStop = True
        Me.rbnLockScaleXDay.Text = "Lock"
        Me.rbnLockScaleXDay.UseVisualStyleBackColor = True
        '
        'txtPrintScaleY
        '
        Me.txtPrintScaleY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrintScaleY.Location = New System.Drawing.Point(222, 28)
        Me.txtPrintScaleY.Name = "txtPrintScaleY"
        Me.txtPrintScaleY.Size = New System.Drawing.Size(45, 20)
        Me.txtPrintScaleY.TabIndex = 33
        Me.txtPrintScaleY.TabStop = False
        '
        'txtPrintAreaHeight
        '
        Me.txtPrintAreaHeight.Enabled = False
        Me.txtPrintAreaHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrintAreaHeight.Location = New System.Drawing.Point(170, 28)
        Me.txtPrintAreaHeight.Name = "txtPrintAreaHeight"
        Me.txtPrintAreaHeight.Size = New System.Drawing.Size(45, 20)
        Me.txtPrintAreaHeight.TabIndex = 39
        Me.txtPrintAreaHeight.TabStop = False
        '
        'txtPrintScaleX
        '
        Me.txtPrintScaleX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrintScaleX.Location = New System.Drawing.Point(57, 28)
        Me.txtPrintScaleX.Name = "txtPrintScaleX"
        Me.txtPrintScaleX.Size = New System.Drawing.Size(45, 20)
        Me.txtPrintScaleX.TabIndex = 34
        Me.txtPrintScaleX.TabStop = False
        '
        'txtPrintAreaWidth
        '
        Me.txtPrintAreaWidth.Enabled = False
        Me.txtPrintAreaWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrintAreaWidth.Location = New System.Drawing.Point(6, 28)
        Me.txtPrintAreaWidth.Name = "txtPrintAreaWidth"
        Me.txtPrintAreaWidth.Size = New System.Drawing.Size(45, 20)
        Me.txtPrintAreaWidth.TabIndex = 38
        Me.txtPrintAreaWidth.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtTotalDays)
        Me.GroupBox4.Controls.Add(Me.txtEndDay)
        Me.GroupBox4.Controls.Add(Me.txtInchesPerDay)
        Me.GroupBox4.Controls.Add(Me.txtStartDay)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 50)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(149, 84)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Days"
        '
        'txtTotalDays
        '
        Me.txtTotalDays.Enabled = False
        Me.txtTotalDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDays.Location = New System.Drawing.Point(84, 61)
        Me.txtTotalDays.Name = "txtTotalDays"
        Me.txtTotalDays.Size = New System.Drawing.Size(58, 20)
        Me.txtTotalDays.TabIndex = 26
        Me.txtTotalDays.TabStop = False
        '
        'txtEndDay
        '
        Me.txtEndDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndDay.Location = New System.Drawing.Point(6, 61)
        Me.txtEndDay.Name = "txtEndDay"
        Me.txtEndDay.Size = New System.Drawing.Size(58, 20)
        Me.txtEndDay.TabIndex = 1
        '
        'txtInchesPerDay
        '
        Me.txtInchesPerDay.Enabled = False
        Me.txtInchesPerDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInchesPerDay.Location = New System.Drawing.Point(84, 27)
        Me.txtInchesPerDay.Name = "txtInchesPerDay"
        Me.txtInchesPerDay.Size = New System.Drawing.Size(58, 20)
        Me.txtInchesPerDay.TabIndex = 27
        Me.txtInchesPerDay.TabStop = False
        '
        'txtStartDay
        '
        Me.txtStartDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStartDay.Location = New System.Drawing.Point(6, 27)
        Me.txtStartDay.Name = "txtStartDay"
        Me.txtStartDay.Size = New System.Drawing.Size(58, 20)
        Me.txtStartDay.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(79, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Total Days:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(79, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 13)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "Inches/Day:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Start Day:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "End Day:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(220, 15)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 13)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "Scale:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(57, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 13)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Scale:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(166, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 13)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Height:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(4, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 13)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "Width:"
        '
        'chkPrintBatch
        '
        Me.chkPrintBatch.AutoSize = True
        Me.chkPrintBatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintBatch.Location = New System.Drawing.Point(4, 30)
        Me.chkPrintBatch.Name = "chkPrintBatch"
        Me.chkPrintBatch.Size = New System.Drawing.Size(78, 17)
        Me.chkPrintBatch.TabIndex = 36
        Me.chkPrintBatch.Text = "Batch Print"
        Me.chkPrintBatch.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrint.Location = New System.Drawing.Point(240, 9)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(79, 26)
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "Print Preview"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'cboPrinter
        '
        Me.cboPrinter.FormattingEnabled = True
        Me.cboPrinter.Location = New System.Drawing.Point(41, 50)
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.Size = New System.Drawing.Size(289, 21)
        Me.cboPrinter.TabIndex = 2
        Me.cboPrinter.TabStop = False
        '
        'cboOrientation
        '
        Me.cboOrientation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOrientation.FormattingEnabled = True
        Me.cboOrientation.Location = New System.Drawing.Point(234, 18)
        Me.cboOrientation.Name = "cboOrientation"
        Me.cboOrientation.Size = New System.Drawing.Size(87, 21)
        Me.cboOrientation.TabIndex = 1
        Me.cboOrientation.TabStop = False
        Me.cboOrientation.Text = "Landscape"
        '
        'cboPageSize
        '
        Me.cboPageSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPageSize.FormattingEnabled = True
        Me.cboPageSize.Location = New System.Drawing.Point(6, 18)
        Me.cboPageSize.Name = "cboPageSize"
        Me.cboPageSize.Size = New System.Drawing.Size(224, 21)
        Me.cboPageSize.TabIndex = 0
        Me.cboPageSize.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(2, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 13)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Printer:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(56, 9)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(49, 26)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'cboPrintQuality
        '
        Me.cboPrintQuality.FormattingEnabled = True
        Me.cboPrintQuality.Location = New System.Drawing.Point(3, 85)
        Me.cboPrintQuality.Name = "cboPrintQuality"
        Me.cboPrintQuality.Size = New System.Drawing.Size(185, 21)
        Me.cboPrintQuality.TabIndex = 3
        Me.cboPrintQuality.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(0, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "Quality:"
        '
        'cboPaperSource
        '
        Me.cboPaperSource.FormattingEnabled = True
        Me.cboPaperSource.Location = New System.Drawing.Point(194, 85)
        Me.cboPaperSource.Name = "cboPaperSource"
        Me.cboPaperSource.Size = New System.Drawing.Size(136, 21)
        Me.cboPaperSource.TabIndex = 4
        Me.cboPaperSource.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(191, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "Source:"
        '
        'chkPrintColor
        '
        Me.chkPrintColor.AutoSize = True
        Me.chkPrintColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintColor.Location = New System.Drawing.Point(4, 14)
        Me.chkPrintColor.Name = "chkPrintColor"
        Me.chkPrintColor.Size = New System.Drawing.Size(62, 17)
        Me.chkPrintColor.TabIndex = 40
        Me.chkPrintColor.Text = "In Color"
        Me.chkPrintColor.UseVisualStyleBackColor = True
        '
        'prtProjectPreViewDialog
        '
        Me.prtProjectPreViewDialog.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.prtProjectPreViewDialog.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.prtProjectPreViewDialog.ClientSize = New System.Drawing.Size(400, 300)
        Me.prtProjectPreViewDialog.Enabled = True
        Me.prtProjectPreViewDialog.Icon = CType(resources.GetObject("prtProjectPreViewDialog.Icon"), System.Drawing.Icon)
        Me.prtProjectPreViewDialog.Name = "prtProjectPreViewDialog"
        Me.prtProjectPreViewDialog.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete.Location = New System.Drawing.Point(3, 9)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(49, 26)
        Me.btnDelete.TabIndex = 43
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(7, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Zone:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZoneID
        '
        Me.txtZoneID.Enabled = False
        Me.txtZoneID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZoneID.Location = New System.Drawing.Point(41, 27)
        Me.txtZoneID.Name = "txtZoneID"
        Me.txtZoneID.Size = New System.Drawing.Size(37, 20)
        Me.txtZoneID.TabIndex = 0
        Me.txtZoneID.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkPrintCalendarOnRows)
        Me.GroupBox6.Controls.Add(Me.chkPrintCalendarAtBottom)
        Me.GroupBox6.Controls.Add(Me.chkPrintCalendarAtTop)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(142, 179)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(188, 53)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Calendar Locations"
        '
        'chkPrintCalendarOnRows
        '
        Me.chkPrintCalendarOnRows.AutoSize = True
        Me.chkPrintCalendarOnRows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintCalendarOnRows.Location = New System.Drawing.Point(101, 24)
        Me.chkPrintCalendarOnRows.Name = "chkPrintCalendarOnRows"
        Me.chkPrintCalendarOnRows.Size = New System.Drawing.Size(70, 17)
        Me.chkPrintCalendarOnRows.TabIndex = 2
        Me.chkPrintCalendarOnRows.Text = "On Rows"
        Me.chkPrintCalendarOnRows.UseVisualStyleBackColor = True
        '
        'chkPrintCalendarAtBottom
        '
        Me.chkPrintCalendarAtBottom.AutoSize = True
        Me.chkPrintCalendarAtBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintCalendarAtBottom.Location = New System.Drawing.Point(8, 33)
        Me.chkPrintCalendarAtBottom.Name = "chkPrintCalendarAtBottom"
        Me.chkPrintCalendarAtBottom.Size = New System.Drawing.Size(72, 17)
        Me.chkPrintCalendarAtBottom.TabIndex = 1
        Me.chkPrintCalendarAtBottom.Text = "At Bottom"
        Me.chkPrintCalendarAtBottom.UseVisualStyleBackColor = True
        '
        'chkPrintCalendarAtTop
        '
        Me.chkPrintCalendarAtTop.AutoSize = True
        Me.chkPrintCalendarAtTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintCalendarAtTop.Location = New System.Drawing.Point(8, 16)
        Me.chkPrintCalendarAtTop.Name = "chkPrintCalendarAtTop"
        Me.chkPrintCalendarAtTop.Size = New System.Drawing.Size(58, 17)
        Me.chkPrintCalendarAtTop.TabIndex = 0
        Me.chkPrintCalendarAtTop.Text = "At Top"
        Me.chkPrintCalendarAtTop.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnFooter)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.chkPrintToFile)
        Me.GroupBox7.Controls.Add(Me.btnHeader)
        Me.GroupBox7.Controls.Add(Me.txtCopies)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.chkPrintBatch)
        Me.GroupBox7.Controls.Add(Me.chkPrintColor)
        Me.GroupBox7.Controls.Add(Me.chkPrintRowStripes)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(3, 179)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(133, 132)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Print Options"
        '
        'chkPrintToFile
        '
        Me.chkPrintToFile.AutoSize = True
        Me.chkPrintToFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintToFile.Location = New System.Drawing.Point(4, 46)
        Me.chkPrintToFile.Name = "chkPrintToFile"
        Me.chkPrintToFile.Size = New System.Drawing.Size(78, 17)
        Me.chkPrintToFile.TabIndex = 43
        Me.chkPrintToFile.Text = "Print to File"
        Me.chkPrintToFile.UseVisualStyleBackColor = True
        '
        'txtCopies
        '
        Me.txtCopies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCopies.Location = New System.Drawing.Point(85, 30)
        Me.txtCopies.Name = "txtCopies"
        Me.txtCopies.Size = New System.Drawing.Size(43, 20)
        Me.txtCopies.TabIndex = 42
        Me.txtCopies.Text = "1"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(82, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 13)
        Me.Label23.TabIndex = 41
        Me.Label23.Text = "Copies:"
        '
        'chkPrintRowStripes
        '
        Me.chkPrintRowStripes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintRowStripes.Image = CType(resources.GetObject("chkPrintRowStripes.Image"), System.Drawing.Image)
        Me.chkPrintRowStripes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkPrintRowStripes.Location = New System.Drawing.Point(4, 60)
        Me.chkPrintRowStripes.Name = "chkPrintRowStripes"
        Me.chkPrintRowStripes.Size = New System.Drawing.Size(120, 27)
        Me.chkPrintRowStripes.TabIndex = 44
        Me.chkPrintRowStripes.Text = "     Row Stripes"
        Me.chkPrintRowStripes.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btnDisplay)
        Me.GroupBox8.Controls.Add(Me.btnDelete)
        Me.GroupBox8.Controls.Add(Me.btnClose)
        Me.GroupBox8.Controls.Add(Me.btnPrint)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 451)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(327, 39)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        '
        'btnDisplay
        '
        Me.btnDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.btnDisplay.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDisplay.Location = New System.Drawing.Point(109, 9)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.Size = New System.Drawing.Size(49, 26)
        Me.btnDisplay.TabIndex = 45
        Me.btnDisplay.Text = "Go To"
        Me.btnDisplay.UseVisualStyleBackColor = False
        '
        'cboZone
        '
        Me.cboZone.CausesValidation = False
        Me.cboZone.FormattingEnabled = True
        Me.cboZone.Location = New System.Drawing.Point(84, 27)
        Me.cboZone.Name = "cboZone"
        Me.cboZone.Size = New System.Drawing.Size(246, 21)
        Me.cboZone.TabIndex = 1
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.btnCreateNewSize)
        Me.GroupBox9.Controls.Add(Me.cboPageSize)
        Me.GroupBox9.Controls.Add(Me.txtPageHeight)
        Me.GroupBox9.Controls.Add(Me.txtPageWidth)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Controls.Add(Me.Label14)
        Me.GroupBox9.Controls.Add(Me.cboOrientation)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(3, 108)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(327, 68)
        Me.GroupBox9.TabIndex = 5
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Page Size"
        '
        'btnCreateNewSize
        '
        Me.btnCreateNewSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateNewSize.Location = New System.Drawing.Point(205, 40)
        Me.btnCreateNewSize.Margin = New System.Windows.Forms.Padding(1)
        Me.btnCreateNewSize.Name = "btnCreateNewSize"
        Me.btnCreateNewSize.Size = New System.Drawing.Size(118, 24)
        Me.btnCreateNewSize.TabIndex = 37
        Me.btnCreateNewSize.TabStop = False
        Me.btnCreateNewSize.Text = "Create Custom"
        Me.btnCreateNewSize.UseVisualStyleBackColor = True
        '
        'txtPageHeight
        '
        Me.txtPageHeight.Enabled = False
        Me.txtPageHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPageHeight.Location = New System.Drawing.Point(136, 42)
        Me.txtPageHeight.Name = "txtPageHeight"
        Me.txtPageHeight.Size = New System.Drawing.Size(53, 20)
        Me.txtPageHeight.TabIndex = 34
        Me.txtPageHeight.TabStop = False
        '
        'txtPageWidth
        '
        Me.txtPageWidth.Enabled = False
        Me.txtPageWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPageWidth.Location = New System.Drawing.Point(40, 42)
        Me.txtPageWidth.Name = "txtPageWidth"
        Me.txtPageWidth.Size = New System.Drawing.Size(53, 20)
        Me.txtPageWidth.TabIndex = 33
        Me.txtPageWidth.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(97, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 13)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "Height:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Width:"
        '
        'mnuPrintzone
        '
        Me.mnuPrintzone.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPushPin, Me.mnuSave, Me.mnuLoad})
        Me.mnuPrintzone.Location = New System.Drawing.Point(0, 0)
        Me.mnuPrintzone.Name = "mnuPrintzone"
        Me.mnuPrintzone.Size = New System.Drawing.Size(336, 24)
        Me.mnuPrintzone.TabIndex = 40
        Me.mnuPrintzone.Text = "MenuStrip1"
        '
        'mnuPushPin
        '
        Me.mnuPushPin.Image = My.Resources.Resources.PushpinHS1
        Me.mnuPushPin.Name = "mnuPushPin"
        Me.mnuPushPin.Size = New System.Drawing.Size(28, 20)
        Me.mnuPushPin.ToolTipText = "Lock the Window on the Top of Chart"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(43, 20)
        Me.mnuSave.Text = "Save"
        Me.mnuSave.ToolTipText = "Save Print Zone Settings to a File"
        '
        'mnuLoad
        '
        Me.mnuLoad.Name = "mnuLoad"
        Me.mnuLoad.Size = New System.Drawing.Size(45, 20)
        Me.mnuLoad.Text = "Load"
        Me.mnuLoad.ToolTipText = "Load Print Zone Settings From a File"
        '
        'frmPrintZone
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Goldenrod
        Me.ClientSize = New System.Drawing.Size(336, 497)
        Me.ControlBox = False
        Me.Controls.Add(Me.cboZone)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.txtZoneID)
        Me.Controls.Add(Me.cboPaperSource)
        Me.Controls.Add(Me.cboPrintQuality)
        Me.Controls.Add(Me.cboPrinter)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.mnuPrintzone)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuPrintzone
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(342, 525)
        Me.MinimumSize = New System.Drawing.Size(342, 525)
        Me.Name = "frmPrintZone"
        Me.Opacity = 0.8
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Zone"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.mnuPrintzone.ResumeLayout(False)
        Me.mnuPrintzone.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
