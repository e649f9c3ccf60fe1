' Displays a local report over calendar data supplied by the caller, with three checkboxes that
' drive report parameters named for workdays, holidays and non-work non-holidays. The constructor
' keeps the dataset and project. Load positions the form over ofMain, restores saved settings,
' binds both binding sources to tables of the dataset, sends all three parameters as "True" and
' renders. Each checkbox handler re-sends all three parameters from the current checkbox states
' and refreshes. Closing saves the dialog settings.
Imports Microsoft.Reporting.WinForms


Public Class frmReportCalendarDetail

    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Stays False until the very end of Load, so CheckedChanged events raised while Load sets the
    ''' checkboxes are ignored rather than refreshing a report that is not yet bound.
    ''' </summary>
    Private bFormLoaded As Boolean = False

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pCalendarDataSet As dsCalendar)

        ' This call is required by the Windows Form Designer. 
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.dsCalendar = pCalendarDataSet
        mProject = pProject

    End Sub


    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmReportCalendarDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Centres the form on ofMain, e.g. ofMain.Top 100, ofMain.Height 600 and Me.Height 200
        ' give 100 + 300 - 100 = 300.
        Me.Top = CInt((ofMain.Top + ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt((ofMain.Left + ofMain.Width / 2) - (Me.Width / 2))

        Call LoadDialogSettingsFromFile(Me, True, True, True)

        ' Setting Checked raises CheckedChanged, but the handlers return early here because
        ' bFormLoaded is still False.
        Me.chkIncludeWorkdays.Checked = True
        Me.chkIncludeHolidays.Checked = True
        Me.chkIncludeNoWorkNonHolidays.Checked = True


        Me.tableCalendarBindingSource.DataSource = Me.dsCalendar
        Me.tableCalendarBindingSource.DataMember = Me.dsCalendar.Calendars.TableName
        Me.tableProjectsBindingSource.DataSource = Me.dsCalendar
        Me.tableProjectsBindingSource.DataMember = Me.dsCalendar.Projects.TableName

        ' rp(2) declares three elements, indices 0 to 2, one per report parameter.
        Dim rp(2) As ReportParameter
        rp(0) = New ReportParameter("ReportIncludeWorkdays", "True")
        rp(1) = New ReportParameter("ReportIncludeHolidays", "True")
        rp(2) = New ReportParameter("ReportIncludeNoWorkNonHolidays", "True")
        ' The parameters must be set before RefreshReport so that the first render uses them.
        Me.ReportViewer1.LocalReport.SetParameters(rp)

        Me.ReportViewer1.RefreshReport()

        ' Set last so that the checkbox handlers only act on changes the user makes after loading.
        bFormLoaded = True

    End Sub

    Private Sub chkIncludeWorkdays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeWorkdays.CheckedChanged
        If bFormLoaded = False Then Return

        Dim rp(2) As ReportParameter
        ' Checked.ToString yields "True" or "False", the same strings Load sends, and all three
        ' parameters are re-sent each time.
        rp(0) = New ReportParameter("ReportIncludeWorkdays", Me.chkIncludeWorkdays.Checked.ToString)
        rp(1) = New ReportParameter("ReportIncludeHolidays", Me.chkIncludeHolidays.Checked.ToString)
        rp(2) = New ReportParameter("ReportIncludeNoWorkNonHolidays", Me.chkIncludeNoWorkNonHolidays.Checked.ToString)
        Me.ReportViewer1.LocalReport.SetParameters(rp)

        Me.ReportViewer1.RefreshReport()

    End Sub

    Private Sub chkIncludeHolidays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeHolidays.CheckedChanged
        If bFormLoaded = False Then Return

        Dim rp(2) As ReportParameter
        rp(0) = New ReportParameter("ReportIncludeWorkdays", Me.chkIncludeWorkdays.Checked.ToString)
        rp(1) = New ReportParameter("ReportIncludeHolidays", Me.chkIncludeHolidays.Checked.ToString)
        rp(2) = New ReportParameter("ReportIncludeNoWorkNonHolidays", Me.chkIncludeNoWorkNonHolidays.Checked.ToString)
        Me.ReportViewer1.LocalReport.SetParameters(rp)

        Me.ReportViewer1.RefreshReport()

    End Sub


    ''' <summary>
    ''' Despite the method name, this handles chkIncludeNoWorkNonHolidays.
    ''' </summary>
    Private Sub chkIncludeNoWorkdays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeNoWorkNonHolidays.CheckedChanged
        If bFormLoaded = False Then Return

        Dim rp(2) As ReportParameter
        rp(0) = New ReportParameter("ReportIncludeWorkdays", Me.chkIncludeWorkdays.Checked.ToString)
        rp(1) = New ReportParameter("ReportIncludeHolidays", Me.chkIncludeHolidays.Checked.ToString)
        rp(2) = New ReportParameter("ReportIncludeNoWorkNonHolidays", Me.chkIncludeNoWorkNonHolidays.Checked.ToString)
        Me.ReportViewer1.LocalReport.SetParameters(rp)

        Me.ReportViewer1.RefreshReport()

    End Sub

End Class
