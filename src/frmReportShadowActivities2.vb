' Shows a report built from a caller-supplied DataSet with tables for early, delayed, added and
' deleted activities plus projects. The constructor keeps the dataset. Load centres the form over
' ofMain, restores saved settings, binds five binding sources to those tables by name, renders the
' report and then sets bFormLoaded. Closing the form saves its settings. No subreport handler is
' attached here.
Imports Microsoft.Reporting.WinForms

Public Class frmReportShadowActivities2
    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Kept as given by the caller; the binding sources read this same dataset object.
    ''' </summary>
    Private dsShadow As DataSet
    Private bFormLoaded As Boolean

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pShadowDataSet As DataSet)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.bFormLoaded = False
        mProject = pProject
        dsShadow = pShadowDataSet
    End Sub

    Private Sub frm_FormClosing(ByVal sender As System.Object, _
                                ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmReportShadowActivities2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Top = CInt(ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt(ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2))

        ' Load the form display settings
        LoadDialogSettingsFromFile(Me, True, True, True)

        ' Each DataMember string must name a table in dsShadow for the report to get rows.
        With Me.ActivitiesEarlyBindingSource
            .DataSource = dsShadow
            .DataMember = "ActivitiesEarly"
        End With
        With Me.ActivitiesDelayBindingSource
            .DataSource = dsShadow
            .DataMember = "ActivitiesDelay"
        End With
        With Me.ActivitiesAddedBindingSource
            .DataSource = dsShadow
            .DataMember = "ActivitiesAdded"
        End With
        With Me.ActivitiesDeletedBindingSource
            .DataSource = dsShadow
            .DataMember = "ActivitiesDeleted"
        End With
        With Me.ProjectsBindingSource
            .DataSource = dsShadow
            .DataMember = "Projects"
        End With

        ' Refreshed only after all five bindings are set, so the render sees every table.
        Me.ReportViewer1.RefreshReport()
        Me.bFormLoaded = True
    End Sub

    Private Sub ReportViewer1_Load(sender As System.Object, e As System.EventArgs) Handles ReportViewer1.Load

    End Sub
End Class
