''' <summary>
''' Holds a set of cBand objects keyed by their global ID string in a SortedList, and reads them
''' through mBandList, a live Values view of that list, so loops visit bands in GUID key order
''' rather than by insertion or ID. Many members pass a call on to each band, and often to the
''' band's SubBands (itself a colBands), which recurses down the band tree; others fold band results
''' into sums, minimums, maximums or filtered groupings. Binary Save/Load store the parent band and
''' the properties as numeric IDs. ResetCollectionsAfterLoad turns those IDs back into objects once
''' every band exists, while the .NET serialization callbacks restore the project reference and the
''' list view. New band IDs come from GetUniqueID, which draws on the project's shared maximum so
''' IDs stay unique across collections of one project. Check-in and check-out compare this
''' collection with another project's bands by global ID and skip user-restricted bands.
''' </summary>
<Serializable()> Public Class colBands
#Region " Constructor "

#Region " Serialization "
    ''' <summary>
    ''' Only logs the collection's ID, name and band count when the debug level is above 3; no field
    ''' is changed before writing.
    ''' </summary>
    <System.Runtime.Serialization.OnSerializing()> _
    Private Sub OnSerializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        'This occurs before serialization

        If MainModule.DebugLevel1 > 3 Then MainModule.LogMessage(LogFileName, "///>Serializing colBands:" & mID.ToString & "-" & mName & " Count:" & mBands.Count.ToString)

    End Sub

    <System.Runtime.Serialization.OnSerialized()> _
    Private Sub OnSerialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        'This occurs after serialization

        If MainModule.DebugLevel1 > 3 Then MainModule.LogMessage(LogFileName, "///<Serialized colBands:" & mID.ToString & "-" & mName & " Count:" & mBands.Count.ToString)

    End Sub

    ''' <summary>
    ''' mProject is NonSerialized and would stay Nothing after deserialization, so it is taken from
    ''' CasProj before any field is filled, and members that read mProject have a project to work
    ''' with.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        'This occurs before deserialization
        mProject = CasProj
        If MainModule.DebugLevel1 > 3 Then MainModule.LogMessage(LogFileName, "....>OnDeserializing colBands")
    End Sub

    ''' <summary>
    ''' mBandList is NonSerialized and comes back as Nothing, so the Values view must be taken again
    ''' from the deserialized mBands; the many loops that read mBandList directly would otherwise
    ''' fail.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        'This occurs after deserialization

        'the following are reset after load at the project level
        Dim lCount As Integer = 0
        If mBands IsNot Nothing Then lCount = mBands.Count
        If MainModule.DebugLevel1 > 3 Then MainModule.LogMessage(LogFileName, "....>OnDeserialized colBands:" & mID.ToString & "-" & mName & " Count:" & lCount)

        mBandList = mBands.Values

    End Sub
#End Region

    ''' <summary>
    ''' Writes one band-collection record in this order: record type byte, ID (Int64),
    ''' project-collection flag, max ID (Int64), name, properties ID, parent ID, frozen flag, band
    ''' count (Int32), each band's own record, then an Int32 end marker. Load must read the same
    ''' fields in the same order. Returns False if any band fails to save or any exception occurs,
    ''' after showing the error message.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eRecordType.recBandCollection))
                .Write(mID)
                .Write(mProjectBandCollection)
                .Write(mMaxID)
                MainModule.SaveString(pBF, mName)
                ' Object references are written as IDs, with 0 standing for none;
                ' ResetCollectionsAfterLoad turns them back into objects after every band has
                ' loaded.
                If mProperties Is Nothing Then
                    mPropertiesID = 0
                Else
                    mPropertiesID = mProperties.ID
                End If
                .Write(mPropertiesID)
                ' Same ID encoding for the parent band; a collection with no parent writes 0.
                If mParentBand Is Nothing Then
                    mParentBandID = 0
                Else
                    mParentBandID = mParentBand.ID
                End If
                .Write(mParentBandID)
                .Write(mFrozen)

                ' Bands are written in mBandList order, which is GUID key order; Load adds them
                ' back through Add, which keys them by GUID again. An empty collection writes a
                ' count of 0 so Load reads no band records.
                If mBands.Count > 0 Then
                    .Write(mBands.Count)
                    For Each lBand In mBandList
                        If lBand.Save(pBF) = False Then Return False
                    Next
                Else
                    .Write(0)
                End If

                ' Load checks this marker only for files whose build number is 126 or later.
                .Write(CInt(eEndRecordType.recBandCollection)) '1006 Record End
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Bands:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only bands flagged for trend data record a snapshot for the given date; TrendDataClear below
    ''' uses the same flag as its filter.
    ''' </summary>
    Public Sub TrendDataSave(ByVal pDataDate As Date)
        If Not IsDate(pDataDate) Then Exit Sub
        For Each lBand As cBand In BandList
            If lBand.TrendData Then lBand.TrendDataSave(pDataDate)
        Next lBand
    End Sub
    Public Sub TrendDataDisable()
        For Each lBand As cBand In BandList
            lBand.TrendData = False
        Next lBand
    End Sub
    Public Sub TrendDataClear()
        For Each lBand As cBand In BandList
            If lBand.TrendData Then lBand.TrendDataClear()
        Next lBand
    End Sub

    ''' <summary>
    ''' Bands in pBandsToCheckOut are matched into this collection by global ID, so they may come
    ''' from another project; only the matching bands here that are not user-restricted are checked
    ''' out to the user.
    ''' </summary>
    Public Sub CheckOut(ByVal pProjectUser As cUserForProject, _
                        ByVal pMasterProject As cDalreliaProject, _
                        ByVal pCheckInProject As cDalreliaProject, _
                        ByVal pBandsToCheckOut As colBands)
        Dim lBandsCheckOut As colBands = GetUnrestrictedBandsFromAnotherProject(pBandsToCheckOut)
        lBandsCheckOut.CheckOutBands(pProjectUser)

    End Sub
    Private Sub CheckOutBands(ByVal pProjectUser As cUserForProject)
        For Each lBand As cBand In mBandList
            ' A refused check-out is reported and the loop goes on, so the remaining bands are
            ' still checked out.
            If Not lBand.CheckOut(pProjectUser) Then
                MsgBox("Cannot Check Out Band: " & lBand.ID.ToString & " - " & lBand.Name & _
                       vbCrLf & "Alredy Checked Out to: " & lBand.CheckedOutTo)
            End If
        Next lBand
    End Sub
    ''' <summary>
    ''' The result is built with the one-argument constructor, so its mProjectBandCollection is
    ''' False and adding to it does not raise the project's band total; it only groups references to
    ''' bands that stay in this collection. Bands not found here are logged and left out.
    ''' </summary>
    Private Function GetUnrestrictedBandsFromAnotherProject(ByVal pBandsToCheckOut As colBands) As colBands
        'Gets the Bands to Check Out the Band must already exist in the current project 'mProject'
        Dim lBandsCheckOut As colBands = New colBands(mProject)
        Dim lCurrentProjectBand As cBand

        For Each lOtherProjectBand As cBand In pBandsToCheckOut.BandList
            lCurrentProjectBand = Item(lOtherProjectBand.globalID)
            If lCurrentProjectBand IsNot Nothing Then
                If Not lCurrentProjectBand.UserRestricted Then lBandsCheckOut.Add(lCurrentProjectBand)
            Else
                Debug.Print("colBands:GetUnrestrictedBandsFromAnotherProject Error - Desired Project Band Not Found:{0}", lOtherProjectBand.ID)
            End If
        Next lOtherProjectBand

        Return lBandsCheckOut
    End Function
    
    ''' <summary>
    ''' Each step matches bands between this master collection and pCheckInProject.Bands by global
    ''' ID, and bands flagged UserRestricted are never deleted, created or merged.
    ''' </summary>
    Public Sub Checkin(ByVal pProjectUser As cUserForProject, _
                       ByVal pMasterProject As cDalreliaProject, _
                       ByVal pCheckInProject As cDalreliaProject)
        'This default HAS check in public sub processes BAnds that were created(Add) or deleted
        'modifing bands' data is handled by each object independantly

        'These are not User Restricted (Excluded User Deleted or Added Bands)
        'these are to be deleted, they were deleted by the user
        RemoveBandsDeletedByUser(pProjectUser, pMasterProject, pCheckInProject)
        'these are to be added as new, they were created by the user
        AddBandsCreatedByUser(pProjectUser, pMasterProject, pCheckInProject)
        'these are to be modified by the user
        UpdateBandsModifiedByUser(pProjectUser, pMasterProject, pCheckInProject)
    End Sub

 
    Private Sub UpdateBandsModifiedByUser(ByVal pProjectUser As cUserForProject, _
            ByVal pMasterProject As cDalreliaProject, _
            ByVal pCheckInProject As cDalreliaProject)

        ' Calling BandsModifiedByUser performs the merge for each matching band as it builds the
        ' returned set.
        Dim lBandsModified As colBands = BandsModifiedByUser(pProjectUser, pMasterProject, pCheckInProject)
        'for bands already added or removed from the collection the user shouldn't be doing any updating when checking out, so it is avoiding them

    End Sub
    ''' <summary>
    ''' For each check-in band whose global ID exists here and is not restricted, the master band
    ''' pulls in the check-in band's data through cBand.CheckIn and is added to the result. Check-in
    ''' bands with no master match are only logged; the creation step deals with them.
    ''' </summary>
    Private Function BandsModifiedByUser(ByVal pUser As cUserForProject, _
                                     ByVal pMasterProject As cDalreliaProject, _
                                     ByVal pCheckInProject As cDalreliaProject) As colBands
        Dim lOrigBand As cBand
        Dim lBandsModified As colBands = New colBands(mProject)
        'update masterproject band collection with objects from checkin project band collection 
        'for those bands not user restricted
        For Each lCheckInBand As cBand In pCheckInProject.Bands.BandList
            lOrigBand = Item(lCheckInBand.globalID)
            If lOrigBand IsNot Nothing Then
                If Not lOrigBand.UserRestricted Then
                    lOrigBand.CheckIn(pMasterProject, lCheckInBand)
                    lBandsModified.Add(lOrigBand)
                End If
            Else
                Debug.Print("colBands:BandsModifiedByUser Error - Master Project Band Not Found:" & lCheckInBand.ID.ToString)
            End If
        Next lCheckInBand

        Return lBandsModified
    End Function

    ''' <summary>
    ''' Assigning to each band's SubBands runs this same setter on the nested collection, so every
    ''' level of the tree below each band gets the value.
    ''' </summary>
    Public WriteOnly Property AccrualMethod() As DalreliaGeneral.eAccrualMethod
        Set(ByVal Value As DalreliaGeneral.eAccrualMethod)
            For Each lband As cBand In mBandList
                lband.AccrualMethod = Value
                lband.SubBands.AccrualMethod = Value
            Next lband
        End Set
    End Property

    ''' <summary>
    ''' Bands go through Add, so a band whose GUID is already here replaces the old entry and an ID
    ''' clash gets a new ID. A Nothing argument is ignored.
    ''' </summary>
    Public Sub AddCollection(ByVal pBands As colBands)
        If pBands Is Nothing Then Exit Sub
        For Each lBand As cBand In pBands.BandList
            Add(lBand)
        Next
    End Sub
    ''' <summary>
    ''' Only bands held by this collection are removed; ContainsValue finds them by value, while
    ''' Remove itself works by the GUID key.
    ''' </summary>
    Public Sub RemoveCollection(ByVal pBands As colBands)
        If pBands Is Nothing Then Exit Sub
        For Each lBand As cBand In pBands.BandList
            If mBands.ContainsValue(lBand) Then Remove(lBand)
        Next
    End Sub

    Private Sub AddBandsCreatedByUser(ByVal pProjectUser As cUserForProject, _
                                            ByVal pMasterProject As cDalreliaProject, _
                                            ByVal pCheckInProject As cDalreliaProject)
        ' Only unrestricted check-in bands whose global ID has no master counterpart are created,
        ' and AddBands is skipped when there are none.
        Dim lBandsCreated As colBands = BandsCreatedByUser(pProjectUser, pMasterProject, pCheckInProject.Bands)
        If lBandsCreated.Count > 0 Then AddBands(lBandsCreated, pMasterProject)
    End Sub
    ''' <summary>
    ''' Each created band is rebuilt as a new cBand owned by the master project and placed on the
    ''' master chart row whose ID matches the source band's row. The row and band are linked both
    ''' ways before Add, and a band whose row is not found in the master chart is skipped. The
    ''' source bands themselves are never stored here.
    ''' </summary>
    Public Sub AddBands(ByVal pBandsCreated As colBands, ByVal pMasterProject As cDalreliaProject)

        Dim lProjBand As cBand
        Dim lMasterRow As cChartRow
        If pBandsCreated Is Nothing Then Exit Sub
        With pMasterProject
            For Each lRestBand As cBand In pBandsCreated.BandList
                lProjBand = New cBand(pMasterProject, lRestBand)
                lMasterRow = .ChartRows(lRestBand.ChartRow.ID)
                If Not lProjBand Is Nothing And Not lMasterRow Is Nothing Then
                    lProjBand.ChartRow = lMasterRow
                    lMasterRow.Bands.Add(lProjBand)
                    Add(lProjBand)
                End If
            Next lRestBand
        End With
    End Sub
    ''' <summary>
    ''' A check-in band counts as created when its global ID is not found in this collection;
    ''' restricted bands are never treated as new.
    ''' </summary>
    Private Function BandsCreatedByUser(ByVal pUser As cUserForProject, _
                                        ByVal pMasterProject As cDalreliaProject, _
                                        ByVal pCheckInBands As colBands) As colBands
        Dim lMasterBand As cBand
        Dim lBandsCreated As colBands = New colBands(mProject)
        For Each lCheckInBand As cBand In pCheckInBands.BandList
            lMasterBand = Item(lCheckInBand.globalID)
            If lMasterBand Is Nothing Then
                If Not lCheckInBand.UserRestricted Then lBandsCreated.Add(lCheckInBand)
            End If
        Next lCheckInBand

        Return lBandsCreated
    End Function

    Private Sub RemoveBandsDeletedByUser(ByVal pProjectUser As cUserForProject, _
                                        ByVal pMasterProject As cDalreliaProject, _
                                        ByVal pCheckInProject As cDalreliaProject)
        ' DeleteBands runs only when at least one unrestricted master band is missing from the
        ' check-in project.
        Dim lBandsDeleted As colBands = BandsDeletedByUser(pProjectUser, pMasterProject, pCheckInProject.Bands)
        If lBandsDeleted.Count > 0 Then DeleteBands(lBandsDeleted, pMasterProject)
    End Sub

    ''' <summary>
    ''' Bands are looked up here by numeric ID, not global ID, and each match deletes itself through
    ''' cBand.Delete with the given project; IDs not found here are ignored.
    ''' </summary>
    Public Sub DeleteBands(ByVal pBandsToDelete As colBands, ByVal pProject As cDalreliaProject)
        Dim lMasterBand As cBand
        For Each lDeleteBand As cBand In pBandsToDelete.BandList
            lMasterBand = Item(lDeleteBand.ID)
            If Not lMasterBand Is Nothing Then
                lMasterBand.Delete(pProject)
            End If
        Next lDeleteBand

    End Sub

    ''' <summary>
    ''' Returns a new grouping of the bands that have no ParentBand; the band objects are shared
    ''' with this collection. The result is empty when every band has a parent.
    ''' </summary>
    Public Function RootBands() As colBands
        Dim lRootBands As colBands = New colBands(mProject)
        For Each lBnd As cBand In mBandList
            If lBnd.ParentBand Is Nothing Then lRootBands.Add(lBnd)
        Next lBnd
        Return lRootBands
    End Function

    ''' <summary>
    ''' Each key joins the SpanStart date formatted year, month, day, then the name, then the ID, so
    ''' string order puts earlier starts first and breaks ties by name and then ID. Fixed-width
    ''' year, month and day keep string order chronological, and the culture's date separator that
    ''' replaces '/' is the same in every key. The returned IList is the SortedList's Values view,
    ''' taken before filling; because that view follows the list, it holds every band in key order
    ''' when returned.
    ''' </summary>
    Public Function BandsSortedByStartDateAscending() As IList(Of cBand)
        Dim lNew As SortedList(Of String, cBand) = New SortedList(Of String, cBand)
        Dim lReturn As IList(Of cBand) = lNew.Values
        Dim lSpanId As String
        For Each lBand As cBand In mBandList
            lSpanId = lBand.SpanStart.ToString("yyyy/MM/dd") & lBand.Name & lBand.ID.ToString
            lNew.Add(lSpanId, lBand)
        Next
        Return lReturn
    End Function
    ''' <summary>
    ''' Repeated names get a suffix from one counter shared across all names. For bands named A, A,
    ''' B, B the keys are 'A', 'A (1)', 'B' and 'B (2)', because the counter has already moved to 2
    ''' when the second B is seen. The result is ordered by string comparison of these keys.
    ''' </summary>
    Public Function BandsSortedByNameAscending() As SortedList(Of String, cBand)
        Dim lSortedList As SortedList(Of String, cBand) = New SortedList(Of String, cBand)
        Dim lCount As Integer = 1
        Dim lUnique As String
        For Each lBnd As cBand In mBandList
            lUnique = lBnd.Name
            While lSortedList.ContainsKey(lUnique)
                lUnique = lBnd.Name & " (" & lCount.ToString & ")"
                lCount += 1
            End While
            lSortedList.Add(lUnique, lBnd)
        Next
        Return lSortedList
    End Function
    ''' <summary>
    ''' A master band counts as deleted when its global ID is absent from the check-in bands and it
    ''' is not restricted.
    ''' </summary>
    Private Function BandsDeletedByUser(ByVal pUser As cUserForProject, _
                                        ByVal pMasterProject As cDalreliaProject, _
                                        ByVal pCheckInBands As colBands) As colBands
        Dim lBandsDeleted As colBands = New colBands(mProject)
        Dim lBandTest As cBand
        For Each lMasterBand As cBand In mBandList
            lBandTest = pCheckInBands.Item(lMasterBand.globalID)
            If lBandTest Is Nothing Then
                If Not lMasterBand.UserRestricted Then lBandsDeleted.Add(lMasterBand)
            End If
        Next lMasterBand

        Return lBandsDeleted
    End Function

    ''' <summary>
    ''' Unlike the Checkin path, bands are matched by numeric ID here, and the check-in band writes
    ''' into the matched master band through CheckInBand. Restricted check-in bands and IDs not
    ''' found here are skipped.
    ''' </summary>
    Public Function CheckInBands(ByVal pProject As cDalreliaProject) As Boolean
        Dim lCheckInBand As cBand
        Dim lOrigBand As cBand
        'update masterproject band collection with objects from checkin project
        'note project in this case is the restricted project
        'only update those dates not restricted for the user
        For Each lCheckInBand In pProject.Bands.BandList
            If Not lCheckInBand.UserRestricted Then
                lOrigBand = Item(lCheckInBand.ID)
                If Not lOrigBand Is Nothing Then
                    lCheckInBand.CheckInBand(lOrigBand)
                End If
            End If
        Next lCheckInBand
    End Function

    ''' <summary>
    ''' Writes an Int32 count followed by each selected band's ID as Int64, the layout
    ''' LoadSearchSelection reads back. The selection comes from the project's main band collection
    ''' (mProject.Bands), not from this instance. When no band is selected only a count of 0 is
    ''' written.
    ''' </summary>
    Public Function SaveSearchSelection(ByVal pBF As System.IO.BinaryWriter) As Boolean

        Try
            Dim lBandsSearchSelected As colBands = mProject.Bands.SearchSelected
            With pBF
                If Not lBandsSearchSelected Is Nothing Then
                    If lBandsSearchSelected.Count > 0 Then
                        .Write(lBandsSearchSelected.Count)
                        For Each lBand As cBand In lBandsSearchSelected.BandList
                            .Write(lBand.ID)
                        Next lBand
                    Else
                        .Write(0)
                    End If
                    Return True
                Else
                    .Write(0)
                End If
            End With
        Catch ex As Exception
            MsgBox("Error Saving Band Search Selection:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Marks each stored ID found in this collection as search-selected; IDs with no band are
    ''' skipped, and bands not listed keep their current flag. Any read error returns False with no
    ''' message.
    ''' </summary>
    Public Function LoadSearchSelection(ByVal pBF As System.IO.BinaryReader) As Boolean
        Dim lBandsSearchSelected As Integer
        Dim lLoadedBand As cBand
        Dim lBandID As Long

        Try
            With pBF
                lBandsSearchSelected = .ReadInt32
                If lBandsSearchSelected > 0 Then
                    For bnd As Integer = 1 To lBandsSearchSelected
                        lBandID = .ReadInt64
                        lLoadedBand = Item(lBandID)
                        If Not lLoadedBand Is Nothing Then lLoadedBand.SearchSelected = True
                    Next bnd
                End If
            End With
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads the record written by Save. If the first byte is not the band-collection record type,
    ''' that byte is consumed and False is returned with nothing else read. Each band is created for
    ''' pProject, loads its own record and is added through Add. One failing band stops the load
    ''' with False and leaves the stream inside the record.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, _
                         ByVal pBF As System.IO.BinaryReader) As Boolean
        Dim lCount As Integer
        Dim lBand As cBand
        Dim lReadByte As Byte
        Dim lReadInt32 As Integer

        With pBF

            lReadByte = .ReadByte
            If lReadByte = eRecordType.recBandCollection Then
                'VERSION 1
                mID = .ReadInt64
                mProjectBandCollection = .ReadBoolean
                ' The stored maximum must still be read to keep the stream aligned; the value is
                ' then set to 0, and new IDs come from the project's maximum in GetUniqueID.
                mMaxID = .ReadInt64
                mMaxID = 0
                mName = MainModule.LoadString(pBF)
                ' These two IDs stay as numbers until ResetCollectionsAfterLoad or
                ' ResetShadowCollectionsAfterLoad resolves them.
                mPropertiesID = .ReadInt64
                mParentBandID = .ReadInt64
                mFrozen = .ReadBoolean

                lCount = .ReadInt32
                If lCount > 0 Then
                    For lCtr As Integer = 1 To lCount
                        lBand = New cBand(pProject)
                        If lBand.Load(pProject, pBF) Then
                            Add(lBand)
                        Else
                            'Band Load Error
                            Return False
                        End If
                    Next lCtr
                    mBandList = mBands.Values
                End If
                ' Files from builds before 126 carry no end marker, so reading one there would
                ' consume bytes of the next record.
                If pProject.sLoadFileVersion.Build >= 126 Then
                    lReadInt32 = .ReadInt32 '1006 Record End
                    If lReadInt32 = eEndRecordType.recBandCollection Then
                        'Valid 1006 Record End
                        Return True
                    Else
                        'Invalid 1006 Record End
                        MsgBox("Error Reading Band Collection Record")
                        Return False
                    End If
                Else
                    Return True
                End If

            End If

        End With
        Return False
    End Function

    ''' <summary>
    ''' Hands the project's shared collections to every band after deserialization. This
    ''' collection's parent and properties need no lookup here, because serialization keeps them as
    ''' object references.
    ''' </summary>
    Public Sub ResetCollectionsAfterDeserialization(ByVal pRows As colChartRows, _
                                                    ByVal pBands As colBands, _
                                                    ByVal pTasks As colTasks, _
                                                    ByVal pColProperties As colProperties)
        For Each lband As cBand In mBandList
            lband.ResetCollectionsAfterDeserialization(pRows, pBands, pTasks, pColProperties)
        Next lband
    End Sub

    Public Function UserIsAssignedToBand(ByVal pUserForProject As cUserForProject) As Boolean

        For Each lBand As cBand In mBandList
            If lBand.UserIsAssignedToBand(pUserForProject) Then Return True
        Next
        Return False
    End Function

    Public Sub UpdatePens()
        For Each lband As cBand In mBandList
            lband.UpdatePens()
        Next lband
    End Sub

    Public Sub ResetSubSpans()
        For Each lband As cBand In mBandList
            lband.ResetSpans()
        Next lband

    End Sub

    ''' <summary>
    ''' Must run after every band has loaded, because the parent and properties IDs written by Save
    ''' are turned back into objects here. The parent is looked up by numeric ID in pBands.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, _
                                        ByVal pRows As colChartRows, _
                                        ByVal pBands As colBands, _
                                        ByVal pTasks As colTasks, _
                                        ByVal pColProperties As colProperties, _
                                        ByVal pUsersForProject As colUsersForProject)
        For Each lband As cBand In mBandList
            lband.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pColProperties, pUsersForProject)
        Next lband
        If mParentBandID > 0 Then
            mParentBand = pBands.Item(mParentBandID)
        Else
            mParentBand = Nothing
        End If

        ' A properties ID of 0 means Save found no properties object; the collection then falls
        ' back to the first property set instead of staying unset.
        If mPropertiesID > 0 Then
            mProperties = pColProperties.Item(mPropertiesID)
        Else
            mProperties = pColProperties.FirstPropertySet
        End If
    End Sub
    ''' <summary>
    ''' Same as ResetCollectionsAfterLoad, but each band is tied to the master project's rows, and
    ''' the parent is looked up in the shadow project's bands.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pMasterProject As cDalreliaProject, _
                                                ByVal pMasterRows As colChartRows, _
                                                ByVal pBands As colBands, _
                                                ByVal pTasks As colTasks, _
                                                ByVal pColProperties As colProperties, _
                                                ByVal pUsersForProject As colUsersForProject)
        For Each lband As cBand In mBandList
            lband.ResetShadowCollectionsAfterLoad(pMasterProject, pMasterRows, pBands, pTasks, pColProperties, pUsersForProject)
        Next lband
        ' pMasterProject.mShadowProject must be set before this call, since the parent lookup goes
        ' through its band collection.
        If mParentBandID > 0 Then
            mParentBand = pMasterProject.mShadowProject.Bands.Item(mParentBandID)
        Else
            mParentBand = Nothing
        End If

        If mPropertiesID > 0 Then
            mProperties = pColProperties.Item(mPropertiesID)
        Else
            mProperties = pColProperties.FirstPropertySet
        End If
    End Sub

    ''' <summary>
    ''' Assigns no ID and leaves the project's collection counter alone, so mID stays 0; the many
    ''' temporary groupings built in this class use this constructor.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        mProject = pProject
        mProperties = mProject.Properties
    End Sub
    ''' <summary>
    ''' Counts this collection in the project and takes the new count as its ID. The first
    ''' collection counted in a project becomes the project band collection, whose Add calls raise
    ''' the project's band total. Example: with sTotalBandCollections at 0 this collection is
    ''' flagged and gets ID 1; the next one gets ID 2 and is not flagged.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByRef pProperties As cProperties)
        MyBase.New()
        'use only while creating a new plan because it doesn't initially create it --- the constructor does
        mProperties = pProperties

        mProject = pProject
        If mProject.sTotalBandCollections = 0 Then mProjectBandCollection = True

        mProject.sTotalBandCollections += 1
        mID = mProject.sTotalBandCollections

    End Sub

    ''' <summary>
    ''' Uses the two-argument constructor, so every call increments the project's collection counter
    ''' and gives the result its own ID. IDs with no band here are logged and skipped, and the
    ''' result keeps GUID key order, not the order of pBandNumbers.
    ''' </summary>
    Public Function BandsWithID(ByVal pProject As cDalreliaProject, _
                                ByVal pBandNumbers() As Long) As colBands
        Dim lNewBands As colBands = New colBands(pProject, pProject.Properties)
        Dim lBand As cBand
        For Each lnbr In pBandNumbers
            lBand = Item(lnbr)
            If Not lBand Is Nothing Then
                lNewBands.Add(lBand)
            Else
                Debug.Print("Error---> Unable to get Band with ID:{0}", lnbr)
            End If
        Next

        Return lNewBands
    End Function
    ''' <summary>
    ''' When the project requires check-out and check-in, only checked-out bands are processed;
    ''' otherwise every band is. Each processed band has its tasks fixed first, then its sub-bands
    ''' through this same method, which repeats the check-out filter at each level.
    ''' </summary>
    Public Sub ForcePredecessorIntegrity(ByVal pProject As cDalreliaProject)
        Dim lProjectRequireCheckoutCheckin As Boolean = pProject.sProjectRequireCheckoutCheckin
        Dim lAllowStartedTasksToBeMoved As Boolean = pProject.PropertiesChart.ChartAllowStartedTasksToBeMoved
        For Each lbnd As cBand In mBandList
            If Not lProjectRequireCheckoutCheckin Or lbnd.CheckedOut Then
                lbnd.Tasks.ForcePredecessorIntegrity(pProject)
                If lbnd.SubBands.Count > 0 Then lbnd.SubBands.ForcePredecessorIntegrity(pProject)
            End If
        Next lbnd
    End Sub

    ''' <summary>
    ''' Same filter and order as ForcePredecessorIntegrity, applied to successor links.
    ''' </summary>
    Public Sub ForceSuccessorIntegrity(ByVal pProject As cDalreliaProject)
        Dim lProjectRequireCheckoutCheckin As Boolean = pProject.sProjectRequireCheckoutCheckin
        Dim lAllowStartedTasksToBeMoved As Boolean = pProject.PropertiesChart.ChartAllowStartedTasksToBeMoved

        For Each lbnd As cBand In mBandList
            If Not lProjectRequireCheckoutCheckin Or lbnd.CheckedOut Then
                lbnd.Tasks.ForceSuccessorIntegrity(pProject)
                If lbnd.SubBands.Count > 0 Then lbnd.SubBands.ForceSuccessorIntegrity(pProject)
            End If
        Next lbnd
    End Sub

    Public Sub UnRestrictEditing()
        For Each lBand As cBand In mBandList
            lBand.UserUnRestrict()
        Next lBand
    End Sub
    ''' <summary>
    ''' Each band decides for itself whether pUser is restricted from it.
    ''' </summary>
    Public Sub RestrictEditing(ByVal pUser As cUserForProject)
        'part of the logic to test for user is already verified by dalreliaproject.restricteditingforuser()
        For Each lBand As cBand In mBandList
            lBand.CheckIfRestrictedForUser(pUser)
        Next lBand
    End Sub

    ''' <summary>
    ''' IDs come out in mBandList (GUID key) order, not sorted by ID. An empty collection returns
    ''' Nothing rather than an empty array, so callers must check before indexing.
    ''' </summary>
    Public Function BandNumbers() As Long()

        Dim lCtr As Integer
        Dim lBandNumbers() As Long
        If mBands.Count > 0 Then
            ReDim lBandNumbers(mBands.Count - 1)
            lCtr = 0
            For Each lBand As cBand In mBandList
                lBandNumbers(lCtr) = lBand.ID
                lCtr += 1
            Next
            Return lBandNumbers
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region "Cloning"

    ''' <summary>
    ''' The clone gets a fresh SortedList, and BandList is pointed at its Values so mBandList and
    ''' mBands refer to the same list. Frozen and UserRestricted are set while that list is still
    ''' empty, so their Freeze and UserRestrict loops touch no bands; the cloned bands keep whatever
    ''' state cBand.Clone gives them. Built with the one-argument constructor, the clone's ID is 0.
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject) As colBands
        Dim lNewBandsClone As colBands = New colBands(pProject)

        lNewBandsClone.Name = Me.mName
        lNewBandsClone.Bands = New SortedList(Of String, cBand)
        lNewBandsClone.BandList = lNewBandsClone.Bands.Values
        lNewBandsClone.Frozen = Me.mFrozen
        lNewBandsClone.UserRestricted = Me.mUserRestricted
        Dim lBandClone As cBand
        For Each lBand As cBand In mBandList
            lBandClone = lBand.Clone(pProject)
            lNewBandsClone.Add(lBandClone)
        Next
        Return lNewBandsClone
    End Function

    ''' <summary>
    ''' Same set-up as Clone, but each band is copied with cBand.Copy and the optional parent. Add
    ''' then gives a copy a new ID if its ID clashes with one already in the new collection.
    ''' </summary>
    Public Function Copy(ByVal pProject As cDalreliaProject, _
                            Optional ByVal pParentBand As cBand = Nothing) As colBands
        Dim lNewBands As colBands = New colBands(pProject)

        lNewBands.Name = Me.mName
        lNewBands.Bands = New SortedList(Of String, cBand)
        lNewBands.BandList = lNewBands.Bands.Values
        lNewBands.Frozen = Me.mFrozen
        lNewBands.UserRestricted = Me.mUserRestricted
        Dim lBandCopy As cBand
        For Each lBand As cBand In mBandList
            lBandCopy = lBand.Copy(pProject, pParentBand)
            lNewBands.Add(lBandCopy)
        Next
        Return lNewBands

    End Function

#End Region

#Region "Accounting Values"
    ''' <summary>
    ''' Every band recomputes its own values first, then all eighteen sums here are rebuilt from
    ''' zero, so the totals cover only the bands in this collection at the time of the call.
    ''' AccountingCostsRootBands is the variant that recomputes and sums only bands without a
    ''' ParentBand.
    ''' </summary>
    Public Sub SetAccountingValues(Optional ByVal pDsAccountingByDate As dsDayAccounting = Nothing)

        'zero values
        mPlannedBandsValue = 0
        mEarnedBandsValue = 0
        mActualBandsCost = 0
        mPlannedBandsResourceValue = 0
        mEarnedBandsResourceValue = 0
        mActualBandsResourceCost = 0
        mPlannedTasksValue = 0
        mEarnedTasksValue = 0
        mActualTasksCost = 0
        mPlannedTasksResourceValue = 0
        mEarnedTasksResourceValue = 0
        mActualTasksResourceCost = 0
        mPlannedSubBandsValue = 0
        mEarnedSubBandsValue = 0
        mActualSubBandsCost = 0
        mPlannedTotalValue = 0
        mEarnedTotalValue = 0
        mActualTotalCost = 0
        For Each lBand As cBand In mBandList
            With lBand
                'calculate current band values
                'gets the Days from the band span or the task span
                'calculates based on AccountingMethod
                'sets the task values for PlannedTaskTotalValue, EarnedTaskTotalValue, and ActualTaskTotalCost
                'sets the current values PlannedTotalValue, EarnedTotalValue, and ActualTotalCost
                .SetAccountingValues(pDsAccountingByDate)

                'SUM BAND VALUES FOR PROJECT
                mPlannedBandsValue += .PlannedBandTotalValue
                mEarnedBandsValue += .EarnedBandTotalValue
                mActualBandsCost += .ActualBandTotalCost

                mPlannedBandsResourceValue += .PlannedBandTotalResourceValue
                mEarnedBandsResourceValue += .EarnedBandTotalResourceValue
                mActualBandsResourceCost += .ActualBandTotalResourceCost

                mPlannedTasksValue += .PlannedTaskTotalValue
                mEarnedTasksValue += .EarnedTaskTotalValue
                mActualTasksCost += .ActualTaskTotalCost

                mPlannedTasksResourceValue += .PlannedTaskTotalResourceValue
                mEarnedTasksResourceValue += .EarnedTaskTotalResourceValue
                mActualTasksResourceCost += .ActualTaskTotalResourceCost

                mPlannedSubBandsValue += .PlannedSubBandsValue
                mEarnedSubBandsValue += .EarnedSubBandsValue
                mActualSubBandsCost += .ActualSubBandsCost

                mPlannedTotalValue += .PlannedTotalValue
                mEarnedTotalValue += .EarnedTotalValue
                mActualTotalCost += .ActualTotalCost

            End With
        Next lBand

    End Sub
    ''' <summary>
    ''' Bands that have a parent are neither recomputed nor summed here, so their own values stay as
    ''' an earlier call left them.
    ''' </summary>
    Public Sub AccountingCostsRootBands(Optional ByVal pDsAccountingByDate As dsDayAccounting = Nothing)

        'zero values
        mPlannedBandsValue = 0
        mPlannedBandsResourceValue = 0
        mPlannedTasksValue = 0
        mPlannedTasksResourceValue = 0
        mPlannedSubBandsValue = 0
        mPlannedTotalValue = 0

        mEarnedBandsValue = 0
        mEarnedBandsResourceValue = 0
        mEarnedTasksValue = 0
        mEarnedTasksResourceValue = 0
        mEarnedSubBandsValue = 0
        mEarnedTotalValue = 0

        mActualBandsCost = 0
        mActualBandsResourceCost = 0
        mActualTasksCost = 0
        mActualTasksResourceCost = 0
        mActualSubBandsCost = 0
        mActualTotalCost = 0

        For Each lBand As cBand In mBandList
            With lBand
                'calculate current band values
                'gets the Days from the band span or the task span
                'calculates based on AccountingMethod
                'sets the task values for PlannedTaskTotalValue, EarnedTaskTotalValue, and ActualTaskTotalCost
                'sets the current values PlannedTotalValue, EarnedTotalValue, and ActualTotalCost
                If .ParentBand Is Nothing Then
                    .SetAccountingValues(pDsAccountingByDate)
                    'SUM BAND VALUES FOR PROJECT
                    mPlannedBandsValue += .PlannedBandTotalValue
                    mEarnedBandsValue += .EarnedBandTotalValue
                    mActualBandsCost += .ActualBandTotalCost

                    mPlannedBandsResourceValue += .PlannedBandTotalResourceValue
                    mEarnedBandsResourceValue += .EarnedBandTotalResourceValue
                    mActualBandsResourceCost += .ActualBandTotalResourceCost

                    mPlannedTasksValue += .PlannedTaskTotalValue
                    mEarnedTasksValue += .EarnedTaskTotalValue
                    mActualTasksCost += .ActualTaskTotalCost

                    mPlannedTasksResourceValue += .PlannedTaskTotalResourceValue
                    mEarnedTasksResourceValue += .EarnedTaskTotalResourceValue
                    mActualTasksResourceCost += .ActualTaskTotalResourceCost

                    mPlannedSubBandsValue += .PlannedSubBandsValue
                    mEarnedSubBandsValue += .EarnedSubBandsValue
                    mActualSubBandsCost += .ActualSubBandsCost

                    mPlannedTotalValue += .PlannedTotalValue
                    mEarnedTotalValue += .EarnedTotalValue
                    mActualTotalCost += .ActualTotalCost
                End If

            End With
        Next lBand

    End Sub

    ''' <summary>
    ''' Zeros the nine band and total sums held here, while the task, task-resource and sub-band
    ''' sums keep their last values; each band then clears its own figures.
    ''' </summary>
    Public Sub ClearAccountingValues()
        mPlannedBandsValue = 0
        mPlannedBandsResourceValue = 0
        mPlannedTotalValue = 0
        mEarnedBandsValue = 0
        mEarnedBandsResourceValue = 0
        mEarnedTotalValue = 0
        mActualBandsCost = 0
        mActualBandsResourceCost = 0
        mActualTotalCost = 0

        For Each lBand As cBand In mBandList
            lBand.ClearAccountingValues()
        Next

    End Sub

#End Region

#Region "Type one Accounting (Resource based for Bands)  std Earned and Actual for Tasks"

    ''' <summary>
    ''' Sum of each band's PlannedBandTotalValue from the last SetAccountingValues or
    ''' AccountingCostsRootBands call; the setter overwrites it directly, and the next such call
    ''' rebuilds it.
    ''' </summary>
    Private mPlannedBandsValue As Single
    Property PlannedBandsValue() As Single
        Get
            Return mPlannedBandsValue
        End Get
        Set(ByVal Value As Single)
            mPlannedBandsValue = Value
        End Set
    End Property

    Private mActualBandsCost As Single
    Property ActualBandsCost() As Single
        Get
            Return mActualBandsCost
        End Get
        Set(ByVal Value As Single)
            mActualBandsCost = Value
        End Set
    End Property
    Private mEarnedBandsValue As Single
    Property EarnedBandsValue() As Single
        Get
            Return mEarnedBandsValue
        End Get
        Set(ByVal Value As Single)
            mEarnedBandsValue = Value
        End Set
    End Property

    Private mPlannedTasksValue As Single
    Property PlannedTasksValue() As Single
        Get
            Return mPlannedTasksValue
        End Get
        Set(ByVal Value As Single)
            mPlannedTasksValue = Value
        End Set
    End Property

    Private mEarnedTasksValue As Single
    Property EarnedTasksValue() As Single
        Get
            Return mEarnedTasksValue
        End Get
        Set(ByVal Value As Single)
            mEarnedTasksValue = Value
        End Set
    End Property

    Private mActualTasksCost As Single
    Property ActualTasksCost() As Single
        Get
            Return mActualTasksCost
        End Get
        Set(ByVal Value As Single)
            mActualTasksCost = Value
        End Set
    End Property

#End Region

#Region "Type Three Accounting Methods Resource based for Bands and Tasks"

    ''' <summary>
    ''' Sum of each band's PlannedBandTotalResourceValue, rebuilt from zero by each accounting call
    ''' like the other sums in this class.
    ''' </summary>
    Private mPlannedBandsResourceValue As Single
    Property PlannedBandsResourceValue() As Single
        Get
            Return mPlannedBandsResourceValue
        End Get
        Set(ByVal Value As Single)
            mPlannedBandsResourceValue = Value
        End Set
    End Property
    ''' <summary>
    ''' With the default pReCalc of True, Progress recomputes and caches mProgress; with False the
    ''' PercentComplete cached by the last recalculation is returned.
    ''' </summary>
    Function PercentComplete(Optional ByVal pReCalc As Boolean = True) As Single

        If pReCalc Then mProgress = Progress(pReCalc)
        Return mProgress.PercentComplete

    End Function
    Private mEarnedBandsResourceValue As Single
    Property EarnedBandsResourceValue() As Single
        Get
            Return mEarnedBandsResourceValue
        End Get
        Set(ByVal Value As Single)
            mEarnedBandsResourceValue = Value
        End Set
    End Property

    Private mActualBandsResourceCost As Single
    Property ActualBandsResourceCost() As Single
        Get
            Return mActualBandsResourceCost
        End Get
        Set(ByVal Value As Single)
            mActualBandsResourceCost = Value
        End Set
    End Property

    Private mPlannedTasksResourceValue As Single
    Property PlannedTasksResourceValue() As Single
        Get
            Return mPlannedTasksResourceValue
        End Get
        Set(ByVal Value As Single)
            mPlannedTasksResourceValue = Value
        End Set
    End Property

    Private mEarnedTasksResourceValue As Single
    Property EarnedTasksResourceValue() As Single
        Get
            Return mEarnedTasksResourceValue
        End Get
        Set(ByVal Value As Single)
            mEarnedTasksResourceValue = Value
        End Set
    End Property

    Private mActualTasksResourceCost As Single
    Property ActualTasksResourceCost() As Single
        Get
            Return mActualTasksResourceCost
        End Get
        Set(ByVal Value As Single)
            mActualTasksResourceCost = Value
        End Set
    End Property
#End Region

#Region "SubBand Accounting"

    ''' <summary>
    ''' Sum of each band's PlannedSubBandsValue, taken from the bands visited by the last accounting
    ''' call.
    ''' </summary>
    Private mPlannedSubBandsValue As Single
    Property PlannedSubBandsValue() As Single
        Get
            Return mPlannedSubBandsValue
        End Get
        Set(ByVal Value As Single)
            mPlannedSubBandsValue = Value
        End Set
    End Property

    Private mEarnedSubBandsValue As Single
    Property EarnedSubBandsValue() As Single
        Get
            Return mEarnedSubBandsValue
        End Get
        Set(ByVal Value As Single)
            mEarnedSubBandsValue = Value
        End Set
    End Property

    Private mActualSubBandsCost As Single
    Property ActualSubBandsCost() As Single
        Get
            Return mActualSubBandsCost
        End Get
        Set(ByVal Value As Single)
            mActualSubBandsCost = Value
        End Set
    End Property

#End Region

#Region "Total Accounting"

    ''' <summary>
    ''' Sum of each band's PlannedTotalValue; like the other sums it is rebuilt from zero on each
    ''' accounting call and is not derived from the band, task and sub-band sums held here.
    ''' </summary>
    Private mPlannedTotalValue As Single
    Property PlannedTotalValue() As Single
        Get
            Return mPlannedTotalValue
        End Get
        Set(ByVal Value As Single)
            mPlannedTotalValue = Value
        End Set
    End Property

    Private mEarnedTotalValue As Single
    Property EarnedTotalValue() As Single
        Get
            Return mEarnedTotalValue
        End Get
        Set(ByVal Value As Single)
            mEarnedTotalValue = Value
        End Set
    End Property

    Private mActualTotalCost As Single
    Property ActualTotalCost() As Single
        Get
            Return mActualTotalCost
        End Get
        Set(ByVal Value As Single)
            mActualTotalCost = Value
        End Set
    End Property

#End Region

#Region "Duration"

    ''' <summary>
    ''' Cached result of the last Progress call made with pReCalc True; PercentComplete and Progress
    ''' return it when not recalculating.
    ''' </summary>
    Private mProgress As Dalrelia.DalreliaGeneral.DurationProgress
    ''' <summary>
    ''' Setting the method on each band's SubBands runs this same setter on the nested collection,
    ''' so it reaches every level below.
    ''' </summary>
    Public WriteOnly Property AccountingMethod() As DalreliaGeneral.eAccountingMethod
        Set(ByVal Value As DalreliaGeneral.eAccountingMethod)
            For Each lBand As cBand In mBandList
                lBand.AccountingMethod = Value
                lBand.SubBands.AccountingMethod = Value
            Next lBand
        End Set
    End Property

    ''' <summary>
    ''' With pReCalc, sums each band's duration days and completed days (asking each band to
    ''' recalculate too) and divides. Example: bands of 10 days with 4 complete and 30 days with 6
    ''' complete give 10 / 40 = 0.25, a fraction rather than a percentage. Without pReCalc the
    ''' cached value is returned unchanged.
    ''' </summary>
    Public ReadOnly Property Progress(Optional ByVal pReCalc As Boolean = False) As Dalrelia.DalreliaGeneral.DurationProgress
        Get
            If pReCalc Then
                Dim lp As DalreliaGeneral.DurationProgress
                With lp
                    .DurationDays = 0
                    .DurationDaysComplete = 0
                    .PercentComplete = 0
                End With

                For Each lBand As cBand In mBandList
                    Dim lBandProgress As DalreliaGeneral.DurationProgress = lBand.Progress(pReCalc)
                    lp.DurationDays += lBandProgress.DurationDays
                    lp.DurationDaysComplete += lBandProgress.DurationDaysComplete
                Next lBand

                ' The guard keeps an empty or zero-duration collection at PercentComplete 0
                ' instead of dividing by zero.
                If lp.DurationDays > 0 Then
                    lp.PercentComplete = lp.DurationDaysComplete / lp.DurationDays
                End If
                mProgress = lp
            End If
            Return mProgress
        End Get

    End Property
#End Region

#Region "Parent Band"
    ''' <summary>
    ''' Points every band in this collection at the same parent; the parent's own SubBands
    ''' collection is not changed here.
    ''' </summary>
    Public Sub SetParentBandForCollection(ByVal pParentBand As cBand)

        For Each lBand As cBand In mBandList
            lBand.ParentBand = pParentBand
        Next lBand
    End Sub

#End Region

    ''' <summary>
    ''' Asks each band to search itself and its sub-bands for the task ID. When no band reports it,
    ''' the function ends without a Return and so yields the Boolean default, False.
    ''' </summary>
    Public Function HasTaskInBand(ByVal pTaskID As Long) As Boolean

        For Each lBand As cBand In mBandList
            If lBand.HasTaskInBandOrSubBand(pTaskID) Then
                Return True
            End If
        Next lBand

    End Function

#Region "Public Properties"

#Region "Contains Point"

    ''' <summary>
    ''' Returns the innermost band under the point: once a band here contains it, the search goes
    ''' into that band's SubBands, which repeats the same step, so the deepest containing band wins.
    ''' Bands are tried in list order and the first match ends the search; Nothing means no band
    ''' contains the point.
    ''' </summary>
    Public Function ContainingBand(ByVal pPt As Point) As cBand

        For Each lBand As cBand In mBandList
            Dim lB As cBand = lBand.ContainingBand(pPt)
            If Not lB Is Nothing Then
                Dim lsb As cBand = lB.SubBands.ContainingBand(pPt)
                If lsb Is Nothing Then
                    Return lB
                Else
                    ' The outer band is deselected in favour of the inner band that is returned.
                    lB.Selected = False
                    Return lsb
                End If
            End If
        Next lBand

        Return Nothing
    End Function

#End Region

#Region "Undo"

    ''' <summary>
    ''' Each saved band's ClonedFromID names its source band's ID here; a saved band whose source
    ''' is not in this collection is skipped.
    ''' </summary>
    Public Sub Undo(ByVal pOrigBands As colBands)

        For Each lBand As cBand In pOrigBands.BandList
            If Not mBands Is Nothing Then
                Dim lBandOrig As cBand = Item(lBand.ClonedFromID)
                If Not lBandOrig Is Nothing Then lBandOrig.Undo(lBand)
            End If
        Next lBand
    End Sub

    ''' <summary>
    ''' Same matching as the collection overload: the current band whose ID equals the saved band's
    ''' ClonedFromID takes back the saved state, and nothing happens when no such band exists.
    ''' </summary>
    Public Sub Undo(ByVal pOrigBand As cBand)
        Dim lBandOrig As cBand = Item(pOrigBand.ClonedFromID)
        If Not lBandOrig Is Nothing Then lBandOrig.Undo(pOrigBand)

    End Sub

#End Region

#Region " Note Collections "

    ''' <summary>
    ''' Each band adds its notes to the project's note collection; the two Remove methods below call
    ''' the matching band methods in the same way.
    ''' </summary>
    Public Sub AddNotesToProjectCollection()

        For Each lBand As cBand In mBandList
            lBand.AddNotesToProjectCollection()
        Next lBand

    End Sub

    Public Sub RemoveNotesFromProjectCollectionBandsAndTasks()

        For Each lBand As cBand In mBandList
            lBand.RemoveNotesFromProjectCollectionBandsAndTasks()
        Next lBand

    End Sub
    Public Sub RemoveNotesFromProjectCollectionOnly()

        For Each lBand As cBand In mBandList
            lBand.RemoveNotesFromProjectCollectionOnly()
        Next lBand

    End Sub

    Public Sub UpdateBandNameProperties(ByVal pPropertiesNote As cPropertiesTextBox)

        For Each lBand As cBand In mBandList
            lBand.UpdateNameProperties(pPropertiesNote)
        Next lBand

    End Sub

#End Region

    Public Property PixelsXPerInch() As Single
        Get
            Return mPixelsXPerInch
        End Get
        Set(ByVal Value As Single)
            mPixelsXPerInch = Value
        End Set
    End Property
    Public Property PixelsYPerInch() As Single
        Get
            Return mPixelsYPerInch
        End Get
        Set(ByVal Value As Single)
            mPixelsYPerInch = Value
        End Set
    End Property
    ''' <summary>
    ''' PixelsPerRow and PixelsPerDay read and write the row-height and day-width fields, so there
    ''' are no separate values behind these names.
    ''' </summary>
    Public Property PixelsPerRow() As Single
        Get
            Return mRowHeightPixels
        End Get
        Set(ByVal Value As Single)
            mRowHeightPixels = Value
        End Set
    End Property
    Public Property PixelsPerDay() As Single
        Get
            Return mDayWidthPixels
        End Get
        Set(ByVal Value As Single)
            mDayWidthPixels = Value
        End Set
    End Property

    Public Property ChartBounds() As Rectangle
        Get
            Return mChartBounds
        End Get
        Set(ByVal Value As Rectangle)
            mChartBounds = Value
        End Set
    End Property

    Public Property HideActivities() As Boolean
        Get
            Return mHideActivities
        End Get
        Set(ByVal Value As Boolean)
            mHideActivities = Value
        End Set
    End Property

    ''' <summary>
    ''' Flips the flag and pushes the new state to every band through Thaw or Freeze, keeping the
    ''' collection flag and the bands in step.
    ''' </summary>
    Public Sub ToggleFrozen()
        If mFrozen = True Then
            mFrozen = False
            Thaw()
        Else
            mFrozen = True
            Freeze()
        End If
    End Sub
    ''' <summary>
    ''' Setting the property always runs Freeze or Thaw over all bands, even when the value does not
    ''' change.
    ''' </summary>
    Public Property Frozen() As Boolean
        Get
            Return mFrozen
        End Get
        Set(ByVal Value As Boolean)
            mFrozen = Value
            If mFrozen = False Then
                Thaw()
            Else
                Freeze()
            End If
        End Set
    End Property
    Public Function Freeze() As Boolean

        For Each lBand As cBand In mBandList
            lBand.Freeze()
        Next lBand
    End Function
    Public Function Thaw() As Boolean

        For Each lBand As cBand In mBandList
            lBand.Thaw()
        Next lBand
    End Function
    ''' <summary>
    ''' Like Frozen, setting this flag also pushes UserRestrict or UserUnRestrict to every band,
    ''' even when the value does not change.
    ''' </summary>
    Public Property UserRestricted() As Boolean
        Get
            Return mUserRestricted
        End Get
        Set(ByVal Value As Boolean)
            mUserRestricted = Value
            'this flag is transferred to cBand upon load of project
            If mUserRestricted = False Then
                UserUnRestrict()
            Else
                UserRestrict()
            End If
        End Set
    End Property
    Public Function UserRestrict() As Boolean

        For Each lBand As cBand In mBandList
            lBand.UserRestrict()
        Next lBand
    End Function
    Public Function UserUnRestrict() As Boolean

        For Each lBand As cBand In mBandList
            lBand.UserUnRestrict()
        Next lBand

    End Function
    ''' <summary>
    ''' Normalises a band before storing it: a band without a GUID gets one, an entry with the same
    ''' GUID is replaced, a zero or clashing ID is renewed, and an empty name is filled in. Returns
    ''' the band's ID, or 0 when the SortedList insertion throws, since Return Nothing in a Long
    ''' function yields 0. Value is ByRef, so these changes are made on the caller's band.
    ''' </summary>
    Public Function Add(ByRef Value As cBand) As Long
        With Value
            If Value.globalID = Guid.Empty.ToString Then
                .gID = Guid.NewGuid
            End If

            ' A band already stored under the same GUID is removed first, so adding it again
            ' replaces the old entry instead of throwing a duplicate-key error.
            If Me.ContainsGUID(Value.gID) Then Me.Remove(Value)

            'If this is a new band instance then get a unique ID
            If Value.ID = 0 Then
                ' GetUniqueID takes the next number from the project's shared maximum, so the new
                ' ID is unique across the project's collections, not only this one.
                Value.ID = Me.GetUniqueID
            End If

            'Assure that band ID is unique in this collection
            If Me.ContainsID(Value.ID) Then Value.ID = Me.GetUniqueID

            ' An unnamed band gets 'Band ' plus its ID formatted with at least three digits; ID 7
            ' gives 'Band 007' and ID 1234 gives 'Band 1234'.
            If Value.Name = "" Then Value.Name = "Band " & Format(Value.ID, "000")

            Try
                mBands.Add(Value.globalID, Value)
                ' Only the project band collection (the first one counted by the two-argument
                ' constructor) raises the project's band total, so temporary groupings do not
                ' inflate it.
                If mProjectBandCollection Then
                    mProject.sTotalBands += 1
                End If
                ' Raising the project maximum keeps later GetUniqueID calls above any ID brought
                ' in by a loaded or pasted band. Example: adding a band with ID 50 while the
                ' maximum is 42 sets both the project maximum and mMaxID to 50, so the next new
                ' band gets 51. Both assignments belong to the single-line If.
                If .ID > mProject.sMaxBandID Then mProject.sMaxBandID = .ID : mMaxID = .ID
            Catch ex As Exception
                Debug.Print("colBands:Add: " & ex.Message)
                Return Nothing
            End Try

            Return .ID

        End With
    End Function

    ''' <summary>
    ''' Lookup by global ID uses the SortedList key, so it is a binary search; TryGetValue gives
    ''' Nothing for an unknown key instead of throwing.
    ''' </summary>
    Public Function Item(ByVal pGUIDKey As String) As cBand
        Dim lBand As cBand = Nothing
        If mBands.TryGetValue(pGUIDKey, lBand) Then
            Return lBand
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Linear scan by numeric ID that returns the first match; Add keeps IDs unique within one
    ''' collection.
    ''' </summary>
    Public Function Item(ByVal pID As Long) As cBand
        'NOTE: This will be a performance problem for large projects, it needs to be optimized     
        For Each lBand As cBand In mBandList
            If lBand.ID = pID Then
                Return lBand
            End If
        Next lBand

        Return Nothing ' Not found

    End Function

    ''' <summary>
    ''' Names may repeat, so this returns only the first band with that name in GUID key order, or
    ''' Nothing.
    ''' </summary>
    Public Function ItemWithName(ByVal pName As String) As cBand

        For Each lBand As cBand In mBandList
            If lBand.Name = pName Then
                Return lBand
            End If
        Next lBand

        Return Nothing ' Not found

    End Function

    ''' <summary>
    ''' Linear scan returning the first band with the given WBS ID; ItemWithWBSName below does the
    ''' same by WBS name.
    ''' </summary>
    Public Function ItemWithWbsID(ByVal pWbsId As Long) As cBand

        For Each lBand As cBand In mBandList
            If lBand.WbsId = pWbsId Then
                Return lBand
            End If
        Next lBand

        Return Nothing 'Not Found

    End Function
    Public Function ItemWithWBSName(ByVal pWBSName As String) As cBand

        For Each lBand As cBand In mBandList
            If lBand.WbsName = pWBSName Then
                Return lBand
            End If
        Next lBand

        Return Nothing ' Not found
    End Function

    ''' <summary>
    ''' Linear ID check used by Add to detect clashes within this collection only.
    ''' </summary>
    Private Function ContainsID(ByVal pID As Long) As Boolean

        For Each lBand As cBand In mBandList
            If lBand.ID = pID Then Return True
        Next lBand

        Return False
    End Function
    Public Function ContainsGUID(ByVal pGUID As System.Guid) As Boolean
        Dim lband As cBand = Nothing
        Return mBands.ContainsKey(pGUID.ToString)
    End Function
    Public ReadOnly Property ID() As Long
        Get
            Return mID
        End Get
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property
    Public Property ParentBand() As cBand
        Get
            Return mParentBand
        End Get
        Set(ByVal Value As cBand)
            mParentBand = Value
        End Set
    End Property

    ''' <summary>
    ''' Every band without a parent is set to level 0 and then asked to renumber the bands beneath
    ''' it.
    ''' </summary>
    Public Sub ResetRootLevels()

        Dim lRootBands As colBands = RootBands()
        If Not lRootBands Is Nothing Then
            For Each lBind As cBand In lRootBands.mBandList
                lBind.Level = 0
                lBind.ResetLevels()
            Next lBind
        End If

    End Sub

    ''' <summary>
    ''' Each band here becomes pLevel + 1 and its sub-bands are renumbered from that level, so a
    ''' call with 0 sets these bands to 1 and their sub-bands to 2.
    ''' </summary>
    Public Sub ResetLevels(ByVal pLevel As Integer)
        'Resets Band Level Based on WBS Stucture
        Dim llevel As Integer = pLevel + 1
        For Each lBnd As cBand In mBandList
            lBnd.Level = llevel
            lBnd.SubBands.ResetLevels(llevel)
        Next lBnd
    End Sub

    ''' <summary>
    ''' Replacing the SortedList does not move mBandList, which still views the old list; Clone and
    ''' Copy therefore set BandList to the new Values right after.
    ''' </summary>
    Public Property Bands() As SortedList(Of String, cBand)
        Get
            Return mBands
        End Get
        Set(ByVal Value As SortedList(Of String, cBand))
            mBands = Value
        End Set
    End Property

    ''' <summary>
    ''' Highest MaxRowID reported by any band, or 0 for an empty collection.
    ''' </summary>
    Public Function MaxRowID() As Integer
        Dim lRowID As Integer = 0
        Dim lTest As Integer = 0
        For Each lband As cBand In mBandList
            lTest = lband.MaxRowID
            If lTest > lRowID Then lRowID = lTest
        Next

        Return lRowID

    End Function

    ''' <summary>
    ''' Lays out bands in start-date order: each band takes the next row, its tasks follow, then its
    ''' sub-bands through this same method, and the returned row is where the next band starts.
    ''' Example: a band placed at row 5 with no tasks and no sub-bands calls the empty SubBands with
    ''' 6, which returns 6 unchanged, so the next band goes to row 6.
    ''' </summary>
    Public Function MoveBandsAndTasksToNewRow(ByVal pChart As frmChart, _
                                            ByVal pStartRow As Integer, _
                                            ByVal pRows As colChartRows) As Integer

        ' Moves bands and tasks by sub band first
        ' Sub Bands are prioritized over Based on RelationShip i.e. Child schedule must follow parent schedule.
        ' If a Child (sub-band) Cross Schedules another Child (sub-band) then Root Parents take 
        ' Precidence of schedule and move first
        Dim lBandsByStartDate As IList(Of cBand)
        Dim lNextStartRow As Integer
        lBandsByStartDate = BandsSortedByStartDateAscending()

        lNextStartRow = pStartRow
        For Each lBand As cBand In lBandsByStartDate
            ' Rows are added ahead of need, with ten spare; with 50 rows and a next start row of
            ' 52, 52 - 50 + 10 = 12 rows are added.
            If lNextStartRow >= pRows.Count Then
                pRows.AddRows(lNextStartRow - pRows.Count + 10)
            End If
            lBand.MoveToNewRow(lNextStartRow)
            ' The chart places the tasks from the row below the band and returns the row the
            ' sub-bands build on; with no tasks the sub-bands start right below the band.
            If lBand.Tasks.Count > 0 Then lNextStartRow = pChart.MoveTasksToNewRow(lBand.Tasks, lNextStartRow + 1)
            lNextStartRow = lBand.SubBands.MoveBandsAndTasksToNewRow(pChart, lNextStartRow + 1, pRows)
        Next lBand

        Return lNextStartRow

    End Function

    ''' <summary>
    ''' Shifts every band by pDeltaRows rows using the project chart's rows. Example: a band on row
    ''' ID 12 with pDeltaRows -3 moves to row ID 9; if that row does not exist the band is logged
    ''' and left where it is.
    ''' </summary>
    Public Sub MoveBandsToNewRow(ByVal pDeltaRows As Integer)
        Dim lNewRow As cChartRow
        Dim lChartRows As colChartRows = mProject.ProjChart.ChartRows
        For Each lBand As cBand In mBandList
            If Not lBand.ChartRow Is Nothing Then
                lNewRow = lChartRows.Item(lBand.ChartRow.ID + pDeltaRows)
                If Not lNewRow Is Nothing Then
                    lBand.MoveToNewRow(lNewRow)
                Else
                    Debug.Print("colBands.MoveBandsToNewRow - oNewRow is nothing for OldRowID:{0} pDeltaRows:{1}", lBand.ChartRow.ID, pDeltaRows)
                End If
            Else
                Debug.Print("colBands.MoveBandsToNewRow - oBand:{0}.ChartRow is nothing", lBand.ID)
            End If
        Next lBand

    End Sub
    ''' <summary>
    ''' Like MoveBandsToNewRow but with the caller's rows, and missing target rows are created
    ''' instead of skipped.
    ''' </summary>
    Public Sub PasteBandsToNewRow(ByVal pDeltaRows As Integer, ByVal pChartRows As colChartRows)
        Dim lNewRow As cChartRow
        Dim lChartRows As colChartRows = pChartRows
        For Each lBand As cBand In mBandList
            If Not lBand.ChartRow Is Nothing Then
                lNewRow = lChartRows.Item(lBand.ChartRow.ID + pDeltaRows)
                If lNewRow Is Nothing Then
                    'the band is to be on a row that hasn't been added to the collection yet, so add rows
                    lChartRows.AddRows(lBand.ChartRow.ID + pDeltaRows - lChartRows.Count + 5)
                    lNewRow = lChartRows.Item(lBand.ChartRow.ID + pDeltaRows)
                End If
                If Not lNewRow Is Nothing Then
                    lBand.PasteToNewRow(lNewRow, pChartRows)
                Else
                    Debug.Print("colBands.PasteBandsToNewRow - oNewRow is nothing for OldRowID:{0} pDeltaRows:{1}", lBand.ChartRow.ID, pDeltaRows)
                End If
            Else
                Debug.Print("colBands.PasteBandsToNewRow - oBand:{0}.ChartRow is nothing", lBand.ID)
            End If
        Next lBand

    End Sub
    ''' <summary>
    ''' Each band receives itself as the second argument.
    ''' </summary>
    Public Sub UpdateResourceAssignmentsAfterPaste(ByVal pProject As cDalreliaProject)
        For Each lBand As cBand In mBandList
            lBand.UpdateResourceAssignmentsAfterPaste(pProject, lBand)
        Next lBand
    End Sub

    Public Sub RemoveResourceAssignments()
        For Each lBand As cBand In mBandList
            lBand.RemoveResourceAssignments()
        Next lBand
    End Sub
    ''' <summary>
    ''' Both keyed lists are emptied only when mBands has entries, so with an empty mBands the
    ''' outline list is left as it was. mBandList views mBands and so is empty afterwards as well.
    ''' </summary>
    Public Sub Clear()
        If mBands.Count > 0 Then
            mBands.Clear()
            mBandsByOutline.Clear()
        End If
        mUserRestricted = False
    End Sub

    Public Property ChartStartXOffset() As Single
        Get
            Return mChartStartXOffset
        End Get
        Set(ByVal Value As Single)
            mChartStartXOffset = Value
        End Set

    End Property

    ''' <summary>
    ''' Also caches the day's start pixel as ChartStartXOffset; assigning Nothing leaves the
    ''' previous offset in place.
    ''' </summary>
    Public Property ChartStartDay() As cCalendarDay
        Get
            Return mChartStartDay
        End Get
        Set(ByVal Value As cCalendarDay)
            mChartStartDay = Value
            If Not mChartStartDay Is Nothing Then
                mChartStartXOffset = mChartStartDay.XStartPixels
            End If
        End Set
    End Property

    Public Property ChartEndDay() As cCalendarDay
        Get
            Return mChartEndDay
        End Get
        Set(ByVal Value As cCalendarDay)
            mChartEndDay = Value
        End Set
    End Property

    Public Property ChartWidth() As Integer
        Get
            Return mChartWidth
        End Get
        Set(ByVal Value As Integer)
            mChartWidth = Value
        End Set
    End Property

    Public Property ChartHeight() As Integer
        Get
            Return mChartHeight
        End Get
        Set(ByVal Value As Integer)
            mChartHeight = Value
        End Set
    End Property

    Public Property ChartRowHeight() As Integer
        Get
            Return mChartRowHeight
        End Get
        Set(ByVal Value As Integer)
            mChartRowHeight = Value
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return mBands.Count
        End Get
    End Property

    ''' <summary>
    ''' Removes by global ID; a GUID not in the list changes nothing, since SortedList.Remove then
    ''' returns False rather than throwing.
    ''' </summary>
    Public Sub Remove(ByVal Value As cBand)

        Try
            mBands.Remove(Value.globalID)
        Catch ex As Exception
            Debug.Print("colBands:Remove: " & ex.Message)
        End Try

    End Sub

    Private mOutline As cOutline = New cOutline
    Public ReadOnly Property Outline() As cOutline
        Get
            Return mOutline
        End Get
    End Property

    ''' <summary>
    ''' The index is 1-based and counts positions in mBandList, which is GUID key order; an
    ''' out-of-range index is caught and returns Nothing.
    ''' </summary>
    ReadOnly Property ItemIndexOf(ByVal pIndex As Integer) As cBand
        Get
            Try
                Return mBandList.Item(pIndex - 1)
            Catch ex As Exception
                Debug.Print("colBands:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' With a project, the project's maximum is the single source of IDs: a maximum of 41 yields 42
    ''' and stores 42 back in both places. Without a project only the local counter advances, for
    ''' example from 5 to 6.
    ''' </summary>
    Public Function GetUniqueID() As Long

        If mProject Is Nothing = False Then
            'Always get new unique number from project instance
            mMaxID = mProject.sMaxBandID
            mMaxID += 1
            mProject.sMaxBandID = mMaxID
            Return mMaxID
        Else
            mMaxID += 1
            'this case is used for operations sucha as copy - immediate paste where the new instance doesn't have to be unique 
            'because then new instance will get a new unique value from add method if it is added to DB
            Return mMaxID
        End If

    End Function

    ''' <summary>
    ''' The getter takes the view from mBands again when mBandList is Nothing; the setter lets a
    ''' collection whose mBands was replaced point the view at the new list.
    ''' </summary>
    Public Property BandList() As IList(Of cBand)
        Get
            If mBandList Is Nothing Then
                If mBands IsNot Nothing Then mBandList = mBands.Values 'snapshot of values
            End If
            Return mBandList
        End Get
        Set(ByVal Value As IList(Of cBand))
            mBandList = Value
        End Set
    End Property

    ''' <summary>
    ''' Keyed by outline level string and filled only by GetBandForOutlineLevel; it is separate from
    ''' mBands, which is keyed by GUID.
    ''' </summary>
    ReadOnly Property BandsByOutline() As SortedList(Of String, cBand)
        Get
            Return mBandsByOutline
        End Get
    End Property
    ReadOnly Property BandOutlineList() As IList(Of cBand)
        Get
            Return mBandOutlineList
        End Get
    End Property

    Public Property Properties() As cProperties
        Get
            Return mProperties
        End Get
        Set(ByVal Value As cProperties)
            mProperties = Value
        End Set
    End Property

    ''' <summary>
    ''' Each band's name note takes BandNameDefault from that band's own Properties, not from this
    ''' collection's.
    ''' </summary>
    Public Sub SetAllBandNamePropertiesToClassDefault()
        For Each lband As cBand In mBandList
            lband.BandName.PropertiesNote = lband.Properties.BandNameDefault
        Next
    End Sub

#End Region

#Region "Span Functions"

    ''' <summary>
    ''' Earliest StartDate among the bands; an empty collection returns Date.MaxValue.
    ''' </summary>
    Public Function StartDate() As Date
        Dim lTestDate As Date
        Dim lBaseDate As Date = Date.MaxValue
        For Each lBand In mBandList
            lTestDate = lBand.StartDate
            If lTestDate < lBaseDate Then lBaseDate = lTestDate
        Next lBand
        Return lBaseDate

    End Function

    ''' <summary>
    ''' Earliest SpanStart among the bands, with the same Date.MaxValue result when the collection
    ''' is empty.
    ''' </summary>
    Public ReadOnly Property SpanStart() As Date
        Get
            Dim lTestDate As Date
            Dim lBaseDate As Date = Date.MaxValue
            For Each lBand In mBandList
                lTestDate = lBand.SpanStart
                If lTestDate < lBaseDate Then lBaseDate = lTestDate
            Next lBand
            Return lBaseDate
        End Get
    End Property

    ''' <summary>
    ''' Only root bands are refreshed; each updates its task counts before its spans are reset.
    ''' </summary>
    Public Sub ResetRootBandsSpanStartEnd()

        For Each lband As cBand In mBandList
            If lband.ParentBand Is Nothing Then
                lband.UpdateTaskCounts()
                lband.ResetSpans()
            End If
        Next

    End Sub

    ''' <summary>
    ''' The anchor band is the one with ID 1, or else the lowest-ID band. A band whose WBS parent ID
    ''' resolves here moves under that parent; any other band, whether its parent ID is 0 or not
    ''' found, moves under the anchor unless it is the anchor. Parents are looked up only in this
    ''' collection.
    ''' </summary>
    Public Sub ResetBandParentsFromWbsId()
        Dim lRootBand As cBand = Item(1)
        If lRootBand Is Nothing Then lRootBand = FirstBand()
        For Each lBand As cBand In mBandList
            If lBand.WbsParentWbsId > 0 Then
                Dim lParentBand As cBand = ItemWithWbsID(lBand.WbsParentWbsId)
                If Not lParentBand Is Nothing Then
                    lBand.ChangeToSubBandofParentBand(lParentBand)
                ElseIf lBand.ID <> lRootBand.ID Then
                    lBand.ChangeToSubBandofParentBand(lRootBand)
                End If
            ElseIf lBand.ID <> lRootBand.ID Then
                lBand.ChangeToSubBandofParentBand(lRootBand)
            End If
        Next lBand
    End Sub

    ''' <summary>
    ''' Unlike ResetBandParentsFromWbsId, bands whose WBS parent is not found, or that have none,
    ''' stay where they are.
    ''' </summary>
    Public Sub SetParentBandsFromWbsId()
        For Each lBand As cBand In mBandList
            If lBand.WbsParentWbsId > 0 Then
                Dim lParentBand As cBand = ItemWithWbsID(lBand.WbsParentWbsId)
                If Not lParentBand Is Nothing Then
                    lBand.ChangeToSubBandofParentBand(lParentBand)
                End If
            End If
        Next lBand
    End Sub


    ''' <summary>
    ''' Sums each band's refreshed task count, which UpdateTaskCounts on the band returns.
    ''' </summary>
    Public Function UpdateTaskCounts() As Integer
        Dim lTotalTasks As Integer = 0
        For Each lBand As cBand In mBandList
            lTotalTasks += lBand.UpdateTaskCounts
        Next lBand
        Return lTotalTasks
    End Function

    Public Function TotalTasks() As Integer
        Dim lTotalTasks As Integer = 0
        For Each lBand As cBand In mBandList
            lTotalTasks += lBand.TotalTasks
        Next lBand
        Return lTotalTasks
    End Function

    ''' <summary>
    ''' The ID is padded to six digits before the name, so string order follows numeric ID for IDs
    ''' below one million: ID 7 named X gives '000007X', which sorts before ID 12's '000012…'. As in
    ''' BandsSortedByStartDateAscending, the returned Values view fills as the list does.
    ''' </summary>
    Public Function SortedListByBandidBandName() As IList(Of cBand)
        Dim lNew As SortedList(Of String, cBand) = New SortedList(Of String, cBand)
        Dim lReturn As IList(Of cBand) = lNew.Values
        Dim lSpanId As String
        For Each lBand As cBand In mBandList
            lSpanId = lBand.ID.ToString("000000") & lBand.Name
            lNew.Add(lSpanId, lBand)
        Next
        Return lReturn
    End Function

    Public Sub SpanChangeFreeze(ByVal pValue As Boolean)

        For Each lBand As cBand In mBandList
            lBand.SpanChangeFreeze = pValue
        Next lBand

    End Sub

    Public Sub SpanStartEndClear()
        For Each lBand As cBand In mBandList
            lBand.SpanStartEndClear()
        Next lBand
    End Sub

    ''' <summary>
    ''' Earliest non-Nothing StartDay, compared with cCalendarDay's &lt; operator; Nothing when no
    ''' band has a start day.
    ''' </summary>
    Public Function StartDay() As cCalendarDay
        Dim lTestDay As cCalendarDay
        Dim lBaseDay As cCalendarDay = Nothing
        For Each lBand In mBandList
            lTestDay = lBand.StartDay
            If Not lTestDay Is Nothing Then
                If lBaseDay Is Nothing Then
                    lBaseDay = lTestDay
                ElseIf lTestDay < lBaseDay Then
                    lBaseDay = lTestDay
                End If
            End If
        Next lBand
        Return lBaseDay

    End Function

    ''' <summary>
    ''' Reads each band's StartDay as well, so it returns the same day as StartDay().
    ''' </summary>
    Public ReadOnly Property SpanStartDay() As cCalendarDay
        Get
            Dim lTestDay As cCalendarDay
            Dim lBaseDay As cCalendarDay = Nothing
            For Each lBand In mBandList
                lTestDay = lBand.StartDay
                If Not lTestDay Is Nothing Then
                    If lBaseDay Is Nothing Then
                        lBaseDay = lTestDay
                    ElseIf lTestDay < lBaseDay Then
                        lBaseDay = lTestDay
                    End If
                End If
            Next lBand
            Return lBaseDay
        End Get
    End Property
    Public Sub ExpandAll()
        For Each lBand As cBand In mBandList
            lBand.ExpandAll()
        Next lBand
    End Sub

    Public Sub CollapseAll()
        For Each lBand As cBand In mBandList
            lBand.CollapseAll()
        Next lBand
    End Sub

    ''' <summary>
    ''' Latest EndDate among the bands; an empty collection returns Date.MinValue.
    ''' </summary>
    Public Function EndDate() As Date
        Dim lTestDate As Date
        Dim lBaseDate As Date = Date.MinValue
        For Each lBand In mBandList
            lTestDate = lBand.EndDate
            If lTestDate > lBaseDate Then lBaseDate = lTestDate
        Next lBand
        Return lBaseDate
    End Function

    ''' <summary>
    ''' Latest SpanEnd among the bands, or Date.MinValue when the collection is empty.
    ''' </summary>
    Public ReadOnly Property SpanEnd() As Date
        Get
            Dim lTestDate As Date
            Dim lBaseDate As Date = Date.MinValue
            For Each lBand In mBandList
                lTestDate = lBand.SpanEnd
                If lTestDate > lBaseDate Then lBaseDate = lTestDate
            Next lBand
            Return lBaseDate
        End Get
    End Property

    ''' <summary>
    ''' Starts from the lowest-ID band's SpanEndDay when that band has tasks or sub-bands, then
    ''' takes the latest non-Nothing SpanEndDay of all bands. Nothing is returned for an empty
    ''' collection or when no band has an end day.
    ''' </summary>
    Public ReadOnly Property SpanEndDay() As cCalendarDay
        Get
            Dim lTestDay As cCalendarDay
            Dim lBaseDay As cCalendarDay
            Dim lBand As cBand = FirstBand()
            If lBand Is Nothing Then
                Return Nothing
            ElseIf lBand.Tasks.Count = 0 And lBand.SubBands.Count = 0 Then
                lBaseDay = Nothing
            Else
                lBaseDay = lBand.SpanEndDay
            End If
            For Each lBand In mBandList
                lTestDay = lBand.SpanEndDay
                If Not lTestDay Is Nothing Then
                    If lBaseDay Is Nothing Then
                        lBaseDay = lTestDay
                    ElseIf lTestDay > lBaseDay Then
                        lBaseDay = lTestDay
                    End If
                End If
            Next
            Return lBaseDay
        End Get
    End Property

    ''' <summary>
    ''' The band with the lowest ID, not the first in list order; ties keep the earlier band in GUID
    ''' key order.
    ''' </summary>
    Public ReadOnly Property FirstBand() As cBand

        Get
            If mBands.Count = 0 Then Return Nothing

            Dim lFirstBand As cBand = Nothing
            For Each lBand As cBand In mBandList
                If lFirstBand Is Nothing Then
                    lFirstBand = lBand
                Else
                    If lBand.ID < lFirstBand.ID Then lFirstBand = lBand
                End If
            Next lBand
            Return lFirstBand

        End Get
    End Property

    ''' <summary>
    ''' The band with the highest ID, found the same way as FirstBand.
    ''' </summary>
    Public ReadOnly Property LastBand() As cBand

        Get
            If mBands.Count = 0 Then Return Nothing

            Dim lFirstBand As cBand = Nothing
            For Each lBand As cBand In mBandList
                If lFirstBand Is Nothing Then
                    lFirstBand = lBand
                Else
                    If lBand.ID > lFirstBand.ID Then lFirstBand = lBand
                End If
            Next lBand
            Return lFirstBand

        End Get
    End Property
#End Region

#Region "Outline Functions"


    ''' <summary>
    ''' A getter with side effects: it parses the outline string with cOutline, finds or creates the
    ''' top-level band here, then walks levels 2 to Level, finding or creating one sub-band per
    ''' level under the band above. New bands are named 'Band ' plus their level string and recorded
    ''' in the matching BandsByOutline, so a repeat call returns the same band. The innermost band
    ''' is returned.
    ''' </summary>
    Public ReadOnly Property GetBandForOutlineLevel(ByVal pLevel As String) As cBand
        Get
            Dim lLevel As String = pLevel
            Dim llevelNbr As Integer
            Dim lBand As cBand
            Dim lOutline As cOutline = New cOutline
            lOutline.CreateOutlineFromNumberString = lLevel
            Dim loLevel As String() = lOutline.OutlineStringArray
            mBandsByOutline.TryGetValue(loLevel(0), lBand)
            If lBand Is Nothing Then
                ' A missing top-level band is created with this collection's project and
                ' properties, added through Add, and indexed by its level-1 outline string.
                lBand = New cBand(mProject, mProperties)
                Dim lBandLevel As String = lOutline.OutlineStringAtLevel(1)
                lBand.Outline.CreateOutlineFromNumberString = lBandLevel
                lBand.Name = "Band " & lBandLevel
                Me.Add(lBand)
                mBandsByOutline.Add(lBandLevel, lBand)
            End If

            Dim lSubBand As cBand
            Dim lSubBandLevel As String
            For llevelNbr = 2 To lOutline.Level
                lSubBandLevel = lOutline.OutlineStringAtLevel(llevelNbr)
                lBand.SubBands.BandsByOutline.TryGetValue(lSubBandLevel, lSubBand)
                If lSubBand Is Nothing Then
                    ' A new sub-band gets its parent before SubBandAdd and is indexed in the
                    ' parent's own outline list so the next lookup at this level finds it.
                    lSubBand = New cBand(mProject, mProperties)
                    lSubBand.ParentBand = lBand
                    lSubBand.Outline.CreateOutlineFromNumberString = lSubBandLevel
                    lSubBand.Name = "Band " & lSubBandLevel
                    lBand.SubBandAdd(lSubBand)
                    lBand.SubBands.BandsByOutline.Add(lSubBandLevel, lSubBand)
                End If
                lBand = lSubBand
            Next

            Return lBand

        End Get

    End Property

#End Region

#Region "Search and Select"


    ''' <summary>
    ''' Sets both the search flag and the selection flag on each band held in this collection.
    ''' </summary>
    Public WriteOnly Property SetSearchAndSelected() As Boolean
        Set(ByVal value As Boolean)

            For Each lBand As cBand In mBandList
                lBand.SearchSelected = value
                lBand.Selected = value
            Next lBand

        End Set
    End Property
    Public WriteOnly Property SetSearchSelectedIncludingSubBands() As Boolean
        Set(ByVal value As Boolean)

            For Each lBand As cBand In mBandList
                lBand.SearchSelectedIncludingSubBands = value
            Next lBand

        End Set
    End Property

    Public WriteOnly Property SetSearchSelected() As Boolean
        Set(ByVal value As Boolean)

            For Each lBand As cBand In mBandList
                lBand.SearchSelected = value
            Next lBand

        End Set
    End Property
    Public WriteOnly Property SetSelected() As Boolean
        Set(ByVal value As Boolean)

            For Each lBand As cBand In mBandList
                lBand.Selected = value
            Next lBand

        End Set
    End Property

    ''' <summary>
    ''' Returns a new grouping of the search-selected bands here; SaveSearchSelection writes the IDs
    ''' from this result.
    ''' </summary>
    Public Function SearchSelected() As colBands
        Dim lBands As colBands = New colBands(mProject)
        For Each lBand As cBand In mBandList
            If lBand.SearchSelected Then
                lBands.Add(lBand)
            End If
        Next lBand
        Return lBands
    End Function
    ''' <summary>
    ''' Returns a new grouping of the bands flagged for trend data, the same filter TrendDataSave
    ''' and TrendDataClear use.
    ''' </summary>
    Public Function TrendData() As colBands
        Dim lBands As colBands = New colBands(mProject)
        For Each lBand As cBand In mBandList
            If lBand.TrendData Then
                lBands.Add(lBand)
            End If
        Next lBand
        Return lBands
    End Function

    Public Sub ResetAllSelected()

        For Each lBand As cBand In mBandList
            lBand.ResetAllSelected()

        Next lBand

    End Sub

    ''' <summary>
    ''' In single-select mode every band not under the point is deselected and the loop runs to the
    ''' end, so the last containing band in list order is returned. In multi-select mode the first
    ''' containing band ends the loop and other bands keep their selection. Nothing means no band
    ''' contains the point.
    ''' </summary>
    Public Function Selected(ByVal pX As Integer, ByVal pY As Integer, _
                             Optional ByVal pMultiSelect As Boolean = False) As cBand
        Dim lPt As System.Drawing.Point = New Point(pX, pY)
        Dim lReturnBand As cBand = Nothing
        Dim lBand As cBand
        For Each lBand In mBandList
            With lBand
                If .Contains(lPt) Then
                    lReturnBand = lBand
                    If pMultiSelect Then Exit For  'Exit as soon as the first band is found
                Else
                    If Not pMultiSelect Then .Selected = False
                End If
            End With
        Next lBand
        Return lReturnBand

    End Function
    ''' <summary>
    ''' Each band is tested before its sub-bands, in list order, and the first hit is returned; the
    ''' recursion through SubBands reaches any depth.
    ''' </summary>
    ReadOnly Property GetBandAtY(ByVal pY As Integer) As cBand
        Get
            Dim lBandAtY As cBand
            If mBands Is Nothing Then Return Nothing
            For Each lBand As cBand In mBandList
                'Test Primary Band
                If lBand.At(pY) Then Return lBand
                'Test SubBands
                lBandAtY = lBand.SubBands.GetBandAtY(pY)
                If Not lBandAtY Is Nothing Then Return lBandAtY
            Next lBand
            Return Nothing
        End Get
    End Property
#End Region

#Region "Band Activities"
    ''' <summary>
    ''' Asks each band that is not frozen to process its tasks; frozen bands are left untouched.
    ''' </summary>
    Public Sub DalreliaBandTasks()
        If mBands Is Nothing Then Exit Sub
        For Each lBand As cBand In mBandList
            If Not lBand.Frozen Then lBand.DalreliaTasks()
        Next lBand
    End Sub

    ''' <summary>
    ''' Merges each band's span days into one new colDays through AddDays; how overlapping days
    ''' combine is up to colDays.
    ''' </summary>
    Public Function SpanDaysForBandsSpan() As colDays
        Dim lDays As colDays = New colDays
        For Each lBand As cBand In mBandList
            lDays.AddDays(lBand.SpanDaysForBandSpan)
        Next lBand
        Return lDays
    End Function

    Public Function WorkDaysForBandsSpan() As colDays

        Dim lDays As colDays = New colDays
        For Each lBand As cBand In mBandList
            lDays.AddDays(lBand.WorkDaysForBandSpan)
        Next lBand
        Return lDays

    End Function
    Public Function WorkDaysForAllTasksInBands() As colDays

        Dim lDays As colDays = New colDays
        For Each lBand As cBand In mBandList
            lDays.AddDays(lBand.WorkDaysForBandAndSubBandTasks)
        Next lBand
        Return lDays

    End Function

#End Region

#Region "Check-In Check-Out"

    ''' <summary>
    ''' For each band that is not frozen, its tasks leave their rows, the band and its row are
    ''' unlinked in both directions, and its sub-bands are unlinked through this same method. Frozen
    ''' bands keep their rows, and so do their sub-bands.
    ''' </summary>
    Public Sub RemoveFromChartRows()
        If mBands Is Nothing Then Exit Sub
        For Each lBand As cBand In mBandList
            If Not lBand.Frozen Then
                lBand.Tasks.RemoveFromChartRows()

                lBand.ChartRow.Bands.Remove(lBand)
                lBand.ChartRow = Nothing
                lBand.SubBands.RemoveFromChartRows()

            End If
        Next lBand
    End Sub

    ''' <summary>
    ''' Places bands in start-date order, each on the next empty row after the highest row used so
    ''' far, and links band and row both ways. A band that is not frozen then lays out its own
    ''' content from that row, and the last row it reports raises the running maximum. Frozen bands
    ''' take a row but lay out nothing further. Returns the highest row used, or pStartRow when
    ''' nothing was placed.
    ''' </summary>
    Public Function DalreliaBands(ByVal pChartRows As colChartRows, _
                                 ByVal pDalreliaTasksDateMinGap As Integer, ByVal pDalreliaTasksNameResetToTaskLength As Boolean, _
                                 Optional ByVal pStartRow As Long = 0) As Integer
        Dim lBandsByStartDate As IList(Of cBand)
        Dim lNewChartRow As cChartRow
        Dim lBandLastRow As Integer
        Dim lReturnLastRow As Integer

        lBandsByStartDate = BandsSortedByStartDateAscending()
        lBandLastRow = pStartRow
        If Not mBands Is Nothing Then
            For Each lband As cBand In lBandsByStartDate
                lNewChartRow = pChartRows.NextEmptyRow(lBandLastRow)
                If Not lNewChartRow Is Nothing Then
                    lNewChartRow.Bands.Add(lband)
                    lband.ChartRow = lNewChartRow
                    If Not lband.ChartRow Is Nothing Then
                        ' The running row only moves forward, so the next band's empty-row search
                        ' starts after this band and everything it placed.
                        If lband.ChartRow.ChartRowNumber > lBandLastRow Then
                            lBandLastRow = lband.ChartRow.ChartRowNumber
                        End If
                        If Not lband.Frozen Then
                            lReturnLastRow = lBandLastRow
                            If pStartRow > 0 Then
                                lReturnLastRow = lband.DalreliaBands(pChartRows, lReturnLastRow, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength)
                            Else
                                lReturnLastRow = lband.DalreliaBands(pChartRows, lReturnLastRow, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength)
                            End If
                            If lReturnLastRow > lBandLastRow Then
                                lBandLastRow = lReturnLastRow
                            End If
                        End If
                    End If
                End If

            Next lband

        End If
        Return lBandLastRow

    End Function

#End Region

#Region "Status"

    Public Function HasRootBand() As Boolean
        Dim lReturn As Boolean = False
        For Each lBand As cBand In mBandList
            If lBand.ParentBand Is Nothing Then
                lReturn = True
                Exit For
            End If
        Next lBand
        Return lReturn
    End Function

    Public Function HasExpandedBand() As Boolean
        For Each lBand As cBand In mBandList
            If lBand.IsExpanded Then Return True
        Next lBand
        Return False
    End Function

    Public Function AllParentsCollapsed() As Boolean
        Dim lReturn As Boolean = False
        For Each lBand As cBand In mBandList
            If lBand.AllParentsExpanded Then
                lReturn = True
                Exit For
            End If
        Next lBand
        Return Not lReturn
    End Function
    Public Function AllParentsExpanded() As Boolean
        Dim lReturn As Boolean = True
        For Each lBand As cBand In mBandList
            If Not lBand.AllParentsExpanded Then
                lReturn = False
                Exit For
            End If
        Next lBand
        Return lReturn
    End Function

    Public Function AllBandsExpanded() As Boolean
        Dim lReturn As Boolean = True
        For Each lBand As cBand In mBandList
            If Not lBand.IsExpanded Then lReturn = False
        Next lBand
        Return lReturn
    End Function
#End Region

#Region "Chart Function"

    ''' <summary>
    ''' Draws only the bands that the project's search filters hide, and only when hidden-band
    ''' boundaries are enabled: selected bands when selected ones are hidden, unselected bands when
    ''' unselected ones are hidden. Bands hidden by completion or level are not drawn here. Returns
    ''' mDrawn as left by the last DrawBandSpans call.
    ''' </summary>
    Public Function DrawBandRect( _
            ByRef pG As System.Drawing.Graphics, _
            ByVal pXscale As Single, ByVal pYscale As Single, _
            ByVal pXoffset As Single, _
            ByVal pYoffset As Single, _
            ByVal pChartStartXOffset As Single, _
            ByVal pChartZoomWidth As Integer, _
            ByVal pChartBoundsPixels As System.Drawing.Rectangle, _
            ByVal pChartStartDayXStartPixels As Integer, _
            ByVal pDisplayBandLineToParent As Boolean, _
            ByVal pDisplayBandAuthorizedUsers As Boolean, _
            ByVal pActiveBandID As Long, _
            Optional ByVal pTopOfChart As Single = 0) As Boolean

        Dim lDisplayBandNames As Boolean
        Dim lDisplayBandNumbers As Boolean
        Dim lDisplayBandWbsID As Boolean
        Dim lBandHideCompleted As Boolean

        Dim lDisplayResourceNames As Boolean
        Dim lDisplayResourceLocation As Dalrelia.DalreliaGeneral.eResourceDisplayLocation

        Dim lMaxSubLevel As Integer
        Dim lDisplaySearchSelectedOnly As Boolean
        Dim lDisplaySearchUnSelectedOnly As Boolean
        Dim lDrawHiddenBoundary As Boolean

        With mProject

            lDisplayBandNames = .mDisplayBandNames
            lDisplayBandNumbers = .mDisplayBandNumbers
            lDisplayBandWbsID = .mDisplayBandWbsID
            lBandHideCompleted = .mBandHideCompleted

            lDisplayResourceNames = .mDisplayResourceNames
            lDisplayResourceLocation = .mDisplayResourceLocation

            lMaxSubLevel = .mDisplayBandMaxSubLevel
            lDisplaySearchSelectedOnly = .mDisplayHideBandSearchSelected
            lDisplaySearchUnSelectedOnly = .mDisplayHideBandSearchUnSelected
            lDrawHiddenBoundary = .mDisplayBandHiddenBoundaries

        End With
        If mBands IsNot Nothing Then
            Try

                For Each lBand As cBand In mBandList
                    If lDisplaySearchSelectedOnly And lBand.SearchSelected Then
                        If lDrawHiddenBoundary Then
                            lBand.DrawBandRect( _
                                    pG, pXscale, pYscale, pXoffset, pYoffset, _
                                    pChartStartXOffset, pChartZoomWidth, pChartBoundsPixels, _
                                    pChartStartDayXStartPixels, _
                                    lDisplayBandNames, lDisplayBandNumbers, lDisplayBandWbsID, _
                                    pDisplayBandLineToParent, lDisplayResourceNames, lDisplayResourceLocation, _
                                    pDisplayBandAuthorizedUsers, pActiveBandID)

                        End If

                    ElseIf lDisplaySearchUnSelectedOnly And Not lBand.SearchSelected Then
                        If lDrawHiddenBoundary Then
                            lBand.DrawBandRect( _
                                    pG, pXscale, pYscale, pXoffset, pYoffset, _
                                    pChartStartXOffset, pChartZoomWidth, pChartBoundsPixels, _
                                    pChartStartDayXStartPixels, _
                                    lDisplayBandNames, lDisplayBandNumbers, lDisplayBandWbsID, _
                                    pDisplayBandLineToParent, lDisplayResourceNames, lDisplayResourceLocation, _
                                    pDisplayBandAuthorizedUsers, pActiveBandID)

                        End If

                    End If

                Next lBand

            Catch ex As Exception
                MsgBox("Error in DrawBandRect" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
        Return mDrawn

    End Function

    ''' <summary>
    ''' Copies the project's display settings once, then draws each visible band's span and reports
    ''' whether any band drew. Hidden bands get IsVisible set to False; a drawing error is shown in
    ''' a message box and the value reached so far is returned.
    ''' </summary>
    Public Function DrawBandSpans( _
            ByRef pG As System.Drawing.Graphics, _
            ByVal pXscale As Single, ByVal pYScale As Single, _
            ByVal pXoffset As Single, _
            ByVal pYoffset As Single, _
            ByVal pChartStartXOffset As Single, _
            ByVal pChartZoomWidth As Integer, _
            ByVal pChartBoundsPixels As System.Drawing.Rectangle, _
            ByVal pChartStartDayXStartPixels As Integer, _
            ByVal pDisplayBandLineToParent As Boolean, _
            ByVal pDisplayBandAuthorizedUsers As Boolean, _
            ByVal pActiveBandID As Long, _
            Optional ByVal pTopOfChart As Single = 0) As Boolean

        Dim lDisplayBandNames As Boolean
        Dim lDisplayBandNumbers As Boolean
        Dim lDisplayBandWbsID As Boolean
        Dim lBandHideCompleted As Boolean

        Dim lDisplayResourceNames As Boolean
        Dim lDisplayResourceLocation As Dalrelia.DalreliaGeneral.eResourceDisplayLocation

        Dim lMaxSubLevel As Integer
        Dim lDisplaySearchSelectedOnly As Boolean
        Dim lDisplaySearchUnSelectedOnly As Boolean
        Dim lDrawHiddenBoundary As Boolean

        With mProject
            lDisplayBandNames = .mDisplayBandNames
            lDisplayBandNumbers = .mDisplayBandNumbers
            lDisplayBandWbsID = .mDisplayBandWbsID
            lBandHideCompleted = .mBandHideCompleted

            lDisplayResourceNames = .mDisplayResourceNames
            lDisplayResourceLocation = .mDisplayResourceLocation

            lMaxSubLevel = .mDisplayBandMaxSubLevel
            lDisplaySearchSelectedOnly = .mDisplayHideBandSearchSelected
            lDisplaySearchUnSelectedOnly = .mDisplayHideBandSearchUnSelected
            lDrawHiddenBoundary = .mDisplayBandHiddenBoundaries
        End With
        mDrawn = False
        If mBands Is Nothing = False Then

            Try
                Dim lVisibleBand As Boolean
                For Each lBand As cBand In mBandList
                    lVisibleBand = True
                    ' The tests form one ElseIf chain, so when hide-completed is on only
                    ' completion is checked, and the level and search filters apply only when it
                    ' is off.
                    If lBandHideCompleted Then
                        If lBand.IsCompleted Then
                            lVisibleBand = False
                            lBand.IsVisible = False
                        End If

                    ElseIf lBand.Level >= lMaxSubLevel Then
                        lVisibleBand = False
                        lBand.IsVisible = False

                    ElseIf lDisplaySearchSelectedOnly And lBand.SearchSelected Then
                        lVisibleBand = False
                        lBand.IsVisible = False

                    ElseIf lDisplaySearchUnSelectedOnly And Not lBand.SearchSelected Then
                        lVisibleBand = False
                        lBand.IsVisible = False

                    End If

                    If lVisibleBand Then
                        Dim lBandDrawn As Boolean = lBand.DrawBandSpan( _
                                   pG, pXscale, pYScale, pXoffset, pYoffset, _
                                   pChartStartXOffset, pChartZoomWidth, pChartBoundsPixels, _
                                   pChartStartDayXStartPixels, _
                                   lDisplayBandNames, lDisplayBandNumbers, lDisplayBandWbsID, _
                                   pDisplayBandLineToParent, lDisplayResourceNames, lDisplayResourceLocation, _
                                   pDisplayBandAuthorizedUsers, pActiveBandID, pTopOfChart)
                        ' mDrawn is shared with DrawBandRect, which returns the value set here.
                        If lBandDrawn Then mDrawn = True

                    End If

                Next lBand

            Catch ex As Exception
                MsgBox("Error in DrawBandSpans" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            End Try

        End If
        Return mDrawn

    End Function
#End Region

    ''' <summary>
    ''' A linear search of the stored values, unlike ContainsGUID, which checks the key.
    ''' </summary>
    Public Function ContainsValue(ByVal pBand As cBand) As Boolean
        If mBands.ContainsValue(pBand) Then Return True
        Return False
    End Function

    Public Sub SetMaxBandsPerLevel()
        For Each lb As cBand In mBandList
        Next lb
    End Sub

    ''' <summary>
    ''' Numbers bands 1 to N in mBandList (GUID key) order, zero-padded to the digit count of N, and
    ''' prefixes the parent's WbsName and the separator. Example: with 12 bands the third becomes
    ''' '03', and with parent WbsName '2' and separator '.' it becomes '2.03'; with 9 or fewer bands
    ''' there is no padding. Each band's sub-bands are then numbered through this same method, after
    ''' the band's own name is set so they can use it as a prefix.
    ''' </summary>
    Public Sub SetWbsFromBandIndex(ByVal pWbsSeparator As String)

        Dim xWbs As String = ""
        Dim xWbsNumber As Integer
        Dim xWbsSortedListCount As Integer = mBandList.Count
        If xWbsSortedListCount = 0 Then Exit Sub
        Dim xWbsSortedListCount_Len As Integer = Len(xWbsSortedListCount & "")
        xWbsNumber = 1
        For Each xSort As cBand In mBandList
            xWbs = xWbsNumber & ""
            If xWbsSortedListCount_Len > 1 Then
                Dim xWbsLeadingZeros As String = ""
                For i As Integer = xWbsSortedListCount_Len - Len(xWbs) To 1 Step -1
                    xWbsLeadingZeros &= "0"
                Next i
                xSort.WbsName = xWbsLeadingZeros & xWbs & ""
            Else
                xSort.WbsName = xWbs
            End If
            If Not xSort.ParentBand Is Nothing Then
                xSort.WbsName = xSort.ParentBand.WbsName & pWbsSeparator & xSort.WbsName
            End If
            xSort.SubBands.SetWbsFromBandIndex(pWbsSeparator)
            xWbsNumber += 1
        Next xSort

    End Sub

    ''' <summary>
    ''' True when every band reports itself completed, including for an empty collection.
    ''' </summary>
    Public Function IsCompleted() As Boolean
        For Each lBnd As cBand In mBandList
            If Not lBnd.IsCompleted Then Return False
        Next lBnd

        Return True
    End Function

    ''' <summary>
    ''' Reading is True if any band is visible and False for an empty collection; writing sets every
    ''' band to the same value.
    ''' </summary>
    Public Property IsVisible() As Boolean
        Get
            Dim lVisible As Boolean = False
            For Each lBnd As cBand In mBandList
                If lBnd.IsVisible Then
                    lVisible = True
                    Exit For
                End If
            Next lBnd
            Return lVisible

        End Get
        Set(ByVal Value As Boolean)
            For Each lBnd As cBand In mBandList
                lBnd.IsVisible = Value
            Next lBnd
        End Set
    End Property

    ''' <summary>
    ''' Setting the project also passes it to every band in this collection.
    ''' </summary>
    Public Property Project() As cDalreliaProject
        Get
            Return mProject
        End Get
        Set(ByVal Value As cDalreliaProject)
            mProject = Value
            For Each lband As cBand In mBandList
                lband.Project = Value
            Next
        End Set
    End Property

    ''' <summary>
    ''' Each band checks its own links against the given project; the two variants below call the
    ''' matching band methods in the same way.
    ''' </summary>
    Public Sub MaintainLinkIntegrity(ByVal pProject As cDalreliaProject)
        For Each lband As cBand In mBandList
            lband.MaintainLinkIntegrity(pProject)
        Next
    End Sub

    ''' <summary>
    ''' New Predecessor was added to TO Task, so we need to update the predecessor linkage 
    ''' do not change linkage between this successor and other predecessors
    ''' </summary>
    ''' <param name="pProject"></param>
    ''' <remarks></remarks>
    Public Sub MaintainPredecessorLinkIntegrity(ByVal pProject As cDalreliaProject)
        For Each lband As cBand In mBandList
            lband.MaintainPredecessorLinkIntegrity(pProject)
        Next
    End Sub

    ''' <summary>
    ''' New Successor was added to FROM Task, so we need to update the successor linkage 
    ''' do not change linkage between this predecessor and other successors
    ''' </summary>
    ''' <param name="pProject"></param>
    ''' <remarks></remarks>
    Public Sub MaintainSuccessorLinkIntegrity(ByVal pProject As cDalreliaProject)
        For Each lband As cBand In mBandList
            lband.MaintainSuccessorLinkIntegrity(pProject)
        Next
    End Sub

    ''' <summary>
    ''' Goes through Add, so an ID of 0 or a clashing ID gets a fresh one and a band with an
    ''' existing GUID replaces the old entry.
    ''' </summary>
    Public Sub Paste(ByVal pProject As cDalreliaProject, ByVal pPasteBand As cBand)

        If pPasteBand Is Nothing Then Exit Sub

        Add(pPasteBand)

    End Sub

    ''' <summary>
    ''' Copies this collection's bands, with their tasks, notes and sub-bands, into pToBands as new
    ''' bands under pParentBand, and returns them as a separate grouping. Resources and root
    ''' resource categories are copied into the target project first, and resource assignments on
    ''' the new bands are updated last. Recursion through sub-bands passes each new band as the
    ''' parent for the next level.
    ''' </summary>
    Public Function PasteSubBandsTo(ByVal pPasteToProject As cDalreliaProject, _
                              ByVal pToBands As colBands, _
                              ByVal pToTasks As colTasks, _
                              ByVal pToNotes As colTextBoxes, _
                              ByVal pParentBand As cBand, _
                              Optional ByVal pPasteToCalendars As frmPasteToDifferentProject = Nothing) As colBands
        '--- Pastes SubBands

        Dim lReturnBands As colBands = New colBands(pPasteToProject)
        Dim lNewbandCopy As cBand
        Dim lNewBandsForUpdate As colResources
        Dim lNewProperty As cProperties
        'Only resource assignments go to same place as copied projects
        lNewBandsForUpdate = mProject.Resources.CopyResources(pPasteToProject, Nothing, Nothing)
        '###########################################################################################################
        '### WBS Categories are NOT assigned for bands
        mProject.ResourceCategories.CopyRootCategories(pPasteToProject)
        '###########################################################################################################
        For Each lBand As cBand In mBandList
            ' Projects are compared by global ID; across projects each band's properties are
            ' copied into the target project, while within one project the new band shares this
            ' collection's properties.
            If Not mProject.globalID = pPasteToProject.globalID Then
                lBand.mCopiedToDifferentProject = True
                lNewProperty = lBand.CopyBandPropertiesAcrossProjects(mProject, pPasteToProject, pPasteToCalendars)

            Else
                lNewProperty = mProperties

            End If


            'new Band will create deep clone of the old band so we have to remain in scope until done
            lNewbandCopy = New cBand(pPasteToProject, lNewProperty)
            lNewbandCopy.CopyBand(pPasteToProject, lBand)
            lNewbandCopy.ParentBand = pParentBand
            ' Clearing the ID makes Add in the target collection assign a fresh ID from the target
            ' project's maximum.
            lNewbandCopy.ID = 0


            pToBands.Add(lNewbandCopy)
            lReturnBands.Add(lNewbandCopy)

            ' Note GUIDs are renewed before the notes join the target note collection, so they do
            ' not clash with the originals.
            If lNewbandCopy.BandNotes.Count > 0 Then
                lNewbandCopy.BandNotes.GuidReset()
                pToNotes.Add(lNewbandCopy.BandNotes)
            End If


            ' The band's tasks are pasted under the new band, and its sub-bands are pasted
            ' recursively with the new band as their parent.
            lNewbandCopy.Tasks = lBand.Tasks.Paste(pPasteToProject, pToTasks, lNewbandCopy, pToNotes, pPasteToCalendars)
            If lBand.SubBands.Count > 0 Then lNewbandCopy.SubBands = lBand.SubBands.PasteSubBandsTo(pPasteToProject, pToBands, pToTasks, pToNotes, lNewbandCopy, pPasteToCalendars)
        Next lBand
        'if we do not add notes to the note collection here, it will be done when it is 
        'added to the notes collection in the tasks .paste method
        lReturnBands.UpdateResourceAssignmentsAfterPaste(pPasteToProject)

        Return lReturnBands
    End Function

#Region "Private Variables"

    '-----------------------------
    'MODIFY ONLY VIA PUBLIC CLASS PROPERTIES
    Private mID As Long = 0
    ''' <summary>
    ''' Not serialized; OnDeserializing restores it, and GetUniqueID and the two-argument
    ''' constructor rely on it for shared counters.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject
    ''' <summary>
    ''' True only for the first collection counted in a project; it decides whether Add raises the
    ''' project's band total.
    ''' </summary>
    Private mProjectBandCollection As Boolean = False
    ''' <summary>
    ''' Highest ID handed out through this collection; with a project it mirrors the project's
    ''' sMaxBandID after each GetUniqueID call.
    ''' </summary>
    Private mMaxID As Long = 0
    Private mName As String

    Private mProperties As cProperties
    ''' <summary>
    ''' Numeric form of mProperties used only by binary Save and Load; 0 means none.
    ''' </summary>
    <NonSerialized()> Private mPropertiesID As Long

    'MODIFY ONLY VIA ADD() AND REMOVE() METHODS!
    Private mBands As SortedList(Of String, cBand) = New SortedList(Of String, cBand)
    Private mParentBand As cBand
    ''' <summary>
    ''' Numeric form of mParentBand used only by binary Save and Load; 0 means no parent.
    ''' </summary>
    <NonSerialized()> Private mParentBandID As Long
    ''' <summary>
    ''' SortedList.Values returns a live view of mBands, so later Add and Remove calls show up in it
    ''' without refreshing. It is not serialized and is rebuilt in OnDeserialized, and it must be
    ''' pointed at the new Values whenever mBands is replaced.
    ''' </summary>
    <NonSerialized()> Private mBandList As IList(Of cBand) = mBands.Values 'snapshot of values
    ''' <summary>
    ''' Outline-keyed index filled by GetBandForOutlineLevel, with its own live Values view on the
    ''' next line.
    ''' </summary>
    Private mBandsByOutline As SortedList(Of String, cBand) = New SortedList(Of String, cBand)
    Private mBandOutlineList As IList(Of cBand) = mBandsByOutline.Values 'snapshot of values

#End Region

    Private mHideActivities As Boolean = False

#Region "Other Chart Variables"

    Private mFrozen As Boolean
    Private mUserRestricted As Boolean
    ''' <summary>
    ''' Set by DrawBandSpans when at least one band drew, and returned by both drawing methods.
    ''' </summary>
    Private mDrawn As Boolean

    'Band Layout Variables
    Private mChartStartDay As cCalendarDay
    Private mChartStartXOffset As Single
    Private mChartEndDay As cCalendarDay
    Private mChartWidth As Integer
    Private mChartHeight As Integer
    Private mChartRowHeight As Integer

    Private mTotalBandRows As Integer

    Private mDayWidthPixels As Single
    Private mRowHeightPixels As Single

    Private mPixelsXPerInch As Single
    Private mPixelsYPerInch As Single
    Private mChartBounds As Rectangle

#End Region

#Region " mMaxBandsPerLevel"
    Private mMaxBandsPerLevel() As Integer

#End Region

End Class
