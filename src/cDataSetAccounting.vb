''' <summary>
''' Builds an in-memory ADO.NET DataSet that lays out one project's schedule and cost data as flat
''' tables for binding or reporting. The constructor keeps the project and its collections, then
''' InitializeData defines each table's columns, registers the tables and links them with
''' DataRelations. It then loads fixed lookup rows, one project row, one row per band and one row
''' per task. The relations enforce foreign keys, so parents must be loaded before children and
''' children must be cleared before parents; Fill, FillBands and FillTasks repeat that order for all
''' or part of the data. Properties hand out the DataSet, tables and relations directly, and their
''' setters only swap the backing fields.
''' </summary>
Public Class cDataSetAccounting
#Region " Class Members "
    ' 8/24/09 added following class members
    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Holds all eight tables and six relations once InitializeData has run. The AccountingDS
    ''' setter swaps this reference without touching the table and relation fields, and the fill
    ''' methods keep writing to those fields.
    ''' </summary>
    Private mAccountingDS As DataSet
    ''' <summary>
    ''' Band, task and relationship collections are read from the project once, in the constructor;
    ''' later fills walk these fields rather than asking the project again.
    ''' </summary>
    Private mBands As colBands
    Private mTasks As colTasks
    Private mLinks As colRelationships
    ''' <summary>
    ''' Each table field is the same object InitializeData adds to mAccountingDS, so rows added
    ''' through a field show up in the DataSet until a setter replaces the field.
    ''' </summary>
    Private mTableProjects As DataTable
    Private mTableBands As DataTable
    Private mTableTasks As DataTable
    ''' <summary>
    ''' These two get the full task column layout and hang off the task table by TaskID, which is
    ''' also their own primary key.
    ''' </summary>
    Private mTablePredecessors As DataTable
    Private mTableSuccessors As DataTable
    ''' <summary>
    ''' Lookup tables that are parents of the band and task method columns through the relations
    ''' below, so they must hold their rows before any band or task row is added.
    ''' </summary>
    Private mTableAccountingMethod As DataTable
    Private mTableAccrualMethodBands As DataTable
    Private mTableAccrualMethodTasks As DataTable


    ''' <summary>
    ''' Each relation is registered with the DataSet's default constraints. A child value must match
    ''' a parent key or be null, and a parent table can't be cleared while child rows still refer to
    ''' it.
    ''' </summary>
    Private mRelationBandsTasks As DataRelation
    Private mRelationAccountingMethodBands As DataRelation
    Private mRelationAccrualMethodBands As DataRelation
    Private mRelationAccrualMethodTasks As DataRelation
    Private mRelationTasksPredecessors As DataRelation
    Private mRelationTasksSuccessors As DataRelation
#End Region
    ''' <summary>
    ''' Keeps the project and its collections, then builds and loads the whole DataSet at once, so a
    ''' new instance already holds rows for the project, its bands and its tasks.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)

        ' pProject must not be Nothing, because its Bands, Tasks and Relationships are read
        ' straight away.
        mProject = pProject
        mBands = mProject.Bands
        mTasks = mProject.Tasks
        mLinks = mProject.Relationships

        InitializeData() 'sets the standard datasets for populating data

    End Sub

    Private Sub InitializeData() 'may need to add relationships if for example you want to reference a table from two other tables
        'In fact this should be done to set up the connection for when a lookup table
        'such as tasktype is created and foreign id#(task type) is used in relationship to pkey of lookup table

        ' In our case wou might have table of Accrual methods and band has column for foreign acc#

        mAccountingDS = New DataSet("dsAccounting")
        ' The names given here are what callers pass to AccountingDS.Tables to reach a table.
        mTableProjects = New DataTable("Projects") 'lets add a table to dataset
        mTableBands = New DataTable("Bands")
        mTableTasks = New DataTable("Tasks")
        mTablePredecessors = New DataTable("Predecessors")
        mTableSuccessors = New DataTable("Successors")
        mTableAccountingMethod = New DataTable("AccountingMethod")
        mTableAccrualMethodBands = New DataTable("AccrualMethodBands")
        mTableAccrualMethodTasks = New DataTable("AccrualMethodTasks")

        ' Create the tables.

        CreateTableProjects(mAccountingDS, mTableProjects)
        ' Each Create method also makes its first column the primary key, and the relations below
        ' use those keys as their parent columns.
        CreateTableBands(mAccountingDS, mTableBands)        'creates the definition of the columns
        CreateTableTasks(mAccountingDS, mTableTasks)
        ' CreateTableTasks builds new DataColumn objects on each call, which lets the same method
        ' shape Predecessors and Successors too, since one column object can belong to only one
        ' table.
        CreateTableTasks(mAccountingDS, mTablePredecessors)
        CreateTableTasks(mAccountingDS, mTableSuccessors)
        CreateTableAccountingMethods(mAccountingDS, mTableAccountingMethod)
        CreateTableAccrualMethodBands(mAccountingDS, mTableAccrualMethodBands)
        CreateTableAccrualMethodTasks(mAccountingDS, mTableAccrualMethodTasks)

        ' The tables have to be in the DataSet before the relations are added, because
        ' DataSet.Relations only accepts relations whose tables belong to that set.
        mAccountingDS.Tables.Add(mTableProjects)
        mAccountingDS.Tables.Add(mTableBands)  'adds the structure to dataset
        mAccountingDS.Tables.Add(mTableTasks)
        mAccountingDS.Tables.Add(mTablePredecessors)
        mAccountingDS.Tables.Add(mTableSuccessors)
        mAccountingDS.Tables.Add(mTableAccountingMethod)
        mAccountingDS.Tables.Add(mTableAccrualMethodBands)
        mAccountingDS.Tables.Add(mTableAccrualMethodTasks)

        ' Parent and child columns must share a type, here Long on both sides. Changing BandID's
        ' type in only one of the Create methods makes this constructor throw.
        mRelationBandsTasks = New DataRelation("Bands_Tasks", mTableBands.Columns("BandID"), mTableTasks.Columns("BandID"))
        mAccountingDS.Relations.Add(mRelationBandsTasks)

        ' Integer on both sides. Band method values must be 0 or 1, the only AccountingMethodID
        ' rows AddAccountingMethods writes, so a band with method 2 fails when its row is added.
        mRelationAccountingMethodBands = New DataRelation("AccountingMethod_Bands", mTableAccountingMethod.Columns("AccountingMethodID"), mTableBands.Columns("BandAccountingMethod"))
        mAccountingDS.Relations.Add(mRelationAccountingMethodBands)

        ' Ties a band's accrual method to the band lookup table, so BandAccrualMethod must be null
        ' or one of the five eAccrualMethod values written by AddAccrualMethodBands.
        mRelationAccrualMethodBands = New DataRelation("AccrualMethod_Bands", mTableAccrualMethodBands.Columns("AccrualMethodID"), mTableBands.Columns("BandAccrualMethod"))
        mAccountingDS.Relations.Add(mRelationAccrualMethodBands)

        ' The task's own AccrualMethod column, not its BandAccrualMethod copy, is the one checked
        ' against the task lookup table.
        mRelationAccrualMethodTasks = New DataRelation("AccrualMethod_Tasks", mTableAccrualMethodTasks.Columns("AccrualMethodID"), mTableTasks.Columns("AccrualMethod"))
        mAccountingDS.Relations.Add(mRelationAccrualMethodTasks)

        ' Predecessor and successor rows must point at a task row that is already present. Because
        ' TaskID is also their primary key, each task can appear at most once in each of these
        ' tables.
        mRelationTasksPredecessors = New DataRelation("Tasks_Predecessors", mTableTasks.Columns("TaskID"), mTablePredecessors.Columns("TaskID"))
        mAccountingDS.Relations.Add(mRelationTasksPredecessors)

        mRelationTasksSuccessors = New DataRelation("Tasks_Successors", mTableTasks.Columns("TaskID"), mTableSuccessors.Columns("TaskID"))
        mAccountingDS.Relations.Add(mRelationTasksSuccessors)

        'data to populate the corresponding tables
        AddAccountingMethods(mTableAccountingMethod)
        AddAccrualMethodBands(mTableAccrualMethodBands)
        AddAccrualMethodTasks(mTableAccrualMethodTasks)
        AddProjects(mProject, mTableProjects)
        AddBands(mBands, mTableBands)
        AddTasks(mTasks, mTableTasks)

    End Sub

    ''' <summary>
    ''' Setting any relation property only replaces the field. The relation registered in
    ''' AccountingDS, and the constraints it enforces, stay in place.
    ''' </summary>
    Public Property RelationBandsTasks() As DataRelation
        Get
            Return mRelationBandsTasks
        End Get
        Set(ByVal value As DataRelation)
            mRelationBandsTasks = value
        End Set
    End Property

    Public Property RelationAccountingMethodBands() As DataRelation
        Get
            Return mRelationAccountingMethodBands
        End Get
        Set(ByVal value As DataRelation)
            mRelationAccountingMethodBands = value
        End Set
    End Property

    Public Property RelationAccrualMethodBands() As DataRelation
        Get
            Return mRelationAccrualMethodBands
        End Get
        Set(ByVal value As DataRelation)
            mRelationAccrualMethodBands = value
        End Set
    End Property

    Public Property RelationAccrualMethodTasks() As DataRelation
        Get
            Return mRelationAccrualMethodTasks
        End Get
        Set(ByVal value As DataRelation)
            mRelationAccrualMethodTasks = value
        End Set
    End Property

    Public Property RelationTasksPredecessors() As DataRelation
        Get
            Return mRelationTasksPredecessors
        End Get
        Set(ByVal value As DataRelation)
            mRelationTasksPredecessors = value
        End Set
    End Property

    Public Property RelationTasksSuccessors() As DataRelation
        Get
            Return mRelationTasksSuccessors
        End Get
        Set(ByVal value As DataRelation)
            mRelationTasksSuccessors = value
        End Set
    End Property


    ''' <summary>
    ''' Rebuilds every filled table from the current project state. Clearing runs from child tables
    ''' up to their parents, because the DataSet refuses to clear a parent table while enforced
    ''' foreign keys still have child rows pointing at it.
    ''' </summary>
    Public Sub Fill()

        mTableTasks.Clear()
        mTableBands.Clear()
        mTableProjects.Clear()
        mTableAccrualMethodTasks.Clear()
        mTableAccrualMethodBands.Clear()
        mTableAccountingMethod.Clear()
        ' Refilling then runs parent-first, the reverse of the clearing, so each child row finds
        ' its parent key already present.
        AddAccountingMethods(mTableAccountingMethod)
        AddAccrualMethodBands(mTableAccrualMethodBands)
        AddAccrualMethodTasks(mTableAccrualMethodTasks)
        AddProjects(mProject, mTableProjects)
        AddBands(mBands, mTableBands)
        AddTasks(mTasks, mTableTasks)

    End Sub

    ''' <summary>
    ''' Rebuilds only the task rows. The band and lookup rows already in place must still cover
    ''' every task's BandID and AccrualMethod, so after band changes FillBands is the call to make.
    ''' </summary>
    Public Sub FillTasks()
        mTableTasks.Clear()
        AddTasks(mTasks, mTableTasks)
    End Sub

    ''' <summary>
    ''' Rebuilds bands, and tasks with them because task rows refer to band rows. Each band's
    ''' accounting and accrual method IDs must already exist in the lookup tables.
    ''' </summary>
    Public Sub FillBands()
        ' Tasks are cleared first because clearing bands while task rows still reference them is
        ' rejected by the Bands_Tasks constraint.
        mTableTasks.Clear()
        mTableBands.Clear()
        AddBands(mBands, mTableBands)
        AddTasks(mTasks, mTableTasks)
    End Sub

    Public Sub UpdateBandRow()

    End Sub

    ''' <summary>
    ''' Swapping the DataSet here does not redirect the table fields, so Fill still writes to the
    ''' tables of the original set.
    ''' </summary>
    Public Property AccountingDS() As DataSet
        Get
            Return mAccountingDS
        End Get
        Set(ByVal value As DataSet)
            mAccountingDS = value
        End Set
    End Property

    ''' <summary>
    ''' As with the relation properties, the table setters only change the field. The DataSet keeps
    ''' its original table, and the fill methods write to whatever table the field now holds.
    ''' </summary>
    Public Property TableBands() As DataTable
        Get
            Return mTableBands
        End Get
        Set(ByVal value As DataTable)
            mTableBands = value
        End Set
    End Property

    Public Property TableTasks() As DataTable
        Get
            Return mTableTasks
        End Get
        Set(ByVal value As DataTable)
            mTableTasks = value
        End Set
    End Property

    Public Property TableProjects() As DataTable
        Get
            Return mTableProjects
        End Get
        Set(ByVal value As DataTable)
            mTableProjects = value
        End Set
    End Property
    Public Property TablePredecessors() As DataTable
        Get
            Return mTablePredecessors
        End Get
        Set(ByVal value As DataTable)
            mTablePredecessors = value
        End Set
    End Property
    Public Property TableSuccessors() As DataTable
        Get
            Return mTableSuccessors
        End Get
        Set(ByVal value As DataTable)
            mTableSuccessors = value
        End Set
    End Property
    ''' <summary>
    ''' Writes one summary row for the whole project, and returns without adding anything if either
    ''' argument is Nothing.
    ''' </summary>
    Public Sub AddProjects(ByRef pMasterProject As cDalreliaProject, ByRef pTable As DataTable) 'this will be better understood after getting to separate DS file
        Dim Row As DataRow

        If pMasterProject Is Nothing Then
            Return
        End If

        If pTable Is Nothing Then Return
        With pMasterProject
            ' NewRow gives a detached row, so values can still be set on columns marked ReadOnly;
            ' that flag only blocks changes once the row sits in the table.
            Row = pTable.NewRow

            ' The project key is always 1, so the table holds at most one row. A second call on an
            ' uncleared table breaks the unique key and Rows.Add throws.
            Row("ProjectID") = 1
            Row("ProjectName") = .Name
            Row("ProjectGUID") = .globalID
            ' ProjectStart and ProjectFinish refuse nulls, so a project without a band collection
            ' leaves them empty and its row is rejected when it is added.
            If Not .Bands Is Nothing Then
                Row("ProjectStart") = .Bands.SpanStart
                Row("ProjectFinish") = .Bands.SpanEnd
                ' The span counts both end days. Start on 1 March and end on 10 March subtract to
                ' 9 days, and adding 1 gives 10. TimeSpan.Days keeps whole days only, so partial
                ' days are dropped.
                Row("ProjectSpanDays") = (.Bands.SpanEnd.Subtract(.Bands.SpanStart)).Days + 1
            End If
            Row("ProjectPlannedValue") = .PlannedTotalValue
            Row("ProjectEarnedValue") = .EarnedTotalValue
            Row("ProjectActualCost") = .ActualTotalCost
            ' The update date is written only when ProjectUpdateDay is set; otherwise the column
            ' stays null, which it allows.
            If Not .ProjectUpdateDay Is Nothing Then
                Row("ProjectUpdate") = .ProjectModifiedDate
            End If
            Row("ProjectPercentComplete") = .PercentComplete(True)
            ' Null and key rules are checked here by Rows.Add, so a missing required value
            ' surfaces at this call rather than at the assignments above.
            pTable.Rows.Add(Row)
        End With
    End Sub

    ''' <summary>
    ''' Writes the two fixed accounting method rows. IDs 0 and 1 are the only values the
    ''' AccountingMethod_Bands relation accepts in a band's BandAccountingMethod, and running this
    ''' twice on an uncleared table breaks the primary key.
    ''' </summary>
    Public Sub AddAccountingMethods(ByRef pTable As DataTable)
        Dim nItem As DataRow

        If pTable Is Nothing Then
            Return
        End If

        nItem = pTable.NewRow
        nItem("AccountingMethodID") = 0  'auto increment or intentional
        nItem("AccountingMethodName") = "By Activity"
        pTable.Rows.Add(nItem)

        nItem = pTable.NewRow
        nItem("AccountingMethodID") = 1  'auto increment or intentional
        nItem("AccountingMethodName") = "By Band"
        pTable.Rows.Add(nItem)
    End Sub

    ''' <summary>
    ''' Loads the five accrual methods bands may use, one row for each eAccrualMethod member listed
    ''' here. The names are display text only, and the IDs are what the relation checks. The enum
    ''' values must be distinct, since AccrualMethodID is the primary key.
    ''' </summary>
    Public Sub AddAccrualMethodBands(ByRef pTable As DataTable)
        Dim nItem As DataRow

        If pTable Is Nothing Then
            Return
        End If

        nItem = pTable.NewRow
        nItem("AccrualMethodID") = eAccrualMethod.OnComplete  'auto increment or intentional
        nItem("AccrualMethodName") = "On Complete"
        pTable.Rows.Add(nItem)

        nItem = pTable.NewRow
        nItem("AccrualMethodID") = eAccrualMethod.OnStart  'auto increment or intentional
        nItem("AccrualMethodName") = "On Start"
        pTable.Rows.Add(nItem)

        nItem = pTable.NewRow
        nItem("AccrualMethodID") = eAccrualMethod.OnHalfComplete  'auto increment or intentional
        nItem("AccrualMethodName") = "On 1/2 Complete"
        pTable.Rows.Add(nItem)

        nItem = pTable.NewRow
        nItem("AccrualMethodID") = eAccrualMethod.OnPercentWorkComplete  'auto increment or intentional
        nItem("AccrualMethodName") = "On % Complete"
        pTable.Rows.Add(nItem)

        nItem = pTable.NewRow
        nItem("AccrualMethodID") = eAccrualMethod.OnSpecifiedDate  'auto increment or intentional
        nItem("AccrualMethodName") = "On Date"
        pTable.Rows.Add(nItem)
    End Sub

    ''' <summary>
    ''' Holds the same five rows as the band lookup, in a separate table so tasks have their own
    ''' parent for the AccrualMethod_Tasks relation. A new method needs a row here and in the band
    ''' list before both relations will accept it.
    ''' </summary>
    Public Sub AddAccrualMethodTasks(ByRef pTable As DataTable)
        Dim nItem As DataRow

        If pTable Is Nothing Then
            Return
        End If

        nItem = pTable.NewRow
        nItem("AccrualMethodID") = eAccrualMethod.OnComplete  'auto increment or intentional
        nItem("AccrualMethodName") = "On Complete"
        pTable.Rows.Add(nItem)

        nItem = pTable.NewRow
        nItem("AccrualMethodID") = eAccrualMethod.OnStart  'auto increment or intentional
        nItem("AccrualMethodName") = "On Start"
        pTable.Rows.Add(nItem)

        nItem = pTable.NewRow
        nItem("AccrualMethodID") = eAccrualMethod.OnHalfComplete  'auto increment or intentional
        nItem("AccrualMethodName") = "On 1/2 Complete"
        pTable.Rows.Add(nItem)

        nItem = pTable.NewRow
        nItem("AccrualMethodID") = eAccrualMethod.OnPercentWorkComplete  'auto increment or intentional
        nItem("AccrualMethodName") = "On % Complete"
        pTable.Rows.Add(nItem)

        nItem = pTable.NewRow
        nItem("AccrualMethodID") = eAccrualMethod.OnSpecifiedDate  'auto increment or intentional
        nItem("AccrualMethodName") = "On Date"
        pTable.Rows.Add(nItem)
    End Sub

    ''' <summary>
    ''' Adds one row per band in BandList. Each band's AccountingMethod and AccrualMethod must
    ''' already exist in the lookup tables, so this runs after the lookup loaders. Nothing for
    ''' either argument makes it return with no rows added.
    ''' </summary>
    Public Sub AddBands(ByRef pBands As colBands, ByRef pTable As DataTable) 'this will be better understood after getting to separate DS file
        Dim Row As DataRow


        If pBands Is Nothing Then
            Return
        End If

        If pTable Is Nothing Then Return

        ' Rows follow BandList order. Parent bands don't have to come before their children, since
        ' BandParentID is not tied to BandID by any relation.
        For Each nBand As cBand In pBands.BandList
            With nBand
                Row = pTable.NewRow

                Row("BandID") = .ID
                Row("BandName") = .Name
                Row("BandGUID") = .globalID
                Row("BandLevel") = .Level
                Row("BandStart") = .SpanStart
                Row("BandFinish") = .SpanEnd
                Row("BandSpanDays") = .SpanDays
                Row("BandWorkDays") = .DurationDays(True)
                ' Counts are written only when the collection exists. Otherwise the column stays
                ' null, which consumers see as different from zero.
                If Not .Tasks Is Nothing Then Row("BandTasks") = .Tasks.Count
                If Not .SubBands Is Nothing Then Row("BandSubBands") = .SubBands.Count
                If Not .BandNotes Is Nothing Then Row("BandNotes") = .BandNotes.Count
                ' Top-level bands have no parent, so their BandParentID stays null.
                If Not .ParentBand Is Nothing Then Row("BandParentID") = .ParentBand.ID
                Row("BandPlannedValue") = .PlannedBandValue
                Row("BandEarnedValue") = .EarnedBandValue
                Row("BandActualCost") = .ActualBandCost
                Row("BandPercentComplete") = .PercentComplete(False)

                ' Both method IDs are checked by the relations on Rows.Add; a band whose
                ' AccountingMethod is 2 is rejected because only 0 and 1 exist. The two name
                ' columns are stored as given and are not looked up.
                Row("BandAccountingMethod") = .AccountingMethod
                Row("BandAccrualMethod") = .AccrualMethod
                Row("BandAccountingMethodName") = .AccountingMethodName
                Row("BandAccrualMethodName") = .AccrualMethodName
                Row("BandAccrualDate") = .AccrualDate

                Row("BandWbsID") = .WbsId

                Row("BandWbsName") = .WbsName

                ' The band's Project is read without a check, so it must be set. This ProjectID is
                ' not linked to the Projects table by a relation, so it is never compared with the
                ' fixed key 1.
                Row("ProjectID") = .Project.ID
            End With


            ' A duplicate band ID, an unknown method ID or a missing name, start or finish throws
            ' here.
            pTable.Rows.Add(Row)
        Next
    End Sub


    ''' <summary>
    ''' Adds one row per task in TaskList. Bands must already be loaded, because each non-summary
    ''' task's BandID is checked against the band table and its AccrualMethod against the task
    ''' accrual lookup.
    ''' </summary>
    Public Sub AddTasks(ByRef pTasks As colTasks, ByRef pTable As DataTable) 'this will be better understood after getting to separate DS file
        Dim Row As DataRow

        If pTasks Is Nothing Then
            Return
        End If

        If pTable Is Nothing Then Return

        ' Rows follow TaskList order. Tasks don't need to match band order, only to come after all
        ' bands are present.
        For Each nTask As cTask In pTasks.TaskList
            With nTask
                Row = pTable.NewRow

                ' TaskID is the primary key, so two tasks with the same ID make the second
                ' Rows.Add throw.
                Row("TaskID") = .ID
                Row("Name") = .Name
                Row("GUID") = .globalID
                Row("ActivityID") = .ActivityID

                ' Summary tasks skip every band column and RowID, leaving them null. Null child
                ' keys pass the Bands_Tasks relation, so summary rows need no band row.
                ' Non-summary tasks must have a Band, which is read without a check.
                If Not .Summary Then
                    Row("BandID") = .Band.ID
                    Row("BandName") = .BandName
                    Row("BandSpanStart") = .BandSpanStart.Date
                    Row("BandSpanEnd") = .BandSpanEnd.Date
                    Row("BandSpanDays") = .BandSpanDays
                    Row("BandWorkDays") = .Band.DurationDays(True)
                    Row("BandPlannedValue") = .PlannedTaskValue
                    Row("BandEarnedValue") = .EarnedTaskValue
                    Row("BandActualCost") = .ActualTaskCost
                    Row("BandPercentComplete") = .Band.PercentComplete(False)

                    Row("BandAccountingMethod") = .Band.AccountingMethod
                    Row("BandAccountingMethodName") = .Band.AccountingMethodName

                    ' The band accrual columns are filled only when the band's accounting method
                    ' is Band; otherwise they stay null. BandAccrualMethod takes the task's
                    ' accrual method, not the band's.
                    If .Band.AccountingMethod = eAccountingMethod.Band Then
                        Row("BandAccrualDate") = .Band.AccrualDate
                        Row("BandAccrualMethod") = .AccrualMethod
                        Row("BandAccrualMethodName") = .AccrualMethodName
                    End If

                    ' ChartRow is read without a check, so every non-summary task needs one.
                    Row("RowID") = .ChartRow.ID
                End If

                ' .Date drops the time of day, so these columns hold whole dates. Start and Finish
                ' refuse nulls.
                Row("Start") = .Start.Date
                Row("Finish") = .Finish.Date
                Row("Duration") = .DurationDays

                ' Any duration type other than SpanTime is shown as work days.
                If nTask.DurationType = eDurationType.SpanTime Then
                    Row("DurationType") = "Cal Days"
                Else
                    Row("DurationType") = "Work Days"
                End If
                Row("DurationComplete") = .DurationCompleteDays
                Row("DurationRemaining") = .DurationRemainingDays

                Row("UpdatedStart") = .ActualStart.Date
                Row("UpdatedFinish") = .ActualFinish.Date
                Row("EarlyStart") = .EarlyStart.Date
                Row("EarlyFinish") = .EarlyFinish.Date
                Row("LateStart") = .LateStart.Date
                Row("LateFinish") = .LateFinish.Date
                Row("ActualStart") = .ReportedStart.Date
                Row("ActualFinish") = .ReportedFinish.Date

                Row("Critical") = .Critical
                ' A TotalFloat equal to Single.MaxValue is written as 0; any other value puts
                ' TotalSlack into this column.
                If .TotalFloat = Single.MaxValue Then
                    Row("TotalFloat") = 0
                Else
                    Row("TotalFloat") = .TotalSlack
                End If
                Row("Modified") = .Modified
                Row("ModifiedNote") = .ModifiedNote
                Row("Impacted") = .ImpactedTask
                Row("Restricted") = .UserRestricted
                Row("Frozen") = .Frozen
                ' Only counts of linked tasks are stored here; this method does not copy the links
                ' into the predecessor or successor tables.
                Row("PredTasks") = .Predecessors.Count
                Row("SuccTasks") = .Successors.Count
                Row("Milestone") = .Milestone
                Row("Summary") = .Summary
                Row("PlannedValue") = .PlannedTaskValue
                Row("EarnedValue") = .EarnedTaskValue
                Row("ActualCost") = .ActualTaskCost
                Row("AccrualMethod") = .AccrualMethod
                Row("AccrualMethodName") = .AccrualMethodName
                Row("AccrualDate") = .AccountingCostAccrualDate
                Row("Constrained") = .Constrained
                Row("ConstrainDate") = .ConstraintDate
                Row("ConstrainType") = .ConstraintType
                ' Properties, ResourceAssignments and TaskCalendar are stored as ToString text, so
                ' these columns hold display strings, and each object must be non-null to be read.
                Row("PropertyClass") = .Properties.ToString

                ' A missing search code writes a single space to both name and value rather than
                ' leaving them null, so filters on these six pairs never meet DBNull for rows
                ' added here.
                If Not .TaskSearchCode1 Is Nothing Then
                    Row("Code1Name") = .TaskSearchCode1.Name
                    Row("Code1Value") = .TaskSearchCode1.Value
                Else
                    Row("Code1Name") = " "
                    Row("Code1Value") = " "
                End If
                If Not .TaskSearchCode2 Is Nothing Then
                    Row("Code2Name") = .TaskSearchCode2.Name
                    Row("Code2Value") = .TaskSearchCode2.Value
                Else
                    Row("Code2Name") = " "
                    Row("Code2Value") = " "
                End If
                If Not .TaskSearchCode3 Is Nothing Then
                    Row("Code3Name") = .TaskSearchCode3.Name
                    Row("Code3Value") = .TaskSearchCode3.Value
                Else
                    Row("Code3Name") = " "
                    Row("Code3Value") = " "
                End If
                If Not .TaskSearchCode4 Is Nothing Then
                    Row("Code4Name") = .TaskSearchCode4.Name
                    Row("Code4Value") = .TaskSearchCode4.Value
                Else
                    Row("Code4Name") = " "
                    Row("Code4Value") = " "
                End If
                If Not .TaskSearchCode5 Is Nothing Then
                    Row("Code5Name") = .TaskSearchCode5.Name
                    Row("Code5Value") = .TaskSearchCode5.Value
                Else
                    Row("Code5Name") = " "
                    Row("Code5Value") = " "
                End If
                If Not .TaskSearchCode6 Is Nothing Then
                    Row("Code6Name") = .TaskSearchCode6.Name
                    Row("Code6Value") = .TaskSearchCode6.Value
                Else
                    Row("Code6Name") = " "
                    Row("Code6Value") = " "
                End If
                Row("Resources") = .ResourceAssignments.ToString
                Row("Calendar") = .TaskCalendar.ToString
                Row("Outline") = .MspOutlineNumber
                ' TaskNotes is read without a check, so it must not be Nothing.
                Row("Notes") = .TaskNotes.Count
            End With

            ' Constraint checks run at this call, so a duplicate TaskID, an unknown BandID or an
            ' unknown AccrualMethod throws here.
            pTable.Rows.Add(Row)
        Next
    End Sub

    ''' <summary>
    ''' Defines the two-column accrual lookup for bands. Both columns are read-only and non-null,
    ''' and the ID is unique and becomes the key, so values can only be set before a row joins the
    ''' table.
    ''' </summary>
    Private Sub CreateTableAccrualMethodBands(ByRef pDataSet As DataSet, ByRef pTable As DataTable)

        Dim AccrualMethodIDColumn As New DataColumn("AccrualMethodID", GetType(Integer))
        Dim AccrualMEthodNameColumn As New DataColumn("AccrualMethodName", GetType(String))

        AccrualMethodIDColumn.ReadOnly = True
        AccrualMethodIDColumn.Caption = "Accrual Method#"
        AccrualMethodIDColumn.AllowDBNull = False
        AccrualMethodIDColumn.Unique = True
        AccrualMethodIDColumn.AutoIncrement = False

        AccrualMEthodNameColumn.Caption = "Accrual Method Name"
        AccrualMEthodNameColumn.ReadOnly = True
        AccrualMEthodNameColumn.AllowDBNull = False
        AccrualMEthodNameColumn.Unique = False


        ' Create constraints.

        pTable.Columns.AddRange(New DataColumn() {AccrualMethodIDColumn, AccrualMEthodNameColumn})

        ' The key is whatever column sits first after AddRange; reordering the array would change
        ' the parent column the relations expect.
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}
    End Sub

    ''' <summary>
    ''' Same layout as the band accrual lookup, built from new column objects so each table owns its
    ''' own.
    ''' </summary>
    Private Sub CreateTableAccrualMethodTasks(ByRef pDataSet As DataSet, ByRef pTable As DataTable)

        Dim AccrualMethodIDColumn As New DataColumn("AccrualMethodID", GetType(Integer))
        Dim AccrualMEthodNameColumn As New DataColumn("AccrualMethodName", GetType(String))

        AccrualMethodIDColumn.ReadOnly = True
        AccrualMethodIDColumn.Caption = "Accrual Method#"
        AccrualMethodIDColumn.AllowDBNull = False
        AccrualMethodIDColumn.Unique = True
        AccrualMethodIDColumn.AutoIncrement = False

        AccrualMEthodNameColumn.Caption = "Accrual Method Name"
        AccrualMEthodNameColumn.ReadOnly = True
        AccrualMEthodNameColumn.AllowDBNull = False
        AccrualMEthodNameColumn.Unique = False


        ' Create constraints.

        pTable.Columns.AddRange(New DataColumn() {AccrualMethodIDColumn, AccrualMEthodNameColumn})

        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}
    End Sub


    ''' <summary>
    ''' Accounting method lookup with the same shape: a read-only unique Integer ID that becomes the
    ''' key, plus a read-only name.
    ''' </summary>
    Private Sub CreateTableAccountingMethods(ByRef pDataSet As DataSet, ByRef pTable As DataTable)

        Dim AccountingMethodIDColumn As New DataColumn("AccountingMethodID", GetType(Integer))
        Dim AccountingMEthodNameColumn As New DataColumn("AccountingMethodName", GetType(String))

        AccountingMethodIDColumn.ReadOnly = True
        AccountingMethodIDColumn.Caption = "Accounting Method#"
        AccountingMethodIDColumn.AllowDBNull = False
        AccountingMethodIDColumn.Unique = True
        AccountingMethodIDColumn.AutoIncrement = False

        AccountingMEthodNameColumn.Caption = "Accounting Method Name"
        AccountingMEthodNameColumn.ReadOnly = True
        AccountingMEthodNameColumn.AllowDBNull = False
        AccountingMEthodNameColumn.Unique = False


        ' Create constraints.

        pTable.Columns.AddRange(New DataColumn() {AccountingMethodIDColumn, AccountingMEthodNameColumn})

        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}
    End Sub

    ''' <summary>
    ''' Defines the single-row project summary table. Name, start and finish refuse nulls, and every
    ''' other column may stay empty, which AddProjects relies on when it skips the update date.
    ''' </summary>
    Private Sub CreateTableProjects(ByRef pDataSet As DataSet, ByRef pTable As DataTable)
        Dim ProjectIDColumn As New DataColumn("ProjectID", GetType(Long))
        Dim ProjectNameColumn As New DataColumn("ProjectName", GetType(String))
        Dim ProjectGuidColumn As New DataColumn("ProjectGUID", GetType(String))
        Dim ProjectStart As New DataColumn("ProjectStart", GetType(Date))
        Dim ProjectFinish As New DataColumn("ProjectFinish", GetType(Date))
        Dim ProjectSpan As New DataColumn("ProjectSpanDays", GetType(Integer))
        Dim ProjectUpdate As New DataColumn("ProjectUpdate", GetType(Date))
        Dim ProjectPlannedValue As New DataColumn("ProjectPlannedValue", GetType(Single))
        Dim ProjectEarnedValue As New DataColumn("ProjectEarnedValue", GetType(Single))
        Dim ProjectActualCost As New DataColumn("ProjectActualCost", GetType(Single))
        Dim ProjectPercentComplete As New DataColumn("ProjectPercentComplete", GetType(Single))


        ' ReadOnly only blocks edits once a row is in the table, which is why AddProjects sets
        ' every value on the detached row first.
        ProjectIDColumn.ReadOnly = True
        ProjectIDColumn.Caption = "Proj#"
        ProjectIDColumn.AllowDBNull = False
        ProjectIDColumn.Unique = True
        ProjectIDColumn.AutoIncrement = False

        ProjectNameColumn.Caption = "Project Name"
        ProjectNameColumn.ReadOnly = False
        ProjectNameColumn.AllowDBNull = False
        ProjectNameColumn.Unique = False

        ProjectGuidColumn.Caption = "Proj GUID"
        ProjectGuidColumn.ReadOnly = True
        ProjectGuidColumn.AllowDBNull = True
        ProjectGuidColumn.Unique = False

        ProjectStart.ReadOnly = True
        ProjectStart.Caption = "Start"
        ProjectStart.AllowDBNull = False
        ProjectStart.Unique = False
        ProjectStart.AutoIncrement = False
        ProjectFinish.ReadOnly = True
        ProjectFinish.Caption = "Finish"
        ProjectFinish.AllowDBNull = False
        ProjectFinish.Unique = False
        ProjectFinish.AutoIncrement = False

        ProjectSpan.ReadOnly = True
        ProjectSpan.Caption = "Span Days"
        ProjectSpan.AllowDBNull = True
        ProjectSpan.Unique = False
        ProjectSpan.AutoIncrement = False

        ProjectUpdate.ReadOnly = True
        ProjectUpdate.Caption = "Last Update"
        ProjectUpdate.AllowDBNull = True
        ProjectUpdate.Unique = False
        ProjectUpdate.AutoIncrement = False

        ProjectPlannedValue.ReadOnly = True
        ProjectPlannedValue.Caption = "Planned Value"
        ProjectPlannedValue.AllowDBNull = True
        ProjectPlannedValue.Unique = False
        ProjectPlannedValue.AutoIncrement = False

        ProjectEarnedValue.ReadOnly = True
        ProjectEarnedValue.Caption = "Earned Value"
        ProjectEarnedValue.AllowDBNull = True
        ProjectEarnedValue.Unique = False
        ProjectEarnedValue.AutoIncrement = False

        ProjectActualCost.ReadOnly = True
        ProjectActualCost.Caption = "Actual Cost"
        ProjectActualCost.AllowDBNull = True
        ProjectActualCost.Unique = False
        ProjectActualCost.AutoIncrement = False

        ProjectPercentComplete.ReadOnly = True
        ProjectPercentComplete.Caption = "%Complete"
        ProjectPercentComplete.AllowDBNull = True
        ProjectPercentComplete.Unique = False
        ProjectPercentComplete.AutoIncrement = False


        ' Create constraints.

        pTable.Columns.AddRange(New DataColumn() {ProjectIDColumn, ProjectNameColumn, ProjectStart, ProjectFinish, ProjectSpan, ProjectPlannedValue, ProjectEarnedValue, ProjectActualCost, ProjectUpdate, ProjectGuidColumn, ProjectPercentComplete})

        ' ProjectID is first in the AddRange array, so it becomes the key.
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}
    End Sub

    ''' <summary>
    ''' Defines the band table. ID, name, start and finish are required; the money, percent, method
    ''' and WBS columns stay editable, while identity, dates and counts are read-only once a row is
    ''' added.
    ''' </summary>
    Private Sub CreateTableBands(ByRef pDataSet As DataSet, ByRef pTable As DataTable)
        Dim BandIDColumn As New DataColumn("BandID", GetType(Long))
        Dim BandNameColumn As New DataColumn("BandName", GetType(String))
        Dim BandGuidColumn As New DataColumn("BandGUID", GetType(String))
        Dim BandLevelColumn As New DataColumn("BandLevel", GetType(Integer))
        Dim BandPropertyGuidColumn As New DataColumn("BandPropertyGUID", GetType(String))
        Dim BandRowIDColumn As New DataColumn("BandRowID", GetType(Long))

        Dim BandStart As New DataColumn("BandStart", GetType(Date))
        Dim BandFinish As New DataColumn("BandFinish", GetType(Date))
        Dim BandSpanDays As New DataColumn("BandSpanDays", GetType(Integer))
        Dim BandWorkDays As New DataColumn("BandWorkDays", GetType(Integer))
        Dim BandActivitiesCount As New DataColumn("BandTasks", GetType(Integer))
        Dim BandSubBandsCount As New DataColumn("BandSubBands", GetType(Integer))
        Dim BandNotesCount As New DataColumn("BandNotes", GetType(Integer))

        Dim BandParentIDColumn As New DataColumn("BandParentID", GetType(Long))
        Dim BandPlannedValue As New DataColumn("BandPlannedValue", GetType(Single))
        Dim BandEarnedValue As New DataColumn("BandEarnedValue", GetType(Single))
        Dim BandActualCost As New DataColumn("BandActualCost", GetType(Single))
        ' The method ID columns are Integer to match the lookup keys they relate to. A different
        ' type here makes InitializeData throw when it builds the relation.
        Dim BandAccrualMethodID As New DataColumn("BandAccrualMethod", GetType(Integer))
        Dim BandAccrualMethodName As New DataColumn("BandAccrualMethodName", GetType(String))
        Dim BandAccountingMethodID As New DataColumn("BandAccountingMethod", GetType(Integer))
        Dim BandAccountingMethodName As New DataColumn("BandAccountingMethodName", GetType(String))
        Dim BandAccrualDate As New DataColumn("BandAccrualDate", GetType(Date))
        Dim BandPercentComplete As New DataColumn("BandPercentComplete", GetType(Single))

        Dim BandWbsId As New DataColumn("BandWbsID", GetType(Long))
        Dim BandWbsNameColumn As New DataColumn("BandWbsName", GetType(String))
        Dim ProjectIDColumn As New DataColumn("ProjectID", GetType(Long))



        ' BandID is the parent key of Bands_Tasks, so its Long type must stay in step with
        ' Tasks.BandID.
        BandIDColumn.ReadOnly = True
        BandIDColumn.Caption = "Band#"
        BandIDColumn.AllowDBNull = False
        BandIDColumn.Unique = True
        BandIDColumn.AutoIncrement = False

        BandNameColumn.Caption = "Name"
        BandNameColumn.ReadOnly = False
        BandNameColumn.AllowDBNull = False
        BandNameColumn.Unique = False

        BandGuidColumn.Caption = "Band GUID"
        BandGuidColumn.ReadOnly = True
        BandGuidColumn.AllowDBNull = True
        BandGuidColumn.Unique = False

        BandLevelColumn.Caption = "Level"
        BandLevelColumn.ReadOnly = False
        BandLevelColumn.AllowDBNull = True
        BandLevelColumn.Unique = False

        BandPropertyGuidColumn.ReadOnly = True
        BandPropertyGuidColumn.Caption = "Property GUID"
        BandPropertyGuidColumn.AllowDBNull = True
        BandPropertyGuidColumn.Unique = False
        BandPropertyGuidColumn.AutoIncrement = False

        BandRowIDColumn.ReadOnly = True
        BandRowIDColumn.Caption = "RowID"
        BandRowIDColumn.AllowDBNull = True
        BandRowIDColumn.Unique = False
        BandRowIDColumn.AutoIncrement = False

        BandStart.ReadOnly = True
        BandStart.Caption = "Start"
        BandStart.AllowDBNull = False
        BandStart.Unique = False
        BandStart.AutoIncrement = False
        BandFinish.ReadOnly = True
        BandFinish.Caption = "Finish"
        BandFinish.AllowDBNull = False
        BandFinish.Unique = False
        BandFinish.AutoIncrement = False
        BandSpanDays.ReadOnly = True
        BandSpanDays.Caption = "Span Days"
        BandSpanDays.AllowDBNull = True
        BandSpanDays.Unique = False
        BandSpanDays.AutoIncrement = False
        BandWorkDays.ReadOnly = True
        BandWorkDays.Caption = "Work Days"
        BandWorkDays.AllowDBNull = True
        BandWorkDays.Unique = False
        BandWorkDays.AutoIncrement = False


        BandActivitiesCount.ReadOnly = True
        BandActivitiesCount.Caption = "# Activities"
        BandActivitiesCount.AllowDBNull = True
        BandActivitiesCount.Unique = False
        BandActivitiesCount.AutoIncrement = False
        BandSubBandsCount.ReadOnly = True
        BandSubBandsCount.Caption = "# Sub-Bands"
        BandSubBandsCount.AllowDBNull = True
        BandSubBandsCount.Unique = False
        BandSubBandsCount.AutoIncrement = False
        BandNotesCount.ReadOnly = True
        BandNotesCount.Caption = "# Notes"
        BandNotesCount.AllowDBNull = True
        BandNotesCount.Unique = False
        BandNotesCount.AutoIncrement = False

        BandParentIDColumn.ReadOnly = True
        BandParentIDColumn.Caption = "Parent Band#"
        BandParentIDColumn.AllowDBNull = True
        BandParentIDColumn.Unique = False
        BandParentIDColumn.AutoIncrement = False

        BandPlannedValue.ReadOnly = False
        BandPlannedValue.Caption = "Planned Value"
        BandPlannedValue.AllowDBNull = True
        BandPlannedValue.Unique = False
        BandPlannedValue.AutoIncrement = False

        BandEarnedValue.ReadOnly = False
        BandEarnedValue.Caption = "Earned Value"
        BandEarnedValue.AllowDBNull = True
        BandEarnedValue.Unique = False
        BandEarnedValue.AutoIncrement = False

        BandActualCost.ReadOnly = False
        BandActualCost.Caption = "Actual Cost"
        BandActualCost.AllowDBNull = True
        BandActualCost.Unique = False
        BandActualCost.AutoIncrement = False

        BandAccrualMethodID.ReadOnly = False
        BandAccrualMethodID.Caption = "Accrual Method"
        BandAccrualMethodID.AllowDBNull = True
        BandAccrualMethodID.Unique = False
        BandAccrualMethodID.AutoIncrement = False

        BandAccrualMethodName.Caption = "Accrual Method"
        BandAccrualMethodName.ReadOnly = False
        BandAccrualMethodName.AllowDBNull = True
        BandAccrualMethodName.Unique = False

        BandAccountingMethodID.ReadOnly = False
        BandAccountingMethodID.Caption = "Accounting Method"
        BandAccountingMethodID.AllowDBNull = True
        BandAccountingMethodID.Unique = False
        BandAccountingMethodID.AutoIncrement = False

        BandAccountingMethodName.Caption = "Accounting Method"
        BandAccountingMethodName.ReadOnly = False
        BandAccountingMethodName.AllowDBNull = True
        BandAccountingMethodName.Unique = False

        BandAccrualDate.ReadOnly = False
        BandAccrualDate.Caption = "Accrual Date"
        BandAccrualDate.AllowDBNull = True
        BandAccrualDate.Unique = False
        BandAccrualDate.AutoIncrement = False


        BandPercentComplete.ReadOnly = False
        BandPercentComplete.Caption = "% Complete"
        BandPercentComplete.AllowDBNull = True
        BandPercentComplete.Unique = False
        BandPercentComplete.AutoIncrement = False

        BandWbsId.ReadOnly = False
        BandWbsId.Caption = "WBS#"
        BandWbsId.AllowDBNull = True
        BandWbsId.Unique = False
        BandWbsId.AutoIncrement = False

        BandWbsNameColumn.Caption = "WBS Name"
        BandWbsNameColumn.ReadOnly = False
        BandWbsNameColumn.AllowDBNull = True
        BandWbsNameColumn.Unique = False

        ProjectIDColumn.ReadOnly = True
        ProjectIDColumn.Caption = "Proj#"
        ProjectIDColumn.AllowDBNull = True
        ProjectIDColumn.Unique = False
        ProjectIDColumn.AutoIncrement = False

        ' Create constraints.

        pTable.Columns.AddRange(New DataColumn() {BandIDColumn, BandNameColumn, BandStart, BandFinish, BandSpanDays, BandWorkDays, _
                        BandPercentComplete, BandPlannedValue, BandEarnedValue, BandActualCost, BandAccrualMethodID, _
                        BandAccrualMethodName, BandAccrualDate, BandAccountingMethodID, BandAccountingMethodName, _
                        BandWbsId, BandWbsNameColumn, BandGuidColumn, BandLevelColumn, BandPropertyGuidColumn, BandRowIDColumn, BandActivitiesCount, _
                        BandSubBandsCount, BandNotesCount, BandParentIDColumn, _
                        ProjectIDColumn})

        ' BandID is first in the array, so it becomes the key.
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}
    End Sub


    ''' <summary>
    ''' Builds the wide task layout. InitializeData calls this three times, for tasks, predecessors
    ''' and successors, so any column added here appears in all three. Only TaskID, Name, Start and
    ''' Finish refuse nulls.
    ''' </summary>
    Private Sub CreateTableTasks(ByRef pDataSet As DataSet, ByRef pTable As DataTable)

        ' TaskID must be Long in all three tables for Tasks_Predecessors and Tasks_Successors to
        ' be created.
        Dim TaskIDColumn As New DataColumn("TaskID", GetType(Long))
        Dim TaskNameColumn As New DataColumn("Name", GetType(String))
        Dim TaskGuidColumn As New DataColumn("GUID", GetType(String))
        Dim TaskActivityIDColumn As New DataColumn("ActivityID", GetType(String))
        ' BandID allows nulls because summary tasks leave it empty, and the Bands_Tasks relation
        ' accepts a null child key.
        Dim TaskBandIDColumn As New DataColumn("BandID", GetType(Long))
        Dim TaskBandNameColumn As New DataColumn("BandName", GetType(String))
        Dim TaskBandSpanStart As New DataColumn("BandSpanStart", GetType(Date))
        Dim TaskBandSpanEnd As New DataColumn("BandSpanEnd", GetType(Date))
        Dim TaskBandSpanDays As New DataColumn("BandSpanDays", GetType(Integer))
        Dim TaskBandWorkDays As New DataColumn("BandWorkDays", GetType(Integer))
        Dim TaskBandPlannedValue As New DataColumn("BandPlannedValue", GetType(Single))
        Dim TaskBandEarnedValue As New DataColumn("BandEarnedValue", GetType(Single))
        Dim TaskBandActualCost As New DataColumn("BandActualCost", GetType(Single))
        Dim TaskBandAccrualMethodID As New DataColumn("BandAccrualMethod", GetType(Integer))
        Dim TaskBandAccrualMethodName As New DataColumn("BandAccrualMethodName", GetType(String))
        Dim TaskBandAccountingMethodID As New DataColumn("BandAccountingMethod", GetType(Integer))
        Dim TaskBandAccountingMethodName As New DataColumn("BandAccountingMethodName", GetType(String))
        Dim TaskBandAccrualDate As New DataColumn("BandAccrualDate", GetType(Date))
        Dim TaskBandPercentCompleteColumn As New DataColumn("BandPercentComplete", GetType(Single))
        Dim TaskRowIDColumn As New DataColumn("RowID", GetType(Long))
        Dim TaskPropertyGUIDColumn As New DataColumn("PropertyGUID", GetType(Long))

        Dim StartColumn As New DataColumn("Start", GetType(Date))
        Dim FinishColumn As New DataColumn("Finish", GetType(Date))
        Dim DurationColumn As New DataColumn("Duration", GetType(Single))
        Dim DurationTypeColumn As New DataColumn("DurationType", GetType(String))
        Dim DurationCompleteColumn As New DataColumn("DurationComplete", GetType(Double))
        Dim DurationRemainingColumn As New DataColumn("DurationRemaining", GetType(Double))
        Dim UpdatedStartColumn As New DataColumn("UpdatedStart", GetType(Date))
        Dim UpdatedFinishColumn As New DataColumn("UpdatedFinish", GetType(Date))
        Dim EarlyStartColumn As New DataColumn("EarlyStart", GetType(Date))
        Dim EarlyFinishColumn As New DataColumn("EarlyFinish", GetType(Date))
        Dim LateStartColumn As New DataColumn("LateStart", GetType(Date))
        Dim LateFinishColumn As New DataColumn("LateFinish", GetType(Date))
        Dim ActualStartColumn As New DataColumn("ActualStart", GetType(Date))
        Dim ActualFinishColumn As New DataColumn("ActualFinish", GetType(Date))
        Dim CriticalColumn As New DataColumn("Critical", GetType(Boolean))
        Dim TotalSlackColumn As New DataColumn("TotalSlack", GetType(Double))
        Dim TotalFloatColumn As New DataColumn("TotalFloat", GetType(Double))
        Dim ModifiedColumn As New DataColumn("Modified", GetType(Date))
        Dim ModifiedNoteColumn As New DataColumn("ModifiedNote", GetType(String))
        Dim ImpactedTaskColumn As New DataColumn("Impacted", GetType(Boolean))
        Dim RestrictedColumn As New DataColumn("Restricted", GetType(Boolean))
        Dim FrozenColumn As New DataColumn("Frozen", GetType(Boolean))
        Dim PredTasksColumn As New DataColumn("PredTasks", GetType(Integer))
        Dim SuccTasksColumn As New DataColumn("SuccTasks", GetType(Integer))
        Dim MilestoneColumn As New DataColumn("Milestone", GetType(Boolean))
        Dim SummaryColumn As New DataColumn("Summary", GetType(Boolean))
        Dim TaskPlannedValueColumn As New DataColumn("PlannedValue", GetType(Single))
        Dim TaskEarnedValueColumn As New DataColumn("EarnedValue", GetType(Single))
        Dim TaskActualCostColumn As New DataColumn("ActualCost", GetType(Single))
        ' Integer to match AccrualMethodID in the task accrual lookup, which this column is
        ' related to.
        Dim TaskAccrualMethodColumn As New DataColumn("AccrualMethod", GetType(Integer))
        Dim TaskAccrualMethodNameColumn As New DataColumn("AccrualMethodName", GetType(String))
        Dim TaskAccrualDateColumn As New DataColumn("AccrualDate", GetType(Date))
        Dim ConstrainedColumn As New DataColumn("Constrained", GetType(Boolean))
        Dim TaskConstrainDateColumn As New DataColumn("ConstrainDate", GetType(Date))
        Dim TaskConstraintType As New DataColumn("ConstrainType", GetType(String))
        Dim TaskPropertyColumn As New DataColumn("PropertyClass", GetType(String))
        Dim TaskCode1Name As New DataColumn("Code1Name", GetType(String))
        Dim TaskCode1Value As New DataColumn("Code1Value", GetType(String))
        Dim TaskCode2Name As New DataColumn("Code2Name", GetType(String))
        Dim TaskCode2Value As New DataColumn("Code2Value", GetType(String))
        Dim TaskCode3Name As New DataColumn("Code3Name", GetType(String))
        Dim TaskCode3Value As New DataColumn("Code3Value", GetType(String))
        Dim TaskCode4Name As New DataColumn("Code4Name", GetType(String))
        Dim TaskCode4Value As New DataColumn("Code4Value", GetType(String))
        Dim TaskCode5Name As New DataColumn("Code5Name", GetType(String))
        Dim TaskCode5Value As New DataColumn("Code5Value", GetType(String))
        Dim TaskCode6Name As New DataColumn("Code6Name", GetType(String))
        Dim TaskCode6Value As New DataColumn("Code6Value", GetType(String))
        Dim ResourcesColumn As New DataColumn("Resources", GetType(String))
        Dim CalendarColumn As New DataColumn("Calendar", GetType(String))
        Dim OutlineColumn As New DataColumn("Outline", GetType(String))
        Dim NotesColumn As New DataColumn("Notes", GetType(Integer))

        TaskIDColumn.ReadOnly = True
        TaskIDColumn.Caption = "Task#"
        TaskIDColumn.AllowDBNull = False
        TaskIDColumn.Unique = True
        TaskIDColumn.AutoIncrement = False

        TaskGuidColumn.Caption = "GUID"
        TaskGuidColumn.ReadOnly = True
        TaskGuidColumn.AllowDBNull = True
        TaskGuidColumn.Unique = False

        TaskNameColumn.Caption = "Name"
        TaskNameColumn.ReadOnly = False
        TaskNameColumn.AllowDBNull = False
        TaskNameColumn.Unique = False

        TaskActivityIDColumn.Caption = "ActivityID"
        TaskActivityIDColumn.ReadOnly = False
        TaskActivityIDColumn.AllowDBNull = True
        TaskActivityIDColumn.Unique = False

        TaskBandIDColumn.ReadOnly = True
        TaskBandIDColumn.Caption = "Band ID"
        TaskBandIDColumn.AllowDBNull = True
        TaskBandIDColumn.Unique = False
        TaskBandIDColumn.AutoIncrement = False

        TaskBandNameColumn.Caption = "Band Name"
        TaskBandNameColumn.ReadOnly = False
        TaskBandNameColumn.AllowDBNull = True
        TaskBandNameColumn.Unique = False

        TaskBandSpanStart.ReadOnly = True
        TaskBandSpanStart.Caption = "Band Start"
        TaskBandSpanStart.AllowDBNull = True
        TaskBandSpanStart.Unique = False
        TaskBandSpanStart.AutoIncrement = False
        TaskBandSpanEnd.ReadOnly = True
        TaskBandSpanEnd.Caption = "Band End"
        TaskBandSpanEnd.AllowDBNull = True
        TaskBandSpanEnd.Unique = False
        TaskBandSpanEnd.AutoIncrement = False

        TaskBandSpanDays.ReadOnly = True
        TaskBandSpanDays.Caption = "Band Span Days"
        TaskBandSpanDays.AllowDBNull = True
        TaskBandSpanDays.Unique = False
        TaskBandSpanDays.AutoIncrement = False

        TaskBandWorkDays.ReadOnly = True
        TaskBandWorkDays.Caption = "Band Work Days"
        TaskBandWorkDays.AllowDBNull = True
        TaskBandWorkDays.Unique = False
        TaskBandWorkDays.AutoIncrement = False


        TaskBandPlannedValue.ReadOnly = False
        TaskBandPlannedValue.Caption = "Planned Value"
        TaskBandPlannedValue.AllowDBNull = True
        TaskBandPlannedValue.Unique = False
        TaskBandPlannedValue.AutoIncrement = False

        TaskBandEarnedValue.ReadOnly = True
        TaskBandEarnedValue.Caption = "Earned Value"
        TaskBandEarnedValue.AllowDBNull = True
        TaskBandEarnedValue.Unique = False
        TaskBandEarnedValue.AutoIncrement = False


        TaskBandActualCost.ReadOnly = False
        TaskBandActualCost.Caption = "Actual Cost"
        TaskBandActualCost.AllowDBNull = True
        TaskBandActualCost.Unique = False
        TaskBandActualCost.AutoIncrement = False

        TaskBandAccrualMethodID.ReadOnly = True
        TaskBandAccrualMethodID.Caption = "Accrual Method"
        TaskBandAccrualMethodID.AllowDBNull = True
        TaskBandAccrualMethodID.Unique = False
        TaskBandAccrualMethodID.AutoIncrement = False


        TaskBandAccrualMethodName.Caption = "Accrual Method"
        TaskBandAccrualMethodName.ReadOnly = False
        TaskBandAccrualMethodName.AllowDBNull = True
        TaskBandAccrualMethodName.Unique = False


        TaskBandAccountingMethodID.ReadOnly = True
        TaskBandAccountingMethodID.Caption = "Accounting Method"
        TaskBandAccountingMethodID.AllowDBNull = True
        TaskBandAccountingMethodID.Unique = False
        TaskBandAccountingMethodID.AutoIncrement = False

        TaskBandAccountingMethodName.Caption = "Accounting Method"
        TaskBandAccountingMethodName.ReadOnly = False
        TaskBandAccountingMethodName.AllowDBNull = True
        TaskBandAccountingMethodName.Unique = False


        TaskBandAccrualDate.ReadOnly = True
        TaskBandAccrualDate.Caption = "Accrual Date"
        TaskBandAccrualDate.AllowDBNull = True
        TaskBandAccrualDate.Unique = False
        TaskBandAccrualDate.AutoIncrement = False


        TaskBandPercentCompleteColumn.ReadOnly = True
        TaskBandPercentCompleteColumn.Caption = "% Complete"
        TaskBandPercentCompleteColumn.AllowDBNull = True
        TaskBandPercentCompleteColumn.Unique = False
        TaskBandPercentCompleteColumn.AutoIncrement = False

        TaskRowIDColumn.ReadOnly = True
        TaskRowIDColumn.Caption = "RowID"
        TaskRowIDColumn.AllowDBNull = True
        TaskRowIDColumn.Unique = False
        TaskRowIDColumn.AutoIncrement = False


        TaskPropertyGUIDColumn.ReadOnly = True
        TaskPropertyGUIDColumn.Caption = "PropertyGUID"
        TaskPropertyGUIDColumn.AllowDBNull = True
        TaskPropertyGUIDColumn.Unique = False
        TaskPropertyGUIDColumn.AutoIncrement = False

        ' Start and Finish are the only date columns that refuse nulls, so every task needs both
        ' values.
        StartColumn.ReadOnly = True
        StartColumn.Caption = "Start"
        StartColumn.AllowDBNull = False
        StartColumn.Unique = False
        StartColumn.AutoIncrement = False
        FinishColumn.ReadOnly = True
        FinishColumn.Caption = "Finish"
        FinishColumn.AllowDBNull = False
        FinishColumn.Unique = False
        FinishColumn.AutoIncrement = False

        DurationColumn.ReadOnly = True
        DurationColumn.Caption = "Duration"
        DurationColumn.AllowDBNull = True
        DurationColumn.Unique = False
        DurationColumn.AutoIncrement = False

        DurationTypeColumn.ReadOnly = True
        DurationTypeColumn.Caption = "Dur Type"
        DurationTypeColumn.AllowDBNull = True
        DurationTypeColumn.Unique = False
        DurationTypeColumn.AutoIncrement = False

        DurationCompleteColumn.ReadOnly = True
        DurationCompleteColumn.Caption = "Duration Complete"
        DurationCompleteColumn.AllowDBNull = True
        DurationCompleteColumn.Unique = False
        DurationCompleteColumn.AutoIncrement = False

        DurationRemainingColumn.ReadOnly = True
        DurationRemainingColumn.Caption = "Duration Remaining"
        DurationRemainingColumn.AllowDBNull = True
        DurationRemainingColumn.Unique = False
        DurationRemainingColumn.AutoIncrement = False

        UpdatedStartColumn.ReadOnly = True
        UpdatedStartColumn.Caption = "Updated Start"
        UpdatedStartColumn.AllowDBNull = True
        UpdatedStartColumn.Unique = False
        UpdatedStartColumn.AutoIncrement = False
        UpdatedFinishColumn.ReadOnly = True
        UpdatedFinishColumn.Caption = "Updated Finish"
        UpdatedFinishColumn.AllowDBNull = True
        UpdatedFinishColumn.Unique = False
        UpdatedFinishColumn.AutoIncrement = False

        EarlyStartColumn.ReadOnly = True
        EarlyStartColumn.Caption = "Early Start"
        EarlyStartColumn.AllowDBNull = True
        EarlyStartColumn.Unique = False
        EarlyStartColumn.AutoIncrement = False
        EarlyFinishColumn.ReadOnly = True
        EarlyFinishColumn.Caption = "Early Finish"
        EarlyFinishColumn.AllowDBNull = True
        EarlyFinishColumn.Unique = False
        EarlyFinishColumn.AutoIncrement = False

        LateStartColumn.ReadOnly = True
        LateStartColumn.Caption = "Late Start"
        LateStartColumn.AllowDBNull = True
        LateStartColumn.Unique = False
        LateStartColumn.AutoIncrement = False
        LateFinishColumn.ReadOnly = True
        LateFinishColumn.Caption = "Late Finish"
        LateFinishColumn.AllowDBNull = True
        LateFinishColumn.Unique = False
        LateFinishColumn.AutoIncrement = False

        ActualStartColumn.ReadOnly = True
        ActualStartColumn.Caption = "Actual Start"
        ActualStartColumn.AllowDBNull = True
        ActualStartColumn.Unique = False
        ActualStartColumn.AutoIncrement = False
        ActualFinishColumn.ReadOnly = True
        ActualFinishColumn.Caption = "Actual Finish"
        ActualFinishColumn.AllowDBNull = True
        ActualFinishColumn.Unique = False
        ActualFinishColumn.AutoIncrement = False


        TotalFloatColumn.ReadOnly = True
        TotalFloatColumn.Caption = "Total Float"
        TotalFloatColumn.AllowDBNull = True
        TotalFloatColumn.Unique = False
        TotalFloatColumn.AutoIncrement = False

        ModifiedColumn.Caption = "Modified"
        ModifiedColumn.AllowDBNull = True
        ModifiedColumn.Unique = False
        ModifiedColumn.AutoIncrement = False
        ModifiedNoteColumn.Caption = "Modified Note"
        ModifiedNoteColumn.ReadOnly = False
        ModifiedNoteColumn.AllowDBNull = True
        ModifiedNoteColumn.Unique = False
        ' Columns given only ReadOnly and Caption keep the DataColumn defaults: nulls allowed and
        ' not unique.
        ImpactedTaskColumn.ReadOnly = False
        ImpactedTaskColumn.Caption = "Impacted"

        RestrictedColumn.ReadOnly = True
        RestrictedColumn.Caption = "Restricted"

        FrozenColumn.ReadOnly = False
        FrozenColumn.Caption = "Frozen"

        PredTasksColumn.ReadOnly = True
        PredTasksColumn.Caption = "Pred Tasks"
        PredTasksColumn.AllowDBNull = True
        PredTasksColumn.Unique = False
        PredTasksColumn.AutoIncrement = False

        SuccTasksColumn.ReadOnly = True
        SuccTasksColumn.Caption = "Succ Tasks"
        SuccTasksColumn.AllowDBNull = True
        SuccTasksColumn.Unique = False
        SuccTasksColumn.AutoIncrement = False

        MilestoneColumn.ReadOnly = True
        MilestoneColumn.Caption = "Milestone"

        SummaryColumn.ReadOnly = True
        SummaryColumn.Caption = "Summary"

        TaskPlannedValueColumn.ReadOnly = False
        TaskPlannedValueColumn.Caption = "PlannedValue"
        TaskPlannedValueColumn.AllowDBNull = True
        TaskPlannedValueColumn.Unique = False
        TaskPlannedValueColumn.AutoIncrement = False
        TaskEarnedValueColumn.ReadOnly = False
        TaskEarnedValueColumn.Caption = "EarnedValue"
        TaskEarnedValueColumn.AllowDBNull = True
        TaskEarnedValueColumn.Unique = False
        TaskEarnedValueColumn.AutoIncrement = False

        TaskActualCostColumn.ReadOnly = False
        TaskActualCostColumn.Caption = "ActualCost"
        TaskActualCostColumn.AllowDBNull = True
        TaskActualCostColumn.Unique = False
        TaskActualCostColumn.AutoIncrement = False

        TaskAccrualMethodColumn.ReadOnly = False
        TaskAccrualMethodColumn.Caption = "AccrualMethod"
        TaskAccrualMethodColumn.AllowDBNull = True
        TaskAccrualMethodColumn.Unique = False
        TaskAccrualMethodColumn.AutoIncrement = False

        TaskBandAccrualMethodName.Caption = "Accrual Method"
        TaskBandAccrualMethodName.ReadOnly = False
        TaskBandAccrualMethodName.AllowDBNull = True
        TaskBandAccrualMethodName.Unique = False

        TaskAccrualDateColumn.Caption = "AccrualDate"
        TaskAccrualDateColumn.AllowDBNull = True
        TaskAccrualDateColumn.Unique = False
        TaskAccrualDateColumn.AutoIncrement = False

        CriticalColumn.ReadOnly = True
        CriticalColumn.Caption = "Critical"
        ConstrainedColumn.ReadOnly = True
        ConstrainedColumn.Caption = "Constrained"

        TaskConstrainDateColumn.ReadOnly = True
        TaskConstrainDateColumn.Caption = "Constraint Date"
        TaskConstrainDateColumn.AllowDBNull = True
        TaskConstrainDateColumn.Unique = False
        TaskConstrainDateColumn.AutoIncrement = False

        TaskConstraintType.ReadOnly = True
        TaskConstraintType.Caption = "Constraint Type"
        TaskConstraintType.AllowDBNull = True
        TaskConstraintType.Unique = False
        TaskConstraintType.AutoIncrement = False

        TaskPropertyColumn.ReadOnly = True
        TaskPropertyColumn.Caption = "Property Class"
        TaskPropertyColumn.AllowDBNull = True
        TaskPropertyColumn.Unique = False
        TaskPropertyColumn.AutoIncrement = False


        ' The search code columns stay editable after rows are added, unlike most schedule columns
        ' here.
        TaskCode1Name.ReadOnly = False
        TaskCode1Name.Caption = "Code1 Name"
        TaskCode1Name.AllowDBNull = True
        TaskCode1Name.Unique = False
        TaskCode1Name.AutoIncrement = False

        TaskCode1Value.ReadOnly = False
        TaskCode1Value.Caption = "Code1 Value"
        TaskCode1Value.AllowDBNull = True
        TaskCode1Value.Unique = False
        TaskCode1Value.AutoIncrement = False

        TaskCode2Name.ReadOnly = False
        TaskCode2Name.Caption = "Code2 Name"
        TaskCode2Name.AllowDBNull = True
        TaskCode2Name.Unique = False
        TaskCode2Name.AutoIncrement = False

        TaskCode2Value.ReadOnly = False
        TaskCode2Value.Caption = "Code2 Value"
        TaskCode2Value.AllowDBNull = True
        TaskCode2Value.Unique = False
        TaskCode2Value.AutoIncrement = False

        TaskCode3Name.ReadOnly = False
        TaskCode3Name.Caption = "Code3 Name"
        TaskCode3Name.AllowDBNull = True
        TaskCode3Name.Unique = False
        TaskCode3Name.AutoIncrement = False

        TaskCode3Value.ReadOnly = False
        TaskCode3Value.Caption = "Code3 Value"
        TaskCode3Value.AllowDBNull = True
        TaskCode3Value.Unique = False
        TaskCode3Value.AutoIncrement = False

        TaskCode4Name.ReadOnly = False
        TaskCode4Name.Caption = "Code4 Name"
        TaskCode4Name.AllowDBNull = True
        TaskCode4Name.Unique = False
        TaskCode4Name.AutoIncrement = False

        TaskCode4Value.ReadOnly = False
        TaskCode4Value.Caption = "Code4 Value"
        TaskCode4Value.AllowDBNull = True
        TaskCode4Value.Unique = False
        TaskCode4Value.AutoIncrement = False


        TaskCode5Name.ReadOnly = False
        TaskCode5Name.Caption = "Code5 Name"
        TaskCode5Name.AllowDBNull = True
        TaskCode5Name.Unique = False
        TaskCode5Name.AutoIncrement = False

        TaskCode5Value.ReadOnly = False
        TaskCode5Value.Caption = "Code5 Value"
        TaskCode5Value.AllowDBNull = True
        TaskCode5Value.Unique = False
        TaskCode5Value.AutoIncrement = False

        TaskCode6Name.ReadOnly = False
        TaskCode6Name.Caption = "Code6 Name"
        TaskCode6Name.AllowDBNull = True
        TaskCode6Name.Unique = False
        TaskCode6Name.AutoIncrement = False

        TaskCode6Value.ReadOnly = False
        TaskCode6Value.Caption = "Code6 Value"
        TaskCode6Value.AllowDBNull = True
        TaskCode6Value.Unique = False
        TaskCode6Value.AutoIncrement = False


        ' Resources, Calendar and Outline are read-only text, so once rows are added they change
        ' only through a refill.
        ResourcesColumn.ReadOnly = True
        ResourcesColumn.Caption = "Resources"
        ResourcesColumn.AllowDBNull = True
        ResourcesColumn.Unique = False
        ResourcesColumn.AutoIncrement = False

        CalendarColumn.ReadOnly = True
        CalendarColumn.Caption = "Calendar"
        CalendarColumn.AllowDBNull = True
        CalendarColumn.Unique = False
        CalendarColumn.AutoIncrement = False

        OutlineColumn.ReadOnly = True
        OutlineColumn.Caption = "Outline"
        OutlineColumn.AllowDBNull = True
        OutlineColumn.Unique = False
        OutlineColumn.AutoIncrement = False

        NotesColumn.ReadOnly = True
        NotesColumn.Caption = "Notes"
        NotesColumn.AllowDBNull = True
        NotesColumn.Unique = False
        NotesColumn.AutoIncrement = False

        ' Create constraints.

        pTable.Columns.AddRange(New DataColumn() {TaskIDColumn, TaskNameColumn, StartColumn, FinishColumn, DurationColumn, _
                        TaskPlannedValueColumn, TaskEarnedValueColumn, TaskActualCostColumn, TaskAccrualMethodColumn, _
                        TaskAccrualMethodNameColumn, TaskAccrualDateColumn, TotalSlackColumn, TotalFloatColumn, UpdatedStartColumn, _
                        UpdatedFinishColumn, TaskBandIDColumn, TaskBandNameColumn, TaskBandSpanStart, TaskBandSpanEnd, _
                       TaskBandSpanDays, TaskBandWorkDays, TaskBandPercentCompleteColumn, TaskBandPlannedValue, _
                       TaskBandEarnedValue, TaskBandActualCost, TaskBandAccrualMethodID, TaskBandAccrualMethodName, TaskBandAccrualDate, _
                       TaskBandAccountingMethodID, TaskBandAccountingMethodName, EarlyStartColumn, EarlyFinishColumn, _
                       LateStartColumn, LateFinishColumn, ActualStartColumn, ActualFinishColumn, _
                       TaskActivityIDColumn, ModifiedColumn, ModifiedNoteColumn, DurationTypeColumn, DurationCompleteColumn, DurationRemainingColumn, _
                       CriticalColumn, ImpactedTaskColumn, RestrictedColumn, FrozenColumn, _
                       PredTasksColumn, SuccTasksColumn, MilestoneColumn, SummaryColumn, _
                       ConstrainedColumn, TaskConstrainDateColumn, TaskConstraintType, TaskPropertyColumn, _
                       TaskCode1Name, TaskCode1Value, TaskCode2Name, TaskCode2Value, TaskCode3Name, TaskCode3Value, TaskCode4Name, TaskCode4Value, _
                       TaskCode5Name, TaskCode5Value, TaskCode6Name, TaskCode6Value, _
                        TaskGuidColumn, ResourcesColumn, CalendarColumn, OutlineColumn, TaskRowIDColumn, NotesColumn})


        ' TaskID is first in the array, so it becomes the key of each of the three tables built
        ' here.
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}
    End Sub

End Class
