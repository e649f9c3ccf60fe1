' Shows a project's impacted tasks in one grid, shows the selected task's predecessors and
' successors in two more grids, and exports the project as XML or as comma-separated text. The
' constructor only stores the project, task collection and table type. Load builds the
' cDataSetTasks, binds all three grids to its tables "TasksImpacted", "Predecessors" and
' "Successors", and only then sets bFormLoaded. Every selection, click and width handler checks
' that flag, and dgvTasks_SelectionChanged also clears it while it refills the relation tables.
' The text export writes a header, then WriteBands walks the top-level bands: each band row is
' followed by its tasks (WriteTasks) and then its sub-bands (WriteSubBands), recursively.
#Region " Imports "


Imports System.IO
Imports System.Xml
Imports System.Windows.Forms


#End Region

Public Class frmTableTasksImpacted

#Region "  Varibles  "

    ''' <summary>
    ''' Supplies the name used for default export file names, the bands walked by the text export
    ''' and the chart that GoToActivity acts on.
    ''' </summary>
    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Created in Load; all three grids bind to its DalreliaTasksDS, and its predecessor and
    ''' successor tables are cleared and refilled on every selection in dgvTasks.
    ''' </summary>
    Private dsTasks As cDataSetTasks
    ''' <summary>
    ''' Task collection looked up by the integer ID taken from the first cell of a grid row; it is
    ''' also passed to cDataSetTasks to fill the grids.
    ''' </summary>
    Private mTasks As colTasks
    ''' <summary>
    ''' Assigned only after the user confirms the XML save dialog; the Finally block reads its Name
    ''' to remember the chosen file.
    ''' </summary>
    Private XMLFileInfo As System.IO.FileInfo

    ''' <summary>
    ''' Passed unchanged to the cDataSetTasks constructor in Load.
    ''' </summary>
    Private mTableType As eDataSetTableType

    ''' <summary>
    ''' False until Load has finished binding and sizing, so events raised during setup are ignored;
    ''' dgvTasks_SelectionChanged also clears it for its own duration to block re-entrant selection
    ''' handling.
    ''' </summary>
    Private bFormLoaded As Boolean

#End Region


#Region " Constructors "

    ''' <summary>
    ''' Only stores its arguments; building the data set and binding the grids is left to Load.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTasks As colTasks, ByVal pTableType As eDataSetTableType)
        InitializeComponent()

        bFormLoaded = False

        mProject = pProject
        mTasks = pTasks
        mTableType = pTableType

    End Sub

#End Region


#Region " Event Handlers "

    ''' <summary>
    ''' Copies each dgvTasks column width to the column at the same index in the predecessor and
    ''' successor grids so that the three grids line up. The loop runs over dgvPredecessors'
    ''' columns, so dgvTasks and dgvSuccessors need at least that many columns or Item(I) throws.
    ''' </summary>
    Private Sub SetColumnWidths()

        Dim pCol1, pCol2 As DataGridViewColumn
        Dim I As Integer

        For I = 0 To Me.dgvPredecessors.Columns.Count - 1
            pCol1 = Me.dgvTasks.Columns.Item(I)
            pCol2 = Me.dgvPredecessors.Columns.Item(I)
            pCol2.Width = pCol1.Width
            pCol2 = Me.dgvSuccessors.Columns.Item(I)
            pCol2.Width = pCol1.Width
        Next

    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks a default XML file name and folder, then hands them to SaveTasksXML3, where the user
    ''' can still change both in the save dialog.
    ''' </summary>
    Private Sub btnSaveXML_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveXML.Click
        Dim strFileName As String
        Dim strFilePath As String
        Dim strFilePathName As String
        Dim intLen As Integer

        intLen = Me.mProject.Name.Length

        ' Names shorter than five characters fall back to the remembered XML file name, or to the
        ' fixed name when none is stored; for example "Pier" (4) uses the setting, while "Bridge"
        ' (6) becomes GetFileNameFromProjectName's result plus "_Activities.xml".
        If intLen < 5 Then
            If My.Settings.DalreliaXMLFileName <> "" Then
                strFileName = My.Settings.DalreliaXMLFileName
            Else
                strFileName = "DalreliaActivities.xml"
            End If
        Else
            strFileName = GetFileNameFromProjectName(mProject)
            strFileName = strFileName & "_Activities.xml"
        End If

        ' The last project folder wins; otherwise the default path is used.
        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            strFilePath = My.Settings.DalreLiaProjectLastFilePath
            strFilePathName = strFilePath & "\" & strFileName
        Else
            ' On first use, the default path is built from the user's Personal folder plus the
            ' configured directory name and stored in settings so that later calls reuse it.
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                strFilePath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = strFilePath
            End If
            strFilePath = My.Settings.DalreliaProjectDefaultPath
            strFilePathName = strFilePath & "\" & strFileName
        End If
        SaveTasksXML3(mProject, strFilePath, strFileName)

    End Sub

    ''' <summary>
    ''' Makes sure the folder exists, seeds the save dialog with folder, name and the filter from
    ''' settings, and on OK creates (or truncates) the chosen file and writes the whole project
    ''' through WriteDalreliaProjectAsXML. Any exception is shown in a message box rather than
    ''' propagated, and a cancelled dialog writes nothing.
    ''' </summary>
    Private Sub SaveTasksXML3(ByVal pProject As cDalreliaProject, ByVal pPath As String, ByVal pFileName As String)
        Dim pStreamXML As FileStream = Nothing
        Dim pWriterXML As XmlTextWriter = Nothing

        Dim pResult As DialogResult
        Dim strFilePathName As String
        Dim ex As Exception


        If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            ' CreateDirectory is checked again through DirectoryExists, and the save is abandoned
            ' with a message if the folder still is not there.
            If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        Me.SaveXMLFileDialog.InitialDirectory = pPath
        Me.SaveXMLFileDialog.DefaultExt = "xml"
        Me.SaveXMLFileDialog.FileName = pFileName
        Me.SaveXMLFileDialog.Filter = My.Settings.DalreliaXMLFileFilters
        pResult = SaveXMLFileDialog.ShowDialog()

        If pResult = Windows.Forms.DialogResult.OK Then

            strFilePathName = SaveXMLFileDialog.FileName

            ' Taken before the file is created, so it reflects the path the user chose rather than
            ' the written file; only its Name is used later.
            XMLFileInfo = My.Computer.FileSystem.GetFileInfo(strFilePathName)

            Try

                'Output to File
                pStreamXML = File.Create(strFilePathName)
                ' File.Create overwrites an existing file, and the writer emits UTF-8 text over
                ' that stream.
                pWriterXML = New System.Xml.XmlTextWriter(pStreamXML, System.Text.Encoding.UTF8)

                pWriterXML.Formatting = System.Xml.Formatting.Indented
                pWriterXML.Indentation = 4
                pWriterXML.QuoteChar = Chr(34) 'Must be double quote chr(34) to comply with standard 

                ' The True argument makes the declaration carry standalone="yes".
                pWriterXML.WriteStartDocument(True) 'Write the XML Declaration


                'Output Tasks
                WriteDalreliaProjectAsXML(pProject, pWriterXML)

                ' WriteEndDocument closes any elements left open by WriteDalreliaProjectAsXML
                ' before the writer is closed.
                pWriterXML.WriteEndDocument()

            Catch ex
                MessageBox.Show(ex.ToString)
            Finally
                ' The writer is closed first so that buffered XML is flushed to the stream;
                ' closing the stream a second time after that is harmless.
                If pWriterXML IsNot Nothing Then
                    pWriterXML.Close()
                End If
                If pStreamXML IsNot Nothing Then
                    pStreamXML.Close()
                End If
                ' Runs even when writing failed, so the remembered name is the file the user
                ' picked whether or not it was completed; btnSaveXML_Click reads it only for
                ' projects with short names.
                My.Settings.DalreliaXMLFileName = XMLFileInfo.Name
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Same naming and folder rules as the XML button, except that short project names always get
    ''' the fixed .txt name and no remembered name is consulted.
    ''' </summary>
    Private Sub btnSaveCSV_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveCSV.Click
        Dim strFileName As String
        Dim strFilePathName As String
        Dim strFilePath As String
        Dim intLen As Integer

        intLen = Me.mProject.Name.Length

        If intLen < 5 Then
            strFileName = "DalreliaActivities.txt"
        Else
            strFileName = GetFileNameFromProjectName(mProject)
            strFileName = strFileName & "_Activities.txt"
        End If

        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            strFilePath = My.Settings.DalreLiaProjectLastFilePath
            strFilePathName = strFilePath & "\" & strFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                strFilePath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = strFilePath
            End If
            strFilePath = My.Settings.DalreliaProjectDefaultPath
            strFilePathName = strFilePath & "\" & strFileName
        End If

        SaveCsvFileAs(strFilePath, strFileName)
    End Sub

    ''' <summary>
    ''' Ensures the folder exists, lets the user pick the file and, on OK, writes the header line
    ''' followed by one line per band and per task. The success message appears only when the whole
    ''' export completed.
    ''' </summary>
    Public Sub SaveCsvFileAs(ByVal pPath As String, ByVal pFileName As String)

        Dim pCsvFile As System.IO.StreamWriter = Nothing
        Dim InfoFile As System.IO.FileInfo
        Dim bSaved As Boolean = False
        Dim pResult As DialogResult
        Dim strFilePathName As String

        Dim ex As Exception

        If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        Me.SaveCSVFileDialog.InitialDirectory = pPath
        Me.SaveCSVFileDialog.DefaultExt = "txt"
        Me.SaveCSVFileDialog.FileName = pFileName
        Me.SaveCSVFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        pResult = SaveCSVFileDialog.ShowDialog()

        If pResult = Windows.Forms.DialogResult.OK Then

            strFilePathName = SaveCSVFileDialog.FileName

            InfoFile = My.Computer.FileSystem.GetFileInfo(strFilePathName)
            Try
                ' This StreamWriter constructor overwrites any existing file at the chosen path.
                pCsvFile = New System.IO.StreamWriter(strFilePathName)

                ' The header's column order must match the field order written by WriteBands,
                ' WriteSubBands and WriteTasks, so a column added to one needs adding to all four.
                WriteTaskHeader(pCsvFile)

                Dim intLastRow As Integer
                If True Then
                    intLastRow = WriteBands(mProject.Bands, pCsvFile)
                Else
                    WriteTasks(mTasks, pCsvFile, intLastRow)
                End If
                ' Set only after the last row is written, so a failure part-way leaves it False
                ' and suppresses the success message.
                bSaved = True

            Catch ex
                MessageBox.Show(ex.ToString)
            Finally
                If pCsvFile IsNot Nothing Then
                    pCsvFile.Close()
                    ' The message is shown after Close, so the file has been flushed when the user
                    ' is told it is saved.
                    If bSaved Then
                        MessageBox.Show("Activities saved to " & strFilePathName)
                    End If
                End If
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Writes one row for each band that has no ParentBand, immediately followed by that band's
    ''' task rows and then, recursively, its sub-bands. Band rows fill the identity, date, flag,
    ''' property and outline fields and leave most task-only fields blank. The returned count is the
    ''' top-level band rows plus their direct task rows.
    ''' </summary>
    Public Function WriteBands(ByVal pBands As colBands, ByVal pStream As System.IO.StreamWriter) As Integer
        Dim pBand As cBand
        Dim bLinkInfo As Boolean
        Dim I As Integer = 0
        bLinkInfo = Me.chkIncludeLinkInfo.Checked

        For Each pBand In pBands.BandList
            With pBand
                'RowId for all Bandsis one to capture the first Row
                I += 1
                'Columns A-F
                If .ParentBand Is Nothing Then

                    ' A band without an MS Project unique ID gets its own ID offset by 900000, so
                    ' band 12 is written with UniqueID 900012, clear of ordinary task IDs.
                    If pBand.MspUniqueID = 0 Then
                        pStream.Write(.ID & "," & Format$(.ID + 900000L, "0") & ",""" & .Name & """,")
                    Else
                        pStream.Write(.ID & "," & Format$(.MspUniqueID, "0") & ",""" & .Name & """,")
                    End If

                    ' The leading blank fills ActivityID, and the band's own ID then goes into the
                    ' BandID column, followed by its chart row ID.
                    pStream.Write(" ," & .ID & "," & .ChartRow.ID & ",")
                    pStream.Write(DateToText(.SpanStart) & "," & DateToText(.SpanEnd) & ",")
                    pStream.Write(" ,")
                    pStream.Write(" ,")
                    pStream.Write(" ,")
                    pStream.Write(" ,")
                    pStream.Write(" , ,")
                    pStream.Write(" , ,")
                    pStream.Write(" , ,")
                    pStream.Write(" , ,")
                    pStream.Write(" ,")
                    pStream.Write(" ,")
                    pStream.Write(" ,")
                    pStream.Write(" ,")
                    pStream.Write(" ,")
                    ' Counted field by field against the header, this "No" lands in the Milestone
                    ' column and the following "Yes" in Summary, which marks band rows as summary
                    ' rows; the three blanks after them fill the predecessor, successor and
                    ' impacted columns.
                    pStream.Write("No,") 'Critical
                    pStream.Write("Yes,") 'TotalSlack
                    pStream.Write(" ,") 'Constrained
                    pStream.Write(" ,") 'ConstraintType
                    pStream.Write(" ,") 'Milestone

                    If pBand.UserRestricted = True Then
                        pStream.Write("Yes,")
                    Else
                        pStream.Write("No,")
                    End If

                    If pBand.Frozen = True Then
                        pStream.Write("Yes,")
                    Else
                        pStream.Write("No,")
                    End If

                    ' The property string is wrapped in double quotes so that any commas inside it
                    ' stay in a single CSV field.
                    pStream.Write(Chr(34) & pBand.Properties.ToString & Chr(34) & ",")     'TaskPropertyString

                    pStream.Write(" ,") 'ResourceName
                    pStream.Write(" ,") 'Crew

                    pStream.Write(.MspOutlineLevel & " ,") 'OutlineLevel (Band+1)
                    pStream.Write(.MspOutlineNumber & " ,") 'OutlineNumber

                    pStream.Write(" ,") 'PlannedValue
                    pStream.Write(" ,") 'EarnedValue
                    pStream.Write(" ,") 'ActualCost
                    pStream.WriteLine("None,,,,,,") 'AccrualMethod, Code1-Code6

                    ' Task rows follow their band directly, so every band's tasks appear before
                    ' its sub-bands in the file.
                    WriteTasks(.Tasks, pStream, I)
                    I += .Tasks.Count

                    If .SubBands.Count > 0 Then
                        WriteSubBands(.SubBands, pStream, I)
                    End If
                End If

            End With
        Next
        Return I
    End Function

    ''' <summary>
    ''' Writes a band row for every band in the collection, without the ParentBand filter, then that
    ''' band's tasks, then recurses into its own sub-bands, giving a depth-first listing. The row
    ''' layout is the same as for top-level bands. pRow is the row count reached by the caller and
    ''' feeds the value handed on to WriteTasks.
    ''' </summary>
    Public Function WriteSubBands(ByVal pBands As colBands, ByVal pStream As System.IO.StreamWriter, pRow As Integer) As Integer
        Dim pBand As cBand
        Dim bLinkInfo As Boolean
        Dim I As Integer = 0
        bLinkInfo = Me.chkIncludeLinkInfo.Checked

        For Each pBand In pBands.BandList
            With pBand
                I += (pRow + 1)
                If .MspUniqueID = 0 Then
                    pStream.Write(.ID & "," & Format$(.ID + 900000L, "0") & ",""" & .Name & """,")
                Else
                    pStream.Write(.ID & "," & Format$(.MspUniqueID, "0") & ",""" & .Name & """,")
                End If

                pStream.Write(" ," & .ID & "," & .ChartRow.ID & ",")
                pStream.Write(DateToText(.SpanStart) & "," & DateToText(.SpanEnd) & ",")
                pStream.Write(" ,")
                pStream.Write(" ,")
                pStream.Write(" ,")
                pStream.Write(" ,")
                pStream.Write(" , ,")
                pStream.Write(" , ,")
                pStream.Write(" , ,")
                pStream.Write(" , ,")
                pStream.Write(" ,")
                pStream.Write(" ,")
                pStream.Write(" ,")
                pStream.Write(" ,")
                pStream.Write(" ,")
                pStream.Write("No,")    'Critical
                pStream.Write("Yes,")   'TotalSlack
                pStream.Write(" ,") 'Constrained
                pStream.Write(" ,") 'ConstraintType
                pStream.Write(" ,") 'Milestone

                If .UserRestricted = True Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If

                If .Frozen = True Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If

                pStream.Write(Chr(34) & .Properties.ToString & Chr(34) & ",")     'TaskPropertyString

                pStream.Write(" ,") 'ResourceName
                pStream.Write(" ,") 'Crew

                pStream.Write(.MspOutlineLevel & ",") 'OutlineLevel (Band+1)
                pStream.Write(.MspOutlineNumber & ",") 'OutlineNumber

                pStream.Write(" ,") 'PlannedValue
                pStream.Write(" ,") 'EarnedValue
                pStream.Write(" ,") 'ActualCost
                pStream.WriteLine("None,,,,,,") 'AccrualMethod, Code1-Code6

                WriteTasks(.Tasks, pStream, I)
                I += .Tasks.Count

                ' Recursion stops at bands with no sub-bands; the value returned by the nested
                ' call is not used here.
                If .SubBands.Count > 0 Then
                    WriteSubBands(.SubBands, pStream, I)
                End If

            End With
        Next
        Return I
    End Function

    ''' <summary>
    ''' Writes one CSV line per task in the order of TaskList. Fields are written one at a time,
    ''' each followed by a comma, and the last search code ends the line instead. Whether
    ''' relationship types and lags follow each linked ID depends on chkIncludeLinkInfo at the time
    ''' of the call.
    ''' </summary>
    Public Sub WriteTasks(ByVal pTasks As colTasks, ByVal pStream As System.IO.StreamWriter, Optional pRow As Integer = 1)
        Dim pTask As cTask
        Dim bLinkInfo As Boolean
        Dim I As Integer
        bLinkInfo = Me.chkIncludeLinkInfo.Checked

        I = pRow + 1
        For Each pTask In pTasks.TaskList
            With pTask
                ' Tasks write their ID in both the # and UniqueID columns, unlike bands, which use
                ' a separate unique ID.
                pStream.Write(.ID & "," & .ID & "," & Chr(34) & .Name & Chr(34) & ",")
                pStream.Write(.ActivityID & ",")

                ' Summary tasks leave BandID and RowID blank, and their band and chart row are not
                ' read for these two fields.
                If .Summary = False Then
                    pStream.Write(.Band.ID & "," & .ChartRow.ID & ",")
                Else
                    pStream.Write(" , ,")
                End If
                pStream.Write(DateToText(.Start) & "," & DateToText(.Finish) & ",")
                ' Durations are written in days with one decimal place, so 2.25 becomes "2.3"
                ' under the usual rounding of Format.
                pStream.Write(Format$(.WorkDurationDays, "0.0") & ",")
                If .DurationType = eDurationType.SpanTime Then
                    pStream.Write("Cal Span,")
                Else
                    pStream.Write("Work Span,")
                End If
                pStream.Write(Format$(.WorkDurationActualDays, "0.0") & ",")
                pStream.Write(Format$(.WorkDurationRemainingDays, "0.0") & ",")
                ' By header position, the actual dates fill UpdatedStart/UpdatedFinish, and the
                ' reported dates written three lines below fill ActualStart/ActualFinish.
                pStream.Write(DateToText(.ActualStart) & "," & DateToText(.ActualFinish) & ",")
                pStream.Write(DateToText(.EarlyStart) & "," & DateToText(.EarlyFinish) & ",")
                pStream.Write(DateToText(.LateStart) & "," & DateToText(.LateFinish) & ",")
                pStream.Write(DateToText(.ReportedStart) & "," & DateToText(.ReportedFinish) & ",")
                pStream.Write(DateToText(.Modified) & ",")

                If .Critical Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If

                ' A slack equal to Single.MaxValue is written as 0.0 rather than as that huge
                ' number; any other value gets one decimal place.
                If .TotalSlack = Single.MaxValue Then
                    pStream.Write("0.0,")
                Else
                    pStream.Write(Format$(.TotalSlack, "0.0") & ",")
                End If

                If .Constrained = True Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If

                ' Maps the numeric constraint code to its abbreviation (0 ASAP, 1 ALAP, 2 MSO, 3
                ' MFO, 4 SNET, 5 SNLT, 6 FNET, 7 FNLT); any other code leaves the field blank.
                Select Case .ConstraintID
                    Case 1
                        pStream.Write("ALAP,")
                    Case 0
                        pStream.Write("ASAP,")
                    Case 6
                        pStream.Write("FNET,")
                    Case 7
                        pStream.Write("FNLT,")
                    Case 3
                        pStream.Write("MFO,")
                    Case 2
                        pStream.Write("MSO,")
                    Case 4
                        pStream.Write("SNET,")
                    Case 5
                        pStream.Write("SNLT,")
                    Case Else
                        pStream.Write(" ,")
                End Select

                If .Milestone = True Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If

                If .Summary = True Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If

                ' Linked IDs are joined with commas inside one quoted field: predecessors 7 and 9
                ' give "7,9" followed by the field separator, and a task with none writes only the
                ' separator, leaving an empty field.
                If .Predecessors.Count > 0 Then
                    Dim i2 As Integer = 0
                    Dim intCount As Integer
                    Dim pTask2 As cTask
                    intCount = .Predecessors.Count
                    pStream.Write(Chr(34))
                    For Each pTask2 In .Predecessors.TaskList
                        pStream.Write(pTask2.ID)
                        If bLinkInfo Then
                            ' The current task is passed as the successor here, so the link looked
                            ' up is predecessor to this task.
                            WriteLinkInfo(pStream, pTask2, pTask)
                        End If
                        i2 += 1
                        ' The closing quote is written only after the last ID, so the commas
                        ' between IDs stay inside the quoted field.
                        If i2 = intCount Then
                            pStream.Write(Chr(34) & ",")
                        Else
                            pStream.Write(",")
                        End If
                    Next
                Else
                    pStream.Write(",")
                End If

                If .Successors.Count > 0 Then
                    Dim i2 As Integer = 0
                    Dim intCount As Integer
                    Dim pTask2 As cTask
                    intCount = .Successors.Count
                    pStream.Write(Chr(34))
                    For Each pTask2 In .Successors.TaskList
                        pStream.Write(pTask2.ID)
                        If bLinkInfo Then
                            ' For successors the arguments are swapped: this task is the
                            ' predecessor, and the relationship is searched among its own
                            ' relations.
                            WriteLinkInfo(pStream, pTask, pTask2)
                        End If
                        i2 += 1
                        If i2 = intCount Then
                            pStream.Write(Chr(34) & ",")
                        Else
                            pStream.Write(",")
                        End If
                    Next
                Else
                    pStream.Write(",")
                End If

                'includes impacted, restricted and frozen
                If .ImpactedTask = True Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If
                If .UserRestricted = True Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If
                If .Frozen = True Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If

                ' Quoted so that commas in the property string do not split it across columns; it
                ' fills the header's Class column.
                pStream.Write(Chr(34) & .Properties.ToString & Chr(34) & ",")     'TaskPropertyString

                ' Resource IDs use the same quoted comma-joined form as the link lists, and an
                ' empty assignment list writes only the separator.
                If .ResourceAssignments.Count > 0 Then
                    Dim i2 As Integer = 0
                    Dim intCount As Integer
                    Dim pResource As cResourceAssignment
                    intCount = .ResourceAssignments.Count
                    pStream.Write(Chr(34))
                    For Each pResource In .ResourceAssignments.ResourceAssignmentList
                        pStream.Write(pResource.Resource.ID)
                        i2 += 1
                        If i2 = intCount Then
                            pStream.Write(Chr(34) & ",")
                        Else
                            pStream.Write(",")
                        End If
                    Next
                Else
                    pStream.Write(",")
                End If

                'Explicit Calendar ID
                pStream.Write(Chr(34) & .TaskCalendar.ToString & Chr(34) & ",")

                'This is to increment the OutlineLevel appropriately
                pStream.Write(.Band.MspOutlineLevel + 1 & ",")

                ' The outline level written just before this is the band's level plus one (VB adds
                ' before it concatenates), so tasks in a level-2 band get level 3; the outline
                ' number comes from the task itself.
                pStream.Write(.MspOutlineNumber & ",")

                pStream.Write(.PlannedTaskValue & ",")
                pStream.Write(.EarnedTaskValue & ",")
                pStream.Write(.ActualTaskCost & ",")

                pStream.Write(.AccrualMethodName & ",")

                ' Each of the six search codes is optional; a missing one writes an empty field,
                ' so the column count stays fixed.
                If .TaskSearchCode1 IsNot Nothing Then
                    pStream.Write(.TaskSearchCode1.Value & ",")
                Else
                    pStream.Write(",")
                End If

                If .TaskSearchCode2 IsNot Nothing Then
                    pStream.Write(.TaskSearchCode2.Value & ",")
                Else
                    pStream.Write(",")
                End If

                If .TaskSearchCode3 IsNot Nothing Then
                    pStream.Write(.TaskSearchCode3.Value & ",")
                Else
                    pStream.Write(",")
                End If

                If .TaskSearchCode4 IsNot Nothing Then
                    pStream.Write(.TaskSearchCode4.Value & ",")
                Else
                    pStream.Write(",")
                End If

                If .TaskSearchCode5 IsNot Nothing Then
                    pStream.Write(.TaskSearchCode5.Value & ",")
                Else
                    pStream.Write(",")
                End If

                If .TaskSearchCode6 IsNot Nothing Then
                    ' The sixth code ends the row with a line break instead of a comma, and a
                    ' missing code writes a single space in its place.
                    pStream.WriteLine(.TaskSearchCode6.Value)
                Else
                    pStream.WriteLine(" ")
                End If

            End With
            ' Counts the rows written; the value is not returned to the caller.
            I += 1
        Next
    End Sub

    ''' <summary>
    ''' Appends the relationship type and lag for the first relation in pPred's list whose successor
    ''' is pSucc and whose predecessor is pPred. With no such relation nothing is written, so only
    ''' the bare ID appears. Lags print with an explicit sign and "day" or "days": 3 gives "+3
    ''' days", 1 gives "+1 day", -2 gives "-2 days", and a zero lag adds nothing after the type
    ''' name.
    ''' </summary>
    Public Sub WriteLinkInfo(ByVal pStream As System.IO.StreamWriter, pPred As cTask, pSucc As cTask)
        Dim pRelation As cRelationship

        For Each pRelation In pPred.TaskRelationships.RelationsList
            With pRelation
                If .Successor.ID = pSucc.ID Then
                    If .Predecessor.ID = pPred.ID Then
                        pStream.Write(.RelationShipTypeName)
                        If .LagDays > 0 Then
                            If .LagDays > 1 Then
                                pStream.Write(Format$(pRelation.LagDays, "+0") & " days")
                            Else
                                pStream.Write(Format$(pRelation.LagDays, "+0") & " day")
                            End If
                        ElseIf .LagDays < 0 Then
                            If .LagDays < -1 Then
                                pStream.Write(Format$(pRelation.LagDays, "0") & " days")
                            Else
                                pStream.Write(Format$(pRelation.LagDays, "0") & " day")
                            End If
                        End If
                        ' Stops at the first matching relation, so duplicate links between the
                        ' same pair contribute only one entry.
                        Exit For
                    End If
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Column names in the exact order the row writers emit their fields; WriteLine ends the header
    ''' row.
    ''' </summary>
    Public Sub WriteTaskHeader(ByVal pStream As System.IO.StreamWriter)
        With pStream

            .Write("#,UniqueID,Name,ActivityID,BandID,RowID,Start,Finish,DurationDays,DurationType,")
            .Write("DurationComplete,DurationRemaining,UpdatedStart,UpdatedFinish,EarlyStart,EarlyFinish,")
            .Write("LateStart,LateFinish,ActualStart,ActualFinish,Modified,Critical,TotalFloat,Constrained,ConstraintType,")
            .Write("Milestone,Summary,Unique_ID_Predecessors,Unique_ID_Successors,Impacted,Restricted,Frozen,Class,")
            .Write("ResourceID,CalendarID,OutlineLevel,OutlineNumber,")
            .WriteLine("PlannedValue,EarnedValue,ActualCost,AccrualMethod,Code1,Code2,Code3,Code4,Code5,Code6")
        End With

    End Sub

    ''' <summary>
    ''' Keeps the relation grids' columns aligned when the user resizes a task column; it is ignored
    ''' until Load has finished, and Load aligns the grids itself once.
    ''' </summary>
    Private Sub dgvTasks_ColumnWidthChanged(sender As Object, e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgvTasks.ColumnWidthChanged
        If bFormLoaded = False Then Exit Sub
        SetColumnWidths()
    End Sub

    ''' <summary>
    ''' Centres the form over ofMain, titles it with the project ID, builds the data set and binds
    ''' the three grids to different tables of the same DataSet. Width syncing runs before
    ''' bFormLoaded is set, so the handlers stay inactive until the grids are fully set up.
    ''' </summary>
    Private Sub frmTableTasks_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2

        Me.Text = "P:" & mProject.ID.ToString & "-Activities Impacted"


        ' Built here rather than in the constructor, so the data set reflects the tasks at the
        ' time the form is shown.
        dsTasks = New cDataSetTasks(mProject, mTasks, mTableType)

        ' Under Mono a grid that sizes its columns by their cells fails while binding adds them;
        ' the sizing is switched off below in any case.
        dgvTasks.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        Me.dgvTasks.DataSource = dsTasks.DalreliaTasksDS
        Me.dgvTasks.DataMember = "TasksImpacted"
        Me.dgvTasks.MultiSelect = False

        Me.dgvPredecessors.DataSource = dsTasks.DalreliaTasksDS
        Me.dgvPredecessors.DataMember = "Predecessors"
        Me.dgvPredecessors.MultiSelect = False

        Me.dgvSuccessors.DataSource = dsTasks.DalreliaTasksDS
        Me.dgvSuccessors.DataMember = "Successors"
        Me.dgvSuccessors.MultiSelect = False

        ' Link information is included in the text export unless the user unchecks this box before
        ' saving.
        Me.chkIncludeLinkInfo.Checked = True

        dgvTasks.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        ' Only column 1 gets a fixed width; SetColumnWidths then copies all dgvTasks widths to the
        ' two relation grids.
        dgvTasks.Columns(1).Width = 100
        SetColumnWidths()

        ' Set last, so selection and width events raised by binding and sizing above are all
        ' ignored.
        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Clicking a predecessor makes that task the selection in the main grid; see
    ''' SelectTaskFromRelation.
    ''' </summary>
    Private Sub dgvPredecessors_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPredecessors.CellClick

        If bFormLoaded = False Then Exit Sub

        SelectTaskFromRelation(Me.dgvPredecessors)

    End Sub

    Private Sub dgvSuccessors_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSuccessors.CellClick

        If bFormLoaded = False Then Exit Sub

        SelectTaskFromRelation(Me.dgvSuccessors)

    End Sub

    ''' <summary>
    ''' Rebuilds the predecessor and successor tables for the task selected in dgvTasks. bFormLoaded
    ''' is cleared during the rebuild because clearing and refilling those tables can raise their
    ''' grids' SelectionChanged, which would otherwise call back into SelectTaskFromRelation and
    ''' move the main selection. Every exit path shown sets the flag back to True.
    ''' </summary>
    Private Sub dgvTasks_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvTasks.SelectionChanged

        If bFormLoaded = False Then Exit Sub
        bFormLoaded = False 'Don't recurse

        Dim pDGV As DataGridView = Me.dgvTasks
        Dim pRow As DataGridViewRow
        Dim pCell As DataGridViewCell
        Dim intID As Integer
        Dim pTask As cTask
        Dim pDsTasks As cDataSetTasks

        pDsTasks = Me.dsTasks

        ' Both tables are emptied first, so a row whose ID is DBNull or not found in mTasks leaves
        ' the relation grids empty rather than showing the previous task's links.
        If pDsTasks.TablePredecessors.Rows.Count > 0 Then
            pDsTasks.TablePredecessors.Clear()
        End If
        If pDsTasks.TableSuccessors.Rows.Count > 0 Then
            pDsTasks.TableSuccessors.Clear()
        End If

        If pDGV.SelectedRows.Count > 0 Then

            Me.btnGotoActivity.Enabled = True
            pRow = pDGV.SelectedRows.Item(0)

            If pRow IsNot Nothing Then
                pCell = pRow.Cells(0)
                ' Restores the flag before this early exit; otherwise every later selection event
                ' would be ignored.
                If TypeOf pCell.Value Is DBNull Then
                    bFormLoaded = True
                    Exit Sub
                End If
                intID = CInt(pCell.Value)
                ' The first cell holds the task ID; a miss in mTasks is tolerated and simply shows
                ' no links.
                pTask = mTasks.Item(intID)
                If pTask IsNot Nothing Then
                    ' Remembered so that the Goto button jumps to this task without reading the
                    ' grid again.
                    Me.btnGotoActivity.Tag = pTask
                    If pTask.Predecessors.Count > 0 Then
                        pDsTasks.AddTasks(pTask.Predecessors, pDsTasks.TablePredecessors)
                    End If
                    If pTask.Successors.Count > 0 Then
                        pDsTasks.AddTasks(pTask.Successors, pDsTasks.TableSuccessors)
                    End If
                End If
            End If

        Else 'No Selected Task
            ' With nothing selected there is no task to go to, so the button is disabled until a
            ' row is entered or selected.
            Me.btnGotoActivity.Enabled = False
        End If

        pDsTasks = Nothing
        bFormLoaded = True 'Don't recurse

    End Sub

    Private Sub dgvSuccessors_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvSuccessors.SelectionChanged

        If bFormLoaded = False Then Exit Sub

        SelectTaskFromRelation(Me.dgvSuccessors)

    End Sub

    ''' <summary>
    ''' Reads the task ID from the first cell of the related grid's selected row and selects that
    ''' task in dgvTasks. That selection fires dgvTasks_SelectionChanged, which refills both
    ''' relation grids with the new task's own links, so the user can walk the network one link at a
    ''' time.
    ''' </summary>
    Private Sub SelectTaskFromRelation(ByVal pDGV As DataGridView)
        Dim pTask As cTask
        Dim pRow As DataGridViewRow
        Dim pCell As DataGridViewCell
        Dim intID As Integer

        If bFormLoaded = False Then Exit Sub

        If pDGV.SelectedRows.Count > 0 Then

            pRow = pDGV.SelectedRows.Item(0)

            If pRow IsNot Nothing Then
                pCell = pRow.Cells(0)
                If TypeOf pCell.Value Is DBNull Then Exit Sub
                intID = CInt(pCell.Value)
                pTask = mTasks.Item(intID)
                If pTask IsNot Nothing Then
                    SelectTaskInDataGridView(Me.dgvTasks, pTask)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Scans the grid rows in order for the first one whose first cell equals the task ID, clears
    ''' any other selection, scrolls the row into view if it is hidden, and selects it. If no row
    ''' matches, the selection is left as it was, but the button Tag already points at pTask.
    ''' </summary>
    Private Sub SelectTaskInDataGridView(ByVal pDGV As DataGridView, ByVal pTask As cTask)
        Dim pRow As DataGridViewRow
        Dim pCell As DataGridViewCell
        Dim lngID As Long = pTask.ID
        Dim intCellValue As Integer
        Me.btnGotoActivity.Tag = pTask
        For Each pRow In pDGV.Rows
            pCell = pRow.Cells(0)
            If Not TypeOf pCell.Value Is System.DBNull Then
                intCellValue = CInt(pCell.Value)
                If intCellValue = lngID Then
                    pDGV.ClearSelection()
                    ' FirstDisplayedScrollingRowIndex puts the found row at the top, and it is set
                    ' only when the row is off-screen, so a visible row does not make the grid
                    ' jump.
                    If Not pRow.Displayed Then
                        pDGV.FirstDisplayedScrollingRowIndex = pRow.Index
                    End If
                    pRow.Selected = True
                    Exit Sub
                End If
            End If
        Next
    End Sub

    Private Sub dgvPredecessors_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvPredecessors.SelectionChanged

        If bFormLoaded = False Then Exit Sub

        SelectTaskFromRelation(Me.dgvPredecessors)

    End Sub

    ''' <summary>
    ''' Entering a row enables Goto; disabling happens only in dgvTasks_SelectionChanged when no row
    ''' is selected.
    ''' </summary>
    Private Sub dgvTasks_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.RowEnter

        Me.btnGotoActivity.Enabled = True

    End Sub

    Private Sub dgvTasks_RowLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.RowLeave

        Me.btnGotoActivity.Enabled = True

    End Sub

    ''' <summary>
    ''' Uses the task cached in the Tag by the selection handlers when there is one; otherwise it
    ''' reads the ID from the first cell of the selected main-grid row, caches the task found and
    ''' asks the project chart to go to it. Rows with a DBNull ID, or IDs missing from mTasks, do
    ''' nothing.
    ''' </summary>
    Private Sub btnGotoActivity_Click(sender As System.Object, e As System.EventArgs) Handles btnGotoActivity.Click

        If TypeOf Me.btnGotoActivity.Tag Is cTask Then
            Dim pTask As cTask = CType(Me.btnGotoActivity.Tag, cTask)
            Me.mProject.ProjChart.GoToActivity(pTask)
        Else
            If Me.dgvTasks.SelectedRows.Count > 0 Then
                Dim pRow As DataGridViewRow = Me.dgvTasks.SelectedRows.Item(0)
                If pRow IsNot Nothing Then
                    Dim pCell As DataGridViewCell = pRow.Cells(0)
                    If TypeOf pCell.Value Is DBNull Then Exit Sub
                    Dim lngId As Long = CType(pCell.Value, Long)
                    Dim pTask As cTask = Me.mTasks.Item(lngId)
                    If pTask IsNot Nothing Then
                        Me.btnGotoActivity.Tag = pTask
                        Me.mProject.ProjChart.GoToActivity(pTask)
                    End If
                End If
            End If
        End If


    End Sub

#End Region

End Class
