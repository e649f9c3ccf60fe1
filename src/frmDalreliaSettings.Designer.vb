<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDalreliaSettings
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
        Me.chkAutoSaveEnabled = New System.Windows.Forms.CheckBox
        Me.nudAutoSaveIntervalMinutes = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbnOverWriteNever = New System.Windows.Forms.RadioButton
        Me.rbnOverWriteDaily = New System.Windows.Forms.RadioButton
        Me.rbnOverWriteHourly = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tabPages = New System.Windows.Forms.TabControl
        Me.tabUsers = New System.Windows.Forms.TabPage
        Me.txtWarning = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkRestrictProjectEditing = New System.Windows.Forms.CheckBox
        Me.chkRequireBandCheckinCheckout = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboProjectOwner = New System.Windows.Forms.ComboBox
        Me.btnEditUsers = New System.Windows.Forms.Button
        Me.btnApplyRestrictionsNow = New System.Windows.Forms.Button
        Me.tabAutoSave = New System.Windows.Forms.TabPage
        CType(Me.nudAutoSaveIntervalMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tabPages.SuspendLayout()
        Me.tabUsers.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabAutoSave.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkAutoSaveEnabled
        '
        Me.chkAutoSaveEnabled.AutoSize = True
        Me.chkAutoSaveEnabled.Location = New System.Drawing.Point(21, 26)
        Me.chkAutoSaveEnabled.Name = "chkAutoSaveEnabled"
        Me.chkAutoSaveEnabled.Size = New System.Drawing.Size(118, 17)
        Me.chkAutoSaveEnabled.TabIndex = 0
        Me.chkAutoSaveEnabled.Text = "Auto Save Enabled"
        Me.chkAutoSaveEnabled.UseVisualStyleBackColor = True
        '
        'nudAutoSaveIntervalMinutes
        '
        Me.nudAutoSaveIntervalMinutes.Location = New System.Drawing.Point(155, 24)
        Me.nudAutoSaveIntervalMinutes.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.nudAutoSaveIntervalMinutes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudAutoSaveIntervalMinutes.Name = "nudAutoSaveIntervalMinutes"
        Me.nudAutoSaveIntervalMinutes.Size = New System.Drawing.Size(61, 20)
        Me.nudAutoSaveIntervalMinutes.TabIndex = 1
        Me.nudAutoSaveIntervalMinutes.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(154, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Auto Save Interval"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(222, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Min"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(362, 295)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(51, 25)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbnOverWriteNever)
        Me.GroupBox1.Controls.Add(Me.rbnOverWriteDaily)
        Me.GroupBox1.Controls.Add(Me.rbnOverWriteHourly)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 65)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(148, 82)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Over Write Autosave Files:"
        '
        'rbnOverWriteNever
        '
        Me.rbnOverWriteNever.AutoSize = True
        Me.rbnOverWriteNever.Location = New System.Drawing.Point(12, 59)
        Me.rbnOverWriteNever.Name = "rbnOverWriteNever"
        Me.rbnOverWriteNever.Size = New System.Drawing.Size(54, 17)
        Me.rbnOverWriteNever.TabIndex = 2
        Me.rbnOverWriteNever.TabStop = True
        Me.rbnOverWriteNever.Text = "Never"
        Me.rbnOverWriteNever.UseVisualStyleBackColor = True
        '
        'rbnOverWriteDaily
        '
        Me.rbnOverWriteDaily.AutoSize = True
        Me.rbnOverWriteDaily.Location = New System.Drawing.Point(12, 40)
        Me.rbnOverWriteDaily.Name = "rbnOverWriteDaily"
        Me.rbnOverWriteDaily.Size = New System.Drawing.Size(48, 17)
        Me.rbnOverWriteDaily.TabIndex = 1
        Me.rbnOverWriteDaily.TabStop = True
        Me.rbnOverWriteDaily.Text = "Daily"
        Me.rbnOverWriteDaily.UseVisualStyleBackColor = True
        '
        'rbnOverWriteHourly
        '
        Me.rbnOverWriteHourly.AutoSize = True
        Me.rbnOverWriteHourly.Location = New System.Drawing.Point(12, 19)
        Me.rbnOverWriteHourly.Name = "rbnOverWriteHourly"
        Me.rbnOverWriteHourly.Size = New System.Drawing.Size(55, 17)
        Me.rbnOverWriteHourly.TabIndex = 0
        Me.rbnOverWriteHourly.TabStop = True
        Me.rbnOverWriteHourly.Text = "Hourly"
        Me.rbnOverWriteHourly.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.nudAutoSaveIntervalMinutes)
        Me.Panel1.Controls.Add(Me.chkAutoSaveEnabled)
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(296, 180)
        Me.Panel1.TabIndex = 6
        '
        'tabPages
        '
        Me.tabPages.Controls.Add(Me.tabUsers)
        Me.tabPages.Controls.Add(Me.tabAutoSave)
        Me.tabPages.Location = New System.Drawing.Point(7, 7)
        Me.tabPages.Name = "tabPages"
        Me.tabPages.SelectedIndex = 0
        Me.tabPages.Size = New System.Drawing.Size(415, 282)
        Me.tabPages.TabIndex = 7
        '
        'tabUsers
        '
        Me.tabUsers.Controls.Add(Me.txtWarning)
        Me.tabUsers.Controls.Add(Me.GroupBox3)
        Me.tabUsers.Controls.Add(Me.GroupBox2)
        Me.tabUsers.Controls.Add(Me.btnEditUsers)
        Me.tabUsers.Controls.Add(Me.btnApplyRestrictionsNow)
        Me.tabUsers.Location = New System.Drawing.Point(4, 22)
        Me.tabUsers.Name = "tabUsers"
        Me.tabUsers.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUsers.Size = New System.Drawing.Size(407, 256)
        Me.tabUsers.TabIndex = 0
        Me.tabUsers.Text = "Users"
        Me.tabUsers.ToolTipText = "Set User Access to Projects"
        Me.tabUsers.UseVisualStyleBackColor = True
        '
        'txtWarning
        '
        Me.txtWarning.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWarning.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWarning.ForeColor = System.Drawing.Color.Red
        Me.txtWarning.Location = New System.Drawing.Point(25, 52)
        Me.txtWarning.Multiline = True
        Me.txtWarning.Name = "txtWarning"
        Me.txtWarning.Size = New System.Drawing.Size(351, 43)
        Me.txtWarning.TabIndex = 6
        Me.txtWarning.Text = "WARNING: Changing the Project Owner can prevent you from making changes to your " & _
            "project.  Only the Project Owner can make certain project setting and modify use" & _
            "r restrictions."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkRestrictProjectEditing)
        Me.GroupBox3.Controls.Add(Me.chkRequireBandCheckinCheckout)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 118)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(372, 68)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Project Restrictions:"
        '
        'chkRestrictProjectEditing
        '
        Me.chkRestrictProjectEditing.AutoSize = True
        Me.chkRestrictProjectEditing.Location = New System.Drawing.Point(6, 19)
        Me.chkRestrictProjectEditing.Name = "chkRestrictProjectEditing"
        Me.chkRestrictProjectEditing.Size = New System.Drawing.Size(252, 17)
        Me.chkRestrictProjectEditing.TabIndex = 0
        Me.chkRestrictProjectEditing.Text = "Restrict Project Editing to Authorized Users Only"
        Me.chkRestrictProjectEditing.UseVisualStyleBackColor = True
        '
        'chkRequireBandCheckinCheckout
        '
        Me.chkRequireBandCheckinCheckout.AutoSize = True
        Me.chkRequireBandCheckinCheckout.Location = New System.Drawing.Point(6, 43)
        Me.chkRequireBandCheckinCheckout.Name = "chkRequireBandCheckinCheckout"
        Me.chkRequireBandCheckinCheckout.Size = New System.Drawing.Size(281, 17)
        Me.chkRequireBandCheckinCheckout.TabIndex = 1
        Me.chkRequireBandCheckinCheckout.Text = "Require Band Checkin / Checkout for Multi-User Edits"
        Me.chkRequireBandCheckinCheckout.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboProjectOwner)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(372, 96)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Project Owner:"
        '
        'cboProjectOwner
        '
        Me.cboProjectOwner.FormattingEnabled = True
        Me.cboProjectOwner.Location = New System.Drawing.Point(10, 19)
        Me.cboProjectOwner.Name = "cboProjectOwner"
        Me.cboProjectOwner.Size = New System.Drawing.Size(351, 21)
        Me.cboProjectOwner.TabIndex = 0
        '
        'btnEditUsers
        '
        Me.btnEditUsers.Location = New System.Drawing.Point(162, 204)
        Me.btnEditUsers.Name = "btnEditUsers"
        Me.btnEditUsers.Size = New System.Drawing.Size(87, 36)
        Me.btnEditUsers.TabIndex = 3
        Me.btnEditUsers.Text = "Edit Project Users"
        Me.btnEditUsers.UseVisualStyleBackColor = True
        '
        'btnApplyRestrictionsNow
        '
        Me.btnApplyRestrictionsNow.Location = New System.Drawing.Point(255, 204)
        Me.btnApplyRestrictionsNow.Name = "btnApplyRestrictionsNow"
        Me.btnApplyRestrictionsNow.Size = New System.Drawing.Size(132, 36)
        Me.btnApplyRestrictionsNow.TabIndex = 2
        Me.btnApplyRestrictionsNow.Text = "Apply Restrictions Now"
        Me.btnApplyRestrictionsNow.UseVisualStyleBackColor = True
        '
        'tabAutoSave
        '
        Me.tabAutoSave.Controls.Add(Me.Panel1)
        Me.tabAutoSave.Location = New System.Drawing.Point(4, 22)
        Me.tabAutoSave.Name = "tabAutoSave"
        Me.tabAutoSave.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAutoSave.Size = New System.Drawing.Size(407, 256)
        Me.tabAutoSave.TabIndex = 1
        Me.tabAutoSave.Text = "Auto Save"
        Me.tabAutoSave.ToolTipText = "Configure the Auto Save Settings"
        Me.tabAutoSave.UseVisualStyleBackColor = True
        '
        'frmDalreliaSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 331)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabPages)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmDalreliaSettings"
        Me.Text = "DalreLia Program Settings"
        CType(Me.nudAutoSaveIntervalMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tabPages.ResumeLayout(False)
        Me.tabUsers.ResumeLayout(False)
        Me.tabUsers.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.tabAutoSave.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAutoSaveEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents nudAutoSaveIntervalMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnOverWriteNever As System.Windows.Forms.RadioButton
    Friend WithEvents rbnOverWriteDaily As System.Windows.Forms.RadioButton
    Friend WithEvents rbnOverWriteHourly As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tabPages As System.Windows.Forms.TabControl
    Friend WithEvents tabUsers As System.Windows.Forms.TabPage
    Friend WithEvents tabAutoSave As System.Windows.Forms.TabPage
    Friend WithEvents chkRestrictProjectEditing As System.Windows.Forms.CheckBox
    Friend WithEvents chkRequireBandCheckinCheckout As System.Windows.Forms.CheckBox
    Friend WithEvents btnApplyRestrictionsNow As System.Windows.Forms.Button
    Friend WithEvents btnEditUsers As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cboProjectOwner As System.Windows.Forms.ComboBox
    Friend WithEvents txtWarning As System.Windows.Forms.TextBox
End Class
