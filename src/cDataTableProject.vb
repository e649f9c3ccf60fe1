''' <summary>
''' Builds a single-row DataTable that summarises one project. The row holds the project's identity,
''' schedule dates, percent complete, and planned, earned and actual figures for bands, activities,
''' their resources, sub-bands and totals. The constructor stores the project and calls
''' InitializeData, which names the table. CreateTableProjects then defines the columns and key, and
''' AddProject copies the project's values into one row. The table is complete once construction
''' returns and is read through TableProject; because AddProject writes a fixed key value, each
''' table can hold only one row.
''' </summary>
Public Class cDataTableProject

#Region "Class Variables"

    ''' <summary>
    ''' Source of every value in the row; it is only read, during AddProject.
    ''' </summary>
    Private mProject As cDalreliaProject
    Private mTableProject As DataTable

#End Region

#Region "New"

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTableName As String)
        mProject = pProject
        Me.InitializeData(pTableName)
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Returns the table built in the constructor without rebuilding it, so later changes to the
    ''' project do not appear until a new instance is created.
    ''' </summary>
    Public ReadOnly Property TableProject() As DataTable
        Get
            Return mTableProject
        End Get

    End Property

#End Region

#Region "Methods"

    Private Sub InitializeData(ByVal pTableName As String)
        ' A Nothing name also equals "" in Visual Basic, so both give the default name "Projects".
        If pTableName = "" Then
            pTableName = "Projects"
        End If
        mTableProject = New DataTable(pTableName)

        ' The schema comes before the data because AddProject writes by column name, and each name
        ' must already exist.
        CreateTableProjects(mTableProject)
        AddProject(mProject, mTableProject)

    End Sub

    ''' <summary>
    ''' Declares twenty-five columns. ReadOnly here only blocks edits after a row has been added to
    ''' the table, which is why AddProject can still fill every one of them.
    ''' </summary>
    Private Sub CreateTableProjects(ByRef pTable As DataTable)
        Dim mColProjectID As New DataColumn("ProjectID", GetType(Long))
        Dim mColProjectName As New DataColumn("ProjectName", GetType(String))
        Dim mColProjectGUID As New DataColumn("ProjectGUID", GetType(String))
        Dim mColProjectStart As New DataColumn("ProjectStart", GetType(Date))
        Dim mColProjectFinish As New DataColumn("ProjectFinish", GetType(Date))
        Dim mColProjectUpdate As New DataColumn("ProjectUpdate", GetType(Date))
        Dim mColPlannedBandsValue As New DataColumn("PlannedBandsValue", GetType(Single))
        Dim mColEarnedBandsValue As New DataColumn("EarnedBandsValue", GetType(Single))
        Dim mColActualBandsCost As New DataColumn("ActualBandsCost", GetType(Single))
        Dim mColPlannedTasksValue As New DataColumn("PlannedTasksValue", GetType(Single))
        Dim mColEarnedTasksValue As New DataColumn("EarnedTasksValue", GetType(Single))
        Dim mColActualTasksCost As New DataColumn("ActualTasksCost", GetType(Single))
        Dim mColPlannedBandsResourceValue As New DataColumn("PlannedBandsResourceValue", GetType(Single))
        Dim mColEarnedBandsResourceValue As New DataColumn("EarnedBandsResourceValue", GetType(Single))
        Dim mColActualBandsResourceCost As New DataColumn("ActualBandsResourceCost", GetType(Single))
        Dim mColPlannedTasksResourceValue As New DataColumn("PlannedTasksResourceValue", GetType(Single))
        Dim mColEarnedTasksResourceValue As New DataColumn("EarnedTasksResourceValue", GetType(Single))
        Dim mColActualTasksResourceCost As New DataColumn("ActualTasksResourceCost", GetType(Single))
        Dim mColPlannedSubBandsValue As New DataColumn("PlannedSubBandsValue", GetType(Single))
        Dim mColEarnedSubBandsValue As New DataColumn("EarnedSubBandsValue", GetType(Single))
        Dim mColActualSubBandsCost As New DataColumn("ActualSubBandsCost", GetType(Single))
        Dim mColPlannedTotalValue As New DataColumn("PlannedTotalValue", GetType(Single))
        Dim mColEarnedTotalValue As New DataColumn("EarnedTotalValue", GetType(Single))
        Dim mColActualTotalCost As New DataColumn("ActualTotalCost", GetType(Single))
        Dim mColPercentComplete As New DataColumn("PercentComplete", GetType(Single))

        ' The only unique, non-null column; it is used as the primary key below.
        With mColProjectID
            .ReadOnly = True
            .Caption = "Proj #"
            .AllowDBNull = False
            .Unique = True
            .AutoIncrement = False
        End With
        ' The project name is non-null, so Rows.Add rejects a row in which no name was written.
        With mColProjectName
            .Caption = "Project Name"
            .ReadOnly = False
            .AllowDBNull = False
            .Unique = False
        End With
        With mColProjectGUID
            .Caption = "Proj GUID"
            .ReadOnly = True
            .AllowDBNull = True
            .Unique = False
        End With
        ' Start and finish disallow nulls, so a row cannot be added unless both dates are set, and
        ' AddProject only sets them when the matching day objects exist.
        With mColProjectStart
            .ReadOnly = True
            .Caption = "Start"
            .AllowDBNull = False
            .Unique = False
            .AutoIncrement = False
            ' DateTimeMode Local marks the stored dates as local time, which governs how they are
            ' serialised, for example when the table is written out as XML.
            .DateTimeMode = DataSetDateTime.Local
        End With
        With mColProjectFinish
            .ReadOnly = True
            .Caption = "Finish"
            .AllowDBNull = False
            .Unique = False
            .AutoIncrement = False
            .DateTimeMode = DataSetDateTime.Local
        End With
        ' Unlike start and finish, the update date may be DBNull, because AddProject fills it only
        ' under a condition.
        With mColProjectUpdate
            .ReadOnly = True
            .Caption = "Last Update"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
            .DateTimeMode = DataSetDateTime.Local
        End With

        ' Of the figure columns, only the planned band value, the actual band cost and the percent
        ' complete stay editable after the row is in the table; every other figure is ReadOnly.
        With mColPlannedBandsValue
            .ReadOnly = False
            .Caption = "Planned Bands Value"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColEarnedBandsValue
            .ReadOnly = True
            .Caption = "Earned Bands Value"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColActualBandsCost
            .ReadOnly = False
            .Caption = "Actual Bands Cost"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        ' The activity and resource figures below are all ReadOnly and nullable, so their values
        ' can come only from AddProject while it builds the row.
        With mColPlannedTasksValue
            .ReadOnly = True
            .Caption = "Planned Activities Value"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColEarnedTasksValue
            .ReadOnly = True
            .Caption = "Earned Activities Value"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColActualTasksCost
            .ReadOnly = True
            .Caption = "Actual Activities Cost"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColPlannedBandsResourceValue
            .ReadOnly = True
            .Caption = "Planned Bands Resource Value"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColEarnedBandsResourceValue
            .ReadOnly = True
            .Caption = "Earned Bands Resourse Value"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColActualBandsResourceCost
            .ReadOnly = True
            .Caption = "Actual Bands Resource Cost"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColPlannedTasksResourceValue
            .ReadOnly = True
            .Caption = "Planned Activities Resource Value"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColEarnedTasksResourceValue
            .ReadOnly = True
            .Caption = "Earned Activities Resourse Value"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColActualTasksResourceCost
            .ReadOnly = True
            .Caption = "Actual Activities Resource Cost"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        ' The sub-band and total columns follow the same pattern: nullable, not unique, ReadOnly,
        ' and filled only by AddProject.
        With mColPlannedSubBandsValue
            .ReadOnly = True
            .Caption = "Planned SubBands Value"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColEarnedSubBandsValue
            .ReadOnly = True
            .Caption = "Earned SubBands Value"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColActualSubBandsCost
            .ReadOnly = True
            .Caption = "Actual SubBands Cost"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColPlannedTotalValue
            .ReadOnly = True
            .Caption = "Planned Total Value"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColEarnedTotalValue
            .ReadOnly = True
            .Caption = "Earned Total Value"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With mColActualTotalCost
            .ReadOnly = True
            .Caption = "Actual Total Cost"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        ' Declared last, but AddRange below places it sixth, straight after the dates and ahead of
        ' the value columns.
        With mColPercentComplete
            .ReadOnly = False
            .Caption = "% Complete"
            .AllowDBNull = True
            .Unique = False
            .AutoIncrement = False
        End With

        With pTable.Columns

            ' AddRange order sets the column ordinals. ProjectID must stay first for the key taken
            ' from ordinal 0, and ProjectGUID is placed at the end.
            .AddRange(New DataColumn() {mColProjectID, _
                                        mColProjectName, _
                                        mColProjectStart, _
                                        mColProjectFinish, _
                                        mColProjectUpdate, _
                                        mColPercentComplete, _
                                        mColPlannedBandsValue, _
                                        mColEarnedBandsValue, _
                                        mColActualBandsCost, _
                                        mColPlannedTasksValue, _
                                        mColEarnedTasksValue, _
                                        mColActualTasksCost, _
                                        mColPlannedBandsResourceValue, _
                                        mColEarnedBandsResourceValue, _
                                        mColActualBandsResourceCost, _
                                        mColPlannedTasksResourceValue, _
                                        mColEarnedTasksResourceValue, _
                                        mColActualTasksResourceCost, _
                                        mColPlannedSubBandsValue, _
                                        mColEarnedSubBandsValue, _
                                        mColActualSubBandsCost, _
                                        mColPlannedTotalValue, _
                                        mColEarnedTotalValue, _
                                        mColActualTotalCost, _
                                        mColProjectGUID})
        End With

        ' The primary key is ProjectID. Combined with the fixed ID of 1 in AddProject, a second
        ' row added to the same table raises a constraint exception.
        pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}

    End Sub
    ''' <summary>
    ''' Copies one project into one new row, and a Nothing project or table returns without adding
    ''' anything. Both parameters are ByRef, but neither is reassigned.
    ''' </summary>
    Public Sub AddProject(ByRef pProject As cDalreliaProject, ByRef pTable As DataTable)
        If pProject Is Nothing Then
            Return
        End If
        If pTable Is Nothing Then
            Return
        End If

        Dim mProjectRow As DataRow
        With pProject
            mProjectRow = pTable.NewRow
            ' The key is the constant 1 rather than the project's own ID, so the table holds
            ' exactly one project row.
            mProjectRow("ProjectID") = 1
            mProjectRow("ProjectName") = .Name
            mProjectRow("ProjectGUID") = .globalID

            ' Each date is copied only when its day object exists. A missing start or finish
            ' leaves a DBNull that Rows.Add rejects for those non-null columns, while a missing
            ' update day leaves a DBNull that the update column allows.
            If Not .ProjectStartDay Is Nothing Then mProjectRow("ProjectStart") = .ProjectStartDay.DayDate
            If Not .ProjectEndDay Is Nothing Then mProjectRow("ProjectFinish") = .ProjectEndDay.DayDate
            If Not .ProjectUpdateDay Is Nothing Then mProjectRow("ProjectUpdate") = .ProjectModifiedDate

            ' The eighteen value and cost figures are copied directly from the project's
            ' properties, with no calculation here, and go into Single columns in the same
            ' planned, earned, actual grouping as the schema.
            mProjectRow("PlannedBandsValue") = .PlannedBandsValue
            mProjectRow("EarnedBandsValue") = .EarnedBandsValue
            mProjectRow("ActualBandsCost") = .ActualBandsCost
            mProjectRow("PlannedTasksValue") = .PlannedTasksValue
            mProjectRow("EarnedTasksValue") = .EarnedTasksValue
            mProjectRow("ActualTasksCost") = .ActualTasksCost
            mProjectRow("PlannedBandsResourceValue") = .PlannedBandsResourceValue
            mProjectRow("EarnedBandsResourceValue") = .EarnedBandsResourceValue
            mProjectRow("ActualBandsResourceCost") = .ActualBandsResourceCost
            mProjectRow("PlannedTasksResourceValue") = .PlannedTasksResourceValue
            mProjectRow("EarnedTasksResourceValue") = .EarnedTasksResourceValue
            mProjectRow("ActualTasksResourceCost") = .ActualTasksResourceCost
            mProjectRow("PlannedSubBandsValue") = .PlannedSubBandsValue
            mProjectRow("EarnedSubBandsValue") = .EarnedSubBandsValue
            mProjectRow("ActualSubBandsCost") = .ActualSubBandsCost
            mProjectRow("PlannedTotalValue") = .PlannedTotalValue
            mProjectRow("EarnedTotalValue") = .EarnedTotalValue
            mProjectRow("ActualTotalCost") = .ActualTotalCost

            ' Filled last, into the percent column, which stays editable after the row is added.
            mProjectRow("PercentComplete") = .PercentComplete(True)
            ' Rows.Add checks the row against the schema: the unique key and the non-null name,
            ' start and finish must all hold, or an exception is raised and the table stays empty.
            pTable.Rows.Add(mProjectRow)
        End With


    End Sub


#End Region

End Class
