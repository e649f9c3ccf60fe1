Imports Microsoft.VisualBasic.PowerPacks
Imports System.Math
Imports System.Collections.Generic
Partial Public Class colTasks
    Implements IComparer(Of String)
    ''' <summary>
    ''' mProject, mTaskList and the two date lists are excluded from serialization. After
    ''' deserializing, they stay Nothing until set again.
    ''' </summary>
    ''' <summary>
    ''' These lists are keyed by String, so their order is string order, not date order.
    ''' </summary>
    Public Sub ShadowTasksClose()
        For Each lTask In mTaskList
            lTask.ShadowTask = Nothing
        Next
    End Sub
    ''' <summary>
    ''' This applies to both ordinary tasks and milestones of pClass. Every task it changes is
    ''' flagged with TaskSpanChange.
    ''' </summary>
    Public Sub SetTaskAndMileStoneNamePropertiesToClassDefault(pClass As cProperties)
        If pClass Is Nothing Then Exit Sub
        Dim lTaskNote As cPropertiesTextBox
        lTaskNote = pClass.TaskNameDefault 'used as a template to build a new text box
        For Each lTask In mTaskList
            If lTask.Properties.Equals(pClass) Then 'this task points to the class in the root category collection passed in
                If lTask.Milestone Then
                    lTask.TaskName.PropertiesNote = pClass.MileStoneNameDefault
                Else
                    lTask.TaskName.PropertiesNote = lTaskNote
                End If
                lTask.TaskSpanChange = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Milestones of pClass are left unchanged.
    ''' </summary>
    Public Sub SetTaskNamePropertiesToClassDefault(pClass As cProperties)
        If pClass Is Nothing Then Exit Sub
        Dim lTaskNote As cPropertiesTextBox
        lTaskNote = pClass.TaskNameDefault 'used as a template to build a new text box
        For Each lTask In mTaskList
            If lTask.Properties.Equals(pClass) Then 'this task points to the class in the root category collection passed in
                If Not lTask.Milestone Then
                    lTask.TaskName.PropertiesNote = lTaskNote
                    lTask.TaskSpanChange = True
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Each task takes the default from its own Properties class, not from a passed class.
    ''' </summary>
    Public Sub SetAllTaskNamePropertiesToClassDefault()
        For Each lTask In mTaskList
            If Not lTask.Milestone Then
                lTask.TaskName.PropertiesNote = lTask.Properties.TaskNameDefault
                lTask.TaskSpanChange = True
            End If
        Next
    End Sub
    Public Sub SetAllMileStoneNamePropertiesToClassDefault()
        For Each lTask In mTaskList
            If lTask.Milestone Then
                lTask.TaskName.PropertiesNote = lTask.Properties.MileStoneNameDefault
                lTask.TaskSpanChange = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Only milestones of pClass change. Ordinary tasks keep their name formatting.
    ''' </summary>
    Public Sub SetMilestoneNamePropertiesToClassDefault(pClass As cProperties)
        If pClass Is Nothing Then
            Exit Sub
        End If
        Dim lTaskNote As cPropertiesTextBox
        lTaskNote = pClass.MileStoneNameDefault 'used as a template to build a new text box
        For Each lTask In mTaskList
            If lTask.Milestone Then
                If lTask.Properties.Equals(pClass) Then 'this task points to the class in the root category collection passed in
                    lTask.TaskName.PropertiesNote = lTaskNote
                    lTask.TaskSpanChange = True
                End If
            End If
        Next
    End Sub
    Public Sub ChangeBand(pBand As cBand)
        For Each lTask In mTaskList
            ' Tasks already in a band with the same ID are left alone.
            If lTask.Band.ID <> pBand.ID Then
                lTask.ChangeBand(pBand)
            End If
        Next
    End Sub
    Public Sub ResizeTaskNameTextBoxUsingAutoSize(ByVal Pg As System.Drawing.Graphics, ByVal pChartStartXOffset As Integer, ByVal pChartBoundsPixels As Rectangle, _
                                                  ByVal pYOffset As Integer, ByVal pTaskBarOffsetPixels As Single, ByVal pTaskBarOffsetHalfPixels As Single, _
                                                  ByVal pDisplayNumbers As Boolean, ByVal pDisplayNames As Boolean, ByVal pDisplayIds As Boolean)
        For Each iTask In mTaskList
            iTask.ResizeTaskNameTextBoxUsingAutosize(Pg, pChartStartXOffset, pChartBoundsPixels, pYOffset, pTaskBarOffsetPixels, pTaskBarOffsetHalfPixels, _
                                pDisplayNumbers, pDisplayNames, pDisplayIds)
        Next
    End Sub
    ''' <summary>
    ''' The duration type is applied to every task and each one is flagged with TaskSpanChange.
    ''' </summary>
    Public Sub ChangeDurationType(pDurationType As eDurationType)
        For Each lTask In mTaskList
            lTask.DurationType = pDurationType
            lTask.TaskSpanChange = True
        Next
    End Sub
    Public Sub Undo(pOrigTasks As colTasks)
        For Each lOrig In pOrigTasks.TaskList
            Dim lTask As cTask
            ' The SortedList indexer throws when the ID is absent, so every task in pOrigTasks
            ' must still exist in this collection. The Nothing test only guards a stored Nothing
            ' value.
            lTask = mTasks(lOrig.ID)
            If Not lTask Is Nothing Then
                ' Only the Start and Finish dates are restored. Any other change made since
                ' pOrigTasks was taken stays in place.
                lTask.Start = lOrig.Start
                lTask.Finish = lOrig.Finish
            End If
        Next

    End Sub
    Public Property Project As cDalreliaProject
        Get
            Return mProject
        End Get
        Set(value As cDalreliaProject)
            mProject = value
            ' A task is repointed when it has no project or when its project's globalID differs. A
            ' task whose project already has the same globalID keeps its own reference.
            For Each lTask In mTaskList
                If lTask.Project Is Nothing Then
                    lTask.Project = value
                ElseIf lTask.Project.globalID <> value.globalID Then
                    lTask.Project = value
                End If
            Next
        End Set
    End Property
    Public ReadOnly Property ID As Long
        Get
            Return mID
        End Get
    End Property
    Public Property Name As String
        Get
            Return mName
        End Get
        Set(value As String)
            mName = value
        End Set
    End Property
    Public Sub UpdateMilestoneNameProperties(pPropertiesNote As cPropertiesTextBox)
        For Each lTask In mTaskList
            If lTask.Milestone Then
                lTask.UpdateNameProperties(pPropertiesNote)
            End If
        Next
    End Sub
    Public Sub UpdateMilestoneNameDisplayProperties(pPropertiesNote As cPropertiesTextBox)
        For Each lTask In mTaskList
            If lTask.Milestone Then
                lTask.UpdateNameDisplayProperties(pPropertiesNote)
            End If
        Next
    End Sub
    Public Sub UpdateTaskNameProperties(pPropertiesNote As cPropertiesTextBox)
        For Each lTask In mTaskList
            If Not lTask.Milestone Then
                lTask.UpdateNameProperties(pPropertiesNote)
            End If
        Next
    End Sub
    Public Sub UpdateTaskNameDisplayProperties(pPropertiesNote As cPropertiesTextBox)
        For Each lTask In mTaskList
            If Not lTask.Milestone Then
                lTask.UpdateNameDisplayProperties(pPropertiesNote)
            End If
        Next
    End Sub
    Public Sub ClearProgress()
        For Each lTask In mTaskList
            lTask.ClearProgress()
        Next
    End Sub

    Public Sub ResetClonedFromID()

        For Each lTask In mTaskList
            lTask.ClonedFromID = 0
        Next
    End Sub
    Public Sub TaskNoteRemoveFromChart()
        For Each lTask In mTaskList
        Next
    End Sub
    Public Sub TaskNoteDelete()
        For Each lTask In mTaskList
        Next
    End Sub
    Public Sub Clear()
        'dont use mTaskList.Clear it destroys the reference to the class property that is shared with the cProject class
        'use  mTasks.Clear
        If mTasks.Count > 0 Then
            mTasks.Clear()
            mTasksGUID.Clear()
            mTasksByStartDate.Clear()
            mTasksByFinishDate.Clear()
        End If
        ' The flag is reset even when the collection was already empty.
        mUserRestricted = False
    End Sub
    Public Property ClonedFromID As Long
        Get
            Return mClonedFromID
        End Get
        Set(value As Long)
            mClonedFromID = value
        End Set
    End Property

    ''' <summary>
    ''' The new collection is built on this collection's project, while each task is copied into
    ''' pProject.
    ''' </summary>
    Public Function Copy(pProject As cDalreliaProject, Optional ByVal pBand As cBand = Nothing, Optional pChartRow As cChartRow = Nothing) As colTasks
        Dim lCol As New colTasks(mProject)
        Dim lTask As cTask
        lCol.ClonedFromID = mID
        For Each lOrig In mTaskList
            lTask = lOrig.Copy(pProject, pBand, pChartRow, 0, Nothing)
            ' Copied tasks keep the original IDs.
            lTask.ID = lOrig.ID
            lCol.Add(lTask, False)
        Next
        ' MaxValue as start and MinValue as end mark an empty span, so the first real task date
        ' compared narrows both ends.
        lCol.mSpanStart = New Date(DateTime.MaxValue.Ticks)
        lCol.mSpanEnd = New Date(DateTime.MinValue.Ticks)
        Return lCol
    End Function
    ''' <summary>used only by cut and paste, does not set cloned id on the collectuin. this is set on the tasks the user actually selects to copy.</summary>
    ''' <param name="pProject"></param>
    ''' <param name="pBand"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Clone(pProject As cDalreliaProject, Optional ByVal pBand As cBand = Nothing, Optional pChartRow As cChartRow = Nothing) As colTasks
        ' The new collection is built on this collection's project, while each task is cloned into
        ' pProject.
        Dim lCol As New colTasks(mProject)
        Dim lTask As cTask
        Dim lCount As Integer = 0
        lCol.ClonedFromID = mID
        For Each lOrig In mTaskList
            lTask = lOrig.Clone(pProject, pBand, pChartRow, 0)
            ' The copy keeps the original ID, and lCol.ClonedFromID records this collection's ID.
            lTask.ID = lOrig.ID 'copying retains the id in this way, new tasks are assigned an id when they are added to the project task collection
            lCol.Add(lTask, False)
            lCount = lCount + 1
        Next

        'copy all relavent links for the tasks copied and pasted here also. ONLY DO IF MORE THAN ONE TASK IS BEING COPIED AND PASTED AT ONE TIME.
        If lCol.Count > 1 Then
            mCopiedLinks = mProject.Relationships.CloneToCopiedLinksList(lCol)
            'CONVERT TO COPIED LINKS
        Else
            If Not mCopiedLinks Is Nothing Then
                mCopiedLinks.Clear()
            End If
        End If
        ' MaxValue as start and MinValue as end mark an empty span, so the first real task date
        ' compared narrows both ends.
        lCol.mSpanStart = New Date(DateTime.MaxValue.Ticks)
        lCol.mSpanEnd = New Date(DateTime.MinValue.Ticks)
        Return lCol
    End Function
    Public Sub SaveDuration()
        For Each lTask In mTaskList
            lTask.SaveDuration()
        Next
    End Sub
    ''' <summary>used when working with resource loading for this task</summary>
    Public Function WorkDays() As colDays
        ' The days of all tasks are merged into one collection.
        Dim lCol As New colDays
        For Each lTask In mTaskList
            lCol.AddDays(lTask.WorkDays())
        Next
        Return lCol
    End Function
    Public Function FirstXTask() As cTask
        Dim lStart As Date
        Dim lTask As cTask
        ' Reading item 0 throws on an empty collection, so at least one task is required. On equal
        ' Start dates the task earliest in the list wins, because the test is strict.
        lTask = mTaskList(0)
        lStart = lTask.Start
        FirstXTask = lTask
        For Each lTask In mTaskList
            With lTask
                If .Start < lStart Then
                    FirstXTask = lTask
                    lStart = .Start
                End If
            End With
        Next
    End Function

    Public Function LastXTask() As cTask
        Dim lFinish As Date
        Dim lTask As cTask
        ' Reading item 0 throws on an empty collection, so at least one task is required. On equal
        ' Finish dates the task earliest in the list wins.
        lTask = mTaskList(0)
        lFinish = lTask.Finish
        LastXTask = lTask
        For Each lTask In mTaskList
            With lTask
                If .Finish > lFinish Then
                    LastXTask = lTask
                    lFinish = .Finish
                End If
            End With
        Next
    End Function

    ''' <summary>where x and y is the task first x and y position on the screen</summary>
    Public Function FirstYTask() As cTask
        Dim lRow As Long
        Dim lStart As Date
        Dim lTask As cTask
        ' The lowest ChartRow.ID wins, and Start breaks ties within a row. For example, tasks at
        ' (row 2, day 1), (row 1, day 5) and (row 1, day 3) give the (row 1, day 3) task. An empty
        ' collection throws.
        lTask = mTaskList(0)
        lRow = lTask.ChartRow.ID
        lStart = lTask.Start
        FirstYTask = lTask
        For Each lTask In mTaskList
            With lTask
                If .ChartRow.ID < lRow Then
                    FirstYTask = lTask
                    lRow = .ChartRow.ID
                    lStart = .Start
                ElseIf .ChartRow.ID = lRow Then
                    If .Start < lStart Then
                        FirstYTask = lTask
                        lRow = .ChartRow.ID
                        lStart = .Start
                    End If
                End If
            End With
        Next

    End Function

    Public Function LastYTask() As cTask
        Dim lRow As Long
        Dim lFinish As Date
        Dim lTask As cTask
        ' The highest ChartRow.ID wins, and the later Finish breaks ties within a row. For
        ' example, tasks at (row 1, day 9), (row 3, day 2) and (row 3, day 4) give the (row 3, day
        ' 4) task. An empty collection throws.
        lTask = mTaskList(0)
        lRow = lTask.ChartRow.ID
        lFinish = lTask.Finish
        LastYTask = lTask
        For Each lTask In mTaskList
            With lTask
                If .ChartRow.ID > lRow Then
                    LastYTask = lTask
                    lRow = .ChartRow.ID
                    lFinish = .Finish
                ElseIf .ChartRow.ID = lRow Then
                    If .Finish > lFinish Then
                        LastYTask = lTask
                        lRow = .ChartRow.ID
                        lFinish = .Finish
                    End If
                End If
            End With
        Next
    End Function
    Public Sub DeSelect()
        For Each lTask In mTaskList
            lTask.Selected = False
        Next
    End Sub
    Public Sub TaskNoteHide()
        For Each lTask In mTaskList
        Next
    End Sub
    Public Sub SelectAll()
        For Each lTask In mTaskList
            lTask.Selected = True
        Next
    End Sub
    Public Property Frozen As Boolean
        Get
            Return mFrozen
        End Get
        Set(value As Boolean)
            mFrozen = value
            If mFrozen Then
                Freeze()
            Else
                Thaw()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Each task flips on its own, so tasks can end up mixed. mFrozen is left unchanged.
    ''' </summary>
    Public Sub ToggleFrozen()
        For Each lTask In mTaskList
            If lTask.Frozen Then
                lTask.Frozen = False
            Else
                lTask.Frozen = True
            End If
        Next
    End Sub
    Public Sub Freeze()
        For Each lTask In mTaskList
            lTask.Frozen = True
        Next
    End Sub
    Public Sub Thaw()
        For Each lTask In mTaskList
            lTask.Frozen = False
        Next
    End Sub
    Public Property UserRestricted As Boolean
        Get
            Return mUserRestricted
        End Get
        Set(value As Boolean)
            mUserRestricted = value
            If mUserRestricted Then
                UserRestrict()
            Else
                UserUnRestrict()
            End If
        End Set
    End Property
    Public Sub UserRestrict()
        For Each lTask In mTaskList
            lTask.UserRestricted = True
        Next
    End Sub
    Public Sub UserUnRestrict()
        For Each lTask In mTaskList
            lTask.UserRestricted = False
        Next
    End Sub
    Public Sub AddNotesToProjectCollection()
        With mProject.ChartTextBoxes
            For Each lTask In mTaskList
                .Add(lTask.TaskNotes)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Each note collection is taken out of the project before its text boxes are deleted.
    ''' </summary>
    Public Sub RemoveNotesFromProjectCollectionAndTasks()
        With mProject.ChartTextBoxes
            For Each lTask In mTaskList
                .Remove(lTask.TaskNotes)
                lTask.TaskNotes.DeleteTextBoxes()
            Next
        End With
    End Sub
    ''' <summary>
    ''' The tasks keep their notes, so AddNotesToProjectCollection can add the same notes back
    ''' later.
    ''' </summary>
    Public Sub RemoveNotesFromProjectCollectionOnly()
        With mProject.ChartTextBoxes
            For Each lTask In mTaskList
                .Remove(lTask.TaskNotes)
            Next
        End With
    End Sub

    Public Sub MoveToNewRows(pDeltaRows As Integer)
        For Each lTask In mTaskList
            lTask.MoveToNewRow(pDeltaRows)
        Next
    End Sub
    ''' <summary>
    ''' cut
    ''' In case this sub is called from the Paste special where called from menu set  for frmpasteToDifferentProject.where the user selects the base project to paste to,
    ''' pasteCalendars is an optional parameter to Paste and called from copy.paste withpasteCalendars the base calendar is the one of the tasks calendar unless 
    ''' it does not exist or the calendasr name is noit in the base project in this case teh base project gets properties.datecalendarmain used instead
    ''' </summary>
    ''' <param name="ptoTasks">tasks collection to paste to, always the tasks property of the cut paset copy to bands project</param>
    ''' <param name="pToBand">band to point reference to the task, used to tget the tasks project</param>
    ''' <param name="pToNotes">always the project text notes to paste linked text notes to</param>
    ''' <param name="pPasteCalendars">only used for paste special from frmPatesreToDifferentProject withpaseteCalendars tto copy the tasks to. copy from any project.</param>
    ''' <remarks></remarks>
    Public Function Paste(pPasteToProject As cDalreliaProject, pToTasks As colTasks, pToBand As cBand, pToNotes As colTextBoxes, _
                          Optional ByVal pPasteToCalendars As frmPasteToDifferentProject = Nothing) As colTasks
        Dim lTask As cTask

        'copy tasks notes to to the paste to text notes collection here, links dont need to be copied as these all belong in the same collection of cDalreliaProject.Relationships
        'also add links to the collection of relationship[s here
        Dim lCol As New colTasks(pPasteToProject)
        ' Resources and root categories are copied into the target project before any task, so the
        ' assignment update after the loop can find them there.
        Dim lColResourceClones As colResources = mProject.Resources.CopyResources(pPasteToProject, Nothing, Nothing)
        mProject.ResourceCategories.CopyRootCategories(pPasteToProject)


        For Each lOrig In mTaskList
            'the note is created here
            lTask = lOrig.Copy(pPasteToProject, pToBand, Nothing, 0, pPasteToCalendars)
            ' Tasks for which Copy returns Nothing are skipped. They are added neither to the
            ' target nor to the returned collection.
            If Not lTask Is Nothing Then
                ' The copy gets a new GUID so it is not confused with the source task, which keeps
                ' the old one.
                lTask.gID = Guid.NewGuid
                ' The copy gets new relationship collections, so links added to it do not land in
                ' the original task's lists.
                lTask.CreateNewRelationshipCollections(pPasteToProject)
                pToTasks.Add(lTask, False)
                pToBand.TaskAdd(lTask, False)
                'do not add the copied link here AS THEY NEED TO BE PRESERVED IN RELATIONS AND NOT JUST CLONES FOR OTHER TASKS DURING PASTING
                lCol.Add(lTask, False)
                If lTask.TaskNotes.Count > 0 Then
                    'clear ids to 0 and reset ID, AND GUID as The original task still has the GUID assigned to it originally,  both objects cannot have the same guid in guid as the first object would take ppresedence when we try to resolve it!
                    lTask.TaskNotes.GuidReset()
                    pToNotes.Add(lTask.TaskNotes)
                End If
            End If
        Next
        ' Assignments are re-pointed only after every task is in place in the target project.
        lCol.UpdateResourceAssignmentsAfterPaste(pPasteToProject)
        Return lCol
    End Function
    ''' <summary>
    ''' cut
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AllCopiedLinks() As cCopiedLinksList
        Dim lList As New cCopiedLinksList
        For Each lTask In mTaskList
            If lTask.CopiedLinks.Count > 0 Then
                lList.Add(lTask.CopiedLinks)
            End If
        Next
        Return lList
    End Function
    ''' <summary>
    ''' cut
    ''' </summary>
    ''' <param name="pToLinks">pToLinks always references cDalreliaproject.relationships</param>
    ''' <remarks></remarks>
    Public Sub PasteLinksTo(pToLinks As colRelationships, pCopiedLinks As cCopiedLinksList)
        Dim lLinkNew As cRelationship
        Dim lTaskPred As cTask 'already pasted
        Dim lTaskSucc As cTask 'already pasted
        Dim lListTasksclones As New SortedList(Of Long, cTask)

        For Each lTask In mTaskList
            ' Each pasted task is keyed by its ClonedFromID, so these IDs must be distinct.
            ' SortedList.Add throws on a duplicate key, and this loop is outside the Try below.
            lListTasksclones.Add(lTask.ClonedFromID, lTask)
        Next


        'Creating a link requires a valid clonedFromID for both the Pred and Succ tasks.
        'In teh list the succo id will refeopresent teh original id the link was clones fromn.
        For Each lOrig In pCopiedLinks.LinkList
            'lOrig is the original link to be used to create the cloned link lLinkNew.
            Try

                ' A link is rebuilt only when both its predecessor and successor were pasted.
                ' Links to tasks outside the pasted set are dropped.
                If lListTasksclones.ContainsKey(lOrig.PredID) Then
                    lTaskPred = lListTasksclones(lOrig.PredID)
                    If lListTasksclones.ContainsKey(lOrig.SuccID) Then
                        lTaskSucc = lListTasksclones(lOrig.SuccID)
                        If Not lTaskPred Is Nothing And Not lTaskSucc Is Nothing Then
                            lLinkNew = New cRelationship(lTaskPred, lTaskSucc, lOrig.LinkType, lOrig.LinkLag)
                            With lLinkNew
                                ' The user drag offsets are copied, so the new link keeps the
                                ' routing the original link had on the chart.
                                .UserEndXOffsetInches = lOrig.UserEndXOffsetInches
                                .UserMidPtYOffsetInches = lOrig.UserMidPtYOffsetInches
                                .UserStartXOffsetInches = lOrig.UserStartXOffsetInches
                                .UserXOffsetInches = lOrig.UserXOffsetInches
                                .UserOffsets = lOrig.UserOffsets
                            End With
                            pToLinks.Add(lLinkNew)
                        End If
                    End If
                End If
            Catch e As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' cut
    ''' </summary>
    ''' <param name="pTasks"></param>
    ''' <remarks></remarks>
    Public Sub PasteToTasks(pTasks As colTasks)
        For Each lTask In mTaskList
            lTask.CreateNewRelationshipCollections(mProject)
            ' A task ID of 0 makes the target collection assign a new ID on Add.
            lTask.ID = 0 'force creation of a new tasks ID
            pTasks.Add(lTask, False)
            UpdateResourceAssignmentsAfterPaste(mProject)
        Next
    End Sub
    ''' <summary>
    ''' cut
    ''' </summary>
    ''' <param name="pDeltaRows">Integer: used to offseyt the chartrow.id of the new tasks copied as the ir rows will becompletly different  from the ones they were copied to</param>
    ''' <remarks>teh chartrow object for the new tasks gets assigned in teh copy method of ctask which gets called by the copy method of ctasks.colTasks. not necessary to 
    ''' set their row properties again here. the row property has been calculated from the dely property given for the original task when the copy method in ctask works out
    ''' what row it belongs on ad assigns the new chartrow object to the row object of the new task. cut
    ''' </remarks>
    Public Sub PasteToNewRows(pDeltaRows As Integer, pChartRows As colChartRows)
        For Each lTask In mTaskList
            lTask.PasteToNewRow(pDeltaRows, pChartRows)
        Next
    End Sub
    Public Sub UpdateResourceAssignmentsAfterPaste(pProject As cDalreliaProject)
        For Each lTask In mTaskList
            lTask.ResourceAssignments.UpdateResourceAssignmentsAfterPaste(pProject, lTask)
        Next
    End Sub
    ''' <summary>
    ''' cut
    ''' must occur before links are copied as task reassignments auatomticlly updates all related copied links, 
    ''' in the lResourceAssigned.Collection.add() sub they get reassigned to the new resourceAssigned object if you copy the links first
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RemoveResourceAssignments()
        For Each lTask In mTaskList
            lTask.RemoveResourceAssignments()
        Next
    End Sub
End Class
