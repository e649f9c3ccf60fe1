<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportAccountingByWeek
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportAccountingByWeek))
        Me.tableAccountingByDateBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dsDayAccounting = New Dalrelia.dsDayAccounting()
        Me.tableProjectsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkIncludeActivityDetail = New System.Windows.Forms.CheckBox()
        Me.chkIncludeBandDetail = New System.Windows.Forms.CheckBox()
        CType(Me.tableAccountingByDateBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsDayAccounting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tableProjectsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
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
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        ReportDataSource1.Name = "dsDayAccounting_tableAccountingByDate"
        ReportDataSource1.Value = Me.tableAccountingByDateBindingSource
        ReportDataSource2.Name = "dsDayAccounting_tableProjects"
        ReportDataSource2.Value = Me.tableProjectsBindingSource
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource1)
        Me.ReportViewer1.LocalReport.DataSources.Add(ReportDataSource2)
        Me.ReportViewer1.LocalReport.ReportEmbeddedResource = "Dalrelia.rptAccountingByWeek.rdlc"
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 32)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(915, 476)
        Me.ReportViewer1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkIncludeActivityDetail)
        Me.Panel1.Controls.Add(Me.chkIncludeBandDetail)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(915, 32)
        Me.Panel1.TabIndex = 2
        '
        'chkIncludeActivityDetail
        '
        Me.chkIncludeActivityDetail.AutoSize = True
        Me.chkIncludeActivityDetail.Location = New System.Drawing.Point(427, 10)
        Me.chkIncludeActivityDetail.Name = "chkIncludeActivityDetail"
        Me.chkIncludeActivityDetail.Size = New System.Drawing.Size(128, 17)
        Me.chkIncludeActivityDetail.TabIndex = 1
        Me.chkIncludeActivityDetail.Text = "Include Activity Detail"
        Me.chkIncludeActivityDetail.UseVisualStyleBackColor = True
        '
        'chkIncludeBandDetail
        '
        Me.chkIncludeBandDetail.AutoSize = True
        Me.chkIncludeBandDetail.Location = New System.Drawing.Point(228, 10)
        Me.chkIncludeBandDetail.Name = "chkIncludeBandDetail"
        Me.chkIncludeBandDetail.Size = New System.Drawing.Size(119, 17)
        Me.chkIncludeBandDetail.TabIndex = 0
        Me.chkIncludeBandDetail.Text = "Include Band Detail"
        Me.chkIncludeBandDetail.UseVisualStyleBackColor = True
        '
        'frmReportAccountingByWeek
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 508)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportAccountingByWeek"
        Me.Text = "Weekly Cost Accounting Report"
        CType(Me.tableAccountingByDateBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsDayAccounting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tableProjectsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents tableAccountingByDateBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents dsDayAccounting As Dalrelia.dsDayAccounting
    Friend WithEvents tableProjectsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkIncludeActivityDetail As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeBandDetail As System.Windows.Forms.CheckBox
End Class
