' A dialog that sets up an export of the project's activities, successor links and resource
' assignments to P3 dBase files. The controls are filled from My.Settings when the form loads.
' When Export is clicked, the control values are written back to My.Settings, and the export then
' reads its directory, WBS method and separator from there. The export builds one DataSet from the
' task, link and assignment tables and passes it to moduleP3Dbf, which writes the files. The user
' is asked before existing files are deleted.
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.IO
Imports System.Math
Imports System.Threading
Imports System.Windows.Forms

Public Class frmP3ExportFromDalreliaSettings
    Private mProject As cDalreliaProject
    Private mTasks As colTasks
    Private mLinks As colRelationships
    ''' <summary>
    ''' Set to False while Load runs and to True once the saved settings and form position have been
    ''' applied.
    ''' </summary>
    Private bFormLoaded As Boolean

    Public Sub New(ByVal pProject As cDalreliaProject)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
        mTasks = mProject.Tasks
        mLinks = mProject.Relationships
    End Sub

    Private Sub frmP3ExportFromDalreliaSettings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        bFormLoaded = False
        'get the application postitioning information and position the application
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)

        LoadExportSettings()

        'load user settings for Windows form location on the desktop
        LoadDialogSettingsFromFile(Me, True, True, True)
        bFormLoaded = True

    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'save user settings for Windows form location on the desktop
        SaveDialogSettingsToFile(Me)
    End Sub

    ''' <summary>
    ''' Full path of the activity file, built from the saved directory on each export.
    ''' </summary>
    Dim tP3ActivityExportFile As String
    Private Sub btnExport_Click(sender As System.Object, e As System.EventArgs) Handles btnExport.Click
        Me.Cursor = Cursors.WaitCursor

        ' Settings are saved first because every later step reads My.Settings rather than the
        ' controls, so edits to the text boxes take effect here.
        SaveExportSettings()

        If My.Settings.P3ExportDirectory <> "" Then
            mProject.SetAccountingValues(Nothing)

            ' WBS codes are generated from bands only when the stored method equals 2. The
            ' separator saved just above is passed in.
            If My.Settings.P3ExportWbsMethod = 2 Then
                GenerateWbsFromBands(mProject, My.Settings.P3ExportWbsSeparator)
            End If

            Dim pTableTasks As New cDataTableTasks(mTasks, "Activities")

            Dim p As New DataSet("ActivityData")
            p.Tables.Add(pTableTasks.TableTasks)

            Dim pTableLinks As New cDataTableLinks(mLinks, "Successors", DalreliaGeneral.eRelationUnits.Days)
            p.Tables.Add(pTableLinks.TableLinks)

            Dim pDsAssignments As New dsResourceAssignments(mProject, False)
            ' A copy is added because a DataTable can belong to only one DataSet, and Assignments
            ' already belongs to dsResourceAssignments.
            p.Tables.Add(pDsAssignments.Assignments.Copy)

            tP3ActivityExportFile = My.Settings.P3ExportDirectory & "\P3ACT.DBF"
            ' Only the existence of P3ACT.DBF is checked, but the prompt covers all three export
            ' files.
            If File.Exists(tP3ActivityExportFile) Then
                Dim tMessage As String = "Export Files already Exists:" & vbNewLine & "(P3ACT.DBF, P3SUC.DBF, P3RES.DBF)" & vbNewLine & vbNewLine & "OK to Overwrite existing files?"
                Dim result As DialogResult = MsgBox(tMessage, vbOKCancel + vbQuestion)
                If result = vbOK Then
                    ' If deletion fails or the user cancels, the cursor is restored and the dialog
                    ' stays open with nothing written.
                    If Not moduleP3Dbf.DeleteExistingDbaseExportFiles() Then
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                Else
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

            Call moduleP3Dbf.WriteDataSetToP3Dbf(mProject, tP3ActivityExportFile, p, mTasks)

            ' Setting DialogResult closes the modal dialog and reports success to the caller.
            Me.DialogResult = DialogResult.OK

        Else
            ' With an empty directory nothing is built or written, and the dialog stays open.
            MsgBox("Please enter a directory for export location" & vbNewLine & "  (click the browse button)", vbOKOnly + MsgBoxStyle.Information)
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse.Click
        ' The folder is picked and stored in My.Settings by the module, then copied into the text
        ' box.
        moduleP3Dbf.P3ExportDbfFolder()

        Me.txtExportDbfFileLocations.Text = My.Settings.P3ExportDirectory

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    Private Sub LoadExportSettings()

        With My.Settings
            txtExportDbfFileLocations.Text = .P3ExportDirectory

            ' Any stored value that matches no known method falls back to the No WBS option.
            Select Case .P3ExportWbsMethod
                Case P3WbsMethod.NoWbs
                    rbnNoWbsExported.Checked = True
                Case P3WbsMethod.DalreliaWbs
                    rbnUseDalreliaWBS.Checked = True
                Case P3WbsMethod.BandHeirarchy
                    rbnGenerateWbsFromBand.Checked = True
                Case Else
                    rbnNoWbsExported.Checked = True
            End Select

            Me.txtWbsSeparatorChar.Text = Strings.Left(.P3ExportWbsSeparator, 1)
        End With
    End Sub

    Private Sub SaveExportSettings()

        With My.Settings
            .P3ExportDirectory = Me.txtExportDbfFileLocations.Text

            ' If no radio button is checked, the stored method is left unchanged.
            If rbnNoWbsExported.Checked Then
                .P3ExportWbsMethod = P3WbsMethod.NoWbs
            ElseIf rbnUseDalreliaWBS.Checked Then
                .P3ExportWbsMethod = P3WbsMethod.DalreliaWbs
            ElseIf rbnGenerateWbsFromBand.Checked Then
                .P3ExportWbsMethod = P3WbsMethod.BandHeirarchy
            End If

            ' Only the first character is kept, and an empty box stores an empty separator.
            .P3ExportWbsSeparator = Strings.Left(Me.txtWbsSeparatorChar.Text, 1)
        End With

    End Sub

    Private Sub txtWbsSeparatorChar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWbsSeparatorChar.KeyPress
        ' Enter is swallowed and moves focus to the directory box. Escape restores the saved
        ' separator. Backspace and all other keys get default handling.
        If e.KeyChar = Chr(13) Then ' 13=Enter
            e.Handled = True
            Me.txtExportDbfFileLocations.Focus()
        ElseIf e.KeyChar = ChrW(Keys.Back) Then ' Backspace
            '' Backspace
            Exit Sub
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then '' Escape
            Me.txtWbsSeparatorChar.Text = Strings.Left(My.Settings.P3ExportWbsSeparator, 1)
            e.Handled = True
            Me.txtExportDbfFileLocations.Focus()
        End If
    End Sub

    Private Sub txtExportDbfFileLocations_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExportDbfFileLocations.KeyPress
        ' Enter only moves focus to the Export button and does not start the export. Escape
        ' discards edits by reloading the saved directory.
        If e.KeyChar = Chr(13) Then ' 13=Enter
            e.Handled = True
            Me.btnExport.Focus()
        ElseIf e.KeyChar = ChrW(Keys.Back) Then ' Backspace
            '' Backspace
            Exit Sub
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then '' Escape
            Me.txtExportDbfFileLocations.Text = My.Settings.P3ExportDirectory
            e.Handled = True
            Me.btnExport.Focus()
        End If
    End Sub
End Class
