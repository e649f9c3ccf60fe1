' Hosts an accounting editor for one project, with task and band grids bound to the
' DsCostAccounting dataset, a band tree, and three exporters: the whole project as XML, the
' dataset schema as XSD, or bands and their tasks as comma-separated text. Edits to a task's
' planned value, actual cost or name, and to a band's planned value, actual cost or accounting
' method, are copied straight back into the project's cTask and cBand objects. The bFormLoaded and
' bSelectionChanged flags are shared by the selection handlers. They stop a selection made in code
' from re-entering the handler of another grid or of the tree. Load must finish binding and insert
' the accounting-method combo column before the band grid's formatting and virtual-value handlers
' can find that column.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Windows.Forms.DataGridView
Imports Dalrelia.DalreliaGeneral


''' <summary>
''' Holds two sources of tasks: mProject.Tasks is used when writing grid edits back, while mTasks,
''' passed in separately, is used for lookups driven by selection and the goto button.
''' </summary>
Public Class frmTableAccounting
    Private mProject As cDalreliaProject
    Private mTasks As colTasks
    ''' <summary>
    ''' Set to the file picked in the XML or schema save dialog; the XML save copies its Name into
    ''' settings as the next suggested file name.
    ''' </summary>
    Private XMLFileInfo As FileInfo
    ''' <summary>
    ''' False until Load completes. Selection code also clears it for a moment so that the events it
    ''' raises exit early, then sets it back.
    ''' </summary>
    Private bFormLoaded As Boolean
    ''' <summary>
    ''' True while the band tree and band grid are being synchronised, so each side's selection
    ''' handler ignores the change the other side is making.
    ''' </summary>
    Private bSelectionChanged As Boolean = False

    ''' <summary>
    ''' The dataset is filled from the project before the references are stored, so the grids that
    ''' Load binds already have rows to show.
    ''' </summary>
    Sub New(ByVal pProject As cDalreliaProject, ByVal pTasks As colTasks)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DsCostAccounting.InitializeData(pProject)

        bFormLoaded = False

        mProject = pProject
        mTasks = pTasks
    End Sub

    ''' <summary>
    ''' Copies each task-grid column width onto the column with the same index in the predecessor
    ''' and successor grids, so the three grids line up. The loop runs over the predecessor grid's
    ''' column count, so the task grid and successor grid need at least that many columns or the
    ''' indexer throws.
    ''' </summary>
    Private Sub SetColumnWidths()
        Dim A, B As DataGridViewColumn

        For lCol As Int32 = 0 To dgvPredecessors.Columns.Count - 1
            A = dgvTasks.Columns(lCol)
            B = dgvPredecessors.Columns(lCol)
            B.Width = A.Width
            B = dgvSuccessors.Columns(lCol)
            B.Width = A.Width
        Next

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Works out a suggested file name and folder, then hands them to SaveTasksXML3, which shows
    ''' the dialog and writes the file. Project names shorter than five characters reuse the last
    ''' XML name saved, or a fixed name if none was saved. Longer names use whatever
    ''' GetFileNameFromProjectName returns plus _Activities.xml; if it returns Bridge, the
    ''' suggestion is Bridge_Activities.xml.
    ''' </summary>
    Private Sub btnSaveXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveXML.Click
        Dim lLen As Integer = mProject.Name.Length
        Dim lFileName As String
        Dim sPathFile As String
        Dim sPath As String

        If lLen < 5 Then
            If My.Settings.DalreliaXMLFileName <> "" Then
                lFileName = My.Settings.DalreliaXMLFileName
            Else
                lFileName = "DalreliaActivities.xml"
            End If
        Else
            lFileName = MainModule.GetFileNameFromProjectName(mProject) & "_Activities.xml"
        End If

        ' The last project folder takes priority. Otherwise the default path is used; the first
        ' time it is empty, it is built from My Documents plus the configured directory name and
        ' stored back in settings.
        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            sPath = My.Settings.DalreLiaProjectLastFilePath
            sPathFile = sPath & "\" & lFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                sPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = sPath
            End If
            sPath = My.Settings.DalreliaProjectDefaultPath
            sPathFile = sPath & "\" & lFileName
        End If

        SaveTasksXML3(mProject, sPath, lFileName)
    End Sub

    ''' <summary>
    ''' Makes sure the folder exists and asks for a target file. It then wraps
    ''' moduleXML.WriteDalreliaProjectAsXML in a start and end document, so the project is written
    ''' as one standalone XML document. Cancelling the dialog writes nothing.
    ''' </summary>
    Private Sub SaveTasksXML3(ByVal pProject As cDalreliaProject, ByVal pPath As String, ByVal pFileName As String)
        Dim _FileWriter As System.IO.FileStream = Nothing
        Dim _XmlWriter As System.Xml.XmlTextWriter = Nothing
        Dim Result As DialogResult
        Dim sFileName As String

        ' After CreateDirectory the folder is checked again; if it still does not exist, the user
        ' is told and the method returns before the dialog opens.
        If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        SaveXMLFileDialog.InitialDirectory = pPath
        SaveXMLFileDialog.DefaultExt = "xml"
        SaveXMLFileDialog.FileName = pFileName
        SaveXMLFileDialog.Filter = My.Settings.DalreliaXMLFileFilters
        Result = SaveXMLFileDialog.ShowDialog()
        If Result = Windows.Forms.DialogResult.OK Then
            'get file name
            sFileName = SaveXMLFileDialog.FileName
            XMLFileInfo = My.Computer.FileSystem.GetFileInfo(sFileName)
            Try
                ' File.Create truncates any existing file of that name, so the overwrite happens
                ' as soon as the dialog returns OK. Encoding.Default ties the output to the
                ' platform default, whereas the schema export uses UTF8.
                _FileWriter = System.IO.File.Create(sFileName)
                _XmlWriter = New XmlTextWriter(_FileWriter, System.Text.Encoding.Default)
                _XmlWriter.Formatting = Formatting.Indented
                _XmlWriter.Indentation = 4
                _XmlWriter.QuoteChar = ControlChars.Quote
                ' Passing True makes the XML declaration carry standalone="yes".
                _XmlWriter.WriteStartDocument(True)
                moduleXML.WriteDalreliaProjectAsXML(pProject, _XmlWriter)
                _XmlWriter.WriteEndDocument()
            Catch Ex As Exception
                ' Any failure, including one inside the project writer, is shown to the user as
                ' the full exception text and is not rethrown.
                Windows.Forms.MessageBox.Show(Ex.ToString)
            Finally
                ' The XML writer is closed before the stream so that its buffered output reaches
                ' the file first.
                If Not _XmlWriter Is Nothing Then _XmlWriter.Close()
                If Not _FileWriter Is Nothing Then _FileWriter.Close()
                ' This runs in Finally, so the chosen name is remembered as the next suggestion
                ' even when writing failed.
                My.Settings.DalreliaXMLFileName = XMLFileInfo.Name
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Picks the folder the same way as the XML save. For short project names the suggested name is
    ''' always DalreliaActivities.txt, with no remembered name. Only the folder and the bare file
    ''' name are passed on.
    ''' </summary>
    Private Sub btnSaveCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCSV.Click
        Dim lLen As Integer = mProject.Name.Length
        Dim lFileName As String
        Dim sPath As String
        Dim sDefPath As String

        If lLen < 5 Then
            lFileName = "DalreliaActivities.txt"
        Else
            lFileName = MainModule.GetFileNameFromProjectName(mProject) & "_Activities.txt"
        End If

        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            sDefPath = My.Settings.DalreLiaProjectLastFilePath
            sPath = sDefPath & "\" & lFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                sDefPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = sDefPath
            End If
            sDefPath = My.Settings.DalreliaProjectDefaultPath
            sPath = sDefPath & "\" & lFileName
        End If


        SaveCsvFileAs(sDefPath, lFileName)

    End Sub

    ''' <summary>
    ''' Writes one header row, then the rows for bands and their tasks through WriteBands. Every row
    ''' is built field by field with trailing commas, so its field order has to match
    ''' WriteTaskHeader for the columns to line up.
    ''' </summary>
    Public Sub SaveCsvFileAs(ByVal pPath As String, ByVal pFileName As String)
        Dim lRow As Integer
        Dim _fileWriter As IO.StreamWriter = Nothing
        Dim _fileInfo As FileInfo
        Dim Result As DialogResult
        Dim sFileName As String

        If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        SaveCSVFileDialog.InitialDirectory = pPath
        SaveCSVFileDialog.DefaultExt = "txt"
        SaveCSVFileDialog.FileName = pFileName
        ' This filter is fixed here, while the XML exports read theirs from settings.
        SaveCSVFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        Result = SaveCSVFileDialog.ShowDialog()
        If Result = Windows.Forms.DialogResult.OK Then
            'get file name
            sFileName = SaveCSVFileDialog.FileName
            _fileInfo = My.Computer.FileSystem.GetFileInfo(sFileName)
            Try
                ' StreamWriter on a path creates or overwrites the file and writes UTF-8 text.
                _fileWriter = New IO.StreamWriter(sFileName)
                WriteTaskHeader(_fileWriter)
                ' mProject.Bands may hold child bands as well. WriteBands writes only parentless
                ' ones at this level and reaches the children by recursion, so each child follows
                ' its parent's tasks.
                lRow = WriteBands(mProject.Bands, _fileWriter)
                _fileWriter.Close()
                MessageBox.Show("Activities saved to " & sFileName)
            Catch Ex As Exception
                MessageBox.Show(Ex.ToString)
            Finally
                If Not _fileWriter Is Nothing Then
                    _fileWriter.Close()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes each top-level band as a summary row, then that band's tasks, then its sub-bands
    ''' recursively. Band rows put blanks or fixed values in the task-only columns so they keep the
    ''' same 47-field width as task rows. The count returned grows by one per top-level band plus
    ''' that band's task count; for example, two top-level bands with 3 and 4 tasks give 9.
    ''' </summary>
    Function WriteBands(ByVal pBands As colBands, ByVal pStream As IO.StreamWriter) As Integer
        Dim lRow As Integer = 0
        Dim bIncludeLinks As Boolean = chkIncludeLinkInfo.Checked

        For Each loBand As cBand In pBands.BandList
            With loBand
                lRow = lRow + 1
                'new texts
                If loBand.ParentBand Is Nothing Then
                    ' A band with no MspUniqueID gets its own ID plus 900000 in the UniqueID
                    ' column, so band 12 is written as 900012. Otherwise the stored MspUniqueID is
                    ' used. The "0" format prints a whole number.
                    If .MspUniqueID = 0 Then
                        pStream.Write(loBand.ID & "," & Format(loBand.ID + 900000, "0") & ",""" & .Name & """,")
                    Else
                        pStream.Write(loBand.ID & "," & Format(.MspUniqueID, "0") & ",""" & .Name & """,")
                    End If
                    ' After the quoted name comes a blank ActivityID, then the band ID under
                    ' BandID and its chart row ID under RowID.
                    pStream.Write(" ," & loBand.ID & "," & loBand.ChartRow.ID & ",")
                    ' A band's span start and end fill the Start and Finish columns.
                    pStream.Write(DateToText(.SpanStart) & "," & DateToText(.SpanEnd) & ",")
                    ' These seventeen blank fields cover DurationDays through ConstraintType.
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
                    ' For band rows, Milestone is always No and Summary is always Yes.
                    pStream.Write("No,")
                    pStream.Write("Yes,")
                    ' The predecessor, successor and Impacted columns stay blank for bands.
                    pStream.Write(" ,")
                    pStream.Write(" ,")
                    pStream.Write(" ,")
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
                    ' The Properties text goes into the Class column, wrapped in quotes so that
                    ' commas inside it stay within one field.
                    pStream.Write("""" & .Properties.ToString & """,")
                    pStream.Write(" ,")
                    pStream.Write(" ,")
                    ' Outline level and number are followed by a space before the comma in
                    ' top-level band rows.
                    pStream.Write(.MspOutlineLevel & " ,")
                    pStream.Write(.MspOutlineNumber & " ,")
                    ' PlannedValue, EarnedValue and ActualCost stay blank. The final WriteLine
                    ' puts None in AccrualMethod, writes empty Code1 to Code6 fields and ends the
                    ' row.
                    pStream.Write(" ,")
                    pStream.Write(" ,")
                    pStream.Write(" ,")
                    pStream.WriteLine("None,,,,,,")
                    ' The band's tasks are written directly under the band's own row.
                    WriteTasks(.Tasks, pStream, lRow)
                    lRow = lRow + .Tasks.Count
                End If
                ' ParentBand is tested again because this If sits outside the first one; only
                ' top-level bands start the descent into sub-bands.
                If loBand.ParentBand Is Nothing AndAlso loBand.SubBands.Count > 0 Then
                    WriteSubBands(.SubBands, pStream, lRow)
                End If
            End With
        Next

        Return lRow

    End Function

    ''' <summary>
    ''' Writes every band in pBands in the same layout as a top-level band row, then its tasks, then
    ''' recurses into its own sub-bands. The order is depth-first: a child row, its tasks, then that
    ''' child's descendants, before the next sibling. Unlike WriteBands, it does not test
    ''' ParentBand.
    ''' </summary>
    Function WriteSubBands(ByVal pBands As colBands, ByVal pStream As IO.StreamWriter, ByVal pRow As Integer) As Integer
        Dim lRow As Integer = 0
        Dim bIncludeLinks As Boolean = chkIncludeLinkInfo.Checked

        For Each loBand As cBand In pBands.BandList
            With loBand
                lRow = lRow + pRow + 1
                'new texts
                If loBand.MspUniqueID = 0 Then
                    pStream.Write(loBand.ID & "," & Format(loBand.ID + 900000, "0") & ",""" & .Name & """,")
                Else
                    pStream.Write(loBand.ID & "," & Format(.MspUniqueID, "0") & ",""" & .Name & """,")
                End If
                pStream.Write(" ," & loBand.ID & "," & loBand.ChartRow.ID & ",")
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
                pStream.Write("No,")
                pStream.Write("Yes,")
                pStream.Write(" ,")
                pStream.Write(" ,")
                pStream.Write(" ,")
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
                pStream.Write(" ,")
                pStream.Write(" ,")
                ' In sub-band rows, outline level and number are written with no space before the
                ' comma.
                pStream.Write(.MspOutlineLevel & ",")
                pStream.Write(.MspOutlineNumber & ",")
                pStream.Write(" ,")
                pStream.Write(" ,")
                pStream.Write(" ,")
                pStream.WriteLine("None,,,,,,")
                WriteTasks(.Tasks, pStream, lRow)
                lRow = lRow + .Tasks.Count
                ' The recursion stops at bands that have no sub-bands.
                If loBand.SubBands.Count > 0 Then
                    WriteSubBands(.SubBands, pStream, lRow)
                End If
            End With
        Next

        Return lRow

    End Function

    ''' <summary>
    ''' Writes one row per task in the collection's order, with 47 fields in header order and a
    ''' WriteLine at the end. Flags are written as Yes or No, durations and slack use one decimal,
    ''' and the lists of predecessors, successors and resources become single quoted fields.
    ''' </summary>
    Sub WriteTasks(ByVal pTasks As colTasks, ByVal pStream As IO.StreamWriter, Optional ByVal pRow As Integer = 1)
        Dim lRow As Integer = pRow + 1
        Dim bIncludeLinks As Boolean = chkIncludeLinkInfo.Checked
        Dim lCnt, lPred, lSucc As Integer
        Dim lResCnt, lRes As Integer

        For Each loTask As cTask In pTasks.TaskList
            With loTask
                'new texts
                pStream.Write(.ID & "," & .ID & ",""" & .Name & """,")
                pStream.Write(.ActivityID & ",")
                ' Summary tasks leave BandID and RowID blank, so their Band and ChartRow are not
                ' read at this point.
                If Not .Summary Then
                    pStream.Write(loTask.Band.ID & "," & loTask.ChartRow.ID & ",")
                Else
                    pStream.Write(" , ,")
                End If
                pStream.Write(DateToText(.Start) & "," & DateToText(.Finish) & ",")
                ' Durations are written in days with one decimal place; 3.14 days is written as
                ' 3.1.
                pStream.Write(Format$(.WorkDurationDays, "0.0") & ",")
                ' Any duration type other than SpanTime is labelled Work Span.
                If .DurationType = DalreliaGeneral.eDurationType.SpanTime Then
                    pStream.Write("Cal Span,")
                Else
                    pStream.Write("Work Span,")
                End If
                ' Actual and remaining work days fill the DurationComplete and DurationRemaining
                ' columns.
                pStream.Write(Format$(loTask.WorkDurationActualDays, "0.0") & ",")
                pStream.Write(Format$(loTask.WorkDurationRemainingDays, "0.0") & ",")
                ' The fields follow header order. ActualStart and ActualFinish fill the
                ' UpdatedStart and UpdatedFinish columns, and ReportedStart and ReportedFinish,
                ' two lines down, fill the columns headed ActualStart and ActualFinish.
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
                ' Single.MaxValue marks slack that has no value; it is written as 0.0 instead of a
                ' huge number.
                If loTask.TotalSlack = Single.MaxValue Then
                    pStream.Write("0.0,")
                Else
                    pStream.Write(Format$(loTask.TotalSlack, "0.0") & ",")
                End If
                If .Constrained Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If
                ' Each constraint type maps to a short code. Any value not listed here leaves the
                ' ConstraintType field blank.
                Select Case loTask.ConstraintID
                    Case eConstraintType.ALAP
                        pStream.Write("ALAP,")
                    Case eConstraintType.ASAP
                        pStream.Write("ASAP,")
                    Case eConstraintType.FinishNoEarlierThan
                        pStream.Write("FNET,")
                    Case eConstraintType.FinishNoLaterThan
                        pStream.Write("FNLT,")
                    Case eConstraintType.MustFinishOn
                        pStream.Write("MFO,")
                    Case eConstraintType.MustStartOn
                        pStream.Write("MSO,")
                    Case eConstraintType.StartNoEarlierThan
                        pStream.Write("SNET,")
                    Case eConstraintType.StartNoLaterThan
                        pStream.Write("SNLT,")
                    Case Else
                        pStream.Write(" ,")
                End Select
                If .Milestone Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If
                If .Summary Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If
                ' All predecessor IDs go into one quoted field separated by commas. lCnt counts
                ' positions so that the closing quote, not a separator, follows the last ID. With
                ' link info off, predecessors 4 and 9 give "4,9". With it on, each ID is followed
                ' directly by the text from WriteLinkInfo. A task with no predecessors writes only
                ' a comma, which leaves an empty field.
                If loTask.Predecessors.Count > 0 Then
                    lCnt = 0
                    lPred = loTask.Predecessors.Count
                    pStream.Write("""")
                    For Each loPred As cTask In loTask.Predecessors.TaskList
                        pStream.Write(loPred.ID)
                        If bIncludeLinks Then
                            WriteLinkInfo(pStream, loPred, loTask)
                        End If
                        lCnt += 1
                        If lCnt = lPred Then
                            pStream.Write(""",")
                        Else
                            pStream.Write(",")
                        End If
                    Next
                Else
                    pStream.Write(",")
                End If
                ' Successors follow the same pattern. WriteLinkInfo is called with this task as
                ' the predecessor, so the same relationship is found from the other end.
                If loTask.Successors.Count > 0 Then
                    lCnt = 0
                    lSucc = loTask.Successors.Count
                    pStream.Write("""")
                    For Each loSucc As cTask In loTask.Successors.TaskList
                        pStream.Write(loSucc.ID)
                        If bIncludeLinks Then
                            WriteLinkInfo(pStream, loTask, loSucc)
                        End If
                        lCnt += 1
                        If lCnt = lSucc Then
                            pStream.Write(""",")
                        Else
                            pStream.Write(",")
                        End If
                    Next
                Else
                    pStream.Write(",")
                End If
                If loTask.ImpactedTask Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If
                If loTask.UserRestricted Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If
                If loTask.Frozen Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If
                ' Quotes keep any commas in the Properties text inside the Class field.
                pStream.Write("""" & .Properties.ToString & """,")
                ' Resource IDs are written as one quoted, comma-separated list, using the same
                ' closing-quote rule as the predecessor list.
                If loTask.ResourceAssignments.Count > 0 Then
                    lResCnt = 0
                    lRes = loTask.ResourceAssignments.Count
                    pStream.Write("""")
                    For Each loRes As cResourceAssignment In loTask.ResourceAssignments.ResourceAssignmentList
                        pStream.Write(loRes.Resource.ID)
                        lResCnt += 1
                        If lResCnt = lRes Then
                            pStream.Write(""",")
                        Else
                            pStream.Write(",")
                        End If
                    Next
                Else
                    pStream.Write(",")
                End If
                ' The calendar's ToString text is quoted and goes in the CalendarID column.
                pStream.Write("""" & loTask.TaskCalendar.ToString & """,")
                ' A task's outline level is one deeper than its band's; a task in a level-2 band
                ' is written as 3.
                pStream.Write((loTask.Band.MspOutlineLevel + 1) & ",")
                pStream.Write(loTask.MspOutlineNumber & ",")
                pStream.Write(loTask.PlannedTaskValue & ",")
                pStream.Write(loTask.EarnedTaskValue & ",")
                pStream.Write(loTask.ActualTaskCost & ",")
                pStream.Write(loTask.AccrualMethodName & ",")
                ' Each of the six search codes is optional, and a missing one leaves its field
                ' empty. The sixth code ends the row with WriteLine and writes a single space when
                ' it is absent.
                If loTask.TaskSearchCode1 IsNot Nothing Then
                    pStream.Write(loTask.TaskSearchCode1.Value & ",")
                Else
                    pStream.Write(",")
                End If
                If loTask.TaskSearchCode2 IsNot Nothing Then
                    pStream.Write(loTask.TaskSearchCode2.Value & ",")
                Else
                    pStream.Write(",")
                End If
                If loTask.TaskSearchCode3 IsNot Nothing Then
                    pStream.Write(loTask.TaskSearchCode3.Value & ",")
                Else
                    pStream.Write(",")
                End If
                If loTask.TaskSearchCode4 IsNot Nothing Then
                    pStream.Write(loTask.TaskSearchCode4.Value & ",")
                Else
                    pStream.Write(",")
                End If
                If loTask.TaskSearchCode5 IsNot Nothing Then
                    pStream.Write(loTask.TaskSearchCode5.Value & ",")
                Else
                    pStream.Write(",")
                End If
                If loTask.TaskSearchCode6 IsNot Nothing Then
                    pStream.WriteLine(loTask.TaskSearchCode6.Value)
                Else
                    pStream.WriteLine(" ")
                End If
                lRow = lRow + 1
            End With
        Next
    End Sub

    ''' <summary>
    ''' Appends the relationship type name and any lag for the link from pPred to pSucc, searching
    ''' pPred's relationship list. If no relationship matches, nothing is added and the field holds
    ''' the bare ID. Lag is signed and the unit is singular or plural: 3 gives +3 days, 1 gives +1
    ''' day, -1 gives -1 day, -2 gives -2 days, and zero adds nothing after the type name.
    ''' </summary>
    Sub WriteLinkInfo(ByVal pStream As IO.StreamWriter, ByVal pPred As cTask, _
                ByVal pSucc As cTask)
        For Each loRelation As cRelationship In pPred.TaskRelationships.RelationsList
            With loRelation
                ' Both ends are compared by ID so that only this exact pair matches; the loop
                ' stops at the first match.
                If (.Successor.ID = pSucc.ID) AndAlso (.Predecessor.ID = pPred.ID) Then
                    pStream.Write(.RelationShipTypeName)
                    If .LagDays > 0 Then
                        If .LagDays > 1 Then
                            pStream.Write(Format(loRelation.LagDays, "+0") & " days")
                        Else
                            pStream.Write(Format(loRelation.LagDays, "+0") & " day")
                        End If
                    ElseIf .LagDays < 0 Then
                        If .LagDays < -1 Then
                            pStream.Write(Format(loRelation.LagDays, "0") & " days")
                        Else
                            pStream.Write(Format(loRelation.LagDays, "0") & " day")
                        End If
                    End If
                    Exit For
                End If
            End With
        Next loRelation
    End Sub

    ''' <summary>
    ''' Writes the 47 column names that every band and task row is laid out to match. If a column is
    ''' added or moved here, WriteBands, WriteSubBands and WriteTasks need the same change.
    ''' </summary>
    Sub WriteTaskHeader(ByVal pStream As IO.StreamWriter)
        With pStream
            .Write("#,UniqueID,Name,ActivityID,BandID,RowID,Start,Finish,DurationDays,DurationType,")
            .Write("DurationComplete,DurationRemaining,UpdatedStart,UpdatedFinish,EarlyStart,EarlyFinish,")
            .Write("LateStart,LateFinish,ActualStart,ActualFinish,Modified,Critical,TotalFloat,Constrained,ConstraintType,")
            .Write("Milestone,Summary,Unique_ID_Predecessors,Unique_ID_Successors,Impacted,Restricted,Frozen,Class,ResourceID,CalendarID,OutlineLevel,OutlineNumber,")
            .WriteLine("PlannedValue,EarnedValue,ActualCost,AccrualMethod,Code1,Code2,Code3,Code4,Code5,Code6")
        End With
    End Sub

    Private Sub dgvTasks_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvTasks.CellBeginEdit
        'allow edits

    End Sub

    ''' <summary>
    ''' Copies a committed edit back to the task whose ID is in the row's TaskID cell, looked up in
    ''' mProject.Tasks. Numeric values go to PlannedTaskValue or ActualTaskCost according to the
    ''' column name. Non-numeric text reaches the task only in the Name column. Rows whose TaskID is
    ''' zero or less are ignored. At the end the row's error text is cleared, removing any message
    ''' set by CellValidating.
    ''' </summary>
    Private Sub dgvTasks_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.CellEndEdit
        Dim loDGV As DataGridView = DirectCast(sender, DataGridView)
        Dim lCol As Integer = e.ColumnIndex
        Dim lRow As Integer = e.RowIndex
        Dim lTaskID As Long
        Dim loCell As DataGridViewCell
        Dim loTask As cTask
        Dim loRow As DataGridViewRow
        Dim loColumn As DataGridViewCell
        Dim lSng As Single
        Dim lText As String

        If loDGV.CurrentCell IsNot Nothing Then
            loCell = loDGV.CurrentCell
            ' IsNumeric picks the branch, so a task name that happens to be numeric, such as 42,
            ' is handled by the Name case inside the numeric branch.
            If IsNumeric(loCell.Value) Then
                lSng = loCell.Value
                loRow = loDGV.CurrentRow
                If loRow IsNot Nothing Then
                    loColumn = loRow.Cells("TaskID")
                    If loColumn IsNot Nothing Then
                        lTaskID = loColumn.Value
                        If lTaskID > 0 Then
                            loTask = mProject.Tasks.Item(lTaskID)
                            If loTask IsNot Nothing Then
                                If loCell.OwningColumn.Name = "PlannedValue" Then
                                    loTask.PlannedTaskValue = lSng
                                ElseIf loCell.OwningColumn.Name = "ActualCost" Then
                                    loTask.ActualTaskCost = lSng
                                ElseIf loCell.OwningColumn.Name = "Name" Then
                                    lText = loCell.Value
                                    loTask.Name = lText
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                lText = loCell.Value
                loRow = loDGV.CurrentRow
                If loRow IsNot Nothing Then
                    loColumn = loRow.Cells("TaskID")
                    If loColumn IsNot Nothing Then
                        lTaskID = loColumn.Value
                        If lTaskID > 0 Then
                            loTask = mProject.Tasks.Item(lTaskID)
                            If loCell.OwningColumn.Name = "Name" Then
                                loTask.Name = lText
                            End If
                        End If
                    End If
                End If
            End If
        End If

        dgvTasks.Rows(e.RowIndex).ErrorText = ""

    End Sub

    Private Sub dgvTasks_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgvTasks.ColumnWidthChanged
        If Not bFormLoaded Then Exit Sub

    End Sub

    ''' <summary>
    ''' Saves this form's dialog settings every time it closes, through the shared helper; Load
    ''' reads them back through LoadDialogSettingsFromFile.
    ''' </summary>
    Private Sub frmTableAccounting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    ''' <summary>
    ''' Centres the form over ofMain and binds the task, predecessor, successor and band grids to
    ''' their dataset tables. It then inserts the accounting-method combo column, builds the band
    ''' tree and applies the saved settings. Only after all that does it set bFormLoaded, which lets
    ''' the selection and formatting handlers run. An exception anywhere leaves bFormLoaded False,
    ''' so those handlers stay inactive for the life of the form.
    ''' </summary>
    Private Sub frmTableTasks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim loCol As DataGridViewComboBoxColumn

        'center the form
        Me.Top = ofMain.Top + (ofMain.Height \ 2) - (Me.Height \ 2)
        ' Integer division keeps the offsets whole. With the main form at Left 100 and Width 800
        ' and this form 400 wide, Left becomes 100 + 400 - 200 = 300.
        Me.Left = ofMain.Left + (ofMain.Width \ 2) - (Me.Width \ 2)

        Me.Text = "P:" & mProject.ID.ToString & "-Accounting Costs: Activities"

        Try
            dgvTasks.DataSource = DsCostAccounting
            dgvTasks.DataMember = DsCostAccounting.Tasks.TableName
            dgvTasks.MultiSelect = False

            dgvPredecessors.DataSource = DsCostAccounting
            dgvPredecessors.DataMember = DsCostAccounting.Predecessors.TableName
            dgvPredecessors.MultiSelect = False

            dgvSuccessors.DataSource = DsCostAccounting
            dgvSuccessors.DataMember = DsCostAccounting.Successors.TableName
            dgvSuccessors.MultiSelect = False

            ' Link details for the CSV export are switched on here, before the saved dialog
            ' settings are applied.
            chkIncludeLinkInfo.Checked = True

            dgvTasks.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            ' Autosizing is turned off first so that the fixed width of 100 on the second column
            ' stays in place.
            dgvTasks.Columns.Item(1).Width = 100

            dgvBands.DataSource = DsCostAccounting
            dgvBands.DataMember = DsCostAccounting.Bands.TableName
            dgvBands.MultiSelect = False

            dgvBands.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            ' CellValueNeeded and CellValuePushed below read and store the combo's value from the
            ' band objects; virtual mode is what makes the grid raise those events for unbound
            ' cells.
            dgvBands.VirtualMode = True

            loCol = New DataGridViewComboBoxColumn
            With loCol
                .Name = "cboBandAccountingMethod"
                .DataPropertyName = "oBandAccountingMethod"
                .HeaderText = "Acnt Method"
                .DropDownWidth = 160
                .Width = 90
                .MaxDropDownItems = 2
                .FlatStyle = FlatStyle.Flat
                .ReadOnly = False
                ' These two strings have to match, character for character, the text that
                ' CellValueNeeded writes and CellValuePushed compares against.
                .Items.AddRange(New String() {"By Activity", "By Band"})
            End With
            ' The combo is inserted at the index of BandAccrualMethod, which puts it just before
            ' that column. The dataset's band table must contain a BandAccrualMethod column.
            dgvBands.Columns.Insert(dgvBands.Columns("BandAccrualMethod").Index, loCol)
            LoadBandTreeView()

            tabActivities.Select()

            Call LoadDialogSettingsFromFile(Me, True, True, True)

            ' This is checked after the saved settings are applied, so the pin image matches the
            ' final TopMost state.
            If Me.TopMost Then
                btnTopmost.Image = My.Resources.PushpinHS2
            Else
                btnTopmost.Image = My.Resources.PushpinHS1
            End If

            bFormLoaded = True

        Catch ex As Exception
            MsgBox("Error Loading Table: " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the tree from top-level bands sorted by ascending start date, numbered 1, 2, 3 in
    ''' that order. Each label is stored in the band's TreeViewLevel, and LoadSubBandsToTreeView
    ''' extends it for each child, so the second child of band 3 becomes 3.2. Each node's Tag holds
    ''' its cBand, which the selection and goto handlers read.
    ''' </summary>
    Private Sub LoadBandTreeView()
        'build treeview
        Dim lLevel As Integer

        Dim sLevel As String
        Dim loNode As TreeNode
        Dim bFirstLevel As Boolean

        Dim lBands As IList(Of cBand)

        'first, level 1 nodes
        lBands = mProject.Bands.BandsSortedByStartDateAscending

        tvwBands.Nodes.Clear()
        ' BeginUpdate holds repainting until EndUpdate, so the tree is drawn once after all nodes
        ' are added.
        tvwBands.BeginUpdate()
        lLevel = 1
        For Each loBand As cBand In lBands
            ' Only parentless bands get a top-level number. Child bands in this list are skipped
            ' here and numbered through their parent.
            bFirstLevel = (loBand.ParentBand Is Nothing)
            If bFirstLevel = True Then
                sLevel = lLevel.ToString
                loNode = New TreeNode(sLevel & " (" & loBand.ID.ToString & ") " & loBand.Name)
                loBand.TreeViewLevel = sLevel
                loNode.Tag = loBand
                tvwBands.Nodes.Add(loNode)
                If loBand.SubBands.Count > 0 Then
                    LoadSubBandsToTreeView(loBand, loNode)
                End If
                lLevel = lLevel + 1
            End If
        Next loBand
        tvwBands.EndUpdate()
        tvwBands.Refresh()
    End Sub

    ''' <summary>
    ''' Each child's label is built from its parent's TreeViewLevel, so that value must already be
    ''' set; the recursion sets it on each child before going deeper. Children are numbered from 1
    ''' in start-date order, and the node text is the label, the band ID in brackets, then the name,
    ''' for example 1.2 (17) Earthworks.
    ''' </summary>
    Private Sub LoadSubBandsToTreeView(ByVal pBand As cBand, ByVal pNode As TreeNode)
        Dim lLevel As Integer = 1
        Dim sLevel As String
        Dim loNode As TreeNode
        Dim lBands As IList(Of cBand)

        lBands = pBand.SubBands.BandsSortedByStartDateAscending
        For Each loBand As cBand In lBands
            sLevel = pBand.TreeViewLevel & "." & lLevel.ToString
            loNode = New TreeNode(sLevel & " (" & loBand.ID.ToString & ") " & loBand.Name)
            loBand.TreeViewLevel = sLevel
            loNode.Tag = loBand
            pNode.Nodes.Add(loNode)
            If loBand.SubBands.Count > 0 Then
                LoadSubBandsToTreeView(loBand, loNode)
            End If
            lLevel = lLevel + 1
        Next loBand


    End Sub

    ''' <summary>
    ''' Clicking a row in the predecessor grid selects that task in the main task grid.
    ''' </summary>
    Private Sub dgvPredecessors_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPredecessors.CellClick
        If Not bFormLoaded Then Exit Sub

        SelectTaskFromRelation(dgvPredecessors)
    End Sub

    ''' <summary>
    ''' Clicking a row in the successor grid selects that task in the main task grid.
    ''' </summary>
    Private Sub dgvSuccessors_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSuccessors.CellClick
        If Not bFormLoaded Then Exit Sub

        SelectTaskFromRelation(dgvSuccessors)
    End Sub

    ''' <summary>
    ''' Refills the predecessor and successor tables for the task in the first selected cell's row.
    ''' bFormLoaded is held False meanwhile, so the selection events raised while those tables are
    ''' cleared and refilled exit at once instead of moving the task grid. It is set back to True on
    ''' both exit paths.
    ''' </summary>
    Private Sub dgvTasks_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTasks.SelectionChanged
        Dim lID As Integer
        Dim loDGV As DataGridView = DirectCast(sender, DataGridView)
        Dim loCell As DataGridViewCell
        Dim loRow As DataGridViewRow
        Dim loTask As cTask
        Dim DsAct As dsCostAccounting

        If Not bFormLoaded Then Exit Sub

        bFormLoaded = False
        ' The button stays disabled until a row is found.
        btnGotoActivity.Enabled = False

        DsAct = DsCostAccounting

        ' The tables are cleared before refilling, so the relation grids never show links from two
        ' tasks at once.
        If DsAct.Predecessors.Rows.Count > 0 Then DsAct.Predecessors.Clear()
        If DsAct.Successors.Rows.Count > 0 Then DsAct.Successors.Clear()

        If dgvTasks.SelectedCells.Count > 0 Then
            loCell = dgvTasks.SelectedCells(0)
            If loCell IsNot Nothing AndAlso Not mProject Is Nothing Then
                loRow = loCell.OwningRow
                If Not loRow Is Nothing Then
                    With loRow
                        If Not loRow Is Nothing Then
                            btnGotoActivity.Enabled = True
                            loCell = .Cells("TaskID")
                            'goto the task according to the chart
                            If TypeOf loCell.Value Is System.DBNull Then
                                bFormLoaded = True
                                Exit Sub
                            End If
                            lID = loCell.Value
                            loTask = mTasks.Item(lID)
                            If Not loTask Is Nothing Then
                                btnGotoActivity.Enabled = True
                                ' The Tag keeps the task, which btnGotoActivity_Click sends to the
                                ' chart.
                                btnGotoActivity.Tag = loTask
                                'select everything there too
                                If loTask.Predecessors.Count > 0 Then
                                    ' These dataset helpers fill the tables that the relation
                                    ' grids are bound to, from the task's link collections.
                                    DsAct.AddPredTasks(loTask.Predecessors, DsAct.Predecessors)
                                End If
                                If loTask.Successors.Count > 0 Then
                                    DsAct.AddSuccTasks(loTask.Successors, DsAct.Successors)
                                End If
                            End If
                        Else
                        End If
                    End With
                End If
            End If
        End If

        DsAct = Nothing

        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Moving the selection in the successor grid also moves the task grid to that task.
    ''' </summary>
    Private Sub dgvSuccessors_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSuccessors.SelectionChanged
        If Not bFormLoaded Then Exit Sub

        SelectTaskFromRelation(dgvSuccessors)

    End Sub

    ''' <summary>
    ''' Reads TaskID from the relation grid's current row, finds that task in mTasks and selects it
    ''' in dgvTasks. It does nothing before Load finishes, when TaskID is DBNull, or when the lookup
    ''' returns Nothing.
    ''' </summary>
    Private Sub SelectTaskFromRelation(ByVal pDGV As DataGridView)
        Dim lID As Integer
        Dim loCell As DataGridViewCell
        Dim loRow As DataGridViewRow
        Dim loTask As cTask

        If Not bFormLoaded Then Exit Sub

        loRow = pDGV.CurrentRow
        If loRow IsNot Nothing Then
            loCell = loRow.Cells("TaskID")
            If TypeOf loCell.Value Is System.DBNull Then Exit Sub
            lID = loCell.Value
            loTask = mTasks.Item(lID)
            If loTask IsNot Nothing Then SelectTaskInDataGridView(dgvTasks, loTask)
        End If
    End Sub

    ''' <summary>
    ''' Searches every task-grid row in turn for a matching TaskID and selects the first one found.
    ''' The task is stored on btnGotoActivity.Tag even if no row matches.
    ''' </summary>
    Private Sub SelectTaskInDataGridView(ByVal pDGV As DataGridView, ByVal pTask As cTask)
        Dim lRowIndex As Integer
        Dim lTaskID As Integer
        Dim loRow As DataGridViewRow
        Dim loTaskIDCell As DataGridViewCell

        lTaskID = pTask.ID
        ' Debug.Print writes a trace line in debug builds only.
        Debug.Print("SelectTaskInDGVrow: " & lTaskID.ToString)
        btnGotoActivity.Tag = pTask
        For Each loRow In pDGV.Rows
            loTaskIDCell = loRow.Cells("TaskID")
            If Not TypeOf loTaskIDCell.Value Is System.DBNull Then
                lRowIndex = loTaskIDCell.Value
                If lRowIndex = lTaskID Then
                    'got it
                    bFormLoaded = False
                    ' ClearSelection runs while bFormLoaded is False, so the SelectionChanged it
                    ' raises on the task grid is ignored.
                    pDGV.ClearSelection()
                    If Not loRow.Displayed Then
                        ' The grid scrolls only when the row is off screen, and it puts the row at
                        ' the top.
                        pDGV.FirstDisplayedScrollingRowIndex = loRow.Index
                    End If
                    ' bFormLoaded is set back before the cell is selected.
                    ' dgvTasks_SelectionChanged then runs for the new task and refills the
                    ' relation grids with that task's links, so clicking a successor moves on to
                    ' that successor's own links.
                    bFormLoaded = True
                    loRow.Cells("TaskID").Selected = True
                    Exit For
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Moving the selection in the predecessor grid moves the task grid to that task.
    ''' </summary>
    Private Sub dgvPredecessors_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvPredecessors.SelectionChanged
        If Not bFormLoaded Then Exit Sub

        SelectTaskFromRelation(dgvPredecessors)
    End Sub

    ''' <summary>
    ''' The goto button is enabled whenever a task row gains focus and disabled when it loses focus.
    ''' </summary>
    Private Sub dgvTasks_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.RowEnter
        btnGotoActivity.Enabled = True
    End Sub

    Private Sub dgvTasks_RowLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.RowLeave
        btnGotoActivity.Enabled = False
    End Sub

    ''' <summary>
    ''' Uses the task already stored in the button's Tag by the selection code. Only when the Tag
    ''' holds no task does it fall back to the first selected row; in that case it reads the ID from
    ''' column 0, not from the TaskID column by name.
    ''' </summary>
    Private Sub btnGotoActivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoActivity.Click
        Dim lID As Long
        Dim loCell As DataGridViewCell
        Dim loTask As cTask
        Dim loRow As DataGridViewRow

        If TypeOf btnGotoActivity.Tag Is cTask Then
            loTask = DirectCast(btnGotoActivity.Tag, cTask)
            mProject.ProjChart.GoToActivity(loTask)
        ElseIf dgvTasks.SelectedRows.Count > 0 Then
            loRow = dgvTasks.SelectedRows(0)
            If loRow IsNot Nothing Then
                loCell = loRow.Cells(0)
                'goto the task according to the chart
                If TypeOf loCell.Value Is System.DBNull Then Exit Sub
                lID = loCell.Value
                loTask = mTasks.Item(lID)
                If loTask IsNot Nothing Then
                    btnGotoActivity.Tag = loTask
                    mProject.ProjChart.GoToActivity(loTask)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same folder logic as the XML save. The suggested name is the project-derived name
    ''' plus _Accounting.xsd, or a fixed name for short project names.
    ''' </summary>
    Private Sub btnSaveSchema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSchema.Click
        Dim lLen As Integer = mProject.Name.Length
        Dim lFileName As String
        Dim sPathFile As String
        Dim sPath As String

        If lLen < 5 Then
            lFileName = "DalreliaAccounting.xsd"
        Else
            lFileName = MainModule.GetFileNameFromProjectName(mProject) & "_Accounting.xsd"
        End If

        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            sPath = My.Settings.DalreLiaProjectLastFilePath
            sPathFile = sPath & "\" & lFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                sPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = sPath
            End If
            sPath = My.Settings.DalreliaProjectDefaultPath
            sPathFile = sPath & "\" & lFileName
        End If

        SaveXMLSchema(mProject, sPath, lFileName)
    End Sub

    ''' <summary>
    ''' Writes the structure of the form's DsCostAccounting dataset, meaning its tables and columns
    ''' but not their rows, to a chosen .xsd file in UTF-8. Unlike the XML export, it does not
    ''' change the remembered XML file name.
    ''' </summary>
    Public Sub SaveXMLSchema(ByVal pProject As cDalreliaProject, ByVal pPath As String, ByVal pFileName As String)
        Dim _FileWriter As System.IO.FileStream = Nothing
        Dim _XmlWriter As System.Xml.XmlTextWriter = Nothing
        Dim Result As DialogResult
        Dim sFileName As String

        If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        SaveXMLFileDialog.InitialDirectory = pPath
        SaveXMLFileDialog.DefaultExt = "xsd"
        SaveXMLFileDialog.FileName = pFileName
        SaveXMLFileDialog.Filter = My.Settings.DalreliaXmlSchemaFilters
        Result = SaveXMLFileDialog.ShowDialog()
        If Result = Windows.Forms.DialogResult.OK Then
            'get file name
            sFileName = SaveXMLFileDialog.FileName
            XMLFileInfo = My.Computer.FileSystem.GetFileInfo(sFileName)
            Try
                _FileWriter = System.IO.File.Create(sFileName)
                _XmlWriter = New XmlTextWriter(_FileWriter, System.Text.Encoding.UTF8)
                _XmlWriter.Formatting = Formatting.Indented
                _XmlWriter.Indentation = 4
                _XmlWriter.QuoteChar = ControlChars.Quote
                _XmlWriter.WriteStartDocument(True)
                Me.DsCostAccounting.WriteXmlSchema(_XmlWriter)
                _XmlWriter.WriteEndDocument()

            Catch Ex As Exception
                Windows.Forms.MessageBox.Show(Ex.ToString)
            Finally
                If Not _XmlWriter Is Nothing Then _XmlWriter.Close()
                If Not _FileWriter Is Nothing Then _FileWriter.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Selecting a node selects the matching row in the band grid. bSelectionChanged stays True
    ''' meanwhile, so the dgvBands_SelectionChanged raised by that row selection does not select in
    ''' the tree again.
    ''' </summary>
    Private Sub tvwBands_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwBands.AfterSelect
        Dim lBand As cBand
        Dim loNode As TreeNode

        If bSelectionChanged Then Exit Sub

        bSelectionChanged = True

        loNode = Me.tvwBands.SelectedNode
        If loNode IsNot Nothing Then
            If TypeOf loNode.Tag Is cBand Then
                lBand = DirectCast(loNode.Tag, cBand)
                If lBand IsNot Nothing Then SelectBandInGridView(lBand)
            End If
        End If

        bSelectionChanged = False
    End Sub

    ''' <summary>
    ''' Goes through the band grid's rows in order comparing BandID, selects the first match, and
    ''' scrolls it to the top if it is off screen.
    ''' </summary>
    Private Sub SelectBandInGridView(ByVal pBand As cBand)
        Dim lID As Long
        Dim loCell As DataGridViewCell
        Dim loRow As DataGridViewRow

        For Each loRow In dgvBands.Rows
            If loRow IsNot Nothing Then
                loCell = loRow.Cells("BandID")
                If loCell IsNot Nothing Then
                    lID = loCell.Value
                    If lID = pBand.ID Then
                        loRow.Selected = True
                        If Not loRow.Displayed Then dgvBands.FirstDisplayedScrollingRowIndex = loRow.Index
                        Exit For
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes planned value and actual cost edits back to the band found by the row's BandID in
    ''' mProject.Bands. Non-numeric text is ignored here; CellValidating has already kept it from
    ''' being committed. The combo's choice is stored by CellValuePushed, so for that column this
    ''' handler only calls Update to repaint.
    ''' </summary>
    Private Sub dgvBands_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBands.CellEndEdit
        Dim loDGV As DataGridView = DirectCast(sender, DataGridView)
        Dim lCol As Integer = e.ColumnIndex
        Dim lRow As Integer = e.RowIndex
        Dim lBandID As Long
        Dim lBand As cBand
        Dim loCell, loColCell As DataGridViewCell
        Dim loRow As DataGridViewRow
        Dim lSng As Single

        If loDGV.CurrentCell IsNot Nothing Then
            loCell = loDGV.CurrentCell
            loRow = loDGV.CurrentRow
            If loRow IsNot Nothing Then
                loColCell = loRow.Cells("BandID")
                If loColCell IsNot Nothing Then
                    lBandID = loColCell.Value
                    If lBandID > 0 Then
                        lBand = mProject.Bands.Item(lBandID)
                        If lBand IsNot Nothing Then
                            If loCell.OwningColumn.Name = "BandPlannedValue" Then
                                If IsNumeric(loCell.Value) Then
                                    lSng = loCell.Value
                                    lBand.PlannedBandValue = lSng
                                End If
                            ElseIf loCell.OwningColumn.Name = "BandActualCost" Then
                                If IsNumeric(loCell.Value) Then
                                    lSng = loCell.Value
                                    lBand.ActualBandCost = lSng
                                End If
                            ElseIf loCell.OwningColumn.Name = "cboBandAccountingMethod" Then
                                'update to new settting
                                dgvBands.Update()
                            End If
                        End If
                    End If
                End If
            End If
        End If

        dgvBands.Rows(e.RowIndex).ErrorText = ""

    End Sub

    ''' <summary>
    ''' Entering a planned value or actual cost cell starts editing at once. BeginEdit(True) selects
    ''' all the text, so typing replaces the old value.
    ''' </summary>
    Private Sub dgvBands_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBands.CellEnter
        Dim loRow As DataGridViewRow = dgvBands.Rows.Item(e.RowIndex)
        Dim loCell As DataGridViewCell

        If loRow IsNot Nothing Then

            loCell = loRow.Cells(e.ColumnIndex)
            If loCell.OwningColumn.Name = "BandPlannedValue" Then
                dgvBands.BeginEdit(True)
            ElseIf loCell.OwningColumn.Name = "BandActualCost" Then
                dgvBands.BeginEdit(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Colours the two value columns light blue with right alignment, and the combo column light
    ''' blue as well. Every other column is greyed and centred, including its selection colours, so
    ''' that read-only fields look inactive.
    ''' </summary>
    Private Sub dgvBands_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvBands.CellFormatting
        ' Mono formats cells while the designer adds the columns, before Load has added the
        ' accounting-method column this handler reads.
        If Not bFormLoaded Then Exit Sub
        Dim lColAccounting As Integer = dgvBands.Columns("cboBandAccountingMethod").Index

        If e.ColumnIndex = dgvBands.Columns("BandPlannedValue").Index Or _
            e.ColumnIndex = dgvBands.Columns("BandActualCost").Index Then
            e.CellStyle.BackColor = Color.LightBlue
            e.CellStyle.ForeColor = Color.Black
            e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ElseIf e.ColumnIndex = dgvBands.Columns("cboBandAccountingMethod").Index Then
            e.CellStyle.BackColor = Color.LightBlue
            e.CellStyle.ForeColor = Color.Black
        Else
            e.CellStyle.SelectionBackColor = Color.LightGray
            e.CellStyle.SelectionForeColor = Color.DarkGray
            e.CellStyle.BackColor = Color.WhiteSmoke
            e.CellStyle.ForeColor = Color.DarkGray
            e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If
    End Sub

    ''' <summary>
    ''' Rejects a planned value or actual cost that is not numeric before it is committed. Setting
    ''' Cancel keeps the cell in edit mode, and the row error text shows the reason until
    ''' CellEndEdit clears it.
    ''' </summary>
    Private Sub dgvBands_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvBands.CellValidating
        Dim lName As String = dgvBands.Columns(e.ColumnIndex).Name

        If dgvBands.Columns(e.ColumnIndex).Name = "BandPlannedValue" Then
            If Not IsNumeric(e.FormattedValue) Then
                dgvBands.Rows(e.RowIndex).ErrorText = "Planned Value must be numeric"
                e.Cancel = True
            End If
        ElseIf dgvBands.Columns(e.ColumnIndex).Name = "BandActualCost" Then
            If Not IsNumeric(e.FormattedValue) Then
                dgvBands.Rows(e.RowIndex).ErrorText = "Actual Cost must be numeric"
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Supplies the combo's display text from the band's AccountingMethod: Task shows By Activity
    ''' and any other value shows By Band. When the band is not found, no value is set.
    ''' </summary>
    Private Sub dgvBands_CellValueNeeded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgvBands.CellValueNeeded
        Dim lBandID As Long
        Dim lCol As Integer = dgvBands.Columns("cboBandAccountingMethod").Index
        Dim lColBand As Integer
        Dim lBand As cBand

        If lCol = e.ColumnIndex Then
            Dim loRow As DataGridViewRow = dgvBands.Rows.Item(e.RowIndex)
            If loRow IsNot Nothing Then
                lColBand = dgvBands.Columns("BandID").Index
                Dim loCell As DataGridViewCell = loRow.Cells(lColBand)
                lBandID = loCell.Value
                Dim loBandCell As DataGridViewCell = loRow.Cells(e.ColumnIndex)
                If loBandCell IsNot Nothing Then
                    lBand = mProject.Bands.Item(lBandID)
                    If lBand IsNot Nothing Then
                        If lBand.AccountingMethod = DalreliaGeneral.eAccountingMethod.Task Then
                            e.Value = "By Activity"
                        Else
                            e.Value = "By Band"
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the combo choice on the band: the exact text By Activity sets Task, and any other
    ''' text, including Nothing, sets Band. InvalidateRow makes the grid ask CellValueNeeded again,
    ''' so the cell shows the stored setting.
    ''' </summary>
    Private Sub dgvBands_CellValuePushed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgvBands.CellValuePushed
        Dim lBandID As Long
        Dim lCol As Integer = dgvBands.Columns("cboBandAccountingMethod").Index
        Dim lColBand As Integer
        Dim lBand As cBand
        Dim sEval As String

        If lCol = e.ColumnIndex Then
            Dim loRow As DataGridViewRow = dgvBands.Rows.Item(e.RowIndex)
            If loRow IsNot Nothing Then
                lColBand = dgvBands.Columns("BandID").Index
                Dim loCell As DataGridViewCell = loRow.Cells(lColBand)
                lBandID = loCell.Value
                Dim loBandCell As DataGridViewCell = loRow.Cells(e.ColumnIndex)
                If loBandCell IsNot Nothing Then
                    lBand = mProject.Bands.Item(lBandID)
                    If lBand IsNot Nothing Then
                        sEval = e.Value
                        If sEval = "By Activity" Then
                            lBand.AccountingMethod = DalreliaGeneral.eAccountingMethod.Task
                        Else
                            lBand.AccountingMethod = DalreliaGeneral.eAccountingMethod.Band
                        End If
                        dgvBands.InvalidateRow(loRow.Index)
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Because a handler is attached, the grid does not show its default dialog for data errors in
    ''' this grid.
    ''' </summary>
    Private Sub dgvBands_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvBands.DataError

    End Sub

    ''' <summary>
    ''' Restyles the editor shown during an edit: white text on dark blue in bold Arial, 10 point in
    ''' the combo column and 12 point elsewhere. A copy of e.CellStyle is changed and assigned back,
    ''' so the column's own style is left as it was.
    ''' </summary>
    Private Sub dgvBands_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvBands.EditingControlShowing
        Dim loCell As DataGridViewCell = dgvBands.CurrentCell
        Dim loCellStyle As DataGridViewCellStyle
        Dim loFont As Font
        If loCell.ColumnIndex = dgvBands.Columns("cboBandAccountingMethod").Index Then
            loFont = New Font("Arial", 10, FontStyle.Bold)
        Else
            loFont = New Font("Arial", 12, FontStyle.Bold)
        End If
        loCellStyle = New DataGridViewCellStyle(e.CellStyle)
        loCellStyle.BackColor = Color.DarkBlue
        loCellStyle.ForeColor = Color.White
        loCellStyle.Font = loFont
        e.CellStyle = loCellStyle

    End Sub

    ''' <summary>
    ''' Copies a band-grid selection into the tree. bSelectionChanged blocks the AfterSelect that is
    ''' raised when SelectBandInTreeview sets SelectedNode, so the grid is not selected again. Only
    ''' whole selected rows count, since the handler reads SelectedRows.
    ''' </summary>
    Private Sub dgvBands_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvBands.SelectionChanged
        Dim lID As Long
        Dim loCell As DataGridViewCell
        Dim loRow As DataGridViewRow
        Dim loSelCol As DataGridViewSelectedRowCollection

        If bSelectionChanged Or Not bFormLoaded Then Exit Sub

        bSelectionChanged = True

        loSelCol = dgvBands.SelectedRows
        If loSelCol IsNot Nothing Then
            If loSelCol.Count > 0 Then
                loRow = loSelCol(0)
                If loRow IsNot Nothing Then
                    loCell = loRow.Cells("BandID")
                    If loCell IsNot Nothing Then
                        lID = loCell.Value
                        If lID > 0 Then
                            SelectBandInTreeview(lID)
                        End If
                    End If
                End If
            End If
        End If

        bSelectionChanged = False
    End Sub

    ''' <summary>
    ''' Checks each root node, then searches its descendants depth-first through
    ''' CheckChildNodesForBand, and stops at the first band with that ID. HideSelection is turned
    ''' off and Refresh is called only when a root node matches, which keeps that highlight visible
    ''' while the grid has focus.
    ''' </summary>
    Private Sub SelectBandInTreeview(ByVal pBandID As Long)
        Dim loBand As cBand
        Dim loNode As TreeNode
        For Each loNode In tvwBands.Nodes
            If TypeOf loNode.Tag Is cBand Then
                loBand = DirectCast(loNode.Tag, cBand)
                If loBand IsNot Nothing Then
                    If loBand.ID = pBandID Then
                        tvwBands.HideSelection = False
                        tvwBands.SelectedNode = loNode
                        tvwBands.Refresh()
                        Exit For
                    End If
                    If CheckChildNodesForBand(loNode, pBandID) Then Exit For
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Searches depth-first below pNode. It selects the first matching descendant and returns True
    ''' so that every caller up the chain stops; it returns False when no node in the subtree
    ''' matches.
    ''' </summary>
    Private Function CheckChildNodesForBand(ByVal pNode As TreeNode, ByVal pBandID As Long) As Boolean
        Dim loBand As cBand
        Dim loChildNode As TreeNode
        For Each loChildNode In pNode.Nodes
            If TypeOf loChildNode.Tag Is cBand Then
                loBand = DirectCast(loChildNode.Tag, cBand)
                If loBand IsNot Nothing Then
                    If loBand.ID = pBandID Then
                        tvwBands.SelectedNode = loChildNode
                        Return True
                    End If
                    If CheckChildNodesForBand(loChildNode, pBandID) Then Return True
                End If
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' When a tab gets focus, its own goto button is enabled and the other one disabled;
    ''' TabControl1_Selected does the same when the tab changes.
    ''' </summary>
    Private Sub tabActivities_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabActivities.GotFocus
        btnGotoActivity.Enabled = True
        btnGotoBand.Enabled = False
    End Sub

    Private Sub tabBands_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabBands.GotFocus
        btnGotoActivity.Enabled = False
        btnGotoBand.Enabled = True
    End Sub

    Private Sub tabActivities_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tabActivities.MouseClick

    End Sub

    ''' <summary>
    ''' Any tab other than tabActivities is treated as the band tab.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        If e.TabPage.Name = "tabActivities" Then
            btnGotoActivity.Enabled = True
            btnGotoBand.Enabled = False
        Else
            btnGotoActivity.Enabled = False
            btnGotoBand.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Moves the project chart to the band of the tree's selected node. Only when no tree node
    ''' carries a band does it fall back to the band grid's first selected row. That fallback is
    ''' skipped while bSelectionChanged is set, that is, while the tree and grid are being
    ''' synchronised.
    ''' </summary>
    Private Sub btnGotoBand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoBand.Click
        Dim lBandID As Long
        Dim loBand As cBand = Nothing
        Dim loNode As TreeNode
        Dim loCell As DataGridViewCell
        Dim loRow As DataGridViewRow
        Dim loSelCol As DataGridViewSelectedRowCollection

        loNode = tvwBands.SelectedNode()
        If loNode IsNot Nothing Then
            If TypeOf loNode.Tag Is cBand Then
                loBand = DirectCast(loNode.Tag, cBand)
                If loBand IsNot Nothing Then
                    mProject.ProjChart.GotoBand(loBand)
                End If
            End If
        End If
        If loBand Is Nothing Then
            If bSelectionChanged Then Exit Sub

            loSelCol = dgvBands.SelectedRows
            If loSelCol IsNot Nothing Then
                If loSelCol.Count > 0 Then
                    loRow = loSelCol(0)
                    If loRow IsNot Nothing Then
                        loCell = loRow.Cells("BandID")
                        If loCell IsNot Nothing Then
                            lBandID = loCell.Value
                            If lBandID > 0 Then
                                loBand = mProject.Bands.Item(lBandID)
                                If loBand IsNot Nothing Then
                                    mProject.ProjChart.GotoBand(loBand)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Gives the task grid's PlannedValue, ActualCost and Name cells the same immediate, select-all
    ''' editing as the band grid.
    ''' </summary>
    Private Sub dgvTasks_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.CellEnter
        Dim loRow As DataGridViewRow = dgvTasks.Rows.Item(e.RowIndex)
        Dim loCell As DataGridViewCell

        If loRow IsNot Nothing Then

            loCell = loRow.Cells(e.ColumnIndex)
            If loCell.OwningColumn.Name = "PlannedValue" Then
                dgvTasks.BeginEdit(True)
            ElseIf loCell.OwningColumn.Name = "ActualCost" Then
                dgvTasks.BeginEdit(True)
            ElseIf loCell.OwningColumn.Name = "Name" Then
                dgvTasks.BeginEdit(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Name is right-aligned along with the two value columns, because all three share the editable
    ''' style.
    ''' </summary>
    Private Sub dgvTasks_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvTasks.CellFormatting
        If e.ColumnIndex = dgvTasks.Columns("PlannedValue").Index Or _
            e.ColumnIndex = dgvTasks.Columns("ActualCost").Index Or e.ColumnIndex = dgvTasks.Columns("Name").Index Then
            e.CellStyle.BackColor = Color.LightBlue
            e.CellStyle.ForeColor = Color.Black
            e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Else
            e.CellStyle.SelectionBackColor = Color.LightGray
            e.CellStyle.SelectionForeColor = Color.DarkGray
            e.CellStyle.BackColor = Color.WhiteSmoke
            e.CellStyle.ForeColor = Color.DarkGray
            e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If
    End Sub

    Private Sub dgvTasks_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvTasks.EditingControlShowing

        Dim loCellStyle As DataGridViewCellStyle
        Dim loFont As Font
        loCellStyle = New DataGridViewCellStyle(e.CellStyle)
        loCellStyle.BackColor = Color.DarkBlue
        loCellStyle.ForeColor = Color.White
        loFont = New Font("Arial", 12, FontStyle.Bold)
        loCellStyle.Font = loFont
        e.CellStyle = loCellStyle

    End Sub

    ''' <summary>
    ''' Planned value and actual cost must be numeric. Setting Cancel keeps the user in the cell
    ''' until they are, and CellEndEdit clears the row error afterwards.
    ''' </summary>
    Private Sub dgvTasks_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvTasks.CellValidating
        If dgvTasks.Columns(e.ColumnIndex).Name = "PlannedValue" Then
            If Not IsNumeric(e.FormattedValue) Then
                dgvTasks.Rows(e.RowIndex).ErrorText = "Planned Value must be numeric"
                e.Cancel = True
            End If
        ElseIf dgvTasks.Columns(e.ColumnIndex).Name = "ActualCost" Then
            If Not IsNumeric(e.FormattedValue) Then
                dgvTasks.Rows(e.RowIndex).ErrorText = "Actual Cost must be numeric"
                e.Cancel = True
            End If
        ElseIf dgvTasks.Columns(e.ColumnIndex).Name = "Name" Then
            If Not TypeOf e.FormattedValue Is String Then
                If e.FormattedValue.ToString = "" Then
                    dgvTasks.Rows(e.RowIndex).ErrorText = "Invalid Activity Name"
                    e.Cancel = True
                End If
            Else
                If e.FormattedValue Is "" Then
                    dgvTasks.Rows(e.RowIndex).ErrorText = "Activity Name cannot be blank"
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub tvwBands_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvwBands.MouseClick

    End Sub

    ''' <summary>
    ''' Expands every node in the band tree from its context menu.
    ''' </summary>
    Private Sub ExpandAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmuTvwBandsExpandAll.Click
        tvwBands.ExpandAll()
    End Sub

    Private Sub HideAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tvwBandsCollapseAll.Click
        tvwBands.CollapseAll()
    End Sub

    ''' <summary>
    ''' Toggles TopMost and swaps the pin image to match; Load sets the starting image by the same
    ''' rule.
    ''' </summary>
    Private Sub btnTopmost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopmost.Click
        If Me.TopMost Then
            Me.TopMost = False
            btnTopmost.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            btnTopmost.Image = My.Resources.PushpinHS2
        End If
    End Sub

End Class
