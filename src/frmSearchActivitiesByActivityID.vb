' Finds tasks whose ActivityID contains the typed text, optionally ignoring case, and then either
' merges them into the project's search-selected set, removes them from it, or lists them in a
' task table. The search button picks one of two matching functions from the radio buttons, then
' updates the project's SearchSelected collection, hands it to the chart and repaints. The two
' hide checkboxes mirror the project flags mDisplayHideTaskSearchSelected and
' mDisplayHideTaskSearchUnSelected and are kept mutually exclusive. Load, Paint and focus events
' resync the boxes from those flags. Dialog settings are loaded on Load and saved on closing.
Imports System.Windows.Forms

Public Class frmSearchActivitiesByActivityID
    Private mTasksToSearch As colTasks
    Private mSelectedTasks As colTasks
    Private mChart As frmChart
    Private mProject As cDalreliaProject
    ''' <summary>
    ''' pProject must not be Nothing, because its ProjChart is read here and every later refresh
    ''' goes through that chart. Ignore case starts on, and the result label stays hidden until the
    ''' first search.
    ''' </summary>
    Public Sub New(ByVal pTasksToSearch As colTasks, ByVal pSelectedTasks As colTasks, ByVal pProject As cDalreliaProject)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mTasksToSearch = pTasksToSearch
        mSelectedTasks = pSelectedTasks
        mProject = pProject
        mChart = pProject.ProjChart
        Me.chkIgnoreCase.Checked = True
        Me.lblFound.Visible = False
        Me.Refresh()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim lFoundIDs As colTasks = Nothing
        ' The current search-selected set is read before the chart's selections are reset. It is
        ' the base that this search's matches are added to or removed from.
        Dim lSTS As colTasks = mProject.Tasks.SearchSelected
        Dim frmRV As frmTableTasks
        mChart.ResetSelections()
        Me.lblFound.Visible = False
        Me.Cursor = Cursors.WaitCursor
        ' Select and Deselect both use SelectActivitiesByActivityID, which rejects empty text. Any
        ' other option lists matches through GetActivitiesByActivityID and opens them in a table.
        If (Me.rbnSelectActivities.Checked = True) Or (Me.rbnDeSelectActivities.Checked = True) Then
            lFoundIDs = SelectActivitiesByActivityID()
        Else
            lFoundIDs = GetActivitiesByActivityID()
            If lFoundIDs IsNot Nothing Then
                Me.Cursor = Cursors.WaitCursor
                frmRV = New frmTableTasks(mProject, lFoundIDs)
                frmRV.Show()
                Me.Cursor = Cursors.Default
            Else
                ' This only happens when mTasksToSearch is Nothing. An empty match set still opens
                ' an empty table.
                MsgBox("No Activities Selected", vbInformation)
            End If
        End If


        Me.lblFound.Visible = True
        If lFoundIDs IsNot Nothing Then
            ' For Deselect, the matches lose their search flag and leave lSTS. Otherwise they are
            ' added to it. Either way, every task left in lSTS is then flagged and becomes the
            ' chart's selection.
            If Me.rbnDeSelectActivities.Checked = True Then
                lFoundIDs.SetSearchAndSelected = False
                lSTS.RemoveCollection(lFoundIDs)
            Else
                lSTS.AddCollection(lFoundIDs, False)
            End If
            lSTS.SetSearchAndSelected = True
            mChart.SelectedTasks = lSTS
            ' The count is this search's matches, not the size of lSTS. For example, if 3 tasks
            ' were already selected and 2 new ones match, the label reads "2 Activities Selected".
            lblFound.Text = CStr(lFoundIDs.Count) & " Activities Selected"
        Else
            lblFound.Text = "0 Activities Selected"
        End If

        Me.Cursor = Cursors.Default
        mChart.pbxChartRefresh()
    End Sub
    ''' <summary>
    ''' Returns Nothing only when there is no task list. Empty text is not rejected, and because any
    ''' string contains "", every task with a non-Nothing ActivityID then matches.
    ''' </summary>
    Private Function GetActivitiesByActivityID() As colTasks

        If mTasksToSearch Is Nothing Then
            Return Nothing
        End If
        Dim lFoundSPTs As New colTasks(mProject)
        Dim lFound As Boolean
        Dim lTSk As cTask
        Dim lText As String
        Dim lUpTxt As String
        Dim lUpCase As Boolean = Me.chkIgnoreCase.Checked
        ' With ignore case on, both sides are upper-cased. For example, "ab" becomes "AB", which
        ' is found in "XAB1".
        If lUpCase Then
            lText = Me.txtActivityID.Text.ToUpper
        Else
            lText = Me.txtActivityID.Text
        End If
        For Each lTSk In mTasksToSearch.TaskList
            If lUpCase Then
                If lTSk.ActivityID IsNot Nothing Then
                    lUpTxt = lTSk.ActivityID.ToUpper
                    lFound = lUpTxt.Contains(lText)
                Else
                    lFound = False
                End If
            Else
                ' AndAlso stops before Contains when ActivityID is Nothing.
                lFound = lTSk.ActivityID IsNot Nothing AndAlso lTSk.ActivityID.Contains(lText)
            End If

            If lFound Then
                lFoundSPTs.Add(lTSk, False)
            End If
        Next
        Return lFoundSPTs
    End Function
    Private Function SelectActivitiesByActivityID() As colTasks
        Dim lFoundSPTs As New colTasks(mProject)
        Dim lFound As Boolean
        Dim lTSk As cTask
        Dim lText As String
        Dim lUpTxt As String

        If mTasksToSearch Is Nothing Then Return Nothing
        ' Rejecting empty text stops every task from matching. The caller then shows "0 Activities
        ' Selected".
        If txtActivityID.Text = "" Then
            MsgBox("Invalid Activity ID", MsgBoxStyle.Critical)
            Return Nothing
        End If

        Dim lUpCase As Boolean = Me.chkIgnoreCase.Checked
        If lUpCase Then
            lText = Me.txtActivityID.Text.ToUpper
        Else
            lText = Me.txtActivityID.Text
        End If
        For Each lTSk In mTasksToSearch.TaskList
            ' In Visual Basic, Nothing compares equal to "", so tasks with a missing or empty
            ' ActivityID are skipped.
            If lTSk.ActivityID <> "" Then
                If lUpCase Then
                    lUpTxt = lTSk.ActivityID.ToUpper
                    lFound = lUpTxt.Contains(lText)
                Else
                    lFound = lTSk.ActivityID.Contains(lText)
                End If

                If lFound Then
                    lFoundSPTs.Add(lTSk, False)
                End If
            End If
        Next
        Return lFoundSPTs
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether it comes from the Close button or from the window frame.
        SaveDialogSettingsToFile(Me)
    End Sub


    ''' <summary>
    ''' If both project flags are set, the Selected flag wins and the UnSelected flag is cleared.
    ''' Setting Checked raises CheckedChanged only when the value actually changes, and that handler
    ''' resets the chart selections and repaints.
    ''' </summary>
    Private Sub frmSearchActivitiesByActivityID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus, Me.Activated, Me.Enter, Me.MouseEnter
        If mProject.mDisplayHideTaskSearchSelected Then
            Me.chkHideAllSelected.Checked = True
            Me.chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideTaskSearchUnSelected = False
        ElseIf mProject.mDisplayHideTaskSearchUnSelected Then
            Me.chkHideAllSelected.Checked = False
            Me.chkHideAllUnSelected.Checked = True
        Else
            Me.chkHideAllSelected.Checked = False
            Me.chkHideAllUnSelected.Checked = False
        End If
    End Sub

Private Sub frmSearchActivitiesByActivityID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    ' Centres the dialog over ofMain before the saved settings are applied.
    Me.Top = CInt(ofMain.Top + ofMain.Height / 2 - Me.Height / 2)
    Me.Left = CInt(ofMain.Left + ofMain.Width / 2 - Me.Width / 2)

    Me.Text = "P:" & mProject.ID.ToString & "-" & "Search Activities by ActivityID"
    If mProject.mDisplayHideTaskSearchSelected Then
        Me.chkHideAllSelected.Checked = True
        Me.chkHideAllUnSelected.Checked = False
        mProject.mDisplayHideTaskSearchUnSelected = False
    ElseIf mProject.mDisplayHideTaskSearchUnSelected Then
        Me.chkHideAllSelected.Checked = False
        Me.chkHideAllUnSelected.Checked = True
    Else
        Me.chkHideAllSelected.Checked = False
        Me.chkHideAllUnSelected.Checked = False
    End If

    MainModule.LoadDialogSettingsFromFile(Me, True, False, True)
    ' The pushpin image is chosen after settings load, so it matches the restored TopMost state.
    If Me.TopMost Then
        Me.btnTopmost.Image = My.Resources.PushpinHS2
    Else
        Me.btnTopmost.Image = My.Resources.PushpinHS1
    End If
End Sub

Private Sub btnClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSelected.Click
    mChart.ResetSelections()
    ' Clears the search flag on every project task, not just the matches from the last search.
    mProject.Tasks.SetSearchAndSelected = False
    lblFound.Text = "0 Activities Selected"
    mChart.pbxChartRefresh()

End Sub

    Private Sub chkHideAllSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideAllSelected.CheckedChanged
        If chkHideAllSelected.Checked Then
            ' Unchecking the other box fires its own handler, which clears its flag. This keeps at
            ' most one hide mode active.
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
        If chkHideAllUnSelected.Checked Then
            chkHideAllSelected.Checked = False
            mProject.mDisplayHideTaskSearchSelected = False
            mProject.mDisplayHideTaskSearchUnSelected = True
        Else
            mProject.mDisplayHideTaskSearchUnSelected = False
        End If
        mChart.ResetSelections()
        mChart.pbxChartRefresh()
    End Sub

    Private Sub btnSaveSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSearchSelection.Click
        SaveSearchSelectionsToFile(mProject.Tasks)
    End Sub

    Private Sub btnLoadSearchSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadSearchSelection.Click
        LoadSearchSelectionFile(mProject.Tasks)

        ' This new collection is replaced a few lines below by the project's SearchSelected set.
        Dim lSelected As New colTasks(mProject)
        mChart.ResetSelections()

        lSelected = mProject.Tasks.SearchSelected
        ' Tasks loaded as search-selected are also marked selected and kept as this form's
        ' selected tasks.
        lSelected.SetSelected = True
        mSelectedTasks = lSelected

        mChart.pbxChartRefresh()
    End Sub

Private Sub frmSearchActivitiesByActivityID_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    ' Runs on every repaint, so external changes to the flags show up here without waiting for a
    ' focus event.
    If mProject.mDisplayHideTaskSearchSelected Then
        Me.chkHideAllSelected.Checked = True
        Me.chkHideAllUnSelected.Checked = False
        mProject.mDisplayHideTaskSearchUnSelected = False
    ElseIf mProject.mDisplayHideTaskSearchUnSelected Then
        Me.chkHideAllSelected.Checked = False
        Me.chkHideAllUnSelected.Checked = True
    Else
        Me.chkHideAllSelected.Checked = False
        Me.chkHideAllUnSelected.Checked = False
    End If
End Sub

Private Sub btnTopmost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopmost.Click
    ' Toggles TopMost. PushpinHS2 marks pinned and PushpinHS1 marks unpinned, the same pairing
    ' used on Load.
    If Me.TopMost Then
        TopMost = False
        Me.btnTopmost.Image = My.Resources.PushpinHS1
    Else
        TopMost = True
        Me.btnTopmost.Image = My.Resources.PushpinHS2
    End If
End Sub
End Class
