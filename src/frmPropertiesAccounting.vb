' Lets the user edit how a project's chart draws its planned, earned and actual accounting values,
' along with the project's account number settings and its default accrual methods. The
' constructor calls LoadProperties, which copies the caller's cPropertiesAccounting into a working
' instance. The font, color, width, dash style, transparency and include checkbox handlers change
' only that copy. SaveProperties, reached from OK or Apply, writes the copy back with
' SetPropertiesEqual and also stores the project fields and user settings. The bFormLoaded flag
' keeps most handlers from reacting while the controls are being filled, and the graph toggle and
' the two apply-to-all buttons change the project at once rather than through the copy.
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class frmPropertiesAccounting

#Region " Windows Form Designer generated code "
	
	''' <summary>
	''' The project whose fields, chart and band and task collections this dialog reads and changes
	''' directly.
	''' </summary>
	Private mProject As cDalreliaProject
	''' <summary>
	''' The caller's accounting properties; the dialog changes this object only when SaveProperties
	''' copies the working instance into it.
	''' </summary>
	Private mPropertiesAccounting As cPropertiesAccounting
	''' <summary>
	''' Stays False until the constructor has finished LoadProperties, so that change events raised
	''' while the controls are filled do not count as user edits.
	''' </summary>
	Private bFormLoaded As Boolean
	''' <summary>
	''' Set by the edit handlers and read by Cancel to decide whether to ask before closing; nothing
	''' here clears it, so after Apply, Cancel still asks.
	''' </summary>
	Private bNeedToSaveChanges As Boolean = False

	Private tPlannedTextColor As Color
	Private tPlannedTextFont As System.Drawing.Font
	Private tEarnedTextColor As Color
	Private tEarnedTextFont As System.Drawing.Font
	Private tActualTextColor As Color
	Private tActualTextFont As System.Drawing.Font
	Private tPlannedLineColor As Color
	Private tPlannedLineTransparency As Integer
	Private tEarnedLineColor As Color
	Private tEarnedLineTransparency As Integer
	Private tActualLineColor As Color
	Private tActualLineTransparency As Integer
	Private tPlannedLineStyle As cLineStyle
	Private tEarnedLineStyle As cLineStyle
	Private tActualLineStyle As cLineStyle
	''' <summary>
	''' Working copy that every edit goes to and that the three font previews paint from; it must
	''' exist before any preview paints or any checkbox handler runs.
	''' </summary>
	Private tPropertiesAccounting As cPropertiesAccounting

    Private tConcatenateAccountNumber As Boolean
    Private tConcatenateSeparator As String
    Private tProjectAccountNumber As String

	Public Sub New(ByVal pProject As cDalreliaProject, ByVal pPropertiesAccounting As cPropertiesAccounting)
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
		mProject = pProject
		' The title carries the project ID, for example ID 7 gives "P:7-Accounting Properties".
		Text = "P:" & mProject.ID.ToString & "-Accounting Properties"
		mPropertiesAccounting = pPropertiesAccounting
		' LoadProperties must run after InitializeComponent so the controls exist, and before
		' bFormLoaded is set so the events it raises are ignored.
		Call LoadProperties()
		bFormLoaded = True

	End Sub

#End Region


    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call SaveProperties()
        ' Saving comes first so the chart redraws from the values just copied back.
        mProject.ProjChart.pbxChartRefresh()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' The button has no DialogResult of its own: under Mono a modal dialog closes as soon as
        ' its DialogResult is set, so it is set only once the close is sure.
        Dim ures As System.Windows.Forms.DialogResult
        If bNeedToSaveChanges Then
            ' MsgBox returns a MsgBoxResult, and its Yes value equals DialogResult.Yes (6), so the
            ' comparison below matches the user's Yes.
            ures = MsgBox("Abort Changes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
            If ures <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

#Region "      =Initialization Code for Properties"
    Private Sub LoadProperties()
		
        ' Both default accrual combos must receive -1 or a valid item index, or setting
        ' SelectedIndex throws.
        chkConcatenateAccountNumber.Checked = mProject.mAccountNumberConcatenate
        ' Only the first character of the stored separator is shown, but SaveProperties writes
        ' back the whole text box.
        txtConcatenateChar.Text = Strings.Left(mProject.mAccountNumberSeparator, 1)
        txtProjectAccountNumber.Text = mProject.AccountNumber
        cboDefaultAccrualMethodBands.SelectedIndex = My.Settings.AccountingDefaultAccrualMethodBand
        cboDefaultAccrualMethodTasks.SelectedIndex = My.Settings.AccountingDefaultAccrualMethodTask
		
		'Create a working instance of the accounting properties.
		tPropertiesAccounting = New cPropertiesAccounting
		' Edits go to this copy, so Cancel leaves mPropertiesAccounting as it was.
		tPropertiesAccounting.SetPropertiesEqual(mPropertiesAccounting)
		
		With tPropertiesAccounting
			If mProject.mDrawChartAccountingValues Then
				btnViewGraph.Text = "Hide Graph"
			Else
				btnViewGraph.Text = "View Graph"
			End If
			
			pbxPlannedTextColor.BackColor = .PlannedTextColor
			pbxPlannedLineColor.BackColor = .PlannedLineColor
			' The stored width has to fall within the control's Minimum and Maximum, or setting
			' Value throws and the dialog fails to open.
			nudPlannedLineWidthInches.Value = CDec(.PlannedLineStyle.LineWidthInches)
			cboPlannedLineStyle.Tag = .PlannedLineStyle
			' The dash style value doubles as the combo index; when it is past the last item the
			' combo keeps its designer selection and the stored style is unchanged.
			If .PlannedLineStyle.LineDashStyle < cboPlannedLineStyle.Items.Count Then _
				cboPlannedLineStyle.SelectedIndex = .PlannedLineStyle.LineDashStyle
			tbarPlannedTransparency.Value = .PlannedLineTransparency
			' Transparency is shown as a share of 255, for example 128 / 255 = 0.502, shown as
			' "50%".
			lblPlannedTransValue.Text = Format(.PlannedLineTransparency / 255, "##0%")
			
			pbxEarnedTextColor.BackColor = .EarnedTextColor
			pbxEarnedLineColor.BackColor = .EarnedLineColor
			nudEarnedLineWidthInches.Value = CDec(.EarnedLineStyle.LineWidthInches)
			cboEarnedLineStyle.Tag = .EarnedLineStyle
			If .EarnedLineStyle.LineDashStyle < cboEarnedLineStyle.Items.Count Then _
				cboEarnedLineStyle.SelectedIndex = .EarnedLineStyle.LineDashStyle
			tbarEarnedTransparency.Value = .EarnedLineTransparency
			lblEarnedTransValue.Text = Format(.EarnedLineTransparency / 255, "##0%")
			
			pbxActualTextColor.BackColor = .ActualTextColor
			pbxActualLineColor.BackColor = .ActualLineColor
			nudActualLineWidthInches.Value = CDec(.ActualLineStyle.LineWidthInches)
			cboActualLineStyle.Tag = .ActualLineStyle
			If .ActualLineStyle.LineDashStyle < cboActualLineStyle.Items.Count Then _
				cboActualLineStyle.SelectedIndex = .ActualLineStyle.LineDashStyle
			tbarActualTransparency.Value = .ActualLineTransparency
			lblActualTransValue.Text = Format(.ActualLineTransparency / 255, "##0%")
			
            ' The checkbox handlers write to tPropertiesAccounting even before bFormLoaded is set.
            ' The working copy must already exist before these Checked values are set.
            chkIncludePlanned.Checked = .mDrawChartAccountingPlanned
            chkIncludeEarned.Checked = .mDrawChartAccountingEarned
            chkIncludeActual.Checked = .mDrawChartAccountingActual
		End With
		
	End Sub
	
	Private Sub SaveProperties()
		
        ' These project fields change only on OK or Apply, unlike the graph flag, which
        ' ViewGraph_Click changes at once.
        mProject.mAccountNumberConcatenate = chkConcatenateAccountNumber.Checked
        mProject.mAccountNumberSeparator = txtConcatenateChar.Text
        mProject.AccountNumber = txtProjectAccountNumber.Text
        
        ' The same values go into user settings, and Save persists them beyond this session.
        My.Settings.AccountingDefaultProjectNumber = mProject.AccountNumber
        My.Settings.AccountingConcatenateAccountNumber = mProject.mAccountNumberConcatenate
        My.Settings.AccountingConcatenateSeparator = mProject.mAccountNumberSeparator
        My.Settings.AccountingDefaultAccrualMethodBand = cboDefaultAccrualMethodBands.SelectedIndex
        My.Settings.AccountingDefaultAccrualMethodTask = cboDefaultAccrualMethodTasks.SelectedIndex
        My.Settings.Save()

        'Set the project accounting properties = the working instance.
        mPropertiesAccounting.SetPropertiesEqual(tPropertiesAccounting)
		
	End Sub

#End Region

#Region "      =Default Properties, Graphic Display of Default Properties, Font Dialog and Color Dialog"
	'=======================================================================================================
	Private Sub nudPlannedLineWidthInches_SingleValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudPlannedLineWidthInches.ValueChanged
        If Not bFormLoaded Then Exit Sub
		Dim nud As System.Windows.Forms.NumericUpDown = CType(sender, NumericUpDown)
		' The width is passed in inches along with MainModule's horizontal pixels-per-inch value.
		tPropertiesAccounting.PlannedLineStyle.SetLineWidthInches(CSng(nud.Value), MainModule.sPixelsXPerInch)
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Enabled = True
        btnOK.Focus()
        nud = Nothing
	End Sub
	
	Private Sub nudEarnedLineWidthInches_SingleValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudEarnedLineWidthInches.ValueChanged
        If Not bFormLoaded Then Exit Sub
		Dim nud As System.Windows.Forms.NumericUpDown = CType(sender, NumericUpDown)
		tPropertiesAccounting.EarnedLineStyle.SetLineWidthInches(CSng(nud.Value), MainModule.sPixelsXPerInch)
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Enabled = True
        btnOK.Focus()
        nud = Nothing
	End Sub
	
	Private Sub nudActualLineWidthInches_SingleValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudActualLineWidthInches.ValueChanged
        If Not bFormLoaded Then Exit Sub
		Dim nud As System.Windows.Forms.NumericUpDown = CType(sender, NumericUpDown)
		tPropertiesAccounting.ActualLineStyle.SetLineWidthInches(CSng(nud.Value), MainModule.sPixelsXPerInch)
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Enabled = True
        btnOK.Focus()
        nud = Nothing
	End Sub
	
	''' <summary>
	''' Apply writes the same things as OK but keeps the dialog open; later edits still go to the
	''' same working copy and need another Apply or OK.
	''' </summary>
	Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Call SaveProperties()
        mProject.ProjChart.pbxChartRefresh()
	End Sub

	Private Sub txtColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxPlannedTextColor.Click, pbxActualTextColor.Click, pbxEarnedTextColor.Click, pbxActualLineColor.Click, pbxEarnedLineColor.Click, pbxPlannedLineColor.Click
        If Not bFormLoaded Then Exit Sub
		Dim pbx As PictureBox = CType(sender, PictureBox)
		Dim ColorDlg As ColorDialog = New ColorDialog
		ColorDlg.Color = pbx.BackColor
		' The project's saved custom colors seed the dialog only when the array holds at least one
		' entry.
		If Not mProject.Properties.CustomColors Is Nothing Then
			If mProject.Properties.CustomColors.Length > 0 Then _
				ColorDlg.CustomColors = mProject.Properties.CustomColors
		End If
		Dim msg As System.Windows.Forms.DialogResult = ColorDlg.ShowDialog
		If msg = Windows.Forms.DialogResult.OK Then
			pbx.BackColor = ColorDlg.Color
			' The color picked is written to the project's custom colors at once, so Cancel does
			' not undo it.
			If ColorDlg.CustomColors.Length > 0 Then _
				mProject.Properties.CustomColors = ColorDlg.CustomColors
            bNeedToSaveChanges = True
            btnApply.Enabled = True
            btnOK.Enabled = True
            btnOK.Focus()
			' The picture box name picks the property to change. The text cases also update the
			' matching brush, because the font previews paint with the brush rather than with the
			' color field.
			Select Case pbx.Name
				Case "pbxPlannedTextColor"
					tPropertiesAccounting.PlannedTextColor = pbx.BackColor
					tPropertiesAccounting.PlannedTextBrush.Color = pbx.BackColor
				Case "pbxEarnedTextColor"
					tPropertiesAccounting.EarnedTextColor = pbx.BackColor
					tPropertiesAccounting.EarnedTextBrush.Color = pbx.BackColor
				Case "pbxActualTextColor"
					tPropertiesAccounting.ActualTextColor = pbx.BackColor
					tPropertiesAccounting.ActualTextBrush.Color = pbx.BackColor
				Case "pbxPlannedLineColor"
					tPropertiesAccounting.PlannedLineColor = pbx.BackColor
				Case "pbxEarnedLineColor"
					tPropertiesAccounting.EarnedLineColor = pbx.BackColor
				Case "pbxActualLineColor"
					tPropertiesAccounting.ActualLineColor = pbx.BackColor
			End Select
		Else
			btnCancel.Focus()
		End If
		' Repaints the whole form so the font previews show a new text color.
		Me.Refresh()
	End Sub
	
	Private Sub cboPlannedLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPlannedLineStyle.SelectedIndexChanged
		If Not bFormLoaded Then Exit Sub
		Dim cbo As System.Windows.Forms.ComboBox = CType(sender, ComboBox)
		' Item indexes match the DashStyle values Solid (0) to DashDotDot (4). Index 5 or more
		' would reach Custom, so it is pulled back to 4; that assignment raises this event again,
		' and the inner call also sets style 4.
		If cbo.SelectedIndex >= 5 Then cbo.SelectedIndex = 4
		tPropertiesAccounting.PlannedLineStyle.SetLineDashStyle(CType(cbo.SelectedIndex, DashStyle))
		bNeedToSaveChanges = True
		Me.Refresh()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Enabled = True
        btnOK.Focus()
	End Sub
	
	Private Sub cboEarnedLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEarnedLineStyle.SelectedIndexChanged
		If Not bFormLoaded Then Exit Sub
		Dim cbo As System.Windows.Forms.ComboBox = CType(sender, ComboBox)
		If cbo.SelectedIndex >= 5 Then cbo.SelectedIndex = 4
		tPropertiesAccounting.EarnedLineStyle.SetLineDashStyle(CType(cbo.SelectedIndex, DashStyle))
		bNeedToSaveChanges = True
		Me.Refresh()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Enabled = True
        btnOK.Focus()
	End Sub
	
	Private Sub cboActualLineStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboActualLineStyle.SelectedIndexChanged
		If Not bFormLoaded Then Exit Sub
		Dim cbo As System.Windows.Forms.ComboBox = CType(sender, ComboBox)
		If cbo.SelectedIndex >= 5 Then cbo.SelectedIndex = 4
		tPropertiesAccounting.ActualLineStyle.SetLineDashStyle(CType(cbo.SelectedIndex, DashStyle))
        bNeedToSaveChanges = True
		Me.Refresh()
        bNeedToSaveChanges = True
        btnApply.Enabled = True
        btnOK.Enabled = True
        btnOK.Focus()
	End Sub
	
	Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Runs on every close path, including the title bar close box, not only OK and Cancel.
		Call SaveDialogSettingsToFile(Me)
	End Sub
	
	Private Sub frmProperties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '====Handle loading of dialog location and size.
        Me.Top = CInt(ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2))
        Me.Left = CInt(ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2))
        Call LoadDialogSettingsFromFile(Me, True, True, True)
        ' These run after the stored settings are loaded, so the size is always 530 by 535
        ' whatever the loaded settings held.
        Me.Width = 530
        Me.Height = 535
        '====

	End Sub
	
	Private Sub pbxNoteDisplay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxPlannedFont.Click, pbxEarnedFont.Click, pbxActualFont.Click
		
		If Not bFormLoaded Then Exit Sub
		Dim tFont As System.Drawing.Font = Nothing
		Dim pbx As PictureBox = CType(sender, PictureBox)
		' The name of the clicked preview picks the font; for any other name tFont stays Nothing
		' and the click does nothing.
		Select Case pbx.Name
			Case "pbxPlannedFont"
				tFont = tPropertiesAccounting.PlannedTextFont
			Case "pbxEarnedFont"
				tFont = tPropertiesAccounting.EarnedTextFont
			Case "pbxActualFont"
				tFont = tPropertiesAccounting.ActualTextFont
		End Select
		
		If Not tFont Is Nothing Then
			' The dialog gets a clone, so the working copy's font is not handed to the dialog; on
			' OK the dialog's Font replaces it.
			Dim tFont2 As Font = CType(tFont.Clone, Font)
			Dim NoteFontDialog As FontDialog = New FontDialog
			NoteFontDialog.Font = tFont2
			Dim msg As System.Windows.Forms.DialogResult = NoteFontDialog.ShowDialog
			If msg = System.Windows.Forms.DialogResult.OK Then
				Select Case pbx.Name
					Case "pbxPlannedFont"
						tPropertiesAccounting.PlannedTextFont = NoteFontDialog.Font
					Case "pbxEarnedFont"
						tPropertiesAccounting.EarnedTextFont = NoteFontDialog.Font
					Case "pbxActualFont"
						tPropertiesAccounting.ActualTextFont = NoteFontDialog.Font
				End Select
				' Refresh raises Paint, so the preview redraws its font name in the new font.
				pbx.Refresh()
                Call SetNeedToSave(True)
			End If
            
            btnOK.Focus()
        End If
		
	End Sub
	
	Private Sub pbxPlannedFont_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxPlannedFont.Paint
		Dim pbx As PictureBox = CType(sender, PictureBox)
		Dim d As Graphics = e.Graphics
		' The text is drawn inside a 4-pixel margin on every side of the picture box.
		Dim rect As Rectangle = New Rectangle(4, 4, pbx.Width - 8, pbx.Height - 8)
		Dim fontName As String = tPropertiesAccounting.PlannedTextFont.Name
		d.DrawString(fontName, tPropertiesAccounting.PlannedTextFont, tPropertiesAccounting.PlannedTextBrush, rect, tPropertiesAccounting.PlannedTextFormat)
		d = Nothing
	End Sub
	
	Private Sub pbxEarnedFont_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxEarnedFont.Paint
		Dim pbx As PictureBox = CType(sender, PictureBox)
		Dim d As Graphics = e.Graphics
		Dim rect As Rectangle = New Rectangle(4, 4, pbx.Width - 8, pbx.Height - 8)
		Dim fontName As String = tPropertiesAccounting.EarnedTextFont.Name
		d.DrawString(fontName, tPropertiesAccounting.EarnedTextFont, tPropertiesAccounting.EarnedTextBrush, rect, tPropertiesAccounting.EarnedTextFormat)
		d = Nothing
	End Sub
	
	Private Sub pbxActualFont_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxActualFont.Paint
		Dim pbx As PictureBox = CType(sender, PictureBox)
		Dim d As Graphics = e.Graphics
		Dim rect As Rectangle = New Rectangle(4, 4, pbx.Width - 8, pbx.Height - 8)
		Dim fontName As String = tPropertiesAccounting.ActualTextFont.Name
		d.DrawString(fontName, tPropertiesAccounting.ActualTextFont, tPropertiesAccounting.ActualTextBrush, rect, tPropertiesAccounting.ActualTextFormat)
		d = Nothing
	End Sub
	
	Private Sub chkIncludePlanned_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIncludePlanned.CheckedChanged
		' Unlike the other handlers, this write happens without waiting for bFormLoaded, so the
		' initial Checked values set by LoadProperties reach the working copy; only the dirty flag
		' waits for bFormLoaded.
		tPropertiesAccounting.mDrawChartAccountingPlanned = chkIncludePlanned.Checked
        If bFormLoaded Then Call SetNeedToSave(True)
	End Sub
	
	Private Sub chkIncludeEarned_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIncludeEarned.CheckedChanged
		tPropertiesAccounting.mDrawChartAccountingEarned = chkIncludeEarned.Checked
		If bFormLoaded Then Call SetNeedToSave(True)
	End Sub
	
	Private Sub chkIncludeActual_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIncludeActual.CheckedChanged
		tPropertiesAccounting.mDrawChartAccountingActual = chkIncludeActual.Checked
		If bFormLoaded Then Call SetNeedToSave(True)
	End Sub
	
	''' <summary>
	''' Scroll is raised by mouse and keyboard moves, not by the Value assignments in
	''' LoadProperties. The trackbar name decides which of the three transparencies changes.
	''' </summary>
	Private Sub tbarSelected_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbarEarnedTransparency.Scroll, tbarPlannedTransparency.Scroll, tbarActualTransparency.Scroll
		If Not bFormLoaded Then Exit Sub
		Dim tbar As TrackBar = CType(sender, TrackBar)
		Dim tProp As cPropertiesAccounting = tPropertiesAccounting
		If tbar.Name = "tbarPlannedTransparency" Then
			tProp.PlannedLineTransparency = tbar.Value
			lblPlannedTransValue.Text = Format(tProp.PlannedLineTransparency / 255, "##0%")
			Call SetNeedToSave(True)
		End If
		If tbar.Name = "tbarEarnedTransparency" Then
			tProp.EarnedLineTransparency = tbar.Value
			lblEarnedTransValue.Text = Format(tProp.EarnedLineTransparency / 255, "##0%")
			Call SetNeedToSave(True)
		End If
		If tbar.Name = "tbarActualTransparency" Then
			tProp.ActualLineTransparency = tbar.Value
			lblActualTransValue.Text = Format(tProp.ActualLineTransparency / 255, "##0%")
			Call SetNeedToSave(True)
		End If
		tProp = Nothing
	End Sub
	
	''' <summary>
	''' Shared by the font, checkbox and transparency handlers. Unlike the width, color and dash
	''' handlers, it enables only Apply and leaves the OK button's Enabled state alone.
	''' </summary>
	Private Sub SetNeedToSave(ByVal pNeed As Boolean)
        bNeedToSaveChanges = pNeed
        btnApply.Enabled = pNeed
        btnOK.Focus()
	End Sub
	
	''' <summary>
	''' Switches the project's accounting graph on or off at once. The change is not part of the
	''' working copy, so Cancel does not undo it.
	''' </summary>
	Private Sub ViewGraph_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewGraph.Click
		
		If mProject.mDrawChartAccountingValues Then
			mProject.mDrawChartAccountingValues = False
			btnViewGraph.Text = "View Graph"
		Else
			mProject.mDrawChartAccountingValues = True
			btnViewGraph.Text = "Hide Graph"
		End If
		
        With mProject.ProjChart


            ' Keeps the chart's toolbar button and menu check in step with the new flag.
            .tsbTaskDisplayAccountingCost.Checked = mProject.mDrawChartAccountingValues
            .mnuViewAccountingCost.Checked = mProject.mDrawChartAccountingValues

            ' The nine status strip items for planned value, earned value and actual cost are all
            ' shown or all hidden together with the graph.
            If mProject.mDrawChartAccountingValues Then
                .sslAccountingSeparator1.Visible = True
                .sslAccountingPlannedValue.Visible = True
                .sslAccountingPlannedValueNumber.Visible = True
                .sslAccountingSeparator2.Visible = True
                .sslAccountingEarnedValue.Visible = True
                .sslAccountingEarnedValueNumber.Visible = True
                .sslAccountingSeparator3.Visible = True
                .sslAccountingActualCost.Visible = True
                .sslAccountingActualCostNumber.Visible = True
            Else
                .sslAccountingSeparator1.Visible = False
                .sslAccountingPlannedValue.Visible = False
                .sslAccountingPlannedValueNumber.Visible = False
                .sslAccountingSeparator2.Visible = False
                .sslAccountingEarnedValue.Visible = False
                .sslAccountingEarnedValueNumber.Visible = False
                .sslAccountingSeparator3.Visible = False
                .sslAccountingActualCost.Visible = False
                .sslAccountingActualCostNumber.Visible = False
            End If
            .pbxChartRefresh()

        End With
		
	End Sub

    Private Sub cboDefaultAccrualMethodBand_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cboDefaultAccrualMethodTask_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDefaultAccrualMethodTasks.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Applies the combo's current choice straight to the project's bands, without waiting for OK.
    ''' The saved default changes only through SaveProperties.
    ''' </summary>
    Private Sub btnApplyToAllBandsNow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApplyToAllBandsNow.Click
        'Applies the default selection to all bands
        mProject.Bands.AccrualMethod = cboDefaultAccrualMethodBands.SelectedIndex
        mProject.ProjChart.Refresh()
    End Sub

    ''' <summary>
    ''' Like the bands button, this writes the current combo index to all tasks at once and redraws
    ''' the chart, and Cancel does not undo it.
    ''' </summary>
    Private Sub btnApplyToAllTasksNow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApplyToAllTasksNow.Click
        'Applies the default selection to all activities
        mProject.Tasks.AccrualMethod = cboDefaultAccrualMethodTasks.SelectedIndex
        mProject.ProjChart.Refresh()
    End Sub
#End Region


End Class
