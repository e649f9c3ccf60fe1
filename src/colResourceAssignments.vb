''' <summary>
''' Holds the resource assignments that belong to one task, band or resource, as chosen by the
''' collection type. It also handles their binary save and load, cloning into another project,
''' lookups, value roll-ups and drawing of assigned names. The sorted dictionary is the store and
''' mResourceAssignmentList is its live Values view, so every loop visits assignments in global-ID
''' key order. The owner is kept both as an object reference and as a cached numeric ID: Save writes
''' only the ID, Load reads only the ID, and ResetCollectionsAfterLoad or
''' ResetShadowCollectionsAfterLoad must run afterwards to turn that ID back into an object. Add
''' draws new IDs from a running counter on the project, so mProject must be set before anything is
''' added.
''' </summary>
<Serializable()> _
Public Class colResourceAssignments
    Private mID As Long
    ''' <summary>
    ''' Keyed by each assignment's globalID string, so one key holds at most one assignment; Add
    ''' replaces an existing entry with the same key.
    ''' </summary>
    Private mResourceAssignments As New SortedList(Of String, cResourceAssignment)
    ''' <summary>
    ''' SortedList.Values is a live view rather than a copy, so it always reflects adds and removes
    ''' on mResourceAssignments. It must be declared after that field, because field initializers
    ''' run in declaration order.
    ''' </summary>
    Private mResourceAssignmentList As IList(Of cResourceAssignment) = mResourceAssignments.Values
    Public mResourceStartRow As Integer = 1
    ''' <summary>
    ''' Largest assignment ID seen by Add; it only grows and is never lowered by Remove or Clear.
    ''' </summary>
    Private mMaxID As Long
    Private mProjectResourceAssignments As Boolean
    ''' <summary>
    ''' Decides which of mTaskID, mBandID or mResourceID is the meaningful owner ID, and so which
    ''' one Save writes and which one the reset methods resolve.
    ''' </summary>
    Private mResourceAssignmentCollectionType As DalreliaGeneral.eResourceAssignmentCollectionType
    Private mTask As cTask = Nothing
    Private mBand As cBand = Nothing
    Private mResource As cResource = Nothing
    ''' <summary>
    ''' Cached owner IDs; 0 means no owner, and the reset methods resolve only IDs greater than 0.
    ''' </summary>
    Private mBandID As Long
    Private mTaskID As Long
    Private mResourceID As Long
    ''' <summary>
    ''' Roll-up totals filled by the Set... methods below; the three planned-value methods all write
    ''' mPlannedValue, so the last one called wins.
    ''' </summary>
    Private mPlannedValue As Single
    Private mEarnedValue As Single
    Private mActualCost As Single
    ''' <summary>
    ''' Aggregated day collections rebuilt by SetAssignedDays and SetWorkedDays; Clone does not copy
    ''' them.
    ''' </summary>
    Private mAssignedDays As New colResourceAssignedDays
    Private mWorkedDays As New colResourceAssignedDays
    ''' <summary>
    ''' Not serialized, so after deserialization it is Nothing until Load or
    ''' ResetCollectionsAfterLoad assigns it again; Add and GetUniqueID dereference it.
    ''' </summary>
    <NonSerialized()> Public mProject As cDalreliaProject

    ''' <summary>
    ''' Leaves the collection type at its default enum value, so Save takes its final branch and
    ''' writes a zero ID unless the type is set some other way.
    ''' </summary>
    Sub New(pProject As cDalreliaProject)
        mProject = pProject
        If (mProject Is Nothing) Then
            Debug.Print("Nothing Project")
        End If
    End Sub
    ''' <summary>
    ''' Assigns through the Task property so that mTaskID is cached at construction; the band and
    ''' resource constructors below do the same for their owner.
    ''' </summary>
    Sub New(pProject As cDalreliaProject, pTask As cTask)
        mProject = pProject
        If (mProject Is Nothing) Then
            Debug.Print("Nothing Project")
        End If
        mResourceAssignmentCollectionType = DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForTask
        Me.Task = pTask
    End Sub
    Sub New(pProject As cDalreliaProject, pBand As cBand)
        mProject = pProject
        If (mProject Is Nothing) Then
            Debug.Print("Nothing Project")
        End If
        mResourceAssignmentCollectionType = DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForBand
        Me.Band = pBand
    End Sub
    Sub New(pProject As cDalreliaProject, pResource As cResource)
        mProject = pProject
        If (mProject Is Nothing) Then
            Debug.Print("Nothing Project")
        End If
        mResourceAssignmentCollectionType = DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForResource
        Me.Resource = pResource
    End Sub

    Public Property Resource As cResource
        Get
            Return mResource
        End Get
        Set(value As cResource)
            ' Keeps mResourceID in step with the object, using 0 when it is cleared; Task and Band
            ' follow the same rule.
            mResource = value
            If (mResource IsNot Nothing) Then
                mResourceID = mResource.ID
            Else
                mResourceID = 0
            End If
        End Set
    End Property
    Public Property Task As cTask
        Get
            Return mTask
        End Get
        Set(value As cTask)
            mTask = value
            If (mTask IsNot Nothing) Then
                mTaskID = mTask.ID
            Else
                mTaskID = 0
            End If
        End Set
    End Property
    Public Property Band As cBand
        Get
            Return mBand
        End Get
        Set(value As cBand)
            mBand = value
            If (mBand IsNot Nothing) Then
                mBandID = mBand.ID
            Else
                mBandID = 0
            End If
        End Set
    End Property

    Public Property AssignedDays As colResourceAssignedDays
        Get
            Return mAssignedDays
        End Get
        Set(value As colResourceAssignedDays)
            mAssignedDays = value
        End Set
    End Property

    Public Property WorkedDays As colResourceAssignedDays
        Get
            Return mWorkedDays
        End Get
        Set(value As colResourceAssignedDays)
            mWorkedDays = value
        End Set
    End Property
    ''' <summary>
    ''' Writes a start byte, the Int32 collection type, an Int64 owner ID, an Int32 count, each
    ''' assignment's own record, and then an Int32 end marker. Load reads the fields back in exactly
    ''' this order. It returns False as soon as any assignment fails to save, which leaves a partial
    ''' record in the stream.
    ''' </summary>
    Public Function Save(pBF As IO.BinaryWriter) As Boolean
        Try
            pBF.Write(CByte(eRecordType.recResourceAssignmentCollection))
            pBF.Write(CInt(mResourceAssignmentCollectionType))
            ' The cached ID is refreshed from the object before writing, so an owner whose ID
            ' changed after assignment is still saved correctly.
            If (mResourceAssignmentCollectionType = DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForTask) Then
                If (mTask Is Nothing) Then
                    mTaskID = 0
                Else
                    mTaskID = mTask.ID
                End If
                pBF.Write(mTaskID)
            ElseIf (mResourceAssignmentCollectionType = DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForBand) Then
                If (mBand Is Nothing) Then
                    mBandID = 0
                Else
                    mBandID = mBand.ID
                End If
                pBF.Write(mBandID)
            ElseIf (mResourceAssignmentCollectionType = DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForResource) Then
                If (mResource Is Nothing) Then
                    mResourceID = 0
                Else
                    mResourceID = mResource.ID
                End If
                pBF.Write(mResourceID)
            Else
                ' The final branch still writes an 8-byte zero so that every record has the same
                ' layout and Load can read it without knowing the type.
                pBF.Write(CLng(0))
            End If
            ' Both branches write the count as Int32; an empty collection yields count 0 followed
            ' directly by the end marker.
            If (mResourceAssignments.Count > 0) Then
                pBF.Write(mResourceAssignments.Count)
                For Each R As cResourceAssignment In mResourceAssignmentList
                    If (R.Save(pBF) = False) Then
                        Return False
                    End If
                Next
            Else
                pBF.Write(0)
            End If
            ' The end marker lets Load check that it consumed exactly the bytes this record wrote.
            pBF.Write(CInt(eEndRecordType.recResourceAssignmentCollection))
            Save = True
        Catch ex As Exception
            ' Errors are shown to the user and reported through the False result rather than
            ' thrown.
            MsgBox("Error Saving Resource Assignments:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try
    End Function
    ''' <summary>
    ''' Reads the layout written by Save. It does not clear existing entries first, so loading into
    ''' a filled collection merges items by globalID. Owner objects are left unresolved here; only
    ''' the IDs are stored until ResetCollectionsAfterLoad runs.
    ''' </summary>
    Public Function Load(pProject As cDalreliaProject, pBF As IO.BinaryReader) As Boolean
        Try
            Dim ObjectType As Byte
            Dim EndRecord As Integer
            Dim UnusedID As Long
            Dim i As Integer
            Dim Count As Integer

            ' The wrong start byte means the stream is not at one of these records; the method
            ' returns False after logging, without reading further.
            ObjectType = pBF.ReadByte
            If (ObjectType = eRecordType.recResourceAssignmentCollection) Then
                mProject = pProject
                ' Exactly one of the three IDs is taken from the stream and the other two are
                ' zeroed, so the stale IDs of an earlier owner do not survive.
                mResourceAssignmentCollectionType = pBF.ReadInt32
                If (mResourceAssignmentCollectionType = DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForTask) Then
                    mTaskID = pBF.ReadInt64
                    mBandID = 0
                    mResourceID = 0
                ElseIf (mResourceAssignmentCollectionType = DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForBand) Then
                    mTaskID = 0
                    mBandID = pBF.ReadInt64
                    mResourceID = 0
                ElseIf (mResourceAssignmentCollectionType = DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForResource) Then
                    mTaskID = 0
                    mBandID = 0
                    mResourceID = pBF.ReadInt64
                Else
                    ' For an unknown type the ID is still consumed to keep the reader aligned for
                    ' the count that follows.
                    UnusedID = pBF.ReadInt64
                End If
                ' A count of 0 or less skips the loop, so an empty collection reads straight
                ' through to the end marker.
                Count = pBF.ReadInt32
                If (Count > 0) Then
                    For i = 1 To Count
                        Dim R As New cResourceAssignment
                        If (R.Load(pProject, pBF) = True) Then
                            ' Each loaded assignment goes through Add, which also advances the
                            ' project's assignment counter by one.
                            Me.Add(R)
                        Else
                            If (DebugLevel1 > 2) Then LogMessage(LogFileName, "Load Resource Assignments - Invalid Resource Record")
                            Return False
                        End If
                    Next
                End If
                ' A mismatched end marker means the record length disagreed with what was read; a
                ' message is shown and the method returns False.
                EndRecord = pBF.ReadInt32
                If (EndRecord = eEndRecordType.recResourceAssignmentCollection) Then
                    Return True
                Else
                    MsgBox("Error Reading Resource Assignments Collection Record")
                End If
            Else
                If (DebugLevel1 > 2) Then LogMessage(LogFileName, "Load Resource Assignments - Invalid Record")
            End If
            ' Reached only on an invalid start byte or a bad end marker; read exceptions are
            ' logged and also return False.
            Return False
        Catch ex As Exception
            If (DebugLevel1 > 2) Then LogMessage(LogFileName, "Load colResourceAssignments - " & ex.Message)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Must follow Load, because it is what turns the stored owner IDs back into objects. Each
    ''' assignment is reset against the project's band, task and resource collections first, and
    ''' then the owner matching the collection type is looked up by ID. A Nothing project returns
    ''' straight after storing it, so nothing is resolved.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(pProject As cDalreliaProject)
        mProject = pProject
        If (pProject Is Nothing) Then Return
        Dim GL As colBands = pProject.Bands
        Dim GT As colTasks = pProject.Tasks
        Dim GR As colResources = pProject.Resources
        Try
            For Each RA As cResourceAssignment In mResourceAssignmentList
                RA.ResetCollectionsAfterLoad(pProject, GL, GT, GR)
            Next
            Select Case mResourceAssignmentCollectionType
                Case DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForTask
                    ' An ID of 0 means no owner, so the lookup is skipped and the reference stays
                    ' as it was.
                    If (mTaskID > 0) Then
                        If (GT IsNot Nothing) Then mTask = GT.Item(mTaskID)
                    End If
                Case DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForBand
                    If (mBandID > 0) Then
                        If (GL IsNot Nothing) Then mBand = GL.Item(mBandID)
                    End If

                Case DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForResource
                    If (mResourceID > 0) Then
                        If (GR IsNot Nothing) Then mResource = GR.Item(mResourceID)
                    End If
            End Select
        Catch ex As Exception
            MsgBox("Error Updating Resource Assignment Collection after Load: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The same as ResetCollectionsAfterLoad, except that lookups use the given collections first
    ''' and fall back to the master project's shadow project when they find nothing. Unlike that
    ''' method, it does not set mProject.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(pMasterProject As cDalreliaProject, pBands As colBands, pTasks As colTasks, pResources As colResources)
        Try
            For Each RA As cResourceAssignment In mResourceAssignmentList
                RA.ResetShadowCollectionsAfterLoad(pMasterProject, pBands, pTasks, pResources)
            Next
            Select Case mResourceAssignmentCollectionType
                Case DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForTask
                    If ((mTaskID > 0) And (pTasks IsNot Nothing)) Then
                        mTask = pTasks.Item(mTaskID)
                        ' The fallback runs only when pTasks was given but had no match; a Nothing
                        ' pTasks skips both lookups.
                        If (mTask Is Nothing) Then mTask = pMasterProject.mShadowProject.Tasks.Item(mTaskID)
                    End If
                Case DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForBand
                    If ((mBandID > 0) And (pBands IsNot Nothing)) Then
                        mBand = pBands.Item(mBandID)
                        If (mBand Is Nothing) Then mBand = pMasterProject.mShadowProject.Bands.Item(mBandID)
                    End If
                Case DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForResource
                    If ((mResourceID > 0) And (pResources IsNot Nothing)) Then
                        mResource = pResources.Item(mResourceID)
                        If (mResource Is Nothing) Then mResource = pMasterProject.mShadowProject.Resources.Item(mResourceID)
                    End If
            End Select
        Catch ex As Exception
            MsgBox("Error Updating Resource Assignment Collection after Load: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The key is the assignment's globalID. A missing key yields Nothing instead of an exception,
    ''' but a Nothing key still makes TryGetValue throw.
    ''' </summary>
    Default Public ReadOnly Property item(ByVal pGUIDKey As String) As cResourceAssignment
        Get
            Dim tmp As cResourceAssignment = Nothing
            If (mResourceAssignments.TryGetValue(pGUIDKey, tmp) = True) Then
                Return tmp
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Returns the live view itself, so callers see later changes and iterate in key order.
    ''' </summary>
    Public ReadOnly Property ResourceAssignmentList As IList(Of cResourceAssignment)
        Get
            Return mResourceAssignmentList
        End Get
    End Property

    ''' <summary>
    ''' Cuts long name lists to pMaxLen characters, the last three being an ellipsis. For example,
    ''' with pMaxLen 20 a 25-character list keeps its first 17 characters plus "...", 20 in all; a
    ''' list of 20 or fewer characters is returned unchanged.
    ''' </summary>
    Public Function AssignedResourceNames(Optional pMaxLen As Integer = 20) As String
        Dim s = ToString()
        If (s.Length > pMaxLen) Then
            s = s.Remove(pMaxLen - 3)
            s += "..."
        End If
        Return s
    End Function
    ''' <summary>
    ''' Joins each assignment's NameQty with commas in key order and no spaces, giving an empty
    ''' string for an empty collection.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim s As String = ""
        Dim First As Boolean = True
        Dim Q As Single
        Dim ResName As String

        For Each RA As cResourceAssignment In mResourceAssignmentList
            Q = RA.AssignedQuantity
            If (Q < 0.01) Then Q = 1
            ResName = RA.NameQty
            If (First = True) Then
                First = False
            Else
                s += ","
            End If
            s += ResName
        Next
        Return s
    End Function
    ''' <summary>
    ''' Shares the task, band and resource references with the original, but each assignment is
    ''' cloned through its own Clone. The new collection starts with empty assigned and worked days.
    ''' Every clone added raises the project's assignment counter through Add.
    ''' </summary>
    Public Function Clone() As colResourceAssignments
        Dim clsNewResourceAssignments As New colResourceAssignments(Me.mProject)
        With clsNewResourceAssignments
            .mActualCost = Me.mActualCost
            .mBand = Me.mBand
            .mBandID = Me.mBandID
            .mEarnedValue = Me.mEarnedValue
            .mPlannedValue = Me.mPlannedValue
            .mProject = Me.mProject
            .mResource = Me.mResource
            .mResourceAssignmentCollectionType = Me.mResourceAssignmentCollectionType
            .mResourceID = Me.mResourceID
            .mTask = Me.mTask
            .mTaskID = Me.mTaskID
        End With

        Dim clsNewRA As cResourceAssignment

        For Each clsRA As cResourceAssignment In mResourceAssignmentList
            clsNewRA = clsRA.Clone()
            clsNewResourceAssignments.Add(clsNewRA)
        Next
        Return clsNewResourceAssignments
    End Function

    ''' <summary>
    ''' Rebuilds this set as a band-owned collection inside pNewProject. It matches each
    ''' assignment's resource by globalID in pResourcesInNewProject and clones the resource into the
    ''' new project when no match is found. Any assignment whose resource still comes back Nothing
    ''' is left out.
    ''' </summary>
    Public Function Clone(pNewProject As cDalreliaProject, pBandInNewProject As cBand, pResourcesInNewProject As colResources) As colResourceAssignments
        Dim clsNewResourceAssignments As New colResourceAssignments(Me.mProject)
        With clsNewResourceAssignments
            .mActualCost = Me.mActualCost
            .mBand = pBandInNewProject
            .mBandID = pBandInNewProject.ID
            .mEarnedValue = Me.mEarnedValue
            .mPlannedValue = Me.mPlannedValue
            ' mProject is switched to the new project before the loop, so Add draws IDs from, and
            ' counts against, the new project rather than the source.
            .mProject = pNewProject
            .mResourceAssignmentCollectionType = DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForBand
        End With

        Dim clsNewRA As cResourceAssignment
        Dim NewRes As cResource

        For Each clsRA As cResourceAssignment In mResourceAssignmentList
            ' clsRA.Resource is dereferenced without a check, so every assignment in this
            ' collection must have a resource.
            NewRes = pResourcesInNewProject.Item(clsRA.Resource.globalID)
            If (NewRes Is Nothing) Then
                NewRes = clsRA.Resource.Clone(pNewProject)
            End If
            If (NewRes IsNot Nothing) Then
                clsNewRA = clsRA.Clone(pBandInNewProject, NewRes)
                clsNewResourceAssignments.Add(clsNewRA)
            End If
        Next
        Return clsNewResourceAssignments
    End Function
    ''' <summary>
    ''' The task-owned version of the band clone above, following the same resource matching and
    ''' skipping rules, with pTaskInNewProject as the owner.
    ''' </summary>
    Public Function Clone(pNewProject As cDalreliaProject, pTaskInNewProject As cTask, pResourcesInNewProject As colResources) As colResourceAssignments
        Dim clsNewResourceAssignments As New colResourceAssignments(Me.mProject)
        With clsNewResourceAssignments
            .mActualCost = Me.mActualCost
            .mTask = pTaskInNewProject
            .mTaskID = pTaskInNewProject.ID
            .mEarnedValue = Me.mEarnedValue
            .mPlannedValue = Me.mPlannedValue
            .mProject = pNewProject
            .mResourceAssignmentCollectionType = DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForTask
        End With

        Dim clsNewRA As cResourceAssignment
        Dim NewRes As cResource

        For Each clsRA As cResourceAssignment In mResourceAssignmentList
            NewRes = pResourcesInNewProject.Item(clsRA.Resource.globalID)
            If (NewRes Is Nothing) Then
                NewRes = clsRA.Resource.Clone(pNewProject)
            End If
            If (NewRes IsNot Nothing) Then
                clsNewRA = clsRA.Clone(pTaskInNewProject, NewRes)
                clsNewResourceAssignments.Add(clsNewRA)
            End If
        Next
        Return clsNewResourceAssignments
    End Function

    ''' <summary>
    ''' Rebuilds a resource-owned collection in pNewProject. Each assignment's resource, and then
    ''' its task or band, is matched by globalID in the new project's collections and cloned when
    ''' missing. Only Task and Band assignment types are copied; any other type is dropped.
    ''' </summary>
    Public Function Clone(pNewProject As cDalreliaProject, pResourceInNewProject As cResource, pResourcesInNewProject As colResources, pBandsInNewProject As colBands, pTasksInNewProject As colTasks) As colResourceAssignments
        Dim clsNewResourceAssignments As New colResourceAssignments(Me.mProject)
        With clsNewResourceAssignments
            .mActualCost = Me.mActualCost
            ' The Resource property is used here instead of the field, so mResourceID is derived
            ' from the new resource.
            .Resource = pResourceInNewProject
            .mEarnedValue = Me.mEarnedValue
            .mPlannedValue = Me.mPlannedValue
            .mProject = pNewProject
            .mResourceAssignmentCollectionType = DalreliaGeneral.eResourceAssignmentCollectionType.ResourceAssignmentsForResource
        End With

        Dim clsNewRA As cResourceAssignment
        Dim NewRes As cResource
        Dim NewTask As cTask
        Dim NewBand As cBand

        For Each clsRA As cResourceAssignment In mResourceAssignmentList
            NewRes = pResourcesInNewProject.Item(clsRA.Resource.globalID)
            If (NewRes Is Nothing) Then
                NewRes = clsRA.Resource.Clone(pNewProject)
            End If
            If (NewRes IsNot Nothing) Then
                Select Case clsRA.AssignmentType
                    Case DalreliaGeneral.eResourceAssignmentType.Task
                        ' Tasks are looked up with ItemGUID while resources and bands use Item
                        ' with the globalID.
                        NewTask = pTasksInNewProject.ItemGUID(clsRA.Task.globalID)
                        If (NewTask Is Nothing) Then
                            ' A task cloned here is passed Nothing, Nothing and 0 for its other
                            ' arguments.
                            NewTask = clsRA.Task.Clone(pNewProject, Nothing, Nothing, 0)
                        End If
                        If (NewTask IsNot Nothing) Then
                            clsNewRA = clsRA.Clone(NewTask, NewRes)
                            clsNewResourceAssignments.Add(clsNewRA)
                        End If
                    Case DalreliaGeneral.eResourceAssignmentType.Band
                        NewBand = pBandsInNewProject.Item(clsRA.Band.globalID)
                        If (NewBand Is Nothing) Then
                            NewBand = clsRA.Band.Clone(pNewProject)
                        End If
                        If (NewBand IsNot Nothing) Then
                            clsNewRA = clsRA.Clone(NewBand, NewRes)
                            clsNewResourceAssignments.Add(clsNewRA)
                        End If
                End Select
            End If
        Next
        Return clsNewResourceAssignments
    End Function

    ''' <summary>
    ''' Passes the paste target to every assignment; the band overload below does the same for a
    ''' band.
    ''' </summary>
    Public Sub UpdateResourceAssignmentsAfterPaste(pProject As cDalreliaProject, pTask As cTask)

        For Each RA As cResourceAssignment In mResourceAssignmentList
            RA.UpdateResourceAssignmentAfterPaste(pProject, pTask)
        Next

    End Sub
    Public Sub UpdateResourceAssignmentsAfterPaste(pProject As cDalreliaProject, pBand As cBand)

        For Each RA As cResourceAssignment In mResourceAssignmentList
            RA.UpdateResourceAssignmentAfterPaste(pProject, pBand)
        Next

    End Sub
    ''' <summary>
    ''' Empties the assignments and the aggregated assigned days; mWorkedDays and mMaxID are left
    ''' unchanged.
    ''' </summary>
    Public Sub Clear()
        If (mResourceAssignments.Count > 0) Then
            mResourceAssignments.Clear()
        End If
        mAssignedDays.Clear()
    End Sub
    ''' <summary>
    ''' Clears the aggregate and then adds each assignment's own assigned days, with pBand passed
    ''' through unchanged. It returns the same object held in AssignedDays, so the caller and this
    ''' collection share one instance.
    ''' </summary>
    Public Function SetAssignedDays(Optional ByVal pBand As cBand = Nothing) As colResourceAssignedDays
        mAssignedDays.Clear()
        For Each RA As cResourceAssignment In mResourceAssignmentList
            Dim AD As colResourceAssignedDays = RA.SetAssignedDays(pBand)
            mAssignedDays.Add(AD)
        Next
        Return mAssignedDays
    End Function
    ''' <summary>
    ''' Mirrors SetAssignedDays for worked days, rebuilding and returning the shared mWorkedDays
    ''' instance.
    ''' </summary>
    Public Function SetWorkedDays(Optional ByVal pBand As cBand = Nothing) As colResourceAssignedDays
        mWorkedDays.Clear()
        For Each RA As cResourceAssignment In mResourceAssignmentList
            Dim AD As colResourceAssignedDays = RA.SetWorkedDays(pBand)
            mWorkedDays.Add(AD)
        Next
        Return mWorkedDays
    End Function

    ''' <summary>
    ''' Returns the assignment's ID on success and 0 when the dictionary add throws.
    ''' </summary>
    Public Function Add(ByRef Value As cResourceAssignment) As Long
        Dim R As cResourceAssignment = Value
        ' A zero ID is replaced by the project counter plus one. For example, with
        ' sTotalResourceAssignments at 5 the new assignment gets ID 6, and the increment below
        ' brings the counter to 6.
        If (R.ID = 0) Then R.ID = GetUniqueID()
        If (R.ID > mMaxID) Then mMaxID = R.ID
        Try
            ' An entry with the same globalID is removed first, since SortedList.Add throws on a
            ' duplicate key; as a result the newly added object replaces the older one.
            If (mResourceAssignments.ContainsKey(R.globalID)) Then
                Dim R2 As cResourceAssignment
                R2 = mResourceAssignments(R.globalID)
                If (Not (R2 Is Nothing)) Then
                    If (R2.globalID = R.globalID) Then
                        Remove(Value)
                    End If
                End If
            End If
            mResourceAssignments.Add(R.globalID, Value)
            ' The counter rises on every successful add, replacements included, so GetUniqueID
            ' keeps moving forward.
            mProject.sTotalResourceAssignments += 1
        Catch ex As Exception
            Debug.Print("colResourceAssignments:Add ResourceAssignment:{0} Err:{1}", R.ID, ex.Message)
            Return 0
        End Try
        Return R.ID
    End Function
    ''' <summary>
    ''' Depends only on the project counter, not on mMaxID or this collection's contents.
    ''' </summary>
    Public Function GetUniqueID() As Long
        Return mProject.sTotalResourceAssignments + 1
    End Function
    Public ReadOnly Property MaxID As Long
        Get
            Return mMaxID
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            Count = mResourceAssignments.Count
        End Get
    End Property
    ''' <summary>
    ''' Builds a fresh band collection from the Band-type assignments, in key order.
    ''' </summary>
    Public Function AssignedBands() As colBands
        Dim B As New colBands(mProject)
        For Each R As cResourceAssignment In mResourceAssignmentList
            If (R.AssignmentType = DalreliaGeneral.eResourceAssignmentType.Band) Then
                B.Add(R.Band)
            End If
        Next
        Return B
    End Function
    ''' <summary>
    ''' Builds a fresh task collection from the Task-type assignments, passing False as Add's second
    ''' argument.
    ''' </summary>
    Public Function AssignedTasks() As colTasks
        Dim T As New colTasks(mProject)
        For Each R As cResourceAssignment In mResourceAssignmentList
            If (R.AssignmentType = DalreliaGeneral.eResourceAssignmentType.Task) Then
                T.Add(R.Task, False)
            End If
        Next
        Return T
    End Function
    ''' <summary>
    ''' Deletes every Task-type assignment whose task ID matches pTask. Matches are gathered first
    ''' and deleted after the loop, so Delete is never called while the live view is being
    ''' enumerated.
    ''' </summary>
    Public Sub Remove(pTask As cTask)
        Dim r As cResourceAssignment = Nothing
        Dim al As New ArrayList
        If (pTask Is Nothing) Then Return

        For Each RA As cResourceAssignment In mResourceAssignmentList
            If (RA.AssignmentType = DalreliaGeneral.eResourceAssignmentType.Task) Then
                If (RA.Task IsNot Nothing) Then
                    If (RA.Task.ID = pTask.ID) Then
                        al.Add(RA)
                    End If
                End If
            End If
        Next

        If (al.Count > 0) Then
            For Each r In al
                r.Delete()
            Next
        End If

    End Sub
    ''' <summary>
    ''' Deletes only the first Band-type assignment whose band ID matches, and it does so after the
    ''' loop has ended.
    ''' </summary>
    Public Sub Remove(pBand As cBand)
        Dim r As cResourceAssignment = Nothing
        If (pBand Is Nothing) Then Return
        For Each RA As cResourceAssignment In mResourceAssignmentList
            If (RA.AssignmentType = DalreliaGeneral.eResourceAssignmentType.Band) Then
                If (RA.Band IsNot Nothing) Then
                    If (RA.Band.ID = pBand.ID) Then
                        r = RA
                        Exit For
                    End If
                End If
            End If
        Next
        If (r IsNot Nothing) Then r.Delete()
    End Sub
    ''' <summary>
    ''' Deletes only the first assignment whose resource ID matches, whatever its assignment type.
    ''' </summary>
    Public Sub Remove(pResource As cResource)
        Dim rr As cResourceAssignment = Nothing
        If (pResource Is Nothing) Then Return
        For Each RA As cResourceAssignment In mResourceAssignmentList
            If (RA.Resource.ID = pResource.ID) Then
                rr = RA
                Exit For
            End If
        Next
        If (rr IsNot Nothing) Then rr.Delete()
    End Sub
    ''' <summary>
    ''' Calls Delete on each assignment in key order while iterating the live view.
    ''' </summary>
    Public Sub Delete()

        For Each r As cResourceAssignment In mResourceAssignmentList
            r.Delete()
        Next

    End Sub
    ''' <summary>
    ''' Removes by the argument's globalID key, so whichever object is stored under that key is
    ''' removed. A key that is not present does nothing.
    ''' </summary>
    Public Sub Remove(ByVal Value As cResourceAssignment)
        Try
            With Value
                If (mResourceAssignments.ContainsKey(.globalID) = True) Then
                    mResourceAssignments.Remove(.globalID)
                End If
            End With
        Catch ex As Exception
            Debug.Print("colResourceAssignments:Remove: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the first match in key order, compared by resource ID across all assignment types;
    ''' the task and band versions below check the assignment type before comparing.
    ''' </summary>
    Public Function ResourceAssignmentFor(pResource As cResource) As cResourceAssignment
        If (pResource Is Nothing) Then Return Nothing
        For Each RA As cResourceAssignment In mResourceAssignmentList
            If (RA.Resource.ID = pResource.ID) Then Return RA
        Next
        Return Nothing
    End Function
    Public Function ResourceAssignmentFor(pTask As cTask) As cResourceAssignment
        If (pTask Is Nothing) Then Return Nothing
        For Each RA As cResourceAssignment In mResourceAssignmentList
            If (RA.AssignmentType = DalreliaGeneral.eResourceAssignmentType.Task) Then
                If (RA.Task IsNot Nothing) Then
                    If (RA.Task.ID = pTask.ID) Then Return RA
                End If
            End If
        Next
        Return Nothing
    End Function
    Public Function ResourceAssignmentFor(pBand As cBand) As cResourceAssignment
        If (pBand Is Nothing) Then Return Nothing
        For Each RA As cResourceAssignment In mResourceAssignmentList
            If (RA.AssignmentType = DalreliaGeneral.eResourceAssignmentType.Band) Then
                If (RA.Band IsNot Nothing) Then
                    If (RA.Band.ID = pBand.ID) Then Return RA
                End If
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Resets the total and sums each assignment's SetPlannedValue, so an empty collection gives 0.
    ''' The earned-value version and the two planned-value versions below follow the same pattern
    ''' with their own per-assignment value.
    ''' </summary>
    Public Function SetPlannedValue() As Single
        mPlannedValue = 0
        For Each r As cResourceAssignment In mResourceAssignmentList
            mPlannedValue += r.SetPlannedValue()
        Next
        Return mPlannedValue
    End Function
    Public Function SetEarnedValueForTask() As Single
        mEarnedValue = 0
        For Each r As cResourceAssignment In mResourceAssignmentList
            mEarnedValue += r.SetEarnedValueForTask
        Next
        Return mEarnedValue
    End Function
    Public Function SetPlannedValueForTask() As Single
        mPlannedValue = 0
        For Each r As cResourceAssignment In mResourceAssignmentList
            mPlannedValue += r.SetResourcePlannedValueForTask
        Next
        Return mPlannedValue
    End Function
    Public Function SetPlannedValueForBand() As Single
        mPlannedValue = 0
        For Each r As cResourceAssignment In mResourceAssignmentList
            mPlannedValue += r.ResourcePlannedValueForBand
        Next
        Return mPlannedValue
    End Function
    ''' <summary>
    ''' A plain field; it is overwritten by whichever SetPlannedValue method runs next.
    ''' </summary>
    Public Property PlannedValue As Single
        Get
            Return mPlannedValue
        End Get
        Set(value As Single)
            mPlannedValue = value
        End Set
    End Property
    Public Property ActualCost As Single
        Get
            Return mActualCost
        End Get
        Set(value As Single)
            mActualCost = value
        End Set
    End Property
    Public Property EarnedValue As Single
        Get
            Return mEarnedValue
        End Get
        Set(value As Single)
            mEarnedValue = value
        End Set
    End Property

    ''' <summary>
    ''' Case-sensitive substring test on resource names; assignments with no resource are skipped.
    ''' </summary>
    Public Function ContainsName(ByVal pName As String) As Boolean
        Dim RName As cResource
        For Each RA As cResourceAssignment In mResourceAssignmentList
            RName = RA.Resource
            If (RName IsNot Nothing) Then
                If RName.Name.Contains(pName) = True Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function
    Public Function ContainsNameIgnoreCase(ByVal pName As String) As Boolean
        Dim RName As cResource
        Dim RNameUC As String
        For Each RA As cResourceAssignment In mResourceAssignmentList
            RName = RA.Resource
            If (Not (RName Is Nothing)) Then
                ' Only the resource name is upper-cased, so a match is found only when pName is
                ' already upper case. For example, "ALI" matches "Alice", but "ali" does not.
                RNameUC = RName.Name.ToUpper()
                If (RNameUC.Contains(pName) = True) Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Draws the names of visible resources on one line starting at pX, each in its resource's
    ''' FillColor and separated by commas, with x advanced by the measured width of each name.
    ''' </summary>
    Public Sub DrawNames(pG As Graphics, pX As Single, pY As Single, pFont As Font, pBrush As SolidBrush)
        Dim RQ As Single
        Dim RC As Integer = 1
        Dim Count As Integer = 0
        ' The first pass counts visible assignments so that the second pass knows which drawn name
        ' is last and gets no comma.
        For Each V As cResourceAssignment In mResourceAssignmentList
            If (V.Resource IsNot Nothing AndAlso V.Resource.ViewResource = True) Then Count += 1
        Next
        Dim clsResource As cResource
        Dim clsRA As cResourceAssignment
        Dim sizeString As SizeF
        Dim RName As String
        Dim x As Single = pX
        ' A clone is used so that setting its colour per resource leaves the caller's brush
        ' unchanged; the clone is disposed at the end.
        Dim myBrush As SolidBrush = pBrush.Clone
        For Each clsRA In mResourceAssignmentList
            clsResource = clsRA.Resource
            If (clsResource IsNot Nothing) Then
                If (clsResource.ViewResource = True) Then
                    ' Quantities below 0.01 count as 1, and a quantity of 1 adds no suffix.
                    RQ = clsRA.AssignedQuantity
                    If (RQ < 0.01) Then RQ = 1
                    RName = clsResource.Name
                    ' Any other quantity is shown with up to two decimals, for example 2.5 gives
                    ' "Name(2.5)" and 1.333 gives "Name(1.33)".
                    If (RQ <> 1) Then
                        RName += RQ.ToString("(#.##)")
                    End If
                    ' Count covers only shown assignments, and RC advances only for drawn
                    ' names.
                    If (RC < Count) Then
                        RName += ","
                    End If
                    ' The width is measured after the comma is appended, so the next name starts
                    ' just past this name's comma.
                    sizeString = pG.MeasureString(RName, pFont)
                    myBrush.Color = clsResource.FillColor
                    pG.DrawString(RName, pFont, myBrush, x, pY)
                    If (RC < Count) Then
                        RC += 1
                        x += sizeString.Width
                    End If
                End If
            End If
        Next
        myBrush.Dispose()
    End Sub
End Class
