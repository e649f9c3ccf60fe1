Option Strict Off
Option Explicit On

Partial Public Class dsCostAccounting
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SuccessorsDataTable
        Inherits Global.System.Data.TypedTableBase(Of SuccessorsRow)
        
        Private columnTaskID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnStart As Global.System.Data.DataColumn
        
        Private columnStartDayOfProject As Global.System.Data.DataColumn
        
        Private columnFinish As Global.System.Data.DataColumn
        
        Private columnFinishDayOfProject As Global.System.Data.DataColumn
        
        Private columnDuration As Global.System.Data.DataColumn
        
        Private columnPlannedValue As Global.System.Data.DataColumn
        
        Private columnEarnedValue As Global.System.Data.DataColumn
        
        Private columnActualCost As Global.System.Data.DataColumn
        
        Private columnAccrualMethod As Global.System.Data.DataColumn
        
        Private columnAccrualDate As Global.System.Data.DataColumn
        
        Private columnAccrualDayOfProject As Global.System.Data.DataColumn
        
        Private columnTotalSlack As Global.System.Data.DataColumn
        
        Private columnTotalFloat As Global.System.Data.DataColumn
        
        Private columnUpdatedStart As Global.System.Data.DataColumn
        
        Private columnUpdatedStartDayOfProject As Global.System.Data.DataColumn
        
        Private columnUpdatedFinish As Global.System.Data.DataColumn
        
        Private columnUpdatedFinishDayOfProject As Global.System.Data.DataColumn
        
        Private columnBandID As Global.System.Data.DataColumn
        
        Private columnBandName As Global.System.Data.DataColumn
        
        Private columnBandSpanStart As Global.System.Data.DataColumn
        
        Private columnBandSpanStartDayOfProject As Global.System.Data.DataColumn
        
        Private columnBandSpanEnd As Global.System.Data.DataColumn
        
        Private columnBandSpanEndDayOfProject As Global.System.Data.DataColumn
        
        Private columnBandSpanDays As Global.System.Data.DataColumn
        
        Private columnBandWorkDays As Global.System.Data.DataColumn
        
        Private columnBandPercentComplete As Global.System.Data.DataColumn
        
        Private columnBandPlannedValue As Global.System.Data.DataColumn
        
        Private columnBandEarnedValue As Global.System.Data.DataColumn
        
        Private columnBandActualCost As Global.System.Data.DataColumn
        
        Private columnBandAccrualMethod As Global.System.Data.DataColumn
        
        Private columnBandAccrualMethodName As Global.System.Data.DataColumn
        
        Private columnBandAccrualDate As Global.System.Data.DataColumn
        
        Private columnBandAccrualDayOfProject As Global.System.Data.DataColumn
        
        Private columnBandAccountingMethod As Global.System.Data.DataColumn
        
        Private columnBandAccountingMethodName As Global.System.Data.DataColumn
        
        Private columnEarlyStart As Global.System.Data.DataColumn
        
        Private columnEarlyStartDayOfProject As Global.System.Data.DataColumn
        
        Private columnEarlyFinish As Global.System.Data.DataColumn
        
        Private columnEarlyFinishDayOfProject As Global.System.Data.DataColumn
        
        Private columnLateStart As Global.System.Data.DataColumn
        
        Private columnLateStartDayOfProject As Global.System.Data.DataColumn
        
        Private columnLateFinish As Global.System.Data.DataColumn
        
        Private columnLateFinishDayOfProject As Global.System.Data.DataColumn
        
        Private columnActualStart As Global.System.Data.DataColumn
        
        Private columnActualStartDayOfProject As Global.System.Data.DataColumn
        
        Private columnActualFinish As Global.System.Data.DataColumn
        
        Private columnActualFinishDayOfProject As Global.System.Data.DataColumn
        
        Private columnActivityID As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnModifiedDayOfProject As Global.System.Data.DataColumn
        
        Private columnModifiedNote As Global.System.Data.DataColumn
        
        Private columnDurationType As Global.System.Data.DataColumn
        
        Private columnDurationComplete As Global.System.Data.DataColumn
        
        Private columnDurationRemaining As Global.System.Data.DataColumn
        
        Private columnCritical As Global.System.Data.DataColumn
        
        Private columnImpacted As Global.System.Data.DataColumn
        
        Private columnRestricted As Global.System.Data.DataColumn
        
        Private columnFrozen As Global.System.Data.DataColumn
        
        Private columnPredTasks As Global.System.Data.DataColumn
        
        Private columnSuccTasks As Global.System.Data.DataColumn
        
        Private columnMilestone As Global.System.Data.DataColumn
        
        Private columnSummary As Global.System.Data.DataColumn
        
        Private columnConstrained As Global.System.Data.DataColumn
        
        Private columnConstrainDate As Global.System.Data.DataColumn
        
        Private columnConstrainDayOfProject As Global.System.Data.DataColumn
        
        Private columnConstrainType As Global.System.Data.DataColumn
        
        Private columnPropertyClass As Global.System.Data.DataColumn
        
        Private columnCode1Name As Global.System.Data.DataColumn
        
        Private columnCode1Value As Global.System.Data.DataColumn
        
        Private columnCode2Name As Global.System.Data.DataColumn
        
        Private columnCode2Value As Global.System.Data.DataColumn
        
        Private columnCode3Name As Global.System.Data.DataColumn
        
        Private columnCode3Value As Global.System.Data.DataColumn
        
        Private columnCode4Name As Global.System.Data.DataColumn
        
        Private columnCode4Value As Global.System.Data.DataColumn
        
        Private columnCode5Name As Global.System.Data.DataColumn
        
        Private columnCode5Value As Global.System.Data.DataColumn
        
        Private columnCode6Name As Global.System.Data.DataColumn
        
        Private columnCode6Value As Global.System.Data.DataColumn
        
        Private columnGUID As Global.System.Data.DataColumn
        
        Private columnResources As Global.System.Data.DataColumn
        
        Private columnCalendar As Global.System.Data.DataColumn
        
        Private columnOutline As Global.System.Data.DataColumn
        
        Private columnRowID As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Code4ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode4Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Code5NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode5Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Code5ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode5Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Code6NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode6Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Code6ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode6Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ResourcesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResources
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CalendarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCalendar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OutlineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutline
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RowIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRowID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SuccessorsRow
            Get
                Return CType(Me.Rows(index),SuccessorsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SuccessorsRowChanging As SuccessorsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SuccessorsRowChanged As SuccessorsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SuccessorsRowDeleting As SuccessorsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event SuccessorsRowDeleted As SuccessorsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddSuccessorsRow(ByVal row As SuccessorsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddSuccessorsRow( _
                    ByVal parentTasksRowByTasks_Successors As TasksRow,  _
                    ByVal Name As String,  _
                    ByVal Start As Date,  _
                    ByVal StartDayOfProject As Integer,  _
                    ByVal Finish As Date,  _
                    ByVal FinishDayOfProject As Integer,  _
                    ByVal Duration As Single,  _
                    ByVal PlannedValue As Single,  _
                    ByVal EarnedValue As Single,  _
                    ByVal ActualCost As Single,  _
                    ByVal AccrualMethod As String,  _
                    ByVal AccrualDate As Date,  _
                    ByVal AccrualDayOfProject As Integer,  _
                    ByVal TotalSlack As Double,  _
                    ByVal TotalFloat As Double,  _
                    ByVal UpdatedStart As Date,  _
                    ByVal UpdatedStartDayOfProject As Integer,  _
                    ByVal UpdatedFinish As Date,  _
                    ByVal UpdatedFinishDayOfProject As Integer,  _
                    ByVal BandID As Long,  _
                    ByVal BandName As String,  _
                    ByVal BandSpanStart As Date,  _
                    ByVal BandSpanStartDayOfProject As Integer,  _
                    ByVal BandSpanEnd As Date,  _
                    ByVal BandSpanEndDayOfProject As Integer,  _
                    ByVal BandSpanDays As Integer,  _
                    ByVal BandWorkDays As Integer,  _
                    ByVal BandPercentComplete As Single,  _
                    ByVal BandPlannedValue As Single,  _
                    ByVal BandEarnedValue As Single,  _
                    ByVal BandActualCost As Single,  _
                    ByVal BandAccrualMethod As Integer,  _
                    ByVal BandAccrualMethodName As String,  _
                    ByVal BandAccrualDate As Date,  _
                    ByVal BandAccrualDayOfProject As Integer,  _
                    ByVal BandAccountingMethod As Integer,  _
                    ByVal BandAccountingMethodName As String,  _
                    ByVal EarlyStart As Date,  _
                    ByVal EarlyStartDayOfProject As Integer,  _
                    ByVal EarlyFinish As Date,  _
                    ByVal EarlyFinishDayOfProject As Integer,  _
                    ByVal LateStart As Date,  _
                    ByVal LateStartDayOfProject As Integer,  _
                    ByVal LateFinish As Date,  _
                    ByVal LateFinishDayOfProject As Integer,  _
                    ByVal ActualStart As Date,  _
                    ByVal ActualStartDayOfProject As Integer,  _
                    ByVal ActualFinish As Date,  _
                    ByVal ActualFinishDayOfProject As Integer,  _
                    ByVal ActivityID As String,  _
                    ByVal Modified As Date,  _
                    ByVal ModifiedDayOfProject As Integer,  _
                    ByVal ModifiedNote As String,  _
                    ByVal DurationType As String,  _
                    ByVal DurationComplete As Double,  _
                    ByVal DurationRemaining As Double,  _
                    ByVal Critical As Boolean,  _
                    ByVal Impacted As Boolean,  _
                    ByVal Restricted As Boolean,  _
                    ByVal Frozen As Boolean,  _
                    ByVal PredTasks As Integer,  _
                    ByVal SuccTasks As Integer,  _
                    ByVal Milestone As Boolean,  _
                    ByVal Summary As Boolean,  _
                    ByVal Constrained As Boolean,  _
                    ByVal ConstrainDate As Date,  _
                    ByVal ConstrainDayOfProject As Integer,  _
                    ByVal ConstrainType As String,  _
                    ByVal PropertyClass As String,  _
                    ByVal Code1Name As String,  _
                    ByVal Code1Value As String,  _
                    ByVal Code2Name As String,  _
                    ByVal Code2Value As String,  _
                    ByVal Code3Name As String,  _
                    ByVal Code3Value As String,  _
                    ByVal Code4Name As String,  _
                    ByVal Code4Value As String,  _
                    ByVal Code5Name As String,  _
                    ByVal Code5Value As String,  _
                    ByVal Code6Name As String,  _
                    ByVal Code6Value As String,  _
                    ByVal GUID As String,  _
                    ByVal Resources As String,  _
                    ByVal Calendar As String,  _
                    ByVal Outline As String,  _
                    ByVal RowID As Long,  _
                    ByVal Notes As Integer) As SuccessorsRow
            Dim rowSuccessorsRow As SuccessorsRow = CType(Me.NewRow,SuccessorsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Name, Start, StartDayOfProject, Finish, FinishDayOfProject, Duration, PlannedValue, EarnedValue, ActualCost, AccrualMethod, AccrualDate, AccrualDayOfProject, TotalSlack, TotalFloat, UpdatedStart, UpdatedStartDayOfProject, UpdatedFinish, UpdatedFinishDayOfProject, BandID, BandName, BandSpanStart, BandSpanStartDayOfProject, BandSpanEnd, BandSpanEndDayOfProject, BandSpanDays, BandWorkDays, BandPercentComplete, BandPlannedValue, BandEarnedValue, BandActualCost, BandAccrualMethod, BandAccrualMethodName, BandAccrualDate, BandAccrualDayOfProject, BandAccountingMethod, BandAccountingMethodName, EarlyStart, EarlyStartDayOfProject, EarlyFinish, EarlyFinishDayOfProject, LateStart, LateStartDayOfProject, LateFinish, LateFinishDayOfProject, ActualStart, ActualStartDayOfProject, ActualFinish, ActualFinishDayOfProject, ActivityID, Modified, ModifiedDayOfProject, ModifiedNote, DurationType, DurationComplete, DurationRemaining, Critical, Impacted, Restricted, Frozen, PredTasks, SuccTasks, Milestone, Summary, Constrained, ConstrainDate, ConstrainDayOfProject, ConstrainType, PropertyClass, Code1Name, Code1Value, Code2Name, Code2Value, Code3Name, Code3Value, Code4Name, Code4Value, Code5Name, Code5Value, Code6Name, Code6Value, GUID, Resources, Calendar, Outline, RowID, Notes}
            If (Not (parentTasksRowByTasks_Successors) Is Nothing) Then
                columnValuesArray(0) = parentTasksRowByTasks_Successors(0)
            End If
            rowSuccessorsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSuccessorsRow)
            Return rowSuccessorsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByTaskID(ByVal TaskID As Long) As SuccessorsRow
            Return CType(Me.Rows.Find(New Object() {TaskID}),SuccessorsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SuccessorsDataTable = CType(MyBase.Clone,SuccessorsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SuccessorsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnTaskID = MyBase.Columns("TaskID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnStart = MyBase.Columns("Start")
            Me.columnStartDayOfProject = MyBase.Columns("StartDayOfProject")
            Me.columnFinish = MyBase.Columns("Finish")
            Me.columnFinishDayOfProject = MyBase.Columns("FinishDayOfProject")
            Me.columnDuration = MyBase.Columns("Duration")
            Me.columnPlannedValue = MyBase.Columns("PlannedValue")
            Me.columnEarnedValue = MyBase.Columns("EarnedValue")
            Me.columnActualCost = MyBase.Columns("ActualCost")
            Me.columnAccrualMethod = MyBase.Columns("AccrualMethod")
            Me.columnAccrualDate = MyBase.Columns("AccrualDate")
            Me.columnAccrualDayOfProject = MyBase.Columns("AccrualDayOfProject")
            Me.columnTotalSlack = MyBase.Columns("TotalSlack")
            Me.columnTotalFloat = MyBase.Columns("TotalFloat")
            Me.columnUpdatedStart = MyBase.Columns("UpdatedStart")
            Me.columnUpdatedStartDayOfProject = MyBase.Columns("UpdatedStartDayOfProject")
            Me.columnUpdatedFinish = MyBase.Columns("UpdatedFinish")
            Me.columnUpdatedFinishDayOfProject = MyBase.Columns("UpdatedFinishDayOfProject")
            Me.columnBandID = MyBase.Columns("BandID")
            Me.columnBandName = MyBase.Columns("BandName")
            Me.columnBandSpanStart = MyBase.Columns("BandSpanStart")
            Me.columnBandSpanStartDayOfProject = MyBase.Columns("BandSpanStartDayOfProject")
            Me.columnBandSpanEnd = MyBase.Columns("BandSpanEnd")
            Me.columnBandSpanEndDayOfProject = MyBase.Columns("BandSpanEndDayOfProject")
            Me.columnBandSpanDays = MyBase.Columns("BandSpanDays")
            Me.columnBandWorkDays = MyBase.Columns("BandWorkDays")
            Me.columnBandPercentComplete = MyBase.Columns("BandPercentComplete")
            Me.columnBandPlannedValue = MyBase.Columns("BandPlannedValue")
            Me.columnBandEarnedValue = MyBase.Columns("BandEarnedValue")
            Me.columnBandActualCost = MyBase.Columns("BandActualCost")
            Me.columnBandAccrualMethod = MyBase.Columns("BandAccrualMethod")
            Me.columnBandAccrualMethodName = MyBase.Columns("BandAccrualMethodName")
            Me.columnBandAccrualDate = MyBase.Columns("BandAccrualDate")
            Me.columnBandAccrualDayOfProject = MyBase.Columns("BandAccrualDayOfProject")
            Me.columnBandAccountingMethod = MyBase.Columns("BandAccountingMethod")
            Me.columnBandAccountingMethodName = MyBase.Columns("BandAccountingMethodName")
            Me.columnEarlyStart = MyBase.Columns("EarlyStart")
            Me.columnEarlyStartDayOfProject = MyBase.Columns("EarlyStartDayOfProject")
            Me.columnEarlyFinish = MyBase.Columns("EarlyFinish")
            Me.columnEarlyFinishDayOfProject = MyBase.Columns("EarlyFinishDayOfProject")
            Me.columnLateStart = MyBase.Columns("LateStart")
            Me.columnLateStartDayOfProject = MyBase.Columns("LateStartDayOfProject")
            Me.columnLateFinish = MyBase.Columns("LateFinish")
            Me.columnLateFinishDayOfProject = MyBase.Columns("LateFinishDayOfProject")
            Me.columnActualStart = MyBase.Columns("ActualStart")
            Me.columnActualStartDayOfProject = MyBase.Columns("ActualStartDayOfProject")
            Me.columnActualFinish = MyBase.Columns("ActualFinish")
            Me.columnActualFinishDayOfProject = MyBase.Columns("ActualFinishDayOfProject")
            Me.columnActivityID = MyBase.Columns("ActivityID")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnModifiedDayOfProject = MyBase.Columns("ModifiedDayOfProject")
            Me.columnModifiedNote = MyBase.Columns("ModifiedNote")
            Me.columnDurationType = MyBase.Columns("DurationType")
            Me.columnDurationComplete = MyBase.Columns("DurationComplete")
            Me.columnDurationRemaining = MyBase.Columns("DurationRemaining")
            Me.columnCritical = MyBase.Columns("Critical")
            Me.columnImpacted = MyBase.Columns("Impacted")
            Me.columnRestricted = MyBase.Columns("Restricted")
            Me.columnFrozen = MyBase.Columns("Frozen")
            Me.columnPredTasks = MyBase.Columns("PredTasks")
            Me.columnSuccTasks = MyBase.Columns("SuccTasks")
            Me.columnMilestone = MyBase.Columns("Milestone")
            Me.columnSummary = MyBase.Columns("Summary")
            Me.columnConstrained = MyBase.Columns("Constrained")
            Me.columnConstrainDate = MyBase.Columns("ConstrainDate")
            Me.columnConstrainDayOfProject = MyBase.Columns("ConstrainDayOfProject")
            Me.columnConstrainType = MyBase.Columns("ConstrainType")
            Me.columnPropertyClass = MyBase.Columns("PropertyClass")
            Me.columnCode1Name = MyBase.Columns("Code1Name")
            Me.columnCode1Value = MyBase.Columns("Code1Value")
            Me.columnCode2Name = MyBase.Columns("Code2Name")
            Me.columnCode2Value = MyBase.Columns("Code2Value")
            Me.columnCode3Name = MyBase.Columns("Code3Name")
            Me.columnCode3Value = MyBase.Columns("Code3Value")
            Me.columnCode4Name = MyBase.Columns("Code4Name")
            Me.columnCode4Value = MyBase.Columns("Code4Value")
            Me.columnCode5Name = MyBase.Columns("Code5Name")
            Me.columnCode5Value = MyBase.Columns("Code5Value")
            Me.columnCode6Name = MyBase.Columns("Code6Name")
            Me.columnCode6Value = MyBase.Columns("Code6Value")
            Me.columnGUID = MyBase.Columns("GUID")
            Me.columnResources = MyBase.Columns("Resources")
            Me.columnCalendar = MyBase.Columns("Calendar")
            Me.columnOutline = MyBase.Columns("Outline")
            Me.columnRowID = MyBase.Columns("RowID")
            Me.columnNotes = MyBase.Columns("Notes")
        End Sub
        
    End Class
    
End Class
