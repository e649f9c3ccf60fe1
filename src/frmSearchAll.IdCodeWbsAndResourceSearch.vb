' Implements four activity searches for the form: by activity ID text, by activity search codes,
' by WBS name text and by resource name text. Each Search entry point chooses the task set to scan
' (all project tasks or the current selection), calls a matching function that builds a new
' colTasks of hits, then adds those hits to the existing selection or removes them from it. The
' code search passes its criteria through the form-level TaskSearchCode1 to TaskSearchCode6 fields
' and their ID fields, so SearchActivtyCode must fill them before FindActivitiesWithSearchCodes
' reads them. LoadSearchCodes fills the three code combo boxes from the project, and changing any
' of them hides the found-count labels.
Imports Dalrelia.DalreliaSearch

Partial Public Class frmSearchAll
    Inherits System.Windows.Forms.Form

#Region " Class Variables "


#End Region

#Region " Activity ID Search Code "

    ''' <summary>
    ''' Runs an activity ID search and merges the outcome into pExistingSelections in place. When
    ''' the criteria ask to deselect, the matches are taken out of the selection instead of added,
    ''' so a search over the current selection can narrow it.
    ''' </summary>
    Private Sub SearchActivityID(ByVal pSearchCriteria As cSearchActIdCriteria, ByVal pExistingSelections As colTasks, _
                                 ByVal pProjectTasks As colTasks)
        Dim lNewTasks As colTasks = Nothing
        With pSearchCriteria
            Dim lActivitiesToSearch As colTasks
            ' Any source value other than AllProjectActivities scans the current selection, so
            ' results can only come from tasks that are already selected.
            If .SourceActivitiesToSearch = eSearchSource.AllProjectActivities Then
                lActivitiesToSearch = pProjectTasks
            Else
                lActivitiesToSearch = pExistingSelections
            End If

            ' Returns Nothing when there is nothing to scan or the search text is empty; the
            ' selection is then left exactly as it was.
            lNewTasks = SelectActivitiesByActivityID(.SearchIgnoreCase, .SearchActivityIdContaining, lActivitiesToSearch)

            If lNewTasks IsNot Nothing Then
                ' Matches are unflagged before removal so that tasks leaving the selection no
                ' longer carry the search-and-selected mark.
                If .OutputSelectActivities = False Then
                    lNewTasks.SetSearchAndSelected = False
                    pExistingSelections.RemoveCollection(lNewTasks)
                Else
                    pExistingSelections.AddCollection(lNewTasks, False)
                End If
                ' The flag is set again on the whole remaining selection after every add or
                ' remove, so all tasks still selected carry it.
                pExistingSelections.SetSearchAndSelected = True
            End If

        End With
    End Sub

    ''' <summary>
    ''' Builds a new collection of tasks whose ActivityID contains pActIdContaining as a substring.
    ''' Example with ignore case on: "a1" becomes "A1", and a task ID "xa12" becomes "XA12", which
    ''' contains "A1", so that task is added.
    ''' </summary>
    Private Function SelectActivitiesByActivityID(ByVal pIgnoreCase As Boolean, ByVal pActIdContaining As String, ByVal pActivitiesToSearch As colTasks) As colTasks

        Dim lActivitiesFound As New colTasks(mProject)

        ' A missing source yields Nothing rather than an empty collection, which callers read as
        ' "no change".
        If pActivitiesToSearch Is Nothing Then Return Nothing

        ' An empty search string would match every ID through Contains, so it is refused with a
        ' message and Nothing is returned.
        If pActIdContaining = "" Then
            MsgBox("Invalid Search Activity ID", MsgBoxStyle.Critical)
            Return Nothing
        End If

        Dim lSearchString As String
        ' Case-insensitive matching works by upper-casing both the search text and each task ID
        ' before comparing.
        If pIgnoreCase Then
            lSearchString = pActIdContaining.ToUpper
        Else
            lSearchString = pActIdContaining
        End If

        Dim lContains As Boolean
        For Each lTask As cTask In pActivitiesToSearch.TaskList
            ' Tasks with an empty ActivityID are skipped and can never be found by this search.
            If lTask.ActivityID <> "" Then
                If pIgnoreCase Then
                    Dim lTaskActId As String = lTask.ActivityID.ToUpper
                    lContains = lTaskActId.Contains(lSearchString)
                Else
                    lContains = lTask.ActivityID.Contains(lSearchString)
                End If
                ' Each task is visited once, so each match is added at most once.
                If lContains Then lActivitiesFound.Add(lTask, False)
            End If
        Next

        Return lActivitiesFound
    End Function

#End Region

#Region " Search Code Search "

    ''' <summary>
    ''' Copies the first three criteria codes into the form-level code fields, storing ID 0 for any
    ''' code left unset. Slots 4 to 6 are always cleared here, so for this form only three codes
    ''' take part in the match.
    ''' </summary>
    Private Sub SearchActivtyCode(ByVal pSearchCriteria As cSearchActCodeCriteria, ByVal pExistingSelections As colTasks, _
                                  ByVal pProjectTasks As colTasks)
        With pSearchCriteria
            Dim lActivitiesToSearch As colTasks
            If .SourceActivitiesToSearch = eSearchSource.AllProjectActivities Then
                lActivitiesToSearch = pProjectTasks
            Else
                lActivitiesToSearch = pExistingSelections
            End If
            If .SearchCode1 Is Nothing Then
                ' An ID of 0 is the "not used" marker that the matching functions treat as a
                ' wildcard or as no criterion.
                TaskSearchCode1 = Nothing
                TaskSearchCode1ID = 0
            Else
                TaskSearchCode1 = .SearchCode1
                TaskSearchCode1ID = TaskSearchCode1.ID
            End If
            If .SearchCode2 Is Nothing Then
                TaskSearchCode2 = Nothing
                TaskSearchCode2ID = 0
            Else
                TaskSearchCode2 = .SearchCode2
                TaskSearchCode2ID = TaskSearchCode2.ID
            End If
            If .SearchCode3 Is Nothing Then
                TaskSearchCode3 = Nothing
                TaskSearchCode3ID = 0
            Else
                TaskSearchCode3 = .SearchCode3
                TaskSearchCode3ID = TaskSearchCode3.ID
            End If

            ' Clearing slots 4 to 6 on every call keeps values from an earlier search from leaking
            ' into this one.
            TaskSearchCode4 = Nothing : TaskSearchCode4ID = 0
            TaskSearchCode5 = Nothing : TaskSearchCode5ID = 0
            TaskSearchCode6 = Nothing : TaskSearchCode6ID = 0

            ' Must run after the fields above are set, because FindActivitiesWithSearchCodes reads
            ' the form-level IDs, not the criteria object.
            FindActivitiesWithSearchCodes(pSearchCriteria, pExistingSelections, lActivitiesToSearch)
        End With
    End Sub

    ''' <summary>
    ''' Chooses a code-matching mode from SearchMethod, using the six form-level code IDs as
    ''' criteria, then applies the result to pExistingSelections the same way as the other searches.
    ''' Any SearchMethod other than InSequence and ContainingAny falls to the containing match.
    ''' </summary>
    Public Sub FindActivitiesWithSearchCodes(ByVal pSearchCriteria As cSearchActCodeCriteria, ByVal pExistingSelections As colTasks, ByVal pActivitiesToSearch As colTasks)

        With pSearchCriteria
            Dim lNewSelection As colTasks
            If .SearchMethod = eSearchMethod.InSequence Then
                lNewSelection = ActivitiesWithSearchCodeSequence(pSearchCriteria, pExistingSelections, pActivitiesToSearch, TaskSearchCode1ID, TaskSearchCode2ID, TaskSearchCode3ID, TaskSearchCode4ID, TaskSearchCode5ID, TaskSearchCode6ID)
            ElseIf .SearchMethod = eSearchMethod.ContainingAny Then
                lNewSelection = ActivitiesWithSearchCodeAnySequence(pSearchCriteria, pExistingSelections, pActivitiesToSearch, TaskSearchCode1ID, TaskSearchCode2ID, TaskSearchCode3ID, TaskSearchCode4ID, TaskSearchCode5ID, TaskSearchCode6ID)
            Else
                lNewSelection = ActivitiesWithSearchCodeContaining(pSearchCriteria, pExistingSelections, pActivitiesToSearch, TaskSearchCode1ID, TaskSearchCode2ID, TaskSearchCode3ID, TaskSearchCode4ID, TaskSearchCode5ID, TaskSearchCode6ID)
            End If

            ' The three matching functions shown always return a collection, so this check only
            ' matters if lNewSelection ends up Nothing.
            If lNewSelection IsNot Nothing Then
                If .OutputSelectActivities = False Then
                    lNewSelection.SetSearchAndSelected = False
                    pExistingSelections.RemoveCollection(lNewSelection)
                Else
                    pExistingSelections.AddCollection(lNewSelection, False)
                End If
                pExistingSelections.SetSearchAndSelected = True
            End If

        End With
    End Sub
    ''' <summary>
    ''' Position-by-position match: criterion slot N is compared only with the task's slot N. A
    ''' criterion of 0 matches anything in that slot. Example: criteria (5, 0, 7, 0, 0, 0) find a
    ''' task with slot 1 = 5, slot 3 = 7 and any value in slot 2.
    ''' </summary>
    Public Function ActivitiesWithSearchCodeSequence(ByVal pSearchCriteria As cSearchActCodeCriteria, ByVal pExistingSelections As colTasks, ByVal pActivitiesToSearch As colTasks, ByVal pCode1ID As Integer, ByVal pCode2ID As Integer, ByVal pCode3ID As Integer, ByVal pCode4ID As Integer, ByVal pCode5ID As Integer, ByVal pCode6ID As Integer) As colTasks

        Dim lActivitiesFound As New colTasks(mProject)

        For Each lTask As cTask In pActivitiesToSearch.TaskList
            With lTask
                'get task searchcode id of search code matching search code
                Dim lTaskC1ID As Integer = If(.TaskSearchCode1 Is Nothing, 0, .TaskSearchCode1.ID)
                ' A missing task code reads as 0 here, so it fails any non-zero criterion for that
                ' slot and passes only where the criterion is 0.
                Dim lTaskC2ID As Integer = If(.TaskSearchCode2 Is Nothing, 0, .TaskSearchCode2.ID)
                Dim lTaskC3ID As Integer = If(.TaskSearchCode3 Is Nothing, 0, .TaskSearchCode3.ID)
                Dim lTaskC4ID As Integer = If(.TaskSearchCode4 Is Nothing, 0, .TaskSearchCode4.ID)
                Dim lTaskC5ID As Integer = If(.TaskSearchCode5 Is Nothing, 0, .TaskSearchCode5.ID)
                Dim lTaskC6ID As Integer = If(.TaskSearchCode6 Is Nothing, 0, .TaskSearchCode6.ID)
                ' Or is used inside each pair and AndAlso between pairs, so checking stops at the
                ' first failing slot. All six criteria at 0 select every task scanned.
                If (lTaskC1ID = pCode1ID Or pCode1ID = 0) AndAlso (lTaskC2ID = pCode2ID Or pCode2ID = 0) AndAlso (lTaskC3ID = pCode3ID Or pCode3ID = 0) _
                                    AndAlso (lTaskC4ID = pCode4ID Or pCode4ID = 0) AndAlso (lTaskC5ID = pCode5ID Or pCode5ID = 0) AndAlso (lTaskC6ID = pCode6ID Or pCode6ID = 0) Then
                    lActivitiesFound.Add(lTask, False)
                End If
            End With
        Next

        Return lActivitiesFound
    End Function
    ''' <summary>
    ''' Order-free match: every non-zero criterion must equal the task's slot 1, 2 or 3 code, in any
    ''' order. Example: criteria (7, 5, 0, 0, 0, 0) match a task with slots (5, 9, 7). Slots 4 to 6
    ''' are read but take no part in the test.
    ''' </summary>
    Public Function ActivitiesWithSearchCodeAnySequence(ByVal pSearchCriteria As cSearchActCodeCriteria, ByVal pExistingSelections As colTasks, ByVal pActivitiesToSearch As colTasks, ByVal pCode1ID As Integer, ByVal pCode2ID As Integer, ByVal pCode3ID As Integer, ByVal pCode4ID As Integer, ByVal pCode5ID As Integer, ByVal pCode6ID As Integer) As colTasks

        Dim lActivitiesFound As New colTasks(mProject)

        For Each lTask As cTask In pActivitiesToSearch.TaskList
            With lTask
                ' A missing task code reads as -1 rather than 0, so an empty task slot can never
                ' satisfy a criterion, even one of 0.
                Dim lTaskC1ID As Integer = If(.TaskSearchCode1 Is Nothing, -1, .TaskSearchCode1.ID)
                Dim lTaskC2ID As Integer = If(.TaskSearchCode2 Is Nothing, -1, .TaskSearchCode2.ID)
                Dim lTaskC3ID As Integer = If(.TaskSearchCode3 Is Nothing, -1, .TaskSearchCode3.ID)
                Dim lTaskC4ID As Integer = If(.TaskSearchCode4 Is Nothing, -1, .TaskSearchCode4.ID)
                Dim lTaskC5ID As Integer = If(.TaskSearchCode5 Is Nothing, -1, .TaskSearchCode5.ID)
                Dim lTaskC6ID As Integer = If(.TaskSearchCode6 Is Nothing, -1, .TaskSearchCode6.ID)
                ' A criterion of 0 passes through its own "= 0" term, so unused criteria add no
                ' condition. With all criteria at 0, every task matches.
                If (lTaskC1ID = pCode1ID Or lTaskC2ID = pCode1ID Or lTaskC3ID = pCode1ID Or pCode1ID = 0) _
                                    AndAlso (lTaskC1ID = pCode2ID Or lTaskC2ID = pCode2ID Or lTaskC3ID = pCode2ID Or pCode2ID = 0) _
                                    AndAlso (lTaskC1ID = pCode3ID Or lTaskC2ID = pCode3ID Or lTaskC3ID = pCode3ID Or pCode3ID = 0) _
                                    AndAlso (lTaskC1ID = pCode4ID Or lTaskC2ID = pCode4ID Or lTaskC3ID = pCode4ID Or pCode4ID = 0) _
                                    AndAlso (lTaskC1ID = pCode5ID Or lTaskC2ID = pCode5ID Or lTaskC3ID = pCode5ID Or pCode5ID = 0) _
                                    AndAlso (lTaskC1ID = pCode6ID Or lTaskC2ID = pCode6ID Or lTaskC3ID = pCode6ID Or pCode6ID = 0) Then
                    lActivitiesFound.Add(lTask, False)
                End If
            End With
        Next

        Return lActivitiesFound
    End Function
    ''' <summary>
    ''' Loose match: a task is found if any of its six slot codes equals any of the six criterion
    ''' IDs. Example: criteria (5, 0, 0, 0, 0, 0) and a task with slots (9, 5, missing...) is found
    ''' by the slot 2 branch.
    ''' </summary>
    Public Function ActivitiesWithSearchCodeContaining(ByVal pSearchCriteria As cSearchActCodeCriteria, ByVal pExistingSelections As colTasks, ByVal pActivitiesToSearch As colTasks, ByVal pCode1ID As Integer, ByVal pCode2ID As Integer, ByVal pCode3ID As Integer, ByVal pCode4ID As Integer, ByVal pCode5ID As Integer, ByVal pCode6ID As Integer) As colTasks

        Dim lActivitiesFound As New colTasks(mProject)

        For Each lTask As cTask In pActivitiesToSearch.TaskList
            With lTask
                ' Missing task codes read as -1, so unset criteria (0) do not match empty task
                ' slots; with all criteria at 0, only tasks holding a code of ID 0 could be found.
                Dim lTaskC1ID As Integer = If(.TaskSearchCode1 Is Nothing, -1, .TaskSearchCode1.ID)
                Dim lTaskC2ID As Integer = If(.TaskSearchCode2 Is Nothing, -1, .TaskSearchCode2.ID)
                Dim lTaskC3ID As Integer = If(.TaskSearchCode3 Is Nothing, -1, .TaskSearchCode3.ID)
                Dim lTaskC4ID As Integer = If(.TaskSearchCode4 Is Nothing, -1, .TaskSearchCode4.ID)
                Dim lTaskC5ID As Integer = If(.TaskSearchCode5 Is Nothing, -1, .TaskSearchCode5.ID)
                Dim lTaskC6ID As Integer = If(.TaskSearchCode6 Is Nothing, -1, .TaskSearchCode6.ID)
                ' The ElseIf chain stops at the first slot that matches, so a task is added once
                ' even when several slots match.
                If lTaskC1ID = pCode1ID Or lTaskC1ID = pCode2ID Or lTaskC1ID = pCode3ID Or lTaskC1ID = pCode4ID Or lTaskC1ID = pCode5ID Or lTaskC1ID = pCode6ID Then
                    lActivitiesFound.Add(lTask, False)
                ElseIf lTaskC2ID = pCode1ID Or lTaskC2ID = pCode2ID Or lTaskC2ID = pCode3ID Or lTaskC2ID = pCode4ID Or lTaskC2ID = pCode5ID Or lTaskC2ID = pCode6ID Then
                    lActivitiesFound.Add(lTask, False)
                ElseIf lTaskC3ID = pCode1ID Or lTaskC3ID = pCode2ID Or lTaskC3ID = pCode3ID Or lTaskC3ID = pCode4ID Or lTaskC3ID = pCode5ID Or lTaskC3ID = pCode6ID Then
                    lActivitiesFound.Add(lTask, False)
                ElseIf lTaskC4ID = pCode1ID Or lTaskC4ID = pCode2ID Or lTaskC4ID = pCode3ID Or lTaskC4ID = pCode4ID Or lTaskC4ID = pCode5ID Or lTaskC4ID = pCode6ID Then
                    lActivitiesFound.Add(lTask, False)
                ElseIf lTaskC5ID = pCode1ID Or lTaskC5ID = pCode2ID Or lTaskC5ID = pCode3ID Or lTaskC5ID = pCode4ID Or lTaskC5ID = pCode5ID Or lTaskC5ID = pCode6ID Then
                    lActivitiesFound.Add(lTask, False)
                ElseIf lTaskC6ID = pCode1ID Or lTaskC6ID = pCode2ID Or lTaskC6ID = pCode3ID Or lTaskC6ID = pCode4ID Or lTaskC6ID = pCode5ID Or lTaskC6ID = pCode6ID Then
                    lActivitiesFound.Add(lTask, False)
                End If
            End With
        Next

        Return lActivitiesFound
    End Function

    ''' <summary>
    ''' Finds tasks holding one code, either in any slot (position 0) or in one given slot
    ''' (positions 1 to 6). Returns Nothing when pCode is Nothing; any other position value gives an
    ''' empty collection.
    ''' </summary>
    Public Function ActivitiesWithSearchCode(ByVal pActivitiesToSearch As colTasks, ByVal pCode As cActivitySearchCode, ByVal pSearchCodePosition As Integer) As colTasks

        If pCode Is Nothing Then Return Nothing

        Dim lActivitiesFound As New colTasks(mProject)

        Dim lSearchCodeID As Integer
        Dim lSearchCode1Rank As Integer
        lSearchCodeID = pCode.ID

        For Each lTask As cTask In pActivitiesToSearch.TaskList
            With lTask
                ' Only slots 1 to 3 are read from the task; slots 4 to 6 are fixed at 0, so
                ' positions 4 to 6 match only when pCode.ID is 0.
                Dim lTaskC1ID As Integer = If(.TaskSearchCode1 Is Nothing, 0, .TaskSearchCode1.ID)
                Dim lTaskC2ID As Integer = If(.TaskSearchCode2 Is Nothing, 0, .TaskSearchCode2.ID)
                Dim lTaskC3ID As Integer = If(.TaskSearchCode3 Is Nothing, 0, .TaskSearchCode3.ID)
                Dim lTaskC4ID As Integer = 0
                Dim lTaskC5ID As Integer = 0
                Dim lTaskC6ID As Integer = 0

                ' Example: pCode.ID = 12 and position 2 adds only tasks whose slot 2 code has ID
                ' 12, while position 0 would also take tasks with 12 in slot 1 or 3.
                Select Case pSearchCodePosition
                    Case 0
                        ' The ElseIf order adds a task once, at its first matching slot.
                        If lTaskC1ID = lSearchCodeID Then
                            lActivitiesFound.Add(lTask, False)
                        ElseIf lTaskC2ID = lSearchCodeID Then
                            lActivitiesFound.Add(lTask, False)
                        ElseIf lTaskC3ID = lSearchCodeID Then
                            lActivitiesFound.Add(lTask, False)
                        ElseIf lTaskC4ID = lSearchCodeID Then
                            lActivitiesFound.Add(lTask, False)
                        ElseIf lTaskC5ID = lSearchCodeID Then
                            lActivitiesFound.Add(lTask, False)
                        ElseIf lTaskC6ID = lSearchCodeID Then
                            lActivitiesFound.Add(lTask, False)
                        End If
                    Case 1
                        If lTaskC1ID = lSearchCodeID Then
                            lActivitiesFound.Add(lTask, False)
                        End If
                    Case 2
                        If lTaskC2ID = lSearchCodeID Then
                            lActivitiesFound.Add(lTask, False)
                        End If
                    Case 3
                        If lTaskC3ID = lSearchCodeID Then
                            lActivitiesFound.Add(lTask, False)
                        End If
                    Case 4
                        If lTaskC4ID = lSearchCodeID Then
                            lActivitiesFound.Add(lTask, False)
                        End If
                    Case 5
                        If lTaskC5ID = lSearchCodeID Then
                            lActivitiesFound.Add(lTask, False)
                        End If
                    Case 6
                        If lTaskC6ID = lSearchCodeID Then
                            lActivitiesFound.Add(lTask, False)
                        End If
                End Select
            End With
        Next

        Return lActivitiesFound

    End Function

    ''' <summary>
    ''' Refills the three code combo boxes with a "Not Used" entry at index 0 followed by every
    ''' project activity code, so the list index of a code is its position in ActivityCodeList plus
    ''' one. The cached mActivityCodes is refreshed from the project first.
    ''' </summary>
    Private Sub LoadSearchCodes()

        mActivityCodes = mProject.ActivityCodes

        ' BeginUpdate and EndUpdate stop the box from redrawing for each added item.
        cboSearchCode1.BeginUpdate()
        ' Clearing first means repeated calls rebuild the list instead of appending duplicates.
        cboSearchCode1.Items.Clear()
        cboSearchCode1.Items.Add("Not Used")
        For Each lSearchCode As cActivitySearchCode In mActivityCodes.ActivityCodeList
            cboSearchCode1.Items.Add(lSearchCode)
        Next
        ' "Not Used" is selected only when no code is held for this slot; otherwise the selection
        ' is left for other code to set after the clear.
        If TaskSearchCode1 Is Nothing Then cboSearchCode1.SelectedIndex = 0
        cboSearchCode1.EndUpdate()
        cboSearchCode1.Refresh()

        cboSearchCode2.BeginUpdate()
        cboSearchCode2.Items.Clear()
        cboSearchCode2.Items.Add("Not Used")
        For Each lSearchCode As cActivitySearchCode In mActivityCodes.ActivityCodeList
            cboSearchCode2.Items.Add(lSearchCode)
        Next
        If TaskSearchCode2 Is Nothing Then cboSearchCode2.SelectedIndex = 0
        cboSearchCode2.EndUpdate()
        cboSearchCode2.Refresh()

        cboSearchCode3.BeginUpdate()
        cboSearchCode3.Items.Clear()
        cboSearchCode3.Items.Add("Not Used")
        For Each lSearchCode As cActivitySearchCode In mActivityCodes.ActivityCodeList
            cboSearchCode3.Items.Add(lSearchCode)
        Next
        If TaskSearchCode3 Is Nothing Then cboSearchCode3.SelectedIndex = 0
        cboSearchCode3.EndUpdate()
        cboSearchCode3.Refresh()

    End Sub

    ''' <summary>
    ''' Shared handler for all three code boxes. Any change of code hides the found-count labels so
    ''' counts from an earlier search are not shown against new criteria.
    ''' </summary>
    Private Sub cboSearchCode1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCode3.SelectedIndexChanged, cboSearchCode2.SelectedIndexChanged, cboSearchCode1.SelectedIndexChanged

        lblActivitiesFound.Visible = False
        lblBandsFound.Visible = False

    End Sub

#End Region

#Region " WBS Name Search "

    ''' <summary>
    ''' Runs the WBS name search and merges the result into the selection; SearchMethodAND picks
    ''' "all terms" versus "any term" matching.
    ''' </summary>
    Private Sub SearchWbsName(ByVal pSearchCriteria As cSearchWbsNameCriteria, ByVal pExistingSelections As colTasks, ByVal pProjectTasks As colTasks)
        Dim lNewTasks As colTasks = Nothing
        With pSearchCriteria
            Dim lActivitiesToSearch As colTasks
            If .SourceActivitiesToSearch = eSearchSource.AllProjectActivities Then
                lActivitiesToSearch = pProjectTasks
            Else
                lActivitiesToSearch = pExistingSelections
            End If

            If .SearchMethodAND Then
                ' Only lActivitiesToSearch is scanned by either matching function; the other
                ' collections are passed along but not read by them.
                lNewTasks = SelectWBSAll(pSearchCriteria, pExistingSelections, pProjectTasks, .SearchIgnoreCase, lActivitiesToSearch)
            Else
                lNewTasks = SelectWBSAny(pSearchCriteria, pExistingSelections, pProjectTasks, .SearchIgnoreCase, lActivitiesToSearch)
            End If

            ' The add-or-remove step matches the other searches, so deselect mode removes the
            ' matches and reflags what remains.
            If lNewTasks IsNot Nothing Then
                If .OutputSelectActivities = False Then
                    lNewTasks.SetSearchAndSelected = False
                    pExistingSelections.RemoveCollection(lNewTasks)
                Else
                    pExistingSelections.AddCollection(lNewTasks, False)
                End If
                pExistingSelections.SetSearchAndSelected = True
            End If

        End With
    End Sub

    ''' <summary>
    ''' Selects tasks whose WBS name contains every non-empty term among WBSName1 to WBSName3. An
    ''' empty term counts as met, so with all three empty every scanned task is selected. Example:
    ''' terms "PUMP", "", "AREA" match "Pump house area 2" with ignore case on.
    ''' </summary>
    Public Function SelectWBSAll(ByVal pSearchCriteria As cSearchWbsNameCriteria, ByVal pExistingSelections As colTasks, ByVal pProjectTasks As colTasks, _
                                 ByVal pIgnoreCase As Boolean, ByVal pActivitiesToSearch As colTasks) As colTasks
        Dim lTasksFound As New colTasks(mProject)

        If pActivitiesToSearch Is Nothing Then Return Nothing

        Dim lSearchString1 As String
        Dim lSearchString2 As String
        Dim lSearchString3 As String
        ' With ignore case on, the terms are upper-cased once here and each WBS name is
        ' upper-cased per test below, so both sides compare in upper case.
        If pIgnoreCase Then
            lSearchString1 = pSearchCriteria.WBSName1.ToUpper()
            lSearchString2 = pSearchCriteria.WBSName2.ToUpper()
            lSearchString3 = pSearchCriteria.WBSName3.ToUpper()
        Else
            lSearchString1 = pSearchCriteria.WBSName1
            lSearchString2 = pSearchCriteria.WBSName2
            lSearchString3 = pSearchCriteria.WBSName3
        End If

        Dim lTaskWbsName As String
        Dim lContains1 As Boolean
        Dim lContains2 As Boolean
        Dim lContains3 As Boolean
        For Each lTask As cTask In pActivitiesToSearch.TaskList
            'check if first searchstring is empty
            If lSearchString1 <> "" Then
                If pIgnoreCase Then
                    lTaskWbsName = lTask.WBSname.ToUpper
                    lContains1 = lTaskWbsName.Contains(lSearchString1)
                Else
                    lContains1 = lTask.WBSname.Contains(lSearchString1)
                End If
                If lContains1 Then
                    lContains1 = True
                Else
                    lContains1 = False
                End If
            Else
                lContains1 = True
            End If

            'check if second searchstring is empty
            If lSearchString2 <> "" Then
                If pIgnoreCase Then
                    lTaskWbsName = lTask.WBSname.ToUpper
                    lContains2 = lTaskWbsName.Contains(lSearchString2)
                Else
                    lContains2 = lTask.WBSname.Contains(lSearchString2)
                End If
                If lContains2 Then
                    lContains2 = True
                Else
                    lContains2 = False
                End If
            Else
                lContains2 = True
            End If
            'check if third searchstring is empty
            If lSearchString3 <> "" Then
                If pIgnoreCase Then
                    lTaskWbsName = lTask.WBSname.ToUpper
                    lContains3 = lTaskWbsName.Contains(lSearchString3)
                Else
                    lContains3 = lTask.WBSname.Contains(lSearchString3)
                End If
                If lContains3 Then
                    lContains3 = True
                Else
                    lContains3 = False
                End If
            Else
                lContains3 = True
            End If

            ' And needs all three flags; since empty terms set their flag True, only the filled
            ' terms decide.
            If lContains1 And lContains2 And lContains3 Then lTasksFound.Add(lTask, False)
        Next
        Return lTasksFound
    End Function

    ''' <summary>
    ''' Selects tasks whose WBS name contains at least one non-empty term among WBSName1 to
    ''' WBSName3. Unlike the "all" variant, an empty term counts as not met, so with all three empty
    ''' no task is selected and an empty collection is returned.
    ''' </summary>
    Public Function SelectWBSAny(ByVal pSearchCriteria As cSearchWbsNameCriteria, ByVal pExistingSelections As colTasks, ByVal pProjectTasks As colTasks, _
                               ByVal pIgnoreCase As Boolean, ByVal pActivitiesToSearch As colTasks) As colTasks
        Dim lTasksFound As New colTasks(mProject)

        If pActivitiesToSearch Is Nothing Then Return Nothing

        Dim lSearchString1 As String
        Dim lSearchString2 As String
        Dim lSearchString3 As String
        If pIgnoreCase Then
            lSearchString1 = pSearchCriteria.WBSName1.ToUpper()
            lSearchString2 = pSearchCriteria.WBSName2.ToUpper()
            lSearchString3 = pSearchCriteria.WBSName3.ToUpper()
        Else
            lSearchString1 = pSearchCriteria.WBSName1
            lSearchString2 = pSearchCriteria.WBSName2
            lSearchString3 = pSearchCriteria.WBSName3
        End If

        Dim lTaskWbsName As String
        Dim lContains1 As Boolean
        Dim lContains2 As Boolean
        Dim lContains3 As Boolean
        For Each lTask As cTask In pActivitiesToSearch.TaskList
            'check if first searchstring is empty
            If lSearchString1 <> "" Then
                If pIgnoreCase Then
                    lTaskWbsName = lTask.WBSname.ToUpper
                    lContains1 = lTaskWbsName.Contains(lSearchString1)
                Else
                    lContains1 = lTask.WBSname.Contains(lSearchString1)
                End If
                If lContains1 Then
                    lContains1 = True
                Else
                    lContains1 = False
                End If
            Else
                ' False here, rather than True as in SelectWBSAll, stops an empty term from
                ' matching every task under Or.
                lContains1 = False
            End If

            'check if second searchstring is empty
            If lSearchString2 <> "" Then
                If pIgnoreCase Then
                    lTaskWbsName = lTask.WBSname.ToUpper
                    lContains2 = lTaskWbsName.Contains(lSearchString2)
                Else
                    lContains2 = lTask.WBSname.Contains(lSearchString2)
                End If
                If lContains2 Then
                    lContains2 = True
                Else
                    lContains2 = False
                End If
            Else
                lContains2 = False
            End If
            'check if third searchstring is empty
            If lSearchString3 <> "" Then
                If pIgnoreCase Then
                    lTaskWbsName = lTask.WBSname.ToUpper
                    lContains3 = lTaskWbsName.Contains(lSearchString3)
                Else
                    lContains3 = lTask.WBSname.Contains(lSearchString3)
                End If
                If lContains3 Then
                    lContains3 = True
                Else
                    lContains3 = False
                End If
            Else
                lContains3 = False
            End If

            ' Or adds a task when any one filled term is found in its WBS name.
            If lContains1 Or lContains2 Or lContains3 Then lTasksFound.Add(lTask, False)
        Next
        Return lTasksFound
    End Function

#End Region

#Region " Resource Name Search "

    ''' <summary>
    ''' Runs the resource name search with the same source choice, AND/OR dispatch and add-or-remove
    ''' merge as the WBS name search.
    ''' </summary>
    Private Sub SearchResourceName(ByVal pSearchCriteria As cSearchResourceNameCriteria, ByVal pExistingSelections As colTasks, ByVal pProjectTasks As colTasks)

        Dim lNewTasks As colTasks = Nothing
        With pSearchCriteria
            Dim lActivitiesToSearch As colTasks
            If .SourceActivitiesToSearch = eSearchSource.AllProjectActivities Then
                lActivitiesToSearch = pProjectTasks
            Else
                lActivitiesToSearch = pExistingSelections
            End If

            If .SearchMethodAND Then
                ' Returns Nothing only when there is nothing to scan, in which case the selection
                ' is unchanged.
                lNewTasks = SelectResourcesWithNameAll(pSearchCriteria, pExistingSelections, pProjectTasks, .SearchIgnoreCase, lActivitiesToSearch)
            Else
                lNewTasks = SelectResourcesWithNameAny(pSearchCriteria, pExistingSelections, pProjectTasks, .SearchIgnoreCase, lActivitiesToSearch)
            End If

            If lNewTasks IsNot Nothing Then
                If .OutputSelectActivities = False Then
                    lNewTasks.SetSearchAndSelected = False
                    pExistingSelections.RemoveCollection(lNewTasks)
                Else
                    pExistingSelections.AddCollection(lNewTasks, False)
                End If
                pExistingSelections.SetSearchAndSelected = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Selects tasks that satisfy every non-empty term among SearchName1 to SearchName3, asking
    ''' each task through ContainsResourceName or its ignore-case form. Empty terms count as met, so
    ''' all three empty selects every scanned task.
    ''' </summary>
    Public Function SelectResourcesWithNameAll(ByVal pSearchCriteria As cSearchResourceNameCriteria, ByVal pExistingSelections As colTasks, ByVal pProjectTasks As colTasks, _
                              ByVal pIgnoreCase As Boolean, ByVal pActivitiesToSearch As colTasks) As colTasks
        Dim lTasksFound As New colTasks(mProject)

        If pActivitiesToSearch Is Nothing Then Return Nothing

        Dim lSearchString1 As String
        Dim lSearchString2 As String
        Dim lSearchString3 As String
        ' With ignore case on, the term passed to ContainsResourceNameIgnoreCase is already
        ' upper-cased here.
        If pIgnoreCase Then
            lSearchString1 = pSearchCriteria.SearchName1.ToUpper()
            lSearchString2 = pSearchCriteria.SearchName2.ToUpper()
            lSearchString3 = pSearchCriteria.SearchName3.ToUpper()
        Else
            lSearchString1 = pSearchCriteria.SearchName1
            lSearchString2 = pSearchCriteria.SearchName2
            lSearchString3 = pSearchCriteria.SearchName3
        End If

        Dim lContains1 As Boolean
        Dim lContains2 As Boolean
        Dim lContains3 As Boolean
        For Each lTask As cTask In pActivitiesToSearch.TaskList
            'check if first searchstring is empty
            If lSearchString1 <> "" Then
                If pIgnoreCase Then
                    lContains1 = lTask.ContainsResourceNameIgnoreCase(lSearchString1)
                Else
                    lContains1 = lTask.ContainsResourceName(lSearchString1)
                End If
                If lContains1 Then
                    lContains1 = True
                Else
                    lContains1 = False
                End If
            Else
                ' True for an empty term lets the And below be decided by the filled terms alone.
                lContains1 = True
            End If

            'check if second searchstring is empty
            If lSearchString2 <> "" Then
                If pIgnoreCase Then
                    lContains2 = lTask.ContainsResourceNameIgnoreCase(lSearchString2)
                Else
                    lContains2 = lTask.ContainsResourceName(lSearchString2)
                End If
                If lContains2 Then
                    lContains2 = True
                Else
                    lContains2 = False
                End If
            Else
                lContains2 = True
            End If
            'check if third searchstring is empty
            If lSearchString3 <> "" Then
                If pIgnoreCase Then
                    lContains3 = lTask.ContainsResourceNameIgnoreCase(lSearchString3)
                Else
                    lContains3 = lTask.ContainsResourceName(lSearchString3)
                End If
                If lContains3 Then
                    lContains3 = True
                Else
                    lContains3 = False
                End If
            Else
                lContains3 = True
            End If

            ' A task is kept only when every filled term is found among its resource names.
            If lContains1 And lContains2 And lContains3 Then lTasksFound.Add(lTask, False)
        Next
        Return lTasksFound
    End Function

    ''' <summary>
    ''' Selects tasks that satisfy at least one non-empty term among SearchName1 to SearchName3.
    ''' Empty terms count as not met, so all three empty returns an empty collection rather than
    ''' every task.
    ''' </summary>
    Public Function SelectResourcesWithNameAny(ByVal pSearchCriteria As cSearchResourceNameCriteria, ByVal pExistingSelections As colTasks, ByVal pProjectTasks As colTasks, _
                               ByVal pIgnoreCase As Boolean, ByVal pActivitiesToSearch As colTasks) As colTasks
        Dim lTasksFound As New colTasks(mProject)

        If pActivitiesToSearch Is Nothing Then Return Nothing

        Dim lSearchString1 As String
        Dim lSearchString2 As String
        Dim lSearchString3 As String
        If pIgnoreCase Then
            lSearchString1 = pSearchCriteria.SearchName1.ToUpper()
            lSearchString2 = pSearchCriteria.SearchName2.ToUpper()
            lSearchString3 = pSearchCriteria.SearchName3.ToUpper()
        Else
            lSearchString1 = pSearchCriteria.SearchName1
            lSearchString2 = pSearchCriteria.SearchName2
            lSearchString3 = pSearchCriteria.SearchName3
        End If

        Dim lContains1 As Boolean
        Dim lContains2 As Boolean
        Dim lContains3 As Boolean
        For Each lTask As cTask In pActivitiesToSearch.TaskList
            'check if first searchstring is empty
            If lSearchString1 <> "" Then
                If pIgnoreCase Then
                    lContains1 = lTask.ContainsResourceNameIgnoreCase(lSearchString1)
                Else
                    lContains1 = lTask.ContainsResourceName(lSearchString1)
                End If
                If lContains1 Then
                    lContains1 = True
                Else
                    lContains1 = False
                End If
            Else
                ' False for an empty term keeps it from matching every task under the Or below.
                lContains1 = False
            End If

            'check if second searchstring is empty
            If lSearchString2 <> "" Then
                If pIgnoreCase Then
                    lContains2 = lTask.ContainsResourceNameIgnoreCase(lSearchString2)
                Else
                    lContains2 = lTask.ContainsResourceName(lSearchString2)
                End If
                If lContains2 Then
                    lContains2 = True
                Else
                    lContains2 = False
                End If
            Else
                lContains2 = False
            End If
            'check if third searchstring is empty
            If lSearchString3 <> "" Then
                If pIgnoreCase Then
                    lContains3 = lTask.ContainsResourceNameIgnoreCase(lSearchString3)
                Else
                    lContains3 = lTask.ContainsResourceName(lSearchString3)
                End If
                If lContains3 Then
                    lContains3 = True
                Else
                    lContains3 = False
                End If
            Else
                lContains3 = False
            End If

            ' Or adds the task as soon as any single filled term is found among its resource
            ' names.
            If lContains1 Or lContains2 Or lContains3 Then lTasksFound.Add(lTask, False)
        Next
        Return lTasksFound
    End Function

#End Region

End Class
