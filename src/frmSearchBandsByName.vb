''' <summary>
''' Provides a dialog that searches a band collection by up to three name fragments and feeds the
''' matches into the project's search selection and its chart. The constructor captures the bands to
''' search, the project and the project's chart. btnSearch_Click then picks one of four matching
''' functions from the mode radio buttons, merges the results into or removes them from the
''' project's SearchSelected bands, hands the set to the chart and repaints it. Two hide checkboxes
''' mirror the project flags mDisplayHideBandSearchSelected and mDisplayHideBandSearchUnSelected,
''' which are kept mutually exclusive and re-read on load, activation, focus, mouse entry and every
''' paint. Dialog settings are loaded on Load and saved on closing, and search selections can be
''' saved to or loaded from a file.
''' </summary>
Public Class frmSearchBandsByName

    ''' <summary>
    ''' Bands scanned by every search function; when Nothing, all four return Nothing and the search
    ''' reports 0 bands.
    ''' </summary>
    Private mBandsToSearch As colBands
    ''' <summary>
    ''' Set in the constructor and replaced by btnLoadSearchSelection_Click with the project's
    ''' reloaded search selection.
    ''' </summary>
    Private mSelectedBands As colBands
    ''' <summary>
    ''' Taken from the project's ProjChart in the constructor; every action that changes the
    ''' selection or the hide flags resets and repaints it.
    ''' </summary>
    Private mChart As frmChart
    Private mProject As cDalreliaProject

    ''' <summary>
    ''' Needs a non-null project, because its ProjChart is read here and its ID and flags are read
    ''' later by the event handlers. Starts with case-insensitive matching in "any" mode and the
    ''' result label hidden.
    ''' </summary>
    Public Sub New(ByVal pBandsToSearch As colBands, ByVal pSelectedBands As colBands, ByVal pProject As cDalreliaProject)
        InitializeComponent()

        mBandsToSearch = pBandsToSearch
        mSelectedBands = pSelectedBands
        mProject = pProject
        mChart = pProject.ProjChart

        chkIgnoreCase.Checked = True
        lblFound.Visible = False
        rbnBandNameContainingAny.Checked = True
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Chooses the match function from two option groups: "all" versus "any" fragments, and select
    ''' or deselect versus the table option. The select or deselect modes call the Select* pair and
    ''' the table option calls the Get* pair, and both pairs give the same result set for the same
    ''' input.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Me.Cursor = Cursors.WaitCursor

        ' Snapshot of the current search-selected bands, taken before the chart is reset, so new
        ' results are merged into or removed from the earlier selection instead of replacing it.
        Dim tSelectedBands As colBands = mProject.Bands.SearchSelected
        Dim tResults As colBands = Nothing
        mChart.ResetSelections()
        lblFound.Visible = False
        If rbnBandNameContainingAll.Checked = True Then
            If rbnSelectBands.Checked = True Or rbnDeSelectBands.Checked = True Then
                tResults = SelectBandsWithNameAll()
            Else
                tResults = GetBandsWithNameAll()
            End If
        Else
            If rbnSelectBands.Checked = True Or rbnDeSelectBands.Checked = True Then
                tResults = SelectBandsWithNameAny()
            Else
                tResults = GetBandsWithNameAny()
            End If
        End If
        lblFound.Visible = True

        ' Nothing comes back only when no band collection was given, which is reported as zero
        ' found.
        If Not tResults Is Nothing Then
            ' Deselect clears the flag on the matched bands first and then drops them from the
            ' earlier selection. For example, an earlier selection {A,B,C} with matches {B} leaves
            ' {A,C}.
            If rbnDeSelectBands.Checked = True Then
                tResults.SetSearchAndSelected = False
                tSelectedBands.RemoveCollection(tResults)
            Else
                ' Select and table modes both add the matches to the earlier selection; the table
                ' window opens only in table mode and only when at least one band matched.
                tSelectedBands.AddCollection(tResults)
                If rbnCreateBandTable.Checked = True Then
                    If Not tResults Is Nothing Then
                        If tResults.Count > 0 Then
                            Dim tTable As New frmTableBands(mProject, tResults)
                            tTable.Show()
                        End If
                    End If
                End If
            End If

            ' Re-flags the whole merged set, so bands that remain after a deselect keep their
            ' search-selected state, and then hands the set to the chart.
            tSelectedBands.SetSearchAndSelected = True
            mChart.SelectedBands = tSelectedBands
            ' The count is of this search's matches, not of the merged selection.
            lblFound.Text = tResults.Count & " Bands Found"
        Else
            lblFound.Text = "0 Bands Found"
        End If

        Me.Cursor = Cursors.Default
        ' Repaints after the cursor is restored, so the chart shows the selection assigned above.
        mChart.pbxChartRefresh()

    End Sub

    ''' <summary>
    ''' Returns the bands whose name contains every non-empty fragment from txtName1 to txtName3. An
    ''' empty fragment counts as matched, so with all three fields empty every band is returned. For
    ''' example, with case ignored, the fragments "ab", "" and "x" match "XCab" but not "Cab",
    ''' because "x" is missing from "Cab".
    ''' </summary>
    Public Function GetBandsWithNameAll() As colBands
        If mBandsToSearch Is Nothing Then Return Nothing

        Dim tNameFound1 As Boolean = False
        Dim tNameFound2 As Boolean = False
        Dim tNameFound3 As Boolean = False

        Dim tName1 As String
        Dim tName2 As String
        Dim tName3 As String

        Dim tSearch1 As String
        Dim tSearch2 As String
        Dim tSearch3 As String

        ' When case is ignored, both the fragments and each name are upper-cased with ToUpper,
        ' which follows the current culture, and Contains then compares them ordinally.
        Dim tIgnoreCase As Boolean = chkIgnoreCase.Checked
        If tIgnoreCase = True Then
            tSearch1 = txtName1.Text.ToUpper
            tSearch2 = txtName2.Text.ToUpper
            tSearch3 = txtName3.Text.ToUpper
        Else
            tSearch1 = txtName1.Text
            tSearch2 = txtName2.Text
            tSearch3 = txtName3.Text
        End If

        Dim tBandsFound As New colBands(mProject)
        For Each pBand As cBand In mBandsToSearch.BandList
            ' Each field is tested in turn; an empty fragment is skipped and set to True so it
            ' cannot veto the match.
            If tSearch1 <> "" Then
                If tIgnoreCase = True Then
                    tName1 = pBand.Name.ToUpper
                    tNameFound1 = tName1.Contains(tSearch1)
                Else
                    tNameFound1 = pBand.Name.Contains(tSearch1)
                End If
                If tNameFound1 = True Then
                    tNameFound1 = True
                Else
                    tNameFound1 = False
                End If
            Else
                tNameFound1 = True
            End If

            If tSearch2 <> "" Then
                If tIgnoreCase = True Then
                    tName2 = pBand.Name.ToUpper
                    tNameFound2 = tName2.Contains(tSearch2)
                Else
                    tNameFound2 = pBand.Name.Contains(tSearch2)
                End If
                If tNameFound2 = True Then
                    tNameFound2 = True
                Else
                    tNameFound2 = False
                End If
            Else
                tNameFound2 = True
            End If

            If tSearch3 <> "" Then
                If tIgnoreCase = True Then
                    tName3 = pBand.Name.ToUpper
                    tNameFound3 = tName3.Contains(tSearch3)
                Else
                    tNameFound3 = pBand.Name.Contains(tSearch3)
                End If
                If tNameFound3 = True Then
                    tNameFound3 = True
                Else
                    tNameFound3 = False
                End If
            Else
                tNameFound3 = True
            End If

            ' A band is added only when all three flags hold.
            If tNameFound1 = True And tNameFound2 = True And tNameFound3 = True Then
                tBandsFound.Add(pBand)
            End If
        Next

        Return tBandsFound
    End Function

    ''' <summary>
    ''' Gives the same rule and result as GetBandsWithNameAll and is used by the select and deselect
    ''' modes. It builds the result collection before the null check and reuses one upper-cased name
    ''' variable for the three tests.
    ''' </summary>
    Public Function SelectBandsWithNameAll() As colBands
        Dim tBandsFound As New colBands(mProject)
        If mBandsToSearch Is Nothing Then Return Nothing

        Dim tNameFound1 As Boolean = False
        Dim tNameFound2 As Boolean = False
        Dim tNameFound3 As Boolean = False

        Dim tName As String

        Dim tSearch1 As String
        Dim tSearch2 As String
        Dim tSearch3 As String

        Dim tIgnoreCase As Boolean = chkIgnoreCase.Checked
        If tIgnoreCase = True Then
            tSearch1 = txtName1.Text.ToUpper
            tSearch2 = txtName2.Text.ToUpper
            tSearch3 = txtName3.Text.ToUpper
        Else
            tSearch1 = txtName1.Text
            tSearch2 = txtName2.Text
            tSearch3 = txtName3.Text
        End If

        ' An empty fragment again counts as matched, so three empty fields select every band
        ' searched.
        For Each tBand As cBand In mBandsToSearch.BandList
            If tSearch1 <> "" Then
                If tIgnoreCase = True Then
                    tName = tBand.Name.ToUpper
                    tNameFound1 = tName.Contains(tSearch1)
                Else
                    tNameFound1 = tBand.Name.Contains(tSearch1)
                End If
                If tNameFound1 = True Then
                    tNameFound1 = True
                Else
                    tNameFound1 = False
                End If
            Else
                tNameFound1 = True
            End If

            If tSearch2 <> "" Then
                If tIgnoreCase = True Then
                    tName = tBand.Name.ToUpper
                    tNameFound2 = tName.Contains(tSearch2)
                Else
                    tNameFound2 = tBand.Name.Contains(tSearch2)
                End If
                If tNameFound2 = True Then
                    tNameFound2 = True
                Else
                    tNameFound2 = False
                End If
            Else
                tNameFound2 = True
            End If

            If tSearch3 <> "" Then
                If tIgnoreCase = True Then
                    tName = tBand.Name.ToUpper
                    tNameFound3 = tName.Contains(tSearch3)
                Else
                    tNameFound3 = tBand.Name.Contains(tSearch3)
                End If
                If tNameFound3 = True Then
                    tNameFound3 = True
                Else
                    tNameFound3 = False
                End If
            Else
                tNameFound3 = True
            End If

            If tNameFound1 = True And tNameFound2 = True And tNameFound3 = True Then
                tBandsFound.Add(tBand)
            End If
        Next

        Return tBandsFound
    End Function

    ''' <summary>
    ''' Returns the bands whose name contains at least one non-empty fragment. Here an empty
    ''' fragment counts as not matched, so with all three fields empty no band is returned. For
    ''' example, the fragments "ab", "zz" and "" match "Cab" through the first field alone.
    ''' </summary>
    Public Function GetBandsWithNameAny() As colBands
        If mBandsToSearch Is Nothing Then Return Nothing

        Dim tNameFound1 As Boolean = False
        Dim tNameFound2 As Boolean = False
        Dim tNameFound3 As Boolean = False

        Dim tName1 As String
        Dim tName2 As String
        Dim tName3 As String

        Dim tSearch1 As String
        Dim tSearch2 As String
        Dim tSearch3 As String

        Dim tIgnoreCase As Boolean = chkIgnoreCase.Checked
        If tIgnoreCase = True Then
            tSearch1 = txtName1.Text.ToUpper
            tSearch2 = txtName2.Text.ToUpper
            tSearch3 = txtName3.Text.ToUpper
        Else
            tSearch1 = txtName1.Text
            tSearch2 = txtName2.Text
            tSearch3 = txtName3.Text
        End If

        Dim tBandsFound As New colBands(mProject)
        For Each pBand As cBand In mBandsToSearch.BandList
            If tSearch1 <> "" Then
                If tIgnoreCase = True Then
                    tName1 = pBand.Name.ToUpper
                    tNameFound1 = tName1.Contains(tSearch1)
                Else
                    tNameFound1 = pBand.Name.Contains(tSearch1)
                End If
                If tNameFound1 = True Then
                    tNameFound1 = True
                Else
                    tNameFound1 = False
                End If
            Else
                ' Unlike the "all" functions, an empty field sets False, because True here would
                ' make every band match.
                tNameFound1 = False
            End If

            If tSearch2 <> "" Then
                If tIgnoreCase = True Then
                    tName2 = pBand.Name.ToUpper
                    tNameFound2 = tName2.Contains(tSearch2)
                Else
                    tNameFound2 = pBand.Name.Contains(tSearch2)
                End If
                If tNameFound2 = True Then
                    tNameFound2 = True
                Else
                    tNameFound2 = False
                End If
            Else
                tNameFound2 = False
            End If

            If tSearch3 <> "" Then
                If tIgnoreCase = True Then
                    tName3 = pBand.Name.ToUpper
                    tNameFound3 = tName3.Contains(tSearch3)
                Else
                    tNameFound3 = pBand.Name.Contains(tSearch3)
                End If
                If tNameFound3 = True Then
                    tNameFound3 = True
                Else
                    tNameFound3 = False
                End If
            Else
                tNameFound3 = False
            End If

            ' VB Or evaluates all three flags without short-circuiting; any single True adds the
            ' band.
            If tNameFound1 = True Or tNameFound2 = True Or tNameFound3 = True Then
                tBandsFound.Add(pBand)
            End If
        Next

        Return tBandsFound
    End Function

    ''' <summary>
    ''' Gives the same rule and result as GetBandsWithNameAny and is used when selecting or
    ''' deselecting; the result collection is created before the null check.
    ''' </summary>
    Public Function SelectBandsWithNameAny() As colBands
        Dim tBandsFound As New colBands(mProject)
        If mBandsToSearch Is Nothing Then Return Nothing

        Dim tNameFound1 As Boolean = False
        Dim tNameFound2 As Boolean = False
        Dim tNameFound3 As Boolean = False

        Dim tName As String

        Dim tSearch1 As String
        Dim tSearch2 As String
        Dim tSearch3 As String

        Dim tIgnoreCase As Boolean = chkIgnoreCase.Checked
        If tIgnoreCase = True Then
            tSearch1 = txtName1.Text.ToUpper
            tSearch2 = txtName2.Text.ToUpper
            tSearch3 = txtName3.Text.ToUpper
        Else
            tSearch1 = txtName1.Text
            tSearch2 = txtName2.Text
            tSearch3 = txtName3.Text
        End If

        For Each tBand As cBand In mBandsToSearch.BandList
            If tSearch1 <> "" Then
                If tIgnoreCase = True Then
                    tName = tBand.Name.ToUpper
                    tNameFound1 = tName.Contains(tSearch1)
                Else
                    tNameFound1 = tBand.Name.Contains(tSearch1)
                End If
                If tNameFound1 = True Then
                    tNameFound1 = True
                Else
                    tNameFound1 = False
                End If
            Else
                tNameFound1 = False
            End If

            If tSearch2 <> "" Then
                If tIgnoreCase = True Then
                    tName = tBand.Name.ToUpper
                    tNameFound2 = tName.Contains(tSearch2)
                Else
                    tNameFound2 = tBand.Name.Contains(tSearch2)
                End If
                If tNameFound2 = True Then
                    tNameFound2 = True
                Else
                    tNameFound2 = False
                End If
            Else
                tNameFound2 = False
            End If

            If tSearch3 <> "" Then
                If tIgnoreCase = True Then
                    tName = tBand.Name.ToUpper
                    tNameFound3 = tName.Contains(tSearch3)
                Else
                    tNameFound3 = tBand.Name.Contains(tSearch3)
                End If
                If tNameFound3 = True Then
                    tNameFound3 = True
                Else
                    tNameFound3 = False
                End If
            Else
                tNameFound3 = False
            End If

            ' One matching non-empty field is enough to select the band.
            If tNameFound1 = True Or tNameFound2 = True Or tNameFound3 = True Then
                tBandsFound.Add(tBand)
            End If
        Next

        Return tBandsFound
    End Function
    ''' <summary>
    ''' Closing goes through FormClosing, so the dialog settings are saved.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the dialog settings on every close path, including the close button and the window's
    ''' own close box.
    ''' </summary>
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    ''' <summary>
    ''' Resyncs the hide checkboxes from the project flags whenever the dialog is activated,
    ''' entered, focused or hovered. When both flags are set, the selected flag wins and the
    ''' unselected flag is cleared. Changing Checked here fires the CheckedChanged handlers when the
    ''' value actually changes, and those handlers reset and repaint the chart.
    ''' </summary>
    Private Sub frmSearchBandsByName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Enter, Me.GotFocus, Me.MouseEnter
        If mProject.mDisplayHideBandSearchSelected = True Then
            chkHideAllSelected.Checked = True
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideBandSearchUnSelected = False
        ElseIf mProject.mDisplayHideBandSearchUnSelected = True Then
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = True
        Else
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = False
        End If
    End Sub

    Private Sub frmSearchBandsByName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the dialog over ofMain. The "/" operator yields a Double, which is rounded back
        ' on assignment. For example, an ofMain.Top of 100 with Height 600 and a dialog height of
        ' 200 gives Top = 100 + 300 - 100 = 300.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)

        ' The title carries the project ID, so dialogs of different projects can be told apart.
        Me.Text = "P:" & mProject.ID.ToString & "-Search Bands by Name"
        ' Runs the same flag sync as the activation and paint handlers, before the saved settings
        ' are applied.
        If mProject.mDisplayHideBandSearchSelected = True Then
            chkHideAllSelected.Checked = True
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideBandSearchUnSelected = False
        ElseIf mProject.mDisplayHideBandSearchUnSelected = True Then
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = True
        Else
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = False
        End If

        ' The TopMost check below runs after the saved settings are applied, so the pushpin image
        ' reflects TopMost as it stands afterward.
        LoadDialogSettingsFromFile(Me, True, False, True)

        If Me.TopMost = True Then
            btnTopmost.Image = My.Resources.PushpinHS2
        Else
            btnTopmost.Image = My.Resources.PushpinHS1
        End If

    End Sub

    ''' <summary>
    ''' Hides the result count whenever a mode or the case option changes, so a count from earlier
    ''' settings is not shown against the new ones.
    ''' </summary>
    Private Sub rbnCreateActivityTable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnCreateBandTable.Click, rbnSelectBands.Click, chkIgnoreCase.Click, rbnDeSelectBands.Click, rbnBandNameContainingAll.Click, rbnBandNameContainingAny.Click
        lblFound.Visible = False
    End Sub


    ''' <summary>
    ''' Clears the search flag on all project bands, not only on the last results, and repaints the
    ''' chart.
    ''' </summary>
    Private Sub btnClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSelected.Click
        mChart.ResetSelections()
        mProject.Bands.SetSearchAndSelected = False
        lblFound.Text = "0 Bands Selected"
        mChart.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Keeps the two hide options mutually exclusive: checking one unchecks the other and sets both
    ''' project flags to match, while unchecking only clears its own flag. Both handlers reset the
    ''' chart selections and repaint it.
    ''' </summary>
    Private Sub chkHideAllSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideAllSelected.CheckedChanged
        If chkHideAllSelected.Checked = True Then
            ' When the other box was checked, unchecking it runs that box's handler too, so the
            ' chart is reset and repainted twice.
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideBandSearchSelected = True
            mProject.mDisplayHideBandSearchUnSelected = False
        Else
            mProject.mDisplayHideBandSearchSelected = False
        End If
        mChart.ResetSelections()
        mChart.pbxChartRefresh()
    End Sub
    ''' <summary>
    ''' Works as chkHideAllSelected_CheckedChanged does, with the two roles swapped.
    ''' </summary>
    Private Sub chkHideAllUnSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideAllUnSelected.CheckedChanged
        If chkHideAllUnSelected.Checked = True Then
            chkHideAllSelected.Checked = False
            mProject.mDisplayHideBandSearchSelected = False
            mProject.mDisplayHideBandSearchUnSelected = True
        Else
            mProject.mDisplayHideBandSearchUnSelected = False
        End If
        mChart.ResetSelections()
        mChart.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Writes the search-selection state of all project bands, not just the last search results.
    ''' </summary>
    Private Sub btnSaveSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSearchSelection.Click
        SaveSearchSelectionsToFile(mProject.Bands)
    End Sub

    ''' <summary>
    ''' After the file is read, the search-selected bands are marked selected and become this
    ''' dialog's selected set, and then the chart is repainted.
    ''' </summary>
    Private Sub btnLoadSearchSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadSearchSelection.Click
        LoadSearchSelectionFile(mProject.Bands)

        Dim tSelected As New colBands(mProject)

        mChart.ResetSelections()
        tSelected = mProject.Bands.SearchSelected
        tSelected.SetSelected = True
        mSelectedBands = tSelected
        mChart.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Resyncs the checkboxes on every paint. Changing a box here raises CheckedChanged, which
    ''' repaints the chart, not this dialog.
    ''' </summary>
    Private Sub frmSearchBandsByName_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If mProject.mDisplayHideBandSearchSelected = True Then
            chkHideAllSelected.Checked = True
            chkHideAllUnSelected.Checked = False
            mProject.mDisplayHideBandSearchUnSelected = False
        ElseIf mProject.mDisplayHideBandSearchUnSelected = True Then
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = True
        Else
            chkHideAllSelected.Checked = False
            chkHideAllUnSelected.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles TopMost. PushpinHS2 marks the pinned state and PushpinHS1 the unpinned one, the same
    ''' mapping Load uses.
    ''' </summary>
    Private Sub btnTopmost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTopmost.Click

        If Me.TopMost = True Then
            Me.TopMost = False
            btnTopmost.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            btnTopmost.Image = My.Resources.PushpinHS2

        End If

    End Sub
End Class
