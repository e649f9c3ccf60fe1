Option Strict Off
Option Explicit On

Partial Public Class ShadowReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ActivitiesEarlyRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDurationNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesEarly.DurationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDurationNull()
            Me(Me.tableActivitiesEarly.DurationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDurationTypeNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesEarly.DurationTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDurationTypeNull()
            Me(Me.tableActivitiesEarly.DurationTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDurationCompleteNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesEarly.DurationCompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDurationCompleteNull()
            Me(Me.tableActivitiesEarly.DurationCompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDurationRemainingNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesEarly.DurationRemainingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDurationRemainingNull()
            Me(Me.tableActivitiesEarly.DurationRemainingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTotalFloatNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesEarly.TotalFloatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTotalFloatNull()
            Me(Me.tableActivitiesEarly.TotalFloatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsShadowDurationNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesEarly.ShadowDurationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetShadowDurationNull()
            Me(Me.tableActivitiesEarly.ShadowDurationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsShadowDurationTypeNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesEarly.ShadowDurationTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetShadowDurationTypeNull()
            Me(Me.tableActivitiesEarly.ShadowDurationTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsShadowDurationCompleteNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesEarly.ShadowDurationCompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetShadowDurationCompleteNull()
            Me(Me.tableActivitiesEarly.ShadowDurationCompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsShadowDurationRemainingNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesEarly.ShadowDurationRemainingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetShadowDurationRemainingNull()
            Me(Me.tableActivitiesEarly.ShadowDurationRemainingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsShadowTotalFloatNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesEarly.ShadowTotalFloatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetShadowTotalFloatNull()
            Me(Me.tableActivitiesEarly.ShadowTotalFloatColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ActivitiesDelayRow
        Inherits Global.System.Data.DataRow
        
        Private tableActivitiesDelay As ActivitiesDelayDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableActivitiesDelay = CType(Me.Table,ActivitiesDelayDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TaskID() As Long
            Get
                Return CType(Me(Me.tableActivitiesDelay.TaskIDColumn),Long)
            End Get
            Set
                Me(Me.tableActivitiesDelay.TaskIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tableActivitiesDelay.NameColumn),String)
            End Get
            Set
                Me(Me.tableActivitiesDelay.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GUID() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.GUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GUID' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.GUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActivityID() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.ActivityIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActivityID' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.ActivityIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.BandIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandID' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.BandIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandName() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.BandNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandName' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.BandNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandSpanStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.BandSpanStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandSpanStart' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.BandSpanStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandSpanEnd() As Date
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.BandSpanEndColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandSpanEnd' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.BandSpanEndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandSpanDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.BandSpanDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandSpanDays' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.BandSpanDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RowID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.RowIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RowID' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.RowIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DaysDelay() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.DaysDelayColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DaysDelay' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.DaysDelayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DurationChange() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.DurationChangeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DurationChange' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.DurationChangeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Start() As Date
            Get
                Return CType(Me(Me.tableActivitiesDelay.StartColumn),Date)
            End Get
            Set
                Me(Me.tableActivitiesDelay.StartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Finish() As Date
            Get
                Return CType(Me(Me.tableActivitiesDelay.FinishColumn),Date)
            End Get
            Set
                Me(Me.tableActivitiesDelay.FinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Duration() As Single
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.DurationColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Duration' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.DurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DurationType() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.DurationTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DurationType' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.DurationTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DurationComplete() As Double
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.DurationCompleteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DurationComplete' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.DurationCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DurationRemaining() As Double
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.DurationRemainingColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DurationRemaining' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.DurationRemainingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TotalFloat() As Double
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.TotalFloatColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalFloat' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.TotalFloatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Modified() As Date
            Get
                Return CType(Me(Me.tableActivitiesDelay.ModifiedColumn),Date)
            End Get
            Set
                Me(Me.tableActivitiesDelay.ModifiedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ModifiedNote() As String
            Get
                Return CType(Me(Me.tableActivitiesDelay.ModifiedNoteColumn),String)
            End Get
            Set
                Me(Me.tableActivitiesDelay.ModifiedNoteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ShadowStart() As Date
            Get
                Return CType(Me(Me.tableActivitiesDelay.ShadowStartColumn),Date)
            End Get
            Set
                Me(Me.tableActivitiesDelay.ShadowStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ShadowFinish() As Date
            Get
                Return CType(Me(Me.tableActivitiesDelay.ShadowFinishColumn),Date)
            End Get
            Set
                Me(Me.tableActivitiesDelay.ShadowFinishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ShadowDuration() As Single
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.ShadowDurationColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShadowDuration' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.ShadowDurationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ShadowDurationType() As String
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.ShadowDurationTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShadowDurationType' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.ShadowDurationTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ShadowDurationComplete() As Double
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.ShadowDurationCompleteColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShadowDurationComplete' in table 'ActivitiesDelay' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.ShadowDurationCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ShadowDurationRemaining() As Double
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.ShadowDurationRemainingColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShadowDurationRemaining' in table 'ActivitiesDelay' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.ShadowDurationRemainingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ShadowTotalFloat() As Double
            Get
                Try 
                    Return CType(Me(Me.tableActivitiesDelay.ShadowTotalFloatColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShadowTotalFloat' in table 'ActivitiesDelay' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableActivitiesDelay.ShadowTotalFloatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandsRow() As BandsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("ActivitiesDelayTaskBand")),BandsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("ActivitiesDelayTaskBand"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsGUIDNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesDelay.GUIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetGUIDNull()
            Me(Me.tableActivitiesDelay.GUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsActivityIDNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesDelay.ActivityIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetActivityIDNull()
            Me(Me.tableActivitiesDelay.ActivityIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBandIDNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesDelay.BandIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetBandIDNull()
            Me(Me.tableActivitiesDelay.BandIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsBandNameNull() As Boolean
            Return Me.IsNull(Me.tableActivitiesDelay.BandNameColumn)
        End Function
        
    End Class
    
End Class
