''' <summary>
''' Shows a read-only two-column list of facts about the project passed to the constructor.
''' LoadStatus builds the list on load and again on Refresh, clearing it each time so the rows show
''' the project's current values. Copy reads the text back from the list view, not from the project,
''' so it copies whatever was last loaded. Dialog settings are read from file on open and written
''' back when the form closes.
''' </summary>
Public Class frmProjectStatus

    ''' <summary>
    ''' LoadStatus reads this on every load and refresh inside With mProject, so it must not be
    ''' Nothing.
    ''' </summary>
    Private mProject As cDalreliaProject

    ''' <summary>
    ''' Help > Status: the project's file, dates, sizes, progress, cost values and editing state,
    ''' read when the window opens and again on Refresh.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
    End Sub

    Private Sub frmProjectStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ofMain IsNot Nothing Then
            ' Centres the dialog over the main window. For example, a main Top of 100 and Height
            ' of 600 with a dialog Height of 200 gives 100 + 300 - 100 = 300. When ofMain is
            ' Nothing, the designer's position stays.
            Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
            Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        End If
        LoadDialogSettingsFromFile(Me, True, True, True)
        ' Runs after the dialog settings are loaded, so the list is filled in the final layout.
        LoadStatus()
    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub AddStatus(ByVal pItem As String, ByVal pValue As String)
        Dim lItem As New ListViewItem(pItem)
        lItem.SubItems.Add(pValue)
        lvwStatus.Items.Add(lItem)
    End Sub

    Private Shared Function DayText(ByVal pDay As cCalendarDay) As String
        ' An unset day shows as an empty cell rather than throwing on DayDate.
        If pDay Is Nothing Then Return ""
        Return pDay.DayDate.ToShortDateString
    End Function

    Private Sub LoadStatus()
        ' Clearing first keeps Refresh from duplicating rows. BeginUpdate and EndUpdate hold off
        ' repainting while about thirty rows are added.
        lvwStatus.BeginUpdate()
        lvwStatus.Items.Clear()
        With mProject
            Me.Text = "P:" & .ID.ToString & "-Project Status"
            AddStatus("Project", .Name)
            AddStatus("Project #", .ID.ToString)
            AddStatus("File", .mOpenedFileName)
            AddStatus("Account #", .AccountNumber)
            AddStatus("Project Start", DayText(.ProjectStartDay))
            AddStatus("Project Finish", DayText(.ProjectEndDay))
            AddStatus("Data (Update) Date", DayText(.ProjectUpdateDay))
            AddStatus("Critical Start", DayText(.CriticalStartDay))
            AddStatus("Critical Finish", DayText(.CriticalEndDay))
            AddStatus("Last Modified", .ProjectModifiedDate.ToString)
            AddStatus("Bands", .Bands.Count.ToString)
            AddStatus("Activities", .Tasks.Count.ToString)
            AddStatus("Links", .Relationships.Count.ToString)
            AddStatus("Chart Rows", .ChartRows.Count.ToString)
            AddStatus("Calendars", .ProjSpan.Calendars.Count.ToString)
            AddStatus("Activity Classes", .PropertiesCollection.Count.ToString)
            AddStatus("Resources", .Resources.Count.ToString)
            AddStatus("Notes", .ChartTextBoxes.Count.ToString)
            ' "0.0" keeps one decimal, so 42.37 shows as "42.4 %".
            AddStatus("Percent Complete", Format(.PercentComplete(True), "0.0") & " %")
            ' "#,0.00" groups thousands and keeps two decimals, so 1234567.891 shows as
            ' "1,234,567.89".
            AddStatus("Planned Value", Format(.PlannedTotalValue, "#,0.00"))
            AddStatus("Earned Value", Format(.EarnedTotalValue, "#,0.00"))
            AddStatus("Actual Cost", Format(.ActualTotalCost, "#,0.00"))
            ' With no shadow project, the row reads "None" rather than being left blank.
            If .mShadowProject Is Nothing Then
                AddStatus("Shadow Project", "None")
            Else
                AddStatus("Shadow Project", .mShadowProject.Name & " (" & .mShadowProject.mOpenedFileName & ")")
            End If
            AddStatus("Restrict Editing", .sProjectRestrictEditing.ToString)
            AddStatus("Require Band Check Out/In", .sProjectRequireCheckoutCheckin.ToString)
            If .ProjectOwnerUser Is Nothing Then
                AddStatus("Project Owner", "")
            Else
                AddStatus("Project Owner", .ProjectOwnerUser.Name)
            End If
            If .UsersForProject Is Nothing Then
                AddStatus("Project Users", "0")
            Else
                AddStatus("Project Users", .UsersForProject.Count.ToString)
            End If
        End With
        ' The logged-in user is a global, not part of the project, so it is shown after the With
        ' block.
        If sDalreliaUser Is Nothing Then
            AddStatus("Logged In User", "")
        Else
            AddStatus("Logged In User", sDalreliaUser.Name)
        End If
        AddStatus("Program Version", My.Application.Info.Version.ToString)
        lvwStatus.EndUpdate()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        LoadStatus()
    End Sub

    ''' <summary>
    ''' Copies the status as tab-separated lines.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim lText As New System.Text.StringBuilder
        For Each lItem As ListViewItem In lvwStatus.Items
            ' SubItems(1) exists on every row because AddStatus always adds exactly one subitem.
            ' Rows added any other way would need one too.
            lText.AppendLine(lItem.Text & ControlChars.Tab & lItem.SubItems(1).Text)
        Next
        Clipboard.SetText(lText.ToString)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
