' Lets the user edit and print the form's current print zone (mPrintZone): its printer, paper
' size, orientation, scale locks, calendar placement and row and day span. Each edit is written
' into the zone and then shown again through Display and a chart redraw or refresh. bFormLoaded
' gates most handlers. The list loaders clear it while they refill their combo boxes, so the
' selection changes they cause do not reach ChangePrinter or DisplayPrintZone. cboZone_Validated
' sets it back after its reload. Printing copies the form's options into the zone, sets the print
' globals, shows the zone's PrintProject in a modal preview and then resets the globals. Span text
' boxes are checked in their Validating handler and applied to the zone in Validated.
#Region " Imports "

Imports System.Drawing.Printing
Imports System.ComponentModel

Imports Dalrelia.CommonTools

#End Region

Partial Public Class frmPrintZone
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies the form's print options into the zone before previewing, so the preview and any
    ''' printing from it use the current check boxes and copy count.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim lPrintZone As cPrintZone = mPrintZone
        ' Ignore clicks while the form is still loading or its lists are being refilled.
        If bFormLoaded = False Then Exit Sub
        If mPrintZone Is Nothing Then
            MsgBox("Print Zone Invalid", vbOKOnly Or MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim lPrinterDefaultsDialogResult As DialogResult
        Dim lCursor As Cursor = Me.Cursor
        Try
            Me.Cursor = Cursors.WaitCursor
            ' CInt throws on blank or non-numeric text; the Catch below shows the message, resets
            ' the print flags and closes the preview.
            Dim lCopies As Integer = CInt(txtCopies.Text)
            ' Only 1 to 98 copies are taken; for example 0 or 99 leaves the printer's previous
            ' copy count as it was.
            If lCopies > 0 And lCopies < 99 Then
                lPrintZone.PageDefaults.PrinterSettings.Copies = CShort(lCopies)
            End If
            lPrintZone.SavePrintSettings(1)
            lPrintZone.PrintChartRowBackGroundStrips = chkPrintRowStripes.Checked
            lPrintZone.PrintCalendarAtTop = chkPrintCalendarAtTop.Checked
            lPrintZone.PrintCalendarAtBottom = chkPrintCalendarAtBottom.Checked
            lPrintZone.PrintCalendarOnRows = chkPrintCalendarOnRows.Checked
            ' Must be balanced by ResetPrintGlobals, which runs both in the Catch and after the
            ' Try, so sPrinting is cleared on every path.
            SetPrintGlobals()

            ' With OriginAtMargins False, PrintDocument places the graphics origin at the top-left
            ' of the printable area instead of at the page margins.
            lPrintZone.PrintProject.OriginAtMargins = False
            ' The same dialog instance is reused between prints, so it is only recreated when it
            ' has been disposed.
            If prtProjectPreViewDialog.IsDisposed = True Then prtProjectPreViewDialog = New PrintPreviewDialog
            prtProjectPreViewDialog.Document = lPrintZone.PrintProject
            Me.Cursor = lCursor
            ' The zone keeps the preview control's zoom as its preview scale before the dialog is
            ' shown.
            mPrintZone.PrintPreviewScale = prtProjectPreViewDialog.PrintPreviewControl.Zoom
            If Not Me.TopMost Then
            End If
            prtProjectPreViewDialog.TopLevel = True
            prtProjectPreViewDialog.BringToFront()
            ' Joined before ShowDialog, because ShowDialog blocks until the preview is closed.
            JoinPreviewPrintButton(prtProjectPreViewDialog)
            lPrinterDefaultsDialogResult = prtProjectPreViewDialog.ShowDialog()
            Me.Show()
            If lPrinterDefaultsDialogResult = Windows.Forms.DialogResult.OK Then
            End If
        Catch ex As Exception
            ResetPrintGlobals()
            MsgBox(ex.Message, vbOKOnly Or MsgBoxStyle.Information)
            prtProjectPreViewDialog.Close()
            sPrinting = False
        End Try
        ' Runs after success and after failure; calling ResetPrintGlobals a second time is
        ' harmless because it only sets sPrinting to False.
        Me.Focus()
        ResetPrintGlobals()
        Me.Cursor = lCursor
        lPrintZone = Nothing
    End Sub
    ''' <summary>
    ''' Mono's print preview dialog leaves the Print button of its tool bar without action (it
    ''' writes "do print here"), so the zone shown is printed from here when that button, the first
    ''' of the tool bar, is clicked. The dialog is kept for the next zone, so the handler is joined
    ''' once. Mono's preview also asks for a file name when the document prints to file; the zone's
    ''' Print sets print to file again. The .NET dialog has a ToolStrip and no ToolBar, and nothing
    ''' is joined.
    ''' </summary>
    Private Sub JoinPreviewPrintButton(ByVal pPreviewDialog As PrintPreviewDialog)
        ' Only the dialog's top-level controls are checked, so a ToolBar nested inside another
        ' container would not be found.
        For Each lControl As Control In pPreviewDialog.Controls
            If TypeOf lControl Is ToolBar Then
                pPreviewDialog.Document.PrinterSettings.PrintToFile = False
                ' Removing first, then adding, leaves exactly one handler attached even though the
                ' same dialog is joined on every print; removing a handler that is not attached
                ' does nothing.
                RemoveHandler CType(lControl, ToolBar).ButtonClick, AddressOf PreviewToolBar_ButtonClick
                AddHandler CType(lControl, ToolBar).ButtonClick, AddressOf PreviewToolBar_ButtonClick
            End If
        Next
    End Sub

    Private Sub PreviewToolBar_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
        ' Only the first button (index 0) prints; clicks on every other tool bar button fall
        ' through to the dialog's own handling.
        If CType(sender, ToolBar).Buttons.IndexOf(e.Button) <> 0 Then Exit Sub
        If mPrintZone Is Nothing Then Exit Sub
        ' Prints whatever zone is current when the button is clicked.
        mPrintZone.Print()
    End Sub

    ''' <summary>
    ''' When the project has no chart, this returns without touching sPrinting or sPrintRowMode, so
    ''' both keep their previous values.
    ''' </summary>
    Public Sub SetPrintGlobals()
        If mProject.ofChart Is Nothing Then Return
        sPrinting = True
        ' Printing always uses the VisibleRows row mode.
        sPrintRowMode = DalreliaGeneral.ePrintRowMode.VisibleRows
    End Sub
    Public Sub ResetPrintGlobals()
        ' Only the flag is reset; sPrintRowMode keeps the value that SetPrintGlobals gave it.
        sPrinting = False 'false indicates you're outside a printing process.  
    End Sub
    ''' <summary>
    ''' Changes the selected printer of the current design printermode. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboPrinter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPrinter.SelectedIndexChanged
        If bFormLoaded = False Then Exit Sub
        If mPrintZone Is Nothing Then Exit Sub

        ' The gates above keep combo refills in LoadPrinterComboBox from changing the zone's
        ' printer.
        ChangePrinter()

    End Sub

    ''' <summary>
    ''' The paper name is read before PrinterName changes, so LoadPrintSizes can select the same
    ''' paper on the new printer if that printer offers it.
    ''' </summary>
    Private Sub ChangePrinter()
        'Verify Changing Zone Printer

        Try
            'if highlighted papersize isn't supported on the new printer it will default.  Try to keep the same
            ' if possible
            Dim lHighlightedPaperName As String = mPrintZone.PageSize.PaperName

            ' A combo box with no selection makes SelectedItem Nothing; the call then throws and
            ' the Catch reports it.
            mPrintZone.PrinterName = cboPrinter.SelectedItem.ToString
            LoadPrintSizes(mPrintZone.PageDefaults.PrinterSettings.PaperSizes, lHighlightedPaperName)

            ' Color printing follows the new printer's ability: a printer without color support
            ' turns the zone's color printing off.
            If mPrintZone.PageDefaults.PrinterSettings.SupportsColor = True Then
                mPrintZone.PrintColor = True
            Else
                mPrintZone.PrintColor = False
            End If

            LoadPrinterInfo()
            Display()
        Catch ex As Exception
            MsgBox("Error:  Unable to Change Printer" & vbNewLine & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try

        ' Outside the Try, so the chart is redrawn even when the printer change failed.
        mChart.RedrawChart()

    End Sub

    ''' <summary>
    ''' Does the same steps as the parameterless overload, but takes the printer name as an argument
    ''' instead of reading the combo box.
    ''' </summary>
    Private Sub ChangePrinter(ByVal pPrinterName As String)
        'Verify Changing Zone Printer

        Try
            'if highlighted papersize isn't supported on the new printer it will default.  Try to keep the same
            ' if possible
            Dim lHighlightedPaperName As String = mPrintZone.PageSize.PaperName

            mPrintZone.PrinterName = pPrinterName
            LoadPrintSizes(mPrintZone.PageDefaults.PrinterSettings.PaperSizes, lHighlightedPaperName)

            If mPrintZone.PageDefaults.PrinterSettings.SupportsColor = True Then
                mPrintZone.PrintColor = True
            Else
                mPrintZone.PrintColor = False
            End If

            LoadPrinterInfo()
            Display()
        Catch ex As Exception
            MsgBox("Error:  Unable to Change Printer" & vbNewLine & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try

        mChart.RedrawChart()

    End Sub


    Private Sub cboOrientation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOrientation.SelectedIndexChanged
        If bFormLoaded = False Then Exit Sub
        If mPrintZone Is Nothing Then Exit Sub

        Try
            With mPrintZone
                ' The combo's SelectedIndex is stored as the orientation, so the item order in
                ' cboOrientation must match the zone's orientation values.
                .PageOrientation = cboOrientation.SelectedIndex
                ' The printable area is recomputed for the new orientation before Display and the
                ' redraw read it.
                .ResetPrintPageArea()
                Display()
                mChart.RedrawChart()
            End With
        Catch ex As Exception
            MsgBox("PrintZone Orientation Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try

    End Sub
    ''' <summary>
    ''' Changes the Page Size orientation and options.  Sets the DayScale and Rowscale for redrawing
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboPageSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPageSize.SelectedIndexChanged
        If bFormLoaded = False Then Exit Sub
        If mPrintZone Is Nothing Then Exit Sub

        Try
            ' mPageSizes is looked up by the combo's text; a name that is not in it throws, and
            ' that error only goes to debug output while Display and the redraw below still run.
            mPrintZone.PageSize = mPageSizes(CStr(cboPageSize.SelectedItem))
            mPrintZone.ResetPrintPageArea() 'Adjust the print area to the PageSize given the Orientation, and the printer
            ' Shown with two decimals, for example 8.5 inches becomes "8.50".
            txtPageWidth.Text = Format(mPrintZone.PageBoundsWidthInches, "0.00")
            txtPageHeight.Text = Format(mPrintZone.PageBoundsHeightInches, "0.00")
            ' Called after ResetPrintPageArea, so the scales are set from the new page area.
            mPrintZone.SetDayRowScale()
        Catch ex As Exception
            Debug.Print("cboPageSize.SelectedIndexChanged Error - {0}", ex.Message)
        End Try
        Display()
        mChart.RedrawChart()

    End Sub

    ''' <summary>
    ''' If Rowheight changes should the paragraph size change. (True for ScaleY, False for fixed Scale Y)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rbnLockScaleY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnLockScaleYRow.Click
        ' Handles Click instead of CheckedChanged and toggles from the zone's flag, so clicking
        ' the radio button again turns the lock off. The button's state is then set to match the
        ' zone.
        If mPrintZone Is Nothing Then Exit Sub
        If bFormLoaded = False Then Exit Sub

        If mPrintZone.ScaleLockRow = True Then 'true for Scale Y, false for fixed Scale Y
            mPrintZone.ScaleLockRow = False
            rbnLockScaleYRow.Checked = False
        Else
            mPrintZone.ScaleLockRow = True
            rbnLockScaleYRow.Checked = True
        End If

        Display()

    End Sub
    ''' <summary>
    ''' If Dayscale changes should the chart size change. (True for ScaleX, False for fixed Scale X)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rbnLockScaleYX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbnLockScaleXDay.Click
        ' Same toggle as the row lock, applied to the day scale lock.
        If mPrintZone Is Nothing Then Exit Sub
        If bFormLoaded = False Then Exit Sub
        If mPrintZone.ScaleLockDay = True Then 'True for ScaleX, False for Fixed ScaleX
            mPrintZone.ScaleLockDay = False
            rbnLockScaleXDay.Checked = False
        Else
            mPrintZone.ScaleLockDay = True
            rbnLockScaleXDay.Checked = True
        End If
        Display()
    End Sub

    'Populate Print Zones
    Private Sub LoadPrintZonesComboBox()
        Dim lPrintZone As cPrintZone
        Dim lPrintZoneIndex As Integer = 0

        ' Returns with bFormLoaded unchanged when there is no zone list.
        If mPrintZones Is Nothing Then Exit Sub

        ' Cleared so that Items.Clear and the SelectedIndex set below do not run
        ' cboZone_SelectedIndexChanged; this method does not set it back.
        bFormLoaded = False
        Try
            With cboZone
                .Items.Clear()

                If mPrintZones Is Nothing Then
                    MsgBox("Loading PrintZones Error - mPrintZones is nothing", MsgBoxStyle.Critical)
                ElseIf mPrintZones.Count = 0 Then
                    ' Loading continues with an empty list; setting SelectedIndex to 0 on an empty
                    ' combo box then throws, and the Catch reports it.
                    MsgBox("Loading PrintZones Error - mPrintZones = 0", MsgBoxStyle.Critical)
                End If

                For Each lPrintZone In mPrintZones.PrintZoneList
                    .Items.Add(lPrintZone)
                    ' When the current zone is not in the list, the index stays 0, so the first
                    ' zone is selected and txtZoneID is left unchanged.
                    If lPrintZone.Equals(mPrintZone) Then
                        lPrintZoneIndex = .Items.Count - 1
                        txtZoneID.Text = CStr(lPrintZone.ID)
                    End If
                Next

                .SelectedIndex = lPrintZoneIndex
            End With

        Catch ex As Exception
            MsgBox("Error Loading Print Zones: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    'Populate Printers
    Private Sub LoadPrinterComboBox()
        Dim lInstalledPrinterName As String
        Dim lPrinterIndex As Integer = 0

        ' Returns with bFormLoaded unchanged when no zone is current.
        If mPrintZone Is Nothing Then Exit Sub

        ' Cleared for the same reason as in LoadPrintZonesComboBox: refilling the list must not
        ' call ChangePrinter.
        bFormLoaded = False

        Try
            With cboPrinter
                .Items.Clear()
                For Each lInstalledPrinterName In PrinterSettings.InstalledPrinters
                    .Items.Add(lInstalledPrinterName.ToString)
                    ' The match is an exact, case-sensitive string compare; with no match the
                    ' first installed printer is selected on screen, while the zone's PrinterName
                    ' stays as it was.
                    If lInstalledPrinterName.Equals(mPrintZone.PrinterName) Then
                        lPrinterIndex = .Items.Count - 1
                    End If
                Next

                .SelectedIndex = lPrinterIndex
            End With

        Catch ex As Exception
            MsgBox("Error Loading Printer Installed Printer Information: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the zone's settings and the calendar check boxes, then stores the dialog settings.
    ''' Hide is used instead of Close, so the form and its preview dialog stay alive for reuse.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If Not mPrintZone Is Nothing Then
            With mPrintZone
                .SavePrintSettings(1)
                .PrintCalendarAtTop = chkPrintCalendarAtTop.Checked
                .PrintCalendarAtBottom = chkPrintCalendarAtBottom.Checked
                .PrintCalendarOnRows = chkPrintCalendarOnRows.Checked
            End With
        End If
        SaveDialogSettingsToFile(Me)
        Me.Hide()

    End Sub

    Private Sub chkPrintBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrintBatch.Click
        If bFormLoaded = False Then Exit Sub
        If mPrintZone Is Nothing Then Exit Sub

        If chkPrintBatch.Checked = True Then
            mPrintZone.PrintBatch = True
        Else
            mPrintZone.PrintBatch = False
        End If
        Display()
    End Sub

    Private Sub chkMarginDisplay_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMarginDisplay.CheckedChanged
        If bFormLoaded = False Then Exit Sub
        ' Only the chart picture is refreshed; a margin display change needs no full redraw.
        mPrintZone.DisplayMargins = chkMarginDisplay.Checked
        mChart.pbxChartRefresh()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        PrintZoneDelete(mPrintZone)
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then picks a neighbor zone to show after removal, using the previous
    ''' zone first and the next zone if there is none. When the neighbor is the zone itself, there
    ''' is no other zone: the chart's selection is cleared and the form is hidden with a notice.
    ''' </summary>
    Public Sub PrintZoneDelete(ByVal pPrintZone As cPrintZone)
        Dim lResults As MsgBoxResult
        If pPrintZone Is Nothing Then Exit Sub

        lResults = MsgBox("Do you really want to Delete Printzone:" & vbNewLine & mPrintZone.ID & "-" & mPrintZone.PrinterName, MsgBoxStyle.Question Or MsgBoxStyle.YesNo)

        If lResults = MsgBoxResult.Yes Then
            Dim lPrintZone As cPrintZone
            lPrintZone = mChart.PrintZones.PrevZone(mPrintZone)
            If lPrintZone Is Nothing Then lPrintZone = mChart.PrintZones.NextZone(mPrintZone)
            If Not lPrintZone Is Nothing Then
                ' PrevZone or NextZone returning the same instance means this zone is the only one
                ' left.
                If lPrintZone Is mPrintZone Then
                    lPrintZone = Nothing
                    mChart.SelectedPrintZone = Nothing
                Else
                    'Still have a valid Print Zone
                End If
            End If
            mChart.PrintZones.Remove(mPrintZone)
            mPrintZone = Nothing
            ' When the form is hidden, the zone is removed without showing another one.
            If Me.Visible = True Then
                If lPrintZone IsNot Nothing Then
                    DisplayPrintZone(lPrintZone)
                Else
                    MsgBox("You just deleted the last Print Zone" & vbNewLine & "To print, create another Print Zone", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
                    Me.Hide()
                End If
            End If
        End If

        ' Refreshes the chart even when the user answers No.
        mChart.pbxChartRefresh()
    End Sub

    Private Sub txtInchesPerDay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInchesPerDay.TextChanged

    End Sub

    Private Sub chkPrintAllDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub chkPrintAllRows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cboZone_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboZone.KeyUp
        ' Any key release puts the current zone's name back into the combo's text.
        cboZone.Text = mPrintZone.Name
        e.Handled = True
    End Sub
    Private Sub cboZone_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboZone.SelectedIndexChanged
        If bFormLoaded = False Then Exit Sub
        If mPrintZones Is Nothing Then Exit Sub

        Dim lSelectedPrintZone As cPrintZone 'Local variable should match global variable

        Try

            lSelectedPrintZone = CType(cboZone.SelectedItem, cPrintZone)
            ' The zone the chart has marked as selected is deselected and saved before the new
            ' zone is shown, so the check box values are stored on the zone they were set for.
            Dim lPrintZone As cPrintZone = mChart.SelectedPrintZone
            If Not lPrintZone Is Nothing Then
                lPrintZone.Selected = False
                With lPrintZone
                    .SavePrintSettings(1)
                    .PrintCalendarAtTop = chkPrintCalendarAtTop.Checked
                    .PrintCalendarAtBottom = chkPrintCalendarAtBottom.Checked
                    .PrintCalendarOnRows = chkPrintCalendarOnRows.Checked
                End With
            End If

            If Not lSelectedPrintZone Is Nothing Then
                DisplayPrintZone(CType(cboZone.SelectedItem, cPrintZone))
            Else
                MsgBox("Invalid Print Zone")
            End If

        Catch ex As Exception
            MsgBox("PrintZone SelectedIndex Change Error:" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical)
        End Try

        ' Runs even when the selection was invalid or failed, so the form reflects whichever zone
        ' is current.
        Display() 'Updates properties that may have changed with a new print zone selected
        mChart.pbxChartRefresh()

    End Sub

    ''' <summary>
    ''' One handler serves the three calendar check boxes and tells them apart by control Name, so
    ''' renaming a check box stops its setting from being stored.
    ''' </summary>
    Private Sub chkPrintCalendar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrintCalendarOnRows.Click, chkPrintCalendarAtBottom.Click, chkPrintCalendarAtTop.Click

        Dim lCheckBox As CheckBox = DirectCast(sender, CheckBox)

        Try
            With mPrintZone
                Select Case lCheckBox.Name
                    Case "chkPrintCalendarAtTop"
                        .PrintCalendarAtTop = chkPrintCalendarAtTop.Checked
                    Case "chkPrintCalendarAtBottom"
                        .PrintCalendarAtBottom = chkPrintCalendarAtBottom.Checked
                    Case "chkPrintCalendarOnRows"
                        .PrintCalendarOnRows = chkPrintCalendarOnRows.Checked
                End Select

                ' With the row scale locked, the row span is fitted to the project's row height
                ' and the chart is redrawn; otherwise the span rows are recomputed with no
                ' arguments.
                If rbnLockScaleYRow.Checked = True Then
                    .SetSpanRowsForScale(mProject.mRowHeightInches)
                    mChart.RedrawChart()
                Else
                    .SetSpanRows()
                End If
            End With
        Catch ex As Exception
            MsgBox("PrintZone Change Print Calendar Locations Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try
        Display()

    End Sub

    Private Sub cboZone_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZone.Validated
        Dim lCombobox As ComboBox = DirectCast(sender, ComboBox)
        Try
            ' The combo's text becomes the zone's name before the list is reloaded, so the
            ' reloaded list shows the new name.
            mPrintZone.Name = lCombobox.Text
            LoadPrintZonesComboBox()
            ' Set after LoadPrintZonesComboBox, because that method clears the flag; setting it
            ' before the reload would leave the handlers disabled.
            bFormLoaded = True
        Catch ex As Exception
            MsgBox("PrintZone Validation Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub cboZone_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cboZone.Validating
        'Validates name, the text can't be blank. 
        Dim lErrorMessage As String = ""
        Dim lCBO As ComboBox
        Dim lComboText As String
        ' A sender that is not a ComboBox cancels validation, which keeps focus on the control.
        If TypeOf sender Is ComboBox Then
            lCBO = DirectCast(sender, ComboBox)
            lComboText = lCBO.Text
        Else
            Debug.Print("Invalid sender, PrintZone Name Validating")
            e.Cancel = True
            Exit Sub
        End If
        'Valid if the names is not blank
        If Len(lComboText) > 0 Then
            e.Cancel = False
            ' Moving focus on after a valid name lets Validated run and apply the name.
            btnPrint.Focus() 'move focus to a control down stream from the cbo, which hasn't defined validating
        Else
            lErrorMessage = "Invalid Name:  Cannot be blank"
            e.Cancel = True
        End If
        'If validation failed display error, otherwise erase error
        errProvider.SetError(DirectCast(sender, Control), lErrorMessage)
    End Sub

    Private Sub prtProjectPreViewDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles prtProjectPreViewDialog.Load
        ' When the preview dialog loads, focus is asked back for this form.
        Me.Focus()
    End Sub

    Private Sub btnDisplayIPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mChart.CalendarScaleInchesPerDay(CSng(txtInchesPerDay.Text))
    End Sub

    Private Sub btnDisplayIPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mChart.ChangeRowHeightInchesPerRow(CSng(txtInchesPerRow.Text))
    End Sub


    Private Sub txtStartRow_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStartRow.KeyUp
        ' Enter moves to the end row box, which leaves this box and triggers its validation.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            txtEndRow.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            ' Escape restores the zone's current start row number and discards the typed text.
            txtStartRow.Text = Format(mPrintZone.StartRow.ChartRowNumber, "0")
        End If
    End Sub

    Private Sub txtStartRow_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartRow.Validated
        ' Runs only when txtStartRow_Validating did not cancel, and applies both boxes' current
        ' text as the zone's row span.
        mPrintZone.SetSpanRows(CInt(txtStartRow.Text), CInt(txtEndRow.Text))
        Display()
        mChart.pbxChartRefresh()
    End Sub

    Private Sub txtStartRow_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtStartRow.Validating
        Dim lerrorMsg As String = ""
        ' Any failure cancels leaving the box, selects all its text and shows the message beside
        ' it.
        If ValidRowNumber(txtStartRow.Text, lerrorMsg) <> True Then
            e.Cancel = True
            txtStartRow.Select(0, txtStartRow.Text.Length)
            errProvider.SetError(txtStartRow, lerrorMsg)
        End If
    End Sub

    Private Sub txtEndRow_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEndRow.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnPrint.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            ' Escape restores the zone's current end row number.
            txtEndRow.Text = Format(mPrintZone.EndRow.ChartRowNumber, "0")
        End If
    End Sub

    Private Sub txtEndRow_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndRow.Validated
        mPrintZone.SetSpanRows(CInt(txtStartRow.Text), CInt(txtEndRow.Text))
        Display()
        mChart.pbxChartRefresh()
    End Sub


    Private Sub txtEndRow_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEndRow.Validating
        Dim lerrorMsg As String = ""
        If ValidRowNumber(txtEndRow.Text, lerrorMsg) <> True Then
            e.Cancel = True
            txtEndRow.Select(0, txtEndRow.Text.Length)
            errProvider.SetError(txtEndRow, lerrorMsg)
        End If
    End Sub
    ''' <summary>
    ''' Fails on blank or non-numeric text and otherwise clears the message. IsNumeric accepts
    ''' decimals, so "3.7" passes and is later rounded to 4 by CInt in the Validated handlers.
    ''' </summary>
    Private Function ValidRowNumber(ByRef pRowNumber As String, ByRef errorMessage As String) As Boolean
        If pRowNumber.Length = 0 Then
            errorMessage = "Row Number Cannot Be Blank, Please Enter a valid Row Number"
            Return False
        End If
        'Validate that the input is numeric
        If IsNumeric(pRowNumber) Then
            errorMessage = ""
            Return True
        Else
            errorMessage = "Row Number must be a numeric value"
            Return False
        End If
    End Function


    Private Sub txtStartDay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStartDay.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            txtEndDay.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            ' In a sequential calendar the box shows a project day number; otherwise it shows a
            ' date in MM/dd/yy form.
            If mChart.mSelectedCalendar.CalendarSequential = True Then
                txtStartDay.Text = mPrintZone.StartDay.DayOfProject.ToString
            Else
                txtStartDay.Text = Format(mPrintZone.StartDay.DayDate, "MM/dd/yy")
            End If
        End If
    End Sub

    Private Sub txtStartDay_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStartDay.Validated
        If mChart.mSelectedCalendar.CalendarSequential = True Then
            ' A project day number is turned into its date through ProjectDay, and that date is
            ' then looked up as the zone's start day.
            mPrintZone.StartDay = mProject.ProjSpan.Day(mProject.ProjSpan.ProjectDay(CInt(txtStartDay.Text)).DayDate)
        Else
            mPrintZone.StartDay = mProject.ProjSpan.Day(CDate(txtStartDay.Text))
        End If
        ' The zone's day span is recomputed after the start day changes, before Display shows it.
        mPrintZone.SetSpanDays()
        Display()
        mChart.pbxChartRefresh()
    End Sub

    Private Sub txtEndDay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEndDay.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            btnPrint.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            If mChart.mSelectedCalendar.CalendarSequential = True Then
                txtEndDay.Text = mPrintZone.EndDay.DayOfProject.ToString
            Else
                txtEndDay.Text = Format(mPrintZone.EndDay.DayDate, "MM/dd/yy")
            End If
        End If
    End Sub

    Private Sub txtEndDay_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEndDay.Validated
        If mChart.mSelectedCalendar.CalendarSequential = True Then
            ' Same conversion as the start day: the project day number goes to a date, then to the
            ' end day.
            mPrintZone.EndDay = mProject.ProjSpan.Day(mProject.ProjSpan.ProjectDay(CInt(txtEndDay.Text)).DayDate)
        Else
            mPrintZone.EndDay = mProject.ProjSpan.Day(CDate(txtEndDay.Text))
        End If
        mPrintZone.SetSpanDays()
        Display()
        mChart.pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Shared by the start and end day boxes. Text must be a date for a date calendar or a number
    ''' for a sequential one. The value must fall inside the project span, a start must come
    ''' strictly before the zone's end day, and an end strictly after its start day.
    ''' </summary>
    Private Sub txtStartDay_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEndDay.Validating, txtStartDay.Validating

        Dim lTextBox As TextBox
        If TypeOf sender Is TextBox Then
            lTextBox = DirectCast(sender, TextBox)
        Else
            Exit Sub
        End If

        Dim lErrorMessage As String = ""
        Dim lCalendarDay As cCalendarDay
        Dim lSequence As Integer
        Dim lSequential As Boolean

        'Set Control to Start or End Date
        Dim lStartDate, lEndDate, lProjectStartDate As Date

        lSequential = mChart.mSelectedCalendar.CalendarSequential
        ' And binds tighter than Or, so this reads as (date and not sequential) or (number and
        ' sequential).
        If IsDate(lTextBox.Text) And Not lSequential Or _
            (IsNumeric(lTextBox.Text) And lSequential) Then
            If lSequential Then
                lSequence = CInt(lTextBox.Text)
                ' A project day number outside the project gives Nothing and cancels with an
                ' error.
                lCalendarDay = mProject.ProjSpan.ProjectDay(lSequence)
                If Not lCalendarDay Is Nothing Then
                    lStartDate = lCalendarDay.DayDate
                Else
                    lErrorMessage = "Invalid Project Day:"
                    e.Cancel = True
                End If
            Else
                lStartDate = TextToDate(lTextBox.Text)
            End If

            If Not e.Cancel Then
                lProjectStartDate = mProject.ProjSpan.FirstDay.DayDate
                lEndDate = mProject.ProjSpan.Lastday.DayDate
                Select Case lTextBox.Name
                    Case Is = "txtStartDay"
                        ' For example, with the zone ending on day 40 of the project, a start of
                        ' day 40 is rejected and day 39 is accepted.
                        If lStartDate >= lProjectStartDate And lStartDate <= lEndDate Then
                            If lStartDate >= mPrintZone.EndDay.DayDate Then
                                lErrorMessage = "Invalid Start Date:" & vbCr & _
                                    " Start Date Must Be Before Printzone EndDate"
                                e.Cancel = True
                            End If
                        Else
                            lErrorMessage = "Invalid Start Date:" & vbCr & _
                                "Start Date Must be within Project Span"
                            e.Cancel = True
                        End If
                    Case Is = "txtEndDay"
                        ' For the end box, lStartDate holds the typed end date.
                        If lStartDate >= lProjectStartDate And lStartDate <= lEndDate Then
                            If lStartDate <= mPrintZone.StartDay.DayDate Then
                                lErrorMessage = "Invalid End Date:" & vbCr & _
                                    " End Date Must Be After Printzone EndDate"
                                e.Cancel = True
                            End If
                        Else
                            lErrorMessage = "Invalid End Date:" & vbCr & _
                                "End Date Must be within Project Span"
                            e.Cancel = True
                        End If

                End Select

            End If
        Else
            ' Text of the wrong kind for the calendar mode, such as a date typed into a sequential
            ' calendar, lands here.
            lErrorMessage = "Invalid Date: " & lTextBox.Text
            e.Cancel = True
        End If

        'If validation failed display error, otherwise erase error
        errProvider.SetError(DirectCast(sender, Control), lErrorMessage)
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            ' Scrolls the chart to the zone's start day and start row, then refreshes the calendar
            ' and chart pictures.
            mChart.SetChartStartDay(mPrintZone.StartDay)
            mProject.mChartStartRow = mPrintZone.StartRow
            mChart.pbxCalendarRefresh()
            mChart.pbxChartRefresh()
        Catch ex As Exception
            MsgBox("Error Displaying PrintZone: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub txtPageWidth_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPageWidth.KeyUp
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            txtPageHeight.Focus()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            ' Escape restores the zone's page width and calls CustomPageSizeCancel.
            txtPageWidth.Text = Format(mPrintZone.PageBoundsWidthInches, "0.00")
            CustomPageSizeCancel()
        End If
    End Sub

    Private Sub txtPageWidth_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPageWidth.Validated
        'Page size is set in Page Height Validating
        txtPageHeight.Focus()
    End Sub

    Private Sub txtPageWidth_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPageWidth.Validating
        Dim lerrorMsg As String = ""
        ' A failed check cancels leaving the box, selects its text and shows the message beside
        ' it.
        If ValidPageSize(txtPageWidth.Text, lerrorMsg) <> True Then
            e.Cancel = True
            txtPageWidth.Select(0, txtPageWidth.Text.Length)
            errProvider.SetError(txtPageWidth, lerrorMsg)
        End If
    End Sub
End Class
