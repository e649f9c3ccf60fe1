Imports System.Data.Common

''' <summary>
''' Dalrelia's own Excel workbooks: imports bands, activities and links from the sheets Bands,
''' Activities and Links, and exports data sets and blank forms, through the OLE DB provider (Jet for
''' .xls, ACE for .xlsx). The readers take the columns of the blank forms and of the data export.
''' Module fields carry state between the readers of one import.
''' </summary>
Module moduleExcel

    ''' <summary>
    ''' Sheet names found by GetTables: index 0 bands, 1 activities, 2 links. The SELECT statements
    ''' read these names.
    ''' </summary>
    Private mDalreliaTableNames() As String

#Region "Members"
    ''' <summary>
    ''' The sheet's key of an activity to the task made for it in this import: its TaskID when the
    ''' Activities sheet has that column (the data export), else its ActivityID (the blank form).
    ''' Links read in the same import find their tasks through it.
    ''' </summary>
    Private mTaskIDs As New SortedList(Of String, cTask)

    ''' <summary>
    ''' The sheet's BandID to the band read for it in this import; activities read afterwards are
    ''' placed in the band their BandID names here.
    ''' </summary>
    Private mBandIDs As New SortedList(Of Long, cBand)
#End Region 'Members

    ''' <summary>
    ''' The readers and writers below get their connections from DbProviderFactories under the name
    ''' System.Data.OleDb; the provider this machine configures under that name is put in place
    ''' first.
    ''' </summary>
    Sub New()
        UseConfiguredOleDbProvider()
    End Sub

#Region "OLE DB provider"

    ''' <summary>
    ''' Makes DbProviderFactories.GetFactory("System.Data.OleDb") give the provider that the
    ''' machine configuration (machine.config, system.data/DbProviderFactories) names for
    ''' System.Data.OleDb. The .NET Framework lists its own OleDb factory first and drops a
    ''' configured entry of the same name; where the two differ (Mono, whose own OleDb cannot open
    ''' a connection), the configured one takes the place of the framework's in the provider
    ''' table. Runs once; without a configured entry nothing changes.
    ''' </summary>
    Friend Sub UseConfiguredOleDbProvider()
        Static sDone As Boolean = False
        If sDone Then Exit Sub
        sDone = True

        Try
            Dim lSection As DataSet = TryCast(System.Configuration.ConfigurationManager.GetSection("system.data"), DataSet)
            If lSection Is Nothing OrElse Not lSection.Tables.Contains("DbProviderFactories") Then Exit Sub

            Dim lConfiguredType As String = ""
            For Each lRow As DataRow In lSection.Tables("DbProviderFactories").Rows
                If CStr(lRow("InvariantName")) = "System.Data.OleDb" Then lConfiguredType = CStr(lRow("AssemblyQualifiedName"))
            Next
            If lConfiguredType = "" Then Exit Sub

            ' GetFactoryClasses fills the provider table; the private field is the table itself.
            DbProviderFactories.GetFactoryClasses()
            Dim lField As Reflection.FieldInfo = GetType(DbProviderFactories).GetField("_providerTable", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
            If lField Is Nothing Then Exit Sub
            Dim lProviders As DataTable = TryCast(lField.GetValue(Nothing), DataTable)
            If lProviders Is Nothing Then Exit Sub

            Dim lProvider As DataRow = lProviders.Rows.Find("System.Data.OleDb")
            If lProvider Is Nothing Then Exit Sub
            If CStr(lProvider("AssemblyQualifiedName")) = lConfiguredType Then Exit Sub

            Dim lColumn As DataColumn = lProviders.Columns("AssemblyQualifiedName")
            lColumn.ReadOnly = False
            lProvider("AssemblyQualifiedName") = lConfiguredType
            lColumn.ReadOnly = True
        Catch ex As Exception
            ' The provider stays as the framework lists it; GetFactory reports the fault.
            Debug.Print("OLE DB provider configuration not applied: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A connection of the System.Data.OleDb provider with pConnectionString, from the same factory
    ''' the readers use.
    ''' </summary>
    Friend Function NewOleDbConnection(ByVal pConnectionString As String) As DbConnection
        Dim lConnection As DbConnection = DbProviderFactories.GetFactory("System.Data.OleDb").CreateConnection()
        lConnection.ConnectionString = pConnectionString
        Return lConnection
    End Function

    ''' <summary>
    ''' A command with pCommandText on pConnection, made by the connection's provider.
    ''' </summary>
    Friend Function NewOleDbCommand(ByVal pCommandText As String, ByVal pConnection As DbConnection) As DbCommand
        Dim lCommand As DbCommand = pConnection.CreateCommand()
        lCommand.CommandText = pCommandText
        Return lCommand
    End Function

#End Region 'OLE DB provider

#Region "Files"

    ''' <summary>
    ''' Asks for the Excel file to import and returns its full path, or "" when the dialog is
    ''' cancelled. The dialog opens on the last imported file, else in the project folder; the
    ''' chosen file is remembered for the next import.
    ''' </summary>
    Public Function GetExcelFilePath(ByVal pOpenFileDialog As OpenFileDialog) As String

        Dim lFolder As String
        If Not My.Settings.DalreLiaImportLastFilePath = "" Then
            lFolder = My.Settings.DalreLiaImportLastFilePath
        ElseIf Not My.Settings.DalreliaProjectDefaultPath = "" Then
            lFolder = My.Settings.DalreliaProjectDefaultPath
        Else
            ' The default path is built once, under My Documents, and stored in settings.
            lFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
            My.Settings.DalreliaProjectDefaultPath = lFolder
        End If

        With pOpenFileDialog
            .Multiselect = False
            .InitialDirectory = lFolder
            .DefaultExt = My.Settings.DalreliaImportFileDefaultExtension
            .FileName = My.Settings.DalreLiaImportLastFileName
            .Filter = My.Settings.DalreliaExcelFileFilters
            .Title = "Select Excel File to Import"
        End With

        If pOpenFileDialog.ShowDialog() = DialogResult.OK Then
            Dim lFileInfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(pOpenFileDialog.FileName)
            My.Settings.DalreLiaImportLastFileName = lFileInfo.Name
            My.Settings.DalreLiaImportLastFilePath = lFileInfo.DirectoryName
            My.Settings.DalreLiaImportLastFileNameFullPath = lFileInfo.FullName
            My.Settings.Save()
            Return lFileInfo.FullName
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Asks for the export file name and returns the chosen full path, or "" when the dialog is
    ''' cancelled. The file is named after the project with pSaveFileNameAppend, for example
    ''' "Plan_Bands.xls", as for the P3 Excel export.
    ''' </summary>
    Public Function SaveAsExcelFile(ByVal pProject As cDalreliaProject, ByVal pSaveFileDialog As SaveFileDialog, _
                                    Optional ByVal pSaveFileNameAppend As String = "", Optional ByVal pSaveExtension As String = "") As String
        Return SaveAsP3ExcelFile(pProject, pSaveFileDialog, pSaveFileNameAppend, pSaveExtension)
    End Function

#End Region 'Files

#Region "Read Excel File"

    ''' <summary>
    ''' Reads activities and then links; the bands sheet is not read, activities go into the bands
    ''' their BandID names in the project, else into the first band.
    ''' </summary>
    Public Sub ReadExcelTasksDataSet(ByVal pProject As cDalreliaProject, _
                                     ByVal pFileName As String, _
                                     ByVal pBands As colBands, _
                                     ByVal pTasks As colTasks, _
                                     ByVal pLinks As colRelationships, _
                                     ByVal pProperties As cProperties, _
                                     ByVal pRows As colChartRows)
        Dim lConnection As DbConnection = Nothing
        Dim lFactory As DbProviderFactory = Nothing
        Dim lTables() As Boolean

        Try
            lConnection = OpenExcelConnection(pFileName, lFactory)
            If lConnection Is Nothing Then Exit Sub
            lTables = GetTables(lConnection)

            ' Clearing both lists stops IDs from an earlier import from matching rows in this file.
            mTaskIDs.Clear()
            mBandIDs.Clear()

            If lTables(1) Then
                ReadActivities(pProject, lConnection, lFactory, pBands, pTasks, pRows)
                ' Links are read only after activities, because they are resolved through the keys
                ' just registered.
                If lTables(2) Then
                    ReadLinks(pProject, lConnection, lFactory, pTasks, pLinks)
                End If
            End If

        Catch ex As Exception
            MsgBox("Connection Error:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reads only the bands sheet, creating or updating bands by BandID and setting their parents.
    ''' </summary>
    Public Sub ReadExcelBandsDataSet(ByVal pProject As cDalreliaProject, _
                                     ByVal pFileName As String, _
                                     ByVal pBands As colBands, _
                                     ByVal pTasks As colTasks, _
                                     ByVal pLinks As colRelationships, _
                                     ByVal pProperties As cProperties, _
                                     ByVal pRows As colChartRows)
        Dim lConnection As DbConnection = Nothing
        Dim lFactory As DbProviderFactory = Nothing
        Dim lTables() As Boolean

        Try
            lConnection = OpenExcelConnection(pFileName, lFactory)
            If lConnection Is Nothing Then Exit Sub
            lTables = GetTables(lConnection)

            mBandIDs.Clear()
            If lTables(0) Then
                ReadBands(pProject, lConnection, lFactory, pBands, pProperties, pRows)
                pBands.ResetRootBandsSpanStartEnd()
            End If

        Catch ex As Exception
            MsgBox("Connection Error:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Adds the links of the links sheet between tasks of the project, named by their task IDs.
    ''' </summary>
    Public Sub ReadExcelLinksDataSet(ByVal pProject As cDalreliaProject, _
                                     ByVal pFileName As String, _
                                     ByVal pBands As colBands, _
                                     ByVal pTasks As colTasks, _
                                     ByVal pLinks As colRelationships, _
                                     ByVal pProperties As cProperties, _
                                     ByVal pRows As colChartRows)
        Dim lConnection As DbConnection = Nothing
        Dim lFactory As DbProviderFactory = Nothing
        Dim lTables() As Boolean

        Try
            lConnection = OpenExcelConnection(pFileName, lFactory)
            If lConnection Is Nothing Then Exit Sub
            lTables = GetTables(lConnection)

            If lTables(2) Then
                ReadLinksAddToTasks(pProject, lConnection, lFactory, pTasks, pLinks)
            End If

        Catch ex As Exception
            MsgBox("Connection Error:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reads bands, then activities, then links, and finally re-lays out the chart rows by root
    ''' band.
    ''' </summary>
    Public Sub ReadExcelBandsTasksLinksDataSet(ByVal pProject As cDalreliaProject, _
                                               ByVal pFileName As String, _
                                               ByVal pBands As colBands, _
                                               ByVal pTasks As colTasks, _
                                               ByVal pLinks As colRelationships, _
                                               ByVal pProperties As cProperties, _
                                               ByVal pRows As colChartRows)
        Dim lConnection As DbConnection = Nothing
        Dim lFactory As DbProviderFactory = Nothing
        Dim lTables() As Boolean
        Dim lBandsFound As Boolean = False
        Dim lActivitiesFound As Boolean = False
        Dim lRawBands As colBands = Nothing

        Try
            lConnection = OpenExcelConnection(pFileName, lFactory)
            If lConnection Is Nothing Then Exit Sub
            lTables = GetTables(lConnection)

            mTaskIDs.Clear()
            mBandIDs.Clear()

            ' Bands come first so that activities and parent links can find them.
            If lTables(0) Then
                lRawBands = ReadBands(pProject, lConnection, lFactory, pBands, pProperties, pRows)
                lBandsFound = True
            End If

            If lTables(1) Then
                ReadActivities(pProject, lConnection, lFactory, pBands, pTasks, pRows)
                lActivitiesFound = True
            End If

            If lTables(2) Then
                ReadLinks(pProject, lConnection, lFactory, pTasks, pLinks)
            End If

            ' Rows are re-laid out only when both the bands and the activities sheets were read and
            ' at least one band was returned.
            If lBandsFound And lActivitiesFound Then
                If lRawBands IsNot Nothing Then
                    If lRawBands.Count > 0 Then
                        Dim lChart As frmChart = pProject.ProjChart
                        Dim lSortedBands As IList(Of cBand) = lRawBands.RootBands.BandsSortedByStartDateAscending
                        ' Layout starts at the row of the earliest root band, and the bands are
                        ' repacked from there downward in start-date order.
                        Dim lRowNumber As Integer = lSortedBands.Item(0).ChartRow.ChartRowNumber

                        For Each lBand As cBand In lSortedBands
                            lBand.MoveToNewRow(lRowNumber)
                            If lBand.Tasks.Count > 0 Then
                                ' The band's own tasks go on the rows below the band; the last row
                                ' used comes back.
                                lRowNumber = lChart.MoveTasksToNewRow(lBand.Tasks, lRowNumber + 1)
                            End If
                            ' Sub-bands and their tasks follow the band's tasks.
                            lRowNumber = lBand.SubBands.MoveBandsAndTasksToNewRow(lChart, lRowNumber + 1, pRows)
                            ' One empty row between root bands.
                            lRowNumber = lRowNumber + 1
                            ' The row list is kept at least 5 rows ahead of the current row.
                            If lRowNumber > pRows.Count - 5 Then
                                pRows.AddRows(lRowNumber - pRows.Count + 10)
                            End If
                        Next
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox("Connection Error:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens a connection to the workbook to read its sheet list, choosing Jet for ".xls" and ACE
    ''' for "xlsx" by the last four characters of the name; HDR=YES makes the first row of a sheet
    ''' its column names. Returns the closed connection, or Nothing for another file type. Each
    ''' reader opens and closes it again around its own query.
    ''' </summary>
    Private Function OpenExcelConnection(ByVal pFileName As String, ByRef pFactory As DbProviderFactory) As DbConnection
        Dim lJetConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pFileName & _
            ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim lAceConnection As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pFileName & _
            ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""

        pFactory = DbProviderFactories.GetFactory("System.Data.OleDb")
        Dim lConnection As DbConnection = pFactory.CreateConnection()
        Select Case Right(pFileName, 4).ToLower
            Case ".xls"
                lConnection.ConnectionString = lJetConnection
            Case "xlsx"
                lConnection.ConnectionString = lAceConnection
            Case Else
                MsgBox("Unknown File Type: " & Right(pFileName, 4).ToLower, MsgBoxStyle.Critical)
                Return Nothing
        End Select
        Return lConnection
    End Function

    ''' <summary>
    ''' Fills a DataSet with all rows of a sheet; the connection is open only for the Fill.
    ''' </summary>
    Private Function ReadSheet(ByVal pCn As DbConnection, ByVal pFactory As DbProviderFactory, ByVal pSheetName As String) As DataTable
        Dim lCommand As DbCommand = pFactory.CreateCommand()
        lCommand.CommandText = "SELECT * FROM [" & pSheetName & "]"
        lCommand.Connection = pCn

        Dim lAdapter As DbDataAdapter = pFactory.CreateDataAdapter()
        lAdapter.SelectCommand = lCommand

        Dim lDataSet As New DataSet()
        pCn.Open()
        Try
            lAdapter.Fill(lDataSet)
        Finally
            pCn.Close()
        End Try

        Return lDataSet.Tables(0)
    End Function

    ''' <summary>
    ''' Reads the bands sheet (BandID, BandName, ParentBandID). It returns the bands found in row
    ''' order, or Nothing if the sheet cannot be read or a column is missing. The sheet's BandIDs are
    ''' kept on the bands (WbsId) so that parents can be linked once all rows are in.
    ''' </summary>
    Private Function ReadBands(ByVal pProject As cDalreliaProject, _
                               ByVal pCn As DbConnection, _
                               ByVal pFactory As DbProviderFactory, _
                               ByVal pBands As colBands, _
                               ByVal pProperties As cProperties, _
                               ByVal pRows As colChartRows) As colBands
        Dim lTable As DataTable
        Dim lBandsFound As New colBands(pProject)

        Try
            lTable = ReadSheet(pCn, pFactory, mDalreliaTableNames(0))
        Catch ex As Exception
            MsgBox("Unable to open or read the Bands worksheet" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try

        Dim lError As String = MissingColumns(lTable, "BandID", "BandName", "ParentBandID")
        If lError <> "" Then
            MsgBox("Unable to validate Bands worksheet column header names:" & vbCrLf & lError, MsgBoxStyle.Critical)
            Return Nothing
        End If

        Try
            For Each lRow As DataRow In lTable.Rows
                Dim lBandID As Long = CellLong(lRow("BandID"))
                ' A row with neither an ID nor a name is an empty row of the sheet.
                If lBandID = 0 AndAlso CellText(lRow("BandName")) = "" Then Continue For

                Dim lBandName As String = CellText(lRow("BandName"))
                If lBandName = "" Then lBandName = "New Band"
                Dim lParentBandID As Long = CellLong(lRow("ParentBandID"))

                Dim lBand As cBand = GetOrCreateBandWithID(lBandID, lBandName, pProject, pBands, pProperties, pRows)
                If lBand IsNot Nothing Then
                    lBand.WbsId = lBandID
                    lBand.WbsParentWbsId = lParentBandID
                    If lBandID <> 0 Then mBandIDs(lBandID) = lBand
                    lBandsFound.Add(lBand)
                End If
            Next
            ' Parents are resolved after the loop, so a parent row may stand below its child.
            pBands.SetParentBandsFromWbsId()
            Return lBandsFound
        Catch ex As Exception
            MsgBox("Invalid Bands worksheet cell value" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Reads the activities sheet: ActivityID, ActivityName (TaskName in the data export),
    ''' StartDate and DurationDays are required; TaskID, DaysComplete, PercentComplete, BandID and
    ''' Milestone are read when present. One task is created per row with a duration, placed in its band and
    ''' registered under its key for the links.
    ''' </summary>
    Private Sub ReadActivities(ByVal pProject As cDalreliaProject, _
                               ByVal pCn As DbConnection, _
                               ByVal pFactory As DbProviderFactory, _
                               ByVal pBands As colBands, _
                               ByVal pTasks As colTasks, _
                               ByVal pRows As colChartRows)
        Dim lTable As DataTable
        Dim lMinimumDays As Integer = My.Settings.DalreliaTasksDateMinGap
        Dim lNameResetToTaskLength As Boolean = My.Settings.DalreliaTasksNameResetToTaskLength

        Try
            lTable = ReadSheet(pCn, pFactory, mDalreliaTableNames(1))
        Catch ex As Exception
            MsgBox("Unable to open or read the Activities worksheet" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        ' The blank form names the activity ActivityName, the data export TaskName.
        Dim lNameColumn As String = "ActivityName"
        If Not lTable.Columns.Contains("ActivityName") AndAlso lTable.Columns.Contains("TaskName") Then lNameColumn = "TaskName"
        Dim lError As String = MissingColumns(lTable, "ActivityID", lNameColumn, "StartDate", "DurationDays")
        If lError <> "" Then
            MsgBox("Unable to validate Activities worksheet column header names:" & vbCrLf & lError, MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim lHasTaskID As Boolean = lTable.Columns.Contains("TaskID")
        Dim lHasDaysComplete As Boolean = lTable.Columns.Contains("DaysComplete")
        Dim lHasPercentComplete As Boolean = lTable.Columns.Contains("PercentComplete")
        Dim lHasBandID As Boolean = lTable.Columns.Contains("BandID")
        Dim lHasMilestone As Boolean = lTable.Columns.Contains("Milestone")

        Try
            Dim lProjectSpan As cProjectSpan = pProject.ProjSpan
            Dim lProjectStart As Date = lProjectSpan.FirstDay.DayDate
            Dim lProjectFinish As Date = lProjectSpan.Lastday.DayDate

            For Each lRow As DataRow In lTable.Rows
                ' A row without a duration is skipped whole; an empty row of the sheet is one.
                If TypeOf lRow("DurationDays") Is DBNull OrElse Not IsNumeric(lRow("DurationDays")) Then Continue For

                Dim lActivityID As String = CellText(lRow("ActivityID")).Trim
                Dim lTaskName As String = CellText(lRow(lNameColumn))
                If lTaskName = "" Then lTaskName = "New Activity"
                Dim lDuration As Integer = CInt(lRow("DurationDays"))
                Dim lDaysComplete As Integer = 0
                If lHasDaysComplete Then lDaysComplete = CInt(CellDouble(lRow("DaysComplete")))
                Dim lPercentComplete As Single = 0
                If lHasPercentComplete Then lPercentComplete = CSng(CellDouble(lRow("PercentComplete")))
                Dim lBandID As Long = 0
                If lHasBandID Then lBandID = CellLong(lRow("BandID"))

                Dim lStartDate As Date = CellDate(lRow("StartDate"))
                ' A missing start, or one outside the project span, becomes the project start.
                If lStartDate < lProjectStart Or lStartDate > lProjectFinish Then lStartDate = lProjectStart

                Dim lStartDay As cCalendarDay = lProjectSpan.Days.Item(lStartDate)
                If lStartDay Is Nothing Then lStartDay = lProjectSpan.FirstDay
                ' A start on a non-working day of calendar 0 moves forward to the next working day.
                If lStartDay.Workday(0) = False Then lStartDay = lProjectSpan.NextWorkDayFromDay(0, lStartDay)
                lStartDate = lStartDay.DayDate

                ' A duration of 0 is a milestone, as is a row the data export marks Milestone (it
                ' gives a milestone one day). The start day counts as the first working day, so a
                ' 5-day task that starts on a Monday finishes on the Friday.
                Dim lMilestone As Boolean = (lDuration <= 0) OrElse (lHasMilestone AndAlso TypeOf lRow("Milestone") Is Boolean AndAlso CBool(lRow("Milestone")))
                If lDuration < 1 Then lDuration = 1
                Dim lFinishDate As Date
                If lDuration = 1 Then
                    lFinishDate = lStartDate
                Else
                    lFinishDate = lProjectSpan.WorkDaysFromDate(pProject, 0, lStartDate, lDuration - 1)
                End If

                Dim lTask As cTask
                If lMilestone Then
                    lTask = New cTask(pProject, pProject.Properties, 0, lTaskName, lStartDate, lFinishDate, True)
                Else
                    lTask = New cTask(pProject, 0, lTaskName, lStartDate, lFinishDate, pProject.Properties)
                End If
                lTask.gID = System.Guid.NewGuid()
                lTask.ActivityID = lActivityID
                If lMilestone Then lTask.Milestone = True

                ' Days complete give the progress: any day done sets the actual start, all days
                ' done (or 100 percent) the actual finish.
                If lDaysComplete > 0 Or lPercentComplete >= 100 Then
                    lTask.ActualStart = lTask.Start
                End If
                If lDaysComplete >= lDuration Or lPercentComplete >= 100 Then
                    lTask.ActualFinish = lTask.Finish
                    lTask.DurationRemainingMinutes = 0
                ElseIf lDaysComplete > 0 Then
                    lTask.DurationRemainingMinutes = (lDuration - lDaysComplete) * conWorkMinutesPerDay
                End If

                Dim lBand As cBand = Nothing
                If lBandID <> 0 Then
                    If Not mBandIDs.TryGetValue(lBandID, lBand) Then lBand = pBands.Item(lBandID)
                End If
                If lBand Is Nothing Then lBand = pBands.FirstBand

                ' Only a task that pTasks accepts is placed in a band and registered for the links.
                If pTasks.Add(lTask, False) > 0 Then
                    lBand.AddTaskToBandAndRow(lTask, pRows, False, lMinimumDays, lNameResetToTaskLength)
                    If lHasTaskID Then
                        AddTaskKey(CellLong(lRow("TaskID")).ToString, lTask)
                    Else
                        AddTaskKey(lActivityID, lTask)
                    End If
                End If
            Next
            ' Root band spans are recalculated once, after every task has been placed.
            pBands.ResetRootBandsSpanStartEnd()
        Catch ex As Exception
            MsgBox("Invalid Activities worksheet cell value" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the links of an import that also read the activities: PredID and SuccID are the
    ''' activities' keys in the sheet (see mTaskIDs), LinkType is FS, SS, SF or FF, and the lag is
    ''' LagDays (blank form) or LinkLag in minutes (data export).
    ''' </summary>
    Private Sub ReadLinks(ByVal pProject As cDalreliaProject, _
                          ByVal pCn As DbConnection, _
                          ByVal pFactory As DbProviderFactory, _
                          ByVal pTasks As colTasks, _
                          ByVal pLinks As colRelationships)
        Dim lCopiedLinks As New cCopiedLinksList
        Dim lTable As DataTable = ReadLinksSheet(pCn, pFactory)
        If lTable Is Nothing Then Exit Sub

        Try
            For Each lRow As DataRow In lTable.Rows
                Dim lPredKey As String = LinkKey(lRow("PredID"))
                Dim lSuccKey As String = LinkKey(lRow("SuccID"))
                If lPredKey = "" Or lSuccKey = "" Then Continue For

                Dim lLinkType As eRelationType = LinkType(CellText(lRow("LinkType")).Trim)
                If lLinkType < 0 Then Continue For

                Dim lPredTask As cTask = Nothing
                Dim lSuccTask As cTask = Nothing
                ' Both ends must be activities of this import; others reach only the debug output.
                If mTaskIDs.TryGetValue(lPredKey, lPredTask) Then
                    If mTaskIDs.TryGetValue(lSuccKey, lSuccTask) Then
                        lCopiedLinks.Add("0", lPredTask.ID, lSuccTask.ID, lLinkType, LinkLagMinutes(lRow))
                    Else
                        Debug.Print("Cannot Find SuccID:" & lSuccKey)
                    End If
                Else
                    Debug.Print("Cannot Find PredID:" & lPredKey)
                End If
            Next

            AddLinks(pProject, pTasks, lCopiedLinks)
        Catch ex As Exception
            MsgBox("Invalid Links worksheet cell value" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the links of the links sheet between existing tasks, PredID and SuccID being task IDs
    ''' of the project; a link the predecessor already has is not added again.
    ''' </summary>
    Private Sub ReadLinksAddToTasks(ByVal pProject As cDalreliaProject, _
                                    ByVal pCn As DbConnection, _
                                    ByVal pFactory As DbProviderFactory, _
                                    ByVal pTasks As colTasks, _
                                    ByVal pLinks As colRelationships)
        Dim lCopiedLinks As New cCopiedLinksList
        Dim lTable As DataTable = ReadLinksSheet(pCn, pFactory)
        If lTable Is Nothing Then Exit Sub

        Try
            For Each lRow As DataRow In lTable.Rows
                Dim lPredID As Long = CellLong(lRow("PredID"))
                Dim lSuccID As Long = CellLong(lRow("SuccID"))
                ' Zero, negative or non-numeric IDs skip the row.
                If lPredID <= 0 Or lSuccID <= 0 Then Continue For

                Dim lPredTask As cTask = pTasks.Item(lPredID)
                Dim lSuccTask As cTask = pTasks.Item(lSuccID)
                If lPredTask Is Nothing Then
                    Debug.Print("Cannot Find PredID:" & lPredID)
                ElseIf lSuccTask Is Nothing Then
                    Debug.Print("Cannot Find SuccID:" & lSuccID)
                Else
                    Dim lLinkType As eRelationType = LinkType(CellText(lRow("LinkType")).Trim)
                    If lLinkType >= 0 Then
                        If Not lPredTask.TaskRelationships.IsDuplicateLink(lPredID, lSuccID, lLinkType) Then
                            lCopiedLinks.Add("0", lPredTask.ID, lSuccTask.ID, lLinkType, LinkLagMinutes(lRow))
                        End If
                    End If
                End If
            Next

            AddLinks(pProject, pTasks, lCopiedLinks)
        Catch ex As Exception
            MsgBox("Invalid Links worksheet cell value" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The rows of the links sheet, or Nothing (after a message) when it cannot be read or lacks
    ''' PredID, SuccID, LinkType or a lag column.
    ''' </summary>
    Private Function ReadLinksSheet(ByVal pCn As DbConnection, ByVal pFactory As DbProviderFactory) As DataTable
        Dim lTable As DataTable
        Try
            lTable = ReadSheet(pCn, pFactory, mDalreliaTableNames(2))
        Catch ex As Exception
            MsgBox("Unable to open or read the Links worksheet" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return Nothing
        End Try

        Dim lLagColumn As String = "LagDays"
        If Not lTable.Columns.Contains("LagDays") AndAlso lTable.Columns.Contains("LinkLag") Then lLagColumn = "LinkLag"
        Dim lError As String = MissingColumns(lTable, "PredID", "SuccID", "LinkType", lLagColumn)
        If lError <> "" Then
            MsgBox("Unable to validate Links worksheet column header names:" & vbCrLf & lError, MsgBoxStyle.Critical)
            Return Nothing
        End If
        Return lTable
    End Function

    ''' <summary>
    ''' The lag of a link row in minutes: LagDays are working days, LinkLag is minutes already.
    ''' </summary>
    Private Function LinkLagMinutes(ByVal pRow As DataRow) As Long
        If pRow.Table.Columns.Contains("LagDays") Then
            Return CLng(CellDouble(pRow("LagDays")) * conWorkMinutesPerDay)
        End If
        Return CLng(CellDouble(pRow("LinkLag")))
    End Function

    ''' <summary>
    ''' Creates the links together, so their integrity is checked as a set, and shows the circular
    ''' ones that were refused.
    ''' </summary>
    Private Sub AddLinks(ByVal pProject As cDalreliaProject, ByVal pTasks As colTasks, ByVal pCopiedLinks As cCopiedLinksList)
        Dim lCircular As colRelationships = pTasks.AddRelationshipsCheckLinkIntegrity(pCopiedLinks)
        If Not lCircular Is Nothing Then
            If lCircular.Count > 0 Then
                Dim lForm As New frmTableLinks(pProject, lCircular)
                lForm.Text = "Circular Relationships Found:"
                lForm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the two-letter link code, case-insensitively, for example "fs" to FinishToStart.
    ''' Anything else gives LinkTypeError.
    ''' </summary>
    Private Function LinkType(ByVal pLinkType As String) As eRelationType
        Select Case pLinkType.ToUpper
            Case "FS" : Return eRelationType.FinishToStart
            Case "SS" : Return eRelationType.StartToStart
            Case "SF" : Return eRelationType.StartToFinish
            Case "FF" : Return eRelationType.FinishToFinish
            Case Else : Return eRelationType.LinkTypeError
        End Select
    End Function

    ''' <summary>
    ''' Reads the sheet list and finds the sheets by a case-insensitive part of their names: slot 0
    ''' "bands", 1 "activities", 2 "links". It also fills mDalreliaTableNames, which the readers
    ''' query.
    ''' </summary>
    Private Function GetTables(ByVal pCn As DbConnection) As Boolean()
        Dim lSchema As DataTable
        pCn.Open()
        Try
            lSchema = pCn.GetSchema("Tables")
        Finally
            pCn.Close()
        End Try

        Dim lFound() As Boolean = New Boolean() {False, False, False}
        Dim lAnyFound As Boolean = False
        ReDim mDalreliaTableNames(2)

        For Each lRow As DataRow In lSchema.Rows
            Dim lTableName As String = lRow("TABLE_NAME")
            Dim lLowerName As String = lTableName.ToLower
            ' If several sheets match, the last one in schema order wins.
            If lLowerName.Contains("bands") Then
                lFound(0) = True
                lAnyFound = True
                mDalreliaTableNames(0) = lTableName
            ElseIf lLowerName.Contains("activities") Then
                lFound(1) = True
                lAnyFound = True
                mDalreliaTableNames(1) = lTableName
            ElseIf lLowerName.Contains("links") Then
                lFound(2) = True
                lAnyFound = True
                mDalreliaTableNames(2) = lTableName
            End If
        Next
        If Not lAnyFound Then
            MsgBox("No Valid Tables found" & vbCrLf & "Valid worksheet names:" & vbCrLf & "Activities, Bands, and/or Links", MsgBoxStyle.Information)
        End If

        Return lFound
    End Function

    ''' <summary>
    ''' The missing ones of the named columns, one "Invalid name for … column header" line each, or
    ''' "" when all are there.
    ''' </summary>
    Private Function MissingColumns(ByVal pTable As DataTable, ByVal ParamArray pColumnNames() As String) As String
        Dim lError As String = ""
        For Each lName As String In pColumnNames
            If Not pTable.Columns.Contains(lName) Then
                If lError <> "" Then lError = lError & vbCrLf
                lError = lError & "Invalid name for " & lName & " column header"
            End If
        Next
        Return lError
    End Function

    ''' <summary>
    ''' Returns the existing band with this ID and renames it. It creates a new band when the ID is 0
    ''' or not found.
    ''' </summary>
    Private Function GetOrCreateBandWithID(ByVal pID As Long, _
                                           ByVal pBandName As String, _
                                           ByVal pProject As cDalreliaProject, _
                                           ByVal pBands As colBands, _
                                           ByVal pProperties As cProperties, _
                                           ByVal pRows As colChartRows) As cBand
        Dim lBand As cBand = Nothing
        If Not pID = 0 Then lBand = pBands.Item(pID)

        If Not lBand Is Nothing Then
            lBand.Name = pBandName
            Return lBand
        End If
        Return GetOrCreateBand(pProject, 0, pBandName, pBands, pProperties, pRows, False)
    End Function

    ''' <summary>
    ''' Registers a task under its key in the sheet for the links. An empty or repeated key is
    ''' reported; the first task keeps a repeated key.
    ''' </summary>
    Private Sub AddTaskKey(ByVal pKey As String, ByVal pTask As cTask)
        If pKey = "" Then
            MsgBox("Invalid Activity ID for DalreLia ID:" & pTask.ID, MsgBoxStyle.Critical)
        ElseIf mTaskIDs.ContainsKey(pKey) Then
            MsgBox("Duplicate Activity ID:" & pKey, MsgBoxStyle.Critical)
        Else
            mTaskIDs.Add(pKey, pTask)
        End If
    End Sub

    ''' <summary>
    ''' The key of a PredID or SuccID cell: a number as whole-number text, a text trimmed; "" for
    ''' an empty cell.
    ''' </summary>
    Private Function LinkKey(ByVal pValue As Object) As String
        If TypeOf pValue Is DBNull Then Return ""
        If TypeOf pValue Is String Then Return CStr(pValue).Trim
        If IsNumeric(pValue) Then Return CLng(pValue).ToString
        Return ""
    End Function

    ''' <summary>
    ''' A cell as text: a text as it is, a number as text (12 gives "12"), anything else "".
    ''' </summary>
    Private Function CellText(ByVal pValue As Object) As String
        If TypeOf pValue Is DBNull Then Return ""
        If TypeOf pValue Is String Then Return CStr(pValue)
        If IsNumeric(pValue) Then Return CStr(pValue)
        Return ""
    End Function

    Private Function CellDouble(ByVal pValue As Object) As Double
        If TypeOf pValue Is DBNull Then Return 0
        If IsNumeric(pValue) Then Return CDbl(pValue)
        Return 0
    End Function

    Private Function CellLong(ByVal pValue As Object) As Long
        If TypeOf pValue Is DBNull Then Return 0
        If IsNumeric(pValue) Then Return CLng(pValue)
        Return 0
    End Function

    ''' <summary>
    ''' A date cell, or a text that reads as a date; Date.MinValue when there is none.
    ''' </summary>
    Private Function CellDate(ByVal pValue As Object) As Date
        If TypeOf pValue Is Date Then Return CDate(pValue)
        If TypeOf pValue Is String AndAlso IsDate(pValue) Then Return CDate(pValue)
        Return Date.MinValue
    End Function

#End Region 'Read Excel File

#Region "Write Excel File"

    ''' <summary>
    ''' Writes each table of the data set as its own worksheet, header row first, as the P3 Excel
    ''' export does.
    ''' </summary>
    Public Sub WriteDataSetToExcel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String, ByVal pDataSet As DataSet)
        WriteDataSetToP3Excel(pProject, pSaveFileName, pDataSet)
    End Sub

    ''' <summary>
    ''' Writes the blank Activities form: ActivityID, ActivityName, StartDate, DurationDays,
    ''' DaysComplete, PercentComplete, BandID.
    ''' </summary>
    Public Sub WriteActivitiesFormToExcel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String, ByVal pBands As colBands, ByVal pTasks As colTasks)
        WriteActivitiesFormToP3Excel(pProject, pSaveFileName, pBands, pTasks)
    End Sub

    ''' <summary>
    ''' Writes the blank Bands form: BandID, BandName, ParentBandID.
    ''' </summary>
    Public Sub WriteBandsFormToExcel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String, ByVal pBands As colBands, ByVal pTasks As colTasks)
        WriteBandsFormToP3Excel(pProject, pSaveFileName, pBands, pTasks)
    End Sub

    ''' <summary>
    ''' Writes the blank Links form: PredID, SuccID, LinkType, LagDays.
    ''' </summary>
    Public Sub WriteLinksFormToExcel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String, ByVal pBands As colBands, ByVal pTasks As colTasks)
        WriteLinksFormToP3Excel(pProject, pSaveFileName, pBands, pTasks)
    End Sub

    ''' <summary>
    ''' Writes the three blank forms into one workbook.
    ''' </summary>
    Public Sub WriteAllFormsToExcel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String, ByVal pBands As colBands, ByVal pTasks As colTasks)
        WriteAllFormsToP3Excel(pProject, pSaveFileName, pBands, pTasks)
    End Sub

#End Region 'Write Excel File

End Module
