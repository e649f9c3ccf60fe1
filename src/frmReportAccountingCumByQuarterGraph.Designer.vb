<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportAccountingCumByQuarterGraph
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportAccountingCumByQuarterGraph))
        Me.tableAccountingByDateBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsDayAccounting = New Dalrelia.dsDayAccounting
        Me.tableProjectsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.rvrCumByQtrGraph = New Microsoft.Reporting.WinForms.ReportViewer
        CType(Me.tableAccountingByDateBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsDayAccounting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tableProjectsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tableAccountingByDateBindingSource
        '
        Me.tableAccountingByDateBindingSource.DataMember = "tableAccountingByDate"
        Me.tableAccountingByDateBindingSource.DataSource = Me.dsDayAccounting
        '
        'dsDayAccounting
        '
        Me.dsDayAccounting.DataSetName = "dsDayAccounting"
        Me.dsDayAccounting.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'tableProjectsBindingSource
        '
        Me.tableProjectsBindingSource.DataMember = "tableProjects"
        Me.tableProjectsBindingSource.DataSource = Me.dsDayAccounting
        '
        'rvrCumByQtrGraph
        '
        Me.rvrCumByQtrGraph.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "dsDayAccounting_tableAccountingByDate"
        ReportDataSource1.Value = Me.tableAccountingByDateBindingSource
        ReportDataSource2.Name = "dsDayAccounting_tableProjects"
        ReportDataSource2.Value = Me.tableProjectsBindingSource
        Me.rvrCumByQtrGraph.LocalReport.DataSources.Add(ReportDataSource1)
        Me.rvrCumByQtrGraph.LocalReport.DataSources.Add(ReportDataSource2)
        Me.rvrCumByQtrGraph.LocalReport.ReportEmbeddedResource = "Dalrelia.rptAccountingByQuarterCumGraph.rdlc"
        Me.rvrCumByQtrGraph.Location = New System.Drawing.Point(0, 0)
        Me.rvrCumByQtrGraph.Name = "rvrCumByQtrGraph"
        Me.rvrCumByQtrGraph.Size = New System.Drawing.Size(1044, 590)
        Me.rvrCumByQtrGraph.TabIndex = 0
        '
        'frmReportAccountingCumByQuarterGraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1044, 590)
        Me.Controls.Add(Me.rvrCumByQtrGraph)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportAccountingCumByQuarterGraph"
        Me.Text = "Cost Accounting Graph - Cumulative by Quarter"
        CType(Me.tableAccountingByDateBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsDayAccounting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tableProjectsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rvrCumByQtrGraph As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents tableAccountingByDateBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dsDayAccounting As Dalrelia.dsDayAccounting
    Friend WithEvents tableProjectsBindingSource As System.Windows.Forms.BindingSource
End Class
