''' <summary>
''' Shows a local accounting cost report in a ReportViewer, fed by a DataSet that the caller passes
''' in. Load centers the form on the main window, restores saved dialog settings, binds the tasks
''' and projects tables by name, and renders the report. Closing the form saves its settings.
''' </summary>
Public Class frmReportAccountingCost

    Private mProject As cDalreliaProject
    Private dsAccounting As Data.DataSet
    Private bFormLoaded As Boolean

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pAccountingDataSet As DataSet)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        bFormLoaded = False

        mProject = pProject
        dsAccounting = pAccountingDataSet
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmReportAccountingCost_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' forces this window to open in the center of the DalreliaProject main window
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        LoadDialogSettingsFromFile(Me, True, True, True)

        Me.TasksBindingSource.DataSource = dsAccounting
        ' The table names are literal strings, so the passed DataSet must contain tables named
        ' exactly "Tasks" and "Projects" for these bindings to resolve.
        Me.TasksBindingSource.DataMember = "Tasks"

        Me.ProjectsBindingSource.DataSource = dsAccounting
        Me.ProjectsBindingSource.DataMember = "Projects"

        Me.ReportViewer1.RefreshReport()
        bFormLoaded = True
    End Sub

End Class
