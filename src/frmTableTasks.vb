' Shows a project's activities in one grid and the selected activity's predecessors and successors
' in two more, and exports the project to an XML file or a comma-separated text file. All three
' grids bind to the one cDataSetTasks built in Load. Selecting a row in dgvTasks clears and
' refills the Predecessors and Successors tables; selecting a row in either link grid selects that
' activity in dgvTasks, which refills them again. bFormLoaded keeps the grid handlers idle until
' Load ends, and also blocks them while the link tables are rebuilt. The CSV export writes a
' header, then walks the band tree depth-first, writing a summary row for each band followed by
' one row for each of its tasks.
Imports System.Xml
Imports System.IO

Public Class frmTableTasks

    'Data

    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Built once in Load. Its DalreliaTasksDS is the data source of all three grids, and
    ''' dgvTasks_SelectionChanged clears and refills its TablePredecessors and TableSuccessors.
    ''' </summary>
    Private dsTasks As cDataSetTasks
    ''' <summary>
    ''' Used to look up grid rows: cell 0 of a row in any of the grids holds the ID that is passed
    ''' to mTasks.Item.
    ''' </summary>
    Private mTasks As colTasks
    ''' <summary>
    ''' Set from the chosen path before the XML is written, so that the Finally block can store its
    ''' Name in settings.
    ''' </summary>
    Private XMLFileInfo As FileInfo
    ''' <summary>
    ''' False until Load finishes, so that events raised while the grids bind are ignored.
    ''' dgvTasks_SelectionChanged also sets it False while it rebuilds the link tables, so the link
    ''' grids' SelectionChanged handlers do not feed selections back into dgvTasks during the
    ''' refill.
    ''' </summary>
    Private bFormLoaded As Boolean


    'Constructor
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTasks As colTasks)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.bFormLoaded = False
        mProject = pProject
        mTasks = pTasks
    End Sub
    ''' <summary>
    ''' Copies each dgvTasks column width to the column at the same index in both link grids, so
    ''' that the columns line up under the main grid.
    ''' </summary>
    Private Sub SetColumnWidths()
        Dim n As Integer
        Dim lMainColumn As DataGridViewColumn
        Dim lChartColumn As DataGridViewColumn

        ' The count comes from dgvPredecessors, so dgvTasks and dgvSuccessors must have at least
        ' that many columns, or Item(n) throws.
        For n = 0 To Me.dgvPredecessors.Columns.Count - 1
            lMainColumn = Me.dgvTasks.Columns.Item(n)
            lChartColumn = Me.dgvPredecessors.Columns.Item(n)
            lChartColumn.Width = lMainColumn.Width
            lChartColumn = Me.dgvSuccessors.Columns.Item(n)
            lChartColumn.Width = lMainColumn.Width
        Next n

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveXML.Click
        Dim lProjectFileName As String
        Dim lPath As String
        Dim lFullPath As String

        ' Project names under 5 characters propose the last XML name saved, or
        ' DalreliaActivities.xml if none has been saved. Longer names propose a name built from
        ' the project, for example "<name>_Activities.xml".
        If mProject.Name.Length < 5 Then
            If My.Settings.DalreliaXMLFileName <> "" Then
                lProjectFileName = My.Settings.DalreliaXMLFileName
            Else
                lProjectFileName = "DalreliaActivities.xml"
            End If
        Else
            lProjectFileName = GetFileNameFromProjectName(mProject) & "_Activities.xml"
        End If

        ' The folder used for the last project file is preferred. Otherwise the default path is
        ' used; on first use it is built from My Documents plus the default directory name and
        ' stored in settings.
        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            lPath = My.Settings.DalreLiaProjectLastFilePath
            lFullPath = lPath & "\" & lProjectFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                lPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = lPath
            End If
            lPath = My.Settings.DalreliaProjectDefaultPath
            lFullPath = lPath & "\" & lProjectFileName
        End If

        ' The folder and name are only proposals; the user picks the final path in the save
        ' dialog.
        SaveTasksXML3(mProject, lPath, lProjectFileName)

    End Sub
    'Selection of path and calling of write XML functions
    Private Sub SaveTasksXML3(ByVal pProject As cDalreliaProject, ByVal pPath As String, ByVal pFileName As String)

        Dim lXMLFile As IO.FileStream = Nothing
        Dim lXMLWriter As XmlTextWriter = Nothing
        Dim lFullPath As String
        Dim lTasksResult As DialogResult

        ' A missing folder is created. If it still does not exist afterwards, the user is told and
        ' nothing is written.
        If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, MsgBoxStyle.Information, Nothing)
                Exit Sub
            End If
        End If

        Me.SaveXMLFileDialog.InitialDirectory = pPath
        Me.SaveXMLFileDialog.DefaultExt = "xml"
        Me.SaveXMLFileDialog.FileName = pFileName
        Me.SaveXMLFileDialog.Filter = My.Settings.DalreliaXMLFileFilters
        ' Cancel leaves the disk untouched and the settings unchanged.
        lTasksResult = Me.SaveXMLFileDialog.ShowDialog

        If lTasksResult = Windows.Forms.DialogResult.OK Then
            lFullPath = Me.SaveXMLFileDialog.FileName
            XMLFileInfo = My.Computer.FileSystem.GetFileInfo(lFullPath)

            Try
                ' File.Create overwrites any existing file at that path.
                lXMLFile = File.Create(lFullPath)
                lXMLWriter = New XmlTextWriter(lXMLFile, System.Text.Encoding.UTF8)
                With lXMLWriter
                    .Formatting = Formatting.Indented
                    .Indentation = 4
                    ' Attribute values are written in double quotes.
                    .QuoteChar = Chr(34)

                    ' Passing True writes standalone="yes" in the XML declaration. The project
                    ' body written by WriteDalreliaProjectAsXML must sit between this call and
                    ' WriteEndDocument.
                    .WriteStartDocument(True)
                    WriteDalreliaProjectAsXML(pProject, lXMLWriter)
                    .WriteEndDocument()
                End With

            Catch ex As Exception
                ' Any failure is shown as the full exception text and is not passed on to the
                ' caller.
                MessageBox.Show(ex.ToString())
            Finally
                ' The writer is closed before the stream it wraps, so its buffered output is
                ' flushed into the file first.
                If Not lXMLWriter Is Nothing Then lXMLWriter.Close()
                If Not lXMLFile Is Nothing Then lXMLFile.Close()
                ' This runs whether or not the write succeeded, so the next XML save of a
                ' short-named project proposes this file name.
                My.Settings.DalreliaXMLFileName = Me.XMLFileInfo.Name
            End Try
        End If
    End Sub

    
    'CSV operations start here

    Private Sub btnSaveCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCSV.Click
        Dim lProjectFileName As String
        Dim lPath As String
        Dim lFullPath As String

        ' Same folder rules as the XML save, but the short-name case always proposes
        ' DalreliaActivities.txt, because no CSV name is kept in settings.
        If mProject.Name.Length < 5 Then
            lProjectFileName = "DalreliaActivities.txt"
        Else
            lProjectFileName = GetFileNameFromProjectName(mProject) & "_Activities.txt"
        End If

        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            lPath = My.Settings.DalreLiaProjectLastFilePath
            lFullPath = lPath & "\" & lProjectFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                lPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = lPath
            End If
            lPath = My.Settings.DalreliaProjectDefaultPath
            lFullPath = lPath & "\" & lProjectFileName
        End If

        SaveCsvFileAs(lPath, lProjectFileName)

    End Sub

    'Selection of path and calling of write Cxv functions
    Public Sub SaveCsvFileAs(ByVal pPath As String, ByVal pFileName As String)

        Dim lStreamWriter As StreamWriter = Nothing
        Dim lFullPath As String
        Dim lFileInfo As FileInfo
        Dim lResult As DialogResult

        If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            If Not My.Computer.FileSystem.DirectoryExists(pPath) Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, MsgBoxStyle.Information, Nothing)
                Exit Sub
            End If
        End If

        Me.SaveCSVFileDialog.InitialDirectory = pPath
        Me.SaveCSVFileDialog.DefaultExt = "txt"
        Me.SaveCSVFileDialog.FileName = pFileName
        Me.SaveCSVFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        lResult = Me.SaveCSVFileDialog.ShowDialog

        If lResult = Windows.Forms.DialogResult.OK Then
            lFullPath = Me.SaveCSVFileDialog.FileName
            lFileInfo = My.Computer.FileSystem.GetFileInfo(lFullPath)

            Try
                ' A new StreamWriter overwrites any existing file and writes UTF-8 text.
                lStreamWriter = New StreamWriter(lFullPath)

                WriteTaskHeader(lStreamWriter)

                Dim lCurRow As Integer

                lCurRow = WriteBands(mProject.Bands, lStreamWriter)
                ' Closed before the message, so the file is complete when the user is told it was
                ' saved. The second Close in Finally has no further effect.
                lStreamWriter.Close()
                MessageBox.Show("Activities saved to " & lFullPath)

            Catch ex As Exception
                MessageBox.Show(ex.ToString())
            Finally
                If Not lStreamWriter Is Nothing Then
                    lStreamWriter.Close()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes a row for each band without a parent, followed by that band's tasks and then its
    ''' whole sub-band tree through WriteSubBands. Band rows have the same 47 fields as the header,
    ''' filled with fixed Yes/No values or blanks where a band has no such data.
    ''' </summary>
    Public Function WriteBands(ByVal pBands As colBands, ByVal pStream As StreamWriter) As Integer
        Dim lCurRow As Integer = 0
        Dim lIncludeLinkInfo As Boolean = chkIncludeLinkInfo.Checked

        For Each lBand As cBand In pBands.BandList
            With lBand
                lCurRow += 1
                ' Only bands without a parent get a row here. Their sub-bands are written by
                ' WriteSubBands, which recurses through the whole subtree.
                If .ParentBand Is Nothing Then
                    ' Bands with no MspUniqueID get Id + 900000 as their UniqueID; for example,
                    ' band Id 12 is written as 900012.
                    If .MspUniqueID = 0 Then
                        pStream.Write(.Id & ","c & Format(.Id + 900000, "0") & ","c & """" & .Name & """" & ","c)
                    Else
                        pStream.Write(.Id & ","c & Format(.MspUniqueID, "0") & ","c & """" & .Name & """" & ","c)
                    End If
                    ' The ActivityID field is blank, and the BandID field holds the band's own Id.
                    pStream.Write(" "c & ","c & .Id & ","c & .ChartRow.ID & ","c) 'ActivityID, BandID, RowID
                    pStream.Write(DateToText(.SpanStart) & ","c & DateToText(.SpanEnd) & ","c)
                    pStream.Write(" "c & ","c)  'DurationDays
                    pStream.Write(" "c & ","c) 'DurationType
                    pStream.Write(" "c & ","c) 'DurationComplete
                    pStream.Write(" "c & ","c) 'DurationRemaining
                    pStream.Write(" "c & ","c & " "c & ","c) 'UpdatedStart/Finish
                    pStream.Write(" "c & ","c & " "c & ","c) 'EarlyStart/Finish
                    pStream.Write(" "c & ","c & " "c & ","c) 'LateStart/Finish
                    pStream.Write(" "c & ","c & " "c & ","c) 'ActualStart/Finish
                    pStream.Write(" "c & ","c) 'Modified
                    pStream.Write(" "c & ","c) 'Critical
                    pStream.Write(" "c & ","c) 'TotalSlack
                    pStream.Write(" "c & ","c) 'Constrained
                    pStream.Write(" "c & ","c) 'ConstraintType
                    ' Every band row is marked as a summary and not as a milestone.
                    pStream.Write("No" & ","c) 'Milestone
                    pStream.Write("Yes" & ","c) 'Summary
                    pStream.Write(" "c & ","c) 'Predecessors
                    pStream.Write(" "c & ","c) 'Successors
                    pStream.Write(" "c & ","c) 'Impacted
                    If .UserRestricted Then
                        pStream.Write("Yes" & ","c) 'Restricted
                    Else
                        pStream.Write("No" & ","c) 'Restricted
                    End If
                    If .Frozen Then
                        pStream.Write("Yes" & ","c) 'Frozen
                    Else
                        pStream.Write("No" & ","c) 'Frozen
                    End If
                    ' Class is the quoted text of Properties.ToString.
                    pStream.Write(""""c & .Properties.ToString & """"c & ","c) 'Class
                    pStream.Write(" "c & ","c) 'ResourceNames()
                    pStream.Write(" "c & ","c) 'CalendarNames()
                    pStream.Write(.MspOutlineLevel & " "c & ","c) 'OutlineLevel
                    pStream.Write(.MspOutlineNumber & " "c & ","c) 'OutlineNumber
                    pStream.Write(" "c & ","c) 'PlannedValue
                    pStream.Write(" "c & ","c) 'EarnedValue
                    pStream.Write(" "c & ","c) 'ActualCost
                    ' Ends the band row with None and leaves the search-code fields empty.
                    pStream.WriteLine("None,,,,,,") 'AccrualMethod, Code1-Code6

                    ' The band's tasks follow its own row directly, before any sub-band rows.
                    WriteTasks(.Tasks, pStream, lCurRow)
                    lCurRow += .Tasks.Count
                End If
                If .ParentBand Is Nothing AndAlso .SubBands.Count > 0 Then
                    WriteSubBands(.SubBands, pStream, lCurRow)
                End If
            End With
        Next
        Return lCurRow
    End Function
    ''' <summary>
    ''' Writes a row for every band in pBands, whatever its parent, followed by its tasks, then
    ''' recurses into its sub-bands. The order is depth-first: for A containing B, which contains C,
    ''' the rows come out as A, A's tasks, B, B's tasks, C, C's tasks.
    ''' </summary>
    Public Function WriteSubBands(ByVal pBands As colBands, ByVal pStream As StreamWriter, ByVal pRow As Integer) As Integer
        Dim lCurRow As Integer = 0
        Dim lIncludeLinkInfo As Boolean = chkIncludeLinkInfo.Checked

        For Each lBand As cBand In pBands.BandList
            With lBand
                lCurRow += pRow + 1

                If .MspUniqueID = 0 Then
                    pStream.Write(.Id & ","c & Format(.Id + 900000, "0") & ","c & """" & .Name & """" & ","c)
                Else
                    pStream.Write(.Id & ","c & Format(.MspUniqueID, "0") & ","c & """" & .Name & """" & ","c)
                End If
                pStream.Write(" "c & ","c & .Id & ","c & .ChartRow.ID & ","c) 'ActivityID, BandID, RowID
                pStream.Write(DateToText(.SpanStart) & ","c & DateToText(.SpanEnd) & ","c)
                pStream.Write(" "c & ","c)  'DurationDays
                pStream.Write(" "c & ","c) 'DurationType
                pStream.Write(" "c & ","c) 'DurationComplete
                pStream.Write(" "c & ","c) 'DurationRemaining
                pStream.Write(" "c & ","c & " "c & ","c) 'UpdatedStart/Finish
                pStream.Write(" "c & ","c & " "c & ","c) 'EarlyStart/Finish
                pStream.Write(" "c & ","c & " "c & ","c) 'LateStart/Finish
                pStream.Write(" "c & ","c & " "c & ","c) 'ActualStart/Finish
                pStream.Write(" "c & ","c) 'Modified
                pStream.Write(" "c & ","c) 'Critical
                pStream.Write(" "c & ","c) 'TotalSlack
                pStream.Write(" "c & ","c) 'Constrained
                pStream.Write(" "c & ","c) 'ConstraintType
                pStream.Write("No" & ","c) 'Milestone
                pStream.Write("Yes" & ","c) 'Summary
                pStream.Write(" "c & ","c) 'Predecessors
                pStream.Write(" "c & ","c) 'Successors
                pStream.Write(" "c & ","c) 'Impacted
                If .UserRestricted Then
                    pStream.Write("Yes" & ","c) 'Restricted
                Else
                    pStream.Write("No" & ","c) 'Restricted
                End If
                If .Frozen Then
                    pStream.Write("Yes" & ","c) 'Frozen
                Else
                    pStream.Write("No" & ","c) 'Frozen
                End If
                pStream.Write(""""c & .Properties.ToString & """"c & ","c) 'Class
                pStream.Write(" "c & ","c) 'ResourceNames()
                pStream.Write(" "c & ","c) 'CalendarNames()
                ' Unlike the top-level band row, OutlineLevel and OutlineNumber are written here
                ' with no trailing space.
                pStream.Write(.MspOutlineLevel & ","c) 'OutlineLevel
                pStream.Write(.MspOutlineNumber & ","c) 'OutlineNumber
                pStream.Write(" "c & ","c) 'PlannedValue
                pStream.Write(" "c & ","c) 'EarnedValue
                pStream.Write(" "c & ","c) 'ActualCost
                pStream.WriteLine("None,,,,,,") 'AccrualMethod, Code1-Code6

                WriteTasks(.Tasks, pStream, lCurRow)
                lCurRow += .Tasks.Count
                If .SubBands.Count > 0 Then
                    WriteSubBands(.SubBands, pStream, lCurRow)
                End If
            End With
        Next
        Return lCurRow
    End Function

    ''' <summary>
    ''' Writes one line for each task in pTasks, in TaskList order, with the 47 fields named by
    ''' WriteTaskHeader. Any change to the field order here must also be made in the header and in
    ''' the band rows.
    ''' </summary>
    Public Sub WriteTasks(ByVal pTasks As colTasks, ByVal pStream As StreamWriter, Optional ByVal pRow As Integer = 1)

        Dim lIncludeLinkInfo As Boolean = chkIncludeLinkInfo.Checked
        Dim lCurRow As Integer = pRow + 1

        For Each lTask As cTask In pTasks.TaskList
            With lTask
                ' The # and UniqueID fields both hold the task ID.
                pStream.Write(.ID & ","c & .ID & ","c & """" & .Name & """" & ","c)
                pStream.Write(.ActivityID & ","c)
                ' Summary tasks leave BandID and RowID blank.
                If Not .Summary Then
                    pStream.Write(.Band.ID & ","c & .ChartRow.ID & ","c)
                Else
                    pStream.Write(" "c & ","c & " "c & ","c)
                End If
                pStream.Write(DateToText(.Start) & ","c & DateToText(.Finish) & ","c)
                ' Durations use one decimal place; for example, 5 days is written as 5.0.
                pStream.Write(Format(.WorkDurationDays, "0.0") & ","c)
                If .DurationType = DalreliaGeneral.eDurationType.SpanTime Then
                    pStream.Write("Cal Span,")
                Else
                    pStream.Write("Work Span,")
                End If
                pStream.Write(Format(.WorkDurationActualDays, "0.0") & ","c)
                pStream.Write(Format(.WorkDurationRemainingDays, "0.0") & ","c)
                ' The task's ActualStart/Finish fill the UpdatedStart/UpdatedFinish fields.
                ' EarlyStart/Finish and LateStart/Finish go to their own fields, and
                ' ReportedStart/Finish fill the ActualStart/ActualFinish fields.
                pStream.Write(DateToText(.ActualStart) & ","c & DateToText(.ActualFinish) & ","c)
                pStream.Write(DateToText(.EarlyStart) & ","c & DateToText(.EarlyFinish) & ","c)
                pStream.Write(DateToText(.LateStart) & ","c & DateToText(.LateFinish) & ","c)
                pStream.Write(DateToText(.ReportedStart) & ","c & DateToText(.ReportedFinish) & ","c)
                pStream.Write(DateToText(.Modified) & ","c)
                If .Critical Then
                    pStream.Write("Yes" & ","c)
                Else
                    pStream.Write("No" & ","c)
                End If
                ' Single.MaxValue in TotalSlack is written as 0.0 rather than as the raw number.
                If .TotalSlack = Single.MaxValue Then
                    pStream.Write("0.0" & ","c)
                Else
                    pStream.Write(Format(.TotalSlack, "0.0") & ","c)
                End If

                If .Constrained = True Then
                    pStream.Write("Yes" & ","c)
                Else
                    pStream.Write("No" & ","c)
                End If
                ' ConstraintID values 0 to 7 map to ASAP, ALAP, MSO, MFO, SNET, SNLT, FNET and
                ' FNLT; any other value leaves the field blank.
                Select Case .ConstraintID
                    Case 1 : pStream.Write("ALAP" & ","c)
                    Case 0 : pStream.Write("ASAP" & ","c)
                    Case 6 : pStream.Write("FNET" & ","c)
                    Case 7 : pStream.Write("FNLT" & ","c)
                    Case 3 : pStream.Write("MFO" & ","c)
                    Case 2 : pStream.Write("MSO" & ","c)
                    Case 4 : pStream.Write("SNET" & ","c)
                    Case 5 : pStream.Write("SNLT" & ","c)
                    Case Else : pStream.Write(" "c & ","c)
                End Select
                If .Milestone = True Then
                    pStream.Write("Yes" & ","c)
                Else
                    pStream.Write("No" & ","c)
                End If
                If .Summary Then
                    pStream.Write("Yes" & ","c)
                Else
                    pStream.Write("No" & ","c)
                End If
                ' All predecessor IDs go into one quoted field. For example, predecessors 4 and 7
                ' without link info are written as "4,7", followed by the field separator.
                If .Predecessors.Count > 0 Then   'Write Predecessor Ids
                    Dim lRel As Integer = 0
                    Dim lRels As Integer = .Predecessors.Count
                    pStream.Write(""""c)
                    For Each lpred As cTask In .Predecessors.TaskList
                        pStream.Write(lpred.ID)
                        ' The current task is the successor here, so the link is looked up in the
                        ' predecessor's relationships.
                        If lIncludeLinkInfo Then WriteLinkInfo(pStream, lpred, lTask)
                        lRel += 1
                        If lRel = lRels Then
                            pStream.Write(""""c & ","c)
                        Else
                            pStream.Write(","c)
                        End If
                    Next
                Else
                    ' With no predecessors, only the separator is written, which leaves an empty
                    ' field.
                    pStream.Write(","c)
                End If
                If .Successors.Count > 0 Then  'Write Successor Ids
                    Dim lRel As Integer = 0
                    Dim lRels As Integer = .Successors.Count
                    pStream.Write(""""c)
                    For Each lPred As cTask In .Successors.TaskList
                        pStream.Write(lPred.ID)
                        ' For successors, the current task is the predecessor, so the link is
                        ' looked up in its own relationships.
                        If lIncludeLinkInfo Then WriteLinkInfo(pStream, lTask, lPred)
                        lRel += 1
                        If lRel = lRels Then
                            pStream.Write(""""c & ","c)
                        Else
                            pStream.Write(","c)
                        End If
                    Next
                Else
                    pStream.Write(","c)
                End If
                If .ImpactedTask Then
                    pStream.Write("Yes" & ","c)
                Else
                    pStream.Write("No" & ","c)
                End If
                If .UserRestricted Then
                    pStream.Write("Yes" & ","c)
                Else
                    pStream.Write("No" & ","c)
                End If

                If .Frozen Then
                    pStream.Write("Yes" & ","c)
                Else
                    pStream.Write("No" & ","c)
                End If
                pStream.Write(""""c & .Properties.ToString & """"c & ","c)

                ' Resource IDs are written as one quoted, comma-separated field, the same way as
                ' the predecessor list.
                If .ResourceAssignments.Count > 0 Then  'Write Resource Assignments
                    Dim lRel As Integer = 0
                    Dim lRels As Integer = .ResourceAssignments.Count
                    pStream.Write(""""c)
                    For Each lResAsg As cResourceAssignment In .ResourceAssignments.ResourceAssignmentList
                        pStream.Write(lResAsg.Resource.ID)
                        lRel += 1
                        If lRel = lRels Then
                            pStream.Write(""""c & ","c)
                        Else
                            pStream.Write(","c)
                        End If
                    Next
                Else
                    pStream.Write(","c)
                End If

                pStream.Write(""""c & .TaskCalendar.ToString & """"c & ","c)

                ' OutlineLevel is one below the task's band; for example, tasks in a band at level
                ' 2 are written at level 3.
                pStream.Write(.Band.MspOutlineLevel + 1 & ","c)
                pStream.Write(.MspOutlineNumber & ","c)

                pStream.Write(.PlannedTaskValue & ","c) 'PlannedValue
                pStream.Write(.EarnedTaskValue & ","c) 'EarnedValue
                pStream.Write(.ActualTaskCost & ","c) 'ActualCost
                pStream.Write(.AccrualMethodName & ","c) 'AccrualMethod
                ' A missing search code leaves an empty field.
                If Not (.TaskSearchCode1 Is Nothing) Then
                    pStream.Write(.TaskSearchCode1.Value & ","c)
                Else
                    pStream.Write(","c)
                End If
                If Not (.TaskSearchCode2 Is Nothing) Then
                    pStream.Write(.TaskSearchCode2.Value & ","c)
                Else
                    pStream.Write(","c)
                End If
                If Not (.TaskSearchCode3 Is Nothing) Then
                    pStream.Write(.TaskSearchCode3.Value & ","c)
                Else
                    pStream.Write(","c)
                End If
                If Not (.TaskSearchCode4 Is Nothing) Then
                    pStream.Write(.TaskSearchCode4.Value & ","c)
                Else
                    pStream.Write(","c)
                End If
                If Not (.TaskSearchCode5 Is Nothing) Then
                    pStream.Write(.TaskSearchCode5.Value & ","c)
                Else
                    pStream.Write(","c)
                End If
                ' Code6 is the last field and ends the line; when it is missing, a single space is
                ' written instead.
                If Not (.TaskSearchCode6 Is Nothing) Then
                    pStream.WriteLine(.TaskSearchCode6.Value)
                Else
                    pStream.WriteLine(" ")
                End If

            End With
            lCurRow += 1
        Next
    End Sub

    ''' <summary>
    ''' Appends the relationship type name and any lag for the first relationship in pPred's list
    ''' that links pPred to pSucc. If no relationship matches, nothing is appended.
    ''' </summary>
    Public Sub WriteLinkInfo(ByVal pStream As StreamWriter, ByVal pPred As cTask, ByVal pSucc As cTask)
        For Each lRelation As cRelationship In pPred.TaskRelationships.RelationsList
            With lRelation
                If .Successor.ID = pSucc.ID AndAlso .Predecessor.ID = pPred.ID Then
                    pStream.Write(.RelationShipTypeName)
                    ' Lag is signed and pluralised: 2 gives "+2 days", 1 gives "+1 day", -3 gives
                    ' "-3 days", -1 gives "-1 day", and 0 adds no lag text.
                    If .LagDays > 0 Then
                        If .LagDays > 1 Then
                            pStream.Write(Format(lRelation.LagDays, "+0") & " days")
                        Else
                            pStream.Write(Format(lRelation.LagDays, "+0") & " day")
                        End If
                    ElseIf .LagDays < 0 Then
                        If .LagDays < -1 Then
                            pStream.Write(Format(lRelation.LagDays, "0") & " days")
                        Else
                            pStream.Write(Format(lRelation.LagDays, "0") & " day")
                        End If
                    End If
                    Exit For
                End If
            End With
        Next
    End Sub


    ''' <summary>
    ''' Writes the 47 column names in the order used by every band and task row. Note that the
    ''' TotalFloat column receives the TotalSlack value.
    ''' </summary>
    Public Sub WriteTaskHeader(ByVal pStream As StreamWriter)
        With pStream
            .Write("#,UniqueID,Name,ActivityID,BandID,RowID,Start,Finish,DurationDays,DurationType,")
            .Write("DurationComplete,DurationRemaining,UpdatedStart,UpdatedFinish,EarlyStart,EarlyFinish,")
            .Write("LateStart,LateFinish,ActualStart,ActualFinish,Modified,Critical,TotalFloat,Constrained,ConstraintType,")
            .Write("Milestone,Summary,Unique_ID_Predecessors,Unique_ID_Successors,Impacted,Restricted,Frozen,Class,ResourceID,CalendarID,OutlineLevel,OutlineNumber,")
            .WriteLine("PlannedValue,EarnedValue,ActualCost,AccrualMethod,Code1,Code2,Code3,Code4,Code5,Code6")
        End With
    End Sub

    ''' <summary>
    ''' Keeps the link grids aligned whenever the user resizes a column in dgvTasks.
    ''' </summary>
    Private Sub dgvTasks_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgvTasks.ColumnWidthChanged
        If Not bFormLoaded Then Exit Sub 'Eventhandling bypass until form is loaded

        SetColumnWidths()

    End Sub

    ''' <summary>
    ''' Centres the form over ofMain, binds the three grids to one DataSet, sets the column widths,
    ''' and only then sets bFormLoaded so that the grid handlers start responding.
    ''' </summary>
    Private Sub frmTableTasks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lLeft As Integer
        Dim lTop As Integer

        ' For example, with ofMain at Top 100 and Height 600 and this form 300 high, lTop = 100 +
        ' 300 - 150 = 250.
        lTop = (ofMain.Top + ofMain.Height / 2) - (Me.Height / 2)
        lLeft = (ofMain.Left + ofMain.Width / 2) - (Me.Width / 2)
        Me.Top = lTop
        Me.Left = lLeft

        ' The title shows the project ID, for example "P:3-Activity Table".
        Me.Text = "P:" & mProject.ID.ToString & "-Activity Table"

        'Set data for grids
        dsTasks = New cDataSetTasks(mProject, mTasks, DalreliaGeneral.eDataSetTableType.All)

        ' All three grids share one DataSet and differ only in DataMember, so refilling the
        ' Predecessors or Successors table updates the lower grids directly.
        ' Under Mono a grid that sizes its columns by their cells fails while binding adds them;
        ' the sizing is switched off below in any case.
        dgvTasks.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        ' Under Mono a click on the grid's new-row line adds a row to the table twice over and
        ' throws unhandled. The table adds no activities, so the list offers no new row.
        dgvTasks.AllowUserToAddRows = False
        ' The DataSet comes from dsTasks and the DataMember picks its table; all three grids use
        ' the same pattern.
        dgvTasks.DataSource = dsTasks.DalreliaTasksDS
        dgvTasks.DataMember = "Tasks"
        dgvTasks.MultiSelect = False

        ' Mono's grid binds its new-row line to a row it adds to the table's view at once; while that
        ' row is pending, the rows dgvTasks_SelectionChanged adds to the table never show. The link
        ' panes only list links, so they offer no new row.
        dgvPredecessors.AllowUserToAddRows = False
        dgvPredecessors.DataSource = dsTasks.DalreliaTasksDS
        dgvPredecessors.DataMember = "Predecessors"
        dgvPredecessors.MultiSelect = False

        dgvSuccessors.AllowUserToAddRows = False
        dgvSuccessors.DataSource = dsTasks.DalreliaTasksDS
        dgvSuccessors.DataMember = "Successors"
        dgvSuccessors.MultiSelect = False

        ' Link details are included in CSV predecessor and successor lists unless the user
        ' unchecks this box.
        chkIncludeLinkInfo.Checked = True


        'Set Column Widths
        dgvTasks.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        ' This fires ColumnWidthChanged while bFormLoaded is still False, so the copy to the link
        ' grids is done explicitly below.
        dgvTasks.Columns(1).Width = 100

        SetColumnWidths()
        
        Me.bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Clicking a predecessor or successor row selects that activity in dgvTasks.
    ''' </summary>
    Private Sub dgvPredecessors_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPredecessors.CellClick
        If Not bFormLoaded Then Exit Sub 'Eventhandling bypass until form is loaded

        SelectTaskFromRelation(dgvPredecessors)

    End Sub
    Private Sub dgvSuccessors_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSuccessors.CellClick
        If Not bFormLoaded Then Exit Sub 'Eventhandling bypass until form is loaded

        SelectTaskFromRelation(dgvSuccessors)

    End Sub

    ''' <summary>
    ''' Rebuilds the Predecessors and Successors tables for the task in the first selected row of
    ''' dgvTasks, and keeps that task in btnGotoActivity.Tag.
    ''' </summary>
    Private Sub dgvTasks_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTasks.SelectionChanged
        Dim lId As Integer
        Dim lCell As DataGridViewCell
        Dim lSelectedRow As DataGridViewRow

        Dim lTask As cTask
        Dim lDataSet As cDataSetTasks
        Dim lMainTask As cTask
        Dim lLinkTasks As colTasks
        Dim lDataSetLocal As cDataSetTasks
        Dim lDataTable As DataTable

        If Not bFormLoaded Then Exit Sub 'Eventhandling bypass until form is loaded
        ' While this is False, the link grids' handlers ignore the SelectionChanged events raised
        ' as their tables are cleared and refilled.
        bFormLoaded = False

        lDataSet = dsTasks

        ' The tables are cleared first, so a selection with no links, or an empty selection,
        ' leaves both link grids empty.
        If lDataSet.TablePredecessors.Rows.Count > 0 Then lDataSet.TablePredecessors.Clear()
        If lDataSet.TableSuccessors.Rows.Count > 0 Then lDataSet.TableSuccessors.Clear()

        If dgvTasks.SelectedRows.Count > 0 Then
            btnGotoActivity.Enabled = True
            lSelectedRow = dgvTasks.SelectedRows(0)
            If Not lSelectedRow Is Nothing Then
                lCell = lSelectedRow.Cells(0)
                ' An empty ID cell ends the refresh, but the flag must be restored first, or every
                ' grid handler would stay disabled.
                If TypeOf lCell.Value Is DBNull Then
                    Me.bFormLoaded = True
                    Exit Sub
                End If
                lId = CInt(lCell.Value)
                lMainTask = mTasks.Item(lId)
                If Not lMainTask Is Nothing Then
                    ' Stored before any links are added, so Go To Activity targets this task even
                    ' if it has no links.
                    btnGotoActivity.Tag = lMainTask
                    If lMainTask.Predecessors.Count > 0 Then
                        With lMainTask
                            lLinkTasks = .Predecessors
                            lDataSetLocal = lDataSet
                            lDataTable = lDataSetLocal.TablePredecessors
                            ' AddTasks fills the table bound to dgvPredecessors; the property is
                            ' then set to whatever lDataTable holds after the call.
                            lDataSet.AddTasks(lLinkTasks, lDataTable)
                            lDataSetLocal.TablePredecessors = lDataTable
                            .Predecessors = lLinkTasks
                        End With
                    End If
                    If lMainTask.Successors.Count > 0 Then
                        With lMainTask
                            lLinkTasks = .Successors
                            lDataSetLocal = lDataSet
                            lDataTable = lDataSetLocal.TableSuccessors
                            lDataSet.AddTasks(lLinkTasks, lDataTable)
                            lDataSetLocal.TableSuccessors = lDataTable
                            .Successors = lLinkTasks
                        End With
                    End If
                End If
            End If
        Else
            ' No selected row means there is no task to go to.
            btnGotoActivity.Enabled = False
        End If

        lDataSet = Nothing
        ' Re-enables the handlers once both link tables hold the new task's links.
        Me.bFormLoaded = True


    End Sub

    Private Sub dgvSuccessors_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSuccessors.SelectionChanged
        If Not bFormLoaded Then Exit Sub 'Eventhandling bypass until form is loaded
        SelectTaskFromRelation(dgvSuccessors)
    End Sub
    ''' <summary>
    ''' Reads the task ID from the selected row of a link grid and selects that task in dgvTasks.
    ''' That selection raises dgvTasks_SelectionChanged, which refills both link grids with the new
    ''' task's links.
    ''' </summary>
    Private Sub SelectTaskFromRelation(ByVal pDGV As DataGridView)
        Dim lId As Integer
        Dim lCell As DataGridViewCell
        Dim lSelectedRow As DataGridViewRow
        Dim lTask As cTask

        If Not bFormLoaded Then Exit Sub 'Eventhandling bypass until form is loaded
        If pDGV.SelectedRows.Count > 0 Then
            lSelectedRow = pDGV.SelectedRows(0)
            If Not lSelectedRow Is Nothing Then
                lCell = lSelectedRow.Cells(0)
                If TypeOf lCell.Value Is DBNull Then
                    Exit Sub
                End If
                lId = CInt(lCell.Value)
                lTask = mTasks.Item(lId)
                If Not lTask Is Nothing Then
                    SelectTaskInDataGridView(Me.dgvTasks, lTask)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the row whose cell 0 equals the task's Id by scanning pDGV.Rows in order, then makes
    ''' it the only selected row, scrolling it into view if it is not displayed.
    ''' </summary>
    Private Sub SelectTaskInDataGridView(ByVal pDGV As DataGridView, ByVal pTask As cTask)
        Dim lGridRow As DataGridViewRow
        Dim lCell As DataGridViewCell
        Dim lId As Long = pTask.Id

        ' Set even when no matching row is found, so Go To Activity still targets pTask.
        btnGotoActivity.Tag = pTask

        For Each lGridRow In pDGV.Rows
            lCell = lGridRow.Cells(0)
            If Not TypeOf lCell.Value Is DBNull Then
                Dim lRowID As Long = CLng(lCell.Value)
                If lRowID = lId Then
                    pDGV.ClearSelection()
                    ' Scrolls only when needed, which keeps the view still if the row is already
                    ' visible.
                    If Not lGridRow.Displayed Then
                        pDGV.FirstDisplayedScrollingRowIndex = lGridRow.Index
                    End If
                    ' Selecting the row raises SelectionChanged on pDGV; for dgvTasks, this
                    ' rebuilds the link tables.
                    lGridRow.Selected = True
                    Exit Sub
                End If
            End If
        Next
    End Sub

    Private Sub dgvPredecessors_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvPredecessors.SelectionChanged
        If Not bFormLoaded Then Exit Sub 'Eventhandling bypass until form is loaded
        SelectTaskFromRelation(dgvPredecessors)
    End Sub

    ''' <summary>
    ''' The button is enabled on both entering and leaving a row; only an empty selection in
    ''' dgvTasks_SelectionChanged disables it.
    ''' </summary>
    Private Sub dgvTasks_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.RowEnter
        btnGotoActivity.Enabled = True
    End Sub

    Private Sub dgvTasks_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.RowLeave
        btnGotoActivity.Enabled = True
    End Sub

    ''' <summary>
    ''' Uses the task kept in the Tag, which is set by the last selection in any grid. It falls back
    ''' to the selected dgvTasks row only when the Tag holds no task.
    ''' </summary>
    Private Sub btnGotoActivity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGotoActivity.Click
        Dim lId As Long
        Dim lCell As DataGridViewCell
        Dim lTask As cTask
        Dim lSelectedRow As DataGridViewRow

        If TypeOf btnGotoActivity.Tag Is cTask Then
            lTask = CType(btnGotoActivity.Tag, cTask)
            mProject.ProjChart.GoToActivity(lTask)
        ElseIf dgvTasks.SelectedRows.Count > 0 Then
            lSelectedRow = dgvTasks.SelectedRows(0)
            If Not lSelectedRow Is Nothing Then
                lCell = lSelectedRow.Cells(0)
                If TypeOf lCell.Value Is DBNull Then
                    Exit Sub
                End If
                lId = CLng(lCell.Value)
                lTask = mTasks.Item(lId)
                If Not lTask Is Nothing Then
                    ' Caching the task in the Tag means the next click skips the lookup.
                    btnGotoActivity.Tag = lTask
                    mProject.ProjChart.GoToActivity(lTask)
                End If
            End If
        End If

    End Sub
End Class
