' Stand-in for the SQL of the Microsoft Jet 4.0 / ACE 12.0 OLE DB providers (System.Data.OleDb with
' Excel and dBase): reads the three statements the program sends them, SELECT * FROM a table,
' CREATE TABLE and INSERT INTO, with ? parameters or literal values.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' The kind of a statement.
''' </summary>
Public Enum SqlStatementKind
    SelectAll
    CreateTable
    InsertInto
End Enum

''' <summary>
''' A column of CREATE TABLE: its name, its type word (TEXT, INTEGER, DATETIME, …) and the size in
''' brackets after it, 0 when none is given.
''' </summary>
Public Class SqlColumnDefinition
    Public Name As String
    Public TypeName As String
    Public Size As Integer
    Public Scale As Integer

    ''' <summary>
    ''' The kind of value the column holds, from its type word.
    ''' </summary>
    Public ReadOnly Property ValueKind() As SqlValueKind
        Get
            Return SqlStatement.KindOfType(TypeName)
        End Get
    End Property
End Class

''' <summary>
''' The kind of value of a column: text, number, date or yes/no.
''' </summary>
Public Enum SqlValueKind
    Text
    Number
    DateTime
    Logical
End Enum

''' <summary>
''' One statement, taken apart: the table, and for CREATE TABLE its columns, for INSERT INTO the named
''' columns (none when the statement names none) and the values, with the ? parameters put in by
''' position.
''' </summary>
Public Class SqlStatement

    Public Kind As SqlStatementKind
    Public TableName As String
    Public Columns As New List(Of SqlColumnDefinition)
    Public InsertColumns As New List(Of String)
    Public Values As New List(Of Object)

    Private Shared ReadOnly TableNamePattern As String = "(?<table>\[[^\]]+\]|`[^`]+`|'[^']+'|[^\s(;]+)"

    ''' <summary>
    ''' Takes pText apart; pParameters gives the values of the ? markers in order. A statement of
    ''' another form fails as the providers' own syntax check does.
    ''' </summary>
    Public Shared Function Parse(ByVal pText As String, ByVal pParameters As IList(Of Object)) As SqlStatement
        Dim lText As String = If(pText, "").Trim().TrimEnd(";"c).Trim()
        Dim lMatch As Match
        Dim lStatement As New SqlStatement

        lMatch = Regex.Match(lText, "^SELECT\s+\*\s+FROM\s+" & TableNamePattern & "$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If lMatch.Success Then
            lStatement.Kind = SqlStatementKind.SelectAll
            lStatement.TableName = UnquoteName(lMatch.Groups("table").Value)
            Return lStatement
        End If

        lMatch = Regex.Match(lText, "^CREATE\s+TABLE\s+" & TableNamePattern & "\s*\((?<columns>.*)\)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If lMatch.Success Then
            lStatement.Kind = SqlStatementKind.CreateTable
            lStatement.TableName = UnquoteName(lMatch.Groups("table").Value)
            For Each lPart As String In SplitTopLevel(lMatch.Groups("columns").Value)
                lStatement.Columns.Add(ParseColumn(lPart))
            Next
            If lStatement.Columns.Count = 0 Then Throw New OleDbStandInException("Syntax error in field definition.")
            Return lStatement
        End If

        lMatch = Regex.Match(lText, "^INSERT\s+INTO\s+" & TableNamePattern & "\s*(\((?<columns>[^)]*)\))?\s*VALUES\s*\((?<values>.*)\)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If lMatch.Success Then
            lStatement.Kind = SqlStatementKind.InsertInto
            lStatement.TableName = UnquoteName(lMatch.Groups("table").Value)
            If lMatch.Groups("columns").Success Then
                For Each lPart As String In SplitTopLevel(lMatch.Groups("columns").Value)
                    lStatement.InsertColumns.Add(UnquoteName(lPart.Trim()))
                Next
            End If
            Dim lParameterIndex As Integer = 0
            For Each lPart As String In SplitTopLevel(lMatch.Groups("values").Value)
                lStatement.Values.Add(ParseValue(lPart.Trim(), pParameters, lParameterIndex))
            Next
            If lStatement.InsertColumns.Count > 0 AndAlso lStatement.InsertColumns.Count <> lStatement.Values.Count Then
                Throw New OleDbStandInException("Number of query values and destination fields are not the same.")
            End If
            Return lStatement
        End If

        Throw New OleDbStandInException("Syntax error in SQL statement: " & lText)
    End Function

    ''' <summary>
    ''' The kind of value a type word stands for; an unknown word fails.
    ''' </summary>
    Public Shared Function KindOfType(ByVal pTypeName As String) As SqlValueKind
        Select Case pTypeName.ToUpperInvariant()
            Case "TEXT", "CHAR", "VARCHAR", "CHARACTER", "STRING", "MEMO", "LONGTEXT", "NCHAR", "NVARCHAR"
                Return SqlValueKind.Text
            Case "INTEGER", "INT", "LONG", "SHORT", "SMALLINT", "BYTE", "TINYINT", "REAL", "SINGLE", "FLOAT", "DOUBLE", _
                 "NUMBER", "NUMERIC", "DECIMAL", "CURRENCY", "MONEY"
                Return SqlValueKind.Number
            Case "DATETIME", "DATE", "TIME", "TIMESTAMP"
                Return SqlValueKind.DateTime
            Case "LOGICAL", "BIT", "YESNO", "BOOLEAN"
                Return SqlValueKind.Logical
            Case Else
                Throw New OleDbStandInException("Syntax error in field definition: unknown type " & pTypeName & ".")
        End Select
    End Function

    ''' <summary>
    ''' A table or column name without its brackets, back quotes or single quotes.
    ''' </summary>
    Public Shared Function UnquoteName(ByVal pName As String) As String
        Dim lName As String = pName.Trim()
        If lName.Length >= 2 Then
            If (lName.StartsWith("[") AndAlso lName.EndsWith("]")) OrElse _
               (lName.StartsWith("`") AndAlso lName.EndsWith("`")) OrElse _
               (lName.StartsWith("'") AndAlso lName.EndsWith("'")) Then
                lName = lName.Substring(1, lName.Length - 2)
            End If
        End If
        Return lName
    End Function

    ''' <summary>
    ''' Splits at the commas that stand outside brackets and quotes.
    ''' </summary>
    Private Shared Function SplitTopLevel(ByVal pText As String) As List(Of String)
        Dim lParts As New List(Of String)
        Dim lCurrent As New StringBuilder
        Dim lDepth As Integer = 0
        Dim lInQuote As Boolean = False
        Dim lInBracket As Boolean = False
        For Each lChar As Char In pText
            If lInQuote Then
                lCurrent.Append(lChar)
                If lChar = "'"c Then lInQuote = False
                Continue For
            End If
            If lInBracket Then
                lCurrent.Append(lChar)
                If lChar = "]"c Then lInBracket = False
                Continue For
            End If
            Select Case lChar
                Case "'"c
                    lInQuote = True
                    lCurrent.Append(lChar)
                Case "["c
                    lInBracket = True
                    lCurrent.Append(lChar)
                Case "("c
                    lDepth += 1
                    lCurrent.Append(lChar)
                Case ")"c
                    lDepth -= 1
                    lCurrent.Append(lChar)
                Case ","c
                    If lDepth = 0 Then
                        lParts.Add(lCurrent.ToString())
                        lCurrent.Clear()
                    Else
                        lCurrent.Append(lChar)
                    End If
                Case Else
                    lCurrent.Append(lChar)
            End Select
        Next
        If lCurrent.ToString().Trim() <> "" OrElse lParts.Count > 0 Then lParts.Add(lCurrent.ToString())
        Return lParts
    End Function

    ''' <summary>
    ''' A column of CREATE TABLE: a name, a type word, an optional size in brackets; NULL and NOT NULL
    ''' after it are allowed.
    ''' </summary>
    Private Shared Function ParseColumn(ByVal pText As String) As SqlColumnDefinition
        Dim lMatch As Match = Regex.Match(pText.Trim(), "^(?<name>\[[^\]]+\]|`[^`]+`|[^\s\[]+)\s+(?<type>[A-Za-z]+)\s*(\(\s*(?<size>\d+)\s*(,\s*(?<scale>\d+)\s*)?\))?(\s+(NOT\s+)?NULL)?$", RegexOptions.IgnoreCase)
        If Not lMatch.Success Then Throw New OleDbStandInException("Syntax error in field definition: " & pText.Trim())
        Dim lColumn As New SqlColumnDefinition
        lColumn.Name = UnquoteName(lMatch.Groups("name").Value)
        lColumn.TypeName = lMatch.Groups("type").Value.ToUpperInvariant()
        If lMatch.Groups("size").Success Then lColumn.Size = Integer.Parse(lMatch.Groups("size").Value, CultureInfo.InvariantCulture)
        If lMatch.Groups("scale").Success Then lColumn.Scale = Integer.Parse(lMatch.Groups("scale").Value, CultureInfo.InvariantCulture)
        ' An unknown type word fails here, as in the providers.
        KindOfType(lColumn.TypeName)
        Return lColumn
    End Function

    ''' <summary>
    ''' A value of VALUES: a ? takes the next parameter; 'text' (with '' for a quote), a number,
    ''' #date#, NULL, TRUE or FALSE are literals.
    ''' </summary>
    Private Shared Function ParseValue(ByVal pText As String, ByVal pParameters As IList(Of Object), ByRef pParameterIndex As Integer) As Object
        If pText = "?" Then
            If pParameters Is Nothing OrElse pParameterIndex >= pParameters.Count Then
                Throw New OleDbStandInException("No value given for one or more required parameters.")
            End If
            Dim lValue As Object = pParameters(pParameterIndex)
            pParameterIndex += 1
            If lValue Is Nothing Then Return DBNull.Value
            Return lValue
        End If
        If pText.Length >= 2 AndAlso pText.StartsWith("'") AndAlso pText.EndsWith("'") Then
            Return pText.Substring(1, pText.Length - 2).Replace("''", "'")
        End If
        If pText.Length >= 2 AndAlso pText.StartsWith("#") AndAlso pText.EndsWith("#") Then
            Return Date.Parse(pText.Substring(1, pText.Length - 2), CultureInfo.InvariantCulture)
        End If
        Select Case pText.ToUpperInvariant()
            Case "NULL"
                Return DBNull.Value
            Case "TRUE"
                Return True
            Case "FALSE"
                Return False
        End Select
        Dim lNumber As Double
        If Double.TryParse(pText, NumberStyles.Float, CultureInfo.InvariantCulture, lNumber) Then Return lNumber
        Throw New OleDbStandInException("Syntax error in INSERT INTO statement: " & pText)
    End Function

End Class
