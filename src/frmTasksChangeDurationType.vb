''' <summary>
''' A dialog that switches the duration type of a set of selected tasks between span time and work
''' time. The constructor stores the selected collection and presets the two radio buttons from the
''' first task's type. OK turns the checked button back into a duration type and applies it to the
''' whole collection, while Cancel only closes. On load the dialog centers itself over the main
''' form.
''' </summary>
Public Class frmTasksChangeDurationType

    '************************************************************
    ' hostTaskGridRow Form Name: frmTasksChangeDurationType
    ' General Description: Form to change the duration type for the selected activities.
    '************************************************************

    '************************************************************
    ' Form Level Variables
    '************************************************************

    Private bNeedToSaveChanges As Boolean
    Private bFormLoaded As Boolean
    Private mDisplayedTask As cTask
    Private mSelectedTasks As colTasks
    Private mProperties As cProperties
    Private mChart As frmChart

    '************************************************************
    ' Form Level Object Handlers
    '************************************************************

    '************************************************************
    ' Form Level Control Handlers
    '************************************************************

    '*****************************************************************************************************
    ' Form_Load
    ' Assumptions:	none
    ' Effects:		loads form
    '*****************************************************************************************************
    Public Sub New(ByVal pSelectedTasks As colTasks)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Dim eDurationType As DalreliaGeneral.eDurationType

        ' With no collection the constructor returns early and mSelectedTasks stays Nothing, so a
        ' later OK applies nothing.
        If (pSelectedTasks Is Nothing) Then
            MsgBox("No Selected Activities", MsgBoxStyle.Information)
            Return
        End If

        mSelectedTasks = pSelectedTasks

        ' The task at position 1 sets the initial radio state for the whole selection, so a mixed
        ' selection opens showing only that task's type.
        mDisplayedTask = pSelectedTasks.ItemIndexOf(1)

        eDurationType = mDisplayedTask.DurationType
        ' Any duration type other than SpanTime checks the work button.
        If (eDurationType = DalreliaGeneral.eDurationType.SpanTime) Then
            rbnDurationTypeSpan.Checked = True
            rbnDurationTypeWork.Checked = False
        Else
            rbnDurationTypeSpan.Checked = False
            rbnDurationTypeWork.Checked = True
        End If
    End Sub

    '****************************************************************************************************
    '   btnCancel_Click
    '****************************************************************************************************
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    '****************************************************************************************************
    '   btnOK_Click
    '****************************************************************************************************
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Applies the chosen type to the selected tasks before the dialog closes. Cancel skips
        ' this step, so nothing changes.
        SaveProperties()
        ' Assume that any changes are saved
        Me.Close()
    End Sub

    Private Sub SaveProperties()

        Dim eDurationType As DalreliaGeneral.eDurationType

        ' The two radio buttons map to exactly two values: if span is checked the type is
        ' SpanTime, otherwise it is WorkTime.
        If (rbnDurationTypeSpan.Checked) Then
            eDurationType = DalreliaGeneral.eDurationType.SpanTime
        Else
            eDurationType = DalreliaGeneral.eDurationType.WorkTime
        End If

        ' This guard covers the early return in the constructor.
        If (mSelectedTasks IsNot Nothing) Then
            mSelectedTasks.ChangeDurationType(eDurationType)
        End If
    End Sub

    Private Sub frmTasksChangeDurationType_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'center the dialog box'
        Me.Top = CInt(MainModule.ofMain.Top + (MainModule.ofMain.Height / 2) - (Me.Height / 2))
        ' The dialog's center is matched to the main form's center. For example, Left 100, main
        ' Width 800 and dialog Width 300 give 100 + 400 - 150 = 350. CInt rounds any half-pixel
        ' result.
        Me.Left = CInt(MainModule.ofMain.Left + (MainModule.ofMain.Width / 2) - (Me.Width / 2))

    End Sub

End Class
