<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewPropertyClass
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewPropertyClass))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.clbProperties = New System.Windows.Forms.CheckedListBox
        Me.tsPropertiesSelect = New System.Windows.Forms.ToolStrip
        Me.tsbSelectAll = New System.Windows.Forms.ToolStripButton
        Me.tsbClearAll = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkHideTasksForClassesNotSelected = New System.Windows.Forms.CheckBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.tsPropertiesSelect.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.clbProperties)
        Me.GroupBox1.Controls.Add(Me.tsPropertiesSelect)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(282, 236)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "UnCheck to Display in Default Color"
        '
        'clbProperties
        '
        Me.clbProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbProperties.FormattingEnabled = True
        Me.clbProperties.Location = New System.Drawing.Point(3, 41)
        Me.clbProperties.Name = "clbProperties"
        Me.clbProperties.Size = New System.Drawing.Size(276, 184)
        Me.clbProperties.TabIndex = 0
        '
        'tsPropertiesSelect
        '
        Me.tsPropertiesSelect.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSelectAll, Me.tsbClearAll})
        Me.tsPropertiesSelect.Location = New System.Drawing.Point(3, 16)
        Me.tsPropertiesSelect.Name = "tsPropertiesSelect"
        Me.tsPropertiesSelect.Size = New System.Drawing.Size(276, 25)
        Me.tsPropertiesSelect.TabIndex = 1
        Me.tsPropertiesSelect.Text = "ToolStrip1"
        '
        'tsbSelectAll
        '
        Me.tsbSelectAll.Image = CType(resources.GetObject("tsbSelectAll.Image"), System.Drawing.Image)
        Me.tsbSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSelectAll.Name = "tsbSelectAll"
        Me.tsbSelectAll.Size = New System.Drawing.Size(70, 22)
        Me.tsbSelectAll.Text = "Select All"
        Me.tsbSelectAll.ToolTipText = "Select all Property Classes"
        '
        'tsbClearAll
        '
        Me.tsbClearAll.Image = CType(resources.GetObject("tsbClearAll.Image"), System.Drawing.Image)
        Me.tsbClearAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearAll.Name = "tsbClearAll"
        Me.tsbClearAll.Size = New System.Drawing.Size(66, 22)
        Me.tsbClearAll.Text = "Clear All"
        Me.tsbClearAll.ToolTipText = "Un-Select All Property Classes"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.chkHideTasksForClassesNotSelected)
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 236)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(282, 39)
        Me.Panel1.TabIndex = 1
        '
        'chkHideTasksForClassesNotSelected
        '
        Me.chkHideTasksForClassesNotSelected.AutoSize = True
        Me.chkHideTasksForClassesNotSelected.Location = New System.Drawing.Point(5, 12)
        Me.chkHideTasksForClassesNotSelected.Name = "chkHideTasksForClassesNotSelected"
        Me.chkHideTasksForClassesNotSelected.Size = New System.Drawing.Size(212, 17)
        Me.chkHideTasksForClassesNotSelected.TabIndex = 9
        Me.chkHideTasksForClassesNotSelected.Text = "Hide Activities for Classes Not Selected"
        Me.chkHideTasksForClassesNotSelected.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(228, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(48, 26)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "OK"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'frmViewPropertyClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(282, 275)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmViewPropertyClass"
        Me.Text = "Properties"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tsPropertiesSelect.ResumeLayout(False)
        Me.tsPropertiesSelect.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents clbProperties As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents chkHideTasksForClassesNotSelected As System.Windows.Forms.CheckBox
    Friend WithEvents tsPropertiesSelect As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClearAll As System.Windows.Forms.ToolStripButton
End Class
