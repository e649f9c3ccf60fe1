<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertiesNote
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
        Me.lblNoteText = New System.Windows.Forms.Label()
        Me.txtNoteText = New System.Windows.Forms.TextBox()
        Me.gbxNoteDisplay = New System.Windows.Forms.GroupBox()
        Me.pbxNoteDisplay = New System.Windows.Forms.PictureBox()
        Me.lblForeColor = New System.Windows.Forms.Label()
        Me.txtNoteForeColor = New System.Windows.Forms.TextBox()
        Me.lblBackColor = New System.Windows.Forms.Label()
        Me.txtNoteBackColor = New System.Windows.Forms.TextBox()
        Me.lblHiddenColor = New System.Windows.Forms.Label()
        Me.txtNoteHiddenColor = New System.Windows.Forms.TextBox()
        Me.lblTransparency = New System.Windows.Forms.Label()
        Me.tbarNoteBackgroundTransparency = New System.Windows.Forms.TrackBar()
        Me.chkNoteAllCaps = New System.Windows.Forms.CheckBox()
        Me.chkNoteDisplayBorder = New System.Windows.Forms.CheckBox()
        Me.lblBorderColor = New System.Windows.Forms.Label()
        Me.txtNoteBorderColor = New System.Windows.Forms.TextBox()
        Me.lblBorderWidth = New System.Windows.Forms.Label()
        Me.nudNoteBorderLineWidth = New System.Windows.Forms.NumericUpDown()
        Me.cboNoteBorderStyle = New System.Windows.Forms.ComboBox()
        Me.rbnNoteAutoSize = New System.Windows.Forms.RadioButton()
        Me.rbnNoteAutoScale = New System.Windows.Forms.RadioButton()
        Me.rbnNoteFixed = New System.Windows.Forms.RadioButton()
        Me.chkApplyToProjectDefault = New System.Windows.Forms.CheckBox()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.lblGUID = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbxNoteDisplay.SuspendLayout()
        CType(Me.pbxNoteDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarNoteBackgroundTransparency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNoteBorderLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNoteText
        '
        Me.lblNoteText.AutoSize = True
        Me.lblNoteText.Location = New System.Drawing.Point(8, 8)
        Me.lblNoteText.Name = "lblNoteText"
        Me.lblNoteText.Text = "Note Text:"
        '
        'txtNoteText
        '
        Me.txtNoteText.AcceptsReturn = True
        Me.txtNoteText.Location = New System.Drawing.Point(8, 26)
        Me.txtNoteText.Multiline = True
        Me.txtNoteText.Name = "txtNoteText"
        Me.txtNoteText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNoteText.Size = New System.Drawing.Size(366, 60)
        Me.txtNoteText.TabIndex = 0
        '
        'gbxNoteDisplay
        '
        Me.gbxNoteDisplay.Controls.Add(Me.pbxNoteDisplay)
        Me.gbxNoteDisplay.Controls.Add(Me.lblForeColor)
        Me.gbxNoteDisplay.Controls.Add(Me.txtNoteForeColor)
        Me.gbxNoteDisplay.Controls.Add(Me.lblBackColor)
        Me.gbxNoteDisplay.Controls.Add(Me.txtNoteBackColor)
        Me.gbxNoteDisplay.Controls.Add(Me.lblHiddenColor)
        Me.gbxNoteDisplay.Controls.Add(Me.txtNoteHiddenColor)
        Me.gbxNoteDisplay.Controls.Add(Me.lblTransparency)
        Me.gbxNoteDisplay.Controls.Add(Me.tbarNoteBackgroundTransparency)
        Me.gbxNoteDisplay.Controls.Add(Me.chkNoteAllCaps)
        Me.gbxNoteDisplay.Controls.Add(Me.chkNoteDisplayBorder)
        Me.gbxNoteDisplay.Controls.Add(Me.lblBorderColor)
        Me.gbxNoteDisplay.Controls.Add(Me.txtNoteBorderColor)
        Me.gbxNoteDisplay.Controls.Add(Me.lblBorderWidth)
        Me.gbxNoteDisplay.Controls.Add(Me.nudNoteBorderLineWidth)
        Me.gbxNoteDisplay.Controls.Add(Me.cboNoteBorderStyle)
        Me.gbxNoteDisplay.Controls.Add(Me.rbnNoteAutoSize)
        Me.gbxNoteDisplay.Controls.Add(Me.rbnNoteAutoScale)
        Me.gbxNoteDisplay.Controls.Add(Me.rbnNoteFixed)
        Me.gbxNoteDisplay.Location = New System.Drawing.Point(8, 92)
        Me.gbxNoteDisplay.Name = "gbxNoteDisplay"
        Me.gbxNoteDisplay.Size = New System.Drawing.Size(366, 238)
        Me.gbxNoteDisplay.TabIndex = 1
        Me.gbxNoteDisplay.TabStop = False
        Me.gbxNoteDisplay.Text = "Note Display:"
        '
        'pbxNoteDisplay
        '
        Me.pbxNoteDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxNoteDisplay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbxNoteDisplay.Location = New System.Drawing.Point(8, 18)
        Me.pbxNoteDisplay.Name = "pbxNoteDisplay"
        Me.pbxNoteDisplay.Size = New System.Drawing.Size(350, 55)
        Me.pbxNoteDisplay.TabStop = False
        '
        'lblForeColor
        '
        Me.lblForeColor.AutoSize = True
        Me.lblForeColor.Location = New System.Drawing.Point(8, 84)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Text = "Text:"
        '
        'txtNoteForeColor
        '
        Me.txtNoteForeColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtNoteForeColor.Location = New System.Drawing.Point(48, 81)
        Me.txtNoteForeColor.Name = "txtNoteForeColor"
        Me.txtNoteForeColor.ReadOnly = True
        Me.txtNoteForeColor.Size = New System.Drawing.Size(30, 20)
        Me.txtNoteForeColor.TabStop = False
        '
        'lblBackColor
        '
        Me.lblBackColor.AutoSize = True
        Me.lblBackColor.Location = New System.Drawing.Point(90, 84)
        Me.lblBackColor.Name = "lblBackColor"
        Me.lblBackColor.Text = "Back:"
        '
        'txtNoteBackColor
        '
        Me.txtNoteBackColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtNoteBackColor.Location = New System.Drawing.Point(130, 81)
        Me.txtNoteBackColor.Name = "txtNoteBackColor"
        Me.txtNoteBackColor.ReadOnly = True
        Me.txtNoteBackColor.Size = New System.Drawing.Size(30, 20)
        Me.txtNoteBackColor.TabStop = False
        '
        'lblHiddenColor
        '
        Me.lblHiddenColor.AutoSize = True
        Me.lblHiddenColor.Location = New System.Drawing.Point(172, 84)
        Me.lblHiddenColor.Name = "lblHiddenColor"
        Me.lblHiddenColor.Text = "Hidden:"
        '
        'txtNoteHiddenColor
        '
        Me.txtNoteHiddenColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtNoteHiddenColor.Location = New System.Drawing.Point(222, 81)
        Me.txtNoteHiddenColor.Name = "txtNoteHiddenColor"
        Me.txtNoteHiddenColor.ReadOnly = True
        Me.txtNoteHiddenColor.Size = New System.Drawing.Size(30, 20)
        Me.txtNoteHiddenColor.TabStop = False
        '
        'lblTransparency
        '
        Me.lblTransparency.AutoSize = True
        Me.lblTransparency.Location = New System.Drawing.Point(8, 114)
        Me.lblTransparency.Name = "lblTransparency"
        Me.lblTransparency.Text = "Back Transparency:"
        '
        'tbarNoteBackgroundTransparency
        '
        Me.tbarNoteBackgroundTransparency.AutoSize = False
        Me.tbarNoteBackgroundTransparency.Location = New System.Drawing.Point(120, 108)
        Me.tbarNoteBackgroundTransparency.Maximum = 255
        Me.tbarNoteBackgroundTransparency.Name = "tbarNoteBackgroundTransparency"
        Me.tbarNoteBackgroundTransparency.Size = New System.Drawing.Size(236, 28)
        Me.tbarNoteBackgroundTransparency.TickFrequency = 16
        Me.tbarNoteBackgroundTransparency.TabIndex = 2
        '
        'chkNoteAllCaps
        '
        Me.chkNoteAllCaps.AutoSize = True
        Me.chkNoteAllCaps.Location = New System.Drawing.Point(264, 83)
        Me.chkNoteAllCaps.Name = "chkNoteAllCaps"
        Me.chkNoteAllCaps.TabIndex = 1
        Me.chkNoteAllCaps.Text = "All Caps"
        '
        'chkNoteDisplayBorder
        '
        Me.chkNoteDisplayBorder.AutoSize = True
        Me.chkNoteDisplayBorder.Location = New System.Drawing.Point(8, 144)
        Me.chkNoteDisplayBorder.Name = "chkNoteDisplayBorder"
        Me.chkNoteDisplayBorder.TabIndex = 3
        Me.chkNoteDisplayBorder.Text = "Border"
        '
        'lblBorderColor
        '
        Me.lblBorderColor.AutoSize = True
        Me.lblBorderColor.Location = New System.Drawing.Point(72, 146)
        Me.lblBorderColor.Name = "lblBorderColor"
        Me.lblBorderColor.Text = "Color:"
        '
        'txtNoteBorderColor
        '
        Me.txtNoteBorderColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtNoteBorderColor.Location = New System.Drawing.Point(110, 143)
        Me.txtNoteBorderColor.Name = "txtNoteBorderColor"
        Me.txtNoteBorderColor.ReadOnly = True
        Me.txtNoteBorderColor.Size = New System.Drawing.Size(30, 20)
        Me.txtNoteBorderColor.TabStop = False
        '
        'lblBorderWidth
        '
        Me.lblBorderWidth.AutoSize = True
        Me.lblBorderWidth.Location = New System.Drawing.Point(150, 146)
        Me.lblBorderWidth.Name = "lblBorderWidth"
        Me.lblBorderWidth.Text = "Width (in):"
        '
        'nudNoteBorderLineWidth
        '
        Me.nudNoteBorderLineWidth.DecimalPlaces = 2
        Me.nudNoteBorderLineWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudNoteBorderLineWidth.Location = New System.Drawing.Point(214, 143)
        Me.nudNoteBorderLineWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudNoteBorderLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudNoteBorderLineWidth.Name = "nudNoteBorderLineWidth"
        Me.nudNoteBorderLineWidth.Size = New System.Drawing.Size(52, 20)
        Me.nudNoteBorderLineWidth.TabIndex = 4
        Me.nudNoteBorderLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'cboNoteBorderStyle
        '
        Me.cboNoteBorderStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNoteBorderStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboNoteBorderStyle.Location = New System.Drawing.Point(274, 142)
        Me.cboNoteBorderStyle.Name = "cboNoteBorderStyle"
        Me.cboNoteBorderStyle.Size = New System.Drawing.Size(84, 21)
        Me.cboNoteBorderStyle.TabIndex = 5
        '
        'rbnNoteAutoSize
        '
        Me.rbnNoteAutoSize.AutoSize = True
        Me.rbnNoteAutoSize.Location = New System.Drawing.Point(8, 180)
        Me.rbnNoteAutoSize.Name = "rbnNoteAutoSize"
        Me.rbnNoteAutoSize.TabIndex = 6
        Me.rbnNoteAutoSize.Text = "Auto Size"
        '
        'rbnNoteAutoScale
        '
        Me.rbnNoteAutoScale.AutoSize = True
        Me.rbnNoteAutoScale.Location = New System.Drawing.Point(110, 180)
        Me.rbnNoteAutoScale.Name = "rbnNoteAutoScale"
        Me.rbnNoteAutoScale.TabIndex = 7
        Me.rbnNoteAutoScale.Text = "Auto Scale"
        '
        'rbnNoteFixed
        '
        Me.rbnNoteFixed.AutoSize = True
        Me.rbnNoteFixed.Location = New System.Drawing.Point(220, 180)
        Me.rbnNoteFixed.Name = "rbnNoteFixed"
        Me.rbnNoteFixed.TabIndex = 8
        Me.rbnNoteFixed.Text = "Fixed"
        '
        'chkApplyToProjectDefault
        '
        Me.chkApplyToProjectDefault.AutoSize = True
        Me.chkApplyToProjectDefault.Location = New System.Drawing.Point(8, 336)
        Me.chkApplyToProjectDefault.Name = "chkApplyToProjectDefault"
        Me.chkApplyToProjectDefault.TabIndex = 2
        Me.chkApplyToProjectDefault.Text = "Save as the project default for new notes of this type"
        '
        'lblOwner
        '
        Me.lblOwner.AutoSize = True
        Me.lblOwner.Location = New System.Drawing.Point(8, 360)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Text = "Owner:"
        '
        'lblGUID
        '
        Me.lblGUID.AutoSize = True
        Me.lblGUID.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblGUID.Location = New System.Drawing.Point(8, 378)
        Me.lblGUID.Name = "lblGUID"
        Me.lblGUID.Text = "GUID"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(299, 400)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(218, 400)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 24)
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "Apply"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(8, 400)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'frmPropertiesNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(382, 432)
        Me.Controls.Add(Me.lblNoteText)
        Me.Controls.Add(Me.txtNoteText)
        Me.Controls.Add(Me.gbxNoteDisplay)
        Me.Controls.Add(Me.chkApplyToProjectDefault)
        Me.Controls.Add(Me.lblOwner)
        Me.Controls.Add(Me.lblGUID)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPropertiesNote"
        Me.Text = "Note Properties"
        Me.gbxNoteDisplay.ResumeLayout(False)
        Me.gbxNoteDisplay.PerformLayout()
        CType(Me.pbxNoteDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarNoteBackgroundTransparency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNoteBorderLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblNoteText As System.Windows.Forms.Label
    Friend WithEvents txtNoteText As System.Windows.Forms.TextBox
    Friend WithEvents gbxNoteDisplay As System.Windows.Forms.GroupBox
    Friend WithEvents pbxNoteDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents lblForeColor As System.Windows.Forms.Label
    Friend WithEvents txtNoteForeColor As System.Windows.Forms.TextBox
    Friend WithEvents lblBackColor As System.Windows.Forms.Label
    Friend WithEvents txtNoteBackColor As System.Windows.Forms.TextBox
    Friend WithEvents lblHiddenColor As System.Windows.Forms.Label
    Friend WithEvents txtNoteHiddenColor As System.Windows.Forms.TextBox
    Friend WithEvents lblTransparency As System.Windows.Forms.Label
    Friend WithEvents tbarNoteBackgroundTransparency As System.Windows.Forms.TrackBar
    Friend WithEvents chkNoteAllCaps As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoteDisplayBorder As System.Windows.Forms.CheckBox
    Friend WithEvents lblBorderColor As System.Windows.Forms.Label
    Friend WithEvents txtNoteBorderColor As System.Windows.Forms.TextBox
    Friend WithEvents lblBorderWidth As System.Windows.Forms.Label
    Friend WithEvents nudNoteBorderLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboNoteBorderStyle As System.Windows.Forms.ComboBox
    Friend WithEvents rbnNoteAutoSize As System.Windows.Forms.RadioButton
    Friend WithEvents rbnNoteAutoScale As System.Windows.Forms.RadioButton
    Friend WithEvents rbnNoteFixed As System.Windows.Forms.RadioButton
    Friend WithEvents chkApplyToProjectDefault As System.Windows.Forms.CheckBox
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents lblGUID As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
