<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskPlannedValues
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskPlannedValues))
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnImportPlannedValues = New System.Windows.Forms.Button
        Me.btnCreateExcelForm = New System.Windows.Forms.Button
        Me.btnDeleteAll = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtTaskTotalPlannedValues = New System.Windows.Forms.TextBox
        Me.txtTaskName = New System.Windows.Forms.TextBox
        Me.txtTaskID = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabelNumber = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.dgvPlannedValues = New System.Windows.Forms.DataGridView
        Me.btnTopmost = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvPlannedValues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(652, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 26)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(590, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(56, 26)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnTopmost)
        Me.Panel2.Controls.Add(Me.btnImportPlannedValues)
        Me.Panel2.Controls.Add(Me.btnCreateExcelForm)
        Me.Panel2.Controls.Add(Me.btnDeleteAll)
        Me.Panel2.Controls.Add(Me.btnSave)
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 174)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(720, 37)
        Me.Panel2.TabIndex = 3
        '
        'btnImportPlannedValues
        '
        Me.btnImportPlannedValues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImportPlannedValues.Location = New System.Drawing.Point(217, 6)
        Me.btnImportPlannedValues.Name = "btnImportPlannedValues"
        Me.btnImportPlannedValues.Size = New System.Drawing.Size(151, 26)
        Me.btnImportPlannedValues.TabIndex = 8
        Me.btnImportPlannedValues.Text = "Import Excel Planned Values"
        Me.btnImportPlannedValues.UseVisualStyleBackColor = True
        '
        'btnCreateExcelForm
        '
        Me.btnCreateExcelForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCreateExcelForm.Location = New System.Drawing.Point(56, 6)
        Me.btnCreateExcelForm.Name = "btnCreateExcelForm"
        Me.btnCreateExcelForm.Size = New System.Drawing.Size(151, 26)
        Me.btnCreateExcelForm.TabIndex = 7
        Me.btnCreateExcelForm.Text = "Create Blank Excel Form"
        Me.btnCreateExcelForm.UseVisualStyleBackColor = True
        '
        'btnDeleteAll
        '
        Me.btnDeleteAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAll.Location = New System.Drawing.Point(467, 6)
        Me.btnDeleteAll.Name = "btnDeleteAll"
        Me.btnDeleteAll.Size = New System.Drawing.Size(73, 26)
        Me.btnDeleteAll.TabIndex = 6
        Me.btnDeleteAll.Text = "Delete All"
        Me.btnDeleteAll.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtTaskTotalPlannedValues)
        Me.Panel1.Controls.Add(Me.txtTaskName)
        Me.Panel1.Controls.Add(Me.txtTaskID)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.LabelNumber)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(720, 51)
        Me.Panel1.TabIndex = 0
        '
        'txtTaskTotalPlannedValues
        '
        Me.txtTaskTotalPlannedValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaskTotalPlannedValues.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskTotalPlannedValues.Location = New System.Drawing.Point(396, 19)
        Me.txtTaskTotalPlannedValues.Name = "txtTaskTotalPlannedValues"
        Me.txtTaskTotalPlannedValues.ReadOnly = True
        Me.txtTaskTotalPlannedValues.Size = New System.Drawing.Size(115, 20)
        Me.txtTaskTotalPlannedValues.TabIndex = 5
        Me.txtTaskTotalPlannedValues.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaskName
        '
        Me.txtTaskName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaskName.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskName.Location = New System.Drawing.Point(67, 19)
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.ReadOnly = True
        Me.txtTaskName.Size = New System.Drawing.Size(300, 20)
        Me.txtTaskName.TabIndex = 4
        Me.txtTaskName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTaskID
        '
        Me.txtTaskID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaskID.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtTaskID.Location = New System.Drawing.Point(6, 19)
        Me.txtTaskID.Name = "txtTaskID"
        Me.txtTaskID.ReadOnly = True
        Me.txtTaskID.Size = New System.Drawing.Size(53, 20)
        Me.txtTaskID.TabIndex = 3
        Me.txtTaskID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(393, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Total Planned Values"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(64, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Name"
        '
        'LabelNumber
        '
        Me.LabelNumber.AutoSize = True
        Me.LabelNumber.Location = New System.Drawing.Point(3, 4)
        Me.LabelNumber.Name = "LabelNumber"
        Me.LabelNumber.Size = New System.Drawing.Size(51, 13)
        Me.LabelNumber.TabIndex = 0
        Me.LabelNumber.Text = "Activity #"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(382, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "$"
        '
        'dgvPlannedValues
        '
        Me.dgvPlannedValues.AllowUserToOrderColumns = True
        Me.dgvPlannedValues.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPlannedValues.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPlannedValues.Location = New System.Drawing.Point(0, 51)
        Me.dgvPlannedValues.Name = "dgvPlannedValues"
        Me.dgvPlannedValues.Size = New System.Drawing.Size(720, 123)
        Me.dgvPlannedValues.TabIndex = 1
        '
        'btnTopmost
        '
        Me.btnTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopmost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnTopmost.Image = My.Resources.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(6, 4)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 29)
        Me.btnTopmost.TabIndex = 23
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'frmTaskPlannedValues
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 211)
        Me.Controls.Add(Me.dgvPlannedValues)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTaskPlannedValues"
        Me.Text = "Planned Values"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvPlannedValues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtTaskTotalPlannedValues As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskName As System.Windows.Forms.TextBox
    Friend WithEvents txtTaskID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvPlannedValues As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnDeleteAll As System.Windows.Forms.Button
    Friend WithEvents btnImportPlannedValues As System.Windows.Forms.Button
    Friend WithEvents btnCreateExcelForm As System.Windows.Forms.Button
    Friend WithEvents btnTopmost As System.Windows.Forms.Button
End Class
