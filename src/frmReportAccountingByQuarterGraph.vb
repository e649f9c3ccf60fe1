''' <summary>
''' Shows a graph report over the accounting dataset passed in by the caller, with no user options.
''' The constructor swaps in that dataset; Load centres the form over ofMain, restores saved
''' settings, binds both binding sources to the dataset's tables and refreshes the viewer. Closing
''' saves settings.
''' </summary>
Public Class frmReportAccountingByQuarterGraph

    Private mProject As cDalreliaProject
    Private bFormLoaded As Boolean = False

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pAccountingDataSet As dsDayAccounting)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.dsDayAccounting = pAccountingDataSet
        mProject = pProject

    End Sub

    Private Sub frmReportAccountingByQuarterGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        LoadDialogSettingsFromFile(Me, True, True, True)

        ' Binding must happen before RefreshReport below, or the report renders without its data
        ' sources set.
        Me.tableAccountingByDateBindingSource.DataSource = Me.dsDayAccounting

        Me.tableAccountingByDateBindingSource.DataMember = Me.dsDayAccounting.TableAccounting.TableName

        Me.tableProjectsBindingSource.DataSource = Me.dsDayAccounting

        Me.tableProjectsBindingSource.DataMember = Me.dsDayAccounting.ProjectsTable.TableName

        Me.ReportViewer1.RefreshReport()

    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

End Class
