<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTableTasksImpacted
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTableTasksImpacted))
        Me.btnGotoActivity = New System.Windows.Forms.Button()
        Me.dgvTasks = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkIncludeLinkInfo = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dgvSuccessors = New System.Windows.Forms.DataGridView()
        Me.btnSaveCSV = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dgvPredecessors = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSaveXML = New System.Windows.Forms.Button()
        Me.SaveCSVFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.SaveXMLFileDialog = New System.Windows.Forms.SaveFileDialog()
        CType(Me.dgvTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvSuccessors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPredecessors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnGotoActivity
        '
        Me.btnGotoActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGotoActivity.Location = New System.Drawing.Point(971, 4)
        Me.btnGotoActivity.Name = "btnGotoActivity"
        Me.btnGotoActivity.Size = New System.Drawing.Size(71, 36)
        Me.btnGotoActivity.TabIndex = 4
        Me.btnGotoActivity.Text = "GoTo Activity"
        Me.btnGotoActivity.UseVisualStyleBackColor = True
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
        Me.dgvTasks.Size = New System.Drawing.Size(1125, 343)
        Me.dgvTasks.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvTasks)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1131, 362)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Activity List"
        '
        'chkIncludeLinkInfo
        '
        Me.chkIncludeLinkInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkIncludeLinkInfo.AutoSize = True
        Me.chkIncludeLinkInfo.Location = New System.Drawing.Point(694, 14)
        Me.chkIncludeLinkInfo.Name = "chkIncludeLinkInfo"
        Me.chkIncludeLinkInfo.Size = New System.Drawing.Size(196, 17)
        Me.chkIncludeLinkInfo.TabIndex = 3
        Me.chkIncludeLinkInfo.Text = "Include Link Information (Type+Lag)"
        Me.chkIncludeLinkInfo.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgvSuccessors)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox3.Location = New System.Drawing.Point(0, 442)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1131, 80)
        Me.GroupBox3.TabIndex = 9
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
        Me.dgvSuccessors.Size = New System.Drawing.Size(1125, 61)
        Me.dgvSuccessors.TabIndex = 0
        '
        'btnSaveCSV
        '
        Me.btnSaveCSV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveCSV.Location = New System.Drawing.Point(587, 4)
        Me.btnSaveCSV.Name = "btnSaveCSV"
        Me.btnSaveCSV.Size = New System.Drawing.Size(71, 36)
        Me.btnSaveCSV.TabIndex = 2
        Me.btnSaveCSV.Text = "Save as Text"
        Me.btnSaveCSV.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(1048, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(71, 36)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvPredecessors
        '
        Me.dgvPredecessors.AllowUserToOrderColumns = True
        Me.dgvPredecessors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPredecessors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPredecessors.Location = New System.Drawing.Point(3, 16)
        Me.dgvPredecessors.Name = "dgvPredecessors"
        Me.dgvPredecessors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPredecessors.Size = New System.Drawing.Size(1125, 61)
        Me.dgvPredecessors.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgvPredecessors)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 362)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1131, 80)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Predecessors"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnGotoActivity)
        Me.Panel1.Controls.Add(Me.chkIncludeLinkInfo)
        Me.Panel1.Controls.Add(Me.btnSaveCSV)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSaveXML)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 522)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1131, 43)
        Me.Panel1.TabIndex = 6
        '
        'btnSaveXML
        '
        Me.btnSaveXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveXML.Location = New System.Drawing.Point(510, 4)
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
        'frmTableTasksImpacted
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1131, 565)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTableTasksImpacted"
        Me.Text = "Activities Impacted"
        CType(Me.dgvTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgvSuccessors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPredecessors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGotoActivity As System.Windows.Forms.Button
    Friend WithEvents dgvTasks As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIncludeLinkInfo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvSuccessors As System.Windows.Forms.DataGridView
    Friend WithEvents btnSaveCSV As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvPredecessors As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSaveXML As System.Windows.Forms.Button
    Friend WithEvents SaveCSVFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveXMLFileDialog As System.Windows.Forms.SaveFileDialog
End Class
