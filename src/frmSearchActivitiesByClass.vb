''' <summary>
''' Dialog that finds chart activities by ticked class and either marks them search-selected,
''' unmarks them, or opens them in a table.
''' </summary>
Public Class frmSearchActivitiesByClass
    Private mTasksToSearch As colTasks      ' All/Open Tasks To Search
    Private mSelectedTasks As colTasks      ' Current Selection of Tasks
    Private mClasses As colProperties       ' The Collection of Classifications
    Private mChart As frmChart
    Private mProject As cDalreliaProject

    ''' <summary>
    ''' pProject must not be Nothing, because the chart is read from it here.
    ''' </summary>
    Sub New(ByVal pTasksToSearch As colTasks, ByVal pClasses As colProperties, ByVal pSelectedTasks As colTasks, ByVal pProject As cDalreliaProject)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTasksToSearch = pTasksToSearch
        mSelectedTasks = pSelectedTasks
        mClasses = pClasses
        mProject = pProject
        mChart = pProject.ProjChart

        ' Hidden until a search runs, so no stale count shows on open.
        lblFound.Visible = False

        LoadClasses()

        ' Force a refresh so the classes are visible immediately
        Me.Refresh()

    End Sub

    Private Sub LoadClasses()
        ' Purpose   : This is solely to allow the user to choose 
        '             Input Variables :
        '                   none
        '             Output Variables:
        '                   screen

        ' Note that this is the same routine as is called from frmDefineSearchActivity
        ' I have to duplicate it here because I can't get access to the other form quite yet.

        Me.lvwClasses.Items.Clear()

        ' Replaces the designer columns, so widths set here win, for example 40 for "#" instead of
        ' 30.
        Me.lvwClasses.Columns.Clear()
        With Me.lvwClasses.Columns
            Dim ch As ColumnHeader
            ch = .Add("#", 40)
            ch = .Add("ID", 40)
            ch = .Add("Name", 180)
            ch = .Add("GUID", 240)
        End With

        ' The item text is this running number. With Sorting set to Ascending, the list sorts it
        ' as text, so "10" lands before "2".
        Dim lItemNo As Integer = 1
        For Each lproperty As cProperties In mClasses.PropertiesList
            Dim llItem As ListViewItem
            llItem = Me.lvwClasses.Items.Add(lItemNo.ToString)
            llItem.Tag = lproperty
            LoadListItemWithClassInfo(llItem)
            lItemNo += 1
        Next

        ' Force a refresh so the classes are visible immediately
        Me.lvwClasses.Refresh()

    End Sub

    Sub LoadListItemWithClassInfo(ByVal pListItem As ListViewItem)
        Dim lProperty As cProperties

        lProperty = CType(pListItem.Tag, cProperties)

        If Not lProperty Is Nothing Then
            ' Zero-padded to three digits: 7 becomes "007", while 1234 stays "1234".
            Dim lNumberStr As String = lProperty.ID.ToString("000")
            Dim lSubItem As New ListViewItem.ListViewSubItem(pListItem, lNumberStr)
            pListItem.SubItems.Add(lSubItem)

            lSubItem = New ListViewItem.ListViewSubItem(pListItem, lProperty.Name)
            pListItem.SubItems.Add(lSubItem)

            lSubItem = New ListViewItem.ListViewSubItem(pListItem, lProperty.globalID)
            pListItem.SubItems.Add(lSubItem)
        End If

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Select the Selected Tasks - or Create the Table
        Dim lSearchSelectedTasks As colTasks = Nothing
        Dim lSavedSearchSelectedTasks As colTasks

        lblFound.Visible = False

        Me.Cursor = Cursors.WaitCursor

        ' Save the Selected Tasks to be restored later
        lSavedSearchSelectedTasks = mProject.Tasks.SearchSelected()
        ' The snapshot above is taken before ResetSelections, so it holds the search selection as
        ' it stood before this click.
        Me.mChart.ResetSelections()

        ' Select and De-Select return a collection. Create Table builds one and shows it only when
        ' it is non-empty.
        If rbnSelectActivities.Checked Or rbnDeSelectActivities.Checked Then
            ' Select or Deselect the activities
            lSearchSelectedTasks = Me.SelectActivitiesByClass()
        Else
            ' We create a Table - 
            ' We haven't created a new Selection to restore
            lSearchSelectedTasks = Me.GetActivitiesByClass()
            ' This is Nothing only when the task or class list is missing.
            If Not lSearchSelectedTasks Is Nothing Then
                If lSearchSelectedTasks.Count > 0 Then
                    Dim lform As New frmTableTasks(mProject, lSearchSelectedTasks)
                    lform.Show()
                End If
            End If
        End If

        lblFound.Visible = True
        ' The Nothing case leaves the chart's search selection as reset above and reports zero.
        If Not lSearchSelectedTasks Is Nothing Then
            ' Put the Searched Tasks Into their Selected State
            If rbnDeSelectActivities.Checked Then
                ' De-Select unmarks the found tasks and drops them from the snapshot. The
                ' snapshot, now without them, is then re-marked below.
                lSearchSelectedTasks.SetSearchAndSelected = False
                lSavedSearchSelectedTasks.RemoveCollection(lSearchSelectedTasks)
            Else
                ' Every mode other than De-Select merges the found tasks into the snapshot.
                lSavedSearchSelectedTasks.AddCollection(lSearchSelectedTasks, False)
            End If
            ' The combined set is marked again, because ResetSelections ran in between.
            lSavedSearchSelectedTasks.SetSearchAndSelected = True
            Me.mChart.SelectedTasks = lSavedSearchSelectedTasks
            ' This reports how many tasks this search found, not the size of the set handed to the
            ' chart. For example, 5 kept plus 3 found gives the chart both sets, but the label
            ' says 3.
            lblFound.Text = lSearchSelectedTasks.Count & " Activities Selected"
        Else
            lblFound.Text = "0 Activities Selected"
        End If

        Me.mChart.pbxChartRefresh()

        Me.Cursor = Cursors.Default

    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub lvwClasses_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwClasses.ColumnClick
        Me.lvwClasses.ListViewItemSorter = Comparer(Of ListViewItem).Create(Function(x, y) x.SubItems(e.Column).Text.CompareTo(y.SubItems(e.Column).Text))
    End Sub

    Private Function GetActivitiesByClass() As colTasks
        Dim lTask As cTask
        Dim lProperties As cProperties

        ' Returning Nothing here, rather than an empty collection, is what the caller treats as "0
        ' Activities Selected".
        If mTasksToSearch Is Nothing Then Return Nothing
        If mClasses Is Nothing Then Return Nothing

        Me.Cursor = Cursors.WaitCursor

        ' Create a new collection for all the search items
        Dim lItemCollection As New colTasks(mProject)

        ' Run through all the classes in the search class list
        For Each lListItem As ListViewItem In Me.lvwClasses.CheckedItems
            Dim lID As String
            lProperties = CType(lListItem.Tag, cProperties)

            If Not (lProperties Is Nothing) Then
                lID = lProperties.globalID
                ' Run Through all the tasks in the list to find ones that
                ' are member of our class and if so then add to the list
                ' we are creating that will be a new column in the table
                For Each lTask In mTasksToSearch.TaskList
                    ' Matching is by globalID text. Every task in TaskList needs Properties set,
                    ' or this line throws.
                    If lID = lTask.Properties.globalID Then
                        lItemCollection.Add(lTask, False)
                    End If
                Next
            End If
        Next

        GetActivitiesByClass = lItemCollection

    End Function

    ' Replaces the SelectActivitiesByClass Sub from modMain2.vb so we can display double the time.
    Private Function SelectActivitiesByClass() As colTasks
        ' Purpose   : Allows the user to select the activities by Class
        '             Input Variables :
        '                   none
        '             Output Variables:
        '                   User Formats
        Dim lProperties As cProperties

        ' The result starts as an empty collection, but the two guards below return Nothing
        ' instead.
        SelectActivitiesByClass = New colTasks(mProject)

        ' Get the search tasks
        If mTasksToSearch Is Nothing Then Return Nothing

        ' Get the classifications in the classes
        If mClasses Is Nothing Then Return Nothing

        ' Select or Deselect the activities
        For Each lListItem As ListViewItem In Me.lvwClasses.CheckedItems
            ' Run through all the classes in the search class list
            Dim lID As String
            lProperties = CType(lListItem.Tag, cProperties)

            If Not (lProperties Is Nothing) Then
                lID = lProperties.globalID
                ' Run Through all the tasks in the list to find ones that
                ' are member of our class and if so then add to the list
                ' we are creating that will be a new column in the table
                For Each lTask As cTask In mTasksToSearch.TaskList
                    If lID = lTask.Properties.globalID Then
                        SelectActivitiesByClass.Add(lTask, False)
                    End If
                Next
            End If
        Next

    End Function


    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    ''' <summary>
    ''' This runs on many events and copies the project flags onto the checkboxes. Selected wins if
    ''' both flags are set, and Unselected is then cleared. Setting Checked fires CheckedChanged
    ''' only when the value changes, and that handler resets chart selections.
    ''' </summary>
    Private Sub frmSearchActivitiesByClass_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus, Me.Enter, Me.MouseEnter, Me.Activated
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

    Private Sub frmSearchActivitiesByClass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Centres the dialog over ofMain. The settings loaded below run afterwards.
        Me.Top = CInt((ofMain.Top + ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt((ofMain.Left + ofMain.Width / 2) - (Me.Width / 2))

        Me.Text = "P:" & mProject.ID.ToString & "-Search Activities by Class"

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

        LoadDialogSettingsFromFile(Me, True, False, True)

        ' Checked after LoadDialogSettingsFromFile, so the pin image matches whatever TopMost is
        ' at that point.
        If Me.TopMost Then
            btnTopmost.Image = My.Resources.PushpinHS2
        Else
            btnTopmost.Image = My.Resources.PushpinHS1
        End If
    End Sub

    Private Sub rbnCreateActivityTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnCreateActivityTable.Click, rbnSelectActivities.Click, rbnDeSelectActivities.Click
        lblFound.Visible = False
    End Sub


    Private Sub btnClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSelected.Click
        ' Put all Search Selected Products into a Non-Selected State
        mChart.ResetSelections()
        ' This clears the flag on every task in the project, not only on the ones the last search
        ' found.
        mProject.Tasks.SetSearchAndSelected = False
        lblFound.Text = "0 Activities Selected"
        mChart.pbxChartRefresh()
    End Sub

    Private Sub chkHideAllSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideAllSelected.CheckedChanged
        ' The two hide options exclude each other. Unchecking the other box runs its own handler
        ' first, which clears its flag and refreshes the chart.
        If chkHideAllSelected.Checked Then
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

        ' Update the Display
        Dim lSelectedTasks As New colTasks(mProject)
        mChart.ResetSelections()
        lSelectedTasks = mProject.Tasks.SearchSelected

        ' We are selected
        lSelectedTasks.SetSelected = True

        ' Tasks loaded as search-selected are also marked selected, and they replace the dialog's
        ' current selection.
        mSelectedTasks = lSelectedTasks
        mChart.pbxChartRefresh()
    End Sub

    Private Sub frmSearchActivitiesByClass_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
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
        ' PushpinHS2 shows the pinned state and PushpinHS1 the unpinned one, the same as on load.
        If Me.TopMost = True Then
            Me.TopMost = False
            btnTopmost.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            btnTopmost.Image = My.Resources.PushpinHS2
        End If
    End Sub
End Class
