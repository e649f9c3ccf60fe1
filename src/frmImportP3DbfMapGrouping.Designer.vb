<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportP3DbfMapGrouping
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
        Me.gbxFiles = New System.Windows.Forms.GroupBox
        Me.lblActivitiesFile = New System.Windows.Forms.Label
        Me.txtActivitiesFile = New System.Windows.Forms.TextBox
        Me.btnActivitiesFile = New System.Windows.Forms.Button
        Me.lblSuccessorsFile = New System.Windows.Forms.Label
        Me.txtSuccessorsFile = New System.Windows.Forms.TextBox
        Me.btnSuccessorsFile = New System.Windows.Forms.Button
        Me.lblResourcesFile = New System.Windows.Forms.Label
        Me.txtResourcesFile = New System.Windows.Forms.TextBox
        Me.btnResourcesFile = New System.Windows.Forms.Button
        Me.gbxUnits = New System.Windows.Forms.GroupBox
        Me.lblActivityDurationUnits = New System.Windows.Forms.Label
        Me.cboActivityDurationUnits = New System.Windows.Forms.ComboBox
        Me.lblLinkLagDurationUnits = New System.Windows.Forms.Label
        Me.cboLinkLagDurationUnits = New System.Windows.Forms.ComboBox
        Me.gbxBands = New System.Windows.Forms.GroupBox
        Me.lblWbsSeparator = New System.Windows.Forms.Label
        Me.txtWbsSeparator = New System.Windows.Forms.TextBox
        Me.btnGrouping = New System.Windows.Forms.Button
        Me.btnImport = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gbxFiles.SuspendLayout()
        Me.gbxUnits.SuspendLayout()
        Me.gbxBands.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxFiles
        '
        Me.gbxFiles.Controls.Add(Me.lblActivitiesFile)
        Me.gbxFiles.Controls.Add(Me.txtActivitiesFile)
        Me.gbxFiles.Controls.Add(Me.btnActivitiesFile)
        Me.gbxFiles.Controls.Add(Me.lblSuccessorsFile)
        Me.gbxFiles.Controls.Add(Me.txtSuccessorsFile)
        Me.gbxFiles.Controls.Add(Me.btnSuccessorsFile)
        Me.gbxFiles.Controls.Add(Me.lblResourcesFile)
        Me.gbxFiles.Controls.Add(Me.txtResourcesFile)
        Me.gbxFiles.Controls.Add(Me.btnResourcesFile)
        Me.gbxFiles.Location = New System.Drawing.Point(12, 12)
        Me.gbxFiles.Name = "gbxFiles"
        Me.gbxFiles.Size = New System.Drawing.Size(496, 114)
        Me.gbxFiles.TabIndex = 0
        Me.gbxFiles.TabStop = False
        Me.gbxFiles.Text = "P3 DBF Files"
        '
        'lblActivitiesFile
        '
        Me.lblActivitiesFile.AutoSize = True
        Me.lblActivitiesFile.Location = New System.Drawing.Point(10, 26)
        Me.lblActivitiesFile.Name = "lblActivitiesFile"
        Me.lblActivitiesFile.Size = New System.Drawing.Size(54, 13)
        Me.lblActivitiesFile.TabIndex = 0
        Me.lblActivitiesFile.Text = "Activities:"
        '
        'txtActivitiesFile
        '
        Me.txtActivitiesFile.Location = New System.Drawing.Point(90, 23)
        Me.txtActivitiesFile.Name = "txtActivitiesFile"
        Me.txtActivitiesFile.Size = New System.Drawing.Size(350, 20)
        Me.txtActivitiesFile.TabIndex = 1
        '
        'btnActivitiesFile
        '
        Me.btnActivitiesFile.Location = New System.Drawing.Point(446, 21)
        Me.btnActivitiesFile.Name = "btnActivitiesFile"
        Me.btnActivitiesFile.Size = New System.Drawing.Size(38, 23)
        Me.btnActivitiesFile.TabIndex = 2
        Me.btnActivitiesFile.Text = "..."
        Me.btnActivitiesFile.UseVisualStyleBackColor = True
        '
        'lblSuccessorsFile
        '
        Me.lblSuccessorsFile.AutoSize = True
        Me.lblSuccessorsFile.Location = New System.Drawing.Point(10, 55)
        Me.lblSuccessorsFile.Name = "lblSuccessorsFile"
        Me.lblSuccessorsFile.Size = New System.Drawing.Size(65, 13)
        Me.lblSuccessorsFile.TabIndex = 3
        Me.lblSuccessorsFile.Text = "Successors:"
        '
        'txtSuccessorsFile
        '
        Me.txtSuccessorsFile.Location = New System.Drawing.Point(90, 52)
        Me.txtSuccessorsFile.Name = "txtSuccessorsFile"
        Me.txtSuccessorsFile.Size = New System.Drawing.Size(350, 20)
        Me.txtSuccessorsFile.TabIndex = 4
        '
        'btnSuccessorsFile
        '
        Me.btnSuccessorsFile.Location = New System.Drawing.Point(446, 50)
        Me.btnSuccessorsFile.Name = "btnSuccessorsFile"
        Me.btnSuccessorsFile.Size = New System.Drawing.Size(38, 23)
        Me.btnSuccessorsFile.TabIndex = 5
        Me.btnSuccessorsFile.Text = "..."
        Me.btnSuccessorsFile.UseVisualStyleBackColor = True
        '
        'lblResourcesFile
        '
        Me.lblResourcesFile.AutoSize = True
        Me.lblResourcesFile.Location = New System.Drawing.Point(10, 84)
        Me.lblResourcesFile.Name = "lblResourcesFile"
        Me.lblResourcesFile.Size = New System.Drawing.Size(61, 13)
        Me.lblResourcesFile.TabIndex = 6
        Me.lblResourcesFile.Text = "Resources:"
        '
        'txtResourcesFile
        '
        Me.txtResourcesFile.Location = New System.Drawing.Point(90, 81)
        Me.txtResourcesFile.Name = "txtResourcesFile"
        Me.txtResourcesFile.Size = New System.Drawing.Size(350, 20)
        Me.txtResourcesFile.TabIndex = 7
        '
        'btnResourcesFile
        '
        Me.btnResourcesFile.Location = New System.Drawing.Point(446, 79)
        Me.btnResourcesFile.Name = "btnResourcesFile"
        Me.btnResourcesFile.Size = New System.Drawing.Size(38, 23)
        Me.btnResourcesFile.TabIndex = 8
        Me.btnResourcesFile.Text = "..."
        Me.btnResourcesFile.UseVisualStyleBackColor = True
        '
        'gbxUnits
        '
        Me.gbxUnits.Controls.Add(Me.lblActivityDurationUnits)
        Me.gbxUnits.Controls.Add(Me.cboActivityDurationUnits)
        Me.gbxUnits.Controls.Add(Me.lblLinkLagDurationUnits)
        Me.gbxUnits.Controls.Add(Me.cboLinkLagDurationUnits)
        Me.gbxUnits.Location = New System.Drawing.Point(12, 132)
        Me.gbxUnits.Name = "gbxUnits"
        Me.gbxUnits.Size = New System.Drawing.Size(245, 84)
        Me.gbxUnits.TabIndex = 1
        Me.gbxUnits.TabStop = False
        Me.gbxUnits.Text = "Units in the DBF Files"
        '
        'lblActivityDurationUnits
        '
        Me.lblActivityDurationUnits.AutoSize = True
        Me.lblActivityDurationUnits.Location = New System.Drawing.Point(10, 26)
        Me.lblActivityDurationUnits.Name = "lblActivityDurationUnits"
        Me.lblActivityDurationUnits.Size = New System.Drawing.Size(97, 13)
        Me.lblActivityDurationUnits.TabIndex = 0
        Me.lblActivityDurationUnits.Text = "Activity durations:"
        '
        'cboActivityDurationUnits
        '
        Me.cboActivityDurationUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboActivityDurationUnits.FormattingEnabled = True
        Me.cboActivityDurationUnits.Items.AddRange(New Object() {"Days", "Hours", "Minutes"})
        Me.cboActivityDurationUnits.Location = New System.Drawing.Point(120, 23)
        Me.cboActivityDurationUnits.Name = "cboActivityDurationUnits"
        Me.cboActivityDurationUnits.Size = New System.Drawing.Size(110, 21)
        Me.cboActivityDurationUnits.TabIndex = 1
        '
        'lblLinkLagDurationUnits
        '
        Me.lblLinkLagDurationUnits.AutoSize = True
        Me.lblLinkLagDurationUnits.Location = New System.Drawing.Point(10, 55)
        Me.lblLinkLagDurationUnits.Name = "lblLinkLagDurationUnits"
        Me.lblLinkLagDurationUnits.Size = New System.Drawing.Size(55, 13)
        Me.lblLinkLagDurationUnits.TabIndex = 2
        Me.lblLinkLagDurationUnits.Text = "Link lags:"
        '
        'cboLinkLagDurationUnits
        '
        Me.cboLinkLagDurationUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLinkLagDurationUnits.FormattingEnabled = True
        Me.cboLinkLagDurationUnits.Items.AddRange(New Object() {"Days", "Hours", "Minutes"})
        Me.cboLinkLagDurationUnits.Location = New System.Drawing.Point(120, 52)
        Me.cboLinkLagDurationUnits.Name = "cboLinkLagDurationUnits"
        Me.cboLinkLagDurationUnits.Size = New System.Drawing.Size(110, 21)
        Me.cboLinkLagDurationUnits.TabIndex = 3
        '
        'gbxBands
        '
        Me.gbxBands.Controls.Add(Me.lblWbsSeparator)
        Me.gbxBands.Controls.Add(Me.txtWbsSeparator)
        Me.gbxBands.Controls.Add(Me.btnGrouping)
        Me.gbxBands.Location = New System.Drawing.Point(263, 132)
        Me.gbxBands.Name = "gbxBands"
        Me.gbxBands.Size = New System.Drawing.Size(245, 84)
        Me.gbxBands.TabIndex = 2
        Me.gbxBands.TabStop = False
        Me.gbxBands.Text = "Bands"
        '
        'lblWbsSeparator
        '
        Me.lblWbsSeparator.AutoSize = True
        Me.lblWbsSeparator.Location = New System.Drawing.Point(10, 26)
        Me.lblWbsSeparator.Name = "lblWbsSeparator"
        Me.lblWbsSeparator.Size = New System.Drawing.Size(112, 13)
        Me.lblWbsSeparator.TabIndex = 0
        Me.lblWbsSeparator.Text = "WBS level separator:"
        '
        'txtWbsSeparator
        '
        Me.txtWbsSeparator.Location = New System.Drawing.Point(150, 23)
        Me.txtWbsSeparator.MaxLength = 1
        Me.txtWbsSeparator.Name = "txtWbsSeparator"
        Me.txtWbsSeparator.Size = New System.Drawing.Size(30, 20)
        Me.txtWbsSeparator.TabIndex = 1
        '
        'btnGrouping
        '
        Me.btnGrouping.Location = New System.Drawing.Point(10, 50)
        Me.btnGrouping.Name = "btnGrouping"
        Me.btnGrouping.Size = New System.Drawing.Size(170, 25)
        Me.btnGrouping.TabIndex = 2
        Me.btnGrouping.Text = "Group by Codes or WBS..."
        Me.btnGrouping.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(332, 226)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(85, 27)
        Me.btnImport.TabIndex = 3
        Me.btnImport.Text = "Import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(423, 226)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmImportP3DbfMapGrouping
        '
        Me.AcceptButton = Me.btnImport
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(520, 265)
        Me.Controls.Add(Me.gbxFiles)
        Me.Controls.Add(Me.gbxUnits)
        Me.Controls.Add(Me.gbxBands)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportP3DbfMapGrouping"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Import Primavera P3 DBF Files"
        Me.gbxFiles.ResumeLayout(False)
        Me.gbxFiles.PerformLayout()
        Me.gbxUnits.ResumeLayout(False)
        Me.gbxUnits.PerformLayout()
        Me.gbxBands.ResumeLayout(False)
        Me.gbxBands.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxFiles As System.Windows.Forms.GroupBox
    Friend WithEvents lblActivitiesFile As System.Windows.Forms.Label
    Friend WithEvents txtActivitiesFile As System.Windows.Forms.TextBox
    Friend WithEvents btnActivitiesFile As System.Windows.Forms.Button
    Friend WithEvents lblSuccessorsFile As System.Windows.Forms.Label
    Friend WithEvents txtSuccessorsFile As System.Windows.Forms.TextBox
    Friend WithEvents btnSuccessorsFile As System.Windows.Forms.Button
    Friend WithEvents lblResourcesFile As System.Windows.Forms.Label
    Friend WithEvents txtResourcesFile As System.Windows.Forms.TextBox
    Friend WithEvents btnResourcesFile As System.Windows.Forms.Button
    Friend WithEvents gbxUnits As System.Windows.Forms.GroupBox
    Friend WithEvents lblActivityDurationUnits As System.Windows.Forms.Label
    Friend WithEvents cboActivityDurationUnits As System.Windows.Forms.ComboBox
    Friend WithEvents lblLinkLagDurationUnits As System.Windows.Forms.Label
    Friend WithEvents cboLinkLagDurationUnits As System.Windows.Forms.ComboBox
    Friend WithEvents gbxBands As System.Windows.Forms.GroupBox
    Friend WithEvents lblWbsSeparator As System.Windows.Forms.Label
    Friend WithEvents txtWbsSeparator As System.Windows.Forms.TextBox
    Friend WithEvents btnGrouping As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
