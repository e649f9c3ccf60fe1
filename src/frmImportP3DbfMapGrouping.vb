Imports System.IO

''' <summary>
''' File > Import > P3 Dbf: picks the P3 activity, successor and resource DBF files, the units of
''' their durations and lags and how activities are grouped into bands, then imports them into the
''' project: activities first, since links and resources find their activities by ACT.
''' </summary>
Public Class frmImportP3DbfMapGrouping

    Private mProject As cDalreliaProject

    Public Sub New(ByVal pProject As cDalreliaProject)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
    End Sub

    ''' <summary>
    ''' Centres the dialog on ofMain, then restores its saved place and the stored choices.
    ''' </summary>
    Private Sub frmImportP3DbfMapGrouping_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)

        LoadDialogSettingsFromFile(Me, True, True, True)

        LoadImportSettings()
    End Sub

    ''' <summary>
    ''' The place of the dialog is saved on every close, including Cancel.
    ''' </summary>
    Private Sub frmImportP3DbfMapGrouping_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    ''' <summary>
    ''' The last files chosen, and the stored units (0 days, 1 hours, 2 minutes) and WBS separator.
    ''' </summary>
    Private Sub LoadImportSettings()
        With My.Settings
            txtActivitiesFile.Text = LastFile(.P3ActivitiesLastDbfFileLocation, .P3ActivitiesLastDbfFileName)
            txtSuccessorsFile.Text = LastFile(.P3SuccessorsLastDbfFileLocation, .P3SuccessorsLastDbfFileName)
            txtResourcesFile.Text = LastFile(.P3ResourcesLastDbfFileLocation, .P3ResourcesLastDbfFileName)

            cboActivityDurationUnits.SelectedIndex = Math.Min(Math.Max(.P3ActivityDurationUnits, 0), 2)
            cboLinkLagDurationUnits.SelectedIndex = Math.Min(Math.Max(.P3LinkLagDurationUnits, 0), 2)
            txtWbsSeparator.Text = Strings.Left(.P3BandGroupWbsSeparatorCharacter, 1)
        End With
    End Sub

    Private Sub SaveImportSettings()
        With My.Settings
            .P3ActivityDurationUnits = cboActivityDurationUnits.SelectedIndex
            .P3LinkLagDurationUnits = cboLinkLagDurationUnits.SelectedIndex
            .P3BandGroupWbsSeparatorCharacter = Strings.Left(txtWbsSeparator.Text, 1)
            .Save()
        End With
    End Sub

    ''' <summary>
    ''' The full name of a file remembered by folder and name, or "" when either is not known.
    ''' </summary>
    Private Function LastFile(ByVal pFolder As String, ByVal pFileName As String) As String
        If pFolder = "" Or pFileName = "" Then Return ""
        Return pFolder & "\" & pFileName
    End Function

    Private Sub btnActivitiesFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivitiesFile.Click
        Dim lFile As FileInfo = GetP3DbfActivityFilePath(New OpenFileDialog)
        If lFile IsNot Nothing Then txtActivitiesFile.Text = lFile.FullName
    End Sub

    Private Sub btnSuccessorsFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuccessorsFile.Click
        Dim lFile As FileInfo = GetP3DbfSuccessorFilePath(New OpenFileDialog)
        If lFile IsNot Nothing Then txtSuccessorsFile.Text = lFile.FullName
    End Sub

    Private Sub btnResourcesFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResourcesFile.Click
        Dim lFile As FileInfo = GetP3DbfResourceFilePath(New OpenFileDialog)
        If lFile IsNot Nothing Then txtResourcesFile.Text = lFile.FullName
    End Sub

    ''' <summary>
    ''' The grouping by activity codes or by WBS is the one the P3 Excel import uses
    ''' (frmImportP3MapGrouping); both imports read the same settings.
    ''' </summary>
    Private Sub btnGrouping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrouping.Click
        Dim lGrouping As New frmImportP3MapGrouping()
        lGrouping.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the activity file, then the successor and resource files when they are given, and
    ''' closes with OK. Without an activity file nothing is read.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        SaveImportSettings()

        If txtActivitiesFile.Text = "" OrElse Not File.Exists(txtActivitiesFile.Text) Then
            MsgBox("Please select the P3 activity DBF file" & vbNewLine & "  (click the browse button)", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim lImported As String = txtActivitiesFile.Text

        With mProject
            ReadP3DbfTasksDataSet(mProject, New FileInfo(txtActivitiesFile.Text), .Bands, .Tasks, .Relationships, .Properties, .ChartRows)

            If txtSuccessorsFile.Text <> "" AndAlso File.Exists(txtSuccessorsFile.Text) Then
                ReadP3DbfLinksDataSet(mProject, New FileInfo(txtSuccessorsFile.Text), .Tasks, .Relationships)
                lImported = lImported & vbNewLine & txtSuccessorsFile.Text
            End If

            If txtResourcesFile.Text <> "" AndAlso File.Exists(txtResourcesFile.Text) Then
                ReadP3DbfResourcesDataSet(mProject, New FileInfo(txtResourcesFile.Text), .Tasks, .ResourceCategories, .Resources)
                lImported = lImported & vbNewLine & txtResourcesFile.Text
            End If

            ' As after the resource spreadsheet import: assignments, then accounting values, then
            ' the root band spans.
            .Resources.UpdateAssignments()
            .SetAccountingValues(Nothing)
            .Bands.ResetRootBandsSpanStartEnd()
        End With

        Me.Cursor = Cursors.Default
        MsgBox("Import P3 DBF Files Complete" & vbNewLine & lImported, MsgBoxStyle.OkOnly + MsgBoxStyle.Information)

        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
