<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportCalendarAssignments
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportCalendarAssignments))
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
        Me.dsActivityList = New Dalrelia.dsActivityList
        Me.TasksBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.dsActivityList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TasksBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "dsActivityList_Tasks"
        ReportDataSource1.Value = Me.TasksBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Dalrelia.rptActivityCalendarAssignments.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(675, 401)
        Me.ReportViewer1.TabIndex = 1
        '
        'dsActivityList
        '
        Me.dsActivityList.DataSetName = "dsActivityList"
        Me.dsActivityList.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TasksBindingSource
        '
        Me.TasksBindingSource.DataMember = "Tasks"
        Me.TasksBindingSource.DataSource = Me.dsActivityList
        '
        'frmReportCalendarAssignments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(675, 401)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportCalendarAssignments"
        Me.Text = "frmReportCalendarAssignments"
        CType(Me.dsActivityList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TasksBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents TasksBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dsActivityList As Dalrelia.dsActivityList
End Class
