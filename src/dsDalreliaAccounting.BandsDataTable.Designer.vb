Partial Public Class dsDalreliaAccounting
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BandsDataTable
        Inherits Global.System.Data.TypedTableBase(Of BandsRow)
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandStart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandFinishColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandFinish
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandSpanDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandSpanDays
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandWorkDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandWorkDays
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandPercentCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandPercentComplete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandPlannedValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandPlannedValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandEarnedValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandEarnedValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandActualCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandActualCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandAccrualMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandAccrualMethod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandAccrualMethodNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandAccrualMethodName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandAccrualDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandAccrualDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandAccountingMethodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandAccountingMethod
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandAccountingMethodNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandAccountingMethodName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandGUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandGUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandLevelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandLevel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandPropertyGUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandPropertyGUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandRowIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandRowID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandTasksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandTasks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandSubBandsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandSubBands
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandNotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandParentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandParentID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandWbsIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandWbsID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandWbsNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandWbsName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandWbsGUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandWbsGUID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BandsRow
            Get
                Return CType(Me.Rows(index),BandsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event BandsRowChanging As BandsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event BandsRowChanged As BandsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event BandsRowDeleting As BandsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event BandsRowDeleted As BandsRowChangeEventHandler
        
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
                    ByVal BandStart As Date,  _
                    ByVal BandFinish As Date,  _
                    ByVal BandSpanDays As Integer,  _
                    ByVal BandWorkDays As Integer,  _
                    ByVal BandPercentComplete As Single,  _
                    ByVal BandPlannedValue As Single,  _
                    ByVal BandEarnedValue As Single,  _
                    ByVal BandActualCost As Single,  _
                    ByVal parentAccrualMethodBandsRowByAccrualMethodBands_Bands As AccrualMethodBandsRow,  _
                    ByVal BandAccrualMethodName As String,  _
                    ByVal BandAccrualDate As Date,  _
                    ByVal parentAccountingMethodRowByAccountingMethod_Bands As AccountingMethodRow,  _
                    ByVal BandAccountingMethodName As String,  _
                    ByVal BandGUID As String,  _
                    ByVal BandLevel As Integer,  _
                    ByVal BandPropertyGUID As String,  _
                    ByVal BandRowID As Long,  _
                    ByVal BandTasks As Integer,  _
                    ByVal BandSubBands As Integer,  _
                    ByVal BandNotes As Integer,  _
                    ByVal BandParentID As Long,  _
                    ByVal parentProjectsRowByProjects_Bands As ProjectsRow,  _
                    ByVal BandWbsID As Long,  _
                    ByVal BandWbsName As String,  _
                    ByVal BandWbsGUID As String) As BandsRow
            Dim rowBandsRow As BandsRow = CType(Me.NewRow,BandsRow)
            Dim columnValuesArray() As Object = New Object() {BandID, BandName, BandStart, BandFinish, BandSpanDays, BandWorkDays, BandPercentComplete, BandPlannedValue, BandEarnedValue, BandActualCost, Nothing, BandAccrualMethodName, BandAccrualDate, Nothing, BandAccountingMethodName, BandGUID, BandLevel, BandPropertyGUID, BandRowID, BandTasks, BandSubBands, BandNotes, BandParentID, Nothing, BandWbsID, BandWbsName, BandWbsGUID}
            If (Not (parentAccrualMethodBandsRowByAccrualMethodBands_Bands) Is Nothing) Then
                columnValuesArray(10) = parentAccrualMethodBandsRowByAccrualMethodBands_Bands(0)
            End If
            If (Not (parentAccountingMethodRowByAccountingMethod_Bands) Is Nothing) Then
                columnValuesArray(13) = parentAccountingMethodRowByAccountingMethod_Bands(0)
            End If
            If (Not (parentProjectsRowByProjects_Bands) Is Nothing) Then
                columnValuesArray(23) = parentProjectsRowByProjects_Bands(0)
            End If
            rowBandsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBandsRow)
            Return rowBandsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByBandID(ByVal BandID As Long) As BandsRow
            Return CType(Me.Rows.Find(New Object() {BandID}),BandsRow)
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
            Me.columnBandStart = MyBase.Columns("BandStart")
            Me.columnBandFinish = MyBase.Columns("BandFinish")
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
            Me.columnBandGUID = MyBase.Columns("BandGUID")
            Me.columnBandLevel = MyBase.Columns("BandLevel")
            Me.columnBandPropertyGUID = MyBase.Columns("BandPropertyGUID")
            Me.columnBandRowID = MyBase.Columns("BandRowID")
            Me.columnBandTasks = MyBase.Columns("BandTasks")
            Me.columnBandSubBands = MyBase.Columns("BandSubBands")
            Me.columnBandNotes = MyBase.Columns("BandNotes")
            Me.columnBandParentID = MyBase.Columns("BandParentID")
            Me.columnProjectID = MyBase.Columns("ProjectID")
            Me.columnBandWbsID = MyBase.Columns("BandWbsID")
            Me.columnBandWbsName = MyBase.Columns("BandWbsName")
            Me.columnBandWbsGUID = MyBase.Columns("BandWbsGUID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBandID = New Global.System.Data.DataColumn("BandID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandID)
            Me.columnBandName = New Global.System.Data.DataColumn("BandName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandName)
            Me.columnBandStart = New Global.System.Data.DataColumn("BandStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandStart)
            Me.columnBandFinish = New Global.System.Data.DataColumn("BandFinish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandFinish)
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
            Me.columnBandGUID = New Global.System.Data.DataColumn("BandGUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandGUID)
            Me.columnBandLevel = New Global.System.Data.DataColumn("BandLevel", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandLevel)
            Me.columnBandPropertyGUID = New Global.System.Data.DataColumn("BandPropertyGUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandPropertyGUID)
            Me.columnBandRowID = New Global.System.Data.DataColumn("BandRowID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandRowID)
            Me.columnBandTasks = New Global.System.Data.DataColumn("BandTasks", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandTasks)
            Me.columnBandSubBands = New Global.System.Data.DataColumn("BandSubBands", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandSubBands)
            Me.columnBandNotes = New Global.System.Data.DataColumn("BandNotes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandNotes)
            Me.columnBandParentID = New Global.System.Data.DataColumn("BandParentID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandParentID)
            Me.columnProjectID = New Global.System.Data.DataColumn("ProjectID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjectID)
            Me.columnBandWbsID = New Global.System.Data.DataColumn("BandWbsID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandWbsID)
            Me.columnBandWbsName = New Global.System.Data.DataColumn("BandWbsName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandWbsName)
            Me.columnBandWbsGUID = New Global.System.Data.DataColumn("BandWbsGUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandWbsGUID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnBandID}, true))
            Me.columnBandID.AllowDBNull = false
            Me.columnBandID.ReadOnly = true
            Me.columnBandID.Unique = true
            Me.columnBandID.Caption = "Band#"
            Me.columnBandName.AllowDBNull = false
            Me.columnBandName.Caption = "Name"
            Me.columnBandStart.AllowDBNull = false
            Me.columnBandStart.ReadOnly = true
            Me.columnBandStart.Caption = "Start"
            Me.columnBandFinish.AllowDBNull = false
            Me.columnBandFinish.ReadOnly = true
            Me.columnBandFinish.Caption = "Finish"
            Me.columnBandSpanDays.ReadOnly = true
            Me.columnBandSpanDays.Caption = "Span Days"
            Me.columnBandWorkDays.ReadOnly = true
            Me.columnBandWorkDays.Caption = "Work Days"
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
            Me.columnBandGUID.ReadOnly = true
            Me.columnBandGUID.Caption = "Band GUID"
            Me.columnBandLevel.Caption = "Level"
            Me.columnBandPropertyGUID.ReadOnly = true
            Me.columnBandPropertyGUID.Caption = "Property GUID"
            Me.columnBandRowID.ReadOnly = true
            Me.columnBandRowID.Caption = "RowID"
            Me.columnBandTasks.ReadOnly = true
            Me.columnBandTasks.Caption = "# Activities"
            Me.columnBandSubBands.ReadOnly = true
            Me.columnBandSubBands.Caption = "# Sub-Bands"
            Me.columnBandNotes.ReadOnly = true
            Me.columnBandNotes.Caption = "# Notes"
            Me.columnBandParentID.ReadOnly = true
            Me.columnBandParentID.Caption = "Parent Band#"
            Me.columnProjectID.Caption = "Proj#"
            Me.columnBandWbsID.Caption = "WBS ID"
            Me.columnBandWbsName.Caption = "WBS Name"
            Me.columnBandWbsGUID.Caption = "WBS GUID"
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
            If (Not (Me.BandsRowChangedEvent) Is Nothing) Then
                RaiseEvent BandsRowChanged(Me, New BandsRowChangeEvent(CType(e.Row,BandsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BandsRowChangingEvent) Is Nothing) Then
                RaiseEvent BandsRowChanging(Me, New BandsRowChangeEvent(CType(e.Row,BandsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BandsRowDeletedEvent) Is Nothing) Then
                RaiseEvent BandsRowDeleted(Me, New BandsRowChangeEvent(CType(e.Row,BandsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BandsRowDeletingEvent) Is Nothing) Then
                RaiseEvent BandsRowDeleting(Me, New BandsRowChangeEvent(CType(e.Row,BandsRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
