' Sets up and opens a search dialog for a project. The constructor stores the project, its chart,
' its property collection and the caller's task collections in fields, then loads default
' settings. The Load handler centers the form over the main window, restores the selected tab and
' the saved dialog settings, sets the pin image, attaches the tooltips and refreshes the enabled
' state of the controls. Clicking the form background also calls RefreshEnabled.
Partial Public Class frmSearchAll
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared at the start of Load.
    ''' </summary>
    Private bFormLoaded As Boolean = False

    Private mSearchCriteria As New ArrayList
    Private mSearchCriteriaID As Integer = 0

    Private mWorkingDirectory As String

    ''' <summary>
    ''' A single ToolTip instance serves every button and is configured in LoadToolTips.
    ''' </summary>
    Private mToolTips As New System.Windows.Forms.ToolTip

#Region " -- frmSearchAll - Initialize / Create -- "
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pBandsToSearch As colBands, ByVal pTasksToSearch As colTasks, ByVal pSelectedTasks As colTasks)

        ' This call is required by the Windows Form Designer.
        myCheckFont = New Font("Wingdings", 12, FontStyle.Regular)
        InitializeComponent()

        mProject = pProject
        mBandsToSearch = mProject.Bands
        mChart = pProject.ProjChart
        mTasksToSearch = pTasksToSearch
        mSelectedTasks = pSelectedTasks
        mClasses = pProject.PropertiesCollection

        ' Called only after all the project fields above are assigned.
        LoadDefaultSettings()

        Me.Refresh()

    End Sub

    Private Sub LoadToolTips()
        ' Delays are in milliseconds: a tip stays up 7 s, first appears after 0.7 s, and takes 0.5
        ' s to move between controls. ShowAlways lets tips appear even when the form is not
        ' active.
        mToolTips.AutoPopDelay = 7000
        mToolTips.InitialDelay = 700
        mToolTips.ReshowDelay = 500
        mToolTips.ShowAlways = True

        mToolTips.SetToolTip(Me.btnSaveSearchSelection, "Save the Selection Criteria to a File")
        mToolTips.SetToolTip(Me.btnLoadSearchSelection, "Load the Search Selection from a File (additive)")
        mToolTips.SetToolTip(Me.btnCreateTable, "Create Activity Table with Current Search Result")

        mToolTips.SetToolTip(Me.btnMoveUp, "Move the Selected Search Criteria UP One Criteria " + ControlChars.NewLine + "(Searched in order from top to botttom)")
        mToolTips.SetToolTip(Me.btnMoveDn, "Move the Selected Search Criteria DN One Criteria" + ControlChars.NewLine + "(Searched in order from top to botttom)")
        mToolTips.SetToolTip(Me.btnClearSelected, "De-select the currently selected activities")

        mToolTips.SetToolTip(Me.btnDelete, "Delete the Selected Search Criteria")
        mToolTips.SetToolTip(Me.btnAdd, "Add the Search Critera defined in the Current Tab to the " + ControlChars.NewLine + "Search Criteria List at the top of the window")
        mToolTips.SetToolTip(Me.btnSearch, "Perform the Search Criteria defined in order from top to bottom")

        mToolTips.SetToolTip(Me.btnResetActNumber, "Reset the Search Fields for Activity Number Search")
        mToolTips.SetToolTip(Me.btnResetActName, "Reset the Search Fields for Activity Name Search")
        mToolTips.SetToolTip(Me.btnResetActClass, "Reset the Search Fields for Activity Class Search")
        mToolTips.SetToolTip(Me.btnResetActID, "Reset the Search Fields for Activity ID Search")
        mToolTips.SetToolTip(Me.btnResetActCode, "Reset the Search Fields for Activity Codes Search")
        mToolTips.SetToolTip(Me.btnResetBandName, "Reset the Search Fields for Band Name Search")
        mToolTips.SetToolTip(Me.btnResetResourceName, "Reset the Search Fields for Resource Name Search")

        mToolTips.SetToolTip(Me.btnResetWbsName, "Reset the Search Fields for the Work Break Down Structure")

        mToolTips.SetToolTip(Me.btnResetAll, "Reset the Search Fields for All Search Tabs")
    End Sub

#End Region

#Region " -- frmSearchAll - Events -- "
    Private Sub frmSearchAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        RefreshEnabled()
    End Sub

    Private Sub frmSearchAll_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bFormLoaded = False
        ' Centers the dialog on the main window. For example, main Top 100 and Height 800 with a
        ' dialog Height of 400 gives 100 + (400 - 200) = 300. The Double result is converted when
        ' it is assigned to the Integer property.
        Me.Top = MainModule.ofMain.Top + ((MainModule.ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = MainModule.ofMain.Left + ((MainModule.ofMain.Width / 2) - (Me.Width / 2))

        ' Reopens the tab that was stored in the user search settings.
        tabcontrolSearchAll.SelectedIndex = SettingsSearch.Default.SearchTabSelected
        Me.Text = "P:" + mProject.ID.ToString + " - Define Search Criteria"

        MainModule.LoadDialogSettingsFromFile(Me, True, False, True)
        ' Checked after the saved dialog settings load, so the pin image matches the TopMost value
        ' in effect at that point.
        If Me.TopMost = True Then
            Me.btnTopmost.Image = My.Resources.PushpinHS2
        Else
            Me.btnTopmost.Image = My.Resources.PushpinHS1
        End If

        LoadToolTips()
        RefreshEnabled()
    End Sub
#End Region

End Class
