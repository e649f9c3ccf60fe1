' Keeps a project's tasks keyed by numeric ID, plus string-keyed sorted views, and moves them
' through two persistence paths: .NET serialization hooks and a hand-written binary record. Load
' reads a record and adds each task it reads. ResetCollectionsAfterLoad or
' ResetShadowCollectionsAfterLoad must then run to attach the project, resolve the saved
' properties ID and span days, take a fresh collection number and forward the same work to each
' task. Other members loop over mTaskList to push settings down to tasks, sum their accounting
' values, build filtered collections or move tasks between classes and calendars.
#Region " Imports "

Imports Microsoft.VisualBasic

Imports System.Collections.Generic
Imports System.Globalization
Imports System.Diagnostics
Imports System.IO
Imports System.Runtime.Serialization

#End Region

<Serializable()> _
Partial Public Class colTasks
    Implements Generic.IComparer(Of String)


    ''' <summary>
    ''' Numbered from the project's sTotalTaskCollections counter, in the constructor and in both
    ''' reset-after-load methods. The value Save writes and Load reads is replaced when a reset
    ''' runs.
    ''' </summary>
    Private mID As Long
    ''' <summary>
    ''' Not serialized. mPropertiesID carries the link through the binary file instead: Save
    ''' refreshes it and the reset methods look it up again, with 0 meaning no properties.
    ''' </summary>
    <NonSerialized()> Private mProperties As cProperties
    <NonSerialized()> Private mPropertiesID As Long

    ''' <summary>
    ''' Not serialized; OnDeserializing restores it from CasProj before the other hooks need it.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject
    Private mMaxID As Long
    Private mClonedFromID As Long

    Private mName As String
    ''' <summary>
    ''' Primary store, ordered by ID key; Save, Count checks and every loop here go through it by
    ''' way of mTaskList.
    ''' </summary>
    Private mTasks As New SortedList(Of Long, cTask)
    Private mTasksGUID As New SortedList(Of String, cTask)

    ''' <summary>
    ''' A SortedList's Values is a live view in key order, so it reflects later adds and removes
    ''' without rebuilding. The field is not serialized, and .NET serialization does not run field
    ''' initializers, so OnDeserialized binds it again.
    ''' </summary>
    <NonSerialized()> Private mTaskList As IList(Of cTask) = mTasks.Values

    ''' <summary>
    ''' String-keyed sorted lists whose Values views, like mTaskList, stay live and in key order.
    ''' </summary>
    <NonSerialized()> Private mTasksByOutline As New SortedList(Of String, cTask)
    <NonSerialized()> Private mTaskOutlineList As IList(Of cTask) = mTasksByOutline.Values

    <NonSerialized()> Private mTasksByStartDate As New SortedList(Of String, cTask)
    <NonSerialized()> Private mTaskStartDateList As IList(Of cTask) = mTasksByStartDate.Values

    <NonSerialized()> Private mTasksByFinishDate As New SortedList(Of String, cTask)
    <NonSerialized()> Private mTaskFinishDateList As IList(Of cTask) = mTasksByFinishDate.Values


    Private mFrozen As Boolean
    Private mUserRestricted As Boolean
    ''' <summary>
    ''' Saved with ToBinary. The matching cCalendarDay fields are resolved again from the project
    ''' span after load, not taken from the file.
    ''' </summary>
    Private mSpanStart As Date
    Private mSpanStartDay As cCalendarDay
    Private mSpanEnd As Date
    Private mSpanEndDay As cCalendarDay
    Private mDrawn As Boolean
    Private mComplete As Boolean

    Private bCircularLoopError As Boolean = False

    ''' <summary>
    ''' Three families of sums (task-only, resource, total), each split into planned, earned and
    ''' actual. SetAccountingValues rebuilds them and ClearAccountingValues zeroes them.
    ''' </summary>
    Private mPlannedTasksValue As Single
    Private mEarnedTasksValue As Single
    Private mActualTasksCost As Single

    Private mPlannedTasksResourceValue As Single
    Private mEarnedTasksResourceValue As Single
    Private mActualTasksResourceCost As Single

    Private mPlannedTotalValue As Single
    Private mEarnedTotalValue As Single
    Private mActualTotalCost As Single

    ''' <summary>
    ''' These fields are not serialized and their initializers do not run on deserialization, so
    ''' after a deserialize they hold 0, Date.MinValue and Nothing rather than the extremes set
    ''' here.
    ''' </summary>
    <NonSerialized()> Private mCriticalTotalSlack As Single = Single.MinValue
    <NonSerialized()> Private mCriticalTotalSlackMin As Single = Single.MaxValue
    <NonSerialized()> Private mCriticalTotalSlackMax As Single = Single.MinValue
    <NonSerialized()> Private mCriticalPathMinCumulativeFloat As Single
    <NonSerialized()> Private mMaxTotalSlackToCriticalSuccessor As Single = Single.MinValue
    <NonSerialized()> Private LatestEarlyFinish As Date = Date.MinValue
    <NonSerialized()> Private TaskWithLatestEarlyFinish As cTask = Nothing
    <NonSerialized()> Private TaskswithLatestEarlyFinishes As colTasks

    Private CriticalPathStartDay As cCalendarDay
    Private CriticalPathEndDay As cCalendarDay

#Region " Custom serialization / deserialization "
    '-----------------------------------------------------------
    <Runtime.Serialization.OnSerializing()> _
    Private Sub OnSerializing(ByVal context As StreamingContext)
        '-----------------------------------------------------------
        If DebugLevel1 > 3 Then
            ' Logged only when DebugLevel1 is above 3, as in every other hook.
            LogMessage(LogFileName, "..>Serializing colTasks:" & mID.ToString & "-" & mName & _
            " Count:" & mTasks.Count.ToString)
        End If
    End Sub

    '-----------------------------------------------------------
    <Runtime.Serialization.OnSerialized()> _
    Private Sub OnSerialized(ByVal context As StreamingContext)
        '-----------------------------------------------------------
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "..<Serialized colTasks:" & mID.ToString & "-" & mName)
        End If
    End Sub

    '-----------------------------------------------------------
    <Runtime.Serialization.OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As StreamingContext)
        '-----------------------------------------------------------
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserializing colTasks")
        End If
        ' Must be set here, before fields are filled, because OnDeserialized reads
        ' mProject.Properties. Without it that call would hit Nothing.
        mProject = CasProj
    End Sub

    '-----------------------------------------------------------
    <Runtime.Serialization.OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As StreamingContext)
        '-----------------------------------------------------------
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserialized colTasks:" & mID.ToString & "-" & mName)
        End If
        ' Takes the project's default properties. mPropertiesID is not serialized, so no saved
        ' link is available here.
        mProperties = mProject.Properties
        mTaskList = mTasks.Values


    End Sub

    '-----------------------------------------------------------
    Public Sub ResetCollectionsAfterDeserialization(ByVal pRows As colChartRows, ByVal pBands As colBands, _
                                    ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        '-----------------------------------------------------------
        For Each lTask As cTask In mTaskList

            ' Each task rebinds its own references against the collections passed in.
            lTask.ResetCollectionsAfterDeserialization(pRows, pBands, pTasks, pcolProperties)
        Next
    End Sub

    '-----------------------------------------------------------
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, _
            ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        '-----------------------------------------------------------


        mProject = pProject
        ' mPropertiesID is the value Load read from the file. 0 is how Save records a collection
        ' with no properties.
        If mPropertiesID > 0 Then
            mProperties = pcolProperties.Item(mPropertiesID)
        Else
            mProperties = Nothing
        End If

        ' Day objects come from the live project span, so they match the span the rest of the
        ' project uses.
        If IsDate(mSpanStart) Then
            mSpanStartDay = pProject.ProjSpan.Day(mSpanStart)
        End If
        If IsDate(mSpanEnd) Then
            mSpanEndDay = pProject.ProjSpan.Day(mSpanEnd)
        End If

        ' Taking the next number means collection IDs depend on the order in which collections are
        ' reset, not on the file.
        mProject.sTotalTaskCollections += 1
        mID = mProject.sTotalTaskCollections


        For Each lTask As cTask In mTaskList

            lTask.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties)
        Next

        ' Load reads mComplete only for build 124 and later. For older files this evaluates
        ' Completed instead, and the result is discarded.
        If pProject.sLoadFileVersion.Build < 124 Then
            Dim blnComplete As Boolean = Completed
        End If

    End Sub

    ''' <summary>
    ''' Same steps as ResetCollectionsAfterLoad for a collection belonging to the master project's
    ''' shadow project. Properties and the collection counter come from mShadowProject, while span
    ''' days still come from the master project's span.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pMasterProject As cDalreliaProject, ByVal pMasterRows As colChartRows, _
        ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties, ByVal pResources As colResources)
        '-----------------------------------------------------------


        mProject = pMasterProject
        If mPropertiesID > 0 Then
            mProperties = pMasterProject.mShadowProject.PropertiesCollection.Item(mPropertiesID)
        Else
            mProperties = Nothing
        End If

        If IsDate(mSpanStart) Then
            mSpanStartDay = pMasterProject.ProjSpan.Day(mSpanStart)
        End If
        If IsDate(mSpanEnd) Then
            mSpanEndDay = pMasterProject.ProjSpan.Day(mSpanEnd)
        End If

        ' Counts against the shadow project's own counter, so shadow and master collection IDs are
        ' numbered separately.
        mProject.mShadowProject.sTotalTaskCollections += 1
        mID = mProject.mShadowProject.sTotalTaskCollections


        For Each lTask As cTask In mTaskList

            lTask.ResetShadowCollectionsAfterLoad(pMasterProject, pMasterRows, pBands, pTasks, pcolProperties, pResources)
        Next

        If pMasterProject.sLoadFileVersion.Build < 124 Then
            Dim blnComplete As Boolean = Completed
        End If

    End Sub

    '-----------------------------------------------------------
    Public Sub ResetActivityCodesAfterImport()
        '-----------------------------------------------------------

        For Each lTask As cTask In mTaskList

            ' Each task resolves its own activity codes; the collection holds no codes itself.
            lTask.ResetActivityCodesAfterImport()

        Next
    End Sub

#End Region


    '-----------------------------------------------------------
    Public Sub New()
        '-----------------------------------------------------------

    End Sub

    '-----------------------------------------------------------
    Public Sub New(ByVal pProject As cDalreliaProject)
        '-----------------------------------------------------------
        mMaxID = 0
        ' The project must be non-null. This constructor registers the collection with the project
        ' counter and starts with the project's default properties, while the parameterless one
        ' leaves mProject and mProperties unset.
        mProject = pProject
        mProject.sTotalTaskCollections += 1
        mID = mProject.sTotalTaskCollections
        mProperties = pProject.Properties


    End Sub

    '-----------------------------------------------------------
    Public Function SaveSearchSelection(ByVal pBF As BinaryWriter) As Boolean
        '-----------------------------------------------------------

        Try

            ' Writes the project-wide search selection (mProject.Tasks.SearchSelected), not the
            ' members of this collection: a count followed by each task ID. LoadSearchSelection
            ' reads these back as an Int32 count and Int64 IDs.
            Dim lBW As BinaryWriter = pBF
            'Save the unique ID number
            Dim lTaskList As colTasks = mProject.Tasks.SearchSelected

            If Not lTaskList Is Nothing Then
                If lTaskList.Count > 0 Then
                    lBW.Write(lTaskList.Count)
                    For Each lTask As cTask In lTaskList.TaskList
                        lBW.Write(lTask.ID)
                    Next
                Else
                    ' A missing list and an empty list are written the same way, as a single zero
                    ' count, so the reader needs no special case.
                    lBW.Write(0) 'Empty list
                End If
                Return True
            Else
                lBW.Write(0) 'Empty list
                Return True
            End If


        Catch ex As Exception
            ' Failure is reported to the user and returns False. Anything already written stays in
            ' the stream.
            MsgBox("Error Saving Activity Search Selection:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    '-----------------------------------------------------------
    Public Function LoadSearchSelection(ByVal pBF As BinaryReader) As Boolean
        '-----------------------------------------------------------

        Dim i As Integer
        Dim lID As Long

        Try

            With pBF
                ' The count is read first; zero or a negative value means no IDs follow.
                Dim lnum As Integer = .ReadInt32

                Dim lTask As cTask
                If lnum > 0 Then
                    For i = 1 To lnum
                        lID = .ReadInt64
                        ' IDs with no task in this collection are skipped without notice, so a
                        ' selection saved against other tasks loads partly. Tasks are only marked,
                        ' never unmarked, and any read error returns False with earlier marks
                        ' kept.
                        lTask = Item(lID)
                        If Not lTask Is Nothing Then
                            lTask.SearchSelected = True
                        End If

                    Next
                End If

            End With

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    '-----------------------------------------------------------
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        '-----------------------------------------------------------

        Try

            With pBF

                ' Record layout, which Load must read in this exact order: type byte, mID,
                ' mPropertiesID, mMaxID, mClonedFromID, name, frozen flag, span start and end as
                ' ToBinary Int64s, complete flag, task count, each task record, end marker.
                .Write(CByte(eRecordType.recTaskCollection))
                .Write(mID)
                ' mPropertiesID is refreshed just before writing so the file holds the current
                ' link, and a missing link becomes 0.
                If mProperties Is Nothing Then
                    mPropertiesID = 0
                Else
                    mPropertiesID = mProperties.ID
                End If
                .Write(mPropertiesID)
                .Write(mMaxID)
                .Write(mClonedFromID)


                Call SaveString(pBF, mName)
                .Write(mFrozen)
                .Write(mSpanStart.ToBinary)
                .Write(mSpanEnd.ToBinary)
                .Write(mComplete)

                ' An empty collection is written as count 0; Load skips its loop for any count of
                ' 0 or less.
                If mTasks.Count > 0 Then
                    .Write(mTasks.Count)
                    For Each lTask As cTask In mTaskList
                        lTask.Save(pBF)
                    Next
                Else
                    .Write(0) 'Empty list
                End If
                ' The end code is also an Integer, so it is written as four bytes.
                .Write(CInt(eEndRecordType.recTaskCollection)) 'Write end of collection marker

            End With

            Return True

        Catch ex As Exception
            MsgBox("Error Saving Activities:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    '-----------------------------------------------------------
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        '-----------------------------------------------------------

        Dim lClass As cTask
        Dim lRecordType As Byte

        With pBF

            ' The record must start with the task-collection type byte. On mismatch one byte has
            ' already been consumed and False is returned. Unlike Save there is no Try, so stream
            ' errors reach the caller.
            lRecordType = .ReadByte
            If Not lRecordType = eRecordType.recTaskCollection Then
                Return False
            End If

            mID = .ReadInt64
            mPropertiesID = .ReadInt64
            mMaxID = .ReadInt64
            mMaxID = 0 'Recalculated after Load
            mClonedFromID = .ReadInt64

            'Set the propertied after load is complete

            mName = LoadString(pBF)
            mFrozen = .ReadBoolean
            mSpanStart = LoadDate(pBF)
            mSpanEnd = LoadDate(pBF)

            ' Version gates: files before build 124 carry no complete flag, and files before build
            ' 126 carry no end marker. Reading either from an older file would misalign every
            ' record after it.
            If pProject.sLoadFileVersion.Build >= 124 Then
                mComplete = .ReadBoolean
            End If

            Dim lNumClasses As Integer = .ReadInt32
            If lNumClasses > 0 Then
                For i As Integer = 1 To lNumClasses
                    ' A task that fails to load stops the whole load with False. Tasks added
                    ' before it stay in the collection.
                    lClass = New cTask(pProject)
                    If lClass.Load(pProject, pBF) Then
                        Me.Add(lClass, False)
                    Else
                        Return False
                    End If
                Next
            End If
            If pProject.sLoadFileVersion.Build >= 126 Then
                Dim lEndRecord As Integer = .ReadInt32
                ' The empty Then branch is the success case. Any other value means the task
                ' records did not consume exactly the bytes that Save wrote.
                If lEndRecord = eEndRecordType.recTaskCollection Then
                Else
                    MsgBox("Error Reading Task Collection Record")
                    Return False
                End If
            End If
            Return True
        End With

    End Function

    '-----------------------------------------------------------
    Public Sub ClearAccountingValues()
        '-----------------------------------------------------------

        mPlannedTasksValue = 0
        ' Zeroes the collection's sums and then each task's values, so a later SetAccountingValues
        ' starts from a clean state.
        mPlannedTasksResourceValue = 0
        mPlannedTotalValue = 0
        mEarnedTasksValue = 0
        mEarnedTasksResourceValue = 0
        mEarnedTotalValue = 0
        mActualTasksCost = 0
        mActualTasksResourceCost = 0
        mActualTotalCost = 0

        For Each lTask As cTask In mTaskList
            lTask.ClearAccountingValues()
        Next

    End Sub

    '-----------------------------------------------------------
    Public WriteOnly Property AccrualMethod() As DalreliaGeneral.eAccrualMethod
        '-----------------------------------------------------------
        Set(ByVal Value As DalreliaGeneral.eAccrualMethod)

            ' Write-only, and no value is kept at collection level; setting it only pushes the
            ' method to every current task.
            For Each lTask As cTask In mTaskList
                lTask.AccrualMethod = Value
            Next

        End Set
    End Property

    '-----------------------------------------------------------
    Public Sub SetTaskAccrualDays(Optional ByVal pDsAccountingByDate As dsDayAccounting = Nothing)
        '-----------------------------------------------------------

        For Each lTask As cTask In mTaskList
            ' Nothing is passed through unchanged, so each task decides what to do without a
            ' dataset.
            lTask.SetTaskAccrualDays(pDsAccountingByDate)
        Next

    End Sub

    '-----------------------------------------------------------
    Public Property PlannedTasksValue() As Single
        '-----------------------------------------------------------
        Get
            ' The setters let callers overwrite the sums; the next SetAccountingValues call
            ' replaces them again.
            Return mPlannedTasksValue
        End Get
        Set(ByVal Value As Single)
            mPlannedTasksValue = Value
        End Set
    End Property

    '-----------------------------------------------------------
    Public Property EarnedTasksValue() As Single
        '-----------------------------------------------------------
        Get
            Return mEarnedTasksValue
        End Get
        Set(ByVal Value As Single)
            mEarnedTasksValue = Value
        End Set
    End Property

    '-----------------------------------------------------------
    Public Property ActualTasksCost() As Single
        '-----------------------------------------------------------
        Get
            Return mActualTasksCost
        End Get
        Set(ByVal Value As Single)
            mActualTasksCost = Value
        End Set
    End Property

    '-----------------------------------------------------------
    Public Property PlannedTasksResourceValue() As Single
        '-----------------------------------------------------------
        Get
            Return mPlannedTasksResourceValue
        End Get
        Set(ByVal Value As Single)
            mPlannedTasksResourceValue = Value
        End Set
    End Property

    '-----------------------------------------------------------
    Public Property EarnedTasksResourceValue() As Single
        '-----------------------------------------------------------
        Get
            Return mEarnedTasksResourceValue
        End Get
        Set(ByVal Value As Single)
            mEarnedTasksResourceValue = Value
        End Set
    End Property

    '-----------------------------------------------------------
    Public Property ActualTasksResourceCost() As Single
        '-----------------------------------------------------------
        Get
            Return mActualTasksResourceCost
        End Get
        Set(ByVal Value As Single)
            mActualTasksResourceCost = Value
        End Set
    End Property

    '-----------------------------------------------------------
    Public Function TaskNumbers() As Long()
        '-----------------------------------------------------------

        Dim x As Integer

        ' IDs come back in ascending key order. An empty collection returns Nothing, not an empty
        ' array, so callers such as TasksWithID must check before looping.
        If mTasks.Count > 0 Then
            x = 0
            ' Upper bound Count - 1 gives exactly Count slots; for example, 3 tasks give lIDs(0)
            ' to lIDs(2).
            Dim lIDs(mTasks.Count - 1) As Long
            For Each lTask As cTask In mTaskList
                lIDs(x) = lTask.ID
                x += 1
            Next
            Return lIDs
        Else
            Return Nothing
        End If
    End Function

    '-----------------------------------------------------------
    Public Function TasksAssignedToCalendarID(ByVal pCalID As Integer) As colTasks
        '-----------------------------------------------------------
        Dim lClassCollection As New colTasks(mProject)

        ' Each filter builds a new colTasks through the project constructor, so every call also
        ' takes a number from the project's collection counter.
        For Each lTask As cTask In mTaskList

            ' Matches on the numeric calendar ID, unlike the class-change methods below, which
            ' compare globalID strings.
            If lTask.TaskCalendar.ID = pCalID Then

                lClassCollection.Add(lTask, False)

            End If
        Next
        Return lClassCollection

    End Function

    '-----------------------------------------------------------
    Public Function TasksAssignedToPropertyID(ByVal pPropertyID As Long) As colTasks
        '-----------------------------------------------------------
        Dim lClassCollection As New colTasks(mProject)

        For Each lTask As cTask In mTaskList

            ' Matches on the numeric properties ID of each task.
            If lTask.Properties.ID = pPropertyID Then

                lClassCollection.Add(lTask, False)

            End If
        Next
        Return lClassCollection

    End Function
    '-----------------------------------------------------------
    Public Sub AssignTasksToNewClass(ByVal pNewClass As cProperties)
        '-----------------------------------------------------------

        For Each lTask As cTask In mTaskList

            ' Only the Properties link is replaced; unlike ChangeClass, task calendars, durations
            ' and span flags are not touched.
            lTask.Properties = pNewClass


        Next

    End Sub

    '-----------------------------------------------------------
    Public Function TasksWithID(ByVal pProject As cDalreliaProject, ByVal pTaskNumbers() As Long, _
                        Optional ByVal pBandID As Long = 0) As colTasks
        '-----------------------------------------------------------

        'A task with id=0 will be a head of a band blank row

        Dim lClassCollection As New colTasks(pProject)
        Dim lTask As cTask
        Dim lNum As Long
        ' IDs are looked up in the order given. IDs not found are logged with Debug.Print and
        ' skipped, and a Nothing array, as TaskNumbers returns for an empty collection, would fail
        ' here.
        For Each lNum In pTaskNumbers

            lTask = Item(lNum)

            If Not lTask Is Nothing Then

                ' Any non-zero band ID converts to True. With pBandID = 5, a task in band 5 is
                ' added, while a task in band 3 is logged and left out.
                If pBandID Then 'See if task is also included in the band
                    If lTask.BandID = pBandID Then
                        lClassCollection.Add(lTask, False)
                    Else
                        Debug.Print("Error--->Band:{0} Tasks -  Task:{1} assigned to Band:{2}", pBandID, lNum, lTask.BandID)
                    End If
                Else
                    'All tasks added
                    lClassCollection.Add(lTask, False)
                End If
            Else
                Debug.Print("Error---> Unable to get Task with ID:{0}", lNum)
            End If

        Next
        Return lClassCollection

    End Function


    '-----------------------------------------------------------
    Public Function ContainsResourceName(ByVal pName As String) As Boolean
        '-----------------------------------------------------------
        For Each lTask As cTask In mTaskList
            ' Stops at the first task that reports a match; an empty collection gives False.
            If lTask.ContainsResourceName(pName) Then
                Return True
            End If
        Next
        Return False

    End Function
    '-----------------------------------------------------------
    Public Function ContainsResourceNameIgnoreCase(ByVal pName As String) As Boolean
        '-----------------------------------------------------------
        For Each lTask As cTask In mTaskList
            If lTask.ContainsResourceNameIgnoreCase(pName) Then
                Return True
            End If
        Next
        Return False
    End Function
    '-----------------------------------------------------------
    Public Function AllCompleted() As Boolean
        '-----------------------------------------------------------

        For Each lTask As cTask In mTaskList

            ' One unfinished task is enough for False; an empty collection returns True.
            If Not lTask.Completed Then
                Return False
            End If
        Next
        Return True 'AllCompleted
    End Function

    '-----------------------------------------------------------
    Public Sub SetAccountingValues(Optional ByVal pDsAccountingByDate As dsDayAccounting = Nothing)
        '-----------------------------------------------------------

        mPlannedTasksValue = 0
        ' Every sum is zeroed first, so the totals reflect only the tasks now in the collection.
        mEarnedTasksValue = 0
        mActualTasksCost = 0

        mPlannedTasksResourceValue = 0
        mEarnedTasksResourceValue = 0
        mActualTasksResourceCost = 0

        mPlannedTotalValue = 0
        mEarnedTotalValue = 0
        mActualTotalCost = 0

        For Each lTask As cTask In mTaskList

            With lTask
                ' Each task recalculates before its values are read; reading first would add stale
                ' figures.
                .SetAccountingValues(pDsAccountingByDate)

                mPlannedTasksValue += .PlannedTaskValue
                mEarnedTasksValue += .EarnedTaskValue
                mActualTasksCost += .ActualTaskCost

                mPlannedTasksResourceValue += .PlannedTaskResourceValue
                mEarnedTasksResourceValue += .EarnedTaskResourceValue
                mActualTasksResourceCost += .ActualTaskResourceCost

                mPlannedTotalValue += .PlannedTotalValue
                mEarnedTotalValue += .EarnedTotalValue
                mActualTotalCost += .ActualTotalCost
            End With

        Next

    End Sub

    '-----------------------------------------------------------
    Public Property PlannedTotalValue() As Single
        '-----------------------------------------------------------
        Get
            Return mPlannedTotalValue
        End Get
        Set(ByVal Value As Single)
            mPlannedTotalValue = Value
        End Set
    End Property

    '-----------------------------------------------------------
    Public Property EarnedTotalValue() As Single
        '-----------------------------------------------------------
        Get
            Return mEarnedTotalValue
        End Get
        Set(ByVal Value As Single)
            mEarnedTotalValue = Value
        End Set
    End Property

    '-----------------------------------------------------------
    Public Property ActualTotalCost() As Single
        '-----------------------------------------------------------
        Get
            Return mActualTotalCost
        End Get
        Set(ByVal Value As Single)
            mActualTotalCost = Value
        End Set
    End Property

    '-----------------------------------------------------------
    Public Overrides Function ToString() As String
        '-----------------------------------------------------------
        Dim lClassText As String = ""
        ' Joins IDstr values with commas in ID order, with no trailing comma: three tasks give
        ' a,b,c. An empty collection gives an empty string.
        Dim lFirst As Boolean = True
        For Each lTask As cTask In mTaskList
            If lFirst Then
                lFirst = False
            Else
                lClassText &= ","
            End If
            lClassText &= lTask.IDstr
        Next
        Return lClassText

    End Function

    '-----------------------------------------------------------
    Public Property Properties() As cProperties
        '-----------------------------------------------------------
        Get
            Return mProperties
        End Get
        Set(ByVal Value As cProperties)
            mProperties = Value
        End Set
    End Property

    '-----------------------------------------------------------
    Public Sub ChangeClassCalendar(ByVal pClass As cProperties)
        '-----------------------------------------------------------
        Dim lProperty As String
        Dim lCalendar As String
        Dim lCal As cCalendar
        Dim lResetDuration As Boolean

        ' The project setting is read once, before the loop, and applies to every task changed in
        ' this call.
        lResetDuration = mProject.mCalendarUpdateMaintainDuration

        lProperty = pClass.globalID
        lCalendar = pClass.ClassCalendar.globalID
        lCal = pClass.ClassCalendar

        For Each lTask As cTask In mTaskList
            With lTask
                ' Tasks are matched to the class by globalID. Every matched task is flagged for
                ' span recalculation, even when its calendar already matched.
                If .Properties.globalID = lProperty Then

                    If .TaskCalendar.globalID <> lCalendar Then
                        .TaskCalendar = lCal
                        If lResetDuration Then
                            .ResetEndDayFromDuration()
                        End If
                    End If
                    lTask.TaskSpanChange = True 'Force recalculation of spans
                End If
            End With
        Next

    End Sub

    '-----------------------------------------------------------
    Public Sub ChangeClass(ByVal pOldClass As cProperties, ByVal pNewClass As cProperties)
        '-----------------------------------------------------------
        Dim lDialogShown As Boolean = False

        ' The dialog is created at most once per call, for the first matched task whose class
        ' calendar differs from the new one.
        Dim lDlg As frmTaskKeepDurationOrSpan
        Dim lResetDuration As Boolean


        ' Read before the dialog can be shown, so the loop uses the value the project held when
        ' the call began.
        lResetDuration = mProject.mCalendarUpdateMaintainDuration

        Dim lOldClassCalendar As String = pOldClass.ClassCalendar.globalID
        Dim lNewClassCalendar As String = pNewClass.ClassCalendar.globalID
        For Each lTask As cTask In mTaskList
            With lTask
                If .Properties.globalID = pOldClass.globalID Then
                    ' Compares the calendar of the task's current class, not its TaskCalendar.
                    ' Either way only Properties is reassigned; TaskCalendar stays as it was.
                    If .Properties.ClassCalendar.globalID <> lNewClassCalendar Then
                        If Not lDialogShown Then
                            lDlg = New frmTaskKeepDurationOrSpan(mProject)
                            lDlg.Text = "Activity Calendar Change"
                            lDlg.Label1.Text = "An Activity calendar was changed:"
                            lDlg.ShowDialog()
                            ' The modal dialog is disposed right after it closes, and lDialogShown
                            ' stops it from reopening for later tasks.
                            lDlg.Dispose()
                            lDialogShown = True
                        End If
                        lTask.Properties = pNewClass

                        If lResetDuration Then
                            .ResetEndDayFromDuration()

                        End If

                    Else
                        lTask.Properties = pNewClass
                    End If
                    lTask.TaskSpanChange = True 'Force recalculation of spans
                End If
            End With

        Next

    End Sub
    '-----------------------------------------------------------
    Public Sub ChangeClass(ByVal pClass As cProperties)
        '-----------------------------------------------------------
        Dim lResetDuration As Boolean = mProject.mCalendarUpdateMaintainDuration

        ' Every unfinished task in the collection moves to pClass, whatever class it had before.
        Dim lClassCalendar As String = pClass.ClassCalendar.globalID
        For Each lTask As cTask In mTaskList
            With lTask
                ' A Date compared with Nothing tests for the default date, so only tasks with no
                ' actual finish are changed.
                If .ActualFinish = Nothing Then
                    If .TaskCalendar.globalID <> lClassCalendar Then
                        .Properties = pClass

                        ' The calendar is replaced only when this project flag is set. The
                        ' duration reset below still runs whenever the calendars differed. For
                        ' example, with the flag off and maintain-duration on, a task keeps its
                        ' old calendar but has its end day recomputed.
                        If mProject.mCalendarClassChangeUpdateAllTasksInClass Then
                            .TaskCalendar = pClass.ClassCalendar
                        End If

                        If lResetDuration Then
                            .ResetEndDayFromDuration()

                        End If

                    Else
                        .Properties = pClass
                    End If
                    lTask.TaskSpanChange = True 'Force recalculation of spans
                End If
            End With

        Next

    End Sub

    '-----------------------------------------------------------
    Public Function SyncWithShadowTasksAndGetShadowTasksNotInProject(ByVal pShadowTasks As colTasks) As colTasks
        '-----------------------------------------------------------
        Dim lTasks As New colTasks(mProject)
        Dim lTask As cTask
        ' Every shadow task is marked as shadow, whether or not it matches. A match by globalID
        ' links the project task to it; tasks with no match are returned in a new collection,
        ' which is empty when every shadow task matched.
        For Each lShadowTask As cTask In pShadowTasks.TaskList
            lShadowTask.mIAMShadowTask = True
            lTask = ItemGUID(lShadowTask.globalID)
            If Not lTask Is Nothing Then
                lTask.ShadowTask = lShadowTask
            Else
                lTasks.Add(lShadowTask, False)
            End If
        Next

        Return lTasks
    End Function


End Class
