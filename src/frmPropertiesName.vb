' Edits how an activity, milestone or band name label is drawn: its colors, background
' transparency, font, border, sizing mode, offsets and minimum width. Each constructor records the
' note being edited, the class properties that hold its defaults and a Clone of the note's
' properties. Every control handler changes only that clone and repaints the preview.
' LoadProperties fills the controls while bFormLoaded is False, so change events raised during
' loading do nothing. OK or Apply runs SaveProperties, which writes the clone to the note, the
' class default, the selected items or every class, depending on the two checkboxes, and then the
' chart is repainted.
Option Explicit On
Imports System.Drawing.Drawing2D

Public Class frmPropertiesName
    ''' <summary>
    ''' Guard flag for the change handlers. It is False while LoadProperties assigns control values,
    ''' so events raised by those assignments do not mark the form as changed or write back into the
    ''' clone.
    ''' </summary>
    Private bFormLoaded As Boolean = False
    ''' <summary>
    ''' Set by every user edit. OK saves only when this is True, and Apply clears it after saving.
    ''' </summary>
    Private bNeedToSaveChanges As Boolean = False
    Private mNote As cTextBox
    Private mSelectedTask As cTask
    Private tNoteType As DalreliaGeneral.eNoteType
    Private tClassName As String
    Private mSelectedTasks As colTasks
    Private mSelectedBands As colBands
    ''' <summary>
    ''' Working copy that all edits go to. It starts as a Clone of the note's properties, so the
    ''' note itself is untouched until SaveProperties. After a non-class save the note is pointed at
    ''' this same object, and from then on later edits reach the note directly.
    ''' </summary>
    Private tPropertiesName As cPropertiesTextBox
    ''' <summary>
    ''' Class properties of the selected task or band. They supply the TaskNameDefault,
    ''' BandNameDefault and MileStoneNameDefault objects that the note is compared with and saved
    ''' into.
    ''' </summary>
    Private tPropertiesClass As cProperties
    Private ChkBoxTip As New ToolTip
    Private mProject As cDalreliaProject

#Region "ConstructorsAndFormLoading"
    ''' <summary>
    ''' Opens the dialog for one note that belongs to a task. The title says Class or Custom
    ''' depending on whether Equals reports that the note's properties match the class default for
    ''' its note type. Any other note type gets a generic title.
    ''' </summary>
    Public Sub New(ByVal pNote As cTextBox, ByVal pSelectedTask As cTask, ByVal pProject As cDalreliaProject)

        ' This call is required by the  Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mNote = pNote
        mSelectedTask = pSelectedTask
        tNoteType = pNote.NoteType
        tPropertiesClass = pSelectedTask.Properties
        mProject = pProject
        If mNote.NoteType = DalreliaGeneral.eNoteType.TaskName Then
            tPropertiesName = mNote.PropertiesNote.Clone
            If mNote.PropertiesNote.Equals(tPropertiesClass.TaskNameDefault) = True Then
                Me.Text = String.Concat("P:", mProject.ID.ToString, " Activity:", pNote.Task.ID, " - Class Name Properties")
            Else
                Me.Text = String.Concat("P:", mProject.ID.ToString, " Activity:", pNote.Task.ID, " - Custom Name Properties")
            End If
            gbxTaskNameDisplay.Text = "Activity Name Display:"
        ElseIf mNote.NoteType = DalreliaGeneral.eNoteType.BandName Then
            tPropertiesName = mNote.PropertiesNote.Clone
            If mNote.PropertiesNote.Equals(tPropertiesClass.BandNameDefault) = True Then
                Me.Text = String.Concat("P:", mProject.ID.ToString, " Band:", pNote.Band.ID, " - Class Name Properties")
            Else
                Me.Text = String.Concat("P:", mProject.ID.ToString, " Band:", pNote.Band.ID, " - Custom Name Properties")
            End If
            gbxTaskNameDisplay.Text = "Band Name Display:"
        ElseIf mNote.NoteType = DalreliaGeneral.eNoteType.MileStoneName Then
            tPropertiesName = mNote.PropertiesNote.Clone
            If mNote.PropertiesNote.Equals(tPropertiesClass.MileStoneNameDefault) = True Then
                Me.Text = String.Concat("P:", mProject.ID.ToString, " MileStone:", pNote.Task.ID, " - Class Name Properties")
            Else
                Me.Text = String.Concat("P:", mProject.ID.ToString, " MileStone:", pNote.Task.ID, " - Custom Name Properties")
            End If
            gbxTaskNameDisplay.Text = "MileStone Name Display:"
        Else
            tPropertiesName = mNote.PropertiesNote.Clone
            Me.Text = "P:" & mProject.ID.ToString & "-Name Properties"
            gbxTaskNameDisplay.Text = "Name Display:"
        End If
    End Sub

    ''' <summary>
    ''' Opens the dialog for one note that belongs to a band. The class properties come from the
    ''' band, and the titles leave out the project ID prefix used by the task overload.
    ''' </summary>
    Public Sub New(ByVal pNote As cTextBox, ByVal pSelectedBand As cBand, ByVal pProject As cDalreliaProject)

        ' This call is required by the  Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mNote = pNote
        tNoteType = pNote.NoteType
        tPropertiesClass = pSelectedBand.Properties
        mProject = pProject
        If mNote.NoteType = DalreliaGeneral.eNoteType.BandName Then
            tPropertiesName = mNote.PropertiesNote.Clone
            If mNote.PropertiesNote.Equals(tPropertiesClass.BandNameDefault) = True Then
                Me.Text = String.Concat("Band:", pNote.Band.ID, " -  Class Name Properties")
            Else
                Me.Text = String.Concat("Band:", pNote.Band.ID, " -  Custom Name Properties")
            End If
            gbxTaskNameDisplay.Text = "Band Name Display:"
        Else
            tPropertiesName = mNote.PropertiesNote.Clone
            Me.Text = "Name Properties"
            gbxTaskNameDisplay.Text = "Name Display:"
        End If
    End Sub

    ''' <summary>
    ''' Opens the dialog for several selected activities. It edits the TaskName note of
    ''' pSelectedTask, which may be a milestone name. When more than one task is selected,
    ''' SaveProperties passes the result on to the whole collection.
    ''' </summary>
    Public Sub New(ByVal pSelectedTasks As colTasks, ByVal pSelectedTask As cTask, ByVal pProject As cDalreliaProject)

        ' This call is required by the  Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mProject = pProject
        ' With no selection it shows the message and returns before mSelectedTasks, mNote or the
        ' clone are assigned.
        If pSelectedTasks Is Nothing Then
            MsgBox("No Selected Activities", MsgBoxStyle.Information)
            Exit Sub
        End If
        mSelectedTasks = pSelectedTasks
        tPropertiesClass = pSelectedTask.Properties
        mNote = pSelectedTask.TaskName
        ' Only task and milestone names are accepted. Any other type shows the message and leaves
        ' tPropertiesName unset.
        If mNote.NoteType = DalreliaGeneral.eNoteType.TaskName Then
            tPropertiesName = mNote.PropertiesNote.Clone
            Me.Text = "Selected Activities: Name Properties"
        ElseIf mNote.NoteType = DalreliaGeneral.eNoteType.MileStoneName Then
            tPropertiesName = mNote.PropertiesNote.Clone
            Me.Text = "Selected Milestones: Name Properties"
        Else
            MsgBox("InValid Note Type", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Opens the dialog for several selected bands. The FirstBand's name note and class properties
    ''' act as the template, and each failed check shows a message and returns early.
    ''' </summary>
    Public Sub New(ByVal pSelectedBands As colBands, ByVal pProject As cDalreliaProject)

        ' This call is required by the  Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        mProject = pProject
        If pSelectedBands Is Nothing Then
            MsgBox("No Selected Bands", MsgBoxStyle.Information)
            Exit Sub
        End If
        mSelectedBands = pSelectedBands
        Dim pSelectedBand As cBand = pSelectedBands.FirstBand
        If pSelectedBand Is Nothing Then
            MsgBox("Invalid First Band", MsgBoxStyle.Information)
            Exit Sub
        End If
        mNote = pSelectedBand.BandName
        If mNote Is Nothing Then
            MsgBox("Invalid Band Name", MsgBoxStyle.Information)
            Exit Sub
        End If
        If mNote.NoteType = DalreliaGeneral.eNoteType.BandName Then
            tPropertiesName = mNote.PropertiesNote.Clone
            tPropertiesClass = pSelectedBand.Properties
        Else
            MsgBox("InValid Note Type", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Me.Text = "Selected Bands: Name Properties"
    End Sub
    ''' <summary>
    ''' Rebuilds the title after a save, because the note may now point at a class default and the
    ''' Class/Custom wording can change. Unlike the first constructor, it adds no project ID prefix.
    ''' </summary>
    Private Sub DisplayFormTitle()
        If mNote.NoteType = DalreliaGeneral.eNoteType.TaskName Then
            If mNote.PropertiesNote.Equals(tPropertiesClass.TaskNameDefault) = True Then
                Me.Text = String.Concat("Activity:", mNote.Task.ID, " - Class Name Properties")
            Else
                Me.Text = String.Concat("Activity:", mNote.Task.ID, " - Custom Name Properties")
            End If
            gbxTaskNameDisplay.Text = "Activity Name Display:"
        ElseIf mNote.NoteType = DalreliaGeneral.eNoteType.BandName Then
            If mNote.PropertiesNote.Equals(tPropertiesClass.BandNameDefault) = True Then
                Me.Text = String.Concat("Band:", mNote.Band.ID, " - Class Name Properties")
            Else
                Me.Text = String.Concat("Band:", mNote.Band.ID, " - Custom Name Properties")
            End If
            gbxTaskNameDisplay.Text = "Band Name Display:"
        ElseIf mNote.NoteType = DalreliaGeneral.eNoteType.MileStoneName Then
            If mNote.PropertiesNote.Equals(tPropertiesClass.MileStoneNameDefault) = True Then
                Me.Text = String.Concat("MileStone:", mNote.Task.ID, " - Class Name Properties")
            Else
                Me.Text = String.Concat("MileStone:", mNote.Task.ID, " - Custom Name Properties")
            End If
            gbxTaskNameDisplay.Text = "MileStone Name Display:"
        Else
            Me.Text = "Name Properties"
            gbxTaskNameDisplay.Text = "Name Display:"
        End If
    End Sub

    ''' <summary>
    ''' Shared handler for the four color swatches. The swatch's BackColor is both the starting
    ''' dialog color and the stored result, and the control Name chooses which property of the clone
    ''' receives it. Renaming a swatch control would silently stop its color from being saved.
    ''' </summary>
    Private Sub NoteColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoteForeColor.Click, txtNoteBackColor.Click, txtNoteBorderColor.Click, txtNoteHiddenColor.Click
        If Me.bFormLoaded = False Then Exit Sub
        Dim pTextBox As TextBox = CType(sender, TextBox)
        Dim objColorDialog As New ColorDialog
        objColorDialog.Color = pTextBox.BackColor
        Dim pProperties As cProperties = mProject.Properties
        ' The project's CustomColors are loaded into the dialog and written back after OK, so
        ' custom colors picked here carry over to later color dialogs.
        If Not pProperties.CustomColors Is Nothing AndAlso pProperties.CustomColors.Length > 0 Then
            objColorDialog.CustomColors = pProperties.CustomColors
        End If
        Dim pDialogResult As System.Windows.Forms.DialogResult = objColorDialog.ShowDialog()
        If pDialogResult = Windows.Forms.DialogResult.OK Then
            bNeedToSaveChanges = True
            pTextBox.BackColor = objColorDialog.Color
            If objColorDialog.CustomColors.Length > 0 Then
                pProperties.CustomColors = objColorDialog.CustomColors
            End If
            Select Case pTextBox.Name
                Case "txtNoteBackColor"
                    tPropertiesName.BackColor = pTextBox.BackColor
                Case "txtNoteForeColor"
                    tPropertiesName.ForeColor = pTextBox.BackColor
                Case "txtNoteHiddenColor"
                    tPropertiesName.HiddenColor = pTextBox.BackColor
                Case "txtNoteBorderColor"
                    ' The border color is written to the clone's own line style, which is also the
                    ' object held in txtNoteBorderColor.Tag.
                    tPropertiesName.BorderLineStyle.LineColor = pTextBox.BackColor
            End Select
        End If
        pProperties = Nothing
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Pairs with LoadDialogSettingsFromFile in Load, so the dialog settings are saved on every
    ''' close, whether through OK or otherwise.
    ''' </summary>
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    ''' <summary>
    ''' Centers the dialog over ofMain. For example, with ofMain.Top 100, ofMain.Height 800 and a
    ''' dialog Height of 400, Top becomes 100 + 400 - 200 = 300. Loading the settings and the
    ''' controls happens after that.
    ''' </summary>
    Private Sub frmPropertiesTextBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        LoadDialogSettingsFromFile(Me, True, True, True)
        Dim pProperties As cProperties = mProject.Properties
        ' This check compares with the project-level defaults. LoadProperties afterwards
        ' re-derives chkApplyToClassSettings from the task's or band's class, so the effect that
        ' remains from here is that chkApplyToAllClasses is cleared when the note matches the
        ' project default.
        Select Case mNote.NoteType
            Case DalreliaGeneral.eNoteType.BandName
                If pProperties.BandNameDefault.Equals(mNote.PropertiesNote) Then
                    chkApplyToClassSettings.Checked = True
                    chkApplyToAllClasses.Checked = False
                End If
            Case DalreliaGeneral.eNoteType.TaskName
                If pProperties.TaskNameDefault.Equals(mNote.PropertiesNote) Then
                    chkApplyToClassSettings.Checked = True
                    chkApplyToAllClasses.Checked = False
                End If
            Case DalreliaGeneral.eNoteType.MileStoneName
                If pProperties.MileStoneNameDefault.Equals(mNote.PropertiesNote) Then
                    chkApplyToClassSettings.Checked = True
                    chkApplyToAllClasses.Checked = False
                End If
        End Select
        pProperties = Nothing
        LoadProperties()
        LoadToolTips()
        ' LoadProperties raises no edits, so the form opens unchanged, with Apply disabled.
        bNeedToSaveChanges = False
        btnApply.Enabled = False
        btnOK.Focus()
    End Sub

    Private Sub LoadToolTips()
        ' The delays are in milliseconds: a tip stays up for 10 seconds and appears after 0.6
        ' seconds. ShowAlways keeps tips working even when the form is not active.
        ChkBoxTip.AutoPopDelay = 10000
        ChkBoxTip.InitialDelay = 600
        ChkBoxTip.ReshowDelay = 500
        ChkBoxTip.ShowAlways = True
        ChkBoxTip.SetToolTip(Me.rbnNoteAutoSize, _
        "Resize the text border to fit the name within the activity" & vbCrLf & " duration or the minimum name length setting")
        ChkBoxTip.SetToolTip(Me.rbnNoteAutoScale, _
        "Rescale the text border to span the same days and rows " & vbCrLf & _
        " whenever the days per inch or rows per inch settings are changed")
        ChkBoxTip.SetToolTip(Me.rbnNoteFixed, "Fixed text border size, does not re-scale or autosize")
        ChkBoxTip.SetToolTip(Me.chkNoteDisplayBorder, "Display a border around the name")
        ChkBoxTip.SetToolTip(Me.chkNoteAllCaps, "Display the name in all capital letters")
        ChkBoxTip.SetToolTip(Me.nudTaskNameXOffsetInches, "X-Offset for the name from the duration start")
        ChkBoxTip.SetToolTip(Me.nudTaskNameYOffsetInches, "Y-Offset for the name from the duration start")
        ChkBoxTip.SetToolTip(Me.nudTextMinLengthInches, "The minimum width for the name when autosizing or scaling")
        ChkBoxTip.SetToolTip(Me.tbarNoteBackgroundTransparency, "The transparency setting for the background fill color")
        ChkBoxTip.SetToolTip(Me.pbxNoteDisplay, "Name font, click to change")
        ChkBoxTip.SetToolTip(Me.txtNoteForeColor, "Name text color, click to change")
        ChkBoxTip.SetToolTip(Me.txtNoteBackColor, "Name text box background fill color, click to change")
        ChkBoxTip.SetToolTip(Me.txtNoteBorderColor, "Text box border color when enabled, click to change")
        ChkBoxTip.SetToolTip(Me.txtNoteHiddenColor, "The color of the hidden 'i' icon when the name is hidden, click to change")
    End Sub

#End Region
#Region "SaveAndLoad"
    ''' <summary>
    ''' Saves only when something changed, but always repaints the chart before closing.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Me.bNeedToSaveChanges = True Then SaveProperties()
        mProject.ProjChart.pbxChartRefresh()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies the working clone into the controls. It is also called again after a reset to
    ''' default, when tPropertiesName has just been replaced. bFormLoaded is held False throughout,
    ''' so the CheckedChanged and ValueChanged events raised here are ignored.
    ''' </summary>
    Private Sub LoadProperties()
        bFormLoaded = False
        Dim pPropertiesName As cPropertiesTextBox = tPropertiesName
        ' The GUID and the class-default check use the note's current properties object, not the
        ' clone, so they show what is actually stored on the note.
        Me.lblGUID.Text = mNote.PropertiesNote.globalID
        If Me.PropertiesEqualsDefault(mNote.PropertiesNote) Then
            chkApplyToClassSettings.Checked = True
        Else
            chkApplyToClassSettings.Checked = False
        End If
        txtNoteForeColor.BackColor = pPropertiesName.ForeColor
        txtNoteBackColor.BackColor = pPropertiesName.BackColorRGB
        txtNoteBorderColor.BackColor = pPropertiesName.BorderLineStyle.LineColor
        txtNoteHiddenColor.BackColor = pPropertiesName.HiddenColor
        tbarNoteBackgroundTransparency.Value = pPropertiesName.BackColorTransparency
        chkNoteAllCaps.Checked = pPropertiesName.AllCaps
        rbnNoteAutoSize.Checked = pPropertiesName.AutoSize
        rbnNoteAutoScale.Checked = pPropertiesName.AutoScale
        rbnNoteFixed.Checked = pPropertiesName.Fixed
        nudTaskNameXOffsetInches.Value = CDec(pPropertiesName.NameOffsetXInches)
        nudTaskNameYOffsetInches.Value = CDec(pPropertiesName.NameOffsetYInches)
        nudTextMinLengthInches.Value = CDec(pPropertiesName.TextMinWidthInches)
        chkNoteDisplayBorder.Checked = pPropertiesName.DisplayBorderLine
        nudNoteBorderLineWidth.Value = CDec(pPropertiesName.BorderLineStyle.LineWidthInches)
        ' SelectedIndex is set only when the stored dash style falls within the combo's item list.
        ' Otherwise the combo keeps its previous selection.
        If pPropertiesName.BorderLineStyle.LineDashStyle < cboNoteBorderStyle.Items.Count Then
            cboNoteBorderStyle.SelectedIndex = CInt(pPropertiesName.BorderLineStyle.LineDashStyle)
        End If
        ' The Tags give the handlers and the Paint event a reference to the clone and its line
        ' style. They are reassigned on every load, so after a reset they point at the new clone,
        ' not the old one.
        nudNoteBorderLineWidth.Tag = pPropertiesName.BorderLineStyle
        pbxNoteDisplay.Tag = tPropertiesName
        txtNoteBorderColor.Tag = pPropertiesName.BorderLineStyle
        cboNoteBorderStyle.Tag = pPropertiesName.BorderLineStyle
        pPropertiesName = Nothing
        btnOK.Focus()
        bFormLoaded = True
    End Sub
    ''' <summary>
    ''' Writes the clone out according to the note type and chkApplyToClassSettings. With the box
    ''' checked, the clone's values are copied into the shared class default. For bands the note is
    ''' then pointed at that default; for tasks and milestones the task list resets names to the
    ''' class default. With the box unchecked, the note takes the clone object itself.
    ''' </summary>
    Private Sub SaveProperties()
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        Dim pPropertiesName As cPropertiesTextBox = tPropertiesName
        Select Case mNote.NoteType
            Case DalreliaGeneral.eNoteType.BandName
                If chkApplyToClassSettings.Checked Then
                    tPropertiesClass.BandNameDefault.SetPropertiesEqual(tPropertiesName)
                    mNote.PropertiesNote = tPropertiesClass.BandNameDefault
                Else
                    mNote.PropertiesNote = tPropertiesName
                End If
            Case DalreliaGeneral.eNoteType.TaskName
                If chkApplyToClassSettings.Checked Then
                    tPropertiesClass.TaskNameDefault.SetPropertiesEqual(tPropertiesName)
                    mProject.Tasks.SetTaskNamePropertiesToClassDefault(tPropertiesClass)
                Else
                    mNote.PropertiesNote = tPropertiesName
                End If
            Case DalreliaGeneral.eNoteType.MileStoneName
                If chkApplyToClassSettings.Checked Then
                    tPropertiesClass.MileStoneNameDefault.SetPropertiesEqual(tPropertiesName)
                    mProject.Tasks.SetMilestoneNamePropertiesToClassDefault(tPropertiesClass)
                Else
                    mNote.PropertiesNote = tPropertiesName
                End If
            ' Note types without a class default keep their own properties object and only receive
            ' the clone's values.
            Case Else
                mNote.PropertiesNote.SetPropertiesEqual(pPropertiesName)
        End Select
        pPropertiesName = Nothing
        ' A band selection takes precedence: when mSelectedBands is set, the task selection is not
        ' looked at. A single selected item needs no group update, because its note was already
        ' handled above.
        If mSelectedBands Is Nothing Then
            If Not mSelectedTasks Is Nothing Then
                If mSelectedTasks.Count > 1 Then
                    mSelectedTasks.UpdateTaskNameProperties(tPropertiesName)
                End If
            End If
        Else
            If mSelectedBands.Count > 1 Then
                mSelectedBands.UpdateBandNameProperties(tPropertiesName)
            End If
        End If
        ' Runs after the single and selection updates, so every class default and, if class
        ' settings are checked, every item is overwritten last.
        If chkApplyToAllClasses.Checked Then SavePropertiesForAllClasses()
        ' The note may now point at a different object, the class default, so the GUID label and
        ' title are refreshed to match.
        Me.lblGUID.Text = mNote.PropertiesNote.globalID
        DisplayFormTitle()
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Copies the clone into the matching default of every class in the project. The type is taken
    ''' from the clone's NoteType, and types other than the three name kinds change nothing.
    ''' </summary>
    Private Sub SavePropertiesForAllClasses()
        For Each pProperties As cProperties In mProject.PropertiesCollection.PropertiesList
            Select Case tPropertiesName.NoteType
                Case DalreliaGeneral.eNoteType.BandName
                    pProperties.BandNameDefault.SetPropertiesEqual(tPropertiesName)
                Case DalreliaGeneral.eNoteType.TaskName
                    pProperties.TaskNameDefault.SetPropertiesEqual(tPropertiesName)
                Case DalreliaGeneral.eNoteType.MileStoneName
                    pProperties.MileStoneNameDefault.SetPropertiesEqual(tPropertiesName)
            End Select
        Next
        ' Items are pushed back to their class defaults only when class settings are checked.
        ' Otherwise notes with custom settings keep them.
        If chkApplyToClassSettings.Checked Then
            Select Case tPropertiesName.NoteType
                Case DalreliaGeneral.eNoteType.BandName
                    mProject.Bands.SetAllBandNamePropertiesToClassDefault()
                Case DalreliaGeneral.eNoteType.TaskName
                    mProject.Tasks.SetAllTaskNamePropertiesToClassDefault()
                Case DalreliaGeneral.eNoteType.MileStoneName
                    mProject.Tasks.SetAllMileStoneNamePropertiesToClassDefault()
            End Select
        End If
    End Sub

#End Region
#Region "NamePropertiesChanges"
    ''' <summary>
    ''' Unlike OK, Apply saves even when no change is pending, and the dialog stays open for further
    ''' edits.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveProperties()
        mProject.ProjChart.pbxChartRefresh()
        btnApply.Enabled = False
        bNeedToSaveChanges = False
    End Sub

    ''' <summary>
    ''' The index maps directly onto System.Drawing.Drawing2D.DashStyle, where 0 to 4 are Solid
    ''' through DashDotDot and 5 is Custom. Any index of 5 or more is pulled back to 4. That
    ''' assignment raises this event again, and the nested call applies style 4.
    ''' </summary>
    Private Sub cboNoteBorderStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNoteBorderStyle.SelectedIndexChanged
        If Me.bFormLoaded = False Then Exit Sub
        Dim cbo As ComboBox = CType(sender, ComboBox)
        If Me.cboNoteBorderStyle.SelectedIndex >= 5 Then
            Me.cboNoteBorderStyle.SelectedIndex = 4
        End If
        ' The Tag is the clone's BorderLineStyle set in LoadProperties, so the change reaches the
        ' clone and shows in the preview.
        If TypeOf cbo.Tag Is cLineStyle Then
            Dim pLineStyle As cLineStyle = CType(cbo.Tag, cLineStyle)
            pLineStyle.SetLineDashStyle(CType(cbo.SelectedIndex, System.Drawing.Drawing2D.DashStyle))
            Me.bNeedToSaveChanges = True
            Me.pbxNoteDisplay.Refresh()
        End If
        Me.bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub nudNoteBorderLineWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudNoteBorderLineWidth.ValueChanged
        If Me.bFormLoaded = False Then Exit Sub
        ' The width is passed in inches together with sPixelsXPerInch, the pixels-per-inch value
        ' used for the conversion.
        tPropertiesName.BorderLineStyle.SetLineWidthInches(nudNoteBorderLineWidth.Value, sPixelsXPerInch)
        Me.pbxNoteDisplay.Refresh()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub chkNoteDisplayBorder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoteDisplayBorder.CheckedChanged
        If Me.bFormLoaded = False Then Exit Sub
        tPropertiesName.DisplayBorderLine = chkNoteDisplayBorder.Checked
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        Me.pbxNoteDisplay.Refresh()
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' It listens to Scroll rather than ValueChanged, so it responds only to the user moving the
    ''' bar, not to the Value assigned in LoadProperties.
    ''' </summary>
    Private Sub tbarNoteBackgroundTransparency_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbarNoteBackgroundTransparency.Scroll
        If Me.bFormLoaded = False Then Exit Sub
        tPropertiesName.BackColorTransparency = tbarNoteBackgroundTransparency.Value
        Me.pbxNoteDisplay.Refresh()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' Because it handles CheckedChanged rather than Click, it also runs when this button is
    ''' cleared, and then writes False to AutoSize. The same applies to the AutoScale and Fixed
    ''' handlers below.
    ''' </summary>
    Private Sub rbnNoteAutoSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnNoteAutoSize.CheckedChanged
        If Me.bFormLoaded = False Then Exit Sub
        tPropertiesName.AutoSize = rbnNoteAutoSize.Checked
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub rbnNoteAutoScale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnNoteAutoScale.CheckedChanged
        If Me.bFormLoaded = False Then Exit Sub
        tPropertiesName.AutoScale = rbnNoteAutoScale.Checked
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub rbnNoteFixed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnNoteFixed.CheckedChanged
        If Me.bFormLoaded = False Then Exit Sub
        tPropertiesName.Fixed = rbnNoteFixed.Checked
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    Private Sub chkNoteAllCaps_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoteAllCaps.CheckedChanged
        If Me.bFormLoaded = False Then Exit Sub
        tPropertiesName.AllCaps = chkNoteAllCaps.Checked
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        Me.pbxNoteDisplay.Refresh()
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' Picks the class default that matches the note type and asks whether it Equals the given
    ''' properties. Milestone names are checked under IsTaskName, before falling back to
    ''' TaskNameDefault. Notes that are neither task nor band names always return False.
    ''' </summary>
    Private Function PropertiesEqualsDefault(ByVal pCheckProperties As cPropertiesTextBox) As Boolean
        Dim pPropertiesClass As cPropertiesTextBox
        If mNote.IsTaskName Then
            If mNote.NoteType = DalreliaGeneral.eNoteType.MileStoneName Then
                pPropertiesClass = tPropertiesClass.MileStoneNameDefault
            Else
                pPropertiesClass = tPropertiesClass.TaskNameDefault
            End If
        Else
            If mNote.IsBandName Then
                pPropertiesClass = tPropertiesClass.BandNameDefault
            Else
                Return False
            End If
        End If
        If pPropertiesClass.Equals(pCheckProperties) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The note is pointed at the class default object itself. The dialog edits a clone, so changes
    ''' stay off the shared default until a class-wide save copies them in.
    ''' </summary>
    Private Sub btnSetToDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetToDefault.Click
        ' Any note type without a class default leaves the form unchanged.
        Select Case mNote.NoteType
            Case DalreliaGeneral.eNoteType.BandName
                mNote.PropertiesNote = tPropertiesClass.BandNameDefault
                tPropertiesName = tPropertiesClass.BandNameDefault.Clone
            Case DalreliaGeneral.eNoteType.TaskName
                mNote.PropertiesNote = tPropertiesClass.TaskNameDefault
                tPropertiesName = tPropertiesClass.TaskNameDefault.Clone
            Case DalreliaGeneral.eNoteType.MileStoneName
                mNote.PropertiesNote = tPropertiesClass.MileStoneNameDefault
                tPropertiesName = tPropertiesClass.MileStoneNameDefault.Clone
            Case Else
                Exit Sub
        End Select
        ' Checking class settings here means the following save writes the reset values back into
        ' the class default. Clearing all-classes keeps the reset from spreading to every class
        ' unless the user checks it again.
        chkApplyToClassSettings.Checked = True
        chkApplyToAllClasses.Checked = False
        LoadProperties()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
        Me.Refresh()
    End Sub

    Private Sub chkLockPrintToDisplay_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.bFormLoaded = False Then Exit Sub
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' The minimum width is stored as a Single in inches, and the preview is repainted.
    ''' </summary>
    Private Sub nudNameMinLength_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTextMinLengthInches.ValueChanged
        If Me.bFormLoaded = False Then Exit Sub
        tPropertiesName.TextMinWidthInches = CSng(nudTextMinLengthInches.Value)
        Me.pbxNoteDisplay.Refresh()
        btnApply.Enabled = True
        btnOK.Focus()
        bNeedToSaveChanges = True
    End Sub
    ''' <summary>
    ''' The offsets change the clone only. They are not drawn in the preview, so nothing is
    ''' refreshed here.
    ''' </summary>
    Private Sub nudTaskNameXOffset_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTaskNameXOffsetInches.ValueChanged
        If Me.bFormLoaded = False Then Exit Sub
        tPropertiesName.NameOffsetXInches = CSng(nudTaskNameXOffsetInches.Value)
        btnApply.Enabled = True
        btnOK.Focus()
        bNeedToSaveChanges = True
    End Sub
    Private Sub nudTaskNameYOffset_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTaskNameYOffsetInches.ValueChanged
        If Me.bFormLoaded = False Then Exit Sub
        tPropertiesName.NameOffsetYInches = CSng(nudTaskNameYOffsetInches.Value)
        btnApply.Enabled = True
        btnOK.Focus()
        bNeedToSaveChanges = True
    End Sub
#End Region
#Region "DisplayNoteProperties"

    ''' <summary>
    ''' Draws a sample from whatever cPropertiesTextBox is in the Tag, which is the working clone,
    ''' so unsaved edits show right away. The box is inset by 4 pixels on each side: a 200 by 60
    ''' picture box draws a 192 by 52 rectangle at (4,4). The font's own name is the sample text,
    ''' shown in upper case when AllCaps is on.
    ''' </summary>
    Private Sub pbxNoteDisplay_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxNoteDisplay.Paint
        Dim pPictureBox As PictureBox = CType(sender, PictureBox)
        If TypeOf pPictureBox.Tag Is cPropertiesTextBox Then
            Dim pPropertiesName As cPropertiesTextBox = CType(pPictureBox.Tag, cPropertiesTextBox)
            Dim g As Graphics = e.Graphics
            Dim R As New Rectangle(4, 4, pPictureBox.Width - 8, pPictureBox.Height - 8)
            g.FillRectangle(pPropertiesName.TextBoxBrush, R)
            If pPropertiesName.DisplayBorderLine Then
                g.DrawRectangle(pPropertiesName.BorderLineStyle.LinePen, R)
            End If
            Dim sFont As String
            If pPropertiesName.AllCaps Then
                sFont = pPropertiesName.TextFont.Name.ToUpper
            Else
                sFont = pPropertiesName.TextFont.Name
            End If
            g.DrawString(sFont, pPropertiesName.TextFont, pPropertiesName.TextBrush, R, pPropertiesName.TextFormat)
            g = Nothing
        End If
    End Sub

    Private Sub pbxNoteDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxNoteDisplay.Click
        If Me.bFormLoaded = False Then Exit Sub
        Dim obj As PictureBox = CType(sender, PictureBox)
        Dim pPropertiesName As cPropertiesTextBox
        If TypeOf obj.Tag Is cPropertiesTextBox Then
            pPropertiesName = CType(obj.Tag, cPropertiesTextBox)
        Else
            Exit Sub
        End If
        Dim pFont As Font = pPropertiesName.TextFont
        ' The dialog is given a cloned font, so cancelling leaves the clone's TextFont object
        ' untouched.
        Dim pClonedFont As Font = CType(pFont.Clone, Font)
        Dim lFontDialog As New FontDialog
        lFontDialog.Font = pClonedFont
        Dim pDialogResult As DialogResult = lFontDialog.ShowDialog

        If pDialogResult = Windows.Forms.DialogResult.OK Then
            pPropertiesName.TextFont = lFontDialog.Font
            bNeedToSaveChanges = True
            btnApply.Enabled = True
            obj.Refresh()
        End If
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' Changing the checkbox only marks the form as changed. Its value is read when SaveProperties
    ''' and SavePropertiesForAllClasses run.
    ''' </summary>
    Private Sub chkApplyToClassSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApplyToClassSettings.CheckedChanged
        If bFormLoaded = False Then Exit Sub
        btnApply.Enabled = True
        btnOK.Focus()
        bNeedToSaveChanges = True
    End Sub

    Private Sub chkApplyToAllClasses_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApplyToAllClasses.CheckedChanged
        If bFormLoaded = False Then Exit Sub
        btnApply.Enabled = True
        Me.pbxNoteDisplay.Refresh()
        btnOK.Focus()
        bNeedToSaveChanges = True
    End Sub


#End Region

End Class
