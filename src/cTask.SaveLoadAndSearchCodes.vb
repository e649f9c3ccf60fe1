Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Partial Public Class cTask

    Dim mID As Long = 0

    Dim mDomainModelID As System.Guid
    Dim mEntityChangeSetId As System.Guid

    Dim mNextTaskID As Long


    'Task duration data

    'Resource information

    'task constraint data

    'task start & end dates; stored in display friendly format - Variant
    Dim mEndDate As Date

    'Task start & end dates; stored in DATE format -- these are list & sorted by the colDaysHit Collection

    Dim mProgressedStartDate As Date
    Dim mProgressedEndDate As Date

    'Task start and end data for earned value

    'Task Interim Schedule start & end dates; stored in display friendly format - Variant


    'NEW 7/27/2002 early start & early finish variables
    Dim mEarlyStart As Date = Date.MaxValue
    Dim mEarlyFinish As Date = Date.MinValue
    Dim mLateStart As Date = Date.MaxValue
    Dim mLateFinish As Date = Date.MinValue
    Dim mEnforcedEarlyStart As Date = Date.MaxValue
    Dim mEnforcedEarlyFinish As Date = Date.MinValue


    Dim mCriticalEarlyStart As Date = Date.MaxValue
    Dim mCriticalEarlyFinish As Date = Date.MinValue
    Dim mCriticalLateStart As Date = Date.MaxValue
    Dim mCriticalLateFinish As Date = Date.MinValue
    Friend bNeedToUpdateMileStonePath As Boolean = True

    Dim mCumulativePredList As New colIDs

    Dim mColor As cColor
    Dim mTaskColor As cColor 'Color for the Task oRectangle
    Dim mNoWorkTransparency As Color
    Dim mWorkTransparency As Color


    Dim mAutoSchedule As Boolean 'Allow the task to be autoscheduled

    Dim mNonWorkColor As Color 'Task Color used for Non Work days
    Dim mEarnedWorkColor As Color 'Task Color used for Earned Work days
    Dim mActualWorkColor As Color 'Task Color used for Earned Work days
    Dim mRevisedWorkColor As Color 'Task Color used to show a revised work date
    Dim mActualNonWorkColor As Color 'Task Color used to show a revised work date 

    Dim mWorkTaskBandColor As Color  'Band Task Color used for working days
    Dim mNonworkTaskBandColor As Color  'used for Non Work days
    Dim mEarnedWorkTaskBandColor As Color  'Band Task Color used for Earned Work days

    Dim mOutline As String 'The task outline code 1,1.1,1.2,2...a unique value 

    Dim mDelete As Boolean 'Flag for deletion of an activity
    Dim mToolTip As ToolTip


    Dim mTaskSpanChange As Boolean = True
    Dim mTaskCalendarChange As Boolean 'Used in Task start & finish date property changes

    'Outline Number System
    Dim mOutlineNumber As String
    Dim oOutline As New cOutline

    Dim mTextDeltaXLoc As Integer = 0
    Dim mTextDeltaYLoc As Integer = 0
    Dim mTextDeltaWidth As Integer = 0
    Dim mTextDeltaHeight As Integer = 0
    Dim mDisplayEarlyStart As Boolean = False
    Dim mDisplayLateStart As Boolean = False
    Dim mTaskCollectionContainer As cTaskCollection
    Dim mTaskPlan As Double

    Dim mPlannedValues As New colPlannedValues
    Dim mActualCosts As New colActualCosts
    Dim mWorkDayPlannedValues As Double() 'used in the reading of file version 1001

    Dim mTrendDataDates As New ArrayList
    Dim mTrendCompleteDates As New ArrayList
    Dim mTrendData As Boolean = False


    'Import Export Fields
    'Imported Vendor Short display key fields
    Dim mTaskSearchCode6If As String
    Dim mTaskSummaryCode1 As Long 'MSP Summary Parent of this activity. 


    'Activity Codes assigned to this task


    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pID As Long, ByRef pProperties As cProperties)

        'Assign the task ID
        mID = pID
        mGUID = System.Guid.NewGuid

        'Assign the project reference
        mProject = pProject
        mTaskNotes = New colTextBoxes(mProject)
        mTaskName = New cTextBox(pProject, "", Me)
        Me.Properties = pProperties
        mResourceAssignments = New colResourceAssignments(mProject, Me)

        ' The With block reads MileStoneDefault from mProperties, so the Properties assignment
        ' above has to run before it.
        With mProperties
            mTaskRelationships = New colRelationships(pProject)
            mTaskRelationships.Name = "--Links for Task:" + mID.ToString + "-" + mName

            'Create Predecessor & Successor collections
            mPredecessors = New colTasks(pProject)
            mPredecessors.Name = "Task:" + mID.ToString + " Preds"

            'Tasks that are subsequent to this task
            mSuccessors = New colTasks(pProject)
            mSuccessors.Name = "Task:" + mID.ToString + " Succs"

            mDurationType = pProject.PropertiesChart.ChartDefaultTaskDurationType
            mConstraintDate = Nothing
            mPropertiesMileStone = .MileStoneDefault
        End With

        ' A new task starts flagged as modified. Only a successful Save clears the flag.
        mAccrualMethod = My.Settings.AccountingDefaultAccrualMethodTask
        mModifiedByUser = True

    End Sub

    Function Save(ByVal pBF As BinaryWriter) As Boolean

        Try


            With pBF
                ' Every field below is written in a fixed order and at a fixed width, starting
                ' with this single leading byte before mID. A reader must consume the fields in
                ' exactly this order, so adding, removing or moving a Write here changes the file
                ' layout.
                .Write(CByte(eRecordType.recTask))
                .Write(mID)
                SaveString(pBF, mActivityID)
                .Write(mClonedFromID)
                .Write(mGUID.ToByteArray)

                SaveString(pBF, mName)


                ' CLng keeps the zero placeholder eight bytes wide when there are no properties.
                ' The band and chart row IDs below use the same pattern.
                If Not mProperties Is Nothing Then .Write(mProperties.ID) Else .Write(CLng(0))

                .Write(mTextDeltaXLoc)
                .Write(mTextDeltaYLoc)
                .Write(mTextDeltaWidth)
                .Write(mTextDeltaHeight)


                mTaskName.Save(pBF)

                'Save the  taskNotes
                mTaskNotes.Save(pBF)

                .Write(mMileStone)
                .Write(mSummary)

                ' mStartDay and mFinishDay must both be set. Unlike most dates in this record,
                ' these two and the scheduled dates below are written without .Date, so their time
                ' of day is kept.
                .Write(mStartDay.DayDate.ToBinary)
                .Write(mFinishDay.DayDate.ToBinary)

                .Write(mScheduledStart.ToBinary)
                .Write(mScheduledFinish.ToBinary)

                .Write(mDurationDays)
                .Write(mDuration)
                .Write(mDurationType)
                .Write(mDurationFormat)

                .Write(mDurationComplete)
                .Write(mDurationRemaining)
                .Write(mSavedDuration)

                ' .Date drops the time of day, so these dates are stored as midnight. Unset dates
                ' go out as Date.MinValue.
                .Write(mActualStart.Date.ToBinary)
                .Write(mActualFinish.Date.ToBinary)

                .Write(mConstraintDate.Date.ToBinary)
                .Write(mConstrained)

                .Write(mConstraintType)
                .Write(mConstraintID)

                .Write(mPriority)
                .Write(mPercentComplete)

                .Write(mPercentWorkComplete)

                .Write(mTask_Type)
                .Write(mActivityWorkType)
                .Write(mActivityWorkAmount)
                .Write(mActivityWorkUnits)

                .Write(mCreated.Date.ToBinary)

                .Write(mModified.Date.ToBinary)
                SaveString(pBF, mModifiedNote)

                .Write(mEarlyStart.Date.ToBinary)
                .Write(mEarlyFinish.Date.ToBinary)

                .Write(mLateStart.Date.ToBinary)
                .Write(mLateFinish.Date.ToBinary)

                .Write(mCriticalEarlyStart.Date.ToBinary)
                .Write(mCriticalEarlyFinish.Date.ToBinary)

                .Write(mCriticalLateStart.Date.ToBinary)
                .Write(mCriticalLateFinish.Date.ToBinary)

                .Write(mTotalSlack)
                .Write(mTotalFloat)

                .Write(mDeadline.Date.ToBinary)


                .Write(mWork)
                .Write(mActualWork)
                .Write(mRemainingWork)

                If Not mPredecessors Is Nothing Then
                    ' The ID arrays are rebuilt from the live collections just before writing, so
                    ' any previously cached numbers are replaced.
                    mPredecessorNumbers = mPredecessors.TaskNumbers
                    SaveLongArray(pBF, mPredecessorNumbers)
                Else
                    ' When the collection is Nothing, an Integer zero is written in place of the
                    ' array.
                    .Write(0)
                End If

                If Not mSuccessors Is Nothing Then
                    mSuccessorNumbers = mSuccessors.TaskNumbers
                    SaveLongArray(pBF, mSuccessorNumbers)
                Else
                    .Write(0)
                End If

                .Write(mCritical)
                .Write(mBandTask)

                If Not mBand Is Nothing Then .Write(mBand.ID) Else .Write(CLng(0))

                If Not mChartRow Is Nothing Then .Write(mChartRow.ID) Else .Write(CLng(0))
                .Write(mFrozen)

                .Write(mTaskTextBoxTransparency)
                .Write(mTaskTextBoxNoWorkTransparency)
                .Write(mTaskRow)

                ' Milestone properties are written only when mMileStone is True. A reader has to
                ' use the mMileStone value read earlier to decide whether this block is present.
                If mMileStone Then mPropertiesMileStone.Save(pBF)
                SaveString(pBF, mOutlineString)

                ' mTaskCalendar must be set before saving. If it is Nothing, the exception is
                ' caught below and Save returns False. The calendar is stored by its 16-byte GUID.
                .Write(mTaskCalendar.gID.ToByteArray)
                .Write(mReportedStart.Date.ToBinary)
                .Write(mReportedFinish.Date.ToBinary)
                .Write(mPlannedTaskValue)
                .Write(mEarnedTaskValue)
                .Write(mActualTaskCost)
                .Write(mActualTaskResourceCost)

                ' If the actual costs fail to save, the function returns False with the record
                ' only partly written. No end marker follows, and mModifiedByUser stays True.
                If Not mActualCosts Is Nothing Then
                    If Not mActualCosts.Save(pBF) Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Activity - Invalid Actual Costs Records")
                        Save = False
                        Exit Function
                    End If
                Else
                    ' An Integer zero is written in place of the collection when it is Nothing.
                    .Write(0)
                End If

                If Not mPlannedValues Is Nothing Then
                    If Not mPlannedValues.Save(pBF) Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Activity - Invalid Planned Value Records")
                        Save = False
                        Exit Function
                    End If
                Else
                    .Write(0)
                End If


                'to support having an account with the Activity.  
                'For now having a basic reference
                ' no links to store information.  just store it here as a {mAccountNumber:AccountNumberString}
                SaveString(pBF, mAccountNumber)


                .Write(mAccrualMethod)


                'Export Values
                .Write(mTrendData)
                ' Both trend lists are written whatever the value of mTrendData.
                SaveDateArrayList(pBF, mTrendDataDates)
                SaveDateArrayList(pBF, mTrendCompleteDates)

                'ActivityCodes are now saved with the project file.

                If mTaskSearchCode1 Is Nothing Then
                    .Write(CLng(0))
                Else
                    .Write(mTaskSearchCode1.ID)
                End If

                If mTaskSearchCode2 Is Nothing Then
                    .Write(CLng(0))
                Else
                    .Write(mTaskSearchCode2.ID)
                End If

                If mTaskSearchCode3 Is Nothing Then
                    .Write(CLng(0))
                Else
                    .Write(mTaskSearchCode3.ID)
                End If

                ' Each slot's ID is a Long; an empty slot writes a Long zero so the width stays
                ' the same. The layout interleaves the slots: IDs for slots 1 to 3, then indices 1 to 3,
                ' then IDs for slots 4 to 6, then indices 4 to 6. A reader must follow the same
                ' order.
                .Write(mTaskSearchCode1Index)
                .Write(mTaskSearchCode2Index)
                .Write(mTaskSearchCode3Index)

                If mTaskSearchCode4 Is Nothing Then
                    .Write(CLng(0))
                Else
                    .Write(mTaskSearchCode4.ID)
                End If

                If mTaskSearchCode5 Is Nothing Then
                    .Write(CLng(0))
                Else
                    .Write(mTaskSearchCode5.ID)
                End If

                If mTaskSearchCode6 Is Nothing Then
                    .Write(CLng(0))
                Else
                    .Write(mTaskSearchCode6.ID)
                End If

                .Write(mTaskSearchCode4Index)
                .Write(mTaskSearchCode5Index)
                .Write(mTaskSearchCode6Index)


                .Write(mImportCalendarID)

                ' Written as an Integer, this marker takes four bytes. A reader can
                ' check it to confirm the record was consumed field for field.
                .Write(CInt(eEndRecordType.recTask)) 'end of activity record marker

            End With
            ' The modified flag is cleared only after the whole record, including the end marker,
            ' has been written.
            mModifiedByUser = False
            Save = True
        Catch ex As Exception
            ' A failure anywhere above ends up here. Bytes already written stay in the stream; the
            ' user sees a message box and the caller gets False.
            MsgBox("Error Saving Activity:" + mID.ToString + vbCrLf + ex.Message, MsgBoxStyle.Critical)
            Save = False
        End Try

    End Function

    ''' <summary>
    ''' Reads one activity record written by Save, field by field in the same order and widths.
    ''' Band, chart row, properties, calendar, search codes and the linked tasks are kept as IDs,
    ''' GUIDs or numbers, and the start and finish days as dates, until ResetCollectionsAfterLoad.
    ''' The 1008 end marker is read for files from build 126 on.
    ''' </summary>
    Function Load(ByVal pProject As cDalreliaProject, ByVal pBF As BinaryReader) As Boolean

        Dim lByte As Byte

        Try

            With pBF
                mProject = pProject
                lByte = .ReadByte
                If lByte <> eRecordType.recTask Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Activity - Invalid Record")
                    Return False
                End If
                mID = .ReadInt64
                mActivityID = LoadString(pBF)
                mClonedFromID = .ReadInt64
                mGUID = New Guid(.ReadBytes(16))

                mName = LoadString(pBF)

                mPropertiesID = .ReadInt64

                mTextDeltaXLoc = .ReadInt32
                mTextDeltaYLoc = .ReadInt32
                mTextDeltaWidth = .ReadInt32
                mTextDeltaHeight = .ReadInt32

                mTaskName = New cTextBox(pProject)
                If Not mTaskName.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Activity - Invalid Task Name Record")
                    Return False
                End If

                mTaskNotes = New colTextBoxes(pProject)
                If Not mTaskNotes.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Activity - Invalid Task Notes Record")
                    Return False
                End If

                mMileStone = .ReadBoolean
                mSummary = .ReadBoolean

                ' The day objects are found again by these dates in ResetCollectionsAfterLoad.
                mStartDate = LoadDate(pBF)
                mFinishDate = LoadDate(pBF)

                mScheduledStart = LoadDate(pBF)
                mScheduledFinish = LoadDate(pBF)

                mDurationDays = .ReadDouble
                mDuration = .ReadInt64
                mDurationType = .ReadInt32
                mDurationFormat = .ReadInt32

                mDurationComplete = .ReadInt64
                mDurationRemaining = .ReadInt64
                mSavedDuration = .ReadInt64

                mActualStart = LoadDate(pBF)
                mActualFinish = LoadDate(pBF)

                mConstraintDate = LoadDate(pBF)
                mConstrained = .ReadBoolean

                mConstraintType = .ReadInt32
                mConstraintID = .ReadInt32

                mPriority = .ReadInt32
                mPercentComplete = .ReadInt32

                mPercentWorkComplete = .ReadInt32

                mTask_Type = .ReadInt32
                mActivityWorkType = .ReadInt32
                mActivityWorkAmount = .ReadSingle
                mActivityWorkUnits = .ReadInt32

                mCreated = LoadDate(pBF)

                mModified = LoadDate(pBF)
                mModifiedNote = LoadString(pBF)

                mEarlyStart = LoadDate(pBF)
                mEarlyFinish = LoadDate(pBF)

                mLateStart = LoadDate(pBF)
                mLateFinish = LoadDate(pBF)

                mCriticalEarlyStart = LoadDate(pBF)
                mCriticalEarlyFinish = LoadDate(pBF)

                mCriticalLateStart = LoadDate(pBF)
                mCriticalLateFinish = LoadDate(pBF)

                mTotalSlack = .ReadSingle
                mTotalFloat = .ReadSingle

                mDeadline = LoadDate(pBF)

                mWork = .ReadDouble
                mActualWork = .ReadDouble
                mRemainingWork = .ReadDouble

                mPredecessorNumbers = LoadLongArray(pBF)
                mSuccessorNumbers = LoadLongArray(pBF)

                mCritical = .ReadBoolean
                mBandTask = .ReadBoolean

                mBandID = .ReadInt64

                mChartRowID = .ReadInt64
                mFrozen = .ReadBoolean

                mTaskTextBoxTransparency = .ReadInt32
                mTaskTextBoxNoWorkTransparency = .ReadInt32
                mTaskRow = .ReadInt32

                ' Only milestones carry their milestone properties in the record.
                If mMileStone Then
                    mPropertiesMileStone = New cPropertiesMileStone
                    If Not mPropertiesMileStone.Load(pProject, pBF) Then
                        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Activity - Invalid Milestone Properties Record")
                        Return False
                    End If
                End If
                mOutlineString = LoadString(pBF)

                mTaskCalendarGUID = New Guid(.ReadBytes(16))
                mReportedStart = LoadDate(pBF)
                mReportedFinish = LoadDate(pBF)
                mPlannedTaskValue = .ReadSingle
                mEarnedTaskValue = .ReadSingle
                mActualTaskCost = .ReadSingle
                mActualTaskResourceCost = .ReadSingle

                mActualCosts = New colActualCosts
                If Not mActualCosts.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Activity - Invalid Actual Costs Records")
                    Return False
                End If

                mPlannedValues = New colPlannedValues
                If Not mPlannedValues.Load(pProject, pBF) Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Activity - Invalid Planned Value Records")
                    Return False
                End If

                mAccountNumber = LoadString(pBF)

                mAccrualMethod = .ReadInt32

                mTrendData = .ReadBoolean
                ' An empty list is read back as Nothing; the task keeps an empty list instead.
                mTrendDataDates = LoadDateArrayList(pBF)
                If mTrendDataDates Is Nothing Then mTrendDataDates = New ArrayList
                mTrendCompleteDates = LoadDateArrayList(pBF)
                If mTrendCompleteDates Is Nothing Then mTrendCompleteDates = New ArrayList

                ' Same interleaving as Save: IDs 1 to 3, indices 1 to 3, IDs 4 to 6, indices 4 to 6.
                mTaskSearchCode1ID = .ReadInt64
                mTaskSearchCode2ID = .ReadInt64
                mTaskSearchCode3ID = .ReadInt64

                mTaskSearchCode1Index = .ReadInt64
                mTaskSearchCode2Index = .ReadInt64
                mTaskSearchCode3Index = .ReadInt64

                mTaskSearchCode4ID = .ReadInt64
                mTaskSearchCode5ID = .ReadInt64
                mTaskSearchCode6ID = .ReadInt64

                mTaskSearchCode4Index = .ReadInt64
                mTaskSearchCode5Index = .ReadInt64
                mTaskSearchCode6Index = .ReadInt64

                mImportCalendarID = .ReadInt32

                If pProject.sLoadFileVersion.Build >= 126 Then
                    If .ReadInt32 <> eEndRecordType.recTask Then
                        MsgBox("Error Reading Activity Record:" + mID.ToString)
                        Return False
                    End If
                End If

            End With
            ' What was just read is what the file holds, so the task is not modified yet.
            mModifiedByUser = False
            Load = True
        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load cTask - " & ex.Message)
            Load = False
        End Try

    End Function

    Function ResourceNumbersAssigned() As Long()
        Return mResourceNumbersAssigned
    End Function

    Function ResourceAssignedQuantities() As Single()
        Return mResourceAssignedQuantities
    End Function

    ''' <summary>
    ''' If the resource has no assignment on this task, nothing happens; no assignment is created.
    ''' The planned value is recalculated after the new quantity is set.
    ''' </summary>
    Sub ResourceAssignedQuantityUpdate(ByVal pResource As cResource, ByVal pQty As Single)
        'Updates the resource assignment quantity in the ResourceAssignment collection
        Dim mResourceAssignment As cResourceAssignment

        mResourceAssignment = mResourceAssignments.ResourceAssignmentFor(pResource)
        If Not mResourceAssignment Is Nothing Then
            mResourceAssignment.AssignedQuantity = pQty
            mResourceAssignment.SetPlannedValue()
        End If
    End Sub

    ''' <summary>
    ''' Replaces all three link collections with empty ones named the same way as in the
    ''' constructors. Any code still holding the old collections keeps their old contents.
    ''' </summary>
    Sub CreateNewRelationshipCollections(ByVal pProject As cDalreliaProject)
        'Need to blank out pointers to previously deleted links
        mTaskRelationships = New colRelationships(pProject)
        mTaskRelationships.Name = "--Links for Task:" + mID.ToString + "-" + mName
        'Create new Predecessor & Successor collections
        'Add relationships to the predecessors and successors collections
        'Assumes that pProject.Relationships has been loaded before this is called
        mPredecessors = New colTasks(pProject)
        mPredecessors.Name = "Task:" + mID.ToString + " Preds"

        'Tasks that are subsequent to this task
        mSuccessors = New colTasks(pProject)
        mSuccessors.Name = "Task:" + mID.ToString + " Succs"
    End Sub

    ''' <summary>
    ''' Completed tasks add no trend point. Otherwise one entry goes into each list, so index i of
    ''' the data dates pairs with index i of the complete dates.
    ''' </summary>
    Sub TrendDataSave(ByVal pDataDate As Date)
        If Not IsDate(pDataDate) Then Exit Sub
        If Completed Then Exit Sub

        mTrendDataDates.Add(pDataDate)
        mTrendCompleteDates.Add(Finish)

    End Sub

    Sub TrendDataClear()
        mTrendDataDates.Clear()
        mTrendCompleteDates.Clear()

    End Sub

    Public Property TrendData() As Boolean
        Get
            TrendData = mTrendData
        End Get
        Set(ByVal Value As Boolean)
            mTrendData = Value
        End Set
    End Property

    Public Property TrendDataDates() As ArrayList
        Get
            TrendDataDates = mTrendDataDates
        End Get
        Set(ByVal Value As ArrayList)
            mTrendDataDates = Value
        End Set
    End Property

    Public Property TrendCompleteDates() As ArrayList
        Get
            TrendCompleteDates = mTrendCompleteDates
        End Get
        Set(ByVal Value As ArrayList)
            mTrendCompleteDates = Value
        End Set
    End Property

    ''' <summary>
    ''' Appends to the complete dates list only; the data dates list is left unchanged.
    ''' </summary>
    Sub TrendDateSave()
        mTrendCompleteDates.Add(mFinishDate)
    End Sub

    Sub TrendDateClear()
        mTrendCompleteDates.Clear()
    End Sub

    Public Property TaskSearchCode6Index() As Long
        Get
            TaskSearchCode6Index = mTaskSearchCode6Index
        End Get
        Set(ByVal Value As Long)
            mTaskSearchCode6Index = Value
        End Set
    End Property


    Public Property TaskSearchCode5Index() As Long
        Get
            TaskSearchCode5Index = mTaskSearchCode5Index
        End Get
        Set(ByVal Value As Long)
            mTaskSearchCode5Index = Value
        End Set
    End Property


    Public Property TaskSearchCode4Index() As Long
        Get
            TaskSearchCode4Index = mTaskSearchCode4Index
        End Get
        Set(ByVal Value As Long)
            mTaskSearchCode4Index = Value
        End Set
    End Property


    Public Property TaskSearchCode3Index() As Long
        Get
            TaskSearchCode3Index = mTaskSearchCode3Index
        End Get
        Set(ByVal Value As Long)
            mTaskSearchCode3Index = Value
        End Set
    End Property


    Public Property TaskSearchCode2Index() As Long
        Get
            TaskSearchCode2Index = mTaskSearchCode2Index
        End Get
        Set(ByVal Value As Long)
            mTaskSearchCode2Index = Value
        End Set
    End Property


    Public Property TaskSearchCode1Index() As Long
        Get
            TaskSearchCode1Index = mTaskSearchCode1Index
        End Get
        Set(ByVal Value As Long)
            mTaskSearchCode1Index = Value
        End Set
    End Property

    ''' <summary>
    ''' Checks slots 6 down to 1. A code whose NameValue matches any filled slot only updates that
    ''' slot's Description; no second copy is added. Because each empty slot found overwrites
    ''' CodeHold, the code lands in the lowest empty slot. For example, with slots 2 and 5 empty it
    ''' goes into slot 2.
    ''' </summary>
    Public Sub AddTaskSearchCode(ByVal pSearchCode As cActivitySearchCode)
        Dim CodeHold As Integer = 0


        'New search Codes span both MSP format and VS02 Format 
        If Not mTaskSearchCode6 Is Nothing Then
            If mTaskSearchCode6.NameValue() = pSearchCode.NameValue Then
                mTaskSearchCode6.Description = pSearchCode.Description
                Exit Sub
            End If
        Else
            CodeHold = 6
        End If

        If Not mTaskSearchCode5 Is Nothing Then
            If mTaskSearchCode5.NameValue() = pSearchCode.NameValue Then
                mTaskSearchCode5.Description = pSearchCode.Description
                Exit Sub
            End If
        Else
            CodeHold = 5
        End If

        If Not mTaskSearchCode4 Is Nothing Then
            If mTaskSearchCode4.NameValue() = pSearchCode.NameValue Then
                mTaskSearchCode4.Description = pSearchCode.Description
                Exit Sub
            End If
        Else
            CodeHold = 4
        End If

        If Not mTaskSearchCode3 Is Nothing Then
            If mTaskSearchCode3.NameValue() = pSearchCode.NameValue Then
                mTaskSearchCode3.Description = pSearchCode.Description
                Exit Sub
            End If
        Else
            CodeHold = 3
        End If

        If Not mTaskSearchCode2 Is Nothing Then
            If mTaskSearchCode2.NameValue() = pSearchCode.NameValue Then
                mTaskSearchCode2.Description = pSearchCode.Description
                Exit Sub
            End If
        Else
            CodeHold = 2
        End If

        If Not mTaskSearchCode1 Is Nothing Then
            If mTaskSearchCode1.NameValue() = pSearchCode.NameValue Then
                mTaskSearchCode1.Description = pSearchCode.Description
                Exit Sub
            End If
        Else
            CodeHold = 1
        End If


        ' CodeHold stays 0 when all six slots are filled. No case matches, and the new code is not
        ' stored.
        Select Case CodeHold
            Case 1
                'place in slot 1
                mTaskSearchCode1 = pSearchCode
            Case 2
                'place in slot 2
                mTaskSearchCode2 = pSearchCode
            Case 3
                'place in slot 3
                mTaskSearchCode3 = pSearchCode
            Case 4
                'place in slot 4
                mTaskSearchCode4 = pSearchCode
            Case 5
                'place in slot 5
                mTaskSearchCode5 = pSearchCode
            Case 6
                'place in slot 6
                mTaskSearchCode6 = pSearchCode
        End Select



    End Sub

    Public Property TaskSearchCode6() As cActivitySearchCode
        Get
            TaskSearchCode6 = mTaskSearchCode6
        End Get
        Set(ByVal Value As cActivitySearchCode)
            mTaskSearchCode6 = Value
        End Set
    End Property


    Public Property TaskSearchCode5() As cActivitySearchCode
        Get
            TaskSearchCode5 = mTaskSearchCode5
        End Get
        Set(ByVal Value As cActivitySearchCode)
            mTaskSearchCode5 = Value
        End Set
    End Property

    Public Property TaskSearchCode4() As cActivitySearchCode
        Get
            TaskSearchCode4 = mTaskSearchCode4
        End Get
        Set(ByVal Value As cActivitySearchCode)
            mTaskSearchCode4 = Value
        End Set
    End Property


    Public Property TaskSearchCode3() As cActivitySearchCode
        Get
            TaskSearchCode3 = mTaskSearchCode3
        End Get
        Set(ByVal Value As cActivitySearchCode)
            mTaskSearchCode3 = Value
        End Set
    End Property


    Public Property TaskSearchCode2() As cActivitySearchCode
        Get
            TaskSearchCode2 = mTaskSearchCode2
        End Get
        Set(ByVal Value As cActivitySearchCode)
            mTaskSearchCode2 = Value
        End Set
    End Property


    Public Property TaskSearchCode1() As cActivitySearchCode
        Get
            TaskSearchCode1 = mTaskSearchCode1
        End Get
        Set(ByVal Value As cActivitySearchCode)
            mTaskSearchCode1 = Value
        End Set
    End Property

    ''' <summary>
    ''' The collection is created on first read, so the getter never returns Nothing.
    ''' </summary>
    Property ActivityCodes() As colActivityCodes
        Get
            If mActivityCodes Is Nothing Then mActivityCodes = New colActivityCodes
            ActivityCodes = mActivityCodes
        End Get
        Set(ByVal Value As colActivityCodes)
            mActivityCodes = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns an empty string when the task has no band.
    ''' </summary>
    ReadOnly Property WBSname() As String
        Get
            If Not mBand Is Nothing Then
                Return mBand.WbsName
            Else
                Return ""
            End If
        End Get
    End Property

    Public Property ResourceAssignments() As colResourceAssignments
        Get
            ResourceAssignments = mResourceAssignments
        End Get
        Set(ByVal Value As colResourceAssignments)
            mResourceAssignments = Value
        End Set
    End Property

    Public Function ResourceAssignedQuantityFor(ByVal pResource As cResource) As Single
        Dim mResourceAssignment As cResourceAssignment

        mResourceAssignment = mResourceAssignments.ResourceAssignmentFor(pResource)
        If Not mResourceAssignment Is Nothing Then
            ResourceAssignedQuantityFor = mResourceAssignment.AssignedQuantity
            Exit Function
        End If


        ' Zero is returned both when the resource is unassigned and when its assigned quantity is
        ' zero.
        ResourceAssignedQuantityFor = 0


    End Function

    Public Function ResourceAssignmentFor(ByVal pResource As cResource) As cResourceAssignment

        'Returns a pointer to the resource assignment tor this task for the given resource
        ResourceAssignmentFor = mResourceAssignments.ResourceAssignmentFor(pResource)

    End Function

    ''' <summary>
    ''' A Nothing assignment is ignored here and in both Remove overloads.
    ''' </summary>
    Sub ResourceAssignmentAdd(ByVal pResourceAssignment As cResourceAssignment)
        If Not pResourceAssignment Is Nothing Then mResourceAssignments.Add(pResourceAssignment)
    End Sub

    Sub ResourceAssignmentRemove(ByVal pResourceAssignment As cResourceAssignment)
        If Not pResourceAssignment Is Nothing Then mResourceAssignments.Remove(pResourceAssignment)
    End Sub

    Sub ResourceAssignmentRemove(ByVal pResource As cResource)
        If Not pResource Is Nothing Then mResourceAssignments.Remove(pResource)
    End Sub

    'standard copy & paste properties and testing
    ReadOnly Property CopiedLinks() As cCopiedLinksList
        Get
            'returns a copied list of links and the direction they were copied from
            'Used when copy & paste is tested as a viable option
            CopiedLinks = mCopiedLinks
        End Get
    End Property

    ''' <summary>
    ''' All three Y functions pick the same chart row. An expanded band with hidden activities uses
    ''' the band's row. An expanded band otherwise uses the task's own row. A collapsed band uses
    ''' the row of the visible collapsed ancestor, falling back to the task's own row. mBand must be
    ''' set on every path except an expanded band showing its activities.
    ''' </summary>
    Function YTop() As Integer
        'Changed from Private to Public to call from colbands paintbandmie
        'Added to support astatic background for selecting other objects
        Dim bBand As cBand

        If IsBandExpanded() Then
            If mBand.HideActivities Then
                YTop = mBand.ChartRow.TaskTop
            Else
                YTop = mChartRow.TaskTop
            End If
        Else
            bBand = mBand.IsCollapsedAndParentIsVisible
            If Not bBand Is Nothing Then
                YTop = bBand.ChartRow.TaskTop
            Else
                YTop = mChartRow.TaskTop
            End If
        End If

    End Function

    Public Function YCenter() As Integer
        Dim bBand As cBand

        If IsBandExpanded() Then
            If mBand.HideActivities Then
                YCenter = mBand.ChartRow.TaskCenter
            Else
                YCenter = mChartRow.TaskCenter
            End If
        Else
            ' added this so that not drawn bands know where the barbell is for links
            If Not mBand.Drawn Then
                bBand = mBand.IsCollapsedAndParentIsVisible
                If Not bBand Is Nothing Then
                    YCenter = bBand.ChartRow.TaskCenter
                Else
                    YCenter = mChartRow.TaskCenter
                End If
            Else
                YCenter = mBand.ChartRow.TaskCenter
            End If

        End If

    End Function

    Function YBottom() As Integer
        Dim bBand As cBand


        If IsBandExpanded() Then
            If mBand.HideActivities Then
                YBottom = mBand.ChartRow.TaskBottom
            Else
                YBottom = mChartRow.TaskBottom
            End If
        Else
            bBand = mBand.IsCollapsedAndParentIsVisible
            If Not bBand Is Nothing Then
                YBottom = bBand.ChartRow.TaskBottom
            Else
                YBottom = mChartRow.TaskBottom
            End If
        End If

    End Function


    ''' <summary>
    ''' Detaches each note but leaves it in mTaskNotes.
    ''' </summary>
    Public Sub DetachNotes()
        Dim mNote As cTextBox

        For Each mNote In mTaskNotes.TextBoxList
            mNote.Detach()
        Next mNote

    End Sub
    Public Property TaskNotes() As colTextBoxes
        Get
            TaskNotes = mTaskNotes
        End Get
        Set(ByVal Value As colTextBoxes)
            mTaskNotes = Value
        End Set
    End Property

    ''' <summary>
    ''' A Nothing note is ignored. Adding a note marks the task as modified.
    ''' </summary>
    WriteOnly Property TaskNote() As cTextBox
        'Adds a note to the Task Notes
        'Exists because there may be other properties that are important to add
        'to track other values with a task note.
        Set(ByVal pNote As cTextBox)
            If pNote Is Nothing Then Exit Property
            mTaskNotes.Add(pNote)
            mModifiedByUser = True
        End Set
    End Property

    ''' <summary>
    ''' Both accessors need mBand to be set.
    ''' </summary>
    Public Property BandName() As String
        'Calls for the band name - passes the message to the Band Name
        Get
            BandName = mBand.BandName.Text
        End Get
        Set(ByVal Value As String)
            mBand.BandName.Text = Value
        End Set
    End Property

    Public Property BandSpanStart() As Date
        'Calls for the band SpanStart.  
        'The SpanStart is the beginning of the band Start Date including all tasks plus it's sibling bands plus their activities
        'This value is calculated in cBand.CalculateSpanDates() function.
        'The date is calculated at that time to be the earliest Start of it's own tasks and it's child bands, including all their tasks
        'If the task's bands tasks will alter the bands size the the sibling bands will be moved to keep correct spacing
        Get
            BandSpanStart = mBand.SpanStart
        End Get
        Set(ByVal Value As Date)
            'don't set the span start here.  The band does it's own calculations for where it starts it's span start from
        End Set
    End Property

    Public Property BandSpanEnd() As Date
        'Similar to the span Start
        'See cTask.BandSpanStart Notes
        Get
            BandSpanEnd = mBand.SpanEnd
        End Get
        Set(ByVal Value As Date)
            'don't set the span end here.  The band does it's own calculations for where it ends it's span start from
        End Set
    End Property

    Public Property BandSpanDays() As Integer
        'Similar to the span start
        'See cTask.BandSpanStrat notes
        Get
            BandSpanDays = mBand.SpanDays
        End Get
        Set(ByVal Value As Integer)
            'don't set the span days here.  The band does it's own calculations for where it's span days come from
        End Set
    End Property

    ''' <summary>
    ''' While a band is attached, the getter refreshes mBandID from mBand.ID, so that ID is what
    ''' gets returned. With no band, the last cached value is returned.
    ''' </summary>
    Public Property BandID() As Long
        Get
            If Not mBand Is Nothing Then
                mBandID = mBand.ID
                BandID = mBandID
            Else
                BandID = mBandID
            End If
        End Get
        Set(ByVal pBandID As Long)
            If Not mBand Is Nothing Then
                mBandID = pBandID
            End If
        End Set
    End Property


    ReadOnly Property ChartRowID() As Long
        Get
            ' Returns 0 when there is no chart row, the same placeholder Save writes.
            If Not mChartRow Is Nothing Then ChartRowID = mChartRow.ID Else Return 0
        End Get
    End Property

    Public Sub DeleteAllNotes()
        Dim mNote As cTextBox

        ' Each note is removed from the project's chart text boxes first; the task's own list is
        ' cleared after the loop.
        For Each mNote In mTaskNotes.TextBoxList
            mProject.ChartTextBoxes.Remove(mNote)
        Next mNote
        mTaskNotes.Clear()

    End Sub

    Sub DeleteNote(ByVal pNote As cTextBox)
        If Not pNote Is Nothing Then
            ' The note is removed from both the task list and the project's chart text boxes so
            ' neither keeps a stale reference.
            mTaskNotes.Remove(pNote)
            mProject.ChartTextBoxes.Remove(pNote)
        End If
    End Sub

    ''' <summary>
    ''' Replacing the name text box marks the task as modified.
    ''' </summary>
    Public Property TaskName() As cTextBox
        Get
            TaskName = mTaskName
        End Get
        Set(ByVal Value As cTextBox)
            mTaskName = Value
            mModifiedByUser = True
        End Set
    End Property


    'Additional constructors
    Public Sub New(ByVal pProject As cDalreliaProject, ByVal pID As Long, ByVal pName As String, ByRef pProperties As cProperties)


        'Assign the task ID
        mID = pID
        mGUID = System.Guid.NewGuid

        'Assign the task name
        mName = pName
        mTaskNotes = New colTextBoxes(pProject)
        Me.Properties = pProperties
        ' This reads mProperties, so the Properties assignment on the line above must come first.
        mPropertiesMileStone = mProperties.MileStoneDefault

        'Assign the project reference
        mProject = pProject

        mTaskName = New cTextBox(pProject, pName, Me)

        mTaskRelationships = New colRelationships(mProject)
        mTaskRelationships.Name = "--Links for Task:" + mID.ToString + "-" + mName


        'Create Predecessor & Successor collections
        'Add relationships to the predecessors and successors collections
        'Assumes that pProject.Relationships has been loaded before this is called
        mPredecessors = New colTasks(pProject)
        mPredecessors.Name = "Task:" + mID.ToString + " Preds"

        'Tasks that are subsequent to this task
        mSuccessors = New colTasks(pProject)
        mSuccessors.Name = "Task:" + mID.ToString + " Succs"

        mDurationType = pProject.PropertiesChart.ChartDefaultTaskDurationType
        mConstraintDate = Nothing


        mActivityWorkAmount = mDurationDays 'set work to match duration default 5 days = 40 hours
        mActivityWorkType = My.Settings.AccountingDefaultWorkType
        mActivityWorkUnits = My.Settings.AccountingDefaultWorkUnits
        mResourceAssignments = New colResourceAssignments(mProject, Me)

        mAccrualMethod = My.Settings.AccountingDefaultAccrualMethodTask
        mModifiedByUser = True

    End Sub

    ''' <summary>
    ''' Same setup as the constructor below but without an outline string.
    ''' </summary>
    Sub New(ByVal pProject As cDalreliaProject, ByVal pID As Long, ByVal pName As String, ByVal pStartDate As Date, ByVal pEndDate As Date, ByRef pProperties As cProperties)

        ' mTaskNotes is created here because SetNewTaskDateData does not create it.
        mProject = pProject
        mTaskNotes = New colTextBoxes(pProject)

        SetNewTaskDateData(pProject, pID, pName, pStartDate, pEndDate, pProperties)

        mModifiedByUser = True

    End Sub

    Sub New(ByVal pProject As cDalreliaProject, ByVal pID As Long, ByVal pName As String, ByVal pStartDate As Date, ByVal pEndDate As Date, ByRef pProperties As cProperties, ByVal pOutlineNumber As String)

        mProject = pProject
        mTaskNotes = New colTextBoxes(pProject)

        SetNewTaskDateData(pProject, pID, pName, pStartDate, pEndDate, pProperties)

        ' The outline string is applied after the shared setup and is the only difference from the
        ' constructor above.
        mOutlineString = pOutlineNumber

        mModifiedByUser = True


    End Sub

    ''' <summary>
    ''' Sets the identity and date data for a new task. Each call issues a fresh GUID and replaces
    ''' the link collections with empty ones. It does not create mTaskNotes, so callers must do that
    ''' themselves.
    ''' </summary>
    Sub SetNewTaskDateData(ByVal pProject As cDalreliaProject, ByVal pID As Long, ByVal pName As String, ByVal pStartDate As Date, ByVal pEndDate As Date, ByRef pProperties As cProperties)


        mProject = pProject

        'Assign the task ID
        mID = pID
        mName = pName
        mGUID = System.Guid.NewGuid


        ' .Date truncates the start to midnight before it reaches the setter.
        ScheduledStart = pStartDate.Date

        ScheduledFinish = pEndDate.Date
        'need to set this date to end of day
        If mScheduledFinish > Nothing Then
            ' The finish is moved to the last whole second of its day. For example, a finish
            ' passed as midnight on a given day becomes 23:59:59 on that same day. The field is
            ' changed directly, so the ScheduledFinish setter only ever saw the midnight value.
            If mScheduledFinish.TimeOfDay < #11:59:59 PM#.TimeOfDay Then
                mScheduledFinish = mScheduledFinish.Date.Add(#11:59:59 PM#.TimeOfDay)
            End If
        End If

        Me.Properties = pProperties
        ' This sets the calendar that Save later writes by GUID.
        TaskCalendar = pProperties.ClassCalendar
        mPropertiesMileStone = mProperties.MileStoneDefault
        YLoc = 300 'Set default Y loc to 300 on init - later this should be calculated.

        mTaskName = New cTextBox(pProject, pName, Me)


        'New code to add the relationships to the predecessors and successors collections
        mTaskRelationships = New colRelationships(pProject)
        mTaskRelationships.Name = "--Links for Task:" + mID.ToString + "-" + mName

        'Create Predecessor & Successor collections
        'Add relationships to the predecessors and successors collections
        'Assumes that pProject.Relationships has been loaded before this is called
        mPredecessors = New colTasks(mProject)
        mPredecessors.Name = "Task:" + mID.ToString + " Preds"

        'Tasks that are subsequent to this task
        mSuccessors = New colTasks(mProject)
        mSuccessors.Name = "Task:" + mID.ToString + " Succs"

        mDurationType = pProject.PropertiesChart.ChartDefaultTaskDurationType
        mConstraintDate = Nothing

        Dim durationtesting As Long = Duration
        ' Only the date is kept; Save also writes this value through .Date.
        mModified = Now.Date

        ' Work starts equal to mDurationDays, which at this point holds whatever the date setters
        ' above have left in it. The Long value is stored as a Single.
        mActivityWorkAmount = mDurationDays 'set work to match duration default 5 days = 40 hours
        mActivityWorkType = My.Settings.AccountingDefaultWorkType
        mActivityWorkUnits = My.Settings.AccountingDefaultWorkUnits
        mResourceAssignments = New colResourceAssignments(mProject, Me)

    End Sub

End Class
