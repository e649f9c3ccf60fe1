''' <summary>
''' One activity search code: a name and value pair with a description, keyed in colActivityCodes
''' by NameValue ("name:value"). Tasks refer to it by ID. Save and Load must keep the same field
''' order.
''' </summary>
<Serializable()> Public Class cActivitySearchCode
    <NonSerialized()> Private mProject As cDalreliaProject
    Private mID As Long
    Private mName As String
    Private mValue As String
    Private mDescription As String
    Private mDisplayIndex As Integer

    Public Sub New()
        'Empty NEW
    End Sub

    ''' <summary>
    ''' The ID stays 0 until colActivityCodes.Add gives one.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pName As String, ByVal pValue As String, ByVal pDescription As String)
        mProject = pProject
        mName = pName
        mValue = pValue
        mDescription = pDescription
    End Sub

    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal value As Long)
            mID = value
        End Set
    End Property

    ''' <summary>
    ''' Read only: the name and value make up the key the code is stored under.
    ''' </summary>
    Public ReadOnly Property Name() As String
        Get
            Return mName
        End Get
    End Property

    Public ReadOnly Property Value() As String
        Get
            Return mValue
        End Get
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' One-based position in the code lists; 0 in the combo boxes is "Not Assigned".
    ''' </summary>
    Public Property DisplayIndex() As Integer
        Get
            Return mDisplayIndex
        End Get
        Set(ByVal Value As Integer)
            mDisplayIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' The collection key, e.g. "AREA:N".
    ''' </summary>
    Public Function NameValue() As String
        Return mName & ":" & mValue
    End Function

    Public Overrides Function ToString() As String
        Return NameValue()
    End Function

#Region "Clone BEPC"

    Public Function Clone() As cActivitySearchCode
        Dim lCode As New cActivitySearchCode(mProject, mName, mValue, mDescription)
        lCode.mID = mID
        lCode.mDisplayIndex = mDisplayIndex
        Return lCode
    End Function

#End Region

#Region "Save/Load to File"

    Public Function Save(ByVal pBF As IO.BinaryWriter) As Boolean
        '*************************************************************************************
        '* Activity Search Code Record
        '* 1 byte <68> (cSearchActCodeCriteria.Load peeks it as "D")
        '* 8 bytes - ID
        '* String - Name
        '* String - Value
        '* String - Description
        '* 4 bytes - Display Index
        '* 4 bytes <1067>
        '**************************************************************************************
        Try
            With pBF
                .Write(CByte(eRecordType.recActivitySearchCode))
                .Write(mID)
                SaveString(pBF, mName)
                SaveString(pBF, mValue)
                SaveString(pBF, mDescription)
                .Write(mDisplayIndex)
                .Write(CInt(eEndRecordType.recActivitySearchCode)) ' end marker
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Activity Search Code:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As IO.BinaryReader) As Boolean
        Try
            With pBF
                mProject = pProject
                Dim lByte As Byte = .ReadByte ' Record Start marker
                If lByte = eRecordType.recActivitySearchCode Then
                    mID = .ReadInt64
                    mName = LoadString(pBF)
                    mValue = LoadString(pBF)
                    mDescription = LoadString(pBF)
                    mDisplayIndex = .ReadInt32
                    ' A code file read without a project (SearchCodes.chf) is always a current one.
                    If pProject Is Nothing OrElse pProject.sLoadFileVersion.Build >= 126 Then
                        Dim lEndRecord As Integer = .ReadInt32 ' End marker
                        If lEndRecord = eEndRecordType.recActivitySearchCode Then
                            Return True
                        Else
                            MsgBox("Error Reading Activity Search Code Record")
                            Return False
                        End If
                    Else
                        Return True
                    End If
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load SearchCode - Invalid Record")
                    Return False
                End If
            End With
        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load SearchCode - " & ex.Message)
            Return False
        End Try
    End Function

#End Region

End Class
