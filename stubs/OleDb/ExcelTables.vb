' Stand-in for the Excel ISAM of the Microsoft Jet 4.0 ("Excel 8.0", .xls) and ACE 12.0 ("Excel 12.0
' Xml", .xlsx) OLE DB providers: each worksheet is a table named "<sheet>$" whose first row holds the
' column names (HDR=YES). The workbook is read and written with NPOI.
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

''' <summary>
''' A workbook opened through an Excel connection. It is read when the connection opens and written
''' back when the connection closes after a CREATE TABLE or INSERT INTO.
''' </summary>
Public Class ExcelTableStore
    Inherits TableStore

    ''' <summary>
    ''' How many rows below the header the providers look at to decide the type of a column
    ''' (TypeGuessRows).
    ''' </summary>
    Private Const TypeGuessRows As Integer = 8

    Private ReadOnly mFileName As String
    Private ReadOnly mXmlFormat As Boolean
    Private ReadOnly mHeaderRow As Boolean
    Private mWorkbook As IWorkbook
    Private mChanged As Boolean
    Private mDateStyle As ICellStyle
    ''' <summary>
    ''' The column types given by CREATE TABLE on this connection, by sheet name.
    ''' </summary>
    Private ReadOnly mDeclaredKinds As New Dictionary(Of String, List(Of SqlValueKind))(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' The filled part and the column names of the sheets rows were inserted into on this connection,
    ''' so that each further row does not scan the sheet again.
    ''' </summary>
    Private ReadOnly mInsertRegions As New Dictionary(Of String, SheetRegion)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly mInsertNames As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' pXmlFormat: a new workbook is made as .xlsx (Excel 12.0 Xml) rather than .xls (Excel 8.0).
    ''' An existing file is read in whichever of the two formats it has.
    ''' </summary>
    Public Sub New(ByVal pFileName As String, ByVal pXmlFormat As Boolean, ByVal pHeaderRow As Boolean)
        mFileName = pFileName
        mXmlFormat = pXmlFormat
        mHeaderRow = pHeaderRow
        If File.Exists(mFileName) Then
            Using lStream As New MemoryStream(File.ReadAllBytes(mFileName))
                mWorkbook = WorkbookFactory.Create(lStream)
            End Using
        ElseIf Not Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(mFileName))) Then
            Throw New OleDbStandInException("'" & mFileName & "' is not a valid path.  Make sure that the path name is spelled correctly and that you are connected to the server on which the file resides.")
        End If
    End Sub

    Public Overrides Function GetTablesSchema() As DataTable
        Dim lSchema As DataTable = NewTablesSchema()
        If mWorkbook Is Nothing Then Return lSchema
        Dim lNames As New List(Of String)
        For lIndex As Integer = 0 To mWorkbook.NumberOfSheets - 1
            lNames.Add(mWorkbook.GetSheetName(lIndex))
        Next
        lNames.Sort(StringComparer.OrdinalIgnoreCase)
        Dim lStamp As Date = If(File.Exists(mFileName), File.GetLastWriteTime(mFileName), Date.Now)
        For Each lName As String In lNames
            Dim lTableName As String = lName & "$"
            ' A sheet name with anything but letters, digits and _ is listed in single quotes.
            For Each lChar As Char In lName
                If Not (Char.IsLetterOrDigit(lChar) OrElse lChar = "_"c) Then
                    lTableName = "'" & lTableName & "'"
                    Exit For
                End If
            Next
            AddTableRow(lSchema, lTableName, lStamp, lStamp)
        Next
        Return lSchema
    End Function

    Public Overrides Sub CreateTable(ByVal pTableName As String, ByVal pColumns As List(Of SqlColumnDefinition))
        Dim lName As String = SheetName(pTableName)
        If mWorkbook Is Nothing Then
            If mXmlFormat Then
                mWorkbook = New XSSFWorkbook()
            Else
                mWorkbook = New HSSFWorkbook()
            End If
        End If
        If FindSheet(lName) IsNot Nothing Then Throw New OleDbStandInException("Table '" & lName & "' already exists.")

        Dim lSheet As ISheet = mWorkbook.CreateSheet(lName)
        Dim lKinds As New List(Of SqlValueKind)
        Dim lHeader As IRow = lSheet.CreateRow(0)
        For lIndex As Integer = 0 To pColumns.Count - 1
            lHeader.CreateCell(lIndex).SetCellValue(pColumns(lIndex).Name)
            lKinds.Add(pColumns(lIndex).ValueKind)
        Next
        mDeclaredKinds(lName) = lKinds
        mChanged = True
    End Sub

    Public Overrides Sub InsertRow(ByVal pTableName As String, ByVal pColumnNames As List(Of String), ByVal pValues As List(Of Object))
        Dim lSheet As ISheet = RequireSheet(pTableName)
        Dim lRegion As SheetRegion
        Dim lNames As List(Of String) = Nothing
        If mInsertRegions.TryGetValue(lSheet.SheetName, lRegion) Then
            lNames = mInsertNames(lSheet.SheetName)
        Else
            lRegion = FindRegion(lSheet)
            lNames = ColumnNames(lSheet, lRegion)
        End If

        Dim lTargets As New List(Of Integer)
        If pColumnNames.Count = 0 Then
            If pValues.Count > lNames.Count Then Throw New OleDbStandInException("Number of query values and destination fields are not the same.")
            For lIndex As Integer = 0 To pValues.Count - 1
                lTargets.Add(lIndex)
            Next
        Else
            For Each lColumnName As String In pColumnNames
                Dim lIndex As Integer = IndexOfName(lNames, lColumnName)
                If lIndex < 0 Then Throw New OleDbStandInException("The INSERT INTO statement contains the following unknown field name: '" & lColumnName & "'.  Make sure you have typed the name correctly, and try the operation again.")
                lTargets.Add(lIndex)
            Next
        End If

        Dim lDataRow As Integer = If(lRegion.Empty, 0, lRegion.LastRow + 1)
        If mHeaderRow AndAlso Not lRegion.Empty AndAlso lDataRow <= lRegion.FirstRow Then lDataRow = lRegion.FirstRow + 1
        Dim lRow As IRow = If(lSheet.GetRow(lDataRow), lSheet.CreateRow(lDataRow))
        Dim lFirstColumn As Integer = If(lRegion.Empty, 0, lRegion.FirstColumn)

        For lIndex As Integer = 0 To pValues.Count - 1
            Dim lColumn As Integer = lTargets(lIndex)
            Dim lKind As SqlValueKind = ColumnKind(lSheet, lRegion, lColumn, pValues(lIndex))
            Dim lValue As Object = ConvertValue(pValues(lIndex), lKind)
            Dim lCell As ICell = lRow.CreateCell(lFirstColumn + lColumn)
            If TypeOf lValue Is DBNull Then
                lCell.SetBlank()
            ElseIf TypeOf lValue Is String Then
                If CStr(lValue) = "" Then lCell.SetBlank() Else lCell.SetCellValue(CStr(lValue))
            ElseIf TypeOf lValue Is Boolean Then
                lCell.SetCellValue(CBool(lValue))
            ElseIf TypeOf lValue Is Date Then
                ' Excel has no dates before 1900; such a date (the program's empty date 1/1/0001)
                ' leaves the cell empty.
                If CDate(lValue).Year < 1900 Then
                    lCell.SetBlank()
                Else
                    lCell.SetCellValue(CDate(lValue))
                    lCell.CellStyle = DateStyle()
                End If
            Else
                lCell.SetCellValue(CDbl(lValue))
            End If
        Next

        If Not lRegion.Empty Then
            lRegion.LastRow = lDataRow
            mInsertRegions(lSheet.SheetName) = lRegion
            mInsertNames(lSheet.SheetName) = lNames
        End If
        mChanged = True
    End Sub

    Public Overrides Function SelectAll(ByVal pTableName As String) As DataTable
        Dim lSheet As ISheet = RequireSheet(pTableName)
        Dim lRegion As SheetRegion = FindRegion(lSheet)
        Dim lTable As New DataTable(lSheet.SheetName)
        If lRegion.Empty Then
            ' An empty sheet gives the one column the providers give for it.
            lTable.Columns.Add("F1", GetType(String))
            Return lTable
        End If

        Dim lNames As List(Of String) = ColumnNames(lSheet, lRegion)
        Dim lFirstDataRow As Integer = If(mHeaderRow, lRegion.FirstRow + 1, lRegion.FirstRow)
        Dim lKinds As New List(Of CellKind)
        For lColumn As Integer = 0 To lNames.Count - 1
            Dim lKind As CellKind = GuessColumnKind(lSheet, lFirstDataRow, lRegion.LastRow, lRegion.FirstColumn + lColumn)
            lKinds.Add(lKind)
            lTable.Columns.Add(lNames(lColumn), TypeOfKind(lKind))
        Next

        For lRowIndex As Integer = lFirstDataRow To lRegion.LastRow
            Dim lRow As IRow = lSheet.GetRow(lRowIndex)
            Dim lValues(lNames.Count - 1) As Object
            For lColumn As Integer = 0 To lNames.Count - 1
                Dim lCell As ICell = Nothing
                If lRow IsNot Nothing Then lCell = lRow.GetCell(lRegion.FirstColumn + lColumn)
                ' A cell of another type than its column's reads as no value, as in the providers.
                If KindOfCell(lCell) = lKinds(lColumn) Then
                    lValues(lColumn) = ValueOfCell(lCell, lKinds(lColumn))
                Else
                    lValues(lColumn) = DBNull.Value
                End If
            Next
            lTable.Rows.Add(lValues)
        Next
        Return lTable
    End Function

    Public Overrides Sub Flush()
        If Not mChanged OrElse mWorkbook Is Nothing Then Return
        Using lStream As New FileStream(mFileName, FileMode.Create, FileAccess.Write)
            mWorkbook.Write(lStream)
        End Using
        mChanged = False
    End Sub

#Region "Sheets and cells"

    ''' <summary>
    ''' The part of a sheet that holds values: its first and last rows and columns.
    ''' </summary>
    Private Structure SheetRegion
        Public Empty As Boolean
        Public FirstRow As Integer
        Public LastRow As Integer
        Public FirstColumn As Integer
        Public LastColumn As Integer
    End Structure

    Private Enum CellKind
        None
        Number
        DateTime
        Text
        Logical
    End Enum

    ''' <summary>
    ''' The sheet a table name stands for: "Sheet$", 'Sheet$' and "Sheet" all name the sheet
    ''' Sheet.
    ''' </summary>
    Private Shared Function SheetName(ByVal pTableName As String) As String
        Dim lName As String = SqlStatement.UnquoteName(pTableName)
        If lName.Length >= 2 AndAlso lName.StartsWith("'") AndAlso lName.EndsWith("'") Then lName = lName.Substring(1, lName.Length - 2)
        If lName.EndsWith("$") Then lName = lName.Substring(0, lName.Length - 1)
        Return lName
    End Function

    Private Function FindSheet(ByVal pSheetName As String) As ISheet
        If mWorkbook Is Nothing Then Return Nothing
        For lIndex As Integer = 0 To mWorkbook.NumberOfSheets - 1
            If String.Equals(mWorkbook.GetSheetName(lIndex), pSheetName, StringComparison.OrdinalIgnoreCase) Then Return mWorkbook.GetSheetAt(lIndex)
        Next
        Return Nothing
    End Function

    Private Function RequireSheet(ByVal pTableName As String) As ISheet
        Dim lSheet As ISheet = FindSheet(SheetName(pTableName))
        If lSheet Is Nothing Then
            Throw New OleDbStandInException("The Microsoft Jet database engine could not find the object '" & SqlStatement.UnquoteName(pTableName) & "'.  Make sure the object exists and that you spell its name and the path name correctly.")
        End If
        Return lSheet
    End Function

    Private Shared Function FindRegion(ByVal pSheet As ISheet) As SheetRegion
        Dim lRegion As New SheetRegion
        lRegion.Empty = True
        For lRowIndex As Integer = pSheet.FirstRowNum To pSheet.LastRowNum
            Dim lRow As IRow = pSheet.GetRow(lRowIndex)
            If lRow Is Nothing OrElse lRow.FirstCellNum < 0 Then Continue For
            For lColumn As Integer = lRow.FirstCellNum To lRow.LastCellNum - 1
                If KindOfCell(lRow.GetCell(lColumn)) = CellKind.None Then Continue For
                If lRegion.Empty Then
                    lRegion.Empty = False
                    lRegion.FirstRow = lRowIndex
                    lRegion.FirstColumn = lColumn
                    lRegion.LastColumn = lColumn
                End If
                lRegion.LastRow = lRowIndex
                lRegion.FirstColumn = Math.Min(lRegion.FirstColumn, lColumn)
                lRegion.LastColumn = Math.Max(lRegion.LastColumn, lColumn)
            Next
        Next
        Return lRegion
    End Function

    ''' <summary>
    ''' The column names: the header cells, or F1, F2, … where a header cell is empty or there is no
    ''' header row. A repeated name gets a number.
    ''' </summary>
    Private Function ColumnNames(ByVal pSheet As ISheet, ByVal pRegion As SheetRegion) As List(Of String)
        Dim lNames As New List(Of String)
        If pRegion.Empty Then Return lNames
        Dim lHeader As IRow = pSheet.GetRow(pRegion.FirstRow)
        For lColumn As Integer = pRegion.FirstColumn To pRegion.LastColumn
            Dim lName As String = ""
            If mHeaderRow AndAlso lHeader IsNot Nothing Then
                Dim lCell As ICell = lHeader.GetCell(lColumn)
                Select Case KindOfCell(lCell)
                    Case CellKind.Text
                        lName = ValueOfCell(lCell, CellKind.Text).ToString().Trim()
                    Case CellKind.Number, CellKind.DateTime, CellKind.Logical
                        lName = New DataFormatter().FormatCellValue(lCell)
                End Select
            End If
            If lName = "" Then lName = "F" & (lColumn - pRegion.FirstColumn + 1).ToString()
            Dim lUnique As String = lName
            Dim lCount As Integer = 0
            While IndexOfName(lNames, lUnique) >= 0
                lCount += 1
                lUnique = lName & lCount.ToString()
            End While
            lNames.Add(lUnique)
        Next
        Return lNames
    End Function

    ''' <summary>
    ''' The type of a column: the type most of its first TypeGuessRows values have (numbers win a
    ''' tie); text when they are all empty.
    ''' </summary>
    Private Shared Function GuessColumnKind(ByVal pSheet As ISheet, ByVal pFirstRow As Integer, ByVal pLastRow As Integer, ByVal pColumn As Integer) As CellKind
        Dim lCounts As New Dictionary(Of CellKind, Integer)
        Dim lSeen As Integer = 0
        For lRowIndex As Integer = pFirstRow To pLastRow
            If lSeen >= TypeGuessRows Then Exit For
            Dim lRow As IRow = pSheet.GetRow(lRowIndex)
            If lRow Is Nothing Then Continue For
            Dim lKind As CellKind = KindOfCell(lRow.GetCell(pColumn))
            If lKind = CellKind.None Then Continue For
            lSeen += 1
            lCounts(lKind) = If(lCounts.ContainsKey(lKind), lCounts(lKind), 0) + 1
        Next
        Dim lBest As CellKind = CellKind.Text
        Dim lBestCount As Integer = 0
        For Each lKind As CellKind In New CellKind() {CellKind.Number, CellKind.DateTime, CellKind.Text, CellKind.Logical}
            If lCounts.ContainsKey(lKind) AndAlso lCounts(lKind) > lBestCount Then
                lBest = lKind
                lBestCount = lCounts(lKind)
            End If
        Next
        Return lBest
    End Function

    ''' <summary>
    ''' The type a new value takes in a column: the one CREATE TABLE gave it on this connection,
    ''' else the type of the column's values below the header, else the value's own type.
    ''' </summary>
    Private Function ColumnKind(ByVal pSheet As ISheet, ByVal pRegion As SheetRegion, ByVal pColumn As Integer, ByVal pValue As Object) As SqlValueKind
        Dim lDeclared As List(Of SqlValueKind) = Nothing
        If mDeclaredKinds.TryGetValue(pSheet.SheetName, lDeclared) AndAlso pColumn < lDeclared.Count Then Return lDeclared(pColumn)

        Dim lFirstDataRow As Integer = If(mHeaderRow, pRegion.FirstRow + 1, pRegion.FirstRow)
        For lRowIndex As Integer = lFirstDataRow To pRegion.LastRow
            Dim lRow As IRow = pSheet.GetRow(lRowIndex)
            If lRow Is Nothing Then Continue For
            Select Case KindOfCell(lRow.GetCell(pRegion.FirstColumn + pColumn))
                Case CellKind.Number : Return SqlValueKind.Number
                Case CellKind.DateTime : Return SqlValueKind.DateTime
                Case CellKind.Text : Return SqlValueKind.Text
                Case CellKind.Logical : Return SqlValueKind.Logical
            End Select
        Next

        If TypeOf pValue Is Date Then Return SqlValueKind.DateTime
        If TypeOf pValue Is Boolean Then Return SqlValueKind.Logical
        If pValue IsNot Nothing AndAlso Not TypeOf pValue Is DBNull AndAlso Not TypeOf pValue Is String AndAlso IsNumeric(pValue) Then Return SqlValueKind.Number
        Return SqlValueKind.Text
    End Function

    Private Shared Function KindOfCell(ByVal pCell As ICell) As CellKind
        If pCell Is Nothing Then Return CellKind.None
        Dim lType As CellType = pCell.CellType
        If lType = CellType.Formula Then lType = pCell.CachedFormulaResultType
        Select Case lType
            Case CellType.Numeric
                If DateUtil.IsCellDateFormatted(pCell) Then Return CellKind.DateTime
                Return CellKind.Number
            Case CellType.String
                If pCell.StringCellValue = "" Then Return CellKind.None
                Return CellKind.Text
            Case CellType.Boolean
                Return CellKind.Logical
            Case Else
                Return CellKind.None
        End Select
    End Function

    Private Shared Function ValueOfCell(ByVal pCell As ICell, ByVal pKind As CellKind) As Object
        Select Case pKind
            Case CellKind.Number
                Return pCell.NumericCellValue
            Case CellKind.DateTime
                Return DateUtil.GetJavaDate(pCell.NumericCellValue)
            Case CellKind.Text
                Return pCell.StringCellValue
            Case CellKind.Logical
                Return pCell.BooleanCellValue
            Case Else
                Return DBNull.Value
        End Select
    End Function

    Private Shared Function TypeOfKind(ByVal pKind As CellKind) As Type
        Select Case pKind
            Case CellKind.Number : Return GetType(Double)
            Case CellKind.DateTime : Return GetType(Date)
            Case CellKind.Logical : Return GetType(Boolean)
            Case Else : Return GetType(String)
        End Select
    End Function

    ''' <summary>
    ''' The cell style of a date cell (the short date format m/d/yy), made once per workbook.
    ''' </summary>
    Private Function DateStyle() As ICellStyle
        If mDateStyle Is Nothing Then
            mDateStyle = mWorkbook.CreateCellStyle()
            mDateStyle.DataFormat = 14
        End If
        Return mDateStyle
    End Function

#End Region

End Class
