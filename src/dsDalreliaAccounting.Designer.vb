'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsDalreliaAccounting"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsDalreliaAccounting
    Inherits Global.System.Data.DataSet
    
    Private tableProjects As ProjectsDataTable
    
    Private tableBands As BandsDataTable
    
    Private tableTasks As TasksDataTable
    
    Private tablePredecessors As PredecessorsDataTable
    
    Private tableSuccessors As SuccessorsDataTable
    
    Private tableAccountingMethod As AccountingMethodDataTable
    
    Private tableAccrualMethodTasks As AccrualMethodTasksDataTable
    
    Private tableAccrualMethodBands As AccrualMethodBandsDataTable
    
    Private relationProjects_Bands As Global.System.Data.DataRelation
    
    Private relationBands_Tasks As Global.System.Data.DataRelation
    
    Private relationTasks_Predecessors As Global.System.Data.DataRelation
    
    Private relationTasks_Successors As Global.System.Data.DataRelation
    
    Private relationAccountingMethod_Bands As Global.System.Data.DataRelation
    
    Private relationAccrualMethodTasks_Tasks As Global.System.Data.DataRelation
    
    Private relationAccrualMethodBands_Bands As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Projects")) Is Nothing) Then
                MyBase.Tables.Add(New ProjectsDataTable(ds.Tables("Projects")))
            End If
            If (Not (ds.Tables("Bands")) Is Nothing) Then
                MyBase.Tables.Add(New BandsDataTable(ds.Tables("Bands")))
            End If
            If (Not (ds.Tables("Tasks")) Is Nothing) Then
                MyBase.Tables.Add(New TasksDataTable(ds.Tables("Tasks")))
            End If
            If (Not (ds.Tables("Predecessors")) Is Nothing) Then
                MyBase.Tables.Add(New PredecessorsDataTable(ds.Tables("Predecessors")))
            End If
            If (Not (ds.Tables("Successors")) Is Nothing) Then
                MyBase.Tables.Add(New SuccessorsDataTable(ds.Tables("Successors")))
            End If
            If (Not (ds.Tables("AccountingMethod")) Is Nothing) Then
                MyBase.Tables.Add(New AccountingMethodDataTable(ds.Tables("AccountingMethod")))
            End If
            If (Not (ds.Tables("AccrualMethodTasks")) Is Nothing) Then
                MyBase.Tables.Add(New AccrualMethodTasksDataTable(ds.Tables("AccrualMethodTasks")))
            End If
            If (Not (ds.Tables("AccrualMethodBands")) Is Nothing) Then
                MyBase.Tables.Add(New AccrualMethodBandsDataTable(ds.Tables("AccrualMethodBands")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Projects() As ProjectsDataTable
        Get
            Return Me.tableProjects
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Bands() As BandsDataTable
        Get
            Return Me.tableBands
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Tasks() As TasksDataTable
        Get
            Return Me.tableTasks
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Predecessors() As PredecessorsDataTable
        Get
            Return Me.tablePredecessors
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Successors() As SuccessorsDataTable
        Get
            Return Me.tableSuccessors
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccountingMethod() As AccountingMethodDataTable
        Get
            Return Me.tableAccountingMethod
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccrualMethodTasks() As AccrualMethodTasksDataTable
        Get
            Return Me.tableAccrualMethodTasks
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AccrualMethodBands() As AccrualMethodBandsDataTable
        Get
            Return Me.tableAccrualMethodBands
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsDalreliaAccounting = CType(MyBase.Clone,dsDalreliaAccounting)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Projects")) Is Nothing) Then
                MyBase.Tables.Add(New ProjectsDataTable(ds.Tables("Projects")))
            End If
            If (Not (ds.Tables("Bands")) Is Nothing) Then
                MyBase.Tables.Add(New BandsDataTable(ds.Tables("Bands")))
            End If
            If (Not (ds.Tables("Tasks")) Is Nothing) Then
                MyBase.Tables.Add(New TasksDataTable(ds.Tables("Tasks")))
            End If
            If (Not (ds.Tables("Predecessors")) Is Nothing) Then
                MyBase.Tables.Add(New PredecessorsDataTable(ds.Tables("Predecessors")))
            End If
            If (Not (ds.Tables("Successors")) Is Nothing) Then
                MyBase.Tables.Add(New SuccessorsDataTable(ds.Tables("Successors")))
            End If
            If (Not (ds.Tables("AccountingMethod")) Is Nothing) Then
                MyBase.Tables.Add(New AccountingMethodDataTable(ds.Tables("AccountingMethod")))
            End If
            If (Not (ds.Tables("AccrualMethodTasks")) Is Nothing) Then
                MyBase.Tables.Add(New AccrualMethodTasksDataTable(ds.Tables("AccrualMethodTasks")))
            End If
            If (Not (ds.Tables("AccrualMethodBands")) Is Nothing) Then
                MyBase.Tables.Add(New AccrualMethodBandsDataTable(ds.Tables("AccrualMethodBands")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableProjects = CType(MyBase.Tables("Projects"),ProjectsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProjects) Is Nothing) Then
                Me.tableProjects.InitVars
            End If
        End If
        Me.tableBands = CType(MyBase.Tables("Bands"),BandsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBands) Is Nothing) Then
                Me.tableBands.InitVars
            End If
        End If
        Me.tableTasks = CType(MyBase.Tables("Tasks"),TasksDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTasks) Is Nothing) Then
                Me.tableTasks.InitVars
            End If
        End If
        Me.tablePredecessors = CType(MyBase.Tables("Predecessors"),PredecessorsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePredecessors) Is Nothing) Then
                Me.tablePredecessors.InitVars
            End If
        End If
        Me.tableSuccessors = CType(MyBase.Tables("Successors"),SuccessorsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSuccessors) Is Nothing) Then
                Me.tableSuccessors.InitVars
            End If
        End If
        Me.tableAccountingMethod = CType(MyBase.Tables("AccountingMethod"),AccountingMethodDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAccountingMethod) Is Nothing) Then
                Me.tableAccountingMethod.InitVars
            End If
        End If
        Me.tableAccrualMethodTasks = CType(MyBase.Tables("AccrualMethodTasks"),AccrualMethodTasksDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAccrualMethodTasks) Is Nothing) Then
                Me.tableAccrualMethodTasks.InitVars
            End If
        End If
        Me.tableAccrualMethodBands = CType(MyBase.Tables("AccrualMethodBands"),AccrualMethodBandsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAccrualMethodBands) Is Nothing) Then
                Me.tableAccrualMethodBands.InitVars
            End If
        End If
        Me.relationProjects_Bands = Me.Relations("Projects_Bands")
        Me.relationBands_Tasks = Me.Relations("Bands_Tasks")
        Me.relationTasks_Predecessors = Me.Relations("Tasks_Predecessors")
        Me.relationTasks_Successors = Me.Relations("Tasks_Successors")
        Me.relationAccountingMethod_Bands = Me.Relations("AccountingMethod_Bands")
        Me.relationAccrualMethodTasks_Tasks = Me.Relations("AccrualMethodTasks_Tasks")
        Me.relationAccrualMethodBands_Bands = Me.Relations("AccrualMethodBands_Bands")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsDalreliaAccounting"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableProjects = New ProjectsDataTable()
        MyBase.Tables.Add(Me.tableProjects)
        Me.tableBands = New BandsDataTable()
        MyBase.Tables.Add(Me.tableBands)
        Me.tableTasks = New TasksDataTable()
        MyBase.Tables.Add(Me.tableTasks)
        Me.tablePredecessors = New PredecessorsDataTable()
        MyBase.Tables.Add(Me.tablePredecessors)
        Me.tableSuccessors = New SuccessorsDataTable()
        MyBase.Tables.Add(Me.tableSuccessors)
        Me.tableAccountingMethod = New AccountingMethodDataTable()
        MyBase.Tables.Add(Me.tableAccountingMethod)
        Me.tableAccrualMethodTasks = New AccrualMethodTasksDataTable()
        MyBase.Tables.Add(Me.tableAccrualMethodTasks)
        Me.tableAccrualMethodBands = New AccrualMethodBandsDataTable()
        MyBase.Tables.Add(Me.tableAccrualMethodBands)
        Me.relationProjects_Bands = New Global.System.Data.DataRelation("Projects_Bands", New Global.System.Data.DataColumn() {Me.tableProjects.ProjectIDColumn}, New Global.System.Data.DataColumn() {Me.tableBands.ProjectIDColumn}, false)
        Me.Relations.Add(Me.relationProjects_Bands)
        Me.relationBands_Tasks = New Global.System.Data.DataRelation("Bands_Tasks", New Global.System.Data.DataColumn() {Me.tableBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableTasks.BandIDColumn}, false)
        Me.Relations.Add(Me.relationBands_Tasks)
        Me.relationTasks_Predecessors = New Global.System.Data.DataRelation("Tasks_Predecessors", New Global.System.Data.DataColumn() {Me.tableTasks.TaskIDColumn}, New Global.System.Data.DataColumn() {Me.tablePredecessors.TaskIDColumn}, false)
        Me.Relations.Add(Me.relationTasks_Predecessors)
        Me.relationTasks_Successors = New Global.System.Data.DataRelation("Tasks_Successors", New Global.System.Data.DataColumn() {Me.tableTasks.TaskIDColumn}, New Global.System.Data.DataColumn() {Me.tableSuccessors.TaskIDColumn}, false)
        Me.Relations.Add(Me.relationTasks_Successors)
        Me.relationAccountingMethod_Bands = New Global.System.Data.DataRelation("AccountingMethod_Bands", New Global.System.Data.DataColumn() {Me.tableAccountingMethod.AccountingMethodIDColumn}, New Global.System.Data.DataColumn() {Me.tableBands.BandAccountingMethodColumn}, false)
        Me.Relations.Add(Me.relationAccountingMethod_Bands)
        Me.relationAccrualMethodTasks_Tasks = New Global.System.Data.DataRelation("AccrualMethodTasks_Tasks", New Global.System.Data.DataColumn() {Me.tableAccrualMethodTasks.AccrualMethodIDColumn}, New Global.System.Data.DataColumn() {Me.tableTasks.AccrualMethodColumn}, false)
        Me.Relations.Add(Me.relationAccrualMethodTasks_Tasks)
        Me.relationAccrualMethodBands_Bands = New Global.System.Data.DataRelation("AccrualMethodBands_Bands", New Global.System.Data.DataColumn() {Me.tableAccrualMethodBands.AccrualMethodIDColumn}, New Global.System.Data.DataColumn() {Me.tableBands.BandAccrualMethodColumn}, false)
        Me.Relations.Add(Me.relationAccrualMethodBands_Bands)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeProjects() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeBands() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTasks() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePredecessors() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSuccessors() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAccountingMethod() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAccrualMethodTasks() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAccrualMethodBands() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsDalreliaAccounting = New dsDalreliaAccounting()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class ProjectsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ProjectsRow)
        
        Private columnProjectID As Global.System.Data.DataColumn
        
        Private columnProjectName As Global.System.Data.DataColumn
        
        Private columnProjectStart As Global.System.Data.DataColumn
        
        Private columnProjectFinish As Global.System.Data.DataColumn
        
        Private columnProjectSpanDays As Global.System.Data.DataColumn
        
        Private columnProjectPlannedValue As Global.System.Data.DataColumn
        
        Private columnProjectEarnedValue As Global.System.Data.DataColumn
        
        Private columnProjectActualCost As Global.System.Data.DataColumn
        
        Private columnProjectUpdate As Global.System.Data.DataColumn
        
        Private columnProjectPercentComplete As Global.System.Data.DataColumn
        
        Private columnProjectGUID As Global.System.Data.DataColumn
        
        Private columnProjectStartDay As Global.System.Data.DataColumn
        
        Private columnProjectFinishDay As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectsRowChanging As ProjectsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectsRowChanged As ProjectsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectsRowDeleting As ProjectsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectsRowDeleted As ProjectsRowChangeEventHandler
        
    End Class
    
End Class
