''' <summary>
''' Extracts one slice of an activity ID string, bounded by 1-based StartPos and EndPos inclusive,
''' and returns it through FieldValue. The caller sets the positions and the ID, in any order,
''' before reading. FieldValue recomputes the slice from the current values on every read.
''' </summary>
Public Class cP6ActivityIDSubField
    Private mFieldNumber As Integer
    Private mFieldLength As Integer = 10
    Private mStartPos As Integer
    Private mEndPos As Integer
    Private mFieldValue As String
    Private mLevel As Integer
    Private mP6ActivityID As String


    Public Property FieldNumber() As Integer
        Get
            Return mFieldNumber
        End Get
        Set(ByVal value As Integer)
            mFieldNumber = value
        End Set
    End Property

    Public Property StartPos() As Integer
        Get
            Return mStartPos
        End Get
        Set(ByVal value As Integer)
            mStartPos = value
        End Set
    End Property

    Public Property EndPos() As Integer
        Get
            Return mEndPos
        End Get
        Set(ByVal value As Integer)
            mEndPos = value
        End Set
    End Property

    Public ReadOnly Property FieldValue() As String
        Get
            ' In VB string comparison Nothing equals "", so an unset or empty ID returns empty
            ' without updating mFieldValue.
            If Not mP6ActivityID = "" Then
                ' Example with ID "AB12345" (length 7) and StartPos 3: EndPos 5 gives "123".
                ' EndPos 9 is past the end, so Mid takes "12345" to the end. StartPos 8 gives "".
                If mP6ActivityID.Length < mStartPos Then
                    mFieldValue = ""
                ElseIf mP6ActivityID.Length < mEndPos Then
                    mFieldValue = Mid(mP6ActivityID, mStartPos)
                Else
                    mFieldValue = Mid(mP6ActivityID, mStartPos, mEndPos - mStartPos + 1)
                End If

                Return mFieldValue
            Else
                Return ""
            End If

        End Get
    End Property

    Public Property Level() As Integer
        Get
            Return mLevel
        End Get
        Set(ByVal value As Integer)
            mLevel = value
        End Set
    End Property


    Public WriteOnly Property P6ActivityID() As String
        Set(ByVal value As String)
            mP6ActivityID = value
        End Set
    End Property
End Class
