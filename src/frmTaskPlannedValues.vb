' Shows and edits the planned-value entries of one task in a grid bound to a table built from that
' task. Each time the grid is rebound, a handler on the new table fills rows the grid creates with
' defaults and numbers them from mRecordID. Grid edits mark the form dirty; saving clears the
' task's collection and rebuilds it from the grid's rows. Closing, through the button or the
' window, asks whether to save while changes are pending, and the Excel buttons export a form or
' import values for the whole project.
Imports System.Windows.Forms

Public Class frmTaskPlannedValues
    Private mProject As cDalreliaProject
    Private dsTaskPlannedValues As DataSet
    Private dtPlannedValues As cDataTablePlannedValues
    Private dsPlannedValues As DataSet
    Private mTasks As colTasks
    Private mTask As cTask
    Private mPlannedValue As cPlannedValue
    Private XMLFileInfo As System.IO.FileInfo
    ''' <summary>
    ''' Set false when Escape is pressed on the form.
    ''' </summary>
    Private bEditing As Boolean = False
    Private bAbortEdit As Boolean = False
    ''' <summary>
    ''' Next ID handed to a row the table creates; seeded from the task's collection on each rebind
    ''' and raised by one per new row.
    ''' </summary>
    Private mRecordID As Integer
    Private mSelectedNode As TreeNode
    Private bFormLoaded As Boolean
    ''' <summary>
    ''' Dirty flag: set when a cell edit begins and cleared by a save or by answering the close
    ''' prompt, so each close path asks at most once.
    ''' </summary>
    Private bNeedToBeSaved As Boolean = False
    Private bGridViewLoaded As Boolean = False
    ''' <summary>
    ''' Re-entrancy guard for the SelectionChanged handler.
    ''' </summary>
    Private bSelectionChanged As Boolean = False
    ''' <summary>
    ''' The row most recently made by the table that has had no edit begun in it; a save skips it
    ''' and the next new row replaces it while it is still only Added.
    ''' </summary>
    Private mNewRow As DataRow

    ''' <summary>
    ''' Keeps the project, task list and task for Load; a Nothing task leaves the grid unbound and
    ''' makes the save and delete-all paths do nothing.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTasks As colTasks, ByVal pTask As cTask)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
        mTasks = pTasks
        mTask = pTask
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub DisplayTaskPlannedValues(ByVal pTask As cTask)
        ' A fresh DataSet and table on every call, so a rebind after delete-all or import shows
        ' the task's current collection and the handler below is attached once per table.
        Dim ds = New DataSet("PlannedValues")
        Dim pdt As New cDataTablePlannedValues(mProject, pTask, "TablePlannedValues")
        ds.Tables.Add(pdt.TablePlannedValues)
        AddHandler pdt.TablePlannedValues.TableNewRow, AddressOf TablePlannedValues_TableNewRow

        dgvPlannedValues.DataSource = ds
        dgvPlannedValues.DataMember = "TablePlannedValues"
        dgvPlannedValues.MultiSelect = False
        dgvPlannedValues.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        txtTaskID.Text = pTask.ID.ToString
        txtTaskName.Text = pTask.Name
        txtTaskTotalPlannedValues.Text = pTask.PlannedTaskValue.ToString("#,0.00")
        ' Reseeding here keeps new IDs clear of those already in the task's collection, which may
        ' have changed since the last bind.
        mRecordID = pTask.PlannedValues.GetUniqueID
    End Sub
    Private Sub frmTaskPlannedValues_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The task check matters here because a form opened without a task can still be closed.
        If bNeedToBeSaved AndAlso Not mTask Is Nothing Then
            If MsgBox("Save Changes for Task:" & mTask.ID.ToString & "-" & mTask.Name, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call SaveTaskPlannedValues()
            End If
            ' Cleared whatever the answer, so one decision ends the pending changes.
            bNeedToBeSaved = False
        End If
        ' Runs on every close, saved or not, and pairs with the LoadDialogSettingsFromFile call in
        ' Load.
        Call SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmTaskPlannedValues_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            ' Escape key.
            Case Chr(27)
                bEditing = False
        End Select

    End Sub

    Private Sub frmTaskPlannedValues_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centres on ofMain, e.g. ofMain Top 100 and Height 800 with a form Height 400 gives Top =
        ' 100 + 400 - 200 = 300.
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2

        Dim dt As New cDataTableTasks(mTasks, "Activities")
        dsTaskPlannedValues = New DataSet("TaskData")
        dsTaskPlannedValues.Tables.Add(dt.TableTasks)

        ' Without a task the grid stays unbound and the text boxes stay empty.
        If Not mTask Is Nothing Then
            Call DisplayTaskPlannedValues(mTask)
        End If
        ' Applied after the grid is bound, and before the pushpin image is chosen so the image
        ' matches the restored TopMost.
        Call LoadDialogSettingsFromFile(Me, True, True, True)

        If TopMost Then
            btnTopmost.Image = My.Resources.PushpinHS2
        Else
            btnTopmost.Image = My.Resources.PushpinHS1
        End If
        ' Only after this point does the grid's Paint handler act.
        bFormLoaded = True
    End Sub
    Private Sub dgvPlannedValues_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvPlannedValues.CellBeginEdit
        bNeedToBeSaved = True
        ' Once an edit begins the new row counts as real: a save keeps it and the next TableNewRow
        ' will not remove it.
        mNewRow = Nothing
    End Sub
    Private Sub dgvPlannedValues_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPlannedValues.CellEndEdit
        Dim pCell As DataGridViewCell
        ' Clears any message CellValidating left on this row now that the value was accepted.
        dgvPlannedValues.Rows(e.RowIndex).ErrorText = ""
        ' Stamps today's date on the row holding the current cell, so the saved EditDate shows the
        ' last day a cell in it was edited.
        pCell = dgvPlannedValues.CurrentRow.Cells("EditDate")
        If Not pCell Is Nothing Then
            pCell.Value = Now.Date
        End If
        frmTaskActualCosts.EndNewRowUnderMono(dgvPlannedValues, e)
    End Sub
    Private Sub dgvPlannedValues_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPlannedValues.RowLeave
        ' Only acts while a new row is still untouched.
        If Not mNewRow Is Nothing Then frmTaskActualCosts.EndNewRowUnderMono(dgvPlannedValues, e, mNewRow)
    End Sub
    Private Sub dgvPlannedValues_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvPlannedValues.CellFormatting
        ' PlannedValue is right-aligned as a number; it and the five columns below share the light
        ' blue look, and every other column gets the grey, centred style.
        If e.ColumnIndex = dgvPlannedValues.Columns("PlannedValue").Index Then
            e.CellStyle.BackColor = Color.LightBlue
            e.CellStyle.ForeColor = Color.Black
            e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ElseIf e.ColumnIndex = dgvPlannedValues.Columns("PlannedValueDate").Index _
        Or e.ColumnIndex = dgvPlannedValues.Columns("InvoiceNumber").Index _
        Or e.ColumnIndex = dgvPlannedValues.Columns("AccountNumber").Index _
        Or e.ColumnIndex = dgvPlannedValues.Columns("Description").Index _
        Or e.ColumnIndex = dgvPlannedValues.Columns("EditedBy").Index Then
            e.CellStyle.BackColor = Color.LightBlue
            e.CellStyle.ForeColor = Color.Black

        Else
            e.CellStyle.SelectionBackColor = Color.LightGray
            e.CellStyle.SelectionForeColor = Color.DarkGray
            e.CellStyle.BackColor = Color.WhiteSmoke
            e.CellStyle.ForeColor = Color.DarkGray
            e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End If
    End Sub
    Private Sub dgvPlannedValues_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvPlannedValues.CellValidating
        ' Empty text passes both checks below, so a cell may be cleared; the save then leaves the
        ' matching property at its default.
        Dim pColName As String = dgvPlannedValues.Columns(e.ColumnIndex).Name

        If dgvPlannedValues.Columns(e.ColumnIndex).Name = "PlannedValue" Then
            If Not IsNumeric(e.FormattedValue) Then
                If CStr(e.FormattedValue) <> "" Then
                    dgvPlannedValues.Rows(e.RowIndex).ErrorText = "Planned Value must be numeric"
                    e.Cancel = True
                End If
            End If
        ElseIf dgvPlannedValues.Columns(e.ColumnIndex).Name = "PlannedValueDate" Then
            Dim pDate As Date
            ' A parseable date is then compared with the project's start day only, e.g. any date
            ' one day before ProjectStartDay.DayDate is refused and the edit stays open.
            If Not IsDate(e.FormattedValue) Then
                If CStr(e.FormattedValue) <> "" Then
                    dgvPlannedValues.Rows(e.RowIndex).ErrorText = "Invalid Value Accrual Date"
                    e.Cancel = True
                End If
            Else
                pDate = e.FormattedValue
                If pDate < mProject.ProjectStartDay.DayDate Then
                    dgvPlannedValues.Rows(e.RowIndex).ErrorText = "Invalid Value Accrual Date - Must be Within Project Start/End"
                    e.Cancel = True
                End If
            End If

        End If
    End Sub
    Private Sub dgvPlannedValues_ColumnAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgvPlannedValues.ColumnAdded
        ' Columns are added as the grid binds, so the short-date format "d" is in place before any
        ' row is drawn.
        If e.Column.Name = "PlannedValueDate" Then
            Dim pStyle As DataGridViewCellStyle = e.Column.DefaultCellStyle
            pStyle.Format = "d"
        End If
    End Sub
    Private Sub dgvPlannedValues_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvPlannedValues.DataError
        If Not (e.Exception Is Nothing) _
        AndAlso (e.Context = DataGridViewDataErrorContexts.Commit) Then
            MessageBox.Show("CustomerID value must be unique.")
        End If
    End Sub
    ''' <summary>
    ''' Fills the new row with defaults and takes the next ID from mRecordID. With a task, the
    ''' invoice number is project-task-ID zero padded, e.g. project 12, task 7, ID 3 gives
    ''' "0012-0007-003". Without a task, only the "0012-" prefix is set and TaskID is 0.
    ''' Mono's grid never raises DefaultValuesNeeded, so the row the table makes for the grid's new
    ''' row takes the defaults. Mono also starts the new row twice, the second start committing the
    ''' first before any edit: that row is dropped.
    ''' </summary>
    Private Sub TablePlannedValues_TableNewRow(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs)
        ' Removing it only while it is still Added leaves rows that were edited or already saved
        ' alone.
        If Not mNewRow Is Nothing AndAlso mNewRow.RowState = DataRowState.Added Then mNewRow.Table.Rows.Remove(mNewRow)
        mNewRow = e.Row
        Dim pID As Integer
        Dim pTaskID As Long
        Dim pAccountNumber As String
        Dim pInvoiceNumber As String
        pID = mRecordID

        mPlannedValue = New cPlannedValue

        If Not mTask Is Nothing Then
            ' ToString("0000") pads but never cuts, so a project ID of 12345 keeps all five
            ' digits.
            pInvoiceNumber = mProject.ID.ToString("0000") & "-" & mTask.ID.ToString("0000") & "-" & pID.ToString("000")
            pTaskID = mTask.ID
            mPlannedValue.ValueDate = mTask.Finish.Date
            ' Built from the project, the task's band and the task, joined by dashes.
            pAccountNumber = mTask.Project.AccountNumber & "-" & mTask.Band.AccountNumber & "-" & mTask.AccountNumber
        Else
            pInvoiceNumber = mProject.ID.ToString("0000") & "-"
            pTaskID = 0
            mPlannedValue.ValueDate = Now.Date
            pAccountNumber = ""
        End If

        mPlannedValue.EditDate = Now.Date
        mPlannedValue.ID = pID
        mPlannedValue.InvoiceNumber = pInvoiceNumber
        mPlannedValue.EditDate = Now.Date
        mPlannedValue.EditedBy = My.User.Name
        With e.Row
            .Item("PlannedValueID") = pID
            ' Taken from a fresh cPlannedValue, so the row starts with that class's default
            ' amount.
            .Item("PlannedValue") = mPlannedValue.PlannedValue
            .Item("PlannedValueDate") = mPlannedValue.ValueDate
            .Item("InvoiceNumber") = pInvoiceNumber
            .Item("AccountNumber") = pAccountNumber
            .Item("EditDate") = Now.Date
            .Item("EditedBy") = My.User.Name
            .Item("ProjectID") = mProject.ID
            .Item("TaskID") = pTaskID
        End With
        mRecordID += 1
    End Sub
    Private Sub dgvPlannedValues_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvPlannedValues.EditingControlShowing
        Dim currentcell As DataGridViewCell = dgvPlannedValues.CurrentCell

        ' Works on a copy so the dark colours reach only the editing control, not the cell's
        ' stored style.
        Dim newstyle As New DataGridViewCellStyle(e.CellStyle)
        newstyle.BackColor = Color.DarkBlue
        newstyle.ForeColor = Color.White
        e.CellStyle = newstyle
    End Sub
    Private Sub dgvPlannedValues_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgvPlannedValues.Paint
        ' Paint can fire before Load finishes; the flag is set only on the first paint after it.
        If Not bFormLoaded Then Exit Sub

        If Not bGridViewLoaded Then

            bGridViewLoaded = True

        End If
    End Sub
    Private Sub dgvPlannedValues_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvPlannedValues.SelectionChanged
        Dim pDataGridView As DataGridView
        Dim pRow As DataGridViewRow
        Dim pCell As DataGridViewCell
        ' The flag stops nested SelectionChanged calls from running while one is under way.
        If bSelectionChanged Then Exit Sub
        pDataGridView = sender
        bSelectionChanged = True

        pCell = pDataGridView.CurrentCell
        If Not pCell Is Nothing Then
            pRow = pDataGridView.CurrentRow
            If Not pRow Is Nothing Then

                If pDataGridView.RowCount = pDataGridView.Rows.Count Then
                    ' A row gets the current mPlannedValue only when it has no Tag yet, so a tag
                    ' once set is kept.
                    If pRow.Tag Is Nothing Then
                        pRow.Tag = mPlannedValue
                    End If

                Else
                    mPlannedValue = pRow.Tag
                End If
            End If
        End If
        bSelectionChanged = False
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ' Unlike FormClosing this path does not check mTask; the flag is cleared before Close so
        ' FormClosing does not ask a second time.
        If bNeedToBeSaved Then
            If MsgBox("Save Changes for Task:" & mTask.ID.ToString & "-" & mTask.Name, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call SaveTaskPlannedValues()
            End If
            bNeedToBeSaved = False
        End If
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Call SaveTaskPlannedValues()
    End Sub
    Private Sub SaveTaskPlannedValues()
        Dim pRow As DataGridViewRow
        ' Without a task there is nothing to write to, and the dirty flag stays set.
        If mTask Is Nothing Then Exit Sub
        bNeedToBeSaved = False
        ' The collection is rebuilt wholesale, so a row gone from the grid disappears from the
        ' task too.
        mTask.PlannedValues.Clear()
        For Each pRow In dgvPlannedValues.Rows
            With pRow
                ' The placeholder row at the bottom of the grid holds only defaults and is never
                ' saved, nor a new row no value was typed into (under Mono a real row).
                If Not .IsNewRow AndAlso (mNewRow Is Nothing OrElse Not CType(.DataBoundItem, DataRowView).Row Is mNewRow) Then
                    ' mPlannedValue is reused here, so after a save it refers to the last entry
                    ' added.
                    mPlannedValue = New cPlannedValue
                    mPlannedValue.ID = .Cells("PlannedValueID").Value
                    ' DBNull cells are skipped, leaving the new object's own default for that
                    ' property.
                    If Not TypeOf .Cells("PlannedValue").Value Is DBNull Then mPlannedValue.PlannedValue = .Cells("PlannedValue").Value
                    If Not TypeOf .Cells("PlannedValueDate").Value Is DBNull Then mPlannedValue.ValueDate = .Cells("PlannedValueDate").Value
                    ' Convert.ToString turns a DBNull cell into an empty string rather than
                    ' throwing.
                    mPlannedValue.InvoiceNumber = Convert.ToString(.Cells("InvoiceNumber").Value)
                    mPlannedValue.AccountNumber = Convert.ToString(.Cells("AccountNumber").Value)
                    mPlannedValue.EditDate = .Cells("EditDate").Value
                    mPlannedValue.EditedBy = Convert.ToString(.Cells("EditedBy").Value)
                    Dim pCell As DataGridViewCell = .Cells("Description")
                    ' An empty Description is stored as Nothing rather than an empty string.
                    If TypeOf pCell.Value Is DBNull Then
                        mPlannedValue.Description = Nothing
                    Else
                        mPlannedValue.Description = pCell.Value
                    End If

                    mTask.PlannedValues.Add(mPlannedValue)
                End If
            End With
        Next
    End Sub


    Private Sub btnDeleteSelected_Click(sender As System.Object, e As System.EventArgs)
        ' Runs only when at least one row is selected; the loop body is empty.
        If Not dgvPlannedValues.SelectedRows Is Nothing Then
            If dgvPlannedValues.SelectedRows.Count > 0 Then
                Dim pRow As DataGridViewRow
                For Each pRow In dgvPlannedValues.SelectedRows
                Next
            End If
        End If
    End Sub

    Private Sub btnDeleteAll_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteAll.Click
        If mTask Is Nothing Then Exit Sub
        ' Runs only after a Yes answer, and works on the task itself rather than on the grid.
        If MsgBox("Delete All Planned Value Entries for Activity:" & mTask.ID.ToString & "-" & mTask.Name & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            mTask.ClearPlannedValues()
            ' The rebind shows the cleared collection and reseeds mRecordID; the dirty flag is not
            ' changed.
            Call DisplayTaskPlannedValues(mTask)
        End If
    End Sub

    Private Sub btnCreateExcelForm_Click(sender As System.Object, e As System.EventArgs) Handles btnCreateExcelForm.Click
        Dim pOFD As SaveFileDialog = New SaveFileDialog
        Dim pChosenFilename As String

        ' SaveAsExcelFile picks the file through the dialog with "PlannedValues" and "xls"; the
        ' form is written only when a name comes back.
        pChosenFilename = SaveAsExcelFile(mProject, pOFD, "PlannedValues", "xls")

        If pChosenFilename <> "" Then
            WritePlannedValueFormToExcel(mProject, pChosenFilename)
        End If

    End Sub

    Private Sub btnImportPlannedValues_Click(sender As System.Object, e As System.EventArgs) Handles btnImportPlannedValues.Click
        Dim ofdExcel As OpenFileDialog = New OpenFileDialog
        Dim pChosenFilename As String

        pChosenFilename = GetExcelFilePath(ofdExcel)

        If pChosenFilename <> "" Then
            If System.IO.File.Exists(pChosenFilename) Then
                ' The import covers the project's bands and tasks, not only the task shown.
                Call ReadExcelPlannedValuesDataSet(mProject, pChosenFilename, mProject.Bands, mProject.Tasks)
                ' Rebinds so the grid shows what the import put into the current task's
                ' collection.
                If Not mTask Is Nothing Then
                    Call DisplayTaskPlannedValues(mTask)
                End If
            End If
        End If

    End Sub

    Private Sub btnTopmost_Click(sender As System.Object, e As System.EventArgs) Handles btnTopmost.Click
        ' Toggles staying on top and swaps the pushpin image, matching the choice made in Load.
        If TopMost Then
            TopMost = False
            btnTopmost.Image = My.Resources.PushpinHS1
        Else
            TopMost = True
            btnTopmost.Image = My.Resources.PushpinHS2
        End If

    End Sub
End Class
