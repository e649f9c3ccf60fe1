<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertiesChart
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
        Me.tabProperties = New System.Windows.Forms.TabControl()
        Me.tabColors = New System.Windows.Forms.TabPage()
        Me.tlpColors = New System.Windows.Forms.TableLayoutPanel()
        Me.tabDisplay = New System.Windows.Forms.TabPage()
        Me.clbDisplay = New System.Windows.Forms.CheckedListBox()
        Me.tabSizes = New System.Windows.Forms.TabPage()
        Me.tlpSizes = New System.Windows.Forms.TableLayoutPanel()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.btnSaveAsDefault = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tabProperties.SuspendLayout()
        Me.tabColors.SuspendLayout()
        Me.tabDisplay.SuspendLayout()
        Me.tabSizes.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(8, 11)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(56, 8)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(300, 20)
        Me.txtName.TabIndex = 0
        '
        'tabProperties
        '
        Me.tabProperties.Controls.Add(Me.tabColors)
        Me.tabProperties.Controls.Add(Me.tabDisplay)
        Me.tabProperties.Controls.Add(Me.tabSizes)
        Me.tabProperties.Location = New System.Drawing.Point(8, 36)
        Me.tabProperties.Name = "tabProperties"
        Me.tabProperties.SelectedIndex = 0
        Me.tabProperties.Size = New System.Drawing.Size(464, 420)
        Me.tabProperties.TabIndex = 1
        '
        'tabColors
        '
        Me.tabColors.Controls.Add(Me.tlpColors)
        Me.tabColors.Location = New System.Drawing.Point(4, 22)
        Me.tabColors.Name = "tabColors"
        Me.tabColors.Padding = New System.Windows.Forms.Padding(3)
        Me.tabColors.Size = New System.Drawing.Size(456, 394)
        Me.tabColors.TabIndex = 0
        Me.tabColors.Text = "Colors"
        Me.tabColors.UseVisualStyleBackColor = True
        '
        'tlpColors
        '
        Me.tlpColors.AutoScroll = True
        Me.tlpColors.ColumnCount = 3
        Me.tlpColors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.tlpColors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpColors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpColors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpColors.Location = New System.Drawing.Point(3, 3)
        Me.tlpColors.Name = "tlpColors"
        Me.tlpColors.Size = New System.Drawing.Size(450, 388)
        Me.tlpColors.TabIndex = 0
        '
        'tabDisplay
        '
        Me.tabDisplay.Controls.Add(Me.clbDisplay)
        Me.tabDisplay.Location = New System.Drawing.Point(4, 22)
        Me.tabDisplay.Name = "tabDisplay"
        Me.tabDisplay.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDisplay.Size = New System.Drawing.Size(456, 394)
        Me.tabDisplay.TabIndex = 1
        Me.tabDisplay.Text = "Display"
        Me.tabDisplay.UseVisualStyleBackColor = True
        '
        'clbDisplay
        '
        Me.clbDisplay.CheckOnClick = True
        Me.clbDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbDisplay.Location = New System.Drawing.Point(3, 3)
        Me.clbDisplay.Name = "clbDisplay"
        Me.clbDisplay.Size = New System.Drawing.Size(450, 388)
        Me.clbDisplay.TabIndex = 0
        '
        'tabSizes
        '
        Me.tabSizes.Controls.Add(Me.tlpSizes)
        Me.tabSizes.Location = New System.Drawing.Point(4, 22)
        Me.tabSizes.Name = "tabSizes"
        Me.tabSizes.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSizes.Size = New System.Drawing.Size(456, 394)
        Me.tabSizes.TabIndex = 2
        Me.tabSizes.Text = "Sizes and Defaults"
        Me.tabSizes.UseVisualStyleBackColor = True
        '
        'tlpSizes
        '
        Me.tlpSizes.AutoScroll = True
        Me.tlpSizes.ColumnCount = 2
        Me.tlpSizes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.tlpSizes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSizes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpSizes.Location = New System.Drawing.Point(3, 3)
        Me.tlpSizes.Name = "tlpSizes"
        Me.tlpSizes.Size = New System.Drawing.Size(450, 388)
        Me.tlpSizes.TabIndex = 0
        '
        'btnSaveAsDefault
        '
        Me.btnSaveAsDefault.Location = New System.Drawing.Point(8, 464)
        Me.btnSaveAsDefault.Name = "btnSaveAsDefault"
        Me.btnSaveAsDefault.Size = New System.Drawing.Size(110, 24)
        Me.btnSaveAsDefault.TabIndex = 2
        Me.btnSaveAsDefault.Text = "Save as My Default"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(235, 464)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(316, 464)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 24)
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "Apply"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(397, 464)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 24)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'frmPropertiesChart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(480, 496)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.tabProperties)
        Me.Controls.Add(Me.btnSaveAsDefault)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPropertiesChart"
        Me.Text = "Chart Properties"
        Me.tabProperties.ResumeLayout(False)
        Me.tabColors.ResumeLayout(False)
        Me.tabDisplay.ResumeLayout(False)
        Me.tabSizes.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabProperties As System.Windows.Forms.TabControl
    Friend WithEvents tabColors As System.Windows.Forms.TabPage
    Friend WithEvents tlpColors As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tabDisplay As System.Windows.Forms.TabPage
    Friend WithEvents clbDisplay As System.Windows.Forms.CheckedListBox
    Friend WithEvents tabSizes As System.Windows.Forms.TabPage
    Friend WithEvents tlpSizes As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnSaveAsDefault As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
