Option Strict Off
Option Explicit On

Partial Public Class dsCostAccounting
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PredecessorsDataTable
        Inherits Global.System.Data.TypedTableBase(Of PredecessorsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnTaskID = New Global.System.Data.DataColumn("TaskID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaskID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnStart = New Global.System.Data.DataColumn("Start", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStart)
            Me.columnStartDayOfProject = New Global.System.Data.DataColumn("StartDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartDayOfProject)
            Me.columnFinish = New Global.System.Data.DataColumn("Finish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinish)
            Me.columnFinishDayOfProject = New Global.System.Data.DataColumn("FinishDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinishDayOfProject)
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
            Me.columnAccrualDayOfProject = New Global.System.Data.DataColumn("AccrualDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccrualDayOfProject)
            Me.columnTotalSlack = New Global.System.Data.DataColumn("TotalSlack", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalSlack)
            Me.columnTotalFloat = New Global.System.Data.DataColumn("TotalFloat", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalFloat)
            Me.columnUpdatedStart = New Global.System.Data.DataColumn("UpdatedStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedStart)
            Me.columnUpdatedStartDayOfProject = New Global.System.Data.DataColumn("UpdatedStartDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedStartDayOfProject)
            Me.columnUpdatedFinish = New Global.System.Data.DataColumn("UpdatedFinish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedFinish)
            Me.columnUpdatedFinishDayOfProject = New Global.System.Data.DataColumn("UpdatedFinishDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedFinishDayOfProject)
            Me.columnBandID = New Global.System.Data.DataColumn("BandID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandID)
            Me.columnBandName = New Global.System.Data.DataColumn("BandName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandName)
            Me.columnBandSpanStart = New Global.System.Data.DataColumn("BandSpanStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandSpanStart)
            Me.columnBandSpanStartDayOfProject = New Global.System.Data.DataColumn("BandSpanStartDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandSpanStartDayOfProject)
            Me.columnBandSpanEnd = New Global.System.Data.DataColumn("BandSpanEnd", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandSpanEnd)
            Me.columnBandSpanEndDayOfProject = New Global.System.Data.DataColumn("BandSpanEndDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandSpanEndDayOfProject)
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
            Me.columnBandAccrualDayOfProject = New Global.System.Data.DataColumn("BandAccrualDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandAccrualDayOfProject)
            Me.columnBandAccountingMethod = New Global.System.Data.DataColumn("BandAccountingMethod", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandAccountingMethod)
            Me.columnBandAccountingMethodName = New Global.System.Data.DataColumn("BandAccountingMethodName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandAccountingMethodName)
            Me.columnEarlyStart = New Global.System.Data.DataColumn("EarlyStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarlyStart)
            Me.columnEarlyStartDayOfProject = New Global.System.Data.DataColumn("EarlyStartDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarlyStartDayOfProject)
            Me.columnEarlyFinish = New Global.System.Data.DataColumn("EarlyFinish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarlyFinish)
            Me.columnEarlyFinishDayOfProject = New Global.System.Data.DataColumn("EarlyFinishDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarlyFinishDayOfProject)
            Me.columnLateStart = New Global.System.Data.DataColumn("LateStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLateStart)
            Me.columnLateStartDayOfProject = New Global.System.Data.DataColumn("LateStartDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLateStartDayOfProject)
            Me.columnLateFinish = New Global.System.Data.DataColumn("LateFinish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLateFinish)
            Me.columnLateFinishDayOfProject = New Global.System.Data.DataColumn("LateFinishDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLateFinishDayOfProject)
            Me.columnActualStart = New Global.System.Data.DataColumn("ActualStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualStart)
            Me.columnActualStartDayOfProject = New Global.System.Data.DataColumn("ActualStartDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualStartDayOfProject)
            Me.columnActualFinish = New Global.System.Data.DataColumn("ActualFinish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualFinish)
            Me.columnActualFinishDayOfProject = New Global.System.Data.DataColumn("ActualFinishDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualFinishDayOfProject)
            Me.columnActivityID = New Global.System.Data.DataColumn("ActivityID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActivityID)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnModifiedDayOfProject = New Global.System.Data.DataColumn("ModifiedDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedDayOfProject)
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
            Me.columnConstrainDayOfProject = New Global.System.Data.DataColumn("ConstrainDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConstrainDayOfProject)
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
            Me.columnStartDayOfProject.ReadOnly = true
            Me.columnStartDayOfProject.Caption = "Start"
            Me.columnFinish.AllowDBNull = false
            Me.columnFinish.ReadOnly = true
            Me.columnFinishDayOfProject.ReadOnly = true
            Me.columnFinishDayOfProject.Caption = "Finish"
            Me.columnDuration.ReadOnly = true
            Me.columnAccrualDayOfProject.ReadOnly = true
            Me.columnAccrualDayOfProject.Caption = "Accrual Day"
            Me.columnTotalFloat.ReadOnly = true
            Me.columnTotalFloat.Caption = "Total Float"
            Me.columnUpdatedStart.ReadOnly = true
            Me.columnUpdatedStart.Caption = "Updated Start"
            Me.columnUpdatedStartDayOfProject.ReadOnly = true
            Me.columnUpdatedStartDayOfProject.Caption = "Updated Start"
            Me.columnUpdatedFinish.ReadOnly = true
            Me.columnUpdatedFinish.Caption = "Updated Finish"
            Me.columnUpdatedFinishDayOfProject.ReadOnly = true
            Me.columnUpdatedFinishDayOfProject.Caption = "Updated Finish"
            Me.columnBandID.ReadOnly = true
            Me.columnBandID.Caption = "Band ID"
            Me.columnBandName.Caption = "Band Name"
            Me.columnBandSpanStart.ReadOnly = true
            Me.columnBandSpanStart.Caption = "Band Start"
            Me.columnBandSpanStartDayOfProject.ReadOnly = true
            Me.columnBandSpanStartDayOfProject.Caption = "Band Start"
            Me.columnBandSpanEnd.ReadOnly = true
            Me.columnBandSpanEnd.Caption = "Band End"
            Me.columnBandSpanEndDayOfProject.ReadOnly = true
            Me.columnBandSpanEndDayOfProject.Caption = "Band Finish"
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
            Me.columnBandAccrualDayOfProject.ReadOnly = true
            Me.columnBandAccrualDayOfProject.Caption = "Band Accrual Day"
            Me.columnBandAccountingMethod.ReadOnly = true
            Me.columnBandAccountingMethod.Caption = "Accounting Method"
            Me.columnBandAccountingMethodName.Caption = "Accounting Method"
            Me.columnEarlyStart.ReadOnly = true
            Me.columnEarlyStart.Caption = "Early Start"
            Me.columnEarlyStartDayOfProject.ReadOnly = true
            Me.columnEarlyStartDayOfProject.Caption = "Early Start"
            Me.columnEarlyFinish.ReadOnly = true
            Me.columnEarlyFinish.Caption = "Early Finish"
            Me.columnEarlyFinishDayOfProject.ReadOnly = true
            Me.columnEarlyFinishDayOfProject.Caption = "Early Finish"
            Me.columnLateStart.ReadOnly = true
            Me.columnLateStart.Caption = "Late Start"
            Me.columnLateStartDayOfProject.ReadOnly = true
            Me.columnLateStartDayOfProject.Caption = "Late Start"
            Me.columnLateFinish.ReadOnly = true
            Me.columnLateFinish.Caption = "Late Finish"
            Me.columnLateFinishDayOfProject.ReadOnly = true
            Me.columnLateFinishDayOfProject.Caption = "Late Finish"
            Me.columnActualStart.ReadOnly = true
            Me.columnActualStart.Caption = "Actual Start"
            Me.columnActualStartDayOfProject.ReadOnly = true
            Me.columnActualStartDayOfProject.Caption = "Actual Start"
            Me.columnActualFinish.ReadOnly = true
            Me.columnActualFinish.Caption = "Actual Finish"
            Me.columnActualFinishDayOfProject.ReadOnly = true
            Me.columnActualFinishDayOfProject.Caption = "Actual Finish"
            Me.columnModifiedDayOfProject.ReadOnly = true
            Me.columnModifiedDayOfProject.Caption = "Modified Day"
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
            Me.columnConstrainDayOfProject.ReadOnly = true
            Me.columnConstrainDayOfProject.Caption = "Constrain Day"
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
            RaiseEvent PredecessorsRowChanged(Me, New PredecessorsRowChangeEvent(CType(e.Row,PredecessorsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PredecessorsRowChanging(Me, New PredecessorsRowChangeEvent(CType(e.Row,PredecessorsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PredecessorsRowDeleted(Me, New PredecessorsRowChangeEvent(CType(e.Row,PredecessorsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PredecessorsRowDeleting(Me, New PredecessorsRowChangeEvent(CType(e.Row,PredecessorsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovePredecessorsRow(ByVal row As PredecessorsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCostAccounting = New dsCostAccounting()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "PredecessorsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
