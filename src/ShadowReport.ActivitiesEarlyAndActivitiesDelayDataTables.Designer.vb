Option Strict Off
Option Explicit On

Partial Public Class ShadowReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ActivitiesEarlyDataTable
        Inherits Global.System.Data.TypedTableBase(Of ActivitiesEarlyRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ActivitiesEarlyRowChanged As ActivitiesEarlyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ActivitiesEarlyRowDeleting As ActivitiesEarlyRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ActivitiesEarlyRowDeleted As ActivitiesEarlyRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddActivitiesEarlyRow(ByVal row As ActivitiesEarlyRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddActivitiesEarlyRow( _
                    ByVal TaskID As Long,  _
                    ByVal Name As String,  _
                    ByVal GUID As String,  _
                    ByVal ActivityID As String,  _
                    ByVal parentBandsRowByActivitiesEarlyTaskBand As BandsRow,  _
                    ByVal BandName As String,  _
                    ByVal BandSpanStart As Date,  _
                    ByVal BandSpanEnd As Date,  _
                    ByVal BandSpanDays As Integer,  _
                    ByVal RowID As Long,  _
                    ByVal DaysEarly As Integer,  _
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
                    ByVal ShadowTotalFloat As Double) As ActivitiesEarlyRow
            Dim rowActivitiesEarlyRow As ActivitiesEarlyRow = CType(Me.NewRow,ActivitiesEarlyRow)
            Dim columnValuesArray() As Object = New Object() {TaskID, Name, GUID, ActivityID, Nothing, BandName, BandSpanStart, BandSpanEnd, BandSpanDays, RowID, DaysEarly, DurationChange, Start, Finish, Duration, DurationType, DurationComplete, DurationRemaining, TotalFloat, Modified, ModifiedNote, ShadowStart, ShadowFinish, ShadowDuration, ShadowDurationType, ShadowDurationComplete, ShadowDurationRemaining, ShadowTotalFloat}
            If (Not (parentBandsRowByActivitiesEarlyTaskBand) Is Nothing) Then
                columnValuesArray(4) = parentBandsRowByActivitiesEarlyTaskBand(0)
            End If
            rowActivitiesEarlyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowActivitiesEarlyRow)
            Return rowActivitiesEarlyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByTaskID(ByVal TaskID As Long) As ActivitiesEarlyRow
            Return CType(Me.Rows.Find(New Object() {TaskID}),ActivitiesEarlyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ActivitiesEarlyDataTable = CType(MyBase.Clone,ActivitiesEarlyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ActivitiesEarlyDataTable()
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
            Me.columnDaysEarly = MyBase.Columns("DaysEarly")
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
            Me.columnDaysEarly = New Global.System.Data.DataColumn("DaysEarly", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDaysEarly)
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
            Me.columnDaysEarly.Caption = "Days Early"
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
        Public Function NewActivitiesEarlyRow() As ActivitiesEarlyRow
            Return CType(Me.NewRow,ActivitiesEarlyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ActivitiesEarlyRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ActivitiesEarlyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ActivitiesEarlyRowChanged(Me, New ActivitiesEarlyRowChangeEvent(CType(e.Row,ActivitiesEarlyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ActivitiesEarlyRowChanging(Me, New ActivitiesEarlyRowChangeEvent(CType(e.Row,ActivitiesEarlyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ActivitiesEarlyRowDeleted(Me, New ActivitiesEarlyRowChangeEvent(CType(e.Row,ActivitiesEarlyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ActivitiesEarlyRowDeleting(Me, New ActivitiesEarlyRowChangeEvent(CType(e.Row,ActivitiesEarlyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveActivitiesEarlyRow(ByVal row As ActivitiesEarlyRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ShadowReport = New ShadowReport()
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
            attribute2.FixedValue = "ActivitiesEarlyDataTable"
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ActivitiesDelayDataTable
        Inherits Global.System.Data.TypedTableBase(Of ActivitiesDelayRow)
        
        Private columnTaskID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnGUID As Global.System.Data.DataColumn
        
        Private columnActivityID As Global.System.Data.DataColumn
        
        Private columnBandID As Global.System.Data.DataColumn
        
        Private columnBandName As Global.System.Data.DataColumn
        
        Private columnBandSpanStart As Global.System.Data.DataColumn
        
        Private columnBandSpanEnd As Global.System.Data.DataColumn
        
        Private columnBandSpanDays As Global.System.Data.DataColumn
        
        Private columnRowID As Global.System.Data.DataColumn
        
        Private columnDaysDelay As Global.System.Data.DataColumn
        
        Private columnDurationChange As Global.System.Data.DataColumn
        
        Private columnStart As Global.System.Data.DataColumn
        
        Private columnFinish As Global.System.Data.DataColumn
        
        Private columnDuration As Global.System.Data.DataColumn
        
        Private columnDurationType As Global.System.Data.DataColumn
        
        Private columnDurationComplete As Global.System.Data.DataColumn
        
        Private columnDurationRemaining As Global.System.Data.DataColumn
        
        Private columnTotalFloat As Global.System.Data.DataColumn
        
        Private columnModified As Global.System.Data.DataColumn
        
        Private columnModifiedNote As Global.System.Data.DataColumn
        
        Private columnShadowStart As Global.System.Data.DataColumn
        
        Private columnShadowFinish As Global.System.Data.DataColumn
        
        Private columnShadowDuration As Global.System.Data.DataColumn
        
        Private columnShadowDurationType As Global.System.Data.DataColumn
        
        Private columnShadowDurationComplete As Global.System.Data.DataColumn
        
        Private columnShadowDurationRemaining As Global.System.Data.DataColumn
        
        Private columnShadowTotalFloat As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ActivitiesDelay"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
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
        Public ReadOnly Property TaskIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaskID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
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
        Public ReadOnly Property ActivityIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActivityID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandID
            End Get
        End Property
        
    End Class
    
End Class
