''' <summary>
''' Builds an ADO.NET DataTable for reporting, holding one row per band in a band collection. The
''' constructor stores the collection. InitializeData then names the table (default "Bands") and
''' calls CreateTableBands to define the columns, with BandID as the primary key. It finishes with
''' AddBands, which copies each band's schedule, count, value and accounting figures into a new row.
''' The finished table is read through TableBands. AddBands is public, so callers can append further
''' bands to this or any table built with the same columns, but a BandID already present makes
''' Rows.Add throw.
''' </summary>
Public Class cDataTableBands

	#Region "Members"
	''' <summary>
	''' Collection of bands
	''' </summary>
	''' <remarks></remarks>
	Private mBands As colBands

	''' <summary>
	''' Table of bands
	''' </summary>
	''' <remarks></remarks>
	Private mTableBands As DataTable
	#End Region

	#Region "Initialization"
	''' <summary>
	''' Create and initialize an instance for used in HTML reporting of band structures of a project
	''' </summary>
	''' <param name="pBands">Collection of bands to be reported on</param>
	''' <param name="pTableName">Optional name of the table</param>
	''' <remarks></remarks>
	Public Sub New(ByVal pBands As colBands, ByVal pTableName As String)

		' create internal copies
		mBands = pBands

		' Initialize the table name and data
		InitializeData(pTableName)
	End Sub

	''' <summary>
	''' Table of the bands
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public ReadOnly Property TableBands() As DataTable
		Get
			' Returns the table instance built in the constructor, so rows a caller later adds
			' with AddBands on this same table appear here too.
			TableBands = mTableBands
		End Get
	End Property

	''' <summary>
	''' Create the table of bands
	''' </summary>
	''' <param name="pTableName">Optional name for the table</param>
	''' <remarks></remarks>
	Private Sub InitializeData(ByVal pTableName As String)

		' Initialize table name if not specified
		If pTableName = "" Then pTableName = "Bands"

		' Initialize the table
		mTableBands = New DataTable(pTableName)

		' create the columns
		CreateTableBands(mTableBands)

		' Create the table and add bands 
		AddBands(mBands, mTableBands)
	End Sub
	#End Region

	#Region "Functions"
	''' <summary>
	''' Create the table of bands
	''' </summary>
	''' <param name="pTable"></param>
	''' <remarks></remarks>
	Private Sub CreateTableBands(ByRef pTable As DataTable)

		' setup primary key
		Dim dcBandsID As New DataColumn("BandID", GetType(Long))

		' setup columns
		Dim dcBandName As New DataColumn("BandName", GetType(String))
		' Band and property identifiers are kept as strings, not Guid values, so they compare and
		' display as plain text in the report.
		Dim dcGUID As New DataColumn("GUID", GetType(String))
		Dim dcLevel As New DataColumn("Level", GetType(Integer))
		Dim dcPropertyGUID As New DataColumn("PropertyGUID", GetType(String))
		' Filled from the ID of the band's chart row.
		Dim dcRowID As New DataColumn("RowID", GetType(Long))

		' Start and Finish are declared non-nullable below, so every band passed to AddBands must
		' supply both dates or Rows.Add throws a NoNullAllowedException.
		Dim dcSpanStart As New DataColumn("Start", GetType(DateTime))
		Dim dcSpanFinish As New DataColumn("Finish", GetType(DateTime))
		' SpanDays and WorkDays are filled from different band members, so the two counts can
		' differ for the same band.
		Dim dcSpanDays As New DataColumn("SpanDays", GetType(Integer))
		Dim dcWorkingDays As New DataColumn("WorkDays", GetType(Integer))
		' Tasks, SubBands and Notes hold counts of items, not IDs; each stays DBNull when the
		' band's matching collection is Nothing, and is 0 when the collection exists but is empty.
		Dim dcActivities As New DataColumn("Tasks", GetType(Integer))
		Dim dcSubBands As New DataColumn("SubBands", GetType(Integer))
		Dim dcNotes As New DataColumn("Notes", GetType(Integer))
		' Holds the parent band's ID and stays DBNull for a band whose ParentBand is Nothing.
		Dim dcParentBandID As New DataColumn("ParentBandID", GetType(Long))

		' All value and cost columns are Single, giving about seven significant digits; for
		' example a figure of 12345678.9 is stored as 12345679.
		Dim dcPlannedBandValue As New DataColumn("PlannedBandValue", GetType(Single))
		Dim dcEarnedBandValue As New DataColumn("EarnedBandValue", GetType(Single))
		Dim dcActualBandCost As New DataColumn("ActualBandCost", GetType(Single))

		' Each group of three follows the same planned, earned, actual pattern, here for the
		' band's activities rather than the band itself.
		Dim dcPlannedTasksValue As New DataColumn("PlannedTasksValue", GetType(Single))
		Dim dcEarnedTasksValue As New DataColumn("EarnedTasksValue", GetType(Single))
		Dim dcActualTasksCost As New DataColumn("ActualTasksCost", GetType(Single))

		' Resource-based figures for the band, kept apart from the plain band figures above.
		Dim dcPlannedBandResourceValue As New DataColumn("PlannedBandResourceValue", GetType(Single))
		Dim dcEarnedBandResourceValue As New DataColumn("EarnedBandResourceValue", GetType(Single))
		Dim dcActualBandResourceCost As New DataColumn("ActualBandResourceCost", GetType(Single))

		Dim dcPlannedTasksResourceValue As New DataColumn("PlannedTasksResourceValue", GetType(Single))
		Dim dcEarnedTasksResourceValue As New DataColumn("EarnedTasksResourceValue", GetType(Single))
		Dim dcActualTasksResourceCost As New DataColumn("ActualTasksResourceCost", GetType(Single))

		' Figures rolled in from sub-bands, alongside the band's own and its activities' figures.
		Dim dcPlannedSubBandsValue As New DataColumn("PlannedSubBandsValue", GetType(Single))
		Dim dcEarnedSubBandsValue As New DataColumn("EarnedSubBandsValue", GetType(Single))
		Dim dcActualSubBandsCost As New DataColumn("ActualSubBandsCost", GetType(Single))

		' Total figures are copied from the band as given; no column here adds up the other
		' groups.
		Dim dcPlannedTotalValue As New DataColumn("PlannedTotalValue", GetType(Single))
		Dim dcEarnedTotalValue As New DataColumn("EarnedTotalValue", GetType(Single))
		Dim dcActualTotalCost As New DataColumn("ActualTotalCost", GetType(Single))

		' The accrual and accounting methods are each stored twice: once as an integer code and
		' once as a display name.
		Dim dcAccrualMethod As New DataColumn("AccrualMethod", GetType(Integer))
		Dim dcAccrualMethodName As New DataColumn("AccrualMethodName", GetType(String))
		Dim dcAccountingMethod As New DataColumn("AccountingMethod", GetType(Integer))
		Dim dcAccountingMethodName As New DataColumn("AccountingMethodName", GetType(String))
		Dim dcAccrualDate As New DataColumn("AccrualDate", GetType(Date))
		Dim dcPercentComplete As New DataColumn("PercentComplete", GetType(Single))
		Dim dcWbsID As New DataColumn("WbsID", GetType(Long))
		Dim dcWbsName As New DataColumn("WbsName", GetType(String))

		' Filled from the ID of the band's own project, so bands from several projects can share
		' one table.
		Dim dcProjectID As New DataColumn("ProjectID", GetType(Long))

		' define the columns
		dcBandsID.ReadOnly = True
		' DataColumn.ReadOnly only blocks changes once a row has been added to the table, which is
		' why AddBands can still set these values on the detached row returned by NewRow.
		dcBandsID.Caption = "Band #"
		dcBandsID.AllowDBNull = False
		' Unique plus the primary key set at the end means a collection holding two bands with the
		' same ID makes Rows.Add throw a ConstraintException part way through AddBands, keeping
		' the rows added before it.
		dcBandsID.Unique = True
		dcBandsID.AutoIncrement = False

		dcBandName.Caption = "Band Name"
		dcBandName.ReadOnly = False
		' A band name is required, unlike most other columns here, which accept DBNull.
		dcBandName.AllowDBNull = False
		dcBandName.Unique = False

		dcGUID.Caption = "Band GUID"
		dcGUID.ReadOnly = True
		dcGUID.AllowDBNull = True
		dcGUID.Unique = False

		dcLevel.Caption = "Level"
		dcLevel.ReadOnly = False
		dcLevel.AllowDBNull = True
		dcLevel.Unique = False

		dcPropertyGUID.ReadOnly = True
		dcPropertyGUID.Caption = "Property GUID"
		dcPropertyGUID.AllowDBNull = True
		dcPropertyGUID.Unique = False
		dcPropertyGUID.AutoIncrement = False

		dcRowID.ReadOnly = True
		dcRowID.Caption = "RowID"
		dcRowID.AllowDBNull = True
		dcRowID.Unique = False
		dcRowID.AutoIncrement = False

		' Start and Finish are locked after the row is added, but unlike most columns they may not
		' be left empty.
		dcSpanStart.ReadOnly = True
		dcSpanStart.Caption = "Start"
		dcSpanStart.AllowDBNull = False
		dcSpanStart.Unique = False
		dcSpanStart.AutoIncrement = False

		dcSpanFinish.ReadOnly = True
		dcSpanFinish.Caption = "Finish"
		dcSpanFinish.AllowDBNull = False
		dcSpanFinish.Unique = False
		dcSpanFinish.AutoIncrement = False

		dcSpanDays.ReadOnly = True
		dcSpanDays.Caption = "Span Days"
		dcSpanDays.AllowDBNull = True
		dcSpanDays.Unique = False
		dcSpanDays.AutoIncrement = False

		dcWorkingDays.ReadOnly = True
		dcWorkingDays.Caption = "Work Days"
		dcWorkingDays.AllowDBNull = True
		dcWorkingDays.Unique = False
		dcWorkingDays.AutoIncrement = False

		dcActivities.ReadOnly = True
		dcActivities.Caption = "# Activities"
		dcActivities.AllowDBNull = True
		dcActivities.Unique = False
		dcActivities.AutoIncrement = False

		dcSubBands.ReadOnly = True
		dcSubBands.Caption = "# Sub-Bands"
		dcSubBands.AllowDBNull = True
		dcSubBands.Unique = False
		dcSubBands.AutoIncrement = False

		dcNotes.ReadOnly = True
		dcNotes.Caption = "# Notes"
		dcNotes.AllowDBNull = True
		dcNotes.Unique = False
		dcNotes.AutoIncrement = False

		dcParentBandID.ReadOnly = True
		dcParentBandID.Caption = "Parent Band #"
		dcParentBandID.AllowDBNull = True
		dcParentBandID.Unique = False
		dcParentBandID.AutoIncrement = False

		' PlannedBandValue, ActualBandCost and the method, date, percent and WBS columns are left
		' editable; all other value columns are read-only once the row is in the table.
		dcPlannedBandValue.ReadOnly = False
		dcPlannedBandValue.Caption = "Planned Band Value"
		dcPlannedBandValue.AllowDBNull = True
		dcPlannedBandValue.Unique = False
		dcPlannedBandValue.AutoIncrement = False

		dcEarnedBandValue.ReadOnly = True
		dcEarnedBandValue.Caption = "Earned Band Value"
		dcEarnedBandValue.AllowDBNull = True
		dcEarnedBandValue.Unique = False
		dcEarnedBandValue.AutoIncrement = False

		dcActualBandCost.ReadOnly = False
		dcActualBandCost.Caption = "Actual Band Cost"
		dcActualBandCost.AllowDBNull = True
		dcActualBandCost.Unique = False
		dcActualBandCost.AutoIncrement = False

		dcPlannedTasksValue.ReadOnly = True
		dcPlannedTasksValue.Caption = "Planned Activities Value"
		dcPlannedTasksValue.AllowDBNull = True
		dcPlannedTasksValue.Unique = False
		dcPlannedTasksValue.AutoIncrement = False

		dcEarnedTasksValue.ReadOnly = True
		dcEarnedTasksValue.Caption = "Earned Activities Value"
		dcEarnedTasksValue.AllowDBNull = True
		dcEarnedTasksValue.Unique = False
		dcEarnedTasksValue.AutoIncrement = False

		dcActualTasksCost.ReadOnly = True
		dcActualTasksCost.Caption = "Actual Activities Cost"
		dcActualTasksCost.AllowDBNull = True
		dcActualTasksCost.Unique = False
		dcActualTasksCost.AutoIncrement = False

		dcPlannedBandResourceValue.ReadOnly = True
		dcPlannedBandResourceValue.Caption = "Planned Band Resource Value"
		dcPlannedBandResourceValue.AllowDBNull = True
		dcPlannedBandResourceValue.Unique = False
		dcPlannedBandResourceValue.AutoIncrement = False

		dcEarnedBandResourceValue.ReadOnly = True
		dcEarnedBandResourceValue.Caption = "Earned Band Resourse Value"
		dcEarnedBandResourceValue.AllowDBNull = True
		dcEarnedBandResourceValue.Unique = False
		dcEarnedBandResourceValue.AutoIncrement = False

		dcActualBandResourceCost.ReadOnly = True
		dcActualBandResourceCost.Caption = "Actual Band Resource Cost"
		dcActualBandResourceCost.AllowDBNull = True
		dcActualBandResourceCost.Unique = False
		dcActualBandResourceCost.AutoIncrement = False

		dcPlannedTasksResourceValue.ReadOnly = True
		dcPlannedTasksResourceValue.Caption = "Planned Activity Resource Value"
		dcPlannedTasksResourceValue.AllowDBNull = True
		dcPlannedTasksResourceValue.Unique = False
		dcPlannedTasksResourceValue.AutoIncrement = False

		dcEarnedTasksResourceValue.ReadOnly = True
		dcEarnedTasksResourceValue.Caption = "Earned Activity Resourse Value"
		dcEarnedTasksResourceValue.AllowDBNull = True
		dcEarnedTasksResourceValue.Unique = False
		dcEarnedTasksResourceValue.AutoIncrement = False

		dcActualTasksResourceCost.ReadOnly = True
		dcActualTasksResourceCost.Caption = "Actual Activity Resource Cost"
		dcActualTasksResourceCost.AllowDBNull = True
		dcActualTasksResourceCost.Unique = False
		dcActualTasksResourceCost.AutoIncrement = False

		dcPlannedSubBandsValue.ReadOnly = True
		dcPlannedSubBandsValue.Caption = "Planned SubBands Value"
		dcPlannedSubBandsValue.AllowDBNull = True
		dcPlannedSubBandsValue.Unique = False
		dcPlannedSubBandsValue.AutoIncrement = False

		dcEarnedSubBandsValue.ReadOnly = True
		dcEarnedSubBandsValue.Caption = "Earned SubBands Value"
		dcEarnedSubBandsValue.AllowDBNull = True
		dcEarnedSubBandsValue.Unique = False
		dcEarnedSubBandsValue.AutoIncrement = False

		dcActualSubBandsCost.ReadOnly = True
		dcActualSubBandsCost.Caption = "Actual SubBands Cost"
		dcActualSubBandsCost.AllowDBNull = True
		dcActualSubBandsCost.Unique = False
		dcActualSubBandsCost.AutoIncrement = False

		dcPlannedTotalValue.ReadOnly = True
		dcPlannedTotalValue.Caption = "Planned Total Value"
		dcPlannedTotalValue.AllowDBNull = True
		dcPlannedTotalValue.Unique = False
		dcPlannedTotalValue.AutoIncrement = False

		dcEarnedTotalValue.ReadOnly = True
		dcEarnedTotalValue.Caption = "Earned Total Value"
		dcEarnedTotalValue.AllowDBNull = True
		dcEarnedTotalValue.Unique = False
		dcEarnedTotalValue.AutoIncrement = False

		dcActualTotalCost.ReadOnly = True
		dcActualTotalCost.Caption = "Actual Total Cost"
		dcActualTotalCost.AllowDBNull = True
		dcActualTotalCost.Unique = False
		dcActualTotalCost.AutoIncrement = False

		' The code column and the name column share the caption "Accrual Method", so a grid that
		' shows captions will show two headers with the same text; the accounting pair below does
		' the same.
		dcAccrualMethod.ReadOnly = False
		dcAccrualMethod.Caption = "Accrual Method"
		dcAccrualMethod.AllowDBNull = True
		dcAccrualMethod.Unique = False
		dcAccrualMethod.AutoIncrement = False

		dcAccrualMethodName.Caption = "Accrual Method"
		dcAccrualMethodName.ReadOnly = False
		dcAccrualMethodName.AllowDBNull = True
		dcAccrualMethodName.Unique = False

		dcAccountingMethod.ReadOnly = False
		dcAccountingMethod.Caption = "Accounting Method"
		dcAccountingMethod.AllowDBNull = True
		dcAccountingMethod.Unique = False
		dcAccountingMethod.AutoIncrement = False

		dcAccountingMethodName.Caption = "Accounting Method"
		dcAccountingMethodName.ReadOnly = False
		dcAccountingMethodName.AllowDBNull = True
		dcAccountingMethodName.Unique = False

		dcAccrualDate.ReadOnly = False
		dcAccrualDate.Caption = "Accrual Date"
		dcAccrualDate.AllowDBNull = True
		dcAccrualDate.Unique = False
		dcAccrualDate.AutoIncrement = False

		' Percent complete is editable, matching the editable planned value and actual cost
		' columns.
		dcPercentComplete.ReadOnly = False
		dcPercentComplete.Caption = "% Complete"
		dcPercentComplete.AllowDBNull = True
		dcPercentComplete.Unique = False
		dcPercentComplete.AutoIncrement = False

		dcWbsID.ReadOnly = False
		dcWbsID.Caption = "WBS#"
		dcWbsID.AllowDBNull = True
		dcWbsID.Unique = False
		dcWbsID.AutoIncrement = False

		dcWbsName.Caption = "WBS Name"
		dcWbsName.ReadOnly = False
		dcWbsName.AllowDBNull = True
		dcWbsName.Unique = False

		dcProjectID.ReadOnly = True
		dcProjectID.Caption = "Proj #"
		dcProjectID.AllowDBNull = True
		dcProjectID.Unique = False
		dcProjectID.AutoIncrement = False

		' create columns
		With pTable.Columns
			' The order in this array sets the column positions in the table, which differs from
			' the declaration order above. BandID must stay first because the primary key is taken
			' from Columns(0).
			.AddRange(New DataColumn() {dcBandsID, dcBandName, dcSpanStart, dcSpanFinish, dcSpanDays, dcWorkingDays, dcPercentComplete, _
										dcPlannedBandValue, dcEarnedBandValue, dcActualBandCost, _
										dcPlannedTasksValue, dcEarnedTasksValue, dcActualTasksCost, _
										dcPlannedBandResourceValue, dcEarnedBandResourceValue, dcActualBandResourceCost, _
										dcPlannedTasksResourceValue, dcEarnedTasksResourceValue, dcActualTasksResourceCost, _
										dcPlannedSubBandsValue, dcEarnedSubBandsValue, dcActualSubBandsCost, _
										dcPlannedTotalValue, dcEarnedTotalValue, dcActualTotalCost, _
										dcAccrualMethod, dcAccrualMethodName, dcAccrualDate, _
										dcAccountingMethod, dcAccountingMethodName, _
										dcWbsID, dcWbsName, _
										dcGUID, dcLevel, dcPropertyGUID, dcRowID, _
										dcActivities, dcSubBands, dcNotes, dcParentBandID, _
										dcProjectID _
									   })
		End With

		' create primary key
		pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}
	End Sub

	''' <summary>
	''' Add bands to the bands table
	''' </summary>
	''' <param name="pBands">Bands to add. Updates object reference.</param>
	''' <param name="pTable">Table to which to add. Updates object reference.</param>
	''' <remarks></remarks>
	Public Sub AddBands(ByRef pBands As colBands, ByRef pTable As DataTable)

		' Validate the collection of bands
		If pBands Is Nothing Then Exit Sub

		' Validate the table to add to
		If pTable Is Nothing Then Exit Sub

		' cycle through all of the bands
		For Each band As cBand In pBands.BandList

			' create the record for each band
			Dim newRow As DataRow = pTable.NewRow()
			' All values are set on the detached row before Rows.Add, so read-only columns accept
			' them and the not-null and unique checks run only once, at Add.
			With band

				' set column values
				newRow.Item("BandID") = .ID
				' Name, Start and Finish feed non-nullable columns, so a missing value here
				' surfaces as an exception at Rows.Add rather than at this line.
				newRow.Item("BandName") = .Name
				newRow.Item("GUID") = .globalID
				newRow.Item("Level") = .Level
				' ChartRow is dereferenced with no Nothing check, unlike the collections below, so
				' every band passed in needs a chart row.
				newRow.Item("RowID") = .ChartRow.ID
				newRow.Item("Start") = .SpanStart
				newRow.Item("Finish") = .SpanEnd
				newRow.Item("SpanDays") = .SpanDays
				' WorkDays comes from DurationDays(True) rather than SpanDays, which is why the
				' two day columns are filled separately.
				newRow.Item("WorkDays") = .DurationDays(True)
				' Each count is written only when its collection exists, leaving DBNull otherwise;
				' a band with an empty Tasks collection therefore shows 0, not a blank.
				If Not .Tasks Is Nothing Then newRow.Item("Tasks") = .Tasks.Count
				If Not .SubBands Is Nothing Then newRow.Item("SubBands") = .SubBands.Count
				If Not .BandNotes Is Nothing Then newRow.Item("Notes") = .BandNotes.Count
				' Without a parent band the ParentBandID cell is left unset and stays DBNull.
				If Not .ParentBand Is Nothing Then
					newRow.Item("ParentBandID") = .ParentBand.ID
				End If
				' These eighteen value and cost members are copied one to one into the Single
				' columns, so any Double or Decimal figure on the band loses precision on
				' assignment.
				newRow.Item("PlannedBandValue") = .PlannedBandValue
				newRow.Item("EarnedBandValue") = .EarnedBandValue
				newRow.Item("ActualBandCost") = .ActualBandCost
				newRow.Item("PlannedTasksValue") = .PlannedTasksValue
				newRow.Item("EarnedTasksValue") = .EarnedTasksValue
				newRow.Item("ActualTasksCost") = .ActualTasksCost
				newRow.Item("PlannedBandResourceValue") = .PlannedBandResourceValue
				newRow.Item("EarnedBandResourceValue") = .EarnedBandResourceValue
				newRow.Item("ActualBandResourceCost") = .ActualBandResourceCost
				newRow.Item("PlannedTasksResourceValue") = .PlannedTasksResourceValue
				newRow.Item("EarnedTasksResourceValue") = .EarnedTasksResourceValue
				newRow.Item("ActualTasksResourceCost") = .ActualTasksResourceCost
				newRow.Item("PlannedSubBandsValue") = .PlannedSubBandsValue
				newRow.Item("EarnedSubBandsValue") = .EarnedSubBandsValue
				newRow.Item("ActualSubBandsCost") = .ActualSubBandsCost
				' The totals are read from the band, not recomputed from the columns above, so
				' they match whatever the band itself reports.
				newRow.Item("PlannedTotalValue") = .PlannedTotalValue
				newRow.Item("EarnedTotalValue") = .EarnedTotalValue
				newRow.Item("ActualTotalCost") = .ActualTotalCost
				' PercentComplete is called with False; its result goes into the editable Single
				' column.
				newRow.Item("PercentComplete") = .PercentComplete(False)
				' The integer code is written here, and the matching name is written separately
				' below, so the code and name columns each take their own member of the band.
				newRow.Item("AccountingMethod") = .AccountingMethod
				newRow.Item("AccrualMethod") = .AccrualMethod
				newRow.Item("AccountingMethodName") = .AccountingMethodName
				newRow.Item("AccrualMethodName") = .AccrualMethodName()
				' AccrualDate feeds a nullable Date column, and it is the only date column besides
				' Start and Finish.
				newRow.Item("AccrualDate") = .AccrualDate
				' Only the WBS name is filled from the band.
				newRow.Item("WbsName") = .WbsName
				' ProjectID comes from the band's Project, so every band in the collection needs a
				' non-Nothing project or this line throws.
				newRow.Item("ProjectID") = .Project.ID

			End With

			' add the row to the table
			pTable.Rows.Add(newRow)

		Next band
	End Sub

	#End Region

End Class
