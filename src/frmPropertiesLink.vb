''' <summary>
''' Dialog for the project's default link look. Edits go to a working line style and two chamfer
''' fields, and reach LinkDefault and PropertiesChart only when SaveProperties runs from OK or
''' Apply.
''' </summary>
Public Class frmPropertiesLink

    Private mProject As cDalreliaProject
    Private bFormLoaded As Boolean
    Private bNeedToSaveChanges As Boolean = False
    ''' <summary>
    ''' Working line style obtained from Clone in LoadProperties. The colour box, width box, style
    ''' list and preview all hold this one object in their Tag, so an edit made through any of them
    ''' shows in the preview.
    ''' </summary>
    Private tLinkLineStyle As cLineStyle
    Private tLinkLineHandleSizeInches As Single
    Private tLinkLineArrowSizeInches As Single
    Private tLinkLineUpOverOffsetInches As Single
    Private tLinkOffsetFromTaskTopInches As Single
    Private tLinkOffsetFromTaskBottomInches As Single
    ''' <summary>
    ''' SaveProperties writes these two chamfer fields, not the controls, so the chamfer handlers
    ''' must keep them current.
    ''' </summary>
    Private tLinkLineChamferSizeInches As Single
    Private tLinkLineChamferEnable As Boolean
    Private mProperties As cProperties
    Private mLinkDefault As cPropertiesRelationship

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pProperties As cProperties)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mProject = pProject
        mProperties = pProperties

        ' Must be set before LoadProperties, which reads every value from it.
        mLinkDefault = pProject.PropertiesChart.LinkDefault
        LoadProperties()

        ' Set only after loading, so the ValueChanged and SelectedIndexChanged events raised while
        ' the controls are filled return early and do not mark the dialog as changed.
        bFormLoaded = True

    End Sub

#Region " Button handles "

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ''
        '' Save but Don't Update the properties form: new task values will appear on the next task by task basis.
        ''
        SaveProperties()

        mProject.ProjChart.pbxChartRefresh()
        ''
        '' End dialog
        ''
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' The button has no DialogResult of its own: under Mono a modal dialog closes as soon as
        ' its DialogResult is set, so it is set only once the close is sure.
        If bNeedToSaveChanges Then
            Dim lResult As MsgBoxResult = MsgBox("Abort Changes?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
            If lResult <> MsgBoxResult.Yes Then Exit Sub
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

#End Region

#Region " Load/Save Properties "

    Private Sub LoadProperties()
        '' Note Relationship Properties uses only one link type.

        With mLinkDefault

            Dim lLineStyle As cLineStyle = .LinkLineStyle

            txtLinkLineColor.BackColor = lLineStyle.LineColorRGB
            ' NumericUpDown throws ArgumentOutOfRangeException for a value outside its Minimum and
            ' Maximum, so stored values must fit the designer ranges: 0.01 to 0.5 for width, 0.01
            ' to 0.25 for chamfer, and 0 to 0.5 for the other sizes.
            nudLinkLineWidth.Value = lLineStyle.LineWidthInches

            tLinkLineStyle = lLineStyle.Clone()

            lLineStyle = Nothing

            txtSelectedLinkLineColor.BackColor = mProject.PropertiesChart.SelectedLinkColor

            nudLinkLineHandleSizeInches.Value = .LinkLineHandleSizeInches
            nudLinkLineArrowSizeInches.Value = .LinkLineArrowSizeInches
            nudLinkOffsetFromTaskTopInches.Value = .LinkOffsetFromTaskTopInches
            nudLinkOffsetFromTaskBottomInches.Value = .LinkOffsetFromTaskBottomInches
            nudLinkLineUpOverOffsetInches.Value = .LinkLineUpOverOffsetInches
            nudLinkLineChamferInches.Value = .LinkLineChamferSizeInches
            chkLinkLineChamferEnable.Checked = .LinkLineChamferEnable

            ''
            '' Save initial values for the Task Properties so we can determine if any changes were made by the end user
            '' (to know whether to prompt to save new properties to the project on form exit)
            ''
            tLinkLineChamferEnable = .LinkLineChamferEnable
            tLinkLineChamferSizeInches = .LinkLineChamferSizeInches
            tLinkLineHandleSizeInches = .LinkLineHandleSizeInches
            tLinkLineArrowSizeInches = .LinkLineArrowSizeInches
            tLinkOffsetFromTaskTopInches = .LinkOffsetFromTaskTopInches
            tLinkOffsetFromTaskBottomInches = .LinkOffsetFromTaskBottomInches
            tLinkLineUpOverOffsetInches = .LinkLineUpOverOffsetInches

            ' set the color value for the screen custom control
            ' the control will update the Pen then draw the line
            txtLinkLineColor.Tag = tLinkLineStyle
            nudLinkLineWidth.Tag = tLinkLineStyle
            cboLinkLineStyle.Tag = tLinkLineStyle
            pbxLinkLineStyle.Tag = tLinkLineStyle

            ' set the value for the ComboBox
            If tLinkLineStyle.LineDashStyle < cboLinkLineStyle.Items.Count Then
                ' A stored dash style of 5 or more leaves the list with no selection rather than
                ' failing.
                cboLinkLineStyle.SelectedIndex = tLinkLineStyle.LineDashStyle
            End If

        End With

    End Sub

    Private Sub SaveProperties()
        '' Save key elements of Link Line Style Properties and update the Default Link Properties

        mProject.PropertiesChart.SelectedLinkColor = txtSelectedLinkLineColor.BackColor

        With mProject.PropertiesChart.LinkDefault

            .LinkLineHandleSizeInches = nudLinkLineHandleSizeInches.Value
            .LinkLineArrowSizeInches = nudLinkLineArrowSizeInches.Value
            .LinkOffsetFromTaskTopInches = nudLinkOffsetFromTaskTopInches.Value
            .LinkOffsetFromTaskBottomInches = nudLinkOffsetFromTaskBottomInches.Value
            .LinkLineUpOverOffsetInches = nudLinkLineUpOverOffsetInches.Value

            ' The working style reaches the default line only through UpdatePen here, so closing
            ' without OK or Apply leaves the default line untouched.
            .LinkLineStyle.UpdatePen(tLinkLineStyle.LineColor, tLinkLineStyle.LineWidthInches, tLinkLineStyle.LineDashStyle)
            .LinkLineChamferEnable = tLinkLineChamferEnable
            .LinkLineChamferSizeInches = tLinkLineChamferSizeInches

            ''
            '' Reinitialize elements affected by the new property settings
            ''
            .UpdatePens(1.0)
            ' These run after every assignment above, so the rebuilt pens and globals see the new
            ' values; an assignment moved below them would be left out of the rebuild.
            .SetLinkGlobals()

        End With

    End Sub

#End Region

#Region " Graphic Display "

    Private Sub DrawLineSquareTaskBar(ByVal pG As Graphics, ByVal pX As Single, ByVal pY As Single, ByVal pWidth As Single, ByVal pPen As Pen, ByVal pBrush As SolidBrush)

        Dim lX As Single
        Dim lY As Single
        Dim lHeight As Single
        Dim lWidth As Single
        Dim tHandleRadiusPixels As Single = mProperties.TaskLineEndRadiusPixels
        Dim tBoxWidthPixels As Single = mProperties.TaskLineHeightPixels
        Dim lRectInt As Rectangle
        Dim lRectFlt As RectangleF

        lX = pX - tHandleRadiusPixels
        lY = pY - tHandleRadiusPixels
        lHeight = tBoxWidthPixels
        lWidth = tBoxWidthPixels

        ' Worked example: pX 10, pWidth 60, end radius 3 and box width 6 give square 1 from x 7 to
        ' 13, a line from 13 to 67 and square 2 from 67 to 73, so the line runs between the two
        ' squares.
        Dim lLen As Integer = CInt(pWidth - tBoxWidthPixels)
        Dim lX1 As Integer = CInt(pX + tHandleRadiusPixels)
        ' draw main line
        pG.DrawLine(pPen, CSng(lX1), pY, CSng(lLen + lX1), pY)

        ' draw Square #1
        lRectInt = New Rectangle(CInt(lX), CInt(lY), CInt(lHeight), CInt(lWidth))
        ' The fill is inset one pixel on every side so the outline drawn below stays visible.
        lRectFlt = New RectangleF(lX + 1, lY + 1, lHeight - 2, lWidth - 2)
        pG.DrawRectangle(pPen, lRectInt)
        pG.FillRectangle(pBrush, lRectFlt)

        ' draw Square #2
        lRectInt = New Rectangle(CInt(lX + pWidth), CInt(lY), CInt(lHeight), CInt(lWidth))
        lRectFlt = New RectangleF(lX + pWidth + 1, lY + 1, lHeight - 2, lWidth - 2)
        pG.DrawRectangle(pPen, lRectInt)
        pG.FillRectangle(pBrush, lRectFlt)

    End Sub

    Private Sub DrawLinkLineDn(ByRef pG As Graphics, ByVal pPen As Pen, _
                                ByVal pStartX As Integer, ByVal pStartY As Integer, ByVal pStopY As Integer, ByVal pHandleSize As Integer, _
                                ByVal pHandleLeft As Integer, ByVal pArrowSize As Single)

        pPen.EndCap = Drawing2D.LineCap.Custom
        ' AdjustableArrowCap sizes scale with the pen width, so the arrow grows with the line
        ' width as well as with pArrowSize.
        pPen.CustomEndCap = New Drawing2D.AdjustableArrowCap(pArrowSize, pArrowSize)
        pG.DrawLine(pPen, pStartX, pStartY, pStartX, pStopY)

        ' draw the start handle
        pPen.EndCap = Drawing2D.LineCap.Flat
        ' The end cap was set back to Flat above because the pen belongs to the line style and is
        ' reused by the next call.
        Dim lRect1 As New Rectangle(pHandleLeft, pStartY, pHandleSize, pHandleSize)
        pG.DrawRectangle(pPen, lRect1)

    End Sub

    Private Sub DrawLinkLineUp(ByRef pG As Graphics, ByVal pPen As Pen, _
                                ByVal pStartX As Integer, ByVal pStartY As Integer, ByVal pStopY As Integer, ByVal pHandleSize As Integer, _
                                ByVal pHandleLeft As Integer, ByVal pArrowSize As Single)

        pPen.EndCap = Drawing2D.LineCap.Custom
        pPen.CustomEndCap = New Drawing2D.AdjustableArrowCap(pArrowSize, pArrowSize)
        pG.DrawLine(pPen, pStartX, pStartY, pStartX, pStopY)

        ' draw the start handle
        pPen.EndCap = Drawing2D.LineCap.Flat
        ' The handle sits above pStartY here and below it in DrawLinkLineDn, matching a link that
        ' leaves the top or the bottom of its task.
        Dim lRect1 As New Rectangle(pHandleLeft, pStartY - pHandleSize, pHandleSize, pHandleSize)
        pG.DrawRectangle(pPen, lRect1)

    End Sub

    Private Sub DrawLinkLineUpOverRight(ByRef pG As Graphics, ByVal pPen As Pen, _
                                        ByVal pStartXLeft As Integer, ByVal pStartYTop As Integer, ByVal pStopXRight As Integer, _
                                        ByVal psLinkLineUpOverOffsetPixels As Integer, _
                                        ByVal pHandleSize As Integer, ByVal pHandleLeft As Integer, ByVal pArrowSize As Single)

        ' Only the last of the three segments takes the arrow cap; the climb and the run across
        ' stay flat.
        pPen.EndCap = Drawing2D.LineCap.Flat

        ' draw the line up from the start: from the top of the predecessor
        pG.DrawLine(pPen, pStartXLeft, pStartYTop, pStartXLeft, pStartYTop - psLinkLineUpOverOffsetPixels)
        ' draw the line right and over to place above the successor
        pG.DrawLine(pPen, pStartXLeft, pStartYTop - psLinkLineUpOverOffsetPixels, pStopXRight, pStartYTop - psLinkLineUpOverOffsetPixels)
        ' draw the the line down over the successor to its top
        pPen.EndCap = Drawing2D.LineCap.Custom
        pPen.CustomEndCap = New Drawing2D.AdjustableArrowCap(pArrowSize, pArrowSize)

        ' draw the rest of the line down towards the successor
        pG.DrawLine(pPen, pStopXRight, pStartYTop - psLinkLineUpOverOffsetPixels, pStopXRight, pStartYTop)

        ' draw the start handle
        pPen.EndCap = Drawing2D.LineCap.Flat
        Dim lRect1 As New Rectangle(pHandleLeft, pStartYTop - pHandleSize, pHandleSize, pHandleSize)
        pG.DrawRectangle(pPen, lRect1)

    End Sub

    Private Sub pbxLinkLineStyle_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxLinkLineStyle.Paint

        Dim lPictureBox As PictureBox = CType(sender, PictureBox)
        Dim lLineStyle As cLineStyle = CType(lPictureBox.Tag, cLineStyle)

        ' load the needed values to display the graphic for tasks
        With mProperties

            '' get the values from the numeric up down controls
            Dim lStartOffsetYTopPixels As Single
            Dim lStartOffsetYBottomPixels As Single
            Dim lLinkLineUpOverOffsetPixels As Single
            Dim lHandleSizeXPixels As Single
            Dim lArrowSizeXPixels As Single

            ' Any other picture box leaves every size at zero.
            If lPictureBox.Name = "pbxLinkLineStyle" Then
                ' used to show the difference in styles
                lStartOffsetYTopPixels = nudLinkOffsetFromTaskTopInches.Value * sPixelsYPerInch
                ' Inches become pixels through the screen DPI, vertical gaps by Y and sizes by X;
                ' at 96 pixels per inch a 0.10 inch gap is 9.6 pixels, which CInt rounds to 10.
                lStartOffsetYBottomPixels = nudLinkOffsetFromTaskBottomInches.Value * sPixelsYPerInch
                lLinkLineUpOverOffsetPixels = nudLinkLineUpOverOffsetInches.Value * sPixelsYPerInch
                lHandleSizeXPixels = nudLinkLineHandleSizeInches.Value * sPixelsXPerInch
                lArrowSizeXPixels = nudLinkLineArrowSizeInches.Value * sPixelsXPerInch
            End If


            ''
            '' draw the link line graphic
            ''
            ' draw the background of the taskLines
            DrawLineSquareTaskBar(e.Graphics, 10, 30, 60, .PenTaskNormal, .BrushTaskNormal)
            ' The preview bars sit at y 30, 60 and 90. The left bars end at x 70, where every link
            ' starts, and the bar at x 100 receives the up-over link.
            DrawLineSquareTaskBar(e.Graphics, 100, 30, 60, .PenTaskNormal, .BrushTaskNormal)
            DrawLineSquareTaskBar(e.Graphics, 70, 60, 60, .PenTaskNormal, .BrushTaskNormal)
            DrawLineSquareTaskBar(e.Graphics, 10, 90, 60, .PenTaskNormal, .BrushTaskNormal)

            ' draw the up line from the top of the start task
            '          draw the line to the bottom of the finish task 
            DrawLinkLineUp(e.Graphics, lLineStyle.LinePen, _
                              70, CInt(90 - .TaskLineEndRadiusPixels - lStartOffsetYTopPixels), CInt(60 + .TaskLineEndRadiusPixels + lStartOffsetYBottomPixels), _
                              CInt(lHandleSizeXPixels), 70, lArrowSizeXPixels)

            ' draw the up/over line line from the top of the start task
            '                                 dip down to the top of the finish task 
            DrawLinkLineUpOverRight(e.Graphics, lLineStyle.LinePen, 70, _
                                        CInt(30 - .TaskLineEndRadiusPixels - lStartOffsetYTopPixels), 100, _
                                        CInt(lLinkLineUpOverOffsetPixels), _
                                        CInt(lHandleSizeXPixels), 70, lArrowSizeXPixels)

            ' draw the down line from the bottom of the start to the top of the finish
            DrawLinkLineDn(e.Graphics, lLineStyle.LinePen, _
                              70, CInt(30 + .TaskLineEndRadiusPixels + lStartOffsetYBottomPixels), CInt(60 - .TaskLineEndRadiusPixels - lStartOffsetYTopPixels), _
                              CInt(lHandleSizeXPixels), 70, lArrowSizeXPixels)

        End With

    End Sub

#End Region

#Region " Value Changed "

    Private Sub nudLinkLineWidth_SingleValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudLinkLineWidth.ValueChanged

        If Not bFormLoaded Then Exit Sub

        Dim lNud As NumericUpDown = CType(sender, NumericUpDown)
        Dim lLineStyle As cLineStyle
        If TypeOf (lNud.Tag) Is cLineStyle Then
            lLineStyle = CType(lNud.Tag, cLineStyle)
            ' Width is converted to pixels with the X DPI, the same as the end sizes.
            lLineStyle.SetLineWidthInches(CSng(lNud.Value), sPixelsXPerInch)
            pbxLinkLineStyle.Refresh()
        End If

        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Enabled = True

        btnOK.Focus()

        lNud = Nothing
        lLineStyle = Nothing
    End Sub

    Private Sub nudSizeInches_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                    Handles nudLinkOffsetFromTaskBottomInches.ValueChanged, nudLinkOffsetFromTaskTopInches.ValueChanged, _
                                                            nudLinkLineUpOverOffsetInches.ValueChanged, nudLinkLineArrowSizeInches.ValueChanged, _
                                                            nudLinkLineHandleSizeInches.ValueChanged
        If Not bFormLoaded Then Exit Sub

        ' These values are not cached; the preview and SaveProperties both read the controls
        ' directly.
        pbxLinkLineStyle.Refresh()

        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Enabled = True

        btnOK.Focus()

    End Sub

    Private Sub lbxLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not bFormLoaded Then Exit Sub
        Dim lComboBox As ListBox = CType(sender, ListBox)
        If lComboBox.SelectedIndex >= 5 Then lComboBox.SelectedIndex = 4
        If TypeOf (lComboBox.Tag) Is cLineStyle Then
            Dim lLineStyle As cLineStyle = CType(lComboBox.Tag, cLineStyle)
            lLineStyle.SetLineDashStyle(lComboBox.SelectedIndex)
            bNeedToSaveChanges = True
            Me.Refresh()
        End If

        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Enabled = True

        btnOK.Focus()
    End Sub

    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ''
        '' Save but Don't Update the properties form: new task values will appear on the next task by task basis.
        ''
        SaveProperties()

        mProject.ProjChart.pbxChartRefresh()
    End Sub

    Private Sub txtColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLinkLineColor.Click, txtSelectedLinkLineColor.Click
        If Not bFormLoaded Then Exit Sub

        Dim lTextBox As TextBox = CType(sender, TextBox)

        ''
        '' fire the color selection dialog
        ''
        Dim lColorDialog As New ColorDialog
        lColorDialog.Color = lTextBox.BackColor
        ''
        '' set the CustomColors array so that the most recently set colors are shown
        ''
        If mProject.Properties.CustomColors IsNot Nothing Then
            ' An empty saved array is skipped so the dialog keeps its own custom colours.
            If mProject.Properties.CustomColors.Length > 0 Then
                lColorDialog.CustomColors = mProject.Properties.CustomColors
            End If
        End If
        ''
        '' check if custom color were selected (and stored in the color dialog)
        ''
        Dim lResult As DialogResult = lColorDialog.ShowDialog()
        If lResult = Windows.Forms.DialogResult.OK Then
            lTextBox.BackColor = lColorDialog.Color
            '' need to update the mProperties color from the textbox tag object 
            '' (should be CTask, CTaskLine, cLineStyle) whatever control represents 
            If TypeOf (lTextBox.Tag) Is cLineStyle Then
                ' Only the link colour box carries the style in its Tag; the selected colour lives
                ' in its box's BackColor until SaveProperties reads it.
                Dim lLineStyle As cLineStyle = CType(lTextBox.Tag, cLineStyle)
                lLineStyle.LineColor = lTextBox.BackColor
            End If
            ' Storing the custom colours lets the next colour dialog open with them.
            If lColorDialog.CustomColors.Length > 0 Then
                mProject.Properties.CustomColors = lColorDialog.CustomColors
            End If

            bNeedToSaveChanges = True
            btnApply.Enabled = True
            btnOK.Enabled = True

            btnOK.Focus()
        Else
            btnCancel.Focus()
        End If

        Me.Refresh()
    End Sub

    Private Sub cboLinkLineStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                    Handles cboLinkLineStyle.SelectedIndexChanged
        If Not bFormLoaded Then Exit Sub
        Dim lComboBox As ComboBox = CType(sender, ComboBox)
        ' The list order matches dash styles 0 to 4 and the index is passed on as the style, so
        ' the items must keep this order; anything at 5 or above is pulled back to 4.
        If lComboBox.SelectedIndex >= 5 Then lComboBox.SelectedIndex = 4
        If TypeOf (lComboBox.Tag) Is cLineStyle Then
            Dim lLineStyle As cLineStyle = CType(lComboBox.Tag, cLineStyle)
            lLineStyle.SetLineDashStyle(lComboBox.SelectedIndex)
            bNeedToSaveChanges = True
            ' Me.Refresh repaints the preview along with the rest of the form.
            Me.Refresh()
        End If

        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Enabled = True

        btnOK.Focus()
    End Sub

    Private Sub nudLinkLineChamferInches_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudLinkLineChamferInches.ValueChanged
        If Not bFormLoaded Then Exit Sub

        tLinkLineChamferSizeInches = CSng(nudLinkLineChamferInches.Value)
        pbxLinkLineStyle.Refresh()

        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Enabled = True

    End Sub

    Private Sub chkLinkLineChamferEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLinkLineChamferEnable.CheckedChanged

        ' The value is stored before the bFormLoaded check, so during loading this stores the value just loaded.
        tLinkLineChamferEnable = chkLinkLineChamferEnable.Checked
        If Not bFormLoaded Then Exit Sub

        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Enabled = True

    End Sub

#End Region

#Region " Form Handles "

    Private Sub frm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether by OK, Cancel or the title bar.
        SaveDialogSettingsToFile(Me)
    End Sub

    Private Sub frmPropertiesLink_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Top = CInt(ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt(ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2))

        ' Centring comes first, so any position these saved settings set replaces it.
        LoadDialogSettingsFromFile(Me, True, True, True)
        Me.Text = "P:" & mProject.ID.ToString & "-Relationship Properties"
    End Sub

#End Region

End Class
