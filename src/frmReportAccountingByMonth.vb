' Displays a local report of the supplied accounting dataset in a ReportViewer, with two check
' boxes that switch band and activity detail on or off. The constructor stores the dataset and
' project. Load centres the form on the main form, restores dialog settings, binds the accounting
' and projects tables, sends both report parameters as True and then sets bFormLoaded. The check
' box handlers do nothing until that flag is set; after that they resend both parameters and
' refresh. Dialog settings are saved on closing.
Imports Microsoft.Reporting.WinForms
Public Class frmReportAccountingByMonth
    Dim mProject As cDalreliaProject
    ''' <summary>
    ''' Guards the CheckedChanged handlers, because setting Checked during Load raises them before
    ''' the bindings and parameters are in place.
    ''' </summary>
    Dim bFormLoaded As Boolean = False

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pAccountingDataSet As dsDayAccounting)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.dsDayAccounting = pAccountingDataSet
        mProject = pProject
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmReportAccountingByDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres on the main form: with main Top 100 and Height 600 and this Height 200, Top
        ' becomes 100 + 300 - 100 = 300.
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2

        LoadDialogSettingsFromFile(Me, True, True, True)

        ' Set after loading settings so both boxes start checked, matching the True parameters
        ' sent below.
        chkIncludeBandDetail.Checked = True
        chkIncludeActivityDetail.Checked = True

        'Data
        Me.tableAccountingByDateBindingSource.DataSource = Me.dsDayAccounting
        Me.tableAccountingByDateBindingSource.DataMember = Me.dsDayAccounting.TableAccounting.TableName

        Me.tableProjectsBindingSource.DataSource = dsDayAccounting
        Me.tableProjectsBindingSource.DataMember = dsDayAccounting.ProjectsTable.TableName

        ' Bounds of 1 give two elements, indices 0 and 1.
        Dim params(1) As ReportParameter
        params(0) = New ReportParameter("ReportBandDetails", "True")
        params(1) = New ReportParameter("ReportActivityDetails", "True")
        ReportViewer1.LocalReport.SetParameters(params)
        
        ReportViewer1.RefreshReport()

        bFormLoaded = True
    End Sub

    Private Sub chkIncludeBandDetail_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIncludeBandDetail.CheckedChanged
        If Not bFormLoaded Then Exit Sub
        Dim params(1) As ReportParameter
        Dim value As String
        ' The Boolean converts implicitly to the string "True" or "False".
        value = chkIncludeBandDetail.Checked
        params(0) = New ReportParameter("ReportBandDetails", value)

        Dim activityvalue As String
        activityvalue = chkIncludeActivityDetail.Checked
        params(1) = New ReportParameter("ReportActivityDetails", activityvalue)
        ReportViewer1.LocalReport.SetParameters(params)
        
        ReportViewer1.RefreshReport()

        ' Activity detail is only enabled while band detail is on; disabling leaves its checked
        ' state and parameter unchanged.
        If chkIncludeBandDetail.Checked = True Then
            chkIncludeActivityDetail.Enabled = True
        Else
            chkIncludeActivityDetail.Enabled = False
        End If
    End Sub

    Private Sub chkIncludeActivityDetail_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIncludeActivityDetail.CheckedChanged
        If Not bFormLoaded Then Exit Sub

        Dim params(1) As ReportParameter
        Dim value As String
        value = chkIncludeBandDetail.Checked
        params(0) = New ReportParameter("ReportBandDetails", value)

        Dim activityvalue As String
        activityvalue = chkIncludeActivityDetail.Checked
        params(1) = New ReportParameter("ReportActivityDetails", activityvalue)
        ReportViewer1.LocalReport.SetParameters(params)
        ReportViewer1.RefreshReport()
    End Sub
End Class
