' Stand-in for the dBase ISAM of the Microsoft Jet 4.0 OLE DB provider (Extended Properties "dBase
' III" / "dBase IV"): the data source is a folder and each <name>.DBF file in it is a table. This is a
' small reader and writer of dBase III files: a 32-byte header, 32-byte field descriptors ended by
' 0x0D, fixed-width records each led by a deletion flag, and 0x1A at the end of the file.
Imports System.Globalization
Imports System.IO
Imports System.Text

''' <summary>
''' The .DBF files of one folder. Every statement reads or writes the file at once.
''' </summary>
Public Class DbaseTableStore
    Inherits TableStore

    ''' <summary>
    ''' A field of a .DBF file: its name, type letter (C, N, F, D, L), width and decimals.
    ''' </summary>
    Private Class DbaseField
        Public Name As String
        Public Type As Char
        Public Width As Integer
        Public Decimals As Integer
        Public Offset As Integer
    End Class

    Private Const HeaderSize As Integer = 32
    Private Const FieldDescriptorSize As Integer = 32
    Private Const HeaderEnd As Byte = &HD
    Private Const FileEnd As Byte = &H1A

    Private ReadOnly mFolder As String
    Private Shared ReadOnly mEncoding As Encoding = FileEncoding()

    Public Sub New(ByVal pFolder As String)
        mFolder = pFolder
        If Not Directory.Exists(mFolder) Then
            Throw New OleDbStandInException("'" & mFolder & "' is not a valid path.  Make sure that the path name is spelled correctly and that you are connected to the server on which the file resides.")
        End If
    End Sub

    Public Overrides Function GetTablesSchema() As DataTable
        Dim lSchema As DataTable = NewTablesSchema()
        Dim lFiles As New List(Of String)
        For Each lFile As String In Directory.GetFiles(mFolder)
            If String.Equals(Path.GetExtension(lFile), ".dbf", StringComparison.OrdinalIgnoreCase) Then lFiles.Add(lFile)
        Next
        lFiles.Sort(StringComparer.OrdinalIgnoreCase)
        For Each lFile As String In lFiles
            AddTableRow(lSchema, Path.GetFileNameWithoutExtension(lFile), File.GetCreationTime(lFile), File.GetLastWriteTime(lFile))
        Next
        Return lSchema
    End Function

    Public Overrides Sub CreateTable(ByVal pTableName As String, ByVal pColumns As List(Of SqlColumnDefinition))
        Dim lName As String = TableName(pTableName)
        If FindFile(lName) IsNot Nothing Then Throw New OleDbStandInException("Table '" & lName & "' already exists.")

        Dim lFields As New List(Of DbaseField)
        Dim lOffset As Integer = 1
        For Each lColumn As SqlColumnDefinition In pColumns
            Dim lField As DbaseField = FieldOfColumn(lColumn)
            lField.Offset = lOffset
            lOffset += lField.Width
            lFields.Add(lField)
        Next

        Dim lFileName As String = Path.Combine(mFolder, lName.ToUpperInvariant() & ".DBF")
        Using lStream As New FileStream(lFileName, FileMode.CreateNew, FileAccess.Write)
            Dim lWriter As New BinaryWriter(lStream)
            WriteHeader(lWriter, lFields, 0)
            For Each lField As DbaseField In lFields
                Dim lNameBytes(10) As Byte
                Dim lFieldName As Byte() = Encoding.ASCII.GetBytes(lField.Name)
                Array.Copy(lFieldName, lNameBytes, Math.Min(lFieldName.Length, 10))
                lWriter.Write(lNameBytes)
                lWriter.Write(CByte(AscW(lField.Type)))
                lWriter.Write(New Byte(3) {})
                lWriter.Write(CByte(lField.Width))
                lWriter.Write(CByte(lField.Decimals))
                lWriter.Write(New Byte(13) {})
            Next
            lWriter.Write(HeaderEnd)
            lWriter.Write(FileEnd)
            lWriter.Flush()
        End Using
    End Sub

    Public Overrides Sub InsertRow(ByVal pTableName As String, ByVal pColumnNames As List(Of String), ByVal pValues As List(Of Object))
        Dim lFileName As String = RequireFile(pTableName)
        Using lStream As New FileStream(lFileName, FileMode.Open, FileAccess.ReadWrite)
            Dim lRecordCount As Integer
            Dim lHeaderLength As Integer
            Dim lRecordLength As Integer
            Dim lFields As List(Of DbaseField) = ReadHeader(lStream, lRecordCount, lHeaderLength, lRecordLength)
            Dim lNames As New List(Of String)
            For Each lField As DbaseField In lFields
                lNames.Add(lField.Name)
            Next

            Dim lRecord(lRecordLength - 1) As Byte
            For lIndex As Integer = 0 To lRecord.Length - 1
                lRecord(lIndex) = AscW(" "c)
            Next
            If pColumnNames.Count = 0 AndAlso pValues.Count > lFields.Count Then Throw New OleDbStandInException("Number of query values and destination fields are not the same.")
            For lIndex As Integer = 0 To pValues.Count - 1
                Dim lFieldIndex As Integer = lIndex
                If pColumnNames.Count > 0 Then
                    lFieldIndex = IndexOfName(lNames, pColumnNames(lIndex))
                    If lFieldIndex < 0 Then Throw New OleDbStandInException("The INSERT INTO statement contains the following unknown field name: '" & pColumnNames(lIndex) & "'.  Make sure you have typed the name correctly, and try the operation again.")
                End If
                Dim lField As DbaseField = lFields(lFieldIndex)
                Dim lBytes As Byte() = FieldBytes(lField, pValues(lIndex))
                Array.Copy(lBytes, 0, lRecord, lField.Offset, lField.Width)
            Next

            ' The new record goes where the end mark stood, and the mark follows it.
            lStream.Position = lHeaderLength + CLng(lRecordCount) * lRecordLength
            lStream.Write(lRecord, 0, lRecord.Length)
            lStream.WriteByte(FileEnd)
            lStream.SetLength(lStream.Position)

            Dim lWriter As New BinaryWriter(lStream)
            lStream.Position = 0
            WriteHeader(lWriter, lFields, lRecordCount + 1)
            lWriter.Flush()
        End Using
    End Sub

    Public Overrides Function SelectAll(ByVal pTableName As String) As DataTable
        Dim lFileName As String = RequireFile(pTableName)
        Dim lTable As New DataTable(Path.GetFileNameWithoutExtension(lFileName))
        Using lStream As New FileStream(lFileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim lRecordCount As Integer
            Dim lHeaderLength As Integer
            Dim lRecordLength As Integer
            Dim lFields As List(Of DbaseField) = ReadHeader(lStream, lRecordCount, lHeaderLength, lRecordLength)
            For Each lField As DbaseField In lFields
                lTable.Columns.Add(lField.Name, TypeOfField(lField))
            Next

            lStream.Position = lHeaderLength
            Dim lRecord(lRecordLength - 1) As Byte
            For lRecordIndex As Integer = 0 To lRecordCount - 1
                If ReadFully(lStream, lRecord) < lRecordLength Then Exit For
                ' A record marked * is deleted.
                If lRecord(0) = AscW("*"c) Then Continue For
                Dim lValues(lFields.Count - 1) As Object
                For lIndex As Integer = 0 To lFields.Count - 1
                    lValues(lIndex) = FieldValue(lFields(lIndex), mEncoding.GetString(lRecord, lFields(lIndex).Offset, lFields(lIndex).Width))
                Next
                lTable.Rows.Add(lValues)
            Next
        End Using
        Return lTable
    End Function

#Region "Files and fields"

    ''' <summary>
    ''' The table name without brackets and without a .DBF ending.
    ''' </summary>
    Private Shared Function TableName(ByVal pTableName As String) As String
        Dim lName As String = SqlStatement.UnquoteName(pTableName)
        If lName.EndsWith(".dbf", StringComparison.OrdinalIgnoreCase) Then lName = lName.Substring(0, lName.Length - 4)
        Return lName
    End Function

    ''' <summary>
    ''' The file of a table, found whatever the case of its name, or Nothing.
    ''' </summary>
    Private Function FindFile(ByVal pName As String) As String
        For Each lFile As String In Directory.GetFiles(mFolder)
            If String.Equals(Path.GetFileName(lFile), pName & ".dbf", StringComparison.OrdinalIgnoreCase) Then Return lFile
        Next
        Return Nothing
    End Function

    Private Function RequireFile(ByVal pTableName As String) As String
        Dim lFile As String = FindFile(TableName(pTableName))
        If lFile Is Nothing Then
            Throw New OleDbStandInException("The Microsoft Jet database engine could not find the object '" & SqlStatement.UnquoteName(pTableName) & "'.  Make sure the object exists and that you spell its name and the path name correctly.")
        End If
        Return lFile
    End Function

    ''' <summary>
    ''' The field a CREATE TABLE column becomes: TEXT(n) a C field of n characters, a number an N
    ''' field (whole numbers with no decimals), a date a D field, a yes/no an L field. Field names
    ''' are upper case and at most 10 characters.
    ''' </summary>
    Private Shared Function FieldOfColumn(ByVal pColumn As SqlColumnDefinition) As DbaseField
        Dim lField As New DbaseField
        lField.Name = pColumn.Name.ToUpperInvariant()
        If lField.Name.Length > 10 Then lField.Name = lField.Name.Substring(0, 10)
        Select Case pColumn.ValueKind
            Case SqlValueKind.Text
                ' A MEMO or LONGTEXT column makes CREATE TABLE fail in this stub, whereas the Jet
                ' dBase ISAM accepts memo columns and keeps their text in a separate .DBT file
                ' beside the table.
                If pColumn.TypeName = "MEMO" OrElse pColumn.TypeName = "LONGTEXT" Then Throw New OleDbStandInException("Memo fields are not supported by dBase III tables.")
                lField.Type = "C"c
                lField.Width = If(pColumn.Size > 0, Math.Min(pColumn.Size, 254), 254)
            Case SqlValueKind.Number
                lField.Type = "N"c
                Select Case pColumn.TypeName
                    Case "INTEGER", "INT", "LONG"
                        lField.Width = 11
                    Case "SHORT", "SMALLINT"
                        lField.Width = 6
                    Case "BYTE", "TINYINT"
                        lField.Width = 3
                    Case "NUMERIC", "DECIMAL"
                        lField.Width = If(pColumn.Size > 0, Math.Min(pColumn.Size, 19), 19)
                        lField.Decimals = Math.Min(pColumn.Scale, Math.Max(lField.Width - 2, 0))
                    Case Else
                        lField.Width = 19
                        lField.Decimals = 5
                End Select
            Case SqlValueKind.DateTime
                lField.Type = "D"c
                lField.Width = 8
            Case Else
                lField.Type = "L"c
                lField.Width = 1
        End Select
        Return lField
    End Function

    Private Shared Function TypeOfField(ByVal pField As DbaseField) As Type
        Select Case pField.Type
            Case "N"c, "F"c : Return GetType(Double)
            Case "D"c : Return GetType(Date)
            Case "L"c : Return GetType(Boolean)
            Case Else : Return GetType(String)
        End Select
    End Function

    ''' <summary>
    ''' The value of a field as read from its record; a blank field has no value (DBNull).
    ''' </summary>
    Private Shared Function FieldValue(ByVal pField As DbaseField, ByVal pText As String) As Object
        Dim lText As String = pText.TrimEnd(" "c, ChrW(0))
        If lText.Trim() = "" Then Return DBNull.Value
        Select Case pField.Type
            Case "N"c, "F"c
                Dim lNumber As Double
                If Double.TryParse(lText.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, lNumber) Then Return lNumber
                Return DBNull.Value
            Case "D"c
                Dim lDate As Date
                If Date.TryParseExact(lText.Trim(), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, lDate) Then Return lDate
                Return DBNull.Value
            Case "L"c
                Select Case Char.ToUpperInvariant(lText.Trim()(0))
                    Case "T"c, "Y"c : Return True
                    Case "F"c, "N"c : Return False
                    Case Else : Return DBNull.Value
                End Select
            Case Else
                Return lText
        End Select
    End Function

    ''' <summary>
    ''' The bytes of a field for pValue: text left-aligned and cut to the width, numbers
    ''' right-aligned with the field's decimals, dates as yyyyMMdd. A number too wide for its field
    ''' fails, as in the provider.
    ''' </summary>
    Private Shared Function FieldBytes(ByVal pField As DbaseField, ByVal pValue As Object) As Byte()
        Dim lText As String = ""
        Select Case pField.Type
            Case "N"c, "F"c
                Dim lValue As Object = ConvertValue(pValue, SqlValueKind.Number)
                If Not TypeOf lValue Is DBNull Then
                    lText = Math.Round(CDbl(lValue), pField.Decimals, MidpointRounding.AwayFromZero).ToString("F" & pField.Decimals.ToString(), CultureInfo.InvariantCulture)
                    If lText.Length > pField.Width Then Throw New OleDbStandInException("Numeric field overflow.")
                    lText = lText.PadLeft(pField.Width)
                End If
            Case "D"c
                Dim lValue As Object = ConvertValue(pValue, SqlValueKind.DateTime)
                If Not TypeOf lValue Is DBNull Then lText = CDate(lValue).ToString("yyyyMMdd", CultureInfo.InvariantCulture)
            Case "L"c
                Dim lValue As Object = ConvertValue(pValue, SqlValueKind.Logical)
                If Not TypeOf lValue Is DBNull Then lText = If(CBool(lValue), "T", "F")
            Case Else
                Dim lValue As Object = ConvertValue(pValue, SqlValueKind.Text)
                If Not TypeOf lValue Is DBNull Then lText = CStr(lValue)
        End Select

        Dim lBytes(pField.Width - 1) As Byte
        For lIndex As Integer = 0 To lBytes.Length - 1
            lBytes(lIndex) = AscW(" "c)
        Next
        Dim lEncoded As Byte() = mEncoding.GetBytes(lText)
        Array.Copy(lEncoded, lBytes, Math.Min(lEncoded.Length, lBytes.Length))
        Return lBytes
    End Function

    ''' <summary>
    ''' Writes the 32-byte file header: version 3 (dBase III without memo), the date of the last
    ''' change, the record count, the header and record lengths.
    ''' </summary>
    Private Shared Sub WriteHeader(ByVal pWriter As BinaryWriter, ByVal pFields As List(Of DbaseField), ByVal pRecordCount As Integer)
        Dim lRecordLength As Integer = 1
        For Each lField As DbaseField In pFields
            lRecordLength += lField.Width
        Next
        Dim lToday As Date = Date.Today
        pWriter.Write(CByte(3))
        pWriter.Write(CByte(lToday.Year - 1900))
        pWriter.Write(CByte(lToday.Month))
        pWriter.Write(CByte(lToday.Day))
        pWriter.Write(pRecordCount)
        pWriter.Write(CShort(HeaderSize + FieldDescriptorSize * pFields.Count + 1))
        pWriter.Write(CShort(lRecordLength))
        pWriter.Write(New Byte(19) {})
    End Sub

    Private Shared Function ReadHeader(ByVal pStream As Stream, ByRef pRecordCount As Integer, ByRef pHeaderLength As Integer, ByRef pRecordLength As Integer) As List(Of DbaseField)
        Dim lReader As New BinaryReader(pStream)
        pStream.Position = 0
        ' The version byte is read but never checked, so this stub parses any file with a .DBF
        ' name as a dBase III table, whereas the Jet provider refuses a file whose header it does
        ' not recognise as dBase.
        Dim lVersion As Byte = lReader.ReadByte()
        lReader.ReadBytes(3)
        pRecordCount = lReader.ReadInt32()
        pHeaderLength = lReader.ReadInt16()
        pRecordLength = lReader.ReadInt16()
        lReader.ReadBytes(20)

        Dim lFields As New List(Of DbaseField)
        Dim lOffset As Integer = 1
        While pStream.Position + FieldDescriptorSize <= pHeaderLength
            Dim lDescriptor As Byte() = lReader.ReadBytes(FieldDescriptorSize)
            If lDescriptor.Length < FieldDescriptorSize OrElse lDescriptor(0) = HeaderEnd Then Exit While
            Dim lField As New DbaseField
            Dim lNameLength As Integer = Array.IndexOf(lDescriptor, CByte(0))
            If lNameLength < 0 OrElse lNameLength > 11 Then lNameLength = 11
            lField.Name = Encoding.ASCII.GetString(lDescriptor, 0, lNameLength).Trim()
            lField.Type = Char.ToUpperInvariant(ChrW(lDescriptor(11)))
            lField.Width = lDescriptor(16)
            lField.Decimals = lDescriptor(17)
            lField.Offset = lOffset
            lOffset += lField.Width
            lFields.Add(lField)
        End While
        Return lFields
    End Function

    Private Shared Function ReadFully(ByVal pStream As Stream, ByVal pBuffer As Byte()) As Integer
        Dim lTotal As Integer = 0
        While lTotal < pBuffer.Length
            Dim lRead As Integer = pStream.Read(pBuffer, lTotal, pBuffer.Length - lTotal)
            If lRead <= 0 Then Exit While
            lTotal += lRead
        End While
        Return lTotal
    End Function

    ''' <summary>
    ''' The code page of the files: Windows-1252, or Latin-1 where that is not installed.
    ''' </summary>
    Private Shared Function FileEncoding() As Encoding
        Try
            Return Encoding.GetEncoding(1252)
        Catch ex As Exception
            Return Encoding.GetEncoding(28591)
        End Try
    End Function

#End Region

End Class
