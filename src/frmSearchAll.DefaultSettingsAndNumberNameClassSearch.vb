Imports System.Windows.Forms.ListViewItem
Imports Dalrelia.DalreliaSearch

Partial Public Class frmSearchAll
  Inherits System.Windows.Forms.Form

#Region " Form Level: Search Results and Default Selections Save / Retrieve "

  ''' <summary>
  ''' Writes every tab's options into SettingsSearch.Default and then calls Save.
  ''' LoadDefaultSettings reads the same properties back, so a property added here needs a matching
  ''' line there or it is saved but never restored.
  ''' </summary>
  Public Sub SaveDefaultSettings()
    Dim lSetting As SettingsSearch
    ' create a new settings object to save the search settings to
    lSetting = SettingsSearch.Default

#Region " Activity Number Search Settings "
    ' Search Source for Activity Number Search
    If rbnActivityNumberSearchSourceAll.Checked Then
      lSetting.ActivityNumberSearchSource = eSearchSource.AllProjectActivities
    Else
      lSetting.ActivityNumberSearchSource = eSearchSource.CurrentSelection
    End If
    '1.1.46d add search source control for search source
    '1.1.46d add save setting for search source

    ' Setting Results - Selected or De-Selected
    If (rbnActivityNumberResultSelect.Checked) Then
      ' The Else makes an unchecked pair store SelectFoundList, the same value LoadDefaultSettings
      ' falls back to on load.
      lSetting.ActivityNumberSearchResultOutput = eOutputCriteria.SelectFoundList
    ElseIf (rbnActivityNumberResultDeSelect.Checked) Then
      lSetting.ActivityNumberSearchResultOutput = eOutputCriteria.DeselectFoundList
    Else
      lSetting.ActivityNumberSearchResultOutput = eOutputCriteria.SelectFoundList
    End If
    'ActivityNumberSearchResultOutput
    'add radiobutton controls to search range activity number tab for the output settings (batch 2 feature 2)

    ' Activity Number Search and Activity Number Range
    lSetting.ActivityNumberSearchField = txtActivityNumber.Text
    ' Range bounds are stored as raw text. Blank and non-numeric values are only handled when
    ' SelectActivitiesByIDNumberRange runs.
    lSetting.ActivityNumberSearchStart = txtActivityNumberStartRange.Text
    lSetting.ActivityNumberSearchEnd = txtActivityNumberEndRange.Text
#End Region

#Region " Activity Name Search Settings "
    ' Activity Name Search Settings
    If rbnActivityNameSearchSourceAll.Checked Then
      lSetting.ActivityNameSearchSource = eSearchSource.AllProjectActivities
    Else
      lSetting.ActivityNameSearchSource = eSearchSource.CurrentSelection
    End If
    '1.1.46d add search source control for search source
    '1.1.46d add save setting for search source

    If rbnActivityNameResultSelect.Checked Then
      lSetting.ActivityNameSearchResultOutput = eOutputCriteria.SelectFoundList
    ElseIf rbnActivityNameResultDeSelect.Checked Then
      lSetting.ActivityNameSearchResultOutput = eOutputCriteria.DeselectFoundList
    Else
      lSetting.ActivityNameSearchResultOutput = eOutputCriteria.SelectFoundList
    End If
    '1.1.46d add search output control for search source
    '1.1.46d add save setting for search source


    lSetting.ActivityNameSearchField1 = txtActivityName1.Text
    lSetting.ActivityNameSearchField2 = txtActivityName2.Text
    lSetting.ActivityNameSearchField3 = txtActivityName3.Text
    lSetting.ActivityNameIgnoreCase = chkActivityNameIgnoreCase.Checked

    ' If neither method radio is checked, the stored method keeps its previous value. This differs
    ' from the output choice, which falls back to SelectFoundList.
    If rbnActivityNameContainingAll.Checked Then
      lSetting.ActivityNameSearchMethod = eSearchMethod.SearchANDted
    ElseIf rbnActivityNameContainingAny.Checked Then
      lSetting.ActivityNameSearchMethod = eSearchMethod.SearchORed
    End If

#End Region

#Region " Activity Class Settings "

    ' Class Search Settings

    ' Search Source for the Class Search
    If rbnActivityClassSearchSourceAll.Checked Then
      lSetting.ActivityClassSearchSource = eSearchSource.AllProjectActivities
    Else
      lSetting.ActivityClassSearchSource = eSearchSource.CurrentSelection
    End If
    '1.1.46d add search source control for search source
    '1.1.46d add save setting for search source

    If rbnActivityClassResultSelect.Checked Then
      lSetting.ActivityClassSearchResultOutput = eOutputCriteria.SelectFoundList
    ElseIf rbnActivityClassResultDeSelect.Checked Then
      lSetting.ActivityClassSearchResultOutput = eOutputCriteria.DeselectFoundList
    Else
      lSetting.ActivityClassSearchResultOutput = eOutputCriteria.SelectFoundList
    End If

#End Region

#Region " Activity ID Settings "
    ' Activity ID Settings

    ' Search Source for the ActivityID Search
    If rbnActivityIDSearchSourceAll.Checked Then
      lSetting.ActivityIdSearchSource = eSearchSource.AllProjectActivities
    Else
      lSetting.ActivityIdSearchSource = eSearchSource.CurrentSelection
    End If

    ' Output Result Settings
    If rbnActivityIDResultSelect.Checked Then
      lSetting.ActivityIDSearchResultOutput = eOutputCriteria.SelectFoundList
    ElseIf rbnActivityIDResultDeSelect.Checked Then
      lSetting.ActivityIDSearchResultOutput = eOutputCriteria.DeselectFoundList
    Else
      lSetting.ActivityIDSearchResultOutput = eOutputCriteria.SelectFoundList
    End If
    ' Settings for the activityID search
    lSetting.ActivityIDSearchField = txtActivityID.Text
    lSetting.ActivityIDIgnoreCase = Me.chkActivityIDIgnoreCase.Checked
#End Region

#Region " Activity Code Settings "
    'ACTIVITY CODES
    'STEP 1 Search Source for Activity Codes
    If rbnActivityCodeSearchSourceAll.Checked Then
      lSetting.ActivityCodeSearchSource = eSearchSource.AllProjectActivities
    Else
      lSetting.ActivityCodeSearchSource = eSearchSource.CurrentSelection
    End If

    'STEP 2 Output Result Settings
    If rbnActivityCodeResultSelect.Checked Then
      lSetting.ActivityCodeSearchResultOutput = eOutputCriteria.SelectFoundList
    ElseIf rbnActivityCodeResultDeSelect.Checked Then
      lSetting.ActivityCodeSearchResultOutput = eOutputCriteria.DeselectFoundList
    Else
      lSetting.ActivityCodeSearchResultOutput = eOutputCriteria.SelectFoundList
    End If
    '1.1.46e Add control for search source for the activity codes
    '1.1.46e add save setting for search source

    'STEP 3 Search settings for the search code
    ' NEW CONTROLS FOR SEQUENCING
    If rbnActivityCodeInSequence.Checked Then
      ' As with the other method groups, no radio checked leaves the stored code method unchanged.
      lSetting.ActivityCodeSearchMethod = eSearchMethod.SearchInSequence
    ElseIf rbnActivityCodeContaining.Checked Then
      lSetting.ActivityCodeSearchMethod = eSearchMethod.SearchORed
    ElseIf rbnActivityCodeAnySequence.Checked Then
      lSetting.ActivityCodeSearchMethod = eSearchMethod.SearchANDted
    End If

#End Region

#Region " Band Name Settings "
    ' Band Name Search Suttings
    ' STEP 1 Search Source
    If rbnBandNameSearchSourceAll.Checked Then
      lSetting.BandNameSearchSource = eSearchSource.AllProjectActivities
    Else
      lSetting.BandNameSearchSource = eSearchSource.CurrentSelection
    End If

    ' STEP 2 Output Settings
    If rbnBandNameResultSelect.Checked Then
      lSetting.BandNameSearchResultOutput = eOutputCriteria.SelectFoundList
    ElseIf rbnBandNameResultDeSelect.Checked Then
      lSetting.BandNameSearchResultOutput = eOutputCriteria.DeselectFoundList
    Else
      lSetting.BandNameSearchResultOutput = eOutputCriteria.SelectFoundList
    End If

    If chkBandNameIgnoreCase.Checked Then
      lSetting.BandNameIgnoreCase = True
    Else
      lSetting.BandNameIgnoreCase = False
    End If
    lSetting.BandNameSearchField1 = txtBandNameSearchField1.Text
    lSetting.BandNameSearchField2 = txtBandNameSearchField2.Text
    lSetting.BandNameSearchField3 = txtBandNameSearchField3.Text

    '1.1.46c Added control for search Method for the BandName Setting (the control is otherwise disabled (greyed out) and not used.)
    If rbnBandNameContainingAll.Checked Then
      ' No radio checked leaves the stored band method unchanged.
      lSetting.BandNameSearchMethod = eSearchMethod.SearchANDted
    ElseIf rbnBandNameContainingAny.Checked Then
      lSetting.BandNameSearchMethod = eSearchMethod.SearchORed
    End If
#End Region

#Region " Resource Name Settings "
    If Me.rbnResourceNameSearchSourceAll.Checked Then
      lSetting.ResourceNameSearchSource = eSearchSource.AllProjectActivities
    Else
      lSetting.ResourceNameSearchSource = eSearchSource.CurrentSelection
    End If


    If rbnResourceNameResultSelect.Checked Then
      lSetting.ResourceNameSearchResultOutput = eOutputCriteria.SelectFoundList
    ElseIf rbnResourceNameResultDeSelect.Checked Then
      lSetting.ResourceNameSearchResultOutput = eOutputCriteria.DeselectFoundList
    Else
      lSetting.ResourceNameSearchResultOutput = eOutputCriteria.SelectFoundList
    End If

    lSetting.ResourceNameSearchField1 = txtResourceName1.Text
    lSetting.ResourceNameSearchField2 = txtResourceName2.Text
    lSetting.ResourceNameSearchField3 = txtResourceName3.Text
    lSetting.ResourceNameIgnoreCase = Me.chkResourceNameIgnoreCase.Checked

    ' No radio checked leaves the stored resource method unchanged.
    If Me.rbnResourceNameContainingAll.Checked Then
      lSetting.ResourceNameSearchMethod = eSearchMethod.SearchANDted
    ElseIf Me.rbnResourceNameContainingAny.Checked Then
      lSetting.ResourceNameSearchMethod = eSearchMethod.SearchORed
    End If

#End Region

#Region "WBS Name Settings"
    If rbnWbsNameSearchSourceAll.Checked Then
      lSetting.WbsNameSearchSource = eSearchSource.AllProjectActivities
    Else
      lSetting.WbsNameSearchSource = eSearchSource.CurrentSelection
    End If

    ' STEP 2 Output Settings
    If rbnWbsNameResultSelect.Checked Then
      lSetting.WbsNameSearchResultOutput = eOutputCriteria.SelectFoundList
    ElseIf rbnWbsNameResultDeSelect.Checked Then
      lSetting.WbsNameSearchResultOutput = eOutputCriteria.DeselectFoundList
    Else
      lSetting.WbsNameSearchResultOutput = eOutputCriteria.SelectFoundList
    End If

    lSetting.WbsNameSearchField1 = txtWBSName1.Text
    lSetting.WbsNameSearchField2 = txtWBSName2.Text
    lSetting.WbsNameSearchField3 = txtWBSName3.Text

    lSetting.WbsNameIgnoreCase = chkWbsNameIgnoreCase.Checked

    ' No radio checked leaves the stored WBS method unchanged.
    If Me.rbnWbsNameContainingAll.Checked Then
      lSetting.WbsNameSearchMethod = eSearchMethod.SearchANDted
    ElseIf Me.rbnWbsNameContainingAny.Checked Then
      lSetting.WbsNameSearchMethod = eSearchMethod.SearchORed
    End If
#End Region

    ' Save all the settings for this process
    lSetting.Save()
    lSetting = Nothing '1.1.47 dereference object
  End Sub
  ''' <summary>
  ''' Restores the tab controls from SettingsSearch.Default, property by property, mirroring
  ''' SaveDefaultSettings. Output choices outside the two known values load as select.
  ''' </summary>
  Private Sub LoadDefaultSettings()
    Dim lSetting As SettingsSearch
    ' create a new SearchSettings object
    lSetting = SettingsSearch.Default

#Region " Activity Number Loader "

    ' load settings for searching via activity numbers
    If lSetting.ActivityNumberSearchSource = eSearchSource.AllProjectActivities Then
      rbnActivityNumberSearchSourceAll.Checked = True
    Else
      rbnActivityNumberSearchSourceCurSel.Checked = True
    End If
    '1.1.46d add activity number search source load code

    ' Settings for output activity number search results (batch 2 feature 2)
    Select Case lSetting.ActivityNumberSearchResultOutput
      Case eOutputCriteria.SelectFoundList
        rbnActivityNumberResultSelect.Checked = True
      Case eOutputCriteria.DeselectFoundList
        rbnActivityNumberResultDeSelect.Checked = True
      Case Else
        rbnActivityNumberResultSelect.Checked = True
    End Select
    '1.1.46d add activity number search output load code

    ' Activity ID rangeSearch 
    Me.txtActivityNumber.Text = lSetting.ActivityNumberSearchField
    Me.txtActivityNumberStartRange.Text = lSetting.ActivityNumberSearchStart
    Me.txtActivityNumberEndRange.Text = lSetting.ActivityNumberSearchEnd

#End Region

#Region " Activity Name Loader "

    ' Settings for the search source for activity name search
    If lSetting.ActivityNameSearchSource = eSearchSource.AllProjectActivities Then
      Me.rbnActivityNameSearchSourceAll.Checked = True
    Else
      Me.rbnActivityNameSearchSourceCurSel.Checked = True
    End If
    ' Settings for output activity name search results (batch 2 feature 2)
    Select Case lSetting.ActivityNameSearchResultOutput
      Case eOutputCriteria.SelectFoundList
        Me.rbnActivityNameResultSelect.Checked = True
      Case eOutputCriteria.DeselectFoundList
        Me.rbnActivityNameResultDeSelect.Checked = True
      Case Else
        Me.rbnActivityNameResultSelect.Checked = True
    End Select
    '1.1.46b add settings for activity name search output controls

    If lSetting.ActivityNameSearchMethod = eSearchMethod.SearchANDted Then
      ' Only SearchANDted selects "all". Any other stored method, SearchInSequence included, falls
      ' to "any".
      Me.rbnActivityNameContainingAll.Checked = True
    Else
      Me.rbnActivityNameContainingAny.Checked = True
    End If

    ' Activity Name Settings Container: From Activity Name tab
    Me.txtActivityName1.Text = lSetting.ActivityNameSearchField1
    Me.txtActivityName2.Text = lSetting.ActivityNameSearchField2
    Me.txtActivityName3.Text = lSetting.ActivityNameSearchField3

    Me.chkActivityNameIgnoreCase.Checked = lSetting.ActivityNameIgnoreCase
#End Region

#Region " Activity Class Loader "

    'SEARCH FOR THE ACTIVITY CLASS
    If lSetting.ActivityClassSearchSource = eSearchSource.AllProjectActivities Then
      Me.rbnActivityClassSearchSourceAll.Checked = True
    Else
      Me.rbnActivityClassSearchSourceCurSel.Checked = True
    End If

    ' Settings for output activity class search results
    ' Settings for output activity class search results (batch 2 feature 2)
    Select Case lSetting.ActivityClassSearchResultOutput
      Case eOutputCriteria.SelectFoundList
        Me.rbnActivityClassResultSelect.Checked = True
      Case eOutputCriteria.DeselectFoundList
        Me.rbnActivityClassResultDeSelect.Checked = True
      Case Else
        Me.rbnActivityClassResultSelect.Checked = True
    End Select
    '1.1.46a added control for search result settings
    Call LoadClasses()
#End Region

#Region " ACTIVITY ID "
    If lSetting.ActivityIdSearchSource = eSearchSource.AllProjectActivities Then
      Me.rbnActivityIDSearchSourceAll.Checked = True
    Else
      Me.rbnActivityIDSearchSourceCurSel.Checked = True
    End If

    ' Settings for output activity id search results (batch 2 feature 2)
    Select Case lSetting.ActivityIDSearchResultOutput
      Case eOutputCriteria.SelectFoundList
        Me.rbnActivityIDResultSelect.Checked = True
      Case eOutputCriteria.DeselectFoundList
        Me.rbnActivityIDResultDeSelect.Checked = True
      Case Else
        Me.rbnActivityIDResultSelect.Checked = True
    End Select

    Me.chkActivityIDIgnoreCase.Checked = lSetting.ActivityIDIgnoreCase
    Me.txtActivityID.Text = lSetting.ActivityIDSearchField    ' Activity ID rangeSearch 

#End Region

#Region " Activity Code Loader "
    'ACTIVITY CODES
    If lSetting.ActivityCodeSearchSource = eSearchSource.AllProjectActivities Then
      Me.rbnActivityCodeSearchSourceAll.Checked = True
    Else
      Me.rbnActivityCodeSearchSourceCurSel.Checked = True
    End If

    ' Settings for output activity code search results (batch 2 feature 2)
    Select Case lSetting.ActivityCodeSearchResultOutput
      Case eOutputCriteria.SelectFoundList
        Me.rbnActivityCodeResultSelect.Checked = True
      Case eOutputCriteria.DeselectFoundList
        Me.rbnActivityCodeResultDeSelect.Checked = True
      Case Else
        Me.rbnActivityCodeResultSelect.Checked = True
    End Select
    '1.1.46a added control for search result settings

    Call LoadSearchCodes()
    '1.1.47 modified to add support for searchin sequence,
    '       replacing the constants used in the codes, with the eSearchMethod constants
    Select Case lSetting.ActivityCodeSearchMethod
      ' There is no Case Else here, so a stored value outside these three leaves the code method
      ' radios as they were.
      Case eSearchMethod.SearchInSequence
        Me.rbnActivityCodeInSequence.Checked = True
      Case eSearchMethod.SearchORed
        Me.rbnActivityCodeContaining.Checked = True
      Case eSearchMethod.SearchANDted
        Me.rbnActivityCodeAnySequence.Checked = True
    End Select
#End Region

#Region " Band Name Loader "
    'BAND NAME SEARCH SOURCE OPTIONS
    If lSetting.BandNameSearchSource = eSearchSource.AllProjectActivities Then
      rbnBandNameSearchSourceAll.Checked = True
    Else
      rbnBandNameSearchSourceCurSel.Checked = True
    End If

    ' Settings for output band name search results
    Select Case lSetting.BandNameSearchResultOutput
      Case eOutputCriteria.SelectFoundList
        Me.rbnBandNameResultSelect.Checked = True
      Case eOutputCriteria.DeselectFoundList
        Me.rbnBandNameResultDeSelect.Checked = True
      Case Else
        Me.rbnBandNameResultSelect.Checked = True
    End Select
    '1.1.46d Added control for result output for Band Name Search

    If lSetting.BandNameIgnoreCase Then
      chkBandNameIgnoreCase.Checked = True
    Else
      chkBandNameIgnoreCase.Checked = False
    End If

    ' A value that is neither AND nor OR leaves the band method radios unchanged.
    ' SettingsSearch.Default in the ElseIf is the same object that lSetting holds.
    If lSetting.BandNameSearchMethod = eSearchMethod.SearchANDted Then
      Me.rbnBandNameContainingAll.Checked = True
    ElseIf SettingsSearch.Default.BandNameSearchMethod = eSearchMethod.SearchORed Then
      Me.rbnBandNameContainingAny.Checked = True
    End If

    Me.txtBandNameSearchField1.Text = lSetting.BandNameSearchField1
    Me.txtBandNameSearchField2.Text = lSetting.BandNameSearchField2
    Me.txtBandNameSearchField3.Text = lSetting.BandNameSearchField3
    ' The found counts are hidden so a count from an earlier search is not shown beside the
    ' restored criteria.
    Me.lblActivitiesFound.Visible = False
    Me.lblBandsFound.Visible = False
#End Region

#Region " Resource Name Loader "
    If lSetting.ResourceNameSearchSource = eSearchSource.AllProjectActivities Then
      Me.rbnResourceNameSearchSourceAll.Checked = True
    Else
      Me.rbnResourceNameSearchSourceCurSel.Checked = True
    End If

    Select Case lSetting.ResourceNameSearchResultOutput
      Case eOutputCriteria.SelectFoundList
        Me.rbnResourceNameResultSelect.Checked = True
      Case eOutputCriteria.DeselectFoundList
        Me.rbnResourceNameResultDeSelect.Checked = True
      Case Else
        Me.rbnResourceNameResultSelect.Checked = True
    End Select

    'ResourceNameSearchMethod
    If lSetting.ResourceNameSearchMethod = eSearchMethod.SearchANDted Then
      ' As with activity names, any stored method other than SearchANDted loads as "any".
      Me.rbnResourceNameContainingAll.Checked = True
    Else
      Me.rbnResourceNameContainingAny.Checked = True
    End If

    Me.txtResourceName1.Text = lSetting.ResourceNameSearchField1
    Me.txtResourceName2.Text = lSetting.ResourceNameSearchField2
    Me.txtResourceName3.Text = lSetting.ResourceNameSearchField3

    Me.chkResourceNameIgnoreCase.Checked = lSetting.ResourceNameIgnoreCase

#End Region

#Region "WBS Name Loader"
    'WBS NAME SEARCH SOURCE OPTIONS
    If lSetting.WbsNameSearchSource = eSearchSource.AllProjectActivities Then
      rbnWbsNameSearchSourceAll.Checked = True
    Else
      rbnWbsNameSearchSourceCurSel.Checked = True
    End If

    ' Settings for output WBS NAME search results

    Select Case lSetting.WbsNameSearchResultOutput
      Case eOutputCriteria.SelectFoundList
        Me.rbnWbsNameResultSelect.Checked = True
      Case eOutputCriteria.DeselectFoundList
        Me.rbnWbsNameResultDeSelect.Checked = True
      Case Else
        Me.rbnWbsNameResultSelect.Checked = True
    End Select
    '1.1.46d added WBS METHOD Search Controls


    If lSetting.WbsNameSearchMethod = eSearchMethod.SearchANDted Then
      ' Any stored method other than SearchANDted loads as "any".
      Me.rbnWbsNameContainingAll.Checked = True
    Else
      Me.rbnWbsNameContainingAny.Checked = True
    End If
    ' Settings for WBS NAME search criteria
    Me.txtWBSName1.Text = lSetting.WbsNameSearchField1
    Me.txtWBSName2.Text = lSetting.WbsNameSearchField2
    Me.txtWBSName3.Text = lSetting.WbsNameSearchField3
    Me.chkWbsNameIgnoreCase.Checked = lSetting.WbsNameIgnoreCase
#End Region

    lSetting = Nothing '1.1.47 dereference object
  End Sub

#End Region

#Region " Form Level Search Process for All Group Boxes "


#Region " Search Requests for all the Search Boxes "

  ''' <summary>
  ''' Criteria rows run from top to bottom against one shared result, mSelectedTasks, so their order
  ''' matters. A deselect row removes only what earlier rows added. A row whose source is the
  ''' current selection searches what earlier rows left behind. Reordering the list can change the
  ''' outcome.
  ''' </summary>
  Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
    Dim lItem As ListViewItem
    Dim lTaskCollection As colTasks = Nothing

    ' The chart selection is reset before the loop, so each press starts from an empty selection
    ' instead of stacking on the previous run.
    lblActivitiesFound.Visible = False
    ' update the cursor 
    Cursor = Cursors.WaitCursor
    'Reset the selected tasks list. Note that only
    'clears tasks & not groups
    mChart.ResetSelections()

    ' Rows with no Tag, or with a Tag of a type not listed below, are skipped without any message.
    For Each lItem In lvwSearchCriteria.Items
      If lItem.Tag IsNot Nothing Then
        Select Case True
          Case TypeOf lItem.Tag Is cSearchActNumberCriteria
            SearchActivityNumber(DirectCast(lItem.Tag, cSearchActNumberCriteria), mSelectedTasks, mTasksToSearch)
          Case TypeOf lItem.Tag Is cSearchActNameCriteria
            '1.1.46d update search for the object
            SearchActivityName(DirectCast(lItem.Tag, cSearchActNameCriteria), mSelectedTasks, mTasksToSearch)
          Case TypeOf lItem.Tag Is cSearchActClassCriteria
            SearchActivityClass(DirectCast(lItem.Tag, cSearchActClassCriteria), mSelectedTasks, mTasksToSearch)
          Case TypeOf lItem.Tag Is cSearchActIdCriteria
            SearchActivityID(DirectCast(lItem.Tag, cSearchActIdCriteria), mSelectedTasks, mTasksToSearch)
          Case TypeOf lItem.Tag Is cSearchActCodeCriteria
            ' additional codes to search for codes
            SearchActivtyCode(DirectCast(lItem.Tag, cSearchActCodeCriteria), mSelectedTasks, mTasksToSearch)
          Case TypeOf lItem.Tag Is cSearchBandNameCriteria
            SearchBandName(DirectCast(lItem.Tag, cSearchBandNameCriteria), mSelectedTasks, mTasksToSearch)
          Case TypeOf lItem.Tag Is cSearchResourceNameCriteria
            SearchResourceName(DirectCast(lItem.Tag, cSearchResourceNameCriteria), mSelectedTasks, mTasksToSearch)
          Case TypeOf lItem.Tag Is cSearchWbsNameCriteria
            SearchWbsName(DirectCast(lItem.Tag, cSearchWbsNameCriteria), mSelectedTasks, mTasksToSearch)
          Case Else
            ' nothing to search for
        End Select
      End If
    Next

    ' if there are activities selected, then show the 
    'display the number of tasks to be found in the label
    lblActivitiesFound.Visible = True
    ' When mSelectedTasks is Nothing, only the label changes, and the chart keeps the selection
    ' cleared by ResetSelections.
    If mSelectedTasks IsNot Nothing Then
      'the number of activities found is based on mSelected tasks count (1.1.47)
      'the results of mSelectedTasks is the combination of the searches conducted in this process
      lblActivitiesFound.Text = mSelectedTasks.Count & " Activities Found"
      'Now that the searching is complete, the mSelectedTasks result should be assigned to the chart
      'this redraws the chart showing the affected Tasks
      mChart.SelectedTasks = mSelectedTasks
    Else
      lblActivitiesFound.Text = "0 Activities Found"
      'set the text back to 0
    End If
    'update the cursor
    Cursor = Cursors.Default
    'Refresh the chart
    mChart.pbxChartRefresh()
  End Sub
#End Region

#Region " Activity Containing Text Search Code"
  Private Sub SearchActivityNumber(ByVal pSearchCriteria As cSearchActNumberCriteria, _
    ByVal pExistingSelections As colTasks, ByVal pProjectTasks As colTasks)
    Dim lTasksToSearch As colTasks
    Dim lNumberFoundTasks As colTasks = Nothing
    With pSearchCriteria
      ' The source only decides where to look. Results are always added to or removed from
      ' pExistingSelections, whichever source was searched.
      If .SourceActivitiesToSearch = eSearchSource.AllProjectActivities Then
        lTasksToSearch = pProjectTasks
      Else
        lTasksToSearch = pExistingSelections
      End If
      '1.1.35t add all tasks to search, rather than just the selected tasks
      lNumberFoundTasks = SelectActivitiesByIDNumberRange(.SearchNumberContaining, .SearchStartNumber, .SearchEndNumber, lTasksToSearch)

      ' Nothing comes back only when the chosen source collection is Nothing, and then the
      ' existing selection is left as it was.
      If Not lNumberFoundTasks Is Nothing Then
        If .OutputSelectActivities = True Then
          pExistingSelections.AddCollection(lNumberFoundTasks, False)
          ' search found activities are selected
          pExistingSelections.SetSearchAndSelected = True
        Else
          ' Found tasks have their flag cleared before they leave the selection. Once removed,
          ' they are no longer reached by the SetSearchAndSelected call on pExistingSelections.
          lNumberFoundTasks.SetSearchAndSelected = False
          ' search found activities are removed from the selected list
          pExistingSelections.RemoveCollection(lNumberFoundTasks)
          ' the remaining selected activities stay selected
          pExistingSelections.SetSearchAndSelected = True
        End If
      End If
    End With
  End Sub
  '1.1.43 add result selection for activity number searches
  Private Function SelectActivitiesByIDNumberRange(ByVal pContainingNumber As String, ByVal pStartNumber As String, ByVal pEndNumber As String, ByVal pActivitiesToSearch As colTasks) As colTasks
    Dim lTask As cTask
    Dim lFoundTaskCollection As New colTasks(mProject)
    Dim lbFound As Boolean
    Dim lsTaskIDnumber As String
    Dim lStartNumber As Long
    Dim lEndNumber As Long
    Dim lContainingNumber As String
    If pActivitiesToSearch Is Nothing Then Return Nothing
    ' Blank or non-numeric bounds open the range. Start falls back to 0 and end falls back to
    ' Long.MaxValue, so with both blank every task passes the range test.
    If pStartNumber = "" Then
      lStartNumber = 0
    ElseIf IsNumeric(pStartNumber) Then
      ' A decimal such as "10.6" passes IsNumeric and CLng rounds it to 11. A numeric string
      ' beyond the Long range is treated like a blank bound.
      Try
        lStartNumber = CLng(pStartNumber)
      Catch ex As OverflowException
        lStartNumber = 0
      End Try
    Else
      lStartNumber = 0
    End If
    If pEndNumber = "" Then
      lEndNumber = Long.MaxValue
    ElseIf IsNumeric(pEndNumber) Then
      Try
        lEndNumber = CLng(pEndNumber)
      Catch ex As OverflowException
        lEndNumber = Long.MaxValue
      End Try
    Else
      lEndNumber = Long.MaxValue
    End If
    ' The containing text is matched as a substring of IDstr, not as a number. If IDstr holds the
    ' plain number, "5" with range 100 to 199 finds 105, 150 and 159 among others. Non-numeric
    ' text is dropped, and then every task in range passes.
    If pContainingNumber <> "" Then
      If IsNumeric(pContainingNumber) Then
        lContainingNumber = pContainingNumber.ToUpper
      Else
        'if the containing number is not numeric, it is ignored for the purposes of selection
        lContainingNumber = ""
      End If
    Else
      lContainingNumber = ""
    End If
    ' A reversed range collapses to its start value. Start "20" with end "10" finds only ID 20,
    ' not an empty set and not 10 through 20.
    If lEndNumber < lStartNumber Then lEndNumber = lStartNumber
    For Each lTask In pActivitiesToSearch.TaskList
      '3 Selection criteria are 
      '1. if within the range of the starting and ending number
      If lTask.ID >= lStartNumber And _
      lTask.ID <= lEndNumber Then
        '2. containing test - blank string always passes test (allows all tasks in range to be selected)
        If lContainingNumber = "" Then
          lFoundTaskCollection.Add(lTask, False)
        Else
          'if containing is not blank, the task must contain it
          lsTaskIDnumber = lTask.IDstr
          lbFound = lsTaskIDnumber.Contains(lContainingNumber)
          If lbFound Then
            lFoundTaskCollection.Add(lTask, False)
          End If
        End If
      End If
    Next
    Return lFoundTaskCollection
  End Function

  ''' <summary>
  ''' Any change to the number fields hides the counts, since they no longer describe the entered
  ''' criteria.
  ''' </summary>
  Private Sub txtStartRange_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtActivityNumberStartRange.TextChanged, txtActivityNumberEndRange.TextChanged, txtActivityNumber.TextChanged
    lblActivitiesFound.Visible = False
    lblBandsFound.Visible = False
  End Sub

#End Region

#Region " Activity Name Search Code"

  Private Sub SearchActivityName(ByVal pSearchCriteria As cSearchActNameCriteria, _
  ByVal pExistingSelections As colTasks, ByVal pProjectTasks As colTasks)
    'this isn't so bad as it sounds.  Think of the minimum set of conditions that are needed.  
    'Now add one "any" condition and revivew.  
    'what happens is both groups are independent and you are adding a mutually exclusive third condition. 
    'Since the both of the search groups are independent, you must process it as independent conditions but you must consider
    'all 3 search conditions to be mutually exclusive groups so that Boolean Algebra is reported
    'Think where both these groups of 3 searches are independent,
    'therefore both are processed and evaluated independently and then OR-ed together to provide the union of the two sets
    'Having said that... You'll want to just add code to get the two result sets (one from the ALL condition and one from the ANY condition)
    'and OR the two sets into a result set that is added to the selected tasks.


    'Dont put any "any searches" into this code, please.
    'there is a separate procedure for the "any searches" that does the same thing 
    'that is, they search the current selection if that option is selected.  

    '1.1.46d update search procedure for name searches
    '1.1.47f Revised the code to follow the original design more closely and ot work as it was originally designed
    'the searches should return the results to the collection then add/remove the items according to a toggle in the search criteria.
    Dim lTasksToSearch As colTasks
    Dim lNameFoundTasks As colTasks
    With pSearchCriteria
      If .SourceActivitiesToSearch = eSearchSource.AllProjectActivities Then
        lTasksToSearch = pProjectTasks
      Else
        lTasksToSearch = pExistingSelections
      End If
      ' On the select side, the AND path flags the found tasks before merging them. The OR path
      ' merges first and then flags the whole existing selection. Both deselect paths clear the
      ' found tasks' flag before removing them.
      Select Case .SearchMethodAND
        Case True
          lNameFoundTasks = SelectActivitiesWithNameAll(pSearchCriteria, pExistingSelections, pProjectTasks, .SearchIgnoreCase, lTasksToSearch)
          If .OutputSelectActivities Then
            If Not lNameFoundTasks Is Nothing Then
              If lNameFoundTasks.Count > 0 Then
                lNameFoundTasks.SetSearchAndSelected = True
                pExistingSelections.AddCollection(lNameFoundTasks, False)
              End If
            End If
          Else
            'remove all tasks in found list
            If Not lNameFoundTasks Is Nothing Then
              If lNameFoundTasks.Count > 0 Then
                lNameFoundTasks.SetSearchAndSelected = False
                pExistingSelections.RemoveCollection(lNameFoundTasks)
              End If
            End If
            'select all other activities previously selected
            lNameFoundTasks = pExistingSelections
            ' lNameFoundTasks now refers to pExistingSelections, so SetSelected applies to the
            ' whole remaining selection, not to the found tasks.
            lNameFoundTasks.SetSelected = True
          End If
        Case Else
          lNameFoundTasks = SelectActivitiesWithNameAny(pSearchCriteria, pExistingSelections, pProjectTasks, .SearchIgnoreCase, lTasksToSearch)
          If .OutputSelectActivities Then
            If Not lNameFoundTasks Is Nothing Then
              If lNameFoundTasks.Count > 0 Then
                pExistingSelections.AddCollection(lNameFoundTasks, False)
              End If
            End If
            'select all prior selected activities
            lNameFoundTasks = pExistingSelections
            ' Same aliasing as above: every task still in pExistingSelections is flagged,
            ' including ones selected by earlier criteria rows.
            lNameFoundTasks.SetSearchAndSelected = True
          Else
            'remove all tasks in found list
            If Not lNameFoundTasks Is Nothing Then
              If lNameFoundTasks.Count > 0 Then
                lNameFoundTasks.SetSearchAndSelected = False
                pExistingSelections.RemoveCollection(lNameFoundTasks)
              End If
            End If
            'select all other activities previously selected
            lNameFoundTasks = pExistingSelections
            ' Same aliasing: the tasks left after removal are flagged, not the removed ones.
            lNameFoundTasks.SetSelected = True
          End If
      End Select
    End With
  End Sub
  ''' <summary>
  ''' AND search over up to three name fields. A blank field counts as matched, so with all three
  ''' blank every task in the source is returned. For example, "PUMP", "" and "TEST" with ignore
  ''' case finds "Pump test 2" but not "Pump 2". Returns Nothing only when there is no source
  ''' collection.
  ''' </summary>
  Public Function SelectActivitiesWithNameAll(ByVal pSearchCriteria As cSearchActNameCriteria, ByVal pExistingSelections As colTasks, ByVal pProjectTasks As colTasks, ByVal pIgnoreCase As Boolean, ByVal pActivitiesToSearch As colTasks) As colTasks
    Dim lTask As cTask
    Dim lFoundTaskCollection As New colTasks(mProject)
    Dim lbFound_1 As Boolean
    Dim lbFound_2 As Boolean
    Dim lbFound_3 As Boolean
    Dim lsSearchString_1 As String
    Dim lsSearchString_2 As String
    Dim lsSearchString_3 As String
    Dim lsTaskString As String
    If pActivitiesToSearch Is Nothing Then Return Nothing
    ' Ignoring case upper-cases both the search strings here and each task name below. Without
    ' that flag, Contains compares exactly, so "pump" does not match "Pump".
    If pIgnoreCase Then
      lsSearchString_1 = pSearchCriteria.SearchName1.ToUpper
      lsSearchString_2 = pSearchCriteria.SearchName2.ToUpper
      lsSearchString_3 = pSearchCriteria.SearchName3.ToUpper
    Else
      lsSearchString_1 = pSearchCriteria.SearchName1
      lsSearchString_2 = pSearchCriteria.SearchName2
      lsSearchString_3 = pSearchCriteria.SearchName3
    End If
    For Each lTask In pActivitiesToSearch.TaskList
      With lTask
        '1st search criteria
        If lsSearchString_1 <> "" Then
          If pIgnoreCase Then
            'store the task string for comparisson
            lsTaskString = lTask.Name.ToUpper
            lbFound_1 = lsTaskString.Contains(lsSearchString_1)
          Else
            lbFound_1 = lTask.Name.Contains(lsSearchString_1)
          End If
          If lbFound_1 Then
            lbFound_1 = True
          Else
            lbFound_1 = False
          End If
        Else
          lbFound_1 = True
        End If

        '2nd search criteria
        If lsSearchString_2 <> "" Then
          If pIgnoreCase Then
            lsTaskString = lTask.Name.ToUpper
            lbFound_2 = lsTaskString.Contains(lsSearchString_2)
          Else
            lbFound_2 = lTask.Name.Contains(lsSearchString_2)
          End If
          If lbFound_2 Then
            lbFound_2 = True
          Else
            lbFound_2 = False
          End If
        Else
          lbFound_2 = True
        End If

        '3rd search criteria
        '1.1.40 Fixed Error. the lbfound_3 is not Set to True of False
        '1.1.40 The false is omitted. Basically, the bFound variables are Not inintialized to False
        If lsSearchString_3 <> "" Then
          If pIgnoreCase Then
            'store the task string for comparisson
            lsTaskString = lTask.Name.ToUpper
            lbFound_3 = lsTaskString.Contains(lsSearchString_3)
          Else
            lbFound_3 = lTask.Name.Contains(lsSearchString_3)
          End If
          If lbFound_3 Then
            lbFound_3 = True
          Else
            lbFound_3 = False
          End If
          '1.1.40 Fixed Error. the lbfound_3 is not Set to True of False
          '1.1.40 The false is omitted
        Else
          lbFound_3 = True
        End If
        ' Blank fields were set True above, so only the filled fields decide the match.
        If lbFound_1 And lbFound_2 And lbFound_3 Then
          lFoundTaskCollection.Add(lTask, False)
        End If
      End With
    Next
    Return lFoundTaskCollection
  End Function

  ''' <summary>
  ''' OR search over the same three fields, but here a blank field counts as not matched. With all
  ''' three blank, nothing is returned and a select run adds nothing. "PUMP", "" and "TEST" with
  ''' ignore case finds both "Pump 2" and "Test 4".
  ''' </summary>
  Public Function SelectActivitiesWithNameAny(ByVal pSearchCriteria As cSearchActNameCriteria, ByVal pExistingSelections As colTasks, ByVal pProjectTasks As colTasks, ByVal pIgnoreCase As Boolean, ByVal pActivitiesToSearch As colTasks) As colTasks
    Dim lTask As cTask
    Dim lFoundTaskCollection As New colTasks(mProject)
    Dim lbFound_1 As Boolean
    Dim lbFound_2 As Boolean
    Dim lbFound_3 As Boolean
    Dim lsSearchString_1 As String
    Dim lsSearchString_2 As String
    Dim lsSearchString_3 As String
    Dim lsTaskString As String
    If pActivitiesToSearch Is Nothing Then Return Nothing
    If pIgnoreCase Then
      lsSearchString_1 = pSearchCriteria.SearchName1.ToUpper
      lsSearchString_2 = pSearchCriteria.SearchName2.ToUpper
      lsSearchString_3 = pSearchCriteria.SearchName3.ToUpper
    Else
      lsSearchString_1 = pSearchCriteria.SearchName1
      lsSearchString_2 = pSearchCriteria.SearchName2
      lsSearchString_3 = pSearchCriteria.SearchName3
    End If
    For Each lTask In pActivitiesToSearch.TaskList
      With lTask
        '1st search criteria
        If lsSearchString_1 <> "" Then
          If pIgnoreCase Then
            'store the task string for comparisson
            lsTaskString = lTask.Name.ToUpper
            lbFound_1 = lsTaskString.Contains(lsSearchString_1)
          Else
            lbFound_1 = lTask.Name.Contains(lsSearchString_1)
          End If
          If lbFound_1 Then
            lbFound_1 = True
          Else
            lbFound_1 = False
          End If
        Else
          lbFound_1 = False
        End If

        '2nd search criteria
        If lsSearchString_2 <> "" Then
          If pIgnoreCase Then
            lsTaskString = lTask.Name.ToUpper
            lbFound_2 = lsTaskString.Contains(lsSearchString_2)
          Else
            lbFound_2 = lTask.Name.Contains(lsSearchString_2)
          End If
          If lbFound_2 Then
            lbFound_2 = True
          Else
            lbFound_2 = False
          End If
        Else
          lbFound_2 = False
        End If

        '3rd search criteria
        '1.1.40 Fixed Error. the lbfound_3 is not Set to True of False
        '1.1.40 The false is omitted. Basically, the bFound variables are Not inintialized to False
        If lsSearchString_3 <> "" Then
          If pIgnoreCase Then
            'store the task string for comparisson
            lsTaskString = lTask.Name.ToUpper
            lbFound_3 = lsTaskString.Contains(lsSearchString_3)
          Else
            lbFound_3 = lTask.Name.Contains(lsSearchString_3)
          End If
          If lbFound_3 Then
            lbFound_3 = True
          Else
            lbFound_3 = False
          End If
          '1.1.40 Fixed Error. the lbfound_3 is not Set to True of False
          '1.1.40 The false is omitted
        Else
          lbFound_3 = False
        End If
        '1.1.40
        ' This is an or comparison that works the same as the AND comparison
        ' as you add a condition that evaluates Boolan algebra results, the False condition 
        ' subracts from the results of the conditional comparison
        If lbFound_1 Or lbFound_2 Or lbFound_3 Then
          ' Blank fields were set False above, so only a filled field can produce a match.
          lFoundTaskCollection.Add(lTask, False)
        End If
      End With
    Next
    Return lFoundTaskCollection
  End Function


#End Region

#Region " Code for New Activity ID and Activity Code Search Suttings "
  ''' <summary>
  ''' Called from LoadDefaultSettings. It clears both items and columns first so reloading does not
  ''' duplicate headers or rows. Class checks are not restored from settings here. The "#" column
  ''' holds a 1-based running number, set as the item text. LoadListItemWithClassInfo then appends
  ''' ID, Name and GUID sub-items in the column order.
  ''' </summary>
  Private Sub LoadClasses()
    Me.lvwClasses.Items.Clear()
    Me.lvwClasses.Columns.Clear()

    'set the column headers
    With Me.lvwClasses.Columns
      Dim lColHeader As ColumnHeader
      lColHeader = .Add("#", 40)
      lColHeader = .Add("ID", 40)
      lColHeader = .Add("Name", 180)
      lColHeader = .Add("GUID", 240)
    End With

    'loop through all values in the collection
    Dim lItemNumber As Int32 = 1
    Dim lClass As cProperties
    For Each lClass In mClasses.PropertiesList
      Dim lItem As ListViewItem
      lItem = Me.lvwClasses.Items.Add(lItemNumber.ToString)
      ' The cProperties object is kept in Tag, and LoadListItemWithClassInfo reads it back from
      ' there.
      lItem.Tag = lClass
      LoadListItemWithClassInfo(lItem)
      lItemNumber = lItemNumber + 1
    Next
    Me.lvwClasses.Refresh()
  End Sub
  ''' <summary>
  ''' Appends three sub-items on every call, so calling it twice on one item adds a second set. A
  ''' Nothing Tag leaves the row with only its running number.
  ''' </summary>
  Public Sub LoadListItemWithClassInfo(ByVal pListItem As ListViewItem)
    '1.1.45 Random Codes Classes Added
    Dim lActivityClass As cProperties
    lActivityClass = pListItem.Tag

    If lActivityClass IsNot Nothing Then
      With pListItem
        Dim lSubItem As ListViewItem.ListViewSubItem

        'ID
        Dim lID As String
        ' The "000" format pads to at least three digits and never truncates: 7 shows as "007" and
        ' 1234 stays "1234".
        lID = lActivityClass.ID.ToString("000")
        lSubItem = New ListViewItem.ListViewSubItem(pListItem, lID)
        .SubItems.Add(lSubItem)

        'name
        lSubItem = New ListViewItem.ListViewSubItem(pListItem, lActivityClass.Name)
        .SubItems.Add(lSubItem)

        'globalID
        lSubItem = New ListViewItem.ListViewSubItem(pListItem, lActivityClass.globalID)
        .SubItems.Add(lSubItem)

      End With
    End If
  End Sub

#Region " Activity Class Search Code"
  ''' <summary>
  ''' Searches the Activity Class
  ''' </summary>
  ''' <param name="pSearchCriteria">the colTasks characteristic searchCriteria</param>
  ''' <param name="pExistingSelections">the colTask list of previously selected Tasks</param>
  ''' <param name="pProjectTasks">the colTask list of all tasks in the project</param>
  ''' <remarks></remarks>
  Private Sub SearchActivityClass(ByVal pSearchCriteria As cSearchActClassCriteria, _
    ByVal pExistingSelections As colTasks, ByVal pProjectTasks As colTasks)
    Dim lTasksToSearch As colTasks
    Dim lFoundTasks As colTasks = Nothing
    'search the existing selections for all tasks that do not match the search criteria
    'check if the settings for FoundTasks should be selected,of not selected
    'when the criteria is selected leave all found tasks selected
    'when the criteria is not selected excolTasks the found tasks from the selected set
    'at the end of the process set the selected activities on the gantt to the new selected
    'task list (for chart)
    With pSearchCriteria
      If .SourceActivitiesToSearch = eSearchSource.AllProjectActivities Then
        lTasksToSearch = pProjectTasks
      Else
        lTasksToSearch = pExistingSelections
      End If
      'this function will search only items that are uniquely identified by
      'the search and get them all into a list of found Tasks
      lFoundTasks = SelectActivitiesByClass(pSearchCriteria, lTasksToSearch)
      If lFoundTasks IsNot Nothing Then
        'output search results
        If .OutputSelectActivities Then
          'add to selected tasks
          pExistingSelections.AddCollection(lFoundTasks, False)
        Else
          'deselect all found results
          lFoundTasks.SetSearchAndSelected = False
          'remove the found tasks from the list of selected
          pExistingSelections.RemoveCollection(lFoundTasks)
        End If
        'Selection is complete
        'Make all existing selected activities as selected
        pExistingSelections.SetSearchAndSelected = True
      End If
    End With
  End Sub

  ''' <summary>
  ''' Each entry in SearchClasses is compared for equality with every task's Properties.globalID.
  ''' Results come out grouped by class entry. A task is passed to Add once for each matching entry,
  ''' so a class listed twice passes it twice.
  ''' </summary>
  Private Function SelectActivitiesByClass(ByVal pSearchCriteria As cSearchActClassCriteria, ByVal pActivitiesToSearch As colTasks) As colTasks
    Dim lTask As cTask
    Dim lFoundTaskCollection As New colTasks(mProject)
    Dim lClass As String
    If pActivitiesToSearch Is Nothing Then Return Nothing
    'this is just another search, so like all searches, 
    'if there is nothing to search for, then you just accept what the user wants to search for.
    With pSearchCriteria
      ' A missing class list returns Nothing, which makes SearchActivityClass leave the selection
      ' untouched. An empty list instead returns an empty collection, and the caller still
      ' re-flags the existing selection.
      If pSearchCriteria.SearchClasses Is Nothing Then Return Nothing
      For Each lClass In .SearchClasses
        For Each lTask In pActivitiesToSearch.TaskList
          If lClass = lTask.Properties.globalID Then
            lFoundTaskCollection.Add(lTask, False)
          End If
        Next
      Next
    End With
    Return lFoundTaskCollection
  End Function

  '1.1.47 Search Code for Activity Class Found in the original
#End Region

#End Region

#End Region

End Class
