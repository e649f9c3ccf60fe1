' Loads actual costs from the ActualCosts worksheet of an .xls or .xlsx workbook into a project's
' tasks and bands through OLE DB, and can start a new workbook with an empty ActualCosts sheet.
' ReadExcelActualCostsDataSet builds the connection, lists the workbook's tables and closes the
' connection. GetTables then confirms the sheet exists. ReadActualCosts reopens that same
' connection to fill a DataSet, checks all eight headers and merges each row into the matching
' task or band. The connection must be closed when ReadActualCosts receives it, because that
' method opens it itself. WriteActualCostFormToExcel writes the same eight column names that the
' reader validates.
Imports System.Data.Common
Imports System.Data.OleDb

Module moduleExcelActualCosts

    ''' <summary>
    ''' The reader and the writer get their connections from DbProviderFactories under the name
    ''' System.Data.OleDb; the provider this machine configures under that name is put in place first.
    ''' </summary>
    Sub New()
        UseConfiguredOleDbProvider()
    End Sub

#Region "Load From Excel"

    ''' <summary>
    ''' Picks a connection string from the file extension and lists the workbook's tables. Only when
    ''' an ActualCosts sheet is found does it pass the same connection and factory to
    ''' ReadActualCosts. Exceptions from opening, reading the schema or reading rows are shown in a
    ''' message box and are not passed to the caller.
    ''' </summary>
    Public Sub ReadExcelActualCostsDataSet(ByVal pProject As cDalreliaProject, ByVal pFileName As String, ByVal pBands As colBands, _
                                           ByVal pTasks As colTasks)
        ' HDR=YES makes the first worksheet row supply the column names that ReadActualCosts
        ' matches against. Jet with Excel 8.0 serves .xls files, and ACE with Excel 12.0 Xml
        ' serves .xlsx files.
        Dim XlsConnect As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pFileName & ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim XlsxConnect As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pFileName & ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""

        Dim lTablesExist As Boolean()
        Dim lTable As DataTable
        Dim lCn As DbConnection = Nothing
        Dim lCmd As DbCommand = Nothing
        Dim lFactory As DbProviderFactory = Nothing

        Dim lHaveActualCostsData As Boolean = False

        Try
            lFactory = DbProviderFactories.GetFactory("System.Data.OleDb")

            lCn = lFactory.CreateConnection
            ' The last four characters, lowercased, choose the provider. "Cost.XLSX" gives "xlsx"
            ' and "Cost.xls" gives ".xls". An ending such as "xlsm" falls to Case Else and returns
            ' before anything is opened.
            Select Case Right(pFileName, 4).ToLower
                Case ".xls" : lCn.ConnectionString = XlsConnect
                Case "xlsx" : lCn.ConnectionString = XlsxConnect
                Case Else : MsgBox("Unknown File Type: " & Right(pFileName, 4).ToLower, MsgBoxStyle.Critical) : Exit Sub
            End Select
            lCn.Open()

            ' GetSchema("Tables") returns one row per sheet or named range, and sheet names end in
            ' "$". The connection is closed straight away because ReadActualCosts calls Open on it
            ' again.
            lTable = lCn.GetSchema("Tables")
            lCn.Close()

            lTablesExist = GetTables(lTable)

            ' Slot 0 is the only slot GetTables ever sets.
            If lTablesExist(0) Then 'read in actual costs worksheet
                ReadActualCosts(pProject, lCn, lFactory, pBands, pTasks)
                lHaveActualCostsData = True
            End If

        Catch lEx As Exception
            If lCn IsNot Nothing Then lCn = Nothing
            MsgBox("Connection Error:" & lEx.Message, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    ''' <summary>
    ''' Expects pCn to be configured and closed. It opens the connection only for the Fill, and the
    ''' Finally closes it even if Fill throws. It then validates the headers and converts each row,
    ''' replacing unusable cells with defaults, before merging the row into a task or a band.
    ''' </summary>
    Private Sub ReadActualCosts(ByVal pProject As cDalreliaProject, ByVal pCn As DbConnection, ByVal pFactory As DbProviderFactory, ByVal pBands As colBands, _
                                ByVal pTasks As colTasks)
        Dim lCmd As DbCommand = Nothing
        Dim lHasBandNumber As Boolean = False
        Dim lHasActivityNumber As Boolean = False
        Dim lHasInvoiceNumber As Boolean = False
        Dim lHasAccountNumber As Boolean = False
        Dim lHasCostDate As Boolean = False
        Dim lHasActualCost As Boolean = False
        Dim lHasDescription As Boolean = False
        Dim lHasEditedBy As Boolean = False
        lCmd = pFactory.CreateCommand
        ' A sheet name in brackets with a trailing "$" addresses the whole worksheet. Because of
        ' HDR=YES, row 1 supplies the column names.
        lCmd.CommandText = "SELECT * FROM [ActualCosts$]"
        lCmd.Connection = pCn

        Dim lAdapter As DbDataAdapter = pFactory.CreateDataAdapter
        lAdapter.SelectCommand = lCmd

        Dim lActualCostsDataSet As New DataSet
        pCn.Open()
        Try
            lAdapter.Fill(lActualCostsDataSet) 'fill dataset with data from table
        Finally
            pCn.Close()
        End Try

        Dim lActualCostsTable As DataTable = lActualCostsDataSet.Tables(0)
        ' Headers must match these names exactly. A header written as "Band Number", for example,
        ' leaves its flag False.
        For Each lColumn As DataColumn In lActualCostsTable.Columns
            Select Case lColumn.ColumnName
                Case "BandNumber" : lHasBandNumber = True
                Case "ActivityNumber" : lHasActivityNumber = True
                Case "InvoiceNumber" : lHasInvoiceNumber = True
                Case "AccountNumber" : lHasAccountNumber = True
                Case "CostDate" : lHasCostDate = True
                Case "ActualCost" : lHasActualCost = True
                Case "Description" : lHasDescription = True
                Case "EditedBy" : lHasEditedBy = True
            End Select
        Next

        'check for valid headers
        Dim lInvalidColumn As String = ""
        ' Every missing header is collected, one per line. A sheet lacking CostDate and EditedBy
        ' reports two lines. Any missing header ends the method before a single row is read.
        If Not lHasBandNumber Then lInvalidColumn = "Invalid name for BandNumber column header"
        If Not lHasActivityNumber Then
            If lInvalidColumn = "" Then lInvalidColumn = "Invalid name for ActivityNumber column header" Else lInvalidColumn &= vbCrLf & "Invalid name for ActivityNumber column header"
        End If
        If Not lHasInvoiceNumber Then
            If lInvalidColumn = "" Then lInvalidColumn = "Invalid name for InvoiceNumber column header" Else lInvalidColumn &= vbCrLf & "Invalid name for InvoiceNumber column header"
        End If
        If Not lHasAccountNumber Then
            If lInvalidColumn = "" Then lInvalidColumn = "Invalid name for AccountNumber column header" Else lInvalidColumn &= vbCrLf & "Invalid name for AccountNumber column header"
        End If
        If Not lHasCostDate Then
            If lInvalidColumn = "" Then lInvalidColumn = "Invalid name for CostDate column header" Else lInvalidColumn &= vbCrLf & "Invalid name for CostDate column header"
        End If
        If Not lHasActualCost Then
            If lInvalidColumn = "" Then lInvalidColumn = "Invalid name for ActualCost column header" Else lInvalidColumn &= vbCrLf & "Invalid name for ActualCost column header"
        End If
        If Not lHasDescription Then
            If lInvalidColumn = "" Then lInvalidColumn = "Invalid name for Description column header" Else lInvalidColumn &= vbCrLf & "Invalid name for Description column header"
        End If
        If Not lHasEditedBy Then
            If lInvalidColumn = "" Then lInvalidColumn = "Invalid name for EditedBy column header" Else lInvalidColumn &= vbCrLf & "Invalid name for EditedBy column header"
        End If
        If lInvalidColumn <> "" Then
            MsgBox("Unable to validate ActualCosts worksheet column header names:" & vbCrLf & lInvalidColumn, MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim lProjDateSpan As cProjectSpan = pProject.ProjSpan
        ' The project's first and last day dates bound every cost date in the loop below.
        Dim lProjectStartDayDate As Date = pProject.ProjectStartDay.DayDate
        Dim lProjectEndDayDate As Date = pProject.ProjectEndDay.DayDate
        Dim lCostDate As Date
        Try
            For Each lActualCostRow As DataRow In lActualCostsTable.Rows
                ' A number cell becomes Long through CLng, which rounds halves to even: 3.6 gives
                ' 4 and 2.5 gives 2. DBNull and non-numeric text become 0, which the routing below
                ' treats as no band or no activity.
                Dim lValue As Object = lActualCostRow("BandNumber")
                Dim lBandNumber As Long
                If TypeOf lValue Is System.DBNull Then
                    lBandNumber = 0
                ElseIf IsNumeric(lValue) Then
                    lBandNumber = CLng(lValue)
                Else
                    lBandNumber = 0
                End If
                lValue = lActualCostRow("ActivityNumber")
                Dim lActivityNumber As Long
                If TypeOf lValue Is System.DBNull Then
                    lActivityNumber = 0
                ElseIf IsNumeric(lValue) Then
                    lActivityNumber = CLng(lValue)
                Else
                    lActivityNumber = 0
                End If
                ' Invoice numbers may be text or numeric cells, so a numeric 1001 becomes "1001".
                ' Anything else becomes "". This value is the key used to find an existing cost on
                ' a task or band.
                Dim lInvoiceNumber As String
                lValue = lActualCostRow("InvoiceNumber")
                If TypeOf lValue Is System.DBNull Then
                    lInvoiceNumber = ""
                ElseIf TypeOf lValue Is String Then
                    lInvoiceNumber = CStr(lValue)
                ElseIf IsNumeric(lValue) Then
                    lInvoiceNumber = CStr(lValue)
                Else
                    lInvoiceNumber = ""
                End If
                Dim lAccountNumber As String
                lValue = lActualCostRow("AccountNumber")
                If TypeOf lValue Is System.DBNull Then
                    lAccountNumber = ""
                ElseIf TypeOf lValue Is String Then
                    lAccountNumber = CStr(lValue)
                ElseIf IsNumeric(lValue) Then
                    lAccountNumber = CStr(lValue)
                Else
                    lAccountNumber = ""
                End If
                ' Only a cell that the provider returns as a Date is kept. Text dates and empty
                ' cells become DateTime.MinValue, which the clamp below moves to the project
                ' start.
                lValue = lActualCostRow("CostDate")
                If TypeOf lValue Is System.DBNull Then
                    lCostDate = System.DateTime.MinValue
                ElseIf TypeOf lValue Is Date Then
                    lCostDate = CDate(lValue)
                Else
                    lCostDate = System.DateTime.MinValue
                End If
                ' The cost is held as a Single, so only about seven significant digits survive:
                ' 1234567.89 becomes 1234568.
                lValue = lActualCostRow("ActualCost")
                Dim lActualCostValue As Single
                If TypeOf lValue Is System.DBNull Then
                    lActualCostValue = 0.0
                ElseIf IsNumeric(lValue) Then
                    lActualCostValue = CSng(lValue)
                Else
                    lActualCostValue = 0.0
                End If
                ' Description and EditedBy accept only string cells. A numeric cell in either
                ' column becomes "".
                lValue = lActualCostRow("Description")
                Dim lDescription As String
                If TypeOf lValue Is System.DBNull Then
                    lDescription = ""
                ElseIf TypeOf lValue Is String Then
                    lDescription = CStr(lValue)
                Else
                    lDescription = ""
                End If
                lValue = lActualCostRow("EditedBy")
                Dim lEditedBy As String
                If TypeOf lValue Is System.DBNull Then
                    lEditedBy = ""
                ElseIf TypeOf lValue Is String Then
                    lEditedBy = CStr(lValue)
                Else
                    lEditedBy = ""
                End If

                ' Out-of-range dates are clamped. A date before the project's first day becomes
                ' that day, and a date after the last day becomes the last day.
                If lCostDate < lProjectStartDayDate Then
                    lCostDate = lProjectStartDayDate
                End If
                If lCostDate > lProjectEndDayDate Then
                    lCostDate = lProjectEndDayDate
                End If

                Dim lNewActualCost As cActualCost = New cActualCost(lActualCostValue, lCostDate, lInvoiceNumber, lAccountNumber, lDescription, lEditedBy)

                Dim lTask As cTask
                Dim lBand As cBand

                ' The activity number wins over the band number. A row with BandNumber 2 and
                ' ActivityNumber 5 goes to task 5 only, and the band is used only when the
                ' activity is 0 or less. When Item gives Nothing, the row is skipped without any
                ' message.
                If lActivityNumber > 0 Then 'task
                    lTask = pTasks.Item(lActivityNumber)
                    If lTask IsNot Nothing Then
                        ' When the task already holds a cost with the same invoice number, that
                        ' cost's fields are overwritten from the row, including the EditDate of
                        ' the object built above. No second cost is created in that case.
                        Dim lActualCost As cActualCost = lTask.ActualCosts.ItemWithInvoiceNumberOf(lInvoiceNumber)
                        If lActualCost IsNot Nothing Then
                            lActualCost.ActualCost = lNewActualCost.ActualCost
                            lActualCost.CostDate = lNewActualCost.CostDate
                            lActualCost.Description = lNewActualCost.Description
                            lActualCost.EditDate = lNewActualCost.EditDate
                            lActualCost.EditedBy = lNewActualCost.EditedBy
                            lActualCost.AccountNumber = lNewActualCost.AccountNumber
                            lActualCost.InvoiceNumber = lNewActualCost.InvoiceNumber
                            lTask.ActualCosts.Add(lActualCost)
                        Else
                            lTask.ActualCosts.Add(lNewActualCost)
                        End If
                    End If
                Else
                    If lBandNumber > 0 Then
                        ' Mirrors the task branch: a match on invoice number within the band
                        ' updates the existing cost, otherwise the new cost is added.
                        lBand = pBands.Item(lBandNumber)
                        If lBand IsNot Nothing Then
                            Dim lActualCost As cActualCost = lBand.ActualCosts.ItemWithInvoiceNumberOf(lInvoiceNumber)
                            If lActualCost IsNot Nothing Then
                                lActualCost.ActualCost = lNewActualCost.ActualCost
                                lActualCost.CostDate = lNewActualCost.CostDate
                                lActualCost.Description = lNewActualCost.Description
                                lActualCost.EditDate = lNewActualCost.EditDate
                                lActualCost.EditedBy = lNewActualCost.EditedBy
                                lActualCost.AccountNumber = lNewActualCost.AccountNumber
                                lActualCost.InvoiceNumber = lNewActualCost.InvoiceNumber
                                lBand.ActualCosts.Add(lActualCost)
                            Else
                                lBand.ActualCosts.Add(lNewActualCost)
                            End If
                        End If
                    End If
                End If
            Next
        Catch lEx As Exception
            ' An exception on any row ends the loop. Costs merged from earlier rows stay on their
            ' tasks and bands.
            MsgBox("Invalid Activities worksheet cell value" & vbCrLf & lEx.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Returns three flags, of which only the first is set. It is True when a table named
    ''' "actualcosts$" exists, compared after lowercasing, so "ACTUALCOSTS$" also matches. A named
    ''' range called ActualCosts without the "$" does not match. When no match is found, an
    ''' information message names the expected sheet.
    ''' </summary>
    Private Function GetTables(ByVal pSchemaTable As DataTable) As Boolean()
        Dim lActualCostsFound As Boolean = False
        Dim lTableName As String
        Dim lRow As DataRow
        Dim lLowerName As String
        Dim lResults(2) As Boolean
        lResults(0) = False
        lResults(1) = False
        lResults(2) = False
        For Each lRow In pSchemaTable.Rows
            lTableName = lRow.Item("TABLE_NAME")
            lLowerName = lTableName.ToLower
            Select Case lLowerName
                Case "actualcosts$" : lResults(0) = True : lActualCostsFound = True
            End Select
        Next
        If Not lActualCostsFound Then MsgBox("No Valid Tables found" & vbCrLf & "Valid worksheet name:" & vbCrLf & "ActualCosts", MsgBoxStyle.Information)

        Return lResults
    End Function
#End Region

#Region "Write To Excel"

    ''' <summary>
    ''' Uses the same extension rule and connection strings as the reader. It opens a connection
    ''' through NewOleDbConnection and runs a CREATE TABLE with the eight columns that
    ''' ReadActualCosts requires, so the resulting sheet passes that header check.
    ''' </summary>
    Public Sub WriteActualCostFormToExcel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String)

        Dim XlsConnect As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pSaveFileName & ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim XlsxConnect As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pSaveFileName & ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""
        Dim lConnectionType As String

        Select Case Right(pSaveFileName, 4).ToLower
            Case ".xls" : lConnectionType = XlsConnect
            Case "xlsx" : lConnectionType = XlsxConnect
            Case Else : MsgBox("Unknown File Type: " & Right(pSaveFileName, 4).ToLower, MsgBoxStyle.Critical) : Exit Sub
        End Select

        ' The wait cursor stays on the chart until the Finally below, which restores the default
        ' cursor and closes the connection whether or not CREATE TABLE succeeds.
        pProject.ProjChart.Cursor = Cursors.WaitCursor

        Dim lCn As DbConnection = NewOleDbConnection(lConnectionType)
        lCn.Open()

        ' The column types line up with the reader's conversions. BandNumber and ActivityNumber
        ' are INTEGER for CLng, ActualCost is REAL for CSng, and CostDate is DATETIME so the value
        ' can come back as a Date rather than text.
        Dim lCmd As String = "CREATE TABLE ActualCosts " & _
                                   "(BandNumber INTEGER, " & _
                                   "ActivityNumber INTEGER, " & _
                                   "InvoiceNumber TEXT, " & _
                                   "AccountNumber TEXT, " & _
                                   "CostDate DATETIME, " & _
                                   "ActualCost REAL, " & _
                                   "Description TEXT, " & _
                                   "EditedBy TEXT)"
        Dim lOleDbCommand As DbCommand = NewOleDbCommand(lCmd, lCn)

        Try
            lOleDbCommand.ExecuteNonQuery()
        Finally
            lCn.Close()
            pProject.ProjChart.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Module
