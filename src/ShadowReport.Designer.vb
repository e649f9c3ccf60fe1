Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("ShadowReport"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class ShadowReport
    Inherits Global.System.Data.DataSet
    
    Private tableProjects As ProjectsDataTable
    
    Private tableBands As BandsDataTable
    
    Private tableTasks As TasksDataTable
    
    Private tablePredecessors As PredecessorsDataTable
    
    Private tableSuccessors As SuccessorsDataTable
    
    Private tableRelationships As RelationshipsDataTable
    
    Private tableShadowBands As ShadowBandsDataTable
    
    Private tableShadowTasks As ShadowTasksDataTable
    
    Private tableShadowPredecessors As ShadowPredecessorsDataTable
    
    Private tableShadowSuccessors As ShadowSuccessorsDataTable
    
    Private tableShadowRelationships As ShadowRelationshipsDataTable
    
    Private tableActivitiesEarly As ActivitiesEarlyDataTable
    
    Private tableActivitiesDelay As ActivitiesDelayDataTable
    
    Private tableActivitiesAdded As ActivitiesAddedDataTable
    
    Private tableActivitiesDeleted As ActivitiesDeletedDataTable
    
    Private tableBandsAdded As BandsAddedDataTable
    
    Private tableBandsDeleted As BandsDeletedDataTable
    
    Private tableLinksAdded As LinksAddedDataTable
    
    Private tableLinksDeleted As LinksDeletedDataTable
    
    Private tableLinksModified As LinksModifiedDataTable
    
    Private relationTaskBand As Global.System.Data.DataRelation
    
    Private relationShadowTaskBand As Global.System.Data.DataRelation
    
    Private relationActivitiesEarlyTaskBand As Global.System.Data.DataRelation
    
    Private relationActivitiesDelayTaskBand As Global.System.Data.DataRelation
    
    Private relationActivitiesAddedTaskBand As Global.System.Data.DataRelation
    
    Private relationActivitiesDeletedTaskBand As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("Relationships")) Is Nothing) Then
                MyBase.Tables.Add(New RelationshipsDataTable(ds.Tables("Relationships")))
            End If
            If (Not (ds.Tables("ShadowBands")) Is Nothing) Then
                MyBase.Tables.Add(New ShadowBandsDataTable(ds.Tables("ShadowBands")))
            End If
            If (Not (ds.Tables("ShadowTasks")) Is Nothing) Then
                MyBase.Tables.Add(New ShadowTasksDataTable(ds.Tables("ShadowTasks")))
            End If
            If (Not (ds.Tables("ShadowPredecessors")) Is Nothing) Then
                MyBase.Tables.Add(New ShadowPredecessorsDataTable(ds.Tables("ShadowPredecessors")))
            End If
            If (Not (ds.Tables("ShadowSuccessors")) Is Nothing) Then
                MyBase.Tables.Add(New ShadowSuccessorsDataTable(ds.Tables("ShadowSuccessors")))
            End If
            If (Not (ds.Tables("ShadowRelationships")) Is Nothing) Then
                MyBase.Tables.Add(New ShadowRelationshipsDataTable(ds.Tables("ShadowRelationships")))
            End If
            If (Not (ds.Tables("ActivitiesEarly")) Is Nothing) Then
                MyBase.Tables.Add(New ActivitiesEarlyDataTable(ds.Tables("ActivitiesEarly")))
            End If
            If (Not (ds.Tables("ActivitiesDelay")) Is Nothing) Then
                MyBase.Tables.Add(New ActivitiesDelayDataTable(ds.Tables("ActivitiesDelay")))
            End If
            If (Not (ds.Tables("ActivitiesAdded")) Is Nothing) Then
                MyBase.Tables.Add(New ActivitiesAddedDataTable(ds.Tables("ActivitiesAdded")))
            End If
            If (Not (ds.Tables("ActivitiesDeleted")) Is Nothing) Then
                MyBase.Tables.Add(New ActivitiesDeletedDataTable(ds.Tables("ActivitiesDeleted")))
            End If
            If (Not (ds.Tables("BandsAdded")) Is Nothing) Then
                MyBase.Tables.Add(New BandsAddedDataTable(ds.Tables("BandsAdded")))
            End If
            If (Not (ds.Tables("BandsDeleted")) Is Nothing) Then
                MyBase.Tables.Add(New BandsDeletedDataTable(ds.Tables("BandsDeleted")))
            End If
            If (Not (ds.Tables("LinksAdded")) Is Nothing) Then
                MyBase.Tables.Add(New LinksAddedDataTable(ds.Tables("LinksAdded")))
            End If
            If (Not (ds.Tables("LinksDeleted")) Is Nothing) Then
                MyBase.Tables.Add(New LinksDeletedDataTable(ds.Tables("LinksDeleted")))
            End If
            If (Not (ds.Tables("LinksModified")) Is Nothing) Then
                MyBase.Tables.Add(New LinksModifiedDataTable(ds.Tables("LinksModified")))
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
    Public ReadOnly Property Relationships() As RelationshipsDataTable
        Get
            Return Me.tableRelationships
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ShadowBands() As ShadowBandsDataTable
        Get
            Return Me.tableShadowBands
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ShadowTasks() As ShadowTasksDataTable
        Get
            Return Me.tableShadowTasks
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ShadowPredecessors() As ShadowPredecessorsDataTable
        Get
            Return Me.tableShadowPredecessors
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ShadowSuccessors() As ShadowSuccessorsDataTable
        Get
            Return Me.tableShadowSuccessors
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ShadowRelationships() As ShadowRelationshipsDataTable
        Get
            Return Me.tableShadowRelationships
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ActivitiesEarly() As ActivitiesEarlyDataTable
        Get
            Return Me.tableActivitiesEarly
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ActivitiesDelay() As ActivitiesDelayDataTable
        Get
            Return Me.tableActivitiesDelay
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ActivitiesAdded() As ActivitiesAddedDataTable
        Get
            Return Me.tableActivitiesAdded
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ActivitiesDeleted() As ActivitiesDeletedDataTable
        Get
            Return Me.tableActivitiesDeleted
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BandsAdded() As BandsAddedDataTable
        Get
            Return Me.tableBandsAdded
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BandsDeleted() As BandsDeletedDataTable
        Get
            Return Me.tableBandsDeleted
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LinksAdded() As LinksAddedDataTable
        Get
            Return Me.tableLinksAdded
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LinksDeleted() As LinksDeletedDataTable
        Get
            Return Me.tableLinksDeleted
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LinksModified() As LinksModifiedDataTable
        Get
            Return Me.tableLinksModified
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
        Dim cln As ShadowReport = CType(MyBase.Clone,ShadowReport)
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
            If (Not (ds.Tables("Relationships")) Is Nothing) Then
                MyBase.Tables.Add(New RelationshipsDataTable(ds.Tables("Relationships")))
            End If
            If (Not (ds.Tables("ShadowBands")) Is Nothing) Then
                MyBase.Tables.Add(New ShadowBandsDataTable(ds.Tables("ShadowBands")))
            End If
            If (Not (ds.Tables("ShadowTasks")) Is Nothing) Then
                MyBase.Tables.Add(New ShadowTasksDataTable(ds.Tables("ShadowTasks")))
            End If
            If (Not (ds.Tables("ShadowPredecessors")) Is Nothing) Then
                MyBase.Tables.Add(New ShadowPredecessorsDataTable(ds.Tables("ShadowPredecessors")))
            End If
            If (Not (ds.Tables("ShadowSuccessors")) Is Nothing) Then
                MyBase.Tables.Add(New ShadowSuccessorsDataTable(ds.Tables("ShadowSuccessors")))
            End If
            If (Not (ds.Tables("ShadowRelationships")) Is Nothing) Then
                MyBase.Tables.Add(New ShadowRelationshipsDataTable(ds.Tables("ShadowRelationships")))
            End If
            If (Not (ds.Tables("ActivitiesEarly")) Is Nothing) Then
                MyBase.Tables.Add(New ActivitiesEarlyDataTable(ds.Tables("ActivitiesEarly")))
            End If
            If (Not (ds.Tables("ActivitiesDelay")) Is Nothing) Then
                MyBase.Tables.Add(New ActivitiesDelayDataTable(ds.Tables("ActivitiesDelay")))
            End If
            If (Not (ds.Tables("ActivitiesAdded")) Is Nothing) Then
                MyBase.Tables.Add(New ActivitiesAddedDataTable(ds.Tables("ActivitiesAdded")))
            End If
            If (Not (ds.Tables("ActivitiesDeleted")) Is Nothing) Then
                MyBase.Tables.Add(New ActivitiesDeletedDataTable(ds.Tables("ActivitiesDeleted")))
            End If
            If (Not (ds.Tables("BandsAdded")) Is Nothing) Then
                MyBase.Tables.Add(New BandsAddedDataTable(ds.Tables("BandsAdded")))
            End If
            If (Not (ds.Tables("BandsDeleted")) Is Nothing) Then
                MyBase.Tables.Add(New BandsDeletedDataTable(ds.Tables("BandsDeleted")))
            End If
            If (Not (ds.Tables("LinksAdded")) Is Nothing) Then
                MyBase.Tables.Add(New LinksAddedDataTable(ds.Tables("LinksAdded")))
            End If
            If (Not (ds.Tables("LinksDeleted")) Is Nothing) Then
                MyBase.Tables.Add(New LinksDeletedDataTable(ds.Tables("LinksDeleted")))
            End If
            If (Not (ds.Tables("LinksModified")) Is Nothing) Then
                MyBase.Tables.Add(New LinksModifiedDataTable(ds.Tables("LinksModified")))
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
    
End Class
