''' <summary>
''' Shows a report over the trend data set passed to the constructor. It binds the set's project
''' table and trend table to the two binding sources when the form loads, and saves its dialog
''' settings on closing.
''' </summary>
Public Class frmReportTrendData

    Private mProject As cDalreliaProject
    Private bFormLoaded As Boolean = False


    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTrendDataSet As dsTrendData)

        InitializeComponent()

        Me.dsTrendData = pTrendDataSet

        mProject = pProject

    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmReportTrendData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' centres the form over ofMain before saved settings are applied; e.g. top 100, height 600
        ' and form height 200 give 300.
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        LoadDialogSettingsFromFile(Me, True, True, True)

        ProjectBindingSource.DataSource = dsTrendData
        ProjectBindingSource.DataMember = dsTrendData.ProjectTable.TableName

        TrendDataBindingSource.DataSource = dsTrendData
        TrendDataBindingSource.DataMember = dsTrendData.TrendTable.TableName


        Me.ReportViewer1.RefreshReport()

    End Sub
End Class
