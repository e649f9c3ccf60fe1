''' <summary>
''' Dialog shown when a property class cannot be deleted. It lists the given tasks, lets the user
''' move them to another class, and then re-lists whatever tasks are still on the old class. It can
''' also export the list as comma-separated text.
''' </summary>
Public Class frmTaskList
    Private mProject As cDalreliaProject
    ''' <summary>
    ''' The task set shown in the grid and written to the export. btnChangeClass_Click replaces it
    ''' with a fresh query after a reassignment.
    ''' </summary>
    Private mTasks As colTasks
    ''' <summary>
    ''' A new DataSet is made on every LoadForm call. It is named after the project and holds only
    ''' the "Tasks" table that the grid binds to.
    ''' </summary>
    Private mDalreliaDS As DataSet
    Private mTableTasks As DataTable
    Private bFormLoaded As Boolean  ' Flag prevents handling of changes when form is being loaded
    ''' <summary>
    ''' Target class for reassignment. It is set from the combo box and stays Nothing until the
    ''' combo has held at least one entry.
    ''' </summary>
    Private NewProperties As cProperties = Nothing
    ''' <summary>
    ''' The class that could not be deleted. Its ID is kept out of the combo and is used to reload
    ''' the remaining tasks.
    ''' </summary>
    Private OldProperties As cProperties
    ''' <summary>
    ''' Builds the message from the undeletable class's ID and name plus the caller's text, then
    ''' loads the data at once, so the grid is filled before the Load event runs. pOldProperties is
    ''' read here for its ID and Name, so it has to be a real object.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTasks As colTasks, ByVal pOldProperties As cProperties, ByVal pMesg As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
        lblMessage.Text = "Cannot Delete Property Class " & pOldProperties.ID.ToString & "-" & pOldProperties.Name & vbCrLf & pMesg
        ' Add any initialization after the InitializeComponent() call.
        mTasks = pTasks
        OldProperties = pOldProperties
        ' LoadForm reads mProject, mTasks and OldProperties, so it has to run after all three are
        ' assigned.
        LoadForm()
    End Sub
    ''' <summary>
    ''' Builds a new DataSet and table each time and rebinds the grid. Calling it again after a
    ''' reassignment therefore replaces the grid contents rather than adding rows to them.
    ''' </summary>
    Private Sub LoadForm()
        ' Lowering the flag first keeps cboProperties_SelectedIndexChanged and
        ' SelectTaskFromRelation from acting while the combo and grid are being refilled.
        bFormLoaded = False
        mDalreliaDS = New DataSet(mProject.Name)
        mTableTasks = New DataTable("Tasks")
        ' The columns must exist before AddTasks runs, because its rows come from pTable.NewRow
        ' and are filled by column name.
        CreateTableTasks(mDalreliaDS, mTableTasks)
        AddTasks(mTasks, mTableTasks)
        mDalreliaDS.Tables.Add(mTableTasks)
        ' DataMember "Tasks" has to match the table name given to the DataTable above, or the grid
        ' shows nothing.
        dgvTasks.DataSource = mDalreliaDS
        dgvTasks.DataMember = "Tasks"
        ' With single selection, SelectedRows(0) in SelectTaskFromRelation is the only selected
        ' row.
        dgvTasks.MultiSelect = False
        ' Determine Which properties should be skipped.
        LoadPropertiesCollection(OldProperties)

        ' The flag is raised only after the combo is filled, so from here on the user's picks
        ' update NewProperties.
        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' Adds one row per task, in TaskList order. If either argument is Nothing, nothing is added.
    ''' Dates are stored through .Date, so the time of day is dropped.
    ''' </summary>
    Private Sub AddTasks(ByRef pTasks As colTasks, ByRef pTable As DataTable)
        If pTasks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        For Each lTask As cTask In pTasks.TaskList
            With lTask
                Dim NewRow As DataRow
                NewRow = pTable.NewRow
                NewRow("TaskID") = .ID
                NewRow("TaskName") = .Name
                ' Summary tasks skip Band and ChartRow and leave BandID and RowID as DBNull, which
                ' those columns allow. Every other task is read for Band.ID and ChartRow.ID.
                If .Summary = False Then
                    NewRow("BandID") = .Band.ID
                    NewRow("RowID") = .ChartRow.ID
                End If
                NewRow("Start") = .Start.Date
                NewRow("Finish") = .Finish.Date
                NewRow("Duration") = .WorkDurationDays
                ' SpanTime is shown as "Cal Days" and any other duration type as "Work Days". The
                ' text export writes "Cal Span" and "Work Span" for the same cases.
                If lTask.DurationType = DalreliaGeneral.eDurationType.SpanTime Then
                    NewRow("DurationType") = "Cal Days"
                Else
                    NewRow("DurationType") = "Work Days"
                End If
                NewRow("DurationComplete") = .WorkDurationActualDays
                NewRow("DurationRemaining") = .WorkDurationRemainingDays
                NewRow("ActualStart") = .ActualStart.Date
                NewRow("ActualFinish") = .ActualFinish.Date
                NewRow("EarlyStart") = .EarlyStart.Date
                NewRow("EarlyFinish") = .EarlyFinish.Date
                NewRow("LateStart") = .LateStart.Date
                NewRow("LateFinish") = .LateFinish.Date
                NewRow("Critical") = .Critical
                ' Single.MaxValue is shown as 0. For example, a slack of 3.5 is shown as 3.5,
                ' while Single.MaxValue is shown as 0.
                If .TotalSlack = Single.MaxValue Then
                    NewRow("TotalSlack") = 0.0F
                Else
                    NewRow("TotalSlack") = .TotalSlack
                End If
                NewRow("Frozen") = .Frozen
                ' Only the counts go into the grid; WriteTasks writes the actual IDs.
                NewRow("PredTasks") = .Predecessors.Count
                NewRow("SuccTasks") = .Successors.Count
                NewRow("Milestone") = .Milestone
                NewRow("Summary") = .Summary
                NewRow("Constrained") = .Constrained
                NewRow("ConstrainDate") = .ConstraintDate
                NewRow("ConstrainType") = .ConstraintType
                ' These text columns hold the ToString result of each object, so what appears
                ' depends on those classes.
                NewRow("PropertyClass") = .Properties.ToString
                NewRow("Resources") = .ResourceAssignments.ToString
                NewRow("Calendar") = .TaskCalendar.ToString
                NewRow("Outline") = .MspOutlineNumber
                ' TaskID is unique and is the primary key, so a second task with the same ID makes
                ' Rows.Add throw a ConstraintException.
                pTable.Rows.Add(NewRow)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Defines 30 typed columns with captions. Their order in the AddRange call becomes the grid's
    ''' column order: TaskID is index 0 and TaskName is index 1, which the Load handler and the
    ''' selection routines rely on.
    ''' </summary>
    Private Sub CreateTableTasks(ByRef pDataSet As DataSet, ByRef pTable As DataTable)

        ' Each column type must accept the value AddTasks assigns to it, for example Int64 for the
        ' IDs, Single for Duration, and Double for the complete, remaining and slack values.
        Dim idColumn As New DataColumn("TaskID", Type.GetType("System.Int64"))
        Dim nameColumn As New DataColumn("TaskName", Type.GetType("System.String"))
        Dim bandIDColumn As New DataColumn("BandID", Type.GetType("System.Int64"))
        Dim rowIDColumn As New DataColumn("RowID", Type.GetType("System.Int64"))
        Dim schStartColumn As New DataColumn("Start", Type.GetType("System.DateTime"))
        Dim schFinishColumn As New DataColumn("Finish", Type.GetType("System.DateTime"))
        Dim schDurationColumn As New DataColumn("Duration", Type.GetType("System.Single"))
        Dim schDurTypeColumn As New DataColumn("DurationType", Type.GetType("System.String"))
        Dim SchDurComplete As New DataColumn("DurationComplete", Type.GetType("System.Double"))
        Dim SchDurRemaining As New DataColumn("DurationRemaining", Type.GetType("System.Double"))
        Dim ActualStartColumn As New DataColumn("ActualStart", Type.GetType("System.DateTime"))
        Dim ActualFinishColumn As New DataColumn("ActualFinish", Type.GetType("System.DateTime"))
        Dim schEarlyStartColumn As New DataColumn("EarlyStart", Type.GetType("System.DateTime"))
        Dim schEarlyFinishColumn As New DataColumn("EarlyFinish", Type.GetType("System.DateTime"))

        Dim schLateStartColumn As New DataColumn("LateStart", Type.GetType("System.DateTime"))
        Dim schLateFinishColumn As New DataColumn("LateFinish", Type.GetType("System.DateTime"))
        Dim CriticalColumn As New DataColumn("Critical", Type.GetType("System.Boolean"))
        Dim TotalSlackColumn As New DataColumn("TotalSlack", Type.GetType("System.Double"))
        Dim Frozen As New DataColumn("Frozen", Type.GetType("System.Boolean"))
        Dim PredTasksColumn As New DataColumn("PredTasks", Type.GetType("System.Int32"))
        Dim SuccTasksColumn As New DataColumn("SuccTasks", Type.GetType("System.Int32"))
        Dim MilestoneColumn As New DataColumn("Milestone", Type.GetType("System.Boolean"))
        Dim SummaryColumn As New DataColumn("Summary", Type.GetType("System.Boolean"))
        Dim ConstrainedColumn As New DataColumn("Constrained", Type.GetType("System.Boolean"))
        Dim ConstraintDateColumn As New DataColumn("ConstrainDate", Type.GetType("System.DateTime"))
        Dim ConstraintTypeColumn As New DataColumn("ConstrainType", Type.GetType("System.String"))
        Dim PropertyClassColumn As New DataColumn("PropertyClass", Type.GetType("System.String"))
        Dim ResourceColumn As New DataColumn("Resources", Type.GetType("System.String"))
        Dim CalendarColumn As New DataColumn("Calendar", Type.GetType("System.String"))
        Dim OutlineColumn As New DataColumn("Outline", Type.GetType("System.String"))
        ' TaskID is read-only, non-null and unique. Together with the primary key set at the end,
        ' it identifies each row for the selection code.
        With idColumn
            .ReadOnly = True
            .Caption = "Task ID"
            .AllowDBNull = False
            .Unique = True
            .AutoIncrement = False
        End With

        With nameColumn
            .Caption = "Name"
            .ReadOnly = False
            .AllowDBNull = False
            .Unique = False
        End With

        With bandIDColumn
            .ReadOnly = True
            .Caption = "Band ID"
            ' BandID and RowID accept nulls because summary task rows leave them empty.
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With rowIDColumn
            .ReadOnly = True
            .Caption = "RowID"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With schStartColumn
            .ReadOnly = True
            .Caption = "Start"
            ' Start and Finish reject nulls; AddTasks sets both for every task.
            .AllowDBNull = False
            .Unique = False
            .AutoIncrement = False
            ' Only the Start column sets DateTimeMode to Local; the other date columns keep the
            ' default mode.
            .DateTimeMode = DataSetDateTime.Local
        End With

        With schFinishColumn
            .ReadOnly = True
            .Caption = "Finish"
            .AllowDBNull = False
            .Unique = False
            .AutoIncrement = False
        End With

        With schDurationColumn
            .ReadOnly = True
            .Caption = "Duration"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With
        With schDurTypeColumn
            .ReadOnly = True
            .Caption = "Dur Type"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With SchDurComplete
            .ReadOnly = True
            .Caption = "Duration Complete"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With
        With SchDurRemaining
            .ReadOnly = True
            .Caption = "Duration Remaining"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With
        With ActualStartColumn
            .ReadOnly = True
            .Caption = "Actual Start"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With
        With ActualFinishColumn
            .ReadOnly = True
            .Caption = "Actual Finish"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With
        With schEarlyStartColumn
            .ReadOnly = True
            .Caption = "Early Start"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With schEarlyFinishColumn
            .ReadOnly = True
            .Caption = "Early Finish"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With schLateStartColumn
            .ReadOnly = True
            .Caption = "Late Start"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With schLateFinishColumn
            .ReadOnly = True
            .Caption = "Late Finish"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        ' Frozen is left editable in the grid. No code in this form reads grid edits back into the
        ' tasks.
        With Frozen
            .ReadOnly = False
            .Caption = "Frozen"
        End With

        With PredTasksColumn
            .ReadOnly = True
            .Caption = "Pred Tasks"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With SuccTasksColumn
            .ReadOnly = True
            .Caption = "Succ Tasks"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        ' Milestone and Summary are editable in the grid the same way as Frozen.
        With MilestoneColumn
            .ReadOnly = False
            .Caption = "Milestone"
        End With
        With SummaryColumn
            .ReadOnly = False
            .Caption = "Summary"
        End With


        With CriticalColumn
            .ReadOnly = True
            .Caption = "Critical"
        End With

        With ConstrainedColumn
            .ReadOnly = True
            .Caption = "Constrained"
        End With

        With ConstraintDateColumn
            .ReadOnly = True
            .Caption = "Constraint Date"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With ConstraintTypeColumn
            .ReadOnly = True
            .Caption = "Constraint Type"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With
        With PropertyClassColumn
            .ReadOnly = True
            .Caption = "Property Class"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With
        With ResourceColumn
            .ReadOnly = True
            .Caption = "Resources"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With
        With CalendarColumn
            .ReadOnly = True
            .Caption = "Calendar"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With OutlineColumn
            .ReadOnly = True
            .Caption = "Outline"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        'Create the table and its columns
        pTable.Columns.AddRange(New DataColumn() {idColumn, nameColumn, bandIDColumn, rowIDColumn, schStartColumn, schFinishColumn,
                                                  schDurationColumn, schDurTypeColumn, SchDurComplete, SchDurRemaining,
                                                  ActualStartColumn, ActualFinishColumn, schEarlyStartColumn, schEarlyFinishColumn,
                                                  schLateStartColumn, schLateFinishColumn, CriticalColumn, TotalSlackColumn, Frozen,
                                                  PredTasksColumn, SuccTasksColumn, MilestoneColumn, SummaryColumn, ConstrainedColumn,
                                                  ConstraintDateColumn, ConstraintTypeColumn, PropertyClassColumn, ResourceColumn, CalendarColumn, OutlineColumn})
        ' Columns(0) is TaskID because it is first in the AddRange array.
        pTable.PrimaryKey = {pTable.Columns(0)}
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' The dialog returns OK however it is closed with this button, whether or not any class
        ' was changed.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks a suggested file name and folder, then passes both to SaveCsvFileAs, which shows the
    ''' save dialog.
    ''' </summary>
    Private Sub btnSaveCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCSV.Click
        Dim lFileName As String
        Dim lPath As String
        Dim lCriterialFileName As String
        ' Names shorter than 5 characters use the fixed default name. For example, "Plan" (4
        ' characters) gives DalreliaActivities.txt, and longer names give <name>_Activities.txt.
        Dim temp As Integer = mProject.Name.Length
        If temp < 5 Then
            lCriterialFileName = "DalreliaActivities.txt"  ' This is the default name
        Else
            lCriterialFileName = GetFileNameFromProjectName(mProject) & "_Activities.txt"
        End If

        ' First see if DalreliaProjectLastFilePath has already been set
        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            lPath = My.Settings.DalreLiaProjectLastFilePath
            lFileName = lPath & "\" & lCriterialFileName
        Else
            ' Make sure that we have a Default path
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                lPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = lPath
            End If
            lPath = My.Settings.DalreliaProjectDefaultPath
            lFileName = lPath & "\" & lCriterialFileName
        End If

        ' Only the folder and the bare file name are passed; the dialog combines them.
        SaveCsvFileAs(lPath, lCriterialFileName)
    End Sub
    ''' <summary>
    ''' Makes sure the folder exists and shows the save dialog. On OK it writes the header and then
    ''' one line per task. On Cancel nothing is written.
    ''' </summary>
    Public Sub SaveCsvFileAs(ByVal pPath As String, ByVal pFileName As String)
        Dim FilePath As String  ' this is the full path to the project file
        Dim fi As IO.FileInfo
        Dim sw As System.IO.StreamWriter = Nothing

        If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            ' The second check decides whether to go on. If the folder is still missing, the user
            ' is told and nothing is written.
            If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        SaveCSVFileDialog.InitialDirectory = pPath
        ' With DefaultExt "txt", a name typed without an extension is saved with .txt.
        SaveCSVFileDialog.DefaultExt = "txt"
        SaveCSVFileDialog.FileName = pFileName
        SaveCSVFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"

        Dim result As DialogResult = SaveCSVFileDialog.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            FilePath = SaveCSVFileDialog.FileName
            fi = My.Computer.FileSystem.GetFileInfo(FilePath)
            Try

                ' A StreamWriter opened on a path overwrites any existing file. The header and all
                ' rows go through this one writer.
                sw = New System.IO.StreamWriter(FilePath)
                WriteTaskHeader(sw)
                WriteTasks(mTasks, sw)
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
                Exit Sub
            Finally
                If sw IsNot Nothing Then sw.Close()
            End Try
            MessageBox.Show("Activities saved to " & FilePath)
        End If

    End Sub
    ''' <summary>
    ''' Writes one line per task, with the fields in exactly the order WriteTaskHeader names them
    ''' (30 fields). The first field is a running number starting at 1, independent of the task ID.
    ''' </summary>
    Public Sub WriteTasks(ByVal pTasks As colTasks, ByVal pStream As System.IO.StreamWriter)
        Dim i As Integer = 1
        For Each lTask As cTask In pTasks.TaskList
            With lTask
                ' The name is wrapped in double quotes so that commas inside it stay within one
                ' field.
                pStream.Write(CStr(i) & "," & CStr(.ID) & ",""" & .Name & """,")

                If lTask.Summary = False Then
                    ' Non-summary tasks write the band ID and the quoted band name. Summary tasks
                    ' write two blank fields so the column count stays the same.
                    pStream.Write(CStr(.Band.ID) & ",""" & .Band.BandName.Text & """,")
                Else
                    pStream.Write(" , ,")
                End If
                pStream.Write(DateToText(.Start) & "," & DateToText(.Finish) & ",")
                ' Durations are written with one decimal place, for example 4 as "4.0" and 12.5 as
                ' "12.5".
                pStream.Write(Format(.WorkDurationDays, "0.0") & ",")
                If lTask.DurationType = DalreliaGeneral.eDurationType.SpanTime Then
                    pStream.Write("Cal Span,")
                Else
                    pStream.Write("Work Span,")
                End If
                pStream.Write(Format(.WorkDurationActualDays, "0.0") & ",")
                pStream.Write(Format(.WorkDurationRemainingDays, "0.0") & ",")

                pStream.Write(DateToText(.ActualStart) & "," & DateToText(.ActualFinish) & ",")
                pStream.Write(DateToText(.EarlyStart) & "," & DateToText(.EarlyFinish) & ",")
                pStream.Write(DateToText(.LateStart) & "," & DateToText(.LateFinish) & ",")

                If .Critical = True Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If

                ' Uses the same slack rule as the grid: Single.MaxValue is written as 0.0.
                If .TotalSlack = Single.MaxValue Then
                    pStream.Write("0.0" & ",")
                Else
                    pStream.Write(Format(.TotalSlack, "0.0") & ",")
                End If
                If .Constrained = True Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If
                ' Maps ConstraintID to a short code: 0 ASAP, 1 ALAP, 2 MSO, 3 MFO, 4 SNET, 5 SNLT,
                ' 6 FNET, 7 FNLT. Any other value leaves the field blank. The grid's ConstrainType
                ' column shows ConstraintType, which is a different member.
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
                ' All predecessor IDs go into one quoted field. The opening quote is written
                ' first, the IDs are separated by commas, and the closing quote plus the field
                ' comma follow the nth ID. For example, predecessors 4 and 9 give "4,9", while no
                ' predecessors give a lone comma, an empty field. The closing quote depends on
                ' TaskList yielding exactly Count items.
                If .Predecessors.Count > 0 Then
                    Dim ok As Integer = 0
                    Dim n As Integer = .Predecessors.Count
                    pStream.Write(Chr(34))
                    For Each lTask2 As cTask In .Predecessors.TaskList
                        pStream.Write(CStr(lTask2.ID))
                        ok += 1
                        If ok = n Then
                            pStream.Write(Chr(34) & ",")
                        Else
                            pStream.Write(",")
                        End If
                    Next
                Else
                    pStream.Write(",")
                End If
                ' Successor IDs use the same quoting as the predecessors.
                If .Successors.Count > 0 Then
                    Dim ok As Integer = 0
                    Dim n As Integer = .Successors.Count
                    pStream.Write(Chr(34))
                    For Each lTask2 As cTask In .Successors.TaskList
                        pStream.Write(CStr(lTask2.ID))
                        ok += 1
                        If ok = n Then
                            pStream.Write(Chr(34) & ",")
                        Else
                            pStream.Write(",")
                        End If
                    Next
                Else
                    pStream.Write(",")
                End If
                If .Frozen = True Then
                    pStream.Write("Yes,")
                Else
                    pStream.Write("No,")
                End If

                pStream.Write(.Properties.ToString & ",")
                ' Writes the Resource ID of each assignment, quoted the same way as the
                ' predecessor list.
                If .ResourceAssignments.Count > 0 Then
                    Dim ok As Integer = 0
                    Dim n As Integer = .ResourceAssignments.Count
                    pStream.Write(Chr(34))
                    For Each lTask2 As cResourceAssignment In .ResourceAssignments.ResourceAssignmentList
                        pStream.Write(CStr(lTask2.Resource.ID))
                        ok += 1
                        If ok = n Then
                            pStream.Write(Chr(34) & ",")
                        Else
                            pStream.Write(",")
                        End If
                    Next
                Else
                    pStream.Write(",")
                End If
                pStream.Write(.TaskCalendar.ToString & ",")
                ' WriteLine ends the record with the outline number and no trailing comma.
                pStream.WriteLine(.MspOutlineNumber)
            End With
            i += 1
        Next

    End Sub
    ''' <summary>
    ''' Writes the 30 header names. This list and WriteTasks must change together, or the fields
    ''' will no longer line up with their names. These names differ from the grid captions.
    ''' </summary>
    Public Sub WriteTaskHeader(ByVal pStream As System.IO.StreamWriter)
        With pStream
            .Write("Number,ActivityID,ActivityName,BandID,BandName,SchStart,SchFinish,DurationDays,DurationType,")
            .Write("DurationComplete,DurationRemaining,ActualStart,ActualFinish,")
            .Write("EarlyStart,EarlyFinish,LateStart,LateFinish,Critical,TotalSlack,Constrained,ConstraintType,")
            .WriteLine("Milestone,Summary,Predecessors,Successors,Frozen,Class,Resources,Calendar,Outline")
        End With
    End Sub
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Dialog settings are saved on every close, whether by the button or otherwise.
        SaveDialogSettingsToFile(Me)
    End Sub
    Private Sub frmTableTasks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the form over ofMain. For example, with ofMain.Top 100, ofMain.Height 600 and a
        ' form height of 200, Top = 100 + 300 - 100 = 300. CInt rounds any half values. This runs
        ' before LoadDialogSettingsFromFile.
        Me.Top = CInt(ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt(ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2))
        LoadDialogSettingsFromFile(Me, True, True, True)
        ' Turning off auto-size lets the fixed width on column 1, the TaskName column by AddRange
        ' order, take effect.
        dgvTasks.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        dgvTasks.Columns(1).Width = 100 'Name column
    End Sub
    ''' <summary>
    ''' Reads the TaskID from the first cell of the selected row in the given grid, looks the task
    ''' up in mTasks, and selects the same task in dgvTasks. It does nothing while loading, when
    ''' nothing is selected, when the cell is DBNull, or when the lookup returns Nothing.
    ''' </summary>
    Private Sub SelectTaskFromRelation(ByVal pDGV As DataGridView)
        Dim lTaskID As Integer
        Dim lCell As DataGridViewCell
        If Me.bFormLoaded = False Then Exit Sub
        If pDGV.SelectedRows.Count > 0 Then
            Dim lRow As DataGridViewRow = pDGV.SelectedRows(0)
            If lRow IsNot Nothing Then
                lCell = lRow.Cells(0)
                If TypeOf lCell.Value Is System.DBNull Then
                    Exit Sub
                End If
                lTaskID = CInt(lCell.Value)
                Dim lTask As cTask = mTasks.Item(lTaskID)
                If lTask IsNot Nothing Then
                    SelectTaskInDataGridView(dgvTasks, lTask)
                End If
            End If
        End If
    End Sub

    Private Sub SelectTaskInDataGridView(ByVal pDGV As DataGridView, ByVal pTask As cTask)
        ' Try to get the correct row
        Dim lRow As DataGridViewRow = Nothing
        Dim lCell As DataGridViewCell
        Dim ltaskID As Long = pTask.ID
        Dim RowTaskID As Integer
        ' Scans the rows in order and selects the first row whose first cell matches the task ID.
        ' If no row matches, the selection is left as it was.
        For Each lRow In pDGV.Rows
            lCell = lRow.Cells(0)
            If (TypeOf lCell.Value Is System.DBNull) = False Then
                RowTaskID = CInt(lCell.Value)
                If RowTaskID = ltaskID Then
                    pDGV.ClearSelection()
                    ' The grid scrolls only when the row is off screen, so a row already visible
                    ' does not jump.
                    If lRow.Displayed = False Then
                        ' If the row corresponding to this task is off screen scroll new task to top row.
                        pDGV.FirstDisplayedScrollingRowIndex = lRow.Index
                    End If
                    ' If this row is visible on screen then this has no effect.
                    lRow.Selected = True
                    Exit Sub
                End If
            End If
        Next
    End Sub

    Private Sub cboProperties_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProperties.KeyPress
        ' Swallowing every key stops typing in the combo, so its value changes only by picking
        ' from the list, and SelectedItem stays a listed cProperties.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The order matters. First the current tasks are reassigned to NewProperties, then the project
    ''' is queried again for tasks still on the old class ID, and then the grid and combo are
    ''' rebuilt. LoadForm reruns LoadPropertiesCollection, which resets the combo to its first
    ''' entry.
    ''' </summary>
    Private Sub btnChangeClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeClass.Click
        mTasks.AssignTasksToNewClass(NewProperties)  ' Assign Tasks to new property class
        mTasks = mProject.Tasks.TasksAssignedToPropertyID(OldProperties.ID) ' Reload tasks with old class
        LoadForm()   ' Reload data and refresh datagridview
    End Sub

    ''' <summary>
    ''' Fills the combo with every class in the project except the one whose ID matches. If that
    ''' class is the only one, the combo stays empty and NewProperties keeps its earlier value.
    ''' </summary>
    Private Sub LoadPropertiesCollection(ByVal pTaskProperties As cProperties)
        cboProperties.Items.Clear()
        For Each lProperty As cProperties In mProject.PropertiesCollection.PropertiesList

            If lProperty.ID = pTaskProperties.ID Then
                ' Do Not add this Property class
            Else
                cboProperties.Items.Add(lProperty)
            End If
            ' This runs inside the loop, so SelectedIndex is set back to 0 after each add and the
            ' first item ends up selected. During LoadForm the SelectedIndexChanged handler exits
            ' because bFormLoaded is False, so NewProperties is assigned here directly.
            If cboProperties.Items.Count > 0 Then
                cboProperties.SelectedIndex = 0   ' this will make sure that the first property value or blank is selected.
                NewProperties = cboProperties.SelectedItem
            End If
        Next

    End Sub
    Private Sub cboProperties_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProperties.SelectedIndexChanged
        ' Changes made while loading are ignored here; after loading, NewProperties follows the
        ' user's pick whenever the combo has items.
        If bFormLoaded = False Then Exit Sub
        Dim lCombo As ComboBox = CType(sender, ComboBox)
        If lCombo.Items.Count > 0 Then
            NewProperties = lCombo.SelectedItem
        End If

    End Sub
End Class
