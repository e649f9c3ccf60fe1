<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportP3MapActivityCodes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportP3MapActivityCodes))
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtCodeXMLFileLocation = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnSaveClose = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCodeRecordName = New System.Windows.Forms.TextBox()
        Me.txtActivityCodeName = New System.Windows.Forms.TextBox()
        Me.txtActivityCodeValueName = New System.Windows.Forms.TextBox()
        Me.txtActivityCodeDescriptionName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtActivityIDName = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbnCodesSeparate = New System.Windows.Forms.RadioButton()
        Me.rbnCodesEmbedded = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(138, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Activity Code Record Name"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(303, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Activity Search Code"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(308, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "DalreLia Field Name"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Activity Code Name"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(303, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(109, 26)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Activity Search Code Name"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 99)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Activity Code Value"
        '
        'txtCodeXMLFileLocation
        '
        Me.txtCodeXMLFileLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodeXMLFileLocation.Location = New System.Drawing.Point(7, 38)
        Me.txtCodeXMLFileLocation.Name = "txtCodeXMLFileLocation"
        Me.txtCodeXMLFileLocation.Size = New System.Drawing.Size(427, 20)
        Me.txtCodeXMLFileLocation.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(303, 99)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(109, 26)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Activity Search Code Value"
        '
        'btnSaveClose
        '
        Me.btnSaveClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveClose.Location = New System.Drawing.Point(357, 261)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(86, 26)
        Me.btnSaveClose.TabIndex = 8
        Me.btnSaveClose.Text = "Save && Close"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 131)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(125, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Activity Code Description"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(157, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = ".XML Field Name"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(303, 131)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(109, 26)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Activity Search Code Description"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "P3 Field Name"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.83057!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.16943!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 138.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCodeRecordName, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtActivityCodeName, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtActivityCodeValueName, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtActivityCodeDescriptionName, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtActivityIDName, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 22)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(440, 166)
        Me.TableLayoutPanel1.TabIndex = 37
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(303, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Activity ID"
        '
        'txtCodeRecordName
        '
        Me.txtCodeRecordName.Location = New System.Drawing.Point(156, 4)
        Me.txtCodeRecordName.Name = "txtCodeRecordName"
        Me.txtCodeRecordName.Size = New System.Drawing.Size(140, 20)
        Me.txtCodeRecordName.TabIndex = 1
        Me.txtCodeRecordName.Text = "Code"
        '
        'txtActivityCodeName
        '
        Me.txtActivityCodeName.Location = New System.Drawing.Point(156, 70)
        Me.txtActivityCodeName.Name = "txtActivityCodeName"
        Me.txtActivityCodeName.Size = New System.Drawing.Size(140, 20)
        Me.txtActivityCodeName.TabIndex = 3
        Me.txtActivityCodeName.Text = "Code"
        '
        'txtActivityCodeValueName
        '
        Me.txtActivityCodeValueName.Location = New System.Drawing.Point(156, 102)
        Me.txtActivityCodeValueName.Name = "txtActivityCodeValueName"
        Me.txtActivityCodeValueName.Size = New System.Drawing.Size(140, 20)
        Me.txtActivityCodeValueName.TabIndex = 4
        Me.txtActivityCodeValueName.Text = "Value"
        '
        'txtActivityCodeDescriptionName
        '
        Me.txtActivityCodeDescriptionName.Location = New System.Drawing.Point(156, 134)
        Me.txtActivityCodeDescriptionName.Name = "txtActivityCodeDescriptionName"
        Me.txtActivityCodeDescriptionName.Size = New System.Drawing.Size(140, 20)
        Me.txtActivityCodeDescriptionName.TabIndex = 5
        Me.txtActivityCodeDescriptionName.Text = "Description"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "Activity ID"
        '
        'txtActivityIDName
        '
        Me.txtActivityIDName.Location = New System.Drawing.Point(156, 36)
        Me.txtActivityIDName.Name = "txtActivityIDName"
        Me.txtActivityIDName.Size = New System.Drawing.Size(140, 20)
        Me.txtActivityIDName.TabIndex = 2
        Me.txtActivityIDName.Text = "ID"
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Location = New System.Drawing.Point(362, 14)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(72, 21)
        Me.btnBrowse.TabIndex = 7
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "*.mpp"
        Me.OpenFileDialog.Filter = "MS Project Files (*.mpp)|*.mpp|All Files (*.*)|*.*"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbnCodesSeparate)
        Me.GroupBox1.Controls.Add(Me.rbnCodesEmbedded)
        Me.GroupBox1.Controls.Add(Me.txtCodeXMLFileLocation)
        Me.GroupBox1.Controls.Add(Me.btnBrowse)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 194)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 64)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Activity Codes XML Data Location"
        '
        'rbnCodesSeparate
        '
        Me.rbnCodesSeparate.AutoSize = True
        Me.rbnCodesSeparate.Location = New System.Drawing.Point(185, 16)
        Me.rbnCodesSeparate.Name = "rbnCodesSeparate"
        Me.rbnCodesSeparate.Size = New System.Drawing.Size(157, 17)
        Me.rbnCodesSeparate.TabIndex = 8
        Me.rbnCodesSeparate.TabStop = True
        Me.rbnCodesSeparate.Text = "Stored in Separate XML File"
        Me.rbnCodesSeparate.UseVisualStyleBackColor = True
        '
        'rbnCodesEmbedded
        '
        Me.rbnCodesEmbedded.AutoSize = True
        Me.rbnCodesEmbedded.Location = New System.Drawing.Point(9, 16)
        Me.rbnCodesEmbedded.Name = "rbnCodesEmbedded"
        Me.rbnCodesEmbedded.Size = New System.Drawing.Size(170, 17)
        Me.rbnCodesEmbedded.TabIndex = 1
        Me.rbnCodesEmbedded.TabStop = True
        Me.rbnCodesEmbedded.Text = "Embeded in Activities XML File"
        Me.rbnCodesEmbedded.UseVisualStyleBackColor = True
        '
        'frmImportP3MapActivityCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(447, 291)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportP3MapActivityCodes"
        Me.Text = "Primavera P3 to DalreLia Import Activity Code Map"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtCodeXMLFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtCodeRecordName As System.Windows.Forms.TextBox
    Friend WithEvents txtActivityCodeName As System.Windows.Forms.TextBox
    Friend WithEvents txtActivityCodeValueName As System.Windows.Forms.TextBox
    Friend WithEvents txtActivityCodeDescriptionName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtActivityIDName As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnCodesSeparate As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCodesEmbedded As System.Windows.Forms.RadioButton
End Class
