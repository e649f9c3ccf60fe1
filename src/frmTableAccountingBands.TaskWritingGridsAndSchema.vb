' Exports tasks as comma-separated rows, saves the cost-accounting schema as an XSD file, and
' handles editing and navigation in the form's task and band grids. WriteTaskHeader writes 47
' column names, and WriteTasks writes one 47-field row per task, calling WriteLinkInfo for each
' predecessor or successor when link info is checked. Cell edits in either grid are pushed into
' the cTask or cBand named by the edited row's ID cell, and UpdateDataGridBand then refreshes that
' band row's derived cells. Tree selection drives grid selection through the shared flags
' bSelectionChanged and bTreeViewSelect, which stop the grid RowEnter handlers from toggling the
' goto buttons while it runs.
Imports Dalrelia.DalreliaGeneral
Imports System.Xml
Imports System.IO

Partial Public Class frmTableAccountingBands
    Inherits System.Windows.Forms.Form

#Region "Save Data"

    ''' <summary>
    ''' Writes one comma-separated line per task in pTasks.TaskList, 47 fields each, and ends each
    ''' line with WriteLine on the last search-code field. The checkbox is read once before the
    ''' loop, so link info is either on or off for every task in the call. The caller owns pStream,
    ''' which is neither flushed nor closed here.
    ''' </summary>
    Public Sub WriteTasks(pTasks As colTasks, pStream As StreamWriter, _
                           Optional pRow As Integer = 1)

        Dim lIncludeLinks As Boolean = Me.chkIncludeLinkInfo.Checked
        Dim lRow As Integer = pRow + 1
        For Each lTask As cTask In pTasks.TaskList
            Dim lT As cTask = lTask
            ' The ID is written twice to fill both the # and UniqueID columns, and the name is
            ' wrapped in double quotes so that commas inside it stay in one field.
            pStream.Write(lT.ID & "," & lT.ID & ",""" & lT.Name & """,")
            pStream.Write(lT.ActivityID & ",")
            ' Summary tasks get two blank fields in place of the band and row IDs, so the column
            ' count is unchanged. Every other task must have both Band and ChartRow set, or this
            ' line throws.
            If Not lT.Summary Then
                pStream.Write(lT.Band.ID & "," & lT.ChartRow.ID & ",")
            Else ' -- Summary Bands
                pStream.Write(" , ,")
            End If
            pStream.Write(DateToText(lT.Start) & "," & DateToText(lT.Finish) & ",")
            pStream.Write(Format(lT.WorkDurationDays, "0.0") & ",")
            ' Only SpanTime is labelled Cal Span, and every other duration type is written as Work
            ' Span.
            If lT.DurationType = eDurationType.SpanTime Then
                pStream.Write("Cal Span,")
            Else
                pStream.Write("Work Span,")
            End If
            pStream.Write(Format(lT.WorkDurationActualDays, "0.0") & ",")
            pStream.Write(Format(lT.WorkDurationRemainingDays, "0.0") & ",")
            pStream.Write(DateToText(lT.ActualStart) & "," & DateToText(lT.ActualFinish) & ",")
            pStream.Write(DateToText(lT.EarlyStart) & "," & DateToText(lT.EarlyFinish) & ",")
            pStream.Write(DateToText(lT.LateStart) & "," & DateToText(lT.LateFinish) & ",")
            pStream.Write(DateToText(lT.ReportedStart) & "," & DateToText(lT.ReportedFinish) & ",")
            pStream.Write(DateToText(lT.Modified) & ",")
            If lT.Critical Then
                pStream.Write("Yes,")
            Else
                pStream.Write("No,")
            End If
            ' A TotalSlack of Single.MaxValue is written as 0.0 rather than as the huge raw
            ' number. Any other slack uses one decimal, so 3 prints as 3.0.
            If lT.TotalSlack = Single.MaxValue Then
                pStream.Write("0.0,")
            Else
                pStream.Write(Format(lT.TotalSlack, "0.0") & ",")
            End If
            If lT.Constrained Then
                pStream.Write("Yes,")
            Else
                pStream.Write("No,")
            End If
            ' Maps the numeric ConstraintID to its abbreviation, and any value outside 0 to 7
            ' leaves a blank field.
            Select Case lT.ConstraintID
                Case 1
                    pStream.Write("ALAP,")
                Case 0
                    pStream.Write("ASAP,")
                Case 6
                    pStream.Write("FNET,")
                Case 7
                    pStream.Write("FNLT,")
                Case 3
                    pStream.Write("MFO,")
                Case 2
                    pStream.Write("MSO,")
                Case 4
                    pStream.Write("SNET,")
                Case 5
                    pStream.Write("SNLT,")
                Case Else
                    pStream.Write(" ,")
            End Select
            If lT.Milestone Then
                pStream.Write("Yes,")
            Else
                pStream.Write("No,")
            End If
            If lT.Summary Then
                pStream.Write("Yes,")
            Else
                pStream.Write("No,")
            End If
            ' All predecessor IDs go into one quoted field, separated by commas, and the closing
            ' quote follows the last ID. For example, IDs 12 and 15 with link info off give
            ' "12,15". A task with no predecessors writes only the comma, which is an empty field.
            If lT.Predecessors.Count > 0 Then
                Dim lCounter As Integer = 0
                Dim lCount As Integer = lT.Predecessors.Count
                pStream.Write((Chr(34)))
                For Each lPred As cTask In lT.Predecessors.TaskList
                    Dim lP As cTask = lPred
                    pStream.Write(lP.ID)
                    ' With link info on, the relationship type and any lag are appended straight
                    ' after the ID with no separator.
                    If lIncludeLinks Then WriteLinkInfo(pStream:=pStream, pPred:=lP, pSucc:=lT)
                    lCounter = lCounter + 1
                    If lCounter = lCount Then
                        pStream.Write((Chr(34)) & ",")
                    Else
                        pStream.Write(",")
                    End If
                Next
            Else
                pStream.Write(",")
            End If
            ' The successor field has the same layout as the predecessor field. Here the current
            ' task is passed as the predecessor, so WriteLinkInfo searches this task's own
            ' relationships.
            If lT.Successors.Count > 0 Then
                Dim lCounter As Integer = 0
                Dim lCount As Integer = lT.Successors.Count
                pStream.Write((Chr(34)))
                For Each lSuccessor As cTask In lT.Successors.TaskList
                    Dim lS As cTask = lSuccessor
                    pStream.Write(lS.ID)
                    If lIncludeLinks Then WriteLinkInfo(pStream:=pStream, pPred:=lT, pSucc:=lS)
                    lCounter = lCounter + 1
                    If lCounter = lCount Then
                        pStream.Write((Chr(34)) & ",")
                    Else
                        pStream.Write(",")
                    End If
                Next
            Else
                pStream.Write(",")
            End If
            If lT.ImpactedTask Then
                pStream.Write("Yes,")
            Else
                pStream.Write("No,")
            End If
            If lT.UserRestricted Then
                pStream.Write("Yes,")
            Else
                pStream.Write("No,")
            End If
            If lT.Frozen Then
                pStream.Write("Yes,")
            Else
                pStream.Write("No,")
            End If
            ' Properties and, further down, the calendar are written through ToString inside
            ' quotes, so the text depends on those types.
            pStream.Write((Chr(34)) & lT.Properties.ToString & (Chr(34)) & ",")
            ' Resource IDs are listed in one quoted field in the same way as predecessors, but
            ' without link details.
            If lT.ResourceAssignments.Count > 0 Then
                Dim lCounter As Integer = 0
                Dim lResCount As Integer = lT.ResourceAssignments.Count
                pStream.Write((Chr(34)))
                For Each lResA As cResourceAssignment In lT.ResourceAssignments.ResourceAssignmentList
                    Dim lResourceAssignment As cResourceAssignment = lResA
                    pStream.Write(lResourceAssignment.Resource.ID)
                    lCounter = lCounter + 1
                    If lCounter = lResCount Then
                        pStream.Write((Chr(34)) & ",")
                    Else
                        pStream.Write(",")
                    End If
                Next
            Else
                pStream.Write(",")
            End If
            pStream.Write((Chr(34)) & lT.TaskCalendar.ToString & (Chr(34)) & ",")
            ' The outline level is the band's MspOutlineLevel plus one, so a band at level 0
            ' writes 1. Summary tasks also read their band here.
            pStream.Write(lT.Band.MspOutlineLevel + 1 & ",")
            pStream.Write(lT.MspOutlineNumber & ",")
            pStream.Write(lT.PlannedTaskValue & ",")
            pStream.Write(lT.EarnedTaskValue & ",")
            pStream.Write(lT.ActualTaskCost & ",")
            pStream.Write(lT.AccrualMethodName & ",")
            ' A missing search code writes an empty field, which keeps the later columns aligned.
            If lT.TaskSearchCode1 Is Nothing = False Then
                pStream.Write(lT.TaskSearchCode1.Value & ",")
            Else
                pStream.Write(",")
            End If
            If lT.TaskSearchCode2 Is Nothing = False Then
                pStream.Write(lT.TaskSearchCode2.Value & ",")
            Else
                pStream.Write(",")
            End If
            If lT.TaskSearchCode3 Is Nothing = False Then
                pStream.Write(lT.TaskSearchCode3.Value & ",")
            Else
                pStream.Write(",")
            End If
            If lT.TaskSearchCode4 Is Nothing = False Then
                pStream.Write(lT.TaskSearchCode4.Value & ",")
            Else
                pStream.Write(",")
            End If
            If lT.TaskSearchCode5 Is Nothing = False Then
                pStream.Write(lT.TaskSearchCode5.Value & ",")
            Else
                pStream.Write(",")
            End If
            ' Code6 is the last column, so WriteLine ends the row here. When Code6 is missing, a
            ' single space is written instead of an empty field.
            If lT.TaskSearchCode6 Is Nothing = False Then
                pStream.WriteLine(lT.TaskSearchCode6.Value)
            Else
                pStream.WriteLine((Chr(32)))
            End If
            lT = Nothing
            lRow = lRow + 1
        Next


    End Sub

    ''' <summary>
    ''' Finds the first relationship in pPred's list whose successor and predecessor IDs both match
    ''' the two tasks. It writes that relationship's type name and, for a nonzero lag, the signed
    ''' lag with a day or days unit. If no relationship matches, nothing is written.
    ''' </summary>
    Public Sub WriteLinkInfo(pStream As StreamWriter, pPred As cTask, pSucc As cTask)

        For Each lRel As cRelationship In pPred.TaskRelationships.RelationsList
            Dim lR As cRelationship = lRel
            If lR.Successor.ID = pSucc.ID Then
                If lR.Predecessor.ID = pPred.ID Then
                    pStream.Write(lR.RelationShipTypeName)
                    ' The +0 format gives positive lags an explicit plus sign, and negative lags
                    ' keep their own minus sign under the 0 format. Only lags above 1 or below -1
                    ' take the plural, so 1 gives "+1 day", 3 gives "+3 days" and -2 gives "-2
                    ' days". A zero lag adds nothing after the type name.
                    If lR.LagDays > 0 Then
                        If lR.LagDays > 1 Then
                            pStream.Write(Format(lRel.LagDays, "+0") & " days")
                        Else
                            pStream.Write(Format(lRel.LagDays, "+0") & " day")
                        End If
                    ElseIf lR.LagDays < 0 Then
                        If lR.LagDays < -1 Then
                            pStream.Write(Format(lRel.LagDays, "0") & " days")
                        Else
                            pStream.Write(Format(lRel.LagDays, "0") & " day")
                        End If
                    End If
                    ' The loop stops at the first match, so a link repeated between the same two
                    ' tasks is written only once.
                    Exit For
                End If
            End If
            lR = Nothing
        Next

    End Sub

    ''' <summary>
    ''' Writes the single header line, which has 47 names, one for each field WriteTasks writes per
    ''' row.
    ''' </summary>
    Public Sub WriteTaskHeader(pStream As System.IO.StreamWriter)

        With pStream
            .Write("#,UniqueID,Name,ActivityID,BandID,RowID,Start,Finish,DurationDays,DurationType,")
            .Write("DurationComplete,DurationRemaining,UpdatedStart,UpdatedFinish,EarlyStart,EarlyFinish,")
            .Write("LateStart,LateFinish,ActualStart,ActualFinish,Modified,Critical,TotalFloat,Constrained,ConstraintType,")
            .Write("Milestone,Summary,Unique_ID_Predecessors,Unique_ID_Successors,Impacted,Restricted,Frozen,Class,ResourceID,CalendarID,OutlineLevel,OutlineNumber,")
            .WriteLine("PlannedValue,EarnedValue,ActualCost,AccrualMethod,Code1,Code2,Code3,Code4,Code5,Code6")
        End With

    End Sub

#End Region

#Region " Grid Routines "

    ''' <summary>
    ''' Copies a numeric edit in the PlannedValue or ActualCost column into the task named by the
    ''' row's TaskID cell. Non-numeric text, edits in other columns and rows whose TaskID is zero or
    ''' less leave the task unchanged. For example, typing 1500 under PlannedValue on the row with
    ''' TaskID 42 sets task 42's PlannedTaskValue to 1500.
    ''' </summary>
    Private Sub dgvTasks_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.CellEndEdit

        Dim lDGV As System.Windows.Forms.DataGridView = CType(sender, System.Windows.Forms.DataGridView)
        Dim lColumn As Integer = e.ColumnIndex
        Dim lRow As Integer = e.RowIndex

        If lDGV.CurrentCell Is Nothing = False Then
            Dim lCell As DataGridViewCell = lDGV.CurrentCell
            If IsNumeric(lCell.Value) Then
                Dim lValue As Single = CSng(lCell.Value)

                Dim lRowView As System.Windows.Forms.DataGridViewRow = lDGV.CurrentRow
                If lRowView Is Nothing = False Then
                    Dim lIDCell As DataGridViewCell = lRowView.Cells("TaskID")
                    If lIDCell Is Nothing = False Then
                        Dim lTaskID As Long = CLng(lIDCell.Value)
                        If lTaskID > 0 Then
                            Dim lTask As cTask = mProject.Tasks.Item(lTaskID)
                            If lTask Is Nothing = False Then
                                If lCell.OwningColumn.Name = "PlannedValue" Then
                                    lTask.PlannedTaskValue = lValue
                                ElseIf lCell.OwningColumn.Name = "ActualCost" Then
                                    lTask.ActualTaskCost = lValue
                                End If
                            End If
                        End If
                    End If
                End If

            End If
        End If

        ' The row's error text is cleared whether or not the edit reached a task.
        dgvTasks.Rows(e.RowIndex).ErrorText = ""

    End Sub

    Private Sub dgvTasks_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgvTasks.ColumnWidthChanged
        If bFormLoaded = False Then Exit Sub

    End Sub

    ''' <summary>
    ''' Decides which band cells may be edited. The new-row placeholder never can be, and the name,
    ''' WBS ID, WBS name and accounting method always can. Planned value, actual cost and accrual
    ''' method are locked when the band's accounting method is Task, and any other column is
    ''' refused. If BandID is zero or less, or the band is not in mBands, the edit goes ahead.
    ''' </summary>
    Private Sub dgvBands_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvBands.CellBeginEdit

        Dim lDGV As System.Windows.Forms.DataGridView = CType(sender, System.Windows.Forms.DataGridView)
        Dim lColumn As Integer = e.ColumnIndex
        Dim lRow As Integer = e.RowIndex

        If lDGV.CurrentCell Is Nothing = False Then
            Dim lRowView As System.Windows.Forms.DataGridViewRow = lDGV.Rows(lRow)
            If lRowView Is Nothing = False Then
                If lRowView.IsNewRow Then
                    e.Cancel = True
                Else
                    Dim lCell As DataGridViewCell = lRowView.Cells(lColumn)
                    Dim lBandIDCell As DataGridViewCell = lRowView.Cells("BandID")
                    If lBandIDCell Is Nothing = False Then
                        Dim lBandUID As Long = CLng(lBandIDCell.Value)
                        If lBandUID > 0 Then
                            Dim lBand As cBand = mBands.Item(lBandUID)
                            If lBand Is Nothing = False Then
                                Select Case lCell.OwningColumn.Name
                                    Case "BandPlannedValue"
                                        If lBand.AccountingMethod = eAccountingMethod.Task Then
                                            e.Cancel = True
                                        End If
                                    Case "BandActualCost"
                                        If lBand.AccountingMethod = eAccountingMethod.Task Then
                                            e.Cancel = True
                                        End If
                                    ' These empty cases do nothing, which leaves e.Cancel false so
                                    ' the columns stay editable.
                                    Case "cboBandAccountingMethod"
                                    Case "cboBandAccrualMethod"
                                        If lBand.AccountingMethod = eAccountingMethod.Task Then
                                            e.Cancel = True
                                        End If
                                    Case "BandName"
                                    Case "BandWbsID"
                                    Case "BandWbsName"

                                    Case Else
                                        e.Cancel = True
                                End Select
                            End If
                        End If
                    End If
                End If
            End If
        End If

        dgvBands.Rows(e.RowIndex).ErrorText = ""

    End Sub

    ''' <summary>
    ''' Entering a band row enables only the band goto button. The handler is skipped during load
    ''' and while tvwBands_AfterSelect moves the selection, so a tree click does not change the
    ''' buttons.
    ''' </summary>
    Private Sub dgvBands_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBands.RowEnter
        If bFormLoaded = False Then Exit Sub
        If bTreeViewSelect = True Then Exit Sub
        btnGotoBand.Enabled = True
        btnGotoActivity.Enabled = False
    End Sub

    ''' <summary>
    ''' Works like dgvBands_RowEnter: entering a task row enables only the activity goto button.
    ''' </summary>
    Private Sub dgvTasks_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTasks.RowEnter
        If bFormLoaded = False Then Exit Sub
        If bTreeViewSelect = True Then Exit Sub
        btnGotoActivity.Enabled = True
        btnGotoBand.Enabled = False
    End Sub

    ''' <summary>
    ''' A cTask already cached in the button's Tag takes priority, and while one is there the grid
    ''' selection is not read. Otherwise the first cell of the first selected row is read as a task
    ''' ID and looked up in mTasks. The task found is cached in Tag before the chart moves to it.
    ''' </summary>
    Private Sub btnGotoActivity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGotoActivity.Click

        If TypeOf btnGotoActivity.Tag Is cTask Then
            Dim lTask As cTask = CType(btnGotoActivity.Tag, cTask)
            mProject.ProjChart.GoToActivity(lTask)
        Else

            If dgvTasks.SelectedRows.Count > 0 Then
                Dim lRow As System.Windows.Forms.DataGridViewRow = dgvTasks.SelectedRows(0)
                If lRow Is Nothing = False Then
                    Dim lCell As DataGridViewCell = lRow.Cells(0)
                    ' A DBNull ID, as on the grid's new row, means there is no task to go to.
                    If TypeOf lCell.Value Is System.DBNull Then
                        Exit Sub
                    End If
                    Dim lTaskID As Long = CLng(lCell.Value)
                    Dim lTask As cTask = mTasks.Item(lTaskID)
                    If lTask Is Nothing = False Then
                        btnGotoActivity.Tag = lTask
                        mProject.ProjChart.GoToActivity(lTask)
                    End If
                End If
            End If
        End If

    End Sub

#End Region

#Region "Schema"


    ''' <summary>
    ''' Builds a default folder and file name for the schema and passes them to SaveXMLSchema, where
    ''' the user can confirm or change both.
    ''' </summary>
    Private Sub btnSaveSchema_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveSchema.Click

        ' Project names shorter than 5 characters use the fixed name DalreliaAccounting.xsd. Longer
        ' ones use a name derived from the project plus "_Accounting.xsd".
        Dim lProjName As String = mProject.Name
        Dim lJustProjectName As Integer = lProjName.Length
        Dim lFileName As String
        If lJustProjectName < 5 Then
            lFileName = "DalreliaAccounting.xsd"
        Else
            lFileName = GetFileNameFromProjectName(mProject) & "_Accounting.xsd"
        End If
        Dim lPath As String
        Dim lFullFileName As String
        ' The last project folder used is preferred. Otherwise the default project path is used;
        ' when that setting is empty, it is built from the user's documents folder plus the
        ' default directory setting and saved back to settings.
        If My.Settings.DalreLiaProjectLastFilePath = "" = False Then
            lPath = My.Settings.DalreLiaProjectLastFilePath
            lFullFileName = lPath & "\" & lFileName
        Else
            If My.Settings.DalreliaProjectDefaultPath = "" Then
                lPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & My.Settings.DalreliaProjectDefaultDirectory
                My.Settings.DalreliaProjectDefaultPath = lPath
            End If
            lPath = My.Settings.DalreliaProjectDefaultPath
            lFullFileName = lPath & "\" & lFileName
        End If
        SaveXMLSchema(mProject, lPath, lFileName)

    End Sub

    ''' <summary>
    ''' Makes sure pPath exists, then opens the save dialog preset to that folder and file name. On
    ''' OK it writes DsCostAccounting's schema to the chosen file as indented UTF-8 XML, and
    ''' cancelling writes nothing.
    ''' </summary>
    Public Sub SaveXMLSchema(pProject As cDalreliaProject, pPath As String, pFileName As String)

        Dim lFS As FileStream = Nothing
        Dim lXtr As XmlTextWriter = Nothing

        ' The directory is checked again after the create call, so a failed create is reported and
        ' the save stops before the dialog opens.
        If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
            My.Computer.FileSystem.CreateDirectory(pPath)
            If My.Computer.FileSystem.DirectoryExists(pPath) = False Then
                MsgBox("Unable to Create Directory:" & vbCrLf & pPath, MsgBoxStyle.Information)
                Exit Sub
            End If
        End If

        SaveXMLFileDialog.InitialDirectory = pPath
        SaveXMLFileDialog.DefaultExt = "xsd"
        SaveXMLFileDialog.FileName = pFileName
        SaveXMLFileDialog.Filter = My.Settings.DalreliaXmlSchemaFilters

        Dim lResult As DialogResult = SaveXMLFileDialog.ShowDialog()

        If lResult = Windows.Forms.DialogResult.OK Then

            Dim lFileSpec As String = SaveXMLFileDialog.FileName
            ' XMLFileInfo is set from the chosen path before the file is created, so it holds that
            ' path even if the write fails.
            XMLFileInfo = My.Computer.FileSystem.GetFileInfo(lFileSpec)

            Try

                lFS = File.Create(lFileSpec)
                lXtr = New XmlTextWriter(lFS, System.Text.Encoding.UTF8)

                lXtr.Formatting = Formatting.Indented
                lXtr.Indentation = 4
                lXtr.QuoteChar = ControlChars.Quote

                ' WriteStartDocument(True) writes the XML declaration with standalone set to yes.
                lXtr.WriteStartDocument(True)

                DsCostAccounting.WriteXmlSchema(lXtr)

                lXtr.WriteEndDocument()

            Catch ex As Exception
                ' A failure while creating or writing the file is shown with the full exception
                ' text rather than rethrown. Finally then closes the writer and the stream whether
                ' or not the write succeeded.
                MessageBox.Show(ex.ToString())
            Finally
                If lXtr Is Nothing = False Then lXtr.Close()
                If lFS Is Nothing = False Then lFS.Close()
            End Try

        End If


    End Sub

#End Region

#Region "Tree View Selection"

    ''' <summary>
    ''' bSelectionChanged makes the handler ignore re-entry while it runs. bTreeViewSelect stays
    ''' true during SelectBandInGridView so that the grid RowEnter handlers skip their button
    ''' changes. Both flags are reset after the Try block, so they are cleared even when an error is
    ''' shown. Only nodes tagged with a cBand cause a grid selection.
    ''' </summary>
    Private Sub tvwBands_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwBands.AfterSelect
        If bSelectionChanged Then Exit Sub
        bSelectionChanged = True
        Try
            Dim lNode As System.Windows.Forms.TreeNode = tvwBands.SelectedNode
            If lNode Is Nothing = False Then
                If TypeOf lNode.Tag Is cBand Then
                    Dim lBand As cBand = DirectCast(lNode.Tag, cBand)
                    If lBand Is Nothing = False Then
                        bTreeViewSelect = True
                        SelectBandInGridView(lBand)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox("Error Selecting Band: " & ex.Message, MsgBoxStyle.Critical)
        End Try
        bTreeViewSelect = False
        bSelectionChanged = False
    End Sub

    ''' <summary>
    ''' Scans dgvBands row by row for the first BandID equal to pBand.ID, selects that ID cell and,
    ''' if the row is off screen, scrolls it to the top of the grid. Rows with a DBNull ID, such as
    ''' the new row, are skipped. If nothing matches, the selection is not touched.
    ''' </summary>
    Private Sub SelectBandInGridView(pBand As cBand)

        For Each lv As System.Windows.Forms.DataGridViewRow In dgvBands.Rows
            If lv Is Nothing = False Then
                Dim lID As System.Windows.Forms.DataGridViewCell = lv.Cells("BandID")
                If lID Is Nothing = False Then
                    If IsDBNull(lID.Value) = False Then
                        Dim lBandID As Long = CLng(lID.Value)
                        If lBandID = pBand.ID Then
                            lID.Selected = True
                            If lv.Displayed = False Then
                                dgvBands.FirstDisplayedScrollingRowIndex = lv.Index
                            End If
                            Exit For
                        End If
                    End If
                End If
            End If
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Copies a finished band-grid edit into the band from mProject.Bands named by the row's
    ''' BandID. A value is copied only when it has the expected type: numeric for planned value and
    ''' actual cost, Integer for the two combo boxes, String for the names and Long for the WBS ID.
    ''' Otherwise the band keeps its old value.
    ''' </summary>
    Private Sub dgvBands_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBands.CellEndEdit

        Dim lDGV As System.Windows.Forms.DataGridView = CType(sender, System.Windows.Forms.DataGridView)
        Dim lColumn As Integer = e.ColumnIndex
        Dim lRow As Integer = e.RowIndex

        If lDGV.CurrentCell Is Nothing = False Then
            Dim lCell As DataGridViewCell = lDGV.CurrentCell
            Dim lRowView As System.Windows.Forms.DataGridViewRow = lDGV.CurrentRow
            If lRowView Is Nothing = False Then
                Dim lIDCell As DataGridViewCell = lRowView.Cells("BandID")
                If lIDCell Is Nothing = False Then
                    Dim lBandUID As Long = CLng(lIDCell.Value)
                    If lBandUID > 0 Then
                        Dim lBand As cBand = mProject.Bands.Item(lBandUID)
                        If lBand Is Nothing = False Then
                            Select Case lCell.OwningColumn.Name
                                Case "BandPlannedValue"
                                    If IsNumeric(lCell.Value) Then
                                        Dim lValue As Single = CSng(lCell.Value)
                                        lBand.PlannedBandValue = lValue
                                    End If
                                Case "BandActualCost"
                                    If IsNumeric(lCell.Value) Then
                                        Dim lValue As Single = CSng(lCell.Value)
                                        lBand.ActualBandCost = lValue
                                    End If
                                ' Changing the accounting method always resets the band's accrual
                                ' method to the default from settings, even when the new value was
                                ' not an Integer. The reset value is shown in the accrual combo
                                ' and the row is refreshed. bUpdateSubBands stays False, so
                                ' sub-bands are not refreshed here.
                                Case "cboBandAccountingMethod"
                                    Dim bUpdateSubBands As Boolean = False
                                    Dim lAccrualMethodCell As DataGridViewComboBoxCell = _
                                        CType(lRowView.Cells("cboBandAccrualMethod"), DataGridViewComboBoxCell)
                                    If TypeOf lCell.Value Is Integer Then
                                        lBand.AccountingMethod = CType(lCell.Value, eAccountingMethod)
                                    End If
                                    lBand.AccrualMethod = My.Settings.AccountingDefaultAccrualMethodBand
                                    lAccrualMethodCell.Value = lBand.AccrualMethod
                                    UpdateDataGridBand(pBand:=lBand, pRow:=lRowView, pUpdateSubBands:=bUpdateSubBands)

                                Case "cboBandAccrualMethod"
                                    ' A new accrual method refreshes this row's derived cells but
                                    ' not those of any sub-bands.
                                    If TypeOf lCell.Value Is Integer Then
                                        lBand.AccrualMethod = CType(lCell.Value, eAccrualMethod)
                                        UpdateDataGridBand(pBand:=lBand, pRow:=lRowView, pUpdateSubBands:=False)
                                    End If
                                Case "BandName"
                                    If TypeOf lCell.Value Is String Then
                                        lBand.Name = CType(lCell.Value, String)
                                    End If
                                Case "BandWbsID"
                                    If TypeOf lCell.Value Is Long Then
                                        lBand.WbsId = CType(lCell.Value, Long)
                                    End If
                                Case "BandWbsName"
                                    If TypeOf lCell.Value Is String Then
                                        lBand.WbsName = CType(lCell.Value, String)
                                    End If
                            End Select
                        End If
                    End If
                End If
            End If
        End If

        dgvBands.Rows(e.RowIndex).ErrorText = ""

    End Sub

    ''' <summary>
    ''' Writes the band's planned value, actual cost, earned value and accrual date back into pRow,
    ''' so values the band derives after an edit appear in the grid. When pUpdateSubBands is true,
    ''' it then refreshes the sub-bands through UpdateDataGridSubBands. On a failure, such as a
    ''' missing column name, a message shows the band's ID and name and the rest of the refresh is
    ''' skipped.
    ''' </summary>
    Private Sub UpdateDataGridBand(pBand As cBand, pRow As System.Windows.Forms.DataGridViewRow, pUpdateSubBands As Boolean)

        Try
            Dim lPlannedCell As DataGridViewCell = pRow.Cells("BandPlannedValue")
            Dim lActualCell As DataGridViewCell = pRow.Cells("BandActualCost")
            Dim lAccrualCell As DataGridViewCell = pRow.Cells("BandAccrualDate")
            Dim lEarnedCell As DataGridViewCell = pRow.Cells("BandEarnedValue")

            lPlannedCell.Value = pBand.PlannedBandValue
            lActualCell.Value = pBand.ActualBandCost

            ' The earned and accrual cells are made writable only around the assignment and then
            ' set read-only again, so after this call both are read-only whatever they were
            ' before.
            lEarnedCell.ReadOnly = False
            lEarnedCell.Value = pBand.EarnedBandValue
            lAccrualCell.ReadOnly = False
            lAccrualCell.Value = pBand.AccrualDate

            lEarnedCell.ReadOnly = True
            lAccrualCell.ReadOnly = True

            If pUpdateSubBands Then
                UpdateDataGridSubBands(pBand:=pBand)
            End If


        Catch ex As Exception
            MsgBox("Error Updating Band: " & pBand.ID & "-" & pBand.Name, MsgBoxStyle.Critical)
        End Try

    End Sub

End Class
