' Holds a project's task-to-task links in two sorted lists that are kept in step: one is keyed by
' a predecessor:successor:counter string and the other by each link's global ID. A live view of
' the first list is what every loop in the class walks, in key order. Links enter through Add,
' which assigns a key and a GUID when either is missing. They leave through Remove, which touches
' only these lists, or Delete, which also detaches the link from its tasks. Save and Load write
' and read one framed binary record, and ResetCollectionsAfterLoad then resolves the stored IDs
' and drops self-links. CheckIn merges a user's checked-in copy into the master by matching global
' IDs, while Draw and UpdatePens push shared drawing settings onto cRelationship before each link
' draws itself.
Option Strict Off
Option Explicit On
Imports System.Drawing
Imports System.Drawing.Drawing2D
<System.Serializable()> _
Public Class colRelationships

    Private mID As Long
    ''' <summary>
    ''' Supplies the trailing number of generated keys. Add only ever increments it, and Save and
    ''' Load carry it, so a key made after reloading does not collide with one made before.
    ''' </summary>
    Private mMaxID As Long = 0 ' last relationship iD assigned for the project
    Private mClonedFromID As Long 'used for when the links are copied and are pasted 
    Private mName As String

    ''' <summary>
    ''' Not serialized, so OnDeserializing sets it from the global CasProj. Load, both Reset
    ''' methods, the Project setter and SetProperties all overwrite it with the project they are
    ''' given.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject
    <NonSerialized()> Public Shared sPixelsPerDay As Single
    <NonSerialized()> Public Shared sPixelsPerRow As Single

    ''' <summary>
    ''' This list and mRelationshipsGUID must hold the same relationships. Add inserts into both and
    ''' Remove deletes from both, so any new way of adding or removing a link has to do the same.
    ''' </summary>
    Private mRelationships As SortedList(Of String, cRelationship) = New SortedList(Of String, cRelationship)  ' indexed by predid-succid-LagUnits
    Private mRelationshipsGUID As SortedList(Of String, cRelationship) = New SortedList(Of String, cRelationship)  ' indexed by globalID
    ''' <summary>
    ''' SortedList.Values is a live view: this list reflects every later Add and Remove without
    ''' being reassigned, and it enumerates in key order rather than insertion order. Removing from
    ''' mRelationships while a For Each walks this list invalidates the enumerator, so the methods
    ''' below gather the links to drop first and remove them in a second loop.
    ''' </summary>
    Private mRelationsList As IList(Of cRelationship) = mRelationships.Values
    Private mChartStartDay As cCalendarDay
    Private mChartEndDay As cCalendarDay
    Private mChartWidth As Integer
    Private mChartHeight As Integer
    Private mChartRowHeight As Integer
    Private mPrintPageFirstRow As Integer  ' the first row to print on this page
    Private mPrintPageLastRow As Integer  ' the last row to print on this page
    Private mHighlightSelectedTaskLinks As Boolean

    <System.Runtime.Serialization.OnSerializing()> Private Sub OnSerializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, ";;;;;;>Serializing Links:" & mID.ToString & "-" & mName)
        End If


    End Sub

    <System.Runtime.Serialization.OnSerialized()> Private Sub OnSerialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, ";;;;;;<Serialized Links:" & mID.ToString & "-" & mName)
        End If
    End Sub

    ''' <summary>
    ''' mProject is excluded from serialization, so it is pointed back at the global project here,
    ''' before the serialized fields are restored.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserializing()> Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        mProject = CasProj
        If DebugLevel1 > 3 Then LogMessage(LogFileName, "....>OnDeserializing colRelationships")
    End Sub

    <System.Runtime.Serialization.OnDeserialized()> Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)

        If DebugLevel1 > 3 Then LogMessage(LogFileName, "....>OnDeserialized colRelationships:" & mID.ToString & "-" & mName)

    End Sub

    ''' <summary>
    ''' Record layout: a type byte, three Int64 values (ID, max key counter, cloned-from ID), the
    ''' name, the highlight flag, an Int32 count, that many relationship records, and an Int32 end
    ''' marker. Load reads the fields in exactly this order, so any change here must be matched
    ''' there.
    ''' </summary>
    Public Function Save(ByVal pBF As IO.BinaryWriter) As Boolean
        Dim lRel As cRelationship

        With pBF
            Try
                .Write(CByte(eRecordType.recLinkCollection))

                .Write(mID) : .Write(mMaxID) : .Write(mClonedFromID)
                SaveString(pBF, mName)
                .Write(mHighlightSelectedTaskLinks)
                ' Both branches write the count as an Int32, so Load can always read one. A count
                ' of zero means no relationship records follow.
                If mRelationships.Count > 0 Then
                    .Write(mRelationships.Count)
                    For Each lRel In mRelationsList
                        ' A failing relationship save returns False at once, so the end marker is
                        ' not written and the bytes already in the stream stay there.
                        If Not lRel.Save(pBF) Then Return False
                    Next lRel
                Else
                    .Write(0)
                End If
                ' The end marker lets Load confirm that the record's bytes were consumed exactly.
                .Write(CInt(eEndRecordType.recLinkCollection)) 'used for testing
                Return True
            Catch ex As Exception
                MsgBox("Error Saving Relationships:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
                Return False
            End Try
        End With
    End Function

    ''' <summary>
    ''' Returns False when the first byte is not the link-collection type, when any relationship
    ''' fails to load, or when a newer file's end marker does not match. Earlier fields stay
    ''' assigned in each of these cases.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As IO.BinaryReader) As Boolean

        Dim lCount As Integer
        Dim lRel As cRelationship
        Dim lRecordType As Byte

        With pBF
            mProject = pProject
            lRecordType = .ReadByte
            If lRecordType = eRecordType.recLinkCollection Then 'valid rec
                ' mMaxID is restored, so keys assigned after a load continue from the saved
                ' value.
                mID = .ReadInt64 : mMaxID = .ReadInt64 : mClonedFromID = .ReadInt64
                mName = LoadString(pBF)
                mHighlightSelectedTaskLinks = .ReadBoolean
                lCount = .ReadInt32
                If lCount > 0 Then
                    For Index As Integer = 1 To lCount
                        lRel = New cRelationship
                        ' Every stored relationship is read, so the stream stays aligned with the
                        ' next record. Only links whose predecessor and successor IDs are both
                        ' positive are added, so a link with either ID at 0 is read and discarded.
                        If lRel.Load(pProject, pBF) Then
                            If lRel.PredecessorID > 0 And lRel.SuccessorID > 0 Then Add(lRel)
                        Else
                            Return False
                        End If
                    Next Index
                End If
                ' Files from builds before 126 carry no end marker. Reading one from such a file
                ' would consume bytes that belong to the following record.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    Dim lDelimiter As Integer = .ReadInt32 'used for testing
                    If lDelimiter = eEndRecordType.recLinkCollection Then
                        Return True
                    Else
                        MsgBox("Error Reading Relationship Collection Record")
                        Return False
                    End If
                Else
                    Return True
                End If
            Else
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load colRelationships - Invalid Record")
                Return False
            End If
        End With
    End Function

    'populate the link fields with object identifiers instead of just the id number
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks _
                                         , ByVal pcolProperties As colProperties)
        Dim lRel As cRelationship
        ' Self-links are collected here and removed after the loop, because removing them inside
        ' the loop would break the enumeration of the live list. Constructing this collection also
        ' advances the project's collection counter.
        Dim lRelationshipsWithError As New colRelationships(mProject)
        mProject = pProject
        For Each lRel In mRelationsList
            ' A link whose predecessor and successor IDs are equal is never resolved. It is logged
            ' when logging is on and then dropped by the second loop.
            If lRel.PredecessorID = lRel.SuccessorID Then
                If DebugLevel1 > 0 Then LogMessageWithDateTime(LogFileName, ("Project:" & pProject.Name & "  Invalid Relationship to Itself:" & lRel.ID.ToString))
                lRelationshipsWithError.Add(lRel)
            Else
                lRel.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties)
            End If
        Next lRel
        For Each lRel In lRelationshipsWithError.RelationsList
            Me.Remove(lRel)
        Next lRel
    End Sub


    ''' <summary>
    ''' Same two-pass pass as ResetCollectionsAfterLoad, but the links are resolved against the
    ''' master project's rows. mProject becomes the master, and the log line names the master's
    ''' shadow project.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pMasterProject As cDalreliaProject, ByVal pMasterRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks _
                                               , ByVal pcolProperties As colProperties)
        Dim lRel As cRelationship
        Dim lRelationshipsWithError As New colRelationships(pMasterProject)
        mProject = pMasterProject
        For Each lRel In mRelationsList
            If lRel.PredecessorID = lRel.SuccessorID Then
                If DebugLevel1 > 0 Then LogMessageWithDateTime(LogFileName, ("Project:" & pMasterProject.mShadowProject.Name & "  Invalid Relationship to Itself:" & lRel.ID.ToString))
                lRelationshipsWithError.Add(lRel)
            Else
                lRel.ResetShadowCollectionsAfterLoad(pMasterProject, pMasterRows, pBands, pTasks, pcolProperties)
            End If
        Next lRel
        For Each lRel In lRelationshipsWithError.RelationsList
            Me.Remove(lRel)
        Next lRel
    End Sub

    ''' <summary>
    ''' Deletions come first, so the update pass finds only links that still exist in the master.
    ''' Additions rebuild new links from master tasks. The update pass then checks in each master
    ''' link whose global ID also appears in the checked-in copy.
    ''' </summary>
    Public Sub CheckIn(ByVal pProjectUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject)

        RemoveLinksDeletedByUser(pProjectUser, pMasterProject, pCheckInProject)
        AddLinksCreatedByUser(pProjectUser, pMasterProject, pCheckInProject)
        UpdateLinksModifiedByUser(pProjectUser, pMasterProject, pCheckInProject)

    End Sub
    Private Sub UpdateLinksModifiedByUser(ByVal pProjectUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject)
        ' The check-in itself happens inside LinksModifiedByUser, which updates each matching
        ' master link while it builds the collection it returns.
        Dim linksModified As colRelationships = LinksModifiedByUser(pProjectUser, pMasterProject, pCheckInProject)
    End Sub

    ''' <summary>
    ''' Walks the checked-in links and finds each one's master counterpart by global ID. Links that
    ''' are user-restricted are left untouched. A checked-in link with no master match is only
    ''' reported in debug output, so links created by the user are skipped here and handled by
    ''' AddLinksCreatedByUser.
    ''' </summary>
    Private Function LinksModifiedByUser(ByVal pUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject) As colRelationships
        ' loop thru the checked-in links and check each one in to the corresponding master project relationship
        Dim lModifiedLinks As New colRelationships(mProject)
        Dim lMasterProjectRelationship As cRelationship
        For Each lCheckInRelationship As cRelationship In pCheckInProject.Relationships.RelationsList  'get the corresponding relation
            lMasterProjectRelationship = Me.ItemByGUID(lCheckInRelationship.globalID)
            If lMasterProjectRelationship IsNot Nothing Then
                If lMasterProjectRelationship.UserRestricted = False Then
                    lMasterProjectRelationship.CheckIn(pMasterProject, lCheckInRelationship)
                    lModifiedLinks.Add(lMasterProjectRelationship)
                End If
            Else
                Debug.Print("colLinks:LinksModifiedByUser Error - Master Project Link Not Found:" & lCheckInRelationship.ID)
            End If
        Next

        Return lModifiedLinks
    End Function

    Private Sub AddLinksCreatedByUser(ByVal pProjectUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject)
        Dim lLinksCreatedByUser As colRelationships = LinksCreatedByUser(pProjectUser, pMasterProject, pCheckInProject.Relationships)
        If lLinksCreatedByUser.Count > 0 Then AddLinks(lLinksCreatedByUser, pMasterProject)
    End Sub

    ''' <summary>
    ''' The result holds the checked-in project's own relationship objects, not copies. AddLinks
    ''' later builds fresh master relationships from them, so these objects never enter the master
    ''' collection.
    ''' </summary>
    Private Function LinksCreatedByUser(ByVal pUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInLinks As colRelationships) As colRelationships
        '      return th links that were created by the user
        ' loop thru the link in the copy checking that each has a corresponding relationship in the project
        ' if not the relationship was created locally

        Dim lMasterProjectRelationship As cRelationship
        Dim lRelationsCreatedByUser As New colRelationships(mProject)
        Dim lCopiedRelationship As cRelationship
        For Each lCheckedInRelationship As cRelationship In pCheckInLinks.RelationsList  'get the corresponding relation
            lMasterProjectRelationship = ItemByGUID(lCheckedInRelationship.globalID)
            ' A checked-in link counts as new when its global ID is absent from this master
            ' collection and it is not user-restricted. For example, a link the user drew after
            ' checking out has a GUID the master has never seen.
            If lMasterProjectRelationship Is Nothing Then
                If Not lCheckedInRelationship.UserRestricted Then
                    lRelationsCreatedByUser.Add(lCheckedInRelationship)
                End If
            End If
        Next lCheckedInRelationship
        Return lRelationsCreatedByUser
    End Function

    Private Sub RemoveLinksDeletedByUser(ByVal pProjectUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject)
        'delete the links in the mast must be deleted prior to the tasks being deleted
        Dim lLinksDeletedByUser As colRelationships = LinksDeletedByUser(pProjectUser, pMasterProject, pCheckInProject.Relationships)
        If lLinksDeletedByUser.Count > 0 Then DeleteLinks(lLinksDeletedByUser, pMasterProject)
    End Sub
    ''' <summary>
    ''' Each link is looked up by global ID in this collection before Delete is called, so the list
    ''' passed in may hold objects from another collection. Entries with no match here are skipped
    ''' silently.
    ''' </summary>
    Public Sub DeleteLinks(ByVal pLinksToDelete As colRelationships, ByVal pProject As cDalreliaProject)
        For Each lMasterProjectRelationship As cRelationship In pLinksToDelete.RelationsList
            Dim lDeleteLinkFromUserMasterProject As cRelationship = ItemByGUID(lMasterProjectRelationship.globalID)
            If Not lDeleteLinkFromUserMasterProject Is Nothing Then
                Delete(lDeleteLinkFromUserMasterProject)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs the opposite way to LinksCreatedByUser. For example, if the master has links A, B and C
    ''' and the checked-in copy has only A and C, B is returned, unless B is user-restricted.
    ''' </summary>
    Private Function LinksDeletedByUser(ByVal pUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInLinks As colRelationships) As colRelationships
        '      return the link that were deleted by the user
        ' loop thru the links in the MASTER PROJECT and determine if each has a corresponding link in the copy
        ' if not the link was deleted by the user.
        ' the deleted link is returned for subsequent deletion.
        Dim lCheckedInRelationship As cRelationship
        Dim lDeletedLinks As New colRelationships(mProject)
        For Each lMasterProjectRelationship In mRelationsList
            lCheckedInRelationship = pCheckInLinks.ItemByGUID(lMasterProjectRelationship.globalID)
            If lCheckedInRelationship Is Nothing Then
                If Not lMasterProjectRelationship.UserRestricted Then lDeletedLinks.Add(lMasterProjectRelationship)  'copied to new deleted object
            End If
        Next
        Return lDeletedLinks
    End Function
    Public Sub ResetUserOffsets()
        For Each lLink In mRelationsList
            lLink.ResetUserOffsets()
        Next
    End Sub
    Public Property ClonedFromID() As Long
        Get
            Return mClonedFromID
        End Get
        Set(ByVal value As Long)
            mClonedFromID = value
        End Set
    End Property
    Public Sub ResetUserLinkLineOffsets()
        'used after pasting links
        For Each lLink In mRelationsList
            lLink.UserMidPtYOffsetPixels = 0
        Next
    End Sub

    ''' <summary>
    ''' Stores the filtered list built by CloneToCopiedLinksList in the global copied-links store,
    ''' so a later paste can find it.
    ''' </summary>
    Public Sub AddToCopiedLinksList(ByVal pTasks As colTasks)

        ' Add the links to the global hidden copy project
        '
        ' these are links that match the mappings for both their tasks

        MainModule.mCopiedLinks.Add(CloneToCopiedLinksList(pTasks))
    End Sub
    ''' <summary>
    ''' Keeps only links whose predecessor and successor both appear in pTasks. For example, with
    ''' tasks 4 and 9 selected, a 4→9 link is kept but a 4→12 link is not. The IDs come from each
    ''' link's key rather than from its task references.
    ''' </summary>
    Public Function CloneToCopiedLinksList(ByVal pTasks As colTasks) As cCopiedLinksList

        Dim lPredIDMap As New SortedList(Of Long, Long)
        Dim lPredIDList As IList(Of Long) = lPredIDMap.Values
        Dim lSuccIDMap As New SortedList(Of Long, Long)
        Dim lSuccIDList As IList(Of Long) = lSuccIDMap.Values
        Dim lPredTask As cTask
        Dim lSuccTask As cTask
        Dim lRel As cRelationship
        Dim lPredID As Long
        Dim lSuccID As Long

        Dim lCopiedLinksList As New cCopiedLinksList
        Try

            'loop thru the links in the copy and look in the link collection to find the relationship)
            For Each lRel In mRelationsList
                'look for the pred and succ are both in the list of selected tasks
                ' if one does not have a corresponding task, it is not included in the copy list
                lPredID = lRel.PredecessorIdFromLinkKey
                lPredTask = pTasks.Item(lPredID)
                If Not lPredTask Is Nothing Then
                    lSuccID = lRel.SuccessorIdFromLinkKey
                    lSuccTask = pTasks.Item(lSuccID)
                    If Not lSuccTask Is Nothing Then
                        lCopiedLinksList.Add(lRel)

                    End If
                End If
            Next

        Catch ex As Exception
            Debug.Print("Cloning Links: {0}", ex.Message)
        End Try
        Return lCopiedLinksList
    End Function
    ''' <summary>
    ''' Deletes links that cross this band's boundary: one end is in the band and the other end is
    ''' elsewhere. For example, with pBand 3, a link from band 3 to band 5 is deleted and a link
    ''' inside band 3 is kept. The deletions run after the loop, because deleting inside it would
    ''' break the enumeration.
    ''' </summary>
    Public Sub RemoveLinksExitingBand(ByVal pBand As cBand)
        Dim lLinksToDelete As New colRelationships(mProject)
        Dim lRelOrig As cRelationship
        For Each lRel In mRelationsList
            lRelOrig = lRel
            If lRel.Predecessor.Band.ID = pBand.ID Or lRel.Successor.Band.ID = pBand.ID Then
                If lRel.Predecessor.Band.ID <> lRel.Successor.Band.ID Then
                    Try
                        lLinksToDelete.Add(lRel)
                    Catch ex As Exception
                        Debug.Print("Cannot Create Link:{0}", lRel.ID)
                    End Try
                End If
            End If
            lRelOrig = Nothing
        Next

        'delete the rels
        For Each lRel In lLinksToDelete.RelationsList
            Me.Delete(lRel)
        Next
    End Sub

    Public Sub New()
        mID = 0
    End Sub
    ''' <summary>
    ''' Each collection built with a project takes the next value of that project's counter as its
    ''' ID, including the temporary collections created by the check-in and band methods.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        mProject = pProject
        mProject.sTotalLinkCollections += 1
        mID = mProject.sTotalLinkCollections
    End Sub

    ''' <summary>
    ''' Setting the project also re-points every contained relationship, so links and collection
    ''' always refer to the same project.
    ''' </summary>
    Public Property Project() As cDalreliaProject
        Get
            Return mProject
        End Get
        Set(ByVal Value As cDalreliaProject)
            mProject = Value
            For Each lRel In mRelationsList
                lRel.Project = Value
            Next
        End Set
    End Property
    ''' <summary>
    ''' Empties both lists without detaching links from their tasks, unlike DeleteAll. It also
    ''' resets the global circular-check duplicate counter.
    ''' </summary>
    Public Sub Clear()
        mRelationships.Clear()
        mRelationshipsGUID.Clear()
        sLinkIntegrityCircularCheckDuplicateCount = 0
    End Sub

    Public ReadOnly Property ID() As Long
        Get
            ID = mID
        End Get
    End Property

    Public Property Name() As String
        Get
            Name = mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property


    ''' <summary>
    ''' The relationship passed in is changed in place: it may receive a new key and a new GUID.
    ''' Returns the key, or an empty string when an insert throws.
    ''' </summary>
    Public Function Add(ByRef Value As cRelationship) As String

        Dim lRel As cRelationship = Value
        ' Tries keys until one is free. For example, with mMaxID at 5 and predecessor and
        ' successor ID strings 12 and 15, it tries 12:15:6, then 12:15:7 if 12:15:6 is taken.
        If lRel.ID = "" Then 'if the ID has not been previously assiged 
            Do
                mMaxID += 1
                lRel.ID = lRel.Predecessor.IDstr & ":" & lRel.Successor.IDstr & ":" & CStr(mMaxID)
            Loop While mRelationships.ContainsKey(lRel.ID)
        End If

        ' A relationship whose key already exists replaces the stored one, which is first removed
        ' from both lists.
        If mRelationships.ContainsKey(lRel.ID) Then
            Remove(mRelationships(lRel.ID))
        End If
        ' A link with an empty GUID gets a new one, so every stored link can be found by
        ' ItemByGUID.
        If lRel.gID.ToString = Guid.Empty.ToString Then
            lRel.gID = Guid.NewGuid
        End If
        Try
            ' The GUID list is filled first, so a duplicate global ID throws before the key list
            ' is touched.
            mRelationshipsGUID.Add(lRel.globalID, Value)
            mRelationships.Add(lRel.ID, Value)
        Catch ex As Exception
            Debug.Print("colRelationships:Add {0}: {1}", lRel.ID, ex.Message)
            Return "" 'ID Not found.
        End Try
        Return lRel.ID
    End Function
    ''' <summary>
    ''' Each link keeps its existing key, so a link whose key is already here replaces the stored
    ''' one rather than sitting beside it.
    ''' </summary>
    Public Sub AddCollection(ByVal pLinks As colRelationships)
        For Each lRel In pLinks.RelationsList
            Me.Add(lRel)
        Next
    End Sub


    Public ReadOnly Property RelationsList() As IList(Of cRelationship) ' IList
        Get
            Return mRelationsList
        End Get
    End Property


    Public ReadOnly Property Count() As Integer
        Get
            '       /* The count of items in the collection */
            Count = mRelationships.Count
        End Get
    End Property

    ''' <summary>
    ''' Touches only this collection's two lists. The link stays attached to its tasks; use Delete
    ''' to detach it as well.
    ''' </summary>
    Public Sub Remove(ByVal Value As cRelationship)
        ' removes the relationship from both the key and the globalID lists
        Try
            If mRelationships.ContainsKey(Value.ID) Then
                mRelationships.Remove(Value.ID)
            End If
            If mRelationshipsGUID.ContainsKey(Value.globalID) Then
                mRelationshipsGUID.Remove(Value.globalID)
            End If
        Catch ex As Exception
            Debug.Print("colRelationships:Remove: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Detaches the link from its predecessor and successor tasks, then drops it from both lists.
    ''' </summary>
    Public Sub Delete(ByVal Value As cRelationship)
        Value.DeleteFromPredAndSuccTasks()
        Remove(Value)
    End Sub
    Public Sub DeleteAll()
        ' ToList takes a snapshot, so removing from the live list during the loop cannot
        ' invalidate the enumeration.
        For Each lRel In mRelationsList.ToList()
            lRel.DeleteFromPredAndSuccTasks()
            Remove(lRel)
        Next
    End Sub
    Public Sub DeSelect()
        For Each lRel In mRelationsList
            lRel.Selected = False
        Next
    End Sub

    ''' <summary>
    ''' Unlike DeleteLinks, this removes the given objects by their own key and GUID, without first
    ''' looking them up here.
    ''' </summary>
    Public Sub DeleteList(ByVal Value As colRelationships)
        For Each lRel In Value.RelationsList
            lRel.DeleteFromPredAndSuccTasks()
            Remove(lRel)
        Next
    End Sub
    ''' <summary>
    ''' One-based: index 1 returns the first link in key order. An out-of-range index returns
    ''' Nothing instead of throwing.
    ''' </summary>
    Default Public ReadOnly Property ItemIndexOf(ByVal pIndex As Integer) As cRelationship 'used for in a loop when indexing thru the elements
        Get
            Dim lRel As cRelationship
            Try
                lRel = mRelationsList.Item(pIndex - 1)

            Catch ex As Exception
                Debug.Print("colRelationships:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
            Return lRel
        End Get
    End Property

    ''' <summary>
    ''' First and last are by key order, so they are the smallest and largest keys, not the oldest
    ''' and newest links.
    ''' </summary>
    Public ReadOnly Property FirstLink() As cRelationship
        Get
            Dim lRel As cRelationship

            If mRelationships.Count = 0 Then Return Nothing
            lRel = mRelationsList.Item(0)
            Return lRel
        End Get
    End Property

    Public ReadOnly Property LastLink() As cRelationship
        Get
            Dim lRel As cRelationship

            If mRelationships.Count = 0 Then Return Nothing
            lRel = mRelationsList.Item(mRelationships.Count - 1)
            Return lRel
        End Get
    End Property
    ''' <summary>
    ''' A duplicate means the same predecessor, successor and relation type. Lag is not compared, so
    ''' two links that differ only in lag count as duplicates.
    ''' </summary>
    Public Function IsDuplicateLink(ByVal pPredID As Long, ByVal pSuccID As Long, ByVal pLinkType As DalreliaGeneral.eRelationType) As Boolean
        For Each lRel In mRelationsList
            If pPredID = lRel.PredecessorID Then
                If pSuccID = lRel.Successor.ID Then
                    If pLinkType = lRel.RelationShipType Then Return True
                End If
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Returns the smallest free slack among all links, or 0 when the collection is empty. For
    ''' example, links with slacks 4, -2 and 7 give -2.
    ''' </summary>
    Public Function FreeSlackDays() As Long
        Dim lRel As cRelationship
        Dim lMinSlack As Long
        lRel = FirstLink
        If lRel Is Nothing Then
            Return 0
        Else
            lMinSlack = lRel.FreeSlackDays
            For Each lRel In mRelationsList
                If lRel.FreeSlackDays < lMinSlack Then lMinSlack = lRel.FreeSlackDays
            Next
            Return lMinSlack
        End If

    End Function
    ''' <summary>
    ''' Looks up by global ID through the second list. A missing GUID returns Nothing.
    ''' </summary>
    Public ReadOnly Property ItemByGUID(ByVal pGUID As String) As cRelationship
        Get
            Dim lRelationship As cRelationship = Nothing
            If mRelationshipsGUID.TryGetValue(pGUID, lRelationship) Then
                Return lRelationship
            End If
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property Item(ByVal pKey As String) As cRelationship
        '       Me.Item("Item Name") - will return the 'named' element
        '            key is a text string
        Get
            Dim lRelationship As cRelationship = Nothing
            If mRelationships.TryGetValue(pKey, lRelationship) Then
                Return lRelationship
            End If
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Returns only the first match in key order, although a task can succeed several links.
    ''' ItemByPredTaskID behaves the same way.
    ''' </summary>
    Public ReadOnly Property ItemBySuccTaskID(ByVal pTaskID As Long) As cRelationship
        Get

            For Each lr In mRelationsList
                If lr.Successor.ID = pTaskID Then Return lr
            Next
            Return Nothing

        End Get
    End Property
    Public ReadOnly Property ItemByPredTaskID(ByVal pTaskID As Long) As cRelationship
        Get

            For Each lr In mRelationsList
                If lr.Predecessor.ID = pTaskID Then Return lr
            Next
            Return Nothing

        End Get
    End Property
    ''' <summary>
    ''' Ignores link type, so when several links join the same pair of tasks, only the first in key
    ''' order is returned.
    ''' </summary>
    Public ReadOnly Property ItemByPredIdSuccId(ByVal pPredID As Long, ByVal pSuccID As Long) As cRelationship
        Get

            For Each lRel In mRelationsList
                If lRel.Predecessor.ID = pPredID And lRel.Successor.ID = pSuccID Then Return lRel
            Next
            Return Nothing

        End Get
    End Property

    Public Property HighlightSelectedTaskLinks() As Boolean
        Get
            HighlightSelectedTaskLinks = mHighlightSelectedTaskLinks
        End Get
        Set(ByVal Value As Boolean)
            mHighlightSelectedTaskLinks = Value
        End Set
    End Property

    Public Property PrintPageFirstRow() As Integer
        Get
            PrintPageFirstRow = mPrintPageFirstRow
        End Get
        Set(ByVal Value As Integer)
            mPrintPageFirstRow = Value
        End Set
    End Property
    Public Property PrintPageLastRow() As Integer
        Get
            PrintPageLastRow = mPrintPageLastRow
        End Get
        Set(ByVal Value As Integer)
            mPrintPageLastRow = Value
        End Set
    End Property

    ''' <summary>
    ''' Each link draws itself through Draw3. This method supplies the shared pens and a snapshot of
    ''' the project's display switches, and it decides how to react when a link fails.
    ''' </summary>
    Public Sub Draw(ByRef pG As System.Drawing.Graphics, ByVal pProjCal As cProjectSpan, ByVal pXscale As Single, ByVal pYscale As Single, ByVal pXoffset As Single _
                    , ByVal pYoffset As Single, ByVal pTaskLineEndRadiusPixels As Integer, ByVal pDisplayState As Integer, Optional ByVal pBandID As Long = 0)
        'Draw a connector between to boxes to indicate that a relationship exists.

        Dim Y As Single
        If sPrinting Then
            Y = pYoffset
        Else
            Y = pYoffset
        End If

        Try
            ' Pens are built lazily. If either shared pen is missing, the whole shared drawing
            ' state is rebuilt at the chart's current zoom before any link draws.
            If (cRelationship.sPenLinkLine Is Nothing) Or (cRelationship.sPenLinkHandle Is Nothing) Then
                UpdatePens(mProject.ProjChart.ZoomScale)
            End If
            With mProject
                ' The project's display switches are read once into locals, so every link in this
                ' pass draws with the same settings.
                Dim lChartStartDay As cCalendarDay = .mChartStartDay
                Dim lChartEndDay As cCalendarDay = .mChartEndDay
                Dim lProjDisplayCriticalPath As Boolean = .mDisplayCriticalPath
                Dim lProjDisplayLinksToEarlyStartTasks As Boolean = .mDisplayTasksAtEarlyStart
                Dim lProjDisplayLinksToLateStartTasks As Boolean = .mDisplayTasksAtLateStart
                Dim lProjDisplayLinksToCompletedTasks As Boolean = .mDisplayTaskCompleted
                Dim lProjDisplayNegFreeSlackHighLighted As Boolean = .mDisplayNegFreeSlackHighLighted
                Dim lProjDisplayHideBandSearchSelected As Boolean = .mDisplayHideBandSearchSelected
                Dim lProjDisplayHideBandSearchUnSelected As Boolean = .mDisplayHideBandSearchUnSelected
                Dim lProjDisplayHideTaskSearchSelected As Boolean = .mDisplayHideTaskSearchSelected
                Dim lProjDisplayHideTaskSearchUnSelected As Boolean = .mDisplayHideTaskSearchUnSelected
                Dim lProjDisplayLinksFSLimit As Integer = .mDisplayLinksFSLimit

                Dim lAbort As Boolean = False


                For Each lRel In mRelationsList
                    Try
                        lRel.Draw3(pG, pProjCal, pXscale, pYscale, pXoffset, Y, lChartStartDay _
                                                , lChartEndDay, pDisplayState, pBandID, pTaskLineEndRadiusPixels _
                                                , lProjDisplayCriticalPath, lProjDisplayLinksToEarlyStartTasks _
                                                , lProjDisplayLinksToLateStartTasks, lProjDisplayLinksToCompletedTasks _
                                                , lProjDisplayNegFreeSlackHighLighted, lProjDisplayHideBandSearchSelected _
                                                , lProjDisplayHideBandSearchUnSelected, lProjDisplayHideTaskSearchSelected _
                                                , lProjDisplayHideTaskSearchUnSelected, lProjDisplayLinksFSLimit)
                    Catch ex As Exception
                        ' Once the user answers Ignore, later failures in this pass are skipped
                        ' without a message. An Abort answer ends the pass; otherwise the loop
                        ' goes on to the next link.
                        If Not (lAbort) Then
                            Dim lUserResponse = MsgBox("Error in Relationship Draw - Pred:" & lRel.PredecessorID & " Succ:" & lRel.SuccessorID & vbCrLf & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question)
                            If lUserResponse = MsgBoxResult.Ignore Then lAbort = True
                            If lUserResponse = MsgBoxResult.Abort Then Exit For
                        End If
                    End Try

                Next lRel
            End With
        Catch ex As Exception
            ' Reached only when the setup before the loop throws, for example when the project or
            ' its chart is Nothing.
            MsgBox("Error in Relationship Draw" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Called at the end of UpdatePens, so each link recomputes its midpoint offset with the sizes
    ''' just set.
    ''' </summary>
    Private Sub UpdateMidPointOffsets()
        For Each lRel In mRelationsList
            lRel.UpdateMidPtOffset()
        Next
    End Sub

    ''' <summary>
    ''' Writes only shared fields on cRelationship, so the result affects how every relationship
    ''' draws, across all collections. An exception stops the update partway, and it is reported
    ''' only in debug output.
    ''' </summary>
    Public Sub UpdatePens(Optional ByVal pZoomScale As Single = 1)
        Try
            mProject.PropertiesChart.LinkDefault.UpdatePens(pZoomScale)
            cRelationship.sHighlightSelectedTaskLinks = mHighlightSelectedTaskLinks
            cRelationship.sSelectionZoneOffset = 0.08 * sPixelsXPerInch  'when selecting a link, this is the width of the offset from the link to use as the selected zone.  this considers the offset zone to be twice this number
            ' Any nonzero remainder after dividing by 2 bumps the zone up by one, and then the
            ' zone is halved with integer division. For example, a zone of 7 gives remainder 1,
            ' becomes 8, and gives a half of 4.
            cRelationship.sSelectionZoneOffsetHalf = cRelationship.sSelectionZoneOffset Mod 2
            cRelationship.sTriHeight = 0.04 * sPixelsXPerInch
            If cRelationship.sSelectionZoneOffsetHalf > 0 Then
                cRelationship.sSelectionZoneOffset += 1
            End If
            cRelationship.sSelectionZoneOffsetHalf = cRelationship.sSelectionZoneOffset \ 2
            With mProject.PropertiesChart.LinkDefault

                cRelationship.sPenLinkSelected = .PenLinkSelected
                ' Brushes and the handle pen are created once and then only recoloured or resized,
                ' so existing objects are reused across calls.
                If cRelationship.sBrushLinkSelected Is Nothing Then
                    cRelationship.sBrushLinkSelected = New SolidBrush(.PenLinkSelected.Color)
                Else
                    cRelationship.sBrushLinkSelected.Color = .PenLinkSelected.Color
                End If
                cRelationship.sPenLinkCritical = .PenLinkCritical
                cRelationship.sPenLinkHandleSelected = .PenLinkHandleSelected
                cRelationship.sPenLinkPredecessor = .PenLinkPredecessor
                cRelationship.sPenLinkSuccessor = .PenLinkSuccessor


                ' The print branch rounds the handle size with CInt, while the screen branch
                ' assigns the product directly. Apart from that, the two branches set the same
                ' fields from the same inch-based defaults.
                If sPrinting Then
                    cRelationship.sLinkLineHandleSizePixels = CInt(.LinkLineHandleSizeInches * sPixelsXPerInch)
                    cRelationship.sLinkLineHandleHalfSizePixels = cRelationship.sLinkLineHandleSizePixels \ 2
                    cRelationship.sLinkLineHandle2xSizePixels = cRelationship.sLinkLineHandleSizePixels * 2
                    cRelationship.sLinkLineArrowSizePixels = .LinkLineArrowSizeInches * sPixelsXPerInch
                    cRelationship.sLinkLineArrow2xSizePixels = cRelationship.sLinkLineArrowSizePixels * 2
                    cRelationship.sLinkOffsetFromTaskBottomPixels = (.LinkOffsetFromTaskBottomInches * sPixelsXPerInch)
                    cRelationship.sLinkOffsetFromTaskTopPixels = (.LinkOffsetFromTaskTopInches * sPixelsXPerInch)
                    cRelationship.sLinkLineUpOverOffsetPixels = .LinkLineUpOverOffsetInches * sPixelsYPerInch 'offsets for lines on the same row
                    .LinkLineStyle.ResetLineWidthPixels(sPixelsXPerInch)
                    cRelationship.sPenLinkLine = .LinkLineStyle.LinePen

                    If cRelationship.sBrushLinkLine Is Nothing Then
                        cRelationship.sBrushLinkLine = New SolidBrush(.LinkLineStyle.LineColor)
                    Else
                        cRelationship.sBrushLinkLine.Color = .LinkLineStyle.LineColor
                    End If

                    If cRelationship.sPenLinkHandle Is Nothing Then
                        cRelationship.sPenLinkHandle = New Pen(.LinkLineStyle.LineColor, CInt(.LinkLineStyle.LineWidthPixels))
                    Else
                        cRelationship.sPenLinkHandle.Color = .LinkLineStyle.LineColor
                        cRelationship.sPenLinkHandle.Width = CInt(.LinkLineStyle.LineWidthPixels)
                    End If
                    ' The offset pen is disposed and re-cloned on every call. It is the line pen
                    ' at double width, with a dotted dash and a round end cap.
                    If cRelationship.sPenLinkLineOffset IsNot Nothing Then cRelationship.sPenLinkLineOffset.Dispose()
                    cRelationship.sPenLinkLineOffset = CType(.LinkLineStyle.LinePen.Clone, Pen)
                    cRelationship.sPenLinkLineOffset.Width = .LinkLineStyle.LinePen.Width * 2
                    cRelationship.sPenLinkLineOffset.EndCap = LineCap.Round
                    cRelationship.sPenLinkLineOffset.DashStyle = DashStyle.Dot
                    cRelationship.sLinkLineChamferSizePixels = .LinkLineChamferSizeInches * sPixelsXPerInch
                    cRelationship.sLinkLineChamferEnable = .LinkLineChamferEnable
                Else 'screen
                    cRelationship.sLinkLineHandleSizePixels = .LinkLineHandleSizeInches * sPixelsXPerInch
                    cRelationship.sLinkLineHandleHalfSizePixels = cRelationship.sLinkLineHandleSizePixels \ 2
                    cRelationship.sLinkLineHandle2xSizePixels = cRelationship.sLinkLineHandleSizePixels * 2
                    cRelationship.sLinkLineArrowSizePixels = .LinkLineArrowSizeInches * sPixelsXPerInch
                    cRelationship.sLinkLineArrow2xSizePixels = cRelationship.sLinkLineArrowSizePixels * 2
                    cRelationship.sLinkOffsetFromTaskBottomPixels = .LinkOffsetFromTaskBottomInches * sPixelsXPerInch
                    cRelationship.sLinkOffsetFromTaskTopPixels = .LinkOffsetFromTaskTopInches * sPixelsXPerInch
                    cRelationship.sLinkLineUpOverOffsetPixels = .LinkLineUpOverOffsetInches * sPixelsYPerInch  'offsets for lines on the same row
                    .LinkLineStyle.ResetLineWidthPixels(sPixelsXPerInch)
                    cRelationship.sPenLinkLine = .LinkLineStyle.LinePen
                    If cRelationship.sBrushLinkLine Is Nothing Then
                        cRelationship.sBrushLinkLine = New SolidBrush(.LinkLineStyle.LineColor)
                    Else
                        cRelationship.sBrushLinkLine.Color = .LinkLineStyle.LineColor
                    End If
                    If cRelationship.sPenLinkHandle Is Nothing Then
                        cRelationship.sPenLinkHandle = New Pen(.LinkLineStyle.LineColor, CInt(.LinkLineStyle.LineWidthPixels))
                    Else
                        cRelationship.sPenLinkHandle.Color = .LinkLineStyle.LineColor
                        cRelationship.sPenLinkHandle.Width = CInt(.LinkLineStyle.LineWidthPixels)
                    End If
                    If cRelationship.sPenLinkLineOffset IsNot Nothing Then cRelationship.sPenLinkLineOffset.Dispose()
                    cRelationship.sPenLinkLineOffset = CType(.LinkLineStyle.LinePen.Clone, Pen)
                    cRelationship.sPenLinkLineOffset.Width = .LinkLineStyle.LinePen.Width * 2
                    cRelationship.sPenLinkLineOffset.EndCap = LineCap.Round
                    cRelationship.sPenLinkLineOffset.DashStyle = DashStyle.Dot

                    cRelationship.sLinkLineChamferSizePixels = .LinkLineChamferSizeInches * sPixelsXPerInch
                    cRelationship.sLinkLineChamferEnable = .LinkLineChamferEnable
                End If
                UpdateMidPointOffsets()

            End With


        Catch ex As Exception
            Debug.Print("Error colRelationships.UpdatePens - {0}", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Re-points this collection and passes the project to each link's SetProperties.
    ''' </summary>
    Public Sub SetProperties(ByVal pProject As cDalreliaProject)
        mProject = pProject
        For Each lRel In mRelationsList
            lRel.SetProperties(mProject)
        Next lRel

    End Sub

    ''' <summary>
    ''' Write-only: assigning a value changes the relation type of every link in the collection.
    ''' </summary>
    Public WriteOnly Property RelationType() As DalreliaGeneral.eRelationType
        Set(ByVal Value As DalreliaGeneral.eRelationType)
            For Each lRel In mRelationsList
                lRel.RelationShipType = Value
            Next lRel

        End Set
    End Property
    Public WriteOnly Property IsSelected() As Boolean
        Set(ByVal Value As Boolean)
            For Each lRel In mRelationsList
                lRel.Selected = Value
            Next lRel
        End Set
    End Property
    ''' <summary>
    ''' Without multi-select, every link is visited. Links missed by the point are deselected, and
    ''' the last hit in key order is returned. With multi-select, the loop stops at the first hit
    ''' and other selections are left alone. The hit link's own Selected flag is not set here.
    ''' </summary>
    Public Function Selected(ByVal pPt As Point, Optional ByVal pMultiSelect As Boolean = False) As cRelationship
        Dim lRelOrig As cRelationship
        Selected = Nothing
        For Each lRel In mRelationsList
            lRelOrig = lRel
            If lRelOrig.Contains(pPt) Then
                Selected = lRel
                If pMultiSelect = True Then Exit For
            Else
                If Not (pMultiSelect) Then lRelOrig.Selected = False

            End If
            lRelOrig = Nothing
        Next lRel

    End Function
    ''' <summary>
    ''' Returns the first link in key order that contains the point, and does not change any
    ''' selection.
    ''' </summary>
    Public Function Contains(ByVal pPt As Point) As cRelationship
        Dim lRelOrig As cRelationship
        For Each lRel In mRelationsList
            lRelOrig = lRel
            If lRelOrig.Contains(pPt) Then
                Return lRel
            End If
            lRelOrig = Nothing
        Next lRel
        Return Nothing
    End Function
    ''' <summary>
    ''' True as soon as any one link is user-restricted; an empty collection gives False.
    ''' </summary>
    Public Function UserRestricted() As Boolean
        For Each lRel In mRelationsList
            If lRel.UserRestricted = True Then Return True
        Next
        Return False
    End Function
    Public Sub ResetSelected()
        For Each lRel In mRelationsList
            lRel.Selected = False
        Next

    End Sub
    ''' <summary>
    ''' Each created link is rebuilt from the master's own tasks, found by the original link's task
    ''' IDs, with the same type and lag. Add then gives the new link a fresh key and GUID. A link is
    ''' skipped when either task is missing from the master.
    ''' </summary>
    Public Sub AddLinks(ByVal pLinksCreated As colRelationships, ByVal pMasterProject As cDalreliaProject)

        If pLinksCreated Is Nothing Then
            Exit Sub
        End If
        Dim lMasterPredTask As cTask
        Dim lMasterSuccTask As cTask
        Dim lRelCreated As cRelationship
        Dim lMasterRelationship As cRelationship
        For Each lCreatedRel In pLinksCreated.RelationsList
            lRelCreated = lCreatedRel
            lMasterPredTask = pMasterProject.Tasks.Item(lRelCreated.Predecessor.ID)
            lMasterSuccTask = pMasterProject.Tasks.Item(lRelCreated.Successor.ID)
            If (Not lMasterPredTask Is Nothing) And (Not lMasterSuccTask Is Nothing) Then
                'its possible that a task was deleted from the master thus causing a link delete which is executed before the task delete.
                'the link is attempted to be created in the project.  links cannot be created without these two tasks.
                'thefore, the check above of not = nothing is used to verify the tasks have not been deleted by the change.
                lMasterRelationship = New cRelationship(lMasterPredTask, lMasterSuccTask, lRelCreated.RelationShipType, lRelCreated.RelationshipLag)
                Add(lMasterRelationship)
            End If
            lRelCreated = Nothing
        Next
    End Sub
    ''' <summary>
    ''' No duplicate check is made here; callers can use IsDuplicateLink first. Add's result is not
    ''' examined, so the relationship is returned even when Add returned an empty string.
    ''' </summary>
    Public Function CreateRelationshipBetweenTasks(ByRef pPredecessorTask As cTask, ByRef pSuccessorTask As cTask, ByVal pLinkType As DalreliaGeneral.eRelationType, ByVal pLagMinutes As Single) As cRelationship
        Dim lRelationship As New cRelationship(pPredecessorTask, pSuccessorTask, pLinkType, pLagMinutes)
        Me.Add(lRelationship)
        Return lRelationship
    End Function

End Class
