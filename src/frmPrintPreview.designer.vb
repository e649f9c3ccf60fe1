<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintPreview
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
        Me.pbxPrintPreview = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtScaleY = New System.Windows.Forms.TextBox
        Me.txtScaleX = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtInchesPerRow = New System.Windows.Forms.TextBox
        Me.txtInchesPerDay = New System.Windows.Forms.TextBox
        Me.txtPageSize = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        CType(Me.pbxPrintPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbxPrintPreview
        '
        Me.pbxPrintPreview.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxPrintPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbxPrintPreview.Location = New System.Drawing.Point(0, 0)
        Me.pbxPrintPreview.Name = "pbxPrintPreview"
        Me.pbxPrintPreview.Size = New System.Drawing.Size(683, 445)
        Me.pbxPrintPreview.TabIndex = 0
        Me.pbxPrintPreview.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtScaleY)
        Me.Panel1.Controls.Add(Me.txtScaleX)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtInchesPerRow)
        Me.Panel1.Controls.Add(Me.txtInchesPerDay)
        Me.Panel1.Controls.Add(Me.txtPageSize)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 445)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(683, 50)
        Me.Panel1.TabIndex = 2
        '
        'txtScaleY
        '
        Me.txtScaleY.Location = New System.Drawing.Point(432, 26)
        Me.txtScaleY.Name = "txtScaleY"
        Me.txtScaleY.Size = New System.Drawing.Size(45, 20)
        Me.txtScaleY.TabIndex = 13
        '
        'txtScaleX
        '
        Me.txtScaleX.Location = New System.Drawing.Point(432, 4)
        Me.txtScaleX.Name = "txtScaleX"
        Me.txtScaleX.Size = New System.Drawing.Size(45, 20)
        Me.txtScaleX.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(387, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Scale Y:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(386, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Scale X:"
        '
        'txtInchesPerRow
        '
        Me.txtInchesPerRow.Location = New System.Drawing.Point(311, 26)
        Me.txtInchesPerRow.Name = "txtInchesPerRow"
        Me.txtInchesPerRow.Size = New System.Drawing.Size(45, 20)
        Me.txtInchesPerRow.TabIndex = 9
        '
        'txtInchesPerDay
        '
        Me.txtInchesPerDay.Location = New System.Drawing.Point(311, 4)
        Me.txtInchesPerDay.Name = "txtInchesPerDay"
        Me.txtInchesPerDay.Size = New System.Drawing.Size(45, 20)
        Me.txtInchesPerDay.TabIndex = 8
        '
        'txtPageSize
        '
        Me.txtPageSize.Location = New System.Drawing.Point(67, 14)
        Me.txtPageSize.Name = "txtPageSize"
        Me.txtPageSize.Size = New System.Drawing.Size(147, 20)
        Me.txtPageSize.TabIndex = 7
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(525, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(63, 27)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(228, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Inches Per Row:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(231, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Inches Per Day:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Page Size:"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(608, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(63, 27)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "Print"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmPrintPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 495)
        Me.Controls.Add(Me.pbxPrintPreview)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmPrintPreview"
        Me.Text = "Print Preview"
        CType(Me.pbxPrintPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbxPrintPreview As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtInchesPerRow As System.Windows.Forms.TextBox
    Friend WithEvents txtInchesPerDay As System.Windows.Forms.TextBox
    Friend WithEvents txtPageSize As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtScaleY As System.Windows.Forms.TextBox
    Friend WithEvents txtScaleX As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
