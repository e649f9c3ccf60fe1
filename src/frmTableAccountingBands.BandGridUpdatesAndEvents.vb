' Keeps the band grid, the band tree view and the task grid of this form in step with the cBand
' objects behind them. UpdateDataGridSubBand writes a band's accounting values into its grid row
' and, when asked, recurses through UpdateDataGridSubBands and BandRowInGridView to refresh the
' sub-bands that have rows. The band-grid handlers work as a cycle: CellEnter locks or unlocks
' cells from the band's accounting method, CellValidating rejects bad input, CellValuePushed
' writes accounting and accrual choices back to the band, and CellFormatting paints colors that
' follow the same method. Selecting a grid row finds the matching band in the tree view by a
' recursive search, guarded by the bSelectionChanged flag. The form-level flags bFormLoaded and
' bTreeViewSelect make several handlers do nothing until loading has finished, or while they are
' set.
Partial Public Class frmTableAccountingBands
    Inherits System.Windows.Forms.Form

#Region " Band Accounting Code "
    ''' <summary>
    ''' Copies the band's accounting method, accrual method, planned value, actual cost, earned
    ''' value and accrual date into the given row. When pUpdateSubBands is True it calls
    ''' UpdateDataGridSubBands, which calls back here with True for each sub-band, so the whole
    ''' subtree below the band is refreshed depth first. Any exception, including a failed cell
    ''' lookup, is reported in a message box naming the band and is not rethrown, so the caller
    ''' carries on.
    ''' </summary>
    Private Sub UpdateDataGridSubBand(ByVal pBand As cBand, ByVal pRow As DataGridViewRow, ByVal pUpdateSubBands As Boolean)
        '****************************************************************************
        'Updates the subBand/Band Group line in dgvBands for the input band
        '
        'Change History
        '
        '
        '****************************************************************************
        Dim cellAccountingMethod As DataGridViewCell
        ' The accrual-method cell is typed as a combo-box cell. If the named column holds another
        ' cell type, the implicit conversion throws and the Catch block shows the error.
        Dim cellAccrualMethod As DataGridViewComboBoxCell
        Dim cellBandPv As DataGridViewCell
        Dim cellBandAc As DataGridViewCell
        Dim cellBandAD As DataGridViewCell
        Dim cellBandEV As DataGridViewCell

        Try
            cellAccountingMethod = pRow.Cells("cboBandAccountingMethod")
            cellAccrualMethod = pRow.Cells("cboBandAccrualMethod")
            cellBandPv = pRow.Cells("BandPlannedValue")
            cellBandAc = pRow.Cells("BandActualCost")
            cellBandAD = pRow.Cells("BandAccrualDate")
            cellBandEV = pRow.Cells("BandEarnedValue")

            cellAccountingMethod.Value = pBand.AccountingMethod
            cellAccrualMethod.Value = pBand.AccrualMethod
            cellBandPv.Value = pBand.PlannedBandValue
            cellBandAc.Value = pBand.ActualBandCost
            ' The earned-value and accrual-date cells are made writable only for their assignment
            ' and then locked again, so they always end up read-only to the user whatever their
            ' earlier state.
            cellBandEV.ReadOnly = False
            cellBandEV.Value = pBand.EarnedBandValue
            cellBandAD.ReadOnly = False
            cellBandAD.Value = pBand.AccrualDate
            cellBandEV.ReadOnly = True
            cellBandAD.ReadOnly = True

            ' When pUpdateSubBands is False, only this one row is refreshed and the band's
            ' sub-band rows keep whatever values they had.
            If pUpdateSubBands = True Then
                UpdateDataGridSubBands(pBand)
            End If

        Catch ex As Exception
            MsgBox("Error Updating Band: " & pBand.ID & "-" & pBand.Name, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Refreshes every direct sub-band that has a row in dgvBands and, through the recursive flag,
    ''' their descendants as well. A sub-band with no grid row is skipped, and its own sub-bands are
    ''' not visited because the recursion only continues from rows that were found.
    ''' </summary>
    Private Sub UpdateDataGridSubBands(ByVal pBand As cBand)
        '****************************************************************************
        'Updates the subBands of the input band in dgvBands
        '
        'Change History
        '
        '
        '****************************************************************************
        For Each BandSB As cBand In pBand.SubBands.BandList
            ' Each lookup scans the whole grid, so refreshing a band with many descendants costs
            ' one full scan per sub-band.
            Dim row As DataGridViewRow = BandRowInGridView(BandSB)
            If Not row Is Nothing Then
                UpdateDataGridSubBand(BandSB, row, True)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Linear search of dgvBands for the first row whose BandID cell, converted with CLng, equals
    ''' the band's ID. It returns Nothing when no row matches, and callers use that to skip bands
    ''' that are not shown.
    ''' </summary>
    Private Function BandRowInGridView(ByVal pBand As cBand) As DataGridViewRow
        '****************************************************************************
        'Returns the row associated with the band in the dgvBands
        '
        'Change History
        '
        '
        '****************************************************************************
        Dim lTargetBandID As Long = pBand.ID

        For Each row As DataGridViewRow In Me.dgvBands.Rows
            If CLng(row.Cells("BandID").Value) = lTargetBandID Then
                Return row
            End If
        Next row
        Return Nothing
    End Function
#End Region
#Region " Accounting Data Grid View Code "
    ''' <summary>
    ''' Starts editing as soon as a cell is entered, so a single click is enough to type. The WBS
    ''' and name columns are always opened for editing. Planned value, actual cost and accrual
    ''' method are unlocked and opened only when the band's accounting method is Band; for any other
    ''' method they are made read-only. For example, entering BandActualCost on a Task-method band
    ''' locks the cell and starts no edit.
    ''' </summary>
    Private Sub dgvBands_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBands.CellEnter
        '****************************************************************************
        'Starts editing the cell when the cell is selected
        '
        'Change History
        '
        '
        '****************************************************************************
        If bTreeViewSelect = True Then Exit Sub
        ' Exits until bFormLoaded is set, so the band lookup below does not run against grid rows
        ' and collections that are still being filled.
        If Not bFormLoaded = True Then
            Exit Sub 'Because cell enter can get called before the form finishes initializing
        End If
        Dim row As DataGridViewRow = dgvBands.Rows(e.RowIndex)
        ' The new-row placeholder has no band behind it, so it is skipped before its BandID is
        ' read.
        If row.IsNewRow = True Then Exit Sub
        If Not row Is Nothing Then
            Dim cell As DataGridViewCell = row.Cells(e.ColumnIndex)
            Dim lBandID As Int64 = CLng(row.Cells("BandID").Value)
            ' Bands are looked up in mBands here, while CellValuePushed and btnGotoBand use
            ' mProject.Bands. A band missing from mBands gets no edit handling at all.
            Dim band As cBand = mBands.Item(lBandID)
            Dim sColumnName As String = cell.OwningColumn.Name

            If Not band Is Nothing Then
                If sColumnName = "BandWbsID" Then
                    dgvBands.BeginEdit(True)
                ElseIf sColumnName = "BandWbsName" Then
                    dgvBands.BeginEdit(True)
                ElseIf sColumnName = "BandName" Then
                    dgvBands.BeginEdit(True)
                ElseIf band.AccountingMethod = eAccountingMethod.Band Then
                    If sColumnName = "BandPlannedValue" Then
                        cell.ReadOnly = False
                        dgvBands.BeginEdit(True)
                    ElseIf sColumnName = "BandActualCost" Then
                        cell.ReadOnly = False
                        dgvBands.BeginEdit(True)
                    ElseIf sColumnName = "cboBandAccrualMethod" Then
                        cell.ReadOnly = False
                        dgvBands.BeginEdit(True)
                    End If
                Else
                    If sColumnName = "BandPlannedValue" Then
                        cell.ReadOnly = True
                    ElseIf sColumnName = "BandActualCost" Then
                        cell.ReadOnly = True
                    ElseIf sColumnName = "cboBandAccrualMethod" Then
                        cell.ReadOnly = True
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Picks alignment and colors for each band cell. Once the form is loaded, the colors follow
    ''' three states: dark blue while the cell is being edited, light blue when the column is
    ''' editable for the band, and white smoke when it is locked. Before loading, and for rows whose
    ''' band is not in mBands, neutral styles are used instead.
    ''' </summary>
    Private Sub dgvBands_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvBands.CellFormatting
        '****************************************************************************
        'Formats style for cell
        '
        'Change History
        '
        '
        '****************************************************************************
        If bFormLoaded = True Then
            Dim row As DataGridViewRow = dgvBands.Rows(e.RowIndex)
            ' The new-row placeholder keeps its default style because it has no band to look up.
            If row.IsNewRow = True Then Exit Sub
            Dim cell As DataGridViewCell = row.Cells(e.ColumnIndex)
            If cell Is Nothing Then Exit Sub
            Dim lBandID As Int64 = CLng(dgvBands.Rows(e.RowIndex).Cells("BandID").Value)
            Dim band As cBand = mBands.Item(lBandID)
            If Not band Is Nothing Then

                Dim column As DataGridViewColumn = dgvBands.Columns(e.ColumnIndex)
                If column Is Nothing Then Exit Sub
                Dim sColumnName As String = column.Name

                Select Case sColumnName
                    Case "BandPlannedValue", "BandActualCost"
                        'Num values are always right aligned
                        e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        ' The planned-value and actual-cost cells show the editable light-blue
                        ' look only for Band-method bands. This matches the unlocking rule in
                        ' dgvBands_CellEnter, so the color shows whether typing will be accepted.
                        If cell.IsInEditMode Then
                            e.CellStyle.SelectionBackColor = Color.LightBlue
                            e.CellStyle.SelectionForeColor = Color.White
                            e.CellStyle.BackColor = Color.DarkBlue
                            e.CellStyle.ForeColor = Color.White
                        ElseIf band.AccountingMethod = eAccountingMethod.Band Then
                            e.CellStyle.SelectionBackColor = Color.DarkBlue
                            e.CellStyle.SelectionForeColor = Color.White
                            e.CellStyle.BackColor = Color.LightBlue
                            e.CellStyle.ForeColor = Color.Black
                        Else
                            e.CellStyle.SelectionBackColor = Color.LightGray
                            e.CellStyle.SelectionForeColor = Color.Black
                            e.CellStyle.BackColor = Color.WhiteSmoke
                            e.CellStyle.ForeColor = Color.Black
                        End If
                    ' The accounting-method combo is always styled as editable, because changing
                    ' it is how a band switches between accounting methods.
                    Case "cboBandAccountingMethod"
                        e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        If cell.IsInEditMode Then
                            e.CellStyle.SelectionBackColor = Color.LightBlue
                            e.CellStyle.SelectionForeColor = Color.White
                            e.CellStyle.BackColor = Color.DarkBlue
                            e.CellStyle.ForeColor = Color.White
                        Else
                            e.CellStyle.SelectionBackColor = Color.DarkBlue
                            e.CellStyle.SelectionForeColor = Color.White
                            e.CellStyle.BackColor = Color.LightBlue
                            e.CellStyle.ForeColor = Color.Black
                        End If
                    ' The accrual-method combo uses the same three-way rule as the value columns:
                    ' editing, editable under the Band method, or locked.
                    Case "cboBandAccrualMethod"
                        e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        If cell.IsInEditMode Then
                            e.CellStyle.SelectionBackColor = Color.LightBlue
                            e.CellStyle.SelectionForeColor = Color.White
                            e.CellStyle.BackColor = Color.DarkBlue
                            e.CellStyle.ForeColor = Color.White
                        ElseIf band.AccountingMethod = eAccountingMethod.Band Then
                            e.CellStyle.SelectionBackColor = Color.DarkBlue
                            e.CellStyle.SelectionForeColor = Color.White
                            e.CellStyle.BackColor = Color.LightBlue
                            e.CellStyle.ForeColor = Color.Black
                        Else
                            e.CellStyle.SelectionBackColor = Color.LightGray
                            e.CellStyle.SelectionForeColor = Color.Black
                            e.CellStyle.BackColor = Color.WhiteSmoke
                            e.CellStyle.ForeColor = Color.Black
                        End If
                    Case "BandWbsID"
                        e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        If cell.IsInEditMode Then
                            e.CellStyle.SelectionBackColor = Color.LightBlue
                            e.CellStyle.SelectionForeColor = Color.White
                            e.CellStyle.BackColor = Color.DarkBlue
                            e.CellStyle.ForeColor = Color.White
                        Else
                            e.CellStyle.SelectionBackColor = Color.DarkBlue
                            e.CellStyle.SelectionForeColor = Color.White
                            e.CellStyle.BackColor = Color.LightBlue
                            e.CellStyle.ForeColor = Color.Black
                        End If
                    Case "BandWbsName", "BandName"
                        e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        If cell.IsInEditMode Then
                            e.CellStyle.SelectionBackColor = Color.LightBlue
                            e.CellStyle.SelectionForeColor = Color.White
                            e.CellStyle.BackColor = Color.DarkBlue
                            e.CellStyle.ForeColor = Color.White
                        Else
                            e.CellStyle.SelectionBackColor = Color.DarkBlue
                            e.CellStyle.SelectionForeColor = Color.White
                            e.CellStyle.BackColor = Color.LightBlue
                            e.CellStyle.ForeColor = Color.Black
                        End If
                    ' Every other column, such as the read-only earned value and accrual date,
                    ' gets centered text and the neutral locked colors.
                    Case Else
                        e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        e.CellStyle.SelectionBackColor = Color.LightGray
                        e.CellStyle.SelectionForeColor = Color.Black
                        e.CellStyle.BackColor = Color.WhiteSmoke
                        e.CellStyle.ForeColor = Color.Black
                End Select
            Else
                e.CellStyle.SelectionBackColor = Color.LightGray
                e.CellStyle.SelectionForeColor = Color.Black
                e.CellStyle.BackColor = Color.WhiteSmoke
                e.CellStyle.ForeColor = Color.Black
                e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
        Else
            ' Before the form finishes loading, no band lookup is done. Planned value and actual
            ' cost are still shown right-aligned on light blue so the grid does not flash another
            ' look once loading completes.
            If e.ColumnIndex = dgvBands.Columns("BandPlannedValue").Index _
            Or e.ColumnIndex = dgvBands.Columns("BandActualCost").Index Then
                e.CellStyle.SelectionBackColor = Color.LightGray
                e.CellStyle.SelectionForeColor = Color.Black
                e.CellStyle.BackColor = Color.LightBlue
                e.CellStyle.ForeColor = Color.Black
                e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Else
                e.CellStyle.SelectionBackColor = Color.LightGray
                e.CellStyle.SelectionForeColor = Color.Black
                e.CellStyle.BackColor = Color.WhiteSmoke
                e.CellStyle.ForeColor = Color.Black
                e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs before an edited value is committed. Setting e.Cancel keeps the cell in edit mode until
    ''' the input passes, and the message is put on the row's ErrorText so the grid shows an error
    ''' mark.
    ''' </summary>
    Private Sub dgvBands_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvBands.CellValidating
        '****************************************************************************
        'Validates entries on cell change
        '
        'Change History
        '
        '
        '****************************************************************************
        ' Validate the value of the cells
        Dim row As DataGridViewRow = dgvBands.Rows(e.RowIndex)
        If row Is Nothing Then
            Exit Sub
        ElseIf row.IsNewRow = True Then
            Exit Sub
        End If
        Dim sColumnName As String = dgvBands.Columns(e.ColumnIndex).Name

        Select Case sColumnName
            Case "BandPlannedValue"
                ' IsNumeric rejects letters and an empty string, so clearing a planned value is
                ' refused as well as typing text into it.
                If Not IsNumeric(e.FormattedValue) Then
                    dgvBands.Rows(e.RowIndex).ErrorText = _
                    "Planned Value must be numeric"
                    e.Cancel = True
                End If
            Case "BandActualCost"
                If Not IsNumeric(e.FormattedValue) Then
                    dgvBands.Rows(e.RowIndex).ErrorText = _
                    "Actual Cost must be numeric"
                    e.Cancel = True
                End If
            Case "BandName"
                ' Only a completely empty name is refused. A name made only of spaces is not equal
                ' to "" and is accepted.
                If CStr(e.FormattedValue) = "" Then
                    dgvBands.Rows(e.RowIndex).ErrorText = _
                    "Band Name cannot be blank"
                    e.Cancel = True
                End If
        End Select

    End Sub
    ''' <summary>
    ''' The grid raises this in virtual mode when an edited value must be stored. It writes
    ''' accounting-method and accrual-method choices onto the band found in mProject.Bands. Planned
    ''' value, actual cost and name are not stored here.
    ''' </summary>
    Private Sub dgvBands_CellValuePushed(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgvBands.CellValuePushed
        '****************************************************************************
        'Pushes the value to the data source
        '
        'Change History
        '
        '
        '****************************************************************************
        Dim row As DataGridViewRow = dgvBands.Rows(e.RowIndex)
        If Not row Is Nothing Then
            Dim lBandID As Int64 = CLng(row.Cells("BandID").Value)
            Dim band As cBand = mProject.Bands.Item(lBandID)
            If Not band Is Nothing Then
                Dim column As DataGridViewColumn = dgvBands.Columns(e.ColumnIndex)
                If Not column Is Nothing Then
                    Dim sColumnName As String = column.Name
                    Select Case sColumnName
                        Case "cboBandAccountingMethod"
                            Dim strValue As String = CType(e.Value, String)
                            ' The combo's display text decides the method: "By Activity" maps to
                            ' Task, and any other text is treated as a request for the Band
                            ' method.
                            If strValue = "By Activity" Then
                                band.AccountingMethod = eAccountingMethod.Task
                            Else
                                'Changing the Accounting Method of the Band will change all subbands
                                Dim rBand As MsgBoxResult
                                ' A band with sub-bands needs the user's Yes before switching to
                                ' Band. With no sub-bands, Yes is assumed. If the user answers No,
                                ' the band keeps its previous method.
                                If band.SubBands.Count > 0 Then
                                    rBand = MsgBox("Caution: Changing the Accounting Method to 'By Bands'" & vbCrLf & "Will also change all of the sub-bands to 'By Bands'" & vbCrLf & "Do you want to make this change?" _
                                    , MsgBoxStyle.Information + MsgBoxStyle.YesNo)
                                Else
                                    rBand = MsgBoxResult.Yes
                                End If
                                If rBand = MsgBoxResult.Yes Then band.AccountingMethod = eAccountingMethod.Band
                            End If
                        Case "cboBandAccrualMethod"
                            ' The accrual value is applied only when the combo pushes a boxed
                            ' Integer. Any other value type is ignored and the band's accrual
                            ' method stays as it was.
                            If TypeOf (e.Value) Is Integer Then
                                Dim iValue As Integer = CType(e.Value, Integer)
                                band.AccrualMethod = CType(iValue, eAccrualMethod)
                            End If
                    End Select
                    ' The row is repainted whatever happened above, so CellFormatting recolors the
                    ' value cells against the band's possibly changed accounting method.
                    dgvBands.InvalidateRow(row.Index)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Having a handler stops the grid from showing its default error dialog when a cell value
    ''' cannot be converted, for example an enum value in a combo cell.
    ''' </summary>
    Private Sub dgvBands_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvBands.DataError
        ' Don't show the error. Instead, use cellvaluepushed to intercept enum errors and underlying form fields
    End Sub
    ''' <summary>
    ''' Builds a copy of the cell's style with white on dark blue and bold Arial 10, then merges it
    ''' into e.CellStyle with ApplyStyle, so the editing control looks different from cells that are
    ''' not being edited. A new Font is created on each call.
    ''' </summary>
    Private Sub dgvBands_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvBands.EditingControlShowing
        ' Use the cellstyle to determine font and color
        Dim dataGridView As DataGridViewCell = dgvBands.CurrentCell
        Dim newStyle As New DataGridViewCellStyle(e.CellStyle)
        Dim newFont As Font
        If dataGridView.ColumnIndex = dgvBands.Columns("cboBandAccountingMethod").Index Then
            newFont = New Font("Arial", 10, FontStyle.Bold)
        Else
            newFont = New Font("Arial", 10, FontStyle.Bold)
        End If
        newStyle.SelectionBackColor = Color.DarkBlue
        newStyle.SelectionForeColor = Color.White
        newStyle.BackColor = Color.DarkBlue
        newStyle.ForeColor = Color.White
        newStyle.Font = newFont

        e.CellStyle.ApplyStyle(newStyle)

    End Sub
    ''' <summary>
    ''' Mirrors the grid's current row into the tree view by selecting the node whose band has the
    ''' same ID. The bSelectionChanged flag blocks re-entry while the tree is being updated, and
    ''' btnGotoBand_Click also checks it. Rows whose BandID is DBNull, or whose ID is 0 or less, are
    ''' ignored.
    ''' </summary>
    Private Sub dgvBands_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvBands.SelectionChanged
        '****************************************************************************
        'Expands the treeview to the band and highlights the selected band
        '
        'Change History
        '
        '
        '****************************************************************************
        If bSelectionChanged = True Then Exit Sub
        bSelectionChanged = True
        Dim row As DataGridViewRow = dgvBands.CurrentRow
        If Not row Is Nothing Then
            Dim cell As DataGridViewCell = row.Cells("BandID")
            If Not cell Is Nothing Then
                If Not IsDBNull(cell.Value) Then
                    Dim lBandID As Long = CLng(cell.Value)
                    If lBandID > 0 Then
                        SelectBandInTreeview(lBandID)
                    End If
                End If
            End If
        End If
        ' The flag is cleared only on this path. An exception in SelectBandInTreeview would leave
        ' it set, and this handler would then keep exiting early.
        bSelectionChanged = False
    End Sub
    ''' <summary>
    ''' Searches the top-level nodes in order. Each node's own band is checked before its subtree is
    ''' searched with CheckChildNodesForBand, and the search stops at the first match. Nodes whose
    ''' Tag is not a cBand are skipped together with all of their children.
    ''' </summary>
    Private Sub SelectBandInTreeview(ByVal pBandID As Long)
        For Each node As TreeNode In tvwBands.Nodes
            If TypeOf (node.Tag) Is cBand Then
                Dim band As cBand = CType(node.Tag, cBand)
                If Not band Is Nothing Then
                    If band.ID = pBandID Then
                        ' HideSelection is turned off so the chosen node stays highlighted even
                        ' though focus remains on the grid.
                        tvwBands.HideSelection = False
                        tvwBands.SelectedNode = node
                        tvwBands.Refresh()
                        Exit For
                    ElseIf CheckChildNodesForBand(node, pBandID) Then
                        Exit For
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Depth-first recursive search of pNode's descendants for the band with pBandID. On a match it
    ''' selects and shows that node and returns True, so every caller up the chain stops searching.
    ''' It returns False when nothing in the subtree matches.
    ''' </summary>
    Private Function CheckChildNodesForBand(ByVal pNode As TreeNode, ByVal pBandID As Long) As Boolean
        For Each node As TreeNode In pNode.Nodes
            If TypeOf (node.Tag) Is cBand Then
                Dim band As cBand = CType(node.Tag, cBand)
                If Not band Is Nothing Then
                    If band.ID = pBandID Then
                        tvwBands.HideSelection = False
                        tvwBands.SelectedNode = node
                        tvwBands.Refresh()
                        Return True
                    ElseIf CheckChildNodesForBand(node, pBandID) = True Then
                        Return True
                    End If
                End If
            End If
        Next
        Return False
    End Function
#End Region
    ''' <summary>
    ''' Sends the chosen band to mProject.ProjChart.GotoBand. A band selected in the tree view takes
    ''' priority. Only when the tree gives no band does it fall back to the first selected row in
    ''' dgvBands, and it does nothing while a grid-to-tree synchronization is in progress.
    ''' </summary>
    Private Sub btnGotoBand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGotoBand.Click
        'If the treeview has focus activate the band in the treeview
        Dim band As cBand = Nothing
        Dim treenode As TreeNode = Me.tvwBands.SelectedNode
        If treenode IsNot Nothing Then
            If TypeOf (treenode.Tag) Is cBand Then
                band = CType(treenode.Tag, cBand)
                If band IsNot Nothing Then mProject.ProjChart.GotoBand(band)
            End If
        End If
        If band Is Nothing Then 'If the datagridview has focus activate the band
            If bSelectionChanged = True Then Exit Sub
            ' SelectedRows holds only rows that are selected as whole rows. When just a single
            ' cell is selected the collection is empty and nothing happens.
            Dim rows As DataGridViewSelectedRowCollection = Me.dgvBands.SelectedRows
            If rows IsNot Nothing Then
                If rows.Count > 0 Then
                    Dim row As DataGridViewRow = rows.Item(0)
                    If row IsNot Nothing Then
                        Dim bandID As DataGridViewCell
                        bandID = row.Cells("BandID")
                        If bandID IsNot Nothing Then
                            ' CType turns an empty BandID cell into 0, which the check below
                            ' rejects, so the placeholder row never produces a band lookup.
                            Dim lBandID As Int64 = CType(bandID.Value, Int64)
                            If lBandID > 0 Then
                                band = mProject.Bands.Item(lBandID)
                                If band IsNot Nothing Then mProject.ProjChart.GotoBand(band)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts the task grid's planned-value and actual-cost cells into edit mode as soon as they are
    ''' entered. It uses the same bTreeViewSelect and bFormLoaded guards as the band grid. All other
    ''' task columns are left alone.
    ''' </summary>
    Private Sub dgvTasks_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.CellEnter
        '****************************************************************************
        'Entry Procedure for the task cell
        '
        'Change History
        '
        '
        '****************************************************************************
        If bTreeViewSelect = True Then Exit Sub
        'make sure form is completely loaded before cell formatting runs
        If Not bFormLoaded = True Then
            Exit Sub 'Because cell enter can get called before the form finishes initializing
        End If
        Dim row As DataGridViewRow = dgvTasks.Rows(e.RowIndex)
        If Not row Is Nothing Then
            Dim cell As DataGridViewCell = row.Cells(e.ColumnIndex)
            Dim sColumnName As String = cell.OwningColumn.Name
            If sColumnName = "PlannedValue" Then
                dgvTasks.BeginEdit(True)
            ElseIf sColumnName = "ActualCost" Then
                dgvTasks.BeginEdit(True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Marks the two editable task columns, planned value and actual cost, with right alignment on
    ''' light blue. All other columns are shown centered in dark gray on white smoke, so they read
    ''' as not editable. Unlike the band grid, the choice depends only on the column and not on the
    ''' row's data.
    ''' </summary>
    Private Sub dgvTasks_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvTasks.CellFormatting
        '****************************************************************************
        'Formating Procedure for the task level cells
        '
        'Change History
        '
        '
        '****************************************************************************

        'Align numbers to the right. Set appearance to indicate designated cells.
        If e.ColumnIndex = dgvTasks.Columns("PlannedValue").Index _
        Or e.ColumnIndex = dgvTasks.Columns("ActualCost").Index Then
            e.CellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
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
    ''' Replaces the editing style with a copy of the current one that uses white bold Arial 12 on
    ''' dark blue. This makes the cell being edited stand out against the light-blue editable cells.
    ''' </summary>
    Private Sub dgvTasks_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvTasks.EditingControlShowing
        '****************************************************************************
        'Procedure to create some order in the appearance of cells that are active for editing
        '
        'Change History
        '
        '
        '****************************************************************************
        Dim style As New DataGridViewCellStyle(e.CellStyle)
        style.BackColor = Color.DarkBlue
        style.ForeColor = Color.White
        Dim tmpfont As New System.Drawing.Font("Arial", 12, FontStyle.Bold)
        style.Font = tmpfont
        e.CellStyle = style
    End Sub
    ''' <summary>
    ''' Keeps the task grid's planned-value and actual-cost cells in edit mode until IsNumeric
    ''' accepts their text. An empty entry is rejected too. Other columns pass without checks.
    ''' </summary>
    Private Sub dgvTasks_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvTasks.CellValidating
        '****************************************************************************
        'Validation Procedure that pops up an error message
        '
        'Change History
        '
        '
        '****************************************************************************
        'Make sure that the entries in the cells are numeric.
        If dgvTasks.Columns(e.ColumnIndex).Name = "PlannedValue" Then
            If Not IsNumeric(e.FormattedValue) Then
                dgvTasks.Rows(e.RowIndex).ErrorText = "Planned Value must be numeric"
                e.Cancel = True
            End If
        ElseIf dgvTasks.Columns(e.ColumnIndex).Name = "ActualCost" Then
            If Not IsNumeric(e.FormattedValue) Then
                dgvTasks.Rows(e.RowIndex).ErrorText = "Actual Cost must be numeric"
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Expands every node at every level of the band tree.
    ''' </summary>
    Private Sub ExpandAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmuTvwBandsExpandAll.Click
        '****************************************************************************
        'Fully expands the treeview
        '
        'Change History
        '
        '
        '****************************************************************************
        Me.tvwBands.ExpandAll()
    End Sub
    ''' <summary>
    ''' Collapses every node of the band tree, leaving only the top-level nodes visible.
    ''' </summary>
    Private Sub HideAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvwBandsCollapseAll.Click
        '****************************************************************************
        'Fully collapses the treeview
        '
        'Change History
        '
        '
        '****************************************************************************
        Me.tvwBands.CollapseAll()
    End Sub
    ''' <summary>
    ''' Switches the form's TopMost setting and swaps the pushpin image, so the button shows whether
    ''' the form currently stays on top of other windows.
    ''' </summary>
    Private Sub btnTopmost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTopmost.Click
        '****************************************************************************
        'Toggles the forms appearance on top of other forms
        '
        'Change History
        '
        '
        '****************************************************************************
        If TopMost Then
            TopMost = False
            btnTopmost.Image = My.Resources.PushpinHS1
        Else
            TopMost = True
            btnTopmost.Image = My.Resources.PushpinHS2
        End If
    End Sub

End Class
