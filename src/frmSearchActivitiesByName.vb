''' <summary>
''' A dialog that searches a project's tasks by name for up to three text fragments, matching either
''' all fragments or any of them, with an option to ignore case. Its search button can add the
''' matches to the project's accumulated search-selected set, remove them from that set, or list
''' them in a new task table. In every mode, the resulting collection becomes the chart's selection.
''' The search set is kept on the project's tasks, not in the dialog, so it carries over between
''' searches until it is cleared or replaced by a loaded file. Two hide checkboxes mirror
''' project-level display flags, and the load, focus and paint handlers read those flags back so the
''' boxes follow changes made elsewhere.
''' </summary>
Public Class frmSearchActivitiesByName

    ''' <summary>
    ''' Pool scanned by all four search functions; when it is Nothing, each of them returns Nothing
    ''' and no search runs.
    ''' </summary>
    Private mTasksToSearch As colTasks
    ''' <summary>
    ''' Receives the set rebuilt after a saved search selection is loaded.
    ''' </summary>
    Private mSelectedTasks As colTasks
    ''' <summary>
    ''' Chart owned by the project; every selection reset and redraw in this dialog goes through it.
    ''' </summary>
    Private mChart As frmChart
    Private mProject As cDalreliaProject


    Public Sub New(ByVal pTasksToSearch As colTasks, ByVal pSelectedTasks As colTasks, ByVal pProject As cDalreliaProject)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        mTasksToSearch = pTasksToSearch
        mSelectedTasks = pSelectedTasks

        mProject = pProject
        mChart =  pProject.ProjChart

        ' Defaults: case-insensitive, any-fragment matching, and the count label hidden until a
        ' search has run.
        chkIgnoreCase.Checked = True
        lblFound.Visible = False
        rbnActivityNameContainingAny.Checked = True

        Refresh()
    End Sub

    ''' <summary>
    ''' Reads the project's current search-selected set before the chart's selections are reset,
    ''' then branches first on the matching rule and then on the output mode. Afterwards it shows a
    ''' count, hands the resulting collection to the chart as its selection, and redraws the chart
    ''' once.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim lDataTaskCollection As colTasks
        Dim lSerachTasks As colTasks

        lblFound.Visible = False
        Cursor = Cursors.WaitCursor

        ' SET SEARCH SELECTION BEFORE HIDE DISPLAY
        lSerachTasks = mProject.Tasks.SearchSelected

        ' // added this 'Clear' as it was not resetting the search links when it should have been seeting it incorrect lines
        ' // in frmChart.pbxChart_MouseDown
        mChart.ResetSelections()

        If rbnActivityNameContainingAll.Checked = True Then
            If rbnSelectActivities.Checked = True Then
                '
                lDataTaskCollection = SelectActivitiesWithNameAll()

                ' Nothing arrives only when there is no task pool, and an empty result adds
                ' nothing, so in both cases the accumulated set is left as it was.
                If lDataTaskCollection Is Nothing = False Then
                    If lDataTaskCollection.Count > 0 Then
                        ' Matches are appended to the set read before the reset, so each search
                        ' widens the selection: searching "PUMP" and then "VALVE" leaves tasks of
                        ' both kinds selected.
                        lSerachTasks.AddCollection(lDataTaskCollection, False)
                    End If
                End If
                ' From here on, the label count and chart selection reflect the whole accumulated
                ' set, not just this search's matches.
                lDataTaskCollection =  lSerachTasks

                ' The accumulated set, this search's matches included, is marked search-selected,
                ' so the next search starts from it, and selected again after the reset done
                ' above, as in the any-fragments select path below.
                lDataTaskCollection.SetSearchSelected = True
                lDataTaskCollection.SetSelected = True

            ElseIf rbnDeSelectActivities.Checked = True Then

                lDataTaskCollection = SelectActivitiesWithNameAll()

                If lDataTaskCollection Is Nothing = False Then
                    If lDataTaskCollection.Count > 0 Then
                        ' Both flags are cleared on the matched tasks before they are dropped from
                        ' the accumulated set, so a later search that reads the project's
                        ' search-selected set does not start from them.
                        lDataTaskCollection.SetSearchAndSelected = False
                        lSerachTasks.RemoveCollection(lDataTaskCollection)
                    End If
                End If
                lDataTaskCollection =  lSerachTasks
                ' The reset above cleared selections, so the remaining set is selected again; it
                ' needs no search-selected marking because it was read from that set.
                lDataTaskCollection.SetSelected = True

            Else
                ' Table mode leaves the search flags alone. An empty result still opens a table,
                ' and the message below appears only when there is no task pool.
                lDataTaskCollection = GetActivitiesWithNameAll()

                If lDataTaskCollection Is Nothing = False Then
                    Cursor = Cursors.WaitCursor
                    Dim lfrmOutputTable As New frmTableTasks(mProject, lDataTaskCollection)

                    lfrmOutputTable.Show()
                    Cursor = Cursors.Default
                Else
                    MsgBox("No Activities Selected", MsgBoxStyle.Information)
                End If
            End If
        Else

            ' The same three outputs as above, but using any-fragment matching.
            If rbnSelectActivities.Checked = True Then
                lDataTaskCollection = SelectActivitiesWithNameAny()
                If lDataTaskCollection Is Nothing = False Then
                    If lDataTaskCollection.Count > 0 Then
                        lSerachTasks.AddCollection(lDataTaskCollection, False)
                    End If
                End If
                lDataTaskCollection =  lSerachTasks
                lDataTaskCollection.SetSearchSelected = True
                lDataTaskCollection.SetSelected = True
            ElseIf rbnDeSelectActivities.Checked = True Then
                lDataTaskCollection = SelectActivitiesWithNameAny()
                If lDataTaskCollection Is Nothing = False Then
                    If lDataTaskCollection.Count > 0 Then
                        lDataTaskCollection.SetSearchAndSelected = False
                        lSerachTasks.RemoveCollection(lDataTaskCollection)
                    End If
                End If
                lDataTaskCollection =  lSerachTasks
                lDataTaskCollection.SetSelected = True
            Else
                lDataTaskCollection = GetActivitiesWithNameAny()

                If lDataTaskCollection Is Nothing = False Then
                    Cursor = Cursors.WaitCursor
                    Dim lfrmOutputTable As New frmTableTasks(mProject, lDataTaskCollection)

                    lfrmOutputTable.Show()
                    Cursor = Cursors.Default
                Else
                    MsgBox("No Activities Selected", MsgBoxStyle.Information)
                End If
            End If
        End If

        ' The count is taken from whatever collection the branch left behind: the accumulated set
        ' in the select and deselect modes, or only the matches in table mode.
        lblFound.Visible = True
        If lDataTaskCollection Is Nothing = False Then
            lblFound.Text = CStr(lDataTaskCollection.Count) & " Activities Selected"

            ' The chart's selection is replaced with that collection, so in table mode the listed
            ' matches also become the chart selection; only a missing pool leaves the selection
            ' untouched.
            mChart.SelectedTasks = lDataTaskCollection
        Else
            lblFound.Text = "0 Activities Selected"
        End If


        mChart.pbxChartRefresh()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a new collection of tasks whose names contain every non-empty fragment, for the table
    ''' view. A blank field imposes no condition, so with all three blank every task matches. For
    ''' example, with "pump", "" and "a" and case ignored, "Main Pump A" becomes "MAIN PUMP A",
    ''' which contains both "PUMP" and "A", so it is kept.
    ''' </summary>
    Public Function GetActivitiesWithNameAll() As colTasks
        Dim lTask As cTask
        Dim lName1 As String
        Dim lName2 As String
        Dim lName3 As String

        Dim lTargetTasks As colTasks
        Dim lFound As Boolean
        Dim lFound2 As Boolean

        Dim lFound3 As Boolean
        Dim lIgnoreCase As Boolean

        If mTasksToSearch Is Nothing = True Then
            Return Nothing
        End If

        lIgnoreCase = chkIgnoreCase.Checked
        ' Fragments are uppercased once here and each name is uppercased below, because
        ' String.Contains compares ordinally and would otherwise be case-sensitive.
        If lIgnoreCase = True Then
            lName1 = txtName1.Text.ToUpper
            lName2 = txtName2.Text.ToUpper
            lName3 = txtName3.Text.ToUpper
        Else
            lName1 = txtName1.Text
            lName2 = txtName2.Text
            lName3 = txtName3.Text
        End If

        ' The collection is created only after the pool check, so Nothing means there was no pool,
        ' while an empty collection means nothing matched.
        lTargetTasks = New colTasks(mProject)

        For Each lTask In mTasksToSearch.TaskList

            If lName1 <> "" Then

                If lIgnoreCase = True Then
                    lFound = lTask.Name.ToUpper.Contains(lName1)
                Else
                    lFound = lTask.Name.Contains(lName1)
                End If

                If lFound = True Then
                    lFound = True
                Else
                    lFound = False
                End If
            Else
                ' A blank fragment counts as satisfied so it cannot veto the all-fragments test.
                lFound = True
            End If


            If lName2 <> "" Then

                If lIgnoreCase = True Then
                    lFound2 = lTask.Name.ToUpper.Contains(lName2)
                Else
                    lFound2 = lTask.Name.Contains(lName2)
                End If

                If lFound2 = True Then
                    lFound2 = True
                Else
                    lFound2 = False
                End If
            Else
                lFound2 = True
            End If

            If lName3 <> "" Then

                If lIgnoreCase = True Then
                    lFound3 = lTask.Name.ToUpper.Contains(lName3)
                Else
                    lFound3 = lTask.Name.Contains(lName3)
                End If

                If lFound3 = True Then
                    lFound3 = True
                Else
                    lFound3 = False
                End If
            Else
                lFound3 = True
            End If

            ' All three results are already computed, so the non-short-circuit And costs nothing
            ' extra.
            If lFound = True And lFound2 = True And lFound3 = True Then
                lTargetTasks.Add(lTask, False)
            End If

        Next lTask


        Return lTargetTasks
    End Function

    ''' <summary>
    ''' Applies the same all-fragments matching as GetActivitiesWithNameAll and returns the matches
    ''' used by the select and deselect paths; it too returns Nothing when there is no pool.
    ''' </summary>
    Public Function SelectActivitiesWithNameAll() As colTasks
        Dim lTask As cTask
        Dim lName1 As String
        Dim lName2 As String
        Dim lName3 As String

        Dim lTargetTasks As New colTasks(mProject)
        Dim lFound As Boolean
        Dim lFound2 As Boolean
        Dim lFound3 As Boolean

        Dim lIgnoreCase As Boolean

        If mTasksToSearch Is Nothing = True Then
            Return Nothing
        End If


        lIgnoreCase = chkIgnoreCase.Checked
        If lIgnoreCase = True Then
            lName1 = txtName1.Text.ToUpper
            lName2 = txtName2.Text.ToUpper
            lName3 = txtName3.Text.ToUpper
        Else
            lName1 = txtName1.Text
            lName2 = txtName2.Text
            lName3 = txtName3.Text
        End If

        For Each lTask In mTasksToSearch.TaskList

            If lName1 <> "" Then
                If lIgnoreCase = True Then
                    lFound = lTask.Name.ToUpper.Contains(lName1)
                Else
                    lFound = lTask.Name.Contains(lName1)
                End If
                If lFound = True Then
                    lFound = True
                Else
                    lFound = False
                End If
            Else
                ' Blank means no condition, as in the table version.
                lFound = True
            End If


            If lName2 <> "" Then
                If lIgnoreCase = True Then
                    lFound2 = lTask.Name.ToUpper.Contains(lName2)
                Else
                    lFound2 = lTask.Name.Contains(lName2)
                End If
                If lFound2 = True Then
                    lFound2 = True
                Else
                    lFound2 = False
                End If
            Else
                lFound2 = True
            End If

            If lName3 <> "" Then
                If lIgnoreCase = True Then
                    lFound3 = lTask.Name.ToUpper.Contains(lName3)
                Else
                    lFound3 = lTask.Name.Contains(lName3)
                End If
                If lFound3 = True Then
                    lFound3 = True
                Else
                    lFound3 = False
                End If
            Else
                lFound3 = True
            End If


            If lFound = True And lFound2 = True And lFound3 = True Then
                lTargetTasks.Add(lTask, False)
            End If

        Next lTask

        Return lTargetTasks

    End Function


    ''' <summary>
    ''' Builds a new collection of tasks whose names contain at least one non-empty fragment. For
    ''' example, with "pump", "valve" and "", "Main Pump A" is kept on the first fragment and "Check
    ''' Valve" on the second. With all three fields blank, the result is an empty collection, not
    ''' every task.
    ''' </summary>
    Public Function GetActivitiesWithNameAny() As colTasks
        Dim lTask As cTask
        Dim lName1 As String
        Dim lName2 As String
        Dim lName3 As String

        Dim lTargetTasks As colTasks
        Dim lFound As Boolean
        Dim lFound2 As Boolean

        Dim lFound3 As Boolean

        Dim lIgnoreCase As Boolean

        If mTasksToSearch Is Nothing = True Then
            Return Nothing
        End If

        lIgnoreCase = chkIgnoreCase.Checked
        If lIgnoreCase = True Then
            lName1 = txtName1.Text.ToUpper
            lName2 = txtName2.Text.ToUpper
            lName3 = txtName3.Text.ToUpper
        Else
            lName1 = txtName1.Text
            lName2 = txtName2.Text
            lName3 = txtName3.Text
        End If

        lTargetTasks = New colTasks(mProject)

        For Each lTask In mTasksToSearch.TaskList

            If lName1 <> "" Then

                If lIgnoreCase = True Then
                    lFound = lTask.Name.ToUpper.Contains(lName1)
                Else
                    lFound = lTask.Name.Contains(lName1)
                End If

                If lFound = True Then
                    lFound = True
                Else
                    lFound = False
                End If
            Else
                ' Here a blank fragment counts as not found, the opposite of the all-fragments
                ' version, so an empty field cannot make every task match the Or.
                lFound = False
            End If


            If lName2 <> "" Then

                If lIgnoreCase = True Then
                    lFound2 = lTask.Name.ToUpper.Contains(lName2)
                Else
                    lFound2 = lTask.Name.Contains(lName2)
                End If

                If lFound2 = True Then
                    lFound2 = True
                Else
                    lFound2 = False
                End If
            Else
                lFound2 = False
            End If

            If lName3 <> "" Then

                If lIgnoreCase = True Then
                    lFound3 = lTask.Name.ToUpper.Contains(lName3)
                Else
                    lFound3 = lTask.Name.Contains(lName3)
                End If

                If lFound3 = True Then
                    lFound3 = True
                Else
                    lFound3 = False
                End If
            Else
                lFound3 = False
            End If

            ' A task is added once even if several fragments match it, because this test runs once
            ' per task.
            If lFound = True Or lFound2 = True Or lFound3 = True Then
                lTargetTasks.Add(lTask, False)
            End If

        Next lTask


        Return lTargetTasks
    End Function


    ''' <summary>
    ''' Applies the same any-fragment matching as GetActivitiesWithNameAny and feeds the select and
    ''' deselect paths; it returns Nothing only when there is no pool.
    ''' </summary>
    Public Function SelectActivitiesWithNameAny() As colTasks
        Dim lTask As cTask
        Dim lName1 As String
        Dim lName2 As String
        Dim lName3 As String

        Dim lTargetTasks As New colTasks(mProject)
        Dim lFound As Boolean
        Dim lFound2 As Boolean
        Dim lFound3 As Boolean
        Dim lIgnoreCase As Boolean

        If mTasksToSearch Is Nothing = True Then
            Return Nothing
        End If


        lIgnoreCase = chkIgnoreCase.Checked
        If lIgnoreCase = True Then
            lName1 = txtName1.Text.ToUpper
            lName2 = txtName2.Text.ToUpper
            lName3 = txtName3.Text.ToUpper
        Else
            lName1 = txtName1.Text
            lName2 = txtName2.Text
            lName3 = txtName3.Text
        End If

        For Each lTask In mTasksToSearch.TaskList

            If lName1 <> "" Then
                If lIgnoreCase = True Then
                    lFound = lTask.Name.ToUpper.Contains(lName1)
                Else
                    lFound = lTask.Name.Contains(lName1)
                End If
                If lFound = True Then
                    lFound = True
                Else
                    lFound = False
                End If
            Else
                ' Blank fragments cannot match on their own, as in the table version.
                lFound = False
            End If


            If lName2 <> "" Then
                If lIgnoreCase = True Then
                    lFound2 = lTask.Name.ToUpper.Contains(lName2)
                Else
                    lFound2 = lTask.Name.Contains(lName2)
                End If
                If lFound2 = True Then
                    lFound2 = True
                Else
                    lFound2 = False
                End If
            Else
                lFound2 = False
            End If

            If lName3 <> "" Then
                If lIgnoreCase = True Then
                    lFound3 = lTask.Name.ToUpper.Contains(lName3)
                Else
                    lFound3 = lTask.Name.Contains(lName3)
                End If
                If lFound3 = True Then
                    lFound3 = True
                Else
                    lFound3 = False
                End If
            Else
                lFound3 = False
            End If


            If lFound = True Or lFound2 = True Or lFound3 = True Then
                lTargetTasks.Add(lTask, False)
            End If

        Next lTask

        Return lTargetTasks

    End Function

    ''' <summary>
    ''' Closing raises FormClosing, which is where the dialog's settings are saved.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close() ' Maybe this should be a method of FrmMain (ie .CloseForm(me))
    End Sub

    ''' <summary>
    ''' Saves the dialog's settings on every way of closing, including the window's own close box.
    ''' </summary>
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    ''' <summary>
    ''' Re-syncs the hide boxes from the project flags whenever the dialog gains focus, is entered
    ''' or activated, or the mouse enters it, because other windows may change those flags. The
    ''' selected flag wins, and if both flags are set, the unselected flag is cleared on the
    ''' project. A Checked value that actually changes raises the CheckedChanged handlers below,
    ''' which reset the chart's selections and redraw it.
    ''' </summary>
    Private Sub frmSearchActivitiesByName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.GotFocus, MyClass.MouseEnter, MyClass.Enter, MyBase.Activated
        If mProject.mDisplayHideTaskSearchSelected = True Then
            chkHideAllSelected.Checked = True
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideTaskSearchUnSelected = False

        ElseIf mProject.mDisplayHideTaskSearchUnSelected = True Then
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = True
        Else
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = False

        End If

    End Sub

    Private Sub frmSearchActivitiesByName_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centers the dialog over ofMain. For example, a main window at top 100 with height 800
        ' and a dialog 300 high gives 100 + 400 - 150 = 350. The Double produced by / is converted
        ' back to an Integer on assignment.
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2

        ' The title carries the project ID, which tells apart dialogs opened for different
        ' projects.
        Me.Text = "P:" & mProject.ID.ToString & "-Search Activities by Name"

        If mProject.mDisplayHideTaskSearchSelected = True Then
            chkHideAllSelected.Checked = True
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideTaskSearchUnSelected = False
        ElseIf mProject.mDisplayHideTaskSearchUnSelected = True Then
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = True
        Else
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = False

        End If

        ' Saved settings are applied after the checkbox sync.
        LoadDialogSettingsFromFile(Me, True, True, True)


        ' The pushpin image is chosen after the saved settings are loaded, so it matches whatever
        ' TopMost value they leave.
        If Me.TopMost = True Then 'pinned
            btnTopmost.Image = My.Resources.PushpinHS2
        Else
            btnTopmost.Image = My.Resources.PushpinHS1
        End If
    End Sub


    ''' <summary>
    ''' Hides the count when the output mode, the matching mode or the case option changes, because
    ''' the shown count would be stale.
    ''' </summary>
    Private Sub rbnCreateActivityTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnSelectActivities.Click, rbnCreateActivityTable.Click, chkIgnoreCase.Click, rbnDeSelectActivities.Click, rbnActivityNameContainingAll.Click, rbnActivityNameContainingAny.Click
        lblFound.Visible = False
    End Sub

    ''' <summary>
    ''' Resets the chart's selections and clears both flags on every project task, which empties the
    ''' accumulated search set so the next search starts fresh. The label text is reset, but its
    ''' visibility is left as it is.
    ''' </summary>
    Private Sub btnClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSelected.Click
        mChart.ResetSelections()
        mProject.Tasks.SetSearchAndSelected = False
        lblFound.Text = "0 Activities Selected"
        mChart.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Keeps the two hide options mutually exclusive by writing the project flags directly.
    ''' Unchecking the other box raises its own handler, so one click can reset and redraw the chart
    ''' twice. Unchecking this box clears only its own flag.
    ''' </summary>
    Private Sub chkHideAllSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideAllSelected.CheckedChanged
        If chkHideAllSelected.Checked = True Then
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideTaskSearchSelected = True
            mProject.mDisplayHideTaskSearchUnSelected = False
        Else
            mProject.mDisplayHideTaskSearchSelected = False
        End If
        mChart.ResetSelections()
        mChart.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Mirror of the hide-selected handler: checking this box unchecks the other one and sets only
    ''' the unselected flag.
    ''' </summary>
    Private Sub chkHideAllUnSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideAllUnSelected.CheckedChanged
        If chkHideAllUnSelected.Checked = True Then
            chkHideAllSelected.Checked = False
            mProject.mDisplayHideTaskSearchSelected = False
            mProject.mDisplayHideTaskSearchUnSelected = True
        Else
            mProject.mDisplayHideTaskSearchUnSelected = False
        End If
        Call mChart.ResetSelections()
        mChart.pbxChartRefresh()
    End Sub

    Private Sub btnSaveSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSearchSelection.Click
        ' Writes the search selection held on the project's tasks to a file through a shared
        ' helper.
        SaveSearchSelectionsToFile(mProject.Tasks)
    End Sub

    Private Sub btnLoadSearchSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadSearchSelection.Click
        ' After loading, the chart's old selections are reset and the loaded search-selected set
        ' is selected in their place.
        LoadSearchSelectionFile(mProject.Tasks)
        Dim lColTasks As New colTasks(mProject)

        mChart.ResetSelections()
        lColTasks = mProject.Tasks.SearchSelected
        lColTasks.SetSelected = True

        ' The loaded set replaces the dialog's stored selection.
        mSelectedTasks = lColTasks

        mChart.pbxChartRefresh()
    End Sub

    Private Sub frmSearchActivitiesByName_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' The same flag sync runs on every repaint, so the boxes follow flag changes made while
        ' the dialog stays visible.
        If mProject.mDisplayHideTaskSearchSelected = True Then
            chkHideAllSelected.Checked = True
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideTaskSearchUnSelected = False

        ElseIf mProject.mDisplayHideTaskSearchUnSelected = True Then
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = True
        Else
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = False

        End If

    End Sub

    Private Sub btnTopmost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopmost.Click
        ' Toggles pinning and uses the same image mapping as Load: PushpinHS2 when pinned,
        ' PushpinHS1 when not.
        If Me.TopMost = True Then 'pinned
            Me.TopMost = False
            Me.btnTopmost.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            Me.btnTopmost.Image = My.Resources.PushpinHS2
        End If
    End Sub

End Class
