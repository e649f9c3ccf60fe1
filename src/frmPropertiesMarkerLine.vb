''' <summary>
''' A dialog for editing how one marker line is drawn: which date it marks (project start or end,
''' start or end of day), whether a border is shown, fill color, fill transparency, fill width, and
''' the border's dash style, width and color. LoadProperties copies the current values from the
''' marker line and its properties object into the controls and into working fields. The border
''' edits go to a cloned cLineStyle that several controls reach through their Tag.
''' pbxMarkerLineStyle_Paint draws a live preview from those working fields. SaveProperties writes
''' everything back; Apply and OK call it and redraw the project chart.
''' </summary>
Public Class frmPropertiesMarkerLine
    
    ''' <summary>
    ''' False while LoadProperties fills the controls, so change handlers that test it ignore the
    ''' events that filling raises. Set to True only once loading has finished.
    ''' </summary>
    Private bFormLoaded As Boolean = False
    ''' <summary>
    ''' Set to True by the edit handlers whenever the user changes a value.
    ''' </summary>
    Private bNeedToSaveChanges As Boolean = False
    Dim mMarkerLine As cMarkerLine
    Dim mPropertiesMarkerLine As cPropertiesMarkerLine
    Dim mProject As cDalreliaProject

    ''' <summary>
    ''' Brush used for the preview fill. LoadProperties replaces its starting color, and the color
    ''' carries an alpha derived from the transparency.
    ''' </summary>
    Private tFillBrush As New SolidBrush(Color.OrangeRed)
    ''' <summary>
    ''' Trackbar value. The fill alpha is 255 minus this value, so 0 gives an opaque fill.
    ''' </summary>
    Private tFillTransparency As Integer
    Private tFillColor As Color
    Private tMarkerColor As Color
    Private tFillWidthInches As Single
    Private tBorderLineStyle As cLineStyle
    Private tBorderLineDashStyle As Drawing2D.DashStyle
    Private tBorderLineDashPattern() As Single
    Private tDotLen As Single
    Private tDotSpaceLen As Single
    Private tDashLen As Single
    Private tDashSpaceLen As Single
    Private tDash() As Single
    Private tDot() As Single
    Private tDashDot() As Single
    Private tDashDotDot() As Single
    Private ChkBoxTip As New ToolTip()


    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pMarkerLine As cMarkerLine)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mProject = pProject
        Me.mMarkerLine = pMarkerLine
        Me.mPropertiesMarkerLine = pMarkerLine.PropertiesMarkerLine
    End Sub

    Private Sub LoadToolTips()
        ChkBoxTip.AutoPopDelay = 7000
        ChkBoxTip.InitialDelay = 700
        ChkBoxTip.ReshowDelay = 500
        ChkBoxTip.ShowAlways = True
        ChkBoxTip.SetToolTip(Me.rbnStartOfDay, "Draw the Marker Line at the Start-of-Day")
        ChkBoxTip.SetToolTip(Me.rbnEndOfDay, "Draw the Marker Line at the End-of-Day")
        ChkBoxTip.SetToolTip(Me.rbnProjectStartDate, "Set the Marker Line to Represent the Project Start Date" & vbCrLf & " Will force 'Start-Of-Day' to be set")
        ChkBoxTip.SetToolTip(Me.rbnProjectEndDate, "Set the Marker Line to Represent the Project End Date" & vbCrLf & " Will force 'End-Of-Day' to be set")
        ChkBoxTip.SetToolTip(Me.chkDisplayBorderLine, "Display a border around the Filled Region of the Marker Line")
        ChkBoxTip.SetToolTip(Me.txtFillColor, "The Fill Color for the Marker Line")
        ChkBoxTip.SetToolTip(Me.tbarFillTransparency, "The transparency setting for the fill color")
        ChkBoxTip.SetToolTip(Me.txtBorderLineColor, "The color of the border around the Marker Line Fill Region")
    End Sub

    ''' <summary>
    ''' Builds a dash pattern from the dash and dot lengths for the given style. GDI+ multiplies
    ''' each dash pattern entry by the pen width, so each length is divided by the width to keep its
    ''' drawn size fixed. For example, a dash length of 6 with width 2 gives 3, which is drawn as 6.
    ''' Widths below 1 are raised to 1, which avoids dividing by zero. Solid and any other style
    ''' return Nothing.
    ''' </summary>
    Private Function SetDashPattern(ByVal pDashStyle As Drawing2D.DashStyle, ByVal pLineWidth As Single) As Single()
        If pLineWidth < 1 Then pLineWidth = 1
        Select Case pDashStyle
            Case Drawing2D.DashStyle.Solid
                Return Nothing
            Case Drawing2D.DashStyle.Dash
                tDash = {tDashLen / pLineWidth, tDashSpaceLen / pLineWidth, tDashLen / pLineWidth, tDashSpaceLen / pLineWidth}
                Return tDash
            Case Drawing2D.DashStyle.Dot
                tDot = {tDotLen / pLineWidth, tDotSpaceLen / pLineWidth, tDotLen / pLineWidth, tDotSpaceLen / pLineWidth}
                Return tDot
            Case Drawing2D.DashStyle.DashDot
                tDashDot = {tDashLen / pLineWidth, tDotSpaceLen / pLineWidth, tDotLen / pLineWidth, tDotSpaceLen / pLineWidth, _
                            tDashLen / pLineWidth, tDotSpaceLen / pLineWidth, tDotLen / pLineWidth, tDotSpaceLen / pLineWidth}
                Return tDashDot
            Case Drawing2D.DashStyle.DashDotDot
                tDashDotDot = {tDashLen / pLineWidth, tDashSpaceLen / pLineWidth, tDotLen / pLineWidth, tDotSpaceLen / pLineWidth, _
                               tDotLen / pLineWidth, tDashSpaceLen / pLineWidth}
                Return tDashDotDot
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Shared by both color boxes; each box's BackColor holds its current color. Does nothing until
    ''' the form has loaded.
    ''' </summary>
    Private Sub Color_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtBorderLineColor.Click, txtFillColor.Click

        If Not bFormLoaded Then
            Exit Sub
        End If

        Dim ctlTextbox As TextBox = DirectCast(sender, TextBox)
        Dim tColorFromDlg As ColorDialog = New ColorDialog
        tColorFromDlg.Color = ctlTextbox.BackColor

        ' The custom colors are kept on the project's properties, so colors added in one dialog
        ' are offered in the next. They are written back as soon as OK is pressed, even if this
        ' form is later cancelled.
        Dim tProperties As cProperties = mProject.Properties
        If Not tProperties.CustomColors Is Nothing Then
            If tProperties.CustomColors.Length > 0 Then
                tColorFromDlg.CustomColors = tProperties.CustomColors
            End If
        End If

        Dim colorDlgResult As System.Windows.Forms.DialogResult = tColorFromDlg.ShowDialog
        If colorDlgResult = Windows.Forms.DialogResult.OK Then
            bNeedToSaveChanges = True
            ctlTextbox.BackColor = tColorFromDlg.Color

            If tColorFromDlg.CustomColors.Length > 0 Then
                tProperties.CustomColors = tColorFromDlg.CustomColors
            End If

            Select Case ctlTextbox.Name
                Case "txtFillColor"
                    tFillColor = tColorFromDlg.Color
                    ' Rebuilds the fill color with the current transparency applied. For example,
                    ' transparency 55 gives alpha 200.
                    tMarkerColor = Color.FromArgb(255 - tFillTransparency, tFillColor)
                    tFillBrush.Color = tMarkerColor
                Case "txtBorderLineColor"
                    txtBorderLineColor.BackColor = ctlTextbox.BackColor
                    ' Changes only the working line style. The marker line's own style is not
                    ' touched until SaveProperties.
                    tBorderLineStyle.LineColor = ctlTextbox.BackColor
            End Select
        End If
        tProperties = Nothing

        ' Repaints the preview with the new fill brush or border color.
        pbxMarkerLineStyle.Refresh()
        btnOK.Focus()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Runs on every close, OK or Cancel, so the dialog's settings are saved either way.
    ''' </summary>
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmPropertiesMarkerLine_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Centres the dialog on the main form. For example, a main form at top 100 with height 800
        ' and a dialog of height 400 give a top of 100 + 400 - 200 = 300. The settings loaded next
        ' may then change the position.
        Me.Top = ofMain.Top + ofMain.Height / 2 - Me.Height / 2
        Me.Left = ofMain.Left + ofMain.Width / 2 - Me.Width / 2
        LoadDialogSettingsFromFile(Me, True, True, True)

        Me.Text = "P:" & mProject.ID.ToString & "-Marker Line Properties"

        LoadProperties()
        LoadToolTips()
    End Sub


    Private Sub LoadProperties()

        ' Setting the controls below raises their change events. With this flag False, those
        ' handlers exit early. That is also why nudBorderLineWidth can be set before
        ' tBorderLineStyle is assigned.
        bFormLoaded = False

        With mPropertiesMarkerLine

            ' The four position flags come from the marker line itself; every other value comes
            ' from its properties object.
            rbnProjectStartDate.Checked = mMarkerLine.ProjectStartLine
            rbnProjectEndDate.Checked = mMarkerLine.ProjectEndLine
            rbnStartOfDay.Checked = mMarkerLine.StartOfDay
            rbnEndOfDay.Checked = mMarkerLine.EndOfDay

            chkDisplayBorderLine.Checked = .DisplayBorderLine

            txtFillColor.BackColor = .FillColor
            tFillTransparency = .FillColorTransparency
            tFillColor = Color.FromArgb(255 - tFillTransparency, .FillColor)
            tFillBrush.Color = tFillColor
            tFillWidthInches = .FillWidthInches
            ' The value must fall between the control's Minimum and Maximum, or NumericUpDown
            ' throws.
            nudFillWidth.Value = tFillWidthInches

            tbarFillTransparency.Value = tFillTransparency

            nudBorderLineWidth.Value = CDec(.BorderLineStyle.LineWidthInches)

            ' All border edits in this dialog go to this clone. SaveProperties copies it back.
            tBorderLineStyle = .BorderLineStyle.Clone

            ' The combo items must follow the DashStyle enum order (Solid, Dash, Dot, DashDot,
            ' DashDotDot). A style with no matching item leaves the selection unchanged.
            If tBorderLineStyle.LineDashStyle < cboBorderLineStyle.Items.Count Then cboBorderLineStyle.SelectedIndex = CInt(tBorderLineStyle.LineDashStyle)      'Means it has a REAL valid value.. 

            txtBorderLineColor.BackColor = tBorderLineStyle.LineColorRGB
            ' The style-change handlers reach the working line style through Tag rather than
            ' through the field.
            cboBorderLineStyle.Tag = tBorderLineStyle       'the tag keeps track of the object we update based on the object's properties
            pbxMarkerLineStyle.Tag = tBorderLineStyle
            txtBorderLineColor.Tag = tBorderLineStyle
            nudBorderLineWidth.Tag = tBorderLineStyle

        End With

        Me.Refresh()
        btnOK.Focus()
        bFormLoaded = True
    End Sub

    Private Sub SaveProperties()

        ' Each position flag is written both to the properties object and to the marker line.
        With mPropertiesMarkerLine
            .ProjectStartLine = rbnProjectStartDate.Checked
            mMarkerLine.ProjectStartLine = .ProjectStartLine
            .ProjectEndLine = rbnProjectEndDate.Checked
            mMarkerLine.ProjectEndLine = .ProjectEndLine
            .StartOfDay = rbnStartOfDay.Checked
            mMarkerLine.StartOfDay = .StartOfDay
            .EndOfDay = rbnEndOfDay.Checked
            mMarkerLine.EndOfDay = .EndOfDay
            .DisplayBorderLine = chkDisplayBorderLine.Checked
            .FillColor = txtFillColor.BackColor
            .FillColorTransparency = tFillTransparency
            .FillWidthInches = tFillWidthInches
            ' Copies the edited clone into the stored border style. UpdatePensAndBrushes then runs
            ' after every value has been set.
            .BorderLineStyle.UpdatePen(tBorderLineStyle)
            .UpdatePensAndBrushes()

            ' Optionally records these settings as the project's defaults for marker lines.
            If chkSaveAsDefault.Checked Then
                .SetMarkerLineDefaults(mProject, mPropertiesMarkerLine)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Saves and applies the changes and redraws the chart, but leaves the dialog open. Pressing
    ''' Cancel afterwards does not undo them.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApply.Click
        SaveProperties()
        mMarkerLine.ApplyPropertiesMarkerLine()
        mProject.ProjChart.pbxChartRefresh()
    End Sub

    Private Sub cboNoteBorderStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboBorderLineStyle.SelectedIndexChanged

        If Not bFormLoaded Then Exit Sub

        Dim ctlComboBox As ComboBox = DirectCast(sender, ComboBox)
        ' Index 5 and above are mapped to 4 (DashDotDot), so the Custom dash style can never be
        ' chosen here.
        If cboBorderLineStyle.SelectedIndex >= 5 Then cboBorderLineStyle.SelectedIndex = 4

        If TypeOf ctlComboBox.Tag Is cLineStyle Then
            Dim lLineStyle As cLineStyle = CType(ctlComboBox.Tag, cLineStyle)
            lLineStyle.SetLineDashStyle(CType(ctlComboBox.SelectedIndex, Drawing2D.DashStyle))
            ' Rebuilds the working style's pen from its own settings, so the preview uses the new
            ' dash style.
            lLineStyle.UpdatePen(lLineStyle)
            bNeedToSaveChanges = True
            pbxMarkerLineStyle.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' Stores the new width in inches on the working style. The pixel density from sPixelsXPerInch
    ''' is used to convert it.
    ''' </summary>
    Private Sub nudBorderLineWidth_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudBorderLineWidth.ValueChanged
        If Not bFormLoaded Then Exit Sub
        tBorderLineStyle.SetLineWidthInches(CSng(nudBorderLineWidth.Value), sPixelsXPerInch)
        pbxMarkerLineStyle.Refresh()
        bNeedToSaveChanges = True
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' Only the working value changes; the stored width is updated in SaveProperties.
    ''' </summary>
    Private Sub nudFillWidth_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudFillWidth.ValueChanged
        If Not bFormLoaded Then Exit Sub
        tFillWidthInches = CSng(nudFillWidth.Value)
        pbxMarkerLineStyle.Refresh()
        bNeedToSaveChanges = True
        btnOK.Focus()
    End Sub


    Private Sub pbxMarkerLineStyle_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pbxMarkerLineStyle.Paint
        Dim ctlPictureBox As System.Windows.Forms.PictureBox = DirectCast(sender, System.Windows.Forms.PictureBox)
        Dim lFillRectangle As Rectangle
        ' Converts the fill width to pixels and centres the rectangle on x = 21, from y = 1 with a
        ' height of 98. For example, 0.25 inch at 96 pixels per inch gives 24 pixels, halved to
        ' 12, so the rectangle runs from x = 9 to x = 33. The half-width is rounded on conversion,
        ' so an odd 25 gives 12.5, which rounds to 12.
        Dim lFillWidthInPixels As Integer = CInt(tFillWidthInches * sPixelsXPerInch)
        Dim lSides As Integer = lFillWidthInPixels / 2
        lFillRectangle = New Rectangle(21 - lSides, 1, lFillWidthInPixels, 98)
        e.Graphics.FillRectangle(tFillBrush, lFillRectangle)
        ' The border is drawn with the working style's pen whether or not chkDisplayBorderLine is
        ' ticked.
        e.Graphics.DrawRectangle(tBorderLineStyle.LinePen, lFillRectangle)
    End Sub

    ''' <summary>
    ''' Also handles cboBorderLineStyle.SelectedIndexChanged. It applies the same dash style to the
    ''' working line style but does not call UpdatePen.
    ''' </summary>
    Private Sub BorderLineStyle(ByVal sender As Object, ByVal e As EventArgs) Handles cboBorderLineStyle.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub

        Dim ctlComboBox As ComboBox = DirectCast(sender, ComboBox)
        If cboBorderLineStyle.SelectedIndex >= 5 Then cboBorderLineStyle.SelectedIndex = 4
        If TypeOf ctlComboBox.Tag Is cLineStyle Then
            Dim lLineStyle As cLineStyle = CType(ctlComboBox.Tag, cLineStyle)
            lLineStyle.SetLineDashStyle(CType(ctlComboBox.SelectedIndex, Drawing2D.DashStyle))
            bNeedToSaveChanges = True
            pbxMarkerLineStyle.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Also handles nudBorderLineWidth.ValueChanged, with the same effect as
    ''' nudBorderLineWidth_ValueChanged.
    ''' </summary>
    Private Sub BorderLineWidth(ByVal sender As Object, ByVal e As EventArgs) Handles nudBorderLineWidth.ValueChanged
        If Not bFormLoaded Then Exit Sub
        tBorderLineStyle.SetLineWidthInches(CSng(nudBorderLineWidth.Value), sPixelsXPerInch)
        pbxMarkerLineStyle.Refresh()
        bNeedToSaveChanges = True
        btnOK.Focus()
    End Sub
    ''' <summary>
    ''' Also handles nudFillWidth.ValueChanged, with the same effect as nudFillWidth_ValueChanged.
    ''' </summary>
    Private Sub FillWidth(ByVal sender As Object, ByVal e As EventArgs) Handles nudFillWidth.ValueChanged
        If Not bFormLoaded Then Exit Sub
        tFillWidthInches = CSng(nudFillWidth.Value)
        pbxMarkerLineStyle.Refresh()
        bNeedToSaveChanges = True
        btnOK.Focus()
    End Sub
    ''' <summary>
    ''' Has no loaded-form check. For example, a trackbar value of 100 gives alpha 155 on the
    ''' current fill color.
    ''' </summary>
    Private Sub tbarFillTransparency_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles tbarFillTransparency.Scroll
        tFillTransparency = tbarFillTransparency.Value
        tMarkerColor = Color.FromArgb(255 - tFillTransparency, tFillColor)
        tFillBrush.Color = tMarkerColor

        pbxMarkerLineStyle.Refresh()
    End Sub

    ''' <summary>
    ''' Saves the changes, redraws the chart and closes with an OK result.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        SaveProperties()
        mProject.ProjChart.pbxChartRefresh()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without saving. Changes made earlier through Apply and custom colors chosen in the
    ''' color dialog remain.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Inverts this button's check state and always clears the project end button, so at most one
    ''' of the two project date flags is set.
    ''' </summary>
    Private Sub rbnProjectStartDate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbnProjectStartDate.Click
        If rbnProjectStartDate.Checked Then
            rbnProjectStartDate.Checked = False
        Else
            rbnProjectStartDate.Checked = True
        End If
        rbnProjectEndDate.Checked = False
    End Sub

    ''' <summary>
    ''' Mirror of rbnProjectStartDate_Click: inverts this button and always clears the project start
    ''' button.
    ''' </summary>
    Private Sub rbnProjectEndDate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rbnProjectEndDate.Click
        If rbnProjectEndDate.Checked Then
            rbnProjectEndDate.Checked = False
        Else
            rbnProjectEndDate.Checked = True
        End If
        rbnProjectStartDate.Checked = False
    End Sub
End Class
