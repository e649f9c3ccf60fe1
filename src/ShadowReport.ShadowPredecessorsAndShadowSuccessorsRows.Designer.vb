Partial Public Class ShadowReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ShadowPredecessorsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCode6NameNull() As Boolean
            Return Me.IsNull(Me.tableShadowPredecessors.Code6NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCode6NameNull()
            Me(Me.tableShadowPredecessors.Code6NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCode6ValueNull() As Boolean
            Return Me.IsNull(Me.tableShadowPredecessors.Code6ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCode6ValueNull()
            Me(Me.tableShadowPredecessors.Code6ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsResourcesNull() As Boolean
            Return Me.IsNull(Me.tableShadowPredecessors.ResourcesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetResourcesNull()
            Me(Me.tableShadowPredecessors.ResourcesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCalendarNull() As Boolean
            Return Me.IsNull(Me.tableShadowPredecessors.CalendarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCalendarNull()
            Me(Me.tableShadowPredecessors.CalendarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOutlineNull() As Boolean
            Return Me.IsNull(Me.tableShadowPredecessors.OutlineColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOutlineNull()
            Me(Me.tableShadowPredecessors.OutlineColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tableShadowPredecessors.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNotesNull()
            Me(Me.tableShadowPredecessors.NotesColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ShadowSuccessorsRow
        Inherits Global.System.Data.DataRow
        
        Private tableShadowSuccessors As ShadowSuccessorsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableShadowSuccessors = CType(Me.Table,ShadowSuccessorsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TaskID() As Long
            Get
                Return CType(Me(Me.tableShadowSuccessors.TaskIDColumn),Long)
            End Get
            Set
                Me(Me.tableShadowSuccessors.TaskIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableShadowSuccessors.NameColumn),String)
            End Get
            Set
                Me(Me.tableShadowSuccessors.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GUID() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.GUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GUID' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.GUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActivityID() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.ActivityIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActivityID' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.ActivityIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.BandIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandID' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.BandIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandName() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.BandNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandName' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.BandNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandSpanStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.BandSpanStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandSpanStart' in table 'ShadowSuccessors' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.BandSpanStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandSpanEnd() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.BandSpanEndColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandSpanEnd' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.BandSpanEndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandSpanDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.BandSpanDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandSpanDays' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.BandSpanDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RowID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.RowIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RowID' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.RowIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Start() As Date
            Get
                Return CType(Me(Me.tableShadowSuccessors.StartColumn),Date)
            End Get
            Set
                Me(Me.tableShadowSuccessors.StartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Finish() As Date
            Get
                Return CType(Me(Me.tableShadowSuccessors.FinishColumn),Date)
            End Get
            Set
                Me(Me.tableShadowSuccessors.FinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Duration() As Single
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.DurationColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Duration' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.DurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DurationType() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.DurationTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DurationType' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.DurationTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DurationComplete() As Double
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.DurationCompleteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DurationComplete' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.DurationCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DurationRemaining() As Double
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.DurationRemainingColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DurationRemaining' in table 'ShadowSuccessors' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.DurationRemainingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UpdatedStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.UpdatedStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpdatedStart' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.UpdatedStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UpdatedFinish() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.UpdatedFinishColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpdatedFinish' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.UpdatedFinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarlyStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.EarlyStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarlyStart' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.EarlyStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarlyFinish() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.EarlyFinishColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarlyFinish' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.EarlyFinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LateStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.LateStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LateStart' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.LateStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LateFinish() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.LateFinishColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LateFinish' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.LateFinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.ActualStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualStart' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.ActualStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualFinish() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.ActualFinishColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualFinish' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.ActualFinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Critical() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.CriticalColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Critical' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.CriticalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalSlack() As Double
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.TotalSlackColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalSlack' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.TotalSlackColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Impacted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.ImpactedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Impacted' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.ImpactedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Restricted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.RestrictedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Restricted' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.RestrictedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Frozen() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.FrozenColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Frozen' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.FrozenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PredTasks() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.PredTasksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PredTasks' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.PredTasksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SuccTasks() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.SuccTasksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SuccTasks' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.SuccTasksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Milestone() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.MilestoneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Milestone' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.MilestoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Summary() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.SummaryColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Summary' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.SummaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PlannedValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableShadowSuccessors.PlannedValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlannedValue' in table 'ShadowSuccessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowSuccessors.PlannedValueColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
