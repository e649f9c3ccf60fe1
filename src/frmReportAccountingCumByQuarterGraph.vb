Public Class frmReportAccountingCumByQuarterGraph
    Private mProject As cDalreliaProject
    Dim bFormLoaded As Boolean = False

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pAccountingDataSet As dsDayAccounting)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Replaces the designer's dataset. The binding sources still point at the old one until
        ' Load rebinds them.
        Me.dsDayAccounting = pAccountingDataSet
        mProject = pProject
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmReportAccountingByQuarterGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres on the main window. For example, main Top 100, Height 600 and form height 590
        ' give 100 + 300 - 295 = 105.
        Me.Top = MainModule.ofMain.Top + (MainModule.ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = MainModule.ofMain.Left + (MainModule.ofMain.Width / 2) - (Me.Width / 2)
        ' Runs after centring, so any position it restores wins.
        LoadDialogSettingsFromFile(Me, True, True, True)

        tableAccountingByDateBindingSource.DataSource = Me.dsDayAccounting
        ' Rebinding must come before RefreshReport, or the report shows the designer's dataset
        ' instead of the caller's.
        tableAccountingByDateBindingSource.DataMember = Me.dsDayAccounting.TableAccounting.TableName

        tableProjectsBindingSource.DataSource = Me.dsDayAccounting
        tableProjectsBindingSource.DataMember = dsDayAccounting.ProjectsTable.TableName
        'NOTE: Report toolbar buttons don't show up except on varying Windows screen dpi settings - when view(at runtime), 100% zoom is small and 125% is zoomed
        'seems there are check box or radio bottons in the report buttons that override the images - we don't have source so were stuck with that - 
        '                so need to adjust the windows flat font/buttons size to puts stuff on a bigger canvas
        rvrCumByQtrGraph.RefreshReport()
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub
End Class
