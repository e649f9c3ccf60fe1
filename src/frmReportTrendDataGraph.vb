''' <summary>
''' Shows a graph report over the trend data set passed to the constructor. It binds the set's
''' ProjectData and TrendData tables to the two binding sources when the form loads, and saves its
''' dialog settings on closing.
''' </summary>
Public Class frmReportTrendDataGraph

    Private mProject As cDalreliaProject
    Private bFormLoaded As Boolean = False


    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTrendDataSet As dsTrendData)

        InitializeComponent()

        Me.dsTrendData = pTrendDataSet

        mProject = pProject

    End Sub

    Private Sub frmReportTrendDataGraph_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmReportTrendDataGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' centres the form over ofMain before saved settings are applied; e.g. left 0, width 800
        ' and form width 400 give 200.
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        LoadDialogSettingsFromFile(Me, True, True, True)

        ProjectDataBindingSource.DataSource = dsTrendData
        ProjectDataBindingSource.DataMember = dsTrendData.ProjectData.TableName

        TrendDataBindingSource.DataSource = dsTrendData
        TrendDataBindingSource.DataMember = dsTrendData.TrendData.TableName


        Me.ReportViewer1.RefreshReport()

    End Sub
End Class
