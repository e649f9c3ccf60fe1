Option Strict Off
Option Explicit On

Partial Public Class dsCostAccounting
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BandsDataTable
        Inherits Global.System.Data.TypedTableBase(Of BandsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddBandsRow( _
                    ByVal BandID As Long,  _
                    ByVal BandName As String,  _
                    ByVal BandStart As Date,  _
                    ByVal BandStartDayOfProject As Integer,  _
                    ByVal BandFinish As Date,  _
                    ByVal BandFinishDayOfProject As Integer,  _
                    ByVal BandSpanDays As Integer,  _
                    ByVal BandWorkDays As Integer,  _
                    ByVal BandPercentComplete As Single,  _
                    ByVal BandPlannedValue As Single,  _
                    ByVal BandEarnedValue As Single,  _
                    ByVal BandActualCost As Single,  _
                    ByVal parentAccrualMethodBandsRowByAccrualMethodBands_Bands As AccrualMethodBandsRow,  _
                    ByVal BandAccrualMethodName As String,  _
                    ByVal BandAccrualDate As Date,  _
                    ByVal BandAccrualDayOfProject As Integer,  _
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
            Dim columnValuesArray() As Object = New Object() {BandID, BandName, BandStart, BandStartDayOfProject, BandFinish, BandFinishDayOfProject, BandSpanDays, BandWorkDays, BandPercentComplete, BandPlannedValue, BandEarnedValue, BandActualCost, Nothing, BandAccrualMethodName, BandAccrualDate, BandAccrualDayOfProject, Nothing, BandAccountingMethodName, BandGUID, BandLevel, BandPropertyGUID, BandRowID, BandTasks, BandSubBands, BandNotes, BandParentID, Nothing, BandWbsID, BandWbsName, BandWbsGUID}
            If (Not (parentAccrualMethodBandsRowByAccrualMethodBands_Bands) Is Nothing) Then
                columnValuesArray(12) = parentAccrualMethodBandsRowByAccrualMethodBands_Bands(0)
            End If
            If (Not (parentAccountingMethodRowByAccountingMethod_Bands) Is Nothing) Then
                columnValuesArray(16) = parentAccountingMethodRowByAccountingMethod_Bands(0)
            End If
            If (Not (parentProjectsRowByProjects_Bands) Is Nothing) Then
                columnValuesArray(26) = parentProjectsRowByProjects_Bands(0)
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
            Me.columnBandStartDayOfProject = MyBase.Columns("BandStartDayOfProject")
            Me.columnBandFinish = MyBase.Columns("BandFinish")
            Me.columnBandFinishDayOfProject = MyBase.Columns("BandFinishDayOfProject")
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
            Me.columnBandStartDayOfProject = New Global.System.Data.DataColumn("BandStartDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandStartDayOfProject)
            Me.columnBandFinish = New Global.System.Data.DataColumn("BandFinish", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandFinish)
            Me.columnBandFinishDayOfProject = New Global.System.Data.DataColumn("BandFinishDayOfProject", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBandFinishDayOfProject)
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
            Me.columnBandStartDayOfProject.ReadOnly = true
            Me.columnBandStartDayOfProject.Caption = "Start"
            Me.columnBandFinish.AllowDBNull = false
            Me.columnBandFinish.ReadOnly = true
            Me.columnBandFinish.Caption = "Finish"
            Me.columnBandFinishDayOfProject.ReadOnly = true
            Me.columnBandFinishDayOfProject.Caption = "Finish"
            Me.columnBandSpanDays.ReadOnly = true
            Me.columnBandSpanDays.Caption = "Span Days"
            Me.columnBandWorkDays.ReadOnly = true
            Me.columnBandWorkDays.Caption = "Work Days"
            Me.columnBandPercentComplete.ReadOnly = true
            Me.columnBandPercentComplete.Caption = "% Complete"
            Me.columnBandPlannedValue.Caption = "Planned Value"
            Me.columnBandEarnedValue.Caption = "Earned Value"
            Me.columnBandActualCost.Caption = "Actual Cost"
            Me.columnBandAccrualMethod.ReadOnly = true
            Me.columnBandAccrualMethod.Caption = "Accrual Method"
            Me.columnBandAccrualMethodName.Caption = "Accrual Method"
            Me.columnBandAccrualDate.ReadOnly = true
            Me.columnBandAccrualDate.Caption = "Accrual Date"
            Me.columnBandAccrualDayOfProject.Caption = "Accrual Day"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveBandsRow(ByVal row As BandsRow)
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
            attribute2.FixedValue = "BandsDataTable"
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
    Partial Public Class TasksDataTable
        Inherits Global.System.Data.TypedTableBase(Of TasksRow)
        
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
        
        Private columnProjectID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Tasks"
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
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TasksRowChanging As TasksRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TasksRowChanged As TasksRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TasksRowDeleting As TasksRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TasksRowDeleted As TasksRowChangeEventHandler
        
    End Class
    
End Class
