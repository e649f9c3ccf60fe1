<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportMSProject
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
        Me.btnCancelOK = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl2Import = New System.Windows.Forms.Label
        Me.lbl1Import = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.pbarImport = New System.Windows.Forms.ProgressBar
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelOK
        '
        Me.btnCancelOK.Location = New System.Drawing.Point(352, 98)
        Me.btnCancelOK.Name = "btnCancelOK"
        Me.btnCancelOK.Size = New System.Drawing.Size(69, 32)
        Me.btnCancelOK.TabIndex = 0
        Me.btnCancelOK.Text = "Cancel"
        Me.btnCancelOK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl2Import)
        Me.GroupBox1.Controls.Add(Me.lbl1Import)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(10, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(411, 79)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Status:"
        '
        'lbl2Import
        '
        Me.lbl2Import.AutoSize = True
        Me.lbl2Import.Location = New System.Drawing.Point(17, 42)
        Me.lbl2Import.Name = "lbl2Import"
        Me.lbl2Import.Size = New System.Drawing.Size(39, 13)
        Me.lbl2Import.TabIndex = 1
        Me.lbl2Import.Text = "Label2"
        '
        'lbl1Import
        '
        Me.lbl1Import.AutoSize = True
        Me.lbl1Import.Location = New System.Drawing.Point(17, 18)
        Me.lbl1Import.Name = "lbl1Import"
        Me.lbl1Import.Size = New System.Drawing.Size(39, 13)
        Me.lbl1Import.TabIndex = 0
        Me.lbl1Import.Text = "Label1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 133)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(432, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'pbarImport
        '
        Me.pbarImport.Location = New System.Drawing.Point(7, 139)
        Me.pbarImport.Name = "pbarImport"
        Me.pbarImport.Size = New System.Drawing.Size(413, 15)
        Me.pbarImport.TabIndex = 3
        '
        'frmImportMSProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 155)
        Me.Controls.Add(Me.pbarImport)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancelOK)
        Me.Name = "frmImportMSProject"
        Me.Text = "Importing Microsoft Project Data"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancelOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl1Import As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents pbarImport As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl2Import As System.Windows.Forms.Label
End Class
