Imports System.Runtime.Serialization

<Serializable()> Partial Public Class cTextBox
#Region " TextBox Variables "

    ''' <summary>
    ''' File ID written by Save. Clone resets it to 0.
    ''' </summary>
    Private mID As Long
    ''' <summary>
    ''' Identity used to match a note across projects and to keep it from entering ChartTextBoxes or
    ''' a task's note list twice. Clone keeps it.
    ''' </summary>
    Private mGUID As Guid
    Private mNoteType As DalreliaGeneral.eNoteType           ' Notetype to determine if ChartNote, BandNote, TaskNote, TaskNameNote, ....
    Private mPropertiesTextBox As cPropertiesTextBox        ' TextBox properties which control color,font, size and so on
    Private mChartNote As Boolean                           ' Note on plain chart not attached to any objects (Classes stored in collection).
    Private mChartNoteRTF As Boolean                        ' RichText Note on plain chart not attached to any objects (Classes stored in collection).
    Private mBandNote As Boolean                            ' Note on a chart Band can not be deleted.
    Private mBandNameNote As Boolean                        ' Note on a chart band name, can not be deleted.
    Private mTaskNote As Boolean                            ' Note on a chart task
    Private mTaskNameNote As Boolean                        ' Note on a charttask name, can not be deleted.
    Private mMarkerLineNote As Boolean                      ' Note on a marker line symbol
    Private mClassLegend As Boolean                         ' This is the mClass legend for this ChartRows Properties collection. It should be deleted when the Collection is deleted.
    Private mMileStoneName As Boolean                       ' Name of a "MileStone" task.  Properties supply default name.  Can be deleted when task no ;longer a milestone tyoe and is detached from the milestone.
    Private mResourceName As Boolean                        ' Milestone name is displayed below and at the finish of each task.  
    Private mResourceLegend As Boolean                      ' Resource legend. Can be deleted by the user if it is not needed

    ''' <summary>
    ''' Read from the file and resolved in ResetCollectionsAfterLoad, where 0 means no task. Save
    ''' writes mTask.ID, not this field.
    ''' </summary>
    Private mTaskID As Long                                 ' Link to task is attached to
    Private mTask As cTask                                  ' Task that note is attached to (if mTaskNote is True)
    Private mBandID As Long                                 ' Link to band is attached to
    Private mBand As cBand                                  ' Band that this note is attached to (if mBandNote is True)
    Private mMarkerLineID As Long                           ' Link to MarkerLine if attached to
    Private mMarkerLine As cMarkerLine                      ' MarkerLine that this note is attached to (if mMarkerLineNote is True)
    Private mLegendWidthInches As Single                    ' Used if displaying a legend to stakeholders
    Private mLegendHeightInches As Single                   ' Used if displaying a legend to stakeholders
    Private mLegendItems As Integer                         ' Number of mClass properties used in the legend
    ''' <summary>
    ''' Colors in legend-line order, saved with the note. The brushes and pen below are rebuilt from
    ''' them after a load.
    ''' </summary>
    Private mLegendColors() As Color                        ' Array of colors storing the legend colors to display in the sequence they exist in the code list
    <NonSerialized()> Private mLegendBrushes() As SolidBrush                  ' Array of SolidBrushes
    <NonSerialized()> Private mLegendPen As Pen                               ' Penused to draw the rectangles containing the legend forecolor

    ''' <summary>
    ''' Cleared after the first sizing in ResizeNoteRect and saved with the note.
    ''' </summary>
    Private mFirstLegendDraw As Boolean = True              ' Initialized to True.  Makes Legend 1/4" taller to avoid distorting font
    Private mStartDay As Triay.cCalendarDay                 ' Triay day for top left location.  Required for all textboxes, except the ClassLegend note that locates on the first day of the project
    ''' <summary>
    ''' Date.MinValue here means "no start day" to ResetCollectionsAfterLoad.
    ''' </summary>
    Private mStartDate As Date                              ' Used to load triay day.  Not saved. Base class
    Private mStartRowID As Long                             ' Not saved only used to load start row.    Base Class
    Private mStartRow As cChartRow                          ' Triay Row id location.  Required for all textboxes, except the ClassLegend note that locates on the first row of the project

    Private mSize As SizeF                                  ' Size of the displayed textbox in Pixels
    Private mLocation As PointF                             ' Location of the text box in pixels.
    Private mText As String                                 ' Text in the text box
    Private mRtfText As cRichText                           ' Rich text
    Private mTextRect As RectangleF                         ' texbox rectangle
    Private mTextRectDrawn As RectangleF                    ' Original textbox Rectangle converted to a rectangle as drawn to the screen or printer
    ''' <summary>
    ''' Hit-tested by OverHidden.
    ''' </summary>
    Private mHiddenRect As Rectangle                        ' Small box at upper left of object used to identify when the object is overlapped. "hidden"

    Private mXChartOffsetInitial As Single                  ' Original Datetime chart starting posistion offet from zero in pixels when last zoomed 
    Private mYChartOffsetInitial As Single                  ' Original YOffset position timeline when this textbox was last zoomed.
    Private mDayWidthPixelsInitial As Single                ' Original displayed width of a day when last zoomed.
    Private mRowHeightPixelsInitial As Single               ' Original height of a chart row when last zoomed.

    ''' <summary>
    ''' The size used when neither AutoSize nor AutoScale applies. Legends also set it on their
    ''' first draw.
    ''' </summary>
    Private mTextBoxWidthInches As Single                   ' Width saved if the user resizes the note < ---------  rarely set !!!!!!!!!!
    Private mTextBoxHeightInches As Single                  ' Height if saved if the user resizes the note < ---------  rarely set !!!!!!!!!!
    Private mMoveRect As RectangleF                         ' Corner to retrieve note
    Private mMoveCorner As RectangleF                       ' Only used for the task textbox bar.
    Private mExpandRect As RectangleF                       ' Lower right corner used to hisize the note.
    ''' <summary>
    ''' Pixels from the start day's display X center to mTextRect.X, added back as pDeltaX in
    ''' ResizeNoteRect.
    ''' </summary>
    Private mTextDeltaXLoc As Integer = 0                   ' The bottom left corner of the note is offset by this ammount to the mTextRect bottom left
    ''' <summary>
    ''' Pixels from the start row's display center to mTextRect.Y, with the chart Y offset applied
    ''' separately.
    ''' </summary>
    Private mTextDeltaYLoc As Integer = 0                   ' The bottom left corner of the note is offset by this ammount to the mTextRect bottom left

    ''' <summary>
    ''' Names of shadow tasks are placed from the row top instead of the row center.
    ''' </summary>
    Private mIAMShadowTask As Boolean                       ' True if this textbox is for a task that is being moved on a shadowTask Creation.
    Private mSelected As Boolean                            ' If true the selection handles are displayed
    Private mHide As Boolean                                ' Can be entered via setting Hide = True or set to True if the object is being moved
    Private mMoveHandleSelected As Boolean                  ' Mouse moved into mMoveHandleRect
    Private mMoving As Boolean                              ' Being moved and displayed in new location
    Private mMoveToDay As Triay.cCalendarDay                ' The dat the mouse is over.  ONly used to create Delta X and Y Values
    Private mMoveToDate As Date                             ' Load field only not saved.  Base Class
    Private mMoveToRow As cChartRow
    Private mMoveToRowID As Long
    Private mExpandHandleSelected As Boolean                ' Mouse moved into mSizehandleRect

    Private mDrawn As Boolean = False                       ' Set True if the note has been drawn to the chart

    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ' Rev 4.2
    ' Variables for object checkin and checkout tracking
    Private mOwner As cUserForProject                       ' User currently checked out
    ''' <summary>
    ''' Set by every constructor and by changes through Text, PropertiesNote, Moving and Detach.
    ''' CheckIn clears it.
    ''' </summary>
    Private mModifiedByUser As Boolean
    ' End Rev 4.2 changes
    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ' Rev2.6a
    ' Project Reseersves  not saved in binary files
    <NonSerialized()> Private mChart As frmChart
    ''' <summary>
    ''' Not serialized. These links are restored by OnDeserialized and ResetCollectionsAfterLoad.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject
    <NonSerialized()> Private mPropertiesCollection As colProperties
    <NonSerialized()> Private mResources As colResources

#End Region
    Public Property Owner() As cUserForProject
        Get
            Return mOwner
        End Get
        Set(ByVal value As cUserForProject)
            mOwner = value
        End Set
    End Property

    <OnDeserializing()> Private Sub OnDeserializing(ByVal context As StreamingContext)
        If DebugLevel1 > 3 Then
            Dim temp As String = "....>OnDeserializing cTextBox"
            LogMessage(LogFileName, temp)
        End If
    End Sub

    ''' <summary>
    ''' Set interior reference variables and indexes following the binary deserialization.    Build collections, Set Parent Child Relationships and create and populate indexes
    ''' </summary>
    ''' <param name="context"></param>
    ''' <remarks></remarks>
    <OnDeserialized()> Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)
        ' Runs once serialization has filled the fields. The NonSerialized fields (chart, project,
        ' collections, legend brushes and pen) are Nothing at this point and are restored below or
        ' in ResetCollectionsAfterLoad.
        If DebugLevel1 > 3 Then
            Dim temp As String = "....>OnDeserialized cTextBox:" & mID.ToString
            LogMessage(LogFileName, temp)
        End If
        ' Added rev 2.7
        mProject = CasProj

        ' mProject has just been taken from the global CasProj, which must refer to the loading
        ' project before any legend is deserialized. A legend rebuilt here takes its text and
        ' colors from that project's current lists.
        If mClassLegend Then
            mPropertiesCollection = mProject.PropertiesCollection
            InitializeClassLegend()
        End If

        If mResourceLegend Then
            mResources = mProject.Resources
            InitializeResourceLegend()
        End If

        mSelected = False

        ' When the stored type is ChartNote, the boolean flags decide the real type. A properties
        ' object is created only when the file supplied none.
        If mNoteType = DalreliaGeneral.eNoteType.ChartNote Then
            SetNoteTypeAndCreatePropertiesTextBox()
        ElseIf mNoteType = DalreliaGeneral.eNoteType.TaskName Then
            ' A task name whose task is now a milestone is promoted to MileStoneName. mTask must
            ' already be set for TaskName notes at this point.
            If mTask.Milestone Then
                mNoteType = DalreliaGeneral.eNoteType.MileStoneName
            End If
        End If

        ' Guarantees every note has a properties object after deserialization, since drawing and
        ' ResetPensAndBrushes read it without checking.
        If mPropertiesTextBox Is Nothing Then
            mPropertiesTextBox = New cPropertiesTextBox(mNoteType)
        End If
    End Sub

    ''' <summary>
    ''' Turns the IDs read from the file into object references. It must run only once tasks, bands,
    ''' marker lines, chart rows, the project span and the properties and resource collections of
    ''' pProject exist, because every lookup here reads from them.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, _
                                         ByVal pcolProperties As colProperties, Optional ByVal pMasterProjectCollection As Boolean = False)

        ' Rev 2.6
        ' This sub is called when the binary file is loaded. It re-establishes the universal links between objects 
        ' Added parameter pMasterProjectCollection if this is at startup and the entire ChartTextboxes collection is created, 
        ' it will have added the textboxes in the Notes collection already to the ChartTextboxes collection.
        If mTaskID <> 0 Then
            mTask = pTasks.Item(mTaskID)
            If mTaskNote Then
                If mTask IsNot Nothing Then
                    ' improved in rev 2.7
                    If Not mTask.TaskNotes.ContainsGUID(mGUID) Then
                        ' This applies to task notes whose GUID is not yet in the task's note
                        ' list. Such a note counts as a duplicate when its text equals the text of
                        ' any note already on that task, so two different notes with identical
                        ' text collapse to one. Other note types attached to the task are added
                        ' without this text comparison.
                        If mNoteType = DalreliaGeneral.eNoteType.TaskNote Then
                            Dim found As Boolean = False
                            For Each note As cTextBox In mTask.TaskNotes.TextBoxList
                                If note.Text = mText Then
                                    found = True
                                End If
                            Next
                            If Not found Then
                                mTask.TaskNotes.Add(Me)
                            Else
                                ' A duplicate is parked in mProject.mChartTextBoxesDuplicates and
                                ' the routine returns at once. It then never gets its band, marker
                                ' line, start day, start row, chart, project or pens reset, and it
                                ' is not added to ChartTextBoxes. mProject here still holds the
                                ' value set during deserialization, because pProject is copied
                                ' into it only further down.
                                Debug.Print("Remove Duplicate Task Note for Task:" & mTask.IDstr)
                                ' save the note ID in the GarbageCollector to delete later.
                                mProject.mChartTextBoxesDuplicates.Add(Me)
                                Exit Sub
                            End If
                        Else
                            mTask.TaskNotes.Add(Me)
                        End If

                    End If
                End If
            End If
        End If

        ' Band and marker line links are restored for every note that saved a non-zero ID, not
        ' only for band notes and marker notes.
        If mBandID <> 0 Then
            mBand = pBands.Item(mBandID)
        End If

        If mMarkerLineID <> 0 Then
            mMarkerLine = pProject.MarkerLines.Item(mMarkerLineID)
        End If

        ' rev 2.6 Must use date because comparing longs is difficult as the triay grid can be a week that starts anywhere in the year.
        If mStartDate <> #12:00:00 AM# Then
            ' Reached only when mStartDate differs from #12:00:00 AM#, which equals Date.MinValue,
            ' the value Save writes when there is no start day. A note saved without a day keeps
            ' whatever mStartDay it already has.
            mStartDay = pProject.ProjSpan.Day(mStartDate)
        End If

        ' Row precedence: a saved row ID wins. Otherwise task notes and task names take their
        ' task's row, and band notes and band names take their band's row.
        If mStartRowID <> 0 Then
            ' Rev 1.8 Attempted to reference a chart row that had been deleted.
            mStartRow = pRows.Item(mStartRowID)
        ElseIf mTaskNote And (mTask IsNot Nothing) Then
            mStartRow = mTask.ChartRow
        ElseIf mBandNote And (mBand IsNot Nothing) Then
            mStartRow = mBand.ChartRow
        ElseIf mTaskNameNote And (mTask IsNot Nothing) Then
            mStartRow = mTask.ChartRow
        ElseIf mBandNameNote And (mBand IsNot Nothing) Then
            mStartRow = mBand.ChartRow
        End If

        ' Last resort so that every note ends with a start row. ResizeNoteRect and ResizeNameRect
        ' read mStartRow without checking it.
        If mStartRow Is Nothing Then
            ' Happened when load properties from an obsolete dalrelia_configurations file.
            mStartRow = pRows.FirstRow
        End If

        mChart = pProject.ProjChart

        ' Added rev 4.5.7.17
        mProject = pProject

        ' Only note types (chart, RTF, task, band and marker notes and both legends) go into
        ' ChartTextBoxes, while name notes stay with their task or band. The GUID check keeps a
        ' repeated load from adding the same note twice. When pMasterProjectCollection is True,
        ' the collection already holds these notes, so nothing is added.
        If Not pMasterProjectCollection And IsNoteType Then
            If Not pProject.ChartTextBoxes.ContainsGUID(mGUID) Then
                pProject.ChartTextBoxes.Add(Me)
            End If
        End If

        ' Added Rev 2.7  In Dalrelia Global Object and assigned by cProject.load or the initialize functions
        mPropertiesCollection = pProject.PropertiesCollection


        '-----------------------------------------------
        ' Added rev 3.0.8   Speficies resources used to create Resource Name, Resource Legend
        ' Should load only when every linke is avalable. Chart Rows must be loaded at this point
        mResources = pProject.Resources

        mSelected = False

        ' The rich text object is not read from the file. It is rebuilt from mText, the same way
        ' the Text setter builds it.
        If IsChartNoteRTF Then
            mRtfText = New cRichText(mText)
        End If

        ' Reset, not Initialize, is used here so the legend keeps the text and colors saved in the
        ' file and only recreates its non-serialized brushes and pen. InitializeClassLegend would
        ' rewrite both from the current properties list.
        If mClassLegend Then
            ResetClassLegend()
        End If

        If mResourceLegend Then
            ResetResourceLegend()
        End If

        ' Must stay last, because it rebuilds pens and brushes from mPropertiesTextBox after all
        ' other state is in place.
        ResetPensAndBrushes()
    End Sub

    ''' <summary>
    ''' Variant for notes of the shadow project. Tasks, marker lines, properties and resources come
    ''' from pProject.mShadowProject, while bands and rows come from the collections passed in.
    ''' These notes are never added to ChartTextBoxes and get no duplicate check.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, _
                                               ByVal pcolProperties As colProperties)
        '  ShadowTask Textboxes etc are not placed in ChartTextBoxesCollection
        ' Links to R2 Shadow are Established by the ShadowList collection
        If mTaskID <> 0 Then
            mTask = pProject.mShadowProject.Tasks.Item(mTaskID)
        End If
        If mBandID <> 0 Then
            mBand = pBands.Item(mBandID)
        End If
        If mMarkerLineID <> 0 Then
            mMarkerLine = pProject.mShadowProject.MarkerLines.Item(mMarkerLineID)
        End If

        ' rev 2.6 Must use date because comparing longs is difficult at the triay grid is a week that starts anywhere in the year.
        If mStartDate <> #12:00:00 AM# Then
            mStartDay = pProject.ProjSpan.Day(mStartDate)
        End If

        If mStartRowID <> 0 Then
            mStartRow = pRows.Item(mStartRowID)
        End If

        mChart = pProject.ProjChart
        mProject = pProject

        ' Added Rev 2.7  In Dalrelia Global Object and assigned by cProject.load or the initialize functions
        mPropertiesCollection = pProject.mShadowProject.PropertiesCollection

        '-----------------------------------------------
        ' Added rev 3.0.8   Speficies resources used to create Resource Name, Resource Legend
        ' Should load only when every link is available. Chart Rows must be loaded at this point
        mResources = pProject.mShadowProject.Resources

        mSelected = False

        If IsChartNoteRTF Then
            mRtfText = New cRichText(mText)
        End If

        ' Unlike the main load, legends here are rebuilt with Initialize, so their text and colors
        ' come fresh from the shadow project's lists rather than from the saved values.
        If mClassLegend Then
            InitializeClassLegend()
        End If

        If mResourceLegend Then
            InitializeResourceLegend()
        End If

        ResetPensAndBrushes()
    End Sub

    ''' <summary>
    ''' Derives mNoteType from the boolean flags. The first flag found True in this order wins, so a
    ''' note with several flags set takes the earliest matching type. A properties object is created
    ''' only if none exists, so loaded properties are never replaced.
    ''' </summary>
    Private Sub SetNoteTypeAndCreatePropertiesTextBox()
        ' Can be deleted after one more load.  Can not be executed if mNoteType is not also loaded.  Version must be 1.55 of higher
        If mChartNote Then
            mNoteType = DalreliaGeneral.eNoteType.ChartNote
            If mPropertiesTextBox Is Nothing Then
                mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ChartNote)
            End If
        ElseIf mBandNote Then
            mNoteType = DalreliaGeneral.eNoteType.BandNote
            If mPropertiesTextBox Is Nothing Then
                mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.BandNote)
            End If
        ElseIf mTaskNote Then
            mNoteType = DalreliaGeneral.eNoteType.TaskNote
            If mPropertiesTextBox Is Nothing Then
                mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.TaskNote)
            End If
        ElseIf mMarkerLineNote Then
            mNoteType = DalreliaGeneral.eNoteType.MarkerNote
            If mPropertiesTextBox Is Nothing Then
                mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.MarkerNote)
            End If
        ElseIf mChartNoteRTF Then
            mNoteType = DalreliaGeneral.eNoteType.ChartNoteRTF
            If mPropertiesTextBox Is Nothing Then
                mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ChartNoteRTF)
            End If
        ElseIf mBandNameNote Then
            mNoteType = DalreliaGeneral.eNoteType.BandName
            If mPropertiesTextBox Is Nothing Then
                mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.BandName)
            End If
        ElseIf mMileStoneName Then
            ' mMileStoneName is tested before mTaskNameNote because the milestone task name
            ' constructor sets both flags.
            mNoteType = DalreliaGeneral.eNoteType.MileStoneName
            If mPropertiesTextBox Is Nothing Then
                mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.MileStoneName)
            End If
        ElseIf mTaskNameNote Then
            ' A plain task name still becomes MileStoneName when its task is now a milestone, and
            ' mTask must be set for this test.
            If mTask.Milestone Then
                mNoteType = DalreliaGeneral.eNoteType.MileStoneName
                If mPropertiesTextBox Is Nothing Then
                    mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.MileStoneName)
                End If
            Else
                mNoteType = DalreliaGeneral.eNoteType.TaskName
                If mPropertiesTextBox Is Nothing Then
                    mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.TaskName)
                End If
            End If
        ElseIf mResourceName Then
            ' Resource names get a properties object of the TaskName type, matching the
            ' TaskNameDefault used by their constructor.
            mNoteType = DalreliaGeneral.eNoteType.ResourceName
            If mPropertiesTextBox Is Nothing Then
                mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.TaskName)
            End If
        ElseIf mClassLegend Then
            mNoteType = DalreliaGeneral.eNoteType.ClassLegend
            If mPropertiesTextBox Is Nothing Then
                mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ClassLegend)
            End If
        ElseIf mResourceLegend Then
            mNoteType = DalreliaGeneral.eNoteType.ResourceLegend
            If mPropertiesTextBox Is Nothing Then
                mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ResourceLegend)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Minimal constructor that makes a ChartNote with default ChartNote properties and no day, row
    ''' or text. It does not add itself to ChartTextBoxes, and Clone builds on it. The current user
    ''' becomes the owner and the note starts as modified.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject) ' Called when loading a "General note when file is loaded.  Called before start Tab3.
        ' Each note object has pointers
        '   cTask - If this note is a task note this points to the object
        '   cBand - If this note is a band name or band note this points to the object
        ' Notes have pointers to these objects or belong to those objects.
        mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ChartNote)
        mProject = pProject
        mChartNote = True
        mNoteType = DalreliaGeneral.eNoteType.ChartNote

        '
        '++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Added rev 4.2
        mOwner = sDalreliaUser
        mModifiedByUser = True
        ' + Eng of Rev 4.2 changes
    End Sub

    Public Sub New(ByVal pMasterProject As cDalreliaProject, ByVal pCheckInTextBox As cTextBox)    ' Checkout from Active project
        mProject = pMasterProject
        ' mProject must be assigned first, because SetPropertiesEqual resolves tasks, bands, rows
        ' and users through it.
        SetPropertiesEqual(pCheckInTextBox)

        '
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Added rev 4.2.9
        ' Must leave the owner unchanged.  This newly active note for a task is precceding to be moved to the master project.  ONLY can chage the parent
        ' Otherwise an orgphan is not detected
        mModifiedByUser = True
        ' + End Rev 4.2.9
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

    End Sub

    ''' <summary>
    ''' Free chart note, plain or RTF, placed at a given day and row and added to ChartTextBoxes.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pStartDay As Triay.cCalendarDay, ByVal pStartRow As cChartRow, ByVal pProperties As cProperties, _
                   Optional ByVal pRTF As Boolean = False) ' Called to add a textbox to the chart, if RTF is True it is an rtftext box

        ' Each note object has pointers
        '   cTask - If this note is a task note this points to the object
        '   cBand - If this note is a band name or band note this points to the object
        ' Notes have pointers to these objects or belong to those objects.
        If pRTF Then
            mChartNoteRTF = True
            mNoteType = DalreliaGeneral.eNoteType.ChartNoteRTF
        Else
            mChartNote = True
            mNoteType = DalreliaGeneral.eNoteType.ChartNote
        End If

        mProject = pProject
        mStartDay = pStartDay
        mStartRow = pStartRow

        ' Create A local Copy of the properties for this textbox to control its Properties. 
        mPropertiesTextBox = pProject.Properties.NotesDefaultChart
        ' Offsets come from the default name offsets, rounded to whole pixels by CInt. CInt rounds
        ' halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
        mTextDeltaXLoc = CInt(mPropertiesTextBox.NameOffsetXPixels)
        mTextDeltaYLoc = CInt(mPropertiesTextBox.NameOffsetYPixels)
        InitializeTextBox()
        pProject.ChartTextBoxes.Add(Me)

        '
        '++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Added rev 4.2
        ' + Eng of Rev 4.2 changes
        mOwner = sDalreliaUser
        mModifiedByUser = True

    End Sub

    ''' <summary>
    ''' Task note: adds itself to ChartTextBoxes and registers as pTask.TaskNote, then takes the
    ''' task's start day and row and the project's default task-note properties.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTask As cTask) ' Called to add a textbox NOTETYPE 3TaskNote to the chart
        ' Each note object has pointers
        '   cTask - If this note is a task note this points to the object
        '   cBand - If this note is a band name or band note this points to the object
        ' Notes have pointers to these objects or belong to those objects.
        mProject = pProject
        mTask = pTask
        pProject.ChartTextBoxes.Add(Me)
        pTask.TaskNote = Me

        mTaskNote = True
        ' Bug in jan 9, 2013 release 1.6.0.9.  if the task note is converted from an earlier version mNoteType = 0 and a task name is displayed.  Always better to compare to the constant not a number that can change.
        mNoteType = DalreliaGeneral.eNoteType.TaskNote

        '++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Added Rev 4.5

        mStartDay = pTask.StartDay
        mStartRow = pTask.ChartRow
        mPropertiesTextBox = pProject.Properties.NotesDefaultTask
        If pTask.Milestone Then
            mTextDeltaXLoc = CInt(mPropertiesTextBox.NameOffsetXPixels)
            mTextDeltaYLoc = CInt(mPropertiesTextBox.NameOffsetYPixels)
        Else
            ' + End Rev 4.5
            mTextDeltaXLoc = CInt(mPropertiesTextBox.NameOffsetXPixels)
            mTextDeltaYLoc = CInt(mPropertiesTextBox.NameOffsetYPixels)
        End If

        InitializeTextBox()

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Added  in rev 4.2
        ' Bug created with new two stage process.
        mOwner = sDalreliaUser
        mModifiedByUser = True
        ' + end chaanges rev 4.2
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    End Sub

    ''' <summary>
    ''' Task name note. It is not added to ChartTextBoxes and is linked only through mTask.TaskName,
    ''' which is set after InitializeTextBox. Milestones get both mTaskNameNote and mMileStoneName
    ''' and the milestone name defaults.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pName As String, ByVal pTask As cTask)       ' Called to add a textbox NOTETYPE 5(pName =TaskName) and 8 (Milestone Date) to the chart
        ' Each note object has pointers
        '   cTask - If this note is a task note this points to the object
        '   cBand - If this note is a band name or band note this points to the object
        ' Notes have pointers to these objects or belong to those objects.
        mProject = pProject
        mTask = pTask
        mText = pName
        mTaskNameNote = True
        mStartDay = pTask.StartDay
        mStartRow = pTask.ChartRow
        If pTask.Milestone Then
            mMileStoneName = True
            mNoteType = DalreliaGeneral.eNoteType.MileStoneName
            mPropertiesTextBox = mProject.DefaultTaskProperties.MileStoneNameDefault
            mTextDeltaXLoc = CInt(mPropertiesTextBox.NameOffsetXPixels)
            mTextDeltaYLoc = CInt(mPropertiesTextBox.NameOffsetYPixels)
        Else
            ' the note is at the default offset from the top of the task bar
            mNoteType = DalreliaGeneral.eNoteType.TaskName
            mPropertiesTextBox = mProject.DefaultTaskProperties.TaskNameDefault
            mTextDeltaXLoc = CInt(mPropertiesTextBox.NameOffsetXPixels)
            mTextDeltaYLoc = CInt(mPropertiesTextBox.NameOffsetYPixels)
        End If

        InitializeTextBox()

        mTask.TaskName = Me

        '
        '++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Added rev 4.2
        mOwner = sDalreliaUser
        mModifiedByUser = True
    End Sub

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pTask As cTask, ByVal pNoteType As DalreliaGeneral.eNoteType)       ' Called to add a textbox NOTETYPE 16 to the chart

        ' Resource name note anchored at pTask's finish day. It is not added to ChartTextBoxes.
        mProject = pProject
        mTask = pTask              ' Added  rev3.0.8
        mResourceName = True       ' Added Rev 3.0.8
        mNoteType = DalreliaGeneral.eNoteType.ResourceName   ' Changed Rev 3.0.8

        ' the note is at the default offset from the top of the task bar
        mPropertiesTextBox = pTask.Properties.TaskNameDefault

        ' Changed rev 4.1.0.1.  To start at the Task Finish Date
        mStartDay = pTask.FinishDay
        mStartRow = pTask.ChartRow
        ' Starts one day width right of the finish day's center, so a 24-pixel day puts the text
        ' 24 pixels to the right.
        mTextDeltaXLoc = CInt(pProject.mDayWidthPixels)
        mTextDeltaYLoc = 0

        InitializeTextBox()

        '
        '++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Added rev 4.2

        mOwner = sDalreliaUser
        mModifiedByUser = True
    End Sub

    ''' <summary>
    ''' Band name note: takes the band's span start day and row and is linked through
    ''' pBand.BandName, not ChartTextBoxes.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pName As String, ByVal pBand As cBand)       ' Called to add a textbox NOTETYPE 3BandName to the chart
        ' Each note object has pointers
        '   cTask - If this note is a task note this points to the object
        '   cBand - If this note is a band name or band note this points to the object
        ' Notes have pointers to these objects or belong to those objects.
        mProject = pProject
        mBand = pBand
        mText = pName
        mBandNameNote = True
        mNoteType = DalreliaGeneral.eNoteType.BandName
        mStartDay = pBand.SpanStartDay
        mStartRow = pBand.ChartRow
        mPropertiesTextBox = pProject.Properties.BandNameDefault
        mTextDeltaXLoc = CInt(mPropertiesTextBox.NameOffsetXPixels)
        mTextDeltaYLoc = CInt(mPropertiesTextBox.NameOffsetYPixels)
        InitializeTextBox()

        mBand.BandName = Me

        ' Added rev 4.2
        mOwner = sDalreliaUser
        mModifiedByUser = True

    End Sub

    ' Note. attached to a band must be proprtional to the band, but the noteType is still a "ChartNote"  
    ' It's rectangle moves as the band is moved and does not move if its band is moved.
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pBand As cBand, ByVal pDay As Triay.cCalendarDay) ' Pointers to both the band and day are required in this constructor

        ' Each note object has pointers
        '   cTask - If this note is a task note this points to the object
        '   cBand - If this note is a band name or band note this points to the object
        ' Notes have pointers to these objects or belong to those objects.

        ' rev2.7
        mProject = pProject
        ' Band note anchored to the band's span start day, with its X offset chosen so the note
        ' appears over pDay.
        mBand = pBand
        mBandNote = True
        mNoteType = DalreliaGeneral.eNoteType.BandNote
        mStartDay = pBand.SpanStartDay
        mStartRow = pBand.ChartRow
        mPropertiesTextBox = pProject.Properties.NotesDefaultBand
        ' set the default place for a band note as above the bottom of the band
        If mStartDay IsNot Nothing Then
            ' The offset is pDay's center minus the band start day's center plus the default X
            ' offset. For example, 340 − 300 + 5 = 45 pixels. pDay must not be Nothing when the
            ' band has a start day.
            mTextDeltaXLoc = CInt(pDay.XCenterDisplayPixels(CInt(pProject.mChartStartXOffset)) - pBand.SpanStartDay.XCenterDisplayPixels(CInt(pProject.mChartStartXOffset)) _
                        + mPropertiesTextBox.NameOffsetXPixels)
        End If

        mTextDeltaYLoc = CInt(mPropertiesTextBox.NameOffsetYPixels)
        InitializeTextBox()
        pProject.ChartTextBoxes.Add(Me)

        mBand.BandNote = Me

        ' Added rev 4.2
        mOwner = sDalreliaUser
        mModifiedByUser = True

    End Sub

    ' Note NoteType 2 DO NOT CONFUSE Band Note NoteType 2 ....
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pMarkerLine As cMarkerLine, ByVal pRow As cChartRow)  ' Pointer to a marker line requi5red (ChartNote is a notetype = 2 )
        ' The New constuctor for this arhitecture
        ' Each notes has pointers to a BandParent or All other objects
        ' rev2.7
        mProject = pProject
        ' Marker note anchored to the line's day, on the row the caller gives. It is registered in
        ' ChartTextBoxes and as pMarkerLine.MarkerLineNote.
        mMarkerLine = pMarkerLine
        mNoteType = DalreliaGeneral.eNoteType.MarkerNote
        mMarkerLineNote = True
        mStartDay = pMarkerLine.LineDay
        mStartRow = pRow
        mPropertiesTextBox = pProject.Properties.NotesDefaultMarkerLine
        mTextDeltaXLoc = CInt(mPropertiesTextBox.NameOffsetXPixels)
        mTextDeltaYLoc = CInt(mPropertiesTextBox.NameOffsetYPixels)
        InitializeTextBox()
        pProject.ChartTextBoxes.Add(Me)

        mMarkerLine.MarkerLineNote = Me

        '
        '++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Added rev 4.2
        mOwner = sDalreliaUser
        mModifiedByUser = True
    End Sub

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pStartDay As Triay.cCalendarDay, ByVal pStartRow As cChartRow, ByVal pColProperties As colProperties) ' Called to add a Class Strategy Legend

        ' Each note object has pointers
        '   cTask - If this note is a task note this points to the object
        '   cBand - If this note is a band name or band note this points to the object
        ' Notes have pointers to these objects or belong to those objects.
        mProject = pProject
        mClassLegend = True
        mNoteType = DalreliaGeneral.eNoteType.ClassLegend
        ' Added Rev2.7 Set and properties for the project
        mPropertiesCollection = pProject.PropertiesCollection

        mStartDay = pStartDay
        mStartRow = pStartRow

        ' Create A local Copy of the properties for this textbox to control its Properties. 
        mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ClassLegend)
        ' The legend text and colors are built before InitializeTextBox runs.
        InitializeClassLegend()
        InitializeTextBox()
        pProject.ChartTextBoxes.Add(Me)

        '
        '++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Added rev 4.2
        mOwner = sDalreliaUser
        mModifiedByUser = True
    End Sub

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pStartDay As Triay.cCalendarDay, ByVal pStartRow As cChartRow, ByVal pResources As colResources) ' Called to add a Resource Legend

        ' Each note object has pointers
        '   cTask - If this note is a task note this points to the object
        '   cBand - If this note is a band name or band note this points to the object
        ' Notes have pointers to these objects or belong to those objects.
        mProject = pProject
        mResourceLegend = True
        mNoteType = DalreliaGeneral.eNoteType.ResourceLegend

        ' Added Rev 3.0.8 Set pointer to Projects Resource Collection
        mResources = pProject.Resources

        mStartDay = pStartDay
        mStartRow = pStartRow

        ' Create A local Copy of the properties for this textbox to control its Properties. 
        mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ResourceLegend)
        ' The legend text and colors are built before InitializeTextBox runs.
        InitializeResourceLegend()
        InitializeTextBox()
        pProject.ChartTextBoxes.Add(Me)
        '
        '++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Added rev 4.2
        mOwner = sDalreliaUser
        mModifiedByUser = True
    End Sub

#Region " Initialize, Draw "

    ''' <summary>
    ''' Common set-up of a new note, run by the constructors once type, anchors and properties are
    ''' set: a new GUID, the links to the project's chart, property classes and resources, the
    ''' default box size (the minimum note width, one text line high), the zoom state the box was
    ''' made at, and the pens and brushes.
    ''' </summary>
    Private Sub InitializeTextBox()
        mGUID = Guid.NewGuid
        If mText Is Nothing Then mText = ""
        If mChartNoteRTF Then mRtfText = New cRichText(mText)

        mChart = mProject.ProjChart
        If mPropertiesCollection Is Nothing Then mPropertiesCollection = mProject.PropertiesCollection
        If mResources Is Nothing Then mResources = mProject.Resources

        If mTextBoxWidthInches = 0 Then mTextBoxWidthInches = mPropertiesTextBox.TextMinWidthInches
        If mTextBoxHeightInches = 0 And sPixelsYPerInch > 0 Then
            mTextBoxHeightInches = mPropertiesTextBox.TextFont.GetHeight(sPixelsYPerInch) / sPixelsYPerInch
        End If
        If IsNoteType Then
            ' A note box starts at the default size; names take their height from their text.
            mTextRect.Width = mTextBoxWidthInches * sPixelsXPerInch
            mTextRect.Height = mTextBoxHeightInches * sPixelsYPerInch
        ElseIf (mNoteType = DalreliaGeneral.eNoteType.TaskName Or mNoteType = DalreliaGeneral.eNoteType.MileStoneName) And mTask IsNot Nothing Then
            ' A task name starts as long as its task bar, as ResizeTaskNameTextBox would size it.
            mTextRect.Width = mTextBoxWidthInches * sPixelsXPerInch
            If mTask.StartDay IsNot Nothing And mTask.FinishDay IsNot Nothing Then
                If mTask.LengthPixels(0) > mTextRect.Width Then mTextRect.Width = mTask.LengthPixels(0)
            End If
        End If

        mXChartOffsetInitial = mProject.mChartStartXOffset
        mYChartOffsetInitial = mProject.mChartStartYOffset
        mDayWidthPixelsInitial = mProject.mDayWidthPixels
        mRowHeightPixelsInitial = mProject.mRowHeightPixels

        mSelected = False
        mHide = False
        ResetPensAndBrushes()
    End Sub

    ''' <summary>
    ''' After its band moved, a band note or band name follows the band: it takes the band's span
    ''' start day and row and keeps its offsets from them.
    ''' </summary>
    Public Sub UpdatePositionAfterBandMove()
        If mBand Is Nothing Then Exit Sub
        If mBand.SpanStartDay IsNot Nothing Then mStartDay = mBand.SpanStartDay
        If mBand.ChartRow IsNot Nothing Then mStartRow = mBand.ChartRow
    End Sub

    ''' <summary>
    ''' Draws the note on the chart or print page. Notes (chart, RTF, band, task, marker) and
    ''' legends are placed at their start day and row plus the stored offsets by ResizeNoteRect.
    ''' Task, milestone, band and resource names are placed against pNameRect (the bar they name)
    ''' by ResizeNameRect, with the text the display flags select: numbers (pDisplayNumbers), names
    ''' (pDisplayNames) and activity IDs or WBS (pDisplayIds). pTextOffsetYPixels moves a name down,
    ''' as the shadow text offset does for shadow tasks. A hidden note shows only its hidden square,
    ''' and pHideNotes hides the note types. A selected note gets the selection frame and its move
    ''' and expand handles.
    ''' </summary>
    Public Sub Draw(ByVal pG As Graphics, ByVal pChartStartXOffset As Integer, ByVal pChartZoomWidth As Integer, _
                    ByVal pChartBoundsPixels As Rectangle, ByVal pChartStartDayXStartPixels As Integer, ByVal pYOffset As Integer, _
                    ByVal pHideNotes As Boolean, ByVal pTaskBarOffsetPixels As Single, ByVal pTaskBarOffsetHalfPixels As Single, _
                    ByVal pDisplayNumbers As Boolean, ByVal pDisplayNames As Boolean, ByVal pDisplayIds As Boolean, _
                    ByVal pTextOffsetYPixels As Single, ByVal pNameRect As Rectangle)

        Dim lText As String
        Dim lSize As Size
        Dim lRect As RectangleF
        Dim lHandle As Single = CSng(0.06 * sPixelsXPerInch)

        mDrawn = False
        If mPropertiesTextBox Is Nothing Then Exit Sub
        If pHideNotes And IsNoteType Then Exit Sub
        ' Names cannot be moved on their own: they keep their offsets from the task or band they
        ' name, wherever that now is.
        Select Case mNoteType
            Case DalreliaGeneral.eNoteType.TaskName, DalreliaGeneral.eNoteType.MileStoneName, DalreliaGeneral.eNoteType.ResourceName
                If mTask IsNot Nothing Then
                    If mTask.ChartRow IsNot Nothing Then mStartRow = mTask.ChartRow
                    If mNoteType = DalreliaGeneral.eNoteType.ResourceName Then
                        If mTask.FinishDay IsNot Nothing Then mStartDay = mTask.FinishDay
                    ElseIf mTask.StartDay IsNot Nothing Then
                        mStartDay = mTask.StartDay
                    End If
                End If
            Case DalreliaGeneral.eNoteType.BandName
                If mBand IsNot Nothing Then
                    If mBand.ChartRow IsNot Nothing Then mStartRow = mBand.ChartRow
                    If mBand.SpanStartDay IsNot Nothing Then mStartDay = mBand.SpanStartDay
                End If
        End Select
        If mStartDay Is Nothing Or mStartRow Is Nothing Then Exit Sub

        If mHide Then
            ' Only the small square at the upper left shows that a note lies here.
            pG.FillRectangle(HiddenBrush, mHiddenRect)
            mDrawn = True
            Exit Sub
        End If

        Select Case mNoteType
            Case DalreliaGeneral.eNoteType.TaskName, DalreliaGeneral.eNoteType.MileStoneName
                If mTask Is Nothing Then Exit Sub
                lText = TaskTextToDisplay(pDisplayNumbers, pDisplayIds, DalreliaGeneral.eTaskNumberFormat.Dalrelia, pDisplayNames)
                lSize = ResizeNameRect(pG, lText, pNameRect, mTextDeltaXLoc, 1, mTextDeltaYLoc + pTextOffsetYPixels, 1, pYOffset, _
                                       pChartBoundsPixels.Bottom, pTaskBarOffsetPixels, pTaskBarOffsetHalfPixels, _
                                       mTask.Properties.TaskBarStyle = DalreliaGeneral.eTaskBarStyle.Rectangle)
            Case DalreliaGeneral.eNoteType.BandName
                If mBand Is Nothing Then Exit Sub
                lText = BandTextToDisplay(pDisplayNumbers, pDisplayNames, pDisplayIds)
                lSize = ResizeNameRect(pG, lText, pNameRect, mTextDeltaXLoc, 1, mTextDeltaYLoc + pTextOffsetYPixels, 1, pYOffset, _
                                       pChartBoundsPixels.Bottom, pTaskBarOffsetPixels, pTaskBarOffsetHalfPixels, False)
            Case DalreliaGeneral.eNoteType.ResourceName
                lText = mText
                If lText = "" And mTask IsNot Nothing Then lText = mTask.ResourceAssignments.ToString
                lSize = ResizeNameRect(pG, lText, pNameRect, mTextDeltaXLoc, 1, mTextDeltaYLoc + pTextOffsetYPixels, 1, pYOffset, _
                                       pChartBoundsPixels.Bottom, pTaskBarOffsetPixels, pTaskBarOffsetHalfPixels, False)
            Case Else
                lText = mText
                lSize = ResizeNoteRect(pG, lText, New Rectangle(0, 0, CInt(mTextRect.Width), CInt(mTextRect.Height)), _
                                       mTextDeltaXLoc, 1, mTextDeltaYLoc, 1, pYOffset, pChartStartDayXStartPixels, _
                                       pChartBoundsPixels.Bottom, mStartDay.XCenterPixels)
        End Select

        lRect = New RectangleF(mTextRect.X, mTextRect.Y, lSize.Width, lSize.Height)
        mTextRectDrawn = lRect
        ' Nothing to show when the box lies wholly left or right of the chart.
        If lRect.Right < 0 Or lRect.Left > pChartZoomWidth Then Exit Sub

        pG.FillRectangle(TextBoxBrush, lRect)
        If DisplayBorderLine Then pG.DrawRectangle(BorderLinePen, lRect.X, lRect.Y, lRect.Width, lRect.Height)

        Select Case mNoteType
            Case DalreliaGeneral.eNoteType.ChartNoteRTF
                If mRtfText Is Nothing Then mRtfText = New cRichText(mText)
                mRtfText.Draw(pG, Rectangle.Round(lRect))
            Case DalreliaGeneral.eNoteType.ClassLegend
                pG.DrawString(lText, TextFont, TextBrush, lRect, TextFormat)
                DrawClassLegend(pG, CInt(lRect.X), CInt(lRect.Y), 1, 1)
            Case DalreliaGeneral.eNoteType.ResourceLegend
                pG.DrawString(lText, TextFont, TextBrush, lRect, TextFormat)
                DrawResourceLegend(pG, CInt(lRect.X), CInt(lRect.Y), 1, 1)
            Case Else
                pG.DrawString(lText, TextFont, TextBrush, lRect, TextFormat)
        End Select

        mHiddenRect = New Rectangle(CInt(lRect.X), CInt(lRect.Y), CInt(lHandle), CInt(lHandle))

        If mSelected And Not MainModule.sPrinting Then
            ' The move handle sits in the lower left corner and the expand handle in the lower
            ' right corner. AutoSize notes follow their text, so they get no expand handle.
            pG.DrawRectangle(TextBoxSelectedPen, lRect.X, lRect.Y, lRect.Width, lRect.Height)
            mMoveRect = New RectangleF(lRect.Left, lRect.Bottom - lHandle, lHandle, lHandle)
            pG.FillRectangle(HandleBrush, mMoveRect)
            If AutoSize Then
                mExpandRect = RectangleF.Empty
            Else
                mExpandRect = New RectangleF(lRect.Right - lHandle, lRect.Bottom - lHandle, lHandle, lHandle)
                pG.FillRectangle(HandleBrush, mExpandRect)
            End If
        End If

        mDrawn = True
    End Sub

#End Region

#Region " Save and Load Task Functions "

    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        ' Save Textbox to binary file

        'Rev 2.6  Save textbox
        'Rev2.8.1 converted mTask, mBand, mClassLegend, mResourceLegend, and mMarkerlineNote as True or False
        Dim temp As String = ""
        Dim count As Integer

        Try
            With pBF
                ' Each record opens with the tag byte 19 and closes with the Integer 1018 written
                ' at the end. The fields in between go out in a fixed order that defines the
                ' record layout, so adding, removing or reordering any write changes what a reader
                ' of this record must expect.
                .Write(CByte(eRecordType.recTextBox))
                .Write(mID)
                .Write(mGUID.ToByteArray)
                ' The note type is narrowed to one Byte, so every eNoteType value stored here must
                ' stay within 0 to 255. It is written before the owner block because the owner
                ' block depends on it: BandName, MileStoneName and TaskName notes write no owner
                ' bytes at all, while every other type writes either the owner record or a single
                ' zero byte.
                .Write(CType(mNoteType, Byte))
                '++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' Added rev 4.2

                If mNoteType = DalreliaGeneral.eNoteType.BandName Or mNoteType = DalreliaGeneral.eNoteType.MileStoneName Or mNoteType = DalreliaGeneral.eNoteType.TaskName Then
                    ' Do not save ownership of these. It is the same at the owner of the task.
                Else
                    ' If the owner cannot be saved, the whole record fails with False after a
                    ' critical message box. Bytes already written for this record stay in the
                    ' stream.
                    If mOwner IsNot Nothing Then
                        If Not mOwner.Save(pBF) Then
                            temp = "Save Textbox Owner Failed:" & mID.ToString & "-" & mOwner.globalID & vbCrLf & "------ Invalid User ------"
                            If DebugLevel1 > 2 Then
                                LogMessage(LogFileName, temp)
                            End If
                            MsgBox(temp, MsgBoxStyle.Critical)
                            Return False
                        End If
                    Else
                        ' A single zero byte stands for "no owner" in the types that carry an
                        ' owner block.
                        .Write(CByte(0))
                    End If
                End If
                ' End changes rev 4.2

                .Write(mChartNote)
                .Write(mChartNoteRTF)
                .Write(mBandNote)
                .Write(mBandNameNote)
                .Write(mTaskNote)
                .Write(mTaskNameNote)
                .Write(mMarkerLineNote)
                .Write(mClassLegend)
                .Write(mMileStoneName)
                .Write(mResourceName)
                .Write(mResourceLegend)
                ' Links are stored as IDs, with 0 meaning "not attached".
                ' ResetCollectionsAfterLoad treats a zero task, band or marker line ID as no link
                ' and looks up any other value in the collections it is given.
                If mTask IsNot Nothing Then
                    .Write(mTask.ID)
                Else
                    .Write(CLng(0))
                End If
                If mBand IsNot Nothing Then .Write(mBand.ID) Else .Write(CLng(0))
                If mMarkerLine IsNot Nothing Then .Write(mMarkerLine.ID) Else .Write(CLng(0))
                .Write(mLegendWidthInches)
                .Write(mLegendHeightInches)
                .Write(mLegendItems)
                ' Legend colors are stored as an Integer count followed by one ARGB Integer per
                ' color. A Nothing array and an empty array both write a count of 0 and no colors.
                ' For example, three colors take 4 + 3 × 4 = 16 bytes.
                If mLegendColors IsNot Nothing Then
                    count = mLegendColors.Length
                    .Write(count)
                    If count > 0 Then
                        For item As Integer = 0 To (count - 1)
                            .Write(mLegendColors(item).ToArgb)
                        Next
                    End If
                Else
                    .Write(0)
                End If

                ' Saved so that a legend already sized once is not resized again on its first draw
                ' after a reload.
                .Write(mFirstLegendDraw)

                ' Note: day numbers change due to calendar end of year rollover.  Store dates.  To Load need to set span for the day numbers to be used 
                If Not mStartDay Is Nothing Then .Write(mStartDay.DayDate.ToBinary) Else .Write(Date.MinValue.ToBinary)
                ' A row ID of 0 means no start row. On reload such a note falls back to its task's
                ' or band's row, then to the first chart row.
                If mStartRow IsNot Nothing Then .Write(mStartRow.ID) Else .Write(CLng(0))
                SaveString(pBF, mText)
                SaveRectangleF(pBF, mTextRect)
                SaveRectangleF(pBF, mTextRectDrawn)
                SaveRectangle(pBF, mHiddenRect)
                .Write(mXChartOffsetInitial)
                .Write(mYChartOffsetInitial)
                .Write(mDayWidthPixelsInitial)
                .Write(mRowHeightPixelsInitial)
                .Write(mTextBoxWidthInches)
                .Write(mTextBoxHeightInches)

                SaveRectangleF(pBF, mMoveRect)
                SaveRectangleF(pBF, mMoveCorner)
                SaveRectangleF(pBF, mExpandRect)

                ' The offsets are saved as whole pixels. They are the distances from the start
                ' day's X center and from the start row's center to the top-left corner of
                ' mTextRect.
                .Write(mTextDeltaXLoc)
                .Write(mTextDeltaYLoc)
                .Write(mHide)

                ' Properties are written last, directly before the 1018 end marker.
                ' mPropertiesTextBox must not be Nothing here, or the Catch below turns the save
                ' into a failure.
                mPropertiesTextBox.Save(pBF)

                ' Written as an Integer, so this writes four bytes, not one.
                .Write(CInt(eEndRecordType.recTextBox))
            End With
            Return True
        Catch ex As Exception
            ' Any exception while writing is shown to the user, and the False return is the only
            ' signal the caller gets.
            MsgBox("Error Saving Textbox:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        ' Reads one record written by Save, in the same order. Links are read as IDs (task, band,
        ' marker line, start row) and the start day as its date; ResetCollectionsAfterLoad turns
        ' them into objects. The 1018 end marker is read for files from build 126 on.
        Dim lByte As Byte
        Dim count As Integer

        Try
            With pBF
                mProject = pProject
                lByte = .ReadByte
                If lByte <> eRecordType.recTextBox Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Textbox - Invalid Record")
                    Return False
                End If
                mID = .ReadInt64
                mGUID = New Guid(.ReadBytes(16))
                mNoteType = CType(.ReadByte, DalreliaGeneral.eNoteType)

                ' The owner block follows Save: none for name notes, otherwise a zero byte for "no
                ' owner" or the owner's user record (which starts with its own non-zero byte).
                If mNoteType = DalreliaGeneral.eNoteType.BandName Or mNoteType = DalreliaGeneral.eNoteType.MileStoneName Or mNoteType = DalreliaGeneral.eNoteType.TaskName Then
                    mOwner = Nothing
                ElseIf .PeekChar = 0 Then
                    .ReadByte()
                    mOwner = Nothing
                Else
                    mOwner = New cUserForProject
                    If Not mOwner.Load(pProject, pBF) Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Textbox Owner Failed:" & mID.ToString)
                        Return False
                    End If
                End If

                mChartNote = .ReadBoolean
                mChartNoteRTF = .ReadBoolean
                mBandNote = .ReadBoolean
                mBandNameNote = .ReadBoolean
                mTaskNote = .ReadBoolean
                mTaskNameNote = .ReadBoolean
                mMarkerLineNote = .ReadBoolean
                mClassLegend = .ReadBoolean
                mMileStoneName = .ReadBoolean
                mResourceName = .ReadBoolean
                mResourceLegend = .ReadBoolean
                mTaskID = .ReadInt64
                mBandID = .ReadInt64
                mMarkerLineID = .ReadInt64
                mLegendWidthInches = .ReadSingle
                mLegendHeightInches = .ReadSingle
                mLegendItems = .ReadInt32
                count = .ReadInt32
                If count > 0 Then
                    ReDim mLegendColors(count - 1)
                    For item As Integer = 0 To (count - 1)
                        mLegendColors(item) = LoadColor(pBF)
                    Next
                Else
                    mLegendColors = Nothing
                End If

                mFirstLegendDraw = .ReadBoolean

                mStartDate = LoadDate(pBF)
                mStartRowID = .ReadInt64
                mText = LoadString(pBF)
                mTextRect = LoadRectangleF(pBF)
                mTextRectDrawn = LoadRectangleF(pBF)
                mHiddenRect = LoadRectangle(pBF)
                mXChartOffsetInitial = .ReadSingle
                mYChartOffsetInitial = .ReadSingle
                mDayWidthPixelsInitial = .ReadSingle
                mRowHeightPixelsInitial = .ReadSingle
                mTextBoxWidthInches = .ReadSingle
                mTextBoxHeightInches = .ReadSingle

                mMoveRect = LoadRectangleF(pBF)
                mMoveCorner = LoadRectangleF(pBF)
                mExpandRect = LoadRectangleF(pBF)

                mTextDeltaXLoc = .ReadInt32
                mTextDeltaYLoc = .ReadInt32
                mHide = .ReadBoolean

                mPropertiesTextBox = New cPropertiesTextBox
                If Not mPropertiesTextBox.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Textbox - Invalid Properties Record:" & mID.ToString)
                    Return False
                End If

                If pProject.sLoadFileVersion.Build >= 126 Then
                    If .ReadInt32 <> eEndRecordType.recTextBox Then
                        MsgBox("Error Reading Textbox Record")
                        Return False
                    End If
                End If
            End With
            Return True
        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cTextBox - " & ex.Message)
            Return False
        End Try
    End Function
    Public Property ModifiedByUser() As Boolean
        Get
            Return mModifiedByUser
        End Get
        Set(ByVal value As Boolean)
            mModifiedByUser = value
        End Set
    End Property

#End Region

    Public Property NoteType() As DalreliaGeneral.eNoteType
        Get
            Return mNoteType
        End Get
        Set(ByVal value As DalreliaGeneral.eNoteType)
            ' Only a change to MileStoneName swaps the properties object, to the task's milestone
            ' defaults or to the project's when there is no task. Every other type keeps its
            ' current properties.
            mNoteType = value
            If value = DalreliaGeneral.eNoteType.MileStoneName Then
                If mTask IsNot Nothing Then
                    mPropertiesTextBox = mTask.Properties.MileStoneNameDefault
                Else
                    mPropertiesTextBox = mProject.Properties.MileStoneNameDefault
                End If
            End If
        End Set
    End Property

    Public Sub Refresh()

    End Sub

    Public Property PropertiesNote() As cPropertiesTextBox
        Get
            Return mPropertiesTextBox
        End Get
        Set(ByVal value As cPropertiesTextBox)
            mPropertiesTextBox = value
            ' Replacing the properties object marks the note modified. Changing single values
            ' through the pass-through properties below does not.
            mModifiedByUser = True
        End Set
    End Property

    ''' <summary>
    ''' Builds the legend text and colors from the current properties collection. The text is a
    ''' header line followed by one line per entry, each indented eight spaces to leave room for the
    ''' color square drawn 0.05 inch from the left edge. mLegendItems ends equal to the collection
    ''' count. If no collection can be found, it exits with mLegendItems at 0 and the text, colors,
    ''' brushes and pen left as they were.
    ''' </summary>
    Private Sub InitializeClassLegend()
        mLegendItems = 0


        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Changes Rev 2.7
        ' Changed to just set the pointer to the picturebox to local variables.  Works from anywhere code run.
        If mPropertiesTextBox Is Nothing Then
            mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ClassLegend)
        Else
            mPropertiesTextBox.Fixed = True
        End If
        '
        ' end changes Rev 2.7
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        If mPropertiesCollection Is Nothing Then
            mPropertiesCollection = mProject.PropertiesCollection
            If mPropertiesCollection Is Nothing Then
                Exit Sub
            End If
        End If
        ' A collection with no entries gives zero-length arrays and a legend with only its header
        ' line.
        ReDim mLegendColors(mPropertiesCollection.Count - 1)
        ReDim mLegendBrushes(mPropertiesCollection.Count - 1)
        mText = "        CLASS LEGEND" & vbCrLf
        For Each classList As cProperties In mPropertiesCollection.PropertiesList
            mText &= "        " & classList.Name & vbCrLf
            ' Each color is the entry's task line color in collection order, so text line i and
            ' square i share index i.
            mLegendColors(mLegendItems) = classList.ChartColor.TaskLine
            mLegendBrushes(mLegendItems) = New SolidBrush(mLegendColors(mLegendItems))
            mLegendItems += 1
        Next
        mLegendPen = New Pen(Color.Black)

    End Sub

    ''' <summary>
    ''' Recreates only the brushes and pen from the saved mLegendColors, leaving the text and colors
    ''' as loaded. mLegendColors must not be Nothing. mLegendItems ends as the smaller of the
    ''' collection count and the saved color count.
    ''' </summary>
    Private Sub ResetClassLegend()
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Changes Rev 2.7
        If mPropertiesTextBox Is Nothing Then
            mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ClassLegend)
        Else
            mPropertiesTextBox.Fixed = True
        End If
        '
        ' end changes Rev 2.7
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        If mPropertiesCollection Is Nothing Then
            mPropertiesCollection = mProject.PropertiesCollection
            If mPropertiesCollection Is Nothing Then
                Exit Sub
            End If
        End If
        ' With no saved colors the brushes and mLegendItems stay as loaded.
        If Not mLegendColors.Length >= 1 Then
            Exit Sub
        End If
        ReDim mLegendBrushes(mLegendColors.Length - 1)
        mLegendItems = 0
        For Each classList As cProperties In mPropertiesCollection.PropertiesList
            mLegendBrushes(mLegendItems) = New SolidBrush(mLegendColors(mLegendItems))
            mLegendItems += 1
            If mLegendItems = mLegendColors.Length Then Exit For
        Next
        mLegendPen = New Pen(Color.Black)

    End Sub

    ' Added hidden Rev 3.0.8
    Private Sub InitializeResourceLegend()
        ' Resource version of InitializeClassLegend. Each line reads "ID-name" for one resource,
        ' for example "        7-Crane", and its square uses the resource's fill color.
        mLegendItems = 0

        If mPropertiesTextBox Is Nothing Then
            mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ClassLegend)
        Else
            mPropertiesTextBox.Fixed = True
        End If

        If mResources Is Nothing Then
            mResources = mProject.Resources
            If mResources Is Nothing Then
                Exit Sub
            End If
        End If

        ReDim mLegendColors(mResources.Count - 1)
        ReDim mLegendBrushes(mResources.Count - 1)

        mText = "        RESOURCE LEGEND" & vbCrLf

        For Each resource As cResource In mResources.ResourceList
            mText &= "        " & resource.ID & "-" & resource.ToString & vbCrLf
            mLegendColors(mLegendItems) = resource.FillColor
            mLegendBrushes(mLegendItems) = New SolidBrush(mLegendColors(mLegendItems))

            mLegendItems += 1
        Next
        mLegendPen = New Pen(Color.Black)

    End Sub
    'end changes rev 3.0.8

    ' Added hidden Rev 3.0.8
    Private Sub ResetResourceLegend()

        ' Resource version of ResetClassLegend, with the same rules for the saved colors and the
        ' item count.
        If mPropertiesTextBox Is Nothing Then
            mPropertiesTextBox = New cPropertiesTextBox(DalreliaGeneral.eNoteType.ClassLegend)
        Else
            mPropertiesTextBox.Fixed = True
        End If

        If mResources Is Nothing Then
            mResources = mProject.Resources
            If mResources Is Nothing Then
                Exit Sub
            End If
        End If

        If Not mLegendColors.Length >= 1 Then
            Exit Sub
        End If

        ReDim mLegendBrushes(mLegendColors.Length - 1)
        mLegendItems = 0

        For Each resource As cResource In mResources.ResourceList
            mLegendBrushes(mLegendItems) = New SolidBrush(mLegendColors(mLegendItems))
            mLegendItems += 1
            If mLegendItems = mLegendColors.Length Then Exit For
        Next
        mLegendPen = New Pen(Color.Black)

    End Sub
    'end changes rev 3.0.8


#Region " Detach, Garbage deletes Objects that we do not want saved to the file if we replace in a session   "

    ' Garbage functions
    Public Sub Detach()     ' Moved all instances here.
        ' Only band, task and marker notes are detached, while names and legends keep their links.
        ' The note is marked modified in every case.
        Select Case mNoteType
            Case DalreliaGeneral.eNoteType.BandNote
                DetachFromBand()

            Case DalreliaGeneral.eNoteType.TaskNote
                DetachFromTask()

            Case DalreliaGeneral.eNoteType.MarkerNote
                DetachFromMarkerLine()
        End Select
        mModifiedByUser = True
    End Sub

    Public Property ClassLegend() As Boolean
        Get
            Return mClassLegend
        End Get
        Set(ByVal Value As Boolean)
            mClassLegend = Value
        End Set
    End Property

    Public Property ResourceLegend() As Boolean
        Get
            Return mResourceLegend
        End Get
        Set(ByVal Value As Boolean)
            mResourceLegend = Value
        End Set
    End Property

    ''' <summary>
    ''' Turns a marker note into a free chart note. Start day, start row and offsets are kept, so
    ''' the note stays where it was drawn. It does nothing when not attached.
    ''' </summary>
    Public Sub DetachFromMarkerLine()
        If mMarkerLine Is Nothing Then Exit Sub
        mMarkerLine.DetachNote(Me)       ' attempt to do this rev4.2.5
        mMarkerLine = Nothing
        mMarkerLineNote = False
        mChartNote = True
        mNoteType = DalreliaGeneral.eNoteType.ChartNote
    End Sub

    ''' <summary>
    ''' Turns a band note into a free chart note after removing it from the band's notes, keeping
    ''' its day, row and offsets.
    ''' </summary>
    Public Sub DetachFromBand()
        If mBand Is Nothing Then Exit Sub
        ' Added rev4.2.5
        ' >>> 120524 Before this action band.note was set to null.  Now the band.save checks to see if the instance is null, then it is an orphon.
        mBand.RemoveNote(Me)
        mBand = Nothing
        mBandNote = False
        mChartNote = True
        mNoteType = DalreliaGeneral.eNoteType.ChartNote
    End Sub

    ''' <summary>
    ''' Turns a task note into a free chart note after removing it from the task's notes, keeping
    ''' its day, row and offsets.
    ''' </summary>
    Public Sub DetachFromTask()
        If mTask Is Nothing Then Exit Sub
        mTask.RemoveNote(Me)

        mTask = Nothing
        mTaskNote = False
        mChartNote = True
        mNoteType = DalreliaGeneral.eNoteType.ChartNote
    End Sub
#End Region

#Region " Change Note to TaskNote, BandNote, ChartNote, MarkerNote  "

    ''' <summary>
    ''' Makes this a band note, removing it from any previous band and registering it as
    ''' pBand.BandNote. The offsets are recomputed from the current mTextRect so the box stays in
    ''' place relative to its new anchor.
    ''' </summary>
    Public Sub AttachToBand(ByVal pBand As cBand)

        If pBand Is Nothing Then Exit Sub
        If mBand IsNot Nothing Then mBand.RemoveNote(Me)

        mBand = pBand
        mBandNote = True
        mNoteType = DalreliaGeneral.eNoteType.BandNote
        mChartNote = False
        mStartDay = pBand.SpanStartDay
        mStartRow = pBand.ChartRow
        pBand.BandNote = Me
        If mStartDay IsNot Nothing Then
            ' For example, mTextRect.X 420, band start center 300 and default X offset 5 give 125.
            mTextDeltaXLoc = CInt(mTextRect.X - mStartDay.XCenterDisplayPixels(CInt(mProject.mChartStartXOffset)) + mPropertiesTextBox.NameOffsetXPixels)
        End If
        If mStartRow IsNot Nothing Then
            ' For example, mTextRect.Y 260, row center 240, default Y offset 4 and chart Y offset
            ' 10 give 14.
            mTextDeltaYLoc = CInt(mTextRect.Y - mStartRow.DisplayRowCenter + mPropertiesTextBox.NameOffsetYPixels - mProject.mChartStartYOffset)
        End If
    End Sub

    ''' <summary>
    ''' Same as AttachToBand, except that pBand.BandNote is left as it is and the offsets change
    ''' only when pUpDateDelta is True.
    ''' </summary>
    Public Sub UpdateBand(ByVal pBand As cBand, ByVal pUpDateDelta As Boolean)

        If pBand Is Nothing Then Exit Sub
        If mBand IsNot Nothing Then mBand.RemoveNote(Me)

        mBand = pBand
        mBandNote = True
        mNoteType = DalreliaGeneral.eNoteType.BandNote
        mChartNote = False
        mStartDay = pBand.SpanStartDay
        mStartRow = pBand.ChartRow
        If pUpDateDelta Then
            If mStartDay IsNot Nothing Then
                mTextDeltaXLoc = CInt(mTextRect.X - mStartDay.XCenterDisplayPixels(CInt(mProject.mChartStartXOffset)) + mPropertiesTextBox.NameOffsetXPixels)
            End If
            If mStartRow IsNot Nothing Then
                mTextDeltaYLoc = CInt(mTextRect.Y - mStartRow.DisplayRowCenter + mPropertiesTextBox.NameOffsetYPixels - mProject.mChartStartYOffset)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Task version of AttachToBand. Here the X and Y deltas do not include the default name
    ''' offsets.
    ''' </summary>
    Public Sub AttachToTask(ByVal pTask As cTask, ByVal pUpDateDelta As Boolean)

        If pTask Is Nothing Then Exit Sub
        If mTask IsNot Nothing Then mTask.RemoveNote(Me)

        mTask = pTask
        mTaskNote = True
        mNoteType = DalreliaGeneral.eNoteType.TaskNote
        mChartNote = False
        mStartDay = pTask.StartDay
        mStartRow = pTask.ChartRow
        pTask.TaskNote = Me
        If pUpDateDelta Then
            If mStartDay IsNot Nothing Then
                mTextDeltaXLoc = CInt(mTextRect.X - mStartDay.XCenterDisplayPixels(CInt(mProject.mChartStartXOffset)))
            End If
            If mStartRow IsNot Nothing Then
                mTextDeltaYLoc = CInt(mTextRect.Y - mStartRow.DisplayRowCenter - mProject.mChartStartYOffset)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as AttachToTask, except that pTask.TaskNote is left as it is.
    ''' </summary>
    Public Sub UpdateTask(ByVal pTask As cTask, ByVal pUpDateDelta As Boolean)

        If pTask Is Nothing Then Exit Sub
        If mTask IsNot Nothing Then mTask.RemoveNote(Me)

        mTask = pTask
        mTaskNote = True
        mNoteType = DalreliaGeneral.eNoteType.TaskNote
        mChartNote = False
        mStartDay = pTask.StartDay
        mStartRow = pTask.ChartRow
        If pUpDateDelta Then
            If mStartDay IsNot Nothing Then
                mTextDeltaXLoc = CInt(mTextRect.X - mStartDay.XCenterDisplayPixels(CInt(mProject.mChartStartXOffset)))
            End If
            If mStartRow IsNot Nothing Then
                mTextDeltaYLoc = CInt(mTextRect.Y - mStartRow.DisplayRowCenter - mProject.mChartStartYOffset)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The day follows the marker line. The row is kept, or set to ChartRows.Item(1) when there is
    ''' none.
    ''' </summary>
    Public Sub AttachToMarkerLine(ByVal pMarkerLine As cMarkerLine)

        If pMarkerLine Is Nothing Then Exit Sub

        mMarkerLine = pMarkerLine
        mMarkerLineNote = True
        mNoteType = DalreliaGeneral.eNoteType.MarkerNote
        mChartNote = False
        mStartDay = pMarkerLine.LineDay
        If mStartRow Is Nothing Then mStartRow = mProject.ChartRows.Item(1) ' Default for marker lines is row 1.
        pMarkerLine.MarkerLineNote = Me
        If mStartDay IsNot Nothing Then
            mTextDeltaXLoc = CInt(mTextRect.X - mStartDay.XCenterDisplayPixels(CInt(mProject.mChartStartXOffset)) + mPropertiesTextBox.NameOffsetXPixels)
        End If
        If mStartRow IsNot Nothing Then
            mTextDeltaYLoc = CInt(mTextRect.Y - mStartRow.DisplayRowCenter + mPropertiesTextBox.NameOffsetYPixels - mProject.mChartStartYOffset)
        End If
    End Sub
#End Region

#Region " Checkout and Checkin Procedures Rev 2.6  "

    ''' <summary>
    ''' Copies pCheckInTextBox over this note, then points the properties collection back at this
    ''' note's own project and clears the modified flag, so a checked-in note starts unmodified. A
    ''' Nothing argument changes nothing.
    ''' </summary>
    Public Sub CheckIn(ByVal pMasterProject As cDalreliaProject, ByVal pCheckInTextBox As cTextBox)     ' Checkin to master project
        If pCheckInTextBox Is Nothing Then Exit Sub

        'Copy pCheckin to the current task
        SetPropertiesEqual(pCheckInTextBox)

        mPropertiesCollection = mProject.PropertiesCollection

        mModifiedByUser = False

    End Sub

    ''' <summary>
    ''' Makes a copy for pProject with the same GUID, so the copy keeps the note's identity across
    ''' projects, and with ID 0. Task, band and marker line links and their flags are not carried
    ''' over. Selection, hiding and drag state start cleared. The base constructor makes the current
    ''' user the owner and marks the copy modified.
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject) As cTextBox

        Dim newTextBox As New cTextBox(pProject)

        With newTextBox
            .mChartNote = mChartNote
            .mGUID = mGUID
            .mTaskNameNote = mTaskNameNote
            .mBandNameNote = mBandNameNote
            .mResourceName = mResourceName
            .mNoteType = mNoteType

            If mClassLegend Then
                'ClassLegendMust be set from or to an existing legend
                .mLegendColors = mLegendColors
                ' The mLegendColors assigned above is the same array object as the source's, so
                ' changing a color in either legend changes both.
                .mChartNoteRTF = False          ' Legend
                .mChartNote = False             ' not a note
                .mClassLegend = True
                .mResourceLegend = False        ' not a resource notes
                .mLegendWidthInches = mLegendWidthInches
                .mLegendHeightInches = mLegendHeightInches
                .mLegendItems = mLegendItems
                ' Array.Clone is shallow, so both legends hold the same SolidBrush objects, while
                ' Pen.Clone makes a separate pen.
                .mLegendBrushes = CType(mLegendBrushes.Clone(), SolidBrush())
                .mLegendPen = CType(mLegendPen.Clone(), Pen)
                ' Added rev 2.7 make sure its not on the shadow project
                .mPropertiesCollection = pProject.PropertiesCollection

            ElseIf mResourceLegend Then                 ' Added Rev3.0.8
                .mLegendColors = mLegendColors          ' ClassLegendMust be set from or to an existing legend
                .mChartNoteRTF = False                  ' Legend
                .mChartNote = False                     ' not a note
                .mClassLegend = False
                .mResourceLegend = True
                .mLegendWidthInches = mLegendWidthInches
                .mLegendHeightInches = mLegendHeightInches
                .mLegendItems = mLegendItems
                .mLegendBrushes = CType(mLegendBrushes.Clone(), SolidBrush())
                .mLegendPen = CType(mLegendPen.Clone(), Pen)
                .mPropertiesCollection = pProject.PropertiesCollection

            ElseIf mChartNoteRTF Then
                .mChartNoteRTF = True
                .mChartNote = False
                ' Requires mRtfText to be set on an RTF source.
                .mRtfText = mRtfText.Clone
            Else
                .mChartNoteRTF = False
                .mChartNote = True
            End If
            .mTaskNote = False                  ' will be set in the checkin.
            .mBandNote = False                  ' will be set in the checkin.
            .mMarkerLineNote = False            ' will be set in the checkin.
            .mStartDay = mStartDay
            .mStartRow = mStartRow
            .mSize = mSize
            .mLocation = mLocation
            .mText = mText

            ' mTextRectDrawn is not copied, so the copy starts with an empty drawn rectangle.
            .mTextRect = mTextRect
            .mHiddenRect = mHiddenRect
            .mXChartOffsetInitial = mXChartOffsetInitial
            .mYChartOffsetInitial = mYChartOffsetInitial
            .mDayWidthPixelsInitial = mDayWidthPixelsInitial
            .mRowHeightPixelsInitial = mRowHeightPixelsInitial
            .mMoveRect = mMoveRect
            .mMoveCorner = mMoveCorner
            .mExpandRect = mExpandRect
            ' Added rev 4.1.1.r Caused a crash in routine mChildForm_PrintSelectedObjectsToScreen(.....)
            .PropertiesNote = mPropertiesTextBox.Clone

            ' Added Rev4.1.1.p  Wrong offset saved each time added.  Must retain the offset
            .mTextDeltaXLoc = mTextDeltaXLoc
            ' Offsets are copied unchanged so the copy sits at the same place relative to its day
            ' and row.
            .mTextDeltaYLoc = mTextDeltaYLoc
            .mTextBoxWidthInches = mTextBoxWidthInches
            .mTextBoxHeightInches = mTextBoxHeightInches
            .mSelected = False
            .mHide = False
            .mMoveHandleSelected = False
            .mMoving = False
            .mMoveToDay = Nothing
            .mMoveToRow = Nothing
            .mExpandHandleSelected = False
            .ID = 0

        End With

        Return newTextBox

    End Function

#End Region

    Public Property ID() As Long
        ' File ID For saves
        Get
            Return mID
        End Get

        Set(ByVal Value As Long)
            mID = Value
        End Set
    End Property

    Public Property gID() As Guid
        Get
            Return mGUID
        End Get
        Set(ByVal value As Guid)
            mGUID = value
        End Set
    End Property

    Public ReadOnly Property globalID() As String
        Get
            Return mGUID.ToString
        End Get
    End Property

    Public Property Moving() As Boolean
        Get
            Return mMoving
        End Get
        Set(ByVal Value As Boolean)
            ' Only starting a move marks the note modified, and ending one does not clear that
            ' flag.
            mMoving = Value
            If Value = True Then
                mModifiedByUser = True
            End If
        End Set
    End Property

    Public ReadOnly Property IsChartNoteRTF() As Boolean    ' There should only be 1 instance of this property
        Get
            Return mChartNoteRTF
        End Get
    End Property

    Public ReadOnly Property IsChartNote() As Boolean       ' There should only be 1 instance of this property
        Get
            Return mChartNote
        End Get
    End Property

    Public ReadOnly Property IsBandName() As Boolean        ' There should only be 1 instance of this property
        Get
            Return mBandNameNote
        End Get
    End Property

    Public ReadOnly Property IsTaskName() As Boolean        ' There should only be 1 instance of this property
        Get
            Return mTaskNameNote
        End Get
    End Property

    Public ReadOnly Property IsResourceName() As Boolean        ' There should only be 1 instance of this property
        Get
            Return mResourceName
        End Get
    End Property

    Public ReadOnly Property IsTaskNote() As Boolean        ' There should only be 1 instance of this property
        Get
            Return mTaskNote
        End Get
    End Property

    Public Function NoteTypeString() As String
        Select Case mNoteType
            Case DalreliaGeneral.eNoteType.BandName
                Return "Band Name"
            Case DalreliaGeneral.eNoteType.BandNote
                Return "Band Note"
            Case DalreliaGeneral.eNoteType.ChartNote
                Return "Chart Note"
            Case DalreliaGeneral.eNoteType.ChartNoteRTF
                Return "Chart Rich Note"
            Case DalreliaGeneral.eNoteType.ClassLegend
                Return "Class Legend"
            Case DalreliaGeneral.eNoteType.MarkerNote
                Return "Marker Line Note"
            Case DalreliaGeneral.eNoteType.MileStoneName
                Return "Mile Stone Name"
            Case DalreliaGeneral.eNoteType.ResourceLegend
                Return "Resource Legend"
            Case DalreliaGeneral.eNoteType.ResourceName
                Return "Resource Name"
            Case DalreliaGeneral.eNoteType.TaskName
                Return "Task Name"
            Case DalreliaGeneral.eNoteType.TaskNote
                Return "Task Note"
            Case Else
                Return "Unknown"
        End Select
    End Function
    ''' <summary>
    ''' This list and IsNameType decide whether a note lives in ChartTextBoxes. Legends count as
    ''' notes, while task, milestone, band and resource names do not. A new eNoteType belongs in
    ''' exactly one of the two lists.
    ''' </summary>
    Public ReadOnly Property IsNoteType() As Boolean
        Get
            If mNoteType = DalreliaGeneral.eNoteType.ChartNote Then
                Return True
            ElseIf mNoteType = DalreliaGeneral.eNoteType.TaskNote Then
                Return True
            ElseIf mNoteType = DalreliaGeneral.eNoteType.BandNote Then
                Return True
            ElseIf mNoteType = DalreliaGeneral.eNoteType.ChartNoteRTF Then
                Return True
            ElseIf mNoteType = DalreliaGeneral.eNoteType.MarkerNote Then
                Return True
            ElseIf mNoteType = DalreliaGeneral.eNoteType.ClassLegend Then
                Return True
            ElseIf mNoteType = DalreliaGeneral.eNoteType.ResourceLegend Then
                ' ADDSET Added rev 3.0.8
                Return True
            End If
            Return False
        End Get
    End Property

    Public ReadOnly Property IsNameType() As Boolean
        Get
            If mNoteType = DalreliaGeneral.eNoteType.TaskName Then
                Return True
            ElseIf mNoteType = DalreliaGeneral.eNoteType.MileStoneName Then
                Return True
            ElseIf mNoteType = DalreliaGeneral.eNoteType.BandName Then
                Return True
            ElseIf mNoteType = DalreliaGeneral.eNoteType.ResourceName Then
                ' ADDSET Added rev 3.0.8
                Return True
            End If
            Return False
        End Get
    End Property

    Public ReadOnly Property IsBandNote() As Boolean        ' There should only be 1 instance of this property
        Get
            Return mBandNote
        End Get
    End Property

    Public ReadOnly Property IsMarkerLineNote() As Boolean        ' There should only be 1 instance of this property
        Get
            Return mMarkerLineNote
        End Get
    End Property

    Public Property Band() As cBand        ' There should only be 1 instance of this property
        Get
            Return mBand
        End Get
        Set(ByVal value As cBand)
            mBand = value
        End Set
    End Property

    Public Property Task() As cTask        ' There should only be 1 instance of this property
        Get
            Return mTask
        End Get
        Set(ByVal value As cTask)
            mTask = value
        End Set
    End Property

    Public ReadOnly Property MarkerLine() As cMarkerLine
        Get
            Return mMarkerLine
        End Get
    End Property

    Public Property TextRect() As RectangleF
        Get
            Return mTextRect
        End Get
        Set(ByVal Value As RectangleF)
            mTextRect = Value
        End Set
    End Property


    Public Property TextDeltaXLoc() As Single
        ' Added rev3.6.1.(h)
        ' Allows note offset mTextDeltaLocX mTextDeltaLocY to be moved using arrows
        Get
            Return mTextDeltaXLoc
        End Get
        Set(ByVal value As Single)
            ' Stored as whole pixels. CInt rounds halves to even, so 10.5 becomes 10 and 11.5
            ' becomes 12.
            mTextDeltaXLoc = CInt(value)
        End Set
    End Property

    Public Property TextDeltaYLoc() As Single
        Get
            Return mTextDeltaYLoc
        End Get
        Set(ByVal value As Single)
            mTextDeltaYLoc = CInt(value)
        End Set
    End Property

    ''' <summary>
    ''' Re-anchors a free or marker note at the day and row under the mouse and zeroes the offsets.
    ''' The box's top-left then lands on that day's X center and that row's center. False means only
    ''' that the day or the row is Nothing.
    ''' </summary>
    Public Function MoveToMouse(ByVal pMouseAtDay As Triay.cCalendarDay, ByVal pMouseAtRow As cChartRow) As Boolean

        If pMouseAtDay Is Nothing Or pMouseAtRow Is Nothing Then Return False

        If mTaskNameNote Or mTaskNote Or mBandNote Or mBandNameNote Then Return True       ' Cannot move these objects

        mStartDay = pMouseAtDay
        mStartRow = pMouseAtRow

        mTextDeltaXLoc = 0
        mTextDeltaYLoc = 0
        Return True

    End Function


    Public Property Text() As String
        Get
            Return mText
        End Get

        Set(ByVal Value As String)
            ' For RTF notes the rich text object is replaced on every assignment.
            mText = Value
            If IsChartNoteRTF Then
                mRtfText = New cRichText(Value)
            End If
            mModifiedByUser = True
        End Set
    End Property

    Public ReadOnly Property Location() As PointF
        ' Textboxes have a location (X,Y) and size (DX,DY)
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Changed rev 2.7   For resize must return the textrect location
        Get
            ' Position and size always come from mTextRect, not from mLocation or mSize.
            Return mTextRect.Location   ' Added Rev 2.7
        End Get

    End Property


    Public ReadOnly Property Size() As SizeF
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Changed rev 2.7   For resize must return the textrect size
        Get
            Return mTextRect.Size       ' Added Rev2.7
        End Get

    End Property

    Public ReadOnly Property Top() As Single
        ' Rectangles have a top and bottom and "left" and "right"
        Get
            Return mTextRect.Top
        End Get

    End Property

    Public ReadOnly Property Left() As Single
        Get
            Return mTextRect.Left
        End Get
    End Property

    Public ReadOnly Property Right() As Single
        Get
            Return mTextRect.Right
        End Get
    End Property

    Public ReadOnly Property Bottom() As Single
        Get
            Return mTextRect.Bottom
        End Get
    End Property

    Public ReadOnly Property Width() As Single
        ' We need the height and length of the box to perform  moves.
        Get
            Return mTextRect.Width
        End Get
    End Property

    Public ReadOnly Property Height() As Single
        Get
            Return mTextRect.Height
        End Get
    End Property

    Public Property Drawn() As Boolean
        Get
            Return mDrawn
        End Get
        Set(ByVal value As Boolean)
            mDrawn = value
        End Set
    End Property

    ''' <summary>
    ''' Measures the task name for non-rectangle task bars and records the width and height in
    ''' mTextRectDrawn. The display text is composed before the bar-style test, so that work happens
    ''' even when the routine exits early. Exceptions are only logged, which leaves mTextRectDrawn
    ''' unchanged.
    ''' </summary>
    Public Sub ResizeTaskNameTextBox(ByVal pG As Graphics, ByVal pChartStartXOffset As Integer, ByVal pChartBoundsPixels As Rectangle, ByVal pYOffset As Integer, _
                        ByVal pTaskBarOffsetPixels As Single, ByVal pTaskBarOffsetHalfPixels As Single, ByVal pDisplayNumbers As Boolean, ByVal pDisplayNames As Boolean, _
            ByVal pDisplayIds As Boolean)
        Dim mNoteTextSize As Size
        Dim mNoteDeltaXLoc As Single = mTextDeltaXLoc * 1
        Dim mNoteDeltaYLoc As Single = mTextDeltaYLoc * 1
        Dim mTextToDisplay As String
        Dim mNumberFormat As DalreliaGeneral.eTaskNumberFormat
        Dim mNameRect As Rectangle

        mTextToDisplay = TaskTextToDisplay(pDisplayNumbers, pDisplayIds, mNumberFormat, pDisplayNames)

        If mTask.Properties.TaskBarStyle = DalreliaGeneral.eTaskBarStyle.Rectangle Then Exit Sub
        Try
            ' Assume top left possition of task bar does not change
            mNameRect = New Rectangle(mStartDay.XStartPixels - pChartStartXOffset, mTask.TaskBar.Y, CInt(mTask.LengthPixels(pChartStartXOffset)), mTask.TaskBar.Height)
            ' The name rectangle spans the task bar. X comes from the start day minus the chart X
            ' offset, Y and height come from the bar, and width comes from the task length.
            mNoteTextSize = ResizeTaskNameRect(pG, mTextToDisplay, mNameRect, mNoteDeltaXLoc, 1, mNoteDeltaYLoc, 1, pYOffset, pChartBoundsPixels.Bottom, pTaskBarOffsetPixels, pTaskBarOffsetHalfPixels, False)
            mTextRectDrawn.Width = mNoteTextSize.Width + 3
            mTextRectDrawn.Height = mNoteTextSize.Height

        Catch ex As Exception
            ' NOte if length of task is < 0 > Text box will have no length, this situation not in a released product .  I will just ignore it.
            Debug.Print("Error: " & ex.Message)
        End Try
    End Sub

    Public ReadOnly Property TextRectDrawn() As RectangleF
        Get
            Return mTextRectDrawn
        End Get
    End Property

    Public Property TextBoxSelectedPen() As Pen
        ' All Text boxes have Properties.
        ' Allows default properties to be set for each type of text note.
        Get
            Return mPropertiesTextBox.TextBoxSelectedPen
        End Get
        Set(ByVal Value As Pen)
            mPropertiesTextBox.TextBoxSelectedPen = Value
        End Set
    End Property

    Public Property HandleBrush() As SolidBrush
        Get
            Return mPropertiesTextBox.HandleBrush  ' with a properties variable
        End Get
        Set(ByVal Value As SolidBrush)
            mPropertiesTextBox.HandleBrush = Value ' with a properties variable
        End Set
    End Property

    Public Property HiddenBrush() As SolidBrush
        Get
            Return mPropertiesTextBox.HiddenBrush
        End Get
        Set(ByVal Value As SolidBrush)
            mPropertiesTextBox.HiddenBrush = Value
        End Set
    End Property

    Public Property TextBrush() As SolidBrush
        Get
            Return mPropertiesTextBox.TextBrush
        End Get
        Set(ByVal Value As SolidBrush)
            mPropertiesTextBox.TextBrush = Value
        End Set
    End Property

    Public Property TextFormat() As StringFormat
        Get
            Return mPropertiesTextBox.TextFormat
        End Get
        Set(ByVal Value As StringFormat)
            mPropertiesTextBox.TextFormat = Value
        End Set
    End Property


    Public ReadOnly Property TextBoxBrush() As SolidBrush
        Get
            Return mPropertiesTextBox.TextBoxBrush
        End Get
    End Property


    Public ReadOnly Property BorderLinePen() As Pen
        Get
            Return mPropertiesTextBox.BorderLinePen
        End Get
    End Property

    ''' <summary>
    ''' Joins the enabled parts as "number [activity]-name". With IDstr "12", ActivityID "A100" and
    ''' name "Pour" all shown, the result is "12 [A100]-Pour", and activity IDs alone give "[A100]".
    ''' When neither numbers nor activity IDs are shown, the name is returned whatever
    ''' pDisplayTaskNames says. AllCaps upper-cases only the name part.
    ''' </summary>
    Private Function TaskTextToDisplay(ByVal pDisplayTaskNumbers As Boolean, ByVal pDisplayTaskActivityIDs As Boolean, _
                                            ByVal pDisplayTaskNumberFormat As DalreliaGeneral.eTaskNumberFormat, _
                                            ByVal pDisplayTaskNames As Boolean) As String
        Dim TaskIDS As String
        Dim TextToReturn As String

        With mTask
            If pDisplayTaskNumbers Then
                TaskIDS = .IDstr
                If pDisplayTaskActivityIDs Then
                    TaskIDS &= " [" & .ActivityID & "]"
                End If
                If pDisplayTaskNames Then
                    If AllCaps Then
                        TextToReturn = TaskIDS & "-" & mText.ToUpper
                    Else
                        TextToReturn = TaskIDS & "-" & mText
                    End If
                Else
                    TextToReturn = TaskIDS
                End If
            Else
                If pDisplayTaskActivityIDs Then
                    TaskIDS = "[" & .ActivityID & "]"
                    If pDisplayTaskNames Then
                        If AllCaps Then
                            TextToReturn = TaskIDS & "-" & mText.ToUpper
                        Else
                            TextToReturn = TaskIDS & "-" & mText
                        End If
                    Else
                        TextToReturn = TaskIDS
                    End If
                Else
                    If AllCaps Then
                        TextToReturn = mText.ToUpper
                    Else
                        TextToReturn = mText
                    End If
                End If

            End If
        End With
        Return TextToReturn
    End Function

    ''' <summary>
    ''' With band ID 4, WBS "1.2" and name "Site" all shown, the result is "4 [1.2]-Site". WBS alone
    ''' gives "[1.2]" and the name alone gives "Site". mUseIdForWbs picks LevelWBS over WbsName.
    ''' </summary>
    Private Function BandTextToDisplay(ByVal pDisplayBandNumbers As Boolean, ByVal pDisplayBandNames As Boolean, ByVal pDisplayBandWbsId As Boolean) As String
        Dim temp As String = ""
        Dim add As String

        If pDisplayBandNumbers Then
            temp = mBand.ID
        End If

        If pDisplayBandWbsId Then
            If pDisplayBandNumbers Then
                add = " ["
            Else
                add = "["
            End If

            ' Added Rev 3
            If mProject.mUseIdForWbs Then
                temp &= add & mBand.LevelWBS & "]"
            Else
                temp &= add & mBand.WbsName & "]"
            End If
            add = "-"
        Else
            If pDisplayBandNumbers Then
                add = "-"
            Else
                add = ""
            End If
        End If

        If pDisplayBandNames Then
            If mPropertiesTextBox.AllCaps Then
                temp &= add & mText.ToUpper
            Else
                temp &= add & mText
            End If
        End If
        Return temp
    End Function

    ''' <summary>
    ''' Computes the size of a note box and positions mTextRect. On screen the width, height and
    ''' offsets are also written back to mTextRect and mTextDeltaXLoc/YLoc. When printing only X and
    ''' Y change, so the screen size and offsets survive a print pass.
    ''' </summary>
    Private Function ResizeNoteRect(ByVal pG As Graphics, ByVal pText As String, ByVal pNoteRect As Rectangle, _
                                   ByVal pDeltaX As Single, ByVal pXScale As Single, ByVal pDeltaY As Single, _
                                   ByVal pYScale As Single, ByVal pYOffset As Integer, ByVal pChartStartDayXStartPixels As Integer, _
                                   ByVal pChartBottom As Integer, ByVal pStartDayXCenterPixels As Integer) As Size
        ' Resize is being called to measure the textbox if not printing, or to display or print

        ' Set the location of the rectangle based on pDeltaX and pDeltaY which are +/-(delta x and y) locations
        ' The mTextbox rectangle has an upper left corner that is the mNoteLocation plus or minus (DeltaX, DeltaY)

        Dim mTextSize As SizeF
        Dim mTextSizeNoMinimumWidth As SizeF
        Dim mHeight As Single
        Dim mTextBoxHeight As Integer
        Dim mReturnSize As Size
        Dim mWidth As Single

        If MainModule.sPrinting Then
            If AutoSize Then
                mWidth = pNoteRect.Width * pXScale
                ' dynamically expand mWidth to string height
                mTextSizeNoMinimumWidth = pG.MeasureString(pText, TextFont)
                ' The minimum width applies only when the text does not fit on one line at the
                ' scaled width. It then widens the box to TextMinWidthPixels if that is larger.
                If mTextSizeNoMinimumWidth.Width >= mWidth Then
                    If mPropertiesTextBox.TextMinWidthPixels > mWidth Then mWidth = mPropertiesTextBox.TextMinWidthPixels
                End If
                mTextSize = pG.MeasureString(pText, TextFont, CInt(mWidth))
                mHeight = mTextSize.Height + 1
                ' If wrapping added no lines, the box shrinks to the one-line width plus 2 pixels.
                ' For example, a scaled width of 200 with text 150 wide gives 152.
                If mTextSizeNoMinimumWidth.Height = mTextSize.Height Then mWidth = mTextSizeNoMinimumWidth.Width + 2
                mTextRect.X = pStartDayXCenterPixels - pChartStartDayXStartPixels + pDeltaX
                mTextRect.Y = mStartRow.PrintRowCenter + pYOffset + pDeltaY
                ' Printing clips the height so the box ends at pChartBottom. For example, Y 900
                ' with height 60 and bottom 940 gives height 40.
                If mTextRect.Y + mHeight > pChartBottom Then mHeight = pChartBottom - mTextRect.Y
            Else
                If AutoScale Then
                    mWidth = mTextRect.Width * pXScale
                    mHeight = mTextRect.Height * pYScale
                Else
                    ' Fixed boxes convert their stored inch size to pixels, so 2 inches at 96
                    ' pixels per inch gives 192.
                    mWidth = mTextBoxWidthInches * sPixelsXPerInch
                    mHeight = mTextBoxHeightInches * sPixelsYPerInch
                End If
                mTextSizeNoMinimumWidth = pG.MeasureString(pText, TextFont)
                mTextRect.X = mStartDay.XCenterPixels - pChartStartDayXStartPixels + pDeltaX
                mTextRect.Y = mStartRow.PrintRowCenter + pYOffset + pDeltaY
                If mTextRect.Y + mHeight > pChartBottom Then mHeight = pChartBottom - mTextRect.Y
            End If
        Else
            ' On screen X is always the start day's display center plus pDeltaX, and the height is
            ' not clipped to the chart bottom.
            mTextRect.X = mStartDay.XCenterDisplayPixels(pChartStartDayXStartPixels) + pDeltaX
            If AutoSize Then
                mWidth = pNoteRect.Width * pXScale
                ' dynamically expand mWidth to string height
                mTextSizeNoMinimumWidth = pG.MeasureString(pText, TextFont)
                If mTextSizeNoMinimumWidth.Width >= mWidth Then
                    If mPropertiesTextBox.TextMinWidthPixels > mWidth Then mWidth = mPropertiesTextBox.TextMinWidthPixels
                End If
                mTextSize = pG.MeasureString(pText, TextFont, CInt(mWidth))
                mHeight = mTextSize.Height + 1
                If mTextSizeNoMinimumWidth.Height = mTextSize.Height Then mWidth = mTextSizeNoMinimumWidth.Width + 2
                mTextRect.Y = mStartRow.DisplayRowCenter + pDeltaY + pYOffset
                mTextRect.Width = mWidth
                mTextRect.Height = mHeight
                ' The deltas passed in become the stored offsets.
                mTextDeltaXLoc = CInt(pDeltaX)
                mTextDeltaYLoc = CInt(pDeltaY)
            Else
                If AutoScale Then
                    mWidth = mTextRect.Width * pXScale
                    mHeight = mTextRect.Height * pYScale
                Else
                    mWidth = mTextBoxWidthInches * sPixelsXPerInch
                    mHeight = mTextBoxHeightInches * sPixelsYPerInch
                End If
                mTextSizeNoMinimumWidth = pG.MeasureString(pText, TextFont)
                mTextRect.Y = mStartRow.DisplayRowCenter + pDeltaY + pYOffset
                mTextRect.Width = mWidth
                mTextRect.Height = mHeight
                mTextDeltaXLoc = CInt(pDeltaX)
                mTextDeltaYLoc = CInt(pDeltaY)
            End If
        End If

        ' Added rev3.6.1.(ee)
        If (mNoteType = DalreliaGeneral.eNoteType.ResourceLegend Or mNoteType = DalreliaGeneral.eNoteType.ClassLegend) And mFirstLegendDraw Then

            ' Legends are sized to their text only on their first draw, and later draws use the
            ' stored inch size. mFirstLegendDraw is saved, so this happens once per legend, not
            ' once per session.
            mFirstLegendDraw = False

            ' Width is the one-line text width plus a quarter inch for the color squares, and
            ' height is the text height plus one font size in pixels. At 96 pixels per inch, text
            ' 120 wide gives 144 pixels, stored as 1.5 inches.
            mTextRect.Width = CSng(mTextSizeNoMinimumWidth.Width + 0.25 * sPixelsXPerInch)
            mWidth = mTextRect.Width

            mTextRect.Height = mTextSizeNoMinimumWidth.Height + TextFont.SizeInPoints * sPixelsYPerPoint
            mHeight = mTextRect.Height

            mReturnSize = New Size(CInt(mWidth), CInt(mHeight))

            mTextBoxWidthInches = mWidth / sPixelsXPerInch
            mTextBoxHeightInches = mHeight / sPixelsYPerInch

            Return mReturnSize
        Else
            ' Aded rev 3.4.173 Fixes ArgumentException when page is too narrow to display text
            If Not mNoteType = DalreliaGeneral.eNoteType.ChartNoteRTF Then
                ' For non-RTF notes neither dimension may fall below the height of one unwrapped
                ' line. A width of 10 with a 15-pixel line becomes 15.
                mTextBoxHeight = CInt(mTextSizeNoMinimumWidth.Height)
                If mWidth < mTextBoxHeight Then mWidth = mTextBoxHeight
                If mHeight < mTextBoxHeight Then mHeight = mTextBoxHeight
            End If

            ' Empty text returns the current box scaled, not a measured size.
            If pText = "" Then
                mReturnSize = New Size(CInt(mTextRect.Width * pXScale), CInt(mTextRect.Height * pYScale))
            Else
                mReturnSize = New Size(CInt(mWidth), CInt(mHeight))
            End If
            Return mReturnSize
        End If

    End Function
    ''' <summary>
    ''' Sizes a task name to the room along the bar. Width is the rectangle width minus the bar
    ''' offset and the X name offset, e.g. 300 − 10 − 5 = 285. Only width, height and offsets are
    ''' stored, and the position is left as it was. On an exception it logs and reaches the end
    ''' without Return, so it returns an empty Size of 0 by 0.
    ''' </summary>
    Private Function ResizeTaskNameRect(ByVal pG As Graphics, ByVal pText As String, ByVal pNameRect As Drawing.Rectangle, _
                                       ByVal pDeltaX As Single, ByVal pXScale As Single, ByVal pDeltaY As Single, _
                                       ByVal pYScale As Single, ByVal pYOffset As Integer, ByVal pChartBoundsPixelsBottom As Integer, _
                    ByVal pTaskBarOffsetPixels As Single, ByVal pTaskBarOffsetHalfPixels As Single, Optional ByVal pTaskIsRectangleStyle As Boolean = False) As Size

        ' Set the location of the rectangle based on pDeltaX and pDeltaY.  These are deltas in MOUSEPIXELS (or Pixels)!!!!.
        ' MOUSEPIXELS are used in mouse events or measured in millimeters.  Therefore every display adapter screen set for its highest resolution displays the page the same size as on a printer. 

        ' WBS Names can be displayed as short (1-2.3) or long (Bridge-section 1-1-1-2.3) inputed from the MS Project WBS Column
        ' or the DisplayOutlineLevels or displayed dynamically as the outline levels are expanded or contracted

        Dim mTextSize As SizeF
        Dim mTextSizeNoMinimumWidth As SizeF
        Dim mHeight, mWidth As Single
        Dim mTextBoxHeight As Integer

        Try

            mWidth = pNameRect.Width - pTaskBarOffsetPixels - NameOffsetXPixels
            ' dynamically expand mWidhth to string height
            mTextSizeNoMinimumWidth = pG.MeasureString(pText, TextFont)

            If mTextSizeNoMinimumWidth.Width >= mWidth Then
                If TextMinWidthPixels > mWidth Then mWidth = TextMinWidthPixels
            End If

            mTextSize = pG.MeasureString(pText, TextFont, CInt(mWidth))

            mHeight = mTextSize.Height

            ' If autoscale or no scaleing occurs since the text box is resizing for FONT size not zoom state.
            mTextRect.Width = mWidth
            mTextRect.Height = mHeight

            ' These cannot be moved with the mouse or by a a keyboard.  
            ' The task bar moving keyboard or mouse adjust the note to stay its offset from the left upper corner of the task
            mTextDeltaXLoc = CInt(pDeltaX)
            mTextDeltaYLoc = CInt(pDeltaY)

            ' The one-line minimum affects only the returned size, while mTextRect keeps the
            ' unclamped values.
            mTextBoxHeight = CInt(mTextSizeNoMinimumWidth.Height)
            If mWidth < mTextBoxHeight Then mWidth = mTextBoxHeight
            If mHeight < mTextBoxHeight Then mHeight = mTextBoxHeight

            Return New Size(CInt(mWidth), CInt(mHeight))
        Catch ex As Exception
            Debug.Print("Error:" & ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Positions and sizes a name note against pNameRect. The box sits one unwrapped line above the
    ''' row center, or above the row top for shadow-task names. For rectangle-style bars it sits at
    ''' pNameRect's top plus the offsets instead. Printing clips the height to the chart bottom and
    ''' leaves mTextRect's size and offsets alone, while screen layout stores them.
    ''' </summary>
    Private Function ResizeNameRect(ByVal pG As Graphics, ByVal pText As String, ByVal pNameRect As Drawing.Rectangle, _
                                       ByVal pDeltaX As Single, ByVal pXScale As Single, ByVal pDeltaY As Single, _
                                       ByVal pYScale As Single, ByVal pYOffset As Integer, ByVal pChartBoundsPixelsBottom As Integer, _
                        ByVal pTaskBarOffsetPixels As Single, ByVal pTaskBarOffsetHalfPixels As Single, Optional ByVal pTaskIsRectangleStyle As Boolean = False) As Size

        ' Set the location of the rectangle based on pDeltaX and pDeltaY.  These are deltas in MOUSEPIXELS (or Pixels)!!!!.
        ' MOUSEPIXELS are used in mouse events or measured in millimeters.  Therefore every display adapter screen set for its highest resolution displays the page the same size as on a printer. 

        ' WBS Names can be displayed as short (1-2.3) or long (Bridge-section 1-1-1-2.3) inputed from the MS Project WBS Column
        ' or the DisplayOutlineLevels or displayed dynamically as the outline levels are expanded or contracted

        Dim mTextSize As SizeF
        Dim mTextSizeNoMinimumWidth As SizeF
        Dim mHeight As Single
        Dim mBottom As Single
        Dim mWidth As Single
        Dim mTextBoxHeight As Integer

        If MainModule.sPrinting Then
            ' use the printing scale factors
            If AutoSize Then
                ' Text previously adjusted Increase the note rect autoSclaed after the task width was changed.

                ' Adjusting the task causes the default row offsets to change.  The automatic spacing determines where the top and bottom of the text must be set
                ' to stay within the row height.  As the note wraps around in text wrap mode.  The top coordinate remains at the row top spacing offset.  
                ' The bottom is determined by the number and size of wrapped lines and the text height.

                mWidth = pNameRect.Width - pTaskBarOffsetPixels - NameOffsetXPixels + mPropertiesTextBox.TextFont.Height

                ' dynamically expand mWidhth to string height
                mTextSizeNoMinimumWidth = pG.MeasureString(pText, TextFont)

                If mTextSizeNoMinimumWidth.Width >= mWidth Then
                    If TextMinWidthPixels > mWidth Then mWidth = TextMinWidthPixels
                End If

                mTextSize = pG.MeasureString(pText, TextFont, CInt(mWidth))

                ' Padding below wrapped text is 5 pixels when printing and 10 on screen.
                mHeight = mTextSize.Height + 5

                mTextRect.X = pNameRect.Left + pDeltaX + NameOffsetXPixels + pTaskBarOffsetHalfPixels
                If pTaskIsRectangleStyle Then
                    mTextRect.Y = pNameRect.Top + pDeltaY + NameOffsetYPixels
                ElseIf mIAMShadowTask Then
                    ' Example: row center 200, Y offset 0, delta 0, Y name offset −2 and line
                    ' height 14 give Y = 184.
                    mTextRect.Y = mStartRow.PrintRowTop + pYOffset + pDeltaY + NameOffsetYPixels - Int(mTextSizeNoMinimumWidth.Height)
                Else
                    mTextRect.Y = mStartRow.PrintRowCenter + pYOffset + pDeltaY + NameOffsetYPixels - Int(mTextSizeNoMinimumWidth.Height)
                End If

                mBottom = mTextRect.Y + mHeight
                If mBottom > pChartBoundsPixelsBottom Then
                    mHeight = pChartBoundsPixelsBottom - mTextRect.Y
                End If

            Else           ' text is not wrapped to change with the width
                If AutoScale Then
                    ' Reduce the initial and final rectangle to leave room for the text and start at the left of the taskbar
                    mWidth = mTextRect.Width * pXScale + mPropertiesTextBox.TextFont.Height
                    mHeight = mTextRect.Height * pYScale
                    If mPropertiesTextBox.TextMinWidthPixels > mWidth Then mWidth = TextMinWidthPixels
                Else
                    mWidth = mTextRect.Width
                    mHeight = mTextRect.Height
                End If

                mTextSizeNoMinimumWidth = pG.MeasureString(pText, TextFont)

                mTextRect.X = pNameRect.Left + pDeltaX + NameOffsetXPixels + pTaskBarOffsetHalfPixels
                If pTaskIsRectangleStyle Then
                    mTextRect.Y = pNameRect.Y + pDeltaY + NameOffsetYPixels
                ElseIf mIAMShadowTask Then
                    mTextRect.Y = mStartRow.PrintRowTop + pYOffset + pDeltaY + NameOffsetYPixels - Int(mTextSizeNoMinimumWidth.Height)
                Else
                    mTextRect.Y = mStartRow.PrintRowCenter + pYOffset + pDeltaY + NameOffsetYPixels - Int(mTextSizeNoMinimumWidth.Height)
                End If
                mBottom = mTextRect.Y + mHeight
                If mBottom > pChartBoundsPixelsBottom Then
                    mHeight = pChartBoundsPixelsBottom - mTextRect.Y
                End If
            End If
        Else
            ' we need to force the text to wrap based on the width of the rectangle if set by the properties and fixed
            ' otherwise the text wraps to be 1 line!
            ' Text previously adjusted
            If AutoSize Then
                mWidth = pNameRect.Width - pTaskBarOffsetPixels - NameOffsetXPixels
                ' dynamically expand mWidhth to string height
                mTextSizeNoMinimumWidth = pG.MeasureString(pText, TextFont)

                If mTextSizeNoMinimumWidth.Width >= mWidth Then
                    If TextMinWidthPixels > mWidth Then mWidth = TextMinWidthPixels
                End If

                mTextSize = pG.MeasureString(pText, TextFont, CInt(mWidth))

                mHeight = mTextSize.Height + 10
                mTextRect.X = pNameRect.Left + pDeltaX + NameOffsetXPixels + pTaskBarOffsetHalfPixels
                If pTaskIsRectangleStyle Then
                    mTextRect.Y = pNameRect.Top + pDeltaY + NameOffsetYPixels
                ElseIf mIAMShadowTask Then
                    mTextRect.Y = mStartRow.DisplayRowTop + pDeltaY + NameOffsetYPixels - Int(mTextSizeNoMinimumWidth.Height) + pYOffset
                Else
                    mTextRect.Y = mStartRow.DisplayRowCenter + pDeltaY + NameOffsetYPixels - Int(mTextSizeNoMinimumWidth.Height) + pYOffset
                End If

                ' These cannot be moved with the mouse or by a a keyboard.  
                ' The task bar moving keyboard or mouse adjust the note to stay its offset from the left upper corner of the task
                mTextRect.Width = mWidth
                mTextRect.Height = mHeight
                mTextDeltaXLoc = CInt(pDeltaX)
                mTextDeltaYLoc = CInt(pDeltaY)
            Else
                mTextSizeNoMinimumWidth = pG.MeasureString(pText, TextFont)
                If mPropertiesTextBox.AutoScale Then
                    mWidth = mTextRect.Width * pXScale
                    mHeight = Int(mTextSizeNoMinimumWidth.Height) * pYScale
                    ' added logic do not scale below the minimum height
                    If mHeight < mTextRect.Height Then mHeight = mTextRect.Height * pYScale
                    If mPropertiesTextBox.TextMinWidthPixels > mWidth Then mWidth = mPropertiesTextBox.TextMinWidthPixels
                Else
                    mWidth = mTextRect.Width
                    mHeight = mTextRect.Height
                End If
                mTextRect.X = pNameRect.Left + pDeltaX + NameOffsetXPixels + pTaskBarOffsetHalfPixels
                If pTaskIsRectangleStyle Then
                    mTextRect.Y = pNameRect.Top + pDeltaY + NameOffsetYPixels
                ElseIf mIAMShadowTask Then
                    mTextRect.Y = mStartRow.DisplayRowTop + pDeltaY + NameOffsetYPixels - Int(mTextSizeNoMinimumWidth.Height) + pYOffset
                Else
                    mTextRect.Y = mStartRow.DisplayRowCenter + pDeltaY + NameOffsetYPixels - Int(mTextSizeNoMinimumWidth.Height) + pYOffset
                End If
                mTextRect.Width = mWidth
                mTextRect.Height = mHeight
                mTextDeltaXLoc = CInt(pDeltaX)
                mTextDeltaYLoc = CInt(pDeltaY)
            End If
        End If

        ' The returned size never drops below one line height, but mTextRect keeps the unclamped
        ' values.
        mTextBoxHeight = CInt(mTextSizeNoMinimumWidth.Height)

        If mWidth < mTextBoxHeight Then mWidth = mTextBoxHeight
        If mHeight < mTextBoxHeight Then mHeight = mTextBoxHeight

        Return New Size(CInt(mWidth), CInt(mHeight))

    End Function

#Region " Draw Legnds "
    ''' <summary>
    ''' Paints one color square per legend line, to the left of the indented legend text. The step
    ''' between squares is the font size in pixels plus a tenth of the line height. With a pixel
    ''' size of 13.3 and SpaceRows of 20 the step is 15.3. The first square then starts 15.3 + 3.8 =
    ''' 19.1 below pY, under the header line, and is 13 wide and 8 high.
    ''' </summary>
    Private Sub DrawClassLegend(ByVal pG As Graphics, ByVal pX As Integer, ByVal pY As Integer, ByVal pXscale As Single, ByVal pYscale As Single)

        ' X,Y are location of the box
        Dim mSquareSide As Integer
        Dim SpaceRows As Single
        Dim pixelsize As Single
        Dim SpaceRowsMinimum As Single
        Dim mXtext As Single
        Dim Ytext As Single
        Dim legendrect As Drawing.Rectangle
        Dim mColorSquareSize As Integer

        If MainModule.sPrinting Then
            pixelsize = mPropertiesTextBox.TextFont.Size * MainModule.sPixelsYPerPoint
            SpaceRows = mPropertiesTextBox.TextFont.GetHeight() * MainModule.sPixelsYPerPoint
            SpaceRowsMinimum = pixelsize + SpaceRows / 10
        Else
            pixelsize = mPropertiesTextBox.TextFont.Size * MainModule.sPixelsYPerPoint
            SpaceRows = mPropertiesTextBox.TextFont.GetHeight() * MainModule.sPixelsYPerPoint
            SpaceRowsMinimum = pixelsize + SpaceRows / 10
        End If
        mXtext = CSng(pX + 0.05 * MainModule.sPixelsXPerInch) ' See settings frmTextNote "CheckBoxBackColorTransparency" 
        Ytext = pY + SpaceRowsMinimum + SpaceRowsMinimum / 4

        mColorSquareSize = CInt(pixelsize)
        mSquareSide = CInt(SpaceRowsMinimum / 2.0F)
        ' If not instantiate and populted the class some how also delete it if we swap lists.
        If mLegendBrushes Is Nothing Or mLegendPen Is Nothing Then InitializeClassLegend()

        ' Brushes and pen are not serialized, so the first draw after a load may build them just
        ' above. That goes through InitializeClassLegend, which refreshes the legend text and
        ' colors from the current properties list.
        For Items As Integer = 0 To mLegendItems - 1
            legendrect = New Rectangle(CInt(mXtext), CInt(Ytext), mColorSquareSize, mSquareSide)
            pG.FillRectangle(mLegendBrushes(Items), legendrect)
            pG.DrawRectangle(mLegendPen, legendrect)
            Ytext += SpaceRowsMinimum
        Next

    End Sub

    ' Added rev 3.0.8 Copied from DrawClasLegend
    Private Sub DrawResourceLegend(ByVal pG As Graphics, ByVal pX As Integer, ByVal pY As Integer, ByVal pXscale As Single, ByVal pYscale As Single)

        Dim mSquareSide As Integer
        Dim SpaceRows As Single
        Dim pixelsize As Single, SpaceRowsMinimum As Single
        Dim mXtext As Single
        Dim Ytext As Single
        Dim legendrect As Drawing.Rectangle
        Dim mColorSquareSize As Integer

        If MainModule.sPrinting Then
            pixelsize = mPropertiesTextBox.TextFont.Size * MainModule.sPixelsYPerPoint
            SpaceRows = mPropertiesTextBox.TextFont.GetHeight() * MainModule.sPixelsYPerPoint
            SpaceRowsMinimum = pixelsize + SpaceRows / 10
        Else
            pixelsize = mPropertiesTextBox.TextFont.Size * MainModule.sPixelsYPerPoint
            SpaceRows = mPropertiesTextBox.TextFont.GetHeight() * MainModule.sPixelsYPerPoint
            SpaceRowsMinimum = pixelsize + SpaceRows / 10
        End If
        mXtext = CSng(pX + 0.05 * MainModule.sPixelsXPerInch) ' See settings frmTextNote "CheckBoxBackColorTransparency" 
        Ytext = pY + SpaceRowsMinimum / 4 + SpaceRowsMinimum

        mColorSquareSize = CInt(pixelsize)
        mSquareSide = CInt(SpaceRowsMinimum / 2.0F)
        ' If not instantiate and populted the class some how also delete it if we swap lists.
        If mLegendBrushes Is Nothing Or mLegendPen Is Nothing Then InitializeResourceLegend()

        ' As for the class legend, a rebuild just above takes its text and colors from the current
        ' resource list.
        For Items As Integer = 0 To mLegendItems - 1
            legendrect = New Rectangle(CInt(mXtext), CInt(Ytext), mColorSquareSize, mSquareSide)
            pG.FillRectangle(mLegendBrushes(Items), legendrect)
            pG.DrawRectangle(mLegendPen, legendrect)
            Ytext += SpaceRowsMinimum
        Next
    End Sub
#End Region

#Region " MoveCompleteAndSetOffsetFromDayRowWbs Procedures Need ChartStartYOffset "

    ' Below Modifies the on screen location and the StartRow variables, the day has changed.  
    Public Sub MoveCompleteSetOffsetFromDayRow(ByVal pChartStartXOffset As Integer, ByVal pChartStartYOffset As Integer)

        ' First change the Y location updating the delta if the text is not locked to a task row
        ' Added rev 3.6.1.(e)
        ' Lock text in place to the task it is attached to.
        If mTaskNote Or mBandNote Or mTaskNameNote Or mBandNameNote Then Exit Sub
        ' Not hit on task name or task note
        If mMoveToRow IsNot Nothing Then      ' If autosizing is true the location of the textbox on the row and offset does not change.
            ' Task, band and name notes have already returned and keep their anchors. Other notes
            ' take the row under the drop point, and the Y offset is recomputed so the box stays
            ' where it was dropped. For example, mTextRect.Y 250 with row center 230 and chart Y
            ' offset 10 gives 10.
            mStartRow = mMoveToRow
            mTextDeltaYLoc = CInt(mTextRect.Y - mStartRow.DisplayRowCenter - pChartStartYOffset)
        End If

        ' Change the X location updating the delta if not locked to a marker line
        If mMarkerLineNote Then Exit Sub

        ' Marker notes have already returned, so their day stays on the line's day. Free notes
        ' take the drop day, and mTextRect.X 410 over a day centered at 400 gives an X offset of
        ' 10.
        If mMoveToDay IsNot Nothing Then
            mStartDay = mMoveToDay
            mTextDeltaXLoc = CInt((mTextRect.X - mStartDay.XCenterDisplayPixels(pChartStartXOffset)))
        End If

    End Sub

#End Region

#Region " Selected Procedures "
    Public Property IsSelected() As Boolean        ' There should only be 1 instance of this property
        Get
            ' select by clicking on a note
            Return mSelected
        End Get
        Set(ByVal value As Boolean)
            ' select by clicking on a note
            mSelected = value
        End Set
    End Property

    Public Property Hide() As Boolean        ' There should only be 1 instance of this property
        Get
            Return mHide
        End Get
        Set(ByVal value As Boolean)
            mHide = value
        End Set
    End Property

    ''' <summary>
    ''' Reading this property changes state: it sets mSelected from the hit test, and through
    ''' Contains it also updates both handle flags.
    ''' </summary>
    Public ReadOnly Property Selected(ByVal pLoc As Point) As Boolean        ' There should only be 1 instance of this property
        Get
            ' select by clicking on a note
            If Contains(pLoc) Then
                mSelected = True
            Else
                mSelected = False
            End If
            Return mSelected
        End Get
    End Property
#End Region

    Public Property BorderLineColor() As Color
        Get
            Return mPropertiesTextBox.BorderLineColor
        End Get
        Set(ByVal value As Color)
            mPropertiesTextBox.BorderLineColor = value
        End Set
    End Property

    Public ReadOnly Property TextMinWidthPixels() As Single
        Get
            Return mPropertiesTextBox.TextMinWidthPixels
        End Get
    End Property

    Public ReadOnly Property NameOffsetXPixels() As Single
        Get
            Return mPropertiesTextBox.NameOffsetXPixels
        End Get
    End Property

    Public ReadOnly Property NameOffsetYPixels() As Single
        Get
            Return mPropertiesTextBox.NameOffsetYPixels
        End Get
    End Property


    ''' <summary>
    ''' Copies every field from another instance and resolves task, band, marker line, day and row
    ''' through mProject. mProject must therefore already point at the target project. The source's
    ''' legend color array, brush array and pen must not be Nothing, since they are cloned
    ''' unconditionally.
    ''' </summary>
    Private Sub SetPropertiesEqual(ByVal pPropertiesToCopy As cTextBox)
        ' copy all the propertes because the text note is changing from one project collection to another.
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ' Added rev  2.6    Inclusive, Rotuine To Copy a textbox Class
        With pPropertiesToCopy
            mID = .mID
            mGUID = .mGUID
            mNoteType = .NoteType
            mChartNote = .mChartNote
            mChartNoteRTF = .mChartNoteRTF
            mBandNote = .mBandNote
            mBandNameNote = .mBandNameNote      ' Added rev2.6
            mTaskNote = .mTaskNote
            mTaskNameNote = .mTaskNameNote      ' added rev2.6
            mMileStoneName = .mMileStoneName    ' Added rev2.6
            mMarkerLineNote = .mMarkerLineNote
            mResourceLegend = .mResourceLegend      ' Added rev2.6
            mResourceName = .mResourceName      ' Added rev2.6
            mClassLegend = .mClassLegend
            mTaskID = .mTaskID
            If mTaskID > 0 Then
                mTask = mProject.Tasks.Item(mTaskID)
            End If

            mBandID = .mBandID
            If mBandID > 0 Then mBand = mProject.Bands.Item(mBandID)
            mMarkerLineID = .mMarkerLineID
            If mMarkerLineID > 0 Then
                mMarkerLine = mProject.MarkerLines.Item(mMarkerLineID)
            End If
            mLegendWidthInches = .mLegendWidthInches
            mLegendHeightInches = .mLegendHeightInches
            mLegendItems = .mLegendItems
            ' Color is a value type, so this clone is a full copy. The brush array below is
            ' shallow, so its brushes are shared with the source.
            mLegendColors = CType(.mLegendColors.Clone, Color())
            mFirstLegendDraw = .mFirstLegendDraw
            mLegendBrushes = CType(.mLegendBrushes.Clone, SolidBrush())
            mLegendPen = CType(.mLegendPen.Clone, Pen)
            mStartDate = .mStartDate
            If IsDate(mStartDate) Then mStartDay = mProject.ProjSpan.Day(mStartDate)
            mStartRowID = .mStartRowID
            If mStartRowID > 0 Then
                mStartRow = mProject.ChartRows.Item(mStartRowID)
            End If
            mSize = .mSize
            mLocation = .mLocation
            mText = .mText
            mRtfText = .mRtfText
            mTextRect = .mTextRect
            mTextRectDrawn = .mTextRectDrawn
            mHiddenRect = .mHiddenRect
            mXChartOffsetInitial = .mXChartOffsetInitial
            mYChartOffsetInitial = .mYChartOffsetInitial
            mDayWidthPixelsInitial = .mDayWidthPixelsInitial
            mRowHeightPixelsInitial = .mRowHeightPixelsInitial
            mTextBoxHeightInches = .mTextBoxHeightInches
            mTextBoxWidthInches = .mTextBoxWidthInches
            mMoveRect = .mMoveRect
            mMoveCorner = .mMoveCorner
            mExpandRect = .mExpandRect
            mTextDeltaXLoc = .mTextDeltaXLoc
            mTextDeltaYLoc = .mTextDeltaYLoc
            mSelected = .mSelected
            mHide = .mHide
            mMoveHandleSelected = .mMoveHandleSelected
            mMoving = .mMoving
            mMoveToDate = .mMoveToDate
            If IsDate(mMoveToDate) Then mMoveToDay = mProject.ProjSpan.Day(mMoveToDate)
            mMoveToRowID = .mMoveToRowID
            If mMoveToRowID > 0 Then
                mMoveToRow = mProject.ChartRows.Item(mMoveToRowID)
            End If
            mExpandHandleSelected = .mExpandHandleSelected
            mDrawn = .mDrawn
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' Added Rev 4.2
            ' Change ownership to new user for this task
            If Not .mOwner Is Nothing Then
                ' Set the owner of the copy to a valid instance of the user in the new project
                mOwner = mProject.UsersForProject.Item(.mOwner.globalID)
                ' The owner is matched by globalID among the target project's users. An unknown
                ' user is cloned into UsersForProject, so the note never refers to a user instance
                ' from another project.
                If mOwner Is Nothing Then
                    ' Save this user in the project
                    mOwner = .mOwner.Clone
                    mProject.UsersForProject.Add(mOwner)
                End If
            End If
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            ' mPropertiesTextBox copied to the instance below
            mPropertiesTextBox.SetPropertiesEqual(.mPropertiesTextBox)
            ' Fonts are cloned so that later font changes on this note leave the source's font
            ' alone.
            TextFont = CType(.TextFont.Clone, Font)
            ForeColor = .ForeColor
            BackColor = .BackColor
            AutoSize = .AutoSize
            AutoScale = .AutoScale
            Fixed = .Fixed
            NameOffsetXInches = .NameOffsetXInches
            NameOffsetYInches = .NameOffsetYInches
            TextMinWidthInches = .TextMinWidthInches
            AllCaps = .AllCaps
            BackColorTransparency = .BackColorTransparency
            DisplayBorderLine = .DisplayBorderLine
            BorderLineStyle = .BorderLineStyle.Clone
            HiddenColor = .HiddenColor
            HiddenFont = CType(.HiddenFont.Clone, Font)
            'Rev 2.6 End

        End With
    End Sub

    ''' <summary>
    ''' Overwrites the visual settings and mNoteType with those of a default set, cloning the font
    ''' objects.
    ''' </summary>
    Private Sub CopyDefaultNoteProperties(ByVal pPropertiesDefault As cPropertiesTextBox)
        ' copy all the default properties to the textBox properties.
        With pPropertiesDefault
            mNoteType = .NoteType
            TextFont = CType(.TextFont.Clone, Font)
            ForeColor = .ForeColor
            BackColor = .BackColor
            AutoSize = .AutoSize
            AutoScale = .AutoScale
            Fixed = .Fixed
            NameOffsetXInches = .NameOffsetXInches
            NameOffsetYInches = .NameOffsetYInches
            TextMinWidthInches = .TextMinWidthInches
            AllCaps = .AllCaps
            BackColorTransparency = .BackColorTransparency
            DisplayBorderLine = .DisplayBorderLine
            BorderLineStyle = .BorderLineStyle.Clone
            HiddenColor = .HiddenColor
            HiddenFont = CType(.HiddenFont.Clone, Font)
        End With
    End Sub

    Public Property TextFont() As Font
        Get
            Return mPropertiesTextBox.TextFont
        End Get
        Set(ByVal value As Font)
            mPropertiesTextBox.TextFont = value
        End Set
    End Property

    Public Property ForeColor() As Color
        ' Changed to access Label Area parameters 
        Get
            Return mPropertiesTextBox.ForeColor
        End Get
        Set(ByVal value As Color)
            mPropertiesTextBox.ForeColor = value
        End Set
    End Property

    Public Property BackColor() As Color
        ' Access shared properties
        Get
            Return mPropertiesTextBox.BackColor
        End Get
        Set(ByVal value As Color)
            mPropertiesTextBox.BackColor = value
        End Set
    End Property

    Public Property BackColorRGB() As Color
        Get
            Return mPropertiesTextBox.BackColorRGB
        End Get
        Set(ByVal Value As Color)
            mPropertiesTextBox.BackColorRGB = Value
        End Set
    End Property

    Public Property AutoSize() As Boolean
        Get
            Return mPropertiesTextBox.AutoSize
        End Get
        Set(ByVal Value As Boolean)
            mPropertiesTextBox.AutoSize = Value
        End Set
    End Property

    Public Property AutoScale() As Boolean
        Get
            Return mPropertiesTextBox.AutoScale
        End Get
        Set(ByVal Value As Boolean)
            mPropertiesTextBox.AutoScale = Value
        End Set
    End Property

    Public Property Fixed() As Boolean
        Get
            Return mPropertiesTextBox.Fixed
        End Get
        Set(ByVal value As Boolean)
            mPropertiesTextBox.Fixed = value
        End Set
    End Property

    Public Property NameOffsetYInches() As Single
        Get
            Return mPropertiesTextBox.NameOffsetYInches
        End Get
        Set(ByVal value As Single)
            mPropertiesTextBox.NameOffsetYInches = value
        End Set
    End Property

    Public Property NameOffsetXInches() As Single
        Get
            Return mPropertiesTextBox.NameOffsetXInches
        End Get
        Set(ByVal value As Single)
            mPropertiesTextBox.NameOffsetXInches = value
        End Set
    End Property

    Public Property TextMinWidthInches() As Single
        Get
            Return mPropertiesTextBox.TextMinWidthInches
        End Get
        Set(ByVal value As Single)
            mPropertiesTextBox.TextMinWidthInches = value
        End Set
    End Property

    Public Property AllCaps() As Boolean
        Get
            Return mPropertiesTextBox.AllCaps
        End Get
        Set(ByVal value As Boolean)
            mPropertiesTextBox.AllCaps = value
        End Set
    End Property

    Public Property BackColorTransparency() As Integer
        Get
            Return mPropertiesTextBox.BackColorTransparency
        End Get
        Set(ByVal value As Integer)
            mPropertiesTextBox.BackColorTransparency = value
        End Set
    End Property

    Public Property DisplayBorderLine() As Boolean
        Get
            Return mPropertiesTextBox.DisplayBorderLine
        End Get
        Set(ByVal value As Boolean)
            mPropertiesTextBox.DisplayBorderLine = value
        End Set
    End Property

    Public Property BorderLineStyle() As cLineStyle

        Get
            Return mPropertiesTextBox.BorderLineStyle
        End Get
        Set(ByVal value As cLineStyle)
            mPropertiesTextBox.BorderLineStyle = value
        End Set
    End Property

    Public Property HiddenColor() As Color
        Get
            Return mPropertiesTextBox.HiddenColor
        End Get
        Set(ByVal value As Color)
            mPropertiesTextBox.HiddenColor = value
        End Set
    End Property

    Public Property HiddenFont() As Font
        Get
            Return mPropertiesTextBox.HiddenFont
        End Get
        Set(ByVal value As Font)
            mPropertiesTextBox.HiddenFont = value
        End Set
    End Property

    Public Sub SetTextBoxProperties()        ' Insert at loadup in the routine getdefaultnoteproperties.  must be in the default properties must be copied to the note properties.
        ' The note members that represent "the note Properties. The rest are the properties for a project or the default properties.
        Select Case mNoteType
            ' When note textbox properties are set the default properties are always copied to the textbox.
            ' Then the members are updated from the loaded file so they match
            Case DalreliaGeneral.eNoteType.BandNote
                ' Each type takes its defaults from the object it is attached to, so mBand, mTask
                ' or mMarkerLine must be set for those types. Chart notes and legends read
                ' mProject instead.
                CopyDefaultNoteProperties(mBand.Properties.NotesDefaultBand)        ' First copy the default task properties to the task properties not contained in text note
            Case DalreliaGeneral.eNoteType.TaskNote
                CopyDefaultNoteProperties(mTask.Properties.NotesDefaultTask)        ' First copy the default task properties to the task properties not contained in text note
            Case DalreliaGeneral.eNoteType.TaskName
                CopyDefaultNoteProperties(mTask.Properties.TaskNameDefault)        ' First copy the default task properties to the task properties not contained in text note
            Case DalreliaGeneral.eNoteType.MileStoneName
                CopyDefaultNoteProperties(mTask.Properties.MileStoneNameDefault)        ' First copy the default task properties to the task properties not contained in text note
            Case DalreliaGeneral.eNoteType.BandName
                CopyDefaultNoteProperties(mBand.Properties.BandNameDefault)        ' First copy the default task properties to the task properties not contained in text note
            Case DalreliaGeneral.eNoteType.MarkerNote
                CopyDefaultNoteProperties(mMarkerLine.Properties.NotesDefaultMarkerLine)       ' First copy the default task properties to the task properties not contained in text note
                ' At this point : mTextRect.Y is still zero.  We need height and width to set the location ()
            Case DalreliaGeneral.eNoteType.ChartNote
                CopyDefaultNoteProperties(mProject.Properties.NotesDefaultChart)        ' First copy the default task properties to the task properties not contained in text note
            Case DalreliaGeneral.eNoteType.ChartNoteRTF
                CopyDefaultNoteProperties(mProject.Properties.NotesDefaultChartRTF)        ' First copy the default task properties to the task properties not contained in text note
            Case DalreliaGeneral.eNoteType.ClassLegend
                CopyDefaultNoteProperties(mProject.Properties.NotesDefaultChart)        ' First copy the default task properties to the task properties not contained in text note
                ' Re-initializing rewrites the legend text and colors from the current lists.
                InitializeClassLegend()
            Case DalreliaGeneral.eNoteType.ResourceLegend
                CopyDefaultNoteProperties(mProject.Properties.NotesDefaultChart)        ' First copy the default task properties to the task properties not contained in text note
                InitializeResourceLegend()
            Case DalreliaGeneral.eNoteType.ResourceName
                CopyDefaultNoteProperties(mTask.Properties.NotesDefaultResource)        ' First copy the default task properties to the task properties not contained in text note
        End Select
        ' Rebuilt after the copy so the pens and brushes match the new colors.
        ResetPensAndBrushes()

    End Sub

    Public Sub ResetPensAndBrushes()
        ' All textboxes have properties
        mPropertiesTextBox.ResetPensAndBrushes()
    End Sub

#Region " Mouse Event Procedures "

    Public Function IsOver(ByVal pLoc As Point) As Boolean
        ' All notes (red, yellow and green) that have their mselected property = True 
        ' Displays their selection edge handles when clicked by checking  if the cursor is IBeam when over them.

        If Contains(pLoc) Then Return True

        ' It is not over it!  Cannot set mselected from here
        Return False
    End Function                               '  Can only become selected by clicking on it

    ''' <summary>
    ''' Relies on Contains having set the handle flags during this same call. A hidden note always
    ''' yields the default cursor.
    ''' </summary>
    Public Function Over(ByVal pLoc As Point) As Cursor        ' Show handles if over the mselection edge handles
        If mHide Then Return Cursors.Default
        If Contains(pLoc) Then
            ' Contains sets the move and expand handle selected if they are being hit.
            If mMoveHandleSelected Then
                Return Cursors.SizeAll
            ElseIf mExpandHandleSelected Then
                Return Cursors.SizeNWSE
            Else
                Return Cursors.IBeam
            End If
        End If

        ' It is not over it!  Check cursor locations while idle
        Return Cursors.Default
    End Function                               '  Can only become selected by clicking on it

    Public Function IsOverHandle(ByVal pLoc As Point) As Boolean
        ' All notes (red, yellow and green) that have their mselected property = True 
        ' Displays their selection edge handles when clicked by checking  if the cursor is IBeam when over them.
        If mHide Then Return False
        If Contains(pLoc) Then
            ' Contains sets the move and expand handle selected if they are being hit.
            If mMoveHandleSelected Then
                Return True
            ElseIf mExpandHandleSelected Then
                Return True
            End If
        End If

        ' It is not over it!  Cannot set mselected from here
        Return False
    End Function                               '  Can only become selected by clicking on it


    ''' <summary>
    ''' The handle rectangles are tested directly, but only after Contains reports a hit. The resize
    ''' cursor is withheld for AutoSize notes.
    ''' </summary>
    Public Function OverHandle(ByVal pLoc As Point) As Cursor        ' Show handles if over the mselection edge handles
        If mHide Then Return Cursors.Default
        If Contains(pLoc) Then
            ' Contains sets the move and expand handle selected if they are being hit.
            If mMoveRect.Contains(pLoc) Then
                Return curMoveText
            ElseIf mExpandRect.Contains(pLoc) And Not mPropertiesTextBox.AutoSize Then     ' no expand OR move if autoresized.
                Return Cursors.SizeNWSE
            End If
        End If
        ' It is not over it!  Check cursor locations while idle
        Return Cursors.Default
    End Function

    ''' <summary>
    ''' The hidden square is hit-tested only when the note is hidden or the caller passes pHidden as
    ''' True.
    ''' </summary>
    Public Function OverHidden(ByVal ploc As Point, ByVal pHidden As Boolean) As Boolean
        ' Select the Hidden Square if it contains the point
        ' The Hidden Square is displayed at the upper left of the textbox, for overlapped textboxes only
        If mHide Or pHidden Then
            If mHiddenRect.Contains(ploc) Then
                Return True
            End If
            Return False                                ' No
        End If
        Return False                                    ' No
    End Function

#End Region


#Region " Handle Clicked Procedure Property Selection "
    ''' <summary>
    ''' Hit test with side effects. For a selected note the move handle is tested first and wins
    ''' over the expand handle, and the expand handle is ignored for AutoSize notes because their
    ''' size follows the text. A handle hit counts even when the handle lies outside mTextRect. An
    ''' unselected note tests only mTextRect and leaves the handle flags as they were.
    ''' </summary>
    Public Function Contains(ByVal pPt As Point) As Boolean
        ' Selected is false when locating selections with the mouse
        ' Makes the text box visible if it is in any way hidden.
        If mSelected Then
            ' Notes if selected display their handles (2 squares to the left and right bottom corners). 
            If mMoveRect.Contains(pPt) Then        ' Moving from Selected square in the mouse down event if dragging square and not over the textbox or another object.
                mMoveHandleSelected = True
                mExpandHandleSelected = False
                Return True                 '  return that its selcted
            Else
                mMoveHandleSelected = False
                If AutoSize Then            ' The textRect follows the text if AutoSize is true the box expands to the length fo the text alone.
                    mExpandHandleSelected = False
                ElseIf mExpandRect.Contains(pPt) Then
                    mExpandHandleSelected = True    ' Set by this call to contains
                    Return True                 '  return that its selcted
                Else
                    mExpandHandleSelected = False
                End If
            End If
        End If
        ' Exit Function returns False, the Boolean default, so a note with an empty rectangle is
        ' hit only through a handle. A point outside mTextRect likewise falls through to False.
        If mTextRect.IsEmpty Then Exit Function
        If mTextRect.Contains(pPt) Then Return True             ' Selected rectangle only contains the selection cursor immediately under the selection cursor.

    End Function

#End Region

End Class
