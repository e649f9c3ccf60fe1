' Imports a workbook of up to four worksheets (Categories, Resources, BandAssignments,
' ActivityAssignments) into a project's resource categories, resources, bands, activities and
' resource assignments, and writes a workbook that holds those four sheets with their header rows.
' ReadExcelResourceDataSet chooses a Jet or ACE connection string from the file extension and
' lists the worksheets from the connection schema. It then calls the sheet readers in a fixed
' order, so later sheets can find the categories and resources that earlier sheets created. Each
' reader fills a DataSet, opening and closing the shared connection around Fill, records which
' headers exist, and reads cells through typed helpers that turn blank or unexpected cells into 0
' or "". The module field oNewBandStartDay carries the start day for bands created on the fly
' between the two assignment readers and across imports, and problems are reported in message
' boxes instead of being raised to the caller.
Imports System.Data.Common

Module moduleExcelResources

    ''' <summary>
    ''' The reader and the writer get their connections from DbProviderFactories under the name
    ''' System.Data.OleDb; the provider this machine configures under that name is put in place first.
    ''' </summary>
    Sub New()
        ' A Sub New in a module is shared. It runs once, before the first member of the module is
        ' used, so neither an import nor an export can reach DbProviderFactories before this call
        ' has run.
        UseConfiguredOleDbProvider()
    End Sub

    ''' <summary>
    ''' Start day for the next band created during import. ReadBandAssignments resets it every time
    ''' it runs. ReadTaskAssignments sets it only while it is still Nothing or a day of another
    ''' project, so bands created from the activity sheet continue after those created from the
    ''' band sheet. The value is kept between imports into the same project. Each new band moves it
    ''' forward by ChartDefaultTaskDuration.Days + 1 workdays, so a 5-day default puts successive
    ''' new bands 6 workdays apart.
    ''' </summary>
    Private oNewBandStartDay As cCalendarDay = Nothing

#Region "Read Excel Workbook into Resource Structures"

    ''' <summary>
    ''' Entry point for an import. pFileName must end in .xls or .xlsx; any other ending shows a
    ''' message and imports nothing. Each of the four known sheets is read only if the workbook has
    ''' it. An exception from opening the connection, from the schema read, or from a reader's Fill
    ''' (which has no Catch of its own) lands in the Catch below and skips the sheets not yet read.
    ''' Cell-level errors are reported by the readers themselves.
    ''' </summary>
    Public Sub ReadExcelResourceDataSet(ByVal pProject As cDalreliaProject, ByVal pFileName As String)

        '   Connect using Jet (XLS) with the OLE DB data provider.
        Dim strConn2003 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + _
                                pFileName + _
                                ";Extended Properties=""Excel 8.0;HDR=YES;"""
        ' ACE is required for xlsx
        Dim strConn2007 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + _
                                pFileName + _
                                ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""
        ' Holds the last four characters of the file name, lower-cased. It chooses between the two
        ' connection strings built above.
        Dim strExtension As String

        '   Create a database connection using the DbProviderFactory.
        Dim cn As DbConnection = Nothing

        Dim cmdData As DbCommand = Nothing
        Dim schemaTable As DataTable
        Dim bTables As Boolean()
        Dim bHasName As Boolean = False
        Dim bHasParent As Boolean = False
        Dim myProviderFactory As DbProviderFactory = Nothing

        Try

            ' Connect using OleDb data provider.
            myProviderFactory = DbProviderFactories.GetFactory("System.Data.OleDb")
            ' The connection is created without a connection string. One is assigned below only
            ' once the extension is known, and the same connection object is then passed to every
            ' sheet reader.
            cn = myProviderFactory.CreateConnection()
            ' Right keeps the last four characters, so "Book.XLSX" gives "xlsx" and "Book.xls"
            ' gives ".xls". The dot is therefore part of the test only for the shorter extension.
            strExtension = Right(pFileName, 4).ToLower
            If strExtension = ".xls" Then
                ' Jet with "Excel 8.0" reads the older binary workbook format. HDR=YES makes the
                ' first row of each sheet supply the column names that the readers look up.
                cn.ConnectionString = strConn2003
            ElseIf strExtension = "xlsx" Then
                ' ACE with "Excel 12.0 Xml" is needed for .xlsx files. It uses the same HDR=YES
                ' header rule as the Jet string.
                cn.ConnectionString = strConn2007
            Else
                ' A name such as "data.csv" gives ".csv" and ends up here, before any connection
                ' is opened.
                MsgBox("Unknown File Type: " & strExtension, MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' TEST CONNECTION and read worksheet names, and column headers
            cn.Open()
            ' The "Tables" schema has one row per worksheet or named range, with the name in
            ' TABLE_NAME. Worksheet names carry a trailing "$", and GetTables matches on that
            ' form.
            schemaTable = cn.GetSchema("Tables")
            ' Closed at once, because each reader opens the connection itself around its Fill.
            ' Opening a connection that is already open throws.
            cn.Close()
            ' The result has four flags: 0 categories, 1 resources, 2 band assignments, 3 activity
            ' assignments.
            bTables = GetTables(schemaTable)

            ' Categories come first, so that ReadExcelCategory can find by name the categories and
            ' parents created from the Categories sheet.
            If bTables(0) Then ReadCategories(pProject, cn, myProviderFactory)

            ' Resources are read before both assignment sheets, so that GetResource finds them by
            ' ResourceName instead of creating duplicates in the first category.
            If bTables(1) Then ReadResources(pProject, cn, myProviderFactory)

            ' Band assignments come before activity assignments. ReadBandAssignments resets
            ' oNewBandStartDay, and ReadTaskAssignments keeps the value it leaves.
            If bTables(2) Then ReadBandAssignments(pProject, cn, myProviderFactory)

            If bTables(3) Then ReadTaskAssignments(pProject, cn, myProviderFactory)


            Exit Sub

        Catch ex As Exception

            If cn IsNot Nothing Then
                cn = Nothing
            End If
            ' Reached for failures outside the readers' own Try blocks, for example an unreadable
            ' file or a Fill that throws. Sheets read before the failure keep what they added.
            MsgBox("Connection Error:" + ex.Message, MsgBoxStyle.OkOnly)

        End Try

    End Sub

    ''' <summary>
    ''' Reads the Categories sheet. Each row with a non-blank CategoryName goes to AddCategory
    ''' together with its CategoryParent, so a child can be listed before or after its parent. Rows
    ''' with a blank name are skipped. Both columns are read by name from each row, so the sheet
    ''' needs a CategoryParent header too; without it the first non-blank row throws, and the Catch
    ''' at the end stops the read.
    ''' </summary>
    Private Sub ReadCategories(ByVal pProject As cDalreliaProject, ByVal pCn As DbConnection, ByVal pFactory As DbProviderFactory)

        Dim bCategoryName As Boolean = False
        Dim bCategoryParent As Boolean = False

        Dim cmdData As DbCommand = Nothing
        Dim adpt As DbDataAdapter
        Dim ds As DataSet
        Dim strMessage As String
        Dim catColl As colResourceCategories
        Dim myCategory As cResourceCategory
        Dim strCategoryName As String
        Dim strCategoryParent As String
        Dim myRow As DataRow
        Dim oDataTable As DataTable
        Dim vItem As Object
        Dim oColumn As DataColumn
        Dim strTemp As String

        '   Retrieve data from the Categories worksheet & verify column headers in worksheet
        cmdData = pFactory.CreateCommand()
        ' Jet and ACE address a worksheet as [Name$]. SELECT * returns every column, named from
        ' the header row because of HDR=YES.
        cmdData.CommandText = "SELECT * FROM [Categories$]"
        cmdData.Connection = pCn

        '   Fill a DataSet object with the data.
        '   Create adapter with SelectCommand, fill dataset with Fill method
        adpt = pFactory.CreateDataAdapter()
        adpt.SelectCommand = cmdData
        ds = New DataSet()
        ' The Finally closes the connection even when Fill throws, so the later readers can open
        ' it again. The exception itself still propagates to ReadExcelResourceDataSet.
        pCn.Open()
        Try
            adpt.Fill(ds)
        Finally
            pCn.Close()
        End Try
        ' Fill without a table name puts the sheet into a single table at index 0.
        oDataTable = ds.Tables.Item(0)

        ' Check worksheet column headers
        Try


            ' Records which headers exist; a missing CategoryName header leaves bCategoryName
            ' False.
            For Each oColumn In oDataTable.Columns

                If oColumn.ColumnName = "CategoryName" Then

                    bCategoryName = True

                ElseIf oColumn.ColumnName = "CategoryParent" Then

                    bCategoryParent = True

                End If
            Next
            strTemp = ""
            If Not bCategoryName Then
                strTemp = "Missing or Invalid name for CategoryName column header"
            End If

        Catch ex As Exception

            MsgBox("Unable to validate Resources worksheet column header names" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Exit Sub

        End Try

        Try

            ' The project's own collection is used when there is one, so rows add to the
            ' categories already in the project.
            catColl = pProject.ResourceCategories

            If catColl Is Nothing Then
                ' A new collection is stored on the project before any row is read, so the
                ' categories added below stay with the project and the later readers see them.
                catColl = New colResourceCategories(pProject)
                pProject.ResourceCategories = catColl
            End If

            '   Generate the rows
            For Each myRow In oDataTable.Rows

                ' A cell holding text is taken as is. A numeric cell, such as 12 read as a Double,
                ' becomes its text "12". DBNull and any other type, for example a date, give "".
                vItem = myRow("CategoryName")
                If TypeOf vItem Is DBNull Then 'unless allows nulls, each column in row is DBNull
                    strCategoryName = ""
                ElseIf TypeOf vItem Is String Then
                    strCategoryName = CType(vItem, String)
                ElseIf IsNumeric(vItem) Then
                    strCategoryName = CType(vItem, String)
                Else
                    strCategoryName = ""
                End If

                ' A blank name skips the row, including its CategoryParent.
                If strCategoryName <> "" Then

                    ' The same conversion as for the name. A blank parent makes AddCategory create
                    ' or keep a top-level category.
                    vItem = myRow("CategoryParent")
                    If TypeOf vItem Is DBNull Then 'unless allows nulls, each column in row is DBNull
                        strCategoryParent = ""
                    ElseIf TypeOf vItem Is String Then
                        strCategoryParent = CType(vItem, String)
                    ElseIf IsNumeric(vItem) Then
                        strCategoryParent = CType(vItem, String)
                    Else
                        strCategoryParent = ""
                    End If

                    '    Add a Category (categories & Parent can come in any order)
                    AddCategory(pProject, strCategoryName, catColl, strCategoryParent)

                End If

            Next

        Catch ex As Exception

            ' Ends the loop at the failing row. Categories from earlier rows stay in the project.
            MsgBox("Invalid Categories worksheet cell value" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Exit Sub

        End Try

    End Sub

    ''' <summary>
    ''' Reads the Resources sheet. Every row with a non-blank ResourceName creates a new cResource
    ''' in its category and in the project's resource list; no existing resource of that name is
    ''' looked up here. Optional columns are read only when their header exists, and a blank or
    ''' unrecognised cell leaves that property at the value the new cResource already has.
    ''' </summary>
    Private Sub ReadResources(ByVal pProject As cDalreliaProject, ByVal pCn As DbConnection, ByVal pFactory As DbProviderFactory)


        Dim bCategoryName As Boolean = False
        Dim bResourceName As Boolean = False
        Dim bResourceType As Boolean = False
        Dim bCostRate As Boolean = False
        Dim bCostInterval As Boolean = False
        Dim bWorkAmountPerDay As Boolean = False
        Dim bWorkUnits As Boolean = False
        Dim bQuantityUnits As Boolean = False
        Dim bAccountNumber As Boolean = False
        Dim bResourceColor As Boolean = False

        ' Read Excel with .Net


        '   Retrieve data from the worksheet & verify column headers in worksheet
        ' DataReader vs DataSet? Developer must know if row/column is missing from data
        Dim cmdData As DbCommand = Nothing
        cmdData = pFactory.CreateCommand()
        ' The sheet is addressed as [Resources$], and its column names come from the header row.
        cmdData.CommandText = "SELECT * FROM [Resources$]"
        cmdData.Connection = pCn

        ' DataAdapters bridge between disconnected dataset and datasource
        '   Fill a DataSet object with the data.
        '   Create adapter with SelectCommand, fill dataset with Fill method
        Dim adpt As DbDataAdapter
        Dim ds As DataSet
        adpt = pFactory.CreateDataAdapter()
        adpt.SelectCommand = cmdData

        ' Fill DataSet with Excel Data
        ds = New DataSet()
        ' Opened only for the Fill and closed in the Finally, so the connection is closed again
        ' for the next reader.
        pCn.Open()
        Try
            adpt.Fill(ds)
        Finally
            pCn.Close()
        End Try
        Dim oDataTable As DataTable = Nothing
        ' Fill creates one table at index 0 that holds every row of the sheet.
        oDataTable = ds.Tables.Item(0)


        ' Get Enumerator for Columns (headers) in column collection
        Dim strMessage As String
        Dim resourceCats As colResourceCategories
        Dim resources As colResources
        Dim myResource As cResource
        Dim myCategory As cResourceCategory
        Dim strResourceName As String
        Dim strCategoryName As String
        Dim myRow As DataRow
        Dim oColumn As DataColumn
        Dim strTemp As String

        ' Check worksheet column headers
        Try

            ' Uses the collections the project already holds, so rows add to the categories and
            ' resources that are already there.
            resourceCats = pProject.ResourceCategories
            resources = pProject.Resources
            If resourceCats Is Nothing Then resourceCats = New colResourceCategories(pProject)


            If resources Is Nothing Then resources = New colResources(pProject)


            ' Each flag set here gates a cell read further on. Indexing a DataRow by a column name
            ' the table lacks throws, so an absent optional column is skipped instead of read.
            For Each oColumn In oDataTable.Columns

                If oColumn.ColumnName = "CategoryName" Then
                    bCategoryName = True
                ElseIf oColumn.ColumnName = "ResourceName" Then
                    bResourceName = True
                ElseIf oColumn.ColumnName = "ResourceType" Then
                    bResourceType = True
                ElseIf oColumn.ColumnName = "CostRate" Then
                    bCostRate = True
                ElseIf oColumn.ColumnName = "CostInterval" Then
                    bCostInterval = True
                ElseIf oColumn.ColumnName = "WorkAmountPerDay" Then
                    bWorkAmountPerDay = True
                ElseIf oColumn.ColumnName = "WorkUnits" Then
                    bWorkUnits = True
                ElseIf oColumn.ColumnName = "QuantityUnits" Then
                    bQuantityUnits = True
                ElseIf oColumn.ColumnName = "AccountNumber" Then
                    bAccountNumber = True
                ElseIf oColumn.ColumnName = "Color" Then
                    bResourceColor = True
                End If
            Next
            strTemp = ""

            If Not bResourceName Then
                If strTemp = "" Then
                    strTemp = "Invalid name for ActivityNumber column header"
                Else
                    strTemp = vbNewLine & "Invalid name for ActivityNumber column header"
                End If

            End If

        Catch ex As Exception

            MsgBox("Unable to validate Resources worksheet column header names" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Exit Sub

        End Try

        Try
            '   Generate the rows
            For Each myRow In oDataTable.Rows

                ' A row without a resource name counts as blank and is skipped whole, even when
                ' its other cells are filled.
                strTemp = ReadExcelStringCell("ResourceName", myRow)
                If strTemp = "" Then Continue For 'blank row

                ' With a CategoryName column, a non-blank name is found or created as a top-level
                ' category. A blank name falls back to the first category, or to a new "Resources"
                ' one.
                If bCategoryName Then

                    myCategory = ReadExcelCategory(pProject, resourceCats, myRow)

                Else
                    ' Without a CategoryName column every resource goes into the first category; a
                    ' project without one gets the category "Resources", as a blank name does.
                    myCategory = resourceCats.FirstCategory
                    If myCategory Is Nothing Then myCategory = AddCategory(pProject, "Resources", resourceCats, "")
                End If

                ' ReadExcelCategory returns Nothing after it has shown an error. The row then adds
                ' no resource.
                If myCategory IsNot Nothing Then
                    myResource = New cResource(pProject)
                    ' strTemp still holds the ResourceName read above. It is reused for the
                    ' optional columns only after this point.
                    myResource.Name = strTemp
                    myResource.Category = myCategory
                    ' The resource is registered in the project-wide list and in its category's
                    ' list, so it can be reached from either side.
                    resources.Add(myResource, 1, "")
                    myCategory.Resources.Add(myResource, 1, "")

                    If myResource IsNot Nothing Then

                        If bResourceType Then
                            ' Matched lower-cased, so "Labor" and "LABOR" both give Labor. Blank
                            ' or unknown text leaves the type unchanged.
                            strTemp = ReadExcelStringCell("ResourceType", myRow)
                            strTemp = strTemp.ToLower
                            If strTemp = "labor" Then
                                myResource.ResourceType = DalreliaGeneral.eResourceType.Labor
                            ElseIf strTemp = "equipment" Then
                                myResource.ResourceType = DalreliaGeneral.eResourceType.Equipment
                            ElseIf strTemp = "material" Then
                                myResource.ResourceType = DalreliaGeneral.eResourceType.Material
                            ElseIf strTemp = "cost" Then
                                myResource.ResourceType = DalreliaGeneral.eResourceType.Cost
                            End If

                        End If

                        If bCostRate Then
                            ' A blank or non-numeric cell gives 0, so a row without a rate sets
                            ' CostRate to 0.
                            myResource.CostRate = ReadExcelSingleCell("CostRate", myRow)
                        End If

                        If bCostInterval Then
                            strTemp = ReadExcelStringCell("CostInterval", myRow)
                            strTemp = strTemp.ToLower
                            ' Values are compared lower-cased, so "PerDay" matches. Blank or
                            ' unrecognised text falls back to per work hour.
                            ' The data export writes the interval as its number.
                            If IsNumeric(strTemp) Then
                                ' CInt of numeric text rounds to the nearest integer, with halves
                                ' going to the even one, so "2" and "2.5" both give enum value 2.
                                myResource.CostInterval = CType(CInt(strTemp), DalreliaGeneral.eResourceCostInterval)
                            ElseIf strTemp = "peractivity" Then
                                myResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perActivity
                            ElseIf strTemp = "perday" Then

                                myResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perSpanWorkDay
                            ElseIf strTemp = "perweek" Then
                                myResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perSpanWorkWeek
                            ElseIf strTemp = "perhour" Then
                                myResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perSpanWorkHour
                            ElseIf strTemp = "permonth" Then
                                myResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perSpan30dMonth
                            Else
                                myResource.CostInterval = DalreliaGeneral.eResourceCostInterval.perSpanWorkHour
                            End If

                        End If

                        If bWorkAmountPerDay Then
                            ' A blank or text cell gives 0.
                            myResource.FixedAmountPerDay = ReadExcelSingleCell("WorkAmountPerDay", myRow)
                        End If

                        If bWorkUnits Then
                            strTemp = ReadExcelStringCell("WorkUnits", myRow)
                            strTemp = strTemp.ToLower
                            ' Only "hours" and "minutes" are recognised; any other text leaves the
                            ' units the resource already has.
                            If strTemp = "hours" Then
                                myResource.FixedAmountPerDayUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountHours
                            ElseIf strTemp = "minutes" Then
                                myResource.FixedAmountPerDayUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountMinutes
                            End If
                        End If


                        If bQuantityUnits Then
                            strTemp = ReadExcelStringCell("QuantityUnits", myRow)
                            If strTemp <> "" Then
                                ' A blank cell keeps the resource's existing QuantityUnits.
                                myResource.QuantityUnits = strTemp
                            End If
                        End If

                        If bAccountNumber Then
                            strTemp = ReadExcelStringCell("AccountNumber", myRow)
                            ' A blank cell keeps the resource's existing account number. The
                            ' number takes part in the concatenated assignment account numbers
                            ' built in AddBandResource and AddTaskResource.
                            If strTemp <> "" Then myResource.AccountNumber = strTemp
                        End If


                        If bResourceColor Then
                            strTemp = ReadExcelStringCell("Color", myRow)

                            If strTemp <> "" Then
                                ' Names are compared lower-cased, so "DarkBlue" matches
                                ' "darkblue". A name not listed below leaves FillColor unchanged.
                                strTemp = strTemp.ToLower

                                If strTemp = "white" Then
                                    myResource.FillColor = Drawing.Color.White
                                ElseIf strTemp = "black" Then
                                    myResource.FillColor = Drawing.Color.Black
                                ElseIf strTemp = "blue" Then
                                    myResource.FillColor = Drawing.Color.Blue
                                ElseIf strTemp = "red" Then
                                    myResource.FillColor = Drawing.Color.Red
                                ElseIf strTemp = "green" Then
                                    myResource.FillColor = Drawing.Color.Green
                                ElseIf strTemp = "brown" Then
                                    myResource.FillColor = Drawing.Color.Brown
                                ElseIf strTemp = "gray" Then
                                    myResource.FillColor = Drawing.Color.Gray
                                ElseIf strTemp = "cyan" Then
                                    myResource.FillColor = Drawing.Color.Cyan
                                ElseIf strTemp = "darkblue" Then
                                    myResource.FillColor = Drawing.Color.DarkBlue
                                ElseIf strTemp = "darkred" Then
                                    myResource.FillColor = Drawing.Color.DarkRed
                                ElseIf strTemp = "darkgreen" Then
                                    myResource.FillColor = Drawing.Color.DarkGreen
                                ElseIf strTemp = "darkcyan" Then
                                    myResource.FillColor = Drawing.Color.DarkCyan
                                ElseIf strTemp = "lightblue" Then
                                    myResource.FillColor = Drawing.Color.LightBlue
                                ElseIf strTemp = "lightred" Then
                                    ' System.Drawing has no LightRed color, so "lightred" gives
                                    ' LightSalmon.
                                    myResource.FillColor = Drawing.Color.LightSalmon
                                ElseIf strTemp = "lightcyan" Then
                                    myResource.FillColor = Drawing.Color.LightCyan
                                End If
                            End If
                        End If

                    End If
                End If
            Next

        Catch ex As Exception

            ' Unlike the other readers, this Catch does not leave the Sub. Resources from rows
            ' before the failing one stay in the project.
            MsgBox("Invalid Resources worksheet cell value" & vbNewLine & ex.Message, MsgBoxStyle.Critical)

        End Try

    End Sub

    ''' <summary>
    ''' Reads the BandAssignments sheet. Each row resolves a band by BandNumber or BandName and
    ''' creates a named band when neither finds one. It then resolves a resource by ResourceNumber
    ''' or ResourceName and adds one band assignment with the row's work type, amount, units and
    ''' quantity. Rows whose band or resource cannot be resolved add nothing.
    ''' </summary>
    Private Sub ReadBandAssignments(ByVal pProject As cDalreliaProject, ByVal pCn As DbConnection, ByVal pFactory As DbProviderFactory)

        Dim bBandNumber As Boolean = False
        Dim bBandName As Boolean = False
        Dim bAssignedWorkType As Boolean = False
        Dim bAssignedWorkAmount As Boolean = False
        Dim bAssignedWorkUnits As Boolean = False
        Dim bResourceNumber As Boolean = False
        Dim bResourceName As Boolean = False
        Dim bAssignedQuantity As Boolean = False

        ' Read Excel with .Net

        '   Retrieve data from the worksheet & verify column headers in worksheet
        ' DataReader vs DataSet? Developer must know if row/column is missing from data
        Dim cmdData As DbCommand = Nothing
        cmdData = pFactory.CreateCommand()
        ' The sheet is addressed as [BandAssignments$], and its column names come from the header
        ' row.
        cmdData.CommandText = "SELECT * FROM [BandAssignments$]"
        cmdData.Connection = pCn

        ' DataAdapters bridge between disconnected dataset and datasource
        '   Fill a DataSet object with the data.
        '   Create adapter with SelectCommand, fill dataset with Fill method
        Dim adpt As DbDataAdapter
        adpt = pFactory.CreateDataAdapter()
        adpt.SelectCommand = cmdData

        ' Fill DataSet with Excel Data
        Dim ds As DataSet
        ds = New DataSet()
        ' Opened only for the Fill and closed in the Finally, so the connection is closed again
        ' for the next reader.
        pCn.Open()
        Try
            adpt.Fill(ds)
        Finally
            pCn.Close()
        End Try
        Dim oDataTable As DataTable
        oDataTable = ds.Tables.Item(0)

        ' Get Enumerator for Columns (headers) in column collection
        Dim strMessage As String
        Dim resourceCats As colResourceCategories
        Dim resources As colResources
        Dim bands As colBands
        Dim myBand As cBand
        Dim myResource As cResource
        Dim oText As String
        Dim lBandNumber As Long
        Dim lResourceNumber As Long
        Dim myRow As DataRow
        Dim oColumn As DataColumn
        Dim strTemp As String

        ' Check worksheet column headers
        Try
            ' For flexibility, use column headers to set values - don't use order
            ' Excel default inserts data starting from A1
            ' Loop through columns and verify headers. Set open col and col start

            oNewBandStartDay = pProject.ProjSpan.WorkDaysFromDay(0, pProject.ProjectStartDay, pProject.PropertiesChart.ChartDefaultTaskDuration.Days + 1)

            resourceCats = pProject.ResourceCategories
            resources = pProject.Resources
            ' Bands are looked up in the project's collection, and bands created below are found
            ' by name by later rows of this sheet and of the activity sheet.
            bands = pProject.Bands
            If resourceCats Is Nothing Then resourceCats = New colResourceCategories(pProject)

            If resources Is Nothing Then resources = New colResources(pProject)

            ' Any combination of headers is accepted. The flags decide which cells are read, so
            ' the order of the columns in the sheet does not matter.
            For Each oColumn In oDataTable.Columns

                If oColumn.ColumnName = "BandNumber" Then
                    bBandNumber = True
                ElseIf oColumn.ColumnName = "BandName" Then
                    bBandName = True
                ElseIf oColumn.ColumnName = "AssignedWorkType" Then
                    bAssignedWorkType = True
                ElseIf oColumn.ColumnName = "AssignedWorkAmount" Then
                    bAssignedWorkAmount = True
                ElseIf oColumn.ColumnName = "AssignedWorkUnits" Then
                    bAssignedWorkUnits = True
                ElseIf oColumn.ColumnName = "ResourceNumber" Then
                    bResourceNumber = True
                ElseIf oColumn.ColumnName = "ResourceName" Then
                    bResourceName = True
                ElseIf oColumn.ColumnName = "AssignedQuantity" Then
                    bAssignedQuantity = True
                End If
            Next

            ' at least one is true
            strTemp = ""
            If Not bBandName And Not bBandNumber Then
                If strTemp = "" Then
                    strTemp = "BandNumber or BandName column header not found"
                Else
                    strTemp = vbNewLine & "BandNumber or BandName column header not found"
                End If
            End If

            If Not bResourceName And Not bResourceNumber Then
                If strTemp = "" Then
                    strTemp = "ResourceNumber or ResourceName column header not found"
                Else
                    strTemp = vbNewLine & "ResourceNumber or ResourceName column header not found"
                End If
            End If

        Catch ex As Exception

            MsgBox("Unable to validate Band Assignments worksheet column header names" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Exit Sub

        End Try

        Try
            '   Generate the rows
            For Each myRow In oDataTable.Rows
                ' Both are cleared on every row, so a band or resource from the previous row
                ' cannot carry over to a row that resolves neither.
                myBand = Nothing
                myResource = Nothing

                ' Lookup order: a BandNumber above 0 is tried first. A number of 0 or an unknown
                ' number falls back to BandName, which reuses a band of that name or creates one.
                ' For example, BandNumber blank and BandName "Framing" gives the existing
                ' "Framing" band, or a new band named "Framing".
                If bBandNumber Then

                    lBandNumber = ReadExcelLongCell("BandNumber", myRow)
                    If lBandNumber > 0 Then
                        ' A blank, text or negative number reads as 0 or below and never reaches
                        ' this lookup.
                        myBand = bands.Item(lBandNumber)
                    End If

                    If myBand Is Nothing Then ' band number not found
                        If bBandName Then ' create band
                            strTemp = ReadExcelStringCell("BandName", myRow)
                            If strTemp <> "" Then
                                myBand = bands.ItemWithName(strTemp)
                                'create new if no name
                                If myBand Is Nothing Then ' create band
                                    ' The new band starts at oNewBandStartDay, which is then moved
                                    ' on so the next created band does not start on the same day.
                                    myBand = pProject.ChartRows.CreateBandOnRowAfterLastOccupiedRow(oNewBandStartDay)
                                    oNewBandStartDay = pProject.ProjSpan.WorkDaysFromDay(0, oNewBandStartDay, pProject.PropertiesChart.ChartDefaultTaskDuration.Days + 1)
                                    If Not myBand Is Nothing Then
                                        ' Only the name comes from the sheet. The band's other
                                        ' properties are whatever the new band already has.
                                        myBand.Name = strTemp ' Last Occupied Row Adjusts for New Row
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else ' use bandname to find
                    ' Without a BandNumber column the name is the only key. A blank name leaves
                    ' myBand Nothing, and the row is skipped.
                    strTemp = ReadExcelStringCell("BandName", myRow)
                    If strTemp <> "" Then
                        myBand = bands.ItemWithName(strTemp)
                        If myBand Is Nothing Then ' create band
                            myBand = pProject.ChartRows.CreateBandOnRowAfterLastOccupiedRow(oNewBandStartDay)
                            oNewBandStartDay = pProject.ProjSpan.WorkDaysFromDay(0, oNewBandStartDay, pProject.PropertiesChart.ChartDefaultTaskDuration.Days + 1)
                            If Not myBand Is Nothing Then
                                myBand.Name = strTemp ' Last Occupied Row Adjusts for New Row
                            End If
                        End If
                    End If
                End If

                ' A row that names no band, for example both cells blank, adds no assignment.
                If Not myBand Is Nothing Then

                    ' Lookup order: a ResourceNumber above 0 is tried first, then ResourceName
                    ' through GetResource. A number of 0 uses the name only when the sheet has a
                    ' ResourceName column. Without a ResourceNumber column the name is always
                    ' used.
                    If bResourceNumber Then
                        lResourceNumber = ReadExcelLongCell("ResourceNumber", myRow)
                        If lResourceNumber > 0 Then
                            myResource = resources.Item(lResourceNumber)

                            If myResource Is Nothing Then ' not found
                                ' GetResource reuses a resource of that name, or creates one in
                                ' the first category. It returns Nothing for a blank name or a
                                ' project with no category.
                                myResource = GetResource(pProject, resourceCats, resources, myRow)
                            End If
                        Else ' Or do we er on the side of the odd name?
                            If bResourceName Then

                                myResource = GetResource(pProject, resourceCats, resources, myRow)
                            End If
                        End If
                    Else
                        myResource = GetResource(pProject, resourceCats, resources, myRow)
                    End If

                    If myResource IsNot Nothing Then

                        Dim workType As DalreliaGeneral.eWorkType
                        ' A blank or unknown work type falls back to the setting
                        ' ResourceAssignmentDefaultWorkType.
                        If bAssignedWorkType Then
                            'assembly dependency
                            oText = ReadExcelStringCell("AssignedWorkType", myRow)
                            If oText = "" Then
                                workType = SettingsResource.Default.ResourceAssignmentDefaultWorkType
                            Else
                                ' Aliases are compared lower-cased, so "FW", "Work" and "w" all
                                ' give WorkAmountFixed, and "D" gives WorkAmountFromDuration.
                                Select Case oText.ToLower
                                    Case "fixedwork", "work", "fw", "w"
                                        workType = DalreliaGeneral.eWorkType.WorkAmountFixed
                                    Case "fixedduration", "duration", "fd", "d"
                                        workType = DalreliaGeneral.eWorkType.WorkAmountFromDuration
                                    Case Else
                                        workType = SettingsResource.Default.ResourceAssignmentDefaultWorkType
                                End Select
                            End If
                            ' Set on every row for this band, so a band with several assignment
                            ' rows keeps the work type of its last row.
                            myBand.BandWorkType = workType

                        Else
                            myBand.BandWorkType = SettingsResource.Default.ResourceAssignmentDefaultWorkType
                            workType = SettingsResource.Default.ResourceAssignmentDefaultWorkType

                        End If

                        Dim workUnits As DalreliaGeneral.eFixedWorkAmountUnits
                        Dim workAmount As Single
                        ' With an AssignedWorkAmount column the amount comes from the cell, and a
                        ' blank cell gives 0. The units come from AssignedWorkUnits, or from the
                        ' setting when that column is absent, blank or unknown.
                        If bAssignedWorkAmount Then
                            'assembly dependency
                            workAmount = ReadExcelSingleCell("AssignedWorkAmount", myRow)
                            myBand.BandWorkAmount = workAmount

                            If bAssignedWorkUnits Then
                                oText = ReadExcelStringCell("AssignedWorkUnits", myRow)
                                If oText = "" Then
                                    workUnits = SettingsResource.Default.ResourceDefaultFixedAssignmentWorkUnits
                                Else
                                    ' Here "w" means weeks and "m" means minutes, while in
                                    ' AssignedWorkType "w" means fixed work. Months need "mon" or
                                    ' longer.
                                    Select Case oText.ToLower
                                        Case "months", "mnths", "mon", "mnth"
                                            workUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountMonths
                                        Case "weeks", "wks", "wk", "w"
                                            workUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountWeeks
                                        Case "days", "d"
                                            workUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountDays
                                        Case "hours", "hrs", "h"
                                            workUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountHours
                                        Case "minutes", "min", "m"
                                            workUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountMinutes
                                        Case Else
                                            workUnits = SettingsResource.Default.ResourceDefaultFixedAssignmentWorkUnits
                                    End Select
                                End If
                            Else
                                workUnits = SettingsResource.Default.ResourceDefaultFixedAssignmentWorkUnits
                            End If
                            ' Like the work type, each row for the same band overwrites
                            ' BandWorkUnits.
                            myBand.BandWorkUnits = workUnits

                        Else
                            ' Without an amount column the assignment is always passed
                            ' WorkAmountFromDuration, with the band's duration in days as the
                            ' amount. The BandWorkType set above keeps the value read from the
                            ' sheet or the setting.
                            workType = DalreliaGeneral.eWorkType.WorkAmountFromDuration
                            workAmount = myBand.DurationDays(True) ' spread
                            workUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountDays
                            myBand.BandWorkAmount = workAmount

                        End If
                        Dim assignedQuantity As Single
                        ' Assignment Quantity
                        If bAssignedQuantity Then
                            ' A blank cell gives 0. Only a missing AssignedQuantity column gives
                            ' the quantity of 1.
                            assignedQuantity = ReadExcelSingleCell("AssignedQuantity", myRow)
                        Else
                            assignedQuantity = 1
                        End If

                        ' workType, workAmount and workUnits are passed as worked out above, which
                        ' can differ from the values just stored on the band.
                        AddBandResource(pProject, myBand, myResource, assignedQuantity, _
                           workType, workAmount, workUnits)

                    End If
                End If
            Next
        Catch ex As Exception

            ' Ends the loop at the failing row. Bands and assignments added by earlier rows stay.
            MsgBox("Invalid Band Assignments worksheet cell value" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Exit Sub

        End Try

    End Sub

    ''' <summary>
    ''' Reads the ActivityAssignments sheet. Each row resolves an activity by ActivityNumber,
    ''' ActivityID or ActivityName. When none matches but the row identifies an activity, a task is
    ''' created on a band resolved as in ReadBandAssignments, or on the project's first band. The
    ''' row's resource is then resolved and a task assignment is added. The work type, amount and
    ''' units are parsed exactly as on the band sheet and stored on the task.
    ''' </summary>
    Private Sub ReadTaskAssignments(ByVal pProject As cDalreliaProject, ByVal pCn As DbConnection, ByVal pFactory As DbProviderFactory)

        Dim bBandNumber As Boolean = False
        Dim bBandName As Boolean = False
        Dim bActivityNumber As Boolean = False
        Dim bActivityId As Boolean = False
        Dim bActivityName As Boolean = False
        Dim bAssignedWorkType As Boolean = False
        Dim bAssignedWorkAmount As Boolean = False
        Dim bAssignedWorkUnits As Boolean = False
        Dim bResourceNumber As Boolean = False
        Dim bResourceName As Boolean = False
        Dim bAssignedQuantity As Boolean = False

        ' Read Excel with .Net

        '   Retrieve data from the worksheet & verify column headers in worksheet
        ' DataReader vs DataSet? Developer must know if row/column is missing from data
        Dim cmdData As DbCommand = Nothing
        cmdData = pFactory.CreateCommand()
        ' The sheet is addressed as [ActivityAssignments$], and its column names come from the
        ' header row.
        cmdData.CommandText = "SELECT * FROM [ActivityAssignments$]"
        cmdData.Connection = pCn

        ' DataAdapters bridge between disconnected dataset and datasource
        '   Fill a DataSet object with the data.
        '   Create adapter with SelectCommand, fill dataset with Fill method
        Dim adpt As DbDataAdapter
        adpt = pFactory.CreateDataAdapter()
        adpt.SelectCommand = cmdData

        ' Fill DataSet with Excel Data
        Dim ds As DataSet
        ds = New DataSet()
        ' Opened only for the Fill and closed in the Finally, so the connection is closed again
        ' once this last reader is done.
        pCn.Open()
        Try
            adpt.Fill(ds)
        Finally
            pCn.Close()
        End Try
        Dim oDataTable As DataTable
        oDataTable = ds.Tables.Item(0)

        Dim strMessage As String
        Dim resourceCats As colResourceCategories
        Dim resources As colResources
        Dim bands As colBands
        Dim colTasks As colTasks
        Dim myBand As cBand
        Dim myTask As cTask
        Dim myResource As cResource
        Dim strActivityName As String = ""
        Dim lActivityNumber As Long
        Dim lBandNumber As Long
        Dim lResourceNumber As Long
        Dim strText As String
        Dim myRow As DataRow
        Dim oColumn As DataColumn
        Dim matrix As Boolean
        Dim strTemp As String = ""
        Dim dateStart As Date
        Dim dateEnd As Date
        Dim oSpan As cProjectSpan
        Dim dateMatrixEnd As Date
        Dim dateMatrixStart As Date
        Dim intDateGap As Integer = 0
        Dim bResetName As Boolean = True
        ' The minimum date gap and the name-reset flag come from user settings. They are read once
        ' here and passed to AddTaskToBandAndRow for every task created below.
        intDateGap = My.Settings.DalreliaTasksDateMinGap
        bResetName = My.Settings.DalreliaTasksNameResetToTaskLength

        ' Set Flags Base on Worksheet Column Headers
        Try
            ' Set only when still Nothing or a day of another project, so it continues from the
            ' band sheet or from an earlier import into this project.
            If oNewBandStartDay Is Nothing OrElse Not pProject.ProjSpan.Contains(oNewBandStartDay) Then oNewBandStartDay = pProject.ProjSpan.WorkDaysFromDay(0, pProject.ProjectStartDay, pProject.PropertiesChart.ChartDefaultTaskDuration.Days + 1)

            resourceCats = pProject.ResourceCategories
            resources = pProject.Resources
            bands = pProject.Bands
            ' Tasks found or created by earlier rows are in this collection, so several rows
            ' naming the same activity attach their resources to one task.
            colTasks = pProject.Tasks

            oSpan = pProject.ProjSpan
            dateMatrixStart = oSpan.FirstDay.DayDate
            dateMatrixEnd = oSpan.Lastday.DayDate

            If resourceCats Is Nothing Then resourceCats = New colResourceCategories(pProject)
            If resources Is Nothing Then resources = New colResources(pProject)

            ' The same header scan as on the band sheet, with ActivityNumber, ActivityID and
            ' ActivityName added. Absent columns are never indexed.
            For Each oColumn In oDataTable.Columns

                If oColumn.ColumnName = "BandNumber" Then
                    bBandNumber = True
                ElseIf oColumn.ColumnName = "BandName" Then
                    bBandName = True
                ElseIf oColumn.ColumnName = "ActivityNumber" Then
                    bActivityNumber = True
                ElseIf oColumn.ColumnName = "ActivityID" Then
                    bActivityId = True
                ElseIf oColumn.ColumnName = "ActivityName" Then
                    bActivityName = True
                ElseIf oColumn.ColumnName = "AssignedWorkType" Then
                    bAssignedWorkType = True
                ElseIf oColumn.ColumnName = "AssignedWorkAmount" Then
                    bAssignedWorkAmount = True
                ElseIf oColumn.ColumnName = "AssignedWorkUnits" Then
                    bAssignedWorkUnits = True
                ElseIf oColumn.ColumnName = "ResourceNumber" Then
                    bResourceNumber = True
                ElseIf oColumn.ColumnName = "ResourceName" Then
                    bResourceName = True
                ElseIf oColumn.ColumnName = "AssignedQuantity" Then
                    bAssignedQuantity = True
                End If
            Next

            strTemp = ""

            If Not bActivityName And Not bActivityNumber Then
                If strTemp = "" Then
                    strTemp = "ActivitiyNumber or ActivityName column header not found"
                Else
                    strTemp = vbNewLine & "ActivitiyNumber or ActivityName column header not found"
                End If
            End If

            If Not bResourceName And Not bResourceNumber Then
                If strTemp = "" Then
                    strTemp = "ResourceNumber or ResourceName column header not found"
                Else
                    strTemp = vbNewLine & "ResourceNumber or ResourceName column header not found"
                End If
            End If

        Catch ex As Exception

            MsgBox("Unable to validate Activity Assignments worksheet column header names" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Exit Sub

        End Try

        Try
            '   Generate the rows

            '   Set the requested start day to match the threshold of the first row
            dateStart = dateMatrixStart.AddDays(5)

            Dim oStartDay As cCalendarDay = oSpan.Days(dateStart)
            If oStartDay Is Nothing Then oStartDay = oSpan.FirstDay
            If Not oStartDay.Workday(0) Then
                oStartDay = oSpan.NextWorkDayFromDay(0, oStartDay)
                dateStart = oStartDay.DayDate

            End If

            ' lActivityNumber is not cleared per row: it is only read when the ActivityNumber
            ' column exists, and then every row assigns it. Without the column it stays 0.
            For Each myRow In oDataTable.Rows

                myTask = Nothing
                myResource = Nothing
                ' Chart - Band - Activity - Resource
                strText = ""
                ' Reset for every row so a band number, activity ID or activity name from the
                ' previous row cannot decide this row's band, ID or name.
                lBandNumber = 0 ' Use to Set Band
                strTemp = ""
                strActivityName = ""

                ' Find Task Using Id, or add it
                If bActivityNumber Then
                    ' A number above 0 is looked up directly. The name and ID are read as well,
                    ' and are used only to label a task created when the lookup fails.
                    lActivityNumber = ReadExcelLongCell("ActivityNumber", myRow)
                    If lActivityNumber > 0 Then
                        myTask = colTasks.Item(lActivityNumber)
                        If bActivityName Then strActivityName = ReadExcelStringCell("ActivityName", myRow)
                        If bActivityId Then strText = ReadExcelStringCell("ActivityID", myRow)
                    Else
                        ' With a blank or zero number the ID is tried first. A blank ID, or no
                        ' ActivityID column, falls back to ActivityName.
                        If bActivityId Then
                            ' A blank ID falls back to the name. A non-blank ID is looked up, and
                            ' the name is read so a task created for an unknown ID gets it.
                            strText = ReadExcelStringCell("ActivityID", myRow)
                            If strText = "" Then
                                If bActivityName Then
                                    strActivityName = ReadExcelStringCell("ActivityName", myRow)
                                    If strActivityName <> "" Then myTask = colTasks.ItemWithName(strActivityName) ' assume matrix
                                End If
                            Else
                                'possible multiple resource match by Id
                                myTask = colTasks.ItemWithActivityID(strText)

                                If myTask Is Nothing Then ' create one with the id
                                    If bActivityName Then strActivityName = ReadExcelStringCell("ActivityName", myRow)
                                End If
                                If bActivityName Then strActivityName = ReadExcelStringCell("ActivityName", myRow)
                            End If
                        ElseIf bActivityName Then
                            ' No ActivityID column: the name alone finds the task, and a blank
                            ' name leaves myTask Nothing.
                            strActivityName = ReadExcelStringCell("ActivityName", myRow)
                            If strActivityName <> "" Then myTask = colTasks.ItemWithName(strActivityName) ' assume matrix
                        End If
                    End If
                Else
                    ' Without an ActivityNumber column the ID is tried before the name, but a task
                    ' found by ID is then checked against the name.
                    If bActivityId Then
                        strText = ReadExcelStringCell("ActivityID", myRow)
                        If strText = "" Then
                            If bActivityName Then
                                strActivityName = ReadExcelStringCell("ActivityName", myRow)
                                If strActivityName <> "" Then myTask = colTasks.ItemWithName(strActivityName) 'assume matrix
                            End If
                        Else
                            'possible multiple resource match by Id
                            myTask = colTasks.ItemWithActivityID(strText)

                            If myTask Is Nothing Then ' create one with the id
                                If bActivityName Then
                                    strActivityName = ReadExcelStringCell("ActivityName", myRow)
                                End If
                            Else
                                'activity found via id, use name to confirm activity
                                If bActivityName Then

                                    ' A non-blank name replaces the ID match with the task of that
                                    ' name. If no task has that name, myTask becomes Nothing and a
                                    ' new task is created. For example, ID "A10" matches a task
                                    ' named "Dig" and the row's name is "Pour": a new "Pour" task
                                    ' is created with ID "A10".
                                    strActivityName = ReadExcelStringCell("ActivityName", myRow)
                                    If strActivityName <> "" Then myTask = colTasks.ItemWithName(strActivityName)

                                End If
                            End If

                        End If
                    Else
                        ' Only the name identifies the activity here.
                        If bActivityName Then
                            strActivityName = ReadExcelStringCell("ActivityName", myRow)
                            If strActivityName <> "" Then myTask = colTasks.ItemWithName(strActivityName) 'assume matrix

                        End If
                    End If
                End If

                ' A task is created only when the row carries a number above 0, an ID or a name. A
                ' row with none of these adds nothing.
                If myTask Is Nothing Then ' create task, place on row with band, with blank row between if possible
                    If lActivityNumber > 0 Or strText <> "" Or strActivityName <> "" Then

                        ' No activity, No band, No Resource
                        ' Use Band and Resource, add task on row after band
                        ' No Activity New Band, No Resource
                        ' Add Band (new or on used name), add task on row after band
                        ' if No Task, Tasks, then add activity on row after row scanned until find Used Band

                        myBand = Nothing

                        ' Band lookup as on the band sheet: a BandNumber above 0 first, then
                        ' BandName, creating a named band at oNewBandStartDay when neither
                        ' matches.
                        If bBandNumber Then
                            lBandNumber = ReadExcelLongCell("BandNumber", myRow)
                            If lBandNumber > 0 Then
                                myBand = bands.Item(lBandNumber)
                            End If

                            If myBand Is Nothing Then ' band number not found
                                If bBandName Then ' create band
                                    strTemp = ReadExcelStringCell("BandName", myRow)
                                    If strTemp <> "" Then
                                        myBand = bands.ItemWithName(strTemp)
                                        'create new if no name
                                        If myBand Is Nothing Then ' create band
                                            myBand = pProject.ChartRows.CreateBandOnRowAfterLastOccupiedRow(oNewBandStartDay)
                                            oNewBandStartDay = pProject.ProjSpan.WorkDaysFromDay(0, oNewBandStartDay, pProject.PropertiesChart.ChartDefaultTaskDuration.Days + 1)
                                            If Not myBand Is Nothing Then
                                                myBand.Name = strTemp
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else ' use bandname to find
                            ' Without a BandNumber column the name is read only if its header
                            ' exists. Otherwise myBand stays Nothing and the fallback below
                            ' applies.
                            If bBandName Then
                                strTemp = ReadExcelStringCell("BandName", myRow)
                                If strTemp <> "" Then
                                    myBand = bands.ItemWithName(strTemp)
                                    If myBand Is Nothing Then ' create band
                                        myBand = pProject.ChartRows.CreateBandOnRowAfterLastOccupiedRow(oNewBandStartDay)
                                        oNewBandStartDay = pProject.ProjSpan.WorkDaysFromDay(0, oNewBandStartDay, pProject.PropertiesChart.ChartDefaultTaskDuration.Days + 1)
                                        If Not myBand Is Nothing Then
                                            myBand.Name = strTemp
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' A row without a usable band puts the new activity on the project's first
                        ' band, or on a new band when the project has none.
                        If myBand Is Nothing Then myBand = pProject.Bands.FirstBand
                        If myBand Is Nothing Then
                            myBand = pProject.ChartRows.CreateBandOnRowAfterLastOccupiedRow(oNewBandStartDay)
                            oNewBandStartDay = pProject.ProjSpan.WorkDaysFromDay(0, oNewBandStartDay, pProject.PropertiesChart.ChartDefaultTaskDuration.Days + 1)
                        End If

                        ' The start is the band's span start. The end is that date plus the
                        ' default duration in calendar days, moved to the next workday if needed.
                        ' A band starting on the 3rd with a 5-day default ends on the 8th, or on
                        ' the first workday after it. An end past the project's last day extends
                        ' the project's span. A band without a span start yet (Date.MaxValue, as
                        ' a new project's first band) gives the project's start day instead.
                        dateStart = myBand.SpanStart
                        If dateStart = Date.MaxValue Then dateStart = pProject.ProjectStartDay.DayDate
                        dateEnd = dateStart.AddDays(pProject.PropertiesChart.ChartDefaultTaskDuration.Days)
                        oStartDay = oSpan.GetDayAddSpanIfNeeded(pProject, dateEnd)
                        If Not oStartDay.Workday(0) Then
                            oStartDay = oSpan.NextWorkDayFromDay(0, oStartDay)
                            dateEnd = oStartDay.DayDate
                        End If
                        ' A task created from only a number or an ID gets the name "New Activity".
                        If strActivityName = "" Then strActivityName = "New Activity"

                        ' The task runs from dateStart to dateEnd as worked out above, using the
                        ' project's properties.
                        myTask = New cTask(pProject, 0, strActivityName, dateStart, dateEnd, pProject.Properties)

                        If Not myTask Is Nothing Then
                            ' ID is the sheet's ActivityNumber, or 0 when there was none. Every
                            ' created task gets a fresh Guid.
                            myTask.ID = lActivityNumber
                            myTask.gID = System.Guid.NewGuid
                            myTask.ActivityID = strText ' could be ""
                            myTask.Band = myBand
                            ' The task is placed on its band and on the chart rows only when Add
                            ' returns a value above 0. The settings read at the top decide the
                            ' date gap and whether the name is reset.
                            If pProject.Tasks.Add(myTask, False) > 0 Then
                                myBand.AddTaskToBandAndRow(myTask, pProject.ChartRows, True, intDateGap, bResetName)
                            End If
                        End If


                    End If

                End If

                ' Both found and newly created tasks receive the row's resource assignment.
                If myTask IsNot Nothing Then


                    ' Resource lookup as on the band sheet: a number above 0 first, then
                    ' ResourceName through GetResource.
                    If bResourceNumber Then
                        lResourceNumber = ReadExcelLongCell("ResourceNumber", myRow)
                        If lResourceNumber > 0 Then
                            myResource = resources.Item(lResourceNumber)

                            If myResource Is Nothing Then ' not found
                                myResource = GetResource(pProject, resourceCats, resources, myRow)
                            End If
                        Else ' Or do we er on the side of the odd name?
                            If bResourceName Then

                                myResource = GetResource(pProject, resourceCats, resources, myRow)
                            End If
                        End If
                    Else
                        myResource = GetResource(pProject, resourceCats, resources, myRow)
                    End If

                    If myResource IsNot Nothing Then

                        Dim workType As DalreliaGeneral.eWorkType
                        ' The same aliases and defaults as on the band sheet. Each row for a task
                        ' overwrites its ActivityWorkType.
                        If bAssignedWorkType Then
                            'assembly dependency
                            strText = ReadExcelStringCell("AssignedWorkType", myRow)
                            If strText = "" Then
                                workType = SettingsResource.Default.ResourceAssignmentDefaultWorkType
                            Else
                                Select Case strText.ToLower
                                    Case "fixedwork", "work", "fw", "w"
                                        workType = DalreliaGeneral.eWorkType.WorkAmountFixed
                                    Case "fixedduration", "duration", "fd", "d"
                                        workType = DalreliaGeneral.eWorkType.WorkAmountFromDuration
                                    Case Else
                                        workType = SettingsResource.Default.ResourceAssignmentDefaultWorkType
                                End Select
                            End If
                            myTask.ActivityWorkType = workType

                        Else
                            myTask.ActivityWorkType = SettingsResource.Default.ResourceAssignmentDefaultWorkType
                            workType = SettingsResource.Default.ResourceAssignmentDefaultWorkType

                        End If

                        Dim workUnits As DalreliaGeneral.eFixedWorkAmountUnits
                        Dim workAmount As Single
                        ' The amount comes from the cell (blank gives 0), and the units are parsed
                        ' with the same aliases as on the band sheet.
                        If bAssignedWorkAmount Then
                            'assembly dependency
                            workAmount = ReadExcelSingleCell("AssignedWorkAmount", myRow)
                            myTask.ActivityWorkAmount = workAmount

                            If bAssignedWorkUnits Then
                                strText = ReadExcelStringCell("AssignedWorkUnits", myRow)
                                If strText = "" Then
                                    workUnits = SettingsResource.Default.ResourceDefaultFixedAssignmentWorkUnits
                                Else
                                    Select Case strText.ToLower
                                        Case "months", "mnths", "mon", "mnth"
                                            workUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountMonths
                                        Case "weeks", "wks", "wk", "w"
                                            workUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountWeeks
                                        Case "days", "d"
                                            workUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountDays
                                        Case "hours", "hrs", "h"
                                            workUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountHours
                                        Case "minutes", "min", "m"
                                            workUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountMinutes
                                        Case Else
                                            workUnits = SettingsResource.Default.ResourceDefaultFixedAssignmentWorkUnits
                                    End Select
                                End If
                            Else
                                workUnits = SettingsResource.Default.ResourceDefaultFixedAssignmentWorkUnits
                            End If
                            ' Each row for the same task overwrites ActivityWorkUnits.
                            myTask.ActivityWorkUnits = workUnits

                        Else
                            ' Without an amount column the assignment is duration-based, sized by
                            ' the task's duration in days. ActivityWorkType keeps the value set
                            ' above.
                            workType = DalreliaGeneral.eWorkType.WorkAmountFromDuration
                            workAmount = CSng(myTask.DurationDays)
                            workUnits = DalreliaGeneral.eFixedWorkAmountUnits.WorkAmountDays
                            myTask.ActivityWorkAmount = workAmount

                        End If
                        Dim assignedQuantity As Single
                        ' Assignment Quantity
                        If bAssignedQuantity Then
                            ' A blank cell gives 0; only a missing column gives 1.
                            assignedQuantity = ReadExcelSingleCell("AssignedQuantity", myRow)
                        Else
                            assignedQuantity = 1
                        End If

                        ' The assignment receives the values worked out above, not necessarily
                        ' those now stored on the task.
                        AddTaskResource(pProject, myTask, myResource, assignedQuantity, _
                           workType, workAmount, workUnits)
                    End If
                End If
            Next
        Catch ex As Exception

            ' Ends the loop at the failing row. Tasks, bands and assignments from earlier rows
            ' stay.
            MsgBox("Invalid Activity Assignments worksheet cell value" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Exit Sub

        End Try

    End Sub


    ''' <summary>
    ''' Builds one assignment of pResource to pBand and registers it in both the band's and the
    ''' resource's assignment lists, so it can be reached from either side. A Nothing band or
    ''' resource adds nothing.
    ''' </summary>
    Private Sub AddBandResource(ByVal pProject As cDalreliaProject, _
                               ByVal pBand As cBand, _
                               ByVal pResource As cResource, _
                               ByVal pAssignedQuantity As Single, _
                               ByVal pAssignedWorkType As DalreliaGeneral.eWorkType, _
                               ByVal pAssignedWorkAmount As Single, _
                               ByVal pAssignedWorkUnits As DalreliaGeneral.eFixedWorkAmountUnits)

        Dim myAssign As cResourceAssignment
        Dim strAcctNumber As String = ""

        If pBand Is Nothing Then
            Exit Sub
        End If

        If pResource Is Nothing Then
            Exit Sub
        End If

        ' With concatenation on, project, band and resource numbers are joined by the separator.
        ' For example, "100", "-", "20" and "7" give "100-20-7". With it off, only the resource's
        ' number is used.
        If pProject.mAccountNumberConcatenate Then

            strAcctNumber = pProject.AccountNumber & pProject.mAccountNumberSeparator & _
                            pBand.AccountNumber & pProject.mAccountNumberSeparator & _
                            pResource.AccountNumber

        Else

            strAcctNumber = pResource.AccountNumber

        End If

        ' The assignment takes the work type, amount, units and quantity exactly as the reader
        ' passed them.
        myAssign = New cResourceAssignment(pResource, pBand, pAssignedWorkType, _
            pAssignedWorkAmount, pAssignedWorkUnits, pAssignedQuantity)
        myAssign.AccountNumber = strAcctNumber

        pBand.ResourceAssignments.Add(myAssign)
        pResource.ResourceAssignments.Add(myAssign)

    End Sub

    ''' <summary>
    ''' The task counterpart of AddBandResource. It builds one assignment and registers it with both
    ''' the task and the resource.
    ''' </summary>
    Private Sub AddTaskResource(ByVal pProject As cDalreliaProject, _
                                ByVal pTask As cTask, _
                                ByVal pResource As cResource, _
                                ByVal pAssignedQuantity As Single, _
                                  ByVal pAssignedWorkType As DalreliaGeneral.eWorkType, _
                                ByVal pAssignedWorkAmount As Single, _
                                ByVal pAssignedWorkUnits As DalreliaGeneral.eFixedWorkAmountUnits)

        Dim myAssign As cResourceAssignment
        Dim strAcctNumber As String = ""

        If pTask Is Nothing Then
            Exit Sub
        End If

        If pResource Is Nothing Then
            Exit Sub
        End If

        ' The task's band is part of the number, so pTask.Band must be set. Tasks created by the
        ' reader get it before they are added. For example, "100", "20", "3" and "7" with "-" give
        ' "100-20-3-7".
        If pProject.mAccountNumberConcatenate Then

            strAcctNumber = pProject.AccountNumber & pProject.mAccountNumberSeparator & _
                            pTask.Band.AccountNumber & pProject.mAccountNumberSeparator & _
                            pTask.AccountNumber & pProject.mAccountNumberSeparator & _
                            pResource.AccountNumber

        Else

            strAcctNumber = pResource.AccountNumber

        End If

        ' The assignment takes the work type, amount, units and quantity exactly as the reader
        ' passed them.
        myAssign = New cResourceAssignment(pResource, pTask, pAssignedWorkType, _
            pAssignedWorkAmount, pAssignedWorkUnits, pAssignedQuantity)
        myAssign.AccountNumber = strAcctNumber

        pTask.ResourceAssignments.Add(myAssign)
        pResource.ResourceAssignments.Add(myAssign)

    End Sub

    ''' <summary>
    ''' Returns a cell as Long. DBNull or non-numeric text gives 0. Numeric text such as "12"
    ''' converts, and fractions round to the nearest integer with halves going to the even one, so
    ''' 2.5 gives 2 and 3.7 gives 4. pColName must be a column of the row's table, because the
    ''' DataRow indexer throws otherwise. Callers check their header flags first.
    ''' </summary>
    Private Function ReadExcelLongCell(ByVal pColName As String, _
                                       ByVal pDataRow As DataRow) As Long

        Dim vItem As Object
        vItem = pDataRow(pColName)
        If TypeOf vItem Is DBNull Then 'unless allows nulls, each column in row is DBNull
            Return 0
        ElseIf IsNumeric(vItem) Then
            Return CType(vItem, Long)
        Else
            Return 0
        End If


    End Function

    ''' <summary>
    ''' Returns a cell as Single. DBNull or non-numeric content gives 0, so a blank amount or
    ''' quantity reads as 0, not as a missing value. The column must exist, as for
    ''' ReadExcelLongCell.
    ''' </summary>
    Private Function ReadExcelSingleCell(ByVal pColName As String, _
                                         ByVal pDataRow As DataRow) As Single

        Dim vItem As Object
        vItem = pDataRow(pColName)
        If TypeOf vItem Is DBNull Then 'unless allows nulls, each column in row is DBNull
            Return 0
        ElseIf IsNumeric(vItem) Then
            Return CType(vItem, Single)
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Returns a cell as text. Strings come back unchanged, numbers as their text, and DBNull or
    ''' other types such as dates as "". Callers treat "" as blank.
    ''' </summary>
    Private Function ReadExcelStringCell(ByVal pColName As String, _
                                         ByVal pDataRow As DataRow) As String

        Dim vItem As Object

        ' An empty column name returns "" without indexing the row.
        If pColName = "" Then Return ""

        vItem = pDataRow(pColName)
        If TypeOf vItem Is DBNull Then 'unless allows nulls, each column in row is DBNull
            Return ""
        ElseIf TypeOf vItem Is String Then
            Return CType(vItem, String)
        ElseIf IsNumeric(vItem) Then
            Return CType(vItem, String)
        Else
            Return ""
        End If


    End Function

    ''' <summary>
    ''' Finds a resource by the row's ResourceName, or creates one with that name in the first
    ''' category and adds it to pResources. A blank name, or a new name in a project with no
    ''' category, returns Nothing, and the caller then skips the assignment.
    ''' </summary>
    Private Function GetResource(ByVal pProject As cDalreliaProject, _
                                ByVal pCategories As colResourceCategories, _
                                ByVal pResources As colResources, _
                                ByVal pDataRow As DataRow) As cResource

        Dim strTemp As String
        Dim myResource As cResource = Nothing

        strTemp = ReadExcelStringCell("ResourceName", pDataRow)
        If strTemp <> "" Then
            myResource = pResources.ItemWithResourceName(strTemp)
            If myResource Is Nothing Then

                myResource = New cResource(pProject)
                myResource.Name = strTemp
                Dim myCat As cResourceCategory = pCategories.FirstCategory

                If myCat IsNot Nothing Then
                    myResource.Category = myCat
                    pResources.Add(myResource, 1, "")
                    ' The new resource is added to the project list and to its category, as
                    ' ReadResources does for the rows of the Resources sheet.
                    myCat.Add(myResource)
                Else
                    myResource = Nothing
                End If

            End If
        End If

        Return myResource

    End Function
    ''' <summary>
    ''' Returns the category for the row's CategoryName. A known name is reused and an unknown one
    ''' is created at top level through AddCategory. A blank name gives the first category, or a new
    ''' top-level "Resources" category when there is none. Errors show a message and return Nothing.
    ''' </summary>
    Private Function ReadExcelCategory(ByVal pProject As cDalreliaProject, ByVal pResourceCategories As colResourceCategories, _
                                          ByVal pDataRow As DataRow) As cResourceCategory

        Dim strCategoryName As String
        Dim myCategory As cResourceCategory = Nothing
        Dim vItem As Object

        Try

            ' The same conversion as in ReadExcelStringCell: text as is, numbers as text, and
            ' everything else as "".
            vItem = pDataRow("CategoryName")
            If TypeOf vItem Is DBNull Then 'unless allows nulls, each column in row is DBNull
                strCategoryName = ""
            ElseIf TypeOf vItem Is String Then
                strCategoryName = CType(vItem, String)
            ElseIf IsNumeric(vItem) Then
                strCategoryName = CType(vItem, String)
            Else
                strCategoryName = ""
            End If

            If strCategoryName <> "" Then
                myCategory = pResourceCategories.ItemWithName(strCategoryName)
                If myCategory Is Nothing Then
                    ' No parent is passed, so a category first seen on the Resources sheet is
                    ' always created at top level.
                    myCategory = AddCategory(pProject, strCategoryName, pResourceCategories, "")
                End If

            Else
                myCategory = pResourceCategories.FirstCategory
                If myCategory Is Nothing Then 'shouldn't be
                    ' Created and added directly, not through AddCategory. It becomes the first
                    ' category for later blank rows.
                    Dim oCategory As New cResourceCategory(pProject)
                    oCategory.Name = "Resources"
                    pResourceCategories.Add(oCategory)
                    myCategory = oCategory
                End If
            End If


        Catch ex As Exception

            MsgBox("Unable to Read Excel Category:" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try

        Return myCategory

    End Function

    ''' <summary>
    ''' Returns the category of that name, created only when the project has none. With a parent
    ''' name, the parent is found by name or created at top level, and the category is added under
    ''' it instead of at top level; one created at top level before, from a row naming it as a
    ''' parent, moves under it. Without a parent, a non-blank name gives a top-level category and a
    ''' blank name gives Nothing.
    ''' </summary>
    Private Function AddCategory(ByVal pProject As cDalreliaProject, ByVal pCategoryName As String, _
                                 ByVal pResourceCategories As colResourceCategories, ByVal pParentName As String) As cResourceCategory

        Dim parentCategory As cResourceCategory
        Dim myCategory As cResourceCategory = pResourceCategories.ItemWithName(pCategoryName)

        ' A category listed again, or already under a parent, stays as it is.
        If myCategory IsNot Nothing AndAlso (pParentName = "" OrElse myCategory.Parent IsNot Nothing) Then Return myCategory

        ' Example: rows "Crew" with parent "Labor", then "Labor" with no parent. The first row
        ' creates "Labor" at top level and "Crew" under it. The second row finds "Labor" and
        ' returns it unchanged.
        If pParentName <> "" Then

            ' A parent missing from the collection is created at top level, so a child row may
            ' come before its parent's own row.
            parentCategory = pResourceCategories.ItemWithName(pParentName)
            If parentCategory Is Nothing Then ' create Parent
                parentCategory = New cResourceCategory(pProject)
                parentCategory.Name = pParentName
                pResourceCategories.Add(parentCategory)
            End If

            If Not parentCategory Is Nothing Then ' create child

                ' Otherwise the category exists at top level without a parent. For example, "Crew"
                ' was listed earlier with no parent and is now listed under "Labor".
                If myCategory Is Nothing Then
                    myCategory = New cResourceCategory(pProject)
                    myCategory.Name = pCategoryName
                Else
                    pResourceCategories.Remove(myCategory) ' made at top level from a child's row
                End If
                myCategory.Parent = parentCategory
                ' The child is added to the parent's own list, not to pResourceCategories, so only
                ' top-level categories sit in that collection.
                parentCategory.Add(myCategory)
            End If


        Else

            ' A blank name with a blank parent creates nothing, and the function returns Nothing.
            If pCategoryName <> "" Then ' create First Level Category
                myCategory = New cResourceCategory(pProject)
                myCategory.Name = pCategoryName
                pResourceCategories.Add(myCategory)
            End If

        End If

        Return myCategory

    End Function

    ''' <summary>
    ''' Example: a workbook with sheets "Resources$" and "Sheet1$" gives False, True, False, False,
    ''' and Sheet1 is ignored. Names are lower-cased first, so "RESOURCES$" also matches.
    ''' </summary>
    Private Function GetTables(ByVal pSchemaTable As DataTable) As Boolean()

        ' Loop through table rows and set Boolean for Table Collection
        '	return Boolean Collection by key
        ' 0 - categories, 1 - resources, 2 - band assignments, 3 - activity assignments
        ' e.g. If bTables(0) Then ReadCategories

        Dim myRow As DataRow
        ' Dim x(3) gives indexes 0 to 3, one flag for each known sheet.
        Dim bTable(3) As Boolean
        Dim lTableIndex As Integer
        Dim vItem As Object
        Dim bAtLeastOne As Boolean = False
        Dim strTableName As String
        Dim strTemp As String

        bTable(0) = False
        bTable(1) = False
        bTable(2) = False
        bTable(3) = False

        For Each myRow In pSchemaTable.Rows
            vItem = myRow.Item("TABLE_NAME")

            ' TABLE_NAME holds names such as "Categories$". The "$" is part of every comparison
            ' below, so only worksheet names match.
            strTableName = CType(vItem, String)
            strTemp = strTableName.ToLower
            If strTemp = "categories$" Then
                bTable(0) = True
                bAtLeastOne = True
            ElseIf strTemp = "resources$" Then
                bTable(1) = True
                bAtLeastOne = True
            ElseIf strTemp = "bandassignments$" Then
                bTable(2) = True
                bAtLeastOne = True
            ElseIf strTemp = "activityassignments$" Then
                bTable(3) = True
                bAtLeastOne = True
            Else
                ' ignore worksheet
            End If

        Next

        ' Shown only when none of the four sheets is found. The caller then reads nothing, because
        ' every flag is False.
        If Not bAtLeastOne Then
            MsgBox("No Valid Tables found" & vbNewLine & "Valid worksheet name:" & vbNewLine & "Resources", MsgBoxStyle.Information)
        End If

        Return bTable

    End Function

#End Region


#Region "Write Primary Resource Form to Excel Workbook"

    ''' <summary>
    ''' Writes a workbook with the four import sheets and their header rows by running CREATE TABLE
    ''' through OLE DB, one command per sheet. The column names match the headers the readers look
    ''' for, except for ActivityID, which the activity reader accepts but which is not created here.
    ''' No data rows are written.
    ''' </summary>
    Public Sub WriteResourceFormToExcel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String)

        Dim strConn2003 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + _
                                    pSaveFileName + _
                                    ";Extended Properties=""Excel 8.0;HDR=YES;"""
        ' ACE is required for xlsx
        Dim strConn2007 As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + _
                                        pSaveFileName + _
                                        ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""
        Dim strConn As String
        ' The same four-character extension test as the import, so ".xls" and "xlsx" pick Jet or
        ' ACE. Any other ending returns before the cursor changes.
        Dim strExtension As String = Right(pSaveFileName, 4).ToLower
        If strExtension = ".xls" Then
            strConn = strConn2003
        ElseIf strExtension = "xlsx" Then
            strConn = strConn2007
        Else
            MsgBox("Unknown File Type: " & strExtension, MsgBoxStyle.Critical)
            Exit Sub
        End If

        Try
            ' Must Create and assign to strings or
            ' OleDbCommand constructor cannot resolve to the correct overload or something;
            ' just try to use one instruction of compound commands?
            pProject.ProjChart.Cursor = Cursors.WaitCursor

            ' With Jet and ACE, CREATE TABLE on an Excel connection adds a worksheet of that name,
            ' with the listed columns as its header row. TEXT, REAL and INTEGER set the column
            ' types.
            Dim strCategories As String = "CREATE TABLE Categories (CategoryName TEXT, CategoryParent TEXT)"
            Dim strResources As String = "CREATE TABLE Resources (CategoryName TEXT, ResourceName TEXT, ResourceType TEXT, CostRate REAL, CostInterval TEXT, WorkAmountPerDay REAL, WorkUnits TEXT, QuantityUnits TEXT, AccountNumber TEXT, Color TEXT)"
            Dim strBands As String = "CREATE TABLE BandAssignments (BandNumber INTEGER, BandName TEXT, AssignedWorkType TEXT, AssignedWorkAmount REAL, AssignedWorkUnits TEXT, ResourceNumber INTEGER, ResourceName TEXT, AssignedQuantity REAL)"
            Dim strActivities As String = "CREATE TABLE ActivityAssignments (ActivityNumber INTEGER, ActivityName TEXT, AssignedWorkType TEXT, AssignedWorkAmount REAL, AssignedWorkUnits TEXT, ResourceNumber INTEGER, ResourceName TEXT, AssignedQuantity REAL, BandNumber INTEGER, BandName TEXT)"

            Dim conn As DbConnection = NewOleDbConnection(strConn)
            Dim cmdCats As DbCommand = NewOleDbCommand(strCategories, conn)
            Dim cmdResources As DbCommand = NewOleDbCommand(strResources, conn)
            Dim cmdBands As DbCommand = NewOleDbCommand(strBands, conn)
            Dim cmdActivities As DbCommand = NewOleDbCommand(strActivities, conn)

            ' The commands run in order. The first one that throws skips the rest, the Finally
            ' still closes the connection, and the outer Catch shows the message.
            conn.Open()
            Try
                cmdCats.ExecuteNonQuery()
                cmdResources.ExecuteNonQuery()
                cmdBands.ExecuteNonQuery()
                cmdActivities.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try

        Catch ex As Exception

            MsgBox("Connection Error:" + ex.Message, MsgBoxStyle.OkOnly)
        End Try

        ' Placed after the Try, so the wait cursor set above is reset both after success and after
        ' a caught error.
        pProject.ProjChart.Cursor = Cursors.Default


    End Sub

#End Region

End Module
