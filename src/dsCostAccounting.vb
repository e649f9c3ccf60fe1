' Holds a project's cost-accounting data as a typed DataSet of eight tables (Projects, Bands,
' Tasks, Predecessors, Successors, AccountingMethod, AccrualMethodTasks, AccrualMethodBands)
' linked by seven named relations. The constructors and InitClass build the tables and relations.
' InitVars re-points the typed fields at whatever tables and relations the base collections hold
' at that moment, so it runs after deserialization, cloning, XML reads and any removal from those
' collections. InitializeData stores a project with its band, task and relationship collections
' and loads the tables once. Fill, FillTasks and FillBands clear tables and reload them through
' the Add helpers, and Fill falls back to the stored collections when it is called without
' arguments.
Option Strict Off
Option Explicit On

<Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.ComponentModel.ToolboxItem(true),  _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 System.Xml.Serialization.XmlRootAttribute("dsCostAccounting"),  _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsCostAccounting
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Typed reference to the Projects table. InitClass sets it when the dataset is built fresh,
    ''' and InitVars sets it again whenever MyBase.Tables may hold a different instance. A value
    ''' assigned here without the matching table in MyBase.Tables would be overwritten at the next
    ''' InitVars.
    ''' </summary>
    Private tableProjects As ProjectsDataTable
    
    Private tableBands As BandsDataTable
    
    Private tableTasks As TasksDataTable
    
    Private tablePredecessors As PredecessorsDataTable
    
    Private tableSuccessors As SuccessorsDataTable
    
    Private tableAccountingMethod As AccountingMethodDataTable
    
    Private tableAccrualMethodTasks As AccrualMethodTasksDataTable
    
    Private tableAccrualMethodBands As AccrualMethodBandsDataTable
    
    ''' <summary>
    ''' Each relation field mirrors the entry of the same name in MyBase.Relations. InitVars
    ''' re-reads it by name, so a relation stored under a different name would leave its field
    ''' Nothing.
    ''' </summary>
    Private relationProjects_Bands As Global.System.Data.DataRelation
    
    Private relationTasks_Predecessors As Global.System.Data.DataRelation
    
    Private relationTasks_Successors As Global.System.Data.DataRelation
    
    Private relationAccrualMethodTasks_Tasks As Global.System.Data.DataRelation
    
    Private relationAccrualMethodBands_Bands As Global.System.Data.DataRelation
    
    Private relationAccountingMethod_Bands As Global.System.Data.DataRelation
    
    Private relationBands_Tasks As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' Starts as IncludeSchema, so serialization embeds the XML schema unless a caller changes this
    ''' property. The value is kept in this field rather than in the schema.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Band collection of the project passed to InitializeData; Fill uses it when pBands is
    ''' omitted.
    ''' </summary>
    Private mBands As colBands
    ''' <summary>
    ''' Task collection of the project passed to InitializeData; Fill uses it when pTasks is
    ''' omitted.
    ''' </summary>
    Private mTasks As colTasks
    ''' <summary>
    ''' Relationships collection of the project, captured by InitializeData together with the bands
    ''' and tasks.
    ''' </summary>
    Private mLinks As colRelationships
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        ' BeginInit and EndInit bracket InitClass, so the tables and relations are added as a
        ' single initialization batch.
        Me.BeginInit
        Me.InitClass
        ' One handler watches both Tables and Relations. It is attached after InitClass, so the
        ' tables and relations InitClass adds never reach it.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' The third argument tells the base constructor not to build the schema itself; the
        ' branches below take care of it.
        MyBase.New(info, context, false)
        ' In the binary branch, only the typed fields are bound (the table-level InitVars is
        ' skipped) and the handler is attached. The XML schema steps below do not run.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The XML path carries the schema as a string under the "XmlSchema" key. It is read before
        ' deciding how to apply it.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema, the schema is parsed into a throwaway untyped DataSet, and each
        ' known table name found there is wrapped in its typed table class. A name missing from
        ' the schema is not added, and its field stays Nothing after InitVars.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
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
            ' Dataset-level settings, EnforceConstraints included, are copied from the parsed
            ' schema so this typed instance matches what was serialized.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with preserveChanges False and MissingSchemaAction.Add brings over any tables,
            ' columns or relations in the parsed schema that the typed tables above do not already
            ' cover.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' With initTable True, this binds the dataset's typed fields and also lets each typed
            ' table bind its own column fields.
            Me.InitVars
        Else
            ' With any other mode, the schema string is read directly into this instance.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the serialized row data into the tables that are now in place.
        Me.GetSerializationData(info, context)
        ' The handler is attached last, after the tables and data have been set up.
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
            ' Backing value for both the property and Clone; setting it changes only how this
            ' instance is serialized later.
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
            ' Shadows with Hidden visibility keeps the designer from writing out the raw
            ' collection; code still reaches the same collection as MyBase.Tables.
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            ' Same as Tables: hidden from designer serialization, and it returns the base
            ' collection unchanged.
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        ' The base class calls this when the derived schema must be built fresh. It repeats the
        ' constructor's InitClass inside BeginInit and EndInit, but it attaches no SchemaChanged
        ' handler.
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' MyBase.Clone produces a dsCostAccounting copy of the structure without rows. InitVars
        ' then binds the clone's fields to the clone's own tables and relations, because the copy
        ' carries none of these field values.
        Dim cln As dsCostAccounting = CType(MyBase.Clone,dsCostAccounting)
        cln.InitVars
        ' The mode lives in a field rather than in the schema, so it is copied across explicitly.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        ' Returning False keeps the designer from writing the Tables collection into its generated
        ' code; InitClass recreates the tables instead.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        ' Same for Relations: InitClass rebuilds all seven relations, so none are persisted by the
        ' designer.
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' Reset empties the current tables and relations, so the incoming content replaces the
        ' schema instead of joining it. The typed fields are stale until InitVars runs at the end.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ' Reads both schema and data from the reader into an untyped DataSet. The typed tables
            ' are then built from its tables, following the same steps as the deserialization
            ' constructor.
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
            ' Without an inline schema, the reader's content loads into the existing tables, and
            ' InitVars rebinds the fields in case the read changed the collections.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' The schema is written to memory and parsed back, so the XML serializer receives an
        ' XmlSchema object.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The stream must be rewound after writing; otherwise XmlSchema.Read would start at its
        ' end.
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
        ' Looking up a missing table gives Nothing, and CType passes that through, which the null
        ' checks below allow for. For example, if "Successors" is absent, tableSuccessors becomes
        ' Nothing and its InitVars is skipped. The lookup names must match those given to the
        ' tables in InitClass.
        Me.tableProjects = CType(MyBase.Tables("Projects"),ProjectsDataTable)
        ' With initTable False (the binary deserialization path), only these dataset fields are
        ' bound, and each table's column fields are left as they are.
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
        ' Relations are found by name as well, and a missing one leaves its field Nothing.
        Me.relationProjects_Bands = Me.Relations("Projects_Bands")
        Me.relationTasks_Predecessors = Me.Relations("Tasks_Predecessors")
        Me.relationTasks_Successors = Me.Relations("Tasks_Successors")
        Me.relationAccrualMethodTasks_Tasks = Me.Relations("AccrualMethodTasks_Tasks")
        Me.relationAccrualMethodBands_Bands = Me.Relations("AccrualMethodBands_Bands")
        Me.relationAccountingMethod_Bands = Me.Relations("AccountingMethod_Bands")
        Me.relationBands_Tasks = Me.Relations("Bands_Tasks")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        ' Fixed identity settings. EnforceConstraints True applies to whatever constraints the
        ' tables define; the relations below add none.
        Me.DataSetName = "dsCostAccounting"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableProjects = New ProjectsDataTable
        MyBase.Tables.Add(Me.tableProjects)
        Me.tableBands = New BandsDataTable
        MyBase.Tables.Add(Me.tableBands)
        Me.tableTasks = New TasksDataTable
        MyBase.Tables.Add(Me.tableTasks)
        Me.tablePredecessors = New PredecessorsDataTable
        MyBase.Tables.Add(Me.tablePredecessors)
        Me.tableSuccessors = New SuccessorsDataTable
        MyBase.Tables.Add(Me.tableSuccessors)
        Me.tableAccountingMethod = New AccountingMethodDataTable
        MyBase.Tables.Add(Me.tableAccountingMethod)
        Me.tableAccrualMethodTasks = New AccrualMethodTasksDataTable
        MyBase.Tables.Add(Me.tableAccrualMethodTasks)
        Me.tableAccrualMethodBands = New AccrualMethodBandsDataTable
        MyBase.Tables.Add(Me.tableAccrualMethodBands)
        ' Each relation is created with createConstraints False, so it brings no unique or
        ' foreign-key constraint. Child rows may hold a key that matches no parent, and the tables
        ' can be filled or cleared in any order. For example, a band row with ProjectID 7 finds
        ' the project row with ProjectID 7 through this relation.
        Me.relationProjects_Bands = New Global.System.Data.DataRelation("Projects_Bands", New Global.System.Data.DataColumn() {Me.tableProjects.ProjectIDColumn}, New Global.System.Data.DataColumn() {Me.tableBands.ProjectIDColumn}, false)
        Me.Relations.Add(Me.relationProjects_Bands)
        ' Predecessors and Successors both hang off Tasks.TaskID, so one task row reaches its rows
        ' in both tables through these two relations.
        Me.relationTasks_Predecessors = New Global.System.Data.DataRelation("Tasks_Predecessors", New Global.System.Data.DataColumn() {Me.tableTasks.TaskIDColumn}, New Global.System.Data.DataColumn() {Me.tablePredecessors.TaskIDColumn}, false)
        Me.Relations.Add(Me.relationTasks_Predecessors)
        Me.relationTasks_Successors = New Global.System.Data.DataRelation("Tasks_Successors", New Global.System.Data.DataColumn() {Me.tableTasks.TaskIDColumn}, New Global.System.Data.DataColumn() {Me.tableSuccessors.TaskIDColumn}, false)
        Me.Relations.Add(Me.relationTasks_Successors)
        ' Tasks.AccrualMethod is matched against AccrualMethodTasks.AccrualMethodID. Below,
        ' Bands.BandAccrualMethod is matched against AccrualMethodBands.AccrualMethodID, and
        ' Bands.BandAccountingMethod against AccountingMethod.AccountingMethodID.
        Me.relationAccrualMethodTasks_Tasks = New Global.System.Data.DataRelation("AccrualMethodTasks_Tasks", New Global.System.Data.DataColumn() {Me.tableAccrualMethodTasks.AccrualMethodIDColumn}, New Global.System.Data.DataColumn() {Me.tableTasks.AccrualMethodColumn}, false)
        Me.Relations.Add(Me.relationAccrualMethodTasks_Tasks)
        Me.relationAccrualMethodBands_Bands = New Global.System.Data.DataRelation("AccrualMethodBands_Bands", New Global.System.Data.DataColumn() {Me.tableAccrualMethodBands.AccrualMethodIDColumn}, New Global.System.Data.DataColumn() {Me.tableBands.BandAccrualMethodColumn}, false)
        Me.Relations.Add(Me.relationAccrualMethodBands_Bands)
        Me.relationAccountingMethod_Bands = New Global.System.Data.DataRelation("AccountingMethod_Bands", New Global.System.Data.DataColumn() {Me.tableAccountingMethod.AccountingMethodIDColumn}, New Global.System.Data.DataColumn() {Me.tableBands.BandAccountingMethodColumn}, false)
        Me.Relations.Add(Me.relationAccountingMethod_Bands)
        ' A task with BandID 3 takes the band row with BandID 3 as its parent. A task whose BandID
        ' matches no band simply has no parent row.
        Me.relationBands_Tasks = New Global.System.Data.DataRelation("Bands_Tasks", New Global.System.Data.DataColumn() {Me.tableBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableTasks.BandIDColumn}, false)
        Me.Relations.Add(Me.relationBands_Tasks)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeProjects() As Boolean
        ' The designer finds these private ShouldSerialize methods by name, and returning False
        ' keeps each typed table property out of the code it generates.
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
        ' Only removals trigger InitVars; the rebind stops a typed field from pointing at a table
        ' or relation that has left the dataset.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A fresh instance supplies the schema and namespace for the type returned to the XML
        ' serializer.
        Dim ds As dsCostAccounting = New dsCostAccounting
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        ' The returned complex type is a sequence holding a single wildcard element in the
        ' dataset's namespace.
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' If the set already holds schemas for this namespace, each one is written out and
        ' compared byte by byte with this dataset's schema. On a match, the type is returned and
        ' nothing is added to the set.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                ' s1 holds this dataset's schema once and is reused for every comparison.
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' s2 is truncated before each write so it holds only the current candidate.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' The lengths must agree before any bytes are compared; a different length
                    ' moves straight on to the next schema.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Both streams are read in step, and the loop stops at the first unequal
                        ' pair or at the end of s1. Reaching the end of s1 is treated as a match.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both streams on every exit, including the early Return
                ' inside the loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when the namespace was not in the set or no stored schema matched, so this
        ' dataset's schema is added.
        xs.Add(dsSchema)
        Return type
    End Function

    ''' <summary>
    ''' Binds the dataset to a project. It stores the project and its bands, tasks and relationships
    ''' in fields that Fill reuses, then loads the lookup tables and the project, band and task
    ''' tables. It does not clear the tables first; clearing is left to Fill.
    ''' </summary>
    Public Sub InitializeData(ByVal pProject As cDalreliaProject)
        ' Fill's defaults rely on these fields. A Fill call without arguments made before this
        ' method runs passes Nothing to the Add helpers.
        mProject = pProject
        mBands = mProject.Bands
        mTasks = mProject.Tasks
        mLinks = mProject.Relationships

        'Accounting Method Data
        AddAccountingMethods(tableAccountingMethod)
        ' The three lookup tables are loaded before the project, bands and tasks, so parents come
        ' before the children that reference them. Because the relations carry no constraints, the
        ' other order would also be accepted.
        AddAccrualMethodBands(tableAccrualMethodBands)
        AddAccrualMethodTasks(tableAccrualMethodTasks)

        'Project Data
        AddProjects(mProject, tableProjects)
        'Bands
        AddBands(mBands, tableBands)
        'Tasks
        AddTasks(mTasks, tableTasks)
    End Sub

    ''' <summary>
    ''' Each omitted argument falls back to the field set by InitializeData. For example,
    ''' Fill(Nothing, otherBands) reloads the stored project and tasks but takes the bands from
    ''' otherBands. Every table except Predecessors and Successors is cleared and reloaded.
    ''' </summary>
    Public Sub Fill(Optional ByVal pProject As cDalreliaProject = Nothing, Optional ByVal pBands As colBands = Nothing, _
                    Optional ByVal pTasks As colTasks = Nothing)
        If pProject Is Nothing Then
            pProject = mProject
        End If
        If pBands Is Nothing Then
            pBands = mBands
        End If

        If pTasks Is Nothing Then
            pTasks = mTasks
        End If

        ' Each Clear comes before its Add, so repeated calls replace the rows rather than stacking
        ' another copy onto them. Since the relations carry no constraints, clearing a parent
        ' table while child rows remain raises no error.
        tableAccountingMethod.Clear()
        AddAccountingMethods(tableAccountingMethod)
        tableAccrualMethodBands.Clear()
        AddAccrualMethodBands(tableAccrualMethodBands)
        tableAccrualMethodTasks.Clear()
        AddAccrualMethodTasks(tableAccrualMethodTasks)


        ' The project, bands and tasks are reloaded in parent-to-child order from the arguments
        ' resolved above.
        tableProjects.Clear()
        AddProjects(pProject, tableProjects)
        tableBands.Clear()
        AddBands(pBands, tableBands)
        tableTasks.Clear()
        AddTasks(pTasks, tableTasks)
    End Sub

    ''' <summary>
    ''' Reloads only the Tasks table. Unlike Fill, an omitted pTasks is passed to AddTasks as
    ''' Nothing rather than replaced by mTasks.
    ''' </summary>
    Public Sub FillTasks(Optional ByVal pTasks As colTasks = Nothing)
        tableTasks.Clear()
        AddTasks(pTasks, tableTasks)
    End Sub

    ''' <summary>
    ''' Reloads only the Bands table. An omitted pBands is passed to AddBands as Nothing, without
    ''' falling back to mBands as Fill does.
    ''' </summary>
    Public Sub FillBands(Optional ByVal pBands As colBands = Nothing)
        tableBands.Clear()
        AddBands(pBands, tableBands)
    End Sub
End Class
