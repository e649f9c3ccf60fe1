''' <summary>
''' Keeps a set of activity search codes sorted by each code's name key and tracks the highest ID
''' seen so new codes get the next number. It reads and writes that set as one binary record: a byte
''' start marker, a version block, the sort order, a count and each code's own record, then an
''' integer end marker. The same record can go to a standalone SearchCodes.chf file or come back
''' from one. Load goes through Add, so the rules for ID assignment and duplicate names apply to
''' codes read from a stream as well. Lookup is by name, by one-based position in sort order, or by
''' ID.
''' </summary>
<Serializable()> Public Class colActivityCodes
    ''' <summary>
    ''' Keyed by each code's NameValue, so two codes with the same name cannot both be held, and
    ''' iteration follows the key order.
    ''' </summary>
    Private mActivityCodes As New SortedList(Of String, cActivitySearchCode) 'Activity Descriptions for the mActivities Dictionary key
    ''' <summary>
    ''' SortedList.Values is a live view, so this list stays in step with mActivityCodes through
    ''' Add, Remove and Clear without being rebuilt.
    ''' </summary>
    Private mActivityCodeList As IList(Of cActivitySearchCode) = mActivityCodes.Values
    ''' <summary>
    ''' Raised by Add whenever a code has a higher ID. Remove never lowers it, so IDs of removed
    ''' codes are not reused.
    ''' </summary>
    Private mMaxID As Long 'ID value sequence for the mActivities Dictionary
    ''' <summary>
    ''' Read from the stream, or taken from the project's load version when the stream has no
    ''' version block.
    ''' </summary>
    Private mDalreliaVersionNumber As Version 'set when loaded
    Private mCodeSortOrder As SortOrder

#Region "Save/Load to File"

    ''' <summary>
    ''' Returns False as soon as any code's own Save fails. The stream is then left part-written and
    ''' carries no end marker.
    ''' </summary>
    Public Function Save(ByVal pBF As IO.BinaryWriter) As Boolean

        Try

            With pBF
                .Write(CByte(eRecordType.recActivitySearchCodes))
                'write version number
                Call SaveVersionNumber(pBF, My.Application.Info.Version)

                .Write(CInt(mCodeSortOrder))

                ' Both branches write a four-byte count, so Load can always read one with
                ' ReadInt32.
                If mActivityCodes.Count > 0 Then
                    .Write(mActivityCodes.Count) 'Write int key
                    For Each lCode As cActivitySearchCode In mActivityCodeList
                        If Not lCode.Save(pBF) Then Return False
                    Next lCode
                Else
                    .Write(0)
                End If
                .Write(CInt(eEndRecordType.recActivitySearchCodes))
            End With

            Return True
        Catch ex As Exception
            MsgBox("Error Saving Activity Search Codes:" & vbCrLf _
             & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False on a wrong start marker, a failed code record, a wrong end marker or any
    ''' exception. Codes added before a failure stay in the collection.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Dim lBool As Boolean
        Dim lByte As Byte, lCount As Integer
        Dim i As Integer
        Dim lCode As cActivitySearchCode
        Dim lEndRecord As Integer
        Dim lStr As String
        With pBF
            Try
                lByte = .ReadByte
                If lByte <> eRecordType.recActivitySearchCodes Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load SearchCodes - Invalid Record")
                    Return False
                End If
                'read version number
                If pProject Is Nothing Then
                    mDalreliaVersionNumber = LoadVersionNumber(pBF)
                ElseIf pProject.sLoadFileVersion.Build >= 132 Then
                    mDalreliaVersionNumber = LoadVersionNumber(pBF)
                Else
                    mDalreliaVersionNumber = pProject.sLoadFileVersion
                End If

                mCodeSortOrder = .ReadInt32

                lCount = .ReadInt32  'read number of Activity Descriptions

                'Add Activity Descriptions to dictionary

                If lCount > 0 Then
                    mActivityCodes.Clear()
                    For i = 1 To lCount
                        lCode = New cActivitySearchCode
                        lBool = lCode.Load(pProject, pBF)
                        If lBool Then
                            ' Whatever Add returns is discarded, so a code that Add rejects or
                            ' matches to an existing one does not end the load.
                            lCode = Me.Add(lCode, pAddButNotReplace:=True)
                        Else
                            Return False
                        End If
                    Next i
                End If

                If DebugLevel1 > 6 Then
                    lStr = "Loaded SearchCodes:" & mActivityCodes.Count
                    LogMessage(LogFileName, lStr)
                End If

                ' The end marker is read only for build 126 and above. A file of build 120 returns
                ' True right after its codes without reading it.
                If mDalreliaVersionNumber.Build >= 126 Then
                    lEndRecord = .ReadInt32
                    If lEndRecord <> eEndRecordType.recActivitySearchCodes Then
                        MsgBox("Error Reading SearchCode Collection Record")
                        Return False
                    Else
                        Return True
                    End If
                Else
                    Return True
                End If

            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load SearchCodes - " & ex.Message)
                Return False
            End Try
        End With 'pbf
    End Function

    ''' <summary>
    ''' With no name given, writes to SearchCodes.chf in the configured folder under My Documents.
    ''' Returns the path written, or an empty string after any failure. The file is closed on every
    ''' path.
    ''' </summary>
    Public Function SaveSearchCodesToFile(Optional ByVal pFileName As String = "") As String

        Dim lFile As IO.FileStream = Nothing
        Try
            If pFileName = "" Then
                Dim lPath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                CheckFilePathCheckError(lPath)
                pFileName = lPath & "\SearchCodes.chf"
            End If
            lFile = System.IO.File.Create(pFileName)

            Dim pBF As New IO.BinaryWriter(lFile)
            If Not Save(pBF) Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save SearchCodes - Invalid Record")
                lFile.Close()
                Return ""
            End If
            lFile.Close()
            Return pFileName
        Catch ex As Exception
            Debug.Print("Unable to Save SearchCodes to File: " & ex.Message)
            MsgBox("Unable to Save SearchCodes to File:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            If lFile IsNot Nothing Then lFile.Close()
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' The default name falls back to the program folder when the Documents copy is missing. If
    ''' neither exists, the OpenRead failure goes only to debug output. A missing explicit file
    ''' shows a message box. A failed Load is only logged, so the caller gets no result either way.
    ''' </summary>
    Public Sub LoadSearchCodesFromFile(ByVal pProject As cDalreliaProject, Optional ByVal pFileName As String = "")
        Dim lFileName As String
        Dim lFile As IO.FileStream = Nothing
        Try
            If pFileName = "" Then
                lFileName = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) _
                              & "\" & My.Settings.DalreliaProjectDefaultDirectory & "\SearchCodes.chf"

                If Not System.IO.File.Exists(lFileName) Then
                    'Get directory for program
                    With My.Application.Info
                        lFileName = .DirectoryPath & "\SearchCodes.chf"
                    End With
                End If

            Else
                lFileName = pFileName
                If Not System.IO.File.Exists(lFileName) Then
                    MsgBox("File Not Found: " & vbCrLf & lFileName, MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If

            lFile = System.IO.File.OpenRead(lFileName)

        Catch ex As Exception
            Debug.Print("frmSearchCodes:LoadDefaultSearchCodes-OpenRead: " & ex.Message)
            If lFile IsNot Nothing Then lFile.Close()
            Exit Sub
        End Try
        Dim pBF As New IO.BinaryReader(lFile)
        Try
            If Not Load(pProject, pBF) Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Calendar - Invalid SearchCode Record")
            End If

            lFile.Close()
        Catch ex As Exception
            Debug.Print("frmSearchCodes:LoadDefaultSearchCodes-Deserialize: " & ex.Message)
            If lFile IsNot Nothing Then lFile.Close()
            Exit Sub
        End Try

    End Sub

#End Region

#Region "Clone BEPC"

    ''' <summary>
    ''' Each code is cloned and added, so nonzero IDs are kept and the clone's MaxID is rebuilt from
    ''' them. The sort order and the loaded version are not copied.
    ''' </summary>
    Public Function Clone() As colActivityCodes
        Dim lColl As New colActivityCodes

        For Each lCode As cActivitySearchCode In mActivityCodeList
            lColl.Add(lCode.Clone)
        Next
        Return lColl
    End Function

#End Region

    ''' <summary>
    ''' An ID of 0 becomes mMaxID + 1, so with mMaxID 7 the code gets 8. That happens before any
    ''' duplicate check and stays even if adding fails. If SortedList.Add throws, for example on a
    ''' name key already present, Nothing is returned.
    ''' </summary>
    Public Function Add(ByRef Value As cActivitySearchCode, Optional ByVal pAddButNotReplace As Boolean = False) As cActivitySearchCode
        If Value.ID = 0 Then Value.ID = mMaxID + 1
        If mActivityCodes.ContainsValue(Value) Then
            If pAddButNotReplace Then
                Return mActivityCodes(Value.NameValue)
            Else
                ' Removal goes by name key, so whatever code holds that name is dropped before the
                ' new one is added.
                Remove(Value)
            End If
        End If

        Try
            mActivityCodes.Add(Value.NameValue, Value)
            If Value.ID > mMaxID Then mMaxID = Value.ID
        Catch ex As Exception
            Debug.Print("colActivityCodes:Add: " & ex.Message)
            Return Nothing
        End Try
        Return Value
    End Function

    ReadOnly Property ActivityCodes As SortedList(Of String, cActivitySearchCode)
        Get
            Return mActivityCodes
        End Get
    End Property

    ReadOnly Property ActivityCodeList As IList(Of cActivitySearchCode)
        Get
            Return mActivityCodeList
        End Get
    End Property

    ReadOnly Property Count As Integer
        Get
            Return mActivityCodes.Count
        End Get
    End Property

    ''' <summary>
    ''' A name that is not present is simply not removed, with no error. Exceptions are sent only to
    ''' debug output.
    ''' </summary>
    Public Sub Remove(ByVal Value As cActivitySearchCode)
        Try
            mActivityCodes.Remove(Value.NameValue)
        Catch ex As Exception
            Debug.Print("colProjectActivityCodes:Remove: " & ex.Message)
        End Try
    End Sub

    ReadOnly Property MaxID As Long
        Get
            Return mMaxID
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing for an unknown key instead of throwing, unlike indexing the SortedList
    ''' directly.
    ''' </summary>
    Default ReadOnly Property Item(ByVal pKey As String) As cActivitySearchCode
        Get
            Dim lCode As cActivitySearchCode = Nothing
            If mActivityCodes.TryGetValue(pKey, lCode) Then
                Return lCode
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Nothing is reserved, so repeated calls return the same value until Add raises mMaxID.
    ''' </summary>
    Function GetUniqueID() As Long
        Dim lID As Long
        lID = mMaxID + 1
        Return lID
    End Function

    ''' <summary>
    ''' The index is one-based, so 1 gives the first code in key order. An out-of-range index
    ''' returns Nothing.
    ''' </summary>
    ReadOnly Property ItemIndexOf(ByVal pIndex As Long) As cActivitySearchCode
        Get
            Try
                Return mActivityCodeList.Item(pIndex - 1)
            Catch ex As Exception
                Debug.Print("colProjectActivityCodes:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' A linear scan that returns the first code with a matching ID, or Nothing.
    ''' </summary>
    Function ItemIDof(ByVal pID As Long) As cActivitySearchCode
        For Each lcode As cActivitySearchCode In mActivityCodeList
            If lcode.ID = pID Then
                Return lcode
            End If
        Next
        Return Nothing
    End Function

    Public Property CodeSortOrder() As SortOrder
        Get
            Return mCodeSortOrder
        End Get
        Set(ByVal value As SortOrder)
            mCodeSortOrder = value
        End Set
    End Property

    ''' <summary>
    ''' IDs come out in name-key order, not ID order. An empty collection returns Nothing rather
    ''' than an empty array.
    ''' </summary>
    Public Function ActivitySearchCodeNumbers() As Long()
        If mActivityCodes.Count > 0 Then
            Dim lCodeNumbers(mActivityCodes.Count - 1) As Long, pCount As Integer
            pCount = 0
            For Each ppac As cActivitySearchCode In mActivityCodeList
                lCodeNumbers(pCount) = ppac.ID
                pCount += 1
            Next
            ActivitySearchCodeNumbers = lCodeNumbers
        Else
            Return Nothing
        End If
    End Function


End Class
