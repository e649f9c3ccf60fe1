<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkTimeBlock2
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
        Me.pbxTimeBlock = New System.Windows.Forms.PictureBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtWtbID = New System.Windows.Forms.TextBox
        Me.txtWtbName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.nudWtbStartHr = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudWtbStartMin = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.nudWtbEndMin = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.nudWtbEndHr = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtWtbMinutesWorking = New System.Windows.Forms.TextBox
        Me.txtWtbHoursWorking = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboWorkdays = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtWdID = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtWdMinutesWorking = New System.Windows.Forms.TextBox
        Me.txtWdHoursWorking = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtWdTimeBlocks = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.nudScaleStartHr = New System.Windows.Forms.NumericUpDown
        Me.nudScaleEndHr = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnNewTimeBlock = New System.Windows.Forms.Button
        Me.btnNewWorkDay = New System.Windows.Forms.Button
        Me.btnDeleteWorkDay = New System.Windows.Forms.Button
        Me.btnDeleteTimeBlock = New System.Windows.Forms.Button
        Me.btnRename = New System.Windows.Forms.Button
        CType(Me.pbxTimeBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWtbStartHr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWtbStartMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWtbEndMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWtbEndHr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudScaleStartHr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudScaleEndHr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbxTimeBlock
        '
        Me.pbxTimeBlock.BackColor = System.Drawing.Color.White
        Me.pbxTimeBlock.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbxTimeBlock.Location = New System.Drawing.Point(12, 98)
        Me.pbxTimeBlock.Name = "pbxTimeBlock"
        Me.pbxTimeBlock.Size = New System.Drawing.Size(735, 67)
        Me.pbxTimeBlock.TabIndex = 0
        Me.pbxTimeBlock.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(689, 252)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(58, 34)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ID:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(45, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Name:"
        '
        'txtWtbID
        '
        Me.txtWtbID.Enabled = False
        Me.txtWtbID.Location = New System.Drawing.Point(9, 30)
        Me.txtWtbID.Name = "txtWtbID"
        Me.txtWtbID.Size = New System.Drawing.Size(27, 20)
        Me.txtWtbID.TabIndex = 5
        '
        'txtWtbName
        '
        Me.txtWtbName.Location = New System.Drawing.Point(48, 30)
        Me.txtWtbName.Name = "txtWtbName"
        Me.txtWtbName.Size = New System.Drawing.Size(158, 20)
        Me.txtWtbName.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(226, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Start:"
        '
        'nudWtbStartHr
        '
        Me.nudWtbStartHr.Location = New System.Drawing.Point(260, 30)
        Me.nudWtbStartHr.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nudWtbStartHr.Name = "nudWtbStartHr"
        Me.nudWtbStartHr.Size = New System.Drawing.Size(44, 20)
        Me.nudWtbStartHr.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(259, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Hour:"
        '
        'nudWtbStartMin
        '
        Me.nudWtbStartMin.Location = New System.Drawing.Point(310, 30)
        Me.nudWtbStartMin.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudWtbStartMin.Name = "nudWtbStartMin"
        Me.nudWtbStartMin.Size = New System.Drawing.Size(44, 20)
        Me.nudWtbStartMin.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(307, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Minute:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(454, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Minute:"
        '
        'nudWtbEndMin
        '
        Me.nudWtbEndMin.Location = New System.Drawing.Point(457, 30)
        Me.nudWtbEndMin.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nudWtbEndMin.Name = "nudWtbEndMin"
        Me.nudWtbEndMin.Size = New System.Drawing.Size(44, 20)
        Me.nudWtbEndMin.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(407, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Hour:"
        '
        'nudWtbEndHr
        '
        Me.nudWtbEndHr.Location = New System.Drawing.Point(408, 30)
        Me.nudWtbEndHr.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nudWtbEndHr.Name = "nudWtbEndHr"
        Me.nudWtbEndHr.Size = New System.Drawing.Size(44, 20)
        Me.nudWtbEndHr.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(375, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "End:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtWtbMinutesWorking)
        Me.GroupBox1.Controls.Add(Me.txtWtbHoursWorking)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.nudWtbEndMin)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.nudWtbEndHr)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.nudWtbStartMin)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.nudWtbStartHr)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtWtbName)
        Me.GroupBox1.Controls.Add(Me.txtWtbID)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 173)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(735, 68)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Work Time Block:"
        '
        'txtWtbMinutesWorking
        '
        Me.txtWtbMinutesWorking.Enabled = False
        Me.txtWtbMinutesWorking.Location = New System.Drawing.Point(629, 30)
        Me.txtWtbMinutesWorking.Name = "txtWtbMinutesWorking"
        Me.txtWtbMinutesWorking.Size = New System.Drawing.Size(76, 20)
        Me.txtWtbMinutesWorking.TabIndex = 22
        '
        'txtWtbHoursWorking
        '
        Me.txtWtbHoursWorking.Enabled = False
        Me.txtWtbHoursWorking.Location = New System.Drawing.Point(529, 30)
        Me.txtWtbHoursWorking.Name = "txtWtbHoursWorking"
        Me.txtWtbHoursWorking.Size = New System.Drawing.Size(76, 20)
        Me.txtWtbHoursWorking.TabIndex = 21
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(626, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Minutes Working:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(525, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Hours Working:"
        '
        'cboWorkdays
        '
        Me.cboWorkdays.FormattingEnabled = True
        Me.cboWorkdays.Location = New System.Drawing.Point(48, 33)
        Me.cboWorkdays.Name = "cboWorkdays"
        Me.cboWorkdays.Size = New System.Drawing.Size(252, 21)
        Me.cboWorkdays.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(45, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Name:"
        '
        'txtWdID
        '
        Me.txtWdID.Enabled = False
        Me.txtWdID.Location = New System.Drawing.Point(10, 33)
        Me.txtWdID.Name = "txtWdID"
        Me.txtWdID.Size = New System.Drawing.Size(27, 20)
        Me.txtWdID.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "ID:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnRename)
        Me.GroupBox2.Controls.Add(Me.txtWdMinutesWorking)
        Me.GroupBox2.Controls.Add(Me.txtWdHoursWorking)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtWdTimeBlocks)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtWdID)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.cboWorkdays)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(733, 64)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Work Day:"
        '
        'txtWdMinutesWorking
        '
        Me.txtWdMinutesWorking.Enabled = False
        Me.txtWdMinutesWorking.Location = New System.Drawing.Point(629, 33)
        Me.txtWdMinutesWorking.Name = "txtWdMinutesWorking"
        Me.txtWdMinutesWorking.Size = New System.Drawing.Size(76, 20)
        Me.txtWdMinutesWorking.TabIndex = 29
        '
        'txtWdHoursWorking
        '
        Me.txtWdHoursWorking.Enabled = False
        Me.txtWdHoursWorking.Location = New System.Drawing.Point(529, 33)
        Me.txtWdHoursWorking.Name = "txtWdHoursWorking"
        Me.txtWdHoursWorking.Size = New System.Drawing.Size(76, 20)
        Me.txtWdHoursWorking.TabIndex = 28
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(626, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Minutes Working:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(525, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 13)
        Me.Label15.TabIndex = 26
        Me.Label15.Text = "Hours Working:"
        '
        'txtWdTimeBlocks
        '
        Me.txtWdTimeBlocks.Enabled = False
        Me.txtWdTimeBlocks.Location = New System.Drawing.Point(317, 33)
        Me.txtWdTimeBlocks.Name = "txtWdTimeBlocks"
        Me.txtWdTimeBlocks.Size = New System.Drawing.Size(65, 20)
        Me.txtWdTimeBlocks.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(314, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Time Blocks:"
        '
        'nudScaleStartHr
        '
        Me.nudScaleStartHr.Location = New System.Drawing.Point(71, 75)
        Me.nudScaleStartHr.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nudScaleStartHr.Name = "nudScaleStartHr"
        Me.nudScaleStartHr.Size = New System.Drawing.Size(42, 20)
        Me.nudScaleStartHr.TabIndex = 30
        '
        'nudScaleEndHr
        '
        Me.nudScaleEndHr.Location = New System.Drawing.Point(689, 75)
        Me.nudScaleEndHr.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudScaleEndHr.Name = "nudScaleEndHr"
        Me.nudScaleEndHr.Size = New System.Drawing.Size(39, 20)
        Me.nudScaleEndHr.TabIndex = 31
        Me.nudScaleEndHr.Value = New Decimal(New Integer() {24, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(19, 77)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Start Hr:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(643, 77)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(43, 13)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "End Hr:"
        '
        'btnNewTimeBlock
        '
        Me.btnNewTimeBlock.Location = New System.Drawing.Point(469, 255)
        Me.btnNewTimeBlock.Name = "btnNewTimeBlock"
        Me.btnNewTimeBlock.Size = New System.Drawing.Size(110, 29)
        Me.btnNewTimeBlock.TabIndex = 34
        Me.btnNewTimeBlock.Text = "New Time Block"
        Me.btnNewTimeBlock.UseVisualStyleBackColor = True
        '
        'btnNewWorkDay
        '
        Me.btnNewWorkDay.Location = New System.Drawing.Point(342, 255)
        Me.btnNewWorkDay.Name = "btnNewWorkDay"
        Me.btnNewWorkDay.Size = New System.Drawing.Size(110, 29)
        Me.btnNewWorkDay.TabIndex = 35
        Me.btnNewWorkDay.Text = "New Work Day"
        Me.btnNewWorkDay.UseVisualStyleBackColor = True
        '
        'btnDeleteWorkDay
        '
        Me.btnDeleteWorkDay.Location = New System.Drawing.Point(33, 255)
        Me.btnDeleteWorkDay.Name = "btnDeleteWorkDay"
        Me.btnDeleteWorkDay.Size = New System.Drawing.Size(110, 29)
        Me.btnDeleteWorkDay.TabIndex = 37
        Me.btnDeleteWorkDay.Text = "Delete Work Day"
        Me.btnDeleteWorkDay.UseVisualStyleBackColor = True
        '
        'btnDeleteTimeBlock
        '
        Me.btnDeleteTimeBlock.Location = New System.Drawing.Point(160, 255)
        Me.btnDeleteTimeBlock.Name = "btnDeleteTimeBlock"
        Me.btnDeleteTimeBlock.Size = New System.Drawing.Size(110, 29)
        Me.btnDeleteTimeBlock.TabIndex = 36
        Me.btnDeleteTimeBlock.Text = "Delete Time Block"
        Me.btnDeleteTimeBlock.UseVisualStyleBackColor = True
        '
        'btnRename
        '
        Me.btnRename.Location = New System.Drawing.Point(229, 14)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(62, 19)
        Me.btnRename.TabIndex = 30
        Me.btnRename.Text = "ReName"
        Me.btnRename.UseVisualStyleBackColor = True
        '
        'frmWorkTimeBlock2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(759, 298)
        Me.Controls.Add(Me.btnDeleteWorkDay)
        Me.Controls.Add(Me.btnDeleteTimeBlock)
        Me.Controls.Add(Me.btnNewWorkDay)
        Me.Controls.Add(Me.btnNewTimeBlock)
        Me.Controls.Add(Me.nudScaleEndHr)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.nudScaleStartHr)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pbxTimeBlock)
        Me.Name = "frmWorkTimeBlock2"
        Me.Text = "Work Day - Work Time Blocks"
        CType(Me.pbxTimeBlock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWtbStartHr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWtbStartMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWtbEndMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWtbEndHr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudScaleStartHr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudScaleEndHr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbxTimeBlock As System.Windows.Forms.PictureBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtWtbID As System.Windows.Forms.TextBox
    Friend WithEvents txtWtbName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nudWtbStartHr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudWtbStartMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nudWtbEndMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nudWtbEndHr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtWtbMinutesWorking As System.Windows.Forms.TextBox
    Friend WithEvents txtWtbHoursWorking As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboWorkdays As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtWdID As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtWdTimeBlocks As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtWdMinutesWorking As System.Windows.Forms.TextBox
    Friend WithEvents txtWdHoursWorking As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents nudScaleEndHr As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudScaleStartHr As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnNewTimeBlock As System.Windows.Forms.Button
    Friend WithEvents btnNewWorkDay As System.Windows.Forms.Button
    Friend WithEvents btnDeleteWorkDay As System.Windows.Forms.Button
    Friend WithEvents btnDeleteTimeBlock As System.Windows.Forms.Button
    Friend WithEvents btnRename As System.Windows.Forms.Button
End Class
