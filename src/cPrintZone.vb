' Marks out a rectangle of calendar days and chart rows on the chart as a print zone, holds the
' printer, paper and margin settings for it, and prints or previews it through a PrintDocument.
' The constructors, Load with ResetCollectionsAfterLoad, and SetChart bind the zone to a project,
' chart form and row collection. Over sets the mouse-over flags that Move, MovePrintZone and
' PrintZoneCursor then read to resize or shift the box. The span routines turn the box into start
' and end days and rows and derive the day and row print scales that fit that span into the print
' bounds. BeginPrint saves the project's shared display values, PrintPage draws each page on a
' bitmap through the project's PrintProjectPage, and EndPrint puts those values back. Save and
' Load must write and read the fields in exactly the same order.
Option Explicit On
Option Strict On

Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D

<System.Serializable()> Partial Public Class cPrintZone
    ''' <summary>
    ''' Zone number used in the default name, e.g. 4 gives "PrintZone#004", and in the "Zone-4"
    ''' labels drawn by Display.
    ''' </summary>
    Private mID As Long
    Private mName As String
    Private mClonedFromID As Long
    ''' <summary>
    ''' Zone rectangle in chart pixels; Display and SnapZoneToDaySpan measure its X from the chart
    ''' start day's XStartPixels, so it moves with the chart's scroll position.
    ''' </summary>
    Private mPrintBox As Rectangle
    Private mPrintBatch As Boolean
    Private mPrintToFile As Boolean
    Private mPrintToFileName As String

    ''' <summary>
    ''' Hit-test flags for the last mouse position, written by Over and its helpers and read by
    ''' Move, MovePrintZone and PrintZoneCursor; Over must run on a position before Move acts on it.
    ''' </summary>
    <NonSerialized()> Private mMouseOverPrintZoneEdge As Boolean
    <NonSerialized()> Private mMouseOverPrintZone As Boolean
    <NonSerialized()> Private mMouseOverLeft As Boolean
    <NonSerialized()> Private mMouseOverRight As Boolean
    <NonSerialized()> Private mMouseOverTop As Boolean
    <NonSerialized()> Private mMouseOverBottom As Boolean
    <NonSerialized()> Private mMouseOverCenter As Boolean
    ''' <summary>
    ''' Pixels on each side of an edge that count as over it; the tests are strict, so with 5 and a
    ''' left edge at x 100 the mouse counts from x 96 to x 104.
    ''' </summary>
    Private mMouseOverTolerance As Integer

    ''' <summary>
    ''' Row and day objects are the working references; the NonSerialized ID and date fields beside
    ''' them are what Save and Load carry, and ResetCollectionsAfterLoad turns them back into
    ''' objects.
    ''' </summary>
    Private mStartRow As cChartRow
    <NonSerialized()> Private mStartRowID As Long
    Private mCenterRow As cChartRow
    <NonSerialized()> Private mCenterRowID As Long
    Private mEndRow As cChartRow
    <NonSerialized()> Private mEndRowID As Long
    ''' <summary>
    ''' ChartRowNumber of the start and end rows, kept in step by the StartRow and EndRow setters,
    ''' so ReSetMinMaxRows can find the rows again after rows are deleted or reloaded.
    ''' </summary>
    Private mStartRowNumber As Long
    Private mEndRowNumber As Long
    Private mStartDay As cCalendarDay
    <NonSerialized()> Private mStartDate As Date
    Private mCenterDay As cCalendarDay
    <NonSerialized()> Private mCenterDate As Date
    Private mEndDay As cCalendarDay
    <NonSerialized()> Private mEndDate As Date
    ''' <summary>
    ''' Calendar whose days the zone spans; Save writes its ID as mCalID, 0 when there is none, and
    ''' ResetCollectionsAfterLoad only rebinds it for a nonzero ID.
    ''' </summary>
    Private mProjectSpan As cProjectSpan
    <NonSerialized()> Private tCal As cProjectSpan
    Private mCalID As Long

    <NonSerialized()> Private mPropertiesChart As cPropertiesChart
    <NonSerialized()> Private mChart As frmChart
    <NonSerialized()> Private mProject As cDalreliaProject
    <NonSerialized()> Private mChartRows As colChartRows

    ''' <summary>
    ''' Y pixel of the start row's top and the end row's bottom; SetPrintZoneStartRow and
    ''' SetPrintZoneEndRow clamp them to the project's chart bounds.
    ''' </summary>
    Private mPrintStartRowY As Integer
    Private mPrintEndRowY As Integer

    ''' <summary>
    ''' Number of display days and of printed rows in the zone, kept in step with the start and end
    ''' days and rows by the SetSpan routines.
    ''' </summary>
    Private mSpanDays As Integer
    Private mSpanRows As Integer
    ''' <summary>
    ''' When a lock is on, the span on that axis follows from a fixed scale (SetSpanDaysForScale or
    ''' SetSpanRowsForScale) and the matching edges cannot be dragged.
    ''' </summary>
    Private mScaleLockDay As Boolean
    Private mScaleLockRow As Boolean

    ''' <summary>
    ''' Ratio of print area to chart size on each axis; SetSpanDays and SetSpanRows derive them, and
    ''' the PrintArea...Scaled properties divide by them.
    ''' </summary>
    Private mPrintScaleDay As Single
    Private mPrintScaleRow As Single

    <NonSerialized()> Private ofZone As frmPrintZone

    ''' <summary>
    ''' Margins in hundredths of an inch, the unit PageSettings.Margins uses; the setters copy them
    ''' into mPageDefaults and recompute the print bounds.
    ''' </summary>
    Private mMarginLeft As Single
    Private mMarginTop As Single
    Private mMarginRight As Single
    Private mMarginBottom As Single

    Private mHeader As cHeaderFooter
    Private mFooter As cHeaderFooter

    ''' <summary>
    ''' Margins in screen pixels, worked out by the margin setters; CreateMarginZones uses them to
    ''' draw the margin bands around the box.
    ''' </summary>
    Private mMarginLeftPixels As Integer
    Private mMarginTopPixels As Integer
    Private mMarginRightPixels As Integer
    Private mMarginBottomPixels As Integer

    ''' <summary>
    ''' Margin bands drawn around a selected zone, rebuilt on every Display call by
    ''' CreateMarginZones; an empty rectangle means that margin is zero.
    ''' </summary>
    Private mMarginBoxLeft As Rectangle
    Private mMarginBoxRight As Rectangle
    Private mMarginBoxTop As Rectangle
    Private mMarginBoxBottom As Rectangle

    ''' <summary>
    ''' Day width in pixels captured at BeginPrint and passed back to ChangeDayWidth at EndPrint so
    ''' the chart returns to its screen scale.
    ''' </summary>
    Private mDayWidthPixelsSaved As Single
    Private mRowHeightPixelsSaved As Single

    Private mDisplayMargins As Boolean
    ''' <summary>
    ''' While mMoving is set, Display leaves the box where the drag put it instead of rebuilding it
    ''' from the start and end days and rows.
    ''' </summary>
    <NonSerialized()> Private mMoving As Boolean
    <NonSerialized()> Private mMovingCenter As Boolean
    <NonSerialized()> Private mCreating As Boolean
    Private mSelected As Boolean

    ''' <summary>
    ''' Chooses between copying printer settings from mTemplatePrintZone and taking defaults in
    ''' InitPrinterSettings.
    ''' </summary>
    Private bUseTemplatePrintZoneValues As Boolean
    Private mTemplatePrintZone As cPrintZone

#Region " Saved Print Settings "
    '   mPaperSize
    '---------------------------------------------------------------------
    Private mPageDefaults As PageSettings
    Private mPageOrientation As Integer     '1=Landscape 0=Portrait
    Private mPrinterName As String
    Private mPaperSource As PaperSource
    Private mPaperSize As PaperSize
    ''' <summary>
    ''' Custom paper sizes keyed by PaperName; mCustomPageSizeList is the live Values view of this
    ''' list and must be taken again whenever the list object is replaced.
    ''' </summary>
    Private mCustomPageSizes As SortedList(Of String, PaperSize)
    Private mCustomPageSizeList As IList(Of PaperSize)

    ''' <summary>
    ''' Printable Area of Page in Inches
    ''' </summary>
    ''' <remarks>Set in cPrintZone Set Margin Y Pixels</remarks>
    Private mPageBoundsInches As RectangleF

    ''' <summary>
    ''' Printable Area within Page Margins 
    ''' </summary>
    ''' <remarks>Set in SetPrintBounds
    ''' </remarks>
    Private mPrintBoundsInches As RectangleF

    Private mResolution As PrinterResolution
    Private mPrintColor As Boolean
    ''' <summary>
    ''' Preview scale kept with the zone; Save and Load carry it and InitTemplatePrinterSettings
    ''' copies it from the template.
    ''' </summary>
    Public PrintPreviewScale As Double
#End Region

    ''' <summary>
    ''' Declared WithEvents so the BeginPrint, PrintPage and EndPrint handlers follow whichever
    ''' PrintDocument is assigned here.
    ''' </summary>
    <NonSerialized()> Private WithEvents mPrintProject As PrintDocument
    ''' <summary>
    ''' Resolution of the bitmap a page is drawn on before it goes on the printed page.
    ''' </summary>
    Private Const conPrintBitmapPixelsPerInch As Integer = 288
    ''' <summary>
    ''' Pens, brush and fonts for drawing the zone on the chart; they are not serialized, so
    ''' SetBrushes has to rebuild them after a load or copy.
    ''' </summary>
    <NonSerialized()> Private mPrintBoxPen As Pen
    <NonSerialized()> Private mPrintBoxSelectedPen As Pen
    <NonSerialized()> Private mZoneTextBrush As SolidBrush
    <NonSerialized()> Private mZoneTextFont As Font
    <NonSerialized()> Private mZoneTextSelectedFont As Font
    <NonSerialized()> Private mMarginBrush As SolidBrush

    'Print Related saved values
    '---------------------------------------------------------------------
    <NonSerialized()> Private tChartStartXOffset As Single
    ''' <summary>
    ''' Snapshot of the project's shared scale, offset and task sizing values; SaveSharedMemory
    ''' fills these at BeginPrint and RestoreSharedMemory writes them back at EndPrint, so printing
    ''' at bitmap DPI does not leave the chart at print scale.
    ''' </summary>
    <NonSerialized()> Private tChartStartYOffset As Single
    <NonSerialized()> Private tChartEndXPixels As Single
    <NonSerialized()> Private tChartStartDay As cCalendarDay
    <NonSerialized()> Private tChartEndDay As cCalendarDay
    <NonSerialized()> Private tChartStartRow As cChartRow
    <NonSerialized()> Private tChartEndRow As cChartRow
    <NonSerialized()> Private tChartWidth As Integer
    <NonSerialized()> Private tChartHeight As Integer
    <NonSerialized()> Private tChartBounds As Rectangle
    <NonSerialized()> Private tPrintRowMode As DalreliaGeneral.ePrintRowMode
    <NonSerialized()> Private tPrintPageFirstRow As Integer
    <NonSerialized()> Private tPrintPageLastRow As Integer
    <NonSerialized()> Private tXScale As Single
    <NonSerialized()> Private tYScale As Single
    <NonSerialized()> Private tInchesPerRow As Single
    <NonSerialized()> Private tInchesPerDay As Single
    <NonSerialized()> Private tPixelsXPerInch As Single
    <NonSerialized()> Private tPixelsYPerInch As Single
    <NonSerialized()> Private tTaskLineHeightInches As Single
    <NonSerialized()> Private tTaskRectangleHeightInches As Single
    <NonSerialized()> Private tTaskLineEndRadiusInches As Single
    <NonSerialized()> Private tTaskSelectionHeightInches As Single
    <NonSerialized()> Private tTaskHighLightHeightInches As Single
    <NonSerialized()> Private tShadowTextOffset As Single
    <NonSerialized()> Private tProjectCalendar As cProjectSpan
    <NonSerialized()> Private tChartUpdateTaskProperties As Boolean
    <NonSerialized()> Private tHideTasksForClassesNotSelected As Boolean
    <NonSerialized()> Private tTaskBarOffsetPixels As Integer
    <NonSerialized()> Private tLinkLineHandleSizePixels As Integer
    <NonSerialized()> Private tLinkLineArrowSizePixels As Single
    <NonSerialized()> Private tLinkOffsetFromTaskBottomPixels As Integer
    <NonSerialized()> Private tLinkOffsetFromTaskTopPixels As Integer
    <NonSerialized()> Private tLinkLineUpOverOffsetPixels As Integer
#Region " Serialize / Deserialize "

    ''' <summary>
    ''' Rebinds a zone just read by Load to the live project: rows by ID, days by date, the calendar
    ''' when mCalID is nonzero, the chart and property objects, and the drawing tools. Load reads
    ''' only IDs and dates, so this must run before the zone is drawn or printed.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, _
                                         ByVal pRows As colChartRows, _
                                         ByVal pBands As colBands, _
                                         ByVal pTasks As colTasks, _
                                         ByVal pcolProperties As colProperties)

        ' An ID of 0 is what Save writes when there was no start row; the first row is used then.
        ' Display later re-finds both rows from mStartRowNumber and mEndRowNumber through
        ' ReSetMinMaxRows.
        If mStartRowID > 0 Then
            mStartRow = pRows.Item(mStartRowID)
        Else '0=Use First Row
            mStartRow = pRows.FirstRow
        End If

        ' A saved day no longer in the project span falls back to its first day, and the date is
        ' updated so the next Save writes the day actually used.
        If IsDate(mStartDate) = True Then
            mStartDay = pProject.ProjSpan.Day(mStartDate)
            If mStartDay Is Nothing = True Then
                mStartDay = pProject.ProjSpan.FirstDay
                If mStartDay Is Nothing = False Then mStartDate = mStartDay.DayDate
            End If
        End If

        If IsDate(mEndDate) = True Then
            mEndDay = pProject.ProjSpan.Day(mEndDate)
            If mEndDay Is Nothing = True Then
                mEndDay = pProject.ProjSpan.Lastday
                If mEndDay Is Nothing = False Then mEndDate = mEndDay.DayDate
            End If
        End If

        ' The center day is looked up but not replaced; Save writes Date.MinValue when there was
        ' none, so it can come back as Nothing.
        If IsDate(mCenterDate) = True Then mCenterDay = pProject.ProjSpan.Day(mCenterDate)

        If mCalID <> 0 Then mProjectSpan = pProject.ProjSpan

        mPropertiesChart = pProject.PropertiesChart
        mChart = pProject.ProjChart
        mProject = pProject
        mChartRows = pRows

        ' Pens, brushes and fonts are NonSerialized and are Nothing after loading until SetBrushes
        ' creates them.
        SetBrushes()

    End Sub

    ''' <summary>
    ''' Writes the zone as one record: a type byte, the zone fields, a header and a footer record,
    ''' the print settings, and a closing end-record integer. Load reads the same fields in the same
    ''' order, so a field added or moved here must be added or moved there too. On an exception a
    ''' message is shown and False is returned, with the stream left partly written.
    ''' </summary>
    Public Function Save(ByVal pBF As IO.BinaryWriter) As Boolean

        Try
            With pBF
                .Write(CByte(eRecordType.recPrintZone))
                .Write(mID)
                .Write(mClonedFromID)
                SaveString(pBF, mName)
                SaveRectangle(pBF, mPrintBox)
                .Write(mPrintBatch)
                .Write(mPrintToFile)
                SaveString(pBF, mPrintToFileName)

                .Write(mMouseOverTolerance)

                ' IDs are taken from the current row objects just before writing; 0 stands for no
                ' row and is read back by ResetCollectionsAfterLoad as the first row.
                If mStartRow Is Nothing = True Then
                    mStartRowID = 0
                Else
                    mStartRowID = mStartRow.ID
                End If
                .Write(mStartRowID)
                If mEndRow Is Nothing = True Then
                    mEndRowID = 0
                Else
                    mEndRowID = mEndRow.ID
                End If

                .Write(mEndRowID)
                .Write(mStartRowNumber)
                .Write(mEndRowNumber)

                ' A zone without a start or end day saves the first or last day of mProjectSpan
                ' instead, so mProjectSpan must be set whenever a day is missing.
                If mStartDay Is Nothing = True Then
                    mStartDate = mProjectSpan.FirstDay.DayDate
                Else
                    mStartDate = mStartDay.DayDate
                End If
                .Write(mStartDate.ToBinary)

                ' Date.MinValue marks a zone with no center day.
                If mCenterDay Is Nothing = True Then
                    mCenterDate = Date.MinValue
                Else
                    mCenterDate = mCenterDay.DayDate
                End If
                .Write(mCenterDate.ToBinary)

                If mEndDay Is Nothing = True Then
                    mEndDate = mProjectSpan.Lastday.DayDate
                Else
                    mEndDate = mEndDay.DayDate
                End If
                .Write(mEndDate.ToBinary)
                If mProjectSpan Is Nothing = True Then
                    mCalID = 0
                Else
                    mCalID = mProjectSpan.ID
                End If
                .Write(mCalID)

                .Write(mPrintStartRowY)
                .Write(mPrintEndRowY)

                .Write(mSpanDays)
                .Write(mSpanRows)

                .Write(mScaleLockDay)
                .Write(mScaleLockRow)
                .Write(mPrintScaleDay)
                .Write(mPrintScaleRow)
                .Write(mMarginLeft)
                .Write(mMarginTop)
                .Write(mMarginRight)
                .Write(mMarginBottom)
                .Write(mMarginLeftPixels)
                .Write(mMarginTopPixels)
                .Write(mMarginRightPixels)
                .Write(mMarginBottomPixels)

                SaveRectangle(pBF, mMarginBoxLeft)
                SaveRectangle(pBF, mMarginBoxRight)
                SaveRectangle(pBF, mMarginBoxTop)
                SaveRectangle(pBF, mMarginBoxBottom)

                ' With no header or footer object, a stub record of the same type byte and False
                ' is written, so a header and a footer record always follow at this point of the
                ' stream.
                If mHeader Is Nothing = False Then
                    mHeader.Save(pBF)
                Else
                    .Write(CByte(eRecordType.recHeaderFooter))
                    .Write(False)
                End If
                If mFooter Is Nothing = False Then
                    mFooter.Save(pBF)
                Else
                    .Write(CByte(eRecordType.recHeaderFooter))
                    .Write(False)
                End If

                .Write(mDayWidthPixelsSaved)
                .Write(mRowHeightPixelsSaved)
                .Write(mDisplayMargins)

                'Print Settings saved
                '--------------------------------------------------------------------------------
                .Write(bUseTemplatePrintZoneValues)

                ' Printer and page settings follow; mPageOrientation is 1 for landscape and 0 for
                ' portrait.
                SavePrinterPageSettings(pBF, mPageDefaults)
                .Write(mPageOrientation)
                SaveString(pBF, mPrinterName)
                .Write(mPaperSource.SourceName)
                .Write(mPaperSource.RawKind)
                SavePaperSize(pBF, mPaperSize)

                SaveCustomPageSizes(pBF, mCustomPageSizes)

                SaveRectangleF(pBF, mPageBoundsInches)  '1 set in cPrintZone Set Margin Y Pixels
                SaveRectangleF(pBF, mPrintBoundsInches) '2 set in SetPrintBounds

                ' Only the resolution Kind is stored; Load builds a new PrinterResolution with
                ' that Kind.
                .Write(CInt(mResolution.Kind))
                .Write(mPrintColor)

                .Write(PrintPreviewScale)

                'Print Settings saved
                '--------------------------------------------------------------------------------
                .Write(CInt(eEndRecordType.recPrintZone))

            End With

            Return True

        Catch ex As Exception
            MsgBox("Error Saving PrintZone:" & mID.ToString & vbCrLf & ex.Message, MsgBoxStyle.Critical)

            Return False

        End Try

    End Function

    ''' <summary>
    ''' Reads one zone record written by Save, in the same field order. Returns False on a wrong
    ''' type byte, on a header or footer that fails to load, on a wrong end marker, or on an
    ''' exception. Rows, days and the calendar are left as IDs and dates for
    ''' ResetCollectionsAfterLoad to resolve.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As IO.BinaryReader) As Boolean

        With pBF
            Try
                Dim lEndRecord As Int32
                Dim bytA As Byte
                bytA = .ReadByte
                ' The first byte must be the zone record type; anything else means the stream is
                ' not at a zone record and nothing else is read.
                If bytA = eRecordType.recPrintZone Then
                    mID = .ReadInt64
                    mClonedFromID = .ReadInt64
                    mName = LoadString(pBF)
                    mPrintBox = LoadRectangle(pBF)
                    mPrintBatch = .ReadBoolean
                    mPrintToFile = .ReadBoolean
                    mPrintToFileName = LoadString(pBF)
                    mMouseOverTolerance = .ReadInt32
                    ' The row IDs and dates go into the NonSerialized fields that
                    ' ResetCollectionsAfterLoad reads.
                    mStartRowID = .ReadInt64
                    mEndRowID = .ReadInt64
                    mStartRowNumber = .ReadInt64
                    mEndRowNumber = .ReadInt64

                    mStartDate = LoadDate(pBF)
                    mCenterDate = LoadDate(pBF)
                    mEndDate = LoadDate(pBF)
                    mCalID = .ReadInt64

                    mPrintStartRowY = .ReadInt32
                    mPrintEndRowY = .ReadInt32
                    mSpanDays = .ReadInt32
                    mSpanRows = .ReadInt32

                    mScaleLockDay = .ReadBoolean
                    mScaleLockRow = .ReadBoolean
                    mPrintScaleDay = .ReadSingle
                    mPrintScaleRow = .ReadSingle
                    mMarginLeft = .ReadSingle
                    mMarginTop = .ReadSingle
                    mMarginRight = .ReadSingle
                    mMarginBottom = .ReadSingle
                    mMarginLeftPixels = .ReadInt32
                    mMarginTopPixels = .ReadInt32
                    mMarginRightPixels = .ReadInt32
                    mMarginBottomPixels = .ReadInt32

                    mMarginBoxLeft = LoadRectangle(pBF)
                    mMarginBoxRight = LoadRectangle(pBF)
                    mMarginBoxTop = LoadRectangle(pBF)
                    mMarginBoxBottom = LoadRectangle(pBF)

                    ' Header and footer are always created here, even when Save wrote the stub
                    ' record for a missing one.
                    mHeader = New cHeaderFooter
                    If mHeader.Load(pProject, pBF) = False Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PrintZone Header - Invalid Record")
                        Return False
                    End If

                    mFooter = New cHeaderFooter
                    If mFooter.Load(pProject, pBF) = False Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PrintZone Footer - Invalid Record")
                        Return False
                    End If

                    mDayWidthPixelsSaved = .ReadSingle
                    mRowHeightPixelsSaved = .ReadSingle

                    mDisplayMargins = .ReadBoolean

                    'Print Settings saved
                    '--------------------------------------------------------------------------------
                    bUseTemplatePrintZoneValues = .ReadBoolean
                    ' Page settings, printer name, paper source and size are read back into the
                    ' zone's own fields; nothing is pushed into mPrintProject here.
                    mPageDefaults = LoadPrinterPageSettings(pBF)
                    mPageOrientation = .ReadInt32
                    mPrinterName = LoadString(pBF)

                    ' The paper source is rebuilt from its name and raw kind rather than looked up
                    ' among the printer's sources.
                    mPaperSource = New PaperSource
                    mPaperSource.SourceName = LoadString(pBF)
                    mPaperSource.RawKind = .ReadInt32

                    mPaperSize = LoadPaperSize(pBF)

                    mCustomPageSizes = LoadCustomPageSizes(pBF)
                    ' The list view is taken again because mCustomPageSizes now refers to a
                    ' freshly loaded list.
                    mCustomPageSizeList = mCustomPageSizes.Values

                    mPageBoundsInches = LoadRectangleF(pBF)
                    mPrintBoundsInches = LoadRectangleF(pBF)

                    ' Only the Kind of the resolution is restored, matching what Save writes.
                    mResolution = New PrinterResolution
                    mResolution.Kind = CType(pBF.ReadInt32, PrinterResolutionKind)
                    mPrintColor = .ReadBoolean

                    PrintPreviewScale = .ReadDouble

                    'Print Settings saved
                    '--------------------------------------------------------------------------------
                    If DebugLevel1 > 2 Then
                        Dim tStr As String = "Loaded PrintZone:" & mID.ToString & " - " & mName
                        LogMessage(LogFileName, tStr)
                    End If

                    'Check to be sure we are loading something we can use
                    'Older versions will crash the program
                    '--------------------------------------------------------------------------------
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        ' Files whose load version build is 126 or later close the record with an
                        ' end marker that must equal the zone end type; older files carry none and
                        ' the record ends after PrintPreviewScale.
                        lEndRecord = .ReadInt32
                        If lEndRecord = eEndRecordType.recPrintZone Then
                            Return True
                        Else
                            MsgBox("Error Reading Print Zone Record")
                            Return False
                        End If
                    Else
                        Return True
                    End If


                Else

                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load PrintZone - Invalid Record")

                    Return False

                End If

            Catch e As Exception

                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cPrintZone - " & e.Message)
                Return False

            End Try

        End With

    End Function

#End Region

    ''' <summary>
    ''' Sets only the default values; project, chart, calendar, page settings and header and footer
    ''' stay Nothing for the caller to fill.
    ''' </summary>
    Public Sub New() 'Used to Clone()

        MyBase.New()

        mID = 0
        mPrintBatch = False
        mPrintToFile = False
        mPrintToFileName = ""

        mMouseOverTolerance = 5

        mScaleLockDay = False
        mScaleLockRow = False
        mPrintScaleDay = 1.0F
        mPrintScaleRow = 1.0F
        mDisplayMargins = True

        tPrintRowMode = DalreliaGeneral.ePrintRowMode.AllRows

    End Sub

    ''' <summary>
    ''' Makes a copy of pTemplateZone for pProject and pChart. With no project or template it stops
    ''' after the defaults. The new zone keeps ID 0, takes the template's start row and dates, and
    ''' copies its printer settings, properties chart, header, footer and scales.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, _
                   ByVal pCal As cProjectSpan, _
                   ByVal pChart As frmChart, _
                   ByVal pTemplateZone As cPrintZone)   'Used to set New Zone

        MyBase.New()

        mID = 0
        mPrintBatch = False
        mPrintToFile = False
        mPrintToFileName = ""

        mMouseOverTolerance = 5

        mScaleLockDay = False
        mScaleLockRow = False
        mPrintScaleDay = 1.0F
        mPrintScaleRow = 1.0F
        mDisplayMargins = True

        tPrintRowMode = DalreliaGeneral.ePrintRowMode.AllRows

        ' Exits with only the defaults set when there is nothing to copy from or nothing to attach
        ' to.
        If pProject Is Nothing = True Or pTemplateZone Is Nothing = True Then Exit Sub

        With pTemplateZone
            mProject = pProject
            If pCal Is Nothing = True Or pChart Is Nothing = True Then MsgBox("Error 001, Invalid PrintZone", MsgBoxStyle.Information)
            mProjectSpan = pCal
            mChart = pChart
            mChartRows = mChart.ChartRows
            mID = 0
            ' The name is built from the template's ID, e.g. template 7 gives "PrintZone#007
            ' Copy".
            mName = "PrintZone#" & Format(pTemplateZone.mID, "000 Copy")
            mTemplatePrintZone = pTemplateZone
            bUseTemplatePrintZoneValues = True
            ' The template's start row ID and its start and end dates are copied, not its row and
            ' day objects; ResetDatesForNewCopy resolves them against this project, so the
            ' template must have a start row, start day and end day.
            mStartRowID = .mStartRow.ID
            mStartDate = .mStartDay.DayDate
            mEndDate = .mEndDay.DayDate
            mHeader = .Header.Clone
            mFooter = .Footer.Clone
            mResolution = .Resolution

            SetBrushes()
            mPropertiesChart = mProject.PropertiesChart

            ofZone = mChart.ofPrintZone

            ' Must come before the printer settings, since
            ' InitTemplatePrinterSettings(pTemplateZone) derives spans from mStartDay, mEndDay and
            ' mStartRow.
            ResetDatesForNewCopy()

            'Setup PrintProject then Load Information from pTemplateZone
            '----------------------------------------------------------------------
            mPrintProject = New PrintDocument
            ' Clones the template's properties chart, header and footer and then recomputes the
            ' spans for its scales on the new document.
            InitTemplatePrinterSettings(pTemplateZone)

        End With

    End Sub

    ''' <summary>
    ''' Resolves the start row and days copied from a template against mChartRows and mProject in
    ''' the same way ResetCollectionsAfterLoad does after a load: row ID 0 means the first row, and
    ''' a date outside the project span falls back to its first or last day.
    ''' </summary>
    Private Sub ResetDatesForNewCopy()

        ' Uses the zone's own mChartRows and mProject, so both must be set before this is called.
        If mStartRowID > 0 Then
            mStartRow = mChartRows.Item(mStartRowID)
        Else '0=Use First Row
            mStartRow = mChartRows.FirstRow

        End If


        If IsDate(mStartDate) = True Then
            mStartDay = mProject.ProjSpan.Day(mStartDate)
            If mStartDay Is Nothing = True Then
                mStartDay = mProject.ProjSpan.FirstDay
                If mStartDay Is Nothing = False Then mStartDate = mStartDay.DayDate
            End If
        End If

        If IsDate(mEndDate) = True Then
            mEndDay = mProject.ProjSpan.Day(mEndDate)
            If mEndDay Is Nothing = True Then
                mEndDay = mProject.ProjSpan.Lastday
                If mEndDay Is Nothing = False Then mEndDate = mEndDay.DayDate
            End If
        End If

        ' The copy constructor does not set mCenterDate, so the center day is looked up from
        ' whatever value that field holds.
        If IsDate(mCenterDate) = True Then mCenterDay = mProject.ProjSpan.Day(mCenterDate)

    End Sub

    ''' <summary>
    ''' Makes a new zone on pChart, optionally taking header, footer, resolution and printer
    ''' settings from pTemplateZone. The ID is the one after the chart's last zone, or 1 when there
    ''' are none, e.g. a last zone of 5 gives ID 6 and "PrintZone#006".
    ''' </summary>
    Public Sub New(ByVal pCal As cProjectSpan, _
                   ByVal pChart As frmChart, _
                   ByVal pTemplateZone As cPrintZone)

        MyBase.New()

        mID = 0
        mPrintBatch = False
        mPrintToFile = False
        mPrintToFileName = ""

        mMouseOverTolerance = 5

        mScaleLockDay = False
        mScaleLockRow = False
        mPrintScaleDay = 1.0F
        mPrintScaleRow = 1.0F
        mDisplayMargins = True

        tPrintRowMode = DalreliaGeneral.ePrintRowMode.AllRows

        ' Missing calendar or chart only shows a message; construction continues.
        If pCal Is Nothing = True Or pChart Is Nothing = True Then MsgBox("Error 001, Invalid PrintZone", MsgBoxStyle.Information)

        ' Marks the zone as being created; CreateNewPrintProjectFromPrintZone is where it is
        ' cleared again.
        mCreating = True

        mProjectSpan = pCal
        mChart = pChart
        mChartRows = mChart.ChartRows
        mProject = mChart.Project

        If pChart.PrintZones.Count = 0 Then
            mID = 1
        Else
            mID = pChart.PrintZones.LastZone.ID + 1
        End If

        mName = "PrintZone#" & Format(mID, "000")

        ' Without a template the zone gets empty header and footer objects and default printer
        ' settings; with one it takes clones of the template's header and footer and the same
        ' resolution.
        If pTemplateZone Is Nothing = True Then
            mTemplatePrintZone = Nothing
            bUseTemplatePrintZoneValues = False
            If mHeader Is Nothing Then mHeader = New cHeaderFooter
            If mFooter Is Nothing Then mFooter = New cHeaderFooter
        Else
            mTemplatePrintZone = pTemplateZone
            bUseTemplatePrintZoneValues = True
            With pTemplateZone
                mHeader = .Header.Clone
                mFooter = .Footer.Clone
                mResolution = .Resolution
            End With
        End If

        ' Drawing tools and the properties chart are set before SetPrintRowNumbers, which reads
        ' the project's properties chart.
        SetBrushes()
        mPropertiesChart = mProject.PropertiesChart
        mPropertiesChart.Name = "PropertiesChart for " & mName

        mPrintBatch = False
        mPrintToFile = False

        ofZone = mChart.ofPrintZone
        SetPrintRowNumbers()

        ' A new zone prints the calendar at the top, at the bottom and on the rows.
        mPropertiesChart.PrintCalendarAtTop = True
        mPropertiesChart.PrintCalendarAtBottom = True
        mPropertiesChart.PrintCalendarOnRows = True

        ' Page and print bounds start empty; the margin setters called from InitPrinterSettings
        ' compute them.
        mPageBoundsInches = New RectangleF
        mPrintBoundsInches = New RectangleF

        ' Replaces mPrintProject and fills mPageDefaults from the template or the defaults, chosen
        ' by bUseTemplatePrintZoneValues.
        InitPrinterSettings()

    End Sub

    ''' <summary>
    ''' Makes a new zone without a template; the ID is the chart's TotalPrintZones plus 1, e.g. 3
    ''' zones give ID 4 and "PrintZone#004". Printer settings come from the defaults, since
    ''' bUseTemplatePrintZoneValues is left False.
    ''' </summary>
    Public Sub New(ByVal pCal As cProjectSpan, _
                   ByVal pChart As frmChart)
        MyBase.New()

        mID = 0
        mPrintBatch = False
        mPrintToFile = False
        mPrintToFileName = ""

        mMouseOverTolerance = 5

        mScaleLockDay = False
        mScaleLockRow = False
        mPrintScaleDay = 1.0F
        mPrintScaleRow = 1.0F
        mDisplayMargins = True

        tPrintRowMode = DalreliaGeneral.ePrintRowMode.AllRows

        If pCal Is Nothing = True Or pChart Is Nothing = True Then MsgBox("Error 001, Invalid PrintZone", MsgBoxStyle.Information)

        mCreating = True

        mProjectSpan = pCal
        mChart = pChart
        mChartRows = mChart.ChartRows
        mProject = mChart.Project
        ' Unlike the template constructor, the ID here comes from the chart's zone total rather
        ' than from the last zone's ID.
        mID = pChart.TotalPrintZones + 1
        mName = "PrintZone#" & Format(mID, "000")
        SetBrushes()
        mPropertiesChart = mProject.PropertiesChart
        mPropertiesChart.Name = "PropertiesChart for " & mName

        mPrintBatch = False
        mPrintToFile = False

        ofZone = mChart.ofPrintZone
        SetPrintRowNumbers()

        mPropertiesChart.PrintCalendarAtTop = True
        mPropertiesChart.PrintCalendarAtBottom = True
        mPropertiesChart.PrintCalendarOnRows = True

        mPageBoundsInches = New RectangleF
        mPrintBoundsInches = New RectangleF

        ' Header and footer must exist before printing, as PrintHeader and PrintFooter read their
        ' texts without checking for Nothing.
        If mHeader Is Nothing Then mHeader = New cHeaderFooter
        If mFooter Is Nothing Then mFooter = New cHeaderFooter

        InitPrinterSettings()

    End Sub

    Public Property PrintBatch() As Boolean
        Get
            Return mPrintBatch
        End Get
        Set(ByVal Value As Boolean)
            mPrintBatch = Value
        End Set
    End Property

    Public Property PrintToFile() As Boolean
        Get
            Return mPrintToFile
        End Get
        Set(ByVal value As Boolean)
            mPrintToFile = value
        End Set
    End Property

    Public Property PrintToFileName() As String
        Get
            Return mPrintToFileName
        End Get
        Set(ByVal value As String)
            mPrintToFileName = value
        End Set
    End Property

    ''' <summary>
    ''' Sends the zone to the printer. Clones of mPageDefaults replace the document's printer and
    ''' page settings each time, so changes made through the zone's properties take effect and the
    ''' landscape paper swap made in BeginPrint never builds up across runs.
    ''' </summary>
    Public Sub Print()
        If mPrintProject Is Nothing = True Then Exit Sub

        Try
            ' mPageDefaults must be set; an exception here is caught below, shown, and clears
            ' sPrinting.
            mPrintProject.PrinterSettings = CType(mPageDefaults.PrinterSettings.Clone, Printing.PrinterSettings)
            mPrintProject.DefaultPageSettings = CType(mPageDefaults.Clone, PageSettings)

            If mPrintToFile = True Then
                ' A missing file name defaults to the last project folder plus the project name,
                ' "_Zone" and the ID, e.g. "Plan_Zone4" in that folder.
                If mPrintToFileName = "" Then mPrintToFileName = My.Settings.DalreLiaProjectLastFilePath & "\" & mProject.Name & "_Zone" & mID
                mPrintProject.PrinterSettings.PrintToFile = True
                mPrintProject.PrinterSettings.PrintFileName = mPrintToFileName
            Else
                mPrintProject.PrinterSettings.PrintToFile = False
            End If

            ' Mono's preview leaves its preview controller on the document it showed.
            If mPrintProject.PrintController.IsPreview Then mPrintProject.PrintController = New StandardPrintController
            ' Printing runs the BeginPrint, PrintPage and EndPrint handlers below on this
            ' document.
            mPrintProject.Print()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            sPrinting = False

        End Try
    End Sub

    ''' <summary>
    ''' Shows the zone in a print preview dialog built on mPrintProject, using the same printer,
    ''' page and print-to-file settings as Print. The dialog is disposed both after it closes and
    ''' when an exception is caught.
    ''' </summary>
    Public Sub PrintPreview()

        If mPrintProject Is Nothing = True Then Exit Sub

        Dim PrintPreview As New PrintPreviewDialog

        Try
            ' Set before the preview so Display and the page drawing use print row coordinates;
            ' EndPrint clears it.
            sPrinting = True

            mPrintProject.PrinterSettings = CType(mPageDefaults.PrinterSettings.Clone, PrinterSettings)
            mPrintProject.DefaultPageSettings = CType(mPageDefaults.Clone, PageSettings)

            PrintPreview.Document = mPrintProject

            If mPrintToFile = True Then
                If mPrintToFileName = "" Then mPrintToFileName = My.Settings.DalreLiaProjectLastFilePath & "\" & mProject.Name & "_Zone" & mID
                mPrintProject.PrinterSettings.PrintToFile = True
                mPrintProject.PrinterSettings.PrintFileName = mPrintToFileName
            Else
                mPrintProject.PrinterSettings.PrintToFile = False
            End If

            PrintPreview.BringToFront()
            PrintPreview.TopLevel = True
            ' Joined before ShowDialog, which does not return until the preview is closed.
            JoinPreviewPrintButton(PrintPreview)
            PrintPreview.ShowDialog()

            PrintPreview.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            PrintPreview.Dispose()
            sPrinting = False

        End Try

    End Sub

    ''' <summary>
    ''' Mono's print preview dialog leaves the Print button of its tool bar without action (it
    ''' writes "do print here"), so the zone is printed from here when that button, the first of the
    ''' tool bar, is clicked. Mono's preview also asks for a file name when the document prints to
    ''' file; Print sets print to file again. The .NET dialog has a ToolStrip and no ToolBar, and
    ''' nothing is joined.
    ''' </summary>
    Private Sub JoinPreviewPrintButton(ByVal pPreviewDialog As PrintPreviewDialog)
        For Each lControl As Control In pPreviewDialog.Controls
            If TypeOf lControl Is ToolBar Then
                ' Print to file is turned off on the document while the preview is shown; Print
                ' turns it back on from mPrintToFile when the button is clicked.
                pPreviewDialog.Document.PrinterSettings.PrintToFile = False
                AddHandler CType(lControl, ToolBar).ButtonClick, AddressOf PreviewToolBar_ButtonClick
            End If
        Next
    End Sub

    Private Sub PreviewToolBar_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
        ' Only the first tool bar button prints; clicks on the other buttons are left to the
        ' dialog.
        If CType(sender, ToolBar).Buttons.IndexOf(e.Button) = 0 Then Print()
    End Sub

    ''' <summary>
    ''' Always starts a new PrintDocument; because the field is WithEvents, the print handlers move
    ''' to the new document with it.
    ''' </summary>
    Private Sub InitPrinterSettings()

        mPrintProject = New PrintDocument
        If bUseTemplatePrintZoneValues = True Then
            InitTemplatePrinterSettings()
        Else
            InitDefaultPrinterSettings()
        End If

    End Sub

    ''' <summary>
    ''' Printer settings of a zone made without a template: the project's saved print page
    ''' settings when there are any (see SavePrintSettings), otherwise the default page settings of
    ''' the system printer. Margins go through their setters, so the print bounds follow.
    ''' </summary>
    Private Sub InitDefaultPrinterSettings()
        If mPrintProject Is Nothing Then mPrintProject = New PrintDocument

        If mPropertiesChart IsNot Nothing AndAlso mPropertiesChart.PrintPageSettings IsNot Nothing Then
            mPageDefaults = CType(mPropertiesChart.PrintPageSettings.Clone, PageSettings)
        Else
            mPageDefaults = CType(mPrintProject.DefaultPageSettings.Clone, PageSettings)
        End If

        With mPageDefaults
            mPrinterName = .PrinterSettings.PrinterName
            mPaperSource = .PaperSource
            mPaperSize = .PaperSize
            mResolution = .PrinterResolution
            mPrintColor = .Color
        End With
        ' A zone with default settings starts without custom paper sizes.
        mCustomPageSizes = New SortedList(Of String, PaperSize)
        mCustomPageSizeList = mCustomPageSizes.Values

        ' Orientation is read before the margins because the margin setters call SetPrintBounds,
        ' which uses mPageOrientation to turn the paper.
        InitPageOrientation()
        InitMargins()
    End Sub

    ''' <summary>
    ''' Printer settings copied from mTemplatePrintZone: page settings, printer, orientation, paper,
    ''' quality, colour, custom sizes and margins. Without a template the defaults are used.
    ''' </summary>
    Public Sub InitTemplatePrinterSettings()
        If mTemplatePrintZone Is Nothing Then
            InitDefaultPrinterSettings()
            Exit Sub
        End If
        ' A PrintDocument is created when missing, as LoadPrintZoneToPrintProject needs one.
        If mPrintProject Is Nothing Then mPrintProject = New PrintDocument

        With mTemplatePrintZone
            mPageDefaults = CType(.mPageDefaults.Clone, PageSettings)
            mPrinterName = .mPrinterName
            mPageOrientation = .mPageOrientation
            mPaperSource = .mPaperSource
            mPaperSize = .mPaperSize
            mResolution = .mResolution
            mPrintColor = .mPrintColor
            PrintPreviewScale = .PrintPreviewScale
            ' The template's custom sizes are copied into a new list, so sizes added to or removed
            ' from this zone do not change the template's list.
            If .mCustomPageSizes Is Nothing Then
                mCustomPageSizes = New SortedList(Of String, PaperSize)
            Else
                mCustomPageSizes = New SortedList(Of String, PaperSize)(.mCustomPageSizes)
            End If
            mCustomPageSizeList = mCustomPageSizes.Values

            ' Margins go through their setters after mPageDefaults is cloned, so they are written
            ' into this zone's page settings and the print bounds are recomputed.
            MarginLeft = .mMarginLeft
            MarginTop = .mMarginTop
            MarginRight = .mMarginRight
            MarginBottom = .mMarginBottom
        End With

        ' Pushes printer name, orientation, paper, quality, colour and margins into mPrintProject
        ' and mPageDefaults.
        LoadPrintZoneToPrintProject()
    End Sub

    ''' <summary>
    ''' Copies only the printer, page and margin settings of pPrintZone; the overload that takes a
    ''' zone also copies its properties chart, header, footer and scales.
    ''' </summary>
    Public Sub CopyPrintZoneSettings(ByVal pPrintZone As cPrintZone)

        mTemplatePrintZone = pPrintZone
        InitTemplatePrinterSettings()

    End Sub

    ''' <summary>
    ''' Copies pPrintZone's properties chart, printer settings, header, footer and scales, then
    ''' rebuilds this zone's spans. The properties chart is cloned first because
    ''' TotalCalendarHeightInches reads it, and the printer settings come before the spans because
    ''' the spans are worked out from the print bounds.
    ''' </summary>
    Public Sub InitTemplatePrinterSettings(ByVal pPrintZone As cPrintZone)
        mTemplatePrintZone = pPrintZone
        mPropertiesChart = pPrintZone.PropertiesChart.Clone

        InitTemplatePrinterSettings()
        mHeader = pPrintZone.mHeader.Clone
        mFooter = pPrintZone.mFooter.Clone

        mPrintScaleDay = pPrintZone.mPrintScaleDay
        mPrintScaleRow = pPrintZone.mPrintScaleRow

        ' The spans are first set from the template's day width and row height, which the
        ' InchesPerDay and InchesPerRow properties read from the template's project.
        SetSpanDaysForScale(mProject.mDisplayedCalendarZID, pPrintZone.InchesPerDay)
        SetSpanRowsForScale(pPrintZone.InchesPerRow)

        mScaleLockDay = pPrintZone.ScaleLockDay
        mScaleLockRow = pPrintZone.ScaleLockRow

        ' A locked axis recomputes its span from the project's day width or row height at the
        ' copied scale; an unlocked axis keeps its days or rows and recomputes the scale to fit
        ' them.
        If mScaleLockDay = True Then
            SetSpanDaysForScale(mProject.mDisplayedCalendarZID, mProject.mDayWidthInches)
        Else
            SetSpanDays()
        End If

        If mScaleLockRow = True Then
            SetSpanRowsForScale(mProject.mRowHeightInches)
        Else
            SetSpanRows()
        End If

    End Sub

    Public Property Header() As cHeaderFooter
        Get
            Return mHeader
        End Get
        Set(ByVal value As cHeaderFooter)
            mHeader = value
        End Set
    End Property

    Public Property Footer() As cHeaderFooter
        Get
            Return mFooter
        End Get
        Set(ByVal value As cHeaderFooter)
            mFooter = value
        End Set
    End Property

    Public ReadOnly Property PageDefaults() As PageSettings
        Get
            Return mPageDefaults
        End Get
    End Property

    Public Property CustomPageSizes() As SortedList(Of String, PaperSize)
        Get
            Return mCustomPageSizes
        End Get
        Set(value As SortedList(Of String, PaperSize))
            mCustomPageSizes = value
        End Set
    End Property
    Public Property CustomPageSizeList() As IList(Of PaperSize)
        Get
            Return mCustomPageSizeList
        End Get
        Set(value As IList(Of PaperSize))
            mCustomPageSizeList = value

        End Set
    End Property
    ''' <summary>
    ''' Zero or negative values set through the property become 1, so the scaled print area
    ''' properties never divide by them.
    ''' </summary>
    Public Property PrintScaleDay() As Single
        Get
            Return mPrintScaleDay
        End Get
        Set(ByVal value As Single)
            If value <= 0 Then
                mPrintScaleDay = 1
            Else
                mPrintScaleDay = value
            End If

        End Set
    End Property

    Public Property PrintScaleRow() As Single
        Get
            Return mPrintScaleRow
        End Get
        Set(ByVal value As Single)
            If value <= 0 Then
                mPrintScaleRow = 1
            Else
                mPrintScaleRow = value
            End If

        End Set
    End Property

    ''' <summary>
    ''' Writes the printer name and document name into mPrintProject and the zone's orientation,
    ''' paper, quality, colour and margins into mPageDefaults. The document's own page settings are
    ''' only replaced from mPageDefaults when Print, PrintPreview or SavePrintSettings runs.
    ''' </summary>
    Private Sub LoadPrintZoneToPrintProject()
        If mPrintProject Is Nothing = True Then
            Debug.Print("cPrintZone:LoadPrintProject - Invalid mPrintProject")
            Exit Sub
        End If

        With mPrintProject
            ' Print to file is reset here; Print and PrintPreview set it from mPrintToFile.
            With .PrinterSettings
                .PrinterName = mPrinterName
                .PrintToFile = False
            End With

            ' With OriginAtMargins the drawing origin of each page is the top left margin corner
            ' rather than the printable area's corner.
            .OriginAtMargins = True
            .DocumentName = mProject.Name


        End With


        ' mPageDefaults must already be set; orientation 1 is landscape, anything else portrait.
        With mPageDefaults '.DefaultPageSettings
            If mPageOrientation = 1 Then
                .Landscape = True
            Else
                .Landscape = False
            End If

            .PaperSource = mPaperSource
            .PrinterResolution = mResolution
            .PaperSize = mPaperSize
            .Color = mPrintColor
            ' PageSettings margins are whole hundredths of an inch, so CInt rounds, e.g. 50.4
            ' becomes 50.
            .Margins.Left = CInt(mMarginLeft)
            .Margins.Top = CInt(mMarginTop)
            .Margins.Right = CInt(mMarginRight)
            .Margins.Bottom = CInt(mMarginBottom)

            .Color = mPrintColor


        End With
    End Sub

    ''' <summary>
    ''' Gives the zone a new PrintDocument whose default page settings, those of the system printer,
    ''' replace mPageDefaults before the zone's own printer, paper and margin values are put back on
    ''' top.
    ''' </summary>
    Private Sub CreateNewPrintProjectFromPrintZone()

        If mProjectSpan Is Nothing = True Or mChart Is Nothing = True Then
            MsgBox("Error 001, Invalid PrintZone", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Marks the zone as being created for the duration of the rebuild.
        mCreating = True

        ofZone = mChart.ofPrintZone
        SetPrintRowNumbers()

        mPrintProject = New PrintDocument
        mPageDefaults = CType(mPrintProject.DefaultPageSettings.Clone, PageSettings)

        LoadPrintZoneToPrintProject()

        mCreating = False

    End Sub

    ''' <summary>
    ''' Takes the margins from mPageDefaults and passes them through the setters, so the pixel
    ''' margins and print bounds are recomputed from them.
    ''' </summary>
    Private Sub InitMargins()
        With mPageDefaults.Margins

            MarginLeft = .Left
            MarginRight = .Right
            MarginTop = .Top
            MarginBottom = .Bottom

            If mHeader Is Nothing = True Then mHeader = New cHeaderFooter
            If mFooter Is Nothing = True Then mFooter = New cHeaderFooter

        End With
    End Sub


    ''' <summary>
    ''' When the name is empty this assigns a descriptive name, e.g. "PrintZone#004 Printer:...
    ''' PageSize:...", so the first call changes Name; mPaperSize must be set then.
    ''' </summary>
    Public Overrides Function ToString() As String
        If Name = "" Then Name = "PrintZone#" & Format(mID, "000") & " Printer:" & mPrinterName & " PageSize:" & mPaperSize.ToString

        Return Name

    End Function

    Public Property PropertiesChart() As cPropertiesChart
        Get
            Return mPropertiesChart
        End Get
        Set(ByVal value As cPropertiesChart)
            mPropertiesChart = value
        End Set
    End Property

    ''' <summary>
    ''' The print calendar and strip options are stored on mPropertiesChart, which must be set
    ''' before they are read or written.
    ''' </summary>
    Public Property PrintCalendarAtTop() As Boolean
        Get
            Return mPropertiesChart.PrintCalendarAtTop
        End Get
        Set(value As Boolean)
            mPropertiesChart.PrintCalendarAtTop = value
        End Set
    End Property
    Public Property PrintChartRowBackGroundStrips As Boolean
        Get
            Return mPropertiesChart.PrintChartRowBackGroundStrips
        End Get
        Set(value As Boolean)
            mPropertiesChart.PrintChartRowBackGroundStrips = value
        End Set
    End Property
    ''' <summary>
    ''' The header sits above pYStart, with its text bottom 4 units above it. Center text is placed
    ''' about the middle between pXStart and pXStop. Nothing is drawn when all three texts
    ''' are empty.
    ''' </summary>
    Public Sub PrintHeader(ByVal pG As Graphics, ByVal pXStart As Single, ByVal pYStart As Single, ByVal pXStop As Single)
        With mHeader

            ' Nothing is drawn when all three header texts are empty.
            If .LeftText = "" And .CenterText = "" And .RightText = "" Then Exit Sub

            Dim oFontBrush As New SolidBrush(Color.Black)

            Dim fXWidth As Single = pXStop - pXStart

            ' The header height is recomputed for this Graphics before it is used as the measuring
            ' height.
            .HeightReset(pG)
            ' Each text is measured within the full header width and height, so long text is
            ' wrapped inside that strip.
            Dim oModSize As New SizeF(fXWidth, .Height)

            Dim fCenter As Single = pXStart + fXWidth / 2

            Dim tText As String = StdText(.LeftText)
            Dim oSizeLeft As SizeF = pG.MeasureString(tText, .LeftFont, oModSize)
            ' Each text ends 4 units above pYStart, e.g. pYStart 100 and a text 14 high gives a
            ' top of 82.
            Dim fYLoc As Single = pYStart - oSizeLeft.Height - 4
            pG.DrawString(tText, .LeftFont, oFontBrush, pXStart, fYLoc)

            tText = StdText(.CenterText)
            Dim oSizeCenter As SizeF = pG.MeasureString(tText, .CenterFont, oModSize)
            ' Centring traced: pXStart 0, pXStop 800 and a text 120 wide gives fCenter 400 and x
            ' 340.
            Dim fXLoc As Single = fCenter - oSizeCenter.Width / 2
            fYLoc = pYStart - oSizeCenter.Height - 4

            pG.DrawString(tText, .CenterFont, oFontBrush, fXLoc, fYLoc)

            tText = StdText(.RightText)
            Dim oSizeRight As SizeF = pG.MeasureString(tText, .RightFont, oModSize)
            ' The right text ends at pXStop, e.g. a text 90 wide at pXStop 800 starts at 710.
            fXLoc = pXStop - oSizeRight.Width
            fYLoc = pYStart - oSizeRight.Height - 4
            pG.DrawString(tText, .RightFont, oFontBrush, fXLoc, fYLoc)

            oFontBrush.Dispose()

        End With
    End Sub

    ''' <summary>
    ''' Replaces a field that is exactly a date or time token with the current value: "&amp;d" gives
    ''' the date, "&amp;dt" the date and a 12-hour time, "&amp;t" the time. Tokens inside other text
    ''' are not replaced, so "Printed &amp;d" prints as written.
    ''' </summary>
    Private Function StdText(ByVal pText As String) As String
        If pText = "" Then Return ""

        Select Case pText
            Case "&d", "&D"
                Return Format(Now, "MM/dd/yyyy")

            Case "&dt", "&DT"
                Return Format(Now, "MM/dd/yyyy hh:mm:ss tt")

            Case "&t", "&T"
                Return Format(Now, "hh:mm:ss tt")

            Case Else
                Return pText
        End Select

    End Function

    ''' <summary>
    ''' Draws the footer with the top of each text at pYStart, unlike the header, which is placed
    ''' above its line. Left text starts at pXStart, center text is centred between the two X
    ''' values, right text ends at pXStop.
    ''' </summary>
    Public Sub PrintFooter(ByVal pG As Graphics, ByVal pXStart As Single, ByVal pYStart As Single, ByVal pXStop As Single)
        With mFooter
            ' Nothing is drawn when all three footer texts are empty.
            If .LeftText = "" And .CenterText = "" And .RightText = "" Then Exit Sub

            Dim oFontBrush As New SolidBrush(Color.Black)

            Dim fXWidth As Single = pXStop - pXStart
            Dim fCenter As Single = pXStart + fXWidth / 2

            .HeightReset(pG)
            ' The left text is drawn without being measured; only the center and right texts need
            ' their widths.
            Dim fYLoc As Single = pYStart

            Dim tText As String = StdText(.LeftText)
            pG.DrawString(tText, .LeftFont, oFontBrush, pXStart, fYLoc)

            Dim oSizeField As New SizeF(fXWidth, .Height)
            tText = StdText(.CenterText)
            Dim oSizeCenter As SizeF = pG.MeasureString(tText, .CenterFont, oSizeField)
            Dim fXLoc As Single = fCenter - oSizeCenter.Width / 2
            pG.DrawString(tText, .CenterFont, oFontBrush, fXLoc, fYLoc)

            tText = StdText(.RightText)
            Dim oSizeRight As SizeF = pG.MeasureString(tText, .RightFont, oSizeField)
            fXLoc = pXStop - oSizeRight.Width
            pG.DrawString(tText, .RightFont, oFontBrush, fXLoc, fYLoc)

            oFontBrush.Dispose()

        End With
    End Sub

    Public Property PrintCalendarAtBottom() As Boolean
        Get
            Return mPropertiesChart.PrintCalendarAtBottom
        End Get
        Set(value As Boolean)
            mPropertiesChart.PrintCalendarAtBottom = value
        End Set
    End Property

    Public Property PrintCalendarOnRows() As Boolean
        Get
            Return mPropertiesChart.PrintCalendarOnRows
        End Get
        Set(value As Boolean)
            mPropertiesChart.PrintCalendarOnRows = value
        End Set
    End Property

    Public Property ChartRows() As colChartRows
        Get
            Return mChartRows
        End Get
        Set(ByVal Value As colChartRows)
            mChartRows = Value
        End Set
    End Property

    ''' <summary>
    ''' Sets mPageOrientation to 1 for landscape and 0 for portrait from mPageDefaults.
    ''' </summary>
    Private Sub InitPageOrientation()
        If mPageDefaults.Landscape = True Then
            mPageOrientation = 1
        Else
            mPageOrientation = 0
        End If
    End Sub

    Public Property DisplayMargins() As Boolean
        Get
            Return mDisplayMargins
        End Get
        Set(ByVal Value As Boolean)
            mDisplayMargins = Value
        End Set
    End Property

    Public Property PrintColor() As Boolean
        Get
            Return mPrintColor
        End Get
        Set(ByVal value As Boolean)
            mPrintColor = value
            ' Written into mPageDefaults as well, so it must be set.
            mPageDefaults.Color = value
        End Set
    End Property

    ''' <summary>
    ''' Like PageSource and Resolution, the setter also updates mPageDefaults. The print area is not
    ''' recomputed here; callers follow with ResetPrintPageArea.
    ''' </summary>
    Public Property PageSize() As PaperSize
        Get
            Return mPaperSize

        End Get
        Set(ByVal Value As PaperSize)
            mPaperSize = Value
            mPageDefaults.PaperSize = Value
        End Set

    End Property

    ''' <summary>
    ''' Applies the zone's page size and orientation to mPageDefaults and recomputes the page and
    ''' print bounds from them and the margins. Called after the printer, page size, orientation or
    ''' print quality changes.
    ''' </summary>
    Public Sub ResetPrintPageArea()
        If mPaperSize Is Nothing Then
            ' A zone with no paper size of its own takes the one from its page settings.
            mPaperSize = mPageDefaults.PaperSize
        Else
            mPageDefaults.PaperSize = mPaperSize
        End If
        If mPageOrientation = 1 Then
            mPageDefaults.Landscape = True
        Else
            mPageDefaults.Landscape = False
        End If
        SetPrintBounds()
    End Sub

    ''' <summary>
    ''' Page bounds are the paper in inches, turned for landscape. Print bounds are the part inside
    ''' the margins, which are held in hundredths of an inch. For example: Letter (850 x 1100) in
    ''' landscape with 50 margins all round gives a 11 x 8.5 page and a 10 x 7.5 print area at
    ''' (0.5, 0.5).
    ''' </summary>
    Private Sub SetPrintBounds()
        ' Uses mPageOrientation as it stands, so orientation must be set before the margins or
        ' paper size trigger a recompute.
        Dim lPaper As PaperSize = mPaperSize
        If lPaper Is Nothing Then lPaper = mPageDefaults.PaperSize
        Dim lWidthInches As Single = CSng(lPaper.Width / 100)
        Dim lHeightInches As Single = CSng(lPaper.Height / 100)

        If mPageOrientation = 1 Then
            Dim lSwap As Single = lWidthInches
            lWidthInches = lHeightInches
            lHeightInches = lSwap
        End If

        mPageBoundsInches = New RectangleF(0, 0, lWidthInches, lHeightInches)
        mPrintBoundsInches = New RectangleF(mMarginLeft / 100, mMarginTop / 100, _
                                            lWidthInches - (mMarginLeft + mMarginRight) / 100, _
                                            lHeightInches - (mMarginTop + mMarginBottom) / 100)
    End Sub

    ''' <summary>
    ''' Adds a size unless it is already among the values. The list is keyed by PaperName, so a
    ''' different size with a name already in the list makes Add throw; that is caught and logged,
    ''' and the earlier size stays. mCustomPageSizeList sees the change because it is the list's
    ''' live Values view.
    ''' </summary>
    Public Sub AddCustomPageSize(ByRef Value As PaperSize)

        If mCustomPageSizes.ContainsValue(Value) = True Then
            'Nothing to do, already in list
        Else
            Try
                mCustomPageSizes.Add(Value.PaperName, Value)

            Catch ex As Exception
                Debug.Print("cPrintZone:AddCustomPageSize PageSize:{0} Err:{1}", Value.ToString, ex.Message)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Removes by paper name; a name not in the list is simply not removed.
    ''' </summary>
    Public Sub RemoveCustomPageSize(ByVal Value As PaperSize)
        Try
            mCustomPageSizes.Remove(Value.PaperName)

        Catch ex As Exception
            Debug.Print("cPrintZone:Remove: " & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Casts the raw kind of the zone's paper size to PaperKind; mPaperSize must be set.
    ''' </summary>
    Public ReadOnly Property PageKind() As System.Drawing.Printing.PaperKind
        Get
            Return CType(mPaperSize.RawKind, PaperKind)

        End Get

    End Property

    Public ReadOnly Property PageSizes() As PrinterSettings.PaperSizeCollection
        Get
            Return mPageDefaults.PrinterSettings.PaperSizes

        End Get

    End Property

    Public Property PageSource() As PaperSource
        Get
            Return mPaperSource
        End Get
        Set(ByVal Value As PaperSource)
            mPaperSource = Value
            mPageDefaults.PaperSource = Value
        End Set
    End Property

    Public Property Resolution() As PrinterResolution
        Get
            Return mResolution
        End Get
        Set(ByVal Value As PrinterResolution)
            mResolution = Value
            mPageDefaults.PrinterResolution = Value
        End Set
    End Property

    Public Property PrinterName() As String
        Get
            Return mPrinterName
        End Get
        Set(ByVal value As String) 'Occurs when PrinterName is picked on the Margins Screen
            ' Changing the printer re-reads its margins and orientation from mPageDefaults and
            ' then recomputes the page and print area, in that order so the bounds use the
            ' refreshed orientation.
            mPrinterName = value
            mPageDefaults.PrinterSettings.PrinterName = value
            InitMargins()
            InitPageOrientation()
            ResetPrintPageArea()

        End Set

    End Property

    ''' <summary>
    ''' The first time the zone's properties chart has no page settings, the same objects are stored, so later
    ''' edits to mPageDefaults show through. After that, independent clones are stored.
    ''' </summary>
    Public Sub SavePrintSettings(Optional ByVal pCopies As Integer = 1)
        ' The document takes clones of the page settings so later edits to mPageDefaults do not
        ' reach it until the next save or print.
        mPrintProject.PrinterSettings = CType(mPageDefaults.PrinterSettings.Clone, Printing.PrinterSettings)
        mPrintProject.DefaultPageSettings = CType(mPageDefaults.Clone, PageSettings)

        If mPropertiesChart.PrintPageSettings Is Nothing = True Then
            mPropertiesChart.PrintSettings = mPageDefaults.PrinterSettings
            mPropertiesChart.PrintPageSettings = mPageDefaults
        Else
            mPropertiesChart.PrintSettings = CType(mPageDefaults.PrinterSettings.Clone, Printing.PrinterSettings)
            mPropertiesChart.PrintPageSettings = CType(mPageDefaults.Clone, PageSettings)

        End If

        ' Print to file is applied to the document in the same way as in Print.
        If mPrintToFile = True Then
            If mPrintToFileName = "" Then mPrintToFileName = My.Settings.DalreLiaProjectLastFilePath & "\" & mProject.Name & "_Zone" & mID
            mPrintProject.PrinterSettings.PrintToFile = True
            mPrintProject.PrinterSettings.PrintFileName = mPrintToFileName
        Else
            mPrintProject.PrinterSettings.PrintToFile = False
        End If

    End Sub

    Public ReadOnly Property Landscape() As Boolean
        Get
            ' Any value other than 0 reads as landscape here, while the orientation setter,
            ' LoadPrintZoneToPrintProject and SetPrintBounds treat only 1 as landscape.
            If mPageOrientation = 0 Then Return False
            Return True
        End Get
    End Property

    Public ReadOnly Property PageSources() As PrinterSettings.PaperSourceCollection
        Get
            Return mPageDefaults.PrinterSettings.PaperSources

        End Get

    End Property

    Public Property PageOrientation() As Integer
        Get
            Return mPageOrientation

        End Get
        Set(ByVal Value As Integer)
            ' Only mPageDefaults is updated; the print bounds are not recomputed here.
            mPageOrientation = Value
            If mPageOrientation = 1 Then
                mPageDefaults.Landscape = True
            Else
                mPageDefaults.Landscape = False

            End If
        End Set

    End Property

    Public ReadOnly Property PrintProject() As PrintDocument
        Get
            Return mPrintProject

        End Get

    End Property

    ''' <summary>
    ''' Attaches the zone to pChart and rebinds rows, properties chart and calendar from mProject,
    ''' which must already be set. The print document and mPageDefaults are then rebuilt from system
    ''' defaults with the zone's printer, paper and margin values applied.
    ''' </summary>
    Public Sub SetChart(ByVal pChart As frmChart)
        mChart = pChart
        mChartRows = mChart.ChartRows
        mPropertiesChart = mProject.PropertiesChart
        mChartRows = mChart.ChartRows
        mProjectSpan = mProject.ProjSpan

        ' Rebuilds mPrintProject, which also moves the WithEvents print handlers to the new
        ' document.
        CreateNewPrintProjectFromPrintZone()
        LoadPrintZoneToPrintProject()
        SetBrushes()

    End Sub

    ''' <summary>
    ''' Re-finds the start and end rows from their stored row numbers, falling back to the first and
    ''' last rows when a number no longer exists, e.g. an end number of 41 after row 41 is deleted
    ''' gives the last row.
    ''' </summary>
    Public Sub ReSetMinMaxRows()
        'Added for when last row is deleted
        '----------------------------------------------------------------------------------
        If mStartRowNumber = Nothing Then mStartRowNumber = 1
        ' A stored number of 0 means no row: the start becomes row 1 and the end the row count,
        ' e.g. 40 rows gives row 40.
        If mEndRowNumber = Nothing Then mEndRowNumber = mChartRows.Count
        ' The StartRow and EndRow setters are used so the stored row numbers and the end row's Y
        ' follow the rows found.
        StartRow = mChartRows.ItemWithRowNumberOf(mStartRowNumber)
        If mStartRow Is Nothing = True Then StartRow = mChartRows.FirstRow
        EndRow = mChartRows.ItemWithRowNumberOf(mEndRowNumber)

        If mEndRow Is Nothing = True Then EndRow = mChartRows.LastRow
        '----------------------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Disposes any existing drawing tools before creating new ones, so repeated calls do not leave
    ''' GDI objects behind; needed after loading or copying, because these fields are not
    ''' serialized.
    ''' </summary>
    Public Sub SetBrushes()

        If mPrintBoxPen Is Nothing = False Then mPrintBoxPen.Dispose()
        If mPrintBoxSelectedPen Is Nothing = False Then mPrintBoxSelectedPen.Dispose()
        If mZoneTextBrush Is Nothing = False Then mZoneTextBrush.Dispose()
        If mZoneTextFont Is Nothing = False Then mZoneTextFont.Dispose()
        If mZoneTextSelectedFont Is Nothing = False Then mZoneTextSelectedFont.Dispose()
        If mMarginBrush Is Nothing = False Then mMarginBrush.Dispose()

        ' The zone outline is a 1 pixel dotted pen, widened to 3 pixels when the zone is selected.
        mPrintBoxPen = New Pen(Color.FromArgb(250, 255, 140, 0), 1)
        mPrintBoxPen.DashStyle = DashStyle.Dot
        mPrintBoxSelectedPen = New Pen(Color.FromArgb(250, 255, 140, 0), 3)
        mPrintBoxSelectedPen.DashStyle = DashStyle.Dot
        mZoneTextBrush = New SolidBrush(Color.FromArgb(250, 255, 140, 0))
        mZoneTextFont = New Font("Arial", 24, FontStyle.Regular)
        mZoneTextSelectedFont = New Font("Arial", 24, FontStyle.Bold)

        ' The margin brush uses the same RGB at alpha 50, so the margin bands are mostly
        ' transparent over the chart.
        mMarginBrush = New SolidBrush(Color.FromArgb(50, 255, 140, 0))

    End Sub

    ''' <summary>
    ''' Default property, so a zone can be tested as zone(pt); a box with no positive width or
    ''' height never contains a point.
    ''' </summary>
    Default Public ReadOnly Property Contains(ByVal pPt As Point) As Boolean
        Get

            If mPrintBox.Width > 0 And mPrintBox.Height > 0 Then
                If mPrintBox.Contains(pPt) = True Then
                    Return True
                End If
            End If

            Return False
        End Get
    End Property

    Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal Value As Boolean)
            mSelected = Value
        End Set
    End Property
    Public Property Moving() As Boolean
        Get
            Return mMoving
        End Get
        Set(ByVal Value As Boolean)
            mMoving = Value
        End Set
    End Property

    Public Property MovingCenter() As Boolean
        Get
            Return mMovingCenter

        End Get

        Set(ByVal Value As Boolean)
            mMovingCenter = Value

        End Set

    End Property

    Public Property Creating() As Boolean
        Get
            Return mCreating
        End Get
        Set(ByVal Value As Boolean)
            mCreating = Value
        End Set
    End Property

    Public Property MarginLeft() As Single
        Get
            Return mMarginLeft
        End Get
        Set(ByVal Value As Single)
            mMarginLeft = Value
            ' Hundredths of an inch to pixels, e.g. 50 at 96 pixels per inch gives 48; all four
            ' margins use the X resolution.
            mMarginLeftPixels = CInt(Value / 100 * sPixelsXPerInch)
            ' mPageDefaults must be set before any margin setter runs.
            mPageDefaults.Margins.Left = CInt(Value)
            ' Each margin setter recomputes page and print bounds, so setting all four recomputes
            ' them four times.
            SetPrintBounds()

        End Set
    End Property

    Public Property MarginTop() As Single

        Get
            Return mMarginTop

        End Get

        Set(ByVal Value As Single)
            mMarginTop = Value
            ' The top margin is converted with the X resolution, as are the other margins.
            mMarginTopPixels = CInt(Value / 100 * sPixelsXPerInch)
            mPageDefaults.Margins.Top = CInt(Value)
            SetPrintBounds()

        End Set

    End Property

    Public Property MarginRight() As Single

        Get
            Return mMarginRight

        End Get

        Set(ByVal Value As Single)
            mMarginRight = Value
            mMarginRightPixels = CInt(Value / 100 * sPixelsXPerInch)
            mPageDefaults.Margins.Right = CInt(Value)
            SetPrintBounds()

        End Set

    End Property

    Public ReadOnly Property PrintAreaHeightInches() As Single
        Get
            Return mPrintBoundsInches.Height
        End Get
    End Property

    Public ReadOnly Property PrintAreaWidthInches() As Single
        Get
            Return mPrintBoundsInches.Width
        End Get
    End Property

    ''' <summary>
    ''' Chart inches that fit on the printed height at the row scale, e.g. 7.5 inches at a scale of
    ''' 0.5 covers 15 inches of chart.
    ''' </summary>
    Public ReadOnly Property PrintAreaHeightScaledInches() As Single
        Get
            Return mPrintBoundsInches.Height / mPrintScaleRow
        End Get
    End Property

    Public ReadOnly Property PrintAreaWidthScaledInches() As Single
        Get
            Return mPrintBoundsInches.Width / mPrintScaleDay
        End Get
    End Property

    ''' <summary>
    ''' Print height minus the calendar strips printed at the top, the bottom or both, e.g. 7.5
    ''' inches with both calendars at a hypothetical 0.4 inches each leaves 6.7. The strip height
    ''' comes from cCalendarDay.sCalendarHeightInches, whereas TotalCalendarHeightInches reads it
    ''' from mProjectSpan.
    ''' </summary>
    Public ReadOnly Property ChartHeightInches() As Single
        Get
            'Used By: CalculatePageFitRowsOnPage()

            Dim iCalHeight As Single
            Dim bAdjustHt As Boolean = False
            If mPropertiesChart.PrintCalendarAtTop = True And mPropertiesChart.PrintCalendarAtBottom = True Then
                iCalHeight = cCalendarDay.sCalendarHeightInches * 2
                bAdjustHt = True
            ElseIf mPropertiesChart.PrintCalendarAtTop = True Then
                iCalHeight = cCalendarDay.sCalendarHeightInches
                bAdjustHt = True
            ElseIf mPropertiesChart.PrintCalendarAtBottom = True Then
                iCalHeight = cCalendarDay.sCalendarHeightInches
                bAdjustHt = True
            End If

            If bAdjustHt = True Then
                Return mPrintBoundsInches.Height - iCalHeight
            End If

            Return mPrintBoundsInches.Height

        End Get
    End Property

    ''' <summary>
    ''' Same height as ChartHeightInches, turned into whole screen pixels with the Y resolution and
    ''' returned as Single.
    ''' </summary>
    Public ReadOnly Property ChartHeightPixels() As Single
        Get
            'Used By: CalculatePageFitRowsOnPage()

            Dim iCalHeight As Single
            Dim bAdjustHt As Boolean = False
            If mPropertiesChart.PrintCalendarAtTop = True And mPropertiesChart.PrintCalendarAtBottom = True Then
                iCalHeight = cCalendarDay.sCalendarHeightInches * 2
                bAdjustHt = True
            ElseIf mPropertiesChart.PrintCalendarAtTop = True Then
                iCalHeight = cCalendarDay.sCalendarHeightInches
                bAdjustHt = True
            ElseIf mPropertiesChart.PrintCalendarAtBottom = True Then
                iCalHeight = cCalendarDay.sCalendarHeightInches
                bAdjustHt = True
            End If

            If bAdjustHt = True Then
                Return CInt((mPrintBoundsInches.Height - iCalHeight) * sPixelsYPerInch)
            End If

            Return CInt(mPrintBoundsInches.Height * sPixelsYPerInch)

        End Get

    End Property

    Public ReadOnly Property PrintAreaHeightScaledPixels() As Single
        Get
            Return mPrintBoundsInches.Height / mPrintScaleRow * sPixelsYPerInch
        End Get

    End Property

    Public ReadOnly Property PrintAreaWidthScaledPixels() As Single
        Get
            Return mPrintBoundsInches.Width / mPrintScaleDay * sPixelsXPerInch
        End Get

    End Property
    Public ReadOnly Property PageBoundsInches() As RectangleF
        Get
            Return mPageBoundsInches

        End Get

    End Property

    ''' <summary>
    ''' Paper size in screen pixels at origin 0,0, e.g. 11 x 8.5 inches at 96 pixels per inch gives
    ''' 1056 x 816.
    ''' </summary>
    Public ReadOnly Property PageBoundsPixels() As Rectangle
        Get
            Dim oRect As New Rectangle(0, 0, CInt(mPageBoundsInches.Width * sPixelsXPerInch), CInt(mPageBoundsInches.Height * sPixelsYPerInch))
            Return oRect

        End Get

    End Property
    ''' <summary>
    ''' Print area size in screen pixels at origin 0,0; the margin offsets are not included.
    ''' </summary>
    Public ReadOnly Property PrintBoundsPixels() As Rectangle
        Get
            Dim oRect As New Rectangle(0, 0, CInt(mPrintBoundsInches.Width * sPixelsXPerInch), CInt(mPrintBoundsInches.Height * sPixelsYPerInch))
            Return oRect

        End Get

    End Property
    ''' <summary>
    ''' Rectangle of the zone's chart part on a page, in screen pixels: it starts below the top
    ''' calendar when one is printed, is as wide as the print area, and is as tall as the zone's
    ''' display rows. mStartRow and mEndRow must be set.
    ''' </summary>
    Public ReadOnly Property ChartBoundsPixels() As Rectangle
        Get
            'Used By: PrintZoneToChartBoundsPixels()

            Dim iLeft As Integer
            Dim iTop As Integer
            Dim iHeight As Integer

            Dim iChartResourceHeightIn As Single
            If mProject.mDisplayResourceGraph = True Then iChartResourceHeightIn = mChart.ResourceGraphHeightInches()

            Dim iCalHeight As Single
            If mPropertiesChart.PrintCalendarAtTop = True And mPropertiesChart.PrintCalendarAtBottom = True Then
                iCalHeight = cCalendarDay.sCalendarHeightInches * 2
                iLeft = 0
                iTop = CInt(cCalendarDay.sCalendarHeightInches * sPixelsYPerInch)
            ElseIf mPropertiesChart.PrintCalendarAtTop = True Then
                iCalHeight = cCalendarDay.sCalendarHeightInches
                iLeft = 0
                iTop = CInt(cCalendarDay.sCalendarHeightInches * sPixelsYPerInch)
            ElseIf mPropertiesChart.PrintCalendarAtBottom = True Then
                iCalHeight = cCalendarDay.sCalendarHeightInches
                iLeft = 0
                iTop = 0
            Else
                iLeft = 0
                iTop = 0
            End If

            Dim iWidth As Integer = CInt(mPrintBoundsInches.Width * sPixelsXPerInch)
            ' Rows counted by display row number inclusive, e.g. display rows 5 to 14 give 10
            ' rows; at 0.25 inches and 96 pixels per inch the height is 240.
            Dim iYRowCount As Integer = mEndRow.DisplayRowNumber - mStartRow.DisplayRowNumber + 1
            iHeight = CInt(iYRowCount * mProject.mRowHeightInches * sPixelsYPerInch)

            Dim oRect As New Rectangle(iLeft, iTop, iWidth, iHeight)
            Return oRect

        End Get

    End Property


    Public ReadOnly Property PageBoundsWidthInches() As Single
        Get
            Return mPageBoundsInches.Width
        End Get

    End Property

    Public ReadOnly Property PageBoundsHeightInches() As Single
        Get
            Return mPageBoundsInches.Height
        End Get

    End Property

    Public Property MarginBottom() As Single
        Get
            Return mMarginBottom

        End Get

        Set(ByVal Value As Single)
            mMarginBottom = Value
            mMarginBottomPixels = CInt(Value / 100 * sPixelsXPerInch)
            mPageDefaults.Margins.Bottom = CInt(Value)
            SetPrintBounds()

        End Set

    End Property

    Public ReadOnly Property Project() As cDalreliaProject
        Get
            ' Reads the project through the chart form rather than mProject, so mChart must be
            ' set.
            Return mChart.Project

        End Get

    End Property

    Public Property Chart() As frmChart
        Get
            Return mChart

        End Get

        Set(ByVal Value As frmChart)
            mChart = Value

        End Set

    End Property

    Public Property ScaleLockDay() As Boolean
        Get
            Return mScaleLockDay
        End Get
        Set(ByVal Value As Boolean)
            ' Setting either lock re-snaps the box width to the day span, e.g. a start day at
            ' XStartPixels 200 and an end day at XEndPixels 680 give a width of 480.
            mScaleLockDay = Value


            If mStartDay Is Nothing = False And mEndDay Is Nothing = False Then
                'This Recalculates the Day setting for the zone after a is day size is
                'changed during stand alone PrintZone mode
                mPrintBox.Width = mEndDay.XEndPixels - mStartDay.XStartPixels
            End If


        End Set
    End Property

    Public Property ScaleLockRow() As Boolean
        Get
            Return mScaleLockRow
        End Get

        Set(ByVal Value As Boolean)
            mScaleLockRow = Value

            ' Height re-snapped to the row span, from the start row's top to the end row's bottom.
            If mEndRow Is Nothing = False And mStartRow Is Nothing = False Then 'Recalculate the YRow size after row height change
                mPrintBox.Height = mEndRow.DisplayRowBottom - mStartRow.DisplayRowTop
            End If

        End Set
    End Property


    ''' <summary>
    ''' Makes the box tall enough for mSpanRows + 1 rows so SetPrintZoneEndRow, which probes 2
    ''' pixels above the bottom, lands on the last row of the span, then sets the height for the
    ''' span. Traced with 20 rows at 0.25 inches, 96 pixels per inch and 24-pixel rows: first 504,
    ''' then 456.
    ''' </summary>
    Public Sub SetPrintZoneHeightToPageHeightForScale()
        mPrintBox.Height = CInt((mSpanRows + 1) * mProject.mRowHeightInches * sPixelsYPerInch)
        SetPrintZoneEndRow()
        mPrintBox.Height = CInt(mProject.mRowHeightPixels * (mSpanRows - 1))

    End Sub

    Public Property ID() As Long
        Get
            Return mID

        End Get

        Set(ByVal Value As Long)
            ' IDs of 0 or below are ignored.
            If Value > 0 Then
                mID = Value
                ' A name still starting with the default prefix is rebuilt from the new ID, e.g.
                ' "PrintZone#004 Copy" given ID 9 becomes "PrintZone#009"; names that do not start
                ' with the prefix are kept.
                If Left(Me.Name, 10) = "PrintZone#" Then Me.Name = "PrintZone#" & Format(mID, "000")

            End If

        End Set

    End Property

    Public Property Name() As String
        Get
            Return mName

        End Get

        Set(ByVal Value As String)
            mName = Value

        End Set

    End Property

    ''' <summary>
    ''' Hides the zone form rather than closing it, so Refresh can show it again.
    ''' </summary>
    Public Sub CloseDisplay()

        If ofZone Is Nothing = False Then
            ofZone.Hide()
        End If

    End Sub

    ''' <summary>
    ''' Fixes the day span from a day width and the current day scale, then moves the end day to
    ''' match and snaps the box. Days = print width / inches per day / scale, rounded by CInt, e.g.
    ''' 10 / 0.2 / 2.5 = 20 days, the inverse of SetSpanDays. Errors such as a missing start day are
    ''' logged and leave the zone as it was reached.
    ''' </summary>
    Public Sub SetSpanDaysForScale(ByVal pCalZID As Integer, ByVal pInchesPerDay As Single)
        Try
            Dim iDays As Integer = CInt(mPrintBoundsInches.Width / pInchesPerDay / mPrintScaleDay)
            mSpanDays = iDays

            ' The end day is mSpanDays − 1 display days after the start, skipping the chart's
            ' hidden days, e.g. 20 days ends 19 display days on.
            If mSpanDays > 0 Then
                Dim oDay As cCalendarDay = mProjectSpan.DayForDisplayDaysFromDate(pCalZID, mStartDay, mSpanDays - 1, mProject.ProjSpan.ChartHiddenDays)
                If oDay Is Nothing = False Then
                    mEndDay = oDay
                Else
                    ' When the span runs past the calendar, the last day of the project span ends
                    ' the zone.
                    mEndDay = mProjectSpan.Lastday
                End If
                ' Snapped against the project's chart start day so the box covers whole day cells.
                SnapZoneToDaySpan(mProject.mChartStartDay)
            End If

        Catch ex As Exception
            Debug.Print("cPrintZone.SetSpanDaysForScale Error - {0}", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The rows that fit are (page height − scaled calendar height) / scaled row height, truncated
    ''' toward zero. For example: (7.5 − 0.8) / 0.25 = 26.8, giving 26 rows. The quotient is rounded
    ''' to 4 places first, since the Single scale that SetSpanRows works out for 7 rows brings back
    ''' 6.9999995 here. When the end row cannot be found, the last row is used and the box is not
    ''' snapped.
    ''' </summary>
    Public Sub SetSpanRowsForScale(ByVal pInchesPerRow As Single)
        Try
            Dim fRow As Single = (mPrintBoundsInches.Height - TotalCalendarHeightInches() * mPrintScaleRow) / (pInchesPerRow * mPrintScaleRow)
            mSpanRows = CType(Int(Math.Round(fRow, 4)), Integer)

            If mSpanRows > 0 Then
                ' The end row is mSpanRows − 1 printed rows after the start row, e.g. 26 rows ends
                ' 25 rows on.
                Dim oRow As cChartRow = mChartRows.RowForPrintRowsFromRow(mStartRow, mSpanRows - 1)
                If oRow Is Nothing = False Then
                    EndRow = oRow
                    SnapZoneToRowSpan()
                Else
                    EndRow = mChartRows.LastRow
                End If

            End If

        Catch ex As Exception
            Debug.Print("cPrintZone.SetSpanRowsForScale Error - {0}", ex.Message)

        End Try
    End Sub
    Public ReadOnly Property SpanDays() As Integer
        Get
            Return mSpanDays
        End Get
    End Property
    Public ReadOnly Property SpanRows() As Integer
        Get
            Return mSpanRows
        End Get
    End Property

    Public Property Box() As Rectangle
        Get
            Return mPrintBox

        End Get

        Set(ByVal Value As Rectangle)
            mPrintBox = Value
            ' A new box re-derives the start and end rows, then the days, using calendar ID 0.
            SetPrintZoneBoundaries(0)

        End Set

    End Property

    ''' <summary>
    ''' Draws the zone on the chart: rebuilds the box from its days and rows unless a drag is under
    ''' way, draws the outline, both diagonals and five "Zone-N" labels, and for a selected zone
    ''' fills the margin bands and refreshes the zone form.
    ''' </summary>
    Public Sub Display(ByVal pG As Graphics, ByVal pChartStartDay As cCalendarDay, ByVal pChartStartRow As cChartRow)

        ' Rows are re-found from their numbers first, so deleted rows do not leave the zone
        ' pointing at missing rows.
        ReSetMinMaxRows()

        ' An empty box is not drawn.
        If mPrintBox.IsEmpty = True Then Exit Sub

        ' During a drag the box keeps the position the mouse gave it; otherwise it is placed from
        ' the start day relative to the chart start day and the start row relative to the chart
        ' start row.
        If mMoving = False Then
            mPrintBox.X = mStartDay.XStartPixels - pChartStartDay.XStartPixels
            mPrintBox.Y = mStartRow.DisplayRowTop - pChartStartRow.DisplayRowTop

            mPrintBox.Width = mEndDay.XEndPixels - mStartDay.XStartPixels
            ' While printing, the height comes from the rows' print coordinates rather than their
            ' display coordinates.
            If sPrinting = True Then
                mPrintBox.Height = mEndRow.PrintRowBottom - mStartRow.PrintRowTop
            Else
                mPrintBox.Height = mEndRow.DisplayRowBottom - mStartRow.DisplayRowTop
            End If
        End If

        ' A zero-size box is only logged; drawing continues.
        If mPrintBox.Width = 0 Or mPrintBox.Height = 0 Then
            Debug.Print("cPrintZone:display - Invalid PrintBox")
        End If

        Dim oZoneBrush As Pen
        Dim oTextFont As Font
        ' The selected zone gets the wide pen and the bold font.
        If mSelected = True Then
            oZoneBrush = mPrintBoxSelectedPen
            oTextFont = mZoneTextSelectedFont
        Else
            oZoneBrush = mPrintBoxPen
            oTextFont = mZoneTextFont
        End If

        Try
            pG.DrawRectangle(oZoneBrush, mPrintBox)
            pG.DrawLine(oZoneBrush, mPrintBox.Left, mPrintBox.Top, mPrintBox.Right, mPrintBox.Bottom)
            pG.DrawLine(oZoneBrush, mPrintBox.Left, mPrintBox.Bottom, mPrintBox.Right, mPrintBox.Top)
            ' Labels sit 5 pixels inside the top corners and 20 pixels above the bottom; the
            ' right-hand ones start 65 pixels left of the right edge.
            pG.DrawString("Zone-" & CStr(mID), oTextFont, mZoneTextBrush, mPrintBox.Left + 5, mPrintBox.Top + 5)
            pG.DrawString("Zone-" & CStr(mID), oTextFont, mZoneTextBrush, mPrintBox.Right - 65, mPrintBox.Top + 5)
            pG.DrawString("Zone-" & CStr(mID), oTextFont, mZoneTextBrush, mPrintBox.Left + 5, mPrintBox.Bottom - 20)
            pG.DrawString("Zone-" & CStr(mID), oTextFont, mZoneTextBrush, mPrintBox.Right - 65, mPrintBox.Bottom - 20)
            ' The fifth label sits just right of and above the box's middle.
            pG.DrawString("Zone-" & CStr(mID), oTextFont, mZoneTextBrush, mPrintBox.Left + CInt(mPrintBox.Width / 2) + 10, mPrintBox.Top + CInt(mPrintBox.Height / 2) - 10)

            'Draw Margins (if selected)
            '----------------------------------------------------------
            If mSelected = True And mDisplayMargins = True Then
                ' Margin bands are rebuilt from the pixel margins on every draw, so they follow
                ' the box.
                CreateMarginZones()
                'Draw Margin Zones
                '--------------------------------------------------------------------------------
                If mMarginBoxLeft.IsEmpty = False Then pG.FillRectangle(mMarginBrush, mMarginBoxLeft)
                If mMarginBoxRight.IsEmpty = False Then pG.FillRectangle(mMarginBrush, mMarginBoxRight)
                If mMarginBoxTop.IsEmpty = False Then pG.FillRectangle(mMarginBrush, mMarginBoxTop)
                If mMarginBoxBottom.IsEmpty = False Then pG.FillRectangle(mMarginBrush, mMarginBoxBottom)

                ' The zone form is taken from the chart when this zone does not have it yet.
                If ofZone Is Nothing = True Then
                    ofZone = mChart.ofPrintZone
                End If
                ofZone.Refresh()

            End If

        Catch ex As Exception
            Debug.Print("cPrintZone:Display Error - {0}", ex.Message)
        End Try

    End Sub

    Public Property MarginBrush() As SolidBrush
        Get
            ' When no brush was set, a translucent DarkGray one is created on first use.
            If mMarginBrush Is Nothing Then
                Dim oColor As Color = Color.FromArgb(50, Color.DarkGray)
                mMarginBrush = New SolidBrush(oColor)
            End If
            Return mMarginBrush
        End Get
        Set(ByVal Value As SolidBrush)
            mMarginBrush = Value
        End Set
    End Property

    Public Sub MarginBrushUpdate(ByVal pBrush As System.Drawing.SolidBrush)
        MarginBrush = pBrush

    End Sub

    Public ReadOnly Property MouseOverPrintZoneEdge() As Boolean
        Get
            Return mMouseOverPrintZoneEdge
        End Get
    End Property

    Public ReadOnly Property MouseOverEdge() As Boolean
        Get
            If mMouseOverPrintZoneEdge = True Then Return True
            Return False

        End Get

    End Property

    Public ReadOnly Property MouseOverPrintZone() As Boolean
        Get
            If mMouseOverPrintZone = True Then
                Return True
            End If

            Return False
        End Get

    End Property

    ''' <summary>
    ''' Handles a mouse move over the chart. Both the day and row where the drag started and those
    ''' under the mouse must be known, or nothing moves. The zone moves or resizes only when the
    ''' last Over call found the mouse on an edge, the center or inside the box, and mMoving then
    ''' stays set until the caller clears it.
    ''' </summary>
    Public Sub Move(ByVal pMouseStartX As Integer, _
                    ByVal pMouseStartY As Integer, _
                    ByVal pMouseX As Integer, _
                    ByVal pMouseY As Integer, _
                    ByRef pMouseStartDay As cCalendarDay, _
                    ByRef pMouseStartRow As cChartRow, _
                    ByRef pMouseAtDay As cCalendarDay, _
                    ByRef pMouseAtRow As cChartRow)

        'Called from Private Sub MoveSelectedTasks in module frmChart on MouseMove Event
        '--------------------------------------------------------------------------------

        If pMouseStartDay Is Nothing = True Or pMouseStartRow Is Nothing = True Then
            ' Without a start day and row there is nothing to measure the drag from.
            Debug.Print("cPrintZone:Move - MouseStartDay or Row is nothing")
            Exit Sub
        End If

        If pMouseAtDay Is Nothing = True Or pMouseAtRow Is Nothing = True Then
            Debug.Print("cPrintZone:Move - MouseAtDay or Row is nothing")
            Exit Sub
        End If

        If mMouseOverPrintZoneEdge = True Or mMouseOverPrintZone = True Then
            mMoving = True
            MovePrintZone(pMouseStartX, pMouseStartY, pMouseX, pMouseY, pMouseStartDay, pMouseStartRow, pMouseAtDay, pMouseAtRow)

        End If

    End Sub

    ''' <summary>
    ''' Aligns the box to whole day cells: X from the start day's left edge relative to
    ''' pChartStartDay, width to the end day's right edge. Traced: chart start 100, start day 340
    ''' and end day XEndPixels 820 give X 240 and width 480. Spans of one day or fewer are left as
    ''' they are.
    ''' </summary>
    Public Sub SnapZoneToDaySpan(ByVal pChartStartDay As cCalendarDay)
        'Pass in the Chart.ChartStartDay object (ofChart=frmChart)
        Dim iChartStartXPixels As Integer = pChartStartDay.XStartPixels
        ' Both days must be set for the box to be placed.
        If mStartDay Is Nothing = True Or mEndDay Is Nothing = True Then Exit Sub
        If mSpanDays <= 1 Then
            Exit Sub
        End If

        'We use .XStartPixels instead of .XCenterPixels so that nothing that starts on an earlier day will be included
        'like a milestone on the first day, then the zone would only show the right side of the milestone.  This method 
        'will include the entire milestone at the edge
        mPrintBox.X = mStartDay.XStartPixels - iChartStartXPixels
        mPrintBox.Width = mEndDay.XEndPixels - mStartDay.XStartPixels

    End Sub

    Public Sub SnapZoneToRowSpan()

        If mStartRow Is Nothing = True Or mEndRow Is Nothing = True Then Exit Sub
        ' Y is the start row's DisplayRowTop as it stands; no chart start row is subtracted here,
        ' unlike in Display.
        mPrintBox.Y = mStartRow.DisplayRowTop
        mPrintBox.Height = mEndRow.DisplayRowBottom - mPrintBox.Y

    End Sub

    ''' <summary>
    ''' Shows and redraws the zone form; ofZone must be set.
    ''' </summary>
    Public Sub Refresh()
        ofZone.Show()
        ofZone.Refresh()

    End Sub

    ''' <summary>
    ''' Builds the four margin bands around the box. The left and right bands run the full height
    ''' including the top and bottom margins, and the top and bottom bands the full width including
    ''' the side margins, so the corners are covered twice. A zero margin gives an empty rectangle,
    ''' which Display skips.
    ''' </summary>
    Private Sub CreateMarginZones()

        ' Traced for a box at (100, 50) sized 400 x 300 with 48-pixel margins: left band at (52,
        ' 2), 48 wide and 396 high.
        If mMarginLeftPixels > 0 Then
            mMarginBoxLeft = New Rectangle
            mMarginBoxLeft.X = mPrintBox.Left - mMarginLeftPixels
            mMarginBoxLeft.Y = mPrintBox.Top - mMarginTopPixels
            mMarginBoxLeft.Width = mMarginLeftPixels
            mMarginBoxLeft.Height = mPrintBox.Height + mMarginTopPixels + mMarginBottomPixels
        Else
            mMarginBoxLeft = New Rectangle
        End If


        If mMarginRightPixels > 0 Then
            mMarginBoxRight = New Rectangle
            mMarginBoxRight.X = mPrintBox.Right
            mMarginBoxRight.Y = mPrintBox.Top - mMarginTopPixels
            mMarginBoxRight.Width = mMarginRightPixels
            mMarginBoxRight.Height = mPrintBox.Height + mMarginTopPixels + mMarginBottomPixels
        Else
            mMarginBoxRight = New Rectangle
        End If


        If mMarginTopPixels > 0 Then
            mMarginBoxTop = New Rectangle
            mMarginBoxTop.X = mPrintBox.Left - mMarginLeftPixels
            mMarginBoxTop.Y = mPrintBox.Top - mMarginTopPixels
            mMarginBoxTop.Width = mPrintBox.Width + mMarginLeftPixels + mMarginRightPixels
            mMarginBoxTop.Height = mMarginTopPixels
        Else
            mMarginBoxTop = New Rectangle
        End If


        If mMarginBottomPixels > 0 Then
            mMarginBoxBottom = New Rectangle
            mMarginBoxBottom.X = mPrintBox.Left - mMarginLeftPixels
            mMarginBoxBottom.Y = mPrintBox.Bottom
            mMarginBoxBottom.Width = mPrintBox.Width + mMarginLeftPixels + mMarginRightPixels
            mMarginBoxBottom.Height = mMarginBottomPixels
        Else
            mMarginBoxBottom = New Rectangle
        End If

    End Sub

    ''' <summary>
    ''' Moves the zone so it starts at pStartDay and pStartRow, then rebuilds the day and row spans
    ''' from the given scales, which also sets the end day and row and snaps the box.
    ''' </summary>
    Public Sub MovePrintZoneToDayRow(ByVal pStartDay As cCalendarDay, _
                      ByVal pStartRow As cChartRow, _
                      ByVal pCalZID As Integer, _
                      ByVal pInchesPerDay As Single, _
                      ByVal pInchesPerRow As Single)
        If pStartDay Is Nothing = True Or pStartRow Is Nothing = True Then Exit Sub
        mStartDay = pStartDay
        StartRow = pStartRow

        ' The spans keep the current print scales, so the zone keeps its size in days and rows
        ' where the calendar and rows allow.
        SetSpanDaysForScale(pCalZID, pInchesPerDay)
        SetSpanRowsForScale(pInchesPerRow)

    End Sub

    ''' <summary>
    ''' Drags the left edge to pMouseX while the right edge stays put. A locked day scale or a
    ''' missing day leaves the zone unchanged.
    ''' </summary>
    Public Sub MovePrintZoneLeft(ByVal pMouseX As Integer, _
                                 ByVal pMouseY As Integer, _
                                 ByRef pMouseAtDay As cCalendarDay)
        Dim iX As Integer
        Dim iWidth As Integer

        If mScaleLockDay = True Then Exit Sub

        If pMouseAtDay Is Nothing = True Then
            Debug.Print("cPrintZone:MovePrintZoneLeft - pMouseAtDay is nothing")
            Exit Sub
        End If

        If mStartDay Is Nothing = True Or mEndDay Is Nothing = True Then
            Debug.Print("cPrintZone:MovePrintZoneLeft - mStartDay or mEndDay is nothing")
            Exit Sub
        End If

        iX = pMouseX
        ' New width is right edge minus mouse X, e.g. right 600 and mouse 450 gives X 450 and
        ' width 150; a mouse at or past the right edge gives no positive width and is ignored.
        iWidth = mPrintBox.Right - iX
        If iWidth > 0 Then
            mPrintBox.X = iX
            mPrintBox.Width = iWidth

            ' The start day and the day scale change only once the mouse reaches a different day.
            If pMouseAtDay <> mStartDay Then
                mStartDay = pMouseAtDay
                SetSpanDays()
            End If

        End If

    End Sub


    Public Property StartRow() As cChartRow
        Get
            Return mStartRow
        End Get
        Set(ByVal value As cChartRow)
            mStartRow = value
            ' A missing row stores number 0, which ReSetMinMaxRows reads as row 1.
            If value Is Nothing = True Then
                mStartRowNumber = 0

            Else
                mStartRowNumber = value.ChartRowNumber

            End If
        End Set
    End Property

    Public Property EndRow() As cChartRow
        Get
            Return mEndRow
        End Get
        Set(ByVal Value As cChartRow)
            mEndRow = Value
            If Value Is Nothing = True Then
                mEndRowNumber = 0
                mPrintEndRowY = 0
            Else
                mEndRowNumber = Value.ChartRowNumber
                ' The end Y is the row's display bottom as it stands, without the clamp that
                ' SetPrintZoneEndRow applies.
                mPrintEndRowY = mEndRow.DisplayRowBottom
            End If

        End Set
    End Property
    ''' <summary>
    ''' Drags the top edge to pMouseY while the bottom stays put. A locked row scale or a missing
    ''' row leaves the zone unchanged.
    ''' </summary>
    Public Sub MovePrintZoneUp(ByVal pMouseX As Integer, _
                             ByVal pMouseY As Integer, _
                             ByRef pMouseAtRow As cChartRow)

        Dim iY As Integer
        Dim iHeight As Integer

        If mScaleLockRow = True Then Exit Sub

        If pMouseAtRow Is Nothing = True Then
            Debug.Print("cPrintZone:MovePrintZoneUp - pMouseAtDay is nothing")
            Exit Sub
        End If

        If mStartRow Is Nothing = True Or mEndRow Is Nothing = True Then
            Debug.Print("cPrintZone:MovePrintZoneUp - Start/End Rows is nothing")
            Exit Sub
        End If

        iY = pMouseY
        ' New height is bottom minus mouse Y; a mouse at or below the bottom gives no positive
        ' height and is ignored.
        iHeight = mPrintBox.Bottom - iY

        If iHeight > 0 Then
            mPrintBox.Y = iY
            mPrintBox.Height = iHeight

            If mStartRow <> pMouseAtRow Then
                StartRow = pMouseAtRow
                SetSpanRows()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drags the right edge: width becomes pMouseX minus the box X, and the end day and the day
    ''' scale change once the mouse reaches another day. Ignored when the day scale is locked.
    ''' </summary>
    Public Sub MovePrintZoneRight(ByVal pMouseX As Integer, _
                                 ByVal pMouseY As Integer, _
                                 ByRef pMouseAtDay As cCalendarDay)

        Dim iWidth As Integer
        If pMouseAtDay Is Nothing = True Then Exit Sub


        If mScaleLockDay = False Then
            If pMouseAtDay Is Nothing = True Then
                Debug.Print("cPrintZone:MovePrintZoneRight - pMouseAtDay is nothing")
                Exit Sub
            End If

            If mStartDay Is Nothing = True Or mEndDay Is Nothing = True Then
                Debug.Print("cPrintZone:MovePrintZoneRight - mStartDay or mEndDay is nothing")
                Exit Sub
            End If

            iWidth = pMouseX - mPrintBox.X

            If iWidth > 0 Then
                mPrintBox.Width = iWidth

                If mEndDay <> pMouseAtDay Then
                    mEndDay = pMouseAtDay
                    SetSpanDays()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Drags the bottom edge: height becomes pMouseY minus the box Y, and the end row and the row
    ''' scale change once the mouse reaches another row. Ignored when the row scale is locked.
    ''' </summary>
    Public Sub MovePrintZoneDown(ByVal pMouseX As Integer, _
                             ByVal pMouseY As Integer, _
                             ByRef pMouseAtRow As cChartRow)

        Dim iHeight As Integer = 0

        If mScaleLockRow = False Then
            If pMouseAtRow Is Nothing = True Then
                Debug.Print("cPrintZone:MovePrintZoneDown - pMouseAtDay is nothing")
                Exit Sub
            End If

            iHeight = pMouseY - mPrintBox.Y

            If iHeight > 0 Then
                mPrintBox.Height = iHeight

                If mEndRow <> pMouseAtRow Then
                    EndRow = pMouseAtRow
                    SetSpanRows()
                End If
            End If
        End If
    End Sub

    Public Sub MovePrintZoneCenter(ByVal pMouseStartX As Integer, _
                                   ByVal pMouseStartY As Integer, _
                                   ByVal pMouseX As Integer, _
                                   ByVal pMouseY As Integer, _
                                   ByRef pMouseStartDay As cCalendarDay, _
                                   ByRef pMouseStartRow As cChartRow, _
                                   ByRef pMouseAtDay As cCalendarDay, _
                                   ByRef pMouseAtRow As cChartRow)

        ' The days and rows follow the mouse, so the zone keeps its place once the drag ends; the
        ' box drawn meanwhile follows the mouse by pixels.
        Dim oBox As Rectangle = mPrintBox
        ' SetPrintZoneStartEnd moves the start and end days and rows and rewrites the box on the
        ' way, so the box is saved before and put back afterwards.
        SetPrintZoneStartEnd(mProject.mDisplayedCalendarZID, pMouseStartDay, pMouseStartRow, pMouseAtDay, pMouseAtRow)
        mPrintBox = oBox
        ' The box is then shifted by the mouse offset, e.g. pMouseStartX 300 and pMouseX 340 move
        ' it 40 pixels right.
        mPrintBox.X = mPrintBox.X + pMouseX - pMouseStartX
        mPrintBox.Y = mPrintBox.Y + pMouseY - pMouseStartY

    End Sub

    ''' <summary>
    ''' Chooses the kind of move from the flags set by Over. Inside the box, or on the center spot
    ''' without touching a side, moves the whole zone; a corner moves both of its edges; a single
    ''' side moves that edge.
    ''' </summary>
    Private Sub MovePrintZone(ByVal pMouseStartX As Integer, _
                              ByVal pMouseStartY As Integer, _
                              ByVal pMouseX As Integer, _
                              ByVal pMouseY As Integer, _
                              ByRef pMouseStartDay As cCalendarDay, _
                              ByRef pMouseStartRow As cChartRow, _
                              ByRef pMouseAtDay As cCalendarDay, _
                              ByRef pMouseAtRow As cChartRow)

        ' A center move also sets mMovingCenter for the caller.
        If mMouseOverPrintZone = True Or (mMouseOverCenter = True And Not (mMouseOverLeft Or mMouseOverRight Or mMouseOverTop Or mMouseOverBottom)) Then 'Move the Center
            MovePrintZoneCenter(pMouseStartX, pMouseStartY, pMouseX, pMouseY, pMouseStartDay, pMouseStartRow, pMouseAtDay, pMouseAtRow)
            mMovingCenter = True
            Exit Sub
        End If

        ' At a corner the vertical edge is moved first, then the horizontal one; each respects its
        ' own scale lock.
        If mMouseOverLeft = True And mMouseOverTop = True Then
            MovePrintZoneUp(pMouseX, pMouseY, pMouseAtRow)
            MovePrintZoneLeft(pMouseX, pMouseY, pMouseAtDay)
        ElseIf mMouseOverRight = True And mMouseOverTop = True Then
            MovePrintZoneUp(pMouseX, pMouseY, pMouseAtRow)
            MovePrintZoneRight(pMouseX, pMouseY, pMouseAtDay)
        ElseIf mMouseOverLeft = True And mMouseOverBottom = True Then
            MovePrintZoneDown(pMouseX, pMouseY, pMouseAtRow)
            MovePrintZoneLeft(pMouseX, pMouseY, pMouseAtDay)
        ElseIf mMouseOverRight = True And mMouseOverBottom = True Then
            MovePrintZoneDown(pMouseX, pMouseY, pMouseAtRow)
            MovePrintZoneRight(pMouseX, pMouseY, pMouseAtDay)
        ElseIf mMouseOverLeft = True Then
            MovePrintZoneLeft(pMouseX, pMouseY, pMouseAtDay)

        ElseIf mMouseOverRight = True Then
            MovePrintZoneRight(pMouseX, pMouseY, pMouseAtDay)
        ElseIf mMouseOverTop = True Then
            MovePrintZoneUp(pMouseX, pMouseY, pMouseAtRow)
        ElseIf mMouseOverBottom = True Then
            MovePrintZoneDown(pMouseX, pMouseY, pMouseAtRow)
        End If

    End Sub

    ''' <summary>
    ''' Worked out from the current margin and resolution on each call, e.g. 50 hundredths at 192
    ''' pixels per inch gives 96, whereas mMarginLeftPixels keeps the value from when the margin was
    ''' last set.
    ''' </summary>
    Public ReadOnly Property MarginLeftPixels() As Integer
        Get
            Return CInt(MarginLeft * sPixelsXPerInch / 100)
        End Get
    End Property

    Public ReadOnly Property MarginRightPixels() As Integer
        Get
            Return CInt(MarginRight * sPixelsXPerInch / 100)
        End Get
    End Property

    Public ReadOnly Property MarginTopPixels() As Integer
        Get
            Return CInt(MarginTop * sPixelsXPerInch / 100)
        End Get
    End Property

    Public ReadOnly Property MarginBottomPixels() As Integer
        Get
            Return CInt(MarginBottom * sPixelsXPerInch / 100)
        End Get
    End Property

    ''' <summary>
    ''' Print area size in screen pixels at the current resolution.
    ''' </summary>
    Public ReadOnly Property PrintAreaWidthPixels() As Integer
        Get
            Return CInt(mPrintBoundsInches.Width * sPixelsXPerInch)
        End Get
    End Property
    Public ReadOnly Property PrintAreaHeightPixels() As Integer
        Get
            Return CInt(mPrintBoundsInches.Height * sPixelsYPerInch)
        End Get
    End Property

    ''' <summary>
    ''' Sets the zone to the given start and end days and rows, snaps the box to them and recomputes
    ''' both spans and scales. Nothing changes if any of the four is missing.
    ''' </summary>
    Public Sub SetBondariesFromDayRowCenters(ByVal pStartDay As cCalendarDay, _
                                             ByRef pStartRow As cChartRow, _
                                             ByRef pEndDay As cCalendarDay, _
                                             ByRef pEndRow As cChartRow)
        If pStartDay Is Nothing = True Or pEndDay Is Nothing = True Then Exit Sub

        If pStartRow Is Nothing = True Or pEndRow Is Nothing = True Then Exit Sub

        mStartDay = pStartDay
        mEndDay = pEndDay

        StartRow = pStartRow
        EndRow = pEndRow

        'Now Snap back to Left of Day / Top of Row
        '------------------------------------------------------------------------------------
        SnapToDayRowSpans()

        ' Spans and scales come after the snap, so they describe the days and rows now covered.
        SetSpanDays()
        SetSpanRows()

    End Sub

    ''' <summary>
    ''' On a locked axis the span is rebuilt from the project's day width or row height at the fixed
    ''' scale; on an unlocked axis the scale is rebuilt to fit the current span.
    ''' </summary>
    Public Sub SetDayRowScale()

        If mScaleLockDay = True Then
            SetSpanDaysForScale(mProject.mDisplayedCalendarZID, mProject.mDayWidthInches)
        Else
            SetSpanDays()
        End If

        If mScaleLockRow = True Then
            SetSpanRowsForScale(mProject.mRowHeightInches)
        Else
            SetSpanRows()
        End If

    End Sub

    ''' <summary>
    ''' Aligns the box to whole day cells and whole rows; nothing changes unless both days and both
    ''' rows are set.
    ''' </summary>
    Public Sub SnapToDayRowSpans()

        If mStartDay Is Nothing = True Or mEndDay Is Nothing = True Then Exit Sub

        If mStartRow Is Nothing = True Or mEndRow Is Nothing = True Then Exit Sub

        ' X is measured from the project's chart start day, matching Display.
        mPrintBox.X = mStartDay.XStartPixels - mProject.mChartStartDay.XStartPixels
        mPrintBox.Width = mEndDay.XEndPixels - mStartDay.XStartPixels

        ' Y uses the start row's DisplayRowTop as it stands, like SnapZoneToRowSpan.
        mPrintBox.Y = mStartRow.DisplayRowTop
        mPrintBox.Height = mEndRow.DisplayRowBottom - mStartRow.DisplayRowTop

    End Sub

    ''' <summary>
    ''' Moves the zone by the display days and rows between where the mouse was and where it is now,
    ''' then rebuilds spans and scales. When a move happens, the ByRef start day or row is advanced
    ''' to the current one, so the next mouse event measures from here and the same distance is not
    ''' applied twice, e.g. a drag from day 10 to day 13 moves 3 days once.
    ''' </summary>
    Public Sub SetPrintZoneStartEnd(ByVal pCalZID As Integer, _
                                    ByRef pMouseStartDay As cCalendarDay, _
                                    ByRef pMouseStartRow As cChartRow, _
                                    ByRef pMouseAtDay As cCalendarDay, _
                                    ByRef pMouseAtRow As cChartRow)

        If pMouseAtDay Is pMouseStartDay = False Then
            ' Days are counted in display days of the given calendar, skipping the chart's hidden
            ' days.
            Dim iDaysToMove As Integer = CInt(mProjectSpan.DisplayDaysBetween(pCalZID, pMouseStartDay, pMouseAtDay, mProject.ProjSpan.ChartHiddenDays))
            Dim iActualDaysMoved As Integer
            If iDaysToMove <> 0 Then iActualDaysMoved = MovePrintZoneStartEndDay(pCalZID, iDaysToMove)
            If iActualDaysMoved <> 0 Then
                pMouseStartDay = pMouseAtDay
            End If
        End If

        If pMouseAtRow Is pMouseStartRow = False Then
            ' Rows are counted as display rows between the two rows.
            Dim iRowsToMove As Integer = mChartRows.DisplayRowsBetween(pMouseStartRow, pMouseAtRow)
            Dim iActualRowsMoved As Integer
            If iRowsToMove <> 0 Then
                iActualRowsMoved = MovePrintZoneStartEndRow(iRowsToMove)
                If iActualRowsMoved <> 0 Then
                    pMouseStartRow = pMouseAtRow
                End If
            End If
        End If

        ' A locked axis keeps its scale and derives the span; an unlocked axis keeps the span and
        ' derives the scale.
        If mScaleLockDay = True Then
            SetSpanDaysForScale(pCalZID, mProject.mDayWidthInches)
        Else
            SetSpanDays()
        End If

        If mScaleLockRow = True Then
            SetSpanRowsForScale(mProject.mRowHeightInches)
        Else
            SetSpanRows()
        End If

    End Sub

    ''' <summary>
    ''' Rows are set before days; days use the given calendar ID.
    ''' </summary>
    Public Sub SetPrintZoneBoundaries(ByVal pCalID As Integer)

        SetPrintZoneStartEndRows()
        SetPrintZoneStartEndDays(pCalID)


    End Sub

    Public Sub SetPrintZoneStartEndRows()

        ' Needs a chart and its rows; otherwise nothing changes.
        If mChart Is Nothing = True Then Exit Sub
        If mChartRows Is Nothing = True Then Exit Sub

        SetPrintZoneStartRow()
        SetPrintZoneEndRow()
        SetSpanRows()
    End Sub

    Public Sub SetPrintZoneEndRowAndSpan()
        'cChartRow object
        SetPrintZoneEndRow()
        ' Counts the printed rows without recomputing the row scale, unlike SetSpanRows.
        mSpanRows = PrintRowsBetweenMinMaxRows()

    End Sub

    ''' <summary>
    ''' Counts the printed rows from the start row to the end row inclusive, walking forward with
    ''' NextRow, e.g. rows 3 to 10 with two rows not printed gives 6. Returns 0 without both rows.
    ''' </summary>
    Private Function PrintRowsBetweenMinMaxRows() As Integer
        'cChartRow object

        Dim iPrintRows As Integer  'Resulting Rows in Zone Between MinMax Rows
        Dim oRow As cChartRow

        If mStartRow Is Nothing = True Or mEndRow Is Nothing = True Then Return 0

        oRow = mStartRow
        If oRow Is Nothing = True Then Return 0

        ' Stops once the walk passes the end row or runs out of rows.
        Do Until oRow > mEndRow
            If oRow.IsPrinted = True Then
                iPrintRows += 1
            End If

            oRow = mChartRows.NextRow(oRow)
            If oRow Is Nothing = True Then Exit Do
        Loop

        Return iPrintRows

    End Function

    Public Sub SetPrintZoneStartRowAndSpan()
        'cChartRow object

        SetPrintZoneStartRow()
        SetPrintZoneCenterRow()
        SetSpanRows()

    End Sub

    ''' <summary>
    ''' Sets the start row from the row under the box's top edge, falling back to the first row, and
    ''' records its top Y clamped to the chart bounds.
    ''' </summary>
    Public Sub SetPrintZoneStartRow()

        ' Probed 2 pixels below the top, so a top edge lying exactly on a row boundary picks the
        ' row below it.
        Dim oChartRow As cChartRow = mChartRows.RowAtY(mPrintBox.Top + 2)
        If oChartRow Is Nothing = True Then
            oChartRow = mChartRows.FirstRow

            If oChartRow Is Nothing = True Then
                Debug.Print("cPrintZone:SetPrintZoneStartRow Error - oChartRow is nothing")
                Exit Sub
            End If
        End If
        StartRow = oChartRow

        mPrintStartRowY = mStartRow.DisplayRowTop
        ' The start Y is not allowed above the top of the project's chart bounds.
        If mPrintStartRowY < mProject.mChartBoundsPixels.Top Then mPrintStartRowY = mProject.mChartBoundsPixels.Top

        SetPrintZoneCenterRow()

    End Sub
    Private Sub SetPrintZoneCenterDay()
        Dim iHalfWidth As Single = CSng(mPrintBox.Width / 2)

    End Sub
    ''' <summary>
    ''' Takes the row under the point half the box height below the start row's center, e.g. center
    ''' 112 and height 240 probe y 232; Nothing when no row is there. mStartRow must be set.
    ''' </summary>
    Public Sub SetPrintZoneCenterRow()
        Dim iHalfHeight As Single = CSng(mPrintBox.Height / 2)
        Dim oChartRow As cChartRow = mChartRows.RowAtY(CInt(mStartRow.DisplayRowCenter + iHalfHeight))
        If oChartRow Is Nothing = True Then
            mCenterRow = Nothing
        Else
            mCenterRow = oChartRow
        End If

    End Sub

    Public Sub SetPrintZoneEndRow()

        ' Probed 2 pixels above the bottom, so a bottom edge lying exactly on a row boundary picks
        ' the row above it; with no row there the last row is used, and with no rows at all
        ' nothing changes.
        Dim oChartRow As cChartRow = mChartRows.RowAtY(mPrintBox.Bottom - 2)
        If oChartRow Is Nothing = True Then
            oChartRow = mChartRows.LastRow
            If oChartRow Is Nothing = True Then
                Exit Sub
            End If
        End If

        EndRow = oChartRow
        mPrintEndRowY = mEndRow.DisplayRowBottom
        ' The end Y is not allowed below the bottom of the project's chart bounds.
        If mPrintEndRowY > mProject.mChartBoundsPixels.Bottom Then mPrintEndRowY = mProject.mChartBoundsPixels.Bottom

        SetPrintZoneCenterRow()

    End Sub

    ''' <summary>
    ''' Signed count of visible-row steps from pRowStart to pRowEnd: positive walking forward,
    ''' negative walking back, e.g. three visible rows back gives −3. The same row, or either row
    ''' hidden, gives 0; direction is chosen by comparing row IDs.
    ''' </summary>
    Public Function PrintRowsBetweenRows(ByVal pRowStart As cChartRow, ByVal pRowEnd As cChartRow) As Integer

        'Returns YRows
        Dim bInclusiveMin As Boolean = False
        Dim bInclusiveMax As Boolean = False

        Dim iTotalRows As Integer   'Resulting Rows in Zone Between MinMax Rows
        Dim oRow As cChartRow

        If pRowStart Is Nothing = True Or pRowEnd Is Nothing = True Then Return 0
        If pRowStart.Equals(pRowEnd) = True Then Return 0
        If pRowStart.IsVisible = False Or pRowEnd.IsVisible = False Then Return 0

        oRow = pRowStart
        ' If the walk runs out of rows before reaching pRowEnd, the count so far is returned.
        If pRowStart.ID > pRowEnd.ID Then
            Do Until oRow.ID = pRowEnd.ID
                iTotalRows -= 1
                oRow = mChartRows.PrevVisibleRow(oRow)
                If oRow Is Nothing = True Then
                    Exit Do
                End If
            Loop
        Else
            Do Until oRow.ID = pRowEnd.ID
                iTotalRows += 1
                oRow = mChartRows.NextVisibleRow(oRow)
                If oRow Is Nothing = True Then Exit Do
            Loop
        End If

        Return iTotalRows

    End Function

    ''' <summary>
    ''' Scans the rows in list order from the start row's number, counting printed rows until
    ''' pSpanRows are found, and makes the row where the scan stops the end row. Traced: start row 5
    ''' and a span of 3 with rows 5, 6 and 7 printed ends on row 7 and returns 3. When fewer rows
    ''' are printed, the scan runs to the last row of the list and returns the smaller count.
    ''' </summary>
    Private Function SetPrintZoneEndRowFromSpanRows(ByVal pSpanRows As Integer) As Integer
        'cChartRow object

        Dim iSpanFoundRows As Integer = 0  'Resulting Rows in Zone Between MinMax Rows

        Dim bMinRowFound As Boolean = False
        Dim bMaxRowFound As Boolean = False

        Dim oINZChartRow As cChartRow = Nothing
        Dim oMaxChartRow As cChartRow = Nothing

        For Each oMaxChartRow In mChartRows.ChartRowList
            If oMaxChartRow.ChartRowNumber < mStartRow.ChartRowNumber Then Continue For
            ' Once the count passes the span, the remaining rows are skipped.
            If iSpanFoundRows > pSpanRows Then Continue For

            If oMaxChartRow.IsPrinted = True Then
                iSpanFoundRows += 1
            Else
                Debug.Print("Not Printed - Row:{0}", oMaxChartRow.ChartRowNumber)
            End If

            If iSpanFoundRows = pSpanRows Then
                Exit For
            End If
        Next

        ' After a For Each runs to the end, the loop variable keeps the last row, so that row
        ' becomes the end row.
        If oMaxChartRow Is Nothing = False Then
            EndRow = oMaxChartRow
        End If

        Return iSpanFoundRows

    End Function

    ''' <summary>
    ''' One step of a row-by-row walk. Until the start row is met it does nothing; at the start row
    ''' the count becomes 1 whether or not that row is printed; after that each printed row adds 1,
    ''' and the row that brings the count to pSpanRows becomes the end row. Returns the current end
    ''' row.
    ''' </summary>
    Private Function SpanRowsPrinted(ByVal pRow As cChartRow, _
                                     ByRef pMinRowFound As Boolean, _
                                     ByRef pMaxRowFound As Boolean, _
                                     ByVal pSpanRows As Integer, _
                                     ByRef pTotalRows As Integer) As cChartRow

        'cChartRow object
        If pMinRowFound = False Then
            If pRow.Equals(mStartRow) = True Then
                pMinRowFound = True
                pTotalRows = 1
            End If
        Else
            If pRow.IsPrinted = True Then pTotalRows += 1

            If pTotalRows = pSpanRows Then
                pMaxRowFound = True
                EndRow = pRow
            End If
        End If

        Return EndRow

    End Function

    ''' <summary>
    ''' One step of a row-by-row count from the start row to the end row: the start row sets the
    ''' count to 1, each later printed row adds 1, and meeting the end row sets pMaxRowFound.
    ''' </summary>
    Private Sub GetRowsPrinted(ByVal pRow As cChartRow, _
                             ByRef pMinRowFound As Boolean, _
                             ByRef pMaxRowFound As Boolean, _
                             ByRef pTotalRows As Integer)

        'cChartRow object
        If pMinRowFound = False Then
            If pRow.Equals(mStartRow) = True Then
                pMinRowFound = True
                pTotalRows = 1

            End If

        Else
            If pRow.IsPrinted = True Then pTotalRows += 1

            If pRow.Equals(mEndRow) = True Then pMaxRowFound = True

        End If

    End Sub

    ''' <summary>
    ''' Chart row number of the start row, or 0 when there is none; PrintRowMax does the same for
    ''' the end row.
    ''' </summary>
    Public Function PrintRowMin() As Integer
        If mStartRow Is Nothing = True Then
            Return 0
        Else
            Return mStartRow.ChartRowNumber
        End If
    End Function

    ''' <summary>
    ''' Print Y of the start row's top, or 0 when there is none; YPrintRowMax gives the end row's
    ''' print bottom.
    ''' </summary>
    Public Function YPrintRowMin() As Integer
        If mStartRow Is Nothing = True Then
            Return 0
        Else
            Return mStartRow.PrintRowTop
        End If
    End Function

    Public Function YPrintRowMax() As Integer
        If mEndRow Is Nothing = True Then
            Return 0
        Else
            Return mEndRow.PrintRowBottom
        End If
    End Function

    Public Function PrintRowMax() As Integer
        If mEndRow Is Nothing = True Then
            Return 0
        Else
            Return mEndRow.ChartRowNumber
        End If
    End Function

    Public ReadOnly Property PrintEndRowY() As Integer
        Get
            Return mPrintEndRowY
        End Get
    End Property
    Public ReadOnly Property PrintStartRowY() As Integer
        Get
            Return mPrintStartRowY
        End Get
    End Property

    ''' <summary>
    ''' Moves the zone by pRowsToMove printed rows while keeping its span: the new start row is
    ''' found from the old one, and the end row mSpanRows − 1 printed rows after that. Missing rows
    ''' fall back to the first or last row. Returns pRowsToMove whenever rows were found, even if a
    ''' fallback limited the move.
    ''' </summary>
    Public Function MovePrintZoneStartEndRow(ByVal pRowsToMove As Integer) As Integer

        Dim oStartRow As cChartRow
        Dim oEndRow As cChartRow

        ' A zone with no rows in its span cannot be moved.
        If mSpanRows <= 0 Then Return 0

        oStartRow = mChartRows.RowForPrintRowsFromRow(mStartRow, pRowsToMove)
        If oStartRow Is Nothing = True Then oStartRow = mChartRows.FirstRow
        oEndRow = mChartRows.RowForPrintRowsFromRow(oStartRow, mSpanRows - 1)
        If oEndRow Is Nothing = True Then oEndRow = mChartRows.LastRow
        If oStartRow Is Nothing = True Or oEndRow Is Nothing = True Then Return 0

        StartRow = oStartRow
        EndRow = oEndRow

        ' The box goes from the start row's center to the end row's center; Display rebuilds it
        ' from whole rows once the drag ends.
        mPrintBox.Y = mStartRow.DisplayRowCenter
        mPrintBox.Height = mEndRow.DisplayRowCenter - mStartRow.DisplayRowCenter

        Return pRowsToMove

    End Function

    ''' <summary>
    ''' Moves the zone by pDaysToMove display days while keeping its span, skipping the chart's
    ''' hidden days; the end day is mSpanDays − 1 display days after the new start. Missing days
    ''' fall back to the chart start and end days. Traced: a 14-day span moved 7 days starts 7
    ''' display days later and ends 13 after that.
    ''' </summary>
    Public Function MovePrintZoneStartEndDay(ByVal pCalZID As Integer, ByVal pDaysToMove As Integer) As Integer

        Dim oStartDay As cCalendarDay
        Dim oEndDay As cCalendarDay

        If mSpanDays <= 0 Then Return 0

        oStartDay = mProjectSpan.DayForDisplayDaysFromDate(pCalZID, mStartDay, pDaysToMove, mProject.ProjSpan.ChartHiddenDays)
        If oStartDay Is Nothing = True Then oStartDay = mProject.mChartStartDay

        oEndDay = mProjectSpan.DayForDisplayDaysFromDate(pCalZID, oStartDay, mSpanDays - 1, mProject.ProjSpan.ChartHiddenDays)
        If oEndDay Is Nothing = True Then oEndDay = mProject.mChartEndDay

        If oStartDay Is Nothing = True Or oEndDay Is Nothing = True Then Return 0

        mStartDay = oStartDay
        mEndDay = oEndDay

        ' The box runs between day centers during the move; Display snaps it back to whole days
        ' afterwards.
        mPrintBox.X = mStartDay.XCenterPixels - mProject.mChartStartDay.XStartPixels
        mPrintBox.Width = mEndDay.XCenterPixels - mStartDay.XCenterPixels

        ' Returns the requested move, even when a fallback day limited it.
        Return pDaysToMove


    End Function

    ''' <summary>
    ''' Same day move as MovePrintZoneStartEndDay, leaving the box untouched.
    ''' </summary>
    Public Function SetPrintZoneStartEndDaysFromCenter(ByVal pCalZID As Integer, ByVal pDaysToMove As Integer) As Integer

        Dim oStartDay As cCalendarDay
        Dim oEndDay As cCalendarDay

        If mSpanDays <= 0 Then Return 0

        oStartDay = mProjectSpan.DayForDisplayDaysFromDate(pCalZID, mStartDay, pDaysToMove, mProject.ProjSpan.ChartHiddenDays)
        If oStartDay Is Nothing = True Then oStartDay = mProject.mChartStartDay

        oEndDay = mProjectSpan.DayForDisplayDaysFromDate(pCalZID, oStartDay, mSpanDays - 1, mProject.ProjSpan.ChartHiddenDays)
        If oEndDay Is Nothing = True Then oEndDay = mProject.mChartEndDay

        If oStartDay Is Nothing = True Or oEndDay Is Nothing = True Then Return 0

        mStartDay = oStartDay
        mEndDay = oEndDay

        Return pDaysToMove

    End Function

    Public Sub SetPrintZoneStartEndDays(ByVal pCalID As Integer)

        ' The days under the box's left and right edges, falling back to the chart start and end
        ' days when the edges are off the calendar.
        mStartDay = mProjectSpan.DayAtXLoc(mPrintBox.Left)
        If mStartDay Is Nothing = True Then mStartDay = mProject.mChartStartDay
        mEndDay = mProjectSpan.DayAtXLoc(mPrintBox.Right)
        If mEndDay Is Nothing = True Then mEndDay = mProject.mChartEndDay

        ' The difference is made inclusive away from zero: 9 days between becomes 10, −3 becomes
        ' −4, and 0 stays 0, so a start and end on the same day give a span of 0. Hidden days are
        ' not passed here.
        mSpanDays = CInt(mProjectSpan.DisplayDaysBetween(pCalID, mStartDay, mEndDay))
        If mSpanDays > 0 Then
            mSpanDays += 1
        ElseIf mSpanDays < 0 Then
            mSpanDays -= 1
        End If

    End Sub

    ''' <summary>
    ''' Recomputes only the start day from the box's left edge and the span from it to the current
    ''' end day, counted inclusively as in SetPrintZoneStartEndDays.
    ''' </summary>
    Public Sub SetPrintZoneStartDay(ByVal pCalID As Integer)

        mStartDay = mProjectSpan.DayAtXLoc(mPrintBox.Left)
        If mStartDay Is Nothing = True Then mStartDay = mProject.mChartStartDay

        mSpanDays = CInt(mProjectSpan.DisplayDaysBetween(pCalID, mStartDay, mEndDay))
        If mSpanDays > 0 Then
            mSpanDays += 1
        ElseIf mSpanDays < 0 Then
            mSpanDays -= 1
        End If

    End Sub

    ''' <summary>
    ''' Looks up the start and end rows by row number, falling back to the first and last rows, then
    ''' recomputes the row span and scale.
    ''' </summary>
    Public Sub SetSpanRows(ByVal pStartRowNumber As Integer, ByVal pEndRowNumber As Integer)

        StartRow = mChartRows.ItemWithRowNumberOf(pStartRowNumber)

        If mStartRow Is Nothing = True Then StartRow = mChartRows.FirstRow

        EndRow = mChartRows.ItemWithRowNumberOf(pEndRowNumber)

        If mEndRow Is Nothing = True Then EndRow = mChartRows.LastRow

        SetSpanRows()

    End Sub

    ''' <summary>
    ''' Counts the printed rows and works out the row scale that fits the zone's rows, the calendar
    ''' strips and any resource graph into the print height. Traced: 7.5 inches of print height, two
    ''' calendars at a hypothetical 0.4 inches, 10 display rows of 0.25 inches and no graph give 7.5
    ''' / 3.3, about 2.27.
    ''' </summary>
    Public Sub SetSpanRows()

        Try
            Dim iYRows As Integer = PrintRowsBetweenMinMaxRows()

            'Added cTempEPS.GraphTopOffSet for Resource Graph EPS Integration
            '-----------------------------------------------------------------------------------------------------
            Dim fEPSGraphVerticalOffSet As Single = 0
            ' With the resource graph shown, its height on screen is converted to inches and added
            ' to the height to fit.
            If mProject.mDisplayResourceGraph = True Then
                If mChart.pbxResources.Height > 0 Then
                    fEPSGraphVerticalOffSet = mChart.pbxResources.Height / sPixelsYPerInch
                End If
            End If

            Dim iChartRowBandBottomAdjustment As Integer

            ' The scale counts display rows by number from start to end inclusive, while mSpanRows
            ' counts printed rows, so the two can differ when rows are not printed.
            If mStartRow Is Nothing = True Or mEndRow Is Nothing = True Then
                iChartRowBandBottomAdjustment = 1
            Else
                iChartRowBandBottomAdjustment = mEndRow.DisplayRowNumber - mStartRow.DisplayRowNumber + 1
            End If


            Dim fTotalHeight As Single = (TotalCalendarHeightInches() + mProject.mRowHeightInches * iChartRowBandBottomAdjustment + fEPSGraphVerticalOffSet)


            ' Errors, such as a missing properties chart, are caught and logged, leaving the
            ' previous scale and span in place.
            mPrintScaleRow = mPrintBoundsInches.Height / fTotalHeight

            mSpanRows = iYRows

        Catch ex As Exception
            Debug.Print("cPrintZone.SetSpanRows Error - {0}", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Counts the display days from start to end inclusive, skipping hidden days, and sets the day
    ''' scale so they fill the print width. Traced: 10 inches, 0.2 inches per day and 20 days give
    ''' 10 / 0.2 / 20 = 2.5.
    ''' </summary>
    Public Sub SetSpanDays()

        Try

            Dim iDayCount As Integer = CInt(mProjectSpan.DisplayDaysBetween(mProject.mDisplayedCalendarZID, mStartDay, mEndDay, mProject.ProjSpan.ChartHiddenDays) + 1)


            mPrintScaleDay = mPrintBoundsInches.Width / mProject.mDayWidthInches / iDayCount

            mSpanDays = iDayCount

        Catch ex As Exception
            Debug.Print("cPrintZone.SetSpanDays Error - {0}", ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the end day from the box's right edge, falling back to the chart end day, and the
    ''' span from the start day, counted inclusively away from zero as in SetPrintZoneStartEndDays.
    ''' </summary>
    Public Sub SetPrintZoneEndDay()

        mEndDay = mProjectSpan.DayAtXLoc(mPrintBox.Right)
        If mEndDay Is Nothing = True Then mEndDay = mProject.mChartEndDay
        mSpanDays = CInt(mProjectSpan.DisplayDaysBetween(mProject.mDisplayedCalendarZID, mStartDay, mEndDay, mProject.ProjSpan.ChartHiddenDays))
        If mSpanDays > 0 Then
            mSpanDays += 1
        ElseIf mSpanDays < 0 Then
            mSpanDays -= 1
        End If

    End Sub

    Public Property StartDay() As cCalendarDay
        Get
            Return mStartDay
        End Get
        Set(ByVal value As cCalendarDay)
            mStartDay = value
        End Set
    End Property
    Public Property EndDay() As cCalendarDay
        Get
            Return mEndDay
        End Get
        Set(ByVal value As cCalendarDay)
            mEndDay = value
        End Set
    End Property
    Public Function SetPrintZoneEndDayFromStartDayWithSpan(ByVal pCalZID As Integer, _
                                                           ByVal pStartDay As cCalendarDay, _
                                                           ByVal pSpanDays As Integer) As cCalendarDay
        ' The end day is pSpanDays − 1 display days after pStartDay, skipping hidden days; when
        ' that runs past the calendar, Nothing is returned and the end day is left as it was.
        Dim oEndDay As cCalendarDay = mProjectSpan.DayForDisplayDaysFromDate(pCalZID, pStartDay, pSpanDays - 1, mProjectSpan.ChartHiddenDays)
        If oEndDay Is Nothing = True Then Return Nothing

        mEndDay = oEndDay

        ' The width is measured from mStartDay, not from pStartDay, so the two should be the same
        ' day.
        mPrintBox.Width = mEndDay.XEndPixels - mStartDay.XStartPixels
        Return oEndDay

    End Function

    Public Property InchesPerDay() As Single
        Get
            Return mProject.mDayWidthInches
        End Get
        Set(ByVal value As Single)

            ' Setting this changes the project's day width, which every zone and the chart read.
            mProject.DayWidthInches = value

        End Set
    End Property

    Public ReadOnly Property InchesPerRow() As Single
        Get
            Return mProject.mRowHeightInches

        End Get

    End Property

    ''' <summary>
    ''' Height of the calendar strips printed on a page: 0, 1 or 2 strips, by the properties chart's
    ''' top and bottom flags, times mProjectSpan's calendar height.
    ''' </summary>
    Private Function TotalCalendarHeightInches() As Single

        Dim iTotalCalendars As Single = 0
        If mPropertiesChart.PrintCalendarAtTop = True Then iTotalCalendars += 1
        If mPropertiesChart.PrintCalendarAtBottom = True Then iTotalCalendars += 1

        Return iTotalCalendars * mProjectSpan.CalendarHeightInches

    End Function


    'Printing features to be inserted on to the PrintView Screen
    Private Sub ResetPrintBox()
        ' Sets the row span to the rows that fit on the page height from mPageDefaults, after
        ' calendars and any resource graph, then sets the end row, box height and center row from
        ' it. Traced: a bounds height of 850 with two hypothetical 0.4-inch calendars leaves 770;
        ' with 24-pixel rows the count is CInt(770 / 23), which is 33.
        Try
            Dim fChartResourceHeight As Integer
            If mProject.mDisplayResourceGraph = True Then
                If mChart.pbxResources.Height > 0 Then
                    fChartResourceHeight = CInt(mChart.pbxResources.Height / sPixelsYPerInch)
                End If
            End If

            ' Page bounds are in hundredths of an inch, so the calendar inches are multiplied by
            ' 100; the graph height has been cut to whole inches by CInt.
            Dim fPrintHeight As Integer = CInt(mPageDefaults.Bounds.Height - TotalCalendarHeightInches() * 100 - fChartResourceHeight)

            Dim iNumberOfRows As Integer = CInt(fPrintHeight / (mProject.mRowHeightInches * sPixelsYPerInch - 1))
            mSpanRows = SetPrintZoneEndRowFromSpanRows(iNumberOfRows)

            ' The box height is one row fewer than the span, in project row pixels.
            mPrintBox.Height = CInt((mSpanRows - 1) * mProject.mRowHeightPixels)
            Debug.Print("ResetPrintBox")

            SetPrintZoneCenterRow()

        Catch ex As Exception
            Debug.Print("cPrintZone.ResetPrintBox Error - ", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Hit-tests the mouse against the zone and returns the cursor to show. Edges and the center
    ''' are tested first; only when none is hit is the inside of the box tested. The flags left
    ''' behind are what Move and MovePrintZone act on.
    ''' </summary>
    Public ReadOnly Property Over(ByVal pMouseX As Integer, ByVal pMouseY As Integer) As Cursor
        Get
            ' Cleared first so a position on an edge is never also counted as inside.
            mMouseOverPrintZone = False
            Dim oReturn As Boolean = CheckMouseOverPrintZoneEdge(pMouseX, pMouseY)
            If oReturn = True Then
                Return PrintZoneCursor()
            Else
                oReturn = CheckMouseOverPrintZone(pMouseX, pMouseY)
                If oReturn = True Then
                    Return PrintZoneCursor()
                Else
                    Return Cursors.Default
                End If

            End If

        End Get

    End Property

    ''' <summary>
    ''' Picks the cursor from the flags set by Over: SizeAll inside the box or on the center spot;
    ''' at a corner, No when both scales are locked, NoMoveVert when only the day scale is,
    ''' NoMoveHoriz when only the row scale is, otherwise a diagonal sizing cursor; on a side, No
    ''' when that axis is locked, otherwise the matching sizing cursor.
    ''' </summary>
    Public Function PrintZoneCursor() As Cursor

        If mMouseOverPrintZone = True Then
            Return Cursors.SizeAll
        End If

        If mMouseOverLeft = True And mMouseOverTop = True Then
            If mScaleLockDay = True And mScaleLockRow = True Then
                Return Cursors.No
            ElseIf mScaleLockDay = True Then
                Return Cursors.NoMoveVert
            ElseIf mScaleLockRow = True Then
                Return Cursors.NoMoveHoriz
            End If

            Return Cursors.SizeNWSE

        ElseIf mMouseOverRight = True And mMouseOverTop = True Then
            If mScaleLockDay = True And mScaleLockRow = True Then
                Return Cursors.No
            ElseIf mScaleLockDay = True Then
                Return Cursors.NoMoveVert
            ElseIf mScaleLockRow = True Then
                Return Cursors.NoMoveHoriz
            End If

            Return Cursors.SizeNESW

        ElseIf mMouseOverLeft = True And mMouseOverBottom = True Then
            If mScaleLockDay = True And mScaleLockRow = True Then
                Return Cursors.No
            ElseIf mScaleLockDay = True Then
                Return Cursors.NoMoveVert
            ElseIf mScaleLockRow = True Then
                Return Cursors.NoMoveHoriz
            End If

            Return Cursors.SizeNESW

        ElseIf mMouseOverRight = True And mMouseOverBottom = True Then
            If mScaleLockDay = True And mScaleLockRow = True Then
                Return Cursors.No
            ElseIf mScaleLockDay = True Then
                Return Cursors.NoMoveVert
            ElseIf mScaleLockRow = True Then
                Return Cursors.NoMoveHoriz
            End If

            Return Cursors.SizeNWSE

        ElseIf mMouseOverLeft = True Then
            If mScaleLockDay = True Then
                Return Cursors.No

            Else
                Return Cursors.SizeWE

            End If

        ElseIf mMouseOverRight = True Then
            If mScaleLockDay = True Then
                Return Cursors.No

            Else
                Return Cursors.SizeWE

            End If
        ElseIf mMouseOverTop = True Then
            If mScaleLockRow = True Then
                Return Cursors.No

            Else
                Return Cursors.SizeNS

            End If
        ElseIf mMouseOverBottom = True Then
            If mScaleLockRow = True Then
                Return Cursors.No

            Else
                Return Cursors.SizeNS

            End If

        ElseIf mMouseOverCenter = True Then
            Return Cursors.SizeAll

        End If

        Return Cursors.Default

    End Function

    ''' <summary>
    ''' Sets and returns the inside flag from a plain containment test of the box.
    ''' </summary>
    Private Function CheckMouseOverPrintZone(ByVal pMouseX As Integer, ByVal pMouseY As Integer) As Boolean
        If mPrintBox.Contains(pMouseX, pMouseY) = True Then
            mMouseOverPrintZone = True
        Else
            mMouseOverPrintZone = False
        End If

        Return mMouseOverPrintZone
    End Function

    ''' <summary>
    ''' Tests the four sides and the center spot independently, setting one flag for each, so a
    ''' corner sets two side flags. The edge flag is set when any of them hits.
    ''' </summary>
    Private Function CheckMouseOverPrintZoneEdge(ByVal pMouseX As Integer, ByVal pMouseY As Integer) As Boolean

        Dim mMouseOverTrueCount As Integer = 0

        If OverLeftEdge(pMouseX, pMouseY, mMouseOverTolerance) = True Then
            mMouseOverLeft = True
            mMouseOverTrueCount += 1

        Else
            mMouseOverLeft = False

        End If

        If OverRightEdge(pMouseX, pMouseY, mMouseOverTolerance) = True Then
            mMouseOverRight = True
            mMouseOverTrueCount += 1

        Else
            mMouseOverRight = False

        End If

        If OverTopEdge(pMouseX, pMouseY, mMouseOverTolerance) = True Then
            mMouseOverTop = True
            mMouseOverTrueCount += 1

        Else
            mMouseOverTop = False

        End If

        If OverBottomEdge(pMouseX, pMouseY, mMouseOverTolerance) = True Then
            mMouseOverBottom = True
            mMouseOverTrueCount += 1

        Else
            mMouseOverBottom = False

        End If

        ' The center spot is a square of tolerance around the box's middle, e.g. a box from x 100
        ' to 500 and y 50 to 350 with tolerance 5 takes x from 296 to 304 and y from 196 to 204.
        If ((pMouseX > (mPrintBox.Left + mPrintBox.Width / 2) - mMouseOverTolerance) And _
            (pMouseX < (mPrintBox.Left + mPrintBox.Width / 2) + mMouseOverTolerance) And _
            (pMouseY > (mPrintBox.Top + mPrintBox.Height / 2) - mMouseOverTolerance) And _
            (pMouseY < (mPrintBox.Top + mPrintBox.Height / 2) + mMouseOverTolerance)) = True Then

            mMouseOverCenter = True
            mMouseOverTrueCount += 1

        Else
            mMouseOverCenter = False

        End If

        If mMouseOverTrueCount > 0 Then
            mMouseOverPrintZoneEdge = True
            Return True
        End If

        mMouseOverPrintZoneEdge = False

        Return False

    End Function

    ''' <summary>
    ''' True within the tolerance of the left edge line, along the box's height stretched by the
    ''' tolerance at both ends; the comparisons are strict, so exactly the tolerance away does not
    ''' count. OverRightEdge does the same for the right edge.
    ''' </summary>
    Private Function OverLeftEdge(ByVal pX As Integer, _
                                  ByVal pY As Integer, _
                                  ByVal pTolerance As Integer) As Boolean

        If ((pX > mPrintBox.Left - pTolerance) And _
                              (pX < mPrintBox.Left + pTolerance)) = True Then

            If ((pY > mPrintBox.Top - pTolerance) And _
            (pY < mPrintBox.Bottom + pTolerance)) = True Then
                Return True
            End If
        End If

        Return False

    End Function

    Private Function OverRightEdge(ByVal pX As Integer, _
                                   ByVal pY As Integer, _
                                   ByVal pTolerance As Integer) As Boolean

        If ((pX > mPrintBox.Right - pTolerance) And _
                              (pX < mPrintBox.Right + pTolerance)) = True Then

            If ((pY > mPrintBox.Top - pTolerance) And _
            (pY < mPrintBox.Bottom + pTolerance)) = True Then
                Return True

            End If

        End If

        Return False

    End Function

    ''' <summary>
    ''' The distance from the top line is tested against mMouseOverTolerance and the extent along it
    ''' against pTolerance; callers pass the same value for both. OverBottomEdge tests the bottom
    ''' line the same way.
    ''' </summary>
    Private Function OverTopEdge(ByVal pX As Integer, _
                                 ByVal pY As Integer, _
                                 ByVal pTolerance As Integer) As Boolean

        If ((pY > mPrintBox.Top - mMouseOverTolerance) And _
            (pY < mPrintBox.Top + mMouseOverTolerance)) = True Then

            If ((pX > mPrintBox.Left - pTolerance) And _
                (pX < mPrintBox.Right + pTolerance)) = True Then
                Return True

            End If

        End If

        Return False

    End Function

    Private Function OverBottomEdge(ByVal pX As Integer, _
                                    ByVal pY As Integer, _
                                    ByVal pTolerance As Integer) As Boolean

        If ((pY > mPrintBox.Bottom - pTolerance) And _
                             (pY < mPrintBox.Bottom + pTolerance)) = True Then

            If ((pX > mPrintBox.Left - pTolerance) And _
                             (pX < mPrintBox.Right + pTolerance)) = True Then
                Return True

            End If

        End If

        Return False

    End Function

    ''' <summary>
    ''' True when pCheckLoc is within pTolerance of pEdgeLoc, strictly.
    ''' </summary>
    Private Function CheckOverEdge(ByVal pCheckLoc As Integer, _
                                   ByVal pEdgeLoc As Integer, _
                                   ByVal pTolerance As Integer) As Boolean
        If ((pCheckLoc > pEdgeLoc - pTolerance) And _
           (pCheckLoc < pEdgeLoc + pTolerance)) = True Then

            Return True

        End If

        Return False

    End Function

    ''' <summary>
    ''' True when pCheckLoc lies strictly between the two edges stretched outward by pTolerance.
    ''' </summary>
    Private Function CheckWithinEdges(ByVal pCheckLoc As Integer, _
                                      ByVal pEdgeMinLoc As Integer, _
                                      ByVal pEdgeMaxLoc As Integer, _
                                      ByVal pTolerance As Integer) As Boolean

        If ((pCheckLoc > pEdgeMinLoc - pTolerance) And _
                             (pCheckLoc < pEdgeMaxLoc + pTolerance)) = True Then

            Return True

        End If

        Return False

    End Function

    ''' <summary>
    ''' Tests only the X distance to the left edge, with no Y range, and updates mMouseOverLeft as a
    ''' side effect; OverRight, OverTop and OverBottom do the same for their edges.
    ''' </summary>
    Public ReadOnly Property OverLeft(ByVal pMouseX As Integer) As Boolean
        Get
            If ((pMouseX > mPrintBox.Left - mMouseOverTolerance) And _
                              (pMouseX < mPrintBox.Left + mMouseOverTolerance)) = True Then
                mMouseOverLeft = True
                Return True
            End If

            mMouseOverLeft = False

            Return False

        End Get
    End Property


    Public ReadOnly Property OverRight(ByVal pMouseX As Integer) As Boolean
        Get
            If ((pMouseX > mPrintBox.Right - mMouseOverTolerance) And _
                                  (pMouseX < mPrintBox.Right + mMouseOverTolerance)) = True Then
                mMouseOverRight = True
                Return True
            Else
                mMouseOverRight = False

            End If

            Return False

        End Get

    End Property

    Public ReadOnly Property OverTop(ByVal pMouseY As Integer) As Boolean
        Get
            If ((pMouseY > mPrintBox.Top - mMouseOverTolerance) And _
                                   (pMouseY < mPrintBox.Top + mMouseOverTolerance)) = True Then
                mMouseOverTop = True
                Return True
            Else
                mMouseOverTop = False

            End If

            Return False

        End Get

    End Property

    Public ReadOnly Property OverBottom(ByVal pMouseY As Integer) As Boolean
        Get
            If ((pMouseY > mPrintBox.Bottom - mMouseOverTolerance) And _
                                   (pMouseY < mPrintBox.Bottom + mMouseOverTolerance)) = True Then
                mMouseOverBottom = True
                Return True
            Else
                mMouseOverBottom = False

            End If

            Return False

        End Get

    End Property

    ''' <summary>
    ''' A zone with zero width or height is not valid; negative sizes are not checked.
    ''' </summary>
    Public ReadOnly Property IsValid() As Boolean
        Get
            If mPrintBox.Width = 0 Then Return False
            If mPrintBox.Height = 0 Then Return False

            Return True
        End Get
    End Property

    ''' <summary>
    ''' Numbers the rows for printing from a running total that starts at 0.
    ''' </summary>
    Public Sub SetPrintRowNumbers()
        Dim iTotalRows As Integer = 0
        SetPrintProjectRowNumbers(iTotalRows)

    End Sub

    ''' <summary>
    ''' Gives each row a print row number, counting only rows that are expanded, or every row when
    ''' collapsed bands are printed, and clears its print coordinates. An error stops the numbering
    ''' partway and shows a message.
    ''' </summary>
    Private Sub SetPrintProjectRowNumbers(ByRef pTotalRows As Integer)
        Dim oBand As cBand = Nothing
        Dim oChartRow As cChartRow = Nothing
        Try
            For Each oChartRow In mChartRows.ChartRowList
                ' A row that is not counted gets the same number as the counted row before it,
                ' e.g. expanded, collapsed, expanded gives 1, 1, 2.
                If oChartRow.IsExpanded = True Or mProject.PropertiesChart.PrintIncludeCollapsedBands = True Then
                    pTotalRows += 1
                End If

                oChartRow.PrintRowNumber = pTotalRows
                ' Print coordinates are cleared to Integer.MaxValue for every row.
                oChartRow.SetPrintRowCoordinates(Integer.MaxValue, Integer.MaxValue, Integer.MaxValue)

            Next

        Catch ex As Exception
            MsgBox("Error: PrintZone Set Row Numbers - " & ex.Message, MsgBoxStyle.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' Prepares the project for printing: cancels when there is no project or chart form, saves the
    ''' shared display values for EndPrint, starts at page 1 with visible rows only, and keeps the
    ''' current day width in pixels.
    ''' </summary>
    Private Sub mPrintProject_PrintBegin(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles mPrintProject.BeginPrint

        If mProject Is Nothing = True Then
            e.Cancel = True
            Exit Sub
        End If

        If mProject.ofChart Is Nothing = True Then
            e.Cancel = True
            Exit Sub
        End If

        ' Must run before PrintPage changes the DPI, scales and pens, so EndPrint can put them
        ' back.
        SaveSharedMemory()

        sPrintPageNumber = 1

        sPrinting = True

        sPrintRowMode = DalreliaGeneral.ePrintRowMode.VisibleRows

        mDayWidthPixelsSaved = mProject.mDayWidthPixels

        ' The document that raised the event becomes mPrintProject; as the field is WithEvents,
        ' the handlers stay with it.
        mPrintProject = CType(sender, PrintDocument)

        ' Mono turns neither the page bounds nor the preview page of a landscape page, and asks
        ' CUPS to turn its already turned print surface once more, so the paper is turned instead.
        With mPrintProject.DefaultPageSettings
            If .Landscape = True Then .PaperSize = New PaperSize(.PaperSize.PaperName, .PaperSize.Height, .PaperSize.Width) : .Landscape = False
        End With

    End Sub

    Private Sub SaveSharedMemory()
        With mProject

            ' The shared pixel resolutions and the project's scale, offsets, visible range, chart
            ' size and bounds, row height and day width are copied first.
            tPixelsXPerInch = sPixelsXPerInch
            tPixelsYPerInch = sPixelsYPerInch
            tXScale = .mScaleX
            tYScale = .mScaleY
            tChartStartXOffset = .mChartStartXOffset
            tChartStartYOffset = .mChartStartYoffset
            tChartEndXPixels = .mChartEndXPixels
            tChartStartDay = .mChartStartDay
            tChartEndDay = .mChartEndDay
            tChartStartRow = .mChartStartRow
            tChartEndRow = .mChartEndRow
            tChartWidth = .mChartZoomWidth
            tChartHeight = .mChartZoomHeight
            tChartBounds = .mChartBoundsPixels
            tInchesPerRow = .mRowHeightInches
            tInchesPerDay = .mDayWidthInches

            'Needed to preserve these values over DPI change
            '----------------------------------------------------------------------------
            .mDayWidthPixelsInitial = .mDayWidthPixels
            .mRowHeightPixelsInitial = .mRowHeightPixels

        End With


        ' Task bar sizing from the project's properties and highlight and shadow sizes from the
        ' properties chart are saved as well, since they change with DPI.
        With mProject.Properties
            tTaskLineHeightInches = .TaskLineHeightInches
            tTaskRectangleHeightInches = .TaskRectangleHeightInches
            tTaskLineEndRadiusInches = .TaskLineEndRadiusInches
            tTaskBarOffsetPixels = .TaskBarOffset

        End With

        With mProject.PropertiesChart
            tTaskHighLightHeightInches = .TaskHighLightHeightInches
            tShadowTextOffset = .ShadowTextOffsetInches


        End With

    End Sub

    ''' <summary>
    ''' Writes the values saved by SaveSharedMemory back into the shared fields and the project, at
    ''' the end of printing.
    ''' </summary>
    Private Sub RestoreSharedMemory()

        With mProject

            sPixelsXPerInch = tPixelsXPerInch
            ' Pixels per point are derived at 72 points per inch, e.g. 96 pixels per inch gives
            ' about 1.333.
            sPixelsXPerPoint = sPixelsXPerInch / 72
            sPixelsYPerInch = tPixelsYPerInch
            sPixelsYPerPoint = sPixelsYPerInch / 72
            .mScaleX = tXScale
            .mScaleY = tYScale
            .mChartStartXOffset = tChartStartXOffset
            .mChartStartYoffset = tChartStartYOffset
            .mChartEndXPixels = tChartEndXPixels
            .mChartStartDay = tChartStartDay
            .mChartEndDay = tChartEndDay
            .mChartStartRow = tChartStartRow
            .mChartEndRow = tChartEndRow
            .mChartZoomWidth = tChartWidth
            .mChartZoomHeight = tChartHeight
            .mChartBoundsPixels = tChartBounds
            ' Row height and day width go back through the RowHeightInches and DayWidthInches
            ' properties rather than the fields.
            .RowHeightInches = tInchesPerRow
            .DayWidthInches = tInchesPerDay

        End With

        With mProject.Properties
            .TaskLineHeightInches = tTaskLineHeightInches
            .TaskRectangleHeightInches = tTaskRectangleHeightInches
            .TaskLineEndRadiusInches = tTaskLineEndRadiusInches
            .TaskBarOffset = tTaskBarOffsetPixels

        End With

        With mProject.PropertiesChart
            .ShadowTextOffsetInches = tShadowTextOffset
            .TaskHighLightHeightInches = tTaskHighLightHeightInches


        End With
    End Sub

    ''' <summary>
    ''' Draws one page: makes a bitmap of the page at conPrintBitmapPixelsPerInch, draws the page on
    ''' it at the bitmap Graphics' DPI through PrintProjectPage, then puts the bitmap on the printer
    ''' page. Page bounds are in hundredths of an inch, so Letter at 850 x 1100 gives a 2448 x 3168
    ''' bitmap.
    ''' </summary>
    Private Sub mPrintProject_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles mPrintProject.PrintPage

        If mProject Is Nothing = True Then Exit Sub
        If mProject.ofChart Is Nothing = True Then Exit Sub

        Try
            Dim oPrintProject As System.Drawing.Printing.PrintDocument = CType(sender, PrintDocument)

            ' Mono's printer Graphics places text in points whatever its page unit, and a bitmap's
            ' Graphics sizes fonts at 96 per inch whatever the bitmap's resolution. The page is
            ' therefore drawn at the DPI of a bitmap's Graphics, enlarged to
            ' conPrintBitmapPixelsPerInch on the bitmap, and the bitmap is put on the page.
            Dim oPageBitmap As New Bitmap(CInt(e.PageBounds.Width * conPrintBitmapPixelsPerInch / 100), _
                                          CInt(e.PageBounds.Height * conPrintBitmapPixelsPerInch / 100))
            Dim oGraphics As Graphics = Graphics.FromImage(oPageBitmap)
            oGraphics.Clear(Color.White)
            oGraphics.PageUnit = GraphicsUnit.Pixel
            ' Scaled by 288 over the Graphics' DPI, e.g. 3 at 96, so drawing in 96-per-inch pixel
            ' units fills the 288-per-inch bitmap.
            oGraphics.ScaleTransform(conPrintBitmapPixelsPerInch / oGraphics.DpiX, conPrintBitmapPixelsPerInch / oGraphics.DpiY)
            ' The project's shared DPI values are switched to the bitmap Graphics' DPI before any
            ' pens or day widths are recomputed.
            Call mProject.SetSharedMemoryForDPI(oGraphics.DpiX, oGraphics.DpiY)

            mProject.Bands.UpdatePens()
            ' Relationship pens are drawn at width 0.5 in preview and 1.5 when printing.
            If oPrintProject.PrintController.IsPreview = True Then
                mProject.Relationships.UpdatePens(0.5)
            Else
                mProject.Relationships.UpdatePens(1.5)
            End If

            ' The day cells are resized for the new DPI from the project's day width in pixels.
            mProject.ProjSpan.ChangeDayWidth(mProject, mProject.mDisplayedCalendarZID, mProject.mDayWidthPixels)

            mPropertiesChart.UpdatePens()
            mProject.ProjSpan.UpdateDisplayDayLines(mProject.PropertiesChart)
            ' PrintProjectPage tells whether more pages follow; the shared page number then moves
            ' on by one.
            e.HasMorePages = mProject.PrintProjectPage(mProject.mDisplayedCalendarZID, oGraphics, mPrintProject, e.PageBounds, e.MarginBounds, e.PageSettings, sPrintPageNumber, Me)
            sPrintPageNumber = sPrintPageNumber + 1
            oGraphics.Dispose()
            ' The bitmap is stretched onto the page bounds.
            e.Graphics.DrawImage(oPageBitmap, e.PageBounds)
            oPageBitmap.Dispose()

        Catch ex As Exception
            MsgBox("Error: PrintZone Print Page - " & ex.Message, MsgBoxStyle.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' Undoes what BeginPrint and PrintPage changed, in order: clears sPrinting, restores the saved
    ''' shared values, sets the DPI back to the restored resolution, restores the saved day width,
    ''' rebuilds the pens at the chart's zoom, and redraws the chart.
    ''' </summary>
    Private Sub mPrintProject_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles mPrintProject.EndPrint

        Try
            sPrinting = False

            RestoreSharedMemory()
            Call mProject.SetSharedMemoryForDPI(sPixelsXPerInch, sPixelsYPerInch)
            ' The day width saved at BeginPrint resizes the day cells for the screen again.
            mProject.ProjSpan.ChangeDayWidth(mProject, mProject.mDisplayedCalendarZID, mDayWidthPixelsSaved)
            mProject.Bands.UpdatePens()
            ' Relationship pens go back to the chart's zoom scale rather than a fixed print width.
            mProject.Relationships.UpdatePens(mProject.ProjChart.ZoomScale)

            mPropertiesChart.UpdatePens()
            mProject.ProjSpan.UpdateDisplayDayLines(mProject.PropertiesChart)
            ' Redrawn last, once every shared value is back to its screen setting.
            mChart.RedrawChart()

        Catch ex As Exception
            MsgBox("Error: PrintZone End Print - " & ex.Message, MsgBoxStyle.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' Both operators compare through pZone1.Equals, so pZone1 must not be Nothing.
    ''' </summary>
    Public Shared Operator =(ByVal pZone1 As cPrintZone, ByVal pZone2 As cPrintZone) As Boolean

        If pZone1.Equals(pZone2) = True Then
            Return True
        End If

        Return False

    End Operator

    Public Shared Operator <>(ByVal pZone1 As cPrintZone, ByVal pZone2 As cPrintZone) As Boolean
        If pZone1.Equals(pZone2) = True Then
            Return False
        End If

        Return True

    End Operator

End Class
