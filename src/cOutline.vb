''' <summary>
''' Parses a dotted outline number such as "1.3.5" into levels. Setting
''' CreateOutlineFromNumberString trims the text, then CreateTaskOutline calls SetLevel to count the
''' levels and splits the text into mOutlineString, one entry per level. The other members read that
''' array to build sort keys, prefixes, single parts, the parent number or a zero-padded form, so
''' the setter must run before them. Setting Level changes only mLevel and does not rebuild the
''' array.
''' </summary>
<System.Serializable()> _
Public Class cOutline
    Private mNumberString As String
    Private mLevel As Integer
    Private mOutlineString() As String

    ''' <summary>
    ''' Creates the mOutlineString() array and mLevel property for this task.
    ''' </summary>
    ''' <value>mNumberString is set to new value property.</value>
    Public Property CreateOutlineFromNumberString() As String
        Get
            Return mNumberString
        End Get
        Set(ByVal value As String)
            ' Trailing spaces are removed before trailing dots, so "1.2. " becomes "1.2." and then
            ' "1.2".
            mNumberString = value

            'Clean up the input string.
            While Len(mNumberString) > 0 AndAlso Mid(mNumberString, Len(mNumberString), 1) = " " 'Eliminate spaces at end of string.
                mNumberString = Mid(mNumberString, 1, Len(mNumberString) - 1)
            End While
            While Len(mNumberString) > 0 AndAlso Mid(mNumberString, Len(mNumberString), 1) = "." 'Eliminate any decmials at end of string.
                mNumberString = Mid(mNumberString, 1, Len(mNumberString) - 1)
            End While

            CreateTaskOutline()
        End Set
    End Property

    ''' <summary>
    ''' OutlineNumberConstantWidthPerLevel(2) returns 01.03.05 
    ''' given mNumberString = 1.3.5
    ''' </summary>
    ''' <param name="pWidth">Number of characters for each level.</param>
    ''' <remarks>Prefixes each outline number with 0 to have the same string length.</remarks>
    Public Function OutlineNumberConstantWidthPerLevel(ByVal pWidth As Integer) As String
        Dim lChar As String
        Dim lNewNumber As String = ""
        Dim lStr As String = ""
        Dim lCounter As Integer = Len(mNumberString)
        Dim lLen As Integer
        Dim lPad As Integer
        ' Walks from right to left, gathering characters until a dot closes the part, then
        ' left-pads that part with zeros to pWidth. Parts already pWidth or longer stay as they
        ' are, and an empty part between two dots stays empty.
        Do While lCounter >= 1
            lChar = Mid(mNumberString, lCounter, 1)
            If lChar = "." Then
                lLen = Len(lNewNumber)
                If lLen > 0 Then
                    For n As Integer = 1 To pWidth - lLen
                        lNewNumber = "0" & lNewNumber
                    Next
                End If
                lStr = "." & lNewNumber & lStr
                lNewNumber = ""
            Else
                lNewNumber = lChar & lNewNumber
            End If
            lCounter -= 1
        Loop
        lStr = lNewNumber & lStr
        lLen = Len(lNewNumber)
        If lLen > 0 Then
            For lPad = 1 To pWidth - lLen
                lStr = "0" & lStr
            Next
        End If
        Return lStr
    End Function


    Private Sub CreateTaskOutline()
        ' An empty string gives level 0 and returns here, so the previous parts are kept.
        SetLevel()  'Make sure the mLevel value is ok.
        If mLevel < 1 Then
            Return
        End If
        ReDim mOutlineString(mLevel - 1)
        Dim lStart As Integer = 1
        Dim lArrayCounter As Integer = 0
        Dim lCounter As Integer
        Dim lStr As String = mNumberString
        Dim lRight As Integer = Len(lStr)
        If lRight = 1 Then
            mOutlineString(lArrayCounter) = lStr
        Else
            ' Each dot closes the part that began at lStart. The early exit fires when the string
            ' ends with a dot, because SetLevel counts no level after a final dot.
            For lCounter = 1 To lRight
                If Mid(lStr, lCounter, 1) = "." Then
                    mOutlineString(lArrayCounter) = Mid(lStr, lStart, lCounter - lStart)
                    lStart = lCounter + 1
                    lArrayCounter += 1
                    If lArrayCounter >= mLevel Then
                        Exit For
                    End If
                End If
            Next
            ' When the loop runs to the end, lCounter is one past the last character. For "1.3.5"
            ' the loop stores "1" and "3", and this step stores "5".
            If lStart < lCounter Then
                mOutlineString(lArrayCounter) = Mid(lStr, lStart, lCounter - lStart)
            End If
        End If

    End Sub
    Public ReadOnly Property OutlineStringArray() As String()
        Get
            Return mOutlineString
        End Get
    End Property
    Public ReadOnly Property OutlineNumberString As String
        Get
            Return mNumberString
        End Get
    End Property
    ''' <summary>
    ''' Right-aligns each part in six characters followed by a dot and leaves deeper levels blank,
    ''' so "1.3" at 4 gives "     1.     3.      .      ." and keys of mixed depth line up as text.
    ''' </summary>
    Public Function OutlineKey(pDalreliaGroupToLevel As Integer) As String
        Dim lUbound As Long = UBound(mOutlineString)
        Dim lValueReturn As String = ""

        For n As Integer = 0 To pDalreliaGroupToLevel - 1

            If n <= lUbound And n < pDalreliaGroupToLevel Then
                lValueReturn &= Format(mOutlineString(n), "@@@@@@.")
            ElseIf n < pDalreliaGroupToLevel Then
                lValueReturn &= "      ."
            End If
        Next


        Return lValueReturn
    End Function
    ''' <summary>
    ''' Joins the first pDalreliaGroupToLevel parts with dots and stops early at the last part.
    ''' "1.3.5" gives "1.3" for 2 and "1.3.5" for 5. A value of 0 or less gives "".
    ''' </summary>
    Public Function OutlineStringAtLevel(ByVal pDalreliaGroupToLevel As Integer) As String
        Dim lUbound As Long = UBound(mOutlineString)
        Dim lValueReturn As String = ""

        For n As Integer = 0 To pDalreliaGroupToLevel - 1

            ' For "1.3.5" at 2, n = 0 adds "1." and n = 1 adds "3" and stops the loop.
            If n < lUbound And n < pDalreliaGroupToLevel - 1 Then
                lValueReturn &= mOutlineString(n) & "."
            End If
            If n = lUbound Or n = pDalreliaGroupToLevel - 1 Then
                lValueReturn &= mOutlineString(n)
                Exit For
            End If
        Next


        Return lValueReturn
    End Function
    Public Function OutlineStringForLevel(ByVal pAtLevel As Integer) As String
        Dim lUbound As Long = UBound(mOutlineString)
        Dim lValueReturn As String = ""

        ' Levels are 1-based and only the upper bound is checked, so pAtLevel must be at least 1.
        ' A level deeper than the outline gives an empty string.
        If pAtLevel - 1 <= UBound(mOutlineString) Then
            lValueReturn = mOutlineString(pAtLevel - 1)
        Else
            Debug.Print("OutlineStringForLevel: Invalid Outline Level Request")
        End If
        Return lValueReturn
    End Function
    Public Property Level() As Integer
        Get
            Return mLevel
        End Get
        Set(ByVal value As Integer)
            mLevel = value
        End Set
    End Property
    Public ReadOnly Property Parent As String
        Get
            ' Drops the last part, so "1.3.5" gives "1.3". A top-level number gives an empty
            ' string.
            If mLevel = 1 Then
                Return ""
            End If
            Dim lUbound As Integer = UBound(mOutlineString) - 1
            Dim lValueReturn As String = ""
            For n As Integer = 0 To lUbound
                If n < lUbound Then
                    lValueReturn &= mOutlineString(n) & "."
                Else
                    lValueReturn &= mOutlineString(n)
                End If
            Next
            Return lValueReturn

        End Get

    End Property
    Public Sub SetLevel()
        Dim lLastDecimalPosition As Integer
        Dim lLen As Integer = Len(mNumberString)
        Dim lCharx As String = "."
        Dim lLevelCounter As Integer = 0
        ' Counts the dots, then adds one level if text follows the last dot. "1.3.5" gives 3,
        ' "1.3." gives 2, "7" gives 1, and an empty string gives 0.
        For lCounter As Integer = 1 To lLen
            If Mid(mNumberString, lCounter, 1) = "." Then
                lLastDecimalPosition = lCounter
                lLevelCounter += 1
            End If
        Next
        If lLastDecimalPosition < Len(mNumberString) Then
            lLevelCounter += 1
        End If
        mLevel = lLevelCounter
    End Sub

End Class
