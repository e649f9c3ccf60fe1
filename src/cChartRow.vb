' Represents one horizontal row of a project chart. It holds the bands and tasks placed on the
' row, works out the row's screen and print coordinates, paints its background stripe, band line,
' band spans, tasks, calendar and label, and saves and restores itself. Persistence works two
' ways: a binary record written by Save and read by Load, and .NET serialization, whose callbacks
' swap the band and task collections for arrays of their numbers. In both cases the collections
' come back only when ResetCollectionsAfterLoad or ResetCollectionsAfterDeserialization turns
' those numbers into objects again. Draw and DrawChartRowLabel read coordinates that
' DrawBackground sets through SetRowCoordinates, so in a chart pass they come after it, and the
' global sPrinting flag decides whether the display set or the print set is read.
Imports System.IO
Imports System.Runtime.Serialization

''' <summary>
''' Serializable so the formatter can write the row; every field marked NonSerialized is rebuilt
''' afterwards by the callbacks below, from the global project or the chart properties.
''' </summary>
<Serializable()> Public Class cChartRow
    Private mDisplayRowNumber As Integer ' The order number that this row is displayed, this may change with roll ups, downs, collapse or expand
    Private mPrintRowNumber As Integer ' used to determine whether or not to print the row
    ''' <summary>
    ''' Set by DrawRowBackground to the rectangle it last filled, or to Rectangle.Empty when the row
    ''' lay below the drawable area; exposed read-only through Bounds.
    ''' </summary>
    Private mBounds As Rectangle ' area of background row 
    Private mBands As colBands
    ''' <summary>
    ''' Holds the live band collection only between OnSerializing and OnSerialized, so the formatter
    ''' finds mBands empty and writes just mBandNumbers.
    ''' </summary>
    <NonSerialized()> Private tBands As colBands
    ''' <summary>
    ''' Band numbers stored in place of the collection; Save, Load and OnSerializing fill it, and
    ''' the Reset methods turn it back into mBands.
    ''' </summary>
    Private mBandNumbers() As Long
    Private mTasks As colTasks
    ''' <summary>
    ''' Same parking field and number array for the task collection, used the same way as the band
    ''' pair above.
    ''' </summary>
    <NonSerialized()> Private tTasks As colTasks
    Private mTaskNumbers() As Long

    <NonSerialized()> Public mChart As frmChart
    ''' <summary>
    ''' Not written by the formatter; OnDeserializing takes it from the global CasProj, and the load
    ''' path sets it from the project passed in.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject
    Private mID As Long
    Private mName As String
    <NonSerialized()> Private mChartRows As colChartRows
    Private mCalendarOnRow As Boolean 'calendar is displayed on this row on the chart
    Private mDisplayRow As Boolean
    ''' <summary>
    ''' Display geometry is not serialized; SetRowCoordinates recomputes it from mDisplayRowNumber
    ''' and mDisplayRowHeight on every background pass.
    ''' </summary>
    <NonSerialized()> Private mDisplayRowTop As Integer
    <NonSerialized()> Private mDisplayRowCenter As Integer
    <NonSerialized()> Private mDisplayRowBottom As Integer
    <NonSerialized()> Private mDisplayRowHeight As Integer
    <NonSerialized()> Private mDisplayTaskTop As Integer 'The y coordinate where tasks should be draw centered on the row
    <NonSerialized()> Private mDisplayTaskBottom As Integer 'The y coordinate where tasks should be draw centered on the row
    Private mPrintRow As Boolean
    ''' <summary>
    ''' Print geometry, filled by SetPrintRow, SetPrintRowCoordinates or the PrintRowTop setter, and
    ''' read instead of the display set while sPrinting is True.
    ''' </summary>
    <NonSerialized()> Private mPrintRowTop As Integer
    <NonSerialized()> Private mPrintRowCenter As Integer
    <NonSerialized()> Private mPrintRowBottom As Integer
    <NonSerialized()> Private mPrintRowHeight As Integer
    <NonSerialized()> Private mPrintTaskTop As Integer
    <NonSerialized()> Private mPrintTaskBottom As Integer
    Private mDrawn As Boolean = False
    Private mIsVisible As Boolean = True
    ''' <summary>
    ''' Starts True; DrawBackground, SetEmptyVisibleState and Draw clear it once the row is found to
    ''' carry bands, tasks or the calendar.
    ''' </summary>
    Private mIsEmpty As Boolean = True
    Private mIsExpanded As Boolean = True
    Private mActivitiesHidden As Boolean = False
    ''' <summary>
    ''' The brush is rebuilt from colour settings after deserialization or load, because brushes are
    ''' not serialized.
    ''' </summary>
    <NonSerialized()> Private mBandLineBrush As SolidBrush
    Private mBandLineColor As Color

    ''' <summary>
    ''' Runs just before the formatter writes this row. It records the band and task numbers, parks
    ''' the collections in tBands and tTasks, and sets mBands and mTasks to Nothing so the
    ''' collections themselves are not written. OnSerialized must follow to put them back.
    ''' </summary>
    <OnSerializing()> Private Sub OnSerializing(ByVal context As StreamingContext)
        Dim msg As String
        Dim numBands As Integer = 0
        If Not mBands Is Nothing Then numBands = mBands.Count
        If Not mBands Is Nothing Then
            mBandNumbers = mBands.BandNumbers
            tBands = mBands
            mBands = Nothing
        Else
            mBandNumbers = Nothing
            tBands = Nothing
        End If
        Dim numTasks As Integer = 0
        If Not mTasks Is Nothing Then numTasks = mTasks.Count
        If Not mTasks Is Nothing Then
            mTaskNumbers = mTasks.TaskNumbers
            tTasks = mTasks
            mTasks = Nothing
        Else
            mTaskNumbers = Nothing
            tTasks = Nothing
        End If
        ' The counts were taken before the fields were cleared, because mBands and mTasks are
        ' Nothing by this point.
        If DebugLevel1 > 3 Then
            msg = "------>Serializing Row:" & mID.ToString & " Bands:" & numBands.ToString & " Tasks:" & numTasks
            LogMessage(LogFileName, msg)
        End If
    End Sub
    ''' <summary>
    ''' Restores the parked collections once writing is done. A row that went in without a
    ''' collection comes out with a new empty one, so after serializing neither mBands nor mTasks is
    ''' Nothing.
    ''' </summary>
    <OnSerialized()> Private Sub OnSerialized(ByVal context As StreamingContext)
        Dim msg As String
        Dim numBands As Integer = 0
        Dim numTasks As Integer = 0
        mBands = tBands
        tBands = Nothing
        If Not mBands Is Nothing Then
            numBands = mBands.Count
        Else
            mBands = New colBands(mProject, mProject.Properties)
        End If
        mBands.Name = "Band Collection for Row:" & mID.ToString
        mTasks = tTasks
        tTasks = Nothing
        If Not mTasks Is Nothing Then
            numTasks = mTasks.Count
        Else
            mTasks = New colTasks(mProject)
        End If
        mTasks.Name = "Row:" & mID.ToString & " Tasks"
        If DebugLevel1 > 3 Then
            msg = "------<Serialized Row:" & mID.ToString
            LogMessage(LogFileName, msg)
        End If
    End Sub
    ''' <summary>
    ''' Runs before any field is read from the stream and binds the row to the global CasProj, which
    ''' must therefore be set before deserialization starts.
    ''' </summary>
    <OnDeserializing()> Private Sub OnDeserializing(ByVal context As StreamingContext)
        Dim msg As String
        If DebugLevel1 > 3 Then
            msg = "------<OnDeserializing Row"
            LogMessage(LogFileName, msg)
        End If
        mProject = CasProj
        ' When the band line colour has red, green and blue all zero, a default built from the
        ' application settings replaces it, with alpha 255 minus the configured transparency: a
        ' transparency of 55 gives alpha 200.
        If mBandLineColor.R = 0 Then
            If mBandLineColor.G = 0 Then
                If mBandLineColor.B = 0 Then
                    mBandLineColor = Color.FromArgb(255 - My.Settings.ColorChartBandLineBackgroundTransparency, My.Settings.ColorChartBandLineBackground)
                    mBandLineBrush = New SolidBrush(mBandLineColor)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs after all fields are read. It takes the chart and the row collection from CasProj and
    ''' rebuilds the brush. mBands and mTasks are still Nothing here, because they were cleared
    ''' before writing, so the logged counts stay 0 until ResetCollectionsAfterDeserialization runs.
    ''' </summary>
    <OnDeserialized()> Private Sub OnDeserialized(ByVal context As StreamingContext)
        mChart = CasProj.ProjChart
        mChartRows = CasProj.ChartRows
        ' CreateBrush replaces mBandLineColor with the colour from the chart properties, so the
        ' value chosen in OnDeserializing does not survive this step.
        CreateBrush()

        If DebugLevel1 > 3 Then
            Dim numBands As Integer
            Dim numTasks As Integer
            If Not mBands Is Nothing Then numBands = mBands.Count
            If Not mTasks Is Nothing Then numTasks = mTasks.Count
            Dim msg As String = "------<OnDeserialized Row:" & mID.ToString & " Bands:" & numBands.ToString & " Tasks:" & numTasks.ToString
            LogMessage(LogFileName, msg)
        End If
    End Sub
    ''' <summary>
    ''' Turns the deserialized number arrays back into collections. Bands are looked up in pBands;
    ''' tasks are looked up in the project's own task list, with 0 as the last argument, not in
    ''' pTasks. A row with no saved numbers, or a lookup that returns Nothing, gets a new empty
    ''' collection. It relies on mProject, which OnDeserializing has set.
    ''' </summary>
    Public Sub ResetCollectionsAfterDeserialization(ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        Dim numBands As Integer = 0
        Dim numTasks As Integer = 0
        If Not mBandNumbers Is Nothing Then
            mBands = pBands.BandsWithID(mProject, mBandNumbers)
        End If
        If Not mBands Is Nothing Then
            numBands = mBands.Count
        Else
            mBands = New colBands(mProject, mProject.Properties)
        End If
        mBands.Name = "Band Collection for Row:" & mID.ToString
        If Not mTaskNumbers Is Nothing Then
            mTasks = mProject.Tasks.TasksWithID(mProject, mTaskNumbers, 0)
        End If
        If Not mTasks Is Nothing Then
            numTasks = mTasks.Count
        Else
            mTasks = New colTasks(mProject)
        End If

        ' The chart is read from the project again here, as in OnDeserialized, so the row points
        ' at the project's current chart.
        mChart = mProject.ProjChart
    End Sub
    ''' <summary>
    ''' Counterpart for the binary load path. It does the same rebuild as after deserialization, but
    ''' against pProject, then attaches the project and pRows and rebuilds the brush. It must run
    ''' after Load, which fills mBandNumbers and mTaskNumbers and leaves mChartRows unset.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        Dim numBands As Integer = 0
        Dim numTasks As Integer = 0
        If Not mBandNumbers Is Nothing Then
            mBands = pBands.BandsWithID(pProject, mBandNumbers)
        End If
        If Not mBands Is Nothing Then
            numBands = mBands.Count
        Else
            mBands = New colBands(pProject, pProject.Properties)
        End If
        mBands.Name = "Band Collection for Row:" & mID.ToString
        If Not mTaskNumbers Is Nothing Then
            mTasks = pProject.Tasks.TasksWithID(pProject, mTaskNumbers, 0)
        End If
        If Not mTasks Is Nothing Then
            numTasks = mTasks.Count
        Else
            mTasks = New colTasks(pProject)
        End If
        mProject = pProject
        mChartRows = pRows
        ' CreateBrush replaces the band line colour that Load read with the colour from the chart
        ' properties.
        CreateBrush()
    End Sub
    ''' <summary>
    ''' Writes one row record in this order: record-type byte, Int64 ID, band number array, task
    ''' number array, name, five Booleans, Int32 ARGB colour, then an Int32 end marker. Load reads
    ''' the fields in the same order, so any change must be made in both. On an exception it shows a
    ''' message box and returns False.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eRecordType.recRow))
                .Write(mID)
                If Not mBands Is Nothing Then
                    ' The number arrays are refreshed from the live collections first, so the
                    ' record matches the current membership of the row.
                    mBandNumbers = mBands.BandNumbers
                    SaveLongArray(pBF, mBandNumbers)
                Else
                    ' With no collection, an Int32 zero is written where the array would go.
                    .Write(0)
                End If
                If Not mTasks Is Nothing Then
                    mTaskNumbers = mTasks.TaskNumbers
                    SaveLongArray(pBF, mTaskNumbers)
                Else
                    .Write(0)
                End If
                SaveString(pBF, mName)
                .Write(mCalendarOnRow)
                .Write(mIsVisible)
                .Write(mIsEmpty)
                .Write(mIsExpanded)
                .Write(mActivitiesHidden)
                .Write(mBandLineColor.ToArgb)
                .Write(CInt(eEndRecordType.recRow))
            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Chart Row:" & mID.ToString & vbCrLf & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads one record written by Save. It returns False, without reading further, when the first
    ''' byte is not the row record type, and returns False on any exception. mBands and mTasks are
    ''' left untouched; ResetCollectionsAfterLoad rebuilds them from the number arrays read here.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean
        mProject = pProject
        With pBF
            Try
                ' This byte is consumed even when it turns out not to be a row record.
                Dim recNum As Byte = .ReadByte
                If recNum <> eRecordType.recRow Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load ChartRow - Invalid Record")
                    Return False
                Else
                    mID = .ReadInt64
                    mBandNumbers = LoadLongArray(pBF)
                    mTaskNumbers = LoadLongArray(pBF)
                    mName = LoadString(pBF)
                    mCalendarOnRow = .ReadBoolean
                    mIsVisible = .ReadBoolean
                    mIsEmpty = .ReadBoolean
                    mIsExpanded = .ReadBoolean
                    mActivitiesHidden = .ReadBoolean
                    mBandLineColor = LoadColor(pBF)

                    If DebugLevel1 > 2 Then
                        Dim numtasks As Integer
                        If mTaskNumbers Is Nothing Then
                            numtasks = 0
                        Else
                            numtasks = mTaskNumbers.Length
                        End If
                        Dim numBands As Integer
                        If mBandNumbers Is Nothing Then
                            numBands = 0
                        Else
                            numBands = mBandNumbers.Length
                        End If
                        Dim msg As String = "Loaded ChartRow:" & mID.ToString & " - " & mName & "  Bands:" & numBands.ToString & "  Tasks:" & numtasks.ToString
                        LogMessage(LogFileName, msg)
                    End If
                    ' The trailing Int32 end marker is read and checked only when the loaded
                    ' file's build number is 126 or more; a mismatch shows a message and fails the
                    ' load.
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        Dim lEndRecord As Integer = .ReadInt32
                        If lEndRecord <> eEndRecordType.recRow Then
                            MsgBox("Error Reading Row Record")
                            Return False
                        Else
                            Return True
                        End If
                    Else
                        Return True
                    End If
                End If
            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cChartRow - " & ex.Message)
                Return False
            End Try
        End With
    End Function
    ''' <summary>
    ''' Used by the formatter and by code that calls Load. Every collection stays Nothing until a
    ''' Reset method runs.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Builds an empty row attached to the project's chart and to that chart's row collection. mID
    ''' is still 0 here, so both collection names end in 0 until they are renamed.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        mProject = pProject
        mChart = mProject.ProjChart
        mChartRows = mChart.ChartRows
        If mChartRows Is Nothing Then
            Debug.Print("cChartRow:New 1 - Chartrows is nothing")
        End If
        mBands = New colBands(mProject, mProject.Properties)
        mBands.Name = "Band Collection for Row:" & mID.ToString
        mTasks = New colTasks(mProject)
        mTasks.Name = "Task Collection for Row:" & mID.ToString
    End Sub
    ''' <summary>
    ''' Same as the project-only constructor, except that the row collection comes from pChartRows
    ''' instead of from the chart.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pChartRows As colChartRows)
        mProject = pProject
        mChart = mProject.ProjChart
        mChartRows = pChartRows
        If mChartRows Is Nothing Then
            Debug.Print("cChartRow:New 1 - Chartrows is nothing")
        End If

        mBands = New colBands(mProject, mProject.Properties)
        mBands.Name = "Band Collection for Row:" & mID.ToString
        mTasks = New colTasks(mProject)
        mTasks.Project = pProject
        mTasks.Name = "Task Collection for Row:" & mID.ToString
    End Sub
    ''' <summary>
    ''' Builds a row that holds one band. The band is pointed back at this row before it is added to
    ''' the new band collection.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pBand As cBand)
        mProject = pProject
        mChart = mProject.ProjChart
        mChartRows = mChart.ChartRows
        If mChartRows Is Nothing Then
            Debug.Print("cChartRow:New 2 - Chartrows is nothing")
        End If
        pBand.ChartRow = Me
        mBands = New colBands(mProject, mProject.Properties)
        mBands.Name = "Band Collection for Row:" & mID.ToString
        mBands.Add(pBand)
        mTasks = New colTasks(mProject)
        mTasks.Name = "Task Collection for Row:" & mID.ToString
    End Sub
    ''' <summary>
    ''' Paints the row's content and reports whether anything counts as drawn. An invisible row
    ''' draws nothing and hides its band collection. A visible row with no bands, tasks or calendar
    ''' also hides its bands but still returns True, because mDrawn is set as soon as the row is
    ''' visible. It uses the coordinates that DrawBackground last set.
    ''' </summary>
    Public Function Draw(ByVal pG As System.Drawing.Graphics, _
                         ByVal pProjCal As cProjectSpan, _
                         ByVal pXscale As Single, _
                         ByVal pYscale As Single, _
                         ByVal pXoffset As Single, _
                         ByVal pYoffset As Single, _
                         ByVal pZoomScaleWidth As Single, _
                         ByVal pDrawBandSummaryBars As Boolean, _
                         ByVal pDisplayBandLineToParent As Boolean, _
                         ByVal pDrawCalendarOnrows As Boolean, _
                         ByVal pChartStartDay As cCalendarDay, _
                         ByVal pChartStartXOffset As Single, _
                         ByVal pChartZoomWidth As Integer, _
                         ByVal pChartBoundsPixels As Rectangle, _
                         ByVal pChartStartDayXStartPixels As Integer, _
                         ByVal pDisplayBandAuthorizedUsers As Boolean, _
                         ByVal pHideActivities As Boolean, _
                         ByVal pCalendarHideNoWorkDays As Boolean, _
                         ByVal pActiveBandID As Long, _
                         Optional ByVal pTopOfChart As Single = 0, _
                         Optional ByVal pBottomOfChart As Single = 0 _
        ) As Boolean
        Dim bandsDrawn As Boolean = False
        Dim tasksDrawn As Boolean = False

        mDrawn = False
        If mIsVisible Then
            mDrawn = True
            If mBands.Count = 0 And mTasks.Count = 0 And mCalendarOnRow = False Then
                mBands.IsVisible = False
            Else
                ' Band spans are drawn only when pDrawBandSummaryBars is set; with the bars off,
                ' bands alone leave mIsEmpty unchanged.
                If mBands.Count > 0 And pDrawBandSummaryBars Then
                    bandsDrawn = mBands.DrawBandSpans(pG, _
                                                    pXscale, _
                                                    pYscale, _
                                                    pXoffset, _
                                                    pYoffset, _
                                                    pChartStartXOffset, _
                                                    pChartZoomWidth, _
                                                    pChartBoundsPixels, _
                                                    pChartStartDayXStartPixels, _
                                                    pDisplayBandLineToParent, _
                                                    pDisplayBandAuthorizedUsers, _
                                                    pActiveBandID, _
                                                    pTopOfChart _
                                                    )
                    mIsEmpty = False
                End If
                If mTasks.Count > 0 Then
                    ' With activities hidden the tasks are not drawn, yet the row is marked
                    ' non-empty and the hidden state is kept for ActivitiesHidden.
                    If pHideActivities Then
                        mIsEmpty = False
                        mActivitiesHidden = True
                    Else
                        ' The print path passes the print top, the project's row height and the
                        ' page's top and bottom limits; the display path passes its own top and
                        ' height, with zeros for the limits.
                        If sPrinting = True Then
                            tasksDrawn = mTasks.Draw(pG, _
                                                     mProject, _
                                                     pProjCal, _
                                                     pXscale, _
                                                     pYscale, _
                                                     pXoffset, _
                                                     pYoffset, _
                                                     mPrintRowTop, _
                                                     mProject.mRowHeightPixels, _
                                                     pTopOfChart, _
                                                     pBottomOfChart _
                                                     )
                        Else
                            tasksDrawn = mTasks.Draw(pG, _
                                                   mProject, _
                                                   pProjCal, _
                                                   pXscale, _
                                                   pYscale, _
                                                   pXoffset, _
                                                   pYoffset, _
                                                   mDisplayRowTop, _
                                                   mDisplayRowHeight, _
                                                   0, _
                                                   0 _
                                                   )
                        End If
                        mIsEmpty = False
                        mActivitiesHidden = False
                    End If
                End If
                If bandsDrawn Or tasksDrawn Then
                    mDrawn = True
                End If
            End If
            ' The calendar strip is drawn at the row top plus pYoffset: while printing only when
            ' pDrawCalendarOnrows allows it, on screen always. Either way the row counts as drawn
            ' and non-empty.
            If mCalendarOnRow Then
                If sPrinting Then
                    If pDrawCalendarOnrows Then mProject.ProjSpan.Draw(mProject.mDisplayedCalendarZID, pG, pXscale, pYscale, pChartStartDay, mPrintRowTop + pYoffset, pZoomScaleWidth, mProject, mChart.ZoomScale, 0, False)
                Else
                    mProject.ProjSpan.Draw(mProject.mDisplayedCalendarZID, pG, pXscale, pYscale, pChartStartDay, mDisplayRowTop + pYoffset, pZoomScaleWidth, mProject, mChart.ZoomScale, 0, False)
                End If
                mIsEmpty = False
                mDrawn = True
            End If
        Else
            mBands.IsVisible = False
        End If
        Return mDrawn
    End Function
    Public ReadOnly Property ActivitiesHidden As Boolean
        Get
            Return mActivitiesHidden
        End Get
    End Property
    ''' <summary>
    ''' Builds the row label from the ID and from the name of the band at ItemIndexOf(1), adding
    ''' "..." when the row holds more than one band. With both options on, row 7 holding bands named
    ''' Design and Build shows "7:Design..."; with only band names on and no bands, nothing is
    ''' drawn. Printing places the label at x 5, offset by pChartStartYoffset; the screen uses x 1,
    ''' offset by pYOffset.
    ''' </summary>
    Public Sub DrawChartRowLabel(ByVal pG As Graphics, ByVal pDrawChartRowNumber As Boolean, ByVal pChartBandNamesOnRow As Boolean, ByVal pChartRowNumberFont As Font, ByVal pChartRowNumberBrush As SolidBrush, ByVal pYOffset As Single, ByVal pChartStartYoffset As Single)
        Dim str As String
        Dim b As cBand
        Dim numBands As Integer = mBands.Count
        If pDrawChartRowNumber = True And pChartBandNamesOnRow = True Then
            If numBands > 0 Then
                b = mBands.ItemIndexOf(1) ' assume task line has been sorted of the chart start line for the band
                If Not b Is Nothing Then
                    str = mID & ":" & b.BandName.Text
                Else
                    str = mID
                End If
                If numBands > 1 Then str = str & "..."
            Else
                str = mID
            End If
        Else
            If pDrawChartRowNumber = True Then
                str = mID
            Else
                If pChartBandNamesOnRow = True Then
                    If numBands > 0 Then
                        b = mBands.ItemIndexOf(1) ' assume task line has been sorted of the chart start line for the band
                        If Not b Is Nothing Then
                            str = b.BandName.Text
                            If numBands > 1 Then str = str & "..."
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            End If
        End If
        If sPrinting Then
            pG.DrawString(str, pChartRowNumberFont, pChartRowNumberBrush, 5, RowTop + pChartStartYoffset)
        Else
            pG.DrawString(str, pChartRowNumberFont, pChartRowNumberBrush, 1, RowTop + pYOffset)
        End If
    End Sub
    ''' <summary>
    ''' Recomputes mIsEmpty and may hide the row. It never makes a row visible, except row 1, which
    ''' is always kept visible and non-empty even when it holds nothing.
    ''' </summary>
    Public Sub SetEmptyVisibleState(ByVal pHideEmptyRows As Boolean, ByVal pHideActivities As Boolean, ByVal pDisplayTasksCompleted As Boolean)
        If mTasks.Count = 0 And mBands.Count = 0 And Not mCalendarOnRow Then
            If mID = 1 Then
                mIsVisible = True
                mIsEmpty = False
                Exit Sub
            Else
                mIsEmpty = True
            End If
        Else
            mIsEmpty = False
        End If
        ' Need to check activities to see if they are NOT Hidden or they ARE hidden or completed or not
        If pHideEmptyRows Then
            If mIsEmpty Then
                mIsVisible = False
            ElseIf mBands.Count = 0 And (pHideActivities Or pDisplayTasksCompleted = False And mTasks.AllCompleted) Then
                If mCalendarOnRow = False Then
                    mIsVisible = False
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' First step of a row's pass. It decides visibility, numbers the row from the ByRef counter
    ''' pDisplayRowNumber that the caller carries across its rows, sets the coordinates, and paints
    ''' the stripe and the band line. It returns True only when the row is inside the window and
    ''' expanded.
    ''' </summary>
    Public Function DrawBackground(ByVal pG As System.Drawing.Graphics, _
                          ByVal pXscale As Single, _
                          ByVal pYscale As Single, _
                          ByVal pXoffset As Single, _
                          ByVal pYoffset As Single, _
                         ByVal pChartZoomWidth As Integer, _
                         ByVal pChartZoomHeight As Integer, _
                         ByVal pChartHeight As Single, _
                         ByVal pChartRowNumber As Integer, _
                         ByRef pDisplayRowNumber As Integer, _
                         ByVal pChartStartRow As cChartRow, _
                          ByVal pDisplayRowWidth As Integer, _
                          ByVal pDisplayRowHeight As Single, _
                          ByVal pFirstRowToDisplay As Integer, _
                          ByVal pRowsToDisplay As Integer, _
                          ByVal pDisplayRowBackgroundStripes As Boolean, _
                          ByVal pBrushLight As SolidBrush, _
                          ByVal pBrushDark As SolidBrush, _
                          ByVal pChartRowNumberFont As Font, _
                          ByVal pChartRowNumberBrush As SolidBrush, _
                          ByVal pDisplayBandBandLineBackground As Boolean, _
                          ByVal pTaskHeightHalf As Integer _
                        ) As Boolean
        Dim DrawBand As Boolean = False
        Dim drawn As Boolean = True
        Dim chartStartRowDisplayNumberOffset As Integer = 0
        Dim y As Single
        Dim str As String

        ' y becomes pYmax in DrawRowBackground; only the print branch there uses it.
        y = pYoffset + pChartHeight
        ' Stored before SetRowCoordinates, which reads it; the Single argument is rounded to an
        ' Integer.
        mDisplayRowHeight = pDisplayRowHeight


        ' Row 1 is never treated as empty here, which matches SetEmptyVisibleState.
        If mTasks.Count = 0 And mBands.Count = 0 And mCalendarOnRow = False Then
            If mID = 1 Then
                mIsEmpty = False
            Else
                mIsEmpty = True
            End If
        Else
            mIsEmpty = False
        End If
        mDrawn = False
        With mProject
            ' A row hidden as empty takes the current counter as its number without advancing it,
            ' so the next row takes its slot. Its coordinates are still computed from that number.
            If .mHideEmptyRows Then
                If mID > 1 Then
                    If mIsEmpty Then
                        mIsVisible = False

                        mDisplayRowNumber = pDisplayRowNumber
                        SetRowCoordinates(pTaskHeightHalf)
                        Return mDrawn
                    ElseIf mBands.Count = 0 And (.mHideActivities Or .mDisplayTaskCompleted = False And mTasks.AllCompleted) Then
                        If mCalendarOnRow = False Then
                            mIsVisible = False

                            mDisplayRowNumber = pDisplayRowNumber
                            SetRowCoordinates(pTaskHeightHalf)
                            Return mDrawn
                        End If
                    End If
                End If
            End If
        End With
        ' Window test. A row is off-window when its ID is below pFirstRowToDisplay, or when its
        ' next number would reach pRowsToDisplay past the start row's number. With a start row
        ' numbered 1 and 20 rows to display, counter 19 still draws (20 < 21) and counter 20 does
        ' not.
        If mID < pFirstRowToDisplay Or pDisplayRowNumber + 1 >= pRowsToDisplay + pChartStartRow.DisplayRowNumber Then
            ' Expanded rows outside the window still advance the counter, so rows further down
            ' keep their numbers; collapsed rows do not advance it.
            If mIsExpanded Then
                pDisplayRowNumber = pDisplayRowNumber + 1
            End If
            mDisplayRowNumber = pDisplayRowNumber
            mIsVisible = False

            SetRowCoordinates(pTaskHeightHalf)

        Else
            ' An expanded row inside the window takes counter + 1 as its number; on this path the
            ' counter itself is not written back.
            If mIsExpanded Then
                mDrawn = True
                mIsVisible = True
                mDisplayRowNumber = pDisplayRowNumber + 1

                SetRowCoordinates(pTaskHeightHalf)
                If sPrinting Then
                    ' When printing, rows are shifted up by the start row's top so the page begins
                    ' at pYoffset: with a start row top of 400 and pYoffset 50, a row whose top is
                    ' 420 is drawn at 70.
                    chartStartRowDisplayNumberOffset = pChartStartRow.RowTop
                    If pDisplayRowBackgroundStripes Then
                        ' The Boolean result is ignored; the call is made only for the fill and
                        ' for the mBounds it records.
                        If Not DrawRowBackground(pG, _
                                       pXscale, _
                                       pYscale, _
                                       0, _
                                       pYoffset - chartStartRowDisplayNumberOffset, _
                                       y, _
                                       pChartZoomWidth, _
                                       pChartZoomHeight, _
                                       pChartStartRow, _
                                       pBrushLight, _
                                       pBrushDark _
                                       ) Then
                        End If
                    End If
                    If mBands.Count > 0 And pDisplayBandBandLineBackground Then
                        DrawBandLine(pG, _
                                         pXscale, _
                                         pYscale, _
                                         0, _
                                         (pYoffset - chartStartRowDisplayNumberOffset), _
                                         pChartZoomWidth, _
                                         pChartZoomHeight _
                                         )
                    End If
                Else
                    If pDisplayRowBackgroundStripes Then
                        If Not DrawRowBackground(pG, _
                                       pXscale, _
                                       pYscale, _
                                       0, _
                                       pYoffset, _
                                       y, _
                                       pChartZoomWidth, _
                                       pChartZoomHeight, _
                                       pChartStartRow, _
                                       pBrushLight, _
                                       pBrushDark _
                                       ) Then
                        End If
                    End If
                    If mBands.Count > 0 And pDisplayBandBandLineBackground Then
                        DrawBandLine(pG, _
                                         pXscale, _
                                         pYscale, _
                                         0, _
                                         pYoffset, _
                                         pChartZoomWidth, _
                                         pChartZoomHeight _
                                         )
                    End If
                End If
            Else ' row is collapsed
                ' A collapsed row inside the window is hidden and keeps the current counter, so it
                ' takes no vertical space.
                mDrawn = False
                mIsVisible = False
                mDisplayRowNumber = pDisplayRowNumber
                SetRowCoordinates(pTaskHeightHalf)
            End If
        End If
        Return mDrawn
    End Function
    Public ReadOnly Property IsEmpty() As Boolean
        Get
            Return mIsEmpty
        End Get
    End Property
    ''' <summary>
    ''' The task collection answers the date-overlap test for the whole row.
    ''' </summary>
    Public Function DateOverlapOnRowForTask(ByVal pTask As cTask) As Boolean
        Return mTasks.DateOverlapWithTask(pTask)
    End Function
    ''' <summary>
    ''' Integer.MaxValue marks an argument as not supplied, and defaults come from mPrintRowNumber
    ''' and the project row height. Print row 4 at 20 pixels gives top 60, centre 60 plus the
    ''' project's half height, and bottom 80. Task top and bottom are left unchanged.
    ''' </summary>
    Public Sub SetPrintRowCoordinates(Optional ByVal pTop As Integer = Integer.MaxValue, Optional ByVal pCenter As Integer = Integer.MaxValue, Optional ByVal pBottom As Integer = Integer.MaxValue)
        If pTop = Integer.MaxValue Then pTop = (mPrintRowNumber - 1) * mProject.mRowHeightPixels
        mPrintRowTop = pTop
        If pCenter = Integer.MaxValue Then pCenter = mPrintRowTop + mProject.mRowHeightPixelsHalf
        mPrintRowCenter = pCenter
        If pBottom = Integer.MaxValue Then pBottom = mPrintRowTop + mProject.mRowHeightPixels
        mPrintRowBottom = pBottom
    End Sub
    ''' <summary>
    ''' Row n spans (n-1)*h to n*h. Dividing the Integer height by 2 gives a Double, which is
    ''' rounded back to Integer half-to-even. Row 3 at height 25 gives top 50, centre 62.5 rounded
    ''' to 62, and bottom 75; with a half task height of 6, the task lines fall at 56 and 68. While
    ''' printing, the print set is recomputed from the same number and height.
    ''' </summary>
    Private Sub SetRowCoordinates(ByVal pTaskHeightHalf As Integer)
        mDisplayRowTop = (mDisplayRowNumber - 1) * mDisplayRowHeight
        mDisplayRowCenter = mDisplayRowTop + mDisplayRowHeight / 2
        mDisplayRowBottom = mDisplayRowTop + mDisplayRowHeight
        mDisplayTaskTop = mDisplayRowCenter - pTaskHeightHalf
        mDisplayTaskBottom = mDisplayRowCenter + pTaskHeightHalf
        If sPrinting Then
            SetPrintRow(mDisplayRowNumber, mDisplayRowHeight) ' resets all the top, center and bottom 
        End If
    End Sub
    ''' <summary>
    ''' A row with bands is always expanded, and so is a row with nothing on it; a task-only row
    ''' follows mTasks.IsBandExpanded.
    ''' </summary>
    Public Sub SetRowExpandedOrCollapsed()
        If mBands.Count > 0 Then
            mIsExpanded = True
        Else
            If mTasks.Count > 0 Then
                If mTasks.IsBandExpanded Then
                    mIsExpanded = True
                Else
                    mIsExpanded = False
                End If
            Else
                mIsExpanded = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The owning row collection answers the neighbour lookups, so they need mChartRows, which Load
    ''' leaves unset until ResetCollectionsAfterLoad runs.
    ''' </summary>
    Public ReadOnly Property NextRow As cChartRow
        Get
            Return mChartRows.NextRow(Me)
        End Get
    End Property
    Public ReadOnly Property PrevRow As cChartRow
        Get
            Return mChartRows.PrevRow(Me)
        End Get
    End Property
    Public ReadOnly Property PrevEmptyRow As cChartRow
        Get
            Return mChartRows.PrevEmptyRow(Me)
        End Get
    End Property
    ''' <summary>
    ''' Walks back through the neighbours until it finds one whose mIsVisible is True, or returns
    ''' Nothing. The visibility tested is whatever the last background pass set.
    ''' </summary>
    Public ReadOnly Property PrevVisibleRow As cChartRow
        Get
            Dim r As cChartRow
            r = Me.PrevRow
            If r Is Nothing Then
                Return Nothing
            Else
                While Not r Is Nothing
                    If r.IsVisibleOnDisplay Then Exit While
                    r = r.PrevRow
                End While
                Return r
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same walk as PrevVisibleRow, but forward through NextRow.
    ''' </summary>
    Public ReadOnly Property NextVisibleRow As cChartRow
        Get
            Dim r As cChartRow = Me.NextRow
            If r Is Nothing Then
                Return Nothing
            Else
                While Not r Is Nothing
                    If r.IsVisibleOnDisplay Then Exit While
                    r = r.NextRow
                End While
                Return r
            End If
        End Get
    End Property

    ''' <summary>
    ''' Fills the band-line strip across the row with BandLineBrush, clipped at pChartZoomHeight. A
    ''' row top of 490 with 25-pixel rows and a height limit of 500 gives a 10-pixel fill. It
    ''' returns False when the row starts below the limit.
    ''' </summary>
    Public Function DrawBandLine(ByRef pG As System.Drawing.Graphics, _
                         ByVal pXscale As Single, _
                          ByVal pYscale As Single, _
                          ByVal pXoffset As Single, _
                          ByVal pYoffset As Single, _
                          ByVal pChartZoomWidth As Integer, _
                          ByVal pChartZoomHeight As Integer _
                        ) As Boolean
        Dim displayHeight As Integer
        Dim rect As Rectangle

        Dim displayBottom As Integer
        Dim displayTop As Integer
        displayBottom = pChartZoomHeight
        If sPrinting Then
            displayTop = mPrintRowTop + pYoffset
        Else
            displayTop = mDisplayRowTop + pYoffset
        End If
        If displayTop > displayBottom Then
            Return False
        Else
            Dim rowBottom As Integer = displayTop + mProject.mRowHeightPixels
            If rowBottom > displayBottom Then
                rowBottom = displayBottom
                displayHeight = rowBottom - displayTop
            Else
                displayHeight = mProject.mRowHeightPixels
            End If
            rect = New Rectangle(0 + pXoffset, displayTop, pChartZoomWidth + pXoffset, displayHeight)

            pG.FillRectangle(BandLineBrush, rect)

        End If

    End Function
    ''' <summary>
    ''' Fills the alternating stripe and records it in mBounds: even row numbers use pBrushLight,
    ''' odd ones pBrushDark. Printing uses the print top and number and clips the height at pYmax.
    ''' The screen path uses the display top and number, clips nothing, and only skips a row whose
    ''' top is below pChartZoomHeight. A skipped row sets mBounds to Rectangle.Empty and returns
    ''' False.
    ''' </summary>
    Public Function DrawRowBackground(ByRef pG As System.Drawing.Graphics, _
                         ByVal pXscale As Single, _
                          ByVal pYscale As Single, _
                          ByVal pXoffset As Single, _
                          ByVal pYoffset As Single, _
                          ByVal pYmax As Single, _
                         ByVal pChartZoomWidth As Integer, _
                         ByVal pChartZoomHeight As Integer, _
                         ByVal pChartStartRow As cChartRow, _
                        ByVal pBrushLight As SolidBrush, _
                        ByVal pBrushDark As SolidBrush _
                    ) As Boolean
        Dim display As Boolean = True
        Dim displayHeight As Integer
        Dim rect As Rectangle
        Dim rowzero As Integer
        Dim rowfirst As Integer
        Dim displayBottom As Integer
        Dim displayTop As Integer
        If sPrinting Then
            rowfirst = mPrintRowTop + pYoffset
            displayHeight = mProject.mRowHeightPixels
            If rowfirst > pYmax Then
                mBounds = Rectangle.Empty

                Return False
            End If
            rowzero = rowfirst + displayHeight
            If rowzero > pYmax Then
                ' pYmax is a Single, so assigning it to the Integer rounds it.
                rowzero = pYmax
                displayHeight = rowzero - rowfirst
            End If
            rect = New Rectangle(0 + pXoffset, rowfirst, pChartZoomWidth, displayHeight)

            If mPrintRowNumber Mod 2 = 0 Then
                pG.FillRectangle(pBrushLight, rect)
            Else
                pG.FillRectangle(pBrushDark, rect)
            End If
        Else
            displayTop = mDisplayRowTop + pYoffset
            displayBottom = pChartZoomHeight
            If mDisplayRowTop + pYoffset > displayBottom Then
                mBounds = Rectangle.Empty

                Return False
            End If
            rect = New Rectangle(0 + pXoffset, displayTop, pChartZoomWidth, mProject.mRowHeightPixels)
            If mDisplayRowNumber Mod 2 = 0 Then

                pG.FillRectangle(pBrushLight, rect)
            Else
                pG.FillRectangle(pBrushDark, rect)
            End If
        End If
        mBounds = rect

        Return display
    End Function
    Public Property IsVisible() As Boolean
        Get
            Return mIsVisible
        End Get
        Set(ByVal value As Boolean)
            mIsVisible = value
        End Set
    End Property
    ''' <summary>
    ''' Builds the brush from the chart properties with alpha 255 minus the configured transparency,
    ''' so a transparency of 100 gives alpha 155. mBandLineColor is updated as well, so Save writes
    ''' this colour.
    ''' </summary>
    Public Sub CreateBrush()
        With mProject.PropertiesChart
            BandLineColor = Color.FromArgb(255 - .BandLineBackgroundTransparency, .BandLineBackgroundColor)
            mBandLineBrush = New SolidBrush(mBandLineColor)
        End With
    End Sub
    ''' <summary>
    ''' Unlike CreateBrush, this uses the stored colour without applying the transparency, and it
    ''' needs a brush to exist already.
    ''' </summary>
    Public Sub UpdateBrush()
        BandLineColor = mProject.PropertiesChart.BandLineBackgroundColor
        mBandLineBrush.Color = BandLineColor
    End Sub
    ''' <summary>
    ''' On the first read with no brush, one is created from the chart colour, again without the
    ''' transparency. DrawBandLine reads the brush through here, so a row that was never given a
    ''' brush can still draw.
    ''' </summary>
    Public Property BandLineBrush As SolidBrush
        Get
            If mBandLineBrush Is Nothing Then
                BandLineColor = mProject.PropertiesChart.BandLineBackgroundColor
                mBandLineBrush = New SolidBrush(BandLineColor)
            End If
            Return mBandLineBrush
        End Get
        Set(value As SolidBrush)
            mBandLineBrush = value
        End Set
    End Property
    Public Property BandLineColor As Color
        Get
            Return mBandLineColor
        End Get
        Set(value As Color)
            mBandLineColor = value
        End Set
    End Property
    ''' <summary>
    ''' Changes only the brush; mBandLineColor, and with it the colour Save writes, stays as it was.
    ''' </summary>
    Public Sub BandLineBrushUpdate(ByVal pColor As Color)
        BandLineBrush.Color = pColor
    End Sub
    Public Sub BandLineBrushUpdate(ByVal pBandLineBrush As SolidBrush)
        BandLineBrush = pBandLineBrush
    End Sub
    Public Property CalendarOnRow() As Boolean
        Get
            Return mCalendarOnRow
        End Get
        Set(ByVal value As Boolean)
            mCalendarOnRow = value
        End Set
    End Property
    Public Property PrintRowHeight() As Integer
        Get
            Return mPrintRowHeight
        End Get
        Set(ByVal Value As Integer)
            mPrintRowHeight = Value
        End Set
    End Property
    Public Property PrintRowNumber() As Integer
        Get
            Return mPrintRowNumber
        End Get
        Set(ByVal Value As Integer)
            mPrintRowNumber = Value
        End Set
    End Property
    Public ReadOnly Property ChartRows() As colChartRows
        Get
            Return mChartRows
        End Get
    End Property
    Public Property PrintRow() As Boolean
        Get
            Return mPrintRow
        End Get
        Set(ByVal Value As Boolean)
            mPrintRow = Value
        End Set
    End Property
    ''' <summary>
    ''' Hands the row to the chart's row collection as a root row.
    ''' </summary>
    Public Sub AddToChartAsRootLast()
        mChart.ChartRows.AddRootRowToChart(Me)
    End Sub
    ''' <summary>
    ''' Makes the same call as AddToChartAsRootLast.
    ''' </summary>
    Public Sub AddToChartAsFirstRoot()
        mChart.ChartRows.AddRootRowToChart(Me)
    End Sub
    Public ReadOnly Property Bounds() As Rectangle
        Get
            Return mBounds
        End Get
    End Property

    ''' <summary>
    ''' Reflects only mBands.AllParentsExpanded; the row's own mIsExpanded is not consulted.
    ''' </summary>
    Public ReadOnly Property IsExpandedForPrint() As Boolean
        Get
            If mBands.AllParentsExpanded Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Public Property Drawn() As Boolean
        Get
            Return mDrawn
        End Get
        Set(ByVal Value As Boolean)
            mDrawn = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting this replaces the collection without updating mBandNumbers; Save refreshes the
    ''' numbers before writing.
    ''' </summary>
    Public Property Bands() As colBands
        Get
            Return mBands
        End Get
        Set(ByVal Value As colBands)
            mBands = Value
        End Set
    End Property
    Public ReadOnly Property Tasks() As colTasks
        Get
            Return mTasks
        End Get
    End Property
    ''' <summary>
    ''' Fixes the print row and derives every print coordinate from it. Task lines sit the project's
    ''' TaskLineEndRadiusPixels either side of the centre, whereas the display set uses the half
    ''' task height passed to DrawBackground. Row 2 at 30 pixels gives top 30, centre 45 and bottom
    ''' 60.
    ''' </summary>
    Public Sub SetPrintRow(ByVal pRowNumber As Integer, ByVal pRowHeight As Integer)
        mPrintRowNumber = pRowNumber
        mPrintRowHeight = pRowHeight
        mPrintRowTop = (pRowNumber - 1) * pRowHeight
        mPrintRowCenter = mPrintRowTop + pRowHeight / 2
        mPrintRowBottom = mPrintRowTop + pRowHeight
        mPrintTaskTop = mPrintRowCenter - mProject.Properties.TaskLineEndRadiusPixels
        mPrintTaskBottom = mPrintRowCenter + mProject.Properties.TaskLineEndRadiusPixels
    End Sub
    Public Property PrintRowTop() As Integer
        Get
            Return mPrintRowTop
        End Get
        Set(ByVal value As Integer)
            ' Moving the top shifts the centre and the bottom by the stored print height, but task
            ' top and bottom keep their old values.
            mPrintRowTop = value
            mPrintRowCenter = mPrintRowTop + mPrintRowHeight / 2
            mPrintRowBottom = mPrintRowTop + mPrintRowHeight
        End Set
    End Property
    Public ReadOnly Property PrintRowCenter() As Integer
        Get
            Return mPrintRowCenter
        End Get
    End Property
    Public ReadOnly Property PrintRowBottom() As Integer
        Get
            Return mPrintRowBottom
        End Get
    End Property
    ''' <summary>
    ''' These accessors choose the print or the display set according to sPrinting, so read them in
    ''' the same mode in which the coordinates were set.
    ''' </summary>
    Public ReadOnly Property RowTop() As Integer
        Get
            If sPrinting Then
                Return mPrintRowTop
            Else
                Return mDisplayRowTop
            End If
        End Get
    End Property
    Public ReadOnly Property RowCenter() As Integer
        Get
            If sPrinting Then
                Return mPrintRowCenter
            Else
                Return mDisplayRowCenter
            End If
        End Get
    End Property
    Public ReadOnly Property RowBottom() As Integer
        Get
            If sPrinting Then
                Return mPrintRowBottom
            Else
                Return mDisplayRowBottom
            End If
        End Get
    End Property
    Public ReadOnly Property TaskTop() As Integer
        Get
            If sPrinting Then
                Return mPrintTaskTop
            Else
                Return mDisplayTaskTop
            End If
        End Get
    End Property
    Public ReadOnly Property TaskBottom() As Integer
        Get
            If sPrinting Then
                Return mPrintTaskBottom
            Else
                Return mDisplayTaskBottom
            End If
        End Get
    End Property
    Public ReadOnly Property TaskCenter() As Integer
        Get
            If sPrinting Then
                Return mPrintRowCenter
            Else
                Return mDisplayRowCenter
            End If
        End Get
    End Property
    Public ReadOnly Property DisplayTaskTop() As Integer
        Get
            Return mDisplayTaskTop
        End Get
    End Property
    Public ReadOnly Property DisplayTaskBottom() As Integer
        Get
            Return mDisplayTaskBottom
        End Get
    End Property
    Public ReadOnly Property DisplayTaskCenter() As Integer
        Get
            Return mDisplayRowCenter
        End Get
    End Property
    Public ReadOnly Property PrintTaskCenter() As Integer
        Get
            Return mPrintRowCenter
        End Get
    End Property
    Public ReadOnly Property PrintTaskTop() As Integer
        Get
            Return mPrintTaskTop
        End Get
    End Property
    Public ReadOnly Property PrintTaskBottom() As Integer
        Get
            Return mPrintTaskBottom
        End Get
    End Property
    Public ReadOnly Property DisplayRowNumber() As Integer
        Get
            Return mDisplayRowNumber
        End Get
    End Property
    Public ReadOnly Property DisplayRowTop() As Integer
        Get
            Return mDisplayRowTop
        End Get
    End Property
    Public ReadOnly Property DisplayRowCenter() As Integer
        Get
            Return mDisplayRowCenter
        End Get
    End Property
    Public ReadOnly Property DisplayRowBottom() As Integer
        Get
            Return mDisplayRowBottom
        End Get
    End Property
    ''' <summary>
    ''' Returns the project's row height, not the height that DrawBackground stored in
    ''' mDisplayRowHeight.
    ''' </summary>
    Public ReadOnly Property DisplayRowHeight As Integer
        Get
            Return mProject.mRowHeightPixels
        End Get
    End Property
    Public Sub RemoveBand(ByVal pBand As cBand)
        mBands.Remove(pBand)
    End Sub
    ''' <summary>
    ''' Detaches this row from the collection it was attached to through mChartRows.
    ''' </summary>
    Public Sub RemoveFromChartRowCollection()
        mChartRows.Remove(Me)
    End Sub
    Public ReadOnly Property IsVisibleOnDisplay() As Boolean
        Get
            Return mIsVisible
        End Get
    End Property
    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property
    ''' <summary>
    ''' Sets and returns the row's name: "ID: " when chart row numbers are on and the ID is
    ''' positive, otherwise an empty string. Row 5 becomes "5: ".
    ''' </summary>
    Public Function SetName() As String
        Dim str As String = ""
        If mProject.PropertiesChart.ChartRowNumbers Then
            If mID > 0 Then str = mID & ": "
        Else
            str = ""
        End If

        mName = str
        Return str
    End Function
    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal Value As Long)
            mID = Value
        End Set
    End Property
    ''' <summary>
    ''' The same field as ID, exposed as an Integer; the comparison operators below order rows by
    ''' it.
    ''' </summary>
    Public Property ChartRowNumber() As Integer
        Get
            Return mID
        End Get
        Set(ByVal Value As Integer)
            mID = Value
        End Set
    End Property
    Public Property IsExpanded() As Boolean
        Get
            Return mIsExpanded
        End Get
        Set(ByVal value As Boolean)
            mIsExpanded = value
        End Set
    End Property
    ''' <summary>
    ''' While printing, a row whose ID lies outside sPrintPageFirstRow to sPrintPageLastRow is
    ''' excluded. Otherwise the row prints when collapsed bands are included or when it is expanded;
    ''' outside printing, only those last two tests apply.
    ''' </summary>
    Public ReadOnly Property IsPrinted() As Boolean
        Get
            If sPrinting Then
                If mID < sPrintPageFirstRow Then Return False
                If mID > sPrintPageLastRow Then Return False
            End If
            If mProject.PropertiesChart.PrintIncludeCollapsedBands Then Return True
            If IsExpanded Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Climbs from pCurNode to the first ancestor that has a next sibling and returns that sibling,
    ''' or Nothing at the root or for a Nothing node. For a node N under P, where P has no sibling
    ''' after it and P's parent G has a sibling S after it, the result is S. The Static counter only
    ''' numbers the debug message and is kept per row instance.
    ''' </summary>
    Public Function NextParentSiblingNode(ByVal pCurNode As TreeNode) As TreeNode
        Static cnt As Integer
        cnt = cnt + 1
        If pCurNode Is Nothing Then
            Debug.Print("  {0}>cChartRow:NextParentSiblingNode - Node: Is Nothing", cnt)
            Return Nothing
        End If
        Dim parent As TreeNode = pCurNode.Parent
        If parent Is Nothing Then
            Return Nothing
        End If
        Dim nextparentsibling As TreeNode = parent.NextNode
        If nextparentsibling Is Nothing Then
            Return NextParentSiblingNode(parent)
        Else
            Return nextparentsibling
        End If

    End Function

    ''' <summary>
    ''' Equality uses Object.Equals, which this class does not override, so it means reference
    ''' identity. Any Nothing operand makes = return False, even when both are Nothing, and makes
    ''' &lt;&gt; return True.
    ''' </summary>
    Public Shared Operator =(ByVal pRow1 As cChartRow, ByVal pRow2 As cChartRow) As Boolean
        If pRow1 Is Nothing Or pRow2 Is Nothing Then Return False
        If pRow1.Equals(pRow2) Then
            Return True
        Else
            Return False
        End If
    End Operator
    Public Shared Operator <>(ByVal pRow1 As cChartRow, ByVal pRow2 As cChartRow) As Boolean
        If pRow1 Is Nothing Or pRow2 Is Nothing Then Return True
        If pRow1.Equals(pRow2) Then
            Return False
        Else
            Return True
        End If
    End Operator
    ''' <summary>
    ''' Ordering compares ChartRowNumber, which is the ID. Any Nothing operand makes every ordering
    ''' operator return False.
    ''' </summary>
    Public Shared Operator >(ByVal pRow1 As cChartRow, ByVal pRow2 As cChartRow) As Boolean
        If pRow1 Is Nothing Or pRow2 Is Nothing Then Return False

        If pRow1.ChartRowNumber > pRow2.ChartRowNumber Then
            Return True
        Else
            Return False
        End If

    End Operator
    Public Shared Operator <(ByVal pRow1 As cChartRow, ByVal pRow2 As cChartRow) As Boolean
        If pRow1 Is Nothing Or pRow2 Is Nothing Then Return False
        If pRow1.ChartRowNumber < pRow2.ChartRowNumber Then
            Return True
        Else
            Return False
        End If
    End Operator
    Public Shared Operator >=(ByVal pRow1 As cChartRow, ByVal pRow2 As cChartRow) As Boolean
        If pRow1 Is Nothing Or pRow2 Is Nothing Then Return False
        If pRow1.ChartRowNumber >= pRow2.ChartRowNumber Then
            Return True
        Else
            Return False
        End If
    End Operator
    Public Shared Operator <=(ByVal pRow1 As cChartRow, ByVal pRow2 As cChartRow) As Boolean
        If pRow1 Is Nothing Or pRow2 Is Nothing Then Return False
        If pRow1.ChartRowNumber <= pRow2.ChartRowNumber Then
            Return True
        Else
            Return False
        End If
    End Operator
End Class
