' Shows a local report of per-date accounting rows and project rows taken from a day-accounting
' dataset the caller passes in. The constructor stores that dataset and the project before Load
' runs. Load places the form over ofMain, restores saved dialog settings, binds both binding
' sources, and renders the report with both detail parameters set to True. Each checkbox then
' re-sends both parameters and refreshes the report, but only after Load has set the loaded flag.
' Settings are saved when the form closes.
Imports Microsoft.Reporting.WinForms

Public Class frmReportAccountingByWeek

    Dim mProject As cDalreliaProject
    ''' <summary>
    ''' Stays False during Load so the CheckedChanged handlers ignore the checkbox changes Load
    ''' makes before the parameters are first set.
    ''' </summary>
    Dim bFormLoaded As Boolean = False


    Public Sub New(ByVal pProject As cDalreliaProject, pAccountingDataSet As dsDayAccounting)
        
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.dsDayAccounting = pAccountingDataSet
        Me.mProject = pProject
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmReportAccountingByWeek_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        LoadDialogSettingsFromFile(Me, True, True, True)
        ' Forcing both boxes on after restoring settings keeps them in step with the True
        ' parameters sent below.
        Me.chkIncludeBandDetail.Checked = True
        Me.chkIncludeActivityDetail.Checked = True
        tableAccountingByDateBindingSource.DataSource = dsDayAccounting
        tableAccountingByDateBindingSource.DataMember = dsDayAccounting.TableAccounting.TableName
        tableProjectsBindingSource.DataSource = dsDayAccounting
        tableProjectsBindingSource.DataMember = dsDayAccounting.ProjectsTable.TableName

        ' A bound of (1) gives two elements, indexes 0 and 1.
        Dim reportParameters(1) As ReportParameter
        reportParameters(0) = New ReportParameter("ReportBandDetails", "True")
        reportParameters(1) = New ReportParameter("ReportActivityDetails", "True")
        ReportViewer1.LocalReport.SetParameters(reportParameters)
        Me.ReportViewer1.RefreshReport()
        bFormLoaded = True
    End Sub

    Private Sub chkIncludeBandDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeBandDetail.CheckedChanged
        If bFormLoaded = False Then Exit Sub

        Dim reportParameters(1) As ReportParameter
        ' Boolean.ToString gives "True" or "False", the same form as the literals used in Load.
        reportParameters(0) = New ReportParameter("ReportBandDetails", chkIncludeBandDetail.Checked.ToString)
        reportParameters(1) = New ReportParameter("ReportActivityDetails", chkIncludeActivityDetail.Checked.ToString)
        ReportViewer1.LocalReport.SetParameters(reportParameters)
        Me.ReportViewer1.RefreshReport()

        ' The activity box is only usable while band detail is on, but its value is still sent
        ' either way.
        If Me.chkIncludeBandDetail.Checked = True Then
            Me.chkIncludeActivityDetail.Enabled = True
        Else
            Me.chkIncludeActivityDetail.Enabled = False
        End If
    End Sub

    Private Sub chkIncludeActivityDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeActivityDetail.CheckedChanged
        ' Same guard as the band handler, for the same reason.
        If bFormLoaded = False Then Exit Sub

        Dim reportParameters(1) As ReportParameter
        reportParameters(0) = New ReportParameter("ReportBandDetails", chkIncludeBandDetail.Checked.ToString)
        reportParameters(1) = New ReportParameter("ReportActivityDetails", chkIncludeActivityDetail.Checked.ToString)
        ReportViewer1.LocalReport.SetParameters(reportParameters)
        Me.ReportViewer1.RefreshReport()
    End Sub

End Class
