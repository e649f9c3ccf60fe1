Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports Dalrelia.DalreliaGeneral

Partial Public Class frmChart
    Inherits System.Windows.Forms.Form

#Region " Construction and Load "

    ''' <summary>
    ''' Builds the chart window for one project. The project's collections are bound here, so every
    ''' handler can use mProject, mTasks, mBands, mChartRows and the other chart fields from the
    ''' start. The project is told that this form is its chart.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mID = pProject.ID
        ID = pProject.ID

        ' The zoom starts at 100%, so no divide by zero happens before Load restores the user's
        ' zoom.
        mZoomScale = 1
        mYscale = 1

        mUndoList = New cUndoList
        mUndoMoveID = 0
        TaskHoverWindow = New frmTaskHover

        ' The fence is drawn dashed in black over the chart.
        mFencePen = New Pen(Color.Black, 1)
        mFencePen.DashStyle = DashStyle.Dash

        BindProject(pProject)

    End Sub

    ''' <summary>
    ''' Points the chart at the project's own collections (no copies). Selection collections are
    ''' new and empty, and no view is saved yet (view number -1).
    ''' </summary>
    Private Sub BindProject(ByVal pProject As cDalreliaProject)

        mProject = pProject
        mProject.ofChart = Me

        mTasks = mProject.Tasks
        mLinks = mProject.Relationships
        mBands = mProject.Bands
        mChartRows = mProject.ChartRows
        mDisplayedRows = mProject.ChartRows
        mImages = mProject.Images
        mMarkerLines = mProject.MarkerLines
        mChartTextBoxes = mProject.ChartTextBoxes
        mPrintZones = mProject.PrintZones
        mProperties = mProject.Properties

        mSavedViews = New colChartViews(mProject)
        mCurrentViewNo = -1

        mSelectedTasks = New colTasks(mProject)
        mSelectedLinks = New colRelationships(mProject)
        mSelectedBands = New colBands(mProject)
        mSelectedTextBoxes = New colTextBoxes(mProject)

        mSelectedTask = Nothing
        mSelectedLink = Nothing
        mSelectedBand = Nothing
        mSelectedTextBox = Nothing
        mSelectedMarkerLine = Nothing
        mSelectedPrintZone = Nothing
        mSelectedImage = Nothing
        mActiveBand = Nothing

        ' Rows, marker lines and print zones made before this chart existed hold no chart yet.
        If Not mChartRows Is Nothing Then mChartRows.ResetChartAfterLoad(Me)
        If Not mMarkerLines Is Nothing Then mMarkerLines.SetChart(Me)
        If Not mPrintZones Is Nothing Then mPrintZones.SetChart(Me)

    End Sub

    ''' <summary>
    ''' Load restores what the chart saved: the user's chart settings, the zoom, the toolbar layout
    ''' and the window position. A project that was never saved takes the user's default display
    ''' settings, an opened project keeps its own. The project then becomes the active one.
    ''' </summary>
    Private Sub frmChart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim g As Graphics = Me.CreateGraphics()
        mXPixelsPerInch = g.DpiX
        mYPixelsPerInch = g.DpiY
        g.Dispose()

        mProject.SetChartName()

        Calendar(mProject.ProjSpan)

        LoadUserChartSavedSettings(mProject.mOpenedFileName = "")

        ' The user's last zoom is used when it lies in the range the zoom buttons allow.
        If My.Settings.ChartZoomScale >= 0.05 And My.Settings.ChartZoomScale <= 5 Then
            mZoomScale = My.Settings.ChartZoomScale
        End If
        tsbZoomScale.Text = Format(mZoomScale * 100, "00.0") & "%"

        UpdateChartPens()

        ' The resource pane is open only while the resource graph or summary is displayed.
        If mProject.mDisplayResourceSummary Then
            ViewResourceSummary(True)
        Else
            ViewResourceGraph(mProject.mDisplayResourceGraph)
        End If

        ' Toolbars: the layout saved on closing comes back first. A layout stored with the project
        ' replaces it.
        Try
            Windows.Forms.ToolStripManager.LoadSettings(Me, "DalreliaChartToolStrip01")
        Catch ex As Exception
            Debug.Print("frmChart:Load ToolStrip Settings - {0}", ex.Message)
        End Try
        With mProject.PropertiesChart.PropertiesToolBars.ToolBars
            If .Count > 0 Then .RestoreToolStripLayouts(Me, tscChart)
        End With

        ' A project without bands (a new one) gets its first band on the first row, at the
        ' project start.
        If mBands.Count = 0 Then CreateBandOnRow(1)

        LoadBandsForActiveBandCombo(mBands)
        LoadPropertiesCollectionToTSB(mProject.DefaultTaskProperties)
        If mBands.Count > 0 Then UpdateActiveBand(mBands.FirstBand)
        SetBandCheckOutCheckInButtons()
        UpdateRowPens()

        ChangeRowsHeight()
        setTrackBarRowHeight(CInt(mProject.mRowHeightPixels))

        ' The autosave interval is in minutes; the timer counts milliseconds.
        tmrAutoSave.Interval = My.Settings.DalreliaProjectAutoSaveIntervalMinutes * 60 * 1000
        If My.Settings.DalreliaProjectAutoSaveEnabled Then
            tmrAutoSave.Start()
        Else
            tmrAutoSave.Stop()
        End If

        ' Window position as the chart stored it on closing.
        If mProject.ChartMaximized Then
            Me.WindowState = FormWindowState.Maximized
        ElseIf mProject.ChartSize.Width > 0 And mProject.ChartSize.Height > 0 Then
            Me.Location = mProject.ChartLocation
            Me.Size = mProject.ChartSize
        End If

        bFormLoaded = True

        MainModule.ofMain.SetActiveProject(mProject)

        UpdateToolBars()
        ' The near-critical box must hold a number: its Validating refuses any other text, which
        ' would refuse closing the chart.
        txtDisplayNearCritical.Text = mDisplayNearCritical.ToString

    End Sub

    ''' <summary>
    ''' Moves this chart onto another project (the copy loaded for band check-out or check-in).
    ''' Selections and views are cleared, the project becomes the active one, and the chart is
    ''' redrawn from the new project's collections.
    ''' </summary>
    Public Sub ChangeProject(ByVal pProject As cDalreliaProject)
        If pProject Is Nothing Then Exit Sub

        ResetSelections()
        BindProject(pProject)
        mProject.SetSharedMemoryForProjectChange()
        Calendar(mProject.ProjSpan)
        UpdateChartPens()
        mProject.SetChartName()

        LoadBandsForActiveBandCombo(mBands)
        LoadPropertiesCollectionToTSB(mProject.DefaultTaskProperties)
        If Not mBands Is Nothing Then
            If mBands.Count > 0 Then UpdateActiveBand(mBands.FirstBand)
        End If
        SetBandCheckOutCheckInButtons()
        UpdateRowPens()

        MainModule.ofMain.SetActiveProject(mProject)

        UpdateToolBars()
        RedrawChart()
    End Sub

    ''' <summary>
    ''' Pens of bands, links, chart lines and calendar day lines for the screen: the same steps that
    ''' put the screen back after printing.
    ''' </summary>
    Private Sub UpdateChartPens()
        mBands.UpdatePens()
        mLinks.UpdatePens(mZoomScale)
        mProject.PropertiesChart.UpdatePens()
        mProjSpan.UpdateDisplayDayLines(mProject.PropertiesChart)
    End Sub

#End Region

#Region " Chart Properties used by other classes "

    Public ReadOnly Property Project() As cDalreliaProject
        Get
            Return mProject
        End Get
    End Property

    Public ReadOnly Property Bands() As colBands
        Get
            Return mBands
        End Get
    End Property

    Public ReadOnly Property ChartRows() As colChartRows
        Get
            Return mChartRows
        End Get
    End Property

    ''' <summary>
    ''' The chart's own copy of the project's stripe setting; the row background paint reads the
    ''' project setting.
    ''' </summary>
    Public Property ChartShowRowBackgroundStripes() As Boolean
        Get
            Return mChartShowRowBackgroundStripes
        End Get
        Set(ByVal value As Boolean)
            mChartShowRowBackgroundStripes = value
        End Set
    End Property

    ''' <summary>
    ''' Height of the resource pane in inches, as it was last painted.
    ''' </summary>
    Public ReadOnly Property ResourceGraphHeightInches() As Single
        Get
            Return mResourceGraphHeightInches
        End Get
    End Property

#End Region

#Region " Chart Painting "

    ''' <summary>
    ''' Paints the chart in unzoomed units under a zoom transform: row backgrounds first (this also
    ''' lays out the display rows), then the calendar lines, the rows with their bands and
    ''' activities, hidden band outlines, links, marker lines, notes, images, print zones, the
    ''' fence and the row labels. X runs from the chart start day and Y from the chart start row.
    ''' </summary>
    Private Sub pbxChart_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxChart.Paint

        If Not bFormLoaded Then Exit Sub
        If MainModule.sPrinting Then Exit Sub
        If mProject Is Nothing Then Exit Sub
        If mProjSpan Is Nothing Then Exit Sub
        If mChartRows Is Nothing Then Exit Sub
        If mChartRows.Count = 0 Then Exit Sub
        If mProject.mChartStartDay Is Nothing Then Exit Sub

        Dim gChart As Graphics = e.Graphics
        Dim lActiveBandID As Long = 0
        Dim lLinkDisplayState As Integer

        If Not mActiveBand Is Nothing Then lActiveBandID = mActiveBand.ID

        With mProject
            If .mChartStartRow Is Nothing Then .mChartStartRow = mChartRows.FirstRow
            If .mChartEndDay Is Nothing Then .mChartEndDay = mProjSpan.Lastday

            .mChartBoundsPixels = pbxChart.ClientRectangle
            .mChartZoomWidth = .mChartBoundsPixels.Width / mZoomScale
            .mChartZoomHeight = .mChartBoundsPixels.Height / mZoomScale
            .mChartStartXOffset = .mChartStartDay.XStartPixels
            ' Row tops are numbered over all display rows, so the start row's top is taken off to
            ' put it at the top of the picture.
            .mChartStartYoffset = -.mChartStartRow.DisplayRowTop

            gChart.ScaleTransform(mZoomScale, mZoomScale)

            mChartRows.DrawBackground(gChart, .mScaleX, mYscale, 0, .mChartStartYoffset, CInt(.mChartStartRow.ID), .mChartZoomHeight, mRowLightBrush, mRowDarkBrush)
            ' The pass above numbers the rows again. When the start row's top moved (rows shown
            ' or hidden above it), the background is painted once more at the new offset.
            If .mChartStartYoffset <> -.mChartStartRow.DisplayRowTop Then
                gChart.Clear(pbxChart.BackColor)
                .mChartStartYoffset = -.mChartStartRow.DisplayRowTop
                mChartRows.DrawBackground(gChart, .mScaleX, mYscale, 0, .mChartStartYoffset, CInt(.mChartStartRow.ID), .mChartZoomHeight, mRowLightBrush, mRowDarkBrush)
            End If

            mProjSpan.DrawChartDayLines(.mDisplayedCalendarZID, gChart, mProject, .mChartBoundsPixels, .mScaleX, mYscale, .mChartStartDay, .mChartEndDay, .mChartStartYoffset, .mDisplayedCalendarZID, mZoomScale)
            If .mDrawChartAccountingValues Then
                mProjSpan.DrawChartAccountingLines(.mDisplayedCalendarZID, gChart, mProject, .mChartBoundsPixels, .mScaleX, mYscale, .mChartStartDay, .mChartEndDay, .mChartStartYoffset, mZoomScale)
            End If

            mChartRows.Draw(gChart, mProjSpan, .mScaleX, mYscale, 0, .mChartStartYoffset, .mChartZoomWidth, .mChartZoomHeight, lActiveBandID)

            If Not mBands Is Nothing Then
                mBands.DrawBandRect(gChart, .mScaleX, mYscale, 0, .mChartStartYoffset, .mChartStartXOffset, .mChartZoomWidth, .mChartBoundsPixels, .mChartStartDay.XStartPixels, .PropertiesChart.DisplayBandLineToParent, .PropertiesChart.DisplayBandAuthorizedUsers, lActiveBandID)
            End If

            ' The link buttons decide which links are drawn: all, those inside the selected band,
            ' or those leaving it.
            If DrawLinks() Then
                If tsbDisplayLinksInBand.Checked Then
                    lLinkDisplayState = DalreliaGeneral.eDisplay.ThisBandStrictlyObserved
                ElseIf tsbDisplayLinksExitingBand.Checked Then
                    lLinkDisplayState = DalreliaGeneral.eDisplay.PredAndSuccInSameRowIsDark
                Else
                    lLinkDisplayState = DalreliaGeneral.eDisplay.All
                End If
                If Not mSelectedBand Is Nothing Then lActiveBandID = mSelectedBand.ID
                mLinks.Draw(gChart, mProjSpan, .mScaleX, mYscale, .mChartStartXOffset, .mChartStartYoffset, CInt(mProperties.TaskLineEndRadiusPixels), lLinkDisplayState, lActiveBandID)
            End If

            If Not mMarkerLines Is Nothing Then
                mMarkerLines.Draw(gChart, .mScaleX, mYscale, CInt(.mChartStartYoffset), .mChartStartDay, .mChartEndDay, .mChartZoomWidth, .mChartZoomHeight, .mChartBoundsPixels)
            End If
            If Not mChartTextBoxes Is Nothing Then
                mChartTextBoxes.Draw(mProperties, gChart, .mScaleX, mYscale, CInt(.mChartStartYoffset), Not .Properties.ChartShowNotes, CInt(.mChartStartXOffset), .mChartZoomWidth, .mChartBoundsPixels, .mChartStartDay.XStartPixels)
            End If
            If Not mImages Is Nothing Then
                mImages.Draw(mProperties, gChart, .mScaleX, mYscale, CInt(.mChartStartYoffset), False, CInt(.mChartStartXOffset), .mChartZoomWidth, .mChartBoundsPixels, .mChartStartDay.XStartPixels)
            End If
            If Not mPrintZones Is Nothing Then
                If .PropertiesChart.DisplayPrintZones Then mPrintZones.Display(gChart, .mChartStartDay, .mChartStartRow)
            End If
            If Not mFenceBox Is Nothing Then mFenceBox.Draw(gChart, mFencePen)

            mChartRows.DrawChartRowLabels(gChart, .mChartStartYoffset)
        End With

        bChartLoaded = True

    End Sub

    ''' <summary>
    ''' The resource pane shares the chart's day positions and X zoom. It shows the resource graph
    ''' or the resource summary, for the selected band when resources are displayed by band.
    ''' </summary>
    Private Sub pbxResources_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxResources.Paint

        If Not bFormLoaded Then Exit Sub
        If MainModule.sPrinting Then Exit Sub
        If mProject Is Nothing Then Exit Sub
        If mProject.mChartStartDay Is Nothing Then Exit Sub

        mResourceGraphHeightInches = pbxResources.Height / MainModule.sPixelsYPerInch

        If Not (mProject.mDisplayResourceGraph Or mProject.mDisplayResourceSummary) Then Exit Sub

        Dim gResources As Graphics = e.Graphics
        Dim lBand As cBand = Nothing
        Dim lWidth As Integer = CInt(pbxResources.Width / mZoomScale)

        If mProject.mDisplayResourcesByBand Then lBand = mSelectedBand

        gResources.ScaleTransform(mZoomScale, 1)
        With mProject
            mProjSpan.DrawResourceDayLines(mProject, .mDisplayedCalendarZID, gResources, pbxResources.ClientRectangle, .mScaleX, mYscale, .mChartStartDay, .mChartEndDay, 0)
            If .mDisplayResourceGraph Then
                .Resources.Draw(gResources, lWidth, pbxResources.Height, .mScaleX, mYscale, .mChartStartDay, 0, lBand)
            Else
                .Resources.DrawSummary(gResources, lWidth, pbxResources.Height, .mScaleX, mYscale, .mChartStartDay, 0, lBand)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Repaints the chart and the resource pane after the scroll bars are set to the start row
    ''' and day that the next paint shows.
    ''' </summary>
    Public Sub pbxChartRefresh()
        If Not bFormLoaded Then Exit Sub
        If mProject Is Nothing Then Exit Sub
        ChartVerticalScroll()
        pbxChart.Refresh()
        If Not spcChartResources.Panel2Collapsed Then pbxResources.Refresh()
    End Sub

    Public Sub pbxCalendarRefresh()
        If Not bFormLoaded Then Exit Sub
        pbxCalendar.Refresh()
    End Sub

    ''' <summary>
    ''' Callers refresh the chart window to repaint its chart. Mono's Refresh repaints only the
    ''' window's direct children, not the calendar strip and chart inside their panels.
    ''' </summary>
    Public Overrides Sub Refresh()
        MyBase.Refresh()
        pbxCalendarRefresh()
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Day positions are rebuilt for the displayed calendar before the calendar strip and the
    ''' chart repaint, as after a change of hidden days, day width or span.
    ''' </summary>
    Public Sub RedrawChart()
        If mProject Is Nothing Then Exit Sub
        If Not mProjSpan Is Nothing Then
            mProjSpan.UpdateCalendarCoordinates(mProject, mProject.mDisplayedCalendarZID)
        End If
        pbxCalendarRefresh()
        pbxChartRefresh()
    End Sub

    ''' <summary>
    ''' Row stripe pens and brushes follow the chart colours; the band line brush is handed to the
    ''' rows.
    ''' </summary>
    Public Sub UpdateRowPens()
        With mProject.PropertiesChart
            mRowDarkPen = New Pen(.RowStripeDarkColor)
            mRowLightPen = New Pen(.RowStripeLightColor)
            mRowDarkBrush = New SolidBrush(.RowStripeDarkColor)
            mRowLightBrush = New SolidBrush(.RowStripeLightColor)
            mBandLineBrush = New SolidBrush(.BandLineBackgroundColor)
        End With
        mChartShowRowBackgroundStripes = mProject.PropertiesChart.ChartRowBackGroundStrips
        If Not mChartRows Is Nothing Then mChartRows.BandLineBrushUpdate(mBandLineBrush)
    End Sub

    ''' <summary>
    ''' The open print zone window shows the selected zone again after the calendar changed.
    ''' </summary>
    Public Sub PrintZoneUpdateDisplay()
        If Not mSelectedPrintZone Is Nothing Then
            If Not ofPrintZone Is Nothing Then
                If ofPrintZone.Visible Then ofPrintZone.DisplayPrintZone(mSelectedPrintZone)
            End If
        End If
        pbxChartRefresh()
    End Sub

#End Region

End Class
