<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTasksChangeDurationType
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
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.rbnDurationTypeSpan = New System.Windows.Forms.RadioButton
        Me.rbnDurationTypeWork = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox6.Controls.Add(Me.rbnDurationTypeSpan)
        Me.GroupBox6.Controls.Add(Me.rbnDurationTypeWork)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(343, 39)
        Me.GroupBox6.TabIndex = 70
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Duration Type"
        '
        'rbnDurationTypeSpan
        '
        Me.rbnDurationTypeSpan.AutoSize = True
        Me.rbnDurationTypeSpan.Location = New System.Drawing.Point(203, 16)
        Me.rbnDurationTypeSpan.Name = "rbnDurationTypeSpan"
        Me.rbnDurationTypeSpan.Size = New System.Drawing.Size(54, 17)
        Me.rbnDurationTypeSpan.TabIndex = 70
        Me.rbnDurationTypeSpan.TabStop = True
        Me.rbnDurationTypeSpan.Text = "Span"
        Me.rbnDurationTypeSpan.UseVisualStyleBackColor = True
        '
        'rbnDurationTypeWork
        '
        Me.rbnDurationTypeWork.AutoSize = True
        Me.rbnDurationTypeWork.Location = New System.Drawing.Point(103, 16)
        Me.rbnDurationTypeWork.Name = "rbnDurationTypeWork"
        Me.rbnDurationTypeWork.Size = New System.Drawing.Size(55, 17)
        Me.rbnDurationTypeWork.TabIndex = 69
        Me.rbnDurationTypeWork.TabStop = True
        Me.rbnDurationTypeWork.Text = "Work"
        Me.rbnDurationTypeWork.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(233, 59)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(58, 24)
        Me.btnCancel.TabIndex = 81
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(297, 59)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(58, 24)
        Me.btnOK.TabIndex = 80
        Me.btnOK.Text = "Yes"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmTasksChangeDurationType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(367, 95)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox6)
        Me.Name = "frmTasksChangeDurationType"
        Me.Text = "Change Duration Type for Selected Activities?"
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnDurationTypeSpan As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDurationTypeWork As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
