''' <summary>
''' Dialog that finds tasks whose ID falls in a From..To range and then adds them to the project's
''' search selection, removes them from it, or opens them in a table. A search reads the project's
''' accumulated SearchSelected collection and clears the chart's selections. It then collects the
''' matches through GetActivitiesWithNumber, which tests each task with NumberInRange, and hands the
''' result to the chart before redrawing it. The two hide check boxes mirror a pair of project
''' flags. They are re-synced on load and on each activation, and their handlers keep the two flags
''' mutually exclusive.
''' </summary>
Public Class frmSearchActivitiesByNumber

    Private mTasksToSearch As colTasks
    Private mSelectedTasks As colTasks
    Private mChart As frmChart
    Private mProject As cDalreliaProject

    ''' <summary>
    ''' Same arguments as the other activity searches (Search > Activities > by Number). The
    ''' activity number is the task ID shown on the bar.
    ''' </summary>
    Public Sub New(ByVal pTasksToSearch As colTasks, ByVal pSelectedTasks As colTasks, ByVal pProject As cDalreliaProject)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        mTasksToSearch = pTasksToSearch
        mSelectedTasks = pSelectedTasks
        mProject = pProject
        ' The chart is taken from the project, so pProject must not be Nothing. Every handler
        ' below resets and redraws this same chart.
        mChart = pProject.ProjChart

        ' The count label stays hidden until a search has run.
        lblFound.Visible = False
    End Sub

    ''' <summary>
    ''' True when pNumber lies in the inclusive range pFrom..pTo. An empty bound is open, so an
    ''' empty From with To = 10 matches 1..10 and both empty match every number; a bound that is
    ''' not a whole number matches nothing. Bounds given in reverse order are swapped.
    ''' </summary>
    Public Shared Function NumberInRange(ByVal pNumber As Long, ByVal pFrom As String, ByVal pTo As String) As Boolean
        ' Open bounds start at the limits of Long, so an empty bound excludes nothing. For
        ' example, From "20" with To empty gives 20..Long.MaxValue.
        Dim lFrom As Long = Long.MinValue
        Dim lTo As Long = Long.MaxValue
        If pFrom.Trim <> "" Then
            If Not Long.TryParse(pFrom.Trim, lFrom) Then Return False
        End If
        If pTo.Trim <> "" Then
            If Not Long.TryParse(pTo.Trim, lTo) Then Return False
        End If
        ' For example, From "10" and To "3" become 3..10, so 5 matches. An empty From stays at
        ' Long.MinValue, so it never triggers the swap.
        If lFrom > lTo Then
            Dim lSwap As Long = lFrom
            lFrom = lTo
            lTo = lSwap
        End If
        Return pNumber >= lFrom And pNumber <= lTo
    End Function

    ''' <summary>
    ''' The tasks of mTasksToSearch whose number lies in the From..To range of the dialog.
    ''' </summary>
    Public Function GetActivitiesWithNumber() As colTasks
        ' Nothing is returned only when no task list was given. When no task matches, the result
        ' is an empty collection.
        If mTasksToSearch Is Nothing Then Return Nothing
        Dim lTargetTasks As New colTasks(mProject)
        For Each lTask As cTask In mTasksToSearch.TaskList
            ' A bound that is not a whole number makes every task fail, so the result is empty
            ' rather than Nothing.
            If NumberInRange(lTask.ID, txtNumberFrom.Text, txtNumberTo.Text) Then
                lTargetTasks.Add(lTask, False)
            End If
        Next
        Return lTargetTasks
    End Function

    ''' <summary>
    ''' As the search by name: Select and De-Select change the project's accumulated search
    ''' selection and the chart; table mode lists the matches.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim lDataTaskCollection As colTasks
        Dim lSearchTasks As colTasks

        lblFound.Visible = False
        Cursor = Cursors.WaitCursor

        ' The Select and De-Select branches merge the matches into this accumulated selection or
        ' remove them from it, and the outcome becomes the chart's selection.
        lSearchTasks = mProject.Tasks.SearchSelected
        ' Chart selections are reset in every mode, including table mode.
        mChart.ResetSelections()

        lDataTaskCollection = GetActivitiesWithNumber()
        If rbnSelectActivities.Checked = True Then
            If lDataTaskCollection IsNot Nothing Then
                If lDataTaskCollection.Count > 0 Then lSearchTasks.AddCollection(lDataTaskCollection, False)
            End If
            lDataTaskCollection = lSearchTasks
            lDataTaskCollection.SetSearchSelected = True
            lDataTaskCollection.SetSelected = True
        ElseIf rbnDeSelectActivities.Checked = True Then
            If lDataTaskCollection IsNot Nothing Then
                If lDataTaskCollection.Count > 0 Then
                    ' The flags are cleared on the matched tasks before removal. After removal,
                    ' the SetSelected call on lSearchTasks no longer reaches them.
                    lDataTaskCollection.SetSearchAndSelected = False
                    lSearchTasks.RemoveCollection(lDataTaskCollection)
                End If
            End If
            lDataTaskCollection = lSearchTasks
            lDataTaskCollection.SetSelected = True
        Else
            If lDataTaskCollection IsNot Nothing Then
                Dim lfrmOutputTable As New frmTableTasks(mProject, lDataTaskCollection)
                lfrmOutputTable.Show()
            Else
                ' This is reached only when no task list was given. A search with no matches still
                ' opens an empty table.
                MsgBox("No Activities Selected", MsgBoxStyle.Information)
            End If
        End If

        lblFound.Visible = True
        ' In table mode the chart selection becomes just the matches. In the other two modes it is
        ' the whole accumulated set.
        If lDataTaskCollection IsNot Nothing Then
            lblFound.Text = CStr(lDataTaskCollection.Count) & " Activities Selected"
            mChart.SelectedTasks = lDataTaskCollection
        Else
            lblFound.Text = "0 Activities Selected"
        End If

        mChart.pbxChartRefresh()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmSearchActivitiesByNumber_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2

        ' The project ID in the title tells apart dialogs opened for different projects.
        Me.Text = "P:" & mProject.ID.ToString & "-Search Activities by Number"
        SyncHideChecks()

        LoadDialogSettingsFromFile(Me, True, True, True)

        ' TopMost may have been restored by the settings just loaded, so the pin image is chosen
        ' after them.
        If Me.TopMost = True Then 'pinned
            btnTopmost.Image = My.Resources.PushpinHS2
        Else
            btnTopmost.Image = My.Resources.PushpinHS1
        End If
    End Sub

    ''' <summary>
    ''' The hide flags live on the project and are shared with the other search dialogs.
    ''' </summary>
    Private Sub SyncHideChecks()
        If mProject.mDisplayHideTaskSearchSelected = True Then
            chkHideAllSelected.Checked = True
            chkHideAllUnSelected.Checked = False
            ' If both flags are set, Hide Selected wins and the other flag is cleared on the
            ' project.
            mProject.mDisplayHideTaskSearchUnSelected = False
        ElseIf mProject.mDisplayHideTaskSearchUnSelected = True Then
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = True
        Else
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = False
        End If
    End Sub

    Private Sub frmSearchActivitiesByNumber_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        SyncHideChecks()
    End Sub

    Private Sub rbnOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSelectActivities.Click, rbnDeSelectActivities.Click, rbnCreateActivityTable.Click
        lblFound.Visible = False
    End Sub

    Private Sub btnClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSelected.Click
        mChart.ResetSelections()
        ' This clears the search flags on every task in the project, not only on tasks this dialog
        ' found.
        mProject.Tasks.SetSearchAndSelected = False
        lblFound.Text = "0 Activities Selected"
        mChart.pbxChartRefresh()
    End Sub

    Private Sub chkHideAllSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideAllSelected.CheckedChanged
        If chkHideAllSelected.Checked = True Then
            ' Unchecking the other box raises its CheckedChanged handler, which clears its flag
            ' and redraws the chart before this handler sets both flags. The chart is then redrawn
            ' once more below.
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideTaskSearchSelected = True
            mProject.mDisplayHideTaskSearchUnSelected = False
        Else
            mProject.mDisplayHideTaskSearchSelected = False
        End If
        mChart.ResetSelections()
        mChart.pbxChartRefresh()
    End Sub

    Private Sub chkHideAllUnSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideAllUnSelected.CheckedChanged
        If chkHideAllUnSelected.Checked = True Then
            ' This mirrors the Hide Selected handler. The other handler runs first, then this one
            ' sets the flags.
            chkHideAllSelected.Checked = False
            mProject.mDisplayHideTaskSearchSelected = False
            mProject.mDisplayHideTaskSearchUnSelected = True
        Else
            mProject.mDisplayHideTaskSearchUnSelected = False
        End If
        mChart.ResetSelections()
        mChart.pbxChartRefresh()
    End Sub

    Private Sub btnTopmost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopmost.Click
        ' TopMost doubles as the pin state. The two pushpin images show it, using the same mapping
        ' as the load handler.
        If Me.TopMost = True Then 'pinned
            Me.TopMost = False
            Me.btnTopmost.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            Me.btnTopmost.Image = My.Resources.PushpinHS2
        End If
    End Sub

End Class
