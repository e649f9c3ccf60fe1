<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFeaturesEnabled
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
        Me.chkMultipleCalendars = New System.Windows.Forms.CheckBox
        Me.chkResourses = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkShowTaskSelection = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'chkMultipleCalendars
        '
        Me.chkMultipleCalendars.AutoSize = True
        Me.chkMultipleCalendars.Location = New System.Drawing.Point(13, 13)
        Me.chkMultipleCalendars.Name = "chkMultipleCalendars"
        Me.chkMultipleCalendars.Size = New System.Drawing.Size(112, 17)
        Me.chkMultipleCalendars.TabIndex = 0
        Me.chkMultipleCalendars.Text = "Multiple Calendars"
        Me.chkMultipleCalendars.UseVisualStyleBackColor = True
        '
        'chkResourses
        '
        Me.chkResourses.AutoSize = True
        Me.chkResourses.Location = New System.Drawing.Point(13, 37)
        Me.chkResourses.Name = "chkResourses"
        Me.chkResourses.Size = New System.Drawing.Size(76, 17)
        Me.chkResourses.TabIndex = 1
        Me.chkResourses.Text = "Resourses"
        Me.chkResourses.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(163, 126)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(45, 24)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'chkShowTaskSelection
        '
        Me.chkShowTaskSelection.AutoSize = True
        Me.chkShowTaskSelection.Location = New System.Drawing.Point(13, 61)
        Me.chkShowTaskSelection.Name = "chkShowTaskSelection"
        Me.chkShowTaskSelection.Size = New System.Drawing.Size(162, 17)
        Me.chkShowTaskSelection.TabIndex = 3
        Me.chkShowTaskSelection.Text = "Show Activity Selection Area"
        Me.chkShowTaskSelection.UseVisualStyleBackColor = True
        '
        'frmFeaturesEnabled
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(220, 162)
        Me.Controls.Add(Me.chkShowTaskSelection)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkResourses)
        Me.Controls.Add(Me.chkMultipleCalendars)
        Me.Name = "frmFeaturesEnabled"
        Me.Text = "Optional Features"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkMultipleCalendars As System.Windows.Forms.CheckBox
    Friend WithEvents chkResourses As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkShowTaskSelection As System.Windows.Forms.CheckBox
End Class
