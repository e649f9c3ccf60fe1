''' <summary>
''' A class for defining one criteria for searching the activitiy output with multiple criteria
''' </summary>
''' <remarks></remarks>
Public Class cSearchActClassCriteria
    ''' <summary>
    ''' Used by ToString to label the criteria. It is written and read back as part of the record
    ''' but is not checked for uniqueness here.
    ''' </summary>
    Private mID As Integer  'A unique number 1..n that Identify this criteria
    ''' <summary>
    ''' There is no setter, so only Load can change this from ActivityClass, by assigning whatever
    ''' integer the stream holds.
    ''' </summary>
    Private mSearchType As DalreliaSearch.eSearchType = DalreliaSearch.eSearchType.ActivityClass
    ''' <summary>
    ''' Save casts every entry to String. Load fills the list only with strings from LoadString.
    ''' </summary>
    Private mSearchClasses As ArrayList

    'These settings are set by search calling mehtod
    Private mOutputSelectActivities As Boolean
    ''' <summary>
    ''' Set by the second constructor, the integer property, or Load. The parameterless constructor
    ''' leaves it at the enum's default value.
    ''' </summary>
    Private mSourceActivitiesToSearch As DalreliaSearch.eSearchSource

    ''' <summary>
    ''' Only creates an empty list, so Save can write a count of zero instead of failing on a null
    ''' list.
    ''' </summary>
    Public Sub New()
        mSearchClasses = New ArrayList
    End Sub

    ''' <summary>
    ''' The boolean picks one of two sources. The list reference is stored as given, not copied, so
    ''' later changes the caller makes to that ArrayList show up in this criteria.
    ''' </summary>
    Public Sub New(ByVal pSearchSourceAll As Boolean, ByVal pSearchClasses As ArrayList,
                   ByVal pOutputSelectActivities As Boolean)
        If pSearchSourceAll Then
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities
        Else
            mSourceActivitiesToSearch = DalreliaSearch.eSearchSource.CurrentSelection
        End If

        mSearchClasses = pSearchClasses
        mOutputSelectActivities = pOutputSelectActivities
    End Sub


    ''' <summary>
    ''' The setter stores any integer without checking that it is a defined eSearchSource member.
    ''' </summary>
    Public Property SourceActivitiesToSearch As Integer
        Get
            Return mSourceActivitiesToSearch
        End Get
        Set(ByVal value As Integer)
            mSourceActivitiesToSearch = value
        End Set
    End Property

    Public Property SearchClasses As ArrayList
        Get
            Return mSearchClasses
        End Get
        Set(ByVal value As ArrayList)
            mSearchClasses = value
        End Set
    End Property


    ''' <summary>
    ''' For example, an ID of 3 gives "3-ActClass".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return mID.ToString & "-ActClass"
    End Function

    Public ReadOnly Property SearchType As DalreliaSearch.eSearchType
        Get
            Return mSearchType
        End Get
    End Property

    Public Property ID As Integer
        Get
            Return mID
        End Get
        Set(ByVal value As Integer)
            mID = value
        End Set
    End Property

    Public Property OutputSelectActivities As Boolean
        Get
            Return mOutputSelectActivities
        End Get
        Set(ByVal value As Boolean)
            mOutputSelectActivities = value
        End Set
    End Property

#Region "Save Load"
    ''' <summary>
    ''' Fields are written in exactly the order Load reads them. On an exception the bytes already
    ''' written stay in the stream, a message box is shown, and False is returned.
    ''' </summary>
    Public Function Save(ByVal pBF As IO.BinaryWriter) As Boolean
        Try
            With pBF
                ' Written as an Integer, so four bytes are written. Load reads it with
                ' ReadInt32, unlike the byte marker of colActivityCodes.
                .Write(CInt(eRecordType.recSearchActClassCriteria))
                .Write(mID)
                .Write(CInt(mSearchType))
                'Write Class Codes for Search
                .Write(mSearchClasses.Count)
                For Each Code As String In mSearchClasses
                    SaveString(pBF, Code)
                Next

                .Write(mOutputSelectActivities)
                .Write(CInt(mSourceActivitiesToSearch))

                ' The end marker lets Load confirm it has consumed exactly this record's bytes.
                .Write(CInt(eEndRecordType.recSearchActClassCriteria))
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Search Activity Class Criteria:" & mID.ToString & vbCrLf & ex.Message,
                   MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads in Save's order. A wrong start marker is only logged, and only when DebugLevel1 is
    ''' above 2, while a wrong end marker shows a message box. Fields assigned before a failure keep
    ''' their new values.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        With pBF
            Try
                Dim lRecordType As Integer = .ReadInt32 'Should be 85
                If lRecordType <> eRecordType.recSearchActClassCriteria Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Search Activity Class Criteria - Invalid Record")
                    Return False
                End If
                Me.mID = .ReadInt32
                mSearchType = .ReadInt32

                Dim lCount As Integer = .ReadInt32
                ' A fresh list replaces the old one, so earlier codes are dropped, not appended
                ' to. A count of zero or less leaves it empty.
                mSearchClasses = New ArrayList

                For lcounter As Integer = 1 To lCount
                    Dim lCode As String = LoadString(pBF)
                    Me.mSearchClasses.Add(lCode)
                Next

                Me.mOutputSelectActivities = .ReadBoolean

                Me.mSourceActivitiesToSearch = .ReadInt32

                Dim lEndRecord As Integer = .ReadInt32
                If lEndRecord <> eEndRecordType.recSearchActClassCriteria Then
                    MsgBox("Error Reading Search Activity Class Criteria Record")
                    Return False
                Else
                    Return True
                End If
            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Search Activity Class Criteria Error - " & ex.Message)
                Return False
            End Try
        End With
    End Function
#End Region

End Class
