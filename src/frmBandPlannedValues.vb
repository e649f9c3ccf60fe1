''' <summary>
''' Shows the planned-value entries of one band in an editable grid, with a tree of all the
''' project's bands for switching bands, plus buttons to save, delete all, export and import. The
''' constructor only stores the project, band collection and starting band. Load builds the numbered
''' tree and, if a band was given, binds the grid through DisplayBandPlannedValues. Grid edits
''' change only the bound DataTable and set bNeedToBeSaved. The band's PlannedValues collection is
''' rebuilt from the grid rows only in SaveBandPlannedValues, which the user is offered before
''' switching band or closing. mBand, mRecordID and mNewRow are shared by the tree handler, the
''' new-row handler and the save, so each must agree on which band is current.
''' </summary>
Public Class frmBandPlannedValues

    ''' <summary>
    ''' Project that supplies the band list, its ID and start day, and the account number used for
    ''' new-row defaults.
    ''' </summary>
    Private mProject As cDalreliaProject

    Private dsBandPlannedValues As DataSet
    Private dtPlannedValues As cDataTablePlannedValues
    Private dsPlannedValues As DataSet

    Private mBands As colBands
    ''' <summary>
    ''' Band whose entries are in the grid; replaced when a tree node is picked and read by save,
    ''' delete-all, the save prompts and the new-row defaults.
    ''' </summary>
    Private mBand As cBand
    ''' <summary>
    ''' Last planned value built, either by the new-row handler or by the save loop;
    ''' SelectionChanged also stores it in, or reads it from, grid row Tags.
    ''' </summary>
    Private mPlannedValue As cPlannedValue

    Private XMLFileInfo As System.IO.FileInfo

    Private bEditing As Boolean = False
    Private bAbortEdit As Boolean = False
    ''' <summary>
    ''' Next ID given to a grid row the table creates; reseeded from the band's
    ''' PlannedValues.GetUniqueID on every display and incremented once per new row.
    ''' </summary>
    Private mRecordID As Integer

    ''' <summary>
    ''' Node whose band ID matches mBand, found while the tree is built so it can be selected
    ''' afterwards.
    ''' </summary>
    Private mSelectedNode As TreeNode
    Private bFormLoaded As Boolean
    ''' <summary>
    ''' Set as soon as a cell edit starts; cleared after a save or after the user answers a save
    ''' prompt either way, so one change is asked about once.
    ''' </summary>
    Private bNeedToBeSaved As Boolean = False
    Private bGridViewLoaded As Boolean = False
    ''' <summary>
    ''' Re-entry guard shared by AfterSelect and SelectionChanged, so rebinding the grid or changing
    ''' the selection inside one handler does not run either handler's body again.
    ''' </summary>
    Private bSelectionChanged As Boolean = False
    ''' <summary>
    ''' DataRow the table last created for the grid's new row while no edit has begun on it; cleared
    ''' when a cell edit starts, so only an untouched new row is skipped by the save and removed by
    ''' the next TableNewRow.
    ''' </summary>
    Private mNewRow As DataRow

    ''' <summary>
    ''' Stores the inputs only; the tree and the grid are filled in Load. pBand may be Nothing, and
    ''' then the grid stays unbound until a band is picked in the tree.
    ''' </summary>
    Sub New(ByVal pProject As cDalreliaProject, ByVal pBands As colBands, ByVal pBand As cBand)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        mProject = pProject
        mBands = pBands
        mBand = pBand

    End Sub

    ''' <summary>
    ''' Each call builds a new DataSet and cDataTablePlannedValues for the band and rebinds the grid
    ''' to them, so whatever the grid held before is replaced by the band's stored entries.
    ''' </summary>
    Private Sub DisplayBandPlannedValues(ByVal pBand As cBand)

        Dim dsPlannedValues As New DataSet("PlannedValues")

        Dim dtPlannedValues As cDataTablePlannedValues = New cDataTablePlannedValues(mProject, pBand, "TablePlannedValues")

        dsPlannedValues.Tables.Add(dtPlannedValues.TablePlannedValues)
        ' The handler is attached to every new table so that rows the grid adds get their
        ' defaults; without it a new row would start with empty IDs, dates and invoice number.
        AddHandler dtPlannedValues.TablePlannedValues.TableNewRow, AddressOf TablePlannedValues_TableNewRow

        dgvPlannedValues.DataSource = dsPlannedValues
        dgvPlannedValues.DataMember = "TablePlannedValues"

        dgvPlannedValues.MultiSelect = False
        dgvPlannedValues.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        txtBandID.Text = pBand.ID.ToString
        txtBandName.Text = pBand.Name
        ' The total is shown with thousands separators and two decimals, e.g. 1234.5 shows as
        ' "1,234.50".
        txtBandTotalPlannedValues.Text = pBand.PlannedBandValue.ToString("#,0.00")
        ' IDs for rows added from here on start at the band's unique ID and count up in
        ' TablePlannedValues_TableNewRow.
        mRecordID = pBand.PlannedValues.GetUniqueID()

    End Sub
    ''' <summary>
    ''' Runs on every close path: it offers to save pending edits, then stores the dialog's
    ''' settings.
    ''' </summary>
    Private Sub frmBandPlannedValues_FormClosing(ByVal sender As Object, _
                                                 ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                                 Handles Me.FormClosing

        If bNeedToBeSaved Then
            Dim result As DialogResult = MsgBox("Save Changes for Band:" & mBand.ID.ToString & "-" & mBand.Name, MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If result = Windows.Forms.DialogResult.Yes Then SaveBandPlannedValues()
            ' Cleared whichever answer is given, so the prompt cannot appear twice for the same
            ' edits.
            bNeedToBeSaved = False
        End If

        SaveDialogSettingsToFile(Me)

    End Sub
    Private Sub frmBandPlannedValues_KeyPress(ByVal sender As Object, _
                                              ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                              Handles Me.KeyPress

        'check to see if the user hit the escape key
        If e.KeyChar = Chr(27) Then bEditing = False

    End Sub
    ''' <summary>
    ''' The centring takes half the size difference: with the main window at top 100 and height 800
    ''' and this form 400 high, Top = 100 + 400 - 200 = 300.
    ''' </summary>
    Private Sub frmBandPlannedValues_Load(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) _
                                          Handles MyBase.Load

        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)

        ' The band table is built from the collection passed to the constructor and kept in
        ' dsBandPlannedValues; the tree below reads mProject.Bands instead.
        Dim dtBands As New cDataTableBands(mBands, "Bands")

        dsBandPlannedValues = New DataSet("BandData")
        dsBandPlannedValues.Tables.Add(dtBands.TableBands)

        'populate the bands tree view - including browse by
        'level and group.
        LoadBandTreeView()

        If Not mBand Is Nothing Then DisplayBandPlannedValues(mBand)
        ' Saved dialog settings are loaded after the centring and the first display.
        LoadDialogSettingsFromFile(Me, True, True, True)

        ' The pushpin image is chosen after the settings are loaded, so it matches whatever
        ' TopMost ended up as.
        If Me.TopMost Then
            Me.btnTopmost.Image = My.Resources.PushpinHS2
        Else
            Me.btnTopmost.Image = My.Resources.PushpinHS1
        End If

        ' Set last, so the grid's Paint handler does nothing until loading has finished.
        bFormLoaded = True

    End Sub
    ''' <summary>
    ''' Adds only bands without a parent as root nodes, in start-date order, numbered 1, 2, 3. Each
    ''' node reads "level (ID) name", e.g. the second root band with ID 7 named Design becomes "2
    ''' (7) Design". The level string is stored on the band so that its sub-bands can build on it.
    ''' </summary>
    Private Sub LoadBandTreeView()

        Dim bands As IList(Of cBand) = mProject.Bands.BandsSortedByStartDateAscending
        Dim pBand As cBand
        Dim iParent As New Integer
        iParent = 1
        Dim sTreeViewLevel As String
        ' Stays 0 when no band was given, and then the loops match only a band whose ID is 0.
        Dim lSelectedBandID As Long

        Dim TreeNode As TreeNode

        tvwBands.Nodes.Clear()
        ' Redrawing is held off while the nodes are added and resumes at EndUpdate.
        tvwBands.BeginUpdate()

        iParent = 1

        If Not mBand Is Nothing Then
            lSelectedBandID = mBand.ID
        End If
        mSelectedNode = Nothing

        For Each pBand In bands
            If pBand.ParentBand Is Nothing Then

                sTreeViewLevel = iParent.ToString
                TreeNode = New TreeNode(sTreeViewLevel & " (" & pBand.ID.ToString & ") " & pBand.Name)
                ' Must be set before LoadSubBandsToTreeView is called, because the sub-band levels
                ' are built from this value.
                pBand.TreeViewLevel = sTreeViewLevel
                TreeNode.Tag = pBand
                tvwBands.Nodes.Add(TreeNode)
                If pBand.ID = lSelectedBandID Then
                    mSelectedNode = TreeNode
                End If

                'if this band has sub bands then add them to the tree
                If pBand.SubBands.Count > 0 Then
                    LoadSubBandsToTreeView(pBand, TreeNode)
                End If
                ' Counts root bands only, so sub-bands do not take numbers from the top level.
                iParent += 1

            End If
        Next

        ' Selecting the remembered node happens after the whole tree is built, since a matching
        ' sub-band may be found deep in the recursion.
        If Not mSelectedNode Is Nothing Then
            tvwBands.SelectedNode = mSelectedNode
        End If

        tvwBands.EndUpdate()
        tvwBands.Refresh()

    End Sub
    ''' <summary>
    ''' Recurses through the sub-bands in start-date order. Each child's level is the parent's level
    ''' plus "." and its position, e.g. the third child of "2" is "2.3" and that child's first child
    ''' is "2.3.1". Each band's level is stored before recursing into its children.
    ''' </summary>
    Private Sub LoadSubBandsToTreeView(ByVal pBand As cBand, ByVal pNode As TreeNode)

        Dim pSubBand As cBand
        Dim lSelectedBandID As Long

        Dim iChild As Integer = 1
        Dim bands As IList(Of cBand) = pBand.SubBands.BandsSortedByStartDateAscending

        If Not mBand Is Nothing Then
            lSelectedBandID = mBand.ID
        End If

        For Each pSubBand In bands
            Dim sTreeViewLevel As String = pBand.TreeViewLevel & "." & iChild.ToString
            Dim subTreeNode As TreeNode = New TreeNode(sTreeViewLevel & " (" & pSubBand.ID.ToString & ") " & pSubBand.Name)
            pSubBand.TreeViewLevel = sTreeViewLevel
            subTreeNode.Tag = pSubBand
            If pSubBand.ID = lSelectedBandID Then
                mSelectedNode = subTreeNode
            End If
            pNode.Nodes.Add(subTreeNode)
            If pSubBand.SubBands.Count > 0 Then
                LoadSubBandsToTreeView(pSubBand, subTreeNode)
            End If
            iChild += 1
        Next

    End Sub
    ''' <summary>
    ''' Before the grid is rebound to another band, pending edits are offered for saving against the
    ''' band still in mBand. This has to come first, because the save reads the grid rows that the
    ''' rebinding would replace.
    ''' </summary>
    Private Sub tvwBands_AfterSelect(ByVal sender As System.Object, _
                                     ByVal e As System.Windows.Forms.TreeViewEventArgs) _
                                     Handles tvwBands.AfterSelect

        If bSelectionChanged Then Exit Sub

        If bNeedToBeSaved Then

            Dim result As DialogResult = MsgBox("Save Changes for Band:" & mBand.ID.ToString & "-" & mBand.Name, MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If result = Windows.Forms.DialogResult.Yes Then SaveBandPlannedValues()
            bNeedToBeSaved = False

        End If


        ' Blocks the grid's SelectionChanged, raised while the grid is rebound, from running its
        ' body against rows that are being replaced.
        bSelectionChanged = True

        Dim TV As TreeNode = tvwBands.SelectedNode

        If Not TV Is Nothing Then

            If TypeOf TV.Tag Is cBand Then

                Dim pBand As cBand = CType(TV.Tag, cBand)

                If Not pBand Is Nothing Then
                    DisplayBandPlannedValues(pBand)
                End If

                ' From here on, save, delete-all and new-row defaults work on the newly picked
                ' band.
                mBand = pBand

            End If

        End If

        bSelectionChanged = False

    End Sub

#Region "PlannedValuesGridEvents"

    Private Sub dgvPlannedValues_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvPlannedValues.CellBeginEdit

        'this event will be raised only if an edit actually occurs.
        'this is used to trigger a "temp" save of plannedValue data entered
        'so that the user does not have to. if they do not save, then an
        'attempt to leave the record will ask to save first.
        bNeedToBeSaved = True
        ' Once any edit starts, the pending new row counts as user data, so the save keeps it and
        ' the next TableNewRow does not remove it.
        mNewRow = Nothing
    End Sub
    Private Sub dgvPlannedValues_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPlannedValues.CellEndEdit

        'stop displaying errors in validating....
        dgvPlannedValues.Rows(e.RowIndex).ErrorText = ""

        'reset the edit date
        If Not dgvPlannedValues.CurrentRow.Cells("EditDate") Is Nothing Then
            ' EditDate receives today's date without the time part whenever an edit ends on the
            ' current row.
            dgvPlannedValues.CurrentRow.Cells("EditDate").Value = Date.Now.Date
        End If
        ' The shared helper on frmTaskActualCosts also receives every finished edit on this grid.
        frmTaskActualCosts.EndNewRowUnderMono(dgvPlannedValues, e)
    End Sub
    Private Sub dgvPlannedValues_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPlannedValues.RowLeave
        ' This runs only when the row being left is a new row the table created but no edit has
        ' touched.
        If Not mNewRow Is Nothing Then frmTaskActualCosts.EndNewRowUnderMono(dgvPlannedValues, e, mNewRow)
    End Sub
    ''' <summary>
    ''' Colours each cell as it is drawn: the amount column is light blue and right-aligned, the
    ''' other entry columns are light blue, and all remaining columns are drawn grey and centred,
    ''' with grey selection colours.
    ''' </summary>
    Private Sub dgvPlannedValues_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvPlannedValues.CellFormatting

        'color code the gridview columns
        If e.ColumnIndex = dgvPlannedValues.Columns("PlannedValue").Index Then

            e.CellStyle.BackColor = Color.LightBlue
            e.CellStyle.ForeColor = Color.Black
            e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ElseIf e.ColumnIndex = dgvPlannedValues.Columns("PlannedValueDate").Index Or _
               e.ColumnIndex = dgvPlannedValues.Columns("InvoiceNumber").Index Or _
               e.ColumnIndex = dgvPlannedValues.Columns("AccountNumber").Index Or _
               e.ColumnIndex = dgvPlannedValues.Columns("Description").Index Or _
               e.ColumnIndex = dgvPlannedValues.Columns("EditedBy").Index Then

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
    ''' Setting e.Cancel keeps focus in the cell until its value passes, e.g. "abc" in PlannedValue
    ''' fails IsNumeric. The row's error text set here is cleared again in CellEndEdit. For dates,
    ''' only values before the project's start day are rejected.
    ''' </summary>
    Private Sub dgvPlannedValues_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvPlannedValues.CellValidating

        Dim sColName As String
        sColName = dgvPlannedValues.Columns(e.ColumnIndex).Name

        If dgvPlannedValues.Columns(e.ColumnIndex).Name = "PlannedValue" Then

            If Not IsNumeric(e.FormattedValue) Then

                dgvPlannedValues.Rows(e.RowIndex).ErrorText = "Planned Value value must be numeric"
                e.Cancel = True

            End If

        ElseIf dgvPlannedValues.Columns(e.ColumnIndex).Name = "PlannedValueDate" Then

            If Not IsDate(e.FormattedValue) Then
                dgvPlannedValues.Rows(e.RowIndex).ErrorText = "Invalid Value Accrual Date"
                e.Cancel = True
            Else

                Dim dDate As Date
                dDate = CType(e.FormattedValue, Date)

                If dDate < mProject.ProjectStartDay.DayDate Then
                    dgvPlannedValues.Rows(e.RowIndex).ErrorText = "Invalid Value Accrual Date - Must be Within Project Start/End"
                    e.Cancel = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handling this event stops the DataGridView from showing its default error dialog when a
    ''' value cannot be pushed into the bound table.
    ''' </summary>
    Private Sub dgvPlannedValues_DataError(ByVal sender As Object, ByVal anError As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvPlannedValues.DataError

    End Sub
    ''' <summary>
    ''' Mono's grid never raises DefaultValuesNeeded, so the row the table makes for the grid's new
    ''' row takes the defaults. Mono also starts the new row twice, the second start committing the
    ''' first before any edit: that row is dropped.
    ''' </summary>
    Private Sub TablePlannedValues_TableNewRow(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs)

        ' Only a row still in the Added state, so one already in the table, is removed. A row that
        ' an edit has started on is never removed here, because CellBeginEdit clears mNewRow.
        If Not mNewRow Is Nothing AndAlso mNewRow.RowState = DataRowState.Added Then mNewRow.Table.Rows.Remove(mNewRow)
        mNewRow = e.Row
        Dim lRecordID As Integer
        lRecordID = mRecordID
        mPlannedValue = New cPlannedValue

        Dim sInvoiceNumber As String
        Dim sAccountNumber As String
        Dim lBandID As Long

        If Not mBand Is Nothing Then
            ' With project 12, band 7 and record 3 this gives "0012-0007-003". Without a band,
            ' only "0012-" is used.
            sInvoiceNumber = mProject.ID.ToString("0000") & "-" & mBand.ID.ToString("0000") & "-" & lRecordID.ToString("000")
            lBandID = mBand.ID
            ' A new entry defaults to the date on which the band's span ends.
            mPlannedValue.ValueDate = mBand.SpanEnd.Date
            ' The account number joins the project's and the band's account numbers with a dash.
            sAccountNumber = mBand.Project.AccountNumber & "-" & mBand.AccountNumber
        Else
            mPlannedValue.ValueDate = Now.Date
            sInvoiceNumber = mProject.ID.ToString("0000") & "-"
            lBandID = 0
            sAccountNumber = ""
        End If

        mPlannedValue.ID = lRecordID
        mPlannedValue.InvoiceNumber = sInvoiceNumber
        mPlannedValue.EditDate = Now.Date
        mPlannedValue.EditedBy = My.User.Name

        With e.Row

            .Item("PlannedValueID") = lRecordID
            ' The amount comes from whatever a new cPlannedValue holds by default.
            .Item("PlannedValue") = mPlannedValue.PlannedValue
            .Item("PlannedValueDate") = mPlannedValue.ValueDate
            .Item("InvoiceNumber") = sInvoiceNumber
            .Item("AccountNumber") = sAccountNumber
            .Item("EditDate") = Now.Date
            .Item("EditedBy") = My.User.Name
            .Item("ProjectID") = mProject.ID
            .Item("BandID") = lBandID

        End With

        ' The next new row gets the following ID. The count restarts whenever
        ' DisplayBandPlannedValues reseeds it.
        mRecordID = mRecordID + 1

    End Sub
    ''' <summary>
    ''' The cell style is copied before it is changed, so only the active editing control turns dark
    ''' blue with white text and the column's own style is left as it was.
    ''' </summary>
    Private Sub dgvPlannedValues_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvPlannedValues.EditingControlShowing

        Dim c As DataGridViewCell = dgvPlannedValues.CurrentCell
        Dim newStyle As DataGridViewCellStyle = New DataGridViewCellStyle(e.CellStyle)
        newStyle.BackColor = Color.DarkBlue
        newStyle.ForeColor = Color.White
        e.CellStyle = newStyle

    End Sub

    ''' <summary>
    ''' After the form has loaded, the first paint sets bGridViewLoaded; later paints change
    ''' nothing.
    ''' </summary>
    Private Sub dgvPlannedValues_Paint(ByVal sender As Object, _
                                                       ByVal e As System.Windows.Forms.PaintEventArgs) _
                                                       Handles dgvPlannedValues.Paint

        'this the the only place that appears to properly position the cursor
        'in the first cell...there is lots of logic above that is tried, but keeps
        'failing for some unknown reason.
        If Not bFormLoaded Then

        ElseIf Not bGridViewLoaded Then

            'now to position the cursor if needed
            bGridViewLoaded = True

        End If

    End Sub
    ''' <summary>
    ''' Under the shared guard, the current row is linked to a planned value. When RowCount equals
    ''' Rows.Count, a row without a Tag gets the current mPlannedValue; otherwise mPlannedValue is
    ''' taken from the row's Tag.
    ''' </summary>
    Private Sub dgvPlannedValues_SelectionChanged(ByVal sender As Object, _
                                                  ByVal e As System.EventArgs) _
                                                  Handles dgvPlannedValues.SelectionChanged

        'this event is used to connect gridview cell entry with the associated mPlannedValue object
        '01/23/2011

        If bSelectionChanged Then Exit Sub

        Dim dgv As DataGridView = DirectCast(sender, DataGridView)

        ' Raised again when the Tag or current cell changes inside this handler, so the guard is
        ' set before any of that happens.
        bSelectionChanged = True

        Dim c As DataGridViewCell = dgv.CurrentCell

        If Not c Is Nothing Then

            Dim r As DataGridViewRow = dgv.CurrentRow

            If Not r Is Nothing Then
                'before we try any this.... be sure the gridview is fully loaded, and that we
                'are a full row.... gridview wasn't loaded properly sometimes and we were getting
                'mixed up pointers to the planned value objects
                If dgv.RowCount = dgv.Rows.Count Then
                    If r.Tag Is Nothing Then
                        r.Tag = mPlannedValue
                    End If
                Else
                    mPlannedValue = CType(r.Tag, cPlannedValue)
                End If
            End If

        End If

        bSelectionChanged = False

    End Sub

#End Region

    ''' <summary>
    ''' The flag is cleared before Close, so the FormClosing handler does not prompt a second time.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles btnClose.Click

        If bNeedToBeSaved Then

            Dim result As DialogResult = MsgBox("Save Changes for Band:" & mBand.ID.ToString & "-" & mBand.Name, MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If result = Windows.Forms.DialogResult.Yes Then SaveBandPlannedValues()
            bNeedToBeSaved = False

        End If

        Close()

    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnSave.Click

        SaveBandPlannedValues()

    End Sub
    ''' <summary>
    ''' Rebuilds the band's PlannedValues from the grid rows rather than merging with them. The
    ''' collection is cleared first, so rows deleted in the grid disappear and every remaining row
    ''' is converted and added afresh.
    ''' </summary>
    Private Sub SaveBandPlannedValues()

        Dim mRow As DataGridViewRow

        ' Without a current band, nothing is written and bNeedToBeSaved keeps its value.
        If mBand Is Nothing Then Exit Sub

        bNeedToBeSaved = False
        mBand.PlannedValues.Clear()

        For Each row As DataGridViewRow In dgvPlannedValues.Rows

            mRow = row
            With mRow
                ' The placeholder new row holds no committed data and is skipped, as is a new row
                ' no value was typed into (under Mono a real row).
                If Not .IsNewRow AndAlso (mNewRow Is Nothing OrElse Not CType(.DataBoundItem, DataRowView).Row Is mNewRow) Then

                    mPlannedValue = New cPlannedValue
                    mPlannedValue.ID = CInt(.Cells("PlannedValueID").Value)
                    ' The amount is stored as a Single, so very large or finely divided amounts
                    ' lose precision.
                    mPlannedValue.PlannedValue = CSng(.Cells("PlannedValue").Value)
                    mPlannedValue.ValueDate = CDate(.Cells("PlannedValueDate").Value)
                    mPlannedValue.InvoiceNumber = Convert.ToString(.Cells("InvoiceNumber").Value)
                    mPlannedValue.AccountNumber = Convert.ToString(.Cells("AccountNumber").Value)
                    mPlannedValue.EditDate = CDate(.Cells("EditDate").Value)
                    mPlannedValue.EditedBy = Convert.ToString(.Cells("EditedBy").Value)

                    ' An empty Description is stored as Nothing; the other text cells give an empty string.
                    If TypeOf .Cells("Description").Value Is DBNull Then
                        mPlannedValue.Description = Nothing
                    Else
                        mPlannedValue.Description = CStr(.Cells("Description").Value)
                    End If
                    mBand.PlannedValues.Add(mPlannedValue)

                End If

            End With

        Next

    End Sub

    ''' <summary>
    ''' After confirmation, the band's entries are cleared and the grid is rebound, which also
    ''' reseeds mRecordID from the now empty collection. bNeedToBeSaved is left unchanged.
    ''' </summary>
    Private Sub btnDeleteAll_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles btnDeleteAll.Click

        If mBand Is Nothing Then Exit Sub

        Dim result As DialogResult = MsgBox("Delete All Planned Value Entries for Band:" & mBand.ID.ToString & "-" & mBand.Name & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If result = Windows.Forms.DialogResult.Yes Then

            mBand.ClearPlannedValues()
            DisplayBandPlannedValues(mBand)

        End If

    End Sub
    ''' <summary>
    ''' An empty name from SaveAsExcelFile means no file was chosen, and then nothing is written.
    ''' The form is written for the whole project, not only for the shown band.
    ''' </summary>
    Private Sub btnCreateExcelForm_Click(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles btnCreateExcelForm.Click

        Dim sDlgFileName As String
        Dim dlg As New SaveFileDialog

        sDlgFileName = SaveAsExcelFile(mProject, dlg, "PlannedValues", "xls")
        If sDlgFileName <> "" Then

            WritePlannedValueFormToExcel(mProject, sDlgFileName)

        End If


    End Sub
    ''' <summary>
    ''' The import reads into all the project's bands and tasks. The grid is then rebound only when
    ''' a band is shown, so it reflects what was imported for that band.
    ''' </summary>
    Private Sub btnImportPlannedValues_Click(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles btnImportPlannedValues.Click

        Dim sDlgFileName As String
        Dim dlgOpenFile As New OpenFileDialog

        sDlgFileName = GetExcelFilePath(dlgOpenFile)

        If sDlgFileName <> "" Then

            If System.IO.File.Exists(sDlgFileName) Then

                ReadExcelPlannedValuesDataSet(mProject, sDlgFileName, mProject.Bands, mProject.Tasks)

                If Not mBand Is Nothing Then
                    DisplayBandPlannedValues(mBand)
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Toggles whether the form stays on top. The PushpinHS2 image marks the pinned state and
    ''' PushpinHS1 the unpinned one, matching the choice made in Load.
    ''' </summary>
    Private Sub btnTopmost_Click(sender As System.Object, e As System.EventArgs) Handles btnTopmost.Click

        If Me.TopMost = True Then
            Me.TopMost = False
            Me.btnTopmost.Image = My.Resources.PushpinHS1
        Else
            Me.TopMost = True
            Me.btnTopmost.Image = My.Resources.PushpinHS2
        End If

    End Sub
End Class
