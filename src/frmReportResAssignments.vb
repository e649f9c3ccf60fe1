' Displays a local report of resource assignments from the dataset passed in by the caller. Load
' centres the form over ofMain, restores saved dialog settings, binds AssignmentsBindingSource to
' the dataset and renders the report. Closing saves the settings.
Imports Microsoft.Reporting.WinForms


Public Class frmReportResAssignments

    Private mProject As cDalreliaProject


    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pResourceDataSet As dsResourceAssignments)

        ' This call is required by the Windows Form Designer. 
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.dsResourceAssignments = pResourceDataSet

        mProject = pProject


    End Sub


    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmReportResourceAssignments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Top = CInt((ofMain.Top + ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt((ofMain.Left + ofMain.Width / 2) - (Me.Width / 2))

        Call LoadDialogSettingsFromFile(Me, True, True, True)

        With Me
            Me.AssignmentsBindingSource.DataSource = Me.dsResourceAssignments
            ' The literal must match the name of a table in dsResourceAssignments for the report
            ' to receive rows.
            Me.AssignmentsBindingSource.DataMember = "Assignments"

            Me.ReportViewer1.RefreshReport()

        End With

    End Sub


End Class
