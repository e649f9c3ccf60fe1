' Renders the project's tasks in a local ReportViewer report. The constructor caches the project's
' task and band collections, and the shadow project's when present, then calls LoadData to wrap
' each task in a cTaskForReport before the form shows. On Load, the form centers itself over
' ofMain, restores saved dialog settings and feeds the list through a binding source into the
' viewer's first data source. FormClosing writes the dialog settings back.
Imports System.IO
Imports Microsoft.Reporting.WinForms


Public Class frmMSRVActivityReportSeq

    Private mProject As cDalreliaProject
    Private dsShadow As cDataSetShadow
    Private mTasks As colTasks
    Private mBands As colBands
    Private mShadowTasks As colTasks
    Private mShadowBands As colBands

    Private XMLFileInfo As FileInfo

    Private mActivities As ArrayList

    Sub New(ByVal pProject As cDalreliaProject)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        bFormLoaded = False
        mProject = pProject
        mTasks = pProject.Tasks
        mBands = pProject.Bands

        If Not (pProject.mShadowProject Is Nothing) Then
            mShadowTasks = pProject.mShadowProject.Tasks
            mShadowBands = pProject.mShadowProject.Bands
        Else
        End If

        LoadData()


    End Sub

    Private Sub LoadData()

        Dim vActivity As cTaskForReport
        Dim vTask As cTask


        ' The list is created only when the project has a task collection.
        If Not (mProject.Tasks Is Nothing) Then
            mActivities = New ArrayList
        End If

        For Each vTask In mProject.Tasks.TaskList
            ' Each wrapper receives the whole project as well as its task.
            vActivity = New cTaskForReport(mProject, vTask)
            mActivities.Add(vActivity)
        Next
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        SaveDialogSettingsToFile(Me)

    End Sub
    Private bFormLoaded As Boolean


    Private Sub frmMSRVActivityReportSeq_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        ' Horizontal centering over ofMain uses the same calculation as the vertical one above it.
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        LoadDialogSettingsFromFile(Me, True, True, True)

        cTaskForReportBindingSource.DataSource = mActivities

        ' The binding source, rather than the ArrayList itself, fills index 0 of the report's data
        ' sources, and RefreshReport then renders it.
        Me.ReportViewer1.LocalReport.DataSources(0).Value = cTaskForReportBindingSource
        Me.ReportViewer1.RefreshReport()

        bFormLoaded = True

    End Sub
End Class
