<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMSProjectTasks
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCreateBands = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tvwMSProjectTasks = New System.Windows.Forms.TreeView()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnCreateBands)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 430)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(545, 44)
        Me.Panel1.TabIndex = 0
        '
        'btnCreateBands
        '
        Me.btnCreateBands.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreateBands.Location = New System.Drawing.Point(365, 3)
        Me.btnCreateBands.Name = "btnCreateBands"
        Me.btnCreateBands.Size = New System.Drawing.Size(78, 35)
        Me.btnCreateBands.TabIndex = 1
        Me.btnCreateBands.Text = "Create Bands"
        Me.btnCreateBands.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(460, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(78, 35)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'tvwMSProjectTasks
        '
        Me.tvwMSProjectTasks.CheckBoxes = True
        Me.tvwMSProjectTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwMSProjectTasks.Location = New System.Drawing.Point(0, 0)
        Me.tvwMSProjectTasks.Name = "tvwMSProjectTasks"
        Me.tvwMSProjectTasks.Size = New System.Drawing.Size(545, 430)
        Me.tvwMSProjectTasks.TabIndex = 1
        '
        'frmMSProjectTasks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(545, 474)
        Me.Controls.Add(Me.tvwMSProjectTasks)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmMSProjectTasks"
        Me.Text = "frmMSProjectTasks"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCreateBands As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tvwMSProjectTasks As System.Windows.Forms.TreeView
End Class
