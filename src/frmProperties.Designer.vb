<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProperties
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
        Me.gbxProject = New System.Windows.Forms.GroupBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblAccountNumber = New System.Windows.Forms.Label()
        Me.txtAccountNumber = New System.Windows.Forms.TextBox()
        Me.chkAccountNumberConcatenate = New System.Windows.Forms.CheckBox()
        Me.txtAccountNumberSeparator = New System.Windows.Forms.TextBox()
        Me.chkUseIdForWbs = New System.Windows.Forms.CheckBox()
        Me.lblSpan = New System.Windows.Forms.Label()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.pgdProperties = New System.Windows.Forms.PropertyGrid()
        Me.gbxAutoSave = New System.Windows.Forms.GroupBox()
        Me.chkAutoSaveEnabled = New System.Windows.Forms.CheckBox()
        Me.lblAutoSaveInterval = New System.Windows.Forms.Label()
        Me.nudAutoSaveIntervalMinutes = New System.Windows.Forms.NumericUpDown()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.gbxProject.SuspendLayout()
        Me.gbxAutoSave.SuspendLayout()
        CType(Me.nudAutoSaveIntervalMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbxProject
        '
        Me.gbxProject.Controls.Add(Me.lblName)
        Me.gbxProject.Controls.Add(Me.txtName)
        Me.gbxProject.Controls.Add(Me.lblAccountNumber)
        Me.gbxProject.Controls.Add(Me.txtAccountNumber)
        Me.gbxProject.Controls.Add(Me.chkAccountNumberConcatenate)
        Me.gbxProject.Controls.Add(Me.txtAccountNumberSeparator)
        Me.gbxProject.Controls.Add(Me.chkUseIdForWbs)
        Me.gbxProject.Controls.Add(Me.lblSpan)
        Me.gbxProject.Controls.Add(Me.lblFile)
        Me.gbxProject.Location = New System.Drawing.Point(8, 4)
        Me.gbxProject.Name = "gbxProject"
        Me.gbxProject.Size = New System.Drawing.Size(424, 150)
        Me.gbxProject.TabIndex = 0
        Me.gbxProject.TabStop = False
        Me.gbxProject.Text = "Project:"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(8, 21)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(90, 18)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(324, 20)
        Me.txtName.TabIndex = 0
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.AutoSize = True
        Me.lblAccountNumber.Location = New System.Drawing.Point(8, 47)
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Text = "Account #:"
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.Location = New System.Drawing.Point(90, 44)
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.Size = New System.Drawing.Size(120, 20)
        Me.txtAccountNumber.TabIndex = 1
        '
        'chkAccountNumberConcatenate
        '
        Me.chkAccountNumberConcatenate.AutoSize = True
        Me.chkAccountNumberConcatenate.Location = New System.Drawing.Point(220, 46)
        Me.chkAccountNumberConcatenate.Name = "chkAccountNumberConcatenate"
        Me.chkAccountNumberConcatenate.TabIndex = 2
        Me.chkAccountNumberConcatenate.Text = "Join Account #s with:"
        '
        'txtAccountNumberSeparator
        '
        Me.txtAccountNumberSeparator.Location = New System.Drawing.Point(378, 44)
        Me.txtAccountNumberSeparator.MaxLength = 3
        Me.txtAccountNumberSeparator.Name = "txtAccountNumberSeparator"
        Me.txtAccountNumberSeparator.Size = New System.Drawing.Size(36, 20)
        Me.txtAccountNumberSeparator.TabIndex = 3
        '
        'chkUseIdForWbs
        '
        Me.chkUseIdForWbs.AutoSize = True
        Me.chkUseIdForWbs.Location = New System.Drawing.Point(11, 72)
        Me.chkUseIdForWbs.Name = "chkUseIdForWbs"
        Me.chkUseIdForWbs.TabIndex = 4
        Me.chkUseIdForWbs.Text = "Use Band ID for WBS"
        '
        'lblSpan
        '
        Me.lblSpan.AutoSize = True
        Me.lblSpan.Location = New System.Drawing.Point(8, 100)
        Me.lblSpan.Name = "lblSpan"
        Me.lblSpan.Text = "Span:"
        '
        'lblFile
        '
        Me.lblFile.AutoSize = True
        Me.lblFile.Location = New System.Drawing.Point(8, 122)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Text = "File:"
        '
        'pgdProperties
        '
        Me.pgdProperties.Location = New System.Drawing.Point(8, 160)
        Me.pgdProperties.Name = "pgdProperties"
        Me.pgdProperties.Size = New System.Drawing.Size(424, 300)
        Me.pgdProperties.TabIndex = 1
        Me.pgdProperties.ToolbarVisible = False
        '
        'gbxAutoSave
        '
        Me.gbxAutoSave.Controls.Add(Me.chkAutoSaveEnabled)
        Me.gbxAutoSave.Controls.Add(Me.lblAutoSaveInterval)
        Me.gbxAutoSave.Controls.Add(Me.nudAutoSaveIntervalMinutes)
        Me.gbxAutoSave.Location = New System.Drawing.Point(8, 466)
        Me.gbxAutoSave.Name = "gbxAutoSave"
        Me.gbxAutoSave.Size = New System.Drawing.Size(424, 48)
        Me.gbxAutoSave.TabIndex = 2
        Me.gbxAutoSave.TabStop = False
        Me.gbxAutoSave.Text = "Auto Save:"
        '
        'chkAutoSaveEnabled
        '
        Me.chkAutoSaveEnabled.AutoSize = True
        Me.chkAutoSaveEnabled.Location = New System.Drawing.Point(11, 20)
        Me.chkAutoSaveEnabled.Name = "chkAutoSaveEnabled"
        Me.chkAutoSaveEnabled.TabIndex = 0
        Me.chkAutoSaveEnabled.Text = "Enabled"
        '
        'lblAutoSaveInterval
        '
        Me.lblAutoSaveInterval.AutoSize = True
        Me.lblAutoSaveInterval.Location = New System.Drawing.Point(120, 21)
        Me.lblAutoSaveInterval.Name = "lblAutoSaveInterval"
        Me.lblAutoSaveInterval.Text = "Every (minutes):"
        '
        'nudAutoSaveIntervalMinutes
        '
        Me.nudAutoSaveIntervalMinutes.Location = New System.Drawing.Point(220, 18)
        Me.nudAutoSaveIntervalMinutes.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.nudAutoSaveIntervalMinutes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudAutoSaveIntervalMinutes.Name = "nudAutoSaveIntervalMinutes"
        Me.nudAutoSaveIntervalMinutes.Size = New System.Drawing.Size(60, 20)
        Me.nudAutoSaveIntervalMinutes.TabIndex = 1
        Me.nudAutoSaveIntervalMinutes.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(357, 522)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(276, 522)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'frmProperties
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(440, 554)
        Me.Controls.Add(Me.gbxProject)
        Me.Controls.Add(Me.pgdProperties)
        Me.Controls.Add(Me.gbxAutoSave)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProperties"
        Me.Text = "Project Properties"
        Me.gbxProject.ResumeLayout(False)
        Me.gbxProject.PerformLayout()
        Me.gbxAutoSave.ResumeLayout(False)
        Me.gbxAutoSave.PerformLayout()
        CType(Me.nudAutoSaveIntervalMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbxProject As System.Windows.Forms.GroupBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblAccountNumber As System.Windows.Forms.Label
    Friend WithEvents txtAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents chkAccountNumberConcatenate As System.Windows.Forms.CheckBox
    Friend WithEvents txtAccountNumberSeparator As System.Windows.Forms.TextBox
    Friend WithEvents chkUseIdForWbs As System.Windows.Forms.CheckBox
    Friend WithEvents lblSpan As System.Windows.Forms.Label
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents pgdProperties As System.Windows.Forms.PropertyGrid
    Friend WithEvents gbxAutoSave As System.Windows.Forms.GroupBox
    Friend WithEvents chkAutoSaveEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents lblAutoSaveInterval As System.Windows.Forms.Label
    Friend WithEvents nudAutoSaveIntervalMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
