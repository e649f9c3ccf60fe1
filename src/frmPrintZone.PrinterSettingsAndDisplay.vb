' Loads the print zone's printer choices into the dialog and writes the user's edits back into
' mPrintZone. The choices covered are paper size, paper source, orientation, print quality,
' margins and color. LoadPrinterInfoForPrinter runs the loaders in a fixed order. Each loader
' fills a SortedList and keeps its Values view, so a combo box index points to the same entry in
' that view. Display refills every text field from mPrintZone, and it clears bFormLoaded while it
' works so the change and validation handlers ignore the control updates it makes. Margin and
' scale edits pass through Validating and then Validated, recompute the zone's day and row spans,
' and redraw the chart.
#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region 'Option Statements

#Region " Imports Statements "

Imports System.ComponentModel
Imports System.Drawing.Printing

#End Region 'Imports Statements

Partial Public Class frmPrintZone
    Inherits System.Windows.Forms.Form

#Region " Printer Methods "

    ''' <summary>
    ''' Runs the loaders in one Try, so an exception in any step skips every later step, including
    ''' the color setup, and shows a single critical message.
    ''' </summary>
    Private Sub LoadPrinterInfoForPrinter()
        Me.chkPrintBatch.Checked = mPrintZone.PrintBatch
        Me.chkPrintToFile.Checked = mPrintZone.PrintToFile

        Try
            ' Captures the zone's current paper name first, so LoadPrintSizes can reselect it
            ' after rebuilding the page size list.
            Dim tPaperName As String = mPrintZone.PageSize.PaperName
            LoadPrintSizes(mPrintZone.PageDefaults.PrinterSettings.PaperSizes, tPaperName)
            LoadPaperSources(mPrintZone.PageDefaults.PrinterSettings.PaperSources)
            LoadPageOrientation()
            LoadPrintQuality(mPrintZone.PageDefaults.PrinterSettings.PrinterResolutions)
            LoadMargins()

            ' SetPrintWithColor(True) is reached only when the printer reports color support and
            ' the zone already wants color, so the Yes/No prompt for unsupported printers is never
            ' shown here. Every other case clears mPrintZone.PrintColor through
            ' SetPrintWithColor(False).
            If mPrintZone.PageDefaults.PrinterSettings.SupportsColor And mPrintZone.PrintColor Then
                SetPrintWithColor(True)
            Else
                SetPrintWithColor(False)
            End If

            ' Brings the checkbox in line with the flag set above: unsupported printers end
            ' unchecked with PrintColor False, and supporting printers show whatever PrintColor
            ' now holds.
            If Me.mPrintZone.PageDefaults.PrinterSettings.SupportsColor = False Then
                Me.chkPrintColor.Checked = False
                Me.mPrintZone.PrintColor = False
            Else
                Me.chkPrintColor.Enabled = True
                If Me.mPrintZone.PrintColor Then
                    Me.chkPrintColor.Checked = True
                Else
                    Me.chkPrintColor.Checked = False
                End If
            End If
        Catch ex As Exception
            MsgBox("Load Printer Info Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub 'LoadPrinterInfoForPrinter

    ''' <summary>
    ''' Margins are held in hundredths of an inch and shown in inches with two decimals, so a stored
    ''' 75 appears as "0.75".
    ''' </summary>
    Private Sub LoadMargins()
        If mPrintZone Is Nothing Then Return
        Try
            With mPrintZone

                Me.txtPrintMarginLeft.Text = Format(.MarginLeft / 100.0, "0.00")
                Me.txtPrintMarginRight.Text = Format(.MarginRight / 100.0, "0.00")
                Me.txtPrintMarginTop.Text = Format(.MarginTop / 100.0, "0.00")
                Me.txtPrintMarginBottom.Text = Format(.MarginBottom / 100.0, "0.00")

            End With

        Catch ex As Exception
            MsgBox("Error Loading Page Margins: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Keys each resolution by its position in the printer's collection (0, 1, 2 and so on), so the
    ''' sorted order matches printer order and key, list position and combo index all agree. The
    ''' zone's Resolution is preferred as the default; when it is Nothing, the page default is used
    ''' instead. The chosen entry is written back to mPrintZone.Resolution.
    ''' </summary>
    Private Sub LoadPrintQuality(ByVal pPrintQualities As PrinterSettings.PrinterResolutionCollection)
        ' Present collection of Print Qualities as choices to select for print
        Dim tSelectedIndex As Int32 = 0 ' Index of combobox entry, 0-based list
        Dim tCount As Int32 = 0 ' Count of Combobox entries, 0-based list

        Dim tResolution As PrinterResolution
        Dim tDefaultResolution As PrinterResolution
        Try
            ' SortedList.Values returns a live view, so taking it before the adds still gives a
            ' list that holds every entry added below.
            mPrinterResolutions = New SortedList(Of Int32, PrinterResolution)
            mPrinterResolutionList = mPrinterResolutions.Values
            With Me.cboPrintQuality
                ' An empty printer collection exits before Items.Clear, so the combo keeps its
                ' earlier items while mPrinterResolutions is left empty.
                If pPrintQualities.Count < 1 Then Exit Sub
                For Each tResolution In pPrintQualities
                    mPrinterResolutions.Add(tCount, tResolution)
                    tCount = tCount + 1
                Next tResolution

                .Items.Clear()
                If mPrinterResolutionList.Count < 1 Then Exit Sub

                tDefaultResolution = mPrintZone.Resolution
                If tDefaultResolution Is Nothing Then tDefaultResolution = mPrintZone.PageDefaults.PrinterResolution
                For Each tResolution In mPrinterResolutionList
                    .Items.Add(tResolution.ToString())
                    ' A match on Kind is enough for standard kinds, for example High matches High.
                    ' A Custom kind also needs the same X and Y, so a 600 x 600 default selects
                    ' only a 600 x 600 custom entry. When several entries match, the last one
                    ' wins; when none match, index 0 stays selected.
                    If tResolution.Kind = tDefaultResolution.Kind Then
                        If tResolution.Kind = PrinterResolutionKind.Custom Then
                            If tResolution.X = tDefaultResolution.X And tResolution.Y = tDefaultResolution.Y Then
                                tSelectedIndex = .Items.Count - 1
                            End If
                        Else
                            tSelectedIndex = .Items.Count - 1
                        End If
                    End If
                Next

                .SelectedIndex = tSelectedIndex
                ' Since keys equal combo positions, Item(.SelectedIndex) fetches the resolution
                ' whose text is shown.
                mPrintZone.Resolution = mPrinterResolutions.Item(.SelectedIndex) ' Sets Print Resolution in mPrintZone
            End With
        Catch ex As Exception
            MsgBox("Error Loading Printer Resolutions: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Keys the paper sources by their ToString text, so the list and the combo are ordered by that
    ''' text, while the combo shows SourceName. Two sources with the same text make Add throw, and
    ''' that exception is caught and reported. The selected entry is the last one whose Kind equals
    ''' the page default's paper source Kind, or index 0 when none matches.
    ''' </summary>
    Private Sub LoadPaperSources(ByVal pPaperSources As PrinterSettings.PaperSourceCollection)
        ' Present collection of PrinterPaperSources as choices to select for print
        Dim tSelectedIndex As Int32 = 0 ' Index of combobox entry, 0-based list
        Dim tPaperSource As PaperSource

        mPaperSources = New SortedList(Of String, PaperSource)
        mPaperSourceList = mPaperSources.Values

        Try
            With cboPageSize
                For Each tPaperSource In pPaperSources
                    mPaperSources.Add(tPaperSource.ToString, tPaperSource)
                Next

            End With

            With cboPaperSource
                .Items.Clear()
                ' With no sources, the combo stays empty, PageSource is left unchanged, and the
                ' width and height enabling below is skipped.
                If pPaperSources.Count = 0 Then Exit Sub

                For Each tPaperSource In mPaperSourceList
                    .Items.Add(tPaperSource.SourceName)
                    If tPaperSource.Kind = mPrintZone.PageDefaults.PaperSource.Kind Then
                        tSelectedIndex = .Items.Count - 1
                    End If
                Next

                .SelectedIndex = tSelectedIndex
                mPrintZone.PageSource = mPaperSourceList(.SelectedIndex) 'Set PrintZone paper source based on selected index

                ' Page width and height can be typed only for a custom paper size.
                If mPrintZone.PageSize.Kind = PaperKind.Custom Then
                    txtPageWidth.Enabled = True
                    txtPageHeight.Enabled = True
                Else
                    txtPageWidth.Enabled = False
                    txtPageHeight.Enabled = False
                End If

            End With

        Catch ex As Exception
            MsgBox("Error Loading Paper Sources: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Combo index 0 is Portrait and index 1 is Landscape, and mPrintZone.PageOrientation is used
    ''' directly as that index. Any other value makes the SelectedIndex assignment throw, which is
    ''' caught and reported.
    ''' </summary>
    Private Sub LoadPageOrientation()

        If mPrintZone Is Nothing Then Exit Sub

        Try

            With Me.cboOrientation
                .Items.Clear()
                .Items.Add("Portrait")
                .Items.Add("Landscape")
                .SelectedIndex = mPrintZone.PageOrientation
            End With

        Catch ex As Exception
            MsgBox("Error Loading Page Orientation: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub 'LoadPageOrientation

    ''' <summary>
    ''' Merges the printer's paper sizes with the zone's custom sizes into one list keyed and sorted
    ''' by PaperName. Printer sizes go in first, so a custom size whose name is already present is
    ''' dropped. The combo entry named pPaperName, or "Letter", is selected; without a match the
    ''' alphabetically first name is used.
    ''' </summary>
    Private Sub LoadPrintSizes(ByVal pPaperSizes As PrinterSettings.PaperSizeCollection, Optional ByRef pPaperName As String = "")
        ' Present collection of PaperSizes as choices & set PageSize of PrintZone to selected PaperSize
        Dim tSelectedIndex As Int32 = 0 ' Index of combobox entry, 0-based list
        Dim tPaperSize As PaperSize
        Dim tPrintSizes As PrinterSettings.PaperSizeCollection

        If mPrintZone Is Nothing Then Exit Sub

        Try
            mPageSizes = New SortedList(Of String, PaperSize)
            mPageSizeList = mPageSizes.Values

            For Each tPaperSize In pPaperSizes
                'add the contents of the collection returned by the printer into mPageSizes and sort by name
                If mPageSizes.ContainsKey(tPaperSize.PaperName) = False Then
                    mPageSizes.Add(tPaperSize.PaperName, tPaperSize)
                End If
            Next

            tPrintSizes = mPrintZone.PageSizes
            ' When the zone has no page sizes, this exits before the combo is cleared, so the old
            ' entries stay even though mPageSizes was rebuilt.
            If mPrintZone.PageSizes.Count < 1 Then Exit Sub
            With Me.cboPageSize
                .Items.Clear()
                Dim tDefaultSelection As String
                If pPaperName Is "" Then
                    tDefaultSelection = "Letter"
                Else
                    tDefaultSelection = pPaperName
                End If

                ' If mPrintZone has custom pagesizes, then add those custom sizes to our collection of possible page sizes
                If mPrintZone.CustomPageSizeList Is Nothing Then
                    mPrintZone.CustomPageSizes = New SortedList(Of String, PaperSize)
                    mPrintZone.CustomPageSizeList = mPrintZone.CustomPageSizes.Values
                End If
                For Each tPaperSize In mPrintZone.CustomPageSizeList
                    If mPageSizes.ContainsKey(tPaperSize.PaperName) = False Then
                        mPageSizes.Add(tPaperSize.PaperName, tPaperSize)
                    End If
                Next

                ' The combo is filled from the merged, name-sorted list, so combo index i is
                ' mPageSizeList(i).
                For Each tPaperSize In mPageSizeList
                    .Items.Add(tPaperSize.PaperName)
                    If tDefaultSelection = tPaperSize.PaperName Then
                        tSelectedIndex = .Items.Count - 1
                    End If
                Next

                .SelectedIndex = tSelectedIndex
                ' Width and height fields come from the zone's page bounds in inches, not from the
                ' size just selected in the combo.
                Me.txtPageWidth.Text = Format(mPrintZone.PageBoundsWidthInches, "0.00")
                Me.txtPageHeight.Text = Format(mPrintZone.PageBoundsHeightInches, "0.00")

            End With
        Catch ex As Exception
            MsgBox("Error Loading Printer Page Sizes: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub 'LoadPrintSizes


#End Region 'Printer Methods 

#Region " Form Methods "

    ''' <summary>
    ''' Saves the dialog's settings, then closes the print area calculator form when it exists and
    ''' is not already being disposed.
    ''' </summary>
    Private Sub frmPrintZone_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Save Form Settings Before Close
        SaveDialogSettingsToFile(Me)

        If ofPrintAreaCalculator IsNot Nothing Then
            If ofPrintAreaCalculator.Disposing = False Then
                ofPrintAreaCalculator.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the saved dialog settings before choosing the push pin image, because that image
    ''' depends on TopMost. Display then fills the fields and sets bFormLoaded True.
    ''' </summary>
    Private Sub frmPrintZone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Recall form parameters that have been previously saved
        LoadDialogSettingsFromFile(Me, True, False, True)

        ' Set Push Pin Status
        If Me.TopMost Then
            Me.mnuPushPin.Image = My.Resources.PushpinHS2
        Else
            Me.mnuPushPin.Image = My.Resources.PushpinHS1
        End If

        Display()

    End Sub

    ''' <summary>
    ''' Ignored while Display is refreshing the form. Otherwise the click passes the new checked
    ''' state to SetPrintWithColor, which may ask for confirmation.
    ''' </summary>
    Private Sub chkPrintColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrintColor.Click
        If bFormLoaded = False Then Exit Sub

        If chkPrintColor.Checked Then
            SetPrintWithColor(True)
        Else
            SetPrintWithColor(False)
        End If
    End Sub

    ''' <summary>
    ''' Requesting color on a printer that reports color support sets the flag at once. Without that
    ''' support, the user's Yes or No sets both the flag and the checkbox. Requesting no color
    ''' clears only the flag and leaves the checkbox as the caller set it.
    ''' </summary>
    Private Sub SetPrintWithColor(ByVal pPrintInColor As Boolean)

        Try
            If pPrintInColor Then
                If mPrintZone.PageDefaults.PrinterSettings.SupportsColor Then
                    mPrintZone.PrintColor = True
                    chkPrintColor.Checked = True
                Else
                    Dim tAnswer As MsgBoxResult = MsgBox("This Printer is reporting no support for color" & vbCrLf & _
                                                        "Do you want to set Color Print anyway?", _
                                                        MsgBoxStyle.YesNo Or MsgBoxStyle.Information)
                    If tAnswer = MsgBoxResult.Yes Then
                        chkPrintColor.Checked = True
                        mPrintZone.PrintColor = True
                    Else
                        chkPrintColor.Checked = False
                        mPrintZone.PrintColor = False
                    End If
                End If
            Else
                mPrintZone.PrintColor = False
            End If
        Catch ex As Exception
            MsgBox("PrintZone SetPrintWithColor Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub 'SetPrintWithColor

    ''' <summary>
    ''' The range check rejects -1 (no selection) and any index beyond the current resolution list.
    ''' The zone's print page area is reset for the new resolution before Display shows the updated
    ''' sizes.
    ''' </summary>
    Private Sub cboPrintQuality_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPrintQuality.SelectedIndexChanged
        If bFormLoaded = False Then Exit Sub

        Try
            ' Set selected print quality
            If cboPrintQuality.SelectedIndex >= 0 And cboPrintQuality.SelectedIndex < mPrinterResolutions.Count Then
                mPrintZone.Resolution = mPrinterResolutionList(cboPrintQuality.SelectedIndex)
                mPrintZone.ResetPrintPageArea()
            End If
        Catch ex As Exception
            MsgBox("PrintZone Set PrintQuality Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

        Display()

    End Sub

    ''' <summary>
    ''' Stores the chosen paper source using the shared combo and list index, then refreshes the
    ''' form and redraws the chart.
    ''' </summary>
    Private Sub cboPaperSource_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPaperSource.SelectedIndexChanged
        If bFormLoaded = False Then Exit Sub

        Try
            If cboPaperSource.SelectedIndex >= 0 And cboPaperSource.SelectedIndex < mPaperSources.Count Then
                With mPrintZone
                    .PageSource = mPaperSourceList(cboPaperSource.SelectedIndex)
                End With
            End If
        Catch ex As Exception
            MsgBox("PrintZone Set PaperSource Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

        Display()
        mChart.RedrawChart()
    End Sub

    ''' <summary>
    ''' Clears bFormLoaded first so the handlers ignore the text, checkbox and radio changes made
    ''' here, and sets it True again after the Try, even when an error was caught. With no zone,
    ''' every field is blanked.
    ''' </summary>
    Public Sub Display()
        bFormLoaded = False
        Try

            If mPrintZone Is Nothing Then
                Me.Text = "Print Zone:"
                Me.txtZoneID.Text = ""
                Me.txtStartDay.Text = ""
                Me.txtEndDay.Text = ""
                Me.txtTotalDays.Text = ""
                Me.txtInchesPerDay.Text = ""

                Me.txtStartRow.Text = ""
                Me.txtEndRow.Text = ""
                Me.txtTotalRows.Text = ""
                Me.txtInchesPerRow.Text = ""

                Me.txtPrintMarginLeft.Text = ""
                Me.txtPrintMarginRight.Text = ""
                Me.txtPrintMarginTop.Text = ""
                Me.txtPrintMarginBottom.Text = ""

                Me.txtTotalRows.Text = ""
                Me.txtPrintAreaWidth.Text = ""
                Me.txtPrintAreaHeight.Text = ""

                Me.txtPrintScaleX.Text = ""
                Me.txtPrintScaleY.Text = ""

            Else

                With mPrintZone

                    ' A Box with zero width or height leaves the sub at once. That skips the code
                    ' after End Try, so bFormLoaded stays False and the handlers stay inactive
                    ' until a later Display call gets through.
                    If (.Box.Width = 0 Or .Box.Height = 0) Then
                        Exit Sub
                    End If
                    Me.Text = "Print Zone: " & CStr(.ID)
                    Me.txtZoneID.Text = CStr(.ID)

                    ' Sequential calendars show day numbers of the project; other calendars show
                    ' the start and end dates as MM/dd/yy.
                    If mChart.mSelectedCalendar.CalendarSequential Then 'That is, day # increments linearly
                        Me.txtStartDay.Text = .StartDay.DayOfProject.ToString
                        Me.txtEndDay.Text = .EndDay.DayOfProject.ToString
                    Else
                        Me.txtStartDay.Text = Format(.StartDay.DayDate, "MM/dd/yy")
                        Me.txtEndDay.Text = Format(.EndDay.DayDate, "MM/dd/yy")
                    End If
                    Me.txtTotalDays.Text = CStr(.SpanDays)

                    ' A locked row scale checks its radio button and disables the end row field,
                    ' since SetSpanRowsForScale derives the row span from the scale. The day lock
                    ' below works the same way for the end day.
                    If Not .ScaleLockRow Then
                        Me.rbnLockScaleYRow.Checked = False
                        Me.txtEndRow.Enabled = True
                    Else
                        Me.rbnLockScaleYRow.Checked = True
                        Me.txtEndRow.Enabled = False
                    End If

                    If Not .ScaleLockDay Then
                        Me.rbnLockScaleXDay.Checked = False
                        Me.txtEndDay.Enabled = True
                    Else
                        Me.rbnLockScaleXDay.Checked = True
                        Me.txtEndDay.Enabled = False
                    End If

                    Me.txtPrintScaleX.Text = Format(.PrintScaleDay, "0.00")
                    Me.txtPrintScaleY.Text = Format(.PrintScaleRow, "0.00")

                    Me.txtInchesPerDay.Text = Format(mProject.mDayWidthInches, "0.000")
                    Me.txtStartRow.Text = CStr(.PrintRowMin)
                    Me.txtEndRow.Text = CStr(.PrintRowMax)
                    ' The row total counts both ends: display rows 5 through 12 give 12 - 5 + 1 =
                    ' 8.
                    Dim tTotalRows As Int32 = .EndRow.DisplayRowNumber - .StartRow.DisplayRowNumber + 1
                    Me.txtTotalRows.Text = CStr(tTotalRows)
                    Me.txtInchesPerRow.Text = Format(mProject.mRowHeightInches, "0.000")

                    Me.txtPrintMarginLeft.Text = Format(.MarginLeft / 100.0, "0.00")
                    Me.txtPrintMarginRight.Text = Format(.MarginRight / 100.0, "0.00")
                    Me.txtPrintMarginTop.Text = Format(.MarginTop / 100.0, "0.00")
                    Me.txtPrintMarginBottom.Text = Format(.MarginBottom / 100.0, "0.00")

                    Me.txtPageWidth.Text = Format(.PageBoundsWidthInches, "0.00")
                    Me.txtPageHeight.Text = Format(.PageBoundsHeightInches, "0.00")

                    Me.txtPrintAreaWidth.Text = Format(.PrintAreaWidthInches, "0.00")
                    Me.txtPrintAreaHeight.Text = Format(.PrintAreaHeightInches, "0.00")

                End With

            End If

            ' Reloads the saved dialog settings and the push pin image on every Display, not only
            ' when the form loads.
            LoadDialogSettingsFromFile(Me, True, False, True)
            ' Set Push Pin Status
            If Me.TopMost Then
                Me.mnuPushPin.Image = My.Resources.PushpinHS2
            Else
                Me.mnuPushPin.Image = My.Resources.PushpinHS1
            End If

        Catch ex As Exception
            MsgBox("PrintZone Display Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

        ' Runs whether or not the Try caught an error, so the form becomes visible and interactive
        ' after every refresh that gets past the zero-size check.
        bFormLoaded = True
        Me.Visible = True
        Me.Opacity = 100.0
        Me.btnPrint.Focus()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' A non-numeric scale cancels the focus change and flags the box. A scale of zero or less also
    ''' cancels and flags the box, but still falls through to Display. A positive value locks that
    ''' axis, stores the scale, recomputes the span that fits it and redraws the chart. For example,
    ''' 1.5 typed in txtPrintScaleX sets ScaleLockDay True and PrintScaleDay 1.5, then refits the
    ''' day span to the project's day width.
    ''' </summary>
    Private Sub txtRowColScale_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPrintScaleX.Validating, txtPrintScaleY.Validating
        If bFormLoaded = False Then Exit Sub

        Dim tText As System.Windows.Forms.TextBox
        If TypeOf (sender) Is System.Windows.Forms.TextBox Then
            tText = CType(sender, System.Windows.Forms.TextBox)
        Else
            Debug.Print("Invalid sender, txtRowColScale_Validating")
            Exit Sub
        End If

        Dim tScale As Single
        Dim tValidationError As String = ""
        If IsNumeric(tText.Text) Then
            tScale = CSng(tText.Text)
            If tScale <= 0 Then
                tValidationError = "Invalid Scale: " & tText.Text & vbCrLf & _
                    "Scale should be > 0"
                e.Cancel = True
            Else
                Select Case tText.Name
                    Case "txtPrintScaleX" ' Modifies day scale at which print output will be produced
                        mPrintZone.ScaleLockDay = True
                        mPrintZone.PrintScaleDay = tScale
                        mPrintZone.SetSpanDaysForScale(mProject.mDisplayedCalendarZID, mProject.mDayWidthInches)
                        mChart.RedrawChart()
                    Case "txtPrintScaleY" ' Modifies Row Scale at which print output will be produced
                        mPrintZone.ScaleLockRow = True
                        mPrintZone.PrintScaleRow = tScale
                        mPrintZone.SetSpanRowsForScale(mProject.mRowHeightInches)
                        mChart.RedrawChart()
                    Case Else
                        ' An unknown text box name exits without setting or clearing the error
                        ' provider and without calling Display.
                        Debug.Print("Invalid Scale: " & tText.Name)
                        Exit Sub
                End Select
            End If
        Else ' non-numeric entry
            tValidationError = "Invalid " & tText.Name & " Scale: " & tText.Text
            e.Cancel = True
            errProvider.SetError(CType(sender, Control), tValidationError)
            Exit Sub
        End If

        errProvider.SetError(CType(sender, Control), tValidationError)
        Display()
    End Sub

    ''' <summary>
    ''' WinForms raises Validated only when Validating was not cancelled, so the text has already
    ''' passed the numeric, negative and page-fit checks. It is converted to hundredths of an inch
    ''' with CInt, which rounds halves to even: 0.125 gives 12.5, which becomes 12.
    ''' </summary>
    Private Sub txtPrintMarginTop_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrintMarginRight.Validated, txtPrintMarginBottom.Validated, txtPrintMarginTop.Validated, txtPrintMarginLeft.Validated
        If bFormLoaded = False Then Exit Sub

        Dim tText As TextBox
        Dim tMargin As Int32 = 1
        Dim tValidationError As String = ""
        Try
            If TypeOf (sender) Is TextBox Then
                tText = CType(sender, TextBox)
            Else
                Debug.Print("Invalid sender, PrintMargin Validated")
                Exit Sub
            End If


            tMargin = CInt(CSng(tText.Text) * 100.0F) ' IN Hundredths of an inch
            Select Case tText.Name
                Case "txtPrintMarginLeft"
                    mPrintZone.MarginLeft = tMargin
                Case "txtPrintMarginRight"
                    mPrintZone.MarginRight = tMargin
                Case "txtPrintMarginTop"
                    mPrintZone.MarginTop = tMargin
                Case "txtPrintMarginBottom"
                    mPrintZone.MarginBottom = tMargin
                Case Else
                    Debug.Print("Invalid Margin Name: " & tText.Name)
                    Exit Sub
            End Select

            ' A margin change alters the printable area. A locked axis keeps its scale and refits
            ' the span to it, while an unlocked axis uses the zone's own SetSpanDays or
            ' SetSpanRows.
            If rbnLockScaleXDay.Checked Then
                mPrintZone.SetSpanDaysForScale(mProject.mDisplayedCalendarZID, mProject.mDayWidthInches)
            Else
                mPrintZone.SetSpanDays()
            End If

            If rbnLockScaleYRow.Checked Then
                mPrintZone.SetSpanRowsForScale(mProject.mRowHeightInches)
            Else
                mPrintZone.SetSpanRows()
            End If

        Catch ex As Exception
            MsgBox("PrintZone Margin Error Error:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        End Try

        ' Refreshes the form and the chart picture, then clears the error provider for this box.
        Display()
        mChart.pbxChartRefresh()
        errProvider.SetError(CType(sender, Control), tValidationError)

    End Sub

    ''' <summary>
    ''' Rejects negative margins and any margin that, added to its opposite margin, exceeds the
    ''' paper dimension. Both sides of the comparison are in hundredths of an inch, the unit of
    ''' PaperSize Width and Height. For example, on a page 850 wide with a right margin of 400, a
    ''' left margin of 4.50 (450) passes because 850 equals the sum, while 4.51 (451) is rejected.
    ''' </summary>
    Private Sub txtPrintMargin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPrintMarginRight.Validating, txtPrintMarginBottom.Validating, txtPrintMarginTop.Validating, txtPrintMarginLeft.Validating
        If bFormLoaded = False Then Exit Sub
        Dim tText As System.Windows.Forms.TextBox
        If TypeOf (sender) Is System.Windows.Forms.TextBox Then
            tText = CType(sender, System.Windows.Forms.TextBox)
        Else
            Debug.Print("Invalid sender, PrintMargin Validating")
            Exit Sub
        End If

        Dim tMargin As Int32 = 1
        Dim tValidationError As String = ""
        If IsNumeric(tText.Text) Then
            ' Converts the typed inches to hundredths of an inch, rounded by CInt, so 0.75 becomes
            ' 75.
            tMargin = CInt(CSng(tText.Text) * 100.0) ' IN Hundredths of an inch
            If tMargin < 0 Then
                tValidationError = "Invalid Margin: " & tText.Text & vbCrLf & _
                    "Margin should be >= 0"
                e.Cancel = True
            Else
                Select Case tText.Name
                    Case "txtPrintMarginLeft"
                        If mPrintZone.PageSize.Width < (tMargin + mPrintZone.MarginRight) Then
                            tValidationError = "Invalid Left Margin: " & tText.Text & vbCrLf & _
                                "Left + Right Margins are > Page Width"
                            e.Cancel = True
                        End If
                    Case "txtPrintMarginRight"
                        If mPrintZone.PageSize.Width < (tMargin + mPrintZone.MarginLeft) Then
                            tValidationError = "Invalid Right Margin: " & tText.Text & vbCrLf & _
                                "Left + Right Margins are > Page Width"
                            e.Cancel = True
                        End If
                    Case "txtPrintMarginTop"
                        If mPrintZone.PageSize.Height < (tMargin + mPrintZone.MarginBottom) Then
                            tValidationError = "Invalid Top Margin: " & tText.Text & vbCrLf & _
                                "Top + Bottom Margins are > Page Height"
                            e.Cancel = True
                        End If
                    Case "txtPrintMarginBottom"
                        If mPrintZone.PageSize.Height < (tMargin + mPrintZone.MarginTop) Then
                            tValidationError = "Invalid Bottom Margin: " & tText.Text & vbCrLf & _
                                "Top + Bottom Margins are > Page Height"
                            e.Cancel = True
                        End If
                    Case Else
                        Debug.Print("Invalid Margin Name: " & tText.Name)
                        Exit Sub
                End Select
            End If
        Else ' non-numeric entry
            tValidationError = "Invalid " & tText.Name & " Margin: " & tText.Text
            e.Cancel = True
            errProvider.SetError(CType(sender, Control), tValidationError)
            Exit Sub
        End If

        ' Setting an empty message clears the error from an earlier rejected entry; a non-empty
        ' message keeps the box flagged while Cancel holds focus there.
        errProvider.SetError(CType(sender, Control), tValidationError)

    End Sub 'txtPrintMargin_Validating

    ''' <summary>
    ''' Stores the location only when both X and Y are greater than zero, so a position at or past
    ''' the top or left screen edge never replaces the saved one. Moves made during Display are
    ''' ignored.
    ''' </summary>
    Private Sub frmPrintZone_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Keep shadow copy of form location in the project - for (re)display purposes.
        If bFormLoaded = False Then Exit Sub
        If Me.Location.X > 0 And Me.Location.Y > 0 Then
            mProject.mPrintZoneDisplayLocation = Me.Location
            SaveDialogSettingsToFile(Me)
        End If
    End Sub

    Private Sub frmPrintZone_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub

#End Region

End Class
