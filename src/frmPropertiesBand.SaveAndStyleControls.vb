Partial Public Class frmPropertiesBand
    Inherits System.Windows.Forms.Form

#Region "Form"

    ''' <summary>
    ''' Centres the dialog over ofMain, then restores the saved dialog settings.
    ''' </summary>
    Private Sub frmPropertiesBand_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Centring is skipped when there is no main form. The form's centre goes over the main
        ' form's centre: ofMain Top 100, Height 800 and a form Height 400 give Top = 100 + 400 -
        ' 200 = 300. CInt rounds half values to the nearest even number.
        If ofMain IsNot Nothing Then
            Me.Top = CInt(ofMain.Top + ofMain.Height / 2 - Me.Height / 2)
            Me.Left = CInt(ofMain.Left + ofMain.Width / 2 - Me.Width / 2)
        End If
        ' Runs after the centring, so any position it restores wins over the centred one.
        LoadDialogSettingsFromFile(Me, True, True, True)
    End Sub

    Private Sub frmPropertiesBand_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every way of closing, Cancel included, so the dialog settings are saved whether
        ' or not the properties were.
        SaveDialogSettingsToFile(Me)
    End Sub

    ''' <summary>
    ''' Closes without saving: the edits live only in the temporary values of this dialog.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' DialogResult is set before Close so the caller sees Cancel. SaveProperties is not
        ' called, so the temporary values are dropped.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks an edit: OK then asks to save, and Apply becomes usable.
    ''' </summary>
    Private Sub SetNeedToSaveChanges()
        ' SaveProperties is the only place here that clears this flag again.
        bNeedToSaveChanges = True
        btnApply.Enabled = True
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Writes the temporary values of the dialog to the project: the chart display options to
    ''' mProject.PropertiesChart, the default colours, transparencies and line styles to pProperties,
    ''' the custom settings to the band and the band options to the project, then rebuilds the pens.
    ''' </summary>
    Private Sub SaveProperties(ByVal pProperties As cProperties)

        With mProject.PropertiesChart
            ' Transparency first: the colour setters take their alpha from it.
            .BandLineBackgroundTransparency = tBandRowBackgroundTransparency
            ' Each colour is paired with its transparency set on the line before, and the
            ' background colour is set before the flag that turns the background on.
            .BandLineBackgroundColor = tBandRowBackgroundColor
            .BandLineBackground = tRowBackground
            .DisplayBandSummaryBars = tBandSummaryBar
            .DisplayBandLineToParent = tBandSummaryBarToParent
            .DisplayBandNamesOnRows = tBandNamesOnRows
            .DisplayBandAuthorizedUsers = tBandUsers
        End With

        ' Same rule as above: every transparency is set just before its colour.
        With pProperties.ChartColor
            .BandSelectedTransparency = tBandSelectedBarTransparency
            .BandSelected = tBandSelectedBarColor
            .BandActiveTransparency = tBandActiveBarTransparency
            .BandActive = tBandActiveBarColor
            .BandSummaryTransparency = tBandSummaryBarTransparency
            .BandSummary = tBandSummaryBarColor
            .BandSummaryEndTransparency = tBandSummaryBarEndTransparency
            .BandSummaryEnd = tBandSummaryBarEndColor
            .BandSummaryToParentTransparency = tBandSummaryBarToParentTransparency
            .BandSummaryToParent = tBandSummaryBarToParentColor

            ' Each bar is drawn with its line style, which carries the bar colour.
            tBandSummaryBarLineStyle.LineColor = .BandSummary
            tBandSummaryBarEndLineStyle.LineColor = .BandSummaryEnd
            tBandSummaryBarToParentLineStyle.LineColor = .BandSummaryToParent
        End With

        With pProperties
            ' Clones are stored, so later edits in this dialog do not reach the project before
            ' the next save.
            .BandSummaryBarLineStyle = tBandSummaryBarLineStyle.Clone
            .BandSummaryBarEndLineStyle = tBandSummaryBarEndLineStyle.Clone
            .BandSummaryBarToParentLineStyle = tBandSummaryBarToParentLineStyle.Clone
            ' Stored in inches and kept in pixels while editing. For example, 12 pixels at
            ' sPixelsYPerInch 96 give 0.125 inches.
            .BandSummaryBarEndHeightInches = tBandSummaryBarEndHeightPixels / sPixelsYPerInch
        End With

        ' With no band, the custom temporaries are discarded and the custom line styles are
        ' neither recoloured nor cloned.
        If mBand IsNot Nothing Then
            With mBand
                .UseCustomColors = tBandUseCustomSettings
                .BandSummaryCustomTransparency = tBandSummaryBarCustomTransparency
                .BandSummaryCustomColor = tBandSummaryBarCustomColor
                .BandSummaryEndCustomTransparency = tBandSummaryBarEndCustomTransparency
                .BandSummaryEndCustomColor = tBandSummaryBarEndCustomColor
                ' The colour is read back from the band after it is set, so the cloned custom
                ' styles carry the new colour.
                tBandSummaryBarCustomLineStyle.LineColor = .BandSummaryCustomColor
                tBandSummaryBarEndCustomLineStyle.LineColor = .BandSummaryEndCustomColor
                .BandSummaryBarCustomLineStyle = tBandSummaryBarCustomLineStyle.Clone
                .BandSummaryBarEndCustomLineStyle = tBandSummaryBarEndCustomLineStyle.Clone
                ' The same pixels-to-inches conversion as the default end height.
                .BandSummaryBarEndHeightCustomInches = tBandSummaryBarEndHeightCustomPixels / sPixelsYPerInch
            End With
        End If

        ' These project options are written whichever cProperties was passed in.
        With mProject
            .mBandHideCompleted = tHideCompletedBands
            .mHighlightTasksWithSelectedBand = tHighlightTasksWithSelectedBand
            .mUseIdForWbs = tUseIdforWBS
        End With

        ' The band pens are clones of the line styles, so they are rebuilt from the new styles.
        pProperties.UpdatePensAndBrushes()

        ' Cleared last, after every value has been written.
        bNeedToSaveChanges = False
    End Sub

#End Region

#Region "Colours and Transparency"

    ''' <summary>
    ''' Picks a colour for the swatch clicked. The swatch keeps the colour in BackColor and Tag, and
    ''' the matching temporary colour takes it with the transparency of its track bar.
    ''' </summary>
    Private Sub pbxColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxActiveBand.Click, pbxBandRowBackground.Click, pbxBandSummaryBar.Click, pbxBandSummaryBarCustom.Click, pbxBandSummaryBarEnd.Click, pbxBandSummaryBarEndCustom.Click, pbxBandSummaryBarToParent.Click, pbxSelectedBand.Click
        ' Clicks are ignored until loading has finished.
        If Not bFormLoaded Then Exit Sub

        Dim lPbx As PictureBox = CType(sender, PictureBox)
        Dim lColorDialog As New ColorDialog
        ' Only RGB is passed to the picker, which then opens on an opaque colour. The alpha comes
        ' from the track bar, not from the picker.
        lColorDialog.Color = Color.FromArgb(lPbx.BackColor.R, lPbx.BackColor.G, lPbx.BackColor.B)
        ' Custom colours are shared with the project, as in the other property dialogs.
        If mProject.Properties.CustomColors IsNot Nothing Then
            ' An empty array is never passed, so the picker keeps its own defaults.
            If mProject.Properties.CustomColors.Length > 0 Then lColorDialog.CustomColors = mProject.Properties.CustomColors
        End If
        ' On Cancel nothing changes, not even the shared custom colours.
        If lColorDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If lColorDialog.CustomColors.Length > 0 Then mProject.Properties.CustomColors = lColorDialog.CustomColors

        Dim lColor As Color
        ' The swatch name picks the temporary colour. Its alpha is 255 minus the matching
        ' transparency, so a transparency of 64 gives alpha 191.
        Select Case lPbx.Name
            Case "pbxBandRowBackground"
                ' FromArgb(alpha, colour) keeps the picked RGB and replaces only the alpha.
                tBandRowBackgroundColor = Color.FromArgb(255 - tBandRowBackgroundTransparency, lColorDialog.Color)
                lColor = tBandRowBackgroundColor
            Case "pbxSelectedBand"
                tBandSelectedBarColor = Color.FromArgb(255 - tBandSelectedBarTransparency, lColorDialog.Color)
                lColor = tBandSelectedBarColor
            Case "pbxActiveBand"
                tBandActiveBarColor = Color.FromArgb(255 - tBandActiveBarTransparency, lColorDialog.Color)
                lColor = tBandActiveBarColor
            Case "pbxBandSummaryBar"
                tBandSummaryBarColor = Color.FromArgb(255 - tBandSummaryBarTransparency, lColorDialog.Color)
                lColor = tBandSummaryBarColor
            Case "pbxBandSummaryBarEnd"
                tBandSummaryBarEndColor = Color.FromArgb(255 - tBandSummaryBarEndTransparency, lColorDialog.Color)
                lColor = tBandSummaryBarEndColor
            Case "pbxBandSummaryBarToParent"
                tBandSummaryBarToParentColor = Color.FromArgb(255 - tBandSummaryBarToParentTransparency, lColorDialog.Color)
                lColor = tBandSummaryBarToParentColor
            Case "pbxBandSummaryBarCustom"
                tBandSummaryBarCustomColor = Color.FromArgb(255 - tBandSummaryBarCustomTransparency, lColorDialog.Color)
                lColor = tBandSummaryBarCustomColor
            Case "pbxBandSummaryBarEndCustom"
                tBandSummaryBarEndCustomColor = Color.FromArgb(255 - tBandSummaryBarEndCustomTransparency, lColorDialog.Color)
                lColor = tBandSummaryBarEndCustomColor
            ' An unlisted swatch changes nothing and does not mark an edit.
            Case Else
                Exit Sub
        End Select
        ' BackColor and Tag both hold the colour with its alpha, so the swatch shows the
        ' transparency.
        lPbx.BackColor = lColor
        lPbx.Tag = lColor

        SetNeedToSaveChanges()
        ' The preview paints with the temporary summary colours, so it shows the new colour at
        ' once.
        pbxBandSummaryBarStyle.Refresh()
    End Sub

    ''' <summary>
    ''' A track bar sets the transparency (0 to 255) of its colour, shown as a percentage beside it.
    ''' </summary>
    Private Sub tbarTransparency_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tBarBandSummaryBarEnd.Scroll, tBarBandSummaryBarToParent.Scroll, tbarActiveBand.Scroll, tbarBandRowBackground.Scroll, tbarBandSummaryBar.Scroll, tbarBandSummaryBarCustom.Scroll, tbarBandSummaryBarEndCustom.Scroll, tbarSelectedBand.Scroll
        ' Scroll events before loading has finished are ignored.
        If Not bFormLoaded Then Exit Sub

        Dim lTbar As TrackBar = CType(sender, TrackBar)
        Dim lValue As Integer = lTbar.Value
        Dim lLabel As Label
        Select Case lTbar.Name
            Case "tbarBandRowBackground"
                tBandRowBackgroundTransparency = lValue
                ' Only the alpha changes and the RGB is kept. A value of 51 gives alpha 204.
                tBandRowBackgroundColor = Color.FromArgb(255 - lValue, tBandRowBackgroundColor)
                lLabel = lblBandRowBackground
            Case "tbarSelectedBand"
                tBandSelectedBarTransparency = lValue
                tBandSelectedBarColor = Color.FromArgb(255 - lValue, tBandSelectedBarColor)
                lLabel = lblSelectedBand
            Case "tbarActiveBand"
                tBandActiveBarTransparency = lValue
                tBandActiveBarColor = Color.FromArgb(255 - lValue, tBandActiveBarColor)
                lLabel = lblActiveBand
            Case "tbarBandSummaryBar"
                tBandSummaryBarTransparency = lValue
                tBandSummaryBarColor = Color.FromArgb(255 - lValue, tBandSummaryBarColor)
                lLabel = lblSummaryBar
            Case "tBarBandSummaryBarEnd"
                tBandSummaryBarEndTransparency = lValue
                tBandSummaryBarEndColor = Color.FromArgb(255 - lValue, tBandSummaryBarEndColor)
                lLabel = lblSummaryBarEnd
            Case "tBarBandSummaryBarToParent"
                tBandSummaryBarToParentTransparency = lValue
                tBandSummaryBarToParentColor = Color.FromArgb(255 - lValue, tBandSummaryBarToParentColor)
                lLabel = lblSummaryBarToParent
            Case "tbarBandSummaryBarCustom"
                tBandSummaryBarCustomTransparency = lValue
                tBandSummaryBarCustomColor = Color.FromArgb(255 - lValue, tBandSummaryBarCustomColor)
                lLabel = lblSummaryBarCustom
            Case "tbarBandSummaryBarEndCustom"
                tBandSummaryBarEndCustomTransparency = lValue
                tBandSummaryBarEndCustomColor = Color.FromArgb(255 - lValue, tBandSummaryBarEndCustomColor)
                lLabel = lblSummaryBarEndCustom
            Case Else
                Exit Sub
        End Select
        ' The label shows the transparency, not the opacity: 51 / 255 displays as "20%".
        lLabel.Text = Format(lValue / 255, "##0%")

        SetNeedToSaveChanges()
        pbxBandSummaryBarStyle.Refresh()
    End Sub

    Private Sub rbnUseColors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnUseCustomColors.Click, rbnUseDefaultColors.Click
        If Not bFormLoaded Then Exit Sub

        ' Both radio buttons share this handler. Clicking the default button leaves the custom
        ' button unchecked, so the flag becomes False.
        tBandUseCustomSettings = rbnUseCustomColors.Checked
        SetNeedToSaveChanges()
    End Sub

#End Region

#Region "Line Styles"

    ''' <summary>
    ''' The list position is the dash style number (Solid, Dash, Dot, Dash-Dot, Dash-Dot-Dot).
    ''' </summary>
    Private Sub cboLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBandSummaryBarCustomLineStyle.SelectedIndexChanged, cboBandSummaryBarEndCustomLineStyle.SelectedIndexChanged, cboBandSummaryBarEndLineStyle.SelectedIndexChanged, cboBandSummaryBarLineStyle.SelectedIndexChanged, cboBandSummaryBarToParentLineStyle.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub

        Dim lCbo As ComboBox = CType(sender, ComboBox)
        ' Clearing the list gives SelectedIndex -1, which would not map to a dash style.
        If lCbo.SelectedIndex < 0 Then Exit Sub
        ' The control name picks which temporary style to edit, so the combo and the width box of
        ' one bar change the same object.
        Dim lLineStyle As cLineStyle = LineStyleOf(lCbo.Name)
        If lLineStyle Is Nothing Then Exit Sub

        ' Relies on the list order matching the DashStyle numbers 0 to 4. A sixth item would map
        ' to DashStyle.Custom.
        lLineStyle.SetLineDashStyle(CType(lCbo.SelectedIndex, System.Drawing.Drawing2D.DashStyle))
        SetNeedToSaveChanges()
        pbxBandSummaryBarStyle.Refresh()
    End Sub

    ''' <summary>
    ''' Width boxes set the line width of their style in inches; the end height boxes set the height
    ''' of the summary bar end markers.
    ''' </summary>
    Private Sub nudLine_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudBandSummaryBarCustomWidth.ValueChanged, nudBandSummaryBarEndCustomHeight.ValueChanged, nudBandSummaryBarEndCustomWidth.ValueChanged, nudBandSummaryBarEndHeight.ValueChanged, nudBandSummaryBarEndWidth.ValueChanged, nudBandSummaryBarToParentWidth.ValueChanged, nudBandSummaryBarWidth.ValueChanged
        If Not bFormLoaded Then Exit Sub

        Dim lNud As NumericUpDown = CType(sender, NumericUpDown)
        Select Case lNud.Name
            Case "nudBandSummaryBarEndHeight"
                ' Kept in pixels while editing. For example, 0.25 inches at 96 pixels per inch
                ' gives 24, which the preview halves to 12 above and below the bar.
                tBandSummaryBarEndHeightPixels = CSng(lNud.Value) * sPixelsYPerInch
            Case "nudBandSummaryBarEndCustomHeight"
                tBandSummaryBarEndHeightCustomPixels = CSng(lNud.Value) * sPixelsYPerInch
            Case Else
                Dim lLineStyle As cLineStyle = LineStyleOf(lNud.Name)
                If lLineStyle Is Nothing Then Exit Sub
                ' Widths use the horizontal resolution, while end heights use the vertical one.
                lLineStyle.SetLineWidthInches(CSng(lNud.Value), sPixelsXPerInch)
        End Select

        SetNeedToSaveChanges()
        pbxBandSummaryBarStyle.Refresh()
    End Sub

    ''' <summary>
    ''' The temporary line style that a style combo or width box edits, found from the control name.
    ''' </summary>
    Private Function LineStyleOf(ByVal pControlName As String) As cLineStyle
        ' Each style combo and width box pair maps to the same temporary style.
        Select Case pControlName
            Case "cboBandSummaryBarLineStyle", "nudBandSummaryBarWidth"
                Return tBandSummaryBarLineStyle
            Case "cboBandSummaryBarEndLineStyle", "nudBandSummaryBarEndWidth"
                Return tBandSummaryBarEndLineStyle
            Case "cboBandSummaryBarToParentLineStyle", "nudBandSummaryBarToParentWidth"
                Return tBandSummaryBarToParentLineStyle
            Case "cboBandSummaryBarCustomLineStyle", "nudBandSummaryBarCustomWidth"
                Return tBandSummaryBarCustomLineStyle
            Case "cboBandSummaryBarEndCustomLineStyle", "nudBandSummaryBarEndCustomWidth"
                Return tBandSummaryBarEndCustomLineStyle
            ' Callers exit on Nothing, so an unlisted control neither edits a style nor marks an
            ' edit.
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Previews the summary bar: the horizontal bar across the box with an end marker of the end
    ''' height at each end, and the line to a parent dropping from its middle, each in its own style
    ''' and colour.
    ''' </summary>
    Private Sub pbxBandSummaryBarStyle_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxBandSummaryBarStyle.Paint
        ' Paint can run before the temporary styles exist. If any of the three is Nothing, nothing
        ' is drawn.
        If tBandSummaryBarLineStyle Is Nothing Or tBandSummaryBarEndLineStyle Is Nothing Or tBandSummaryBarToParentLineStyle Is Nothing Then Exit Sub

        Dim lPbx As PictureBox = CType(sender, PictureBox)
        ' A 15-pixel margin on each side. For example, a box 200 wide gives a bar from 15 to 185,
        ' with the line to the parent at x = 100.
        Dim lLeft As Single = 15
        Dim lRight As Single = lPbx.Width - 15
        ' For example, a box 90 high puts the bar at y = 30, and the line to the parent runs down
        ' to y = 80.
        Dim lY As Single = lPbx.Height / 3
        ' An end height of 24 pixels draws each marker from y - 12 to y + 12.
        Dim lHalfEnd As Single = tBandSummaryBarEndHeightPixels / 2

        ' The pens are cloned so that setting their colour does not change the stored style pens.
        ' Using disposes only the clones.
        Using lPenBar As Pen = CType(tBandSummaryBarLineStyle.LinePen.Clone, Pen), _
              lPenEnd As Pen = CType(tBandSummaryBarEndLineStyle.LinePen.Clone, Pen), _
              lPenToParent As Pen = CType(tBandSummaryBarToParentLineStyle.LinePen.Clone, Pen)
            ' The temporary colours are used instead of the styles' LineColor, which
            ' SaveProperties only syncs on save, so unsaved colour and transparency show here.
            lPenBar.Color = tBandSummaryBarColor
            lPenEnd.Color = tBandSummaryBarEndColor
            lPenToParent.Color = tBandSummaryBarToParentColor

            ' The line to the parent is drawn first, so the bar and end markers are painted over
            ' where they cross.
            e.Graphics.DrawLine(lPenToParent, CSng(lPbx.Width / 2), lY, CSng(lPbx.Width / 2), CSng(lPbx.Height - 10))
            e.Graphics.DrawLine(lPenBar, lLeft, lY, lRight, lY)
            e.Graphics.DrawLine(lPenEnd, lLeft, lY - lHalfEnd, lLeft, lY + lHalfEnd)
            e.Graphics.DrawLine(lPenEnd, lRight, lY - lHalfEnd, lRight, lY + lHalfEnd)
        End Using
    End Sub

#End Region

#Region "Display Options"

    ''' <summary>
    ''' One handler for all four boxes reads every box each time, so the temporaries always match
    ''' the boxes, whichever one was clicked.
    ''' </summary>
    Private Sub chkDisplayOption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHighlightTasksInSelectedBand.Click, chkNameOnRows.Click, chkRowBackground.Click, chkSummaryBar.Click
        If Not bFormLoaded Then Exit Sub

        tBandNamesOnRows = chkNameOnRows.Checked
        tRowBackground = chkRowBackground.Checked
        tBandSummaryBar = chkSummaryBar.Checked
        tHighlightTasksWithSelectedBand = chkHighlightTasksInSelectedBand.Checked
        SetNeedToSaveChanges()
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when the box is set in code. The guard keeps that from counting as
    ''' an edit while loading.
    ''' </summary>
    Private Sub chkUseBandIdforWBS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseBandIdforWBS.CheckedChanged
        If Not bFormLoaded Then Exit Sub

        tUseIdforWBS = chkUseBandIdforWBS.Checked
        SetNeedToSaveChanges()
    End Sub

#End Region

End Class
