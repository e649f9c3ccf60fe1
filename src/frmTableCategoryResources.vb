''' <summary>
''' Shows the project's resources in an upper grid and, below it, the assignments of whichever
''' resource is selected, and exports both to XML or text. On load it refreshes the assignments,
''' takes the resources table from cDataTableResources, adds a category-name column, builds a flat
''' assignments table and puts both tables in one DataSet. The lower grid is bound to a DataView
''' whose row filter is reset on every selection change, so the assignments table is never cut down
''' and the exports hold every assignment. The go-to handler sends the chart to an assignment's
''' activity or band.
''' </summary>
Public Class frmTableCategoryResources

    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Resources table (one row per resource with its category, rates and totals) and the
    ''' assignments table of all resources; the lower grid shows the rows of the selected resource.
    ''' </summary>
    Private mDataSet As DataSet
    Private mTableResources As DataTable
    Private mTableAssignments As DataTable
    ''' <summary>
    ''' Stays False until both grids are bound, so selection events raised while the upper grid's
    ''' DataSource is being set do not reach a lower grid that has no DataView yet; the cast there
    ''' would give Nothing and setting its RowFilter would throw.
    ''' </summary>
    Private bFormLoaded As Boolean

    Public Sub New(ByVal pProject As cDalreliaProject)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        bFormLoaded = False
        mProject = pProject
    End Sub

    Private Sub frmTableCategoryResources_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ofMain IsNot Nothing Then
            ' Centres the form on the main window: a Top of 100 and a Height of 800, with a form
            ' Height of 400, gives 100 + 400 - 200 = 300.
            Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
            Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        End If
        LoadDialogSettingsFromFile(Me, True, True, True)
        Me.Text = "P:" & mProject.ID.ToString & "-Resources Table"

        ' Totals come from the current assignments.
        mProject.Resources.UpdateAssignments()

        mDataSet = New DataSet("Resources")
        mTableResources = New cDataTableResources(mProject.Resources, "Resources", mProject).TableResources
        AddCategoryNames(mTableResources)
        mTableAssignments = CreateTableAssignments()
        ' Both tables sit in one DataSet so that the XML export writes them into a single file.
        mDataSet.Tables.Add(mTableResources)
        mDataSet.Tables.Add(mTableAssignments)

        dgvResources.DataSource = mTableResources
        dgvAssignments.DataSource = New DataView(mTableAssignments)
        bFormLoaded = True
        ' Selection events raised during binding were skipped by the flag, so the filter for the
        ' first selection is applied here.
        ShowAssignmentsOfSelectedResource()
    End Sub

    ''' <summary>
    ''' The category of each resource, by name, beside its category ID.
    ''' </summary>
    Private Sub AddCategoryNames(ByVal pTable As DataTable)
        Dim lColumn As New DataColumn("CategoryName", GetType(String))
        lColumn.Caption = "Category"
        pTable.Columns.Add(lColumn)
        ' Moves the new column to just after CategoryID; the table must already have a CategoryID
        ' column, or the lookup returns Nothing and Ordinal throws.
        lColumn.SetOrdinal(pTable.Columns("CategoryID").Ordinal + 1)
        For Each lRow As DataRow In pTable.Rows
            Dim lResource As cResource = mProject.Resources.Item(CLng(lRow("ResourceID")))
            ' A resource missing from the collection, or one without a category, leaves the cell
            ' DBNull, which the text export writes as an empty field.
            If lResource IsNot Nothing AndAlso lResource.Category IsNot Nothing Then
                lRow("CategoryName") = lResource.Category.Name
            End If
        Next
    End Sub

    ''' <summary>
    ''' One row per assignment of every resource, in resource order. Activity rows fill TaskID and
    ''' BandID from the task. Band rows leave TaskID DBNull, which is how the go-to handler tells
    ''' them apart. An assignment with neither a task nor a band leaves AssignedTo, the IDs, Name,
    ''' Start and Finish DBNull.
    ''' </summary>
    Private Function CreateTableAssignments() As DataTable
        Dim lTable As New DataTable("Assignments")
        With lTable.Columns
            .Add("ResourceID", GetType(Long))
            .Add("ResourceName", GetType(String))
            .Add("AssignedTo", GetType(String))
            .Add("TaskID", GetType(Long))
            .Add("BandID", GetType(Long))
            .Add("Name", GetType(String))
            .Add("Start", GetType(Date))
            .Add("Finish", GetType(Date))
            .Add("Quantity", GetType(Single))
            .Add("WorkType", GetType(String))
            .Add("WorkAmount", GetType(Single))
            .Add("WorkUnits", GetType(String))
            .Add("PlannedValue", GetType(Single))
        End With
        For Each lResource As cResource In mProject.Resources.ResourceList
            For Each lAssignment As cResourceAssignment In lResource.ResourceAssignments.ResourceAssignmentList
                Dim lRow As DataRow = lTable.NewRow
                lRow("ResourceID") = lResource.ID
                lRow("ResourceName") = lResource.Name
                If lAssignment.Task IsNot Nothing Then
                    lRow("AssignedTo") = "Activity"
                    lRow("TaskID") = lAssignment.Task.ID
                    lRow("BandID") = lAssignment.Task.Band.ID
                    lRow("Name") = lAssignment.Task.Name
                    lRow("Start") = lAssignment.Task.Start
                    lRow("Finish") = lAssignment.Task.Finish
                ElseIf lAssignment.Band IsNot Nothing Then
                    lRow("AssignedTo") = "Band"
                    lRow("BandID") = lAssignment.Band.ID
                    lRow("Name") = lAssignment.Band.Name
                    lRow("Start") = lAssignment.Band.SpanStart
                    lRow("Finish") = lAssignment.Band.SpanEnd
                End If
                lRow("Quantity") = lAssignment.AssignedQuantity
                lRow("WorkType") = lAssignment.WorkType.ToString
                lRow("WorkAmount") = lAssignment.WorkAmount
                lRow("WorkUnits") = lAssignment.WorkAmountUnitsString
                lRow("PlannedValue") = lAssignment.PlannedValue
                lTable.Rows.Add(lRow)
            Next
        Next
        Return lTable
    End Function

    Private Sub ShowAssignmentsOfSelectedResource()
        If Not bFormLoaded Then Exit Sub
        Dim lView As DataView = CType(dgvAssignments.DataSource, DataView)
        If dgvResources.CurrentRow Is Nothing Then
            ' An ID of -1 empties the view when no resource row is current, as long as no resource
            ' has that ID.
            lView.RowFilter = "ResourceID = -1"
        Else
            ' The value passes through CLng before it is joined into the filter, so resource 42
            ' gives ResourceID = 42 and needs no quoting.
            lView.RowFilter = "ResourceID = " & CLng(dgvResources.CurrentRow.Cells("ResourceID").Value).ToString
        End If
        ' The button is off when the selected resource has no assignments, but a double-click in
        ' the lower grid still runs the same handler.
        btnGotoActivity.Enabled = lView.Count > 0
    End Sub

    Private Sub dgvResources_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvResources.SelectionChanged
        ShowAssignmentsOfSelectedResource()
    End Sub

    ''' <summary>
    ''' Scrolls the chart to the activity (or the band's first row) of the selected assignment.
    ''' </summary>
    Private Sub btnGotoActivity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGotoActivity.Click, dgvAssignments.CellDoubleClick
        If dgvAssignments.CurrentRow Is Nothing Then Exit Sub
        Dim lValue As Object = dgvAssignments.CurrentRow.Cells("TaskID").Value
        ' Activity rows are recognised by a non-null TaskID and go straight to that activity;
        ' because of the Exit Sub, a TaskID the project does not resolve does nothing and does not
        ' fall back to the band.
        If lValue IsNot Nothing AndAlso Not TypeOf lValue Is DBNull Then
            Dim lTask As cTask = mProject.Tasks.Item(CLng(lValue))
            If lTask IsNot Nothing Then mProject.ProjChart.GoToActivity(lTask)
            Exit Sub
        End If
        lValue = dgvAssignments.CurrentRow.Cells("BandID").Value
        If lValue IsNot Nothing AndAlso Not TypeOf lValue Is DBNull Then
            Dim lBand As cBand = mProject.Bands.Item(CLng(lValue))
            ' A band row goes to the band's first task; a band with no tasks, or a BandID the
            ' project does not resolve, leaves the chart where it is.
            If lBand IsNot Nothing AndAlso lBand.Tasks.Count > 0 Then mProject.ProjChart.GoToActivity(lBand.Tasks.FirstXTask)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub btnSaveXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveXML.Click
        SaveXMLFileDialog.InitialDirectory = frmTableShadow.TableFilePath()
        SaveXMLFileDialog.DefaultExt = "xml"
        SaveXMLFileDialog.FileName = GetFileNameFromProjectName(mProject) & "_Resources.xml"
        SaveXMLFileDialog.Filter = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*"
        If SaveXMLFileDialog.ShowDialog = DialogResult.OK Then
            Try
                ' WriteSchema embeds the column types, so Date and Single values keep their types
                ' when the file is read back into a DataSet; any write failure is shown as a
                ' message.
                mDataSet.WriteXml(SaveXMLFileDialog.FileName, XmlWriteMode.WriteSchema)
                MessageBox.Show("Resources saved to " & SaveXMLFileDialog.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The resources, then a blank line and the assignments.
    ''' </summary>
    Private Sub btnSaveCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCSV.Click
        SaveCSVFileDialog.InitialDirectory = frmTableShadow.TableFilePath()
        SaveCSVFileDialog.DefaultExt = "txt"
        SaveCSVFileDialog.FileName = GetFileNameFromProjectName(mProject) & "_Resources.txt"
        SaveCSVFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If SaveCSVFileDialog.ShowDialog = DialogResult.OK Then
            Try
                ' Using closes the writer before the success message, and also when a write
                ' throws; a file already at the chosen path is overwritten.
                Using lWriter As New IO.StreamWriter(SaveCSVFileDialog.FileName)
                    frmTableShadow.WriteDataTableCsv(mTableResources, lWriter)
                    ' Each table writes its own header line, so the file holds two CSV blocks with
                    ' different columns rather than one table.
                    lWriter.WriteLine()
                    frmTableShadow.WriteDataTableCsv(mTableAssignments, lWriter)
                End Using
                MessageBox.Show("Resources saved to " & SaveCSVFileDialog.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

End Class
