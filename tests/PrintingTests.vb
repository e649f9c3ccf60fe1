Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' Printing through print zones on a project with one band and two activities: the page layout
''' PrintProjectPage gives a zone (pages across and down, scales), the pages the zone's document
''' prints, header and footer, print to file, .cpz zone files, the zone dialog and the batch printer
''' dialog. Every zone reads its page settings from the printer, so these tests need the CUPS queue
''' of .ci/printer-setup.sh; the print to the PDF queue itself runs only when that queue exists.
''' </summary>
Public Class PrintingTests
    Implements IDisposable

    ''' <summary>
    ''' Project made by File &gt; New in the constructor; each test builds its zones, layouts and
    ''' printed pages on this one project and its two activities.
    ''' </summary>
    Private ReadOnly mProject As cDalreliaProject
    ''' <summary>
    ''' Chart window of mProject; the tests drive its PrintZones collection, its zone dialog
    ''' ofPrintZone, its picture box and its print-zone tool strip.
    ''' </summary>
    Private ReadOnly mChart As frmChart

    ''' <summary>
    ''' Builds the same start state for every test: a main window and chart window of fixed size, a
    ''' project spanning 2 March to 30 June 2026, two activities and 30 extra rows, with the chart
    ''' showing from its first day and row. The sizes are set before the project is made, so the
    ''' chart the mouse tests press on has the same size on every run.
    ''' </summary>
    Public Sub New()
        MainModule.OpenFileName = Nothing
        Dim lMain As New frmMain
        lMain.Show()
        lMain.WindowState = FormWindowState.Normal
        lMain.Size = New Size(1400, 1000)
        ' Lets the shown main window handle its pending messages before the project and its chart
        ' window are created inside it.
        Application.DoEvents()

        ' The new chart window becomes the active MDI child, which the next lines cast to reach
        ' the project.
        lMain.CreateNewProject(#3/2/2026#, #6/30/2026#)
        Application.DoEvents()
        mChart = CType(lMain.ActiveMdiChild, frmChart)
        mProject = mChart.Project
        mChart.WindowState = FormWindowState.Normal
        mChart.Size = New Size(1200, 800)
        Application.DoEvents()

        ' Activity A runs 9 to 13 March and B runs 23 to 27 March. The 30 added rows let zones
        ' reach row 25, as LargeZoneAtScaleOne does.
        Dim lBand As cBand = mProject.Bands.FirstBand
        AddActivity(lBand, "A", #3/9/2026#, #3/13/2026#)
        AddActivity(lBand, "B", #3/23/2026#, #3/27/2026#)
        mProject.ChartRows.AddRows(30)
        ' The chart is set to show from 2 March and the first row. A later test checks that
        ' printing leaves both of these as they were.
        mChart.SetChartStartDay(mProject.ProjSpan.Day(#3/2/2026#))
        mProject.mChartStartRow = mProject.ChartRows.FirstRow
        mChart.RedrawChart()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Closes the zone dialog if one was opened, then the chart and main windows. It clears the
    ''' shared MainModule references and the printing flag, so the next test's constructor does not
    ''' find this test's windows or state.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If mChart.ofPrintZone IsNot Nothing Then mChart.ofPrintZone.Dispose()
        mChart.Dispose()
        MainModule.ofMain.Dispose()
        MainModule.ofMain = Nothing
        MainModule.CasProj = Nothing
        MainModule.sPrinting = False
    End Sub

    ''' <summary>
    ''' Adds a calendar-span activity to the project's activities and puts it on a row of pBand, so
    ''' it is drawn on the chart and inside any zone over its days.
    ''' </summary>
    Private Function AddActivity(ByVal pBand As cBand, ByVal pName As String, ByVal pStart As Date, ByVal pFinish As Date) As cTask
        Dim lTask As New cTask(mProject, mProject.DefaultTaskProperties, 0, pName, pStart, pFinish, False)
        lTask.DurationType = eDurationType.SpanTime
        mProject.Tasks.Add(lTask, False)
        pBand.AddTaskToBandAndRow(lTask, mProject.ChartRows, True, 0, False)
        Return lTask
    End Function

    ''' <summary>
    ''' A zone over the days and rows given, set up as the end of the mouse drag on the chart sets
    ''' it up (the spans and the scales that fit the zone on its page).
    ''' </summary>
    Private Function NewZone(ByVal pStart As Date, ByVal pEnd As Date, ByVal pStartRow As Integer, ByVal pEndRow As Integer) As cPrintZone
        ' The zone is added to the chart's collection before its bounds are set. Days are looked
        ' up by date and rows by their index in ChartRows.
        Dim lZone As New cPrintZone(mProject.ProjSpan, mChart)
        mChart.PrintZones.Add(lZone)
        lZone.StartDay = mProject.ProjSpan.Day(pStart)
        lZone.EndDay = mProject.ProjSpan.Day(pEnd)
        lZone.StartRow = mProject.ChartRows.Item(pStartRow)
        lZone.EndRow = mProject.ChartRows.Item(pEndRow)
        ' Clearing Creating ends the drawing state, as the mouse-up does. SetSpanDays and
        ' SetSpanRows then work out the zone's spans and the scales that fit it on its page.
        lZone.Creating = False
        lZone.SetSpanDays()
        lZone.SetSpanRows()
        Return lZone
    End Function

    ''' <summary>
    ''' As the zone dialog's Load reads a .cpz file into the zone shown: the zone saved in pStream
    ''' is read into a new zone, whose settings pZone takes.
    ''' </summary>
    Private Sub ReadZoneInto(ByVal pZone As cPrintZone, ByVal pStream As MemoryStream)
        ' Save left the stream at its end, so reading must start again from the first byte.
        pStream.Position = 0
        ' The load version is set to the running assembly's version, so Load reads the zone in the
        ' current file layout.
        mProject.sLoadFileVersion = GetType(cDalreliaProject).Assembly.GetName().Version
        Dim lRead As New cPrintZone
        Assert.True(lRead.Load(mProject, New BinaryReader(pStream)))
        ' The freshly read zone is tied to the project's rows, bands, activities and properties
        ' before its settings are copied into pZone. The tests below show which settings pZone
        ' takes and which of its own it keeps.
        lRead.ResetCollectionsAfterLoad(mProject, mProject.ChartRows, mProject.Bands, mProject.Tasks, mProject.PropertiesCollection)
        pZone.InitTemplatePrinterSettings(lRead)
    End Sub

    ''' <summary>
    ''' 70 days by 25 rows at one printed inch per chart inch: wider and taller than a page.
    ''' </summary>
    Private Function LargeZoneAtScaleOne() As cPrintZone
        ' 2 March to 10 May is 70 days (30 in March, 30 in April, 10 in May), and rows 1 to 25
        ' give 25 rows. Both scales are locked at 1, so the layout must split the zone over
        ' several pages instead of shrinking it.
        Dim lZone As cPrintZone = NewZone(#3/2/2026#, #5/10/2026#, 1, 25)
        lZone.ScaleLockDay = True
        lZone.ScaleLockRow = True
        lZone.PrintScaleDay = 1
        lZone.PrintScaleRow = 1
        Return lZone
    End Function

    ''' <summary>
    ''' Asks the project for the page layout of pZone on the displayed calendar, within the zone's
    ''' print area in inches. Tests compare its page counts and scales with the zone's own values.
    ''' </summary>
    Private Function Layout(ByVal pZone As cPrintZone) As cDalreliaProject.PrintPageLayout
        Return mProject.GetPrintPageLayout(mProject.mDisplayedCalendarZID, pZone, pZone.PrintAreaWidthInches, pZone.PrintAreaHeightInches)
    End Function

    ''' <summary>
    ''' The pages of the zone's document as its print preview draws them.
    ''' </summary>
    Private Function PreviewPages(ByVal pZone As cPrintZone) As PreviewPageInfo()
        ' With a PreviewPrintController on the document, Print draws each page into an image
        ' instead of sending it to a printer. GetPreviewPageInfo returns one entry per printed
        ' page, in order.
        Dim lController As New PreviewPrintController
        pZone.SavePrintSettings(1)
        pZone.PrintProject.PrintController = lController
        pZone.PrintProject.Print()
        Return lController.GetPreviewPageInfo()
    End Function

    ''' <summary>
    ''' True only when an installed printer is named exactly "PDF"; the print test skips itself
    ''' otherwise.
    ''' </summary>
    Private Shared Function PdfQueueInstalled() As Boolean
        For Each lName As String In PrinterSettings.InstalledPrinters
            If lName = "PDF" Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Runs a command-line tool without the shell and returns its standard output. The output is
    ''' read to the end before WaitForExit, so a tool that fills the output pipe cannot block while
    ''' the test waits for it to exit.
    ''' </summary>
    Private Shared Function RunTool(ByVal pFile As String, ByVal pArguments As String) As String
        Dim lInfo As New ProcessStartInfo(pFile, pArguments)
        lInfo.UseShellExecute = False
        lInfo.RedirectStandardOutput = True
        Using lProcess As Process = Process.Start(lInfo)
            Dim lOutput As String = lProcess.StandardOutput.ReadToEnd()
            lProcess.WaitForExit()
            Return lOutput
        End Using
    End Function

#Region " Page layout "

    <Fact>
    Public Sub AZoneFittedToItsPageIsOnePageAtTheScalesTheZoneWorkedOut()
        ' 2 to 21 March is 20 days, over rows 1 to 8. NewZone picked scales that fit this zone on
        ' one page.
        Dim lZone As cPrintZone = NewZone(#3/2/2026#, #3/21/2026#, 1, 8)

        Dim lLayout As cDalreliaProject.PrintPageLayout = Layout(lZone)

        Assert.Equal(1, lLayout.PagesAcross)
        Assert.Equal(1, lLayout.PagesDown)
        ' The chart width is 20 day widths unscaled. ScaleX is the print width divided by it,
        ' which equals the zone's day scale. The scaled chart height fills the print area height
        ' to within a hundredth of an inch.
        Assert.Equal(20 * mProject.mDayWidthInches, lLayout.ChartWidthInches, 3)
        Assert.Equal(lZone.PrintAreaWidthInches / (20 * mProject.mDayWidthInches), lLayout.ScaleX, 3)
        Assert.Equal(lZone.PrintScaleDay, lLayout.ScaleX, 3)
        Assert.Equal(lZone.PrintScaleRow, lLayout.ScaleY, 3)
        Assert.Equal(lZone.PrintAreaHeightInches, lLayout.ChartHeightInches * lLayout.ScaleY, 2)
    End Sub

    <Fact>
    Public Sub AtALockedScaleAZoneLargerThanAPageGoesOnPagesAcrossAndDown()
        Dim lZone As cPrintZone = LargeZoneAtScaleOne()

        Dim lLayout As cDalreliaProject.PrintPageLayout = Layout(lZone)

        ' The chart height counts two calendar heights on top of the 25 rows. At scale 1 each page
        ' count is a ceiling: if the 70 days came to 17.5 inches on a 10-inch print area,
        ' PagesAcross would be 2.
        Dim lWidth As Single = 70 * mProject.mDayWidthInches
        Dim lHeight As Single = 25 * mProject.mRowHeightInches + 2 * mProject.ProjSpan.CalendarHeightInches
        Assert.Equal(CInt(Math.Ceiling(lWidth / lZone.PrintAreaWidthInches)), lLayout.PagesAcross)
        Assert.Equal(CInt(Math.Ceiling(lHeight / lZone.PrintAreaHeightInches)), lLayout.PagesDown)
        Assert.True(lLayout.PagesAcross > 1 And lLayout.PagesDown > 1)
        Assert.Equal(1.0F, lLayout.ScaleX)
        Assert.Equal(1.0F, lLayout.ScaleY)
    End Sub

    <Fact>
    Public Sub ADaySpanRoundedUpToFitALockedScaleStaysOnOnePageSqueezedToIt()
        Dim lZone As cPrintZone = NewZone(#3/2/2026#, #3/21/2026#, 1, 8)
        ' The zone dialog's day scale: the days that fit at the scale, rounded to the nearest day.
        lZone.ScaleLockDay = True
        ' A locked day scale of 0.9 makes SetSpanDaysForScale refit the zone's end day. The day
        ' count is print width / day width / 0.9, rounded by CInt; for example, 9.5 / 0.25 / 0.9 ≈
        ' 42.2 gives 42 days, ending 41 days after the start.
        lZone.PrintScaleDay = 0.9
        lZone.SetSpanDaysForScale(mProject.mDisplayedCalendarZID, mProject.mDayWidthInches)
        Dim lDays As Integer = CInt(lZone.PrintAreaWidthInches / mProject.mDayWidthInches / 0.9)
        Assert.Equal(lZone.StartDay.DayDate.AddDays(lDays - 1), lZone.EndDay.DayDate)

        Dim lLayout As cDalreliaProject.PrintPageLayout = Layout(lZone)

        Assert.Equal(1, lLayout.PagesAcross)
        ' Rounding can leave the span a little wider than the page at 0.9. The layout keeps one
        ' page across by shrinking the scale slightly, but not below 0.85.
        Assert.True(lLayout.ChartWidthInches * lLayout.ScaleX <= lZone.PrintAreaWidthInches + 0.001)
        Assert.True(lLayout.ScaleX > 0.85)

        ' One day more than half a day over the page edge takes a second page.
        lZone.EndDay = mProject.ProjSpan.Day(lZone.EndDay.DayDate.AddDays(1))
        ' Adding one day leaves more than half a day past the page edge, so the layout needs a
        ' second page across.
        Assert.Equal(2, Layout(lZone).PagesAcross)
    End Sub

    <Fact>
    Public Sub TheZonesDocumentPrintsThePagesOfItsLayoutAcrossThenDown()
        Dim lZone As cPrintZone = LargeZoneAtScaleOne()
        Dim lLayout As cDalreliaProject.PrintPageLayout = Layout(lZone)

        ' The preview prints every page of the layout, across and down, so the page counts match.
        Dim lPages As PreviewPageInfo() = PreviewPages(lZone)

        Assert.Equal(lLayout.PageCount, lPages.Length)
        ' After printing, the printing flag is cleared, and the chart's first day and row are the
        ' ones the constructor set.
        Assert.False(MainModule.sPrinting)
        ' Printing puts the chart window of the screen back.
        Assert.Equal(#3/2/2026#, mProject.mChartStartDay.DayDate)
        Assert.Same(mProject.ChartRows.FirstRow, mProject.mChartStartRow)
    End Sub

#End Region

#Region " Printing "

    <Fact>
    Public Sub PrintingAZoneToThePdfPrinterWritesOnePdfPagePerPageOfItsLayout()
        ' Returns without checking anything where no PDF queue is installed.
        If Not PdfQueueInstalled() Then Exit Sub
        Dim lZone As cPrintZone = LargeZoneAtScaleOne()
        Dim lLayout As cDalreliaProject.PrintPageLayout = Layout(lZone)
        ' The new PDF is looked for in the PDF folder under the user profile.
        Dim lFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Jobs of earlier tests finish first, so the new file is this zone's.
        Dim lWait As Integer = 0
        ' Waits at most 60 × 0.5 s = 30 s for lpstat -o to list no jobs. Files already in the
        ' folder are then recorded, so only a file this print adds counts as new.
        Do While RunTool("lpstat", "-o").Trim() <> "" And lWait < 60
            Threading.Thread.Sleep(500)
            lWait += 1
        Loop
        Dim lBefore As New List(Of String)
        If Directory.Exists(lFolder) Then lBefore.AddRange(Directory.GetFiles(lFolder, "*.pdf"))

        lZone.Print()

        Dim lNewFile As String = Nothing
        ' Polls for up to 120 × 0.5 s = 60 s until a PDF not seen before exists and the print
        ' queue is empty again, so the file is complete before pdfinfo reads it.
        For lTry As Integer = 1 To 120
            If Directory.Exists(lFolder) Then
                lNewFile = Directory.GetFiles(lFolder, "*.pdf").FirstOrDefault(Function(f) Not lBefore.Contains(f))
            End If
            If lNewFile IsNot Nothing AndAlso RunTool("lpstat", "-o").Trim() = "" Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotNull(lNewFile)
        Dim lInfo As String = RunTool("pdfinfo", """" & lNewFile & """")
        Assert.Contains("Pages:", lInfo)
        ' pdfinfo writes one "Pages:" line. The lines are split on line feeds, and Substring(6)
        ' drops the six characters of "Pages:" before the count is parsed.
        Dim lPages As Integer = CInt(lInfo.Split(New Char() {ChrW(10)}).First(Function(l) l.StartsWith("Pages:")).Substring(6).Trim())
        Assert.Equal(lLayout.PageCount, lPages)
    End Sub

    <Fact>
    Public Sub PrintToFileWritesThePagesAsPostScriptToTheZonesFileName()
        Dim lZone As cPrintZone = LargeZoneAtScaleOne()
        ' A file name made unique with a GUID keeps runs and tests from writing over each other's
        ' output.
        Dim lFile As String = Path.Combine(Path.GetTempPath(), "PrintingTests_" & Guid.NewGuid().ToString("N") & ".prn")
        lZone.PrintToFile = True
        lZone.PrintToFileName = lFile
        ' A preview before leaves its preview controller on the document.
        PreviewPages(lZone)

        lZone.Print()

        Assert.True(File.Exists(lFile))
        Dim lText As String = File.ReadAllText(lFile)
        File.Delete(lFile)
        ' The file must open with the PostScript header, and its "%%Pages:" comment must give the
        ' layout's page count.
        Assert.StartsWith("%!PS", lText)
        Assert.Contains("%%Pages: " & Layout(lZone).PageCount, lText)
    End Sub

    <Fact>
    Public Sub TheHeaderIsPrintedAboveThePrintAreaAndTheFooterBelowIt()
        Dim lZone As cPrintZone = NewZone(#3/2/2026#, #3/21/2026#, 1, 8)
        ' The page is first drawn with no header or footer text, as the baseline for the strips
        ' checked below.
        Dim lBare As Bitmap = CType(PreviewPages(lZone)(0).Image, Bitmap)
        lZone.Header.CenterText = "Project Alpha"
        lZone.Footer.RightText = "Zone One"

        Dim lPage As Bitmap = CType(PreviewPages(lZone)(0).Image, Bitmap)

        ' The preview page has 100 pixels per inch, the unit of the margins.
        Dim lTop As Integer = CInt(lZone.MarginTop)
        Dim lBottom As Integer = lPage.Height - CInt(lZone.MarginBottom)
        Assert.Equal(0, DarkPixels(lBare, 0, lTop - 1))
        Assert.Equal(0, DarkPixels(lBare, lBottom + 1, lPage.Height - 1))
        ' With text set, the 40-pixel (0.4 inch) strip just outside each margin must hold more
        ' than 20 dark pixels.
        Assert.True(DarkPixels(lPage, lTop - 40, lTop - 1) > 20)
        Assert.True(DarkPixels(lPage, lBottom + 1, lBottom + 40) > 20)
        ' The centred header sits about the middle of the print area, here the middle of the page.
        Dim lLeft As Integer = lPage.Width
        Dim lRight As Integer = 0
        For lY As Integer = Math.Max(0, lTop - 40) To lTop - 1
            For lX As Integer = 0 To lPage.Width - 1
                If lPage.GetPixel(lX, lY).GetBrightness() < 0.5 Then lLeft = Math.Min(lLeft, lX) : lRight = Math.Max(lRight, lX)
            Next
        Next
        Assert.InRange((lLeft + lRight) / 2, lPage.Width / 2 - 10, lPage.Width / 2 + 10)
    End Sub

    ''' <summary>
    ''' Counts pixels darker than half brightness in rows pFromY to pToY, clamped to the bitmap,
    ''' checking every second column. The count is a sample, compared against thresholds rather than
    ''' exact values.
    ''' </summary>
    Private Shared Function DarkPixels(ByVal pPage As Bitmap, ByVal pFromY As Integer, ByVal pToY As Integer) As Integer
        Dim lCount As Integer = 0
        For lY As Integer = Math.Max(0, pFromY) To Math.Min(pPage.Height - 1, pToY)
            For lX As Integer = 0 To pPage.Width - 1 Step 2
                If pPage.GetPixel(lX, lY).GetBrightness() < 0.5 Then lCount += 1
            Next
        Next
        Return lCount
    End Function

#End Region

#Region " Zones, zone files and dialogs "

    <Fact>
    Public Sub ANewZoneDrawnOnTheChartOpensItsDialogAndItsRightEdgeDraggedWidensIt()
        ' Controls are found by name anywhere in the chart window, including nested containers.
        Dim lPicture As Control = mChart.Controls.Find("pbxChart", True)(0)
        Dim lStrip As ToolStrip = CType(mChart.Controls.Find("tsPrintZones", True)(0), ToolStrip)

        ' New Print Zone, then a drag from (100,50) to (300,150) on the chart, draws a zone.
        ' Releasing the mouse selects the zone and opens its dialog on it.
        lStrip.Items("tsbPrintZoneNew").PerformClick()
        Mouse(lPicture, "OnMouseDown", New Point(100, 50))
        Mouse(lPicture, "OnMouseMove", New Point(300, 150))
        Mouse(lPicture, "OnMouseUp", New Point(300, 150))

        Dim lZone As cPrintZone = mChart.SelectedPrintZone
        Assert.Equal(1, mChart.PrintZones.Count)
        Assert.True(lZone.EndDay.DayDate > lZone.StartDay.DayDate)
        Assert.True(lZone.EndRow.ID > lZone.StartRow.ID)
        Dim lDialog As frmPrintZone = mChart.ofPrintZone
        Assert.True(lDialog.Visible)
        ' The dialog's printer, paper and zone name boxes show the new zone's values.
        Assert.Equal(lZone.PrinterName, ComboText(lDialog, "cboPrinter"))
        Assert.Equal(lZone.PageSize.PaperName, ComboText(lDialog, "cboPageSize"))
        Assert.Equal(lZone.Name, ComboText(lDialog, "cboZone"))

        ' The mouse over the right edge of the zone, then dragged to the right, widens the zone.
        Dim lEnd As Date = lZone.EndDay.DayDate
        ' The edge point is on the zone box's right side at half its height. The move before the
        ' press lets the chart see the pointer over the edge first, as with a real mouse. The
        ' 100-pixel drag right then moves the end day later, and the dialog's total-days box
        ' follows the zone's SpanDays.
        Dim lEdge As New Point(lZone.Box.Right, lZone.Box.Top + lZone.Box.Height \ 2)
        Mouse(lPicture, "OnMouseMove", lEdge)
        Mouse(lPicture, "OnMouseDown", lEdge)
        Mouse(lPicture, "OnMouseMove", New Point(lEdge.X + 100, lEdge.Y))
        Mouse(lPicture, "OnMouseUp", New Point(lEdge.X + 100, lEdge.Y))
        Assert.True(lZone.EndDay.DayDate > lEnd)
        Assert.Equal(CStr(lZone.SpanDays), CType(lDialog.Controls.Find("txtTotalDays", True)(0), TextBox).Text)
    End Sub

    <Fact>
    Public Sub TheChartDisplayMenuItemHidesAndShowsTheZones()
        NewZone(#3/2/2026#, #3/21/2026#, 1, 8)
        ' The Display > Print Zones menu item is read from the chart's private field by
        ' reflection.
        Dim lItem As ToolStripMenuItem = CType(GetType(frmChart).GetField("_mnuChartDisplayPrintZones", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(mChart), ToolStripMenuItem)
        Dim lHide As ToolStripButton = CType(CType(mChart.Controls.Find("tsPrintZones", True)(0), ToolStrip).Items("tsbPrintZoneHide"), ToolStripButton)
        mProject.PropertiesChart.DisplayPrintZones = True

        ' Each click flips DisplayPrintZones. The tool strip's Hide button is kept checked exactly
        ' when zones are hidden.
        lItem.PerformClick()
        Assert.False(mProject.PropertiesChart.DisplayPrintZones)
        Assert.True(lHide.Checked)

        lItem.PerformClick()
        Assert.True(mProject.PropertiesChart.DisplayPrintZones)
        Assert.False(lHide.Checked)
    End Sub

    <Fact>
    Public Sub AZoneFileBringsTheSavedHeaderMarginsAndScalesIntoAnotherZone()
        ' The saved zone has a locked scale of 1, a header, a footer code and a left margin of 75.
        ' The target covers 1 to 20 April on rows 3 to 10.
        Dim lSaved As cPrintZone = LargeZoneAtScaleOne()
        lSaved.Header.CenterText = "Schedule"
        lSaved.Footer.LeftText = "&d"
        lSaved.MarginLeft = 75
        Dim lStream As New MemoryStream
        Assert.True(lSaved.Save(New BinaryWriter(lStream)))
        Dim lTarget As cPrintZone = NewZone(#4/1/2026#, #4/20/2026#, 3, 10)

        ReadZoneInto(lTarget, lStream)

        ' The target takes the header, footer, margin and scale from the file, but keeps its own
        ' start day of 1 April.
        Assert.Equal("Schedule", lTarget.Header.CenterText)
        Assert.Equal("&d", lTarget.Footer.LeftText)
        Assert.Equal(75.0F, lTarget.MarginLeft)
        Assert.True(lTarget.ScaleLockDay)
        Assert.Equal(1.0F, lTarget.PrintScaleDay)
        Assert.Equal(#4/1/2026#, lTarget.StartDay.DayDate)
    End Sub

    <Fact>
    Public Sub TheBatchPrinterDialogGivesTheCheckedZonesTheChosenPaper()
        Dim lChecked As cPrintZone = NewZone(#3/2/2026#, #3/21/2026#, 1, 8)
        Dim lOther As cPrintZone = NewZone(#4/1/2026#, #4/20/2026#, 1, 8)
        Dim lOtherPaper As String = lOther.PageSize.PaperName
        Dim lDialog As New frmPrinterChangeBatchPrinter(mChart.PrintZones)
        lDialog.Show()
        Application.DoEvents()
        Dim lList As ListView = CType(lDialog.Controls.Find("lvwPrintzones", True)(0), ListView)
        Dim lPaper As ComboBox = CType(lDialog.Controls.Find("cboPageSize", True)(0), ComboBox)
        ' Only the zone whose list item text is its ID is checked.
        lList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = CStr(lChecked.ID)).Checked = True
        ' Index 0 or 1 is chosen, whichever is not already selected, so the paper picked always
        ' differs from the current selection.
        lPaper.SelectedIndex = If(lPaper.SelectedIndex = 0, 1, 0)
        Dim lChosen As String = CStr(lPaper.SelectedItem)

        CType(lDialog.Controls.Find("btnOK", True)(0), Button).PerformClick()

        ' After OK, only the checked zone has the new paper. Its page bound along the paper's
        ' width axis (height when landscape) is the paper width converted from hundredths to
        ' inches.
        Assert.Equal(lChosen, lChecked.PageSize.PaperName)
        Assert.Equal(lChecked.PageSize.Width / 100.0F, If(lChecked.Landscape, lChecked.PageBoundsHeightInches, lChecked.PageBoundsWidthInches), 2)
        Assert.Equal(lOtherPaper, lOther.PageSize.PaperName)
        ' The zone's scales follow its new paper.
        Assert.Equal(1, Layout(lChecked).PageCount)
        lDialog.Dispose()
    End Sub

    <Fact>
    Public Sub TheCalculatorCountsThePagesOfTheZoneAsItsLayoutDoes()
        Dim lZone As cPrintZone = LargeZoneAtScaleOne()
        ' The calculator takes its rows from the zone, but its day count must be typed in. 70
        ' matches the 70 days of LargeZoneAtScaleOne.
        Dim lCalculator As New frmPrintAreaCalculator(lZone)
        lCalculator.Show()
        Application.DoEvents()
        ' Its rows are the zone's display rows; the day count is typed in.
        CType(lCalculator.Controls.Find("txtDays", True)(0), TextBox).Text = "70"

        Dim lLayout As cDalreliaProject.PrintPageLayout = Layout(lZone)
        ' The calculator's pages across and down must equal the counts GetPrintPageLayout gives
        ' for the same zone.
        Assert.Equal(CStr(lLayout.PagesAcross), CType(lCalculator.Controls.Find("txtPagesAcross", True)(0), TextBox).Text)
        Assert.Equal(CStr(lLayout.PagesDown), CType(lCalculator.Controls.Find("txtPagesDown", True)(0), TextBox).Text)
        lCalculator.Dispose()
    End Sub

    ''' <summary>
    ''' Returns the text of the first ComboBox named pName anywhere in pForm.
    ''' </summary>
    Private Shared Function ComboText(ByVal pForm As Form, ByVal pName As String) As String
        Return CType(pForm.Controls.Find(pName, True)(0), ComboBox).Text
    End Function

    ''' <summary>
    ''' Calls the protected mouse handler named by pEvent through reflection, with a left-button,
    ''' single-click event at pAt. DoEvents then lets the repaints and messages it causes run before
    ''' the next step.
    ''' </summary>
    Private Shared Sub Mouse(ByVal pControl As Control, ByVal pEvent As String, ByVal pAt As Point)
        Dim lMethod As MethodInfo = GetType(Control).GetMethod(pEvent, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {GetType(MouseEventArgs)}, Nothing)
        lMethod.Invoke(pControl, New Object() {New MouseEventArgs(MouseButtons.Left, 1, pAt.X, pAt.Y, 0)})
        Application.DoEvents()
    End Sub

#End Region

#Region " Moved, reloaded and landscape zones "

    <Fact>
    Public Sub AZoneDraggedByItsBodyKeepsItsNewDaysAndRows()
        Dim lPicture As Control = mChart.Controls.Find("pbxChart", True)(0)
        CType(mChart.Controls.Find("tsPrintZones", True)(0), ToolStrip).Items("tsbPrintZoneNew").PerformClick()
        Mouse(lPicture, "OnMouseDown", New Point(100, 50))
        Mouse(lPicture, "OnMouseMove", New Point(300, 150))
        Mouse(lPicture, "OnMouseUp", New Point(300, 150))
        ' The drag that made the zone also opens the dialog whose start-day box is checked at the
        ' end of this test.
        Dim lZone As cPrintZone = mChart.SelectedPrintZone
        Dim lStart As Date = lZone.StartDay.DayDate
        Dim lSpan As Integer = lZone.SpanDays
        Dim lRow As cChartRow = mProject.ChartRows.NextRow(lZone.StartRow)

        ' From the middle of the zone's second day (its very middle is a handle), five days right and
        ' one row down.
        Dim lFrom As New Point(lZone.Box.Left + CInt(1.5 * mProject.mDayWidthPixels), lZone.Box.Top + lZone.Box.Height \ 3)
        Dim lTo As New Point(lFrom.X + CInt(5 * mProject.mDayWidthPixels), lFrom.Y + lRow.DisplayRowBottom - lZone.StartRow.DisplayRowBottom)
        Mouse(lPicture, "OnMouseMove", lFrom)
        Mouse(lPicture, "OnMouseDown", lFrom)
        Mouse(lPicture, "OnMouseMove", lTo)
        Mouse(lPicture, "OnMouseUp", lTo)

        ' Moving the zone shifts it by five days, keeps its span, moves it down to the next row,
        ' and shows the new start day in the dialog as MM/dd/yy.
        Assert.Equal(lStart.AddDays(5), lZone.StartDay.DayDate)
        Assert.Equal(lSpan, lZone.SpanDays)
        Assert.Same(lRow, lZone.StartRow)
        Assert.Equal(Format(lZone.StartDay.DayDate, "MM/dd/yy"), CType(mChart.ofPrintZone.Controls.Find("txtStartDay", True)(0), TextBox).Text)
    End Sub

    <Fact>
    Public Sub AZoneDraggedByItsCenterHandleMovesAsByItsBody()
        Dim lPicture As Control = mChart.Controls.Find("pbxChart", True)(0)
        CType(mChart.Controls.Find("tsPrintZones", True)(0), ToolStrip).Items("tsbPrintZoneNew").PerformClick()
        ' This zone is drawn lower on the chart, at 250 to 350 pixels down, than the other drag
        ' tests use.
        Mouse(lPicture, "OnMouseDown", New Point(100, 250))
        Mouse(lPicture, "OnMouseMove", New Point(300, 350))
        Mouse(lPicture, "OnMouseUp", New Point(300, 350))
        Dim lZone As cPrintZone = mChart.SelectedPrintZone
        Dim lStart As Date = lZone.StartDay.DayDate
        Dim lSpan As Integer = lZone.SpanDays

        ' The move cursor shows over the handle in the middle (off a day line); five days right
        ' from there.
        Dim lFrom As New Point(lZone.Box.Left + lZone.Box.Width \ 2 + 2, lZone.Box.Top + lZone.Box.Height \ 2)
        Dim lTo As New Point(lFrom.X + CInt(5 * mProject.mDayWidthPixels), lFrom.Y)
        Assert.Equal(Cursors.SizeAll, lZone.Over(lFrom.X, lFrom.Y))
        Mouse(lPicture, "OnMouseMove", lFrom)
        Mouse(lPicture, "OnMouseDown", lFrom)
        Mouse(lPicture, "OnMouseMove", lTo)
        Mouse(lPicture, "OnMouseUp", lTo)

        Assert.Equal(lStart.AddDays(5), lZone.StartDay.DayDate)
        Assert.Equal(lSpan, lZone.SpanDays)
    End Sub

    <Fact>
    Public Sub AZoneFileLoadedBackGivesTheZoneItsSavedRowsAndRowScale()
        ' Seven rows give a row scale at which the rows that fit come to a hair under seven.
        Dim lZone As cPrintZone = NewZone(#3/2/2026#, #3/21/2026#, 1, 7)
        Dim lEnd As cChartRow = lZone.EndRow
        Dim lScale As Single = lZone.PrintScaleRow
        Dim lStream As New MemoryStream
        Assert.True(lZone.Save(New BinaryWriter(lStream)))
        ' The rows are changed to 1 to 12 after saving, so the assertions show that loading brings
        ' back the saved end row and row scale.
        lZone.SetSpanRows(1, 12)

        ReadZoneInto(lZone, lStream)

        Assert.Same(lEnd, lZone.EndRow)
        Assert.Equal(lScale, lZone.PrintScaleRow)
    End Sub

    <Fact>
    Public Sub ALandscapeZoneIsPreviewedAndPrintedOnTheSameTurnedPages()
        Dim lZone As cPrintZone = NewZone(#3/2/2026#, #3/21/2026#, 1, 8)
        ' Orientation 1 is the landscape used here. ResetPrintPageArea recomputes the page area
        ' for it, and the expected page is the paper with width and height swapped.
        lZone.PageOrientation = 1
        lZone.ResetPrintPageArea()
        Dim lTurned As New Size(lZone.PageSize.Height, lZone.PageSize.Width)
        Dim lDrawnOn As New List(Of Size)
        ' The handler records the page bounds of every page drawn, both in the preview and in the
        ' print to file. That is why twice the preview's page count is expected.
        AddHandler lZone.PrintProject.PrintPage, Sub(s As Object, e As PrintPageEventArgs) lDrawnOn.Add(e.PageBounds.Size)
        Dim lFile As String = Path.Combine(Path.GetTempPath(), "PrintingTests_" & Guid.NewGuid().ToString("N") & ".prn")

        Dim lPages As PreviewPageInfo() = PreviewPages(lZone)
        lZone.PrintToFile = True
        lZone.PrintToFileName = lFile
        lZone.Print()

        Dim lText As String = File.ReadAllText(lFile)
        File.Delete(lFile)
        Assert.All(lPages, Sub(p) Assert.Equal(lTurned, p.PhysicalSize))
        Assert.Equal(2 * lPages.Length, lDrawnOn.Count)
        Assert.All(lDrawnOn, Sub(d) Assert.Equal(lTurned, d))
        Assert.Contains("%%Pages: " & lPages.Length, lText)
        ' The PostScript bounding box is in points, 72 per inch, from bounds in hundredths of an
        ' inch with integer division. For example, 1100 by 850 becomes 792 by 612.
        Assert.Contains(String.Format("%%PageBoundingBox: 0 0 {0} {1}", lTurned.Width * 72 \ 100, lTurned.Height * 72 \ 100), lText)
    End Sub

    ''' <summary>
    ''' A zone given a standard paper (a Kind other than Custom) in its dialog, then New Print Zone again:
    ''' the dialog loads the new zone, which copies that paper, without an error box.
    ''' </summary>
    <Fact>
    Public Sub NewPrintZoneAfterAStandardPaperWasPickedShowsNoError()
        Dim lPicture As Control = mChart.Controls.Find("pbxChart", True)(0)
        Dim lNew As ToolStripItem = CType(mChart.Controls.Find("tsPrintZones", True)(0), ToolStrip).Items("tsbPrintZoneNew")
        lNew.PerformClick()
        Mouse(lPicture, "OnMouseDown", New Point(100, 50))
        Mouse(lPicture, "OnMouseMove", New Point(300, 150))
        Mouse(lPicture, "OnMouseUp", New Point(300, 150))
        ' Takes the first paper the zone's printer offers whose Kind is not Custom, and picks it
        ' in the dialog's paper box.
        Dim lPaper As String = mChart.SelectedPrintZone.PageDefaults.PrinterSettings.PaperSizes.Cast(Of PaperSize)().First(Function(p) p.Kind <> PaperKind.Custom).PaperName
        CType(mChart.ofPrintZone.Controls.Find("cboPageSize", True)(0), ComboBox).SelectedItem = lPaper
        Assert.Equal(lPaper, mChart.SelectedPrintZone.PageSize.PaperName)

        ' AnsweringMessageBoxes collects the text of any message box shown while New Print Zone
        ' runs again. An empty list means no error box appeared.
        Dim lMessages As List(Of String) = AnsweringMessageBoxes(Sub() lNew.PerformClick())

        Assert.Empty(lMessages)
        ' The new zone copies the previous zone's paper, and the dialog, now showing it, lists the
        ' same paper.
        Assert.Equal(lPaper, mChart.SelectedPrintZone.PageSize.PaperName)
        Assert.Equal(lPaper, ComboText(mChart.ofPrintZone, "cboPageSize"))
    End Sub

#End Region

    <Fact>
    Public Sub TheBatchPrinterDialogOffersTheCustomPapersOfEveryZone()
        Dim lFirst As cPrintZone = NewZone(#3/2/2026#, #3/21/2026#, 1, 8)
        Dim lSecond As cPrintZone = NewZone(#4/1/2026#, #4/20/2026#, 1, 8)
        ' Custom sizes are in hundredths of an inch, so 500 by 700 is 5 by 7 inches. Each zone
        ' holds one size the other lacks, so the combo must gather papers from both zones.
        lFirst.CustomPageSizes.Add("Custom: 5.00 x 7.00", New PaperSize("Custom: 5.00 x 7.00", 500, 700))
        lSecond.CustomPageSizes.Add("Custom: 9.00 x 12.00", New PaperSize("Custom: 9.00 x 12.00", 900, 1200))
        Dim lDialog As New frmPrinterChangeBatchPrinter(mChart.PrintZones)
        lDialog.Show()
        Application.DoEvents()

        Dim lPapers As ComboBox = CType(lDialog.Controls.Find("cboPageSize", True)(0), ComboBox)
        Assert.Contains("Custom: 5.00 x 7.00", lPapers.Items.Cast(Of String)())
        Assert.Contains("Custom: 9.00 x 12.00", lPapers.Items.Cast(Of String)())
        lDialog.Dispose()
    End Sub

    <Fact>
    Public Sub CreateCustomAfterAnEscapedPageSizeStartsEditingAgain()
        Dim lPicture As Control = mChart.Controls.Find("pbxChart", True)(0)
        CType(mChart.Controls.Find("tsPrintZones", True)(0), ToolStrip).Items("tsbPrintZoneNew").PerformClick()
        Mouse(lPicture, "OnMouseDown", New Point(100, 50))
        Mouse(lPicture, "OnMouseMove", New Point(300, 150))
        Mouse(lPicture, "OnMouseUp", New Point(300, 150))
        Dim lZone As cPrintZone = mChart.SelectedPrintZone
        Dim lPaper As String = lZone.PageSize.PaperName
        Dim lDialog As frmPrintZone = mChart.ofPrintZone
        Dim lCreate As Button = CType(lDialog.Controls.Find("btnCreateNewSize", True)(0), Button)
        Dim lHeight As TextBox = CType(lDialog.Controls.Find("txtPageHeight", True)(0), TextBox)

        ' Create, then Escape in the height box, then Create again. The second Create must switch
        ' back to editing: the button reads "Accept" and the height box is enabled. The zone's
        ' paper stays the one it had.
        lCreate.PerformClick()
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lHeight, New Object() {New KeyEventArgs(Keys.Escape)})
        lCreate.PerformClick()

        Assert.Equal("Accept", lCreate.Text)
        Assert.True(lHeight.Enabled)
        Assert.Equal(lPaper, lZone.PageSize.PaperName)
    End Sub

    <Fact>
    Public Sub OnASequentialCalendarAProjectDayTypedAsTheStartDayMovesTheZone()
        Dim lPicture As Control = mChart.Controls.Find("pbxChart", True)(0)
        CType(mChart.Controls.Find("tsPrintZones", True)(0), ToolStrip).Items("tsbPrintZoneNew").PerformClick()
        Mouse(lPicture, "OnMouseDown", New Point(100, 50))
        Mouse(lPicture, "OnMouseMove", New Point(300, 150))
        Mouse(lPicture, "OnMouseUp", New Point(300, 150))
        Dim lZone As cPrintZone = mChart.SelectedPrintZone
        ' The target day is two days before the zone's start. On a sequential calendar the box
        ' takes that day's project day number instead of a date.
        Dim lDay As cCalendarDay = mProject.ProjSpan.Day(lZone.StartDay.DayDate.AddDays(-2))
        mChart.mSelectedCalendar.CalendarSequential = True
        Dim lDialog As frmPrintZone = mChart.ofPrintZone
        CType(lDialog.Controls.Find("txtStartDay", True)(0), TextBox).Text = CStr(lDay.DayOfProject)

        ' The private Validated handler is called directly by reflection, as when focus leaves the
        ' box. The zone then starts on that day, and the box still shows the number.
        GetType(frmPrintZone).GetMethod("txtStartDay_Validated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lDialog, New Object() {Nothing, EventArgs.Empty})

        Assert.Same(lDay, lZone.StartDay)
        Assert.Equal(CStr(lDay.DayOfProject), CType(lDialog.Controls.Find("txtStartDay", True)(0), TextBox).Text)
    End Sub

    ''' <summary>
    ''' A length given in pixels is kept in inches at the pixels per inch it was made with: 96 per
    ''' inch unless another is given.
    ''' </summary>
    <Fact>
    Public Sub ALengthInPixelsIsConvertedAtThePixelsPerInchItWasMadeWith()
        ' 192 pixels at the default 96 per inch is 2 inches, and converting back gives 192 pixels.
        Dim lScreen As New cDimensionLinear(192.0, DalreliaGeneral.eUnitsLinear.pixels)
        Assert.Equal(2.0, lScreen(DalreliaGeneral.eUnitsLinear.inches))
        Assert.Equal(192.0, lScreen(DalreliaGeneral.eUnitsLinear.pixels))

        ' 300 pixels at 150 per inch is 2 inches, which is 50.8 mm at 25.4 mm per inch. Asking for
        ' pixels returns the original 300.
        Dim lPage As New cDimensionLinear(300.0F, DalreliaGeneral.eUnitsLinear.pixels, 150)
        Assert.Equal(2.0F, lPage.ValueSingle(DalreliaGeneral.eUnitsLinear.inches))
        Assert.Equal(50.8F, lPage.ValueSingle(DalreliaGeneral.eUnitsLinear.mm), 4)
        Assert.Equal(300, lPage.ValueInteger(DalreliaGeneral.eUnitsLinear.pixels))
    End Sub

End Class
