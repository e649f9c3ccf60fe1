<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditHoliday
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtID = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cbxWorkday = New System.Windows.Forms.ComboBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.prtScreen = New System.Drawing.Printing.PrintDocument
        Me.dtpMonth = New System.Windows.Forms.DateTimePicker
        Me.dtpStartYear = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.dtpEndYear = New System.Windows.Forms.DateTimePicker
        Me.dtpDay = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlAddHoliday = New System.Windows.Forms.Panel
        Me.pnlEditHoliday = New System.Windows.Forms.Panel
        Me.dtpMonthDayYear = New System.Windows.Forms.DateTimePicker
        Me.Label11 = New System.Windows.Forms.Label
        Me.pnlAddHoliday.SuspendLayout()
        Me.pnlEditHoliday.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Month"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(48, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Workday"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(3, 22)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(43, 20)
        Me.txtID.TabIndex = 4
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(51, 22)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(255, 20)
        Me.txtName.TabIndex = 6
        '
        'cbxWorkday
        '
        Me.cbxWorkday.FormattingEnabled = True
        Me.cbxWorkday.Location = New System.Drawing.Point(56, 100)
        Me.cbxWorkday.Name = "cbxWorkday"
        Me.cbxWorkday.Size = New System.Drawing.Size(69, 21)
        Me.cbxWorkday.TabIndex = 7
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(184, 100)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(54, 26)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(252, 100)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(54, 26)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'prtScreen
        '
        '
        'dtpMonth
        '
        Me.dtpMonth.CustomFormat = "MMMM"
        Me.dtpMonth.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMonth.Location = New System.Drawing.Point(9, 16)
        Me.dtpMonth.Name = "dtpMonth"
        Me.dtpMonth.ShowUpDown = True
        Me.dtpMonth.Size = New System.Drawing.Size(89, 20)
        Me.dtpMonth.TabIndex = 12
        '
        'dtpStartYear
        '
        Me.dtpStartYear.CustomFormat = "yyyy"
        Me.dtpStartYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStartYear.Location = New System.Drawing.Point(166, 16)
        Me.dtpStartYear.Name = "dtpStartYear"
        Me.dtpStartYear.Size = New System.Drawing.Size(58, 20)
        Me.dtpStartYear.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(163, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Start Year"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(231, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "End Year"
        '
        'dtpEndYear
        '
        Me.dtpEndYear.CustomFormat = "yyyy"
        Me.dtpEndYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEndYear.Location = New System.Drawing.Point(234, 16)
        Me.dtpEndYear.Name = "dtpEndYear"
        Me.dtpEndYear.Size = New System.Drawing.Size(58, 20)
        Me.dtpEndYear.TabIndex = 15
        '
        'dtpDay
        '
        Me.dtpDay.CustomFormat = "dd"
        Me.dtpDay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDay.Location = New System.Drawing.Point(108, 16)
        Me.dtpDay.Name = "dtpDay"
        Me.dtpDay.ShowUpDown = True
        Me.dtpDay.Size = New System.Drawing.Size(48, 20)
        Me.dtpDay.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(105, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Day"
        '
        'pnlAddHoliday
        '
        Me.pnlAddHoliday.Controls.Add(Me.Label7)
        Me.pnlAddHoliday.Controls.Add(Me.dtpDay)
        Me.pnlAddHoliday.Controls.Add(Me.Label6)
        Me.pnlAddHoliday.Controls.Add(Me.dtpEndYear)
        Me.pnlAddHoliday.Controls.Add(Me.Label5)
        Me.pnlAddHoliday.Controls.Add(Me.dtpStartYear)
        Me.pnlAddHoliday.Controls.Add(Me.dtpMonth)
        Me.pnlAddHoliday.Controls.Add(Me.Label2)
        Me.pnlAddHoliday.Location = New System.Drawing.Point(3, 48)
        Me.pnlAddHoliday.Name = "pnlAddHoliday"
        Me.pnlAddHoliday.Size = New System.Drawing.Size(302, 44)
        Me.pnlAddHoliday.TabIndex = 19
        '
        'pnlEditHoliday
        '
        Me.pnlEditHoliday.Controls.Add(Me.dtpMonthDayYear)
        Me.pnlEditHoliday.Controls.Add(Me.Label11)
        Me.pnlEditHoliday.Location = New System.Drawing.Point(5, 48)
        Me.pnlEditHoliday.Name = "pnlEditHoliday"
        Me.pnlEditHoliday.Size = New System.Drawing.Size(302, 44)
        Me.pnlEditHoliday.TabIndex = 20
        '
        'dtpMonthDayYear
        '
        Me.dtpMonthDayYear.CustomFormat = "MMMM dd, yyyy"
        Me.dtpMonthDayYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMonthDayYear.Location = New System.Drawing.Point(9, 16)
        Me.dtpMonthDayYear.Name = "dtpMonthDayYear"
        Me.dtpMonthDayYear.ShowUpDown = True
        Me.dtpMonthDayYear.Size = New System.Drawing.Size(138, 20)
        Me.dtpMonthDayYear.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Date"
        '
        'frmEditHoliday
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(312, 130)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cbxWorkday)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlEditHoliday)
        Me.Controls.Add(Me.pnlAddHoliday)
        Me.Name = "frmEditHoliday"
        Me.Text = "Add New Holiday"
        Me.pnlAddHoliday.ResumeLayout(False)
        Me.pnlAddHoliday.PerformLayout()
        Me.pnlEditHoliday.ResumeLayout(False)
        Me.pnlEditHoliday.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cbxWorkday As System.Windows.Forms.ComboBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents prtScreen As System.Drawing.Printing.PrintDocument
    Friend WithEvents dtpMonth As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStartYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpEndYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnlAddHoliday As System.Windows.Forms.Panel
    Friend WithEvents pnlEditHoliday As System.Windows.Forms.Panel
    Friend WithEvents dtpMonthDayYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
