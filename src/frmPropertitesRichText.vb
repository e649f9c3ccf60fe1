' Edits a cloned copy of a rich-text note's display properties and writes the copy back on OK or
' Apply. The constructor clones the note's property object. The Load handler centers the form over
' the main window, restores saved dialog settings and calls LoadProperties, which copies each
' property into a control while bFormLoaded is False so the change handlers ignore the setup.
' Colors live in the BackColor of their text boxes, the font in txtNoteFont.Tag, and the border
' style in one cloned cLineStyle shared through several controls' Tags. SaveProperties copies the
' control state back and hands the copy to the note; OK and Apply both then refresh the chart, and
' closing saves the dialog settings.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Public Class frmPropertitesRichText

#Region "Variables"
    ''' <summary>
    ''' Stays False while LoadProperties fills the controls; the font, color, border style and width
    ''' handlers exit early on it, so programmatic value changes neither touch tBorderLineStyle nor
    ''' flag changes.
    ''' </summary>
    Dim bFormLoaded As Boolean = False
    Dim bNeedToSaveChanges As Boolean = False

    Dim mNote As cTextBox 'Needs to be set in constructor
    Private mProject As cDalreliaProject
    ''' <summary>
    ''' Working clone of the note's properties; control edits reach it only through SaveProperties,
    ''' and after the first save the note holds this same instance.
    ''' </summary>
    Private mPropertiesNote As cPropertiesTextBox 'Set in LoadProperites
    ''' <summary>
    ''' Clone of the border line style, shared by reference through the Tags of the style combo,
    ''' preview box, border color box and width box, so edits from any of them accumulate in one
    ''' object.
    ''' </summary>
    Private tBorderLineStyle As cLineStyle
    Private tPrintBorderLineStyle As cLineStyle

    Private tBorderLineDashStyle As Drawing2D.DashStyle 'Holds border line dash style used thru the form
    Private tBorderLineDashPattern As Single() 'holds array the describes the dash pattern   
    Private tPrintBorderLineDashStyle As Drawing2D.DashStyle 'Holds border line dash style used thru the form
    Private tPrintBorderLineDashPattern As Single() 'holds array the describes the dash pattern   

    'Constants used to make drawing of lines in the correct proportions.
    Dim tDotLen As Single
    Dim tDotSpaceLen As Single
    Dim tDashLen As Single
    Dim tDashSpaceLen As Single

    'Based on line width pen and dash style, returns an array holding the dash pattern. 
    Dim tDash As Single()
    Dim tDot As Single()
    Dim tDashDot As Single()
    Dim tDashDotDot As Single()

    Private ChkBoxTip As New ToolTip

#End Region

#Region "NewAndOpen"

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pNote As cTextBox)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mNote = pNote
        mProject = pProject
        mPropertiesNote = pNote.PropertiesNote.Clone
        ' Pixel lengths for inch-based dashes and dots; at 96 pixels per inch a dot is 1.92 px,
        ' its gap 3.84 px, a dash 12 px and its gap 5.88 px.
        tDotLen = 0.02F * sPixelsYPerInch 'Approximately 1/50 of an inch
        tDotSpaceLen = 0.04F * sPixelsYPerInch
        tDashLen = 0.125F * sPixelsYPerInch
        tDashSpaceLen = 0.06125F * sPixelsYPerInch

    End Sub

    ''' <summary>
    ''' Pen dash pattern entries are multiples of the pen width, so each pixel length is divided by
    ''' the width to keep dashes the same physical size; at 96 ppi and width 2, Dash gives 6, 2.94,
    ''' 6, 2.94. Solid and unlisted styles give Nothing.
    ''' </summary>
    Private Function SetDashPattern(ByVal pDashStyle As DashStyle, ByVal pLineWidth As Single) As Single()

        'Given the Dash style and line width, functions returns in an single array
        'The dash pattern for that dash style

        'IF DASH STYLE IS CUSTOM, MUST EXTEND THIS ROUTINE TO PROVIDE THE PLOT STYLE
        Dim lReturnPattern As Single()

        ' Widths under one pixel are raised to 1, so a thin line never stretches the pattern
        ' beyond its pixel lengths.
        If pLineWidth < 1.0 Then pLineWidth = 1.0
        Select Case pDashStyle
            Case DashStyle.Solid
                lReturnPattern = Nothing
            Case DashStyle.Dash
                ' ReDim allocates a new array, so a pattern returned by an earlier call is not
                ' altered by a later one.
                ReDim tDash(3)
                tDash(0) = tDashLen / pLineWidth
                tDash(1) = tDashSpaceLen / pLineWidth
                tDash(2) = tDashLen / pLineWidth
                tDash(3) = tDashSpaceLen / pLineWidth
                lReturnPattern = tDash
            Case DashStyle.Dot
                ReDim tDot(3)
                tDot(0) = tDotLen / pLineWidth
                tDot(1) = tDotSpaceLen / pLineWidth
                tDot(2) = tDotLen / pLineWidth
                tDot(3) = tDotSpaceLen / pLineWidth
                lReturnPattern = tDot
            Case DashStyle.DashDot
                ReDim tDashDot(7)
                tDashDot(0) = tDashLen / pLineWidth
                tDashDot(1) = tDotSpaceLen / pLineWidth
                tDashDot(2) = tDotLen / pLineWidth
                tDashDot(3) = tDotSpaceLen / pLineWidth
                tDashDot(4) = tDashLen / pLineWidth
                tDashDot(5) = tDotSpaceLen / pLineWidth
                tDashDot(6) = tDotLen / pLineWidth
                tDashDot(7) = tDotSpaceLen / pLineWidth
                lReturnPattern = tDashDot
            Case DashStyle.DashDotDot
                ReDim tDashDotDot(5)
                tDashDotDot(0) = tDashLen / pLineWidth
                tDashDotDot(1) = tDashSpaceLen / pLineWidth
                tDashDotDot(2) = tDotLen / pLineWidth
                tDashDotDot(3) = tDotSpaceLen / pLineWidth
                tDashDotDot(4) = tDotLen / pLineWidth
                tDashDotDot(5) = tDashSpaceLen / pLineWidth
                lReturnPattern = tDashDotDot
            Case Else
                lReturnPattern = Nothing
        End Select
        Return lReturnPattern
    End Function

    Private Sub txtNoteFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoteFont.Click

        If Not bFormLoaded Then Exit Sub

        Dim txt As TextBox
        Dim tNewFont As Font
        txt = CType(sender, TextBox)
        ' Reading the Tag rather than mPropertiesNote starts the dialog from the pending, unsaved
        ' choice.
        tNewFont = CType(CType(txt.Tag, Drawing.Font).Clone, Drawing.Font) 'FontDialog must use CLONE of font
        Dim dlg As New FontDialog()
        dlg.Font = tNewFont

        Dim result As DialogResult = dlg.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            ' The Tag is what SaveProperties copies into TextFont; the Font property only previews
            ' it.
            txt.Tag = dlg.Font  'Store current font in the tag of the FontDialog textBox
            txt.Font = dlg.Font 'Display in current font in textBox
        End If
        bNeedToSaveChanges = True

        btnOK.Focus()
    End Sub

    Private Sub Color_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoteForeColor.Click, txtNoteBorderColor.Click, txtNoteBackColor.Click, txtNoteHiddenColor.Click

        If Not bFormLoaded Then Exit Sub

        Dim txt As TextBox = CType(sender, TextBox)
        Dim dlg As New ColorDialog
        Dim tProperties As cProperties
        Dim lResult As System.Windows.Forms.DialogResult
        Dim tTextBox As String

        ' Each color box shows its value as its BackColor, so the dialog opens on the current
        ' pending color.
        dlg.Color = txt.BackColor

        tProperties = mProject.Properties
        ' Custom colors are kept on the project, so they carry across dialogs; a missing or empty
        ' set leaves the dialog's defaults.
        If Not tProperties.CustomColors Is Nothing Then
            If tProperties.CustomColors.Length > 0 Then
                dlg.CustomColors = tProperties.CustomColors
            End If
        End If

        lResult = dlg.ShowDialog()


        If lResult = Windows.Forms.DialogResult.OK Then
            bNeedToSaveChanges = True
            txt.BackColor = dlg.Color
            If dlg.CustomColors.Length > 0 Then
                tProperties.CustomColors = dlg.CustomColors
            End If
            ' The sender's name decides which previews follow: back and fore colors also restyle
            ' the font sample, and the border color goes straight into the shared tBorderLineStyle
            ' that SaveProperties later passes to UpdatePen.
            tTextBox = txt.Name
            If tTextBox = "txtNoteBackColor" Then
                txtNoteBackColor.BackColor = txt.BackColor
                txtNoteFont.BackColor = txt.BackColor
            ElseIf tTextBox = "txtNoteForeColor" Then
                txtNoteForeColor.BackColor = txt.BackColor
                txtNoteFont.ForeColor = txt.BackColor
            ElseIf tTextBox = "txtNoteHiddenColor" Then
                txtNoteHiddenColor.BackColor = txt.BackColor
            ElseIf tTextBox = "txtNoteBorderColor" Then
                txtNoteBorderColor.BackColor = txt.BackColor
                tBorderLineStyle.LineColor = txt.BackColor
            End If
        End If
        tProperties = Nothing

        btnOK.Focus()
        Me.Refresh()

    End Sub

    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)

    End Sub

    Private Sub frmPropertitesRichText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centers over ofMain, e.g. main Top 100 and Height 800 with this form 300 high gives Top
        ' 100 + 400 - 150 = 350; the saved dialog settings are loaded afterwards.
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        LoadDialogSettingsFromFile(Me, True, True, True)
        LoadProperties()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Unlike Apply, OK closes after saving, which also raises FormClosing and saves the dialog
        ' settings.
        SaveProperties()
        mProject.ProjChart.pbxChartRefresh()
        Me.Close()
    End Sub

#End Region

#Region "Properties"

    Private Sub LoadProperties()

        ' Cleared first so the assignments below, which raise ValueChanged and
        ' SelectedIndexChanged, are ignored; the width box in particular is set before
        ' tBorderLineStyle is assigned.
        bFormLoaded = False

        With mPropertiesNote

            rbnNoteAutoSize.Checked = .AutoSize
            rbnNoteAutoScale.Checked = .AutoScale
            rbnNoteFixed.Checked = .Fixed
            chkNoteAllCaps.Checked = .AllCaps

            txtNoteForeColor.BackColor = .ForeColor
            txtNoteBackColor.BackColor = .BackColor
            txtNoteBorderColor.BackColor = .BorderLineStyle.LineColor
            txtNoteHiddenColor.BackColor = .HiddenColor
            ' The TrackBar range is 0 to 255, the scale of BackColorTransparency. An out-of-range
            ' stored width throws in the width box, whose range is 0.01 to 0.5 inches.
            tbarNoteBackgroundTransparency.Value = .BackColorTransparency
            chkNoteDisplayBorder.Checked = .DisplayBorderLine

            ' The font is cloned into the Tag so font edits stay off mPropertiesNote until
            ' SaveProperties.
            txtNoteFont.Tag = .TextFont.Clone
            txtNoteFont.Font = DirectCast(txtNoteFont.Tag, Drawing.Font)
            txtNoteFont.Text = .TextFont.Name
            txtNoteFont.ForeColor = .ForeColor
            txtNoteFont.BackColor = .BackColor

            nudNoteBorderLineWidth.Value = CDec(.BorderLineStyle.LineWidthInches)
            tBorderLineStyle = .BorderLineStyle.Clone
            ' The combo items follow DashStyle order, so the stored style is used as the index
            ' only when it fits the list; otherwise the combo keeps its current selection.
            If tBorderLineStyle.LineDashStyle < cboNoteBorderStyle.Items.Count Then cboNoteBorderStyle.SelectedIndex = tBorderLineStyle.LineDashStyle 'implemented to 3.4.97 (handling old designs with custom lines
            cboNoteBorderStyle.Tag = tBorderLineStyle
            pbxBorderLineStyle.Tag = tBorderLineStyle
            txtNoteBorderColor.Tag = tBorderLineStyle
            nudNoteBorderLineWidth.Tag = tBorderLineStyle

            ' Shown with two decimals, so 1.5 becomes 1.50.
            txtNoteMinWidth.Text = Format(.TextMinWidthInches, "0.00")

        End With

        btnOK.Focus()

        bFormLoaded = True
    End Sub

    Private Sub SaveProperties()

        With mPropertiesNote

            .ForeColor = txtNoteForeColor.BackColor
            .BackColor = txtNoteBackColor.BackColor
            .BorderLineColor = txtNoteBorderColor.BackColor

            .HiddenColor = txtNoteHiddenColor.BackColor
            .TextFont = DirectCast(txtNoteFont.Tag, Drawing.Font)
            .BackColorTransparency = tbarNoteBackgroundTransparency.Value
            .DisplayBorderLine = chkNoteDisplayBorder.Checked
            ' Border style edits reach the stored style only here, from the shared clone.
            .BorderLineStyle.UpdatePen(tBorderLineStyle)

            .AutoSize = rbnNoteAutoSize.Checked
            .AutoScale = rbnNoteAutoScale.Checked
            .Fixed = rbnNoteFixed.Checked
            ' Relies on Validating, which turns empty text into 0 and refuses non-numeric text.
            .TextMinWidthInches = CSng(txtNoteMinWidth.Text)
            .UpdatePensAndBrushes()
        End With
        ' A new note shares the project's chart note default, so it takes the copy as its own.
        mNote.PropertiesNote = mPropertiesNote

    End Sub


    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Saves without closing; because the note now holds mPropertiesNote itself, each later
        ' save writes into that same object.
        SaveProperties()
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    Private Sub cboNoteBorderStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNoteBorderStyle.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub
        Dim cbx As ComboBox = CType(sender, ComboBox)
        Dim tLineInfo As cLineStyle
        ' Indexes 5 and above (Custom in DashStyle) fall back to 4, DashDotDot; setting
        ' SelectedIndex raises this event again, so in either pass the style applied is index 4.
        If cboNoteBorderStyle.SelectedIndex >= 5 Then cboNoteBorderStyle.SelectedIndex = 4
        If TypeOf (cbx.Tag) Is cLineStyle Then
            tLineInfo = CType(cbx.Tag, cLineStyle)
            ' The index is cast directly to DashStyle, so the items must be in enum order: Solid,
            ' Dash, Dot, DashDot, DashDotDot.
            tLineInfo.SetLineDashStyle(CType(cbx.SelectedIndex, System.Drawing.Drawing2D.DashStyle))
            bNeedToSaveChanges = True
            pbxBorderLineStyle.Refresh()
        End If
    End Sub

    Private Sub nudNoteBorderLineWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudNoteBorderLineWidth.ValueChanged
        If Not bFormLoaded Then Exit Sub
        ' The width is converted with the horizontal pixel density, and the preview repaints from
        ' the same shared style.
        tBorderLineStyle.SetLineWidthInches(Convert.ToSingle(nudNoteBorderLineWidth.Value), sPixelsXPerInch)
        pbxBorderLineStyle.Refresh()
        bNeedToSaveChanges = True
        btnOK.Focus()
    End Sub

    Private Sub txtNoteMinWidth_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoteMinWidth.Validated
        Dim tTextBox As TextBox = CType(sender, System.Windows.Forms.TextBox)
    End Sub

    Private Sub txtNoteMinWidth_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNoteMinWidth.Validating
        Dim tErrorMessage As String = ""
        ' Cancelling keeps focus in the box, with the whole text selected and the error provider
        ' showing the message.
        If Not ValidNameMinWidth(txtNoteMinWidth.Text, tErrorMessage) Then
            e.Cancel = True
            txtNoteMinWidth.Select(0, txtNoteMinWidth.Text.Length)
            errProvider.SetError(txtNoteMinWidth, tErrorMessage)
        End If
    End Sub

    Private Sub txtNoteMinWidth_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoteMinWidth.KeyUp
        ' Enter moves focus to Apply, which triggers validation; Escape restores the last loaded
        ' or saved value from mPropertiesNote.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnApply.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            btnApply.Focus()
            txtNoteMinWidth.Text = Format(mPropertiesNote.TextMinWidthInches, "0.00")
        End If
    End Sub

    ''' <summary>
    ''' Empty input is accepted and replaced with 0, and because the Text property is passed ByRef,
    ''' VB copies that 0 back into the text box. Other input passes only if IsNumeric accepts it.
    ''' </summary>
    Private Function ValidNameMinWidth(ByRef pNameMinWidth As String, ByRef errorMessage As String) As Boolean
        If pNameMinWidth.Length = 0 Then
            pNameMinWidth = "0"
            errorMessage = ""
            Return True
        ElseIf Not IsNumeric(pNameMinWidth) Then
            errorMessage = "Minimum width must be a numeric value"
            Return False
        Else
            errorMessage = ""
            Return True
        End If

    End Function

    ''' <summary>
    ''' Border visibility, transparency and the sizing mode are read only by SaveProperties, so
    ''' these handlers have nothing to do when they change.
    ''' </summary>
    Private Sub chkNoteDisplayBorder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoteDisplayBorder.CheckedChanged

    End Sub

    Private Sub tbarNoteBackgroundTransparency_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbarNoteBackgroundTransparency.Scroll

    End Sub

    Private Sub rbnNoteAutoSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnNoteAutoSize.Click
    End Sub

    Private Sub rbnNoteAutoScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnNoteAutoScale.Click
    End Sub

    Private Sub rbnNoteFixed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnNoteFixed.Click
    End Sub

#End Region

End Class
