<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBrushHatchSelect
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.txtHatchForeColor = New System.Windows.Forms.TextBox
        Me.txtHatchBackColor = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlHatch = New System.Windows.Forms.Panel
        Me.pbxHatch = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbrBackTransp = New System.Windows.Forms.TrackBar
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbrForeTransp = New System.Windows.Forms.TrackBar
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlHatch.SuspendLayout()
        CType(Me.pbxHatch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbrBackTransp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbrForeTransp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(600, 487)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'txtHatchForeColor
        '
        Me.txtHatchForeColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHatchForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHatchForeColor.Location = New System.Drawing.Point(12, 6)
        Me.txtHatchForeColor.Name = "txtHatchForeColor"
        Me.txtHatchForeColor.Size = New System.Drawing.Size(36, 20)
        Me.txtHatchForeColor.TabIndex = 4
        Me.txtHatchForeColor.Tag = "Hatch"
        '
        'txtHatchBackColor
        '
        Me.txtHatchBackColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHatchBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHatchBackColor.Location = New System.Drawing.Point(253, 6)
        Me.txtHatchBackColor.Name = "txtHatchBackColor"
        Me.txtHatchBackColor.Size = New System.Drawing.Size(36, 20)
        Me.txtHatchBackColor.TabIndex = 5
        Me.txtHatchBackColor.Tag = "Hatch"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(54, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Hatch Foreground Color"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(295, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Hatch Background Color"
        '
        'pnlHatch
        '
        Me.pnlHatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHatch.Controls.Add(Me.pbxHatch)
        Me.pnlHatch.Controls.Add(Me.Label6)
        Me.pnlHatch.Controls.Add(Me.Label7)
        Me.pnlHatch.Controls.Add(Me.Label8)
        Me.pnlHatch.Controls.Add(Me.tbrBackTransp)
        Me.pnlHatch.Controls.Add(Me.Label5)
        Me.pnlHatch.Controls.Add(Me.Label4)
        Me.pnlHatch.Controls.Add(Me.Label3)
        Me.pnlHatch.Controls.Add(Me.tbrForeTransp)
        Me.pnlHatch.Controls.Add(Me.Label2)
        Me.pnlHatch.Controls.Add(Me.Label1)
        Me.pnlHatch.Controls.Add(Me.txtHatchBackColor)
        Me.pnlHatch.Controls.Add(Me.txtHatchForeColor)
        Me.pnlHatch.Location = New System.Drawing.Point(20, 448)
        Me.pnlHatch.Name = "pnlHatch"
        Me.pnlHatch.Size = New System.Drawing.Size(441, 74)
        Me.pnlHatch.TabIndex = 8
        '
        'pbxHatch
        '
        Me.pbxHatch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbxHatch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxHatch.Location = New System.Drawing.Point(194, 7)
        Me.pbxHatch.Name = "pbxHatch"
        Me.pbxHatch.Size = New System.Drawing.Size(51, 59)
        Me.pbxHatch.TabIndex = 16
        Me.pbxHatch.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(405, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "100"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(252, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(287, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "% Transparency"
        '
        'tbrBackTransp
        '
        Me.tbrBackTransp.Location = New System.Drawing.Point(245, 29)
        Me.tbrBackTransp.Maximum = 100
        Me.tbrBackTransp.Name = "tbrBackTransp"
        Me.tbrBackTransp.Size = New System.Drawing.Size(186, 45)
        Me.tbrBackTransp.TabIndex = 12
        Me.tbrBackTransp.TickFrequency = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(163, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "100"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(45, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "% Transparency"
        '
        'tbrForeTransp
        '
        Me.tbrForeTransp.Location = New System.Drawing.Point(3, 29)
        Me.tbrForeTransp.Maximum = 100
        Me.tbrForeTransp.Name = "tbrForeTransp"
        Me.tbrForeTransp.Size = New System.Drawing.Size(186, 45)
        Me.tbrForeTransp.TabIndex = 8
        Me.tbrForeTransp.TickFrequency = 10
        '
        'frmBrushHatchSelect
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(758, 528)
        Me.Controls.Add(Me.pnlHatch)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBrushHatchSelect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BrushHatchSelect"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlHatch.ResumeLayout(False)
        Me.pnlHatch.PerformLayout()
        CType(Me.pbxHatch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbrBackTransp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbrForeTransp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txtHatchForeColor As System.Windows.Forms.TextBox
    Friend WithEvents txtHatchBackColor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlHatch As System.Windows.Forms.Panel
    Friend WithEvents tbrForeTransp As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbrBackTransp As System.Windows.Forms.TrackBar
    Friend WithEvents pbxHatch As System.Windows.Forms.PictureBox
End Class
