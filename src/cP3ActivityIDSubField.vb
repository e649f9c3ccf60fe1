''' <summary>
''' Cuts one fixed-position slice out of an ID string. The caller sets the ID, StartPos and EndPos,
''' which are 1-based and inclusive, and each read of FieldValue takes that range again, stopping
''' early where the ID runs out.
''' </summary>
Public Class cP3ActivityIDSubField

    Private mFieldNumber As Integer          'This is based on a length of 10 between the pipes
    Private mFieldLength As Integer = 10     '10 spaces in each field between pipes
    Private mStartPos As Integer
    Private mEndPos As Integer
    Private mFieldValue As String
    Private mLevel As Integer
    Private mP3ActivityID As String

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
            ' VB string comparison treats Nothing as empty, so an unset ID also returns "".
            If mP3ActivityID <> "" Then  'there is an ID 
                ' A start beyond the ID's end means no value rather than an error.
                If mP3ActivityID.Length < mStartPos Then
                    mFieldValue = ""
                ElseIf mP3ActivityID.Length < mEndPos Then 'need to grab to the end of the string
                    ' For example, with a 15-character ID, StartPos 11 and EndPos 20, this takes
                    ' characters 11 through 15.
                    mFieldValue = Mid$(mP3ActivityID, mStartPos)
                Else
                    ' Both ends are included, so StartPos 1 and EndPos 10 take 10 characters.
                    mFieldValue = Mid$(mP3ActivityID, mStartPos, mEndPos - mStartPos + 1)
                End If
                Return mFieldValue
            Else
                Return ""  'blank ID -- no field value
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

    Public WriteOnly Property P3ActivityID() As String
        Set(ByVal value As String)
            mP3ActivityID = value
        End Set
    End Property

End Class
