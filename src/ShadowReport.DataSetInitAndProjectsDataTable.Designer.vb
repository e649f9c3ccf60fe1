Partial Public Class ShadowReport
    Inherits Global.System.Data.DataSet
    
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
        Me.tableRelationships = CType(MyBase.Tables("Relationships"),RelationshipsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRelationships) Is Nothing) Then
                Me.tableRelationships.InitVars
            End If
        End If
        Me.tableShadowBands = CType(MyBase.Tables("ShadowBands"),ShadowBandsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableShadowBands) Is Nothing) Then
                Me.tableShadowBands.InitVars
            End If
        End If
        Me.tableShadowTasks = CType(MyBase.Tables("ShadowTasks"),ShadowTasksDataTable)
        If (initTable = true) Then
            If (Not (Me.tableShadowTasks) Is Nothing) Then
                Me.tableShadowTasks.InitVars
            End If
        End If
        Me.tableShadowPredecessors = CType(MyBase.Tables("ShadowPredecessors"),ShadowPredecessorsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableShadowPredecessors) Is Nothing) Then
                Me.tableShadowPredecessors.InitVars
            End If
        End If
        Me.tableShadowSuccessors = CType(MyBase.Tables("ShadowSuccessors"),ShadowSuccessorsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableShadowSuccessors) Is Nothing) Then
                Me.tableShadowSuccessors.InitVars
            End If
        End If
        Me.tableShadowRelationships = CType(MyBase.Tables("ShadowRelationships"),ShadowRelationshipsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableShadowRelationships) Is Nothing) Then
                Me.tableShadowRelationships.InitVars
            End If
        End If
        Me.tableActivitiesEarly = CType(MyBase.Tables("ActivitiesEarly"),ActivitiesEarlyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableActivitiesEarly) Is Nothing) Then
                Me.tableActivitiesEarly.InitVars
            End If
        End If
        Me.tableActivitiesDelay = CType(MyBase.Tables("ActivitiesDelay"),ActivitiesDelayDataTable)
        If (initTable = true) Then
            If (Not (Me.tableActivitiesDelay) Is Nothing) Then
                Me.tableActivitiesDelay.InitVars
            End If
        End If
        Me.tableActivitiesAdded = CType(MyBase.Tables("ActivitiesAdded"),ActivitiesAddedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableActivitiesAdded) Is Nothing) Then
                Me.tableActivitiesAdded.InitVars
            End If
        End If
        Me.tableActivitiesDeleted = CType(MyBase.Tables("ActivitiesDeleted"),ActivitiesDeletedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableActivitiesDeleted) Is Nothing) Then
                Me.tableActivitiesDeleted.InitVars
            End If
        End If
        Me.tableBandsAdded = CType(MyBase.Tables("BandsAdded"),BandsAddedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBandsAdded) Is Nothing) Then
                Me.tableBandsAdded.InitVars
            End If
        End If
        Me.tableBandsDeleted = CType(MyBase.Tables("BandsDeleted"),BandsDeletedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBandsDeleted) Is Nothing) Then
                Me.tableBandsDeleted.InitVars
            End If
        End If
        Me.tableLinksAdded = CType(MyBase.Tables("LinksAdded"),LinksAddedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLinksAdded) Is Nothing) Then
                Me.tableLinksAdded.InitVars
            End If
        End If
        Me.tableLinksDeleted = CType(MyBase.Tables("LinksDeleted"),LinksDeletedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLinksDeleted) Is Nothing) Then
                Me.tableLinksDeleted.InitVars
            End If
        End If
        Me.tableLinksModified = CType(MyBase.Tables("LinksModified"),LinksModifiedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLinksModified) Is Nothing) Then
                Me.tableLinksModified.InitVars
            End If
        End If
        Me.relationTaskBand = Me.Relations("TaskBand")
        Me.relationShadowTaskBand = Me.Relations("ShadowTaskBand")
        Me.relationActivitiesEarlyTaskBand = Me.Relations("ActivitiesEarlyTaskBand")
        Me.relationActivitiesDelayTaskBand = Me.Relations("ActivitiesDelayTaskBand")
        Me.relationActivitiesAddedTaskBand = Me.Relations("ActivitiesAddedTaskBand")
        Me.relationActivitiesDeletedTaskBand = Me.Relations("ActivitiesDeletedTaskBand")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "ShadowReport"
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
        Me.tableRelationships = New RelationshipsDataTable()
        MyBase.Tables.Add(Me.tableRelationships)
        Me.tableShadowBands = New ShadowBandsDataTable()
        MyBase.Tables.Add(Me.tableShadowBands)
        Me.tableShadowTasks = New ShadowTasksDataTable()
        MyBase.Tables.Add(Me.tableShadowTasks)
        Me.tableShadowPredecessors = New ShadowPredecessorsDataTable()
        MyBase.Tables.Add(Me.tableShadowPredecessors)
        Me.tableShadowSuccessors = New ShadowSuccessorsDataTable()
        MyBase.Tables.Add(Me.tableShadowSuccessors)
        Me.tableShadowRelationships = New ShadowRelationshipsDataTable()
        MyBase.Tables.Add(Me.tableShadowRelationships)
        Me.tableActivitiesEarly = New ActivitiesEarlyDataTable()
        MyBase.Tables.Add(Me.tableActivitiesEarly)
        Me.tableActivitiesDelay = New ActivitiesDelayDataTable()
        MyBase.Tables.Add(Me.tableActivitiesDelay)
        Me.tableActivitiesAdded = New ActivitiesAddedDataTable()
        MyBase.Tables.Add(Me.tableActivitiesAdded)
        Me.tableActivitiesDeleted = New ActivitiesDeletedDataTable()
        MyBase.Tables.Add(Me.tableActivitiesDeleted)
        Me.tableBandsAdded = New BandsAddedDataTable()
        MyBase.Tables.Add(Me.tableBandsAdded)
        Me.tableBandsDeleted = New BandsDeletedDataTable()
        MyBase.Tables.Add(Me.tableBandsDeleted)
        Me.tableLinksAdded = New LinksAddedDataTable()
        MyBase.Tables.Add(Me.tableLinksAdded)
        Me.tableLinksDeleted = New LinksDeletedDataTable()
        MyBase.Tables.Add(Me.tableLinksDeleted)
        Me.tableLinksModified = New LinksModifiedDataTable()
        MyBase.Tables.Add(Me.tableLinksModified)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("TaskBand", New Global.System.Data.DataColumn() {Me.tableBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableTasks.BandIDColumn})
        Me.tableTasks.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("ShadowTaskBand", New Global.System.Data.DataColumn() {Me.tableShadowBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableShadowTasks.BandIDColumn})
        Me.tableShadowTasks.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("ActivitiesEarlyTaskBand", New Global.System.Data.DataColumn() {Me.tableBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableActivitiesEarly.BandIDColumn})
        Me.tableActivitiesEarly.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("ActivitiesDelayTaskBand", New Global.System.Data.DataColumn() {Me.tableBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableActivitiesDelay.BandIDColumn})
        Me.tableActivitiesDelay.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("ActivitiesAddedTaskBand", New Global.System.Data.DataColumn() {Me.tableBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableActivitiesAdded.BandIDColumn})
        Me.tableActivitiesAdded.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("ActivitiesDeletedTaskBand", New Global.System.Data.DataColumn() {Me.tableShadowBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableActivitiesDeleted.BandIDColumn})
        Me.tableActivitiesDeleted.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationTaskBand = New Global.System.Data.DataRelation("TaskBand", New Global.System.Data.DataColumn() {Me.tableBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableTasks.BandIDColumn}, false)
        Me.Relations.Add(Me.relationTaskBand)
        Me.relationShadowTaskBand = New Global.System.Data.DataRelation("ShadowTaskBand", New Global.System.Data.DataColumn() {Me.tableShadowBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableShadowTasks.BandIDColumn}, false)
        Me.Relations.Add(Me.relationShadowTaskBand)
        Me.relationActivitiesEarlyTaskBand = New Global.System.Data.DataRelation("ActivitiesEarlyTaskBand", New Global.System.Data.DataColumn() {Me.tableBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableActivitiesEarly.BandIDColumn}, false)
        Me.Relations.Add(Me.relationActivitiesEarlyTaskBand)
        Me.relationActivitiesDelayTaskBand = New Global.System.Data.DataRelation("ActivitiesDelayTaskBand", New Global.System.Data.DataColumn() {Me.tableBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableActivitiesDelay.BandIDColumn}, false)
        Me.Relations.Add(Me.relationActivitiesDelayTaskBand)
        Me.relationActivitiesAddedTaskBand = New Global.System.Data.DataRelation("ActivitiesAddedTaskBand", New Global.System.Data.DataColumn() {Me.tableBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableActivitiesAdded.BandIDColumn}, false)
        Me.Relations.Add(Me.relationActivitiesAddedTaskBand)
        Me.relationActivitiesDeletedTaskBand = New Global.System.Data.DataRelation("ActivitiesDeletedTaskBand", New Global.System.Data.DataColumn() {Me.tableShadowBands.BandIDColumn}, New Global.System.Data.DataColumn() {Me.tableActivitiesDeleted.BandIDColumn}, false)
        Me.Relations.Add(Me.relationActivitiesDeletedTaskBand)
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
    Private Function ShouldSerializeRelationships() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeShadowBands() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeShadowTasks() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeShadowPredecessors() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeShadowSuccessors() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeShadowRelationships() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeActivitiesEarly() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeActivitiesDelay() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeActivitiesAdded() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeActivitiesDeleted() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeBandsAdded() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeBandsDeleted() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeLinksAdded() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeLinksDeleted() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeLinksModified() As Boolean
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
        Dim ds As ShadowReport = New ShadowReport()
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
        
        Private columnProjectUpdate As Global.System.Data.DataColumn
        
        Private columnProjectGUID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Projects"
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
        Public ReadOnly Property ProjectIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectStart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectFinishColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectFinish
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectUpdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectUpdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ProjectGUIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectGUID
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProjectsRow
            Get
                Return CType(Me.Rows(index),ProjectsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ProjectsRowChanging As ProjectsRowChangeEventHandler
        
    End Class
    
End Class
