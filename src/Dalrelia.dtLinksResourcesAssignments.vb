''' <summary>
''' Builds one DataTable of schedule links when constructed. AddLinks is public and can append more
''' links to any table built with these columns.
''' </summary>
Public Class cDataTableLinks

	#Region "Members"
	''' <summary>
	''' Collection of links
	''' </summary>
	''' <remarks></remarks>
	Private mLinks As colRelationships

	''' <summary>
	''' Table for links
	''' </summary>
	''' <remarks></remarks>
	Private mTableLinks As DataTable

	''' <summary>
	''' Units of lag
	''' </summary>
	''' <remarks></remarks>
	Private mLagUnits As DalreliaGeneral.eRelationUnits
	#End Region

	#Region "Initialization"
	''' <summary>
	''' Create and initialize an instance for used in reporting of links
	''' </summary>
	''' <param name="pLinks">Collection of links</param>
	''' <param name="pTableName">Optional name of the table</param>
	''' <remarks></remarks>
	Public Sub New(ByVal pLinks As colRelationships, ByVal pTableName As String, Optional ByVal pLinkLagUnits As DalreliaGeneral.eRelationUnits = DalreliaGeneral.eRelationUnits.Minutes)

		' Setup values from the project
		mLinks = pLinks
		' Only Days changes the lag. Every other unit, including the default Minutes, copies
		' RelationshipLag as it is.
		mLagUnits = pLinkLagUnits

		'  Initialize the table name and data
		InitializeData(pTableName)
	End Sub

	''' <summary>
	''' Table of the links
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public ReadOnly Property TableLinks() As DataTable
		Get
			TableLinks = mTableLinks
		End Get
	End Property

	''' <summary>
	''' Create the table to use in reporting of links
	''' </summary>
	''' <param name="pTableName">Optional name of the table</param>
	''' <remarks></remarks>
	Private Sub InitializeData(ByVal pTableName As String)

		' Initialize table name if not specified
		If pTableName = "" Then pTableName = "Links"

		' Initialize the table
		mTableLinks = New DataTable(pTableName)

		' create the columns
		CreateTableLinks(mTableLinks)

		' Add the links
		AddLinks(mLinks, mTableLinks)

	End Sub
	#End Region

	#Region "Functions"
	''' <summary>
	''' Create the table of links
	''' </summary>
	''' <param name="pTable"></param>
	''' <remarks></remarks>
	Private Sub CreateTableLinks(ByRef pTable As DataTable)

		' setup primary key
		Dim dcLinkID As New DataColumn("LinkID", GetType(String))

		' setup columns
		Dim dcGUID As New DataColumn("GUID", GetType(String))

		Dim dcPredID As New DataColumn("PredID", GetType(Long))
		Dim dcPredGUID As New DataColumn("PredGUID", GetType(String))
		Dim dcPredActivityID As New DataColumn("PredActID", GetType(String))

		Dim dcSuccID As New DataColumn("SuccID", GetType(Long))
		Dim dcSuccGUID As New DataColumn("SuccGUID", GetType(String))
		Dim dcSuccActivityID As New DataColumn("SuccActID", GetType(String))

		Dim dcLinkType As New DataColumn("LinkType", GetType(String))
		Dim dcLinkLag As New DataColumn("LinkLag", GetType(Long))

		Dim dcProjectID As New DataColumn("ProjectID", GetType(Long))

		' define the columns
		dcLinkID.ReadOnly = True
		dcLinkID.Caption = "Link #"
		dcLinkID.AllowDBNull = False
		' LinkID is Unique and also the primary key, so a second link with the same ID makes
		' Rows.Add throw a ConstraintException. Rows added before it stay in the table. LinkID is
		' a String column while PredID and SuccID are Long, so link IDs are compared as text.
		dcLinkID.Unique = True
		dcLinkID.AutoIncrement = False

		dcGUID.Caption = "Link GUID"
		dcGUID.ReadOnly = True
		dcGUID.AllowDBNull = True
		dcGUID.Unique = False

		dcPredID.Caption = "Pred ID"
		dcPredID.ReadOnly = True
		dcPredID.AllowDBNull = False
		dcPredID.Unique = False

		dcPredGUID.Caption = "Pred GUID"
		dcPredGUID.ReadOnly = True
		dcPredGUID.AllowDBNull = True
		dcPredGUID.Unique = False

		dcPredActivityID.Caption = "Pred ActID"
		dcPredActivityID.ReadOnly = True
		dcPredActivityID.AllowDBNull = True
		dcPredActivityID.Unique = False

		dcSuccID.ReadOnly = True
		dcSuccID.Caption = "Succ ID"
		dcSuccID.AllowDBNull = True
		dcSuccID.Unique = False
		dcSuccID.AutoIncrement = False

		dcSuccGUID.ReadOnly = True
		dcSuccGUID.Caption = "Succ GUID"
		dcSuccGUID.AllowDBNull = True
		dcSuccGUID.Unique = False
		dcSuccGUID.AutoIncrement = False

		dcSuccActivityID.ReadOnly = True
		dcSuccActivityID.Caption = "Succ ActID"
		dcSuccActivityID.AllowDBNull = True
		dcSuccActivityID.Unique = False
		dcSuccActivityID.AutoIncrement = False

		dcLinkType.ReadOnly = True
		dcLinkType.Caption = "Type"
		dcLinkType.AllowDBNull = True
		dcLinkType.Unique = False
		dcLinkType.AutoIncrement = False

		dcLinkLag.ReadOnly = True
		dcLinkLag.Caption = "Lag"
		dcLinkLag.AllowDBNull = True
		dcLinkLag.Unique = False
		dcLinkLag.AutoIncrement = False

		dcProjectID.ReadOnly = True
		dcProjectID.Caption = "Proj #"
		dcProjectID.AllowDBNull = True
		dcProjectID.Unique = False
		dcProjectID.AutoIncrement = False

		' create columns
		With pTable.Columns
			' LinkID must stay first in this list, because the primary key below is taken from
			' Columns(0), not by name.
			.AddRange(New DataColumn() {dcLinkID, _
										dcPredID, dcSuccID, dcLinkType, dcLinkLag, dcPredActivityID, dcSuccActivityID, _
										dcGUID, dcPredGUID, dcSuccGUID, _
										dcProjectID
									   })
		End With

		' create primary key
		pTable.PrimaryKey = New DataColumn() {pTable.Columns(0)}
	End Sub

	''' <summary>
	''' Add links to the links table
	''' </summary>
	''' <param name="pLinks">Links to add. Updates object reference.</param>
	''' <param name="pTable">Table to which to add. Updates object reference.</param>
	''' <remarks></remarks>
	Public Sub AddLinks(ByRef pLinks As colRelationships, ByRef pTable As DataTable)

		' Validate the collection of links
		If pLinks Is Nothing Then Exit Sub

		' Validate the table to add to
		If pTable Is Nothing Then Exit Sub

		' cycle through all of the links
		For Each link As cRelationship In pLinks.RelationsList

			' create the record for each link
			Dim newRow As DataRow = pTable.NewRow()
			With link

				' set column values
				newRow.Item("LinkID") = .ID
				' The ReadOnly columns can still be filled here because the row is not yet in the
				' table. After Rows.Add these cells can no longer be changed.
				newRow.Item("GUID") = .globalID
				newRow.Item("PredID") = .PredecessorID
				' Without a predecessor object, the GUID and activity ID stay DBNull while PredID
				' is still written. A PredID value alone does not show that the predecessor object
				' was present.
				If Not .Predecessor Is Nothing Then
					newRow.Item("PredGUID") = .Predecessor.globalID
					newRow.Item("PredActID") = .Predecessor.ActivityID
				End If
				newRow.Item("SuccID") = .SuccessorID
				If Not .Successor Is Nothing Then
					newRow.Item("SuccGUID") = .Successor.globalID
					newRow.Item("SuccActID") = .Successor.ActivityID
				End If
				newRow.Item("LinkType") = .RelationShipTypeName
				If mLagUnits = DalreliaGeneral.eRelationUnits.Days Then
					' LinkLag is a Long column, so the day count is rounded to a whole number when
					' assigned. A lag of one and a half working days is stored as 2.
					newRow.Item("LinkLag") = .RelationshipLag / conWorkMinutesPerDay
				Else
					newRow.Item("LinkLag") = .RelationshipLag
				End If
				' Project is read without a check, so every link must belong to a project or the
				' loop stops with a NullReferenceException.
				newRow.Item("ProjectID") = .Project.ID

			End With

			' add the row to the table
			pTable.Rows.Add(newRow)

		Next link
	End Sub

	#End Region

End Class
