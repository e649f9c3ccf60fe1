Option Strict Off
Option Explicit On

Partial Public Class ShadowReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PredecessorsRow
        Inherits Global.System.Data.DataRow
        
        Private tablePredecessors As PredecessorsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Finish() As Date
            Get
                Return CType(Me(Me.tablePredecessors.FinishColumn),Date)
            End Get
            Set
                Me(Me.tablePredecessors.FinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Duration() As Single
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.DurationColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Duration' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.DurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DurationType() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.DurationTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DurationType' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.DurationTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DurationComplete() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.DurationCompleteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DurationComplete' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.DurationCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DurationRemaining() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.DurationRemainingColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DurationRemaining' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.DurationRemainingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UpdatedStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.UpdatedStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpdatedStart' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.UpdatedStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UpdatedFinish() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.UpdatedFinishColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UpdatedFinish' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.UpdatedFinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarlyStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.EarlyStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarlyStart' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.EarlyStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarlyFinish() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.EarlyFinishColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarlyFinish' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.EarlyFinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LateStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.LateStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LateStart' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.LateStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LateFinish() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.LateFinishColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LateFinish' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.LateFinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.ActualStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualStart' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.ActualStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualFinish() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.ActualFinishColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualFinish' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.ActualFinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Critical() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.CriticalColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Critical' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.CriticalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalSlack() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.TotalSlackColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalSlack' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.TotalSlackColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Impacted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.ImpactedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Impacted' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.ImpactedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Restricted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.RestrictedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Restricted' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.RestrictedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Frozen() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.FrozenColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Frozen' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.FrozenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PredTasks() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.PredTasksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PredTasks' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.PredTasksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SuccTasks() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.SuccTasksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SuccTasks' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.SuccTasksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Milestone() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.MilestoneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Milestone' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.MilestoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Summary() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.SummaryColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Summary' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.SummaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PlannedValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.PlannedValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlannedValue' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.PlannedValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarnedValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.EarnedValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarnedValue' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.EarnedValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualCost() As Single
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.ActualCostColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualCost' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.ActualCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AccrualMethod() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.AccrualMethodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccrualMethod' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.AccrualMethodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Constrained() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.ConstrainedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Constrained' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.ConstrainedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ConstrainDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.ConstrainDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ConstrainDate' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.ConstrainDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ConstrainType() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.ConstrainTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ConstrainType' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.ConstrainTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PropertyClass() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.PropertyClassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PropertyClass' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.PropertyClassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code1Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.Code1NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code1Name' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.Code1NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code1Value() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.Code1ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code1Value' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.Code1ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code2Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.Code2NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code2Name' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.Code2NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code2Value() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.Code2ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code2Value' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.Code2ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code3Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.Code3NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code3Name' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.Code3NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code3Value() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.Code3ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code3Value' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.Code3ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code4Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.Code4NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code4Name' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.Code4NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code4Value() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.Code4ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code4Value' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.Code4ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code5Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePredecessors.Code5NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code5Name' in table 'Predecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePredecessors.Code5NameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
