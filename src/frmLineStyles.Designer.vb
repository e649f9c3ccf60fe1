<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLineStyles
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboLineStyle = New System.Windows.Forms.ComboBox()
        Me.txtStyleID = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lbxPrintDayLineStyle = New System.Windows.Forms.ListBox()
        Me.nudPrintDayLineWidth = New System.Windows.Forms.NumericUpDown()
        Me.pbxPrintDayLineStyle = New System.Windows.Forms.PictureBox()
        Me.txtPrintDayLineColor = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.nudPrintDayLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxPrintDayLineStyle, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(106, 260)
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboLineStyle)
        Me.GroupBox1.Controls.Add(Me.txtStyleID)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(245, 47)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Line Style"
        '
        'cboLineStyle
        '
        Me.cboLineStyle.FormattingEnabled = True
        Me.cboLineStyle.Location = New System.Drawing.Point(37, 17)
        Me.cboLineStyle.Name = "cboLineStyle"
        Me.cboLineStyle.Size = New System.Drawing.Size(200, 21)
        Me.cboLineStyle.TabIndex = 51
        '
        'txtStyleID
        '
        Me.txtStyleID.Enabled = False
        Me.txtStyleID.Location = New System.Drawing.Point(8, 17)
        Me.txtStyleID.Name = "txtStyleID"
        Me.txtStyleID.Size = New System.Drawing.Size(24, 20)
        Me.txtStyleID.TabIndex = 49
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lbxPrintDayLineStyle)
        Me.GroupBox6.Controls.Add(Me.nudPrintDayLineWidth)
        Me.GroupBox6.Controls.Add(Me.pbxPrintDayLineStyle)
        Me.GroupBox6.Controls.Add(Me.txtPrintDayLineColor)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 57)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(245, 105)
        Me.GroupBox6.TabIndex = 16
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Line Settings"
        '
        'lbxPrintDayLineStyle
        '
        Me.lbxPrintDayLineStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxPrintDayLineStyle.FormattingEnabled = True
        Me.lbxPrintDayLineStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot", ""})
        Me.lbxPrintDayLineStyle.Location = New System.Drawing.Point(135, 8)
        Me.lbxPrintDayLineStyle.Name = "lbxPrintDayLineStyle"
        Me.lbxPrintDayLineStyle.Size = New System.Drawing.Size(83, 17)
        Me.lbxPrintDayLineStyle.TabIndex = 16
        '
        'nudPrintDayLineWidth
        '
        Me.nudPrintDayLineWidth.Location = New System.Drawing.Point(51, 27)
        Me.nudPrintDayLineWidth.Name = "nudPrintDayLineWidth"
        Me.nudPrintDayLineWidth.Size = New System.Drawing.Size(43, 20)
        Me.nudPrintDayLineWidth.TabIndex = 13
        '
        'pbxPrintDayLineStyle
        '
        Me.pbxPrintDayLineStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxPrintDayLineStyle.Location = New System.Drawing.Point(103, 27)
        Me.pbxPrintDayLineStyle.Name = "pbxPrintDayLineStyle"
        Me.pbxPrintDayLineStyle.Size = New System.Drawing.Size(115, 20)
        Me.pbxPrintDayLineStyle.TabIndex = 11
        Me.pbxPrintDayLineStyle.TabStop = False
        '
        'txtPrintDayLineColor
        '
        Me.txtPrintDayLineColor.BackColor = System.Drawing.Color.Black
        Me.txtPrintDayLineColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrintDayLineColor.Location = New System.Drawing.Point(8, 27)
        Me.txtPrintDayLineColor.Name = "txtPrintDayLineColor"
        Me.txtPrintDayLineColor.Size = New System.Drawing.Size(36, 20)
        Me.txtPrintDayLineColor.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(96, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Style:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(48, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Width:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(5, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 13)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Color:"
        '
        'frmLineStyles
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(264, 301)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLineStyles"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmLineStyles"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.nudPrintDayLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxPrintDayLineStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboLineStyle As System.Windows.Forms.ComboBox
    Friend WithEvents txtStyleID As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lbxPrintDayLineStyle As System.Windows.Forms.ListBox
    Friend WithEvents nudPrintDayLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents pbxPrintDayLineStyle As System.Windows.Forms.PictureBox
    Friend WithEvents txtPrintDayLineColor As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
