' Keeps a project's tasks in an ordered list plus lookups by numeric ID and by global key, and
' provides circular-dependency detection, check-in merging, date validation, trend data, iteration
' and span queries over them. Loop detection recurses through each task's Successors collection.
' It pushes a growing chain of predecessor IDs into every visited task's CumulativePredList and
' records visited IDs in the shared MainModule.sCumulativeSuccessorsLoopChecked set. Check-in
' matches this master collection against a user's copy by globalID and runs deletions, then
' additions, then updates. The span properties cache their results in mSpanStart and mSpanEnd, and
' the matching day properties reuse those caches.
Partial Public Class colTasks : Implements IComparer(Of String)

#Region " Class Members "
#Region " Data "

#End Region

#End Region

#Region " Methods "

#Region " Cumulative Predecessors "
    ''' <summary>
    ''' Called on a task's successor collection, so mTaskList here holds successors; it returns the
    ''' ID of the task that closes a loop, or 0 if none is found. A loop is found when a successor
    ''' is the start task or is already in the incoming chain. Either case hides the hover window
    ''' and shows the loop dialog, and every dialog result leaves the loop the same way. The visited
    ''' set is shared across the whole recursion and is never cleared here, so a task reached by two
    ''' routes is expanded only once.
    ''' </summary>
    Public Function CheckSuccessorIDInCumulativePredecessorList(ByVal pCumulativePredList As colIDs, ByVal pPredID As Long, ByVal pStartTaskID As Long) As Long
        Dim lResult As DialogResult
        Dim lLoopPath As String
        Dim lLoopID As Long = 0

        For Each lTask As cTask In mTaskList
            With lTask
                If .ID = pStartTaskID Then
                    lLoopID = lTask.ID
                    mProject.ProjChart.TaskHoverWindow.Hide()
                    Dim lErrorForm As New frmErrorCircularLoop
                    lLoopID = lTask.ID
                    ' Path example: chain 3,5,7 with start task 5 and pPredID 9 gives LoopPath
                    ' "5,7," plus "9,5", so the dialog shows "5,7,9,5".
                    lLoopPath = LoopPath(pCumulativePredList, .ID) & pPredID.ToString() & "," & .ID.ToString()
                    lErrorForm.mLoopPath = lLoopPath
                    lResult = lErrorForm.ShowDialog()
                    If lResult = DialogResult.OK Then
                        Exit For
                    End If
                    Exit For
                End If
                ' Marking the task as visited before descending stops a diamond-shaped graph from
                ' being walked again through a second route.
                If Not MainModule.sCumulativeSuccessorsLoopChecked.Contains(.ID) Then
                    MainModule.sCumulativeSuccessorsLoopChecked.Add(.ID)
                    If pCumulativePredList.Contains(.ID) Then
                        lLoopID = .ID
                        mProject.ProjChart.TaskHoverWindow.Hide()
                        Dim lLoopForm As New frmErrorCircularLoop
                        lLoopID = .ID
                        lLoopPath = LoopPath(pCumulativePredList, .ID) & pPredID.ToString() & "," & .ID.ToString()
                        lLoopForm.mLoopPath = lLoopPath
                        lResult = lLoopForm.ShowDialog()
                        If lResult = DialogResult.OK Then
                            Exit For
                        End If
                        Exit For
                    End If
                    ' The task's own list gets the caller's chain first and then the immediate
                    ' predecessor, so each level of recursion passes down a chain one ID longer.
                    If pCumulativePredList.Count > 0 Then .CumulativePredList.AddCollection(pCumulativePredList)
                    .CumulativePredList.Add(pPredID)
                    ' Recursion continues into this task's successors with its extended chain, and
                    ' any non-zero result stops the walk at every level above.
                    lLoopID = .Successors.CheckSuccessorIDInCumulativePredecessorList(.CumulativePredList, .ID, pStartTaskID)
                    If lLoopID > 0 Then
                        Exit For
                    End If
                End If
            End With
        Next

        Return lLoopID
    End Function

    ''' <summary>
    ''' Returns every ID from the first occurrence of pStartPredID to the end of the list, each
    ''' followed by a comma. For example, list 2,4,6 with start 4 gives "4,6,", and a start that is
    ''' not present gives an empty string.
    ''' </summary>
    Public Function LoopPath(ByVal pCumulativePredList As colIDs, ByVal pStartPredID As Long) As String
        Dim lFound As Boolean
        Dim lPath As String = ""

        For Each lID As Long In pCumulativePredList
            If lID = pStartPredID Then lFound = True
            If lFound Then lPath = lPath & lID.ToString() & ","
        Next

        Return lPath
    End Function

    ''' <summary>
    ''' Every element must unbox to Long. An empty list yields just the "-&gt;" prefix.
    ''' </summary>
    Private Function ArrayListToString(ByVal pArrayList As ArrayList) As String
        Dim lString As String = "->"

        For Each lID As Long In pArrayList
            lString = lString & lID.ToString() & ","
        Next

        Return lString
    End Function

    ''' <summary>
    ''' Returns the ID of the first task, in list order, whose own cumulative list contains its own
    ''' ID, or 0 if there is none.
    ''' </summary>
    Private Function ContainPredecessorInCumulativePredecessorList(ByVal pPredID As Long) As Long
        For Each lTask As cTask In mTaskList
            If lTask.CumulativePredList.Contains(lTask.ID) Then Return lTask.ID
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Appends pPredecessorID to each task's cumulative list in list order until it reaches a task
    ''' whose ID is in the given list. It then returns that task's ID, and tasks before it keep the
    ''' added ID. It returns 0 after every task has received the ID.
    ''' </summary>
    Public Function AddPredecessorToSuccessorsCumlativePredecessorList(ByVal pPredTaskCumulativePredecessorList As ArrayList, ByVal pPredecessorID As Long) As Long
        For Each lTask As cTask In mTaskList
            If pPredTaskCumulativePredecessorList.Contains(lTask.ID) Then Return lTask.ID
            lTask.CumulativePredList.Add(pPredecessorID)
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Appends pPredecessorID to tasks in order until it meets one whose list already holds it,
    ''' then returns that task's list. It returns Nothing when no task had it, and by then every
    ''' task has received the ID.
    ''' </summary>
    Public Function AddPredecessorToCumlativePredecessorList(ByVal pPredecessorID As Long) As colIDs
        For Each lTask As cTask In mTaskList
            If lTask.CumulativePredList.Contains(pPredecessorID) Then Return lTask.CumulativePredList
            lTask.CumulativePredList.Add(pPredecessorID)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Resets every task's chain so a fresh loop check does not see IDs left over from an earlier
    ''' walk.
    ''' </summary>
    Public Sub ClearCumulativePredecessorList()
        For Each lTask As cTask In mTaskList
            With lTask
                lTask.CumulativePredList.Clear()
            End With
        Next
    End Sub
#End Region

#Region " Chart "
    Public Sub RemoveFromChartRows()
        For Each lTask As cTask In mTaskList
            With lTask
                ' Frozen tasks keep their place in their chart row.
                If Not .Frozen Then .RemoveTaskFromOwningChartRow()
            End With
        Next
    End Sub
#End Region

#Region " Remove "
    ''' <summary>
    ''' Drops the task from the ID and global-key dictionaries. Each ContainsKey guard makes an
    ''' absent key a no-op, and exceptions during removal go to the debug output instead of being
    ''' raised.
    ''' </summary>
    Public Sub Remove(ByVal Value As cTask)

        Try
            Dim lTask As cTask = Value
            If mTasks.ContainsKey(lTask.ID) Then
                mTasks.Remove(lTask.ID)
            End If
            If mTasksGUID.ContainsKey(lTask.globalID) Then
                mTasksGUID.Remove(lTask.globalID)
            End If
            lTask = Nothing
        Catch e As System.Exception
            Debug.Print("colTasks:Error Removing Task:{0} - {1}", Value.ID, e.Message)
        End Try

    End Sub
#End Region

#Region " Trend Data "
    ''' <summary>
    ''' Snapshots trend data under the given date, only for tasks whose TrendData flag is set.
    ''' </summary>
    Public Sub TrendDataSave(ByVal pDataDate As DateTime)
        If Not IsDate(pDataDate) Then Exit Sub

        For Each lTask As cTask In TaskList
            If lTask.TrendData Then lTask.TrendDataSave(pDataDate)
        Next
    End Sub

    ''' <summary>
    ''' Clearing the flag on every task makes later TrendDataSave and TrendDataClear calls skip all
    ''' of them.
    ''' </summary>
    Public Sub TrendDataDisable()
        For Each lTask As cTask In TaskList
            lTask.TrendData = False
        Next
    End Sub

    ''' <summary>
    ''' Only tasks still flagged for trend data have their stored snapshots cleared.
    ''' </summary>
    Public Sub TrendDataClear()
        For Each lTask As cTask In TaskList
            If lTask.TrendData Then lTask.TrendDataClear()
        Next
    End Sub
#End Region

#Region " Check In "
    ''' <summary>
    ''' Merges a user's checked-in copy into this master collection. Each step builds its own set
    ''' from the state of the collections at the time it runs, and all three skip tasks marked
    ''' UserRestricted.
    ''' </summary>
    Public Sub Checkin(ByVal pProjectUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject)
        RemoveTasksDeletedByUser(pProjectUser, pMasterProject, pCheckInProject)
        AddTasksCreatedByUser(pProjectUser, pMasterProject, pCheckInProject)
        UpdateTasksModifiedByUser(pProjectUser, pMasterProject, pCheckInProject)
    End Sub

    ''' <summary>
    ''' Calling TasksModifiedByUser is what applies the changes, because it checks each matched
    ''' master task in while building its list.
    ''' </summary>
    Private Sub UpdateTasksModifiedByUser(ByVal pProjectUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject)
        Dim lTasks As colTasks = TasksModifiedByUser(pProjectUser, pMasterProject, pCheckInProject)
    End Sub

    ''' <summary>
    ''' Matches each check-in task to a master task by globalID and lets the unrestricted master
    ''' task pull the changes through CheckIn. A check-in task with no master match is only reported
    ''' to the debug output.
    ''' </summary>
    Private Function TasksModifiedByUser(ByVal pUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject) As colTasks
        Dim lTasks As New colTasks(pMasterProject)

        For Each lCheckInTask As cTask In pCheckInProject.Tasks.TaskList
            Dim lMasterTask As cTask = ItemGUID(lCheckInTask.globalID)
            If lMasterTask IsNot Nothing Then
                If Not lMasterTask.UserRestricted Then
                    lMasterTask.CheckIn(pMasterProject, lCheckInTask)
                    lTasks.Add(lMasterTask, False)
                End If
            Else
                Debug.Print("colTasks:TasksModifiedByUser Error - Master Project Task Not Found: " & lCheckInTask.ID.ToString())
            End If
        Next

        Return lTasks
    End Function

    Private Sub AddTasksCreatedByUser(ByVal pProjectUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject)
        Dim lTasks As colTasks = TasksCreatedByUser(pProjectUser, pMasterProject, pCheckInProject.Tasks)
        If lTasks.Count > 0 Then AddTasks(lTasks, pMasterProject)
    End Sub

    ''' <summary>
    ''' A task counts as created when its globalID has no entry in this master collection's key
    ''' dictionary and it is not restricted. The check-in task objects themselves are collected for
    ''' AddTasks.
    ''' </summary>
    Private Function TasksCreatedByUser(ByVal pUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInTasks As colTasks) As colTasks
        Dim lTasks As New colTasks(pMasterProject)

        For Each lCheckInTask As cTask In pCheckInTasks.TaskList
            Dim lMasterTask As cTask = ItemGUID(lCheckInTask.globalID)
            If lMasterTask Is Nothing Then
                If Not lCheckInTask.UserRestricted Then lTasks.Add(lCheckInTask, False)
            End If
        Next

        Return lTasks
    End Function

    Private Sub RemoveTasksDeletedByUser(ByVal pProjectUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInProject As cDalreliaProject)
        Dim lTasks As colTasks = TasksDeletedByUser(pProjectUser, pMasterProject, pCheckInProject.Tasks)
        If lTasks.Count > 0 Then DeleteTasks(lTasks, pMasterProject)
    End Sub

    ''' <summary>
    ''' A task counts as deleted when a master task's globalID has no entry in the check-in
    ''' collection and it is not restricted.
    ''' </summary>
    Private Function TasksDeletedByUser(ByVal pUser As cUserForProject, ByVal pMasterProject As cDalreliaProject, ByVal pCheckInTasks As colTasks) As colTasks
        Dim lTasks As New colTasks(pMasterProject)

        For Each lMasterTask As cTask In mTaskList
            Dim lCheckInTask As cTask = pCheckInTasks.ItemGUID(lMasterTask.globalID)
            If lCheckInTask Is Nothing Then
                If Not lMasterTask.UserRestricted Then lTasks.Add(lMasterTask, False)
            End If
        Next

        Return lTasks
    End Function
#End Region

#Region " Validation "
    ''' <summary>
    ''' Walks tasks in list order. A start equal to DateTime.MinValue or MaxValue is invalid, and so
    ''' is a finish equal to MinValue. Once the user picks correct-all, an invalid start takes the
    ''' previous task's finish and an invalid finish takes this task's own start. Before that, each
    ''' invalid date opens frmTaskInvalidGetData, and Cancel on that dialog ends the whole scan.
    ''' </summary>
    Public Sub CheckForInvalidDates()
        ' Nothing for a DateTime is MinValue, so the first task with an invalid start can never be
        ' auto-corrected and always prompts.
        Dim lFinish As DateTime = Nothing
        Dim lCorrectAll As Boolean = False
        Dim lStart As DateTime

        For Each lTask As cTask In mTaskList
            With lTask
                lStart = .ScheduledStart
                If lStart = DateTime.MinValue Or lStart = DateTime.MaxValue Then
                    ' Example with correct-all on: if the previous task finished on day X and this
                    ' start is MinValue, the start becomes day X.
                    If lCorrectAll And lFinish <> DateTime.MinValue Then
                        lStart = lFinish
                        .ScheduledStart = lStart
                    Else
                        Dim lStartForm As New frmTaskInvalidGetData(mProject, lTask)
                        Dim lStartResult As DialogResult = lStartForm.ShowDialog()
                        If lStartResult = DialogResult.Cancel Then
                            Exit Sub
                        End If
                        If lStartResult = DialogResult.OK Then
                            If lStartForm.bCorrectAll Then lCorrectAll = True
                            lStart = lFinish
                        End If
                    End If
                End If

                ' lFinish is overwritten here for every task, so the next task's auto-corrected
                ' start comes from this task's finish.
                lFinish = lTask.ScheduledFinish
                If lFinish = DateTime.MinValue Then
                    If lCorrectAll And (lStart <> DateTime.MinValue And lStart <> DateTime.MaxValue) Then
                        lFinish = lStart
                        .ScheduledFinish = lFinish
                    Else
                        Dim lFinishForm As New frmTaskInvalidGetData(mProject, lTask)
                        Dim lFinishResult As DialogResult = lFinishForm.ShowDialog()
                        If lFinishResult = DialogResult.Cancel Then
                            Exit Sub
                        End If
                        If lFinishResult = DialogResult.OK Then
                            If lFinishForm.bCorrectAll Then lCorrectAll = True
                            lFinish = lStart
                        End If
                    End If
                End If
            End With
        Next
    End Sub
#End Region

#Region " Spans "
    Public Sub UpdateTaskSpans()
        For Each lTask As cTask In mTaskList
            ' Only raises each task's flag, and the spans themselves are recomputed wherever that
            ' flag is read.
            lTask.TaskSpanChange = True
        Next
    End Sub
#End Region

#End Region

#Region " Functions "

#Region " Helper "
    ''' <summary>
    ''' With a project, the project's sMaxTaskID is the shared counter, so IDs stay unique across
    ''' every collection of that project. For example, a counter of 41 returns 42 and stores 42
    ''' back. Without a project, only this collection's mMaxID is advanced.
    ''' </summary>
    Public Function GetUniqueID() As Long
        If mProject IsNot Nothing Then
            mMaxID = mProject.sMaxTaskID
            mMaxID = mMaxID + 1
            mProject.sMaxTaskID = mMaxID
            Return mMaxID
        Else
            mMaxID = mMaxID + 1
            Return mMaxID
        End If
    End Function

    ''' <summary>
    ''' Hit-tests a point against every task's relationship links and returns the first match in
    ''' task-list order, or Nothing.
    ''' </summary>
    Public Function LinksContain(ByVal pPt As Point) As cRelationship
        Dim lRelationship As cRelationship

        For Each lTask As cTask In mTaskList
            lRelationship = lTask.TaskRelationships.Contains(pPt)
            If lRelationship IsNot Nothing Then Return lRelationship
        Next

        Return Nothing
    End Function
#End Region

#Region " Iteration "
    Public Function PrevTask(ByVal pCurrentTask As cTask) As cTask
        If pCurrentTask Is Nothing Then
            Return Nothing
        Else
            Try
                ' lIndex is the 1-based position, and IndexOf's -1 for a missing task becomes 0
                ' and falls through to Nothing.
                Dim lIndex As Integer = mTaskList.IndexOf(pCurrentTask) + 1
                If lIndex > 1 Then
                    ' ItemIndexOf is 1-based, so a task at 0-based index 3 gives lIndex 4 and
                    ' returns mTaskList(2).
                    Return ItemIndexOf(lIndex - 1)
                End If
                Return Nothing
            Catch ex As Exception
                Return Nothing
            End Try
        End If
    End Function

    Public Function NextTask(ByVal pCurrentTask As cTask) As cTask
        If pCurrentTask Is Nothing Then
            Return Nothing
        Else
            Try
                ' Converts to a 1-based position, and a missing task gives 0 and returns Nothing.
                Dim lIndex As Integer = mTaskList.IndexOf(pCurrentTask) + 1
                If lIndex >= 1 And lIndex <= mTasks.Count Then
                    ' For the last task, ItemIndexOf asks for an index past the end, which it
                    ' turns into Nothing. For example, the fifth of five tasks asks for position
                    ' 6.
                    Return ItemIndexOf(lIndex + 1)
                End If
                Return Nothing
            Catch ex As Exception
                Return Nothing
            End Try
        End If
    End Function
#End Region

#End Region 'Functions

#Region " Properties "

#Region " Item "
    ''' <summary>
    ''' Returns the first task in list order that is not frozen, or Nothing when the list is empty
    ''' or every task is frozen.
    ''' </summary>
    Public ReadOnly Property FirstUnfrozenTask() As cTask
        Get
            Dim lFirstTask As cTask = Nothing
            For Each lTask As cTask In mTaskList
                If Not lTask.Frozen Then
                    lFirstTask = lTask
                    Exit For
                End If
            Next
            Return lFirstTask
        End Get
    End Property

    ''' <summary>
    ''' Default indexer by Guid, found by a linear scan that compares the string forms of gID and
    ''' the argument.
    ''' </summary>
    Default Public ReadOnly Property ItemGUIDof(ByVal pGUID As Guid) As cTask
        Get
            For Each lTask As cTask In mTaskList
                If lTask.gID.ToString() = pGUID.ToString() Then Return lTask
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Default lookup by task ID, so that Tasks(id) with a Long finds the task the way Item does.
    ''' </summary>
    Default Public ReadOnly Property ItemGUIDof(ByVal pIDKey As Long) As cTask
        Get
            Return Item(pIDKey)
        End Get
    End Property

    ''' <summary>
    ''' Takes a 1-based position. Any out-of-range position is caught and returns Nothing.
    ''' </summary>
    Public ReadOnly Property ItemIndexOf(ByVal pIndex As Integer) As cTask
        Get
            Try
                Return mTaskList(pIndex - 1)
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Looks the key up in the global-key dictionary, with no list scan, and returns Nothing when
    ''' the key is absent.
    ''' </summary>
    Public ReadOnly Property ItemGUID(ByVal pKey As String) As cTask
        Get
            Dim lTask As cTask = Nothing
            If mTasksGUID.TryGetValue(pKey, lTask) Then
                Return lTask
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Compares ActivityID case-insensitively by upper-casing both sides, and the first match in
    ''' list order wins.
    ''' </summary>
    Public ReadOnly Property ItemWithActivityID(ByVal pActivityIDkey As String) As cTask
        Get
            For Each lTask As cTask In mTaskList
                If lTask.ActivityID.ToUpper() = pActivityIDkey.ToUpper() Then Return lTask
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Compares names exactly, including case, and returns the first match in list order.
    ''' </summary>
    Public ReadOnly Property ItemWithName(ByVal pName As String) As cTask
        Get
            For Each lTask As cTask In mTaskList
                If lTask.Name = pName Then Return lTask
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Looks the ID up in the mTasks dictionary and returns Nothing when it is absent.
    ''' </summary>
    Public ReadOnly Property Item(ByVal pIDKey As Long) As cTask
        Get
            Dim lTask As cTask = Nothing
            If mTasks.TryGetValue(pIDKey, lTask) Then
                Return lTask
            Else
                Return Nothing
            End If
        End Get
    End Property
#End Region

#Region " Sets/Gets "
    ''' <summary>
    ''' Holds the last value GetUniqueID produced in this collection, and it changes only when that
    ''' method runs.
    ''' </summary>
    Public ReadOnly Property MaxID() As Long
        Get
            Return mMaxID
        End Get
    End Property

    ''' <summary>
    ''' Every task must be completed for this to be True, and an empty collection also yields True.
    ''' The result is also stored in mComplete.
    ''' </summary>
    Public ReadOnly Property Completed() As Boolean
        Get
            For Each lTask As cTask In mTaskList
                If Not lTask.Completed Then
                    mComplete = False
                    Return False
                End If
            Next
            mComplete = True
            Return True
        End Get
    End Property

    Public ReadOnly Property TaskList() As IList(Of cTask)
        Get
            ' Returns the list object itself, so callers that modify it change this collection's
            ' order directly.
            Return mTaskList
        End Get
    End Property

    Public ReadOnly Property TasksByOutline() As SortedList(Of String, cTask)
        Get
            Return mTasksByOutline
        End Get
    End Property

    Public ReadOnly Property TaskOutlineList() As IList(Of cTask)
        Get
            Return mTaskOutlineList
        End Get
    End Property

    Public ReadOnly Property TaskStartDateList() As IList(Of cTask)
        Get
            Return mTaskStartDateList
        End Get
    End Property

    Public ReadOnly Property TaskFinishDateList() As IList(Of cTask)
        Get
            Return mTaskFinishDateList
        End Get
    End Property

    Public WriteOnly Property Drawn() As Boolean
        Set(ByVal value As Boolean)
            ' Setting the value pushes it onto every task, and there is nothing to read back.
            For Each lTask As cTask In mTaskList
                lTask.Drawn = value
            Next
        End Set
    End Property
#End Region

#Region " Spans "
    ''' <summary>
    ''' Returns the earliest Start that is not DateTime.MinValue. For example, starts of MinValue,
    ''' day 5 and day 3 give day 3. With no usable start, the result stays DateTime.MaxValue. The
    ''' result is cached in mSpanStart.
    ''' </summary>
    Public ReadOnly Property SpanStart() As DateTime
        Get
            mSpanStart = DateTime.MaxValue
            Dim lStart As DateTime
            For Each lTask As cTask In mTaskList
                lStart = lTask.Start
                If mSpanStart > lStart Then
                    If lStart <> DateTime.MinValue Then mSpanStart = lStart
                End If
            Next
            Return mSpanStart
        End Get
    End Property

    Public ReadOnly Property SpanStartDay() As cCalendarDay
        Get
            ' Recomputes only when the cache still holds a sentinel, and otherwise reuses the
            ' value from the last SpanStart read.
            If mSpanStart = DateTime.MaxValue Then mSpanStart = SpanStart
            If mSpanStart = DateTime.MinValue Then mSpanStart = SpanStart
            Return mProject.ProjSpan.Item(mSpanStart)
        End Get
    End Property

    Public ReadOnly Property SpanEnd() As DateTime
        Get
            mSpanEnd = DateTime.MinValue
            For Each lTask As cTask In mTaskList
                ' A MinValue finish never beats the initial MinValue, so tasks without a finish do
                ' not affect the result, and an empty collection returns MinValue.
                If mSpanEnd < lTask.Finish Then mSpanEnd = lTask.Finish
            Next
            Return mSpanEnd
        End Get
    End Property

    Public ReadOnly Property SpanEndDay() As cCalendarDay
        Get
            ' Reuses the cached end from the last SpanEnd read unless that cache still holds
            ' MinValue.
            If mSpanEnd = DateTime.MinValue Then mSpanEnd = SpanEnd
            Return mProject.ProjSpan.Item(mSpanEnd)
        End Get
    End Property
#End Region

#End Region 'Properties

End Class
