Option Strict Off
Option Explicit On

Partial Public Class ShadowReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TasksDataTable
        Inherits Global.System.Data.TypedTableBase(Of TasksRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Code1NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode1Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Code1ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode1Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Code2NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode2Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Code2ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode2Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Code3NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode3Name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Code3ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode3Value
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Code4NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCode4Name
            End Get
        End Property
        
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
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As TasksRow
            Get
                Return CType(Me.Rows(index),TasksRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TasksRowChanging As TasksRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TasksRowChanged As TasksRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TasksRowDeleting As TasksRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TasksRowDeleted As TasksRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddTasksRow(ByVal row As TasksRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddTasksRow( _
                    ByVal TaskID As Long,  _
                    ByVal Name As String,  _
                    ByVal GUID As String,  _
                    ByVal ActivityID As String,  _
                    ByVal parentBandsRowByTaskBand As BandsRow,  _
                    ByVal BandName As String,  _
                    ByVal BandSpanStart As Date,  _
                    ByVal BandSpanEnd As Date,  _
                    ByVal BandSpanDays As Integer,  _
                    ByVal RowID As Long,  _
                    ByVal Start As Date,  _
                    ByVal Finish As Date,  _
                    ByVal Duration As Single,  _
                    ByVal DurationType As String,  _
                    ByVal DurationComplete As Double,  _
                    ByVal DurationRemaining As Double,  _
                    ByVal UpdatedStart As Date,  _
                    ByVal UpdatedFinish As Date,  _
                    ByVal EarlyStart As Date,  _
                    ByVal EarlyFinish As Date,  _
                    ByVal LateStart As Date,  _
                    ByVal LateFinish As Date,  _
                    ByVal ActualStart As Date,  _
                    ByVal ActualFinish As Date,  _
                    ByVal Critical As Boolean,  _
                    ByVal TotalSlack As Double,  _
                    ByVal TotalFloat As Double,  _
                    ByVal Modified As Date,  _
                    ByVal ModifiedNote As String,  _
                    ByVal Impacted As Boolean,  _
                    ByVal Restricted As Boolean,  _
                    ByVal Frozen As Boolean,  _
                    ByVal PredTasks As Integer,  _
                    ByVal SuccTasks As Integer,  _
                    ByVal Milestone As Boolean,  _
                    ByVal Summary As Boolean,  _
                    ByVal PlannedValue As Single,  _
                    ByVal EarnedValue As Single,  _
                    ByVal ActualCost As Single,  _
                    ByVal AccrualMethod As String,  _
                    ByVal Constrained As Boolean,  _
                    ByVal ConstrainDate As Date,  _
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
                    ByVal Resources As String,  _
                    ByVal Calendar As String,  _
                    ByVal Outline As String,  _
                    ByVal Notes As Integer) As TasksRow
            Dim rowTasksRow As TasksRow = CType(Me.NewRow,TasksRow)
            Dim columnValuesArray() As Object = New Object() {TaskID, Name, GUID, ActivityID, Nothing, BandName, BandSpanStart, BandSpanEnd, BandSpanDays, RowID, Start, Finish, Duration, DurationType, DurationComplete, DurationRemaining, UpdatedStart, UpdatedFinish, EarlyStart, EarlyFinish, LateStart, LateFinish, ActualStart, ActualFinish, Critical, TotalSlack, TotalFloat, Modified, ModifiedNote, Impacted, Restricted, Frozen, PredTasks, SuccTasks, Milestone, Summary, PlannedValue, EarnedValue, ActualCost, AccrualMethod, Constrained, ConstrainDate, ConstrainType, PropertyClass, Code1Name, Code1Value, Code2Name, Code2Value, Code3Name, Code3Value, Code4Name, Code4Value, Code5Name, Code5Value, Code6Name, Code6Value, Resources, Calendar, Outline, Notes}
            If (Not (parentBandsRowByTaskBand) Is Nothing) Then
                columnValuesArray(4) = parentBandsRowByTaskBand(0)
            End If
            rowTasksRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTasksRow)
            Return rowTasksRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByTaskID(ByVal TaskID As Long) As TasksRow
            Return CType(Me.Rows.Find(New Object() {TaskID}),TasksRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TasksDataTable = CType(MyBase.Clone,TasksDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TasksDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnTaskID = MyBase.Columns("TaskID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnGUID = MyBase.Columns("GUID")
            Me.columnActivityID = MyBase.Columns("ActivityID")
            Me.columnBandID = MyBase.Columns("BandID")
            Me.columnBandName = MyBase.Columns("BandName")
            Me.columnBandSpanStart = MyBase.Columns("BandSpanStart")
            Me.columnBandSpanEnd = MyBase.Columns("BandSpanEnd")
            Me.columnBandSpanDays = MyBase.Columns("BandSpanDays")
            Me.columnRowID = MyBase.Columns("RowID")
            Me.columnStart = MyBase.Columns("Start")
            Me.columnFinish = MyBase.Columns("Finish")
            Me.columnDuration = MyBase.Columns("Duration")
            Me.columnDurationType = MyBase.Columns("DurationType")
            Me.columnDurationComplete = MyBase.Columns("DurationComplete")
            Me.columnDurationRemaining = MyBase.Columns("DurationRemaining")
            Me.columnUpdatedStart = MyBase.Columns("UpdatedStart")
            Me.columnUpdatedFinish = MyBase.Columns("UpdatedFinish")
            Me.columnEarlyStart = MyBase.Columns("EarlyStart")
            Me.columnEarlyFinish = MyBase.Columns("EarlyFinish")
            Me.columnLateStart = MyBase.Columns("LateStart")
            Me.columnLateFinish = MyBase.Columns("LateFinish")
            Me.columnActualStart = MyBase.Columns("ActualStart")
            Me.columnActualFinish = MyBase.Columns("ActualFinish")
            Me.columnCritical = MyBase.Columns("Critical")
            Me.columnTotalSlack = MyBase.Columns("TotalSlack")
            Me.columnTotalFloat = MyBase.Columns("TotalFloat")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnModifiedNote = MyBase.Columns("ModifiedNote")
            Me.columnImpacted = MyBase.Columns("Impacted")
            Me.columnRestricted = MyBase.Columns("Restricted")
            Me.columnFrozen = MyBase.Columns("Frozen")
            Me.columnPredTasks = MyBase.Columns("PredTasks")
            Me.columnSuccTasks = MyBase.Columns("SuccTasks")
            Me.columnMilestone = MyBase.Columns("Milestone")
            Me.columnSummary = MyBase.Columns("Summary")
            Me.columnPlannedValue = MyBase.Columns("PlannedValue")
            Me.columnEarnedValue = MyBase.Columns("EarnedValue")
            Me.columnActualCost = MyBase.Columns("ActualCost")
            Me.columnAccrualMethod = MyBase.Columns("AccrualMethod")
            Me.columnConstrained = MyBase.Columns("Constrained")
            Me.columnConstrainDate = MyBase.Columns("ConstrainDate")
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
            Me.columnResources = MyBase.Columns("Resources")
            Me.columnCalendar = MyBase.Columns("Calendar")
            Me.columnOutline = MyBase.Columns("Outline")
            Me.columnNotes = MyBase.Columns("Notes")
        End Sub
        
    End Class
    
End Class
