' A dialog for viewing and editing one scheduling task. The constructor stores the task and
' project, and InitializeTaskVariables caches its properties and chart. DisplayTask then fills the
' controls. Most edits only set bNeedToSaveChanges and enable Apply, and nothing is written until
' btnOK runs SaveTaskChanges. A band change is the exception: it is applied through the chart as
' soon as the user confirms it. The flag bFormLoaded is False while controls are filled from code,
' so the change handlers ignore those events and do not mark the form as edited.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmPropertiesTask
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The task and project are stored before InitializeTaskVariables runs, because it reads from
    ''' both of them.
    ''' </summary>
    Public Sub New(ByVal pTask As cTask, ByVal pProject As cDalreliaProject)

        InitializeComponent()

        txtID.Enabled = False

        mDisplayedTask = pTask
        mProject = pProject

        InitializeTaskVariables()

    End Sub

    ''' <summary>
    ''' If either stored object is Nothing, a member access throws. The handler prints the message
    ''' and closes the form. Apply stays disabled until an edit marks the form as changed.
    ''' </summary>
    Private Sub InitializeTaskVariables()
        Try
            mProperties = mDisplayedTask.Properties
            mPropertiesName = mDisplayedTask.TaskName.PropertiesNote
            mChart = mProject.ofChart
            btnApply.Enabled = False
        Catch ex As Exception
            Debug.Print("Error Initializing Task Variables - ", ex.Message)
            Close()
        End Try
    End Sub
    ''' <summary>
    ''' If neither the argument nor a stored task is present, the method returns and leaves
    ''' bFormLoaded unchanged. Otherwise bFormLoaded is False while the combos are repopulated, so
    ''' their change handlers return early instead of flagging an edit.
    ''' </summary>
    Public Sub DisplayTask(Optional ByVal pTask As cTask = Nothing)
        ' Sub to populate the display boxes with data from the current task

        If pTask Is Nothing And mDisplayedTask Is Nothing Then Exit Sub

        bFormLoaded = False

        ' A passed task replaces the displayed one. Passing Nothing reloads the current task, as
        ' SaveTaskChanges does after writing.
        If Not pTask Is Nothing Then : mDisplayedTask = pTask : End If

        With mDisplayedTask

            LoadConstraintTypes(.ConstraintID)
            LoadProperties()

        End With

        btnOK.Focus()

        bFormLoaded = True
        Refresh()
    End Sub
    ''' <summary>
    ''' The items are cleared first, so a Nothing collection leaves the combo empty. That early exit
    ''' happens before bFormLoaded is touched.
    ''' </summary>
    Public Sub LoadBandsCombo(ByVal pBands As colBands)
        cboBands.Items.Clear()

        If pBands Is Nothing Then Exit Sub

        bFormLoaded = False

        AddBandsToAvtiveBandCombo(pBands)

        ' The task's own band is selected while bFormLoaded is False, so
        ' cboBands_SelectedValueChanged does not ask for confirmation.
        cboBands.SelectedItem = mDisplayedTask.Band

        bFormLoaded = True
    End Sub
    Private Sub AddBandsToAvtiveBandCombo(ByVal pBands As colBands)

        Dim aBand As cBand

        For Each aBand In pBands.BandList
            cboBands.Items.Add(aBand)
        Next

    End Sub
    ''' <summary>
    ''' Typed keys are discarded, so a band can only be picked from the list.
    ''' </summary>
    Private Sub cboBands_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBands.KeyPress
        e.Handled = True
    End Sub
    Private Sub cboBands_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBands.SelectedValueChanged

        Dim lResult As DialogResult
        Dim lNewBand As cBand
        Dim lMsg As String


        ' Programmatic selections made during loading are ignored here.
        If bFormLoaded = False Then Exit Sub

        lNewBand = cboBands.SelectedItem

        If Not lNewBand Is Nothing Then

            If bMultipleTasksSelected = True Then
                lMsg = "Change Selected Activities"
            Else
                lMsg = "Change Activity " & mDisplayedTask.Name
            End If

            ' The prompt names the band by ID and text. For example, band 3 named North gives
            ' "Change Activity <name> To Band: 3:North".
            lResult = MsgBox(lMsg & " To Band: " & lNewBand.ID & ":" & lNewBand.BandName.Text, MsgBoxStyle.Question + MsgBoxStyle.YesNo)


            If lResult = DialogResult.Yes Then

                ' On Yes, the chart's active band is updated first. Then either every selected
                ' task or only the displayed task is moved to the band.
                mChart.UpdateActiveBand(lNewBand, False)

                If bMultipleTasksSelected = True Then
                    Dim aTask As cTask
                    For Each aTask In mSelectedTasks.TaskList
                        aTask.ChangeBand(lNewBand)
                    Next
                Else
                    mDisplayedTask.ChangeBand(lNewBand)
                End If
            Else
                ' On No, the combo is rebuilt from the chart's bands, which puts the task's
                ' current band back in place. The flag keeps that rebuild from re-entering this
                ' handler.
                bFormLoaded = False
                LoadBandsCombo(mChart.Bands)
                bFormLoaded = True
            End If
        End If

        Refresh()
        mChart.pbxChartRefresh()
    End Sub
    ''' <summary>
    ''' The item order matches the indices 0 to 7, so SelectedIndex equals the constraint ID.
    ''' SaveTaskChanges writes the index back as ConstraintID. An ID outside the range, such as 9 or
    ''' -1, selects index 0.
    ''' </summary>
    Private Sub LoadConstraintTypes(ByVal pTypeID As Integer)

        cboConstraintType.Items.Clear()

        cboConstraintType.Items.Add("0-ASAP")
        cboConstraintType.Items.Add("1-ALAP")
        cboConstraintType.Items.Add("2-MSO")
        cboConstraintType.Items.Add("3-MFO")
        cboConstraintType.Items.Add("4-SNET")
        cboConstraintType.Items.Add("5-SNLT")
        cboConstraintType.Items.Add("6-FNET")
        cboConstraintType.Items.Add("7-FNLT")

        If pTypeID >= 0 And pTypeID < 8 Then
            cboConstraintType.SelectedIndex = pTypeID
        Else
            cboConstraintType.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Calendars are matched by globalID. If none match, IndexToDefault stays -1 and the combo has
    ''' no selection. pDefCalendar is read for every calendar, so it must not be Nothing when the
    ''' list has entries.
    ''' </summary>
    Private Sub LoadCalendars(ByVal pDefCalendar As cCalendar)

        Dim index As Integer = 0
        Dim IndexToDefault As Integer = -1
        Dim oCalendar As cCalendar

        cboCalendars.Items.Clear()

        With mProject.ProjSpan.Calendars
            For Each oCalendar In .CalendarList
                cboCalendars.Items.Add(oCalendar)
                If oCalendar.globalID = pDefCalendar.globalID Then IndexToDefault = index
                index += 1
            Next
            cboCalendars.SelectedIndex = IndexToDefault

        End With
    End Sub
    ''' <summary>
    ''' The selection is set only when a globalID matches. Otherwise the freshly cleared combo has
    ''' no selection.
    ''' </summary>
    Private Sub LoadPropertiesCollection(ByVal pTaskProperties As cProperties)
        Dim aProperties As cProperties
        Dim lPropertiesCollection As colProperties
        Dim index As Integer
        Dim lIndexToTaskProperties As Integer = -1

        cboProperties.Items.Clear()

        lPropertiesCollection = mProject.PropertiesCollection

        index = 0
        For Each aProperties In lPropertiesCollection.PropertiesList
            cboProperties.Items.Add(aProperties)
            If aProperties.globalID = pTaskProperties.globalID Then lIndexToTaskProperties = index
            index += 1
        Next
        If lIndexToTaskProperties >= 0 Then
            cboProperties.SelectedIndex = lIndexToTaskProperties
        End If

    End Sub
    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub
    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click

        Dim lResult As DialogResult
        Dim lIndex As Integer
        Dim lSelectedProperty As cProperties


        ' The user is asked only when an edit was flagged. Answering No discards the pending
        ' edits. In both cases the chart is refreshed and the form closes.
        If bNeedToSaveChanges = True Then
            lResult = MsgBox("Save Changes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If lResult = DialogResult.Yes Then
                SaveTaskChanges()
            End If
        End If

        mChart.Refresh()

        Me.Close()

    End Sub
    Private Sub CalendarChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCalendars.SelectedIndexChanged

        Dim lCalendar As cCalendar
        Dim lComboBox As ComboBox

        ' Calendar changes only flag the form. The calendar is not written here.
        If bFormLoaded = False Then Exit Sub

        If TypeOf sender Is ComboBox Then
            lComboBox = sender
            lCalendar = lComboBox.SelectedItem

            If Not lCalendar Is Nothing Then

                If Not mDisplayedTask Is Nothing Then
                    ' The picked calendar is applied to the task by SaveTaskPropertyChanges, on
                    ' Apply or on OK.
                    bNeedToSaveChanges = True
                    btnApply.Enabled = True
                    Refresh()

                End If
            End If
        End If


    End Sub
    Private Sub SaveTaskChanges()

        ' make sure the task has the correct job ID

        If mDisplayedTask Is Nothing Then Exit Sub


        ' If the task's IDstr no longer matches the ID box, the form is showing a different task,
        ' so nothing is written.
        If mDisplayedTask.IDstr <> txtID.Text Then
            Debug.Print("Displayed Task Out of Sync")
            Exit Sub
        End If


        bFormSaving = True

        With mDisplayedTask
            .Name = txtName.Text
            .Summary = chkSummary.Checked
            ' The constraint fields are written only while chkConstrained is checked. When it is
            ' unchecked, the task's existing Constrained, ConstraintID and ConstraintDate are left
            ' as they were.
            If chkConstrained.Checked Then
                .Constrained = True
                .ConstraintID = cboConstraintType.SelectedIndex
                .ConstraintDate = TextToDate(txtConstraintDate.Text)
            End If

            ' Any state other than the Work option being checked saves SpanTime.
            If rbnDurationTypeWork.Checked Then
                .DurationType = DalreliaGeneral.eDurationType.WorkTime
            Else ' rbnDurationTypeSpan.Checked
                .DurationType = DalreliaGeneral.eDurationType.SpanTime
            End If


        End With

        SaveProperties()

        ' The flags are cleared after the save. DisplayTask then reloads the controls from the
        ' updated task.
        bFormSaving = False
        bNeedToSaveChanges = False
        DisplayTask(mDisplayedTask)
    End Sub
    ''' <summary>
    ''' Enter flags the edit and moves focus to Apply, so a second Enter activates Apply.
    ''' </summary>
    Private Sub InfotxtBox_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        Select Case eventArgs.KeyCode
            Case Keys.Enter
                bNeedToSaveChanges = True

                eventArgs.Handled = True
                btnApply.Enabled = True
                Refresh()
                btnApply.Focus()

            Case Keys.Escape
                eventArgs.Handled = True
                ' Escape restores the stored name. The save flag and btnApply keep
                ' whatever state they had, since other edits may still be pending.
                txtName.Text = mDisplayedTask.TaskName.Text
                Refresh()
                txtName.Focus()


        End Select

    End Sub
    Private Sub txtName_LostFocus(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtName.LostFocus
        ' Leaving the name box with text that differs from the stored name flags an edit, which
        ' covers changes made without pressing Enter.
        If txtName.Text <> mDisplayedTask.TaskName.Text Then : btnApply.Enabled = True : bNeedToSaveChanges = True : Refresh() : End If
    End Sub

    Private Sub cboConstraintType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboConstraintType.SelectedIndexChanged
        If bFormLoaded = False Then Exit Sub

        ' Picking a constraint type after loading implies the task is constrained, so the box is
        ' checked and the form is flagged.
        chkConstrained.Checked = True
        bNeedToSaveChanges = True
        btnApply.Enabled = True
    End Sub

    Private Sub txtConstraintDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If bFormLoaded = False Then Exit Sub
        ' Clearing the date unchecks the constraint and resets the type to index 0. Any text
        ' checks the constraint. This handler does not set the save flag itself.
        If txtConstraintDate.Text = "" Then
            chkConstrained.Checked = False
            cboConstraintType.SelectedIndex = 0
        Else
            chkConstrained.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Selecting all the text lets typing replace the whole constraint date. This is skipped while
    ''' the form is loading.
    ''' </summary>
    Private Sub txtBox_GotFocus(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtConstraintDate.GotFocus
        Dim lTextBox As TextBox
        ' Sub to select all the text in the newly activated
        ' text Box

        If bFormLoaded = False Then Exit Sub

        If TypeOf eventSender Is TextBox Then
            lTextBox = eventSender
            If lTextBox Is Nothing Then Exit Sub
            lTextBox.SelectAll()
        End If


    End Sub


End Class
