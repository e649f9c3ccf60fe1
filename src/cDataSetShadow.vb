' Builds an ADO.NET DataSet that places the current, end-of-meeting schedule beside its shadow
' copy, so reports can list what changed between the two states. The constructor collects the
' bands, tasks and relationships of the project and of its shadow project. InitializeData builds
' tables only when a shadow project exists. For each table it defines the columns with a
' CreateTable method, adds the table to the DataSet, attaches BandID relations from the band
' tables, and then fills rows with the Add methods, in that order. Comparison tables are filled in
' two ways: LINQ joins on TaskID over the already filled Tasks and ShadowTasks tables find early
' and delayed activities, and lookups by ID or GUID between the object collections find added,
' deleted and modified items.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports Dalrelia.DalreliaGeneral

#Region "Auto Documentation for property and methods"
''' ##SUMMARY Create a DataSet which contains project details between the loaded forms and the shadow at the end of the meeting
''' ##REMARKS
''' The project loading process is when an MPP file is loaded, and the project file tasks are matched to the schedule form commands.  The GUID tags are attached to the current tasks.
''' The shadow schedule inherits the GUID links to the loaded schedule file, so the Schedule file is also a current state.
''' When the schedule form commands are run, the project under review is modified.  This schedule is modified on the screen and is considered the end of meeting state. Calculations are 
''' processed, and the GUIDs remain the same for the review schedule.<br/>
''' A common Dataset has a primary table with all schedule common data between the two states. For example, each "Task" has a GUID that connects the two tasks.  Other common items for tasks
''' are the accrual method, calendar, etc.<br/>
''' Dataset tables can then be linked with a foreign key.  Predecessors and Successors in the project are links in the project, and keep the GUID links to the task.<br/>
''' Multiple tasks can have predecessor/successor links identically between the two schedules.  For each review schedule link, there will be a matching initial schedule link.  The Dataset
''' links the current task with the primary table task.  If a link is added, the project state of the link only exists on the Current schedule. If the link is deleted, there is no current 
''' schedule link.<br/>
''' The Dataset is rich in data relations.  The same data may have multiple relationships.  For example, a task can be a member of one band, or many bands. Bands can contain tasks, or
''' other bands. Tasks are linked by the predecessor/successor relationships.<br/>
''' Multiple relationships of the contained data allows the creation of multiple reports to view this data.
''' </summary>
#End Region
''' <summary>
''' Holds the object collections of both schedules and every DataTable built from them. All tables
''' are filled once, during construction, and callers read the result through ShadowDataSet. No
''' member rebuilds the tables afterwards, so an edit made to either schedule after construction
''' only appears in a new instance of this class.
''' </summary>
<Serializable()> _
Public Class cDataSetShadow
    ''' <summary>
    ''' The current, end-of-meeting project passed to the constructor. Its mShadowProject decides
    ''' whether any tables are built at all. AddLinksDeleted also looks links up in its
    ''' Relationships collection directly instead of using its pLinks argument.
    ''' </summary>
    Dim mProject As cDalreliaProject
    ''' <summary>
    ''' The DataSet returned by ShadowDataSet. It stays Nothing when the constructor finds no shadow
    ''' project, because only InitializeData creates it.
    ''' </summary>
    Dim mShadawDataSet As DataSet

    ''' <summary>
    ''' Bands of the current project, read once in the constructor. AddBands copies them into the
    ''' Bands table. AddBandsAdded and AddBandsDeleted compare them with mShadowBands by GUID.
    ''' </summary>
    Dim mBands As colBands
    ''' <summary>
    ''' Tasks of the current project. AddTasks copies them into the Tasks table. AddActivitiesAdded
    ''' and AddActivitiesDeleted compare them with mShadowTasks by task ID, not by GUID.
    ''' </summary>
    Dim mTasks As colTasks
    ''' <summary>
    ''' Relationships of the current project. AddLinks copies them into the Relationships table, and
    ''' the three link report methods compare them with mShadowLinks by GUID.
    ''' </summary>
    Dim mLinks As colRelationships

    ''' <summary>
    ''' the cectangular main table holding the project information
    ''' </summary>
    Dim mTableProjects As DataTable
    ''' <summary>
    ''' the rectangular main table holding the bands information
    ''' </summary>
    Dim mTableBands As DataTable
    ''' <summary>
    ''' the rectangular main table holding the tasks information
    ''' </summary>
    Dim mTableTasks As DataTable
    ''' <summary>
    ''' the rectangular main table holding the tasks information
    ''' </summary>
    Dim mTablePredecessors As DataTable
    ''' <summary>
    ''' the rectangular main table holding the tasks information
    ''' </summary>
    Dim mTableSuccessors As DataTable
    ''' <summary>
    ''' the rectangular main table holding the predecessor/successor restrictions
    ''' </summary>
    Dim mTableLinks As DataTable

    ''' <summary>
    ''' Shadow project taken from mProject.mShadowProject. AddProjects writes it as the Projects row
    ''' with ProjectID 2; the current project is row 1.
    ''' </summary>
    Dim mShadowProject As cDalreliaProject
    ''' <summary>
    ''' Shadow bands. They fill ShadowBands, and they are the reference side when bands are classed
    ''' as added or deleted.
    ''' </summary>
    Dim mShadowBands As colBands
    ''' <summary>
    ''' Shadow tasks. They fill ShadowTasks, which AddActivitiesEarly and AddActivitiesDelay join
    ''' with Tasks, and they are the reference side for added and deleted tasks.
    ''' </summary>
    Dim mShadowTasks As colTasks
    ''' <summary>
    ''' Shadow relationships. They fill ShadowRelationships and are compared by GUID in LinksAdded,
    ''' LinksDeleted and LinksModified.
    ''' </summary>
    Dim mShadowLinks As colRelationships

    ''' <summary>
    ''' Shadow counterparts of the current tables. They are built by the same CreateTable methods,
    ''' so their columns match the current tables name for name. The LINQ joins rely on this when
    ''' they read the same column name from both sides.
    ''' </summary>
    Dim mTableShadowBands As DataTable
    Dim mTableShadowTasks As DataTable
    Dim mTableShadowPredecessors As DataTable
    Dim mTableShadowSuccessors As DataTable
    Dim mTableShadowLinks As DataTable

    ''' <summary>
    ''' Tasks present in both schedules whose current finish date is before their shadow finish
    ''' date.
    ''' </summary>
    Dim mTableActivitiesEarly As DataTable
    ''' <summary>
    ''' Tasks present in both schedules whose current finish date is after their shadow finish date.
    ''' </summary>
    Dim mTableActivitiesDelay As DataTable
    ''' <summary>
    ''' Current tasks whose ID has no task in the shadow collection.
    ''' </summary>
    Dim mTableActivitiesAdded As DataTable
    ''' <summary>
    ''' Shadow tasks whose ID has no task in the current collection.
    ''' </summary>
    Dim mTableActivitiesDeleted As DataTable
    ''' <summary>
    ''' Current bands whose GUID is absent from the shadow bands, and, in the next field, shadow
    ''' bands whose GUID is absent from the current bands.
    ''' </summary>
    Dim mTableBandsAdded As DataTable
    Dim mTableBandsDeleted As DataTable
    ''' <summary>
    ''' Link report tables: links found by GUID only in the current schedule, only in the shadow, or
    ''' in both with a different lag or type.
    ''' </summary>
    Dim mTableLinksAdded As DataTable
    Dim mTableLinksDeleted As DataTable
    Dim mTableLinksModified As DataTable

    ''' <summary>
    ''' Collects the collections of both projects and builds the DataSet only when the project
    ''' carries a shadow project. Otherwise every table field and ShadowDataSet stay Nothing, so
    ''' callers must check ShadowDataSet before using it. pProject itself must not be Nothing,
    ''' because its Bands property is read before any check.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)

        mProject = pProject

        'create project specific tables
        mBands = mProject.Bands
        mTasks = mProject.Tasks
        mLinks = mProject.Relationships

        ' The GoTo skips both the shadow collection fields and InitializeData. The current
        ' collections set above remain assigned, but no table is built from them.
        If ((mProject.mShadowProject) Is Nothing) Then GoTo exit_initialize
        'the shadow project is not loaded yet.....

        'create shadow specific tables
        mShadowProject = mProject.mShadowProject
        ' The shadow bands, tasks and relationships feed the Shadow tables and serve as the
        ' reference side of every added, deleted and modified comparison in InitializeData.
        mShadowBands = mProject.mShadowProject.Bands
        mShadowTasks = mProject.mShadowProject.Tasks
        mShadowLinks = mProject.mShadowProject.Relationships

        InitializeData() ' set up the table data fields
exit_initialize:
    End Sub

    ''' <summary>
    ''' Builds the whole DataSet in one pass, and the order matters at three points. First, a table
    ''' must be in the DataSet before a relation can name its columns. Second, a relation's foreign
    ''' key constraint is active as soon as the relation is added, so band rows must be loaded
    ''' before task rows refer to their BandID. Third, the Tasks and ShadowTasks tables must be full
    ''' before AddActivitiesEarly and AddActivitiesDelay query them.
    ''' </summary>
    Private Sub InitializeData()

        ' The DataSet name becomes the root element name if the DataSet is written as XML.
        mShadawDataSet = New DataSet("ShadowReport")

        'create original project tables
        mTableProjects = New DataTable("Projects")
        ' These table names are the keys that reports pass to Tables(name), so they must stay
        ' distinct. DataSet.Tables.Add raises DuplicateNameException for a second table with the
        ' same name.
        mTableBands = New DataTable("Bands")
        mTableTasks = New DataTable("Tasks")
        mTablePredecessors = New DataTable("Predecessors")
        mTableSuccessors = New DataTable("Successors")
        mTableLinks = New DataTable("Relationships")

        'create shadow (original project state) pename tables
        mTableShadowBands = New DataTable("ShadowBands")
        ' The Shadow prefix keeps these names from clashing with the current tables in the same
        ' DataSet.
        mTableShadowTasks = New DataTable("ShadowTasks")
        mTableShadowPredecessors = New DataTable("ShadowPredecessors")
        mTableShadowSuccessors = New DataTable("ShadowSuccessors")
        mTableShadowLinks = New DataTable("ShadowRelationships")

        'create header data sets for the original project tables
        CreateTableProjects(mShadawDataSet, mTableProjects)
        CreateTableBands(mShadawDataSet, mTableBands)
        CreateTableTasks(mShadawDataSet, mTableTasks)
        ' Predecessors and Successors receive the same full task schema as Tasks, because
        ' CreateTableTasks is called on them too.
        CreateTableTasks(mShadawDataSet, mTablePredecessors)
        CreateTableTasks(mShadawDataSet, mTableSuccessors)
        CreateTableLinks(mShadawDataSet, mTableLinks)

        'add these new tables to the dataset
        mShadawDataSet.Tables.Add(mTableProjects)
        ' Tables join the DataSet before the TaskBand relation is added. DataSet.Relations.Add
        ' requires both columns to belong to tables of this DataSet.
        mShadawDataSet.Tables.Add(mTableBands)
        mShadawDataSet.Tables.Add(mTableTasks)
        mShadawDataSet.Tables.Add(mTablePredecessors)
        mShadawDataSet.Tables.Add(mTableSuccessors)
        mShadawDataSet.Tables.Add(mTableLinks)

        'add a parent child relationship
        mShadawDataSet.Relations.Add("TaskBand", mTableBands.Columns("BandID"), mTableTasks.Columns("BandID"))

        'Add items for the original project tables
        AddProjects(mProject, mShadowProject, mTableProjects)
        ' Bands must be loaded before AddTasks. The TaskBand relation creates a foreign key
        ' constraint on Tasks.BandID, so a task row whose BandID is not yet in Bands is refused
        ' when it is added. Summary tasks leave BandID null, which the constraint accepts.
        AddBands(mBands, mTableBands)
        ' Tasks are filled after bands. AddActivitiesEarly and AddActivitiesDelay later join this
        ' table with ShadowTasks, so it must be complete before they run.
        AddTasks(mTasks, mTableTasks)
        ' The Relationships table has no relation to other tables, so its rows are checked only
        ' against its own LinkID primary key.
        AddLinks(mLinks, mTableLinks)

        'create header data sets for the shadow project tables
        CreateTableBands(mShadawDataSet, mTableShadowBands)
        ' The shadow tables repeat the same sequence: columns, Tables.Add, the ShadowTaskBand
        ' relation, then bands before tasks, for the same foreign key reason.
        CreateTableTasks(mShadawDataSet, mTableShadowTasks)
        CreateTableTasks(mShadawDataSet, mTableShadowPredecessors)
        CreateTableTasks(mShadawDataSet, mTableShadowSuccessors)
        CreateTableLinks(mShadawDataSet, mTableShadowLinks)

        'add these new tables to the dataset
        mShadawDataSet.Tables.Add(mTableShadowBands)
        mShadawDataSet.Tables.Add(mTableShadowTasks)
        mShadawDataSet.Tables.Add(mTableShadowPredecessors)
        mShadawDataSet.Tables.Add(mTableShadowSuccessors)
        mShadawDataSet.Tables.Add(mTableShadowLinks)

        'add the relationships to the shadow schedule tables
        mShadawDataSet.Relations.Add("ShadowTaskBand", mTableShadowBands.Columns("BandID"), mTableShadowTasks.Columns("BandID"))

        'Add items for the shadow project tables  
        AddBands(mShadowBands, mTableShadowBands)
        ' Shadow tasks are checked against ShadowBands, not Bands, because ShadowTaskBand points
        ' at the shadow band table. A non-summary shadow task must name a band that exists in the
        ' shadow schedule.
        AddTasks(mShadowTasks, mTableShadowTasks)
        AddLinks(mShadowLinks, mTableShadowLinks)

        'set Activity Report data sets
        mTableActivitiesEarly = New DataTable("ActivitiesEarly")
        ' Each activity report table follows the same order: columns, Tables.Add, a relation from
        ' a band table, then rows. Because the rows come last, the foreign key constraint checks
        ' each row as it is added.
        CreateTableActivitiesEarly(mShadawDataSet, mTableActivitiesEarly)
        mShadawDataSet.Tables.Add(mTableActivitiesEarly)
        ' ActivitiesEarly hangs off the current Bands table. Its BandID values are copied from
        ' current Tasks rows, which already passed the TaskBand constraint, so every non-null
        ' BandID here has a parent.
        mShadawDataSet.Relations.Add("ActivitiesEarlyTaskBand", mTableBands.Columns("BandID"), mTableActivitiesEarly.Columns("BandID"))
        ' Runs after its table is attached because it reads the finished Tasks and ShadowTasks
        ' tables rather than the object collections.
        AddActivitiesEarly()

        mTableActivitiesDelay = New DataTable("ActivitiesDelay")
        CreateTableActivitiesDelay(mShadawDataSet, mTableActivitiesDelay)
        mShadawDataSet.Tables.Add(mTableActivitiesDelay)
        mShadawDataSet.Relations.Add("ActivitiesDelayTaskBand", mTableBands.Columns("BandID"), mTableActivitiesDelay.Columns("BandID"))
        ' Same pattern as the early report. The delay rows also take their BandID from current
        ' Tasks rows, so the current Bands table is their parent.
        AddActivitiesDelay()

        mTableActivitiesAdded = New DataTable("ActivitiesAdded")
        CreateTableActivitiesAddedDeleted(mShadawDataSet, mTableActivitiesAdded)
        mShadawDataSet.Tables.Add(mTableActivitiesAdded)
        mShadawDataSet.Relations.Add("ActivitiesAddedTaskBand", mTableBands.Columns("BandID"), mTableActivitiesAdded.Columns("BandID"))
        ' Added tasks belong to the current schedule, so ActivitiesAddedTaskBand checks their
        ' BandID against the current Bands table.
        AddActivitiesAdded(mTasks, mShadowTasks, mShadawDataSet, mTableActivitiesAdded)

        mTableActivitiesDeleted = New DataTable("ActivitiesDeleted")
        CreateTableActivitiesAddedDeleted(mShadawDataSet, mTableActivitiesDeleted)
        mShadawDataSet.Tables.Add(mTableActivitiesDeleted)
        ' Deleted tasks come from the shadow schedule, so this relation hangs from ShadowBands. A
        ' deleted task's band may itself be gone from the current schedule, and a parent of
        ' current bands would reject such a row.
        mShadawDataSet.Relations.Add("ActivitiesDeletedTaskBand", mTableShadowBands.Columns("BandID"), mTableActivitiesDeleted.Columns("BandID"))
        AddActivitiesDeleted(mTasks, mShadowTasks, mShadawDataSet, mTableActivitiesDeleted)

        'Create Bands report
        mTableBandsAdded = New DataTable("BandsAdded")
        CreateTableBands(mShadawDataSet, mTableBandsAdded)
        ' The band and link report tables get no relation, so they can be filled before
        ' Tables.Add. Apart from each table's own primary key, no constraint checks their rows.
        AddBandsAdded(mBands, mShadowBands, mShadawDataSet, mTableBandsAdded)
        mShadawDataSet.Tables.Add(mTableBandsAdded)

        mTableBandsDeleted = New DataTable("BandsDeleted")
        CreateTableBands(mShadawDataSet, mTableBandsDeleted)
        AddBandsDeleted(mBands, mShadowBands, mShadawDataSet, mTableBandsDeleted)
        mShadawDataSet.Tables.Add(mTableBandsDeleted)

        'Create Links report
        mTableLinksAdded = New DataTable("LinksAdded")
        CreateTableLinks(mShadawDataSet, mTableLinksAdded)
        ' LinksAdded and LinksDeleted share the plain link schema. Only LinksModified needs the
        ' extra shadow type and lag columns, which is why it has its own CreateTableLinksModified.
        AddLinksAdded(mLinks, mShadowLinks, mShadawDataSet, mTableLinksAdded)
        mShadawDataSet.Tables.Add(mTableLinksAdded)

        mTableLinksDeleted = New DataTable("LinksDeleted")
        CreateTableLinks(mShadawDataSet, mTableLinksDeleted)
        AddLinksDeleted(mLinks, mShadowLinks, mShadawDataSet, mTableLinksDeleted)
        mShadawDataSet.Tables.Add(mTableLinksDeleted)

        mTableLinksModified = New DataTable("LinksModified")
        CreateTableLinksModified(mShadawDataSet, mTableLinksModified)
        ' AddLinksModified receives the same current and shadow collections as the added and
        ' deleted link reports, so the three tables split the links between them without overlap.
        AddLinksModified(mLinks, mShadowLinks, mShadawDataSet, mTableLinksModified)
        mShadawDataSet.Tables.Add(mTableLinksModified)

    End Sub

    ''' <summary>
    ''' Lists tasks that now finish earlier than in the shadow. The query joins the current Tasks
    ''' table to ShadowTasks on TaskID, so a task is matched by its ID, not its GUID. Tasks present
    ''' in only one schedule drop out of the join; they appear in the added and deleted tables
    ''' instead. A task whose finish date is unchanged appears in neither this table nor
    ''' ActivitiesDelay.
    ''' </summary>
    Private Sub AddActivitiesEarly()
        Dim tTaskRow As DataRow

        ' The Where keeps tasks whose current Finish is strictly earlier than the shadow Finish.
        ' AddTasks stored both Finish values as .Date, so a change only in time of day does not
        ' count. The shadow side contributes only start, finish, duration and float values;
        ' identity, band and note fields come from the current task.
        Dim tEarly = From tTask In mTableTasks _
                    Join tShadow In mTableShadowTasks _
                    On tTask.Field(Of Long)("TaskID") Equals _
                    tShadow.Field(Of Long)("TaskID") _
                    Where tTask.Field(Of DateTime)("Finish") < _
                    tShadow.Field(Of DateTime)("Finish") _
                    Select TaskID = tTask.Field(Of Long)("TaskID"), _
                    Name = tTask.Field(Of String)("Name"), _
                    GUID = tTask.Field(Of String)("GUID"), _
                    ActivityID = tTask.Field(Of String)("ActivityID"), _
                    BandID = tTask("BandID"), _
                    BandName = tTask("BandName"), _
                    BandSpanStart = tTask("BandSpanStart"), _
                    BandSpanEnd = tTask("BandSpanEnd"), _
                    BandSpanDays = tTask("BandSpanDays"), _
                    RowID = tTask("RowID"), _
                    Start = tTask.Field(Of DateTime)("Start"), _
                    Finish = tTask.Field(Of DateTime)("Finish"), _
                    Duration = tTask.Field(Of Single)("Duration"), _
                    DurationType = tTask.Field(Of String)("DurationType"), _
                    DurationComplete = tTask.Field(Of Double)("DurationComplete"), _
                    DurationRemaining = tTask.Field(Of Double)("DurationRemaining"), _
                    TotalFloat = tTask.Field(Of Double)("TotalFloat"), _
                    Modified = tTask.Field(Of DateTime)("Modified"), _
                    ModifiedNote = tTask.Field(Of String)("ModifiedNote"), _
                    ShadowStart = tShadow.Field(Of DateTime)("Start"), _
                    ShadowFinish = tShadow.Field(Of DateTime)("Finish"), _
                    ShadowDuration = tShadow.Field(Of Single)("Duration"), _
                    ShadowDurationType = tShadow.Field(Of String)("DurationType"), _
                    ShadowDurationComplete = tShadow.Field(Of Double)("DurationComplete"), _
                    ShadowDurationRemaining = tShadow.Field(Of Double)("DurationRemaining"), _
                    ShadowTotalFloat = tShadow.Field(Of Double)("TotalFloat")

        ' Iterating runs the query. Field(Of T) with a value type throws on DBNull, so every
        ' row that passes the Where needs non-null Modified and float values in both tables.
        ' The band fields are read untyped, as summary tasks leave them null.
        For Each myTask In tEarly
            ' NewRow returns a detached row, so ReadOnly columns such as TaskID can still be
            ' written. DataColumn.ReadOnly only blocks changes after the row has been added to the
            ' table.
            tTaskRow = mTableActivitiesEarly.NewRow
            tTaskRow("TaskID") = myTask.TaskID
            tTaskRow("Name") = myTask.Name
            tTaskRow("GUID") = myTask.GUID
            tTaskRow("ActivityID") = myTask.ActivityID
            ' BandID is copied as read from the Tasks row, DBNull included. The
            ' ActivitiesEarlyTaskBand constraint accepts null and otherwise needs the band in the
            ' current Bands table.
            tTaskRow("BandID") = myTask.BandID
            tTaskRow("BandName") = myTask.BandName
            tTaskRow("BandSpanStart") = myTask.BandSpanStart
            tTaskRow("BandSpanEnd") = myTask.BandSpanEnd
            tTaskRow("BandSpanDays") = myTask.BandSpanDays
            tTaskRow("RowID") = myTask.RowID
            If IsDate(myTask.ShadowFinish) And IsDate(myTask.Finish) Then 'if no early, then list only the calculated early finish
                ' TimeSpan.Days of the shadow finish minus the current finish gives the whole days
                ' early. For example, a shadow finish of 20 March and a current finish of 15 March
                ' give 5. Both dates are midnight values, so there is no partial day to truncate,
                ' and the Where clause keeps the result above zero.
                tTaskRow("DaysEarly") = myTask.ShadowFinish.Subtract(myTask.Finish).Days
            Else 'the task was removed, so there is no early days
                tTaskRow("DaysEarly") = 0
            End If
            ' Duration is Single on both sides, and the difference is stored in an Int32 column,
            ' so a fractional change is converted to a whole number on assignment. For example, a
            ' current duration of 12 and a shadow duration of 10 give 2. The value is negative
            ' when the task got shorter.
            tTaskRow("DurationChange") = myTask.Duration - myTask.ShadowDuration
            tTaskRow("Start") = myTask.Start
            tTaskRow("Finish") = myTask.Finish
            tTaskRow("Duration") = myTask.Duration
            tTaskRow("DurationType") = myTask.DurationType
            tTaskRow("DurationComplete") = myTask.DurationComplete
            tTaskRow("DurationRemaining") = myTask.DurationRemaining

            ' Zero remaining duration on the current task zeroes both floats, whatever the stored
            ' values. The test uses only the current side, so the shadow float is also reported as
            ' 0 even if the shadow task still had work left.
            If myTask.DurationRemaining = 0 Then
                tTaskRow("TotalFloat") = 0.0F
                tTaskRow("ShadowTotalFloat") = 0.0F
            Else
                ' A Double is compared against Single.MaxValue. The widening is exact, so a float
                ' stored from Single.MaxValue matches and is shown as 0, on either side
                ' independently.
                If myTask.TotalFloat = Single.MaxValue Then
                    tTaskRow("TotalFloat") = 0.0F
                Else
                    tTaskRow("TotalFloat") = myTask.TotalFloat
                End If
                If myTask.ShadowTotalFloat = Single.MaxValue Then
                    tTaskRow("ShadowTotalFloat") = 0.0F
                Else
                    tTaskRow("ShadowTotalFloat") = myTask.ShadowTotalFloat
                End If
            End If

            tTaskRow("Modified") = myTask.Modified
            tTaskRow("ModifiedNote") = myTask.ModifiedNote

            ' The shadow columns take the shadow row's values. ShadowStart and ShadowFinish refuse
            ' DBNull, and the typed DateTime reads in the query already guarantee they are set.
            tTaskRow("ShadowStart") = myTask.ShadowStart
            tTaskRow("ShadowFinish") = myTask.ShadowFinish
            tTaskRow("ShadowDuration") = myTask.ShadowDuration
            tTaskRow("ShadowDurationType") = myTask.ShadowDurationType
            tTaskRow("ShadowDurationComplete") = myTask.ShadowDurationComplete
            tTaskRow("ShadowDurationRemaining") = myTask.ShadowDurationRemaining

            ' TaskID is this table's primary key. Both joined tables also key on TaskID, so each
            ' task matches at most one shadow row and is added once.
            mTableActivitiesEarly.Rows.Add(tTaskRow)
        Next myTask
    End Sub

    ''' <summary>
    ''' Mirrors AddActivitiesEarly with the comparison reversed. It keeps joined tasks whose current
    ''' Finish is later than the shadow Finish and writes DaysDelay instead of DaysEarly. The two
    ''' methods share their selected fields, float rules and row layout line for line.
    ''' </summary>
    Private Sub AddActivitiesDelay()
        Dim tTaskRow As DataRow

        ' The comparison is strictly greater, so a task that finishes on the same date as in the
        ' shadow is left out, just as it is from the early table.
        Dim tDelay = From tTask In mTableTasks _
                    Join tShadow In mTableShadowTasks _
                    On tTask.Field(Of Long)("TaskID") Equals _
                    tShadow.Field(Of Long)("TaskID") _
                    Where tTask.Field(Of DateTime)("Finish") > _
                    tShadow.Field(Of DateTime)("Finish") _
                    Select TaskID = tTask.Field(Of Long)("TaskID"), _
                    Name = tTask.Field(Of String)("Name"), _
                    GUID = tTask.Field(Of String)("GUID"), _
                    ActivityID = tTask.Field(Of String)("ActivityID"), _
                    BandID = tTask("BandID"), _
                    BandName = tTask("BandName"), _
                    BandSpanStart = tTask("BandSpanStart"), _
                    BandSpanEnd = tTask("BandSpanEnd"), _
                    BandSpanDays = tTask("BandSpanDays"), _
                    RowID = tTask("RowID"), _
                    Start = tTask.Field(Of DateTime)("Start"), _
                    Finish = tTask.Field(Of DateTime)("Finish"), _
                    Duration = tTask.Field(Of Single)("Duration"), _
                    DurationType = tTask.Field(Of String)("DurationType"), _
                    DurationComplete = tTask.Field(Of Double)("DurationComplete"), _
                    DurationRemaining = tTask.Field(Of Double)("DurationRemaining"), _
                    TotalFloat = tTask.Field(Of Double)("TotalFloat"), _
                    Modified = tTask.Field(Of DateTime)("Modified"), _
                    ModifiedNote = tTask.Field(Of String)("ModifiedNote"), _
                    ShadowStart = tShadow.Field(Of DateTime)("Start"), _
                    ShadowFinish = tShadow.Field(Of DateTime)("Finish"), _
                    ShadowDuration = tShadow.Field(Of Single)("Duration"), _
                    ShadowDurationType = tShadow.Field(Of String)("DurationType"), _
                    ShadowDurationComplete = tShadow.Field(Of Double)("DurationComplete"), _
                    ShadowDurationRemaining = tShadow.Field(Of Double)("DurationRemaining"), _
                    ShadowTotalFloat = tShadow.Field(Of Double)("TotalFloat")

        For Each myTask In tDelay
            tTaskRow = mTableActivitiesDelay.NewRow
            tTaskRow("TaskID") = myTask.TaskID
            tTaskRow("Name") = myTask.Name
            tTaskRow("GUID") = myTask.GUID
            tTaskRow("ActivityID") = myTask.ActivityID
            tTaskRow("BandID") = myTask.BandID
            tTaskRow("BandName") = myTask.BandName
            tTaskRow("BandSpanStart") = myTask.BandSpanStart
            tTaskRow("BandSpanEnd") = myTask.BandSpanEnd
            tTaskRow("BandSpanDays") = myTask.BandSpanDays
            tTaskRow("RowID") = myTask.RowID
            If IsDate(myTask.ShadowFinish) And IsDate(myTask.Finish) Then 'if no early, then list only the calculated early finish
                ' Current finish minus shadow finish, so the day count is positive. For example, a
                ' current finish of 25 March and a shadow finish of 20 March give DaysDelay 5.
                tTaskRow("DaysDelay") = myTask.Finish.Subtract(myTask.ShadowFinish).Days
            Else 'the task was removed, so there is no early days
                tTaskRow("DaysDelay") = 0
            End If
            ' Same sign convention as the early report: positive when the current duration is
            ' longer than the shadow's.
            tTaskRow("DurationChange") = myTask.Duration - myTask.ShadowDuration
            tTaskRow("Start") = myTask.Start
            tTaskRow("Finish") = myTask.Finish
            tTaskRow("Duration") = myTask.Duration
            tTaskRow("DurationType") = myTask.DurationType
            tTaskRow("DurationComplete") = myTask.DurationComplete
            tTaskRow("DurationRemaining") = myTask.DurationRemaining

            ' Zero remaining duration on the current task zeroes both floats. Otherwise
            ' Single.MaxValue on either side becomes 0, as in AddActivitiesEarly.
            If myTask.DurationRemaining = 0 Then
                tTaskRow("TotalFloat") = 0.0F
                tTaskRow("ShadowTotalFloat") = 0.0F
            Else
                If myTask.TotalFloat = Single.MaxValue Then
                    tTaskRow("TotalFloat") = 0.0F
                Else
                    tTaskRow("TotalFloat") = myTask.TotalFloat
                End If
                If myTask.ShadowTotalFloat = Single.MaxValue Then
                    tTaskRow("ShadowTotalFloat") = 0.0F
                Else
                    tTaskRow("ShadowTotalFloat") = myTask.ShadowTotalFloat
                End If
            End If

            tTaskRow("Modified") = myTask.Modified
            tTaskRow("ModifiedNote") = myTask.ModifiedNote

            tTaskRow("ShadowStart") = myTask.ShadowStart
            tTaskRow("ShadowFinish") = myTask.ShadowFinish
            tTaskRow("ShadowDuration") = myTask.ShadowDuration
            tTaskRow("ShadowDurationType") = myTask.ShadowDurationType
            tTaskRow("ShadowDurationComplete") = myTask.ShadowDurationComplete
            tTaskRow("ShadowDurationRemaining") = myTask.ShadowDurationRemaining

            ' The row is checked against the TaskID primary key and the ActivitiesDelayTaskBand
            ' constraint, so its BandID must be null or present in the current Bands table.
            mTableActivitiesDelay.Rows.Add(tTaskRow)
        Next myTask
    End Sub

    ''' <summary>
    ''' Lists tasks of the current schedule whose ID has no task in the shadow collection. It works
    ''' on the object collections, not the DataTables, reading values straight from cTask. It uses
    ''' the same conversions as AddTasks: .Date on dates, Cal Days or Work Days for the duration
    ''' type, and 0 in place of a Single.MaxValue float. It returns without rows when pTasks or
    ''' pTable is Nothing.
    ''' </summary>
    Private Sub AddActivitiesAdded(ByVal pTasks As colTasks, ByVal pShadowTasks As colTasks, ByVal pDataSet As DataSet, ByVal pTable As DataTable)
        Dim tTaskRow As DataRow
        Dim tShadowTask As cTask

        If pTasks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        For Each myTask As cTask In pTasks.TaskList
            Dim tTask As cTask = myTask
            ' Tasks are matched by ID, the key the early and delay joins also use, not by GUID as
            ' bands and links are.
            tShadowTask = pShadowTasks.Item(tTask.ID) 'get the task on the original shadow table, not the display table
            If tShadowTask IsNot Nothing Then
                Continue For
            Else 'no task already in the table exists for this task, so it is new
                tTaskRow = pTable.NewRow
                tTaskRow("TaskID") = tTask.ID
                tTaskRow("Name") = tTask.Name
                tTaskRow("GUID") = tTask.globalID
                tTaskRow("ActivityID") = tTask.ActivityID
                ' This BandID must exist in the current Bands table because of the
                ' ActivitiesAddedTaskBand relation. Summary tasks leave the band fields null;
                ' every other listed task needs a Band and a ChartRow.
                If tTask.Summary = False Then
                    ' Band.ID, Band span values and ChartRow are read without checks, so every
                    ' non-summary added task needs a Band and a ChartRow.
                    tTaskRow("BandID") = tTask.Band.ID
                    tTaskRow("BandName") = tTask.BandName
                    tTaskRow("BandSpanStart") = tTask.BandSpanStart
                    tTaskRow("BandSpanEnd") = tTask.BandSpanEnd
                    tTaskRow("BandSpanDays") = tTask.BandSpanDays
                    tTaskRow("RowID") = tTask.ChartRow.ID
                End If
                tTaskRow("Start") = tTask.Start.Date
                tTaskRow("Finish") = tTask.Finish.Date
                ' Duration is read before DurationDays, in the same order as AddTasks.
                Dim lSpanDuration As Long = tTask.Duration
                tTaskRow("Duration") = tTask.DurationDays
                ' SpanTime duration types are shown as Cal Days; every other type is shown as Work
                ' Days.
                If myTask.DurationType = eDurationType.SpanTime Then
                    tTaskRow("DurationType") = "Cal Days"
                Else
                    tTaskRow("DurationType") = "Work Days"
                End If
                tTaskRow("DurationComplete") = tTask.DurationCompleteDays
                tTaskRow("DurationRemaining") = tTask.DurationRemainingDays
                ' Zero remaining days gives zero float, and a Single.MaxValue float also becomes
                ' 0. Only a task with work left and a real float keeps its value. For example, 3
                ' remaining days and a float of 4 give 4; 0 remaining days and a float of 4 give
                ' 0.
                If tTask.DurationRemainingDays = 0.0 Then
                    tTaskRow("TotalFloat") = 0.0F
                Else
                    If tTask.TotalFloat = Single.MaxValue Then
                        tTaskRow("TotalFloat") = 0.0F
                    Else
                        tTaskRow("TotalFloat") = tTask.TotalFloat
                    End If
                End If
                tTaskRow("Modified") = tTask.Modified
                tTaskRow("ModifiedNote") = tTask.ModifiedNote

                ' Rows.Add checks the TaskID primary key and the ActivitiesAddedTaskBand
                ' constraint, so a non-summary task's Band.ID must already be a row of the current
                ' Bands table.
                pTable.Rows.Add(tTaskRow)
            End If
        Next myTask
    End Sub

    ''' <summary>
    ''' Lists current bands whose GUID is not found in the shadow band collection. Unlike AddBands,
    ''' it reads Properties, ChartRow, Tasks, SubBands and BandNotes without null checks, so each
    ''' added band needs all of them set. It returns without rows when either collection or the
    ''' table is Nothing.
    ''' </summary>
    Private Sub AddBandsAdded(ByVal pBands As colBands, ByVal pShadowBands As colBands, ByVal pDataSet As DataSet, ByVal pTable As DataTable)
        Dim tBandRow As DataRow
        Dim tShadowBand As cBand

        If pBands Is Nothing Then Exit Sub
        If pShadowBands Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        For Each myBand As cBand In pBands.BandList
            Dim tBand As cBand = myBand
            ' Bands are matched by GUID, so a band that is renamed or renumbered in the meeting is
            ' not reported as added. Only a GUID that is new to the current schedule is.
            tShadowBand = pShadowBands.Item(tBand.globalID)
            If tShadowBand IsNot Nothing Then
                Continue For
            Else 'no Band already in the table exists for this Band, so it is new
                tBandRow = pTable.NewRow
                tBandRow("BandID") = tBand.ID
                tBandRow("BandName") = tBand.Name
                tBandRow("BandGUID") = tBand.globalID
                tBandRow("BandLevel") = tBand.Level
                ' BandPropertyGUID is filled only in the added and deleted band tables, and RowID
                ' only in this one. AddBands leaves both null in Bands and ShadowBands.
                tBandRow("BandPropertyGUID") = tBand.Properties.globalID
                tBandRow("RowID") = tBand.ChartRow.ID
                tBandRow("Start") = tBand.SpanStart
                tBandRow("Finish") = tBand.SpanEnd
                tBandRow("SpanDays") = tBand.SpanDays
                tBandRow("Tasks") = tBand.Tasks.Count
                tBandRow("SubBands") = tBand.SubBands.Count
                tBandRow("Notes") = tBand.BandNotes.Count
                ' Top-level bands have no ParentBand and leave ParentID null, which the column
                ' allows.
                If tBand.ParentBand IsNot Nothing Then
                    tBandRow("ParentID") = tBand.ParentBand.ID
                End If

                ' BandID is this table's primary key, so two added bands with the same ID raise a
                ' ConstraintException.
                pTable.Rows.Add(tBandRow)
            End If
        Next myBand
    End Sub

    ''' <summary>
    ''' Lists current relationships whose GUID is missing from the shadow relationships. ByRef on
    ''' pLinks and pTable would let the method replace the caller's references, but it does not.
    ''' Predecessor and Successor are read without checks, so each added link must have both set.
    ''' </summary>
    Public Sub AddLinksAdded(ByRef pLinks As colRelationships, ByVal pShadowLinks As colRelationships, ByVal pDataSet As DataSet, ByRef pTable As DataTable)
        Dim tTaskRow As DataRow
        Dim tShadowLink As cRelationship

        If pLinks Is Nothing Then Exit Sub
        If pShadowLinks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        For Each mRlShp As cRelationship In pLinks.RelationsList
            Dim tLink As cRelationship = mRlShp
            ' ItemByGUID returns Nothing for a GUID the shadow does not have, and that Nothing is
            ' what marks a link as added.
            tShadowLink = pShadowLinks.ItemByGUID(tLink.globalID)
            If tShadowLink IsNot Nothing Then
                Continue For
            Else 'no link in the shadow schedule exists for this link, so it is new
                tTaskRow = pTable.NewRow
                tTaskRow("LinkID") = tLink.ID
                tTaskRow("GUID") = tLink.globalID
                ' PredID and PredGUID come from the Predecessor object here, whereas AddLinks uses
                ' PredecessorID. Both columns refuse DBNull.
                tTaskRow("PredID") = tLink.Predecessor.ID
                tTaskRow("PredGUID") = tLink.Predecessor.globalID
                tTaskRow("SuccID") = tLink.Successor.ID
                tTaskRow("SuccGUID") = tLink.Successor.globalID
                tTaskRow("LinkType") = tLink.RelationShipTypeName
                ' LagDays fills the Int64 LinkLag column. AddLinks stores RelationshipLag instead,
                ' while the added, deleted and modified tables all store LagDays.
                tTaskRow("LinkLag") = tLink.LagDays

                ' LinkID is a String column and the primary key. The link ID is converted to text
                ' on assignment and must be unique within the table.
                pTable.Rows.Add(tTaskRow)
            End If
        Next mRlShp


    End Sub

    ''' <summary>
    ''' Lists shadow relationships whose GUID no longer exists in the current project. The lookup
    ''' goes to mProject.Relationships, which InitializeData also passes as pLinks, so pLinks serves
    ''' only as the Nothing guard.
    ''' </summary>
    Public Sub AddLinksDeleted(ByRef pLinks As colRelationships, ByVal pShadowLinks As colRelationships, ByVal pDataSet As DataSet, ByRef pTable As DataTable)
        Dim tTaskRow As DataRow
        Dim tLink As cRelationship

        If pLinks Is Nothing Then Exit Sub
        If pShadowLinks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        For Each mRlShp As cRelationship In pShadowLinks.RelationsList
            Dim tShadowLink As cRelationship = mRlShp
            ' A non-Nothing result means the link survived the meeting. It is skipped here and may
            ' appear in LinksModified instead.
            tLink = mProject.Relationships.ItemByGUID(tShadowLink.globalID)
            If tLink IsNot Nothing Then
                Continue For
            Else 'no link in the current schedule exists for this shadow link, so the link is deleted
                tTaskRow = pTable.NewRow
                ' Every value comes from the shadow link, because no current link exists. The
                ' shadow link's Predecessor and Successor must both be set.
                tTaskRow("LinkID") = tShadowLink.ID
                tTaskRow("GUID") = tShadowLink.globalID
                tTaskRow("PredID") = tShadowLink.Predecessor.ID
                tTaskRow("PredGUID") = tShadowLink.Predecessor.globalID
                tTaskRow("SuccID") = tShadowLink.Successor.ID
                tTaskRow("SuccGUID") = tShadowLink.Successor.globalID
                tTaskRow("LinkType") = tShadowLink.RelationShipTypeName
                tTaskRow("LinkLag") = tShadowLink.LagDays

                pTable.Rows.Add(tTaskRow)
            End If
        Next mRlShp
    End Sub

    ''' <summary>
    ''' add links that have modified their type or their lag times
    ''' </summary>
    ''' <param name="pLinks">the table of links on the end of meeting state that are the same in the shadow schedule.  the type and/or lag tme changed</param>
    ''' <param name="pShadowLinks">the shadow schedule table of predecessors/successors</param>
    ''' <param name="pDataSet"> the data structure</param>
    ''' <param name="pTable">the data structure</param>
    ''' <remarks>pick up only existing links tha have had changes [not the added or deleted]</remarks>
    Public Sub AddLinksModified(ByRef pLinks As colRelationships, ByVal pShadowLinks As colRelationships, ByVal pDataSet As DataSet, ByRef pTable As DataTable)
        Dim tTaskRow As DataRow
        Dim tShadowLink As cRelationship

        If pLinks Is Nothing Then Exit Sub
        If pShadowLinks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        For Each mRlShp As cRelationship In pLinks.RelationsList
            ' A VB local declared inside a loop without an initializer keeps its value from the
            ' previous pass. That is why xChange is reset to False before each comparison below.
            Dim xChange As Boolean
            Dim tLink As cRelationship = mRlShp
            tShadowLink = pShadowLinks.ItemByGUID(tLink.globalID)
            If tShadowLink IsNot Nothing Then 'link is still a valid link in the schedule....might have changed from the shadow, so look at the differences
                xChange = False
                ' Lag is tested first, and ElseIf skips the type test once the lag differs; either
                ' difference alone marks the link as changed. For example, a shadow lag of 2 and a
                ' current lag of 5 with the same type give a row with LinkLag 5 and ShadowLinkLag
                ' 2.
                If tShadowLink.LagDays <> tLink.LagDays Then
                    xChange = True
                ElseIf tShadowLink.RelationShipType <> tLink.RelationShipType Then
                    xChange = True
                End If
                If xChange Then
                    tTaskRow = pTable.NewRow
                    tTaskRow("LinkID") = tLink.ID
                    tTaskRow("GUID") = tLink.globalID
                    tTaskRow("PredID") = tLink.Predecessor.ID
                    tTaskRow("PredGUID") = tLink.Predecessor.globalID
                    tTaskRow("SuccID") = tLink.Successor.ID
                    tTaskRow("SuccGUID") = tLink.Successor.globalID
                    tTaskRow("LinkType") = tLink.RelationShipTypeName
                    tTaskRow("LinkLag") = tLink.LagDays

                    ' Only type and lag have shadow columns. Predecessor and successor come from
                    ' the current link, and a change of endpoints alone does not mark a link as
                    ' modified.
                    tTaskRow("ShadowLinkType") = tShadowLink.RelationShipTypeName
                    tTaskRow("ShadowLinkLag") = tShadowLink.LagDays

                    pTable.Rows.Add(tTaskRow)
                End If
            End If
        Next mRlShp
    End Sub

    ''' <summary>
    ''' Lists shadow bands whose GUID is not found in the current band collection. Rows get
    ''' identity, level, property GUID, span and parent, but RowID and the Tasks, SubBands and Notes
    ''' counts stay null. The method returns early when pBands or pTable is Nothing.
    ''' </summary>
    Private Sub AddBandsDeleted(ByVal pBands As colBands, ByVal pShadowBands As colBands, ByVal pDataSet As DataSet, ByVal pTable As DataTable)
        Dim tBandRow As DataRow
        Dim tBand As cBand

        If pBands Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        For Each myBand As cBand In pShadowBands.BandList
            Dim tShadowBand As cBand = myBand
            ' pBands.Item is called with a GUID, as in AddBandsAdded, so a band counts as deleted
            ' only when its GUID is gone, not when its ID or name changed.
            tBand = pBands.Item(tShadowBand.globalID)
            If tBand IsNot Nothing Then
                Continue For
            Else 'no Band in the shadow schedule band table exists, so the band is deleted
                tBandRow = pTable.NewRow
                tBandRow("BandID") = tShadowBand.ID
                tBandRow("BandName") = tShadowBand.Name
                tBandRow("BandGUID") = tShadowBand.globalID
                tBandRow("BandLevel") = tShadowBand.Level
                ' Properties must be set on every deleted band, because its globalID is read
                ' without a check.
                tBandRow("BandPropertyGUID") = tShadowBand.Properties.globalID
                ' Start and Finish refuse DBNull in the band schema, so the shadow band's
                ' SpanStart and SpanEnd must supply dates.
                tBandRow("Start") = tShadowBand.SpanStart
                tBandRow("Finish") = tShadowBand.SpanEnd
                tBandRow("SpanDays") = tShadowBand.SpanDays
                If tShadowBand.ParentBand IsNot Nothing Then
                    tBandRow("ParentID") = tShadowBand.ParentBand.ID
                End If

                pTable.Rows.Add(tBandRow)
            End If
        Next myBand
    End Sub

    ''' <summary>
    ''' Lists shadow tasks whose ID has no task in the current collection. It mirrors
    ''' AddActivitiesAdded with the two collections swapped. Values come from the shadow cTask,
    ''' using the same date, duration type and float conversions. The method returns early when
    ''' pTasks or pTable is Nothing.
    ''' </summary>
    Private Sub AddActivitiesDeleted(ByVal pTasks As colTasks, ByVal pShadowTasks As colTasks, ByVal pDataSet As DataSet, ByVal pTable As DataTable)
        Dim tTaskRow As DataRow
        Dim tTask As cTask

        If pTasks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub


        For Each myTask As cTask In pShadowTasks.TaskList
            Dim tShadowTask As cTask = myTask
            ' Looks the ID up in the current collection; Nothing means the task was removed during
            ' the meeting.
            tTask = pTasks.Item(tShadowTask.ID)
            If tTask IsNot Nothing Then
                Continue For
            Else 'no task in the shadow schedule task table exists, so the tasks are deleted
                tTaskRow = pTable.NewRow
                tTaskRow("TaskID") = tShadowTask.ID
                tTaskRow("Name") = tShadowTask.Name
                tTaskRow("GUID") = tShadowTask.globalID
                tTaskRow("ActivityID") = tShadowTask.ActivityID
                ' Summary shadow tasks leave the band fields null. Other shadow tasks need a Band
                ' and a ChartRow, and their BandID must be a row of ShadowBands because of the
                ' ActivitiesDeletedTaskBand relation.
                If tShadowTask.Summary = False Then
                    tTaskRow("BandID") = tShadowTask.Band.ID
                    tTaskRow("BandName") = tShadowTask.BandName
                    tTaskRow("BandSpanStart") = tShadowTask.BandSpanStart
                    tTaskRow("BandSpanEnd") = tShadowTask.BandSpanEnd
                    tTaskRow("BandSpanDays") = tShadowTask.BandSpanDays
                    tTaskRow("RowID") = tShadowTask.ChartRow.ID
                End If

                tTaskRow("Start") = tShadowTask.Start.Date
                tTaskRow("Finish") = tShadowTask.Finish.Date
                Dim lSpanDuration As Long = tShadowTask.Duration
                tTaskRow("Duration") = tShadowTask.DurationDays
                If tShadowTask.DurationType = eDurationType.SpanTime Then
                    tTaskRow("DurationType") = "Cal Days"
                Else
                    tTaskRow("DurationType") = "Work Days"
                End If
                tTaskRow("DurationComplete") = tShadowTask.DurationCompleteDays
                tTaskRow("DurationRemaining") = tShadowTask.DurationRemainingDays

                ' Zero remaining days or a Single.MaxValue float both give 0 in TotalFloat;
                ' otherwise the shadow task's own float is kept.
                If tShadowTask.DurationRemainingDays = 0.0 Then
                    tTaskRow("TotalFloat") = 0.0F
                Else
                    If tShadowTask.TotalFloat = Single.MaxValue Then
                        tTaskRow("TotalFloat") = 0.0F
                    Else
                        tTaskRow("TotalFloat") = tShadowTask.TotalFloat
                    End If
                End If
                tTaskRow("Modified") = tShadowTask.Modified
                tTaskRow("ModifiedNote") = tShadowTask.ModifiedNote

                pTable.Rows.Add(tTaskRow)
            End If
        Next myTask
    End Sub

#Region "Properties (Get/Set)"
    ''' <summary>
    ''' Nothing when the project had no shadow project at construction. The setter only replaces the
    ''' field; the tables held in the other fields are not moved into the new DataSet.
    ''' </summary>
    Public Property ShadowDataSet() As DataSet
        Get
            Return mShadawDataSet
        End Get
        Set(ByVal Value As DataSet)
            mShadawDataSet = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter changes only this field. The DataSet keeps the table that InitializeData added,
    ''' and the join queries that read this field run only during construction.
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
    ''' Same column schema as Tasks, because CreateTableTasks built it.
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
    ''' Holds the two rows written by AddProjects: 1 for the current project and 2 for the shadow.
    ''' </summary>
    Public Property TableProjects() As DataTable
        Get
            Return mTableProjects
        End Get
        Set(ByVal Value As DataTable)
            mTableProjects = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Writes two rows: ProjectID 1 for the master project and ProjectID 2 for the shadow. The
    ''' three Nothing checks all run before either row is built, so the method writes both rows or
    ''' neither.
    ''' </summary>
    Public Sub AddProjects(ByRef pMasterProject As cDalreliaProject, ByVal pShadowProject As cDalreliaProject, ByRef pTable As DataTable)
        Dim tTaskRow As DataRow

        If pMasterProject Is Nothing Then Exit Sub
        If pShadowProject Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        With pMasterProject
            tTaskRow = pTable.NewRow
            ' ProjectID is fixed rather than taken from the project, so the key only tells the two
            ' states apart. Calling this method again on the same table hits the primary key and
            ' raises a ConstraintException.
            tTaskRow("ProjectID") = 1
            tTaskRow("ProjectName") = .Name
            tTaskRow("ProjectGUID") = .globalID

            ' ProjectStart and ProjectFinish refuse DBNull. If a start or end day is missing, the
            ' field stays null and Rows.Add below raises NoNullAllowedException, so both days are
            ' in effect required.
            If Not (.ProjectStartDay Is Nothing) Then _
                tTaskRow("ProjectStart") = .ProjectStartDay.DayDate
            If Not (.ProjectEndDay Is Nothing) Then _
                tTaskRow("ProjectFinish") = .ProjectEndDay.DayDate
            ' ProjectUpdate accepts DBNull, so a project without an update day simply leaves it
            ' empty.
            If Not (.ProjectUpdateDay Is Nothing) Then _
                tTaskRow("ProjectUpdate") = .ProjectModifiedDate
            pTable.Rows.Add(tTaskRow)
        End With

        With pShadowProject
            tTaskRow = pTable.NewRow
            ' The shadow project is written with the same fields, so the rows for the two states
            ' line up column for column.
            tTaskRow("ProjectID") = 2
            tTaskRow("ProjectName") = .Name
            tTaskRow("ProjectGUID") = .globalID

            If Not (.ProjectStartDay Is Nothing) Then _
                tTaskRow("ProjectStart") = .ProjectStartDay.DayDate
            If Not (.ProjectEndDay Is Nothing) Then _
                tTaskRow("ProjectFinish") = .ProjectEndDay.DayDate
            If Not (.ProjectUpdateDay Is Nothing) Then _
                tTaskRow("ProjectUpdate") = .ProjectModifiedDate
            pTable.Rows.Add(tTaskRow)
        End With

    End Sub

    ''' <summary>
    ''' Copies every band of a collection into a band table; it is used for both Bands and
    ''' ShadowBands. Count columns are filled only when their collection exists, and ParentID only
    ''' for nested bands. BandPropertyGUID and RowID are left null. The method must run before the
    ''' matching AddTasks, whose rows point at these BandIDs through a relation.
    ''' </summary>
    Public Sub AddBands(ByRef pBands As colBands, ByRef pTable As DataTable)
        Dim tBandRow As DataRow
        If pBands Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        For Each myBand As cBand In pBands.BandList
            Dim tBand As cBand = myBand
            tBandRow = pTable.NewRow
            tBandRow("BandID") = tBand.ID
            tBandRow("BandName") = tBand.Name
            tBandRow("BandGUID") = tBand.globalID
            tBandRow("BandLevel") = tBand.Level
            ' Start and Finish refuse DBNull, so every band needs span start and end values.
            tBandRow("Start") = tBand.SpanStart
            tBandRow("Finish") = tBand.SpanEnd
            tBandRow("SpanDays") = tBand.SpanDays
            If tBand.Tasks IsNot Nothing Then
                tBandRow("Tasks") = tBand.Tasks.Count
            End If
            If tBand.SubBands IsNot Nothing Then
                tBandRow("SubBands") = tBand.SubBands.Count
            End If
            If tBand.BandNotes IsNot Nothing Then
                tBandRow("Notes") = tBand.BandNotes.Count
            End If
            If tBand.ParentBand IsNot Nothing Then
                tBandRow("ParentID") = tBand.ParentBand.ID
            End If

            ' BandID is the primary key and the parent side of the task relations, so a duplicate
            ' band ID raises a ConstraintException here.
            pTable.Rows.Add(tBandRow)
        Next myBand
    End Sub

    ''' <summary>
    ''' Copies every relationship of a collection into a link table, for both the current and the
    ''' shadow schedule. It stores PredecessorID and SuccessorID directly and uses RelationshipLag
    ''' as the lag. The change tables instead read IDs from the linked task objects and use LagDays.
    ''' </summary>
    Public Sub AddLinks(ByRef pLinks As colRelationships, ByRef pTable As DataTable)
        Dim tLinkRow As DataRow

        If pLinks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        For Each mRlShp As cRelationship In pLinks.RelationsList
            Dim tLink As cRelationship = mRlShp
            tLinkRow = pTable.NewRow
            tLinkRow("LinkID") = tLink.ID
            tLinkRow("GUID") = tLink.globalID
            tLinkRow("PredID") = tLink.PredecessorID
            ' PredGUID is written only when a Predecessor object is present, but the column
            ' refuses DBNull, so Rows.Add raises NoNullAllowedException for a link without one.
            ' Successor must be set, because its GUID is read without a check.
            If Not (tLink.Predecessor Is Nothing) Then _
                tLinkRow("PredGUID") = tLink.Predecessor.globalID
            tLinkRow("SuccID") = tLink.SuccessorID
            tLinkRow("SuccGUID") = tLink.Successor.globalID
            tLinkRow("LinkType") = tLink.RelationShipTypeName
            tLinkRow("LinkLag") = tLink.RelationshipLag

            pTable.Rows.Add(tLinkRow)
        Next mRlShp
    End Sub


    ''' <summary>
    ''' Copies every task of a collection into a table with the task schema, for both Tasks and
    ''' ShadowTasks. Dates are cut to .Date, so time of day never reaches the tables and the early
    ''' and delay comparisons work in whole days. Summary tasks leave the band fields null. For
    ''' other tasks, Band.ID must already be in the band table that the relation links to.
    ''' </summary>
    Public Sub AddTasks(ByRef pTasks As colTasks, ByRef pTable As DataTable)

        Dim tTaskRow As DataRow

        If pTasks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        For Each myTask As cTask In pTasks.TaskList
            Dim tTask As cTask = myTask
            tTaskRow = pTable.NewRow
            tTaskRow("TaskID") = tTask.ID
            tTaskRow("Name") = tTask.Name
            tTaskRow("GUID") = tTask.globalID
            tTaskRow("ActivityID") = tTask.ActivityID
            ' Non-summary tasks need Band and ChartRow objects, which are read without checks.
            If tTask.Summary = False Then
                tTaskRow("BandID") = tTask.Band.ID
                tTaskRow("BandName") = tTask.BandName
                tTaskRow("BandSpanStart") = tTask.BandSpanStart.Date
                tTaskRow("BandSpanEnd") = tTask.BandSpanEnd.Date
                tTaskRow("BandSpanDays") = tTask.BandSpanDays
                tTaskRow("RowID") = tTask.ChartRow.ID
            End If
            ' .Date drops the time. For example, 15 March at 17:00 is stored as 15 March at 00:00,
            ' so two finishes on the same day compare equal in the activity joins.
            tTaskRow("Start") = tTask.Start.Date
            tTaskRow("Finish") = tTask.Finish.Date
            ' Reading Duration first stores the duration of the task's span under its present
            ' duration type (a type change leaves the stored one behind), which the days read.
            Dim lSpanDuration As Long = tTask.Duration
            tTaskRow("Duration") = tTask.DurationDays
            ' The type is read through myTask, the same object as tTask. SpanTime gives Cal Days
            ' and every other type gives Work Days.
            If myTask.DurationType = eDurationType.SpanTime Then
                tTaskRow("DurationType") = "Cal Days"
            Else
                tTaskRow("DurationType") = "Work Days"
            End If
            tTaskRow("DurationComplete") = tTask.DurationCompleteDays
            tTaskRow("DurationRemaining") = tTask.DurationRemainingDays
            ' The Updated columns take ActualStart and ActualFinish, while the Actual columns take
            ' ReportedStart and ReportedFinish. The column names do not match the property names,
            ' so check the mapping before adding a report field.
            tTaskRow("UpdatedStart") = tTask.ActualStart.Date
            tTaskRow("UpdatedFinish") = tTask.ActualFinish.Date
            tTaskRow("EarlyStart") = tTask.EarlyStart.Date
            tTaskRow("EarlyFinish") = tTask.EarlyFinish.Date
            tTaskRow("LateStart") = tTask.LateStart.Date
            tTaskRow("LateFinish") = tTask.LateFinish.Date
            tTaskRow("ActualStart") = tTask.ReportedStart.Date
            tTaskRow("ActualFinish") = tTask.ReportedFinish.Date
            tTaskRow("Critical") = tTask.Critical
            ' TotalSlack, not TotalFloat, fills the TotalFloat column, and Single.MaxValue is
            ' stored as 0. The early and delay reports read this column for both schedules.
            If tTask.TotalSlack = Single.MaxValue Then
                tTaskRow("TotalFloat") = 0.0F
            Else
                tTaskRow("TotalFloat") = tTask.TotalSlack
            End If
            tTaskRow("Modified") = tTask.Modified
            tTaskRow("ModifiedNote") = tTask.ModifiedNote
            tTaskRow("Impacted") = tTask.ImpactedTask
            tTaskRow("Restricted") = tTask.UserRestricted
            tTaskRow("Frozen") = tTask.Frozen
            tTaskRow("PredTasks") = tTask.Predecessors.Count
            tTaskRow("SuccTasks") = tTask.Successors.Count
            tTaskRow("Milestone") = tTask.Milestone
            tTaskRow("Summary") = tTask.Summary
            tTaskRow("PlannedValue") = tTask.PlannedTaskValue
            tTaskRow("EarnedValue") = tTask.EarnedTaskValue
            tTaskRow("ActualCost") = tTask.ActualTaskCost
            ' Any accrual method not listed falls through to On Complete, the same text as
            ' Complete, so the report cannot tell the two apart.
            Select Case tTask.AccrualMethod
                Case eAccrualMethod.Start
                    tTaskRow("AccrualMethod") = "On Start"
                Case eAccrualMethod.Complete
                    tTaskRow("AccrualMethod") = "On Complete"
                Case eAccrualMethod.HalfComplete
                    tTaskRow("AccrualMethod") = "On 1/2 Complete"
                Case eAccrualMethod.PercentComplete
                    tTaskRow("AccrualMethod") = "On % Complete"
                Case Else
                    tTaskRow("AccrualMethod") = "On Complete"
            End Select
            tTaskRow("Constrained") = tTask.Constrained
            tTaskRow("ConstrainDate") = tTask.ConstraintDate
            tTaskRow("ConstrainType") = tTask.ConstraintType
            ' Properties, ResourceAssignments and TaskCalendar are stored through ToString, so
            ' these columns hold whatever text those classes produce. None of the three may be
            ' Nothing.
            tTaskRow("PropertyClass") = tTask.Properties.ToString
            ' A missing search code writes a single space to both name and value rather than
            ' DBNull, so reports show blank text. The same rule repeats for codes 1 to 6.
            If tTask.TaskSearchCode1 IsNot Nothing Then
                tTaskRow("Code1Name") = tTask.TaskSearchCode1.Name
                tTaskRow("Code1Value") = tTask.TaskSearchCode1.Value
            Else
                tTaskRow("Code1Name") = " "
                tTaskRow("Code1Value") = " "
            End If
            If tTask.TaskSearchCode2 IsNot Nothing Then
                tTaskRow("Code2Name") = tTask.TaskSearchCode2.Name
                tTaskRow("Code2Value") = tTask.TaskSearchCode2.Value
            Else
                tTaskRow("Code2Name") = " "
                tTaskRow("Code2Value") = " "
            End If
            If tTask.TaskSearchCode3 IsNot Nothing Then
                tTaskRow("Code3Name") = tTask.TaskSearchCode3.Name
                tTaskRow("Code3Value") = tTask.TaskSearchCode3.Value
            Else
                tTaskRow("Code3Name") = " "
                tTaskRow("Code3Value") = " "
            End If
            If tTask.TaskSearchCode4 IsNot Nothing Then
                tTaskRow("Code4Name") = tTask.TaskSearchCode4.Name
                tTaskRow("Code4Value") = tTask.TaskSearchCode4.Value
            Else
                tTaskRow("Code4Name") = " "
                tTaskRow("Code4Value") = " "
            End If
            If tTask.TaskSearchCode5 IsNot Nothing Then
                tTaskRow("Code5Name") = tTask.TaskSearchCode5.Name
                tTaskRow("Code5Value") = tTask.TaskSearchCode5.Value
            Else
                tTaskRow("Code5Name") = " "
                tTaskRow("Code5Value") = " "
            End If
            If tTask.TaskSearchCode6 IsNot Nothing Then
                tTaskRow("Code6Name") = tTask.TaskSearchCode6.Name
                tTaskRow("Code6Value") = tTask.TaskSearchCode6.Value
            Else
                tTaskRow("Code6Name") = " "
                tTaskRow("Code6Value") = " "
            End If
            tTaskRow("Resources") = tTask.ResourceAssignments.ToString
            tTaskRow("Calendar") = tTask.TaskCalendar.ToString
            tTaskRow("Outline") = tTask.MspOutlineNumber()
            ' TaskNotes must be set, because its Count is read without a check; the Predecessors
            ' and Successors counts above need the same.
            tTaskRow("Notes") = tTask.TaskNotes.Count

            ' The TaskID primary key rejects a second task with the same ID, and the band relation
            ' rejects a BandID that is not in the band table.
            pTable.Rows.Add(tTaskRow)
        Next myTask
    End Sub

    ''' <summary>
    ''' Defines the early-activity columns: the current task's identity, band and timing fields, the
    ''' shadow task's timing fields, and the computed DaysEarly and DurationChange. Column names
    ''' must match those AddActivitiesEarly writes. BandID must also match the name the
    ''' ActivitiesEarlyTaskBand relation uses in InitializeData.
    ''' </summary>
    Private Sub CreateTableActivitiesEarly(ByRef pDataSet As DataSet, ByRef pTable As DataTable)
        Dim tTaskId As DataColumn = New DataColumn("TaskID", GetType(Int64))
        Dim tTaskName As DataColumn = New DataColumn("Name", GetType(System.String))
        Dim tTaskGUID As DataColumn = New DataColumn("GUID", GetType(System.String))
        Dim tActivityID As DataColumn = New DataColumn("ActivityID", GetType(System.String))
        Dim tBandID As DataColumn = New DataColumn("BandID", GetType(Int64))
        Dim tBandName As DataColumn = New DataColumn("BandName", GetType(System.String))
        Dim tBandSpanStart As DataColumn = New DataColumn("BandSpanStart", GetType(System.DateTime))
        Dim tBandSpanEnd As DataColumn = New DataColumn("BandSpanEnd", GetType(System.DateTime))
        Dim tBandSpanDays As DataColumn = New DataColumn("BandSpanDays", GetType(System.Int32))
        Dim tRowID As DataColumn = New DataColumn("RowID", GetType(Int64))
        Dim tDaysEarly As DataColumn = New DataColumn("DaysEarly", GetType(System.Int32))
        Dim tDurationChange As DataColumn = New DataColumn("DurationChange", GetType(System.Int32))
        Dim tTaskStart As DataColumn = New DataColumn("Start", GetType(System.DateTime))
        Dim tTaskFinish As DataColumn = New DataColumn("Finish", GetType(System.DateTime))
        Dim tdurationTask As DataColumn = New DataColumn("Duration", GetType(System.Single))
        Dim tdurationType As DataColumn = New DataColumn("DurationType", GetType(System.String))
        Dim tdurationComplete As DataColumn = New DataColumn("DurationComplete", GetType(System.Double))
        Dim tdurationRemaining As DataColumn = New DataColumn("DurationRemaining", GetType(System.Double))
        Dim ttotalFloat As DataColumn = New DataColumn("TotalFloat", GetType(System.Double))
        Dim tModified As DataColumn = New DataColumn("Modified", GetType(System.DateTime))
        Dim tModifiedNote As DataColumn = New DataColumn("ModifiedNote", GetType(System.String))

        Dim tShadowTaskStart As DataColumn = New DataColumn("ShadowStart", GetType(System.DateTime))
        Dim tShadowTaskFinish As DataColumn = New DataColumn("ShadowFinish", GetType(System.DateTime))
        Dim tShadowdurationTask As DataColumn = New DataColumn("ShadowDuration", GetType(System.Single))
        Dim tShadowdurationType As DataColumn = New DataColumn("ShadowDurationType", GetType(System.String))
        Dim tShadowdurationComplete As DataColumn = New DataColumn("ShadowDurationComplete", GetType(System.Double))
        Dim tShadowdurationRemaining As DataColumn = New DataColumn("ShadowDurationRemaining", GetType(System.Double))
        Dim tShadowtotalFloat As DataColumn = New DataColumn("ShadowTotalFloat", GetType(System.Double))


        ' TaskID is not null, unique and, below, the primary key. AutoIncrement is off because the
        ' value comes from the task.
        tTaskId.ReadOnly = True
        tTaskId.Caption = "Task#"
        tTaskId.AllowDBNull = False
        tTaskId.Unique = True
        tTaskId.AutoIncrement = False

        tTaskName.Caption = "Name"
        tTaskName.ReadOnly = False
        tTaskName.AllowDBNull = False
        tTaskName.Unique = False

        tTaskGUID.Caption = "GUID"
        tTaskGUID.ReadOnly = True
        tTaskGUID.AllowDBNull = True
        tTaskGUID.Unique = False

        tActivityID.Caption = "ActivityID"
        tActivityID.ReadOnly = False
        tActivityID.AllowDBNull = True
        tActivityID.Unique = False

        ' BandID accepts DBNull for summary tasks and is Int64 like Bands.BandID. A DataRelation
        ' needs parent and child columns of the same type.
        tBandID.ReadOnly = True
        tBandID.Caption = "Band ID"
        tBandID.AllowDBNull = True
        tBandID.Unique = False
        tBandID.AutoIncrement = False

        tBandName.Caption = "Band Name"
        tBandName.ReadOnly = False
        tBandName.AllowDBNull = True
        tBandName.Unique = False

        tBandSpanStart.ReadOnly = True
        tBandSpanStart.Caption = "Band Start"
        tBandSpanStart.AllowDBNull = True
        tBandSpanStart.Unique = False
        tBandSpanStart.AutoIncrement = False
        ' DateTimeMode Local marks stored dates as local time, which governs how they are written
        ' when the DataSet is serialized or written as XML.
        tBandSpanStart.DateTimeMode = DataSetDateTime.Local

        tBandSpanEnd.ReadOnly = True
        tBandSpanEnd.Caption = "Band End"
        tBandSpanEnd.AllowDBNull = True
        tBandSpanEnd.Unique = False
        tBandSpanEnd.AutoIncrement = False
        tBandSpanEnd.DateTimeMode = DataSetDateTime.Local

        tBandSpanDays.ReadOnly = True
        tBandSpanDays.Caption = "Band Span Days"
        tBandSpanDays.AllowDBNull = True
        tBandSpanDays.Unique = False
        tBandSpanDays.AutoIncrement = False

        tRowID.ReadOnly = True
        tRowID.Caption = "RowID"
        tRowID.AllowDBNull = True
        tRowID.Unique = False
        tRowID.AutoIncrement = False

        ' DaysEarly and DurationChange are Int32. The values are whole days after the
        ' TimeSpan.Days and Single-to-Int32 conversions in AddActivitiesEarly.
        tDaysEarly.Caption = "Days Early"
        tDaysEarly.AllowDBNull = True
        tDaysEarly.Unique = False
        tDaysEarly.AutoIncrement = False

        tDurationChange.Caption = "Duration Change"
        tDurationChange.AllowDBNull = True
        tDurationChange.Unique = False
        tDurationChange.AutoIncrement = False


        ' Start and Finish refuse DBNull. Every row reaching this table has them, because the join
        ' reads them as DateTime.
        tTaskStart.ReadOnly = True
        tTaskStart.Caption = "Start"
        tTaskStart.AllowDBNull = False
        tTaskStart.Unique = False
        tTaskStart.AutoIncrement = False
        tTaskStart.DateTimeMode = DataSetDateTime.Local

        tTaskFinish.ReadOnly = True
        tTaskFinish.Caption = "Finish"
        tTaskFinish.AllowDBNull = False
        tTaskFinish.Unique = False
        tTaskFinish.AutoIncrement = False

        tdurationTask.ReadOnly = True
        tdurationTask.Caption = "Duration"
        tdurationTask.AllowDBNull = True
        tdurationTask.Unique = False
        tdurationTask.AutoIncrement = False

        tdurationType.ReadOnly = True
        tdurationType.Caption = "Dur Type"
        tdurationType.AllowDBNull = True
        tdurationType.Unique = False
        tdurationType.AutoIncrement = False

        tdurationComplete.ReadOnly = True
        tdurationComplete.Caption = "Duration Complete"
        tdurationComplete.AllowDBNull = True
        tdurationComplete.Unique = False
        tdurationComplete.AutoIncrement = False

        tdurationRemaining.ReadOnly = True
        tdurationRemaining.Caption = "Duration Remaining"
        tdurationRemaining.AllowDBNull = True
        tdurationRemaining.Unique = False
        tdurationRemaining.AutoIncrement = False

        ttotalFloat.ReadOnly = True
        ttotalFloat.Caption = "Total Float"
        ttotalFloat.AllowDBNull = True
        ttotalFloat.Unique = False
        ttotalFloat.AutoIncrement = False

        ' Modified and ModifiedNote are left writable, unlike the timing columns, which become
        ' ReadOnly once a row is in the table.
        tModified.Caption = "Modified"
        tModified.AllowDBNull = True
        tModified.Unique = False
        tModified.AutoIncrement = False
        tModified.DateTimeMode = DataSetDateTime.Local

        tModifiedNote.Caption = "Modified Note"
        tModifiedNote.ReadOnly = False
        tModifiedNote.AllowDBNull = True
        tModifiedNote.Unique = False

        tShadowTaskStart.Caption = "Shadow Start"
        tShadowTaskStart.AllowDBNull = False
        tShadowTaskStart.Unique = False
        tShadowTaskStart.AutoIncrement = False
        tShadowTaskStart.DateTimeMode = DataSetDateTime.Local

        tShadowTaskFinish.ReadOnly = True
        tShadowTaskFinish.Caption = "Shadow Finish"
        tShadowTaskFinish.AllowDBNull = False
        tShadowTaskFinish.Unique = False
        tShadowTaskFinish.AutoIncrement = False
        tShadowTaskFinish.DateTimeMode = DataSetDateTime.Local

        tShadowdurationTask.ReadOnly = True
        tShadowdurationTask.Caption = "Shadow Duration"
        tShadowdurationTask.AllowDBNull = True
        tShadowdurationTask.Unique = False
        tShadowdurationTask.AutoIncrement = False

        tShadowdurationType.ReadOnly = True
        tShadowdurationType.Caption = "Shadow Dur Type"
        tShadowdurationType.AllowDBNull = True
        tShadowdurationType.Unique = False
        tShadowdurationType.AutoIncrement = False

        tShadowdurationComplete.ReadOnly = True
        tShadowdurationComplete.Caption = "Shadow Duration Complete"
        tShadowdurationComplete.AllowDBNull = True
        tShadowdurationComplete.Unique = False
        tShadowdurationComplete.AutoIncrement = False

        tShadowdurationRemaining.ReadOnly = True
        tShadowdurationRemaining.Caption = "Shadow Duration Remaining"
        tShadowdurationRemaining.AllowDBNull = True
        tShadowdurationRemaining.Unique = False
        tShadowdurationRemaining.AutoIncrement = False

        tShadowtotalFloat.ReadOnly = True
        tShadowtotalFloat.Caption = "Shadow Total Float"
        tShadowtotalFloat.AllowDBNull = True
        tShadowtotalFloat.Unique = False
        tShadowtotalFloat.AutoIncrement = False

        ' The array order sets the default column order for bound reports and puts TaskID first,
        ' which the PrimaryKey line depends on.
        pTable.Columns.AddRange(New DataColumn() _
        {tTaskId, tTaskName, tTaskStart, tTaskFinish, tdurationTask, tDaysEarly _
        , tDurationChange, ttotalFloat, tShadowTaskStart, tShadowTaskFinish _
        , tShadowdurationTask, tActivityID, tdurationType, tdurationComplete _
        , tdurationRemaining, tShadowdurationType, tShadowdurationComplete _
        , tShadowdurationRemaining, tShadowtotalFloat, tModified, tModifiedNote _
        , tBandID, tBandName, tBandSpanStart, tBandSpanEnd, tBandSpanDays, tRowID, tTaskGUID})

        ' Columns(0) is TaskID only because it leads the AddRange array; reordering the array
        ' would move the key.
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}
    End Sub

    ''' <summary>
    ''' Same layout as the early table, with DaysDelay in place of DaysEarly, so the two reports
    ''' differ by that one column.
    ''' </summary>
    Private Sub CreateTableActivitiesDelay(ByRef pDataSet As DataSet, ByRef pTable As DataTable)
        Dim tTaskId As DataColumn = New DataColumn("TaskID", GetType(Int64))
        Dim tTaskName As DataColumn = New DataColumn("Name", GetType(System.String))
        Dim tTaskGUID As DataColumn = New DataColumn("GUID", GetType(System.String))
        Dim tActivityID As DataColumn = New DataColumn("ActivityID", GetType(System.String))
        Dim tBandID As DataColumn = New DataColumn("BandID", GetType(Int64))
        Dim tBandName As DataColumn = New DataColumn("BandName", GetType(System.String))
        Dim tBandSpanStart As DataColumn = New DataColumn("BandSpanStart", GetType(System.DateTime))
        Dim tBandSpanEnd As DataColumn = New DataColumn("BandSpanEnd", GetType(System.DateTime))
        Dim tBandSpanDays As DataColumn = New DataColumn("BandSpanDays", GetType(System.Int32))
        Dim tRowID As DataColumn = New DataColumn("RowID", GetType(Int64))
        ' DaysDelay takes the position DaysEarly holds in the early table's column list.
        Dim tDaysDelay As DataColumn = New DataColumn("DaysDelay", GetType(System.Int32))
        Dim tDurationChange As DataColumn = New DataColumn("DurationChange", GetType(System.Int32))
        Dim tTaskStart As DataColumn = New DataColumn("Start", GetType(System.DateTime))
        Dim tTaskFinish As DataColumn = New DataColumn("Finish", GetType(System.DateTime))
        Dim tdurationTask As DataColumn = New DataColumn("Duration", GetType(System.Single))
        Dim tdurationType As DataColumn = New DataColumn("DurationType", GetType(System.String))
        Dim tdurationComplete As DataColumn = New DataColumn("DurationComplete", GetType(System.Double))
        Dim tdurationRemaining As DataColumn = New DataColumn("DurationRemaining", GetType(System.Double))
        Dim ttotalFloat As DataColumn = New DataColumn("TotalFloat", GetType(System.Double))
        Dim tModified As DataColumn = New DataColumn("Modified", GetType(System.DateTime))
        Dim tModifiedNote As DataColumn = New DataColumn("ModifiedNote", GetType(System.String))

        Dim tShadowTaskStart As DataColumn = New DataColumn("ShadowStart", GetType(System.DateTime))
        Dim tShadowTaskFinish As DataColumn = New DataColumn("ShadowFinish", GetType(System.DateTime))
        Dim tShadowdurationTask As DataColumn = New DataColumn("ShadowDuration", GetType(System.Single))
        Dim tShadowdurationType As DataColumn = New DataColumn("ShadowDurationType", GetType(System.String))
        Dim tShadowdurationComplete As DataColumn = New DataColumn("ShadowDurationComplete", GetType(System.Double))
        Dim tShadowdurationRemaining As DataColumn = New DataColumn("ShadowDurationRemaining", GetType(System.Double))
        Dim tShadowtotalFloat As DataColumn = New DataColumn("ShadowTotalFloat", GetType(System.Double))

        tTaskId.ReadOnly = True
        tTaskId.Caption = "Task#"
        tTaskId.AllowDBNull = False
        tTaskId.Unique = True
        tTaskId.AutoIncrement = False

        tTaskName.Caption = "Name"
        tTaskName.ReadOnly = False
        tTaskName.AllowDBNull = False
        tTaskName.Unique = False

        tTaskGUID.Caption = "GUID"
        tTaskGUID.ReadOnly = True
        tTaskGUID.AllowDBNull = True
        tTaskGUID.Unique = False

        tActivityID.Caption = "ActivityID"
        tActivityID.ReadOnly = False
        tActivityID.AllowDBNull = True
        tActivityID.Unique = False

        tBandID.ReadOnly = True
        tBandID.Caption = "Band ID"
        tBandID.AllowDBNull = True
        tBandID.Unique = False
        tBandID.AutoIncrement = False

        tBandName.Caption = "Band Name"
        tBandName.ReadOnly = False
        tBandName.AllowDBNull = True
        tBandName.Unique = False

        tBandSpanStart.ReadOnly = True
        tBandSpanStart.Caption = "Band Start"
        tBandSpanStart.AllowDBNull = True
        tBandSpanStart.Unique = False
        tBandSpanStart.AutoIncrement = False
        tBandSpanStart.DateTimeMode = DataSetDateTime.Local

        tBandSpanEnd.ReadOnly = True
        tBandSpanEnd.Caption = "Band End"
        tBandSpanEnd.AllowDBNull = True
        tBandSpanEnd.Unique = False
        tBandSpanEnd.AutoIncrement = False
        tBandSpanEnd.DateTimeMode = DataSetDateTime.Local

        tBandSpanDays.ReadOnly = True
        tBandSpanDays.Caption = "Band Span Days"
        tBandSpanDays.AllowDBNull = True
        tBandSpanDays.Unique = False
        tBandSpanDays.AutoIncrement = False

        tRowID.ReadOnly = True
        tRowID.Caption = "RowID"
        tRowID.AllowDBNull = True
        tRowID.Unique = False
        tRowID.AutoIncrement = False

        tDaysDelay.Caption = "Days Delay"
        tDaysDelay.AllowDBNull = True
        tDaysDelay.Unique = False
        tDaysDelay.AutoIncrement = False

        tDurationChange.Caption = "Duration Change"
        tDurationChange.AllowDBNull = True
        tDurationChange.Unique = False
        tDurationChange.AutoIncrement = False

        tTaskStart.ReadOnly = True
        tTaskStart.Caption = "Start"
        tTaskStart.AllowDBNull = False
        tTaskStart.Unique = False
        tTaskStart.AutoIncrement = False
        tTaskStart.DateTimeMode = DataSetDateTime.Local

        tTaskFinish.ReadOnly = True
        tTaskFinish.Caption = "Finish"
        tTaskFinish.AllowDBNull = False
        tTaskFinish.Unique = False
        tTaskFinish.AutoIncrement = False

        tdurationTask.ReadOnly = True
        tdurationTask.Caption = "Duration"
        tdurationTask.AllowDBNull = True
        tdurationTask.Unique = False
        tdurationTask.AutoIncrement = False

        tdurationType.ReadOnly = True
        tdurationType.Caption = "Dur Type"
        tdurationType.AllowDBNull = True
        tdurationType.Unique = False
        tdurationType.AutoIncrement = False

        tdurationComplete.ReadOnly = True
        tdurationComplete.Caption = "Duration Complete"
        tdurationComplete.AllowDBNull = True
        tdurationComplete.Unique = False
        tdurationComplete.AutoIncrement = False

        tdurationRemaining.ReadOnly = True
        tdurationRemaining.Caption = "Duration Remaining"
        tdurationRemaining.AllowDBNull = True
        tdurationRemaining.Unique = False
        tdurationRemaining.AutoIncrement = False

        ttotalFloat.ReadOnly = True
        ttotalFloat.Caption = "Total Float"
        ttotalFloat.AllowDBNull = True
        ttotalFloat.Unique = False
        ttotalFloat.AutoIncrement = False

        tModified.Caption = "Modified"
        tModified.AllowDBNull = True
        tModified.Unique = False
        tModified.AutoIncrement = False
        tModified.DateTimeMode = DataSetDateTime.Local

        tModifiedNote.Caption = "Modified Note"
        tModifiedNote.ReadOnly = False
        tModifiedNote.AllowDBNull = True
        tModifiedNote.Unique = False

        tShadowTaskStart.ReadOnly = True
        tShadowTaskStart.Caption = "Shadow Start"
        tShadowTaskStart.AllowDBNull = False
        tShadowTaskStart.Unique = False
        tShadowTaskStart.AutoIncrement = False
        tShadowTaskStart.DateTimeMode = DataSetDateTime.Local

        tShadowTaskFinish.ReadOnly = True
        tShadowTaskFinish.Caption = "Shadow Finish"
        tShadowTaskFinish.AllowDBNull = False
        tShadowTaskFinish.Unique = False
        tShadowTaskFinish.AutoIncrement = False
        tShadowTaskFinish.DateTimeMode = DataSetDateTime.Local

        tShadowdurationTask.ReadOnly = True
        tShadowdurationTask.Caption = "Shadow Duration"
        tShadowdurationTask.AllowDBNull = True
        tShadowdurationTask.Unique = False
        tShadowdurationTask.AutoIncrement = False

        tShadowdurationType.ReadOnly = True
        tShadowdurationType.Caption = "Shadow Dur Type"
        tShadowdurationType.AllowDBNull = True
        tShadowdurationType.Unique = False
        tShadowdurationType.AutoIncrement = False

        tShadowdurationComplete.ReadOnly = True
        tShadowdurationComplete.Caption = "Shadow Duration Complete"
        tShadowdurationComplete.AllowDBNull = True
        tShadowdurationComplete.Unique = False
        tShadowdurationComplete.AutoIncrement = False

        tShadowdurationRemaining.ReadOnly = True
        tShadowdurationRemaining.Caption = "Shadow Duration Remaining"
        tShadowdurationRemaining.AllowDBNull = True
        tShadowdurationRemaining.Unique = False
        tShadowdurationRemaining.AutoIncrement = False

        tShadowtotalFloat.ReadOnly = True
        tShadowtotalFloat.Caption = "Shadow Total Float"
        tShadowtotalFloat.AllowDBNull = True
        tShadowtotalFloat.Unique = False
        tShadowtotalFloat.AutoIncrement = False

        pTable.Columns.AddRange(New DataColumn() _
        {tTaskId, tTaskName, tTaskStart, tTaskFinish, tdurationTask, tDaysDelay _
        , tDurationChange, ttotalFloat, tShadowTaskStart, tShadowTaskFinish _
        , tShadowdurationTask, tActivityID, tdurationType, tdurationComplete _
        , tdurationRemaining, tShadowdurationType, tShadowdurationComplete _
        , tShadowdurationRemaining, tShadowtotalFloat, tModified, tModifiedNote _
        , tBandID, tBandName, tBandSpanStart, tBandSpanEnd, tBandSpanDays, tRowID, tTaskGUID})

        ' Primary key on TaskID, which comes first in the array, as in the early table.
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}
    End Sub

    ''' <summary>
    ''' Defines the column set shared by ActivitiesAdded and ActivitiesDeleted: one schedule's task
    ''' fields, with no shadow columns and no day counts, because each listed task exists in only
    ''' one schedule. Both tables are built by this method, so a new column added here appears in
    ''' both. It must be written, or left nullable, in both AddActivitiesAdded and
    ''' AddActivitiesDeleted.
    ''' </summary>
    Private Sub CreateTableActivitiesAddedDeleted(ByRef pDataSet As DataSet, ByRef pTable As DataTable)
        Dim tTaskId As DataColumn = New DataColumn("TaskID", GetType(Int64))
        Dim tTaskName As DataColumn = New DataColumn("Name", GetType(System.String))
        Dim tTaskGUID As DataColumn = New DataColumn("GUID", GetType(System.String))
        Dim tActivityID As DataColumn = New DataColumn("ActivityID", GetType(System.String))
        ' BandID is a nullable Int64, the child side of both ActivitiesAddedTaskBand and
        ' ActivitiesDeletedTaskBand.
        Dim tBandID As DataColumn = New DataColumn("BandID", GetType(Int64))
        Dim tBandName As DataColumn = New DataColumn("BandName", GetType(System.String))
        Dim tBandSpanStart As DataColumn = New DataColumn("BandSpanStart", GetType(System.DateTime))
        Dim tBandSpanEnd As DataColumn = New DataColumn("BandSpanEnd", GetType(System.DateTime))
        Dim tBandSpanDays As DataColumn = New DataColumn("BandSpanDays", GetType(System.Int32))
        Dim tRowID As DataColumn = New DataColumn("RowID", GetType(Int64))
        Dim tTaskStart As DataColumn = New DataColumn("Start", GetType(System.DateTime))
        Dim tTaskFinish As DataColumn = New DataColumn("Finish", GetType(System.DateTime))
        Dim tdurationTask As DataColumn = New DataColumn("Duration", GetType(System.Single))
        Dim tdurationType As DataColumn = New DataColumn("DurationType", GetType(System.String))
        Dim tdurationComplete As DataColumn = New DataColumn("DurationComplete", GetType(System.Double))
        Dim tdurationRemaining As DataColumn = New DataColumn("DurationRemaining", GetType(System.Double))
        Dim ttotalFloat As DataColumn = New DataColumn("TotalFloat", GetType(System.Double))
        Dim tModified As DataColumn = New DataColumn("Modified", GetType(System.DateTime))
        Dim tModifiedNote As DataColumn = New DataColumn("ModifiedNote", GetType(System.String))

        tTaskId.ReadOnly = True
        tTaskId.Caption = "Task#"
        tTaskId.AllowDBNull = False
        tTaskId.Unique = True
        tTaskId.AutoIncrement = False

        tTaskName.Caption = "Name"
        tTaskName.ReadOnly = False
        tTaskName.AllowDBNull = False
        tTaskName.Unique = False

        tTaskGUID.Caption = "GUID"
        tTaskGUID.ReadOnly = True
        tTaskGUID.AllowDBNull = True
        tTaskGUID.Unique = False

        tActivityID.Caption = "ActivityID"
        tActivityID.ReadOnly = False
        tActivityID.AllowDBNull = True
        tActivityID.Unique = False

        tBandID.ReadOnly = True
        tBandID.Caption = "Band ID"
        tBandID.AllowDBNull = True
        tBandID.Unique = False
        tBandID.AutoIncrement = False

        tBandName.Caption = "Band Name"
        tBandName.ReadOnly = False
        tBandName.AllowDBNull = True
        tBandName.Unique = False

        tBandSpanStart.ReadOnly = True
        tBandSpanStart.Caption = "Band Start"
        tBandSpanStart.AllowDBNull = True
        tBandSpanStart.Unique = False
        tBandSpanStart.AutoIncrement = False
        tBandSpanStart.DateTimeMode = DataSetDateTime.Local

        tBandSpanEnd.ReadOnly = True
        tBandSpanEnd.Caption = "Band End"
        tBandSpanEnd.AllowDBNull = True
        tBandSpanEnd.Unique = False
        tBandSpanEnd.AutoIncrement = False
        tBandSpanEnd.DateTimeMode = DataSetDateTime.Local

        tBandSpanDays.ReadOnly = True
        tBandSpanDays.Caption = "Band Span Days"
        tBandSpanDays.AllowDBNull = True
        tBandSpanDays.Unique = False
        tBandSpanDays.AutoIncrement = False

        tRowID.ReadOnly = True
        tRowID.Caption = "RowID"
        tRowID.AllowDBNull = True
        tRowID.Unique = False
        tRowID.AutoIncrement = False

        tTaskStart.ReadOnly = True
        tTaskStart.Caption = "Start"
        tTaskStart.AllowDBNull = False
        tTaskStart.Unique = False
        tTaskStart.AutoIncrement = False
        tTaskStart.DateTimeMode = DataSetDateTime.Local

        tTaskFinish.ReadOnly = True
        tTaskFinish.Caption = "Finish"
        tTaskFinish.AllowDBNull = False
        tTaskFinish.Unique = False
        tTaskFinish.AutoIncrement = False

        tdurationTask.ReadOnly = True
        tdurationTask.Caption = "Duration"
        tdurationTask.AllowDBNull = True
        tdurationTask.Unique = False
        tdurationTask.AutoIncrement = False

        tdurationType.ReadOnly = True
        tdurationType.Caption = "Dur Type"
        tdurationType.AllowDBNull = True
        tdurationType.Unique = False
        tdurationType.AutoIncrement = False

        tdurationComplete.ReadOnly = True
        tdurationComplete.Caption = "Duration Complete"
        tdurationComplete.AllowDBNull = True
        tdurationComplete.Unique = False
        tdurationComplete.AutoIncrement = False

        tdurationRemaining.ReadOnly = True
        tdurationRemaining.Caption = "Duration Remaining"
        tdurationRemaining.AllowDBNull = True
        tdurationRemaining.Unique = False
        tdurationRemaining.AutoIncrement = False

        ttotalFloat.ReadOnly = True
        ttotalFloat.Caption = "Total Float"
        ttotalFloat.AllowDBNull = True
        ttotalFloat.Unique = False
        ttotalFloat.AutoIncrement = False

        tModified.Caption = "Modified"
        tModified.AllowDBNull = True
        tModified.Unique = False
        tModified.AutoIncrement = False
        tModified.DateTimeMode = DataSetDateTime.Local

        tModifiedNote.Caption = "Modified Note"
        tModifiedNote.ReadOnly = False
        tModifiedNote.AllowDBNull = True
        tModifiedNote.Unique = False

        pTable.Columns.AddRange(New DataColumn() _
        {tTaskId, tTaskName, tTaskStart, tTaskFinish, tdurationTask, ttotalFloat _
        , tdurationType, tdurationComplete _
        , tdurationRemaining, tActivityID, tModified, tModifiedNote _
        , tBandID, tBandName, tBandSpanStart, tBandSpanEnd, tBandSpanDays, tRowID, tTaskGUID})

        ' TaskID leads the array, so Columns(0) makes it the key.
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}

    End Sub

    ''' <summary>
    ''' Defines the two-row Projects table. Its local variables reuse band-style names but build
    ''' project columns. ProjectStart and ProjectFinish refuse DBNull, while ProjectUpdate accepts
    ''' it.
    ''' </summary>
    Private Sub CreateTableProjects(ByRef pDataSet As DataSet, ByRef pTable As DataTable)
        Dim tBandID As DataColumn = New DataColumn("ProjectID", GetType(Int64))
        Dim tBandName As DataColumn = New DataColumn("ProjectName", GetType(System.String))
        Dim tBandGUID As DataColumn = New DataColumn("ProjectGUID", GetType(System.String))
        Dim tBandStart As DataColumn = New DataColumn("ProjectStart", GetType(System.DateTime))
        Dim tBandFinish As DataColumn = New DataColumn("ProjectFinish", GetType(System.DateTime))
        Dim tProjectModified As DataColumn = New DataColumn("ProjectUpdate", GetType(System.DateTime))

        ' ProjectID is the primary key; AddProjects fixes its values at 1 and 2.
        tBandID.ReadOnly = True
        tBandID.Caption = "Proj#"
        tBandID.AllowDBNull = False
        tBandID.Unique = True
        tBandID.AutoIncrement = False

        tBandName.Caption = "Project Name"
        tBandName.ReadOnly = False
        tBandName.AllowDBNull = False
        tBandName.Unique = False

        tBandGUID.Caption = "Proj GUID"
        tBandGUID.ReadOnly = True
        tBandGUID.AllowDBNull = True
        tBandGUID.Unique = False

        tBandStart.ReadOnly = True
        tBandStart.Caption = "Start"
        tBandStart.AllowDBNull = False
        tBandStart.Unique = False
        tBandStart.AutoIncrement = False
        tBandStart.DateTimeMode = DataSetDateTime.Local

        tBandFinish.ReadOnly = True
        tBandFinish.Caption = "Finish"
        tBandFinish.AllowDBNull = False
        tBandFinish.Unique = False
        tBandFinish.AutoIncrement = False
        tBandStart.DateTimeMode = DataSetDateTime.Local

        tProjectModified.ReadOnly = True
        tProjectModified.Caption = "Last Update"
        tProjectModified.AllowDBNull = True
        tProjectModified.Unique = False
        tProjectModified.AutoIncrement = False
        tProjectModified.DateTimeMode = DataSetDateTime.Local

        pTable.Columns.AddRange(New DataColumn() _
        {tBandID, tBandName, tBandStart, tBandFinish, tProjectModified, tBandGUID})

        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}

    End Sub

    ''' <summary>
    ''' Defines the band schema used by Bands, ShadowBands, BandsAdded and BandsDeleted. BandID is
    ''' the primary key and, for Bands and ShadowBands, the parent column of the task relations.
    ''' Start and Finish refuse DBNull. The count, property GUID, row and parent columns accept it,
    ''' which lets each Add method fill only the fields it has.
    ''' </summary>
    Private Sub CreateTableBands(ByRef pDataSet As DataSet, ByRef pTable As DataTable)
        Dim tBandID As DataColumn = New DataColumn("BandID", GetType(Int64))
        Dim tBandName As DataColumn = New DataColumn("BandName", GetType(System.String))
        Dim tBandGUID As DataColumn = New DataColumn("BandGUID", GetType(System.String))
        Dim tBandLevel As DataColumn = New DataColumn("BandLevel", GetType(System.Int32))
        Dim tBandPropertyGUID As DataColumn = New DataColumn("BandPropertyGUID", GetType(System.String))
        Dim tBandRowid As DataColumn = New DataColumn("RowID", GetType(Int64))
        Dim tBandStart As DataColumn = New DataColumn("Start", GetType(System.DateTime))
        Dim tBandFinish As DataColumn = New DataColumn("Finish", GetType(System.DateTime))
        Dim tBandSpanDays As DataColumn = New DataColumn("SpanDays", GetType(System.Int32))
        Dim tTasks As DataColumn = New DataColumn("Tasks", GetType(System.Int32))
        Dim tSubBands As DataColumn = New DataColumn("SubBands", GetType(System.Int32))
        Dim tBandNotes As DataColumn = New DataColumn("Notes", GetType(System.Int32))
        ' ParentID holds another band's BandID, but no relation is added on it, so it is not
        ' checked against the table.
        Dim tParentID As DataColumn = New DataColumn("ParentID", GetType(Int64))

        tBandID.ReadOnly = True
        tBandID.Caption = "Band#"
        tBandID.AllowDBNull = False
        tBandID.Unique = True
        tBandID.AutoIncrement = False

        tBandName.Caption = "Name"
        tBandName.ReadOnly = False
        tBandName.AllowDBNull = False
        tBandName.Unique = False

        tBandGUID.Caption = "Band GUID"
        tBandGUID.ReadOnly = True
        tBandGUID.AllowDBNull = True
        tBandGUID.Unique = False

        tBandLevel.Caption = "Level"
        tBandLevel.ReadOnly = False
        tBandLevel.AllowDBNull = True
        tBandLevel.Unique = False

        tBandPropertyGUID.ReadOnly = True
        tBandPropertyGUID.Caption = "Property GUID"
        tBandPropertyGUID.AllowDBNull = True
        tBandPropertyGUID.Unique = False
        tBandPropertyGUID.AutoIncrement = False

        tBandRowid.ReadOnly = True
        tBandRowid.Caption = "RowID"
        tBandRowid.AllowDBNull = True
        tBandRowid.Unique = False
        tBandRowid.AutoIncrement = False

        tBandStart.ReadOnly = True
        tBandStart.Caption = "Start"
        tBandStart.AllowDBNull = False
        tBandStart.Unique = False
        tBandStart.AutoIncrement = False
        tBandStart.DateTimeMode = DataSetDateTime.Local

        tBandFinish.ReadOnly = True
        tBandFinish.Caption = "Finish"
        tBandFinish.AllowDBNull = False
        tBandFinish.Unique = False
        tBandFinish.AutoIncrement = False

        tBandSpanDays.ReadOnly = True
        tBandSpanDays.Caption = "Span Days"
        tBandSpanDays.AllowDBNull = True
        tBandSpanDays.Unique = False
        tBandSpanDays.AutoIncrement = False

        tTasks.ReadOnly = True
        tTasks.Caption = "# Activities"
        tTasks.AllowDBNull = True
        tTasks.Unique = False
        tTasks.AutoIncrement = False

        tSubBands.ReadOnly = True
        tSubBands.Caption = "# Sub-Bands"
        tSubBands.AllowDBNull = True
        tSubBands.Unique = False
        tSubBands.AutoIncrement = False

        tBandNotes.ReadOnly = True
        tBandNotes.Caption = "# Notes"
        tBandNotes.AllowDBNull = True
        tBandNotes.Unique = False
        tBandNotes.AutoIncrement = False

        tParentID.ReadOnly = True
        tParentID.Caption = "Parent Band#"
        tParentID.AllowDBNull = True
        tParentID.Unique = False
        tParentID.AutoIncrement = False

        pTable.Columns.AddRange(New DataColumn() _
        {tBandID, tBandName, tBandGUID, tBandLevel, tBandPropertyGUID _
        , tBandRowid, tBandStart, tBandFinish, tBandSpanDays, tTasks _
        , tSubBands, tBandNotes, tParentID})

        ' BandID is first in the array and becomes the key here; the task relations use it as
        ' their parent column.
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}

    End Sub

    ''' <summary>
    ''' Defines the link schema for Relationships, ShadowRelationships, LinksAdded and LinksDeleted.
    ''' LinkID is a String primary key, PredID and PredGUID refuse DBNull, and the successor, type
    ''' and lag columns accept it.
    ''' </summary>
    Private Sub CreateTableLinks(ByRef pDataSet As DataSet, ByRef pTable As DataTable)

        ' LinkID is typed String, so assigned link IDs are converted to text and key comparisons
        ' are textual.
        Dim tLinkNum As DataColumn = New DataColumn("LinkID", GetType(System.String))
        Dim tTaskGUID As DataColumn = New DataColumn("GUID", GetType(System.String))
        Dim tPredID As DataColumn = New DataColumn("PredID", GetType(Int64))
        Dim tPredGUID As DataColumn = New DataColumn("PredGUID", GetType(System.String))
        Dim tSuccID As DataColumn = New DataColumn("SuccID", GetType(Int64))
        Dim tSuccGUID As DataColumn = New DataColumn("SuccGUID", GetType(System.String))
        Dim tLinkType As DataColumn = New DataColumn("LinkType", GetType(System.String))
        Dim tLinkLag As DataColumn = New DataColumn("LinkLag", GetType(Int64))

        tLinkNum.ReadOnly = True
        tLinkNum.Caption = "Link #"
        tLinkNum.AllowDBNull = False
        tLinkNum.Unique = True
        tLinkNum.AutoIncrement = False

        tTaskGUID.Caption = "GUID"
        tTaskGUID.ReadOnly = True
        tTaskGUID.AllowDBNull = True
        tTaskGUID.Unique = False

        tPredID.Caption = "Pred ID"
        tPredID.ReadOnly = True
        tPredID.AllowDBNull = False
        tPredID.Unique = False

        tPredGUID.Caption = "Pred GUID"
        tPredGUID.ReadOnly = True
        tPredGUID.AllowDBNull = False
        tPredGUID.Unique = False

        tSuccID.ReadOnly = True
        tSuccID.Caption = "Succ ID"
        tSuccID.AllowDBNull = True
        tSuccID.Unique = False
        tSuccID.AutoIncrement = False

        tSuccGUID.ReadOnly = True
        tSuccGUID.Caption = "Succ GUID"
        tSuccGUID.AllowDBNull = True
        tSuccGUID.Unique = False
        tSuccGUID.AutoIncrement = False

        tLinkType.ReadOnly = True
        tLinkType.Caption = "Type"
        tLinkType.AllowDBNull = True
        tLinkType.Unique = False
        tLinkType.AutoIncrement = False

        tLinkLag.ReadOnly = True
        tLinkLag.Caption = "Lag"
        tLinkLag.AllowDBNull = True
        tLinkLag.Unique = False
        tLinkLag.AutoIncrement = False

        pTable.Columns.AddRange(New DataColumn() _
        {tLinkNum, tTaskGUID, tPredID, tPredGUID, tSuccID _
        , tSuccGUID, tLinkType, tLinkLag})

        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}

    End Sub

    ''' <summary>
    ''' Adds ShadowLinkType and ShadowLinkLag to the plain link columns, so a changed link shows its
    ''' current and shadow type and lag in one row.
    ''' </summary>
    Private Sub CreateTableLinksModified(ByRef pDataSet As DataSet, ByRef pTable As DataTable)

        Dim tLinkNum As DataColumn = New DataColumn("LinkID", GetType(System.String))
        Dim tTaskGUID As DataColumn = New DataColumn("GUID", GetType(System.String))
        Dim tPredID As DataColumn = New DataColumn("PredID", GetType(Int64))
        Dim tPredGUID As DataColumn = New DataColumn("PredGUID", GetType(System.String))
        Dim tSuccID As DataColumn = New DataColumn("SuccID", GetType(Int64))
        Dim tSuccGUID As DataColumn = New DataColumn("SuccGUID", GetType(System.String))
        Dim tLinkType As DataColumn = New DataColumn("LinkType", GetType(System.String))
        Dim tLinkLag As DataColumn = New DataColumn("LinkLag", GetType(Int64))
        Dim tShadowLinkType As DataColumn = New DataColumn("ShadowLinkType", GetType(System.String))
        Dim tShadowLinkLag As DataColumn = New DataColumn("ShadowLinkLag", GetType(Int64))

        tLinkNum.ReadOnly = True
        tLinkNum.Caption = "Link #"
        tLinkNum.AllowDBNull = False
        tLinkNum.Unique = True
        tLinkNum.AutoIncrement = False

        tTaskGUID.Caption = "GUID"
        tTaskGUID.ReadOnly = True
        tTaskGUID.AllowDBNull = True
        tTaskGUID.Unique = False

        tPredID.Caption = "Pred ID"
        tPredID.ReadOnly = True
        tPredID.AllowDBNull = False
        tPredID.Unique = False

        tPredGUID.Caption = "Pred GUID"
        tPredGUID.ReadOnly = True
        tPredGUID.AllowDBNull = False
        tPredGUID.Unique = False

        tSuccID.ReadOnly = True
        tSuccID.Caption = "Succ ID"
        tSuccID.AllowDBNull = True
        tSuccID.Unique = False
        tSuccID.AutoIncrement = False

        tSuccGUID.ReadOnly = True
        tSuccGUID.Caption = "Succ GUID"
        tSuccGUID.AllowDBNull = True
        tSuccGUID.Unique = False
        tSuccGUID.AutoIncrement = False

        tLinkType.ReadOnly = True
        tLinkType.Caption = "Type"
        tLinkType.AllowDBNull = True
        tLinkType.Unique = False
        tLinkType.AutoIncrement = False

        tLinkLag.ReadOnly = True
        tLinkLag.Caption = "Lag"
        tLinkLag.AllowDBNull = True
        tLinkLag.Unique = False
        tLinkLag.AutoIncrement = False

        tShadowLinkType.ReadOnly = True
        tShadowLinkType.Caption = "Shadow Type"
        tShadowLinkType.AllowDBNull = True
        tShadowLinkType.Unique = False
        tShadowLinkType.AutoIncrement = False


        tShadowLinkLag.ReadOnly = True
        tShadowLinkLag.Caption = "Shadow Lag"
        tShadowLinkLag.AllowDBNull = True
        tShadowLinkLag.Unique = False
        tShadowLinkLag.AutoIncrement = False


        pTable.Columns.AddRange(New DataColumn() _
        {tLinkNum, tTaskGUID, tPredID, tPredGUID, tSuccID _
        , tSuccGUID, tLinkType, tLinkLag, tShadowLinkType, tShadowLinkLag})

        ' LinkID, first in the array, is the key, so each modified link appears once.
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}

    End Sub

    ''' <summary>
    ''' Defines the full task schema used by Tasks, ShadowTasks, Predecessors and Successors. The
    ''' join queries read TaskID as Long, Duration as Single, TotalFloat, DurationComplete and
    ''' DurationRemaining as Double, and dates as DateTime. Changing any of these column types
    ''' breaks the Field(Of T) casts in AddActivitiesEarly and AddActivitiesDelay with an
    ''' InvalidCastException.
    ''' </summary>
    Private Sub CreateTableTasks(ByRef pDataSet As DataSet, ByRef pTable As DataTable)
        Dim tTaskId As DataColumn = New DataColumn("TaskID", GetType(Int64))
        Dim tTaskName As DataColumn = New DataColumn("Name", GetType(System.String))
        Dim tTaskGUID As DataColumn = New DataColumn("GUID", GetType(System.String))
        Dim tActivityID As DataColumn = New DataColumn("ActivityID", GetType(System.String))
        ' BandID is a nullable Int64, the child side of TaskBand and ShadowTaskBand.
        Dim tBandID As DataColumn = New DataColumn("BandID", GetType(Int64))
        Dim tBandName As DataColumn = New DataColumn("BandName", GetType(System.String))
        Dim tBandSpanStart As DataColumn = New DataColumn("BandSpanStart", GetType(System.DateTime))
        Dim tBandSpanEnd As DataColumn = New DataColumn("BandSpanEnd", GetType(System.DateTime))
        Dim tBandSpanDays As DataColumn = New DataColumn("BandSpanDays", GetType(System.Int32))
        Dim tRowID As DataColumn = New DataColumn("RowID", GetType(Int64))
        Dim tPropertyGUID As DataColumn = New DataColumn("PropertyGUID", GetType(Int64))
        Dim tTaskStart As DataColumn = New DataColumn("Start", GetType(System.DateTime))
        Dim tTaskFinish As DataColumn = New DataColumn("Finish", GetType(System.DateTime))
        Dim tdurationTask As DataColumn = New DataColumn("Duration", GetType(System.Single))
        Dim tdurationType As DataColumn = New DataColumn("DurationType", GetType(System.String))
        Dim tdurationComplete As DataColumn = New DataColumn("DurationComplete", GetType(System.Double))
        Dim tdurationRemaining As DataColumn = New DataColumn("DurationRemaining", GetType(System.Double))
        Dim tTaskUpdatedStart As DataColumn = New DataColumn("UpdatedStart", GetType(System.DateTime))
        Dim tTaskUpdatedFinish As DataColumn = New DataColumn("UpdatedFinish", GetType(System.DateTime))
        Dim tEarlyTaskStart As DataColumn = New DataColumn("EarlyStart", GetType(System.DateTime))
        Dim tEarlyTaskFinish As DataColumn = New DataColumn("EarlyFinish", GetType(System.DateTime))
        Dim tLateTaskStart As DataColumn = New DataColumn("LateStart", GetType(System.DateTime))
        Dim tLateTaskFinish As DataColumn = New DataColumn("LateFinish", GetType(System.DateTime))
        Dim tActualTaskStart As DataColumn = New DataColumn("ActualStart", GetType(System.DateTime))
        Dim tActualTaskFinish As DataColumn = New DataColumn("ActualFinish", GetType(System.DateTime))
        Dim tCriticalTask As DataColumn = New DataColumn("Critical", GetType(System.Boolean))
        Dim ttotalSlack As DataColumn = New DataColumn("TotalSlack", GetType(System.Double))
        Dim ttotalFloat As DataColumn = New DataColumn("TotalFloat", GetType(System.Double))
        Dim tModified As DataColumn = New DataColumn("Modified", GetType(System.DateTime))
        Dim tModifiedNote As DataColumn = New DataColumn("ModifiedNote", GetType(System.String))
        Dim tImpacted As DataColumn = New DataColumn("Impacted", GetType(System.Boolean))
        Dim tRestricted As DataColumn = New DataColumn("Restricted", GetType(System.Boolean))
        Dim tFrozen As DataColumn = New DataColumn("Frozen", GetType(System.Boolean))
        Dim tPreds As DataColumn = New DataColumn("PredTasks", GetType(System.Int32))
        Dim tSucc As DataColumn = New DataColumn("SuccTasks", GetType(System.Int32))
        Dim tMilestone As DataColumn = New DataColumn("Milestone", GetType(System.Boolean))
        Dim tSummary As DataColumn = New DataColumn("Summary", GetType(System.Boolean))
        Dim tPlannedValue As DataColumn = New DataColumn("PlannedValue", GetType(System.Single))
        Dim tEarnedValue As DataColumn = New DataColumn("EarnedValue", GetType(System.Single))
        Dim tActualCost As DataColumn = New DataColumn("ActualCost", GetType(System.Single))
        Dim tAccrualMethod As DataColumn = New DataColumn("AccrualMethod", GetType(System.String))
        Dim tConstrained As DataColumn = New DataColumn("Constrained", GetType(System.Boolean))
        Dim tConstrainDate As DataColumn = New DataColumn("ConstrainDate", GetType(System.DateTime))
        Dim tConstrainType As DataColumn = New DataColumn("ConstrainType", GetType(System.String))
        Dim tPropertyClass As DataColumn = New DataColumn("PropertyClass", GetType(System.String))
        Dim tCode1Name As DataColumn = New DataColumn("Code1Name", GetType(System.String))
        Dim tCode1Value As DataColumn = New DataColumn("Code1Value", GetType(System.String))
        Dim tCode2Name As DataColumn = New DataColumn("Code2Name", GetType(System.String))
        Dim tCode2Value As DataColumn = New DataColumn("Code2Value", GetType(System.String))
        Dim tCode3Name As DataColumn = New DataColumn("Code3Name", GetType(System.String))
        Dim tCode3Value As DataColumn = New DataColumn("Code3Value", GetType(System.String))
        Dim tCode4Name As DataColumn = New DataColumn("Code4Name", GetType(System.String))
        Dim tCode4Value As DataColumn = New DataColumn("Code4Value", GetType(System.String))
        Dim tCode5Name As DataColumn = New DataColumn("Code5Name", GetType(System.String))
        Dim tCode5Value As DataColumn = New DataColumn("Code5Value", GetType(System.String))
        Dim tCode6Name As DataColumn = New DataColumn("Code6Name", GetType(System.String))
        Dim tCode6Value As DataColumn = New DataColumn("Code6Value", GetType(System.String))
        Dim tResources As DataColumn = New DataColumn("Resources", GetType(System.String))
        Dim tCalendar As DataColumn = New DataColumn("Calendar", GetType(System.String))
        Dim tOutline As DataColumn = New DataColumn("Outline", GetType(System.String))
        Dim tNotes As DataColumn = New DataColumn("Notes", GetType(System.Int32))

        tTaskId.ReadOnly = True
        tTaskId.Caption = "Task#"
        tTaskId.AllowDBNull = False
        tTaskId.Unique = True
        tTaskId.AutoIncrement = False

        tTaskGUID.Caption = "GUID"
        tTaskGUID.ReadOnly = True
        tTaskGUID.AllowDBNull = True
        tTaskGUID.Unique = False

        tTaskName.Caption = "Name"
        tTaskName.ReadOnly = False
        tTaskName.AllowDBNull = False
        tTaskName.Unique = False

        tActivityID.Caption = "ActivityID"
        tActivityID.ReadOnly = False
        tActivityID.AllowDBNull = True
        tActivityID.Unique = False

        tBandID.ReadOnly = True
        tBandID.Caption = "Band ID"
        tBandID.AllowDBNull = True
        tBandID.Unique = False
        tBandID.AutoIncrement = False

        tBandName.Caption = "Band Name"
        tBandName.ReadOnly = False
        tBandName.AllowDBNull = True
        tBandName.Unique = False

        tBandSpanStart.ReadOnly = True
        tBandSpanStart.Caption = "Band Start"
        tBandSpanStart.AllowDBNull = True
        tBandSpanStart.Unique = False
        tBandSpanStart.AutoIncrement = False
        tBandSpanStart.DateTimeMode = DataSetDateTime.Local

        tBandSpanEnd.ReadOnly = True
        tBandSpanEnd.Caption = "Band End"
        tBandSpanEnd.AllowDBNull = True
        tBandSpanEnd.Unique = False
        tBandSpanEnd.AutoIncrement = False
        tBandSpanEnd.DateTimeMode = DataSetDateTime.Local

        tBandSpanDays.ReadOnly = True
        tBandSpanDays.Caption = "Band Span Days"
        tBandSpanDays.AllowDBNull = True
        tBandSpanDays.Unique = False
        tBandSpanDays.AutoIncrement = False

        tRowID.ReadOnly = True
        tRowID.Caption = "RowID"
        tRowID.AllowDBNull = True
        tRowID.Unique = False
        tRowID.AutoIncrement = False

        tPropertyGUID.ReadOnly = True
        tPropertyGUID.Caption = "PropertyGUID"
        tPropertyGUID.AllowDBNull = True
        tPropertyGUID.Unique = False
        tPropertyGUID.AutoIncrement = False

        tTaskStart.ReadOnly = True
        tTaskStart.Caption = "Start"
        tTaskStart.AllowDBNull = False
        tTaskStart.Unique = False
        tTaskStart.AutoIncrement = False
        tTaskStart.DateTimeMode = DataSetDateTime.Local

        tTaskFinish.ReadOnly = True
        tTaskFinish.Caption = "Finish"
        tTaskFinish.AllowDBNull = False
        tTaskFinish.Unique = False
        tTaskFinish.AutoIncrement = False

        tdurationTask.ReadOnly = True
        tdurationTask.Caption = "Duration"
        tdurationTask.AllowDBNull = True
        tdurationTask.Unique = False
        tdurationTask.AutoIncrement = False

        tdurationType.ReadOnly = True
        tdurationType.Caption = "Dur Type"
        tdurationType.AllowDBNull = True
        tdurationType.Unique = False
        tdurationType.AutoIncrement = False

        tdurationComplete.ReadOnly = True
        tdurationComplete.Caption = "Duration Complete"
        tdurationComplete.AllowDBNull = True
        tdurationComplete.Unique = False
        tdurationComplete.AutoIncrement = False

        tdurationRemaining.ReadOnly = True
        tdurationRemaining.Caption = "Duration Remaining"
        tdurationRemaining.AllowDBNull = True
        tdurationRemaining.Unique = False
        tdurationRemaining.AutoIncrement = False

        tTaskUpdatedStart.ReadOnly = True
        tTaskUpdatedStart.Caption = "Updated Start"
        tTaskUpdatedStart.AllowDBNull = True
        tTaskUpdatedStart.Unique = False
        tTaskUpdatedStart.AutoIncrement = False

        tTaskUpdatedFinish.ReadOnly = True
        tTaskUpdatedFinish.Caption = "Updated Finish"
        tTaskUpdatedFinish.AllowDBNull = True
        tTaskUpdatedFinish.Unique = False
        tTaskUpdatedFinish.AutoIncrement = False

        tEarlyTaskStart.ReadOnly = True
        tEarlyTaskStart.Caption = "Early Start"
        tEarlyTaskStart.AllowDBNull = True
        tEarlyTaskStart.Unique = False
        tEarlyTaskStart.AutoIncrement = False

        tEarlyTaskFinish.ReadOnly = True
        tEarlyTaskFinish.Caption = "Early Finish"
        tEarlyTaskFinish.AllowDBNull = True
        tEarlyTaskFinish.Unique = False
        tEarlyTaskFinish.AutoIncrement = False

        tLateTaskStart.ReadOnly = True
        tLateTaskStart.Caption = "Late Start"
        tLateTaskStart.AllowDBNull = True
        tLateTaskStart.Unique = False
        tLateTaskStart.AutoIncrement = False

        tLateTaskFinish.ReadOnly = True
        tLateTaskFinish.Caption = "Late Finish"
        tLateTaskFinish.AllowDBNull = True
        tLateTaskFinish.Unique = False
        tLateTaskFinish.AutoIncrement = False

        tActualTaskStart.ReadOnly = True
        tActualTaskStart.Caption = "Actual Start"
        tActualTaskStart.AllowDBNull = True
        tActualTaskStart.Unique = False
        tActualTaskStart.AutoIncrement = False

        tActualTaskFinish.ReadOnly = True
        tActualTaskFinish.Caption = "Actual Finish"
        tActualTaskFinish.AllowDBNull = True
        tActualTaskFinish.Unique = False
        tActualTaskFinish.AutoIncrement = False

        ttotalFloat.ReadOnly = True
        ttotalFloat.Caption = "Total Float"
        ttotalFloat.AllowDBNull = True
        ttotalFloat.Unique = False
        ttotalFloat.AutoIncrement = False

        tModified.Caption = "Modified"
        tModified.AllowDBNull = True
        tModified.Unique = False
        tModified.AutoIncrement = False
        tModified.DateTimeMode = DataSetDateTime.Local

        tModifiedNote.Caption = "Modified Note"
        tModifiedNote.ReadOnly = False
        tModifiedNote.AllowDBNull = True
        tModifiedNote.Unique = False

        ' The Boolean columns set only ReadOnly and Caption, so they keep the DataColumn defaults:
        ' nullable and not unique.
        tImpacted.ReadOnly = False
        tImpacted.Caption = "Impacted"

        tRestricted.ReadOnly = True
        tRestricted.Caption = "Restricted"

        tFrozen.ReadOnly = False
        tFrozen.Caption = "Frozen"

        tPreds.ReadOnly = True
        tPreds.Caption = "Pred Tasks"
        tPreds.AllowDBNull = True
        tPreds.Unique = False
        tPreds.AutoIncrement = False

        tSucc.ReadOnly = True
        tSucc.Caption = "Succ Tasks"
        tSucc.AllowDBNull = True
        tSucc.Unique = False
        tSucc.AutoIncrement = False

        tMilestone.ReadOnly = True
        tMilestone.Caption = "Milestone"

        tSummary.ReadOnly = True
        tSummary.Caption = "Summary"

        tPlannedValue.ReadOnly = False
        tPlannedValue.Caption = "PlannedValue"
        tPlannedValue.AllowDBNull = True
        tPlannedValue.Unique = False
        tPlannedValue.AutoIncrement = False

        tEarnedValue.ReadOnly = False
        tEarnedValue.Caption = "EarnedValue"
        tEarnedValue.AllowDBNull = True
        tEarnedValue.Unique = False
        tEarnedValue.AutoIncrement = False

        tActualCost.ReadOnly = False
        tActualCost.Caption = "ActualCost"
        tActualCost.AllowDBNull = True
        tActualCost.Unique = False
        tActualCost.AutoIncrement = False

        tAccrualMethod.ReadOnly = False
        tAccrualMethod.Caption = "AccrualMethod"
        tAccrualMethod.AllowDBNull = True
        tAccrualMethod.Unique = False
        tAccrualMethod.AutoIncrement = False

        tCriticalTask.ReadOnly = True
        tCriticalTask.Caption = "Critical"

        tConstrained.ReadOnly = True
        tConstrained.Caption = "Constrained"

        tConstrainDate.ReadOnly = True
        tConstrainDate.Caption = "Constraint Date"
        tConstrainDate.AllowDBNull = True
        tConstrainDate.Unique = False
        tConstrainDate.AutoIncrement = False

        tConstrainType.ReadOnly = True
        tConstrainType.Caption = "Constraint Type"
        tConstrainType.AllowDBNull = True
        tConstrainType.Unique = False
        tConstrainType.AutoIncrement = False

        tPropertyClass.ReadOnly = True
        tPropertyClass.Caption = "Property Class"
        tPropertyClass.AllowDBNull = True
        tPropertyClass.Unique = False
        tPropertyClass.AutoIncrement = False

        tCode1Name.ReadOnly = False
        tCode1Name.Caption = "Code1 Name"
        tCode1Name.AllowDBNull = True
        tCode1Name.Unique = False
        tCode1Name.AutoIncrement = False

        tCode1Value.ReadOnly = False
        tCode1Value.Caption = "Code1 Value"
        tCode1Value.AllowDBNull = True
        tCode1Value.Unique = False
        tCode1Value.AutoIncrement = False

        tCode2Name.ReadOnly = False
        tCode2Name.Caption = "Code2 Name"
        tCode2Name.AllowDBNull = True
        tCode2Name.Unique = False
        tCode2Name.AutoIncrement = False

        tCode2Value.ReadOnly = False
        tCode2Value.Caption = "Code2 Value"
        tCode2Value.AllowDBNull = True
        tCode2Value.Unique = False
        tCode2Value.AutoIncrement = False

        tCode3Name.ReadOnly = False
        tCode3Name.Caption = "Code3 Name"
        tCode3Name.AllowDBNull = True
        tCode3Name.Unique = False
        tCode3Name.AutoIncrement = False

        tCode3Value.ReadOnly = False
        tCode3Value.Caption = "Code3 Value"
        tCode3Value.AllowDBNull = True
        tCode3Value.Unique = False
        tCode3Value.AutoIncrement = False

        tCode4Name.ReadOnly = False
        tCode4Name.Caption = "Code4 Name"
        tCode4Name.AllowDBNull = True
        tCode4Name.Unique = False
        tCode4Name.AutoIncrement = False

        tCode4Value.ReadOnly = False
        tCode4Value.Caption = "Code4 Value"
        tCode4Value.AllowDBNull = True
        tCode4Value.Unique = False
        tCode4Value.AutoIncrement = False

        tCode5Name.ReadOnly = False
        tCode5Name.Caption = "Code5 Name"
        tCode5Name.AllowDBNull = True
        tCode5Name.Unique = False
        tCode5Name.AutoIncrement = False

        tCode5Value.ReadOnly = False
        tCode5Value.Caption = "Code5 Value"
        tCode5Value.AllowDBNull = True
        tCode5Value.Unique = False
        tCode5Value.AutoIncrement = False

        tCode6Name.ReadOnly = False
        tCode6Name.Caption = "Code6 Name"
        tCode6Name.AllowDBNull = True
        tCode6Name.Unique = False
        tCode6Name.AutoIncrement = False

        tCode6Value.ReadOnly = False
        tCode6Value.Caption = "Code6 Value"
        tCode6Value.AllowDBNull = True
        tCode6Value.Unique = False
        tCode6Value.AutoIncrement = False

        tResources.ReadOnly = True
        tResources.Caption = "Resources"
        tResources.AllowDBNull = True
        tResources.Unique = False
        tResources.AutoIncrement = False

        tCalendar.ReadOnly = True
        tCalendar.Caption = "Calendar"
        tCalendar.AllowDBNull = True
        tCalendar.Unique = False
        tCalendar.AutoIncrement = False

        tOutline.ReadOnly = True
        tOutline.Caption = "Outline"
        tOutline.AllowDBNull = True
        tOutline.Unique = False
        tOutline.AutoIncrement = False

        tNotes.ReadOnly = True
        tNotes.Caption = "Notes"
        tNotes.AllowDBNull = True
        tNotes.Unique = False
        tNotes.AutoIncrement = False

        ' TaskID leads the array so that Columns(0) below is the task key used by the joins and by
        ' each primary key check.
        pTable.Columns.AddRange(New DataColumn() _
        {tTaskId, tTaskName, tTaskStart, tTaskFinish, tdurationTask, ttotalSlack, ttotalFloat _
        , tTaskUpdatedStart, tTaskUpdatedFinish, tEarlyTaskStart, tEarlyTaskFinish, tLateTaskStart _
        , tLateTaskFinish, tActualTaskStart, tActualTaskFinish, tPlannedValue, tEarnedValue _
        , tActualCost, tAccrualMethod, tActivityID, tModified, tModifiedNote, tBandID _
        , tdurationType, tdurationComplete, tdurationRemaining, tCriticalTask, tImpacted _
        , tRestricted, tFrozen, tPreds, tSucc, tMilestone, tSummary, tConstrained _
        , tConstrainDate, tConstrainType, tPropertyClass, tCode1Name, tCode1Value _
        , tCode2Name, tCode2Value, tCode3Name, tCode3Value, tCode4Name _
        , tCode4Value, tCode5Name, tCode5Value, tCode6Name, tCode6Value _
        , tTaskGUID, tResources, tCalendar, tOutline, tBandName _
        , tBandSpanStart, tBandSpanEnd, tBandSpanDays, tRowID _
        , tNotes})

        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}

    End Sub

End Class
