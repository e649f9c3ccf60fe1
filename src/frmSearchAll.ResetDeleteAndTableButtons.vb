' Restores the search form's criteria panels to default values, opens a task table for the current
' search result, removes saved criteria and pins the form above other windows. The per-panel reset
' buttons apply fixed values: search all, select results, empty text, ignore case and containing
' all or any sequence. ResetAllFields instead reads each option from SettingsSearch.Default, so
' stored preferences decide what comes back. Four list view events, together with the delete
' button, all call RefreshEnabled. The pin button does nothing until bFormLoaded is set.
Imports System.Management
Imports System.Threading

Partial Public Class frmSearchAll
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region

#Region " Form Events "

#Region " Buttons"

    ''' <summary>
    ''' Uses fixed values rather than the stored settings that ResetAllFields reads, so the two
    ''' resets can differ: with ActivityIDIgnoreCase stored as False, Reset All leaves the box
    ''' unchecked while this button checks it.
    ''' </summary>
    Private Sub btnResetActID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetActID.Click
        Me.rbnActivityIDSearchSourceAll.Checked = True
        Me.rbnActivityIDResultSelect.Checked = True
        Me.txtActivityID.Text = ""
        Me.chkActivityIDIgnoreCase.Checked = True
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to 0 needs each code combo to hold at least one item, since a ComboBox
    ''' with no items throws ArgumentOutOfRangeException for that index.
    ''' </summary>
    Private Sub btnResetActCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetActCode.Click
        Me.rbnActivityCodeSearchSourceAll.Checked = True
        Me.rbnActivityCodeResultSelect.Checked = True
        Me.cboSearchCode1.SelectedIndex = 0
        Me.cboSearchCode2.SelectedIndex = 0
        Me.cboSearchCode3.SelectedIndex = 0
        Me.rbnActivityCodeAnySequence.Checked = True
    End Sub

    ''' <summary>
    ''' All three band name fields are cleared, so a later search on this panel starts with no
    ''' terms.
    ''' </summary>
    Private Sub btnResetBandName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetBandName.Click
        Me.rbnBandNameSearchSourceAll.Checked = True
        Me.rbnBandNameResultSelect.Checked = True
        Me.txtBandNameSearchField1.Text = ""
        Me.txtBandNameSearchField2.Text = ""
        Me.txtBandNameSearchField3.Text = ""
        Me.chkBandNameIgnoreCase.Checked = True
        Me.rbnBandNameContainingAll.Checked = True
    End Sub

    Private Sub btnResetResourceName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetResourceName.Click
        Me.rbnResourceNameSearchSourceAll.Checked = True
        Me.rbnResourceNameResultSelect.Checked = True
        Me.txtResourceName1.Text = ""
        Me.txtResourceName2.Text = ""
        Me.txtResourceName3.Text = ""
        Me.chkResourceNameIgnoreCase.Checked = True
        Me.rbnResourceNameContainingAll.Checked = True
    End Sub

    ''' <summary>
    ''' The handler name differs from the button it handles, btnResetWbsName, so look it up through
    ''' the Handles clause.
    ''' </summary>
    Private Sub btnResetWBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetWbsName.Click
        Me.rbnWbsNameSearchSourceAll.Checked = True
        Me.rbnWbsNameResultSelect.Checked = True
        Me.txtWBSName1.Text = ""
        Me.txtWBSName2.Text = ""
        Me.txtWBSName3.Text = ""
        Me.chkWbsNameIgnoreCase.Checked = True
        Me.rbnWbsNameContainingAll.Checked = True
    End Sub

    ''' <summary>
    ''' Reset All runs the same settings-driven reset that sets every panel at once.
    ''' </summary>
    Private Sub btnResetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetAll.Click
        ResetAllFields()
    End Sub

    ''' <summary>
    ''' Every panel follows one pattern: the search source, result output, match method and ignore
    ''' case come from SettingsSearch.Default, while text boxes, combos and class checks are
    ''' emptied.
    ''' </summary>
    Private Sub ResetAllFields()

        With SettingsSearch.Default
            'Set the default search options 
            If .ActivityNumberSearchSource > 0 Then
                ' Any positive stored source means search all activities, and zero or a negative
                ' value falls to the current selection; for example, 1 checks All and 0 checks
                ' CurSel.
                rbnActivityNumberSearchSourceAll.Checked = True
            Else
                rbnActivityNumberSearchSourceCurSel.Checked = True
            End If

            ' A stored 0 selects matches and 1 deselects them, and any other value, such as 5,
            ' falls back to Select, so each value ends on one of the two buttons.
            Select Case .ActivityNumberSearchResultOutput
                Case 0 'Select
                    rbnActivityNumberResultSelect.Checked = True
                Case 1 'Deselect
                    rbnActivityNumberResultDeSelect.Checked = True
                Case Else 'Select
                    rbnActivityNumberResultSelect.Checked = True
            End Select

            ' The single number and both range bounds are cleared here; no range comes from
            ' settings.
            txtActivityNumber.Text = ""
            txtActivityNumberStartRange.Text = ""
            txtActivityNumberEndRange.Text = ""

            If .ActivityNameSearchSource > 0 Then
                rbnActivityNameSearchSourceAll.Checked = True
            Else
                rbnActivityNameSearchSourceCurSel.Checked = True
            End If

            Select Case .ActivityNameSearchResultOutput
                Case 0 'Select
                    rbnActivityNameResultSelect.Checked = True
                Case 1 'Deselect
                    rbnActivityNameResultDeSelect.Checked = True
                Case Else 'Select
                    rbnActivityNameResultSelect.Checked = True
            End Select

            txtActivityName1.Text = ""
            txtActivityName2.Text = ""
            txtActivityName3.Text = ""

            chkActivityNameIgnoreCase.Checked = .ActivityNameIgnoreCase

            ' Only 0 gives containing all; any other stored value, including 2, gives containing
            ' any.
            If .ActivityNameSearchMethod = 0 Then
                rbnActivityNameContainingAll.Checked = True
            Else
                rbnActivityNameContainingAny.Checked = True
            End If

            If .ActivityClassSearchSource > 0 Then
                rbnActivityClassSearchSourceAll.Checked = True
            Else
                rbnActivityClassSearchSourceCurSel.Checked = True
            End If

            Select Case .ActivityClassSearchResultOutput
                Case 0 'Select
                    rbnActivityClassResultSelect.Checked = True
                Case 1 'Deselect
                    rbnActivityClassResultDeSelect.Checked = True
                Case Else 'Select
                    rbnActivityClassResultSelect.Checked = True
            End Select

            'Make sure that all the class types are unchecked
            If lvwClasses.Items.Count > 0 Then
                ' Every class item is unchecked, so no class filter survives the reset.
                For Each itm As ListViewItem In lvwClasses.Items
                    itm.Checked = False
                Next
            End If

            If .ActivityIdSearchSource > 0 Then
                rbnActivityIDSearchSourceAll.Checked = True
            Else
                rbnActivityIDSearchSourceCurSel.Checked = True
            End If

            Select Case .ActivityIDSearchResultOutput
                Case 0 'Select
                    rbnActivityIDResultSelect.Checked = True
                Case 1 'Deselect
                    rbnActivityIDResultDeSelect.Checked = True
                Case Else 'Select
                    rbnActivityIDResultSelect.Checked = True
            End Select

            ' The ignore case check follows the stored setting here, unlike btnResetActID_Click,
            ' which always checks it.
            chkActivityIDIgnoreCase.Checked = .ActivityIDIgnoreCase
            txtActivityID.Text = ""

            If .ActivityCodeSearchSource > 0 Then
                rbnActivityCodeSearchSourceAll.Checked = True
            Else
                rbnActivityCodeSearchSourceCurSel.Checked = True
            End If

            Select Case .ActivityCodeSearchResultOutput
                Case 0 'Select
                    rbnActivityCodeResultSelect.Checked = True
                Case 1 'Deselect
                    rbnActivityCodeResultDeSelect.Checked = True
                Case Else
                    rbnActivityCodeResultSelect.Checked = True
            End Select

            ' These combos need at least one item each, as in btnResetActCode_Click.
            Me.cboSearchCode1.SelectedIndex = 0
            Me.cboSearchCode2.SelectedIndex = 0
            Me.cboSearchCode3.SelectedIndex = 0

            ' There is no Case Else, so a stored value outside 0 to 2, such as 3, leaves whichever
            ' sequence button was checked before the reset.
            Select Case .ActivityCodeSearchMethod
                Case 2 'In Sequence
                    rbnActivityCodeInSequence.Checked = True
                Case 1 'Containing
                    rbnActivityCodeContaining.Checked = True
                Case 0 'Any Sequence
                    rbnActivityCodeAnySequence.Checked = True
            End Select

            If .BandNameSearchSource > 0 Then
                rbnBandNameSearchSourceAll.Checked = True
            Else
                rbnBandNameSearchSourceCurSel.Checked = True
            End If

            Select Case .BandNameSearchResultOutput
                Case 0 'Select
                    rbnBandNameResultSelect.Checked = True
                Case 1 'Deselect
                    rbnBandNameResultDeSelect.Checked = True
                Case Else 'Select
                    rbnBandNameResultSelect.Checked = True
            End Select

            chkBandNameIgnoreCase.Checked = .BandNameIgnoreCase

            ' Only 0 and 1 are handled, so a stored 2 keeps the previous band name method, whereas
            ' the activity, resource and WBS name panels send every non-zero value to containing
            ' any. The ElseIf reads SettingsSearch.Default directly, which is the same object as
            ' the With target.
            If .BandNameSearchMethod = 0 Then
                rbnBandNameContainingAll.Checked = True
            ElseIf SettingsSearch.Default.BandNameSearchMethod = 1 Then
                rbnBandNameContainingAny.Checked = True
            End If

            txtBandNameSearchField1.Text = ""
            txtBandNameSearchField2.Text = ""
            txtBandNameSearchField3.Text = ""

            If .ResourceNameSearchSource > 0 Then
                rbnResourceNameSearchSourceAll.Checked = True
            Else
                rbnResourceNameSearchSourceCurSel.Checked = True
            End If

            Select Case .ResourceNameSearchResultOutput
                Case 0 'Select
                    rbnResourceNameResultSelect.Checked = True
                Case 1 'Deselect
                    rbnResourceNameResultDeSelect.Checked = True
                Case Else 'Select
                    rbnResourceNameResultSelect.Checked = True
            End Select

            ' Any non-zero stored value gives containing any, as for activity and WBS names.
            If .ResourceNameSearchMethod = 0 Then
                rbnResourceNameContainingAll.Checked = True
            Else
                rbnResourceNameContainingAny.Checked = True
            End If

            txtResourceName1.Text = ""
            txtResourceName2.Text = ""
            txtResourceName3.Text = ""

            chkResourceNameIgnoreCase.Checked = .ResourceNameIgnoreCase

            If .WbsNameSearchSource > 0 Then
                rbnWbsNameSearchSourceAll.Checked = True
            Else
                rbnWbsNameSearchSourceCurSel.Checked = True
            End If

            Select Case .WbsNameSearchResultOutput
                Case 0 'Select
                    rbnWbsNameResultSelect.Checked = True
                Case 1 'Deselect
                    rbnWbsNameResultDeSelect.Checked = True
                Case Else 'Select
                    rbnWbsNameResultSelect.Checked = True
            End Select

            If .WbsNameSearchMethod = 0 Then
                rbnWbsNameContainingAll.Checked = True
            Else
                rbnWbsNameContainingAny.Checked = True
            End If

            txtWBSName1.Text = ""
            txtWBSName2.Text = ""
            txtWBSName3.Text = ""

            chkWbsNameIgnoreCase.Checked = .WbsNameIgnoreCase
        End With
    End Sub

    Private Sub btnCreateTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateTable.Click

        ' Only Nothing is tested; any other value of SearchSelected is passed to the new table
        ' form as it stands.
        If mProject.Tasks.SearchSelected IsNot Nothing Then
            ' The wait cursor covers building frmTableTasks. Show returns at once for a modeless
            ' form, so the default cursor comes back as soon as the table appears.
            Me.Cursor = Cursors.WaitCursor
            ' The table form receives both the project and the current search selection, and the
            ' search form stays usable beside it.
            Dim f As New frmTableTasks(mProject, mProject.Tasks.SearchSelected)
            f.Show()
            Me.Cursor = Cursors.Default
        Else
            MsgBox("No Activities Selected", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        ' Only the first selected criterion is removed; with several selected, the others remain.
        ' RefreshEnabled runs whether or not anything was removed.
        If lvwSearchCriteria.SelectedItems.Count > 0 Then
            lvwSearchCriteria.Items.Remove(lvwSearchCriteria.SelectedItems(0))
        End If
        RefreshEnabled()

    End Sub

    ''' <summary>
    ''' Click, MouseEnter, SelectedIndexChanged and VisibleChanged each call RefreshEnabled, so it
    ''' runs after any selection change, whenever the pointer enters the list and when the list is
    ''' shown or hidden.
    ''' </summary>
    Private Sub lvwSearchCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwSearchCriteria.Click
        RefreshEnabled()
    End Sub
    Private Sub lvwSearchCriteria_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwSearchCriteria.MouseEnter
        RefreshEnabled()
    End Sub
    Private Sub lvwSearchCriteria_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwSearchCriteria.SelectedIndexChanged
        RefreshEnabled()
    End Sub
    Private Sub lvwSearchCriteria_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwSearchCriteria.VisibleChanged
        RefreshEnabled()
    End Sub

#End Region

#Region " Topmost "

    Private Sub btnTopmost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopmost.Click

        ' Clicks that arrive before bFormLoaded is set are ignored, so TopMost and the pin image
        ' stay unchanged.
        If bFormLoaded = False Then Exit Sub

        ' Each click flips TopMost and swaps the pin image: PushpinHS2 while the form stays on top
        ' and PushpinHS1 otherwise. The image matches the state only if the starting image matched
        ' the starting TopMost value.
        If Me.TopMost = True Then
            Me.TopMost = False
            Me.btnTopmost.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            Me.btnTopmost.Image = My.Resources.PushpinHS2
        End If
    End Sub

#End Region

#End Region

End Class
