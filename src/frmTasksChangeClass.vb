' A dialog that assigns one properties entry, chosen from the project's PropertiesCollection, to
' every task in a selection. The constructor stores the project first, because
' LoadPropertiesCollection reads it. It then fills the combo and preselects the entry whose ID
' matches the first selected task's properties. OK passes the chosen entry to the collection's
' ChangeClass and closes the dialog.
Imports Dalrelia.DalreliaGeneral
Public Class frmTasksChangeClass

    Private bNeedToSaveChanges As Boolean
    Private bFormLoaded As Boolean
    Private mDisplayedTask As cTask
    Private mSelectedTasks As colTasks
    Private mProperties As cProperties
    Private mChart As frmChart
    Private tTaskDurationType As eDurationType
    Private mProject As cDalreliaProject

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pSelectedTasks As colTasks)
        InitializeComponent()

        If pSelectedTasks Is Nothing Then
            MsgBox("No Selected Activities", MsgBoxStyle.Information)
        Else
            mProject = pProject
            mSelectedTasks = pSelectedTasks
            mDisplayedTask = pSelectedTasks.ItemIndexOf(1)
            LoadPropertiesCollection(mDisplayedTask.Properties)
            btnOK.Focus()
        End If

    End Sub

    Private Sub LoadPropertiesCollection(ByVal pTaskProperties As cProperties)
        cboProperties.Items.Clear()
        Dim iProperties As cProperties
        ' iIndex stays -1 until a match is found, and iNewIndex tracks each item's position; with
        ' IDs 4, 7, 9 and a task ID of 7, iIndex ends at 1. If IDs repeat the last match wins, and
        ' with no match nothing is selected.
        Dim iIndex As Integer = -1
        Dim iNewIndex As Integer = 0

        For Each iProperties In mProject.PropertiesCollection.PropertiesList
            cboProperties.Items.Add(iProperties)
            If iProperties.ID = pTaskProperties.ID Then iIndex = iNewIndex
            iNewIndex += 1
        Next
        If iIndex >= 0 Then cboProperties.SelectedIndex = iIndex

    End Sub

    Private Sub cbo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProperties.KeyPress
        ' Typed keys are discarded, so only a pick from the list changes the entry.
        e.Handled = True
        btnOK.Focus()
    End Sub

    Private Sub cbo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProperties.SelectedValueChanged
        btnOK.Focus()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveProperties()
        Me.Close()
    End Sub

    Private Sub SaveProperties()
        'save the changes the Class assigned toSelectedTasks
        ' Called by OKButon Click
        Dim iProperties As cProperties = DirectCast(cboProperties.SelectedItem, cProperties)
        If mSelectedTasks Is Nothing Then Exit Sub
        mSelectedTasks.ChangeClass(iProperties)
    End Sub

    Private Sub frmTasksChangeClass_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Centres the dialog on the main form from its position and size.
        Me.Top = CInt(MainModule.ofMain.Top + (MainModule.ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt(MainModule.ofMain.Left + (MainModule.ofMain.Width / 2) - (Me.Width / 2))

    End Sub

End Class
