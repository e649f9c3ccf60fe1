Partial Public Class dsResources
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BandsDataTable
        Inherits Global.System.Data.TypedTableBase(Of BandsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddBandsRow(ByVal row As BandsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddBandsRow( _
                    ByVal BandID As Long,  _
                    ByVal BandName As String,  _
                    ByVal SpanStart As Date,  _
                    ByVal SpanEnd As Date,  _
                    ByVal SpanDays As Integer,  _
                    ByVal WorkDays As Single,  _
                    ByVal PercentComplete As Single,  _
                    ByVal BandWorkType As Integer,  _
                    ByVal BandWorkTypeName As String,  _
                    ByVal BandWorkAmount As Single,  _
                    ByVal BandWorkUnits As Integer,  _
                    ByVal BandWorkUnitsName As String,  _
                    ByVal PlannedBandValue As Single,  _
                    ByVal EarnedBandValue As Single,  _
                    ByVal ActualBandCost As Single,  _
                    ByVal PlannedTasksValue As Single,  _
                    ByVal EarnedTasksValue As Single,  _
                    ByVal ActualTasksCost As Single,  _
                    ByVal PlannedBandResourceValue As Single,  _
                    ByVal EarnedBandResourceValue As Single,  _
                    ByVal ActualBandResourceCost As Single,  _
                    ByVal PlannedTasksResourceValue As Single,  _
                    ByVal EarnedTasksResourceValue As Single,  _
                    ByVal ActualTasksResourceCost As Single,  _
                    ByVal PlannedSubBandsValue As Single,  _
                    ByVal EarnedSubBandsValue As Single,  _
                    ByVal ActualSubBandsCost As Single,  _
                    ByVal PlannedBandTotalValue As Single,  _
                    ByVal EarnedBandTotalValue As Single,  _
                    ByVal ActualBandTotalCost As Single,  _
                    ByVal PlannedTaskTotalValue As Single,  _
                    ByVal EarnedTaskTotalValue As Single,  _
                    ByVal ActualTaskTotalValue As Single,  _
                    ByVal PlannedBandTotalResourceValue As Single,  _
                    ByVal EarnedBandTotalResourceValue As Single,  _
                    ByVal ActualBandTotalResourceCost As Single,  _
                    ByVal PlannedTaskTotalResourceValue As Single,  _
                    ByVal EarnedTaskTotalResourceValue As Single,  _
                    ByVal ActualTaskTotalResourceCost As Single,  _
                    ByVal PlannedTotalValue As Single,  _
                    ByVal EarnedTotalValue As Single,  _
                    ByVal ActualTotalCost As Single,  _
                    ByVal AccrualMethod As Integer,  _
                    ByVal AccrualMethodName As String,  _
                    ByVal AccrualDate As Date,  _
                    ByVal ProjectID As Long,  _
                    ByVal ProjectName As String,  _
                    ByVal ParentID As Long,  _
                    ByVal ParentName As String,  _
                    ByVal AccountingMethod As Integer,  _
                    ByVal AccountingMethodName As String,  _
                    ByVal AccountNumber As String) As BandsRow
            Dim rowBandsRow As BandsRow = CType(Me.NewRow,BandsRow)
            Dim columnValuesArray() As Object = New Object() {BandID, BandName, SpanStart, SpanEnd, SpanDays, WorkDays, PercentComplete, BandWorkType, BandWorkTypeName, BandWorkAmount, BandWorkUnits, BandWorkUnitsName, PlannedBandValue, EarnedBandValue, ActualBandCost, PlannedTasksValue, EarnedTasksValue, ActualTasksCost, PlannedBandResourceValue, EarnedBandResourceValue, ActualBandResourceCost, PlannedTasksResourceValue, EarnedTasksResourceValue, ActualTasksResourceCost, PlannedSubBandsValue, EarnedSubBandsValue, ActualSubBandsCost, PlannedBandTotalValue, EarnedBandTotalValue, ActualBandTotalCost, PlannedTaskTotalValue, EarnedTaskTotalValue, ActualTaskTotalValue, PlannedBandTotalResourceValue, EarnedBandTotalResourceValue, ActualBandTotalResourceCost, PlannedTaskTotalResourceValue, EarnedTaskTotalResourceValue, ActualTaskTotalResourceCost, PlannedTotalValue, EarnedTotalValue, ActualTotalCost, AccrualMethod, AccrualMethodName, AccrualDate, ProjectID, ProjectName, ParentID, ParentName, AccountingMethod, AccountingMethodName, AccountNumber}
            rowBandsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBandsRow)
            Return rowBandsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BandsDataTable = CType(MyBase.Clone,BandsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BandsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBandID = MyBase.Columns("BandID")
            Me.columnBandName = MyBase.Columns("BandName")
            Me.columnSpanStart = MyBase.Columns("SpanStart")
            Me.columnSpanEnd = MyBase.Columns("SpanEnd")
            Me.columnSpanDays = MyBase.Columns("SpanDays")
            Me.columnWorkDays = MyBase.Columns("WorkDays")
            Me.columnPercentComplete = MyBase.Columns("PercentComplete")
            Me.columnBandWorkType = MyBase.Columns("BandWorkType")
            Me.columnBandWorkTypeName = MyBase.Columns("BandWorkTypeName")
            Me.columnBandWorkAmount = MyBase.Columns("BandWorkAmount")
            Me.columnBandWorkUnits = MyBase.Columns("BandWorkUnits")
            Me.columnBandWorkUnitsName = MyBase.Columns("BandWorkUnitsName")
            Me.columnPlannedBandValue = MyBase.Columns("PlannedBandValue")
            Me.columnEarnedBandValue = MyBase.Columns("EarnedBandValue")
            Me.columnActualBandCost = MyBase.Columns("ActualBandCost")
            Me.columnPlannedTasksValue = MyBase.Columns("PlannedTasksValue")
            Me.columnEarnedTasksValue = MyBase.Columns("EarnedTasksValue")
            Me.columnActualTasksCost = MyBase.Columns("ActualTasksCost")
            Me.columnPlannedBandResourceValue = MyBase.Columns("PlannedBandResourceValue")
            Me.columnEarnedBandResourceValue = MyBase.Columns("EarnedBandResourceValue")
            Me.columnActualBandResourceCost = MyBase.Columns("ActualBandResourceCost")
            Me.columnPlannedTasksResourceValue = MyBase.Columns("PlannedTasksResourceValue")
            Me.columnEarnedTasksResourceValue = MyBase.Columns("EarnedTasksResourceValue")
            Me.columnActualTasksResourceCost = MyBase.Columns("ActualTasksResourceCost")
            Me.columnPlannedSubBandsValue = MyBase.Columns("PlannedSubBandsValue")
            Me.columnEarnedSubBandsValue = MyBase.Columns("EarnedSubBandsValue")
            Me.columnActualSubBandsCost = MyBase.Columns("ActualSubBandsCost")
            Me.columnPlannedBandTotalValue = MyBase.Columns("PlannedBandTotalValue")
            Me.columnEarnedBandTotalValue = MyBase.Columns("EarnedBandTotalValue")
            Me.columnActualBandTotalCost = MyBase.Columns("ActualBandTotalCost")
            Me.columnPlannedTaskTotalValue = MyBase.Columns("PlannedTaskTotalValue")
            Me.columnEarnedTaskTotalValue = MyBase.Columns("EarnedTaskTotalValue")
            Me.columnActualTaskTotalValue = MyBase.Columns("ActualTaskTotalValue")
            Me.columnPlannedBandTotalResourceValue = MyBase.Columns("PlannedBandTotalResourceValue")
            Me.columnEarnedBandTotalResourceValue = MyBase.Columns("EarnedBandTotalResourceValue")
            Me.columnActualBandTotalResourceCost = MyBase.Columns("ActualBandTotalResourceCost")
            Me.columnPlannedTaskTotalResourceValue = MyBase.Columns("PlannedTaskTotalResourceValue")
            Me.columnEarnedTaskTotalResourceValue = MyBase.Columns("EarnedTaskTotalResourceValue")
            Me.columnActualTaskTotalResourceCost = MyBase.Columns("ActualTaskTotalResourceCost")
            Me.columnPlannedTotalValue = MyBase.Columns("PlannedTotalValue")
            Me.columnEarnedTotalValue = MyBase.Columns("EarnedTotalValue")
            Me.columnActualTotalCost = MyBase.Columns("ActualTotalCost")
            Me.columnAccrualMethod = MyBase.Columns("AccrualMethod")
            Me.columnAccrualMethodName = MyBase.Columns("AccrualMethodName")
            Me.columnAccrualDate = MyBase.Columns("AccrualDate")
            Me.columnProjectID = MyBase.Columns("ProjectID")
            Me.columnProjectName = MyBase.Columns("ProjectName")
            Me.columnParentID = MyBase.Columns("ParentID")
            Me.columnParentName = MyBase.Columns("ParentName")
            Me.columnAccountingMethod = MyBase.Columns("AccountingMethod")
            Me.columnAccountingMethodName = MyBase.Columns("AccountingMethodName")
            Me.columnAccountNumber = MyBase.Columns("AccountNumber")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBandID = New Global.System.Data.DataColumn("BandID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandID)
            Me.columnBandName = New Global.System.Data.DataColumn("BandName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandName)
            Me.columnSpanStart = New Global.System.Data.DataColumn("SpanStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpanStart)
            Me.columnSpanEnd = New Global.System.Data.DataColumn("SpanEnd", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpanEnd)
            Me.columnSpanDays = New Global.System.Data.DataColumn("SpanDays", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpanDays)
            Me.columnWorkDays = New Global.System.Data.DataColumn("WorkDays", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkDays)
            Me.columnPercentComplete = New Global.System.Data.DataColumn("PercentComplete", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPercentComplete)
            Me.columnBandWorkType = New Global.System.Data.DataColumn("BandWorkType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandWorkType)
            Me.columnBandWorkTypeName = New Global.System.Data.DataColumn("BandWorkTypeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandWorkTypeName)
            Me.columnBandWorkAmount = New Global.System.Data.DataColumn("BandWorkAmount", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandWorkAmount)
            Me.columnBandWorkUnits = New Global.System.Data.DataColumn("BandWorkUnits", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandWorkUnits)
            Me.columnBandWorkUnitsName = New Global.System.Data.DataColumn("BandWorkUnitsName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandWorkUnitsName)
            Me.columnPlannedBandValue = New Global.System.Data.DataColumn("PlannedBandValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlannedBandValue)
            Me.columnEarnedBandValue = New Global.System.Data.DataColumn("EarnedBandValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnedBandValue)
            Me.columnActualBandCost = New Global.System.Data.DataColumn("ActualBandCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualBandCost)
            Me.columnPlannedTasksValue = New Global.System.Data.DataColumn("PlannedTasksValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlannedTasksValue)
            Me.columnEarnedTasksValue = New Global.System.Data.DataColumn("EarnedTasksValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnedTasksValue)
            Me.columnActualTasksCost = New Global.System.Data.DataColumn("ActualTasksCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualTasksCost)
            Me.columnPlannedBandResourceValue = New Global.System.Data.DataColumn("PlannedBandResourceValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlannedBandResourceValue)
            Me.columnEarnedBandResourceValue = New Global.System.Data.DataColumn("EarnedBandResourceValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnedBandResourceValue)
            Me.columnActualBandResourceCost = New Global.System.Data.DataColumn("ActualBandResourceCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualBandResourceCost)
            Me.columnPlannedTasksResourceValue = New Global.System.Data.DataColumn("PlannedTasksResourceValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlannedTasksResourceValue)
            Me.columnEarnedTasksResourceValue = New Global.System.Data.DataColumn("EarnedTasksResourceValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnedTasksResourceValue)
            Me.columnActualTasksResourceCost = New Global.System.Data.DataColumn("ActualTasksResourceCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualTasksResourceCost)
            Me.columnPlannedSubBandsValue = New Global.System.Data.DataColumn("PlannedSubBandsValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlannedSubBandsValue)
            Me.columnEarnedSubBandsValue = New Global.System.Data.DataColumn("EarnedSubBandsValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnedSubBandsValue)
            Me.columnActualSubBandsCost = New Global.System.Data.DataColumn("ActualSubBandsCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualSubBandsCost)
            Me.columnPlannedBandTotalValue = New Global.System.Data.DataColumn("PlannedBandTotalValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlannedBandTotalValue)
            Me.columnEarnedBandTotalValue = New Global.System.Data.DataColumn("EarnedBandTotalValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnedBandTotalValue)
            Me.columnActualBandTotalCost = New Global.System.Data.DataColumn("ActualBandTotalCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualBandTotalCost)
            Me.columnPlannedTaskTotalValue = New Global.System.Data.DataColumn("PlannedTaskTotalValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlannedTaskTotalValue)
            Me.columnEarnedTaskTotalValue = New Global.System.Data.DataColumn("EarnedTaskTotalValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnedTaskTotalValue)
            Me.columnActualTaskTotalValue = New Global.System.Data.DataColumn("ActualTaskTotalValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualTaskTotalValue)
            Me.columnPlannedBandTotalResourceValue = New Global.System.Data.DataColumn("PlannedBandTotalResourceValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlannedBandTotalResourceValue)
            Me.columnEarnedBandTotalResourceValue = New Global.System.Data.DataColumn("EarnedBandTotalResourceValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnedBandTotalResourceValue)
            Me.columnActualBandTotalResourceCost = New Global.System.Data.DataColumn("ActualBandTotalResourceCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualBandTotalResourceCost)
            Me.columnPlannedTaskTotalResourceValue = New Global.System.Data.DataColumn("PlannedTaskTotalResourceValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlannedTaskTotalResourceValue)
            Me.columnEarnedTaskTotalResourceValue = New Global.System.Data.DataColumn("EarnedTaskTotalResourceValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnedTaskTotalResourceValue)
            Me.columnActualTaskTotalResourceCost = New Global.System.Data.DataColumn("ActualTaskTotalResourceCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualTaskTotalResourceCost)
            Me.columnPlannedTotalValue = New Global.System.Data.DataColumn("PlannedTotalValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlannedTotalValue)
            Me.columnEarnedTotalValue = New Global.System.Data.DataColumn("EarnedTotalValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnedTotalValue)
            Me.columnActualTotalCost = New Global.System.Data.DataColumn("ActualTotalCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualTotalCost)
            Me.columnAccrualMethod = New Global.System.Data.DataColumn("AccrualMethod", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccrualMethod)
            Me.columnAccrualMethodName = New Global.System.Data.DataColumn("AccrualMethodName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccrualMethodName)
            Me.columnAccrualDate = New Global.System.Data.DataColumn("AccrualDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccrualDate)
            Me.columnProjectID = New Global.System.Data.DataColumn("ProjectID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjectID)
            Me.columnProjectName = New Global.System.Data.DataColumn("ProjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjectName)
            Me.columnParentID = New Global.System.Data.DataColumn("ParentID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentID)
            Me.columnParentName = New Global.System.Data.DataColumn("ParentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentName)
            Me.columnAccountingMethod = New Global.System.Data.DataColumn("AccountingMethod", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountingMethod)
            Me.columnAccountingMethodName = New Global.System.Data.DataColumn("AccountingMethodName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountingMethodName)
            Me.columnAccountNumber = New Global.System.Data.DataColumn("AccountNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccountNumber)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnBandID}, false))
            Me.columnBandID.ReadOnly = true
            Me.columnBandID.Unique = true
            Me.columnBandID.Caption = "Band ID"
            Me.columnBandID.DefaultValue = CType(0,Long)
            Me.columnBandName.ReadOnly = true
            Me.columnBandName.Caption = "Band Name"
            Me.columnSpanStart.ReadOnly = true
            Me.columnSpanStart.Caption = "Span Start"
            Me.columnSpanEnd.ReadOnly = true
            Me.columnSpanEnd.Caption = "Span End"
            Me.columnSpanDays.ReadOnly = true
            Me.columnSpanDays.Caption = "Span Days"
            Me.columnSpanDays.DefaultValue = CType(1,Integer)
            Me.columnWorkDays.ReadOnly = true
            Me.columnWorkDays.Caption = "Work Days"
            Me.columnPercentComplete.ReadOnly = true
            Me.columnPercentComplete.Caption = "% Complete"
            Me.columnPercentComplete.DefaultValue = CType(0,Single)
            Me.columnBandWorkType.ReadOnly = true
            Me.columnBandWorkType.Caption = "Work Type"
            Me.columnBandWorkType.DefaultValue = CType(0,Integer)
            Me.columnBandWorkTypeName.ReadOnly = true
            Me.columnBandWorkTypeName.Caption = "Band Work Type Name"
            Me.columnBandWorkAmount.ReadOnly = true
            Me.columnBandWorkAmount.Caption = "Fixed Work Amt"
            Me.columnBandWorkAmount.DefaultValue = CType(0,Single)
            Me.columnBandWorkUnits.ReadOnly = true
            Me.columnBandWorkUnits.Caption = "Fixed Work Units"
            Me.columnBandWorkUnits.DefaultValue = CType(2,Integer)
            Me.columnBandWorkUnitsName.ReadOnly = true
            Me.columnBandWorkUnitsName.Caption = "Band Work Units Name"
            Me.columnPlannedBandValue.ReadOnly = true
            Me.columnPlannedBandValue.Caption = "Planned Band Value"
            Me.columnPlannedBandValue.DefaultValue = CType(0,Single)
            Me.columnEarnedBandValue.ReadOnly = true
            Me.columnEarnedBandValue.Caption = "Earned Band Value"
            Me.columnEarnedBandValue.DefaultValue = CType(0,Single)
            Me.columnActualBandCost.ReadOnly = true
            Me.columnActualBandCost.Caption = "Actual Band Cost"
            Me.columnActualBandCost.DefaultValue = CType(0,Single)
            Me.columnPlannedTasksValue.ReadOnly = true
            Me.columnPlannedTasksValue.Caption = "Planned Tasks Value"
            Me.columnPlannedTasksValue.DefaultValue = CType(0,Single)
            Me.columnEarnedTasksValue.ReadOnly = true
            Me.columnEarnedTasksValue.Caption = "Earned Tasks Value"
            Me.columnEarnedTasksValue.DefaultValue = CType(0,Single)
            Me.columnActualTasksCost.ReadOnly = true
            Me.columnActualTasksCost.Caption = "Actual Tasks Cost"
            Me.columnActualTasksCost.DefaultValue = CType(0,Single)
            Me.columnPlannedBandResourceValue.ReadOnly = true
            Me.columnPlannedBandResourceValue.Caption = "Planned Band Resource Value"
            Me.columnPlannedBandResourceValue.DefaultValue = CType(0,Single)
            Me.columnEarnedBandResourceValue.ReadOnly = true
            Me.columnEarnedBandResourceValue.Caption = "Earned Band Resource Value"
            Me.columnEarnedBandResourceValue.DefaultValue = CType(0,Single)
            Me.columnActualBandResourceCost.ReadOnly = true
            Me.columnActualBandResourceCost.Caption = "Actual Band Resource Cost"
            Me.columnActualBandResourceCost.DefaultValue = CType(0,Single)
            Me.columnPlannedTasksResourceValue.ReadOnly = true
            Me.columnPlannedTasksResourceValue.Caption = "Planned Tasks Resource Value"
            Me.columnPlannedTasksResourceValue.DefaultValue = CType(0,Single)
            Me.columnEarnedTasksResourceValue.ReadOnly = true
            Me.columnEarnedTasksResourceValue.Caption = "Earned Tasks Resource Value"
            Me.columnEarnedTasksResourceValue.DefaultValue = CType(0,Single)
            Me.columnActualTasksResourceCost.ReadOnly = true
            Me.columnActualTasksResourceCost.Caption = "Actual Tasks Resource Cost"
            Me.columnActualTasksResourceCost.DefaultValue = CType(0,Single)
            Me.columnPlannedSubBandsValue.ReadOnly = true
            Me.columnPlannedSubBandsValue.Caption = "Planned SubBands Value"
            Me.columnPlannedSubBandsValue.DefaultValue = CType(0,Single)
            Me.columnEarnedSubBandsValue.ReadOnly = true
            Me.columnEarnedSubBandsValue.Caption = "Earned SubBands Value"
            Me.columnEarnedSubBandsValue.DefaultValue = CType(0,Single)
            Me.columnActualSubBandsCost.ReadOnly = true
            Me.columnActualSubBandsCost.Caption = "Actual SubBands Cost"
            Me.columnActualSubBandsCost.DefaultValue = CType(0,Single)
            Me.columnPlannedBandTotalValue.ReadOnly = true
            Me.columnPlannedBandTotalValue.Caption = "Planned Band Tota lValue"
            Me.columnPlannedBandTotalValue.DefaultValue = CType(0,Single)
            Me.columnEarnedBandTotalValue.ReadOnly = true
            Me.columnEarnedBandTotalValue.Caption = "Earned Band Total Value"
            Me.columnEarnedBandTotalValue.DefaultValue = CType(0,Single)
            Me.columnActualBandTotalCost.ReadOnly = true
            Me.columnActualBandTotalCost.Caption = "Actual Band Total Cost"
            Me.columnActualBandTotalCost.DefaultValue = CType(0,Single)
            Me.columnPlannedTaskTotalValue.ReadOnly = true
            Me.columnPlannedTaskTotalValue.Caption = "Planned Task Total Value"
            Me.columnPlannedTaskTotalValue.DefaultValue = CType(0,Single)
            Me.columnEarnedTaskTotalValue.ReadOnly = true
            Me.columnEarnedTaskTotalValue.Caption = "Earned Task Total Value"
            Me.columnEarnedTaskTotalValue.DefaultValue = CType(0,Single)
            Me.columnActualTaskTotalValue.ReadOnly = true
            Me.columnActualTaskTotalValue.Caption = "Actual Task Total Value"
            Me.columnActualTaskTotalValue.DefaultValue = CType(0,Single)
            Me.columnPlannedBandTotalResourceValue.ReadOnly = true
            Me.columnPlannedBandTotalResourceValue.DefaultValue = CType(0,Single)
            Me.columnEarnedBandTotalResourceValue.ReadOnly = true
            Me.columnEarnedBandTotalResourceValue.DefaultValue = CType(0,Single)
            Me.columnActualBandTotalResourceCost.ReadOnly = true
            Me.columnActualBandTotalResourceCost.DefaultValue = CType(0,Single)
            Me.columnPlannedTaskTotalResourceValue.ReadOnly = true
            Me.columnPlannedTaskTotalResourceValue.DefaultValue = CType(0,Single)
            Me.columnEarnedTaskTotalResourceValue.ReadOnly = true
            Me.columnEarnedTaskTotalResourceValue.DefaultValue = CType(0,Single)
            Me.columnActualTaskTotalResourceCost.ReadOnly = true
            Me.columnActualTaskTotalResourceCost.DefaultValue = CType(0,Single)
            Me.columnPlannedTotalValue.ReadOnly = true
            Me.columnPlannedTotalValue.DefaultValue = CType(0,Single)
            Me.columnEarnedTotalValue.ReadOnly = true
            Me.columnEarnedTotalValue.DefaultValue = CType(0,Single)
            Me.columnActualTotalCost.ReadOnly = true
            Me.columnActualTotalCost.DefaultValue = CType(0,Single)
            Me.columnAccrualMethod.ReadOnly = true
            Me.columnAccrualMethod.Caption = "Accrual Method"
            Me.columnAccrualMethodName.ReadOnly = true
            Me.columnAccrualMethodName.Caption = "Accrual Method Name"
            Me.columnAccrualDate.ReadOnly = true
            Me.columnAccrualDate.Caption = "Accrual Date"
            Me.columnProjectID.ReadOnly = true
            Me.columnProjectName.ReadOnly = true
            Me.columnProjectName.Caption = "Project Name"
            Me.columnParentID.ReadOnly = true
            Me.columnParentName.ReadOnly = true
            Me.columnParentName.Caption = "Parent Name"
            Me.columnAccountingMethod.ReadOnly = true
            Me.columnAccountingMethod.Caption = "Accounting Method"
            Me.columnAccountingMethodName.ReadOnly = true
            Me.columnAccountingMethodName.Caption = "Accounting Method Name"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewBandsRow() As BandsRow
            Return CType(Me.NewRow,BandsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BandsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BandsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent BandsRowChanged(Me, New BandsRowChangeEvent(CType(e.Row,BandsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent BandsRowChanging(Me, New BandsRowChangeEvent(CType(e.Row,BandsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent BandsRowDeleted(Me, New BandsRowChangeEvent(CType(e.Row,BandsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent BandsRowDeleting(Me, New BandsRowChangeEvent(CType(e.Row,BandsRow), e.Action))
        End Sub
        
    End Class
    
End Class
