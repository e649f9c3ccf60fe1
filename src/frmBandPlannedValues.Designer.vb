<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBandPlannedValues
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBandPlannedValues))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.tvwBands = New System.Windows.Forms.TreeView
        Me.dgvPlannedValues = New System.Windows.Forms.DataGridView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtBandTotalPlannedValues = New System.Windows.Forms.TextBox
        Me.txtBandName = New System.Windows.Forms.TextBox
        Me.txtBandID = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabelNumber = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnImportPlannedValues = New System.Windows.Forms.Button
        Me.btnCreateExcelForm = New System.Windows.Forms.Button
        Me.btnDeleteAll = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnTopmost = New System.Windows.Forms.Button
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgvPlannedValues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvwBands)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvPlannedValues)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(763, 180)
        Me.SplitContainer1.SplitterDistance = 163
        Me.SplitContainer1.TabIndex = 0
        '
        'tvwBands
        '
        Me.tvwBands.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwBands.Location = New System.Drawing.Point(0, 0)
        Me.tvwBands.Name = "tvwBands"
        Me.tvwBands.Size = New System.Drawing.Size(163, 180)
        Me.tvwBands.TabIndex = 1
        '
        'dgvPlannedValues
        '
        Me.dgvPlannedValues.AllowUserToOrderColumns = True
        Me.dgvPlannedValues.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPlannedValues.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPlannedValues.Location = New System.Drawing.Point(0, 42)
        Me.dgvPlannedValues.Name = "dgvPlannedValues"
        Me.dgvPlannedValues.Size = New System.Drawing.Size(596, 138)
        Me.dgvPlannedValues.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtBandTotalPlannedValues)
        Me.Panel1.Controls.Add(Me.txtBandName)
        Me.Panel1.Controls.Add(Me.txtBandID)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.LabelNumber)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(596, 42)
        Me.Panel1.TabIndex = 0
        '
        'txtBandTotalPlannedValues
        '
        Me.txtBandTotalPlannedValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBandTotalPlannedValues.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandTotalPlannedValues.Location = New System.Drawing.Point(396, 19)
        Me.txtBandTotalPlannedValues.Name = "txtBandTotalPlannedValues"
        Me.txtBandTotalPlannedValues.ReadOnly = True
        Me.txtBandTotalPlannedValues.Size = New System.Drawing.Size(115, 20)
        Me.txtBandTotalPlannedValues.TabIndex = 5
        Me.txtBandTotalPlannedValues.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandName
        '
        Me.txtBandName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBandName.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandName.Location = New System.Drawing.Point(67, 19)
        Me.txtBandName.Name = "txtBandName"
        Me.txtBandName.ReadOnly = True
        Me.txtBandName.Size = New System.Drawing.Size(300, 20)
        Me.txtBandName.TabIndex = 4
        Me.txtBandName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBandID
        '
        Me.txtBandID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBandID.ForeColor = System.Drawing.Color.MediumBlue
        Me.txtBandID.Location = New System.Drawing.Point(6, 19)
        Me.txtBandID.Name = "txtBandID"
        Me.txtBandID.ReadOnly = True
        Me.txtBandID.Size = New System.Drawing.Size(53, 20)
        Me.txtBandID.TabIndex = 3
        Me.txtBandID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.LabelNumber.Size = New System.Drawing.Size(42, 13)
        Me.LabelNumber.TabIndex = 0
        Me.LabelNumber.Text = "Band #"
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
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnTopmost)
        Me.Panel2.Controls.Add(Me.btnImportPlannedValues)
        Me.Panel2.Controls.Add(Me.btnCreateExcelForm)
        Me.Panel2.Controls.Add(Me.btnDeleteAll)
        Me.Panel2.Controls.Add(Me.btnSave)
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 180)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(763, 35)
        Me.Panel2.TabIndex = 1
        '
        'btnImportPlannedValues
        '
        Me.btnImportPlannedValues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImportPlannedValues.Location = New System.Drawing.Point(234, 5)
        Me.btnImportPlannedValues.Name = "btnImportPlannedValues"
        Me.btnImportPlannedValues.Size = New System.Drawing.Size(151, 26)
        Me.btnImportPlannedValues.TabIndex = 10
        Me.btnImportPlannedValues.Text = "Import Excel Planned Values"
        Me.btnImportPlannedValues.UseVisualStyleBackColor = True
        '
        'btnCreateExcelForm
        '
        Me.btnCreateExcelForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCreateExcelForm.Location = New System.Drawing.Point(73, 5)
        Me.btnCreateExcelForm.Name = "btnCreateExcelForm"
        Me.btnCreateExcelForm.Size = New System.Drawing.Size(151, 26)
        Me.btnCreateExcelForm.TabIndex = 9
        Me.btnCreateExcelForm.Text = "Create Blank Excel Form"
        Me.btnCreateExcelForm.UseVisualStyleBackColor = True
        '
        'btnDeleteAll
        '
        Me.btnDeleteAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAll.Location = New System.Drawing.Point(527, 5)
        Me.btnDeleteAll.Name = "btnDeleteAll"
        Me.btnDeleteAll.Size = New System.Drawing.Size(73, 26)
        Me.btnDeleteAll.TabIndex = 4
        Me.btnDeleteAll.Text = "Delete All"
        Me.btnDeleteAll.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(632, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(56, 26)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(695, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 26)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnTopmost
        '
        Me.btnTopmost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopmost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnTopmost.Image = My.Resources.PushpinHS1
        Me.btnTopmost.Location = New System.Drawing.Point(7, 3)
        Me.btnTopmost.Name = "btnTopmost"
        Me.btnTopmost.Size = New System.Drawing.Size(31, 29)
        Me.btnTopmost.TabIndex = 23
        Me.btnTopmost.UseVisualStyleBackColor = False
        '
        'frmBandPlannedValues
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 215)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmBandPlannedValues"
        Me.Text = "Planned Values"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgvPlannedValues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tvwBands As System.Windows.Forms.TreeView
    Friend WithEvents dgvPlannedValues As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtBandTotalPlannedValues As System.Windows.Forms.TextBox
    Friend WithEvents txtBandName As System.Windows.Forms.TextBox
    Friend WithEvents txtBandID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelNumber As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAll As System.Windows.Forms.Button
    Friend WithEvents btnImportPlannedValues As System.Windows.Forms.Button
    Friend WithEvents btnCreateExcelForm As System.Windows.Forms.Button
    Friend WithEvents btnTopmost As System.Windows.Forms.Button
End Class
