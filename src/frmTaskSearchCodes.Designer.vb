<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskSearchCodes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskSearchCodes))
        Me.txtActivityID = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtBand = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtClass = New System.Windows.Forms.TextBox
        Me.txtCalendar = New System.Windows.Forms.TextBox
        Me.txtTaskName = New System.Windows.Forms.TextBox
        Me.txtTaskID = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboSearchCode6 = New System.Windows.Forms.ComboBox
        Me.cboSearchCode5 = New System.Windows.Forms.ComboBox
        Me.cboSearchCode4 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboSearchCode3 = New System.Windows.Forms.ComboBox
        Me.cboSearchCode2 = New System.Windows.Forms.ComboBox
        Me.cboSearchCode1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnTopmost = New System.Windows.Forms.Button
        Me.btnTaskNext = New System.Windows.Forms.Button
        Me.btnTaskPrev = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Panel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtActivityID
        '
        Me.txtActivityID.Enabled = False
        Me.txtActivityID.Location = New System.Drawing.Point(164, 3)
        Me.txtActivityID.Name = "txtActivityID"
        Me.txtActivityID.Size = New System.Drawing.Size(205, 20)
        Me.txtActivityID.TabIndex = 68
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(103, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "Activity ID::"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Class:"
        '
        'txtBand
        '
        Me.txtBand.Enabled = False
        Me.txtBand.Location = New System.Drawing.Point(57, 49)
        Me.txtBand.Name = "txtBand"
        Me.txtBand.Size = New System.Drawing.Size(312, 20)
        Me.txtBand.TabIndex = 64
        Me.txtBand.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtClass)
        Me.Panel5.Controls.Add(Me.txtCalendar)
        Me.Panel5.Controls.Add(Me.txtActivityID)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.txtBand)
        Me.Panel5.Controls.Add(Me.txtTaskName)
        Me.Panel5.Controls.Add(Me.txtTaskID)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(375, 123)
        Me.Panel5.TabIndex = 1
        Me.Panel5.TabStop = True
        '
        'txtClass
        '
        Me.txtClass.Enabled = False
        Me.txtClass.Location = New System.Drawing.Point(57, 95)
        Me.txtClass.Name = "txtClass"
        Me.txtClass.Size = New System.Drawing.Size(312, 20)
        Me.txtClass.TabIndex = 70
        '
        'txtCalendar
        '
        Me.txtCalendar.Enabled = False
        Me.txtCalendar.Location = New System.Drawing.Point(57, 72)
        Me.txtCalendar.Name = "txtCalendar"
        Me.txtCalendar.Size = New System.Drawing.Size(312, 20)
        Me.txtCalendar.TabIndex = 69
        '
        'txtTaskName
        '
        Me.txtTaskName.Enabled = False
        Me.txtTaskName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaskName.Location = New System.Drawing.Point(57, 26)
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.Size = New System.Drawing.Size(312, 20)
        Me.txtTaskName.TabIndex = 0
        '
        'txtTaskID
        '
        Me.txtTaskID.Enabled = False
        Me.txtTaskID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaskID.Location = New System.Drawing.Point(23, 3)
        Me.txtTaskID.Name = "txtTaskID"
        Me.txtTaskID.Size = New System.Drawing.Size(71, 20)
        Me.txtTaskID.TabIndex = 2
        Me.txtTaskID.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "Band:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 77)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 13)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "Calendar:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(3, 29)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 13)
        Me.Label18.TabIndex = 61
        Me.Label18.Text = "Name:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "#:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboSearchCode6)
        Me.GroupBox1.Controls.Add(Me.cboSearchCode5)
        Me.GroupBox1.Controls.Add(Me.cboSearchCode4)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cboSearchCode3)
        Me.GroupBox1.Controls.Add(Me.cboSearchCode2)
        Me.GroupBox1.Controls.Add(Me.cboSearchCode1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 123)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(375, 209)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Assigned Search Codes:"
        '
        'cboSearchCode6
        '
        Me.cboSearchCode6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode6.FormattingEnabled = True
        Me.cboSearchCode6.Location = New System.Drawing.Point(27, 133)
        Me.cboSearchCode6.Name = "cboSearchCode6"
        Me.cboSearchCode6.Size = New System.Drawing.Size(342, 21)
        Me.cboSearchCode6.TabIndex = 11
        '
        'cboSearchCode5
        '
        Me.cboSearchCode5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode5.FormattingEnabled = True
        Me.cboSearchCode5.Location = New System.Drawing.Point(27, 109)
        Me.cboSearchCode5.Name = "cboSearchCode5"
        Me.cboSearchCode5.Size = New System.Drawing.Size(342, 21)
        Me.cboSearchCode5.TabIndex = 10
        '
        'cboSearchCode4
        '
        Me.cboSearchCode4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode4.FormattingEnabled = True
        Me.cboSearchCode4.Location = New System.Drawing.Point(27, 86)
        Me.cboSearchCode4.Name = "cboSearchCode4"
        Me.cboSearchCode4.Size = New System.Drawing.Size(342, 21)
        Me.cboSearchCode4.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "5:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 137)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(16, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "6:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "4:"
        '
        'cboSearchCode3
        '
        Me.cboSearchCode3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode3.FormattingEnabled = True
        Me.cboSearchCode3.Location = New System.Drawing.Point(27, 62)
        Me.cboSearchCode3.Name = "cboSearchCode3"
        Me.cboSearchCode3.Size = New System.Drawing.Size(342, 21)
        Me.cboSearchCode3.TabIndex = 5
        '
        'cboSearchCode2
        '
        Me.cboSearchCode2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode2.FormattingEnabled = True
        Me.cboSearchCode2.Location = New System.Drawing.Point(27, 38)
        Me.cboSearchCode2.Name = "cboSearchCode2"
        Me.cboSearchCode2.Size = New System.Drawing.Size(342, 21)
        Me.cboSearchCode2.TabIndex = 4
        '
        'cboSearchCode1
        '
        Me.cboSearchCode1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchCode1.FormattingEnabled = True
        Me.cboSearchCode1.Location = New System.Drawing.Point(27, 15)
        Me.cboSearchCode1.Name = "cboSearchCode1"
        Me.cboSearchCode1.Size = New System.Drawing.Size(342, 21)
        Me.cboSearchCode1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "2:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "3:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "1:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnTopmost)
        Me.Panel1.Controls.Add(Me.btnTaskNext)
        Me.Panel1.Controls.Add(Me.btnTaskPrev)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 288)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(375, 44)
        Me.Panel1.TabIndex = 3
        '
        'btnTopmost
        '
        Me.btnTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopmost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnTopmost.Image = My.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(6, 8)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 29)
        Me.btnTopmost.TabIndex = 22
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'btnTaskNext
        '
        Me.btnTaskNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTaskNext.Location = New System.Drawing.Point(135, 10)
        Me.btnTaskNext.Name = "btnTaskNext"
        Me.btnTaskNext.Size = New System.Drawing.Size(71, 24)
        Me.btnTaskNext.TabIndex = 2
        Me.btnTaskNext.Text = "Next-->"
        Me.btnTaskNext.UseVisualStyleBackColor = True
        '
        'btnTaskPrev
        '
        Me.btnTaskPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTaskPrev.Location = New System.Drawing.Point(58, 10)
        Me.btnTaskPrev.Name = "btnTaskPrev"
        Me.btnTaskPrev.Size = New System.Drawing.Size(71, 24)
        Me.btnTaskPrev.TabIndex = 1
        Me.btnTaskPrev.Text = "<-- Prev"
        Me.btnTaskPrev.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(290, 10)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(71, 24)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "OK"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmTaskSearchCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 332)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTaskSearchCodes"
        Me.Text = "Activity Search Codes"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtActivityID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBand As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtCalendar As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskName As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtClass As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnTaskNext As System.Windows.Forms.Button
    Friend WithEvents btnTaskPrev As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cboSearchCode3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCode2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCode1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCode6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCode5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSearchCode4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnTopmost As System.Windows.Forms.Button
End Class
