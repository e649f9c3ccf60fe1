''' <summary>
''' Imports schedule data from a workbook through OLE DB and writes workbook templates and DataSets
''' back, choosing the Jet provider for ".xls" files and the ACE provider for ".xlsx" files. On
''' import, GetTables finds the Bands, Activities and Links sheets by name and fills
''' mDalreliaTableNames, which every reader then queries, so it must run before them. Activity rows
''' become tasks registered in mActivityIDs under their activity ID text, and the Links reader later
''' resolves its rows through that map. Code columns group tasks into nested bands through
''' mBandNames, the level caches and the sCodeValue fields. These fields survive between imports, so
''' the two readers that load activities clear them first.
''' </summary>
Module moduleP3Excel

    ''' <summary>
    ''' Holds the sheet names GetTables matched, using the same slots as its Boolean result: 0
    ''' bands, 1 activities, 2 links. A slot that matched nothing stays Nothing, so each reader is
    ''' only called when its flag is True.
    ''' </summary>
    Private mDalreliaTableNames() As String

    ''' <summary>
    ''' The readers get their connections from DbProviderFactories under the name System.Data.OleDb;
    ''' the provider this machine configures under that name is put in place first.
    ''' </summary>
    Sub New()
        UseConfiguredOleDbProvider()
    End Sub

#Region "Members"
    ''' <summary>
    ''' Maps each task's activity ID text to the task made for it. AddActivityID fills it during
    ''' ReadP3Activities, and ReadP3Links reads it to turn predecessor and successor IDs into task
    ''' IDs. Because SortedList rejects a key that is already present, each ID maps to the first
    ''' task that claimed it.
    ''' </summary>
    Private mActivityIDs As New SortedList(Of String, cTask)
    ''' <summary>
    ''' A live view of the sorted list's values, in key order, so it follows every Add and Clear on
    ''' mActivityIDs without being rebuilt.
    ''' </summary>
    Private mActivityIDList As IList(Of cTask) = mActivityIDs.Values

    ''' <summary>
    ''' Maps full code path names such as "AREA-N/PHASE-2" to the band made for them by
    ''' GetBandFromCodeName, so each distinct path produces one band per import however many rows
    ''' share it.
    ''' </summary>
    Private mBandNames As New SortedList(Of String, cBand)
    Private mBandNameList As IList(Of cBand) = mBandNames.Values

    ''' <summary>
    ''' These six fields cache the band last used at each code level. They survive between rows and
    ''' are cleared with mBandNames when an import starts. Consecutive rows with the same code path
    ''' reuse the cached band without a lookup.
    ''' </summary>
    Private oBandLevel1 As cBand = Nothing
    Private oBandLevel2 As cBand = Nothing
    Private oBandLevel3 As cBand = Nothing
    Private oBandLevel4 As cBand = Nothing
    Private oBandLevel5 As cBand = Nothing
    Private oBandLevel6 As cBand = Nothing

    ''' <summary>
    ''' Code values of the current activity row, one per configured code column.
    ''' AddP3CodeSearchCodes sets them, and GetBandFromP3SearchCode reads them right after, so they
    ''' carry data between those two calls rather than between rows.
    ''' </summary>
    Private sCodeValue1 As String = ""
    Private sCodeValue2 As String = ""
    Private sCodeValue3 As String = ""
    Private sCodeValue4 As String = ""
    Private sCodeValue5 As String = ""
    Private sCodeValue6 As String = ""

#End Region 'Members

#Region "Read P3 File"


    ''' <summary>
    ''' Imports activities from the workbook and, when a links sheet is also present, their
    ''' relationships. Bands are not read from a Bands sheet here; tasks are grouped by code or WBS
    ''' while the activities are read. The links step sits inside the activities branch because
    ''' ReadP3Links resolves IDs only through mActivityIDs, which the activities step fills.
    ''' </summary>
    Public Sub ReadExcelP3TasksDataSet(ByVal pProject As cDalreliaProject, _
                                      ByVal pFileName As String, _
                                      ByVal pBands As colBands, _
                                      ByVal pTasks As colTasks, _
                                      ByVal pLinks As colRelationships, _
                                      ByVal pProperties As cProperties, _
                                      ByVal pRows As colChartRows)
        '
        'Setup the connection to the database
        '
        Dim strAccessJetConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pFileName & _
            ";Extended Properties=""Excel 8.0;HDR=YES;"""
        ' HDR=YES makes the first worksheet row the column names, which is why the readers can
        ' look up cells by header text.
        Dim strAccessAceConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pFileName & _
            ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""
        Dim bTables() As Boolean
        Dim cn As System.Data.Common.DbConnection = Nothing
        Dim cmd As System.Data.Common.DbCommand = Nothing
        Dim table As DataTable
        Dim factory As System.Data.Common.DbProviderFactory = Nothing
        Dim bBandsFound As Boolean = False
        Dim bActivitiesFound As Boolean = False
        Dim oBandChart As cBand = Nothing

        Try
            factory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.OleDb")
            cn = factory.CreateConnection()
            ' Right(…, 4) takes the last four characters, so "Plan.XLS" gives ".xls" and
            ' "Plan.xlsx" gives "xlsx". Any other ending, such as "xlsm" or ".csv", shows the
            ' message and leaves before a connection is opened.
            Select Case Right(pFileName, 4).ToLower
                Case ".xls"
                    cn.ConnectionString = strAccessJetConn
                Case "xlsx"
                    cn.ConnectionString = strAccessAceConn
                Case Else
                    MsgBox("Unknown File Type: " & Right(pFileName, 4).ToLower, MsgBoxStyle.Critical)
                    Exit Sub
            End Select

            ' The connection is opened only to read the schema and is closed at once. Each reader
            ' opens and closes it again around its own Fill, and opening an already open
            ' connection would throw.
            cn.Open()

            table = cn.GetSchema("Tables")
            cn.Close()

            ' Must come before any reader, since the readers build their SELECT from the names
            ' this call stores.
            bTables = GetTables(table)

            ' Clearing both lists and the level bands stops IDs and code bands from an earlier
            ' import from matching rows in this file.
            mActivityIDs.Clear()
            mBandNames.Clear()
            oBandLevel1 = Nothing : oBandLevel2 = Nothing : oBandLevel3 = Nothing : oBandLevel4 = Nothing : oBandLevel5 = Nothing : oBandLevel6 = Nothing


            ' Slot 1 is the activities sheet. With no such sheet, nothing is imported and no
            ' message appears beyond the one GetTables may show.
            If bTables(1) Then
                ReadP3Activities(pProject, cn, factory, pBands, pTasks, pRows)
                bActivitiesFound = True

                If bTables(2) Then
                    ReadP3Links(pProject, cn, factory, pTasks, pLinks)
                End If

            End If

        Catch ex As Exception
            ' Catches errors from the factory lookup, from opening the file and from anything a
            ' reader lets escape, such as a failed Fill of the Activities sheet.
            If cn IsNot Nothing Then
                cn = Nothing
            End If
            MsgBox("Connection Error:" & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Reads only the Bands sheet into pBands through ReadP3Bands. Unlike the activity readers, it
    ''' leaves mActivityIDs, mBandNames and the level caches as they are.
    ''' </summary>
    Private Sub ReadExcelP3BandsDataSet(ByVal pProject As cDalreliaProject, _
                                      ByVal pFileName As String, _
                                      ByVal pBands As colBands, _
                                      ByVal pTasks As colTasks, _
                                      ByVal pLinks As colRelationships, _
                                      ByVal pProperties As cProperties, _
                                      ByVal pRows As colChartRows)
        '
        'Setup the connection to the database
        '
        Dim strAccessJetConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pFileName & _
            ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim strAccessAceConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pFileName & _
            ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""
        Dim bTables() As Boolean

        Dim cn As System.Data.Common.DbConnection = Nothing
        Dim cmd As System.Data.Common.DbCommand = Nothing
        Dim table As DataTable
        Dim factory As System.Data.Common.DbProviderFactory = Nothing
        Dim bBandsFound As Boolean = False
        Dim bActivitiesFound As Boolean = False


        Try
            factory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.OleDb")
            cn = factory.CreateConnection()
            Select Case Right(pFileName, 4).ToLower
                Case ".xls"
                    cn.ConnectionString = strAccessJetConn
                Case "xlsx"
                    cn.ConnectionString = strAccessAceConn
                Case Else
                    MsgBox("Unknown File Type: " & Right(pFileName, 4).ToLower, MsgBoxStyle.Critical)
                    Exit Sub
            End Select

            cn.Open()

            table = cn.GetSchema("Tables")
            cn.Close()

            bTables = GetTables(table)

            'Get Bands
            Dim colRawBands As colBands = Nothing
            ' Slot 0 is the bands sheet, and ReadP3Bands reports its own header or cell problems
            ' and then returns Nothing.
            If bTables(0) Then
                colRawBands = ReadP3Bands(pProject, cn, factory, pBands, pProperties, pRows)
                bBandsFound = True
            End If

        Catch ex As Exception
            If cn IsNot Nothing Then
                cn = Nothing
            End If
            MsgBox("Connection Error:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reads a links sheet whose PredID and SuccID columns hold numeric task IDs. It resolves them
    ''' against pTasks rather than mActivityIDs, so it can add links to tasks already in the project
    ''' without reading an Activities sheet.
    ''' </summary>
    Private Sub ReadExcelP3LinksDataSet(ByVal pProject As cDalreliaProject, _
                      ByVal pFileName As String, _
                      ByVal pBands As colBands, _
                      ByVal pTasks As colTasks, _
                      ByVal pLinks As colRelationships, _
                       ByVal pProperties As cProperties, _
                      ByVal pRows As colChartRows)
        '
        'Setup the connection to the database
        '
        Dim strAccessJetConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pFileName & _
            ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim strAccessAceConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pFileName & _
            ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""
        Dim bTables() As Boolean
        Dim cn As System.Data.Common.DbConnection = Nothing
        Dim cmd As System.Data.Common.DbCommand = Nothing
        Dim table As DataTable
        Dim factory As System.Data.Common.DbProviderFactory = Nothing
        Dim bBandsFound As Boolean = False
        Dim bActivitiesFound As Boolean = False
        Try
            factory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.OleDb")
            cn = factory.CreateConnection()
            Select Case Right(pFileName, 4).ToLower
                Case ".xls"
                    cn.ConnectionString = strAccessJetConn
                Case "xlsx"
                    cn.ConnectionString = strAccessAceConn
                Case Else
                    MsgBox("Unknown File Type: " & Right(pFileName, 4).ToLower, MsgBoxStyle.Critical)
                    Exit Sub
            End Select

            cn.Open()

            table = cn.GetSchema("Tables")
            cn.Close()

            bTables = GetTables(table)

            ' The links slot matches any sheet whose name contains "relationships" or "links".
            If bTables(2) Then
                ReadP3LinksAddToTasks(pProject, cn, factory, pTasks, pLinks)
            End If

        Catch ex As Exception
            If cn IsNot Nothing Then
                cn = Nothing
            End If
            MsgBox("Connection Error:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Performs the full import in a fixed order: bands first, so activity grouping and the later
    ''' row layout can find them; then activities, which fill mActivityIDs; then links, which need
    ''' that map. After that, when both bands and activities were found, it lays out chart rows band
    ''' by band.
    ''' </summary>
    Private Sub ReadExcelP3BandsTasksLinksDataSet(ByVal pProject As cDalreliaProject, _
                                    ByVal pFileName As String, _
                                    ByVal pBands As colBands, _
                                    ByVal pTasks As colTasks, _
                                    ByVal pLinks As colRelationships, _
                                    ByVal pProperties As cProperties, _
                                    ByVal pRows As colChartRows)
        '
        'Setup the connection to the database
        '
        Dim strAccessJetConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pFileName & _
            ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim strAccessAceConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pFileName & _
            ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""
        Dim bTables() As Boolean
        Dim cn As System.Data.Common.DbConnection = Nothing
        Dim cmd As System.Data.Common.DbCommand = Nothing
        Dim table As DataTable
        Dim factory As System.Data.Common.DbProviderFactory = Nothing
        Dim bBandsFound As Boolean = False
        Dim bActivitiesFound As Boolean = False
        Dim orawbands As IList(Of cBand)
        Dim frmChart As frmChart

        Try
            factory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.OleDb")
            cn = factory.CreateConnection()
            Select Case Right(pFileName, 4).ToLower
                Case ".xls"
                    cn.ConnectionString = strAccessJetConn
                Case "xlsx"
                    cn.ConnectionString = strAccessAceConn
                Case Else
                    MsgBox("Unknown File Type: " & Right(pFileName, 4).ToLower, MsgBoxStyle.Critical)
                    Exit Sub
            End Select

            cn.Open()

            table = cn.GetSchema("Tables")
            cn.Close()

            bTables = GetTables(table)

            ' Clears state left by an earlier import, so old activity IDs and code bands cannot
            ' match rows in this file.
            mActivityIDs.Clear()
            mBandNames.Clear()
            oBandLevel1 = Nothing : oBandLevel2 = Nothing : oBandLevel3 = Nothing : oBandLevel4 = Nothing : oBandLevel5 = Nothing : oBandLevel6 = Nothing

            'Get Bands
            Dim colRawBands As colBands = Nothing
            If bTables(0) Then
                colRawBands = ReadP3Bands(pProject, cn, factory, pBands, pProperties, pRows)
                bBandsFound = True
            End If

            If bTables(1) Then
                ReadP3Activities(pProject, cn, factory, pBands, pTasks, pRows)
                bActivitiesFound = True
            End If

            If bTables(2) Then
                ReadP3Links(pProject, cn, factory, pTasks, pLinks)
            End If

            'Read Structure
            frmChart = pProject.ProjChart

            ' The layout runs only when both sheets were present and ReadP3Bands returned a
            ' non-empty collection. If the bands sheet failed validation, the imported tasks keep
            ' the rows they were given during the activity read.
            If bBandsFound And bActivitiesFound Then
                If colRawBands IsNot Nothing Then
                    If colRawBands.Count > 0 Then

                        Dim iLevel1RowNumber As Integer
                        Dim oLevel1Band As cBand
                        ' Only root bands are laid out at this level and ordered by start date.
                        ' Each one's sub-bands are placed below it by MoveBandsAndTasksToNewRow,
                        ' so the nesting from ParentBandID sets the vertical order.
                        Dim colNewBands As colBands = colRawBands.RootBands
                        orawbands = colNewBands.BandsSortedByStartDateAscending
                        ' The layout starts at the row the earliest root band already occupies, so
                        ' the rows above it are not touched.
                        iLevel1RowNumber = orawbands.Item(0).ChartRow.ChartRowNumber

                        ' For each root band: the band takes the current row, its own tasks go on
                        ' the rows after it, its sub-bands and their tasks follow, and one extra
                        ' row is added as a gap before the next root band. Each move call returns
                        ' the row number the next step continues from.
                        For Each oLevel1Band In orawbands
                            Dim oBand As cBand = oLevel1Band
                            oBand.MoveToNewRow(iLevel1RowNumber)
                            If oBand.Tasks.Count > 0 Then
                                iLevel1RowNumber = frmChart.MoveTasksToNewRow(oBand.Tasks, iLevel1RowNumber + 1)
                            End If


                            iLevel1RowNumber = oBand.SubBands.MoveBandsAndTasksToNewRow(frmChart, iLevel1RowNumber + 1, pRows)

                            iLevel1RowNumber = iLevel1RowNumber + 1
                            ' Keeps the chart at least ten rows past the current row whenever it
                            ' comes within five rows of the end. Example: with 100 rows and a
                            ' current row of 97, 97 > 95, so 97 − 100 + 10 = 7 rows are added,
                            ' giving 107.
                            If iLevel1RowNumber > pRows.Count - 5 Then
                                pRows.AddRows(iLevel1RowNumber - pRows.Count + 10)
                            End If

                            oBand = Nothing
                        Next

                    End If
                End If
            End If

        Catch ex As Exception
            If cn IsNot Nothing Then
                cn = Nothing
            End If
            MsgBox("Connection Error:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the Bands sheet. It checks that the BandID, BandName and ParentBandID headers all
    ''' exist, then updates or creates one band per row and returns the bands it touched, in sheet
    ''' order. Parent links are set only after every row is read. On any failure, it shows a message
    ''' and returns Nothing, which the caller treats as no bands to lay out.
    ''' </summary>
    Private Function ReadP3Bands(ByVal pProject As cDalreliaProject, _
                               ByVal pCn As System.Data.Common.DbConnection, _
                               ByVal pFactory As System.Data.Common.DbProviderFactory, _
                               ByVal pBands As colBands, _
                               ByVal pProperties As cProperties, _
                               ByVal pRows As colChartRows) As colBands
        Dim cmd As System.Data.Common.DbCommand = Nothing
        Dim da As System.Data.Common.DbDataAdapter = Nothing
        Dim ds As System.Data.DataSet = Nothing
        Dim iBandID As Long
        Dim sBandName As String
        Dim iParentBandID As Long
        Dim dt As DataTable = Nothing
        Dim dr As DataRow = Nothing
        Dim bColumn_BandID As Boolean = False
        Dim bColumn_BandName As Boolean = False
        Dim bColumn_ParentBandID As Boolean = False

        Dim colBandsFound As New colBands(pProject)
        Dim oValue

        Try
            cmd = pFactory.CreateCommand
            ' The sheet name comes from the workbook schema and is bracketed so that names with
            ' spaces or other punctuation still form a valid query.
            cmd.CommandText = "SELECT * FROM [" & mDalreliaTableNames(0) & "]"
            cmd.Connection = pCn

            da = pFactory.CreateDataAdapter()
            da.SelectCommand = cmd

            ds = New System.Data.DataSet

            ' The Try/Finally returns the connection closed even when Fill throws, because the
            ' next reader opens the same connection again.
            pCn.Open()
            Try
                da.Fill(ds)
            Finally
                pCn.Close()
            End Try

            ' Fill puts the single result set in the first table of the new DataSet.
            dt = ds.Tables(0)
        Catch ex As Exception
            MsgBox("Unable to open or read the Bands worksheet" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try

        Try
            ' Every header is checked before any report is made, so one message lists all the
            ' missing names rather than only the first.
            For Each oColumn As DataColumn In dt.Columns
                Select Case oColumn.ColumnName
                    Case "BandID"
                        bColumn_BandID = True
                    Case "BandName"
                        bColumn_BandName = True
                    Case "ParentBandID"
                        bColumn_ParentBandID = True
                End Select
            Next
            Dim StrError As String = ""
            If Not bColumn_BandID Then
                StrError = "Invalid name for BandID column header"
            End If
            If Not bColumn_BandName Then
                If StrError = "" Then
                    StrError = "Invalid name for BandName column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for BandName column header"
                End If
            End If
            If Not bColumn_ParentBandID Then
                If StrError = "" Then
                    StrError = "Invalid name for ParentBandID column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for ParentBandID column header"
                End If
            End If
            If Not StrError = "" Then
                MsgBox("Unable to validate Bands worksheet column header names:" _
                       & vbCr & vbLf & StrError, MsgBoxStyle.Critical)
                ReadP3Bands = Nothing
                Exit Function
            End If
        Catch ex As Exception
            MsgBox("Unable to validate Bands worksheet column header names" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try
        '
        Try
            For Each dr In dt.Rows
                ' A blank or non-numeric BandID becomes 0, which GetOrCreateBandWithID treats as
                ' no existing band to update. For example, "abc" gives 0 and a new band; 12
                ' updates band 12 if pBands has it.
                oValue = dr("BandID")
                If TypeOf oValue Is DBNull Then
                    iBandID = 0
                Else
                    If IsNumeric(oValue) Then
                        iBandID = CLng(oValue)
                    Else
                        iBandID = 0
                    End If
                End If

                ' Only a text cell is taken as the name. A name the provider reads as a number,
                ' such as 2024, becomes "New Band".
                oValue = dr("BandName")
                If TypeOf oValue Is DBNull Then
                    sBandName = "New Band"
                ElseIf TypeOf oValue Is String Then
                    sBandName = oValue
                Else
                    sBandName = "New Band"

                End If

                ' A blank or non-numeric parent becomes 0.
                oValue = dr("ParentBandID")
                If TypeOf oValue Is DBNull Then
                    iParentBandID = 0
                Else
                    If IsNumeric(oValue) Then
                        iParentBandID = CLng(oValue)
                    Else
                        iParentBandID = 0
                    End If
                End If
                '

                Dim orawband As cBand = GetOrCreateBandWithID(iBandID, sBandName, pProject, pBands, pProperties, pRows)

                ' The sheet's own IDs are stored on the band even when a new band was created, so
                ' parent links are resolved from sheet IDs rather than from the IDs the project
                ' assigns.
                If Not (orawband Is Nothing) Then
                    orawband.WbsId = iBandID
                    orawband.WbsParentWbsId = iParentBandID
                End If

                colBandsFound.Add(orawband)

            Next
            ' Runs once, after the loop, when every band from the sheet carries its sheet IDs, so
            ' a child row may come before its parent row.
            Call pBands.SetParentBandsFromWbsId()
            Return colBandsFound
        Catch ex As Exception
            MsgBox("Invalid Bands worksheet cell value" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Reads the Activities sheet and turns each row that has an OD cell into a task. Dates are
    ''' clamped to the project span, the start is moved onto a workday, and the finish is derived
    ''' from the duration. Progress, cost and code values are attached. The task is then placed in a
    ''' band chosen by the grouping setting and registered under its activity ID for the links
    ''' reader.
    ''' </summary>
    Private Sub ReadP3Activities(ByVal pProject As cDalreliaProject, _
                                 ByVal pCn As System.Data.Common.DbConnection, _
                                 ByVal pFactory As System.Data.Common.DbProviderFactory, _
                                 ByVal pBands As colBands, _
                                 ByVal pTasks As colTasks, _
                                 ByVal pRows As colChartRows)
        Dim cmd As System.Data.Common.DbCommand = Nothing
        Dim da As System.Data.Common.DbDataAdapter
        Dim ds As System.Data.DataSet
        Dim dt As DataTable
        Dim dr As DataRow

        Dim bColumn_ACT As Boolean = False
        Dim bColumn_TITLE As Boolean = False
        Dim bColumn_ES As Boolean = False
        Dim bColumn_EF As Boolean = False
        Dim bColumn_OD As Boolean = False
        Dim bColumn_RD As Boolean = False
        Dim bColumn_PCT As Boolean = False
        Dim bColumn_BC As Boolean = False
        Dim bColumn_AC As Boolean = False
        Dim bColumn_WBS As Boolean = False

        Dim bDurationError As Boolean
        Dim bMilestone As Boolean
        Dim iDayDuration As Integer
        Dim fPercentComplete As Single
        Dim iDayRemaining As Integer

        Dim oValue
        Dim sActivityID As String
        Dim sWBS As String
        Dim sTaskName As String
        Dim dtmTaskStartDate As DateTime
        Dim dtmTaskFinishDate As DateTime
        Dim fActualTaskCost As Single
        Dim fPlannedTaskValue As Single

        Dim oBand As cBand = Nothing
        Dim iMinimumDays As Integer = 0
        Dim bNameResetToTaskLength As Boolean = True
        ' The minimum date gap and name-reset settings are passed to AddTaskToBandAndRow for every
        ' task and decide how it is fitted into a chart row.
        iMinimumDays = My.Settings.DalreliaTasksDateMinGap
        bNameResetToTaskLength = My.Settings.DalreliaTasksNameResetToTaskLength

        'Get current Task Codes
        Dim oDalreliaProps As cProperties = pProject.Properties

        cmd = pFactory.CreateCommand
        cmd.CommandText = "SELECT * FROM [" & mDalreliaTableNames(1) & "]"
        cmd.Connection = pCn

        da = pFactory.CreateDataAdapter()
        da.SelectCommand = cmd
        ds = New System.Data.DataSet()

        ' Unlike the header and row steps, this Fill is outside this method's own Try, so a read
        ' failure reaches the caller and is shown as a connection error.
        pCn.Open()
        Try
            da.Fill(ds)
        Finally
            pCn.Close()
        End Try

        dt = ds.Tables(0)

        Try
            ' ACT, TITLE, ES, EF, RD and PCT are required. BC, AC and WBS are optional and are
            ' read only when their flags show they exist.
            For Each oColumn As DataColumn In dt.Columns
                Select Case oColumn.ColumnName
                    Case "ACT"
                        bColumn_ACT = True
                    Case "TITLE"
                        bColumn_TITLE = True
                    Case "ES"
                        bColumn_ES = True
                    Case "EF"
                        bColumn_EF = True
                    Case "OD"
                        bColumn_OD = True
                    Case "RD"
                        bColumn_RD = True
                    Case "PCT"
                        bColumn_PCT = True
                    Case "BC"
                        bColumn_BC = True
                    Case "AC"
                        bColumn_AC = True
                    Case "WBS"
                        bColumn_WBS = True
                End Select
            Next
            Dim StrError As String = ""
            If Not bColumn_ACT Then
                StrError = "Invalid name for Activity ID column header"
            End If
            If Not bColumn_TITLE Then
                If StrError = "" Then
                    StrError = "Invalid name for Activity Name column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for Activity Name column header"
                End If
            End If

            If Not bColumn_ES Then
                If StrError = "" Then
                    StrError = "Invalid name for Start Date column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for Start Date column header"
                End If
            End If

            If Not bColumn_EF Then
                If StrError = "" Then
                    StrError = "Invalid name for Finish Date column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for Finish Date column header"
                End If
            End If

            If Not bColumn_RD Then
                If StrError = "" Then
                    StrError = "Invalid name for Remaining Duration column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for Remaining Duration column header"
                End If
            End If

            If Not bColumn_PCT Then
                If StrError = "" Then
                    StrError = "Invalid name for PercentComplete column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for PercentComplete column header"
                End If
            End If
            '
            If Not StrError = "" Then
                MsgBox("Unable to validate Activities worksheet column header names:" _
                       & vbCr & vbLf & StrError, MsgBoxStyle.Critical)
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Unable to validate Activites worksheet column header names" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        'Check Activities
        Try

            'Get Time Units
            Dim oProjectSpan As cProjectSpan = pProject.ProjSpan
            ' The first and last days of the project span bound every task start below.
            Dim dtmStart As Date = oProjectSpan.FirstDay.DayDate
            Dim dtmFinish As Date = oProjectSpan.Lastday.DayDate

            'Get Current Code
            Dim oSearchCodes As colActivityCodes = pProject.ActivityCodes
            ' These settings name the code columns to read. An empty name makes
            ' AddP3CodeSearchCodes skip that code entirely.
            Dim sCode1 As String = My.Settings.P3Code1Name
            Dim sCode2 As String = My.Settings.P3Code2Name
            Dim sCode3 As String = My.Settings.P3Code3Name
            Dim sCode4 As String = My.Settings.P3Code4Name
            Dim sCode5 As String = My.Settings.P3Code5Name
            Dim sCode6 As String = My.Settings.P3Code6Name
            ' 1 groups tasks into code path bands and 2 into bands named by the WBS column. Any
            ' other value, or 2 without a WBS column, leaves every task in pBands.FirstBand.
            Dim iGroupMethod As Integer = My.Settings.P3BandGroupMethod

            For Each dr In dt.Rows

                ' Both flags are reset on each row, because the skip and milestone decisions are
                ' made per row.
                bDurationError = False
                bMilestone = False
                oValue = dr("ACT")
                If TypeOf oValue Is DBNull Then
                    sActivityID = ""
                ElseIf TypeOf oValue Is String Then
                    sActivityID = oValue
                    sActivityID = sActivityID.Trim
                Else
                    ' A column of purely numeric IDs gives numbers; they are read as their text.
                    sActivityID = CStr(oValue)
                End If

                ' Only text is kept as the task name. A number in TITLE gives "New Activity".
                oValue = dr("TITLE")
                If TypeOf oValue Is DBNull Then
                    sTaskName = "New Activity"
                ElseIf TypeOf oValue Is String Then
                    sTaskName = oValue
                Else
                    sTaskName = "New Activity"
                End If

                ' Date.MaxValue marks a start that is missing or unreadable. The milestone test
                ' below relies on that mark.
                oValue = dr("ES")
                If TypeOf oValue Is DBNull Then
                    dtmTaskStartDate = Date.MaxValue
                ElseIf TypeOf oValue Is Date Then
                    dtmTaskStartDate = oValue
                ElseIf TypeOf oValue Is String Then
                    dtmTaskStartDate = P3StringToDate(oValue)
                Else
                    dtmTaskStartDate = Date.MaxValue
                End If

                ' A missing finish is always Date.MinValue. A string that P3StringToDate cannot
                ' parse returns MaxValue, which is changed here to MinValue so that both cases
                ' look the same.
                oValue = dr("EF")
                If TypeOf oValue Is DBNull Then
                    dtmTaskFinishDate = Date.MinValue
                ElseIf TypeOf oValue Is Date Then
                    dtmTaskFinishDate = oValue
                ElseIf TypeOf oValue Is String Then
                    dtmTaskFinishDate = P3StringToDate(oValue)
                    If dtmTaskFinishDate = Date.MaxValue Then
                        dtmTaskFinishDate = Date.MinValue
                    End If
                Else
                    dtmTaskFinishDate = Date.MinValue
                End If

                ' A blank OD cell sets bDurationError, and the whole row is skipped: no task, no
                ' ID and no codes. A non-numeric OD still gives a task with duration 0.
                oValue = dr("OD")
                If TypeOf oValue Is DBNull Then
                    bDurationError = True
                    iDayDuration = 0
                ElseIf IsNumeric(oValue) Then
                    ' The implicit conversion rounds to the nearest integer, with halves going to
                    ' the even number, so 2.5 becomes 2 and 3.5 becomes 4.
                    iDayDuration = oValue
                Else
                    iDayDuration = 0
                End If

                If Not bDurationError Then
                    oValue = dr("RD")
                    If TypeOf oValue Is DBNull Then
                        iDayRemaining = 0
                    ElseIf IsNumeric(oValue) Then
                        iDayRemaining = oValue
                    Else
                        iDayRemaining = 0
                    End If
                    oValue = dr("PCT")
                    If TypeOf oValue Is DBNull Then
                        fPercentComplete = 0
                    ElseIf IsNumeric(oValue) Then
                        ' PCT holds a percentage and is stored as a fraction: 75 gives 0.75, and
                        ' 100 gives exactly 1, which later sets ActualFinish.
                        fPercentComplete = CSng(oValue) / 100
                    Else
                        fPercentComplete = 0
                    End If
                    If bColumn_BC Then
                        oValue = dr("BC")
                        If TypeOf oValue Is DBNull Then
                            fPlannedTaskValue = 0
                        ElseIf IsNumeric(oValue) Then
                            fPlannedTaskValue = CType(oValue, Single)
                        Else
                            fPlannedTaskValue = 0
                        End If
                    Else
                        fPlannedTaskValue = 0
                    End If
                    If bColumn_AC Then
                        oValue = dr("AC")
                        If TypeOf oValue Is DBNull Then
                            fActualTaskCost = 0
                        ElseIf IsNumeric(oValue) Then
                            fActualTaskCost = oValue
                        Else
                            fActualTaskCost = 0
                        End If
                    Else
                        fActualTaskCost = 0
                    End If
                    ' A row is a milestone only when OD is 0 and ES is missing or unreadable. An
                    ' OD of 0 with a valid ES gives a normal one-day task.
                    If iDayDuration = 0 And dtmTaskStartDate = Date.MaxValue Then
                        bMilestone = True
                    End If

                    If bColumn_WBS Then
                        oValue = dr("WBS")
                        If TypeOf oValue Is DBNull Then
                            sWBS = ""
                        ElseIf TypeOf oValue Is String Then
                            sWBS = oValue
                        Else
                            sWBS = ""
                        End If
                    Else
                        sWBS = ""
                    End If

                    ' A milestone takes its date from EF. Example: OD 0, ES blank, EF 10 March
                    ' gives a milestone on 10 March. With EF also blank, the start becomes
                    ' Date.MinValue and is clamped to the project's first day next.
                    If bMilestone Then
                        If dtmTaskStartDate = Date.MaxValue Then
                            dtmTaskStartDate = dtmTaskFinishDate
                        End If
                    End If


                    'check out of bounds
                    If dtmTaskStartDate < dtmStart Then
                        dtmTaskStartDate = dtmStart
                    End If
                    If dtmTaskStartDate > dtmFinish Then
                        dtmTaskStartDate = dtmStart
                    End If

                    'find the start day

                    Dim oStartDay As cCalendarDay = oProjectSpan.Days.Item(dtmTaskStartDate)
                    If oStartDay Is Nothing Then
                        oStartDay = oProjectSpan.FirstDay
                    End If


                    ' Workday(0) and NextWorkDayFromDay(0, …) use calendar 0. A start on a day
                    ' that calendar marks as non-working moves forward to the next working day,
                    ' and the task's start date follows.
                    If oStartDay.Workday(0) = False Then
                        oStartDay = oProjectSpan.NextWorkDayFromDay(0, oStartDay)
                        dtmTaskStartDate = oStartDay.DayDate
                    End If
                    'need to determine the finish day
                    Dim iTempDuration As Integer = iDayDuration
                    ' Durations below one day are raised to one, so zero-length rows and
                    ' milestones still occupy a single day. This raised value is also what the
                    ' progress test below compares against.
                    If iDayDuration < 1 Then
                        iDayDuration = 1
                    End If

                    ' The start counts as the first day, so a task of D days ends D − 1 workdays
                    ' after it. Example: with Monday to Friday working in calendar 0, a 5-day task
                    ' starting Monday finishes that Friday.
                    If iDayDuration = 1 Then
                        dtmTaskFinishDate = dtmTaskStartDate
                    Else
                        dtmTaskFinishDate = oProjectSpan.WorkDaysFromDate(pProject, 0, dtmTaskStartDate, iDayDuration - 1)
                    End If

                    'Add the task
                    Dim oTaskCreated As cTask
                    ' Milestones use the constructor that takes the properties second and a final
                    ' True. Other tasks use the one that takes them last.
                    If bMilestone Then
                        oTaskCreated = New cTask(pProject, pProject.Properties, 0, sTaskName, dtmTaskStartDate, dtmTaskFinishDate, True)
                    Else
                        oTaskCreated = New cTask(pProject, 0, sTaskName, dtmTaskStartDate, dtmTaskFinishDate, pProject.Properties)
                    End If

                    If Not oTaskCreated Is Nothing Then

                        ' Each imported task gets a fresh Guid, so importing the same sheet twice
                        ' gives distinct tasks.
                        oTaskCreated.gID = System.Guid.NewGuid()
                        oTaskCreated.ActivityID = sActivityID

                        If bMilestone Then
                            oTaskCreated.Milestone = True
                        End If

                        ' Less remaining than planned duration means work has begun. Example: OD
                        ' 10 and RD 4 set ActualStart to the start. Because durations below 1 were
                        ' raised to 1, OD 0 with RD 0 also gives 0 < 1 and an actual start.
                        If iDayRemaining < iDayDuration Then
                            oTaskCreated.ActualStart = oTaskCreated.Start
                        End If
                        ' Only exactly 100 percent complete sets the actual finish. A PCT of 99.9
                        ' leaves it unset.
                        If fPercentComplete = 1.0! Then
                            oTaskCreated.ActualFinish = oTaskCreated.Finish
                        End If
                        If iDayRemaining = 0 Then
                            oTaskCreated.DurationRemainingMinutes = 0
                        Else
                            ' Remaining work is stored in minutes, counting conWorkMinutesPerDay
                            ' minutes for each remaining day. For example, RD 3 gives three times
                            ' that constant.
                            oTaskCreated.DurationRemainingMinutes = iDayRemaining * conWorkMinutesPerDay
                        End If
                        'add more data

                        oTaskCreated.PlannedTaskValue = fPlannedTaskValue
                        oTaskCreated.ActualTaskCost = fActualTaskCost


                        'To Bands
                        Call AddP3CodeSearchCodes(pProject, dr, oTaskCreated, oSearchCodes, sCode1, sCode2, sCode3, sCode4, sCode5, sCode6)

                        'Add to CODE Bands

                        If iGroupMethod = 1 Then
                            oBand = GetBandFromP3SearchCode(pProject, pBands, oDalreliaProps, pRows, _
                                                        sCodeValue1, sCodeValue2, sCodeValue3, sCodeValue4, _
                                                        sCodeValue5, sCodeValue6)
                        ElseIf bColumn_WBS And iGroupMethod = 2 Then
                            oBand = GetBandFromWbsName(sWBS, pProject, pBands, oDalreliaProps, pRows)
                        End If

                        If oBand Is Nothing Then
                            oBand = pBands.FirstBand
                        End If

                        ' Band placement and ID registration happen only when pTasks accepts the
                        ' task, which its positive return signals. A rejected task is therefore
                        ' absent from mActivityIDs, and link rows that name it report "Cannot
                        ' Find".
                        If pTasks.Add(oTaskCreated, False) > 0 Then
                            Call oBand.AddTaskToBandAndRow(oTaskCreated, pRows, False, iMinimumDays, bNameResetToTaskLength)
                            ' oBand is declared outside the loop. Clearing it here stops the next
                            ' row from inheriting this row's band when its grouping branch assigns
                            ' nothing.
                            oBand = Nothing
                            Call AddActivityID(oTaskCreated)
                        End If
                    End If
                End If
            Next
            ' Called once after all rows so the root bands' start and end take in every task added
            ' to them.
            pBands.ResetRootBandsSpanStartEnd()
        Catch ex As Exception
            ' An exception stops the remaining rows, but tasks already added stay in the project
            ' with their bands and IDs.
            MsgBox("Invalid Activities worksheet cell value" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the band for a WBS value: an existing band with that name in pBands, or a newly
    ''' created one marked with the same WbsName. An empty WBS gives Nothing, and the caller then
    ''' uses FirstBand. These bands are found by name in pBands each time, not through mBandNames.
    ''' </summary>
    Private Function GetBandFromWbsName(ByVal pBandName As String, _
                                ByVal pProject As cDalreliaProject, _
                                ByVal pBands As colBands, _
                                ByVal pProperties As cProperties, _
                                ByVal pRows As colChartRows) As cBand


        GetBandFromWbsName = Nothing

        Dim oNextSubBand As cBand

        'Do not use an Empty band
        If Not pBandName = "" Then
            oNextSubBand = pBands.ItemWithName(pBandName)

            If Not (oNextSubBand Is Nothing) Then
                'Lookup current band
                GetBandFromWbsName = oNextSubBand
            Else
                'Create one
                GetBandFromWbsName = GetOrCreateBand(pProject, 0, pBandName, pBands, pProperties, pRows, True)
                GetBandFromWbsName.WbsName = pBandName
            End If

        End If

    End Function

    ''' <summary>
    ''' Builds one band per enabled code level, each named by the full path of codes up to that
    ''' level, and nests each level under the one above. Example: with codes AREA and PHASE, values
    ''' "N" and "" and levels 1 and 2 enabled, level 1 is "AREA-N" and level 2 is
    ''' "AREA-N/PHASE-Undefined". Level 2 is made a sub-band of level 1, and the deepest enabled
    ''' level is returned.
    ''' </summary>
    Private Function GetBandFromP3SearchCode(ByVal pProject As cDalreliaProject, _
                                    ByVal pBands As colBands, _
                                     ByVal pProperties As cProperties, _
                                     ByVal pRows As colChartRows, _
                                     ByVal pCode1Value As String, _
                                     ByVal pCode2Value As String, _
                                     ByVal pCode3Value As String, _
                                     ByVal pCode4Value As String, _
                                     ByVal pCode5Value As String, _
                                     ByVal pCode6Value As String) As cBand
        Dim sCode1 As String = My.Settings.P3Code1Name
        Dim sCode2 As String = My.Settings.P3Code2Name
        Dim sCode3 As String = My.Settings.P3Code3Name
        Dim sCode4 As String = My.Settings.P3Code4Name
        Dim sCode5 As String = My.Settings.P3Code5Name
        Dim sCode6 As String = My.Settings.P3Code6Name
        ' A level whose setting is 0 is skipped, but the path keeps growing from what came before.
        ' With level 1 off and level 2 on, the name starts with "/", as in "/PHASE-2".
        Dim iGroupCodeLevel1 As Integer = My.Settings.P3GroupLevel1
        Dim iGroupCodeLevel2 As Integer = My.Settings.P3GroupLevel2
        Dim iGroupCodeLevel3 As Integer = My.Settings.P3GroupLevel3
        Dim iGroupCodeLevel4 As Integer = My.Settings.P3GroupLevel4
        Dim iGroupCodeLevel5 As Integer = My.Settings.P3GroupLevel5
        Dim iGroupCodeLevel6 As Integer = My.Settings.P3GroupLevel6

        GetBandFromP3SearchCode = Nothing

        'creates the group bands from the codes
        Dim sCodeName As String = ""
        'Add codes
        If Not iGroupCodeLevel1 = 0 Then
            'Code 1
            If Not pCode1Value = "" Then
                ' An empty code value still makes a band, named "-Undefined", so tasks without a
                ' value are grouped together rather than being left out.
                sCodeName = sCode1 & "-" & pCode1Value
            Else
                sCodeName = sCode1 & "-Undefined"
            End If

            'Do not use an Empty band
            If (Not sCodeName = "") Then
                ' The cached band is reused while consecutive rows give the same path name.
                ' Because the name is the full path, an equal name also means equal parents. A
                ' different name triggers a lookup or creation through mBandNames.
                If oBandLevel1 Is Nothing Then
                    oBandLevel1 = GetBandFromCodeName(sCodeName, pProject, pBands, pProperties, pRows)
                Else
                    If Not oBandLevel1.Name = sCodeName Then
                        oBandLevel1 = GetBandFromCodeName(sCodeName, pProject, pBands, pProperties, pRows)
                    End If
                End If


            End If

            ' Falls back to the first band when the lookup produced nothing, so the level always
            ' ends with a band to return.
            If oBandLevel1 Is Nothing Then
                oBandLevel1 = pBands.FirstBand
            End If
            GetBandFromP3SearchCode = oBandLevel1
        End If

        If Not iGroupCodeLevel2 = 0 Then
            'Code 2
            If Not pCode2Value = "" Then
                sCodeName = sCodeName & "/" & sCode2 & "-" & pCode2Value
            Else
                sCodeName = sCodeName & "/" & sCode2 & "-Undefined"
            End If
            'Do not use an Empty band
            If Not sCodeName = "" Then
                If oBandLevel2 Is Nothing Then
                    oBandLevel2 = GetBandFromCodeName(sCodeName, pProject, pBands, pProperties, pRows)
                Else
                    If Not oBandLevel2.Name = sCodeName Then
                        oBandLevel2 = GetBandFromCodeName(sCodeName, pProject, pBands, pProperties, pRows)
                    End If
                End If

            End If
            ' The parent link is applied on every call, cached or not, so a band whose parent
            ' changed is re-attached under the current level above.
            If (Not oBandLevel1 Is Nothing) And (Not oBandLevel2 Is Nothing) Then
                Call oBandLevel2.ChangeToSubBandofParentBand(oBandLevel1)
            ElseIf oBandLevel2 Is Nothing Then
                oBandLevel2 = pBands.FirstBand
            End If
            GetBandFromP3SearchCode = oBandLevel2
        End If

        If Not iGroupCodeLevel3 = 0 Then
            'Code 3
            If Not pCode3Value = "" Then
                sCodeName = sCodeName & "/" & sCode3 & "-" & pCode3Value
            Else
                sCodeName = sCodeName & "/" & sCode3 & "-Undefined"
            End If
            'Do not use an Empty band
            If Not sCodeName = "" Then
                If oBandLevel3 Is Nothing Then
                    oBandLevel3 = GetBandFromCodeName(sCodeName, pProject, pBands, pProperties, pRows)
                Else
                    If Not oBandLevel3.Name = sCodeName Then
                        oBandLevel3 = GetBandFromCodeName(sCodeName, pProject, pBands, pProperties, pRows)
                    End If
                End If

            End If
            If (Not oBandLevel2 Is Nothing) And (Not oBandLevel3 Is Nothing) Then
                Call oBandLevel3.ChangeToSubBandofParentBand(oBandLevel2)
            ElseIf oBandLevel3 Is Nothing Then
                oBandLevel3 = pBands.FirstBand
            End If
            GetBandFromP3SearchCode = oBandLevel3
        End If

        If Not iGroupCodeLevel4 = 0 Then
            'Code 4
            If Not pCode4Value = "" Then
                sCodeName = sCodeName & "/" & sCode4 & "-" & pCode4Value
            Else
                sCodeName = sCodeName & "/" & sCode4 & "-Undefined"
            End If
            'Do not use an Empty band
            If Not sCodeName = "" Then
                If oBandLevel4 Is Nothing Then
                    oBandLevel4 = GetBandFromCodeName(sCodeName, pProject, pBands, pProperties, pRows)
                Else
                    If Not oBandLevel4.Name = sCodeName Then
                        oBandLevel4 = GetBandFromCodeName(sCodeName, pProject, pBands, pProperties, pRows)
                    End If
                End If


            End If
            If (Not oBandLevel3 Is Nothing) And (Not oBandLevel4 Is Nothing) Then
                Call oBandLevel4.ChangeToSubBandofParentBand(oBandLevel3)
            ElseIf oBandLevel4 Is Nothing Then
                oBandLevel4 = pBands.FirstBand
            End If
            GetBandFromP3SearchCode = oBandLevel4
        End If
        If Not iGroupCodeLevel5 = 0 Then
            'Code 5
            If Not pCode5Value = "" Then
                sCodeName = sCodeName & "/" & sCode5 & "-" & pCode5Value
            Else
                sCodeName = sCodeName & "/" & sCode5 & "-Undefined"
            End If
            'Do not use an Empty band
            If Not sCodeName = "" Then
                If oBandLevel5 Is Nothing Then
                    oBandLevel5 = GetBandFromCodeName(sCodeName, pProject, pBands, pProperties, pRows)
                Else
                    If Not oBandLevel5.Name = sCodeName Then
                        oBandLevel5 = GetBandFromCodeName(sCodeName, pProject, pBands, pProperties, pRows)
                    End If
                End If


            End If
            If (Not oBandLevel4 Is Nothing) And (Not oBandLevel5 Is Nothing) Then
                Call oBandLevel5.ChangeToSubBandofParentBand(oBandLevel4)
            ElseIf oBandLevel5 Is Nothing Then
                oBandLevel5 = pBands.FirstBand
            End If
            GetBandFromP3SearchCode = oBandLevel5
        End If
        If Not iGroupCodeLevel6 = 0 Then
            'Code 6
            If Not pCode6Value = "" Then
                sCodeName = sCodeName & "/" & sCode6 & "-" & pCode6Value
            Else
                sCodeName = sCodeName & "/" & sCode6 & "-Undefined"
            End If
            'Do not use an Empty band
            If Not sCodeName = "" Then
                If oBandLevel6 Is Nothing Then
                    oBandLevel6 = GetBandFromCodeName(sCodeName, pProject, pBands, pProperties, pRows)
                Else
                    If Not oBandLevel6.Name = sCodeName Then
                        oBandLevel6 = GetBandFromCodeName(sCodeName, pProject, pBands, pProperties, pRows)
                    End If
                End If


            End If
            If (Not oBandLevel5 Is Nothing) And (Not oBandLevel6 Is Nothing) Then
                Call oBandLevel6.ChangeToSubBandofParentBand(oBandLevel5)
            ElseIf oBandLevel6 Is Nothing Then
                oBandLevel6 = pBands.FirstBand
            End If
            GetBandFromP3SearchCode = oBandLevel6
        End If

        ' Reached only when every level setting is 0. Then the cached level-1 band, or else the
        ' first band, is returned, so the caller always receives a band.
        If GetBandFromP3SearchCode Is Nothing Then
            If oBandLevel1 Is Nothing Then
                GetBandFromP3SearchCode = pBands.FirstBand
            Else
                GetBandFromP3SearchCode = oBandLevel1
            End If
        End If

    End Function

    ''' <summary>
    ''' Finds or creates the band for a full code path and remembers new ones in mBandNames for the
    ''' rest of the import. An empty name, or a creation that returns Nothing, gives Nothing and
    ''' caches nothing, and the caller then falls back to FirstBand.
    ''' </summary>
    Private Function GetBandFromCodeName(ByVal pCodeName As String, _
                                         ByVal pProject As cDalreliaProject, _
                                        ByVal pBands As colBands, _
                                          ByVal pProperties As cProperties, _
                                          ByVal pRows As colChartRows) As cBand

        GetBandFromCodeName = Nothing

        'Do not use an Empty band
        If Not pCodeName = "" Then
            Dim oBand As cBand = Nothing
            If mBandNames.TryGetValue(pCodeName, oBand) Then
                GetBandFromCodeName = oBand
            Else
                'Create one
                GetBandFromCodeName = GetOrCreateBand(pProject, 0, pCodeName, pBands, pProperties, pRows, True)
                If Not GetBandFromCodeName Is Nothing Then
                    mBandNames.Add(pCodeName, GetBandFromCodeName)
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' For each code column named by a non-empty parameter, reads that cell of the row, keeps it
    ''' only if it is text, and records the pair as a search code on the task. The same value is
    ''' left in the matching sCodeValue field for the band lookup that follows in ReadP3Activities.
    ''' </summary>
    Public Sub AddP3CodeSearchCodes(ByVal pProject As cDalreliaProject, _
                            ByVal pRow As DataRow, _
                            ByVal pTask As cTask, _
                            ByVal pSearchCodes As colActivityCodes, _
                            Optional ByVal pSearchCode1 As String = "", _
                            Optional ByVal pSearchCode2 As String = "", _
                            Optional ByVal pSearchCode3 As String = "", _
                            Optional ByVal pSearchCode4 As String = "", _
                            Optional ByVal pSearchCode5 As String = "", _
                            Optional ByVal pSearchCode6 As String = "")
        Dim dritem

        ' With no row, the method returns before any sCodeValue field is touched.
        If pRow Is Nothing Then Return

        ' Save the P3 Search Names
        With pRow
            ' The value is reset before reading. A missing column makes the row indexer throw,
            ' which is swallowed here, and a numeric cell such as 101 fails the String test. Both
            ' leave "", so the task gets no search code and its code band is named "-Undefined".
            If Not pSearchCode1 = "" Then
                sCodeValue1 = ""
                Try
                    dritem = pRow(pSearchCode1)
                    If TypeOf dritem Is String Then
                        sCodeValue1 = dritem
                    End If
                Catch ex As Exception
                End Try

                If Not sCodeValue1 = "" Then
                    Call SaveSearchCode(pSearchCode1, sCodeValue1, pProject, pSearchCodes, pTask)
                End If
            End If
            If Not pSearchCode2 = "" Then
                sCodeValue2 = ""
                Try
                    dritem = pRow(pSearchCode2)
                    If TypeOf dritem Is String Then
                        sCodeValue2 = dritem
                    End If
                Catch ex As Exception
                End Try
                If Not sCodeValue2 = "" Then
                    Call SaveSearchCode(pSearchCode2, sCodeValue2, pProject, pSearchCodes, pTask)
                End If
            End If
            If Not pSearchCode3 = "" Then
                sCodeValue3 = ""
                Try
                    dritem = pRow(pSearchCode3)
                    If TypeOf dritem Is String Then
                        sCodeValue3 = dritem
                    End If
                Catch ex As Exception
                End Try
                If Not sCodeValue3 = "" Then
                    Call SaveSearchCode(pSearchCode3, sCodeValue3, pProject, pSearchCodes, pTask)
                End If
            End If

            If Not pSearchCode4 = "" Then
                sCodeValue4 = ""
                Try
                    dritem = pRow(pSearchCode4)
                    If TypeOf dritem Is String Then
                        sCodeValue4 = dritem
                    End If
                Catch ex As Exception
                End Try
                If Not sCodeValue4 = "" Then
                    Call SaveSearchCode(pSearchCode4, sCodeValue4, pProject, pSearchCodes, pTask)
                End If
            End If

            If Not pSearchCode5 = "" Then
                sCodeValue5 = ""
                Try
                    dritem = pRow(pSearchCode5)
                    If TypeOf dritem Is String Then
                        sCodeValue5 = dritem
                    End If
                Catch ex As Exception
                End Try
                If Not sCodeValue5 = "" Then
                    Call SaveSearchCode(pSearchCode5, sCodeValue5, pProject, pSearchCodes, pTask)
                End If
            End If

            If Not pSearchCode6 = "" Then
                sCodeValue6 = ""
                Try
                    dritem = pRow(pSearchCode6)
                    If TypeOf dritem Is String Then
                        sCodeValue6 = dritem
                    End If
                Catch ex As Exception
                End Try
                If Not sCodeValue6 = "" Then
                    Call SaveSearchCode(pSearchCode6, sCodeValue6, pProject, pSearchCodes, pTask)
                End If
            End If

        End With

    End Sub
    ''' <summary>
    ''' Reuses the project's search code keyed "name:value", for example "AREA:N", and creates and
    ''' adds it only when absent, so each distinct pair exists once per project however many tasks
    ''' carry it. The instance Add returns is the one attached to the task.
    ''' </summary>
    Private Sub SaveSearchCode(ByVal pSearchCode As String, ByVal pSearchCodeValue As String, ByVal pProject As cDalreliaProject, ByVal pSearchCodes As colActivityCodes, ByVal pTask As cTask)
        Dim oSearchCode As cActivitySearchCode = pProject.ActivityCodes.Item(pSearchCode & ":" & pSearchCodeValue)
        If oSearchCode Is Nothing Then
            oSearchCode = New cActivitySearchCode(pProject, pSearchCode, pSearchCodeValue, "P3 Search Code: " & pSearchCode)
            'Add it to the Current Project Codes
            oSearchCode = pProject.ActivityCodes.Add(oSearchCode, True)
        End If
        Call pTask.AddTaskSearchCode(oSearchCode)
    End Sub

    ''' <summary>
    ''' Returns Date.MaxValue for text that cannot be read as a date, which ReadP3Activities treats
    ''' as a missing date.
    ''' </summary>
    Private Function P3StringToDate(ByVal pStringDate As String) As Date
        Dim sValue As String
        P3StringToDate = Date.MaxValue
        If IsDate(pStringDate) Then
            ' The implicit conversion from String parses with the current culture, the same one
            ' IsDate just accepted it under.
            P3StringToDate = pStringDate
        Else
            ' When the whole string is not a date, the text up to its last digit is tried on its
            ' own. For example, "12/15/15 A" fails as a whole, but "12/15/15" parses. IsDate uses
            ' the current culture.
            If pStringDate.Length >= 7 Then
                ' With no digit at all, LastIndexOfAny gives −1, so the substring is "" and IsDate
                ' fails, leaving MaxValue. Strings shorter than seven characters are never cut.
                sValue = pStringDate.Substring(0, pStringDate.LastIndexOfAny("0123456789".ToCharArray) + 1)
                If IsDate(sValue) Then
                    P3StringToDate = sValue
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Reads the ACT, SUC, REL and LAG columns and turns each row into a pending link between tasks
    ''' found through mActivityIDs. It then adds all pending links in one call, which returns the
    ''' relationships it reports, and shows them in a form. Because it depends on mActivityIDs, it
    ''' only gives results after ReadP3Activities has run in the same import.
    ''' </summary>
    Private Sub ReadP3Links(ByVal pProject As cDalreliaProject, _
                            ByVal pCn As System.Data.Common.DbConnection, _
                            ByVal pFactory As System.Data.Common.DbProviderFactory, _
                            ByVal pTasks As colTasks, _
                            ByVal pLinks As colRelationships)
        Dim cmd As System.Data.Common.DbCommand = Nothing
        Dim da As System.Data.Common.DbDataAdapter
        Dim ds As System.Data.DataSet
        Dim dt As DataTable
        Dim dr As DataRow

        Dim bColumn_PredID As Boolean = False
        Dim bColumn_SuccID As Boolean = False
        Dim bColumn_LinkType As Boolean = False
        Dim bColumn_LagDays As Boolean = False

        Dim iDays As Integer

        Dim oValue
        Dim sPredID As String
        Dim sSuccID As String
        Dim sLinkType As String

        Dim sColumn_PredID As String = ""
        Dim sColumn_SuccID As String = ""
        Dim sColumn_LinkType As String = ""
        Dim sColumn_LagDays As String = ""

        ' Links are gathered first and added together at the end, so the integrity check sees the
        ' whole set rather than one link at a time.
        Dim oCopiedLinks As New cCopiedLinksList

        cmd = pFactory.CreateCommand
        cmd.CommandText = "SELECT * FROM [" & mDalreliaTableNames(2) & "]"
        cmd.Connection = pCn

        da = pFactory.CreateDataAdapter()
        da.SelectCommand = cmd

        ds = New System.Data.DataSet

        pCn.Open()
        Try
            da.Fill(ds)
        Finally
            pCn.Close()
        End Try

        dt = ds.Tables(0)

        Try
            For Each oColumn As DataColumn In dt.Columns
                ' Header names are trimmed before matching, so " ACT " is accepted. The untrimmed
                ' name is kept because the row indexer needs the exact column name.
                Select Case oColumn.ColumnName.Trim
                    Case "ACT"
                        bColumn_PredID = True
                        sColumn_PredID = oColumn.ColumnName
                    Case "SUC"
                        bColumn_SuccID = True
                        sColumn_SuccID = oColumn.ColumnName
                    Case "REL"
                        bColumn_LinkType = True
                        sColumn_LinkType = oColumn.ColumnName
                    Case "LAG"
                        bColumn_LagDays = True
                        sColumn_LagDays = oColumn.ColumnName
                End Select
            Next
            Dim StrError As String = ""
            If Not bColumn_PredID Then
                StrError = "Invalid name for PredID column header"
            End If
            If Not bColumn_SuccID Then
                If StrError = "" Then
                    StrError = "Invalid name for SuccID column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for SuccID column header"
                End If
            End If
            If Not bColumn_LinkType Then
                If StrError = "" Then
                    StrError = "Invalid name for LinkType column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for LinkType column header"
                End If
            End If
            If Not bColumn_LagDays Then
                If StrError = "" Then
                    StrError = "Invalid name for LagDays column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for LagDays column header"
                End If
            End If
            If Not StrError = "" Then
                MsgBox("Unable to validate Links worksheet column header names:" _
                       & vbCr & vbLf & StrError, MsgBoxStyle.Critical)
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Unable to validate Links worksheet column header names" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        Try
            'Links Table exists, read data
            For Each dr In dt.Rows

                oValue = dr(sColumn_PredID)
                If TypeOf oValue Is DBNull Then
                    ' "0" marks a missing ID, and such rows are skipped. An ID cell that really
                    ' contains 0 is skipped as well. A numeric ID is read as its text.
                    sPredID = "0"
                ElseIf TypeOf oValue Is String Then
                    sPredID = oValue
                    sPredID = sPredID.Trim
                Else
                    sPredID = CStr(oValue)
                End If


                ' Rows without a predecessor are skipped before the other cells are read.
                If Not sPredID = "0" Then

                    oValue = dr(sColumn_SuccID)
                    If TypeOf oValue Is DBNull Then
                        sSuccID = "0"
                    ElseIf TypeOf oValue Is String Then
                        sSuccID = oValue
                        sSuccID = sSuccID.Trim
                    Else
                        sSuccID = CStr(oValue)
                    End If

                    If Not sSuccID = "0" Then

                        oValue = dr(sColumn_LinkType)
                        If TypeOf oValue Is DBNull Then
                            sLinkType = ""
                        ElseIf TypeOf oValue Is String Then
                            sLinkType = oValue
                            sLinkType = sLinkType.Trim
                        Else
                            sLinkType = ""
                        End If

                        ' Text is matched without regard to case, so "ss" gives StartToStart.
                        ' Blank, numeric or other text gives LinkTypeError.
                        Dim eLink As eRelationType = LinkType(sLinkType)

                        ' Only types whose enum value is zero or more go on to become links.
                        If eLink >= 0 Then
                            oValue = dr(sColumn_LagDays)
                            If TypeOf oValue Is DBNull Then
                                iDays = 0
                            ElseIf IsNumeric(oValue) Then
                                ' Lag days are rounded to an integer and converted to minutes at
                                ' conWorkMinutesPerDay per day. A negative lag stays negative. For
                                ' example, −2 gives −2 times that constant.
                                iDays = CType(oValue, Integer)
                            Else
                                iDays = 0
                            End If

                            Dim oPredTask As cTask = Nothing
                            Dim oSuccTask As cTask = Nothing
                            ' Both IDs were already trimmed when read, so they match the keys
                            ' AddActivityID stored. An ID absent from the map is only written to
                            ' the debug output, and the row adds nothing.
                            If mActivityIDs.TryGetValue(sPredID.Trim, oPredTask) Then
                                Dim lPredID As Long = oPredTask.ID
                                If mActivityIDs.TryGetValue(sSuccID.ToString, oSuccTask) Then
                                    Dim lSuccID As Long = oSuccTask.ID
                                    Call oCopiedLinks.Add("0", lPredID, lSuccID, LinkType(sLinkType), iDays * conWorkMinutesPerDay)
                                Else
                                    Debug.Print("Cannot Find SuccID:" & sSuccID)
                                End If
                            Else
                                Debug.Print("Cannot Find PredID:" & sPredID)
                            End If
                        End If
                    End If
                End If
            Next

            'Create all of the Links
            Dim orels As colRelationships = pTasks.AddRelationshipsCheckLinkIntegrity(oCopiedLinks)

            ' The returned collection holds the relationships that
            ' AddRelationshipsCheckLinkIntegrity reports. When it has any, they are listed in a
            ' form titled as circular relationships, shown without blocking the import.
            If Not orels Is Nothing Then
                If orels.Count > 0 Then
                    Dim ofrm As New frmTableLinks(pProject, orels)
                    ofrm.Text = "Circular Relationships Found:"
                    ofrm.Show()
                End If
            End If
        Catch ex As Exception
            MsgBox("Invalid Links worksheet cell value" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Reads a links sheet keyed by numeric task IDs rather than activity ID text. It looks up both
    ''' tasks in pTasks, skips a link the predecessor already has with the same type, and adds the
    ''' rest together, showing any relationships the integrity check reports.
    ''' </summary>
    Private Sub ReadP3LinksAddToTasks(ByVal pProject As cDalreliaProject, _
                         ByVal pCn As System.Data.Common.DbConnection, _
                         ByVal pFactory As System.Data.Common.DbProviderFactory, _
                         ByVal pTasks As colTasks, _
                         ByVal pLinks As colRelationships)
        '
        Dim cmd As System.Data.Common.DbCommand = Nothing
        Dim da As System.Data.Common.DbDataAdapter
        Dim ds As System.Data.DataSet
        Dim dt As DataTable
        Dim dr As DataRow

        Dim bColumn_PredID As Boolean = False
        Dim bColumn_SuccID As Boolean = False
        Dim bColumn_LinkType As Boolean = False
        Dim bColumn_LagDays As Boolean = False

        Dim iDays As Integer

        Dim oValue
        Dim lPredID As Long
        Dim lSuccID As Long
        Dim sLinkType As String

        Dim oCopiedLinks As New cCopiedLinksList

        cmd = pFactory.CreateCommand
        ' This reads the sheet GetTables found. It uses PredID, SuccID, LinkType and LagDays
        ' headers, matching the template written by WriteLinksFormToP3Excel.
        cmd.CommandText = "SELECT * FROM [" & mDalreliaTableNames(2) & "]"
        cmd.Connection = pCn

        da = pFactory.CreateDataAdapter()
        da.SelectCommand = cmd

        ds = New System.Data.DataSet

        pCn.Open()
        Try
            da.Fill(ds)
        Finally
            pCn.Close()
        End Try

        dt = ds.Tables(0)

        Try
            For Each oColumn As DataColumn In dt.Columns
                Select Case oColumn.ColumnName
                    Case "PredID"
                        bColumn_PredID = True
                    Case "SuccID"
                        bColumn_SuccID = True
                    Case "LinkType"
                        bColumn_LinkType = True
                    Case "LagDays"
                        bColumn_LagDays = True
                End Select
            Next
            Dim StrError As String = ""
            If Not bColumn_PredID Then
                StrError = "Invalid name for PredID column header"
            End If
            If Not bColumn_SuccID Then
                If StrError = "" Then
                    StrError = "Invalid name for SuccID column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for SuccID column header"
                End If
            End If
            If Not bColumn_LinkType Then
                If StrError = "" Then
                    StrError = "Invalid name for LinkType column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for LinkType column header"
                End If
            End If
            If Not bColumn_LagDays Then
                If StrError = "" Then
                    StrError = "Invalid name for LagDays column header"
                Else
                    StrError = StrError & vbCr & vbLf & "Invalid name for LagDays column header"
                End If
            End If
            If Not StrError = "" Then
                MsgBox("Unable to validate Links worksheet column header names:" _
                       & vbCr & vbLf & StrError, MsgBoxStyle.Critical)
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Unable to validate Links worksheet column header names" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        Try
            'Links Table exists, read data
            For Each dr In dt.Rows

                ' Numbers are rounded to Long by CType, with halves going to even, so 12.5 becomes
                ' 12. Blank or text cells give 0, which the ID test below skips.
                oValue = dr("PredID")
                If TypeOf oValue Is DBNull Then
                    lPredID = 0
                ElseIf IsNumeric(oValue) Then
                    lPredID = CType(oValue, Long)
                Else
                    lPredID = 0
                End If

                oValue = dr("SuccID")
                If TypeOf oValue Is DBNull Then
                    lSuccID = 0
                ElseIf IsNumeric(oValue) Then
                    lSuccID = CType(oValue, Long)
                Else
                    lSuccID = 0
                End If

                oValue = dr("LinkType")
                If TypeOf oValue Is DBNull Then
                    sLinkType = ""
                ElseIf TypeOf oValue Is String Then
                    sLinkType = oValue
                Else
                    ' A non-text LinkType becomes "Unknown", which LinkType maps to LinkTypeError.
                    ' Unlike ReadP3Links, this text is not trimmed, so " FS" also maps to
                    ' LinkTypeError.
                    sLinkType = "Unknown"
                End If

                oValue = dr("LagDays")
                If TypeOf oValue Is DBNull Then
                    iDays = 0
                ElseIf IsNumeric(oValue) Then
                    iDays = CType(oValue, Integer)
                Else
                    iDays = 0
                End If

                Dim oPredTask As cTask = Nothing
                Dim oSuccTask As cTask = Nothing

                ' IDs of 0 or below, including blanks and text, drop the row without any debug
                ' output.
                If lPredID > 0 And lSuccID > 0 Then
                    'Check if Task Exists
                    oPredTask = pTasks.Item(lPredID)
                    If Not oPredTask Is Nothing Then
                        oSuccTask = pTasks.Item(lSuccID)
                        If Not oSuccTask Is Nothing Then
                            Dim eLinkType As eRelationType = LinkType(sLinkType)
                            ' The duplicate check makes a second import of the same sheet add no
                            ' new links for pairs that already exist with the same type.
                            If Not oPredTask.TaskRelationships.IsDuplicateLink(lPredID, lSuccID, eLinkType) Then
                                Call oCopiedLinks.Add("0", oPredTask.ID, oSuccTask.ID, eLinkType, iDays * conWorkMinutesPerDay)
                            End If
                        Else
                            Debug.Print("Cannot Find SuccID:" & lSuccID)
                        End If
                    Else
                        Debug.Print("Cannot Find PredID:" & lPredID)
                    End If
                End If
            Next

            'Create all of the Links
            Dim orels As colRelationships = pTasks.AddRelationshipsCheckLinkIntegrity(oCopiedLinks)

            If Not orels Is Nothing Then
                If orels.Count > 0 Then
                    Dim ofrm As New frmTableLinks(pProject, orels)
                    ofrm.Text = "Circular Relationships Found:"
                    ofrm.Show()
                End If
            End If
        Catch ex As Exception
            MsgBox("Invalid Links worksheet cell value" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the two-letter codes FS, SS, SF and FF, in any case, to relationship types. Anything
    ''' else, including "", gives LinkTypeError.
    ''' </summary>
    Private Function LinkType(ByVal pLinkType As String) As eRelationType
        Dim sType As String = pLinkType.ToUpper
        If sType = "FS" Then
            Return eRelationType.FinishToStart
        ElseIf sType = "SS" Then
            Return eRelationType.StartToStart
        ElseIf sType = "SF" Then
            Return eRelationType.StartToFinish
        ElseIf sType = "FF" Then
            Return eRelationType.FinishToFinish
        Else
            Return eRelationType.LinkTypeError
        End If
    End Function

    ''' <summary>
    ''' Finds the sheets by a case-insensitive substring of the sheet name. Slot 0 is bands, 1 is
    ''' activities, 2 is relationships or links. It also fills mDalreliaTableNames, which the readers
    ''' query, so it must run before them.
    ''' </summary>
    Private Function GetTables(ByVal pSchemaTable As DataTable) As Boolean()

        ' Every slot starts False, so a category with no matching sheet reports False.
        GetTables = New Boolean() {False, False, False}

        ' oReturn refers to the same array as the function result, so setting its slots sets the
        ' result.
        Dim oReturn() As Boolean = GetTables
        Dim bTablesFound As Boolean = False
        ' ReDim discards names from an earlier call, so a sheet from a previous workbook cannot be
        ' queried.
        ReDim mDalreliaTableNames(3)

        ' Each sheet is tested against bands, then activities, then links, and counts only for the
        ' first match. A sheet named "bands and activities" counts as bands. When two sheets fit
        ' one category, the later schema row's name wins.
        For Each oRow As DataRow In pSchemaTable.Rows
            Dim sTableName As String = oRow("TABLE_NAME")
            Dim sLowerName As String = sTableName.ToLower
            If sLowerName.Contains("bands") Then
                oReturn(0) = True
                bTablesFound = True
                mDalreliaTableNames(0) = sTableName
            ElseIf sLowerName.Contains("activities") Then
                oReturn(1) = True
                bTablesFound = True
                mDalreliaTableNames(1) = sTableName
            ElseIf sLowerName.Contains("relationships") OrElse sLowerName.Contains("links") Then
                oReturn(2) = True
                bTablesFound = True
                mDalreliaTableNames(2) = sTableName
            End If

        Next
        ' The message is only informational. The caller still goes on with all slots False and
        ' reads nothing.
        If Not bTablesFound Then
            MsgBox("No Valid Tables found" & vbCrLf & "Valid worksheet names:" & vbCrLf & "Activities, Bands, and/or Links", MsgBoxStyle.Information)
        End If

        Return oReturn

    End Function

    ''' <summary>
    ''' Prints every cell of the table to the debug output as "column=value", row by row.
    ''' </summary>
    Private Sub DisplayTable(ByVal pTable As DataTable)

        For Each oRow As DataRow In pTable.Rows

            For Each oColumn As DataColumn In pTable.Columns
                Debug.Print("{0}={1}", oColumn.ColumnName, oRow(oColumn))
            Next

        Next

    End Sub

    ''' <summary>
    ''' Returns the band that a Bands row refers to. A non-zero ID found in pBands returns that
    ''' band, renamed to the sheet's name. A zero ID, or one not in pBands, creates a new band
    ''' through GetOrCreateBand. For example, ID 7 renames band 7, while ID 99 with no band 99
    ''' creates one.
    ''' </summary>
    Private Function GetOrCreateBandWithID(ByVal pID As Long, _
                                           ByVal pBandName As String, _
                                           ByVal pProject As cDalreliaProject, _
                                           ByVal pBands As colBands, _
                                           ByVal pProperties As cProperties, _
                                           ByVal pRows As colChartRows) As cBand
        GetOrCreateBandWithID = Nothing
        Dim oBand As cBand = Nothing
        If Not pID = 0 Then
            oBand = pBands.Item(pID)
        End If

        If Not oBand Is Nothing Then
            GetOrCreateBandWithID = oBand
            'Update Band Info
            GetOrCreateBandWithID.Name = pBandName
        Else
            GetOrCreateBandWithID = GetOrCreateBand(pProject, 0, pBandName, pBands, pProperties, pRows, False)
        End If

    End Function
    ''' <summary>
    ''' Registers a task's activity ID in mActivityIDs and returns the task's ID, or 0 when the ID
    ''' is empty or cannot be added.
    ''' </summary>
    Private Function AddActivityID(ByRef Value As cTask) As Long
        Dim oTask As cTask = Value
        With oTask
            If .ActivityID = "" Then
                MsgBox("Invalid Activity ID for DalreLia ID:" & .ID, MsgBoxStyle.Critical)
                Return 0
            Else
                Try
                    ' For a duplicate, this message is followed by Add throwing on the existing
                    ' key, so the catch shows a second message and returns 0. The ID stays mapped
                    ' to the earlier task.
                    If mActivityIDs.ContainsKey(.ActivityID) Then
                        MsgBox("Duplicate Activity ID:" & .ActivityID, MsgBoxStyle.Critical)
                    End If
                    mActivityIDs.Add(.ActivityID, Value)
                Catch ex As Exception
                    MsgBox("Error Creating Activity ID:" & .ActivityID, MsgBoxStyle.Critical)
                    Return 0
                End Try
                Return .ID
            End If

        End With
    End Function

    ''' <summary>
    ''' Creates an empty Activities sheet with its column headers in the file. It always uses the
    ''' ACE connection string, whatever the file name's extension.
    ''' </summary>
    Public Sub WriteActivitiesToP3ExcelXls(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String, ByVal pBands As colBands, ByVal pTasks As colTasks)

        'Setup the connection to the database
        '
        Dim strAccessAceConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pSaveFileName & _
            ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""

        pProject.ProjChart.Cursor = Cursors.WaitCursor

        Dim cn As System.Data.Common.DbConnection = NewOleDbConnection(strAccessAceConn)
        cn.Open()

        ' On an Excel connection, CREATE TABLE adds a worksheet whose first row holds these column
        ' names.
        Dim query As String = "CREATE TABLE Activities (ActivityID INTEGER, ActivityName TEXT(50), StartDate DATETIME, DurationDays INTEGER, DaysComplete INTEGER, PercentComplete REAL, BandID INTEGER)"

        Dim command As System.Data.Common.DbCommand = NewOleDbCommand(query, cn)
        command.ExecuteNonQuery()
        cn.Close()

        pProject.ProjChart.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Writes every table of pDataSet to its own sheet in the chosen workbook, creating the sheet
    ''' and inserting its rows one by one. An empty DataSet writes nothing and shows no message.
    ''' </summary>
    Public Sub WriteDataSetToP3Excel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String, ByVal pDataSet As DataSet)

        'Setup the connection to the database
        '
        Dim strAccessJetConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pSaveFileName & _
            ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim strAccessAceConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pSaveFileName & _
            ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""

        Dim sConnString As String
        Select Case Right(pSaveFileName, 4).ToLower
            Case ".xls"
                sConnString = strAccessJetConn
            Case "xlsx"
                sConnString = strAccessAceConn
            Case Else
                MsgBox("Unknown File Type: " & Right(pSaveFileName, 4).ToLower, MsgBoxStyle.Critical)
                Exit Sub
        End Select

        pProject.ProjChart.Cursor = Cursors.WaitCursor

        ' The close is done in its own Try after the writing, so the connection is closed and the
        ' cursor restored even when writing failed.
        Dim cn As System.Data.Common.DbConnection = NewOleDbConnection(sConnString)
        Dim iTableCount As Integer = pDataSet.Tables.Count

        If iTableCount > 0 Then

            Dim stables(iTableCount) As String
            Dim acommand(iTableCount) As System.Data.OleDb.OleDbCommand
            Dim iCount As Integer = 0
            Dim oTable As DataTable

            Try
                cn.Open()

                'Create the file
                For Each oTable In pDataSet.Tables
                    ' Writing stops at the first table that fails, and the message below names it.
                    ' Sheets already written stay in the file.
                    If Not WriteTableToP3ExcelConnection(cn, oTable) Then Throw New Exception("Sheet " & oTable.TableName & " was not written")
                Next

                MsgBox("File: " & pSaveFileName & vbCrLf & "has been saved")
            Catch ex As Exception
                MsgBox("Cannot Write Tables to Excel:" & ex.Message, MsgBoxStyle.OkCancel Or MsgBoxStyle.Information)
            End Try

        End If

        Try
            If Not cn Is Nothing Then
                If cn.State = ConnectionState.Open Then
                    cn.Close()
                End If
            End If

        Catch ex As Exception
            MsgBox("File Close Error:" & ex.Message, MsgBoxStyle.OkCancel Or MsgBoxStyle.Information)
        End Try

        pProject.ProjChart.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Creates the sheet for one table and inserts its rows in order. It returns False at the first
    ''' failing row or statement, and the sheet with the rows already inserted stays in the file.
    ''' </summary>
    Private Function WriteTableToP3ExcelConnection(ByVal pCn As System.Data.Common.DbConnection, _
                                                   ByVal pTable As DataTable) As Boolean


        Try


            Dim cmd As String = CreateTableCommandFromDataSet(pTable)
            Dim command As System.Data.Common.DbCommand = NewOleDbCommand(cmd, pCn)

            command.ExecuteNonQuery()

            For Each oRow As DataRow In pTable.Rows
                If Not WriteRecordCommandForDataRow(pCn, pTable, oRow) Then Return False
            Next
            Return True

        Catch ex As Exception
            Debug.Print("Error Creating Worksheet: " & ex.Message)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Builds one parameterised INSERT for the row, with a "?" placeholder for each column in
    ''' column order. Every value is passed as text. Example: a Bands row with BandID 3 and a null
    ''' BandName gives "INSERT INTO [Bands] ([BandID], [BandName]) VALUES (?, ?)" with the values
    ''' "3" and " ".
    ''' </summary>
    Private Function WriteRecordCommandForDataRow(ByVal pCn As System.Data.Common.DbConnection, _
                                                  ByVal pTable As DataTable, _
                                                  ByVal pRow As DataRow) As Boolean
        ' The first column is opened with "[" and each later one with ", [", so no separator comes
        ' before the first name.
        Dim sBracket As String = "["
        Dim sSeparator As String = ""
        Try
            Dim scmd As String = "INSERT INTO [" & pTable.TableName & "] ("
            Dim svalue As String = "VALUES ("
            Dim command As System.Data.Common.DbCommand
            Dim svaluedate As String
            Dim oValues As New List(Of String)
            For Each oColumn As DataColumn In pTable.Columns
                scmd = scmd & sBracket & oColumn.ColumnName & "]"
                sBracket = ", ["
                Select Case oColumn.DataType.ToString
                    Case "System.DateTime"
                        If TypeOf (pRow(oColumn.ColumnName)) Is System.DBNull Then
                            ' A null date is written as the text "1/1/0001". A real date goes out
                            ' in the current culture's short date format.
                            svaluedate = "1/1/0001"
                        Else
                            svaluedate = DirectCast(pRow(oColumn.ColumnName), Date).ToShortDateString
                        End If
                    Case "System.Boolean"
                        ' Booleans are written as "1" or "0".
                        If CBool(pRow(oColumn.ColumnName)) Then
                            svaluedate = "1"
                        Else
                            svaluedate = "0"
                        End If
                    Case Else
                        ' A null string column is written as a single space and any other null as
                        ' "0", so no parameter is left empty.
                        If TypeOf (pRow(oColumn.ColumnName)) Is System.DBNull Then
                            If oColumn.DataType.ToString = "System.String" Then
                                svaluedate = " "
                            Else
                                svaluedate = "0"
                            End If
                        Else
                            svaluedate = CType(pRow(oColumn.ColumnName), String)
                        End If
                End Select

                svalue = svalue & sSeparator & "?"
                sSeparator = ", "
                oValues.Add(svaluedate)
            Next

            ' OLE DB binds "?" placeholders by position, which is why the parameters are added in
            ' the same order as the column names.
            command = NewOleDbCommand(scmd & ") " & svalue & ")", pCn)
            For Each sParameter As String In oValues
                Dim oParameter As System.Data.Common.DbParameter = command.CreateParameter()
                oParameter.Value = sParameter
                command.Parameters.Add(oParameter)
            Next
            command.ExecuteNonQuery()
            Return True

        Catch ex As Exception
            Debug.Print("Error Writing Record: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a CREATE TABLE statement from the table's columns. Example: a Bands table with Int32
    ''' BandID and String BandName gives "CREATE TABLE Bands ([BandID] INTEGER, [BandName]
    ''' TEXT(50))".
    ''' </summary>
    Private Function CreateTableCommandFromDataSet(ByVal pDataTable As DataTable) As String
        CreateTableCommandFromDataSet = "CREATE TABLE " & pDataTable.TableName & " ("
        Dim sBracket As String = "["

        For Each oColumn As DataColumn In pDataTable.Columns
            CreateTableCommandFromDataSet = CreateTableCommandFromDataSet & sBracket & oColumn.ColumnName & "] " & ColumnType(oColumn.DataType.ToString)
            sBracket = ", ["
        Next
        CreateTableCommandFromDataSet = CreateTableCommandFromDataSet & ")"
    End Function

    ''' <summary>
    ''' Maps a .NET type's full name to the column type used in CREATE TABLE. All integer widths
    ''' become INTEGER, Single and Decimal become REAL, and strings become TEXT(50). Any unlisted
    ''' type, such as System.Guid, becomes plain TEXT.
    ''' </summary>
    Private Function ColumnType(ByVal pDataType As String) As String
        Select Case pDataType.ToLower
            Case "system.boolean"
                Return "LOGICAL"
            Case "system.byte"
                Return "INTEGER"
            Case "system.char"
                Return "TEXT(8)"
            Case "system.datetime"
                Return "DATETIME"
            Case "system.decimal"
                Return "REAL"
            Case "system.double"
                Return "FLOAT"
            Case "system.int16"
                Return "INTEGER"
            Case "system.int32"
                Return "INTEGER"
            Case "system.int64"
                Return "INTEGER"
            Case "system.sbyte"
                Return "INTEGER"
            Case "system.single"
                Return "REAL"
            Case "system.string"
                Return "TEXT(50)"
            Case "system.timespan"
                Return "DATETIME"
            Case "system.uint16"
                Return "INTEGER"
            Case "system.uint32"
                Return "INTEGER"
            Case "system.uint64"
                Return "INTEGER"
            Case Else
                Return "TEXT"
        End Select
    End Function

    ''' <summary>
    ''' Creates an empty Activities sheet with its headers, choosing Jet or ACE from the file's
    ''' extension like the readers do.
    ''' </summary>
    Public Sub WriteActivitiesFormToP3Excel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String, ByVal pBands As colBands, ByVal pTasks As colTasks)

        'Setup the connection to the database
        '
        Dim strAccessJetConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pSaveFileName & _
            ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim strAccessAceConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pSaveFileName & _
            ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""

        Dim sConnString As String
        Select Case Right(pSaveFileName, 4).ToLower
            Case ".xls"
                sConnString = strAccessJetConn
            Case "xlsx"
                sConnString = strAccessAceConn
            Case Else
                MsgBox("Unknown File Type: " & Right(pSaveFileName, 4).ToLower, MsgBoxStyle.Critical)
                Exit Sub
        End Select

        pProject.ProjChart.Cursor = Cursors.WaitCursor

        Dim cn As System.Data.Common.DbConnection = NewOleDbConnection(sConnString)
        Try
            cn.Open()

            Dim query As String = "CREATE TABLE Activities (ActivityID INTEGER, ActivityName TEXT(50), StartDate DATETIME, DurationDays INTEGER, DaysComplete INTEGER, PercentComplete REAL, BandID INTEGER)"

            Dim command As System.Data.Common.DbCommand = NewOleDbCommand(query, cn)
            command.ExecuteNonQuery()
        Catch ex As Exception
            ' A workbook that already holds the sheet, from an earlier export, cannot take it again.
            MsgBox("Cannot Write Tables to Excel:" & ex.Message, MsgBoxStyle.Information)
        End Try
        ' The close sits outside the Try, so it runs whether or not CREATE TABLE succeeded.
        cn.Close()

        pProject.ProjChart.Cursor = Cursors.Default


    End Sub

#End Region

#Region "Write P3 File"

    ''' <summary>
    ''' Creates an empty Bands sheet whose BandID, BandName and ParentBandID headers are the ones
    ''' ReadP3Bands requires, so a filled-in template reads back. The sheet name matches GetTables'
    ''' "bands" test.
    ''' </summary>
    Public Sub WriteBandsFormToP3Excel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String, ByVal pBands As colBands, ByVal pTasks As colTasks)

        'Setup the connection to the database
        '
        Dim strAccessJetConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pSaveFileName & _
            ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim strAccessAceConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pSaveFileName & _
            ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""

        Dim sConnString As String
        Select Case Right(pSaveFileName, 4).ToLower
            Case ".xls"
                sConnString = strAccessJetConn
            Case "xlsx"
                sConnString = strAccessAceConn
            Case Else
                MsgBox("Unknown File Type: " & Right(pSaveFileName, 4).ToLower, MsgBoxStyle.Critical)
                Exit Sub
        End Select


        pProject.ProjChart.Cursor = Cursors.WaitCursor

        Dim cn As System.Data.Common.DbConnection = NewOleDbConnection(sConnString)
        Try
            cn.Open()

            Dim query As String = "CREATE TABLE Bands (BandID INTEGER, BandName TEXT(50), ParentBandID INTEGER)"

            Dim command As System.Data.Common.DbCommand = NewOleDbCommand(query, cn)
            command.ExecuteNonQuery()
        Catch ex As Exception
            ' A workbook that already holds the sheet, from an earlier export, cannot take it again.
            MsgBox("Cannot Write Tables to Excel:" & ex.Message, MsgBoxStyle.Information)
        End Try
        cn.Close()

        pProject.ProjChart.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Creates an empty Links sheet whose PredID, SuccID, LinkType and LagDays headers are the ones
    ''' ReadP3LinksAddToTasks requires. Its name matches GetTables' "links" test.
    ''' </summary>
    Public Sub WriteLinksFormToP3Excel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String, ByVal pBands As colBands, ByVal pTasks As colTasks)

        'Setup the connection to the database
        '
        Dim strAccessJetConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pSaveFileName & _
            ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim strAccessAceConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pSaveFileName & _
            ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""

        Dim sConnString As String
        Select Case Right(pSaveFileName, 4).ToLower
            Case ".xls"
                sConnString = strAccessJetConn
            Case "xlsx"
                sConnString = strAccessAceConn
            Case Else
                MsgBox("Unknown File Type: " & Right(pSaveFileName, 4).ToLower, MsgBoxStyle.Critical)
                Exit Sub
        End Select


        pProject.ProjChart.Cursor = Cursors.WaitCursor

        Dim cn As System.Data.Common.DbConnection = NewOleDbConnection(sConnString)
        Try
            cn.Open()

            Dim query As String = "CREATE TABLE Links (PredID INTEGER, SuccID INTEGER, LinkType TEXT(2), LagDays INTEGER)"

            Dim command As System.Data.Common.DbCommand = NewOleDbCommand(query, cn)
            command.ExecuteNonQuery()
        Catch ex As Exception
            ' A workbook that already holds the sheet, from an earlier export, cannot take it again.
            MsgBox("Cannot Write Tables to Excel:" & ex.Message, MsgBoxStyle.Information)
        End Try
        cn.Close()

        pProject.ProjChart.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Creates the Activities, Bands and Links templates in one workbook over a single connection.
    ''' </summary>
    Public Sub WriteAllFormsToP3Excel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String, ByVal pBands As colBands, ByVal pTasks As colTasks)

        'Setup the connection to the database
        '
        Dim strAccessJetConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pSaveFileName & _
            ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim strAccessAceConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pSaveFileName & _
            ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""

        Dim sConnString As String
        Select Case Right(pSaveFileName, 4).ToLower
            Case ".xls"
                sConnString = strAccessJetConn
            Case "xlsx"
                sConnString = strAccessAceConn
            Case Else
                MsgBox("Unknown File Type: " & Right(pSaveFileName, 4).ToLower, MsgBoxStyle.Critical)
                Exit Sub
        End Select

        Dim squeryA As String = "CREATE TABLE Activities (ActivityID INTEGER, ActivityName TEXT(50), StartDate DATETIME, DurationDays INTEGER, DaysComplete INTEGER, PercentComplete REAL, BandID INTEGER)"
        Dim squeryB As String = "CREATE TABLE Bands (BandID INTEGER, BandName TEXT(50), ParentBandID INTEGER)"
        Dim squeryL As String = "CREATE TABLE Links (PredID INTEGER, SuccID INTEGER, LinkType TEXT(2), LagDays INTEGER)"

        pProject.ProjChart.Cursor = Cursors.WaitCursor

        Dim cn As System.Data.Common.DbConnection = NewOleDbConnection(sConnString)
        Dim commandA As System.Data.Common.DbCommand = NewOleDbCommand(squeryA, cn)
        Dim commandB As System.Data.Common.DbCommand = NewOleDbCommand(squeryB, cn)
        Dim commandL As System.Data.Common.DbCommand = NewOleDbCommand(squeryL, cn)

        ' The three statements share one Try, so the first failure stops the rest. If Activities
        ' already exists, Bands and Links are not created either.
        Try
            cn.Open()
            commandA.ExecuteNonQuery()
            commandB.ExecuteNonQuery()
            commandL.ExecuteNonQuery()
        Catch ex As Exception
            ' A workbook that already holds the sheet, from an earlier export, cannot take it again.
            MsgBox("Cannot Write Tables to Excel:" & ex.Message, MsgBoxStyle.Information)
        End Try
        cn.Close()

        pProject.ProjChart.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Proposes a file name and folder, shows the save dialog, and returns the chosen full path, or
    ''' "" when the dialog is cancelled or the folder cannot be made. The choice is saved in
    ''' settings so the next export starts from it.
    ''' </summary>
    Public Function SaveAsP3ExcelFile(ByVal pProject As cDalreliaProject, ByVal pSaveFileDialog As SaveFileDialog, _
                                    Optional ByVal pSaveFileNameAppend As String = "", Optional ByVal pSaveExtension As String = "") As String


        Dim sProjectFileName As String
        Dim sProjectPath As String
        ' Example of the name built when the project has a name: project "Plant", append "Links",
        ' no extension argument and a stored extension of "xlsx" or ".xls" give "Plant_Links.xlsx"
        ' or "Plant_Links.xls". The leading dot is added only when missing.
        If CasProj.Name = "" Then
            sProjectFileName = My.Settings.DalreLiaExportLastFileName
        Else
            Dim sFileName As String
            If Not pSaveFileNameAppend = "" Then
                sFileName = pProject.Name & "_" & pSaveFileNameAppend
            Else
                sFileName = pProject.Name
            End If

            If pSaveExtension = "" Then
                Dim sExtension As String = My.Settings.DalreliaExportFileDefaultExtension
                If Left(sExtension, 1) = "." Then
                    sProjectFileName = sFileName & (sExtension)
                Else
                    sProjectFileName = sFileName & "." & (sExtension)
                End If
            Else
                sProjectFileName = sFileName & "." & (pSaveExtension)
            End If
        End If

        ' The last export folder is preferred. Without one, the default project path is used, and
        ' it is built once from the user's Documents folder and the default directory name and
        ' kept in settings.
        If My.Settings.DalreLiaExportLastFilePath <> "" Then
            sProjectPath = My.Settings.DalreLiaExportLastFilePath
            SaveAsP3ExcelFile = sProjectPath & "\" & sProjectFileName

        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                sProjectPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = sProjectPath
            End If
            sProjectPath = My.Settings.DalreliaProjectDefaultPath
            SaveAsP3ExcelFile = sProjectPath & "\" & sProjectFileName

        End If

        ''''''''''''''''''''''''''''''''''''''''''''
        'CHECK The dir
        If Not My.Computer.FileSystem.DirectoryExists(sProjectPath) Then
            My.Computer.FileSystem.CreateDirectory(sProjectPath)
            If Not My.Computer.FileSystem.DirectoryExists(sProjectPath) Then
                MsgBox("Unable to Create Directory:" & vbCrLf & sProjectPath, MsgBoxStyle.Information)
                Return ""
            End If
        End If

        'Dialog Box Design
        pSaveFileDialog.InitialDirectory = sProjectPath
        ' The dialog's default extension comes from the import setting, not the export one used
        ' for the proposed name.
        pSaveFileDialog.DefaultExt = My.Settings.DalreliaImportFileDefaultExtension
        pSaveFileDialog.FileName = sProjectFileName
        pSaveFileDialog.Filter = My.Settings.DalreliaExcelFileFilters

        Dim result As DialogResult

        result = pSaveFileDialog.ShowDialog()

        ' Only an OK result updates the remembered name, folder, full path and extension.
        ' My.Settings.Save makes them persist for the next session.
        If result = DialogResult.OK Then
            Dim oFileInfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(pSaveFileDialog.FileName)
            My.Settings.DalreLiaExportLastFileName = oFileInfo.Name
            My.Settings.DalreLiaExportLastFilePath = oFileInfo.DirectoryName
            My.Settings.DalreLiaExportLastFileNameFullPath = oFileInfo.FullName
            My.Settings.DalreliaExportFileDefaultExtension = oFileInfo.Extension
            My.Settings.Save()
            SaveAsP3ExcelFile = oFileInfo.FullName
        Else
            Return ""
        End If
    End Function


#End Region 'Write P3 File
End Module
