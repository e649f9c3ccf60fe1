Partial Class frmImportP3Map
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportP3Map))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.txtOD = New System.Windows.Forms.TextBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.txtRD = New System.Windows.Forms.TextBox
        Me.txtES = New System.Windows.Forms.TextBox
        Me.txtAS = New System.Windows.Forms.TextBox
        Me.txtEF = New System.Windows.Forms.TextBox
        Me.txtAF = New System.Windows.Forms.TextBox
        Me.txtCode1 = New System.Windows.Forms.TextBox
        Me.txtCode2 = New System.Windows.Forms.TextBox
        Me.txtCode3 = New System.Windows.Forms.TextBox
        Me.txtCode4 = New System.Windows.Forms.TextBox
        Me.txtCode5 = New System.Windows.Forms.TextBox
        Me.txtCode6 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblPrimary = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.gbxPrimary = New System.Windows.Forms.Panel
        Me.rbnNoLevel1 = New System.Windows.Forms.RadioButton
        Me.rbnCode6Level1 = New System.Windows.Forms.RadioButton
        Me.rbnCode5Level1 = New System.Windows.Forms.RadioButton
        Me.rbnCode4Level1 = New System.Windows.Forms.RadioButton
        Me.rbnCode3Level1 = New System.Windows.Forms.RadioButton
        Me.rbnCode2Level1 = New System.Windows.Forms.RadioButton
        Me.rbnCode1Level1 = New System.Windows.Forms.RadioButton
        Me.rbnNameLevel1 = New System.Windows.Forms.RadioButton
        Me.rbnSub1ActivityIDLevel1 = New System.Windows.Forms.RadioButton
        Me.rbnSub2ActivityIDLevel1 = New System.Windows.Forms.RadioButton
        Me.rbnSub3ActivityIDLevel1 = New System.Windows.Forms.RadioButton
        Me.rbnSub4ActivityIDLevel1 = New System.Windows.Forms.RadioButton
        Me.gbxLevel2 = New System.Windows.Forms.Panel
        Me.rbnNoLevel2 = New System.Windows.Forms.RadioButton
        Me.rbnCode6Level2 = New System.Windows.Forms.RadioButton
        Me.rbnCode5Level2 = New System.Windows.Forms.RadioButton
        Me.rbnCode4Level2 = New System.Windows.Forms.RadioButton
        Me.rbnCode3Level2 = New System.Windows.Forms.RadioButton
        Me.rbnCode2Level2 = New System.Windows.Forms.RadioButton
        Me.rbnCode1Level2 = New System.Windows.Forms.RadioButton
        Me.rbnNameLevel2 = New System.Windows.Forms.RadioButton
        Me.rbnSub3ActivityIDLevel2 = New System.Windows.Forms.RadioButton
        Me.rbnSub4ActivityIDLevel2 = New System.Windows.Forms.RadioButton
        Me.rbnSub2ActivityIDLevel2 = New System.Windows.Forms.RadioButton
        Me.rbnSub1ActivityIDLevel2 = New System.Windows.Forms.RadioButton
        Me.gbxLevel3 = New System.Windows.Forms.Panel
        Me.rbnNoLevel3 = New System.Windows.Forms.RadioButton
        Me.rbnCode6Level3 = New System.Windows.Forms.RadioButton
        Me.rbnCode5Level3 = New System.Windows.Forms.RadioButton
        Me.rbnCode4Level3 = New System.Windows.Forms.RadioButton
        Me.rbnCode3Level3 = New System.Windows.Forms.RadioButton
        Me.rbnCode2Level3 = New System.Windows.Forms.RadioButton
        Me.rbnCode1Level3 = New System.Windows.Forms.RadioButton
        Me.rbnSub1ActivityIDLevel3 = New System.Windows.Forms.RadioButton
        Me.rbnSub2ActivityIDLevel3 = New System.Windows.Forms.RadioButton
        Me.rbnSub3ActivityIDLevel3 = New System.Windows.Forms.RadioButton
        Me.rbnSub4ActivityIDLevel3 = New System.Windows.Forms.RadioButton
        Me.rbnNameLevel3 = New System.Windows.Forms.RadioButton
        Me.gbxLevel4 = New System.Windows.Forms.Panel
        Me.rbnNoLevel4 = New System.Windows.Forms.RadioButton
        Me.rbnCode6Level4 = New System.Windows.Forms.RadioButton
        Me.rbnCode5Level4 = New System.Windows.Forms.RadioButton
        Me.rbnCode4Level4 = New System.Windows.Forms.RadioButton
        Me.rbnCode3Level4 = New System.Windows.Forms.RadioButton
        Me.rbnCode2Level4 = New System.Windows.Forms.RadioButton
        Me.rbnCode1Level4 = New System.Windows.Forms.RadioButton
        Me.rbnNameLevel4 = New System.Windows.Forms.RadioButton
        Me.rbnSub1ActivityIDLevel4 = New System.Windows.Forms.RadioButton
        Me.rbnSub2ActivityIDLevel4 = New System.Windows.Forms.RadioButton
        Me.rbnSub3ActivityIDLevel4 = New System.Windows.Forms.RadioButton
        Me.rbnSub4ActivityIDLevel4 = New System.Windows.Forms.RadioButton
        Me.gbxLevel5 = New System.Windows.Forms.Panel
        Me.rbnNoLevel5 = New System.Windows.Forms.RadioButton
        Me.rbnCode6Level5 = New System.Windows.Forms.RadioButton
        Me.rbnCode5Level5 = New System.Windows.Forms.RadioButton
        Me.rbnCode4Level5 = New System.Windows.Forms.RadioButton
        Me.rbnCode3Level5 = New System.Windows.Forms.RadioButton
        Me.rbnCode2Level5 = New System.Windows.Forms.RadioButton
        Me.rbnCode1Level5 = New System.Windows.Forms.RadioButton
        Me.rbnNameLevel5 = New System.Windows.Forms.RadioButton
        Me.rbnSub1ActivityIDLevel5 = New System.Windows.Forms.RadioButton
        Me.rbnSub2ActivityIDLevel5 = New System.Windows.Forms.RadioButton
        Me.rbnSub3ActivityIDLevel5 = New System.Windows.Forms.RadioButton
        Me.rbnSub4ActivityIDLevel5 = New System.Windows.Forms.RadioButton
        Me.gbxLevel6 = New System.Windows.Forms.Panel
        Me.rbnNoLevel6 = New System.Windows.Forms.RadioButton
        Me.rbnCode6Level6 = New System.Windows.Forms.RadioButton
        Me.rbnCode4Level6 = New System.Windows.Forms.RadioButton
        Me.rbnCode3Level6 = New System.Windows.Forms.RadioButton
        Me.rbnCode2Level6 = New System.Windows.Forms.RadioButton
        Me.rbnCode1Level6 = New System.Windows.Forms.RadioButton
        Me.rbnNameLevel6 = New System.Windows.Forms.RadioButton
        Me.rbnSub1ActivityIDLevel6 = New System.Windows.Forms.RadioButton
        Me.rbnSub2ActivityIDLevel6 = New System.Windows.Forms.RadioButton
        Me.rbnSub3ActivityIDLevel6 = New System.Windows.Forms.RadioButton
        Me.rbnSub4ActivityIDLevel6 = New System.Windows.Forms.RadioButton
        Me.rbnCode5Level6 = New System.Windows.Forms.RadioButton
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkUseActivitySubFields = New System.Windows.Forms.CheckBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.gbxSubFieldforActivityID = New System.Windows.Forms.Panel
        Me.rbnUseCompleteFieldForActivityID = New System.Windows.Forms.RadioButton
        Me.rbnSubField4ForActivityID = New System.Windows.Forms.RadioButton
        Me.rbnSubField3ForActivityID = New System.Windows.Forms.RadioButton
        Me.rbnSubField2ForActivityID = New System.Windows.Forms.RadioButton
        Me.rbnSubField1ForActivityID = New System.Windows.Forms.RadioButton
        Me.Label59 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape22 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape21 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape20 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape19 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape18 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape17 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape16 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape15 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape14 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape13 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.btnSaveClose = New System.Windows.Forms.Button
        Me.chkBreakActivityIDInto3SubFields = New System.Windows.Forms.CheckBox
        Me.chkBreakActivityIDInto4SubFields = New System.Windows.Forms.CheckBox
        Me.btnImportWithMap = New System.Windows.Forms.Button
        Me.nudActivityField1End = New System.Windows.Forms.NumericUpDown
        Me.nudActivityField2End = New System.Windows.Forms.NumericUpDown
        Me.nudActivityField3End = New System.Windows.Forms.NumericUpDown
        Me.Label53 = New System.Windows.Forms.Label
        Me.chkUseDescriptionField = New System.Windows.Forms.CheckBox
        Me.nudDescriptionCharacters = New System.Windows.Forms.NumericUpDown
        Me.nudActivityField1Start = New System.Windows.Forms.NumericUpDown
        Me.nudActivityField2Start = New System.Windows.Forms.NumericUpDown
        Me.nudActivityField3Start = New System.Windows.Forms.NumericUpDown
        Me.nudActivityField4Start = New System.Windows.Forms.NumericUpDown
        Me.nudActivityField4End = New System.Windows.Forms.NumericUpDown
        Me.txtSuccessorsXMLFileLocation = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtActivitiesXMLFileLocation = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCodesXMLFileLocation = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnBrowseActivities = New System.Windows.Forms.Button
        Me.btnMapSuccessors = New System.Windows.Forms.Button
        Me.btnMapCodes = New System.Windows.Forms.Button
        Me.chkIncludeSuccessorRelationships = New System.Windows.Forms.CheckBox
        Me.chkIncludeActivityCodes = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbxPrimary.SuspendLayout()
        Me.gbxLevel2.SuspendLayout()
        Me.gbxLevel3.SuspendLayout()
        Me.gbxLevel4.SuspendLayout()
        Me.gbxLevel5.SuspendLayout()
        Me.gbxLevel6.SuspendLayout()
        Me.gbxSubFieldforActivityID.SuspendLayout()
        CType(Me.nudActivityField1End, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudActivityField2End, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudActivityField3End, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDescriptionCharacters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudActivityField1Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudActivityField2Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudActivityField3Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudActivityField4Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudActivityField4End, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.18719!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.81281!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 156.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label29, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label30, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label33, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label34, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label35, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label36, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label37, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label41, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label42, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label43, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label44, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label45, 2, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label46, 2, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDescription, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOD, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtID, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtRD, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtES, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAS, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtEF, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAF, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode1, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode2, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode3, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode4, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode5, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode6, 1, 13)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(21, 52)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 14
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.692307!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(338, 417)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Activity ID"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(183, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Activity ID"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Description"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(183, 102)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Activity Name"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 126)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Original Duration"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(183, 126)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Duration Days"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 150)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 23)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Remaining Duration"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(183, 150)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(127, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Remaining Duration Days"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 174)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(55, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Early Start"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 198)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Actual Start"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(183, 174)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(83, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Scheduled Start"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(183, 198)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(73, 13)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Updated Start"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 318)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Code 3"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 294)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Code 2"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 270)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Code 1"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(4, 222)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Early Finish"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(4, 246)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(67, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Actual Finish"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(183, 222)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(88, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Scheduled Finish"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(183, 246)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(78, 13)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Updated Finish"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 342)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(41, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Code 4"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(4, 366)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(41, 13)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Code 5"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(4, 390)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(41, 13)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Code 6"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(183, 270)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(78, 13)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Search Code 1"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(183, 294)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(78, 13)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Search Code 2"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(183, 318)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(78, 13)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Search Code 3"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(183, 342)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(78, 13)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Search Code 4"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(183, 366)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(78, 13)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Search Code 5"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(183, 390)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(78, 13)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Search Code 6"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(101, 105)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(75, 20)
        Me.txtDescription.TabIndex = 2
        Me.txtDescription.Text = "Description"
        '
        'txtOD
        '
        Me.txtOD.Location = New System.Drawing.Point(101, 129)
        Me.txtOD.Name = "txtOD"
        Me.txtOD.Size = New System.Drawing.Size(75, 20)
        Me.txtOD.TabIndex = 3
        Me.txtOD.Text = "OD"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(101, 4)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(75, 20)
        Me.txtID.TabIndex = 1
        Me.txtID.Text = "ID"
        '
        'txtRD
        '
        Me.txtRD.Location = New System.Drawing.Point(101, 153)
        Me.txtRD.Name = "txtRD"
        Me.txtRD.Size = New System.Drawing.Size(75, 20)
        Me.txtRD.TabIndex = 4
        Me.txtRD.Text = "RD"
        '
        'txtES
        '
        Me.txtES.Location = New System.Drawing.Point(101, 177)
        Me.txtES.Name = "txtES"
        Me.txtES.Size = New System.Drawing.Size(75, 20)
        Me.txtES.TabIndex = 5
        Me.txtES.Text = "ES"
        '
        'txtAS
        '
        Me.txtAS.Location = New System.Drawing.Point(101, 201)
        Me.txtAS.Name = "txtAS"
        Me.txtAS.Size = New System.Drawing.Size(75, 20)
        Me.txtAS.TabIndex = 6
        Me.txtAS.Text = "AS"
        '
        'txtEF
        '
        Me.txtEF.Location = New System.Drawing.Point(101, 225)
        Me.txtEF.Name = "txtEF"
        Me.txtEF.Size = New System.Drawing.Size(75, 20)
        Me.txtEF.TabIndex = 7
        Me.txtEF.Text = "EF"
        '
        'txtAF
        '
        Me.txtAF.Location = New System.Drawing.Point(101, 249)
        Me.txtAF.Name = "txtAF"
        Me.txtAF.Size = New System.Drawing.Size(75, 20)
        Me.txtAF.TabIndex = 8
        Me.txtAF.Text = "AF"
        '
        'txtCode1
        '
        Me.txtCode1.Location = New System.Drawing.Point(101, 273)
        Me.txtCode1.Name = "txtCode1"
        Me.txtCode1.Size = New System.Drawing.Size(75, 20)
        Me.txtCode1.TabIndex = 9
        '
        'txtCode2
        '
        Me.txtCode2.Location = New System.Drawing.Point(101, 297)
        Me.txtCode2.Name = "txtCode2"
        Me.txtCode2.Size = New System.Drawing.Size(75, 20)
        Me.txtCode2.TabIndex = 10
        '
        'txtCode3
        '
        Me.txtCode3.Location = New System.Drawing.Point(101, 321)
        Me.txtCode3.Name = "txtCode3"
        Me.txtCode3.Size = New System.Drawing.Size(75, 20)
        Me.txtCode3.TabIndex = 11
        '
        'txtCode4
        '
        Me.txtCode4.Location = New System.Drawing.Point(101, 345)
        Me.txtCode4.Name = "txtCode4"
        Me.txtCode4.Size = New System.Drawing.Size(75, 20)
        Me.txtCode4.TabIndex = 12
        '
        'txtCode5
        '
        Me.txtCode5.Location = New System.Drawing.Point(101, 369)
        Me.txtCode5.Name = "txtCode5"
        Me.txtCode5.Size = New System.Drawing.Size(75, 20)
        Me.txtCode5.TabIndex = 13
        '
        'txtCode6
        '
        Me.txtCode6.Location = New System.Drawing.Point(101, 393)
        Me.txtCode6.Name = "txtCode6"
        Me.txtCode6.Size = New System.Drawing.Size(75, 20)
        Me.txtCode6.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "P3 Field Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(211, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "DalreLia Field Name"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(140, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 41)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = ".XML Field Name"
        '
        'lblPrimary
        '
        Me.lblPrimary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrimary.Location = New System.Drawing.Point(362, 5)
        Me.lblPrimary.Name = "lblPrimary"
        Me.lblPrimary.Size = New System.Drawing.Size(60, 43)
        Me.lblPrimary.TabIndex = 0
        Me.lblPrimary.Text = "Primary Group Level 1"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(421, 5)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(60, 43)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Sub Group Level 2"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(480, 5)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(60, 43)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Sub Group Level 3"
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(539, 5)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(60, 43)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Sub Group Level 4"
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(598, 5)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(60, 43)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Sub Group Level 5"
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(657, 5)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(60, 43)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Sub Group Level 6"
        '
        'gbxPrimary
        '
        Me.gbxPrimary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxPrimary.Controls.Add(Me.rbnNoLevel1)
        Me.gbxPrimary.Controls.Add(Me.rbnCode6Level1)
        Me.gbxPrimary.Controls.Add(Me.rbnCode5Level1)
        Me.gbxPrimary.Controls.Add(Me.rbnCode4Level1)
        Me.gbxPrimary.Controls.Add(Me.rbnCode3Level1)
        Me.gbxPrimary.Controls.Add(Me.rbnCode2Level1)
        Me.gbxPrimary.Controls.Add(Me.rbnCode1Level1)
        Me.gbxPrimary.Controls.Add(Me.rbnNameLevel1)
        Me.gbxPrimary.Controls.Add(Me.rbnSub1ActivityIDLevel1)
        Me.gbxPrimary.Controls.Add(Me.rbnSub2ActivityIDLevel1)
        Me.gbxPrimary.Controls.Add(Me.rbnSub3ActivityIDLevel1)
        Me.gbxPrimary.Controls.Add(Me.rbnSub4ActivityIDLevel1)
        Me.gbxPrimary.Location = New System.Drawing.Point(365, 51)
        Me.gbxPrimary.Name = "gbxPrimary"
        Me.gbxPrimary.Size = New System.Drawing.Size(31, 463)
        Me.gbxPrimary.TabIndex = 10
        '
        'rbnNoLevel1
        '
        Me.rbnNoLevel1.AutoSize = True
        Me.rbnNoLevel1.Location = New System.Drawing.Point(9, 441)
        Me.rbnNoLevel1.Name = "rbnNoLevel1"
        Me.rbnNoLevel1.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel1.TabIndex = 52
        Me.rbnNoLevel1.TabStop = True
        Me.rbnNoLevel1.UseVisualStyleBackColor = True
        '
        'rbnCode6Level1
        '
        Me.rbnCode6Level1.AutoSize = True
        Me.rbnCode6Level1.Location = New System.Drawing.Point(9, 396)
        Me.rbnCode6Level1.Name = "rbnCode6Level1"
        Me.rbnCode6Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level1.TabIndex = 51
        Me.rbnCode6Level1.TabStop = True
        Me.rbnCode6Level1.UseVisualStyleBackColor = True
        '
        'rbnCode5Level1
        '
        Me.rbnCode5Level1.AutoSize = True
        Me.rbnCode5Level1.Location = New System.Drawing.Point(9, 372)
        Me.rbnCode5Level1.Name = "rbnCode5Level1"
        Me.rbnCode5Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level1.TabIndex = 50
        Me.rbnCode5Level1.TabStop = True
        Me.rbnCode5Level1.UseVisualStyleBackColor = True
        '
        'rbnCode4Level1
        '
        Me.rbnCode4Level1.AutoSize = True
        Me.rbnCode4Level1.Location = New System.Drawing.Point(9, 346)
        Me.rbnCode4Level1.Name = "rbnCode4Level1"
        Me.rbnCode4Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level1.TabIndex = 49
        Me.rbnCode4Level1.TabStop = True
        Me.rbnCode4Level1.UseVisualStyleBackColor = True
        '
        'rbnCode3Level1
        '
        Me.rbnCode3Level1.AutoSize = True
        Me.rbnCode3Level1.Location = New System.Drawing.Point(9, 321)
        Me.rbnCode3Level1.Name = "rbnCode3Level1"
        Me.rbnCode3Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level1.TabIndex = 48
        Me.rbnCode3Level1.TabStop = True
        Me.rbnCode3Level1.UseVisualStyleBackColor = True
        '
        'rbnCode2Level1
        '
        Me.rbnCode2Level1.AutoSize = True
        Me.rbnCode2Level1.Location = New System.Drawing.Point(9, 297)
        Me.rbnCode2Level1.Name = "rbnCode2Level1"
        Me.rbnCode2Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level1.TabIndex = 47
        Me.rbnCode2Level1.TabStop = True
        Me.rbnCode2Level1.UseVisualStyleBackColor = True
        '
        'rbnCode1Level1
        '
        Me.rbnCode1Level1.AutoSize = True
        Me.rbnCode1Level1.Location = New System.Drawing.Point(9, 273)
        Me.rbnCode1Level1.Name = "rbnCode1Level1"
        Me.rbnCode1Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level1.TabIndex = 46
        Me.rbnCode1Level1.TabStop = True
        Me.rbnCode1Level1.UseVisualStyleBackColor = True
        '
        'rbnNameLevel1
        '
        Me.rbnNameLevel1.AutoSize = True
        Me.rbnNameLevel1.Location = New System.Drawing.Point(9, 108)
        Me.rbnNameLevel1.Name = "rbnNameLevel1"
        Me.rbnNameLevel1.Size = New System.Drawing.Size(14, 13)
        Me.rbnNameLevel1.TabIndex = 45
        Me.rbnNameLevel1.TabStop = True
        Me.rbnNameLevel1.UseVisualStyleBackColor = True
        '
        'rbnSub1ActivityIDLevel1
        '
        Me.rbnSub1ActivityIDLevel1.AutoSize = True
        Me.rbnSub1ActivityIDLevel1.Location = New System.Drawing.Point(9, 24)
        Me.rbnSub1ActivityIDLevel1.Name = "rbnSub1ActivityIDLevel1"
        Me.rbnSub1ActivityIDLevel1.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub1ActivityIDLevel1.TabIndex = 41
        Me.rbnSub1ActivityIDLevel1.TabStop = True
        Me.rbnSub1ActivityIDLevel1.UseVisualStyleBackColor = True
        '
        'rbnSub2ActivityIDLevel1
        '
        Me.rbnSub2ActivityIDLevel1.AutoSize = True
        Me.rbnSub2ActivityIDLevel1.Location = New System.Drawing.Point(9, 43)
        Me.rbnSub2ActivityIDLevel1.Name = "rbnSub2ActivityIDLevel1"
        Me.rbnSub2ActivityIDLevel1.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub2ActivityIDLevel1.TabIndex = 42
        Me.rbnSub2ActivityIDLevel1.TabStop = True
        Me.rbnSub2ActivityIDLevel1.UseVisualStyleBackColor = True
        '
        'rbnSub3ActivityIDLevel1
        '
        Me.rbnSub3ActivityIDLevel1.AutoSize = True
        Me.rbnSub3ActivityIDLevel1.Location = New System.Drawing.Point(9, 65)
        Me.rbnSub3ActivityIDLevel1.Name = "rbnSub3ActivityIDLevel1"
        Me.rbnSub3ActivityIDLevel1.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub3ActivityIDLevel1.TabIndex = 43
        Me.rbnSub3ActivityIDLevel1.TabStop = True
        Me.rbnSub3ActivityIDLevel1.UseVisualStyleBackColor = True
        '
        'rbnSub4ActivityIDLevel1
        '
        Me.rbnSub4ActivityIDLevel1.AutoSize = True
        Me.rbnSub4ActivityIDLevel1.Location = New System.Drawing.Point(9, 85)
        Me.rbnSub4ActivityIDLevel1.Name = "rbnSub4ActivityIDLevel1"
        Me.rbnSub4ActivityIDLevel1.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub4ActivityIDLevel1.TabIndex = 44
        Me.rbnSub4ActivityIDLevel1.TabStop = True
        Me.rbnSub4ActivityIDLevel1.UseVisualStyleBackColor = True
        '
        'gbxLevel2
        '
        Me.gbxLevel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxLevel2.Controls.Add(Me.rbnNoLevel2)
        Me.gbxLevel2.Controls.Add(Me.rbnCode6Level2)
        Me.gbxLevel2.Controls.Add(Me.rbnCode5Level2)
        Me.gbxLevel2.Controls.Add(Me.rbnCode4Level2)
        Me.gbxLevel2.Controls.Add(Me.rbnCode3Level2)
        Me.gbxLevel2.Controls.Add(Me.rbnCode2Level2)
        Me.gbxLevel2.Controls.Add(Me.rbnCode1Level2)
        Me.gbxLevel2.Controls.Add(Me.rbnNameLevel2)
        Me.gbxLevel2.Controls.Add(Me.rbnSub3ActivityIDLevel2)
        Me.gbxLevel2.Controls.Add(Me.rbnSub4ActivityIDLevel2)
        Me.gbxLevel2.Controls.Add(Me.rbnSub2ActivityIDLevel2)
        Me.gbxLevel2.Controls.Add(Me.rbnSub1ActivityIDLevel2)
        Me.gbxLevel2.Location = New System.Drawing.Point(424, 51)
        Me.gbxLevel2.Name = "gbxLevel2"
        Me.gbxLevel2.Size = New System.Drawing.Size(31, 463)
        Me.gbxLevel2.TabIndex = 11
        '
        'rbnNoLevel2
        '
        Me.rbnNoLevel2.AutoSize = True
        Me.rbnNoLevel2.Location = New System.Drawing.Point(9, 441)
        Me.rbnNoLevel2.Name = "rbnNoLevel2"
        Me.rbnNoLevel2.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel2.TabIndex = 72
        Me.rbnNoLevel2.TabStop = True
        Me.rbnNoLevel2.UseVisualStyleBackColor = True
        '
        'rbnCode6Level2
        '
        Me.rbnCode6Level2.AutoSize = True
        Me.rbnCode6Level2.Location = New System.Drawing.Point(9, 396)
        Me.rbnCode6Level2.Name = "rbnCode6Level2"
        Me.rbnCode6Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level2.TabIndex = 71
        Me.rbnCode6Level2.TabStop = True
        Me.rbnCode6Level2.UseVisualStyleBackColor = True
        '
        'rbnCode5Level2
        '
        Me.rbnCode5Level2.AutoSize = True
        Me.rbnCode5Level2.Location = New System.Drawing.Point(9, 372)
        Me.rbnCode5Level2.Name = "rbnCode5Level2"
        Me.rbnCode5Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level2.TabIndex = 70
        Me.rbnCode5Level2.TabStop = True
        Me.rbnCode5Level2.UseVisualStyleBackColor = True
        '
        'rbnCode4Level2
        '
        Me.rbnCode4Level2.AutoSize = True
        Me.rbnCode4Level2.Location = New System.Drawing.Point(9, 346)
        Me.rbnCode4Level2.Name = "rbnCode4Level2"
        Me.rbnCode4Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level2.TabIndex = 69
        Me.rbnCode4Level2.TabStop = True
        Me.rbnCode4Level2.UseVisualStyleBackColor = True
        '
        'rbnCode3Level2
        '
        Me.rbnCode3Level2.AutoSize = True
        Me.rbnCode3Level2.Location = New System.Drawing.Point(9, 321)
        Me.rbnCode3Level2.Name = "rbnCode3Level2"
        Me.rbnCode3Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level2.TabIndex = 68
        Me.rbnCode3Level2.TabStop = True
        Me.rbnCode3Level2.UseVisualStyleBackColor = True
        '
        'rbnCode2Level2
        '
        Me.rbnCode2Level2.AutoSize = True
        Me.rbnCode2Level2.Location = New System.Drawing.Point(9, 297)
        Me.rbnCode2Level2.Name = "rbnCode2Level2"
        Me.rbnCode2Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level2.TabIndex = 67
        Me.rbnCode2Level2.TabStop = True
        Me.rbnCode2Level2.UseVisualStyleBackColor = True
        '
        'rbnCode1Level2
        '
        Me.rbnCode1Level2.AutoSize = True
        Me.rbnCode1Level2.Location = New System.Drawing.Point(9, 273)
        Me.rbnCode1Level2.Name = "rbnCode1Level2"
        Me.rbnCode1Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level2.TabIndex = 66
        Me.rbnCode1Level2.TabStop = True
        Me.rbnCode1Level2.UseVisualStyleBackColor = True
        '
        'rbnNameLevel2
        '
        Me.rbnNameLevel2.AutoSize = True
        Me.rbnNameLevel2.Location = New System.Drawing.Point(9, 108)
        Me.rbnNameLevel2.Name = "rbnNameLevel2"
        Me.rbnNameLevel2.Size = New System.Drawing.Size(14, 13)
        Me.rbnNameLevel2.TabIndex = 65
        Me.rbnNameLevel2.TabStop = True
        Me.rbnNameLevel2.UseVisualStyleBackColor = True
        '
        'rbnSub3ActivityIDLevel2
        '
        Me.rbnSub3ActivityIDLevel2.AutoSize = True
        Me.rbnSub3ActivityIDLevel2.Location = New System.Drawing.Point(9, 65)
        Me.rbnSub3ActivityIDLevel2.Name = "rbnSub3ActivityIDLevel2"
        Me.rbnSub3ActivityIDLevel2.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub3ActivityIDLevel2.TabIndex = 63
        Me.rbnSub3ActivityIDLevel2.TabStop = True
        Me.rbnSub3ActivityIDLevel2.UseVisualStyleBackColor = True
        '
        'rbnSub4ActivityIDLevel2
        '
        Me.rbnSub4ActivityIDLevel2.AutoSize = True
        Me.rbnSub4ActivityIDLevel2.Location = New System.Drawing.Point(9, 85)
        Me.rbnSub4ActivityIDLevel2.Name = "rbnSub4ActivityIDLevel2"
        Me.rbnSub4ActivityIDLevel2.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub4ActivityIDLevel2.TabIndex = 64
        Me.rbnSub4ActivityIDLevel2.TabStop = True
        Me.rbnSub4ActivityIDLevel2.UseVisualStyleBackColor = True
        '
        'rbnSub2ActivityIDLevel2
        '
        Me.rbnSub2ActivityIDLevel2.AutoSize = True
        Me.rbnSub2ActivityIDLevel2.Location = New System.Drawing.Point(9, 43)
        Me.rbnSub2ActivityIDLevel2.Name = "rbnSub2ActivityIDLevel2"
        Me.rbnSub2ActivityIDLevel2.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub2ActivityIDLevel2.TabIndex = 62
        Me.rbnSub2ActivityIDLevel2.TabStop = True
        Me.rbnSub2ActivityIDLevel2.UseVisualStyleBackColor = True
        '
        'rbnSub1ActivityIDLevel2
        '
        Me.rbnSub1ActivityIDLevel2.AutoSize = True
        Me.rbnSub1ActivityIDLevel2.Location = New System.Drawing.Point(9, 24)
        Me.rbnSub1ActivityIDLevel2.Name = "rbnSub1ActivityIDLevel2"
        Me.rbnSub1ActivityIDLevel2.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub1ActivityIDLevel2.TabIndex = 61
        Me.rbnSub1ActivityIDLevel2.TabStop = True
        Me.rbnSub1ActivityIDLevel2.UseVisualStyleBackColor = True
        '
        'gbxLevel3
        '
        Me.gbxLevel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxLevel3.Controls.Add(Me.rbnNoLevel3)
        Me.gbxLevel3.Controls.Add(Me.rbnCode6Level3)
        Me.gbxLevel3.Controls.Add(Me.rbnCode5Level3)
        Me.gbxLevel3.Controls.Add(Me.rbnCode4Level3)
        Me.gbxLevel3.Controls.Add(Me.rbnCode3Level3)
        Me.gbxLevel3.Controls.Add(Me.rbnCode2Level3)
        Me.gbxLevel3.Controls.Add(Me.rbnCode1Level3)
        Me.gbxLevel3.Controls.Add(Me.rbnSub1ActivityIDLevel3)
        Me.gbxLevel3.Controls.Add(Me.rbnSub2ActivityIDLevel3)
        Me.gbxLevel3.Controls.Add(Me.rbnSub3ActivityIDLevel3)
        Me.gbxLevel3.Controls.Add(Me.rbnSub4ActivityIDLevel3)
        Me.gbxLevel3.Controls.Add(Me.rbnNameLevel3)
        Me.gbxLevel3.Location = New System.Drawing.Point(483, 51)
        Me.gbxLevel3.Name = "gbxLevel3"
        Me.gbxLevel3.Size = New System.Drawing.Size(31, 463)
        Me.gbxLevel3.TabIndex = 12
        '
        'rbnNoLevel3
        '
        Me.rbnNoLevel3.AutoSize = True
        Me.rbnNoLevel3.Location = New System.Drawing.Point(9, 441)
        Me.rbnNoLevel3.Name = "rbnNoLevel3"
        Me.rbnNoLevel3.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel3.TabIndex = 92
        Me.rbnNoLevel3.TabStop = True
        Me.rbnNoLevel3.UseVisualStyleBackColor = True
        '
        'rbnCode6Level3
        '
        Me.rbnCode6Level3.AutoSize = True
        Me.rbnCode6Level3.Location = New System.Drawing.Point(9, 396)
        Me.rbnCode6Level3.Name = "rbnCode6Level3"
        Me.rbnCode6Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level3.TabIndex = 91
        Me.rbnCode6Level3.TabStop = True
        Me.rbnCode6Level3.UseVisualStyleBackColor = True
        '
        'rbnCode5Level3
        '
        Me.rbnCode5Level3.AutoSize = True
        Me.rbnCode5Level3.Location = New System.Drawing.Point(9, 372)
        Me.rbnCode5Level3.Name = "rbnCode5Level3"
        Me.rbnCode5Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level3.TabIndex = 90
        Me.rbnCode5Level3.TabStop = True
        Me.rbnCode5Level3.UseVisualStyleBackColor = True
        '
        'rbnCode4Level3
        '
        Me.rbnCode4Level3.AutoSize = True
        Me.rbnCode4Level3.Location = New System.Drawing.Point(9, 346)
        Me.rbnCode4Level3.Name = "rbnCode4Level3"
        Me.rbnCode4Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level3.TabIndex = 89
        Me.rbnCode4Level3.TabStop = True
        Me.rbnCode4Level3.UseVisualStyleBackColor = True
        '
        'rbnCode3Level3
        '
        Me.rbnCode3Level3.AutoSize = True
        Me.rbnCode3Level3.Location = New System.Drawing.Point(9, 321)
        Me.rbnCode3Level3.Name = "rbnCode3Level3"
        Me.rbnCode3Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level3.TabIndex = 88
        Me.rbnCode3Level3.TabStop = True
        Me.rbnCode3Level3.UseVisualStyleBackColor = True
        '
        'rbnCode2Level3
        '
        Me.rbnCode2Level3.AutoSize = True
        Me.rbnCode2Level3.Location = New System.Drawing.Point(9, 297)
        Me.rbnCode2Level3.Name = "rbnCode2Level3"
        Me.rbnCode2Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level3.TabIndex = 87
        Me.rbnCode2Level3.TabStop = True
        Me.rbnCode2Level3.UseVisualStyleBackColor = True
        '
        'rbnCode1Level3
        '
        Me.rbnCode1Level3.AutoSize = True
        Me.rbnCode1Level3.Location = New System.Drawing.Point(9, 273)
        Me.rbnCode1Level3.Name = "rbnCode1Level3"
        Me.rbnCode1Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level3.TabIndex = 86
        Me.rbnCode1Level3.TabStop = True
        Me.rbnCode1Level3.UseVisualStyleBackColor = True
        '
        'rbnSub1ActivityIDLevel3
        '
        Me.rbnSub1ActivityIDLevel3.AutoSize = True
        Me.rbnSub1ActivityIDLevel3.Location = New System.Drawing.Point(9, 24)
        Me.rbnSub1ActivityIDLevel3.Name = "rbnSub1ActivityIDLevel3"
        Me.rbnSub1ActivityIDLevel3.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub1ActivityIDLevel3.TabIndex = 81
        Me.rbnSub1ActivityIDLevel3.TabStop = True
        Me.rbnSub1ActivityIDLevel3.UseVisualStyleBackColor = True
        '
        'rbnSub2ActivityIDLevel3
        '
        Me.rbnSub2ActivityIDLevel3.AutoSize = True
        Me.rbnSub2ActivityIDLevel3.Location = New System.Drawing.Point(9, 43)
        Me.rbnSub2ActivityIDLevel3.Name = "rbnSub2ActivityIDLevel3"
        Me.rbnSub2ActivityIDLevel3.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub2ActivityIDLevel3.TabIndex = 82
        Me.rbnSub2ActivityIDLevel3.TabStop = True
        Me.rbnSub2ActivityIDLevel3.UseVisualStyleBackColor = True
        '
        'rbnSub3ActivityIDLevel3
        '
        Me.rbnSub3ActivityIDLevel3.AutoSize = True
        Me.rbnSub3ActivityIDLevel3.Location = New System.Drawing.Point(9, 65)
        Me.rbnSub3ActivityIDLevel3.Name = "rbnSub3ActivityIDLevel3"
        Me.rbnSub3ActivityIDLevel3.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub3ActivityIDLevel3.TabIndex = 83
        Me.rbnSub3ActivityIDLevel3.TabStop = True
        Me.rbnSub3ActivityIDLevel3.UseVisualStyleBackColor = True
        '
        'rbnSub4ActivityIDLevel3
        '
        Me.rbnSub4ActivityIDLevel3.AutoSize = True
        Me.rbnSub4ActivityIDLevel3.Location = New System.Drawing.Point(9, 85)
        Me.rbnSub4ActivityIDLevel3.Name = "rbnSub4ActivityIDLevel3"
        Me.rbnSub4ActivityIDLevel3.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub4ActivityIDLevel3.TabIndex = 84
        Me.rbnSub4ActivityIDLevel3.TabStop = True
        Me.rbnSub4ActivityIDLevel3.UseVisualStyleBackColor = True
        '
        'rbnNameLevel3
        '
        Me.rbnNameLevel3.AutoSize = True
        Me.rbnNameLevel3.Location = New System.Drawing.Point(9, 108)
        Me.rbnNameLevel3.Name = "rbnNameLevel3"
        Me.rbnNameLevel3.Size = New System.Drawing.Size(14, 13)
        Me.rbnNameLevel3.TabIndex = 85
        Me.rbnNameLevel3.TabStop = True
        Me.rbnNameLevel3.UseVisualStyleBackColor = True
        '
        'gbxLevel4
        '
        Me.gbxLevel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxLevel4.Controls.Add(Me.rbnNoLevel4)
        Me.gbxLevel4.Controls.Add(Me.rbnCode6Level4)
        Me.gbxLevel4.Controls.Add(Me.rbnCode5Level4)
        Me.gbxLevel4.Controls.Add(Me.rbnCode4Level4)
        Me.gbxLevel4.Controls.Add(Me.rbnCode3Level4)
        Me.gbxLevel4.Controls.Add(Me.rbnCode2Level4)
        Me.gbxLevel4.Controls.Add(Me.rbnCode1Level4)
        Me.gbxLevel4.Controls.Add(Me.rbnNameLevel4)
        Me.gbxLevel4.Controls.Add(Me.rbnSub1ActivityIDLevel4)
        Me.gbxLevel4.Controls.Add(Me.rbnSub2ActivityIDLevel4)
        Me.gbxLevel4.Controls.Add(Me.rbnSub3ActivityIDLevel4)
        Me.gbxLevel4.Controls.Add(Me.rbnSub4ActivityIDLevel4)
        Me.gbxLevel4.Location = New System.Drawing.Point(542, 51)
        Me.gbxLevel4.Name = "gbxLevel4"
        Me.gbxLevel4.Size = New System.Drawing.Size(31, 463)
        Me.gbxLevel4.TabIndex = 13
        '
        'rbnNoLevel4
        '
        Me.rbnNoLevel4.AutoSize = True
        Me.rbnNoLevel4.Location = New System.Drawing.Point(9, 441)
        Me.rbnNoLevel4.Name = "rbnNoLevel4"
        Me.rbnNoLevel4.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel4.TabIndex = 111
        Me.rbnNoLevel4.TabStop = True
        Me.rbnNoLevel4.UseVisualStyleBackColor = True
        '
        'rbnCode6Level4
        '
        Me.rbnCode6Level4.AutoSize = True
        Me.rbnCode6Level4.Location = New System.Drawing.Point(9, 396)
        Me.rbnCode6Level4.Name = "rbnCode6Level4"
        Me.rbnCode6Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level4.TabIndex = 110
        Me.rbnCode6Level4.TabStop = True
        Me.rbnCode6Level4.UseVisualStyleBackColor = True
        '
        'rbnCode5Level4
        '
        Me.rbnCode5Level4.AutoSize = True
        Me.rbnCode5Level4.Location = New System.Drawing.Point(9, 372)
        Me.rbnCode5Level4.Name = "rbnCode5Level4"
        Me.rbnCode5Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level4.TabIndex = 109
        Me.rbnCode5Level4.TabStop = True
        Me.rbnCode5Level4.UseVisualStyleBackColor = True
        '
        'rbnCode4Level4
        '
        Me.rbnCode4Level4.AutoSize = True
        Me.rbnCode4Level4.Location = New System.Drawing.Point(9, 346)
        Me.rbnCode4Level4.Name = "rbnCode4Level4"
        Me.rbnCode4Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level4.TabIndex = 108
        Me.rbnCode4Level4.TabStop = True
        Me.rbnCode4Level4.UseVisualStyleBackColor = True
        '
        'rbnCode3Level4
        '
        Me.rbnCode3Level4.AutoSize = True
        Me.rbnCode3Level4.Location = New System.Drawing.Point(9, 321)
        Me.rbnCode3Level4.Name = "rbnCode3Level4"
        Me.rbnCode3Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level4.TabIndex = 107
        Me.rbnCode3Level4.TabStop = True
        Me.rbnCode3Level4.UseVisualStyleBackColor = True
        '
        'rbnCode2Level4
        '
        Me.rbnCode2Level4.AutoSize = True
        Me.rbnCode2Level4.Location = New System.Drawing.Point(9, 297)
        Me.rbnCode2Level4.Name = "rbnCode2Level4"
        Me.rbnCode2Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level4.TabIndex = 106
        Me.rbnCode2Level4.TabStop = True
        Me.rbnCode2Level4.UseVisualStyleBackColor = True
        '
        'rbnCode1Level4
        '
        Me.rbnCode1Level4.AutoSize = True
        Me.rbnCode1Level4.Location = New System.Drawing.Point(9, 273)
        Me.rbnCode1Level4.Name = "rbnCode1Level4"
        Me.rbnCode1Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level4.TabIndex = 105
        Me.rbnCode1Level4.TabStop = True
        Me.rbnCode1Level4.UseVisualStyleBackColor = True
        '
        'rbnNameLevel4
        '
        Me.rbnNameLevel4.AutoSize = True
        Me.rbnNameLevel4.Location = New System.Drawing.Point(9, 108)
        Me.rbnNameLevel4.Name = "rbnNameLevel4"
        Me.rbnNameLevel4.Size = New System.Drawing.Size(14, 13)
        Me.rbnNameLevel4.TabIndex = 104
        Me.rbnNameLevel4.TabStop = True
        Me.rbnNameLevel4.UseVisualStyleBackColor = True
        '
        'rbnSub1ActivityIDLevel4
        '
        Me.rbnSub1ActivityIDLevel4.AutoSize = True
        Me.rbnSub1ActivityIDLevel4.Location = New System.Drawing.Point(9, 24)
        Me.rbnSub1ActivityIDLevel4.Name = "rbnSub1ActivityIDLevel4"
        Me.rbnSub1ActivityIDLevel4.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub1ActivityIDLevel4.TabIndex = 100
        Me.rbnSub1ActivityIDLevel4.TabStop = True
        Me.rbnSub1ActivityIDLevel4.UseVisualStyleBackColor = True
        '
        'rbnSub2ActivityIDLevel4
        '
        Me.rbnSub2ActivityIDLevel4.AutoSize = True
        Me.rbnSub2ActivityIDLevel4.Location = New System.Drawing.Point(9, 43)
        Me.rbnSub2ActivityIDLevel4.Name = "rbnSub2ActivityIDLevel4"
        Me.rbnSub2ActivityIDLevel4.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub2ActivityIDLevel4.TabIndex = 101
        Me.rbnSub2ActivityIDLevel4.TabStop = True
        Me.rbnSub2ActivityIDLevel4.UseVisualStyleBackColor = True
        '
        'rbnSub3ActivityIDLevel4
        '
        Me.rbnSub3ActivityIDLevel4.AutoSize = True
        Me.rbnSub3ActivityIDLevel4.Location = New System.Drawing.Point(9, 65)
        Me.rbnSub3ActivityIDLevel4.Name = "rbnSub3ActivityIDLevel4"
        Me.rbnSub3ActivityIDLevel4.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub3ActivityIDLevel4.TabIndex = 102
        Me.rbnSub3ActivityIDLevel4.TabStop = True
        Me.rbnSub3ActivityIDLevel4.UseVisualStyleBackColor = True
        '
        'rbnSub4ActivityIDLevel4
        '
        Me.rbnSub4ActivityIDLevel4.AutoSize = True
        Me.rbnSub4ActivityIDLevel4.Location = New System.Drawing.Point(9, 85)
        Me.rbnSub4ActivityIDLevel4.Name = "rbnSub4ActivityIDLevel4"
        Me.rbnSub4ActivityIDLevel4.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub4ActivityIDLevel4.TabIndex = 103
        Me.rbnSub4ActivityIDLevel4.TabStop = True
        Me.rbnSub4ActivityIDLevel4.UseVisualStyleBackColor = True
        '
        'gbxLevel5
        '
        Me.gbxLevel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxLevel5.Controls.Add(Me.rbnNoLevel5)
        Me.gbxLevel5.Controls.Add(Me.rbnCode6Level5)
        Me.gbxLevel5.Controls.Add(Me.rbnCode5Level5)
        Me.gbxLevel5.Controls.Add(Me.rbnCode4Level5)
        Me.gbxLevel5.Controls.Add(Me.rbnCode3Level5)
        Me.gbxLevel5.Controls.Add(Me.rbnCode2Level5)
        Me.gbxLevel5.Controls.Add(Me.rbnCode1Level5)
        Me.gbxLevel5.Controls.Add(Me.rbnNameLevel5)
        Me.gbxLevel5.Controls.Add(Me.rbnSub1ActivityIDLevel5)
        Me.gbxLevel5.Controls.Add(Me.rbnSub2ActivityIDLevel5)
        Me.gbxLevel5.Controls.Add(Me.rbnSub3ActivityIDLevel5)
        Me.gbxLevel5.Controls.Add(Me.rbnSub4ActivityIDLevel5)
        Me.gbxLevel5.Location = New System.Drawing.Point(601, 51)
        Me.gbxLevel5.Name = "gbxLevel5"
        Me.gbxLevel5.Size = New System.Drawing.Size(31, 463)
        Me.gbxLevel5.TabIndex = 14
        '
        'rbnNoLevel5
        '
        Me.rbnNoLevel5.AutoSize = True
        Me.rbnNoLevel5.Location = New System.Drawing.Point(9, 441)
        Me.rbnNoLevel5.Name = "rbnNoLevel5"
        Me.rbnNoLevel5.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel5.TabIndex = 131
        Me.rbnNoLevel5.TabStop = True
        Me.rbnNoLevel5.UseVisualStyleBackColor = True
        '
        'rbnCode6Level5
        '
        Me.rbnCode6Level5.AutoSize = True
        Me.rbnCode6Level5.Location = New System.Drawing.Point(9, 396)
        Me.rbnCode6Level5.Name = "rbnCode6Level5"
        Me.rbnCode6Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level5.TabIndex = 130
        Me.rbnCode6Level5.TabStop = True
        Me.rbnCode6Level5.UseVisualStyleBackColor = True
        '
        'rbnCode5Level5
        '
        Me.rbnCode5Level5.AutoSize = True
        Me.rbnCode5Level5.Location = New System.Drawing.Point(9, 372)
        Me.rbnCode5Level5.Name = "rbnCode5Level5"
        Me.rbnCode5Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level5.TabIndex = 129
        Me.rbnCode5Level5.TabStop = True
        Me.rbnCode5Level5.UseVisualStyleBackColor = True
        '
        'rbnCode4Level5
        '
        Me.rbnCode4Level5.AutoSize = True
        Me.rbnCode4Level5.Location = New System.Drawing.Point(9, 346)
        Me.rbnCode4Level5.Name = "rbnCode4Level5"
        Me.rbnCode4Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level5.TabIndex = 128
        Me.rbnCode4Level5.TabStop = True
        Me.rbnCode4Level5.UseVisualStyleBackColor = True
        '
        'rbnCode3Level5
        '
        Me.rbnCode3Level5.AutoSize = True
        Me.rbnCode3Level5.Location = New System.Drawing.Point(9, 321)
        Me.rbnCode3Level5.Name = "rbnCode3Level5"
        Me.rbnCode3Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level5.TabIndex = 127
        Me.rbnCode3Level5.TabStop = True
        Me.rbnCode3Level5.UseVisualStyleBackColor = True
        '
        'rbnCode2Level5
        '
        Me.rbnCode2Level5.AutoSize = True
        Me.rbnCode2Level5.Location = New System.Drawing.Point(9, 297)
        Me.rbnCode2Level5.Name = "rbnCode2Level5"
        Me.rbnCode2Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level5.TabIndex = 126
        Me.rbnCode2Level5.TabStop = True
        Me.rbnCode2Level5.UseVisualStyleBackColor = True
        '
        'rbnCode1Level5
        '
        Me.rbnCode1Level5.AutoSize = True
        Me.rbnCode1Level5.Location = New System.Drawing.Point(9, 273)
        Me.rbnCode1Level5.Name = "rbnCode1Level5"
        Me.rbnCode1Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level5.TabIndex = 125
        Me.rbnCode1Level5.TabStop = True
        Me.rbnCode1Level5.UseVisualStyleBackColor = True
        '
        'rbnNameLevel5
        '
        Me.rbnNameLevel5.AutoSize = True
        Me.rbnNameLevel5.Location = New System.Drawing.Point(9, 108)
        Me.rbnNameLevel5.Name = "rbnNameLevel5"
        Me.rbnNameLevel5.Size = New System.Drawing.Size(14, 13)
        Me.rbnNameLevel5.TabIndex = 124
        Me.rbnNameLevel5.TabStop = True
        Me.rbnNameLevel5.UseVisualStyleBackColor = True
        '
        'rbnSub1ActivityIDLevel5
        '
        Me.rbnSub1ActivityIDLevel5.AutoSize = True
        Me.rbnSub1ActivityIDLevel5.Location = New System.Drawing.Point(9, 24)
        Me.rbnSub1ActivityIDLevel5.Name = "rbnSub1ActivityIDLevel5"
        Me.rbnSub1ActivityIDLevel5.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub1ActivityIDLevel5.TabIndex = 120
        Me.rbnSub1ActivityIDLevel5.TabStop = True
        Me.rbnSub1ActivityIDLevel5.UseVisualStyleBackColor = True
        '
        'rbnSub2ActivityIDLevel5
        '
        Me.rbnSub2ActivityIDLevel5.AutoSize = True
        Me.rbnSub2ActivityIDLevel5.Location = New System.Drawing.Point(9, 43)
        Me.rbnSub2ActivityIDLevel5.Name = "rbnSub2ActivityIDLevel5"
        Me.rbnSub2ActivityIDLevel5.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub2ActivityIDLevel5.TabIndex = 121
        Me.rbnSub2ActivityIDLevel5.TabStop = True
        Me.rbnSub2ActivityIDLevel5.UseVisualStyleBackColor = True
        '
        'rbnSub3ActivityIDLevel5
        '
        Me.rbnSub3ActivityIDLevel5.AutoSize = True
        Me.rbnSub3ActivityIDLevel5.Location = New System.Drawing.Point(9, 65)
        Me.rbnSub3ActivityIDLevel5.Name = "rbnSub3ActivityIDLevel5"
        Me.rbnSub3ActivityIDLevel5.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub3ActivityIDLevel5.TabIndex = 122
        Me.rbnSub3ActivityIDLevel5.TabStop = True
        Me.rbnSub3ActivityIDLevel5.UseVisualStyleBackColor = True
        '
        'rbnSub4ActivityIDLevel5
        '
        Me.rbnSub4ActivityIDLevel5.AutoSize = True
        Me.rbnSub4ActivityIDLevel5.Location = New System.Drawing.Point(9, 85)
        Me.rbnSub4ActivityIDLevel5.Name = "rbnSub4ActivityIDLevel5"
        Me.rbnSub4ActivityIDLevel5.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub4ActivityIDLevel5.TabIndex = 123
        Me.rbnSub4ActivityIDLevel5.TabStop = True
        Me.rbnSub4ActivityIDLevel5.UseVisualStyleBackColor = True
        '
        'gbxLevel6
        '
        Me.gbxLevel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxLevel6.Controls.Add(Me.rbnNoLevel6)
        Me.gbxLevel6.Controls.Add(Me.rbnCode6Level6)
        Me.gbxLevel6.Controls.Add(Me.rbnCode4Level6)
        Me.gbxLevel6.Controls.Add(Me.rbnCode3Level6)
        Me.gbxLevel6.Controls.Add(Me.rbnCode2Level6)
        Me.gbxLevel6.Controls.Add(Me.rbnCode1Level6)
        Me.gbxLevel6.Controls.Add(Me.rbnNameLevel6)
        Me.gbxLevel6.Controls.Add(Me.rbnSub1ActivityIDLevel6)
        Me.gbxLevel6.Controls.Add(Me.rbnSub2ActivityIDLevel6)
        Me.gbxLevel6.Controls.Add(Me.rbnSub3ActivityIDLevel6)
        Me.gbxLevel6.Controls.Add(Me.rbnSub4ActivityIDLevel6)
        Me.gbxLevel6.Controls.Add(Me.rbnCode5Level6)
        Me.gbxLevel6.Location = New System.Drawing.Point(660, 51)
        Me.gbxLevel6.Name = "gbxLevel6"
        Me.gbxLevel6.Size = New System.Drawing.Size(31, 463)
        Me.gbxLevel6.TabIndex = 15
        '
        'rbnNoLevel6
        '
        Me.rbnNoLevel6.AutoSize = True
        Me.rbnNoLevel6.Location = New System.Drawing.Point(9, 441)
        Me.rbnNoLevel6.Name = "rbnNoLevel6"
        Me.rbnNoLevel6.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel6.TabIndex = 151
        Me.rbnNoLevel6.TabStop = True
        Me.rbnNoLevel6.UseVisualStyleBackColor = True
        '
        'rbnCode6Level6
        '
        Me.rbnCode6Level6.AutoSize = True
        Me.rbnCode6Level6.Location = New System.Drawing.Point(9, 396)
        Me.rbnCode6Level6.Name = "rbnCode6Level6"
        Me.rbnCode6Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level6.TabIndex = 150
        Me.rbnCode6Level6.TabStop = True
        Me.rbnCode6Level6.UseVisualStyleBackColor = True
        '
        'rbnCode4Level6
        '
        Me.rbnCode4Level6.AutoSize = True
        Me.rbnCode4Level6.Location = New System.Drawing.Point(9, 346)
        Me.rbnCode4Level6.Name = "rbnCode4Level6"
        Me.rbnCode4Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level6.TabIndex = 148
        Me.rbnCode4Level6.TabStop = True
        Me.rbnCode4Level6.UseVisualStyleBackColor = True
        '
        'rbnCode3Level6
        '
        Me.rbnCode3Level6.AutoSize = True
        Me.rbnCode3Level6.Location = New System.Drawing.Point(9, 321)
        Me.rbnCode3Level6.Name = "rbnCode3Level6"
        Me.rbnCode3Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level6.TabIndex = 147
        Me.rbnCode3Level6.TabStop = True
        Me.rbnCode3Level6.UseVisualStyleBackColor = True
        '
        'rbnCode2Level6
        '
        Me.rbnCode2Level6.AutoSize = True
        Me.rbnCode2Level6.Location = New System.Drawing.Point(9, 297)
        Me.rbnCode2Level6.Name = "rbnCode2Level6"
        Me.rbnCode2Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level6.TabIndex = 146
        Me.rbnCode2Level6.TabStop = True
        Me.rbnCode2Level6.UseVisualStyleBackColor = True
        '
        'rbnCode1Level6
        '
        Me.rbnCode1Level6.AutoSize = True
        Me.rbnCode1Level6.Location = New System.Drawing.Point(9, 273)
        Me.rbnCode1Level6.Name = "rbnCode1Level6"
        Me.rbnCode1Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level6.TabIndex = 145
        Me.rbnCode1Level6.TabStop = True
        Me.rbnCode1Level6.UseVisualStyleBackColor = True
        '
        'rbnNameLevel6
        '
        Me.rbnNameLevel6.AutoSize = True
        Me.rbnNameLevel6.Location = New System.Drawing.Point(9, 108)
        Me.rbnNameLevel6.Name = "rbnNameLevel6"
        Me.rbnNameLevel6.Size = New System.Drawing.Size(14, 13)
        Me.rbnNameLevel6.TabIndex = 144
        Me.rbnNameLevel6.TabStop = True
        Me.rbnNameLevel6.UseVisualStyleBackColor = True
        '
        'rbnSub1ActivityIDLevel6
        '
        Me.rbnSub1ActivityIDLevel6.AutoSize = True
        Me.rbnSub1ActivityIDLevel6.Location = New System.Drawing.Point(9, 24)
        Me.rbnSub1ActivityIDLevel6.Name = "rbnSub1ActivityIDLevel6"
        Me.rbnSub1ActivityIDLevel6.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub1ActivityIDLevel6.TabIndex = 140
        Me.rbnSub1ActivityIDLevel6.TabStop = True
        Me.rbnSub1ActivityIDLevel6.UseVisualStyleBackColor = True
        '
        'rbnSub2ActivityIDLevel6
        '
        Me.rbnSub2ActivityIDLevel6.AutoSize = True
        Me.rbnSub2ActivityIDLevel6.Location = New System.Drawing.Point(9, 43)
        Me.rbnSub2ActivityIDLevel6.Name = "rbnSub2ActivityIDLevel6"
        Me.rbnSub2ActivityIDLevel6.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub2ActivityIDLevel6.TabIndex = 141
        Me.rbnSub2ActivityIDLevel6.TabStop = True
        Me.rbnSub2ActivityIDLevel6.UseVisualStyleBackColor = True
        '
        'rbnSub3ActivityIDLevel6
        '
        Me.rbnSub3ActivityIDLevel6.AutoSize = True
        Me.rbnSub3ActivityIDLevel6.Location = New System.Drawing.Point(9, 65)
        Me.rbnSub3ActivityIDLevel6.Name = "rbnSub3ActivityIDLevel6"
        Me.rbnSub3ActivityIDLevel6.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub3ActivityIDLevel6.TabIndex = 142
        Me.rbnSub3ActivityIDLevel6.TabStop = True
        Me.rbnSub3ActivityIDLevel6.UseVisualStyleBackColor = True
        '
        'rbnSub4ActivityIDLevel6
        '
        Me.rbnSub4ActivityIDLevel6.AutoSize = True
        Me.rbnSub4ActivityIDLevel6.Location = New System.Drawing.Point(9, 85)
        Me.rbnSub4ActivityIDLevel6.Name = "rbnSub4ActivityIDLevel6"
        Me.rbnSub4ActivityIDLevel6.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub4ActivityIDLevel6.TabIndex = 143
        Me.rbnSub4ActivityIDLevel6.TabStop = True
        Me.rbnSub4ActivityIDLevel6.UseVisualStyleBackColor = True
        '
        'rbnCode5Level6
        '
        Me.rbnCode5Level6.AutoSize = True
        Me.rbnCode5Level6.Location = New System.Drawing.Point(9, 372)
        Me.rbnCode5Level6.Name = "rbnCode5Level6"
        Me.rbnCode5Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level6.TabIndex = 149
        Me.rbnCode5Level6.TabStop = True
        Me.rbnCode5Level6.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(214, 491)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(148, 13)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "No Grouping At Level -->"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(714, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 43)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Break Activity ID into Sub-Fields for Grouping"
        '
        'chkUseActivitySubFields
        '
        Me.chkUseActivitySubFields.AutoSize = True
        Me.chkUseActivitySubFields.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseActivitySubFields.Location = New System.Drawing.Point(717, 53)
        Me.chkUseActivitySubFields.Name = "chkUseActivitySubFields"
        Me.chkUseActivitySubFields.Size = New System.Drawing.Size(85, 17)
        Me.chkUseActivitySubFields.TabIndex = 160
        Me.chkUseActivitySubFields.Text = "Sub-Fields"
        Me.chkUseActivitySubFields.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(802, 54)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(43, 12)
        Me.Label57.TabIndex = 27
        Me.Label57.Text = "Start"
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(867, 5)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(90, 43)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "Use Sub-Field for DalreLia Activity ID"
        '
        'gbxSubFieldforActivityID
        '
        Me.gbxSubFieldforActivityID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxSubFieldforActivityID.Controls.Add(Me.rbnUseCompleteFieldForActivityID)
        Me.gbxSubFieldforActivityID.Controls.Add(Me.rbnSubField4ForActivityID)
        Me.gbxSubFieldforActivityID.Controls.Add(Me.rbnSubField3ForActivityID)
        Me.gbxSubFieldforActivityID.Controls.Add(Me.rbnSubField2ForActivityID)
        Me.gbxSubFieldforActivityID.Controls.Add(Me.rbnSubField1ForActivityID)
        Me.gbxSubFieldforActivityID.Location = New System.Drawing.Point(889, 55)
        Me.gbxSubFieldforActivityID.Name = "gbxSubFieldforActivityID"
        Me.gbxSubFieldforActivityID.Size = New System.Drawing.Size(22, 134)
        Me.gbxSubFieldforActivityID.TabIndex = 29
        '
        'rbnUseCompleteFieldForActivityID
        '
        Me.rbnUseCompleteFieldForActivityID.AutoSize = True
        Me.rbnUseCompleteFieldForActivityID.Location = New System.Drawing.Point(4, 115)
        Me.rbnUseCompleteFieldForActivityID.Name = "rbnUseCompleteFieldForActivityID"
        Me.rbnUseCompleteFieldForActivityID.Size = New System.Drawing.Size(14, 13)
        Me.rbnUseCompleteFieldForActivityID.TabIndex = 175
        Me.rbnUseCompleteFieldForActivityID.TabStop = True
        Me.rbnUseCompleteFieldForActivityID.UseVisualStyleBackColor = True
        '
        'rbnSubField4ForActivityID
        '
        Me.rbnSubField4ForActivityID.AutoSize = True
        Me.rbnSubField4ForActivityID.Location = New System.Drawing.Point(4, 82)
        Me.rbnSubField4ForActivityID.Name = "rbnSubField4ForActivityID"
        Me.rbnSubField4ForActivityID.Size = New System.Drawing.Size(14, 13)
        Me.rbnSubField4ForActivityID.TabIndex = 174
        Me.rbnSubField4ForActivityID.TabStop = True
        Me.rbnSubField4ForActivityID.UseVisualStyleBackColor = True
        '
        'rbnSubField3ForActivityID
        '
        Me.rbnSubField3ForActivityID.AutoSize = True
        Me.rbnSubField3ForActivityID.Location = New System.Drawing.Point(4, 60)
        Me.rbnSubField3ForActivityID.Name = "rbnSubField3ForActivityID"
        Me.rbnSubField3ForActivityID.Size = New System.Drawing.Size(14, 13)
        Me.rbnSubField3ForActivityID.TabIndex = 173
        Me.rbnSubField3ForActivityID.TabStop = True
        Me.rbnSubField3ForActivityID.UseVisualStyleBackColor = True
        '
        'rbnSubField2ForActivityID
        '
        Me.rbnSubField2ForActivityID.AutoSize = True
        Me.rbnSubField2ForActivityID.Location = New System.Drawing.Point(4, 38)
        Me.rbnSubField2ForActivityID.Name = "rbnSubField2ForActivityID"
        Me.rbnSubField2ForActivityID.Size = New System.Drawing.Size(14, 13)
        Me.rbnSubField2ForActivityID.TabIndex = 172
        Me.rbnSubField2ForActivityID.TabStop = True
        Me.rbnSubField2ForActivityID.UseVisualStyleBackColor = True
        '
        'rbnSubField1ForActivityID
        '
        Me.rbnSubField1ForActivityID.AutoSize = True
        Me.rbnSubField1ForActivityID.Location = New System.Drawing.Point(4, 17)
        Me.rbnSubField1ForActivityID.Name = "rbnSubField1ForActivityID"
        Me.rbnSubField1ForActivityID.Size = New System.Drawing.Size(14, 13)
        Me.rbnSubField1ForActivityID.TabIndex = 171
        Me.rbnSubField1ForActivityID.TabStop = True
        Me.rbnSubField1ForActivityID.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(735, 159)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(148, 32)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "Use Complete Field for DalreLia Activity ID-->"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape22, Me.LineShape21, Me.LineShape20, Me.LineShape19, Me.LineShape18, Me.LineShape17, Me.LineShape4, Me.LineShape16, Me.LineShape15, Me.LineShape14, Me.LineShape13, Me.LineShape12, Me.LineShape11, Me.LineShape10, Me.LineShape9, Me.LineShape8, Me.LineShape7, Me.LineShape6, Me.LineShape5, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(958, 530)
        Me.ShapeContainer1.TabIndex = 31
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape22
        '
        Me.LineShape22.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape22.Name = "LineShape22"
        Me.LineShape22.X1 = 687
        Me.LineShape22.X2 = 893
        Me.LineShape22.Y1 = 156
        Me.LineShape22.Y2 = 156
        '
        'LineShape21
        '
        Me.LineShape21.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape21.Name = "LineShape21"
        Me.LineShape21.X1 = 662
        Me.LineShape21.X2 = 899
        Me.LineShape21.Y1 = 134
        Me.LineShape21.Y2 = 134
        '
        'LineShape20
        '
        Me.LineShape20.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape20.Name = "LineShape20"
        Me.LineShape20.X1 = 688
        Me.LineShape20.X2 = 901
        Me.LineShape20.Y1 = 113
        Me.LineShape20.Y2 = 113
        '
        'LineShape19
        '
        Me.LineShape19.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape19.Name = "LineShape19"
        Me.LineShape19.X1 = 661
        Me.LineShape19.X2 = 896
        Me.LineShape19.Y1 = 91
        Me.LineShape19.Y2 = 91
        '
        'LineShape18
        '
        Me.LineShape18.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape18.Name = "LineShape18"
        Me.LineShape18.X1 = 729
        Me.LineShape18.X2 = 959
        Me.LineShape18.Y1 = 262
        Me.LineShape18.Y2 = 262
        '
        'LineShape17
        '
        Me.LineShape17.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape17.Name = "LineShape17"
        Me.LineShape17.X1 = 691
        Me.LineShape17.X2 = 727
        Me.LineShape17.Y1 = 185
        Me.LineShape17.Y2 = 262
        '
        'LineShape4
        '
        Me.LineShape4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 358
        Me.LineShape4.X2 = 663
        Me.LineShape4.Y1 = 158
        Me.LineShape4.Y2 = 159
        '
        'LineShape16
        '
        Me.LineShape16.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape16.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape16.Name = "LineShape4"
        Me.LineShape16.X1 = 358
        Me.LineShape16.X2 = 661
        Me.LineShape16.Y1 = 135
        Me.LineShape16.Y2 = 135
        '
        'LineShape15
        '
        Me.LineShape15.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape15.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape15.Name = "LineShape4"
        Me.LineShape15.X1 = 358
        Me.LineShape15.X2 = 662
        Me.LineShape15.Y1 = 114
        Me.LineShape15.Y2 = 114
        '
        'LineShape14
        '
        Me.LineShape14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape14.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape14.Name = "LineShape4"
        Me.LineShape14.X1 = 358
        Me.LineShape14.X2 = 659
        Me.LineShape14.Y1 = 93
        Me.LineShape14.Y2 = 94
        '
        'LineShape13
        '
        Me.LineShape13.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape13.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape13.Name = "LineShape4"
        Me.LineShape13.X1 = 358
        Me.LineShape13.X2 = 958
        Me.LineShape13.Y1 = 72
        Me.LineShape13.Y2 = 70
        '
        'LineShape12
        '
        Me.LineShape12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape12.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape12.Name = "LineShape5"
        Me.LineShape12.X1 = 358
        Me.LineShape12.X2 = 689
        Me.LineShape12.Y1 = 321
        Me.LineShape12.Y2 = 321
        '
        'LineShape11
        '
        Me.LineShape11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape11.Name = "LineShape5"
        Me.LineShape11.X1 = 358
        Me.LineShape11.X2 = 689
        Me.LineShape11.Y1 = 345
        Me.LineShape11.Y2 = 345
        '
        'LineShape10
        '
        Me.LineShape10.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape10.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape10.Name = "LineShape5"
        Me.LineShape10.X1 = 359
        Me.LineShape10.X2 = 690
        Me.LineShape10.Y1 = 369
        Me.LineShape10.Y2 = 369
        '
        'LineShape9
        '
        Me.LineShape9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape9.Name = "LineShape5"
        Me.LineShape9.X1 = 359
        Me.LineShape9.X2 = 690
        Me.LineShape9.Y1 = 393
        Me.LineShape9.Y2 = 393
        '
        'LineShape8
        '
        Me.LineShape8.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape8.Name = "LineShape5"
        Me.LineShape8.X1 = 359
        Me.LineShape8.X2 = 690
        Me.LineShape8.Y1 = 417
        Me.LineShape8.Y2 = 417
        '
        'LineShape7
        '
        Me.LineShape7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 351
        Me.LineShape7.X2 = 682
        Me.LineShape7.Y1 = 468
        Me.LineShape7.Y2 = 468
        '
        'LineShape6
        '
        Me.LineShape6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 354
        Me.LineShape6.X2 = 685
        Me.LineShape6.Y1 = 441
        Me.LineShape6.Y2 = 441
        '
        'LineShape5
        '
        Me.LineShape5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 352
        Me.LineShape5.X2 = 683
        Me.LineShape5.Y1 = 177
        Me.LineShape5.Y2 = 177
        '
        'LineShape3
        '
        Me.LineShape3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 689
        Me.LineShape3.X2 = 989
        Me.LineShape3.Y1 = 51
        Me.LineShape3.Y2 = 51
        '
        'LineShape2
        '
        Me.LineShape2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 720
        Me.LineShape2.X2 = 988
        Me.LineShape2.Y1 = 203
        Me.LineShape2.Y2 = 203
        '
        'LineShape1
        '
        Me.LineShape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 690
        Me.LineShape1.X2 = 720
        Me.LineShape1.Y1 = 161
        Me.LineShape1.Y2 = 202
        '
        'btnSaveClose
        '
        Me.btnSaveClose.Location = New System.Drawing.Point(860, 477)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(86, 45)
        Me.btnSaveClose.TabIndex = 31
        Me.btnSaveClose.Text = "Save Map && Close"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'chkBreakActivityIDInto3SubFields
        '
        Me.chkBreakActivityIDInto3SubFields.AutoSize = True
        Me.chkBreakActivityIDInto3SubFields.Location = New System.Drawing.Point(723, 115)
        Me.chkBreakActivityIDInto3SubFields.Name = "chkBreakActivityIDInto3SubFields"
        Me.chkBreakActivityIDInto3SubFields.Size = New System.Drawing.Size(79, 17)
        Me.chkBreakActivityIDInto3SubFields.TabIndex = 165
        Me.chkBreakActivityIDInto3SubFields.Text = "Sub-Field 3"
        Me.chkBreakActivityIDInto3SubFields.UseVisualStyleBackColor = True
        '
        'chkBreakActivityIDInto4SubFields
        '
        Me.chkBreakActivityIDInto4SubFields.AutoSize = True
        Me.chkBreakActivityIDInto4SubFields.Location = New System.Drawing.Point(723, 137)
        Me.chkBreakActivityIDInto4SubFields.Name = "chkBreakActivityIDInto4SubFields"
        Me.chkBreakActivityIDInto4SubFields.Size = New System.Drawing.Size(79, 17)
        Me.chkBreakActivityIDInto4SubFields.TabIndex = 168
        Me.chkBreakActivityIDInto4SubFields.Text = "Sub-Field 4"
        Me.chkBreakActivityIDInto4SubFields.UseVisualStyleBackColor = True
        '
        'btnImportWithMap
        '
        Me.btnImportWithMap.Location = New System.Drawing.Point(729, 477)
        Me.btnImportWithMap.Name = "btnImportWithMap"
        Me.btnImportWithMap.Size = New System.Drawing.Size(111, 45)
        Me.btnImportWithMap.TabIndex = 30
        Me.btnImportWithMap.Text = "Import XML Data Using Map"
        Me.btnImportWithMap.UseVisualStyleBackColor = True
        '
        'nudActivityField1End
        '
        Me.nudActivityField1End.Location = New System.Drawing.Point(841, 71)
        Me.nudActivityField1End.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudActivityField1End.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudActivityField1End.Name = "nudActivityField1End"
        Me.nudActivityField1End.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField1End.TabIndex = 162
        Me.nudActivityField1End.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudActivityField2End
        '
        Me.nudActivityField2End.Location = New System.Drawing.Point(841, 93)
        Me.nudActivityField2End.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudActivityField2End.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudActivityField2End.Name = "nudActivityField2End"
        Me.nudActivityField2End.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField2End.TabIndex = 164
        Me.nudActivityField2End.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nudActivityField3End
        '
        Me.nudActivityField3End.Location = New System.Drawing.Point(841, 114)
        Me.nudActivityField3End.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudActivityField3End.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudActivityField3End.Name = "nudActivityField3End"
        Me.nudActivityField3End.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField3End.TabIndex = 167
        Me.nudActivityField3End.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(838, 54)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(43, 14)
        Me.Label53.TabIndex = 42
        Me.Label53.Text = "End"
        '
        'chkUseDescriptionField
        '
        Me.chkUseDescriptionField.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseDescriptionField.Location = New System.Drawing.Point(717, 207)
        Me.chkUseDescriptionField.Name = "chkUseDescriptionField"
        Me.chkUseDescriptionField.Size = New System.Drawing.Size(229, 32)
        Me.chkUseDescriptionField.TabIndex = 176
        Me.chkUseDescriptionField.Text = "Use n-Characters of Description Field for Grouping"
        Me.chkUseDescriptionField.UseVisualStyleBackColor = True
        '
        'nudDescriptionCharacters
        '
        Me.nudDescriptionCharacters.Location = New System.Drawing.Point(738, 239)
        Me.nudDescriptionCharacters.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudDescriptionCharacters.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDescriptionCharacters.Name = "nudDescriptionCharacters"
        Me.nudDescriptionCharacters.Size = New System.Drawing.Size(40, 20)
        Me.nudDescriptionCharacters.TabIndex = 177
        Me.nudDescriptionCharacters.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudActivityField1Start
        '
        Me.nudActivityField1Start.Location = New System.Drawing.Point(800, 71)
        Me.nudActivityField1Start.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudActivityField1Start.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudActivityField1Start.Name = "nudActivityField1Start"
        Me.nudActivityField1Start.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField1Start.TabIndex = 161
        Me.nudActivityField1Start.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudActivityField2Start
        '
        Me.nudActivityField2Start.Location = New System.Drawing.Point(800, 93)
        Me.nudActivityField2Start.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudActivityField2Start.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudActivityField2Start.Name = "nudActivityField2Start"
        Me.nudActivityField2Start.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField2Start.TabIndex = 163
        Me.nudActivityField2Start.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudActivityField3Start
        '
        Me.nudActivityField3Start.Location = New System.Drawing.Point(800, 114)
        Me.nudActivityField3Start.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudActivityField3Start.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudActivityField3Start.Name = "nudActivityField3Start"
        Me.nudActivityField3Start.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField3Start.TabIndex = 166
        Me.nudActivityField3Start.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudActivityField4Start
        '
        Me.nudActivityField4Start.Location = New System.Drawing.Point(800, 136)
        Me.nudActivityField4Start.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudActivityField4Start.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudActivityField4Start.Name = "nudActivityField4Start"
        Me.nudActivityField4Start.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField4Start.TabIndex = 169
        Me.nudActivityField4Start.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudActivityField4End
        '
        Me.nudActivityField4End.Location = New System.Drawing.Point(841, 135)
        Me.nudActivityField4End.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudActivityField4End.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudActivityField4End.Name = "nudActivityField4End"
        Me.nudActivityField4End.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField4End.TabIndex = 170
        Me.nudActivityField4End.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'txtSuccessorsXMLFileLocation
        '
        Me.txtSuccessorsXMLFileLocation.Location = New System.Drawing.Point(4, 102)
        Me.txtSuccessorsXMLFileLocation.Name = "txtSuccessorsXMLFileLocation"
        Me.txtSuccessorsXMLFileLocation.Size = New System.Drawing.Size(258, 20)
        Me.txtSuccessorsXMLFileLocation.TabIndex = 22
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Successor XML File:"
        '
        'txtActivitiesXMLFileLocation
        '
        Me.txtActivitiesXMLFileLocation.Location = New System.Drawing.Point(4, 36)
        Me.txtActivitiesXMLFileLocation.Name = "txtActivitiesXMLFileLocation"
        Me.txtActivitiesXMLFileLocation.Size = New System.Drawing.Size(258, 20)
        Me.txtActivitiesXMLFileLocation.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(1, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Activities XML File:"
        '
        'txtCodesXMLFileLocation
        '
        Me.txtCodesXMLFileLocation.Location = New System.Drawing.Point(4, 171)
        Me.txtCodesXMLFileLocation.Name = "txtCodesXMLFileLocation"
        Me.txtCodesXMLFileLocation.Size = New System.Drawing.Size(258, 20)
        Me.txtCodesXMLFileLocation.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(1, 155)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(121, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Activity Codes XML File:"
        '
        'btnBrowseActivities
        '
        Me.btnBrowseActivities.Location = New System.Drawing.Point(190, 13)
        Me.btnBrowseActivities.Name = "btnBrowseActivities"
        Me.btnBrowseActivities.Size = New System.Drawing.Size(72, 21)
        Me.btnBrowseActivities.TabIndex = 15
        Me.btnBrowseActivities.Text = "Browse..."
        Me.btnBrowseActivities.UseVisualStyleBackColor = True
        '
        'btnMapSuccessors
        '
        Me.btnMapSuccessors.Location = New System.Drawing.Point(190, 79)
        Me.btnMapSuccessors.Name = "btnMapSuccessors"
        Me.btnMapSuccessors.Size = New System.Drawing.Size(72, 21)
        Me.btnMapSuccessors.TabIndex = 16
        Me.btnMapSuccessors.Text = "Map..."
        Me.btnMapSuccessors.UseVisualStyleBackColor = True
        '
        'btnMapCodes
        '
        Me.btnMapCodes.Location = New System.Drawing.Point(190, 148)
        Me.btnMapCodes.Name = "btnMapCodes"
        Me.btnMapCodes.Size = New System.Drawing.Size(72, 21)
        Me.btnMapCodes.TabIndex = 17
        Me.btnMapCodes.Text = "Map..."
        Me.btnMapCodes.UseVisualStyleBackColor = True
        '
        'chkIncludeSuccessorRelationships
        '
        Me.chkIncludeSuccessorRelationships.AutoSize = True
        Me.chkIncludeSuccessorRelationships.Location = New System.Drawing.Point(6, 68)
        Me.chkIncludeSuccessorRelationships.Name = "chkIncludeSuccessorRelationships"
        Me.chkIncludeSuccessorRelationships.Size = New System.Drawing.Size(180, 17)
        Me.chkIncludeSuccessorRelationships.TabIndex = 21
        Me.chkIncludeSuccessorRelationships.Text = "Include Successor Relationships"
        Me.chkIncludeSuccessorRelationships.UseVisualStyleBackColor = True
        '
        'chkIncludeActivityCodes
        '
        Me.chkIncludeActivityCodes.AutoSize = True
        Me.chkIncludeActivityCodes.Location = New System.Drawing.Point(6, 135)
        Me.chkIncludeActivityCodes.Name = "chkIncludeActivityCodes"
        Me.chkIncludeActivityCodes.Size = New System.Drawing.Size(131, 17)
        Me.chkIncludeActivityCodes.TabIndex = 23
        Me.chkIncludeActivityCodes.Text = "Include Activity Codes"
        Me.chkIncludeActivityCodes.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.chkIncludeActivityCodes)
        Me.GroupBox1.Controls.Add(Me.chkIncludeSuccessorRelationships)
        Me.GroupBox1.Controls.Add(Me.btnMapCodes)
        Me.GroupBox1.Controls.Add(Me.btnMapSuccessors)
        Me.GroupBox1.Controls.Add(Me.btnBrowseActivities)
        Me.GroupBox1.Controls.Add(Me.txtCodesXMLFileLocation)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtActivitiesXMLFileLocation)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtSuccessorsXMLFileLocation)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(693, 267)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 203)
        Me.GroupBox1.TabIndex = 66
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "XML File Locations"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "*.mpp"
        Me.OpenFileDialog.Filter = "MS Project Files (*.mpp)|*.mpp|All Files (*.*)|*.*"
        '
        'frmImportP3Map
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(958, 530)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.nudActivityField4End)
        Me.Controls.Add(Me.nudActivityField4Start)
        Me.Controls.Add(Me.nudActivityField3Start)
        Me.Controls.Add(Me.nudActivityField2Start)
        Me.Controls.Add(Me.nudActivityField1Start)
        Me.Controls.Add(Me.nudDescriptionCharacters)
        Me.Controls.Add(Me.chkUseDescriptionField)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.nudActivityField3End)
        Me.Controls.Add(Me.nudActivityField2End)
        Me.Controls.Add(Me.nudActivityField1End)
        Me.Controls.Add(Me.btnImportWithMap)
        Me.Controls.Add(Me.chkBreakActivityIDInto4SubFields)
        Me.Controls.Add(Me.chkBreakActivityIDInto3SubFields)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.gbxSubFieldforActivityID)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.gbxLevel6)
        Me.Controls.Add(Me.gbxLevel5)
        Me.Controls.Add(Me.gbxLevel4)
        Me.Controls.Add(Me.gbxLevel3)
        Me.Controls.Add(Me.gbxLevel2)
        Me.Controls.Add(Me.gbxPrimary)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.lblPrimary)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.chkUseActivitySubFields)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmImportP3Map"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Primavera P3 to DalreLia Import Field Map"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.gbxPrimary.ResumeLayout(False)
        Me.gbxPrimary.PerformLayout()
        Me.gbxLevel2.ResumeLayout(False)
        Me.gbxLevel2.PerformLayout()
        Me.gbxLevel3.ResumeLayout(False)
        Me.gbxLevel3.PerformLayout()
        Me.gbxLevel4.ResumeLayout(False)
        Me.gbxLevel4.PerformLayout()
        Me.gbxLevel5.ResumeLayout(False)
        Me.gbxLevel5.PerformLayout()
        Me.gbxLevel6.ResumeLayout(False)
        Me.gbxLevel6.PerformLayout()
        Me.gbxSubFieldforActivityID.ResumeLayout(False)
        Me.gbxSubFieldforActivityID.PerformLayout()
        CType(Me.nudActivityField1End, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudActivityField2End, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudActivityField3End, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDescriptionCharacters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudActivityField1Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudActivityField2Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudActivityField3Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudActivityField4Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudActivityField4End, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
