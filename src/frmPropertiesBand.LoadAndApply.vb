' This form edits how bands are drawn on a project's chart, both as shared defaults and as one
' band's custom overrides. The constructor stores the project, the property set and the band, and
' then calls InitTempVariables to copy the current settings into the form's t-prefixed working
' fields. It then calls LoadDisplayProperties to push those fields into the controls. The stored
' settings change only when SaveProperties runs, either from Apply or from OK after the user
' answers Yes. Apply also redraws the chart so the user sees the result without closing the form.
Partial Public Class frmPropertiesBand
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays False while the constructor fills the controls and becomes True only once they hold
    ''' the loaded values.
    ''' </summary>
    Private bFormLoaded As Boolean = False
    ''' <summary>
    ''' OK_Button_Click reads this flag to decide whether to ask about saving before the form
    ''' closes.
    ''' </summary>
    Private bNeedToSaveChanges As Boolean = False

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pBand As cBand, Optional pProperties As cProperties = Nothing)
        Call MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'Set the variables
        mProject = pProject
        ' The title carries the project ID, so project 7 gives "P:7-Band Properties".
        Me.Text = "P:" & mProject.ID.ToString & "-Band Properties"

        ' With no property set passed in, the form edits the project's own set.
        If pProperties Is Nothing Then
            mProperties = mProject.Properties
        Else
            mProperties = pProperties
        End If
        mBand = pBand

        ' This must come after mProject, mProperties and mBand are assigned, because
        ' InitTempVariables reads all three.
        Call InitTempVariables()

        'load the controls
        If mBand IsNot Nothing Then
            ' When pBand is Nothing, the ID and GUID boxes keep their designer values.
            txtID.Text = mBand.ID.ToString

            txtGUID.Text = mBand.globalID
        End If

        'show the properties for the item selected.
        Call LoadDisplayProperties()

        ' This is set only after LoadDisplayProperties has run, so it marks the point where the
        ' controls show the loaded values.
        bFormLoaded = True

        ' Apply starts disabled, since the working values still match what was loaded.
        btnApply.Enabled = False
        Me.Refresh()

    End Sub

    Private Sub InitTempVariables()
        ' The on/off display flags and the row background come from the project's chart settings,
        ' while the bar colors come from mProperties, which may be a set passed in by the caller.
        Dim mPropertiesChart As cPropertiesChart = mProject.PropertiesChart
        tRowBackground = mPropertiesChart.BandLineBackground
        tBandRowBackgroundTransparency = mPropertiesChart.BandLineBackgroundTransparency
        tBandRowBackgroundColor = mPropertiesChart.BandLineBackgroundColor
        tBandSummaryBar = mPropertiesChart.DisplayBandSummaryBars
        tBandSummaryBarToParent = mPropertiesChart.DisplayBandLineToParent
        tBandNamesOnRows = mPropertiesChart.DisplayBandNamesOnRows
        tBandUsers = mPropertiesChart.DisplayBandAuthorizedUsers
        mPropertiesChart = Nothing

        Dim mChartColor As cColorChart = mProperties.ChartColor

        tBandSelectedBarColor = mChartColor.BandSelected
        tBandSelectedBarTransparency = mChartColor.BandSelectedTransparency
        tBandActiveBarColor = mChartColor.BandActive
        tBandActiveBarTransparency = mChartColor.BandActiveTransparency
        tBandSummaryBarColor = mChartColor.BandSummary
        tBandSummaryBarTransparency = mChartColor.BandSummaryTransparency
        tBandSummaryBarEndColor = mChartColor.BandSummaryEnd
        tBandSummaryBarEndTransparency = mChartColor.BandSummaryEndTransparency
        tBandSummaryBarToParentColor = mChartColor.BandSummaryToParent
        tBandSummaryBarToParentTransparency = mChartColor.BandSummaryToParentTransparency
        mChartColor = Nothing

        With mProperties
            tBandSummaryBarLineStyle = .BandSummaryBarLineStyle.Clone
            tBandSummaryBarEndLineStyle = .BandSummaryBarEndLineStyle.Clone
            tBandSummaryBarToParentLineStyle = .BandSummaryBarToParentLineStyle.Clone
            ' The end-cap height is stored in inches but held here in pixels. For example, 0.1 in
            ' with sPixelsYPerInch at 96 gives 9.6 px.
            tBandSummaryBarEndHeightPixels = .BandSummaryBarEndHeightInches * sPixelsYPerInch
        End With

        ' The custom fields are filled only when a band was given; otherwise they keep whatever
        ' values they already had.
        If mBand IsNot Nothing Then
            With mBand
                tBandUseCustomSettings = .UseCustomColors
                tBandSummaryBarCustomColor = .BandSummaryCustomColor
                tBandSummaryBarCustomLineStyle = .BandSummaryBarCustomLineStyle.Clone
                tBandSummaryBarCustomTransparency = .BandSummaryCustomTransparency
                tBandSummaryBarEndCustomColor = .BandSummaryEndCustomColor
                tBandSummaryBarEndCustomLineStyle = .BandSummaryBarEndCustomLineStyle.Clone
                tBandSummaryBarEndCustomTransparency = .BandSummaryEndCustomTransparency
                tBandSummaryBarEndHeightCustomPixels = .BandSummaryBarEndHeightCustomInches * sPixelsYPerInch
            End With
        End If

        ' These three options belong to the project itself, not to the property set or the band.
        With mProject
            tHideCompletedBands = .mBandHideCompleted
            tHighlightTasksWithSelectedBand = .mHighlightTasksWithSelectedBand
            tUseIdforWBS = .mUseIdForWbs
        End With
    End Sub

    Private Sub LoadDisplayProperties()

        ' The radio button chosen here reflects whether the band overrides the default colors.
        If tBandUseCustomSettings = True Then
            rbnUseCustomColors.Checked = True
        Else
            rbnUseDefaultColors.Checked = True
        End If

        'colors
        pbxBandRowBackground.BackColor = tBandRowBackgroundColor
        ' The Tag holds the same Color as BackColor, so the value travels with the picture box.
        pbxBandRowBackground.Tag = tBandRowBackgroundColor

        pbxSelectedBand.BackColor = tBandSelectedBarColor
        pbxSelectedBand.Tag = tBandSelectedBarColor

        pbxActiveBand.BackColor = tBandActiveBarColor
        pbxActiveBand.Tag = tBandActiveBarColor

        pbxBandSummaryBar.BackColor = tBandSummaryBarColor
        pbxBandSummaryBar.Tag = tBandSummaryBarColor
        pbxBandSummaryBarStyle.Tag = tBandSummaryBarLineStyle

        pbxBandSummaryBarEnd.BackColor = tBandSummaryBarEndColor
        pbxBandSummaryBarEnd.Tag = tBandSummaryBarEndColor


        pbxBandSummaryBarToParent.BackColor = tBandSummaryBarToParentColor
        pbxBandSummaryBarToParent.Tag = tBandSummaryBarToParentColor

        'transparency
        tbarBandRowBackground.Value = tBandRowBackgroundTransparency
        tbarSelectedBand.Value = tBandSelectedBarTransparency
        tbarActiveBand.Value = tBandActiveBarTransparency
        tbarBandSummaryBar.Value = tBandSummaryBarTransparency
        tBarBandSummaryBarEnd.Value = tBandSummaryBarEndTransparency
        tBarBandSummaryBarToParent.Value = tBandSummaryBarToParentTransparency

        ' Each label shows its value as a percentage of 255. For example, 128/255 is about 0.502,
        ' which displays as "50%".
        lblBandRowBackground.Text = Format(tBandRowBackgroundTransparency / 255, "##0%")
        lblSelectedBand.Text = Format(tBandSelectedBarTransparency / 255, "##0%")
        lblActiveBand.Text = Format(tBandActiveBarTransparency / 255, "##0%")
        lblSummaryBar.Text = Format(tBandSummaryBarTransparency / 255, "##0%")
        lblSummaryBarEnd.Text = Format(tBandSummaryBarEndTransparency / 255, "##0%")
        lblSummaryBarToParent.Text = Format(tBandSummaryBarToParentTransparency / 255, "##0%")

        ' The line style's LineDashStyle value is used directly as the list index, so the order of
        ' the combo items must match the dash-style numbering.
        cboBandSummaryBarLineStyle.SelectedIndex = tBandSummaryBarLineStyle.LineDashStyle
        cboBandSummaryBarEndLineStyle.SelectedIndex = tBandSummaryBarEndLineStyle.LineDashStyle
        cboBandSummaryBarToParentLineStyle.SelectedIndex = tBandSummaryBarToParentLineStyle.LineDashStyle

        nudBandSummaryBarWidth.Value = tBandSummaryBarLineStyle.LineWidthInches
        nudBandSummaryBarToParentWidth.Value = tBandSummaryBarToParentLineStyle.LineWidthInches
        nudBandSummaryBarEndWidth.Value = tBandSummaryBarEndLineStyle.LineWidthInches

        ' This converts pixels back to inches for display, so 9.6 px at 96 px/in shows 0.1.
        nudBandSummaryBarEndHeight.Value = tBandSummaryBarEndHeightPixels / sPixelsYPerInch

        'load the custom info
        pbxBandSummaryBarCustom.BackColor = tBandSummaryBarCustomColor
        pbxBandSummaryBarCustom.Tag = tBandSummaryBarCustomColor
        pbxBandSummaryBarEndCustom.BackColor = tBandSummaryBarEndCustomColor
        pbxBandSummaryBarEndCustom.Tag = tBandSummaryBarEndCustomColor

        'transparency
        tbarBandSummaryBarCustom.Value = tBandSummaryBarCustomTransparency
        tbarBandSummaryBarEndCustom.Value = tBandSummaryBarEndCustomTransparency

        lblSummaryBarCustom.Text = Format((tBandSummaryBarCustomTransparency / 255), "##0%")
        lblSummaryBarEndCustom.Text = Format((tBandSummaryBarEndCustomTransparency / 255), "##0%")

        cboBandSummaryBarCustomLineStyle.SelectedIndex = tBandSummaryBarCustomLineStyle.LineDashStyle
        cboBandSummaryBarEndCustomLineStyle.SelectedIndex = tBandSummaryBarEndCustomLineStyle.LineDashStyle

        nudBandSummaryBarCustomWidth.Value = tBandSummaryBarCustomLineStyle.LineWidthInches
        nudBandSummaryBarEndCustomWidth.Value = tBandSummaryBarEndCustomLineStyle.LineWidthInches

        nudBandSummaryBarEndCustomHeight.Value = tBandSummaryBarEndHeightCustomPixels / sPixelsYPerInch

        ' The custom tab (index 1) opens first when the band uses custom settings; otherwise the
        ' default tab (index 0) opens.
        If tBandUseCustomSettings = True Then
            TabControl1.SelectedIndex = 1
        Else
            TabControl1.SelectedIndex = 0
        End If

        chkNameOnRows.Checked = tBandNamesOnRows
        chkRowBackground.Checked = tRowBackground
        chkSummaryBar.Checked = tBandSummaryBar

        chkCompletedBands.Checked = tHideCompletedBands
        chkHighlightTasksInSelectedBand.Checked = tHighlightTasksWithSelectedBand
        chkUseBandIdforWBS.Checked = tUseIdforWBS

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With no pending changes, OK closes the form without asking.
        If bNeedToSaveChanges Then
            Dim ret As MsgBoxResult = MsgBox("Save Changes?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Nothing)
            If ret = MsgBoxResult.Yes Then
                ' The save goes to mProperties, which is either the project's set or the one
                ' passed to the constructor.
                Call SaveProperties(mProperties)
            ElseIf ret = MsgBoxResult.No Then
                'do nothing
            Else
                ' Cancel, or dismissing the message box, returns without closing, so the user
                ' stays in the form.
                Exit Sub
            End If
        End If

        ' Answering No still closes with OK, but the stored settings stay as they were.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Apply_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Apply saves, disables itself until the next change, and then redraws the project chart
        ' so the new band settings appear at once.
        Call SaveProperties(mProperties)

        btnApply.Enabled = False

        mProject.ProjChart.pbxChartRefresh()

    End Sub


End Class
