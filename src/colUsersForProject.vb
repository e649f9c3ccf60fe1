' Holds the users attached to a project in two sorted indexes: one keyed by each user's globalID
' string and one keyed by user name, both pointing at the same objects. Add and the Remove methods
' update both indexes, and RenameUser keeps the name index in step, so lookups by ID or by name
' agree. Save and Load write and read a counted binary record framed by a record-type byte and an
' end marker, and the file methods wrap them for a standalone users file. Load also records the
' owning project, which Remove then uses to refuse deleting a user who is assigned to a band or
' who owns the project. Navigation, drawing and string output all follow the ID-sorted order.
Imports System.IO

''' <summary>
''' With binary serialization the fields marked NonSerialized are skipped, so after deserialization
''' the project link and the brush come back as Nothing and Remove has no project to check.
''' </summary>
<Serializable()> _
Public Class colUsersForProject


    Private mID As Long
    ''' <summary>
    ''' Primary index keyed by globalID, so every ordered walk (Save, ToString, NextUser, index
    ''' access) follows ID order rather than name order.
    ''' </summary>
    Private mUsers As New SortedList(Of String, cUserForProject)
    ''' <summary>
    ''' SortedList.Values is a live view, so this list always reflects mUsers without copying; it
    ''' must be rebound whenever mUsers is replaced, as DeleteUsers does.
    ''' </summary>
    Private mUserList As IList(Of cUserForProject) = mUsers.Values
    ''' <summary>
    ''' Secondary index keyed by Name; Add, Remove, RenameUser and RemoveUserWithName keep it
    ''' holding exactly the same objects as mUsers.
    ''' </summary>
    Private mUserNames As New SortedList(Of String, cUserForProject)
    Private mUserNameList As IList(Of cUserForProject) = mUserNames.Values

    ''' <summary>
    ''' Version read by Load; it decides whether the old length field and the end marker are present
    ''' in the stream.
    ''' </summary>
    Private mDalreliaVersionNumber As Version


    ''' <summary>
    ''' Only Load sets this. Without it (a new project's users, the login list) Remove has no bands
    ''' or owner to check.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject

    <NonSerialized()> _
    Private mFillBrush As New SolidBrush(Color.Blue)
#Region " Output Properties"

    ''' <summary>
    ''' Writes the record-type byte, the running application's version, an Int32 count, each user's
    ''' own record and then an Int32 end marker; the first user that fails to save stops the write
    ''' and gives False.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean

        Try
            pBF.Write(CByte(eRecordType.recUserForProjectCollection))
            SaveVersionNumber(pBF, My.Application.Info.Version)

            If mUsers.Count > 0 Then
                pBF.Write(mUsers.Count)

                For Each User As cUserForProject In mUserList
                    If Not User.Save(pBF) Then
                        Return False
                    End If
                Next
            Else
                pBF.Write(0)
            End If
            pBF.Write(CInt(eEndRecordType.recUserForProjectCollection))

            Return True
        Catch ex As Exception
            MsgBox("Error Saving Users for Project:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Reads the layout Save writes, adjusted by version: for a project file whose build is 120, no
    ''' version is read here, 120 is above 116 so no Int64 length is read, and 120 is below 126 so
    ''' no end marker is expected.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Dim lUserCount As Integer
        Dim lRecordLen As Long
        Try
            mProject = pProject
            Dim lRecordType As Byte = pBF.ReadByte 'should be 61
            If lRecordType <> eRecordType.recUserForProjectCollection Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Users - Invalid Record")
                Return False
            End If
            ' Without a project, for example when reading a standalone users file, the stream is
            ' assumed always to carry its own version.
            If pProject Is Nothing Then
                mDalreliaVersionNumber = LoadVersionNumber(pBF)
            Else
                ' Project files from build 132 on store a version in this record; older ones
                ' inherit the project file's version.
                If pProject.sLoadFileVersion.Build >= 132 Then
                    mDalreliaVersionNumber = LoadVersionNumber(pBF)
                Else
                    mDalreliaVersionNumber = pProject.sLoadFileVersion
                End If
            End If
            If mDalreliaVersionNumber.Build <= 116 Then
                ' Builds up to 116 wrote a record length; it is read only to move past it.
                lRecordLen = pBF.ReadInt64
            End If

            lUserCount = pBF.ReadInt32
            If lUserCount > 0 Then
                For i As Integer = 1 To lUserCount
                    Dim lUser As New cUserForProject
                    ' Users are added as they are read, so on a failing record the users before it
                    ' stay in the collection.
                    If lUser.Load(pProject, pBF) Then
                        Add(lUser)
                    Else
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Users - Invalid User Record")
                        Return False
                    End If
                Next
            End If
            ' Only from build 126 on does the record end with a marker, and a wrong marker is
            ' reported as a read error.
            If mDalreliaVersionNumber.Build >= 126 Then
                Dim lEndRecord As Integer = pBF.ReadInt32
                If lEndRecord = eEndRecordType.recUserForProjectCollection Then Return True
                MsgBox("Error Reading User for Project Collection Record")
                Return False
            End If
            Return True
        Catch ex As Exception

            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load colUsers - " & ex.Message)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Returns the path written, or "" on any failure. With no name given, it writes
    ''' DalreliaUsers.cuf in the default project folder under My Documents.
    ''' </summary>
    Public Function SaveUsersToFile(Optional ByVal pFileName As String = "") As String
        Dim BF As BinaryWriter
        Dim fs As FileStream = Nothing
        Dim UsersFile As String
        Try
            ' An empty name selects the default folder under My Documents; File.Create then
            ' overwrites any existing file there.
            If pFileName = "" Then
                Dim ProjectDir As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                CheckFilePathCheckError(ProjectDir)
                UsersFile = ProjectDir & "\" & "DalreliaUsers.cuf"
            Else
                UsersFile = pFileName
            End If

            fs = File.Create(UsersFile)
            BF = New BinaryWriter(fs)

            ' Save has already written part of the file when it fails, so a truncated file may
            ' remain even though "" is returned.
            If Not Save(BF) Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Users - Invalid User Record")
                fs.Close()
                Return ""
            End If
            fs.Close()

            Return UsersFile
        Catch ex As Exception
            Debug.Print("Unable to Save Users to File: " & ex.Message)
            MsgBox("Unable to Save Users to File:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            If fs IsNot Nothing Then fs.Close()

        End Try
        Return ""
    End Function

    Public Sub LoadUsersFromFile(ByVal pProject As cDalreliaProject, Optional ByVal pFileName As String = "")
        Dim br As BinaryReader
        Dim fs As FileStream = Nothing
        Dim UsersFile As String
        Try
            ' With no name, the My Documents copy is preferred and the copy next to the
            ' application is the fallback.
            If pFileName = "" Then
                UsersFile = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & My.Settings.DalreliaProjectDefaultDirectory & "\" & "DalreliaUsers.cuf"
                If Not File.Exists(UsersFile) Then 'Database has not yet been installed
                    UsersFile = My.Application.Info.DirectoryPath & "\" & "DalreliaUsers.cuf"
                End If
            Else
                UsersFile = pFileName
                If Not File.Exists(UsersFile) Then
                    MsgBox("File Not Found: " & vbCrLf & UsersFile, MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If

            ' Open errors are only printed to the debug output, so a caller cannot tell a missing
            ' file from an empty user list.
            fs = File.OpenRead(UsersFile)
        Catch ex As Exception
            Debug.Print("colUsersForProject:LoadDefaultUsers-OpenRead: " & ex.Message)
            If fs IsNot Nothing Then fs.Close()
            Exit Sub
        End Try
        br = New BinaryReader(fs)
        Try
            ' A failed Load is only logged; users read before the failure are kept.
            If Not Load(pProject, br) Then
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project Users - Invalid User Record")

            End If
            fs.Close()
        Catch ex As Exception
            Debug.Print("colUsersForProject:LoadDefaultUsers-Load: " & ex.Message)
            If fs IsNot Nothing Then fs.Close()

        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Matches each Guid through its ToString form against the ID keys, so only IDs stored in that
    ''' same text form are found; unknown IDs are skipped. The result holds the same user objects,
    ''' not copies, and has no project set.
    ''' </summary>
    Public Function UsersWithID(ByVal pUserNumbers() As Guid) As colUsersForProject

        Dim lUser As cUserForProject
        Dim lUsers As New colUsersForProject
        For Each lUserNumber As Guid In pUserNumbers
            lUser = Item(lUserNumber.ToString)
            If Not lUser Is Nothing Then
                lUsers.Add(lUser)
            Else
                Debug.Print("Error---> Unable to get User with ID:{0}", lUserNumber.ToString)
            End If
        Next

        Return lUsers
    End Function
#Region "Project Level Subroutines and Functions"
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Each user is copied through its own Clone, so edits to the copy do not reach this
    ''' collection; the copy has no project, so its Remove skips the band and owner checks.
    ''' </summary>
    Public Function Clone() As colUsersForProject
        Dim lUsers As New colUsersForProject
        For Each lUser As cUserForProject In mUserList
            Dim lClonedUser As cUserForProject = lUser.Clone

            lUsers.Add(lClonedUser)
        Next

        Return lUsers
    End Function
    ''' <summary>
    ''' Lays the names out on one line at pY from left to right, advancing x by each measured width,
    ''' with a comma after every name but the last. The caller's brush is cloned so changing its
    ''' colour to black leaves the caller's brush untouched.
    ''' </summary>
    Public Sub DrawNames(ByVal pG As Graphics, ByVal pX As Single, ByVal pY As Single, ByVal pFont As Font, ByVal pBrush As SolidBrush)
        Dim lCount As Integer = 1
        Dim lTotal As Integer = mUsers.Count
        Dim lName As String
        Dim x As Single = pX
        Dim lBrush As SolidBrush = pBrush.Clone
        Dim lSize As SizeF

        For Each lUser As cUserForProject In mUserList
            lName = lUser.ToString
            If lCount < lTotal Then lName &= ","

            lSize = pG.MeasureString(lName, pFont)
            lBrush.Color = Color.Black
            pG.DrawString(lName, pFont, lBrush, x, pY)

            If lCount < lTotal Then
                lCount += 1
                x += lSize.Width
            End If

        Next
        lBrush.Dispose()

    End Sub
#End Region

#Region "Collection Properties"
    Public ReadOnly Property ID() As Long
        Get
            Return mID
        End Get
    End Property

    Public Sub AddUserList(ByVal pUserList As IList(Of cUserForProject))
        If pUserList Is Nothing Then Exit Sub
        For Each mUser As cUserForProject In pUserList
            Add(mUser)
        Next

    End Sub
    ''' <summary>
    ''' Returns how many users were passed in, not how many were added, since a single Add can fail
    ''' and return Guid.Empty.
    ''' </summary>
    Public Function Add(ByVal pUsers As colUsersForProject) As Long
        Dim lCount As Integer
        If pUsers Is Nothing Then Return 0
        For Each lUser As cUserForProject In pUsers.UserList
            lCount += 1
            Add(lUser)
        Next
        Return lCount
    End Function

    ''' <summary>
    ''' A user whose globalID is already present replaces the stored one, and a different user
    ''' holding the same name is removed first; either removal can be refused by Remove, which gives
    ''' Guid.Empty and leaves the user out.
    ''' </summary>
    Public Function Add(ByRef Value As cUserForProject) As Guid
        Try
            With Value
                If mUsers.ContainsKey(.globalID) Then
                    If Not Remove(Value) Then
                        Debug.Print("Tried to Delete Assigned User")
                        Return Guid.Empty
                    End If
                End If
                ' An empty Guid ID is replaced by a new one before the user is keyed.
                If .globalID = Guid.Empty.ToString Then .gID = Guid.NewGuid

                If mUserNames.ContainsKey(.Name) Then
                    If Not Remove(mUserNames(.Name)) Then
                        Debug.Print("Tried to Delete Assigned User Name")
                        Return Guid.Empty
                    End If
                End If
                ' The blank-name default is applied after the name check, so a second blank-named
                ' user meets an existing "New User" key, the add throws and Guid.Empty is
                ' returned.
                If .Name = "" Then .Name = "New User"
                mUsers.Add(.globalID, Value)
                mUserNames.Add(.Name, Value)
            End With
        Catch ex As Exception
            Debug.Print("colUsersForProject:Add User:{0} Err:{1}", Value.globalID, ex.Message)
            Return Guid.Empty
        End Try
        Return Value.gID

    End Function

    Public ReadOnly Property Count() As Integer
        Get
            Return mUsers.Count

        End Get
    End Property

    ''' <summary>
    ''' The band and owner checks run only when Load has set a project. The stored entry is looked
    ''' up by ID, and its name is removed from the name index, so both indexes lose the same user;
    ''' an ID that is not present gives False.
    ''' </summary>
    Public Function Remove(ByVal Value As cUserForProject, Optional ByVal CheckForAssignments As Boolean = False) As Boolean
        Try


            Dim lUser As cUserForProject = Nothing

            If mProject IsNot Nothing AndAlso mProject.Bands.UserIsAssignedToBand(Value) Then
                MsgBox("User is Assigned to Band - Cannot Delete: " & vbCrLf & Value.Name & "  GUID: " & Value.globalID, MsgBoxStyle.Information)
                Return False
            End If

            If mProject IsNot Nothing AndAlso Value.Equals(mProject.ProjectOwnerUser) Then
                MsgBox("User is Project Owner - Cannot Delete: " & vbCrLf & Value.Name & "  GUID: " & Value.globalID, MsgBoxStyle.Information)
                Return False
            End If
            If mUsers.TryGetValue(Value.globalID, lUser) Then
                mUsers.Remove(lUser.globalID)
                mUserNames.Remove(lUser.Name)
                Return True
            End If
        Catch ex As Exception
            Debug.Print("colUsersForProject:Remove: " & ex.Message)
            Return False
        End Try
        Return False

    End Function

    ''' <summary>
    ''' Gives pUser a new name, keeping the name index in step. False when another user has the
    ''' name already.
    ''' </summary>
    Public Function RenameUser(ByVal pUser As cUserForProject, ByVal pNewName As String) As Boolean
        ' The duplicate check comes before the old name is removed, so a refused rename leaves the
        ' name index unchanged; the ID index is keyed by globalID and needs no update.
        If pUser.Name = pNewName Then Return True
        If mUserNames.ContainsKey(pNewName) Then Return False
        If mUserNames.ContainsKey(pUser.Name) Then mUserNames.Remove(pUser.Name)
        pUser.Name = pNewName
        mUserNames.Add(pNewName, pUser)
        Return True
    End Function

    ''' <summary>
    ''' Looks the user up by name, refuses if a band uses them, then removes the name key and the ID
    ''' key together; an unknown name gives False.
    ''' </summary>
    Public Function RemoveUserWithName(ByVal pName As String) As Boolean
        Try
            Dim lUser As cUserForProject = UserWithName(pName)
            If lUser IsNot Nothing Then
                If mProject.Bands.UserIsAssignedToBand(lUser) Then
                    MsgBox("User is Assigned to Band - Cannot Delete: " & vbCrLf & lUser.Name & "  GUID: " & lUser.globalID, MsgBoxStyle.Information)
                    Return False
                End If
                mUserNames.Remove(pName)
                mUsers.Remove(lUser.globalID)
                Return True
            End If
            Return False
        Catch ex As Exception
            Debug.Print("colUsersForProject:RemoveUserWithName: " & ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Default property indexing the ID-ordered list; an out-of-range index is caught and gives
    ''' Nothing rather than an exception.
    ''' </summary>
    Default Public ReadOnly Property ItemWithZeroIndexOf(ByVal pZeroIndex As Integer) As cUserForProject
        Get
            Dim lUser As cUserForProject
            Try
                lUser = mUserList.Item(pZeroIndex)


            Catch ex As Exception
                Debug.Print("colUsers:ItemIndexOf: " & ex.Message)

                Return Nothing
            End Try
            Return lUser
        End Get
    End Property

    ''' <summary>
    ''' Returns the actual object in the collection if the key is present
    ''' </summary>
    Public ReadOnly Property Item(ByVal pKey As String) As cUserForProject
        Get
            Dim lUser As cUserForProject = Nothing
            If mUsers.TryGetValue(pKey, lUser) Then
                Return lUser
            End If

            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' SortedList.IndexOfKey gives -1 for an absent ID, and the exception raised for a Nothing user
    ''' is also turned into -1.
    ''' </summary>
    Public ReadOnly Property ZeroIndexOfItem(ByVal pUser As cUserForProject) As Long
        Get
            Dim lIndex As Integer
            Try
                lIndex = mUsers.IndexOfKey(pUser.globalID)
            Catch ex As Exception
                Debug.Print("colUsers:ZeroIndexOfItem: ", ex.Message)
                Return -1
            End Try
            Return lIndex
        End Get
    End Property
    Public ReadOnly Property UserWithName(ByVal pKey As String) As cUserForProject
        Get
            Dim lUser As cUserForProject = Nothing
            If pKey Is Nothing Then Return Nothing
            If mUserNames.TryGetValue(pKey, lUser) Then
                Return lUser
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Wraps around: with three users, the one at index 2 leads back to FirstUser. A user not in
    ''' the collection gets index -1, which is below Count - 1, so index 0 is returned.
    ''' </summary>
    Public ReadOnly Property NextUser(ByVal pUser As cUserForProject) As cUserForProject
        Get
            If mUsers.Count = 0 Then
                Return Nothing
            End If

            Dim lIndex As Long = ZeroIndexOfItem(pUser)

            If lIndex < mUsers.Count - 1 Then
                Return ItemWithZeroIndexOf(lIndex + 1)
            End If

            Return FirstUser

        End Get
    End Property

    ''' <summary>
    ''' Wraps the other way: index 0 leads to LastUser, and an absent user's -1 also falls through
    ''' to LastUser.
    ''' </summary>
    Public ReadOnly Property PrevUser(ByVal pUser As cUserForProject) As cUserForProject
        Get
            If mUsers.Count = 0 Then
                Return Nothing
            End If

            Dim lIndex As Long = ZeroIndexOfItem(pUser)
            If lIndex > 0 Then
                Return ItemWithZeroIndexOf(lIndex - 1)
            End If

            Return LastUser

        End Get
    End Property

    Public ReadOnly Property FirstUser() As cUserForProject
        Get
            If mUsers.Count = 0 Then
                Return Nothing
            End If

            Return mUserList(0)
        End Get
    End Property

    Public ReadOnly Property LastUser() As cUserForProject
        Get
            If mUsers.Count = 0 Then
                Return Nothing
            End If

            Return mUserList(mUsers.Count - 1)
        End Get
    End Property
    ''' <summary>
    ''' This is the live view itself, so callers see later adds and removes, and DeleteUsers
    ''' replaces it with a new view.
    ''' </summary>
    Public ReadOnly Property UserList() As IList(Of cUserForProject)
        Get
            Return mUserList
        End Get
    End Property
    ''' <summary>
    ''' Removes all users from the collection
    ''' </summary>
    Public Sub DeleteUsers()
        ' New lists are created instead of cleared, so the value views must be rebound here or
        ' they would keep showing the old users.
        mUsers = New SortedList(Of String, cUserForProject)
        mUserList = mUsers.Values
        mUserNames = New SortedList(Of String, cUserForProject)
        mUserNameList = mUserNames.Values
    End Sub

    ''' <summary>
    ''' Returns abbreviated string of user names with a max length of pMaxLen
    ''' </summary>
    ''' <param name="pMaxLen">Maximum number of characters in string</param>
    Public Function AssignedUserNames(Optional ByVal pMaxLen As Integer = 20) As String
        ' Example: with the default of 20 and a 25-character list, the first 17 characters are
        ' kept and "..." is appended, giving exactly 20.
        AssignedUserNames = ToString()
        If AssignedUserNames.Length > pMaxLen Then
            AssignedUserNames = AssignedUserNames.Remove(pMaxLen - 3)
            AssignedUserNames &= "..."
        End If
    End Function

    ''' <summary>
    ''' Returns array of all User Numbers in the collection
    ''' </summary>
    Public Function UserNumbers() As String()
        ' Gives Nothing rather than an empty array when there are no users; otherwise IDs are in
        ' sorted ID order.
        If mUsers.Count > 0 Then
            Dim lNumbers(mUsers.Count - 1) As String
            Dim i As Integer = 0
            For Each lUser As cUserForProject In mUserList
                lNumbers(i) = lUser.globalID
                i += 1
            Next
            Return lNumbers
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Joins each user's text with commas and no spaces, in ID order; with no users it gives an
    ''' empty string, which AssignedUserNames passes on unchanged.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim lUsers As String = ""
        Dim lFirst As Boolean = True

        For Each lUser As cUser In mUserList
            If lFirst Then
                lFirst = False
            Else
                lUsers &= ","
            End If
            lUsers &= lUser.ToString
        Next
        Return lUsers
    End Function
#End Region


End Class
