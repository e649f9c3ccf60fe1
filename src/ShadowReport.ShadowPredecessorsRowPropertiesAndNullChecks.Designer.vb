Option Strict Off
Option Explicit On

Partial Public Class ShadowReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ShadowPredecessorsRow
        Inherits Global.System.Data.DataRow
        
        Private tableShadowPredecessors As ShadowPredecessorsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LateFinish() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.LateFinishColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LateFinish' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.LateFinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.ActualStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualStart' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.ActualStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualFinish() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.ActualFinishColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualFinish' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.ActualFinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Critical() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.CriticalColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Critical' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.CriticalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalSlack() As Double
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.TotalSlackColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalSlack' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.TotalSlackColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Impacted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.ImpactedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Impacted' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.ImpactedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Restricted() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.RestrictedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Restricted' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.RestrictedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Frozen() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.FrozenColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Frozen' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.FrozenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PredTasks() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.PredTasksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PredTasks' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.PredTasksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SuccTasks() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.SuccTasksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SuccTasks' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.SuccTasksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Milestone() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.MilestoneColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Milestone' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.MilestoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Summary() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.SummaryColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Summary' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.SummaryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PlannedValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.PlannedValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlannedValue' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.PlannedValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarnedValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.EarnedValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarnedValue' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.EarnedValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualCost() As Single
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.ActualCostColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualCost' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.ActualCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AccrualMethod() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.AccrualMethodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccrualMethod' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.AccrualMethodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Constrained() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.ConstrainedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Constrained' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.ConstrainedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ConstrainDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.ConstrainDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ConstrainDate' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.ConstrainDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ConstrainType() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.ConstrainTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ConstrainType' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.ConstrainTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PropertyClass() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.PropertyClassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PropertyClass' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.PropertyClassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code1Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.Code1NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code1Name' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.Code1NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code1Value() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.Code1ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code1Value' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.Code1ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code2Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.Code2NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code2Name' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.Code2NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code2Value() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.Code2ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code2Value' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.Code2ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code3Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.Code3NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code3Name' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.Code3NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code3Value() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.Code3ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code3Value' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.Code3ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code4Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.Code4NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code4Name' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.Code4NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code4Value() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.Code4ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code4Value' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.Code4ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code5Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.Code5NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code5Name' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.Code5NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code5Value() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.Code5ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code5Value' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.Code5ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code6Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.Code6NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code6Name' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.Code6NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Code6Value() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.Code6ValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Code6Value' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.Code6ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Resources() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.ResourcesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Resources' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.ResourcesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Calendar() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.CalendarColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Calendar' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.CalendarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Outline() As String
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.OutlineColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Outline' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.OutlineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Notes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableShadowPredecessors.NotesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'ShadowPredecessors' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableShadowPredecessors.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGUIDNull() As Boolean
            Return Me.IsNull(Me.tableShadowPredecessors.GUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGUIDNull()
            Me(Me.tableShadowPredecessors.GUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsActivityIDNull() As Boolean
            Return Me.IsNull(Me.tableShadowPredecessors.ActivityIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetActivityIDNull()
            Me(Me.tableShadowPredecessors.ActivityIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBandIDNull() As Boolean
            Return Me.IsNull(Me.tableShadowPredecessors.BandIDColumn)
        End Function
        
    End Class
    
End Class
