' Stand-in for the data stores behind the Microsoft Jet 4.0 / ACE 12.0 OLE DB providers: what an Excel
' workbook or a dBase folder offers to the statements (its tables, CREATE TABLE, INSERT INTO,
' SELECT *), and the conversions the providers make when a value goes into a typed column.
Imports System.Globalization

''' <summary>
''' The tables of one opened data source.
''' </summary>
Public MustInherit Class TableStore

    ''' <summary>
    ''' The schema rowset "Tables": one row per table with TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME
    ''' and TABLE_TYPE, ordered by name.
    ''' </summary>
    Public MustOverride Function GetTablesSchema() As DataTable

    Public MustOverride Sub CreateTable(ByVal pTableName As String, ByVal pColumns As List(Of SqlColumnDefinition))

    ''' <summary>
    ''' Appends one row; pColumnNames is empty when the statement named no columns.
    ''' </summary>
    Public MustOverride Sub InsertRow(ByVal pTableName As String, ByVal pColumnNames As List(Of String), ByVal pValues As List(Of Object))

    Public MustOverride Function SelectAll(ByVal pTableName As String) As DataTable

    ''' <summary>
    ''' Writes what is still held in memory to the file.
    ''' </summary>
    Public Overridable Sub Flush()
    End Sub

    ''' <summary>
    ''' A new, empty schema table in the layout of the providers' "Tables" rowset.
    ''' </summary>
    Protected Shared Function NewTablesSchema() As DataTable
        Dim lTable As New DataTable("Tables")
        lTable.Columns.Add("TABLE_CATALOG", GetType(String))
        lTable.Columns.Add("TABLE_SCHEMA", GetType(String))
        lTable.Columns.Add("TABLE_NAME", GetType(String))
        lTable.Columns.Add("TABLE_TYPE", GetType(String))
        lTable.Columns.Add("TABLE_GUID", GetType(Guid))
        lTable.Columns.Add("DESCRIPTION", GetType(String))
        lTable.Columns.Add("TABLE_PROPID", GetType(Long))
        lTable.Columns.Add("DATE_CREATED", GetType(Date))
        lTable.Columns.Add("DATE_MODIFIED", GetType(Date))
        Return lTable
    End Function

    Protected Shared Sub AddTableRow(ByVal pSchema As DataTable, ByVal pName As String, ByVal pCreated As Date, ByVal pModified As Date)
        Dim lRow As DataRow = pSchema.NewRow()
        lRow("TABLE_NAME") = pName
        lRow("TABLE_TYPE") = "TABLE"
        lRow("DATE_CREATED") = pCreated
        lRow("DATE_MODIFIED") = pModified
        pSchema.Rows.Add(lRow)
    End Sub

    ''' <summary>
    ''' pValue as a value of pKind, the way the providers convert a value for a typed column: text
    ''' is read in the current culture, an empty text gives no value (DBNull), and a text that is
    ''' no number or date fails with a type mismatch.
    ''' </summary>
    Public Shared Function ConvertValue(ByVal pValue As Object, ByVal pKind As SqlValueKind) As Object
        If pValue Is Nothing OrElse TypeOf pValue Is DBNull Then Return DBNull.Value
        Dim lCulture As CultureInfo = CultureInfo.CurrentCulture
        Select Case pKind
            Case SqlValueKind.Text
                If TypeOf pValue Is String Then Return pValue
                Return Convert.ToString(pValue, lCulture)

            Case SqlValueKind.Number
                If TypeOf pValue Is Boolean Then Return If(CBool(pValue), -1.0R, 0.0R)
                If TypeOf pValue Is Date Then Return CDate(pValue).ToOADate()
                If TypeOf pValue Is String Then
                    Dim lText As String = CStr(pValue).Trim()
                    If lText = "" Then Return DBNull.Value
                    Dim lNumber As Double
                    If Double.TryParse(lText, NumberStyles.Any, lCulture, lNumber) Then Return lNumber
                    If Double.TryParse(lText, NumberStyles.Any, CultureInfo.InvariantCulture, lNumber) Then Return lNumber
                    Throw New OleDbStandInException("Data type mismatch in criteria expression.")
                End If
                Return Convert.ToDouble(pValue, lCulture)

            Case SqlValueKind.DateTime
                If TypeOf pValue Is Date Then Return pValue
                If TypeOf pValue Is String Then
                    Dim lText As String = CStr(pValue).Trim()
                    If lText = "" Then Return DBNull.Value
                    Dim lDate As Date
                    If Date.TryParse(lText, lCulture, DateTimeStyles.None, lDate) Then Return lDate
                    Throw New OleDbStandInException("Data type mismatch in criteria expression.")
                End If
                Return Date.FromOADate(Convert.ToDouble(pValue, lCulture))

            Case Else
                If TypeOf pValue Is Boolean Then Return pValue
                If TypeOf pValue Is String Then
                    Select Case CStr(pValue).Trim().ToLowerInvariant()
                        Case ""
                            Return DBNull.Value
                        Case "true", "yes", "on", "t", "y"
                            Return True
                        Case "false", "no", "off", "f", "n"
                            Return False
                    End Select
                End If
                Return Convert.ToDouble(ConvertValue(pValue, SqlValueKind.Number), lCulture) <> 0
        End Select
    End Function

    ''' <summary>
    ''' The index of pName in pNames, compared as the providers compare names (ignoring case), or
    ''' -1.
    ''' </summary>
    Protected Shared Function IndexOfName(ByVal pNames As IList(Of String), ByVal pName As String) As Integer
        For lIndex As Integer = 0 To pNames.Count - 1
            If String.Equals(pNames(lIndex), pName, StringComparison.OrdinalIgnoreCase) Then Return lIndex
        Next
        Return -1
    End Function

End Class
