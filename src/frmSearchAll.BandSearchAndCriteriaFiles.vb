' Runs band-name searches and handles the search form's buttons, the chart's hide flags and the
' search-criteria file. SearchBandName picks the AND or OR matcher. The matcher scans the bands in
' mBandsToSearch and returns the tasks of every matching band, which are then added to or removed
' from the running selection. Saving writes the list view's criteria to a binary .csc file as a
' start code, a count, one record per criterion and an end code; loading reads the same layout
' back and appends each criterion to mSearchCriteria and the list view. RefreshEnabled is called
' from the focus, paint and clear handlers and keeps the buttons and hide check boxes in step with
' the project's search flags and the list's contents.
Imports System.IO

Partial Public Class frmSearchAll
    Inherits System.Windows.Forms.Form

#Region "Private Member Variables"

#End Region

#Region "Search by Band Name - Search Selection Methods"

    ''' <summary>
    ''' Applies one band-name criterion to the running selection. The matcher returns the tasks of
    ''' the matching bands, which are merged into pExistingSelections or taken out of it, depending
    ''' on the criterion's output choice. pExistingSelections is changed in place, and nothing is
    ''' returned.
    ''' </summary>
    Private Sub SearchBandName(ByVal pSearchCriteria As cSearchBandNameCriteria, _
                                ByVal pExistingSelections As colTasks, _
                                ByVal pProjectTasks As colTasks)

        ' Stays Nothing when no band matches, and then the selection is left untouched.
        Dim tNewSelections As colTasks = Nothing
        Dim tActivitiesToSearch As colTasks

        With pSearchCriteria
            '   First define the collection of activities to be searched.
            '     There are two choices:
            '       All Project Activities
            '       Currently Selected Activities
            If .SourceActivitiesToSearch = DalreliaSearch.eSearchSource.AllProjectActivities Then
                tActivitiesToSearch = pProjectTasks
            Else
                ' Either branch may leave tActivitiesToSearch as Nothing, and both matchers then
                ' return Nothing at once.
                tActivitiesToSearch = pExistingSelections
            End If

            ' The AND or OR choice also decides how blank name fields count: AND treats a blank
            ' field as met, and OR treats it as not met.
            If .SearchMethodAND Then
                ' The chosen activity collection is passed on, but the matchers only test it for
                ' Nothing; the bands they scan come from the form's mBandsToSearch.
                tNewSelections = SelectBandsWithNameAll(pSearchCriteria, pExistingSelections, pProjectTasks, .SearchIgnoreCase, tActivitiesToSearch)
            Else     'Search Method = Or
                tNewSelections = SelectBandsWithNameAny(pSearchCriteria, pExistingSelections, pProjectTasks, .SearchIgnoreCase, tActivitiesToSearch)
            End If

            If Not tNewSelections Is Nothing Then
                'Objects are added with Object.Searched = True
                If Not .OutputSelectActivities Then   'Only Deselect
                    ' Deselect mode gives the found tasks SetSearchAndSelected = False and then
                    ' removes them from the running selection, so only what remains receives the
                    ' True setting below.
                    tNewSelections.SetSearchAndSelected = False
                    pExistingSelections.RemoveCollection(tNewSelections)
                Else                                    'Only Select
                    ' Select mode merges the found tasks into the running selection.
                    pExistingSelections.AddCollection(tNewSelections, False)
                End If
                ' Runs after both branches, so the selection ends with SetSearchAndSelected =
                ' True, whether its tasks were just added or left from earlier criteria.
                pExistingSelections.SetSearchAndSelected = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' AND matcher: a band qualifies when its name contains every non-blank search name. Example
    ''' with names "PUMP", "", "" and case ignored: band "Pump Room 2" uppercases to "PUMP ROOM 2"
    ''' and contains "PUMP", and the two blank names count as met, so the band is added. If all
    ''' three names are blank, every band in mBandsToSearch qualifies. The method returns the
    ''' combined tasks of the matching bands, or Nothing.
    ''' </summary>
    Public Function SelectBandsWithNameAll(ByVal pSearchCriteria As cSearchBandNameCriteria, _
                                        ByVal pExistingSelections As colTasks, _
                                        ByVal pProjectTasks As colTasks, _
                                        ByVal pIgnoreCase As Boolean, _
                                        ByVal pActivitiesToSearch As colTasks) As colTasks

        '   Create a collection of bands which meet the name criteria
        Dim tBandsWithName As colBands = New colBands(mProject)
        ' Only created when at least one band matches; otherwise the method returns Nothing so the
        ' caller skips the merge.
        Dim tNewSelections As colTasks

        ' Both guards return Nothing, the same result as no match, so SearchBandName then leaves
        ' the selection alone.
        If pActivitiesToSearch Is Nothing Then Return Nothing
        If mBandsToSearch Is Nothing Then Return Nothing

        ' The three blocks below set all three values for each band, so no result carries over
        ' from the previous band.
        Dim tActv1, tActv2, tActv3 As Boolean
        Dim tName1, tName2, tName3 As String

        ' Search names are uppercased once here, and each band name is uppercased inside the loop,
        ' so both sides of Contains use the same case. ToUpper follows the current culture's
        ' rules.
        If pIgnoreCase Then
            tName1 = pSearchCriteria.SearchName1.ToUpper
            tName2 = pSearchCriteria.SearchName2.ToUpper
            tName3 = pSearchCriteria.SearchName3.ToUpper
        Else
            tName1 = pSearchCriteria.SearchName1
            tName2 = pSearchCriteria.SearchName2
            tName3 = pSearchCriteria.SearchName3
        End If

        '   Test the Name Criteria, then add to the collection
        For Each tBand As cBand In mBandsToSearch.BandList
            With tBand
                ' A blank search name imposes no condition in the AND test.
                If tName1 <> "" Then
                    If pIgnoreCase Then
                        Dim tString As String = .Name.ToUpper
                        ' String.Contains is an ordinal substring test, so "UMP" matches inside
                        ' "PUMP ROOM".
                        If tString.Contains(tName1) Then
                            tActv1 = True
                        Else
                            tActv1 = False
                        End If
                    Else
                        ' On the case-sensitive path, "pump" does not match "Pump Room".
                        If .Name.Contains(tName1) Then
                            tActv1 = True
                        Else
                            tActv1 = False
                        End If
                    End If
                Else
                    ' A blank field counts as met, so it cannot make the AND below fail.
                    tActv1 = True
                End If

                If tName2 <> "" Then
                    If pIgnoreCase Then
                        Dim tString As String = .Name.ToUpper
                        If tString.Contains(tName2) Then
                            tActv2 = True
                        Else
                            tActv2 = False
                        End If
                    Else
                        If .Name.Contains(tName2) Then
                            tActv2 = True
                        Else
                            tActv2 = False
                        End If
                    End If
                Else
                    tActv2 = True
                End If

                If tName3 <> "" Then
                    If pIgnoreCase Then
                        Dim tString As String = .Name.ToUpper
                        If tString.Contains(tName3) Then
                            tActv3 = True
                        Else
                            tActv3 = False
                        End If
                    Else
                        If .Name.Contains(tName3) Then
                            tActv3 = True
                        Else
                            tActv3 = False
                        End If
                    End If
                Else
                    tActv3 = True
                End If

                ' The non-short-circuit And is harmless here because all three values are plain
                ' Booleans that are already computed.
                If tActv1 And tActv2 And tActv3 Then
                    tBandsWithName.Add(tBand)
                End If
            End With
        Next

        ' Builds one new task collection from the task lists of all matched bands. Example: two
        ' matched bands give one collection built from both of their task lists.
        If tBandsWithName.Count > 0 Then
            ' Create a collection of Activities which form the bands 
            tNewSelections = New colTasks(mProject)
            For Each tBand As cBand In tBandsWithName.BandList
                tNewSelections.AddCollection(tBand.Tasks, False)
            Next
            Return tNewSelections
        End If
        ' No band matched.
        Return Nothing
    End Function

    ''' <summary>
    ''' OR matcher: a band qualifies when its name contains at least one non-blank search name.
    ''' Example with "PUMP", "VALVE", "" and case ignored: "Valve 3" uppercases to "VALVE 3", fails
    ''' the first name, passes the second, and is added. Unlike the AND matcher, blank names count
    ''' as not met, so three blank names select no band and Nothing is returned.
    ''' </summary>
    Public Function SelectBandsWithNameAny(ByVal pSearchCriteria As cSearchBandNameCriteria, _
                                        ByVal pExistingSelections As colTasks, _
                                        ByVal pProjectTasks As colTasks, _
                                        ByVal pIgnoreCase As Boolean, _
                                        ByVal pActivitiesToSearch As colTasks) As colTasks


        '   Create a collection of bands which meet the name criteria
        Dim tBandsWithName As colBands = New colBands(mProject)
        Dim tNewSelections As colTasks

        ' Same guards as the AND matcher: a missing activity collection or band list gives
        ' Nothing, which means no change.
        If pActivitiesToSearch Is Nothing Then Return Nothing
        If mBandsToSearch Is Nothing Then Return Nothing

        Dim tActv1, tActv2, tActv3 As Boolean
        Dim tName1, tName2, tName3 As String

        ' Search names are uppercased once, as in the AND matcher; here the band name is
        ' uppercased inline in each test.
        If pIgnoreCase Then
            tName1 = pSearchCriteria.SearchName1.ToUpper
            tName2 = pSearchCriteria.SearchName2.ToUpper
            tName3 = pSearchCriteria.SearchName3.ToUpper
        Else
            tName1 = pSearchCriteria.SearchName1
            tName2 = pSearchCriteria.SearchName2
            tName3 = pSearchCriteria.SearchName3
        End If

        '   Test the Name Criteria, then add to the collection
        For Each tBand As cBand In mBandsToSearch.BandList
            With tBand
                If tName1 <> "" Then
                    If pIgnoreCase Then
                        ' An uppercase band name tested against an uppercase search name gives the
                        ' case-blind test.
                        If .Name.ToUpper.Contains(tName1) Then
                            tActv1 = True
                        Else
                            tActv1 = False
                        End If
                    Else
                        If .Name.Contains(tName1) Then
                            tActv1 = True
                        Else
                            tActv1 = False
                        End If
                    End If
                Else
                    ' A blank field counts as a failed match, so an empty field cannot make every
                    ' band qualify under OR.
                    tActv1 = False
                End If

                If tName2 <> "" Then
                    If pIgnoreCase Then
                        If .Name.ToUpper.Contains(tName2) Then
                            tActv2 = True
                        Else
                            tActv2 = False
                        End If
                    Else
                        If .Name.Contains(tName2) Then
                            tActv2 = True
                        Else
                            tActv2 = False
                        End If
                    End If
                Else
                    tActv2 = False
                End If

                If tName3 <> "" Then
                    If pIgnoreCase Then
                        If .Name.ToUpper.Contains(tName3) Then
                            tActv3 = True
                        Else
                            tActv3 = False
                        End If
                    Else
                        If .Name.Contains(tName3) Then
                            tActv3 = True
                        Else
                            tActv3 = False
                        End If
                    End If
                Else
                    tActv3 = False
                End If

                ' Any one hit is enough for the band to be added.
                If tActv1 Or tActv2 Or tActv3 Then
                    tBandsWithName.Add(tBand)
                End If
            End With
        Next

        ' Gathers tasks the same way as the AND matcher, one band's task list at a time.
        If tBandsWithName.Count > 0 Then
            ' Create a collection of Activities which form the bands 
            tNewSelections = New colTasks(mProject)
            For Each tBand As cBand In tBandsWithName.BandList
                tNewSelections.AddCollection(tBand.Tasks, False)
            Next

            Return tNewSelections
        End If
        Return Nothing
    End Function

#End Region

#Region "Screen Routines"

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Sub frmSearchBandsByName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus, Me.Enter, Me.MouseEnter, Me.Activated
        ' Handles GotFocus, Enter, MouseEnter and Activated, so the button states and hide check
        ' boxes are rechecked whenever the user comes back to the form.
        RefreshEnabled()
        Debug.Print("Got Focus")
    End Sub

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Sub rbn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnActivityIDResultDeSelect.Click, _
                                                                                              rbnActivityIDResultSelect.Click, _
                                                                                              rbnActivityNumberResultDeSelect.Click, _
                                                                                              rbnActivityNumberResultSelect.Click, _
                                                                                              chkActivityNameIgnoreCase.Click, _
                                                                                              rbnActivityNameResultDeSelect.Click, _
                                                                                              rbnActivityNameResultSelect.Click, _
                                                                                              rbnActivityCodeResultDeSelect.Click, _
                                                                                              rbnActivityCodeResultSelect.Click, _
                                                                                              chkActivityIDIgnoreCase.Click, _
                                                                                              rbnActivityClassResultDeSelect.Click, _
                                                                                              rbnActivityClassResultSelect.Click, _
                                                                                              rbnBandNameContainingAny.Click, _
                                                                                              rbnBandNameContainingAll.Click, _
                                                                                              chkBandNameIgnoreCase.Click, _
                                                                                              rbnBandNameResultDeSelect.Click, _
                                                                                              rbnBandNameResultSelect.Click, _
                                                                                              rbnActivityNameContainingAny.Click, _
                                                                                              rbnActivityNameContainingAll.Click, _
                                                                                              rbnActivityCodeContaining.Click, _
                                                                                              rbnActivityCodeAnySequence.Click, _
                                                                                              rbnActivityCodeInSequence.Click
        ' Any change to a result, case or matching option hides the found-count labels, so a count
        ' from an earlier search is not shown against new options.
        lblActivitiesFound.Visible = False
        lblBandsFound.Visible = False
    End Sub

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Default settings are saved only by this button. Closing by other means still runs
        ' frm_FormClosing, which saves the dialog settings but not these.
        SaveDefaultSettings()
        Me.Close()
    End Sub

    '************************************************************************************
    '   Routine Updated: 03/11/13 4.2
    '************************************************************************************
    Private Sub frm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path, including this form's Close button.
        SaveDialogSettingsToFile(Me)
        ' Both hide flags are turned off before the chart redraws, so once the form is gone the
        ' chart no longer hides tasks because of the search.
        mProject.mDisplayHideTaskSearchSelected = False
        mProject.mDisplayHideTaskSearchUnSelected = False
        mChart.Refresh()
    End Sub

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Sub btnClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSelected.Click
        ' Clears the chart's selections and the search flags on both bands and tasks, resets both
        ' counters to zero and redraws. RefreshEnabled then sets the buttons for the cleared
        ' state.
        mChart.ResetSelections()
        mProject.Bands.SetSearchAndSelected = False
        lblBandsFound.Text = "0 Bands Selected"
        mProject.Tasks.SetSearchAndSelected = False
        lblActivitiesFound.Text = "0 Activities Selected"
        mChart.pbxChartRefresh()
        RefreshEnabled()
    End Sub

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Sub chkHideAllSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideAllSelected.CheckedChanged
        ' The two hide options exclude each other. Setting the other box to False raises its
        ' CheckedChanged only if that box was checked; its handler then clears its own flag and
        ' redraws the chart a second time.
        If chkHideAllSelected.Checked Then
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideTaskSearchSelected = True
            mProject.mDisplayHideTaskSearchUnSelected = False
        Else
            ' Unchecking only clears this box's flag and leaves the other flag as it is.
            mProject.mDisplayHideTaskSearchSelected = False
        End If
        mChart.pbxChartRefresh()
    End Sub

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Sub chkHideAllUnSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideAllUnSelected.CheckedChanged
        ' Mirrors the handler above with the roles of the two flags swapped, so at most one hide
        ' mode is on after either box is checked.
        If chkHideAllUnSelected.Checked Then
            chkHideAllSelected.Checked = False
            mProject.mDisplayHideTaskSearchSelected = False
            mProject.mDisplayHideTaskSearchUnSelected = True
        Else
            mProject.mDisplayHideTaskSearchUnSelected = False
        End If
        mChart.pbxChartRefresh()
    End Sub

    '************************************************************************************
    '   Routine Updated: 06/06/2010
    '   Routine Updated: 03/11/13 4.2
    '************************************************************************************
    Private Sub btnSaveSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSearchSelection.Click
        ' This button only saves; loading goes through btnLoadSearchSelection.
        SaveSearchCriteriaToFile()
    End Sub
    '************************************************************************************
    '   Routine Updated: 11/30/13 5.1.1
    '************************************************************************************
    Private Sub SaveSearchCriteriaToFile()
        '*** Save Search Criteria
        Dim tSaveFileDialog As New SaveFileDialog
        ' The suggested name is the project name with "-SearchCriteria.csc" appended; the user can
        ' change it in the dialog.
        Dim tFileName As String = MainModule.CasProj.Name + "-SearchCriteria" + ".csc"
        Dim tBufferedStream As FileStream
        Dim tBinaryFile As BinaryWriter
        Dim tFileInfo As FileInfo
        Dim tResult As DialogResult
        Dim tPath As String
        Dim tDestPath As String
        Dim tException As Exception

        ' The folder is the last project path if one is set, otherwise the default path. A blank
        ' default path is built from the Personal folder and the configured directory name and
        ' stored back into My.Settings, so later saves reuse it.
        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            tPath = My.Settings.DalreLiaProjectLastFilePath
            tDestPath = tPath + "\" + tFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                tPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" + My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = tPath
            End If
            tPath = My.Settings.DalreliaProjectDefaultPath
            tDestPath = tPath + "\" + tFileName
        End If

        ' A missing folder is created. If creating it throws, the Personal-folder default is tried
        ' instead; if that folder does not exist either, the user is told and nothing is saved.
        If Not My.Computer.FileSystem.DirectoryExists(tPath) Then
            'Try Saving to the Default Directory
            Try
                My.Computer.FileSystem.CreateDirectory(tPath)
            Catch tException
                tPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\" + My.Settings.DalreliaProjectDefaultDirectory
            End Try
            If Not My.Computer.FileSystem.DirectoryExists(tPath) Then
                MsgBox("Invalid Save Directory:" + vbCrLf + tPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        ' The dialog opens in the chosen folder with the suggested name. The .csc filter is listed
        ' first, so it is the default choice.
        tSaveFileDialog.InitialDirectory = tPath
        tSaveFileDialog.DefaultExt = "csc"
        tSaveFileDialog.FileName = tFileName
        tSaveFileDialog.Filter = "Dalrelia Search Selection Files (*.csc)|*.csc|All Files (*.*)|*.*"
        tResult = tSaveFileDialog.ShowDialog
        If tResult = Windows.Forms.DialogResult.OK Then
            ' The user's final choice replaces the suggested name.
            tFileName = tSaveFileDialog.FileName
            tFileInfo = My.Computer.FileSystem.GetFileInfo(tFileName)
            ' File.Create makes a new file or truncates an existing one, so the saved criteria
            ' replace any earlier content.
            tBufferedStream = File.Create(tFileName)
            tBinaryFile = New BinaryWriter(tBufferedStream)

            ' A failed save shows this message after the one that SaveSearchCriteria itself shows.
            ' Whatever was written before the failure stays in the file.
            If Not SaveSearchCriteria(tBinaryFile) Then
                MsgBox("Error Saving Search Criteria", MsgBoxStyle.Critical)
            End If

            ' Closing the stream flushes the written bytes and releases the file.
            If Not tBufferedStream Is Nothing Then
                tBufferedStream.Close()
            End If
        End If
    End Sub

    '************************************************************************************
    '   Routine Updated: 06/06/2010
    '   Routine Updated: 03/11/13 4.2
    '************************************************************************************
    Private Sub LoadSearchCriteriaFromFile()
        ' Lets the user pick a .csc file and reads its criteria into the form.
        Dim tBinaryFile As BinaryReader
        Dim tBufferedStream As FileStream
        Dim tFileName As String
        Dim tDialogResult As DialogResult
        Dim tOpenFileDialog As New OpenFileDialog
        Dim tException As Exception

        ' When no default path is set, the fallback here is the Personal folder plus "\Dalrelia",
        ' not the configured default directory name used when saving.
        If My.Settings.DalreLiaProjectLastFilePath <> "" Then
            tFileName = My.Settings.DalreLiaProjectLastFilePath
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                tFileName = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\Dalrelia"
            Else
                tFileName = My.Settings.DalreliaProjectDefaultPath
            End If
        End If
        tOpenFileDialog.InitialDirectory = tFileName
        tOpenFileDialog.DefaultExt = "csc"
        ' A blank name keeps the dialog from preselecting a file.
        tOpenFileDialog.FileName = ""
        tOpenFileDialog.Filter = "Dalrelia Search Criteria Files (*.csc)|*.csc|All Files (*.*)|*.*"
        tDialogResult = tOpenFileDialog.ShowDialog
        If tDialogResult = Windows.Forms.DialogResult.OK Then
            ' The file is checked before opening; a missing file gives a message and ends the
            ' load.
            If Not File.Exists(tOpenFileDialog.FileName) Then
                MsgBox("Cannot Open Search Criteria File: " + tOpenFileDialog.FileName, MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Opened read-only. The BinaryReader uses its default UTF-8 decoding, which governs
            ' how the PeekChar calls in LoadSearchCriteria read the record type codes.
            tBufferedStream = File.OpenRead(tOpenFileDialog.FileName)
            tBinaryFile = New BinaryReader(tBufferedStream)

            Try
                ' Criteria read from the file are appended to those already in the list; nothing
                ' is cleared first.
                LoadSearchCriteria(tBinaryFile)
            Catch tException
                MsgBox("Unable to Open Search Criteria File:" + vbCr + tOpenFileDialog.FileName + vbCr + tException.Message, MsgBoxStyle.Information)
                Exit Sub
            End Try

            ' Closing the stream releases the file.
            If Not tBufferedStream Is Nothing Then
                tBufferedStream.Close()
            End If
        End If
    End Sub

    '************************************************************************************
    '   Routine Updated: 02/05/13 4.1
    '   Routine Updated: 03/11/13 4.2
    '************************************************************************************
    Private Function SaveSearchCriteria(ByVal pBF As BinaryWriter) As Boolean

        ' Writes the criteria section: a start code, the number of list items, one record per item
        ' written by that criterion's own Save, then an end code. Example: two criteria give the
        ' start code, 2, two records and the end code. LoadSearchCriteria expects exactly this
        ' order.
        Try
            With pBF
                ' The code is an Integer, so this writes four little-endian bytes, matching
                ' ReadInt32 on load.
                .Write(CInt(eRecordType.recSearchCriteriaCollection))     ' Search Criteria Section

                ' Items are written in list-view order, so a reload rebuilds the list in the same
                ' order.
                If lvwSearchCriteria.Items.Count > 0 Then

                    .Write(lvwSearchCriteria.Items.Count)


                    ' Each criterion object is stored in its item's Tag, and its runtime type
                    ' picks the save helper. A helper that returns False stops the save at once
                    ' with False, leaving the section without its end code.
                    For Each tListViewItem As ListViewItem In lvwSearchCriteria.Items
                        If Not tListViewItem.Tag Is Nothing Then
                            If TypeOf tListViewItem.Tag Is cSearchActNumberCriteria Then
                                If Not SaveSearchActivityNumber(pBF, DirectCast(tListViewItem.Tag, cSearchActNumberCriteria)) Then
                                    Return False
                                End If
                            ElseIf TypeOf tListViewItem.Tag Is cSearchActNameCriteria Then
                                If Not SaveSearchActivityName(pBF, DirectCast(tListViewItem.Tag, cSearchActNameCriteria)) Then
                                    Return False
                                End If
                            ElseIf TypeOf tListViewItem.Tag Is cSearchActClassCriteria Then
                                If Not SaveSearchActivityClass(pBF, DirectCast(tListViewItem.Tag, cSearchActClassCriteria)) Then
                                    Return False
                                End If
                            ElseIf TypeOf tListViewItem.Tag Is cSearchActIdCriteria Then
                                If Not SaveSearchActivityID(pBF, DirectCast(tListViewItem.Tag, cSearchActIdCriteria)) Then
                                    Return False
                                End If
                            ElseIf TypeOf tListViewItem.Tag Is cSearchActCodeCriteria Then
                                If Not SaveSearchActivityCode(pBF, DirectCast(tListViewItem.Tag, cSearchActCodeCriteria)) Then
                                    Return False
                                End If
                            ElseIf TypeOf tListViewItem.Tag Is cSearchBandNameCriteria Then
                                If Not SaveSearchBandName(pBF, DirectCast(tListViewItem.Tag, cSearchBandNameCriteria)) Then
                                    Return False
                                End If
                            ElseIf TypeOf tListViewItem.Tag Is cSearchResourceNameCriteria Then
                                If Not SaveSearchResourceName(pBF, DirectCast(tListViewItem.Tag, cSearchResourceNameCriteria)) Then
                                    Return False
                                End If
                            ElseIf TypeOf tListViewItem.Tag Is cSearchWbsNameCriteria Then
                                If Not SaveSearchWBS(pBF, DirectCast(tListViewItem.Tag, cSearchWbsNameCriteria)) Then
                                    Return False
                                End If
                            End If
                        End If
                    Next
                Else
                    ' An empty list still writes a count of zero as an Integer, so the reader
                    ' finds the count and then the end code straight after it.
                    .Write(0)             ' Number of Criteria
                End If
                ' LoadSearchCriteria checks for this closing code after the last record.
                .Write(CInt(eEndRecordType.recSearchCriteriaCollection))  ' End of Search Criteria Section
            End With
            Return True
        Catch tException As Exception
            ' Any write error is reported here and turned into False for the caller.
            MsgBox("Error Saving Search Criteria:" + vbCrLf + tException.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function


    '************************************************************************************
    '   Routine Updated: 02/05/13 4.1
    '   Routine Updated: 03/11/13 4.2
    '************************************************************************************
    Private Function LoadSearchCriteria(ByVal pBF As BinaryReader) As Boolean
        ' Reads one criteria section written by SaveSearchCriteria and appends each criterion to
        ' mSearchCriteria and the list view. Returns True only when the start code matches, every
        ' record's type is known and loads, and the end code follows.
        Dim tFileSection As Integer
        Dim tNumberOfCriteria As Integer
        Dim tRecordType As Integer
        Dim tSearchActNumberCriteria As cSearchActNumberCriteria
        Dim tSearchActNameCriteria As cSearchActNameCriteria
        Dim tSearchActClassCriteria As cSearchActClassCriteria
        Dim tSearchActIdCriteria As cSearchActIdCriteria
        Dim tSearchActCodeCriteria As cSearchActCodeCriteria
        Dim tSearchBandNameCriteria As cSearchBandNameCriteria
        Dim tSearchResourceNameCriteria As cSearchResourceNameCriteria
        Dim tSearchWbsNameCriteria As cSearchWbsNameCriteria
        Dim tListViewItem As ListViewItem

        ' Any exception raised inside is caught and discarded, and the function then ends with its
        ' default result, False.
        Try
            With pBF
                ' The section must open with the collection start code; anything else is logged at
                ' higher debug levels and rejected.
                tFileSection = .ReadInt32          'Search

                If tFileSection = eRecordType.recSearchCriteriaCollection Then
                    tNumberOfCriteria = .ReadInt32
                    ' The loop uses the stored count as written. For a count of zero or less it
                    ' does not run, and the end code is read next.
                    For tIndex As Integer = 1 To tNumberOfCriteria
                        ' PeekChar looks at the next character without consuming it, so the whole
                        ' record is left for the criterion's Load. At end of stream it returns -1,
                        ' which falls to Case Else.
                        tRecordType = .PeekChar
                        ' Each case follows the same steps. It creates the criterion, lets the
                        ' criterion read itself, gives it the next form-wide ID, stores it, and
                        ' adds a list item that shows its text and holds the criterion in Tag, as
                        ' SaveSearchCriteria expects.
                        Select Case tRecordType
                            Case eRecordType.recSearchActNumberCriteria    'S
                                tSearchActNumberCriteria = New cSearchActNumberCriteria
                                ' A failed Load ends the whole read with False; criteria already
                                ' added stay in the list.
                                If Not tSearchActNumberCriteria.Load(mProject, pBF) Then Return False
                                ' IDs come from the form's counter, not from the file, so loaded
                                ' criteria continue the numbering of those already present.
                                ' Example: with mSearchCriteriaID at 4, two loaded criteria get 5
                                ' and 6.
                                mSearchCriteriaID = mSearchCriteriaID + 1
                                tSearchActNumberCriteria.ID = mSearchCriteriaID
                                mSearchCriteria.Add(tSearchActNumberCriteria)
                                tListViewItem = lvwSearchCriteria.Items.Add(tSearchActNumberCriteria.ToString)
                                tListViewItem.Tag = tSearchActNumberCriteria
                                LoadListItemWithSearchCriteria(tListViewItem)
                            Case eRecordType.recSearchActNameCriteria      'T
                                tSearchActNameCriteria = New cSearchActNameCriteria
                                If Not tSearchActNameCriteria.Load(mProject, pBF) Then Return False
                                mSearchCriteriaID = mSearchCriteriaID + 1
                                tSearchActNameCriteria.ID = mSearchCriteriaID
                                mSearchCriteria.Add(tSearchActNameCriteria)
                                tListViewItem = lvwSearchCriteria.Items.Add(tSearchActNameCriteria.ToString)
                                tListViewItem.Tag = tSearchActNameCriteria
                                LoadListItemWithSearchCriteria(tListViewItem)
                            Case eRecordType.recSearchActClassCriteria     'U
                                tSearchActClassCriteria = New cSearchActClassCriteria
                                If Not tSearchActClassCriteria.Load(mProject, pBF) Then Return False
                                mSearchCriteriaID = mSearchCriteriaID + 1
                                tSearchActClassCriteria.ID = mSearchCriteriaID
                                mSearchCriteria.Add(tSearchActClassCriteria)
                                tListViewItem = lvwSearchCriteria.Items.Add(tSearchActClassCriteria.ToString)
                                tListViewItem.Tag = tSearchActClassCriteria
                                LoadListItemWithSearchCriteria(tListViewItem)
                            Case eRecordType.recSearchActIDCriteria        'V
                                tSearchActIdCriteria = New cSearchActIdCriteria
                                If Not tSearchActIdCriteria.Load(mProject, pBF) Then Return False
                                mSearchCriteriaID = mSearchCriteriaID + 1
                                tSearchActIdCriteria.ID = mSearchCriteriaID
                                mSearchCriteria.Add(tSearchActIdCriteria)
                                tListViewItem = lvwSearchCriteria.Items.Add(tSearchActIdCriteria.ToString)
                                tListViewItem.Tag = tSearchActIdCriteria
                                LoadListItemWithSearchCriteria(tListViewItem)
                            Case eRecordType.recSearchActCodeCriteria      'W
                                tSearchActCodeCriteria = New cSearchActCodeCriteria
                                If Not tSearchActCodeCriteria.Load(mProject, pBF) Then Return False
                                mSearchCriteriaID = mSearchCriteriaID + 1
                                tSearchActCodeCriteria.ID = mSearchCriteriaID
                                mSearchCriteria.Add(tSearchActCodeCriteria)
                                tListViewItem = lvwSearchCriteria.Items.Add(tSearchActCodeCriteria.ToString)
                                tListViewItem.Tag = tSearchActCodeCriteria
                                LoadListItemWithSearchCriteria(tListViewItem)
                            Case eRecordType.recSearchBandNameCriteria     'X
                                tSearchBandNameCriteria = New cSearchBandNameCriteria
                                If Not tSearchBandNameCriteria.Load(mProject, pBF) Then Return False
                                mSearchCriteriaID = mSearchCriteriaID + 1
                                tSearchBandNameCriteria.ID = mSearchCriteriaID
                                mSearchCriteria.Add(tSearchBandNameCriteria)
                                tListViewItem = lvwSearchCriteria.Items.Add(tSearchBandNameCriteria.ToString)
                                tListViewItem.Tag = tSearchBandNameCriteria
                                LoadListItemWithSearchCriteria(tListViewItem)
                            Case eRecordType.recSearchResourceNameCriteria 'Y
                                tSearchResourceNameCriteria = New cSearchResourceNameCriteria
                                If Not tSearchResourceNameCriteria.Load(mProject, pBF) Then Return False
                                mSearchCriteriaID = mSearchCriteriaID + 1
                                tSearchResourceNameCriteria.ID = mSearchCriteriaID
                                mSearchCriteria.Add(tSearchResourceNameCriteria)
                                tListViewItem = lvwSearchCriteria.Items.Add(tSearchResourceNameCriteria.ToString)
                                tListViewItem.Tag = tSearchResourceNameCriteria
                                LoadListItemWithSearchCriteria(tListViewItem)
                            Case eRecordType.recSearchWBSCriteria          'Z
                                tSearchWbsNameCriteria = New cSearchWbsNameCriteria
                                If Not tSearchWbsNameCriteria.Load(mProject, pBF) Then Return False
                                mSearchCriteriaID = mSearchCriteriaID + 1
                                ' This criterion's ID takes a string, so the counter is converted.
                                tSearchWbsNameCriteria.ID = CStr(mSearchCriteriaID)
                                mSearchCriteria.Add(tSearchWbsNameCriteria)
                                tListViewItem = lvwSearchCriteria.Items.Add(tSearchWbsNameCriteria.ToString)
                                tListViewItem.Tag = tSearchWbsNameCriteria
                                LoadListItemWithSearchCriteria(tListViewItem)
                            ' An unknown type code, including -1 at end of stream, aborts the
                            ' load.
                            Case Else
                                Return False
                        End Select
                    Next

                    ' The closing code must follow the records; a mismatch is reported and the
                    ' function returns False.
                    tFileSection = .ReadInt32
                    If tFileSection = eEndRecordType.recSearchCriteriaCollection Then
                        Return True
                    End If
                    MsgBox("Error Reading Search Criteria File")
                    Return False
                End If
                ' Reached only when the first code is not the collection start code.
                If MainModule.DebugLevel1 > 2 Then LogMessage(MainModule.LogFileName, "Load Search Criteria File - Invalid Record")
                Return False
            End With
        Catch tException As Exception

        End Try
    End Function

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Function SaveSearchActivityNumber(ByVal pBF As BinaryWriter, ByVal pSearchCriteria As cSearchActNumberCriteria) As Boolean
        ' Returns the result of the criterion's own Save; cSearchActNumberCriteria.Save decides
        ' the record layout.
        If pSearchCriteria.Save(pBF) Then
            Return True
        Else
            Return False
        End If
    End Function

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Function SaveSearchActivityName(ByVal pBF As BinaryWriter, ByVal pSearchCriteria As cSearchActNameCriteria) As Boolean
        ' Passes through the result of cSearchActNameCriteria.Save, which writes the whole record.
        If pSearchCriteria.Save(pBF) Then
            Return True
        Else
            Return False
        End If
    End Function

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Function SaveSearchActivityClass(ByVal pBF As BinaryWriter, ByVal pSearchCriteria As cSearchActClassCriteria) As Boolean
        ' Passes through the result of cSearchActClassCriteria.Save, which writes the whole
        ' record.
        If pSearchCriteria.Save(pBF) Then
            Return True
        Else
            Return False
        End If
    End Function

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Function SaveSearchActivityID(ByVal pBF As BinaryWriter, ByVal pSearchCriteria As cSearchActIdCriteria) As Boolean
        ' Passes through the result of cSearchActIdCriteria.Save, which writes the whole record.
        If pSearchCriteria.Save(pBF) Then
            Return True
        Else
            Return False
        End If
    End Function

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Function SaveSearchActivityCode(ByVal pBF As BinaryWriter, ByVal pSearchCriteria As cSearchActCodeCriteria) As Boolean
        ' Passes through the result of cSearchActCodeCriteria.Save, which writes the whole record.
        If pSearchCriteria.Save(pBF) Then
            Return True
        Else
            Return False
        End If
    End Function

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Function SaveSearchBandName(ByVal pBF As BinaryWriter, ByVal pSearchCriteria As cSearchBandNameCriteria) As Boolean
        ' Passes through the result of cSearchBandNameCriteria.Save, which writes the whole
        ' record.
        If pSearchCriteria.Save(pBF) Then
            Return True
        Else
            Return False
        End If
    End Function

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Function SaveSearchResourceName(ByVal pBF As BinaryWriter, ByVal pSearchCriteria As cSearchResourceNameCriteria) As Boolean
        ' Passes through the result of cSearchResourceNameCriteria.Save, which writes the whole
        ' record.
        If pSearchCriteria.Save(pBF) Then
            Return True
        Else
            Return False
        End If
    End Function

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Function SaveSearchWBS(ByVal pBF As BinaryWriter, ByVal pSearchCriteria As cSearchWbsNameCriteria) As Boolean
        ' Passes through the result of cSearchWbsNameCriteria.Save, which writes the whole record.
        If pSearchCriteria.Save(pBF) Then
            Return True
        Else
            Return False
        End If
    End Function

    '************************************************************************************
    '   Routine Updated: 06/06/2010
    '************************************************************************************
    Private Sub btnLoadSearchSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadSearchSelection.Click
        ' Loading a criteria file is reached only through this button.
        LoadSearchCriteriaFromFile()
    End Sub

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Sub frmSearchAll_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Debug.Print("--Paint")
        ' RefreshEnabled also runs on every repaint. Setting a check box to the value it already
        ' has raises no CheckedChanged, so these repeated calls redraw the chart only when a hide
        ' flag has changed.
        RefreshEnabled()
    End Sub

    '************************************************************************************
    '   Routine Updated: 06/04/2010
    '************************************************************************************
    Private Sub RefreshEnabled()
        ' Create Table and Clear need at least one task marked by the search.
        If mProject.Tasks.SearchSelected.Count > 0 Then
            btnCreateTable.Enabled = True
            btnClearSelected.Enabled = True
        Else
            btnCreateTable.Enabled = False
            btnClearSelected.Enabled = False
        End If

        ' Save and Search need at least one criterion in the list.
        If lvwSearchCriteria.Items.Count > 0 Then
            btnSaveSearchSelection.Enabled = True
            btnSearch.Enabled = True
        Else
            btnSaveSearchSelection.Enabled = False
            btnSearch.Enabled = False
        End If

        ' Delete removes a criterion line, so it needs a selected item.
        If lvwSearchCriteria.SelectedItems.Count > 0 Then
            btnDelete.Enabled = True        'Remove Search Criteria Line
        Else
            btnDelete.Enabled = False        'Remove Search Criteria Line
        End If

        ' The move buttons need two or more criteria and a selection, and only the first selected
        ' item counts. Example: with 3 items and index 2 selected, Up is enabled because 2 > 0,
        ' and Down is disabled because 2 is not below 2.
        If lvwSearchCriteria.Items.Count > 1 Then 'More than 1 search criteria
            If lvwSearchCriteria.SelectedItems.Count > 0 Then   'A Search Criteria is Selected
                If lvwSearchCriteria.SelectedItems(0).Index > 0 Then
                    btnMoveUp.Enabled = True        'Move Selected Item Up
                Else
                    btnMoveUp.Enabled = False        'Move Selected Item Up
                End If
                If lvwSearchCriteria.SelectedItems(0).Index < (lvwSearchCriteria.Items.Count - 1) Then
                    btnMoveDn.Enabled = True        'Move Selected Item Down
                Else
                    btnMoveDn.Enabled = False        'Move Selected Item Down
                End If
            Else
                btnMoveUp.Enabled = False
                btnMoveDn.Enabled = False
            End If
        Else
            btnMoveUp.Enabled = False
            btnMoveDn.Enabled = False
        End If

        ' The check boxes follow the project flags, and hide-selected wins when both flags are
        ' set. Hiding selected tasks also clears the band hide-unselected flag.
        If mProject.mDisplayHideTaskSearchSelected Then
            chkHideAllSelected.Checked = True
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideBandSearchUnSelected = False
        Else
            If mProject.mDisplayHideTaskSearchUnSelected Then
                chkHideAllSelected.Checked = False
                chkHideAllUnSelected.Checked = True
            Else
                chkHideAllSelected.Checked = False
                chkHideAllUnSelected.Checked = False
            End If
        End If
    End Sub
#End Region 'Screen Routines
End Class
