' Typed row classes on a DataSet give each column of the Projects and Bands tables a named, typed
' property that reads and writes through the DataRow indexer, using column objects held by the
' owning table. Getters cast the stored Object to the property type, and most of them turn an
' InvalidCastException into a StrongTypingException that names the column and table, so a DBNull
' cell surfaces as a descriptive error. The IsXNull and SetXNull pairs let callers test for DBNull
' before a typed read, and store it. ProjectsRow reaches its bands through the relation named
' Projects_Bands and returns them as a BandsRow array. BandsRow casts and caches its owning table
' in its constructor, and every accessor reaches its column through that cached table.
Option Strict Off
Option Explicit On

Partial Public Class dsDalreliaAccounting
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ProjectsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Reads the ProjectUpdate cell as a Date. A Date is a value type and cannot hold an empty
        ''' cell, so code that may meet one should call IsProjectUpdateNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProjectUpdate() As Date
            Get
                ' The Try exists only to translate the cast failure: CType of DBNull.Value to Date
                ' raises InvalidCastException, and the Catch rethrows it in a typed form.
                Try 
                    ' The column object comes from tableProjects, so no lookup by column name
                    ' happens on each read.
                    Return CType(Me(Me.tableProjects.ProjectUpdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    ' The original exception becomes InnerException. StrongTypingException derives
                    ' from DataException, so handlers written for DataException also catch it.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProjectUpdate' in table 'Projects' is DBNull.", e)
                End Try
            End Get
            Set
                ' The value is boxed and passed to the DataRow indexer, which checks it against
                ' the column and raises the table's column-change events before storing it.
                Me(Me.tableProjects.ProjectUpdateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Single holds about seven significant digits, so a percentage computed as a Double may
        ''' come back slightly different in its last places.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProjectPercentComplete() As Single
            Get
                Try 
                    ' CType unboxes the stored value and converts it when the column holds another
                    ' numeric type, for example a boxed Double 42.5 returns 42.5 as Single.
                    Return CType(Me(Me.tableProjects.ProjectPercentCompleteColumn),Single)
                Catch e As Global.System.InvalidCastException
                    ' Same translation as ProjectUpdate: an empty cell reaches callers as
                    ' StrongTypingException, not as InvalidCastException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProjectPercentComplete' in table 'Projects' is DBNull.", e)
                End Try
            End Get
            Set
                ' Whether the boxed Single is stored as it is or converted depends on the column's
                ' DataType, which the indexer enforces.
                Me(Me.tableProjects.ProjectPercentCompleteColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The GUID is held as a String, not a Guid, so equality between two GUIDs is a string
        ''' comparison and depends on the case and format used when they were written.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProjectGUID() As String
            Get
                Try 
                    ' CType of DBNull to String fails rather than yielding Nothing or an empty
                    ' string, so an empty GUID cell throws here.
                    Return CType(Me(Me.tableProjects.ProjectGUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProjectGUID' in table 'Projects' is DBNull.", e)
                End Try
            End Get
            Set
                ' To clear the GUID, call SetProjectGUIDNull, which stores DBNull so that
                ' IsProjectGUIDNull reports True afterwards.
                Me(Me.tableProjects.ProjectGUIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as an Integer day number rather than a Date, so arithmetic on it is plain integer
        ''' math: a finish of 130 and a start of 100 differ by 30.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProjectStartDay() As Integer
            Get
                Try 
                    ' An empty cell fails this cast because an Integer has no null state.
                    Return CType(Me(Me.tableProjects.ProjectStartDayColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProjectStartDay' in table 'Projects' is DBNull.", e)
                End Try
            End Get
            Set
                ' Passing a Long that does not fit in an Integer fails at the caller's conversion,
                ' before the row is touched.
                Me(Me.tableProjects.ProjectStartDayColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pairs with ProjectStartDay and behaves the same way on empty cells and on writes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProjectFinishDay() As Integer
            Get
                Try 
                    ' Check IsProjectFinishDayNull before reading this property on rows where the
                    ' finish may not be set yet.
                    Return CType(Me(Me.tableProjects.ProjectFinishDayColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProjectFinishDay' in table 'Projects' is DBNull.", e)
                End Try
            End Get
            Set
                ' Each write goes through the indexer, so a row in edit mode holds the new value
                ' as its proposed version until the edit ends.
                Me(Me.tableProjects.ProjectFinishDayColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataRow.IsNull returns True only when the cell holds DBNull. A stored zero or empty
        ''' value counts as not null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProjectSpanDaysNull() As Boolean
            ' Uses the DataColumn overload of IsNull, so the table's column object is passed
            ' directly and no name is resolved.
            Return Me.IsNull(Me.tableProjects.ProjectSpanDaysColumn)
        End Function
        
        ''' <summary>
        ''' Convert.DBNull is the same object as DBNull.Value. After this call,
        ''' IsProjectSpanDaysNull returns True until a value is written again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProjectSpanDaysNull()
            ' Goes through the same indexer as a typed setter, so the column's AllowDBNull
            ' applies: if that is False, this write throws NoNullAllowedException.
            Me(Me.tableProjects.ProjectSpanDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Test this before any typed read of the planned value, because a typed read of an empty
        ''' cell throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProjectPlannedValueNull() As Boolean
            ' Reads the current contents of the cell, so a pending edit's proposed value is what
            ' gets tested.
            Return Me.IsNull(Me.tableProjects.ProjectPlannedValueColumn)
        End Function
        
        ''' <summary>
        ''' Marks the planned value as absent, which is different from storing 0:
        ''' IsProjectPlannedValueNull then returns True, while a stored 0 makes it return False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProjectPlannedValueNull()
            ' Fires the same column-change events as an ordinary value assignment.
            Me(Me.tableProjects.ProjectPlannedValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Same DBNull test as the other Is...Null helpers, applied to the earned value column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProjectEarnedValueNull() As Boolean
            Return Me.IsNull(Me.tableProjects.ProjectEarnedValueColumn)
        End Function
        
        ''' <summary>
        ''' Empties the earned value cell. Code that sums values across rows must skip such rows or
        ''' treat them explicitly, since they have no number.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProjectEarnedValueNull()
            Me(Me.tableProjects.ProjectEarnedValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns True for a row whose actual cost has never been set, as well as for one that was
        ''' cleared with SetProjectActualCostNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProjectActualCostNull() As Boolean
            Return Me.IsNull(Me.tableProjects.ProjectActualCostColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in the actual cost cell, subject to that column's AllowDBNull rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProjectActualCostNull()
            Me(Me.tableProjects.ProjectActualCostColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' When this returns True, reading ProjectUpdate would throw StrongTypingException, so this
        ''' check is the guard for that getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProjectUpdateNull() As Boolean
            Return Me.IsNull(Me.tableProjects.ProjectUpdateColumn)
        End Function
        
        ''' <summary>
        ''' This is the only way to empty this cell through the typed members. Assigning Nothing to
        ''' ProjectUpdate stores the default Date (January 1 of year 1) instead of DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProjectUpdateNull()
            Me(Me.tableProjects.ProjectUpdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guards ProjectPercentComplete: when this is True, the getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProjectPercentCompleteNull() As Boolean
            Return Me.IsNull(Me.tableProjects.ProjectPercentCompleteColumn)
        End Function
        
        ''' <summary>
        ''' Leaves the percentage empty rather than zero, so a reader can tell "not set" apart from
        ''' "0 percent".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProjectPercentCompleteNull()
            Me(Me.tableProjects.ProjectPercentCompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guards ProjectGUID. An empty string stored in that column is not null and returns False
        ''' here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProjectGUIDNull() As Boolean
            Return Me.IsNull(Me.tableProjects.ProjectGUIDColumn)
        End Function
        
        ''' <summary>
        ''' Clears the GUID column to DBNull. This throws if the column disallows nulls, for example
        ''' when it is constrained as a key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProjectGUIDNull()
            Me(Me.tableProjects.ProjectGUIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guards ProjectStartDay, whose Integer getter cannot represent a missing day.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProjectStartDayNull() As Boolean
            Return Me.IsNull(Me.tableProjects.ProjectStartDayColumn)
        End Function
        
        ''' <summary>
        ''' After this call, ProjectStartDay throws until a number is written back.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProjectStartDayNull()
            Me(Me.tableProjects.ProjectStartDayColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guards ProjectFinishDay in the same way as the start-day check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProjectFinishDayNull() As Boolean
            Return Me.IsNull(Me.tableProjects.ProjectFinishDayColumn)
        End Function
        
        ''' <summary>
        ''' Empties the finish day. Computations that pair it with the start day must check both
        ''' Is...Null helpers first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProjectFinishDayNull()
            Me(Me.tableProjects.ProjectFinishDayColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns the Bands rows related to this project, or an empty array when the dataset has
        ''' no relation of that name. The result is never Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetBandsRows() As BandsRow()
            ' The relation is found by name on every call. DataRelationCollection's string indexer
            ' returns Nothing for an unknown name instead of throwing, and this test relies on
            ' that.
            If (Me.Table.ChildRelations("Projects_Bands") Is Nothing) Then
                ' An upper bound of -1 creates a zero-length array, so callers can loop over the
                ' result without a Nothing check.
                Return New BandsRow(-1) {}
            Else
                ' GetChildRows follows the relation to the matching child rows. A project with
                ' three related bands yields an array whose Length is 3. The cast to BandsRow()
                ' holds only while the relation's child table produces BandsRow arrays; otherwise
                ' it raises InvalidCastException.
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Projects_Bands")),BandsRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class BandsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Set once in the constructor. Every accessor below reaches its DataColumn through this
        ''' field.
        ''' </summary>
        Private tableBands As BandsDataTable
        
        ''' <summary>
        ''' Friend and built from a DataRowBuilder, so rows come from the owning table's row
        ''' creation, such as NewRow, not from direct construction by callers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' The base constructor must run first, because Me.Table is only available after the
            ' row has been attached to its table.
            MyBase.New(rb)
            ' This CType throws InvalidCastException if the row's table is not a BandsDataTable,
            ' so this row type works only inside that table.
            Me.tableBands = CType(Me.Table,BandsDataTable)
        End Sub
        
        ''' <summary>
        ''' BandID, BandName, BandStart and BandFinish are the only BandsRow getters without a Try
        ''' block. Reading an empty cell in any of them surfaces the raw InvalidCastException rather
        ''' than StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandID() As Long
            Get
                ' CType converts as well as unboxes, so a boxed Integer 5 in this cell returns 5
                ' as a Long.
                Return CType(Me(Me.tableBands.BandIDColumn),Long)
            End Get
            Set
                Me(Me.tableBands.BandIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Is...Null or Set...Null pair exists for this column in this class, so clearing it has
        ''' to go through the indexer directly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandName() As String
            Get
                ' CType of DBNull to String fails, so an empty name throws InvalidCastException
                ' here.
                Return CType(Me(Me.tableBands.BandNameColumn),String)
            End Get
            Set
                Me(Me.tableBands.BandNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Date is returned exactly as stored, including any time-of-day part that was written
        ''' with it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandStart() As Date
            Get
                Return CType(Me(Me.tableBands.BandStartColumn),Date)
            End Get
            Set
                Me(Me.tableBands.BandStartColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored and read independently of BandStart. Any relation between the two dates is up to
        ''' the code that writes them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandFinish() As Date
            Get
                Return CType(Me(Me.tableBands.BandFinishColumn),Date)
            End Get
            Set
                Me(Me.tableBands.BandFinishColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' From here on, every getter wraps its cast the same way ProjectsRow does, so an empty
        ''' cell raises StrongTypingException naming the column and the table 'Bands'.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandSpanDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandSpanDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandSpanDays' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandSpanDaysColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer day count, read and written independently of BandSpanDays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandWorkDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandWorkDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandWorkDays' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandWorkDaysColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Single, like ProjectPercentComplete. The band's value and the project's value are
        ''' separate cells, and nothing here derives one from the other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandPercentComplete() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandPercentCompleteColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandPercentComplete' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandPercentCompleteColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Single precision makes running totals drift: adding 0.1 ten times as Single gives about
        ''' 1.0000001, not exactly 1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandPlannedValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandPlannedValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandPlannedValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandPlannedValueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored separately from BandPlannedValue and BandActualCost. Any comparison between them
        ''' is done by callers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandEarnedValue() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandEarnedValueColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandEarnedValue' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandEarnedValueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each write to this property raises the table's column-change events, like every setter
        ''' in these classes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandActualCost() As Single
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandActualCostColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandActualCost' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandActualCostColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer code for the accrual method. Its text form sits in BandAccrualMethodName and
        ''' is written separately, so nothing here keeps the two in step.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandAccrualMethod() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandAccrualMethodColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandAccrualMethod' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandAccrualMethodColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A String cell. An empty cell throws StrongTypingException rather than returning an empty
        ''' string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandAccrualMethodName() As String
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandAccrualMethodNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandAccrualMethodName' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandAccrualMethodNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date, so an empty cell cannot be represented and the getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandAccrualDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandAccrualDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandAccrualDate' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandAccrualDateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer code, paired with the text in BandAccountingMethodName in the same way as the
        ''' accrual pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandAccountingMethod() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandAccountingMethodColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandAccountingMethod' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandAccountingMethodColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' This text is written separately from BandAccountingMethod.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandAccountingMethodName() As String
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandAccountingMethodNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandAccountingMethodName' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandAccountingMethodNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as a String, so comparisons with ProjectGUID or BandPropertyGUID are ordinary
        ''' string comparisons.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandGUID() As String
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandGUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandGUID' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandGUIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer. Any rule linking it to BandParentID is kept by the code that fills the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandLevel() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandLevelColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandLevel' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandLevelColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Another GUID held as a String, read and written independently of BandGUID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandPropertyGUID() As String
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandPropertyGUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandPropertyGUID' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandPropertyGUIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Long, read independently of BandID even though both have the same type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandRowID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandRowIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandRowID' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandRowIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' BandTasks, BandSubBands and BandNotes are all Integer counts read the same way. Each
        ''' throws StrongTypingException on an empty cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandTasks() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandTasksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandTasks' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandTasksColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer stored in its own cell and not computed from other rows in this class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandSubBands() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandSubBandsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandSubBands' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandSubBandsColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Despite its name, this column is typed Integer, so it holds a number and no text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandNotes() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandNotesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandNotes' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandNotesColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Long, the same type as BandID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandParentID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandParentIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandParentID' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandParentIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The exception message names table 'Bands', which tells this getter's failure apart from
        ''' any failure on the Projects table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProjectID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableBands.ProjectIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProjectID' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.ProjectIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Long stored alongside BandWbsName, the same code-and-name layout as the method
        ''' columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandWbsID() As Long
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandWbsIDColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandWbsID' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandWbsIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written separately from BandWbsID. Updating one leaves the other unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BandWbsName() As String
            Get
                Try 
                    Return CType(Me(Me.tableBands.BandWbsNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BandWbsName' in table 'Bands' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBands.BandWbsNameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
