''' <summary>
''' Builds a DataTable that lists a collection of resources, one row per resource, each tagged with
''' the owning project's ID. The constructor stores the collection and the project, and
''' InitializeData names the table. CreateTableResources then defines the columns and primary key,
''' and AddResources copies each resource's identity, costing, threshold, assignment and work totals
''' into a row. The table is finished when construction returns and is exposed through
''' TableResources. AddResources is public, so more resources can be appended to the same table
''' later, as long as their IDs are not already present.
''' </summary>
Public Class cDataTableResources

#Region "Class Variables"

    ''' <summary>
    ''' The collection passed to the constructor; its ResourceList is enumerated once, in
    ''' AddResources.
    ''' </summary>
    Private mResources As colResources
    Private mTableResources As DataTable
    ''' <summary>
    ''' Only its ID is used, and it is written into every row's ProjectID.
    ''' </summary>
    Private mProject As cDalreliaProject

#End Region

#Region "New"

    ''' <summary>
    ''' Unlike the other table builders, this constructor takes the project last. The project may be
    ''' Nothing only when the collection has no resources, because AddResources reads its ID for
    ''' each row.
    ''' </summary>
    Public Sub New(ByVal pResources As colResources, ByVal pTableName As String, ByVal pProject As cDalreliaProject)
        mResources = pResources
        mProject = pProject
        Me.InitializeData(pTableName)
    End Sub

#End Region

#Region "Properties"

    Public ReadOnly Property TableResources() As DataTable
        Get
            Return mTableResources
        End Get

    End Property

#End Region

#Region "Methods"

    Private Sub InitializeData(ByVal pTableName As String)
        ' Visual Basic treats a Nothing string as equal to "", so either one gives the default
        ' name "Resources".
        If pTableName = "" Then
            pTableName = "Resources"
        End If
        mTableResources = New DataTable(pTableName)

        ' The columns come first because AddResources writes each cell by column name.
        CreateTableResources(mTableResources)
        AddResources(mResources, mTableResources)

    End Sub

    ''' <summary>
    ''' Declares the resource columns, sets their captions and constraints, adds them in display
    ''' order and keys the table on the resource ID. ReadOnly only blocks edits after a row is in
    ''' the table.
    ''' </summary>
    Private Sub CreateTableResources(ByRef pTable As DataTable)
        Dim mColResourceID As New DataColumn("ResourceID", GetType(Long))
        Dim mColResourceName As New DataColumn("ResourceName", GetType(String))
        Dim mColAccountNumber As New DataColumn("AccountNumber", GetType(String))
        Dim mColInitials As New DataColumn("Initials", GetType(String))
        Dim mColGUID As New DataColumn("GUID", GetType(String))
        Dim mColCategoryID As New DataColumn("CategoryID", GetType(Long))
        Dim mColCategoryGUID As New DataColumn("CategoryGUID", GetType(String))
        Dim mColResourceType As New DataColumn("ResourceType", GetType(Integer))
        Dim mColWarningThreshold As New DataColumn("WarningThreshold", GetType(Integer))
        Dim mColOverThreshold As New DataColumn("OverThreshold", GetType(Boolean))
        Dim mColCostRate As New DataColumn("CostRate", GetType(Single))
        Dim mColCostInterval As New DataColumn("CostInterval", GetType(Integer))
        Dim mColFixedAmtPerDay As New DataColumn("FixedAmtPerDay", GetType(Single))
        Dim mColFixedAmtUnits As New DataColumn("FixedAmtUnits", GetType(Integer))
        Dim mColTotalDaysAssigned As New DataColumn("TotalDaysAssigned", GetType(Integer))
        Dim mColTotalQuantityAssigned As New DataColumn("TotalQuantityAssigned", GetType(Single))
        Dim mColTotalDaysWorked As New DataColumn("TotalDaysWorked", GetType(Integer))
        Dim mColTotalQuantityWorked As New DataColumn("TotalQuantityWorked", GetType(Single))
        Dim mColEmail As New DataColumn("Email", GetType(String))
        Dim mColMessaging As New DataColumn("Messaging", GetType(Integer))
        Dim mColProjectID As New DataColumn("ProjectID", GetType(Long))
        Dim mColCalendarID As New DataColumn("CalendarID", GetType(Integer))


        ' Unique, non-null and placed first by AddRange, so it becomes the primary key below.
        With mColResourceID
            .ReadOnly = True
            .Caption = "Resource #"
            .AllowDBNull = False
            .Unique = True
            .AutoIncrement = False
        End With
        With mColResourceName
            .Caption = "Resource Name"
            .ReadOnly = False
            .AllowDBNull = False
            .Unique = False
        End With
        With mColAccountNumber
            .Caption = "Account#"
            .ReadOnly = False
            .AllowDBNull = True
            .Unique = False
        End With
        With mColInitials
            .Caption = "Initials"
            .ReadOnly = False
            .AllowDBNull = True
            .Unique = False
        End With
        With mColCategoryID
            .Caption = "Category ID"
            .ReadOnly = False
            .AllowDBNull = True
            .Unique = False
        End With
        With mColEmail
            .Caption = "Email"
            .ReadOnly = False
            .AllowDBNull = True
            .Unique = False
        End With
        With mColMessaging
            .Caption = "Messaging"
            .ReadOnly = False
            .AllowDBNull = True
            .Unique = False
        End With
        With mColCalendarID
            .Caption = "Calendar ID"
            .ReadOnly = False
            .AllowDBNull = True
            .Unique = False
        End With
        With mColResourceType
            .ReadOnly = True
            .Caption = "Resource Type"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With
        With mColWarningThreshold
            .ReadOnly = True
            .Caption = "Warning Threshold"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With
        ' Besides the ID and the name, OverThreshold and CostRate are the only non-null columns,
        ' so every resource row must supply both.
        With mColOverThreshold
            .ReadOnly = True
            .Caption = "Over Threshold"
            .AllowDBNull = False
            .Unique = False
            .AutoIncrement = False
        End With
        With mColCostRate
            .ReadOnly = True
            .Caption = "Cost Rate"
            .AllowDBNull = False
            .Unique = False
            .AutoIncrement = False
        End With
        With mColCostInterval
            .ReadOnly = True
            .Caption = "Cost Interval"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With
        With mColFixedAmtPerDay
            .ReadOnly = True
            .Caption = "Fixed Amt / Day"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With
        With mColFixedAmtUnits
            .ReadOnly = True
            .Caption = "Fixed Amt Units"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        ' Total days assigned stays editable, while the other assignment and work totals are
        ' ReadOnly.
        With mColTotalDaysAssigned
            .ReadOnly = False
            .Caption = "Total Days Assigned"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColTotalQuantityWorked
            .ReadOnly = True
            .Caption = "Total Qty Worked"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColTotalDaysWorked
            .ReadOnly = True
            .Caption = "Total Days Worked"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColTotalQuantityWorked
            .ReadOnly = True
            .Caption = "Total Qty Worked"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColTotalQuantityAssigned
            .ReadOnly = True
            .Caption = "Total Qty Assigned"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColProjectID
            .ReadOnly = True
            .Caption = "Proj #"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With




        With pTable.Columns
            ' This order sets the column ordinals used by index access. ResourceID must remain
            ' first because the key below is Columns(0).
            .AddRange(New DataColumn() {mColResourceID, _
                mColResourceName, _
                mColInitials, _
                mColCategoryID, _
                mColAccountNumber, _
                mColResourceType, _
                mColWarningThreshold, _
                mColOverThreshold, _
                mColCostRate, _
                mColCostInterval, _
                mColFixedAmtPerDay, _
                mColFixedAmtUnits, _
                mColTotalDaysAssigned, _
                mColTotalDaysWorked, _
                mColTotalQuantityAssigned, _
                mColTotalQuantityWorked, _
                mColEmail, _
                mColMessaging, _
                mColCalendarID, _
                mColProjectID})
        End With

        ' Keyed on ResourceID, so two resources with the same ID in the collection make Rows.Add
        ' raise a constraint exception, and the rows added before it stay in the table.
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}

    End Sub

    ''' <summary>
    ''' Walks pResources.ResourceList in its own order and adds one row per resource. An empty list
    ''' gives an empty table with the full schema, and a Nothing collection or table returns without
    ''' doing anything.
    ''' </summary>
    Public Sub AddResources(ByRef pResources As colResources, ByRef pTable As DataTable)
        If pResources Is Nothing Then
            Return
        End If
        If pTable Is Nothing Then
            Return
        End If
        Dim mResource As cResource
        Dim mResourceRow As DataRow

        For Each mResource In pResources.ResourceList
            With mResource
                ' The new row is still detached while its cells are filled, so the ReadOnly
                ' columns accept these values.
                mResourceRow = pTable.NewRow

                mResourceRow("ResourceID") = .ID
                mResourceRow("ResourceName") = .Name
                mResourceRow("AccountNumber") = .AccountNumber
                mResourceRow("Initials") = .Initials
                mResourceRow("CategoryID") = .CategoryID
                mResourceRow("ResourceType") = .ResourceType
                mResourceRow("WarningThreshold") = .DailyTotalWarningThreshold

                mResourceRow("OverThreshold") = .OverThresholdWarning
                mResourceRow("CostRate") = .CostRate
                mResourceRow("CostInterval") = .CostInterval

                mResourceRow("FixedAmtPerDay") = .FixedAmountPerDay
                mResourceRow("FixedAmtUnits") = .FixedAmountPerDayUnits
                mResourceRow("TotalDaysAssigned") = .TotalDaysAssigned
                mResourceRow("TotalDaysWorked") = .TotalDaysWorked
                mResourceRow("TotalQuantityAssigned") = .TotalQuantityAssigned
                mResourceRow("TotalQuantityWorked") = .TotalQuantityWorked

                ' Each cell is stored as the type declared for its column above, such as Long,
                ' Integer, Single or Boolean.
                mResourceRow("CalendarID") = .CalendarID
                mResourceRow("Email") = .Email
                ' mProject is read for every resource, so it must be set whenever the collection
                ' is not empty, and every row gets the same project ID.
                mResourceRow("ProjectID") = mProject.ID

                ' Rows.Add checks the key and the non-null rules, and a failure raises an
                ' exception that ends the loop.
                pTable.Rows.Add(mResourceRow)
            End With
        Next

    End Sub

#End Region

End Class
