<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmP3ExportFromDalreliaSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmP3ExportFromDalreliaSettings))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbnGenerateWbsFromBand = New System.Windows.Forms.RadioButton()
        Me.rbnNoWbsExported = New System.Windows.Forms.RadioButton()
        Me.rbnUseDalreliaWBS = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtWbsSeparatorChar = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtExportDbfFileLocations = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.rbnGenerateWbsFromBand)
        Me.GroupBox1.Controls.Add(Me.rbnNoWbsExported)
        Me.GroupBox1.Controls.Add(Me.rbnUseDalreliaWBS)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtWbsSeparatorChar)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(532, 69)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Work Break Down Structure (WBS) Settings"
        '
        'rbnGenerateWbsFromBand
        '
        Me.rbnGenerateWbsFromBand.AutoSize = True
        Me.rbnGenerateWbsFromBand.Location = New System.Drawing.Point(323, 19)
        Me.rbnGenerateWbsFromBand.Name = "rbnGenerateWbsFromBand"
        Me.rbnGenerateWbsFromBand.Size = New System.Drawing.Size(196, 17)
        Me.rbnGenerateWbsFromBand.TabIndex = 313
        Me.rbnGenerateWbsFromBand.TabStop = True
        Me.rbnGenerateWbsFromBand.Text = "Generate WBS from Band Heirarchy"
        Me.rbnGenerateWbsFromBand.UseVisualStyleBackColor = True
        '
        'rbnNoWbsExported
        '
        Me.rbnNoWbsExported.AutoSize = True
        Me.rbnNoWbsExported.Location = New System.Drawing.Point(6, 19)
        Me.rbnNoWbsExported.Name = "rbnNoWbsExported"
        Me.rbnNoWbsExported.Size = New System.Drawing.Size(112, 17)
        Me.rbnNoWbsExported.TabIndex = 312
        Me.rbnNoWbsExported.TabStop = True
        Me.rbnNoWbsExported.Text = "No WBS Exported"
        Me.rbnNoWbsExported.UseVisualStyleBackColor = True
        '
        'rbnUseDalreliaWBS
        '
        Me.rbnUseDalreliaWBS.AutoSize = True
        Me.rbnUseDalreliaWBS.Location = New System.Drawing.Point(144, 19)
        Me.rbnUseDalreliaWBS.Name = "rbnUseDalreliaWBS"
        Me.rbnUseDalreliaWBS.Size = New System.Drawing.Size(153, 17)
        Me.rbnUseDalreliaWBS.TabIndex = 311
        Me.rbnUseDalreliaWBS.TabStop = True
        Me.rbnUseDalreliaWBS.Text = "Use Dalrelia WBS Codes"
        Me.rbnUseDalreliaWBS.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(342, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 309
        Me.Label1.Text = "WBS Separator:"
        '
        'txtWbsSeparatorChar
        '
        Me.txtWbsSeparatorChar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWbsSeparatorChar.Location = New System.Drawing.Point(429, 39)
        Me.txtWbsSeparatorChar.MaxLength = 1
        Me.txtWbsSeparatorChar.Name = "txtWbsSeparatorChar"
        Me.txtWbsSeparatorChar.Size = New System.Drawing.Size(32, 23)
        Me.txtWbsSeparatorChar.TabIndex = 308
        Me.txtWbsSeparatorChar.Text = "."
        Me.txtWbsSeparatorChar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtWbsSeparatorChar.WordWrap = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(467, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 310
        Me.Label3.Text = "(1 Char)"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtExportDbfFileLocations)
        Me.GroupBox2.Controls.Add(Me.btnBrowse)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 81)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(532, 136)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Export Location:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(26, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(335, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "3) P3RES.DBF - Contains Activity Cost Data && Resource Assignments"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 93)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(400, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "2) P3SUC.DBF - Contains Activity Relationships (Successors, Relation Type, && Lag)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(26, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(302, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "1) P3ACT.DBF - Contains Activity Dates, Durations, && Progress"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Files to be Exported:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Export to Directory:"
        '
        'txtExportDbfFileLocations
        '
        Me.txtExportDbfFileLocations.Location = New System.Drawing.Point(9, 32)
        Me.txtExportDbfFileLocations.Name = "txtExportDbfFileLocations"
        Me.txtExportDbfFileLocations.Size = New System.Drawing.Size(514, 20)
        Me.txtExportDbfFileLocations.TabIndex = 0
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Location = New System.Drawing.Point(448, 58)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Location = New System.Drawing.Point(466, 227)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 2
        Me.btnExport.Text = "Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(385, 227)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmP3ExportFromDalreliaSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(553, 259)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmP3ExportFromDalreliaSettings"
        Me.Text = "P3 Export Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnUseDalreliaWBS As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtWbsSeparatorChar As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbnNoWbsExported As System.Windows.Forms.RadioButton
    Friend WithEvents rbnGenerateWbsFromBand As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtExportDbfFileLocations As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
