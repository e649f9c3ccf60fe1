''' <summary>
''' Lets the user view a project task's identity fields and assign up to six activity search codes
''' to it, one per combo box, and writes those choices back onto the task. DisplayTask rebuilds the
''' combo lists from the project's activity codes and fills the form, and DisplayTaskDetail refills
''' it for another task using the lists already loaded. SaveTaskChanges copies the combo selections
''' onto mDisplayedTask, turning the "Not Assigned" first entry into Nothing. Changes are tracked
''' with bNeedToSave, set by combo clicks, and are saved before the form switches task through the
''' chart or the Prev/Next buttons, and on close. bFormSaving blocks a new task from being shown
''' while a save is writing.
''' </summary>
Public Class frmTaskSearchCodes
    ''' <summary>
    ''' Set only by a user click on a search-code combo and cleared only at the end of a completed
    ''' save, so the programmatic selections made while filling the form never mark it dirty.
    ''' </summary>
    Dim bNeedToSave As Boolean
    ''' <summary>
    ''' False while the fields are being filled; the topmost pin ignores clicks until it is True
    ''' again.
    ''' </summary>
    Dim bFormLoaded As Boolean
    Dim bFormSaving As Boolean

    Dim mDisplayedTask As cTask
    Dim mChart As frmChart
    Dim mProject As cDalreliaProject

    ''' <summary>
    ''' Minimum size for the form: the Resize handler never lets the width or height drop below
    ''' these values.
    ''' </summary>
    Dim mStartWidth As Integer
    Dim mStartHeight As Integer

    Dim mActivityCodes As colActivityCodes

    Sub New(ByVal pProject As cDalreliaProject, ByVal pTask As cTask)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mStartWidth = Me.Width
        mStartHeight = Me.Height

        ' Add any initialization after the InitializeComponent() call.
        txtTaskID.Enabled = False

        ' The project must be stored before DisplayTask, because DisplayTask reads its chart and
        ' its activity code list.
        mProject = pProject
        DisplayTask(pTask)
        mChart = pProject.ProjChart
    End Sub

    Sub DisplayTask(ByVal pTask As cTask)
        Dim aTask As cTask
        If bFormSaving Then Exit Sub

        ' Changes pending for the task already on screen are written and the chart is redrawn
        ' before the new task replaces it. On the first call from the constructor mDisplayedTask
        ' is still Nothing, so nothing is saved.
        If Not mDisplayedTask Is Nothing And bNeedToSave Then
            SaveTaskChanges()
            mChart.pbxChartRefresh()
        End If

        bFormLoaded = False

        mDisplayedTask = pTask

        aTask = pTask
        mChart = mProject.ProjChart

        '------------------------------------------------------------------------------------------------------

        txtTaskID.Text = aTask.IDstr
        txtActivityID.Text = aTask.ActivityID
        txtTaskName.Text = aTask.Name
        txtBand.Text = aTask.Band.ID & "-" & aTask.Band.Name
        txtCalendar.Text = aTask.TaskCalendar.ToString
        txtClass.Text = aTask.Properties.ToString

        ' The lists are rebuilt before any selection is set. Each code is selected as the item
        ' itself, since its DisplayIndex follows the codes window's sorted rows (or is 0 for
        ' imported codes) and not the combo's ActivityCodeList order.
        LoadSearchCodes()

        If aTask.TaskSearchCode1 Is Nothing Then
            cboSearchCode1.SelectedIndex = 0
        Else
            cboSearchCode1.SelectedItem = aTask.TaskSearchCode1
        End If

        If aTask.TaskSearchCode2 Is Nothing Then
            cboSearchCode2.SelectedIndex = 0
        Else
            cboSearchCode2.SelectedItem = aTask.TaskSearchCode2
        End If

        If aTask.TaskSearchCode3 Is Nothing Then
            cboSearchCode3.SelectedIndex = 0
        Else
            cboSearchCode3.SelectedItem = aTask.TaskSearchCode3
        End If

        If aTask.TaskSearchCode4 Is Nothing Then
            cboSearchCode4.SelectedIndex = 0
        Else
            cboSearchCode4.SelectedItem = aTask.TaskSearchCode4
        End If

        If aTask.TaskSearchCode5 Is Nothing Then
            cboSearchCode5.SelectedIndex = 0
        Else
            cboSearchCode5.SelectedItem = aTask.TaskSearchCode5
        End If

        If aTask.TaskSearchCode6 Is Nothing Then
            cboSearchCode6.SelectedIndex = 0
        Else
            cboSearchCode6.SelectedItem = aTask.TaskSearchCode6
        End If

        aTask = Nothing

        bFormLoaded = True
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Fills all six combos with the same entries: index 0 is the "Not Assigned" text, and each
    ''' later index holds the project's code object itself. SaveTaskChanges relies on index 0
    ''' meaning no code.
    ''' </summary>
    Private Sub LoadSearchCodes()
        Dim pCode As cActivitySearchCode
        mActivityCodes = mProject.ActivityCodes

        '------------------------------------------------------
        cboSearchCode1.BeginUpdate()

        ' Clearing first keeps repeated calls from adding the codes twice.
        cboSearchCode1.Items.Clear()
        cboSearchCode1.Items.Add("Not Assigned")

        For Each pCode In mActivityCodes.ActivityCodeList
            cboSearchCode1.Items.Add(pCode)
        Next

        cboSearchCode1.EndUpdate()
        cboSearchCode1.Refresh()

        '------------------------------------------------------
        cboSearchCode2.BeginUpdate()
        cboSearchCode2.Items.Clear()
        cboSearchCode2.Items.Add("Not Assigned")

        For Each pCode In mActivityCodes.ActivityCodeList
            cboSearchCode2.Items.Add(pCode)
        Next

        cboSearchCode2.EndUpdate()
        cboSearchCode2.Refresh()

        '------------------------------------------------------
        cboSearchCode3.BeginUpdate()
        cboSearchCode3.Items.Clear()
        cboSearchCode3.Items.Add("Not Assigned")

        For Each pCode In mActivityCodes.ActivityCodeList
            cboSearchCode3.Items.Add(pCode)
        Next

        cboSearchCode3.EndUpdate()
        cboSearchCode3.Refresh()

        '------------------------------------------------------
        cboSearchCode4.BeginUpdate()
        cboSearchCode4.Items.Clear()
        cboSearchCode4.Items.Add("Not Assigned")

        For Each pCode In mActivityCodes.ActivityCodeList
            cboSearchCode4.Items.Add(pCode)
        Next

        cboSearchCode4.EndUpdate()
        cboSearchCode4.Refresh()

        '------------------------------------------------------
        cboSearchCode5.BeginUpdate()
        cboSearchCode5.Items.Clear()
        cboSearchCode5.Items.Add("Not Assigned")

        For Each pCode In mActivityCodes.ActivityCodeList
            cboSearchCode5.Items.Add(pCode)
        Next

        cboSearchCode5.EndUpdate()
        cboSearchCode5.Refresh()

        '------------------------------------------------------
        cboSearchCode6.BeginUpdate()
        cboSearchCode6.Items.Clear()
        cboSearchCode6.Items.Add("Not Assigned")

        For Each pCode In mActivityCodes.ActivityCodeList
            cboSearchCode6.Items.Add(pCode)
        Next

        cboSearchCode6.EndUpdate()
        cboSearchCode6.Refresh()

        '------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Refills the fields for a task without rebuilding the combo lists and without saving, so it
    ''' expects DisplayTask to have run already. The Equals call needs mDisplayedTask to be set,
    ''' which the constructor does through DisplayTask.
    ''' </summary>
    Sub DisplayTaskDetail(ByVal pTask As cTask)
        Dim aTask As cTask
        If bFormSaving Then Exit Sub

        bFormLoaded = False

        ' The chart is looked up again only when a different task is shown.
        If Not mDisplayedTask.Equals(pTask) Then
            mDisplayedTask = pTask
            mChart = mProject.ProjChart
        End If

        aTask = pTask

        txtTaskID.Text = aTask.IDstr
        txtTaskName.Text = aTask.Name
        txtActivityID.Text = aTask.ActivityID
        txtBand.Text = aTask.Band.ID & "-" & aTask.Band.Name
        txtCalendar.Text = aTask.TaskCalendar.ToString
        txtClass.Text = aTask.Properties.ToString

        If aTask.TaskSearchCode1 Is Nothing Then
            cboSearchCode1.SelectedIndex = 0
        Else
            cboSearchCode1.SelectedItem = aTask.TaskSearchCode1
        End If

        If aTask.TaskSearchCode2 Is Nothing Then
            cboSearchCode2.SelectedIndex = 0
        Else
            cboSearchCode2.SelectedItem = aTask.TaskSearchCode2
        End If

        If aTask.TaskSearchCode3 Is Nothing Then
            cboSearchCode3.SelectedIndex = 0
        Else
            cboSearchCode3.SelectedItem = aTask.TaskSearchCode3
        End If

        If aTask.TaskSearchCode4 Is Nothing Then
            cboSearchCode4.SelectedIndex = 0
        Else
            cboSearchCode4.SelectedItem = aTask.TaskSearchCode4
        End If

        If aTask.TaskSearchCode5 Is Nothing Then
            cboSearchCode5.SelectedIndex = 0
        Else
            cboSearchCode5.SelectedItem = aTask.TaskSearchCode5
        End If

        If aTask.TaskSearchCode6 Is Nothing Then
            cboSearchCode6.SelectedIndex = 0
        Else
            cboSearchCode6.SelectedItem = aTask.TaskSearchCode6
        End If

        aTask = Nothing

        bFormLoaded = True
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Copies the six combo choices onto the displayed task every time it runs, whether or not
    ''' anything was clicked. If the task ID box no longer matches the displayed task, nothing is
    ''' written and bNeedToSave is left as it was.
    ''' </summary>
    Private Sub SaveTaskChanges()
        Dim aTask As cTask
        If mDisplayedTask Is Nothing Then Exit Sub
        If mDisplayedTask.IDstr <> txtTaskID.Text Then
            Debug.Print("Displayed Task Out of Sync")
            Exit Sub
        End If

        ' While this is True, DisplayTask and DisplayTaskDetail return at once, so the displayed
        ' task cannot change while it is being written.
        bFormSaving = True

        aTask = mDisplayedTask

        ' Index 0 is the "Not Assigned" entry and stores Nothing. With no selection, SelectedIndex
        ' is -1 and SelectedItem is Nothing, so that combo also stores Nothing.
        If cboSearchCode1.SelectedIndex = 0 Then
            aTask.TaskSearchCode1 = Nothing
        Else
            aTask.TaskSearchCode1 = cboSearchCode1.SelectedItem
        End If

        If cboSearchCode2.SelectedIndex = 0 Then
            aTask.TaskSearchCode2 = Nothing
        Else
            aTask.TaskSearchCode2 = cboSearchCode2.SelectedItem
        End If

        If cboSearchCode3.SelectedIndex = 0 Then
            aTask.TaskSearchCode3 = Nothing
        Else
            aTask.TaskSearchCode3 = cboSearchCode3.SelectedItem
        End If

        If cboSearchCode4.SelectedIndex = 0 Then
            aTask.TaskSearchCode4 = Nothing
        Else
            aTask.TaskSearchCode4 = cboSearchCode4.SelectedItem
        End If

        If cboSearchCode5.SelectedIndex = 0 Then
            aTask.TaskSearchCode5 = Nothing
        Else
            aTask.TaskSearchCode5 = cboSearchCode5.SelectedItem
        End If

        If cboSearchCode6.SelectedIndex = 0 Then
            aTask.TaskSearchCode6 = Nothing
        Else
            aTask.TaskSearchCode6 = cboSearchCode6.SelectedItem
        End If

        aTask = Nothing
        bFormSaving = False
        bNeedToSave = False
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saves only when a combo was clicked. After btnClose has already saved, bNeedToSave is
        ' False here, so the task is not written twice.
        If bNeedToSave Then Call SaveTaskChanges()
        Call SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmTaskSearchCodes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Taken again at load time, so the minimum follows the size the form has when it is first
        ' shown.
        mStartWidth = Me.Width
        mStartHeight = Me.Height

        ' Centers the dialog over ofMain. For example, with ofMain at Top 100 and Height 600 and
        ' this form 200 high, Top = 100 + 300 - 100 = 300. The position is set before the saved
        ' dialog settings are loaded.
        Me.Top = (ofMain.Top + ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = (ofMain.Left + ofMain.Width / 2) - (Me.Width / 2)

        LoadDialogSettingsFromFile(Me, True, False, True)

        ' The pin image follows whatever TopMost value the form has after the settings load:
        ' PushpinHS2 when pinned and PushpinHS1 when not.
        If Me.TopMost Then
            btnTopmost.Image = My.Resources.PushpinHS2
        Else
            btnTopmost.Image = My.Resources.PushpinHS1
        End If

        Me.Focus()
        txtTaskName.Focus()
        txtTaskName.SelectAll()

    End Sub

    Private Sub frmTaskSearchCodes_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Any resize below the starting size is pushed back to it. The new assignment raises
        ' Resize again, but by then the size already passes the check.
        If Me.Width < mStartWidth Then
            Me.Width = mStartWidth
        End If

        If Me.Height < mStartHeight Then
            Me.Height = mStartHeight
        End If

    End Sub

    Private Sub btnTaskPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaskPrev.Click
        Dim pChart As frmChart
        Dim aNewTask As cTask

        pChart = mChart

        ' The current task's choices are saved before mDisplayedTask moves to its neighbour,
        ' because the combos still hold that task's values at this point.
        Call SaveTaskChanges()

        aNewTask = mProject.Tasks.PrevTask(mDisplayedTask)

        ' When there is no previous task, the chart selection and the form are both left
        ' unchanged.
        If Not aNewTask Is Nothing Then

            ' Deselects the chart's current selection so that only the new task is selected,
            ' matching the task shown here.
            pChart.SelectedTasks.DeSelect()
            pChart.SelectedTasks.Clear()

            pChart.SelectedTask = aNewTask
            pChart.Refresh()

            ' DisplayTaskDetail does not save, which is why the save happened above.
            Call DisplayTaskDetail(aNewTask)

        End If

        pChart = Nothing
    End Sub

    Private Sub btnTaskNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaskNext.Click
        Dim pChart As frmChart
        Dim aNewTask As cTask

        pChart = mChart

        ' Same order as Prev: save, find the neighbour, then move the chart selection and the form
        ' together.
        Call SaveTaskChanges()

        aNewTask = mProject.Tasks.NextTask(mDisplayedTask)

        If Not aNewTask Is Nothing Then

            pChart.SelectedTasks.DeSelect()
            pChart.SelectedTasks.Clear()

            pChart.SelectedTask = aNewTask
            pChart.Refresh()

            Call DisplayTaskDetail(aNewTask)

        End If

        pChart = Nothing
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Call SaveTaskChanges()

        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by all six combos. Using Click rather than a selection-changed event means the
    ''' selections set in code by DisplayTask and DisplayTaskDetail do not raise it.
    ''' </summary>
    Private Sub cboSearchCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCode1.Click, cboSearchCode2.Click, cboSearchCode3.Click, cboSearchCode4.Click, cboSearchCode5.Click, cboSearchCode6.Click
        bNeedToSave = True
    End Sub

#Region "btnTopmost"
    Private Sub btnTopmost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTopmost.Click

        ' Clicks while the form is being filled are ignored.
        If bFormLoaded = False Then Exit Sub

        ' Flips the window's always-on-top state and swaps the pin image to match: PushpinHS2
        ' means pinned.
        If Me.TopMost = True Then
            Me.TopMost = False
            btnTopmost.Image = My.Resources.PushpinHS1

        Else
            Me.TopMost = True
            btnTopmost.Image = My.Resources.PushpinHS2
        End If

    End Sub
#End Region

End Class
