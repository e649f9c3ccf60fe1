''' <summary>
''' Dialog that gathers three choices (band scope, which tasks, successor integrity) into public
''' fields for the caller to read after it closes. Load sets the default control states, OK copies
''' the controls into the fields, and Cancel closes without touching them.
''' </summary>
Public Class frmAcceptEarlyStartLateStart

    Public mScopeSelectedBand As Boolean
    Public mActivitiesStartedOnly As Boolean
    Public mEnforceSuccessorIntegrity As Boolean

    Dim bChangingState As Boolean

    Private Sub frmAcceptEarlyStartLateStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bChangingState = True
        rbnSelectedBandOnly.Checked = False
        rbnAllTasks.Checked = True
        rbnStartedTasksOnly.Checked = True
        rbnAllIncompleteTasks.Checked = False
        chkEnforceIntegrity.Checked = True
        bChangingState = False
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Anything other than the all-incomplete option counts as started-only, so the field is
        ' true even if neither option button is checked.
        If rbnAllIncompleteTasks.Checked Then
            mActivitiesStartedOnly = False
        Else
            mActivitiesStartedOnly = True
        End If

        If rbnSelectedBandOnly.Checked Then
            mScopeSelectedBand = True
        Else
            mScopeSelectedBand = False
        End If

        If chkEnforceIntegrity.Checked Then
            mEnforceSuccessorIntegrity = True
        Else
            mEnforceSuccessorIntegrity = False
        End If

        ' The caller tells OK from Cancel by this result, and the fields reflect the user's
        ' choices only after OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
