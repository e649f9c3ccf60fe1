Partial Public Class ShadowReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ShadowTasksDataTable
        Inherits Global.System.Data.TypedTableBase(Of ShadowTasksRow)
        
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
            Me.columnUpdatedStart = New Global.System.Data.DataColumn("UpdatedStart", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedStart)
            Me.columnUpdatedFinish = New Global.System.Data.DataColumn("UpdatedFinish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdatedFinish)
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
            Me.columnCritical = New Global.System.Data.DataColumn("Critical", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCritical)
            Me.columnTotalSlack = New Global.System.Data.DataColumn("TotalSlack", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalSlack)
            Me.columnTotalFloat = New Global.System.Data.DataColumn("TotalFloat", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalFloat)
            Me.columnModified = New Global.System.Data.DataColumn("Modified", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModified)
            Me.columnModifiedNote = New Global.System.Data.DataColumn("ModifiedNote", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModifiedNote)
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
            Me.columnPlannedValue = New Global.System.Data.DataColumn("PlannedValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlannedValue)
            Me.columnEarnedValue = New Global.System.Data.DataColumn("EarnedValue", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEarnedValue)
            Me.columnActualCost = New Global.System.Data.DataColumn("ActualCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActualCost)
            Me.columnAccrualMethod = New Global.System.Data.DataColumn("AccrualMethod", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccrualMethod)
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
            Me.columnResources = New Global.System.Data.DataColumn("Resources", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResources)
            Me.columnCalendar = New Global.System.Data.DataColumn("Calendar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCalendar)
            Me.columnOutline = New Global.System.Data.DataColumn("Outline", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutline)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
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
            Me.columnUpdatedStart.ReadOnly = true
            Me.columnUpdatedStart.Caption = "Updated Start"
            Me.columnUpdatedFinish.ReadOnly = true
            Me.columnUpdatedFinish.Caption = "Updated Finish"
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
            Me.columnCritical.ReadOnly = true
            Me.columnModified.AllowDBNull = false
            Me.columnModified.ReadOnly = true
            Me.columnModified.DateTimeMode = Global.System.Data.DataSetDateTime.Local
            Me.columnModifiedNote.AllowDBNull = false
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
            Me.columnResources.ReadOnly = true
            Me.columnCalendar.ReadOnly = true
            Me.columnOutline.ReadOnly = true
            Me.columnNotes.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewShadowTasksRow() As ShadowTasksRow
            Return CType(Me.NewRow,ShadowTasksRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ShadowTasksRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ShadowTasksRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ShadowTasksRowChanged(Me, New ShadowTasksRowChangeEvent(CType(e.Row,ShadowTasksRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ShadowTasksRowChanging(Me, New ShadowTasksRowChangeEvent(CType(e.Row,ShadowTasksRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ShadowTasksRowDeleted(Me, New ShadowTasksRowChangeEvent(CType(e.Row,ShadowTasksRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ShadowTasksRowDeleting(Me, New ShadowTasksRowChangeEvent(CType(e.Row,ShadowTasksRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveShadowTasksRow(ByVal row As ShadowTasksRow)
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
            attribute2.FixedValue = "ShadowTasksDataTable"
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
    Partial Public Class ShadowPredecessorsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ShadowPredecessorsRow)
        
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
        
        Private columnStart As Global.System.Data.DataColumn
        
        Private columnFinish As Global.System.Data.DataColumn
        
        Private columnDuration As Global.System.Data.DataColumn
        
        Private columnDurationType As Global.System.Data.DataColumn
        
        Private columnDurationComplete As Global.System.Data.DataColumn
        
        Private columnDurationRemaining As Global.System.Data.DataColumn
        
        Private columnUpdatedStart As Global.System.Data.DataColumn
        
        Private columnUpdatedFinish As Global.System.Data.DataColumn
        
        Private columnEarlyStart As Global.System.Data.DataColumn
        
        Private columnEarlyFinish As Global.System.Data.DataColumn
        
        Private columnLateStart As Global.System.Data.DataColumn
        
        Private columnLateFinish As Global.System.Data.DataColumn
        
        Private columnActualStart As Global.System.Data.DataColumn
        
        Private columnActualFinish As Global.System.Data.DataColumn
        
        Private columnCritical As Global.System.Data.DataColumn
        
        Private columnTotalSlack As Global.System.Data.DataColumn
        
        Private columnImpacted As Global.System.Data.DataColumn
        
        Private columnRestricted As Global.System.Data.DataColumn
        
        Private columnFrozen As Global.System.Data.DataColumn
        
        Private columnPredTasks As Global.System.Data.DataColumn
        
        Private columnSuccTasks As Global.System.Data.DataColumn
        
        Private columnMilestone As Global.System.Data.DataColumn
        
        Private columnSummary As Global.System.Data.DataColumn
        
        Private columnPlannedValue As Global.System.Data.DataColumn
        
        Private columnEarnedValue As Global.System.Data.DataColumn
        
        Private columnActualCost As Global.System.Data.DataColumn
        
        Private columnAccrualMethod As Global.System.Data.DataColumn
        
        Private columnConstrained As Global.System.Data.DataColumn
        
        Private columnConstrainDate As Global.System.Data.DataColumn
        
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
        
        Private columnResources As Global.System.Data.DataColumn
        
        Private columnCalendar As Global.System.Data.DataColumn
        
        Private columnOutline As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ShadowPredecessors"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BandNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBandName
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ShadowPredecessorsRowChanging As ShadowPredecessorsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ShadowPredecessorsRowChanged As ShadowPredecessorsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ShadowPredecessorsRowDeleting As ShadowPredecessorsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ShadowPredecessorsRowDeleted As ShadowPredecessorsRowChangeEventHandler
        
    End Class
    
End Class
