''' <summary>
''' Draws a vertical marker on the chart at the start or end of one calendar day. The marker can be
''' flagged as the project's start, end or update line, and carries a name and attached notes. A
''' cPropertiesMarkerLine holds its settings, which LoadPropertiesMarkerline turns into the cached
''' pen, brush and fill width that Draw uses. Draw also stores the hit area that both Contains
''' overloads test. The line is kept either through BinaryFormatter serialization or through the
''' Save/Load record pair; after Load it holds only IDs and a date, so ResetCollectionsAfterLoad or
''' ResetShadowCollectionsAfterLoad must relink the day, properties and notes before it can draw.
''' While a project-line flag is set, the project's matching day follows the line's day.
''' </summary>
<Serializable()> Public Class cMarkerLine

#Region "Marker Line Declarations"

    Private mName As String
    Private mID As Long

    ''' <summary>
    ''' Not serialized; OnDeserialized and the reset routines set it again.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject

    Private mProperties As cProperties

    ''' <summary>
    ''' Only the binary record carries this ID. Save refreshes it and ResetCollectionsAfterLoad uses
    ''' it to find the properties object again.
    ''' </summary>
    <NonSerialized()> Private mPropertiesID As Long

    Private mPropertiesMarkerLine As cPropertiesMarkerLine
    Private mMarkerLineNotes As colTextBoxes

    ''' <summary>
    ''' IDs of the attached notes, written by Save and turned back into note objects after Load.
    ''' </summary>
    Private mNoteNumbers() As Long

    ''' <summary>
    ''' Hit area set by the last Draw call, or empty when the line was not drawn; the Contains
    ''' overloads test against it.
    ''' </summary>
    Private mDayLineRect As Rectangle

    Private mLineDay As cCalendarDay
    ''' <summary>
    ''' Date read by Load; ResetCollectionsAfterLoad maps it to mLineDay through the project span.
    ''' </summary>
    <NonSerialized()> Private mLineDate As Date

    ''' <summary>
    ''' The StartOfDay and EndOfDay setters keep these two opposite; Draw uses mEndOfDay to pick the
    ''' day's right edge instead of its left.
    ''' </summary>
    Private mStartOfDay As Boolean
    Private mEndOfDay As Boolean
    Private mSelected As Boolean
    Private mHideAnchorLines As Boolean

    ''' <summary>
    ''' The three property setters below allow at most one of these to be True, and a True flag ties
    ''' the line's day to the matching project day.
    ''' </summary>
    Private mProjectStartLine As Boolean = False
    Private mProjectEndLine As Boolean = False
    Private mProjectUpdateLine As Boolean = False

    <NonSerialized()> Private mChart As frmChart
    Private mDayWidthPixels As Single
    Private mRowHeightPixels As Single

    Private mLineTextFont As Font
    ''' <summary>
    ''' Field initializers do not run when BinaryFormatter rebuilds an object, so this comes back as
    ''' Nothing and SetProperties creates it again.
    ''' </summary>
    <NonSerialized()> Private mLineTextFormat As New StringFormat()
    <NonSerialized()> Private mLinePen As Pen
    <NonSerialized()> Private mLineTextBrush As SolidBrush
    Private mDisplayBorderLine As Boolean
    Private mFillWidthpixels As Single
    <NonSerialized()> Private mLineSelectedPen As Pen
    <NonSerialized()> Private mMarkerFillBrush As SolidBrush

    Private mprintBorderLine As Boolean
    Private mPrintFillWidthpixels As Single
    <NonSerialized()> Private mPrintLinePen As Pen
    <NonSerialized()> Private mprintMarkerFillBrush As SolidBrush

#End Region 'Marker Line Declarations

    ''' <summary>
    ''' Only logs, and only at debug level above 3.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserializing()> Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserializing MarkerLine")
        End If
    End Sub

    <System.Runtime.Serialization.OnDeserialized()> Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        If DebugLevel1 > 3 Then
            LogMessage(LogFileName, "....>OnDeserialized cMarkerLine:" & mID.ToString & "-" & mName)
        End If
        ' The non-serialized references come back empty, so they are taken from the global current
        ' project, and the line's project role is then written back onto that project.
        mProject = CasProj
        mChart = CasProj.ProjChart
        If mProjectStartLine Then
            mProject.ProjectStartDay = mLineDay
        ElseIf mProjectEndLine Then
            mProject.ProjectEndDay = mLineDay
        ElseIf mProjectUpdateLine Then
            mProject.ProjectUpdateDay = mLineDay
        End If
        ' Creates a default settings object when none was serialized, because later calls read
        ' mPropertiesMarkerLine without a null check.
        If mPropertiesMarkerLine Is Nothing Then mPropertiesMarkerLine = New cPropertiesMarkerLine()
    End Sub

    ''' <summary>
    ''' Completes a record read by Load by turning the saved date and IDs back into live objects,
    ''' then rebuilds the cached drawing objects.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, _
                                         ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)

        mChart = pProject.ProjChart
        mProject = pProject

        If IsDate(mLineDate) Then
            ' The day object comes from the project span, so the line shares the same cCalendarDay
            ' instance as the rest of the chart.
            mLineDay = pProject.ProjSpan.Day(mLineDate)
        End If

        'Retrieve the linked properties object
        If mPropertiesID > 0 Then
            ' An ID that no longer exists falls back to the first property set; an ID of 0 leaves
            ' mProperties as it was.
            mProperties = pcolProperties.Item(mPropertiesID)
            If mProperties Is Nothing Then mProperties = pcolProperties.FirstPropertySet
        End If

        If Not mNoteNumbers Is Nothing Then
            ' Load left the notes empty; the saved IDs are resolved against the project's chart
            ' text boxes, and an empty collection is used if that gives Nothing.
            mMarkerLineNotes = pProject.ChartTextBoxes.NotesWithID(mNoteNumbers)
        End If
        If mMarkerLineNotes Is Nothing Then mMarkerLineNotes = New colTextBoxes(mProject)
        mPropertiesMarkerLine.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties)
        ' Runs last because it reads both the relinked settings object and mProperties.
        LoadPropertiesMarkerline()
    End Sub
    ''' <summary>
    ''' Same steps as ResetCollectionsAfterLoad, except that the properties and notes come from the
    ''' project's shadow project; the day and the settings object still use the arguments passed in.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, _
                                               ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)

        mChart = pProject.ProjChart
        mProject = pProject
        If IsDate(mLineDate) Then
            mLineDay = pProject.ProjSpan.Day(mLineDate)
        End If


        'Retrieve the linked properties object
        If mPropertiesID > 0 Then
            mProperties = pProject.mShadowProject.PropertiesCollection.Item(mPropertiesID)
            If mProperties Is Nothing Then mProperties = pProject.mShadowProject.PropertiesCollection.FirstPropertySet
        End If

        If Not mNoteNumbers Is Nothing Then
            mMarkerLineNotes = pProject.mShadowProject.ChartTextBoxes.NotesWithID(mNoteNumbers)
        End If
        If mMarkerLineNotes Is Nothing Then mMarkerLineNotes = New colTextBoxes(mProject)
        mPropertiesMarkerLine.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties)
        LoadPropertiesMarkerline()
    End Sub

    ''' <summary>
    ''' Writes one marker-line record, and Load reads the fields back in exactly this order, so the
    ''' two must change together. On any exception it shows a message box and returns False.
    ''' </summary>
    Public Function Save(ByVal pBF As IO.BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eRecordType.recMarkerLine))
                .Write(mID)
                SaveString(pBF, mName)
                If Not mProperties Is Nothing Then
                    ' Refreshes mPropertiesID so the saved value matches the current link; 0 means
                    ' no properties object.
                    mPropertiesID = mProperties.ID  'Save the id of the object
                Else
                    mPropertiesID = 0
                End If
                .Write(mPropertiesID)
                mPropertiesMarkerLine.Save(pBF)
                ' Cleared first, so when there is no notes collection a Nothing array is written.
                mNoteNumbers = Nothing


                If Not mMarkerLineNotes Is Nothing Then
                    mNoteNumbers = mMarkerLineNotes.NoteNumbers()
                    SaveLongArray(pBF, mNoteNumbers)
                Else
                    SaveLongArray(pBF, mNoteNumbers)
                End If
                SaveRectangle(pBF, mDayLineRect)
                ' mLineDay must be set here; the date is written in the 64-bit DateTime.ToBinary
                ' form.
                .Write(mLineDay.DayDate.ToBinary())
                .Write(mStartOfDay)
                .Write(mEndOfDay)
                .Write(mHideAnchorLines)
                .Write(mProjectStartLine)
                .Write(mProjectEndLine)
                .Write(mProjectUpdateLine)
                ' End-of-record marker that Load checks for files from build 126 on.
                .Write(CInt(eEndRecordType.recMarkerLine))

            End With
            Return True
        Catch ex As Exception
            MsgBox("Error Saving Marker Line:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the record written by Save. The notes, day and properties are left as IDs and a date
    ''' for ResetCollectionsAfterLoad to resolve. Returns False for a wrong record type, a bad end
    ''' marker or any exception.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As IO.BinaryReader) As Boolean
        Dim bType As Byte
        Dim vLogLine(13) As String
        Dim vLogText As String
        With pBF
            Try

                mProject = pProject
                bType = .ReadByte()
                ' A different type byte means the stream is not at a marker-line record, so
                ' nothing more is read.
                If bType = eRecordType.recMarkerLine Then

                    mID = .ReadInt64()
                    mName = LoadString(pBF)
                    mPropertiesID = .ReadInt64()    ' Return the object id of the linked properties object
                    mPropertiesMarkerLine = New cPropertiesMarkerLine()
                    ' The result of the nested load is ignored, and reading goes on with the note
                    ' IDs.
                    If Not mPropertiesMarkerLine.Load(pProject, pBF) Then
                    End If

                    ' Left empty here; ResetCollectionsAfterLoad fills it from mNoteNumbers.
                    mMarkerLineNotes = New colTextBoxes(mProject)
                    mNoteNumbers = LoadLongArray(pBF)

                    mDayLineRect = LoadRectangle(pBF)
                    mLineDate = LoadDate(pBF)

                    mStartOfDay = .ReadBoolean()
                    mEndOfDay = .ReadBoolean()

                    mHideAnchorLines = .ReadBoolean()
                    mProjectStartLine = .ReadBoolean()
                    mProjectEndLine = .ReadBoolean()
                    mProjectUpdateLine = .ReadBoolean()

                    ' At debug level above 2, logs the ID, the name and all five position flags on
                    ' one line.
                    If DebugLevel1 > 2 Then
                        vLogLine(0) = "Loaded MarkerLine:"
                        vLogLine(1) = mID.ToString
                        vLogLine(2) = " - "
                        vLogLine(3) = mName
                        vLogLine(4) = "  Start:"
                        vLogLine(5) = mProjectStartLine.ToString
                        vLogLine(6) = "  End:"
                        vLogLine(7) = mProjectEndLine.ToString
                        vLogLine(8) = "  Update:"
                        vLogLine(9) = mProjectUpdateLine.ToString
                        vLogLine(10) = "  Beg:"
                        vLogLine(11) = mStartOfDay.ToString
                        vLogLine(12) = "  End:"
                        vLogLine(13) = mEndOfDay.ToString
                        vLogText = String.Concat(vLogLine)
                        LogMessage(LogFileName, vLogText)
                    End If

                    ' Files from build 126 on end each record with an Int32 marker; older builds
                    ' are read without one.
                    If pProject.sLoadFileVersion.Build >= 126 Then
                        Dim lEOF As Int32 = .ReadInt32()
                        If lEOF = eEndRecordType.recMarkerLine Then
                            Return True
                        Else
                            MsgBox("Error Reading Marker Line Record")
                            Return False
                        End If

                    End If
                    Return True
                Else
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load MarkerLine - Invalid Record")
                    Return False
                End If

            Catch ex As Exception
                If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cMarkerLine - " & ex.Message)
                Return False  'Give up on records after this one - we have a real problem
            End Try
        End With
    End Function

    ''' <summary>
    ''' Leaves the settings object, day and properties unset; Load or the deserialization callbacks
    ''' fill them in.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        mProject = pProject
        mMarkerLineNotes = New colTextBoxes(pProject)
    End Sub


    ''' <summary>
    ''' Creates a line on pDay with settings cloned from the properties' marker-line defaults. The
    ''' flags are assigned straight to the fields, so the project days are not updated here.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pProperties As cProperties, ByVal pDay As cCalendarDay)
        mProject = pProject

        mProperties = pProperties

        mMarkerLineNotes = New colTextBoxes(mProject)
        mPropertiesMarkerLine = mProperties.MarkerLineDefault.Clone(pProject)

        mLineDay = pDay
        With mPropertiesMarkerLine
            mStartOfDay = .StartOfDay
            mEndOfDay = .EndOfDay
            mProjectStartLine = .ProjectStartLine
            mProjectEndLine = .ProjectEndLine
            mProjectUpdateLine = .ProjectUpdateLine
        End With

        ' Builds the cached pen, brush and font, which needs pProperties to be non-null.
        CreateNewDayLine()
    End Sub

    Public Property PropertiesMarkerLine() As cPropertiesMarkerLine
        Get
            Return mPropertiesMarkerLine
        End Get
        Set(ByVal value As cPropertiesMarkerLine)
            mPropertiesMarkerLine = value
        End Set
    End Property

#Region "Marker line Properties Routines"

    ''' <summary>
    ''' Copies edited settings onto the line, the reverse of SetPropertiesMarkerLine. The flags
    ''' bypass the property setters, so project days are not updated. mMarkerFillBrush must already
    ''' exist because only its colour is changed.
    ''' </summary>
    Public Sub ApplyPropertiesMarkerLine()
        With mPropertiesMarkerLine
            mStartOfDay = .StartOfDay
            mEndOfDay = .EndOfDay
            mProjectStartLine = .ProjectStartLine
            mProjectEndLine = .ProjectEndLine
            mProjectUpdateLine = .ProjectUpdateLine
            mFillWidthpixels = .FillWidthPixels
            mDisplayBorderLine = .DisplayBorderLine
            mLinePen = .BorderLineStyle.LinePen
            mMarkerFillBrush.Color = .MarkerFillBrush.Color
        End With

    End Sub

#End Region 'Marker line Properties Routines

#Region "Marker Line Action Routines"

    Public Property ProjectStartLine() As Boolean
        Get
            Return mProjectStartLine
        End Get
        Set(ByVal value As Boolean)
            ' Setting any of the three project-line flags clears the other two, whether the new
            ' value is True or False.
            mProjectStartLine = value
            mProjectEndLine = False
            mProjectUpdateLine = False
            ' On True the project start day becomes this line's day and the line moves to the
            ' start of the day; on False the project day is left unchanged.
            If value Then
                mProject.ProjectStartDay = mLineDay
                StartOfDay = True
            End If

        End Set
    End Property

    Public Property ProjectEndLine() As Boolean
        Get
            Return mProjectEndLine
        End Get
        Set(ByVal value As Boolean)
            mProjectEndLine = value
            mProjectStartLine = False
            mProjectUpdateLine = False
            ' For example, ProjectEndLine = True sets mEndOfDay True and mStartOfDay False, so
            ' Draw places the line on the day's right edge.
            If value Then
                mProject.ProjectEndDay = mLineDay
                EndOfDay = True
            End If

        End Set
    End Property

    Public Property ProjectUpdateLine() As Boolean
        Get
            Return mProjectUpdateLine
        End Get
        Set(ByVal value As Boolean)
            mProjectUpdateLine = value
            mProjectStartLine = False
            mProjectEndLine = False
            ' Like the start line, an update line sits at the start of its day.
            If value Then
                mProject.ProjectUpdateDay = mLineDay
                StartOfDay = True

            End If

        End Set
    End Property

#End Region

#Region "Daystub Action Routines"
    Public Property HideAnchorLines() As Boolean
        Get
            Return mHideAnchorLines
        End Get
        Set(ByVal value As Boolean)
            mHideAnchorLines = value
        End Set
    End Property

    Public Property LineDay() As cCalendarDay
        Get
            Return mLineDay
        End Get
        Set(ByVal value As cCalendarDay)
            ' Moving the line also moves whichever project day it stands for.
            mLineDay = value
            If mProjectStartLine Then
                mProject.ProjectStartDay = value
            ElseIf mProjectEndLine Then
                mProject.ProjectEndDay = value
            ElseIf mProjectUpdateLine Then
                mProject.ProjectUpdateDay = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' A hit marks the line selected and a miss deselects it, so this call also changes selection.
    ''' Nothing is hit when the last Draw left the rectangle empty or the day lies outside the
    ''' project's chart range.
    ''' </summary>
    Public Function Contains(ByVal pX As Integer, ByVal pY As Integer) As Boolean
        If Not mDayLineRect.IsEmpty Then
            If IsVisible() Then

                If mDayLineRect.Contains(pX, pY) Then
                    mSelected = True
                    Return True
                End If
            End If
        End If
        mSelected = False
        Return False
    End Function

    ''' <summary>
    ''' Calls Detach on each note but leaves the notes in this line's collection.
    ''' </summary>
    Public Sub DetachNotes()
        For Each vNote As cTextBox In mMarkerLineNotes.TextBoxList
            vNote.Detach()
        Next
    End Sub

    ''' <summary>
    ''' Removes the note from this line only; unlike DeleteNote, it stays among the project's text
    ''' boxes.
    ''' </summary>
    Public Sub DetachNote(ByVal pNote As cTextBox)
        If Not pNote Is Nothing Then
            mMarkerLineNotes.Remove(pNote)
        End If
    End Sub

    Public WriteOnly Property MarkerLineNote() As cTextBox
        Set(ByVal vNote As cTextBox)
            If Not vNote Is Nothing Then
                mMarkerLineNotes.Add(vNote)
            End If
        End Set
    End Property

    Public Sub DeleteNote(ByVal pNote As cTextBox)
        If Not pNote Is Nothing Then
            mMarkerLineNotes.Remove(pNote)
            mProject.ChartTextBoxes.Remove(pNote)
        End If
    End Sub

    ''' <summary>
    ''' Removes each note from the project's text boxes and then clears the local list in one step,
    ''' so the loop never changes the list it enumerates.
    ''' </summary>
    Public Sub DeleteAllNotes()
        For Each vNote As cTextBox In mMarkerLineNotes.TextBoxList
            mProject.ChartTextBoxes.Remove(vNote)
        Next
        mMarkerLineNotes.Clear()
    End Sub

#End Region 'Daystub Action Routines

    ''' <summary>
    ''' Has the same selection side effect as the coordinate overload.
    ''' </summary>
    Public Function Contains(ByVal pPt As Point) As Boolean
        If Not mDayLineRect.IsEmpty Then
            If IsVisible() Then

                If mDayLineRect.Contains(pPt) Then
                    mSelected = True
                    Return True
                End If
            End If
        End If
        mSelected = False
        Return False
    End Function

    ''' <summary>
    ''' Both ends are inclusive and use cCalendarDay comparison against the project's chart range
    ''' rather than the range passed to Draw.
    ''' </summary>
    Public Function IsVisible() As Boolean
        If mLineDay < mProject.mChartStartDay Then Return False
        If mLineDay > mProject.mChartEndDay Then Return False
        Return True ' Visible is between start and End Days
    End Function

    Public Property ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal pID As Long)
            mID = pID
        End Set
    End Property

    Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal value As Boolean)
            mSelected = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal pName As String)
            mName = pName
        End Set
    End Property

    ''' <summary>
    ''' Takes the properties from the chart's project and rebuilds the cached drawing objects
    ''' through SetProperties.
    ''' </summary>
    Public Sub SetChart(ByVal pChart As frmChart)
        mChart = pChart
        mProperties = mChart.Project.Properties
        SetProperties(mProperties)

    End Sub

    ''' <summary>
    ''' Called only from the full constructor.
    ''' </summary>
    Private Sub CreateNewDayLine()
        mChart = mProject.ProjChart


        LoadPropertiesMarkerline()


    End Sub

    Public Property Properties() As cProperties
        Get
            Return mProperties
        End Get
        Set(ByVal value As cProperties)

            mProperties = value

        End Set
    End Property

    Public Sub SetProperties(ByVal pProperties As cProperties)

        mProperties = pProperties
        mChart = mProject.ProjChart
        ' Recreated here because the format is not serialized.
        mLineTextFormat = New StringFormat()

        LoadPropertiesMarkerline()

    End Sub

    ''' <summary>
    ''' Needs both mPropertiesMarkerLine and mProperties set; Draw also calls it when the pen or
    ''' brush is missing.
    ''' </summary>
    Public Sub LoadPropertiesMarkerline()

        With mPropertiesMarkerLine

            mLinePen = .BorderLineStyle.LinePen
            mMarkerFillBrush = .MarkerFillBrush
            mFillWidthpixels = .FillWidthPixels
        End With

        mLineTextFont = mProperties.NotesDefaultMarkerLine.TextFont
        ' Creates a new selection pen on every call.
        mLineSelectedPen = New Pen(Color.Wheat, 2)

    End Sub

    ''' <summary>
    ''' Writes the line's current position flags back into its settings object.
    ''' </summary>
    Public Sub SetPropertiesMarkerLine()
        With mPropertiesMarkerLine
            .StartOfDay = mStartOfDay
            .EndOfDay = mEndOfDay
            .ProjectStartLine = mProjectStartLine
            .ProjectEndLine = mProjectEndLine
            .ProjectUpdateLine = mProjectUpdateLine
        End With
    End Sub

    ''' <summary>
    ''' Draws the marker at the start or end of its day as a strip FillWidthPixels wide running down
    ''' the chart (the printed chart area when printing, the zoomed chart height on screen), with the
    ''' border pen when DisplayBorderLine is set or as a plain line when the strip has no width. The
    ''' strip, widened to at least two handle widths, is kept in mDayLineRect for the hit tests. The
    ''' name is written at the top of the strip, and unless HideAnchorLines is set each attached note
    ''' gets an anchor line from its left edge to the marker. A day outside the chart draws nothing
    ''' and clears mDayLineRect.
    ''' </summary>
    Public Sub Draw(ByVal pG As Graphics, ByVal pXscale As Single, ByVal pYscale As Single, ByVal pYoffset As Integer, _
                    ByVal pChartStartDay As cCalendarDay, ByVal pChartEndDay As cCalendarDay, _
                    ByVal pChartZoomWidth As Integer, ByVal pChartZoomHeight As Integer, ByVal pChartBoundsPixels As Rectangle)
        Dim lX As Integer
        Dim lTop As Integer
        Dim lBottom As Integer
        Dim lFillWidth As Integer
        Dim lStrip As Rectangle
        Dim lHitWidth As Integer

        Try
            If mLineDay Is Nothing Or pChartStartDay Is Nothing Or pChartEndDay Is Nothing Then
                mDayLineRect = Rectangle.Empty
                Exit Sub
            End If
            If mLineDay < pChartStartDay Or mLineDay > pChartEndDay Then
                mDayLineRect = Rectangle.Empty
                Exit Sub
            End If
            ' The pen and brush are not serialized, so they are rebuilt on demand.
            If mLinePen Is Nothing Or mMarkerFillBrush Is Nothing Then LoadPropertiesMarkerline()

            ' Example: with XStartPixels 300, a chart start of 100 and pXscale 1.5, lX = (300 -
            ' 100) * 1.5 = 300; an end-of-day line uses XEndPixels instead.
            If mEndOfDay Then
                lX = CInt((mLineDay.XEndPixels - pChartStartDay.XStartPixels) * pXscale)
            Else
                lX = CInt((mLineDay.XStartPixels - pChartStartDay.XStartPixels) * pXscale)
            End If
            ' A position outside the zoomed width draws nothing and clears the hit area.
            If lX < 0 Or lX > pChartZoomWidth Then
                mDayLineRect = Rectangle.Empty
                Exit Sub
            End If

            ' When printing, the printed chart bounds are used; on screen the line runs from 0 to
            ' the zoomed height.
            If MainModule.sPrinting Then
                lTop = pChartBoundsPixels.Top
                lBottom = pChartBoundsPixels.Bottom
            Else
                lTop = 0
                lBottom = pChartZoomHeight
            End If

            ' Example: a 6-pixel fill at scale 1.5 gives 9, so the strip starts at 300 - 9 \ 2 =
            ' 296 and is centred on lX.
            lFillWidth = CInt(mFillWidthpixels * pXscale)
            lStrip = New Rectangle(lX - lFillWidth \ 2, lTop, lFillWidth, lBottom - lTop)
            If lFillWidth > 0 Then
                pG.FillRectangle(mMarkerFillBrush, lStrip)
                If mDisplayBorderLine Then pG.DrawRectangle(mLinePen, lStrip)
            Else
                pG.DrawLine(mLinePen, lX, lTop, lX, lBottom)
            End If

            ' The hit area is never narrower than two handle widths, so a thin line can be picked.
            lHitWidth = lFillWidth
            ' Uses cRelationship's selection offset; with a zero fill width, the hit area becomes
            ' exactly twice that offset.
            If lHitWidth < 2 * cRelationship.sSelectionZoneOffset Then lHitWidth = 2 * cRelationship.sSelectionZoneOffset
            mDayLineRect = New Rectangle(lX - lHitWidth \ 2, lTop, lHitWidth, lBottom - lTop)

            If mName <> "" And mLineTextFont IsNot Nothing Then
                ' The name starts 2 pixels right of the strip's right edge and 2 below its top,
                ' drawn with the notes' default brush.
                pG.DrawString(mName, mLineTextFont, mProperties.NotesDefaultMarkerLine.TextBrush, lX + lFillWidth \ 2 + 2, lTop + 2, mLineTextFormat)
            End If

            If Not mHideAnchorLines And mMarkerLineNotes IsNot Nothing Then
                For Each lNote As cTextBox In mMarkerLineNotes.TextBoxList
                    If lNote.Drawn And Not lNote.Hide Then
                        ' Each anchor runs horizontally at the note's vertical middle, from the
                        ' line to the note's left edge; hidden notes and notes not yet drawn get
                        ' none.
                        Dim lNoteY As Single = lNote.Top + lNote.Height / 2
                        pG.DrawLine(mLinePen, CSng(lX), lNoteY, lNote.Left, lNoteY)
                    End If
                Next
            End If

            ' The outline follows the hit area, which can be wider than the visible strip.
            If mSelected Then DrawSelectedRectangle(pG)

        Catch ex As Exception
            ' Any error is only printed to debug output, and Draw returns normally.
            Debug.Print("cMarkerLine:Draw Error - {0}", ex.Message)
        End Try
    End Sub

    Public Sub DrawSelectedRectangle(ByVal pG As Graphics)
        pG.DrawRectangle(mLineSelectedPen, mDayLineRect)
    End Sub

    Public Property StartOfDay() As Boolean
        Get
            Return mStartOfDay
        End Get
        Set(ByVal value As Boolean)
            ' Setting StartOfDay to False moves the line to the end of the day; after either
            ' setter, the two flags are opposite.
            mStartOfDay = value
            mEndOfDay = Not value
        End Set
    End Property

    Public Property EndOfDay() As Boolean
        Get
            Return mEndOfDay
        End Get
        Set(ByVal value As Boolean)
            ' The mirror of StartOfDay: setting EndOfDay to False places the line at the start of
            ' the day.
            mEndOfDay = value
            mStartOfDay = Not value
        End Set
    End Property
End Class
