Partial Class frmImportP6MapGrouping
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportP6MapGrouping))
        Me.rbnSubField3ForActivityID = New System.Windows.Forms.RadioButton()
        Me.rbnCode6Level2 = New System.Windows.Forms.RadioButton()
        Me.rbnSubField4ForActivityID = New System.Windows.Forms.RadioButton()
        Me.rbnSubField2ForActivityID = New System.Windows.Forms.RadioButton()
        Me.rbnUseCompleteFieldForActivityID = New System.Windows.Forms.RadioButton()
        Me.rbnCode5Level2 = New System.Windows.Forms.RadioButton()
        Me.rbnSubField1ForActivityID = New System.Windows.Forms.RadioButton()
        Me.rbnCode4Level2 = New System.Windows.Forms.RadioButton()
        Me.rbnCode3Level3 = New System.Windows.Forms.RadioButton()
        Me.rbnCode1Level2 = New System.Windows.Forms.RadioButton()
        Me.rbnCode2Level3 = New System.Windows.Forms.RadioButton()
        Me.rbnCode2Level2 = New System.Windows.Forms.RadioButton()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.rbnCode6Level1 = New System.Windows.Forms.RadioButton()
        Me.rbnCode1Level3 = New System.Windows.Forms.RadioButton()
        Me.gbxLevel6 = New System.Windows.Forms.Panel()
        Me.rbnNoLevel6 = New System.Windows.Forms.RadioButton()
        Me.rbnCode6Level6 = New System.Windows.Forms.RadioButton()
        Me.rbnCode4Level6 = New System.Windows.Forms.RadioButton()
        Me.rbnCode3Level6 = New System.Windows.Forms.RadioButton()
        Me.rbnCode2Level6 = New System.Windows.Forms.RadioButton()
        Me.rbnCode1Level6 = New System.Windows.Forms.RadioButton()
        Me.rbnNameLevel6 = New System.Windows.Forms.RadioButton()
        Me.rbnSub1ActivityIDLevel6 = New System.Windows.Forms.RadioButton()
        Me.rbnSub2ActivityIDLevel6 = New System.Windows.Forms.RadioButton()
        Me.rbnSub3ActivityIDLevel6 = New System.Windows.Forms.RadioButton()
        Me.rbnSub4ActivityIDLevel6 = New System.Windows.Forms.RadioButton()
        Me.rbnCode5Level6 = New System.Windows.Forms.RadioButton()
        Me.rbnCode5Level1 = New System.Windows.Forms.RadioButton()
        Me.rbnNoLevel2 = New System.Windows.Forms.RadioButton()
        Me.rbnCode3Level2 = New System.Windows.Forms.RadioButton()
        Me.rbnCode2Level4 = New System.Windows.Forms.RadioButton()
        Me.rbnNameLevel2 = New System.Windows.Forms.RadioButton()
        Me.rbnCode3Level4 = New System.Windows.Forms.RadioButton()
        Me.rbnCode6Level3 = New System.Windows.Forms.RadioButton()
        Me.gbxLevel4 = New System.Windows.Forms.Panel()
        Me.rbnNoLevel4 = New System.Windows.Forms.RadioButton()
        Me.rbnCode6Level4 = New System.Windows.Forms.RadioButton()
        Me.rbnCode5Level4 = New System.Windows.Forms.RadioButton()
        Me.rbnCode4Level4 = New System.Windows.Forms.RadioButton()
        Me.rbnCode1Level4 = New System.Windows.Forms.RadioButton()
        Me.rbnNameLevel4 = New System.Windows.Forms.RadioButton()
        Me.rbnSub1ActivityIDLevel4 = New System.Windows.Forms.RadioButton()
        Me.rbnSub2ActivityIDLevel4 = New System.Windows.Forms.RadioButton()
        Me.rbnSub3ActivityIDLevel4 = New System.Windows.Forms.RadioButton()
        Me.rbnSub4ActivityIDLevel4 = New System.Windows.Forms.RadioButton()
        Me.rbnSub3ActivityIDLevel2 = New System.Windows.Forms.RadioButton()
        Me.rbnNoLevel3 = New System.Windows.Forms.RadioButton()
        Me.gbxLevel5 = New System.Windows.Forms.Panel()
        Me.rbnNoLevel5 = New System.Windows.Forms.RadioButton()
        Me.rbnCode6Level5 = New System.Windows.Forms.RadioButton()
        Me.rbnCode5Level5 = New System.Windows.Forms.RadioButton()
        Me.rbnCode4Level5 = New System.Windows.Forms.RadioButton()
        Me.rbnCode3Level5 = New System.Windows.Forms.RadioButton()
        Me.rbnCode2Level5 = New System.Windows.Forms.RadioButton()
        Me.rbnCode1Level5 = New System.Windows.Forms.RadioButton()
        Me.rbnNameLevel5 = New System.Windows.Forms.RadioButton()
        Me.rbnSub1ActivityIDLevel5 = New System.Windows.Forms.RadioButton()
        Me.rbnSub2ActivityIDLevel5 = New System.Windows.Forms.RadioButton()
        Me.rbnSub3ActivityIDLevel5 = New System.Windows.Forms.RadioButton()
        Me.rbnSub4ActivityIDLevel5 = New System.Windows.Forms.RadioButton()
        Me.rbnCode4Level3 = New System.Windows.Forms.RadioButton()
        Me.nudActivityField1Start = New System.Windows.Forms.NumericUpDown()
        Me.nudActivityField2Start = New System.Windows.Forms.NumericUpDown()
        Me.nudActivityField3Start = New System.Windows.Forms.NumericUpDown()
        Me.rbnCode5Level3 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtCode1 = New System.Windows.Forms.TextBox()
        Me.txtCode2 = New System.Windows.Forms.TextBox()
        Me.txtCode3 = New System.Windows.Forms.TextBox()
        Me.txtCode4 = New System.Windows.Forms.TextBox()
        Me.txtCode5 = New System.Windows.Forms.TextBox()
        Me.txtCode6 = New System.Windows.Forms.TextBox()
        Me.rbnNoLevel1 = New System.Windows.Forms.RadioButton()
        Me.rbnCode2Level1 = New System.Windows.Forms.RadioButton()
        Me.rbnCode1Level1 = New System.Windows.Forms.RadioButton()
        Me.rbnSub3ActivityIDLevel3 = New System.Windows.Forms.RadioButton()
        Me.rbnSub4ActivityIDLevel2 = New System.Windows.Forms.RadioButton()
        Me.rbnCode4Level1 = New System.Windows.Forms.RadioButton()
        Me.rbnCode3Level1 = New System.Windows.Forms.RadioButton()
        Me.rbnNameLevel1 = New System.Windows.Forms.RadioButton()
        Me.rbnSub2ActivityIDLevel2 = New System.Windows.Forms.RadioButton()
        Me.rbnSub1ActivityIDLevel1 = New System.Windows.Forms.RadioButton()
        Me.rbnSub2ActivityIDLevel1 = New System.Windows.Forms.RadioButton()
        Me.rbnSub4ActivityIDLevel3 = New System.Windows.Forms.RadioButton()
        Me.rbnSub1ActivityIDLevel3 = New System.Windows.Forms.RadioButton()
        Me.rbnSub1ActivityIDLevel2 = New System.Windows.Forms.RadioButton()
        Me.rbnSub3ActivityIDLevel1 = New System.Windows.Forms.RadioButton()
        Me.rbnSub2ActivityIDLevel3 = New System.Windows.Forms.RadioButton()
        Me.rbnSub4ActivityIDLevel1 = New System.Windows.Forms.RadioButton()
        Me.rbnNameLevel3 = New System.Windows.Forms.RadioButton()
        Me.gbxLevel2 = New System.Windows.Forms.Panel()
        Me.gbxPrimary = New System.Windows.Forms.Panel()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.gbxLevel3 = New System.Windows.Forms.Panel()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.lblPrimary = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudActivityField4Start = New System.Windows.Forms.NumericUpDown()
        Me.chkUseDescriptionField = New System.Windows.Forms.CheckBox()
        Me.nudDescriptionCharacters = New System.Windows.Forms.NumericUpDown()
        Me.nudActivityField4End = New System.Windows.Forms.NumericUpDown()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.nudActivityField3End = New System.Windows.Forms.NumericUpDown()
        Me.gbxSubFieldforActivityID = New System.Windows.Forms.Panel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkUseActivitySubFields = New System.Windows.Forms.CheckBox()
        Me.nudActivityField2End = New System.Windows.Forms.NumericUpDown()
        Me.nudActivityField1End = New System.Windows.Forms.NumericUpDown()
        Me.chkBreakActivityIDInto4SubFields = New System.Windows.Forms.CheckBox()
        Me.chkBreakActivityIDInto3SubFields = New System.Windows.Forms.CheckBox()
        Me.btnSaveClose = New System.Windows.Forms.Button()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LineShape23 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape14 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape15 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape16 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape13 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape19 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape20 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape21 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape22 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape17 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape18 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.gbxLevel6.SuspendLayout()
        Me.gbxLevel4.SuspendLayout()
        Me.gbxLevel5.SuspendLayout()
        CType(Me.nudActivityField1Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudActivityField2Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudActivityField3Start, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbxLevel2.SuspendLayout()
        Me.gbxPrimary.SuspendLayout()
        Me.gbxLevel3.SuspendLayout()
        CType(Me.nudActivityField4Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDescriptionCharacters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudActivityField4End, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudActivityField3End, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxSubFieldforActivityID.SuspendLayout()
        CType(Me.nudActivityField2End, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudActivityField1End, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'rbnCode6Level2
        '
        Me.rbnCode6Level2.AutoSize = True
        Me.rbnCode6Level2.Location = New System.Drawing.Point(9, 264)
        Me.rbnCode6Level2.Name = "rbnCode6Level2"
        Me.rbnCode6Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level2.TabIndex = 71
        Me.rbnCode6Level2.TabStop = True
        Me.rbnCode6Level2.UseVisualStyleBackColor = True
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
        'rbnCode5Level2
        '
        Me.rbnCode5Level2.AutoSize = True
        Me.rbnCode5Level2.Location = New System.Drawing.Point(9, 238)
        Me.rbnCode5Level2.Name = "rbnCode5Level2"
        Me.rbnCode5Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level2.TabIndex = 70
        Me.rbnCode5Level2.TabStop = True
        Me.rbnCode5Level2.UseVisualStyleBackColor = True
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
        'rbnCode4Level2
        '
        Me.rbnCode4Level2.AutoSize = True
        Me.rbnCode4Level2.Location = New System.Drawing.Point(9, 211)
        Me.rbnCode4Level2.Name = "rbnCode4Level2"
        Me.rbnCode4Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level2.TabIndex = 69
        Me.rbnCode4Level2.TabStop = True
        Me.rbnCode4Level2.UseVisualStyleBackColor = True
        '
        'rbnCode3Level3
        '
        Me.rbnCode3Level3.AutoSize = True
        Me.rbnCode3Level3.Location = New System.Drawing.Point(9, 186)
        Me.rbnCode3Level3.Name = "rbnCode3Level3"
        Me.rbnCode3Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level3.TabIndex = 88
        Me.rbnCode3Level3.TabStop = True
        Me.rbnCode3Level3.UseVisualStyleBackColor = True
        '
        'rbnCode1Level2
        '
        Me.rbnCode1Level2.AutoSize = True
        Me.rbnCode1Level2.Location = New System.Drawing.Point(9, 134)
        Me.rbnCode1Level2.Name = "rbnCode1Level2"
        Me.rbnCode1Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level2.TabIndex = 66
        Me.rbnCode1Level2.TabStop = True
        Me.rbnCode1Level2.UseVisualStyleBackColor = True
        '
        'rbnCode2Level3
        '
        Me.rbnCode2Level3.AutoSize = True
        Me.rbnCode2Level3.Location = New System.Drawing.Point(9, 159)
        Me.rbnCode2Level3.Name = "rbnCode2Level3"
        Me.rbnCode2Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level3.TabIndex = 87
        Me.rbnCode2Level3.TabStop = True
        Me.rbnCode2Level3.UseVisualStyleBackColor = True
        '
        'rbnCode2Level2
        '
        Me.rbnCode2Level2.AutoSize = True
        Me.rbnCode2Level2.Location = New System.Drawing.Point(9, 159)
        Me.rbnCode2Level2.Name = "rbnCode2Level2"
        Me.rbnCode2Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level2.TabIndex = 67
        Me.rbnCode2Level2.TabStop = True
        Me.rbnCode2Level2.UseVisualStyleBackColor = True
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "*.mpp"
        Me.OpenFileDialog.Filter = "MS Project Files (*.mpp)|*.mpp|All Files (*.*)|*.*"
        '
        'rbnCode6Level1
        '
        Me.rbnCode6Level1.AutoSize = True
        Me.rbnCode6Level1.Location = New System.Drawing.Point(9, 264)
        Me.rbnCode6Level1.Name = "rbnCode6Level1"
        Me.rbnCode6Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level1.TabIndex = 51
        Me.rbnCode6Level1.TabStop = True
        Me.rbnCode6Level1.UseVisualStyleBackColor = True
        '
        'rbnCode1Level3
        '
        Me.rbnCode1Level3.AutoSize = True
        Me.rbnCode1Level3.Location = New System.Drawing.Point(9, 134)
        Me.rbnCode1Level3.Name = "rbnCode1Level3"
        Me.rbnCode1Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level3.TabIndex = 86
        Me.rbnCode1Level3.TabStop = True
        Me.rbnCode1Level3.UseVisualStyleBackColor = True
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
        Me.gbxLevel6.Location = New System.Drawing.Point(489, 51)
        Me.gbxLevel6.Name = "gbxLevel6"
        Me.gbxLevel6.Size = New System.Drawing.Size(31, 332)
        Me.gbxLevel6.TabIndex = 240
        '
        'rbnNoLevel6
        '
        Me.rbnNoLevel6.AutoSize = True
        Me.rbnNoLevel6.Location = New System.Drawing.Point(9, 307)
        Me.rbnNoLevel6.Name = "rbnNoLevel6"
        Me.rbnNoLevel6.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel6.TabIndex = 151
        Me.rbnNoLevel6.TabStop = True
        Me.rbnNoLevel6.UseVisualStyleBackColor = True
        '
        'rbnCode6Level6
        '
        Me.rbnCode6Level6.AutoSize = True
        Me.rbnCode6Level6.Location = New System.Drawing.Point(9, 264)
        Me.rbnCode6Level6.Name = "rbnCode6Level6"
        Me.rbnCode6Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level6.TabIndex = 150
        Me.rbnCode6Level6.TabStop = True
        Me.rbnCode6Level6.UseVisualStyleBackColor = True
        '
        'rbnCode4Level6
        '
        Me.rbnCode4Level6.AutoSize = True
        Me.rbnCode4Level6.Location = New System.Drawing.Point(9, 211)
        Me.rbnCode4Level6.Name = "rbnCode4Level6"
        Me.rbnCode4Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level6.TabIndex = 147
        Me.rbnCode4Level6.TabStop = True
        Me.rbnCode4Level6.UseVisualStyleBackColor = True
        '
        'rbnCode3Level6
        '
        Me.rbnCode3Level6.AutoSize = True
        Me.rbnCode3Level6.Location = New System.Drawing.Point(9, 186)
        Me.rbnCode3Level6.Name = "rbnCode3Level6"
        Me.rbnCode3Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level6.TabIndex = 147
        Me.rbnCode3Level6.TabStop = True
        Me.rbnCode3Level6.UseVisualStyleBackColor = True
        '
        'rbnCode2Level6
        '
        Me.rbnCode2Level6.AutoSize = True
        Me.rbnCode2Level6.Location = New System.Drawing.Point(9, 159)
        Me.rbnCode2Level6.Name = "rbnCode2Level6"
        Me.rbnCode2Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level6.TabIndex = 146
        Me.rbnCode2Level6.TabStop = True
        Me.rbnCode2Level6.UseVisualStyleBackColor = True
        '
        'rbnCode1Level6
        '
        Me.rbnCode1Level6.AutoSize = True
        Me.rbnCode1Level6.Location = New System.Drawing.Point(9, 134)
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
        Me.rbnSub2ActivityIDLevel6.Location = New System.Drawing.Point(9, 44)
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
        Me.rbnCode5Level6.Location = New System.Drawing.Point(9, 238)
        Me.rbnCode5Level6.Name = "rbnCode5Level6"
        Me.rbnCode5Level6.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level6.TabIndex = 149
        Me.rbnCode5Level6.TabStop = True
        Me.rbnCode5Level6.UseVisualStyleBackColor = True
        '
        'rbnCode5Level1
        '
        Me.rbnCode5Level1.AutoSize = True
        Me.rbnCode5Level1.Location = New System.Drawing.Point(9, 238)
        Me.rbnCode5Level1.Name = "rbnCode5Level1"
        Me.rbnCode5Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level1.TabIndex = 50
        Me.rbnCode5Level1.TabStop = True
        Me.rbnCode5Level1.UseVisualStyleBackColor = True
        '
        'rbnNoLevel2
        '
        Me.rbnNoLevel2.AutoSize = True
        Me.rbnNoLevel2.Location = New System.Drawing.Point(9, 307)
        Me.rbnNoLevel2.Name = "rbnNoLevel2"
        Me.rbnNoLevel2.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel2.TabIndex = 72
        Me.rbnNoLevel2.TabStop = True
        Me.rbnNoLevel2.UseVisualStyleBackColor = True
        '
        'rbnCode3Level2
        '
        Me.rbnCode3Level2.AutoSize = True
        Me.rbnCode3Level2.Location = New System.Drawing.Point(9, 186)
        Me.rbnCode3Level2.Name = "rbnCode3Level2"
        Me.rbnCode3Level2.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level2.TabIndex = 68
        Me.rbnCode3Level2.TabStop = True
        Me.rbnCode3Level2.UseVisualStyleBackColor = True
        '
        'rbnCode2Level4
        '
        Me.rbnCode2Level4.AutoSize = True
        Me.rbnCode2Level4.Location = New System.Drawing.Point(9, 159)
        Me.rbnCode2Level4.Name = "rbnCode2Level4"
        Me.rbnCode2Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level4.TabIndex = 106
        Me.rbnCode2Level4.TabStop = True
        Me.rbnCode2Level4.UseVisualStyleBackColor = True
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
        'rbnCode3Level4
        '
        Me.rbnCode3Level4.AutoSize = True
        Me.rbnCode3Level4.Location = New System.Drawing.Point(9, 186)
        Me.rbnCode3Level4.Name = "rbnCode3Level4"
        Me.rbnCode3Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level4.TabIndex = 107
        Me.rbnCode3Level4.TabStop = True
        Me.rbnCode3Level4.UseVisualStyleBackColor = True
        '
        'rbnCode6Level3
        '
        Me.rbnCode6Level3.AutoSize = True
        Me.rbnCode6Level3.Location = New System.Drawing.Point(9, 264)
        Me.rbnCode6Level3.Name = "rbnCode6Level3"
        Me.rbnCode6Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level3.TabIndex = 91
        Me.rbnCode6Level3.TabStop = True
        Me.rbnCode6Level3.UseVisualStyleBackColor = True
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
        Me.gbxLevel4.Location = New System.Drawing.Point(371, 51)
        Me.gbxLevel4.Name = "gbxLevel4"
        Me.gbxLevel4.Size = New System.Drawing.Size(31, 332)
        Me.gbxLevel4.TabIndex = 238
        '
        'rbnNoLevel4
        '
        Me.rbnNoLevel4.AutoSize = True
        Me.rbnNoLevel4.Location = New System.Drawing.Point(9, 307)
        Me.rbnNoLevel4.Name = "rbnNoLevel4"
        Me.rbnNoLevel4.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel4.TabIndex = 111
        Me.rbnNoLevel4.TabStop = True
        Me.rbnNoLevel4.UseVisualStyleBackColor = True
        '
        'rbnCode6Level4
        '
        Me.rbnCode6Level4.AutoSize = True
        Me.rbnCode6Level4.Location = New System.Drawing.Point(9, 264)
        Me.rbnCode6Level4.Name = "rbnCode6Level4"
        Me.rbnCode6Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level4.TabIndex = 110
        Me.rbnCode6Level4.TabStop = True
        Me.rbnCode6Level4.UseVisualStyleBackColor = True
        '
        'rbnCode5Level4
        '
        Me.rbnCode5Level4.AutoSize = True
        Me.rbnCode5Level4.Location = New System.Drawing.Point(9, 238)
        Me.rbnCode5Level4.Name = "rbnCode5Level4"
        Me.rbnCode5Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level4.TabIndex = 109
        Me.rbnCode5Level4.TabStop = True
        Me.rbnCode5Level4.UseVisualStyleBackColor = True
        '
        'rbnCode4Level4
        '
        Me.rbnCode4Level4.AutoSize = True
        Me.rbnCode4Level4.Location = New System.Drawing.Point(9, 211)
        Me.rbnCode4Level4.Name = "rbnCode4Level4"
        Me.rbnCode4Level4.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level4.TabIndex = 108
        Me.rbnCode4Level4.TabStop = True
        Me.rbnCode4Level4.UseVisualStyleBackColor = True
        '
        'rbnCode1Level4
        '
        Me.rbnCode1Level4.AutoSize = True
        Me.rbnCode1Level4.Location = New System.Drawing.Point(9, 134)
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
        Me.rbnSub2ActivityIDLevel4.Location = New System.Drawing.Point(9, 44)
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
        'rbnNoLevel3
        '
        Me.rbnNoLevel3.AutoSize = True
        Me.rbnNoLevel3.Location = New System.Drawing.Point(9, 307)
        Me.rbnNoLevel3.Name = "rbnNoLevel3"
        Me.rbnNoLevel3.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel3.TabIndex = 92
        Me.rbnNoLevel3.TabStop = True
        Me.rbnNoLevel3.UseVisualStyleBackColor = True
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
        Me.gbxLevel5.Location = New System.Drawing.Point(430, 52)
        Me.gbxLevel5.Name = "gbxLevel5"
        Me.gbxLevel5.Size = New System.Drawing.Size(31, 332)
        Me.gbxLevel5.TabIndex = 239
        '
        'rbnNoLevel5
        '
        Me.rbnNoLevel5.AutoSize = True
        Me.rbnNoLevel5.Location = New System.Drawing.Point(9, 307)
        Me.rbnNoLevel5.Name = "rbnNoLevel5"
        Me.rbnNoLevel5.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel5.TabIndex = 131
        Me.rbnNoLevel5.TabStop = True
        Me.rbnNoLevel5.UseVisualStyleBackColor = True
        '
        'rbnCode6Level5
        '
        Me.rbnCode6Level5.AutoSize = True
        Me.rbnCode6Level5.Location = New System.Drawing.Point(9, 264)
        Me.rbnCode6Level5.Name = "rbnCode6Level5"
        Me.rbnCode6Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode6Level5.TabIndex = 130
        Me.rbnCode6Level5.TabStop = True
        Me.rbnCode6Level5.UseVisualStyleBackColor = True
        '
        'rbnCode5Level5
        '
        Me.rbnCode5Level5.AutoSize = True
        Me.rbnCode5Level5.Location = New System.Drawing.Point(9, 238)
        Me.rbnCode5Level5.Name = "rbnCode5Level5"
        Me.rbnCode5Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level5.TabIndex = 129
        Me.rbnCode5Level5.TabStop = True
        Me.rbnCode5Level5.UseVisualStyleBackColor = True
        '
        'rbnCode4Level5
        '
        Me.rbnCode4Level5.AutoSize = True
        Me.rbnCode4Level5.Location = New System.Drawing.Point(9, 211)
        Me.rbnCode4Level5.Name = "rbnCode4Level5"
        Me.rbnCode4Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level5.TabIndex = 128
        Me.rbnCode4Level5.TabStop = True
        Me.rbnCode4Level5.UseVisualStyleBackColor = True
        '
        'rbnCode3Level5
        '
        Me.rbnCode3Level5.AutoSize = True
        Me.rbnCode3Level5.Location = New System.Drawing.Point(9, 186)
        Me.rbnCode3Level5.Name = "rbnCode3Level5"
        Me.rbnCode3Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level5.TabIndex = 127
        Me.rbnCode3Level5.TabStop = True
        Me.rbnCode3Level5.UseVisualStyleBackColor = True
        '
        'rbnCode2Level5
        '
        Me.rbnCode2Level5.AutoSize = True
        Me.rbnCode2Level5.Location = New System.Drawing.Point(9, 159)
        Me.rbnCode2Level5.Name = "rbnCode2Level5"
        Me.rbnCode2Level5.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level5.TabIndex = 126
        Me.rbnCode2Level5.TabStop = True
        Me.rbnCode2Level5.UseVisualStyleBackColor = True
        '
        'rbnCode1Level5
        '
        Me.rbnCode1Level5.AutoSize = True
        Me.rbnCode1Level5.Location = New System.Drawing.Point(9, 134)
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
        Me.rbnSub2ActivityIDLevel5.Location = New System.Drawing.Point(9, 44)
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
        'rbnCode4Level3
        '
        Me.rbnCode4Level3.AutoSize = True
        Me.rbnCode4Level3.Location = New System.Drawing.Point(9, 211)
        Me.rbnCode4Level3.Name = "rbnCode4Level3"
        Me.rbnCode4Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level3.TabIndex = 89
        Me.rbnCode4Level3.TabStop = True
        Me.rbnCode4Level3.UseVisualStyleBackColor = True
        '
        'nudActivityField1Start
        '
        Me.nudActivityField1Start.Location = New System.Drawing.Point(629, 71)
        Me.nudActivityField1Start.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudActivityField1Start.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudActivityField1Start.Name = "nudActivityField1Start"
        Me.nudActivityField1Start.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField1Start.TabIndex = 248
        Me.nudActivityField1Start.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudActivityField2Start
        '
        Me.nudActivityField2Start.Location = New System.Drawing.Point(629, 93)
        Me.nudActivityField2Start.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudActivityField2Start.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudActivityField2Start.Name = "nudActivityField2Start"
        Me.nudActivityField2Start.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField2Start.TabIndex = 250
        Me.nudActivityField2Start.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudActivityField3Start
        '
        Me.nudActivityField3Start.Location = New System.Drawing.Point(629, 114)
        Me.nudActivityField3Start.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudActivityField3Start.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudActivityField3Start.Name = "nudActivityField3Start"
        Me.nudActivityField3Start.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField3Start.TabIndex = 253
        Me.nudActivityField3Start.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'rbnCode5Level3
        '
        Me.rbnCode5Level3.AutoSize = True
        Me.rbnCode5Level3.Location = New System.Drawing.Point(9, 238)
        Me.rbnCode5Level3.Name = "rbnCode5Level3"
        Me.rbnCode5Level3.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode5Level3.TabIndex = 90
        Me.rbnCode5Level3.TabStop = True
        Me.rbnCode5Level3.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 42.93785!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 57.06215!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label35, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label36, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label37, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode1, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode2, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode3, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode4, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode5, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCode6, 1, 7)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(5, 52)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 9
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(178, 286)
        Me.TableLayoutPanel1.TabIndex = 229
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
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Description"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 180)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Code 3"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 154)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 13)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Code 2"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 128)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Code 1"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 206)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(41, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Code 4"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(4, 232)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(41, 13)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Code 5"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(4, 258)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(41, 13)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Code 6"
        '
        'txtCode1
        '
        Me.txtCode1.Location = New System.Drawing.Point(80, 131)
        Me.txtCode1.Name = "txtCode1"
        Me.txtCode1.Size = New System.Drawing.Size(92, 20)
        Me.txtCode1.TabIndex = 9
        '
        'txtCode2
        '
        Me.txtCode2.Location = New System.Drawing.Point(80, 157)
        Me.txtCode2.Name = "txtCode2"
        Me.txtCode2.Size = New System.Drawing.Size(92, 20)
        Me.txtCode2.TabIndex = 10
        '
        'txtCode3
        '
        Me.txtCode3.Location = New System.Drawing.Point(80, 183)
        Me.txtCode3.Name = "txtCode3"
        Me.txtCode3.Size = New System.Drawing.Size(92, 20)
        Me.txtCode3.TabIndex = 11
        '
        'txtCode4
        '
        Me.txtCode4.Location = New System.Drawing.Point(80, 209)
        Me.txtCode4.Name = "txtCode4"
        Me.txtCode4.Size = New System.Drawing.Size(92, 20)
        Me.txtCode4.TabIndex = 12
        '
        'txtCode5
        '
        Me.txtCode5.Location = New System.Drawing.Point(80, 235)
        Me.txtCode5.Name = "txtCode5"
        Me.txtCode5.Size = New System.Drawing.Size(92, 20)
        Me.txtCode5.TabIndex = 13
        '
        'txtCode6
        '
        Me.txtCode6.Location = New System.Drawing.Point(80, 261)
        Me.txtCode6.Name = "txtCode6"
        Me.txtCode6.Size = New System.Drawing.Size(92, 20)
        Me.txtCode6.TabIndex = 14
        '
        'rbnNoLevel1
        '
        Me.rbnNoLevel1.AutoSize = True
        Me.rbnNoLevel1.Location = New System.Drawing.Point(9, 307)
        Me.rbnNoLevel1.Name = "rbnNoLevel1"
        Me.rbnNoLevel1.Size = New System.Drawing.Size(14, 13)
        Me.rbnNoLevel1.TabIndex = 52
        Me.rbnNoLevel1.TabStop = True
        Me.rbnNoLevel1.UseVisualStyleBackColor = True
        '
        'rbnCode2Level1
        '
        Me.rbnCode2Level1.AutoSize = True
        Me.rbnCode2Level1.Location = New System.Drawing.Point(9, 159)
        Me.rbnCode2Level1.Name = "rbnCode2Level1"
        Me.rbnCode2Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode2Level1.TabIndex = 47
        Me.rbnCode2Level1.TabStop = True
        Me.rbnCode2Level1.UseVisualStyleBackColor = True
        '
        'rbnCode1Level1
        '
        Me.rbnCode1Level1.AutoSize = True
        Me.rbnCode1Level1.Location = New System.Drawing.Point(9, 134)
        Me.rbnCode1Level1.Name = "rbnCode1Level1"
        Me.rbnCode1Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode1Level1.TabIndex = 46
        Me.rbnCode1Level1.TabStop = True
        Me.rbnCode1Level1.UseVisualStyleBackColor = True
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
        'rbnCode4Level1
        '
        Me.rbnCode4Level1.AutoSize = True
        Me.rbnCode4Level1.Location = New System.Drawing.Point(9, 211)
        Me.rbnCode4Level1.Name = "rbnCode4Level1"
        Me.rbnCode4Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode4Level1.TabIndex = 49
        Me.rbnCode4Level1.TabStop = True
        Me.rbnCode4Level1.UseVisualStyleBackColor = True
        '
        'rbnCode3Level1
        '
        Me.rbnCode3Level1.AutoSize = True
        Me.rbnCode3Level1.Location = New System.Drawing.Point(9, 186)
        Me.rbnCode3Level1.Name = "rbnCode3Level1"
        Me.rbnCode3Level1.Size = New System.Drawing.Size(14, 13)
        Me.rbnCode3Level1.TabIndex = 48
        Me.rbnCode3Level1.TabStop = True
        Me.rbnCode3Level1.UseVisualStyleBackColor = True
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
        'rbnSub2ActivityIDLevel2
        '
        Me.rbnSub2ActivityIDLevel2.AutoSize = True
        Me.rbnSub2ActivityIDLevel2.Location = New System.Drawing.Point(9, 44)
        Me.rbnSub2ActivityIDLevel2.Name = "rbnSub2ActivityIDLevel2"
        Me.rbnSub2ActivityIDLevel2.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub2ActivityIDLevel2.TabIndex = 62
        Me.rbnSub2ActivityIDLevel2.TabStop = True
        Me.rbnSub2ActivityIDLevel2.UseVisualStyleBackColor = True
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
        Me.rbnSub2ActivityIDLevel1.Location = New System.Drawing.Point(9, 44)
        Me.rbnSub2ActivityIDLevel1.Name = "rbnSub2ActivityIDLevel1"
        Me.rbnSub2ActivityIDLevel1.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub2ActivityIDLevel1.TabIndex = 42
        Me.rbnSub2ActivityIDLevel1.TabStop = True
        Me.rbnSub2ActivityIDLevel1.UseVisualStyleBackColor = True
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
        'rbnSub2ActivityIDLevel3
        '
        Me.rbnSub2ActivityIDLevel3.AutoSize = True
        Me.rbnSub2ActivityIDLevel3.Location = New System.Drawing.Point(9, 44)
        Me.rbnSub2ActivityIDLevel3.Name = "rbnSub2ActivityIDLevel3"
        Me.rbnSub2ActivityIDLevel3.Size = New System.Drawing.Size(14, 13)
        Me.rbnSub2ActivityIDLevel3.TabIndex = 82
        Me.rbnSub2ActivityIDLevel3.TabStop = True
        Me.rbnSub2ActivityIDLevel3.UseVisualStyleBackColor = True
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
        Me.gbxLevel2.Location = New System.Drawing.Point(253, 51)
        Me.gbxLevel2.Name = "gbxLevel2"
        Me.gbxLevel2.Size = New System.Drawing.Size(31, 332)
        Me.gbxLevel2.TabIndex = 236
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
        Me.gbxPrimary.Location = New System.Drawing.Point(194, 51)
        Me.gbxPrimary.Name = "gbxPrimary"
        Me.gbxPrimary.Size = New System.Drawing.Size(31, 332)
        Me.gbxPrimary.TabIndex = 235
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(486, 5)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(60, 43)
        Me.Label51.TabIndex = 222
        Me.Label51.Text = "Sub Group Level 6"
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
        Me.gbxLevel3.Location = New System.Drawing.Point(312, 51)
        Me.gbxLevel3.Name = "gbxLevel3"
        Me.gbxLevel3.Size = New System.Drawing.Size(31, 332)
        Me.gbxLevel3.TabIndex = 237
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(427, 5)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(60, 43)
        Me.Label50.TabIndex = 223
        Me.Label50.Text = "Sub Group Level 5"
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(368, 5)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(60, 43)
        Me.Label49.TabIndex = 227
        Me.Label49.Text = "Sub Group Level 4"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(309, 5)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(60, 43)
        Me.Label48.TabIndex = 231
        Me.Label48.Text = "Sub Group Level 3"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(250, 5)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(60, 43)
        Me.Label47.TabIndex = 230
        Me.Label47.Text = "Sub Group Level 2"
        '
        'lblPrimary
        '
        Me.lblPrimary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrimary.Location = New System.Drawing.Point(191, 5)
        Me.lblPrimary.Name = "lblPrimary"
        Me.lblPrimary.Size = New System.Drawing.Size(60, 43)
        Me.lblPrimary.TabIndex = 228
        Me.lblPrimary.Text = "Primary Group Level 1"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(88, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 28)
        Me.Label4.TabIndex = 234
        Me.Label4.Text = "Code Name for Grouping"
        '
        'nudActivityField4Start
        '
        Me.nudActivityField4Start.Location = New System.Drawing.Point(629, 136)
        Me.nudActivityField4Start.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudActivityField4Start.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudActivityField4Start.Name = "nudActivityField4Start"
        Me.nudActivityField4Start.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField4Start.TabIndex = 256
        Me.nudActivityField4Start.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkUseDescriptionField
        '
        Me.chkUseDescriptionField.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseDescriptionField.Location = New System.Drawing.Point(552, 195)
        Me.chkUseDescriptionField.Name = "chkUseDescriptionField"
        Me.chkUseDescriptionField.Size = New System.Drawing.Size(229, 32)
        Me.chkUseDescriptionField.TabIndex = 258
        Me.chkUseDescriptionField.Text = "Use n-Characters of Description Field for Grouping"
        Me.chkUseDescriptionField.UseVisualStyleBackColor = True
        '
        'nudDescriptionCharacters
        '
        Me.nudDescriptionCharacters.Location = New System.Drawing.Point(681, 212)
        Me.nudDescriptionCharacters.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudDescriptionCharacters.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDescriptionCharacters.Name = "nudDescriptionCharacters"
        Me.nudDescriptionCharacters.Size = New System.Drawing.Size(40, 20)
        Me.nudDescriptionCharacters.TabIndex = 259
        Me.nudDescriptionCharacters.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudActivityField4End
        '
        Me.nudActivityField4End.Location = New System.Drawing.Point(670, 135)
        Me.nudActivityField4End.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudActivityField4End.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudActivityField4End.Name = "nudActivityField4End"
        Me.nudActivityField4End.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField4End.TabIndex = 257
        Me.nudActivityField4End.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(667, 54)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(43, 14)
        Me.Label53.TabIndex = 245
        Me.Label53.Text = "End"
        '
        'nudActivityField3End
        '
        Me.nudActivityField3End.Location = New System.Drawing.Point(670, 114)
        Me.nudActivityField3End.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudActivityField3End.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nudActivityField3End.Name = "nudActivityField3End"
        Me.nudActivityField3End.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField3End.TabIndex = 254
        Me.nudActivityField3End.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'gbxSubFieldforActivityID
        '
        Me.gbxSubFieldforActivityID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gbxSubFieldforActivityID.Controls.Add(Me.rbnUseCompleteFieldForActivityID)
        Me.gbxSubFieldforActivityID.Controls.Add(Me.rbnSubField4ForActivityID)
        Me.gbxSubFieldforActivityID.Controls.Add(Me.rbnSubField3ForActivityID)
        Me.gbxSubFieldforActivityID.Controls.Add(Me.rbnSubField2ForActivityID)
        Me.gbxSubFieldforActivityID.Controls.Add(Me.rbnSubField1ForActivityID)
        Me.gbxSubFieldforActivityID.Location = New System.Drawing.Point(718, 55)
        Me.gbxSubFieldforActivityID.Name = "gbxSubFieldforActivityID"
        Me.gbxSubFieldforActivityID.Size = New System.Drawing.Size(22, 134)
        Me.gbxSubFieldforActivityID.TabIndex = 242
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(40, 359)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(148, 13)
        Me.Label52.TabIndex = 224
        Me.Label52.Text = "No Grouping At Level -->"
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(696, 5)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(90, 43)
        Me.Label58.TabIndex = 225
        Me.Label58.Text = "Use Sub-Field for DalreLia Activity ID"
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(631, 54)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(43, 12)
        Me.Label57.TabIndex = 241
        Me.Label57.Text = "Start"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(543, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 43)
        Me.Label7.TabIndex = 226
        Me.Label7.Text = "Break Activity ID into Sub-Fields for Grouping"
        '
        'chkUseActivitySubFields
        '
        Me.chkUseActivitySubFields.AutoSize = True
        Me.chkUseActivitySubFields.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseActivitySubFields.Location = New System.Drawing.Point(546, 53)
        Me.chkUseActivitySubFields.Name = "chkUseActivitySubFields"
        Me.chkUseActivitySubFields.Size = New System.Drawing.Size(85, 17)
        Me.chkUseActivitySubFields.TabIndex = 247
        Me.chkUseActivitySubFields.Text = "Sub-Fields"
        Me.chkUseActivitySubFields.UseVisualStyleBackColor = True
        '
        'nudActivityField2End
        '
        Me.nudActivityField2End.Location = New System.Drawing.Point(670, 93)
        Me.nudActivityField2End.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudActivityField2End.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudActivityField2End.Name = "nudActivityField2End"
        Me.nudActivityField2End.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField2End.TabIndex = 251
        Me.nudActivityField2End.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nudActivityField1End
        '
        Me.nudActivityField1End.Location = New System.Drawing.Point(670, 71)
        Me.nudActivityField1End.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudActivityField1End.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudActivityField1End.Name = "nudActivityField1End"
        Me.nudActivityField1End.Size = New System.Drawing.Size(40, 20)
        Me.nudActivityField1End.TabIndex = 249
        Me.nudActivityField1End.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkBreakActivityIDInto4SubFields
        '
        Me.chkBreakActivityIDInto4SubFields.AutoSize = True
        Me.chkBreakActivityIDInto4SubFields.Location = New System.Drawing.Point(552, 137)
        Me.chkBreakActivityIDInto4SubFields.Name = "chkBreakActivityIDInto4SubFields"
        Me.chkBreakActivityIDInto4SubFields.Size = New System.Drawing.Size(79, 17)
        Me.chkBreakActivityIDInto4SubFields.TabIndex = 255
        Me.chkBreakActivityIDInto4SubFields.Text = "Sub-Field 4"
        Me.chkBreakActivityIDInto4SubFields.UseVisualStyleBackColor = True
        '
        'chkBreakActivityIDInto3SubFields
        '
        Me.chkBreakActivityIDInto3SubFields.AutoSize = True
        Me.chkBreakActivityIDInto3SubFields.Location = New System.Drawing.Point(552, 115)
        Me.chkBreakActivityIDInto3SubFields.Name = "chkBreakActivityIDInto3SubFields"
        Me.chkBreakActivityIDInto3SubFields.Size = New System.Drawing.Size(79, 17)
        Me.chkBreakActivityIDInto3SubFields.TabIndex = 252
        Me.chkBreakActivityIDInto3SubFields.Text = "Sub-Field 3"
        Me.chkBreakActivityIDInto3SubFields.UseVisualStyleBackColor = True
        '
        'btnSaveClose
        '
        Me.btnSaveClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveClose.Location = New System.Drawing.Point(662, 337)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(105, 45)
        Me.btnSaveClose.TabIndex = 244
        Me.btnSaveClose.Text = "Save Grouping && Close"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(568, 159)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(148, 32)
        Me.Label59.TabIndex = 221
        Me.Label59.Text = "Use Complete Field for DalreLia Activity ID-->"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 28)
        Me.Label2.TabIndex = 232
        Me.Label2.Text = "P6 Field Name"
        '
        'LineShape23
        '
        Me.LineShape23.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape23.Name = "LineShape23"
        Me.LineShape23.X1 = 180
        Me.LineShape23.X2 = 215
        Me.LineShape23.Y1 = 53
        Me.LineShape23.Y2 = 71
        '
        'LineShape14
        '
        Me.LineShape14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape14.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape14.Name = "LineShape14"
        Me.LineShape14.X1 = 200
        Me.LineShape14.X2 = 490
        Me.LineShape14.Y1 = 92
        Me.LineShape14.Y2 = 92
        '
        'LineShape15
        '
        Me.LineShape15.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape15.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape15.Name = "LineShape15"
        Me.LineShape15.X1 = 202
        Me.LineShape15.X2 = 490
        Me.LineShape15.Y1 = 114
        Me.LineShape15.Y2 = 114
        '
        'LineShape16
        '
        Me.LineShape16.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape16.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape16.Name = "LineShape16"
        Me.LineShape16.X1 = 198
        Me.LineShape16.X2 = 489
        Me.LineShape16.Y1 = 135
        Me.LineShape16.Y2 = 135
        '
        'LineShape4
        '
        Me.LineShape4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 178
        Me.LineShape4.X2 = 491
        Me.LineShape4.Y1 = 153
        Me.LineShape4.Y2 = 153
        '
        'LineShape5
        '
        Me.LineShape5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 172
        Me.LineShape5.X2 = 491
        Me.LineShape5.Y1 = 179
        Me.LineShape5.Y2 = 178
        '
        'LineShape12
        '
        Me.LineShape12.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape12.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape12.Name = "LineShape12"
        Me.LineShape12.X1 = 177
        Me.LineShape12.X2 = 496
        Me.LineShape12.Y1 = 205
        Me.LineShape12.Y2 = 204
        '
        'LineShape11
        '
        Me.LineShape11.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = 177
        Me.LineShape11.X2 = 496
        Me.LineShape11.Y1 = 231
        Me.LineShape11.Y2 = 230
        '
        'LineShape10
        '
        Me.LineShape10.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape10.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = 178
        Me.LineShape10.X2 = 497
        Me.LineShape10.Y1 = 257
        Me.LineShape10.Y2 = 256
        '
        'LineShape9
        '
        Me.LineShape9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 178
        Me.LineShape9.X2 = 497
        Me.LineShape9.Y1 = 283
        Me.LineShape9.Y2 = 282
        '
        'LineShape8
        '
        Me.LineShape8.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 178
        Me.LineShape8.X2 = 497
        Me.LineShape8.Y1 = 309
        Me.LineShape8.Y2 = 308
        '
        'LineShape6
        '
        Me.LineShape6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 173
        Me.LineShape6.X2 = 492
        Me.LineShape6.Y1 = 335
        Me.LineShape6.Y2 = 334
        '
        'LineShape3
        '
        Me.LineShape3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 487
        Me.LineShape3.X2 = 787
        Me.LineShape3.Y1 = 52
        Me.LineShape3.Y2 = 52
        '
        'LineShape13
        '
        Me.LineShape13.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape13.Cursor = System.Windows.Forms.Cursors.Default
        Me.LineShape13.Name = "LineShape13"
        Me.LineShape13.X1 = 194
        Me.LineShape13.X2 = 783
        Me.LineShape13.Y1 = 72
        Me.LineShape13.Y2 = 69
        '
        'LineShape19
        '
        Me.LineShape19.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape19.Name = "LineShape19"
        Me.LineShape19.X1 = 482
        Me.LineShape19.X2 = 717
        Me.LineShape19.Y1 = 92
        Me.LineShape19.Y2 = 92
        '
        'LineShape20
        '
        Me.LineShape20.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape20.Name = "LineShape20"
        Me.LineShape20.X1 = 509
        Me.LineShape20.X2 = 722
        Me.LineShape20.Y1 = 114
        Me.LineShape20.Y2 = 114
        '
        'LineShape21
        '
        Me.LineShape21.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape21.Name = "LineShape21"
        Me.LineShape21.X1 = 483
        Me.LineShape21.X2 = 720
        Me.LineShape21.Y1 = 135
        Me.LineShape21.Y2 = 135
        '
        'LineShape22
        '
        Me.LineShape22.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape22.Name = "LineShape22"
        Me.LineShape22.X1 = 508
        Me.LineShape22.X2 = 714
        Me.LineShape22.Y1 = 156
        Me.LineShape22.Y2 = 156
        '
        'LineShape1
        '
        Me.LineShape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 513
        Me.LineShape1.X2 = 563
        Me.LineShape1.Y1 = 158
        Me.LineShape1.Y2 = 192
        '
        'LineShape17
        '
        Me.LineShape17.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape17.Name = "LineShape17"
        Me.LineShape17.X1 = 512
        Me.LineShape17.X2 = 549
        Me.LineShape17.Y1 = 186
        Me.LineShape17.Y2 = 237
        '
        'LineShape2
        '
        Me.LineShape2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 563
        Me.LineShape2.X2 = 786
        Me.LineShape2.Y1 = 192
        Me.LineShape2.Y2 = 192
        '
        'LineShape18
        '
        Me.LineShape18.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.LineShape18.Name = "LineShape18"
        Me.LineShape18.X1 = 550
        Me.LineShape18.X2 = 780
        Me.LineShape18.Y1 = 237
        Me.LineShape18.Y2 = 237
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape18, Me.LineShape2, Me.LineShape17, Me.LineShape1, Me.LineShape22, Me.LineShape21, Me.LineShape20, Me.LineShape19, Me.LineShape13, Me.LineShape3, Me.LineShape6, Me.LineShape8, Me.LineShape9, Me.LineShape10, Me.LineShape11, Me.LineShape12, Me.LineShape5, Me.LineShape4, Me.LineShape16, Me.LineShape15, Me.LineShape14, Me.LineShape23})
        Me.ShapeContainer1.Size = New System.Drawing.Size(782, 389)
        Me.ShapeContainer1.TabIndex = 263
        Me.ShapeContainer1.TabStop = False
        '
        'frmImportP6MapGrouping
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(782, 389)
        Me.Controls.Add(Me.nudActivityField1Start)
        Me.Controls.Add(Me.nudActivityField1End)
        Me.Controls.Add(Me.nudDescriptionCharacters)
        Me.Controls.Add(Me.gbxLevel6)
        Me.Controls.Add(Me.gbxLevel4)
        Me.Controls.Add(Me.gbxLevel5)
        Me.Controls.Add(Me.nudActivityField2Start)
        Me.Controls.Add(Me.nudActivityField3Start)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.gbxLevel2)
        Me.Controls.Add(Me.gbxPrimary)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.gbxLevel3)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.lblPrimary)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.nudActivityField4Start)
        Me.Controls.Add(Me.chkUseDescriptionField)
        Me.Controls.Add(Me.nudActivityField4End)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.nudActivityField3End)
        Me.Controls.Add(Me.gbxSubFieldforActivityID)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.nudActivityField2End)
        Me.Controls.Add(Me.chkBreakActivityIDInto4SubFields)
        Me.Controls.Add(Me.chkBreakActivityIDInto3SubFields)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.chkUseActivitySubFields)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportP6MapGrouping"
        Me.Text = "Primavera P6 to DalreLia Import Grouping Map"
        Me.gbxLevel6.ResumeLayout(False)
        Me.gbxLevel6.PerformLayout()
        Me.gbxLevel4.ResumeLayout(False)
        Me.gbxLevel4.PerformLayout()
        Me.gbxLevel5.ResumeLayout(False)
        Me.gbxLevel5.PerformLayout()
        CType(Me.nudActivityField1Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudActivityField2Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudActivityField3Start, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.gbxLevel2.ResumeLayout(False)
        Me.gbxLevel2.PerformLayout()
        Me.gbxPrimary.ResumeLayout(False)
        Me.gbxPrimary.PerformLayout()
        Me.gbxLevel3.ResumeLayout(False)
        Me.gbxLevel3.PerformLayout()
        CType(Me.nudActivityField4Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDescriptionCharacters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudActivityField4End, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudActivityField3End, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxSubFieldforActivityID.ResumeLayout(False)
        Me.gbxSubFieldforActivityID.PerformLayout()
        CType(Me.nudActivityField2End, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudActivityField1End, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
