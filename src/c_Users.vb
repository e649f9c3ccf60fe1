Imports System.IO
#Region "User Code"


''' <summary>
''' Keeps the users assigned to one band in a SortedList keyed by the project user's GUID text.
''' Iteration, indexes, First/Last/Next/Prev and drawing all follow that key order, not the order
''' users were added. Save and Load stream the set through BinaryWriter and BinaryReader.
''' </summary>
<Serializable()> Public Class colUsersOfBand
    Private mID As Long
    ''' <summary>
    ''' The key is cUserForProject.globalID (Guid.ToString), or the ProjectUserGUID text for loaded
    ''' entries not yet linked. There is at most one entry per key.
    ''' </summary>
    Private mUsers As New SortedList(Of String, cUserOfBand)
    ''' <summary>
    ''' SortedList.Values is a live view, so this list tracks adds and removes on mUsers. It must be
    ''' taken again whenever mUsers is replaced, as DeleteUsers does.
    ''' </summary>
    Private mUserList As IList(Of cUserOfBand) = mUsers.Values
    Private mUserNumbers() As Guid
    <NonSerialized()> Private mFillBrush As SolidBrush = New SolidBrush(Color.Blue)

    ''' <summary>
    ''' Clears the same SortedList in place, so mUserList stays a valid view of it.
    ''' </summary>
    Public Sub Clear()
        mUsers.Clear()
    End Sub
    ''' <summary>
    ''' Looks up the project user by name and adds them with EditAll rights. Returns True whenever
    ''' the name is found, even if that user was already in the band; in that case the existing
    ''' entry and its role are kept. Returns False when no project user has that name.
    ''' </summary>
    Public Function AddUserWithName(ByVal pUsername As String, ByVal pProjectUsers As colUsersForProject) As Boolean
        Dim iProjUser As cUserForProject = pProjectUsers.UserWithName(pUsername)
        If iProjUser IsNot Nothing Then
            Dim lBandUser As New cUserOfBand(iProjUser, eUserRoles.EditAll)
            If Not mUsers.ContainsKey(iProjUser.globalID) Then mUsers.Add(iProjUser.globalID, lBandUser)
            Return True
        Else
            Return False

        End If

    End Function
    ''' <summary>
    ''' Writes a record-type byte, an Int32 count, one record per user and an Int32 end marker,
    ''' matching what Load reads. Returns False after showing a message box if a user record fails
    ''' or any write throws.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        Try

            pBF.Write(CByte(eRecordType.recUserOfBandCollection))
            ' Entries without a ProjectUser are left out of the count, and cUserOfBand.Save writes
            ' nothing for them, so count and records stay matched. For example, 3 entries with one
            ' unlinked give a count of 2 and 2 records.
            Dim lSaveCount As Integer = 0
            For Each iUser As cUserOfBand In mUserList
                If iUser.ProjectUser IsNot Nothing Then lSaveCount += 1
            Next
            If lSaveCount > 0 Then
                pBF.Write(lSaveCount)
                For Each iUser As cUserOfBand In mUserList
                    If Not iUser.Save(pBF) Then
                        Return False
                    End If
                Next
            Else
                ' An empty band still writes a zero count, so the reader knows to skip the record
                ' loop.
                pBF.Write(0)
            End If
            pBF.Write(CInt(eEndRecordType.recUserOfBandCollection))
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Users of Band:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads the layout written by Save and appends the records to whatever this collection already
    ''' holds. Records go in through Add while their ProjectUser is still Nothing, so they are keyed
    ''' by ProjectUserGUID, and a repeated or empty GUID is dropped without failing the load. Call
    ''' ResetCollectionsAfterLoad afterwards to link them. pProject must not be Nothing, or the
    ''' version check throws and the catch returns False.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Dim lCount As Integer
        Dim lItem As Integer
        Dim lTempUserofBand As cUserOfBand
        Dim lByte As Byte
        Try
            lByte = pBF.ReadByte

            ' A wrong leading byte means the stream is not at a band-user collection record, so it
            ' fails without reading further.
            If lByte = eRecordType.recUserOfBandCollection Then
                lCount = pBF.ReadInt32
                If lCount > 0 Then
                    ' Any bad user record stops the whole load with False, leaving the records
                    ' read before it already added.
                    For lItem = 1 To lCount
                        lTempUserofBand = New cUserOfBand
                        If lTempUserofBand.Load(pProject, pBF) Then
                            Add(lTempUserofBand)
                        Else
                            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Users - Invalid User Record")
                            Return False
                        End If
                    Next
                End If
                ' Files from builds before 126 have no end marker, so reading one there would
                ' consume bytes of the next record.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    Dim lEnd As Integer
                    lEnd = pBF.ReadInt32
                    If lEnd = eEndRecordType.recUserOfBandCollection Then
                        Return True
                    Else
                        MsgBox("Error Reading User of Band Collection Record")
                        Return False
                    End If
                Else
                    Return True
                End If

            Else
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Users - Invalid Record")

                Return False
            End If

        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load colUsers - " & ex.Message)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Links each loaded entry to its project user by GUID. It must run after Load and before code
    ''' that reads ProjectUser, such as UserNumbers or UserIsAssignedToBand.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProjectUsers As colUsersForProject)
        For Each iUser As cUserOfBand In mUserList
            iUser.ResetCollectionsAfterLoad(pProjectUsers)
        Next
    End Sub
    ''' <summary>
    ''' Builds a new collection holding the same cUserOfBand objects, not copies, for each GUID
    ''' found here. IDs not present are skipped with a debug print. Lookup uses Guid.ToString, the
    ''' same text form as globalID.
    ''' </summary>
    Public Function UsersWithID(ByVal pProjectUsers As colUsersForProject, ByVal pUserNumbers() As Guid) As colUsersOfBand
        Dim iColUsersOfBand As New colUsersOfBand
        Dim iUser As cUserOfBand
        For Each lGUID As Guid In pUserNumbers
            iUser = Item(lGUID.ToString)
            If iUser IsNot Nothing Then
                iColUsersOfBand.Add(iUser)
            Else
                Debug.Print("Error---> Unable to get User with ID:{0}", lGUID.ToString)
            End If
        Next
        Return iColUsersOfBand
    End Function
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Each entry is cloned, but the clones point to the same cUserForProject objects as the
    ''' originals.
    ''' </summary>
    Public Function Clone() As colUsersOfBand
        Dim lColUsers As New colUsersOfBand
        For Each iUser As cUserOfBand In mUserList
            lColUsers.Add(iUser.Clone)
        Next
        Return lColUsers
    End Function
    ''' <summary>
    ''' Walks every entry comparing GUID text, so each entry must have a ProjectUser set.
    ''' IsUserOfBand does the same check by key lookup and accepts a Nothing user.
    ''' </summary>
    Public Function UserIsAssignedToBand(ByVal pUserForProject As cUserForProject) As Boolean
        For Each iUser As cUserOfBand In mUserList
            If iUser.ProjectUser.globalID = pUserForProject.globalID Then Return True
        Next

        Return False
    End Function
    ''' <summary>
    ''' Draws the names left to right on one line starting at pX, each with a role suffix. Roles
    ''' outside the four listed get no suffix.
    ''' </summary>
    Public Sub DrawNames(ByVal pG As Graphics, ByVal pX As Single, ByVal pY As Single, ByVal pFont As Font, ByVal pBrush As SolidBrush)
        '-For Each User, Write Name
        Dim lIndex As Integer = 1
        Dim lLastIndex As Integer = mUsers.Count
        Dim lUser As cUserOfBand
        Dim lNameSize As SizeF
        Dim lText As String
        Dim lX As Single = pX
        ' Draws with a copy of the caller's brush and disposes that copy at the end, so the
        ' caller's brush is neither changed nor disposed here.
        Dim lBrush As SolidBrush = CType(pBrush.Clone, SolidBrush)

        For Each lUser In mUserList
            lText = lUser.ToString
            Select Case lUser.BandEditRole
                Case eUserRoles.EditAll
                    lText &= "(EA)"
                Case eUserRoles.EditAssigned
                    lText &= "(EB)"
                Case eUserRoles.ViewOnly
                    lText &= "(V)"
                Case eUserRoles.ViewCanCopy
                    lText &= "(VC)"
            End Select
            ' lIndex counts from 1, so every name but the last gets ", ". With two users "Ann"
            ' (EditAll) and "Bob" (ViewOnly), "Ann(EA), " is drawn at pX and "Bob(V)" at pX plus
            ' the measured width of "Ann(EA), ".
            If lIndex < lLastIndex Then lText &= ", "
            lNameSize = pG.MeasureString(lText, pFont)
            lBrush.Color = pBrush.Color
            pG.DrawString(lText, pFont, lBrush, lX, pY)
            If lIndex < lLastIndex Then
                lIndex += 1
                lX += lNameSize.Width
            End If
        Next
        lBrush.Dispose()

    End Sub
    Public ReadOnly Property ID() As Long
        Get
            Return mID

        End Get
    End Property

    ''' <summary>
    ''' For each user in pBandUsers, finds the entry here with the same project-user key. If one is
    ''' found, this collection's entry takes the role from pBandUsers and is flagged as assigned. If
    ''' not, the flag is set to False on pBandUsers's own entry. Each entry in pBandUsers must have
    ''' a ProjectUser.
    ''' </summary>
    Public Sub UpdateBandUsers(ByVal pBandUsers As colUsersOfBand)
        Dim lUserOfBand As cUserOfBand
        Dim lUserOfBandToRemove As cUserOfBand
        For Each lUserOfBand In pBandUsers.UserList
            lUserOfBandToRemove = Item(lUserOfBand.ProjectUser.globalID)
            If lUserOfBandToRemove IsNot Nothing Then
                lUserOfBandToRemove.BandEditRole = lUserOfBand.BandEditRole
                lUserOfBandToRemove.BandUserAssignedToBand = True
            Else
                lUserOfBand.BandUserAssignedToBand = False
            End If
        Next

    End Sub
    ''' <summary>
    ''' Gives every project user a band entry with their default role. Add replaces an entry with
    ''' the same key, so existing entries for those users are overwritten rather than duplicated.
    ''' </summary>
    Public Sub AddProjectUsers(ByVal pProjectUsers As colUsersForProject)
        '-Called to reset user data while loading old file versions with static userids
        If pProjectUsers Is Nothing Then Exit Sub
        Dim lUserOfBand As cUserOfBand
        Dim iProjUser As cUserForProject
        For Each cProjUser As cUserForProject In pProjectUsers.UserList
            iProjUser = cProjUser
            lUserOfBand = New cUserOfBand(cProjUser, iProjUser.DefaultUserRole)
            lUserOfBand.BandEditRole = iProjUser.DefaultUserRole
            Me.Add(lUserOfBand)
            iProjUser = Nothing
        Next
    End Sub
    Public Sub AddUserList(ByVal pUserList As IList(Of cUserOfBand))
        If pUserList Is Nothing Then Exit Sub
        For Each iUser As cUserOfBand In pUserList
            Me.Add(iUser)
        Next
    End Sub
    ''' <summary>
    ''' Returns how many entries were offered, which can be more than were added when some are
    ''' rejected.
    ''' </summary>
    Public Overloads Function Add(ByVal pUsers As colUsersOfBand) As Long
        If pUsers Is Nothing Then Return 0
        Dim cntr As Integer
        For Each iUser As cUserOfBand In pUsers.UserList
            cntr += 1
            Add(iUser)
        Next
        Return cntr
    End Function
    ''' <summary>
    ''' Keys a linked entry by ProjectUser.globalID and an unlinked one by its ProjectUserGUID text.
    ''' For a linked entry, an existing entry with the same key is replaced; for an unlinked one, a
    ''' duplicate is refused. Returns the key GUID on success and Guid.Empty when nothing was added.
    ''' </summary>
    Public Overloads Function Add(ByRef Value As cUserOfBand) As Guid
        If Value.ProjectUser Is Nothing Then
            If Value.ProjectUserGUID <> Guid.Empty Then
                If mUsers.ContainsKey(Value.ProjectUserGUID.ToString) Then
                    Return Guid.Empty
                Else
                    mUsers.Add(Value.ProjectUserGUID.ToString, Value)
                    Return Value.ProjectUserGUID
                End If
            Else
                Return Guid.Empty
            End If
        Else
            With Value.ProjectUser
                Try
                    If mUsers.ContainsKey(.globalID) Then
                        ' Remove drops whatever entry holds this key, so the Add below cannot hit
                        ' a duplicate-key exception.
                        Remove(Value)
                    End If
                    If .globalID = Guid.Empty.ToString Then
                        Debug.Print("colUsersOfBand:Add - Invalid Project User GUID")
                        Return Guid.Empty
                    End If
                    mUsers.Add(.globalID, Value)
                Catch ex As Exception
                    Debug.Print("colUsersOfBand:Add User:{0} Err:{1}", .globalID, ex.Message)
                    Return Guid.Empty
                End Try
                Return .gID
            End With
        End If
    End Function

    Public ReadOnly Property Count() As Integer
        Get
            Return mUsers.Count
        End Get
    End Property
    ''' <summary>
    ''' Removes by the value's project-user key, so it removes whatever entry sits under that key,
    ''' even a different object. Entries not linked to a ProjectUser are not removed here.
    ''' </summary>
    Public Sub Remove(ByVal Value As cUserOfBand)
        Try
            Dim lUser As cUserOfBand = Nothing
            With Value
                If Value.ProjectUser Is Nothing Then Exit Sub
                If mUsers.TryGetValue(.ProjectUser.globalID, lUser) Then
                    mUsers.Remove(.ProjectUser.globalID)
                End If
            End With
        Catch ex As Exception
            Debug.Print("colUsersOfBand:Remove: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This is the default property, so Me(i) in NextUser and PrevUser goes through it. An index
    ''' out of range yields Nothing instead of an exception.
    ''' </summary>
    Default Public ReadOnly Property ItemWithZeroIndexOf(ByVal pZeroIndex As Integer) As cUserOfBand
        Get
            Try
                Return mUserList(pZeroIndex)
            Catch ex As Exception
                Debug.Print("colUsers:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Returns Nothing when no entry has this GUID text.
    ''' </summary>
    Public ReadOnly Property Item(ByVal pGUIDKey As String) As cUserOfBand
        Get
            Dim lUser As cUserOfBand = Nothing
            If mUsers.TryGetValue(pGUIDKey, lUser) Then
                Return lUser
            Else
                Return Nothing
            End If

        End Get
    End Property
    ''' <summary>
    ''' Gives the position in key order, or -1 when the user is not linked or is not in the
    ''' collection.
    ''' </summary>
    Public ReadOnly Property ZeroIndexOfItem(ByVal pUser As cUserOfBand) As Long
        Get
            Try
                If pUser.ProjectUser Is Nothing Then Return -1
                Return mUsers.IndexOfKey(pUser.ProjectUser.globalID)
            Catch ex As Exception
                Debug.Print("colUsers:ZeroIndexOfItem: ", ex.Message)
                Return -1
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Wraps around. With 3 users, index 0 gives index 1 and index 2 gives FirstUser. A user not in
    ''' the collection (index -1) gives the first entry.
    ''' </summary>
    Public ReadOnly Property NextUser(ByVal pUser As cUserOfBand) As cUserOfBand
        Get
            If mUsers.Count = 0 Then Return Nothing
            Dim iIndex As Long = ZeroIndexOfItem(pUser)
            If iIndex < mUsers.Count - 1 Then
                Return Me(CInt(iIndex + 1))
            Else
                Return FirstUser
            End If
        End Get
    End Property

    ''' <summary>
    ''' Wraps the other way. Index 0, or a user not found (-1), gives LastUser.
    ''' </summary>
    Public ReadOnly Property PrevUser(ByVal pUser As cUserOfBand) As cUserOfBand
        Get
            If mUsers.Count = 0 Then Return Nothing
            Dim iIndex As Long = ZeroIndexOfItem(pUser)
            If iIndex > 0 Then
                Return Me(CInt(iIndex - 1))
            Else
                Return LastUser
            End If
        End Get
    End Property
    Public ReadOnly Property FirstUser() As cUserOfBand
        Get
            If mUsers.Count = 0 Then Return Nothing
            Return mUserList(0)
        End Get
    End Property
    Public ReadOnly Property LastUser() As cUserOfBand
        Get
            If mUsers.Count = 0 Then Return Nothing
            Return mUserList(mUsers.Count - 1)
        End Get
    End Property
    Public ReadOnly Property UserList() As IList(Of cUserOfBand)
        Get
            Return mUserList
        End Get
    End Property
    ''' <summary>
    ''' Replaces the list instead of clearing it, so any UserList reference taken earlier still
    ''' holds the old entries. mUserList is taken again from the new list so the view stays in step.
    ''' </summary>
    Public Sub DeleteUsers()
        mUsers = New SortedList(Of String, cUserOfBand)
        mUserList = mUsers.Values
    End Sub


    ''' <summary>
    ''' Truncates the comma-joined names so the result is at most pMaxLen long. For example, 25
    ''' characters with the default 20 keeps 17 and appends "...", giving 20.
    ''' </summary>
    Public Function AssignedUserNames(Optional ByVal pMaxLen As Integer = 20) As String
        Dim lText As String = ToString()
        If lText.Length > pMaxLen Then
            lText = lText.Remove(pMaxLen - 3)
            lText &= "..."
        End If
        Return lText
    End Function
    ''' <summary>
    ''' GUIDs come out in key order. An empty band returns Nothing, not an empty array, and every
    ''' entry must be linked to a ProjectUser.
    ''' </summary>
    Public Function UserNumbers() As Guid()
        If mUsers.Count > 0 Then
            Dim iIndex As Integer = 0
            Dim lIDs(mUsers.Count - 1) As Guid
            For Each iUser As cUserOfBand In mUserList
                lIDs(iIndex) = iUser.ProjectUser.gID
                iIndex += 1
            Next
            Return lIDs
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Joins the names with "," and no spaces, unlike DrawNames, which uses ", " and adds role
    ''' suffixes.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim lText As String = ""
        Dim lFirst As Boolean = True
        For Each iUser As cUserOfBand In mUserList
            If lFirst Then
                lFirst = False
            Else
                lText &= ","
            End If
            lText &= iUser.ToString
        Next

        Return lText
    End Function
    ''' <summary>
    ''' Only the flags are checked. Several entries may be flagged at once, and
    ''' UserThatHasBandCheckedOut then returns the first in key order.
    ''' </summary>
    Public Function HasBandCheckedOut() As Boolean
        For Each iUserOfBand As cUserOfBand In mUserList
            If iUserOfBand.HasBandCheckedOut Then Return True
        Next
        Return False
    End Function
    Public Function IsUserOfBand(ByVal pUser As cUserForProject) As Boolean
        If pUser Is Nothing Then Return False
        If mUsers.ContainsKey(pUser.globalID) Then
            Return True
        End If
        Return False
    End Function
    Public Function UserThatHasBandCheckedOut() As cUserOfBand
        For Each iUserOfBand As cUserOfBand In mUserList
            If iUserOfBand.HasBandCheckedOut Then Return iUserOfBand
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Sets only this user's flag; other entries that already have the band checked out are neither
    ''' checked nor cleared. A user not in the band gets a message box and False.
    ''' </summary>
    Public Function CheckOutBand(ByVal pUserOfProject As cUserForProject) As Boolean
        Dim iUser As cUserOfBand = Item(pUserOfProject.globalID)
        If iUser IsNot Nothing Then
            iUser.HasBandCheckedOut = True
            Return True
        Else
            MsgBox("User Not Authorized: " & pUserOfProject.Name & vbCrLf & "Unable to Check out Band", MsgBoxStyle.Information)
            Return False
        End If
    End Function
    Public Function CheckInBand(ByVal pUserOfProject As cUserForProject) As Boolean
        Dim iUser As cUserOfBand = Item(pUserOfProject.globalID)
        If iUser IsNot Nothing Then
            iUser.HasBandCheckedOut = False
            Return True
        Else
            MsgBox("User Not Authorized: " & pUserOfProject.Name & vbCrLf & "Unable to Check in Band", MsgBoxStyle.Information)
            Return False
        End If
    End Function

End Class
<Serializable()> Partial Public MustInherit Class cUser
    ''' <summary>
    ''' Each instance starts with a fresh GUID, which Load and the gID setter replace. Collections
    ''' key users by its text at the time they are added, so changing gID afterwards does not move
    ''' an existing entry.
    ''' </summary>
    Private mGUID As Guid = Guid.NewGuid
    Protected mName As String
    Protected mPassword As String
    Protected mUsesPassword As Boolean
    Protected mDefaultUserRole As eUserRoles
    Private mModifiedByUser As Boolean

    Public MustOverride Function Save(ByVal pBF As BinaryWriter) As Boolean

    Public MustOverride Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean

    Public Sub DrawName(ByVal pG As Graphics, ByVal pText As String, ByVal pX As Single, ByVal pY As Single, ByVal pFont As Font, ByVal pBrush As SolidBrush)
        pG.DrawString(pText, pFont, pBrush, pX, pY)
    End Sub


    ''' <summary>
    ''' Fields are written in the order LoadBase reads them: record byte, 16 GUID bytes, name,
    ''' password, password flag, role as one byte, then the Int32 end marker. There is no Try here,
    ''' so a write error reaches the caller as an exception.
    ''' </summary>
    Protected Function SaveBase(ByVal pBF As BinaryWriter) As Boolean
        With pBF
            .Write(CByte(eRecordType.recUserForProject))
            .Write(mGUID.ToByteArray)
            SaveString(pBF, mName)
            SaveString(pBF, mPassword)
            .Write(mUsesPassword)
            .Write(CByte(mDefaultUserRole))
            .Write(CInt(eEndRecordType.recUserForProject))
            Return True
        End With
    End Function
    ''' <summary>
    ''' Reads the fields written by SaveBase, in the same order. The 1059 trailer is read for files
    ''' from build 126 on, and always when no project is given (a users file). Returns False on a
    ''' wrong leading byte, a wrong trailer or any read error.
    ''' </summary>
    Protected Function LoadBase(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Dim lByte As Byte
        Try
            With pBF
                lByte = .ReadByte
                If lByte <> eRecordType.recUserForProject Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load User - Invalid Record")
                    Return False
                End If
                ' Reads the 16 bytes that Guid.ToByteArray produced in SaveBase.
                mGUID = New Guid(.ReadBytes(16))
                mName = LoadString(pBF)
                mPassword = LoadString(pBF)
                mUsesPassword = .ReadBoolean
                mDefaultUserRole = CType(.ReadByte, eUserRoles)
                ' A Nothing project means no file version is known, so the end marker is always
                ' expected.
                If pProject Is Nothing OrElse pProject.sLoadFileVersion.Build >= 126 Then
                    If .ReadInt32 <> eEndRecordType.recUserForProject Then
                        MsgBox("Error Reading User Record")
                        Return False
                    End If
                End If
                Return True
            End With
        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cUser - " & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Global ID To be used to Identify This User
    ''' </summary>
    Public Property gID() As Guid
        Get
            Return mGUID
        End Get
        Set(ByVal pGUID As Guid)
            mGUID = pGUID
        End Set
    End Property
    Public ReadOnly Property globalID() As String
        Get
            Return mGUID.ToString
        End Get
    End Property
    Public Property ModifiedByUser() As Boolean
        Get
            Return mModifiedByUser
        End Get
        Set(ByVal value As Boolean)
            mModifiedByUser = value
        End Set
    End Property
    Public Property DefaultUserRole() As eUserRoles
        Get
            Return mDefaultUserRole
        End Get
        Set(ByVal value As eUserRoles)
            mDefaultUserRole = value
        End Set
    End Property
    ''' <summary>
    ''' Any value outside the four roles shows as "View Only".
    ''' </summary>
    Public ReadOnly Property DefaultUserRoleString() As String
        Get
            Select Case mDefaultUserRole
                Case eUserRoles.ViewOnly
                    Return "View Only"
                Case eUserRoles.ViewCanCopy
                    Return "View Only - Can Copy"
                Case eUserRoles.EditAssigned
                    Return "Edit Assigned Bands"
                Case eUserRoles.EditAll
                    Return "Edit All - Project Manager"
                Case Else
                    Return "View Only"
            End Select
        End Get
    End Property

End Class
'-Only Used for one Instance of The Program to keep track of other app users
<Serializable()> Public Class cUserForProject
    Inherits cUser

    ''' <summary>
    ''' Replaces the GUID from the field initializer with another new one and starts with the name
    ''' "New User".
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mName = "New User"
        gID = Guid.NewGuid
    End Sub

    Public Sub New(ByVal pDefaultUserRole As eUserRoles)
        mDefaultUserRole = pDefaultUserRole
        gID = Guid.NewGuid
        mName = "New User "
    End Sub
    ''' <summary>
    ''' The copy keeps the same gID, so it has the same key as the original in any users collection.
    ''' </summary>
    Public Function Clone() As cUserForProject
        Dim lUser As New cUserForProject
        With lUser
            .Name = mName
            .gID = gID
            .mPassword = mPassword
            .mUsesPassword = mUsesPassword
            .DefaultUserRole = mDefaultUserRole
        End With
        Return lUser
    End Function

    ''' <summary>
    ''' SaveBase either returns True or throws, so a write error propagates from here rather than
    ''' producing False.
    ''' </summary>
    Public Overrides Function Save(ByVal pBF As BinaryWriter) As Boolean
        With pBF
            If MyBase.SaveBase(pBF) Then
                Return True
            Else
                pBF = Nothing
            End If
        End With
    End Function
    ''' <summary>
    ''' LoadBase catches its own read errors and reports them as False.
    ''' </summary>
    Public Overrides Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        With pBF
            If MyBase.LoadBase(pProject, pBF) Then
                Return True
            Else
                pBF = Nothing
                Return False
            End If
        End With
    End Function
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal pName As String)
            If mName <> pName Then
                mName = pName
            End If
        End Set
    End Property
    Public Property Password() As String
        Get
            Return mPassword
        End Get
        Set(ByVal pPassword As String)
            mPassword = pPassword
        End Set
    End Property
    Public Property UsesPassword() As Boolean
        Get
            Return mUsesPassword
        End Get
        Set(ByVal pUsesPassword As Boolean)
            mUsesPassword = pUsesPassword
        End Set
    End Property
    Public Overrides Function ToString() As String
        Return mName
    End Function
End Class
<Serializable()> Partial Public Class cUserOfBand

    ''' <summary>
    ''' Live link to the project user. It is Nothing after Load until ResetCollectionsAfterLoad sets
    ''' it.
    ''' </summary>
    Public ProjectUser As cUserForProject
    Public BandEditRole As eUserRoles
    Public BandUserAssignedToBand As Boolean
    ''' <summary>
    ''' Set by Load or copied by Clone. colUsersOfBand.Add uses it as the key while ProjectUser is
    ''' Nothing.
    ''' </summary>
    Public ProjectUserGUID As Guid
    Public HasBandCheckedOut As Boolean

    Public Sub New()

    End Sub
    Public Sub New(ByVal pProjectUser As cUserForProject, ByVal pBandEditRole As eUserRoles)
        ProjectUser = pProjectUser
        BandEditRole = pBandEditRole
    End Sub
    ''' <summary>
    ''' The copy shares the same ProjectUser object. BandUserAssignedToBand is not copied, so it
    ''' starts as False.
    ''' </summary>
    Public Function Clone() As cUserOfBand
        Dim lUser As New cUserOfBand
        With lUser
            .ProjectUser = ProjectUser
            .BandEditRole = BandEditRole
            .ProjectUserGUID = ProjectUserGUID
            .HasBandCheckedOut = HasBandCheckedOut
        End With
        Return lUser
    End Function
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        Try
            ' An unlinked entry writes nothing and counts as success, matching the
            ' colUsersOfBand.Save count that leaves it out.
            If ProjectUser Is Nothing Then
                Debug.Print("cUserOfBand:Save - Null Project User")
                Return True
            End If
            With pBF
                .Write(CByte(eRecordType.recUserOfBand))
                .Write(ProjectUser.gID.ToByteArray)
                ' The role is written as an Int32 here, while cUser.SaveBase writes the default
                ' role as a single byte.
                .Write(CInt(BandEditRole))
                .Write(HasBandCheckedOut)
                .Write(CInt(eEndRecordType.recUserOfBand))
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving User of Band:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads one record written by Save. Only the project user's GUID is read; ResetCollectionsAfterLoad
    ''' finds the user. The 1061 trailer is read for files from build 126 on.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Dim lByte As Byte
        Try
            With pBF
                lByte = .ReadByte
                If lByte <> eRecordType.recUserOfBand Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load User of Band - Invalid Record")
                    Return False
                End If
                ProjectUserGUID = New Guid(.ReadBytes(16))
                BandEditRole = CType(.ReadInt32, eUserRoles)
                HasBandCheckedOut = .ReadBoolean
                If pProject.sLoadFileVersion.Build >= 126 Then
                    If .ReadInt32 <> eEndRecordType.recUserOfBand Then
                        MsgBox("Error Reading User of Band Record")
                        Return False
                    End If
                End If
                Return True
            End With
        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cUserOfBand - " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' pProjectUsers.Item decides what a GUID with no matching project user gives. An empty GUID
    ''' gets a placeholder user named "UnKnown User", whose gID is set back to the empty GUID.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProjectUsers As colUsersForProject)
        If ProjectUserGUID <> Guid.Empty Then
            ProjectUser = pProjectUsers.Item(ProjectUserGUID.ToString)
        Else
            ProjectUser = New cUserForProject
            ProjectUser.Name = "UnKnown User"
            ProjectUser.gID = ProjectUserGUID
        End If
    End Sub

    ''' <summary>
    ''' Any value outside the four roles shows as "View Only".
    ''' </summary>
    Public ReadOnly Property BandUserRoleString() As String
        Get
            Select Case BandEditRole
                Case eUserRoles.ViewOnly
                    Return "View Only"
                Case eUserRoles.ViewCanCopy
                    Return "View Only - Can Copy"
                Case eUserRoles.EditAssigned
                    Return "Edit Assigned Bands"
                Case eUserRoles.EditAll
                    Return "Edit All - Project Manager"
                Case Else
                    Return "View Only"
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Takes the name from the linked project user, so an entry still waiting for
    ''' ResetCollectionsAfterLoad shows "UnNamed User".
    ''' </summary>
    Public Overrides Function ToString() As String
        If ProjectUser IsNot Nothing Then
            Return ProjectUser.Name
        Else
            Return "UnNamed User"
        End If
    End Function

End Class
#End Region
