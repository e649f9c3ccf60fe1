''' <summary>
''' Imports planned values from an Excel workbook through OLE DB, using the generic
''' System.Data.Common classes, and creates an empty sheet for entering them.
''' ReadExcelPlannedValuesDataSet picks a Jet or ACE connection string from the file name's last
''' four characters. It then lists the workbook's sheets with GetTables. Only when a PlannedValues
''' sheet exists does it pass the now closed connection to ReadPlannedValues, which reopens it to
''' load that sheet. ReadPlannedValues checks the header names, moves each row's date into the
''' project's range and attaches the value to a task or band, overwriting an existing entry that has
''' the same invoice number. WritePlannedValueFormToExcel creates a sheet with the same column
''' names, so a workbook prepared there passes the reader's header check.
''' </summary>
Module moduleExcelPlannedValues
    ''' <summary>
    ''' The reader and the writer get their connections from DbProviderFactories under the name
    ''' System.Data.OleDb; the provider this machine configures under that name is put in place first.
    ''' </summary>
    Sub New()
        UseConfiguredOleDbProvider()
    End Sub

    Public Sub ReadExcelPlannedValuesDataSet(ByVal pProject As cDalreliaProject, ByVal pFileName As String, ByVal pBands As colBands, ByVal pTasks As colTasks)
        ' HDR=YES makes the first worksheet row supply the column names that ReadPlannedValues
        ' checks; Jet 4.0 handles the older .xls format and ACE 12.0 handles .xlsx.
        Dim lConnectionStringXLS As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pFileName & ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim lConnectionStringXLSX As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pFileName & ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""

        Dim lHasTable() As Boolean
        Dim lSqlCommand As System.Data.Common.DbCommand = Nothing
        Dim lConnection As System.Data.Common.DbConnection = Nothing
        Dim lDataTable As System.Data.DataTable
        Dim lFactory As System.Data.Common.DbProviderFactory = Nothing
        Dim lReadOk As Boolean = False
        Dim lErrorReading As Boolean = False

        Try
            lFactory = System.Data.Common.DbProviderFactories.GetFactory("System.Data.OleDb")
            lConnection = lFactory.CreateConnection()

            ' Only the last four characters choose the provider, compared in lower case:
            ' "Plan.XLSX" gives "xlsx" and the ACE string, "Plan.xls" gives ".xls" and Jet, and
            ' "Plan.xlsm" gives "xlsm" and ends the import with a message.
            Select Case Right(pFileName, 4).ToLower
                Case Is = ".xls" : lConnection.ConnectionString = lConnectionStringXLS
                Case Is = "xlsx" : lConnection.ConnectionString = lConnectionStringXLSX
                Case Else
                    MsgBox("Unknown File Type: " & Right(pFileName, 4).ToLower, MsgBoxStyle.Critical)
                    Exit Sub
            End Select

            ' The connection stays open only while the schema is read; Excel sheets appear there
            ' as tables whose names end in a dollar sign, such as PlannedValues$.
            lConnection.Open()
            lDataTable = lConnection.GetSchema("Tables")
            lConnection.Close()

            ' GetTables sets only the first flag of the returned array, and that flag marks the
            ' PlannedValues sheet; without it nothing is imported, and GetTables has already told
            ' the user.
            lHasTable = GetTables(lDataTable)
            If lHasTable(0) Then
                ' The connection is closed at this point; ReadPlannedValues opens and closes it
                ' again around its own fill.
                ReadPlannedValues(pProject, lConnection, lFactory, pBands, pTasks)
                lReadOk = True
            End If

        Catch lEx As Exception
            ' Failures while opening the connection, reading the schema or filling the data set
            ' inside ReadPlannedValues all end here, with the exception text shown to the user.
            If lConnection IsNot Nothing Then lConnection = Nothing
            MsgBox("Connection Error:" & lEx.Message)
        End Try
    End Sub

    Private Sub ReadPlannedValues(ByVal pProject As cDalreliaProject, ByVal pCn As System.Data.Common.DbConnection, ByVal pFactory As System.Data.Common.DbProviderFactory, ByVal pBands As colBands, ByVal pTasks As colTasks)
        Dim lCMD As System.Data.Common.DbCommand = Nothing
        Dim lDataSet As DataSet
        Dim lDataAdapter As System.Data.Common.DbDataAdapter
        Dim lDataTable As DataTable
        Dim lDataRow As DataRow
        Dim lPlannedValueDescription As String
        Dim lEditedBy As String
        Dim lValueDate As Date
        Dim lValue As Single
        Dim lBandNumber As Long
        Dim lActivityNumber As Long
        Dim lInvoiceNumber As String = ""
        Dim lAccountNumber As String = ""
        Dim lProjStartDate As Date
        Dim lProjEndDate As Date
        Dim lHasBandNumber As Boolean = False
        Dim lHasActivityNumber As Boolean = False
        Dim lHasInvoiceNumber As Boolean = False
        Dim lHasAccountNumber As Boolean = False
        Dim lHasValueDate As Boolean = False
        Dim lHasValue As Boolean = False
        Dim lHasDescription As Boolean = False
        Dim lHasEditedBy As Boolean = False

        ' The sheet is addressed by its name followed by a dollar sign, in brackets, which is how
        ' Jet and ACE refer to a whole worksheet.
        lCMD = pFactory.CreateCommand()
        lCMD.CommandText = "SELECT * FROM [PlannedValues$]"
        lCMD.Connection = pCn

        lDataAdapter = pFactory.CreateDataAdapter()
        lDataAdapter.SelectCommand = lCMD
        lDataSet = New DataSet

        ' Closing in Finally leaves the connection closed even when the fill fails, and that
        ' failure then passes up to the caller's handler.
        pCn.Open()
        Try
            lDataAdapter.Fill(lDataSet)
        Finally
            pCn.Close()
        End Try

        ' Check for Column Names
        lDataTable = lDataSet.Tables(0)
        ' Each expected header is looked for among the sheet's columns; extra columns are ignored,
        ' and a header must equal the string written here to count.
        For Each lDataColumn As DataColumn In lDataTable.Columns
            If lDataColumn.ColumnName = "BandNumber" Then
                lHasBandNumber = True
            ElseIf lDataColumn.ColumnName = "ActivityNumber" Then
                lHasActivityNumber = True
            ElseIf lDataColumn.ColumnName = "InvoiceNumber" Then
                lHasInvoiceNumber = True
            ElseIf lDataColumn.ColumnName = "AccountNumber" Then
                lHasAccountNumber = True
            ElseIf lDataColumn.ColumnName = "ValueDate" Then
                lHasValueDate = True
            ElseIf lDataColumn.ColumnName = "PlannedValue" Then
                lHasValue = True
            ElseIf lDataColumn.ColumnName = "Description" Then
                lHasDescription = True
            ElseIf lDataColumn.ColumnName = "EditedBy" Then
                lHasEditedBy = True
            End If
        Next

        ' All missing headers are collected before anything is reported, one per line, so a sheet
        ' lacking both ValueDate and EditedBy produces one message listing both.
        Dim lError As String = ""
        If Not lHasBandNumber Then lError = "Invalid name for BandNumber column header"
        If Not lHasActivityNumber Then
            If lError = "" Then lError = "Invalid name for ActivityNumber column header" Else lError &= vbCrLf & "Invalid name for ActivityNumber column header"
        End If
        If Not lHasInvoiceNumber Then
            If lError = "" Then lError = "Invalid name for InvoiceNumber column header" Else lError &= vbCrLf & "Invalid name for InvoiceNumber column header"
        End If
        If Not lHasAccountNumber Then
            If lError = "" Then lError = "Invalid name for AccountNumber column header" Else lError &= vbCrLf & "Invalid name for AccountNumber column header"
        End If
        If Not lHasValueDate Then
            If lError = "" Then lError = "Invalid name for ValueDate column header" Else lError &= vbCrLf & "Invalid name for ValueDate column header"
        End If
        If Not lHasValue Then
            If lError = "" Then lError = "Invalid name for PlannedValue column header" Else lError &= vbCrLf & "Invalid name for PlannedValue column header"
        End If
        If Not lHasDescription Then
            If lError = "" Then lError = "Invalid name for Description column header" Else lError &= vbCrLf & "Invalid name for Description column header"
        End If
        If Not lHasEditedBy Then
            If lError = "" Then lError = "Invalid name for EditedBy column header" Else lError &= vbCrLf & "Invalid name for EditedBy column header"
        End If

        ' A single missing header stops the import before any row is applied.
        If lError <> "" Then
            MsgBox("Unable to validate PlannedValues worksheet column header names:" & vbCrLf & lError, MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The project's first and last days bound every imported date below; if either cannot be
        ' read, no row is imported.
        Try
            With pProject
                lProjStartDate = .ProjectStartDay.DayDate
                lProjEndDate = .ProjectEndDay.DayDate
            End With
        Catch ex2 As Exception
            MsgBox("Unable to get projecdt start or end date.")
            Exit Sub
        End Try

        Try
            ' Each row is converted field by field, with blank or wrongly typed cells falling back
            ' to 0, an empty string or the default date, so one odd cell does not by itself end
            ' the import.
            For Each lDataRow In lDataTable.Rows
                Dim ldescribe As String = lDataRow.Item("BandNumber").GetType().ToString

                ' This Select Case has only a Case Else, so BandNumber is always handled as a
                ' number, whatever type the cell arrived as.
                Select Case ldescribe
                    Case Else ' Treat as number
                        Dim lTempValueNum As Object = lDataRow("BandNumber")
                        If TypeOf lTempValueNum Is DBNull Then
                            lBandNumber = 0
                        ElseIf IsNumeric(lTempValueNum) Then
                            ' The numeric cell value is converted implicitly to Long, so a cell
                            ' holding 12 gives band 12.
                            lBandNumber = lTempValueNum
                        Else
                            lBandNumber = 0
                        End If
                End Select

                Dim lTempValueNum2 As Object = lDataRow("ActivityNumber")
                If TypeOf lTempValueNum2 Is DBNull Then
                    lActivityNumber = 0
                ElseIf IsNumeric(lTempValueNum2) Then
                    lActivityNumber = lTempValueNum2
                Else
                    lActivityNumber = 0
                End If

                ' Invoice and account numbers are kept as text; a numeric cell such as 1001
                ' becomes the string "1001", so it can match an invoice number stored as text.
                Dim lTempValueNumII As Object = lDataRow("InvoiceNumber")
                If TypeOf lTempValueNumII Is DBNull Then
                    lInvoiceNumber = ""
                ElseIf TypeOf lTempValueNumII Is String Then
                    lInvoiceNumber = lTempValueNumII
                ElseIf IsNumeric(lTempValueNumII) Then
                    lInvoiceNumber = lTempValueNumII
                Else
                    lInvoiceNumber = ""
                End If

                Dim lTempValueNumIII As Object = lDataRow("AccountNumber")
                If TypeOf lTempValueNumIII Is DBNull Then
                    lAccountNumber = ""
                ElseIf TypeOf lTempValueNumIII Is String Then
                    lAccountNumber = lTempValueNumIII
                ElseIf IsNumeric(lTempValueNumIII) Then
                    lAccountNumber = lTempValueNumIII
                Else
                    lAccountNumber = ""
                End If

                ' Only a real date cell is accepted; a blank or a text cell gives the default
                ' date, which is the earliest possible date and is therefore moved to the project
                ' start below.
                Dim lTempValueDate As Object = lDataRow("ValueDate")
                If TypeOf lTempValueDate Is DBNull Then
                    lValueDate = New Date
                ElseIf TypeOf lTempValueDate Is Date Then
                    lValueDate = lTempValueDate
                Else
                    lValueDate = New Date
                End If

                Dim lTempValue As Object = lDataRow("PlannedValue")                         'Read Activity Value
                If TypeOf lTempValue Is DBNull Then                                         'Test Whether the value is null
                    lValue = 0                                                              'If Activity Value is not known set it to 0
                ElseIf IsNumeric(lTempValue) Then                                           'See if value is a number
                    lValue = lTempValue                                                     'Assign the value
                Else
                    lValue = 0                                                              'Otherwise use 0 as the Activity Value
                End If

                Dim lTempText As Object = lDataRow("Description")
                If TypeOf lTempText Is DBNull Then
                    lPlannedValueDescription = ""
                ElseIf TypeOf lTempText Is String Then
                    lPlannedValueDescription = lTempText
                Else
                    lPlannedValueDescription = ""
                End If

                Dim lTempPerson As Object = lDataRow("EditedBy")
                If TypeOf lTempPerson Is DBNull Then
                    lEditedBy = ""
                ElseIf TypeOf lTempPerson Is String Then
                    lEditedBy = lTempPerson
                Else
                    lEditedBy = ""
                End If

                ' A date before the project start is moved to the start day, and one after the
                ' project end is moved to the end day, so every stored value falls inside the
                ' project.
                If lValueDate < lProjStartDate Then lValueDate = lProjStartDate
                If lValueDate > lProjEndDate Then lValueDate = lProjEndDate
                ' A new object is built for every row, even when an existing entry ends up being
                ' updated; in that case only its field values are copied across, including the
                ' EditDate it carries.
                Dim lPlannedValue As New cPlannedValue(lValue, lValueDate, lInvoiceNumber, lAccountNumber, lPlannedValueDescription, lEditedBy)

                ' A positive activity number takes priority: a row with ActivityNumber 5 and
                ' BandNumber 2 goes only to task 5. The band is used only when the activity number
                ' is 0, blank or not numeric, and a row with neither number is ignored.
                If lActivityNumber > 0 Then
                    Dim lTask As cTask = pTasks.Item(lActivityNumber)
                    ' If the task lookup gives Nothing, the row is skipped without a message.
                    If Not lTask Is Nothing Then
                        Dim lExistingPlannedValue As cPlannedValue
                        ' Rows are matched to the task's existing entries by invoice number alone;
                        ' on a match that entry's fields are overwritten with the row's values,
                        ' otherwise the new object is added.
                        lExistingPlannedValue = lTask.PlannedValues.ItemWithInvoiceNumberOf(lInvoiceNumber)
                        If Not lExistingPlannedValue Is Nothing Then
                            lExistingPlannedValue.PlannedValue = lPlannedValue.PlannedValue
                            lExistingPlannedValue.ValueDate = lPlannedValue.ValueDate
                            lExistingPlannedValue.Description = lPlannedValue.Description
                            lExistingPlannedValue.EditDate = lPlannedValue.EditDate
                            lExistingPlannedValue.EditedBy = lPlannedValue.EditedBy
                            lExistingPlannedValue.AccountNumber = lPlannedValue.AccountNumber
                            lExistingPlannedValue.InvoiceNumber = lPlannedValue.InvoiceNumber
                            lTask.PlannedValues.Add(lExistingPlannedValue)
                        Else
                            lTask.PlannedValues.Add(lPlannedValue)
                        End If
                    End If
                ElseIf lBandNumber > 0 Then
                    ' Band rows follow the same rules as task rows: they are matched by invoice
                    ' number within the band, overwritten on a match, added otherwise, and skipped
                    ' if the band lookup gives Nothing.
                    Dim lBand As cBand = pBands.Item(lBandNumber)
                    If Not lBand Is Nothing Then
                        Dim lExistingPlannedValue As cPlannedValue
                        lExistingPlannedValue = lBand.PlannedValues.ItemWithInvoiceNumberOf(lInvoiceNumber)
                        If Not lExistingPlannedValue Is Nothing Then
                            lExistingPlannedValue.PlannedValue = lPlannedValue.PlannedValue
                            lExistingPlannedValue.ValueDate = lPlannedValue.ValueDate
                            lExistingPlannedValue.Description = lPlannedValue.Description
                            lExistingPlannedValue.EditDate = lPlannedValue.EditDate
                            lExistingPlannedValue.EditedBy = lPlannedValue.EditedBy
                            lExistingPlannedValue.AccountNumber = lPlannedValue.AccountNumber
                            lExistingPlannedValue.InvoiceNumber = lPlannedValue.InvoiceNumber
                            lBand.PlannedValues.Add(lExistingPlannedValue)
                        Else
                            lBand.PlannedValues.Add(lPlannedValue)
                        End If
                    End If
                Else
                    'Do nothing now
                    ' A future version could add new activities to theschedule at this point
                    'For now it's assumed that all activities have been pre-defined
                End If
            Next lDataRow
        Catch lEx As Exception
            ' An exception in any row ends the loop, so earlier rows stay applied while that row
            ' and all later rows are not imported.
            MsgBox("Invalid Activities worksheet cell value" & vbCrLf & lEx.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Returns three flags, of which only the first is ever set, to True when a sheet named
    ''' PlannedValues exists; the schema name is lowercased first, so "PLANNEDVALUES$" also counts.
    ''' </summary>
    Private Function GetTables(ByVal pSchemaTable As System.Data.DataTable) As Boolean()
        Dim lHasTable(2) As Boolean
        Dim lTableName As String
        Dim lSchemaRow As Data.DataRow
        Dim lTableNameLower As String

        lHasTable(0) = False
        lHasTable(1) = False
        lHasTable(2) = False
        ' The result is assigned before the loop, but it refers to the same array, so the flags
        ' set in the loop are still returned.
        GetTables = lHasTable
        Dim lTabelFound As Boolean = False

        For Each lSchemaRow In pSchemaTable.Rows 'Loop to see if there is an Activity data table
            lTableName = lSchemaRow.Item("TABLE_NAME")
            lTableNameLower = lTableName.ToLower
            If lTableNameLower = "plannedvalues$" Then
                lHasTable(0) = True
                lTabelFound = True
            End If
        Next

        ' When the sheet is missing, the user is told the expected worksheet name here, and the
        ' caller only skips the import.
        If lTabelFound = False Then
            MsgBox("No Valid Tables found" & vbCrLf & "Valid worksheet name:" & vbCrLf & "PlannedValues", MsgBoxStyle.Information)
        End If
    End Function

    ''' <summary>
    ''' Prepares a workbook for entering planned values by creating a PlannedValues sheet whose
    ''' header row holds the column names that ReadPlannedValues requires; it writes no data rows.
    ''' </summary>
    Public Sub WritePlannedValueFormToExcel(ByVal pProject As cDalreliaProject, ByVal pSaveFileName As String)
        Dim lConnString As String
        Dim lConnectionStringXLS As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pSaveFileName & ";Extended Properties=""Excel 8.0;HDR=YES;"""
        Dim lConnectionStringXLSX As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & pSaveFileName & ";Extended Properties=""Excel 12.0 Xml;HDR=YES;"""

        ' The provider is chosen from the last four characters exactly as in the reader, and an
        ' unknown extension ends the method before the cursor changes or the file is opened.
        Select Case Right(pSaveFileName, 4).ToLower
            Case Is = ".xls" : lConnString = lConnectionStringXLS
            Case Is = "xlsx" : lConnString = lConnectionStringXLSX
            Case Else : MsgBox("Unknown File Type: " & Right(pSaveFileName, 4).ToLower, MsgBoxStyle.Critical) : Exit Sub
        End Select

        ' The wait cursor is set back to the default in the Finally block, after the command has
        ' run or failed.
        pProject.ProjChart.Cursor = Cursors.WaitCursor

        ' SQL Code to Create Database
        Dim lConn As System.Data.Common.DbConnection = NewOleDbConnection(lConnString)
        lConn.Open()
        Dim lcreateSQL As String
        Dim lCommand As System.Data.Common.DbCommand
        ' With Jet or ACE on an Excel file, CREATE TABLE adds a worksheet named after the table
        ' and writes the column names as its first row, which the reader's HDR=YES setting treats
        ' as headers.
        lcreateSQL = "CREATE TABLE PlannedValues (BandNumber INTEGER, ActivityNumber INTEGER, InvoiceNumber TEXT, AccountNumber TEXT, ValueDate DATETIME, PlannedValue REAL, Description TEXT, EditedBy TEXT)"
        lCommand = NewOleDbCommand(lcreateSQL, lConn)
        Try
            lCommand.ExecuteNonQuery()
        Finally
            ' Closing in Finally releases the workbook even when the table cannot be created.
            lConn.Close()
            pProject.ProjChart.Cursor = Cursors.Default
        End Try

    End Sub
End Module
