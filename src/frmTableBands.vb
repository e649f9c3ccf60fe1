' Shows a project's bands in a grid bound to an in-memory DataSet table, exports them to a
' comma-separated text file, and can send the project chart to the selected band. The constructor
' builds the "Bands" table schema with CreateTableBands, fills it from the band collection with
' AddBands, and then binds the grid to it. The band collection itself is kept in mBands, and both
' the export and the row-to-band lookup read it, not the table. Selecting a row stores the
' matching band in btnGotoBand.Tag for the Go To button. Load centres the window over ofMain and
' loads dialog settings, and closing saves them.
Option Explicit On
Imports System.IO
Imports System.Data

Public Class frmTableBands
    ''' <summary>
    ''' Supplies the DataSet name, the window title, the export file name and the chart that
    ''' GotoBand is called on.
    ''' </summary>
    Private mProject As cDalreliaProject
    Private mDalreliaDS As DataSet
    Private mTableBands As DataTable
    ''' <summary>
    ''' The live band collection, which CSV export and ID lookups use. Edits made in the grid's
    ''' editable columns stay in mTableBands and do not reach the export.
    ''' </summary>
    Private mBands As colBands
    Private bGridViewLoaded As Boolean = False
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pBands As colBands)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mDalreliaDS = New DataSet(pProject.Name)
        mProject = pProject
        ' CreateTableBands must run first because AddBands writes into mTableBands, which is
        ' Nothing until the schema is built.
        Call CreateTableBands(mDalreliaDS)
        Call AddBands(pBands)
        mBands = pBands

        dgvBands.MultiSelect = False
        dgvBands.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvBands.AutoResizeColumns()
        dgvBands.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

        ' The table must belong to the DataSet before binding, because DataMember "Bands" is
        ' resolved by table name within mDalreliaDS.
        mDalreliaDS.Tables.Add(mTableBands)

        ' Under Mono a grid that sizes its columns by their cells fails while binding adds them
        ' (here and again as its window is made), so the columns are sized once it is shown.
        dgvBands.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        ' Binding creates one grid column per table column in table order, so index 0 is BandID, 1
        ' BandName, 3 Start and 4 Finish. Reordering the columns in CreateTableBands changes which
        ' widths apply below and which cell the selection code reads as the ID.
        dgvBands.DataSource = mDalreliaDS
        dgvBands.DataMember = "Bands"
        dgvBands.AllowUserToResizeColumns = True
        dgvBands.Columns.Item(0).Width = 100
        dgvBands.Columns.Item(1).Width = 700
        dgvBands.Columns.Item(3).Width = 200
        dgvBands.Columns.Item(4).Width = 200
        Call Me.Refresh()
    End Sub

    ''' <summary>
    ''' Each band becomes one table row. A missing parent is stored as 0 rather than DBNull, and
    ''' only the .Date of each span end is kept. Because BandID is the primary key, two bands with
    ''' the same ID make Rows.Add throw.
    ''' </summary>
    Private Sub AddBands(ByVal pBands As colBands)
        Dim vRow As DataRow
        If pBands Is Nothing Then Exit Sub

        For Each vBand As cBand In pBands.BandList
            vRow = mTableBands.NewRow
            vRow("BandID") = vBand.ID
            vRow("BandName") = vBand.Name
            vRow("RowID") = vBand.ChartRow.ID
            vRow("Start") = vBand.SpanStart.Date
            vRow("Finish") = vBand.SpanEnd.Date
            vRow("Frozen") = vBand.Frozen
            vRow("SubBands") = vBand.SubBands.Count
            If vBand.ParentBand Is Nothing Then
                vRow("ParentID") = 0
            Else
                vRow("ParentID") = vBand.ParentBand.ID
            End If
            vRow("LocalActivities") = vBand.Tasks.Count
            vRow("TotalActivities") = vBand.TotalTasks
            mTableBands.Rows.Add(vRow)
        Next
    End Sub
    ''' <summary>
    ''' Defines the ten columns and their captions. Only BandName, RowID and Frozen are left
    ''' editable, and Frozen keeps the DataColumn defaults for nulls and uniqueness.
    ''' </summary>
    Private Sub CreateTableBands(ByVal pDataSet As DataSet)
        Dim colBandID, colRowID, colStart, colFinish, colSubBands, colParentBands, colLocalActivities, colTotalActivities As DataColumn
        Dim colBandName As DataColumn
        Dim colFrozen As DataColumn

        'column setup and is added to the mDataTable
        colBandID = New DataColumn("BandID", GetType(System.Int64))
        colBandName = New DataColumn("BandName", GetType(System.String))
        colRowID = New DataColumn("RowID", GetType(System.Int64))
        colStart = New DataColumn("Start", GetType(System.DateTime))
        colFinish = New DataColumn("Finish", GetType(System.DateTime))
        colFrozen = New DataColumn("Frozen", GetType(System.Boolean))
        colSubBands = New DataColumn("SubBands", GetType(System.Int32))
        colParentBands = New DataColumn("ParentID", GetType(System.Int64))
        colLocalActivities = New DataColumn("LocalActivities", GetType(System.Int32))
        colTotalActivities = New DataColumn("TotalActivities", GetType(System.Int32))

        '---define properties for Band table-------------------
        colBandID.ReadOnly = True
        colBandID.Caption = "ID"
        colBandID.AllowDBNull = False
        colBandID.Unique = True
        colBandID.AutoIncrement = False
        colBandName.Caption = "Name"
        colBandName.ReadOnly = False
        colBandName.AllowDBNull = False
        colBandName.Unique = False
        colRowID.ReadOnly = False
        colRowID.Caption = "RowID"
        colRowID.AllowDBNull = False
        colRowID.Unique = False
        colRowID.AutoIncrement = False
        colFrozen.ReadOnly = False
        colFrozen.Caption = "Frozen"
        colStart.ReadOnly = True
        colStart.Caption = "Start"
        colStart.AllowDBNull = False
        colStart.Unique = False
        colStart.AutoIncrement = False
        colFinish.ReadOnly = True
        colFinish.Caption = "Finish"
        colFinish.AllowDBNull = False
        colFinish.Unique = False
        colFinish.AutoIncrement = False
        colSubBands.ReadOnly = True
        colSubBands.Caption = "Sub Bands"
        colSubBands.AllowDBNull = True
        colSubBands.Unique = False
        colSubBands.AutoIncrement = False
        colParentBands.ReadOnly = True
        colParentBands.Caption = "Parent ID"
        colParentBands.AllowDBNull = True
        colParentBands.Unique = False
        colParentBands.AutoIncrement = False
        colLocalActivities.ReadOnly = True
        colLocalActivities.Caption = "Local Activities"
        colLocalActivities.AllowDBNull = True
        colLocalActivities.Unique = False
        colLocalActivities.AutoIncrement = False
        colTotalActivities.ReadOnly = True
        colTotalActivities.Caption = "Total Activities"
        colTotalActivities.AllowDBNull = True
        colTotalActivities.Unique = False
        colTotalActivities.AutoIncrement = False

        mTableBands = New DataTable("Bands")
        mTableBands.Columns.AddRange(New DataColumn() {colBandID, colBandName, colRowID, colStart, colFinish, colFrozen, colSubBands, colParentBands, colLocalActivities, colTotalActivities})
        ' BandID becomes the key, so rows are unique by ID, matching the lookup by ID in mBands.
        mTableBands.PrimaryKey = New DataColumn() {mTableBands.Columns(0)}
    End Sub
    ''' <summary>
    ''' Picks a suggested file name and folder before the save dialog opens. A project name shorter
    ''' than 5 characters falls back to "DalreliaBands.txt". For example, a 5-character name such as
    ''' "Alpha" instead gets GetFileNameFromProjectName's result plus "_Bands.txt". The folder is
    ''' the last-used path if one is set. Otherwise it is the default path, which is built from the
    ''' Personal folder plus the default directory the first time and then stored in the settings.
    ''' </summary>
    Private Sub btnSaveCSV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveCSV.Click
        Dim vPath As String
        Dim vfileName As String

        Dim vNameLen As Integer
        vNameLen = mProject.Name.Length
        If vNameLen < 5 Then
            vfileName = "DalreliaBands.txt"
        Else
            vfileName = GetFileNameFromProjectName(mProject) + "_Bands.txt"
        End If

        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            vPath = My.Settings.DalreLiaProjectLastFilePath
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                vPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" + My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = vPath
            End If
            vPath = My.Settings.DalreliaProjectDefaultPath
        End If
        SaveCsvFileAs(vPath, vfileName)
    End Sub
    ''' <summary>
    ''' Makes sure the folder exists, creating it if needed, and stops with a message if it is still
    ''' missing afterwards. The file is written only when the dialog returns OK.
    ''' </summary>
    Public Sub SaveCsvFileAs(ByVal pPath As String, ByVal pFileName As String)
        Dim vOut As System.IO.StreamWriter = Nothing

        ' Determine whether the directory exists.
        If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            ' Determine whether the directory exists.
            If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
                MsgBox("Unable to Create Directory:" + vbCrLf + pPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        SaveCSVFileDialog.InitialDirectory = pPath
        SaveCSVFileDialog.DefaultExt = "txt"
        SaveCSVFileDialog.FileName = pFileName
        SaveCSVFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If SaveCSVFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim vFile As String = SaveCSVFileDialog.FileName
            Dim vInfo As FileInfo = My.Computer.FileSystem.GetFileInfo(vFile)
            Try
                vOut = New StreamWriter(vFile)
                Call WriteBandHeader(vOut)
                Call WriteBands(mBands, vOut)
                ' The Finally block closes the writer again so the file is released even if a
                ' write throws. A StreamWriter may be closed more than once. Errors are shown in a
                ' message box rather than passed to the caller.
                vOut.Close()
                MessageBox.Show("Bands saved to " + vFile)
            Catch ex As Exception
                MessageBox.Show(ex.ToString())
            Finally
                If vOut IsNot Nothing Then vOut.Close()
            End Try
        End If 'FileDialog.ShowDialog = DialogResult.OK
    End Sub
    ''' <summary>
    ''' Writes one line per band, with the same 16 fields in the same order as WriteBandHeader. The
    ''' counter i gives a 1-based sequence number. The band name is written without quoting.
    ''' </summary>
    Public Sub WriteBands(ByVal pBands As colBands, ByVal pStream As StreamWriter)
        Dim i As Integer = 1
        If pBands Is Nothing Then Exit Sub

        For Each vBand As cBand In pBands.BandList
            With vBand
                pStream.Write(i.ToString + "," + .ID.ToString + "," + .Name + ",")
                pStream.Write(.ChartRow.ID.ToString + ",")
                ' Unlike the grid, which keeps only .Date, the export formats the span ends
                ' through MainModule.DateToText.
                pStream.Write(MainModule.DateToText(.SpanStart) + "," + MainModule.DateToText(.SpanEnd) + ",")

                If .Frozen = True Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If
                pStream.Write(.SubBands.Count.ToString + ",")
                If Not .ParentBand Is Nothing Then
                    pStream.Write(.ParentBand.ID.ToString + ",")
                Else
                    pStream.Write("0,")
                End If

                pStream.Write(.Tasks.Count.ToString + ",")
                pStream.Write(.TotalTasks.ToString + ",")
                ' All assignment IDs go into one quoted field, with the closing quote and
                ' separator written after the last ID. For example, IDs 4 and 9 give "4,9", in the
                ' file. With no assignments, a lone comma leaves the field empty.
                If .ResourceAssignments.Count > 0 Then
                    Dim vCount As Integer = 0
                    Dim vStuff As Integer = .ResourceAssignments.Count
                    pStream.Write("""")
                    For Each vA As cResourceAssignment In .ResourceAssignments.ResourceAssignmentList
                        pStream.Write(vA.ID.ToString)
                        vCount = vCount + 1
                        If vCount = vStuff Then
                            pStream.Write(""",")
                        Else
                            pStream.Write(",")
                        End If

                    Next
                Else
                    pStream.Write(",")
                End If
                pStream.Write(.PlannedBandValue.ToString + ",")
                pStream.Write(.EarnedBandValue.ToString + ",")
                pStream.Write(.ActualBandCost.ToString + ",")
                pStream.WriteLine(.AccrualMethodName)
            End With
            i = i + 1
        Next
    End Sub
    ''' <summary>
    ''' Must stay in step with the field order written by WriteBands.
    ''' </summary>
    Public Sub WriteBandHeader(ByVal pStream As StreamWriter)
        With pStream
            .WriteLine("Number,BandID,BandName,RowID,SpanStart,SpanFinish,Frozen,SubBands,ParentID,LocalActivities,TotalActivities,ResourceAssignments,PlannedBandValue,EarnedBandValue,ActualBandCost,AccrualMethod")
        End With
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmTableBands_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    ''' <summary>
    ''' Switches back on the AllCells sizing that the constructor turned off, so from now on the
    ''' columns size to their cells instead of the fixed widths.
    ''' </summary>
    Private Sub frmTableBands_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        dgvBands.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Private Sub frmTableBands_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the form over ofMain. For example, with Top 100, Height 600 and this form's
        ' Height 200, the result is 100 + 300 - 100 = 300. The divisions give Double values, which
        ' are converted back to Integer on assignment.
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        Me.Text = "P:" + mProject.ID.ToString + "-Bands Table"
        ' Runs after the centring and the title are set.
        Call LoadDialogSettingsFromFile(Me, True, True, True)

        ' Checked after the settings are loaded, so the pin image matches whatever TopMost value
        ' those settings produced.
        If Me.TopMost = True Then
            Me.btnTopmost.Image = My.Resources.PushpinHS2
        Else
            Me.btnTopmost.Image = My.Resources.PushpinHS1
        End If
    End Sub
    Private Sub dgvBands_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgvBands.Paint
        If Not bGridViewLoaded Then
            bGridViewLoaded = True
        End If
    End Sub

    ''' <summary>
    ''' Both row enter and row leave only enable the button. Disabling it when nothing is selected
    ''' is handled in dgvBands_SelectionChanged.
    ''' </summary>
    Private Sub dgvTasks_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvBands.RowEnter
        btnGotoBand.Enabled = True
    End Sub
    Private Sub dgvTasks_RowLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvBands.RowLeave
        btnGotoBand.Enabled = True
    End Sub

    Private Sub btnGotoBand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoBand.Click
        Dim vBand As cBand
        If TypeOf btnGotoBand.Tag Is cTask Then
            vBand = CType(btnGotoBand.Tag, cBand)
            mProject.ProjChart.GotoBand(vBand)
        ElseIf dgvBands.SelectedRows.Count > 0 Then
            Dim vRow As DataGridViewRow
            Dim vCell As DataGridViewCell
            Dim vBandID As Long
            vRow = dgvBands.SelectedRows(0)
            If vRow Is Nothing Then Exit Sub
            vCell = vRow.Cells(0) 'get cell used for pointer
            If TypeOf vCell.Value Is DBNull Then Exit Sub
            vBandID = CType(vCell.Value, Long)
            vBand = mBands.Item(vBandID)
            If vBand Is Nothing = False Then
                btnGotoBand.Tag = vBand
                mProject.ProjChart.GotoBand(vBand)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the button's state and Tag in step with the selection. With MultiSelect off,
    ''' SelectedRows(0) is the only selected row. If the lookup finds no band, the previous Tag is
    ''' kept.
    ''' </summary>
    Private Sub dgvBands_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvBands.SelectionChanged
        Dim vRow As DataGridViewRow
        Dim vCell As DataGridViewCell
        Dim vBandID As Long
        Dim vBand As cBand
        If dgvBands.SelectedRows.Count > 0 Then
            btnGotoBand.Enabled = True
            vRow = dgvBands.SelectedRows(0)
            If vRow Is Nothing Then Exit Sub
            vCell = vRow.Cells(0) 'get cell used for pointer
            If TypeOf vCell.Value Is DBNull Then Exit Sub
            vBandID = CType(vCell.Value, Long)
            vBand = mBands.Item(vBandID)
            If vBand Is Nothing = False Then
                btnGotoBand.Tag = vBand
            End If
        Else
            btnGotoBand.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Toggles TopMost and swaps the image: PushpinHS2 means pinned on top and PushpinHS1 means not
    ''' pinned, matching the choice made on Load.
    ''' </summary>
    Private Sub btnTopmost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTopmost.Click
        If Me.TopMost = True Then
            Me.TopMost = False
            Me.btnTopmost.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            Me.btnTopmost.Image = My.Resources.PushpinHS2
        End If
    End Sub

End Class
