<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskHover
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
        Me.lblHover = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblHover
        '
        Me.lblHover.AutoSize = True
        Me.lblHover.BackColor = System.Drawing.SystemColors.Info
        Me.lblHover.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lblHover.Location = New System.Drawing.Point(2, 2)
        Me.lblHover.Name = "lblHover"
        Me.lblHover.Padding = New System.Windows.Forms.Padding(2)
        Me.lblHover.Size = New System.Drawing.Size(100, 17)
        Me.lblHover.TabIndex = 0
        '
        'frmTaskHover
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Info
        Me.ClientSize = New System.Drawing.Size(104, 21)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblHover)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTaskHover"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHover As System.Windows.Forms.Label
End Class
