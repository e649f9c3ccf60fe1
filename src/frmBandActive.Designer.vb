<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBandActive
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBandActive))
        Me.cboActiveBand = New System.Windows.Forms.ComboBox()
        Me.btnGoTo = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cboActiveBand
        '
        Me.cboActiveBand.FormattingEnabled = True
        Me.cboActiveBand.Location = New System.Drawing.Point(3, 4)
        Me.cboActiveBand.Name = "cboActiveBand"
        Me.cboActiveBand.Size = New System.Drawing.Size(197, 21)
        Me.cboActiveBand.TabIndex = 0
        '
        'btnGoTo
        '
        Me.btnGoTo.Location = New System.Drawing.Point(138, 26)
        Me.btnGoTo.Name = "btnGoTo"
        Me.btnGoTo.Size = New System.Drawing.Size(62, 26)
        Me.btnGoTo.TabIndex = 1
        Me.btnGoTo.Text = "GoTo"
        Me.btnGoTo.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(3, 26)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 26)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'frmBandActive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(204, 55)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnGoTo)
        Me.Controls.Add(Me.cboActiveBand)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBandActive"
        Me.Opacity = 0.75R
        Me.Text = "Active Band"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboActiveBand As System.Windows.Forms.ComboBox
    Friend WithEvents btnGoTo As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
End Class
