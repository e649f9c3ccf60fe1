<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportP6MapCalendars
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportP6MapCalendars))
        Me.txtCalendarXMLFileLocation = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.txtCalendarHolidayDateName = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCalendarWorkHoursRecordName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCalendarHolidayRecordName = New System.Windows.Forms.TextBox
        Me.txtCalendarWorkTimeFinishName = New System.Windows.Forms.TextBox
        Me.txtCalendarWorkTimeStartName = New System.Windows.Forms.TextBox
        Me.txtCalendarWorkTimeRecordName = New System.Windows.Forms.TextBox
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
        Me.txtCalendarIdName = New System.Windows.Forms.TextBox
        Me.txtCalendarDescriptionName = New System.Windows.Forms.TextBox
        Me.txtCalendarWorkWeekRecordName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCalendarIsDefaultFlagName = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbnCalendarsSeparate = New System.Windows.Forms.RadioButton
        Me.rbnCalendarsEmbedded = New System.Windows.Forms.RadioButton
        Me.btnSaveClose = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCalendarXMLFileLocation
        '
        Me.txtCalendarXMLFileLocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCalendarXMLFileLocation.Location = New System.Drawing.Point(6, 43)
        Me.txtCalendarXMLFileLocation.Name = "txtCalendarXMLFileLocation"
        Me.txtCalendarXMLFileLocation.Size = New System.Drawing.Size(424, 20)
        Me.txtCalendarXMLFileLocation.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(237, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = ".XML Field Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "P6 Field Name"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 232.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarHolidayDateName, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarWorkHoursRecordName, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarHolidayRecordName, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarWorkTimeFinishName, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarWorkTimeStartName, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarWorkTimeRecordName, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarDayOfWeekName, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarRecordName, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarIdName, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarDescriptionName, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarWorkWeekRecordName, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtCalendarIsDefaultFlagName, 1, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 25)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 12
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
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(436, 315)
        Me.TableLayoutPanel1.TabIndex = 51
        '
        'txtCalendarHolidayDateName
        '
        Me.txtCalendarHolidayDateName.Location = New System.Drawing.Point(237, 290)
        Me.txtCalendarHolidayDateName.Name = "txtCalendarHolidayDateName"
        Me.txtCalendarHolidayDateName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarHolidayDateName.TabIndex = 12
        Me.txtCalendarHolidayDateName.Text = "Date"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 287)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "-- -- Date Name"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 261)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "-- Holiday Record Name"
        '
        'txtCalendarWorkHoursRecordName
        '
        Me.txtCalendarWorkHoursRecordName.Location = New System.Drawing.Point(237, 134)
        Me.txtCalendarWorkHoursRecordName.Name = "txtCalendarWorkHoursRecordName"
        Me.txtCalendarWorkHoursRecordName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarWorkHoursRecordName.TabIndex = 6
        Me.txtCalendarWorkHoursRecordName.Text = "StandardWorkHours"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "-- -- Work Hours Record Name"
        '
        'txtCalendarHolidayRecordName
        '
        Me.txtCalendarHolidayRecordName.Location = New System.Drawing.Point(237, 264)
        Me.txtCalendarHolidayRecordName.Name = "txtCalendarHolidayRecordName"
        Me.txtCalendarHolidayRecordName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarHolidayRecordName.TabIndex = 11
        Me.txtCalendarHolidayRecordName.Text = "HolidayOrException"
        '
        'txtCalendarWorkTimeFinishName
        '
        Me.txtCalendarWorkTimeFinishName.Location = New System.Drawing.Point(237, 238)
        Me.txtCalendarWorkTimeFinishName.Name = "txtCalendarWorkTimeFinishName"
        Me.txtCalendarWorkTimeFinishName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarWorkTimeFinishName.TabIndex = 10
        Me.txtCalendarWorkTimeFinishName.Text = "Finish"
        '
        'txtCalendarWorkTimeStartName
        '
        Me.txtCalendarWorkTimeStartName.Location = New System.Drawing.Point(237, 212)
        Me.txtCalendarWorkTimeStartName.Name = "txtCalendarWorkTimeStartName"
        Me.txtCalendarWorkTimeStartName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarWorkTimeStartName.TabIndex = 9
        Me.txtCalendarWorkTimeStartName.Text = "Start"
        '
        'txtCalendarWorkTimeRecordName
        '
        Me.txtCalendarWorkTimeRecordName.Location = New System.Drawing.Point(237, 186)
        Me.txtCalendarWorkTimeRecordName.Name = "txtCalendarWorkTimeRecordName"
        Me.txtCalendarWorkTimeRecordName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarWorkTimeRecordName.TabIndex = 8
        Me.txtCalendarWorkTimeRecordName.Text = "WorkTime"
        '
        'txtCalendarDayOfWeekName
        '
        Me.txtCalendarDayOfWeekName.Location = New System.Drawing.Point(237, 160)
        Me.txtCalendarDayOfWeekName.Name = "txtCalendarDayOfWeekName"
        Me.txtCalendarDayOfWeekName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarDayOfWeekName.TabIndex = 7
        Me.txtCalendarDayOfWeekName.Text = "DayOfWeek"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 235)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(156, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "-- -- -- -- Work Time Finish Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "-- -- -- -- Work Time Start Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(155, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "-- -- -- Work Time Record Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 157)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "-- -- -- Day of Week Name"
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
        Me.Label11.Location = New System.Drawing.Point(4, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Calendar ID Name"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Calendar Description Name"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 105)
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
        'txtCalendarIdName
        '
        Me.txtCalendarIdName.Location = New System.Drawing.Point(237, 56)
        Me.txtCalendarIdName.Name = "txtCalendarIdName"
        Me.txtCalendarIdName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarIdName.TabIndex = 3
        Me.txtCalendarIdName.Text = "ObjectId"
        '
        'txtCalendarDescriptionName
        '
        Me.txtCalendarDescriptionName.Location = New System.Drawing.Point(237, 82)
        Me.txtCalendarDescriptionName.Name = "txtCalendarDescriptionName"
        Me.txtCalendarDescriptionName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarDescriptionName.TabIndex = 4
        Me.txtCalendarDescriptionName.Text = "Name"
        '
        'txtCalendarWorkWeekRecordName
        '
        Me.txtCalendarWorkWeekRecordName.Location = New System.Drawing.Point(237, 108)
        Me.txtCalendarWorkWeekRecordName.Name = "txtCalendarWorkWeekRecordName"
        Me.txtCalendarWorkWeekRecordName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarWorkWeekRecordName.TabIndex = 5
        Me.txtCalendarWorkWeekRecordName.Text = "StandardWorkWeek"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Calendar IsDefault Flag Name"
        '
        'txtCalendarIsDefaultFlagName
        '
        Me.txtCalendarIsDefaultFlagName.Location = New System.Drawing.Point(237, 30)
        Me.txtCalendarIsDefaultFlagName.Name = "txtCalendarIsDefaultFlagName"
        Me.txtCalendarIsDefaultFlagName.Size = New System.Drawing.Size(191, 20)
        Me.txtCalendarIsDefaultFlagName.TabIndex = 2
        Me.txtCalendarIsDefaultFlagName.Text = "IsDefault"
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
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "*.mpp"
        Me.OpenFileDialog.Filter = "MS Project Files (*.mpp)|*.mpp|All Files (*.*)|*.*"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbnCalendarsSeparate)
        Me.GroupBox1.Controls.Add(Me.rbnCalendarsEmbedded)
        Me.GroupBox1.Controls.Add(Me.txtCalendarXMLFileLocation)
        Me.GroupBox1.Controls.Add(Me.btnBrowse)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 346)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(436, 69)
        Me.GroupBox1.TabIndex = 0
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
        'btnSaveClose
        '
        Me.btnSaveClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveClose.Location = New System.Drawing.Point(351, 418)
        Me.btnSaveClose.Name = "btnSaveClose"
        Me.btnSaveClose.Size = New System.Drawing.Size(86, 23)
        Me.btnSaveClose.TabIndex = 17
        Me.btnSaveClose.Text = "Save && Close"
        Me.btnSaveClose.UseVisualStyleBackColor = True
        '
        'frmImportP6MapCalendars
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(443, 445)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSaveClose)
        Me.Controls.Add(Me.Label4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportP6MapCalendars"
        Me.Text = "Primavera P6 to DalreLia Calendars Import Map"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCalendarXMLFileLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarIdName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarDescriptionName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarWorkWeekRecordName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarIsDefaultFlagName As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbnCalendarsSeparate As System.Windows.Forms.RadioButton
    Friend WithEvents rbnCalendarsEmbedded As System.Windows.Forms.RadioButton
    Friend WithEvents btnSaveClose As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarHolidayRecordName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarWorkTimeFinishName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarWorkTimeStartName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarWorkTimeRecordName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarDayOfWeekName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarRecordName As System.Windows.Forms.TextBox
    Friend WithEvents txtCalendarWorkHoursRecordName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCalendarHolidayDateName As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
