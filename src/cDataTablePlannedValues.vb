''' <summary>
''' Builds a DataTable of planned values for either one band or one task, depending on which
''' constructor runs, and exposes it through TablePlannedValues. Each constructor records the owner
''' and its planned-value collection. InitializeData then picks a table name,
''' CreateTablePlannedValues defines the columns and primary key, and an AddPlannedValues overload
''' copies one row per planned value. Band rows fill BandID and task rows fill TaskID, and the other
''' owner column stays DBNull. Both AddPlannedValues overloads are public, so callers can append
''' more rows to the table later, as long as each planned-value ID is not already in it.
''' </summary>
Public Class cDataTablePlannedValues

#Region "Class Variables"

    ''' <summary>
    ''' Planned-value collection read from the band or task when the instance is constructed.
    ''' </summary>
    Private mPlannedValues As colPlannedValues
    Private mTablePlannedValues As DataTable
    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Only one of mBand and mTask is set, by whichever constructor ran; the other stays Nothing.
    ''' </summary>
    Private mBand As cBand = Nothing
    Private mTask As cTask = Nothing

#End Region

    ''' <summary>
    ''' pBand is dereferenced here before any null check, so a Nothing band raises an exception in
    ''' the constructor instead of producing an empty table.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pBand As cBand, ByVal pTableName As String)
        mProject = pProject
        mBand = pBand
        mPlannedValues = pBand.PlannedValues
        Me.InitializeData(pBand, pTableName)
    End Sub
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTask As cTask, ByVal pTableName As String)
        mProject = pProject
        mTask = pTask
        mPlannedValues = pTask.PlannedValues
        Me.InitializeData(pTask, pTableName)
    End Sub

#Region "Properties"

    ''' <summary>
    ''' Filled completely during construction, so the table already has its columns, key and rows
    ''' when it is first read.
    ''' </summary>
    Public ReadOnly Property TablePlannedValues() As DataTable
        Get
            Return mTablePlannedValues
        End Get

    End Property

#End Region

#Region "Methods"

    Private Sub InitializeData(ByVal pBand As cBand, ByVal pTableName As String)
        ' In Visual Basic a Nothing string also compares equal to "", so a missing name falls back
        ' to the default as well; for a band with ID 7 the table becomes "PlannedValuesForBand7".
        If pTableName = "" Then
            pTableName = "PlannedValuesForBand" & pBand.ID.ToString
        End If
        mTablePlannedValues = New DataTable(pTableName)

        CreateTablePlannedValues(mTablePlannedValues)
        AddPlannedValues(pBand, mTablePlannedValues)

    End Sub
    Private Sub InitializeData(ByVal pTask As cTask, ByVal pTableName As String)

        ' Same fallback as the band overload with a different prefix: a task with ID 12 gives
        ' "PlannedValuesForActivity12".
        If pTableName = "" Then
            pTableName = "PlannedValuesForActivity" & pTask.ID.ToString
        End If
        mTablePlannedValues = New DataTable(pTableName)

        ' The columns must exist before AddPlannedValues runs, because rows are written by column
        ' name and an unknown name raises an exception.
        CreateTablePlannedValues(mTablePlannedValues)

        AddPlannedValues(mTask, mPlannedValues, mTablePlannedValues)

    End Sub

    ''' <summary>
    ''' Defines eleven columns. Caption holds the display header, while ColumnName is what the fill
    ''' methods index by.
    ''' </summary>
    Private Sub CreateTablePlannedValues(ByRef pTable As DataTable)

        'Create Columns
        Dim mColPlannedValueID As New DataColumn("PlannedValueID", GetType(Long))
        Dim mColPlannedValue As New DataColumn("PlannedValue", GetType(Single))
        Dim mColPlannedValueDate As New DataColumn("PlannedValueDate", GetType(Date))
        Dim mColInvoiceNumber As New DataColumn("InvoiceNumber", GetType(String))
        Dim mColAccountNumber As New DataColumn("AccountNumber", GetType(String))
        Dim mColDescription As New DataColumn("Description", GetType(String))
        Dim mColEditDate As New DataColumn("EditDate", GetType(Date))
        Dim mColEditedBy As New DataColumn("EditedBy", GetType(String))
        Dim mColProjectID As New DataColumn("ProjectID", GetType(Long))
        Dim mColBandID As New DataColumn("BandID", GetType(Long))
        Dim mColTaskID As New DataColumn("TaskID", GetType(Long))

        ' The ID column is the only one marked Unique and non-null, and it becomes the primary key
        ' below.
        With mColPlannedValueID
            .ReadOnly = True
            .Caption = "ID #"
            .AllowDBNull = False
            .Unique = True
            .AutoIncrement = False
        End With

        With mColPlannedValueDate
            .ReadOnly = False
            .Caption = "Accrue Date"
            .AllowDBNull = False
            .Unique = False
            .AutoIncrement = False
        End With

        With mColPlannedValue
            .Caption = "Planned Value"
            .ReadOnly = False
            .AllowDBNull = False
            .Unique = False
        End With

        With mColInvoiceNumber
            .Caption = "Invoice #"
            .ReadOnly = False
            .AllowDBNull = True
            .Unique = False
        End With

        With mColAccountNumber
            .Caption = "Account #"
            .ReadOnly = False
            .AllowDBNull = True
            .Unique = False
        End With

        With mColDescription
            .Caption = "Description"
            .ReadOnly = False
            .AllowDBNull = True
            .Unique = False
        End With

        With mColEditDate
            .ReadOnly = False
            .Caption = "Edit Date"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColEditedBy
            .Caption = "Edited By"
            .ReadOnly = False
            .AllowDBNull = True
            .Unique = False
        End With

        With mColProjectID
            .ReadOnly = True
            .Caption = "Proj #"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColBandID
            .ReadOnly = True
            .Caption = "Band #"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColTaskID
            .ReadOnly = True
            .Caption = "Activity #"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        'Add Columns to Table
        With pTable.Columns
            ' AddRange order sets the column ordinals and differs from the declaration order. The
            ' ID column must stay first because the primary key is taken from ordinal 0.
            .AddRange(New DataColumn() {mColPlannedValueID, _
                                        mColInvoiceNumber, _
                                        mColAccountNumber, _
                                        mColDescription, _
                                        mColPlannedValueDate, _
                                        mColPlannedValue, _
                                        mColEditDate, _
                                        mColEditedBy, _
                                        mColProjectID, _
                                        mColBandID, _
                                        mColTaskID})
        End With


        ' With the ID as primary key, adding two planned values with the same ID raises a
        ' constraint exception, and rows can be looked up with Rows.Find by ID.
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}

    End Sub
    ''' <summary>
    ''' Rows come from pTask.PlannedValues.PlannedValueList in list order; an empty list leaves the
    ''' table with its columns but no rows.
    ''' </summary>
    Public Sub AddPlannedValues(ByVal pTask As cTask, ByRef pPlannedValues As colPlannedValues, ByVal pTable As DataTable)
        ' A missing task or table makes the method return silently, so the caller gets no rows and
        ' no error.
        If pTask Is Nothing Then
            Return
        End If
        If pTable Is Nothing Then
            Return
        End If
        Dim mPlannedValue As cPlannedValue
        Dim mPlannedValueRow As DataRow

        For Each mPlannedValue In pTask.PlannedValues.PlannedValueList
            With mPlannedValue
                ' NewRow gives a detached row with this table's schema. Its cells, including those
                ' in ReadOnly columns, are set before the row is added, which is when ReadOnly
                ' still allows it.
                mPlannedValueRow = pTable.NewRow

                mPlannedValueRow("PlannedValueID") = .ID
                mPlannedValueRow("PlannedValue") = .PlannedValue
                mPlannedValueRow("PlannedValueDate") = .ValueDate
                mPlannedValueRow("InvoiceNumber") = .InvoiceNumber
                mPlannedValueRow("AccountNumber") = .AccountNumber
                mPlannedValueRow("Description") = .Description
                mPlannedValueRow("EditDate") = .EditDate
                mPlannedValueRow("EditedBy") = .EditedBy
                ' mProject must be set whenever the list is non-empty, because its ID is read for
                ' every row.
                mPlannedValueRow("ProjectID") = mProject.ID
                mPlannedValueRow("TaskID") = pTask.ID

                ' Rows.Add enforces the key, so a duplicate PlannedValueID raises an exception and
                ' stops the loop, and rows added earlier stay in the table.
                pTable.Rows.Add(mPlannedValueRow)
            End With
        Next

    End Sub
    ''' <summary>
    ''' Band counterpart of the task overload. The columns are identical, except that the band's ID
    ''' goes into BandID and TaskID stays DBNull.
    ''' </summary>
    Public Sub AddPlannedValues(ByVal pBand As cBand, ByRef pTable As DataTable)
        If pBand Is Nothing Then
            Return
        End If
        If pTable Is Nothing Then
            Return
        End If
        Dim mPlannedValue As cPlannedValue
        Dim mPlannedValueRow As DataRow


        For Each mPlannedValue In pBand.PlannedValues.PlannedValueList
            With mPlannedValue
                mPlannedValueRow = pTable.NewRow

                mPlannedValueRow("PlannedValueID") = .ID
                mPlannedValueRow("PlannedValue") = .PlannedValue
                mPlannedValueRow("PlannedValueDate") = .ValueDate
                mPlannedValueRow("InvoiceNumber") = .InvoiceNumber
                mPlannedValueRow("AccountNumber") = .AccountNumber
                mPlannedValueRow("Description") = .Description
                mPlannedValueRow("EditDate") = .EditDate
                mPlannedValueRow("EditedBy") = .EditedBy
                mPlannedValueRow("ProjectID") = mProject.ID
                ' BandID comes from the band passed in, so it is the same for every row of this
                ' call.
                mPlannedValueRow("BandID") = pBand.ID

                pTable.Rows.Add(mPlannedValueRow)
            End With
        Next

    End Sub

#End Region

End Class
