<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertiesLink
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPropertiesLink))
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
    Me.btnApply = New System.Windows.Forms.Button
    Me.btnOK = New System.Windows.Forms.Button
    Me.btnCancel = New System.Windows.Forms.Button
    Me.GroupBox19 = New System.Windows.Forms.GroupBox
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.nudLinkLineChamferInches = New System.Windows.Forms.NumericUpDown
    Me.chkLinkLineChamferEnable = New System.Windows.Forms.CheckBox
    Me.cboLinkLineStyle = New System.Windows.Forms.ComboBox
    Me.nudLinkLineUpOverOffsetInches = New System.Windows.Forms.NumericUpDown
    Me.GroupBox21 = New System.Windows.Forms.GroupBox
    Me.nudLinkLineHandleSizeInches = New System.Windows.Forms.NumericUpDown
    Me.nudLinkLineArrowSizeInches = New System.Windows.Forms.NumericUpDown
    Me.Label246 = New System.Windows.Forms.Label
    Me.Label247 = New System.Windows.Forms.Label
    Me.GroupBox20 = New System.Windows.Forms.GroupBox
    Me.nudLinkOffsetFromTaskTopInches = New System.Windows.Forms.NumericUpDown
    Me.nudLinkOffsetFromTaskBottomInches = New System.Windows.Forms.NumericUpDown
    Me.Label243 = New System.Windows.Forms.Label
    Me.Label70 = New System.Windows.Forms.Label
    Me.nudLinkLineWidth = New System.Windows.Forms.NumericUpDown
    Me.pbxLinkLineStyle = New System.Windows.Forms.PictureBox
    Me.Label240 = New System.Windows.Forms.Label
    Me.txtLinkLineColor = New System.Windows.Forms.TextBox
    Me.Label241 = New System.Windows.Forms.Label
    Me.Label242 = New System.Windows.Forms.Label
    Me.Label249 = New System.Windows.Forms.Label
    Me.txtSelectedLinkLineColor = New System.Windows.Forms.TextBox
    Me.Label67 = New System.Windows.Forms.Label
    Me.TableLayoutPanel1.SuspendLayout()
    Me.GroupBox19.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    CType(Me.nudLinkLineChamferInches, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.nudLinkLineUpOverOffsetInches, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox21.SuspendLayout()
    CType(Me.nudLinkLineHandleSizeInches, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.nudLinkLineArrowSizeInches, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox20.SuspendLayout()
    CType(Me.nudLinkOffsetFromTaskTopInches, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.nudLinkOffsetFromTaskBottomInches, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.nudLinkLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.pbxLinkLineStyle, System.ComponentModel.ISupportInitialize).BeginInit()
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
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(246, 179)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'btnApply
    '
    Me.btnApply.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.btnApply.Location = New System.Drawing.Point(3, 3)
    Me.btnApply.Name = "btnApply"
    Me.btnApply.Size = New System.Drawing.Size(67, 23)
    Me.btnApply.TabIndex = 1
    Me.btnApply.Text = "Apply"
    '
    'btnOK
    '
    Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.btnOK.Location = New System.Drawing.Point(76, 3)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(67, 23)
    Me.btnOK.TabIndex = 0
    Me.btnOK.Text = "OK"
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCancel.Location = New System.Drawing.Point(140, 182)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(67, 23)
    Me.btnCancel.TabIndex = 1
    Me.btnCancel.Text = "Cancel"
    '
    'GroupBox19
    '
    Me.GroupBox19.BackColor = System.Drawing.Color.WhiteSmoke
    Me.GroupBox19.Controls.Add(Me.txtSelectedLinkLineColor)
    Me.GroupBox19.Controls.Add(Me.Label67)
    Me.GroupBox19.Controls.Add(Me.GroupBox1)
    Me.GroupBox19.Controls.Add(Me.cboLinkLineStyle)
    Me.GroupBox19.Controls.Add(Me.nudLinkLineUpOverOffsetInches)
    Me.GroupBox19.Controls.Add(Me.GroupBox21)
    Me.GroupBox19.Controls.Add(Me.GroupBox20)
    Me.GroupBox19.Controls.Add(Me.nudLinkLineWidth)
    Me.GroupBox19.Controls.Add(Me.pbxLinkLineStyle)
    Me.GroupBox19.Controls.Add(Me.txtLinkLineColor)
    Me.GroupBox19.Controls.Add(Me.Label242)
    Me.GroupBox19.Controls.Add(Me.Label249)
    Me.GroupBox19.Controls.Add(Me.Label240)
    Me.GroupBox19.Controls.Add(Me.Label241)
    Me.GroupBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox19.Location = New System.Drawing.Point(1, 0)
    Me.GroupBox19.Name = "GroupBox19"
    Me.GroupBox19.Size = New System.Drawing.Size(390, 173)
    Me.GroupBox19.TabIndex = 19
    Me.GroupBox19.TabStop = False
    Me.GroupBox19.Text = "Display Properties (inch units)"
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Controls.Add(Me.nudLinkLineChamferInches)
    Me.GroupBox1.Controls.Add(Me.chkLinkLineChamferEnable)
    Me.GroupBox1.Location = New System.Drawing.Point(174, 67)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(68, 93)
    Me.GroupBox1.TabIndex = 23
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Chamfer"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(2, 51)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(30, 13)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "Size:"
    '
    'nudLinkLineChamferInches
    '
    Me.nudLinkLineChamferInches.DecimalPlaces = 2
    Me.nudLinkLineChamferInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
    Me.nudLinkLineChamferInches.Location = New System.Drawing.Point(5, 64)
    Me.nudLinkLineChamferInches.Maximum = New Decimal(New Integer() {25, 0, 0, 131072})
    Me.nudLinkLineChamferInches.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
    Me.nudLinkLineChamferInches.Name = "nudLinkLineChamferInches"
    Me.nudLinkLineChamferInches.Size = New System.Drawing.Size(48, 20)
    Me.nudLinkLineChamferInches.TabIndex = 1
    Me.nudLinkLineChamferInches.Value = New Decimal(New Integer() {5, 0, 0, 131072})
    '
    'chkLinkLineChamferEnable
    '
    Me.chkLinkLineChamferEnable.AutoSize = True
    Me.chkLinkLineChamferEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkLinkLineChamferEnable.Location = New System.Drawing.Point(5, 30)
    Me.chkLinkLineChamferEnable.Name = "chkLinkLineChamferEnable"
    Me.chkLinkLineChamferEnable.Size = New System.Drawing.Size(59, 17)
    Me.chkLinkLineChamferEnable.TabIndex = 0
    Me.chkLinkLineChamferEnable.Text = "Enable"
    Me.chkLinkLineChamferEnable.UseVisualStyleBackColor = True
    '
    'cboLinkLineStyle
    '
    Me.cboLinkLineStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboLinkLineStyle.FormattingEnabled = True
    Me.cboLinkLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
    Me.cboLinkLineStyle.Location = New System.Drawing.Point(121, 35)
    Me.cboLinkLineStyle.Name = "cboLinkLineStyle"
    Me.cboLinkLineStyle.Size = New System.Drawing.Size(121, 21)
    Me.cboLinkLineStyle.TabIndex = 22
    '
    'nudLinkLineUpOverOffsetInches
    '
    Me.nudLinkLineUpOverOffsetInches.DecimalPlaces = 2
    Me.nudLinkLineUpOverOffsetInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
    Me.nudLinkLineUpOverOffsetInches.Location = New System.Drawing.Point(330, 37)
    Me.nudLinkLineUpOverOffsetInches.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
    Me.nudLinkLineUpOverOffsetInches.Name = "nudLinkLineUpOverOffsetInches"
    Me.nudLinkLineUpOverOffsetInches.Size = New System.Drawing.Size(51, 20)
    Me.nudLinkLineUpOverOffsetInches.TabIndex = 20
    Me.nudLinkLineUpOverOffsetInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
    '
    'GroupBox21
    '
    Me.GroupBox21.Controls.Add(Me.nudLinkLineHandleSizeInches)
    Me.GroupBox21.Controls.Add(Me.nudLinkLineArrowSizeInches)
    Me.GroupBox21.Controls.Add(Me.Label246)
    Me.GroupBox21.Controls.Add(Me.Label247)
    Me.GroupBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox21.Location = New System.Drawing.Point(6, 67)
    Me.GroupBox21.Name = "GroupBox21"
    Me.GroupBox21.Size = New System.Drawing.Size(79, 93)
    Me.GroupBox21.TabIndex = 18
    Me.GroupBox21.TabStop = False
    Me.GroupBox21.Text = "End Sizes"
    '
    'nudLinkLineHandleSizeInches
    '
    Me.nudLinkLineHandleSizeInches.DecimalPlaces = 2
    Me.nudLinkLineHandleSizeInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
    Me.nudLinkLineHandleSizeInches.Location = New System.Drawing.Point(7, 29)
    Me.nudLinkLineHandleSizeInches.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
    Me.nudLinkLineHandleSizeInches.Name = "nudLinkLineHandleSizeInches"
    Me.nudLinkLineHandleSizeInches.Size = New System.Drawing.Size(51, 20)
    Me.nudLinkLineHandleSizeInches.TabIndex = 20
    Me.nudLinkLineHandleSizeInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
    '
    'nudLinkLineArrowSizeInches
    '
    Me.nudLinkLineArrowSizeInches.DecimalPlaces = 2
    Me.nudLinkLineArrowSizeInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
    Me.nudLinkLineArrowSizeInches.Location = New System.Drawing.Point(7, 64)
    Me.nudLinkLineArrowSizeInches.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
    Me.nudLinkLineArrowSizeInches.Name = "nudLinkLineArrowSizeInches"
    Me.nudLinkLineArrowSizeInches.Size = New System.Drawing.Size(50, 20)
    Me.nudLinkLineArrowSizeInches.TabIndex = 17
    Me.nudLinkLineArrowSizeInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
    '
    'Label246
    '
    Me.Label246.AutoSize = True
    Me.Label246.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label246.Location = New System.Drawing.Point(6, 51)
    Me.Label246.Name = "Label246"
    Me.Label246.Size = New System.Drawing.Size(37, 13)
    Me.Label246.TabIndex = 18
    Me.Label246.Text = "Arrow:"
    '
    'Label247
    '
    Me.Label247.AutoSize = True
    Me.Label247.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label247.Location = New System.Drawing.Point(4, 16)
    Me.Label247.Name = "Label247"
    Me.Label247.Size = New System.Drawing.Size(44, 13)
    Me.Label247.TabIndex = 16
    Me.Label247.Text = "Square:"
    '
    'GroupBox20
    '
    Me.GroupBox20.Controls.Add(Me.nudLinkOffsetFromTaskTopInches)
    Me.GroupBox20.Controls.Add(Me.nudLinkOffsetFromTaskBottomInches)
    Me.GroupBox20.Controls.Add(Me.Label243)
    Me.GroupBox20.Controls.Add(Me.Label70)
    Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox20.Location = New System.Drawing.Point(91, 67)
    Me.GroupBox20.Name = "GroupBox20"
    Me.GroupBox20.Size = New System.Drawing.Size(77, 93)
    Me.GroupBox20.TabIndex = 17
    Me.GroupBox20.TabStop = False
    Me.GroupBox20.Text = "End Gaps"
    '
    'nudLinkOffsetFromTaskTopInches
    '
    Me.nudLinkOffsetFromTaskTopInches.DecimalPlaces = 2
    Me.nudLinkOffsetFromTaskTopInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
    Me.nudLinkOffsetFromTaskTopInches.Location = New System.Drawing.Point(5, 29)
    Me.nudLinkOffsetFromTaskTopInches.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
    Me.nudLinkOffsetFromTaskTopInches.Name = "nudLinkOffsetFromTaskTopInches"
    Me.nudLinkOffsetFromTaskTopInches.Size = New System.Drawing.Size(51, 20)
    Me.nudLinkOffsetFromTaskTopInches.TabIndex = 20
    Me.nudLinkOffsetFromTaskTopInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
    '
    'nudLinkOffsetFromTaskBottomInches
    '
    Me.nudLinkOffsetFromTaskBottomInches.DecimalPlaces = 2
    Me.nudLinkOffsetFromTaskBottomInches.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
    Me.nudLinkOffsetFromTaskBottomInches.Location = New System.Drawing.Point(5, 64)
    Me.nudLinkOffsetFromTaskBottomInches.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
    Me.nudLinkOffsetFromTaskBottomInches.Name = "nudLinkOffsetFromTaskBottomInches"
    Me.nudLinkOffsetFromTaskBottomInches.Size = New System.Drawing.Size(50, 20)
    Me.nudLinkOffsetFromTaskBottomInches.TabIndex = 17
    Me.nudLinkOffsetFromTaskBottomInches.Value = New Decimal(New Integer() {1, 0, 0, 131072})
    '
    'Label243
    '
    Me.Label243.AutoSize = True
    Me.Label243.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label243.Location = New System.Drawing.Point(4, 51)
    Me.Label243.Name = "Label243"
    Me.Label243.Size = New System.Drawing.Size(43, 13)
    Me.Label243.TabIndex = 18
    Me.Label243.Text = "Bottom:"
    '
    'Label70
    '
    Me.Label70.AutoSize = True
    Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label70.Location = New System.Drawing.Point(4, 16)
    Me.Label70.Name = "Label70"
    Me.Label70.Size = New System.Drawing.Size(29, 13)
    Me.Label70.TabIndex = 16
    Me.Label70.Text = "Top:"
    '
    'nudLinkLineWidth
    '
    Me.nudLinkLineWidth.DecimalPlaces = 2
    Me.nudLinkLineWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
    Me.nudLinkLineWidth.Location = New System.Drawing.Point(330, 12)
    Me.nudLinkLineWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
    Me.nudLinkLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
    Me.nudLinkLineWidth.Name = "nudLinkLineWidth"
    Me.nudLinkLineWidth.Size = New System.Drawing.Size(50, 20)
    Me.nudLinkLineWidth.TabIndex = 13
    Me.nudLinkLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 131072})
    '
    'pbxLinkLineStyle
    '
    Me.pbxLinkLineStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.pbxLinkLineStyle.Location = New System.Drawing.Point(248, 61)
    Me.pbxLinkLineStyle.Name = "pbxLinkLineStyle"
    Me.pbxLinkLineStyle.Size = New System.Drawing.Size(133, 107)
    Me.pbxLinkLineStyle.TabIndex = 11
    Me.pbxLinkLineStyle.TabStop = False
    '
    'Label240
    '
    Me.Label240.AutoSize = True
    Me.Label240.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label240.Location = New System.Drawing.Point(118, 20)
    Me.Label240.Name = "Label240"
    Me.Label240.Size = New System.Drawing.Size(33, 13)
    Me.Label240.TabIndex = 12
    Me.Label240.Text = "Style:"
    '
    'txtLinkLineColor
    '
    Me.txtLinkLineColor.BackColor = System.Drawing.Color.Red
    Me.txtLinkLineColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtLinkLineColor.Location = New System.Drawing.Point(6, 36)
    Me.txtLinkLineColor.Name = "txtLinkLineColor"
    Me.txtLinkLineColor.Size = New System.Drawing.Size(36, 20)
    Me.txtLinkLineColor.TabIndex = 3
    '
    'Label241
    '
    Me.Label241.AutoSize = True
    Me.Label241.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label241.Location = New System.Drawing.Point(263, 14)
    Me.Label241.Name = "Label241"
    Me.Label241.Size = New System.Drawing.Size(61, 13)
    Me.Label241.TabIndex = 14
    Me.Label241.Text = "Line Width:"
    '
    'Label242
    '
    Me.Label242.AutoSize = True
    Me.Label242.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label242.Location = New System.Drawing.Point(5, 21)
    Me.Label242.Name = "Label242"
    Me.Label242.Size = New System.Drawing.Size(34, 13)
    Me.Label242.TabIndex = 5
    Me.Label242.Text = "Color:"
    '
    'Label249
    '
    Me.Label249.AutoSize = True
    Me.Label249.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label249.Location = New System.Drawing.Point(247, 41)
    Me.Label249.Name = "Label249"
    Me.Label249.Size = New System.Drawing.Size(81, 13)
    Me.Label249.TabIndex = 21
    Me.Label249.Text = "Up Over Offset:"
    '
    'txtSelectedLinkLineColor
    '
    Me.txtSelectedLinkLineColor.BackColor = System.Drawing.Color.Yellow
    Me.txtSelectedLinkLineColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtSelectedLinkLineColor.Location = New System.Drawing.Point(61, 36)
    Me.txtSelectedLinkLineColor.Name = "txtSelectedLinkLineColor"
    Me.txtSelectedLinkLineColor.Size = New System.Drawing.Size(36, 20)
    Me.txtSelectedLinkLineColor.TabIndex = 24
    '
    'Label67
    '
    Me.Label67.AutoSize = True
    Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label67.Location = New System.Drawing.Point(58, 21)
    Me.Label67.Name = "Label67"
    Me.Label67.Size = New System.Drawing.Size(49, 13)
    Me.Label67.TabIndex = 25
    Me.Label67.Text = "Selected"
    '
    'frmPropertiesLink
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(395, 210)
    Me.Controls.Add(Me.GroupBox19)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmPropertiesLink"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Default Link Properties"
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.GroupBox19.ResumeLayout(False)
    Me.GroupBox19.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.nudLinkLineChamferInches, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.nudLinkLineUpOverOffsetInches, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox21.ResumeLayout(False)
    Me.GroupBox21.PerformLayout()
    CType(Me.nudLinkLineHandleSizeInches, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.nudLinkLineArrowSizeInches, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox20.ResumeLayout(False)
    Me.GroupBox20.PerformLayout()
    CType(Me.nudLinkOffsetFromTaskTopInches, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.nudLinkOffsetFromTaskBottomInches, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.nudLinkLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.pbxLinkLineStyle, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents nudLinkLineUpOverOffsetInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents nudLinkLineHandleSizeInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLinkLineArrowSizeInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label246 As System.Windows.Forms.Label
    Friend WithEvents Label247 As System.Windows.Forms.Label
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents nudLinkOffsetFromTaskTopInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLinkOffsetFromTaskBottomInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label243 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents nudLinkLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents pbxLinkLineStyle As System.Windows.Forms.PictureBox
    Friend WithEvents Label240 As System.Windows.Forms.Label
    Friend WithEvents txtLinkLineColor As System.Windows.Forms.TextBox
    Friend WithEvents Label241 As System.Windows.Forms.Label
    Friend WithEvents Label242 As System.Windows.Forms.Label
    Friend WithEvents Label249 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboLinkLineStyle As System.Windows.Forms.ComboBox
    Friend WithEvents nudLinkLineChamferInches As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkLinkLineChamferEnable As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSelectedLinkLineColor As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
End Class
