''' <summary>
''' Lets the user map each calendar and class used by the activities being pasted onto a calendar or
''' class of the target project, or keep the original one. On load it builds name lists in step with
''' each other: source keys of the form "Project:&lt;source ID&gt;-&lt;name&gt;", and target choices
''' that start with a keep-original entry followed by "Project:&lt;target ID&gt;-&lt;name&gt;"
''' entries. Each source key becomes a grid row whose combo box defaults to the keep-original entry.
''' When the form closes, each row's chosen text is copied into a selection list in row order, so
''' the n-th selection belongs to the n-th source key. GetPasteToCalendar and GetPasteToClass
''' rebuild a source key, find its position and turn the chosen text back into an object, so they
''' only see the user's choices after the form has closed.
''' </summary>
Public Class frmPasteToDifferentProject
    Private mPasteFromProject As cDalreliaProject
    Private mPasteToProject As cDalreliaProject
    ''' <summary>
    ''' Calendar combo choices; entry 0 is the keep-original option, and every row starts on it.
    ''' </summary>
    Private mPasteToCalendars As New ArrayList
    ''' <summary>
    ''' Source calendar keys; an item's index is also its grid row index and its index in
    ''' mCalendarSelection.
    ''' </summary>
    Private mPasteFromCalendars As New ArrayList
    Private mActivitiesToPaste As colTasks
    ''' <summary>
    ''' Filled only in FormClosing, so it stays empty until the form has closed.
    ''' </summary>
    Private mCalendarSelection As New ArrayList
    Private mPasteToClasses As New ArrayList
    Private mPasteFromClasses As New ArrayList
    Private mClassSelection As New ArrayList


    ''' <summary>
    ''' Only stores the projects and activities; the lists and grids are built in Load.
    ''' </summary>
    Sub New(ByVal pPasteFromProject As cDalreliaProject, _
    ByVal pPasteToProject As cDalreliaProject, _
    ByVal pActivitiesToPaste As colTasks)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mPasteFromProject = pPasteFromProject
        mPasteToProject = pPasteToProject
        mActivitiesToPaste = pActivitiesToPaste

    End Sub

    ''' <summary>
    ''' Copies each row's combo text in row order. Rows were added in source-list order and adding
    ''' or deleting rows is turned off, so these indexes line up with mPasteFromCalendars and
    ''' mPasteFromClasses.
    ''' </summary>
    Private Sub frmPasteToDifferentProject_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim row As DataGridViewRow
        Dim lCell As DataGridViewComboBoxCell
        For Each row In dgvPasteCalendars.Rows
            If row.IsNewRow Then Continue For
            lCell = row.Cells("ToCalendar")
            Dim lCalName As String = lCell.Value
            mCalendarSelection.Add(lCalName)
        Next

        For Each row In Me.dgvPasteClasses.Rows
            If row.IsNewRow Then Continue For
            lCell = row.Cells("ToClass")
            Dim lPropName As String = lCell.Value
            mClassSelection.Add(lPropName)
        Next
    End Sub

    Private Sub frmPasteToDifferentProject_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres this form over ofMain.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - Me.Height / 2
        Me.Left = ofMain.Left + (ofMain.Width / 2) - Me.Width / 2

        Dim dtxtFromCalendar As New DataGridViewTextBoxColumn
        Dim dtxtFromClass As New DataGridViewTextBoxColumn
        Dim dcmbToCalendar As New DataGridViewComboBoxColumn
        Dim dcmbToClass As New DataGridViewComboBoxColumn

        dgvPasteCalendars.AutoResizeColumns()
        dgvPasteClasses.AutoResizeColumns()

        'Add the calendar column
        LoadFromCalendarsClassesUsingActivities(mActivitiesToPaste)
        ' Both lists must be filled before the combo columns are bound to them and before rows are
        ' added.
        LoadToCalendarsClassesUsingProject(mPasteToProject)

        dtxtFromCalendar.Name = "FromCalendar"
        dtxtFromCalendar.HeaderText = "Project:" & mPasteFromProject.ID.ToString & " Original Calendar"
        dtxtFromCalendar.ReadOnly = True
        Me.dgvPasteCalendars.Columns.Add(dtxtFromCalendar)

        'Add action column
        dcmbToCalendar.DataSource = mPasteToCalendars
        dcmbToCalendar.Name = "ToCalendar"
        dcmbToCalendar.HeaderText = "Paste Using Calendar"
        Me.dgvPasteCalendars.Columns.Add(dcmbToCalendar)


        LoadCalendarsToDataGridView()


        'Add the Class column
        dtxtFromClass.Name = "FromClass"
        dtxtFromClass.HeaderText = "Project:" & mPasteFromProject.ID.ToString & " Original Class"
        dtxtFromClass.ReadOnly = True
        Me.dgvPasteClasses.Columns.Add(dtxtFromClass)

        'Add action column
        dcmbToClass.DataSource = mPasteToClasses
        dcmbToClass.Name = "ToClass"
        dcmbToClass.HeaderText = "Paste Using Class"
        Me.dgvPasteClasses.Columns.Add(dcmbToClass)


        LoadClassesToDataGridView()
        dgvPasteCalendars.AutoResizeColumns()
        dgvPasteClasses.AutoResizeColumns()
    End Sub

    Private Sub LoadCalendarsToDataGridView()
        Dim lCalName As String
        Dim row As DataGridViewRow
        Dim ToX As DataGridViewComboBoxCell

        ' Fixed rows keep each row index equal to the matching index in mPasteFromCalendars, which
        ' the lookups rely on.
        Me.dgvPasteCalendars.AllowUserToAddRows = False
        Me.dgvPasteCalendars.AllowUserToDeleteRows = False
        Me.dgvPasteCalendars.EditMode = DataGridViewEditMode.EditOnEnter

        For Each lCalName In mPasteFromCalendars
            With Me.dgvPasteCalendars.Rows
                .Add(New Object() {lCalName})
            End With
        Next

        For Each row In Me.dgvPasteCalendars.Rows
            If row.IsNewRow Then Continue For
            ToX = row.Cells("ToCalendar")
            ' Defaults every row to the keep-original choice, so a row the user never touches
            ' pastes with its own calendar.
            ToX.Value = mPasteToCalendars.Item(0)
        Next
    End Sub
    Private Sub LoadClassesToDataGridView()
        Dim lClassName As String
        Dim row As DataGridViewRow
        Dim ToX As DataGridViewComboBoxCell

        Me.dgvPasteClasses.AllowUserToAddRows = False
        Me.dgvPasteClasses.AllowUserToDeleteRows = False
        Me.dgvPasteClasses.EditMode = DataGridViewEditMode.EditOnEnter

        For Each lClassName In mPasteFromClasses
            With Me.dgvPasteClasses.Rows
                .Add(New Object() {lClassName})
            End With
        Next

        For Each row In Me.dgvPasteClasses.Rows
            If row.IsNewRow Then Continue For
            ToX = row.Cells("ToClass")
            ' Same default as for calendars: entry 0 keeps the original class.
            ToX.Value = mPasteToClasses.Item(0)
        Next
    End Sub


    Private Sub LoadFromCalendarsClassesUsingActivities(ByVal pActivities As colTasks)
        Dim lTask As cTask
        Dim lCalendars As New colCalendars
        Dim lClasses As New colProperties(mPasteToProject)
        Dim lCalendar As cCalendar
        Dim lClass As cProperties
        Dim n As Integer = 0

        ' With no activities, the items that ItemIndexOf(1) returns from the source project's
        ' calendars and classes are offered instead.
        If pActivities.Count = 0 Then
            lCalendars.AddByGUID(mPasteFromProject.ProjSpan.Calendars.ItemIndexOf(1))
            lClasses.AddByGUID(mPasteFromProject.PropertiesCollection.ItemIndexOf(1))
        Else
            For Each lTask In pActivities.TaskList
                ' Both the task's own calendar and its class's calendar are listed, each GUID only
                ' once, so a calendar shared by many tasks gives one row.
                If Not lCalendars.ContainsGUID(lTask.TaskCalendar.gID) Then lCalendars.AddByGUID(lTask.TaskCalendar)
                If Not lCalendars.ContainsGUID(lTask.Properties.ClassCalendar.gID) Then lCalendars.AddByGUID(lTask.Properties.ClassCalendar)

                If Not lClasses.ContainsGUID(lTask.Properties.gID) Then lClasses.AddByGUID(lTask.Properties)
            Next
        End If

        ' Keys have the form Project:<source ID>-<name>; for example, source project 3 with
        ' calendar Standard gives Project:3-Standard. Class keys reuse the same prefix.
        Dim lCalTitle As String = "Project:" & mPasteFromProject.ID.ToString & "-"
        Dim lCalName As String
        For Each lCalendar In lCalendars.CalendarList
            lCalName = lCalTitle & lCalendar.Name
            mPasteFromCalendars.Add(lCalName)
            n += 1
        Next

        Dim lClassName As String
        For Each lClass In lClasses.PropertiesList
            lClassName = lCalTitle & lClass.Name
            mPasteFromClasses.Add(lClassName)
            n += 1
        Next
    End Sub

    Private Sub LoadToCalendarsClassesUsingProject(ByVal pProject As cDalreliaProject)
        Dim lCal As cCalendar

        ' Entry 0 is the keep-original option. Its text contains "Original Project:", which the
        ' lookups test for.
        mPasteToCalendars.Add("Original Project:" & mPasteFromProject.ID.ToString & " Calendar")
        Dim lCalName As String
        Dim lCalTitle As String = "Project:" & mPasteToProject.ID.ToString & "-"
        For Each lCal In pProject.ProjSpan.Calendars.CalendarList
            lCalName = lCalTitle & lCal.Name
            mPasteToCalendars.Add(lCalName)
        Next

        Dim lClass As cProperties
        mPasteToClasses.Add("Original Project:" & mPasteFromProject.ID.ToString & " Class")
        Dim lClassName As String
        For Each lClass In pProject.PropertiesCollection.PropertiesList
            ' Class choices also use the target project's prefix, which GetPasteToClass strips
            ' off.
            lClassName = lCalTitle & lClass.Name
            mPasteToClasses.Add(lClassName)
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the calendar chosen for pOrigCal: the original itself, or a target-project calendar
    ''' found by name. It returns Nothing when the calendar has no row, when the selection is empty,
    ''' or when any step throws, which includes calls made before the form has closed.
    ''' </summary>
    Public Function GetPasteToCalendar(ByVal pOrigCal As cCalendar) As cCalendar
        'Return Nothing when new was selected
        Dim lToCal As cCalendar = Nothing
        Dim lCalKey As Integer
        Try
            Dim lCalName As String = "Project:" & mPasteFromProject.ID.ToString & "-" & pOrigCal.Name
            ' IndexOf returns the first equal key, so calendars that share a name share one row.
            lCalKey = mPasteFromCalendars.IndexOf(lCalName)
            If lCalKey > -1 Then
                Dim lSelCalName As String = mCalendarSelection(lCalKey)
                If lSelCalName <> "" Then
                    If lSelCalName.Contains("Original Project:") Then
                        lToCal = pOrigCal
                    Else
                        Dim lTitle As String = "Project:" & mPasteToProject.ID.ToString & "-"
                        ' Cuts off the target prefix by its length. For example, target project 7
                        ' gives Project:7- (10 characters), so Project:7-Night becomes Night,
                        ' which is then looked up by name.
                        lSelCalName = lSelCalName.Substring(lTitle.Count)
                        lToCal = mPasteToProject.ProjSpan.Calendars.ItemNameOf(lSelCalName)
                    End If
                End If
            End If
            Return lToCal
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Works like GetPasteToCalendar but for classes, using mPasteFromClasses and mClassSelection.
    ''' It returns the original class, a target class found by name, or Nothing.
    ''' </summary>
    Public Function GetPasteToClass(ByVal pOrigClass As cProperties) As cProperties
        Dim lToClass As cProperties = Nothing
        Dim lClassKey As Integer
        Try
            Dim lClassName As String = "Project:" & mPasteFromProject.ID.ToString & "-" & pOrigClass.Name
            lClassKey = mPasteFromClasses.IndexOf(lClassName)
            If lClassKey > -1 Then
                Dim lSelClassName As String = mClassSelection(lClassKey)
                If lSelClassName <> "" Then
                    If lSelClassName.Contains("Original Project:") Then
                        lToClass = pOrigClass
                    Else
                        Dim lTitle As String = "Project:" & mPasteToProject.ID.ToString & "-"
                        ' Same prefix strip as for calendars, before the name lookup in the target
                        ' project's classes.
                        lSelClassName = lSelClassName.Substring(lTitle.Count)
                        lToClass = mPasteToProject.PropertiesCollection.ItemNameOf(lSelClassName)
                    End If
                End If
            End If
            Return lToClass
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
