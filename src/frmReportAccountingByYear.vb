' Shows a local report of yearly accounting in a ReportViewer, fed by a day-accounting dataset
' that the caller passes in. Load centers the form on the main window, restores saved dialog
' settings, binds the accounting and projects tables, and sets both detail parameters to True
' before the first render. Closing the form saves its settings. The two checkbox handlers resend
' both parameters from the current checkbox states and refresh the report, but only once
' bFormLoaded is set.
Imports Microsoft.Reporting.WinForms

Public Class frmReportAccountingByYear
    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Stays False until the end of Load, so the Checked assignments made during Load don't trigger
    ''' extra parameter updates and refreshes.
    ''' </summary>
    Private bFormLoaded As Boolean = False

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pAccountingDataSet As dsDayAccounting)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.dsDayAccounting = pAccountingDataSet
        mProject = pProject
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmReportAccountingByYear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' forces this window to open in the center of the DalreliaProject main window
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        ' Centers on the main window, for example main Left 100 and Width 800 with this Width 400
        ' gives 100 + 400 - 200 = 300.
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        LoadDialogSettingsFromFile(Me, True, True, True)

        Me.chkIncludeBandDetail.Checked = True
        Me.chkIncludeActivityDetail.Checked = True

        Me.tableAccountingByDateBindingSource.DataSource = Me.dsDayAccounting
        Me.tableAccountingByDateBindingSource.DataMember = Me.dsDayAccounting.TableAccounting.TableName

        Me.tableProjectsBindingSource.DataSource = Me.dsDayAccounting
        Me.tableProjectsBindingSource.DataMember = Me.dsDayAccounting.ProjectsTable.TableName


        ' qp(1) holds two slots, indexes 0 and 1, and both parameters are set before RefreshReport
        ' so the first render shows full detail.
        Dim qp(1) As ReportParameter
        qp(0) = New ReportParameter("ReportBandDetails", "True")
        qp(1) = New ReportParameter("ReportActivityDetails", "True")
        Me.ReportViewer1.LocalReport.SetParameters(qp)

        Me.ReportViewer1.RefreshReport()
        bFormLoaded = True

    End Sub

    Private Sub chkIncludeBandDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeBandDetail.CheckedChanged
        If bFormLoaded = False Then Exit Sub

        Dim qp(1) As ReportParameter
        qp(0) = New ReportParameter("ReportBandDetails", chkIncludeBandDetail.Checked.ToString)
        qp(1) = New ReportParameter("ReportActivityDetails", chkIncludeActivityDetail.Checked.ToString)
        Me.ReportViewer1.LocalReport.SetParameters(qp)
        Me.ReportViewer1.RefreshReport()

        ' Activity detail can only be toggled while band detail is on, but its Checked value is
        ' still sent to the report when it is disabled.
        If chkIncludeBandDetail.Checked Then
            chkIncludeActivityDetail.Enabled = True
        Else
            chkIncludeActivityDetail.Enabled = False
        End If


    End Sub

    Private Sub chkIncludeActivityDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeActivityDetail.CheckedChanged
        If bFormLoaded = False Then Exit Sub

        Dim qp(1) As ReportParameter
        qp(0) = New ReportParameter("ReportBandDetails", chkIncludeBandDetail.Checked.ToString)
        qp(1) = New ReportParameter("ReportActivityDetails", chkIncludeActivityDetail.Checked.ToString)
        Me.ReportViewer1.LocalReport.SetParameters(qp)
        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
