' Keeps a set of cResource objects indexed two ways, by numeric ID in ascending order and by
' globalID, and keeps both indexes and the project's shared ID counter in step as resources are
' added, renumbered and removed. The collection writes itself to and reads itself from a binary
' record, either inside a larger project stream or as a standalone file that may also carry
' resource categories. After a load, task, band and category links exist only as IDs until the
' Reset...AfterLoad methods resolve them. Copy helpers share or clone resources into another
' project's collection, matched by globalID. The drawing code paints a per-resource numeric
' summary table and a stacked histogram of daily assignment counts onto a Graphics surface, using
' the owning project's chart geometry.
Imports System
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Drawing
Imports System.Math
Imports System.Reflection
Imports System.Xml.Serialization

''' <summary>
''' Marked Serializable for the runtime formatter; fields tagged NonSerialized are rebuilt in
''' OnDeserialized rather than restored from the stream.
''' </summary>
<Serializable()> Public Class colResources
    Private mID As Long
    Private mName As String
    ''' <summary>
    ''' Primary store, keyed by resource ID and kept sorted by that key, so every enumeration in
    ''' this class visits resources in ascending ID order.
    ''' </summary>
    Private mResources As New SortedList(Of Long, cResource)
    ''' <summary>
    ''' A live view of mResources' values, not a copy: it reflects every Add, Remove and Clear at
    ''' once. It is read-only, and changing mResources while a For Each over this view is running
    ''' makes the enumerator throw.
    ''' </summary>
    Private mResourceList As IList(Of cResource) = mResources.Values       ' list of resources to be drawn on the screen
    ''' <summary>
    ''' Second index keyed by globalID. Add, AddGUID, Remove and Clear update it together with
    ''' mResources, and both add methods refuse an item whose globalID is already present here.
    ''' </summary>
    Private mResourcesGUID As New SortedList(Of String, cResource)

    ''' <summary>
    ''' Highest ID this collection has issued or seen; written after the count in Save and read back
    ''' in Load. When mProject is set, GetUniqueID reloads it from the project's counter before
    ''' incrementing.
    ''' </summary>
    Private mMaxID As Long
    Private bBandResources As Boolean = False
    Private bTaskResources As Boolean = False
    ''' <summary>
    ''' mTask and mBand are the live links; mTaskID and mBandID are their persisted form, refreshed
    ''' from the links in Save and turned back into links by the Reset...AfterLoad methods.
    ''' </summary>
    Private mTask As cTask = Nothing
    Private mBand As cBand = Nothing
    Private mBandID As Long
    Private mTaskID As Long
    ''' <summary>
    ''' A 1-based position in ID order; DrawSummary skips resources before it and sets it back to 1
    ''' when every row fits.
    ''' </summary>
    Public mResourceStartRow As Integer = 1                              ' first resource to show on the chart when summarizing

    ''' <summary>
    ''' Earned-value figures for the collection as a whole; this class only stores them through the
    ''' properties below.
    ''' </summary>
    Private mPlannedValue As Single
    Private mEarnedValue As Single
    Private mActualCost As Single

    Private tResourcesAssigned() As Long

    ''' <summary>
    ''' Not serialized: OnDeserialized sets mProject from CasProj and recreates mFillBrush. mProject
    ''' must be set before Add or any drawing method is called, because they read its counters and
    ''' chart settings.
    ''' </summary>
    <NonSerialized()> Public mProject As cDalreliaProject
    ''' <summary>
    ''' When True, Add and AddGUID count each new resource in mProject.sTotalResources; it starts
    ''' False and ResetProject clears it.
    ''' </summary>
    <NonSerialized()> Public mProjectResources As Boolean
    ''' <summary>
    ''' Shared brush whose color DrawResourceDay changes for every bar it fills.
    ''' </summary>
    <NonSerialized()> Private mFillBrush As SolidBrush        ' brush color for resource

    ''' <summary>
    ''' Writes the record: type byte, task ID and band ID as Int64, resource count as Int32, then,
    ''' only when there are resources, mMaxID as Int64 followed by each resource's own record, and
    ''' finally the Int32 end marker. Load reads the fields in this same order, so a change here
    ''' needs a matching change there. Returns False as soon as one resource fails, without writing
    ''' the end marker; an exception shows a message box and returns False.
    ''' </summary>
    Public Function Save(pBF As BinaryWriter) As Boolean
        Try
            pBF.Write(CByte(eRecordType.recResourceCollection))                  ' Record = 50
            ' Links are stored as IDs, with 0 meaning no task or band, which is why the load-side
            ' resolvers only look up IDs above 0.
            If mTask Is Nothing Then
                mTaskID = 0
            Else
                mTaskID = mTask.ID
            End If
            pBF.Write(mTaskID)
            If mBand Is Nothing Then
                mBandID = 0
            Else
                mBandID = mBand.ID
            End If
            pBF.Write(mBandID)

            If mResources.Count > 0 Then

                pBF.Write(mResources.Count)
                pBF.Write(mMaxID)

                For Each pResource As cResource In mResourceList
                    If pResource.Save(pBF) = False Then
                        Return False
                    End If
                Next
            Else
                ' Literal 0 is an Integer, so this writes the same four bytes as a count of 0 and
                ' no mMaxID follows; Load reads mMaxID only when the count is above 0.
                pBF.Write(0)
            End If

            ' Closing marker, checked by Load for files from build 126 onward.
            pBF.Write(CInt(eEndRecordType.recResourceCollection))
            Save = True
        Catch ex As Exception
            MsgBox("Error Saving Resources:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try
    End Function
    ''' <summary>
    ''' Reads one record written by Save, appending to whatever the collection already holds. mTask
    ''' and mBand are not resolved here; only their IDs are kept until ResetCollectionsAfterLoad or
    ''' ResetShadowCollectionsAfterLoad runs. Returns False on a wrong type byte, an unreadable
    ''' resource, a wrong end marker or any exception, leaving the resources read so far in place
    ''' and the stream positioned somewhere inside the record.
    ''' </summary>
    Public Function Load(pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        Try
            Dim iRecordType As Byte = pBF.ReadByte    ' RecordTypeByte = 50
            If iRecordType = eRecordType.recResourceCollection Then
                ' Set before any Add below, because Add reads mProject's ID counter.
                mProject = pProject
                mTaskID = pBF.ReadInt64
                ' A missing load version is treated as current. Files below build 169 have no band
                ' ID field, so reading one there would shift every later field by eight bytes.
                If pProject.sLoadFileVersion Is Nothing Then
                    mBandID = pBF.ReadInt64
                ElseIf pProject.sLoadFileVersion.Build >= 169 Then
                    mBandID = pBF.ReadInt64
                Else
                    mBandID = 0
                End If
                Dim iCount As Integer
                iCount = pBF.ReadInt32
                If iCount > 0 Then
                    Dim oRes As cResource
                    ' Read before the loop, then raised further by Add whenever a loaded ID
                    ' exceeds the project's counter.
                    mMaxID = pBF.ReadInt64
                    For i = 1 To iCount
                        oRes = New cResource(pProject)
                        If oRes.Load(pProject, pBF) Then
                            ' Add keeps the stored ID unless it is 0 or already held by a
                            ' different resource, in which case the loaded resource is renumbered.
                            Add(oRes)
                        Else
                            If DebugLevel1 > 2 Then
                                LogMessage(LogFileName, "Load Resources - Invalid Resource Record")
                            End If
                            Return False
                        End If
                    Next
                End If
                ' Files below build 126 end without the end marker, so only newer files, or those
                ' with no version, have one to check.
                Dim bLoadIDCounter As Boolean
                If pProject.sLoadFileVersion Is Nothing Then
                    bLoadIDCounter = True
                ElseIf pProject.sLoadFileVersion.Build >= 126 Then
                    bLoadIDCounter = True
                Else
                    bLoadIDCounter = False
                End If

                If bLoadIDCounter = True Then

                    Dim iEndRecord As Integer = pBF.ReadInt32

                    If iEndRecord = eEndRecordType.recResourceCollection Then
                        Return True
                    Else
                        MsgBox("Error Reading Resource Collection Record")
                        Return False
                    End If
                Else
                    Return True
                End If
            Else
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load Resources - Invalid Record")
                End If
                Return False
            End If
        Catch ex As Exception
            If DebugLevel1 > 2 Then
                LogMessage(LogFileName, "Load colResources - " & ex.Message)
            End If
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Makes sure each resource appears in the category named by its CategoryID, adding it when
    ''' that category holds no resource with the same ID; resources whose CategoryID matches no
    ''' category are skipped.
    ''' </summary>
    Public Sub CheckCategories(pProject As cDalreliaProject, pResourceCategories As colResourceCategories)
        For Each pR As cResource In mResourceList
            Dim pCategory As cResourceCategory = pResourceCategories.Item(pR.CategoryID)
            If pCategory IsNot Nothing Then
                Dim pCResource As cResource = pCategory.Resources.Item(pR.ID)
                If pCResource Is Nothing Then
                    pCategory.Add(pR)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Asks each resource to rebind its category from the stored ID. An exception stops the loop at
    ''' that resource, so later resources keep their current category, and the error is shown in a
    ''' message box.
    ''' </summary>
    Public Sub ResetCategoriesAfterFileLoad(pCategories As colResourceCategories)
        Try
            For Each pResource As cResource In mResourceList
                Debug.Print("colRes Reset Cat - Res Name:" & pResource.Name)
                pResource.ResetCategoryAfterFileLoad(pCategories)      ' force category set from ID
            Next
        Catch ex As Exception
            MsgBox("Error Updating Resource Collection after Load: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Second stage of loading, to run after Load and after the task and band collections are
    ''' loaded: each resource rebinds its own links, then this collection's mTask and mBand are
    ''' looked up from mTaskID and mBandID. An ID of 0 or a Nothing collection leaves the link as it
    ''' is.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(pProject As cDalreliaProject, pBands As colBands, pTasks As colTasks)
        Try

            For Each pResource As cResource In mResourceList
                pResource.ResetCollectionsAfterLoad(pProject, pBands, pTasks, False)      ' force category set from ID
            Next
            If mTaskID > 0 Then
                If pTasks IsNot Nothing Then
                    mTask = pTasks.Item(mTaskID)
                End If
            End If
            If mBandID > 0 Then
                If pBands IsNot Nothing Then
                    mBand = pBands.Item(mBandID)
                End If
            End If

        Catch ex As Exception
            MsgBox("Error Updating Resource Collection after Load: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same rebinding as ResetCollectionsAfterLoad, but the collection's task is taken from
    ''' pProject.mShadowProject.Tasks, with pTasks only deciding whether that lookup happens; the
    ''' band still comes from pBands. There is no handler here, so a failure reaches the caller.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(pProject As cDalreliaProject, pBands As colBands, pTasks As colTasks)
        For Each pResource As cResource In mResourceList
            pResource.ResetShadowCollectionsAfterLoad(pProject, pBands, pTasks)      ' force category set from ID
        Next
        If mTaskID > 0 Then
            If pTasks IsNot Nothing Then
                mTask = pProject.mShadowProject.Tasks.Item(mTaskID)
            End If
        End If
        If mBandID > 0 Then
            If pBands IsNot Nothing Then
                mBand = pBands.Item(mBandID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes this collection followed by pCategories into one file and returns the full path, or
    ''' an empty string on any failure. With no file name the file is Resources.crf in the default
    ''' project folder under the user's documents. The categories overload of LoadResourcesFromFile
    ''' reads the same layout back.
    ''' </summary>
    Public Function SaveResourcesToFile(pCategories As colResourceCategories, Optional pFileName As String = "") As String
        Dim pFS As FileStream = Nothing      ' Create a file to write to.
        Dim pFilePath As String
        Dim pFullName As String
        Try
            If pFileName = "" Then
                pFilePath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                CheckFilePathCheckError(pFilePath)
                pFullName = pFilePath & "\Resources.crf"
            Else
                pFullName = pFileName
            End If

            ' File.Create replaces any existing file, so a save that fails part way leaves a
            ' partial file at this path.
            pFS = File.Create(pFullName)
            Dim pBF As New BinaryWriter(pFS)
            If Not Save(pBF) Then
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Save Resources - Invalid Record")
                End If
                pFS.Close()
                Return ""
            End If
            If Not pCategories.Save(pBF) Then
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Save Resource Categories - Invalid Record")
                End If
                pFS.Close()
                Return ""
            End If
            pFS.Close()
            Return pFullName

        Catch ex As Exception
            Debug.Print("Unable to Save Resources to File: " & ex.Message)
            MsgBox("Unable to Save Resources to File:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            If pFS IsNot Nothing Then
                pFS.Close()
            End If
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Same as the overload above but writes only the resource record, so the file has no category
    ''' block and matches the LoadResourcesFromFile overload without categories.
    ''' </summary>
    Public Function SaveResourcesToFile(Optional pFileName As String = "") As String
        Dim pFS As FileStream = Nothing      ' Create a file to write to.
        Dim pFilePath As String
        Dim pFullName As String
        Try
            If pFileName = "" Then
                pFilePath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                CheckFilePathCheckError(pFilePath)
                pFullName = pFilePath & "\Resources.crf"
            Else
                pFullName = pFileName
            End If

            pFS = File.Create(pFullName)
            Dim pBF As New BinaryWriter(pFS)
            If Not Save(pBF) Then
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Save Resources - Invalid Record")
                End If
                pFS.Close()
                Return ""
            End If
            pFS.Close()
            Return pFullName

        Catch ex As Exception
            Debug.Print("Unable to Save Resources to File: " & ex.Message)
            MsgBox("Unable to Save Resources to File:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            If pFS IsNot Nothing Then
                pFS.Close()
            End If
        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Reads a file written by the categories overload of SaveResourcesToFile: the resource record
    ''' first, then the category record from the same stream. With no file name it tries
    ''' Resources.crf in the default documents folder and falls back to the application folder; an
    ''' explicit name that does not exist shows a message and returns. Failures are only logged or
    ''' printed, never returned.
    ''' </summary>
    Public Sub LoadResourcesFromFile(pProject As cDalreliaProject, pResourceCategories As colResourceCategories, Optional pFileName As String = "")
        Dim pFS As FileStream = Nothing      ' Read from the file

        Dim pFilePath As String
        Try

            If pFileName = "" Then
                pFilePath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory & "\Resources.crf"
                If File.Exists(pFilePath) = False Then
                    ' The fallback path is not checked; if it is missing, OpenRead throws and the
                    ' handler below returns.
                    pFilePath = My.Application.Info.DirectoryPath & "\Resources.crf"
                End If
            Else
                pFilePath = pFileName
                If File.Exists(pFilePath) = False Then
                    MsgBox("File Not Found: " & vbCrLf & pFilePath, MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            pFS = File.OpenRead(pFilePath)

        Catch ex As Exception
            Debug.Print("frmResources:LoadDefaultResources-OpenRead: " & ex.Message)
            If pFS IsNot Nothing Then
                pFS.Close()
            End If
            Exit Sub
        End Try

        ' Opening and reading have separate handlers so the debug output tells which step failed;
        ' closing the FileStream ends the read.
        Dim pBF As New BinaryReader(pFS)

        Try
            ' A failed resource load is only logged; the category load is still attempted from
            ' wherever the stream now stands.
            If Not Load(pProject, pBF) Then
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load Resources - Invalid Resource Record")
                End If
            End If
            If Not pResourceCategories.Load(pProject, pBF) Then
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load Resource Categories - Invalid Category Record")
                End If
            End If
            pFS.Close()
        Catch ex As Exception
            Debug.Print("frmResources:LoadDefaultResources-Deserialize: " & ex.Message)
            If pFS IsNot Nothing Then
                pFS.Close()
            End If
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Resource-only counterpart of the overload above, matching the SaveResourcesToFile overload
    ''' without categories. The same folder search applies.
    ''' </summary>
    Public Sub LoadResourcesFromFile(pProject As cDalreliaProject, Optional pFileName As String = "")
        Dim pFS As FileStream = Nothing      ' Read from the file
        Dim pFilePath As String
        Try

            If pFileName = "" Then
                pFilePath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory & "\Resources.crf"
                If File.Exists(pFilePath) = False Then
                    pFilePath = My.Application.Info.DirectoryPath & "\Resources.crf"
                End If
            Else
                pFilePath = pFileName
                If File.Exists(pFilePath) = False Then
                    MsgBox("File Not Found: " & vbCrLf & pFilePath, MsgBoxStyle.Critical)
                    Exit Sub
                End If
            End If
            pFS = File.OpenRead(pFilePath)

        Catch ex As Exception
            Debug.Print("frmResources:LoadDefaultResources-OpenRead: " & ex.Message)
            If pFS IsNot Nothing Then
                pFS.Close()
            End If
            Exit Sub
        End Try

        Dim pBF As New BinaryReader(pFS)
        Try
            If Not Load(pProject, pBF) Then
                If DebugLevel1 > 2 Then
                    LogMessage(LogFileName, "Load Project Calendar - Invalid Resource Record")
                End If
            End If
            pFS.Close()
        Catch ex As Exception
            Debug.Print("frmResources:LoadDefaultResources-Deserialize: " & ex.Message)
            If pFS IsNot Nothing Then
                pFS.Close()
            End If
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Rebinds the collection to another project and clears every resource's assignments. It also
    ''' stops additions from being counted in the project's sTotalResources.
    ''' </summary>
    Public Sub ResetProject(pProject As cDalreliaProject)
        mProject = pProject
        mProjectResources = False

        For Each pResource As cResource In mResourceList

            pResource.ClearAssignments()

        Next
    End Sub
    ''' <summary>
    ''' Set True before adding when additions and re-additions should keep mProject.sTotalResources
    ''' current.
    ''' </summary>
    Public Property ProjectResourceCollection As Boolean
        Get
            Return mProjectResources
        End Get
        Set(value As Boolean)
            mProjectResources = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new collection bound to pProject holding the resources of this one whose IDs appear
    ''' in pResourceNumbers. They are the same objects, not copies, so setting Category or
    ''' availability here changes them in this collection too. Availability is reset to the project
    ''' span only when pCategory is also supplied. IDs not found are printed to the debug output and
    ''' skipped.
    ''' </summary>
    Public Function ResourcesWithID(pProject As cDalreliaProject, pResourceNumbers() As Long, _
                                    Optional pResetAvailabilityToProjectStartEnd As Boolean = False, _
                                    Optional pCategory As cResourceCategory = Nothing) As colResources
        Dim pProjectStart As Date = pProject.ProjSpan.SpanStart
        Dim pProjectEnd As Date = pProject.ProjSpan.SpanEnd

        ' Not a project collection, so adding to it leaves sTotalResources alone.
        Dim pResources As New colResources(pProject)
        For Each n As Long In pResourceNumbers
            Dim pR As cResource = Item(n)
            If pR IsNot Nothing Then
                If pCategory IsNot Nothing Then
                    pR.Category = pCategory
                    If pResetAvailabilityToProjectStartEnd Then
                        pR.SetAvailablity(pProjectStart, pProjectEnd)
                    End If
                End If
                pResources.Add(pR)
            Else
                Debug.Print("Error---> Unable to get Resource with ID:{0}", n)
            End If
        Next
        Return pResources
    End Function

    ''' <summary>
    ''' Only logs the start of deserialization when DebugLevel1 is above 3.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim msg As String = "....>OnDeserializing colResources"

            LogMessage(LogFileName, msg)
        End If
    End Sub
    ''' <summary>
    ''' Restores what the formatter skips: a blue fill brush if none exists, and the project link,
    ''' taken from the global CasProj rather than from the stream. mProjectResources stays at its
    ''' default of False.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim msg As String = "....>OnDeserialized colResources:" & mID.ToString
            LogMessage(LogFileName, msg)
        End If

        If mFillBrush Is Nothing Then
            mFillBrush = New SolidBrush(Color.Blue)
        End If
        mProject = CasProj
    End Sub

    ''' <summary>
    ''' Creates the fill brush used by the histogram bars and binds the project.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        mFillBrush = New SolidBrush(Color.Blue)
        mProject = pProject
    End Sub
    ''' <summary>
    ''' Builds a collection tied to one task; Save writes that task's ID so the link can be rebuilt
    ''' after loading.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, pTask As cTask)
        mTask = pTask
        mProject = pProject
        bTaskResources = True
    End Sub
    ''' <summary>
    ''' Builds a collection tied to one band; Save writes that band's ID so the link can be rebuilt
    ''' after loading.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, pBand As cBand)
        mBand = pBand
        mProject = pProject
        bBandResources = True
    End Sub
    ''' <summary>
    ''' Setting Task changes the task ID that the next Save writes.
    ''' </summary>
    Public Property Task() As cTask
        Get
            Return mTask
        End Get
        Set(ByVal Value As cTask)
            mTask = Value
        End Set
    End Property

#Region " Copy Resources "

    ''' <summary>
    ''' Deep copy: each resource is cloned for pProject and added to a fresh collection, so the
    ''' result shares no resource objects with this one. A clone whose ID is 0 gets a fresh one from
    ''' Add.
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject) As colResources
        Dim NewResources As New colResources(pProject)
        Dim NewResource As cResource

        For Each o As cResource In mResourceList
            NewResource = o.Clone(pProject)
            NewResources.Add(NewResource)
        Next

        Return NewResources
    End Function
    ''' <summary>
    ''' Maps each resource in pResourcesToCopy to pProject's own instance, matched by globalID; a
    ''' resource the project lacks is cloned and added to pProject.Resources first. The result
    ''' therefore holds the project's objects, so edits through it reach the project's list. Adding
    ''' to the project may renumber the clone if its ID is already taken there.
    ''' </summary>
    Public Function CopyResourcesForProject(ByVal pProject As cDalreliaProject, pResourcesToCopy As colResources) As colResources
        Dim iResource As cResource
        Dim pResources As New colResources(pProject)
        pResources = New colResources(pProject)
        For Each pR As cResource In pResourcesToCopy.ResourceList
            iResource = pProject.Resources.Item(pR.globalID)  ' retrieve resource from host project
            If iResource Is Nothing Then

                iResource = pR.Clone(pProject)
                pProject.Resources.Add(iResource)

            End If

            pResources.Add(iResource)

        Next

        Return pResources
    End Function
    ''' <summary>
    ''' Same mapping as CopyResourcesForProject, with the source defaulting to this collection. When
    ''' pNewResourceCategory is given it is set on the project's instance itself, including
    ''' resources that already existed there, not only on new clones.
    ''' </summary>
    Public Function CopyResources(ByVal pProject As cDalreliaProject, _
                                  Optional pResourcesToCopy As colResources = Nothing, _
                                  Optional pNewResourceCategory As cResourceCategory = Nothing) As colResources

        Dim iResource As cResource
        Dim pResources As New colResources(pProject)

        Dim pCollection As IList(Of cResource)
        If pResourcesToCopy Is Nothing Then
            pCollection = mResourceList
        Else
            pCollection = pResourcesToCopy.ResourceList
        End If
        pResources = New colResources(pProject)
        For Each pR As cResource In pCollection
            iResource = pProject.Resources.Item(pR.globalID)  ' retrieve resource from host project
            If iResource Is Nothing Then

                iResource = pR.Clone(pProject)
                pProject.Resources.Add(iResource)

            End If

            If pNewResourceCategory IsNot Nothing Then
                iResource.Category = pNewResourceCategory  ' assign to new category
            End If
            pResources.Add(iResource)

        Next

        Return pResources
    End Function

#End Region ' Copy Resources 

#Region " Draw Chart "

#Region " Draw Summary "

    ''' <summary>
    ''' Paints the resource summary table. For each viewed resource it draws up to four text rows of
    ''' per-day values (scheduled daily, scheduled cumulative, actual daily, actual cumulative, each
    ''' switched by a project flag), then one two-line totals block for scheduled counts and one for
    ''' actual counts across all resources. Rows are iBarHeight tall from pYoffset; resources before
    ''' mResourceStartRow are skipped, and when rows run out the chart's vertical scroll bar is
    ''' shown. Each resource's AssignedDays and WorkedDays are recomputed or cleared, and its
    ''' threshold warning reset.
    ''' </summary>
    Public Sub DrawSummary(pG As Graphics, _
                           ByVal pPboxWidth As Integer, _
                           ByVal pPboxHeight As Integer, _
                           ByVal pXscale As Single, _
                           ByVal pYscale As Single, _
                           ByVal pChartStartDay As cCalendarDay, _
                           ByVal pYoffset As Single, _
                           Optional ByVal pBand As cBand = Nothing)

        Dim bDisplayResources As Boolean = False
        Dim fRDailyMax As Single
        Dim iLastDayMark As Integer
        Dim iMaxRows As Integer
        Dim iCurrentRow As Integer
        Dim iTotalRowCount As Integer
        Dim iRowsUsed As Integer
        Dim iPrintRowCount As Integer
        Dim bDisplayVScroll As Boolean

        Dim pDrawDays As New colResourceAssignedDays
        Dim pDrawRowDaysTotals As New colResourceAssignedDays
        Dim pScheduledResourcesForDaysTotals As New colResourcesAssignedDailyTotals
        Dim pActualsResourcesForDaysTotals As New colResourcesAssignedDailyTotals
        Dim iCategoryBarHeight As Integer = 1
        Dim pDrawCategoryTotalsRow As New colResourceAssignedDaysSortedByResourceCount
        Dim bDisplayCategoryGroups As Boolean = False ' force merge row
        Dim iCurrentCategoryID As Long = 0
        Dim iCategoryCount As Integer = 0

        Dim pFontFamily As New FontFamily("Arial")
        Dim pFont As New Font(pFontFamily, 8, FontStyle.Regular)
        Dim iActualSummaryPixelsOffset As Integer = 0    ' distance to offset worked summary from top of display
        Dim iFoundResources As Integer = 0  ' resources found in array
        Dim iExtraRows As Integer = 0
        Dim iSummaryRows As Integer = 0         ' number of summary rows in the display
        Dim sRowLabel As String
        Dim iBarHeight As Integer

        Dim pBrushColor As New SolidBrush(Color.Black)

        Dim bShowOverThresholds As Boolean = False
        If pBand IsNot Nothing Then
            bShowOverThresholds = True
        End If

        bDisplayVScroll = False
        With mProject

            ' get number of summary lines
            If .mDisplayResourceSummaryScheduledDaily = True Then iSummaryRows += 1
            If .mDisplayResourceSummaryScheduledCumulative = True Then iSummaryRows += 1
            If .mDisplayResourceSummaryActualDaily = True Then iSummaryRows += 1
            If .mDisplayResourceSummaryActualCumulative = True Then iSummaryRows += 1

            Dim pDrawSchDaysTotals As Boolean = .mDisplayResourceSummaryScheduledDaily
            Dim pDrawSchCumTotals As Boolean = .mDisplayResourceSummaryScheduledCumulative
            Dim pDrawActualDaysTotals As Boolean = .mDisplayResourceSummaryActualDaily
            Dim pDrawActualCumTotals As Boolean = .mDisplayResourceSummaryActualCumulative

            ' Visible x of the middle of the last chart day: its right edge, less half a day, less
            ' the scroll offset. Value labels starting to the right of this are not drawn, so no
            ' number spills past the last day.
            iLastDayMark = .mChartEndDay.XEndPixels - (.mDayWidthPixels / 2) - .mChartStartXOffset  ' should be the mid point of the last day mark

            ' Twelve points converted to whole pixels; at 1.3333 pixels per point a row is 16
            ' pixels.
            iBarHeight = 12 * sPixelsYPerPoint
            ' X of the right-hand row label, one eighth of an inch in from the right edge.
            Dim hChartTableWidth As Single = pPboxWidth - (0.125 * sPixelsXPerInch)   ' leave room for vrtical scrollbar
            If iBarHeight > 0 Then
                ' The Double quotient is rounded on assignment to Integer: a 300-pixel box with
                ' 16-pixel rows gives 18.75, stored as 19.
                iMaxRows = pPboxHeight / iBarHeight  ' total rows for titles and totals
            Else
                iMaxRows = 0
                Debug.Print("Error colResources.DrawSummary - mRowsToDraw=0")
                pFont.Dispose()
                pFontFamily.Dispose()
                Exit Sub
            End If

            ' Passed as the x of the left-hand label, so labels start 3 pixels from the left edge.
            fRDailyMax = 3

            iTotalRowCount = 0
            ' iTotalRowCount counts every resource, viewed or not, so mResourceStartRow is a
            ' position among all resources in ID order. Resources before it keep their day lists
            ' untouched, but every resource has its warning flag cleared.
            For Each r In mResourceList
                r.OverThresholdWarning = False
                iTotalRowCount += 1  ' count total rows
                If iTotalRowCount >= mResourceStartRow Then
                    ' The space check is per resource; once it fails, this and later resources are
                    ' skipped and the scroll bar is requested.
                    If (iRowsUsed + 1) < iMaxRows Then   ' allow two rows for daily totals
                        If r.ViewResource Then
                            iCurrentRow += 1   ' count number of rows allocated for resources
                            iExtraRows = 0

                            If (pDrawSchDaysTotals = True Or pDrawSchCumTotals = True) Then
                                ' do scheduled daily totals - increment pointer (iExtraRows)
                                pDrawRowDaysTotals = r.ResetAssignedDays(Nothing)
                                pScheduledResourcesForDaysTotals.AddResourceAssignedDays(mProject, pDrawRowDaysTotals)

                                ' A resource with no assigned days takes no scheduled rows, so the
                                ' next rows move up.
                                If pDrawRowDaysTotals.Count > 0 Then
                                    bDisplayResources = True
                                    pBrushColor.Color = r.FillColor
                                    Dim pDrawCategoryHeading As Boolean = False
                                    ' With 16-pixel rows, no offset and 3 rows already used, the
                                    ' row line is at y 48 and its text at y 52.
                                    Dim pTop As Single = iRowsUsed * iBarHeight + pYoffset
                                    Dim pRow2Top As Single = pTop + 4
                                    If pDrawSchDaysTotals = True Then
                                        DrawResourceSummaryRowDailyTotals(pG, _
                                                                          r, pDrawRowDaysTotals, pPboxWidth, iLastDayMark, hChartTableWidth, pTop, fRDailyMax, pRow2Top, _
                                                                              pFont, pBrushColor, iBarHeight, mProject.mChartStartXOffset)
                                        iExtraRows += 1

                                    End If
                                    ' The daily row is drawn without a space check, but the
                                    ' cumulative row needs a free row: with 19 rows, 17 used and
                                    ' the daily row drawn, 17 + 1 + 1 = 19 is not below 19, so the
                                    ' cumulative row is dropped.
                                    If pDrawSchCumTotals = True And iRowsUsed + 1 + iExtraRows < iMaxRows Then
                                        pTop = ((iRowsUsed + iExtraRows) * iBarHeight) + pYoffset
                                        pRow2Top = pTop + 4
                                        DrawResourceSummaryRowCumulativeTotals(pG, _
                                                                          r, pDrawRowDaysTotals, pPboxWidth, iLastDayMark, hChartTableWidth, pTop, fRDailyMax, pRow2Top, _
                                                                              pFont, pBrushColor, mProject.mChartStartXOffset)

                                        iExtraRows += 1
                                    End If
                                End If
                            Else
                                ' Scheduled rows switched off: the resource's assigned days are
                                ' emptied so no earlier day list remains on it.
                                r.AssignedDays.Clear()
                            End If

                            If pDrawActualDaysTotals = True Or pDrawActualCumTotals Then

                                ' do worked daily totals
                                pDrawDays = r.ResetWorkedDays(Nothing)
                                pActualsResourcesForDaysTotals.AddResourceAssignedDays(mProject, pDrawDays)

                                If pDrawDays.Count > 0 Then

                                    bDisplayResources = True
                                    pBrushColor.Color = r.FillColor

                                    Dim pDrawCategoryHeading As Boolean = False

                                    Dim pTop As Single = ((iRowsUsed + iExtraRows) * iBarHeight) + pYoffset
                                    Dim pRow2Top As Single = pTop + 4
                                    If pDrawActualDaysTotals = True Then

                                        DrawResourceSummaryRowDailyTotals(pG, _
                                                                          r, pDrawDays, pPboxWidth, iLastDayMark, hChartTableWidth, pTop, fRDailyMax, pRow2Top, _
                                                                              pFont, pBrushColor, iBarHeight, mProject.mChartStartXOffset)
                                        iExtraRows += 1   ' increase pointer to row (iCurrentRow + iExtraRows)
                                    End If

                                    If pDrawActualCumTotals = True And iRowsUsed + 1 + iExtraRows < iMaxRows Then
                                        pTop = ((iRowsUsed + iExtraRows) * iBarHeight) + pYoffset
                                        pRow2Top = pTop + 4
                                        DrawResourceSummaryRowCumulativeTotals(pG, _
                                                                          r, pDrawDays, pPboxWidth, iLastDayMark, hChartTableWidth, pTop, fRDailyMax, pRow2Top, _
                                                                              pFont, pBrushColor, mProject.mChartStartXOffset)
                                        iExtraRows += 1
                                    End If

                                End If
                            Else
                                r.WorkedDays.Clear()
                            End If
                            ' Only rows actually drawn advance the position.
                            iRowsUsed += iExtraRows   ' increase pointer to row (iCurrentRow + iExtraRows)

                        Else   ' resource not viewed
                            ' Filtered-out resources have both day lists emptied and take no rows.
                            r.AssignedDays.Clear()
                            r.WorkedDays.Clear()
                        End If
                    Else
                        bDisplayVScroll = True
                    End If
                End If
            Next

            ' show total resources in each row on the marked day
            If .mDisplayResourceSummaryScheduledDaily = True And iRowsUsed > 1 Then  '   3 rows to continue
                ' on next row - show summary resource counts on scheduled graph
                If (iRowsUsed + 2) > iMaxRows Then
                    bDisplayVScroll = True
                Else
                    ' Two text lines: counts for alternate days go on the first and second line,
                    ' each 4 pixels below its row top.
                    Dim pTop As Single = iRowsUsed * iBarHeight + pYoffset
                    Dim pRow2Top As Single = pTop + 4
                    Dim pRow2 As Single = ((iRowsUsed + 1) * iBarHeight) + pYoffset
                    Dim pRow2Top2 As Single = pRow2 + 4
                    pBrushColor.Color = Color.Black
                    DrawSummaryRowDailyTotalsForAllResources(pG, "S", _
                                                             pScheduledResourcesForDaysTotals, _
                                                             pPboxWidth, iLastDayMark, hChartTableWidth, pTop, fRDailyMax, pRow2Top, pRow2, pRow2Top2, _
                                                                      pFont, pBrushColor, mProject.mChartStartXOffset)
                    ' Moves past the scheduled block so the actual block goes below it.
                    iRowsUsed += 2
                End If
            End If

            ' show total resources in each row on the marked day
            If .mDisplayResourceSummaryActualDaily = True And iRowsUsed > 1 Then  '   3 rows to continue
                ' on next row - show summary resource counts on actual graph
                If (iRowsUsed + 2) > iMaxRows Then
                    bDisplayVScroll = True
                Else
                    Dim pTop As Single = iRowsUsed * iBarHeight + pYoffset
                    Dim pRow2Top As Single = pTop + 4
                    Dim pRow2 As Single = ((iRowsUsed + 1) * iBarHeight) + pYoffset
                    Dim pRow2Top2 As Single = pRow2 + 4
                    pBrushColor.Color = Color.Black

                    ' The actual block is the last thing drawn, so iRowsUsed is not advanced after
                    ' it.
                    DrawSummaryRowDailyTotalsForAllResources(pG, "A", _
                                                             pActualsResourcesForDaysTotals, _
                                                             pPboxWidth, iLastDayMark, hChartTableWidth, _
                                                             pTop, fRDailyMax, pRow2Top, pRow2, pRow2Top2, pFont, _
                                                             pBrushColor, mProject.mChartStartXOffset)

                End If
            End If

        End With

        ' display vertical scroll bar if needed and set total number of rows
        With mProject.ProjChart.vsBarResources
            ' The scroll range covers all resources, viewed or not, matching how mResourceStartRow
            ' is counted.
            If bDisplayVScroll = True Then
                .Minimum = 1
                .Maximum = mResourceList.Count
                .SmallChange = 1
                If mResourceList.Count > 5 Then
                    .LargeChange = 5
                Else
                    .LargeChange = 1
                End If
                .Visible = True
            Else
                .Visible = False
                ' Everything fit, so the next paint starts from the first resource.
                mResourceStartRow = 1
            End If
        End With
        ' Only objects created here are disposed; the Graphics belongs to the caller.
        pBrushColor.Dispose()
        pFont.Dispose()
        pFontFamily.Dispose()

    End Sub

    ''' <summary>
    ''' Draws one row of running totals: each day's value is added before its label is formatted, so
    ''' days of 1.5, 2 and 0.5 show 1.5, 3.5 and 4. Days whose label falls in the first day column
    ''' or past the last-day limit are still summed, so the visible totals include earlier days.
    ''' Both side labels show the resource ID.
    ''' </summary>
    Private Sub DrawResourceSummaryRowCumulativeTotals(ByVal pG As Graphics,
                                            ByVal pResource As cResource,
                                            ByVal pResDays As colResourceAssignedDays,
                                            ByVal pTableWidth As Integer,
                                            ByVal pLastDayOnRowXLimitToStart As Integer,
                                            ByVal pRightLabelXLoc As Single,  ' location for right side label
                                            ByVal pRowYTop As Single,          ' y for line above row and text below line
                                            ByVal pRowXOffsetToCenterText As Single,
                                            ByVal pRowYToCenterText As Single,
                                            ByVal pFont As Font,
                                            ByVal pBrush As SolidBrush, _
                                            ByVal pChartStartXOffset As Integer)
        ' Resources
        Dim pLeft As Single
        Dim iWidth As Integer

        Dim pTotal As Single = 0

        iWidth = mProject.mDayWidthPixels  ' equal widths
        pG.DrawLine(Pens.LightGray, 0, pRowYTop, pTableWidth, pRowYTop)
        ' add label
        pG.DrawString(pResource.ID.ToString, pFont, Brushes.Black, pRowXOffsetToCenterText, pRowYToCenterText)
        ' Add right label
        pG.DrawString(pResource.ID.ToString, pFont, Brushes.Black, pRightLabelXLoc, pRowYToCenterText)

        For Each pDay As cResourceAssignedDay In pResDays.DayList
            pTotal += pDay.AssignedQuantity
            ' One optional decimal: 3.0 prints as 3 and 3.5 as 3.5.
            Dim sTotal As String = pTotal.ToString("0.#")
            Dim fStringSize As SizeF = pG.MeasureString(sTotal, pFont)

            ' Centers the text in the day column: with 30-pixel days and 14-pixel text the label
            ' starts 8 pixels into the day.
            Dim fExtra As Single = iWidth - fStringSize.Width
            Dim fToCenterTextInsideMarks As Single = fExtra / 2

            pLeft = (pDay.Day.XStartPixels - pChartStartXOffset) + fToCenterTextInsideMarks
            ' Requiring pLeft of at least one day width keeps values out of the first column,
            ' where the left label sits.
            If pLeft >= iWidth And pLeft <= pLastDayOnRowXLimitToStart Then
                pG.DrawString(sTotal, pFont, pBrush, pLeft, pRowYToCenterText)
            End If
        Next


    End Sub
    ''' <summary>
    ''' Draws one row of per-day values in DayList order, putting a yellow rectangle behind each
    ''' value whose day carries OverThresholdWarning. Layout and clipping match the cumulative row.
    ''' </summary>
    Private Sub DrawResourceSummaryRowDailyTotals(ByVal pG As Graphics,
                                            ByVal pResource As cResource,
                                            ByVal pResDays As colResourceAssignedDays,
                                            ByVal pTableWidth As Integer,
                                            ByVal pLastDayOnRowXLimitToStart As Integer,
                                            ByVal pRightLabelXLoc As Single,  ' location for right side label
                                            ByVal pRowYTop As Single,          ' y for line above row and text below line
                                            ByVal pRowXOffsetToCenterText As Single,
                                            ByVal pRowYToCenterText As Single,
                                            ByVal pFont As Font,
                                            ByVal pBrush As SolidBrush, _
                                            ByVal pRowHeight As Integer, _
                                            ByVal pChartStartXOffset As Integer)
        ' Resources
        Dim pLeft As Single
        Dim iWidth As Integer

        iWidth = mProject.mDayWidthPixels  ' equal widths
        pG.DrawLine(Pens.LightGray, 0, pRowYTop, pTableWidth, pRowYTop)
        ' add label
        pG.DrawString(pResource.ID.ToString, pFont, Brushes.Black, pRowXOffsetToCenterText, pRowYToCenterText)
        ' Add right label
        pG.DrawString(pResource.ID.ToString, pFont, Brushes.Black, pRightLabelXLoc, pRowYToCenterText)

        For Each pDay As cResourceAssignedDay In pResDays.DayList
            Dim sTotal As String = pDay.AssignedQuantity.ToString("0.#")
            Dim fStringSize As SizeF = pG.MeasureString(sTotal, pFont)

            Dim fExtra As Single = iWidth - fStringSize.Width
            Dim fToCenterTextInsideMarks As Single = fExtra / 2

            pLeft = (pDay.Day.XStartPixels - pChartStartXOffset) + fToCenterTextInsideMarks
            If pLeft >= iWidth And pLeft <= pLastDayOnRowXLimitToStart Then
                If pDay.OverThresholdWarning Then
                    ' The Single coordinates are converted to whole pixels for the Rectangle,
                    ' which covers the text width and one full row height.
                    pG.FillRectangle(Brushes.Yellow, New Rectangle(pLeft, pRowYToCenterText, fStringSize.Width, pRowHeight))
                End If
                pG.DrawString(sTotal, pFont, pBrush, pLeft, pRowYToCenterText)
            End If
        Next


    End Sub
    ''' <summary>
    ''' Draws the all-resources totals block: pRowLabel ("S" or "A") on both sides and, for each
    ''' day, its resource count. Successive days alternate between the first and second text line,
    ''' starting on the first, so labels of neighbouring narrow days do not collide.
    ''' </summary>
    Private Sub DrawSummaryRowDailyTotalsForAllResources(ByVal pG As Graphics, _
                                            ByVal pRowLabel As String, _
                                            ByVal pResTotalsForDays As colResourcesAssignedDailyTotals, _
                                            ByVal pTableWidth As Integer, _
                                            ByVal pLastDayOnRowXLimitToStart As Integer, _
                                            ByVal pRightLabelXLoc As Single, _
                                            ByVal pRowYTop As Single, _
                                            ByVal pRowXOffsetToCenterText As Single, _
                                            ByVal pRowYToCenterText As Single, _
                                            ByVal pRow2YTop As Single, _
                                            ByVal pRow2YToCenterText As Single, _
                                            ByVal pFont As Font, _
                                            ByVal pBrush As SolidBrush, _
                                            ByVal pChartStartXOffset As Integer)

        ' Resources
        Dim pRowNum As Integer = 0
        Dim pLeft As Single
        Dim iWidth As Integer

        iWidth = mProject.mDayWidthPixels  ' equal widths
        pG.DrawLine(Pens.Black, 0, pRowYTop, pTableWidth, pRowYTop)
        ' add label
        pG.DrawString(pRowLabel, pFont, Brushes.Black, pRowXOffsetToCenterText, pRowYToCenterText)
        ' Add right label
        pG.DrawString(pRowLabel, pFont, Brushes.Black, pRightLabelXLoc, pRowYToCenterText)

        For Each pDay As cResourcesAssignedDay In pResTotalsForDays.DayList
            Dim pY As Single
            If pRowNum > 0 Then
                pY = pRow2YToCenterText
                pRowNum = 0
            Else
                pY = pRowYToCenterText
                pRowNum = 1
            End If
            Dim fCount As Single = pDay.Count
            Dim sTotal As String = fCount.ToString("0.#")
            Dim fStringSize As SizeF = pG.MeasureString(sTotal, pFont)

            Dim fExtra As Single = iWidth - fStringSize.Width
            Dim fToCenterTextInsideMarks As Single = fExtra / 2

            pLeft = (pDay.Day.XStartPixels - pChartStartXOffset) + fToCenterTextInsideMarks
            ' Same clipping as the per-resource rows: nothing in the first day column or past the
            ' last day.
            If pLeft >= iWidth And pLeft <= pLastDayOnRowXLimitToStart Then

                pG.DrawString(sTotal, pFont, pBrush, pLeft, pY)
            End If
        Next


    End Sub

#End Region ' Draw Summary 

    ''' <summary>
    ''' Resets threshold warnings and recalculates the assigned and worked days of each resource
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateAssignments()
        ' The returned day lists are discarded; the calls are made for the lists they rebuild on
        ' each resource.
        For Each pR As cResource In mResourceList
            pR.OverThresholdWarning = False ' reset Threshold warnings
            pR.ResetAssignedDays(Nothing)
            pR.ResetWorkedDays(Nothing)
        Next
    End Sub
    ''' <summary>
    ''' Accumulates resources assigned for each day in task and draws the resource bars for each day
    ''' </summary>
    ''' <param name="pG"></param>
    ''' <param name="pPboxWidth"></param>
    ''' <param name="pPboxHeight"></param>
    ''' <param name="pXscale"></param>
    ''' <param name="pYscale"></param>
    ''' <param name="pChartStartDay"></param>
    ''' <param name="pYoffset"></param>
    ''' <param name="pBand"></param>
    ''' <remarks></remarks>
    Public Sub Draw(ByVal pG As Graphics, _
                           ByVal pPboxWidth As Integer, _
                           ByVal pPboxHeight As Integer, _
                           ByVal pXscale As Single, _
                           ByVal pYscale As Single, _
                           ByVal pChartStartDay As cCalendarDay, _
                           ByVal pYoffset As Single, _
                           Optional ByVal pBand As cBand = Nothing)

        Dim bDisplayResources As Boolean = False                  ' set when at least one resource is viewed
        Dim pDrawRowHeight As Single = 1
        Dim h As Single
        ' work row totals
        Dim pDrawDaysTotalsRow As New colResourceAssignedDaysSortedByResourceCount
        ' Variables used for the drawing of days
        Dim pDrawChartStartDay As cCalendarDay   ' this first task day being drawn )
        ' Visible x of the chart's first day; subtracted from each day's x so the bars line up
        ' with the scrolled view.
        Dim pNewRowLeft As Integer = pChartStartDay.XStartPixels

        Dim pDrawChartEndDay As cCalendarDay    ' end of last task on row day being drawn )
        Dim pLeft As Single ' left for next bar
        Dim pRowTop As Single   ' top of row
        Dim pBarLeft As Single
        Dim pBarTop As Single

        Dim pDrawBandBar As cGanttBar  ' used to draw each bar
        Dim iFoundResources As Integer = 0  ' resources found in array


        pRowTop = pPboxHeight - 1 + pYoffset    ' adjust to leave room for top see

        ' loop through all resources and count resources on each marked day
        pLeft = 0
        pDrawChartEndDay = pChartStartDay


        pLeft = pPboxWidth ' pDayRightX
        Dim pResult As Integer
        pDrawChartStartDay = pChartStartDay
        pDrawChartEndDay = pDrawChartStartDay    ' marked day does not have enddate
        ' h = total resource - top of one resource v bottom of last resource
        Dim pMaxHeight As Single = pPboxHeight - 1 + pYoffset
        ' Tallest count seen, starting at 1 so the scale always has at least one level.
        Dim fCount As Single = 1
        For Each pResource As cResource In mResourceList
            If pResource.ViewResource Then   ' check filter
                bDisplayResources = True    ' set when at least one resource is viewed
                ' Recomputes the resource's assigned days, passing pBand through, and leaves them
                ' on the resource for pDrawDaysTotalsRow.Add below.
                Dim pDays As colResourceAssignedDays = pResource.ResetAssignedDays(pBand)
                If pDays.Count > 0 Then
                    ' The comparison uses the day list's MaxResourceCountOnDay, but the value kept
                    ' is the resource's MaxTimesAssignedToDay.
                    If pDays.MaxResourceCountOnDay > fCount Then
                        fCount = pResource.MaxTimesAssignedToDay
                    End If
                End If
            Else   ' resoruce not viewed
                pResource.AssignedDays.Clear()
            End If

        Next
        If bDisplayResources = True Then
            'get nice multiple of total number of resources to use as the maximum day task resource count
            Dim iChartMaxCount As Integer = Ceiling(fCount)
            ' Pixels per unit of count: a 200-pixel box with a maximum of 4 gives 50 pixels per
            ' level.
            h = pPboxHeight / iChartMaxCount

            ' define range markers
            Dim pRangeMarkFontFamily As New FontFamily("Arial")
            Dim pRangeMarkFont As New Font(pRangeMarkFontFamily, 8, FontStyle.Regular)
            Dim pMarkDay As cCalendarDay
            ' Holds the box height, the bottom from which level lines are measured.
            Dim iBoxWidth As Integer = pPboxHeight   ' height of box

            Dim pMarksLineBackColor As Long
            Dim pMarksLineTextColor As Long
            Dim iLeftMark As Integer
            Dim iRightMark As Integer
            Dim iRowTopToBottom As Integer
            Dim iRowLineTop As Integer
            Dim iLastDayMark As Integer
            ' X of the right-hand level labels, one eighth of an inch in from the right edge.
            iLastDayMark = pPboxWidth - (0.125 * sPixelsXPerInch)   ' leave room for vrtical scrollbar
            Dim pRightBorder As Single
            Dim pStr As String
            Dim pLabelLeft As Single
            Dim pLabelTop As Integer
            Dim pLabel As String
            Dim pBarHeight As Integer
            Dim iLoop As Integer

            ' draw a line and a count label for each count level
            For iLoop = 0 To iChartMaxCount - 1
                ' iRowLineTop is the top of the row - put left horizontal line here and row number on left and right bounds.
                pStr = iLoop + 1
                ' Level lines step up from the bottom by h: with a 200-pixel box, h of 50 and no
                ' offset, lines fall at 200, 150, 100 and 50, and label n is drawn one level above
                ' its line, so "1" sits at y 150.
                iRowLineTop = iBoxWidth - ((iLoop * h) - pYoffset)
                pG.DrawLine(Pens.LightGray, 0, iRowLineTop, pPboxWidth, iRowLineTop)
                pG.DrawString(pStr, pRangeMarkFont, Brushes.Black, 3, iRowLineTop - h)
                pG.DrawString(pStr, pRangeMarkFont, Brushes.Black, iLastDayMark, iRowLineTop - h)
            Next
            pMarkDay = Nothing
            pRangeMarkFont.Dispose()
            pRangeMarkFontFamily.Dispose()


            ' draw resource bar
            Dim pStart As Date = mProject.mChartStartDay.DayDate      'Start Date of Project
            Dim pChartStartDate As Date = pStart.AddDays(1)      ' start first task display on this date - strips off all time and then adds 1 to make the first of the second day
            Dim pEnd As Date = mProject.mChartEndDay.DayDate      'End Date of Project
            Dim pChartEndDate As Date = pEnd.AddDays(-1)      ' end last task display on this date
            Dim pDrawDay As cResourceAssignedDay

            ' Collects the assigned days of every resource into one list sorted by resource count.
            ' The grouping below only merges neighbouring entries, so it depends on this order to
            ' bring entries for the same date together.
            pDrawDaysTotalsRow.Add(mResourceList)

            Dim pDrawRowDays As New colResourceAssignedDaysSortedByResourceCount
            Dim iLastDay As cResourceAssignedDay = Nothing
            Dim iDayWidth As Integer = mProject.mDayWidthPixels 'CalendarDayWidth
            Dim iMaxDayWidth As Integer = 0
            For Each pDrawDay In pDrawDaysTotalsRow.DayList
                ' Days on the first and last chart day fall outside this window and are not drawn.
                If pDrawDay.DayDate >= pChartStartDate And pDrawDay.DayDate <= pChartEndDate Then
                    If pDrawRowDays.Count = 0 Then
                        pDrawRowDays.Add(pDrawDay)    ' most common situation one day one task
                    Else
                        If iLastDay.DayDate = pDrawDay.DayDate Then   ' show one bar widthwise for one day no matter how many tasks on that day
                            ' Quantities are compared in tenths: 1.04 and 1.0 both give 10 and
                            ' share a day column, while 1.06 gives 11 and starts a new group.
                            If CInt(iLastDay.AssignedQuantity * 10) = CInt(pDrawDay.AssignedQuantity * 10) Then
                                ' combine all task assigned to the same day
                                pDrawRowDays.Add(pDrawDay)   ' when 2 or more tasks in a day
                            Else
                                ' A different quantity on the same date flushes the group built so
                                ' far and starts a new one at the same day.
                                Call DrawResourceDays(pDrawRowDays, pG, pBarLeft, pNewRowLeft, pXscale, iDayWidth, h, pBarTop, pMaxHeight)
                                pDrawRowDays.Clear()
                                pDrawRowDays.Add(pDrawDay)
                            End If
                        Else
                            Call DrawResourceDays(pDrawRowDays, pG, pBarLeft, pNewRowLeft, pXscale, iDayWidth, h, pBarTop, pMaxHeight)
                            pDrawRowDays.Clear()
                            pDrawRowDays.Add(pDrawDay)
                        End If
                    End If

                End If

                ' Updated even for days outside the window, so each comparison is with the entry
                ' just before in the list.
                iLastDay = pDrawDay
            Next
            ' Flushes the last group, which the loop leaves pending.
            If pDrawRowDays.Count > 0 Then
                Call DrawResourceDays(pDrawRowDays, pG, pBarLeft, pNewRowLeft, pXscale, iDayWidth, h, pBarTop, pMaxHeight)
                pDrawRowDays.Clear()
            End If


        End If  '  Day Loop
    End Sub

#End Region ' Draw Chart 

    ''' <summary>
    ''' Splits one day width evenly among the grouped entries and draws them side by side: three
    ''' entries in a 30-pixel day are 10 pixels wide at offsets 0, 10 and 20. pXStart is replaced
    ''' for each entry from that entry's own day.
    ''' </summary>
    Private Sub DrawResourceDays(ByVal pDrawDays As colResourceAssignedDaysSortedByResourceCount, _
                           ByVal pG As Graphics, _
                           ByVal pXStart As Single, _
                           ByVal pXoffset As Integer, _
                           ByVal pXscale As Single, _
                           ByVal pWidth As Single, _
                           ByVal pPixelsPerCount As Integer, _
                           ByVal pYStart As Single, _
                           ByVal pYBottom As Integer)
        Dim pNewWidth As Single
        Dim pNewXstart As Single
        Dim iCount As Integer

        Dim iLastDay As cResourceAssignedDay = Nothing
        If pDrawDays.Count < 1 Then
            Exit Sub
        End If
        pNewWidth = pWidth / pDrawDays.Count
        iCount = 0
        For Each pDraw As cResourceAssignedDay In pDrawDays.DayList
            pXStart = pDraw.Day.XStartPixels - pXoffset    ' adjust for for left side not shown
            pNewXstart = pXStart + (pNewWidth * iCount)   ' side by side if multiple tasks on one day
            iCount += 1
            ' pPixelsPerCount is an Integer, so Draw's h is rounded on the way in: a 200-pixel box
            ' with a maximum of 3 gives 66.67, drawn as 67 pixels per unit.
            DrawResourceDay(pG, pDraw, pNewXstart, pXoffset, pXscale, pNewWidth, pPixelsPerCount, pYStart, pYBottom)
        Next
    End Sub
    ''' <summary>
    ''' Draws one bar growing up from pYBottom, its height the assigned quantity times pixels per
    ''' unit: 1.5 at 50 pixels per unit is 75 pixels tall, with its top at the bottom minus 75. The
    ''' fill uses the shared mFillBrush recolored to the resource's color; the border uses a
    ''' whole-pixel Rectangle, so it can sit up to half a pixel off the fill.
    ''' </summary>
    Private Sub DrawResourceDay(ByVal pG As Graphics, _
                           ByVal pResDay As cResourceAssignedDay, _
                           ByVal pXStart As Single, _
                           ByVal pXoffset As Integer, _
                           ByVal pXscale As Single, _
                           ByVal pWidth As Single, _
                           ByVal pPixelsPerCount As Integer, _
                           ByVal pYStart As Single, _
                           ByVal pYBottom As Integer)
        ' define rectangle using Dimensions
        Dim fHeight As Single
        fHeight = pResDay.AssignedQuantity * pPixelsPerCount
        pYStart = pYBottom - fHeight
        Dim rFill As New RectangleF(pXStart, pYStart, pWidth, fHeight)
        mFillBrush.Color = pResDay.Resource.FillColor
        pG.FillRectangle(mFillBrush, rFill)
        Dim rBorder As New Rectangle(pXStart, pYStart, pWidth, fHeight)
        pG.DrawRectangle(Pens.Black, rBorder)
        Dim pBorderColor As Color
    End Sub
    Public ReadOnly Property ID() As Long
        Get
            Return mID
        End Get
    End Property
    ''' <summary>
    ''' Adds the resources of each top-level category through AddCollectionByGuidZeroID, giving them
    ''' fresh IDs while skipping globalIDs already present; subcategories go through
    ''' AddCategoryResourcesZeroID, which renumbers through Add instead.
    ''' </summary>
    Public Sub AddCategoryResourcesByGuidZeroID(pCategories As colResourceCategories)
        For Each pCat As cResourceCategory In pCategories.CategoryList
            '  items in this category are added by ID
            If pCat.Resources.Count > 0 Then     ' check if there are resources assigned to this category
                AddCollectionByGuidZeroID(pCat.Resources)
            End If
            If pCat.Categories.Count > 0 Then     ' check if there are sub categories in this category
                AddCategoryResourcesZeroID(pCat.Categories)
            End If

        Next
    End Sub
    ''' <summary>
    ''' Recursive walk over a category tree, adding every category's resources with their IDs reset
    ''' to 0 so Add issues new ones; recursion depth equals the depth of the tree.
    ''' </summary>
    Public Sub AddCategoryResourcesZeroID(pCategories As colResourceCategories)
        For Each pCat As cResourceCategory In pCategories.CategoryList
            '  items in this category are added by ID
            If pCat.Resources.Count > 0 Then     ' check if there are resources assigned to this category
                AddCollectionZeroID(pCat.Resources)
            End If
            If pCat.Categories.Count > 0 Then     ' check if there are sub categories in this category
                AddCategoryResourcesZeroID(pCat.Categories)
            End If

        Next
    End Sub
    ''' <summary>
    ''' Adds each resource by globalID, keeping its ID when free; resources whose globalID is
    ''' already held are skipped. A Nothing argument is ignored.
    ''' </summary>
    Public Sub AddCollectionByGuid(ByVal pResources As colResources)
        If pResources Is Nothing Then Exit Sub

        For Each oItem As cResource In pResources.ResourceList
            AddGUID(oItem)
        Next
    End Sub
    ''' <summary>
    ''' IDs are renumbered on the resource objects themselves, so any other collection still keyed by
    ''' an old ID no longer matches them.
    ''' </summary>
    Public Sub AddCollectionByGuidZeroID(ByVal pResources As colResources)
        If pResources Is Nothing Then Exit Sub

        For Each oItem As cResource In pResources.ResourceList
            ' Renumbered before AddGUID's globalID check, so a resource then skipped as a
            ' duplicate still gets a new ID and uses up a counter value.
            oItem.ID = GetUniqueID()
            AddGUID(oItem)
        Next
    End Sub
    ''' <summary>
    ''' Sets each resource's ID to 0 so Add assigns the next unique one. The resource objects
    ''' themselves get the new IDs, so the source collection's keys no longer match them.
    ''' </summary>
    Public Sub AddCollectionZeroID(ByVal pResources As colResources)
        If pResources Is Nothing Then Exit Sub

        For Each oItem As cResource In pResources.ResourceList
            oItem.ID = 0
            Add(oItem)
        Next
    End Sub
    ''' <summary>
    ''' Adds each resource through Add, with its ID and duplicate rules; a Nothing list is ignored.
    ''' </summary>
    Public Sub AddResourceList(pResourceList As IList(Of cResource))
        If pResourceList Is Nothing Then
            Exit Sub
        End If
        For Each pRes As cResource In pResourceList
            Add(pRes)
        Next
    End Sub
    ''' <summary>
    ''' Empties both indexes together; mMaxID and the project's counters are kept, so IDs issued
    ''' later continue past the old ones.
    ''' </summary>
    Public Sub Clear()
        If mResources.Count > 0 Then
            mResources.Clear()
            mResourcesGUID.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Adds a resource, checking globalID first: a globalID already present returns 0 and leaves
    ''' the collection unchanged. Unlike Add, an ID of 0 is not replaced by a fresh one. If the ID
    ''' is held by a different resource, the item gets the next unique ID. Returns the ID used, or 0
    ''' on a duplicate or exception.
    ''' </summary>
    Public Function AddGUID(ByRef Value As cResource, _
        Optional ByVal pQty As Single = 1, _
                               Optional ByVal pAccount As String = "") As Long
        Dim oItem As cResource = Value
        Dim oExistingItem As cResource
        Try
            If mResourcesGUID.ContainsKey(oItem.globalID) Then   ' check Guid first
                Return 0
            End If
            ' Raises the project counter and mMaxID to any larger incoming ID, so GetUniqueID
            ' never issues an ID already in use: adding ID 40 when the counter is 12 makes the
            ' next issued ID 41.
            If oItem.ID > mProject.sMaxResourceID Then
                mProject.sMaxResourceID = oItem.ID
                mMaxID = oItem.ID
            End If
            If mResources.ContainsKey(oItem.ID) Then
                oExistingItem = mResources.Item(oItem.ID)
                If oExistingItem IsNot Nothing Then
                    If oExistingItem.globalID = oItem.globalID Then
                        Return 0
                    Else
                        oItem.ID = GetUniqueID()
                        If oItem.ID > mProject.sMaxResourceID Then
                            mProject.sMaxResourceID = oItem.ID
                            mMaxID = oItem.ID
                        End If
                    End If
                End If
            End If
            ' The caller's own object is stored in both indexes, not a copy.
            mResources.Add(oItem.ID, Value)
            mResourcesGUID.Add(oItem.globalID, Value)
            ' Counted only for project-level collections; see ProjectResourceCollection.
            If mProjectResources Then
                mProject.sTotalResources += 1
            End If
        Catch ex As Exception
            Debug.Print("colResources:Add Resource:{0} Err:{1}", oItem.ID, ex.Message)
            Return 0
        End Try
        Return oItem.ID

    End Function
    ''' <summary>
    ''' Adds Value and returns the ID it ends up with, or 0 when an exception is caught or its
    ''' globalID is already held by another entry. The
    ''' resource object itself may be renumbered, so a caller holding its old ID must read it again.
    ''' mProject must be set, because its counter is read before any check.
    ''' </summary>
    Public Function Add(ByRef Value As cResource, _
        Optional ByVal pQty As Single = 1, _
                               Optional ByVal pAccount As String = "") As Long
        Dim oItem As cResource = Value
        Dim oExistingItem As cResource
        ' ID 0 means unnumbered; the resource gets the next value of the shared counter before any
        ' lookup.
        If oItem.ID = 0 Then
            oItem.ID = GetUniqueID()
        End If

        ' This happens before the Try block, so the counter is raised even when the add is later
        ' refused.
        If oItem.ID > mProject.sMaxResourceID Then
            mProject.sMaxResourceID = oItem.ID
            mMaxID = oItem.ID
        End If
        Try
            If mResources.ContainsKey(oItem.ID) Then
                oExistingItem = mResources.Item(oItem.ID)
                If oExistingItem IsNot Nothing Then
                    ' The same resource added again: the old entry is removed and the count
                    ' lowered, then the add below puts it back and raises the count again, so
                    ' re-adding replaces the entry and leaves sTotalResources unchanged.
                    If oExistingItem.globalID = oItem.globalID Then
                        Remove(Value)
                        If mProjectResources Then
                            mProject.sTotalResources -= 1
                        End If
                    Else
                        ' Same ID, different resource: the newcomer is renumbered rather than
                        ' replacing the existing entry.
                        oItem.ID = GetUniqueID()
                        If oItem.ID > mProject.sMaxResourceID Then
                            mProject.sMaxResourceID = oItem.ID
                            mMaxID = oItem.ID
                        End If
                    End If
                End If
            End If
            ' Checked after any renumbering, so a refused item keeps the ID it was given here.
            If mResourcesGUID.ContainsKey(oItem.globalID) Then
                Return 0
            End If
            mResources.Add(oItem.ID, Value)
            mResourcesGUID.Add(oItem.globalID, Value)
            If mProjectResources Then
                mProject.sTotalResources += 1
            End If
        Catch ex As Exception
            Debug.Print("colResources:Add Resource:{0} Err:{1}", oItem.ID, ex.Message)
            Return 0
        End Try
        Return oItem.ID
    End Function
    ''' <summary>
    ''' Issues the next ID. With a project, the counter is mProject.sMaxResourceID, shared by every
    ''' collection bound to that project: a counter of 7 returns 8 and leaves both counters at 8.
    ''' Without a project only mMaxID is used.
    ''' </summary>
    Public Function GetUniqueID() As Long
        If mProject IsNot Nothing Then
            mMaxID = mProject.sMaxResourceID
            mMaxID += 1
            mProject.sMaxResourceID = mMaxID
            Return mMaxID
        Else
            mMaxID += 1
            Return mMaxID
        End If
    End Function
    Public ReadOnly Property MaxID() As Long
        Get
            Return mMaxID
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            Count = mResources.Count
        End Get
    End Property
    ''' <summary>
    ''' Removes by key: whatever entry holds Value's ID and whatever entry holds its globalID are
    ''' removed, even if they are other objects. sTotalResources is not changed here. Errors, such
    ''' as a Nothing Value, are printed and ignored.
    ''' </summary>
    Public Sub Remove(ByVal Value As cResource)
        Try
            Dim oItem As cResource = Value
            If mResources.ContainsKey(oItem.ID) Then
                mResources.Remove(oItem.ID)
            End If
            If mResourcesGUID.ContainsKey(oItem.globalID) Then
                mResourcesGUID.Remove(oItem.globalID)
            End If
            oItem = Nothing
        Catch ex As Exception
            Debug.Print("colResources:Remove: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The index is a position in ascending ID order, not an ID; an index out of range returns
    ''' Nothing instead of throwing.
    ''' </summary>
    Default Public ReadOnly Property ItemWithZeroIndexOf(ByVal pZeroIndex As Integer) As cResource
        Get
            ' Used to access the object by passing the "index" to the function
            'THIS EXPECTS AN INDEX THAT ID 0 BASED, NOT 1 BASED
            Dim oItem As cResource

            Try
                oItem = mResourceList.Item(pZeroIndex)
            Catch ex As Exception
                Debug.Print("colResources:ItemIndexOf: " & ex.Message)
                Return Nothing
            End Try
            Return oItem
        End Get
    End Property
    ''' <summary>
    ''' This returns the resource for the key pKey and does not search the ResourcesGUID Dictionary
    ''' </summary>
    ''' <param name="pKey">Key to retrieving resource (same as ID)</param>
    ''' <returns>cResource or Nothing</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Item(ByVal pKey As Long) As cResource
        Get
            Dim oItem As cResource = Nothing
            If mResources.TryGetValue(pKey, oItem) Then
                Return oItem
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' This returns the resource for the key pGUIDKey and searches the ResourcesGUID Dictionary
    ''' </summary>
    ''' <param name="pGUIDKey">Key to retrieving resource (same as globalID)</param>
    ''' <returns>cResource or Nothing</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Item(ByVal pGUIDKey As String) As cResource
        Get
            Dim oItem As cResource = Nothing
            If mResourcesGUID.TryGetValue(pGUIDKey, oItem) Then
                Return oItem
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Linear scan in ID order returning the first match, or Nothing.
    ''' </summary>
    Public Function ItemWithReferenceID(ByVal pReferenceID As Integer) As cResource
        For Each oItem As cResource In mResourceList
            If oItem.ReferenceID = pReferenceID Then
                Return oItem
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Same scan by name; the lowest-ID resource among those sharing a name wins.
    ''' </summary>
    Public Function ItemWithResourceName(ByVal pName As String) As cResource
        For Each oItem As cResource In mResourceList
            If oItem.Name = pName Then
                Return oItem
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns -1 when the ID is not a key here, and also when pResource is Nothing, through the
    ''' handler.
    ''' </summary>
    Public ReadOnly Property ZeroIndexOfItem(ByVal pResource As cResource) As Long
        Get
            ' Used to access the object by passing the "index" to the function
            ' This collection is maintaned in sorted order based on the resource ID
            ' THIS EXPECTS AN INDEX ID 0 BASED, NOT 1 BASED
            Try
                Return mResources.IndexOfKey(pResource.ID)
            Catch ex As Exception
                Debug.Print("colResources:ZeroIndexOfItem: ", ex.Message)
                Return -1
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Lowest-ID resource, or Nothing when empty.
    ''' </summary>
    Public ReadOnly Property FirstResource() As cResource
        Get
            If mResources.Count = 0 Then
                Return Nothing
            End If
            Return mResourceList.Item(0)
        End Get
    End Property
    ''' <summary>
    ''' Highest-ID resource, or Nothing when empty.
    ''' </summary>
    Public ReadOnly Property LastResource() As cResource
        Get
            If mResources.Count = 0 Then
                Return Nothing
            End If
            Return mResourceList.Item(mResources.Count - 1)
        End Get
    End Property

    ''' <summary>
    ''' Returns the live read-only view, so callers see later changes and must not add to or remove
    ''' from this collection while enumerating it.
    ''' </summary>
    Public ReadOnly Property ResourceList() As IList(Of cResource)
        Get
            Return mResourceList
        End Get
    End Property
    ''' <summary>
    ''' IDs in ascending order; an empty collection returns Nothing, not an empty array, so a caller
    ''' must check before looping over the result.
    ''' </summary>
    Public Function ResourceNumbers() As Long()
        If mResources.Count > 0 Then
            Dim i As Integer = 0
            Dim tResources(mResources.Count - 1) As Long
            For Each oItem As cResource In mResourceList
                tResources(i) = oItem.ID
                i += 1
            Next
            Return tResources
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Builds XML with VB XML literals from any resource list passed in, not only this collection:
    ''' one Resource element per resource with its ID attribute and name, and one Activity element
    ''' per assigned task with name, start, finish and duration. Dates use the current culture's
    ''' short date format, so the text differs between machines.
    ''' </summary>
    Public Function ConvertResourcesToXML(ByVal resourcelist As IList(Of cResource)) As String
        Dim root As New XElement("Resources",
          From resource As cResource In resourcelist
           Select <Resource ID=<%= resource.ID %>>
                      <Name><%= resource.Name %></Name>
                      <Activities>
                          <%= From tsk As cTask In resource.ResourceAssignments.AssignedTasks().TaskList
                            Select <Activity ID=<%= tsk.IDstr %>>
                                       <Name><%= tsk.Name %></Name>
                                       <StartDate><%= tsk.StartDay.DayDate.ToShortDateString %></StartDate>
                                       <FinishDate><%= tsk.FinishDay.DayDate.ToShortDateString %></FinishDate>
                                       <Duration><%= tsk.DurationDays.ToString %></Duration>
                                   </Activity> %>
                      </Activities>
                  </Resource>
              )
        Return root.ToString
    End Function
    Public Property PlannedValue() As Single
        Get
            Return mPlannedValue
        End Get
        Set(ByVal Value As Single)
            mPlannedValue = Value
        End Set
    End Property
    ''' <summary>Set by BudgetVac or loaded from resource properties</summary>
    Public Property ActualCost() As Single
        Get
            Return mActualCost
        End Get
        Set(ByVal Value As Single)
            mActualCost = Value
        End Set
    End Property
    ''' <summary>Set by BudgetVac or loaded from resource properties</summary>
    Public Property EarnedValue() As Single
        Get
            Return mEarnedValue
        End Get
        Set(ByVal Value As Single)
            mEarnedValue = Value
        End Set
    End Property
    ''' <summary>Converts a work amount in the given units to work minutes</summary>
    Public Function ResourceWorkMinutes(pAmount As Single, pUnits As DalreliaGeneral.eFixedWorkAmountUnits) As Single
        ' Converts to minutes: 2.5 hours gives 150. Units not listed fall through and return the
        ' amount unchanged, as if already minutes. The day, week and month factors come from
        ' shared constants.
        Select Case pUnits
            Case DalreliaGeneral.eFixedWorkAmountUnits.Minutes
                Return pAmount
            Case DalreliaGeneral.eFixedWorkAmountUnits.Hours
                Return pAmount * 60
            Case DalreliaGeneral.eFixedWorkAmountUnits.Days
                Return pAmount * conWorkMinutesPerDay
            Case DalreliaGeneral.eFixedWorkAmountUnits.Weeks
                Return pAmount * conWorkMinutesPerWeek5d
            Case DalreliaGeneral.eFixedWorkAmountUnits.Months
                Return pAmount * conWorkMinutesPerMonth
            Case Else
                Return pAmount
        End Select

    End Function

End Class
