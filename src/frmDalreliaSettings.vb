Public Class frmDalreliaSettings

    Dim bChangingChecks As Boolean = False
    Dim mProject As cDalreliaProject
    ''' <summary>
    ''' The one tab the dialog shows: 0 (Users and restrictions) unless the caller names another.
    ''' </summary>
    Dim mDisplayTab As Integer = 0

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pDisplayTab As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mProject = pProject

        mDisplayTab = pDisplayTab
        tabPages.SelectTab(pDisplayTab)

    End Sub


    Public Sub New(ByVal pProject As cDalreliaProject)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mProject = pProject

    End Sub

    Private Sub frmDalreliaSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the dialog over ofMain. For example, with Top 100, Height 600 and a form Height
        ' of 370, this gives 100 + 300 - 185 = 215.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)

        chkAutoSaveEnabled.Checked = My.Settings.DalreliaProjectAutoSaveEnabled
        ' The control only accepts 1 to 600, so a stored value outside that range throws here.
        nudAutoSaveIntervalMinutes.Value = My.Settings.DalreliaProjectAutoSaveIntervalMinutes

        ' While this flag is set, the radio Click handlers return at once.
        bChangingChecks = True
        ' If both stored flags are True, Daily wins. If neither is True, Never is selected.
        If My.Settings.DalreliaProjectAutosaveOverriteDaily = True Then
            rbnOverWriteDaily.Checked = True
            rbnOverWriteHourly.Checked = False
            rbnOverWriteNever.Checked = False
        ElseIf My.Settings.DalreliaProjectAutosaveOverwriteHourly = True Then
            rbnOverWriteDaily.Checked = False
            rbnOverWriteHourly.Checked = True
            rbnOverWriteNever.Checked = False
        Else
            rbnOverWriteDaily.Checked = False
            rbnOverWriteHourly.Checked = False
            rbnOverWriteNever.Checked = True
        End If

        chkRestrictProjectEditing.Checked = mProject.sProjectRestrictEditing
        chkRequireBandCheckinCheckout.Checked = mProject.sProjectRequireCheckoutCheckin

        LoadProjectUsers()

        ' Any other tab selection is put back to the tab the caller asked for.
        tabPages.SelectedIndex = mDisplayTab

        bChangingChecks = False


    End Sub

    Private Sub LoadProjectUsers()
        Dim nameSel As Integer = -1
        Dim idx As Integer = 0

        Dim owner As cUserForProject = mProject.ProjectOwnerUser
        Dim nameOwner As String

        ' Without a project owner, the current sDalreliaUser is matched instead. If there is no
        ' user at all, the owner name is empty.
        If owner Is Nothing Then
            owner = sDalreliaUser
        End If

        If owner Is Nothing Then
            nameOwner = ""
        Else
            nameOwner = owner.Name
        End If

        Dim useList As colUsersForProject = mProject.UsersForProject

        If useList Is Nothing Then
            If Not sDalreliaUsers Is Nothing Then
                useList = sDalreliaUsers.Clone
            End If
        Else
            If useList.Count = 0 Then
                If Not sDalreliaUsers Is Nothing Then
                    useList = sDalreliaUsers.Clone
                End If
            End If
        End If

        cboProjectOwner.Items.Clear()
        mProject.UsersForProject = useList

        If Not useList Is Nothing Then
        For Each u As cUserForProject In useList.UserList

            ' - If we find a match, set the SelectedIndex to suit
            cboProjectOwner.Items.Add(u)
            ' Users are matched by Name. If two users share a name, the last one is selected.
            If u.Name = nameOwner Then nameSel = idx
            idx += 1
        Next
        End If

        ' This stays -1 when no user matches, which leaves the combo with no selection.
        cboProjectOwner.SelectedIndex = nameSel

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveProjectSettings()
        Me.Close()
    End Sub

    Private Sub SaveProjectSettings()
        Dim nMilliseconds As Integer

        My.Settings.DalreliaProjectAutoSaveIntervalMinutes = nudAutoSaveIntervalMinutes.Value
        ' Minutes are converted to milliseconds, for example 5 * 60 * 1000 = 300000. The maximum,
        ' 600 minutes, gives 36000000, which fits an Integer.
        nMilliseconds = My.Settings.DalreliaProjectAutoSaveIntervalMinutes * 60 * 1000
        My.Settings.DalreLiaProjectAutoSaveInterval = nMilliseconds
        My.Settings.DalreliaProjectAutoSaveEnabled = chkAutoSaveEnabled.Checked

        If rbnOverWriteDaily.Checked = True Then
            My.Settings.DalreliaProjectAutosaveOverriteDaily = True
            My.Settings.DalreliaProjectAutosaveOverwriteHourly = False
        ElseIf rbnOverWriteHourly.Checked = True Then
            My.Settings.DalreliaProjectAutosaveOverriteDaily = False
            My.Settings.DalreliaProjectAutosaveOverwriteHourly = True
        Else
            My.Settings.DalreliaProjectAutosaveOverriteDaily = False
            My.Settings.DalreliaProjectAutosaveOverwriteHourly = False
        End If

        mProject.sProjectRestrictEditing = chkRestrictProjectEditing.Checked
        mProject.sProjectRequireCheckoutCheckin = chkRequireBandCheckinCheckout.Checked

        ' With no selection, the owner is set to Nothing.
        mProject.ProjectOwnerUser = cboProjectOwner.SelectedItem

    End Sub

    ''' <summary>
    ''' These handlers keep exactly one overwrite option checked.
    ''' </summary>
    Private Sub rbnOverWriteHourly_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnOverWriteHourly.Click
        If bChangingChecks = True Then Return
        bChangingChecks = True
        rbnOverWriteDaily.Checked = False
        rbnOverWriteNever.Checked = False
        rbnOverWriteHourly.Checked = True
        bChangingChecks = False

    End Sub

    Private Sub rbnOverWriteDaily_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnOverWriteDaily.Click
        If bChangingChecks = True Then Return
        bChangingChecks = True
        rbnOverWriteDaily.Checked = True
        rbnOverWriteNever.Checked = False
        rbnOverWriteHourly.Checked = False
        bChangingChecks = False

    End Sub

    Private Sub rbnOverWriteNever_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnOverWriteNever.Click
        If bChangingChecks = True Then Return
        bChangingChecks = True
        rbnOverWriteDaily.Checked = False
        rbnOverWriteNever.Checked = True
        rbnOverWriteHourly.Checked = False
        bChangingChecks = False

    End Sub

    Private Sub btnApplyRestrictionsNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyRestrictionsNow.Click
        ' The dialog values are written to the project before the check and the chart refresh run.
        SaveProjectSettings()
        If Not mProject.UsersForProject Is Nothing Then
            mProject.CheckForRestrictedEditing()
        End If
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    Private Sub btnEditUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditUsers.Click
        ' Allow to edit the current project, Users
        Dim fm As New frmUsers(mProject)
        fm.Text = "Project Users"


        ' Show the user dialog form here
        Dim d As DialogResult
        d = fm.ShowDialog

        fm.Dispose()
        fm = Nothing

        ' we've been through and made some changes to the users; refresh the combobox in case the Project (s)owner is changed
        LoadProjectUsers()

    End Sub

    ''' <summary>
    ''' Any tab change is reverted to the tab passed to the constructor.
    ''' </summary>
    Private Sub tabPages_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabPages.SelectedIndexChanged
        ' In this (misguided) form, there is one tab page always selected
        tabPages.SelectedIndex = mDisplayTab
        Refresh()
    End Sub

    Private Sub tabPages_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabPages.TabIndexChanged
        ' In this (misguided) form, there is one tab page always selected
        tabPages.SelectedIndex = mDisplayTab
        Refresh()

    End Sub
End Class
