<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAcceptEarlyStartLateStart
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbnAllTasks = New System.Windows.Forms.RadioButton
        Me.rbnSelectedBandOnly = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbnAllIncompleteTasks = New System.Windows.Forms.RadioButton
        Me.rbnStartedTasksOnly = New System.Windows.Forms.RadioButton
        Me.chkEnforceIntegrity = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSelectedBand = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(266, 223)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Caution:"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Red
        Me.TextBox1.Location = New System.Drawing.Point(12, 36)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(415, 28)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = "You are about to change the scheduled dates for activities:"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox1.Controls.Add(Me.rbnAllTasks)
        Me.GroupBox1.Controls.Add(Me.rbnSelectedBandOnly)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(186, 88)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scope of Change:"
        '
        'rbnAllTasks
        '
        Me.rbnAllTasks.AutoSize = True
        Me.rbnAllTasks.Location = New System.Drawing.Point(19, 56)
        Me.rbnAllTasks.Name = "rbnAllTasks"
        Me.rbnAllTasks.Size = New System.Drawing.Size(128, 17)
        Me.rbnAllTasks.TabIndex = 1
        Me.rbnAllTasks.TabStop = True
        Me.rbnAllTasks.Text = "All Activities in Project"
        Me.rbnAllTasks.UseVisualStyleBackColor = True
        '
        'rbnSelectedBandOnly
        '
        Me.rbnSelectedBandOnly.AutoSize = True
        Me.rbnSelectedBandOnly.Location = New System.Drawing.Point(19, 20)
        Me.rbnSelectedBandOnly.Name = "rbnSelectedBandOnly"
        Me.rbnSelectedBandOnly.Size = New System.Drawing.Size(119, 17)
        Me.rbnSelectedBandOnly.TabIndex = 0
        Me.rbnSelectedBandOnly.TabStop = True
        Me.rbnSelectedBandOnly.Text = "Selected Band Only"
        Me.rbnSelectedBandOnly.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox2.Controls.Add(Me.rbnAllIncompleteTasks)
        Me.GroupBox2.Controls.Add(Me.rbnStartedTasksOnly)
        Me.GroupBox2.Location = New System.Drawing.Point(219, 71)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(186, 88)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Activities Affected:"
        '
        'rbnAllIncompleteTasks
        '
        Me.rbnAllIncompleteTasks.AutoSize = True
        Me.rbnAllIncompleteTasks.Location = New System.Drawing.Point(19, 56)
        Me.rbnAllIncompleteTasks.Name = "rbnAllIncompleteTasks"
        Me.rbnAllIncompleteTasks.Size = New System.Drawing.Size(136, 17)
        Me.rbnAllIncompleteTasks.TabIndex = 1
        Me.rbnAllIncompleteTasks.TabStop = True
        Me.rbnAllIncompleteTasks.Text = "All Incomplete Activities"
        Me.rbnAllIncompleteTasks.UseVisualStyleBackColor = True
        '
        'rbnStartedTasksOnly
        '
        Me.rbnStartedTasksOnly.AutoSize = True
        Me.rbnStartedTasksOnly.Location = New System.Drawing.Point(19, 20)
        Me.rbnStartedTasksOnly.Name = "rbnStartedTasksOnly"
        Me.rbnStartedTasksOnly.Size = New System.Drawing.Size(142, 17)
        Me.rbnStartedTasksOnly.TabIndex = 0
        Me.rbnStartedTasksOnly.TabStop = True
        Me.rbnStartedTasksOnly.Text = "Started but not Complete"
        Me.rbnStartedTasksOnly.UseVisualStyleBackColor = True
        '
        'chkEnforceIntegrity
        '
        Me.chkEnforceIntegrity.AutoSize = True
        Me.chkEnforceIntegrity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnforceIntegrity.ForeColor = System.Drawing.Color.MediumBlue
        Me.chkEnforceIntegrity.Location = New System.Drawing.Point(50, 196)
        Me.chkEnforceIntegrity.Name = "chkEnforceIntegrity"
        Me.chkEnforceIntegrity.Size = New System.Drawing.Size(330, 17)
        Me.chkEnforceIntegrity.TabIndex = 6
        Me.chkEnforceIntegrity.Text = "Enforce Integrity of Relationships After Date Changes"
        Me.chkEnforceIntegrity.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 171)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Selected Band:"
        '
        'txtSelectedBand
        '
        Me.txtSelectedBand.Enabled = False
        Me.txtSelectedBand.Location = New System.Drawing.Point(92, 168)
        Me.txtSelectedBand.Name = "txtSelectedBand"
        Me.txtSelectedBand.Size = New System.Drawing.Size(313, 20)
        Me.txtSelectedBand.TabIndex = 8
        '
        'frmAcceptEarlyStartLateStart
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(424, 264)
        Me.Controls.Add(Me.txtSelectedBand)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkEnforceIntegrity)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAcceptEarlyStartLateStart"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Scheduled Dates"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnAllTasks As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSelectedBandOnly As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnAllIncompleteTasks As System.Windows.Forms.RadioButton
    Friend WithEvents rbnStartedTasksOnly As System.Windows.Forms.RadioButton
    Friend WithEvents chkEnforceIntegrity As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSelectedBand As System.Windows.Forms.TextBox

End Class
