''' <summary>
''' Builds a DataTable of the actual costs of either one band or one activity, chosen by the
''' constructor overload. ProjectID in every row comes from the project passed in, not from the cost
''' records.
''' </summary>
Public Class cDataTableActualCosts

	#Region "Members"
	''' <summary>
	''' Dalrelia collection of actual costs
	''' </summary>
	''' <remarks></remarks>
	Private mActualCosts As colActualCosts

	''' <summary>
	''' Table of actual costs
	''' </summary>
	''' <remarks></remarks>
	Private mTableActualCosts As DataTable

	''' <summary>
	''' Underlying project
	''' </summary>
	''' <remarks></remarks>
	Private mProject As cDalreliaProject

	''' <summary>
	''' Band containing the actual costs
	''' </summary>
	''' <remarks></remarks>
	Private mBand As cBand = Nothing

	''' <summary>
	''' Activity containing the actual costs
	''' </summary>
	''' <remarks></remarks>
	Private mTask As cTask = Nothing
	#End Region

	#Region "Initialization"
	''' <summary>
	''' Create and initialize an instance for used in reporting of actual costs of a band
	''' </summary>
	''' <param name="pProject">Project containing the actual costs</param>
	''' <param name="pBand">Band containing the actual costs</param>
	''' <param name="pTableName">Optional name of the table</param>
	''' <remarks></remarks>
	Public Sub New(ByVal pProject As cDalreliaProject, ByVal pBand As cBand, ByVal pTableName As String)

		' Setup values from the project
		mProject = pProject
		' pBand is dereferenced on the next line, so it must not be Nothing. The Nothing check in
		' AddActualCosts only helps direct callers.
		mBand = pBand
		mActualCosts = pBand.ActualCosts

		'  Initialize the table name and data
		InitializeData(pBand, pTableName)
	End Sub

	''' <summary>
	''' Create and initialize an instance for used in reporting of actual costs of an activity
	''' </summary>
	''' <param name="pProject">Project containing the actual costs</param>
	''' <param name="pTask">Activity containing the actual costs</param>
	''' <param name="pTableName">Optional name of the table</param>
	''' <remarks></remarks>
	Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTask As cTask, ByVal pTableName As String)

		' Setup values from the project
		mProject = pProject
		' pTask must not be Nothing, and mTask must be set before InitializeData, because that
		' method passes mTask, not its pTask argument, to AddActualCosts.
		mTask = pTask
		mActualCosts = pTask.ActualCosts

		'  Initialize the table name and data
		InitializeData(pTask, pTableName)
	End Sub

	''' <summary>
	''' Table of actual costs
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public ReadOnly Property TableActualCosts() As DataTable
		Get
			TableActualCosts = mTableActualCosts
		End Get
	End Property

	''' <summary>
	''' Create the table to use in reporting of a band
	''' </summary>
	''' <param name="pTableName">Optional name of the table</param>
	''' <remarks></remarks>
	Private Sub InitializeData(ByVal pBand As cBand, ByVal pTableName As String)

		' Initialize table name if not specified
		If pTableName = "" Then pTableName = "ActualCostsForBand" & pBand.ID.ToString

		' Initialize the table
		mTableActualCosts = New DataTable(pTableName)

		' create the columns
		CreateTableActualCosts(mTableActualCosts)

		' Add the actual costs of the band
		AddActualCosts(pBand, mTableActualCosts)
	End Sub

	''' <summary>
	''' Create the table to use in reporting of an activity
	''' </summary>
	''' <param name="pTableName">Optional name of the table</param>
	''' <remarks></remarks>
	Private Sub InitializeData(ByVal pTask As cTask, ByVal pTableName As String)

		' Initialize table name if not specified
		If pTableName = "" Then pTableName = "ActualCostsForActivity" & pTask.ID.ToString

		' Initialize the table
		mTableActualCosts = New DataTable(pTableName)

		' create the columns
		CreateTableActualCosts(mTableActualCosts)

		' Add the actual costs of the activity
		AddActualCosts(mTask, mActualCosts, mTableActualCosts)
	End Sub
	#End Region

	#Region "Functions"
	''' <summary>
	''' Create the table of actual costs
	''' </summary>
	''' <param name="pTable"></param>
	''' <remarks></remarks>
	Private Sub CreateTableActualCosts(ByRef pTable As DataTable)

		' setup primary key
		Dim dcActualCostID As New DataColumn("ActualCostID", GetType(Long))

		' setup columns
		Dim dcActualCost As New DataColumn("ActualCost", GetType(Single))
		Dim dcActualCostDate As New DataColumn("ActualCostDate", GetType(Date))
		Dim dcInvoiceNumber As New DataColumn("InvoiceNumber", GetType(String))
		Dim dcAccountNumber As New DataColumn("AccountNumber", GetType(String))
		Dim dcDescription As New DataColumn("Description", GetType(String))
		Dim dcEditDate As New DataColumn("EditDate", GetType(DateTime))
		Dim dcEditedBy As New DataColumn("EditedBy", GetType(String))
		Dim dcProjectID As New DataColumn("ProjectID", GetType(Long))
		Dim dcBandID As New DataColumn("BandID", GetType(Long))
		Dim dcTaskID As New DataColumn("TaskID", GetType(Long))

		' define the columns
		dcActualCostID.ReadOnly = True
		dcActualCostID.Caption = "ID #"
		dcActualCostID.AllowDBNull = False
		' ActualCostID is Unique and the primary key, so a repeated cost ID throws a
		' ConstraintException on Rows.Add. Calling the public AddActualCosts again with the same
		' band or activity on this table throws for the same reason.
		dcActualCostID.Unique = True
		dcActualCostID.AutoIncrement = False

		dcActualCostDate.ReadOnly = False
		dcActualCostDate.Caption = "Accrue Date"
		' ActualCostDate and ActualCost both refuse DBNull, so every cost record needs a date and
		' an amount.
		dcActualCostDate.AllowDBNull = False
		dcActualCostDate.Unique = False
		dcActualCostDate.AutoIncrement = False

		dcActualCost.Caption = "Actual Cost"
		dcActualCost.ReadOnly = False
		dcActualCost.AllowDBNull = False
		dcActualCost.Unique = False

		dcInvoiceNumber.Caption = "Invoice #"
		dcInvoiceNumber.ReadOnly = False
		dcInvoiceNumber.AllowDBNull = True
		dcInvoiceNumber.Unique = False

		dcAccountNumber.Caption = "Account #"
		dcAccountNumber.ReadOnly = False
		dcAccountNumber.AllowDBNull = True
		dcAccountNumber.Unique = False

		dcDescription.Caption = "Description"
		dcDescription.ReadOnly = False
		dcDescription.AllowDBNull = True
		dcDescription.Unique = False

		dcEditDate.ReadOnly = False
		dcEditDate.Caption = "Edit Date"
		dcEditDate.AllowDBNull = True
		dcEditDate.Unique = False
		dcEditDate.AutoIncrement = False

		dcEditedBy.Caption = "Edited By"
		dcEditedBy.ReadOnly = False
		dcEditedBy.AllowDBNull = True
		dcEditedBy.Unique = False

		dcProjectID.ReadOnly = True
		dcProjectID.Caption = "Proj #"
		dcProjectID.AllowDBNull = True
		dcProjectID.Unique = False
		dcProjectID.AutoIncrement = False

		dcBandID.ReadOnly = True
		dcBandID.Caption = "Band #"
		dcBandID.AllowDBNull = True
		dcBandID.Unique = False
		dcBandID.AutoIncrement = False

		dcTaskID.ReadOnly = True
		dcTaskID.Caption = "Activity #"
		dcTaskID.AllowDBNull = True
		dcTaskID.Unique = False
		dcTaskID.AutoIncrement = False

		' create columns
		With pTable.Columns
			' ActualCostID must stay first in this list, because the primary key below is taken
			' from Columns(0).
			.AddRange(New DataColumn() {dcActualCostID, dcInvoiceNumber, dcAccountNumber, dcDescription, dcActualCostDate, dcActualCost, _
										dcEditDate, dcEditedBy, _
										dcProjectID, dcBandID, dcTaskID _
									   })
		End With

		' create primary key
		pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}
	End Sub

	''' <summary>
	''' Add actual costs to the actual costs table
	''' </summary>
	''' <param name="pTask">Activity from which to get costs</param>
	''' <param name="pActualCosts">Actual costs to add. Updates object reference.</param>
	''' <param name="pTable">Table to which to add. Updates object reference.</param>
	''' <remarks></remarks>
	Public Sub AddActualCosts(ByVal pTask As cTask, ByRef pActualCosts As colActualCosts, ByVal pTable As DataTable)

		' Validate the activity
		If pTask Is Nothing Then Exit Sub

		' Validate the table to add to
		If pTable Is Nothing Then Exit Sub

		' cycle through all of the actual costs
		For Each actcost As cActualCost In pTask.ActualCosts.ActualCostList

			With actcost
				' create the record for each actual cost
				Dim newRow As DataRow = pTable.NewRow()

				' set column values
				newRow.Item("ActualCostID") = .ID
				' ActualCost is a Single column, which holds about seven significant digits, so
				' 12345678.9 is stored as 12345679.
				newRow.Item("ActualCost") = .ActualCost
				newRow.Item("ActualCostDate") = .CostDate
				newRow.Item("InvoiceNumber") = .InvoiceNumber
				newRow.Item("AccountNumber") = .AccountNumber
				newRow.Item("Description") = .Description
				newRow.Item("EditDate") = .EditDate
				newRow.Item("EditedBy") = .EditedBy
				' mProject is read for every row, so the project given to the constructor must not
				' be Nothing unless the cost list is empty.
				newRow.Item("ProjectID") = mProject.ID
				' Only TaskID is set and BandID stays DBNull. That is what marks an activity cost
				' row apart from a band cost row.
				newRow.Item("TaskID") = pTask.ID

				' add the row to the table
				pTable.Rows.Add(newRow)
			End With
		Next actcost
	End Sub

	''' <summary>
	''' Add actual costs to a table
	''' </summary>
	''' <param name="pBand">Band from which to get costs</param>
	''' <param name="pTable">Table to which to add. Updates object reference.</param>
	''' <remarks></remarks>
	Public Sub AddActualCosts(ByVal pBand As cBand, ByRef pTable As DataTable)

		' Validate the band
		If pBand Is Nothing Then Exit Sub

		' Validate the table to add to
		If pTable Is Nothing Then Exit Sub

		' cycle through all of the actual costs
		For Each actcost As cActualCost In pBand.ActualCosts.ActualCostList

			With actcost
				' create the record for each actual cost
				Dim newRow As DataRow = pTable.NewRow()

				' set column values
				newRow.Item("ActualCostID") = .ID
				newRow.Item("ActualCost") = .ActualCost
				newRow.Item("ActualCostDate") = .CostDate
				newRow.Item("InvoiceNumber") = .InvoiceNumber
				newRow.Item("AccountNumber") = .AccountNumber
				newRow.Item("Description") = .Description
				newRow.Item("EditDate") = .EditDate
				newRow.Item("EditedBy") = .EditedBy
				newRow.Item("ProjectID") = mProject.ID
				' Only BandID is set and TaskID stays DBNull, the reverse of the activity
				' overload.
				newRow.Item("BandID") = pBand.ID

				' add the row to the table
				pTable.Rows.Add(newRow)
			End With
		Next actcost
	End Sub

	#End Region

End Class
