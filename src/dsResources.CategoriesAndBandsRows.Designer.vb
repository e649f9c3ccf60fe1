Option Strict Off
Option Explicit On

Partial Public Class dsResources
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CategoriesRow
        Inherits Global.System.Data.DataRow
        
        Private tableCategories As CategoriesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetParentNameNull()
            Me(Me.tableCategories.ParentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetResourcesRows() As ResourcesRow()
            If (Me.Table.ChildRelations("Categories_Resources") Is Nothing) Then
                Return New ResourcesRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Categories_Resources")),ResourcesRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BandsRow
        Inherits Global.System.Data.DataRow
        
        Private tableBands As BandsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBands = CType(Me.Table,BandsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandID' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandName() As String
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandName' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SpanStart() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBands.SpanStartColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpanStart' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.SpanStartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SpanEnd() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBands.SpanEndColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpanEnd' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.SpanEndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SpanDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBands.SpanDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpanDays' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.SpanDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WorkDays() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.WorkDaysColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WorkDays' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.WorkDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PercentComplete() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.PercentCompleteColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PercentComplete' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.PercentCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandWorkType() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandWorkTypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandWorkType' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandWorkTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandWorkTypeName() As String
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandWorkTypeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandWorkTypeName' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandWorkTypeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandWorkAmount() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandWorkAmountColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandWorkAmount' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandWorkAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandWorkUnits() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandWorkUnitsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandWorkUnits' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandWorkUnitsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandWorkUnitsName() As String
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandWorkUnitsNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandWorkUnitsName' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandWorkUnitsNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PlannedBandValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.PlannedBandValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlannedBandValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.PlannedBandValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarnedBandValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.EarnedBandValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarnedBandValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.EarnedBandValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualBandCost() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.ActualBandCostColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualBandCost' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.ActualBandCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PlannedTasksValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.PlannedTasksValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlannedTasksValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.PlannedTasksValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarnedTasksValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.EarnedTasksValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarnedTasksValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.EarnedTasksValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualTasksCost() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.ActualTasksCostColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualTasksCost' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.ActualTasksCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PlannedBandResourceValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.PlannedBandResourceValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlannedBandResourceValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.PlannedBandResourceValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarnedBandResourceValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.EarnedBandResourceValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarnedBandResourceValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.EarnedBandResourceValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualBandResourceCost() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.ActualBandResourceCostColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualBandResourceCost' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.ActualBandResourceCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PlannedTasksResourceValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.PlannedTasksResourceValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlannedTasksResourceValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.PlannedTasksResourceValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarnedTasksResourceValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.EarnedTasksResourceValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarnedTasksResourceValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.EarnedTasksResourceValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualTasksResourceCost() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.ActualTasksResourceCostColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualTasksResourceCost' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.ActualTasksResourceCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PlannedSubBandsValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.PlannedSubBandsValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlannedSubBandsValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.PlannedSubBandsValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarnedSubBandsValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.EarnedSubBandsValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarnedSubBandsValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.EarnedSubBandsValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualSubBandsCost() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.ActualSubBandsCostColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualSubBandsCost' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.ActualSubBandsCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PlannedBandTotalValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.PlannedBandTotalValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlannedBandTotalValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.PlannedBandTotalValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarnedBandTotalValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.EarnedBandTotalValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarnedBandTotalValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.EarnedBandTotalValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualBandTotalCost() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.ActualBandTotalCostColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualBandTotalCost' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.ActualBandTotalCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PlannedTaskTotalValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.PlannedTaskTotalValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlannedTaskTotalValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.PlannedTaskTotalValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarnedTaskTotalValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.EarnedTaskTotalValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarnedTaskTotalValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.EarnedTaskTotalValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualTaskTotalValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.ActualTaskTotalValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualTaskTotalValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.ActualTaskTotalValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PlannedBandTotalResourceValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.PlannedBandTotalResourceValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlannedBandTotalResourceValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.PlannedBandTotalResourceValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EarnedBandTotalResourceValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.EarnedBandTotalResourceValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EarnedBandTotalResourceValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.EarnedBandTotalResourceValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ActualBandTotalResourceCost() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.ActualBandTotalResourceCostColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ActualBandTotalResourceCost' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.ActualBandTotalResourceCostColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
