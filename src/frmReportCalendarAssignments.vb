Public Class frmReportCalendarAssignments
    Private mProject As cDalreliaProject
    Dim bFormLoaded As Boolean = False

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pActivityList As dsActivityList)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' TasksBindingSource keeps pointing at the designer's dataset until Load rebinds it.
        Me.dsActivityList = pActivityList
        mProject = pProject
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmReportCalendarAssignments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = MainModule.ofMain.Top + (MainModule.ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = MainModule.ofMain.Left + (MainModule.ofMain.Width / 2) - (Me.Width / 2)
        ' Applied after centring, so restored settings override it.
        LoadDialogSettingsFromFile(Me, True, True, True)

        TasksBindingSource.DataSource = Me.dsActivityList
        ' Must be set before RefreshReport, because the report's "dsActivityList_Tasks" source
        ' reads through this binding source.
        TasksBindingSource.DataMember = Me.dsActivityList.ActivityTable.TableName
        'NOTE: Report toolbar buttons don't show up except on varying Windows screen dpi settings - when view(at runtime), 100% zoom is small and 125% is zoomed
        'seems there are check box or radio bottons in the report buttons that override the images - we don't have source so were stuck with that - 
        '                so need to adjust the windows flat font/buttons size to puts stuff on a bigger canvas
        ReportViewer1.RefreshReport()
        ' Set only after binding and refresh have finished.
        bFormLoaded = True
    End Sub
End Class
