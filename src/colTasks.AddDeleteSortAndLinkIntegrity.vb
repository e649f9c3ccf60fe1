' Keeps the project's task collection consistent: it adds tasks (giving out IDs and storing each
' task both by ID and by global ID), removes them, pastes cloned tasks together with their copied
' links, and copies tasks into a master project. Every path that stores a task goes through
' Add(cTask), so the two keyed lists and the project's maximum task ID change together. The sort
' methods rebuild keyed SortedLists whose live Values views are kept in fields. The integrity,
' move and progress methods hand each task in mTaskList to that task's own method, and most
' integrity loops stop at the first task that returns False. CheckLinkIntegrity clears shared
' visit state and then calls CheckSuccessorIDInCumulativePredecessorList, which depends on that
' state being clear.
Option Strict On

Partial Public Class colTasks
    Implements IComparer(Of String)

    '''<summary>
    'Clone and Add the task collection to the input collection
    '''</summary>
    '''<remarks>
    'This assumes that ALL 4 collections are updated to include new Task references
    'or it will fail (i.e. object references to tasks not clones of task objects in collection)
    '</remarks>
    Public Function Add(pProject As cDalreliaProject, _
                        pCopiedTasks As colTasks, _
                        pBand As cBand, pChartRow As cChartRow, _
                        pCopiedLinks As cCopiedLinksList, pChart As frmChart) As colTasks

        Dim oCallingMethodName As String = ":"
        Dim newTasks As New colTasks(pProject)
        ' Maps each source task's ID to the wrapper of its clone. Copied links still hold the
        ' source IDs, so the link loop below uses this map to reach the clones, for example a link
        ' from source 12 leads to the wrapper whose NewID finds the clone in mTasks.
        ' SortedList.Add throws on a repeated key.
        Dim newTasksByCopiedID As SortedList(Of Long, cAddedTask) = New SortedList(Of Long, cAddedTask)
        Dim newRelationship As cRelationship
        ' Clears the chart selection first so that, when the loop ends, the selection holds only
        ' the clones made here.
        pChart.ResetSelectedTasks()

        For Each newTask As cTask In pCopiedTasks.TaskList
            Dim lClonedTask As cTask = newTask.Clone(pProject, Nothing, Nothing, 0)

            ' If neither the clone's properties nor a properties object cloned from them is
            ' already in the project, the clone gets its own registered copy. Otherwise
            ' TaskPropertiesDoesNotExists may already have pointed the clone at the matching
            ' existing object.
            If TaskPropertiesDoesNotExists(lClonedTask) Then
                CreateTaskProperties(lClonedTask)
            End If

            With lClonedTask
                ' The clone gets a fresh ID before Add so it cannot take the source task's key.
                ' ClonedFromID keeps the way back to the source task.
                .ID = GetUniqueID() 'Give a new ID fo the cloned task
                .ClonedFromID = newTask.ID
                Dim newAddedCopiedTask As New cAddedTask(lClonedTask)
                newTasksByCopiedID.Add(newTask.ID, newAddedCopiedTask)
                Add(lClonedTask)
                ' Notes are also registered with the project's chart text boxes, so a pasted task
                ' brings its notes along.
                If .TaskNotes.Count > 0 Then mProject.ChartTextBoxes.Add(.TaskNotes)

                ' Each clone is made the current task and then appended to the selection, so the
                ' whole pasted set ends up selected.
                pChart.SelectedTask = lClonedTask
                pChart.AddSelectedTaskToSelectedCollection() 'immediately Add to SelectedTasks
                ' The returned collection holds the same clone objects that were just added to
                ' this collection.
                newTasks.Add(lClonedTask)
            End With
        Next

        'Add Copied Links for where both pred and succ are in Pasted Tasks
        If Not pCopiedLinks Is Nothing Then
            ' A link is rebuilt only when both of its ends were pasted. If either ID is missing
            ' from newTasksByCopiedID, SortedList.Item throws KeyNotFoundException and the empty
            ' Catch drops that link quietly.
            For Each lnk As cCopiedLink In pCopiedLinks.LinkList
                With lnk
                    Try
                        Dim OldPredTask As cAddedTask = newTasksByCopiedID.Item(.PredID)
                        Dim OldSuccTask As cAddedTask = newTasksByCopiedID.Item(.SuccID)
                        If Not OldPredTask Is Nothing And Not OldSuccTask Is Nothing Then
                            Dim newPred As cTask = mTasks.Item(OldPredTask.NewID)
                            Dim NewSucc As cTask = mTasks.Item(OldSuccTask.NewID)
                            If Not newPred Is Nothing And Not NewSucc Is Nothing Then
                                ' Type and lag are copied as they are, with no scaling, unlike
                                ' AddRelationships, which multiplies the lag.
                                newRelationship = New cRelationship(newPred, NewSucc, .LinkType, .LinkLag)
                                With newRelationship
                                    ' The user's drag offsets are copied so the pasted link is
                                    ' drawn with the same shape as the copied one.
                                    .UserEndXOffsetInches = lnk.UserEndXOffsetInches
                                    .UserMidPtYOffsetInches = lnk.UserMidPtYOffsetInches
                                    .UserStartXOffsetInches = lnk.UserStartXOffsetInches
                                    .UserXOffsetInches = lnk.UserXOffsetInches
                                End With
                                ' No duplicate check or integrity check happens on this path.
                                mProject.Relationships.Add(newRelationship)
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End With
            Next
        End If
        ' Refreshes the chart's properties after the selection has been rebuilt.
        pChart.ReloadProperties()
        'return the new task collection
        Return newTasks
    End Function
    '''<summary>Add relationships to project except if they already exist, while checking 
    ''' the links integrity and return a collection of successful ones</summary>
    Public Function AddRelationshipsCheckLinkIntegrity(pLinksToAdd As cCopiedLinksList) As colRelationships
        ' Collects only the links that were added and then passed the integrity check on the
        ' predecessor's successors.
        Dim lAddedRelationships As New colRelationships(mProject)
        For Each lnk As cCopiedLink In pLinksToAdd.LinkList
            With lnk
                Try
                    ' Both ends are checked with ContainsKey first, so a link that points at an
                    ' absent task is skipped without an exception.
                    If mTasks.ContainsKey(.PredID) Then
                        If mTasks.ContainsKey(.SuccID) Then
                            Dim newPred As cTask = mTasks.Item(.PredID)
                            Dim newSucc As cTask = mTasks.Item(.SuccID)
                            'Add the relationship, but do NOT maintain integrity, after checking for 'existing' status
                            If Not newPred.TaskRelationships.IsDuplicateLink(.PredID, .SuccID, .LinkType) Then
                                If Not newPred Is Nothing And Not newSucc Is Nothing Then
                                    ' A task linked to itself is skipped.
                                    If Not (newPred.ID = newSucc.ID) Then
                                        Dim newRelationship As New cRelationship(newPred, newSucc, .LinkType, .LinkLag)
                                        With newRelationship
                                            .UserEndXOffsetInches = lnk.UserEndXOffsetInches
                                            .UserMidPtYOffsetInches = lnk.UserMidPtYOffsetInches
                                            .UserStartXOffsetInches = lnk.UserStartXOffsetInches
                                            .UserXOffsetInches = lnk.UserXOffsetInches
                                        End With
                                        ' The relationship is added to the project before the
                                        ' check. When CheckLinkIntegrity returns False, the link
                                        ' stays in the project but is left out of the returned
                                        ' collection.
                                        mProject.Relationships.Add(newRelationship)
                                        If newPred.Successors.CheckLinkIntegrity(newPred.ID) Then
                                            lAddedRelationships.Add(newRelationship)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception
                    ' A failure is only printed in debug output, and the loop goes on with the
                    ' next link.
                    Debug.Print("colTasks.AddRelationships - Invalid Relationship")
                End Try
            End With
        Next
        Return lAddedRelationships
    End Function
    ''' <summary>
    ''' Works like AddRelationshipsCheckLinkIntegrity but with no key guard and no integrity check,
    ''' and it returns nothing. The lag is converted: a LinkLag of 2 becomes 2 ×
    ''' conWorkMinutesPerDay as a Single. A link with an unknown ID is dropped, because either the
    ''' lookup throws into the Catch or the Nothing test fails.
    ''' </summary>
    Public Sub AddRelationships(pLinksToAdd As cCopiedLinksList)

        For Each lnk As cCopiedLink In pLinksToAdd.LinkList
            With lnk
                Try
                    Dim newPred As cTask = mTasks.Item(.PredID)
                    Dim newSucc As cTask = mTasks.Item(.SuccID)
                    'Add the relationship, but do NOT maintain integrity, after checking for 'existing' status
                    If Not newPred.TaskRelationships.IsDuplicateLink(.PredID, .SuccID, .LinkType) Then
                        If Not newPred Is Nothing And Not newSucc Is Nothing Then
                            If Not (newPred.ID = newSucc.ID) Then
                                Dim newRelationship As New cRelationship(newPred, newSucc, .LinkType, CSng(.LinkLag * conWorkMinutesPerDay))
                                With newRelationship
                                    .UserEndXOffsetInches = lnk.UserEndXOffsetInches
                                    .UserMidPtYOffsetInches = lnk.UserMidPtYOffsetInches
                                    .UserStartXOffsetInches = lnk.UserStartXOffsetInches
                                    .UserXOffsetInches = lnk.UserXOffsetInches
                                End With
                                mProject.Relationships.Add(newRelationship)
                            End If
                        End If
                    End If
                Catch ex As Exception
                    Debug.Print("colTasks.AddRelationships - Invalid Relationship")
                End Try
            End With
        Next

    End Sub
    ''' <summary>
    ''' Gives the task a clone of its properties owned by this project. The clone's ID is set to 0
    ''' before the clone is attached to the task and added to PropertiesCollection.
    ''' </summary>
    Public Sub CreateTaskProperties(pTask As cTask)

        Dim lNewProperty As cProperties = pTask.Properties.Clone(mProject)
        lNewProperty.ID = 0
        pTask.Properties = lNewProperty
        mProject.PropertiesCollection.Add(lNewProperty)

    End Sub
    ''' <summary>
    ''' Scans the project's properties in order, and the first match decides. A match on globalID
    ''' returns False and leaves the task unchanged. A stored object whose ClonedFromGuid text
    ''' equals the task's globalID is swapped onto the task, and False is returned. True comes back
    ''' only when nothing matches, which includes an empty collection.
    ''' </summary>
    Public Function TaskPropertiesDoesNotExists(pTask As cTask) As Boolean

        ' Returns False if the Task properties already exist
        Dim lTaskProperty As cProperties = pTask.Properties
        For Each lProperty As cProperties In mProject.PropertiesCollection.PropertiesList
            If lProperty.globalID = lTaskProperty.globalID Then
                Return False
            Else
                With lProperty
                    Dim lParentGuid As Guid = .ClonedFromGuid
                    ' This is plain string equality between Guid.ToString and globalID, so a match
                    ' needs both in the same text format.
                    If lParentGuid.ToString = lTaskProperty.globalID Then
                        pTask.Properties = lProperty ' replace with this one
                        Return False
                    End If
                End With
            End If
        Next
        Return True

    End Function

    ''' <summary>
    ''' Builds a new cTask in the master project with the copied task's ID, name, days, properties
    ''' and milestone flag, and copies its gID. The task is attached to a row, a band and this
    ''' collection only when the master has both the band (found by globalID) and the row (found by
    ''' ID). Otherwise the task is skipped without notice.
    ''' </summary>
    Public Sub AddTasks(pTasksCreated As colTasks, pMasterProject As cDalreliaProject)

        If pTasksCreated Is Nothing Then Exit Sub

        Dim lMasterProject As cDalreliaProject = pMasterProject
        Dim lCopiedTask As cTask
        Dim lCopiedDistinctBand As cBand
        Dim lCopiedDistinctChartRow As cChartRow

        For Each lCopiedTask In pTasksCreated.TaskList
            With lCopiedTask
                ' And now find the equivalent band and rows in the master project

                Dim lCopiedTaskNewInMaster As cTask = New cTask(pMasterProject, .ID, .Name, .StartDay, .FinishDay, .Properties, .Milestone)
                With lCopiedTaskNewInMaster
                    .gID = lCopiedTask.gID

                    lCopiedDistinctBand = lMasterProject.Bands.Item(lCopiedTask.Band.globalID)
                    lCopiedDistinctChartRow = lMasterProject.ChartRows.Item(lCopiedTask.ChartRow.ID)

                    If Not lCopiedDistinctBand Is Nothing And Not lCopiedDistinctChartRow Is Nothing Then
                        ' CInt throws OverflowException when the row ID is outside Integer range.
                        .TaskRow = CInt(lCopiedDistinctChartRow.ID)
                        .Band = lCopiedDistinctBand
                        .ChartRow = lCopiedDistinctChartRow
                        lCopiedDistinctChartRow.Tasks.Add(lCopiedTaskNewInMaster)
                        lCopiedDistinctBand.TaskAdd(lCopiedTaskNewInMaster, True)
                        ' Add may give the task a new ID if another task with the same ID but a
                        ' different globalID is already stored.
                        Add(lCopiedTaskNewInMaster)
                    End If
                End With

            End With
        Next
    End Sub
    ''' <summary>
    ''' The same task objects are added, not copies. With ZeroTaskId set, each object's ID is
    ''' cleared, so Add gives it a new unique ID, and that change is visible through pTasks as well.
    ''' </summary>
    Public Sub AddCollection(pTasks As colTasks, Optional ZeroTaskId As Boolean = False)
        If pTasks Is Nothing Then Exit Sub

        For Each lTask As cTask In pTasks.TaskList
            If ZeroTaskId Then
                lTask.ID = 0
            End If
            Add(lTask)
        Next
    End Sub
    Public Sub RemoveCollection(pTasks As colTasks)
        If pTasks Is Nothing Then Exit Sub

        For Each lTask As cTask In pTasks.TaskList
            ' ContainsValue checks each stored value, so tasks that are not in this collection are
            ' skipped.
            If mTasks.ContainsValue(lTask) Then
                Me.Remove(lTask)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Add a task if it is not already in the collection (based on its TaskID)
    ''' </summary>
    ''' <param name="Value">Task to be added</param>
    ''' <param name="pResetBandSpan">Boolean indicating whether span dates should be reset</param>
    ''' <returns>taskID</returns>
    Public Function Add(ByRef Value As cTask, Optional ByVal pResetBandSpan As Boolean = False) As Long
        ' The ID and globalID of the task decide where it goes. An ID of 0 gets a new unique ID.
        ' An ID already held by the same globalID is treated as a replacement, so the old entry is
        ' removed first. An ID held by a different globalID makes the incoming task take a new
        ' unique ID. For example, adding a task with ID 3 over a stored task 3 that has the same
        ' globalID leaves the new object stored under 3.
        With Value
            If .ID = 0 Then
                .ID = GetUniqueID()
            End If
            ' The project maximum and mMaxID are raised whenever an ID higher than the current
            ' project maximum is added here.
            If .ID > mProject.sMaxTaskID Then
                mProject.sMaxTaskID = .ID
                mMaxID = .ID
            End If
            Try
                Dim existingTask As cTask
                If mTasks.ContainsKey(.ID) Then
                    existingTask = mTasks.Item(.ID)
                    If Not existingTask Is Nothing Then
                        If existingTask.globalID = .globalID Then 'A refresh edit case
                            ' The removal uses the incoming task's ID and globalID, which equal
                            ' the stored task's, and it passes pResetBandSpan on so the band span
                            ' is reset too.
                            Remove(Value, pResetBandSpan)
                        Else
                            .ID = GetUniqueID()
                            If .ID > mProject.sMaxTaskID Then
                                mProject.sMaxTaskID = .ID
                                mMaxID = .ID
                            End If
                        End If
                    End If
                End If
                mTasksGUID.Add(.globalID, Value) 'Add to the GUID sortedList as well
                mTasks.Add(.ID, Value)
                If pResetBandSpan Then
                    If Not Value.Band Is Nothing Then
                        ' After the task is stored, its band checks its span against the task.
                        Value.Band.CheckSpan(Value)
                    End If
                End If
            Catch ex As Exception
                Debug.Print("colTasks:Add Task:{0} Err:{1}", .ID, ex.Message)
                ' Any exception, such as a key already present in either list, returns 0 instead
                ' of an ID.
                Return 0
            End Try
            ' The returned ID can differ from the one the task arrived with.
            Return .ID
        End With
    End Function
    Public Function TaskRows() As Integer
        If mTasks.Count = 0 Then Return 0
        ' Starting from the extreme values means the first task sets both the minimum and the
        ' maximum. Tasks on rows 3 and 7 alone still give 5, because rows in between are counted.
        Dim lMinRow As Integer = System.Int32.MaxValue
        Dim lMaxRow As Integer = System.Int32.MinValue
        For Each tsk As cTask In mTaskList
            Dim taskRow As Integer = CInt(tsk.ChartRow.ID)
            If taskRow < lMinRow Then
                lMinRow = taskRow
            End If
            If taskRow > lMaxRow Then
                lMaxRow = taskRow
            End If
        Next
        ' This gives the number of rows spanned; rows 3 to 7 give 5. With no tasks 0 is
        ' returned above.
        Return lMaxRow - lMinRow + 1
    End Function
    ''' <summary>
    ''' Finds the unfrozen task with the lowest chart row ID, starting from FirstUnfrozenTask.
    ''' Because the comparison is strict, the earlier candidate wins a tie. Nothing comes back when
    ''' the collection is empty or FirstUnfrozenTask is Nothing.
    ''' </summary>
    Public Function GetFirstYTask() As cTask
        If mTasks.Count = 0 Then
            Return Nothing
        End If
        Dim lTask As cTask = FirstUnfrozenTask
        If lTask Is Nothing Then
            Return Nothing
        End If
        For Each T As cTask In mTaskList
            If Not T.Frozen Then
                If T.ChartRow.ID < lTask.ChartRow.ID Then
                    lTask = T
                End If
            End If
        Next
        Return lTask
    End Function
    Public Sub DeleteAll()
        For Each lTask As cTask In mTaskList
            lTask.Delete(mProject)
        Next
    End Sub
    ''' <summary>
    ''' Tasks are matched by ID, and the object held in this collection is deleted, not the object
    ''' passed in. IDs not found here are skipped.
    ''' </summary>
    Public Sub DeleteTasks(ByVal pTasksToDelete As colTasks, ByVal pProject As cDalreliaProject)
        For Each tsk As cTask In pTasksToDelete.TaskList
            Dim t As cTask = Me.Item(tsk.ID)
            If Not t Is Nothing Then t.Delete(pProject)
        Next
    End Sub
    Public Sub DeleteTask(ByVal pTask As cTask)
        pTask.Delete(mProject)
    End Sub
    ''' <summary>Sort the tasks by start date and put them into taskstartdates collection and lists</summary>
    Public Sub SortByStartDate()
        ' The list is rebuilt on each call. The field holds the SortedList's live Values view, so
        ' taking it before filling the list still gives the full order.
        mTasksByStartDate = New SortedList(Of String, cTask)
        mTaskStartDateList = mTasksByStartDate.Values
        For Each tsk As cTask In mTaskList
            ' The key is the start date in year/month/day form, a dash and the ID, so the order is
            ' by date and then by ID as a string. On the same day, ID 10 sorts before ID 9.
            mTasksByStartDate.Add(tsk.Start.ToString("yyyy/MM/dd") & "-" & tsk.ID.ToString, tsk)
        Next
    End Sub
    Public Function SortedListByTaskidTaskName() As IList(Of cTask)
        Dim XrefSortedCollectionList As New SortedList(Of String, cTask)
        Dim XrefSortedCollectionByID As IList(Of cTask) = XrefSortedCollectionList.Values
        For Each tsk As cTask In mTaskList
            ' The ID is padded to six digits so that string order matches numeric order up to
            ' 999999: 42 becomes "000042" followed by the name. The returned list is the live
            ' Values view of this local SortedList.
            Dim taskID As String = tsk.ID.ToString("000000") & tsk.Name
            XrefSortedCollectionList.Add(taskID, tsk)
        Next
        Return XrefSortedCollectionByID
    End Function
    ''' <summary>Sort the tasks by finish date and put them into taskfinishdates collection and lists</summary>
    Public Sub SortByFinishDate()
        mTasksByFinishDate = New SortedList(Of String, cTask)
        mTaskFinishDateList = mTasksByFinishDate.Values
        For Each tsk As cTask In mTaskList
            ' Same key scheme as SortByStartDate, applied to the finish date.
            Dim f As String = tsk.Finish.Date.ToString("yyyy/MM/dd")
            mTasksByFinishDate.Add(f & "-" & tsk.ID.ToString, tsk)
        Next
    End Sub
    Public Sub SortByOutline()
        mTasksByOutline = New SortedList(Of String, cTask)
        mTaskOutlineList = mTasksByOutline.Values
        For Each T As cTask In mTaskList
            ' Keys are the task's outline number at a width of 6 per level, so the order is the
            ' string order of those keys. Two tasks with the same key make Add throw.
            mTasksByOutline.Add(T.OutlineNumberConstantWidthPerLevel(6), T)
        Next
    End Sub
    ''' <summary>
    ''' Returns the number of tasks
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            Return mTasks.Count
        End Get
    End Property
    ''' <summary>
    ''' Relies on Add's rules: the same ID with the same globalID replaces the stored entry, and a
    ''' different globalID gets a new ID.
    ''' </summary>
    Public Sub Update(ByRef Value As cTask)
        Me.Add(Value)
    End Sub
    Public Sub ForcePredecessorIntegrity(ByVal pProject As cDalreliaProject)
        Dim useProjectCheckoutCheckinForMaintainCommand As Boolean = pProject.sProjectRequireCheckoutCheckin
        Dim chartAllowStartedTasksToBeMoved As Boolean = pProject.PropertiesChart.ChartAllowStartedTasksToBeMoved
        For Each lTask As cTask In mTaskList
            ' When the project requires checkout, only tasks whose band is checked out are
            ' processed. The first task that returns False stops the whole pass.
            If Not useProjectCheckoutCheckinForMaintainCommand Or (lTask.Band.CheckedOut) Then
                If Not lTask.ChartMaintainPredecessorIntegrity(pProject, chartAllowStartedTasksToBeMoved, 0, False) Then Exit Sub
            End If
        Next
    End Sub
    Public Sub ForceSuccessorIntegrity(ByVal pProject As cDalreliaProject)
        Dim useProjectCheckoutCheckinForMaintainCommand As Boolean = pProject.sProjectRequireCheckoutCheckin
        Dim chartAllowStartedTasksToBeMoved As Boolean = pProject.PropertiesChart.ChartAllowStartedTasksToBeMoved
        For Each lTask As cTask In mTaskList
            ' The same checkout gating and early stop as ForcePredecessorIntegrity, applied to
            ' successors.
            If Not useProjectCheckoutCheckinForMaintainCommand Or (lTask.Band.CheckedOut) Then
                If Not lTask.ChartMaintainSuccessorIntegrity(pProject, chartAllowStartedTasksToBeMoved, 0, False) Then Exit Sub
            End If
        Next
    End Sub
    Public Sub ChartMaintainPredecessorIntegrity(ByVal pProject As cDalreliaProject, Optional pEnforceIntegrity As Boolean = False _
                                                 , Optional pIgnoreCompletedTasksForStartedTasks As Boolean = False, Optional pOverRideAllowStartedTasksToBeMoved As Boolean = False)
        ' Runs only when the project setting is on or the caller forces it. The override sets the
        ' allow-started-moves flag to True.
        If pProject.sChartMaintainPredecessorIntegrity Or pEnforceIntegrity Then
            Dim chartAllowStartedTasksToBeMoved As Boolean
            If pOverRideAllowStartedTasksToBeMoved Then
                chartAllowStartedTasksToBeMoved = True
            Else
                chartAllowStartedTasksToBeMoved = pProject.PropertiesChart.ChartAllowStartedTasksToBeMoved
            End If

            For Each lTask As cTask In mTaskList
                If Not lTask.ChartMaintainPredecessorIntegrity(pProject, chartAllowStartedTasksToBeMoved, 0, pIgnoreCompletedTasksForStartedTasks) Then Exit Sub
            Next
        End If
    End Sub
    Public Sub ChartMaintainSuccessorIntegrity(ByVal pProject As cDalreliaProject, Optional pEnforceIntegrity As Boolean = False _
                                               , Optional pIgnoreCompletedTasksForStartedTasks As Boolean = False, Optional pOverRideAllowStartedTasksToBeMoved As Boolean = False)
        ' Here the override sets the allow-started-moves flag to False, while the predecessor
        ' version sets it to True.
        If pProject.sChartMaintainSuccessorIntegrity Or pEnforceIntegrity Then
            Dim chartAllowStartedTasksToBeMoved As Boolean
            If pOverRideAllowStartedTasksToBeMoved Then
                chartAllowStartedTasksToBeMoved = False
            Else
                chartAllowStartedTasksToBeMoved = pProject.PropertiesChart.ChartAllowStartedTasksToBeMoved
            End If
            For Each lTask As cTask In mTaskList
                If Not lTask.ChartMaintainSuccessorIntegrity(pProject, chartAllowStartedTasksToBeMoved, 0, pIgnoreCompletedTasksForStartedTasks) Then
                    Exit Sub
                End If
            Next
        End If
    End Sub
    Public Sub MaintainLinkIntegrity(ByVal pProject As cDalreliaProject)

        Dim chartAllowStartedTasksToBeMoved As Boolean = pProject.PropertiesChart.ChartAllowStartedTasksToBeMoved
        ' For each task, successors are handled before predecessors, each only when its project
        ' flag is on. Any False ends the whole pass, so later tasks stay unprocessed.
        For Each lTask As cTask In mTaskList
            If pProject.sChartMaintainSuccessorIntegrity Then
                If Not lTask.ChartMaintainSuccessorIntegrity(pProject, chartAllowStartedTasksToBeMoved, 0, False) Then Exit Sub
            End If
            If pProject.sChartMaintainPredecessorIntegrity Then
                If Not lTask.ChartMaintainPredecessorIntegrity(pProject, chartAllowStartedTasksToBeMoved, 0, False) Then Exit Sub
            End If
        Next

    End Sub
    Public Sub MarkProgressComplete()
        For Each lTask As cTask In mTaskList
            lTask.MarkProgressComplete()
        Next
    End Sub
    ''' <summary>
    ''' A task is included when its start day is on or before pday and its finish day is on or after
    ''' it. The method returns Nothing rather than an empty collection, so callers must check for
    ''' Nothing.
    ''' </summary>
    Public Function GetTasksWithDay(ByVal pProject As cDalreliaProject, ByVal pday As cCalendarDay) As colTasks
        Dim tasksEncompassingDay As New colTasks(pProject)
        For Each tk As cTask In mTaskList
            With tk
                If .StartDay <= pday Then
                    If .FinishDay >= pday Then
                        tasksEncompassingDay.Add(tk)
                    End If
                End If
            End With
        Next
        If tasksEncompassingDay.Count > 0 Then
            Return tasksEncompassingDay
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Adjusts the tasks that contain a day whose working status has changed. A task starting on
    ''' that day, if the day is no longer a workday on its calendar, moves its start to the next
    ''' workday and recomputes its finish from its duration. A task that started earlier only
    ''' recomputes its finish. A task that starts on a day that is still a workday is left alone.
    ''' </summary>
    Public Sub CheckTasksForDayStatusChange(ByVal pProject As cDalreliaProject, ByVal pDay As cCalendarDay)
        Dim lSetDurationFromStartFinish As Boolean = pProject.mCalendarUpdateMaintainDuration
        Dim lProjSpan As cProjectSpan = mProject.ProjSpan
        Dim lDayDate As Date = pDay.DayDate
        ' Clears the shared circular-link record before any dates move.
        sLinksIntegrityCircularCheck.Clear()
        For Each lTask As cTask In mTaskList
            With lTask
                Dim d As cCalendarDay = lProjSpan.Day(pDay.DayDate)
                ' The day lookup is the same for every task, so if the project span has no such
                ' day, no task changes.
                If Not d Is Nothing Then
                    If Not (.Start > lDayDate) Then
                        If Not (.Finish < lDayDate) Then
                            If (.Start = lDayDate) Then
                                If Not pDay.Workday(.TaskCalendar.CalZIndex) Then 'see if it is a workday for this band
                                    Dim nextworkdayForThisTask As cCalendarDay = lProjSpan.NextWorkDayFromDay(.TaskCalendar.CalZIndex, pDay)
                                    'reset startday so that successor constraints won't be broken
                                    If Not nextworkdayForThisTask Is Nothing Then
                                        .StartDay = nextworkdayForThisTask
                                        .ResetEndDayFromDuration()
                                    End If
                                End If
                            Else
                                .ResetEndDayFromDuration()
                            End If
                        End If
                    End If
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Returns 0 for an empty collection. Rows with an ID of 0 or below never raise the result.
    ''' </summary>
    Public Function MaxRowID() As Integer
        Dim rowID As Integer = 0
        For Each tsk As cTask In mTaskList
            If tsk.ChartRow.ID > rowID Then rowID = CInt(tsk.ChartRow.ID)
        Next
        Return rowID
    End Function
    Public Sub MoveStart(ByVal pProjCal As cProjectSpan, ByVal pMoveDeltaDays As Integer, ByVal pAllowStartedTaskMove As Boolean, Optional ByVal pPasteTasks As Boolean = False)
        ' A zero shift does nothing. Otherwise each task is moved, but only tasks whose band is
        ' checked out when the project requires checkout.
        If pMoveDeltaDays = 0 Then Exit Sub
        Dim useProjectCheckoutCheckinForMaintainCommand As Boolean = mProject.sProjectRequireCheckoutCheckin
        For Each lTask As cTask In mTaskList
            If Not useProjectCheckoutCheckinForMaintainCommand Or (lTask.Band.CheckedOut) Then lTask.MoveStart(pProjCal, pMoveDeltaDays, pAllowStartedTaskMove, pPasteTasks)
        Next
    End Sub
    Public Sub MoveStart(ByVal pOriginalProjSpan As cProjectSpan, ByVal pNewProjectSpan As cProjectSpan _
   , ByVal pOldSpanStartDate As Date, ByVal pNewSpanStartDate As Date, ByVal pMoveSpanDeltaDaysFromOldStart As Integer _
   , ByVal pAllowStartedTaskMove As Boolean, Optional ByVal pPasteTasks As Boolean = False)
        ' The method exits early only when the shift is zero and the two spans are equal. If the
        ' spans differ, tasks are moved even with a zero shift.
        If pMoveSpanDeltaDaysFromOldStart = 0 Then
            If pOriginalProjSpan.Equals(pNewProjectSpan) Then Exit Sub
        End If
        Dim useProjectCheckoutCheckinForMaintainCommand As Boolean = mProject.sProjectRequireCheckoutCheckin
        For Each lTask As cTask In mTaskList
            If Not useProjectCheckoutCheckinForMaintainCommand Or (lTask.Band.CheckedOut) Then lTask.MoveStart(pOriginalProjSpan, pNewProjectSpan, pOldSpanStartDate, pNewSpanStartDate, pMoveSpanDeltaDaysFromOldStart, pAllowStartedTaskMove, pPasteTasks)
        Next
    End Sub
    ''' <summary>
    ''' Remove the task from the collection, if it is in it 
    ''' </summary>
    ''' <param name="Value">Task to be removed</param>
    Public Sub Remove(ByVal Value As cTask, ByVal pResetBandSpan As Boolean)
        Dim lTask As cTask
        Try
            With Value
                lTask = Value
                ' Each key is removed only if it is present, so removing a task that is not stored
                ' does nothing. Any exception is printed in debug output and not passed on.
                If mTasks.ContainsKey(lTask.ID) Then
                    mTasks.Remove(lTask.ID)
                End If
                ' Remove from GUID SortedList
                If mTasksGUID.ContainsKey(lTask.globalID) Then
                    mTasksGUID.Remove(lTask.globalID)
                End If
                If pResetBandSpan Then
                    ' Resets the band span from the root band once the task is no longer stored.
                    If Not Value.Band Is Nothing Then Value.Band.ResetSpanFromRootBand()
                End If
            End With
        Catch ex As Exception
            Debug.Print("colTasks:Error Removing Task:{0} - {1}", Value.ID, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' checks that its cumulative pred list does contain the start of its pred chain and does NOT contain itself
    ''' if not then remove ALL cumulative connectivity without adjusting the collection
    ''' IF YOU want to reset connections then loop through the tasks and do ForceCumulatives or a pCalcForeandBackSched
    ''' this should only be used during loading of projects from files or database
    ''' </summary>
    Public Function CheckLinkIntegrity(ByVal pStartTaskID As Long) As Boolean
        ' Clears the shared cumulative predecessor list and the visited set before the search,
        ' because CheckSuccessorIDInCumulativePredecessorList skips any task already in that set.
        ClearCumulativePredecessorList()
        sCumulativeSuccessorsLoopChecked.Clear()
        ' True comes back at once when pStartTaskID is a key in this collection. Otherwise the
        ' result is True only when the search below finds a positive ID.
        If mTasks.ContainsKey(pStartTaskID) Then Return True
        If CheckSuccessorIDInCumulativePredecessorList(pStartTaskID) > 0 Then Return True
        Return False
    End Function
    ''' <summary>
    ''' This function checks whether the successor/relationship is in its pred's pred list
    ''' if it is then it removes this successor/relationship
    ''' it returns the ID of the task with the successor ID so that the successor ID can be found in that task
    ''' this is needed as where the below_subsuccessor also has the top_succesor as its pred so that the pred list of the top_succesor contains itself
    ''' </summary>
    Public Function CheckSuccessorIDInCumulativePredecessorList(ByVal pStartTaskID As Long) As Long
        Dim ID As Long
        ' Each task is searched at most once per cleared visited set. The first positive ID
        ' returned by a task's successors ends the search. If there are no tasks or no positive
        ' ID, the Long default of 0 is returned.
        For Each lTask As cTask In mTaskList
            With lTask
                If sCumulativeSuccessorsLoopChecked.Contains(.ID) Then
                    ' A task that has already been visited is only reported in debug output and
                    ' then skipped.
                    Debug.Print("Repeat path to Task:" & .IDstr)
                    Continue For
                End If
                sCumulativeSuccessorsLoopChecked.Add(.ID)
                ID = lTask.Successors.CheckSuccessorIDInCumulativePredecessorList(lTask.CumulativePredList, lTask.ID, pStartTaskID)
                If ID > 0 Then Return ID
            End With
        Next
        Return ID
    End Function

End Class
