<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportP6MapActivityCodes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportP6MapActivityCodes))
        Me.txtCodeXMLFileLocation = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnSaveClose = New System.Windows.Forms.Button()
        Me.txtActivityCodeRecordName = New System.Windows.Forms.TextBox()
        Me.txtActivityCodeDescriptionName = New System.Windows.Forms.TextBox()
        Me.txtActivityCodeTypeName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtActivityCodeIdName = New System.Windows.Forms.TextBox()
        Me.txtActivityCodeValueName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbnCodesSeparate = New System.Windows.Forms.RadioButton()
        Me.rbnCodesEmbedded = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCodeXMLFileLocation
        '
        Me.txtCodeXMLFileLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCodeXMLFileLocation.Location = New System.Drawing.Point(6, 41)
        Me.txtCodeXMLFileLocation.Name = "txtCodeXMLFileLocation"
        Me.txtCodeXMLFileLocation.Size = New System.Drawing.Size(500, 20)
        Me.txtCodeXMLFileLocation.TabIndex = 42
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(328, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Activity ID"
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
        'btnSaveClose
        '
        Me.btnSaveClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveClose.Location = New System.Drawing.Point(429, 290)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(86, 23)
        Me.btnSaveClose.TabIndex = 44
        Me.btnSaveClose.Text = "Save && Close"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'txtActivityCodeRecordName
        '
        Me.txtActivityCodeRecordName.Location = New System.Drawing.Point(180, 4)
        Me.txtActivityCodeRecordName.Name = "txtActivityCodeRecordName"
        Me.txtActivityCodeRecordName.Size = New System.Drawing.Size(141, 20)
        Me.txtActivityCodeRecordName.TabIndex = 1
        Me.txtActivityCodeRecordName.Text = "ActivityCode"
        '
        'txtActivityCodeDescriptionName
        '
        Me.txtActivityCodeDescriptionName.Location = New System.Drawing.Point(180, 134)
        Me.txtActivityCodeDescriptionName.Name = "txtActivityCodeDescriptionName"
        Me.txtActivityCodeDescriptionName.Size = New System.Drawing.Size(141, 20)
        Me.txtActivityCodeDescriptionName.TabIndex = 5
        Me.txtActivityCodeDescriptionName.Text = "Description"
        '
        'txtActivityCodeTypeName
        '
        Me.txtActivityCodeTypeName.Location = New System.Drawing.Point(180, 36)
        Me.txtActivityCodeTypeName.Name = "txtActivityCodeTypeName"
        Me.txtActivityCodeTypeName.Size = New System.Drawing.Size(141, 20)
        Me.txtActivityCodeTypeName.TabIndex = 2
        Me.txtActivityCodeTypeName.Text = "CodeTypeObjectId"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(335, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "DalreLia Field Name"
        '
        'txtActivityCodeIdName
        '
        Me.txtActivityCodeIdName.Location = New System.Drawing.Point(180, 70)
        Me.txtActivityCodeIdName.Name = "txtActivityCodeIdName"
        Me.txtActivityCodeIdName.Size = New System.Drawing.Size(141, 20)
        Me.txtActivityCodeIdName.TabIndex = 3
        Me.txtActivityCodeIdName.Text = "ObjectId"
        '
        'txtActivityCodeValueName
        '
        Me.txtActivityCodeValueName.Location = New System.Drawing.Point(180, 102)
        Me.txtActivityCodeValueName.Name = "txtActivityCodeValueName"
        Me.txtActivityCodeValueName.Size = New System.Drawing.Size(141, 20)
        Me.txtActivityCodeValueName.TabIndex = 4
        Me.txtActivityCodeValueName.Text = "CodeValue"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 13)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "Activity Code Type"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(328, 131)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(162, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Activity Search Code Description"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(328, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Activity Search Code"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "P6 Field Name"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Activity Code ID"
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Location = New System.Drawing.Point(434, 16)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(72, 21)
        Me.btnBrowse.TabIndex = 43
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(328, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(137, 13)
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
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(182, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 17)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = ".XML Field Name"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(328, 99)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(136, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Activity Search Code Value"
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
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.26829!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.73171!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 185.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtActivityCodeRecordName, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtActivityCodeIdName, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtActivityCodeValueName, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtActivityCodeDescriptionName, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtActivityCodeTypeName, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 43)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(512, 166)
        Me.TableLayoutPanel1.TabIndex = 45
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
        Me.GroupBox1.Location = New System.Drawing.Point(3, 215)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(512, 69)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Activity Codes XML Data Location"
        '
        'rbnCodesSeparate
        '
        Me.rbnCodesSeparate.AutoSize = True
        Me.rbnCodesSeparate.Location = New System.Drawing.Point(193, 17)
        Me.rbnCodesSeparate.Name = "rbnCodesSeparate"
        Me.rbnCodesSeparate.Size = New System.Drawing.Size(157, 17)
        Me.rbnCodesSeparate.TabIndex = 45
        Me.rbnCodesSeparate.TabStop = True
        Me.rbnCodesSeparate.Text = "Stored in Separate XML File"
        Me.rbnCodesSeparate.UseVisualStyleBackColor = True
        '
        'rbnCodesEmbedded
        '
        Me.rbnCodesEmbedded.AutoSize = True
        Me.rbnCodesEmbedded.Location = New System.Drawing.Point(7, 17)
        Me.rbnCodesEmbedded.Name = "rbnCodesEmbedded"
        Me.rbnCodesEmbedded.Size = New System.Drawing.Size(170, 17)
        Me.rbnCodesEmbedded.TabIndex = 44
        Me.rbnCodesEmbedded.TabStop = True
        Me.rbnCodesEmbedded.Text = "Embeded in Activities XML File"
        Me.rbnCodesEmbedded.UseVisualStyleBackColor = True
        '
        'frmImportP6MapActivityCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(522, 318)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportP6MapActivityCodes"
        Me.Text = "Primavera P6 to DalreLia Activity Codes Import Map"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCodeXMLFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents txtActivityCodeRecordName As System.Windows.Forms.TextBox
    Friend WithEvents txtActivityCodeDescriptionName As System.Windows.Forms.TextBox
    Friend WithEvents txtActivityCodeTypeName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtActivityCodeIdName As System.Windows.Forms.TextBox
    Friend WithEvents txtActivityCodeValueName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnCodesSeparate As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCodesEmbedded As System.Windows.Forms.RadioButton
End Class
