<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaskKeepDurationOrSpan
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaskKeepDurationOrSpan))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.rbnMaintainDuration = New System.Windows.Forms.RadioButton
        Me.rbnMaintainStartFinish = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(36, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(270, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "A project Calendar was updated:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(56, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(221, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "For any affected activities,"
        '
        'rbnMaintainDuration
        '
        Me.rbnMaintainDuration.AutoSize = True
        Me.rbnMaintainDuration.Location = New System.Drawing.Point(64, 111)
        Me.rbnMaintainDuration.Name = "rbnMaintainDuration"
        Me.rbnMaintainDuration.Size = New System.Drawing.Size(152, 17)
        Me.rbnMaintainDuration.TabIndex = 2
        Me.rbnMaintainDuration.TabStop = True
        Me.rbnMaintainDuration.Text = "Maintain Existing Durations"
        Me.rbnMaintainDuration.UseVisualStyleBackColor = True
        '
        'rbnMaintainStartFinish
        '
        Me.rbnMaintainStartFinish.AutoSize = True
        Me.rbnMaintainStartFinish.Location = New System.Drawing.Point(64, 147)
        Me.rbnMaintainStartFinish.Name = "rbnMaintainStartFinish"
        Me.rbnMaintainStartFinish.Size = New System.Drawing.Size(183, 17)
        Me.rbnMaintainStartFinish.TabIndex = 3
        Me.rbnMaintainStartFinish.TabStop = True
        Me.rbnMaintainStartFinish.Text = "Maintain Existing Starts / Finishes"
        Me.rbnMaintainStartFinish.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(240, 182)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(66, 30)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmTaskKeepDurationOrSpan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(337, 224)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.rbnMaintainStartFinish)
        Me.Controls.Add(Me.rbnMaintainDuration)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTaskKeepDurationOrSpan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calendar Updated"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbnMaintainDuration As System.Windows.Forms.RadioButton
    Friend WithEvents rbnMaintainStartFinish As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
