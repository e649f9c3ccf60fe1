''' <summary>
''' Shows a project's relationships in a read-only grid and exports them to a comma-separated text
''' file. Each constructor builds a "Links" DataTable with CreateTableLinks and fills it from a
''' relationship collection with AddLinks. It then adds the table to a DataSet named after the
''' project and binds the grid to it, keeping the collection itself in mLinks. The Save button
''' derives a file name and folder from the project name and user settings. SaveCsvFileAs then
''' writes the header line and one row per relationship from mLinks. Cell-based column sizing is off
''' during binding and restored when the form is shown.
''' </summary>
Public Class frmTableLinks
    Private mProject As cDalreliaProject
    Private mDalreliaDS As DataSet
    Private mTableLinks As DataTable
    Private mLinks As colRelationships
    Private bGridViewLoaded As Boolean = False

    Sub New(ByVal pProject As cDalreliaProject)
        ' This call is required by the designer.
        InitializeComponent()

        mDalreliaDS = New DataSet(pProject.Name)
        mProject = pProject

        ' Builds mTableLinks without adding it to the DataSet; that happens below, once the rows
        ' are in.
        CreateTableLinks(mDalreliaDS)
        ' The export writes from mLinks rather than from the grid table, so later changes to this
        ' collection reach the file but not the grid.
        AddLinks(pProject.Relationships)
        mLinks = pProject.Relationships
        dgvLinks.AutoResizeColumns()
        dgvLinks.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

        mDalreliaDS.Tables.Add(mTableLinks)

        ' Under Mono a grid that sizes its columns by their cells fails while binding adds them
        ' (here and again as its window is made), so the columns are sized once it is shown.
        dgvLinks.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        Me.dgvLinks.DataSource = mDalreliaDS
        dgvLinks.DataMember = "Links"
        dgvLinks.AllowUserToResizeColumns = True
        ' Indexes follow the column order in CreateTableLinks (0 LinkID, 1 PredID, 3 Type, 4 Lag);
        ' SuccID and Slack keep their default widths.
        dgvLinks.Columns(0).Width = 100
        dgvLinks.Columns(1).Width = 700
        dgvLinks.Columns(3).Width = 200
        dgvLinks.Columns(4).Width = 200
        Refresh()
    End Sub


    ''' <summary>
    ''' Same as the other constructor but shows the given collection, which may be Nothing: AddLinks
    ''' then adds no rows, and a later export fails inside SaveCsvFileAs and is reported by its
    ''' message box.
    ''' </summary>
    Sub New(ByVal pProject As cDalreliaProject, ByVal pLinks As colRelationships)

        ' This call is required by the designer.
        InitializeComponent()

        mDalreliaDS = New DataSet(pProject.Name)
        mProject = pProject

        CreateTableLinks(mDalreliaDS)
        AddLinks(pLinks)
        mLinks = pLinks
        dgvLinks.AutoResizeColumns()
        dgvLinks.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

        mDalreliaDS.Tables.Add(mTableLinks)

        dgvLinks.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        Me.dgvLinks.DataSource = mDalreliaDS
        dgvLinks.DataMember = "Links"
        dgvLinks.AllowUserToResizeColumns = True
        dgvLinks.Columns(0).Width = 100
        dgvLinks.Columns(1).Width = 700
        dgvLinks.Columns(3).Width = 200
        dgvLinks.Columns(4).Width = 200
        Refresh()
    End Sub
    ''' <summary>
    ''' Values are set while each row is still detached, which the read-only columns allow. LinkID
    ''' is the primary key, so two relationships with the same ID make Rows.Add throw
    ''' ConstraintException and stop the constructor.
    ''' </summary>
    Private Sub AddLinks(ByVal pLinks As colRelationships)
        If pLinks Is Nothing Then
            Exit Sub
        End If

        For Each lnk As cRelationship In pLinks.RelationsList
            Dim newdr As DataRow = mTableLinks.NewRow()

            newdr("LinkID") = lnk.ID
            newdr("PredID") = lnk.Predecessor.ID
            newdr("SuccID") = lnk.Successor.ID
            newdr("Type") = lnk.RelationShipTypeName
            newdr("Lag") = lnk.LagDays
            newdr("Slack") = lnk.FreeSlackDays

            mTableLinks.Rows.Add(newdr)
        Next       ' lnk
    End Sub
    ''' <summary>
    ''' Stores the new table in mTableLinks and marks every column read-only so the grid cannot edit
    ''' it; the caller adds it to the DataSet.
    ''' </summary>
    Private Sub CreateTableLinks(ByVal pDataSet As DataSet)

        ' Create a new DataTable
        Dim col0 As New DataColumn("LinkID", GetType(System.String))
        Dim col1 As New DataColumn("PredID", GetType(System.Int64))
        Dim col2 As New DataColumn("SuccID", GetType(System.Int64))
        Dim col3 As New DataColumn("Type", GetType(System.String))
        Dim col4 As New DataColumn("Lag", GetType(System.Int64))
        Dim col5 As New DataColumn("Slack", GetType(System.Int64))

        col0.ReadOnly = True
        col0.Caption = "ID"
        col0.AllowDBNull = False
        col0.Unique = True
        col0.AutoIncrement = False

        col1.ReadOnly = True
        col1.Caption = "Pred #"
        col1.AllowDBNull = False
        col1.Unique = False
        col1.AutoIncrement = False

        col4.ReadOnly = True
        col4.Caption = "Succ #"

        col2.ReadOnly = True
        col2.Caption = "Type"
        col2.AllowDBNull = False
        col2.Unique = False
        col2.AutoIncrement = False

        col3.ReadOnly = True
        col3.Caption = "Lag"
        col3.AllowDBNull = True
        col3.Unique = False
        col3.AutoIncrement = False

        col5.ReadOnly = True
        col5.Caption = "Slack"
        col5.AllowDBNull = True
        col5.Unique = False
        col5.AutoIncrement = False

        col5.ReadOnly = True

        mTableLinks = New DataTable("Links")
        mTableLinks.Columns.AddRange(New DataColumn() {col0, col1, col2, col3, col4, col5})
        mTableLinks.PrimaryKey = New DataColumn() {mTableLinks.Columns(0)}

    End Sub

    ''' <summary>
    ''' Suggests the project's file name plus _Links.txt, or DalreliaLinks.txt when the project name
    ''' has fewer than 5 characters. The folder is the last project file path if one is set.
    ''' Otherwise it is the default project path, which is built under My Documents and written back
    ''' to settings when it is empty.
    ''' </summary>
    Private Sub btnSaveCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCSV.Click
        Dim pName As String

        If mProject.Name.Length < 5 Then
            pName = "DalreliaLinks.txt"
        Else
            pName = GetFileNameFromProjectName(mProject) & "_Links.txt"
        End If

        Dim pPath As String

        If Not (My.Settings.DalreLiaProjectLastFilePath = "") Then
            pPath = My.Settings.DalreLiaProjectLastFilePath
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                'Set path for Dalrelia Project files (function) 
                pPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "" + "\" + My.Settings.DalreliaProjectDefaultDirectory 'FolderName
                My.Settings.DalreliaProjectDefaultPath = pPath

            End If
            pPath = My.Settings.DalreliaProjectDefaultPath
        End If
        SaveCsvFileAs(pPath, pName)
    End Sub

    ''' <summary>
    ''' Creates the folder if needed, then lets the user confirm or change the name; nothing is
    ''' written if the dialog is cancelled. An existing file is overwritten, not appended to.
    ''' </summary>
    Public Sub SaveCsvFileAs(ByVal pPath As String, ByVal pFileName As String)
        Dim pStream As IO.StreamWriter = Nothing
        Dim pFile As IO.FileInfo
        If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
            My.Computer.FileSystem.CreateDirectory(pPath)

            If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        Me.SaveCSVFileDialog.InitialDirectory = pPath
        Me.SaveCSVFileDialog.DefaultExt = "txt"
        Me.SaveCSVFileDialog.FileName = pFileName

        Me.SaveCSVFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        Dim pRes As DialogResult = Me.SaveCSVFileDialog.ShowDialog()
        If pRes = Windows.Forms.DialogResult.OK Then
            Dim pSaveFileName As String = Me.SaveCSVFileDialog.FileName
            pFile = My.Computer.FileSystem.GetFileInfo(pSaveFileName)
            ' On any error the full exception text is shown and the success message is skipped.
            ' Finally still closes the stream, so a partly written file can remain.
            Try
                pStream = New IO.StreamWriter(pSaveFileName)
                WriteBandHeader(pStream)
                WriteLinks(Me.mLinks, pStream)

            Catch ex As Exception
                MessageBox.Show(ex.ToString)
                Exit Sub
            Finally
                If pStream IsNot Nothing Then
                    pStream.Close()
                End If
            End Try
            MessageBox.Show("Links saved to " & pSaveFileName)

        End If
    End Sub
    ''' <summary>
    ''' Writes a running number from 1, then ID, predecessor, successor, type name, lag and free
    ''' slack, joined by commas in the WriteBandHeader order. The third relationship, with
    ''' predecessor 12, successor 15, lag 2 and slack 0, gives 3,ID,12,15,type,2,0.
    ''' </summary>
    Public Sub WriteLinks(ByVal pLinks As colRelationships, ByVal pStream As IO.StreamWriter)

        Dim i As Integer = 1
        For Each lk As cRelationship In pLinks.RelationsList
            With lk
                pStream.Write(i & "," & .ID & ",")
                pStream.Write(.Predecessor.ID & "," & .Successor.ID & ",")
                pStream.Write(.RelationShipTypeName & "," & .LagDays & ",")
                pStream.WriteLine(.FreeSlackDays)
            End With
            i = i + 1
        Next
    End Sub
    Public Sub WriteBandHeader(ByVal pStream As IO.StreamWriter)
        With pStream
            .WriteLine("Number,ID,PredID,SuccID,Type,Lag,Slack")
        End With
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmTableLinks_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' save dialog size/location/settings
        SaveDialogSettingsToFile(Me)

    End Sub

    ''' <summary>
    ''' Turns cell-based column sizing back on now that binding in the constructor is done and the
    ''' window exists.
    ''' </summary>
    Private Sub frmTableLinks_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        dgvLinks.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Private Sub frmTableLinks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centring happens before the saved dialog settings are loaded, so whatever that call
        ' applies lands on top of it.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        Me.Text = "P:" & mProject.ID.ToString() & "-Relationships Table"
        LoadDialogSettingsFromFile(Me, True, False, True)

        ' Checked after the settings are loaded, so the pin image matches the TopMost value then
        ' in effect (PushpinHS2 pinned, PushpinHS1 not).
        If Me.TopMost Then
            Me.btnTopmost.Image = My.Resources.PushpinHS2
        Else
            Me.btnTopmost.Image = My.Resources.PushpinHS1
        End If

    End Sub

    Private Sub dgvLinks_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgvLinks.Paint
        If Not Me.bGridViewLoaded Then
            Me.bGridViewLoaded = True

        End If

    End Sub

    ' set topmost
    Private Sub btnTopmost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopmost.Click
        If Me.TopMost Then
            Me.TopMost = False
            Me.btnTopmost.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            Me.btnTopmost.Image = My.Resources.PushpinHS2
        End If
    End Sub
End Class
