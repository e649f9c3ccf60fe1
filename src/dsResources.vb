' Builds a typed DataSet of seven tables: Resources, Categories, Bands, Tasks, BandAssignments,
' TaskAssignments and Assignments. It can be filled either through the DataSet serialization paths
' or straight from a project's object model. The parameterless and serialization constructors
' build or restore the schema and then call InitVars, which points the private table and relation
' fields at the matching members of MyBase.Tables and Relations. The project constructor instead
' creates tables lazily, and the Add methods copy each object's properties into rows column by
' column. It adds the tables to the set in a fixed order: Categories, Bands, Tasks and Resources
' first, then the two assignment tables after AddAssignments has filled them. SchemaChanged
' re-runs InitVars whenever a table or relation is removed, so the fields never point at a
' detached table.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(True),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsResources"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsResources
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Typed shortcuts to the tables held in MyBase.Tables. InitVars re-reads each one by name, so
    ''' a field is Nothing whenever no table with that name is in the set.
    ''' </summary>
    Private tableResources As ResourcesDataTable
    
    Private tableCategories As CategoriesDataTable
    
    Private tableBands As BandsDataTable
    
    Private tableTasks As TasksDataTable
    
    Private tableBandAssignments As BandAssignmentsDataTable
    
    Private tableTaskAssignments As TaskAssignmentsDataTable
    
    Private tableAssignments As AssignmentsDataTable
    
    ''' <summary>
    ''' Parent-to-child links between the tables, filled by InitClass and re-read by name in
    ''' InitVars. When the set has no relation with that name, Relations returns Nothing and so does
    ''' the field.
    ''' </summary>
    Private relationCategories_Resources As Global.System.Data.DataRelation
    
    Private relationResources_BandAssignments As Global.System.Data.DataRelation
    
    Private relationBands_BandAssignments As Global.System.Data.DataRelation
    
    Private relationResources_TaskAssignments As Global.System.Data.DataRelation
    
    Private relationTasks_TaskAssignments As Global.System.Data.DataRelation
    
    Private relationBands_Tasks As Global.System.Data.DataRelation
    
    ''' <summary>
    ''' Starts as IncludeSchema. Clone copies it to the new set, and the serialization overrides
    ''' test the mode to decide whether to rebuild the typed tables from an embedded schema.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' The project and its collections handed to the project constructor. The Add methods read
    ''' mProject's ID and Name to stamp every resource, band and task row.
    ''' </summary>
    Private mProject As cDalreliaProject
    Private mResources As colResources
    Private mCategories As colResourceCategories
    Private mBands As colBands
    Private mTasks As colTasks
    
    ''' <summary>
    ''' Creates the full schema: InitClass adds all seven tables and six relations between BeginInit
    ''' and EndInit. SchemaChanged is then hooked to both collections, so a later removal re-syncs
    ''' the typed fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One handler instance is shared by the Tables and Relations collections, because both
        ' kinds of change need the same InitVars refresh.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Restores a serialized set. In binary form the tables already come back typed, so
    ''' InitVars(False) only re-reads the fields and skips the per-table InitVars. Otherwise the
    ''' schema travels as an XML string under the "XmlSchema" key. With IncludeSchema, each known
    ''' table found in that schema is wrapped in its typed class, the set-level settings are copied,
    ''' and the structure is merged in. With any other mode the schema is read directly. In both XML
    ''' cases the rows are then loaded by GetSerializationData.
    ''' </summary>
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
        ' The XML schema string is read before the mode is tested, because both branches below
        ' parse it.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' A table name missing from the schema is skipped rather than added empty, so the
            ' matching typed field stays Nothing after InitVars.
            If (Not (ds.Tables("Resources")) Is Nothing) Then
                MyBase.Tables.Add(New ResourcesDataTable(ds.Tables("Resources")))
            End If
            If (Not (ds.Tables("Categories")) Is Nothing) Then
                MyBase.Tables.Add(New CategoriesDataTable(ds.Tables("Categories")))
            End If
            If (Not (ds.Tables("Bands")) Is Nothing) Then
                MyBase.Tables.Add(New BandsDataTable(ds.Tables("Bands")))
            End If
            If (Not (ds.Tables("Tasks")) Is Nothing) Then
                MyBase.Tables.Add(New TasksDataTable(ds.Tables("Tasks")))
            End If
            If (Not (ds.Tables("BandAssignments")) Is Nothing) Then
                MyBase.Tables.Add(New BandAssignmentsDataTable(ds.Tables("BandAssignments")))
            End If
            If (Not (ds.Tables("TaskAssignments")) Is Nothing) Then
                MyBase.Tables.Add(New TaskAssignmentsDataTable(ds.Tables("TaskAssignments")))
            End If
            If (Not (ds.Tables("Assignments")) Is Nothing) Then
                MyBase.Tables.Add(New AssignmentsDataTable(ds.Tables("Assignments")))
            End If
            ' These settings come from the deserialized schema rather than the defaults in
            ' InitClass, so a stream written with different settings, such as EnforceConstraints
            ' False, keeps them.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add brings in any schema elements the typed tables
            ' above did not cover, such as relations. The False argument means existing changes
            ' are not preserved.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' Runs after Merge so that the typed fields and their column fields resolve against
            ' the tables now in the set.
            Me.InitVars
        Else
            ' With schema serialization turned off, the plain schema read is enough, because no
            ' typed tables need to be rebuilt here.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the row data from the serialization info. This happens only after the schema
        ' exists, so the rows have columns to land in.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Resources and the six properties after it return the cached field without a lookup. Each can
    ''' be Nothing after deserialization or after the table is removed from the set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Resources() As ResourcesDataTable
        Get
            Return Me.tableResources
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Categories() As CategoriesDataTable
        Get
            Return Me.tableCategories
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
    Public ReadOnly Property BandAssignments() As BandAssignmentsDataTable
        Get
            Return Me.tableBandAssignments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TaskAssignments() As TaskAssignmentsDataTable
        Get
            Return Me.tableTaskAssignments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Assignments() As AssignmentsDataTable
        Get
            Return Me.tableAssignments
        End Get
    End Property
    
    ''' <summary>
    ''' Stored in its own field so Clone and the constructors can carry the mode across, instead of
    ''' taking the base default.
    ''' </summary>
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
    
    ''' <summary>
    ''' Tables and Relations are shadowed only to hide them from designer serialization. Both still
    ''' return the base collections unchanged.
    ''' </summary>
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
    
    ''' <summary>
    ''' Rebuilds the whole schema the same way the parameterless constructor does, wrapped in
    ''' BeginInit and EndInit.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies the schema into a new dsResources. InitVars then re-points that copy's
    ''' fields at its own tables, since they would not otherwise refer to the clone's members.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsResources = CType(MyBase.Clone,dsResources)
        ' Without this call the clone's typed properties would not refer to the clone's own
        ' tables.
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False here and in ShouldSerializeRelations keeps designer serialization from
    ''' writing the collections, because the typed properties already expose their content.
    ''' </summary>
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
    
    ''' <summary>
    ''' XML counterpart of the serialization constructor. With IncludeSchema it clears the set and
    ''' reads both schema and data into a scratch DataSet. It then wraps each known table in its
    ''' typed class, copies the set settings and merges the rows in. Otherwise it reads the XML
    ''' straight into this set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset drops the current tables and relations, so the typed tables added next do not
            ' collide with same-named tables already in the set.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ' Reading into a scratch set first lets the typed table constructors take the untyped
            ' tables as templates.
            ds.ReadXml(reader)
            If (Not (ds.Tables("Resources")) Is Nothing) Then
                MyBase.Tables.Add(New ResourcesDataTable(ds.Tables("Resources")))
            End If
            If (Not (ds.Tables("Categories")) Is Nothing) Then
                MyBase.Tables.Add(New CategoriesDataTable(ds.Tables("Categories")))
            End If
            If (Not (ds.Tables("Bands")) Is Nothing) Then
                MyBase.Tables.Add(New BandsDataTable(ds.Tables("Bands")))
            End If
            If (Not (ds.Tables("Tasks")) Is Nothing) Then
                MyBase.Tables.Add(New TasksDataTable(ds.Tables("Tasks")))
            End If
            If (Not (ds.Tables("BandAssignments")) Is Nothing) Then
                MyBase.Tables.Add(New BandAssignmentsDataTable(ds.Tables("BandAssignments")))
            End If
            If (Not (ds.Tables("TaskAssignments")) Is Nothing) Then
                MyBase.Tables.Add(New TaskAssignmentsDataTable(ds.Tables("TaskAssignments")))
            End If
            If (Not (ds.Tables("Assignments")) Is Nothing) Then
                MyBase.Tables.Add(New AssignmentsDataTable(ds.Tables("Assignments")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge copies the rows from the scratch set into the typed tables, adding any schema
            ' they lack.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' In this branch the data is read directly into the existing typed tables, and
            ' InitVars is called afterwards in case the read changed the table set.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Serializes the set's schema to memory and parses it back, giving an XmlSchema object for XML
    ''' serialization and for GetTypedDataSetSchema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The writer leaves the stream positioned at its end, so it must be rewound before
        ' XmlSchema.Read can see any content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Default form, used everywhere except binary deserialization: it also re-initializes each
    ''' table's own column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' For each of the seven names, looks the table up in MyBase.Tables and casts it to its typed
    ''' class. A missing name yields Nothing. When initTable is True, it also calls that table's
    ''' InitVars so its column fields point at the current columns. Finally it re-reads all six
    ''' relations by name.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableResources = CType(MyBase.Tables("Resources"),ResourcesDataTable)
        ' initTable is False only when binary deserialization has already restored the tables'
        ' inner state.
        If (initTable = true) Then
            If (Not (Me.tableResources) Is Nothing) Then
                Me.tableResources.InitVars
            End If
        End If
        Me.tableCategories = CType(MyBase.Tables("Categories"),CategoriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCategories) Is Nothing) Then
                Me.tableCategories.InitVars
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
        Me.tableBandAssignments = CType(MyBase.Tables("BandAssignments"),BandAssignmentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBandAssignments) Is Nothing) Then
                Me.tableBandAssignments.InitVars
            End If
        End If
        Me.tableTaskAssignments = CType(MyBase.Tables("TaskAssignments"),TaskAssignmentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTaskAssignments) Is Nothing) Then
                Me.tableTaskAssignments.InitVars
            End If
        End If
        Me.tableAssignments = CType(MyBase.Tables("Assignments"),AssignmentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAssignments) Is Nothing) Then
                Me.tableAssignments.InitVars
            End If
        End If
        ' The relations are looked up after the tables, and they keep Nothing whenever a relation
        ' with that name is not in the set.
        Me.relationCategories_Resources = Me.Relations("Categories_Resources")
        Me.relationResources_BandAssignments = Me.Relations("Resources_BandAssignments")
        Me.relationBands_BandAssignments = Me.Relations("Bands_BandAssignments")
        Me.relationResources_TaskAssignments = Me.Relations("Resources_TaskAssignments")
        Me.relationTasks_TaskAssignments = Me.Relations("Tasks_TaskAssignments")
        Me.relationBands_Tasks = Me.Relations("Bands_Tasks")
    End Sub
    
    ''' <summary>
    ''' Sets the set's name, namespace and modes, creates and adds all seven tables, and links them
    ''' with six relations. These are: Categories to Resources on CategoryID, Resources to
    ''' BandAssignments and to TaskAssignments on ResourceID, Bands to BandAssignments and to Tasks
    ''' on BandID, and Tasks to TaskAssignments on TaskID.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsResources"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsResources.xsd"
        ' Set before any rows exist, so the rules defined in the tables apply from the first row
        ' added.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableResources = New ResourcesDataTable()
        MyBase.Tables.Add(Me.tableResources)
        Me.tableCategories = New CategoriesDataTable()
        MyBase.Tables.Add(Me.tableCategories)
        Me.tableBands = New BandsDataTable()
        MyBase.Tables.Add(Me.tableBands)
        Me.tableTasks = New TasksDataTable()
        MyBase.Tables.Add(Me.tableTasks)
        Me.tableBandAssignments = New BandAssignmentsDataTable()
        MyBase.Tables.Add(Me.tableBandAssignments)
        Me.tableTaskAssignments = New TaskAssignmentsDataTable()
        MyBase.Tables.Add(Me.tableTaskAssignments)
        Me.tableAssignments = New AssignmentsDataTable()
        MyBase.Tables.Add(Me.tableAssignments)
        ' The final False argument creates the relation without its foreign-key and unique
        ' constraints. Child rows may therefore carry an ID with no parent row, and navigation
        ' from such a row simply finds no parent.
        Me.relationCategories_Resources = New Global.System.Data.DataRelation("Categories_Resources", New Global.System.Data.DataColumn() {Me.tableCategories.CategoryIDColumn}, New Global.System.Data.DataColumn() {Me.tableResources.CategoryIDColumn}, false)
        Me.Relations.Add(Me.relationCategories_Resources)
        Me.relationResources_BandAssignments = New Global.System.Data.DataRelation("Resources_BandAssignments", New Global.System.Data.DataColumn() {Me.tableResources.ResourceIDColumn}, New Global.System.Data.DataColumn() {Me.tableBandAssignments.ResourceIDColumn}, false)
        Me.Relations.Add(Me.relationResources_BandAssignments)
        Me.relationBands_BandAssignments = New Global.System.Data.DataRelation("Bands_BandAssignments", New Global.System.Data.DataColumn() {Me.tableBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableBandAssignments.BandIDColumn}, false)
        Me.Relations.Add(Me.relationBands_BandAssignments)
        Me.relationResources_TaskAssignments = New Global.System.Data.DataRelation("Resources_TaskAssignments", New Global.System.Data.DataColumn() {Me.tableResources.ResourceIDColumn}, New Global.System.Data.DataColumn() {Me.tableTaskAssignments.ResourceIDColumn}, false)
        Me.Relations.Add(Me.relationResources_TaskAssignments)
        Me.relationTasks_TaskAssignments = New Global.System.Data.DataRelation("Tasks_TaskAssignments", New Global.System.Data.DataColumn() {Me.tableTasks.TaskIDColumn}, New Global.System.Data.DataColumn() {Me.tableTaskAssignments.TaskIDColumn}, false)
        Me.Relations.Add(Me.relationTasks_TaskAssignments)
        Me.relationBands_Tasks = New Global.System.Data.DataRelation("Bands_Tasks", New Global.System.Data.DataColumn() {Me.tableBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableTasks.BandIDColumn}, false)
        Me.Relations.Add(Me.relationBands_Tasks)
    End Sub
    
    ''' <summary>
    ''' This and the six per-table ShouldSerialize functions after it always return False, so the
    ''' designer never serializes the individual table properties.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeResources() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeCategories() As Boolean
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
    Private Function ShouldSerializeBandAssignments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTaskAssignments() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAssignments() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Only removals trigger a refresh. Adding a table or relation leaves the cached fields as they
    ''' are, while a removal must clear the field of whatever was taken out.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Supplies the XML schema for XmlSchemaProviderAttribute. It returns a complex type that is a
    ''' sequence of "any" elements in this set's namespace. It adds this set's schema to xs unless
    ''' xs already holds a matching schema for the same target namespace.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsResources = New dsResources()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' When the namespace is already present, each schema under it is written to s2 and
        ' compared with this set's schema in s1. Length is checked first, then the bytes.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    ' SetLength(0) empties s2 before each candidate schema is written, so one
                    ' stream can be reused without leftover bytes from the previous candidate.
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Reads both streams in step and stops at the first byte that differs or
                        ' at the end of s1. For example, two 800-byte schemas that match
                        ' throughout leave s1.Position at 800.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        ' Reaching the end of s1 counts as a match. The existing schema is kept,
                        ' and type is returned without adding a second copy.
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
        ' Reached when the namespace is absent or no candidate matched, so this set's schema is
        ' added to the collection.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Fills the set from a project rather than from a schema. The base DataSet constructor runs
    ''' instead of InitClass, so the table fields start as Nothing and only the tables created here
    ''' and in the Add methods exist. Unlike InitClass, this path adds no DataRelations. The order
    ''' matters: each table is filled before it is added to the set, and the assignment tables are
    ''' created before AddAssignments writes into them.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, Optional ByVal pReport As Boolean = False)

        ' InitClass does not run on this path, so the set's name is set here and the namespace and
        ' prefix keep the DataSet defaults.
        Me.DataSetName = "dsResources"

        mProject = pProject
        mResources = pProject.Resources
        mCategories = pProject.ResourceCategories
        mBands = pProject.Bands
        mTasks = pProject.Tasks

        ' AddCategories and AddAssignments do not create their tables, so these three are made
        ' here before any Add call. Resources, Bands and Tasks are instead created inside their
        ' own Add methods.
        If Me.tableCategories Is Nothing Then Me.tableCategories = New dsResources.CategoriesDataTable()
        If Me.tableBandAssignments Is Nothing Then Me.tableBandAssignments = New dsResources.BandAssignmentsDataTable()
        If Me.tableTaskAssignments Is Nothing Then Me.tableTaskAssignments = New dsResources.TaskAssignmentsDataTable()
        ' Rows are added while the tables are still outside the set, so no set-level constraint
        ' checks run on them yet.
        Me.AddCategories(mCategories)
        Me.AddBands(mBands)
        Me.AddTasks(mTasks)
        Me.AddResources(mResources)
        ' Each Tables.Add expects its field to have been created by an earlier line or Add call in
        ' this constructor.
        Me.Tables.Add(Me.tableCategories)
        Me.Tables.Add(Me.tableBands)
        Me.Tables.Add(Me.tableTasks)
        Me.Tables.Add(Me.tableResources)
        ' Runs after the Resources table is in the set but before the two assignment tables are
        ' added, so those two go into the set already filled.
        Me.AddAssignments(mResources)
        Me.Tables.Add(Me.tableBandAssignments)
        Me.Tables.Add(Me.tableTaskAssignments)
    End Sub

    ''' <summary>
    ''' Empties only the two assignment tables and leaves resources, bands, tasks and categories in
    ''' place. A following AddAssignments call can then rebuild the assignment rows from current
    ''' data without duplicating them.
    ''' </summary>
    Public Sub ClearAssignments()
        Me.tableTaskAssignments.Clear()
        Me.tableBandAssignments.Clear()
    End Sub

    ''' <summary>
    ''' Appends one row per resource in ResourceList, creating the Resources table on first use. A
    ''' Nothing collection adds no rows and leaves the field unchanged. Calling it twice appends the
    ''' same resources again, because existing rows are not checked.
    ''' </summary>
    Public Sub AddResources(ByRef pResources As colResources)
        Dim lResource As cResource
        Dim lrow As DataRow
        Dim lEnum As IEnumerator(Of cResource)

        If pResources Is Nothing Then Exit Sub

        ' Lazy creation lets this method run before the table has been added to the set, as it
        ' does in the project constructor.
        If Me.tableResources Is Nothing Then Me.tableResources = New dsResources.ResourcesDataTable()
        Try
            ' The enumerator is walked by hand so that the Finally block can dispose it even if a
            ' property read or Rows.Add throws part way through.
            lEnum = pResources.ResourceList.GetEnumerator
            While lEnum.MoveNext
                lResource = lEnum.Current
                With lResource
                    lrow = Me.tableResources.NewRow
                    lrow.Item("ResourceID") = .ID
                    lrow.Item("ResourceName") = .Name
                    lrow.Item("AccountNumber") = .AccountNumber
                    lrow.Item("CategoryID") = .CategoryID
                    ' CategoryName is copied from the resource's Category object at fill time, so
                    ' renaming a category later does not change rows already added.
                    lrow.Item("CategoryName") = .Category.Name
                    lrow.Item("WarningThreshold") = .DailyTotalWarningThreshold
                    lrow.Item("OverThreshold") = .OverThresholdWarning
                    lrow.Item("CostRate") = .CostRate
                    lrow.Item("CostInterval") = .CostInterval
                    ' CostInterval and FixedAmountPerDayUnits are stored twice: as their value for
                    ' sorting or filtering, and as ToString text for display.
                    lrow.Item("CostIntervalName") = .CostInterval.ToString
                    lrow.Item("FixedAmountPerDay") = .FixedAmountPerDay
                    lrow.Item("FixedAmountUnits") = .FixedAmountPerDayUnits
                    lrow.Item("FixedAmountUnitsName") = .FixedAmountPerDayUnits.ToString
                    lrow.Item("TotalDaysAssigned") = .TotalDaysAssigned
                    lrow.Item("TotalDaysWorked") = .TotalDaysWorked
                    lrow.Item("TotalQuantityAssigned") = .TotalQuantityAssigned
                    lrow.Item("TotalQuantityWorked") = .TotalQuantityWorked
                    ' Every row carries the project's ID and Name so that reports can group or
                    ' label by project without a join.
                    lrow.Item("ProjectID") = mProject.ID
                    lrow.Item("ProjectName") = mProject.Name
                    Me.tableResources.Rows.Add(lrow)
                End With
            End While
        Finally
            ' lEnum stays Nothing when the Try fails before GetEnumerator returns, which is why it
            ' is checked before Dispose.
            If Not lEnum Is Nothing Then lEnum.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row per category in CategoryList and then recurses into each category's Categories.
    ''' Each parent row is therefore added before its children, and the whole tree ends up in one
    ''' flat table. The Categories table must already exist, because this method does not create it.
    ''' A Nothing collection adds no rows.
    ''' </summary>
    Public Sub AddCategories(ByRef pCategories As colResourceCategories)
        Dim lResourceCategory As cResourceCategory
        Dim lrow As DataRow
        Dim lEnum As IEnumerator(Of cResourceCategory)

        If pCategories Is Nothing Then Exit Sub

        Try
            lEnum = pCategories.CategoryList.GetEnumerator
            While lEnum.MoveNext
                lResourceCategory = lEnum.Current
                With lResourceCategory
                    ' Unlike the other Add methods, there is no lazy creation here, so a Nothing
                    ' tableCategories fails at this line.
                    lrow = Me.tableCategories.NewRow
                    lrow.Item("CategoryID") = .ID
                    lrow.Item("CategoryName") = .Name
                    If Not .Parent Is Nothing Then
                        lrow.Item("ParentID") = .Parent.ID
                        lrow.Item("ParentName") = .Parent.Name
                    Else
                        ' A top-level category gets ParentID 0 and leaves ParentName as DBNull, so
                        ' 0 marks a root rather than any real category.
                        lrow.Item("ParentID") = 0
                    End If
                    Me.tableCategories.Rows.Add(lrow)
                    ' Recursion stops at a category whose Categories is Nothing or empty. A tree
                    ' three levels deep makes three nested calls, each disposing its own
                    ' enumerator in its Finally block.
                    If Not .Categories Is Nothing Then
                        If .Categories.Count > 0 Then
                            AddCategories(.Categories)
                        End If
                    End If
                End With
            End While
        Finally
            ' Each recursive call disposes only the enumerator it created, so an exception inside
            ' a child call still lets the parent's Finally block run.
            If Not lEnum Is Nothing Then lEnum.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row per band with its span, work setting, accounting values and parent band,
    ''' stamped with mProject's ID and Name. The table is created if it is missing, because the
    ''' project constructor adds it to the set afterwards. A root band gets ParentID 0. Nothing
    ''' adds no rows.
    ''' </summary>
    Public Sub AddBands(ByRef pBands As colBands)
        Dim lrow As DataRow

        If pBands Is Nothing Then Exit Sub

        If Me.tableBands Is Nothing Then Me.tableBands = New dsResources.BandsDataTable()
        For Each lBand As cBand In pBands.BandList
            With lBand
                lrow = Me.tableBands.NewRow
                lrow.Item("BandID") = .ID
                lrow.Item("BandName") = .Name
                lrow.Item("SpanStart") = .SpanStart
                lrow.Item("SpanEnd") = .SpanEnd
                lrow.Item("SpanDays") = .SpanDays
                ' Unlike most columns, WorkDays and PercentComplete come from method calls with an
                ' argument, so the values depend on the flag passed here and not on any property
                ' default.
                lrow.Item("WorkDays") = .DurationDays(True)
                lrow.Item("PercentComplete") = .PercentComplete(False)
                ' Work type and units are stored as their value and as their ToString name text.
                lrow.Item("BandWorkType") = .BandWorkType
                lrow.Item("BandWorkTypeName") = .BandWorkType.ToString
                lrow.Item("BandWorkAmount") = .BandWorkAmount
                lrow.Item("BandWorkUnits") = .BandWorkUnits
                lrow.Item("BandWorkUnitsName") = .BandWorkUnits.ToString
                lrow.Item("PlannedBandValue") = .PlannedBandValue
                lrow.Item("EarnedBandValue") = .EarnedBandValue
                lrow.Item("ActualBandCost") = .ActualBandCost
                lrow.Item("PlannedTasksValue") = .PlannedTasksValue
                lrow.Item("EarnedTasksValue") = .EarnedTasksValue
                lrow.Item("ActualTasksCost") = .ActualTasksCost
                lrow.Item("PlannedBandResourceValue") = .PlannedBandResourceValue
                lrow.Item("EarnedBandResourceValue") = .EarnedBandResourceValue
                lrow.Item("ActualBandResourceCost") = .ActualBandResourceCost
                lrow.Item("PlannedTasksResourceValue") = .PlannedTasksResourceValue
                lrow.Item("EarnedTasksResourceValue") = .EarnedTasksResourceValue
                lrow.Item("ActualTasksResourceCost") = .ActualTasksResourceCost
                lrow.Item("PlannedSubBandsValue") = .PlannedSubBandsValue
                lrow.Item("EarnedSubBandsValue") = .EarnedSubBandsValue
                lrow.Item("ActualSubBandsCost") = .ActualSubBandsCost
                lrow.Item("PlannedBandTotalValue") = .PlannedBandTotalValue
                lrow.Item("EarnedBandTotalValue") = .EarnedBandTotalValue
                lrow.Item("ActualBandTotalCost") = .ActualBandTotalCost
                lrow.Item("PlannedTaskTotalValue") = .PlannedTaskTotalValue
                lrow.Item("EarnedTaskTotalValue") = .EarnedTaskTotalValue
                ' The column named ActualTaskTotalValue is filled from ActualTaskTotalCost, so
                ' readers of the table must use the column name as it stands.
                lrow.Item("ActualTaskTotalValue") = .ActualTaskTotalCost
                lrow.Item("PlannedBandTotalResourceValue") = .PlannedBandTotalResourceValue
                lrow.Item("EarnedBandTotalResourceValue") = .EarnedBandTotalResourceValue
                lrow.Item("ActualBandTotalResourceCost") = .ActualBandTotalResourceCost
                lrow.Item("PlannedTaskTotalResourceValue") = .PlannedTaskTotalResourceValue
                lrow.Item("EarnedTaskTotalResourceValue") = .EarnedTaskTotalResourceValue
                lrow.Item("ActualTaskTotalResourceCost") = .ActualTaskTotalResourceCost
                lrow.Item("PlannedTotalValue") = .PlannedTotalValue
                lrow.Item("EarnedTotalValue") = .EarnedTotalValue
                lrow.Item("ActualTotalCost") = .ActualTotalCost
                ' The accrual and accounting methods get their names from the band's own name
                ' methods, not from ToString as the work type and units do.
                lrow.Item("AccrualMethod") = .AccrualMethod
                lrow.Item("AccrualMethodName") = .AccrualMethodName()
                lrow.Item("AccrualDate") = .AccrualDate
                lrow.Item("AccountingMethod") = .AccountingMethod
                lrow.Item("AccountingMethodName") = .AccountingMethodName
                lrow.Item("AccountNumber") = .AccountNumber
                ' The parent's ID and Name are copied only when a parent band exists, so
                ' ParentName stays DBNull on root rows.
                If Not .ParentBand Is Nothing Then
                    lrow.Item("ParentID") = .ParentBand.ID
                    lrow.Item("ParentName") = .ParentBand.Name
                Else
                    lrow.Item("ParentID") = 0
                End If
                lrow.Item("ProjectID") = mProject.ID
                lrow.Item("ProjectName") = mProject.Name
                Me.tableBands.Rows.Add(lrow)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Adds one row per task with its dates, work setting, accounting values and band, stamped
    ''' with mProject's ID and Name. The table is created if it is missing, as for AddBands. A task
    ''' without a band keeps DBNull in BandID and BandName. Nothing adds no rows.
    ''' </summary>
    Public Sub AddTasks(ByRef pTasks As colTasks)
        Dim lrow As DataRow

        If pTasks Is Nothing Then Exit Sub

        If Me.tableTasks Is Nothing Then Me.tableTasks = New dsResources.TasksDataTable()
        For Each lTask As cTask In pTasks.TaskList
            With lTask
                lrow = Me.tableTasks.NewRow
                lrow.Item("TaskID") = .ID
                lrow.Item("TaskName") = .Name
                lrow.Item("Start") = .Start
                lrow.Item("Finish") = .Finish
                lrow.Item("DurationDays") = .DurationDays
                lrow.Item("PercentComplete") = .PercentComplete
                lrow.Item("ActivityWorkType") = .ActivityWorkType
                lrow.Item("ActivityWorkTypeName") = .ActivityWorkType.ToString
                lrow.Item("ActivityWorkAmount") = .ActivityWorkAmount
                lrow.Item("ActivityWorkUnits") = .ActivityWorkUnits
                lrow.Item("ActivityWorkUnitsName") = .ActivityWorkUnits.ToString
                lrow.Item("AccountNumber") = .AccountNumber
                lrow.Item("PlannedTaskValue") = .PlannedTaskValue
                lrow.Item("EarnedTaskValue") = .EarnedTaskValue
                lrow.Item("ActualTaskCost") = .ActualTaskCost
                lrow.Item("PlannedTaskResourceValue") = .PlannedTaskResourceValue
                lrow.Item("EarnedTaskResourceValue") = .EarnedTaskResourceValue
                lrow.Item("ActualTaskResourceCost") = .ActualTaskResourceCost
                lrow.Item("PlannedTotalValue") = .PlannedTotalValue
                lrow.Item("EarnedTotalValue") = .EarnedTotalValue
                lrow.Item("ActualTotalCost") = .ActualTotalCost
                lrow.Item("AccrualMethod") = .AccrualMethod
                lrow.Item("AccrualMethodName") = .AccrualMethodName()
                ' The AccrualDate column is filled from AccountingCostAccrualDate(), not from a
                ' property named AccrualDate as in AddBands and AddAssignments.
                lrow.Item("AccrualDate") = .AccountingCostAccrualDate()
                If Not .Band Is Nothing Then
                    lrow.Item("BandID") = .Band.ID
                    lrow.Item("BandName") = .Band.Name
                End If
                ' Stamped last so every task row carries the project regardless of whether the
                ' band branch above ran.
                lrow.Item("ProjectID") = mProject.ID
                lrow.Item("ProjectName") = mProject.Name
                Me.tableTasks.Rows.Add(lrow)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Adds one row per resource assignment: task assignments to TaskAssignments, band
    ''' assignments to BandAssignments. Both tables must already exist, which the project
    ''' constructor ensures. The assignment's globalID is the AssignID, so each row keys one
    ''' assignment. Nothing adds no rows.
    ''' </summary>
    Public Sub AddAssignments(ByRef pResources As colResources)
        Dim lrow As DataRow

        If pResources Is Nothing Then Exit Sub

        ' The resource loop is outer, so the rows come out grouped by resource, in the order of
        ' ResourceList and then of each resource's ResourceAssignmentList.
        For Each lResource As cResource In pResources.ResourceList
            For Each lAssignment As cResourceAssignment In lResource.ResourceAssignments.ResourceAssignmentList
                With lAssignment
                    ' Only eResourceAssignmentType.Task goes to TaskAssignments. Every other type
                    ' falls through to the BandAssignments table, and the same test at the end
                    ' picks the table the row is added to.
                    If .AssignmentType = DalreliaGeneral.eResourceAssignmentType.Task Then
                        lrow = Me.tableTaskAssignments.NewRow
                        ' When the assignment has no Task or Band, the ID and Name columns stay
                        ' DBNull, and the row is still added.
                        If Not .Task Is Nothing Then
                            lrow.Item("TaskID") = .Task.ID
                            lrow.Item("TaskName") = .Task.Name
                        End If
                    Else
                        lrow = Me.tableBandAssignments.NewRow
                        If Not .Band Is Nothing Then
                            lrow.Item("BandID") = .Band.ID
                            lrow.Item("BandName") = .Band.Name
                        End If
                    End If
                    ' The columns from here on are shared by both assignment tables, so one block
                    ' fills either kind of row.
                    lrow.Item("AssignID") = .globalID
                    lrow.Item("ResourceID") = lResource.ID
                    lrow.Item("ResourceName") = lResource.Name
                    lrow.Item("AssignQuantity") = .AssignedQuantity
                    lrow.Item("AccountNumber") = .AccountNumber
                    lrow.Item("PlannedValue") = .PlannedValue()
                    lrow.Item("EarnedValue") = .EarnedValue
                    lrow.Item("ActualCost") = .ActualCost
                    lrow.Item("AccrualDate") = .AccrualDate
                    lrow.Item("AccrualMethod") = .AccrualMethod
                    ' Here AccrualMethodName is taken from ToString, and WorkType is stored only
                    ' as text, unlike the band and task tables, which keep both the value and its
                    ' name.
                    lrow.Item("AccrualMethodName") = .AccrualMethod.ToString
                    lrow.Item("WorkType") = .WorkType.ToString
                    lrow.Item("FixedWorkAmount") = .WorkAmount
                    lrow.Item("FixedWorkUnits") = .WorkAmountUnitsString
                    ' CategoryID is always copied, but CategoryName is set only when the resource
                    ' has a Category object and otherwise stays DBNull.
                    lrow.Item("CategoryID") = lResource.CategoryID
                    If Not lResource.Category Is Nothing Then lrow.Item("CategoryName") = lResource.Category.Name
                    lrow.Item("DaysAssigned") = .TotalDaysAssigned
                    lrow.Item("DaysCompleted") = .TotalDaysCompleted
                    lrow.Item("PercentComplete") = .PercentComplete
                    ' The row came from the same table's NewRow above, so it must be added back to
                    ' that same table, which this repeated test ensures.
                    If .AssignmentType = DalreliaGeneral.eResourceAssignmentType.Task Then
                        Me.tableTaskAssignments.Rows.Add(lrow)
                    Else
                        Me.tableBandAssignments.Rows.Add(lrow)
                    End If
                End With
            Next
        Next
    End Sub
    
End Class
