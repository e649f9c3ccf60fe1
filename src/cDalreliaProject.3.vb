Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

''' <summary>
''' Shared memory (the module and shared values that follow the active project and the DPI of the
''' device drawn on), accounting values, user default settings, page printing and the other
''' project-wide actions.
''' </summary>
Partial Public Class cDalreliaProject

#Region " Shared Memory "
    ''' <summary>
    ''' Copies the values that other classes keep in shared memory for the active project into
    ''' this project: the work time constants of MainModule and the day width and row height in
    ''' inches. Call it before another project changes that memory (loading a file, switching the
    ''' active project).
    ''' </summary>
    Public Sub SaveSharedMemoryToProjectMemory()
        mWorkSecondsPerDay = conWorkSecondsPerDay
        mWorkMinutesPerDay = conWorkMinutesPerDay
        mWorkMinutesPerWeek5d = conWorkMinutesPerWeek5d
        mWorkMinutesPerWeek7d = conWorkMinutesPerWeek7d
        mWorkMinutesPerMonth = conWorkMinutesPerMonth
        mWorkMinutesPerYear = conWorkMinutesPerYear
        mWorkHoursPerDay = conWorkHoursPerDay

        If sPixelsXPerInch > 0 And mDayWidthPixels > 0 Then mDayWidthInches = mDayWidthPixels / sPixelsXPerInch
        If sPixelsYPerInch > 0 And mRowHeightPixels > 0 Then mRowHeightInches = mRowHeightPixels / sPixelsYPerInch
    End Sub

    ''' <summary>
    ''' Makes the shared memory that of this project when it becomes the active one: the work time
    ''' constants, the pixel sizes at the current DPI, the shared calendar line lengths and pens of
    ''' cCalendarDay, and the band and link pens.
    ''' </summary>
    Public Sub SetSharedMemoryForProjectChange()
        conWorkSecondsPerDay = mWorkSecondsPerDay
        conWorkMinutesPerDay = mWorkMinutesPerDay
        conWorkMinutesPerWeek5d = mWorkMinutesPerWeek5d
        conWorkMinutesPerWeek7d = mWorkMinutesPerWeek7d
        conWorkMinutesPerMonth = mWorkMinutesPerMonth
        conWorkMinutesPerYear = mWorkMinutesPerYear
        conWorkHoursPerDay = mWorkHoursPerDay

        SetSharedMemoryForDPI(sPixelsXPerInch, sPixelsYPerInch)

        If mProjSpan IsNot Nothing Then
            With mProjSpan
                ' The property setters copy the lengths into the shared cCalendarDay fields.
                cCalendarDay.sCalendarHeightInches = .CalendarHeightInches
                .DayLineLengthInches = .DayLineLengthInches
                .WeekLineLengthInches = .WeekLineLengthInches
                .MonthLineLengthInches = .MonthLineLengthInches
                .QuarterLineLengthInches = .QuarterLineLengthInches
                .YearLineLengthInches = .YearLineLengthInches
                If mPropertiesChart IsNot Nothing Then
                    .UpdateDisplayDayLines(mPropertiesChart)
                    .GetBrushes(Me)
                End If
            End With
        End If

        If mBands IsNot Nothing Then mBands.UpdatePens()
        If mRelationships IsNot Nothing Then
            If mChart IsNot Nothing Then
                mRelationships.UpdatePens(mChart.ZoomScale)
            Else
                mRelationships.UpdatePens()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the shared DPI values (MainModule sPixels...) to those of the device drawn on and
    ''' recomputes every pixel size of the project from its size in inches: day width, row height,
    ''' the activity sizes of the property classes and the chart highlight and shadow offsets.
    ''' Printing calls it with the printer's DPI before each page and with the screen DPI after.
    ''' </summary>
    Public Sub SetSharedMemoryForDPI(ByVal pDpiX As Single, ByVal pDpiY As Single)
        Dim lOldDpiX As Single = sPixelsXPerInch

        sPixelsXPerInch = pDpiX
        sPixelsYPerInch = pDpiY
        sPixelsXPerPoint = pDpiX / 72
        sPixelsYPerPoint = pDpiY / 72

        If mDayWidthInches > 0 Then
            DayWidthPixels = mDayWidthInches * pDpiX
        ElseIf lOldDpiX > 0 Then
            DayWidthPixels = mDayWidthPixels * pDpiX / lOldDpiX
        End If
        If mRowHeightInches > 0 Then RowHeightInches = mRowHeightInches

        If mPropertiesCollection IsNot Nothing Then mPropertiesCollection.UpdateTaskProperties(pDpiX)
        If mPropertiesChart IsNot Nothing Then
            ' The setters recompute the pixel sizes at the new DPI.
            mPropertiesChart.TaskHighLightHeightInches = mPropertiesChart.TaskHighLightHeightInches
            mPropertiesChart.ShadowTextOffsetInches = mPropertiesChart.ShadowTextOffsetInches
        End If
    End Sub
#End Region

#Region " Accounting "
    ''' <summary>
    ''' Recalculates the planned, earned and actual values of every band (and through them of
    ''' their activities and sub-bands) and keeps the project sums. The day values of the span are
    ''' cleared first, since the bands post to them. With pDsAccountingByDate the values are also
    ''' entered by day in that data set.
    ''' </summary>
    Public Sub SetAccountingValues(Optional ByVal pDsAccountingByDate As dsDayAccounting = Nothing)
        If mBands Is Nothing Then Exit Sub
        If mProjSpan IsNot Nothing Then mProjSpan.ClearAccountingValues()

        ' Only the root bands are calculated here; each band adds in its own sub-bands.
        mBands.AccountingCostsRootBands(pDsAccountingByDate)

        With mBands
            mPlannedBandsValue = .PlannedBandsValue
            mEarnedBandsValue = .EarnedBandsValue
            mActualBandsCost = .ActualBandsCost
            mPlannedBandsResourceValue = .PlannedBandsResourceValue
            mEarnedBandsResourceValue = .EarnedBandsResourceValue
            mActualBandsResourceCost = .ActualBandsResourceCost
            mPlannedTasksValue = .PlannedTasksValue
            mEarnedTasksValue = .EarnedTasksValue
            mActualTasksCost = .ActualTasksCost
            mPlannedTasksResourceValue = .PlannedTasksResourceValue
            mEarnedTasksResourceValue = .EarnedTasksResourceValue
            mActualTasksResourceCost = .ActualTasksResourceCost
            mPlannedSubBandsValue = .PlannedSubBandsValue
            mEarnedSubBandsValue = .EarnedSubBandsValue
            mActualSubBandsCost = .ActualSubBandsCost
            mPlannedTotalValue = .PlannedTotalValue
            mEarnedTotalValue = .EarnedTotalValue
            mActualTotalCost = .ActualTotalCost
        End With
    End Sub
#End Region

#Region " Project Actions "
    ''' <summary>
    ''' Brings the project up to date after its bands, activities and links were made by an import:
    ''' the spans of the bands follow their activities and the resource assignment lists are
    ''' rebuilt.
    ''' </summary>
    Public Sub ResetProject()
        If mTasks IsNot Nothing Then mTasks.UpdateTaskSpans()
        If mBands IsNot Nothing Then mBands.ResetSubSpans()
        If mResources IsNot Nothing Then mResources.UpdateAssignments()
    End Sub

    ''' <summary>
    ''' Titles the chart window with the project name and its span of days.
    ''' </summary>
    Public Sub SetChartName()
        If mChart Is Nothing Then Exit Sub
        If mProjSpan Is Nothing Then
            mChart.Text = mName
        Else
            mChart.Text = mName & "  (" & Format(mProjSpan.SpanStart, "MM/dd/yyyy") & " - " & Format(mProjSpan.SpanEnd, "MM/dd/yyyy") & ")"
        End If
    End Sub

    ''' <summary>
    ''' Shows the project's chart window; with pBand the chart starts at the band's row, and
    ''' pRefresh redraws the chart.
    ''' </summary>
    Public Sub Show(ByVal pBand As cBand, ByVal pRefresh As Boolean)
        If mChart Is Nothing Then Exit Sub
        If pBand IsNot Nothing Then
            If pBand.ChartRow IsNot Nothing Then mChartStartRow = pBand.ChartRow
        End If
        mChart.Show()
        mChart.BringToFront()
        If pRefresh Then mChart.Refresh()
    End Sub
#End Region

#Region " User Default Settings "
    ''' <summary>
    ''' File of the project settings that the user saved as defaults (record 70,
    ''' recDalreliaProjectSettings, with the span settings record 71 inside).
    ''' </summary>
    Private Function ProjectSettingsFileName() As String
        Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" _
               & My.Settings.DalreliaProjectDefaultDirectory & "\ProjectSettings.cps"
    End Function

    ''' <summary>
    ''' Makes the settings of this project the user's defaults for new projects and charts: the
    ''' project, chart, calendar and accounting settings go to My.Settings, the span settings (line
    ''' lengths, day width, hidden days) to the project settings file.
    ''' </summary>
    Public Sub SaveProjectSettingsAsUserDefaultSettings()
        Dim mySettings As My.MySettings = My.Settings

        SaveSharedMemoryToProjectMemory()
        With mySettings
            .AccountingConcatenateAccountNumber = mAccountNumberConcatenate
            .AccountingConcatenateSeparator = mAccountNumberSeparator
            .DalreliaProjectRestrictEditing = sProjectRestrictEditing
            .DalreliaProjectRequireCheckoutCheckin = sProjectRequireCheckoutCheckin
            .ChartTaskPredIntegrityOn = sChartMaintainPredecessorIntegrity
            .ChartTaskSuccIntegrityOn = sChartMaintainSuccessorIntegrity
            .CalendarUpdateMaintainDuration = mCalendarUpdateMaintainDuration
            .CalendarClassChangeUpdateAllTasks = mCalendarClassChangeUpdateAllTasksInClass
            .CalendarDayTextYOffset = mCalendarDayTextYOffset
            .CalendarWeekTextYOffset = mCalendarWeekTextYOffset
            .CalendarMonthTextYOffset = mCalendarMonthTextYOffset
            .CalendarQuarterTextYOffset = mCalendarQuarterTextYOffset
            .CalendarYearTextYOffset = mCalendarYearTextYOffset
            .CalendarInchesPerDay = mDayWidthInches
            .ChartRowHeightInches = mRowHeightInches
            .ChartEditTaskNamesOnKeyPress = mTaskNameQuickEdit
            .ChartTaskAllowDayMove = Not mMoveLockDay
            .ChartTaskAllowRowMove = Not mMoveLockRow
            .ChartHideActivities = mHideActivities
            .ChartHideEmptyRows = mHideEmptyRows
            .PrintZoneFormStartLocation = mPrintZoneDisplayLocation
            .DisplayMarkerLineAnchorLines = mDisplayMarkerLineAnchorLines
            .ChartHighlightTasksWithSelectedBand = mHighlightTasksWithSelectedBand
            .DisplayBandNames = mDisplayBandNames
            .DisplayBandNumbers = mDisplayBandNumbers
            .DisplayBandWbsIds = mDisplayBandWbsID
            .DisplayTaskNames = mDisplayTaskNames
            .DisplayTaskNumbers = mDisplayTaskNumbers
            .DisplayTaskNumberFormat = mDisplayTaskNumberFormat
            .DisplayTotalFloat = mDisplayTotalFloat
            .DisplayTaskProgress = mDisplayTaskProgress
            .DisplayTaskActivityIDs = mDisplayTaskActivityIDs
        End With
        If mPropertiesChart IsNot Nothing Then mPropertiesChart.SaveUserDefaultSettings()
        If mProjSpan IsNot Nothing Then
            mProjSpan.PropertiesCalendar.SaveUserDefaultSettings()
            mProjSpan.PropertiesAccounting.SaveUserDefaultSettings()
        End If
        ' The chart adds what only it holds (zoom, start day and row, hidden days, task defaults).
        If mChart IsNot Nothing Then mChart.SaveChartSettingsForUser()
        mySettings.Save()

        If mProjSpan Is Nothing Then Exit Sub
        Dim lFS As FileStream = Nothing
        Try
            Dim lFileName As String = ProjectSettingsFileName()
            Directory.CreateDirectory(Path.GetDirectoryName(lFileName))
            lFS = New FileStream(lFileName, FileMode.Create, FileAccess.Write)
            Dim lBW As New BinaryWriter(lFS)
            lBW.Write(CByte(eRecordType.recDalreliaProjectSettings))
            SaveVersionNumber(lBW, My.Application.Info.Version)
            If mProjSpan.SaveSpanSettingsToFile(lBW) Then
                lBW.Write(CInt(eEndRecordType.recDalreliaProjectSettings))
            End If
            lBW.Flush()
        Catch ex As Exception
            MsgBox("Error Saving Project Settings:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If lFS IsNot Nothing Then lFS.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Gives this project the user's default settings again (those saved by
    ''' SaveProjectSettingsAsUserDefaultSettings) and redraws its chart.
    ''' </summary>
    Public Sub ResetUserSettings()
        SetDefaultSettings()
        If mPropertiesChart IsNot Nothing Then
            mPropertiesChart.LoadUserDefaultSettings()
            mPropertiesChart.UpdatePens()
        End If

        If mProjSpan IsNot Nothing Then
            mProjSpan.PropertiesCalendar.LoadUserDefaultProperties()
            mProjSpan.PropertiesAccounting.LoadUserDefaultSettings()
            LoadSpanSettingsFromUserFile()
        End If

        If mDayWidthInches > 0 And sPixelsXPerInch > 0 Then DayWidthPixels = mDayWidthInches * sPixelsXPerInch
        RowHeightInches = mRowHeightInches
        SetSharedMemoryForProjectChange()
        If mProjSpan IsNot Nothing Then mProjSpan.UpdateCalendarCoordinates(Me, mDisplayedCalendarZID)

        If mChart IsNot Nothing Then
            mChart.LoadUserChartSavedSettings(True)
            mChart.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Reads the span settings from the project settings file, when the user saved one. The span
    ''' record checks the project's file version, so it is that of the settings file while reading.
    ''' </summary>
    Private Sub LoadSpanSettingsFromUserFile()
        Dim lFileName As String = ProjectSettingsFileName()
        If Not File.Exists(lFileName) Then Exit Sub

        Dim lFS As FileStream = Nothing
        Dim lProjectFileVersion As Version = sLoadFileVersion
        Try
            lFS = File.OpenRead(lFileName)
            Dim lBR As New BinaryReader(lFS)
            If lBR.ReadByte = eRecordType.recDalreliaProjectSettings Then
                sLoadFileVersion = LoadVersionNumber(lBR)
                If mProjSpan.LoadSpanSettingsFromFile(Me, lBR) Then
                    If lBR.ReadInt32 <> eEndRecordType.recDalreliaProjectSettings Then
                        MsgBox("Error Reading Project Settings Record")
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox("Error Reading Project Settings:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            sLoadFileVersion = lProjectFileVersion
            If lFS IsNot Nothing Then lFS.Close()
        End Try
    End Sub
#End Region

#Region " Printing "
    ''' <summary>
    ''' Bounds of the printed page in hundredths of an inch (the unit of PrintPageEventArgs), placed
    ''' at pOrigin: the paper size of pPageSettings, turned for landscape. Without page settings the
    ''' page settings of the print zone are used.
    ''' </summary>
    Public Function GetPrintPageBounds(ByVal pOrigin As Point, ByVal pPageSettings As PageSettings, _
                                       ByVal pPageNumber As Integer, ByVal pPrintZone As cPrintZone) As Rectangle
        Dim lPageSettings As PageSettings = pPageSettings
        If lPageSettings Is Nothing And pPrintZone IsNot Nothing Then lPageSettings = pPrintZone.PageDefaults
        If lPageSettings Is Nothing Then Return New Rectangle(pOrigin, Size.Empty)

        Dim lPaper As PaperSize = lPageSettings.PaperSize
        Dim lSize As New Size(lPaper.Width, lPaper.Height)
        If lPageSettings.Landscape Then lSize = New Size(lPaper.Height, lPaper.Width)
        Return New Rectangle(pOrigin, lSize)
    End Function

    ''' <summary>
    ''' The page bounds less the margins of pPageSettings (hundredths of an inch).
    ''' </summary>
    Public Function GetMarginBounds(ByVal pPageBounds As Rectangle, ByVal pPageSettings As PageSettings) As Rectangle
        If pPageSettings Is Nothing Then Return pPageBounds
        With pPageSettings.Margins
            Return New Rectangle(pPageBounds.Left + .Left, pPageBounds.Top + .Top, _
                                 pPageBounds.Width - .Left - .Right, pPageBounds.Height - .Top - .Bottom)
        End With
    End Function

    ''' <summary>
    ''' Draws one page of the chart with the chart's own Draw methods: the header of the print
    ''' zone, the calendar, the chart rows with their bands and activities, the links, the notes
    ''' and the marker lines, and the footer. The print zone, when given, sets the first day and
    ''' row of the page. Pixel sizes are those of pG (SetSharedMemoryForDPI ran before). A printer
    ''' Graphics (page unit Display) is switched to pixels and the page is placed at the margins;
    ''' the preview passes a Graphics already moved to the margins. Returns whether another page
    ''' follows: a print zone is one page.
    ''' </summary>
    Public Function PrintProjectPage(ByVal pCalZID As Integer, ByVal pG As Graphics, ByVal pPrintDocument As PrintDocument, _
                                     ByVal pPageBounds As Rectangle, ByVal pMarginBounds As Rectangle, _
                                     ByVal pPageSettings As PageSettings, ByVal pPageNumber As Integer, _
                                     ByVal pPrintZone As cPrintZone) As Boolean
        If mProjSpan Is Nothing Or mChartRows Is Nothing Then Return False

        'the chart window of the screen, put back after the page
        Dim lChartStartDay As cCalendarDay = mChartStartDay
        Dim lChartEndDay As cCalendarDay = mChartEndDay
        Dim lChartStartRow As cChartRow = mChartStartRow
        Dim lChartEndRow As cChartRow = mChartEndRow
        Dim lChartStartXOffset As Single = mChartStartXOffset
        Dim lChartStartYOffset As Single = mChartStartYoffset
        Dim lChartEndXPixels As Single = mChartEndXPixels
        Dim lChartBoundsPixels As Rectangle = mChartBoundsPixels
        Dim lChartZoomWidth As Integer = mChartZoomWidth
        Dim lChartZoomHeight As Integer = mChartZoomHeight
        Dim lState As GraphicsState = pG.Save()

        Try
            Dim lLeft As Single = 0
            Dim lTop As Single = 0
            Dim lWidth As Single = pMarginBounds.Width * pG.DpiX / 100
            Dim lHeight As Single = pMarginBounds.Height * pG.DpiY / 100
            If pG.PageUnit = GraphicsUnit.Display Then
                pG.PageUnit = GraphicsUnit.Pixel
                lLeft = pMarginBounds.Left * pG.DpiX / 100
                lTop = pMarginBounds.Top * pG.DpiY / 100
            End If

            If pPrintZone IsNot Nothing Then
                If pPrintZone.StartDay IsNot Nothing Then mChartStartDay = pPrintZone.StartDay
                If pPrintZone.EndDay IsNot Nothing Then mChartEndDay = pPrintZone.EndDay
                If pPrintZone.StartRow IsNot Nothing Then mChartStartRow = pPrintZone.StartRow
                If pPrintZone.EndRow IsNot Nothing Then mChartEndRow = pPrintZone.EndRow
                pPrintZone.PrintHeader(pG, lLeft, lTop, lLeft + lWidth)
                lTop += pPrintZone.Header.Height
                lHeight -= pPrintZone.Header.Height + pPrintZone.Footer.Height
            End If
            If mChartStartDay Is Nothing Then mChartStartDay = mProjSpan.FirstDay
            If mChartStartRow Is Nothing Then mChartStartRow = mChartRows.FirstRow
            If mChartStartDay Is Nothing Or mChartStartRow Is Nothing Then Return False

            Dim lCalendarHeight As Single = mProjSpan.CalendarHeightInches * sPixelsYPerInch
            mChartStartXOffset = mChartStartDay.XStartPixels
            mChartStartYoffset = mChartStartRow.DisplayRowTop
            mChartBoundsPixels = New Rectangle(0, 0, CInt(lWidth), CInt(lHeight - lCalendarHeight))
            mChartZoomWidth = mChartBoundsPixels.Width
            mChartZoomHeight = mChartBoundsPixels.Height

            'calendar
            pG.TranslateTransform(lLeft, lTop)
            pG.SetClip(New RectangleF(0, 0, lWidth, lHeight))
            mProjSpan.Draw(pCalZID, pG, mScaleX, mScaleY, mChartStartDay, 0, lWidth, Me, 1, mDayWidthPixels, False)

            'chart below the calendar
            pG.TranslateTransform(0, lCalendarHeight)
            pG.SetClip(New RectangleF(0, 0, lWidth, lHeight - lCalendarHeight))
            Dim lEndRowNumber As Integer = Integer.MaxValue
            If pPrintZone IsNot Nothing And mChartEndRow IsNot Nothing Then lEndRowNumber = mChartEndRow.ChartRowNumber
            mChartRows.Draw(pG, mProjSpan, mScaleX, mScaleY, mChartStartXOffset, -mChartStartYoffset, 1, 1, 0, _
                            mChartStartRow.ChartRowNumber, lEndRowNumber, mPropertiesChart, 0, lHeight - lCalendarHeight)
            mRelationships.Draw(pG, mProjSpan, mScaleX, mScaleY, mChartStartXOffset, -mChartStartYoffset, _
                                CInt(mProperties.TaskLineEndRadiusPixels), DalreliaGeneral.eDisplay.All)
            mChartTextBoxes.Draw(mProperties, pG, mScaleX, mScaleY, CInt(-mChartStartYoffset), Not mDisplayChartNotes, _
                                 CInt(mChartStartXOffset), mChartZoomWidth, mChartBoundsPixels, CInt(mChartStartDay.XStartPixels))
            mMarkerLines.Draw(pG, mScaleX, mScaleY, CInt(-mChartStartYoffset), mChartStartDay, mChartEndDay, _
                              mChartZoomWidth, mChartZoomHeight, mChartBoundsPixels)

            pG.Restore(lState)
            lState = Nothing
            If pPrintZone IsNot Nothing Then
                pPrintZone.PrintFooter(pG, lLeft, lTop + lHeight, lLeft + lWidth)
            End If

        Catch ex As Exception
            MsgBox("Error Printing Project Page:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            If lState IsNot Nothing Then pG.Restore(lState)
            mChartStartDay = lChartStartDay
            mChartEndDay = lChartEndDay
            mChartStartRow = lChartStartRow
            mChartEndRow = lChartEndRow
            mChartStartXOffset = lChartStartXOffset
            mChartStartYoffset = lChartStartYOffset
            mChartEndXPixels = lChartEndXPixels
            mChartBoundsPixels = lChartBoundsPixels
            mChartZoomWidth = lChartZoomWidth
            mChartZoomHeight = lChartZoomHeight
        End Try

        Return False
    End Function
#End Region

End Class
