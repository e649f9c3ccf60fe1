''' <summary>
''' Builds a DataSet named after the project, holding task data as tables that can be shown or
''' exported. The constructor calls InitializeData. InitializeData gives every table the same
''' 53-column schema through CreateTableTasks and then fills exactly one task table. For a general
''' schedule that is the Tasks table, holding every task; for the two impact-related table types it
''' is the TasksImpacted table, holding only impacted tasks. The Predecessors and Successors tables
''' get the same schema but no rows from this class. Each table is added to the DataSet only after
''' its columns exist and, for task tables, after its rows are written.
''' </summary>
<Serializable()> Public Class cDataSetTasks
    ''' <summary>
    ''' Read only for its Name, which becomes the DataSet name in InitializeData.
    ''' </summary>
    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Source collection for the task rows; when it is Nothing, AddTasks and AddTasksImpacted add
    ''' no rows and the task table stays empty.
    ''' </summary>
    Private mTasks As colTasks
    Private mDalreliaDS As DataSet
    Private mTableTasks As DataTable
    ''' <summary>
    ''' Predecessors and Successors share the task schema, but no code here adds rows to them.
    ''' </summary>
    Private mTablePredecessors As DataTable
    Private mTableSuccessors As DataTable
    Private mTableTasksImpacted As DataTable

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTasks As colTasks, _
                   ByVal pTableType As DalreliaGeneral.eDataSetTableType)
        ' Both fields must be set before InitializeData runs, because it reads mProject.Name for
        ' the DataSet name and mTasks for the rows; a Nothing project makes that call throw.
        mProject = pProject
        mTasks = pTasks

        ' All tables are built here, so the object is complete when New returns; the rows hold
        ' copied values, and later changes to the task collection are not reflected in them.
        InitializeData(pTableType)
    End Sub
    ''' <summary>
    ''' Builds the whole DataSet in one pass: first the Predecessors and Successors tables, then one
    ''' task table chosen by pTableType. Each table gets its columns from CreateTableTasks before
    ''' any row is written, because rows address those columns by name and type.
    ''' </summary>
    Private Sub InitializeData(ByVal pTableType As DalreliaGeneral.eDataSetTableType)
        'create dataset and its properties
        mDalreliaDS = New DataSet(mProject.Name)
        ' These table names are the keys for reaching tables through DalreliaTasksDS.Tables, so
        ' renaming one changes how it must be looked up.
        mTablePredecessors = New DataTable("Predecessors")
        mTableSuccessors = New DataTable("Successors")

        ' CreateTableTasks runs before Tables.Add, so each table joins the DataSet with its
        ' columns and primary key already in place.
        CreateTableTasks(mDalreliaDS, mTablePredecessors)
        CreateTableTasks(mDalreliaDS, mTableSuccessors)
        mDalreliaDS.Tables.Add(mTablePredecessors)
        mDalreliaDS.Tables.Add(mTableSuccessors)

        ' Only one of mTableTasks and mTableTasksImpacted is ever set. For the two impacted types,
        ' TableTasks stays Nothing, and the TasksImpacted table can only be reached by name
        ' through DalreliaTasksDS.
        Select Case pTableType
            ' The PollardSchedule and ImpactAnalysis branches build the same TasksImpacted table,
            ' and both fill it through AddTasksImpacted, so only tasks flagged ImpactedTask
            ' appear.
            Case DalreliaGeneral.eDataSetTableType.PollardSchedule
                mTableTasksImpacted = New DataTable("TasksImpacted")
                CreateTableTasks(mDalreliaDS, mTableTasksImpacted)
                ' Rows are written while the table is still detached from the DataSet; adding the
                ' table afterwards brings its rows along.
                AddTasksImpacted(mTasks, mTableTasksImpacted)
                mDalreliaDS.Tables.Add(mTableTasksImpacted)

            Case DalreliaGeneral.eDataSetTableType.ImpactAnalysis
                mTableTasksImpacted = New DataTable("TasksImpacted")
                CreateTableTasks(mDalreliaDS, mTableTasksImpacted)
                AddTasksImpacted(mTasks, mTableTasksImpacted)
                mDalreliaDS.Tables.Add(mTableTasksImpacted)

            ' Any other value, including enum values not named above, lands here and gets a Tasks
            ' table holding every task in the collection.
            Case Else '_GeneralSchedule
                mTableTasks = New DataTable("Tasks")
                CreateTableTasks(mDalreliaDS, mTableTasks)
                AddTasks(mTasks, mTableTasks)
                mDalreliaDS.Tables.Add(mTableTasks)
        End Select

    End Sub
    ''' <summary>
    ''' Set replaces only the DataSet reference; the table fields still point at the tables built by
    ''' InitializeData, so they can differ from the tables in a newly assigned DataSet.
    ''' </summary>
    Public Property DalreliaTasksDS() As DataSet
        Get
            Return mDalreliaDS
        End Get
        Set(ByVal Value As DataSet)
            mDalreliaDS = Value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a table here does not add it to DalreliaTasksDS; the DataSet keeps whatever table
    ''' InitializeData put there.
    ''' </summary>
    Public Property TableTasks() As DataTable
        Get
            Return mTableTasks
        End Get
        Set(ByVal Value As DataTable)
            mTableTasks = Value
        End Set
    End Property
    ''' <summary>
    ''' As with TableTasks, the setter changes only this reference, not the contents of the DataSet.
    ''' </summary>
    Public Property TablePredecessors() As DataTable
        Get
            Return mTablePredecessors
        End Get
        Set(ByVal Value As DataTable)
            mTablePredecessors = Value
        End Set
    End Property
    Public Property TableSuccessors() As DataTable
        Get
            Return mTableSuccessors
        End Get
        Set(ByVal Value As DataTable)
            mTableSuccessors = Value
        End Set
    End Property
    ''' <summary>
    ''' Appends one row for every task in pTasks.TaskList, with no filter, mapping task values onto
    ''' the columns made by CreateTableTasks. pTable must carry that schema, since every column is
    ''' addressed by name and an unknown name throws. A Nothing collection or table returns without
    ''' changing anything.
    ''' </summary>
    Public Sub AddTasks(ByRef pTasks As colTasks, ByRef pTable As DataTable)
        'adds the tasks in the passed task collection to the passed table
        If pTasks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        ' Rows are added in TaskList order, so the table's initial row order follows the
        ' collection.
        For Each lTask As cTask In pTasks.TaskList
            Dim lNewRow As DataRow
            With lTask
                lNewRow = pTable.NewRow()
                lNewRow("TaskID") = .ID
                lNewRow("TaskName") = .Name
                lNewRow("ActivityID") = .ActivityID
                ' Summary tasks skip BandID and RowID, so those cells stay DBNull, which the
                ' nullable column definitions allow; for every other task, Band and ChartRow are
                ' read directly.
                If Not .Summary Then
                    lNewRow("BandID") = .Band.ID
                    lNewRow("RowID") = .ChartRow.ID
                End If
                ' .Date drops the time of day, so a start at 14:30 is stored as midnight of the
                ' same day; every date column written from task dates below is treated the same
                ' way.
                lNewRow("Start") = .Start.Date
                lNewRow("Finish") = .Finish.Date
                lNewRow("Duration") = .WorkDurationDays
                ' Only SpanTime maps to Cal Days; every other duration type, including any value
                ' added to the enum later, is shown as Work Days.
                If lTask.DurationType = DalreliaGeneral.eDurationType.SpanTime Then
                    lNewRow("DurationType") = "Cal Days"
                Else
                    lNewRow("DurationType") = "Work Days"
                End If
                ' Duration is a Single column while the completed and remaining durations are
                ' Doubles; each value is converted to its column's type on assignment.
                lNewRow("DurationComplete") = .WorkDurationActualDays
                lNewRow("DurationRemaining") = .WorkDurationRemainingDays
                lNewRow("UpdatedStart") = .ActualStart.Date
                lNewRow("UpdatedFinish") = .ActualFinish.Date
                lNewRow("EarlyStart") = .EarlyStart.Date
                lNewRow("EarlyFinish") = .EarlyFinish.Date
                lNewRow("LateStart") = .LateStart.Date
                lNewRow("LateFinish") = .LateFinish.Date
                lNewRow("ActualStart") = .ReportedStart.Date
                lNewRow("ActualFinish") = .ReportedFinish.Date
                lNewRow("Critical") = .Critical
                ' Single.MaxValue is written as 0 rather than copied. For example, a TotalSlack of
                ' Single.MaxValue becomes 0.0, while 3.5 stays 3.5, widened into the Double
                ' column.
                If .TotalSlack = Single.MaxValue Then
                    lNewRow("TotalSlack") = 0.0F
                Else
                    lNewRow("TotalSlack") = .TotalSlack
                End If
                lNewRow("Impacted") = .ImpactedTask
                lNewRow("Restricted") = .UserRestricted
                lNewRow("Frozen") = .Frozen
                ' Only counts are stored, not the linked tasks, and the Predecessors and
                ' Successors tables are not filled from these collections here.
                lNewRow("PredTasks") = .Predecessors.Count
                lNewRow("SuccTasks") = .Successors.Count
                lNewRow("Milestone") = .Milestone
                lNewRow("Summary") = .Summary
                lNewRow("PlannedValue") = .PlannedTaskValue
                lNewRow("EarnedValue") = .EarnedTaskValue
                lNewRow("ActualCost") = .ActualTaskCost
                ' An unrecognised accrual method falls back to On Complete, the same text as the
                ' explicit OnComplete case, so the column cannot tell the two apart.
                Select Case .AccrualMethod
                    Case DalreliaGeneral.eAccrualMethod.OnStart
                        lNewRow("AccrualMethod") = "On Start"
                    Case DalreliaGeneral.eAccrualMethod.OnComplete
                        lNewRow("AccrualMethod") = "On Complete"
                    Case DalreliaGeneral.eAccrualMethod.OnHalfway
                        lNewRow("AccrualMethod") = "On 1/2 Complete"
                    Case DalreliaGeneral.eAccrualMethod.OnPercentComplete
                        lNewRow("AccrualMethod") = "On % Complete"
                    Case Else
                        lNewRow("AccrualMethod") = "On Complete"
                End Select
                ' AccountingCostAccrualDate is called once for each task, and its result goes into
                ' the column whose DateTimeMode is Local.
                lNewRow("AccrualDate") = .AccountingCostAccrualDate()
                lNewRow("Constrained") = .Constrained
                lNewRow("ConstrainDate") = .ConstraintDate
                lNewRow("ConstrainType") = .ConstraintType
                ' Properties, ResourceAssignments and TaskCalendar are stored through ToString, so
                ' the row holds text rather than the objects, and editing the row does not reach
                ' the task.
                lNewRow("PropertyClass") = .Properties.ToString
                ' A missing search code writes a single-space string into both name and value
                ' rather than DBNull. The six column pairs are therefore never null on rows added
                ' here, and readers should test for that space rather than for DBNull.
                If Not .TaskSearchCode1 Is Nothing Then
                    lNewRow("Code1Name") = .TaskSearchCode1.Name
                    lNewRow("Code1Value") = .TaskSearchCode1.Value
                Else
                    lNewRow("Code1Name") = " "
                    lNewRow("Code1Value") = " "
                End If
                If Not .TaskSearchCode2 Is Nothing Then
                    lNewRow("Code2Name") = .TaskSearchCode2.Name
                    lNewRow("Code2Value") = .TaskSearchCode2.Value
                Else
                    lNewRow("Code2Name") = " "
                    lNewRow("Code2Value") = " "
                End If
                If Not .TaskSearchCode3 Is Nothing Then
                    lNewRow("Code3Name") = .TaskSearchCode3.Name
                    lNewRow("Code3Value") = .TaskSearchCode3.Value
                Else
                    lNewRow("Code3Name") = " "
                    lNewRow("Code3Value") = " "
                End If
                If Not .TaskSearchCode4 Is Nothing Then
                    lNewRow("Code4Name") = .TaskSearchCode4.Name
                    lNewRow("Code4Value") = .TaskSearchCode4.Value
                Else
                    lNewRow("Code4Name") = " "
                    lNewRow("Code4Value") = " "
                End If
                If Not .TaskSearchCode5 Is Nothing Then
                    lNewRow("Code5Name") = .TaskSearchCode5.Name
                    lNewRow("Code5Value") = .TaskSearchCode5.Value
                Else
                    lNewRow("Code5Name") = " "
                    lNewRow("Code5Value") = " "
                End If
                If Not .TaskSearchCode6 Is Nothing Then
                    lNewRow("Code6Name") = .TaskSearchCode6.Name
                    lNewRow("Code6Value") = .TaskSearchCode6.Value
                Else
                    lNewRow("Code6Name") = " "
                    lNewRow("Code6Value") = " "
                End If
                lNewRow("Resources") = .ResourceAssignments.ToString
                lNewRow("Calendar") = .TaskCalendar.ToString
                lNewRow("Outline") = .MspOutlineNumber
                ' Only the number of notes is stored, not their text.
                lNewRow("Notes") = .TaskNotes.Count
                ' Constraints are checked when the row is added here: a TaskID already in the
                ' table violates the primary key and raises a ConstraintException, and the rows
                ' added before it stay in the table.
                pTable.Rows.Add(lNewRow)
            End With
        Next
    End Sub
    ''' <summary>
    ''' Uses the same mapping as AddTasks, column for column, but adds only tasks whose ImpactedTask
    ''' is True, so the Impacted column is True on every row it writes. A collection with no
    ''' impacted tasks leaves the table empty. The field mapping is written out in both methods, so
    ''' a column added in CreateTableTasks is filled in a table only if the method for that table
    ''' writes it.
    ''' </summary>
    Public Sub AddTasksImpacted(ByRef pTasks As colTasks, ByRef pTable As DataTable)
        'adds the impacted tasks in the passed task collection to the passed table
        If pTasks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        For Each lTask As cTask In pTasks.TaskList
            ' Tasks that fail this test are skipped entirely. The PredTasks and SuccTasks counts
            ' on kept rows still include links to tasks that are not impacted.
            If lTask.ImpactedTask Then
                Dim lNewRow As DataRow
                With lTask
                    lNewRow = pTable.NewRow()
                    lNewRow("TaskID") = .ID
                    lNewRow("TaskName") = .Name
                    lNewRow("ActivityID") = .ActivityID
                    If Not .Summary Then
                        lNewRow("BandID") = .Band.ID
                        lNewRow("RowID") = .ChartRow.ID
                    End If
                    lNewRow("Start") = .Start.Date
                    lNewRow("Finish") = .Finish.Date
                    lNewRow("Duration") = .WorkDurationDays
                    If lTask.DurationType = DalreliaGeneral.eDurationType.SpanTime Then
                        lNewRow("DurationType") = "Cal Days"
                    Else
                        lNewRow("DurationType") = "Work Days"
                    End If
                    lNewRow("DurationComplete") = .WorkDurationActualDays
                    lNewRow("DurationRemaining") = .WorkDurationRemainingDays
                    lNewRow("UpdatedStart") = .ActualStart.Date
                    lNewRow("UpdatedFinish") = .ActualFinish.Date
                    lNewRow("EarlyStart") = .EarlyStart.Date
                    lNewRow("EarlyFinish") = .EarlyFinish.Date
                    lNewRow("LateStart") = .LateStart.Date
                    lNewRow("LateFinish") = .LateFinish.Date
                    lNewRow("ActualStart") = .ReportedStart.Date
                    lNewRow("ActualFinish") = .ReportedFinish.Date
                    lNewRow("Critical") = .Critical
                    If .TotalSlack = Single.MaxValue Then
                        lNewRow("TotalSlack") = 0.0F
                    Else
                        lNewRow("TotalSlack") = .TotalSlack
                    End If
                    lNewRow("Impacted") = .ImpactedTask
                    lNewRow("Restricted") = .UserRestricted
                    lNewRow("Frozen") = .Frozen
                    lNewRow("PredTasks") = .Predecessors.Count
                    lNewRow("SuccTasks") = .Successors.Count
                    lNewRow("Milestone") = .Milestone
                    lNewRow("Summary") = .Summary
                    lNewRow("PlannedValue") = .PlannedTaskValue
                    lNewRow("EarnedValue") = .EarnedTaskValue
                    lNewRow("ActualCost") = .ActualTaskCost
                    Select Case .AccrualMethod
                        Case DalreliaGeneral.eAccrualMethod.OnStart
                            lNewRow("AccrualMethod") = "On Start"
                        Case DalreliaGeneral.eAccrualMethod.OnComplete
                            lNewRow("AccrualMethod") = "On Complete"
                        Case DalreliaGeneral.eAccrualMethod.OnHalfway
                            lNewRow("AccrualMethod") = "On 1/2 Complete"
                        Case DalreliaGeneral.eAccrualMethod.OnPercentComplete
                            lNewRow("AccrualMethod") = "On % Complete"
                        Case Else
                            lNewRow("AccrualMethod") = "On Complete"
                    End Select
                    ' Nothing is written to AccrualDate between AccrualMethod and Constrained, so
                    ' that column stays DBNull on rows from this method.
                    lNewRow("Constrained") = .Constrained
                    lNewRow("ConstrainDate") = .ConstraintDate
                    lNewRow("ConstrainType") = .ConstraintType
                    lNewRow("PropertyClass") = .Properties.ToString
                    If Not .TaskSearchCode1 Is Nothing Then
                        lNewRow("Code1Name") = .TaskSearchCode1.Name
                        lNewRow("Code1Value") = .TaskSearchCode1.Value
                    Else
                        lNewRow("Code1Name") = " "
                        lNewRow("Code1Value") = " "
                    End If
                    If Not .TaskSearchCode2 Is Nothing Then
                        lNewRow("Code2Name") = .TaskSearchCode2.Name
                        lNewRow("Code2Value") = .TaskSearchCode2.Value
                    Else
                        lNewRow("Code2Name") = " "
                        lNewRow("Code2Value") = " "
                    End If
                    If Not .TaskSearchCode3 Is Nothing Then
                        lNewRow("Code3Name") = .TaskSearchCode3.Name
                        lNewRow("Code3Value") = .TaskSearchCode3.Value
                    Else
                        lNewRow("Code3Name") = " "
                        lNewRow("Code3Value") = " "
                    End If
                    If Not .TaskSearchCode4 Is Nothing Then
                        lNewRow("Code4Name") = .TaskSearchCode4.Name
                        lNewRow("Code4Value") = .TaskSearchCode4.Value
                    Else
                        lNewRow("Code4Name") = " "
                        lNewRow("Code4Value") = " "
                    End If
                    If Not .TaskSearchCode5 Is Nothing Then
                        lNewRow("Code5Name") = .TaskSearchCode5.Name
                        lNewRow("Code5Value") = .TaskSearchCode5.Value
                    Else
                        lNewRow("Code5Name") = " "
                        lNewRow("Code5Value") = " "
                    End If
                    If Not .TaskSearchCode6 Is Nothing Then
                        lNewRow("Code6Name") = .TaskSearchCode6.Name
                        lNewRow("Code6Value") = .TaskSearchCode6.Value
                    Else
                        lNewRow("Code6Name") = " "
                        lNewRow("Code6Value") = " "
                    End If
                    lNewRow("Resources") = .ResourceAssignments.ToString
                    lNewRow("Calendar") = .TaskCalendar.ToString
                    lNewRow("Outline") = .MspOutlineNumber
                    lNewRow("Notes") = .TaskNotes.Count
                    pTable.Rows.Add(lNewRow)
                End With
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds the 53 columns to pTable and makes TaskID the primary key. It adds no rows and does not
    ''' touch pDataSet; the caller adds the table to the DataSet afterwards. pTable must have none
    ''' of these column names yet, because a name already present makes AddRange throw.
    ''' </summary>
    Private Sub CreateTableTasks(ByRef pDataSet As DataSet, ByRef pTable As DataTable)
        'build the tasks table columns (the table will initially have no rows)
        ' the table built here has a primary key constraint on its first column
        'TaskID; note that the data type for this is Long (64 bit integer)

        Dim lColTaskID As New DataColumn("TaskID", GetType(Long))
        ' The array passed to AddRange at the end lists TaskID first, and the primary key is taken
        ' as Columns(0), so reordering that array would move the key to another column.
        Dim lColTaskName As New DataColumn("TaskName", GetType(String))
        Dim lColActivityID As New DataColumn("ActivityID", GetType(String))
        Dim lColBandID As New DataColumn("BandID", GetType(Long))
        Dim lColRowID As New DataColumn("RowID", GetType(Long))
        Dim lColStart As New DataColumn("Start", GetType(DateTime))
        Dim lColFinish As New DataColumn("Finish", GetType(DateTime))
        Dim lColDuration As New DataColumn("Duration", GetType(Single))
        Dim lColDurationType As New DataColumn("DurationType", GetType(String))
        Dim lColDurationComplete As New DataColumn("DurationComplete", GetType(Double))
        Dim lColDurationRemaining As New DataColumn("DurationRemaining", GetType(Double))
        Dim lColUpdatedStart As New DataColumn("UpdatedStart", GetType(DateTime))
        Dim lColUpdatedFinish As New DataColumn("UpdatedFinish", GetType(DateTime))
        Dim lColEarlyStart As New DataColumn("EarlyStart", GetType(DateTime))
        Dim lColEarlyFinish As New DataColumn("EarlyFinish", GetType(DateTime))
        Dim lColLateStart As New DataColumn("LateStart", GetType(DateTime))
        Dim lColLateFinish As New DataColumn("LateFinish", GetType(DateTime))
        Dim lColActualStart As New DataColumn("ActualStart", GetType(DateTime))
        Dim lColActualFinish As New DataColumn("ActualFinish", GetType(DateTime))
        Dim lColCritical As New DataColumn("Critical", GetType(Boolean))
        ' TotalSlack gets no settings below, so it keeps the DataColumn defaults: editable,
        ' nullable and not unique.
        Dim lColTotalSlack As New DataColumn("TotalSlack", GetType(Double))
        Dim lColImpacted As New DataColumn("Impacted", GetType(Boolean))
        Dim lColRestricted As New DataColumn("Restricted", GetType(Boolean))
        Dim lColFrozen As New DataColumn("Frozen", GetType(Boolean))
        Dim lColPredTasks As New DataColumn("PredTasks", GetType(Integer))
        Dim lColSuccTasks As New DataColumn("SuccTasks", GetType(Integer))
        Dim lColMilestone As New DataColumn("Milestone", GetType(Boolean))
        Dim lColSummary As New DataColumn("Summary", GetType(Boolean))
        Dim lColPlannedValue As New DataColumn("PlannedValue", GetType(Single))
        Dim lColEarnedValue As New DataColumn("EarnedValue", GetType(Single))
        Dim lColActualCost As New DataColumn("ActualCost", GetType(Single))
        Dim lColAccrualMethod As New DataColumn("AccrualMethod", GetType(String))
        Dim lColAccrualDate As New DataColumn("AccrualDate", GetType(DateTime))
        Dim lColConstrained As New DataColumn("Constrained", GetType(Boolean))
        Dim lColConstrainDate As New DataColumn("ConstrainDate", GetType(DateTime))
        Dim lColConstrainType As New DataColumn("ConstrainType", GetType(String))
        Dim lColPropertyClass As New DataColumn("PropertyClass", GetType(String))
        Dim lColCode1Name As New DataColumn("Code1Name", GetType(String))
        Dim lColCode1Value As New DataColumn("Code1Value", GetType(String))
        Dim lColCode2Name As New DataColumn("Code2Name", GetType(String))
        Dim lColCode2Value As New DataColumn("Code2Value", GetType(String))
        Dim lColCode3Name As New DataColumn("Code3Name", GetType(String))
        Dim lColCode3Value As New DataColumn("Code3Value", GetType(String))
        Dim lColCode4Name As New DataColumn("Code4Name", GetType(String))
        Dim lColCode4Value As New DataColumn("Code4Value", GetType(String))
        Dim lColCode5Name As New DataColumn("Code5Name", GetType(String))
        Dim lColCode5Value As New DataColumn("Code5Value", GetType(String))
        Dim lColCode6Name As New DataColumn("Code6Name", GetType(String))
        Dim lColCode6Value As New DataColumn("Code6Value", GetType(String))
        Dim lColResources As New DataColumn("Resources", GetType(String))
        Dim lColCalendar As New DataColumn("Calendar", GetType(String))
        Dim lColOutline As New DataColumn("Outline", GetType(String))
        Dim lColNotes As New DataColumn("Notes", GetType(Integer))

        ' TaskID must be non-null and unique, and the primary key set at the end enforces the same
        ' rule. ReadOnly does not stop AddTasks from filling it, because each value is set while
        ' the new row is still detached from the table.
        lColTaskID.ReadOnly = True
        lColTaskID.Caption = "Task ID"
        lColTaskID.AllowDBNull = False
        lColTaskID.Unique = True
        lColTaskID.AutoIncrement = False

        lColTaskName.Caption = "Name"
        lColTaskName.ReadOnly = False
        lColTaskName.AllowDBNull = False
        lColTaskName.Unique = False

        lColActivityID.Caption = "ActivityID"
        lColActivityID.ReadOnly = False
        lColActivityID.AllowDBNull = True
        lColActivityID.Unique = False

        ' BandID and RowID allow DBNull because summary tasks leave them unset in AddTasks and
        ' AddTasksImpacted.
        lColBandID.ReadOnly = True
        lColBandID.Caption = "Band ID"
        lColBandID.AllowDBNull = True
        lColBandID.Unique = False
        lColBandID.AutoIncrement = False

        lColRowID.ReadOnly = True
        lColRowID.Caption = "RowID"
        lColRowID.AllowDBNull = True
        lColRowID.Unique = False
        lColRowID.AutoIncrement = False

        ' Start and Finish must be non-null; both row builders always write them from the task's
        ' dates.
        lColStart.ReadOnly = True
        lColStart.Caption = "Start"
        lColStart.AllowDBNull = False
        lColStart.Unique = False
        lColStart.AutoIncrement = False
        ' Only Start and AccrualDate get Local DateTimeMode; every other date column keeps the
        ' DataColumn default, UnspecifiedLocal, which can matter when the DataSet is serialized
        ' across time zones.
        lColStart.DateTimeMode = DataSetDateTime.Local

        lColFinish.ReadOnly = True
        lColFinish.Caption = "Finish"
        lColFinish.AllowDBNull = False
        lColFinish.Unique = False
        lColFinish.AutoIncrement = False

        lColDuration.ReadOnly = True
        lColDuration.Caption = "Duration"
        lColDuration.AllowDBNull = True
        lColDuration.Unique = False
        lColDuration.AutoIncrement = False

        lColDurationType.ReadOnly = True
        lColDurationType.Caption = "Dur Type"
        lColDurationType.AllowDBNull = True
        lColDurationType.Unique = False
        lColDurationType.AutoIncrement = False

        lColDurationComplete.ReadOnly = True
        lColDurationComplete.Caption = "Duration Complete"
        lColDurationComplete.AllowDBNull = True
        lColDurationComplete.Unique = False
        lColDurationComplete.AutoIncrement = False

        lColDurationRemaining.ReadOnly = True
        lColDurationRemaining.Caption = "Duration Remaining"
        lColDurationRemaining.AllowDBNull = True
        lColDurationRemaining.Unique = False
        lColDurationRemaining.AutoIncrement = False

        lColUpdatedStart.ReadOnly = True
        lColUpdatedStart.Caption = "Updated Start"
        lColUpdatedStart.AllowDBNull = True
        lColUpdatedStart.Unique = False
        lColUpdatedStart.AutoIncrement = False

        lColUpdatedFinish.ReadOnly = True
        lColUpdatedFinish.Caption = "Updated Finish"
        lColUpdatedFinish.AllowDBNull = True
        lColUpdatedFinish.Unique = False
        lColUpdatedFinish.AutoIncrement = False

        lColEarlyStart.ReadOnly = True
        lColEarlyStart.Caption = "Early Start"
        lColEarlyStart.AllowDBNull = True
        lColEarlyStart.Unique = False
        lColEarlyStart.AutoIncrement = False

        lColEarlyFinish.ReadOnly = True
        lColEarlyFinish.Caption = "Early Finish"
        lColEarlyFinish.AllowDBNull = True
        lColEarlyFinish.Unique = False
        lColEarlyFinish.AutoIncrement = False

        lColLateStart.ReadOnly = True
        lColLateStart.Caption = "Late Start"
        lColLateStart.AllowDBNull = True
        lColLateStart.Unique = False
        lColLateStart.AutoIncrement = False

        lColLateFinish.ReadOnly = True
        lColLateFinish.Caption = "Late Finish"
        lColLateFinish.AllowDBNull = True
        lColLateFinish.Unique = False
        lColLateFinish.AutoIncrement = False

        lColActualStart.ReadOnly = True
        lColActualStart.Caption = "Actual Start"
        lColActualStart.AllowDBNull = True
        lColActualStart.Unique = False
        lColActualStart.AutoIncrement = False

        lColActualFinish.ReadOnly = True
        lColActualFinish.Caption = "Actual Finish"
        lColActualFinish.AllowDBNull = True
        lColActualFinish.Unique = False
        lColActualFinish.AutoIncrement = False

        ' These Boolean flag columns set only ReadOnly and Caption, so AllowDBNull and Unique keep
        ' their defaults, which allow DBNull and duplicate values.
        lColImpacted.ReadOnly = False
        lColImpacted.Caption = "Impacted"

        lColRestricted.ReadOnly = True
        lColRestricted.Caption = "Restricted"

        ' Impacted, Frozen and the value, cost, accrual and search-code columns stay editable
        ' after rows are added, while the columns marked ReadOnly reject edits once a row is in
        ' the table.
        lColFrozen.ReadOnly = False
        lColFrozen.Caption = "Frozen"

        lColPredTasks.ReadOnly = True
        lColPredTasks.Caption = "Pred Tasks"
        lColPredTasks.AllowDBNull = True
        lColPredTasks.Unique = False
        lColPredTasks.AutoIncrement = False

        lColSuccTasks.ReadOnly = True
        lColSuccTasks.Caption = "Succ Tasks"
        lColSuccTasks.AllowDBNull = True
        lColSuccTasks.Unique = False
        lColSuccTasks.AutoIncrement = False

        lColMilestone.ReadOnly = True
        lColMilestone.Caption = "Milestone"

        lColSummary.ReadOnly = True
        lColSummary.Caption = "Summary"

        lColPlannedValue.ReadOnly = False
        lColPlannedValue.Caption = "PlannedValue"
        lColPlannedValue.AllowDBNull = True
        lColPlannedValue.Unique = False
        lColPlannedValue.AutoIncrement = False

        lColEarnedValue.ReadOnly = False
        lColEarnedValue.Caption = "EarnedValue"
        lColEarnedValue.AllowDBNull = True
        lColEarnedValue.Unique = False
        lColEarnedValue.AutoIncrement = False

        lColActualCost.ReadOnly = False
        lColActualCost.Caption = "ActualCost"
        lColActualCost.AllowDBNull = True
        lColActualCost.Unique = False
        lColActualCost.AutoIncrement = False

        lColAccrualMethod.ReadOnly = False
        lColAccrualMethod.Caption = "AccrualMethod"
        lColAccrualMethod.AllowDBNull = True
        lColAccrualMethod.Unique = False
        lColAccrualMethod.AutoIncrement = False

        ' AccrualDate sets no ReadOnly, so it keeps the default and stays editable; it is nullable
        ' because AddTasksImpacted never writes it.
        lColAccrualDate.Caption = "AccrualDate"
        lColAccrualDate.AllowDBNull = True
        lColAccrualDate.Unique = False
        lColAccrualDate.AutoIncrement = False
        lColAccrualDate.DateTimeMode = DataSetDateTime.Local

        lColCritical.ReadOnly = True
        lColCritical.Caption = "Critical"

        lColConstrained.ReadOnly = True
        lColConstrained.Caption = "Constrained"

        lColConstrainDate.ReadOnly = True
        lColConstrainDate.Caption = "Constraint Date"
        lColConstrainDate.AllowDBNull = True
        lColConstrainDate.Unique = False
        lColConstrainDate.AutoIncrement = False

        lColConstrainType.ReadOnly = True
        lColConstrainType.Caption = "Constraint Type"
        lColConstrainType.AllowDBNull = True
        lColConstrainType.Unique = False
        lColConstrainType.AutoIncrement = False

        lColPropertyClass.ReadOnly = True
        lColPropertyClass.Caption = "Property Class"
        lColPropertyClass.AllowDBNull = True
        lColPropertyClass.Unique = False
        lColPropertyClass.AutoIncrement = False

        lColCode1Name.ReadOnly = False
        lColCode1Name.Caption = "Code1 Name"
        lColCode1Name.AllowDBNull = True
        lColCode1Name.Unique = False
        lColCode1Name.AutoIncrement = False

        lColCode1Value.ReadOnly = False
        lColCode1Value.Caption = "Code1 Value"
        lColCode1Value.AllowDBNull = True
        lColCode1Value.Unique = False
        lColCode1Value.AutoIncrement = False

        lColCode2Name.ReadOnly = False
        lColCode2Name.Caption = "Code2 Name"
        lColCode2Name.AllowDBNull = True
        lColCode2Name.Unique = False
        lColCode2Name.AutoIncrement = False

        lColCode2Value.ReadOnly = False
        lColCode2Value.Caption = "Code2 Value"
        lColCode2Value.AllowDBNull = True
        lColCode2Value.Unique = False
        lColCode2Value.AutoIncrement = False

        lColCode3Name.ReadOnly = False
        lColCode3Name.Caption = "Code3 Name"
        lColCode3Name.AllowDBNull = True
        lColCode3Name.Unique = False
        lColCode3Name.AutoIncrement = False

        lColCode3Value.ReadOnly = False
        lColCode3Value.Caption = "Code3 Value"
        lColCode3Value.AllowDBNull = True
        lColCode3Value.Unique = False
        lColCode3Value.AutoIncrement = False

        lColCode4Name.ReadOnly = False
        lColCode4Name.Caption = "Code4 Name"
        lColCode4Name.AllowDBNull = True
        lColCode4Name.Unique = False
        lColCode4Name.AutoIncrement = False

        lColCode4Value.ReadOnly = False
        lColCode4Value.Caption = "Code4 Value"
        lColCode4Value.AllowDBNull = True
        lColCode4Value.Unique = False
        lColCode4Value.AutoIncrement = False

        lColCode5Name.ReadOnly = False
        lColCode5Name.Caption = "Code5 Name"
        lColCode5Name.AllowDBNull = True
        lColCode5Name.Unique = False
        lColCode5Name.AutoIncrement = False

        lColCode5Value.ReadOnly = False
        lColCode5Value.Caption = "Code5 Value"
        lColCode5Value.AllowDBNull = True
        lColCode5Value.Unique = False
        lColCode5Value.AutoIncrement = False

        lColCode6Name.ReadOnly = False
        lColCode6Name.Caption = "Code6 Name"
        lColCode6Name.AllowDBNull = True
        lColCode6Name.Unique = False
        lColCode6Name.AutoIncrement = False

        lColCode6Value.ReadOnly = False
        lColCode6Value.Caption = "Code6 Value"
        lColCode6Value.AllowDBNull = True
        lColCode6Value.Unique = False
        lColCode6Value.AutoIncrement = False

        ' Resources, Calendar and Outline are read-only text columns holding the values the row
        ' builders write, with Resources and Calendar coming from ToString.
        lColResources.ReadOnly = True
        lColResources.Caption = "Resources"
        lColResources.AllowDBNull = True
        lColResources.Unique = False
        lColResources.AutoIncrement = False

        lColCalendar.ReadOnly = True
        lColCalendar.Caption = "Calendar"
        lColCalendar.AllowDBNull = True
        lColCalendar.Unique = False
        lColCalendar.AutoIncrement = False

        lColOutline.ReadOnly = True
        lColOutline.Caption = "Outline"
        lColOutline.AllowDBNull = True
        lColOutline.Unique = False
        lColOutline.AutoIncrement = False

        lColNotes.ReadOnly = True
        lColNotes.Caption = "Notes"
        lColNotes.AllowDBNull = True
        lColNotes.Unique = False
        lColNotes.AutoIncrement = False

        'add columns to table
        pTable.Columns.AddRange(New DataColumn() {lColTaskID, lColTaskName, lColActivityID, lColBandID, lColRowID, _
                                                    lColStart, lColFinish, lColDuration, lColDurationType, lColDurationComplete, _
                                                    lColDurationRemaining, lColUpdatedStart, lColUpdatedFinish, _
                                                    lColEarlyStart, lColEarlyFinish, lColLateStart, lColLateFinish, _
                                                    lColActualStart, lColActualFinish, lColCritical, _
                                                    lColTotalSlack, lColImpacted, lColRestricted, lColFrozen, _
                                                    lColPredTasks, lColSuccTasks, lColMilestone, lColSummary, _
                                                    lColPlannedValue, lColEarnedValue, lColActualCost, _
                                                    lColAccrualMethod, lColAccrualDate, lColConstrained, _
                                                    lColConstrainDate, lColConstrainType, lColPropertyClass, _
                                                    lColCode1Name, lColCode1Value, lColCode2Name, lColCode2Value, _
                                                    lColCode3Name, lColCode3Value, lColCode4Name, lColCode4Value, _
                                                    lColCode5Name, lColCode5Value, lColCode6Name, lColCode6Value, _
                                                    lColResources, lColCalendar, lColOutline, lColNotes})

        'constraint
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}

    End Sub

End Class
