Imports Microsoft.Reporting.WinForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportTrendData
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
        Me.components = New System.ComponentModel.Container()
        Dim ReportDataSource1 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim ReportDataSource2 As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportTrendData))
        Me.ProjectBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsTrendData = New Dalrelia.dsTrendData()
        Me.TrendDataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.ProjectBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsTrendData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrendDataBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProjectBindingSource
        '
        Me.ProjectBindingSource.DataMember = "ProjectData"
        Me.ProjectBindingSource.DataSource = Me.dsTrendData
        '
        'dsTrendData
        '
        Me.dsTrendData.DataSetName = "dsTrendData"
        Me.dsTrendData.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TrendDataBindingSource
        '
        Me.TrendDataBindingSource.DataMember = "TrendData"
        Me.TrendDataBindingSource.DataSource = Me.dsTrendData
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "dsTrendData_Project"
        ReportDataSource1.Value = Me.ProjectBindingSource
        ReportDataSource2.Name = "dsTrendData_TrendData"
        ReportDataSource2.Value = Me.TrendDataBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource2)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Dalrelia.rptTrendData.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(878, 479)
        Me.ReportViewer1.TabIndex = 0
        '
        'frmReportTrendData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(878, 479)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportTrendData"
        Me.Text = "frmReportTrendData"
        CType(Me.ProjectBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsTrendData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrendDataBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents ProjectBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dsTrendData As Dalrelia.dsTrendData
    Friend WithEvents TrendDataBindingSource As System.Windows.Forms.BindingSource
End Class
