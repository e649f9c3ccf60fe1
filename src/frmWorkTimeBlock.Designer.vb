<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkTimeBlock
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.nudStartHour = New System.Windows.Forms.NumericUpDown
        Me.rbnStartAM = New System.Windows.Forms.RadioButton
        Me.rbnStartPM = New System.Windows.Forms.RadioButton
        Me.nudStartMinute = New System.Windows.Forms.NumericUpDown
        Me.nudEndHour = New System.Windows.Forms.NumericUpDown
        Me.nudEndMinute = New System.Windows.Forms.NumericUpDown
        Me.rbnEndAM = New System.Windows.Forms.RadioButton
        Me.rbnEndPM = New System.Windows.Forms.RadioButton
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.cboUnits = New System.Windows.Forms.ComboBox
        CType(Me.nudStartHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStartMinute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEndHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEndMinute, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ID:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(76, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(81, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Hour:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(155, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Minute:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(38, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Start:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(41, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "End:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Work Time:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(39, 6)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(23, 20)
        Me.TextBox1.TabIndex = 7
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(120, 6)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(171, 20)
        Me.TextBox2.TabIndex = 8
        '
        'nudStartHour
        '
        Me.nudStartHour.Location = New System.Drawing.Point(73, 57)
        Me.nudStartHour.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudStartHour.Name = "nudStartHour"
        Me.nudStartHour.Size = New System.Drawing.Size(52, 20)
        Me.nudStartHour.TabIndex = 9
        '
        'rbnStartAM
        '
        Me.rbnStartAM.AutoSize = True
        Me.rbnStartAM.Location = New System.Drawing.Point(211, 59)
        Me.rbnStartAM.Name = "rbnStartAM"
        Me.rbnStartAM.Size = New System.Drawing.Size(39, 17)
        Me.rbnStartAM.TabIndex = 10
        Me.rbnStartAM.TabStop = True
        Me.rbnStartAM.Text = "am"
        Me.rbnStartAM.UseVisualStyleBackColor = True
        '
        'rbnStartPM
        '
        Me.rbnStartPM.AutoSize = True
        Me.rbnStartPM.Location = New System.Drawing.Point(252, 59)
        Me.rbnStartPM.Name = "rbnStartPM"
        Me.rbnStartPM.Size = New System.Drawing.Size(39, 17)
        Me.rbnStartPM.TabIndex = 11
        Me.rbnStartPM.TabStop = True
        Me.rbnStartPM.Text = "pm"
        Me.rbnStartPM.UseVisualStyleBackColor = True
        '
        'nudStartMinute
        '
        Me.nudStartMinute.Location = New System.Drawing.Point(149, 57)
        Me.nudStartMinute.Name = "nudStartMinute"
        Me.nudStartMinute.Size = New System.Drawing.Size(48, 20)
        Me.nudStartMinute.TabIndex = 12
        '
        'nudEndHour
        '
        Me.nudEndHour.Location = New System.Drawing.Point(75, 86)
        Me.nudEndHour.Name = "nudEndHour"
        Me.nudEndHour.Size = New System.Drawing.Size(49, 20)
        Me.nudEndHour.TabIndex = 13
        '
        'nudEndMinute
        '
        Me.nudEndMinute.Location = New System.Drawing.Point(149, 86)
        Me.nudEndMinute.Name = "nudEndMinute"
        Me.nudEndMinute.Size = New System.Drawing.Size(47, 20)
        Me.nudEndMinute.TabIndex = 14
        '
        'rbnEndAM
        '
        Me.rbnEndAM.AutoSize = True
        Me.rbnEndAM.Location = New System.Drawing.Point(211, 88)
        Me.rbnEndAM.Name = "rbnEndAM"
        Me.rbnEndAM.Size = New System.Drawing.Size(39, 17)
        Me.rbnEndAM.TabIndex = 15
        Me.rbnEndAM.TabStop = True
        Me.rbnEndAM.Text = "am"
        Me.rbnEndAM.UseVisualStyleBackColor = True
        '
        'rbnEndPM
        '
        Me.rbnEndPM.AutoSize = True
        Me.rbnEndPM.Location = New System.Drawing.Point(252, 88)
        Me.rbnEndPM.Name = "rbnEndPM"
        Me.rbnEndPM.Size = New System.Drawing.Size(39, 17)
        Me.rbnEndPM.TabIndex = 16
        Me.rbnEndPM.TabStop = True
        Me.rbnEndPM.Text = "pm"
        Me.rbnEndPM.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(73, 121)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(50, 20)
        Me.TextBox3.TabIndex = 17
        '
        'cboUnits
        '
        Me.cboUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnits.FormattingEnabled = True
        Me.cboUnits.Items.AddRange(New Object() {"Hours", "Minutes"})
        Me.cboUnits.Location = New System.Drawing.Point(140, 118)
        Me.cboUnits.Name = "cboUnits"
        Me.cboUnits.Size = New System.Drawing.Size(56, 21)
        Me.cboUnits.TabIndex = 18
        '
        'frmWorkTimeBlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 153)
        Me.Controls.Add(Me.cboUnits)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.rbnEndPM)
        Me.Controls.Add(Me.rbnEndAM)
        Me.Controls.Add(Me.nudEndMinute)
        Me.Controls.Add(Me.nudEndHour)
        Me.Controls.Add(Me.nudStartMinute)
        Me.Controls.Add(Me.rbnStartPM)
        Me.Controls.Add(Me.rbnStartAM)
        Me.Controls.Add(Me.nudStartHour)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmWorkTimeBlock"
        Me.Text = "Work Time Block"
        CType(Me.nudStartHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStartMinute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEndHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEndMinute, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents nudStartHour As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbnStartAM As System.Windows.Forms.RadioButton
    Friend WithEvents rbnStartPM As System.Windows.Forms.RadioButton
    Friend WithEvents nudStartMinute As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudEndHour As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudEndMinute As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbnEndAM As System.Windows.Forms.RadioButton
    Friend WithEvents rbnEndPM As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents cboUnits As System.Windows.Forms.ComboBox
End Class
