' A Windows Forms dialog that shows a holiday collection in a four-column list and lets the user
' add, edit, delete, sort, load, merge, reset and save holidays. Each constructor settles the
' working collection in the Holidays field, loading holidays through LoadHolidaysFromFile when
' none are supplied, and the Load handler then fills the list from it with LoadListViewFromCol.
' Every list row carries its cHoliday in Tag, so the edit and delete handlers change the
' collection object and the row together. Closing through CloseHolidaysForm hands the working
' collection back to DefaultHolidays, the selected calendar, or both.
Option Explicit On

Imports System.Collections.ObjectModel


Public Class frmHolidays


    ''' <summary>
    ''' Working collection that every handler reads and changes, and the reference CloseHolidaysForm
    ''' passes back; the reset menu replaces it with a new object rather than clearing it.
    ''' </summary>
    Private Shadows Holidays As colHolidays
    Private mUserHolidays As colHolidays                       'Holidays Loaded from a file by the user
    Private mSelectedHoliday As cHoliday
    ''' <summary>
    ''' Stays Nothing when the two-argument constructor is used, and that is what sends
    ''' CloseHolidaysForm down its DefaultHolidays-only path.
    ''' </summary>
    Private mProjSpan As cProjectSpan = Nothing                'Project Span Object to Create Project Time View For
    ''' <summary>
    ''' Calendar ID 0 is the one whose holidays are also assigned to DefaultHolidays on close.
    ''' </summary>
    Private mCalID As Integer                       'Calendar ID we are creating holidy for
    ''' <summary>
    ''' Receives the working collection on close; stays Nothing under the two-argument constructor.
    ''' </summary>
    Private mCalendar As cCalendar
    Private mProject As cDalreliaProject = Nothing

    ''' <summary>
    ''' Builds the dialog for one calendar of a project span. pProjectSpan must not be Nothing,
    ''' because its Calendars are read at once; LabelEdit is switched on here, but BeforeLabelEdit
    ''' cancels every edit.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pHolidays As colHolidays, ByVal pProjectSpan As cProjectSpan, ByVal pCalID As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
        mProjSpan = pProjectSpan
        mSelectedHoliday = Nothing
        btnEditHoliday.Enabled = False
        lvwHolidays.LabelEdit = True
        Me.mCalID = pCalID
        ' The calendar is read at index pCalID + 1, so calendar ID 0 maps to Calendars(1) and ID 2
        ' maps to Calendars(3).
        mCalendar = pProjectSpan.Calendars(pCalID + 1)

        ' Three cases: no collection creates and loads one without asking; an empty collection
        ' asks the user, naming the calendar's ID and name, before loading; a filled collection is
        ' used as it is. In every case Me.Holidays ends up referencing pHolidays.
        If pHolidays Is Nothing Then
            pHolidays = New colHolidays
            pHolidays.LoadHolidaysFromFile(mProject, "")
            Me.Holidays = pHolidays
        ElseIf pHolidays.Count = 0 Then
            Select Case MsgBox("No Holidays Defined " & vbCrLf & _
                                "Calendar (" & mCalendar.ID & ")-" & mCalendar.Name & vbCrLf & _
                                "Load Default Holidays?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
                Case MsgBoxResult.Yes
                    pHolidays.LoadHolidaysFromFile(mProject, "")
                    Me.Holidays = pHolidays
                Case Else
                    Me.Holidays = pHolidays
            End Select
        Else
            Me.Holidays = pHolidays
        End If
    End Sub

    ''' <summary>
    ''' Builds the dialog without a project span or calendar, so mProjSpan and mCalendar stay
    ''' Nothing and closing sets only DefaultHolidays. Unlike the calendar constructor, an empty
    ''' collection is filled without asking the user.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pHolidays As colHolidays)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject

        If pHolidays Is Nothing Then
            pHolidays = New colHolidays
            pHolidays.LoadHolidaysFromFile(pProject, "")
            Me.Holidays = pHolidays
        ElseIf pHolidays.Count = 0 Then
            pHolidays.LoadHolidaysFromFile(pProject, "")
            Me.Holidays = pHolidays
        Else
            Me.Holidays = pHolidays
        End If
        mSelectedHoliday = Nothing
        btnEditHoliday.Enabled = False
        lvwHolidays.LabelEdit = True
    End Sub

    ''' <summary>
    ''' Loads the Holidays and Project Settings from the Defaults when the addin is first loaded
    ''' </summary>
    ''' <remarks></remarks>

    Public Sub LoadProgramDefaultHolidays()

        Try
            Dim appInfo As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo = _
                My.Application.Info
            Dim fName As String

            ' The defaults file Holidays.chf is read from the application's own directory, with
            ' Nothing passed in place of a project.
            fName = appInfo.DirectoryPath & "\Holidays.chf"
            If Holidays Is Nothing Then
                Holidays = New colHolidays
            End If
            ' Loads into the existing collection when there is one; any exception, including one
            ' from a missing file, is only written to the debug output and never shown to the
            ' user.
            Holidays.LoadHolidaysFromFile(Nothing, fName)
        Catch ex As Exception
            Debug.Print("Unable to Load Default Holidays: " & ex.Message)
        End Try

    End Sub

    
    ''' <summary>
    ''' Persists the dialog's settings through SaveDialogSettingsToFile whenever the form closes,
    ''' whichever button or menu started the close.
    ''' </summary>
    Private Sub frmHolidays_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmHolidays_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On failure only a message is shown; the form still opens with whatever rows were added
        ' before the error.
        If Not LoadListViewFromCol() Then
            MsgBox("Cannot Load Holidays")
        End If

        ' Centres the dialog over ofMain: with ofMain.Top 100, ofMain.Height 600 and a dialog
        ' height of 400, Top becomes 100 + 300 - 200 = 200. The "/" results are Double and are
        ' converted back to whole pixels on assignment.
        Me.Top = ofMain.Top + ((ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)

        ' Runs after the centring, so any bounds it restores replace the centred position.
        LoadDialogSettingsFromFile(Me, True, True, True)
        ' No built-in sort order, so rows keep the collection's order until a column header is
        ' clicked.
        lvwHolidays.Sorting = SortOrder.None
        lvwHolidays.View = View.Details
        btnEditHoliday.Enabled = False

        Me.SuspendLayout()
        lvwHolidays.LabelEdit = True
        Me.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Loads the Holidays Collection into the List Box
    ''' </summary>
    ''' <returns>Boolean True if list filled</returns>
    ''' <remarks></remarks>
    Public Function LoadListViewFromCol(Optional pDateKey As String = "") As Boolean
        ' Under On Error, any failure jumps to ErrHandler while the return value is still its
        ' default False; a full run sets True and then falls through the same label, so the
        ' cleanup runs on both paths.
        On Error GoTo ErrHandler
        Dim dataItem As System.Windows.Forms.ListViewItem
        Dim colHdr As System.Windows.Forms.ColumnHeader
        Dim iHoliday As cHoliday
        Dim dtHoliday As String

        ' Rows and columns are both rebuilt on every call, so the column order here (Date 0, ID 1,
        ' Name 2, Workday 3) is what the edit handlers rely on when they write SubItems(2) and
        ' SubItems(3).
        lvwHolidays.Items.Clear()
        lvwHolidays.Columns.Clear()
        With lvwHolidays.Columns
            colHdr = .Add("Date", 80)
            colHdr = .Add("ID", 40)
            colHdr = .Add("Name", 200)
            colHdr = .Add("Workday", 60)
        End With
        For Each iHoliday In Holidays.HolidayList
            ' The row text is the holiday date as zero-padded year-month-day, so text order
            ' matches date order when the Date column is sorted, and the same string serves as the
            ' pDateKey used to reselect a row.
            dtHoliday = iHoliday.HolidayDate.Date.ToString("yyyy-MM-dd")
            dataItem = lvwHolidays.Items.Add(dtHoliday)
            dataItem.Tag = iHoliday
            LoadListItemWithHoliday(dataItem)
        Next
        lvwHolidays.Refresh()
        ' With a key, the first row whose text starts with it is selected and scrolled into view;
        ' an empty key or no match leaves nothing selected.
        If pDateKey <> "" Then
            dataItem = lvwHolidays.FindItemWithText(pDateKey)
            If dataItem IsNot Nothing Then
                dataItem.Selected = True
                dataItem.EnsureVisible()
            End If
        End If
        LoadListViewFromCol = True

ErrHandler:
        colHdr = Nothing
        dataItem = Nothing
        Exit Function
    End Function

    ''' <summary>
    ''' Loads the sub items into the passed ListListViewItem
    ''' </summary>
    ''' <param name="pListItem">the ListViewItem to load</param>
    ''' <remarks></remarks>
    Public Sub LoadListItemWithHoliday(ByVal pListItem As System.Windows.Forms.ListViewItem)
        ' Appends the ID, Name and Workday subitems after the date text the caller already set, in
        ' the column order LoadListViewFromCol creates; calling it twice on one item would add
        ' extra subitems.
        Dim iHoliday As cHoliday
        Dim dataSubItem As System.Windows.Forms.ListViewItem.ListViewSubItem
        Dim strID As String

        iHoliday = pListItem.Tag
        If iHoliday IsNot Nothing Then
            ' IDs are padded to three digits, so ID 7 shows as "007" and sorts before "012" when
            ' the ID column is compared as text.
            strID = iHoliday.ID.ToString("000")
            dataSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, strID)
            pListItem.SubItems.Add(dataSubItem)

            dataSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, iHoliday.Name)
            pListItem.SubItems.Add(dataSubItem)
        End If

        ' Workday is shown as "YES" or "NO"; the edit handlers write the same two strings into
        ' SubItems(3).
        If iHoliday.WorkDay Then
            dataSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "YES")
            pListItem.SubItems.Add(dataSubItem)
        Else
            dataSubItem = New System.Windows.Forms.ListViewItem.ListViewSubItem(pListItem, "NO")
            pListItem.SubItems.Add(dataSubItem)
        End If
    End Sub

    Private Sub lvwHolidays_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lvwHolidays.AfterLabelEdit
        'Do nothing
    End Sub

    'Make sure list item text is not allowed to be changed when the item
    '|is selected - otherwise will appear in listbox using LabelEdit
    Private Sub lvwHolidays_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lvwHolidays.BeforeLabelEdit
        ' Every label edit is cancelled here, so even though LabelEdit is set to True elsewhere,
        ' row text can never be changed in place.
        e.CancelEdit = True

    End Sub

    Private Sub lvwHolidays_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwHolidays.Click
        If lvwHolidays.SelectedItems.Count > 0 Then
            btnEditHoliday.Enabled = True
        Else
            btnEditHoliday.Enabled = False
        End If
        ' After the first click LabelEdit is switched off; the edit button follows whether any row
        ' is selected.
        lvwHolidays.LabelEdit = False
    End Sub

    Private Sub ColumnClick(ByVal o As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwHolidays.ColumnClick
        ' Installs a comparer on the clicked column's subitem text, and assigning
        ' ListViewItemSorter re-sorts the list at once. The order is always ascending by
        ' culture-aware string comparison, so clicking the same header again gives the same order.
        ' The lambda captures e, so each click fixes the column it compares.
        lvwHolidays.ListViewItemSorter = Comparer(Of ListViewItem).Create(Function(x, y) x.SubItems(e.Column).Text.CompareTo(y.SubItems(e.Column).Text))
    End Sub

    Private Sub lvwHolidays_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwHolidays.DoubleClick
        Dim mListView As System.Windows.Forms.ListView
        Dim pListView As frmEditHoliday
        Dim rslt As DialogResult

        mListView = CType(sender, System.Windows.Forms.ListView)

        Dim pListItem As System.Windows.Forms.ListViewItem = Nothing
        If mListView.SelectedItems.Count > 0 Then pListItem = mListView.SelectedItems(0)
        If pListItem Is Nothing Then
            btnEditHoliday.Enabled = False
            Exit Sub
        End If
        ' The row's Tag holds the cHoliday held by the collection, so the changes below act on
        ' that holiday directly.
        mSelectedHoliday = pListItem.Tag
        If mSelectedHoliday Is Nothing Then
            btnEditHoliday.Enabled = False
            Exit Sub
        End If
        btnEditHoliday.Enabled = True
        pListView = New frmEditHoliday(mSelectedHoliday, Holidays)
        pListView.Text = "Edit Holiday"
        pListView.LoadHoliday()
        ' On OK only Name and WorkDay are copied back, never the date. The row's Name and Workday
        ' cells are updated in place without rebuilding the list.
        rslt = pListView.ShowDialog()
        If rslt = Windows.Forms.DialogResult.OK Then
            mSelectedHoliday.Name = pListView.Holiday.Name
            mSelectedHoliday.WorkDay = pListView.Holiday.WorkDay
            pListItem.SubItems(2).Text = mSelectedHoliday.Name
            If mSelectedHoliday.WorkDay Then
                pListItem.SubItems(3).Text = "YES"
            Else
                pListItem.SubItems(3).Text = "NO"
            End If
        End If
        pListView = Nothing
    End Sub

    'Delete All the Highlighted items from the collection
    Private Sub cmdDeleteHoliday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteHoliday.Click
        ' When more than one row is selected, one confirmation covers them all and DleteAll skips
        ' the per-row prompts; with a single row, that row gets its own prompt and Cancel stops
        ' the loop.
        Dim DleteAll As Boolean = False
        Dim rslt As DialogResult
        Dim HolidayIndex As Integer

        If lvwHolidays.Items.Count = 0 Then
            MsgBox("No Holidays to Delete!" & vbCrLf, MsgBoxStyle.Information)
            Exit Sub
        End If

        If lvwHolidays.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If lvwHolidays.SelectedItems.Count > 1 Then
            rslt = MsgBox("Delete the " & lvwHolidays.SelectedItems.Count & " Selected Holidays?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question)
            If rslt = Windows.Forms.DialogResult.OK Then
                DleteAll = True
            Else : Exit Sub
            End If
        End If

        Dim colHoliday As cHoliday
        Dim pListItem As System.Windows.Forms.ListViewItem

        For Each pListItem In lvwHolidays.SelectedItems
            colHoliday = pListItem.Tag
            If colHoliday IsNot Nothing Then
                If DleteAll Then
                    rslt = MsgBoxResult.Ok
                Else
                    rslt = MsgBox("Delete " & colHoliday.Name & " Holiday " & vbCrLf & _
                                  "       " & colHoliday.HolidayDate & "?" & vbCrLf, _
                                  MsgBoxStyle.OkCancel Or MsgBoxStyle.Question)
                    If rslt = MsgBoxResult.Cancel Then Exit For
                End If
                ' Each confirmed holiday is removed from the collection first, then its row, and
                ' the row that moves into its place is selected, or the new last row if the
                ' removed one was last. Example: with five rows, removing index 4 leaves four and
                ' the index is clamped to 3; removing the only row leaves -1, so nothing is
                ' selected.
                If rslt = MsgBoxResult.Ok Then
                    Holidays.Remove(colHoliday)
                    HolidayIndex = pListItem.Index
                    lvwHolidays.Items.Remove(pListItem)
                    If HolidayIndex >= lvwHolidays.Items.Count Then
                        HolidayIndex = lvwHolidays.Items.Count - 1
                    End If
                    If HolidayIndex >= 0 Then
                        pListItem = lvwHolidays.Items.Item(HolidayIndex)
                        pListItem.Selected = True
                        lvwHolidays.Focus()
                    End If
                    lvwHolidays.Refresh()
                End If
            End If
        Next
    End Sub

    Private Sub cmdCloseForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseForm.Click
        ' Sets the dialog result to OK before the shared close; the Close menu goes through the
        ' same close without setting it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        CloseHolidaysForm()
    End Sub

    'Contains the common code to Close this Form
    Private Sub CloseHolidaysForm()
        ' With a project span, the working collection is assigned to the calendar, and also to
        ' DefaultHolidays when the calendar ID is 0; without a span, only DefaultHolidays receives
        ' it.
        If mProjSpan IsNot Nothing Then
            If mCalID = 0 Then
                DefaultHolidays = Holidays
            End If
            If mCalendar IsNot Nothing Then
                mCalendar.Holidays = Holidays
            End If
        Else
            DefaultHolidays = Holidays
        End If
        Me.Close()
    End Sub

    'Edit the selected item
    Private Sub cmdEditHoliday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditHoliday.Click
        ' Same flow as the double-click handler, but after OK it rebuilds the whole list and
        ' reselects the edited holiday by its date text.
        Dim pListView As frmEditHoliday
        Dim rslt As DialogResult
        Dim pListItem As System.Windows.Forms.ListViewItem = Nothing
        If lvwHolidays.SelectedItems.Count > 0 Then pListItem = lvwHolidays.SelectedItems(0)
        If pListItem Is Nothing Then
            btnEditHoliday.Enabled = False
            Exit Sub
        End If
        mSelectedHoliday = pListItem.Tag
        If mSelectedHoliday Is Nothing Then
            btnEditHoliday.Enabled = False
            Exit Sub
        End If
        btnEditHoliday.Enabled = True

        If mSelectedHoliday Is Nothing Then
            MsgBox("Select Holiday to edit")
            Exit Sub
        End If
        pListView = New frmEditHoliday(mSelectedHoliday, Holidays)            'frmHolidayEditor with current holiday values - may change data
        pListView.Text = "Edit Holiday"
        pListView.LoadHoliday()                 'Load the holiday into the editor form
        pListView.Enabled = True
        rslt = pListView.ShowDialog            'Show the form modally
        If rslt = Windows.Forms.DialogResult.OK Then
            mSelectedHoliday.Name = pListView.Holiday.Name
            mSelectedHoliday.WorkDay = pListView.Holiday.WorkDay
            pListItem.SubItems(2).Text = mSelectedHoliday.Name
            If mSelectedHoliday.WorkDay Then
                pListItem.SubItems(3).Text = "YES"
            Else
                pListItem.SubItems(3).Text = "NO"
            End If
            ' The date key brings the edited row back into selection and view after the rebuild.
            LoadListViewFromCol(mSelectedHoliday.HolidayDate.Date.ToString("yyyy-MM-dd"))
        End If
        pListView = Nothing
    End Sub
    ''' <summary>
    ''' Creates a holiday with an ID from GetUniqueID for the editor to fill; the holidays actually
    ''' added are new cHoliday objects built from the editor's controls once it returns OK.
    ''' </summary>
    Private Sub cmdAddHoliday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddHoliday.Click
        Dim aHolidayID As Long
        aHolidayID = Holidays.GetUniqueID
        Dim newHoliday As New cHoliday(aHolidayID)
        Dim pListView As frmEditHoliday = New frmEditHoliday(newHoliday, Holidays)            'frmHolidayEditor with current holiday values - may change data
        pListView.Text = "Add New Holiday"
        Dim rslt As DialogResult = pListView.ShowDialog               'Show the form modally

        If rslt = Windows.Forms.DialogResult.OK Then
            With pListView
                'For partial year holiday add holidays for all years created
                If .dtpEndYear.Value.Year > .dtpStartYear.Value.Year Then 'Add Holidys for Multiple years
                    For iYear As Integer = .dtpStartYear.Value.Year To .dtpEndYear.Value.Year
                        newHoliday = New cHoliday
                        ' The day is capped by Date.DaysInMonth for that year, so day 31 in a
                        ' 30-day month becomes 30, and day 29 of February becomes 28 in non-leap
                        ' years but stays 29 in leap years.
                        newHoliday.HolidayDate = New Date(iYear, .dtpMonth.Value.Month, Math.Min(.dtpDay.Value.Day, Date.DaysInMonth(iYear, .dtpMonth.Value.Month)))
                        newHoliday.Name = .txtName.Text
                        ' Workday is True only when the selected item equals "Yes" exactly; with
                        ' no selection the value is Nothing, which compares unequal, so it is
                        ' False.
                        Dim wd As String = .cbxWorkday.SelectedItem
                        If wd = "Yes" Then
                            newHoliday.WorkDay = True
                        Else
                            newHoliday.WorkDay = False
                        End If
                        Holidays.Add(newHoliday)
                    Next
                    LoadListViewFromCol()
                Else        'Add Holiday for single year
                    newHoliday = New cHoliday
                    newHoliday.HolidayDate = New Date(.dtpStartYear.Value.Year, .dtpMonth.Value.Month, Math.Min(.dtpDay.Value.Day, Date.DaysInMonth(.dtpStartYear.Value.Year, .dtpMonth.Value.Month)))
                    newHoliday.Name = .txtName.Text

                    Dim wd As String = .cbxWorkday.SelectedItem
                    If wd = "Yes" Then
                        newHoliday.WorkDay = True
                    Else
                        newHoliday.WorkDay = False
                    End If
                    ' In the single-year case the added holiday also becomes mSelectedHoliday; the
                    ' multi-year case leaves mSelectedHoliday unchanged.
                    Holidays.Add(newHoliday)
                    LoadListViewFromCol()
                    mSelectedHoliday = newHoliday
                End If
            End With
            Me.lvwHolidays.Refresh()
        End If
        pListView = Nothing
    End Sub

    ''' <summary>
    ''' Handles presses on both the form and the list; the edit button ends up enabled only when
    ''' GetItemAt finds a row at the press point.
    ''' </summary>
    Private Sub lvwHolidays_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, lvwHolidays.MouseDown
        Dim pHoliday As cHoliday
        btnEditHoliday.Enabled = False
        Dim pListItem As System.Windows.Forms.ListViewItem = lvwHolidays.GetItemAt(e.X, e.Y)
        If pListItem Is Nothing Then
            btnEditHoliday.Enabled = False
            Exit Sub
        End If
        pHoliday = pListItem.Tag
        If pHoliday Is Nothing Then
            btnEditHoliday.Enabled = False
        End If
        btnEditHoliday.Enabled = True
    End Sub

    ''' <summary>
    ''' After a Yes, the chosen file is loaded into the current collection object, which is created
    ''' first if missing; LoadHolidaysFromFile decides what happens to the holidays already in it. A
    ''' cancelled file dialog returns an empty name, and nothing changes.
    ''' </summary>
    Private Sub mnuOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        Dim rslt As MsgBoxResult = MsgBox("Delete all Defined Holidays and load" & vbCrLf & _
                                          "the Holidays from the file you select?", _
                                          MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
        If rslt = MsgBoxResult.Yes Then
            Dim fName As String = GetUserFileNameForOpen()
            If fName <> "" Then
                If Holidays Is Nothing Then
                    Holidays = New colHolidays
                End If
                Holidays.LoadHolidaysFromFile(Nothing, fName)
                LoadListViewFromCol()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The file is read into a separate collection first and added to the working one only when it
    ''' holds at least one holiday, so an empty file leaves the list untouched.
    ''' </summary>
    Private Sub mnuMerge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMerge.Click
        Dim mHols As colHolidays = Nothing
        Dim rslt As MsgBoxResult = MsgBox("Add the Holidays from the file you select" & vbCrLf & _
                                          "to all the currently Defined Holidays?", _
                                          MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
        If rslt = MsgBoxResult.Yes Then
            Dim fName As String = GetUserFileNameForOpen()
            If fName <> "" Then
                mHols = New colHolidays
                mHols.LoadHolidaysFromFile(Nothing, fName)
                If mHols IsNot Nothing Then
                    If mHols.Count > 0 Then
                        Me.Holidays.Add(mHols)
                        LoadListViewFromCol()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The save dialog is shown before the collection is checked; with no collection or an empty
    ''' one, nothing is written and no message appears. Errors are only printed to the debug output.
    ''' </summary>
    Private Sub mnuSaveAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        Dim fName As String = GetUserFileNameForSave()
        If fName <> "" Then
            Try
                If Holidays Is Nothing Then
                    Exit Sub
                End If
                If Holidays.Count = 0 Then
                    Exit Sub
                End If
                Holidays.SaveHolidaysToFile(fName)
                MsgBox("Holidays Saved to File:" & vbCrLf & fName, MsgBoxStyle.Information)
            Catch ex As Exception
                Debug.Print("Error Saving Holidays to File:" & ex.Message)
            End Try
        End If
    End Sub

    Private Sub mnuSaveAsDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveAsDefault.Click
        Dim fName As String
        Try
            If Holidays Is Nothing Then
                Exit Sub
            End If
            If Holidays.Count = 0 Then
                Exit Sub
            End If
            ' SaveHolidaysToFile returns the file name that is then shown to the user; any
            ' exception is swallowed without a message.
            fName = Holidays.SaveHolidaysToFile("")
            MsgBox("Holidays Saved to File:" & vbCrLf & fName, MsgBoxStyle.Information)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        CloseHolidaysForm()
    End Sub

    ''' <summary>GetUserFileNameForOpen presents a dialog to allow 
    ''' the user to select an existing file.
    ''' </summary>
    ''' <returns>String containing the file selected</returns>
    ''' <remarks></remarks>
    Public Function GetUserFileNameForOpen() As String
        ' Returns the chosen file's full path, or an empty string when the dialog is not closed
        ' with OK, which every caller here treats as a cancel.
        Dim rslt As System.Windows.Forms.DialogResult
        Dim fPath As String
        ' With no saved path, the dialog starts in the user's Documents folder under
        ' DalreliaProjectDefaultDirectory.
        If My.Settings.DalreliaProjectDefaultPath = "" Then
            fPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & _
                My.Settings.DalreliaProjectDefaultDirectory
        Else
            fPath = My.Settings.DalreliaProjectDefaultPath
        End If

        ' The filter lists holiday files (*.chf) first and all files second; DefaultExt supplies
        ' the extension when the user types a name without one.
        With OpenFileDialog
            .InitialDirectory = fPath
            .DefaultExt = "chf"
            .FileName = ""
            .Filter = "Dalrelia Holiday Files (*.chf)|*.chf|All Files (*.*)|*.*"
            rslt = .ShowDialog
            If rslt = System.Windows.Forms.DialogResult.OK Then
                Return .FileName
            Else
                Return ""
            End If
        End With
    End Function

    ''' <summary>GetUserFileNameForSave presents a dialog to allow 
    ''' the user to specify a new path and file name.
    ''' </summary>
    ''' <returns>String containing the file specified</returns>
    ''' <remarks></remarks>
    Public Function GetUserFileNameForSave() As String
        ' Uses the same starting-folder rule and filter as GetUserFileNameForOpen, but with
        ' SaveFileDialog; returns an empty string on cancel.
        Dim rslt As System.Windows.Forms.DialogResult
        Dim fPath As String

        If My.Settings.DalreliaProjectDefaultPath = "" Then
            fPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) _
                    & "\" & My.Settings.DalreliaProjectDefaultDirectory
        Else
            fPath = My.Settings.DalreliaProjectDefaultPath
        End If

        With SaveFileDialog
            .InitialDirectory = fPath
            .DefaultExt = "chf"
            .FileName = ""
            .Filter = "Dalrelia Holiday Files (*.chf)|*.chf|All Files (*.*)|*.*"
            rslt = .ShowDialog
            If rslt = System.Windows.Forms.DialogResult.OK Then
                Return .FileName
            Else
                Return ""
            End If
        End With
    End Function

    Private Sub mnuReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReset.Click
        Dim rslt As MsgBoxResult = MsgBox("Delete all Defined Holidays and reload" & vbCrLf & _
                                          "the DalreLia Program Default Holidays?", _
                                          MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
        If rslt = MsgBoxResult.Yes Then
            ' Replaces the working collection with a new object rather than clearing it, so the
            ' collection the caller passed in keeps its holidays; the calendar and DefaultHolidays
            ' receive the reset set only when CloseHolidaysForm runs.
            Holidays = New colHolidays
            ' LoadProgramDefaultHolidays reports failures only through the debug output, so if the
            ' defaults file cannot be read the list is left empty.
            LoadProgramDefaultHolidays()
            LoadListViewFromCol()
        End If
    End Sub
End Class   'Holidays Form
