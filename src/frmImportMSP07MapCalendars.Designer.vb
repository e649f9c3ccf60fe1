<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportMSP07MapCalendars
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportMSP07MapCalendars))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.txtCalendarExceptionWorkTimeToName = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtCalendarExceptionDescriptionName = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtCalendarExceptionTimePeriodName = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtCalendarExceptionsName = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCalendarWeekDayIsWorkingName = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCalendarExceptionTimePeriodToName = New System.Windows.Forms.TextBox
        Me.txtCalendarExceptionTimePeriodFromName = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCalendarWorkTimeFinishName = New System.Windows.Forms.TextBox
        Me.txtCalendarWorkTimeStartName = New System.Windows.Forms.TextBox
        Me.txtCalendarExceptionName = New System.Windows.Forms.TextBox
        Me.txtCalendarWorkTimeName = New System.Windows.Forms.TextBox
        Me.txtCalendarDayOfWeekName = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtCalendarRecordName = New System.Windows.Forms.TextBox
        Me.txtCalendarUidName = New System.Windows.Forms.TextBox
        Me.txtCalendarDescriptionName = New System.Windows.Forms.TextBox
        Me.txtCalendarWeekDaysName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCalendarIsDefaultFlagName = New System.Windows.Forms.TextBox
        Me.txtCalendarWeekDayName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCalendarWorkTimesName = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtCalendarExceptionTypeName = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtCalendarExceptionIsWorkDayName = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtCalendarExceptionWorkTimesName = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtCalendarExceptionWorkTimeFromName = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtCalendarExceptionWorkTimeName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbnCalendarsSeparate = New System.Windows.Forms.RadioButton
        Me.rbnCalendarsEmbedded = New System.Windows.Forms.RadioButton
        Me.txtCalendarXMLFileLocation = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.btnSaveClose = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 232.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarExceptionWorkTimeToName, 1, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 0, 23)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarExceptionDescriptionName, 1, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 17)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarExceptionTimePeriodName, 1, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.Label19, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarExceptionsName, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarWeekDayIsWorkingName, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarExceptionTimePeriodToName, 1, 16)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarExceptionTimePeriodFromName, 1, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 15)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarWorkTimeFinishName, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarWorkTimeStartName, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarExceptionName, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarWorkTimeName, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarDayOfWeekName, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarRecordName, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarUidName, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarDescriptionName, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarWeekDaysName, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarIsDefaultFlagName, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarWeekDayName, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarWorkTimesName, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarExceptionTypeName, 1, 18)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 0, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarExceptionIsWorkDayName, 1, 19)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 0, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarExceptionWorkTimesName, 1, 20)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 0, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarExceptionWorkTimeFromName, 1, 22)
        Me.TableLayoutPanel1.Controls.Add(Me.Label26, 0, 21)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarExceptionWorkTimeName, 1, 21)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(4, 22)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 25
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
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(436, 581)
        Me.TableLayoutPanel1.TabIndex = 52
        '
        'txtCalendarExceptionWorkTimeToName
        '
        Me.txtCalendarExceptionWorkTimeToName.Location = New System.Drawing.Point(237, 556)
        Me.txtCalendarExceptionWorkTimeToName.Name = "txtCalendarExceptionWorkTimeToName"
        Me.txtCalendarExceptionWorkTimeToName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarExceptionWorkTimeToName.TabIndex = 77
        Me.txtCalendarExceptionWorkTimeToName.Text = "ToTime"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(4, 553)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(212, 13)
        Me.Label25.TabIndex = 75
        Me.Label25.Text = "-- -- -- -- -- -- Holiday Work Time Finish Name"
        '
        'txtCalendarExceptionDescriptionName
        '
        Me.txtCalendarExceptionDescriptionName.Location = New System.Drawing.Point(237, 412)
        Me.txtCalendarExceptionDescriptionName.Name = "txtCalendarExceptionDescriptionName"
        Me.txtCalendarExceptionDescriptionName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarExceptionDescriptionName.TabIndex = 59
        Me.txtCalendarExceptionDescriptionName.Text = "Name"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 409)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(178, 13)
        Me.Label20.TabIndex = 67
        Me.Label20.Text = "-- -- -- -- Holiday Name Record Name"
        '
        'txtCalendarExceptionTimePeriodName
        '
        Me.txtCalendarExceptionTimePeriodName.Location = New System.Drawing.Point(237, 340)
        Me.txtCalendarExceptionTimePeriodName.Name = "txtCalendarExceptionTimePeriodName"
        Me.txtCalendarExceptionTimePeriodName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarExceptionTimePeriodName.TabIndex = 66
        Me.txtCalendarExceptionTimePeriodName.Text = "TimePeriod"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 337)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(206, 13)
        Me.Label19.TabIndex = 65
        Me.Label19.Text = "-- -- -- -- Holiday Time Period Record Name"
        '
        'txtCalendarExceptionsName
        '
        Me.txtCalendarExceptionsName.Location = New System.Drawing.Point(237, 292)
        Me.txtCalendarExceptionsName.Name = "txtCalendarExceptionsName"
        Me.txtCalendarExceptionsName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarExceptionsName.TabIndex = 64
        Me.txtCalendarExceptionsName.Text = "Exceptions"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 289)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(128, 13)
        Me.Label18.TabIndex = 63
        Me.Label18.Text = "--- Holiday Records Name"
        '
        'txtCalendarWeekDayIsWorkingName
        '
        Me.txtCalendarWeekDayIsWorkingName.Location = New System.Drawing.Point(237, 172)
        Me.txtCalendarWeekDayIsWorkingName.Name = "txtCalendarWeekDayIsWorkingName"
        Me.txtCalendarWeekDayIsWorkingName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarWeekDayIsWorkingName.TabIndex = 62
        Me.txtCalendarWeekDayIsWorkingName.Text = "DayWorking"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 169)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(160, 13)
        Me.Label16.TabIndex = 61
        Me.Label16.Text = "-- -- -- -- Work Day Record Name"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 121)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(166, 13)
        Me.Label15.TabIndex = 59
        Me.Label15.Text = "-- -- -- Day of Week Record Name"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(4, 385)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(166, 13)
        Me.Label13.TabIndex = 57
        Me.Label13.Text = "-- -- -- -- -- Holiday End Date Name"
        '
        'txtCalendarExceptionTimePeriodToName
        '
        Me.txtCalendarExceptionTimePeriodToName.Location = New System.Drawing.Point(237, 388)
        Me.txtCalendarExceptionTimePeriodToName.Name = "txtCalendarExceptionTimePeriodToName"
        Me.txtCalendarExceptionTimePeriodToName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarExceptionTimePeriodToName.TabIndex = 58
        Me.txtCalendarExceptionTimePeriodToName.Text = "ToDate"
        '
        'txtCalendarExceptionTimePeriodFromName
        '
        Me.txtCalendarExceptionTimePeriodFromName.Location = New System.Drawing.Point(237, 364)
        Me.txtCalendarExceptionTimePeriodFromName.Name = "txtCalendarExceptionTimePeriodFromName"
        Me.txtCalendarExceptionTimePeriodFromName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarExceptionTimePeriodFromName.TabIndex = 12
        Me.txtCalendarExceptionTimePeriodFromName.Text = "FromDate"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 313)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(138, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "-- -- -- Holiday Record Name"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 361)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(169, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "-- -- -- -- -- Holiday Start Date Name"
        '
        'txtCalendarWorkTimeFinishName
        '
        Me.txtCalendarWorkTimeFinishName.Location = New System.Drawing.Point(237, 268)
        Me.txtCalendarWorkTimeFinishName.Name = "txtCalendarWorkTimeFinishName"
        Me.txtCalendarWorkTimeFinishName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarWorkTimeFinishName.TabIndex = 10
        Me.txtCalendarWorkTimeFinishName.Text = "ToTime"
        '
        'txtCalendarWorkTimeStartName
        '
        Me.txtCalendarWorkTimeStartName.Location = New System.Drawing.Point(237, 244)
        Me.txtCalendarWorkTimeStartName.Name = "txtCalendarWorkTimeStartName"
        Me.txtCalendarWorkTimeStartName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarWorkTimeStartName.TabIndex = 9
        Me.txtCalendarWorkTimeStartName.Text = "FromTime"
        '
        'txtCalendarExceptionName
        '
        Me.txtCalendarExceptionName.Location = New System.Drawing.Point(237, 316)
        Me.txtCalendarExceptionName.Name = "txtCalendarExceptionName"
        Me.txtCalendarExceptionName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarExceptionName.TabIndex = 11
        Me.txtCalendarExceptionName.Text = "Exception"
        '
        'txtCalendarWorkTimeName
        '
        Me.txtCalendarWorkTimeName.Location = New System.Drawing.Point(237, 220)
        Me.txtCalendarWorkTimeName.Name = "txtCalendarWorkTimeName"
        Me.txtCalendarWorkTimeName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarWorkTimeName.TabIndex = 8
        Me.txtCalendarWorkTimeName.Text = "WorkingTime"
        '
        'txtCalendarDayOfWeekName
        '
        Me.txtCalendarDayOfWeekName.Location = New System.Drawing.Point(237, 148)
        Me.txtCalendarDayOfWeekName.Name = "txtCalendarDayOfWeekName"
        Me.txtCalendarDayOfWeekName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarDayOfWeekName.TabIndex = 7
        Me.txtCalendarDayOfWeekName.Text = "DayType"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 265)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(183, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "-- -- -- -- -- -- -- Work Time Finish Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 241)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(178, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "-- -- -- -- -- -- -- Work Time Start Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 217)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(173, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "-- -- -- -- -- Work Time Record Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 145)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "-- -- -- -- Day of Week Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Calendar Record Name"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Calendar ID Name"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Calendar Description Name"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 97)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(146, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "--- Work Week Record Name"
        '
        'txtCalendarRecordName
        '
        Me.txtCalendarRecordName.Location = New System.Drawing.Point(237, 4)
        Me.txtCalendarRecordName.Name = "txtCalendarRecordName"
        Me.txtCalendarRecordName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarRecordName.TabIndex = 1
        Me.txtCalendarRecordName.Text = "Calendar"
        '
        'txtCalendarUidName
        '
        Me.txtCalendarUidName.Location = New System.Drawing.Point(237, 28)
        Me.txtCalendarUidName.Name = "txtCalendarUidName"
        Me.txtCalendarUidName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarUidName.TabIndex = 3
        Me.txtCalendarUidName.Text = "UID"
        '
        'txtCalendarDescriptionName
        '
        Me.txtCalendarDescriptionName.Location = New System.Drawing.Point(237, 52)
        Me.txtCalendarDescriptionName.Name = "txtCalendarDescriptionName"
        Me.txtCalendarDescriptionName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarDescriptionName.TabIndex = 4
        Me.txtCalendarDescriptionName.Text = "Name"
        '
        'txtCalendarWeekDaysName
        '
        Me.txtCalendarWeekDaysName.Location = New System.Drawing.Point(237, 100)
        Me.txtCalendarWeekDaysName.Name = "txtCalendarWeekDaysName"
        Me.txtCalendarWeekDaysName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarWeekDaysName.TabIndex = 5
        Me.txtCalendarWeekDaysName.Text = "WeekDays"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Calendar IsDefault Flag Name"
        '
        'txtCalendarIsDefaultFlagName
        '
        Me.txtCalendarIsDefaultFlagName.Location = New System.Drawing.Point(237, 76)
        Me.txtCalendarIsDefaultFlagName.Name = "txtCalendarIsDefaultFlagName"
        Me.txtCalendarIsDefaultFlagName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarIsDefaultFlagName.TabIndex = 2
        Me.txtCalendarIsDefaultFlagName.Text = "IsBaseCalendar"
        '
        'txtCalendarWeekDayName
        '
        Me.txtCalendarWeekDayName.Location = New System.Drawing.Point(237, 124)
        Me.txtCalendarWeekDayName.Name = "txtCalendarWeekDayName"
        Me.txtCalendarWeekDayName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarWeekDayName.TabIndex = 60
        Me.txtCalendarWeekDayName.Text = "WeekDay"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 193)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "-- -- -- Work Hours Record Name"
        '
        'txtCalendarWorkTimesName
        '
        Me.txtCalendarWorkTimesName.Location = New System.Drawing.Point(237, 196)
        Me.txtCalendarWorkTimesName.Name = "txtCalendarWorkTimesName"
        Me.txtCalendarWorkTimesName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarWorkTimesName.TabIndex = 6
        Me.txtCalendarWorkTimesName.Text = "WorkingTimes"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(4, 433)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(174, 13)
        Me.Label21.TabIndex = 68
        Me.Label21.Text = "-- -- -- -- Holiday Type Record Name"
        '
        'txtCalendarExceptionTypeName
        '
        Me.txtCalendarExceptionTypeName.Location = New System.Drawing.Point(237, 436)
        Me.txtCalendarExceptionTypeName.Name = "txtCalendarExceptionTypeName"
        Me.txtCalendarExceptionTypeName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarExceptionTypeName.TabIndex = 69
        Me.txtCalendarExceptionTypeName.Text = "Type"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(4, 457)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(198, 13)
        Me.Label22.TabIndex = 70
        Me.Label22.Text = "-- -- -- -- Holiday Work Day Record Name"
        '
        'txtCalendarExceptionIsWorkDayName
        '
        Me.txtCalendarExceptionIsWorkDayName.Location = New System.Drawing.Point(237, 460)
        Me.txtCalendarExceptionIsWorkDayName.Name = "txtCalendarExceptionIsWorkDayName"
        Me.txtCalendarExceptionIsWorkDayName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarExceptionIsWorkDayName.TabIndex = 71
        Me.txtCalendarExceptionIsWorkDayName.Text = "DayWorking"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 481)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(207, 13)
        Me.Label23.TabIndex = 72
        Me.Label23.Text = "-- -- -- -- Holiday Work Times Record Name"
        '
        'txtCalendarExceptionWorkTimesName
        '
        Me.txtCalendarExceptionWorkTimesName.Location = New System.Drawing.Point(237, 484)
        Me.txtCalendarExceptionWorkTimesName.Name = "txtCalendarExceptionWorkTimesName"
        Me.txtCalendarExceptionWorkTimesName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarExceptionWorkTimesName.TabIndex = 73
        Me.txtCalendarExceptionWorkTimesName.Text = "WorkingTimes"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(4, 529)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(207, 13)
        Me.Label24.TabIndex = 74
        Me.Label24.Text = "-- -- -- -- -- -- Holiday Work Time Start Name"
        '
        'txtCalendarExceptionWorkTimeFromName
        '
        Me.txtCalendarExceptionWorkTimeFromName.Location = New System.Drawing.Point(237, 532)
        Me.txtCalendarExceptionWorkTimeFromName.Name = "txtCalendarExceptionWorkTimeFromName"
        Me.txtCalendarExceptionWorkTimeFromName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarExceptionWorkTimeFromName.TabIndex = 76
        Me.txtCalendarExceptionWorkTimeFromName.Text = "FromTime"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(4, 505)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(214, 13)
        Me.Label26.TabIndex = 78
        Me.Label26.Text = "-- -- -- -- -- Holiday Work Time Record  Name"
        '
        'txtCalendarExceptionWorkTimeName
        '
        Me.txtCalendarExceptionWorkTimeName.Location = New System.Drawing.Point(237, 508)
        Me.txtCalendarExceptionWorkTimeName.Name = "txtCalendarExceptionWorkTimeName"
        Me.txtCalendarExceptionWorkTimeName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarExceptionWorkTimeName.TabIndex = 79
        Me.txtCalendarExceptionWorkTimeName.Text = "WorkingTime"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 13)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "MS Project Field Name"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(238, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 17)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = ".XML Field Name"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbnCalendarsSeparate)
        Me.GroupBox1.Controls.Add(Me.rbnCalendarsEmbedded)
        Me.GroupBox1.Controls.Add(Me.txtCalendarXMLFileLocation)
        Me.GroupBox1.Controls.Add(Me.btnBrowse)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 609)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(436, 69)
        Me.GroupBox1.TabIndex = 55
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Calendar XML Data Location"
        '
        'rbnCalendarsSeparate
        '
        Me.rbnCalendarsSeparate.AutoSize = True
        Me.rbnCalendarsSeparate.Location = New System.Drawing.Point(193, 17)
        Me.rbnCalendarsSeparate.Name = "rbnCalendarsSeparate"
        Me.rbnCalendarsSeparate.Size = New System.Drawing.Size(157, 17)
        Me.rbnCalendarsSeparate.TabIndex = 14
        Me.rbnCalendarsSeparate.TabStop = True
        Me.rbnCalendarsSeparate.Text = "Stored in Separate XML File"
        Me.rbnCalendarsSeparate.UseVisualStyleBackColor = True
        '
        'rbnCalendarsEmbedded
        '
        Me.rbnCalendarsEmbedded.AutoSize = True
        Me.rbnCalendarsEmbedded.Location = New System.Drawing.Point(7, 17)
        Me.rbnCalendarsEmbedded.Name = "rbnCalendarsEmbedded"
        Me.rbnCalendarsEmbedded.Size = New System.Drawing.Size(170, 17)
        Me.rbnCalendarsEmbedded.TabIndex = 13
        Me.rbnCalendarsEmbedded.TabStop = True
        Me.rbnCalendarsEmbedded.Text = "Embeded in Activities XML File"
        Me.rbnCalendarsEmbedded.UseVisualStyleBackColor = True
        '
        'txtCalendarXMLFileLocation
        '
        Me.txtCalendarXMLFileLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCalendarXMLFileLocation.Location = New System.Drawing.Point(6, 43)
        Me.txtCalendarXMLFileLocation.Name = "txtCalendarXMLFileLocation"
        Me.txtCalendarXMLFileLocation.Size = New System.Drawing.Size(424, 20)
        Me.txtCalendarXMLFileLocation.TabIndex = 16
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
        'btnSaveClose
        '
        Me.btnSaveClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveClose.Location = New System.Drawing.Point(352, 681)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(86, 23)
        Me.btnSaveClose.TabIndex = 56
        Me.btnSaveClose.Text = "Save && Close"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'frmImportMSP07MapCalendars
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 707)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportMSP07MapCalendars"
        Me.Text = "MS Project XML to DalreLia Calendars Import Map"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents txtCalendarExceptionTimePeriodFromName As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarWorkTimesName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarExceptionName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarWorkTimeFinishName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarWorkTimeStartName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarWorkTimeName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarDayOfWeekName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarRecordName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarUidName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarDescriptionName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarWeekDaysName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarIsDefaultFlagName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnCalendarsSeparate As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCalendarsEmbedded As System.Windows.Forms.RadioButton
    Friend WithEvents txtCalendarXMLFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents txtCalendarExceptionTimePeriodToName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarWeekDayIsWorkingName As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarWeekDayName As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarExceptionWorkTimeToName As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarExceptionDescriptionName As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarExceptionTimePeriodName As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarExceptionsName As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarExceptionTypeName As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarExceptionIsWorkDayName As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarExceptionWorkTimesName As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarExceptionWorkTimeFromName As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarExceptionWorkTimeName As System.Windows.Forms.TextBox
End Class
