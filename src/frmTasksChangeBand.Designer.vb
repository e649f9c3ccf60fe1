<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTasksChangeBand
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
        Me.components = New System.ComponentModel.Container
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.pnlSelectedTask = New System.Windows.Forms.Panel
        Me.cboBands = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSelectedTask.SuspendLayout()
        Me.SuspendLayout()
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'pnlSelectedTask
        '
        Me.pnlSelectedTask.Controls.Add(Me.cboBands)
        Me.pnlSelectedTask.Controls.Add(Me.Label17)
        Me.pnlSelectedTask.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSelectedTask.Location = New System.Drawing.Point(0, 0)
        Me.pnlSelectedTask.Name = "pnlSelectedTask"
        Me.pnlSelectedTask.Size = New System.Drawing.Size(376, 29)
        Me.pnlSelectedTask.TabIndex = 70
        '
        'cboBands
        '
        Me.cboBands.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBands.FormattingEnabled = True
        Me.cboBands.Location = New System.Drawing.Point(43, 3)
        Me.cboBands.Name = "cboBands"
        Me.cboBands.Size = New System.Drawing.Size(327, 21)
        Me.cboBands.TabIndex = 69
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 68
        Me.Label17.Text = "Band:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(245, 35)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(58, 24)
        Me.btnCancel.TabIndex = 75
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(309, 35)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(58, 24)
        Me.btnOK.TabIndex = 74
        Me.btnOK.Text = "Yes"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmTasksChangeBand
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(376, 64)
        Me.Controls.Add(Me.pnlSelectedTask)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Name = "frmTasksChangeBand"
        Me.Text = "Change Band for Selected Activities?"
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSelectedTask.ResumeLayout(False)
        Me.pnlSelectedTask.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents pnlSelectedTask As System.Windows.Forms.Panel
    Friend WithEvents cboBands As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
