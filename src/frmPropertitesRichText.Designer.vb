<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertitesRichText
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
        Me.components = New System.ComponentModel.Container
        Me.gbxTaskNote = New System.Windows.Forms.GroupBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtNoteMinWidth = New System.Windows.Forms.TextBox
        Me.rbnNoteFixed = New System.Windows.Forms.RadioButton
        Me.rbnNoteAutoScale = New System.Windows.Forms.RadioButton
        Me.chkNoteAllCaps = New System.Windows.Forms.CheckBox
        Me.rbnNoteAutoSize = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label187 = New System.Windows.Forms.Label
        Me.Label186 = New System.Windows.Forms.Label
        Me.tbarNoteBackgroundTransparency = New System.Windows.Forms.TrackBar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pbxBorderLineStyle = New System.Windows.Forms.PictureBox
        Me.nudNoteBorderLineWidth = New System.Windows.Forms.NumericUpDown
        Me.cboNoteBorderStyle = New System.Windows.Forms.ComboBox
        Me.chkNoteDisplayBorder = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNoteHiddenColor = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNoteBorderColor = New System.Windows.Forms.TextBox
        Me.Label180 = New System.Windows.Forms.Label
        Me.txtNoteFont = New System.Windows.Forms.TextBox
        Me.txtNoteBackColor = New System.Windows.Forms.TextBox
        Me.Label181 = New System.Windows.Forms.Label
        Me.txtNoteForeColor = New System.Windows.Forms.TextBox
        Me.Label182 = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.gbxTaskNote.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.tbarNoteBackgroundTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbxBorderLineStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNoteBorderLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbxTaskNote
        '
        Me.gbxTaskNote.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gbxTaskNote.Controls.Add(Me.GroupBox8)
        Me.gbxTaskNote.Controls.Add(Me.GroupBox2)
        Me.gbxTaskNote.Controls.Add(Me.GroupBox1)
        Me.gbxTaskNote.Controls.Add(Me.txtNoteHiddenColor)
        Me.gbxTaskNote.Controls.Add(Me.Label1)
        Me.gbxTaskNote.Controls.Add(Me.txtNoteBorderColor)
        Me.gbxTaskNote.Controls.Add(Me.Label180)
        Me.gbxTaskNote.Controls.Add(Me.txtNoteFont)
        Me.gbxTaskNote.Controls.Add(Me.txtNoteBackColor)
        Me.gbxTaskNote.Controls.Add(Me.Label181)
        Me.gbxTaskNote.Controls.Add(Me.txtNoteForeColor)
        Me.gbxTaskNote.Controls.Add(Me.Label182)
        Me.gbxTaskNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxTaskNote.Location = New System.Drawing.Point(0, 0)
        Me.gbxTaskNote.Name = "gbxTaskNote"
        Me.gbxTaskNote.Size = New System.Drawing.Size(182, 311)
        Me.gbxTaskNote.TabIndex = 17
        Me.gbxTaskNote.TabStop = False
        Me.gbxTaskNote.Text = "Default Settings:"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtNoteMinWidth)
        Me.GroupBox8.Controls.Add(Me.rbnNoteFixed)
        Me.GroupBox8.Controls.Add(Me.rbnNoteAutoScale)
        Me.GroupBox8.Controls.Add(Me.chkNoteAllCaps)
        Me.GroupBox8.Controls.Add(Me.rbnNoteAutoSize)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.Controls.Add(Me.Label7)
        Me.GroupBox8.Location = New System.Drawing.Point(5, 234)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(172, 71)
        Me.GroupBox8.TabIndex = 28
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Note Display"
        '
        'txtNoteMinWidth
        '
        Me.txtNoteMinWidth.Location = New System.Drawing.Point(129, 26)
        Me.txtNoteMinWidth.Name = "txtNoteMinWidth"
        Me.txtNoteMinWidth.Size = New System.Drawing.Size(36, 20)
        Me.txtNoteMinWidth.TabIndex = 32
        '
        'rbnNoteFixed
        '
        Me.rbnNoteFixed.AutoSize = True
        Me.rbnNoteFixed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbnNoteFixed.Location = New System.Drawing.Point(6, 50)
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
        Me.rbnNoteAutoScale.Location = New System.Drawing.Point(6, 33)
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
        Me.chkNoteAllCaps.Location = New System.Drawing.Point(102, 49)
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
        Me.rbnNoteAutoSize.Location = New System.Drawing.Point(6, 16)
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
        Me.Label14.Location = New System.Drawing.Point(126, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "Inches"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(84, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Min Len:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label187)
        Me.GroupBox2.Controls.Add(Me.Label186)
        Me.GroupBox2.Controls.Add(Me.tbarNoteBackgroundTransparency)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 94)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(172, 59)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Background Transparency"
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
        'tbarNoteBackgroundTransparency
        '
        Me.tbarNoteBackgroundTransparency.AutoSize = False
        Me.tbarNoteBackgroundTransparency.LargeChange = 10
        Me.tbarNoteBackgroundTransparency.Location = New System.Drawing.Point(4, 14)
        Me.tbarNoteBackgroundTransparency.Maximum = 255
        Me.tbarNoteBackgroundTransparency.Minimum = 0
        Me.tbarNoteBackgroundTransparency.Name = "tbarNoteBackgroundTransparency"
        Me.tbarNoteBackgroundTransparency.Size = New System.Drawing.Size(159, 35)
        Me.tbarNoteBackgroundTransparency.SmallChange = 5
        Me.tbarNoteBackgroundTransparency.TabIndex = 14
        Me.tbarNoteBackgroundTransparency.TickFrequency = 5
        Me.tbarNoteBackgroundTransparency.Value = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pbxBorderLineStyle)
        Me.GroupBox1.Controls.Add(Me.nudNoteBorderLineWidth)
        Me.GroupBox1.Controls.Add(Me.cboNoteBorderStyle)
        Me.GroupBox1.Controls.Add(Me.chkNoteDisplayBorder)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 154)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(171, 79)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Border"
        '
        'pbxBorderLineStyle
        '
        Me.pbxBorderLineStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxBorderLineStyle.Location = New System.Drawing.Point(68, 41)
        Me.pbxBorderLineStyle.Name = "pbxBorderLineStyle"
        Me.pbxBorderLineStyle.Size = New System.Drawing.Size(95, 32)
        Me.pbxBorderLineStyle.TabIndex = 25
        Me.pbxBorderLineStyle.TabStop = False
        '
        'nudNoteBorderLineWidth
        '
        Me.nudNoteBorderLineWidth.DecimalPlaces = 2
        Me.nudNoteBorderLineWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudNoteBorderLineWidth.Location = New System.Drawing.Point(4, 53)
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
        Me.cboNoteBorderStyle.Location = New System.Drawing.Point(68, 16)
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
        Me.txtNoteHiddenColor.Location = New System.Drawing.Point(138, 70)
        Me.txtNoteHiddenColor.Name = "txtNoteHiddenColor"
        Me.txtNoteHiddenColor.Size = New System.Drawing.Size(36, 20)
        Me.txtNoteHiddenColor.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(135, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Hidden:"
        '
        'txtNoteBorderColor
        '
        Me.txtNoteBorderColor.BackColor = System.Drawing.Color.Black
        Me.txtNoteBorderColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoteBorderColor.Location = New System.Drawing.Point(95, 70)
        Me.txtNoteBorderColor.Name = "txtNoteBorderColor"
        Me.txtNoteBorderColor.Size = New System.Drawing.Size(36, 20)
        Me.txtNoteBorderColor.TabIndex = 13
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label180.Location = New System.Drawing.Point(91, 56)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(41, 13)
        Me.Label180.TabIndex = 12
        Me.Label180.Text = "Border:"
        '
        'txtNoteFont
        '
        Me.txtNoteFont.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoteFont.Location = New System.Drawing.Point(6, 15)
        Me.txtNoteFont.Multiline = True
        Me.txtNoteFont.Name = "txtNoteFont"
        Me.txtNoteFont.Size = New System.Drawing.Size(171, 39)
        Me.txtNoteFont.TabIndex = 0
        '
        'txtNoteBackColor
        '
        Me.txtNoteBackColor.BackColor = System.Drawing.Color.Black
        Me.txtNoteBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoteBackColor.Location = New System.Drawing.Point(52, 70)
        Me.txtNoteBackColor.Name = "txtNoteBackColor"
        Me.txtNoteBackColor.Size = New System.Drawing.Size(36, 20)
        Me.txtNoteBackColor.TabIndex = 11
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label181.Location = New System.Drawing.Point(49, 56)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(35, 13)
        Me.Label181.TabIndex = 10
        Me.Label181.Text = "Back:"
        '
        'txtNoteForeColor
        '
        Me.txtNoteForeColor.BackColor = System.Drawing.Color.Black
        Me.txtNoteForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoteForeColor.Location = New System.Drawing.Point(9, 70)
        Me.txtNoteForeColor.Name = "txtNoteForeColor"
        Me.txtNoteForeColor.Size = New System.Drawing.Size(36, 20)
        Me.txtNoteForeColor.TabIndex = 9
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label182.Location = New System.Drawing.Point(6, 56)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(31, 13)
        Me.Label182.TabIndex = 6
        Me.Label182.Text = "Fore:"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(66, 314)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(52, 27)
        Me.btnApply.TabIndex = 22
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(1, 314)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(52, 27)
        Me.btnCancel.TabIndex = 21
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(131, 314)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(52, 27)
        Me.btnOK.TabIndex = 20
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'frmPropertitesRichText
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(185, 344)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbxTaskNote)
        Me.Name = "frmPropertitesRichText"
        Me.Text = "Rich Text Note Properties"
        Me.gbxTaskNote.ResumeLayout(False)
        Me.gbxTaskNote.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.tbarNoteBackgroundTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pbxBorderLineStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNoteBorderLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxTaskNote As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNoteMinWidth As System.Windows.Forms.TextBox
    Friend WithEvents rbnNoteFixed As System.Windows.Forms.RadioButton
    Friend WithEvents rbnNoteAutoScale As System.Windows.Forms.RadioButton
    Friend WithEvents chkNoteAllCaps As System.Windows.Forms.CheckBox
    Friend WithEvents rbnNoteAutoSize As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents tbarNoteBackgroundTransparency As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pbxBorderLineStyle As System.Windows.Forms.PictureBox
    Friend WithEvents nudNoteBorderLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboNoteBorderStyle As System.Windows.Forms.ComboBox
    Friend WithEvents chkNoteDisplayBorder As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNoteHiddenColor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNoteBorderColor As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents txtNoteFont As System.Windows.Forms.TextBox
    Friend WithEvents txtNoteBackColor As System.Windows.Forms.TextBox
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents txtNoteForeColor As System.Windows.Forms.TextBox
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
End Class
