<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTableTasks
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTableTasks))
        Me.dgvTasks = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnGotoActivity = New System.Windows.Forms.Button()
        Me.chkIncludeLinkInfo = New System.Windows.Forms.CheckBox()
        Me.btnSaveCSV = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSaveXML = New System.Windows.Forms.Button()
        Me.SaveXMLFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgvPredecessors = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dgvSuccessors = New System.Windows.Forms.DataGridView()
        Me.SaveCSVFileDialog = New System.Windows.Forms.SaveFileDialog()
        CType(Me.dgvTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvPredecessors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvSuccessors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvTasks
        '
        Me.dgvTasks.AllowUserToOrderColumns = True
        Me.dgvTasks.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
        Me.dgvTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTasks.Location = New System.Drawing.Point(3, 16)
        Me.dgvTasks.Name = "dgvTasks"
        Me.dgvTasks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTasks.Size = New System.Drawing.Size(782, 168)
        Me.dgvTasks.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnGotoActivity)
        Me.Panel1.Controls.Add(Me.chkIncludeLinkInfo)
        Me.Panel1.Controls.Add(Me.btnSaveCSV)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSaveXML)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 347)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(788, 43)
        Me.Panel1.TabIndex = 1
        '
        'btnGotoActivity
        '
        Me.btnGotoActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGotoActivity.Location = New System.Drawing.Point(628, 4)
        Me.btnGotoActivity.Name = "btnGotoActivity"
        Me.btnGotoActivity.Size = New System.Drawing.Size(71, 36)
        Me.btnGotoActivity.TabIndex = 4
        Me.btnGotoActivity.Text = "GoTo Activity"
        Me.btnGotoActivity.UseVisualStyleBackColor = True
        '
        'chkIncludeLinkInfo
        '
        Me.chkIncludeLinkInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkIncludeLinkInfo.AutoSize = True
        Me.chkIncludeLinkInfo.Location = New System.Drawing.Point(351, 14)
        Me.chkIncludeLinkInfo.Name = "chkIncludeLinkInfo"
        Me.chkIncludeLinkInfo.Size = New System.Drawing.Size(196, 17)
        Me.chkIncludeLinkInfo.TabIndex = 3
        Me.chkIncludeLinkInfo.Text = "Include Link Information (Type+Lag)"
        Me.chkIncludeLinkInfo.UseVisualStyleBackColor = True
        '
        'btnSaveCSV
        '
        Me.btnSaveCSV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveCSV.Location = New System.Drawing.Point(244, 4)
        Me.btnSaveCSV.Name = "btnSaveCSV"
        Me.btnSaveCSV.Size = New System.Drawing.Size(71, 36)
        Me.btnSaveCSV.TabIndex = 2
        Me.btnSaveCSV.Text = "Save as Text"
        Me.btnSaveCSV.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(705, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(71, 36)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSaveXML
        '
        Me.btnSaveXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveXML.Location = New System.Drawing.Point(167, 4)
        Me.btnSaveXML.Name = "btnSaveXML"
        Me.btnSaveXML.Size = New System.Drawing.Size(71, 36)
        Me.btnSaveXML.TabIndex = 0
        Me.btnSaveXML.Text = "Save as XML"
        Me.btnSaveXML.UseVisualStyleBackColor = True
        '
        'SaveXMLFileDialog
        '
        Me.SaveXMLFileDialog.DefaultExt = "xml"
        Me.SaveXMLFileDialog.FileName = "DalreliaTasks.xml"
        Me.SaveXMLFileDialog.Filter = "Dalrelia XML Files (*.xml)|*.xml|All Files (*.*)|*.*"
        Me.SaveXMLFileDialog.InitialDirectory = "Dalrelia"
        Me.SaveXMLFileDialog.Title = "Save Dalrelia XML File"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvPredecessors)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 187)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(788, 80)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Predecessors"
        '
        'dgvPredecessors
        '
        Me.dgvPredecessors.AllowUserToOrderColumns = True
        Me.dgvPredecessors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPredecessors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPredecessors.Location = New System.Drawing.Point(3, 16)
        Me.dgvPredecessors.Name = "dgvPredecessors"
        Me.dgvPredecessors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPredecessors.Size = New System.Drawing.Size(782, 61)
        Me.dgvPredecessors.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvTasks)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(788, 187)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Activity List"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgvSuccessors)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox3.Location = New System.Drawing.Point(0, 267)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(788, 80)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Successors"
        '
        'dgvSuccessors
        '
        Me.dgvSuccessors.AllowUserToOrderColumns = True
        Me.dgvSuccessors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSuccessors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSuccessors.Location = New System.Drawing.Point(3, 16)
        Me.dgvSuccessors.Name = "dgvSuccessors"
        Me.dgvSuccessors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSuccessors.Size = New System.Drawing.Size(782, 61)
        Me.dgvSuccessors.TabIndex = 0
        '
        'SaveCSVFileDialog
        '
        '
        'frmTableTasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(788, 390)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTableTasks"
        Me.Text = "Activity Table"
        CType(Me.dgvTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvPredecessors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgvSuccessors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvTasks As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSaveXML As System.Windows.Forms.Button
    Friend WithEvents SaveXMLFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnSaveCSV As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvPredecessors As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvSuccessors As System.Windows.Forms.DataGridView
    Friend WithEvents SaveCSVFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents chkIncludeLinkInfo As System.Windows.Forms.CheckBox
    Friend WithEvents btnGotoActivity As System.Windows.Forms.Button
End Class
