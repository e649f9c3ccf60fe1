<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTableShadow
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
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.lblTable = New System.Windows.Forms.Label()
        Me.cboTables = New System.Windows.Forms.ComboBox()
        Me.lblRows = New System.Windows.Forms.Label()
        Me.dgvShadow = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnGotoActivity = New System.Windows.Forms.Button()
        Me.btnSaveCSV = New System.Windows.Forms.Button()
        Me.btnSaveXML = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SaveXMLFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.SaveCSVFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.pnlTop.SuspendLayout()
        CType(Me.dgvShadow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.lblTable)
        Me.pnlTop.Controls.Add(Me.cboTables)
        Me.pnlTop.Controls.Add(Me.lblRows)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(788, 32)
        Me.pnlTop.TabIndex = 0
        '
        'lblTable
        '
        Me.lblTable.AutoSize = True
        Me.lblTable.Location = New System.Drawing.Point(8, 9)
        Me.lblTable.Name = "lblTable"
        Me.lblTable.Text = "Table:"
        '
        'cboTables
        '
        Me.cboTables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTables.Location = New System.Drawing.Point(52, 5)
        Me.cboTables.Name = "cboTables"
        Me.cboTables.Size = New System.Drawing.Size(220, 21)
        Me.cboTables.TabIndex = 0
        '
        'lblRows
        '
        Me.lblRows.AutoSize = True
        Me.lblRows.Location = New System.Drawing.Point(284, 9)
        Me.lblRows.Name = "lblRows"
        Me.lblRows.Text = "0 Rows"
        '
        'dgvShadow
        '
        Me.dgvShadow.AllowUserToAddRows = False
        Me.dgvShadow.AllowUserToDeleteRows = False
        Me.dgvShadow.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvShadow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvShadow.Location = New System.Drawing.Point(0, 32)
        Me.dgvShadow.MultiSelect = False
        Me.dgvShadow.Name = "dgvShadow"
        Me.dgvShadow.ReadOnly = True
        Me.dgvShadow.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvShadow.Size = New System.Drawing.Size(788, 322)
        Me.dgvShadow.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnGotoActivity)
        Me.Panel1.Controls.Add(Me.btnSaveCSV)
        Me.Panel1.Controls.Add(Me.btnSaveXML)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 354)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(788, 36)
        Me.Panel1.TabIndex = 2
        '
        'btnGotoActivity
        '
        Me.btnGotoActivity.Location = New System.Drawing.Point(8, 6)
        Me.btnGotoActivity.Name = "btnGotoActivity"
        Me.btnGotoActivity.Size = New System.Drawing.Size(100, 24)
        Me.btnGotoActivity.TabIndex = 0
        Me.btnGotoActivity.Text = "GoTo Activity"
        '
        'btnSaveCSV
        '
        Me.btnSaveCSV.Location = New System.Drawing.Point(520, 6)
        Me.btnSaveCSV.Name = "btnSaveCSV"
        Me.btnSaveCSV.Size = New System.Drawing.Size(80, 24)
        Me.btnSaveCSV.TabIndex = 1
        Me.btnSaveCSV.Text = "Save CSV"
        '
        'btnSaveXML
        '
        Me.btnSaveXML.Location = New System.Drawing.Point(606, 6)
        Me.btnSaveXML.Name = "btnSaveXML"
        Me.btnSaveXML.Size = New System.Drawing.Size(80, 24)
        Me.btnSaveXML.TabIndex = 2
        Me.btnSaveXML.Text = "Save XML"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(700, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'frmTableShadow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(788, 390)
        Me.Controls.Add(Me.dgvShadow)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmTableShadow"
        Me.Text = "Shadow Project Table"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.dgvShadow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents lblTable As System.Windows.Forms.Label
    Friend WithEvents cboTables As System.Windows.Forms.ComboBox
    Friend WithEvents lblRows As System.Windows.Forms.Label
    Friend WithEvents dgvShadow As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnGotoActivity As System.Windows.Forms.Button
    Friend WithEvents btnSaveCSV As System.Windows.Forms.Button
    Friend WithEvents btnSaveXML As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents SaveXMLFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveCSVFileDialog As System.Windows.Forms.SaveFileDialog
End Class
