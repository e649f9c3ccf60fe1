' Holds one schedule task's state and keeps its object links intact across binary serialization
' and file loading. Before the task is written, its band, properties, chart row, predecessor and
' successor collections and relationship list are moved into nonserialized slots, and only their
' IDs and task-number arrays are persisted. The serialization callbacks then put those links back.
' After reading, OnDeserializing and OnDeserialized take the project from CasProj and fill
' defaults and derived values. Callers must then run one of the Reset…After… methods, passing the
' project's collections, to turn the stored IDs back into live references.
#Region " Imports "

Imports System

Imports System.IO
Imports System.Xml.Serialization
Imports System.Drawing.Drawing2D
Imports System.Drawing.BufferedGraphicsManager
Imports System.Drawing.BufferedGraphics
Imports System.Collections
Imports System.Collections.ObjectModel
Imports System.Collections.Generic
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.IO.IsolatedStorage

Imports System.Runtime.InteropServices


Imports Dalrelia.DalreliaGeneral

#End Region


'*****************************************************************************************************
<Serializable()> Partial Public Class cTask

    '-------------------------------------------------------------------------------------------------------------
    ' mGuid -- replaces ID as the cTask unique identifier
    '-------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Unique task identifier. It is generated on load when the file has none.
    ''' </summary>
    Private mGUID As Guid

    '-------------------------------------------------------------------------------------------------------------
    ' mClonedFromID -- used to keep track of which task is cloned from which task
    '-------------------------------------------------------------------------------------------------------------
    Private mClonedFromID As Long

    Private mName As String

    ''' <summary>
    ''' Name text box of the task; on deserialize a milestone without a note style gets the
    ''' project's milestone name default, and on load its NoteType is set to MileStoneName.
    ''' </summary>
    Private mTaskName As cTextBox
    ''' <summary>
    ''' Live properties object; it is not written with the task, and mPropertiesID carries its
    ''' identity across a save.
    ''' </summary>
    Private mProperties As cProperties
    Private mPropertiesID As Long
    ''' <summary>
    ''' Only kept for milestones: cleared before a save for other tasks, and filled from the
    ''' project's milestone default on deserialize when a milestone has none.
    ''' </summary>
    Private mPropertiesMileStone As cPropertiesMileStone

    ''' <summary>
    ''' Set equal to mProperties at the end of each deserialize and load path.
    ''' </summary>
    <NonSerialized()> Private mDisplayProperties As cProperties

    <System.NonSerialized()> Private mCalSpan As cCalendarSpan
    <System.NonSerialized()> Private mHiddenWorkDays As New colCalendarDays
    <System.NonSerialized()> Private mcolHiddenWorkDays As New ArrayList
    <System.NonSerialized()> Private mHiddensWorkDayCount As Integer

    Private mOutlineString As String
    Private mTaskBar As Rectangle
    Private mTaskSelectionRectangle As Rectangle
    Private mSelected As Boolean
    Private mSearchSelected As Boolean
    Private mStartHandle As Rectangle
    <NonSerialized()> Private mStartHandleSelected As Boolean 'Used to enable TaskLinkPointing
    Private mEndHandle As Rectangle
    <NonSerialized()> Private mEndHandleSelected As Boolean 'Used to enable TaskLinkPointing
    ''' <summary>
    ''' Single legacy note; on deserialize it is moved into mTaskNotes and then cleared, so
    ''' afterwards only the collection holds notes.
    ''' </summary>
    Private mTaskNote As cTextBox
    Private mTaskNotes As colTextBoxes
    Private mMileStone As Boolean
    Private mSummary As Boolean

    <NonSerialized()> Private mHovered As Boolean
    <NonSerialized()> Private mHoveredStart As Boolean
    <NonSerialized()> Private mHoveredFinish As Boolean

    ''' <summary>
    ''' Resolved calendar day for the start; OnDeserialized copies its DayDate into mStartDate,
    ''' while the load resets do the reverse and look the day up from mStartDate in the project
    ''' span.
    ''' </summary>
    Private mStartDay As cCalendarDay
    Private mStartDate As Date
    Private mFinishDay As cCalendarDay
    Private mFinishDate As Date
    Private mScheduledStart As Date
    Private mScheduledFinish As Date
    Private mActualStart As Date
    Private mActualFinish As Date
    Private mReportedStart As Date
    Private mReportedFinish As Date

    ''' <summary>
    ''' Display copies of the start and finish days; every load path resets them to the scheduled
    ''' days.
    ''' </summary>
    <NonSerialized()> Private mDisplayStartDay As cCalendarDay
    <NonSerialized()> Private mDisplayFinishDay As cCalendarDay
    Private mDurationDays As Double

    ''' <summary>
    ''' Zero-based calendar index used only when mTaskCalendarGUID is empty; the lookup adds 1, so
    ''' index 0 reads Calendars(1).
    ''' </summary>
    Private mTaskCalendarZid As Integer
    ''' <summary>
    ''' Preferred calendar key; when set, the calendar is found by GUID before the index is
    ''' considered.
    ''' </summary>
    Private mTaskCalendarGUID As Guid
    Private mTaskCalendar As cCalendar

    Private mDuration As Int64
    Private mDurationType As eDurationType
    Private mDurationFormat As Integer

    ''' <summary>
    ''' When this equals mDuration at deserialize time, mDurationRemaining is forced to 0 so a
    ''' finished task shows no remaining work.
    ''' </summary>
    Private mDurationComplete As Int64
    Private mDurationRemaining As Int64
    Private mProgressEndDay As cCalendarDay
    Private mSavedDuration As Int64

    ''' <summary>
    ''' Float and slack values are not persisted and start at zero after a load.
    ''' </summary>
    <NonSerialized()> Private mTotalFloat As Single
    <NonSerialized()> Private mTotalSlack As Single
    <NonSerialized()> Private mCriticalSlack As Single
    <NonSerialized()> Private mCriticalFloat As Single
    <NonSerialized()> Private mCriticalPathTotalFloat As Single
    <NonSerialized()> Private mCriticalPathCumulativeFloat As Single

    Private mConstraintDate As Date
    Private mConstrained As Boolean
    Private mConstraintType As Integer

    ''' <summary>
    ''' Recomputed on each deserialize: true when no scheduled finish was stored.
    ''' </summary>
    Private mInvalidDates As Boolean
    Private mPriority As Integer
    Private mPercentComplete As Integer
    Private mPercentWorkComplete As Integer

    '-------------------------------------------------------------------------------------------------------------
    ' mTask_Type -- 0=Task, 1= Shadaow, 2= Summary
    '-------------------------------------------------------------------------------------------------------------
    Private mTask_Type As Integer
    Private mShadowTask As cTask
    Public mIAMShadowTask As Boolean 'This task is a shadow task

    'Resource Loading
    Private mActivityWorkType As eWorkType
    ''' <summary>
    ''' Work type, amount and units are copied into every cResourceAssignment built from
    ''' mResourceNumbers.
    ''' </summary>
    Private mActivityWorkAmount As Single
    Private mActivityWorkUnits As eFixedWorkAmountUnits

    Private mPlannedTaskValue As Single
    Private mEarnedTaskValue As Single
    Private mActualTaskCost As Single
    Private mAccrualMethod As eAccrualMethod
    Private mAccountingCostAccrualDate As Date
    Private mAccrualDay As cCalendarDay
    Private mAccountingCostAccruralDays As colDays

    Private mPlannedTaskResourceValue As Single
    Private mEarnedTaskResourceValue As Single
    Private mActualTaskResourceCost As Single

    Private mPlannedTotalValue As Single
    Private mEarnedTotalValue As Single
    Private mActualTotalCost As Single

    Private mAccountNumber As String

    Private mResourceAssignments As colResourceAssignments
    ''' <summary>
    ''' Resource IDs stored with the task; mResourceAssignedQuantities is matched to it by position,
    ''' and a missing quantity defaults to 1.
    ''' </summary>
    Private mResourceNumbers() As Long
    Private mResourceNumbersAssigned() As Long
    Private mResourceAssignedQuantities() As Single
    Private mResourceAssignedAccounts() As String

    Private mCreated As Date
    Private mModified As Date
    Private mModifiedNote As String

    Private mEnforceIntegrityFlag As Boolean

    Private mPreleveledStart As Date
    Private mPreleveledFinish As Date
    Private mDeadline As Date

    Private mWork As Double
    Private mActualWork As Double
    Private mRemainingWork As Double

    ''' <summary>
    ''' Live predecessor collection; before a save it is parked in tPredecessors and replaced by
    ''' mPredecessorNumbers.
    ''' </summary>
    Private mPredecessors As colTasks
    <NonSerialized()> Private tPredecessors As colTasks

    ''' <summary>
    ''' Task numbers persisted in place of mPredecessors; the reset methods rebuild the collection
    ''' from them with TasksWithID.
    ''' </summary>
    Private mPredecessorNumbers() As Long

    ''' <summary>
    ''' Successors follow the same swap: tSuccessors holds the collection during a save, and
    ''' mSuccessorNumbers is what gets written.
    ''' </summary>
    Private mSuccessors As colTasks
    <NonSerialized()> Private tSuccessors As colTasks

    Private mSuccessorNumbers() As Long

    Private mDwgPage As Integer
    Private mDwgBand As String
    Private mDwgPageName As String
    ''' <summary>
    ''' Relationships are withheld from the stream during a save by parking them in
    ''' tTaskRelationships; deserialize creates an empty list when none was stored.
    ''' </summary>
    Private mTaskRelationships As colRelationships
    <NonSerialized()> Private tTaskRelationships As colRelationships

    'This is set at the time of multiplelink copy with paste
    <NonSerialized()> Private mCopiedLinks As cCopiedLinksList


    'this is for multiple resource assignment
    Public Parent As colTasks

    '-------------------------------------------------------------------------------------------------------------
    ' Activity Code properties
    '-------------------------------------------------------------------------------------------------------------
    Private mConstraintID As Integer
    ''' <summary>
    ''' Activity search codes are persisted by ID; each of the six objects is re-resolved from the
    ''' project's ActivityCodes only when its ID is above 0, so an ID of 0 or less leaves that slot
    ''' untouched.
    ''' </summary>
    Private mActivityID As String
    Private mActivityCodes As colActivityCodes
    Private mTaskSearchCode1 As cActivitySearchCode
    Private mTaskSearchCode2 As cActivitySearchCode
    Private mTaskSearchCode3 As cActivitySearchCode
    Private mTaskSearchCode4 As cActivitySearchCode
    Private mTaskSearchCode5 As cActivitySearchCode
    Private mTaskSearchCode6 As cActivitySearchCode

    Private mTaskSearchCode1ID As Long
    Private mTaskSearchCode2ID As Long
    Private mTaskSearchCode3ID As Long
    Private mTaskSearchCode4ID As Long
    Private mTaskSearchCode5ID As Long
    Private mTaskSearchCode6ID As Long

    Private mTaskSearchCode1Index As Long
    Private mTaskSearchCode2Index As Long
    Private mTaskSearchCode3Index As Long
    Private mTaskSearchCode4Index As Long
    Private mTaskSearchCode5Index As Long
    Private mTaskSearchCode6Index As Long

    '-------------------------------------------------------------------------------------------------------------
    ' P3Data is the form of access to Primavera scheduling software
    '-------------------------------------------------------------------------------------------------------------
    Private mP3Data As Boolean
    Private icount As Long

    '-------------------------------------------------------------------------------------------------------------
    ' mCritical - is the cTask on the Critical Path
    '-------------------------------------------------------------------------------------------------------------
    Private mCritical As Boolean

    ''' <summary>
    ''' Not persisted; OnDeserializing sets it from CasProj, and the load resets set it from their
    ''' project argument.
    ''' </summary>
    <NonSerialized()> Private mProject As cDalreliaProject
    Private mBandTask As Boolean
    Private mBand As cBand

    '-------------------------------------------------------------------------------------------------------------
    ' mBandID and mChartRowID are used on File Open to put the object on the right band and chart row
    '-------------------------------------------------------------------------------------------------------------
    Private mBandID As Long
    ''' <summary>
    ''' Chart row object and its persisted ID; an ID of 0 selects the first row of the supplied rows
    ''' on reset.
    ''' </summary>
    Private mChartRow As cChartRow
    Private mChartRowID As Long

    <NonSerialized()> Private mIsVisible As Boolean

    Private mFrozen As Boolean
    Private mUserRestricted As Boolean
    Private mModifiedByUser As Boolean

    Public mCopiedToDifferentProject As Boolean
    Public mOriginalTaskCalendarID As Integer

    '-------------------------------------------------------------------------------------------------------------
    ' Task Attributes - MilestoneTransparency, TaskTransparency, BackColor, NonWorkingPeriods
    '-------------------------------------------------------------------------------------------------------------
    Private mTaskTextBoxTransparency As Integer
    Private mTaskTextBoxNoWorkTransparency As Integer

    '-------------------------------------------------------------------------------------------------------------
    ' Working attributes - Includes many of the task location variables
    '-------------------------------------------------------------------------------------------------------------
    <NonSerialized()> Private mDrawn As Boolean
    <NonSerialized()> Private mImpactedTask As Boolean 'to show the task has impacted 
    <NonSerialized()> Private mYLoc As Integer
    <NonSerialized()> Private mPageOffset As Integer
    <NonSerialized()> Private mDwgXStart As Double
    <NonSerialized()> Private mDwgXEnd As Double
    <NonSerialized()> Private mDwgYLoc As Double
    <NonSerialized()> Private mBandYLoc As Double

    '-------------------------------------------------------------------------------------------------------------
    ' Working units and YLoc used when level resources are run and new rows are required on the task gant chart
    '-------------------------------------------------------------------------------------------------------------
    Private mTaskRow As Integer
    <NonSerialized()> Private mTaskLineYLoc As Single

    '-------------------------------------------------------------------------------------------------------------
    ' Task Line Information for ToolTip display
    '-------------------------------------------------------------------------------------------------------------
    <NonSerialized()> Private mTaskLineStartRect As Rectangle
    <NonSerialized()> Private mTaskLineStartFillRect As RectangleF
    <NonSerialized()> Private mTaskLineEndRect As Rectangle
    <NonSerialized()> Private mTaskLineEndFillRect As RectangleF

    '-------------------------------------------------------------------------------------------------------------
    ' Milestone and other properties -- probably to stay but the structure might change
    '-------------------------------------------------------------------------------------------------------------
    <NonSerialized()> Private mMilestoneRotateHandle As Rectangle
    <NonSerialized()> Private mMilestonePath() As PointF

    <NonSerialized()> Private mDrawXStartPixels As Integer
    <NonSerialized()> Private mDrawXWidthPixels As Integer
    <NonSerialized()> Private mDrawXEndPixels As Integer
    <NonSerialized()> Private mDrawYStartPixels As Integer
    <NonSerialized()> Private mPrintRowYLocOnePage As Integer
    <NonSerialized()> Private mPrintPageNumberStart As Integer
    <NonSerialized()> Private mPrintPageNumberFinish As Integer

    '-------------------------------------------------------------------------------------------------------------
    ' Serialization sections
    '-------------------------------------------------------------------------------------------------------------
    <System.NonSerialized()> Private tBand As cBand
    <System.NonSerialized()> Private tProperties As cProperties
    <System.NonSerialized()> Private tChartRow As cChartRow

    Private mImportCalendarID As Int32

    '*********************************************************************************************************************************
    ' Serialization and DeSerialization declarations
    '*********************************************************************************************************************************

    <System.Runtime.Serialization.OnSerializing()> _
    Private Sub OnSerializing(ByVal context As System.Runtime.Serialization.StreamingContext)

        ' Runs just before the task is written. Afterwards, until OnSerialized runs, the reference
        ' fields are Nothing and only IDs and number arrays remain.
        Dim sDebug As String

        ' Locals used only to build the debug log line.
        Dim BandID As Long = 0
        Dim BandName As String = ""
        Dim ChartRowID As Integer = 0
        Dim RelationshipCount As Integer = 0
        Dim PredecessorCount As Integer = 0
        Dim PredecessorID As Long = 0
        Dim SuccessoridCount As Integer = 0
        Dim SuccessorID As Long = 0


        '-------------------------------------------------------------------------------------------------------------
        '  Export the Band and Chartrow information for loading
        '-------------------------------------------------------------------------------------------------------------

        tBand = mBand
        ' Saves the live references so OnSerialized can put them back once the stream is written.
        tProperties = mProperties
        tChartRow = mChartRow

        If Not mBand Is Nothing Then
            BandID = mBand.ID
            BandName = mBand.Name
        End If
        If Not mChartRow Is Nothing Then ChartRowID = CInt(mChartRow.ID)

        ' OnSerialized does not restore this value, so a non-milestone keeps Nothing here in
        ' memory after a save as well.
        If Not Milestone Then
            'Only Milestones have Milestone Properties
            'This is to keep the data files from getting to big
            mPropertiesMileStone = Nothing
        End If

        ' Writes only the predecessors' task numbers rather than the whole task graph; the
        ' collection waits in tPredecessors until OnSerialized.
        If Not mPredecessors Is Nothing Then
            PredecessorCount = mPredecessors.Count
            PredecessorID = mPredecessors.ID

            mPredecessorNumbers = mPredecessors.TaskNumbers

            tPredecessors = mPredecessors
            mPredecessors = Nothing
        Else
            ' With no collection, the number array is cleared so a later load builds an empty
            ' collection.
            mPredecessorNumbers = Nothing
            tPredecessors = Nothing
        End If

        If Not mSuccessors Is Nothing Then
            SuccessoridCount = mSuccessors.Count
            SuccessorID = mSuccessors.ID

            mSuccessorNumbers = mSuccessors.TaskNumbers

            tSuccessors = mSuccessors

            mSuccessors = Nothing
        Else
            mSuccessorNumbers = Nothing
            tSuccessors = Nothing
        End If


        ' Relationships are withheld from the stream and held in tTaskRelationships for restoring.
        If Not mTaskRelationships Is Nothing Then
            RelationshipCount = mTaskRelationships.Count
            tTaskRelationships = mTaskRelationships
            mTaskRelationships = Nothing
        End If

        ' Records the IDs the loaders use to reconnect; mProperties, mChartRow and mBand must all
        ' be set here, because these reads are not guarded the way the earlier ones are.
        mPropertiesID = mProperties.ID
        mChartRowID = mChartRow.ID
        mBandID = mBand.ID

        ' Clearing the references keeps the formatter from writing the shared band, properties and
        ' row objects inside each task.
        mBand = Nothing
        mProperties = Nothing
        mChartRow = Nothing

        ' Reads tProperties and tBand, which still hold the references that were just cleared.
        If DebugLevel1 > 3 Then
            sDebug = "....>Serializing Task:" & mID.ToString() & " MileSt:" & mMileStone.ToString() & _
                " Class:" & tProperties.ID.ToString & "-" & tProperties.Name & _
                " Band:" & BandID.ToString & "-" & tBand.Name & " Row:" & ChartRowID.ToString & _
                " Pred:ID(" & PredecessorID.ToString & ")-Cnt:" & PredecessorCount.ToString & _
                " Succ:ID(" & SuccessorID.ToString & ")-Cnt:" & SuccessoridCount.ToString & _
            " Links:" & RelationshipCount.ToString

            LogMessage(LogFileName, sDebug)
        End If

    End Sub

    ''' <summary>
    ''' Runs after the task is written and reverses OnSerializing by moving the parked references
    ''' back into the live fields and emptying the holding slots.
    ''' </summary>
    <System.Runtime.Serialization.OnSerialized()> _
    Private Sub OnSerialized(ByVal context As System.Runtime.Serialization.StreamingContext)

        Dim sDebug As String

        Dim BandID As Long = 0
        Dim BandName As String = ""
        Dim ChartRowID As Integer = 0
        Dim RelationshipCount As Integer = 0
        Dim PredecessorCount As Integer = 0

        Dim SuccessorID As Integer = 0

        mBand = tBand
        ' The properties object goes back through the Properties property, not straight into the
        ' field as the band and row do.
        Properties = tProperties
        mChartRow = tChartRow

        If Not mBand Is Nothing Then
            BandID = mBand.ID
            BandName = mBand.Name
        End If
        If Not mChartRow Is Nothing Then ChartRowID = CInt(mChartRow.ID)

        If Not mTaskRelationships Is Nothing Then
            RelationshipCount = mTaskRelationships.Count
        End If
        'renewing in case changes were made
        mPredecessors = tPredecessors
        tPredecessors = Nothing

        ' The counts gathered here are not used further in this method.
        If Not mPredecessors Is Nothing Then
            PredecessorCount = mPredecessors.Count
        End If


        mSuccessors = tSuccessors
        tSuccessors = Nothing
        If Not mSuccessors Is Nothing Then
            SuccessorID = mSuccessors.Count
        End If

        ' Restores the relationship list parked by OnSerializing.
        mTaskRelationships = tTaskRelationships
        tTaskRelationships = Nothing

        If DebugLevel1 > 3 Then
            sDebug = "....>Serialized Task:" & mID.ToString
            LogMessage(LogFileName, sDebug)
        End If

    End Sub


    ''' <summary>
    ''' Runs before any fields are read from the stream; it sets mProject from CasProj so
    ''' OnDeserialized can read the project's default properties.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserializing()> _
    Private Sub OnDeserializing(ByVal context As System.Runtime.Serialization.StreamingContext)

        If DebugLevel1 > 3 Then
            Dim sDebug As String = "....>OnDeserializing Task"
            LogMessage(LogFileName, sDebug)
        End If

        mProject = CasProj

    End Sub

    ''' <summary>
    ''' Runs once the fields are read. It fills defaults, resets working state, and derives the
    ''' start and finish dates from the stored calendar days. It does not reconnect band, row or
    ''' task links; one of the Reset methods does that.
    ''' </summary>
    <System.Runtime.Serialization.OnDeserialized()> _
    Private Sub OnDeserialized(ByVal context As System.Runtime.Serialization.StreamingContext)

        Dim bGUIDIsNull As Boolean
        Dim sDebug As String

        'Setting certain variables to no value that would be true upon load
        mTaskSpanChange = True
        ' Selection is not carried over from the saved file.
        mSelected = False

        '-------------------------------------------------------------------------------------------------------------
        ' Making sure that the Milestone Property Values Exist
        '-------------------------------------------------------------------------------------------------------------
        If mMileStone And mPropertiesMileStone Is Nothing Then
            mPropertiesMileStone = mProject.Properties.MileStoneDefault
        End If

        ' Milestone names without their own note properties take the project's milestone name
        ' default.
        If mMileStone And mTaskName.PropertiesNote Is Nothing Then
            mTaskName.PropertiesNote = mProject.Properties.MileStoneNameDefault
        End If

        ' An unset modified date takes the created date.
        If mModified = Nothing Then mModified = mCreated

        ' The flag is cleared first, so its value depends only on the state just loaded.
        mInvalidDates = False
        If mScheduledFinish = Nothing Then mInvalidDates = True

        If mScheduledFinish = Nothing Then mInvalidDates = True

        If mTaskNotes Is Nothing Then
            mTaskNotes = New colTextBoxes(mProject)
        End If

        ' Example: a file holding one old-style note and no note collection ends with a new
        ' collection holding that note and mTaskNote set to Nothing.
        If Not mTaskNote Is Nothing Then
            mTaskNotes.Add(mTaskNote)
            mTaskNote = Nothing
        End If

        ' Example: duration 5, complete 5, remaining 3 becomes remaining 0; when complete is below
        ' duration, remaining is left as loaded.
        If mDurationComplete = mDuration Then
            If Not mDurationRemaining = 0 Then
                mDurationRemaining = 0
            End If
        End If

        If mTaskRelationships Is Nothing Then
            mTaskRelationships = New colRelationships(mProject)
        End If
        ' The name carries the task ID and link count, for identification in logs.
        mTaskRelationships.Name = "Task:" & mID.ToString & " Links:" & mTaskRelationships.Count.ToString

        ' Critical-path dates are reset to opposite extremes (start to MaxValue, finish to
        ' MinValue), so no earlier result survives the load.
        mCriticalEarlyStart = Date.MaxValue
        mCriticalEarlyFinish = Date.MinValue
        mCriticalLateStart = Date.MaxValue
        mCriticalLateFinish = Date.MinValue

        ' Requires mStartDay and mFinishDay to have been stored with the task; the date fields are
        ' derived from them here.
        mStartDate = mStartDay.DayDate
        mFinishDate = mFinishDay.DayDate
        mDisplayStartDay = mStartDay
        mDisplayFinishDay = mFinishDay

        mDisplayProperties = mProperties
        ' Refreshes the persisted IDs from whatever references came back with the stream.
        If Not mProperties Is Nothing Then mPropertiesID = mProperties.ID
        If Not mBand Is Nothing Then mBandID = mBand.ID
        If Not mChartRow Is Nothing Then mChartRowID = mChartRow.ID

        ' A task saved without a GUID gets a new one, so every loaded task has a non-empty
        ' identifier.
        bGUIDIsNull = (mGUID.ToString = Guid.Empty.ToString)

        If bGUIDIsNull Then
            mGUID = Guid.NewGuid
        End If

        If DebugLevel1 > 3 Then
            sDebug = "....>DeSerializing Task:" & mID.ToString & " MileSt:" & mMileStone.ToString
            LogMessage(LogFileName, sDebug)
        End If

    End Sub

    ''' <summary>
    ''' The setter also moves the predecessor, successor and relationship collections to the new
    ''' project, so all three must exist before it is called.
    ''' </summary>
    Public Property Project() As cDalreliaProject
        Get
            Project = mProject
        End Get
        Set(ByVal value As cDalreliaProject)
            mProject = value
            mPredecessors.Project = value
            mSuccessors.Project = value
            mTaskRelationships.Project = value
        End Set
    End Property


    ''' <summary>
    ''' Links to the shadow task paired with this task.
    ''' </summary>
    Public Property ShadowTask() As cTask
        Get
            ShadowTask = mShadowTask
        End Get
        Set(ByVal value As cTask)
            mShadowTask = value
        End Set
    End Property

    ''' <summary>
    ''' Reconnects links after deserialization. It touches only the band, properties and chart row
    ''' that are still Nothing, and always rebuilds the predecessor and successor collections. A
    ''' stored ID of 0 selects the first band or row, or the project's own properties.
    ''' </summary>
    Public Sub ResetCollectionsAfterDeserialization(ByVal pRows As colChartRows, ByVal pBands As colBands, _
        ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)

        Dim BandID As Long = 0
        Dim BandName As String = ""

        If mBand Is Nothing Then
            If mBandID = 0 Then
                ' With an ID of 0 and no bands at all, mBand stays Nothing.
                If pBands.Count > 0 Then
                    mBand = pBands.Item(1)
                End If
            Else
                mBand = pBands.Item(mBandID)
            End If
        Else
            BandID = mBand.ID
            BandName = mBand.Name
        End If

        ' Reads the band again after the lookup, for the locals only.
        If Not mBand Is Nothing Then
            BandID = mBand.ID
            BandName = mBand.Name
        End If

        If mProperties Is Nothing Then
            If mPropertiesID = 0 Then
                mProperties = mProject.Properties

            Else
                mProperties = pcolProperties.Item(mPropertiesID)

            End If
        End If

        ' The emptiness test looks at the project's ChartRows, but the row is taken from pRows.
        If mChartRow Is Nothing Then
            If mChartRowID = 0 Then
                If mProject.ChartRows.Count > 0 Then
                    mChartRow = pRows.Item(1)
                End If
            Else
                mChartRow = pRows.Item(mChartRowID)
            End If
        End If

        ' Rebuilds successors from the stored task numbers; when there are none, or the lookup
        ' returns Nothing, an empty collection is created so later code can rely on it existing.
        If Not (mSuccessorNumbers Is Nothing) Then
            mSuccessors = pTasks.TasksWithID(mProject, mSuccessorNumbers, 0)
        End If
        If mSuccessors Is Nothing Then mSuccessors = New colTasks(mProject)
        mSuccessors.Name = "Task:" & mID.ToString & " Succs:" & mSuccessors.Count.ToString

        If Not (mPredecessorNumbers Is Nothing) Then
            mPredecessors = pTasks.TasksWithID(mProject, mPredecessorNumbers, 0)
        End If
        If mPredecessors Is Nothing Then mPredecessors = New colTasks(mProject)
        mPredecessors.Name = "Task:" & mID.ToString & " Preds:" & mPredecessors.Count.ToString

    End Sub

    ''' <summary>
    ''' Turns the stored resource ID array into live assignments. Each resource found gets a new
    ''' cResourceAssignment registered on both the task and the resource, with the quantity at the
    ''' same index, or 1 when that index is past the end. Example: IDs {7, 9, 12} and quantities
    ''' {2.0, 0.5}; if 9 is missing, 7 gets 2.0, 9 is logged and skipped, and 12 reads index 2 and
    ''' gets 1.0. mResourceNumbers must not be Nothing.
    ''' </summary>
    Private Sub ResourceArrrayToResourceAssignment()
        Dim i As Integer
        Dim mResource As cResource
        Dim ResourceID As Long
        Dim mResourceAssignment As cResourceAssignment
        Dim resourceAssignedQuantity As Single

        For Each ResourceID In mResourceNumbers
            mResource = mProject.Resources.Item(ResourceID)
            If Not mResource Is Nothing Then
                If Not mResourceAssignedQuantities Is Nothing AndAlso i < mResourceAssignedQuantities.Length Then
                    resourceAssignedQuantity = mResourceAssignedQuantities(i)
                Else
                    resourceAssignedQuantity = 1.0F
                End If

                mResourceAssignment = New cResourceAssignment(CType(mResource, iResource), Me, _
                    mActivityWorkType, mActivityWorkAmount, mActivityWorkUnits, resourceAssignedQuantity)

                'multiple resource Assignment
                ResourceAssignmentAdd(mResourceAssignment)
                mResource.ResourceAssignmentAdd(mResourceAssignment)
            Else
                System.Diagnostics.Debug.Print("Error---> Task Assignment - Unable to get Resource with ID:{0}", ResourceID)
            End If
            ' The index advances even for skipped resources, so quantities stay aligned with their
            ' IDs.
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Reconnects a task after a file load using the given project and its collections. Unlike
    ''' ResetCollectionsAfterDeserialization, it re-resolves every link from the stored IDs
    ''' regardless of current values. A band or properties ID that cannot be found falls back to the
    ''' first band or the project's properties. It also rebuilds days, calendar and search codes.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad(ByVal pProject As cDalreliaProject, ByVal pRows As colChartRows, _
        ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties)

        'Setting certain variables to no value that would be true upon load
        mTaskSpanChange = True
        ' Selection is cleared on every load.
        mSelected = False

        mProject = pProject

        If mBandID = 0 Then
            If pBands.Count > 0 Then
                mBand = pBands.Item(1)
            End If
        Else
            mBand = pBands.Item(mBandID)
            If mBand Is Nothing Then
                mBand = pBands.FirstBand
                System.Diagnostics.Debug.Print("Reset Task Collection: Task " & mID.ToString & "   -> Cannot Find Band " & mBandID.ToString)
            End If
        End If

        If mPropertiesID = 0 Then
            mProperties = pProject.Properties
        Else
            mProperties = pcolProperties.Item(mPropertiesID)
            If mProperties Is Nothing Then
                mProperties = pProject.Properties
            End If
        End If

        If mChartRowID = 0 Then
            If pProject.ChartRows.Count > 0 Then
                mChartRow = pRows.Item(1)
            End If
        Else
            mChartRow = pRows.Item(mChartRowID)
        End If

        If Not mSuccessorNumbers Is Nothing Then mSuccessors = pTasks.TasksWithID(pProject, mSuccessorNumbers, 0)
        If mSuccessors Is Nothing Then mSuccessors = New colTasks(pProject)
        ' A task listed as its own successor or predecessor is dropped from that list.
        If Not mSuccessors.Item(mID) Is Nothing Then mSuccessors.Remove(Me)

        mSuccessors.Name = "Task:" & mID.ToString & " Succs:" & mSuccessors.Count.ToString

        If Not mPredecessorNumbers Is Nothing Then mPredecessors = pTasks.TasksWithID(pProject, mPredecessorNumbers, 0)
        If mPredecessors Is Nothing Then mPredecessors = New colTasks(pProject)
        If Not mPredecessors.Item(mID) Is Nothing Then mPredecessors.Remove(Me)
        mPredecessors.Name = "Task:" & mID.ToString & " Preds:" & mPredecessors.Count.ToString

        ' Days are looked up from the stored dates here, the reverse of OnDeserialized.
        mStartDay = pProject.ProjSpan.Day(mStartDate)
        mFinishDay = pProject.ProjSpan.Day(mFinishDate)
        mDisplayStartDay = mStartDay
        mDisplayFinishDay = mFinishDay

        mDisplayProperties = mProperties
        ' Refreshes the IDs from the resolved objects; the band and chart row must have been found
        ' above.
        mPropertiesID = mProperties.ID
        mBandID = mBand.ID
        mChartRowID = mChartRow.ID
        mCriticalEarlyStart = Date.MaxValue
        mCriticalEarlyFinish = Date.MinValue
        mCriticalLateStart = Date.MaxValue
        mCriticalLateFinish = Date.MinValue

        If mTaskRelationships Is Nothing Then
            mTaskRelationships = New colRelationships(pProject)
            mTaskRelationships.Name = "Task:" & mID.ToString & " Links:" & mTaskRelationships.Count.ToString
        End If

        ' The name and notes text boxes are reconnected with the same collections; the final False
        ' argument is passed to both.
        mTaskName.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties, False)
        mTaskNotes.ResetCollectionsAfterLoad(pProject, pRows, pBands, pTasks, pcolProperties, False)

        ' Without a GUID the calendar is chosen by index, so Zid 2 reads Calendars(3). When a GUID
        ' is stored but not found, the properties' ClassCalendar is used. The Nothing check reads
        ' mTaskCalendar right after assigning through TaskCalendar.
        If mTaskCalendarGUID = Guid.Empty Then
            TaskCalendar = pProject.ProjSpan.Calendars(mTaskCalendarZid + 1)
        Else
            TaskCalendar = pProject.ProjSpan.Calendars.ItemGUIDof(mTaskCalendarGUID)
            If mTaskCalendar Is Nothing Then
                'This forces the task to have the right calendar but will not fix everything
                TaskCalendar = mProperties.ClassCalendar
            End If
        End If

        ' Each search code is re-resolved from the project's ActivityCodes when its stored ID is
        ' positive.
        If mTaskSearchCode1ID > 0 Then mTaskSearchCode1 = pProject.ActivityCodes.ItemIDof(mTaskSearchCode1ID)
        If mTaskSearchCode2ID > 0 Then mTaskSearchCode2 = pProject.ActivityCodes.ItemIDof(mTaskSearchCode2ID)
        If mTaskSearchCode3ID > 0 Then mTaskSearchCode3 = pProject.ActivityCodes.ItemIDof(mTaskSearchCode3ID)
        If mTaskSearchCode4ID > 0 Then mTaskSearchCode4 = pProject.ActivityCodes.ItemIDof(mTaskSearchCode4ID)
        If mTaskSearchCode5ID > 0 Then mTaskSearchCode5 = pProject.ActivityCodes.ItemIDof(mTaskSearchCode5ID)
        If mTaskSearchCode6ID > 0 Then mTaskSearchCode6 = pProject.ActivityCodes.ItemIDof(mTaskSearchCode6ID)

        If mMileStone = True Then mTaskName.NoteType = eNoteType.MileStoneName

    End Sub

    ''' <summary>
    ''' Reconnects a shadow task against the master project. Band and properties IDs missing from
    ''' the given collections are looked up in the master's mShadowProject. Successors and
    ''' predecessors come from the shadow project's tasks but are collected under the master
    ''' project. Stored resource IDs are also turned into assignments before the assignment list is
    ''' reset.
    ''' </summary>
    Public Sub ResetShadowCollectionsAfterLoad(ByVal pMasterProject As cDalreliaProject, ByVal pMasterRows As colChartRows, _
        ByVal pBands As colBands, ByVal pTasks As colTasks, ByVal pcolProperties As colProperties, _
        ByVal pResources As colResources)

        'Setting certain variables to no value that would be true upon load
        mTaskSpanChange = True
        mSelected = False

        ' From here on the task belongs to the master project, not to the shadow project it was
        ' read from.
        mProject = pMasterProject

        If mBandID = 0 Then
            If pBands.Count > 0 Then
                mBand = pBands.Item(1)
            End If
        Else
            mBand = pBands.Item(mBandID)
            If mBand Is Nothing Then
                ' Unlike ResetCollectionsAfterLoad, a missing band is taken from the shadow
                ' project's bands rather than defaulting to the first band.
                mBand = pMasterProject.mShadowProject.Bands.Item(mBandID)
            End If
        End If

        If mPropertiesID = 0 Then
            mProperties = pMasterProject.Properties
        Else
            mProperties = pcolProperties.Item(mPropertiesID)
            If mProperties Is Nothing Then
                mProperties = pMasterProject.mShadowProject.PropertiesCollection.Item(mPropertiesID)
            End If
        End If

        If mChartRowID = 0 Then
            If pMasterProject.ChartRows.Count > 0 Then
                mChartRow = pMasterRows.Item(1)
            End If
        Else
            mChartRow = pMasterRows.Item(mChartRowID)
        End If

        ' Task numbers are resolved in the shadow project's task list, since the linked tasks live
        ' there.
        If Not mSuccessorNumbers Is Nothing Then mSuccessors = pMasterProject.mShadowProject.Tasks.TasksWithID(pMasterProject, mSuccessorNumbers, 0)
        If mSuccessors Is Nothing Then mSuccessors = New colTasks(pMasterProject)
        If Not mSuccessors.Item(mID) Is Nothing Then mSuccessors.Remove(Me)

        mSuccessors.Name = "Task:" & mID.ToString & " Succs:" & mSuccessors.Count.ToString

        If Not mPredecessorNumbers Is Nothing Then mPredecessors = pMasterProject.mShadowProject.Tasks.TasksWithID(pMasterProject, mPredecessorNumbers, 0)
        If mPredecessors Is Nothing Then mPredecessors = New colTasks(pMasterProject)
        If Not mPredecessors.Item(mID) Is Nothing Then mPredecessors.Remove(Me)
        mPredecessors.Name = "Task:" & mID.ToString & " Preds:" & mPredecessors.Count.ToString

        mStartDay = pMasterProject.ProjSpan.Day(mStartDate)
        mFinishDay = pMasterProject.ProjSpan.Day(mFinishDate)

        mDisplayStartDay = mStartDay
        mDisplayFinishDay = mFinishDay

        mDisplayProperties = mProperties
        mPropertiesID = mProperties.ID
        mBandID = mBand.ID
        mChartRowID = mChartRow.ID
        mCriticalEarlyStart = Date.MaxValue
        mCriticalEarlyFinish = Date.MinValue
        mCriticalLateStart = Date.MaxValue
        mCriticalLateFinish = Date.MinValue

        If mTaskRelationships Is Nothing Then
            mTaskRelationships = New colRelationships(pMasterProject)
            mTaskRelationships.Name = "Task:" & mID.ToString & " Links:" & mTaskRelationships.Count.ToString
        End If

        '--------------------------------------
        'Check to see if the resources are on the task
        '--------------------------------------

        If Not mResourceNumbers Is Nothing Then
            ' Builds assignments from mResourceNumbers and adds them to mResourceAssignments
            ' before the reset below runs over that list.
            ResourceArrrayToResourceAssignment()
        End If

        ' Assignment list, name and notes are reconnected against the master project and the given
        ' collections.
        mResourceAssignments.ResetShadowCollectionsAfterLoad(pMasterProject, pBands, pTasks, pResources)

        mTaskName.ResetShadowCollectionsAfterLoad(pMasterProject, pMasterRows, pBands, pTasks, pcolProperties)
        mTaskNotes.ResetShadowCollectionsAfterLoad(pMasterProject, pMasterRows, pBands, pTasks, pcolProperties)

        ' A Zid of 0 is replaced by ProjSpan.ID - 1, so when no GUID is stored the task uses the
        ' project span's own calendar: span ID 3 gives Zid 2 and Calendars(3).
        If mTaskCalendarZid = 0 Then mTaskCalendarZid = CInt(pMasterProject.ProjSpan.ID - 1)

        If mTaskCalendarGUID = Guid.Empty Then
            TaskCalendar = pMasterProject.ProjSpan.Calendars(mTaskCalendarZid + 1)
        Else
            TaskCalendar = pMasterProject.ProjSpan.Calendars.ItemGUIDof(mTaskCalendarGUID)
            If mTaskCalendar Is Nothing Then
                'This forces the task to have the right calendar but will not fix everything
                TaskCalendar = mProperties.ClassCalendar
            End If
        End If

        If mTaskSearchCode1ID > 0 Then mTaskSearchCode1 = pMasterProject.ActivityCodes.ItemIDof(mTaskSearchCode1ID)
        If mTaskSearchCode2ID > 0 Then mTaskSearchCode2 = pMasterProject.ActivityCodes.ItemIDof(mTaskSearchCode2ID)
        If mTaskSearchCode3ID > 0 Then mTaskSearchCode3 = pMasterProject.ActivityCodes.ItemIDof(mTaskSearchCode3ID)
        If mTaskSearchCode4ID > 0 Then mTaskSearchCode4 = pMasterProject.ActivityCodes.ItemIDof(mTaskSearchCode4ID)
        If mTaskSearchCode5ID > 0 Then mTaskSearchCode5 = pMasterProject.ActivityCodes.ItemIDof(mTaskSearchCode5ID)
        If mTaskSearchCode6ID > 0 Then mTaskSearchCode6 = pMasterProject.ActivityCodes.ItemIDof(mTaskSearchCode6ID)


    End Sub

    ''' <summary>
    ''' Re-resolves the six search-code objects from the project's current ActivityCodes, for use
    ''' after codes have been imported; IDs of 0 or less are skipped.
    ''' </summary>
    Public Sub ResetActivityCodesAfterImport()

        Dim codes As colActivityCodes = mProject.ActivityCodes

        If mTaskSearchCode1ID > 0 Then mTaskSearchCode1 = codes.ItemIDof(mTaskSearchCode1ID)
        If mTaskSearchCode2ID > 0 Then mTaskSearchCode2 = codes.ItemIDof(mTaskSearchCode2ID)
        If mTaskSearchCode3ID > 0 Then mTaskSearchCode3 = codes.ItemIDof(mTaskSearchCode3ID)
        If mTaskSearchCode4ID > 0 Then mTaskSearchCode4 = codes.ItemIDof(mTaskSearchCode4ID)
        If mTaskSearchCode5ID > 0 Then mTaskSearchCode5 = codes.ItemIDof(mTaskSearchCode5ID)
        If mTaskSearchCode6ID > 0 Then mTaskSearchCode6 = codes.ItemIDof(mTaskSearchCode6ID)

    End Sub

    ''' <summary>
    ''' Stored ID of the first search code; setting it does not change the resolved object until a
    ''' reset method runs.
    ''' </summary>
    Public Property TaskSearchCode1ID() As Long
        Get
            TaskSearchCode1ID = mTaskSearchCode1ID
        End Get
        Set(ByVal value As Long)
            mTaskSearchCode1ID = value
        End Set
    End Property
End Class
'*****************************************************************************************************
