<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportCalendarDetail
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
        Me.components = New System.ComponentModel.Container
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportCalendarDetail))
        Me.tableProjectsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsCalendar = New Dalrelia.dsCalendar
        Me.tableCalendarBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkIncludeNoWorkNonHolidays = New System.Windows.Forms.CheckBox
        Me.chkIncludeHolidays = New System.Windows.Forms.CheckBox
        Me.chkIncludeWorkdays = New System.Windows.Forms.CheckBox
        CType(Me.tableProjectsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tableCalendarBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tableProjectsBindingSource
        '
        Me.tableProjectsBindingSource.DataMember = "tableProjects"
        Me.tableProjectsBindingSource.DataSource = Me.dsCalendar
        '
        'dsCalendar
        '
        Me.dsCalendar.DataSetName = "dsCalendar"
        Me.dsCalendar.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'tableCalendarBindingSource
        '
        Me.tableCalendarBindingSource.DataMember = "tableCalendar"
        Me.tableCalendarBindingSource.DataSource = Me.dsCalendar
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "dsCalendar_tableProjects"
        ReportDataSource1.Value = Me.tableProjectsBindingSource
        ReportDataSource2.Name = "dsCalendar_tableCalendar"
        ReportDataSource2.Value = Me.tableCalendarBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource2)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Dalrelia.rptCalendarDetail.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 32)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(1028, 480)
        Me.ReportViewer1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkIncludeNoWorkNonHolidays)
        Me.Panel1.Controls.Add(Me.chkIncludeHolidays)
        Me.Panel1.Controls.Add(Me.chkIncludeWorkdays)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1028, 32)
        Me.Panel1.TabIndex = 3
        '
        'chkIncludeNoWorkNonHolidays
        '
        Me.chkIncludeNoWorkNonHolidays.AutoSize = True
        Me.chkIncludeNoWorkNonHolidays.Location = New System.Drawing.Point(250, 10)
        Me.chkIncludeNoWorkNonHolidays.Name = "chkIncludeNoWorkNonHolidays"
        Me.chkIncludeNoWorkNonHolidays.Size = New System.Drawing.Size(237, 17)
        Me.chkIncludeNoWorkNonHolidays.TabIndex = 2
        Me.chkIncludeNoWorkNonHolidays.Text = "Include Non-WorkDays that are not Holidays"
        Me.chkIncludeNoWorkNonHolidays.UseVisualStyleBackColor = True
        '
        'chkIncludeHolidays
        '
        Me.chkIncludeHolidays.AutoSize = True
        Me.chkIncludeHolidays.Location = New System.Drawing.Point(140, 10)
        Me.chkIncludeHolidays.Name = "chkIncludeHolidays"
        Me.chkIncludeHolidays.Size = New System.Drawing.Size(104, 17)
        Me.chkIncludeHolidays.TabIndex = 1
        Me.chkIncludeHolidays.Text = "Include Holidays"
        Me.chkIncludeHolidays.UseVisualStyleBackColor = True
        '
        'chkIncludeWorkdays
        '
        Me.chkIncludeWorkdays.AutoSize = True
        Me.chkIncludeWorkdays.Location = New System.Drawing.Point(22, 10)
        Me.chkIncludeWorkdays.Name = "chkIncludeWorkdays"
        Me.chkIncludeWorkdays.Size = New System.Drawing.Size(112, 17)
        Me.chkIncludeWorkdays.TabIndex = 0
        Me.chkIncludeWorkdays.Text = "Include Workdays"
        Me.chkIncludeWorkdays.UseVisualStyleBackColor = True
        '
        'frmReportCalendarDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 512)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportCalendarDetail"
        Me.Text = "Calendar Detail Report"
        CType(Me.tableProjectsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tableCalendarBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkIncludeHolidays As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeWorkdays As System.Windows.Forms.CheckBox
    Friend WithEvents tableProjectsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dsCalendar As Dalrelia.dsCalendar
    Friend WithEvents tableCalendarBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents chkIncludeNoWorkNonHolidays As System.Windows.Forms.CheckBox
End Class
