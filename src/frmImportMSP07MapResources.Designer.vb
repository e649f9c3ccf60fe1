<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportMSP07MapResources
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportMSP07MapResources))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.txtAvailableFromName = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCalendarUIDName = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtOvertimeRateFormatName = New System.Windows.Forms.TextBox
        Me.txtOvertimeRateName = New System.Windows.Forms.TextBox
        Me.txtAvailableToName = New System.Windows.Forms.TextBox
        Me.txtStandardRateFormatName = New System.Windows.Forms.TextBox
        Me.txtMessagingTypeName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtRecordName = New System.Windows.Forms.TextBox
        Me.txtUIDName = New System.Windows.Forms.TextBox
        Me.txtDescriptionName = New System.Windows.Forms.TextBox
        Me.txtInitialsName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTypeName = New System.Windows.Forms.TextBox
        Me.txtEmailName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtStandardRateName = New System.Windows.Forms.TextBox
        Me.rbnResourcesEmbedded = New System.Windows.Forms.RadioButton
        Me.rbnResourcesSeparate = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtResourceXMLFileLocation = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnSaveClose = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtPlannedValueName = New System.Windows.Forms.TextBox
        Me.txtEarnedValueName = New System.Windows.Forms.TextBox
        Me.txtActualCostName = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtGroupName = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 165.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtAvailableFromName, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarUIDName, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOvertimeRateFormatName, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtOvertimeRateName, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAvailableToName, 1, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.txtStandardRateFormatName, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtMessagingTypeName, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtRecordName, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtUIDName, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtDescriptionName, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtInitialsName, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtTypeName, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtEmailName, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtStandardRateName, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 0, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPlannedValueName, 1, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.txtEarnedValueName, 1, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.txtActualCostName, 1, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtGroupName, 1, 6)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 23)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 19
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(436, 451)
        Me.TableLayoutPanel1.TabIndex = 57
        '
        'txtAvailableFromName
        '
        Me.txtAvailableFromName.Location = New System.Drawing.Point(170, 316)
        Me.txtAvailableFromName.Name = "txtAvailableFromName"
        Me.txtAvailableFromName.Size = New System.Drawing.Size(260, 20)
        Me.txtAvailableFromName.TabIndex = 64
        Me.txtAvailableFromName.Text = "AvailableFrom"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 313)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 13)
        Me.Label18.TabIndex = 63
        Me.Label18.Text = "Available From"
        '
        'txtCalendarUIDName
        '
        Me.txtCalendarUIDName.Location = New System.Drawing.Point(170, 196)
        Me.txtCalendarUIDName.Name = "txtCalendarUIDName"
        Me.txtCalendarUIDName.Size = New System.Drawing.Size(260, 20)
        Me.txtCalendarUIDName.TabIndex = 62
        Me.txtCalendarUIDName.Text = "CalendarUID"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 193)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 13)
        Me.Label16.TabIndex = 61
        Me.Label16.Text = "Calendar Unique ID"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 121)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 13)
        Me.Label15.TabIndex = 59
        Me.Label15.Text = "Email"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 337)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Available To"
        '
        'txtOvertimeRateFormatName
        '
        Me.txtOvertimeRateFormatName.Location = New System.Drawing.Point(170, 292)
        Me.txtOvertimeRateFormatName.Name = "txtOvertimeRateFormatName"
        Me.txtOvertimeRateFormatName.Size = New System.Drawing.Size(260, 20)
        Me.txtOvertimeRateFormatName.TabIndex = 10
        Me.txtOvertimeRateFormatName.Text = "OvertimeRateFormat"
        '
        'txtOvertimeRateName
        '
        Me.txtOvertimeRateName.Location = New System.Drawing.Point(170, 268)
        Me.txtOvertimeRateName.Name = "txtOvertimeRateName"
        Me.txtOvertimeRateName.Size = New System.Drawing.Size(260, 20)
        Me.txtOvertimeRateName.TabIndex = 9
        Me.txtOvertimeRateName.Text = "OvertimeRate"
        '
        'txtAvailableToName
        '
        Me.txtAvailableToName.Location = New System.Drawing.Point(170, 340)
        Me.txtAvailableToName.Name = "txtAvailableToName"
        Me.txtAvailableToName.Size = New System.Drawing.Size(260, 20)
        Me.txtAvailableToName.TabIndex = 11
        Me.txtAvailableToName.Text = "AvailableTo"
        '
        'txtStandardRateFormatName
        '
        Me.txtStandardRateFormatName.Location = New System.Drawing.Point(170, 244)
        Me.txtStandardRateFormatName.Name = "txtStandardRateFormatName"
        Me.txtStandardRateFormatName.Size = New System.Drawing.Size(260, 20)
        Me.txtStandardRateFormatName.TabIndex = 8
        Me.txtStandardRateFormatName.Text = "StandardRateFormat"
        '
        'txtMessagingTypeName
        '
        Me.txtMessagingTypeName.Location = New System.Drawing.Point(170, 172)
        Me.txtMessagingTypeName.Name = "txtMessagingTypeName"
        Me.txtMessagingTypeName.Size = New System.Drawing.Size(260, 20)
        Me.txtMessagingTypeName.TabIndex = 7
        Me.txtMessagingTypeName.Text = "WorkGroup"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 289)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Overtime Rate Format"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 265)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Overtime Rate"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 241)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Standard Rate Format"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 169)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Work Group"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Record Name"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Unique ID"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Description"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 97)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Initials"
        '
        'txtRecordName
        '
        Me.txtRecordName.Location = New System.Drawing.Point(170, 4)
        Me.txtRecordName.Name = "txtRecordName"
        Me.txtRecordName.Size = New System.Drawing.Size(260, 20)
        Me.txtRecordName.TabIndex = 1
        Me.txtRecordName.Text = "Resource"
        '
        'txtUIDName
        '
        Me.txtUIDName.Location = New System.Drawing.Point(170, 28)
        Me.txtUIDName.Name = "txtUIDName"
        Me.txtUIDName.Size = New System.Drawing.Size(260, 20)
        Me.txtUIDName.TabIndex = 3
        Me.txtUIDName.Text = "UID"
        '
        'txtDescriptionName
        '
        Me.txtDescriptionName.Location = New System.Drawing.Point(170, 52)
        Me.txtDescriptionName.Name = "txtDescriptionName"
        Me.txtDescriptionName.Size = New System.Drawing.Size(260, 20)
        Me.txtDescriptionName.TabIndex = 4
        Me.txtDescriptionName.Text = "Name"
        '
        'txtInitialsName
        '
        Me.txtInitialsName.Location = New System.Drawing.Point(170, 100)
        Me.txtInitialsName.Name = "txtInitialsName"
        Me.txtInitialsName.Size = New System.Drawing.Size(260, 20)
        Me.txtInitialsName.TabIndex = 5
        Me.txtInitialsName.Text = "Initials"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Type"
        '
        'txtTypeName
        '
        Me.txtTypeName.Location = New System.Drawing.Point(170, 76)
        Me.txtTypeName.Name = "txtTypeName"
        Me.txtTypeName.Size = New System.Drawing.Size(260, 20)
        Me.txtTypeName.TabIndex = 2
        Me.txtTypeName.Text = "Type"
        '
        'txtEmailName
        '
        Me.txtEmailName.Location = New System.Drawing.Point(170, 124)
        Me.txtEmailName.Name = "txtEmailName"
        Me.txtEmailName.Size = New System.Drawing.Size(260, 20)
        Me.txtEmailName.TabIndex = 60
        Me.txtEmailName.Text = "EmailAddress"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 217)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Standard Rate"
        '
        'txtStandardRateName
        '
        Me.txtStandardRateName.Location = New System.Drawing.Point(170, 220)
        Me.txtStandardRateName.Name = "txtStandardRateName"
        Me.txtStandardRateName.Size = New System.Drawing.Size(260, 20)
        Me.txtStandardRateName.TabIndex = 6
        Me.txtStandardRateName.Text = "StandardRate"
        '
        'rbnResourcesEmbedded
        '
        Me.rbnResourcesEmbedded.AutoSize = True
        Me.rbnResourcesEmbedded.Location = New System.Drawing.Point(7, 17)
        Me.rbnResourcesEmbedded.Name = "rbnResourcesEmbedded"
        Me.rbnResourcesEmbedded.Size = New System.Drawing.Size(170, 17)
        Me.rbnResourcesEmbedded.TabIndex = 13
        Me.rbnResourcesEmbedded.TabStop = True
        Me.rbnResourcesEmbedded.Text = "Embeded in Activities XML File"
        Me.rbnResourcesEmbedded.UseVisualStyleBackColor = True
        '
        'rbnResourcesSeparate
        '
        Me.rbnResourcesSeparate.AutoSize = True
        Me.rbnResourcesSeparate.Location = New System.Drawing.Point(193, 17)
        Me.rbnResourcesSeparate.Name = "rbnResourcesSeparate"
        Me.rbnResourcesSeparate.Size = New System.Drawing.Size(157, 17)
        Me.rbnResourcesSeparate.TabIndex = 14
        Me.rbnResourcesSeparate.TabStop = True
        Me.rbnResourcesSeparate.Text = "Stored in Separate XML File"
        Me.rbnResourcesSeparate.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.rbnResourcesSeparate)
        Me.GroupBox1.Controls.Add(Me.rbnResourcesEmbedded)
        Me.GroupBox1.Controls.Add(Me.txtResourceXMLFileLocation)
        Me.GroupBox1.Controls.Add(Me.btnBrowse)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 480)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(436, 69)
        Me.GroupBox1.TabIndex = 60
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Calendar XML Data Location"
        '
        'txtResourceXMLFileLocation
        '
        Me.txtResourceXMLFileLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResourceXMLFileLocation.Location = New System.Drawing.Point(6, 43)
        Me.txtResourceXMLFileLocation.Name = "txtResourceXMLFileLocation"
        Me.txtResourceXMLFileLocation.Size = New System.Drawing.Size(424, 20)
        Me.txtResourceXMLFileLocation.TabIndex = 16
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Location = New System.Drawing.Point(358, 17)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(72, 21)
        Me.btnBrowse.TabIndex = 15
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(179, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 17)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = ".XML Field Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "MS Project Field Name"
        '
        'btnSaveClose
        '
        Me.btnSaveClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveClose.Location = New System.Drawing.Point(362, 556)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(86, 23)
        Me.btnSaveClose.TabIndex = 61
        Me.btnSaveClose.Text = "Save && Close"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 361)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 13)
        Me.Label12.TabIndex = 65
        Me.Label12.Text = "Planned Value"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(4, 385)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 13)
        Me.Label13.TabIndex = 66
        Me.Label13.Text = "Earned Value"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 409)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(61, 13)
        Me.Label19.TabIndex = 67
        Me.Label19.Text = "Actual Cost"
        '
        'txtPlannedValueName
        '
        Me.txtPlannedValueName.Location = New System.Drawing.Point(170, 364)
        Me.txtPlannedValueName.Name = "txtPlannedValueName"
        Me.txtPlannedValueName.Size = New System.Drawing.Size(260, 20)
        Me.txtPlannedValueName.TabIndex = 68
        Me.txtPlannedValueName.Text = "BCWS"
        '
        'txtEarnedValueName
        '
        Me.txtEarnedValueName.Location = New System.Drawing.Point(170, 388)
        Me.txtEarnedValueName.Name = "txtEarnedValueName"
        Me.txtEarnedValueName.Size = New System.Drawing.Size(260, 20)
        Me.txtEarnedValueName.TabIndex = 69
        Me.txtEarnedValueName.Text = "BCWP"
        '
        'txtActualCostName
        '
        Me.txtActualCostName.Location = New System.Drawing.Point(170, 412)
        Me.txtActualCostName.Name = "txtActualCostName"
        Me.txtActualCostName.Size = New System.Drawing.Size(260, 20)
        Me.txtActualCostName.TabIndex = 70
        Me.txtActualCostName.Text = "ACWP"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 145)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(36, 13)
        Me.Label20.TabIndex = 71
        Me.Label20.Text = "Group"
        '
        'txtGroupName
        '
        Me.txtGroupName.Location = New System.Drawing.Point(170, 148)
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.Size = New System.Drawing.Size(260, 20)
        Me.txtGroupName.TabIndex = 72
        Me.txtGroupName.Text = "Group"
        '
        'frmImportMSP07MapResources
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 585)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportMSP07MapResources"
        Me.Text = "MS Project 2007 to DalreLia Resources Import Map"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtAvailableFromName As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarUIDName As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtOvertimeRateFormatName As System.Windows.Forms.TextBox
    Friend WithEvents txtOvertimeRateName As System.Windows.Forms.TextBox
    Friend WithEvents txtAvailableToName As System.Windows.Forms.TextBox
    Friend WithEvents txtStandardRateFormatName As System.Windows.Forms.TextBox
    Friend WithEvents txtMessagingTypeName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtRecordName As System.Windows.Forms.TextBox
    Friend WithEvents txtUIDName As System.Windows.Forms.TextBox
    Friend WithEvents txtDescriptionName As System.Windows.Forms.TextBox
    Friend WithEvents txtInitialsName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTypeName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtStandardRateName As System.Windows.Forms.TextBox
    Friend WithEvents rbnResourcesEmbedded As System.Windows.Forms.RadioButton
    Friend WithEvents rbnResourcesSeparate As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtResourceXMLFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtPlannedValueName As System.Windows.Forms.TextBox
    Friend WithEvents txtEarnedValueName As System.Windows.Forms.TextBox
    Friend WithEvents txtActualCostName As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtGroupName As System.Windows.Forms.TextBox
End Class
