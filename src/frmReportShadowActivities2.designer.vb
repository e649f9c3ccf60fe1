<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportShadowActivities2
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
        Dim ReportDataSource3 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Dim ReportDataSource4 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Dim ReportDataSource5 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportShadowActivities2))
        Me.ProjectsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ShadowReport = New Dalrelia.ShadowReport
        Me.ActivitiesAddedBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ActivitiesDeletedBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ActivitiesEarlyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ActivitiesDelayBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
        CType(Me.ProjectsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShadowReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActivitiesAddedBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActivitiesDeletedBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActivitiesEarlyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActivitiesDelayBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProjectsBindingSource
        '
        Me.ProjectsBindingSource.DataMember = "Projects"
        Me.ProjectsBindingSource.DataSource = Me.ShadowReport
        '
        'ShadowReport
        '
        Me.ShadowReport.DataSetName = "ShadowReport"
        Me.ShadowReport.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ActivitiesAddedBindingSource
        '
        Me.ActivitiesAddedBindingSource.DataMember = "ActivitiesAdded"
        Me.ActivitiesAddedBindingSource.DataSource = Me.ShadowReport
        '
        'ActivitiesDeletedBindingSource
        '
        Me.ActivitiesDeletedBindingSource.DataMember = "ActivitiesDeleted"
        Me.ActivitiesDeletedBindingSource.DataSource = Me.ShadowReport
        '
        'ActivitiesEarlyBindingSource
        '
        Me.ActivitiesEarlyBindingSource.DataMember = "ActivitiesEarly"
        Me.ActivitiesEarlyBindingSource.DataSource = Me.ShadowReport
        '
        'ActivitiesDelayBindingSource
        '
        Me.ActivitiesDelayBindingSource.DataMember = "ActivitiesDelay"
        Me.ActivitiesDelayBindingSource.DataSource = Me.ShadowReport
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "ShadowReport_Projects"
        ReportDataSource1.Value = Me.ProjectsBindingSource
        ReportDataSource2.Name = "ShadowReport_ActivitiesAdded"
        ReportDataSource2.Value = Me.ActivitiesAddedBindingSource
        ReportDataSource3.Name = "ShadowReport_ActivitiesDeleted"
        ReportDataSource3.Value = Me.ActivitiesDeletedBindingSource
        ReportDataSource4.Name = "ShadowReport_ActivitiesEarly"
        ReportDataSource4.Value = Me.ActivitiesEarlyBindingSource
        ReportDataSource5.Name = "ShadowReport_ActivitiesDelay"
        ReportDataSource5.Value = Me.ActivitiesDelayBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource2)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource3)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource4)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource5)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Dalrelia.rptShadowReportActivities.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(739, 637)
        Me.ReportViewer1.TabIndex = 0
        '
        'frmReportShadowActivities2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(739, 637)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportShadowActivities2"
        Me.Text = "Shadow Report - Activities"
        CType(Me.ProjectsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShadowReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActivitiesAddedBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActivitiesDeletedBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActivitiesEarlyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActivitiesDelayBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents ProjectsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ShadowReport As Dalrelia.ShadowReport
    Friend WithEvents ActivitiesAddedBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ActivitiesDeletedBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ActivitiesEarlyBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ActivitiesDelayBindingSource As System.Windows.Forms.BindingSource
End Class
