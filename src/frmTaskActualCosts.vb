Public Class frmTaskActualCosts
    Private mProject As cDalreliaProject
    Private dsTaskActualCosts As DataSet
    Private dtActualCosts As cDataTableActualCosts
    Private dsActualCosts As DataSet
    Private mTasks As colTasks
    Private mTask As cTask
    Private mBand As cBand
    Private mActualCost As cActualCost
    Private XMLFileInfo As IO.FileInfo
    Private bEditing As Boolean = False
    Private bAbortEdit As Boolean = False
    Private mRecordID As Integer
    Private mSelectedNode As TreeNode

    Private bFormLoaded As Boolean
    Private bNeedToBeSaved As Boolean = False
    Private bGridViewLoaded As Boolean = False
    Private bSelectionChanged As Boolean = False
    Private mNewRow As DataRow

    ''' <summary>
    ''' pTask may be Nothing. Load then shows no costs, and new rows get project-only defaults.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTasks As colTasks, ByVal pTask As cTask)

        ' This method is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        mProject = pProject
        mTasks = pTasks
        mTask = pTask

    End Sub

    ''' <summary>
    ''' Opens the table on a band's actual costs.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pBand As cBand)
        Me.New(pProject, pProject.Tasks, Nothing)
        mBand = pBand
        LabelNumber.Text = "Band #"
    End Sub

    ''' <summary>
    ''' Builds a fresh data set and rebinds the grid on each call, so unsaved grid edits are
    ''' replaced by the activity's stored costs.
    ''' </summary>
    Private Sub DisplayTaskActualCosts(ByVal pTask As cTask)
        Dim myDataTaskActualCosts As New DataSet("ActualCosts")

        Dim myDataTableActualCosts As New cDataTableActualCosts(mProject, pTask, "TableActualCosts")
        myDataTaskActualCosts.Tables.Add(myDataTableActualCosts.TableActualCosts)
        AddHandler myDataTableActualCosts.TableActualCosts.TableNewRow, AddressOf TableActualCosts_TableNewRow
        dgvActualCosts.DataSource = myDataTaskActualCosts
        dgvActualCosts.DataMember = "TableActualCosts"
        dgvActualCosts.MultiSelect = False
        dgvActualCosts.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        txtTaskID.Text = pTask.ID.ToString
        txtTaskName.Text = pTask.Name
        ' Thousands separator and two decimals, so 12345.6 shows as "12,345.60".
        txtTaskTotalActualCosts.Text = pTask.ActualTaskCost.ToString("#,0.00")
        ' Seeds the IDs handed out to new rows. It is reset on every reload of the grid.
        mRecordID = pTask.ActualCosts.GetUniqueID
    End Sub

    ''' <summary>
    ''' The band's actual costs, shown as an activity's are.
    ''' </summary>
    Private Sub DisplayBandActualCosts(ByVal pBand As cBand)
        Dim myDataBandActualCosts As New DataSet("ActualCosts")

        Dim myDataTableActualCosts As New cDataTableActualCosts(mProject, pBand, "TableActualCosts")
        myDataBandActualCosts.Tables.Add(myDataTableActualCosts.TableActualCosts)
        AddHandler myDataTableActualCosts.TableActualCosts.TableNewRow, AddressOf TableActualCosts_TableNewRow
        dgvActualCosts.DataSource = myDataBandActualCosts
        dgvActualCosts.DataMember = "TableActualCosts"
        dgvActualCosts.MultiSelect = False
        dgvActualCosts.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        txtTaskID.Text = pBand.ID.ToString
        txtTaskName.Text = pBand.Name
        txtTaskTotalActualCosts.Text = pBand.ActualBandCost.ToString("#,0.00")
        mRecordID = pBand.ActualCosts.GetUniqueID
    End Sub

    ''' <summary>
    ''' Runs on every way of closing, including the window's close box.
    ''' </summary>
    Private Sub frmTaskActualCosts_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If bNeedToBeSaved AndAlso Not (mTask Is Nothing And mBand Is Nothing) Then
            Dim DialogResult As DialogResult = MsgBox("Save Changes for " & If(mBand Is Nothing, "Task:" & mTask.ID.ToString & "-" & mTask.Name, "Band:" & mBand.ID.ToString & "-" & mBand.Name), MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If DialogResult = Windows.Forms.DialogResult.Yes Then
                SaveTaskActualCosts()
            End If
            bNeedToBeSaved = False
        End If
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmTaskActualCosts_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            bEditing = False
        End If
    End Sub

    Private Sub frmTaskActualCosts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' center the form over the main form
        Me.Top = (ofMain.Top + (ofMain.Height / 2)) - (Me.Height / 2)
        Me.Left = (ofMain.Left + (ofMain.Width / 2)) - (Me.Width / 2)

        'create a dataset of the activities
        Dim myDataTasks As New cDataTableTasks(mTasks, "Activities")

        dsTaskActualCosts = New DataSet("TaskData")
        dsTaskActualCosts.Tables.Add(myDataTasks.TableTasks)

        If Not mTask Is Nothing Then
            DisplayTaskActualCosts(mTask)
        ElseIf Not mBand Is Nothing Then
            DisplayBandActualCosts(mBand)
        End If

        ' Called after the centring above, so whatever it applies overrides those values.
        LoadDialogSettingsFromFile(Me, True, True, True)

        ' The pushpin image has to match the TopMost state that was just restored. HS2 shows
        ' pinned and HS1 shows unpinned.
        If TopMost Then
            btnTopmost.Image = My.Resources.PushpinHS2
        Else
            btnTopmost.Image = My.Resources.PushpinHS1
        End If

        bFormLoaded = True

    End Sub

    ''' <summary>
    ''' Marks the data dirty as soon as an edit starts, even if the value ends up unchanged.
    ''' </summary>
    Private Sub dgvActualCosts_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvActualCosts.CellBeginEdit
        'only save stuff if something is changed, and only prompt to do so if somehting has been changed
        bNeedToBeSaved = True
        mNewRow = Nothing
    End Sub

    Private Sub dgvActualCosts_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvActualCosts.CellEndEdit
        ' Clears any error text left on the row by validation once the edit is committed.
        dgvActualCosts.Rows(e.RowIndex).ErrorText = ""

        ' The last account number typed is stored in user settings and saved at once, so it
        ' outlives this dialog.
        If e.ColumnIndex = dgvActualCosts.Columns("AccountNumber").Index Then
            My.Settings.AccountingLastAccountNumber = Convert.ToString(dgvActualCosts.CurrentCell.Value)
            My.Settings.Save()
        End If

        ' Any committed edit stamps the row with today's date, without the time.
        Dim editdatecell As DataGridViewCell = dgvActualCosts.CurrentRow.Cells("EditDate")
        If Not editdatecell Is Nothing Then
            editdatecell.Value = Date.Now.Date
        End If
        EndNewRowUnderMono(dgvActualCosts, e)
    End Sub

    Private Sub dgvActualCosts_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvActualCosts.RowLeave
        If Not mNewRow Is Nothing Then EndNewRowUnderMono(dgvActualCosts, e, mNewRow)
    End Sub

    ''' <summary>
    ''' Mono's data view reports a new row as added twice, on its start and on its commit, and Mono's
    ''' grid adds a grid row for each report and never closes its new row, so a second new row typed
    ''' in the same opening is lost. Under Mono, once a value typed into the new row is taken, the grid
    ''' is told its new row is done (Mono's own flag, as no public call does it without starting
    ''' another row), the row is committed with the new-row line off and the grid's rows are rebuilt
    ''' from the same table, unsaved rows included. A new row no value was typed into (pUneditedRow,
    ''' from the grid's RowLeave) is dropped the same way once the current cell is off it, as .NET's
    ''' grid cancels it; left open, the grid's next CancelEdit threw. While the current cell is still on
    ''' it and Mono shows it as the new-row line itself, whose leaving Mono cancels and throws, the rows
    ''' are rebuilt with a new-row line under it. The three cost tables share this.
    ''' </summary>
    Friend Shared Sub EndNewRowUnderMono(ByVal pGrid As DataGridView, ByVal e As DataGridViewCellEventArgs, Optional ByVal pUneditedRow As DataRow = Nothing)
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        pGrid.BeginInvoke(New Action(Sub()
                                         Dim myManager As CurrencyManager = pGrid.BindingContext(pGrid.DataSource, pGrid.DataMember)
                                         If myManager.Count = 0 Then Exit Sub
                                         Dim myRow As DataRowView = CType(myManager.List(myManager.Count - 1), DataRowView)
                                         Dim myNewRowEditing As Reflection.FieldInfo = GetType(DataGridView).GetField("new_row_editing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                         Dim myCell As Point = pGrid.CurrentCellAddress
                                         Dim bStayed As Boolean = Not pUneditedRow Is Nothing AndAlso myCell.Y = myManager.Count - 1
                                         If If(pUneditedRow Is Nothing, Not myRow.IsNew, Not myRow.Row Is pUneditedRow OrElse bStayed AndAlso myCell.Y <> pGrid.NewRowIndex) Then Exit Sub
                                         myNewRowEditing.SetValue(pGrid, False)
                                         pGrid.AllowUserToAddRows = False
                                         If pUneditedRow Is Nothing Then myRow.EndEdit() Else If Not bStayed Then myRow.Delete()
                                         myManager.Refresh()
                                         pGrid.AllowUserToAddRows = True
                                         myNewRowEditing.SetValue(pGrid, bStayed)
                                         If pUneditedRow Is Nothing Then pGrid.CurrentCell = pGrid(e.ColumnIndex, e.RowIndex) Else If bStayed Then pGrid.CurrentCell = pGrid(myCell.X, myCell.Y)
                                     End Sub))
    End Sub

    Private Sub dgvActualCosts_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvActualCosts.CellFormatting
        If e.ColumnIndex = dgvActualCosts.Columns("ActualCost").Index Then
            e.CellStyle.BackColor = Color.LightBlue
            e.CellStyle.ForeColor = Color.Black
            e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ElseIf e.ColumnIndex = dgvActualCosts.Columns("ActualCostDate").Index Or _
            e.ColumnIndex = dgvActualCosts.Columns("InvoiceNumber").Index Or _
            e.ColumnIndex = dgvActualCosts.Columns("AccountNumber").Index Or _
            e.ColumnIndex = dgvActualCosts.Columns("Description").Index Or _
            e.ColumnIndex = dgvActualCosts.Columns("EditedBy").Index Then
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

    ''' <summary>
    ''' Cancelling keeps focus in the cell until the value passes. The cost must be numeric. The
    ''' date must parse and must not fall before the project start day. Only that lower bound is
    ''' checked here.
    ''' </summary>
    Private Sub dgvActualCosts_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvActualCosts.CellValidating
        Dim headerText As String = dgvActualCosts.Columns(e.ColumnIndex).Name

        If dgvActualCosts.Columns(e.ColumnIndex).Name = "ActualCost" Then
            ' Check to see if the ActualCost entry is numeric. 
            If Not IsNumeric(e.FormattedValue) Then
                dgvActualCosts.Rows(e.RowIndex).ErrorText = "Actual Cost value must be numeric"
                e.Cancel = True
            End If
        ElseIf dgvActualCosts.Columns(e.ColumnIndex).Name = "ActualCostDate" Then
            ' Check to see if the ActualCostDate entry is valid. 
            If Not IsDate(e.FormattedValue) Then
                dgvActualCosts.Rows(e.RowIndex).ErrorText = "Invalid Cost Accrual Date"
                e.Cancel = True
            Else
                Dim newdate As Date = CType(e.FormattedValue, Date)
                If newdate < mProject.ProjectStartDay.DayDate Then
                    dgvActualCosts.Rows(e.RowIndex).ErrorText = "Invalid Cost Accrual Date - Must be Within Project Start/End"
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub dgvActualCosts_ColumnAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgvActualCosts.ColumnAdded

        If e.Column.Name = "ActualCostDate" Then
            Dim PlanCostDateCellStyle As DataGridViewCellStyle = e.Column.DefaultCellStyle
            PlanCostDateCellStyle.Format = "d"
        End If


    End Sub

    ''' <summary>
    ''' Handling this event suppresses the grid's default error dialog. Errors in contexts other
    ''' than commit are ignored silently.
    ''' </summary>
    Private Sub dgvActualCosts_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvActualCosts.DataError
        ' Avoid error message dialog.
        If Not e.Exception Is Nothing _
            AndAlso e.Context = DataGridViewDataErrorContexts.Commit Then

            MessageBox.Show("CustomerID value must be unique.")

        End If

    End Sub


    ''' <summary>
    ''' Fills a new row from the current record ID, then advances it, so each new row in this
    ''' session gets the next ID. For project 7, activity 42 and record 3 the invoice number is
    ''' "0007-0042-003". The formats set minimum widths only, so record 1000 gives four digits.
    ''' Mono's grid never raises DefaultValuesNeeded, so the row the table makes for the grid's new
    ''' row takes the defaults. Mono also starts the new row twice, the second start committing the
    ''' first before any edit: that row is dropped.
    ''' </summary>
    Private Sub TableActualCosts_TableNewRow(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs)
        If Not mNewRow Is Nothing AndAlso mNewRow.RowState = DataRowState.Added Then mNewRow.Table.Rows.Remove(mNewRow)
        mNewRow = e.Row
        Dim myRecordID As Integer = mRecordID
        mActualCost = New cActualCost
        Dim myInvoiceNumber As String
        Dim myAccountNumber As String
        Dim myTaskID As Long

        If Not mTask Is Nothing Then
            myInvoiceNumber = mProject.ID.ToString("0000") & "-" & mTask.ID.ToString("0000") & "-" & myRecordID.ToString("000")
            myTaskID = mTask.ID
            mActualCost.CostDate = mTask.Finish.Date
            ' The account number joins the project, band and activity account numbers with
            ' hyphens.
            myAccountNumber = mTask.Project.AccountNumber & "-" & mTask.Band.AccountNumber & "-" & mTask.AccountNumber
        ElseIf Not mBand Is Nothing Then
            ' A band's cost is numbered and accounted as its planned values are.
            myInvoiceNumber = mProject.ID.ToString("0000") & "-" & mBand.ID.ToString("0000") & "-" & myRecordID.ToString("000")
            mActualCost.CostDate = mBand.SpanEnd.Date
            myAccountNumber = mBand.Project.AccountNumber & "-" & mBand.AccountNumber
            e.Row.Item("BandID") = mBand.ID
        Else
            ' Without an activity the invoice number is only the project prefix and TaskID is 0.
            myInvoiceNumber = mProject.ID.ToString("0000") & "-"
            myTaskID = 0
            mActualCost.CostDate = Now.Date
            myAccountNumber = ""
        End If
        mActualCost.EditDate = Now.Date
        mActualCost.ID = myRecordID
        mActualCost.InvoiceNumber = myInvoiceNumber
        mActualCost.AccountNumber = myAccountNumber
        mActualCost.EditDate = Now.Date
        mActualCost.EditedBy = My.User.Name
        With e.Row
            .Item("ActualCostID") = myRecordID
            .Item("ActualCost") = mActualCost.ActualCost
            .Item("ActualCostDate") = mActualCost.CostDate
            .Item("InvoiceNumber") = myInvoiceNumber
            .Item("AccountNumber") = mActualCost.AccountNumber
            .Item("EditDate") = Now.Date
            .Item("EditedBy") = My.User.Name
            .Item("ProjectID") = mProject.ID
            .Item("TaskID") = myTaskID
        End With
        mRecordID += 1
    End Sub

    Private Sub dgvActualCosts_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvActualCosts.EditingControlShowing
        Dim myCell As DataGridViewCell = dgvActualCosts.CurrentCell
        Dim myCellStyle As New DataGridViewCellStyle(e.CellStyle)
        myCellStyle.BackColor = Color.DarkBlue
        myCellStyle.ForeColor = Color.White
        e.CellStyle = myCellStyle
    End Sub

    Private Sub dgvActualCosts_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles dgvActualCosts.Paint
        ' Paint events before the form has loaded do not count.
        If bFormLoaded = False Then Exit Sub
        If bGridViewLoaded = False Then bGridViewLoaded = True
    End Sub

    Private Sub dgvActualCosts_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvActualCosts.SelectionChanged

        If bSelectionChanged Then Exit Sub

        Dim dgv As DataGridView = CType(sender, DataGridView)
        ' Guards against this handler running again while it is still running.
        bSelectionChanged = True
        Dim myCell As DataGridViewCell = dgv.CurrentCell
        If Not myCell Is Nothing Then
            Dim myRow As DataGridViewRow = dgv.CurrentRow
            If Not myRow Is Nothing Then
                If dgv.RowCount = dgv.Rows.Count Then
                    If myRow.Tag Is Nothing Then
                        myRow.Tag = mActualCost
                    End If
                Else
                    mActualCost = myRow.Tag
                End If
            End If
        End If
        bSelectionChanged = False
    End Sub

    ''' <summary>
    ''' Either answer clears the dirty flag, so answering No discards the grid edits.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'only save if something has been changed

        If bNeedToBeSaved Then
            Dim DialogResult As DialogResult = MsgBox("Save Changes for " & If(mBand Is Nothing, "Task:" & mTask.ID.ToString & "-" & mTask.Name, "Band:" & mBand.ID.ToString & "-" & mBand.Name), MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If DialogResult = Windows.Forms.DialogResult.Yes Then
                SaveTaskActualCosts()
            End If
            bNeedToBeSaved = False
        End If

        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveTaskActualCosts()
    End Sub

    ''' <summary>
    ''' The grid is the only source on save: the activity's or band's list is cleared first and
    ''' rebuilt from every committed row, so rows missing from the grid are dropped. Nothing happens
    ''' when neither was given.
    ''' </summary>
    Private Sub SaveTaskActualCosts()
        If mTask Is Nothing And mBand Is Nothing Then Exit Sub
        bNeedToBeSaved = False
        Dim myActualCosts As colActualCosts = If(mTask Is Nothing, mBand.ActualCosts, mTask.ActualCosts)
        myActualCosts.Clear()

        'save the data on the data grid view to the task actual costs
        For Each myDataGridViewRow As DataGridViewRow In dgvActualCosts.Rows
            With myDataGridViewRow
                ' A new row no value was typed into (under Mono a real row) is not saved either.
                If Not .IsNewRow AndAlso (mNewRow Is Nothing OrElse Not CType(.DataBoundItem, DataRowView).Row Is mNewRow) Then
                    mActualCost = New cActualCost
                    mActualCost.ID = CInt(.Cells("ActualCostID").Value)
                    ' The cost is kept as a Single, which holds about seven significant digits:
                    ' 1234567.89 becomes 1234568.
                    mActualCost.ActualCost = CSng(.Cells("ActualCost").Value)
                    mActualCost.CostDate = CDate(.Cells("ActualCostDate").Value)
                    mActualCost.InvoiceNumber = Convert.ToString(.Cells("InvoiceNumber").Value)
                    mActualCost.AccountNumber = Convert.ToString(.Cells("AccountNumber").Value)
                    mActualCost.EditDate = CDate(.Cells("EditDate").Value)
                    mActualCost.EditedBy = Convert.ToString(.Cells("EditedBy").Value)
                    Dim aDBCell As DataGridViewCell = .Cells("Description")
                    ' CStr throws on DBNull, so an empty description is stored as Nothing instead.
                    If TypeOf aDBCell.Value Is DBNull Then
                        mActualCost.Description = Nothing
                    Else
                        mActualCost.Description = CStr(aDBCell.Value)
                    End If
                    myActualCosts.Add(mActualCost)
                End If
            End With
        Next
    End Sub

    Private Sub btnDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not dgvActualCosts.SelectedRows Is Nothing Then
            If dgvActualCosts.SelectedRows.Count > 0 Then
                For Each myRow As DataGridViewRow In dgvActualCosts.SelectedRows
                Next
            End If
        End If
    End Sub

    Private Sub btnDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAll.Click
        If Not mBand Is Nothing Then
            If MsgBox("Delete All Actual Cost Entries for Band:" & mBand.ID.ToString & "-" & mBand.Name & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                mBand.ClearActualCosts()
                DisplayBandActualCosts(mBand)
            End If
        End If
        If mTask Is Nothing Then Exit Sub
        Dim DialogResult As DialogResult = MsgBox("Delete All Actual Cost Entries for Activity:" & mTask.ID.ToString & "-" & mTask.Name & " ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If DialogResult = Windows.Forms.DialogResult.Yes Then
            ' Clears the stored costs directly and then reloads the grid from the emptied list.
            mTask.ClearActualCosts()
            DisplayTaskActualCosts(mTask)
        End If
    End Sub

    Private Sub btnCreateExcelForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateExcelForm.Click
        Dim saveFileDialog As New SaveFileDialog
        Dim myFileName As String = SaveAsExcelFile(mProject, saveFileDialog, "ActualCosts", "xls")
        ' An empty name means the save dialog was cancelled.
        If myFileName <> "" Then
            WriteActualCostFormToExcel(mProject, myFileName)
        End If
    End Sub

    Private Sub btnImportActualCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportActualCosts.Click
        Dim OpenFileDialog As New OpenFileDialog
        Dim myFileName As String = GetExcelFilePath(OpenFileDialog)

        If myFileName <> "" Then
            If IO.File.Exists(myFileName) Then
                ' The import writes into the project's activities, so the grid is reloaded
                ' afterwards to show what is now stored.
                ReadExcelActualCostsDataSet(mProject, myFileName, mProject.Bands, mProject.Tasks)
                If Not mTask Is Nothing Then
                    DisplayTaskActualCosts(mTask)
                ElseIf Not mBand Is Nothing Then
                    DisplayBandActualCosts(mBand)
                End If
            End If
        End If

    End Sub

    Private Sub btnTopmost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopmost.Click
        If TopMost Then
            TopMost = False
            btnTopmost.Image = My.Resources.PushpinHS1
        Else
            TopMost = True
            btnTopmost.Image = My.Resources.PushpinHS2
        End If
    End Sub
End Class
