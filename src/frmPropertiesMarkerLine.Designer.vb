<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertiesMarkerLine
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPropertiesMarkerLine))
        Me.gbxTaskNote = New System.Windows.Forms.GroupBox()
        Me.pbxMarkerLineStyle = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.nudFillWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFillColor = New System.Windows.Forms.TextBox()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.tbarFillTransparency = New System.Windows.Forms.TrackBar()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.nudBorderLineWidth = New System.Windows.Forms.NumericUpDown()
        Me.cboBorderLineStyle = New System.Windows.Forms.ComboBox()
        Me.chkDisplayBorderLine = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBorderLineColor = New System.Windows.Forms.TextBox()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.rbnEndOfDay = New System.Windows.Forms.RadioButton()
        Me.rbnStartOfDay = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbnProjectEndDate = New System.Windows.Forms.RadioButton()
        Me.rbnProjectStartDate = New System.Windows.Forms.RadioButton()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.chkSaveAsDefault = New System.Windows.Forms.CheckBox()
        Me.gbxTaskNote.SuspendLayout()
        CType(Me.pbxMarkerLineStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nudFillWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.tbarFillTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudBorderLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxTaskNote
        '
        Me.gbxTaskNote.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbxTaskNote.Controls.Add(Me.pbxMarkerLineStyle)
        Me.gbxTaskNote.Controls.Add(Me.GroupBox4)
        Me.gbxTaskNote.Controls.Add(Me.GroupBox1)
        Me.gbxTaskNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTaskNote.Location = New System.Drawing.Point(2, 83)
        Me.gbxTaskNote.Name = "gbxTaskNote"
        Me.gbxTaskNote.Size = New System.Drawing.Size(187, 226)
        Me.gbxTaskNote.TabIndex = 17
        Me.gbxTaskNote.TabStop = False
        Me.gbxTaskNote.Text = "Marker Line Display (inches)"
        '
        'pbxMarkerLineStyle
        '
        Me.pbxMarkerLineStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxMarkerLineStyle.Location = New System.Drawing.Point(138, 121)
        Me.pbxMarkerLineStyle.Name = "pbxMarkerLineStyle"
        Me.pbxMarkerLineStyle.Size = New System.Drawing.Size(45, 100)
        Me.pbxMarkerLineStyle.TabIndex = 25
        Me.pbxMarkerLineStyle.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.nudFillWidth)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.txtFillColor)
        Me.GroupBox4.Controls.Add(Me.Label181)
        Me.GroupBox4.Controls.Add(Me.GroupBox2)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(178, 99)
        Me.GroupBox4.TabIndex = 29
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Display Fill Region"
        '
        'nudFillWidth
        '
        Me.nudFillWidth.DecimalPlaces = 2
        Me.nudFillWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudFillWidth.Location = New System.Drawing.Point(118, 16)
        Me.nudFillWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudFillWidth.Minimum = New Decimal(New Integer() {2, 0, 0, 131072})
        Me.nudFillWidth.Name = "nudFillWidth"
        Me.nudFillWidth.Size = New System.Drawing.Size(57, 20)
        Me.nudFillWidth.TabIndex = 28
        Me.nudFillWidth.Value = New Decimal(New Integer() {3, 0, 0, 131072})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(83, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Width:"
        '
        'txtFillColor
        '
        Me.txtFillColor.BackColor = System.Drawing.Color.Black
        Me.txtFillColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFillColor.Location = New System.Drawing.Point(37, 15)
        Me.txtFillColor.Name = "txtFillColor"
        Me.txtFillColor.Size = New System.Drawing.Size(36, 20)
        Me.txtFillColor.TabIndex = 11
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.Location = New System.Drawing.Point(4, 18)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(34, 13)
        Me.Label181.TabIndex = 10
        Me.Label181.Text = "Color:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label187)
        Me.GroupBox2.Controls.Add(Me.Label186)
        Me.GroupBox2.Controls.Add(Me.tbarFillTransparency)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(172, 59)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Transparency"
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label187.Location = New System.Drawing.Point(134, 42)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(33, 13)
        Me.Label187.TabIndex = 17
        Me.Label187.Text = "100%"
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label186.Location = New System.Drawing.Point(12, 42)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(13, 13)
        Me.Label186.TabIndex = 16
        Me.Label186.Text = "0"
        '
        'tbarFillTransparency
        '
        Me.tbarFillTransparency.AutoSize = False
        Me.tbarFillTransparency.LargeChange = 10
        Me.tbarFillTransparency.Location = New System.Drawing.Point(4, 14)
        Me.tbarFillTransparency.Maximum = 255
        Me.tbarFillTransparency.Name = "tbarFillTransparency"
        Me.tbarFillTransparency.Size = New System.Drawing.Size(159, 35)
        Me.tbarFillTransparency.SmallChange = 5
        Me.tbarFillTransparency.TabIndex = 14
        Me.tbarFillTransparency.TickFrequency = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.nudBorderLineWidth)
        Me.GroupBox1.Controls.Add(Me.cboBorderLineStyle)
        Me.GroupBox1.Controls.Add(Me.chkDisplayBorderLine)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtBorderLineColor)
        Me.GroupBox1.Controls.Add(Me.Label180)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 121)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(127, 100)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Display Border"
        '
        'nudBorderLineWidth
        '
        Me.nudBorderLineWidth.DecimalPlaces = 2
        Me.nudBorderLineWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBorderLineWidth.Location = New System.Drawing.Point(4, 75)
        Me.nudBorderLineWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudBorderLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBorderLineWidth.Name = "nudBorderLineWidth"
        Me.nudBorderLineWidth.Size = New System.Drawing.Size(57, 20)
        Me.nudBorderLineWidth.TabIndex = 23
        Me.nudBorderLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'cboBorderLineStyle
        '
        Me.cboBorderLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBorderLineStyle.FormattingEnabled = True
        Me.cboBorderLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboBorderLineStyle.Location = New System.Drawing.Point(4, 38)
        Me.cboBorderLineStyle.Name = "cboBorderLineStyle"
        Me.cboBorderLineStyle.Size = New System.Drawing.Size(99, 21)
        Me.cboBorderLineStyle.TabIndex = 22
        '
        'chkDisplayBorderLine
        '
        Me.chkDisplayBorderLine.AutoSize = True
        Me.chkDisplayBorderLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisplayBorderLine.Location = New System.Drawing.Point(5, 19)
        Me.chkDisplayBorderLine.Name = "chkDisplayBorderLine"
        Me.chkDisplayBorderLine.Size = New System.Drawing.Size(60, 17)
        Me.chkDisplayBorderLine.TabIndex = 4
        Me.chkDisplayBorderLine.Text = "Display"
        Me.chkDisplayBorderLine.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Line Width:"
        '
        'txtBorderLineColor
        '
        Me.txtBorderLineColor.BackColor = System.Drawing.Color.Black
        Me.txtBorderLineColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBorderLineColor.Location = New System.Drawing.Point(67, 75)
        Me.txtBorderLineColor.Name = "txtBorderLineColor"
        Me.txtBorderLineColor.Size = New System.Drawing.Size(36, 20)
        Me.txtBorderLineColor.TabIndex = 13
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.Location = New System.Drawing.Point(64, 62)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(57, 13)
        Me.Label180.TabIndex = 12
        Me.Label180.Text = "Line Color:"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox8.Controls.Add(Me.rbnEndOfDay)
        Me.GroupBox8.Controls.Add(Me.rbnStartOfDay)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(2, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(187, 39)
        Me.GroupBox8.TabIndex = 28
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Position in Day"
        '
        'rbnEndOfDay
        '
        Me.rbnEndOfDay.AutoSize = True
        Me.rbnEndOfDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnEndOfDay.Location = New System.Drawing.Point(93, 16)
        Me.rbnEndOfDay.Name = "rbnEndOfDay"
        Me.rbnEndOfDay.Size = New System.Drawing.Size(78, 17)
        Me.rbnEndOfDay.TabIndex = 1
        Me.rbnEndOfDay.TabStop = True
        Me.rbnEndOfDay.Text = "End of Day"
        Me.rbnEndOfDay.UseVisualStyleBackColor = True
        '
        'rbnStartOfDay
        '
        Me.rbnStartOfDay.AutoSize = True
        Me.rbnStartOfDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnStartOfDay.Location = New System.Drawing.Point(6, 16)
        Me.rbnStartOfDay.Name = "rbnStartOfDay"
        Me.rbnStartOfDay.Size = New System.Drawing.Size(81, 17)
        Me.rbnStartOfDay.TabIndex = 0
        Me.rbnStartOfDay.TabStop = True
        Me.rbnStartOfDay.Text = "Start of Day"
        Me.rbnStartOfDay.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox5.Controls.Add(Me.rbnProjectEndDate)
        Me.GroupBox5.Controls.Add(Me.rbnProjectStartDate)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(2, 43)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(187, 39)
        Me.GroupBox5.TabIndex = 30
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Defines Project"
        '
        'rbnProjectEndDate
        '
        Me.rbnProjectEndDate.AutoCheck = False
        Me.rbnProjectEndDate.AutoSize = True
        Me.rbnProjectEndDate.CausesValidation = False
        Me.rbnProjectEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnProjectEndDate.Location = New System.Drawing.Point(93, 16)
        Me.rbnProjectEndDate.Name = "rbnProjectEndDate"
        Me.rbnProjectEndDate.Size = New System.Drawing.Size(70, 17)
        Me.rbnProjectEndDate.TabIndex = 1
        Me.rbnProjectEndDate.TabStop = True
        Me.rbnProjectEndDate.Text = "End Date"
        Me.rbnProjectEndDate.UseVisualStyleBackColor = True
        '
        'rbnProjectStartDate
        '
        Me.rbnProjectStartDate.AutoCheck = False
        Me.rbnProjectStartDate.AutoSize = True
        Me.rbnProjectStartDate.CausesValidation = False
        Me.rbnProjectStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnProjectStartDate.Location = New System.Drawing.Point(6, 16)
        Me.rbnProjectStartDate.Name = "rbnProjectStartDate"
        Me.rbnProjectStartDate.Size = New System.Drawing.Size(73, 17)
        Me.rbnProjectStartDate.TabIndex = 0
        Me.rbnProjectStartDate.TabStop = True
        Me.rbnProjectStartDate.Text = "Start Date"
        Me.rbnProjectStartDate.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(71, 340)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(52, 27)
        Me.btnApply.TabIndex = 29
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(2, 340)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(52, 27)
        Me.btnCancel.TabIndex = 28
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(138, 340)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(52, 27)
        Me.btnOK.TabIndex = 27
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'chkSaveAsDefault
        '
        Me.chkSaveAsDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSaveAsDefault.AutoSize = True
        Me.chkSaveAsDefault.Location = New System.Drawing.Point(44, 317)
        Me.chkSaveAsDefault.Name = "chkSaveAsDefault"
        Me.chkSaveAsDefault.Size = New System.Drawing.Size(103, 17)
        Me.chkSaveAsDefault.TabIndex = 31
        Me.chkSaveAsDefault.Text = "Save As Default"
        Me.chkSaveAsDefault.UseVisualStyleBackColor = True
        '
        'frmPropertiesMarkerLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(192, 368)
        Me.Controls.Add(Me.chkSaveAsDefault)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbxTaskNote)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPropertiesMarkerLine"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Marker Line Properties"
        Me.gbxTaskNote.ResumeLayout(False)
        CType(Me.pbxMarkerLineStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.nudFillWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.tbarFillTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudBorderLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxTaskNote As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents tbarFillTransparency As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pbxMarkerLineStyle As System.Windows.Forms.PictureBox
    Friend WithEvents nudBorderLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboBorderLineStyle As System.Windows.Forms.ComboBox
    Friend WithEvents chkDisplayBorderLine As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBorderLineColor As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents txtFillColor As System.Windows.Forms.TextBox
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnEndOfDay As System.Windows.Forms.RadioButton
    Friend WithEvents rbnStartOfDay As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnProjectEndDate As System.Windows.Forms.RadioButton
    Friend WithEvents rbnProjectStartDate As System.Windows.Forms.RadioButton
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkSaveAsDefault As System.Windows.Forms.CheckBox
    Friend WithEvents nudFillWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
