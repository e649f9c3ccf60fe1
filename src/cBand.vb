Imports System.Xml.Serialization
Imports System.Linq
Imports System.Runtime.Serialization
''' <summary>
''' A band groups activities and sub bands on the chart. It owns its task and sub band collections,
''' its notes and its resource assignments. It keeps its span wide enough for every task below it,
''' and it rolls planned, earned and actual values up from its tasks and sub bands. A start of
''' Date.MaxValue and an end of Date.MinValue mean no span yet, so the first real date compared
''' against them always wins.
''' </summary>
<Serializable()> Public Class cBand

    Implements IComparable

    Private mID As Long
    Private mGUID As System.Guid
    Private mMspUniqueID As Long
    'MSP Prj and XML Unique ID translates to ID
    Private mClonedFromID As Long
    Private mName As String
    Private mLevel As Integer
    Private mLevelWBS As String = ""
    ''' <summary>
    ''' Not serialized. OnDeserializing sets it to the current project, and the load routines assign
    ''' it again.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject
    <NonSerialized()> Private mProjSpan As cProjectSpan
    Private mProperties As cProperties
    Private mPropertiesID As Long
    Private mUseCustomColors As Boolean = False
    Private mBandSummaryCustomColor As System.Drawing.Color
    Private mBandSummaryCustomTransparency As Integer
    Private mBandSummaryBarCustomLineStyle As cLineStyle
    Private mBandSummaryEndCustomColor As System.Drawing.Color
    Private mBandSummaryEndCustomTransparency As Integer
    Private mBandSummaryBarEndCustomLineStyle As cLineStyle
    Private mBandSummaryBarEndHeightCustomInches As Single
    Private mBandSummaryBarEndHeightCustomPixels As Single
    Private mBandSummaryBarEndHeightCustomHalfPixels As Single

    'Tasks
    Private mTasks As colTasks
    Private mTaskNumbers() As Long

    ''' <summary>
    ''' Holds the live task collection while serialization runs, so that only mTaskNumbers is
    ''' written.
    ''' </summary>
    <NonSerialized()> Private tTasks As colTasks
    'Copying and Pasting
    <NonSerialized()> Private mClonedTasks As colTasks
    <NonSerialized()> Private mClonedLinks As colRelationships

    Private mDrawn As Boolean 'whether band has been drawn in this chart refresh
    'Text Display
    Private mBandNote As cTextBox
    Private mBandNotes As colTextBoxes
    'Band Bars
    Private mBandBar As System.Drawing.Rectangle
    Private mBandName As cTextBox
    Private mDalreliaGroupToLevel As Integer

    Private mTotalRows As Integer

    Private mFirstRowID As Integer
    Private mLastRowID As Integer

    'enable outline values
    Private mBandOutlineNumber As String
    Private mBandRowYOffset As Integer ' used in cacsading action.
    Private mBandSpanTask As cTask 'reference to band span task
    Private mLinkLinesDisplayed As Boolean
    'SubBand Collection and Properties
    Private mSubBands As colBands
    Private mSubBandNumbers() As Long
    ''' <summary>
    ''' Plays the same role as tTasks for the sub band collection; mSubBandNumbers carries the IDs.
    ''' </summary>
    <NonSerialized()> Private tSubBands As colBands
    Private mParentBand As cBand
    Private mParentBandID As Long


    Private mMaxOutlineLevel As Integer
    Private mPageOffset As Integer
    Private mBandYLocTop As Integer 'Total Task Rows for Band
    Private mIsVisible As Boolean

    Private mOutline As New cOutline

    'Band ChartRow and Properties
    Private mChartRow As cChartRow
    Private mChartRowID As Long

    Private mBandNodeKeepExpandedOnHeightChange As Boolean

    'Band Bar Print Area
    Private mPrintBandRowNumber As Integer
    Private mPrintPageNumberStart As Integer
    Private mPrintPageNumberFinish As Integer
    Private mProjectAllRowNumberStart As Integer
    Private mProjectAllRowNumberFinish As Integer
    Private mPrintProjectRowNumberStart As Integer
    Private mPrintProjectRowNumberFinish As Integer
    Private mIsExpandedForPrint As Boolean
    Private mIsExpanded As Boolean = True
    Private mHideActivities As Boolean = False
    Private mSelected As Boolean
    Private mSearchSelected As Boolean
    Private mFrozen As Boolean
    Private mUserRestricted As Boolean
    Private mBandLineColor As System.Drawing.Color
    Private mSpanStart As Date = Date.MaxValue
    Private mSpanStartDay As cCalendarDay
    Private mSpanEnd As Date = Date.MinValue
    Private mSpanEndDay As cCalendarDay
    Private mSpanChangeFreeze As Boolean

    'Band User Settings
    Private mUsersOfBand As New colUsersOfBand
    Private mCheckedOut As Boolean
    Private mCheckedOutUser As cUserForProject

    Private mModifiedByUser As Boolean
    Public mCopiedToDifferentProject As Boolean

    Private mDirectTasks As Integer = 0
    Private mSubBandTasks As Integer = 0
    Private mTrendDataDates As New ArrayList
    Private mTrendCompleteDates As New ArrayList
    Private mTrendData As Boolean = False
    Private mAccrualDay As cCalendarDay
    Private mAccrualDays As colDays
    Private mAccountingCosts As New colAccountingCosts
    Private mAccountingCost As cAccountingCost
    Private mAccrualMethod As eAccrualMethod
    Private mAccountingMethod As eAccountingMethod
    Private mBandWorkType As eWorkType

    Private mBandWorkAmount As Single
    Private mBandWorkUnits As eFixedWorkAmountUnits


    Private mPlannedBandValue As Single
    Private mEarnedBandValue As Single
    Private mActualBandCost As Single

    Private mPlannedTasksValue As Single
    Private mEarnedTasksValue As Single
    Private mActualTasksCost As Single

    Private mPlannedBandResourceValue As Single
    Private mEarnedBandResourceValue As Single
    Private mActualBandResourceCost As Single
    Private mPlannedTasksResourceValue As Single
    Private mEarnedTasksResourceValue As Single
    Private mActualTasksResourceCost As Single

    Private mPlannedSubBandsValue As Single
    Private mEarnedSubBandsValue As Single
    Private mActualSubBandsCost As Single

    ' all bands
    Private mPlannedBandTotalValue As Single
    Private mEarnedBandTotalValue As Single
    Private mActualBandTotalCost As Single
    Private mPlannedTaskTotalValue As Single
    Private mEarnedTaskTotalValue As Single
    Private mActualTaskTotalCost As Single

    Private mPlannedBandTotalResourceValue As Single
    Private mEarnedBandTotalResourceValue As Single
    Private mActualBandTotalResourceCost As Single
    Private mPlannedTaskTotalResourceValue As Single
    Private mEarnedTaskTotalResourceValue As Single
    Private mActualTaskTotalResourceCost As Single

    Private mPlannedTotalValue As Single
    Private mEarnedTotalValue As Single
    Private mActualTotalCost As Single

    Private mPlannedValues As New colPlannedValues
    Private mActualCosts As New colActualCosts
    Private mAccountNumber As String

    Private mResourceAssignments As colResourceAssignments


    Private mResourceNumbers() As Long
    Private mResourceNumbersAssigned() As Long
    Private mResourceAssignedQuantities() As Single
    Private mResourceAssignedAccounts() As String

    Private bActivitiesHaveAssignedValues As Boolean = False

    Private mProgress As DurationProgress
    Private mWbsName As String
    Private mWbsId As Long
    Private mWbsParentWbsId As Long
    Private mWbsObsId As Long
    Private mWbsGUID As Guid
    Private mWbsSequenceNumber As Integer

    Private mTreeViewLevel As String
    'Provides ability to find in tree - not stored in XML file.

    <System.Runtime.Serialization.OnSerializing()> _
    Private Sub OnSerializing(ByVal context As StreamingContext) 'Called before Serializing
        ' Before serializing, the task and sub band collections are parked in the non-serialized
        ' tTasks and tSubBands, and the serialized fields are set to Nothing. Only the ID arrays
        ' are written. ResetCollectionsAfterDeserialization or ResetCollectionsAfterLoad later
        ' turns those IDs back into objects.
        Dim cTaskCount As Integer = 0
        Dim cSubBandCount As Integer = 0

        If Not mSubBands Is Nothing Then
            cSubBandCount = mSubBands.Count
            ' The ID list is taken from the live collection now, so it matches what the band holds
            ' at this moment.
            mSubBandNumbers = mSubBands.BandNumbers
            tSubBands = mSubBands
            mSubBands = Nothing
        Else
            ' Both fields are cleared so that an ID list left from an earlier pass is never
            ' written for a band without sub bands.
            mSubBandNumbers = Nothing
            tSubBands = Nothing
        End If
        If Not mTasks Is Nothing Then
            cTaskCount = mTasks.Count
            mTaskNumbers = mTasks.TaskNumbers
            tTasks = mTasks
            mTasks = Nothing
        Else
            mTaskNumbers = Nothing
            tTasks = Nothing
        End If

        If DebugLevel1 > 3 Then

            LogMessage(LogFileName, "....>Serializing Band:" & mID.ToString & "-" & mName & " Tasks:" & cTaskCount.ToString & " SubBands:" & cSubBandCount.ToString)

        End If

    End Sub

    ''' <summary>
    ''' Puts the collections back after serialization. A band that had none gets a new empty
    ''' collection tied to MainModule.CasProj, so mTasks and mSubBands are never Nothing afterwards.
    ''' </summary>
    <System.Runtime.Serialization.OnSerialized()> _
    Private Sub OnSerialized(ByVal context As StreamingContext) 'Called after Serializing
        Dim cTaskCount As Integer = 0
        Dim cSubBandCount As Integer = 0

        ' tTasks is cleared after the hand-back so a later pass cannot restore a stale collection.
        mTasks = tTasks
        tTasks = Nothing
        If Not mTasks Is Nothing Then
            cTaskCount = mTasks.Count
        Else
            mTasks = New colTasks(MainModule.CasProj)
        End If

        mSubBands = tSubBands
        tSubBands = Nothing
        If Not mSubBands Is Nothing Then
            cSubBandCount = mSubBands.Count
        Else
            mSubBands = New colBands(MainModule.CasProj, MainModule.CasProj.Properties)
        End If

        If DebugLevel1 > 3 Then

            LogMessage(LogFileName, "....>Serialized Band:" & mID.ToString & "-" & mName)

        End If
    End Sub

    ''' <summary>
    ''' mProject is not serialized, so it is set to the current project before any field is read.
    ''' Later hooks and load routines rely on it.
    ''' </summary>
    <OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As StreamingContext)
        'Called before Deserializing

        mProject = MainModule.CasProj
        If DebugLevel1 > 3 Then

            LogMessage(LogFileName, "....>OnDeserializing Band")


        End If


    End Sub

    ''' <summary>
    ''' Runs after the fields are read but before the ID lists are turned back into objects. Every
    ''' band starts unselected. A note stored in the single-note field is moved into the note
    ''' collection, so only mBandNotes has to be handled afterwards.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)

        'Called after Deserializing XML file - Will be different if reading Online or from Supporting file.
        ' NOT CALLED FROM XML FIle on subBands

        mSelected = False 'always start with no band selected.

        'Create new note collection if needed
        If mBandNotes Is Nothing Then

            mBandNotes = New colTextBoxes(MainModule.CasProj)

        End If

        'see if old stored band note exists and if so move to new collection

        If Not mBandNote Is Nothing Then

            ' mBandNote is cleared after the move, so the note is never held in both places.
            mBandNotes.Add(mBandNote)
            mBandNote = Nothing

        End If


        If mGUID.ToString = System.Guid.Empty.ToString Then
            mGUID = System.Guid.NewGuid
        End If

        If DebugLevel1 > 3 Then

            Dim iRowID As Integer = 0
            Dim iSubBandCount As Integer = 0
            Dim iTaskCount As Integer = 0

            If Not mChartRow Is Nothing Then
                iRowID = mChartRow.ID
            End If

            If Not mSubBands Is Nothing Then iSubBandCount = mSubBands.Count
            If Not mTasks Is Nothing Then iTaskCount = mTasks.Count

            LogMessage(LogFileName, "....>OnDeserialized Band:" & mID.ToString & " Row:" & iRowID.ToString & " SubBands:" & iSubBandCount.ToString & " Tasks:" & iTaskCount.ToString)

        End If


    End Sub

    ''' <summary>
    ''' Sorts by the stored name with String.Compare, which is culture-sensitive and case-sensitive;
    ''' the displayed name text is not used. pObj must be a cBand.
    ''' </summary>
    Public Function CompareTo(ByVal pObj As Object) As Integer Implements IComparable.CompareTo

        Dim pBand As cBand = pObj
        Return String.Compare(mName, pBand.mName)


    End Function

    ''' <summary>
    ''' Writes the band as one binary record. The first byte is a format version (6), and every
    ''' field after it must be read back in exactly this order. New fields go at the end, before the
    ''' closing marker, and the version written and the version read are raised together. Returns
    ''' False when a sub-collection refuses to save or an exception occurs; what was already written
    ''' stays in the stream.
    ''' </summary>
    Public Function Save(ByVal pBF As System.IO.BinaryWriter) As Boolean
        Try

            With pBF
                ' Write Version Number

                pBF.Write(CByte(eRecordType.recBand))

                ' increment .Write Version Number before Writing New Data
                ' increment .Read Version Number before Reading New Data


                pBF.Write(mID)
                pBF.Write(mClonedFromID)
                SaveString(pBF, mName)
                pBF.Write(mGUID.ToByteArray)

                pBF.Write(mLevel)
                If Not mProperties Is Nothing Then
                    pBF.Write(mProperties.ID)
                Else
                    pBF.Write(CLng(0))
                End If


                'now save tasks
                If Not mTasks Is Nothing Then
                    ' The ID list is refreshed from the live collection so the saved IDs are the
                    ' tasks the band holds now, not those from the last serialization.
                    mTaskNumbers = mTasks.TaskNumbers
                    SaveLongArray(pBF, mTaskNumbers)
                Else
                    ' A zero count takes the place of the array, so the reader gets an empty list.
                    pBF.Write(0) 'no tasks
                End If

                'now save note collection
                mBandNotes.Save(pBF)

                SaveRectangle(pBF, mBandBar)
                mBandName.Save(pBF)

                pBF.Write(mDalreliaGroupToLevel)

                pBF.Write(mTotalRows)
                SaveString(pBF, mBandOutlineNumber)
                pBF.Write(mBandRowYOffset)
                pBF.Write(mLinkLinesDisplayed)

                'Save Sub Bands (will only include Links,  Bands and Text but not Tasks  
                If Not mSubBands Is Nothing Then
                    mSubBandNumbers = mSubBands.BandNumbers
                    SaveLongArray(pBF, mSubBandNumbers)
                Else
                    pBF.Write(0) 'no Sub Bands
                End If

                ' The parent is stored by ID, and the loaders look it up again from mParentBandID.
                ' A root band writes 0, which the loaders treat as no parent.
                If Not mParentBand Is Nothing Then
                    mParentBandID = mParentBand.ID
                Else
                    mParentBandID = 0
                End If

                pBF.Write(mParentBandID)
                pBF.Write(mMaxOutlineLevel)
                pBF.Write(mPageOffset)

                pBF.Write(mBandYLocTop)
                pBF.Write(mIsVisible)

                ' The row is stored by ID for the same reason. 0 means no row, and the loaders
                ' then fall back to the first chart row.
                If Not mChartRow Is Nothing Then
                    mChartRowID = mChartRow.ID
                Else
                    mChartRowID = 0
                End If

                pBF.Write(mChartRowID)
                pBF.Write(mBandNodeKeepExpandedOnHeightChange)
                pBF.Write(mPrintBandRowNumber)
                pBF.Write(mPrintPageNumberStart)
                pBF.Write(mPrintPageNumberFinish)
                pBF.Write(mProjectAllRowNumberStart)
                pBF.Write(mProjectAllRowNumberFinish)
                pBF.Write(mPrintProjectRowNumberStart)
                pBF.Write(mPrintProjectRowNumberFinish)
                pBF.Write(mIsExpandedForPrint)
                pBF.Write(mIsExpanded)
                pBF.Write(mSelected)

                pBF.Write(mFrozen)
                pBF.Write(mBandLineColor.ToArgb)

                pBF.Write(mUseCustomColors)
                pBF.Write(mBandSummaryCustomColor.ToArgb)
                pBF.Write(mBandSummaryCustomTransparency)
                pBF.Write(mBandSummaryEndCustomColor.ToArgb)
                pBF.Write(mBandSummaryEndCustomTransparency)
                SaveLineStyle(pBF, mBandSummaryBarCustomLineStyle)
                SaveLineStyle(pBF, mBandSummaryBarEndCustomLineStyle)
                pBF.Write(mBandSummaryBarEndHeightCustomInches)
                ' ToBinary keeps the DateTime kind with the ticks. An empty span is written as the
                ' MaxValue start and MinValue end sentinels.
                pBF.Write(mSpanStart.ToBinary)
                pBF.Write(mSpanEnd.ToBinary)
                pBF.Write(mSpanChangeFreeze)
                SaveString(pBF, mMspUniqueID)
                ' A band with no user list writes nothing here. A user list that fails to save
                ' stops the whole record with False.
                If Not mUsersOfBand Is Nothing Then
                    If mUsersOfBand.Save(pBF) = False Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Band - Invalid mUsersOfBand Record")
                        Return False
                    End If
                End If
                pBF.Write(mCheckedOut)

                pBF.Write(mBandWorkType)
                pBF.Write(mBandWorkAmount)
                pBF.Write(mBandWorkUnits)
                pBF.Write(mPlannedBandValue)
                pBF.Write(mEarnedBandValue)
                pBF.Write(mActualBandCost)
                pBF.Write(mActualBandResourceCost)
                ' A missing actual cost or planned value list writes a zero count in its place, so
                ' the record keeps the same layout.
                If Not mActualCosts Is Nothing Then
                    If mActualCosts.Save(pBF) = False Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Band - Invalid Actual Costs Records")
                        Return False
                    End If
                Else
                    pBF.Write(0)
                End If
                If Not mPlannedValues Is Nothing Then
                    If mPlannedValues.Save(pBF) = False Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Band - Invalid Planned Values Records")
                        Return False
                    End If
                Else
                    pBF.Write(0)
                End If
                SaveString(pBF, mAccountNumber)

                'New Items 3.4.076A
                ' increment .Write Version Number before Writing New Data

                pBF.Write(CInt(mAccrualMethod))
                ' Accrual and accounting methods are written as the Int32 values of their enums,
                ' so renumbering either enum changes how saved files read.
                pBF.Write(CInt(mAccountingMethod))

                pBF.Write(mWbsId)
                SaveString(pBF, mWbsName)
                pBF.Write(mWbsParentWbsId)
                pBF.Write(mWbsObsId)
                pBF.Write(mWbsGUID.ToByteArray)
                pBF.Write(mWbsSequenceNumber)

                ' Trend data is the last payload of the record; the constant 1005 written after it
                ' closes the record.
                pBF.Write(mTrendData)
                SaveDateArrayList(pBF, mTrendDataDates)
                SaveDateArrayList(pBF, mTrendCompleteDates)

                ' increment .Write Version Number before Writing New Data
                pBF.Write(CInt(eEndRecordType.recBand))

            End With

            Return True

        Catch ex As Exception

            ' The error is shown to the user here, so callers only need the Boolean result.
            MsgBox("Error Saving Band:" & mID.ToString & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Reads one band record written by Save, field by field in the same order. Tasks, sub bands,
    ''' the parent, the chart row and the properties are kept as IDs (and the span as dates) until
    ''' ResetCollectionsAfterLoad. The closing 1005 is read for files from build 126 on. Returns
    ''' False on a wrong leading byte, a failed sub-record, a wrong closing value or any read error.
    ''' </summary>
    Public Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As System.IO.BinaryReader) As Boolean
        Dim lByte As Byte
        Dim lText As String
        Try

            With pBF
                mProject = pProject

                lByte = .ReadByte
                If lByte <> eRecordType.recBand Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Band - Invalid Record")
                    Return False
                End If

                mID = .ReadInt64
                mClonedFromID = .ReadInt64
                mName = LoadString(pBF)
                mGUID = New Guid(.ReadBytes(16))

                mLevel = .ReadInt32
                mPropertiesID = .ReadInt64

                'tasks are found again by their IDs
                mTaskNumbers = LoadLongArray(pBF)

                mBandNotes = New colTextBoxes(pProject)
                If Not mBandNotes.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Band - Invalid Band Notes Record")
                    Return False
                End If

                mBandBar = LoadRectangle(pBF)
                mBandName = New cTextBox(pProject)
                If Not mBandName.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Band - Invalid Band Name Record")
                    Return False
                End If

                mDalreliaGroupToLevel = .ReadInt32

                mTotalRows = .ReadInt32
                mBandOutlineNumber = LoadString(pBF)
                mBandRowYOffset = .ReadInt32
                mLinkLinesDisplayed = .ReadBoolean

                mSubBandNumbers = LoadLongArray(pBF)

                mParentBandID = .ReadInt64
                mMaxOutlineLevel = .ReadInt32
                mPageOffset = .ReadInt32

                mBandYLocTop = .ReadInt32
                mIsVisible = .ReadBoolean

                mChartRowID = .ReadInt64
                mBandNodeKeepExpandedOnHeightChange = .ReadBoolean
                mPrintBandRowNumber = .ReadInt32
                mPrintPageNumberStart = .ReadInt32
                mPrintPageNumberFinish = .ReadInt32
                mProjectAllRowNumberStart = .ReadInt32
                mProjectAllRowNumberFinish = .ReadInt32
                mPrintProjectRowNumberStart = .ReadInt32
                mPrintProjectRowNumberFinish = .ReadInt32
                mIsExpandedForPrint = .ReadBoolean
                mIsExpanded = .ReadBoolean
                mSelected = .ReadBoolean

                mFrozen = .ReadBoolean
                mBandLineColor = LoadColor(pBF)

                mUseCustomColors = .ReadBoolean
                mBandSummaryCustomColor = LoadColor(pBF)
                mBandSummaryCustomTransparency = .ReadInt32
                mBandSummaryEndCustomColor = LoadColor(pBF)
                mBandSummaryEndCustomTransparency = .ReadInt32
                mBandSummaryBarCustomLineStyle = LoadLineStyle(pProject, pBF)
                mBandSummaryBarEndCustomLineStyle = LoadLineStyle(pProject, pBF)
                mBandSummaryBarEndHeightCustomInches = .ReadSingle
                mSpanStart = LoadDate(pBF)
                mSpanEnd = LoadDate(pBF)
                mSpanChangeFreeze = .ReadBoolean
                ' The MSP unique ID is a number written as text.
                lText = LoadString(pBF)
                If IsNumeric(lText) Then mMspUniqueID = CLng(lText) Else mMspUniqueID = 0

                mUsersOfBand = New colUsersOfBand
                If Not mUsersOfBand.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Band - Invalid mUsersOfBand Record")
                    Return False
                End If
                mCheckedOut = .ReadBoolean

                mBandWorkType = .ReadInt32
                mBandWorkAmount = .ReadSingle
                mBandWorkUnits = .ReadInt32
                mPlannedBandValue = .ReadSingle
                mEarnedBandValue = .ReadSingle
                mActualBandCost = .ReadSingle
                mActualBandResourceCost = .ReadSingle
                mActualCosts = New colActualCosts
                If Not mActualCosts.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Band - Invalid Actual Costs Records")
                    Return False
                End If
                mPlannedValues = New colPlannedValues
                If Not mPlannedValues.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Band - Invalid Planned Values Records")
                    Return False
                End If
                mAccountNumber = LoadString(pBF)

                mAccrualMethod = .ReadInt32
                mAccountingMethod = .ReadInt32

                mWbsId = .ReadInt64
                mWbsName = LoadString(pBF)
                mWbsParentWbsId = .ReadInt64
                mWbsObsId = .ReadInt64
                mWbsGUID = New Guid(.ReadBytes(16))
                mWbsSequenceNumber = .ReadInt32

                mTrendData = .ReadBoolean
                ' An empty list is read back as Nothing; the band keeps an empty list instead.
                mTrendDataDates = LoadDateArrayList(pBF)
                If mTrendDataDates Is Nothing Then mTrendDataDates = New ArrayList
                mTrendCompleteDates = LoadDateArrayList(pBF)
                If mTrendCompleteDates Is Nothing Then mTrendCompleteDates = New ArrayList

                If pProject.sLoadFileVersion.Build >= 126 Then
                    If .ReadInt32 <> eEndRecordType.recBand Then
                        MsgBox("Error Reading Band Record")
                        Return False
                    End If
                End If

            End With

            Return True

        Catch ex As Exception

            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cBand - " & ex.Message)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Records one trend point: the data date and the band's current span end. Completed bands
    ''' record nothing. The two lists stay aligned by index, so they must only change together.
    ''' </summary>
    Public Sub TrendDataSave(ByVal pDataDate As Date)

        If IsDate(pDataDate) = False Then Exit Sub

        If IsCompleted() Then Exit Sub

        mTrendDataDates.Add(pDataDate)
        mTrendCompleteDates.Add(mSpanEnd)

    End Sub

    ''' <summary>
    ''' Clears both lists together so they stay aligned.
    ''' </summary>
    Public Sub TrendDataClear()

        mTrendDataDates.Clear()
        mTrendCompleteDates.Clear()


    End Sub

    Public Property TrendData() As Boolean
        Get

            Return mTrendData

        End Get
        Set(ByVal Value As Boolean)

            mTrendData = Value

        End Set
    End Property

    Public Property TrendDataDates() As ArrayList
        Get

            Return mTrendDataDates

        End Get
        Set(ByVal Value As ArrayList)

            mTrendDataDates = Value

        End Set
    End Property

    Public Property TrendCompleteDates() As ArrayList
        Get

            Return mTrendCompleteDates

        End Get
        Set(ByVal Value As ArrayList)

            mTrendCompleteDates = Value

        End Set
    End Property


    ''' <summary>
    ''' Pushes predecessor integrity through this band's tasks and sub bands. When the project
    ''' requires check-out, nothing moves unless this band is checked out.
    ''' </summary>
    Public Sub ForcePredecessorIntegrity(ByVal pProject As cDalreliaProject)

        Dim bRequireCheckOutCheckin As Boolean = pProject.sProjectRequireCheckoutCheckin
        Dim bNoPredecessorMove As Boolean = pProject.PropertiesChart.ChartAllowStartedTasksToBeMoved()

        If bRequireCheckOutCheckin = False Or CheckedOut = True Then

            mTasks.ForcePredecessorIntegrity(pProject)
            If mSubBands.Count > 0 Then mSubBands.ForcePredecessorIntegrity(pProject)

        End If


    End Sub

    Public Property TreeViewLevel() As String
        Get

            Return mTreeViewLevel

        End Get
        Set(ByVal Value As String)

            mTreeViewLevel = Value

        End Set
    End Property

    ''' <summary>
    ''' Same rule as ForcePredecessorIntegrity, applied to successors.
    ''' </summary>
    Public Sub ForceSuccessorIntegrity(ByVal pProject As cDalreliaProject)
        'for all tasks in band move predecessors back

        'if project requires Checkout/CheckIn and band is not checked out - do not allow move.
        Dim bRequireCheckOutCheckin As Boolean = pProject.sProjectRequireCheckoutCheckin
        Dim bNoPredecessorMove As Boolean = pProject.PropertiesChart.ChartAllowStartedTasksToBeMoved()

        If bRequireCheckOutCheckin = False Or CheckedOut = True Then

            mTasks.ForceSuccessorIntegrity(pProject)
            If mSubBands.Count > 0 Then mSubBands.ForceSuccessorIntegrity(pProject)

        End If


    End Sub

    ''' <summary>
    ''' Removes pTask from this band and keeps the counters current: the direct count is read again,
    ''' and every ancestor's sub band count drops by one.
    ''' </summary>
    Public Sub TaskRemove(ByVal pTask As cTask, Optional ByVal pResetBandSpan As Boolean = False)


        mTasks.Remove(pTask, False)
        mDirectTasks = mTasks.Count
        ' Each ancestor decrements in turn through the recursion in RemoveSubBandTask.
        If Not mParentBand Is Nothing Then
            mParentBand.RemoveSubBandTask()
        End If
        If pResetBandSpan Then ResetSpanFromRootBand()

    End Sub

    ''' <summary>
    ''' Adds one sub band task to this band and to every ancestor.
    ''' </summary>
    Public Sub AddSubBandTask()

        mSubBandTasks += 1
        If Not mParentBand Is Nothing Then mParentBand.AddSubBandTask()

    End Sub

    Public Sub RemoveSubBandTask()
        mSubBandTasks -= 1
        If Not mParentBand Is Nothing Then mParentBand.RemoveSubBandTask()


    End Sub

    ''' <summary>
    ''' Rebuilds both counters from the collections instead of the running updates, and returns
    ''' their sum.
    ''' </summary>
    Public Function UpdateTaskCounts() As Integer

        Dim iTasks As Integer

        'After an Sorting the Tasks By Start or Finish Date

        mDirectTasks = mTasks.Count
        'reset subBandCount to 0 then readd
        mSubBandTasks = mSubBands.UpdateTaskCounts

        iTasks = mDirectTasks + mSubBandTasks

        Return iTasks

    End Function

    ''' <summary>
    ''' Mirror of TaskRemove: the direct count is read again, and every ancestor gains one sub band
    ''' task.
    ''' </summary>
    Public Sub TaskAdd(ByVal pTask As cTask, Optional ByVal pResetBandSpan As Boolean = False)

        mTasks.Add(pTask, False)
        mDirectTasks = mTasks.Count
        If Not mParentBand Is Nothing Then
            mParentBand.AddSubBandTask()
        End If
        If pResetBandSpan Then ResetSpanFromRootBand()

    End Sub

    ''' <summary>
    ''' Adds the sub band's whole task count to this band only; ancestors are not updated here.
    ''' </summary>
    Public Sub SubBandAdd(ByVal pBand As cBand)

        mSubBands.Add(pBand)
        mSubBandTasks += pBand.DirectAndSubBandTasks

    End Sub

    Public Sub SubBandRemove(ByVal pBand As cBand)

        mSubBands.Remove(pBand)
        mSubBandTasks -= pBand.DirectAndSubBandTasks

    End Sub


    Public Property ModifiedByUser() As Boolean
        Get

            Return mModifiedByUser

        End Get
        Set(ByVal Value As Boolean)

            mModifiedByUser = Value

        End Set
    End Property

    Public ReadOnly Property DirectTasks() As Integer
        Get

            Return mDirectTasks

        End Get
    End Property

    Public ReadOnly Property SubBandTasks() As Integer
        Get

            Return mSubBandTasks

        End Get
    End Property

    ''' <summary>
    ''' Cached sum of the running counters; TotalTasks counts the collections directly.
    ''' </summary>
    Public ReadOnly Property DirectAndSubBandTasks() As Integer
        Get

            Return mDirectTasks + mSubBandTasks

        End Get
    End Property

    ''' <summary>
    ''' Role the current user has for this band. Without restricted editing, everyone gets EditAll.
    ''' With it, no current user or no listed users gives ViewOnly, and a checked-out band gives the
    ''' role of the user who has it checked out.
    ''' </summary>
    Public Function EditingUserRole() As eUserRoles

        If mProject.sProjectRestrictEditing = True Then

            If sDalreliaUser Is Nothing Then

                EditingUserRole = eUserRoles.ViewOnly


            ElseIf mUsersOfBand.Count < 1 Then

                'If UserRestricted returned false then there are no users
                EditingUserRole = eUserRoles.ViewOnly

            Else 'see if it is checked out
                ' The checked-out user's role is returned whichever user is asking.
                Dim BandUserCheckedOut As cUserOfBand = mUsersOfBand.UserThatHasBandCheckedOut

                If Not BandUserCheckedOut Is Nothing Then

                    EditingUserRole = BandUserCheckedOut.BandEditRole
                    'return the editing role

                Else

                    'is dalrelia user assigned?
                    Dim BandUser As cUserOfBand = mUsersOfBand.Item(sDalreliaUser.globalID)
                    If Not BandUser Is Nothing Then

                        If BandUser.BandEditRole = eUserRoles.ViewOnlyCanCopy Then
                            'could restrict all users to coping tasks accounts and so forth without edit
                            EditingUserRole = eUserRoles.ViewOnlyCanCopy

                        Else 'If it is not checked out or restricted it must be viewonly

                        End If


                    Else

                        EditingUserRole = eUserRoles.ViewOnly

                    End If

                End If
            End If

        Else

            EditingUserRole = eUserRoles.EditAll

        End If

    End Function

    ''' <summary>
    ''' Rebuilds the same links as ResetCollectionsAfterLoad for bands read by the serializer. Here
    ''' a property ID of 0 means the project's own property set, and a property set that is not
    ''' found is not replaced.
    ''' </summary>
    Public Sub ResetCollectionsAfterDeserialization(ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)

        'Called after other collectionshave been de-serialized  - 

        Dim iCount As Integer
        'Sub Bands
        If Not mSubBandNumbers Is Nothing Then
            mSubBands = pBands.BandsWithID(mProject, mSubBandNumbers)
        End If

        If mSubBands Is Nothing Then

            mSubBands = New colBands(mProject, mProperties)

        End If

        mSubBands.Name = "-- " & mSubBands.Count.ToString & " Sub Bands for Band:" & mID.ToString & "-" & mName


        'Tasks
        If Not mTaskNumbers Is Nothing Then

            mTasks = pTasks.TasksWithID(mProject, mTaskNumbers, 0)

        End If

        If mTasks Is Nothing Then mTasks = New colTasks(mProject)


        mTasks.Name = "-- " & mTasks.Count.ToString & " Tasks for Band:" & mID.ToString & "-" & mName

        'Set Row
        If mChartRowID <> 0 Then
            mChartRow = pRows.ItemWithRowNumberOf(mChartRowID)
        End If

        'Set Properties
        If mProperties Is Nothing Then 'if property set can checkout have been set during pre-load

            If mPropertiesID = 0 Then
                mProperties = mProject.Properties
            Else
                mProperties = pcolProperties.Item(mPropertiesID)
            End If

        End If

        If mChartRow Is Nothing Then

            If mChartRowID = 0 Then
                If mProject.ChartRows.Count > 0 Then mChartRow = pRows.Item(1)
            Else
                mChartRow = pRows.Item(mChartRowID)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds object links after a load from file. Parent, sub bands and tasks come from their ID
    ''' lists, the row and property set from their IDs, and calendar days from the span dates.
    ''' Missing collections become empty, a missing row becomes the first row, and a missing
    ''' property set becomes the first property set. Sub bands and tasks must already be in pBands
    ''' and pTasks. An exception shows a message and leaves the later steps undone.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties, ByVal pUsersForProject As colUsersForProject)

        'Initialize Band after loading from XML file
        Dim iCount As Integer
        Try
            Dim spMesssage As String

            mProject = pProject
            mProjSpan = mProject.ProjSpan

            'during early development this was not serialized - if missing then provide one.


            If mGUID = System.Guid.Empty Then
                ' A band without a GUID gets a new one here.
                mGUID = System.Guid.NewGuid
            End If


            'SubBandCollection should pre-exist.
            If mParentBandID > 0 Then
                mParentBand = pBands.Item(mParentBandID)
            End If

            If Not mSubBandNumbers Is Nothing Then
                mSubBands = pBands.BandsWithID(pProject, mSubBandNumbers)
            End If

            If mSubBands Is Nothing Then

                mSubBands = New colBands(mProject, mProperties)

            End If

            mSubBands.Name = "-- " & mSubBands.Count.ToString & " Sub Bands for Band:" & mID.ToString & "-" & mName

            'Add tasks to band task collection
            If Not mTaskNumbers Is Nothing Then

                mTasks = pTasks.TasksWithID(pProject, mTaskNumbers, mID)

            End If

            If mTasks Is Nothing Then mTasks = New colTasks(pProject)

            mTasks.Name = "-- " & mTasks.Count.ToString & " Tasks for Band:" & mID.ToString & "-" & mName

            'Set Row
            If mChartRowID <> 0 Then
                ' ItemWithRowNumberOf is tried first; Item(mChartRowID) is the fallback when it
                ' finds nothing.
                mChartRow = pRows.ItemWithRowNumberOf(mChartRowID)
            End If

            'Set Properties
            If mProperties Is Nothing Then  'set when property set can checkout during preload

                If mPropertiesID = 0 Then
                    mProperties = pcolProperties.FirstPropertySet
                Else
                    mProperties = pcolProperties.Item(mPropertiesID)
                    If mProperties Is Nothing Then
                        mProperties = pcolProperties.FirstPropertySet 'do not have this property set.
                    End If
                End If

            End If

            If mChartRow Is Nothing Then

                If mChartRowID = 0 Then

                    If pProject.ChartRows.Count > 0 Then mChartRow = pRows.Item(1)

                Else

                    mChartRow = pRows.Item(mChartRowID)

                End If

            End If

            ' Only span dates are saved, not day objects, so the days are looked up again.
            mSpanStartDay = pProject.ProjSpan.Day(mSpanStart)
            mSpanEndDay = pProject.ProjSpan.Day(mSpanEnd)

            mSelected = False 'always start with no band selected.
            mBandName.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties, False)
            mBandNotes.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties, False)

            mUsersOfBand.ResetCollectionsAfterLoad(pUsersForProject)

        Catch ex As Exception

            MsgBox("Error Setting Band:" & mID.ToString)

        End Try


    End Sub

    ''' <summary>
    ''' Rebuilds a band of the shadow project. Parent, sub bands and tasks come from
    ''' pMasterProject.mShadowProject; rows and property sets come from the arguments.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pMasterProject As cDalreliaProject, ByVal pRows As colChartRows, ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties, ByVal pUsersForProject As colUsersForProject)

        'Initialize Band after loading from XML file


        mProject = pMasterProject


        If mGUID = System.Guid.Empty Then

            mGUID = System.Guid.NewGuid

        End If


        'SubBandCollection should pre-exist.
        If mParentBandID > 0 Then
            mParentBand = pMasterProject.mShadowProject.Bands.Item(mParentBandID)
        End If

        If Not mSubBandNumbers Is Nothing Then
            mSubBands = pMasterProject.mShadowProject.Bands.BandsWithID(pMasterProject.mShadowProject, mSubBandNumbers)
        End If

        If mSubBands Is Nothing Then

            mSubBands = New colBands(mProject, mProperties)

        End If

        mSubBands.Name = "-- " & mSubBands.Count.ToString & " Sub Bands for Band:" & mID.ToString & "-" & mName

        'Add tasks to band task collection
        If Not mTaskNumbers Is Nothing Then

            mTasks = pMasterProject.mShadowProject.Tasks.TasksWithID(pMasterProject, mTaskNumbers, 0)

        End If

        If mTasks Is Nothing Then mTasks = New colTasks(pMasterProject)

        mTasks.Name = "-- " & mTasks.Count.ToString & " Tasks for Band:" & mID.ToString & "-" & mName

        'Set Row

        If mChartRowID <> 0 Then
            mChartRow = pRows.ItemWithRowNumberOf(mChartRowID)
        End If

        'Set Properties
        If mProperties Is Nothing Then

            If mPropertiesID = 0 Then
                mProperties = pcolProperties.FirstPropertySet
            Else
                mProperties = pcolProperties.Item(mPropertiesID)
                If mProperties Is Nothing Then
                    mProperties = pcolProperties.FirstPropertySet 'do not have this property set.
                End If
            End If

        End If

        If mChartRow Is Nothing Then

            If mChartRowID = 0 Then

                If pMasterProject.ChartRows.Count > 0 Then mChartRow = pRows.Item(1)

            Else

                mChartRow = pRows.Item(mChartRowID)

            End If

        End If

        mSpanStartDay = pMasterProject.ProjSpan.Day(mSpanStart)
        mSpanEndDay = pMasterProject.ProjSpan.Day(mSpanEnd)

        mSelected = False 'always start with no band selected.
        mBandName.ResetShadowCollectionsAfterLoad(pMasterProject, pRows, pBands, pTasks, pcolProperties)
        mBandNotes.ResetShadowCollectionsAfterLoad(pMasterProject, pRows, pBands, pTasks, pcolProperties)


        mUsersOfBand.ResetCollectionsAfterLoad(pUsersForProject)


    End Sub

    Public Property Project() As cDalreliaProject

        Get

            Return mProject

        End Get
        Set(ByVal Value As cDalreliaProject)

            mProject = Value

        End Set
    End Property


    ''' <summary>
    ''' Builds a new band in pProject from this one for check-out. mClonedFromID records this band's
    ''' ID. Sub bands are cloned recursively, and notes, users of band, line styles and resource
    ''' assignments are cloned. Tasks are not copied; the new band's task collection is empty.
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject) As cBand

        'Clone for WBS from another project
        'used in CHecking out Items from MasterProject into Cdalrelia User Project
        Dim pBand As New cBand(pProject, pProject.Properties)

        With pBand

            .mResourceAssignments = mResourceAssignments.Clone

            .mClonedFromID = mID
            .Name = mName
            .Level = mLevel
            .mSpanStart = mSpanStart
            .mSpanStartDay = mSpanStartDay
            .mSpanEnd = mSpanEnd
            .mSpanEndDay = mSpanEndDay

            .mBandName.Text = mBandName.Text
            .mBandName.Band = pBand
            .mBandName.TextRect = mBandName.TextRect
            .mBandName.TextDeltaXLoc = mBandName.TextDeltaXLoc
            .mBandName.TextDeltaYLoc = mBandName.TextDeltaYLoc
            .mBandName.PropertiesNote = mBandName.PropertiesNote
            .mBandName.PropertiesNote.UpdatePensAndBrushes()

            .mBandWorkType = mBandWorkType
            .mBandWorkAmount = mBandWorkAmount
            .mBandWorkUnits = mBandWorkUnits

            .mPlannedBandValue = mPlannedBandValue
            .mEarnedBandValue = mEarnedBandValue
            .mActualBandCost = mActualBandCost

            .mAccrualMethod = mAccrualMethod
            ' An OnSpecifiedDate accrual method copied here is replaced just below by the default
            ' band accrual method setting.
            .mAccountingMethod = mAccountingMethod

            ' copy old Version.
            If .mAccrualMethod = eAccrualMethod.OnSpecifiedDate Then .mAccrualMethod = My.Settings.AccountingDefaultAccrualMethodBand

            ' A source without sub bands still gives the clone an empty collection, so SubBands is
            ' never Nothing.
            If Not mSubBands Is Nothing Then
                If mSubBands.Count > 0 Then
                    .SubBands = mSubBands.Clone(pProject)
                    .SubBands.SetParentBandForCollection(pBand)
                    .SubBands.Name = "--Sub Bands for Band:" & mID.ToString & "-" & mName
                Else
                    .SubBands = New colBands(pProject, pProject.Properties)
                    .SubBands.Name = "--Sub Bands for Band:" & mID.ToString & "-" & mName
                End If
            Else
                .SubBands = New colBands(pProject, pProject.Properties)
                .SubBands.Name = "--Sub Bands for Band:" & mID.ToString & "-" & mName

            End If

            .TotalRows = mTotalRows

            .BandRowYOffset = mBandRowYOffset
            .BandLineColor = mBandLineColor
            .MaxOutlineLevel = mMaxOutlineLevel

            ' The chart row and outline are assigned, not cloned.
            .ChartRow = mChartRow
            .Outline = mOutline

            If mBandNotes.Count > 0 Then
                .mBandNotes = mBandNotes.Clone(pProject)
                .mBandNotes.UpdateBand(pBand, False)
            End If

            'a band added to a checked out band should automatically have 
            'editing rights set to match those of checked out band band
            If Not mUsersOfBand Is Nothing Then .UsersOfBand = mUsersOfBand.Clone
            .mFrozen = mFrozen
            .mUseCustomColors = mUseCustomColors
            .mBandSummaryCustomColor = mBandSummaryCustomColor
            .mBandSummaryCustomTransparency = mBandSummaryCustomTransparency
            .mBandSummaryEndCustomColor = mBandSummaryEndCustomColor
            .mBandSummaryEndCustomTransparency = mBandSummaryEndCustomTransparency
            .mBandSummaryBarCustomLineStyle = mBandSummaryBarCustomLineStyle.Clone
            .mBandSummaryBarEndCustomLineStyle = mBandSummaryBarEndCustomLineStyle.Clone
            .BandSummaryBarEndHeightCustomInches = mBandSummaryBarEndHeightCustomInches
            .mUserRestricted = mUserRestricted

        End With

        Return pBand

    End Function


    ''' <summary>
    ''' Missing start and end day objects are looked up from the dates before the range is taken.
    ''' </summary>
    Public Function SpanDaysForBandSpan() As colDays

        With mProject.ProjSpan

            'make sure start and finish days are set
            If mSpanStartDay Is Nothing Then

                mSpanStartDay = mProject.ProjSpan.Day(mSpanStart)

            End If

            If mSpanEndDay Is Nothing Then

                mSpanEndDay = mProject.ProjSpan.Day(mSpanEnd)

            End If

            Return .SpanDaysBetweenDays(mSpanStartDay, mSpanEndDay)

        End With

    End Function

    ''' <summary>
    ''' Work days of the direct tasks followed by those of all sub band tasks.
    ''' </summary>
    Public Function WorkDaysForBandAndSubBandTasks() As colDays

        ' get list of span  days
        'span may include calendar day or not
        Dim pDays As cCalendarDay
        Dim pWorkDays As New colDays
        Dim pSpanDays As colDays


        'get all work days from
        pWorkDays.AddDays(mTasks.WorkDays)
        pWorkDays.AddDays(mSubBands.WorkDaysForAllTasksInBands)

        Return pWorkDays


    End Function

    Public Function WorkDaysForBandTasks() As colDays

        Return mTasks.WorkDays

    End Function

    ''' <summary>
    ''' Work days of the span in date order: the start day if it is a work day, then each following
    ''' work day up to mSpanEnd. Missing day objects are looked up first.
    ''' </summary>
    Public Function WorkDaysForBandSpan() As colDays

        Dim pDays As cCalendarDay
        Dim pWorkDays As New colDays
        Dim pSpanDays As colDays

        With mProject.ProjSpan

            'make sure start and finish days are set
            If mSpanStartDay Is Nothing Then

                mSpanStartDay = mProject.ProjSpan.Day(mSpanStart)

            End If


            If mSpanEndDay Is Nothing Then

                mSpanEndDay = mProject.ProjSpan.Day(mSpanEnd)


            End If


            If mSpanStartDay.Workday(0) = True Then pWorkDays.Add(mSpanStartDay)

            pDays = .NextWorkDayFromDay(0, mSpanStartDay)

            If Not pDays Is Nothing Then

                While Not pDays Is Nothing

                    pWorkDays.Add(pDays)
                    pDays = .NextWorkDayFromDay(0, pDays)

                    If Not pDays Is Nothing Then
                        If pDays.DayDate > mSpanEnd Then
                            pDays = Nothing
                        End If

                    End If

                End While

            End If

        End With

        Return pWorkDays

    End Function


    Public Function UserIsAssignedToBand(ByVal pUserForProject As cUserForProject) As Boolean

        'adds band to mArrbandsAvailable if band and subbands contain task that matches users

        Return mUsersOfBand.UserIsAssignedToBand(pUserForProject)

    End Function

    Public Property UsersOfBand() As colUsersOfBand

        Get
            UsersOfBand = mUsersOfBand
        End Get

        Set(ByVal Value As colUsersOfBand)

            mUsersOfBand = Value

        End Set
    End Property

    ''' <summary>
    ''' Applies restriction for pUser. A user whose default role is EditAll is never restricted.
    ''' Otherwise the user's role for this band decides, and a user not listed for the band is
    ''' restricted.
    ''' </summary>
    Public Sub CheckIfRestrictedForUser(ByVal pUser As cUserForProject)

        Dim bUnRestrict As Boolean = False
        Dim cuEditThisBand As cUserOfBand

        If pUser Is Nothing Then

            bUnRestrict = False

        ElseIf pUser.DefaultUserRole = eUserRoles.EditAll Then 'if user can edit all then unrestrict this if not already done

            bUnRestrict = True

        Else 'see if user is assigned to this task

            cuEditThisBand = mUsersOfBand.Item(pUser.globalID)

            If Not cuEditThisBand Is Nothing Then

                With cuEditThisBand

                    Select Case .BandEditRole

                        ' EditNoDelete and ViewAndEditAccountingAndComments also lift the
                        ' restriction.
                        Case eUserRoles.EditAll, eUserRoles.EditNoDelete

                            bUnRestrict = True

                        Case eUserRoles.ViewAndEditAccountingAndComments

                            bUnRestrict = True

                        Case eUserRoles.ViewOnly

                            bUnRestrict = False

                        Case eUserRoles.ViewOnlyCanCopy

                            bUnRestrict = False

                    End Select

                End With


            End If

        End If

        If bUnRestrict Then

            UserUnRestrict()

        Else

            UserRestrict()

        End If

    End Sub


    ''' <summary>
    ''' Copies this band's settings from pCopyBand into a band already built for the paste project.
    ''' Unlike Clone and Copy, it clones the name note's properties. Tasks, sub bands and links are
    ''' pasted separately by Paste.
    ''' </summary>
    Public Sub CopyBand(ByVal pProject As cDalreliaProject, ByVal pCopyBand As cBand)

        With pCopyBand

            mClonedFromID = .mID

            Name = .mName
            mParentBand = .mParentBand

            If Not mParentBand Is Nothing Then
                mParentBandID = mParentBand.ID
            Else
                mParentBandID = 0
            End If

            mLevel = .mLevel
            mSpanStart = .mSpanStart
            mCopiedToDifferentProject = .mCopiedToDifferentProject
            mSpanStartDay = .mSpanStartDay
            mSpanEnd = .mSpanEnd
            mSpanEndDay = .mSpanEndDay

            mBandName.Band = Me
            mBandName.TextRect = .mBandName.TextRect
            mBandName.TextDeltaXLoc = .mBandName.TextDeltaXLoc
            mBandName.TextDeltaYLoc = .mBandName.TextDeltaYLoc
            mBandName.PropertiesNote = .mBandName.PropertiesNote.Clone
            mBandName.PropertiesNote.UpdatePensAndBrushes()

            mBandWorkType = .mBandWorkType
            mBandWorkAmount = .mBandWorkAmount
            mBandWorkUnits = .mBandWorkUnits

            mPlannedBandValue = .mPlannedBandValue
            mEarnedBandValue = .mEarnedBandValue
            mActualBandCost = .mActualBandCost

            mAccrualMethod = .mAccrualMethod
            mAccountingMethod = .mAccountingMethod

            If mAccrualMethod = eAccrualMethod.OnSpecifiedDate Then mAccrualMethod = My.Settings.AccountingDefaultAccrualMethodBand

            TotalRows = .mTotalRows

            BandRowYOffset = .mBandRowYOffset
            BandLineColor = .mBandLineColor
            MaxOutlineLevel = .mMaxOutlineLevel

            ChartRow = .mChartRow
            Outline = .mOutline

            If .mBandNotes.Count > 0 Then

                mBandNotes = .mBandNotes.Clone(pProject)
                mBandNotes.UpdateBand(Me, False)

            End If

            mFrozen = .mFrozen
            mUseCustomColors = .mUseCustomColors
            mBandSummaryCustomColor = .mBandSummaryCustomColor
            mBandSummaryCustomTransparency = .mBandSummaryCustomTransparency
            mBandSummaryEndCustomColor = .mBandSummaryEndCustomColor
            mBandSummaryEndCustomTransparency = .mBandSummaryEndCustomTransparency
            mBandSummaryBarCustomLineStyle = .mBandSummaryBarCustomLineStyle.Clone
            mBandSummaryBarEndCustomLineStyle = .mBandSummaryBarEndCustomLineStyle.Clone
            BandSummaryBarEndHeightCustomInches = .mBandSummaryBarEndHeightCustomInches
            mUserRestricted = .mUserRestricted
            mResourceAssignments = .mResourceAssignments.Clone

        End With

    End Sub

    ''' <summary>
    ''' Copy used at check-in. It works like Clone, but tasks are copied too, and sub bands are
    ''' copied with the new band as their parent.
    ''' </summary>
    Public Function Copy(ByVal pProject As cDalreliaProject, Optional ByVal pParentBand As cBand = Nothing) As cBand

        'copy for check in where band is added and tasks copied during check-out 
        '    are copied to checkin recording of the band.

        Dim pBand As New cBand(pProject, pProject.Properties)


        With pBand

            .mClonedFromID = mID

            .Name = mName

            If pParentBand Is Nothing Then
                .mParentBand = Nothing
            Else
                .mParentBand = pParentBand
            End If
            .mResourceAssignments = mResourceAssignments.Clone

            .Level = mLevel
            .mSpanStart = mSpanStart
            .mSpanStartDay = mSpanStartDay
            .mSpanEnd = mSpanEnd
            .mSpanEndDay = mSpanEndDay

            .mBandName.Text = mBandName.Text
            .mBandName.Band = pBand
            .mBandName.TextRect = mBandName.TextRect
            .mBandName.TextDeltaXLoc = mBandName.TextDeltaXLoc
            .mBandName.TextDeltaYLoc = mBandName.TextDeltaYLoc
            .mBandName.PropertiesNote = mBandName.PropertiesNote
            .mBandName.PropertiesNote.UpdatePensAndBrushes()


            .mBandWorkType = mBandWorkType
            .mBandWorkAmount = mBandWorkAmount
            .mBandWorkUnits = mBandWorkUnits

            .mPlannedBandValue = mPlannedBandValue

            .mEarnedBandValue = mEarnedBandValue
            .mActualBandCost = mActualBandCost

            .mAccrualMethod = mAccrualMethod
            .mAccountingMethod = mAccountingMethod

            If .mAccrualMethod = eAccrualMethod.OnSpecifiedDate Then .mAccrualMethod = My.Settings.AccountingDefaultAccrualMethodBand

            If Not mSubBands Is Nothing Then
                If mSubBands.Count > 0 Then
                    .SubBands = mSubBands.Copy(pProject, pBand)
                    .SubBands.Name = "--Sub Bands for Band:" & mID.ToString & "-" & mName
                Else
                    .SubBands = New colBands(pProject, pProject.Properties)
                    .SubBands.Name = "--Sub Bands for Band:" & mID.ToString & "-" & mName
                End If
            Else
                .SubBands = New colBands(pProject, pProject.Properties)
                .SubBands.Name = "--Sub Bands for Band:" & mID.ToString & "-" & mName
            End If

            .Tasks = mTasks.Copy(mProject, pBand, Nothing)

            .TotalRows = mTotalRows

            .BandRowYOffset = mBandRowYOffset
            .BandLineColor = mBandLineColor
            .MaxOutlineLevel = mMaxOutlineLevel

            .ChartRow = mChartRow
            .Outline = mOutline

            If mBandNotes.Count > 0 Then

                .mBandNotes = mBandNotes.Clone(pProject)

                .mBandNotes.UpdateBand(pBand, False)


            End If


            .mFrozen = mFrozen
            .mUseCustomColors = mUseCustomColors
            .mBandSummaryCustomColor = mBandSummaryCustomColor
            .mBandSummaryCustomTransparency = mBandSummaryCustomTransparency
            .mBandSummaryEndCustomColor = mBandSummaryEndCustomColor
            .mBandSummaryEndCustomTransparency = mBandSummaryEndCustomTransparency
            .mBandSummaryBarCustomLineStyle = mBandSummaryBarCustomLineStyle.Clone
            .mBandSummaryBarEndCustomLineStyle = mBandSummaryBarEndCustomLineStyle.Clone
            .BandSummaryBarEndHeightCustomInches = mBandSummaryBarEndHeightCustomInches
            .mUserRestricted = mUserRestricted


            'a band added to a checked out band should automatically have 
            'editing rights set to match those of checked out band band
            If mUserRestricted Then
                ' A restricted source band gives the copy only the current user and then applies
                ' restriction for that user; otherwise the user list is cloned.
                If .mUsersOfBand Is Nothing Then .mUsersOfBand = New colUsersOfBand
                .mUsersOfBand.Clear()
                .mUsersOfBand.AddUserWithName(sDalreliaUserName, sDalreliaUsers)
                .CheckIfRestrictedForUser(sDalreliaUser)

            Else

                If Not mUsersOfBand Is Nothing Then .UsersOfBand = mUsersOfBand.Clone
                .mUserRestricted = mUserRestricted

            End If

        End With

        Return pBand

    End Function
    ''' <summary>
    ''' Shows the ID padded to four digits, then the name. Sub bands also get two spaces per level
    ''' above 1 and "|-" before the name; a level 3 sub band gets four spaces.
    ''' </summary>
    Public Overrides Function ToString() As String
        ' Convert to String for List Box Display
        Dim iIndent As Integer
        Dim spIndent As String

        spIndent = ""

        If ParentBand Is Nothing = False Then

            For iIndent = 2 To Level
                spIndent = spIndent & "  "
            Next
            spIndent = spIndent & "|-"

        End If

        If mBandName Is Nothing = False Then
            Return Format(mID, "0000:") & spIndent & mBandName.Text

        Else

            Return Format(mID, "0000:") & mName

        End If


    End Function


    ''' <summary>
    ''' Undo is applied to tasks and sub bands only where both this band and pOrigBand have them.
    ''' </summary>
    Public Sub Undo(ByVal pOrigBand As cBand)

        If Not mTasks Is Nothing Then


            If Not pOrigBand.Tasks Is Nothing Then

                mTasks.Undo(pOrigBand.Tasks)

            End If

        End If


        If Not mSubBands Is Nothing Then

            If Not pOrigBand.SubBands Is Nothing Then

                mSubBands.Undo(pOrigBand.SubBands)

            End If


        End If

    End Sub

    Public Property BandNotes() As colTextBoxes

        Get
            BandNotes = mBandNotes

        End Get

        Set(ByVal Value As colTextBoxes)

            mBandNotes = Value

        End Set
    End Property

    Public Sub DetachNotes()

        For Each pNote As cTextBox In mBandNotes.TextBoxList

            pNote.Detach()

        Next

    End Sub

    ''' <summary>
    ''' Adds the note to the collection; Nothing is ignored.
    ''' </summary>
    Public WriteOnly Property BandNote() As cTextBox

        Set(ByVal Value As cTextBox)

            'the add routine will check if parent is nothing
            If Not Value Is Nothing Then
                mBandNotes.Add(Value)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Every note leaves the project's text box collection before the band's list is cleared.
    ''' </summary>
    Public Sub DeleteAllNotes()

        For Each pNote As cTextBox In mBandNotes.TextBoxList

            mProject.ChartTextBoxes.Remove(pNote)

        Next
        mBandNotes.Clear()

    End Sub

    Public Sub DeleteNote(ByVal pNote As cTextBox)

        If Not pNote Is Nothing Then

            mBandNotes.Remove(pNote)
            mProject.ChartTextBoxes.Remove(pNote)

        End If

    End Sub

    ''' <summary>
    ''' The recursion reaches every level below.
    ''' </summary>
    Public Sub ExpandAll()
        'start with top band and then call for each subband and so forth
        'each band will expand all of its subs until it reaches the bottom.

        mIsExpanded = True
        For Each pBand As cBand In mSubBands.BandList

            pBand.ExpandAll()

        Next

    End Sub

    Public Sub CollapseAll()
        'start with top band and then call for each subband and so forth
        'each band will expand all of its subs until it reaches the bottom.

        mIsExpanded = False

        For Each pBand As cBand In mSubBands.BandList

            pBand.CollapseAll()

        Next


    End Sub

    Public Property IsExpanded() As Boolean

        Get
            IsExpanded = mIsExpanded
            'When moving to new row originally thought to bring up the bands in a collapsed state
            ' but this is inconsistant in real world use

        End Get

        Set(ByVal Value As Boolean)

            mIsExpanded = Value

        End Set

    End Property


    Public Property BandName() As cTextBox

        Get
            BandName = mBandName
        End Get

        Set(ByVal Value As cTextBox)

            mBandName = Value
        End Set

    End Property

    Public Property BandBar() As Rectangle

        Get
            BandBar = mBandBar
        End Get

        Set(ByVal Value As Rectangle)

            mBandBar = Value

        End Set

    End Property

    Public Sub UpdateNameProperties(ByVal pPropertiesNote As cPropertiesTextBox)

        mBandName.PropertiesNote = pPropertiesNote

    End Sub


    ''' <summary>
    ''' Does nothing when the resource has no assignment on this band. Otherwise the quantity is
    ''' stored and the planned value recomputed.
    ''' </summary>
    Public Sub ResourceAssignedQuantityUpdate(ByVal pResource As cResource, ByVal pQty As Single)

        Dim pAssignment As cResourceAssignment = mResourceAssignments.ResourceAssignmentFor(pResource)
        If pAssignment Is Nothing = False Then

            pAssignment.AssignedQuantity = pQty
            pAssignment.SetPlannedValue()

        End If

    End Sub

    Public Property ResourceAssignments() As colResourceAssignments

        Get
            Return mResourceAssignments
        End Get

        Set(ByVal Value As colResourceAssignments)

            mResourceAssignments = Value

        End Set
    End Property

    ''' <summary>
    ''' 0 when the resource has no assignment on this band.
    ''' </summary>
    Public Function ResourceAssignedQuantityFor(ByVal pResource As cResource) As Single

        Dim pAssignment As cResourceAssignment = mResourceAssignments.ResourceAssignmentFor(pResource)
        If pAssignment Is Nothing = False Then

            Return pAssignment.AssignedQuantity

        End If

        Return 0

    End Function

    Public Function ResourceAssignmentFor(ByVal pResource As cResource) As cResourceAssignment

        Return mResourceAssignments.ResourceAssignmentFor(pResource)


    End Function

    Public Sub ResourceAssignmentAdd(ByVal pResourceAssignment As cResourceAssignment)
        If pResourceAssignment Is Nothing = False Then
            mResourceAssignments.Add(pResourceAssignment)
        End If
    End Sub

    Public Sub ResourceAssignmentRemove(ByVal pResourceAssignment As cResourceAssignment)

        If pResourceAssignment Is Nothing = False Then
            mResourceAssignments.Remove(pResourceAssignment)
        End If

    End Sub

    Public Sub ResourceAssignmentRemove(ByVal pResource As cResource)

        If pResource Is Nothing = False Then
            mResourceAssignments.Remove(pResource)
        End If

    End Sub

    Public Sub RemoveNote(ByVal pNote As cTextBox)

        If pNote Is Nothing Then Exit Sub

        mBandNotes.Remove(pNote)

    End Sub

    Public Property BandLineColor() As System.Drawing.Color
        Get

            Return mBandLineColor

        End Get
        Set(ByVal Value As System.Drawing.Color)

            mBandLineColor = Value

        End Set
    End Property

    Public Property ChartRow() As cChartRow

        Get
            ChartRow = mChartRow
        End Get

        Set(ByVal Value As cChartRow)

            mChartRow = Value

        End Set
    End Property

    ''' <summary>
    ''' Gathers the direct tasks and, recursively, those of every sub band into a new collection.
    ''' </summary>
    Public Function AllBandAndSubBandTasks() As colTasks
        'return collection of all tasks in band and subbands

        AllBandAndSubBandTasks = New colTasks(mProject)

        AllBandAndSubBandTasks.AddCollection(mTasks, False)

        Dim pTasks As colTasks

        For Each pBand As cBand In mSubBands.BandList

            pTasks = pBand.AllBandAndSubBandTasks


            AllBandAndSubBandTasks.AddCollection(pTasks, False)

        Next


    End Function


    ''' <summary>
    ''' Gathers tasks the same way as AllBandAndSubBandTasks, and each band selects its own tasks.
    ''' </summary>
    Public Function SelectAllBandAndSubBandTasks() As colTasks
        'return collection of all tasks in band and subbands and selects them
        'Get All Tasks in Band and SubBands
        Dim pAllBandAndSubBandTasks As colTasks
        Dim pTasks As colTasks

        SelectAllBandAndSubBandTasks = New colTasks(mProject)

        'Select all tasks of this band
        mTasks.SelectAll()
        SelectAllBandAndSubBandTasks.AddCollection(mTasks, False)

        For Each pBand As cBand In mSubBands.BandList

            pTasks = pBand.SelectAllBandAndSubBandTasks()

            SelectAllBandAndSubBandTasks.AddCollection(pTasks, False)

        Next

    End Function


    ''' <summary>
    ''' Gives copied tasks to the band they came from. A task's band is matched on its ClonedFromID,
    ''' or on its ID when that is 0, against this band's mClonedFromID. Sub bands then collect their
    ''' own tasks.
    ''' </summary>
    Public Sub AddTasksToBandAndSubBands(ByVal pCopiedTasks As colTasks, ByVal pAtRow As cChartRow, ByVal pAtDay As cCalendarDay, ByVal pChartRows As colChartRows)
        'add copied tasks to the based band and recursively to each band and subband
        'begin by updating band for all tasks associated with original band which was copied

        Dim pCopiedTask As cTask
        Dim pAddThisTask As cTask
        Dim lTaskBandID As Long

        For Each pCopiedTask In pCopiedTasks.TaskList

            pAddThisTask = pCopiedTask

            ' For a cloned band, ClonedFromID holds the original band's ID; 0 means not a clone.
            lTaskBandID = pAddThisTask.Band.ClonedFromID 'The band that the new task was cloned from
            If lTaskBandID = 0 Then
                lTaskBandID = pAddThisTask.Band.ID
            End If

            'set all tasks where original bands cloned gets .band set to this band
            If lTaskBandID = mClonedFromID Then
                pAddThisTask.Band = Me ' assign band to correct band
                mTasks.Add(pCopiedTask, True)
            End If

            pAddThisTask = Nothing
        Next

        'Begin with Sub Bands and work to the end
        For Each pBand As cBand In mSubBands.BandList

            pBand.AddTasksToBandAndSubBands(pCopiedTasks, pAtRow, pAtDay, pChartRows)

        Next

    End Sub


    ''' <summary>
    ''' With pReCalc False, the value from the last recalculation is returned; before any
    ''' recalculation it is 0.
    ''' </summary>
    Public Function PercentComplete(Optional ByVal pReCalc As Boolean = True) As Single

        If pReCalc Then

            mProgress = Progress(pReCalc)

        End If

        Return mProgress.PercentComplete


    End Function

    ''' <summary>
    ''' Calendar hours, 24 per span day, not work hours.
    ''' </summary>
    Public ReadOnly Property SpanDurationHours() As Single
        Get
            Return SpanDays * conHoursPerDay
        End Get
    End Property
    ''' <summary>
    ''' Uses the stored progress without recalculating, so call DurationDays or Progress first for a
    ''' current value.
    ''' </summary>
    Public ReadOnly Property DurationHours() As Single
        Get
            Return mProgress.DurationDays * conWorkHoursPerDay
        End Get
    End Property

    Public Function DurationDays(Optional ByVal pReCalc As Boolean = True) As Single

        If pReCalc Then

            mProgress = Progress(True)

        End If

        Return mProgress.DurationDays


    End Function

    Public Function DurationDaysComplete(Optional ByVal pReCalc As Boolean = True) As Single

        If pReCalc Then

            mProgress = Progress(True)

        End If

        Return mProgress.DurationDaysComplete


    End Function

    Public ReadOnly Property TaskProgress() As DurationProgress

        Get
            Dim structProgress As DurationProgress
            structProgress = mTasks.Progress
            TaskProgress = structProgress
        End Get

    End Property

    ''' <summary>
    ''' Combines the duration and completed duration of the direct tasks with those of the sub
    ''' bands, which recurse. PercentComplete is a fraction from 0 to 1, not a percentage. Example:
    ''' 10 duration days with 4 complete gives 0.4. With pReCalc False, the last stored result is
    ''' returned unchanged.
    ''' </summary>
    Public Function Progress(Optional ByVal pReCalc As Boolean = True) As DurationProgress

        Dim pTaskProgress As DurationProgress
        Dim pSubBandProgress As DurationProgress
        Dim pBandProgress As DurationProgress

        If pReCalc Then

            pTaskProgress = mTasks.Progress 'duration and percent complete for direct tasks

            pSubBandProgress = mSubBands.Progress(pReCalc) ' tasks and subbands of all bands

            'Add totals to sub progress
            With pBandProgress

                .DurationDays = pTaskProgress.DurationDays + pSubBandProgress.DurationDays
                .DurationDaysComplete = pTaskProgress.DurationDaysComplete + pSubBandProgress.DurationDaysComplete

                ' A band with no duration gets 0 instead of a division by zero.
                If .DurationDays > 0 Then

                    .PercentComplete = .DurationDaysComplete / .DurationDays

                Else

                    .PercentComplete = 0

                End If


            End With

            mProgress = pBandProgress

        End If

        Return mProgress


    End Function


    ''' <summary>
    ''' Rolls up planned, earned and actual values for this band, its tasks and, recursively, its
    ''' sub bands, then posts the band's own values to calendar days. The band's resource planned
    ''' value and earned value come first. The earned value depends on the accrual method, which
    ''' also picks the mAccrualDay used at the end. When pDsAccountingByDate is given, per-day
    ''' entries are also recorded in it.
    ''' </summary>
    Public Sub SetAccountingValues(Optional ByVal pDsAccountingByDate As dsDayAccounting = Nothing)
        Dim lParentID As Long 'parentID, if not included will be set to 0
        Dim sngActualBandCostAccountingEntry As Single

        If mParentBand Is Nothing Then
            lParentID = 0
        Else
            lParentID = mParentBand.ID
        End If

        ' Planned value of band-level resource assignments; it is added to the band's own planned
        ' value below.
        mPlannedBandResourceValue = mResourceAssignments.SetPlannedValueForBand()
        ' SetBandEarnedValue also sets mAccrualDay for the start, middle and end methods; the
        ' posting step at the end reads it.
        mEarnedBandValue = SetBandEarnedValue()


        ' Tasks must compute their values before the next lines read them.
        mTasks.SetAccountingValues(pDsAccountingByDate)
        mPlannedTasksValue = mTasks.PlannedTasksValue
        mEarnedTasksValue = mTasks.EarnedTasksValue
        mActualTasksCost = mTasks.ActualTasksCost

        mPlannedTasksResourceValue = mTasks.PlannedTasksResourceValue
        mEarnedTasksResourceValue = mTasks.EarnedTasksResourceValue
        mActualTasksResourceCost = mTasks.ActualTasksResourceCost


        ' Sub bands run this same routine, so their totals already include every deeper level.
        mSubBands.SetAccountingValues(pDsAccountingByDate)
        mPlannedSubBandsValue = mSubBands.PlannedTotalValue
        mEarnedSubBandsValue = mSubBands.EarnedTotalValue
        mActualSubBandsCost = mSubBands.ActualTotalCost

        'calculate above totals to full band with subbands
        mPlannedBandTotalValue = PlannedBandValue + mSubBands.PlannedBandsValue
        ' Band totals add only the band-level values of the sub bands. Task values are totalled
        ' separately below, so neither total counts the other.
        mEarnedBandTotalValue = mEarnedBandValue + mSubBands.EarnedBandsValue
        mActualBandTotalCost = ActualBandCost + mSubBands.ActualBandsCost

        mPlannedBandTotalResourceValue = mPlannedBandResourceValue + mSubBands.PlannedBandsResourceValue
        mEarnedBandTotalResourceValue = mEarnedBandResourceValue + mSubBands.EarnedBandsResourceValue
        mActualBandTotalResourceCost = mActualBandResourceCost + mSubBands.ActualBandsResourceCost

        mPlannedTaskTotalValue = mPlannedTasksValue + mSubBands.PlannedTasksValue
        mEarnedTaskTotalValue = mEarnedTasksValue + mSubBands.EarnedTasksValue
        mActualTaskTotalCost = mActualTasksCost + mSubBands.ActualTasksCost

        mPlannedTaskTotalResourceValue = mPlannedTasksResourceValue + mSubBands.PlannedTasksResourceValue
        mEarnedTaskTotalResourceValue = mEarnedTasksResourceValue + mSubBands.EarnedTasksResourceValue
        mActualTaskTotalResourceCost = mActualTasksResourceCost + mSubBands.ActualTasksResourceCost

        ' Grand totals add the sub band totals once, on top of this band's own band, task and
        ' resource values. Example: band 100, tasks 300, band resources 50, task resources 0 and
        ' sub bands 400 give 850.
        mPlannedTotalValue = PlannedBandValue + mPlannedTasksValue + mPlannedBandResourceValue + mPlannedTasksResourceValue + mPlannedSubBandsValue
        mEarnedTotalValue = mEarnedBandValue + mEarnedTasksValue + mEarnedBandResourceValue + mEarnedTasksResourceValue + mEarnedSubBandsValue
        ' ActualBandCost is the property, so itemized actual costs replace the single amount
        ' whenever any exist.
        mActualTotalCost = ActualBandCost + mActualTasksCost + mActualBandResourceCost + mActualTasksResourceCost + mActualSubBandsCost


        ' Percent-work-complete spreads the band value over task work days instead of one accrual
        ' day. The single-day posting below is skipped, and any old accrual day is cleared.
        If mAccrualMethod = eAccrualMethod.OnPercentWorkComplete Then

            mAccrualDay = Nothing
            SetBandAccrualDays(pDsAccountingByDate)
            Exit Sub

        End If

        ' For the other methods the whole band value goes on one day. With no accrual day, as with
        ' OnUpdateDate before a day is set, nothing is posted.
        If mAccrualDay Is Nothing = False Then

            mAccrualDay.PlannedValueAdd(PlannedBandValue + mPlannedBandResourceValue)

            mAccrualDay.EarnedValueAdd(mEarnedBandValue + mEarnedBandResourceValue)

            ' Itemized actual costs are posted on their own dates, so only the resource cost goes
            ' on the accrual day, and the band cost sent to the dataset is 0. This keeps actual
            ' cost from being counted twice.
            If mActualCosts.Count > 0 Then


                'Add Actual Costs on the same day hours after actual cost hours
                If pDsAccountingByDate Is Nothing = False Then
                    mActualCosts.AddActualCostsToCalendarDays(mProjSpan, Me, pDsAccountingByDate)
                Else
                    mActualCosts.AddActualCostsToCalendarDays(mProjSpan)
                End If
                mAccrualDay.ActualCostAdd(mActualBandResourceCost)
                sngActualBandCostAccountingEntry = 0

            Else
                ' Without itemized entries, both the lump actual cost and the resource cost go on
                ' the accrual day.
                mAccrualDay.ActualCostAdd(mActualBandCost + mActualBandResourceCost)
                sngActualBandCostAccountingEntry = ActualBandCost

            End If

            If Not pDsAccountingByDate Is Nothing Then

                pDsAccountingByDate.AddBandAssignment(Me, mAccrualDay, "", PlannedBandValue, mEarnedBandValue, sngActualBandCostAccountingEntry, mPlannedBandResourceValue, mEarnedBandResourceValue, mActualBandResourceCost)

            End If

        End If


    End Sub

    ''' <summary>
    ''' Planned value of a resource on this band, from its cost rate and interval. Span-based cases
    ''' use the band's span dates. Duration-based cases call DurationDays, which recalculates
    ''' progress.
    ''' </summary>
    Public Function PlannedValueForAssignedResource(ByVal pResource As cResource) As Single

        Select Case pResource.CostInterval


            Case eResourceCostInterval.hr

                Return pResource.CostRate * SpanWorkDays()

            Case eResourceCostInterval.day

                Return pResource.CostRate * DurationDays(True)


            Case eResourceCostInterval.bd

                ' A per-band rate is a flat amount, whatever the length.
                Return pResource.CostRate

            Case eResourceCostInterval.hrs

                ' Hourly rate times span work hours, which are span work days times
                ' conWorkHoursPerDay.
                Return pResource.CostRate * SpanWorkHours()

            Case eResourceCostInterval.mn     'minute

            Case eResourceCostInterval.s      'second


                'Days***********************************
            Case eResourceCostInterval.dys

                ' Calendar days of the span, both ends included, weekends counted.
                Return pResource.CostRate * SpanDays()

                'Weeks ************
            Case eResourceCostInterval.wks

                ' Weekly rate over calendar days. Example: a rate of 700 for a 14-day span gives
                ' 1,400.
                Return pResource.CostRate * SpanDays / 7

            Case eResourceCostInterval.wk

                Return pResource.CostRate * SpanDays / 30


            Case eResourceCostInterval.mon, eResourceCostInterval.mons    'Months/Month

                Return pResource.CostRate * SpanWorkWeeks()


                'Duration of the tasks

            Case eResourceCostInterval.bd_wd

                ' Weekly rate spread over 5-day weeks of task duration. Example: a rate of 500
                ' with 10 duration days gives 1,000. The next two cases use 6-day and 7-day weeks.
                Return pResource.CostRate * DurationDays() / 5

            Case eResourceCostInterval.bd_wds

                Return pResource.CostRate * DurationDays() / 6

            Case eResourceCostInterval.bd_d

                Return pResource.CostRate * DurationDays() / 7

            Case eResourceCostInterval.per_d_mn

                ' Monthly rate over task duration, with a month taken as 30 days. Example: 3,000
                ' for 15 days gives 1,500.
                Return pResource.CostRate * DurationDays() / 30

            Case eResourceCostInterval.per

                ' A flat amount.
                Return pResource.CostRate

        End Select

    End Function


    ''' <summary>
    ''' Spreads the band's planned value, actual cost and resource values evenly over the work days
    ''' of every task in the band and its sub bands; used for the percent-work-complete method.
    ''' Returns each touched day once.
    ''' </summary>
    Private Function SetBandAccrualDays(Optional ByVal pDsAccountingByDate As dsDayAccounting = Nothing) As colDays

        Dim pTask As cTask
        Dim pDay As cCalendarDay
        Dim pTasks As colTasks
        Dim iDays As Integer

        Dim pDays As New colDays
        Dim sngDailyActualCost As Double
        Dim sngPlannedTaskValueSum As Double
        Dim sngPlannedTaskResourceValue As Double
        Dim sngActualTaskResourceCost As Double
        Dim sngCumulativeEarned As Double
        Dim sngCumulativePlanned As Double
        Dim colWorkDays As colDays
        Dim iLoopDays As Integer = 0
        Dim iMaxCompletedDay As Integer

        'rebuild accrual days
        ' if accrual method is on% complete then collection is rebuilt by sub each time
        ' For other Accrual Methods Accrual days are only added to the collection and  not removed.

        Dim pBandProgress As DurationProgress = Progress(False)
        ' The Single duration is stored in an Integer, so fractional days are rounded, halves to
        ' even: 9.5 becomes 10 and 10.5 becomes 10. With 0 days nothing is spread.
        iDays = pBandProgress.DurationDays 'returns total duration days for band for full span

        'now get daily accounting values

        If iDays > 0 Then

            ' Daily shares. Example: planned 1,000 over 10 days gives 100 a day, and a resource
            ' value of 200 adds 20 a day, so each work day receives 120 planned.
            sngPlannedTaskValueSum = PlannedBandValue / iDays
            sngPlannedTaskResourceValue = mPlannedBandResourceValue / iDays

            sngCumulativePlanned = sngPlannedTaskValueSum + sngPlannedTaskResourceValue

            ' Itemized actual costs are posted on their own dates, so the daily lump actual cost
            ' stays 0. Without them the lump cost is divided evenly, like the planned value.
            If mActualCosts.Count > 0 Then

                sngDailyActualCost = 0

                'already by day
                If Not pDsAccountingByDate Is Nothing Then

                    mActualCosts.AddActualCostsToCalendarDays(mProjSpan, Me, pDsAccountingByDate)

                Else

                    mActualCosts.AddActualCostsToCalendarDays(mProjSpan)

                End If

            Else

                sngDailyActualCost = ActualBandCost / iDays

            End If

            ' The resource actual cost is always divided evenly. sngCumulativeEarned holds the
            ' daily actual cost plus this resource share.
            sngActualTaskResourceCost = mActualBandResourceCost / iDays
            sngCumulativeEarned = sngDailyActualCost + sngActualTaskResourceCost

        End If


        'add Accounting for Task Accounting method
        If sngCumulativePlanned > 0 Or sngCumulativeEarned > 0 Then


            'Get all tasks in Band and SubBands
            pTasks = AllBandAndSubBandTasks()

            'for each task add accounting to its work days.

            For Each pTask In pTasks.TaskList

                'set number of work days in task loop above
                colWorkDays = pTask.WorkDays()
                ' Counts the task's work days from its first day, so earned value goes only on the
                ' earliest days.
                iLoopDays = 0

                'Earned Value will only be added to activities during completed days
                iMaxCompletedDay = CInt(pTask.DurationCompleteDays)
                'do not add accting to days that are not of the tasks workdays

                If (Not colWorkDays Is Nothing) Then

                    ' Each task adds the daily shares to its own work days, so a day worked by two
                    ' tasks receives two shares. pDays keeps each day only once.
                    For Each pDay In colWorkDays.DayList

                        'for each day (first to last) add accounting entries

                        iLoopDays += 1
                        pDay.PlannedValueAdd(sngCumulativePlanned)


                        pDay.ActualCostAdd(sngCumulativeEarned)
                        If Not pDsAccountingByDate Is Nothing Then
                            Dim dEarnedValue As Double = 0
                            Dim dEarnedResourceValue As Double = 0

                            ' Earned value goes only on days within the completed part of the
                            ' task. Example: 5 work days with 2.6 days complete gives CInt 3, so
                            ' days 1 to 3 earn. CInt rounds halves to even, so 2.5 gives 2.
                            If iLoopDays <= iMaxCompletedDay Then

                                dEarnedValue = sngPlannedTaskValueSum
                                dEarnedResourceValue = sngPlannedTaskResourceValue
                                pDay.EarnedValueAdd(sngCumulativePlanned)

                            End If

                            pDsAccountingByDate.AddBandAssignment(Me, pDay, "", sngPlannedTaskValueSum, dEarnedValue, sngDailyActualCost, sngPlannedTaskResourceValue, dEarnedResourceValue, sngActualTaskResourceCost)

                        Else
                            If iLoopDays <= iMaxCompletedDay Then pDay.EarnedValueAdd(sngCumulativePlanned)

                        End If

                        'only add this band's accounting to the day if not already included in the collection
                        'this occurs because prior days with cumulative earned value may already be in the collection without this value
                        If pDays.DayList.Contains(pDay) = False Then pDays.Add(pDay)

                    Next

                End If

            Next

        End If

        Return pDays

    End Function


    ''' <summary>
    ''' Recomputes earned value and the planned and earned grand totals from parts already stored.
    ''' The parts themselves are not refreshed.
    ''' </summary>
    Public Sub SetAccountingPlannedTotal()

        mEarnedBandValue = SetBandEarnedValue()
        mPlannedTotalValue = PlannedBandValue + mPlannedTasksValue + mPlannedBandResourceValue + mPlannedTasksResourceValue + mPlannedSubBandsValue
        mEarnedTotalValue = mEarnedBandValue + mEarnedTasksValue + mEarnedBandResourceValue + mEarnedTasksResourceValue + mEarnedSubBandsValue

    End Sub


    ''' <summary>
    ''' Call after the task and sub band actual costs are stored, since the total is built only from
    ''' the stored parts.
    ''' </summary>
    Public Sub SetAccountingActualTotal()

        'called after all tasks and subitems have been added.
        mActualTotalCost = ActualBandCost + mActualTasksCost + mActualBandResourceCost + mActualTasksResourceCost + mActualSubBandsCost

    End Sub


    ''' <summary>
    ''' Resets every rolled-up value here and, recursively, in tasks and sub bands. The itemized
    ''' actual costs are cleared, but the itemized planned values are kept.
    ''' </summary>
    Public Sub ClearAccountingValues()

        mPlannedBandValue = 0
        mPlannedBandResourceValue = 0
        mPlannedSubBandsValue = 0
        mPlannedTasksResourceValue = 0
        mPlannedTasksValue = 0
        mPlannedBandTotalValue = 0
        mPlannedTaskTotalValue = 0
        mPlannedBandTotalResourceValue = 0
        mPlannedTaskTotalResourceValue = 0
        mPlannedTotalValue = 0


        mEarnedBandValue = 0
        mEarnedBandResourceValue = 0
        mEarnedSubBandsValue = 0
        mEarnedTasksResourceValue = 0
        mEarnedTasksValue = 0
        mEarnedBandTotalValue = 0
        mEarnedTaskTotalValue = 0
        mEarnedBandTotalResourceValue = 0
        mEarnedTaskTotalResourceValue = 0
        mEarnedTotalValue = 0


        mActualBandCost = 0
        mActualCosts.Clear()
        mActualBandResourceCost = 0
        mActualSubBandsCost = 0
        mActualTasksResourceCost = 0
        mActualTasksCost = 0

        mActualBandTotalCost = 0
        mActualTaskTotalCost = 0
        mActualBandTotalResourceCost = 0
        mActualTaskTotalResourceCost = 0
        mActualTotalCost = 0

        mTasks.ClearAccountingValues()
        mSubBands.ClearAccountingValues()

    End Sub

    Public Property BandWorkType() As eWorkType
        Get
            Return mBandWorkType
        End Get
        Set(ByVal Value As eWorkType)
            mBandWorkType = Value
        End Set
    End Property

    Public Property BandWorkAmount() As Single
        Get
            Return mBandWorkAmount
        End Get
        Set(ByVal Value As Single)
            mBandWorkAmount = Value
        End Set
    End Property

    Public Property BandWorkUnits() As eFixedWorkAmountUnits
        Get
            Return mBandWorkUnits
        End Get
        Set(ByVal Value As eFixedWorkAmountUnits)
            mBandWorkUnits = Value
        End Set
    End Property


    Public Property AccountNumber() As String


        Get
            Return mAccountNumber
        End Get

        Set(ByVal Value As String)

            mAccountNumber = Value

        End Set
    End Property


    ''' <summary>
    ''' Itemized planned values, when any exist, replace the single amount. The accounting
    ''' routines read this property too.
    ''' </summary>
    Public Property PlannedBandValue() As Single
        Get

            If mPlannedValues.Count > 0 Then
                Return mPlannedValues.TotalValue
            Else
                Return mPlannedBandValue
            End If

        End Get

        Set(ByVal Value As Single)

            mPlannedBandValue = Value

        End Set
    End Property

    Public ReadOnly Property PlannedValues() As colPlannedValues

        Get
            PlannedValues = mPlannedValues
        End Get

    End Property

    Public Property EarnedBandValue() As Single

        Get

            Return mEarnedBandValue

        End Get

        Set(ByVal Value As Single)

            mEarnedBandValue = Value

        End Set
    End Property

    Public ReadOnly Property ActualCosts() As colActualCosts

        Get
            ActualCosts = mActualCosts
        End Get

    End Property

    ''' <summary>
    ''' Itemized actual costs, when any exist, replace the single amount.
    ''' </summary>
    Public Property ActualBandCost() As Single
        Get

            If mActualCosts.Count > 0 Then

                Return mActualCosts.TotalCost

            Else

                Return mActualBandCost

            End If

        End Get

        Set(ByVal Value As Single)

            mActualBandCost = Value

        End Set
    End Property

    ''' <summary>
    ''' Clears both the single amount and the itemized list, so PlannedBandValue returns 0
    ''' afterwards.
    ''' </summary>
    Public Sub ClearPlannedValues()
        mPlannedBandValue = 0
        mPlannedValues.Clear()

    End Sub

    Public Sub ClearActualCosts()
        mActualBandCost = 0
        mActualCosts.Clear()

    End Sub


    Public Property PlannedTasksValue() As Single

        Get

            Return mPlannedTasksValue

        End Get
        Set(ByVal Value As Single)
            mPlannedTasksValue = Value

        End Set
    End Property

    Public Property EarnedTasksValue() As Single

        Get

            Return mEarnedTasksValue

        End Get
        Set(ByVal Value As Single)
            mEarnedTasksValue = Value

        End Set
    End Property

    Public Property ActualTasksCost() As Single

        Get

            Return mActualTasksCost

        End Get
        Set(ByVal Value As Single)

            mActualTasksCost = Value

        End Set
    End Property

    Public Property PlannedBandResourceValue() As Single
        Get
            Return mPlannedBandResourceValue
        End Get
        Set(ByVal Value As Single)
            mPlannedBandResourceValue = Value
        End Set
    End Property

    Public Property EarnedBandResourceValue() As Single
        Get
            Return mEarnedBandResourceValue
        End Get
        Set(ByVal Value As Single)
            mEarnedBandResourceValue = Value
        End Set
    End Property

    Public Property ActualBandResourceCost() As Single
        Get
            Return mActualBandResourceCost
        End Get
        Set(ByVal Value As Single)
            mActualBandResourceCost = Value
        End Set
    End Property

    Public Property PlannedTasksResourceValue() As Single
        Get

            Return mPlannedTasksResourceValue

        End Get
        Set(ByVal Value As Single)

            mPlannedTasksResourceValue = Value

        End Set
    End Property

    Public Property EarnedTasksResourceValue() As Single
        Get

            Return mEarnedTasksResourceValue

        End Get
        Set(ByVal Value As Single)

            mEarnedTasksResourceValue = Value

        End Set
    End Property

    Public Property ActualTasksResourceCost() As Single

        Get

            Return mActualTasksResourceCost

        End Get
        Set(ByVal Value As Single)

            mActualTasksResourceCost = Value

        End Set
    End Property

    Public Property PlannedSubBandsValue() As Single

        Get

            Return mPlannedSubBandsValue

        End Get
        Set(ByVal Value As Single)

            mPlannedSubBandsValue = Value

        End Set
    End Property

    Public Property EarnedSubBandsValue() As Single

        Get

            Return mEarnedSubBandsValue

        End Get
        Set(ByVal Value As Single)

            mEarnedSubBandsValue = Value

        End Set
    End Property

    Public Property ActualSubBandsCost() As Single

        Get

            Return mActualSubBandsCost

        End Get
        Set(ByVal Value As Single)

            mActualSubBandsCost = Value

        End Set
    End Property

    Public Property PlannedTotalValue() As Single
        Get
            Return mPlannedTotalValue

        End Get
        Set(ByVal Value As Single)
            mPlannedTotalValue = Value

        End Set
    End Property

    Public Property EarnedTotalValue() As Single
        Get

            Return mEarnedTotalValue

        End Get
        Set(ByVal Value As Single)

            mEarnedTotalValue = Value

        End Set
    End Property
    Public Property ActualTotalCost() As Single
        Get
            Return mActualTotalCost

        End Get
        Set(ByVal Value As Single)

            mActualTotalCost = Value

        End Set
    End Property


    'Total Band and Sub Bands
    Public Property PlannedBandTotalValue() As Single
        Get

            Return mPlannedBandTotalValue

        End Get
        Set(ByVal Value As Single)

            mPlannedBandTotalValue = Value

        End Set
    End Property


    Public Property EarnedBandTotalValue() As Single
        Get

            Return mEarnedBandTotalValue

        End Get
        Set(ByVal Value As Single)

            mEarnedBandTotalValue = Value

        End Set
    End Property


    Public Property ActualBandTotalCost() As Single
        Get

            Return mActualBandTotalCost

        End Get
        Set(ByVal Value As Single)

            mActualBandTotalCost = Value

        End Set
    End Property

    Public Property PlannedTaskTotalValue() As Single
        Get
            Return mPlannedTaskTotalValue

        End Get
        Set(ByVal Value As Single)

            mPlannedTaskTotalValue = Value

        End Set
    End Property

    Public Property EarnedTaskTotalValue() As Single
        Get

            Return mEarnedTaskTotalValue

        End Get
        Set(ByVal Value As Single)

            mEarnedTaskTotalValue = Value

        End Set
    End Property

    Public Property ActualTaskTotalCost() As Single

        Get

            Return mActualTaskTotalCost

        End Get
        Set(ByVal Value As Single)

            mActualTaskTotalCost = Value

        End Set
    End Property

    Public Property PlannedBandTotalResourceValue() As Single
        Get

            Return mPlannedBandTotalResourceValue

        End Get
        Set(ByVal Value As Single)

            mPlannedBandTotalResourceValue = Value

        End Set
    End Property

    Public Property EarnedBandTotalResourceValue() As Single
        Get

            Return mEarnedBandTotalResourceValue

        End Get
        Set(ByVal Value As Single)

            mEarnedBandTotalResourceValue = Value

        End Set
    End Property

    Public Property ActualBandTotalResourceCost() As Single
        Get

            Return mActualBandTotalResourceCost

        End Get
        Set(ByVal Value As Single)

            mActualBandTotalResourceCost = Value

        End Set
    End Property

    Public Property PlannedTaskTotalResourceValue() As Single
        Get

            Return mPlannedTaskTotalResourceValue

        End Get
        Set(ByVal Value As Single)

            mPlannedTaskTotalResourceValue = Value

        End Set
    End Property

    Public Property EarnedTaskTotalResourceValue() As Single
        Get

            Return mEarnedTaskTotalResourceValue

        End Get
        Set(ByVal Value As Single)

            mEarnedTaskTotalResourceValue = Value

        End Set
    End Property

    Public Property ActualTaskTotalResourceCost() As Single
        Get

            Return mActualTaskTotalResourceCost

        End Get
        Set(ByVal Value As Single)

            mActualTaskTotalResourceCost = Value

        End Set
    End Property


    ''' <summary>
    ''' Recomputes the earned value of band-level resource assignments. Only assignments of type
    ''' Band are summed, and the total is reset first so repeated calls do not add up.
    ''' </summary>
    Public Sub SetEarnedValueForAssignedResources()
        'only bands can assign resources now set earned value for each resource assignment of the band

        Dim pResourceAssignment As cResourceAssignment
        mEarnedBandResourceValue = 0

        For Each pResourceAssignment In mResourceAssignments.ResourceAssignmentList

            If pResourceAssignment.AssignmentType = eResourceAssignmentType.Band Then

                mEarnedBandResourceValue += pResourceAssignment.SetEarnedValueForBand
                ' add earned value of band to earned value of resources from tasks assigned resources
                ' in SetAccountingValues of band
            End If

            'For future assignment to tasks, subbands need to be sure to sum by calling
            'accounting routines of all bands, subbands and tasks

        Next

    End Sub

    ''' <summary>
    ''' Sets the band's earned value and earned resource value from the accrual method, and returns
    ''' the earned value. For the start, middle and end methods it also sets mAccrualDay, the single
    ''' day SetAccountingValues posts to. An accrual method not listed leaves both values as they
    ''' were.
    ''' </summary>
    Private Function SetBandEarnedValue() As Single

        Dim eBandProgress As DurationProgress


        Select Case mAccrualMethod
            ' OnStart earns the full value once any direct task of this band has started; tasks of
            ' sub bands are not checked.
            Case eAccrualMethod.OnStart
                If Started = True Then

                    mEarnedBandValue = PlannedBandValue
                    mEarnedBandResourceValue = mPlannedBandResourceValue

                Else

                    mEarnedBandResourceValue = 0
                    mEarnedBandValue = 0

                End If

                ' The accrual day is set even when nothing is earned yet, so planned value still
                ' lands on the start day.
                mAccrualDay = SpanStartDay()

            Case eAccrualMethod.OnMidComplete

                If PercentComplete() >= 0.5 Then

                    mEarnedBandValue = PlannedBandValue
                    mEarnedBandResourceValue = mPlannedBandResourceValue


                Else
                    mEarnedBandResourceValue = 0

                    mEarnedBandValue = 0

                End If

                ' The accrual day is the middle of the span; SpanMidDay explains the rounding.
                mAccrualDay = SpanMidDay(mProject.ProjSpan)

            Case eAccrualMethod.OnComplete

                ' OnComplete requires every task of this band and of all its sub bands to be
                ' complete.
                If IsCompleted() Then
                    mEarnedBandValue = PlannedBandValue
                    mEarnedBandResourceValue = mPlannedBandResourceValue

                Else
                    mEarnedBandResourceValue = 0
                    mEarnedBandValue = 0

                End If

                mAccrualDay = SpanEndDay()

                ' for to 1/2 earn on Midpoint or at 50% Complete.
                ' it is an appropriate Option see their "Accounting and Earned Value with Dalrelia 2.7Beta.pdf" in the EV dir.


            Case eAccrualMethod.OnUpdateDate

                ' OnUpdateDate does not pick a day here. It compares the project update day with
                ' an accrual day set elsewhere. Without an update day or an accrual day, nothing
                ' is earned.
                If mProject.ProjectUpdateDay Is Nothing = False Then


                    If mAccrualDay Is Nothing = False Then

                        If mProject.ProjectUpdateDay >= mAccrualDay Then

                            mEarnedBandValue = PlannedBandValue
                            mEarnedBandResourceValue = mPlannedBandResourceValue

                        Else
                            mEarnedBandResourceValue = 0
                            mEarnedBandValue = 0

                        End If

                    Else

                        mEarnedBandResourceValue = 0
                        mEarnedBandValue = 0

                    End If

                Else

                    mEarnedBandResourceValue = 0
                    mEarnedBandValue = 0

                End If


                'Do not set Accrual Day for On Specified Dates

            Case eAccrualMethod.OnPercentWorkComplete

                ' Progress is recalculated so the earned share reflects the latest task durations.
                eBandProgress = Progress(True)

                If eBandProgress.DurationDaysComplete >= eBandProgress.DurationDays Then
                    'if 100% complete add all value
                    mEarnedBandValue = PlannedBandValue
                    mEarnedBandResourceValue = mPlannedBandResourceValue

                End If

                ' Earned value is the planned value times the completed share. Example: planned
                ' 1,200 with 3 of 12 duration days done gives 300. With no duration, both values
                ' are 0.
                If eBandProgress.DurationDays > 0 Then

                    'If Not complete - complete % are added to the value day as the task is worked on - not all at the end.
                    Dim dPercentComplete As Double = eBandProgress.DurationDaysComplete / eBandProgress.DurationDays
                    Dim dPlannedBandValue As Double
                    Dim dPlannedBandResourceValue As Double

                    dPlannedBandValue = PlannedBandValue * dPercentComplete
                    mEarnedBandValue = dPlannedBandValue

                    dPlannedBandResourceValue = mPlannedBandResourceValue * dPercentComplete
                    mEarnedBandResourceValue = dPlannedBandResourceValue

                Else

                    mEarnedBandResourceValue = 0
                    mEarnedBandValue = 0

                End If


        End Select

        Return mEarnedBandValue

    End Function
    ''' <summary>
    ''' The middle of the span as a date. Half of an odd day count keeps its fraction, so a 7-day
    ''' span gives the start plus 3.5 days, at midday.
    ''' </summary>
    Public Function SpanMidDate() As Date
        Dim iSpanDays As Integer

        iSpanDays = SpanDays()

        SpanMidDate = mSpanStart.AddDays(iSpanDays / 2)

    End Function

    Public Function SpanMidDay(ByVal pProjectSpan As cProjectSpan) As cCalendarDay
        Dim iSpanDays As Integer
        Dim dStartDate As Date
        Dim spStartDate As String
        Dim pDay As cCalendarDay

        iSpanDays = SpanDays()

        ' CInt rounds halves to even. A 7-day span gives the start plus 4 days, and a 5-day span
        ' the start plus 2.
        dStartDate = mSpanStart.AddDays(CInt(iSpanDays / 2))

        pDay = pProjectSpan.Days.Item(dStartDate)

        Return pDay

    End Function

    ''' <summary>
    ''' True when any direct task of this band has started; tasks of sub bands are ignored.
    ''' </summary>
    Public ReadOnly Property Started() As Boolean

        Get

            For Each pTask As cTask In mTasks.TaskList

                If pTask.Started() Then

                    Return True

                End If

            Next

            Return False

        End Get

    End Property


    ''' <summary>
    ''' Choosing Task clears the band's accrual day. Any other method also sets Band on the sub band
    ''' collection.
    ''' </summary>
    Public Property AccountingMethod() As eAccountingMethod

        Get

            Return mAccountingMethod

        End Get

        Set(ByVal Value As eAccountingMethod)

            mAccountingMethod = Value
            If Value = eAccountingMethod.Task Then
                mAccrualDay = Nothing
            Else
                mSubBands.AccountingMethod = eAccountingMethod.Band
            End If
        End Set
    End Property


    Public ReadOnly Property AccountingMethodName() As String

        Get

            Select Case mAccountingMethod

                Case eAccountingMethod.Task

                    Return "Activity"

                Case eAccountingMethod.Band

                    Return "Band"

                ' Unknown methods are shown as Activity, the same as Task.
                Case Else

                    Return "Activity"

            End Select

        End Get

    End Property


    Public Property AccrualMethod() As eAccrualMethod

        Get

            Return mAccrualMethod

        End Get

        Set(ByVal Value As eAccrualMethod)

            mAccrualMethod = Value

        End Set
    End Property

    Public Property AccrualDay() As cCalendarDay

        Get

            Return mAccrualDay

        End Get

        Set(ByVal Value As cCalendarDay)

            mAccrualDay = Value

        End Set

    End Property

    Public ReadOnly Property AccrualDate() As Date

        Get

            If mAccrualDay Is Nothing = False Then

                Return mAccrualDay.DayDate

            Else

                ' Returning Nothing from a Date property gives Date.MinValue, which callers see
                ' when no accrual day is set.
                Return Nothing

            End If

        End Get
    End Property


    Public Function AccrualMethodName() As String

        Select Case mAccrualMethod

            Case eAccrualMethod.OnStart

                Return "OnStart"

            Case eAccrualMethod.OnComplete

                Return "OnComplete"

            Case eAccrualMethod.OnMidComplete

                Return "On1/2Complete"

            Case eAccrualMethod.OnPercentWorkComplete

                Return "On%WorkComplete"

            ' Methods without their own label, such as OnUpdateDate and OnSpecifiedDate, are shown
            ' as On%WorkComplete.
            Case Else

                Return "On%WorkComplete"

        End Select


    End Function


    ''' <summary>
    ''' Adds pTask to this band. It goes on the first free row below the band or, if none fits, on
    ''' the first of five new rows at the end of the chart. The band span is recomputed only when
    ''' pResetBandSpan is True.
    ''' </summary>
    Public Sub AddTaskToBandAndRow(ByVal pTask As cTask, ByVal pChartRows As colChartRows, ByVal pResetBandSpan As Boolean, ByVal pDalreliaTasksDateMinGap As Integer, ByVal pDalreliaTasksNameResetToTaskLength As Boolean)

        Dim pNewBandRow As cChartRow
        Dim lRowIndex As Integer

        If pTask Is Nothing Then

            Debug.Print("AddTasksToSelectedBand: FirstYTask is nothing")

        Else

            If Not AddTaskToExistingRow(pTask, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength) Then
                pChartRows.AddRows(5)

                ' Count - 4 is the first of the five rows just added.
                pNewBandRow = pChartRows(pChartRows.Count - 4)

                If pNewBandRow Is Nothing Then

                    Debug.Print("Error - cBand:AddTaskToBandAndRow - Cannot create Row:" & (pChartRows.Count - 4))
                    Exit Sub

                End If

                lRowIndex = pNewBandRow.Tasks.Add(pTask, False)
                pTask.TaskRow = lRowIndex
                pTask.ChartRow = pNewBandRow

            End If

            ' The task joins the band's collection only after it has a row.
            mTasks.Add(pTask, False)
            pTask.Band = Me
            If pResetBandSpan Then ResetSpanFromRootBand()

        End If

    End Sub

    ''' <summary>
    ''' Pastes a group of tasks at the row and day the user picked. The first task in Y order goes
    ''' to pAtRow, and every other task keeps its row distance from the first. Example: tasks on
    ''' rows 10 and 12 dropped at row 20 land on rows 20 and 22. The other tasks are placed only
    ''' when the first one was added.
    ''' </summary>
    Public Sub AddTasks(ByVal pTasks As colTasks, ByVal pAtRow As cChartRow, ByVal pAtDay As cCalendarDay, ByVal pChartRows As colChartRows, ByVal pResetBandSpan As Boolean)


        Dim bSetFirstTask As Boolean = False
        Dim pOtherTask As cTask 'copy of original FirstYtask
        Dim pFirstYTask As cTask = pTasks.FirstYTask
        Dim pTask As cTask
        Dim lFirstTask_OriginalBand_FirstRowID As Integer
        Dim oriBand As cBand
        Dim lMouseRowID As Integer

        Dim sBandName As String
        Dim spText As String
        Dim spDayName As String
        Dim iTaskDayOffset As Integer
        Dim iRowOffset As Integer
        Dim dMouseRowDate As Date
        Dim lSecondPlusTaskBandFirstRowID As Integer
        Dim lSecondPlusTaskRowOffset As Integer
        Dim lSecondPlusTaskRowID As Integer
        Dim pNewBandRow As cChartRow

        If pAtRow Is Nothing Then

            Debug.Print("AddTasksToSelectedBand: mouseatrow is nothing")

        ElseIf pFirstYTask Is Nothing Then

            Debug.Print("AddTasksToSelectedBand: FirstYTask is nothing")

        Else

            'assumes that  there are tasks in the band  and is only called when there are tasks (due to a test when the user chooses Add Tasks 
            With pFirstYTask

                lFirstTask_OriginalBand_FirstRowID = .ChartRow.ID

                oriBand = .Band

                lMouseRowID = pAtRow.ID

                ' Row distance from the first task's current row to the drop row.
                iRowOffset = lMouseRowID - lFirstTask_OriginalBand_FirstRowID

                'Sorted by y then x
                dMouseRowDate = pAtDay.DayDate 'as date
                iTaskDayOffset = dMouseRowDate.Subtract(.StartDay.DayDate).Days

                'Add Band to to Chart Row
                'Currently .AddToRowAndBand only adds one task to the the band (the picked task) 

                If .AddToRowAndBand(pAtRow, Me, pResetBandSpan) Then

                    bSetFirstTask = True

                    If pTasks.Count > 1 Then

                        For Each pTask In pTasks.TaskList

                            If pTask.ID <> pFirstYTask.ID Then

                                lSecondPlusTaskRowOffset = pTask.ChartRow.ID - lFirstTask_OriginalBand_FirstRowID
                                lSecondPlusTaskRowID = lMouseRowID + lSecondPlusTaskRowOffset
                                lSecondPlusTaskBandFirstRowID = lFirstTask_OriginalBand_FirstRowID + iRowOffset + lSecondPlusTaskRowOffset

                                ' When a target row is past the end, rows are added to reach it
                                ' plus five spare. Example: 30 rows and target row 33 add 8.
                                If lSecondPlusTaskRowID > pChartRows.Count Then
                                    pChartRows.AddRows((lSecondPlusTaskRowID - pChartRows.Count) + 5)
                                End If

                                pNewBandRow = pChartRows.Item(lSecondPlusTaskRowID)

                                If pNewBandRow Is Nothing Then

                                    Debug.Print("AddTasksToSelectedBand: mNewBandRow is nothing, ID:{0}", lSecondPlusTaskBandFirstRowID)
                                    Exit Sub

                                End If


                                If pTask.AddToRowAndBand(pNewBandRow, Me, pResetBandSpan) Then

                                    'added
                                Else

                                    Debug.Print("AddTasksToSelectedBand: AddTask Failed")

                                End If

                            End If

                        Next

                    End If

                End If

            End With

        End If

    End Sub

    Public Property PageOffset() As Integer

        Get
            PageOffset = mPageOffset
        End Get

        Set(ByVal Value As Integer)
            mPageOffset = Value
        End Set
    End Property


    ''' <summary>
    ''' The row just above the band's row.
    ''' </summary>
    Public ReadOnly Property ParentRow() As cChartRow

        Get
            Return mChartRow.PrevRow
        End Get

    End Property

    ''' <summary>
    ''' The parent is set through the property, so level and WBS are computed.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByRef pProperties As cProperties, ByVal pParentBand As cBand)

        Me.New(pProject, pProperties)

        ParentBand = pParentBand

        mName = "New Band"

    End Sub


    ''' <summary>
    ''' Creates a band with a given ID and places it on the first empty row, or on the last empty
    ''' row from the bottom.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pID As Long, ByRef pProperties As cProperties, ByVal pRows As colChartRows, Optional ByVal pFirstEmptyRow As Boolean = True)

        Me.New(pProject, pProperties)

        mName = "New Band"

        mBandNotes = New colTextBoxes(pProject)

        mID = pID

        If pFirstEmptyRow Then
            AddBandToFirstEmptyRow(pRows, 0)
        Else
            AddBandToLastEmptyRowFromBottom(pRows)
        End If
    End Sub

    ''' <summary>
    ''' Puts the band on the first empty row that FirstEmptyRow returns, or on pStartRow when that
    ''' is further down. When there is no empty row, rows are added at the end and the band takes
    ''' the first new one. The band is added to the row's band list and mChartRow is set.
    ''' </summary>
    Public Sub AddBandToFirstEmptyRow(ByVal pRows As colChartRows, Optional ByVal pStartRow As Integer = 0)

        Dim iTryingRow As Integer, iaddRows As Integer
        Dim pNewBandRow As cChartRow

        If pRows Is Nothing Then

        Else
            pNewBandRow = pRows.FirstEmptyRow(2)
            Dim pBand As cBand

            If pNewBandRow Is Nothing = True Then

                ' Ten spare rows are added, or enough to reach pStartRow + 1 plus ten. Example: 50
                ' rows and pStartRow 60 try row 61 and add 21 rows, giving 71.
                iaddRows = 10
                iTryingRow = pRows.Count + 1

                If pStartRow > iTryingRow Then

                    iTryingRow = pStartRow + 1
                    iaddRows = iTryingRow - pRows.Count + 10

                End If

                pRows.AddRows(iaddRows)
                pNewBandRow = pRows(iTryingRow)

                If pNewBandRow Is Nothing Then
                    'Shouldn't happen
                    Debug.Print("AddTasksToSelectedBand: mNewBandRow is nothing, ID:{0}", iTryingRow)
                    Exit Sub

                End If

            Else

                ' An empty row above pStartRow is passed over in favour of pStartRow, adding rows
                ' when needed.
                If pStartRow > 0 Then

                    If pNewBandRow.ChartRowNumber < pStartRow Then

                        If pStartRow > pRows.LastRow.ID Then

                            iaddRows = (pStartRow - pRows.LastRow.ChartRowNumber)
                            pRows.AddRows(iaddRows)

                        End If

                        pNewBandRow = pRows(pStartRow)

                        If pNewBandRow Is Nothing Then
                            'Shouldn't happen
                            Debug.Print("AddTasksToSelectedBand: mNewBandRow2 is nothing, ID:{0}", iTryingRow)
                            Exit Sub

                        End If

                    End If

                End If

            End If

            pNewBandRow.Bands.Add(Me)
            mChartRow = pNewBandRow

        End If
    End Sub


    ''' <summary>
    ''' Moves the band toward the bottom of the chart. If the last row holds a band or task, ten
    ''' rows are added and the row after it is used; otherwise the search climbs from the last row
    ''' through PrevEmptyRow.
    ''' </summary>
    Public Sub MoveToLastEmptyRowFromBottom(ByVal pRows As colChartRows)

        Dim iNewBandRow As Integer
        Dim pNewBandRow As cChartRow
        Dim pRow As cChartRow

        If pRows Is Nothing Then

        Else

            pNewBandRow = pRows.LastRow

            If pNewBandRow Is Nothing = True Then

                pRows.AddRows(10)
                pNewBandRow = pRows.LastRow

                If pNewBandRow Is Nothing Then
                    'Shouldn't happen
                    Debug.Print("MoveToLastEmptyRowFromBottom: mNewBandRow is nothing, ID:{0}", iNewBandRow)
                    Exit Sub

                End If

            End If


            If pNewBandRow.Bands.Count > 0 Or pNewBandRow.Tasks.Count > 0 Then

                iNewBandRow = pNewBandRow.ID
                pRows.AddRows(10)
                iNewBandRow = iNewBandRow + 1

                pNewBandRow = pRows.Item(iNewBandRow)

            Else

                pNewBandRow = pNewBandRow.PrevEmptyRow

            End If

            pRow = pNewBandRow
            iNewBandRow = pNewBandRow.ID

            ' The climb stops when PrevEmptyRow returns the row it was given or when row 1 is
            ' reached.
            Do Until iNewBandRow <= 1
                pRow = pNewBandRow.PrevEmptyRow

                If pRow Is pNewBandRow Then Exit Do

                pNewBandRow = pRow
                iNewBandRow = pNewBandRow.ID

            Loop

            If pNewBandRow Is Nothing Then
                pNewBandRow = pRows.LastRow

            End If

            ' MoveToNewRow refuses frozen or user-restricted bands, so such a band stays where it
            ' is.
            MoveToNewRow(pNewBandRow)

        End If

    End Sub


    ''' <summary>
    ''' Same row search as MoveToLastEmptyRowFromBottom, for a band not yet on a row; the band is
    ''' only added to the row, not moved.
    ''' </summary>
    Public Sub AddBandToLastEmptyRowFromBottom(ByVal pRows As colChartRows)

        Dim iNewBandRow As Integer
        Dim pNewBandRow As cChartRow
        Dim pRow As cChartRow

        If pRows Is Nothing Then

        Else

            pNewBandRow = pRows.LastRow 'Gets the row based on the object's ID


            If pNewBandRow Is Nothing = True Then

                pRows.AddRows(10)
                pNewBandRow = pRows.LastRow

                If pNewBandRow Is Nothing Then
                    'Shouldn't happen
                    Debug.Print("AddBandToLastEmptyRowFromBottom: mNewBandRow is nothing, ID:{0}", iNewBandRow)
                    Exit Sub

                End If

            End If


            If pNewBandRow.Bands.Count > 0 Or pNewBandRow.Tasks.Count > 0 Then

                iNewBandRow = pNewBandRow.ID
                pRows.AddRows(10)
                iNewBandRow = iNewBandRow + 1

                pNewBandRow = pRows.Item(iNewBandRow)

            Else

                pNewBandRow = pNewBandRow.PrevEmptyRow

            End If

            pRow = pNewBandRow
            iNewBandRow = pNewBandRow.ID

            Do Until iNewBandRow <= 1

                pRow = pNewBandRow.PrevEmptyRow

                If pRow Is pNewBandRow Then Exit Do

                pNewBandRow = pRow
                iNewBandRow = pNewBandRow.ID

            Loop

            If pNewBandRow Is Nothing Then pNewBandRow = pRows.LastRow

            pNewBandRow.Bands.Add(Me)
            mChartRow = pNewBandRow

        End If

    End Sub


    ''' <summary>
    ''' Minimal constructor. It leaves mTasks, mSubBands and mBandName unset, so members that use
    ''' them need those assigned first.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)

        mProject = pProject
        mBandNotes = New colTextBoxes(pProject)

        mResourceAssignments = New colResourceAssignments(mProject, Me)

    End Sub

    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pProperties As cProperties)

        mProject = pProject
        mName = "New Band"
        mBandNotes = New colTextBoxes(pProject)

        CreateNewBand(pProject, pProperties)

    End Sub

    ''' <summary>
    ''' The end day is the start day plus BandDefaultNewBarLengthDays and may change as tasks are
    ''' added. A Nothing start day leaves the end unset.
    ''' </summary>
    Public Sub New(ByRef pBandName As String, ByVal pProject As cDalreliaProject, ByRef pProperties As cProperties, ByVal pStartDay As cCalendarDay)

        'Band Span May be adjusted when Tasks are added

        mProject = pProject


        mName = pBandName


        SpanStartDay = pStartDay
        If Not mSpanStartDay Is Nothing Then

            SpanEndDay = mSpanStartDay + My.Settings.BandDefaultNewBarLengthDays

        End If

        mBandNotes = New colTextBoxes(pProject)

        CreateNewBand(pProject, pProperties)
        'Add Band to Band Collection - Tasks Must be added later.


        'Assign band to a row.

    End Sub

    ''' <summary>
    ''' Builds a master band from a checked-in band, keeping its ID and GUID so it matches the entry
    ''' in the file. Tasks and sub bands start empty and are added later.
    ''' </summary>
    Public Sub New(ByVal pMasterProject As cDalreliaProject, ByVal pCheckInBand As cBand)

        With pCheckInBand

            mBandNotes = New colTextBoxes(pMasterProject)
            mName = .Name
            mProject = pMasterProject
            mGUID = pCheckInBand.gID 'Setting this value with use correctly existing or new bands are saved in the XML file
            mID = .ID

            'Now assigns all properties of the band including the property set
            mProperties = pMasterProject.PropertiesCollection.ItemGUIDof(.Properties.gID)

            ' Falls back to the first property set when no set matches.
            If mProperties Is Nothing Then

                mProperties = pMasterProject.PropertiesCollection.FirstPropertySet

            End If

            mTasks = New colTasks(pMasterProject) 'tasks assigned to this band when added
            mSubBands = New colBands(pMasterProject, mProperties)
            mSubBands.Name = "--Sub Band Collection for Band:" & mID.ToString & "-" & mName
            mSubBands.ParentBand = Me
            mBandLineColor = pMasterProject.PropertiesChart.BandLineBackgroundColor

            mUseCustomColors = False

            mBandSummaryCustomColor = My.Settings.ColorChartBandLine
            mBandSummaryCustomTransparency = My.Settings.ColorChartBandLineTransparency
            mBandSummaryEndCustomColor = My.Settings.ColorChartBandLineEnd
            mBandSummaryEndCustomTransparency = My.Settings.ColorChartBandLineEndTransparency

            mBandSummaryBarCustomLineStyle = New cLineStyle(mBandSummaryCustomColor, My.Settings.BandDefaultBarWidthInches, My.Settings.BandDefaultBarDashStyle, sPixelsXPerInch)
            mBandSummaryBarEndCustomLineStyle = New cLineStyle(mBandSummaryEndCustomColor, My.Settings.BandDefaultBarEndWidthInches, My.Settings.BandDefaultBarEndDashStyle, sPixelsXPerInch)
            BandSummaryBarEndHeightCustomInches = My.Settings.BandDefaultBarEndHeightInches


            mBandName = New cTextBox(pMasterProject, mName, Me)

            mUsersOfBand = .UsersOfBand.Clone
            mUserRestricted = .UserRestricted

            mBandWorkAmount = 0


            mBandWorkType = My.Settings.AccountingDefaultWorkType
            mBandWorkUnits = My.Settings.AccountingDefaultWorkUnits


            mResourceAssignments = New colResourceAssignments(mProject, Me)

            mProject = pMasterProject
            mProjSpan = pMasterProject.ProjSpan

        End With


    End Sub

    ''' <summary>
    ''' Chooses the property set for this band in pToProject. Within the same project it returns the
    ''' band's own set. For another project it uses the set mapped in the paste dialog when its GUID
    ''' differs from this band's set. Otherwise it copies the source project's property set and
    ''' gives the copy the mapped calendar or a copy of the calendar. pPasteToCalendars must be
    ''' given for another project. Returns Nothing on any error.
    ''' </summary>
    Public Function CopyBandPropertiesAcrossProjects(ByVal pFromProject As cDalreliaProject, ByVal pToProject As cDalreliaProject, Optional ByVal pPasteToCalendars As frmPasteToDifferentProject = Nothing) As cProperties

        'When cloning an existing band from another project determine if the property set exists in the
        ' MasterProject by looking for a matching Global ID and Name  - if not copy or return existing

        Try

            If pToProject.globalID <> pFromProject.globalID Then

                'Check if copying band to a different prject
                Dim pNewCopyProp As cProperties = pPasteToCalendars.GetPasteToClass(mProperties)

                If pNewCopyProp Is Nothing = True Then

                    'New copy
                    Dim pNewProperty As cProperties = pToProject.PropertiesCollection.CopyClassProperties(pToProject, pFromProject.Properties)
                    ' Copies are renamed with the source project ID. Example: project 3 and set
                    ' "Standard" give "Project 3-Standard".
                    pNewProperty.Name = "Project " & pFromProject.ID.ToString & "-" & pNewProperty.Name
                    Dim MatchingCalendar As cCalendar
                    Dim NewCopyCalendar As cCalendar 'preserve ID of master and different names?

                    MatchingCalendar = pPasteToCalendars.GetPasteToCalendar(pNewProperty.ClassCalendar)

                    If MatchingCalendar Is Nothing = True Then

                        NewCopyCalendar = pToProject.ProjSpan.Calendars.CopyCalendar(pToProject, pNewProperty.ClassCalendar, mProject.ProjSpan)
                        NewCopyCalendar.Name = "Project " & mProject.ID.ToString & "-" & NewCopyCalendar.Name
                        pNewProperty.ClassCalendar = NewCopyCalendar

                    Else

                        ' A mapped calendar with a different GUID is used as is; one with the same
                        ' GUID is copied again and renamed.
                        If MatchingCalendar.globalID <> pNewProperty.ClassCalendar.globalID Then
                            'this is a different calendar - no identifying data - assign to new property set
                            NewCopyCalendar = MatchingCalendar
                            pNewProperty.ClassCalendar = NewCopyCalendar


                        Else

                            'This calendar did not match the calendar from the original project
                            'a copy was made and the select calendar returns the same project - copy this calendar again.
                            NewCopyCalendar = pToProject.ProjSpan.Calendars.CopyCalendar(pToProject, pNewProperty.ClassCalendar, mProject.ProjSpan)
                            NewCopyCalendar.Name = "Project " & mProject.ID.ToString & "-" & NewCopyCalendar.Name
                            pNewProperty.ClassCalendar = NewCopyCalendar

                        End If
                    End If

                    Return pNewProperty

                Else

                    If pNewCopyProp.globalID <> mProperties.globalID Then

                        Return pNewCopyProp

                    End If
                    Dim pNewProperty As cProperties = pToProject.PropertiesCollection.CopyClassProperties(pToProject, pFromProject.Properties)

                    pNewProperty.Name = "Project " & pFromProject.ID.ToString & "-" & pNewProperty.Name
                    Dim MatchingCalendar As cCalendar
                    Dim NewCopyCalendar As cCalendar 'preserve ID of master and different names?

                    MatchingCalendar = pPasteToCalendars.GetPasteToCalendar(pNewProperty.ClassCalendar)

                    If MatchingCalendar Is Nothing = True Then

                        NewCopyCalendar = pToProject.ProjSpan.Calendars.CopyCalendar(pToProject, pNewProperty.ClassCalendar, mProject.ProjSpan)
                        NewCopyCalendar.Name = "Project " & mProject.ID.ToString & "-" & NewCopyCalendar.Name
                        pNewProperty.ClassCalendar = NewCopyCalendar


                    Else

                        If MatchingCalendar.globalID <> pNewProperty.ClassCalendar.globalID Then
                            'this is a different calendar - no identifying data - assign to new property set
                            NewCopyCalendar = MatchingCalendar
                            pNewProperty.ClassCalendar = NewCopyCalendar

                        Else
                            'This calendar did not match the calendar from the original project
                            'and a copy was made and the select calendar returns the same project - copy this calendar again.
                            NewCopyCalendar = pToProject.ProjSpan.Calendars.CopyCalendar(pToProject, pNewProperty.ClassCalendar, mProject.ProjSpan)
                            NewCopyCalendar.Name = "Project " & mProject.ID.ToString & "-" & NewCopyCalendar.Name
                            pNewProperty.ClassCalendar = NewCopyCalendar

                        End If
                    End If

                    Return pNewProperty

                End If

            Else

                Return mProperties

            End If

        Catch ex As Exception

            Return Nothing

        End Try


    End Function

    ''' <summary>
    ''' Shared setup for new bands: a fresh GUID, ID 0 until a collection assigns one, empty task
    ''' and sub band collections, default colors and line styles, and default accounting values.
    ''' With restricted editing, the current user is listed for the band; if that fails, a message
    ''' is shown and the band is still created.
    ''' </summary>
    Private Sub CreateNewBand(ByVal pProject As cDalreliaProject, ByVal pProperties As cProperties)

        'Called to create a new band with a file name for handling

        Dim pClass As cProperties
        Dim pCalendar As cCalendar

        mProperties = pProperties


        mProject = pProject
        mProjSpan = pProject.ProjSpan 'assign band to project span

        mGUID = System.Guid.NewGuid
        mID = 0 'Setting this value with use correctly existing or new bands are saved in the XML file

        'Now assigns all properties of the band including the property set
        mTasks = New colTasks(pProject)
        mSubBands = New colBands(pProject, pProperties)
        mSubBands.Name = "--Sub Band Collection for Band:" & mID.ToString & "-" & mName
        mSubBands.ParentBand = Me
        mResourceAssignments = New colResourceAssignments(mProject, Me)
        mBandLineColor = pProject.PropertiesChart.BandLineBackgroundColor

        mUseCustomColors = False

        With My.Settings
            mBandSummaryCustomColor = .ColorChartBandLine
            mBandSummaryCustomTransparency = .ColorChartBandLineTransparency
            mBandSummaryEndCustomColor = .ColorChartBandLineEnd
            mBandSummaryEndCustomTransparency = .ColorChartBandLineEndTransparency

            mBandSummaryBarCustomLineStyle = New cLineStyle(mBandSummaryCustomColor, .BandDefaultBarWidthInches, .BandDefaultBarDashStyle, sPixelsXPerInch)
            mBandSummaryBarEndCustomLineStyle = New cLineStyle(mBandSummaryEndCustomColor, .BandDefaultBarEndWidthInches, .BandDefaultBarEndDashStyle, sPixelsXPerInch)
            BandSummaryBarEndHeightCustomInches = .BandDefaultBarEndHeightInches

        End With

        mBandName = New cTextBox(pProject, mName, Me)

        If mProject.sProjectRestrictEditing Then

            If mUsersOfBand.AddUserWithName(sDalreliaUserName, mProject.UsersForProject) = False Then

                MsgBox("Invalid User: " & sDalreliaUserName)

            End If

        End If
        ' New bands account by task and accrue by the default band accrual setting.
        mAccountingMethod = eAccountingMethod.Task
        mAccrualMethod = My.Settings.AccountingDefaultAccrualMethodBand
        mBandWorkAmount = 0
        mBandWorkType = My.Settings.AccountingDefaultWorkType
        mBandWorkUnits = My.Settings.AccountingDefaultWorkUnits

    End Sub

    Public Property ID() As Long

        Set(ByVal Value As Long)

            mID = Value

        End Set

        Get

            Return mID

        End Get

    End Property

    Public Property gID() As Guid

        Set(ByVal Value As Guid)

            mGUID = Value

        End Set

        Get

            Return mGUID

        End Get

    End Property

    Public ReadOnly Property globalID() As String

        Get

            Return mGUID.ToString

        End Get

    End Property


    Public Property MspUniqueID() As Long

        Set(ByVal Value As Long)

            mMspUniqueID = Value

        End Set

        Get

            Return mMspUniqueID

        End Get

    End Property

    Public Property ClonedFromID() As Long

        Get
            Return mClonedFromID
        End Get
        Set(ByVal Value As Long)
            mClonedFromID = Value
        End Set

    End Property


    ''' <summary>
    ''' A root band always prints; a sub band prints when its parent is expanded for print.
    ''' </summary>
    Public ReadOnly Property IsVisibleForPrint() As Boolean
        Get

            If ParentBand Is Nothing Then

                Return True

            Else

                Return ParentBand.IsExpandedForPrint

            End If


        End Get
    End Property

    ''' <summary>
    ''' Computed from whether this band or its parent is expanded and whether this band is visible.
    ''' The value set is stored for Save and not used by the getter.
    ''' </summary>
    Public Property IsExpandedForPrint() As Boolean

        Get

            If ParentBand Is Nothing Then
                If mIsExpanded Then
                    Return True
                Else
                    Return False
                End If
            Else 'if not then return the subbands parent is expanded
                If ParentBand.mIsExpanded And mIsVisible Then
                    Return True
                Else
                    Return False
                End If
            End If

        End Get

        Set(ByVal Value As Boolean)

            mIsExpandedForPrint = Value

        End Set
    End Property


    ''' <summary>
    ''' Toggles through Freeze and Thaw, which also reach the sub bands.
    ''' </summary>
    Public Sub ToggleFrozen()

        If mFrozen Then

            mFrozen = False
            Thaw()

        Else

            mFrozen = True
            Freeze()

        End If

    End Sub

    Public Property HideActivities() As Boolean
        Get
            Return mHideActivities

        End Get

        Set(ByVal Value As Boolean)

            mHideActivities = Value

        End Set
    End Property

    ''' <summary>
    ''' Setting this freezes or thaws this band's tasks and its sub bands.
    ''' </summary>
    Public Property Frozen() As Boolean

        Get

            Return mFrozen

        End Get

        Set(ByVal Value As Boolean)

            mFrozen = Value
            If mFrozen = False Then

                mTasks.Thaw()
                mSubBands.Thaw()


            Else

                mTasks.Freeze()
                mSubBands.Freeze()

            End If

        End Set
    End Property

    Public Sub Freeze()

        'recursive thanks to colBand.Freeze and coltasks.freeze()
        mFrozen = True
        mTasks.Freeze()
        mSubBands.Freeze()

    End Sub

    Public Sub Thaw()

        mFrozen = False
        mTasks.Thaw()
        mSubBands.Thaw()

    End Sub

    ''' <summary>
    ''' The toggle reaches only this band's tasks, not its sub bands.
    ''' </summary>
    Public Sub ToggleUserRestrict()

        If mUserRestricted Then

            mUserRestricted = False
            UserUnRestrict()

        Else

            mUserRestricted = True
            UserRestrict()

        End If

    End Sub

    ''' <summary>
    ''' Setting this pushes the restriction to this band's tasks and all sub bands. UserRestrict and
    ''' UserUnRestrict change only this band's tasks.
    ''' </summary>
    Public Property UserRestricted() As Boolean

        Get

            Return mUserRestricted

        End Get
        Set(ByVal Value As Boolean)

            mUserRestricted = Value

            If mUserRestricted = False Then

                mTasks.UserUnRestrict()
                mSubBands.UserUnRestrict()

            Else

                mTasks.UserRestrict()
                mSubBands.UserRestrict()

            End If
        End Set
    End Property

    Public Sub UserRestrict()

        mUserRestricted = True
        mTasks.UserRestrict()

    End Sub

    Public Sub UserUnRestrict()

        mUserRestricted = False
        mTasks.UserUnRestrict()

    End Sub

    Public Property Properties() As cProperties
        Get
            Properties = mProperties
        End Get
        Set(ByVal Value As cProperties)
            mProperties = Value
        End Set
    End Property

    Public Property ProjectAllRowNumberStart() As Integer

        Get
            ProjectAllRowNumberStart = mProjectAllRowNumberStart

        End Get

        Set(ByVal Value As Integer)

            mProjectAllRowNumberStart = Value

        End Set

    End Property
    Public Property ProjectAllRowNumberFinish() As Integer

        Get
            ProjectAllRowNumberFinish = mProjectAllRowNumberFinish

        End Get

        Set(ByVal Value As Integer)

            mProjectAllRowNumberFinish = Value

        End Set
    End Property

    Public Property PrintProjectRowNumberStart() As Integer

        Get
            PrintProjectRowNumberStart = mPrintProjectRowNumberStart

        End Get

        Set(ByVal Value As Integer)

            mPrintProjectRowNumberStart = Value

        End Set

    End Property

    Public Property PrintProjectRowNumberFinish() As Integer

        Get
            PrintProjectRowNumberFinish = mPrintProjectRowNumberFinish

        End Get

        Set(ByVal Value As Integer)

            mPrintProjectRowNumberFinish = Value

        End Set
    End Property


    ''' <summary>
    ''' Reads the row's print number. The value set here is only kept for Save.
    ''' </summary>
    Public Property PrintBandRowNumber() As Integer
        Get
            Return mChartRow.PrintRowNumber

        End Get

        Set(ByVal Value As Integer)

            mPrintBandRowNumber = Value

        End Set
    End Property

    Public Property PrintPageNumberStart() As Integer
        Get
            PrintPageNumberStart = mPrintPageNumberStart

        End Get

        Set(ByVal Value As Integer)

            mPrintPageNumberStart = Value

        End Set
    End Property

    Public Property PrintPageNumberFinish() As Integer
        Get
            PrintPageNumberFinish = mPrintPageNumberFinish

        End Get


        Set(ByVal Value As Integer)

            mPrintPageNumberFinish = Value

        End Set
    End Property

    Public Property BandNodeKeepExpandedOnHeightChange() As Boolean

        Get

            BandNodeKeepExpandedOnHeightChange = mBandNodeKeepExpandedOnHeightChange

        End Get

        Set(ByVal Value As Boolean)

            mBandNodeKeepExpandedOnHeightChange = Value

        End Set

    End Property


    ''' <summary>
    ''' Default property: True when pY lies within the band's row, edges included. Example: a row at
    ''' Y 100 with height 20 accepts 100 to 120.
    ''' </summary>
    Default Public ReadOnly Property ContainsYInSummaryRow(ByVal pY As Integer) As Boolean
        Get


            If mChartRow Is Nothing Then Return False

            Dim pRec As Rectangle = mChartRow.Bounds

            If pRec.Y <= pY And pRec.Y + pRec.Height >= pY Then
                Return True
            Else
                Return False
            End If

        End Get

    End Property


    ''' <summary>
    ''' Same count as TotalSubBands, returned as a Long.
    ''' </summary>
    Public ReadOnly Property SubBandCount() As Long
        'get count of subbands of all levels
        Get

            SubBandCount = 0

            If mSubBands Is Nothing = False Then

                SubBandCount = mSubBands.Count

                For Each pBand As cBand In mSubBands.BandList

                    SubBandCount += pBand.SubBandCount

                Next

            End If

        End Get

    End Property


    Public Property MaxOutlineLevel() As Integer


        Get
            Return mMaxOutlineLevel


        End Get

        Set(ByVal Value As Integer)

            mMaxOutlineLevel = Value

        End Set
    End Property


    ''' <summary>
    ''' Makes this band a sub band of pParentBand. This is refused when pParentBand is this band, or
    ''' when it is already below this band, which would form a loop. A dialog explains the refusal
    ''' unless the user has turned it off.
    ''' </summary>
    Public Sub ChangeToSubBandofParentBand(ByVal pParentBand As cBand)
        'Move band to be a SubBand of the highlighted band and maybe to a new row
        'This routine defaults to moving a band to the SubBands sub with row being determined by the Below row being next.

        If pParentBand Is Nothing Then Exit Sub


        If Not mParentBand Is Nothing Then
            'if band is already a subband of ParentBand then . Exit(not moving band)
            If mParentBand.ID = pParentBand.ID Then Exit Sub

            'if pParentBand being moved is already a sub of this band some thing is wrong
            If Me.ID = pParentBand.ID Then
                If sChangeSubBandErrorIgnore = False Then 'Temporay message
                    Dim pMsgError As New frmErrorIgnore("Cannot Make a Band a Sub-Band to Itself" & vbCrLf & "Parent:" & pParentBand.ID & "-" & pParentBand.Name & vbCrLf & "SubBand:" & mID & "-" & mName, "Change Band Error", "Error Changing Band To SubBand:")
                    Debug.Print("Cannot Make a Band a Sub-Band to Itself" & vbCrLf & "Parent:" & pParentBand.ID & "-" & pParentBand.Name & vbCrLf & "SubBand:" & mID & "-" & mName)
                    Dim result As DialogResult = pMsgError.ShowDialog()
                    If pMsgError.DontShowErrorAgain Then sChangeSubBandErrorIgnore = True
                End If
                Exit Sub
            End If

            If HasSubBand(pParentBand) Then
                If sChangeSubBandErrorIgnore = False Then 'Temporay message
                    Dim pDialog As New frmErrorIgnore(pParentBand.ID & "-" & pParentBand.BandName.Text & " is a Sub-Band Of" & vbCrLf & mID & "-" & mBandName.Text, "Change Band Error", "Error Changing Band To SubBand:")
                    Dim result As DialogResult = pDialog.ShowDialog()
                    If pDialog.DontShowErrorAgain Then sChangeSubBandErrorIgnore = True
                End If
                Debug.Print(pParentBand.ID & "-" & pParentBand.BandName.Text & " is a Sub-Band Of" & vbCrLf & mID & "-" & mBandName.Text & vbCrLf & "Cannot Complete Operation")
            Else
                ' The old parent's span is reset before the band joins the new parent, so both
                ' trees end with correct spans.
                mParentBand.SubBandRemove(Me)
                mParentBand.ResetSpanFromRootBand()
                pParentBand.SubBandAdd(Me)
                ' The parent is set after the add so level and WBS follow the new parent.
                ParentBand = pParentBand
                pParentBand.ResetSpanFromRootBand()
            End If
        Else

            If ID = pParentBand.ID Then
                If sChangeSubBandErrorIgnore = False Then 'Temporay message
                    Dim pMsgError As New frmErrorIgnore("Cannot Make a Band a Sub-Band to Itself" & vbCrLf & "Parent:" & pParentBand.ID & "-" & pParentBand.Name & vbCrLf & "SubBand:" & mID & "-" & mName, "Change Band Error", "Error Changing Band To SubBand:")
                    Debug.Print("Cannot Make a Band a Sub-Band to Itself" & vbCrLf & "Parent:" & pParentBand.ID & "-" & pParentBand.Name & vbCrLf & "SubBand:" & mID & "-" & mName)
                    Dim result As DialogResult = pMsgError.ShowDialog()
                    If pMsgError.DontShowErrorAgain Then sChangeSubBandErrorIgnore = True
                End If
                Exit Sub
            ElseIf HasSubBand(pParentBand) Then
                If sChangeSubBandErrorIgnore = False Then 'Temporay message
                    Dim pDialog As New frmErrorIgnore(pParentBand.ID & "-" & pParentBand.BandName.Text & " is a Sub-Band Of" & vbCrLf & mID & "-" & mBandName.Text & vbCrLf & "Cannot Complete Operation", "Change Band Error", "Error Changing Band To SubBand:")
                    Debug.Print(pParentBand.ID & "-" & pParentBand.BandName.Text & " is a Sub-Band Of" & vbCrLf & mID & "-" & mBandName.Text & vbCrLf & "Cannot Complete Operation")
                    Dim result As DialogResult = pDialog.ShowDialog()
                    If pDialog.DontShowErrorAgain Then sChangeSubBandErrorIgnore = True
                End If
            Else
                pParentBand.SubBandAdd(Me)
                ParentBand = pParentBand
                pParentBand.ResetSpanFromRootBand()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Recomputes level and WBS string from the parent and passes the level down to sub bands. Root
    ''' bands are level 0. With mUseIdForWbs, the WBS is the parent's WBS, then ".", then this ID.
    ''' Example: parent "3" and ID 7 give "3.7".
    ''' </summary>
    Public Sub ResetLevels()

        If mProject.mUseIdForWbs = True Then

            If mParentBand Is Nothing Then
                mLevel = 0
                mLevelWBS = mID.ToString
            Else
                mLevel = mParentBand.Level + 1
                mLevelWBS = mParentBand.LevelWBS & "." & mID.ToString

            End If

        Else

            If mParentBand Is Nothing Then
                mLevel = 0
            Else
                mLevel = mParentBand.Level + 1
            End If

        End If

        mSubBands.ResetLevels(mLevel)

    End Sub

    ''' <summary>
    ''' Setting the parent also recomputes level and WBS and updates all sub bands, so the parent's
    ''' own level must already be right.
    ''' </summary>
    Public Property ParentBand() As cBand

        Get
            Return mParentBand
        End Get
        Set(ByVal Value As cBand)

            mParentBand = Value

            If mProject.mUseIdForWbs = True Then

                If Value Is Nothing Then
                    mLevel = 0
                    mLevelWBS = mID.ToString
                Else
                    mLevel = Value.Level + 1
                    mLevelWBS = mParentBand.LevelWBS & "." & mID.ToString

                End If

            Else

                If Value Is Nothing Then

                    mLevel = 0

                Else

                    mLevel = Value.Level + 1

                End If

            End If

            mSubBands.ResetLevels(mLevel)

        End Set
    End Property

    ''' <summary>
    ''' Setting the level refreshes the WBS string but not the levels of sub bands.
    ''' </summary>
    Public Property Level() As Integer
        Get
            Level = mLevel

        End Get
        Set(ByVal Value As Integer)
            mLevel = Value

            If mProject.mUseIdForWbs = True Then

                If mParentBand Is Nothing Then
                    mLevelWBS = mID.ToString
                Else

                    mLevelWBS = mParentBand.LevelWBS & "." & mID.ToString

                End If

            End If

        End Set
    End Property

    Public Property LevelWBS() As String
        Get

            Return mLevelWBS

        End Get


        Set(ByVal Value As String)

            mLevelWBS = Value

        End Set

    End Property

    ''' <summary>
    ''' Looks up the task ID in this band first, then in all sub bands.
    ''' </summary>
    Public Function HasTaskInBandOrSubBand(ByVal pTaskID As Long) As Boolean
        Dim pTask As cTask

        If mTasks.Count > 0 Then

            pTask = mTasks.Item(pTaskID)
            If pTask Is Nothing = False Then
                Return True
            End If

        End If

        If mSubBands.Count > 0 Then

            If mSubBands.HasTaskInBand(pTaskID) Then
                Return True
            End If

        End If

        Return False

    End Function
    ''' <summary>
    ''' Walks up the parent chain, comparing by reference.
    ''' </summary>
    Public Function IsSubBandOf(ByVal pBand As cBand) As Boolean

        If pBand Is Nothing Then

            Return False

        End If

        If mParentBand Is Nothing Then
            Return False
        End If

        If mParentBand.Equals(pBand) Then

            Return True

        End If

        If mParentBand.IsSubBandOf(pBand) Then

            Return True

        End If

        Return False

    End Function


    ''' <summary>
    ''' Work days between span start and end times conWorkHoursPerDay. When no project span is
    ''' given, the project's own span is used.
    ''' </summary>
    Public ReadOnly Property SpanWorkHours(Optional ByVal pProjSpan As cProjectSpan = Nothing) As Integer
        Get
            Dim pCalendar As cCalendar

            If pProjSpan Is Nothing Then
                pProjSpan = mProject.ProjSpan
            End If

            If Not IsDate(mSpanStart) = True Or Not IsDate(mSpanEnd) = True Then
                SpanWorkHours = 0
            ElseIf pProjSpan Is Nothing Then 'Determine the project's work hours from the project level calendar

                SpanWorkHours = WorkDurationDaysBetweenDates(mProjSpan, mSpanStart, mSpanEnd) * conWorkHoursPerDay

            Else

                SpanWorkHours = WorkDurationDaysBetweenDates(pProjSpan, mSpanStart, mSpanEnd) * conWorkHoursPerDay

            End If

        End Get

    End Property

    Public ReadOnly Property SpanWorkDays(Optional ByVal pProjSpan As cProjectSpan = Nothing) As Integer
        Get
            Dim pCalendar As cCalendar

            If pProjSpan Is Nothing Then
                pProjSpan = mProject.ProjSpan
            End If

            If Not IsDate(mSpanStart) = True Or Not IsDate(mSpanEnd) = True Then
                SpanWorkDays = 0
            ElseIf pProjSpan Is Nothing Then 'Determine the project's work hours from the project level calendar

                SpanWorkDays = WorkDurationDaysBetweenDates(mProjSpan, mSpanStart, mSpanEnd)

            Else

                SpanWorkDays = WorkDurationDaysBetweenDates(pProjSpan, mSpanStart, mSpanEnd)

            End If

        End Get

    End Property


    ''' <summary>
    ''' Span calendar days divided by the work days per week of the first project calendar. Example:
    ''' 14 days at 5 work days a week gives 2.8. A calendar with 0 work days gives 0.
    ''' </summary>
    Public ReadOnly Property SpanWorkWeeks(Optional ByVal pProjSpan As cProjectSpan = Nothing) As Single

        Get

            Dim Calendar As cCalendar
            Dim wdpw As Integer

            If pProjSpan Is Nothing = True Then

                pProjSpan = mProject.ProjSpan

            End If

            SpanWorkWeeks = 0

            'takes into account variable number of work Days in Calendar e.g. 5 or 7 work days per week in an On/Off Shift
            wdpw = pProjSpan.Calendars.Item(1).WorkDaysPerWeek
            If wdpw > 0 Then SpanWorkWeeks = SpanDays / wdpw

        End Get


    End Property

    Public ReadOnly Property WorkDurationDaysBetweenDates(ByVal pProjSpan As cProjectSpan, ByVal pStart As Date, ByVal pFinish As Date) As Double
        Get

            Dim iFrom As Integer = 0

            Return pProjSpan.WorkDaysBetweenDates(iFrom, pStart, pFinish, 0)

        End Get
    End Property

    ''' <summary>
    ''' Counts calendar days with both ends included, so a span that starts and ends on the same day
    ''' gives 1.
    ''' </summary>
    Public ReadOnly Property SpanDays() As Integer
        Get

            Dim iDays As Integer

            If Not IsDate(mSpanStart) = True Or Not IsDate(mSpanEnd) = True Then
                SpanDays = 0
            Else
                iDays = mSpanEnd.Subtract(mSpanStart).Days + 1
                SpanDays = iDays
            End If

        End Get
    End Property

    Public Function RowOutline() As String

        If mChartRow Is Nothing = True Then

            Return ""

        Else

            Return Format(mChartRow.ChartRowNumber, "000000")

        End If

    End Function

    Public Property Outline() As cOutline

        Get

            Return mOutline

        End Get

        Set(ByVal Value As cOutline)

            mOutline = Value

        End Set

    End Property

    ''' <summary>
    ''' Built from IDs up the parent chain. Example: root 4 with child 12 gives "4.12".
    ''' </summary>
    Public ReadOnly Property MspOutlineNumber() As String

        Get

            If mParentBand Is Nothing Then

                Return Format(mID, "0")

            Else

                Return mParentBand.MspOutlineNumber & "." & Format(mID, "0")

            End If

        End Get

    End Property

    ''' <summary>
    ''' Starts at 1 for a root band, while Level starts at 0.
    ''' </summary>
    Public ReadOnly Property MspOutlineLevel() As Integer

        Get

            If mParentBand Is Nothing Then

                Return 1

            Else

                Return mParentBand.MspOutlineLevel + 1

            End If

        End Get

    End Property

    ''' <summary>
    ''' Refreshes both pens and reassigns the end height so its pixel values follow the current
    ''' sPixelsXPerInch.
    ''' </summary>
    Public Sub UpdatePens()

        mBandSummaryBarCustomLineStyle.UpdatePen()
        mBandSummaryBarEndCustomLineStyle.UpdatePen()

        'automatically updates Band End bar definition;
        'force update of variable defining value in mm
        BandSummaryBarEndHeightCustomInches = mBandSummaryBarEndHeightCustomInches

    End Sub

    Public Property UseCustomColors() As Boolean

        Get

            Return mUseCustomColors

        End Get
        Set(ByVal Value As Boolean)

            mUseCustomColors = Value

        End Set
    End Property

    Public Property BandSummaryCustomColor() As System.Drawing.Color
        Get

            Return mBandSummaryCustomColor

        End Get
        Set(ByVal Value As Color)

            ' Alpha is 255 minus the transparency, so a transparency of 55 gives alpha 200; the
            ' incoming color's own alpha is dropped.
            mBandSummaryCustomColor = System.Drawing.Color.FromArgb(255 - mBandSummaryCustomTransparency, Value)

        End Set
    End Property

    Public Property BandSummaryCustomRGB() As System.Drawing.Color
        Get

            ' Returns the color without its transparency.
            Return System.Drawing.Color.FromArgb(mBandSummaryCustomColor.R, mBandSummaryCustomColor.G, mBandSummaryCustomColor.B)

        End Get
        Set(ByVal Value As Color)

            mBandSummaryCustomColor = System.Drawing.Color.FromArgb(255 - mBandSummaryCustomTransparency, Value)

        End Set
    End Property

    Public Property BandSummaryEndCustomColor() As System.Drawing.Color
        Get

            Return mBandSummaryEndCustomColor

        End Get
        Set(ByVal Value As Color)

            mBandSummaryEndCustomColor = System.Drawing.Color.FromArgb(255 - mBandSummaryEndCustomTransparency, Value)

        End Set
    End Property

    Public Property BandSummaryEndCustomRGB() As System.Drawing.Color
        Get

            Return System.Drawing.Color.FromArgb(mBandSummaryEndCustomColor.R, mBandSummaryEndCustomColor.G, mBandSummaryEndCustomColor.B)

        End Get
        Set(ByVal Value As Color)

            mBandSummaryEndCustomColor = System.Drawing.Color.FromArgb(255 - mBandSummaryEndCustomTransparency, Value)

        End Set
    End Property

    Public Property BandSummaryCustomTransparency() As Integer
        Get

            Return mBandSummaryCustomTransparency

        End Get
        Set(ByVal Value As Integer)
            ' Clamped to 0 to 255, and the stored color gets the new alpha while keeping its RGB.
            If Value < 0 Then Value = 0
            If Value > 255 Then Value = 255
            mBandSummaryCustomTransparency = Value
            mBandSummaryCustomColor = System.Drawing.Color.FromArgb(255 - mBandSummaryCustomTransparency, mBandSummaryCustomColor)

        End Set
    End Property

    Public Property BandSummaryEndCustomTransparency() As Integer

        Get

            Return mBandSummaryEndCustomTransparency

        End Get

        Set(ByVal Value As Integer)

            If Value < 0 Then Value = 0
            If Value > 255 Then Value = 255
            mBandSummaryEndCustomTransparency = Value
            mBandSummaryEndCustomColor = System.Drawing.Color.FromArgb(255 - mBandSummaryEndCustomTransparency, mBandSummaryEndCustomColor)


        End Set
    End Property

    Public Property BandSummaryBarCustomLineStyle() As cLineStyle

        Get
            Return mBandSummaryBarCustomLineStyle
        End Get

        Set(ByVal Value As cLineStyle)

            mBandSummaryBarCustomLineStyle = Value

        End Set

    End Property

    Public Property BandSummaryBarEndCustomLineStyle() As cLineStyle

        Get

            Return mBandSummaryBarEndCustomLineStyle

        End Get

        Set(ByVal Value As cLineStyle)
            mBandSummaryBarEndCustomLineStyle = Value
        End Set

    End Property

    Public Property BandSummaryBarEndHeightCustomInches() As Single
        Get

            Return mBandSummaryBarEndHeightCustomInches

        End Get
        Set(ByVal Value As Single)

            ' The pixel and half-pixel heights are cached from sPixelsXPerInch at the time of
            ' setting. Example: 0.25 inch at 96 pixels per inch gives 24 and 12.
            mBandSummaryBarEndHeightCustomInches = Value
            mBandSummaryBarEndHeightCustomPixels = Value * sPixelsXPerInch
            mBandSummaryBarEndHeightCustomHalfPixels = mBandSummaryBarEndHeightCustomPixels / 2

        End Set
    End Property

    Public ReadOnly Property BandSummaryBarEndHeightCustomPixels() As Single
        Get

            Return mBandSummaryBarEndHeightCustomPixels

        End Get

    End Property

    Public ReadOnly Property BandSummaryBarEndHeightCustomMM() As Single

        Get

            Return InchesToUnits(1, mBandSummaryBarEndHeightCustomInches)

        End Get

    End Property

    Public ReadOnly Property BandSummaryBarEndHeightCustomHalfPixels() As Single

        Get

            Return mBandSummaryBarEndHeightCustomHalfPixels

        End Get

    End Property

    ''' <summary>
    ''' Name of the user holding the check-out, or "UnKnown User" when none is recorded.
    ''' </summary>
    Public Function CheckedOutTo() As String

        If Not mCheckedOutUser Is Nothing Then
            CheckedOutTo = mCheckedOutUser.Name
        Else
            CheckedOutTo = "UnKnown User"
        End If

    End Function


    Public Property CheckedOut() As Boolean

        Get
            Return mCheckedOut
        End Get

        Set(ByVal Value As Boolean)

            mCheckedOut = Value

        End Set

    End Property

    Public Property CheckedOutUser() As cUserForProject

        Get
            Return mCheckedOutUser
        End Get

        Set(ByVal Value As cUserForProject)

            mCheckedOutUser = Value

        End Set
    End Property

    ''' <summary>
    ''' Returns False when the band is already checked out, whoever holds it.
    ''' </summary>
    Public Function CheckOut(ByVal pProjectUser As cUserForProject) As Boolean

        If mCheckedOut Then

            Return False

        Else

            mCheckedOut = True
            mCheckedOutUser = pProjectUser

            Return True

        End If

    End Function

    ''' <summary>
    ''' Copies the edited values of pCheckInBand back into this master band and ends the check-out.
    ''' Only the task ID list is taken here; mTasks itself is not replaced by this method.
    ''' </summary>
    Public Sub CheckIn(ByVal pMasterProject As cDalreliaProject, ByVal pCheckInBand As cBand)

        'Copies data from the project band back to the original
        With pCheckInBand

            If pCheckInBand Is Nothing = True Then
                Exit Sub
            End If

            If mProperties.globalID <> pCheckInBand.Properties.globalID Then

                mProperties = pMasterProject.PropertiesCollection.ItemGUIDof(pCheckInBand.Properties.gID)
                If mProperties Is Nothing = True Then
                    'If somehow the property set somehow got deleted then assign the default property set
                    mProperties = pMasterProject.PropertiesCollection.FirstPropertySet
                End If

            End If

            mName = pCheckInBand.mName
            mBandName.NoteType = pCheckInBand.mBandName.NoteType
            mBandName.Text = pCheckInBand.mName

            mBandName.TextRect = pCheckInBand.mBandName.TextRect
            mBandName.TextDeltaXLoc = pCheckInBand.mBandName.TextDeltaXLoc
            mBandName.TextDeltaYLoc = pCheckInBand.mBandName.TextDeltaYLoc
            mBandName.PropertiesNote.SetPropertiesEqual(pCheckInBand.mBandName.PropertiesNote)

            ' The band moves only when the checked-in row differs.
            If mChartRow.ID <> pCheckInBand.mChartRow.ID Then
                MoveToNewRow(pCheckInBand.mChartRowID)
            End If

            mTaskNumbers = pCheckInBand.mTasks.TaskNumbers

            mBandBar = pCheckInBand.mBandBar

            mSelected = False

            mFrozen = pCheckInBand.mFrozen
            mUseCustomColors = pCheckInBand.mUseCustomColors
            mBandSummaryCustomColor = pCheckInBand.mBandSummaryCustomColor
            mBandSummaryCustomTransparency = pCheckInBand.mBandSummaryCustomTransparency
            mBandSummaryEndCustomColor = pCheckInBand.mBandSummaryEndCustomColor
            mBandSummaryEndCustomTransparency = pCheckInBand.mBandSummaryEndCustomTransparency


            mBandWorkType = pCheckInBand.mBandWorkType
            mBandWorkAmount = pCheckInBand.mBandWorkAmount
            mBandWorkUnits = pCheckInBand.mBandWorkUnits
            mPlannedBandValue = pCheckInBand.mPlannedBandValue

            mEarnedBandValue = pCheckInBand.mEarnedBandValue

            mActualBandCost = pCheckInBand.mActualBandCost

            mAccrualMethod = pCheckInBand.mAccrualMethod
            mAccountingMethod = pCheckInBand.mAccountingMethod
            mAccountingMethod = pCheckInBand.mAccountingMethod

            mBandNotes.Checkin(pMasterProject, pCheckInBand.mBandNotes, Me)


            ' The check-out ends only after all values are copied.
            mCheckedOut = False

        End With

    End Sub

    Public Function CheckInBand(ByVal pNewBand As cBand) As Boolean

        With pNewBand
            'Check the Band out - if it is Locked - only one user can work on it at a time

            ' do not check out subband tasks - (or links) - only the band and its task collection.
            ' while band is checked out to any administrator all subbands cannot be moved. (Is band checked out by current user then operation proceeds.
            ' check out subbands bands
            ' check out subband tasks (or links) as a band operation

        End With


    End Function

    ''' <summary>
    ''' True when any ancestor is selected.
    ''' </summary>
    Private Function AnyParentIsSelected() As Boolean
        If ParentBand Is Nothing Then
            Return False
        End If

        If ParentBand.Selected Then
            Return True
        End If

        If ParentBand.AnyParentIsSelected Then
            Return True
        End If

        Return False

    End Function


    Public Function OverBandBar(ByVal pPt As Point) As Boolean

        If mBandBar.Contains(pPt) Then

            Return True

        End If

    End Function

    ''' <summary>
    ''' Returns Nothing when this band and all its parents are expanded; otherwise returns the
    ''' nearest visible parent.
    ''' </summary>
    Public Function IsCollapsedAndParentIsVisible() As cBand

        If mIsExpanded = True And AllParentsExpanded() = True Then

            Return Nothing

        Else

            Return VisibleParent()

        End If

    End Function

    ''' <summary>
    ''' Nearest ancestor with IsVisible set, or Nothing when there is none.
    ''' </summary>
    Public Function VisibleParent() As cBand

        If mParentBand Is Nothing Then

            Return Nothing

        ElseIf mParentBand.IsVisible Then

            Return mParentBand

        Else

            Return mParentBand.VisibleParent

        End If

    End Function

    Public Property IsVisible() As Boolean

        Get

            Return mIsVisible

        End Get

        Set(ByVal Value As Boolean)

            mIsVisible = Value

        End Set

    End Property

    ''' <summary>
    ''' Topmost band in the parent chain, or this band when it has no parent.
    ''' </summary>
    Public Function RootBand() As cBand

        If ParentBand Is Nothing Then Return Me

        Return ParentBand.RootBand


    End Function
    ''' <summary>
    ''' Complete only when every direct task and every sub band is complete.
    ''' </summary>
    Public Function IsCompleted() As Boolean

        If mTasks.Completed = False Then

            Return False

        ElseIf mSubBands.IsCompleted() = False Then

            Return False

        End If

        Return True

    End Function


    ''' <summary>
    ''' Searches every level below this band, comparing by ID.
    ''' </summary>
    Public Function HasSubBand(ByVal pBand As cBand) As Boolean

        If mSubBands.Count = 0 Then Return False

        'check for immediate subbands

        For Each pSubBand As cBand In mSubBands.BandList

            If pSubBand.ID = pBand.ID Then Return True

            If pSubBand.HasSubBand(pBand) = True Then Return True

        Next

        'if not found then no subbands of the subbands have the parent
        Return False

    End Function


    ''' <summary>
    ''' True when every ancestor is expanded; this band's own state does not count.
    ''' </summary>
    Public Function AllParentsExpanded() As Boolean

        If ParentBand Is Nothing Then

            Return True

        ElseIf ParentBand.IsExpanded = False Then

            Return False

        Else

            Return ParentBand.AllParentsExpanded()

        End If

    End Function

    ''' <summary>
    ''' Puts back notes that RemoveNotesFromProjectCollectionOnly took out.
    ''' </summary>
    Public Sub AddNotesToProjectCollection()
        ' used when band is undeleted so that text boxes will be added back
        If mBandNotes.Count > 0 Then
            mProject.ChartTextBoxes.Add(mBandNotes)
        End If

        mTasks.AddNotesToProjectCollection()
        mSubBands.AddNotesToProjectCollection()

    End Sub

    ''' <summary>
    ''' Also deletes the notes, whereas RemoveNotesFromProjectCollectionOnly keeps them so they can
    ''' be added back.
    ''' </summary>
    Public Sub RemoveNotesFromProjectCollectionBandsAndTasks()
        ' called by cmtask.RemoveSubBand when removing a band from the program that does not yet
        ' have a link collection.
        If mBandNotes.Count > 0 Then

            mProject.ChartTextBoxes.Remove(mBandNotes)
            mBandNotes.DeleteTextBoxes()

        End If

        mTasks.RemoveNotesFromProjectCollectionAndTasks()
        mSubBands.RemoveNotesFromProjectCollectionBandsAndTasks()

    End Sub

    ''' <summary>
    ''' The notes stay in the band, so AddNotesToProjectCollection can restore them.
    ''' </summary>
    Public Sub RemoveNotesFromProjectCollectionOnly()
        'called by RemoveSubBand which called via XML file or Delete thru Context menu
        ' or Cut thru edit context at beginning of routine that has a link collection.
        If mBandNotes.Count > 0 Then

            mProject.ChartTextBoxes.Remove(mBandNotes)

        End If

        mTasks.RemoveNotesFromProjectCollectionOnly()
        mSubBands.RemoveNotesFromProjectCollectionOnly()

    End Sub

    Public Property Drawn() As Boolean
        Get

            Return mDrawn

        End Get
        Set(ByVal Value As Boolean)

            mDrawn = Value

        End Set
    End Property

    ''' <summary>
    ''' Reads the row's top for printing or display. The value set here is only kept for Save.
    ''' </summary>
    Public Property BandYLocTop() As Integer

        Get

            If MainModule.sPrinting Then

                Return mChartRow.PrintRowTop

            Else

                Return mChartRow.DisplayRowTop

            End If

        End Get

        Set(ByVal Value As Integer)

            mBandYLocTop = Value

        End Set

    End Property

    ''' <summary>
    ''' Half the row height is added, and the sum is rounded to an Integer, halves to even. Example:
    ''' 21-pixel rows with a top of 100 give 110.
    ''' </summary>
    Public ReadOnly Property BandYLocCenter() As Integer
        Get

            If MainModule.sPrinting Then

                Return BandYLocTop + mProject.mRowHeightPixels / 2

            Else

                Return mChartRow.DisplayRowTop + mProject.mRowHeightPixels / 2

            End If

        End Get
    End Property

    Public ReadOnly Property BandYLocBottom() As Integer
        Get

            If MainModule.sPrinting Then

                Return BandYLocTop + mProject.mRowHeightPixels

            Else

                Return mChartRow.DisplayRowTop + mProject.mRowHeightPixels

            End If

        End Get
    End Property

    Public Property SubBands() As colBands

        Get
            SubBands = mSubBands
        End Get

        Set(ByVal Value As colBands)
            mSubBands = Value
        End Set

    End Property

    ''' <summary>
    ''' User-restricted bands are skipped, and so are their sub bands.
    ''' </summary>
    Public Sub MaintainLinkIntegrity(ByVal pProject As cDalreliaProject)

        If mUserRestricted Then Exit Sub

        If pProject.sChartMaintainSuccessorIntegrity Then

            mTasks.MaintainLinkIntegrity(pProject)
            If mSubBands Is Nothing = False Then

                mSubBands.MaintainLinkIntegrity(pProject)

            End If

        End If

    End Sub

    Public Sub MaintainPredecessorLinkIntegrity(ByVal pProject As cDalreliaProject)

        If mUserRestricted Then Exit Sub

        If pProject.sChartMaintainPredecessorIntegrity Then

            mTasks.ChartMaintainPredecessorIntegrity(pProject, False, False, False)
            If mSubBands Is Nothing = False Then

                mSubBands.MaintainPredecessorLinkIntegrity(pProject)

            End If

        End If

    End Sub

    Public Sub MaintainSuccessorLinkIntegrity(ByVal pProject As cDalreliaProject)

        If mUserRestricted Then Exit Sub

        If pProject.sChartMaintainSuccessorIntegrity Then

            mTasks.ChartMaintainSuccessorIntegrity(pProject, False, False, False)
            If mSubBands Is Nothing = False Then

                mSubBands.MaintainSuccessorLinkIntegrity(pProject)

            End If

        End If

    End Sub

    ''' <summary>
    ''' An empty stored name shows the outline number string; otherwise the name note's text is
    ''' shown. Setting updates both the field and the note, so mBandName must exist.
    ''' </summary>
    Public Property Name() As String

        Get

            If mName = "" Then

                Return mBandOutlineNumber

            ElseIf mBandName Is Nothing Then

                Return mName

            Else

                Return mBandName.Text

            End If

        End Get

        Set(ByVal Value As String)

            mName = Value

            mBandName.Text = Value

        End Set

    End Property

    Public Property LinkLinesDisplayed() As Boolean

        Get

            Return mLinkLinesDisplayed

        End Get

        Set(ByVal Value As Boolean)

            mLinkLinesDisplayed = Value

        End Set

    End Property

    Public ReadOnly Property BandOutlineNumber() As String
        Get
            Return mOutline.OutlineNumberString()
        End Get
    End Property

    Public Property SpanChangeFreeze() As Boolean

        Get
            SpanChangeFreeze = mSpanChangeFreeze
        End Get

        Set(ByVal Value As Boolean)
            mSpanChangeFreeze = Value
        End Set

    End Property

    ''' <summary>
    ''' Every span change goes through the root band, so the root and all bands under it are
    ''' recomputed together and no parent lags behind a moved task.
    ''' </summary>
    Public Sub ResetSpanFromRootBand()

        'ResetBandSpan for Root Band and all its Sub Bands

        Dim pBand As cBand = RootBand()

        If Not pBand Is Nothing Then


            pBand.ResetSpans() 'resets spans for root bands and its sub bands

        End If


    End Sub

    ''' <summary>
    ''' Sub band spans are reset first, so the sub band dates read below are already current.
    ''' </summary>
    Public Sub ResetSpans()

        'Called for root band and then all sub bands are reset

        mSubBands.ResetSubSpans()

        ResetStartDate()
        ResetEndDate()

    End Sub


    ''' <summary>
    ''' Recomputes the span start from the earliest direct task and the earliest sub band, with
    ''' Date.MaxValue meaning no tasks. The start moves left whenever something earlier exists. It
    ''' moves right only when the band has tasks of its own or in sub bands. A band with no tasks
    ''' anywhere keeps its start unless a sub band starts earlier.
    ''' </summary>
    Public Sub ResetStartDate()

        Dim dSubBandStart As Date
        Dim dTaskStart As Date
        Dim dBandTaskStart As Date = Date.MaxValue


        Try
            'Reset all Sub Bands Start

            If mTasks.Count > 0 Then

                dTaskStart = mTasks.SpanStart

            Else

                dTaskStart = Date.MaxValue

            End If

            dSubBandStart = mSubBands.StartDate

            'SubBand Start is before Task Start Select SubBand Start
            If DateTime.Compare(dSubBandStart, dTaskStart) < 0 Then
                dBandTaskStart = dSubBandStart
            Else
                dBandTaskStart = dTaskStart

            End If

            'Now see if task start vs subband start with tasks or if none -subband task start is before present
            'Task Start. Reset to band to leftmost of the two

            If DateTime.Compare(dBandTaskStart, mSpanStart) < 0 Then

                SetBandSpanStart(dBandTaskStart)

            ElseIf mDirectTasks > 0 And mSubBandTasks > 0 Then

                ' With direct tasks, the start snaps to the earliest task or sub band start even
                ' when that is later, so the span shrinks when the first task moves right.
                SetBandSpanStart(dBandTaskStart)

            ElseIf mDirectTasks > 0 And mSubBandTasks = 0 Then

                SetBandSpanStart(dBandTaskStart)

            ElseIf DirectTasks = 0 And mSubBandTasks > 0 Then

                ' With tasks only in sub bands, the start follows the sub bands.
                SetBandSpanStart(dSubBandStart)

            ElseIf mDirectTasks = 0 And mSubBandTasks = 0 Then

                'Band has no tasks or subbands or subbands are past band span

                If DateTime.Compare(dSubBandStart, mSpanStart) < 0 Then

                    ' A band with no tasks only grows to the left.
                    SetBandSpanStart(dSubBandStart)

                End If

            Else 'dBand Start is future - if band span day is not set as result of above

                'band does not have a span start day

                If mSpanStartDay Is Nothing Then

                    If DateTime.Compare(dBandTaskStart, Date.MaxValue) < 0 Then
                        SetBandSpanStart(dBandTaskStart)
                    End If

                    SetSpanStartToParentOrProjectStart()
                End If

            End If


        Catch ex As Exception

            Debug.Print("cBand:ResetStartDate Error - {0}", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' A date outside the project's days falls back to the parent's start, or to the project start
    ''' for a root band.
    ''' </summary>
    Private Sub SetBandSpanStart(ByVal pBandStartDate As Date)

        'Attempt to set band start date

        Dim lStartDay As cCalendarDay = mProject.ProjSpan.Day(pBandStartDate)

        If lStartDay Is Nothing = False Then
            'Changed Date is within previous project span
            mSpanStart = pBandStartDate
            mSpanStartDay = lStartDay
        Else
            'May only occur before tasks have been read in when using MSP import or XML file that allows tasks to be read before bands
            'Use parent span or if no parent the project span

            SetSpanStartToParentOrProjectStart()

        End If

    End Sub


    ''' <summary>
    ''' Fallback start: the parent's span start, or the project start day for a root band.
    ''' </summary>
    Public Sub SetSpanStartToParentOrProjectStart()

        If mParentBand Is Nothing = False Then

            'Use Parent Span Start
            mSpanStart = mParentBand.SpanStart
            mSpanStartDay = mParentBand.SpanStartDay

        Else

            'Use Project Start
            SpanStartDay = mProject.ProjectStartDay

        End If

    End Sub

    ''' <summary>
    ''' Fallback end: the parent's span end or, for a root band, the span start plus the chart's
    ''' default task duration. Example: a 5-day default gives the start plus 4, which is five days
    ''' counting both ends.
    ''' </summary>
    Public Sub SetSpanEndToParentOrProjectDefault()

        'Set span end to band span day or ProgectStartDay + projDefaultDuration
        If mParentBand Is Nothing = False Then

            mSpanEnd = mParentBand.SpanEnd
            mSpanEndDay = mParentBand.SpanEndDay

        Else

            'Use Project Start + project default Duration
            Dim iDurDays As Integer = mProject.PropertiesChart.ChartDefaultTaskDuration.Days
            SpanEndDay = mSpanStartDay + (iDurDays - 1)


        End If

    End Sub

    ''' <summary>
    ''' Sets the start to exactly the earliest task or sub band start, and clears it to the MaxValue
    ''' sentinel when there is none.
    ''' </summary>
    Public Sub ResetSpanStart()

        Dim dBandTaskStart As Date
        Dim dBandSubBandStart As Date

        Dim cdSpanStart As cCalendarDay

        Try

            If mTasks.Count > 0 Then

                dBandTaskStart = mTasks.SpanStart

            Else

                dBandTaskStart = Date.MaxValue

            End If

            dBandSubBandStart = mSubBands.SpanStart


            'SubBand Start is before Task Start Select SubBand Start
            If DateTime.Compare(dBandSubBandStart, dBandTaskStart) < 0 Then
                dBandTaskStart = dBandSubBandStart

            End If


            If DateTime.Compare(dBandTaskStart, Date.MaxValue) < 0 Then

                cdSpanStart = mProject.ProjSpan.Day(dBandTaskStart)

                If cdSpanStart Is Nothing = False Then
                    SetNewSpanStart(cdSpanStart)
                End If

            Else
                'No tasks in Band or Sub Band Tasks - set span start day to  Nothing
                SetNewSpanStart(Nothing)

            End If

        Catch ex As Exception

            Debug.Print("cBand:ResetSpanStart Error - {0}", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Mirror of ResetStartDate for the end, with Date.MinValue meaning no tasks. The end follows
    ''' the latest task or sub band end. With none, the current end is kept, and a fallback is used
    ''' only when no end is set.
    ''' </summary>
    Public Sub ResetEndDate()

        Dim cdSpanEnd As cCalendarDay
        Dim dBandTaskEnd As Date
        Dim dSubBandEnd As Date
        Try

            'see if any tasks in band

            If mTasks.Count > 0 Then

                dBandTaskEnd = mTasks.SpanEnd

            Else

                dBandTaskEnd = Date.MinValue


            End If


            dSubBandEnd = mSubBands.EndDate()


            'SubBand Start is before Task Start Select SubBand Start
            If DateTime.Compare(dSubBandEnd, dBandTaskEnd) > 0 Then

                dBandTaskEnd = dSubBandEnd

            End If

            ' A date outside the project's days falls back to the parent or default end.
            If DateTime.Compare(dBandTaskEnd, Date.MinValue) > 0 Then
                'Find a band Day from a valid date
                cdSpanEnd = mProject.ProjSpan.Day(dBandTaskEnd)

                If Not cdSpanEnd Is Nothing Then

                    'changes are within the project span
                    mSpanEnd = dBandTaskEnd
                    mSpanEndDay = cdSpanEnd

                Else

                    'May only occur before tasks have been read in when using MSP import or XML file that allows tasks to be read before bands
                    'Use parent span or if no parent the project span

                    SetSpanEndToParentOrProjectDefault()

                End If


            Else
                ' A band with no tasks anywhere takes its end from the parent or project default
                ' only when no end is set, so an existing end is kept.
                If mSpanEndDay Is Nothing Then

                    'parents and projects can change span so keep track
                    'only bands with tasks have bandtaskend as they plug up their parents with tasks at all levels
                    'non tasks bands within bands take their span from parent information
                    SetSpanEndToParentOrProjectDefault()

                End If


            End If

        Catch ex As Exception

            Debug.Print("cBand:ResetSpanEnd Error - {0}", ex.Message)

        End Try

    End Sub


    ''' <summary>
    ''' Sets the end to exactly the latest task or sub band end, and clears it to the MinValue
    ''' sentinel when there is none.
    ''' </summary>
    Public Sub ResetSpanEnd()

        Dim dBandTaskEnd As Date
        Dim dSubBandEnd As Date
        Dim cdSpanEnd As cCalendarDay

        Try

            'see if any tasks in band

            If mTasks.Count > 0 Then

                dBandTaskEnd = mTasks.SpanEnd

            Else

                dBandTaskEnd = Date.MinValue


            End If


            dSubBandEnd = mSubBands.SpanEnd


            'SubBand Start is before Task Start Select SubBand Start
            If DateTime.Compare(dSubBandEnd, dBandTaskEnd) > 0 Then

                dBandTaskEnd = dSubBandEnd

            End If


            If DateTime.Compare(dBandTaskEnd, Date.MinValue) > 0 Then

                cdSpanEnd = mProject.ProjSpan.Day(dBandTaskEnd)

                If Not cdSpanEnd Is Nothing Then

                    SetNewSpanEnd(cdSpanEnd)

                End If


            Else
                'No tasks in Band or Sub Band Tasks - set span start day to  Nothing
                SetNewSpanEnd(Nothing)


            End If

        Catch ex As Exception

            Debug.Print("cBand:ResetSpanEnd Error - {0}", ex.Message)

        End Try

    End Sub


    Public ReadOnly Property SpanStart() As Date

        Get
            SpanStart = mSpanStart

        End Get

    End Property

    Public Function StartDay() As cCalendarDay

        'Looks to previous bands to determine if a sub band has tasks that start before the band
        Dim cSpanStart As cCalendarDay
        Dim cdSubBandStart As cCalendarDay

        cSpanStart = mTasks.SpanStartDay

        cdSubBandStart = mSubBands.StartDay

        If Not cSpanStart Is Nothing Then

            If Not cdSubBandStart Is Nothing Then

                If cdSubBandStart < mSpanStartDay Then
                    Return cdSubBandStart
                Else
                    Return mSpanStartDay
                End If

            Else

                Return mSpanStartDay

            End If

        Else

            If Not cdSubBandStart Is Nothing Then
                If cdSubBandStart < mSpanStartDay Then
                    Return cdSubBandStart
                Else
                    Return mSpanStartDay
                End If
            Else
                Return mSpanStartDay

            End If


        End If

    End Function

    ''' <summary>
    ''' Returns the direct task start when it is before the sub band start. Otherwise it returns the
    ''' sub band start when that is before the span start or when sub bands have tasks. Otherwise it
    ''' returns the span start.
    ''' </summary>
    Public Function StartDate() As Date
        'Looks to previous sub bands to determine if they have tasks that start before band
        Dim dBandTaskStart As Date
        Dim dSubBandStart As Date

        dBandTaskStart = mTasks.SpanStart
        dSubBandStart = mSubBands.StartDate

        If DateTime.Compare(dBandTaskStart, dSubBandStart) < 0 Then

            Return dBandTaskStart

        ElseIf DateTime.Compare(dSubBandStart, mSpanStart) < 0 Then

            Return dSubBandStart

        ElseIf mSubBandTasks > 0 Then

            Return dSubBandStart

        Else
            'Return less of band start date or band task start date (these two can be out of order
            Return mSpanStart

        End If

    End Function

    Public Function TaskStartDay() As cCalendarDay

        If mTasks.Count > 0 Then

            Return mTasks.SpanStartDay

        Else
            Return Nothing

        End If

    End Function

    ''' <summary>
    ''' Date.MaxValue when the band has no direct tasks, so the value never wins an earliest-date
    ''' comparison.
    ''' </summary>
    Public Function TaskStartDate() As Date

        If mTasks.Count > 0 Then

            Return mTasks.SpanStart

        Else
            Return Date.MaxValue

        End If

    End Function

    ''' <summary>
    ''' Date.MaxValue when there are no sub bands, for the same reason.
    ''' </summary>
    Public Function SubBandStartDate() As Date

        If mSubBands.Count > 0 Then

            Return mSubBands.StartDate

        Else
            Return Date.MaxValue

        End If

    End Function

    Public Function SubBandStartDay() As cCalendarDay

        If mSubBands.Count > 0 Then

            Return mSubBands.StartDay

        Else
            Return Nothing

        End If

    End Function

    ''' <summary>
    ''' Widens this band's span to take in the sub band's span, and recomputes from the root when it
    ''' changes. The span never shrinks here.
    ''' </summary>
    Public Sub CheckSpan(ByVal pSubBand As cBand)
        'when moving a band check start dates of subBand
        'Called by Band that has tasks

        Dim dEnd As Date

        Dim dStart As Date

        If pSubBand Is Nothing Then Exit Sub

        dStart = pSubBand.SpanStart

        If DateTime.Compare(dStart, mSpanStart) < 0 Then

            mSpanStart = dStart
            mSpanStartDay = pSubBand.SpanStartDay
            ResetSpanFromRootBand()

        End If

        dEnd = pSubBand.SpanEnd

        If DateTime.Compare(dEnd, mSpanEnd) > 0 Then

            mSpanEnd = dEnd
            mSpanEndDay = pSubBand.SpanEndDay
            ResetSpanFromRootBand()

        End If


    End Sub


    ''' <summary>
    ''' Clears the span to the sentinels so the next span check rebuilds it. This is done only when
    ''' the band or its sub bands have tasks.
    ''' </summary>
    Public Sub SpanStartEndClear()
        'for testing

        If TotalTasks > 0 Then

            mSpanStart = Date.MaxValue
            mSpanEnd = Date.MinValue
            mSpanStartDay = Nothing
            mSpanEndDay = Nothing

        End If


    End Sub

    ''' <summary>
    ''' Widens the span to take in pTask, and recomputes from the root on any change. The span never
    ''' shrinks here.
    ''' </summary>
    Public Sub CheckSpan(ByVal pTask As cTask)
        'Called by Task

        Dim dEnd As Date 'do equality setting to remove Daylight Savings Time during math selection
        Dim dStart As Date

        If pTask Is Nothing Then Exit Sub

        Try

            dStart = pTask.Start

            If DateTime.Compare(dStart, mSpanStart) < 0 Then

                mSpanStart = dStart
                mSpanStartDay = pTask.StartDay
                ResetSpanFromRootBand()

            End If


            dEnd = pTask.Finish

            ' The finish is compared without its time of day.
            If DateTime.Compare(dEnd.Date, mSpanEnd) > 0 Then

                mSpanEnd = dEnd
                mSpanEndDay = pTask.FinishDay
                ResetSpanFromRootBand()

            End If

        Catch ex As Exception

            Debug.Print("cBand:CheckSpan Error {0}", ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Updates the span start after a task's start moved from pOldStartDay to pNewStartDay, where
    ''' Nothing means no day. A new day earlier than the span start widens the span directly. When
    ''' the task was at or before the span start, it may no longer be the earliest, so the start is
    ''' recomputed from all tasks. Dates are compared without time of day.
    ''' </summary>
    Public Sub CheckSpanStart(ByVal pNewStartDay As cCalendarDay, ByVal pOldStartDay As cCalendarDay)
        'Called by Task

        ' This sub (if needed) updates parent span by setting Band's (Parent's) start Day.
        ' when a tasks changes start then the start date can move to the left if the task that is the leftmost 
        ' changes its starting above. The reverse can occur if a task that is the current start is moved off the
        'current start point or when a task span is deleted.

        If pNewStartDay Is Nothing Then

            ' With both days Nothing there is nothing to update.
            If pOldStartDay Is Nothing Then Exit Sub 'error

            ResetStartDate()
            'no tasks or subspans so use current values
            ResetSpanFromRootBand()

        Else
            'compare old new

            If pOldStartDay Is Nothing Then

                If pNewStartDay.DayDate < mSpanStart.Date Then 'do equality setting to remove Daylight Savings Time during math selection

                    SetNewSpanStart(pNewStartDay)
                    'new day is less than project start
                    ResetSpanFromRootBand()

                End If

            Else

                'old date is less or equal to span start then see if new date needs strating


                If pOldStartDay.DayDate <= mSpanStart.Date Then
                    'move the date - then

                    If pNewStartDay.DayDate < mSpanStart.Date Then

                        SetNewSpanStart(pNewStartDay)

                    Else
                        'reset start date based on all other Bands
                        ResetStartDate()

                    End If

                    ResetSpanFromRootBand()

                ElseIf pNewStartDay.DayDate < mSpanStart.Date Then

                    SetNewSpanStart(pNewStartDay)

                    ResetSpanFromRootBand()

                End If


            End If

        End If
    End Sub


    ''' <summary>
    ''' Nothing clears the start to the Date.MaxValue sentinel.
    ''' </summary>
    Private Sub SetNewSpanStart(ByVal pNewStartDay As cCalendarDay)
        Dim cOldStartDay As cCalendarDay

        Try

            cOldStartDay = mSpanStartDay

            If pNewStartDay Is Nothing Then

                mSpanStart = Date.MaxValue
                mSpanStartDay = Nothing

            Else

                mSpanStart = pNewStartDay.DayDate
                mSpanStartDay = pNewStartDay

            End If


        Catch ex As Exception

            Debug.Print("cBand:SetNewSpanStart Error  - {0}", ex.Message)

        End Try

    End Sub

    Private Sub SetNewSpanEnd(ByVal pNewEndDay As cCalendarDay)
        Dim cOldEndDay As cCalendarDay

        Try

            cOldEndDay = mSpanEndDay

            If pNewEndDay Is Nothing Then

                mSpanEnd = Date.MinValue
                mSpanEndDay = Nothing

            Else

                mSpanEnd = pNewEndDay.DayDate
                mSpanEndDay = pNewEndDay

            End If

        Catch ex As Exception

            Debug.Print("cBand:SetNewSpanEnd Error  - {0}", ex.Message)

        End Try
    End Sub


    ''' <summary>
    ''' Mirror of CheckSpanStart for the end: a later new end widens the span, and a task that was
    ''' at or after the span end causes a full recompute.
    ''' </summary>
    Public Sub CheckSpanEnd(ByVal pNewEndDay As cCalendarDay, ByVal pOldEndDay As cCalendarDay)

        'This sub (if needed) updates parent span by setting Band's (Parent's) end Day.
        ' when a task's new end changes set the the end to the right
        ' when a task that is ending on the band end has a new end less than band end move end to right most end task
        ' This is a test to see if the end date needs to be reset based on changes in finish day of a task that 
        ' is the latest in the band

        If pNewEndDay Is Nothing Then

            If pOldEndDay Is Nothing Then Exit Sub 'error

            ResetEndDate()
            'no tasks or subspans so use current values
            ResetSpanFromRootBand()

        Else
            'compare old new

            If pOldEndDay Is Nothing Then

                If pNewEndDay.DayDate > mSpanEnd.Date Then 'do equality setting to remove Daylight Savings Time during math selection

                    SetNewSpanEnd(pNewEndDay)
                    'new day is less than project start
                    ResetSpanFromRootBand()

                End If

            Else

                'old date is less or equal to span start then see if new date needs strating


                If pOldEndDay.DayDate >= mSpanEnd.Date Then
                    'move the date - then

                    If pNewEndDay.DayDate > mSpanEnd.Date Then

                        SetNewSpanEnd(pNewEndDay)

                    Else
                        'reset start date based on all other Bands
                        ResetEndDate()

                    End If

                    ResetSpanFromRootBand()

                ElseIf pNewEndDay.DayDate > mSpanEnd.Date Then

                    SetNewSpanEnd(pNewEndDay)

                    ResetSpanFromRootBand()

                End If


            End If

        End If
    End Sub

    ''' <summary>
    ''' A deleted task on or beyond a span edge may have been the one setting it, so that edge is
    ''' recomputed. The recompute does not go through the root band.
    ''' </summary>
    Public Sub CheckSpanTaskDeleted(ByVal pTask As cTask)

        Dim dEnd As Date 'do equality setting to remove Daylight Savings Time during math selection
        Dim dStart As Date

        If pTask Is Nothing Then Exit Sub

        dStart = pTask.Start

        If DateTime.Compare(dStart, mSpanStart) <= 0 Then

            ResetStartDate()

        End If

        dEnd = pTask.Finish

        If DateTime.Compare(dEnd, mSpanEnd) >= 0 Then

            ResetEndDate()

        End If

    End Sub

    ''' <summary>
    ''' Reading computes the start day first when it is not set. Setting Nothing makes mSpanStart
    ''' Date.MaxValue, meaning no start.
    ''' </summary>
    Public Property SpanStartDay() As cCalendarDay

        Get

            If mSpanStartDay Is Nothing Then ResetStartDate()

            Return mSpanStartDay

        End Get

        Set(ByVal Value As cCalendarDay)

            mSpanStartDay = Value

            If Not Value Is Nothing Then

                mSpanStart = Value.DayDate

            Else

                mSpanStart = Date.MaxValue

            End If

        End Set
    End Property

    ''' <summary>
    ''' Latest of the direct task end, the sub band end and the span end. A sub band end of
    ''' Date.MinValue means no sub band tasks.
    ''' </summary>
    Public Function EndDate() As Date

        Dim dBandTaskEnd As Date
        Dim dSubBandEnd As Date

        dBandTaskEnd = mTasks.SpanEnd
        dSubBandEnd = mSubBands.EndDate

        If DateTime.Compare(dBandTaskEnd, dSubBandEnd) > 0 Then

            Return dBandTaskEnd

        ElseIf DateTime.Compare(dSubBandEnd, Date.MinValue) = 0 Then

            Return mSpanEnd

        ElseIf DateTime.Compare(dSubBandEnd, mSpanEnd) > 0 Then

            Return dSubBandEnd

        Else

            Return mSpanEnd

        End If


    End Function

    Public ReadOnly Property SpanEnd() As Date

        Get

            Return mSpanEnd

        End Get

    End Property

    ''' <summary>
    ''' Setting Nothing makes mSpanEnd Date.MinValue, meaning no end.
    ''' </summary>
    Public Property SpanEndDay() As cCalendarDay

        Get
            Return mSpanEndDay 'can be nothing
        End Get

        Set(ByVal Value As cCalendarDay)

            mSpanEndDay = Value

            If Not Value Is Nothing Then

                mSpanEnd = Value.DayDate

            Else

                mSpanEnd = Date.MinValue

            End If


        End Set
    End Property

    ''' <summary>
    ''' The larger of the lowest task row and the lowest sub band row.
    ''' </summary>
    Public Function MaxRowID() As Integer

        Dim iTaskRowID As Integer = 0
        Dim iBandRowID As Integer = 0

        iTaskRowID = mTasks.MaxRowID

        iBandRowID = mSubBands.MaxRowID

        If iTaskRowID > iBandRowID Then

            Return iTaskRowID

        Else

            Return iBandRowID

        End If

    End Function


    ''' <summary>
    ''' Returns False without moving when the band is already on that row.
    ''' </summary>
    Public Function MoveToNewRow(ByVal pMoveToRowID As Long) As Boolean

        If mChartRow.ID = pMoveToRowID Then Exit Function

        Dim pMoveToRow As cChartRow = mProject.ChartRows.ItemWithRowNumberOf(pMoveToRowID)

        Return MoveToNewRow(pMoveToRow)


    End Function

    ''' <summary>
    ''' Refused for frozen or user-restricted bands. A band with no current row is left without one,
    ''' and the call still returns True.
    ''' </summary>
    Public Function MoveToNewRow(ByVal pMoveToRow As cChartRow) As Boolean

        If mFrozen = True OrElse mUserRestricted = True Then

            Return False

        End If

        If pMoveToRow Is Nothing Then
            Debug.Print("cBand.MoveToNewRow - pMoveToRow is nothing")
            Return False

        End If


        If Not mChartRow Is Nothing Then

            mChartRow.Bands.Remove(Me)
            'if null than the row will not have a Band Collection

            mChartRow = pMoveToRow
            mChartRow.Bands.Add(Me)

        End If

        Return True

    End Function

    ''' <summary>
    ''' Places a pasted band on pMoveToRow and shifts its sub bands and tasks by the same number of
    ''' rows. Example: a band moved from row 12 to row 20 shifts everything by 8.
    ''' </summary>
    Public Function PasteToNewRow(ByVal pMoveToRow As cChartRow, ByVal pChartRows As colChartRows) As Boolean
        ' allows paste to a new row
        Dim iRowDifference As Integer


        ' rows cannot be frozen
        If mFrozen = True Then

            Return False

        End If

        If pMoveToRow Is Nothing Then
            'This actually occurs when a project is opened with bands in a SubBand that is collapsed.
            'GetBandRow is called when the band is drawn by the subBand below it in cMstruct.RefreshBands
            'if the sub band is collapsed a row is not assigned and is nothing.


            Debug.Print("cBand.PasteToNewRow - pMoveToRow is nothing")
            Return False

        End If

        If Not mChartRow Is Nothing Then
            'Called for all tasks not just those pasting into a workArea
            'pasting back into the same row of the same project does not requiring moving the cBand row for the same project.
            'however if the band had been cut this band would be the row where the cBand row was cut
            'pasting back into the project is like moving it to another row so above code works or pasting to a different project

            iRowDifference = pMoveToRow.ID - mChartRow.ID 'if band was just cut then rowdif = 0

            ' A zero difference keeps the current row unless the band came from another project.
            If iRowDifference <> 0 Or mCopiedToDifferentProject = True Then

                'if band is being pasted to its own project but a different row
                mChartRow = pMoveToRow

            End If

            mChartRow.Bands.Add(Me)

            If mSubBands.Count > 0 Then

                mSubBands.PasteBandsToNewRow(iRowDifference, pChartRows)


            End If

            If mTasks.Count > 0 Then
                'paste task and tasks of subbands at the same time
                mTasks.PasteToNewRows(iRowDifference, pChartRows)

            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' Applies restriction for the current user when editing is restricted. Only EditAll lifts it
    ''' here, while CheckIfRestrictedForUser also accepts EditNoDelete. A user not listed gets a
    ''' message, and the restriction is left as it was.
    ''' </summary>
    Public Sub CheckForRestrictedEditing()
        'if project has editing restricted

        If mProject.sProjectRestrictEditing Then

            'Get the user of the group
            Dim pUserOfBand As cUserOfBand

            If sDalreliaUser IsNot Nothing Then

                pUserOfBand = mUsersOfBand.Item(sDalreliaUser.globalID)

            Else

                pUserOfBand = Nothing

            End If

            If pUserOfBand Is Nothing Then

                MsgBox("Restricted User of Band", MsgBoxStyle.Information)

            Else

                If pUserOfBand.BandEditRole = eUserRoles.EditAll Then

                    UserUnRestrict()

                Else

                    UserRestrict()

                End If
            End If
        Else

            UserUnRestrict()


        End If

    End Sub

    ''' <summary>
    ''' Sets the search flag on this band and on all sub bands.
    ''' </summary>
    Public WriteOnly Property SearchSelectedIncludingSubBands() As Boolean

        ' SearchSelected includes SubBand Selected - so that when selected all subbands with the band are selected
        Set(ByVal Value As Boolean)

            mSearchSelected = Value
            mSubBands.SetSearchSelectedIncludingSubBands = Value

        End Set
    End Property

    Public Property SearchSelected() As Boolean

        Get

            Return mSearchSelected

        End Get

        Set(ByVal Value As Boolean)

            mSearchSelected = Value

        End Set
    End Property

    ''' <summary>
    ''' Deselects this band and every sub band at all levels.
    ''' </summary>
    Public Sub ResetAllSelected()

        Selected = False

        For Each pBand As cBand In mSubBands.BandList

            pBand.ResetAllSelected()

        Next

    End Sub

    Public Property Selected() As Boolean

        Get

            Return mSelected

        End Get

        Set(ByVal Value As Boolean)

            mSelected = Value
            mBandName.IsSelected = Value

        End Set

    End Property

    ''' <summary>
    ''' Hit test that also sets selection: a hit selects the band and its name, and a miss deselects
    ''' them. A band or row not drawn in this refresh never matches.
    ''' </summary>
    Public Function Contains(ByVal pPt As Point) As Boolean

        If mDrawn = False Then Return False
        If mChartRow.Drawn = False Then Return False

        If mBandBar.IsEmpty Then

            mSelected = False
            mBandName.IsSelected = False

            Return False

        End If

        If mBandBar.Contains(pPt) Then

            mSelected = True
            mBandName.IsSelected = True

            Return True

        ElseIf mBandName.Contains(pPt) Then

            mSelected = True
            mBandName.IsSelected = True

            Return True

        Else

            mSelected = False
            mBandName.IsSelected = False

            Return False

        End If


    End Function

    ''' <summary>
    ''' True when pY lies within the band's row as last drawn (mBandBar), so only a drawn band is
    ''' ever found by its Y.
    ''' </summary>
    Public Function At(ByVal pY As Integer) As Boolean
        If Not mDrawn Or mBandBar.IsEmpty Then Return False
        Return pY >= mBandBar.Top And pY < mBandBar.Bottom
    End Function

    ''' <summary>
    ''' Draws the summary bar of the band on its row: a line from the span start to the span end with
    ''' an end bar at each end on the chart (the band's custom line styles when UseCustomColors is
    ''' set, otherwise those of its property class), the line up to the parent band, the band name
    ''' placed against the bar, the authorized users and the assigned resources, and the lock of a
    ''' frozen band. The row-high box over the span is kept in mBandBar for the hit tests; a selected
    ''' band and the active band get their frames. Returns False when the band is not on the chart.
    ''' </summary>
    Public Function DrawBandSpan(ByRef pG As System.Drawing.Graphics, _
            ByVal pXscale As Single, ByVal pYScale As Single, _
            ByVal pXoffset As Single, ByVal pYoffset As Single, _
            ByVal pChartStartXOffset As Single, ByVal pChartZoomWidth As Integer, _
            ByVal pChartBoundsPixels As System.Drawing.Rectangle, ByVal pChartStartDayXStartPixels As Integer, _
            ByVal pDisplayBandNames As Boolean, ByVal pDisplayBandNumbers As Boolean, ByVal pDisplayBandWbsID As Boolean, _
            ByVal pDisplayBandLineToParent As Boolean, ByVal pDisplayResourceNames As Boolean, _
            ByVal pDisplayResourceLocation As DalreliaGeneral.eResourceDisplayLocation, _
            ByVal pDisplayBandAuthorizedUsers As Boolean, ByVal pActiveBandID As Long, _
            Optional ByVal pTopOfChart As Single = 0) As Boolean

        Dim lXStart As Integer
        Dim lXEnd As Integer
        Dim lYCenter As Integer
        Dim lRowTop As Integer
        Dim lRowHeight As Integer
        Dim lDrawStart As Boolean
        Dim lDrawEnd As Boolean
        Dim lSummaryPen As Pen
        Dim lEndPen As Pen
        Dim lEndHalf As Integer
        Dim lProps As cProperties = mProperties

        mDrawn = False
        If mChartRow Is Nothing Or mSpanStartDay Is Nothing Or mSpanEndDay Is Nothing Or lProps Is Nothing Then
            mBandBar = Rectangle.Empty
            Return False
        End If

        lXStart = CInt((mSpanStartDay.XStartPixels - pChartStartXOffset) * pXscale)
        lXEnd = CInt((mSpanEndDay.XEndPixels - pChartStartXOffset) * pXscale)
        If lXEnd < 0 Or lXStart > pChartZoomWidth Or lXEnd < lXStart Then
            mBandBar = Rectangle.Empty
            Return False
        End If

        lRowTop = CInt(BandYLocTop + pYoffset)
        lRowHeight = CInt(mProject.mRowHeightPixels)
        lYCenter = lRowTop + lRowHeight \ 2
        ' On a print page the rows above the chart top are left out.
        If MainModule.sPrinting And pTopOfChart > 0 And lYCenter < pTopOfChart Then
            mBandBar = Rectangle.Empty
            Return False
        End If

        ' Ends outside the chart are cut at its edges and get no end bar.
        lDrawStart = (lXStart >= 0)
        lDrawEnd = (lXEnd <= pChartZoomWidth)
        If Not lDrawStart Then lXStart = 0
        If Not lDrawEnd Then lXEnd = pChartZoomWidth

        If mUseCustomColors And mBandSummaryBarCustomLineStyle IsNot Nothing And mBandSummaryBarEndCustomLineStyle IsNot Nothing Then
            lSummaryPen = mBandSummaryBarCustomLineStyle.LinePen
            lEndPen = mBandSummaryBarEndCustomLineStyle.LinePen
            lEndHalf = CInt(mBandSummaryBarEndHeightCustomHalfPixels)
        Else
            lSummaryPen = lProps.PenBandSummary
            lEndPen = lProps.PenBandSummaryEnd
            lEndHalf = CInt(lProps.BandSummaryBarEndHeightHalfPixels)
        End If

        ' The line to the parent runs from the band start up (or down) to the parent's bar.
        If pDisplayBandLineToParent And mParentBand IsNot Nothing Then
            If mParentBand.ChartRow IsNot Nothing And lDrawStart Then
                Dim lParentY As Integer = CInt(mParentBand.BandYLocTop + pYoffset + lRowHeight \ 2)
                pG.DrawLine(lProps.PenBandToParent, lXStart, lYCenter, lXStart, lParentY)
            End If
        End If

        pG.DrawLine(lSummaryPen, lXStart, lYCenter, lXEnd, lYCenter)
        If lDrawStart Then pG.DrawLine(lEndPen, lXStart, lYCenter - lEndHalf, lXStart, lYCenter + lEndHalf)
        If lDrawEnd Then pG.DrawLine(lEndPen, lXEnd, lYCenter - lEndHalf, lXEnd, lYCenter + lEndHalf)

        mBandBar = New Rectangle(lXStart, lRowTop, lXEnd - lXStart, lRowHeight)

        If Not MainModule.sPrinting Then
            If mSelected Then pG.DrawRectangle(lProps.PenBandSelected, mBandBar)
            If mID = pActiveBandID Then pG.DrawRectangle(lProps.PenBandActive, mBandBar)
            ' A user restriction takes precedence over frozen, as for tasks.
            Dim lLockRect As New Rectangle(lXStart + lProps.TaskBarOffsetHalf, lYCenter, lProps.TaskBarOffset, lProps.TaskBarOffset)
            If mUserRestricted Then
                MainModule.DrawFrozenLock(pG, System.Drawing.Pens.DarkRed, lProps.BrushFrozen, lLockRect, _
                                          lProps.TaskBarOffset, lProps.TaskBarOffset2X, lProps.TaskBarOffsetHalf)
            ElseIf mFrozen Then
                MainModule.DrawFrozenLock(pG, lProps.PenFrozen, lProps.BrushFrozen, lLockRect, _
                                          lProps.TaskBarOffset, lProps.TaskBarOffset2X, lProps.TaskBarOffsetHalf)
            End If
        End If

        If mBandName IsNot Nothing And (pDisplayBandNames Or pDisplayBandNumbers Or pDisplayBandWbsID) Then
            mBandName.Draw(pG, CInt(pChartStartXOffset), pChartZoomWidth, pChartBoundsPixels, pChartStartDayXStartPixels, CInt(pYoffset), _
                           False, lProps.TaskBarOffset, lProps.TaskBarOffsetHalf, _
                           pDisplayBandNumbers, pDisplayBandNames, pDisplayBandWbsID, 0, mBandBar)
        End If

        Dim lTextFont As Font = lProps.NotesDefaultResource.TextFont
        Dim lTextBrush As SolidBrush = lProps.NotesDefaultResource.TextBrush
        Dim lTextX As Single = lXEnd + lEndHalf + 2
        If lTextFont IsNot Nothing And lTextBrush IsNot Nothing Then
            Dim lTextHeight As Single = lTextFont.GetHeight(pG)
            If pDisplayBandAuthorizedUsers And mUsersOfBand IsNot Nothing Then
                If mUsersOfBand.Count > 0 Then
                    mUsersOfBand.DrawNames(pG, lTextX, lYCenter - lTextHeight / 2, lTextFont, lTextBrush)
                    lTextX += pG.MeasureString(mUsersOfBand.ToString & "(EA)", lTextFont).Width
                End If
            End If
            If pDisplayResourceNames And mResourceAssignments IsNot Nothing Then
                Dim lNames As String = mResourceAssignments.ToString
                If lNames <> "" Then
                    If pDisplayResourceLocation = DalreliaGeneral.eResourceDisplayLocation.Right Then
                        pG.DrawString(lNames, lTextFont, lTextBrush, lTextX, lYCenter - lTextHeight / 2)
                    Else
                        pG.DrawString(lNames, lTextFont, lTextBrush, lXStart, lYCenter + lEndHalf + 1)
                    End If
                End If
            End If
        End If

        mDrawn = True
        Return True

    End Function

    ''' <summary>
    ''' Boundary of a band hidden by a search filter: a frame over its span, from its own row down to
    ''' the lowest row of its tasks and sub bands, in the band summary pen. The band itself is not
    ''' drawn, so it cannot be picked.
    ''' </summary>
    Public Sub DrawBandRect(ByRef pG As System.Drawing.Graphics, _
            ByVal pXscale As Single, ByVal pYScale As Single, _
            ByVal pXoffset As Single, ByVal pYoffset As Single, _
            ByVal pChartStartXOffset As Single, ByVal pChartZoomWidth As Integer, _
            ByVal pChartBoundsPixels As System.Drawing.Rectangle, ByVal pChartStartDayXStartPixels As Integer, _
            ByVal pDisplayBandNames As Boolean, ByVal pDisplayBandNumbers As Boolean, ByVal pDisplayBandWbsID As Boolean, _
            ByVal pDisplayBandLineToParent As Boolean, ByVal pDisplayResourceNames As Boolean, _
            ByVal pDisplayResourceLocation As DalreliaGeneral.eResourceDisplayLocation, _
            ByVal pDisplayBandAuthorizedUsers As Boolean, ByVal pActiveBandID As Long)

        mDrawn = False
        mBandBar = Rectangle.Empty
        If mChartRow Is Nothing Or mSpanStartDay Is Nothing Or mSpanEndDay Is Nothing Or mProperties Is Nothing Then Exit Sub

        Dim lXStart As Integer = CInt((mSpanStartDay.XStartPixels - pChartStartXOffset) * pXscale)
        Dim lXEnd As Integer = CInt((mSpanEndDay.XEndPixels - pChartStartXOffset) * pXscale)
        If lXEnd < 0 Or lXStart > pChartZoomWidth Or lXEnd < lXStart Then Exit Sub
        If lXStart < 0 Then lXStart = 0
        If lXEnd > pChartZoomWidth Then lXEnd = pChartZoomWidth

        Dim lTop As Integer = CInt(BandYLocTop + pYoffset)
        Dim lBottom As Integer = lTop + CInt(mProject.mRowHeightPixels)
        ' TotalRows refreshes LastRowID, the lowest row of the band's tasks and sub bands.
        If TotalRows > 1 Then
            Dim lLastRow As cChartRow = mProject.ChartRows.Item(LastRowID)
            If lLastRow IsNot Nothing Then lBottom = CInt(lLastRow.RowBottom + pYoffset)
        End If

        pG.DrawRectangle(mProperties.PenBandSummary, lXStart, lTop, lXEnd - lXStart, lBottom - lTop)
    End Sub

    Public Function ContainingBand(ByVal pPt As Point) As cBand

        If Contains(pPt) = True Then

            Return Me

        Else

            Return Nothing

        End If

    End Function

    Public ReadOnly Property Top() As Integer

        Get

            Return mBandBar.Top

        End Get

    End Property

    Public ReadOnly Property Left() As Integer

        Get

            Return mBandBar.Left

        End Get

    End Property

    Public ReadOnly Property Width() As Integer

        Get

            Return mBandBar.Width

        End Get

    End Property

    Public ReadOnly Property Height() As Integer

        Get

            Return mBandBar.Height

        End Get

    End Property

    ''' <summary>
    ''' Adds pSubBand under this band, first detaching it from any other parent. A band is never
    ''' added under itself or under one of its own sub bands.
    ''' </summary>
    Public Sub AddSubBand(ByVal pSubBand As cBand)

        If pSubBand Is Nothing Then Exit Sub

        'Sub Band may be in a collection -  if so remove it from that
        'collection - then add it to this band.

        If Not pSubBand.ParentBand Is Nothing Then
            'checking for the sub band of its parent and not adding

            If pSubBand.Equals(Me) Then
                Exit Sub 'it cannot be a subBand of itself

            ElseIf pSubBand.HasSubBand(Me) Then
                Exit Sub 'it can be a subband

            ElseIf pSubBand.ParentBand.Equals(Me) = False Then
                'remove it from current parent band
                'adding a subband from a different collection
                pSubBand.ParentBand.SubBandRemove(pSubBand)
                pSubBand.ParentBand.ResetSpanFromRootBand()
                ' The parent is set before SubBandAdd, so levels are current when the band joins.
                pSubBand.ParentBand = Me
                SubBandAdd(pSubBand)

                ' forget it - it is an error for the band to be added to its own parent collection
                ' band must be a sub band of its parent band and since its parent already has the band in the
                ' sub collection it cannot be added if a subband of itself

            End If

        Else

            If pSubBand.HasSubBand(Me) Then Exit Sub

            'Changed 0.7.8C - action Needs to set 
            pSubBand.ParentBand = Me
            SubBandAdd(pSubBand)

        End If

    End Sub

    Public Property BandRowYOffset() As Integer

        Get

            BandRowYOffset = mBandRowYOffset

        End Get

        Set(ByVal Value As Integer)

            mBandRowYOffset = Value

        End Set

    End Property


    Public ReadOnly Property TaskRows() As Integer

        Get

            Return mTotalRows

        End Get

    End Property


    ''' <summary>
    ''' Counts sub bands at all levels.
    ''' </summary>
    Public ReadOnly Property TotalSubBands() As Integer

        Get

            Dim iTotal As Integer = 0

            If Not mSubBands Is Nothing Then

                iTotal = mSubBands.Count

                For Each pSubBand As cBand In mSubBands.BandList

                    iTotal += pSubBand.TotalSubBands

                Next

            End If

            Return iTotal

        End Get

    End Property

    ''' <summary>
    ''' Counts tasks at all levels directly from the collections.
    ''' </summary>
    Public ReadOnly Property TotalTasks() As Integer

        Get

            Dim iTotal As Integer = 0

            If mTasks Is Nothing = False Then

                iTotal = mTasks.Count

            End If

            If mSubBands Is Nothing = False Then

                For Each pSubBand As cBand In mSubBands.BandList

                    iTotal += pSubBand.TotalTasks

                Next

            End If

            Return iTotal

        End Get

    End Property

    Public Function TotalTaskRows() As Integer

        If mTasks.Count > 0 Then

            Return mTasks.TaskRows

        Else

            Return 0

        End If

    End Function

    Private Sub SetTaskRows()

        If mChartRow Is Nothing Then Exit Sub

        mFirstRowID = mChartRow.ID
        mLastRowID = mChartRow.ID

        For Each pTask As cTask In mTasks.TaskList

            Dim iID As Integer = pTask.ChartRow.ID

            If iID < mFirstRowID Then mFirstRowID = iID
            If iID > mLastRowID Then mLastRowID = iID

        Next

    End Sub

    ''' <summary>
    ''' Recomputes the first and last row from the band's row, its tasks and, recursively, its sub
    ''' bands, and returns the number of rows spanned. Example: a band on row 10 whose lowest item
    ''' is on row 18 gives 9. A value set here is replaced on the next read.
    ''' </summary>
    Public Property TotalRows() As Integer
        Get
            'Recalc the total number of rows by checking the first row and last row for tasks only
            'check for subbands below

            Dim iBandTotalRows As Integer
            Dim iSubBandRows As Integer
            Dim iID As Integer

            If mChartRow Is Nothing Then Return 0

            mFirstRowID = mChartRow.ID
            mLastRowID = mChartRow.ID

            For Each pTask As cTask In mTasks.TaskList

                iID = pTask.ChartRow.ID

                If iID < mFirstRowID Then mFirstRowID = iID
                If iID > mLastRowID Then mLastRowID = iID

            Next

            If Not mSubBands Is Nothing Then

                For Each pSubBand As cBand In mSubBands.BandList

                    ' The call is made for its side effect: it refreshes the sub band's FirstRowID
                    ' and LastRowID, which are read on the next lines.
                    iSubBandRows = pSubBand.TotalRows

                    If pSubBand.FirstRowID < mFirstRowID Then mFirstRowID = pSubBand.FirstRowID
                    If pSubBand.LastRowID > mLastRowID Then mLastRowID = pSubBand.LastRowID

                Next

            End If

            mTotalRows = mLastRowID - mFirstRowID + 1

            Return mTotalRows

        End Get

        Set(ByVal Value As Integer)

            mTotalRows = Value

        End Set

    End Property

    ''' <summary>
    ''' Current only after TotalRows has been read.
    ''' </summary>
    Public ReadOnly Property FirstRowID() As Integer

        Get
            Return mFirstRowID
        End Get

    End Property

    Public ReadOnly Property LastRowID() As Integer

        Get

            Return mLastRowID

        End Get

    End Property


    Public Sub NoDalrelia()

        SetTaskRowsByTaskOutlineNumber()


    End Sub

    ''' <summary>
    ''' True if pTask's dates touch any other task in pRow. With a positive pDalreliaTasksDateMinGap,
    ''' each row task is widened by that many days on both sides. Example: a gap of 2 around a row
    ''' task from the 10th to the 15th blocks the 8th to the 17th. pTask itself is skipped by ID, so
    ''' a task already in the row does not block itself.
    ''' </summary>
    Public Function DateOverlap(ByVal pTask As cTask, ByVal pRow As cChartRow, ByVal pDalreliaTasksDateMinGap As Integer) As Boolean
        Dim bOverlap As Boolean = False
        Dim dTargetTaskStart As Date
        Dim dTargetTaskFinish As Date
        Dim dRowTaskEnd As Date
        Dim dRowTaskStart As Date
        Dim dDayMinGap As Date

        For Each ptask2 As cTask In pRow.Tasks.TaskList

            If ptask2.ID <> pTask.ID Then

                With ptask2

                    dTargetTaskStart = pTask.Start
                    dTargetTaskFinish = pTask.Finish

                    If pDalreliaTasksDateMinGap <= 0 Then

                        dRowTaskStart = .Start
                        dRowTaskEnd = .Finish

                    Else
                        dDayMinGap = .Start
                        dRowTaskStart = dDayMinGap.AddDays(-pDalreliaTasksDateMinGap)

                        dDayMinGap = .Finish
                        dRowTaskEnd = dDayMinGap.AddDays(pDalreliaTasksDateMinGap)

                    End If


                    ' Three cases count as overlap: the start falls inside the blocked range; the
                    ' task starts before the range and ends at or after its start; or the task
                    ' starts before the blocked end and ends at or after it. Touching ends count
                    ' as overlap because every comparison includes equality.
                    If (dTargetTaskStart >= dRowTaskStart And dTargetTaskStart <= dRowTaskEnd) _
                    Or (dTargetTaskStart <= dRowTaskStart And pTask.Finish >= dRowTaskStart) _
                    Or (dTargetTaskStart <= dRowTaskEnd And pTask.Finish >= dRowTaskEnd) Then

                        bOverlap = True

                        Exit For

                    End If


                End With


            End If


        Next
        Return bOverlap

    End Function

    ''' <summary>
    ''' Places every unplaced, unfrozen task of this band on a chart row. Tasks are taken in start
    ''' date order. Each one goes next to a placed predecessor if possible, otherwise into the first
    ''' existing row with room, otherwise onto a new row. Frozen or user-restricted bands and bands
    ''' with no tasks are left as they are.
    ''' </summary>
    Public Sub DalreliaTasks()
        'Dalrelia Tasks Dalrelias All Tasks in a Band and all its sub bands

        '1 Dalrelia Tasks with no predecssors first in order or left to right on the the band start 
        ' then add forward by predecssor completion date
        ' First add tasks with no predecessors in chart in the  tasks to the earliest row (each row sorted by start date)
        ' Add any successors to the task commencing in the earliest row that accomadates the successor start in the 
        '      earliest row that has space .

        '2 Band Name Problem.  The arrangement of text underneath tasks along the row. 

        Dim iRowID As Integer
        Dim pRow As cChartRow = Nothing
        Dim iBandMax As Integer = 0
        Dim bCmPrintError As Boolean = True

        If mTasks.Count < 1 Then
            Debug.Print("cBand.Dalrelia: No Tasks")
            Exit Sub

        End If

        'Exit if frozen or User restricted
        If mFrozen = True Or mUserRestricted = True Then Exit Sub


        Dim iTaskRow As Integer = 0 'First Row
        Dim iRowMax As Integer = 0

        ' Start order matters: earlier tasks claim rows first, and later tasks fill the room to
        ' their right.
        mTasks.SortByStartDate()

        Dim iDalreliaTasksDateMinGap As Integer = My.Settings.DalreliaTasksDateMinGap
        Dim bDalreliaTasksNameResetToTaskLength As Boolean = My.Settings.DalreliaTasksNameResetToTaskLength


        For Each pTask As cTask In mTasks.TaskStartDateList

            With pTask

                If .Frozen Then

                Else
                    ' A task that already has a row keeps it; only tasks with TaskRow 0 are
                    ' placed.
                    If .TaskRow <> 0 Then

                    ElseIf AddTaskToDrawnPredecessor(pTask, iDalreliaTasksDateMinGap, bDalreliaTasksNameResetToTaskLength) = True Then

                    ElseIf AddTaskToExistingRow(pTask, iDalreliaTasksDateMinGap, bDalreliaTasksNameResetToTaskLength) = True Then

                    Else 'add more row to the view

                        ' Five rows are added, and Count - 4 picks the first of them, leaving four
                        ' spare rows below.
                        mProject.ProjChart.ChartRows.AddRows(5)
                        pRow = mProject.ProjChart.ChartRows(mProject.ProjChart.ChartRows.Count - 4)

                        iTaskRow = pRow.Tasks.Add(pTask, False)

                        .TaskRow = iTaskRow
                        .ChartRow = pRow

                        AddConnectingSuccessor(pTask, pRow, iDalreliaTasksDateMinGap, bDalreliaTasksNameResetToTaskLength)

                    End If

                End If

                If .TaskRow > iRowMax Then iRowMax = .TaskRow

            End With
        Next

        ' mTotalRows becomes the chart row count, or the highest task row if that is larger.
        mTotalRows = mProject.ChartRows.Count

        If iRowMax > mTotalRows Then

            mTotalRows = iRowMax

        End If


    End Sub

    ''' <summary>
    ''' Puts the band on row pStartRow, adding rows first when the chart is shorter, then dalrelias
    ''' its tasks.
    ''' </summary>
    Public Sub DalreliaBand(ByVal pStartRow As Integer, ByVal pDalreliaTasksDateMinGap As Integer, ByVal pDalreliaTasksNameResetToTaskLength As Boolean)
        Dim pChartRows As colChartRows
        Dim pRow As cChartRow
        Dim pNewBand As cBand


        pChartRows = mProject.ProjChart.ChartRows

        ' Rows are added up to pStartRow plus five spare. Example: 40 rows and start row 50 add
        ' 15, giving 55.
        If pStartRow > pChartRows.Count Then

            pChartRows.AddRows(pStartRow - pChartRows.Count + 5)

        End If

        pRow = mProject.ProjChart.ChartRows.ItemWithRowNumberOf(pStartRow)
        mTotalRows = 0 'Reset the TaskRows for the band

        If Not pRow Is Nothing Then

            ' The row keeps its own band list, so the band is both given the row and added to it.
            mChartRow = pRow 'assign row to band cbandRow - 
            'assigning the row does not put the band in the band collection of the row. 
            pRow.Bands.Add(Me)

            'Always Add Band to Current Sub Bands that are assigned to this Band

            'Top Band Task -  will have band changed by subBands as routine passes their root band and 
            'find tasks with the sub band and then change the root band down the line to the sub bands.

            DalreliaBand(pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength)
        End If


    End Sub


    ''' <summary>
    ''' Dalrelias this band's tasks from pStartRow, then its sub bands below them, and returns the
    ''' lowest row used. With no tasks, the sub bands start two rows below pStartRow.
    ''' </summary>
    Public Function DalreliaBands(ByVal pChartRows As colChartRows, ByVal pStartRow As Integer, ByVal pDalreliaTasksDateMinGap As Integer, ByVal pDalreliaTasksNameResetToTaskLength As Boolean) As Integer
        Dim iBandMaxRow As Integer
        Dim iTaskMaxRow As Integer
        Dim iSubBandMaxRow As Integer

        iTaskMaxRow = pStartRow
        iBandMaxRow = pStartRow

        If mTasks.Count > 0 Then
            'returns greater than iRow if tasks are lower in the band than those put in the SubBand
            iBandMaxRow = 0 'Reset to zero 
            ' Unfrozen tasks are set to row 0 so each is placed afresh; frozen tasks keep their
            ' rows.
            SetTaskRowsInBandToZero()

            'Sort Tasks
            mTasks.SortByStartDate()
            'dalrelia Tasks first - if option is not selected tasks will remain in assigned rows.

            For Each pTask As cTask In mTasks.TaskStartDateList

                With pTask
                    'Start with task in row 1 then add sucessors and then sucessors of successors
                    'using recursion.  Once no successors are present recursion will fall back until earliest valid row above
                    'is found or create new row

                    iBandMaxRow = AddTaskToBestRow(pChartRows, pTask, iTaskMaxRow, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength)

                    If iBandMaxRow > iTaskMaxRow Then

                        iTaskMaxRow = iBandMaxRow


                    End If

                End With

            Next

        End If

        If mSubBands Is Nothing = False Then

            If mSubBands.Count > 0 Then

                ' Sub bands start two rows below the last task row. Example: tasks ending on row
                ' 14 make the sub bands start on row 16.
                iSubBandMaxRow = mSubBands.DalreliaBands(pChartRows, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength, iTaskMaxRow + 2)

                If iSubBandMaxRow > iTaskMaxRow Then iTaskMaxRow = iSubBandMaxRow

            End If

        End If

        Return iTaskMaxRow


    End Function


    ''' <summary>
    ''' Places one task, unless it is frozen or already placed, then recursively places its unplaced
    ''' successors in this band in finish date order. Returns the highest row seen. Rows are added
    ''' here one at a time, at the end of the chart.
    ''' </summary>
    Private Function AddTaskToBestRow(ByVal pChartRows As colChartRows, ByVal pTask As cTask, ByVal pMaxRow As Integer, ByVal pDalreliaTasksDateMinGap As Integer, ByVal pDalreliaTasksNameResetToTaskLength As Boolean) As Integer
        'Given a task without a current row find the best row and add it and any successors

        Dim pNewRow As cChartRow
        Dim pDoAddTask As Boolean

        Dim iMaxRow As Integer = pMaxRow, iTaskRow As Integer = pMaxRow

        With pTask

            If .Frozen = True Then
                'do not move frozen tasks
                'Dont increment rows
            ElseIf .TaskRow <> 0 Then
                'do not readd tasks that have a position
                'dont increment rows
            Else

                If AddTaskToDrawnPredecessor(pTask, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength) = False Then

                    If AddTaskToExistingRow(pTask, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength) = False Then

                        'add more row to the view
                        pChartRows.AddRows(1)
                        pNewRow = pChartRows.LastRow

                        pNewRow.Tasks.Add(pTask, False)

                        .ChartRow = pNewRow
                        .TaskRow = pNewRow.ID

                        AddConnectingSuccessor(pTask, .ChartRow, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength)

                    End If

                End If

                If .TaskRow > iMaxRow Then iMaxRow = .TaskRow

                If .TaskRow <> 0 Then

                    ' mTotalRows holds the lowest task row as an offset from the band's own row.
                    ' Example: a band on row 5 with a task on row 9 gives 4.
                    If pTask.TaskRow - mChartRow.ChartRowNumber > mTotalRows Then
                        mTotalRows = pTask.TaskRow - mChartRow.ChartRowNumber

                    End If

                End If


            End If

        End With

        'Now sort the row by start date

        ' cycle through sucessors and add them to the best available row and dalrelia their dependencies below

        With pTask

            ' Successors go in finish date order, so the earliest finishing one claims its row
            ' first.
            .Successors.SortByFinishDate()

        End With

        For Each pSuccessor As cTask In pTask.Successors.TaskFinishDateList

            With pSuccessor


                If .TaskRow = 0 Then

                    ' Successors in other bands are left for their own band's dalrelia.
                    If .Band.ID = mID Then

                        iMaxRow = Math.Max(iMaxRow, AddTaskToBestRow(pChartRows, pSuccessor, iTaskRow, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength))

                        If .TaskRow > iMaxRow Then iMaxRow = .TaskRow

                        If .TaskRow <> 0 Then

                            'check if row is greater than existing mTotalRows for band
                            'if so then reset
                            If pSuccessor.TaskRow - mChartRow.ChartRowNumber > mTotalRows Then
                                mTotalRows = pSuccessor.TaskRow - mChartRow.ChartRowNumber

                            End If

                        End If


                    End If

                End If


            End With

        Next

        Return iMaxRow

    End Function

    ''' <summary>
    ''' Places this band's own tasks the way DalreliaBands does. Sub bands are not visited, and rows
    ''' are added one at a time at the end of the chart.
    ''' </summary>
    Public Sub DalreliaBand(ByVal pDalreliaTasksDateMinGap As Integer, ByVal pDalreliaTasksNameResetToTaskLength As Boolean)
        'Dalrelia Tasks Dalrelias All Tasks in a Band and all its sub bands

        '1 Dalrelia Tasks with no predecssors first in order or left to right on the the band start 
        ' then add forward by predecssor completion date
        ' First add tasks with no predecessors in chart in the  tasks to the earliest row (each row sorted by start date)
        ' Add any successors to the task commencing in the earliest row that accomadates the successor start in the 
        '      earliest row that has space .

        Dim pNewRow As cChartRow

        Dim iRowID As Long

        If mTasks.Count > 0 Then

            iRowID = 0
            SetTaskRowsInBandToZero()

            'Sort Tasks
            mTasks.SortByStartDate()
            'dalrelia Tasks first - if option is not selected tasks will remain in assigned rows.

            For Each pTask As cTask In mTasks.TaskStartDateList

                With pTask
                    'Start with task in row 1 then add sucessors and then sucessors of successors
                    'using recursion.  Once no successors are present recursion will fall back until earliest valid row above
                    'is found or create new row


                    If .Frozen = True Then
                        'do not move frozen tasks
                        'Dont increment rows
                    Else

                        If .TaskRow = 0 Then

                            If AddTaskToDrawnPredecessor(pTask, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength) = False Then

                                If AddTaskToExistingRow(pTask, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength) = False Then

                                    'add more row to the view
                                    mProject.ProjChart.ChartRows.AddRows(1)
                                    pNewRow = mProject.ProjChart.ChartRows.LastRow
                                    pNewRow.Tasks.Add(pTask, False)
                                    .ChartRow = pNewRow
                                    .TaskRow = pNewRow.ID

                                    AddConnectingSuccessor(pTask, pNewRow, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength)

                                End If

                            End If

                        Else
                            'do not readd tasks that have a position
                            'dont increment rows
                        End If

                    End If

                    If .TaskRow > iRowID Then iRowID = .TaskRow

                    If .TaskRow <> 0 Then

                        'check if row is greater than existing mTotalRows for band
                        'if so then reset
                        If pTask.TaskRow - mChartRow.ChartRowNumber > mTotalRows Then
                            mTotalRows = pTask.TaskRow - mChartRow.ChartRowNumber

                        End If

                    End If

                End With

            Next

        End If

    End Sub

    ''' <summary>
    ''' Gives the band's tasks rows 1, 2, 3 and so on in outline order, and sets mTotalRows to the
    ''' task count.
    ''' </summary>
    Public Sub SetTaskRowsByTaskOutlineNumber()
        'used when Dalrelia Bands only by Tasks are being resequenced by outline #

        Dim lRow As Integer = 0

        For Each pTask As cTask In mTasks.TaskOutlineList

            lRow = lRow + 1

            pTask.TaskRow = lRow

        Next

        mTotalRows = lRow

    End Sub


    ''' <summary>
    ''' Tries to place pTask on a row beside a placed predecessor in this band. If the task does not
    ''' overlap a predecessor's dates, that predecessor's own row is tried. If it does overlap, the
    ''' row above is tried, or the row below when the row above is the band's row. If the tried row
    ''' is taken, the row below the predecessor is tried, and ten rows are added when there is none.
    ''' The first fitting row found is used. Returns False when no predecessor yields a row.
    ''' </summary>
    Public Function AddTaskToDrawnPredecessor(ByVal pTask As cTask, ByVal pDalreliaTasksDateMinGap As Integer, ByVal pDalreliaTasksNameResetToTaskLength As Boolean) As Boolean
        'tries to put task into existing row - if possible

        'First see if task may be added below a predecessor - but only a drawn predecessor is added thru recursion

        Dim pTestPrevRow As cChartRow
        Dim pPredFarthestRightFinish As cTask = Nothing
        Dim pSuccessorRow As cChartRow = Nothing
        Dim bAdd As Boolean = False
        Dim bSameBand As Boolean
        Dim bRightFinish As Boolean


        'Added Bands go after their Correct Predecessor 

        For Each ptaskPred As cTask In pTask.Predecessors.TaskList


            ' Predecessors in other bands are skipped, so a task is never placed beside a
            ' predecessor outside its band.
            bSameBand = ptaskPred.Band.Equals(Me)
            'band may represent one or more predecessors that may be best placed in different locations

            If bSameBand Then

                If ptaskPred.TaskRow > 0 Then

                    'See if the task being added is to the right of the finish of the predecessor

                    bRightFinish = pTask.DateOverlap(ptaskPred, pDalreliaTasksDateMinGap)

                    If bRightFinish Then

                        pTestPrevRow = ptaskPred.ChartRow.PrevRow

                        ' When the predecessor sits directly under the band's row, the row above
                        ' it is the band's row, so the row below is used instead.
                        If pTestPrevRow.ID = mChartRow.ID Then

                            pTestPrevRow = ptaskPred.ChartRow.NextRow

                        End If

                    Else

                        pTestPrevRow = ptaskPred.ChartRow

                    End If

                    'add the next row any next level 
                    If pTestPrevRow Is Nothing Then

                        ' Returning here ends the search even if a later predecessor could have
                        ' given a row.
                        Return False

                    End If

                    'first test to see if the row above is suitable first.

                    If Not DateOverlap(pTask, pTestPrevRow, pDalreliaTasksDateMinGap) Then

                        'Check the finish date of this row vs date of the previous row.
                        ' if the task to be added's start is greater than both the row end and the previous tasks end then
                        ' put this task in the row below if no task is already IsPast.

                        If pSuccessorRow Is Nothing Then

                            ' Only the first fitting row is kept; later predecessors can change
                            ' pPredFarthestRightFinish but not the chosen row.
                            pSuccessorRow = pTestPrevRow
                            pPredFarthestRightFinish = ptaskPred
                            bAdd = True

                        Else

                            'test whether the prev bandrow is farther right than the one under consideration
                            If ptaskPred.Finish < pTask.Start And pPredFarthestRightFinish.Finish < ptaskPred.Finish Then

                                'If so reset this task to the New Band Row (the one beneath -wich the new task can be added.
                                'Label New Band Row with Previous Task Band as the farthest left location for the task
                                pPredFarthestRightFinish = ptaskPred

                            End If

                        End If

                    Else
                        'add the row below - if below row does not overlap


                        'Add Thru Recursion a Successor Band if This SuccessorBand is Going left of below row new tasks

                        'If the Predecessor Row in which the new task may be added
                        ' Then add a Drawn Successor using Recursion
                        'Only Add Task thru Recursion to the same band 
                        'Add Thru Recursion That A Successor which is the Subject of This

                        pTestPrevRow = ptaskPred.ChartRow.NextRow

                        ' Ten rows are added when the predecessor is on the last row, so a row
                        ' below exists.
                        If pTestPrevRow Is Nothing Then

                            mProject.ChartRows.AddRows(10)
                            pTestPrevRow = ptaskPred.ChartRow.NextRow

                        End If

                        If pTestPrevRow Is Nothing Then


                            Return False


                        ElseIf Not DateOverlap(pTask, pTestPrevRow, pDalreliaTasksDateMinGap) Then

                            If pSuccessorRow Is Nothing Then

                                pSuccessorRow = pTestPrevRow
                                pPredFarthestRightFinish = ptaskPred
                                bAdd = True

                            Else

                                'if the test row date if farther right than the present row and the pretask is farther right than the former prete task

                                ' Then let this task be the lower row (which will soon be dedicated a below predecessor row withing this test )
                                ' this row would be to the right and further right than the pTestPrevRow A
                                If ptaskPred.Finish < pTask.Start And pPredFarthestRightFinish.Finish < ptaskPred.Finish Then

                                    pPredFarthestRightFinish = ptaskPred
                                    'this would be a valid row - but it would be farther to the left and could be used only if all rows were occupied
                                End If


                            End If

                        End If

                    End If


                End If

            End If
        Next

        ' When a row was found, the task is added to it, and its connecting successors may follow
        ' onto the same row.
        If bAdd = True Then
            'Set to last row going up the chain only if it is Drawn and is to the left of the first predecessor

            'Add Testask to Top Of the SuccessorRow if it is not nothing
            If pSuccessorRow Is Nothing Then
                pTestPrevRow = pPredFarthestRightFinish.ChartRow
            Else
                pTestPrevRow = pSuccessorRow
            End If


            If pTestPrevRow Is Nothing Then
                Return False
            Else
                pTestPrevRow.Tasks.Add(pTask, False)
                pTask.ChartRow = pTestPrevRow
                pTask.TaskRow = pTestPrevRow.ID
                AddConnectingSuccessor(pTask, pTestPrevRow, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength)

            End If

        End If

        Return bAdd


    End Function

    ''' <summary>
    ''' Places pTask on the first row below the band's row where it overlaps no task, scanning
    ''' downward. Returns False when no row fits, and the caller then adds a row.
    ''' </summary>
    Public Function AddTaskToExistingRow(ByVal pTask As cTask, ByVal pDalreliaTasksDateMinGap As Integer, ByVal pDalreliaTasksNameResetToTaskLength As Boolean) As Boolean
        'tries to put task into existing row - if possible

        Dim pTestRow As cChartRow 'New row for new band

        Dim pMaxRow As Integer
        Dim pRowCollection As colChartRows
        Dim iNewRow As Integer
        Dim bOverlap As Boolean
        Dim pTaskBand As cBand
        Dim iTaskBandID As Integer

        'If pimmediateseccessor then done in add new task
        Dim pTestTask As cTask = Nothing 'Task in old row

        '1st Pass - determine if task exists for after start of  band or in
        'row immediately above.
        'Add Band to New Row
        'if found return true

        iNewRow = mChartRow.ID + 1


        pRowCollection = mChartRow.ChartRows
        Dim iMaxRows As Integer
        iMaxRows = pRowCollection.LastRow.ID

        For rowIndex As Integer = iNewRow To iMaxRows

            pTestRow = pRowCollection.Item(rowIndex)

            ' When a row in the range is missing, ten rows are added and the lookup is tried once
            ' more.
            If pTestRow Is Nothing Then
                ' add rows to project
                pRowCollection.AddRows(10)

                'since this is at the end and the adding of the top row was done this call should be made
                iMaxRows = pRowCollection.LastRow.ID

                pTestRow = pRowCollection.Item(rowIndex)

                If pTestRow Is Nothing Then

                    Debug.Print("cBand:AddTaskToExistingRow - Invalid Row")

                    Return False

                End If

            End If

            bOverlap = False

            For Each pTestTask In pTestRow.Tasks.TaskList

                If pTask.DateOverlap(pTestTask, pDalreliaTasksDateMinGap) Then
                    bOverlap = True
                    Exit For
                End If

                ' A row is also refused when ConnectsToPrevTask is True for a task already in it,
                ' even without a date overlap.
                If pTask.ConnectsToPrevTask(pTestTask) Then
                    bOverlap = True
                    Exit For
                End If

            Next

            If bOverlap = False Then

                pTestRow.Tasks.Add(pTask, False)
                pTask.ChartRow = pTestRow
                pTask.TaskRow = pTestRow.ID

                AddConnectingSuccessor(pTask, pTestRow, pDalreliaTasksDateMinGap, pDalreliaTasksNameResetToTaskLength)

                Return True

            End If


        Next

        'Add Band to New Row

        Return False

    End Function


    ''' <summary>
    ''' After pTask is placed, its unplaced successors from this band join the same row when they
    ''' overlap neither pTask nor the row and start less than five days after pTask finishes.
    ''' Example: pTask finishes on the 10th; a successor starting on the 14th joins the row, and one
    ''' starting on the 15th does not.
    ''' </summary>
    Public Sub AddConnectingSuccessor(ByVal pTask As cTask, ByVal pRow As cChartRow, ByVal pDalreliaTasksDateMinGap As Integer, ByVal pDalreliaTasksNameResetToTaskLength As Boolean)
        'This routine may be extended to check stacking order of tasks in bands
        'by moving a successor to the same band above the earliest predecessor if it is located before an unassociated band.
        'as is how the MS Project dalrelia Tasks feature works.

        Dim iSuccessor As Integer
        Dim dFinish As Date
        Dim dTaskFinish As Date
        Dim pSuccessor As cTask

        Dim iMinimumTasks_SetAsBands As Integer = 5
        'Determine if any successors can be immediately added to same Row

        If pRow Is Nothing Then Exit Sub

        For Each pSuccessor In pTask.Successors.TaskList

            'see if the successor overlaps the current day.

            With pSuccessor


                If .TaskRow = 0 Then

                    'If task is in same band then look at adding to new band row else continue with next successor
                    If .Band Is Nothing = False Then

                        If .Band.Equals(Me) = True Then
                            'if successors band is this band

                            'Check connecting predecessors are farther right - if prev task is farther left
                            'allow the succsor to remain in place and let other prev tasks add the successor lower below
                            'if it is not to the right
                            'see if current task has not already been added to this row
                            'If any predecessor on the same row is greater than the finish of the current successor its just added to the newRow
                            'then conitnue with next succssor
                            'otherwise try add it to this newrow

                            If pSuccessor.DateOverlap(pTask, pDalreliaTasksDateMinGap) = True Then
                                'Overlaps - do not add
                            ElseIf Not DateOverlap(pSuccessor, pRow, pDalreliaTasksDateMinGap) Then
                                'must be > day in case row already has tasks ending just before the successor
                                'row must not have any tasks within task start.

                                dFinish = .Start
                                dTaskFinish = pTask.Finish

                                If DateTime.Compare(dFinish, dTaskFinish.AddDays(5)) < 0 Then

                                    'assumes bulk add should just be put into this row 
                                    'can now add the successor to this current row
                                    pRow.Tasks.Add(pSuccessor, False)
                                    pSuccessor.ChartRow = pRow
                                    pSuccessor.TaskRow = pRow.ID

                                End If

                            End If

                        Else
                            ' do not bother checking stacking order of earlier linked bands

                            ' determine if the successor is in an earlier band high sequence number.
                        End If
                    End If

                End If

            End With

        Next


    End Sub

    Public Property Tasks() As colTasks
        Get

            Return mTasks

        End Get

        Set(ByVal Value As colTasks)

            mTasks = Value

        End Set
    End Property

    ''' <summary>
    ''' Keeps the tasks and sub bands; only links into or out of the band, note registration and the
    ''' row reference are removed.
    ''' </summary>
    Public Sub Cut()
        Dim pLink As cRelationship

        'Delete All Links Taking input or output from band
        mProject.Relationships.RemoveLinksExitingBand(Me)

        'Remove each note from project text box collection and clear bandnote collection (deteach bandtextboxes)
        RemoveNotesFromProjectCollectionOnly()

        'Remove All Chart Row References from Band 
        mChartRow.RemoveBand(Me)

    End Sub

    Public Sub Delete(ByVal pProject As cDalreliaProject)

        'used by cDalreliaProject
        RemoveSubBand(pProject, True)
        RemoveResourceAssignments()

    End Sub

    Public Sub RemoveResourceAssignments()
        mResourceAssignments.Remove(Me)
        mTasks.RemoveResourceAssignments()
        mSubBands.RemoveResourceAssignments()
    End Sub

    ''' <summary>
    ''' Removes this band and everything under it. Notes leave the project collection, the band
    ''' leaves its row, and its tasks and links are deleted. Sub bands are removed the same way
    ''' without resetting spans, since their parent is going too. Only the top band detaches from
    ''' its parent and resets the parent's span.
    ''' </summary>
    Public Sub RemoveSubBand(ByVal pProject As cDalreliaProject, Optional ByVal pResetParentSpan As Boolean = True)
        ' Remove Sub Band from band collection from Bands and SubBands loop

        'Remove Notes from project collection and clear note collections
        RemoveNotesFromProjectCollectionOnly()

        'Remove Chart Row from band
        If Not mChartRow Is Nothing Then mChartRow.RemoveBand(Me)

        RemoveTaskAndLinks(pProject)
        RemoveLinksAndSubBandsFromChartRowCollection(pProject)

        If pResetParentSpan = True Then
            If Not mParentBand Is Nothing Then

                mParentBand.SubBandRemove(Me)

                'resetting the parent band span should reset the root band span
                mParentBand.ResetSpanFromRootBand()

            End If

        End If
        ' The band leaves the project's band list last, after rows, tasks and parent no longer
        ' refer to it.
        pProject.Bands.Remove(Me)
    End Sub


    Public Sub RemoveLinksAndSubBandsFromChartRowCollection(ByVal pProject As cDalreliaProject)

        For Each pBand As cBand In mSubBands.BandList

            ' remove sub bands from sub band collection
            pBand.RemoveSubBand(pProject, False)

        Next
    End Sub

    Public Sub RemoveSubBandsFromChartRowCollection()

        For Each pBand As cBand In mSubBands.BandList

            'if a Band is being removed then none of the subbands will be taken from their chart row
            '(only the root band with the SubBandCollection stored at the chart level)

            ' remove sub bands from sub band collection
            pBand.RemoveSubBandsFromChartRowCollection()

        Next
    End Sub


    ''' <summary>
    ''' For each task, removes links, then row, then resource assignments, then the task's place in
    ''' the project task list.
    ''' </summary>
    Public Sub RemoveTaskAndLinks(ByVal pProject As cDalreliaProject)

        For Each pTask As cTask In mTasks.TaskList

            pTask.DeleteLinks(pProject) 'Delete from Relationships Collection
            pTask.RemoveTaskFromOwningChartRow(pTask.ChartRow)
            pTask.RemoveResourceAssignments()
            pProject.Tasks.Remove(pTask, False)

        Next
    End Sub

    ''' <summary>
    ''' Pastes into the combined task list of this band and its sub bands, which is built fresh for
    ''' this call.
    ''' </summary>
    Public Sub PasteToTasks(ByVal pTasks As colTasks)

        'Add Task Copied from Task collection to Chart collection
        'Band Tasks can come from a different project

        'do not allow multiple paste of same band to same project
        'Check if Parent band ID is copied Band.ID - if so then do not allow paste to same band - or readd
        '**************************************************
        ' disallow a band copied from already being pasted to that band ID already exists ion the same band
        ' Get all tasks in Band and SubBands
        Dim pTasksInBandAndSubbands As colTasks
        pTasksInBandAndSubbands = AllBandAndSubBandTasks()

        pTasksInBandAndSubbands.PasteToTasks(pTasks)


    End Sub


    Public Function PasteTasks(ByVal pProjTasks As colTasks) As colTasks

        PasteTasks = New colTasks(mProject)

        PasteTasks.PasteToTasks(pProjTasks)

        'this routine used by cBand(Copy)- checkin to another project and cTask.PasteTasks - 

    End Function

    ''' <summary>
    ''' Pastes a copy of this band, with its tasks, sub bands, notes, links and resources, into
    ''' pPasteToProject on pPasteToRow, then shifts it so the span starts on
    ''' pPasteToNewSpanStartDate. Resources are copied first so pasted tasks and assignments can
    ''' find them. For a different project, the user picks class and calendar mappings in a dialog.
    ''' </summary>
    Public Function Paste(ByVal pPasteToProject As cDalreliaProject, ByVal pPasteToRow As cChartRow, ByVal pBandOriginalSpanStartDate As Date, ByVal pPasteToNewSpanStartDate As Date) As cBand

        ' Check to see if the properties are the same - for different projects copy the property if new or
        ' find a matching property set and rename if property is not present between different project
        Dim pNewBand As cBand
        Dim iDeltaDay As Integer
        Dim pProperties As cProperties
        Dim pPasteToDifferentProject As frmPasteToDifferentProject = Nothing
        'Will contain Pasted Options for pasting to a different project. Either by class, calendar or resources or both

        'Place Resources on the Paste Band Project
        Dim pNewCopyResources As colResources
        pNewCopyResources = mProject.Resources.CopyResources(pPasteToProject, Nothing, Nothing)

        'Paste Resource Categories (if any) from this project to the paste to project
        Dim pRootResourceCategories As colResourceCategories = mProject.ResourceCategories.CopyRootCategories(pPasteToProject)

        ' Projects are compared by global ID, not by reference.
        If pPasteToProject.globalID <> mProject.globalID Then
            pPasteToDifferentProject = New frmPasteToDifferentProject(mProject, pPasteToProject, AllBandAndSubBandTasks)

            pPasteToDifferentProject.ShowDialog()
            'otherwise paste it to same band

            'if bands of copied or with subbands being copied to different project check properties
            'are properly assigned of band from copied to other project
            mCopiedToDifferentProject = True

            'will copy band property from other project or retained the same for similar projects
            'does not copy calendar yet.

            pProperties = CopyBandPropertiesAcrossProjects(mProject, pPasteToProject, pPasteToDifferentProject)
        Else
            'If different from the project prior then check if property set exist

            pProperties = mProperties

        End If
        'The properties are assigned - except for calendars

        'Advantages over normal serialization of complex arraylist objects
        'allows assignment of new GUID for reliably pasting
        'Resulting object is finished.
        pNewBand = New cBand(pPasteToProject, pProperties)
        ' CopyBand carries mCopiedToDifferentProject from this band to the new one, so the flag
        ' must be set before this call.
        pNewBand.CopyBand(pPasteToProject, Me)


        'Pastetodifferent project must be set - new band properties must be set where calendars of properties that have been copied
        'or different calendars
        ' if the calendars of different property sets  are the same 
        ' then the calendar must be assigned to a band that already has had its calendars transferred
        ' These tasks are performed by band only and not by band and subbands
        'pasteto project may have to be changed if the property is specifically assigned to the band


        pPasteToProject.Bands.Add(pNewBand)
        'after the band sub bands and tasks are fully defined to the clas then add it to the project collection


        If mBandNotes.Count > 0 Then
            ' Pasted notes get new GUIDs before joining the target project's text boxes, so they
            ' do not share GUIDs with the source notes.
            pNewBand.BandNotes.GuidReset()
            pPasteToProject.ChartTextBoxes.Add(pNewBand.BandNotes)
        End If

        'Pasting within the same project Tasks and Sub Bands need to be related by name and Guid only 
        ' Pasting can assign new guids and may even rename the bands or tasks 
        ' while retaining the task and band objects.

        ' Pasting to a different project Tasks and Sub Bands must be related by ID,Name and Guid

        If pPasteToProject.globalID <> mProject.globalID Then

            ' Pasting to another project passes the dialog's mappings; within the same project,
            ' Nothing is passed.
            pNewBand.Tasks = mTasks.Paste(pPasteToProject, pPasteToProject.Tasks, pNewBand, pPasteToProject.ChartTextBoxes, pPasteToDifferentProject)
            pNewBand.SubBands = mSubBands.PasteSubBandsTo(pPasteToProject, pPasteToProject.Bands, pPasteToProject.Tasks, pPasteToProject.ChartTextBoxes, pNewBand, pPasteToDifferentProject)

        Else

            pNewBand.Tasks = mTasks.Paste(pPasteToProject, pPasteToProject.Tasks, pNewBand, pPasteToProject.ChartTextBoxes, Nothing) 'pastes tasks to underlying project. Also assigns notes
            pNewBand.SubBands = mSubBands.PasteSubBandsTo(pPasteToProject, pPasteToProject.Bands, pPasteToProject.Tasks, pPasteToProject.ChartTextBoxes, pNewBand, Nothing)

        End If


        ' Links are pasted only after all tasks and sub bands exist, since each link needs both of
        ' its tasks.
        pNewBand.UpdatePastedLinks(pPasteToProject.Relationships)

        ' The band is put on its row before any dates are shifted.
        If Not pPasteToRow Is Nothing Then

            pNewBand.PasteToNewRow(pPasteToRow, pPasteToProject.ChartRows)
            'band row only - task rows are treated with task above

        End If

        'Now move start of band and any subbands to the project project end day
        Dim pTimeSpan As System.TimeSpan = pPasteToNewSpanStartDate.Subtract(pBandOriginalSpanStartDate)
        ' Whole-day shift from the original span start to the requested one. Example: an original
        ' start on the 3rd and a target on the 10th give +7.
        iDeltaDay = pTimeSpan.Days

        'Note - Tasks (after first successor merge by cTask.Paste) only need to be move once
        If pNewBand.MoveBandToNewStartAndEnd(pPasteToProject, mProject, pPasteToRow, pBandOriginalSpanStartDate, pPasteToNewSpanStartDate, iDeltaDay) Then

            ' sLinksIntegrityCircularCheck is cleared so the integrity pass starts with no
            ' remembered links.
            sLinksIntegrityCircularCheck.Clear() 'reset the circular buffer

            ' Moving later pushes successors, and moving earlier pulls predecessors. With no
            ' shift, neither runs.
            If iDeltaDay > 0 Then

                pNewBand.MaintainSuccessorLinkIntegrity(pPasteToProject)

            ElseIf iDeltaDay < 0 Then

                pNewBand.MaintainPredecessorLinkIntegrity(pPasteToProject)

            End If

            pNewBand.ResetSpanFromRootBand()

        End If

        ' Assignments are updated once all tasks are in place.
        pPasteToProject.Resources.UpdateAssignments()

        pNewBand.UpdateResourceAssignmentsAfterPaste(pPasteToProject, pNewBand)

        Return pNewBand

    End Function

    Public Sub UpdateResourceAssignmentsAfterPaste(ByVal pPasteToProject As cDalreliaProject, ByVal pBand As cBand)

        mResourceAssignments.UpdateResourceAssignmentsAfterPaste(pPasteToProject, pBand)
        mTasks.UpdateResourceAssignmentsAfterPaste(pPasteToProject)
        mSubBands.UpdateResourceAssignmentsAfterPaste(pPasteToProject)

    End Sub


    ''' <summary>
    ''' Shifts the band by pDeltaDays. For a different project, the target project span is extended
    ''' first and the band span is moved. The direct tasks are then moved as a group. A band with no
    ''' tasks anywhere moves only its span, and a band whose tasks are all in sub bands hands the
    ''' move to them. Returns True when something moved.
    ''' </summary>
    Public Function MoveBandToNewStartAndEnd(ByVal pPasteToProject As cDalreliaProject, ByVal pPasteFromProject As cDalreliaProject, ByVal pPasteToRow As cChartRow, ByVal pBandOriginalSpanStartDate As Date, ByVal pPasteToNewSpanStartDate As Date, ByVal pDeltaDays As Integer) As Boolean

        Dim pTask As cTask 'Task Single assessment at level of recursion
        Dim pTasks As colTasks 'Tasks All Band and Sub Band Taks for the level of recursion
        Dim pFreeTasksToMove As colTasks 'Those tasks in the collection to be moved and not contrained

        Dim pDay As cCalendarDay 'Work space
        Dim dNewSpadStartDate As Date
        Dim dNewSpanEndDate As Date
        Dim dStartDate As Date
        Dim iNewSpanStartDays As Integer
        Dim iNewSpanEndDays As Integer


        ' A zero shift within the same project changes nothing.
        If pDeltaDays = 0 And mCopiedToDifferentProject = False Then
            Return False

        End If


        ' Frozen or restricted bands are not moved. Neither are bands that are not checked out
        ' when the project requires check-out.
        If mFrozen = True Or mUserRestricted = True Or _
                (mProject.sProjectRequireCheckoutCheckin = True And mCheckedOut = False) Then
            'Moving band or its tasks requires a checked out band
            Return False

        End If
        'If a new project is being pasted to then 
        '   reset span Start and Finish day for each band if necessary

        If pPasteToProject.globalID <> pPasteFromProject.globalID Then

            dNewSpadStartDate = mSpanStart.AddDays(pDeltaDays)

            If DateTime.Compare(dNewSpadStartDate, pPasteToProject.ProjSpan.SpanStart) < 0 Then
                'New Span Start is less than Project Span Start
                iNewSpanStartDays = pPasteToProject.ProjSpan.SpanStart.Subtract(dNewSpadStartDate).Days + 30

                If iNewSpanStartDays > 0 Then

                    pPasteToProject.ProjSpan.InsertDays(pPasteToProject, iNewSpanStartDays)
                    mProject.ProjChart.pbxCalendarRefresh()

                End If

            ElseIf DateTime.Compare(dNewSpadStartDate, pPasteToProject.ProjSpan.SpanEnd) > 0 Then
                'New Band Span Start is past current Project Span End
                iNewSpanEndDays = dNewSpadStartDate.Subtract(pPasteToProject.ProjSpan.SpanEnd).Days + 30

                ' The project end is extended by the overshoot plus 30 days. Example: a new start
                ' 10 days past the project end adds 40 days.
                If iNewSpanEndDays > 0 Then

                    pPasteToProject.ProjSpan.AddDays(pPasteToProject, iNewSpanEndDays)
                    mProject.ProjChart.pbxCalendarRefresh()

                End If

            End If

            ' Days are looked up only after the project span was extended, so the new days exist.
            mSpanStart = dNewSpadStartDate
            mSpanStartDay = pPasteToProject.ProjSpan.Day(dNewSpadStartDate)

            'now check span end

            dNewSpanEndDate = mSpanEnd.AddDays(pDeltaDays)

            If DateTime.Compare(dNewSpanEndDate, pPasteToProject.ProjSpan.SpanStart) < 0 Then
                'New Span Start is less than Project Span Start
                iNewSpanEndDays = pPasteToProject.ProjSpan.SpanStart.Subtract(dNewSpanEndDate).Days + 30

                If iNewSpanEndDays > 0 Then

                    pPasteToProject.ProjSpan.InsertDays(pPasteToProject, iNewSpanEndDays)
                    mProject.ProjChart.pbxCalendarRefresh()

                End If

            ElseIf DateTime.Compare(dNewSpanEndDate, pPasteToProject.ProjSpan.SpanEnd) > 0 Then
                'New Band Span Start is past current Project Span End
                iNewSpanEndDays = dNewSpanEndDate.Subtract(pPasteToProject.ProjSpan.SpanEnd).Days + 30


                If iNewSpanEndDays > 0 Then

                    pPasteToProject.ProjSpan.AddDays(pPasteToProject, iNewSpanEndDays)
                    mProject.ProjChart.pbxCalendarRefresh()

                End If

            End If

            'after span insertion or addition set new project day for the band end
            mSpanEnd = dNewSpanEndDate
            mSpanEndDay = pPasteToProject.ProjSpan.Day(dNewSpanEndDate)

        End If

        If mTasks.Count > 0 Then
            'move all tasks by the amount of the band
            'only do this after the project corrects the span start amd end days if necessary


            'MoveStart gets ProjViews from MStruc if needed for
            ' Refresh of ProjView controls and forms if Task or Band Bars are changed
            pTask = mTasks.FirstXTask 'the first task in time - may not be the first graphically wise

            ' The earliest task's start is the anchor from which MoveStart shifts all tasks.
            pDay = pTask.StartDay
            dStartDate = pDay.DayDate

            dNewSpadStartDate = dStartDate.AddDays(pDeltaDays)

            ' The start day's own project span is passed as the source, so tasks from another
            ' project are shifted from their original days.
            If mCopiedToDifferentProject = True Then
                MoveTasksToNewStartAndEnd(pDay.ProjectSpan, pPasteToProject.ProjSpan, mTasks, pDay.DayDate, dNewSpadStartDate, pDeltaDays)

            Else
                MoveTasksToNewStartAndEnd(mProject.ProjSpan, mProject.ProjSpan, mTasks, pDay.DayDate, dNewSpadStartDate, pDeltaDays)

            End If

            Return True

        Else
            ' band has no tasks - all of their is no time span nor calendar day defined for span
            If TotalTasks = 0 Then


                If mSpanStartDay Is Nothing Then ResetStartDate()


                ' Within the same project, the span of a band with no tasks shifts by the day
                ' count; across projects it was already moved above.
                If pPasteToProject.globalID = pPasteFromProject.globalID Then
                    SpanStartDay = mSpanStartDay + pDeltaDays
                    SpanEndDay = mSpanEndDay + pDeltaDays
                End If
                ' A band with no tasks that starts on a non-work day moves to the previous or next
                ' work day, following the direction of the shift, and gets the default duration
                ' again. Example: a 5-day default gives an end 4 days after the new start.
                If mSpanStartDay.Workday(0) = False Then

                    If pDeltaDays < 0 Then

                        SpanStartDay = mProjSpan.PrevWorkDayFromDay(0, mSpanStartDay)

                    Else

                        SpanStartDay = mProjSpan.NextWorkDayFromDay(0, mSpanStartDay)


                    End If

                    Dim iDurDays As Integer = mProject.PropertiesChart.ChartDefaultTaskDuration.Days
                    SpanEndDay = mSpanStartDay + (iDurDays - 1)

                End If

                Return True

            End If

        End If

        If mSubBands Is Nothing = False Then

            If mSubBands.Count > 0 Then

                For Each pSubBand As cBand In mSubBands.BandList

                    ' Stops at the first sub band that reports a move.
                    If pSubBand.MoveBandToNewStartAndEnd(pPasteToProject, pPasteFromProject, pPasteToRow, pBandOriginalSpanStartDate, pPasteToNewSpanStartDate, pDeltaDays) Then Return True

                Next

            End If

        End If
        Return False
    End Function


    ''' <summary>
    ''' Passes pPasteTasks through to MoveStart.
    ''' </summary>
    Public Sub MoveTasksToNewStartAndEnd( _
        ByVal pOriginalProjSpan As cProjectSpan _
        , ByVal pNewProjSpan As cProjectSpan _
        , ByRef pTasks As colTasks _
        , ByVal pOldStartSpanDate As Date _
        , ByVal pNewStartSpanDate As Date _
        , ByVal pDeltaDays As Integer _
        , Optional ByVal pPasteTasks As Boolean = False)

        If pTasks Is Nothing Then Exit Sub
        'Recursive provides tasks for subbands - leaving the band out - 
        'acts as its first tasks assuming that it has the first date as well.


        pTasks.MoveStart(pOriginalProjSpan, pNewProjSpan, pOldStartSpanDate, pNewStartSpanDate, pDeltaDays, pPasteTasks, False)

    End Sub

    ''' <summary>
    ''' Re-creates links among the pasted tasks in pToLinks. All tasks of the band and its sub bands
    ''' are gathered first, so links between tasks in different sub bands are found as well.
    ''' </summary>
    Public Sub UpdatePastedLinks(ByVal pToLinks As colRelationships)

        'Band links must be assigned even for bands without tasks
        'Only connected Tasks must have links pasted

        Dim pCopiedLinksList As cCopiedLinksList
        Dim pAllTasksInBandAndSubBands As colTasks 'Pastedtasks collection (Ordered by outline #

        '    'Use AllBand and SubBand Tasks as Colection Also
        '    'Create CopiedLinks collection to hold adresses of all links from bands tasks or subbands tasks

        pAllTasksInBandAndSubBands = AllBandAndSubBandTasks()

        pCopiedLinksList = pAllTasksInBandAndSubBands.AllCopiedLinks()

        ' Procedure now compares Name and Unique ID to discrepancies in copied vs pasted tasks in different projects
        pAllTasksInBandAndSubBands.PasteLinksTo(pToLinks, pCopiedLinksList)


    End Sub


    ''' <summary>
    ''' ID 0 lets the collection give the band the next ID when it is added.
    ''' </summary>
    Public Sub PasteToBands(ByVal pBands As colBands)

        'PasteBands is Obsolete - see cTask.PasteTasks  -
        'change ID to zero so that ID is assigned to last in collection when added to collection

        mID = 0

        'add to collection
        pBands.Add(Me)

    End Sub

    ''' <summary>
    ''' The parent is set before the add, and spans are recomputed from the root afterwards.
    ''' </summary>
    Public Sub PasteSubBand(ByVal pBandToPaste As cBand)

        If pBandToPaste Is Nothing Then

        Else

            pBandToPaste.ParentBand = Me
            SubBandAdd(pBandToPaste)
            ResetSpanFromRootBand()

        End If

    End Sub

    Public ReadOnly Property BandTaskCount() As Integer

        Get

            Return mTasks.Count

        End Get

    End Property


    ''' <summary>
    ''' Counts direct tasks plus those of immediate sub bands only; TotalTasks counts all levels.
    ''' </summary>
    Public ReadOnly Property BandAndSubBandTaskCount() As Integer
        Get
            BandAndSubBandTaskCount = mTasks.Count
            For Each pBand As cBand In mSubBands.BandList
                BandAndSubBandTaskCount = BandAndSubBandTaskCount + pBand.BandTaskCount
            Next

        End Get
    End Property

    ''' <summary>
    ''' Frozen tasks keep their rows; all others get 0, which means not placed.
    ''' </summary>
    Public Sub SetTaskRowsInBandToZero()
        ' set all task traces to zero
        ' this sub is used in initializing the Dalrelia

        For Each pTask As cTask In mTasks.TaskList

            If pTask.Frozen = False Then

                pTask.TaskRow = 0

            End If

        Next

    End Sub

    Public Sub SetTaskRowsInBandAndSubBandsToZero()

        SetTaskRowsInBandToZero()

        For Each pBand As cBand In mSubBands.BandList

            pBand.SetTaskRowsInBandAndSubBandsToZero()

        Next

    End Sub

    Public Sub ClearImpactedTasks()

        For Each pTask As cTask In mTasks.TaskList

            pTask.ImpactedTask = False

        Next

    End Sub

    Public Property WbsSequenceNumber() As Integer
        Get
            Return mWbsSequenceNumber
        End Get

        Set(ByVal Value As Integer)
            mWbsSequenceNumber = Value
        End Set
    End Property


    Public Property WbsGUID() As System.Guid
        Get
            Return mWbsGUID
        End Get

        Set(ByVal Value As System.Guid)
            mWbsGUID = Value
        End Set
    End Property


    Public Property WbsObsId() As Long
        Get
            Return mWbsObsId
        End Get

        Set(ByVal Value As Long)
            mWbsObsId = Value
        End Set
    End Property


    Public Property WbsParentWbsId() As Long
        Get
            Return mWbsParentWbsId
        End Get

        Set(ByVal Value As Long)
            mWbsParentWbsId = Value
        End Set
    End Property

    Public Property WbsId() As Long
        Get
            Return mWbsId
        End Get

        Set(ByVal Value As Long)
            mWbsId = Value
        End Set
    End Property


    Public Property WbsName() As String
        Get
            Return mWbsName
        End Get

        Set(ByVal Value As String)
            mWbsName = Value
        End Set
    End Property
End Class
