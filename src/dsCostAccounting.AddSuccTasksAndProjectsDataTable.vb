' Fills report tables of the cost-accounting dataset. AddSuccTasks turns each task in a task
' collection into one row of a Successors table, copying its schedule dates, band and earned-value
' figures, flags, search codes and day-of-project positions. ProjectsDataTable is a typed table
' with one row per project, which can be looked up by ProjectID. AddSuccTasks writes columns by
' name and only ever appends, so every name it uses must exist in the target table, and calling it
' twice adds each task twice. ProjectsDataTable binds its typed column fields in InitVars, and its
' clone and deserialization paths rerun InitVars so the fields follow the table's own columns.
Option Strict Off
Option Explicit On

Partial Public Class dsCostAccounting
    Inherits Global.System.Data.DataSet

    'collection of tasks to include in report
    Public Sub AddSuccTasks(ByRef pTasks As colTasks, ByRef pTable As dsCostAccounting.SuccessorsDataTable)
        ' If either argument is missing, the call ends at once with no rows added and no error
        ' raised.
        If pTasks Is Nothing Then Exit Sub
        If pTable Is Nothing Then Exit Sub

        ' Adds one row per task, in TaskList order, and an empty list adds nothing. Rows are added
        ' one at a time, so if a later assignment or Rows.Add throws, the rows already added for
        ' earlier tasks stay in the table.
        For Each lTask As cTask In pTasks.TaskList
            Dim aTask As cTask = lTask
            ' NewRow gives a detached row with the table's schema and defaults. Any column not
            ' assigned below keeps its default, which is DBNull unless the schema sets one; the
            ' band columns of a summary task are an example. Writing a column name the table lacks
            ' makes the row indexer throw.
            Dim drv As DataRow = pTable.NewRow
            drv("TaskID") = aTask.ID
            drv("Name") = aTask.Name
            drv("GUID") = aTask.globalID
            drv("ActivityID") = aTask.ActivityID

            ' Band columns are filled only for non-summary tasks. Inside this branch Band and
            ' ChartRow are dereferenced directly, so every non-summary task must have both set or
            ' the loop stops with an exception.
            If Not aTask.Summary Then
                drv("BandID") = aTask.Band.ID
                drv("BandName") = aTask.BandName
                drv("BandSpanStart") = aTask.BandSpanStart.Date
                drv("BandSpanEnd") = aTask.BandSpanEnd.Date
                drv("BandSpanDays") = aTask.BandSpanDays
                drv("BandWorkDays") = aTask.Band.DurationDays(True)
                drv("BandPlannedValue") = aTask.PlannedTaskValue
                drv("BandEarnedValue") = aTask.EarnedTaskValue
                drv("BandActualCost") = aTask.ActualTaskCost
                drv("BandPercentComplete") = aTask.Band.PercentComplete(False)
                drv("BandAccountingMethod") = aTask.Band.AccountingMethod
                drv("BandAccountingMethodName") = aTask.Band.AccountingMethodName
                ' The four accrual columns are set only when the band's accounting method is Band;
                ' under any other method they keep their defaults.
                If aTask.Band.AccountingMethod = DalreliaGeneral.eAccountingMethod.Band Then
                    drv("BandAccrualDate") = aTask.Band.AccrualDate
                    drv("BandAccrualMethod") = aTask.AccrualMethod 'these are usually assigned Start
                    drv("BandAccrualMethodName") = aTask.AccrualMethodName 'these are usually assigned Start
                    ' The band accrual day comes from the task's own Project member, while the
                    ' task-level day columns further down go through mProject.
                    drv("BandAccrualDayOfProject") = aTask.Project(aTask.Band.AccrualDate)
                End If
                drv("RowID") = aTask.ChartRow.ID

                ' Span start and end positions are read from the band's SpanStartDay and
                ' SpanEndDay objects rather than derived from BandSpanStart and BandSpanEnd.
                drv("BandSpanStartDayOfProject") = aTask.Band.SpanStartDay.DayOfProject
                drv("BandSpanEndDayOfProject") = aTask.Band.SpanEndDay.DayOfProject

            End If
            ' Schedule dates here and below are stored as their .Date part, so the report columns
            ' hold days rather than times of day.
            drv("Start") = aTask.Start.Date
            drv("Finish") = aTask.Finish.Date
            drv("Duration") = aTask.DurationDays

            ' Only SpanTime is labelled Cal Days; every other duration type falls through to Work
            ' Days.
            If lTask.DurationType = DalreliaGeneral.eDurationType.SpanTime Then
                drv("DurationType") = "Cal Days"
            Else
                drv("DurationType") = "Work Days"
            End If

            drv("DurationComplete") = aTask.DurationCompleteDays
            drv("DurationRemaining") = aTask.DurationRemainingDays
            ' Column and property names differ here. The Updated columns take ActualStart and
            ' ActualFinish, and the Actual columns take ReportedStart and ReportedFinish. The
            ' matching DayOfProject columns below use the same pairing, so change both places
            ' together.
            drv("UpdatedStart") = aTask.ActualStart.Date
            drv("UpdatedFinish") = aTask.ActualFinish.Date
            drv("EarlyStart") = aTask.EarlyStart.Date
            drv("EarlyFinish") = aTask.EarlyFinish.Date
            drv("LateStart") = aTask.LateStart.Date
            drv("LateFinish") = aTask.LateFinish.Date
            drv("ActualStart") = aTask.ReportedStart.Date
            drv("ActualFinish") = aTask.ReportedFinish.Date
            drv("Critical") = aTask.Critical
            ' A slack equal to Single.MaxValue is written as 0, so the column never carries that
            ' value. For example, MaxValue becomes 0 while 2.5 stays 2.5; any other value,
            ' negative ones included, is copied unchanged.
            If aTask.TotalSlack = Single.MaxValue Then
                drv("TotalFloat") = 0.0F
            Else
                drv("TotalFloat") = aTask.TotalSlack
            End If
            drv("Modified") = aTask.Modified
            drv("ModifiedNote") = aTask.ModifiedNote
            drv("Impacted") = aTask.ImpactedTask
            drv("Restricted") = aTask.UserRestricted
            drv("Frozen") = aTask.Frozen
            ' Only the number of predecessors and successors is stored, not the linked tasks
            ' themselves.
            drv("PredTasks") = aTask.Predecessors.Count
            drv("SuccTasks") = aTask.Successors.Count
            drv("Milestone") = aTask.Milestone
            drv("Summary") = aTask.Summary
            ' These three values are written for every task. For non-summary tasks they repeat
            ' BandPlannedValue, BandEarnedValue and BandActualCost, which read the same task
            ' properties.
            drv("PlannedValue") = aTask.PlannedTaskValue
            drv("EarnedValue") = aTask.EarnedTaskValue
            drv("ActualCost") = aTask.ActualTaskCost
            drv("AccrualMethod") = aTask.AccrualMethod
            drv("AccrualDate") = aTask.AccountingCostAccrualDate
            ' ConstrainDate and ConstrainType are written whether or not Constrained is true.
            drv("Constrained") = aTask.Constrained
            drv("ConstrainDate") = aTask.ConstraintDate
            drv("ConstrainType") = aTask.ConstraintType
            'classification
            drv("PropertyClass") = aTask.Properties.ToString

            ' When a search code is missing, its name and value are set to a single space instead
            ' of being left at the column default. This way each of the six code pairs holds a
            ' value in every row.
            If aTask.TaskSearchCode1 IsNot Nothing Then
                drv("Code1Name") = aTask.TaskSearchCode1.Name
                drv("Code1Value") = aTask.TaskSearchCode1.Value
            Else
                drv("Code1Name") = " "
                drv("Code1Value") = " "
            End If

            If aTask.TaskSearchCode2 IsNot Nothing Then
                drv("Code2Name") = aTask.TaskSearchCode2.Name
                drv("Code2Value") = aTask.TaskSearchCode2.Value
            Else
                drv("Code2Name") = " "
                drv("Code2Value") = " "
            End If

            If aTask.TaskSearchCode3 IsNot Nothing Then
                drv("Code3Name") = aTask.TaskSearchCode3.Name
                drv("Code3Value") = aTask.TaskSearchCode3.Value
            Else
                drv("Code3Name") = " "
                drv("Code3Value") = " "
            End If

            If aTask.TaskSearchCode4 IsNot Nothing Then
                drv("Code4Name") = aTask.TaskSearchCode4.Name
                drv("Code4Value") = aTask.TaskSearchCode4.Value
            Else
                drv("Code4Name") = " "
                drv("Code4Value") = " "
            End If

            If aTask.TaskSearchCode5 IsNot Nothing Then
                drv("Code5Name") = aTask.TaskSearchCode5.Name
                drv("Code5Value") = aTask.TaskSearchCode5.Value
            Else
                drv("Code5Name") = " "
                drv("Code5Value") = " "
            End If

            If aTask.TaskSearchCode6 IsNot Nothing Then
                drv("Code6Name") = aTask.TaskSearchCode6.Name
                drv("Code6Value") = aTask.TaskSearchCode6.Value
            Else
                drv("Code6Name") = " "
                drv("Code6Value") = " "
            End If

            ' Resources and Calendar hold whatever ToString returns for the assignment collection
            ' and the calendar. Notes holds only the number of notes.
            drv("Resources") = aTask.ResourceAssignments.ToString
            drv("Calendar") = aTask.TaskCalendar.ToString
            drv("Outline") = aTask.MspOutlineNumber
            drv("Notes") = aTask.TaskNotes.Count

            'interval coordinates
            drv("StartDayOfProject") = aTask.StartDay.DayOfProject
            drv("FinishDayOfProject") = aTask.FinishDay.DayOfProject
            ' Apart from StartDayOfProject and FinishDayOfProject, which come from the task's day
            ' objects, each day-of-project value from here down is what mProject returns for the
            ' matching date. Those dates use the same .Date trimming as the date columns above.
            drv("AccrualDayOfProject") = mProject(aTask.AccountingCostAccrualDate)
            drv("UpdatedStartDayOfProject") = mProject(aTask.ActualStart.Date)
            drv("UpdatedFinishDayOfProject") = mProject(aTask.ActualFinish.Date)

            drv("EarlyStartDayOfProject") = mProject(aTask.EarlyStart.Date)
            drv("EarlyFinishDayOfProject") = mProject(aTask.EarlyFinish.Date)
            drv("LateStartDayOfProject") = mProject(aTask.LateStart.Date)
            drv("LateFinishDayOfProject") = mProject(aTask.LateFinish.Date)
            drv("ActualStartDayOfProject") = mProject(aTask.ReportedStart.Date)
            drv("ActualFinishDayOfProject") = mProject(aTask.ReportedFinish.Date)
            ' Modified and ConstraintDate are passed to mProject as stored, without taking .Date
            ' first.
            drv("ModifiedDayOfProject") = mProject(aTask.Modified)

            drv("ConstrainDayOfProject") = mProject(aTask.ConstraintDate)

            ' The row joins the table only at this point. If the table's constraints reject it,
            ' Rows.Add throws, and neither this task nor any later one is added.
            pTable.Rows.Add(drv)

            ' Clearing aTask drops only this local reference; the task itself stays in pTasks.
            aTask = Nothing
        Next


    End Sub

    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ProjectsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ProjectsRow)
        
        ''' <summary>
        ''' Builds an empty table named Projects. InitClass runs between BeginInit and EndInit so
        ''' that the schema it sets up is completed as one initialization step.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Projects"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from another table, but not its columns or rows.
        ''' CaseSensitive, Locale and Namespace are copied only where they differ from the source's
        ''' DataSet, so a value the source merely inherited stays inherited here. The source must
        ''' belong to a DataSet, because table.DataSet is read unconditionally. Prefix and
        ''' MinimumCapacity are always copied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor: the base restores the table from the serialized data, and
        ''' InitVars then binds the typed column fields to the restored columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Each Column property below returns the field that InitVars binds by name; if the table
        ''' has no column of that name, the field is Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectStart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectStartDayOfProjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectStartDayOfProject
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectFinishColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectFinish
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectFinishDayOfProjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectFinishDayOfProject
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectSpanDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectSpanDays
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectPlannedValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectPlannedValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectEarnedValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectEarnedValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectActualCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectActualCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectUpdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectUpdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectUpdateDayOfProjectColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectUpdateDayOfProject
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectPercentCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectPercentComplete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectGUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectGUID
            End Get
        End Property
        
        ''' <summary>
        ''' Count simply reports Rows.Count; Browsable(false) keeps it out of designer property
        ''' lists.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Casts the row at the given index to ProjectsRow. An index outside 0 to Count minus 1
        ''' throws from the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProjectsRow
            Get
                Return CType(Me.Rows(index),ProjectsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These four events use ProjectsRowChangeEventHandler, one for each stage of a change or
        ''' deletion of a Projects row.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectsRowChanging As ProjectsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectsRowChanged As ProjectsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectsRowDeleting As ProjectsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectsRowDeleted As ProjectsRowChangeEventHandler
        
        ''' <summary>
        ''' Appends a row that was already built. Rows.Add throws if the row belongs to another
        ''' table, is already in this one, or breaks a constraint.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddProjectsRow(ByVal row As ProjectsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds and appends a row in one call and returns that row. A duplicate key or other
        ''' constraint breach makes Rows.Add throw, and the row is not added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddProjectsRow( _
                    ByVal ProjectID As Long,  _
                    ByVal ProjectName As String,  _
                    ByVal ProjectStart As Date,  _
                    ByVal ProjectStartDayOfProject As Integer,  _
                    ByVal ProjectFinish As Date,  _
                    ByVal ProjectFinishDayOfProject As Integer,  _
                    ByVal ProjectSpanDays As Integer,  _
                    ByVal ProjectPlannedValue As Single,  _
                    ByVal ProjectEarnedValue As Single,  _
                    ByVal ProjectActualCost As Single,  _
                    ByVal ProjectUpdate As Date,  _
                    ByVal ProjectUpdateDayOfProject As Integer,  _
                    ByVal ProjectPercentComplete As Single,  _
                    ByVal ProjectGUID As String) As ProjectsRow
            Dim rowProjectsRow As ProjectsRow = CType(Me.NewRow,ProjectsRow)
            ' ItemArray fills columns by position, so this array's order must match the table's
            ' column order. ProjectID lands in the first column and ProjectGUID in the fourteenth;
            ' reordering either side shifts values into the wrong columns.
            Dim columnValuesArray() As Object = New Object() {ProjectID, ProjectName, ProjectStart, ProjectStartDayOfProject, ProjectFinish, ProjectFinishDayOfProject, ProjectSpanDays, ProjectPlannedValue, ProjectEarnedValue, ProjectActualCost, ProjectUpdate, ProjectUpdateDayOfProject, ProjectPercentComplete, ProjectGUID}
            rowProjectsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowProjectsRow)
            Return rowProjectsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByProjectID(ByVal ProjectID As Long) As ProjectsRow
            ' Rows.Find searches the primary key with ProjectID as its single key value. It
            ' returns Nothing when no row matches and throws if the table has no primary key.
            Return CType(Me.Rows.Find(New Object() {ProjectID}),ProjectsRow)
        End Function
        
        ''' <summary>
        ''' MyBase.Clone copies the schema without rows into a table made by CreateInstance, which
        ''' is why the result casts to ProjectsDataTable. InitVars then rebinds the column fields to
        ''' the clone's own columns, so they do not refer to columns of another table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProjectsDataTable = CType(MyBase.Clone,ProjectsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Base Clone calls this, so the copy it produces is a ProjectsDataTable rather than a
        ''' plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProjectsDataTable()
        End Function
        
        ''' <summary>
        ''' Binds each column field by name to the current Columns collection, leaving a field
        ''' Nothing when its name is not found. Clone and the deserialization constructor call it
        ''' after the columns exist.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnProjectID = MyBase.Columns("ProjectID")
            Me.columnProjectName = MyBase.Columns("ProjectName")
            Me.columnProjectStart = MyBase.Columns("ProjectStart")
            Me.columnProjectStartDayOfProject = MyBase.Columns("ProjectStartDayOfProject")
            Me.columnProjectFinish = MyBase.Columns("ProjectFinish")
            Me.columnProjectFinishDayOfProject = MyBase.Columns("ProjectFinishDayOfProject")
            Me.columnProjectSpanDays = MyBase.Columns("ProjectSpanDays")
            Me.columnProjectPlannedValue = MyBase.Columns("ProjectPlannedValue")
            Me.columnProjectEarnedValue = MyBase.Columns("ProjectEarnedValue")
            Me.columnProjectActualCost = MyBase.Columns("ProjectActualCost")
            Me.columnProjectUpdate = MyBase.Columns("ProjectUpdate")
            Me.columnProjectUpdateDayOfProject = MyBase.Columns("ProjectUpdateDayOfProject")
            Me.columnProjectPercentComplete = MyBase.Columns("ProjectPercentComplete")
            Me.columnProjectGUID = MyBase.Columns("ProjectGUID")
        End Sub
        
    End Class

End Class
