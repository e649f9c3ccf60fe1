' Keeps the rows of a chart in a SortedList keyed by row ID, and drives their drawing, printing,
' navigation and band placement. Row IDs are kept running from 1 to Count: AddRows,
' InsertRowBefore, DeleteRow and DeleteRowsBelow renumber rows so that NextRow, LastRow and
' ItemWithRowNumberOf stay consistent, since they rely on ID arithmetic or positional indexing. On
' screen, DrawBackground sets the project's start and end rows and refills mDisplayRows, which
' Draw, the label methods, NextDisplayRow, PrevDisplayRow and RowAtY then read. For printing,
' SetPrintRows marks which rows are drawn and lays out their print coordinates, and the print
' helpers count through those flags. Save and Load frame the rows in a binary record, and the
' serialization callbacks rebuild the project link, the brush and the non-serialized display and
' print lists.
Option Strict On
Option Explicit On

Imports System.IO
Imports Dalrelia.DalreliaGeneral
Imports System.Runtime.Serialization


<Serializable()> Public Class colChartRows
    ''' <summary>
    ''' Collection number taken from the project's sTotalRowCollections counter in the row-building
    ''' constructor; it is used only in log text and the ID property.
    ''' </summary>
    Private mID As Long
    Private mName As String

    ''' <summary>
    ''' Highest ID handed out by Add to rows whose ID was 0. Constructors, AddRows and the
    ''' renumbering methods set IDs directly and never touch this counter, so it can differ from
    ''' Count.
    ''' </summary>
    Private mTotalRows As Long = 0

    ''' <summary>
    ''' Master store of rows keyed by ID. SortedList keeps keys ascending, so iterating the values
    ''' visits rows in ID order.
    ''' </summary>
    Private mChartRows As SortedList(Of Long, cChartRow)
    ''' <summary>
    ''' Live Values view of mChartRows: it reflects later adds and removes without being reassigned,
    ''' and every For Each over the rows goes through it.
    ''' </summary>
    Private mChartRowList As IList(Of cChartRow)

    ''' <summary>
    ''' Rows found visible by the last DrawBackground pass, keyed by ID. It is not serialized, so
    ''' OnDeserialized recreates it.
    ''' </summary>
    <NonSerialized()> Private mDisplayRows As SortedList(Of Long, cChartRow)
    ''' <summary>
    ''' Starts as the view of all rows in the constructors and OnDeserialized; DrawBackground
    ''' rebinds it to the values of mDisplayRows.
    ''' </summary>
    <NonSerialized()> Private mDisplayRowList As IList(Of cChartRow)

    Private mDisplayRowWidth As Single
    Private mDisplayRowHeight As Single
    ''' <summary>
    ''' Number of row slots that fit the chart height, with a partial row counted once it passes 0.1
    ''' of a row; computed in DrawBackground and passed to each row.
    ''' </summary>
    Private mRowsToDisplay As Integer

    ''' <summary>
    ''' Rows chosen by SetPrintRows for the current print zone; rebuilt there each time, so it is
    ''' not serialized.
    ''' </summary>
    <NonSerialized()> Private mPrintRows As SortedList(Of Long, cChartRow)
    <NonSerialized()> Private mPrintRowList As IList(Of cChartRow)

    Private mChartShowRowBackgroundStripes As Boolean
    Private mChartShowBandLineBackground As Boolean

    Private mChartRowNumberFont As Font
    ''' <summary>
    ''' Brush for row numbers; not serialized, so OnDeserializing creates a new black brush.
    ''' DrawChartRowLabels changes its colour temporarily.
    ''' </summary>
    <NonSerialized()> Private mChartRowNumberBrush As SolidBrush

    <NonSerialized()> Private mProject As cDalreliaProject
    <NonSerialized()> Private mProperties As cProperties

    ''' <summary>
    ''' Only logs, and only when DebugLevel1 is above 3; nothing about the data changes.
    ''' </summary>
    <OnSerializing()> Private Sub OnSerializing(ByVal context As StreamingContext)

        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "-->Serializing colChartRows:" & mID.ToString & "-" & mName & " Count:" & mChartRows.Count.ToString)
        End If

    End Sub

    <OnSerialized()> Private Sub OnSerialized(ByVal context As StreamingContext)

        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "--<Serialized colChartRows:" & mID.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Runs before any fields are filled, so it can only attach the global CasProj project and
    ''' recreate the brush, which is excluded from the stream.
    ''' </summary>
    <OnDeserializing()> Private Sub OnDeserializing(ByVal context As StreamingContext)

        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserializing colChartRows")
        End If

        ' mProject must be set here because OnDeserialized reads mProject.Properties as soon as
        ' the fields are restored.
        mProject = CasProj

        mChartRowNumberBrush = New SolidBrush(Color.Black)


    End Sub

    ''' <summary>
    ''' Runs after the fields are restored. The project's start row becomes the first row in ID
    ''' order, or Nothing when there are no rows, and the non-serialized lists are recreated empty.
    ''' </summary>
    <OnDeserialized()> Private Sub OnDeserialized(ByVal context As StreamingContext)

        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserialized colChartRows:" & mID.ToString)
        End If
        mProperties = mProject.Properties

        mProject.mChartStartRow = FirstRow
        If mProject.mChartStartRow Is Nothing Then
            mProject.mChartStartRow = FirstRow
        End If

        If mDisplayRows Is Nothing Then
            mDisplayRows = New SortedList(Of Long, cChartRow)
            ' Matches the constructors: until DrawBackground runs, the display view shows every
            ' row.
            mDisplayRowList = mChartRows.Values
        End If

        If mPrintRows Is Nothing Then
            mPrintRows = New SortedList(Of Long, cChartRow)
            mPrintRowList = mPrintRows.Values
        End If

    End Sub

    ''' <summary>
    ''' Passes the shared collections to each row so the rows can re-link themselves after
    ''' deserialization; this collection's own fields are left as they are.
    ''' </summary>
    Public Sub ResetCollectionsAfterDeserialization(ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        Dim vRow As cChartRow

        For Each vRow In mChartRowList
            vRow.ResetCollectionsAfterDeserialization(pRows, pBands, pTasks, pcolProperties)
        Next vRow

    End Sub

    ''' <summary>
    ''' Re-links every row to the loaded project and collections first, then attaches this
    ''' collection to pProject and points the project's start row at the first row.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)
        Dim vRow As cChartRow

        For Each vRow In mChartRowList
            vRow.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties)
        Next vRow

        mProject = pProject
        mProperties = pProject.Properties

        mProject.mChartStartRow = FirstRow
        If pProject.mChartStartRow Is Nothing Then
            pProject.mChartStartRow = FirstRow
        End If
    End Sub

    ''' <summary>
    ''' Gives each row the chart form it draws on; this is needed after a load because the rows are
    ''' created before a form exists.
    ''' </summary>
    Public Sub ResetChartAfterLoad(ByVal pChart As frmChart)
        Dim vRow As cChartRow

        For Each vRow In mChartRowList
            vRow.mChart = pChart
        Next vRow
    End Sub

    ''' <summary>
    ''' Writes a record-type byte, the row count as a 32-bit integer, each row's own record, then
    ''' the end marker as a 32-bit integer. Load reads the same sequence, so the order must not
    ''' change. Any exception is shown to the user and turns into False.
    ''' </summary>
    Public Function Save(pBF As BinaryWriter) As Boolean
        Dim vRow As cChartRow

        Try

            pBF.Write(CByte(eRecordType.recRowCollection))
            If mChartRows.Count > 0 Then
                ' Count is an Integer, so BinaryWriter writes four bytes here, matching ReadInt32
                ' in Load.
                pBF.Write(mChartRows.Count)

                For Each vRow In mChartRowList
                    vRow.Save(pBF)
                Next vRow

            Else
                ' An empty collection still writes a four-byte zero count, so Load reads the same
                ' layout with no row records after it.
                pBF.Write(0)
            End If
            pBF.Write(CInt(eEndRecordType.recRowCollection))
            Return True

        Catch ex As Exception
            MsgBox("Error Saving ChartRows:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False when the first byte is not the row-collection record type, when any row fails
    ''' to load (the rows added so far stay in place) or when the end marker does not match. Loaded
    ''' rows go through Add, so each one keeps its stored ID, or gets a new one from mTotalRows if
    ''' that ID is 0.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, pBF As System.IO.BinaryReader) As Boolean
        Dim vNumberOfRowRecords As Integer
        Dim vChartRow As cChartRow
        Dim vCount As Integer
        Dim vHeadID As Integer

        vHeadID = pBF.ReadByte ' Must Be 4
        If vHeadID = eRecordType.recRowCollection Then
            vNumberOfRowRecords = pBF.ReadInt32

            If vNumberOfRowRecords > 0 Then
                For vCount = 1 To vNumberOfRowRecords
                    vChartRow = New cChartRow
                    If vChartRow.Load(mProject, pBF) Then
                        Add(vChartRow)
                    Else
                        Return False
                    End If
                Next vCount
            End If
            ' Only files whose version build is 126 or later carry the four-byte end marker after
            ' the rows; older files end right after the last row record.
            If pProject.sLoadFileVersion.Build >= 126 Then
                Dim vEndID As Integer
                vEndID = pBF.ReadInt32
                If vEndID = eEndRecordType.recRowCollection Then
                    Return True
                Else
                    MsgBox("Error Reading Chart Row Collection Record")
                    Return False
                End If
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds an empty collection with no collection number. DeleteRowsBelow uses this form to hold
    ''' rows temporarily, so it does not advance the project's collection counter.
    ''' </summary>
    Sub New(ByVal pProject As cDalreliaProject)

        mChartRows = New SortedList(Of Long, cChartRow)
        mChartRowList = mChartRows.Values

        mDisplayRows = New SortedList(Of Long, cChartRow)
        mDisplayRowList = mChartRows.Values

        mPrintRows = New SortedList(Of Long, cChartRow)
        mPrintRowList = mChartRows.Values

        mProject = pProject
        mProperties = mProject.Properties

        mChartRowNumberFont = New Font(New FontFamily("Arial"), 8.0!, FontStyle.Regular)
        mChartRowNumberBrush = New SolidBrush(Color.Black)
    End Sub

    ''' <summary>
    ''' Builds pInitRows rows numbered 1 to pInitRows, with ID, key and ChartRowNumber equal.
    ''' pInitRows must be at least 1: SortedList.Item throws KeyNotFoundException for the missing
    ''' key 1 when the loop adds nothing.
    ''' </summary>
    Sub New(ByVal pProject As cDalreliaProject, ByVal pInitRows As Integer)
        Dim vCount As Integer
        Dim vCRow As cChartRow

        mChartRows = New SortedList(Of Long, cChartRow)
        mChartRowList = mChartRows.Values

        mDisplayRows = New SortedList(Of Long, cChartRow)
        mDisplayRowList = mChartRows.Values

        mPrintRows = New SortedList(Of Long, cChartRow)
        mPrintRowList = mChartRows.Values

        mProject = pProject
        mProperties = pProject.Properties

        ' Each collection built this way takes the next project-wide collection number, for
        ' example the third one gets mID 3.
        mProject.sTotalRowCollections += 1
        mID = mProject.sTotalRowCollections

        For vCount = 1 To pInitRows
            vCRow = New cChartRow(mProject, Me)
            vCRow.ID = vCount
            vCRow.ChartRowNumber = vCount
            mChartRows.Add(vCount, vCRow)
        Next vCount

        mProject.mChartStartRow = mChartRows.Item(1)

        mChartRowNumberFont = New Font(New FontFamily("Arial"), 8.0!, FontStyle.Regular)
        mChartRowNumberBrush = New SolidBrush(Color.Black)

    End Sub

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property


    ''' <summary>
    ''' Appends pRows rows after the current last one, each with ID and ChartRowNumber set to
    ''' Count+1 at the moment it is created. For example, with 10 rows, AddRows(3) adds IDs 11, 12
    ''' and 13. This relies on IDs already running from 1 to Count; zero or a negative pRows adds
    ''' nothing.
    ''' </summary>
    Public Sub AddRows(ByVal pRows As Integer)
        Dim vCount As Integer
        Dim vCRow As cChartRow

        For vCount = 1 To pRows
            vCRow = New cChartRow(mProject, Me)
            vCRow.ID = mChartRows.Count + 1
            vCRow.ChartRowNumber = CInt(vCRow.ID)
            mChartRows.Add(vCRow.ID, vCRow)

        Next vCount

    End Sub

    ''' <summary>
    ''' Inserts pNumberOfRows rows one at a time at successive positions, so the new rows end up
    ''' next to each other. For example, inserting 2 before row 4 inserts at 4 and then at 5, which
    ''' moves the old row 4 to 6.
    ''' </summary>
    Public Sub InsertRowBefore(ByVal pBeforeRow As Integer, ByVal pNumberOfRows As Integer)
        Dim vCount As Integer

        For vCount = 1 To pNumberOfRows
            InsertRowBefore(pBeforeRow + vCount - 1)
        Next vCount

    End Sub

    ''' <summary>
    ''' Shifts rows down by carrying them forward: the new row takes slot pBeforeRow, the row that
    ''' was there moves to the next slot, and so on. For example, with rows 1 to 5, inserting before
    ''' 3 gives new row 3, old 3 as 4, old 4 as 5 and old 5 as 6.
    ''' </summary>
    Public Sub InsertRowBefore(ByVal pBeforeRow As Integer)
        Dim vInsertRow As Integer = pBeforeRow
        ' The upper bound is taken before any change, and a VB For loop evaluates its bound only
        ' once.
        Dim vLastRow As Integer = mChartRows.Count
        Dim vNewRow As New cChartRow(mProject, Me)
        Dim vExistingRow As cChartRow
        Dim vCount As Integer
        For vCount = vInsertRow To vLastRow
            vExistingRow = mChartRows.Item(vCount)
            If vExistingRow Is Nothing = False Then
                mChartRows.Remove(vCount)
                vNewRow.ID = vCount
                mChartRows.Add(vCount, vNewRow)
                ' The displaced row becomes the one to place in the next slot.
                vNewRow = vExistingRow
            End If
        Next vCount

        ' When the loop ends, vCount is one past the old last row, so the row displaced last is
        ' appended there.
        If vNewRow Is Nothing = False Then
            vNewRow.ID = vCount
            mChartRows.Add(vCount, vNewRow)
        End If
    End Sub

    ''' <summary>
    ''' Removes one empty row and moves every later row up one ID, for example deleting 3 of 5
    ''' leaves old 4 as 3 and old 5 as 4. A row that holds bands or tasks is refused with a message
    ''' and nothing changes.
    ''' </summary>
    Public Sub DeleteRow(ByVal pDeleteRowID As Integer)
        Dim vRowToDelete As cChartRow
        Dim vCount As Integer
        Dim vCheckRow As cChartRow

        vRowToDelete = mChartRows.Item(pDeleteRowID)
        If vRowToDelete Is Nothing = False Then
            If vRowToDelete.Bands.Count > 0 Or vRowToDelete.Tasks.Count > 0 Then
                MsgBox("Row " & pDeleteRowID & " Must Be Empty to Delete!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel)
                Exit Sub
            End If
            ' Count is read once, before the removal, so the loop still reaches the old last row.
            For vCount = pDeleteRowID To mChartRows.Count
                vCheckRow = mChartRows.Item(vCount)
                If vCheckRow Is Nothing = False Then
                    If vCount = pDeleteRowID Then
                        mChartRows.Remove(pDeleteRowID)
                    ElseIf vCount > pDeleteRowID Then
                        mChartRows.Remove(vCount)
                        vCheckRow.ID = vCount - 1
                        mChartRows.Add(vCount - 1, vCheckRow)
                    End If
                End If
            Next vCount
        End If
    End Sub

    ''' <summary>
    ''' Removes every row after pDeleteRowBelowID, then appends back only the removed rows that hold
    ''' bands or tasks, keeping their order. For example, with 10 rows, deleting below 4 where rows
    ''' 7 and 9 are occupied removes 5 to 10, then re-adds 7 as 5 and 9 as 6.
    ''' </summary>
    Public Sub DeleteRowsBelow(ByVal pDeleteRowBelowID As Integer)
        Dim vStartRow As Integer = pDeleteRowBelowID + 1
        Dim vEndRow As Integer = mChartRows.Count
        ' Temporary holder for the occupied rows. Add keeps their IDs as keys, so iterating it
        ' returns them in their original order.
        Dim vDeletedRows As New colChartRows(mProject)
        Dim vDeletableRow As cChartRow
        Dim vDeletedRow As cChartRow
        Dim vCount As Integer
        For vCount = vStartRow To vEndRow
            vDeletableRow = mChartRows.Item(vCount)
            If vDeletableRow Is Nothing Then
                Exit For ' remainder of rows are empty
            Else
                mChartRows.Remove(vDeletableRow.ID)
                If vDeletableRow.Bands.Count > 0 Or vDeletableRow.Tasks.Count > 0 Then
                    vDeletedRows.Add(vDeletableRow)
                End If
            End If
        Next vCount

        If vDeletedRows.Count > 0 Then ' Insert Rows to end row
            For Each vDeletedRow In vDeletedRows.mChartRowList
                ' Count grows with each row added back, so each one takes the next free ID.
                vEndRow = mChartRows.Count ' new end row
                vDeletedRow.ID = vEndRow + 1
                mChartRows.Add(vDeletedRow.ID, vDeletedRow)
            Next vDeletedRow
        End If
    End Sub

    Public ReadOnly Property ID() As Long
        Get
            Return mID
        End Get
    End Property

    ''' <summary>
    ''' Empties every row's band and task lists but keeps the rows themselves and their IDs.
    ''' </summary>
    Public Sub ClearTasksAndBands()
        Dim vCRow As cChartRow
        For Each vCRow In mChartRowList
            vCRow.Bands.Clear()
            vCRow.Tasks.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Calls each row's Draw with settings taken either from pProperties or from the project's
    ''' chart properties. When printing, only rows whose ChartRowNumber is between pStartRowNumber
    ''' and pEndRowNumber are drawn, and the rest are marked not drawn and not visible. On screen,
    ''' every row is asked to draw, with calendar resizing always on.
    ''' </summary>
    Public Function Draw(ByVal pG As System.Drawing.Graphics, ByVal pProjCal As cProjectSpan, ByVal pXscale As Single, ByVal pYscale As Single, ByVal pXoffset As Single, ByVal pYoffset As Single, ByVal pZoomScaleWidth As Single, ByVal pZoomScaleHeight As Single, ByVal pActiveBand As Long, Optional ByVal pStartRowNumber As Integer = 1, Optional ByVal pEndRowNumber As Integer = Integer.MaxValue, Optional ByVal pProperties As cPropertiesChart = Nothing, Optional pTopOfChart As Single = 0.0!, Optional pBottomOfChart As Single = 0.0!) As Boolean

        Dim vRow As cChartRow
        Dim vRowCount As Integer = 1
        Dim vDisplayStartDay As cCalendarDay
        Dim vDrawOn As Boolean
        Dim vMinimumDisplayWorkDayWidth As Single
        Dim vDisplayRowCount As Integer = 1
        Dim vCalendarAllowResize As Boolean
        Dim vDisplayBandSummaryBars As Boolean
        Dim vDisplayBandLineToParent As Boolean
        Dim vPropertiesChart As cPropertiesChart
        Dim vProject As cDalreliaProject

        ' The two branches differ only in where the settings come from. The calendar flag is the
        ' print setting when printing and the screen setting otherwise; the other two flags are
        ' the same either way.
        If pProperties Is Nothing Then
            vPropertiesChart = mProject.PropertiesChart
            If MainModule.sPrinting Then
                vCalendarAllowResize = vPropertiesChart.PrintCalendarOnRows
                vDisplayBandSummaryBars = vPropertiesChart.DisplayBandSummaryBars
                vDisplayBandLineToParent = vPropertiesChart.DisplayBandLineToParent
            Else
                vCalendarAllowResize = vPropertiesChart.CalendarOnRows
                vDisplayBandSummaryBars = vPropertiesChart.DisplayBandSummaryBars
                vDisplayBandLineToParent = vPropertiesChart.DisplayBandLineToParent
            End If

        Else
            vPropertiesChart = pProperties
            If MainModule.sPrinting Then
                vCalendarAllowResize = vPropertiesChart.PrintCalendarOnRows
                vDisplayBandSummaryBars = vPropertiesChart.DisplayBandSummaryBars
                vDisplayBandLineToParent = vPropertiesChart.DisplayBandLineToParent
            Else
                vCalendarAllowResize = vPropertiesChart.CalendarOnRows
                vDisplayBandSummaryBars = vPropertiesChart.DisplayBandSummaryBars
                vDisplayBandLineToParent = vPropertiesChart.DisplayBandLineToParent
            End If
        End If

        With mProject
            Dim vChartXOffset As Single = .mChartStartXOffset
            Dim vChartZoomWidth As Integer = .mChartZoomWidth
            Dim vChartBoundsPixels As Rectangle = .mChartBoundsPixels
            Dim vChartStartX As Integer = .mChartStartDay.XStartPixels
            Dim vChartStartDay As cCalendarDay = .mChartStartDay
            Dim vDisplayAuthorizedUsers As Boolean = .PropertiesChart.DisplayBandAuthorizedUsers
            Dim vHideActivities As Boolean = .mHideActivities
            Dim vCaledarChartRowHideNoWorkDays As Boolean = pProjCal.PropertiesCalendar.CalendarHideNoWorkDays

            ' The print bottom is measured from the top of the project's current start row, so
            ' that row must be set, by DrawBackground or SetPrintRows, before this runs.
            Dim vEndOfChart As Single = mProject.mChartStartRow.DisplayRowTop + pBottomOfChart
            For Each vRow In mChartRowList
                Dim vRowDisplayed As Boolean = False

                If MainModule.sPrinting Then
                    If vRow.ChartRowNumber >= pStartRowNumber And vRow.ChartRowNumber <= pEndRowNumber Then
                        vRowDisplayed = vRow.Draw(pG, pProjCal, pXscale, pYscale, pXoffset, pYoffset, pZoomScaleWidth,
                                                  vDisplayBandSummaryBars, vDisplayBandLineToParent,
                                                  vCalendarAllowResize, vChartStartDay, vChartXOffset, vChartZoomWidth, vChartBoundsPixels,
                                                  vChartStartDay.XStartPixels, vDisplayAuthorizedUsers, vHideActivities, vCaledarChartRowHideNoWorkDays, pActiveBand, pTopOfChart, vEndOfChart)
                    Else
                        vRow.Drawn = False
                        vRow.IsVisible = False
                    End If
                Else
                    vRowDisplayed = vRow.Draw(pG, pProjCal, pXscale, pYscale, pXoffset, pYoffset, pZoomScaleWidth,
                                              vDisplayBandSummaryBars, vDisplayBandLineToParent,
                                              True, vChartStartDay, vChartXOffset, vChartZoomWidth, vChartBoundsPixels,
                                              vChartStartX, vDisplayAuthorizedUsers, vHideActivities, vCaledarChartRowHideNoWorkDays, pActiveBand, pTopOfChart, pBottomOfChart)
                End If

                ' Rows are visited in ID order, so mChartEndRow ends up as the last row that
                ' reported it was displayed.
                If vRowDisplayed Then
                    mProject.mChartEndRow = vRow
                End If

                vRowCount += 1

                If vRow.IsVisible Then
                    vDisplayRowCount += 1
                End If

            Next vRow
        End With
    End Function

    ''' <summary>
    ''' Refills the display set for this paint: it sizes the visible slot count from the chart
    ''' height, fixes the project's start row on screen, then asks each row to draw its background.
    ''' Each row reports whether it is displayed; the displayed rows are numbered in order and
    ''' collected into mDisplayRows for the navigation and hit-test methods. An exception stops the
    ''' pass and is reported together with the row count reached.
    ''' </summary>
    Public Function DrawBackground(ByVal pG As System.Drawing.Graphics, ByVal pXscale As Single, ByVal pYscale As Single, ByVal pXoffset As Single, ByVal pYoffset As Single, ByVal pStartRowNumber As Integer, ByVal pChartHeight As Single, ByVal pBrushLight As SolidBrush, ByVal pBrushDark As SolidBrush, Optional ByVal pProperties As cPropertiesChart = Nothing) As Boolean

        Dim vChartRow As cChartRow
        Dim vRowCount As Integer = 1
        Dim vCurrentRow As cChartRow
        Dim vDisplayRowCount As Integer = 0
        Dim vRowDisplayed As Boolean
        Dim vFirstRowAtLastRowNumber As cChartRow
        Dim TaskBarCornerRadius As Integer

        With mProject
            mDisplayRows.Clear()
            ' The display view is rebound to the new set's values, so anything still holding the
            ' old list reference sees the old object.
            mDisplayRowList = mDisplayRows.Values
            mDisplayRowWidth = .mChartZoomWidth
            mDisplayRowHeight = .mRowHeightPixels

            If pProperties Is Nothing Then
                If MainModule.sPrinting Then
                    ' Only when printing with the project's own properties is pYoffset taken off
                    ' the height before dividing.
                    mRowsToDisplay = CInt((pChartHeight - pYoffset) / mDisplayRowHeight)
                    mChartShowRowBackgroundStripes = .PropertiesChart.PrintChartRowBackGroundStrips
                    mChartShowBandLineBackground = .PropertiesChart.BandLineBackground
                Else
                    mRowsToDisplay = CInt(pChartHeight / mDisplayRowHeight)
                    mChartShowRowBackgroundStripes = .PropertiesChart.ChartRowBackGroundStrips
                    mChartShowBandLineBackground = .PropertiesChart.BandLineBackground
                End If
            Else
                If MainModule.sPrinting Then
                    mRowsToDisplay = CInt(pChartHeight / mDisplayRowHeight)
                    mChartShowRowBackgroundStripes = pProperties.PrintChartRowBackGroundStrips
                    mChartShowBandLineBackground = pProperties.BandLineBackground
                Else
                    mRowsToDisplay = CInt(pChartHeight / mDisplayRowHeight)
                    mChartShowRowBackgroundStripes = pProperties.ChartRowBackGroundStrips
                    mChartShowBandLineBackground = pProperties.BandLineBackground
                End If
            End If

            ' CInt rounds half to even, so the slot count is corrected for a partial row. For
            ' example, a height of 530 with 20-pixel rows gives 26.5; CInt gives 26, the remainder
            ' 0.5 is over 0.1, so 27 slots. A ratio of 27.6 rounds to 28 with a negative remainder
            ' and stays 28.
            Dim vSawTooth As Single = pChartHeight / mDisplayRowHeight
            Dim vPartialRow As Single = vSawTooth - mRowsToDisplay
            If vPartialRow > 0.1 Then
                mRowsToDisplay += 1
            End If

            If MainModule.sPrinting = False Then
                ' TryGetValue writes straight into the project's start-row field. If
                ' pStartRowNumber is not an ID, the first row is used instead.
                If mChartRows.TryGetValue(pStartRowNumber, .mChartStartRow) Then
                Else
                    .mChartStartRow = FirstRow
                End If

                ' The end row starts at the start row; Draw later moves it to the last row that
                ' was displayed.
                .mChartEndRow = .mChartStartRow
            End If
            Dim vChartZoomHeight As Integer = .mChartZoomHeight
            Dim vChartZoomWidth As Integer = .mChartZoomWidth
            vFirstRowAtLastRowNumber = .mChartStartRow
            vChartRow = .mChartEndRow

            Try
                With mProject.Properties
                    ' Rectangle bars use half the rectangle height (integer division) as their
                    ' corner radius, and other styles use the line-end radius.
                    If .TaskBarStyle = eTaskBarStyle.Rectangle Then
                        TaskBarCornerRadius = CInt(.TaskRectangleHeightPixels) \ 2
                    Else
                        TaskBarCornerRadius = CInt(.TaskLineEndRadiusPixels)
                    End If
                End With

                For Each vCurrentRow In mChartRowList
                    vRowDisplayed = vCurrentRow.DrawBackground(pG, pXscale, pYscale, pXoffset, pYoffset, vChartZoomWidth, vChartZoomHeight, pChartHeight, vRowCount, vDisplayRowCount, vFirstRowAtLastRowNumber,
                                                             CInt(mDisplayRowWidth), mDisplayRowHeight, pStartRowNumber, mRowsToDisplay, mChartShowRowBackgroundStripes,
                                                             pBrushLight, pBrushDark, mChartRowNumberFont, mChartRowNumberBrush, mChartShowBandLineBackground, TaskBarCornerRadius)
                    If vRowDisplayed Then
                        If MainModule.sPrinting = False Then
                            vChartRow = vCurrentRow
                        End If
                        ' The running display count is passed to the next row, so displayed rows
                        ' are numbered in the order they are shown.
                        vDisplayRowCount += 1
                        mDisplayRows.Add(vCurrentRow.ID, vCurrentRow)
                    End If
                    vRowCount += 1
                Next vCurrentRow

            Catch ex As Exception
                MsgBox("Error in ChartRow#" & vRowCount & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            End Try

        End With

    End Function

    ''' <summary>
    ''' Grows this collection with new rows until it has at least as many rows as pChartRows; it
    ''' never removes rows.
    ''' </summary>
    Public Sub Checkin(ByVal pChartRows As colChartRows)
        If mChartRows.Count < pChartRows.Count Then
            AddRows(pChartRows.Count - mChartRows.Count)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds mPrintRows for one print zone. It stores the zone's first and last row numbers in
    ''' module globals and its start and end rows on the project, then decides for each row whether
    ''' it prints. Rows that do not print are collapsed to zero height at the bottom of the last
    ''' printed row, so they take no space on the page. Returns the live print set.
    ''' </summary>
    Public Function SetPrintRows(ByVal pPrintZone As cPrintZone) As SortedList(Of Long, cChartRow)
        Dim vRow As cChartRow
        Dim vRowCount As Integer = 1
        Dim vEmptyVisibleState As Boolean

        Dim vPreviousDisplayRow As Integer
        Dim vDisplayOffset As Integer = 0
        Dim vLastPrintRowBottom As Integer

        mPrintRows.Clear()
        mPrintRowList = mPrintRows.Values

        MainModule.sPrintPageFirstRow = pPrintZone.PrintRowMin
        MainModule.sPrintPageLastRow = pPrintZone.PrintRowMax
        mProject.mChartStartRow = pPrintZone.StartRow
        mProject.mChartEndRow = pPrintZone.EndRow


        ' The offset is counted from the row just above the zone's start. For example, a start row
        ' with display number 40 gives a base of 39, so a row with display number 42 gets print
        ' number 3.
        vPreviousDisplayRow = pPrintZone.StartRow.DisplayRowNumber - 1

        With mProject
            vEmptyVisibleState = .mHideEmptyRows
            Dim vHideActivities As Boolean = .mHideActivities
            Dim vDisplayTaskCompleted As Boolean = .mDisplayTaskCompleted

            For Each vRow In mChartRowList

                With vRow

                    If vRow.ChartRowNumber < MainModule.sPrintPageFirstRow Then

                        ' Rows above the page keep offset 0 and bottom 0, because nothing has been
                        ' printed yet.
                        SetRowToNotPrint(vRow, vDisplayOffset, vLastPrintRowBottom)

                    ElseIf vRow.ChartRowNumber >= MainModule.sPrintPageFirstRow And vRow.ChartRowNumber <= MainModule.sPrintPageLastRow Then
                        vDisplayOffset = vRow.DisplayRowNumber - vPreviousDisplayRow
                        ' With empty rows hidden, an in-range row prints only if it is expanded,
                        ' not empty, and not a band-less row whose activities are hidden or whose
                        ' tasks are all completed while completed tasks are not shown.
                        If vEmptyVisibleState Then
                            If vRow.IsEmpty Then
                                SetRowToNotPrint(vRow, vDisplayOffset, vLastPrintRowBottom)
                            ElseIf vRow.Bands.Count = 0 And (vHideActivities Or vDisplayTaskCompleted = False And vRow.Tasks.AllCompleted) Then
                                SetRowToNotPrint(vRow, vDisplayOffset, vLastPrintRowBottom)
                            Else
                                If vRow.IsExpanded Then
                                    ' The bottom of each printed row is kept so the next
                                    ' non-printed row collapses onto it.
                                    vLastPrintRowBottom = SetRowToPrint(vRow, vDisplayOffset)
                                Else
                                    SetRowToNotPrint(vRow, vDisplayOffset, vLastPrintRowBottom)
                                End If
                            End If

                        Else

                            If vRow.IsExpanded Then
                                vLastPrintRowBottom = SetRowToPrint(vRow, vDisplayOffset)
                            Else
                                SetRowToNotPrint(vRow, vDisplayOffset, vLastPrintRowBottom)
                            End If
                        End If
                    Else
                        ' Rows below the page reuse the last offset and the last printed bottom.
                        SetRowToNotPrint(vRow, vDisplayOffset, vLastPrintRowBottom)
                    End If

                End With

            Next vRow

            Return mPrintRows
        End With
    End Function

    ''' <summary>
    ''' Marks the row as drawn, records its print number, adds it to mPrintRows, and returns the
    ''' bottom that its print coordinates give it.
    ''' </summary>
    Private Function SetRowToPrint(ByVal pRow As cChartRow, ByVal pPrintRowNumber As Integer) As Integer

        With pRow
            .Drawn = True
            .PrintRowNumber = pPrintRowNumber
            mPrintRows.Add(pRow.ID, pRow)
            .SetPrintRowCoordinates(Integer.MaxValue, Integer.MaxValue, Integer.MaxValue)
            Return .PrintRowBottom
        End With
    End Function

    ''' <summary>
    ''' Marks the row as not drawn and places its top, bottom and any third coordinate at
    ''' pLastPrintRowBottom with zero height.
    ''' </summary>
    Private Sub SetRowToNotPrint(ByVal pRow As cChartRow, ByVal pPrintRowNumber As Integer, ByVal pLastPrintRowBottom As Integer)
        With pRow
            .Drawn = False
            .PrintRowNumber = pPrintRowNumber
            .SetPrintRowCoordinates(pLastPrintRowBottom, pLastPrintRowBottom, pLastPrintRowBottom)
            .PrintRowHeight = 0
        End With
    End Sub

    Public ReadOnly Property PrintRows() As SortedList(Of Long, cChartRow)
        Get
            Return mPrintRows
        End Get
    End Property
    Public ReadOnly Property PrintRowList() As IList(Of cChartRow)
        Get
            Return mPrintRowList
        End Get
    End Property

    Public ReadOnly Property DisplayRows() As SortedList(Of Long, cChartRow)
        Get
            Return mDisplayRows
        End Get
    End Property
    Public ReadOnly Property DisplayRowList() As IList(Of cChartRow)
        Get
            Return mDisplayRowList
        End Get
    End Property

    ''' <summary>
    ''' Returns the first displayed row after pRow by ID. It checks the ID just after first, then
    ''' scans the sorted display list for the first ID at or above it. Returns Nothing when nothing
    ''' is displayed or no displayed row follows.
    ''' </summary>
    Public Function NextDisplayRow(ByVal pRow As cChartRow) As cChartRow
        Dim vNextID As Long
        Dim vRow As cChartRow

        vNextID = pRow.ID + 1
        If mDisplayRows.Count = 0 Then
            Return Nothing
        ElseIf mDisplayRows.ContainsKey(vNextID) Then
            Return mDisplayRows.Item(vNextID)
        Else
            For Each vRow In mDisplayRowList
                If vRow.ID >= vNextID Then Return vRow
            Next vRow
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns the nearest displayed row before pRow. For example, with displayed IDs 2, 5 and 9
    ''' and pRow ID 8, 7 is not displayed, the scan stops at 9 and returns 5. Returns Nothing for
    ''' row 1 or when nothing is displayed.
    ''' </summary>
    Public Function PrevDisplayRow(ByVal pRow As cChartRow) As cChartRow
        Dim vRow As cChartRow
        Dim vLastDisplayRow As cChartRow
        Dim vPrevID As Long

        vPrevID = pRow.ID - 1
        If vPrevID > 0 Then
            If mDisplayRows.Count = 0 Then
                Return Nothing
            ElseIf mDisplayRows.ContainsKey(vPrevID) Then
                Return mDisplayRows.Item(vPrevID)
            Else
                vLastDisplayRow = Nothing
                For Each vRow In mDisplayRowList
                    If vRow.ID >= vPrevID Then Return vLastDisplayRow
                    vLastDisplayRow = vRow
                Next vRow
                Return vLastDisplayRow
            End If
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Draws labels for visible rows whose ID lies between the project's start and end rows. A
    ''' hidden row turns the number brush red, so the next visible row's label is drawn in red to
    ''' mark the gap; the original colour is restored after each label.
    ''' </summary>
    Public Sub DrawChartRowLabels(ByVal pG As System.Drawing.Graphics, ByVal pYOffset As Single, Optional ByVal pProperties As cPropertiesChart = Nothing)
        Dim vChartRow As cChartRow
        Dim vStartRow As Long
        Dim vEndRow As Long
        Dim vDisplayRowNumber As Boolean
        Dim vDisplayBandNameOnRow As Boolean
        Dim vYoffset As Integer
        Dim vNumberColor As System.Drawing.Color
        Dim vRowNumber As Integer


        If pProperties Is Nothing Then
            vDisplayRowNumber = mProject.PropertiesChart.ChartRowNumbers
            vDisplayBandNameOnRow = mProject.PropertiesChart.DisplayBandNamesOnRows
        Else
            vDisplayRowNumber = pProperties.ChartRowNumbers
            vDisplayBandNameOnRow = pProperties.DisplayBandNamesOnRows
        End If

        ' Both start and end rows must already be set, normally by DrawBackground and Draw.
        vStartRow = mProject.mChartStartRow.ID
        vEndRow = mProject.mChartEndRow.ID
        vYoffset = CInt(mProject.mChartStartYoffset)
        vNumberColor = mChartRowNumberBrush.Color

        For Each vChartRow In mChartRowList
            vRowNumber = CInt(vChartRow.ID)
            If vRowNumber >= vStartRow And vRowNumber <= vEndRow Then
                If vChartRow.IsVisible Then
                    vChartRow.DrawChartRowLabel(pG, vDisplayRowNumber, vDisplayBandNameOnRow, mChartRowNumberFont, mChartRowNumberBrush, pYOffset, vYoffset)
                    ' restore brush color after draw
                    mChartRowNumberBrush.Color = vNumberColor
                Else
                    mChartRowNumberBrush.Color = System.Drawing.Color.Red
                End If
            End If

        Next vChartRow
    End Sub

    ''' <summary>
    ''' Print form of the label pass: it filters on the Drawn flag set by SetPrintRows instead of
    ''' IsVisible, and leaves the brush colour alone.
    ''' </summary>
    Public Sub PrintChartRowLabels(ByVal pG As System.Drawing.Graphics, ByVal pYOffset As Single, Optional ByVal pProperties As cPropertiesChart = Nothing)
        Dim vChartRow As cChartRow
        Dim vStartRow As Long
        Dim vEndRow As Long
        Dim vDisplayRowNumber As Boolean
        Dim vDisplayBandNameOnRow As Boolean
        Dim vYoffset As Integer
        Dim vCRRowNumber As Integer

        If pProperties Is Nothing Then
            vDisplayRowNumber = mProject.PropertiesChart.ChartRowNumbers
            vDisplayBandNameOnRow = mProject.PropertiesChart.DisplayBandNamesOnRows
        Else
            vDisplayRowNumber = pProperties.ChartRowNumbers
            vDisplayBandNameOnRow = pProperties.DisplayBandNamesOnRows
        End If
        vStartRow = mProject.mChartStartRow.ID
        vEndRow = mProject.mChartEndRow.ID
        vYoffset = CInt(mProject.mChartStartYoffset)

        For Each vChartRow In mChartRowList
            vCRRowNumber = CInt(vChartRow.ID)
            If vCRRowNumber >= vStartRow And vCRRowNumber <= vEndRow And vChartRow.Drawn Then
                vChartRow.DrawChartRowLabel(pG, vDisplayRowNumber, vDisplayBandNameOnRow, mChartRowNumberFont, mChartRowNumberBrush, pYOffset, vYoffset)
            End If

        Next vChartRow
    End Sub

    Public Sub BandLineBrushUpdate(ByVal pColor As System.Drawing.Color)
        Dim vChartRow As cChartRow

        For Each vChartRow In mChartRowList
            vChartRow.BandLineBrushUpdate(pColor)
        Next vChartRow
    End Sub
    Public Sub BandLineBrushUpdate(ByVal pBrush As System.Drawing.SolidBrush)
        Dim vChartRow As cChartRow

        For Each vChartRow In mChartRowList
            vChartRow.BandLineBrushUpdate(pBrush)
        Next vChartRow
    End Sub

    ''' <summary>
    ''' Puts a new band titled "New Band" on the row below the last occupied row, or below the first
    ''' row when no row is occupied, and adds it to both the project and that row. The collection
    ''' must not be empty. Returns Nothing if no start day can be found or there is no next row.
    ''' </summary>
    Public Function CreateBandOnRowAfterLastOccupiedRow(Optional ByVal pStartDay As cCalendarDay = Nothing) As cBand
        Dim vNewRowfromLastOccupiedRow As cChartRow
        Dim vNewBand As cBand = Nothing
        Dim vLastOccupiedRow As cChartRow
        Dim vNewBandStartDay As cCalendarDay

        If pStartDay Is Nothing = False Then
            vNewBandStartDay = pStartDay
        Else
            ' When no start day is given, it is worked out from the project start day through
            ' WorkDaysFromDay, and the span's first day is the last fallback.
            vNewBandStartDay = mProject.ProjSpan.WorkDaysFromDay(0, mProject.ProjectStartDay, 5)
        End If
        If vNewBandStartDay Is Nothing Then
            vNewBandStartDay = mProject.ProjSpan.FirstDay
        End If
        ' Add a row and A Band
        If vNewBandStartDay Is Nothing = False Then
            vLastOccupiedRow = LastOccupiedRow()
            If vLastOccupiedRow Is Nothing Then
                vLastOccupiedRow = FirstRow
            End If
            ' When the last occupied row is also the last row, five rows are added so NextRow has
            ' a row to return.
            If vLastOccupiedRow.ID = mChartRows.Count Then
                AddRows(5)
            End If
            vNewRowfromLastOccupiedRow = vLastOccupiedRow.NextRow
            If vNewRowfromLastOccupiedRow Is Nothing = False Then
                Dim vNewBandTitle As String = "New Band"
                vNewBand = New cBand(vNewBandTitle, mProject, mProject.Properties, vNewBandStartDay)
                vNewBand.ChartRow = vNewRowfromLastOccupiedRow
                ' ID 0 is set before the band is added to the project's bands.
                vNewBand.ID = 0
                mProject.Bands.Add(vNewBand)
                vNewRowfromLastOccupiedRow.Bands.Add(vNewBand)
            End If
        End If
        Return vNewBand
    End Function

    ''' <summary>
    ''' Scans every row in ID order and keeps the last one holding a band or a task; Nothing when
    ''' all rows are empty.
    ''' </summary>
    Public Function LastOccupiedRow() As cChartRow
        Dim vRow As cChartRow
        Dim vLastOccupiedRow As cChartRow = Nothing

        For Each vRow In mChartRowList
            If vRow.Bands.Count > 0 Or vRow.Tasks.Count > 0 Then
                vLastOccupiedRow = vRow
            End If
        Next vRow

        Return vLastOccupiedRow
    End Function

    Public Function LastBandRow() As cChartRow
        Dim vRow As cChartRow
        Dim vLastOccupiedRow As cChartRow = Nothing

        For Each vRow In mChartRowList
            If vRow.Bands.Count > 0 Then
                vLastOccupiedRow = vRow
            End If
        Next vRow

        Return vLastOccupiedRow
    End Function

    ''' <summary>
    ''' Returns the lowest-ID row with no bands and no tasks whose ID is at least pStartRow; the
    ''' default 0 accepts any row.
    ''' </summary>
    Public Function FirstEmptyRow(Optional ByVal pStartRow As Integer = 0) As cChartRow
        Dim vRow As cChartRow

        For Each vRow In mChartRowList
            If vRow.Bands.Count = 0 And vRow.Tasks.Count = 0 Then
                If vRow.ID >= pStartRow Then Return vRow
            End If
        Next vRow

        Return Nothing
    End Function

    ''' <summary>
    ''' Walks up from pStartrow through the empty rows directly above it and returns the highest one
    ''' of that run. For example, if rows 3 to 5 are empty and row 2 is occupied, a start at 6
    ''' returns 3. Returns pStartrow itself when the row above is occupied or does not exist.
    ''' </summary>
    Public Function PrevEmptyRow(ByVal pStartrow As cChartRow) As cChartRow
        Dim vLastEmptyRow As cChartRow
        Dim vPrevRow As cChartRow = Nothing

        vPrevRow = PrevRow(pStartrow) ' start at prev row
        If vPrevRow Is Nothing Then Return pStartrow
        If vPrevRow.Bands.Count > 0 Or vPrevRow.Tasks.Count > 0 Then
            Return pStartrow
        Else
            vLastEmptyRow = vPrevRow
            Do While vPrevRow.ID > 1
                vPrevRow = PrevRow(vPrevRow)
                If vPrevRow.Bands.Count > 0 Or vPrevRow.Tasks.Count > 0 Then
                    Return vLastEmptyRow
                Else
                    vLastEmptyRow = vPrevRow
                End If
            Loop
        End If
        Return vLastEmptyRow

    End Function

    ''' <summary>
    ''' Finds an empty row below pStartrow and adds ten rows at a time when the end is reached. The
    ''' For bound is read once, so raising vLastRow inside the loop does not extend the scan. If the
    ''' scan ends on an occupied row, ten rows are added and FirstEmptyRow picks the first empty row
    ''' from the start point.
    ''' </summary>
    Public Function NextEmptyRow(ByVal pStartrow As Integer) As cChartRow
        Dim vRowNumberAfter As Integer
        Dim vLastRow As Integer
        Dim vFirstRow As Integer
        Dim vNextEmptyRow As cChartRow = Nothing

        vFirstRow = pStartrow + 1 ' start at next row
        vLastRow = CInt(LastRow.ID)
        ' Adds rows in advance when the start is at or past the last row, so the scan has rows to
        ' look at.
        If vFirstRow >= vLastRow Then
            AddRows(10)
            vLastRow = CInt(LastRow.ID)
        End If

        For vRowNumberAfter = vFirstRow To vLastRow
            vNextEmptyRow = mChartRows.Item(vRowNumberAfter)
            If vNextEmptyRow Is Nothing Then
                AddRows(10)
                vLastRow = CInt(LastRow.ID)
                vNextEmptyRow = mChartRows.Item(vRowNumberAfter)
                If vNextEmptyRow Is Nothing Then Debug.Print("colChartRows:AddTaskToExistingRow - Invalid Row")
            Else
                If vNextEmptyRow.Bands.Count = 0 And vNextEmptyRow.Tasks.Count = 0 Then
                    Exit For
                End If
            End If
        Next vRowNumberAfter

        If vNextEmptyRow Is Nothing = False AndAlso (vNextEmptyRow.Bands.Count > 0 Or vNextEmptyRow.Tasks.Count > 0) Then
            AddRows(10)
            vNextEmptyRow = FirstEmptyRow(vFirstRow)
        End If

        Return vNextEmptyRow
    End Function

    ''' <summary>
    ''' Returns the last row, or the nearest visible row above it when the last row is hidden;
    ''' Nothing on an empty collection.
    ''' </summary>
    Public Function LastVisibleRow() As cChartRow
        Dim vChartRow As cChartRow
        vChartRow = LastRow
        If vChartRow Is Nothing Then
            Return Nothing
        ElseIf vChartRow.IsVisible = False Then
            Return PrevVisibleRow(vChartRow)
        Else
            Return vChartRow
        End If
    End Function

    ''' <summary>
    ''' Counts drawn rows from the lower to the higher of the two rows, both ends included, using
    ''' cChartRow's comparison operators to order them. The result is negative when pRowStart comes
    ''' after pRowEnd. For example, a start at 8 and an end at 5 with rows 5 to 8 drawn except 6
    ''' gives -3. Returns 0 if either row is Nothing.
    ''' </summary>
    Public Function PrintRowsBetween(ByVal pRowStart As cChartRow, ByVal pRowEnd As cChartRow) As Integer
        Dim vFrom As cChartRow
        Dim vTo As cChartRow
        Dim vDirection As Boolean
        Dim vPrintedRows As Integer = 0

        If pRowStart Is Nothing Or pRowEnd Is Nothing Then
            Return 0
        End If

        If pRowStart < pRowEnd Then
            vFrom = pRowStart
            vTo = pRowEnd
            vDirection = False
        ElseIf pRowStart = pRowEnd Then
            vFrom = pRowStart
            vTo = pRowEnd
            vDirection = False
        Else
            vFrom = pRowEnd
            vTo = pRowStart
            vDirection = True
        End If


        vFrom = If(vDirection, pRowEnd, pRowStart)
        Do Until vFrom = vTo
            If vFrom.Drawn Then
                vPrintedRows += 1
            End If
            vFrom = NextRow(vFrom)
            If vFrom Is Nothing Then
                Exit Do
            End If
        Loop

        ' The loop stops on the upper row before counting it, so that row is counted here.
        If vFrom Is Nothing = False Then
            If vFrom.Drawn Then vPrintedRows += 1

        End If


        If vDirection Then
            vPrintedRows = vPrintedRows * (-1)
        End If

        Return vPrintedRows



    End Function

    ''' <summary>
    ''' Counts rows visible on the display from the lower row up to, but not including, the higher
    ''' one, negated when the start comes after the end. For example, rows 3 to 7 all visible gives
    ''' 4; equal rows give 0.
    ''' </summary>
    Public Function DisplayRowsBetween(ByVal pRowStart As cChartRow, ByVal pRowEnd As cChartRow) As Integer
        Dim vFrom As cChartRow
        Dim vTo As cChartRow
        Dim vDirection As Boolean
        Dim vDisplayedRows As Integer = 0

        If pRowStart Is Nothing Or pRowEnd Is Nothing Then
            Return 0
        End If

        If pRowStart < pRowEnd Then
            vFrom = pRowStart
            vTo = pRowEnd
            vDirection = False
        ElseIf pRowStart = pRowEnd Then
            vFrom = pRowStart
            vTo = pRowEnd
            vDirection = False
        Else
            vFrom = pRowEnd
            vTo = pRowStart
            vDirection = True
        End If


        Do While vFrom <> vTo
            If vFrom.IsVisibleOnDisplay Then
                vDisplayedRows += 1
            End If
            vFrom = NextRow(vFrom)
            If vFrom Is Nothing Then
                Exit Do
            End If
        Loop

        If vDirection Then
            vDisplayedRows = vDisplayedRows * (-1)
        End If

        Return vDisplayedRows

    End Function

    ''' <summary>
    ''' Steps one row at a time from pStartRow and counts only rows whose IsPrinted is set, until
    ''' pRowsToMove of them have been passed. For example, +2 from row 10 where 11 is not printed
    ''' and 12 and 13 are gives row 13. Running off either end clamps to the first or last row.
    ''' </summary>
    Public Function RowForPrintRowsFromRow(ByVal pStartRow As cChartRow, ByVal pRowsToMove As Integer) As cChartRow
        Dim vRowCount As Integer
        Dim vCRow As cChartRow

        If pStartRow Is Nothing Then
            Return Nothing
        End If

        If pRowsToMove = 0 Then
            Return pStartRow
        End If

        vCRow = pStartRow
        If pRowsToMove < 0 Then
            ' vRowCount starts at VB's default 0 and counts down toward the negative target.
            While vRowCount > pRowsToMove
                vCRow = PrevRow(vCRow)
                If vCRow Is Nothing Then
                    Exit While
                End If
                If vCRow.IsPrinted Then
                    vRowCount -= 1
                End If
            End While
            If vCRow Is Nothing Then
                vCRow = FirstRow
            End If
        Else
            While vRowCount < pRowsToMove
                vCRow = NextRow(vCRow)
                If vCRow Is Nothing Then
                    Exit While
                End If
                If vCRow.IsPrinted Then
                    vRowCount += 1
                End If
            End While
            If vCRow Is Nothing Then
                vCRow = LastRow
            End If
        End If
        Return vCRow

    End Function

    ''' <summary>
    ''' Same walk as RowForPrintRowsFromRow, but it counts rows by IsVisible; running past either
    ''' end clamps to the first or last row.
    ''' </summary>
    Public Function RowForDisplayRowsFromRow(ByVal pStartRow As cChartRow, ByVal pRowsToMove As Integer) As cChartRow
        Dim vRowCount As Integer
        Dim vCRow As cChartRow

        If pStartRow Is Nothing Then
            Return Nothing
        End If

        If pRowsToMove = 0 Then
            Return pStartRow
        End If

        vCRow = pStartRow
        If pRowsToMove < 0 Then
            While vRowCount > pRowsToMove
                vCRow = PrevRow(vCRow)
                If vCRow Is Nothing Then
                    Exit While
                End If
                If vCRow.IsVisible Then
                    vRowCount -= 1
                End If
            End While
            If vCRow Is Nothing Then
                vCRow = FirstRow
            End If
        Else
            While vRowCount < pRowsToMove
                vCRow = NextRow(vCRow)
                If vCRow Is Nothing Then
                    Exit While
                End If
                If vCRow.IsVisible Then
                    vRowCount += 1
                End If
            End While
            If vCRow Is Nothing Then
                vCRow = LastRow
            End If
        End If
        Return vCRow

    End Function

    ''' <summary>
    ''' Passes the hide and show flags to every row, which sets its own visibility from its
    ''' contents.
    ''' </summary>
    Public Sub SetEmptyVisibleRows(ByVal pHideEmptyRows As Boolean, ByVal pHideActivities As Boolean, ByVal pDisplayTasksCompleted As Boolean)
        Dim vRow As cChartRow

        For Each vRow In mChartRowList
            vRow.SetEmptyVisibleState(pHideEmptyRows, pHideActivities, pDisplayTasksCompleted)
        Next vRow

    End Sub

    Public Function FirstVisibleRow() As cChartRow
        Dim vRow As cChartRow

        For Each vRow In mChartRowList
            If vRow.IsVisible Then Return vRow
        Next vRow

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns True when every row is expanded, including when there are no rows.
    ''' </summary>
    Public Function AllRowsExpanded() As Boolean
        Dim vRow As cChartRow

        For Each vRow In mChartRowList
            If vRow.IsExpanded = False Then Return False
        Next vRow

        Return True
    End Function

    Public Sub ExpandAll()
        Dim vRow As cChartRow
        For Each vRow In mChartRowList
            vRow.IsExpanded = True
        Next vRow
    End Sub

    ''' <summary>
    ''' Each row first works out its own expanded or collapsed state, then its visibility is set to
    ''' match it.
    ''' </summary>
    Public Sub SetExpandedState()
        Dim vRow As cChartRow
        For Each vRow In mChartRowList
            vRow.SetRowExpandedOrCollapsed()
            If vRow.IsExpanded Then
                vRow.IsVisible = True
            Else
                vRow.IsVisible = False
            End If
        Next vRow
    End Sub

    ''' <summary>
    ''' Maps pY, measured from the top of the first displayed row, to a displayed row. It follows
    ''' NextDisplayRow until it reaches a row whose bottom is at or below pY. For example, with rows
    ''' 20 pixels high stacked from top 100, pY 45 gives the third row. Returns Nothing for a gap,
    ''' for a point past the end, or when the empty display list makes Item(0) throw.
    ''' </summary>
    Public Function RowAtY(ByVal pY As Integer) As cChartRow
        Dim vRow As cChartRow
        Dim ChartYoffset As Single
        Try
            vRow = mDisplayRowList.Item(0)
            If vRow Is Nothing = False Then
                ChartYoffset = vRow.DisplayRowTop

                While vRow.DisplayRowBottom - ChartYoffset < pY
                    vRow = Me.NextDisplayRow(vRow)
                    If vRow Is Nothing Then Return Nothing
                End While

                ' Rejects a point that falls in a gap between the row's top and the previous row's
                ' bottom.
                If vRow.DisplayRowTop - ChartYoffset > pY Or vRow.DisplayRowBottom - ChartYoffset < pY Then
                    vRow = Nothing
                End If
            End If

        Catch ex As Exception
            Debug.Print("Error: colChartRows.RowAtY - {0}", ex.Message)
            vRow = Nothing
        End Try

        Return vRow

    End Function


    ''' <summary>
    ''' pExistingBand is read right away, so it must be given even though the parameter is optional.
    ''' The new band takes the existing band's parent. A root band is added to the project's bands;
    ''' otherwise the band becomes a sub-band of that parent. Its span is then reset from its root
    ''' band.
    ''' </summary>
    Public Function CreateNewRowInsertBandBeforeExistingBand(ByVal pNewBand As cBand, Optional ByVal pExistingBand As cBand = Nothing) As cChartRow
        Dim vCRow As cChartRow
        Dim vParentBand As cBand
        Dim vParentRow As cChartRow

        vParentRow = pExistingBand.ParentRow
        vParentBand = pExistingBand.ParentBand
        pNewBand.ParentBand = vParentBand
        If vParentBand Is Nothing Then
            vCRow = CreateRowInsertBeforeRootBand(pNewBand, pExistingBand)
            mProject.Bands.Add(pNewBand)
        Else
            vCRow = CreateRowInsertBeforeSubBand(pNewBand, pExistingBand, vParentBand)
            vParentBand.SubBandAdd(pNewBand)
        End If
        pNewBand.ResetSpanFromRootBand()
        Return vCRow
    End Function

    ''' <summary>
    ''' Checks all three arguments and returns Nothing with a debug message if any is missing.
    ''' Otherwise it wraps the new band in a new row and places it through Add; no other rows are
    ''' moved.
    ''' </summary>
    Private Function CreateRowInsertBeforeSubBand(ByVal pNewBand As cBand, ByVal pExistingBand As cBand, ByVal pParentBand As cBand) As cChartRow
        If pExistingBand Is Nothing Then
            Debug.Print("colChartRows:CreateRowInsertBeforeSubBand Error - pExistingBand is nothing")
            Return Nothing
        ElseIf pParentBand Is Nothing Then
            Debug.Print("colChartRows:CreateRowInsertBeforeSubBand Error - pParentBand is nothing")
            Return Nothing
        ElseIf pNewBand Is Nothing Then
            Debug.Print("colChartRows:CreateRowInsertBeforeSubBand Error - pNewBand is nothing")
            Return Nothing
        Else
            Dim vCRow As cChartRow = New cChartRow(mProject, pNewBand)
            Add(vCRow)
            Return vCRow
        End If
    End Function

    ''' <summary>
    ''' Same checks as the sub-band case without a parent. The row is placed by Add according to its
    ''' ID, and existing rows are not shifted.
    ''' </summary>
    Public Function CreateRowInsertBeforeRootBand(ByVal pNewBand As cBand, ByVal pExistingBand As cBand) As cChartRow

        If pExistingBand Is Nothing Then
            Debug.Print("colChartRows:CreateRowInsertBeforeRootBand Error - pExistingBand is nothing")
            Return Nothing
        ElseIf pNewBand Is Nothing Then
            Debug.Print("colChartRows:CreateRowInsertBeforeRootBand Error - pNewBand is nothing")
            Return Nothing
        Else
            Dim vCRow As cChartRow = New cChartRow(mProject, pNewBand)
            Add(vCRow)
            Return vCRow
        End If
    End Function

    ''' <summary>
    ''' Wraps the band in a new row and adds the band to the project's root bands as well as the row
    ''' to this collection.
    ''' </summary>
    Public Function CreateRowAddFirstRootToChart(ByVal pBand As cBand) As cChartRow
        If pBand Is Nothing Then
            Debug.Print("colChartRows:CreateRowAddFirstRootToChart Error - pBand is nothing")
            Return Nothing
        Else
            Dim vCRow As cChartRow = New cChartRow(mProject, pBand)
            mProject.Bands.Add(pBand)
            Add(vCRow)
            Return vCRow
        End If
    End Function

    Public Function CreateRowAddRootToChart(ByVal pBand As cBand) As cChartRow
        If pBand Is Nothing Then
            Debug.Print("colChartRows:CreateRowAddRootToChart Error - pBand is nothing")
            Return Nothing
        Else
            Dim vCRow As cChartRow = New cChartRow(mProject, pBand)
            mProject.Bands.Add(pBand)
            Add(vCRow)
            Return vCRow
        End If
    End Function

    ''' <summary>
    ''' Unlike CreateRowAddRootToChart, this does not add the band to the project's band list; only
    ''' the row is added.
    ''' </summary>
    Public Function CreateRowAddRootToTreeview(ByVal pBand As cBand) As cChartRow
        If pBand Is Nothing Then
            Debug.Print("colChartRows:CreateRowAddRootToChart Error - pBand is nothing")
            Return Nothing
        Else
            Dim vCRow As cChartRow = New cChartRow(mProject, pBand)
            Add(vCRow)
            Return vCRow
        End If
    End Function

    ''' <summary>
    ''' pParentNode is only tested for Nothing; the new row is built from pSubBand alone.
    ''' </summary>
    Public Function CreateRowAddSubBandToChart(ByVal pParentNode As System.Windows.Forms.TreeNode, ByVal pSubBand As cBand) As cChartRow

        If pParentNode Is Nothing Or pSubBand Is Nothing Then
            Debug.Print("colChartRows:CreateRowAddSubBandToChart Error - pParentNode or pSubBand is nothing")
            Return Nothing
        Else
            Dim vCRow As cChartRow = New cChartRow(mProject, pSubBand)
            Add(vCRow)
            Return vCRow
        End If
    End Function

    ''' <summary>
    ''' Makes the new band a sub-band of pExistingBand, adds a new row for it, then resets the
    ''' band's span from its root band.
    ''' </summary>
    Public Function CreateNewRowAddBandAfterExistingBand(ByVal pNewBand As cBand, ByVal pExistingBand As cBand) As cChartRow

        If pExistingBand Is Nothing Then
            Debug.Print("colChartRows:CreateNewRowAddBandAfterExistingBand Error - pExistingBand is nothing")
            Return Nothing
        ElseIf pNewBand Is Nothing Then
            Debug.Print("colChartRows:CreateNewRowAddBandAfterExistingBand Error - pNewBand is nothing")
            Return Nothing
        Else
            Dim vCRow As cChartRow = New cChartRow(mProject, pNewBand)
            pExistingBand.SubBandAdd(pNewBand)
            Add(vCRow)
            pNewBand.ResetSpanFromRootBand()
            Return vCRow
        End If
    End Function

    ''' <summary>
    ''' Places the new band on the row just past the existing band's block of rows. For example, a
    ''' band on row 12 with TotalRows 3 targets row 16. If that row is beyond the end, enough rows
    ''' are added plus five spare: Count 14 gives AddRows(7), making 21 rows.
    ''' </summary>
    Public Function AddChartRowAndBandAfterExistingBand(ByVal pNewBand As cBand, ByVal pExistingBand As cBand) As cChartRow
        If pExistingBand Is Nothing Then
            Debug.Print("colChartRows:CreateNewRowAddBandAfterExistingBand Error - pExistingBand is nothing")
            Return Nothing
        ElseIf pNewBand Is Nothing Then
            Debug.Print("colChartRows:CreateNewRowAddBandAfterExistingBand Error - pNewBand is nothing")
            Return Nothing
        Else
            Dim vNewChartRowID As Integer = CInt(pExistingBand.ChartRow.ID + pExistingBand.TotalRows + 1)
            ' if beyond end, add rows
            If vNewChartRowID > mChartRows.Count Then
                AddRows(vNewChartRowID - mChartRows.Count + 5)
            End If
            ' An existing row at the target ID is reused and the band is bound to it. Only when no
            ' row exists is a new row built around the band.
            Dim vCRow As cChartRow = Me.Item(vNewChartRowID)
            If vCRow Is Nothing Then
                vCRow = New cChartRow(mProject, pNewBand)
            Else
                pNewBand.ChartRow = vCRow
            End If
            pExistingBand.SubBandAdd(pNewBand)
            vCRow.Bands.Add(pNewBand)
            ' The row usually already has this ID, so Add removes the old entry and puts the same
            ' row back.
            Add(vCRow)
            pNewBand.ResetSpanFromRootBand()
            Return vCRow
        End If
    End Function

    Public Sub AddRootRowToChart(ByVal pRootRow As cChartRow)
        If pRootRow Is Nothing Then
            Debug.Print("colChartRows:AddRootRowToChart Error - pRootRow is nothing")
        Else
            Add(pRootRow)
        End If
    End Sub


    ''' <summary>
    ''' A row whose ID is 0 gets the next mTotalRows value. A row whose ID is already used replaces
    ''' the earlier entry. Returns the row's ID, or 0 if SortedList.Add throws.
    ''' </summary>
    Public Function Add(ByRef Value As cChartRow) As Long

        With Value
            If .ID = 0 Then
                mTotalRows += 1
                .ID = mTotalRows
            End If

            If mChartRows.ContainsKey(Value.ID) Then
                Remove(Value)
            End If
            Try
                mChartRows.Add(.ID, Value)
            Catch ex As Exception
                Debug.Print("colChartRows:Add Row:{0} Err:{1}", .ID, ex.Message)
                Return 0
            End Try

            Return .ID
        End With

    End Function

    Public ReadOnly Property TotalRows() As Long
        Get
            Return mTotalRows
        End Get
    End Property

    ''' <summary>
    ''' Number of rows stored, as opposed to TotalRows, which is the ID counter used by Add.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get

            Return mChartRows.Count
        End Get
    End Property

    ''' <summary>
    ''' Removes by the row's ID. SortedList.Remove returns False for an absent key rather than
    ''' throwing.
    ''' </summary>
    Public Sub Remove(ByVal Value As cChartRow)
        Try
            mChartRows.Remove(Value.ID)
        Catch ex As Exception
            Debug.Print("colChartRows:Remove: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing for an ID that is not present, unlike the SortedList indexer, which throws.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pKey As Long) As cChartRow
        Get
            Dim vRow As cChartRow = Nothing
            If mChartRows.TryGetValue(pKey, vRow) Then
                Return vRow
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns the row whose ID is pRow.ID+1, or Nothing past Count; this assumes IDs run from 1 to
    ''' Count with no gaps.
    ''' </summary>
    Public ReadOnly Property NextRow(ByVal pRow As cChartRow) As cChartRow
        Get
            Dim vNewIndex As Long

            If mChartRows.Count = 0 Then
                Return Nothing
            ElseIf pRow Is Nothing Then
                Return Nothing
            Else
                vNewIndex = pRow.ID + 1

                If vNewIndex > mChartRows.Count Then
                    Return Nothing
                Else
                    Return mChartRows.Item(vNewIndex)

                End If
            End If

        End Get
    End Property

    ''' <summary>
    ''' Finds the row whose DisplayRowNumber matches pDisplayRowID. It starts from the row whose ID
    ''' equals that number, so such a row must exist, then walks forward or back until the display
    ''' number crosses the target. Zero returns the first row; running off an end returns the first
    ''' or last row.
    ''' </summary>
    Public ReadOnly Property DisplayRowNumber(ByVal pDisplayRowID As Integer) As cChartRow
        Get
            Dim vRow As cChartRow

            If mChartRows.Count = 0 Then
                Return Nothing
            ElseIf pDisplayRowID = 0 Then
                Return FirstRow
            End If

            vRow = Me.Item(pDisplayRowID)

            If vRow.DisplayRowNumber < pDisplayRowID Then
                Do Until vRow.DisplayRowNumber >= pDisplayRowID
                    vRow = Me.NextRow(vRow)
                    If vRow Is Nothing Then Return LastRow
                Loop
            ElseIf vRow.DisplayRowNumber > pDisplayRowID Then
                Do Until vRow.DisplayRowNumber <= pDisplayRowID
                    vRow = Me.PrevRow(vRow)
                    If vRow Is Nothing Then Return FirstRow
                Loop
            End If
            Return vRow

        End Get
    End Property

    Public ReadOnly Property NextVisibleRow(ByVal pRow As cChartRow) As cChartRow
        Get
            Dim vRow As cChartRow

            If mChartRows.Count = 0 Then
                Return Nothing
            ElseIf pRow Is Nothing Then
                Return Nothing
            Else
                vRow = Me.NextRow(pRow)
                If vRow Is Nothing Then Return Nothing
                Do Until vRow.IsVisible
                    vRow = Me.NextRow(vRow)
                    If vRow Is Nothing Then Return Nothing
                Loop
                Return vRow
            End If
        End Get
    End Property

    ''' <summary>
    ''' Moves pPrintedRowsFrom drawn rows down (positive) or up (negative) from pRow. The first step
    ''' is always counted whether or not that row is drawn; later steps count only drawn rows. For
    ''' example, +3 from row 10 takes row 11 and then two more drawn rows. May return Nothing if the
    ''' walk runs off the end.
    ''' </summary>
    Public Function GetPrintedRow(ByVal pPrintedRowsFrom As Integer, ByVal pRow As cChartRow) As cChartRow
        Dim vCRow As cChartRow

        If pPrintedRowsFrom > 0 Then
            ' Move down 
            vCRow = NextRow(pRow)
            pPrintedRowsFrom -= 1

            Do While pPrintedRowsFrom > 0
                vCRow = NextRow(vCRow)
                If vCRow Is Nothing Then Exit Do
                If vCRow.Drawn Then pPrintedRowsFrom -= 1
            Loop

            Return vCRow

        ElseIf pPrintedRowsFrom < 0 Then
            ' Move up
            vCRow = PrevRow(pRow)
            pPrintedRowsFrom += 1

            Do While pPrintedRowsFrom < 0
                If vCRow Is Nothing Then Exit Do
                vCRow = PrevRow(vCRow)
                If vCRow Is Nothing Then Exit Do
                If vCRow.Drawn Then
                    pPrintedRowsFrom += 1
                End If
            Loop

            Return vCRow
        Else
            Return pRow
        End If

    End Function

    ''' <summary>
    ''' Moves exactly pRowsFrom rows down or up without regard to drawing; returns Nothing if that
    ''' passes either end.
    ''' </summary>
    Public Function GetRow(ByVal pRowsFrom As Integer, ByVal pRow As cChartRow) As cChartRow
        Dim vCRow As cChartRow

        If pRowsFrom > 0 Then
            ' Move down 
            vCRow = NextRow(pRow)
            pRowsFrom -= 1
            Do While pRowsFrom > 0
                vCRow = NextRow(vCRow)
                pRowsFrom -= 1
                If vCRow Is Nothing Then Exit Do
            Loop
            Return vCRow
        ElseIf pRowsFrom < 0 Then
            ' Move up
            vCRow = Me.PrevRow(pRow)
            pRowsFrom += 1

            Do While pRowsFrom < 0
                If vCRow Is Nothing Then Exit Do
                vCRow = Me.PrevRow(vCRow)
                pRowsFrom += 1
                If vCRow Is Nothing Then Exit Do
            Loop
            Return vCRow
        Else
            Return pRow
        End If

    End Function

    ''' <summary>
    ''' Looks up ID pRow.ID-1 through Item, so a missing ID gives Nothing rather than an exception;
    ''' pRow itself must not be Nothing.
    ''' </summary>
    Public ReadOnly Property PrevRow(ByVal pRow As cChartRow) As cChartRow
        Get
            Dim vNewIndex As Long

            If mChartRows.Count = 0 Then
                Return Nothing
            Else
                vNewIndex = pRow.ID - 1

                If vNewIndex > 0 Then
                    Return Me.Item(vNewIndex)
                Else
                    Return Nothing
                End If
            End If

        End Get
    End Property

    Public ReadOnly Property PrevVisibleRow(ByVal pRow As cChartRow) As cChartRow
        Get
            Dim vRow As cChartRow

            If mChartRows.Count = 0 Then
                Return Nothing
            ElseIf pRow Is Nothing Then
                Return Nothing
            Else
                vRow = Me.PrevRow(pRow)
                If vRow Is Nothing Then Return Nothing
                Do Until vRow.IsVisible
                    vRow = Me.PrevRow(vRow)
                    If vRow Is Nothing Then Return Nothing
                Loop
                Return vRow
            End If

        End Get
    End Property


    ''' <summary>
    ''' The lowest-ID row, taken by position 0 in the sorted list.
    ''' </summary>
    Public ReadOnly Property FirstRow() As cChartRow
        Get
            If mChartRows.Count = 0 Then
                Return Nothing
            Else
                Return mChartRowList(0)
            End If
        End Get
    End Property

    Public ReadOnly Property FirstRowWithBand() As cChartRow
        Get
            Dim vRow As cChartRow

            For Each vRow In mChartRowList
                If vRow.Bands.Count > 0 Then
                    Return vRow
                End If
            Next vRow

            Return Nothing
        End Get
    End Property

    Public ReadOnly Property LastRowWithTask() As cChartRow
        Get
            Dim vRow As cChartRow
            Dim vLastRow As cChartRow = Nothing

            For Each vRow In mChartRowList
                If vRow.Tasks.Count > 0 Then
                    vLastRow = vRow
                End If
            Next vRow

            Return vLastRow
        End Get
    End Property

    Public ReadOnly Property LastRowWithBand() As cChartRow
        Get
            Dim vRow As cChartRow
            Dim vLastRow As cChartRow = Nothing

            For Each vRow In mChartRowList
                If vRow.Bands.Count > 0 Then
                    vLastRow = vRow
                End If
            Next vRow

            Return vLastRow
        End Get
    End Property

    ''' <summary>
    ''' The highest-ID row, taken by position Count-1 in the sorted list.
    ''' </summary>
    Public ReadOnly Property LastRow() As cChartRow
        Get
            If mChartRows.Count = 0 Then
                Return Nothing
            Else
                Return mChartRowList(mChartRows.Count - 1)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Live view of all rows in ID order; callers see later changes through it.
    ''' </summary>
    Public ReadOnly Property ChartRowList() As IList(Of cChartRow)
        Get
            Return mChartRowList
        End Get
    End Property

    ''' <summary>
    ''' Removes every row but leaves mTotalRows as it is, so rows added later with ID 0 keep
    ''' numbering after the earlier ones.
    ''' </summary>
    Public Sub DeleteRows()
        mChartRows.Clear()
    End Sub

    ''' <summary>
    ''' Returns the lowest-ID row at or after pStartRow on which pTask's dates overlap nothing
    ''' already there; Nothing if every row overlaps.
    ''' </summary>
    Public Function ChartRowWithNoDateOverlapForTask(ByVal pTask As cTask, ByVal pStartRow As Integer) As cChartRow

        Dim vRow As cChartRow
        For Each vRow In mChartRowList
            If vRow.ID >= pStartRow Then
                If vRow.DateOverlapOnRowForTask(pTask) = False Then
                    Return vRow
                End If
            End If
        Next vRow
        Return Nothing
    End Function


    ''' <summary>
    ''' Looks up by position: row number n is the nth row in ID order, which equals ID n only while
    ''' IDs run from 1 to Count. Numbers below 1 or above Count return Nothing.
    ''' </summary>
    Public ReadOnly Property ItemWithRowNumberOf(ByVal pRowNumber As Long) As cChartRow
        Get
            Dim vRow As cChartRow
            If pRowNumber < 1 Then
                vRow = Nothing
            ElseIf pRowNumber > mChartRows.Count Then
                vRow = Nothing
            Else
                Try
                    vRow = mChartRowList.Item(CInt(pRowNumber - 1))
                Catch ex As System.Exception
                    Debug.Print("colChartRows:ItemWithRowNumberOf {0} - {1}", pRowNumber, ex.Message)
                    vRow = Nothing
                End Try
            End If
            Return vRow
        End Get
    End Property

End Class
