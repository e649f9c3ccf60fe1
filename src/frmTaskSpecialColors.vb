''' <summary>
''' Lets the user edit the colors and transparency levels that mark special task states on the
''' chart, plus the task highlight height, and keeps its own copy of those values until they are
''' saved. The constructor copies the current settings into the t-prefixed fields and pushes them
''' into the picture boxes, track bars, labels and numeric box. Only after that does it set
''' bFormLoaded, so events raised while loading do not mark the form as changed. Clicking a picture
''' box or moving a track bar updates the matching field and its preview, and sets
''' bNeedToSaveChanges. SaveProperties writes the fields back and rebuilds pens and brushes. Apply
''' calls it and refreshes the chart, while OK asks first whenever edits are pending.
''' </summary>
Public Class frmTaskSpecialColors
#Region "Member Variables"
    Dim mTasks As colTasks
    ''' <summary>
    ''' Receives the ChartColor group (progress, no-work and constrained values). The constructor
    ''' sets it to the passed properties or, when none are passed, to the project's own.
    ''' </summary>
    Dim mProperties As cProperties
    ''' <summary>
    ''' Supplies the chart-level settings that InitTempVariables reads and SaveProperties writes. It
    ''' also holds the custom color list shared with the color dialog and the chart that Apply
    ''' redraws.
    ''' </summary>
    Dim mProject As cDalreliaProject
    ''' <summary>
    ''' Stays False until the constructor has filled every control, so the Scroll and ValueChanged
    ''' handlers can tell loading apart from user edits.
    ''' </summary>
    Dim bFormLoaded As Boolean = False
    ''' <summary>
    ''' Set by user edits and cleared by SaveProperties; OK only asks whether to save while it is
    ''' True.
    ''' </summary>
    Dim bNeedToSaveChanges As Boolean = False
#End Region
    Sub New(ByVal pProject As cDalreliaProject, Optional ByVal pProperties As cProperties = Nothing)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
        ' With no properties object given, the ChartColor edits go to the project's own
        ' properties.
        If pProperties Is Nothing Then
            mProperties = mProject.Properties
        Else
            mProperties = pProperties
        End If
        InitTempVariables() ' initialize temporary variables values
        LoadDisplayProperties() 'show the temporary values in the controls
        ' Set only after the controls are filled, so the ValueChanged event raised while loading
        ' the numeric box leaves bNeedToSaveChanges False.
        bFormLoaded = True
    End Sub
    'General Color Properties temporary values. 
    Dim tSelectedTask As Color
    Dim tProgress As Color
    Dim tPredecessor As Color
    Dim tSuccessor As Color
    Dim tNoPredecessors As Color
    Dim tCriticalPath As Color
    Dim tMoveImpacted As Color
    Dim tShadowTask As Color
    Dim tFrozen As Color
    Dim tTaskNoWork As Color
    Dim tTaskConstrained As Color
    ''' <summary>
    ''' Transparency runs from 0 to 255. When a color or transparency is changed here, the color's
    ''' alpha becomes 255 minus its transparency, so 0 is opaque and 64 gives alpha 191.
    ''' </summary>
    Dim tSelectedTaskTransparency As Integer
    Dim tProgressTransparency As Integer
    Dim tPredecessorTransparency As Integer
    Dim tSuccessorTransparency As Integer
    Dim tNoPredecessorsTransparency As Integer
    Dim tCriticalPathTransparency As Integer
    Dim tMoveImpactedTransparency As Integer
    Dim tShadowTaskTransparency As Integer
    Dim tFrozenTransparency As Integer
    Dim tTaskNoWorkTransparency As Integer
    Dim tTaskConstrainedTransparency As Integer
    ''' <summary>
    ''' Highlight height in inches, edited through the numeric box rather than a track bar.
    ''' </summary>
    Dim tTaskHighLightHeightInches As Single

    ''' <summary>
    ''' Copies the current settings into the working fields. Selection, link, critical-path,
    ''' impacted, shadow and frozen values and the highlight height come from the project's chart
    ''' properties. Progress, no-work and constrained come from mProperties.ChartColor, which need
    ''' not be the project's. SaveProperties writes each field back to the same source.
    ''' </summary>
    Private Sub InitTempVariables()
        'PropertiesChart ptypecColor are Color and transparency vars so process first.
        With mProject.PropertiesChart
            tCriticalPathTransparency = .CriticalPathTransparency
            tCriticalPath = .CriticalPathColor
            tNoPredecessorsTransparency = .NoPredecessorsTransparency
            tMoveImpactedTransparency = .MoveImpactedTransparency
            tShadowTaskTransparency = .ShadowTaskTransparency
            tFrozenTransparency = .FrozenTransparency
            tNoPredecessors = .NoPredecessorsColor
            tMoveImpacted = .MoveImpactedTasksColor
            tShadowTask = .ShadowTaskColor
            tFrozen = .FrozenColor
            tSelectedTask = .SelectedTaskColor
            tSelectedTaskTransparency = .SelectedTaskTransparency
            tPredecessor = .PredecessorColor
            tSuccessor = .SuccessorColor
            tPredecessorTransparency = .PredecessorTransparency
            tSuccessorTransparency = .SuccessorTransparency
            tTaskHighLightHeightInches = .TaskHighLightHeightInches
        End With
        With mProperties.ChartColor
            tProgress = .Progress
            tProgressTransparency = .ProgressTransparency
            tTaskNoWork = .TaskNoWorkColor
            tTaskNoWorkTransparency = .TaskNoWorkTransparency
            tTaskConstrained = .Constrained
            tTaskConstrainedTransparency = .ConstrainedTransparency
        End With
    End Sub

    ''' <summary>
    ''' Shows the working fields in the controls. Each picture box's BackColor keeps the color with
    ''' its alpha, while Tag gets the same RGB made opaque, because FromArgb with three arguments
    ''' gives alpha 255. pbxColor_Click reads Tag as the dialog's starting color.
    ''' </summary>
    Private Sub LoadDisplayProperties()
        pbxSelectedTask.BackColor = tSelectedTask
        pbxSelectedTask.Tag = Color.FromArgb(tSelectedTask.R, tSelectedTask.G, tSelectedTask.B)

        pbxPredecessor.BackColor = tPredecessor
        pbxPredecessor.Tag = Color.FromArgb(tPredecessor.R, tPredecessor.G, tPredecessor.B)

        pbxSuccessor.BackColor = tSuccessor
        pbxSuccessor.Tag = Color.FromArgb(tSuccessor.R, tSuccessor.G, tSuccessor.B)

        pbxNoPredecessors.BackColor = tNoPredecessors
        pbxNoPredecessors.Tag = Color.FromArgb(tNoPredecessors.R, tNoPredecessors.G, tNoPredecessors.B)

        pbxCriticalPath.BackColor = tCriticalPath
        pbxCriticalPath.Tag = Color.FromArgb(tCriticalPath.R, tCriticalPath.G, tCriticalPath.B)

        pbxImpactedTasks.BackColor = tMoveImpacted
        pbxImpactedTasks.Tag = Color.FromArgb(tMoveImpacted.R, tMoveImpacted.G, tMoveImpacted.B)

        pbxTaskShadow.BackColor = tShadowTask
        pbxTaskShadow.Tag = Color.FromArgb(tShadowTask.R, tShadowTask.G, tShadowTask.B)

        pbxFrozen.BackColor = tFrozen
        pbxFrozen.Tag = Color.FromArgb(tFrozen.R, tFrozen.G, tFrozen.B)

        pbxTaskNoWork.BackColor = tTaskNoWork
        pbxTaskNoWork.Tag = Color.FromArgb(tTaskNoWork.R, tTaskNoWork.G, tTaskNoWork.B)

        pbxTaskConstrained.BackColor = tTaskConstrained
        pbxTaskConstrained.Tag = Color.FromArgb(tTaskConstrained.R, tTaskConstrained.G, tTaskConstrained.B)

        ' Setting a TrackBar or NumericUpDown Value outside its Minimum to Maximum range throws
        ' ArgumentOutOfRangeException, so stored values must fit the ranges the controls were
        ' given.
        tbarSelected.Value = tSelectedTaskTransparency
        tbarPredecessor.Value = tPredecessorTransparency
        tbarSuccessor.Value = tSuccessorTransparency
        tbarNoPreds.Value = tNoPredecessorsTransparency
        tbarCriticalPath.Value = tCriticalPathTransparency
        tbarImpacted.Value = tMoveImpactedTransparency
        tbarTaskShadow.Value = tShadowTaskTransparency
        tbarFrozen.Value = tFrozenTransparency
        tbarTaskNoWork.Value = tTaskNoWorkTransparency
        tbarTaskConstrained.Value = tTaskConstrainedTransparency

        ' Labels show transparency as a percent of 255. For example, 128 / 255 = 0.502 formats as
        ' "50%", and 255 formats as "100%".
        lblSelected.Text = Format(tSelectedTaskTransparency / 255, "##0%")
        lblPredecessor.Text = Format(tPredecessorTransparency / 255, "##0%")
        lblSuccessor.Text = Format(tSuccessorTransparency / 255, "##0%")
        lblNoPredecessors.Text = Format(tNoPredecessorsTransparency / 255, "##0%")
        lblCriticalPath.Text = Format(tCriticalPathTransparency / 255, "##0%")
        lblImpacted.Text = Format(tMoveImpactedTransparency / 255, "##0%")
        lblTaskShadow.Text = Format(tShadowTaskTransparency / 255, "##0%")
        lblFrozen.Text = Format(tFrozenTransparency / 255, "##0%")
        lblTaskNoWork.Text = Format(tTaskNoWorkTransparency / 255, "##0%")
        lblTaskConstrained.Text = Format(tTaskConstrainedTransparency / 255, "##0%")
        ' This raises ValueChanged when the value differs, which copies the value back into
        ' tTaskHighLightHeightInches; bFormLoaded is still False then, so no change is flagged.
        nudTaskHighLightHeightInches.Value = CDec(tTaskHighLightHeightInches)
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim DoCancel As MsgBoxResult
        If bNeedToSaveChanges Then
            ' OkCancel (1) Or AbortRetryIgnore (2) gives 3, the Yes/No/Cancel button set, plus the
            ' question icon. Yes saves, No closes without saving, and Cancel or closing the box
            ' leaves this form open.
            DoCancel = MsgBox(Prompt:="Save Changes?", Buttons:=MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question)
            If DoCancel = MsgBoxResult.Yes Then
                SaveProperties(mProperties)
            ElseIf DoCancel = MsgBoxResult.No Then
                'Just close the form without saving changes.
            Else
                Exit Sub
            End If
        End If
        ' Reached when nothing is pending or after Yes or No; FormClosing then stores the dialog
        ' settings.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Apply_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveProperties(mProperties)
        ' Apply saves without closing, then redraws the project chart so the new colors show at
        ' once.
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Writes every working field back. Chart-level values always go to the project's chart
    ''' properties, and only the ChartColor group goes to pProperties, whose defaults are then saved
    ''' through SaveChartColorDefaults.
    ''' </summary>
    Private Sub SaveProperties(ByVal pProperties As cProperties)
        With mProject.PropertiesChart
            .CriticalPathTransparency = tCriticalPathTransparency
            .CriticalPathColor = tCriticalPath
            ' Critical links take the critical path color just assigned, so this line must follow
            ' the CriticalPathColor assignment.
            .LinkDefault.LinkLineCriticalColor = .CriticalPathColor
            .NoPredecessorsTransparency = tNoPredecessorsTransparency
            .MoveImpactedTransparency = tMoveImpactedTransparency
            .ShadowTaskTransparency = tShadowTaskTransparency
            .FrozenTransparency = tFrozenTransparency
            .NoPredecessorsColor = tNoPredecessors
            .MoveImpactedTasksColor = tMoveImpacted
            .ShadowTaskColor = tShadowTask
            .FrozenColor = tFrozen
            .SelectedTaskColor = tSelectedTask
            .PredecessorColor = tPredecessor
            .SuccessorColor = tSuccessor
            .SelectedTaskTransparency = tSelectedTaskTransparency
            .PredecessorTransparency = tPredecessorTransparency
            .SuccessorTransparency = tSuccessorTransparency
            ' Link pens and link globals are rebuilt only after every link-related color and
            ' transparency above has been set.
            .LinkDefault.UpdatePens(1)
            .LinkDefault.SetLinkGlobals()
            .TaskHighLightHeightInches = tTaskHighLightHeightInches
        End With
        With pProperties.ChartColor
            .Progress = tProgress
            .ProgressTransparency = tProgressTransparency
            .TaskNoWorkColor = tTaskNoWork
            .TaskNoWorkTransparency = tTaskNoWorkTransparency
            .Constrained = tTaskConstrained
            .ConstrainedTransparency = tTaskConstrainedTransparency
            .SaveChartColorDefaults()
        End With

        mProject.PropertiesCollection.UpdatePensAndBrushes() ' Update pens that use transparency after saving all properties.
        ' With the flag cleared, a later OK closes without asking unless more edits follow.
        bNeedToSaveChanges = False
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub pbxColor_Click(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles pbxTaskNoWork.Click, _
         pbxTaskShadow.Click, pbxTaskConstrained.Click, _
         pbxSelectedTask.Click, pbxPredecessor.Click, _
         pbxSuccessor.Click, pbxCriticalPath.Click, _
         pbxNoPredecessors.Click, pbxImpactedTasks.Click, pbxFrozen.Click
        'This method handles processing color selection from for all picture boxes.
        Dim pbx As PictureBox = DirectCast(sender, PictureBox)
        Dim cd As New ColorDialog
        ' Tag holds the color the dialog starts with; LoadDisplayProperties sets it, and
        ' SetDisplayColor sets it again after each pick.
        Dim pColor As Color = CType(pbx.Tag, Color)
        Dim dlgResult As DialogResult
        cd.SolidColorOnly = False
        cd.Color = pColor
        ' The project's custom colors are passed in only when the list exists and is not empty.
        ' After OK, any custom colors left in the dialog are stored back on the project.
        If Not mProject.Properties.CustomColors Is Nothing Then
            If mProject.Properties.CustomColors.Length > 0 Then cd.CustomColors = mProject.Properties.CustomColors
        End If
        dlgResult = cd.ShowDialog
        If dlgResult = Windows.Forms.DialogResult.OK Then
            If cd.CustomColors.Length > 0 Then mProject.Properties.CustomColors = cd.CustomColors
            ' Only the RGB of the chosen color is kept; SetDisplayColor supplies the alpha from
            ' that item's current transparency.
            SetDisplayColor(pbx, cd.Color)
        End If
        bNeedToSaveChanges = True
        btnApply.Focus()
    End Sub

    ''' <summary>
    ''' Finds the working field by the picture box Name and rebuilds it from the chosen RGB with
    ''' alpha 255 minus that item's transparency; transparency 100, for example, gives alpha 155.
    ''' The result becomes both the preview and the Tag. A name matching no case changes nothing.
    ''' </summary>
    Private Sub SetDisplayColor(ByVal pPB As PictureBox, ByVal pColor As Color)
        Select Case pPB.Name
            Case Is = "pbxSelectedTask"
                tSelectedTask = Color.FromArgb(255 - tSelectedTaskTransparency, pColor)
                pPB.BackColor = tSelectedTask
                pPB.Tag = tSelectedTask
            Case Is = "pbxCriticalPath"
                tCriticalPath = Color.FromArgb(255 - tCriticalPathTransparency, pColor)
                pPB.BackColor = tCriticalPath
                pPB.Tag = tCriticalPath
            Case Is = "pbxFrozen"
                tFrozen = Color.FromArgb(255 - tFrozenTransparency, pColor)
                pPB.BackColor = tFrozen
                pPB.Tag = tFrozen
            Case Is = "pbxImpactedTasks"
                tMoveImpacted = Color.FromArgb(255 - tMoveImpactedTransparency, pColor)
                pPB.BackColor = tMoveImpacted
                pPB.Tag = tMoveImpacted
            Case Is = "pbxTaskShadow"
                tShadowTask = Color.FromArgb(255 - tShadowTaskTransparency, pColor)
                pPB.BackColor = tShadowTask
                pPB.Tag = tShadowTask
            Case Is = "pbxNoPredecessors"
                tNoPredecessors = Color.FromArgb(255 - tNoPredecessorsTransparency, pColor)
                pPB.BackColor = tNoPredecessors
                pPB.Tag = tNoPredecessors
            Case Is = "pbxPredecessor"
                tPredecessor = Color.FromArgb(255 - tPredecessorTransparency, pColor)
                pPB.BackColor = tPredecessor
                pPB.Tag = tPredecessor
            Case Is = "pbxProgress"
                tProgress = Color.FromArgb(255 - tProgressTransparency, pColor)
                pPB.BackColor = tProgress
                pPB.Tag = tProgress
            Case Is = "pbxSuccessor"
                tSuccessor = Color.FromArgb(255 - tSuccessorTransparency, pColor)
                pPB.BackColor = tSuccessor
                pPB.Tag = tSuccessor
            Case Is = "pbxTaskNoWork"
                tTaskNoWork = Color.FromArgb(255 - tTaskNoWorkTransparency, pColor)
                pPB.BackColor = tTaskNoWork
                pPB.Tag = tTaskNoWork
            Case Is = "pbxTaskConstrained"
                tTaskConstrained = Color.FromArgb(255 - tTaskConstrainedTransparency, pColor)
                pPB.BackColor = tTaskConstrained
                pPB.Tag = tTaskConstrained
        End Select
    End Sub

    Private Sub SetDisplayTransparency(ByVal pTB As TrackBar)
        'pTB name contains the corresponding color name to indentify which transparecy to change.
        'pTB value contains the transparency value to use.
        'Label text must be updated to reflect the transparency value.
        Select Case pTB.Name
            Case Is = "tbarSelected"
                tSelectedTaskTransparency = pTB.Value
                lblSelected.Text = Format(tSelectedTaskTransparency / 255, "##0%")
                ' Keeps the RGB and replaces only the alpha. For example, a value of 51 gives
                ' alpha 204 and the label "20%".
                tSelectedTask = Color.FromArgb(255 - tSelectedTaskTransparency, tSelectedTask.R, tSelectedTask.G, tSelectedTask.B)
                pbxSelectedTask.BackColor = tSelectedTask
                ' Refresh repaints the preview immediately, so it follows the slider while it is
                ' dragged.
                pbxSelectedTask.Refresh()
            Case Is = "tbarCriticalPath"
                tCriticalPathTransparency = pTB.Value
                lblCriticalPath.Text = Format(tCriticalPathTransparency / 255, "##0%")
                tCriticalPath = Color.FromArgb(255 - tCriticalPathTransparency, tCriticalPath.R, tCriticalPath.G, tCriticalPath.B)
                pbxCriticalPath.BackColor = tCriticalPath
                pbxCriticalPath.Refresh()
            Case Is = "tbarFrozen"
                tFrozenTransparency = pTB.Value
                lblFrozen.Text = Format(tFrozenTransparency / 255, "##0%")
                tFrozen = Color.FromArgb(255 - tFrozenTransparency, tFrozen.R, tFrozen.G, tFrozen.B)
                pbxFrozen.BackColor = tFrozen
                pbxFrozen.Refresh()
            Case Is = "tbarImpacted"
                tMoveImpactedTransparency = pTB.Value
                lblImpacted.Text = Format(tMoveImpactedTransparency / 255, "##0%")
                tMoveImpacted = Color.FromArgb(255 - tMoveImpactedTransparency, tMoveImpacted.R, tMoveImpacted.G, tMoveImpacted.B)
                pbxImpactedTasks.BackColor = tMoveImpacted
                pbxImpactedTasks.Refresh()
            Case Is = "tbarTaskShadow"
                tShadowTaskTransparency = pTB.Value
                lblTaskShadow.Text = Format(tShadowTaskTransparency / 255, "##0%")
                tShadowTask = Color.FromArgb(255 - tShadowTaskTransparency, tShadowTask.R, tShadowTask.G, tShadowTask.B)
                pbxTaskShadow.BackColor = tShadowTask
                pbxTaskShadow.Refresh()
            Case Is = "tbarNoPreds"
                tNoPredecessorsTransparency = pTB.Value
                lblNoPredecessors.Text = Format(tNoPredecessorsTransparency / 255, "##0%")
                tNoPredecessors = Color.FromArgb(255 - tNoPredecessorsTransparency, tNoPredecessors.R, tNoPredecessors.G, tNoPredecessors.B)
                pbxNoPredecessors.BackColor = tNoPredecessors
                pbxNoPredecessors.Refresh()
            Case Is = "tbarPredecessor"
                tPredecessorTransparency = pTB.Value
                lblPredecessor.Text = Format(tPredecessorTransparency / 255, "##0%")
                tPredecessor = Color.FromArgb(255 - tPredecessorTransparency, tPredecessor.R, tPredecessor.G, tPredecessor.B)
                pbxPredecessor.BackColor = tPredecessor
                pbxPredecessor.Refresh()
            Case Is = "tbarSuccessor"
                tSuccessorTransparency = pTB.Value
                lblSuccessor.Text = Format(tSuccessorTransparency / 255, "##0%")
                tSuccessor = Color.FromArgb(255 - tSuccessorTransparency, tSuccessor.R, tSuccessor.G, tSuccessor.B)
                pbxSuccessor.BackColor = tSuccessor
                pbxSuccessor.Refresh()
            Case Is = "tbarTaskNoWork"
                tTaskNoWorkTransparency = pTB.Value
                lblTaskNoWork.Text = Format(tTaskNoWorkTransparency / 255, "##0%")
                tTaskNoWork = Color.FromArgb(255 - tTaskNoWorkTransparency, tTaskNoWork.R, tTaskNoWork.G, tTaskNoWork.B)
                pbxTaskNoWork.BackColor = tTaskNoWork
                pbxTaskNoWork.Refresh()
            Case Is = "tbarTaskConstrained"
                tTaskConstrainedTransparency = pTB.Value
                lblTaskConstrained.Text = Format(tTaskConstrainedTransparency / 255, "##0%")
                tTaskConstrained = Color.FromArgb(255 - tTaskConstrainedTransparency, tTaskConstrained.R, tTaskConstrained.G, tTaskConstrained.B)
                pbxTaskConstrained.BackColor = tTaskConstrained
                pbxTaskConstrained.Refresh()
        End Select
    End Sub
    ''' <summary>
    ''' One handler serves all ten track bars. It ignores events until construction is done, then
    ''' SetDisplayTransparency picks the field by the sender's Name, and the form is marked as
    ''' changed.
    ''' </summary>
    Private Sub tbarSelected_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbarSelected.Scroll, tbarImpacted.Scroll, tbarNoPreds.Scroll, tbarCriticalPath.Scroll, tbarSuccessor.Scroll, tbarPredecessor.Scroll, tbarTaskNoWork.Scroll, tbarTaskShadow.Scroll, tbarFrozen.Scroll, tbarTaskConstrained.Scroll
        If Not bFormLoaded Then Exit Sub
        Dim pTB As TrackBar = DirectCast(sender, TrackBar)
        SetDisplayTransparency(pTB)
        bNeedToSaveChanges = True
    End Sub
    Private Sub frm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs on every close route (OK, Cancel or the window's close box), so the dialog settings
        ' are stored even when the colors are not saved.
        SaveDialogSettingsToFile(Me)
    End Sub
    Private Sub frmTaskSpecialColors_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the form over ofMain. For example, a main window with Top 100 and Height 800 and
        ' a 400-high form give 100 + 400 - 200 = 300.
        Me.Top = CInt(ofMain.Top + ofMain.Height / 2 - Me.Height / 2)
        Me.Left = CInt(ofMain.Left + ofMain.Width / 2 - Me.Width / 2)
        ' The title carries the project's ID, so dialogs for different projects can be told apart.
        Me.Text = "P:" & mProject.ID.ToString & "-Activity Special Display Colors"
        ' The saved dialog settings are loaded after the centering and title are set.
        LoadDialogSettingsFromFile(Me, True, True, True)
    End Sub

    Private Sub nudTaskHighLightHeightInches_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTaskHighLightHeightInches.ValueChanged
        ' Stores the box value as a Single on every change, including the one raised while
        ' loading; only changes made after loading mark the form as changed.
        tTaskHighLightHeightInches = Convert.ToSingle(nudTaskHighLightHeightInches.Value)
        If bFormLoaded Then bNeedToSaveChanges = True
    End Sub
End Class
