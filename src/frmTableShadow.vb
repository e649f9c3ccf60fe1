''' <summary>
''' Compares the project with its shadow project through a set of tables that cDataSetShadow builds
''' when the window loads, and shows one table at a time in a grid chosen from a combo box. Without
''' a shadow project the dataset stays Nothing, the combo stays empty and both exports are disabled.
''' Load selects a table only after the loaded flag is set, so that selection binds the grid through
''' the combo's change handler. The shared save-folder and CSV-writing helpers here are also called
''' by the resources table window.
''' </summary>
Public Class frmTableShadow

    Private mProject As cDalreliaProject
    ''' <summary>
    ''' The comparison of the project with its shadow (baseline) project, built when the window
    ''' opens: full band, activity and link tables of both, and the early, delayed, added and
    ''' deleted activities, bands and links.
    ''' </summary>
    Private mShadowDataSet As DataSet
    Private bFormLoaded As Boolean

    Public Sub New(ByVal pProject As cDalreliaProject)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Keeps the combo's change handler from binding the grid while Load is still filling the
        ' list.
        bFormLoaded = False
        mProject = pProject
    End Sub

    Private Sub frmTableShadow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ofMain IsNot Nothing Then
            Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
            Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        End If
        LoadDialogSettingsFromFile(Me, True, True, True)
        Me.Text = "P:" & mProject.ID.ToString & "-Shadow Project Table"

        If mProject.mShadowProject Is Nothing Then
            MsgBox("No Shadow Project is open." & vbCrLf & "Open one with File > Open Shadow Project.", MsgBoxStyle.Information)
        Else
            mShadowDataSet = New cDataSetShadow(mProject).ShadowDataSet
        End If

        cboTables.Items.Clear()
        If mShadowDataSet IsNot Nothing Then
            For Each lTable As DataTable In mShadowDataSet.Tables
                cboTables.Items.Add(lTable.TableName)
            Next
        End If
        btnSaveXML.Enabled = mShadowDataSet IsNot Nothing
        btnSaveCSV.Enabled = mShadowDataSet IsNot Nothing
        btnGotoActivity.Enabled = False

        ' Set before a table is chosen so that the selection below fires the change handler and
        ' binds the grid.
        bFormLoaded = True
        ' The activities that moved are what a shadow comparison is opened for.
        If cboTables.Items.Contains("ActivitiesDelay") Then
            cboTables.SelectedItem = "ActivitiesDelay"
        ElseIf cboTables.Items.Count > 0 Then
            cboTables.SelectedIndex = 0
        End If
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Function SelectedTable() As DataTable
        If mShadowDataSet Is Nothing Then Return Nothing
        If cboTables.SelectedItem Is Nothing Then Return Nothing
        ' The name indexer of DataTableCollection returns Nothing for a name it does not hold, so
        ' callers still check the result.
        Return mShadowDataSet.Tables(CStr(cboTables.SelectedItem))
    End Function

    Private Sub cboTables_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTables.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub
        Dim lTable As DataTable = SelectedTable()
        dgvShadow.DataSource = lTable
        If lTable Is Nothing Then
            lblRows.Text = "0 Rows"
            btnGotoActivity.Enabled = False
        Else
            lblRows.Text = lTable.Rows.Count.ToString & " Rows"
            ' Only tables of activities can go to an activity on the chart.
            btnGotoActivity.Enabled = lTable.Columns.Contains("TaskID") And Not lTable.TableName.StartsWith("Shadow")
        End If
    End Sub

    ''' <summary>
    ''' Scrolls the chart to the activity of the selected row.
    ''' </summary>
    Private Sub btnGotoActivity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGotoActivity.Click, dgvShadow.CellDoubleClick
        ' A double-click in the grid also lands here, so the button's state, which is set for each
        ' table, decides whether the handler may act.
        If Not btnGotoActivity.Enabled Then Exit Sub
        If dgvShadow.CurrentRow Is Nothing Then Exit Sub
        Dim lValue As Object = dgvShadow.CurrentRow.Cells("TaskID").Value
        If lValue Is Nothing OrElse TypeOf lValue Is DBNull Then Exit Sub
        Dim lTask As cTask = mProject.Tasks.Item(CLng(lValue))
        If lTask Is Nothing Then
            ' A TaskID from the table that the project's task list does not resolve gets a message
            ' instead of a chart jump.
            MsgBox("Activity " & lValue.ToString & " is not in the project", MsgBoxStyle.Information)
        Else
            mProject.ProjChart.GoToActivity(lTask)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The folder the project was last saved in, else the default project folder.
    ''' </summary>
    Friend Shared Function TableFilePath() As String
        If My.Settings.DalreLiaProjectLastFilePath <> "" Then Return My.Settings.DalreLiaProjectLastFilePath
        If My.Settings.DalreliaProjectDefaultPath = "" Then
            ' The default path is built once, as the Documents folder, a backslash and the
            ' configured directory name, and is stored back in the setting so later calls reuse
            ' it.
            My.Settings.DalreliaProjectDefaultPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
        End If
        Return My.Settings.DalreliaProjectDefaultPath
    End Function

    ''' <summary>
    ''' Writes every table of the comparison (with its schema) to one XML file.
    ''' </summary>
    Private Sub btnSaveXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveXML.Click
        If mShadowDataSet Is Nothing Then Exit Sub
        SaveXMLFileDialog.InitialDirectory = TableFilePath()
        SaveXMLFileDialog.DefaultExt = "xml"
        SaveXMLFileDialog.FileName = GetFileNameFromProjectName(mProject) & "_Shadow.xml"
        SaveXMLFileDialog.Filter = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*"
        If SaveXMLFileDialog.ShowDialog = DialogResult.OK Then
            Try
                mShadowDataSet.WriteXml(SaveXMLFileDialog.FileName, XmlWriteMode.WriteSchema)
                MessageBox.Show("Shadow Project tables saved to " & SaveXMLFileDialog.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub btnSaveCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCSV.Click
        Dim lTable As DataTable = SelectedTable()
        If lTable Is Nothing Then Exit Sub
        SaveCSVFileDialog.InitialDirectory = TableFilePath()
        SaveCSVFileDialog.DefaultExt = "txt"
        ' Only the table in view is exported, and the file is named after the project and the
        ' table, so exporting ActivitiesDelay gives a name ending in _ActivitiesDelay.txt.
        SaveCSVFileDialog.FileName = GetFileNameFromProjectName(mProject) & "_" & lTable.TableName & ".txt"
        SaveCSVFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If SaveCSVFileDialog.ShowDialog = DialogResult.OK Then
            Try
                ' Using closes the file even when a write throws; the Catch then shows the error.
                Using lWriter As New IO.StreamWriter(SaveCSVFileDialog.FileName)
                    WriteDataTableCsv(lTable, lWriter)
                End Using
                MessageBox.Show(lTable.TableName & " saved to " & SaveCSVFileDialog.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' One header line of column names, then one line per row, values separated by commas. A
    ''' value holding a comma, a quote or a line break is quoted, with its quotes doubled.
    ''' </summary>
    Friend Shared Sub WriteDataTableCsv(ByVal pTable As DataTable, ByVal pWriter As IO.TextWriter)
        ' Shared and taking any TextWriter, so the resources window can write two tables into one
        ' stream. The field list is reused and cleared for each row.
        Dim lFields As New List(Of String)
        For Each lColumn As DataColumn In pTable.Columns
            ' Header names go through the same quoting as values.
            lFields.Add(CsvField(lColumn.ColumnName))
        Next
        pWriter.WriteLine(String.Join(",", lFields))
        For Each lRow As DataRow In pTable.Rows
            lFields.Clear()
            For Each lColumn As DataColumn In pTable.Columns
                If lRow.IsNull(lColumn) Then
                    lFields.Add("")
                ElseIf TypeOf lRow(lColumn) Is Date Then
                    ' Dates are turned into text by DateToText rather than by the invariant
                    ' conversion used for the other values.
                    lFields.Add(CsvField(DateToText(CDate(lRow(lColumn)))))
                Else
                    ' The invariant culture keeps a decimal point, so a Single of 1.5 is written
                    ' as 1.5 under every culture rather than as a quoted 1,5 where the decimal
                    ' separator is a comma.
                    lFields.Add(CsvField(Convert.ToString(lRow(lColumn), Globalization.CultureInfo.InvariantCulture)))
                End If
            Next
            pWriter.WriteLine(String.Join(",", lFields))
        Next
    End Sub

    ''' <summary>
    ''' Quotes a field only when it holds a comma, a quote, a CR or an LF, and doubles the quotes
    ''' inside it, so say "hi", x becomes "say ""hi"", x"; any other value is returned unchanged.
    ''' </summary>
    Friend Shared Function CsvField(ByVal pValue As String) As String
        If pValue.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Return """" & pValue.Replace("""", """""") & """"
        End If
        Return pValue
    End Function

End Class
