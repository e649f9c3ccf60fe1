' Shows a resource assignment report in a ReportViewer, using the dsResources dataset handed in by
' the caller. The constructor stores the dataset, and Load then centres the form over ofMain,
' restores saved settings, binds four binding sources to tables of that dataset, hooks subreport
' processing and renders. Each time the report processes a subreport, the handler supplies three
' of those binding sources by name. Settings are saved again when the form closes.
Imports Microsoft.Reporting.WinForms

Public Class frmReportResourceAssignments

    Private mProject As cDalreliaProject
    Private bFormLoaded As Boolean = False
    ''' <summary>
    ''' Counts subreport processing calls and is only ever incremented.
    ''' </summary>
    Private mSubReport As Integer = 0

    Public Sub New(ByVal pProject As cDalreliaProject, _
                    ByVal pResourceDataSet As dsResources)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.bFormLoaded = False
        ' Load binds its sources to this dataset, so it must be set here before the form loads.
        Me.dsResources = pResourceDataSet
        mProject = pProject
    End Sub

    Private Sub frm_FormClosing(ByVal sender As System.Object, _
                                ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmReportResourceAssignments_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Centres vertically on ofMain; for example, Top 100, Height 600 and a 200-high form give
        ' 100 + 300 - 100 = 300.
        Me.Top = CInt(ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt(ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2))

        LoadDialogSettingsFromFile(Me, True, True, True)

        Me.ResourcesBindingSource.DataSource = Me.dsResources
        Me.ResourcesBindingSource.DataMember = "Resources"

        Me.CategoriesBindingSource.DataSource = Me.dsResources
        Me.CategoriesBindingSource.DataMember = "Categories"

        Me.BandAssignmentsBindingSource.DataSource = Me.dsResources
        Me.BandAssignmentsBindingSource.DataMember = "BandAssignments"

        Me.TaskAssignmentsBindingSource.DataSource = Me.dsResources
        Me.TaskAssignmentsBindingSource.DataMember = "TaskAssignments"


        ' The handler is attached before RefreshReport so the first render can already fill its
        ' subreports.
        With ReportViewer1.LocalReport
            'Add an event handler for a subreport. 
            'This is required to provide subreport data. 

            AddHandler .SubreportProcessing, AddressOf SubreportProcessingEventHandler

        End With
        ReportViewer1.RefreshReport()
    End Sub


    Public Sub SubreportProcessingEventHandler(ByVal sender As Object, _
                                               ByVal e As SubreportProcessingEventArgs)
        ' Names must match the dataset names the subreports expect; Categories is not passed to
        ' subreports.
        e.DataSources.Add(New ReportDataSource("BandAssignments", Me.BandAssignmentsBindingSource))
        e.DataSources.Add(New ReportDataSource("Resources", Me.ResourcesBindingSource))
        e.DataSources.Add(New ReportDataSource("TaskAssignments", Me.TaskAssignmentsBindingSource))
        mSubReport += 1
    End Sub

    Private Sub ReportViewer1_Load(sender As System.Object, e As System.EventArgs) Handles ReportViewer1.Load

    End Sub
End Class
