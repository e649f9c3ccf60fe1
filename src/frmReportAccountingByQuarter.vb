''' <summary>
''' Shows a local report over the accounting dataset passed in by the caller, with two checkboxes
''' that switch the band and activity detail sections. The constructor stores the dataset and
''' project. Load positions the form, restores saved settings, binds both binding sources to the
''' dataset's tables, sends both report parameters as "True", refreshes the viewer and only then
''' sets bFormLoaded. The checkbox handlers do nothing until that flag is set; after that, every
''' toggle resends both parameters from the current checkbox states and refreshes. Closing the form
''' saves its dialog settings.
''' </summary>
Public Class frmReportAccountingByQuarter

    Private mProject As cDalreliaProject
    Private bFormLoaded As Boolean = False

    ''' <summary>
    ''' Replaces the designer's dataset instance with the caller's, so the bindings made in Load
    ''' read the caller's data.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pAccountingDataSet As dsDayAccounting)


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.dsDayAccounting = pAccountingDataSet
        mProject = pProject

    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmReportAccountingByQuarter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres over ofMain; e.g. ofMain.Top 100, Height 600 and this form's Height 200 give Top
        ' = 100 + 300 - 100 = 300.
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        LoadDialogSettingsFromFile(Me, True, True, True)

        ' Setting Checked here can raise CheckedChanged, but bFormLoaded is still False, so the
        ' handlers return early and the parameters below are set directly instead.
        Me.chkIncludeBandDetail.Checked = True
        Me.chkIncludeActivityDetail.Checked = True

        Me.tableAccountingByDateBindingSource.DataSource = Me.dsDayAccounting

        Me.tableAccountingByDateBindingSource.DataMember = Me.dsDayAccounting.TableAccounting.TableName

        Me.tableProjectsBindingSource.DataSource = Me.dsDayAccounting

        Me.tableProjectsBindingSource.DataMember = Me.dsDayAccounting.ProjectsTable.TableName

        Dim reportparams(1) As Microsoft.Reporting.WinForms.ReportParameter
        reportparams(0) = New Microsoft.Reporting.WinForms.ReportParameter("ReportBandDetails", "True")
        reportparams(1) = New Microsoft.Reporting.WinForms.ReportParameter("ReportActivityDetails", "True")

        Me.ReportViewer1.LocalReport.SetParameters(reportparams)

        Me.ReportViewer1.RefreshReport()
        bFormLoaded = True

    End Sub

    Private Sub chkIncludeBandDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeBandDetail.CheckedChanged

        If bFormLoaded = False Then
            Exit Sub
        End If

        Dim reportparams(1) As Microsoft.Reporting.WinForms.ReportParameter
        ' Boolean.ToString yields "True" or "False", the same strings Load sends.
        reportparams(0) = New Microsoft.Reporting.WinForms.ReportParameter("ReportBandDetails", Me.chkIncludeBandDetail.Checked.ToString)
        reportparams(1) = New Microsoft.Reporting.WinForms.ReportParameter("ReportActivityDetails", Me.chkIncludeActivityDetail.Checked.ToString)

        Me.ReportViewer1.LocalReport.SetParameters(reportparams)

        Me.ReportViewer1.RefreshReport()

        ' Activity detail can only be changed while band detail is on; disabling leaves its
        ' Checked value as it was, so it is still sent as a parameter.
        If Me.chkIncludeBandDetail.Checked Then
            Me.chkIncludeActivityDetail.Enabled = True
        Else
            Me.chkIncludeActivityDetail.Enabled = False
        End If

    End Sub

    Private Sub chkIncludeActivityDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeActivityDetail.CheckedChanged
        If bFormLoaded = False Then
            Exit Sub
        End If

        ' Both parameters are sent on every change so the report always reflects the state of both
        ' boxes.
        Dim reportparams(1) As Microsoft.Reporting.WinForms.ReportParameter
        reportparams(0) = New Microsoft.Reporting.WinForms.ReportParameter("ReportBandDetails", Me.chkIncludeBandDetail.Checked.ToString)
        reportparams(1) = New Microsoft.Reporting.WinForms.ReportParameter("ReportActivityDetails", Me.chkIncludeActivityDetail.Checked.ToString)

        Me.ReportViewer1.LocalReport.SetParameters(reportparams)

        Me.ReportViewer1.RefreshReport()
    End Sub
End Class
