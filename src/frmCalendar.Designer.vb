<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalendar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalendar))
        Me.fraCalendarSpan = New System.Windows.Forms.GroupBox
        Me.txtSpanDays = New System.Windows.Forms.TextBox
        Me.cmdHolidays = New System.Windows.Forms.Button
        Me.txtWorkDays = New System.Windows.Forms.TextBox
        Me.txtWorkHours = New System.Windows.Forms.TextBox
        Me.chkViewSpanDays = New System.Windows.Forms.CheckBox
        Me.chkViewWorkDays = New System.Windows.Forms.CheckBox
        Me.chkViewWorkHours = New System.Windows.Forms.CheckBox
        Me.cmdSetSpan = New System.Windows.Forms.Button
        Me.txtSpanEnd = New System.Windows.Forms.TextBox
        Me.txtSpanStart = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtCalGUID = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCalendarName = New System.Windows.Forms.TextBox
        Me.cboCalendarID = New System.Windows.Forms.ComboBox
        Me.pnlCalendar = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblWeekDays = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtMonth = New System.Windows.Forms.TextBox
        Me.nudYear = New System.Windows.Forms.NumericUpDown
        Me.cmdNextMonth = New System.Windows.Forms.Button
        Me.cmdPrevMonth = New System.Windows.Forms.Button
        Me.prtScreen = New System.Drawing.Printing.PrintDocument
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkDefaultWorkdayHolidays = New System.Windows.Forms.CheckBox
        Me.chkDefaultWorkdaySunday = New System.Windows.Forms.CheckBox
        Me.chkDefaultWorkdaySaturday = New System.Windows.Forms.CheckBox
        Me.chkDefaultWorkdayFriday = New System.Windows.Forms.CheckBox
        Me.chkDefaultWorkdayThursday = New System.Windows.Forms.CheckBox
        Me.chkDefaultWorkdayWednesday = New System.Windows.Forms.CheckBox
        Me.chkDefaultWorkdayTuesday = New System.Windows.Forms.CheckBox
        Me.chkDefaultWorkdayMonday = New System.Windows.Forms.CheckBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkHoliday = New System.Windows.Forms.CheckBox
        Me.chkWorkDay = New System.Windows.Forms.CheckBox
        Me.btnTimeBlocks = New System.Windows.Forms.Button
        Me.GroupBox31 = New System.Windows.Forms.GroupBox
        Me.rbnCalendarEditMaintainTaskSpan = New System.Windows.Forms.RadioButton
        Me.rbnCalendarEditMaintainTaskDuration = New System.Windows.Forms.RadioButton
        Me.btnDelete = New System.Windows.Forms.Button
        Me.lblActiveCal = New System.Windows.Forms.Label
        Me.mycalMonth = New Dalrelia.MyCalendar
        Me.fraCalendarSpan.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlCalendar.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraCalendarSpan
        '
        Me.fraCalendarSpan.Controls.Add(Me.txtSpanDays)
        Me.fraCalendarSpan.Controls.Add(Me.cmdHolidays)
        Me.fraCalendarSpan.Controls.Add(Me.txtWorkDays)
        Me.fraCalendarSpan.Controls.Add(Me.txtWorkHours)
        Me.fraCalendarSpan.Controls.Add(Me.chkViewSpanDays)
        Me.fraCalendarSpan.Controls.Add(Me.chkViewWorkDays)
        Me.fraCalendarSpan.Controls.Add(Me.chkViewWorkHours)
        Me.fraCalendarSpan.Controls.Add(Me.cmdSetSpan)
        Me.fraCalendarSpan.Controls.Add(Me.txtSpanEnd)
        Me.fraCalendarSpan.Controls.Add(Me.txtSpanStart)
        Me.fraCalendarSpan.Controls.Add(Me.Label2)
        Me.fraCalendarSpan.Controls.Add(Me.Label1)
        Me.fraCalendarSpan.Location = New System.Drawing.Point(-2, -1)
        Me.fraCalendarSpan.Name = "fraCalendarSpan"
        Me.fraCalendarSpan.Size = New System.Drawing.Size(402, 74)
        Me.fraCalendarSpan.TabIndex = 0
        Me.fraCalendarSpan.TabStop = False
        Me.fraCalendarSpan.Text = "Calendar"
        '
        'txtSpanDays
        '
        Me.txtSpanDays.Location = New System.Drawing.Point(341, 50)
        Me.txtSpanDays.Name = "txtSpanDays"
        Me.txtSpanDays.Size = New System.Drawing.Size(55, 20)
        Me.txtSpanDays.TabIndex = 11
        '
        'cmdHolidays
        '
        Me.cmdHolidays.Location = New System.Drawing.Point(172, 9)
        Me.cmdHolidays.Name = "cmdHolidays"
        Me.cmdHolidays.Size = New System.Drawing.Size(58, 40)
        Me.cmdHolidays.TabIndex = 3
        Me.cmdHolidays.Text = "Edit Holidays"
        Me.cmdHolidays.UseVisualStyleBackColor = True
        '
        'txtWorkDays
        '
        Me.txtWorkDays.Location = New System.Drawing.Point(341, 30)
        Me.txtWorkDays.Name = "txtWorkDays"
        Me.txtWorkDays.Size = New System.Drawing.Size(55, 20)
        Me.txtWorkDays.TabIndex = 10
        '
        'txtWorkHours
        '
        Me.txtWorkHours.Location = New System.Drawing.Point(341, 9)
        Me.txtWorkHours.Name = "txtWorkHours"
        Me.txtWorkHours.Size = New System.Drawing.Size(55, 20)
        Me.txtWorkHours.TabIndex = 9
        '
        'chkViewSpanDays
        '
        Me.chkViewSpanDays.AutoSize = True
        Me.chkViewSpanDays.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkViewSpanDays.Location = New System.Drawing.Point(234, 51)
        Me.chkViewSpanDays.Name = "chkViewSpanDays"
        Me.chkViewSpanDays.Size = New System.Drawing.Size(104, 17)
        Me.chkViewSpanDays.TabIndex = 8
        Me.chkViewSpanDays.Text = "View Span Days"
        Me.chkViewSpanDays.UseVisualStyleBackColor = True
        '
        'chkViewWorkDays
        '
        Me.chkViewWorkDays.AutoSize = True
        Me.chkViewWorkDays.ForeColor = System.Drawing.Color.Blue
        Me.chkViewWorkDays.Location = New System.Drawing.Point(234, 31)
        Me.chkViewWorkDays.Name = "chkViewWorkDays"
        Me.chkViewWorkDays.Size = New System.Drawing.Size(105, 17)
        Me.chkViewWorkDays.TabIndex = 7
        Me.chkViewWorkDays.Text = "View Work Days"
        Me.chkViewWorkDays.UseVisualStyleBackColor = True
        '
        'chkViewWorkHours
        '
        Me.chkViewWorkHours.AutoSize = True
        Me.chkViewWorkHours.ForeColor = System.Drawing.Color.Green
        Me.chkViewWorkHours.Location = New System.Drawing.Point(234, 11)
        Me.chkViewWorkHours.Name = "chkViewWorkHours"
        Me.chkViewWorkHours.Size = New System.Drawing.Size(97, 17)
        Me.chkViewWorkHours.TabIndex = 6
        Me.chkViewWorkHours.Text = "View Work Hrs"
        Me.chkViewWorkHours.UseVisualStyleBackColor = True
        '
        'cmdSetSpan
        '
        Me.cmdSetSpan.Location = New System.Drawing.Point(114, 9)
        Me.cmdSetSpan.Name = "cmdSetSpan"
        Me.cmdSetSpan.Size = New System.Drawing.Size(58, 40)
        Me.cmdSetSpan.TabIndex = 4
        Me.cmdSetSpan.Text = "Set Span"
        Me.cmdSetSpan.UseVisualStyleBackColor = True
        '
        'txtSpanEnd
        '
        Me.txtSpanEnd.Location = New System.Drawing.Point(34, 42)
        Me.txtSpanEnd.Name = "txtSpanEnd"
        Me.txtSpanEnd.Size = New System.Drawing.Size(77, 20)
        Me.txtSpanEnd.TabIndex = 3
        '
        'txtSpanStart
        '
        Me.txtSpanStart.Location = New System.Drawing.Point(34, 19)
        Me.txtSpanStart.Name = "txtSpanStart"
        Me.txtSpanStart.Size = New System.Drawing.Size(77, 20)
        Me.txtSpanStart.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "End:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Start:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCalGUID)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtCalendarName)
        Me.GroupBox1.Controls.Add(Me.cboCalendarID)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 74)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(397, 62)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Calendar ID/Name"
        '
        'txtCalGUID
        '
        Me.txtCalGUID.Enabled = False
        Me.txtCalGUID.Location = New System.Drawing.Point(46, 38)
        Me.txtCalGUID.Name = "txtCalGUID"
        Me.txtCalGUID.Size = New System.Drawing.Size(347, 20)
        Me.txtCalGUID.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "GUID:"
        '
        'txtCalendarName
        '
        Me.txtCalendarName.Location = New System.Drawing.Point(128, 14)
        Me.txtCalendarName.Name = "txtCalendarName"
        Me.txtCalendarName.Size = New System.Drawing.Size(265, 20)
        Me.txtCalendarName.TabIndex = 1
        '
        'cboCalendarID
        '
        Me.cboCalendarID.FormattingEnabled = True
        Me.cboCalendarID.Location = New System.Drawing.Point(7, 13)
        Me.cboCalendarID.Name = "cboCalendarID"
        Me.cboCalendarID.Size = New System.Drawing.Size(115, 21)
        Me.cboCalendarID.TabIndex = 0
        '
        'pnlCalendar
        '
        Me.pnlCalendar.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlCalendar.Controls.Add(Me.mycalMonth)
        Me.pnlCalendar.Controls.Add(Me.Panel2)
        Me.pnlCalendar.Controls.Add(Me.Panel1)
        Me.pnlCalendar.Location = New System.Drawing.Point(0, 210)
        Me.pnlCalendar.Name = "pnlCalendar"
        Me.pnlCalendar.Size = New System.Drawing.Size(399, 364)
        Me.pnlCalendar.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lblWeekDays)
        Me.Panel2.Location = New System.Drawing.Point(7, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(383, 22)
        Me.Panel2.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(346, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Sun"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(290, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Sat"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(237, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Fri"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(178, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Thu"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(118, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Wed"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(67, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Tue"
        '
        'lblWeekDays
        '
        Me.lblWeekDays.AutoSize = True
        Me.lblWeekDays.Location = New System.Drawing.Point(9, 5)
        Me.lblWeekDays.Name = "lblWeekDays"
        Me.lblWeekDays.Size = New System.Drawing.Size(28, 13)
        Me.lblWeekDays.TabIndex = 0
        Me.lblWeekDays.Text = "Mon"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Panel1.Controls.Add(Me.txtMonth)
        Me.Panel1.Controls.Add(Me.nudYear)
        Me.Panel1.Controls.Add(Me.cmdNextMonth)
        Me.Panel1.Controls.Add(Me.cmdPrevMonth)
        Me.Panel1.Location = New System.Drawing.Point(3, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(395, 23)
        Me.Panel1.TabIndex = 0
        '
        'txtMonth
        '
        Me.txtMonth.BackColor = System.Drawing.SystemColors.Info
        Me.txtMonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMonth.Location = New System.Drawing.Point(66, 2)
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.Size = New System.Drawing.Size(110, 20)
        Me.txtMonth.TabIndex = 6
        Me.txtMonth.Text = "Month"
        '
        'nudYear
        '
        Me.nudYear.BackColor = System.Drawing.SystemColors.Info
        Me.nudYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudYear.Location = New System.Drawing.Point(274, 2)
        Me.nudYear.Maximum = New Decimal(New Integer() {2999, 0, 0, 0})
        Me.nudYear.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudYear.Name = "nudYear"
        Me.nudYear.Size = New System.Drawing.Size(64, 20)
        Me.nudYear.TabIndex = 5
        Me.nudYear.Value = New Decimal(New Integer() {2006, 0, 0, 0})
        '
        'cmdNextMonth
        '
        Me.cmdNextMonth.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdNextMonth.BackgroundImage = My.Resources.Resources.CalRt48
        Me.cmdNextMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdNextMonth.Location = New System.Drawing.Point(175, 2)
        Me.cmdNextMonth.Name = "cmdNextMonth"
        Me.cmdNextMonth.Size = New System.Drawing.Size(23, 21)
        Me.cmdNextMonth.TabIndex = 1
        Me.cmdNextMonth.UseVisualStyleBackColor = False
        '
        'cmdPrevMonth
        '
        Me.cmdPrevMonth.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.cmdPrevMonth.BackgroundImage = My.Resources.Resources.CalLt48
        Me.cmdPrevMonth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdPrevMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevMonth.Location = New System.Drawing.Point(44, 2)
        Me.cmdPrevMonth.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdPrevMonth.Name = "cmdPrevMonth"
        Me.cmdPrevMonth.Size = New System.Drawing.Size(23, 21)
        Me.cmdPrevMonth.TabIndex = 0
        Me.cmdPrevMonth.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPrevMonth.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkDefaultWorkdayHolidays)
        Me.GroupBox2.Controls.Add(Me.chkDefaultWorkdaySunday)
        Me.GroupBox2.Controls.Add(Me.chkDefaultWorkdaySaturday)
        Me.GroupBox2.Controls.Add(Me.chkDefaultWorkdayFriday)
        Me.GroupBox2.Controls.Add(Me.chkDefaultWorkdayThursday)
        Me.GroupBox2.Controls.Add(Me.chkDefaultWorkdayWednesday)
        Me.GroupBox2.Controls.Add(Me.chkDefaultWorkdayTuesday)
        Me.GroupBox2.Controls.Add(Me.chkDefaultWorkdayMonday)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 137)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(397, 35)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Default Workdays"
        '
        'chkDefaultWorkdayHolidays
        '
        Me.chkDefaultWorkdayHolidays.AutoSize = True
        Me.chkDefaultWorkdayHolidays.Location = New System.Drawing.Point(345, 16)
        Me.chkDefaultWorkdayHolidays.Name = "chkDefaultWorkdayHolidays"
        Me.chkDefaultWorkdayHolidays.Size = New System.Drawing.Size(42, 17)
        Me.chkDefaultWorkdayHolidays.TabIndex = 7
        Me.chkDefaultWorkdayHolidays.Text = "Hol"
        Me.chkDefaultWorkdayHolidays.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdaySunday
        '
        Me.chkDefaultWorkdaySunday.AutoSize = True
        Me.chkDefaultWorkdaySunday.Location = New System.Drawing.Point(296, 16)
        Me.chkDefaultWorkdaySunday.Name = "chkDefaultWorkdaySunday"
        Me.chkDefaultWorkdaySunday.Size = New System.Drawing.Size(45, 17)
        Me.chkDefaultWorkdaySunday.TabIndex = 6
        Me.chkDefaultWorkdaySunday.Text = "Sun"
        Me.chkDefaultWorkdaySunday.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdaySaturday
        '
        Me.chkDefaultWorkdaySaturday.AutoSize = True
        Me.chkDefaultWorkdaySaturday.Location = New System.Drawing.Point(250, 16)
        Me.chkDefaultWorkdaySaturday.Name = "chkDefaultWorkdaySaturday"
        Me.chkDefaultWorkdaySaturday.Size = New System.Drawing.Size(42, 17)
        Me.chkDefaultWorkdaySaturday.TabIndex = 5
        Me.chkDefaultWorkdaySaturday.Text = "Sat"
        Me.chkDefaultWorkdaySaturday.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdayFriday
        '
        Me.chkDefaultWorkdayFriday.AutoSize = True
        Me.chkDefaultWorkdayFriday.Location = New System.Drawing.Point(209, 16)
        Me.chkDefaultWorkdayFriday.Name = "chkDefaultWorkdayFriday"
        Me.chkDefaultWorkdayFriday.Size = New System.Drawing.Size(37, 17)
        Me.chkDefaultWorkdayFriday.TabIndex = 4
        Me.chkDefaultWorkdayFriday.Text = "Fri"
        Me.chkDefaultWorkdayFriday.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdayThursday
        '
        Me.chkDefaultWorkdayThursday.AutoSize = True
        Me.chkDefaultWorkdayThursday.Location = New System.Drawing.Point(160, 16)
        Me.chkDefaultWorkdayThursday.Name = "chkDefaultWorkdayThursday"
        Me.chkDefaultWorkdayThursday.Size = New System.Drawing.Size(45, 17)
        Me.chkDefaultWorkdayThursday.TabIndex = 3
        Me.chkDefaultWorkdayThursday.Text = "Thu"
        Me.chkDefaultWorkdayThursday.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdayWednesday
        '
        Me.chkDefaultWorkdayWednesday.AutoSize = True
        Me.chkDefaultWorkdayWednesday.Location = New System.Drawing.Point(107, 16)
        Me.chkDefaultWorkdayWednesday.Name = "chkDefaultWorkdayWednesday"
        Me.chkDefaultWorkdayWednesday.Size = New System.Drawing.Size(49, 17)
        Me.chkDefaultWorkdayWednesday.TabIndex = 2
        Me.chkDefaultWorkdayWednesday.Text = "Wed"
        Me.chkDefaultWorkdayWednesday.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdayTuesday
        '
        Me.chkDefaultWorkdayTuesday.AutoSize = True
        Me.chkDefaultWorkdayTuesday.Location = New System.Drawing.Point(58, 16)
        Me.chkDefaultWorkdayTuesday.Name = "chkDefaultWorkdayTuesday"
        Me.chkDefaultWorkdayTuesday.Size = New System.Drawing.Size(45, 17)
        Me.chkDefaultWorkdayTuesday.TabIndex = 1
        Me.chkDefaultWorkdayTuesday.Text = "Tue"
        Me.chkDefaultWorkdayTuesday.UseVisualStyleBackColor = True
        '
        'chkDefaultWorkdayMonday
        '
        Me.chkDefaultWorkdayMonday.AutoSize = True
        Me.chkDefaultWorkdayMonday.Location = New System.Drawing.Point(7, 16)
        Me.chkDefaultWorkdayMonday.Name = "chkDefaultWorkdayMonday"
        Me.chkDefaultWorkdayMonday.Size = New System.Drawing.Size(47, 17)
        Me.chkDefaultWorkdayMonday.TabIndex = 0
        Me.chkDefaultWorkdayMonday.Text = "Mon"
        Me.chkDefaultWorkdayMonday.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(345, 587)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(46, 24)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "Ok"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.Location = New System.Drawing.Point(294, 587)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(46, 24)
        Me.cmdNew.TabIndex = 7
        Me.cmdNew.Text = "New"
        Me.cmdNew.UseVisualStyleBackColor = True
        Me.cmdNew.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkHoliday)
        Me.GroupBox3.Controls.Add(Me.chkWorkDay)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 577)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(143, 35)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Selected Day Settings"
        '
        'chkHoliday
        '
        Me.chkHoliday.AutoSize = True
        Me.chkHoliday.Location = New System.Drawing.Point(79, 16)
        Me.chkHoliday.Name = "chkHoliday"
        Me.chkHoliday.Size = New System.Drawing.Size(61, 17)
        Me.chkHoliday.TabIndex = 1
        Me.chkHoliday.Text = "Holiday"
        Me.chkHoliday.UseVisualStyleBackColor = True
        '
        'chkWorkDay
        '
        Me.chkWorkDay.AutoSize = True
        Me.chkWorkDay.Location = New System.Drawing.Point(4, 16)
        Me.chkWorkDay.Name = "chkWorkDay"
        Me.chkWorkDay.Size = New System.Drawing.Size(71, 17)
        Me.chkWorkDay.TabIndex = 0
        Me.chkWorkDay.Text = "WorkDay"
        Me.chkWorkDay.UseVisualStyleBackColor = True
        '
        'btnTimeBlocks
        '
        Me.btnTimeBlocks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTimeBlocks.Location = New System.Drawing.Point(211, 587)
        Me.btnTimeBlocks.Name = "btnTimeBlocks"
        Me.btnTimeBlocks.Size = New System.Drawing.Size(76, 24)
        Me.btnTimeBlocks.TabIndex = 9
        Me.btnTimeBlocks.Text = "Work Times"
        Me.btnTimeBlocks.UseVisualStyleBackColor = True
        Me.btnTimeBlocks.Visible = False
        '
        'GroupBox31
        '
        Me.GroupBox31.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox31.Controls.Add(Me.rbnCalendarEditMaintainTaskSpan)
        Me.GroupBox31.Controls.Add(Me.rbnCalendarEditMaintainTaskDuration)
        Me.GroupBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox31.Location = New System.Drawing.Point(0, 174)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(397, 35)
        Me.GroupBox31.TabIndex = 19
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "After Editing Calendar Workdays, Update Activities to:"
        '
        'rbnCalendarEditMaintainTaskSpan
        '
        Me.rbnCalendarEditMaintainTaskSpan.AutoSize = True
        Me.rbnCalendarEditMaintainTaskSpan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnCalendarEditMaintainTaskSpan.Location = New System.Drawing.Point(212, 15)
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
        Me.rbnCalendarEditMaintainTaskDuration.Location = New System.Drawing.Point(23, 15)
        Me.rbnCalendarEditMaintainTaskDuration.Name = "rbnCalendarEditMaintainTaskDuration"
        Me.rbnCalendarEditMaintainTaskDuration.Size = New System.Drawing.Size(174, 17)
        Me.rbnCalendarEditMaintainTaskDuration.TabIndex = 0
        Me.rbnCalendarEditMaintainTaskDuration.TabStop = True
        Me.rbnCalendarEditMaintainTaskDuration.Text = "Maintain Activity Work Duration"
        Me.rbnCalendarEditMaintainTaskDuration.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(149, 587)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(57, 24)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lblActiveCal
        '
        Me.lblActiveCal.AutoSize = True
        Me.lblActiveCal.BackColor = System.Drawing.Color.Transparent
        Me.lblActiveCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveCal.ForeColor = System.Drawing.Color.Red
        Me.lblActiveCal.Location = New System.Drawing.Point(145, 575)
        Me.lblActiveCal.Name = "lblActiveCal"
        Me.lblActiveCal.Size = New System.Drawing.Size(66, 13)
        Me.lblActiveCal.TabIndex = 21
        Me.lblActiveCal.Text = "ACTIVE CAL"
        Me.lblActiveCal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mycalMonth
        '
        Me.mycalMonth.BackColor = System.Drawing.SystemColors.Window
        Me.mycalMonth.DisplayDate = New Date(0)
        Me.mycalMonth.FormLoaded = False
        Me.mycalMonth.Location = New System.Drawing.Point(2, 49)
        Me.mycalMonth.Name = "mycalMonth"
        Me.mycalMonth.ParentCalForm = Nothing
        Me.mycalMonth.Size = New System.Drawing.Size(395, 313)
        Me.mycalMonth.TabIndex = 8
        '
        'frmCalendar
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(396, 616)
        Me.Controls.Add(Me.lblActiveCal)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.GroupBox31)
        Me.Controls.Add(Me.btnTimeBlocks)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.pnlCalendar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.fraCalendarSpan)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCalendar"
        Me.Text = "Edit Calendar"
        Me.fraCalendarSpan.ResumeLayout(False)
        Me.fraCalendarSpan.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlCalendar.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.nudYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fraCalendarSpan As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSetSpan As System.Windows.Forms.Button
    Friend WithEvents txtSpanEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtSpanStart As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkViewWorkHours As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewSpanDays As System.Windows.Forms.CheckBox
    Friend WithEvents chkViewWorkDays As System.Windows.Forms.CheckBox
    Friend WithEvents txtSpanDays As System.Windows.Forms.TextBox
    Friend WithEvents txtWorkDays As System.Windows.Forms.TextBox
    Friend WithEvents txtWorkHours As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboCalendarID As System.Windows.Forms.ComboBox
    Friend WithEvents pnlCalendar As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdNextMonth As System.Windows.Forms.Button
    Friend WithEvents cmdPrevMonth As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblWeekDays As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mycalMonth As MyCalendar
    Friend WithEvents nudYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtMonth As System.Windows.Forms.TextBox
    Friend WithEvents cmdHolidays As System.Windows.Forms.Button
    Friend WithEvents prtScreen As System.Drawing.Printing.PrintDocument
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDefaultWorkdaySaturday As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdayFriday As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdayThursday As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdayWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdayTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdayMonday As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdayHolidays As System.Windows.Forms.CheckBox
    Friend WithEvents chkDefaultWorkdaySunday As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkHoliday As System.Windows.Forms.CheckBox
    Friend WithEvents chkWorkDay As System.Windows.Forms.CheckBox
    Friend WithEvents btnTimeBlocks As System.Windows.Forms.Button
    Friend WithEvents txtCalendarName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalGUID As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnCalendarEditMaintainTaskSpan As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCalendarEditMaintainTaskDuration As System.Windows.Forms.RadioButton
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblActiveCal As System.Windows.Forms.Label
End Class
