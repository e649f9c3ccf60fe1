<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPropertiesImage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPropertiesImage))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.nudBorderLineWidth = New System.Windows.Forms.NumericUpDown
        Me.cboBorderStyle = New System.Windows.Forms.ComboBox
        Me.chkDisplayBorder = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtImageFile = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtGuid = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboSizeMode = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtImageHeight = New System.Windows.Forms.TextBox
        Me.txtImageWidth = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudBorderLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.nudBorderLineWidth)
        Me.GroupBox1.Controls.Add(Me.cboBorderStyle)
        Me.GroupBox1.Controls.Add(Me.chkDisplayBorder)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 139)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(385, 48)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Border Display"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(320, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 13)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "Inches"
        '
        'nudBorderLineWidth
        '
        Me.nudBorderLineWidth.DecimalPlaces = 2
        Me.nudBorderLineWidth.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBorderLineWidth.Location = New System.Drawing.Point(263, 19)
        Me.nudBorderLineWidth.Maximum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.nudBorderLineWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudBorderLineWidth.Name = "nudBorderLineWidth"
        Me.nudBorderLineWidth.Size = New System.Drawing.Size(57, 20)
        Me.nudBorderLineWidth.TabIndex = 23
        Me.nudBorderLineWidth.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'cboBorderStyle
        '
        Me.cboBorderStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBorderStyle.FormattingEnabled = True
        Me.cboBorderStyle.Items.AddRange(New Object() {"Solid", "Dash", "Dot", "Dash-Dot", "Dash-Dot-Dot"})
        Me.cboBorderStyle.Location = New System.Drawing.Point(72, 18)
        Me.cboBorderStyle.Name = "cboBorderStyle"
        Me.cboBorderStyle.Size = New System.Drawing.Size(97, 21)
        Me.cboBorderStyle.TabIndex = 22
        '
        'chkDisplayBorder
        '
        Me.chkDisplayBorder.AutoSize = True
        Me.chkDisplayBorder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisplayBorder.Location = New System.Drawing.Point(6, 21)
        Me.chkDisplayBorder.Name = "chkDisplayBorder"
        Me.chkDisplayBorder.Size = New System.Drawing.Size(60, 17)
        Me.chkDisplayBorder.TabIndex = 4
        Me.chkDisplayBorder.Text = "Display"
        Me.chkDisplayBorder.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(198, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Line Width:"
        '
        'txtImageFile
        '
        Me.txtImageFile.Enabled = False
        Me.txtImageFile.Location = New System.Drawing.Point(12, 42)
        Me.txtImageFile.Name = "txtImageFile"
        Me.txtImageFile.Size = New System.Drawing.Size(385, 20)
        Me.txtImageFile.TabIndex = 26
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Picture File:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(12, 9)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(21, 13)
        Me.Label44.TabIndex = 70
        Me.Label44.Text = "ID:"
        '
        'txtGuid
        '
        Me.txtGuid.Enabled = False
        Me.txtGuid.Location = New System.Drawing.Point(39, 6)
        Me.txtGuid.Name = "txtGuid"
        Me.txtGuid.Size = New System.Drawing.Size(358, 20)
        Me.txtGuid.TabIndex = 71
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboSizeMode)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtImageHeight)
        Me.GroupBox2.Controls.Add(Me.txtImageWidth)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 68)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(385, 65)
        Me.GroupBox2.TabIndex = 72
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Size"
        '
        'cboSizeMode
        '
        Me.cboSizeMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSizeMode.FormattingEnabled = True
        Me.cboSizeMode.Items.AddRange(New Object() {"Normal", "Stretch Image", "Auto Size", "Center Image", "Zoom"})
        Me.cboSizeMode.Location = New System.Drawing.Point(220, 30)
        Me.cboSizeMode.Name = "cboSizeMode"
        Me.cboSizeMode.Size = New System.Drawing.Size(148, 21)
        Me.cboSizeMode.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(113, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Height:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Width:"
        '
        'txtImageHeight
        '
        Me.txtImageHeight.Enabled = False
        Me.txtImageHeight.Location = New System.Drawing.Point(116, 31)
        Me.txtImageHeight.Name = "txtImageHeight"
        Me.txtImageHeight.Size = New System.Drawing.Size(83, 20)
        Me.txtImageHeight.TabIndex = 1
        '
        'txtImageWidth
        '
        Me.txtImageWidth.Enabled = False
        Me.txtImageWidth.Location = New System.Drawing.Point(18, 31)
        Me.txtImageWidth.Name = "txtImageWidth"
        Me.txtImageWidth.Size = New System.Drawing.Size(85, 20)
        Me.txtImageWidth.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(321, 198)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 73
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.Location = New System.Drawing.Point(232, 198)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 74
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'frmPropertiesImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(409, 233)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtGuid)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtImageFile)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPropertiesImage"
        Me.Text = "Picture Properties"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudBorderLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents nudBorderLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents cboBorderStyle As System.Windows.Forms.ComboBox
    Friend WithEvents chkDisplayBorder As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtImageFile As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtGuid As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtImageHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtImageWidth As System.Windows.Forms.TextBox
    Friend WithEvents cboSizeMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
End Class
