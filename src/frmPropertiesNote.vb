''' <summary>
''' Edits the look and text of one chart note through a working copy that reaches the note only on
''' OK or Apply. The constructor clones the note's properties into tPropertiesNote, and Load fills
''' the controls through LoadProperties while bFormLoaded is False. After that, each control handler
''' writes one value into the working copy and calls MarkChanged, which enables Apply and repaints
''' the preview. The preview box's Tag holds that same working copy, so every edit shows before it
''' is saved. SaveProperties gives the note a fresh clone and, when asked, copies the values into
''' the project default for the note's type.
''' </summary>
Public Class frmPropertiesNote

    ''' <summary>
    ''' Every change handler checks this flag first, so filling the controls neither marks the form
    ''' dirty nor writes into the working copy.
    ''' </summary>
    Private bFormLoaded As Boolean = False
    ''' <summary>
    ''' Set by MarkChanged and cleared by Load and SaveProperties; OK saves only while it is True,
    ''' but Apply saves whenever it is pressed.
    ''' </summary>
    Private bNeedToSaveChanges As Boolean = False
    Private mProject As cDalreliaProject
    Private mNote As cTextBox
    ''' <summary>
    ''' Working copy of the note's look; nothing reaches the note before OK or Apply.
    ''' </summary>
    Private tPropertiesNote As cPropertiesTextBox

    ''' <summary>
    ''' Opened from the note context menu (Properties) for the selected note.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pNote As cTextBox)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mProject = pProject
        mNote = pNote
        tPropertiesNote = mNote.PropertiesNote.Clone
        ' With project ID 3 and note ID 12 the title reads "P:3 " then the type string, then ":12
        ' - Note Properties".
        Me.Text = "P:" & mProject.ID.ToString & " " & mNote.NoteTypeString & ":" & mNote.ID.ToString & " - Note Properties"
    End Sub

    ''' <summary>
    ''' The project default that new notes of the same type take, or Nothing for kinds that have
    ''' none here (names keep their class defaults, edited in the name dialog).
    ''' </summary>
    Private Function ProjectDefaultForNote() As cPropertiesTextBox
        With mProject.Properties
            Select Case mNote.NoteType
                Case DalreliaGeneral.eNoteType.ChartNote
                    Return .NotesDefaultChart
                Case DalreliaGeneral.eNoteType.ChartNoteRTF
                    Return .NotesDefaultChartRTF
                Case DalreliaGeneral.eNoteType.BandNote
                    Return .NotesDefaultBand
                Case DalreliaGeneral.eNoteType.TaskNote
                    Return .NotesDefaultTask
                Case DalreliaGeneral.eNoteType.MarkerNote
                    Return .NotesDefaultMarkerLine
                ' Resource names and resource legends both map to NotesDefaultResource, so
                ' applying to the default from either kind changes the one shared default.
                Case DalreliaGeneral.eNoteType.ResourceName, DalreliaGeneral.eNoteType.ResourceLegend
                    Return .NotesDefaultResource
                Case Else
                    Return Nothing
            End Select
        End With
    End Function

    Private Sub frmPropertiesNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ofMain IsNot Nothing Then
            ' With ofMain at Top 100 and Height 800 and this form 400 high, Top becomes 100 + 400
            ' - 200 = 300; without ofMain the designer position stays.
            Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
            Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)
        End If
        LoadProperties()
        ' LoadProperties cannot call MarkChanged while bFormLoaded is False, but the flag and
        ' Apply are reset here so the dialog always opens with nothing to save.
        bNeedToSaveChanges = False
        btnApply.Enabled = False
        btnOK.Focus()
    End Sub

    Private Sub LoadProperties()
        ' Set False again so that any reload also keeps the change handlers quiet.
        bFormLoaded = False

        ' Names take their text from the activity or band; only notes are edited here.
        txtNoteText.Text = mNote.Text
        txtNoteText.Enabled = mNote.IsNoteType
        ' The default box stays disabled when this note kind has no project default;
        ' SaveProperties also checks for Nothing before using it.
        chkApplyToProjectDefault.Enabled = ProjectDefaultForNote() IsNot Nothing
        If mNote.Owner Is Nothing Then
            lblOwner.Text = "Owner:"
        Else
            lblOwner.Text = "Owner: " & mNote.Owner.Name
        End If
        ' The GUID comes from the note's own properties, not from the working copy.
        lblGUID.Text = mNote.PropertiesNote.globalID

        With tPropertiesNote
            txtNoteForeColor.BackColor = .ForeColor
            txtNoteBackColor.BackColor = .BackColorRGB
            txtNoteHiddenColor.BackColor = .HiddenColor
            txtNoteBorderColor.BackColor = .BorderLineStyle.LineColor
            ' TrackBar.Value throws outside Minimum..Maximum, so an out-of-range value leaves the
            ' slider where it was while the working copy keeps its stored value.
            If .BackColorTransparency >= tbarNoteBackgroundTransparency.Minimum And .BackColorTransparency <= tbarNoteBackgroundTransparency.Maximum Then
                tbarNoteBackgroundTransparency.Value = .BackColorTransparency
            End If
            chkNoteAllCaps.Checked = .AllCaps
            chkNoteDisplayBorder.Checked = .DisplayBorderLine
            ' The width is clamped rather than skipped: if Maximum were 0.25 and the stored width
            ' 0.5, the control would show 0.25, yet the working copy keeps 0.5 until the user
            ' changes the value.
            Dim lWidth As Decimal = CDec(.BorderLineStyle.LineWidthInches)
            If lWidth < nudNoteBorderLineWidth.Minimum Then lWidth = nudNoteBorderLineWidth.Minimum
            If lWidth > nudNoteBorderLineWidth.Maximum Then lWidth = nudNoteBorderLineWidth.Maximum
            nudNoteBorderLineWidth.Value = lWidth
            ' The dash style is used as a combo index, so it is set only when that index exists
            ' among the items.
            If .BorderLineStyle.LineDashStyle < cboNoteBorderStyle.Items.Count Then
                cboNoteBorderStyle.SelectedIndex = CInt(.BorderLineStyle.LineDashStyle)
            End If
            rbnNoteAutoSize.Checked = .AutoSize
            rbnNoteAutoScale.Checked = .AutoScale
            rbnNoteFixed.Checked = .Fixed
        End With
        ' Until this Tag is set, the Paint handler's type test skips drawing.
        pbxNoteDisplay.Tag = tPropertiesNote

        bFormLoaded = True
    End Sub

    ''' <summary>
    ''' The note takes the working copy's values (and the edited text); with the default box
    ''' checked the project default for this note type takes them too.
    ''' </summary>
    Private Sub SaveProperties()
        If txtNoteText.Enabled Then mNote.Text = txtNoteText.Text
        ' A new note shares its type's project default, so it takes a copy of its own.
        mNote.PropertiesNote = tPropertiesNote.Clone
        ' Rebuilds the drawing objects so the chart draws with the new values.
        mNote.PropertiesNote.UpdatePensAndBrushes()
        If chkApplyToProjectDefault.Checked Then
            Dim lDefault As cPropertiesTextBox = ProjectDefaultForNote()
            ' The default takes its values from the working copy, the same values the note has
            ' just received.
            If lDefault IsNot Nothing Then lDefault.SetPropertiesEqual(tPropertiesNote)
        End If
        mNote.ModifiedByUser = True
        bNeedToSaveChanges = False
        btnApply.Enabled = False
    End Sub

    Private Sub MarkChanged()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        ' Forces the preview to repaint from the working copy at once.
        pbxNoteDisplay.Refresh()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK with nothing changed skips saving but still redraws the chart, so earlier Apply
        ' results show.
        If bNeedToSaveChanges Then SaveProperties()
        mProject.ProjChart.pbxChartRefresh()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Saves even when no change is flagged; the button is only enabled after a change or by
        ' MarkChanged.
        SaveProperties()
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing without saving drops unsaved edits, but anything already applied stays on the
        ' note.
        Me.Close()
    End Sub

    Private Sub txtNoteText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoteText.TextChanged
        If bFormLoaded = False Then Exit Sub
        MarkChanged()
    End Sub

    ''' <summary>
    ''' One handler serves the four colour swatches; the swatch name decides which colour changes.
    ''' </summary>
    Private Sub NoteColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoteForeColor.Click, txtNoteBackColor.Click, txtNoteBorderColor.Click, txtNoteHiddenColor.Click
        If bFormLoaded = False Then Exit Sub
        Dim pTextBox As TextBox = CType(sender, TextBox)
        Dim objColorDialog As New ColorDialog
        objColorDialog.Color = pTextBox.BackColor
        Dim pProperties As cProperties = mProject.Properties
        ' Project custom colours are given to the dialog only when some exist; any the dialog
        ' returns are written back, so every colour dialog shares them.
        If Not pProperties.CustomColors Is Nothing AndAlso pProperties.CustomColors.Length > 0 Then
            objColorDialog.CustomColors = pProperties.CustomColors
        End If
        If objColorDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pTextBox.BackColor = objColorDialog.Color
            If objColorDialog.CustomColors.Length > 0 Then pProperties.CustomColors = objColorDialog.CustomColors
            ' The swatch's Name picks the field, so a renamed swatch would still show its new
            ' colour but no longer change the working copy.
            Select Case pTextBox.Name
                Case "txtNoteBackColor"
                    tPropertiesNote.BackColor = pTextBox.BackColor
                Case "txtNoteForeColor"
                    tPropertiesNote.ForeColor = pTextBox.BackColor
                Case "txtNoteHiddenColor"
                    tPropertiesNote.HiddenColor = pTextBox.BackColor
                Case "txtNoteBorderColor"
                    tPropertiesNote.BorderLineStyle.LineColor = pTextBox.BackColor
            End Select
            MarkChanged()
        End If
    End Sub

    Private Sub pbxNoteDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxNoteDisplay.Click
        If bFormLoaded = False Then Exit Sub
        Dim lFontDialog As New FontDialog
        ' The dialog gets a clone, so cancelling it leaves the working font untouched.
        lFontDialog.Font = CType(tPropertiesNote.TextFont.Clone, Font)
        If lFontDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            tPropertiesNote.TextFont = lFontDialog.Font
            MarkChanged()
        End If
    End Sub

    Private Sub tbarNoteBackgroundTransparency_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbarNoteBackgroundTransparency.Scroll
        If bFormLoaded = False Then Exit Sub
        tPropertiesNote.BackColorTransparency = tbarNoteBackgroundTransparency.Value
        MarkChanged()
    End Sub

    Private Sub chkNoteAllCaps_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoteAllCaps.CheckedChanged
        If bFormLoaded = False Then Exit Sub
        tPropertiesNote.AllCaps = chkNoteAllCaps.Checked
        MarkChanged()
    End Sub

    Private Sub chkNoteDisplayBorder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoteDisplayBorder.CheckedChanged
        If bFormLoaded = False Then Exit Sub
        tPropertiesNote.DisplayBorderLine = chkNoteDisplayBorder.Checked
        MarkChanged()
    End Sub

    Private Sub nudNoteBorderLineWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudNoteBorderLineWidth.ValueChanged
        If bFormLoaded = False Then Exit Sub
        ' The width is handed over in inches together with the horizontal pixels per inch.
        tPropertiesNote.BorderLineStyle.SetLineWidthInches(nudNoteBorderLineWidth.Value, sPixelsXPerInch)
        MarkChanged()
    End Sub

    Private Sub cboNoteBorderStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNoteBorderStyle.SelectedIndexChanged
        If bFormLoaded = False Then Exit Sub
        ' SelectedIndex is -1 when nothing is selected, and that case is ignored.
        If cboNoteBorderStyle.SelectedIndex < 0 Then Exit Sub
        ' The index is cast to DashStyle, so the combo items must follow that enum's order, Solid
        ' at 0 and Dash at 1.
        tPropertiesNote.BorderLineStyle.SetLineDashStyle(CType(cboNoteBorderStyle.SelectedIndex, System.Drawing.Drawing2D.DashStyle))
        MarkChanged()
    End Sub

    Private Sub rbnNoteSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnNoteAutoSize.CheckedChanged, rbnNoteAutoScale.CheckedChanged, rbnNoteFixed.CheckedChanged
        If bFormLoaded = False Then Exit Sub
        ' A switch fires this for both the button being cleared and the one being checked; all
        ' three flags are re-read each time, so the final state matches the checked button.
        tPropertiesNote.AutoSize = rbnNoteAutoSize.Checked
        tPropertiesNote.AutoScale = rbnNoteAutoScale.Checked
        tPropertiesNote.Fixed = rbnNoteFixed.Checked
        MarkChanged()
    End Sub

    Private Sub chkApplyToProjectDefault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApplyToProjectDefault.CheckedChanged
        If bFormLoaded = False Then Exit Sub
        ' Only flags a change; the box's value is read in SaveProperties.
        MarkChanged()
    End Sub

    ''' <summary>
    ''' Previews the look with the note's own first line of text, inside a 4 pixel inset.
    ''' </summary>
    Private Sub pbxNoteDisplay_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxNoteDisplay.Paint
        If Not TypeOf pbxNoteDisplay.Tag Is cPropertiesTextBox Then Exit Sub
        Dim pProperties As cPropertiesTextBox = CType(pbxNoteDisplay.Tag, cPropertiesTextBox)
        ' Pens and brushes are rebuilt on every paint, so unsaved edits show in the preview.
        pProperties.UpdatePensAndBrushes()
        Dim g As Graphics = e.Graphics
        ' The width and height shrink by 10 rather than 8: a 120 x 60 box gives 4,4,110,50,
        ' leaving 6 pixels at the right and bottom.
        Dim R As New Rectangle(4, 4, pbxNoteDisplay.Width - 10, pbxNoteDisplay.Height - 10)
        g.FillRectangle(pProperties.TextBoxBrush, R)
        If pProperties.DisplayBorderLine Then g.DrawRectangle(pProperties.BorderLineStyle.LinePen, R)
        Dim sText As String = txtNoteText.Text
        ' With no note text, the font's name is drawn as the sample.
        If sText = "" Then sText = pProperties.TextFont.Name
        ' Upper-casing touches only the preview string, never the note's stored text.
        If pProperties.AllCaps Then sText = sText.ToUpper
        g.DrawString(sText, pProperties.TextFont, pProperties.TextBrush, R, pProperties.TextFormat)
    End Sub

End Class
