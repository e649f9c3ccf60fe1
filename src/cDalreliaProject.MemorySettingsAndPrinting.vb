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
    ''' Titles the chart window with the project name and its span of days, and the main window
    ''' with the name while this is the active project.
    ''' </summary>
    Public Sub SetChartName()
        If Me Is CasProj AndAlso ofMain IsNot Nothing Then ofMain.Text = "DalreLia - " & mName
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
    ''' How the chart of a print zone falls on pages. The zone's chart is its days (at the day width)
    ''' by its calendars, rows (at the row height) and resource graph, in inches; the zone's day and
    ''' row scales size it on paper, and what does not fit the print area of one page goes on more
    ''' pages across and down. A zone whose scales were set to fit (the scales are not locked)
    ''' gives one page.
    ''' </summary>
    Public Structure PrintPageLayout
        Public PagesAcross As Integer
        Public PagesDown As Integer
        ''' <summary>
        ''' Printed inches per chart inch across (days) and down (rows and calendars).
        ''' </summary>
        Public ScaleX As Single
        Public ScaleY As Single
        Public ChartWidthInches As Single
        Public ChartHeightInches As Single
        Public RowsHeightInches As Single
        Public CalendarHeightInches As Single
        Public GraphHeightInches As Single
        Public CalendarAtTop As Boolean
        Public CalendarAtBottom As Boolean
        ''' <summary>
        ''' The print area of one page (inside the margins).
        ''' </summary>
        Public PageWidthInches As Single
        Public PageHeightInches As Single

        Public ReadOnly Property PageCount() As Integer
            Get
                Return PagesAcross * PagesDown
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' The page layout of pPrintZone on pages whose print area is pPageWidthInches by
    ''' pPageHeightInches: the zone's days from its start to its end day, the display rows from its
    ''' start to its end row, the calendars it prints at the top and bottom and the resource graph
    ''' when the chart shows it (as SetSpanDays and SetSpanRows measure them), at the zone's scales.
    ''' An axis that overflows a page by less than half a day or half a row (the rounding of a span
    ''' set from a scale) is squeezed onto the page. Without a zone the chart window on the screen
    ''' is laid out at scale 1.
    ''' </summary>
    Public Function GetPrintPageLayout(ByVal pCalZID As Integer, ByVal pPrintZone As cPrintZone, _
                                       ByVal pPageWidthInches As Single, ByVal pPageHeightInches As Single) As PrintPageLayout
        Dim lLayout As New PrintPageLayout
        Dim lStartDay As cCalendarDay = mChartStartDay
        Dim lEndDay As cCalendarDay = mChartEndDay
        Dim lStartRow As cChartRow = mChartStartRow
        Dim lEndRow As cChartRow = mChartEndRow
        Dim lPropertiesChart As cPropertiesChart = mPropertiesChart

        lLayout.PageWidthInches = pPageWidthInches
        lLayout.PageHeightInches = pPageHeightInches
        lLayout.ScaleX = 1
        lLayout.ScaleY = 1
        If pPrintZone IsNot Nothing Then
            If pPrintZone.StartDay IsNot Nothing Then lStartDay = pPrintZone.StartDay
            If pPrintZone.EndDay IsNot Nothing Then lEndDay = pPrintZone.EndDay
            If pPrintZone.StartRow IsNot Nothing Then lStartRow = pPrintZone.StartRow
            If pPrintZone.EndRow IsNot Nothing Then lEndRow = pPrintZone.EndRow
            If pPrintZone.PropertiesChart IsNot Nothing Then lPropertiesChart = pPrintZone.PropertiesChart
            lLayout.ScaleX = pPrintZone.PrintScaleDay
            lLayout.ScaleY = pPrintZone.PrintScaleRow
        End If
        If lStartDay Is Nothing Then lStartDay = mProjSpan.FirstDay
        If lEndDay Is Nothing Then lEndDay = mProjSpan.Lastday
        If lStartRow Is Nothing Then lStartRow = mChartRows.FirstRow
        If lEndRow Is Nothing Then lEndRow = mChartRows.LastRow

        Dim lDays As Integer = CInt(mProjSpan.DisplayDaysBetween(pCalZID, lStartDay, lEndDay, mProjSpan.ChartHiddenDays) + 1)
        Dim lRows As Integer = lEndRow.DisplayRowNumber - lStartRow.DisplayRowNumber + 1
        If lDays < 1 Then lDays = 1
        If lRows < 1 Then lRows = 1

        lLayout.CalendarAtTop = lPropertiesChart.PrintCalendarAtTop
        lLayout.CalendarAtBottom = lPropertiesChart.PrintCalendarAtBottom
        lLayout.CalendarHeightInches = mProjSpan.CalendarHeightInches
        If mDisplayResourceGraph And mChart IsNot Nothing Then lLayout.GraphHeightInches = mChart.ResourceGraphHeightInches
        lLayout.ChartWidthInches = lDays * mDayWidthInches
        lLayout.RowsHeightInches = lRows * mRowHeightInches
        lLayout.ChartHeightInches = lLayout.RowsHeightInches + lLayout.GraphHeightInches
        If lLayout.CalendarAtTop Then lLayout.ChartHeightInches += lLayout.CalendarHeightInches
        If lLayout.CalendarAtBottom Then lLayout.ChartHeightInches += lLayout.CalendarHeightInches

        lLayout.PagesAcross = PrintPagesFor(lLayout.ChartWidthInches, mDayWidthInches, lLayout.ScaleX, pPageWidthInches)
        lLayout.PagesDown = PrintPagesFor(lLayout.ChartHeightInches, mRowHeightInches, lLayout.ScaleY, pPageHeightInches)
        If lLayout.PagesAcross = 1 And lLayout.ChartWidthInches * lLayout.ScaleX > pPageWidthInches Then
            lLayout.ScaleX = pPageWidthInches / lLayout.ChartWidthInches
        End If
        If lLayout.PagesDown = 1 And lLayout.ChartHeightInches * lLayout.ScaleY > pPageHeightInches Then
            lLayout.ScaleY = pPageHeightInches / lLayout.ChartHeightInches
        End If

        Return lLayout
    End Function

    ''' <summary>
    ''' Pages needed for pChartInches at pScale on pages of pPageInches, less half a pUnitInches
    ''' (a day or a row) of overflow. For example: 30 days of 0.4 inch at scale 1 on 10 inch pages
    ''' need 2 pages; 25.5 days need 1.
    ''' </summary>
    Public Shared Function PrintPagesFor(ByVal pChartInches As Single, ByVal pUnitInches As Single, _
                                   ByVal pScale As Single, ByVal pPageInches As Single) As Integer
        If pPageInches <= 0 Or pScale <= 0 Then Return 1
        Dim lPages As Integer = CInt(Math.Ceiling((pChartInches - pUnitInches / 2) * pScale / pPageInches))
        If lPages < 1 Then lPages = 1
        Return lPages
    End Function

    ''' <summary>
    ''' Draws one page of the chart with the chart's own Draw methods: the header and footer of the
    ''' print zone in the top and bottom margins, and within the margins the calendar at the top, the
    ''' row backgrounds, day lines, chart rows with their bands and activities, band outlines, links,
    ''' marker lines, notes and images, the resource graph and the calendar at the bottom, as
    ''' GetPrintPageLayout lays them out at the zone's scales. Page pPageNumber is counted across
    ''' first, then down. Pixel sizes are those of the shared DPI (SetSharedMemoryForDPI ran before).
    ''' The page of a zone's own document is placed at pMarginBounds; the preview dialog passes a
    ''' Graphics already moved to the margins. Returns whether another page follows.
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
        ' The calendar's Draw sets the day width in inches from the DPI of the Graphics.
        Dim lDayWidthInches As Single = mDayWidthInches
        Dim lState As GraphicsState = pG.Save()
        Dim lMorePages As Boolean = False

        Try
            If pG.PageUnit = GraphicsUnit.Display Then pG.PageUnit = GraphicsUnit.Pixel
            Dim lLeft As Single = 0
            Dim lTop As Single = 0
            Dim lWidth As Single = pMarginBounds.Width * pG.DpiX / 100
            Dim lHeight As Single = pMarginBounds.Height * pG.DpiY / 100
            If pPrintZone IsNot Nothing AndAlso pPrintDocument Is pPrintZone.PrintProject Then
                lLeft = pMarginBounds.Left * pG.DpiX / 100
                lTop = pMarginBounds.Top * pG.DpiY / 100
            End If

            Dim lPropertiesChart As cPropertiesChart = mPropertiesChart
            If pPrintZone IsNot Nothing Then
                If pPrintZone.StartDay IsNot Nothing Then mChartStartDay = pPrintZone.StartDay
                If pPrintZone.EndDay IsNot Nothing Then mChartEndDay = pPrintZone.EndDay
                If pPrintZone.StartRow IsNot Nothing Then mChartStartRow = pPrintZone.StartRow
                If pPrintZone.EndRow IsNot Nothing Then mChartEndRow = pPrintZone.EndRow
                If pPrintZone.PropertiesChart IsNot Nothing Then lPropertiesChart = pPrintZone.PropertiesChart
            End If
            If mChartStartDay Is Nothing Then mChartStartDay = mProjSpan.FirstDay
            If mChartEndDay Is Nothing Then mChartEndDay = mProjSpan.Lastday
            If mChartStartRow Is Nothing Then mChartStartRow = mChartRows.FirstRow
            If mChartEndRow Is Nothing Then mChartEndRow = mChartRows.LastRow
            If mChartStartDay Is Nothing Or mChartStartRow Is Nothing Then Return False

            Dim lLayout As PrintPageLayout = GetPrintPageLayout(pCalZID, pPrintZone, lWidth / pG.DpiX, lHeight / pG.DpiY)
            If pPageNumber < 1 Or pPageNumber > lLayout.PageCount Then Return False
            Dim lPageColumn As Integer = (pPageNumber - 1) Mod lLayout.PagesAcross
            Dim lPageRow As Integer = (pPageNumber - 1) \ lLayout.PagesAcross

            If pPrintZone IsNot Nothing Then
                pPrintZone.PrintHeader(pG, lLeft, lTop, lLeft + lWidth)
                pPrintZone.PrintFooter(pG, lLeft, lTop + lHeight, lLeft + lWidth)
            End If

            'the chart in pixels of the shared DPI, scaled onto the print area of this page
            Dim lChartWidth As Integer = CInt(lLayout.ChartWidthInches * sPixelsXPerInch)
            Dim lRowsHeight As Integer = CInt(lLayout.RowsHeightInches * sPixelsYPerInch)
            Dim lCalendarHeight As Single = lLayout.CalendarHeightInches * sPixelsYPerInch
            Dim lGraphHeight As Integer = CInt(lLayout.GraphHeightInches * sPixelsYPerInch)
            pG.TranslateTransform(lLeft, lTop)
            pG.SetClip(New RectangleF(0, 0, lWidth, lHeight))
            pG.ScaleTransform(lLayout.ScaleX * pG.DpiX / sPixelsXPerInch, lLayout.ScaleY * pG.DpiY / sPixelsYPerInch)
            pG.TranslateTransform(-lPageColumn * lLayout.PageWidthInches / lLayout.ScaleX * sPixelsXPerInch, _
                                  -lPageRow * lLayout.PageHeightInches / lLayout.ScaleY * sPixelsYPerInch)

            mChartStartXOffset = mChartStartDay.XStartPixels
            mChartZoomWidth = lChartWidth
            mChartZoomHeight = lRowsHeight
            mChartBoundsPixels = New Rectangle(0, 0, lChartWidth, lRowsHeight)

            'calendar at the top
            If lLayout.CalendarAtTop Then
                mProjSpan.Draw(pCalZID, pG, mScaleX, mScaleY, mChartStartDay, 0, lChartWidth, Me, 1, mDayWidthPixels, False)
                mDayWidthInches = lDayWidthInches
                pG.TranslateTransform(0, lCalendarHeight)
            End If

            'chart rows: the zone's rows get their print row numbers, then the row backgrounds lay
            'them out from the start row as the screen does
            Dim lPrintStartRow As cChartRow = mChartStartRow
            Dim lPrintEndRow As cChartRow = mChartEndRow
            If pPrintZone IsNot Nothing Then
                mChartRows.SetPrintRows(pPrintZone)
            Else
                sPrintPageFirstRow = lPrintStartRow.ChartRowNumber
                sPrintPageLastRow = lPrintEndRow.ChartRowNumber
            End If
            Dim lBrushLight As New SolidBrush(lPropertiesChart.RowStripeLightColor)
            Dim lBrushDark As New SolidBrush(lPropertiesChart.RowStripeDarkColor)
            Dim lClip As Region = pG.Clip
            pG.SetClip(New RectangleF(0, 0, lChartWidth, lRowsHeight + lGraphHeight), CombineMode.Intersect)
            mChartRows.DrawBackground(pG, mScaleX, mScaleY, 0, 0, CInt(lPrintStartRow.ID), lRowsHeight, lBrushLight, lBrushDark, lPropertiesChart)
            mChartStartRow = lPrintStartRow
            mChartEndRow = lPrintEndRow
            mChartStartYoffset = -lPrintStartRow.RowTop
            mProjSpan.DrawChartDayLines(pCalZID, pG, Me, mChartBoundsPixels, mScaleX, mScaleY, mChartStartDay, mChartEndDay, _
                                        mChartStartYoffset, pCalZID, 1, 0, lPropertiesChart)
            mChartRows.Draw(pG, mProjSpan, mScaleX, mScaleY, 0, mChartStartYoffset, lChartWidth, lRowsHeight, 0, _
                            lPrintStartRow.ChartRowNumber, lPrintEndRow.ChartRowNumber, lPropertiesChart, 0, lRowsHeight)
            mChartEndRow = lPrintEndRow
            mBands.DrawBandRect(pG, mScaleX, mScaleY, 0, mChartStartYoffset, mChartStartXOffset, mChartZoomWidth, mChartBoundsPixels, _
                                mChartStartDay.XStartPixels, lPropertiesChart.DisplayBandLineToParent, _
                                lPropertiesChart.DisplayBandAuthorizedUsers, 0)
            mRelationships.Draw(pG, mProjSpan, mScaleX, mScaleY, mChartStartXOffset, mChartStartYoffset, _
                                CInt(mProperties.TaskLineEndRadiusPixels), DalreliaGeneral.eDisplay.All)
            mMarkerLines.Draw(pG, mScaleX, mScaleY, CInt(mChartStartYoffset), mChartStartDay, mChartEndDay, _
                              mChartZoomWidth, mChartZoomHeight, mChartBoundsPixels)
            mChartTextBoxes.Draw(mProperties, pG, mScaleX, mScaleY, CInt(mChartStartYoffset), Not mProperties.ChartShowNotes, _
                                 CInt(mChartStartXOffset), mChartZoomWidth, mChartBoundsPixels, mChartStartDay.XStartPixels)
            mImages.Draw(mProperties, pG, mScaleX, mScaleY, CInt(mChartStartYoffset), False, _
                         CInt(mChartStartXOffset), mChartZoomWidth, mChartBoundsPixels, mChartStartDay.XStartPixels)
            lBrushLight.Dispose()
            lBrushDark.Dispose()

            'resource graph below the rows
            If lGraphHeight > 0 Then
                pG.TranslateTransform(0, lRowsHeight)
                mResources.Draw(pG, lChartWidth, lGraphHeight, mScaleX, mScaleY, mChartStartDay, 0)
                pG.TranslateTransform(0, -lRowsHeight)
            End If
            pG.Clip = lClip

            'calendar at the bottom
            If lLayout.CalendarAtBottom Then
                mProjSpan.Draw(pCalZID, pG, mScaleX, mScaleY, mChartStartDay, lRowsHeight + lGraphHeight, lChartWidth, Me, 1, mDayWidthPixels, True)
                mDayWidthInches = lDayWidthInches
            End If

            lMorePages = pPageNumber < lLayout.PageCount

        Catch ex As Exception
            MsgBox("Error Printing Project Page:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        Finally
            pG.Restore(lState)
            mDayWidthInches = lDayWidthInches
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

        Return lMorePages
    End Function
#End Region

End Class
