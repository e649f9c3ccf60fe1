' Stand-in for the OLE DB data provider System.Data.OleDb with the Microsoft Jet 4.0
' (Microsoft.Jet.OLEDB.4.0) and Microsoft ACE 12.0 (Microsoft.ACE.OLEDB.12.0) providers, which are
' Windows libraries: a DbProviderFactory, registered under the invariant name System.Data.OleDb by
' install.sh, with the connection, command, parameter, data adapter and data reader the program
' uses. It understands the connection strings the program builds (Extended Properties "Excel 8.0",
' "Excel 12.0 Xml" with HDR=YES, "dBase III" / "dBase IV") and does the work on real files: .xls
' and .xlsx workbooks through NPOI, .DBF files through its own reader and writer.
Imports System.Data.Common
Imports System.IO
Imports System.Reflection

''' <summary>
''' The factory DbProviderFactories.GetFactory("System.Data.OleDb") returns once install.sh has
''' registered it; it reads the public shared field Instance.
''' </summary>
Public NotInheritable Class OleDbStandInFactory
    Inherits DbProviderFactory

    Public Shared ReadOnly Instance As New OleDbStandInFactory

    ''' <summary>
    ''' The folder install.sh puts NPOI and its libraries in, beside the stand-in's place in the
    ''' global assembly cache: &lt;mono lib&gt;/dalrelia-oledb.
    ''' </summary>
    Public Const LibraryFolderName As String = "dalrelia-oledb"

    Shared Sub New()
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf ResolveLibrary
    End Sub

    Private Sub New()
    End Sub

    Public Overrides Function CreateConnection() As DbConnection
        Return New OleDbStandInConnection()
    End Function

    Public Overrides Function CreateCommand() As DbCommand
        Return New OleDbStandInCommand()
    End Function

    Public Overrides Function CreateDataAdapter() As DbDataAdapter
        Return New OleDbStandInDataAdapter()
    End Function

    Public Overrides Function CreateParameter() As DbParameter
        Return New OleDbStandInParameter()
    End Function

    Public Overrides Function CreateConnectionStringBuilder() As DbConnectionStringBuilder
        Return New DbConnectionStringBuilder()
    End Function

    ''' <summary>
    ''' Loads a library the stand-in needs (NPOI and the libraries it uses) from the folder
    ''' install.sh filled, or from the stand-in's own folder when it is not in the assembly cache.
    ''' </summary>
    Private Shared Function ResolveLibrary(ByVal sender As Object, ByVal e As ResolveEventArgs) As Assembly
        Dim lName As String = New AssemblyName(e.Name).Name
        Dim lFolders As New List(Of String)
        lFolders.Add(Path.Combine(Path.GetDirectoryName(Path.GetDirectoryName(GetType(Object).Assembly.Location)), LibraryFolderName))
        lFolders.Add(Path.GetDirectoryName(GetType(OleDbStandInFactory).Assembly.Location))
        For Each lFolder As String In lFolders
            Dim lFile As String = Path.Combine(lFolder, lName & ".dll")
            If File.Exists(lFile) Then Return Assembly.LoadFrom(lFile)
        Next
        Return Nothing
    End Function

End Class

''' <summary>
''' An error of the stand-in provider, with the message the providers give for the same fault.
''' </summary>
<Serializable()> _
Public Class OleDbStandInException
    Inherits DbException

    Public Sub New(ByVal pMessage As String)
        MyBase.New(pMessage)
    End Sub
End Class

''' <summary>
''' A connection to an Excel workbook (Data Source = the file) or a dBase folder (Data Source = the
''' folder). Open reads the source; Close writes back what statements changed.
''' </summary>
Public Class OleDbStandInConnection
    Inherits DbConnection

    Private mConnectionString As String = ""
    Private mDataSource As String = ""
    Private mProvider As String = ""
    Private mExtendedProperties As String = ""
    Private mState As ConnectionState = ConnectionState.Closed
    Private mStore As TableStore

    Public Sub New()
    End Sub

    Public Sub New(ByVal pConnectionString As String)
        ConnectionString = pConnectionString
    End Sub

    Public Overrides Property ConnectionString() As String
        Get
            Return mConnectionString
        End Get
        Set(ByVal value As String)
            If mState <> ConnectionState.Closed Then Throw New InvalidOperationException("The ConnectionString property can not be changed while the connection is open.")
            Dim lBuilder As New DbConnectionStringBuilder()
            lBuilder.ConnectionString = If(value, "")
            mConnectionString = If(value, "")
            mProvider = KeyValue(lBuilder, "Provider")
            mDataSource = KeyValue(lBuilder, "Data Source")
            mExtendedProperties = KeyValue(lBuilder, "Extended Properties")
        End Set
    End Property

    Public Overrides ReadOnly Property Database() As String
        Get
            Return ""
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource() As String
        Get
            Return mDataSource
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion() As String
        Get
            Return "04.00.0000"
        End Get
    End Property

    Public Overrides ReadOnly Property State() As ConnectionState
        Get
            Return mState
        End Get
    End Property

    Public Overrides Sub Open()
        If mState = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already Open (state=Open).")
        If mProvider = "" Then Throw New InvalidOperationException("An OLE DB Provider was not specified in the ConnectionString.  An example would be, 'Provider=SQLOLEDB;'.")
        If Not (mProvider.StartsWith("Microsoft.Jet.OLEDB", StringComparison.OrdinalIgnoreCase) OrElse _
                mProvider.StartsWith("Microsoft.ACE.OLEDB", StringComparison.OrdinalIgnoreCase)) Then
            Throw New InvalidOperationException("The '" & mProvider & "' provider is not registered on the local machine.")
        End If

        ' The program writes Windows paths; the separator \ becomes this system's.
        Dim lSource As String = mDataSource.Replace("\"c, Path.DirectorySeparatorChar)
        Dim lProperties As String = mExtendedProperties.ToLowerInvariant()
        If lProperties.StartsWith("excel") Then
            mStore = New ExcelTableStore(lSource, lProperties.Contains("xml"), Not lProperties.Contains("hdr=no"))
        ElseIf lProperties.StartsWith("dbase") Then
            mStore = New DbaseTableStore(lSource)
        Else
            Throw New OleDbStandInException("Could not find installable ISAM.")
        End If
        mState = ConnectionState.Open
    End Sub

    Public Overrides Sub Close()
        If mState = ConnectionState.Closed Then Return
        Try
            mStore.Flush()
        Finally
            mStore = Nothing
            mState = ConnectionState.Closed
        End Try
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then Close()
        MyBase.Dispose(disposing)
    End Sub

    Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
        Throw New NotSupportedException("ChangeDatabase is not supported by this provider.")
    End Sub

    Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
        Throw New NotSupportedException("Transactions are not supported on Excel and dBase sources.")
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Dim lCommand As New OleDbStandInCommand()
        lCommand.Connection = Me
        Return lCommand
    End Function

    Public Overrides Function GetSchema() As DataTable
        Return GetSchema("MetaDataCollections")
    End Function

    Public Overrides Function GetSchema(ByVal collectionName As String) As DataTable
        Return GetSchema(collectionName, Nothing)
    End Function

    ''' <summary>
    ''' "Tables" gives the tables of the source: the sheets as "&lt;sheet&gt;$", or the .DBF files.
    ''' </summary>
    Public Overrides Function GetSchema(ByVal collectionName As String, ByVal restrictionValues() As String) As DataTable
        If mState <> ConnectionState.Open Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
        If String.Equals(collectionName, "Tables", StringComparison.OrdinalIgnoreCase) Then Return mStore.GetTablesSchema()
        If String.Equals(collectionName, "MetaDataCollections", StringComparison.OrdinalIgnoreCase) Then
            Dim lTable As New DataTable("MetaDataCollections")
            lTable.Columns.Add("CollectionName", GetType(String))
            lTable.Columns.Add("NumberOfRestrictions", GetType(Integer))
            lTable.Columns.Add("NumberOfIdentifierParts", GetType(Integer))
            lTable.Rows.Add("MetaDataCollections", 0, 0)
            lTable.Rows.Add("Tables", 4, 3)
            Return lTable
        End If
        Throw New ArgumentException("The requested collection (" & collectionName & ") is not defined.")
    End Function

    ''' <summary>
    ''' The data source opened by Open; Nothing while the connection is closed.
    ''' </summary>
    Friend ReadOnly Property Store() As TableStore
        Get
            Return mStore
        End Get
    End Property

    Private Shared Function KeyValue(ByVal pBuilder As DbConnectionStringBuilder, ByVal pKey As String) As String
        Dim lValue As Object = Nothing
        If pBuilder.TryGetValue(pKey, lValue) AndAlso lValue IsNot Nothing Then Return lValue.ToString().Trim()
        Return ""
    End Function

End Class

''' <summary>
''' A statement on an open connection: SELECT * FROM, CREATE TABLE or INSERT INTO, with ? parameters
''' taken by position.
''' </summary>
Public Class OleDbStandInCommand
    Inherits DbCommand

    Private mCommandText As String = ""
    Private mConnection As OleDbStandInConnection
    Private mTransaction As DbTransaction
    Private ReadOnly mParameters As New OleDbStandInParameterCollection()

    Public Sub New()
    End Sub

    Public Sub New(ByVal pCommandText As String, ByVal pConnection As DbConnection)
        CommandText = pCommandText
        DbConnection = pConnection
    End Sub

    Public Overrides Property CommandText() As String
        Get
            Return mCommandText
        End Get
        Set(ByVal value As String)
            mCommandText = If(value, "")
        End Set
    End Property

    Public Overrides Property CommandTimeout() As Integer = 30

    Public Overrides Property CommandType() As CommandType = CommandType.Text

    Public Overrides Property DesignTimeVisible() As Boolean = True

    Public Overrides Property UpdatedRowSource() As UpdateRowSource = UpdateRowSource.None

    Protected Overrides Property DbConnection() As DbConnection
        Get
            Return mConnection
        End Get
        Set(ByVal value As DbConnection)
            If value IsNot Nothing AndAlso Not TypeOf value Is OleDbStandInConnection Then
                Throw New ArgumentException("The connection is not a connection of this provider.")
            End If
            mConnection = CType(value, OleDbStandInConnection)
        End Set
    End Property

    Protected Overrides ReadOnly Property DbParameterCollection() As DbParameterCollection
        Get
            Return mParameters
        End Get
    End Property

    Protected Overrides Property DbTransaction() As DbTransaction
        Get
            Return mTransaction
        End Get
        Set(ByVal value As DbTransaction)
            mTransaction = value
        End Set
    End Property

    Public Overrides Sub Cancel()
    End Sub

    Public Overrides Sub Prepare()
    End Sub

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return New OleDbStandInParameter()
    End Function

    ''' <summary>
    ''' Runs CREATE TABLE or INSERT INTO; returns the rows affected (0 for CREATE TABLE).
    ''' </summary>
    Public Overrides Function ExecuteNonQuery() As Integer
        Dim lStatement As SqlStatement = ParseOnOpenConnection("ExecuteNonQuery")
        Select Case lStatement.Kind
            Case SqlStatementKind.CreateTable
                mConnection.Store.CreateTable(lStatement.TableName, lStatement.Columns)
                Return 0
            Case SqlStatementKind.InsertInto
                mConnection.Store.InsertRow(lStatement.TableName, lStatement.InsertColumns, lStatement.Values)
                Return 1
            Case Else
                Return -1
        End Select
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Using lReader As DbDataReader = ExecuteDbDataReader(CommandBehavior.Default)
            If lReader.Read() AndAlso lReader.FieldCount > 0 Then Return lReader.GetValue(0)
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs SELECT * FROM and reads the rows of the table; other statements give an empty reader.
    ''' </summary>
    Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
        Dim lStatement As SqlStatement = ParseOnOpenConnection("ExecuteReader")
        Dim lTable As DataTable
        If lStatement.Kind = SqlStatementKind.SelectAll Then
            lTable = mConnection.Store.SelectAll(lStatement.TableName)
        Else
            ExecuteNonQuery()
            lTable = New DataTable()
        End If
        If (behavior And CommandBehavior.CloseConnection) = CommandBehavior.CloseConnection Then mConnection.Close()
        Return lTable.CreateDataReader()
    End Function

    Private Function ParseOnOpenConnection(ByVal pMethod As String) As SqlStatement
        If mConnection Is Nothing Then Throw New InvalidOperationException(pMethod & ": Connection property has not been initialized.")
        If mConnection.State <> ConnectionState.Open Then Throw New InvalidOperationException(pMethod & " requires an open and available Connection. The connection's current state is closed.")
        Dim lValues As New List(Of Object)
        For Each lParameter As DbParameter In mParameters
            lValues.Add(lParameter.Value)
        Next
        Return SqlStatement.Parse(mCommandText, lValues)
    End Function

End Class

''' <summary>
''' A parameter of a command; its value fills the next ? of the statement.
''' </summary>
Public Class OleDbStandInParameter
    Inherits DbParameter

    Public Sub New()
    End Sub

    Public Sub New(ByVal pName As String, ByVal pValue As Object)
        ParameterName = pName
        Value = pValue
    End Sub

    Public Overrides Property DbType() As DbType = DbType.Object
    Public Overrides Property Direction() As ParameterDirection = ParameterDirection.Input
    Public Overrides Property IsNullable() As Boolean = True
    Public Overrides Property ParameterName() As String = ""
    Public Overrides Property Size() As Integer
    Public Overrides Property SourceColumn() As String = ""
    Public Overrides Property SourceColumnNullMapping() As Boolean
    Public Overrides Property SourceVersion() As DataRowVersion = DataRowVersion.Current
    Public Overrides Property Value() As Object

    Public Overrides Sub ResetDbType()
        DbType = DbType.Object
    End Sub
End Class

''' <summary>
''' The parameters of a command, in the order of the ? markers.
''' </summary>
Public Class OleDbStandInParameterCollection
    Inherits DbParameterCollection

    Private ReadOnly mItems As New List(Of DbParameter)

    Public Overrides ReadOnly Property Count() As Integer
        Get
            Return mItems.Count
        End Get
    End Property

    Public Overrides ReadOnly Property SyncRoot() As Object
        Get
            Return mItems
        End Get
    End Property

    Public Overrides Function Add(ByVal value As Object) As Integer
        mItems.Add(CheckParameter(value))
        Return mItems.Count - 1
    End Function

    ''' <summary>
    ''' Adds a parameter named pName with the value pValue, as OleDbParameterCollection.AddWithValue.
    ''' </summary>
    Public Function AddWithValue(ByVal pName As String, ByVal pValue As Object) As DbParameter
        Dim lParameter As New OleDbStandInParameter(pName, pValue)
        mItems.Add(lParameter)
        Return lParameter
    End Function

    Public Overrides Sub AddRange(ByVal values As Array)
        For Each lValue As Object In values
            Add(lValue)
        Next
    End Sub

    Public Overrides Sub Clear()
        mItems.Clear()
    End Sub

    Public Overrides Function Contains(ByVal value As Object) As Boolean
        Return mItems.Contains(TryCast(value, DbParameter))
    End Function

    Public Overrides Function Contains(ByVal value As String) As Boolean
        Return IndexOf(value) >= 0
    End Function

    Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
        CType(mItems, ICollection).CopyTo(array, index)
    End Sub

    Public Overrides Function GetEnumerator() As IEnumerator
        Return mItems.GetEnumerator()
    End Function

    Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
        Return mItems(index)
    End Function

    Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
        Dim lIndex As Integer = IndexOf(parameterName)
        If lIndex < 0 Then Throw New IndexOutOfRangeException("No parameter named " & parameterName & ".")
        Return mItems(lIndex)
    End Function

    Public Overrides Function IndexOf(ByVal value As Object) As Integer
        Return mItems.IndexOf(TryCast(value, DbParameter))
    End Function

    Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
        For lIndex As Integer = 0 To mItems.Count - 1
            If String.Equals(mItems(lIndex).ParameterName, parameterName, StringComparison.OrdinalIgnoreCase) Then Return lIndex
        Next
        Return -1
    End Function

    Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
        mItems.Insert(index, CheckParameter(value))
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        mItems.Remove(TryCast(value, DbParameter))
    End Sub

    Public Overrides Sub RemoveAt(ByVal index As Integer)
        mItems.RemoveAt(index)
    End Sub

    Public Overrides Sub RemoveAt(ByVal parameterName As String)
        mItems.RemoveAt(IndexOf(parameterName))
    End Sub

    Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
        mItems(index) = value
    End Sub

    Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
        mItems(IndexOf(parameterName)) = value
    End Sub

    Private Shared Function CheckParameter(ByVal pValue As Object) As DbParameter
        If Not TypeOf pValue Is DbParameter Then Throw New InvalidCastException("The collection only accepts DbParameter objects.")
        Return CType(pValue, DbParameter)
    End Function

End Class

''' <summary>
''' Fills a DataSet from the rows its SelectCommand reads; the columns are named by the sheet's
''' header row or the .DBF fields.
''' </summary>
Public Class OleDbStandInDataAdapter
    Inherits DbDataAdapter

    Public Sub New()
    End Sub

    Public Sub New(ByVal pSelectCommand As DbCommand)
        SelectCommand = pSelectCommand
    End Sub

End Class
