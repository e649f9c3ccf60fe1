' Searches a project's activities by up to six activity search codes and marks the matches on the
' project chart. The constructor fills six combo boxes, each with a "Not Used" entry followed by
' the project's codes. btnSearch_Click turns each box into an ID, using 0 when the box is unused.
' FindActivitiesWithSearchCodes then picks one of three matching functions from the radio buttons
' and merges the results into, or removes them from, the project's current search-selected set.
' That set is flagged, handed to the chart as its selection, counted in lblFound, and optionally
' shown in a task table. The two hide check boxes and the project's two hide flags are kept in
' step from several form events, and each check box change resets the chart's selections and
' redraws it.
Imports System.Windows.Forms

Public Class frmSearchActivitiesByCode
    Private mProject As cDalreliaProject
    Private mChart As frmChart
    ''' <summary>
    ''' Pool of tasks that the matching functions scan. It is supplied by the caller and is only
    ''' read here.
    ''' </summary>
    Private mTasksToSearch As colTasks
    ''' <summary>
    ''' Starts as the caller's set and is replaced by the loaded search selection in
    ''' btnLoadSearchSelection_Click.
    ''' </summary>
    Private mSelectedTasks As colTasks
    Private mActivityCodes As colActivityCodes
    ''' <summary>
    ''' Code objects chosen in the six boxes, captured on each search. Nothing means the box was on
    ''' "Not Used" or had no selection. LoadSearchCodes reads these to decide whether to select the
    ''' placeholder.
    ''' </summary>
    Private TaskSearchCode1 As cActivitySearchCode
    Private TaskSearchCode2 As cActivitySearchCode
    Private TaskSearchCode3 As cActivitySearchCode
    Private TaskSearchCode4 As cActivitySearchCode
    Private TaskSearchCode5 As cActivitySearchCode
    Private TaskSearchCode6 As cActivitySearchCode
    ''' <summary>
    ''' IDs passed to the matching functions, where 0 marks an unused filter. In the sequence and
    ''' any-sequence modes a 0 filter is skipped. In containing mode it simply never equals an empty
    ''' task slot, because those are read as -1.
    ''' </summary>
    Private TaskSearchCode1ID As Integer
    Private TaskSearchCode2ID As Integer
    Private TaskSearchCode3ID As Integer
    Private TaskSearchCode4ID As Integer
    Private TaskSearchCode5ID As Integer
    Private TaskSearchCode6ID As Integer

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTasksToSearch As colTasks, ByVal pSelectedTasks As colTasks)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' mProject must be assigned before LoadSearchCodes runs, because that method reads the
        ' project's code list.
        mProject = pProject
        mChart = pProject.ProjChart
        mTasksToSearch = pTasksToSearch
        mSelectedTasks = pSelectedTasks
        ' The dialog defaults to adding matches using the containing test. The result label stays
        ' hidden until a search produces a count.
        rbnSelectActivities.Checked = True
        rbnContaining.Checked = True
        lblFound.Visible = False
        LoadSearchCodes()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor
        ' The chart's current selection is cleared before the boxes are read, so the chart shows
        ' only the set built by this search.
        mChart.ResetSelections()

        ' Index 0 is the "Not Used" placeholder and -1 means nothing is selected, so SelectedIndex
        ' < 1 maps both cases to ID 0. Any higher index holds a cActivitySearchCode added by
        ' LoadSearchCodes. The same rule is applied to all six boxes.
        If cboSearchCode1.SelectedIndex < 1 Then
            TaskSearchCode1 = Nothing
            TaskSearchCode1ID = 0
        Else
            TaskSearchCode1 = cboSearchCode1.SelectedItem
            TaskSearchCode1ID = TaskSearchCode1.ID
        End If

        If cboSearchCode2.SelectedIndex < 1 Then
            TaskSearchCode2 = Nothing
            TaskSearchCode2ID = 0
        Else
            TaskSearchCode2 = cboSearchCode2.SelectedItem
            TaskSearchCode2ID = TaskSearchCode2.ID
        End If

        If cboSearchCode3.SelectedIndex < 1 Then
            TaskSearchCode3 = Nothing
            TaskSearchCode3ID = 0
        Else
            TaskSearchCode3 = cboSearchCode3.SelectedItem
            TaskSearchCode3ID = TaskSearchCode3.ID
        End If

        If cboSearchCode4.SelectedIndex < 1 Then
            TaskSearchCode4 = Nothing
            TaskSearchCode4ID = 0
        Else
            TaskSearchCode4 = cboSearchCode4.SelectedItem
            TaskSearchCode4ID = TaskSearchCode4.ID
        End If

        If cboSearchCode5.SelectedIndex < 1 Then
            TaskSearchCode5 = Nothing
            TaskSearchCode5ID = 0
        Else
            TaskSearchCode5 = cboSearchCode5.SelectedItem
            TaskSearchCode5ID = TaskSearchCode5.ID
        End If

        If cboSearchCode6.SelectedIndex < 1 Then
            TaskSearchCode6 = Nothing
            TaskSearchCode6ID = 0
        Else
            TaskSearchCode6 = cboSearchCode6.SelectedItem
            TaskSearchCode6ID = TaskSearchCode6.ID
        End If

        ' The search runs under the wait cursor, and the chart is redrawn afterwards so the new
        ' flags appear.
        FindActivitiesWithSearchCodes()
        Me.Cursor = Cursors.Default
        Call mChart.pbxChartRefresh()
    End Sub

    Public Sub FindActivitiesWithSearchCodes()
        ' The search starts from the tasks already flagged as search-selected, so successive
        ' searches build up the set (or whittle it down in deselect mode) rather than replace it.
        Dim theTasksSearchSelected As colTasks = mProject.Tasks.SearchSelected()
        Dim pTasks As colTasks = Nothing
        ' In-sequence and any-sequence are chosen explicitly. Any other radio state falls through
        ' to the containing test.
        If rbnInSequence.Checked Then
            pTasks = ActivitiesWithSearchCodeSequence(TaskSearchCode1ID, TaskSearchCode2ID, TaskSearchCode3ID, TaskSearchCode4ID, TaskSearchCode5ID, TaskSearchCode6ID)
        ElseIf rbnAnySequence.Checked Then
            pTasks = ActivitiesWithSearchCodeAnySequence(TaskSearchCode1ID, TaskSearchCode2ID, TaskSearchCode3ID, TaskSearchCode4ID, TaskSearchCode5ID, TaskSearchCode6ID)
        Else
            pTasks = ActivitiesWithSearchCodeContaining(TaskSearchCode1ID, TaskSearchCode2ID, TaskSearchCode3ID, TaskSearchCode4ID, TaskSearchCode5ID, TaskSearchCode6ID)
        End If
        lblFound.Visible = True
        If Not pTasks Is Nothing Then
            ' In deselect mode, the matched tasks have their flags cleared and are taken out of
            ' the set. In select mode they are added to it.
            If rbnDeSelectActivities.Checked Then
                pTasks.SetSearchAndSelected = False
                theTasksSearchSelected.RemoveCollection(pTasks)
            Else
                theTasksSearchSelected.AddCollection(pTasks, False)
            End If

            ' The whole resulting set is re-flagged and becomes the chart's selection. Example:
            ' the set holds A, B and C, and a deselect search finds B. B is cleared and removed, A
            ' and C are flagged again, and the label reads "2 Activities Found".
            theTasksSearchSelected.SetSearchAndSelected = True
            mChart.SelectedTasks = theTasksSearchSelected
            lblFound.Text = theTasksSearchSelected.Count & " Activities Found"
            ' The table is built from the combined set, not only from this search's matches.
            If rbnCreateActivityTable.Checked Then
                Me.Cursor = Cursors.WaitCursor
                Dim TaskTable As New frmTableTasks(mProject, theTasksSearchSelected)
                TaskTable.Show()
                Me.Cursor = Cursors.Default
            End If
        Else
            lblFound.Text = "0 Activities Found"
        End If
    End Sub

    ''' <summary>
    ''' Positional match: filter N is compared only with the task's slot N. An empty task slot reads
    ''' as 0, so it fails any chosen filter, while a 0 filter passes any slot. Example: with filters
    ''' (5,0,7,0,0,0), a task with slot1=5 and slot3=7 matches whatever its other slots hold. A task
    ''' with slot1=7 and slot3=5 fails at the first test. If all filters are 0, every task in the
    ''' pool matches.
    ''' </summary>
    Public Function ActivitiesWithSearchCodeSequence(ByVal pCode1ID As Integer, ByVal pCode2ID As Integer, ByVal pCode3ID As Integer, ByVal pCode4ID As Integer, _
        ByVal pCode5ID As Integer, ByVal pCode6ID As Integer) As colTasks
        Dim pTasks As New colTasks(mProject)
        For Each loopTask As cTask In mTasksToSearch.TaskList
            Dim pTask As cTask = loopTask
            Dim pCode1, pCode2, pCode3, pCode4, pCode5, pCode6 As Integer
            If pTask.TaskSearchCode1 Is Nothing Then
                pCode1 = 0
            Else : pCode1 = pTask.TaskSearchCode1.ID
            End If
            If pTask.TaskSearchCode2 Is Nothing Then
                pCode2 = 0
            Else : pCode2 = pTask.TaskSearchCode2.ID
            End If
            If pTask.TaskSearchCode3 Is Nothing Then
                pCode3 = 0
            Else : pCode3 = pTask.TaskSearchCode3.ID
            End If
            If pTask.TaskSearchCode4 Is Nothing Then
                pCode4 = 0
            Else : pCode4 = pTask.TaskSearchCode4.ID
            End If
            If pTask.TaskSearchCode5 Is Nothing Then
                pCode5 = 0
            Else : pCode5 = pTask.TaskSearchCode5.ID
            End If
            If pTask.TaskSearchCode6 Is Nothing Then
                pCode6 = 0
            Else : pCode6 = pTask.TaskSearchCode6.ID
            End If
            If pCode1 = pCode1ID Or pCode1ID = 0 Then
                If pCode2 = pCode2ID Or pCode2ID = 0 Then
                    If pCode3 = pCode3ID Or pCode3ID = 0 Then
                        If pCode4 = pCode4ID Or pCode4ID = 0 Then
                            If pCode5 = pCode5ID Or pCode5ID = 0 Then
                                If pCode6 = pCode6ID Or pCode6ID = 0 Then
                                    pTasks.Add(loopTask, False)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
        Return pTasks
    End Function

    ''' <summary>
    ''' Order-free match: each chosen filter must equal one of the task's first three slots. Slots 4
    ''' to 6 are read but are never compared. Empty slots read as -1. Example: filters (5,7,0,0,0,0)
    ''' match task slots (7,-1,5,…). Task slots (5,-1,-1,7,…) fail, because 7 sits only in slot 4.
    ''' If the same ID is chosen in two boxes, one slot satisfies both. If every filter is unused,
    ''' every task matches.
    ''' </summary>
    Public Function ActivitiesWithSearchCodeAnySequence(ByVal pCode1ID As Integer, ByVal pCode2ID As Integer, ByVal pCode3ID As Integer, ByVal pCode4ID As Integer, _
        ByVal pCode5ID As Integer, ByVal pCode6ID As Integer) As colTasks
        Dim pTasks As New colTasks(mProject)
        For Each loopTask As cTask In mTasksToSearch.TaskList
            Dim pTask As cTask = loopTask
            Dim pCode1, pCode2, pCode3, pCode4, pCode5, pCode6 As Integer
            If pTask.TaskSearchCode1 Is Nothing Then
                pCode1 = -1
            Else : pCode1 = pTask.TaskSearchCode1.ID
            End If
            If pTask.TaskSearchCode2 Is Nothing Then
                pCode2 = -1
            Else : pCode2 = pTask.TaskSearchCode2.ID
            End If
            If pTask.TaskSearchCode3 Is Nothing Then
                pCode3 = -1
            Else : pCode3 = pTask.TaskSearchCode3.ID
            End If
            If pTask.TaskSearchCode4 Is Nothing Then
                pCode4 = -1
            Else : pCode4 = pTask.TaskSearchCode4.ID
            End If
            If pTask.TaskSearchCode5 Is Nothing Then
                pCode5 = -1
            Else : pCode5 = pTask.TaskSearchCode5.ID
            End If
            If pTask.TaskSearchCode6 Is Nothing Then
                pCode6 = -1
            Else : pCode6 = pTask.TaskSearchCode6.ID
            End If
            ' Each level tests one filter against slots 1 to 3. A filter ID of 0 short-circuits
            ' that level to true.
            If pCode1 = pCode1ID Or pCode2 = pCode1ID Or pCode3 = pCode1ID Or pCode1ID = 0 Then
                If pCode1 = pCode2ID Or pCode2 = pCode2ID Or pCode3 = pCode2ID Or pCode2ID = 0 Then
                    If pCode1 = pCode3ID Or pCode2 = pCode3ID Or pCode3 = pCode3ID Or pCode3ID = 0 Then
                        If pCode1 = pCode4ID Or pCode2 = pCode4ID Or pCode3 = pCode4ID Or pCode4ID = 0 Then
                            If pCode1 = pCode5ID Or pCode2 = pCode5ID Or pCode3 = pCode5ID Or pCode5ID = 0 Then
                                If pCode1 = pCode6ID Or pCode2 = pCode6ID Or pCode3 = pCode6ID Or pCode6ID = 0 Then
                                    pTasks.Add(loopTask, False)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next
        Return pTasks
    End Function

    ''' <summary>
    ''' Any-to-any match: a task is added when any of its six slot IDs equals any of the six filter
    ''' IDs. Empty slots are -1, so they never equal an unused filter's 0. Example: with filters
    ''' (5,0,0,0,0,0), task slots (-1,-1,5,-1,-1,-1) match through slot 3.
    ''' </summary>
    Public Function ActivitiesWithSearchCodeContaining(ByVal pCode1ID As Integer, ByVal pCode2ID As Integer, ByVal pCode3ID As Integer, ByVal pCode4ID As Integer, _
        ByVal pCode5ID As Integer, ByVal pCode6ID As Integer) As colTasks
        Dim pTasks As New colTasks(mProject)
        Dim pCode1, pCode2, pCode3, pCode4, pCode5, pCode6 As Integer
        For Each loopTask As cTask In mTasksToSearch.TaskList
            Dim pTask As cTask = loopTask
            If pTask.TaskSearchCode1 Is Nothing Then
                pCode1 = -1
            Else
                pCode1 = pTask.TaskSearchCode1.ID
            End If
            If pTask.TaskSearchCode2 Is Nothing Then
                pCode2 = -1
            Else
                pCode2 = pTask.TaskSearchCode2.ID
            End If
            If pTask.TaskSearchCode3 Is Nothing Then
                pCode3 = -1
            Else
                pCode3 = pTask.TaskSearchCode3.ID
            End If
            If pTask.TaskSearchCode4 Is Nothing Then
                pCode4 = -1
            Else
                pCode4 = pTask.TaskSearchCode4.ID
            End If
            If pTask.TaskSearchCode5 Is Nothing Then
                pCode5 = -1
            Else
                pCode5 = pTask.TaskSearchCode5.ID
            End If
            If pTask.TaskSearchCode6 Is Nothing Then
                pCode6 = -1
            Else
                pCode6 = pTask.TaskSearchCode6.ID
            End If
            ' The ElseIf chain stops at the first slot that matches, so a task is added at most
            ' once even if several slots match.
            If pCode1 = pCode1ID Or pCode1 = pCode2ID Or pCode1 = pCode3ID Or pCode1 = pCode4ID Or pCode1 = pCode5ID Or pCode1 = pCode6ID Then
                pTasks.Add(loopTask, False)
            ElseIf pCode2 = pCode1ID Or pCode2 = pCode2ID Or pCode2 = pCode3ID Or pCode2 = pCode4ID Or pCode2 = pCode5ID Or pCode2 = pCode6ID Then
                pTasks.Add(loopTask, False)
            ElseIf pCode3 = pCode1ID Or pCode3 = pCode2ID Or pCode3 = pCode3ID Or pCode3 = pCode4ID Or pCode3 = pCode5ID Or pCode3 = pCode6ID Then
                pTasks.Add(loopTask, False)
            ElseIf pCode4 = pCode1ID Or pCode4 = pCode2ID Or pCode4 = pCode3ID Or pCode4 = pCode4ID Or pCode4 = pCode5ID Or pCode4 = pCode6ID Then
                pTasks.Add(loopTask, False)
            ElseIf pCode5 = pCode1ID Or pCode5 = pCode2ID Or pCode5 = pCode3ID Or pCode5 = pCode4ID Or pCode5 = pCode5ID Or pCode5 = pCode6ID Then
                pTasks.Add(loopTask, False)
            ElseIf pCode6 = pCode1ID Or pCode6 = pCode2ID Or pCode6 = pCode3ID Or pCode6 = pCode4ID Or pCode6 = pCode5ID Or pCode6 = pCode6ID Then
                pTasks.Add(loopTask, False)
            End If
        Next
        Return pTasks
    End Function

    ''' <summary>
    ''' Looks up a single code by slot position. Position 0 searches all six slots, adding a task
    ''' once at its first matching slot. Positions 1 to 6 check only that slot. Any other position
    ''' returns an empty collection. A Nothing code returns Nothing rather than an empty collection,
    ''' so callers must check for it. Empty slots read as 0 here.
    ''' </summary>
    Public Function ActivitiesWithSearchCode(ByVal pCode As cActivitySearchCode, ByVal pSearchCodePosition As Integer) As colTasks
        If pCode Is Nothing Then
            Return Nothing
        End If
        Dim pTasks As New colTasks(mProject)
        Dim pCodeID As Integer = pCode.ID
        Dim pCode1, pCode2, pCode3, pCode4, pCode5, pCode6 As Integer
        For Each loopTask As cTask In mTasksToSearch.TaskList
            Dim pTask As cTask = loopTask
            If pTask.TaskSearchCode1 Is Nothing Then
                pCode1 = 0
            Else : pCode1 = pTask.TaskSearchCode1.ID
            End If
            If pTask.TaskSearchCode2 Is Nothing Then
                pCode2 = 0
            Else : pCode2 = pTask.TaskSearchCode2.ID
            End If
            If pTask.TaskSearchCode3 Is Nothing Then
                pCode3 = 0
            Else : pCode3 = pTask.TaskSearchCode3.ID
            End If
            If pTask.TaskSearchCode4 Is Nothing Then
                pCode4 = 0
            Else : pCode4 = pTask.TaskSearchCode4.ID
            End If
            If pTask.TaskSearchCode5 Is Nothing Then
                pCode5 = 0
            Else : pCode5 = pTask.TaskSearchCode5.ID
            End If
            If pTask.TaskSearchCode6 Is Nothing Then
                pCode6 = 0
            Else : pCode6 = pTask.TaskSearchCode6.ID
            End If
            ' Example: a code with ID 9, at position 3, selects only tasks whose third slot holds
            ' code 9. At position 0, a task with 9 in its fifth slot is also selected.
            Select Case pSearchCodePosition
                Case 0
                    If pCode1 = pCodeID Then
                        pTasks.Add(loopTask, False)
                    ElseIf pCode2 = pCodeID Then
                        pTasks.Add(loopTask, False)
                    ElseIf pCode3 = pCodeID Then
                        pTasks.Add(loopTask, False)
                    ElseIf pCode4 = pCodeID Then
                        pTasks.Add(loopTask, False)
                    ElseIf pCode5 = pCodeID Then
                        pTasks.Add(loopTask, False)
                    ElseIf pCode6 = pCodeID Then
                        pTasks.Add(loopTask, False)
                    End If
                Case 1
                    If pCode1 = pCodeID Then
                        pTasks.Add(loopTask, False)
                    End If
                Case 2
                    If pCode2 = pCodeID Then
                        pTasks.Add(loopTask, False)
                    End If
                Case 3
                    If pCode3 = pCodeID Then
                        pTasks.Add(loopTask, False)
                    End If
                Case 4
                    If pCode4 = pCodeID Then
                        pTasks.Add(loopTask, False)
                    End If
                Case 5
                    If pCode5 = pCodeID Then
                        pTasks.Add(loopTask, False)
                    End If
                Case 6
                    If pCode6 = pCodeID Then
                        pTasks.Add(loopTask, False)
                    End If
            End Select
        Next
        Return pTasks
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills all six boxes in the same way from the project's code list. "Not Used" is inserted
    ''' first at index 0, and btnSearch_Click relies on that position. BeginUpdate and EndUpdate
    ''' suppress redrawing while the items are added.
    ''' </summary>
    Private Sub LoadSearchCodes()
        mActivityCodes = mProject.ActivityCodes
        cboSearchCode1.BeginUpdate()
        cboSearchCode1.Items.Clear()
        cboSearchCode1.Items.Add("Not Used")
        For Each loopCode As cActivitySearchCode In mActivityCodes.ActivityCodeList
            cboSearchCode1.Items.Add(loopCode)
        Next
        ' The fields are Nothing when this runs from the constructor, so each box starts on the
        ' placeholder. If a field were set, Items.Clear would leave that box with no selection,
        ' which btnSearch_Click also reads as unused.
        If TaskSearchCode1 Is Nothing Then
            cboSearchCode1.SelectedIndex = 0
        End If
        cboSearchCode1.EndUpdate()
        cboSearchCode1.Refresh()

        cboSearchCode2.BeginUpdate()
        cboSearchCode2.Items.Clear()
        cboSearchCode2.Items.Add("Not Used")
        For Each loopCode As cActivitySearchCode In mActivityCodes.ActivityCodeList
            cboSearchCode2.Items.Add(loopCode)
        Next
        If TaskSearchCode2 Is Nothing Then
            cboSearchCode2.SelectedIndex = 0
        End If
        cboSearchCode2.EndUpdate()
        cboSearchCode2.Refresh()

        cboSearchCode3.BeginUpdate()
        cboSearchCode3.Items.Clear()
        cboSearchCode3.Items.Add("Not Used")
        For Each loopCode As cActivitySearchCode In mActivityCodes.ActivityCodeList
            cboSearchCode3.Items.Add(loopCode)
        Next
        If TaskSearchCode3 Is Nothing Then
            cboSearchCode3.SelectedIndex = 0
        End If
        cboSearchCode3.EndUpdate()
        cboSearchCode3.Refresh()

        cboSearchCode4.BeginUpdate()
        cboSearchCode4.Items.Clear()
        cboSearchCode4.Items.Add("Not Used")
        For Each loopCode As cActivitySearchCode In mActivityCodes.ActivityCodeList
            cboSearchCode4.Items.Add(loopCode)
        Next
        If TaskSearchCode4 Is Nothing Then
            cboSearchCode4.SelectedIndex = 0
        End If
        cboSearchCode4.EndUpdate()
        cboSearchCode4.Refresh()

        cboSearchCode5.BeginUpdate()
        cboSearchCode5.Items.Clear()
        cboSearchCode5.Items.Add("Not Used")
        For Each loopCode As cActivitySearchCode In mActivityCodes.ActivityCodeList
            cboSearchCode5.Items.Add(loopCode)
        Next
        If TaskSearchCode5 Is Nothing Then
            cboSearchCode5.SelectedIndex = 0
        End If
        cboSearchCode5.EndUpdate()
        cboSearchCode5.Refresh()

        cboSearchCode6.BeginUpdate()
        cboSearchCode6.Items.Clear()
        cboSearchCode6.Items.Add("Not Used")
        For Each loopCode As cActivitySearchCode In mActivityCodes.ActivityCodeList
            cboSearchCode6.Items.Add(loopCode)
        Next
        If TaskSearchCode6 Is Nothing Then
            cboSearchCode6.SelectedIndex = 0
        End If
        cboSearchCode6.EndUpdate()
        cboSearchCode6.Refresh()
    End Sub
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Persists the dialog's settings. This pairs with LoadDialogSettingsFromFile in the Load
        ' handler.
        SaveDialogSettingsToFile(Me)
    End Sub
    ''' <summary>
    ''' Syncs the two check boxes from the project's hide flags whenever the form gains focus, is
    ''' entered, is activated or is hovered. If both flags are true, the selected flag wins and the
    ''' unselected flag is cleared. Assigning a Checked value that differs from the current one
    ''' fires the CheckedChanged handlers below, which reset the chart's selections and redraw it.
    ''' </summary>
    Private Sub frmSearchActivitiesByCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus, Me.Enter, Me.Activated, Me.MouseEnter
        If mProject.mDisplayHideTaskSearchSelected Then
            chkHideAllSelected.Checked = True
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideTaskSearchUnSelected = False
        ElseIf mProject.mDisplayHideTaskSearchUnSelected Then
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = True
        Else
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = False
        End If
    End Sub
    Private Sub frmSearchActivitiesByCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the form on the main form's midpoint. Example: with the main form at Top 100 and
        ' Height 800, and this form's Height 300, Top becomes 100 + 400 - 150 = 350. CInt rounds
        ' the halves.
        Me.Top = CInt(MainModule.ofMain.Top + MainModule.ofMain.Height / 2 - Me.Height / 2)
        Me.Left = CInt(MainModule.ofMain.Left + MainModule.ofMain.Width / 2 - Me.Width / 2)
        Me.Text = "P:" & mProject.ID.ToString & "-Search Activities by Code"
        ' Same sync as the focus handler, done once before the saved settings are applied.
        If mProject.mDisplayHideTaskSearchSelected Then
            chkHideAllSelected.Checked = True
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideTaskSearchUnSelected = False
        ElseIf mProject.mDisplayHideTaskSearchUnSelected Then
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = True
        Else
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = False
        End If
        ' Saved settings are applied after centring, so any position they restore takes
        ' precedence. The pushpin image is chosen afterwards, so it matches whatever TopMost value
        ' is in force at that point.
        LoadDialogSettingsFromFile(Me, True, False, True)
        If TopMost Then
            btnTopmost.Image = My.Resources.PushpinHS2
        Else
            btnTopmost.Image = My.Resources.PushpinHS1
        End If
    End Sub
    Private Sub cboSearchCode1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearchCode1.SelectedIndexChanged, cboSearchCode3.SelectedIndexChanged, cboSearchCode2.SelectedIndexChanged, _
                        cboSearchCode6.SelectedIndexChanged, cboSearchCode5.SelectedIndexChanged, cboSearchCode4.SelectedIndexChanged
        ' Any change in a code box hides the now-stale count until the next search.
        lblFound.Visible = False
    End Sub
    Private Sub rbnInSequence_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnInSequence.Click, rbnContaining.Click, rbnDeSelectActivities.Click, _
            rbnAnySequence.Click, rbnSelectActivities.Click, rbnCreateActivityTable.Click
        ' This handler is wired to Click rather than CheckedChanged. Changing the mode hides the
        ' stale count for the same reason as above.
        lblFound.Visible = False
    End Sub
    Private Sub btnClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSelected.Click
        ' Clears the chart's selection and also the search and plain selection flags on every
        ' project task. The label text is updated, but its visibility is left as it was.
        mChart.ResetSelections()
        mProject.Tasks.SetSearchSelected = False
        mProject.Tasks.SetSelected = False
        lblFound.Text = "0 Activities Selected"
        mChart.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' The two hide boxes are mutually exclusive. Checking this one unchecks the other, whose
    ''' handler then clears its own flag as well. The flags are also set directly here so that both
    ''' end in a consistent state. Every change resets the chart's selections and redraws it.
    ''' </summary>
    Private Sub chkHideAllSelected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHideAllSelected.CheckedChanged
        If chkHideAllSelected.Checked Then
            Me.chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideTaskSearchSelected = True
            mProject.mDisplayHideTaskSearchUnSelected = False
        Else
            mProject.mDisplayHideTaskSearchSelected = False
        End If
        mChart.ResetSelections()
        mChart.pbxChartRefresh()
    End Sub

    Private Sub chkHideAllUnSelected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHideAllUnSelected.CheckedChanged
        ' Mirror of the handler above, with the roles of the two boxes and the two flags swapped.
        If chkHideAllUnSelected.Checked Then
            Me.chkHideAllSelected.Checked = False
            mProject.mDisplayHideTaskSearchSelected = False
            mProject.mDisplayHideTaskSearchUnSelected = True
        Else
            mProject.mDisplayHideTaskSearchUnSelected = False
        End If
        mChart.ResetSelections()
        mChart.pbxChartRefresh()
    End Sub

    Private Sub btnSaveSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSearchSelection.Click
        ' Writes the search flags of all project tasks to file.
        SaveSearchSelectionsToFile(mProject.Tasks)
    End Sub

    Private Sub btnLoadSearchSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadSearchSelection.Click
        ' After the flags are loaded from file, the search-selected tasks are collected, marked as
        ' plain-selected too, and kept in mSelectedTasks. The chart's selection is reset before
        ' this and redrawn afterwards.
        LoadSearchSelectionFile(mProject.Tasks)
        Dim pSelected As New colTasks(mProject)
        mChart.ResetSelections()
        pSelected = mProject.Tasks.SearchSelected()
        pSelected.SetSelected = True
        mSelectedTasks = pSelected
        mChart.pbxChartRefresh()
    End Sub

    Private Sub frmSearchActivitiesByCode_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Repaints run the same flag-to-check-box sync as the focus and Load handlers, so the
        ' boxes are brought back into line with the project's flags on every paint.
        If mProject.mDisplayHideTaskSearchSelected Then
            chkHideAllSelected.Checked = True
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideTaskSearchUnSelected = False
        ElseIf mProject.mDisplayHideTaskSearchUnSelected Then
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = True
        Else
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = False
        End If
    End Sub
    Private Sub btnTopmost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopmost.Click
        ' Toggles whether the dialog stays on top. PushpinHS2 marks the on state and PushpinHS1
        ' the off state, matching the choice made in the Load handler.
        If TopMost = True Then
            TopMost = False
            btnTopmost.Image = My.Resources.PushpinHS1
        Else
            TopMost = True
            btnTopmost.Image = My.Resources.PushpinHS2
        End If
    End Sub
End Class
