' Shows a project's accounting bands in a tree and in a pair of master-detail grids, and exports
' the project to XML or the bands to comma-separated text. The constructor binds both grids to the
' bands binding source and keeps the project, tasks and bands in fields that the other methods
' read. Load picks date or day-of-project columns from the project's calendar, adds two combo-box
' columns and builds the tree by recursing through sub-bands sorted by start date. Both save
' buttons work out a default folder and file name, then hand them to a method that shows a save
' dialog and writes the file. The text export writes each root band's row and its tasks, then
' recurses depth first through its sub-bands.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Imports System.Diagnostics
Imports System
Imports System.Xml
Imports System.IO

Partial Public Class frmTableAccountingBands
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the form for one project. The cost-accounting data set is initialized from the
    ''' project before any grid is bound, so the tables and relation the bindings name are already
    ''' there when binding happens.
    ''' </summary>
    Sub New(ByVal pProject As cDalreliaProject, ByVal pTasks As colTasks)

        MyBase.New()

        ' This call is required by the designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DsCostAccounting.InitializeData(pProject)
        ' Bound here, once the binding source of the bands is set up.
        dgvBands.DataSource = BandsBindingSource
        ' The task grid binds through the Bands_Tasks relation of the same binding source, so it
        ' shows only the tasks of the band that is current in dgvBands. The two grids then work as
        ' master and detail.
        dgvTasks.DataMember = "Bands_Tasks"
        dgvTasks.DataSource = BandsBindingSource

        ' Stays False until Load finishes without an exception.
        bFormLoaded = False
        mProject = pProject
        mTasks = pTasks
        ' mBands is the same collection as mProject.Bands. btnClose_Click uses it when no band is
        ' selected on the chart.
        mBands = mProject.Bands
    End Sub
    Private Sub frmTableAccountingBands_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Writes this form's dialog settings each time it closes. Load reads them back through
        ' LoadDialogSettingsFromFile.
        Call SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmAccountingBands_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centers the form over ofMain. For example, with ofMain.Top 100, ofMain.Height 800 and a
        ' form height of 400, Top is 100 + 400 - 200 = 300.
        Me.Top = ofMain.Top + ofMain.Height / 2 - (Me.Height / 2)
        Me.Left = ofMain.Left + ofMain.Width / 2 - (Me.Width / 2)
        ' The caption shows the project ID, for example "P:7-Accounting Costs: Bands".
        Me.Text = "P:" & mProject.ID.ToString & "-Accounting Costs: Bands"

        Try

            ' Only the calendar at index 1 decides the layout. When it is Nothing, no column
            ' visibility is changed.
            Dim cal As cCalendar = mProject.ProjSpan.Calendars(1)
            If cal IsNot Nothing Then
                ' A sequential calendar shows day-of-project numbers instead of dates. The band
                ' grid and the task grid switch their start, finish and accrual columns together,
                ' so both grids use the same kind of column.
                If cal.CalendarSequential Then
                    dgvBands.Columns("BandStart").Visible = False
                    dgvBands.Columns("BandStartDayOfProject").Visible = True
                    dgvBands.Columns("BandFinish").Visible = False
                    dgvBands.Columns("BandFinishDayOfProject").Visible = True
                    dgvBands.Columns("BandAccrualDate").Visible = False
                    dgvBands.Columns("BandAccrualDayOfProject").Visible = True
                    dgvTasks.Columns("Start").Visible = False
                    dgvTasks.Columns("StartDayOfProject").Visible = True
                    dgvTasks.Columns("Finish").Visible = False
                    dgvTasks.Columns("FinishDayOfProject").Visible = True
                    dgvTasks.Columns("AccrualDate").Visible = False
                    dgvTasks.Columns("AccrualDayOfProject").Visible = True
                Else
                    dgvBands.Columns("BandStart").Visible = True
                    dgvBands.Columns("BandStartDayOfProject").Visible = False
                    dgvBands.Columns("BandFinish").Visible = True
                    dgvBands.Columns("BandFinishDayOfProject").Visible = False
                    dgvBands.Columns("BandAccrualDate").Visible = True
                    dgvBands.Columns("BandAccrualDayOfProject").Visible = False
                    dgvTasks.Columns("Start").Visible = True
                    dgvTasks.Columns("StartDayOfProject").Visible = False
                    dgvTasks.Columns("Finish").Visible = True
                    dgvTasks.Columns("FinishDayOfProject").Visible = False
                    dgvTasks.Columns("AccrualDate").Visible = True
                    dgvTasks.Columns("AccrualDayOfProject").Visible = False
                End If
            End If

            ' Planned value and actual cost stay editable in the band grid.
            dgvBands.Columns("BandPlannedValue").ReadOnly = False
            dgvBands.Columns("BandActualCost").ReadOnly = False

            dgvBands.MultiSelect = False
            dgvBands.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgvBands.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            dgvBands.VirtualMode = True

            ' Combo column for the accounting method. It stores AccountingMethodID in the row's
            ' BandAccountingMethod field and shows AccountingMethodName.
            Dim cboMethodColumn As New DataGridViewComboBoxColumn
            With cboMethodColumn
                .DataSource = DsCostAccounting.Tables("AccountingMethod")
                .Name = "cboBandAccountingMethod"
                .DataPropertyName = "BandAccountingMethod"
                .ValueMember = "AccountingMethodID"
                .DisplayMember = "AccountingMethodName"
                .HeaderText = "AcntMethod"
                .DropDownWidth = 160
                .Width = 90
                .MaxDropDownItems = 2
                .FlatStyle = System.Windows.Forms.FlatStyle.Flat
                .ReadOnly = False
            End With
            ' Inserts at the index of BandAccrualDate, which pushes that column one place to the
            ' right.
            dgvBands.Columns.Insert(dgvBands.Columns("BandAccrualDate").Index, cboMethodColumn)

            cboMethodColumn = New DataGridViewComboBoxColumn
            With cboMethodColumn
                .DataSource = DsCostAccounting.Tables("AccrualMethodBands")
                .Name = "cboBandAccrualMethod"
                .DataPropertyName = "BandAccrualMethod"
                .ValueMember = "AccrualMethodID"
                .DisplayMember = "AccrualMethodName"
                .HeaderText = "AcrualMethod"
                .DropDownWidth = 160
                .Width = 90
                .MaxDropDownItems = 5
                .FlatStyle = System.Windows.Forms.FlatStyle.Flat
                .ReadOnly = False
            End With
            ' This second insert also happens at BandAccrualDate's index, which has already
            ' shifted. If BandAccrualDate was at index k, the order ends as AccountingMethod at k,
            ' AccrualMethod at k+1 and BandAccrualDate at k+2.
            dgvBands.Columns.Insert(dgvBands.Columns("BandAccrualDate").Index, cboMethodColumn)

            ' Builds the tree after the grid setup and before the saved dialog settings are
            ' applied.
            Call Me.LoadBandTreeView()

            LoadDialogSettingsFromFile(Me, True, True, True)

            ' The pin image shows TopMost as it stands after the saved settings have been loaded.
            If Me.TopMost Then
                btnTopmost.Image = My.Resources.PushpinHS2
            Else
                btnTopmost.Image = My.Resources.PushpinHS1
            End If
            bFormLoaded = True

        Catch ex As Exception
            ' Any failure during setup is only printed to the debug output. The form still opens,
            ' and bFormLoaded stays False.
            Debug.Print("frmTableAccountingBands.Load - Error:" & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Fills tvwBands with the project's bands sorted by start date. Each node's Tag holds its
    ''' cBand, and each band's TreeViewLevel is set to the outline label shown in its node.
    ''' </summary>
    Private Sub LoadBandTreeView()

        Dim lstBands As IList(Of cBand) = mProject.Bands.BandsSortedByStartDateAscending

        ' BeginUpdate and EndUpdate wrap the rebuild so the tree does not repaint after every node
        ' is added.
        tvwBands.Nodes.Clear()
        tvwBands.BeginUpdate()

        Dim I As Integer = 1
        For Each Band As cBand In lstBands
            ' Load root level bands
            If Band.ParentBand Is Nothing Then
                ' A root band that comes third by start date and has ID 12 gets the node text "3
                ' (12) Name".
                Dim sLevel = I.ToString
                Dim Bandnode As New TreeNode(sLevel & " (" & Band.ID.ToString & ") " & Band.Name)
                ' TreeViewLevel must be stored before the recursion runs, because
                ' LoadSubBandsToTreeView builds the children's labels from the parent's
                ' TreeViewLevel.
                Band.TreeViewLevel = sLevel
                Bandnode.Tag = Band
                tvwBands.Nodes.Add(Bandnode)
                If Band.SubBands.Count > 0 Then LoadSubBandsToTreeView(Band, Bandnode)
                I += 1
            End If
        Next

        tvwBands.EndUpdate()
        tvwBands.Refresh()

    End Sub
    ''' <summary>
    ''' Adds pBand's sub-bands under pNode, sorted by start date, then recurses into each band that
    ''' has sub-bands of its own. Numbering restarts at 1 for each parent.
    ''' </summary>
    Private Sub LoadSubBandsToTreeView(ByVal pBand As cBand, ByVal pNode As TreeNode)

        Dim I As Integer = 1
        Dim lstBands As IList(Of cBand) = pBand.SubBands.BandsSortedByStartDateAscending

        For Each Band As cBand In lstBands
            ' The label extends the parent's label. The second sub-band of "3" becomes "3.2", and
            ' its first child becomes "3.2.1".
            Dim sLevel = pBand.TreeViewLevel & "." & I.ToString
            Dim Bandnode As New TreeNode(sLevel & " (" & Band.ID.ToString & ") " & Band.Name)
            Band.TreeViewLevel = sLevel
            Bandnode.Tag = Band
            pNode.Nodes.Add(Bandnode)
            If Band.SubBands.Count > 0 Then LoadSubBandsToTreeView(Band, Bandnode)
            I += 1
        Next

    End Sub
    ''' <summary>
    ''' Copies column widths from dgvBands to dgvTasks by position. Column i of one grid must line
    ''' up with column i of the other, and dgvBands needs at least as many columns as dgvTasks.
    ''' </summary>
    Private Sub SetColumnWidths()

        With dgvBands
            Dim cBandCol As DataGridViewColumn
            Dim cTaskCol As DataGridViewColumn
            Dim I As Integer
            For I = 0 To dgvTasks.Columns.Count - 1
                cBandCol = dgvBands.Columns(I)
                cTaskCol = dgvTasks.Columns(I)
                cTaskCol.Width = cBandCol.Width
            Next

        End With


    End Sub

    ''' <summary>
    ''' Before closing, makes the chart's selected band the active band. If no band is selected, the
    ''' project's first band is used instead.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Dim pBand As cBand = mProject.ProjChart.mSelectedBand
        If pBand Is Nothing Then
            pBand = mBands.FirstBand
        End If
        mProject.ProjChart.UpdateActiveBand(pBand, True)
        Me.Close()

    End Sub
    ''' <summary>
    ''' Works out a default XML file name and folder, then lets SaveTasksXML3 show the dialog and
    ''' write the file.
    ''' </summary>
    Private Sub btnSaveXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveXML.Click
        Dim sFilename As String
        Dim sDirectory As String

        Dim lStringNum As Integer = mProject.Name.Length
        Dim sTaskFileName As String
        ' A project name shorter than 5 characters falls back to the last saved XML name, or to a
        ' fixed name when that setting is empty. For example, a 3-character name never uses
        ' GetFileNameFromProjectName.
        If lStringNum < 5 Then
            If My.Settings.DalreliaXMLFileName <> "" Then
                sTaskFileName = My.Settings.DalreliaXMLFileName
            Else
                sTaskFileName = "DalreliaActivities.xml"
            End If
        Else
            sTaskFileName = GetFileNameFromProjectName(mProject) & "_Activities.xml"
        End If

        ' The last-used project folder wins. Otherwise the default path is used, and when that is
        ' empty it is first set to a folder under My Documents named by the default-directory
        ' setting.
        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            sDirectory = My.Settings.DalreLiaProjectLastFilePath
            sFilename = sDirectory & "\" & sTaskFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                sDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = sDirectory
            End If
            sDirectory = My.Settings.DalreliaProjectDefaultPath
            sFilename = sDirectory & "\" & sTaskFileName
        End If
        SaveTasksXML3(mProject, sDirectory, sTaskFileName)

    End Sub
    ''' <summary>
    ''' Makes sure pPath exists and shows the save dialog there. On OK, it writes the whole project
    ''' as an indented UTF-8 XML document through WriteDalreliaProjectAsXML.
    ''' </summary>
    Private Sub SaveTasksXML3(ByVal pProject As cDalreliaProject, ByVal pPath As String, ByVal pFileName As String)

        ' Check for existence of path
        Dim fs As FileStream = Nothing
        Dim writer As XmlTextWriter = Nothing
        ' If the folder still does not exist after the create attempt, the user is told and
        ' nothing is written.
        If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        SaveXMLFileDialog.InitialDirectory = pPath
        SaveXMLFileDialog.DefaultExt = "xml"
        SaveXMLFileDialog.FileName = pFileName
        SaveXMLFileDialog.Filter = My.Settings.DalreliaXMLFileFilters

        Dim pResult As DialogResult = SaveXMLFileDialog.ShowDialog()
        If pResult = Windows.Forms.DialogResult.OK Then
            Dim strFileName As String = SaveXMLFileDialog.FileName
            ' XMLFileInfo is read before the write, so the Finally block can record its name.
            XMLFileInfo = My.Computer.FileSystem.GetFileInfo(strFileName)

            Try
                ' File.Create overwrites a file that already exists at the chosen path.
                fs = System.IO.File.Create(strFileName)

                ' Opens the stream and uses UTF8 encoding.
                writer = New XmlTextWriter(fs, System.Text.Encoding.UTF8)

                ' Start with nice indented xml
                writer.Formatting = System.Xml.Formatting.Indented
                writer.Indentation = 4
                ' Attributes are written with double quotes. WriteStartDocument(True) adds
                ' standalone="yes" to the XML declaration.
                writer.QuoteChar = """"c

                ' Write the project as XML.
                writer.WriteStartDocument(True)
                Call WriteDalreliaProjectAsXML(pProject, writer)
                writer.WriteEndDocument()

            Catch Except As Exception
                ' The full exception text is shown to the user and is not rethrown.
                System.Windows.Forms.MessageBox.Show(Except.ToString)

            Finally

                ' The writer is closed before the stream, so its buffered output is flushed into
                ' the file first.
                If writer IsNot Nothing Then
                    writer.Close()
                End If
                If fs IsNot Nothing Then
                    fs.Close()
                End If
                ' Runs in Finally, so the chosen file name becomes the next default whether or not
                ' the write succeeded.
                My.Settings.DalreliaXMLFileName = XMLFileInfo.Name

            End Try

        End If

    End Sub
    ''' <summary>
    ''' Same folder rules as the XML export, but the file name uses a .txt extension and does not
    ''' fall back to the last saved name.
    ''' </summary>
    Private Sub btnSaveCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCSV.Click
        Dim sFilename As String
        Dim sDirectory As String

        Dim lStringNum As Integer = mProject.Name.Length

        Dim sTaskFileName As String
        If lStringNum < 5 Then
            sTaskFileName = "DalreliaActivities.txt"
        Else
            sTaskFileName = GetFileNameFromProjectName(mProject) & "_Activities.txt"
        End If

        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            sDirectory = My.Settings.DalreLiaProjectLastFilePath
            sFilename = sDirectory & "\" & sTaskFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                sDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = sDirectory
            End If
            sDirectory = My.Settings.DalreliaProjectDefaultPath
            sFilename = sDirectory & "\" & sTaskFileName
        End If
        SaveCsvFileAs(sDirectory, sTaskFileName)

    End Sub
    ''' <summary>
    ''' Makes sure pPath exists, shows the save dialog and, on OK, writes a heading row followed by
    ''' one row for each band and its tasks.
    ''' </summary>
    Public Sub SaveCsvFileAs(ByVal pPath As String, ByVal pFileName As String)

        ' Check for existence of path
        Dim objWriter As StreamWriter = Nothing
        Dim lCount As Integer
        If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        SaveCSVFileDialog.InitialDirectory = pPath
        SaveCSVFileDialog.DefaultExt = "txt"
        SaveCSVFileDialog.FileName = pFileName
        SaveCSVFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"

        Dim pResult As DialogResult = SaveCSVFileDialog.ShowDialog()
        If pResult = Windows.Forms.DialogResult.OK Then
            Dim strFileName As String = SaveCSVFileDialog.FileName
            Dim objFileInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(strFileName)
            ' bSaved is set only after both the header and the bands were written without an
            ' exception. It decides whether the success message is shown.
            Dim bSaved As Boolean = False

            Try
                ' If the StreamWriter cannot be created, objWriter stays Nothing and the Finally
                ' block shows no message.
                objWriter = New System.IO.StreamWriter(strFileName)
                Call WriteTaskHeader(objWriter)
                lCount = WriteBands(mProject.Bands, objWriter)
                bSaved = True
            Catch Except As Exception
                System.Windows.Forms.MessageBox.Show(Except.ToString)

            Finally
                If objWriter IsNot Nothing Then

                    objWriter.Close()
                    If bSaved Then System.Windows.Forms.MessageBox.Show("Activities saved to " & strFileName)
                End If
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Writes each parentless band as one comma-separated row with a field under each heading of
    ''' WriteTaskHeader. Each blank field is a space followed by a comma, except the empty Code1 to
    ''' Code6 fields that end the row. The band's resource IDs are in one field under ResourceID,
    ''' and its task rows follow the band row.
    ''' </summary>
    Public Function WriteBands(ByVal pBands As colBands, ByVal pStream As StreamWriter) As Integer

        ' lCount goes up by one for every band in BandList, whether or not it is a root band. For
        ' each root band it then also goes up by that band's number of tasks. With two root bands
        ' of three tasks each, the result is 1, 4, 5 and then 8.
        Dim lCount As Integer = 0
        Dim lLinked As Boolean = chkIncludeLinkInfo.Checked

        For Each Band As cBand In pBands.BandList
            With Band
                lCount += 1
                If .ParentBand Is Nothing Then
                    ' When MspUniqueID is 0, the second field is ID + 900000. For example, ID 12
                    ' is written as 900012.
                    If .MspUniqueID = 0 Then
                        pStream.Write(.ID & "," & Format((.ID + 900000), "0") & ",""" & .Name & """,")
                    Else
                        pStream.Write(.ID & "," & Format(.MspUniqueID, "0") & ",""" & .Name & """,")
                    End If
                    pStream.Write(" ," & .ID & "," & .ChartRow.ID & ",")

                    pStream.Write(DateToText(.SpanStart) & "," & DateToText(.SpanEnd) & ",")

                    pStream.Write(" ,") 'TargetStart
                    pStream.Write(" ,") 'TargetFinish
                    pStream.Write(" ,") 'TargetAccrualDate
                    pStream.Write(" ,") 'CustomStart
                    pStream.Write(" , ,") 'TargetBudget
                    pStream.Write(" , ,") 'AuthorizedWork
                    pStream.Write(" , ,") 'Actual Cost
                    pStream.Write(" , ,") 'EarnedValue
                    pStream.Write(" ,") 'BandTitle
                    pStream.Write(" ,") 'PercentComplete
                    pStream.Write(" ,") 'SpreadMethod
                    pStream.Write(" ,") 'ValueMethod
                    pStream.Write(" ,") 'TimeSpanID
                    pStream.Write("No,")
                    pStream.Write("Yes,") 'Updatable
                    pStream.Write(" ,") 'TaskType
                    pStream.Write(" ,") 'CriticalPath
                    pStream.Write(" ,") 'ASAPConstraint
                    If .UserRestricted Then
                        pStream.Write("Yes,")
                    Else
                        pStream.Write("No,")
                    End If
                    If .Frozen Then
                        pStream.Write("Yes,")
                    Else
                        pStream.Write("No,")
                    End If
                    pStream.Write("""" & .Properties.ToString & """,")
                    ' Resource IDs are joined into one quoted field. IDs 3 and 7 give "3,7",
                    ' followed by a comma. A band with no assignments gets a bare comma, with no
                    ' space.
                    If .ResourceAssignments.Count > 0 Then

                        Dim i = 0
                        Dim lMax% = .ResourceAssignments.Count
                        pStream.Write("""")
                        For Each RA As cResourceAssignment In .ResourceAssignments.ResourceAssignmentList

                            pStream.Write(CStr(RA.ID))
                            i += 1
                            If i = lMax Then
                                pStream.Write(""",")
                            Else
                                pStream.Write(",")
                            End If
                        Next
                    Else
                        pStream.Write(",")
                    End If
                    pStream.Write(" ,") 'CalendarID,
                    ' In root rows the outline level and number are followed by a space before the
                    ' comma. Sub-band rows write them without that space.
                    pStream.Write(.MspOutlineLevel & " ,") 'OutlineLevel,
                    pStream.Write(.MspOutlineNumber & " ,") 'OutlineNumber,
                    pStream.Write(" ,") 'PlannedValue,
                    pStream.Write(" ,") 'EarnedValue,
                    pStream.Write(" ,") 'ActualCost,
                    pStream.WriteLine("None,,,,,,") 'AccrualMethod, Code1-Code6

                    ' The band's tasks come right after its row. WriteTasks gets the running count
                    ' as it stands after this band.
                    Call WriteTasks(Band.Tasks, pStream, lCount)
                    lCount += Band.Tasks.Count
                End If

                ' Only root bands start WriteSubBands, which recurses through all deeper
                ' sub-bands itself.
                If .ParentBand Is Nothing AndAlso .SubBands.Count > 0 Then
                    WriteSubBands(Band.SubBands, pStream, lCount)
                End If
            End With
        Next

        Return lCount

    End Function
    ''' <summary>
    ''' Writes one row for every band in pBands, whatever its parent, with the same fields as a
    ''' root-band row. Each band's row is followed by its tasks and then, depth first, by its
    ''' sub-bands. The return value starts from pRow.
    ''' </summary>
    Public Function WriteSubBands(ByVal pBands As colBands, ByVal pStream As StreamWriter, ByVal pRow As Integer) As Integer

        Dim lCount As Integer = pRow
        Dim lLinked As Boolean = chkIncludeLinkInfo.Checked

        For Each Band As cBand In pBands.BandList
            With Band
                ' Starts from pRow and adds 1 for every band. With pRow 4 and two sub-bands without
                ' tasks, lCount becomes 5 and then 6.
                lCount += 1
                If .MspUniqueID = 0 Then
                    pStream.Write(.ID & "," & Format((.ID + 900000), "0") & ",""" & .Name & """,")
                Else
                    pStream.Write(.ID & "," & Format(.MspUniqueID, "0") & ",""" & .Name & """,")
                End If
                pStream.Write(" ," & .ID & "," & .ChartRow.ID & ",")

                pStream.Write(DateToText(.SpanStart) & "," & DateToText(.SpanEnd) & ",")

                pStream.Write(" ,") 'TargetStart
                pStream.Write(" ,") 'TargetFinish 
                pStream.Write(" ,") 'TargetAccrualDate
                pStream.Write(" ,") 'CustomStart
                pStream.Write(" , ,") 'TargetBudget
                pStream.Write(" , ,") 'AuthorizedWork
                pStream.Write(" , ,") 'Actual Cost
                pStream.Write(" , ,") 'EarnedValue
                pStream.Write(" ,") 'BandTitle
                pStream.Write(" ,") 'PercentComplete
                pStream.Write(" ,") 'SpreadMethod
                pStream.Write(" ,") 'ValueMethod
                pStream.Write(" ,") 'TimeSpanID
                pStream.Write("No,")
                pStream.Write("Yes,") 'Updatable
                pStream.Write(" ,") 'TaskType
                pStream.Write(" ,") 'CriticalPath
                pStream.Write(" ,") 'ASAPConstraint
                If .UserRestricted Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If
                If .Frozen Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If
                pStream.Write("""" & .Properties.ToString & """,")
                If .ResourceAssignments.Count > 0 Then

                    Dim i = 0
                    Dim lMax% = .ResourceAssignments.Count
                    pStream.Write("""")
                    For Each RA As cResourceAssignment In .ResourceAssignments.ResourceAssignmentList

                        pStream.Write(CStr(RA.ID))
                        i += 1
                        If i = lMax Then
                            pStream.Write(""",")
                        Else
                            pStream.Write(",")
                        End If
                    Next
                Else
                    pStream.Write(",")
                End If
                pStream.Write(" ,") 'CalendarID,
                pStream.Write(.MspOutlineLevel & ",") 'OutlineLevel,
                pStream.Write(.MspOutlineNumber & ",") 'OutlineNumber,
                pStream.Write(" ,") 'PlannedValue,
                pStream.Write(" ,") 'EarnedValue,
                pStream.Write(" ,") 'ActualCost,
                pStream.WriteLine("None,,,,,,") 'AccrualMethod, Code1-Code6

                ' Tasks are written before the sub-bands. A band with two tasks and one sub-band
                ' produces the band row, two task rows, and then the sub-band's rows.
                Call WriteTasks(Band.Tasks, pStream, lCount)
                lCount += Band.Tasks.Count

                If .SubBands.Count > 0 Then
                    ' The recursive call starts from lCount, which by now includes this band and
                    ' its tasks.
                    WriteSubBands(Band.SubBands, pStream, lCount)
                End If
            End With

        Next

        Return lCount

    End Function

End Class
