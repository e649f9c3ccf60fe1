' Handles chart toolbar and menu actions: picking a free-slack limit for displayed links, toggling
' the highlight of negative free slack, opening the Dalrelia properties dialog, and resetting
' task-name text length. The four ResetTaskNameLengthToTaskDuration overloads follow one sequence.
' Each reads the reset setting and takes the first properties entry, then remembers the AutoScale
' and Fixed flags and turns AutoSize on. Next it resizes the text boxes of a band, a task
' collection or a single task, and turns AutoScale on if either flag was set. Most actions end
' with pbxChart.Refresh so the chart redraws with the new project state.
Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the dropdown index to a numeric limit and the matching button caption, for example
    ''' index 5 gives limit 10 and caption "&lt;10". Index 0, and any index above 12, gives limit 0
    ''' with the caption "NoLimit".
    ''' </summary>
    Private Sub tscDisplayLinksFSLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tscDisplayLinksFSLimit.SelectedIndexChanged
        ' Selection changes raised while bFormLoaded is still False leave the project untouched.
        If Not bFormLoaded Then Exit Sub
        Dim ilimit As Integer = 0
        Dim tscb As ToolStripComboBox
        tscb = DirectCast(sender, ToolStripComboBox)
        If tscb.SelectedIndex > 0 Then
            Select Case tscb.SelectedIndex
                Case Is = 1
                    ilimit = 2
                    Me.tsbDisplayLinksFSLimit.Text = "<2"
                Case Is = 2
                    ilimit = 3
                    Me.tsbDisplayLinksFSLimit.Text = "<3"
                Case Is = 3
                    ilimit = 4
                    Me.tsbDisplayLinksFSLimit.Text = "<4"
                Case Is = 4
                    ilimit = 5
                    Me.tsbDisplayLinksFSLimit.Text = "<5"
                Case Is = 5
                    ilimit = 10
                    Me.tsbDisplayLinksFSLimit.Text = "<10"
                Case Is = 6
                    ilimit = 15
                    Me.tsbDisplayLinksFSLimit.Text = "<15"
                Case Is = 7
                    ilimit = 30
                    Me.tsbDisplayLinksFSLimit.Text = "<30"
                Case Is = 8
                    ilimit = 60
                    Me.tsbDisplayLinksFSLimit.Text = "<60"
                Case Is = 9
                    ilimit = 90
                    Me.tsbDisplayLinksFSLimit.Text = "<90"
                Case Is = 10
                    ilimit = 120
                    Me.tsbDisplayLinksFSLimit.Text = "<120"
                Case Is = 11
                    ilimit = 180
                    Me.tsbDisplayLinksFSLimit.Text = "<180"
                Case Is = 12
                    ilimit = 365
                    Me.tsbDisplayLinksFSLimit.Text = "<365"
                Case Else
                    ilimit = 0
                    Me.tsbDisplayLinksFSLimit.Text = "NoLimit"
            End Select
        Else
            ilimit = 0
            Me.tsbDisplayLinksFSLimit.Text = "NoLimit"
        End If
        ' Limit 0 is the value stored for "NoLimit".
        mProject.mDisplayLinksFSLimit = ilimit
        bFormLoaded = True
        pbxChart.Refresh() 'reconfigure the links
    End Sub

    Private Sub tsbDisplayLinksHighlightNegFreeSlack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDisplayLinksHighlightNegFreeSlack.Click

        'toggle the current state
        mProject.mDisplayNegFreeSlackHighLighted = Not mProject.mDisplayNegFreeSlackHighLighted
        ' Copies the new state into My.Settings, so the toggle becomes the stored user preference
        ' as well as the project state.
        My.Settings.DisplayNegFreeSlackHighlighted = mProject.mDisplayNegFreeSlackHighLighted
        ' Keeps the button's checked look in step with the toggled value.
        tsbDisplayLinksHighlightNegFreeSlack.Checked = mProject.mDisplayNegFreeSlackHighLighted
        pbxChart.Refresh()
    End Sub

    Private Sub mnuEditPropertiesDalrelia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditPropertiesDalrelia.Click
        'show the dalrelia properties
        Using ofProps As New frmPropertiesDalrelia
            ofProps.ShowDialog()
        End Using
    End Sub

    Private Sub tsbTaskResetTextLength_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTaskResetTextLength.Click
        ' The parameterless overload chooses what to resize from the current selection.
        ResetTaskNameLengthToTaskDuration()
        pbxChart.Refresh()
    End Sub

    ''' <summary>
    ''' Band overload: resizes the task-name boxes of one band and exits at once when pBand is
    ''' Nothing.
    ''' </summary>
    Public Sub ResetTaskNameLengthToTaskDuration(ByVal pBand As cBand)
        Dim bReset As Boolean = True
        Dim opProperties As cProperties = Nothing
        Dim bAutoScale As Boolean = False
        Dim bFixed As Boolean = False

        If pBand Is Nothing Then Exit Sub

        ' When this setting is False, nothing below runs and the properties stay unchanged.
        bReset = My.Settings.DalreliaTasksNameResetToTaskLength
        ' The task-name defaults are read from entry 1 of the project's properties collection.
        opProperties = mProject.PropertiesCollection.Item(1)

        If Not opProperties Is Nothing And bReset = True Then
            bAutoScale = False
            bFixed = False
            ' Both flags are captured before AutoSize is switched on, and afterwards either one of
            ' them switches AutoScale back on.
            If opProperties.TaskNameDefault.AutoScale Then bAutoScale = True
            If opProperties.TaskNameDefault.Fixed Then bFixed = True
            opProperties.TaskNameDefault.AutoSize = True
            ' The resize runs while AutoSize is True, so it uses the autosize path.
            Call ResizeTaskNameTextBoxesUsingAutoSize(pBand)
            If bAutoScale Then
                opProperties.TaskNameDefault.AutoScale = True
            ElseIf bFixed Then
                opProperties.TaskNameDefault.AutoScale = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same sequence as the band overload, applied to a collection of tasks, and it exits when
    ''' pTasks is Nothing.
    ''' </summary>
    Public Sub ResetTaskNameLengthToTaskDuration(ByVal pTasks As colTasks)
        Dim bReset As Boolean = True
        Dim opProperties As cProperties = Nothing
        Dim bAutoScale As Boolean = False
        Dim bFixed As Boolean = False

        If pTasks Is Nothing Then Exit Sub

        bReset = My.Settings.DalreliaTasksNameResetToTaskLength
        opProperties = mProject.PropertiesCollection.Item(1)

        If Not opProperties Is Nothing And bReset = True Then
            bAutoScale = False
            bFixed = False
            If opProperties.TaskNameDefault.AutoScale Then bAutoScale = True
            If opProperties.TaskNameDefault.Fixed Then bFixed = True
            opProperties.TaskNameDefault.AutoSize = True
            Call ResizeTaskNameTextBoxesUsingAutoSize(pTasks)
            If bAutoScale Then
                opProperties.TaskNameDefault.AutoScale = True
            ElseIf bFixed Then
                opProperties.TaskNameDefault.AutoScale = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same sequence again for a single task, and it exits when pTask is Nothing.
    ''' </summary>
    Public Sub ResetTaskNameLengthToTaskDuration(ByVal pTask As cTask)
        Dim bReset As Boolean = True
        Dim opProperties As cProperties = Nothing
        Dim bAutoScale As Boolean = False
        Dim bFixed As Boolean = False

        If pTask Is Nothing Then Exit Sub

        bReset = My.Settings.DalreliaTasksNameResetToTaskLength
        opProperties = mProject.PropertiesCollection.Item(1)

        If Not opProperties Is Nothing And bReset = True Then
            bAutoScale = False
            bFixed = False
            If opProperties.TaskNameDefault.AutoScale Then bAutoScale = True
            If opProperties.TaskNameDefault.Fixed Then bFixed = True
            opProperties.TaskNameDefault.AutoSize = True
            Call ResizeTaskNameTextBoxesUsingAutoSize(pTask)
            If bAutoScale Then
                opProperties.TaskNameDefault.AutoScale = True
            ElseIf bFixed Then
                opProperties.TaskNameDefault.AutoScale = True
            End If
        End If
    End Sub

    Public Sub ResetTaskNameLengthToTaskDuration()
        Dim bReset As Boolean = True
        Dim opProperties As cProperties = Nothing
        Dim bAutoScale As Boolean = False
        Dim bFixed As Boolean = False

        bReset = My.Settings.DalreliaTasksNameResetToTaskLength
        opProperties = mProject.PropertiesCollection.Item(1)

        If Not opProperties Is Nothing And bReset = True Then
            bAutoScale = False
            bFixed = False
            If opProperties.TaskNameDefault.AutoScale Then bAutoScale = True
            If opProperties.TaskNameDefault.Fixed Then bFixed = True
            opProperties.TaskNameDefault.AutoSize = True
            ' A selected band takes precedence over any task selection. If no band is selected and
            ' mSelectedTasks is Nothing, nothing is resized, but AutoSize has still been set to
            ' True.
            If Not mSelectedBand Is Nothing Then
                Call ResizeTaskNameTextBoxesUsingAutoSize(mSelectedBand)
            ElseIf Not mSelectedTasks Is Nothing Then
                ' With more than one selected task the whole collection is resized. With one task
                ' or none, only mSelectedTask is used, if it is set.
                If mSelectedTasks.Count > 1 Then
                    Call ResizeTaskNameTextBoxesUsingAutoSize(mSelectedTasks)
                ElseIf Not mSelectedTask Is Nothing Then
                    Call ResizeTaskNameTextBoxesUsingAutoSize(mSelectedTask)
                End If
            End If
            If bAutoScale Then
                opProperties.TaskNameDefault.AutoScale = True
            ElseIf bFixed Then
                opProperties.TaskNameDefault.AutoScale = True
            End If
        End If
    End Sub

End Class
