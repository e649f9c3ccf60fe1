Partial Public Class ShadowReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ActivitiesDelayDataTable
        Inherits Global.System.Data.TypedTableBase(Of ActivitiesDelayRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandSpanStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandSpanStart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandSpanEndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandSpanEnd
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
        Public ReadOnly Property RowIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRowID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DaysDelayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDaysDelay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DurationChangeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDurationChange
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property StartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FinishColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFinish
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DurationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDuration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DurationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDurationType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DurationCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDurationComplete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DurationRemainingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDurationRemaining
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TotalFloatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalFloat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ModifiedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModified
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ModifiedNoteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifiedNote
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ShadowStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShadowStart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ShadowFinishColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShadowFinish
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ShadowDurationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShadowDuration
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ShadowDurationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShadowDurationType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ShadowDurationCompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShadowDurationComplete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ShadowDurationRemainingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShadowDurationRemaining
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ShadowTotalFloatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShadowTotalFloat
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ActivitiesDelayRow
            Get
                Return CType(Me.Rows(index),ActivitiesDelayRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ActivitiesDelayRowChanging As ActivitiesDelayRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ActivitiesDelayRowChanged As ActivitiesDelayRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ActivitiesDelayRowDeleting As ActivitiesDelayRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ActivitiesDelayRowDeleted As ActivitiesDelayRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddActivitiesDelayRow(ByVal row As ActivitiesDelayRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddActivitiesDelayRow( _
                    ByVal TaskID As Long,  _
                    ByVal Name As String,  _
                    ByVal GUID As String,  _
                    ByVal ActivityID As String,  _
                    ByVal parentBandsRowByActivitiesDelayTaskBand As BandsRow,  _
                    ByVal BandName As String,  _
                    ByVal BandSpanStart As Date,  _
                    ByVal BandSpanEnd As Date,  _
                    ByVal BandSpanDays As Integer,  _
                    ByVal RowID As Long,  _
                    ByVal DaysDelay As Integer,  _
                    ByVal DurationChange As Integer,  _
                    ByVal Start As Date,  _
                    ByVal Finish As Date,  _
                    ByVal Duration As Single,  _
                    ByVal DurationType As String,  _
                    ByVal DurationComplete As Double,  _
                    ByVal DurationRemaining As Double,  _
                    ByVal TotalFloat As Double,  _
                    ByVal Modified As Date,  _
                    ByVal ModifiedNote As String,  _
                    ByVal ShadowStart As Date,  _
                    ByVal ShadowFinish As Date,  _
                    ByVal ShadowDuration As Single,  _
                    ByVal ShadowDurationType As String,  _
                    ByVal ShadowDurationComplete As Double,  _
                    ByVal ShadowDurationRemaining As Double,  _
                    ByVal ShadowTotalFloat As Double) As ActivitiesDelayRow
            Dim rowActivitiesDelayRow As ActivitiesDelayRow = CType(Me.NewRow,ActivitiesDelayRow)
            Dim columnValuesArray() As Object = New Object() {TaskID, Name, GUID, ActivityID, Nothing, BandName, BandSpanStart, BandSpanEnd, BandSpanDays, RowID, DaysDelay, DurationChange, Start, Finish, Duration, DurationType, DurationComplete, DurationRemaining, TotalFloat, Modified, ModifiedNote, ShadowStart, ShadowFinish, ShadowDuration, ShadowDurationType, ShadowDurationComplete, ShadowDurationRemaining, ShadowTotalFloat}
            If (Not (parentBandsRowByActivitiesDelayTaskBand) Is Nothing) Then
                columnValuesArray(4) = parentBandsRowByActivitiesDelayTaskBand(0)
            End If
            rowActivitiesDelayRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowActivitiesDelayRow)
            Return rowActivitiesDelayRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByTaskID(ByVal TaskID As Long) As ActivitiesDelayRow
            Return CType(Me.Rows.Find(New Object() {TaskID}),ActivitiesDelayRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ActivitiesDelayDataTable = CType(MyBase.Clone,ActivitiesDelayDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ActivitiesDelayDataTable()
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
            Me.columnDaysDelay = MyBase.Columns("DaysDelay")
            Me.columnDurationChange = MyBase.Columns("DurationChange")
            Me.columnStart = MyBase.Columns("Start")
            Me.columnFinish = MyBase.Columns("Finish")
            Me.columnDuration = MyBase.Columns("Duration")
            Me.columnDurationType = MyBase.Columns("DurationType")
            Me.columnDurationComplete = MyBase.Columns("DurationComplete")
            Me.columnDurationRemaining = MyBase.Columns("DurationRemaining")
            Me.columnTotalFloat = MyBase.Columns("TotalFloat")
            Me.columnModified = MyBase.Columns("Modified")
            Me.columnModifiedNote = MyBase.Columns("ModifiedNote")
            Me.columnShadowStart = MyBase.Columns("ShadowStart")
            Me.columnShadowFinish = MyBase.Columns("ShadowFinish")
            Me.columnShadowDuration = MyBase.Columns("ShadowDuration")
            Me.columnShadowDurationType = MyBase.Columns("ShadowDurationType")
            Me.columnShadowDurationComplete = MyBase.Columns("ShadowDurationComplete")
            Me.columnShadowDurationRemaining = MyBase.Columns("ShadowDurationRemaining")
            Me.columnShadowTotalFloat = MyBase.Columns("ShadowTotalFloat")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnTaskID = New Global.System.Data.DataColumn("TaskID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaskID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnGUID = New Global.System.Data.DataColumn("GUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGUID)
            Me.columnActivityID = New Global.System.Data.DataColumn("ActivityID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActivityID)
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
            Me.columnRowID = New Global.System.Data.DataColumn("RowID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRowID)
            Me.columnDaysDelay = New Global.System.Data.DataColumn("DaysDelay", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDaysDelay)
            Me.columnDurationChange = New Global.System.Data.DataColumn("DurationChange", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDurationChange)
            Me.columnStart = New Global.System.Data.DataColumn("Start", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStart)
            Me.columnFinish = New Global.System.Data.DataColumn("Finish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFinish)
            Me.columnDuration = New Global.System.Data.DataColumn("Duration", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuration)
            Me.columnDurationType = New Global.System.Data.DataColumn("DurationType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDurationType)
            Me.columnDurationComplete = New Global.System.Data.DataColumn("DurationComplete", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDurationComplete)
            Me.columnDurationRemaining = New Global.System.Data.DataColumn("DurationRemaining", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDurationRemaining)
            Me.columnTotalFloat = New Global.System.Data.DataColumn("TotalFloat", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalFloat)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnModifiedNote = New Global.System.Data.DataColumn("ModifiedNote", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedNote)
            Me.columnShadowStart = New Global.System.Data.DataColumn("ShadowStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShadowStart)
            Me.columnShadowFinish = New Global.System.Data.DataColumn("ShadowFinish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShadowFinish)
            Me.columnShadowDuration = New Global.System.Data.DataColumn("ShadowDuration", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShadowDuration)
            Me.columnShadowDurationType = New Global.System.Data.DataColumn("ShadowDurationType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShadowDurationType)
            Me.columnShadowDurationComplete = New Global.System.Data.DataColumn("ShadowDurationComplete", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShadowDurationComplete)
            Me.columnShadowDurationRemaining = New Global.System.Data.DataColumn("ShadowDurationRemaining", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShadowDurationRemaining)
            Me.columnShadowTotalFloat = New Global.System.Data.DataColumn("ShadowTotalFloat", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShadowTotalFloat)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTaskID}, true))
            Me.columnTaskID.AllowDBNull = false
            Me.columnTaskID.ReadOnly = true
            Me.columnTaskID.Unique = true
            Me.columnTaskID.Caption = "Task#"
            Me.columnName.AllowDBNull = false
            Me.columnGUID.ReadOnly = true
            Me.columnBandID.ReadOnly = true
            Me.columnBandID.Caption = "Band ID"
            Me.columnBandName.Caption = "Band Name"
            Me.columnBandSpanStart.ReadOnly = true
            Me.columnBandSpanStart.Caption = "Band Start"
            Me.columnBandSpanStart.DateTimeMode = Global.System.Data.DataSetDateTime.Local
            Me.columnBandSpanEnd.ReadOnly = true
            Me.columnBandSpanEnd.Caption = "Band End"
            Me.columnBandSpanEnd.DateTimeMode = Global.System.Data.DataSetDateTime.Local
            Me.columnBandSpanDays.ReadOnly = true
            Me.columnBandSpanDays.Caption = "Band Span Days"
            Me.columnRowID.ReadOnly = true
            Me.columnDaysDelay.Caption = "Days Delay"
            Me.columnDurationChange.Caption = "Duration Change"
            Me.columnStart.AllowDBNull = false
            Me.columnStart.ReadOnly = true
            Me.columnStart.DateTimeMode = Global.System.Data.DataSetDateTime.Local
            Me.columnFinish.AllowDBNull = false
            Me.columnFinish.ReadOnly = true
            Me.columnDuration.ReadOnly = true
            Me.columnDurationType.ReadOnly = true
            Me.columnDurationType.Caption = "Dur Type"
            Me.columnDurationComplete.ReadOnly = true
            Me.columnDurationComplete.Caption = "Duration Complete"
            Me.columnDurationRemaining.ReadOnly = true
            Me.columnDurationRemaining.Caption = "Duration Remaining"
            Me.columnModified.AllowDBNull = false
            Me.columnModified.ReadOnly = true
            Me.columnModified.DateTimeMode = Global.System.Data.DataSetDateTime.Local
            Me.columnModifiedNote.AllowDBNull = false
            Me.columnShadowStart.AllowDBNull = false
            Me.columnShadowStart.ReadOnly = true
            Me.columnShadowStart.Caption = "Shadow Start"
            Me.columnShadowStart.DateTimeMode = Global.System.Data.DataSetDateTime.Local
            Me.columnShadowFinish.AllowDBNull = false
            Me.columnShadowFinish.ReadOnly = true
            Me.columnShadowFinish.Caption = "Shadow Finish"
            Me.columnShadowFinish.DateTimeMode = Global.System.Data.DataSetDateTime.Local
            Me.columnShadowDuration.ReadOnly = true
            Me.columnShadowDuration.Caption = "Shadow Duration"
            Me.columnShadowDurationType.ReadOnly = true
            Me.columnShadowDurationType.Caption = "Shadow Dur Type"
            Me.columnShadowDurationComplete.ReadOnly = true
            Me.columnShadowDurationComplete.Caption = "Shadow Duration Complete"
            Me.columnShadowDurationRemaining.ReadOnly = true
            Me.columnShadowDurationRemaining.Caption = "Shadow Duration Remaining"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewActivitiesDelayRow() As ActivitiesDelayRow
            Return CType(Me.NewRow,ActivitiesDelayRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ActivitiesDelayRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ActivitiesDelayRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ActivitiesDelayRowChangedEvent) Is Nothing) Then
                RaiseEvent ActivitiesDelayRowChanged(Me, New ActivitiesDelayRowChangeEvent(CType(e.Row,ActivitiesDelayRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ActivitiesDelayRowChangingEvent) Is Nothing) Then
                RaiseEvent ActivitiesDelayRowChanging(Me, New ActivitiesDelayRowChangeEvent(CType(e.Row,ActivitiesDelayRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ActivitiesDelayRowDeletedEvent) Is Nothing) Then
                RaiseEvent ActivitiesDelayRowDeleted(Me, New ActivitiesDelayRowChangeEvent(CType(e.Row,ActivitiesDelayRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ActivitiesDelayRowDeletingEvent) Is Nothing) Then
                RaiseEvent ActivitiesDelayRowDeleting(Me, New ActivitiesDelayRowChangeEvent(CType(e.Row,ActivitiesDelayRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveActivitiesDelayRow(ByVal row As ActivitiesDelayRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
