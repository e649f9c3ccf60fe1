Partial Class frmPropertiesCalendar
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPropertiesCalendar))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.gbxHideDays = New System.Windows.Forms.GroupBox()
        Me.chkHideNoWorkDays = New System.Windows.Forms.CheckBox()
        Me.chkHideHolidays = New System.Windows.Forms.CheckBox()
        Me.chkHideSaturday = New System.Windows.Forms.CheckBox()
        Me.chkHideFriday = New System.Windows.Forms.CheckBox()
        Me.chkHideThursday = New System.Windows.Forms.CheckBox()
        Me.chkHideWednesday = New System.Windows.Forms.CheckBox()
        Me.chkHideTuesday = New System.Windows.Forms.CheckBox()
        Me.chkHideMonday = New System.Windows.Forms.CheckBox()
        Me.chkHideSunday = New System.Windows.Forms.CheckBox()
        Me.gbxCalendarFonts = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudCalYearYOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudCalQuarterYOffset = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudCalMonthYOffset = New System.Windows.Forms.NumericUpDown()
        Me.nudCalDayYOffset = New System.Windows.Forms.NumericUpDown()
        Me.nudCalWeekYOffset = New System.Windows.Forms.NumericUpDown()
        Me.txtChartCalendarTextYearFont = New System.Windows.Forms.TextBox()
        Me.txtChartCalendarTextQuarterFont = New System.Windows.Forms.TextBox()
        Me.txtChartCalendarTextMonthFont = New System.Windows.Forms.TextBox()
        Me.txtChartCalendarTextWeekFont = New System.Windows.Forms.TextBox()
        Me.txtChartCalendarTextDayFont = New System.Windows.Forms.TextBox()
        Me.txtCalendarTextYearFontColor = New System.Windows.Forms.TextBox()
        Me.txtCalendarTextQuarterFontColor = New System.Windows.Forms.TextBox()
        Me.txtCalendarTextMonthFontColor = New System.Windows.Forms.TextBox()
        Me.txtCalendarTextWeekFontColor = New System.Windows.Forms.TextBox()
        Me.txtCalendarTextDayFontColor = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gbxCalendarHeight = New System.Windows.Forms.GroupBox()
        Me.nudCalendarHeightInches = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdHolidays = New System.Windows.Forms.Button()
        Me.chkDefaultWorkdayHolidays = New System.Windows.Forms.CheckBox()
        Me.chkDefaultWorkdaySunday = New System.Windows.Forms.CheckBox()
        Me.chkDefaultWorkdaySaturday = New System.Windows.Forms.CheckBox()
        Me.chkDefaultWorkdayFriday = New System.Windows.Forms.CheckBox()
        Me.chkDefaultWorkdayThursday = New System.Windows.Forms.CheckBox()
        Me.chkDefaultWorkdayWednesday = New System.Windows.Forms.CheckBox()
        Me.chkDefaultWorkdayTuesday = New System.Windows.Forms.CheckBox()
        Me.chkDefaultWorkdayMonday = New System.Windows.Forms.CheckBox()
        Me.GroupBox53 = New System.Windows.Forms.GroupBox()
        Me.txtCalGUID = New System.Windows.Forms.TextBox()
        Me.txtCalendarName = New System.Windows.Forms.TextBox()
        Me.btnCalendarSpanEnd = New System.Windows.Forms.Button()
        Me.txtProjSpanEnd = New System.Windows.Forms.TextBox()
        Me.btnCalendarSpanStart = New System.Windows.Forms.Button()
        Me.cboCalendarID = New System.Windows.Forms.ComboBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.txtProjSpanStart = New System.Windows.Forms.TextBox()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkDisplayedCalendar = New System.Windows.Forms.CheckBox()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.cmdImport = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCalendarFill = New System.Windows.Forms.Label()
        Me.pbxCalendarFill = New System.Windows.Forms.PictureBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.tbarCalendarFill = New System.Windows.Forms.TrackBar()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.rbnCalendarEditMaintainTaskSpan = New System.Windows.Forms.RadioButton()
        Me.rbnCalendarEditMaintainTaskDuration = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange = New System.Windows.Forms.CheckBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkSeqYear = New System.Windows.Forms.CheckBox()
        Me.chkSeqQtr = New System.Windows.Forms.CheckBox()
        Me.chkSeqMonth = New System.Windows.Forms.CheckBox()
        Me.chkSeqWeek = New System.Windows.Forms.CheckBox()
        Me.chkSeqDay = New System.Windows.Forms.CheckBox()
        Me.chkUseSequentialNumbering = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboSeqCalFirstDayOfWeek = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbxHideDays.SuspendLayout()
        Me.gbxCalendarFonts.SuspendLayout()
        CType(Me.nudCalYearYOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCalQuarterYOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCalMonthYOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCalDayYOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCalWeekYOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxCalendarHeight.SuspendLayout()
        CType(Me.nudCalendarHeightInches, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbxCalendarFill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarCalendarFill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(255, 611)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'gbxHideDays
        '
        Me.gbxHideDays.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbxHideDays.Controls.Add(Me.chkHideNoWorkDays)
        Me.gbxHideDays.Controls.Add(Me.chkHideHolidays)
        Me.gbxHideDays.Controls.Add(Me.chkHideSaturday)
        Me.gbxHideDays.Controls.Add(Me.chkHideFriday)
        Me.gbxHideDays.Controls.Add(Me.chkHideThursday)
        Me.gbxHideDays.Controls.Add(Me.chkHideWednesday)
        Me.gbxHideDays.Controls.Add(Me.chkHideTuesday)
        Me.gbxHideDays.Controls.Add(Me.chkHideMonday)
        Me.gbxHideDays.Controls.Add(Me.chkHideSunday)
        Me.gbxHideDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxHideDays.Location = New System.Drawing.Point(312, 112)
        Me.gbxHideDays.Name = "gbxHideDays"
        Me.gbxHideDays.Size = New System.Drawing.Size(90, 238)
        Me.gbxHideDays.TabIndex = 1
        Me.gbxHideDays.TabStop = False
        Me.gbxHideDays.Text = "Hide  Days"
        '
        'chkHideNoWorkDays
        '
        Me.chkHideNoWorkDays.AutoSize = True
        Me.chkHideNoWorkDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideNoWorkDays.Location = New System.Drawing.Point(7, 214)
        Me.chkHideNoWorkDays.Name = "chkHideNoWorkDays"
        Me.chkHideNoWorkDays.Size = New System.Drawing.Size(69, 17)
        Me.chkHideNoWorkDays.TabIndex = 8
        Me.chkHideNoWorkDays.Text = "No Work"
        Me.chkHideNoWorkDays.UseVisualStyleBackColor = True
        '
        'chkHideHolidays
        '
        Me.chkHideHolidays.AutoSize = True
        Me.chkHideHolidays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideHolidays.Location = New System.Drawing.Point(7, 191)
        Me.chkHideHolidays.Name = "chkHideHolidays"
        Me.chkHideHolidays.Size = New System.Drawing.Size(42, 17)
        Me.chkHideHolidays.TabIndex = 7
        Me.chkHideHolidays.Text = "Hol"
        Me.chkHideHolidays.UseVisualStyleBackColor = True
        '
        'chkHideSaturday
        '
        Me.chkHideSaturday.AutoSize = True
        Me.chkHideSaturday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideSaturday.Location = New System.Drawing.Point(7, 141)
        Me.chkHideSaturday.Name = "chkHideSaturday"
        Me.chkHideSaturday.Size = New System.Drawing.Size(42, 17)
        Me.chkHideSaturday.TabIndex = 6
        Me.chkHideSaturday.Text = "Sat"
        Me.chkHideSaturday.UseVisualStyleBackColor = True
        '
        'chkHideFriday
        '
        Me.chkHideFriday.AutoSize = True
        Me.chkHideFriday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideFriday.Location = New System.Drawing.Point(7, 116)
        Me.chkHideFriday.Name = "chkHideFriday"
        Me.chkHideFriday.Size = New System.Drawing.Size(37, 17)
        Me.chkHideFriday.TabIndex = 5
        Me.chkHideFriday.Text = "Fri"
        Me.chkHideFriday.UseVisualStyleBackColor = True
        '
        'chkHideThursday
        '
        Me.chkHideThursday.AutoSize = True
        Me.chkHideThursday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideThursday.Location = New System.Drawing.Point(7, 91)
        Me.chkHideThursday.Name = "chkHideThursday"
        Me.chkHideThursday.Size = New System.Drawing.Size(45, 17)
        Me.chkHideThursday.TabIndex = 4
        Me.chkHideThursday.Text = "Thu"
        Me.chkHideThursday.UseVisualStyleBackColor = True
        '
        'chkHideWednesday
        '
        Me.chkHideWednesday.AutoSize = True
        Me.chkHideWednesday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideWednesday.Location = New System.Drawing.Point(7, 66)
        Me.chkHideWednesday.Name = "chkHideWednesday"
        Me.chkHideWednesday.Size = New System.Drawing.Size(49, 17)
        Me.chkHideWednesday.TabIndex = 3
        Me.chkHideWednesday.Text = "Wed"
        Me.chkHideWednesday.UseVisualStyleBackColor = True
        '
        'chkHideTuesday
        '
        Me.chkHideTuesday.AutoSize = True
        Me.chkHideTuesday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideTuesday.Location = New System.Drawing.Point(7, 41)
        Me.chkHideTuesday.Name = "chkHideTuesday"
        Me.chkHideTuesday.Size = New System.Drawing.Size(45, 17)
        Me.chkHideTuesday.TabIndex = 2
        Me.chkHideTuesday.Text = "Tue"
        Me.chkHideTuesday.UseVisualStyleBackColor = True
        '
        'chkHideMonday
        '
        Me.chkHideMonday.AutoSize = True
        Me.chkHideMonday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideMonday.Location = New System.Drawing.Point(7, 16)
        Me.chkHideMonday.Name = "chkHideMonday"
        Me.chkHideMonday.Size = New System.Drawing.Size(47, 17)
        Me.chkHideMonday.TabIndex = 1
        Me.chkHideMonday.Text = "Mon"
        Me.chkHideMonday.UseVisualStyleBackColor = True
        '
        'chkHideSunday
        '
        Me.chkHideSunday.AutoSize = True
        Me.chkHideSunday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideSunday.Location = New System.Drawing.Point(7, 166)
        Me.chkHideSunday.Name = "chkHideSunday"
        Me.chkHideSunday.Size = New System.Drawing.Size(45, 17)
        Me.chkHideSunday.TabIndex = 0
        Me.chkHideSunday.Text = "Sun"
        Me.chkHideSunday.UseVisualStyleBackColor = True
        '
        'gbxCalendarFonts
        '
        Me.gbxCalendarFonts.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbxCalendarFonts.Controls.Add(Me.Label6)
        Me.gbxCalendarFonts.Controls.Add(Me.Label1)
        Me.gbxCalendarFonts.Controls.Add(Me.nudCalYearYOffset)
        Me.gbxCalendarFonts.Controls.Add(Me.Label3)
        Me.gbxCalendarFonts.Controls.Add(Me.nudCalQuarterYOffset)
        Me.gbxCalendarFonts.Controls.Add(Me.Label4)
        Me.gbxCalendarFonts.Controls.Add(Me.nudCalMonthYOffset)
        Me.gbxCalendarFonts.Controls.Add(Me.nudCalDayYOffset)
        Me.gbxCalendarFonts.Controls.Add(Me.nudCalWeekYOffset)
        Me.gbxCalendarFonts.Controls.Add(Me.txtChartCalendarTextYearFont)
        Me.gbxCalendarFonts.Controls.Add(Me.txtChartCalendarTextQuarterFont)
        Me.gbxCalendarFonts.Controls.Add(Me.txtChartCalendarTextMonthFont)
        Me.gbxCalendarFonts.Controls.Add(Me.txtChartCalendarTextWeekFont)
        Me.gbxCalendarFonts.Controls.Add(Me.txtChartCalendarTextDayFont)
        Me.gbxCalendarFonts.Controls.Add(Me.txtCalendarTextYearFontColor)
        Me.gbxCalendarFonts.Controls.Add(Me.txtCalendarTextQuarterFontColor)
        Me.gbxCalendarFonts.Controls.Add(Me.txtCalendarTextMonthFontColor)
        Me.gbxCalendarFonts.Controls.Add(Me.txtCalendarTextWeekFontColor)
        Me.gbxCalendarFonts.Controls.Add(Me.txtCalendarTextDayFontColor)
        Me.gbxCalendarFonts.Controls.Add(Me.Label62)
        Me.gbxCalendarFonts.Controls.Add(Me.Label63)
        Me.gbxCalendarFonts.Controls.Add(Me.Label64)
        Me.gbxCalendarFonts.Controls.Add(Me.Label65)
        Me.gbxCalendarFonts.Controls.Add(Me.Label71)
        Me.gbxCalendarFonts.Controls.Add(Me.Label2)
        Me.gbxCalendarFonts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxCalendarFonts.Location = New System.Drawing.Point(2, 112)
        Me.gbxCalendarFonts.Name = "gbxCalendarFonts"
        Me.gbxCalendarFonts.Size = New System.Drawing.Size(221, 283)
        Me.gbxCalendarFonts.TabIndex = 5
        Me.gbxCalendarFonts.TabStop = False
        Me.gbxCalendarFonts.Text = "Calendar Text Fonts"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(145, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Day Offset:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(145, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Year Offset:"
        '
        'nudCalYearYOffset
        '
        Me.nudCalYearYOffset.DecimalPlaces = 2
        Me.nudCalYearYOffset.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudCalYearYOffset.Location = New System.Drawing.Point(148, 245)
        Me.nudCalYearYOffset.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudCalYearYOffset.Minimum = New Decimal(New Integer() {5, 0, 0, -2147418112})
        Me.nudCalYearYOffset.Name = "nudCalYearYOffset"
        Me.nudCalYearYOffset.Size = New System.Drawing.Size(63, 20)
        Me.nudCalYearYOffset.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(145, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Month Offset:"
        '
        'nudCalQuarterYOffset
        '
        Me.nudCalQuarterYOffset.DecimalPlaces = 2
        Me.nudCalQuarterYOffset.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudCalQuarterYOffset.Location = New System.Drawing.Point(148, 193)
        Me.nudCalQuarterYOffset.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudCalQuarterYOffset.Minimum = New Decimal(New Integer() {5, 0, 0, -2147418112})
        Me.nudCalQuarterYOffset.Name = "nudCalQuarterYOffset"
        Me.nudCalQuarterYOffset.Size = New System.Drawing.Size(63, 20)
        Me.nudCalQuarterYOffset.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(145, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Week Offset:"
        '
        'nudCalMonthYOffset
        '
        Me.nudCalMonthYOffset.DecimalPlaces = 2
        Me.nudCalMonthYOffset.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudCalMonthYOffset.Location = New System.Drawing.Point(148, 138)
        Me.nudCalMonthYOffset.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudCalMonthYOffset.Minimum = New Decimal(New Integer() {5, 0, 0, -2147418112})
        Me.nudCalMonthYOffset.Name = "nudCalMonthYOffset"
        Me.nudCalMonthYOffset.Size = New System.Drawing.Size(63, 20)
        Me.nudCalMonthYOffset.TabIndex = 13
        '
        'nudCalDayYOffset
        '
        Me.nudCalDayYOffset.DecimalPlaces = 2
        Me.nudCalDayYOffset.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudCalDayYOffset.Location = New System.Drawing.Point(148, 37)
        Me.nudCalDayYOffset.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudCalDayYOffset.Minimum = New Decimal(New Integer() {5, 0, 0, -2147418112})
        Me.nudCalDayYOffset.Name = "nudCalDayYOffset"
        Me.nudCalDayYOffset.Size = New System.Drawing.Size(63, 20)
        Me.nudCalDayYOffset.TabIndex = 17
        '
        'nudCalWeekYOffset
        '
        Me.nudCalWeekYOffset.DecimalPlaces = 2
        Me.nudCalWeekYOffset.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudCalWeekYOffset.Location = New System.Drawing.Point(148, 89)
        Me.nudCalWeekYOffset.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudCalWeekYOffset.Minimum = New Decimal(New Integer() {5, 0, 0, -2147418112})
        Me.nudCalWeekYOffset.Name = "nudCalWeekYOffset"
        Me.nudCalWeekYOffset.Size = New System.Drawing.Size(63, 20)
        Me.nudCalWeekYOffset.TabIndex = 15
        '
        'txtChartCalendarTextYearFont
        '
        Me.txtChartCalendarTextYearFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChartCalendarTextYearFont.Location = New System.Drawing.Point(49, 232)
        Me.txtChartCalendarTextYearFont.Multiline = True
        Me.txtChartCalendarTextYearFont.Name = "txtChartCalendarTextYearFont"
        Me.txtChartCalendarTextYearFont.Size = New System.Drawing.Size(93, 36)
        Me.txtChartCalendarTextYearFont.TabIndex = 3
        Me.txtChartCalendarTextYearFont.Text = "Year Text"
        '
        'txtChartCalendarTextQuarterFont
        '
        Me.txtChartCalendarTextQuarterFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChartCalendarTextQuarterFont.Location = New System.Drawing.Point(49, 178)
        Me.txtChartCalendarTextQuarterFont.Multiline = True
        Me.txtChartCalendarTextQuarterFont.Name = "txtChartCalendarTextQuarterFont"
        Me.txtChartCalendarTextQuarterFont.Size = New System.Drawing.Size(93, 36)
        Me.txtChartCalendarTextQuarterFont.TabIndex = 2
        Me.txtChartCalendarTextQuarterFont.Text = "Quarter Text"
        '
        'txtChartCalendarTextMonthFont
        '
        Me.txtChartCalendarTextMonthFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChartCalendarTextMonthFont.Location = New System.Drawing.Point(49, 125)
        Me.txtChartCalendarTextMonthFont.Multiline = True
        Me.txtChartCalendarTextMonthFont.Name = "txtChartCalendarTextMonthFont"
        Me.txtChartCalendarTextMonthFont.Size = New System.Drawing.Size(93, 36)
        Me.txtChartCalendarTextMonthFont.TabIndex = 1
        Me.txtChartCalendarTextMonthFont.Text = "Month Text"
        '
        'txtChartCalendarTextWeekFont
        '
        Me.txtChartCalendarTextWeekFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChartCalendarTextWeekFont.Location = New System.Drawing.Point(49, 73)
        Me.txtChartCalendarTextWeekFont.Multiline = True
        Me.txtChartCalendarTextWeekFont.Name = "txtChartCalendarTextWeekFont"
        Me.txtChartCalendarTextWeekFont.Size = New System.Drawing.Size(93, 36)
        Me.txtChartCalendarTextWeekFont.TabIndex = 4
        Me.txtChartCalendarTextWeekFont.Text = "Week Text"
        '
        'txtChartCalendarTextDayFont
        '
        Me.txtChartCalendarTextDayFont.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChartCalendarTextDayFont.Location = New System.Drawing.Point(49, 21)
        Me.txtChartCalendarTextDayFont.Multiline = True
        Me.txtChartCalendarTextDayFont.Name = "txtChartCalendarTextDayFont"
        Me.txtChartCalendarTextDayFont.Size = New System.Drawing.Size(93, 36)
        Me.txtChartCalendarTextDayFont.TabIndex = 0
        Me.txtChartCalendarTextDayFont.Text = "Day Text"
        '
        'txtCalendarTextYearFontColor
        '
        Me.txtCalendarTextYearFontColor.BackColor = System.Drawing.Color.Crimson
        Me.txtCalendarTextYearFontColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalendarTextYearFontColor.Location = New System.Drawing.Point(7, 245)
        Me.txtCalendarTextYearFontColor.Name = "txtCalendarTextYearFontColor"
        Me.txtCalendarTextYearFontColor.Size = New System.Drawing.Size(36, 20)
        Me.txtCalendarTextYearFontColor.TabIndex = 14
        '
        'txtCalendarTextQuarterFontColor
        '
        Me.txtCalendarTextQuarterFontColor.BackColor = System.Drawing.Color.Maroon
        Me.txtCalendarTextQuarterFontColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalendarTextQuarterFontColor.Location = New System.Drawing.Point(7, 193)
        Me.txtCalendarTextQuarterFontColor.Name = "txtCalendarTextQuarterFontColor"
        Me.txtCalendarTextQuarterFontColor.Size = New System.Drawing.Size(36, 20)
        Me.txtCalendarTextQuarterFontColor.TabIndex = 13
        '
        'txtCalendarTextMonthFontColor
        '
        Me.txtCalendarTextMonthFontColor.BackColor = System.Drawing.Color.ForestGreen
        Me.txtCalendarTextMonthFontColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalendarTextMonthFontColor.Location = New System.Drawing.Point(7, 141)
        Me.txtCalendarTextMonthFontColor.Name = "txtCalendarTextMonthFontColor"
        Me.txtCalendarTextMonthFontColor.Size = New System.Drawing.Size(36, 20)
        Me.txtCalendarTextMonthFontColor.TabIndex = 12
        '
        'txtCalendarTextWeekFontColor
        '
        Me.txtCalendarTextWeekFontColor.BackColor = System.Drawing.Color.Blue
        Me.txtCalendarTextWeekFontColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalendarTextWeekFontColor.Location = New System.Drawing.Point(7, 89)
        Me.txtCalendarTextWeekFontColor.Name = "txtCalendarTextWeekFontColor"
        Me.txtCalendarTextWeekFontColor.Size = New System.Drawing.Size(36, 20)
        Me.txtCalendarTextWeekFontColor.TabIndex = 11
        '
        'txtCalendarTextDayFontColor
        '
        Me.txtCalendarTextDayFontColor.BackColor = System.Drawing.Color.Black
        Me.txtCalendarTextDayFontColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCalendarTextDayFontColor.Location = New System.Drawing.Point(7, 37)
        Me.txtCalendarTextDayFontColor.Name = "txtCalendarTextDayFontColor"
        Me.txtCalendarTextDayFontColor.Size = New System.Drawing.Size(36, 20)
        Me.txtCalendarTextDayFontColor.TabIndex = 10
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(4, 22)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(26, 13)
        Me.Label62.TabIndex = 5
        Me.Label62.Text = "Day"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(4, 72)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(36, 13)
        Me.Label63.TabIndex = 6
        Me.Label63.Text = "Week"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(4, 125)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(37, 13)
        Me.Label64.TabIndex = 7
        Me.Label64.Text = "Month"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(4, 178)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(42, 13)
        Me.Label65.TabIndex = 8
        Me.Label65.Text = "Quarter"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(4, 233)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(29, 13)
        Me.Label71.TabIndex = 9
        Me.Label71.Text = "Year"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(143, 180)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Quarter Offset:"
        '
        'gbxCalendarHeight
        '
        Me.gbxCalendarHeight.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbxCalendarHeight.Controls.Add(Me.nudCalendarHeightInches)
        Me.gbxCalendarHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxCalendarHeight.Location = New System.Drawing.Point(312, 352)
        Me.gbxCalendarHeight.Name = "gbxCalendarHeight"
        Me.gbxCalendarHeight.Size = New System.Drawing.Size(90, 43)
        Me.gbxCalendarHeight.TabIndex = 7
        Me.gbxCalendarHeight.TabStop = False
        Me.gbxCalendarHeight.Text = "Height (in)"
        '
        'nudCalendarHeightInches
        '
        Me.nudCalendarHeightInches.DecimalPlaces = 2
        Me.nudCalendarHeightInches.Increment = New Decimal(New Integer() {2, 0, 0, 131072})
        Me.nudCalendarHeightInches.Location = New System.Drawing.Point(12, 17)
        Me.nudCalendarHeightInches.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudCalendarHeightInches.Minimum = New Decimal(New Integer() {44, 0, 0, 131072})
        Me.nudCalendarHeightInches.Name = "nudCalendarHeightInches"
        Me.nudCalendarHeightInches.Size = New System.Drawing.Size(63, 20)
        Me.nudCalendarHeightInches.TabIndex = 18
        Me.nudCalendarHeightInches.Value = New Decimal(New Integer() {44, 0, 0, 131072})
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox3.Controls.Add(Me.cmdHolidays)
        Me.GroupBox3.Controls.Add(Me.chkDefaultWorkdayHolidays)
        Me.GroupBox3.Controls.Add(Me.chkDefaultWorkdaySunday)
        Me.GroupBox3.Controls.Add(Me.chkDefaultWorkdaySaturday)
        Me.GroupBox3.Controls.Add(Me.chkDefaultWorkdayFriday)
        Me.GroupBox3.Controls.Add(Me.chkDefaultWorkdayThursday)
        Me.GroupBox3.Controls.Add(Me.chkDefaultWorkdayWednesday)
        Me.GroupBox3.Controls.Add(Me.chkDefaultWorkdayTuesday)
        Me.GroupBox3.Controls.Add(Me.chkDefaultWorkdayMonday)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(227, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(79, 283)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Workdays"
        '
        'cmdHolidays
        '
        Me.cmdHolidays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHolidays.Location = New System.Drawing.Point(7, 232)
        Me.cmdHolidays.Name = "cmdHolidays"
        Me.cmdHolidays.Size = New System.Drawing.Size(65, 40)
        Me.cmdHolidays.TabIndex = 12
        Me.cmdHolidays.Text = "Edit Holidays"
        Me.cmdHolidays.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdayHolidays
        '
        Me.chkDefaultWorkdayHolidays.AutoSize = True
        Me.chkDefaultWorkdayHolidays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultWorkdayHolidays.Location = New System.Drawing.Point(7, 191)
        Me.chkDefaultWorkdayHolidays.Name = "chkDefaultWorkdayHolidays"
        Me.chkDefaultWorkdayHolidays.Size = New System.Drawing.Size(42, 17)
        Me.chkDefaultWorkdayHolidays.TabIndex = 7
        Me.chkDefaultWorkdayHolidays.Text = "Hol"
        Me.chkDefaultWorkdayHolidays.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdaySunday
        '
        Me.chkDefaultWorkdaySunday.AutoSize = True
        Me.chkDefaultWorkdaySunday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultWorkdaySunday.Location = New System.Drawing.Point(7, 166)
        Me.chkDefaultWorkdaySunday.Name = "chkDefaultWorkdaySunday"
        Me.chkDefaultWorkdaySunday.Size = New System.Drawing.Size(45, 17)
        Me.chkDefaultWorkdaySunday.TabIndex = 6
        Me.chkDefaultWorkdaySunday.Text = "Sun"
        Me.chkDefaultWorkdaySunday.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdaySaturday
        '
        Me.chkDefaultWorkdaySaturday.AutoSize = True
        Me.chkDefaultWorkdaySaturday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultWorkdaySaturday.Location = New System.Drawing.Point(7, 141)
        Me.chkDefaultWorkdaySaturday.Name = "chkDefaultWorkdaySaturday"
        Me.chkDefaultWorkdaySaturday.Size = New System.Drawing.Size(42, 17)
        Me.chkDefaultWorkdaySaturday.TabIndex = 5
        Me.chkDefaultWorkdaySaturday.Text = "Sat"
        Me.chkDefaultWorkdaySaturday.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdayFriday
        '
        Me.chkDefaultWorkdayFriday.AutoSize = True
        Me.chkDefaultWorkdayFriday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultWorkdayFriday.Location = New System.Drawing.Point(7, 116)
        Me.chkDefaultWorkdayFriday.Name = "chkDefaultWorkdayFriday"
        Me.chkDefaultWorkdayFriday.Size = New System.Drawing.Size(37, 17)
        Me.chkDefaultWorkdayFriday.TabIndex = 4
        Me.chkDefaultWorkdayFriday.Text = "Fri"
        Me.chkDefaultWorkdayFriday.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdayThursday
        '
        Me.chkDefaultWorkdayThursday.AutoSize = True
        Me.chkDefaultWorkdayThursday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultWorkdayThursday.Location = New System.Drawing.Point(7, 91)
        Me.chkDefaultWorkdayThursday.Name = "chkDefaultWorkdayThursday"
        Me.chkDefaultWorkdayThursday.Size = New System.Drawing.Size(45, 17)
        Me.chkDefaultWorkdayThursday.TabIndex = 3
        Me.chkDefaultWorkdayThursday.Text = "Thu"
        Me.chkDefaultWorkdayThursday.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdayWednesday
        '
        Me.chkDefaultWorkdayWednesday.AutoSize = True
        Me.chkDefaultWorkdayWednesday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultWorkdayWednesday.Location = New System.Drawing.Point(7, 66)
        Me.chkDefaultWorkdayWednesday.Name = "chkDefaultWorkdayWednesday"
        Me.chkDefaultWorkdayWednesday.Size = New System.Drawing.Size(49, 17)
        Me.chkDefaultWorkdayWednesday.TabIndex = 2
        Me.chkDefaultWorkdayWednesday.Text = "Wed"
        Me.chkDefaultWorkdayWednesday.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdayTuesday
        '
        Me.chkDefaultWorkdayTuesday.AutoSize = True
        Me.chkDefaultWorkdayTuesday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultWorkdayTuesday.Location = New System.Drawing.Point(7, 41)
        Me.chkDefaultWorkdayTuesday.Name = "chkDefaultWorkdayTuesday"
        Me.chkDefaultWorkdayTuesday.Size = New System.Drawing.Size(45, 17)
        Me.chkDefaultWorkdayTuesday.TabIndex = 1
        Me.chkDefaultWorkdayTuesday.Text = "Tue"
        Me.chkDefaultWorkdayTuesday.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdayMonday
        '
        Me.chkDefaultWorkdayMonday.AutoSize = True
        Me.chkDefaultWorkdayMonday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultWorkdayMonday.Location = New System.Drawing.Point(7, 16)
        Me.chkDefaultWorkdayMonday.Name = "chkDefaultWorkdayMonday"
        Me.chkDefaultWorkdayMonday.Size = New System.Drawing.Size(47, 17)
        Me.chkDefaultWorkdayMonday.TabIndex = 0
        Me.chkDefaultWorkdayMonday.Text = "Mon"
        Me.chkDefaultWorkdayMonday.UseVisualStyleBackColor = True
        '
        'GroupBox53
        '
        Me.GroupBox53.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox53.Controls.Add(Me.txtCalGUID)
        Me.GroupBox53.Controls.Add(Me.txtCalendarName)
        Me.GroupBox53.Controls.Add(Me.btnCalendarSpanEnd)
        Me.GroupBox53.Controls.Add(Me.txtProjSpanEnd)
        Me.GroupBox53.Controls.Add(Me.btnCalendarSpanStart)
        Me.GroupBox53.Controls.Add(Me.cboCalendarID)
        Me.GroupBox53.Controls.Add(Me.Label120)
        Me.GroupBox53.Controls.Add(Me.txtProjSpanStart)
        Me.GroupBox53.Controls.Add(Me.Label119)
        Me.GroupBox53.Controls.Add(Me.Label7)
        Me.GroupBox53.Controls.Add(Me.Label5)
        Me.GroupBox53.Controls.Add(Me.Label9)
        Me.GroupBox53.Controls.Add(Me.chkDisplayedCalendar)
        Me.GroupBox53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox53.ForeColor = System.Drawing.Color.Black
        Me.GroupBox53.Location = New System.Drawing.Point(2, 2)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(400, 109)
        Me.GroupBox53.TabIndex = 11
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "Selected Calendar"
        '
        'txtCalGUID
        '
        Me.txtCalGUID.Enabled = False
        Me.txtCalGUID.Location = New System.Drawing.Point(139, 79)
        Me.txtCalGUID.Name = "txtCalGUID"
        Me.txtCalGUID.Size = New System.Drawing.Size(252, 20)
        Me.txtCalGUID.TabIndex = 7
        '
        'txtCalendarName
        '
        Me.txtCalendarName.Location = New System.Drawing.Point(49, 51)
        Me.txtCalendarName.Name = "txtCalendarName"
        Me.txtCalendarName.Size = New System.Drawing.Size(342, 20)
        Me.txtCalendarName.TabIndex = 6
        '
        'btnCalendarSpanEnd
        '
        Me.btnCalendarSpanEnd.Image = My.Resources.Resources.Calendar_scheduleHS
        Me.btnCalendarSpanEnd.Location = New System.Drawing.Point(374, 24)
        Me.btnCalendarSpanEnd.Name = "btnCalendarSpanEnd"
        Me.btnCalendarSpanEnd.Size = New System.Drawing.Size(18, 18)
        Me.btnCalendarSpanEnd.TabIndex = 5
        Me.btnCalendarSpanEnd.UseVisualStyleBackColor = True
        '
        'txtProjSpanEnd
        '
        Me.txtProjSpanEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProjSpanEnd.Location = New System.Drawing.Point(272, 24)
        Me.txtProjSpanEnd.Name = "txtProjSpanEnd"
        Me.txtProjSpanEnd.Size = New System.Drawing.Size(101, 20)
        Me.txtProjSpanEnd.TabIndex = 1
        '
        'btnCalendarSpanStart
        '
        Me.btnCalendarSpanStart.Image = CType(resources.GetObject("btnCalendarSpanStart.Image"), System.Drawing.Image)
        Me.btnCalendarSpanStart.Location = New System.Drawing.Point(241, 24)
        Me.btnCalendarSpanStart.Name = "btnCalendarSpanStart"
        Me.btnCalendarSpanStart.Size = New System.Drawing.Size(18, 18)
        Me.btnCalendarSpanStart.TabIndex = 4
        Me.btnCalendarSpanStart.UseVisualStyleBackColor = True
        '
        'cboCalendarID
        '
        Me.cboCalendarID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCalendarID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCalendarID.FormattingEnabled = True
        Me.cboCalendarID.Location = New System.Drawing.Point(29, 24)
        Me.cboCalendarID.Name = "cboCalendarID"
        Me.cboCalendarID.Size = New System.Drawing.Size(104, 21)
        Me.cboCalendarID.TabIndex = 0
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(268, 9)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(57, 13)
        Me.Label120.TabIndex = 3
        Me.Label120.Text = "Span End:"
        '
        'txtProjSpanStart
        '
        Me.txtProjSpanStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProjSpanStart.Location = New System.Drawing.Point(139, 24)
        Me.txtProjSpanStart.Name = "txtProjSpanStart"
        Me.txtProjSpanStart.Size = New System.Drawing.Size(101, 20)
        Me.txtProjSpanStart.TabIndex = 0
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(136, 9)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(60, 13)
        Me.Label119.TabIndex = 2
        Me.Label119.Text = "Span Start:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "ID:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Name:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(98, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "GUID:"
        '
        'chkDisplayedCalendar
        '
        Me.chkDisplayedCalendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisplayedCalendar.Location = New System.Drawing.Point(9, 73)
        Me.chkDisplayedCalendar.Name = "chkDisplayedCalendar"
        Me.chkDisplayedCalendar.Size = New System.Drawing.Size(83, 35)
        Me.chkDisplayedCalendar.TabIndex = 11
        Me.chkDisplayedCalendar.Text = "Displayed Calendar"
        Me.chkDisplayedCalendar.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdApply.BackColor = System.Drawing.Color.Green
        Me.cmdApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApply.Location = New System.Drawing.Point(185, 614)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(67, 23)
        Me.cmdApply.TabIndex = 12
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = False
        '
        'cmdExport
        '
        Me.cmdExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdExport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.Location = New System.Drawing.Point(54, 615)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(54, 21)
        Me.cmdExport.TabIndex = 14
        Me.cmdExport.Text = "Export"
        Me.cmdExport.UseVisualStyleBackColor = False
        '
        'cmdImport
        '
        Me.cmdImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdImport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.Location = New System.Drawing.Point(0, 615)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(54, 21)
        Me.cmdImport.TabIndex = 13
        Me.cmdImport.Text = "Import"
        Me.cmdImport.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.lblCalendarFill)
        Me.GroupBox1.Controls.Add(Me.pbxCalendarFill)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.tbarCalendarFill)
        Me.GroupBox1.Controls.Add(Me.Label61)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(2, 482)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 58)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Calendar Background Fill Color"
        '
        'lblCalendarFill
        '
        Me.lblCalendarFill.AutoSize = True
        Me.lblCalendarFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalendarFill.Location = New System.Drawing.Point(339, 27)
        Me.lblCalendarFill.Name = "lblCalendarFill"
        Me.lblCalendarFill.Size = New System.Drawing.Size(33, 13)
        Me.lblCalendarFill.TabIndex = 51
        Me.lblCalendarFill.Text = "100%"
        '
        'pbxCalendarFill
        '
        Me.pbxCalendarFill.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxCalendarFill.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxCalendarFill.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxCalendarFill.Location = New System.Drawing.Point(24, 26)
        Me.pbxCalendarFill.Name = "pbxCalendarFill"
        Me.pbxCalendarFill.Size = New System.Drawing.Size(39, 20)
        Me.pbxCalendarFill.TabIndex = 50
        Me.pbxCalendarFill.TabStop = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(188, 14)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(130, 13)
        Me.Label50.TabIndex = 49
        Me.Label50.Text = "0% - Transparency - 100%"
        '
        'tbarCalendarFill
        '
        Me.tbarCalendarFill.AutoSize = False
        Me.tbarCalendarFill.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbarCalendarFill.LargeChange = 10
        Me.tbarCalendarFill.Location = New System.Drawing.Point(183, 29)
        Me.tbarCalendarFill.Maximum = 255
        Me.tbarCalendarFill.Name = "tbarCalendarFill"
        Me.tbarCalendarFill.Size = New System.Drawing.Size(159, 17)
        Me.tbarCalendarFill.SmallChange = 5
        Me.tbarCalendarFill.TabIndex = 48
        Me.tbarCalendarFill.TickFrequency = 25
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(65, 29)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(64, 13)
        Me.Label61.TabIndex = 47
        Me.Label61.Text = "Calendar Fill"
        '
        'GroupBox31
        '
        Me.GroupBox31.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox31.Controls.Add(Me.rbnCalendarEditMaintainTaskSpan)
        Me.GroupBox31.Controls.Add(Me.rbnCalendarEditMaintainTaskDuration)
        Me.GroupBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox31.Location = New System.Drawing.Point(2, 439)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(400, 42)
        Me.GroupBox31.TabIndex = 18
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "When Editing Calendar Workdays:"
        '
        'rbnCalendarEditMaintainTaskSpan
        '
        Me.rbnCalendarEditMaintainTaskSpan.AutoSize = True
        Me.rbnCalendarEditMaintainTaskSpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnCalendarEditMaintainTaskSpan.Location = New System.Drawing.Point(212, 17)
        Me.rbnCalendarEditMaintainTaskSpan.Name = "rbnCalendarEditMaintainTaskSpan"
        Me.rbnCalendarEditMaintainTaskSpan.Size = New System.Drawing.Size(175, 17)
        Me.rbnCalendarEditMaintainTaskSpan.TabIndex = 1
        Me.rbnCalendarEditMaintainTaskSpan.TabStop = True
        Me.rbnCalendarEditMaintainTaskSpan.Text = "Maintain Activity Calendar Span"
        Me.rbnCalendarEditMaintainTaskSpan.UseVisualStyleBackColor = True
        '
        'rbnCalendarEditMaintainTaskDuration
        '
        Me.rbnCalendarEditMaintainTaskDuration.AutoSize = True
        Me.rbnCalendarEditMaintainTaskDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnCalendarEditMaintainTaskDuration.Location = New System.Drawing.Point(24, 17)
        Me.rbnCalendarEditMaintainTaskDuration.Name = "rbnCalendarEditMaintainTaskDuration"
        Me.rbnCalendarEditMaintainTaskDuration.Size = New System.Drawing.Size(174, 17)
        Me.rbnCalendarEditMaintainTaskDuration.TabIndex = 0
        Me.rbnCalendarEditMaintainTaskDuration.TabStop = True
        Me.rbnCalendarEditMaintainTaskDuration.Text = "Maintain Activity Work Duration"
        Me.rbnCalendarEditMaintainTaskDuration.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.chkCalendarUpdateForActivitiesOnClassCalendarChange)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(2, 396)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(400, 42)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "When Changing Class Calendar:"
        '
        'chkCalendarUpdateForActivitiesOnClassCalendarChange
        '
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.Location = New System.Drawing.Point(24, 16)
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.Name = "chkCalendarUpdateForActivitiesOnClassCalendarChange"
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.Size = New System.Drawing.Size(367, 20)
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.TabIndex = 12
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.Text = "For Activities in Class, Update Activity Calendar to Class Calendar"
        Me.chkCalendarUpdateForActivitiesOnClassCalendarChange.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackColor = System.Drawing.Color.Red
        Me.btnDelete.Location = New System.Drawing.Point(112, 614)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(67, 23)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboSeqCalFirstDayOfWeek)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.chkSeqYear)
        Me.GroupBox4.Controls.Add(Me.chkSeqQtr)
        Me.GroupBox4.Controls.Add(Me.chkSeqMonth)
        Me.GroupBox4.Controls.Add(Me.chkSeqWeek)
        Me.GroupBox4.Controls.Add(Me.chkSeqDay)
        Me.GroupBox4.Controls.Add(Me.chkUseSequentialNumbering)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(2, 541)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(400, 65)
        Me.GroupBox4.TabIndex = 21
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Sequential Numbering from Project Start"
        '
        'chkSeqYear
        '
        Me.chkSeqYear.AutoSize = True
        Me.chkSeqYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeqYear.Location = New System.Drawing.Point(344, 20)
        Me.chkSeqYear.Name = "chkSeqYear"
        Me.chkSeqYear.Size = New System.Drawing.Size(48, 17)
        Me.chkSeqYear.TabIndex = 5
        Me.chkSeqYear.Text = "Year"
        Me.chkSeqYear.UseVisualStyleBackColor = True
        '
        'chkSeqQtr
        '
        Me.chkSeqQtr.AutoSize = True
        Me.chkSeqQtr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeqQtr.Location = New System.Drawing.Point(272, 20)
        Me.chkSeqQtr.Name = "chkSeqQtr"
        Me.chkSeqQtr.Size = New System.Drawing.Size(61, 17)
        Me.chkSeqQtr.TabIndex = 4
        Me.chkSeqQtr.Text = "Quarter"
        Me.chkSeqQtr.UseVisualStyleBackColor = True
        '
        'chkSeqMonth
        '
        Me.chkSeqMonth.AutoSize = True
        Me.chkSeqMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeqMonth.Location = New System.Drawing.Point(205, 20)
        Me.chkSeqMonth.Name = "chkSeqMonth"
        Me.chkSeqMonth.Size = New System.Drawing.Size(56, 17)
        Me.chkSeqMonth.TabIndex = 3
        Me.chkSeqMonth.Text = "Month"
        Me.chkSeqMonth.UseVisualStyleBackColor = True
        '
        'chkSeqWeek
        '
        Me.chkSeqWeek.AutoSize = True
        Me.chkSeqWeek.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeqWeek.Location = New System.Drawing.Point(139, 20)
        Me.chkSeqWeek.Name = "chkSeqWeek"
        Me.chkSeqWeek.Size = New System.Drawing.Size(55, 17)
        Me.chkSeqWeek.TabIndex = 2
        Me.chkSeqWeek.Text = "Week"
        Me.chkSeqWeek.UseVisualStyleBackColor = True
        '
        'chkSeqDay
        '
        Me.chkSeqDay.AutoSize = True
        Me.chkSeqDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeqDay.Location = New System.Drawing.Point(83, 20)
        Me.chkSeqDay.Name = "chkSeqDay"
        Me.chkSeqDay.Size = New System.Drawing.Size(45, 17)
        Me.chkSeqDay.TabIndex = 1
        Me.chkSeqDay.Text = "Day"
        Me.chkSeqDay.UseVisualStyleBackColor = True
        '
        'chkUseSequentialNumbering
        '
        Me.chkUseSequentialNumbering.AutoSize = True
        Me.chkUseSequentialNumbering.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseSequentialNumbering.Location = New System.Drawing.Point(7, 20)
        Me.chkUseSequentialNumbering.Name = "chkUseSequentialNumbering"
        Me.chkUseSequentialNumbering.Size = New System.Drawing.Size(72, 17)
        Me.chkUseSequentialNumbering.TabIndex = 0
        Me.chkUseSequentialNumbering.Text = "Display ->"
        Me.chkUseSequentialNumbering.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "First Day of Week:"
        '
        'cboSeqCalFirstDayOfWeek
        '
        Me.cboSeqCalFirstDayOfWeek.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeqCalFirstDayOfWeek.FormattingEnabled = True
        Me.cboSeqCalFirstDayOfWeek.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"})
        Me.cboSeqCalFirstDayOfWeek.Location = New System.Drawing.Point(101, 39)
        Me.cboSeqCalFirstDayOfWeek.Name = "cboSeqCalFirstDayOfWeek"
        Me.cboSeqCalFirstDayOfWeek.Size = New System.Drawing.Size(121, 21)
        Me.cboSeqCalFirstDayOfWeek.TabIndex = 7
        '
        'frmPropertiesCalendar
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(405, 643)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox31)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbxCalendarFonts)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.gbxCalendarHeight)
        Me.Controls.Add(Me.gbxHideDays)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.GroupBox53)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPropertiesCalendar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calendar Properties"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbxHideDays.ResumeLayout(False)
        Me.gbxHideDays.PerformLayout()
        Me.gbxCalendarFonts.ResumeLayout(False)
        Me.gbxCalendarFonts.PerformLayout()
        CType(Me.nudCalYearYOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCalQuarterYOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCalMonthYOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCalDayYOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCalWeekYOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxCalendarHeight.ResumeLayout(False)
        CType(Me.nudCalendarHeightInches, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox53.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pbxCalendarFill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarCalendarFill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
