<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportP6v2Map
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    'FORM CONTROLS
    '**************************************************************
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtPD As System.Windows.Forms.TextBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents txtRD As System.Windows.Forms.TextBox
    Friend WithEvents txtPS As System.Windows.Forms.TextBox
    Friend WithEvents txtAS As System.Windows.Forms.TextBox
    Friend WithEvents txtPF As System.Windows.Forms.TextBox
    Friend WithEvents txtAF As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarId As System.Windows.Forms.TextBox
    Friend WithEvents txtCodeRecordName As System.Windows.Forms.TextBox
    Friend WithEvents txtCodeTypeId As System.Windows.Forms.TextBox
    Friend WithEvents txtCodeValueId As System.Windows.Forms.TextBox
    Friend WithEvents txtCodeValueName As System.Windows.Forms.TextBox
    Friend WithEvents btnMapCodes As System.Windows.Forms.Button
    Friend WithEvents btnMapSuccessors As System.Windows.Forms.Button
    Friend WithEvents btnBrowseActivities As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtActivitiesXMLFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnImportWithMap As System.Windows.Forms.Button
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnSuccessorsEmbedded As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSuccessorsNone As System.Windows.Forms.RadioButton
    Friend WithEvents rbnSuccessorsSeparate As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCodesEmbedded As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCodesNone As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCodesSeparate As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnCalendarsEmbedded As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCalendarsNone As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCalendarsSeparate As System.Windows.Forms.RadioButton
    Friend WithEvents btnMapCalendars As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtUID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtGUID As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtDurationType As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnDefineImportGrouping As System.Windows.Forms.Button
    Friend WithEvents txtActivityRecordName As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnBandsWBS As System.Windows.Forms.RadioButton
    Friend WithEvents rbnBandsNone As System.Windows.Forms.RadioButton
    Friend WithEvents rbnBandsCustom As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnDurationUnitsDays As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDurationUnitsHours As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDurationUnitsMinutes As System.Windows.Forms.RadioButton
    '**************************************************************

    'DESIGNER DECLARATION
    '**************************************************************
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportP6v2Map))
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.txtActivityRecordName = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDurationType = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtPD = New System.Windows.Forms.TextBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.txtRD = New System.Windows.Forms.TextBox()
        Me.txtPS = New System.Windows.Forms.TextBox()
        Me.txtAS = New System.Windows.Forms.TextBox()
        Me.txtPF = New System.Windows.Forms.TextBox()
        Me.txtAF = New System.Windows.Forms.TextBox()
        Me.txtCalendarId = New System.Windows.Forms.TextBox()
        Me.txtCodeRecordName = New System.Windows.Forms.TextBox()
        Me.txtCodeTypeId = New System.Windows.Forms.TextBox()
        Me.txtCodeValueId = New System.Windows.Forms.TextBox()
        Me.txtCodeValueName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtUID = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtGUID = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.btnMapCodes = New System.Windows.Forms.Button()
        Me.btnMapSuccessors = New System.Windows.Forms.Button()
        Me.btnBrowseActivities = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtActivitiesXMLFileLocation = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnImportWithMap = New System.Windows.Forms.Button()
        Me.btnSaveClose = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbnSuccessorsEmbedded = New System.Windows.Forms.RadioButton()
        Me.rbnSuccessorsNone = New System.Windows.Forms.RadioButton()
        Me.rbnSuccessorsSeparate = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbnCodesEmbedded = New System.Windows.Forms.RadioButton()
        Me.rbnCodesNone = New System.Windows.Forms.RadioButton()
        Me.rbnCodesSeparate = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnMapCalendars = New System.Windows.Forms.Button()
        Me.rbnCalendarsEmbedded = New System.Windows.Forms.RadioButton()
        Me.rbnCalendarsNone = New System.Windows.Forms.RadioButton()
        Me.rbnCalendarsSeparate = New System.Windows.Forms.RadioButton()
        Me.btnDefineImportGrouping = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbnBandsWBS = New System.Windows.Forms.RadioButton()
        Me.rbnBandsNone = New System.Windows.Forms.RadioButton()
        Me.rbnBandsCustom = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.rbnDurationUnitsDays = New System.Windows.Forms.RadioButton()
        Me.rbnDurationUnitsHours = New System.Windows.Forms.RadioButton()
        Me.rbnDurationUnitsMinutes = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "*.mpp"
        Me.OpenFileDialog.Filter = "MS Project Files (*.mpp)|*.mpp|All Files (*.*)|*.*"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.9894!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 59.0106!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 152.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtActivityRecordName, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 2, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDurationType, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label27, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label28, 2, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label29, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label30, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label33, 2, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label34, 2, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label35, 0, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.Label36, 0, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.Label44, 2, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.Label45, 2, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDescription, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPD, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtID, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtRD, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPS, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAS, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPF, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAF, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarId, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCodeRecordName, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCodeTypeId, 1, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCodeValueId, 1, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCodeValueName, 1, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtUID, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtGUID, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label42, 2, 14)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 21)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 17
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(421, 446)
        Me.TableLayoutPanel1.TabIndex = 186
        '
        'txtActivityRecordName
        '
        Me.txtActivityRecordName.Location = New System.Drawing.Point(113, 4)
        Me.txtActivityRecordName.Name = "txtActivityRecordName"
        Me.txtActivityRecordName.Size = New System.Drawing.Size(150, 20)
        Me.txtActivityRecordName.TabIndex = 221
        Me.txtActivityRecordName.Text = "Activity"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(4, 1)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(82, 25)
        Me.Label25.TabIndex = 221
        Me.Label25.Text = "Activity Record Name"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(270, 313)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 13)
        Me.Label24.TabIndex = 221
        Me.Label24.Text = "Calendar ID"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(270, 131)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(74, 13)
        Me.Label23.TabIndex = 222
        Me.Label23.Text = "Druation Type"
        '
        'txtDurationType
        '
        Me.txtDurationType.Location = New System.Drawing.Point(113, 134)
        Me.txtDurationType.Name = "txtDurationType"
        Me.txtDurationType.Size = New System.Drawing.Size(150, 20)
        Me.txtDurationType.TabIndex = 5
        Me.txtDurationType.Text = "DurationType"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(4, 131)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(74, 13)
        Me.Label22.TabIndex = 221
        Me.Label22.Text = "Duration Type"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(270, 105)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 13)
        Me.Label15.TabIndex = 221
        Me.Label15.Text = "GUID"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 221
        Me.Label7.Text = "GUID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Activity ID"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(270, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Activity ID"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Description"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(270, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Activity Name"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 157)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Planned Duration"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(270, 157)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Duration Days"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 183)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Remaining Duration"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(270, 183)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Remaining Duration"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 209)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Planned Start"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 235)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Actual Start"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(270, 209)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(83, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Scheduled Start"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(270, 235)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(73, 13)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Updated Start"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 365)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(73, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Code Type ID"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 339)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(72, 25)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Activity Code Record"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 313)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Calendar ID"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(4, 261)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(76, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Planned Finish"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(4, 287)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(67, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Actual Finish"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(270, 261)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(88, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Scheduled Finish"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(270, 287)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(78, 13)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Updated Finish"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(4, 391)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(74, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Code Value Id"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(4, 417)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(93, 13)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Code Value Name"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(270, 391)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(100, 13)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "Search Code Name"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(270, 417)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(99, 13)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Search Code Value"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(113, 82)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(150, 20)
        Me.txtDescription.TabIndex = 3
        Me.txtDescription.Text = "Name"
        '
        'txtPD
        '
        Me.txtPD.Location = New System.Drawing.Point(113, 160)
        Me.txtPD.Name = "txtPD"
        Me.txtPD.Size = New System.Drawing.Size(150, 20)
        Me.txtPD.TabIndex = 6
        Me.txtPD.Text = "PlannedDuration"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(113, 30)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(150, 20)
        Me.txtID.TabIndex = 1
        Me.txtID.Text = "ID"
        '
        'txtRD
        '
        Me.txtRD.Location = New System.Drawing.Point(113, 186)
        Me.txtRD.Name = "txtRD"
        Me.txtRD.Size = New System.Drawing.Size(150, 20)
        Me.txtRD.TabIndex = 7
        Me.txtRD.Text = "RemainingDuration"
        '
        'txtPS
        '
        Me.txtPS.Location = New System.Drawing.Point(113, 212)
        Me.txtPS.Name = "txtPS"
        Me.txtPS.Size = New System.Drawing.Size(150, 20)
        Me.txtPS.TabIndex = 8
        Me.txtPS.Text = "PlannedStartDate"
        '
        'txtAS
        '
        Me.txtAS.Location = New System.Drawing.Point(113, 238)
        Me.txtAS.Name = "txtAS"
        Me.txtAS.Size = New System.Drawing.Size(150, 20)
        Me.txtAS.TabIndex = 9
        Me.txtAS.Text = "ActualStartDate"
        '
        'txtPF
        '
        Me.txtPF.Location = New System.Drawing.Point(113, 264)
        Me.txtPF.Name = "txtPF"
        Me.txtPF.Size = New System.Drawing.Size(150, 20)
        Me.txtPF.TabIndex = 10
        Me.txtPF.Text = "PlannedFinishDate"
        '
        'txtAF
        '
        Me.txtAF.Location = New System.Drawing.Point(113, 290)
        Me.txtAF.Name = "txtAF"
        Me.txtAF.Size = New System.Drawing.Size(150, 20)
        Me.txtAF.TabIndex = 11
        Me.txtAF.Text = "ActualFinishDate"
        '
        'txtCalendarId
        '
        Me.txtCalendarId.Location = New System.Drawing.Point(113, 316)
        Me.txtCalendarId.Name = "txtCalendarId"
        Me.txtCalendarId.Size = New System.Drawing.Size(150, 20)
        Me.txtCalendarId.TabIndex = 12
        Me.txtCalendarId.Text = "CalendarObjectId"
        '
        'txtCodeRecordName
        '
        Me.txtCodeRecordName.Location = New System.Drawing.Point(113, 342)
        Me.txtCodeRecordName.Name = "txtCodeRecordName"
        Me.txtCodeRecordName.Size = New System.Drawing.Size(150, 20)
        Me.txtCodeRecordName.TabIndex = 13
        Me.txtCodeRecordName.Text = "Code"
        '
        'txtCodeTypeId
        '
        Me.txtCodeTypeId.Location = New System.Drawing.Point(113, 368)
        Me.txtCodeTypeId.Name = "txtCodeTypeId"
        Me.txtCodeTypeId.Size = New System.Drawing.Size(150, 20)
        Me.txtCodeTypeId.TabIndex = 14
        Me.txtCodeTypeId.Text = "TypeObjectId"
        '
        'txtCodeValueId
        '
        Me.txtCodeValueId.Location = New System.Drawing.Point(113, 394)
        Me.txtCodeValueId.Name = "txtCodeValueId"
        Me.txtCodeValueId.Size = New System.Drawing.Size(150, 20)
        Me.txtCodeValueId.TabIndex = 15
        Me.txtCodeValueId.Text = "ValueObjectId"
        '
        'txtCodeValueName
        '
        Me.txtCodeValueName.Location = New System.Drawing.Point(113, 420)
        Me.txtCodeValueName.Name = "txtCodeValueName"
        Me.txtCodeValueName.Size = New System.Drawing.Size(150, 20)
        Me.txtCodeValueName.TabIndex = 16
        Me.txtCodeValueName.Text = "ValueName"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 221
        Me.Label5.Text = "Unique ID"
        '
        'txtUID
        '
        Me.txtUID.Location = New System.Drawing.Point(113, 56)
        Me.txtUID.Name = "txtUID"
        Me.txtUID.Size = New System.Drawing.Size(150, 20)
        Me.txtUID.TabIndex = 2
        Me.txtUID.Text = "ObjectId"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(270, 53)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 13)
        Me.Label12.TabIndex = 222
        Me.Label12.Text = "Activity Number"
        '
        'txtGUID
        '
        Me.txtGUID.Location = New System.Drawing.Point(113, 108)
        Me.txtGUID.Name = "txtGUID"
        Me.txtGUID.Size = New System.Drawing.Size(150, 20)
        Me.txtGUID.TabIndex = 4
        Me.txtGUID.Text = "GUID"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(270, 365)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(69, 13)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Search Code"
        '
        'btnMapCodes
        '
        Me.btnMapCodes.Location = New System.Drawing.Point(190, 30)
        Me.btnMapCodes.Name = "btnMapCodes"
        Me.btnMapCodes.Size = New System.Drawing.Size(72, 21)
        Me.btnMapCodes.TabIndex = 26
        Me.btnMapCodes.Text = "Map..."
        Me.btnMapCodes.UseVisualStyleBackColor = True
        '
        'btnMapSuccessors
        '
        Me.btnMapSuccessors.Location = New System.Drawing.Point(190, 34)
        Me.btnMapSuccessors.Name = "btnMapSuccessors"
        Me.btnMapSuccessors.Size = New System.Drawing.Size(72, 21)
        Me.btnMapSuccessors.TabIndex = 22
        Me.btnMapSuccessors.Text = "Map..."
        Me.btnMapSuccessors.UseVisualStyleBackColor = True
        '
        'btnBrowseActivities
        '
        Me.btnBrowseActivities.Location = New System.Drawing.Point(190, 13)
        Me.btnBrowseActivities.Name = "btnBrowseActivities"
        Me.btnBrowseActivities.Size = New System.Drawing.Size(72, 21)
        Me.btnBrowseActivities.TabIndex = 17
        Me.btnBrowseActivities.Text = "Browse..."
        Me.btnBrowseActivities.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.btnBrowseActivities)
        Me.GroupBox1.Controls.Add(Me.txtActivitiesXMLFileLocation)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(437, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 60)
        Me.GroupBox1.TabIndex = 203
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Activities XML File Location"
        '
        'txtActivitiesXMLFileLocation
        '
        Me.txtActivitiesXMLFileLocation.Location = New System.Drawing.Point(4, 36)
        Me.txtActivitiesXMLFileLocation.Name = "txtActivitiesXMLFileLocation"
        Me.txtActivitiesXMLFileLocation.Size = New System.Drawing.Size(258, 20)
        Me.txtActivitiesXMLFileLocation.TabIndex = 18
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
        'btnImportWithMap
        '
        Me.btnImportWithMap.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportWithMap.Location = New System.Drawing.Point(488, 430)
        Me.btnImportWithMap.Name = "btnImportWithMap"
        Me.btnImportWithMap.Size = New System.Drawing.Size(111, 45)
        Me.btnImportWithMap.TabIndex = 32
        Me.btnImportWithMap.Text = "Import XML Data Using Map"
        Me.btnImportWithMap.UseVisualStyleBackColor = True
        '
        'btnSaveClose
        '
        Me.btnSaveClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveClose.Location = New System.Drawing.Point(619, 430)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(86, 45)
        Me.btnSaveClose.TabIndex = 33
        Me.btnSaveClose.Text = "Save Map && Close"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 189
        Me.Label2.Text = "P6 Field Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(293, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 13)
        Me.Label3.TabIndex = 190
        Me.Label3.Text = "DalreLia Field Name"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(123, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(161, 14)
        Me.Label4.TabIndex = 191
        Me.Label4.Text = ".XML Field Name"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.rbnSuccessorsEmbedded)
        Me.GroupBox2.Controls.Add(Me.rbnSuccessorsNone)
        Me.GroupBox2.Controls.Add(Me.btnMapSuccessors)
        Me.GroupBox2.Controls.Add(Me.rbnSuccessorsSeparate)
        Me.GroupBox2.Location = New System.Drawing.Point(437, 81)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(265, 58)
        Me.GroupBox2.TabIndex = 218
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Successors Data"
        '
        'rbnSuccessorsEmbedded
        '
        Me.rbnSuccessorsEmbedded.AutoSize = True
        Me.rbnSuccessorsEmbedded.Location = New System.Drawing.Point(57, 15)
        Me.rbnSuccessorsEmbedded.Name = "rbnSuccessorsEmbedded"
        Me.rbnSuccessorsEmbedded.Size = New System.Drawing.Size(104, 17)
        Me.rbnSuccessorsEmbedded.TabIndex = 20
        Me.rbnSuccessorsEmbedded.TabStop = True
        Me.rbnSuccessorsEmbedded.Text = "In Activities XML"
        Me.rbnSuccessorsEmbedded.UseVisualStyleBackColor = True
        '
        'rbnSuccessorsNone
        '
        Me.rbnSuccessorsNone.AutoSize = True
        Me.rbnSuccessorsNone.Location = New System.Drawing.Point(4, 15)
        Me.rbnSuccessorsNone.Name = "rbnSuccessorsNone"
        Me.rbnSuccessorsNone.Size = New System.Drawing.Size(51, 17)
        Me.rbnSuccessorsNone.TabIndex = 19
        Me.rbnSuccessorsNone.TabStop = True
        Me.rbnSuccessorsNone.Text = "None"
        Me.rbnSuccessorsNone.UseVisualStyleBackColor = True
        '
        'rbnSuccessorsSeparate
        '
        Me.rbnSuccessorsSeparate.AutoSize = True
        Me.rbnSuccessorsSeparate.Location = New System.Drawing.Point(163, 15)
        Me.rbnSuccessorsSeparate.Name = "rbnSuccessorsSeparate"
        Me.rbnSuccessorsSeparate.Size = New System.Drawing.Size(93, 17)
        Me.rbnSuccessorsSeparate.TabIndex = 21
        Me.rbnSuccessorsSeparate.TabStop = True
        Me.rbnSuccessorsSeparate.Text = "Separate XML"
        Me.rbnSuccessorsSeparate.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox3.Controls.Add(Me.rbnCodesEmbedded)
        Me.GroupBox3.Controls.Add(Me.rbnCodesNone)
        Me.GroupBox3.Controls.Add(Me.rbnCodesSeparate)
        Me.GroupBox3.Controls.Add(Me.btnMapCodes)
        Me.GroupBox3.Location = New System.Drawing.Point(437, 142)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(265, 55)
        Me.GroupBox3.TabIndex = 219
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Activity Codes Data"
        '
        'rbnCodesEmbedded
        '
        Me.rbnCodesEmbedded.AutoSize = True
        Me.rbnCodesEmbedded.Location = New System.Drawing.Point(57, 13)
        Me.rbnCodesEmbedded.Name = "rbnCodesEmbedded"
        Me.rbnCodesEmbedded.Size = New System.Drawing.Size(104, 17)
        Me.rbnCodesEmbedded.TabIndex = 24
        Me.rbnCodesEmbedded.TabStop = True
        Me.rbnCodesEmbedded.Text = "In Activities XML"
        Me.rbnCodesEmbedded.UseVisualStyleBackColor = True
        '
        'rbnCodesNone
        '
        Me.rbnCodesNone.AutoSize = True
        Me.rbnCodesNone.Location = New System.Drawing.Point(4, 13)
        Me.rbnCodesNone.Name = "rbnCodesNone"
        Me.rbnCodesNone.Size = New System.Drawing.Size(51, 17)
        Me.rbnCodesNone.TabIndex = 23
        Me.rbnCodesNone.TabStop = True
        Me.rbnCodesNone.Text = "None"
        Me.rbnCodesNone.UseVisualStyleBackColor = True
        '
        'rbnCodesSeparate
        '
        Me.rbnCodesSeparate.AutoSize = True
        Me.rbnCodesSeparate.Location = New System.Drawing.Point(163, 13)
        Me.rbnCodesSeparate.Name = "rbnCodesSeparate"
        Me.rbnCodesSeparate.Size = New System.Drawing.Size(93, 17)
        Me.rbnCodesSeparate.TabIndex = 25
        Me.rbnCodesSeparate.TabStop = True
        Me.rbnCodesSeparate.Text = "Separate XML"
        Me.rbnCodesSeparate.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox4.Controls.Add(Me.btnMapCalendars)
        Me.GroupBox4.Controls.Add(Me.rbnCalendarsEmbedded)
        Me.GroupBox4.Controls.Add(Me.rbnCalendarsNone)
        Me.GroupBox4.Controls.Add(Me.rbnCalendarsSeparate)
        Me.GroupBox4.Location = New System.Drawing.Point(437, 200)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(265, 55)
        Me.GroupBox4.TabIndex = 220
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Calendar Data"
        '
        'btnMapCalendars
        '
        Me.btnMapCalendars.Location = New System.Drawing.Point(190, 30)
        Me.btnMapCalendars.Name = "btnMapCalendars"
        Me.btnMapCalendars.Size = New System.Drawing.Size(72, 21)
        Me.btnMapCalendars.TabIndex = 30
        Me.btnMapCalendars.Text = "Map..."
        Me.btnMapCalendars.UseVisualStyleBackColor = True
        '
        'rbnCalendarsEmbedded
        '
        Me.rbnCalendarsEmbedded.AutoSize = True
        Me.rbnCalendarsEmbedded.Location = New System.Drawing.Point(57, 14)
        Me.rbnCalendarsEmbedded.Name = "rbnCalendarsEmbedded"
        Me.rbnCalendarsEmbedded.Size = New System.Drawing.Size(104, 17)
        Me.rbnCalendarsEmbedded.TabIndex = 28
        Me.rbnCalendarsEmbedded.TabStop = True
        Me.rbnCalendarsEmbedded.Text = "In Activities XML"
        Me.rbnCalendarsEmbedded.UseVisualStyleBackColor = True
        '
        'rbnCalendarsNone
        '
        Me.rbnCalendarsNone.AutoSize = True
        Me.rbnCalendarsNone.Location = New System.Drawing.Point(4, 14)
        Me.rbnCalendarsNone.Name = "rbnCalendarsNone"
        Me.rbnCalendarsNone.Size = New System.Drawing.Size(51, 17)
        Me.rbnCalendarsNone.TabIndex = 27
        Me.rbnCalendarsNone.TabStop = True
        Me.rbnCalendarsNone.Text = "None"
        Me.rbnCalendarsNone.UseVisualStyleBackColor = True
        '
        'rbnCalendarsSeparate
        '
        Me.rbnCalendarsSeparate.AutoSize = True
        Me.rbnCalendarsSeparate.Location = New System.Drawing.Point(163, 14)
        Me.rbnCalendarsSeparate.Name = "rbnCalendarsSeparate"
        Me.rbnCalendarsSeparate.Size = New System.Drawing.Size(93, 17)
        Me.rbnCalendarsSeparate.TabIndex = 29
        Me.rbnCalendarsSeparate.TabStop = True
        Me.rbnCalendarsSeparate.Text = "Separate XML"
        Me.rbnCalendarsSeparate.UseVisualStyleBackColor = True
        '
        'btnDefineImportGrouping
        '
        Me.btnDefineImportGrouping.Location = New System.Drawing.Point(151, 38)
        Me.btnDefineImportGrouping.Name = "btnDefineImportGrouping"
        Me.btnDefineImportGrouping.Size = New System.Drawing.Size(111, 45)
        Me.btnDefineImportGrouping.TabIndex = 31
        Me.btnDefineImportGrouping.Text = "Define Custom Grouping for Bands"
        Me.btnDefineImportGrouping.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox5.Controls.Add(Me.rbnBandsWBS)
        Me.GroupBox5.Controls.Add(Me.btnDefineImportGrouping)
        Me.GroupBox5.Controls.Add(Me.rbnBandsNone)
        Me.GroupBox5.Controls.Add(Me.rbnBandsCustom)
        Me.GroupBox5.Location = New System.Drawing.Point(437, 258)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(265, 91)
        Me.GroupBox5.TabIndex = 221
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Activity Band Groups"
        '
        'rbnBandsWBS
        '
        Me.rbnBandsWBS.AutoSize = True
        Me.rbnBandsWBS.Location = New System.Drawing.Point(89, 14)
        Me.rbnBandsWBS.Name = "rbnBandsWBS"
        Me.rbnBandsWBS.Size = New System.Drawing.Size(72, 17)
        Me.rbnBandsWBS.TabIndex = 20
        Me.rbnBandsWBS.TabStop = True
        Me.rbnBandsWBS.Text = "Use WBS"
        Me.rbnBandsWBS.UseVisualStyleBackColor = True
        '
        'rbnBandsNone
        '
        Me.rbnBandsNone.AutoSize = True
        Me.rbnBandsNone.Location = New System.Drawing.Point(4, 15)
        Me.rbnBandsNone.Name = "rbnBandsNone"
        Me.rbnBandsNone.Size = New System.Drawing.Size(51, 17)
        Me.rbnBandsNone.TabIndex = 19
        Me.rbnBandsNone.TabStop = True
        Me.rbnBandsNone.Text = "None"
        Me.rbnBandsNone.UseVisualStyleBackColor = True
        '
        'rbnBandsCustom
        '
        Me.rbnBandsCustom.AutoSize = True
        Me.rbnBandsCustom.Location = New System.Drawing.Point(182, 14)
        Me.rbnBandsCustom.Name = "rbnBandsCustom"
        Me.rbnBandsCustom.Size = New System.Drawing.Size(60, 17)
        Me.rbnBandsCustom.TabIndex = 21
        Me.rbnBandsCustom.TabStop = True
        Me.rbnBandsCustom.Text = "Custom"
        Me.rbnBandsCustom.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox6.Controls.Add(Me.rbnDurationUnitsDays)
        Me.GroupBox6.Controls.Add(Me.rbnDurationUnitsHours)
        Me.GroupBox6.Controls.Add(Me.rbnDurationUnitsMinutes)
        Me.GroupBox6.Location = New System.Drawing.Point(437, 351)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(176, 38)
        Me.GroupBox6.TabIndex = 222
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Activity Duration Units"
        '
        'rbnDurationUnitsDays
        '
        Me.rbnDurationUnitsDays.AutoSize = True
        Me.rbnDurationUnitsDays.Location = New System.Drawing.Point(124, 16)
        Me.rbnDurationUnitsDays.Name = "rbnDurationUnitsDays"
        Me.rbnDurationUnitsDays.Size = New System.Drawing.Size(49, 17)
        Me.rbnDurationUnitsDays.TabIndex = 2
        Me.rbnDurationUnitsDays.TabStop = True
        Me.rbnDurationUnitsDays.Text = "Days"
        Me.rbnDurationUnitsDays.UseVisualStyleBackColor = True
        '
        'rbnDurationUnitsHours
        '
        Me.rbnDurationUnitsHours.AutoSize = True
        Me.rbnDurationUnitsHours.Location = New System.Drawing.Point(69, 16)
        Me.rbnDurationUnitsHours.Name = "rbnDurationUnitsHours"
        Me.rbnDurationUnitsHours.Size = New System.Drawing.Size(53, 17)
        Me.rbnDurationUnitsHours.TabIndex = 1
        Me.rbnDurationUnitsHours.TabStop = True
        Me.rbnDurationUnitsHours.Text = "Hours"
        Me.rbnDurationUnitsHours.UseVisualStyleBackColor = True
        '
        'rbnDurationUnitsMinutes
        '
        Me.rbnDurationUnitsMinutes.AutoSize = True
        Me.rbnDurationUnitsMinutes.Location = New System.Drawing.Point(5, 16)
        Me.rbnDurationUnitsMinutes.Name = "rbnDurationUnitsMinutes"
        Me.rbnDurationUnitsMinutes.Size = New System.Drawing.Size(62, 17)
        Me.rbnDurationUnitsMinutes.TabIndex = 0
        Me.rbnDurationUnitsMinutes.TabStop = True
        Me.rbnDurationUnitsMinutes.Text = "Minutes"
        Me.rbnDurationUnitsMinutes.UseVisualStyleBackColor = True
        '
        'frmImportP6v2Map
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(709, 479)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnImportWithMap)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportP6v2Map"
        Me.Text = "Primavera P6.2 to DalreLia Import Field Map"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    '**************************************************************

End Class
