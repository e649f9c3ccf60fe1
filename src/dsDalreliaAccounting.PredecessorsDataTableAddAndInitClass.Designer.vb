Option Strict Off
Option Explicit On

Partial Public Class dsDalreliaAccounting
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PredecessorsDataTable
        Inherits Global.System.Data.TypedTableBase(Of PredecessorsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddPredecessorsRow(ByVal parentTasksRowByTasks_Predecessors As TasksRow, ByVal Name As String, ByVal Start As Date, ByVal Finish As Date, ByVal Duration As Single, ByVal PlannedValue As Single, ByVal EarnedValue As Single, ByVal ActualCost As Single, ByVal AccrualMethod As String, ByVal AccrualDate As Date, ByVal TotalSlack As Double, ByVal TotalFloat As Double, ByVal UpdatedStart As Date, ByVal UpdatedFinish As Date, ByVal BandID As Long, ByVal BandName As String, ByVal BandSpanStart As Date, ByVal BandSpanEnd As Date, ByVal BandSpanDays As Integer, ByVal BandWorkDays As Integer, ByVal BandPercentComplete As Single, ByVal BandPlannedValue As Single, ByVal BandEarnedValue As Single, ByVal BandActualCost As Single, ByVal BandAccrualMethod As Integer, ByVal BandAccrualMethodName As String, ByVal BandAccrualDate As Date, ByVal BandAccountingMethod As Integer, ByVal BandAccountingMethodName As String, ByVal EarlyStart As Date, ByVal EarlyFinish As Date, ByVal LateStart As Date, ByVal LateFinish As Date, ByVal ActualStart As Date, ByVal ActualFinish As Date, ByVal ActivityID As String, ByVal Modified As Date, ByVal ModifiedNote As String, ByVal DurationType As String, ByVal DurationComplete As Double, ByVal DurationRemaining As Double, ByVal Critical As Boolean, ByVal Impacted As Boolean, ByVal Restricted As Boolean, ByVal Frozen As Boolean, ByVal PredTasks As Integer, ByVal SuccTasks As Integer, ByVal Milestone As Boolean, ByVal Summary As Boolean, ByVal Constrained As Boolean, ByVal ConstrainDate As Date, ByVal ConstrainType As String, ByVal PropertyClass As String, ByVal Code1Name As String, ByVal Code1Value As String, ByVal Code2Name As String, ByVal Code2Value As String, ByVal Code3Name As String, ByVal Code3Value As String, ByVal Code4Name As String, ByVal Code4Value As String, ByVal Code5Name As String, ByVal Code5Value As String, ByVal Code6Name As String, ByVal Code6Value As String, ByVal GUID As String, ByVal Resources As String, ByVal Calendar As String, ByVal Outline As String, ByVal RowID As Long, ByVal Notes As Integer) As PredecessorsRow
            Dim rowPredecessorsRow As PredecessorsRow = CType(Me.NewRow,PredecessorsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Name, Start, Finish, Duration, PlannedValue, EarnedValue, ActualCost, AccrualMethod, AccrualDate, TotalSlack, TotalFloat, UpdatedStart, UpdatedFinish, BandID, BandName, BandSpanStart, BandSpanEnd, BandSpanDays, BandWorkDays, BandPercentComplete, BandPlannedValue, BandEarnedValue, BandActualCost, BandAccrualMethod, BandAccrualMethodName, BandAccrualDate, BandAccountingMethod, BandAccountingMethodName, EarlyStart, EarlyFinish, LateStart, LateFinish, ActualStart, ActualFinish, ActivityID, Modified, ModifiedNote, DurationType, DurationComplete, DurationRemaining, Critical, Impacted, Restricted, Frozen, PredTasks, SuccTasks, Milestone, Summary, Constrained, ConstrainDate, ConstrainType, PropertyClass, Code1Name, Code1Value, Code2Name, Code2Value, Code3Name, Code3Value, Code4Name, Code4Value, Code5Name, Code5Value, Code6Name, Code6Value, GUID, Resources, Calendar, Outline, RowID, Notes}
            If (Not (parentTasksRowByTasks_Predecessors) Is Nothing) Then
                columnValuesArray(0) = parentTasksRowByTasks_Predecessors(0)
            End If
            rowPredecessorsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPredecessorsRow)
            Return rowPredecessorsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByTaskID(ByVal TaskID As Long) As PredecessorsRow
            Return CType(Me.Rows.Find(New Object() {TaskID}),PredecessorsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PredecessorsDataTable = CType(MyBase.Clone,PredecessorsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PredecessorsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnTaskID = MyBase.Columns("TaskID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnStart = MyBase.Columns("Start")
            Me.columnFinish = MyBase.Columns("Finish")
            Me.columnDuration = MyBase.Columns("Duration")
            Me.columnPlannedValue = MyBase.Columns("PlannedValue")
            Me.columnEarnedValue = MyBase.Columns("EarnedValue")
            Me.columnActualCost = MyBase.Columns("ActualCost")
            Me.columnAccrualMethod = MyBase.Columns("AccrualMethod")
            Me.columnAccrualDate = MyBase.Columns("AccrualDate")
            Me.columnTotalSlack = MyBase.Columns("TotalSlack")
            Me.columnTotalFloat = MyBase.Columns("TotalFloat")
            Me.columnUpdatedStart = MyBase.Columns("UpdatedStart")
            Me.columnUpdatedFinish = MyBase.Columns("UpdatedFinish")
            Me.columnBandID = MyBase.Columns("BandID")
            Me.columnBandName = MyBase.Columns("BandName")
            Me.columnBandSpanStart = MyBase.Columns("BandSpanStart")
            Me.columnBandSpanEnd = MyBase.Columns("BandSpanEnd")
            Me.columnBandSpanDays = MyBase.Columns("BandSpanDays")
            Me.columnBandWorkDays = MyBase.Columns("BandWorkDays")
            Me.columnBandPercentComplete = MyBase.Columns("BandPercentComplete")
            Me.columnBandPlannedValue = MyBase.Columns("BandPlannedValue")
            Me.columnBandEarnedValue = MyBase.Columns("BandEarnedValue")
            Me.columnBandActualCost = MyBase.Columns("BandActualCost")
            Me.columnBandAccrualMethod = MyBase.Columns("BandAccrualMethod")
            Me.columnBandAccrualMethodName = MyBase.Columns("BandAccrualMethodName")
            Me.columnBandAccrualDate = MyBase.Columns("BandAccrualDate")
            Me.columnBandAccountingMethod = MyBase.Columns("BandAccountingMethod")
            Me.columnBandAccountingMethodName = MyBase.Columns("BandAccountingMethodName")
            Me.columnEarlyStart = MyBase.Columns("EarlyStart")
            Me.columnEarlyFinish = MyBase.Columns("EarlyFinish")
            Me.columnLateStart = MyBase.Columns("LateStart")
            Me.columnLateFinish = MyBase.Columns("LateFinish")
            Me.columnActualStart = MyBase.Columns("ActualStart")
            Me.columnActualFinish = MyBase.Columns("ActualFinish")
            Me.columnActivityID = MyBase.Columns("ActivityID")
            Me.columnModified = MyBase.Columns("Modified")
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnTaskID = New Global.System.Data.DataColumn("TaskID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaskID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnStart = New Global.System.Data.DataColumn("Start", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStart)
            Me.columnFinish = New Global.System.Data.DataColumn("Finish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinish)
            Me.columnDuration = New Global.System.Data.DataColumn("Duration", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuration)
            Me.columnPlannedValue = New Global.System.Data.DataColumn("PlannedValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlannedValue)
            Me.columnEarnedValue = New Global.System.Data.DataColumn("EarnedValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnedValue)
            Me.columnActualCost = New Global.System.Data.DataColumn("ActualCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualCost)
            Me.columnAccrualMethod = New Global.System.Data.DataColumn("AccrualMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccrualMethod)
            Me.columnAccrualDate = New Global.System.Data.DataColumn("AccrualDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccrualDate)
            Me.columnTotalSlack = New Global.System.Data.DataColumn("TotalSlack", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalSlack)
            Me.columnTotalFloat = New Global.System.Data.DataColumn("TotalFloat", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalFloat)
            Me.columnUpdatedStart = New Global.System.Data.DataColumn("UpdatedStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedStart)
            Me.columnUpdatedFinish = New Global.System.Data.DataColumn("UpdatedFinish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedFinish)
            Me.columnBandID = New Global.System.Data.DataColumn("BandID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandID)
            Me.columnBandName = New Global.System.Data.DataColumn("BandName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandName)
            Me.columnBandSpanStart = New Global.System.Data.DataColumn("BandSpanStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandSpanStart)
            Me.columnBandSpanEnd = New Global.System.Data.DataColumn("BandSpanEnd", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandSpanEnd)
            Me.columnBandSpanDays = New Global.System.Data.DataColumn("BandSpanDays", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandSpanDays)
            Me.columnBandWorkDays = New Global.System.Data.DataColumn("BandWorkDays", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandWorkDays)
            Me.columnBandPercentComplete = New Global.System.Data.DataColumn("BandPercentComplete", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandPercentComplete)
            Me.columnBandPlannedValue = New Global.System.Data.DataColumn("BandPlannedValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandPlannedValue)
            Me.columnBandEarnedValue = New Global.System.Data.DataColumn("BandEarnedValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandEarnedValue)
            Me.columnBandActualCost = New Global.System.Data.DataColumn("BandActualCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandActualCost)
            Me.columnBandAccrualMethod = New Global.System.Data.DataColumn("BandAccrualMethod", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandAccrualMethod)
            Me.columnBandAccrualMethodName = New Global.System.Data.DataColumn("BandAccrualMethodName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandAccrualMethodName)
            Me.columnBandAccrualDate = New Global.System.Data.DataColumn("BandAccrualDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandAccrualDate)
            Me.columnBandAccountingMethod = New Global.System.Data.DataColumn("BandAccountingMethod", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandAccountingMethod)
            Me.columnBandAccountingMethodName = New Global.System.Data.DataColumn("BandAccountingMethodName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandAccountingMethodName)
            Me.columnEarlyStart = New Global.System.Data.DataColumn("EarlyStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarlyStart)
            Me.columnEarlyFinish = New Global.System.Data.DataColumn("EarlyFinish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarlyFinish)
            Me.columnLateStart = New Global.System.Data.DataColumn("LateStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLateStart)
            Me.columnLateFinish = New Global.System.Data.DataColumn("LateFinish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLateFinish)
            Me.columnActualStart = New Global.System.Data.DataColumn("ActualStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualStart)
            Me.columnActualFinish = New Global.System.Data.DataColumn("ActualFinish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualFinish)
            Me.columnActivityID = New Global.System.Data.DataColumn("ActivityID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActivityID)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnModifiedNote = New Global.System.Data.DataColumn("ModifiedNote", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedNote)
            Me.columnDurationType = New Global.System.Data.DataColumn("DurationType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDurationType)
            Me.columnDurationComplete = New Global.System.Data.DataColumn("DurationComplete", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDurationComplete)
            Me.columnDurationRemaining = New Global.System.Data.DataColumn("DurationRemaining", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDurationRemaining)
            Me.columnCritical = New Global.System.Data.DataColumn("Critical", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCritical)
            Me.columnImpacted = New Global.System.Data.DataColumn("Impacted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImpacted)
            Me.columnRestricted = New Global.System.Data.DataColumn("Restricted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRestricted)
            Me.columnFrozen = New Global.System.Data.DataColumn("Frozen", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFrozen)
            Me.columnPredTasks = New Global.System.Data.DataColumn("PredTasks", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPredTasks)
            Me.columnSuccTasks = New Global.System.Data.DataColumn("SuccTasks", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuccTasks)
            Me.columnMilestone = New Global.System.Data.DataColumn("Milestone", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMilestone)
            Me.columnSummary = New Global.System.Data.DataColumn("Summary", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSummary)
            Me.columnConstrained = New Global.System.Data.DataColumn("Constrained", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConstrained)
            Me.columnConstrainDate = New Global.System.Data.DataColumn("ConstrainDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConstrainDate)
            Me.columnConstrainType = New Global.System.Data.DataColumn("ConstrainType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConstrainType)
            Me.columnPropertyClass = New Global.System.Data.DataColumn("PropertyClass", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPropertyClass)
            Me.columnCode1Name = New Global.System.Data.DataColumn("Code1Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode1Name)
            Me.columnCode1Value = New Global.System.Data.DataColumn("Code1Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode1Value)
            Me.columnCode2Name = New Global.System.Data.DataColumn("Code2Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode2Name)
            Me.columnCode2Value = New Global.System.Data.DataColumn("Code2Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode2Value)
            Me.columnCode3Name = New Global.System.Data.DataColumn("Code3Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode3Name)
            Me.columnCode3Value = New Global.System.Data.DataColumn("Code3Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode3Value)
            Me.columnCode4Name = New Global.System.Data.DataColumn("Code4Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode4Name)
            Me.columnCode4Value = New Global.System.Data.DataColumn("Code4Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode4Value)
            Me.columnCode5Name = New Global.System.Data.DataColumn("Code5Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode5Name)
            Me.columnCode5Value = New Global.System.Data.DataColumn("Code5Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode5Value)
            Me.columnCode6Name = New Global.System.Data.DataColumn("Code6Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode6Name)
            Me.columnCode6Value = New Global.System.Data.DataColumn("Code6Value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCode6Value)
            Me.columnGUID = New Global.System.Data.DataColumn("GUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGUID)
            Me.columnResources = New Global.System.Data.DataColumn("Resources", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResources)
            Me.columnCalendar = New Global.System.Data.DataColumn("Calendar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalendar)
            Me.columnOutline = New Global.System.Data.DataColumn("Outline", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutline)
            Me.columnRowID = New Global.System.Data.DataColumn("RowID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRowID)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTaskID}, true))
            Me.columnTaskID.AllowDBNull = false
            Me.columnTaskID.ReadOnly = true
            Me.columnTaskID.Unique = true
            Me.columnTaskID.Caption = "Task#"
            Me.columnName.AllowDBNull = false
            Me.columnStart.AllowDBNull = false
            Me.columnStart.ReadOnly = true
            Me.columnFinish.AllowDBNull = false
            Me.columnFinish.ReadOnly = true
            Me.columnDuration.ReadOnly = true
            Me.columnTotalFloat.ReadOnly = true
            Me.columnTotalFloat.Caption = "Total Float"
            Me.columnUpdatedStart.ReadOnly = true
            Me.columnUpdatedStart.Caption = "Updated Start"
            Me.columnUpdatedFinish.ReadOnly = true
            Me.columnUpdatedFinish.Caption = "Updated Finish"
            Me.columnBandID.ReadOnly = true
            Me.columnBandID.Caption = "Band ID"
            Me.columnBandName.Caption = "Band Name"
            Me.columnBandSpanStart.ReadOnly = true
            Me.columnBandSpanStart.Caption = "Band Start"
            Me.columnBandSpanEnd.ReadOnly = true
            Me.columnBandSpanEnd.Caption = "Band End"
            Me.columnBandSpanDays.ReadOnly = true
            Me.columnBandSpanDays.Caption = "Band Span Days"
            Me.columnBandWorkDays.ReadOnly = true
            Me.columnBandWorkDays.Caption = "Band Work Days"
            Me.columnBandPercentComplete.ReadOnly = true
            Me.columnBandPercentComplete.Caption = "% Complete"
            Me.columnBandPlannedValue.ReadOnly = true
            Me.columnBandPlannedValue.Caption = "Planned Value"
            Me.columnBandEarnedValue.ReadOnly = true
            Me.columnBandEarnedValue.Caption = "Earned Value"
            Me.columnBandActualCost.ReadOnly = true
            Me.columnBandActualCost.Caption = "Actual Cost"
            Me.columnBandAccrualMethod.ReadOnly = true
            Me.columnBandAccrualMethod.Caption = "Accrual Method"
            Me.columnBandAccrualMethodName.Caption = "Accrual Method"
            Me.columnBandAccrualDate.ReadOnly = true
            Me.columnBandAccrualDate.Caption = "Accrual Date"
            Me.columnBandAccountingMethod.ReadOnly = true
            Me.columnBandAccountingMethod.Caption = "Accounting Method"
            Me.columnBandAccountingMethodName.Caption = "Accounting Method"
            Me.columnEarlyStart.ReadOnly = true
            Me.columnEarlyStart.Caption = "Early Start"
            Me.columnEarlyFinish.ReadOnly = true
            Me.columnEarlyFinish.Caption = "Early Finish"
            Me.columnLateStart.ReadOnly = true
            Me.columnLateStart.Caption = "Late Start"
            Me.columnLateFinish.ReadOnly = true
            Me.columnLateFinish.Caption = "Late Finish"
            Me.columnActualStart.ReadOnly = true
            Me.columnActualStart.Caption = "Actual Start"
            Me.columnActualFinish.ReadOnly = true
            Me.columnActualFinish.Caption = "Actual Finish"
            Me.columnModifiedNote.Caption = "Modified Note"
            Me.columnDurationType.ReadOnly = true
            Me.columnDurationType.Caption = "Dur Type"
            Me.columnDurationComplete.ReadOnly = true
            Me.columnDurationComplete.Caption = "Duration Complete"
            Me.columnDurationRemaining.ReadOnly = true
            Me.columnDurationRemaining.Caption = "Duration Remaining"
            Me.columnCritical.ReadOnly = true
            Me.columnRestricted.ReadOnly = true
            Me.columnPredTasks.ReadOnly = true
            Me.columnPredTasks.Caption = "Pred Tasks"
            Me.columnSuccTasks.ReadOnly = true
            Me.columnSuccTasks.Caption = "Succ Tasks"
            Me.columnMilestone.ReadOnly = true
            Me.columnSummary.ReadOnly = true
            Me.columnConstrained.ReadOnly = true
            Me.columnConstrainDate.ReadOnly = true
            Me.columnConstrainDate.Caption = "Constraint Date"
            Me.columnConstrainType.ReadOnly = true
            Me.columnConstrainType.Caption = "Constraint Type"
            Me.columnPropertyClass.ReadOnly = true
            Me.columnPropertyClass.Caption = "Property Class"
            Me.columnCode1Name.Caption = "Code1 Name"
            Me.columnCode1Value.Caption = "Code1 Value"
            Me.columnCode2Name.Caption = "Code2 Name"
            Me.columnCode2Value.Caption = "Code2 Value"
            Me.columnCode3Name.Caption = "Code3 Name"
            Me.columnCode3Value.Caption = "Code3 Value"
            Me.columnCode4Name.Caption = "Code4 Name"
            Me.columnCode4Value.Caption = "Code4 Value"
            Me.columnCode5Name.Caption = "Code5 Name"
            Me.columnCode5Value.Caption = "Code5 Value"
            Me.columnCode6Name.Caption = "Code6 Name"
            Me.columnCode6Value.Caption = "Code6 Value"
            Me.columnGUID.ReadOnly = true
            Me.columnResources.ReadOnly = true
            Me.columnCalendar.ReadOnly = true
            Me.columnOutline.ReadOnly = true
            Me.columnRowID.ReadOnly = true
            Me.columnNotes.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewPredecessorsRow() As PredecessorsRow
            Return CType(Me.NewRow,PredecessorsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PredecessorsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PredecessorsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.PredecessorsRowChangedEvent) Is Nothing) Then
                RaiseEvent PredecessorsRowChanged(Me, New PredecessorsRowChangeEvent(CType(e.Row,PredecessorsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.PredecessorsRowChangingEvent) Is Nothing) Then
                RaiseEvent PredecessorsRowChanging(Me, New PredecessorsRowChangeEvent(CType(e.Row,PredecessorsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.PredecessorsRowDeletedEvent) Is Nothing) Then
                RaiseEvent PredecessorsRowDeleted(Me, New PredecessorsRowChangeEvent(CType(e.Row,PredecessorsRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
