' Makes new tasks from an existing one and writes a returned task's values back onto this one.
' Clone and Copy follow the same path. When the target project's globalID differs from this task's
' project, they copy the class, calendars, note and milestone settings into the target, or map
' them there, and find or add a chart row with the same row number. When the project is the same,
' they reuse this task's objects and row. Both then build a new cTask with the chosen class and
' copy the fields one by one. CheckIn works the other way: it pulls a task's values into this one,
' finding class, row and band again in the master project, and clears ModifiedByUser, which the
' constructor sets to True.
#Region " Imports "
Imports System.Math
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports System.Xml.XPath
Imports System.Drawing.Drawing2D
#End Region

Partial Public Class cTask

#Region "Task Search Code Properties and Variables"

#Region "Task Search Code 2"
    ''' <summary>
    ''' Plain accessors over backing fields. Clone, Copy and CheckIn carry the mTaskSearchCodeN and
    ''' mTaskSearchCodeNIndex fields, not these ID fields.
    ''' </summary>
    Public Property TaskSearchCode2ID() As Long
        Get
            Return mTaskSearchCode2ID
        End Get
        Set(ByVal Value As Long)
            mTaskSearchCode2ID = Value
        End Set
    End Property
#End Region

#Region "Task Search Code 3"
    Public Property TaskSearchCode3ID() As Long
        Get
            Return mTaskSearchCode3ID
        End Get
        Set(ByVal Value As Long)
            mTaskSearchCode3ID = Value
        End Set
    End Property
#End Region

#Region "Task Search Code 4"
    Public Property TaskSearchCode4ID() As Long
        Get
            Return mTaskSearchCode4ID
        End Get
        Set(ByVal Value As Long)
            mTaskSearchCode4ID = Value
        End Set
    End Property
#End Region

#Region "Task Search Code 5"
    Public Property TaskSearchCode5ID() As Long
        Get
            Return mTaskSearchCode5ID
        End Get
        Set(ByVal Value As Long)
            mTaskSearchCode5ID = Value
        End Set
    End Property
#End Region

#Region "Task Search Code 6"
    Public Property TaskSearchCode6ID() As Long
        Get
            Return mTaskSearchCode6ID
        End Get
        Set(ByVal Value As Long)
            mTaskSearchCode6ID = Value
        End Set
    End Property
#End Region

#End Region

#Region "CloneFromID"
    ''' <summary>
    ''' Clone and Copy set this on the new task to the source's mID, so it names the task a copy was
    ''' made from.
    ''' </summary>
    Public Property ClonedFromID() As Long
        Get
            Return mClonedFromID
        End Get
        Set(ByVal Value As Long)
            mClonedFromID = Value
        End Set
    End Property
#End Region

#Region "Clone Task"
    ''' <summary>
    ''' Returns a new task for pProject, or Nothing if any step throws; the error goes only to debug
    ''' output, so callers must test the result. pID goes to the constructor, pBand overrides the
    ''' band, and pNewRow gives the row number wanted. Unlike Copy, it takes no paste mapping:
    ''' across projects it always copies the class and calendars.
    ''' </summary>
    Public Function Clone(ByVal pProject As cDalreliaProject, Optional ByVal pBand As cBand = Nothing, Optional ByVal pNewRow As cChartRow = Nothing, Optional ByVal pID As Long = 0) As cTask
        Try
            Dim bChangedProjects As Boolean = False
            ' Projects are compared by globalID; a different one means class, calendars and rows
            ' must come from the target.
            If pProject.globalID <> mProject.globalID Then
                bChangedProjects = True
            End If
            Dim mProperties As cProperties
            Dim pNote As cPropertiesTextBox
            Dim taskCalendar As cCalendar
            Dim newTask As cTask
            Dim tskRow As cChartRow
            Dim lID As Long
            Dim pMilePropertiesSet As cPropertiesMileStone
            ' These default to this task's days and are replaced only when the target is another
            ' project.
            Dim lStartDay As cCalendarDay = Me.mStartDay
            Dim lFinishDay As cCalendarDay = Me.mFinishDay

            If bChangedProjects Then
                ' The class is copied into the target's collection, and its name is prefixed with
                ' the source project's ID. For example, source project 3 with class "Default"
                ' gives "Project 3-Default". The task calendar gets the same prefix below.
                mProperties = pProject.PropertiesCollection.CopyClassProperties(pProject, Me.mProperties)
                mProperties.Name = "Project " & mProject.ID.ToString & "-" & mProperties.Name
                pNote = mTaskName.PropertiesNote.Clone()
                taskCalendar = pProject.ProjSpan.Calendars.CopyCalendar(pProject, mTaskCalendar, mProject.ProjSpan)
                taskCalendar.Name = "Project " & mProject.ID.ToString & "-" & taskCalendar.Name
                ' The class calendar is copied on its own and placed on the copied class, without
                ' the name prefix.
                Dim pColendar As cCalendar = pProject.ProjSpan.Calendars.CopyCalendar(pProject, Me.mProperties.ClassCalendar, mProject.ProjSpan)
                mProperties.ClassCalendar = pColendar
                pMilePropertiesSet = mPropertiesMileStone.Clone()

                ' The row number looked up in the target is pNewRow's ID if given, else this
                ' task's own row ID.
                If pNewRow Is Nothing Then
                    lID = Me.mChartRow.ID
                Else
                    lID = pNewRow.ID
                End If
                ' The source's day numbers are offsets in its own project span. The clone takes
                ' the days of the same dates in pProject's span, so its day numbers fit the
                ' target, while this task keeps its own days.
                lStartDay = pProject.ProjSpan.Day(Me.mStartDay.DayDate)
                lFinishDay = pProject.ProjSpan.Day(Me.mFinishDay.DayDate)

                mDisplayStartDay = Me.mStartDay
                mDisplayFinishDay = Me.mFinishDay
                ' Progress is worked out against the target span.
                SetProgressEndDay(pProject, -1)

                ' If the target has no row with that number, rows are added only when the target
                ' has fewer rows than the source. For example, with 10 target rows and 25 source
                ' rows, 15 + 5 = 20 rows are added before the lookup is tried again. If the row is
                ' still missing, or the target already had enough rows, the last row is used.
                tskRow = pProject.ChartRows.ItemWithRowNumberOf(lID)
                If tskRow Is Nothing Then
                    Dim lTaskCount As Long = pProject.ChartRows.Count
                    Dim lProjectTaskCount As Long = mProject.ChartRows.Count
                    If lTaskCount < lProjectTaskCount Then
                        Dim lAddMoreRows As Long = lProjectTaskCount - lTaskCount
                        pProject.ChartRows.AddRows(lAddMoreRows + 5)
                        tskRow = pProject.ChartRows.ItemWithRowNumberOf(lID)
                        If tskRow Is Nothing Then
                            tskRow = pProject.ChartRows.LastRow
                        End If
                    Else
                        tskRow = pProject.ChartRows.LastRow
                    End If
                End If
            Else
                ' Same project: the class and calendar objects are shared with this task, not
                ' copied, and the note and milestone settings are passed on without Clone.
                mProperties = Me.mProperties
                pNote = Me.mTaskName.PropertiesNote

                taskCalendar = Me.mTaskCalendar
                pMilePropertiesSet = mPropertiesMileStone

                ' Same project: no lookup is needed; the row is pNewRow or this task's own row.
                If pNewRow Is Nothing Then
                    tskRow = Me.mChartRow
                Else
                    tskRow = pNewRow
                End If
            End If

            ' The new task is created in the target project with the class chosen above, before
            ' any field is copied.
            newTask = New cTask(pProject, pID, mProperties)
            With newTask
                .mClonedFromID = mID
                .mName = mName
                .mTaskName.Text = mName
                ' The name box is pointed back at the new task, so it belongs to the clone and not
                ' to this task.
                .mTaskName.Task = newTask
                .mTaskName.TextRect = Me.mTaskName.TextRect
                .mTaskName.TextDeltaXLoc = Me.mTaskName.TextDeltaXLoc
                .mTaskName.TextDeltaYLoc = Me.mTaskName.TextDeltaYLoc

                .mTaskName.PropertiesNote = pNote

                ' A clone into another project keeps no band of this project, so putting it in a
                ' band there takes nothing out of this project's band.
                If pBand Is Nothing Then
                    If Not bChangedProjects Then .mBand = Me.mBand
                Else
                    .mBand = pBand
                End If

                .oOutline = Me.oOutline

                .mTaskBar = Me.mTaskBar

                ' Clone copies the selection state, while Copy clears it; both clear the handle
                ' selections below.
                .mSelected = Me.mSelected

                .mStartHandle = Me.mStartHandle
                .mStartHandleSelected = False

                .mEndHandle = Me.mEndHandle
                .mEndHandleSelected = False

                .mTextDeltaXLoc = Me.mTextDeltaXLoc
                .mTextDeltaYLoc = Me.mTextDeltaYLoc
                .mTextDeltaWidth = Me.mTextDeltaWidth
                .mTextDeltaHeight = Me.mTextDeltaHeight

                .mMileStone = Me.mMileStone
                .mSummary = Me.mSummary
                .mHovered = Me.mHovered
                .mHoveredStart = Me.mHoveredStart
                .mHoveredFinish = Me.mHoveredFinish
                ' Across projects these are the target-span days found above; otherwise they are
                ' this task's own days.
                .mStartDay = lStartDay
                .mFinishDay = lFinishDay
                .mDuration = Me.mDuration
                .mDurationDays = Me.mDurationDays
                .mDurationType = Me.mDurationType
                .mScheduledStart = Me.mScheduledStart
                .mScheduledFinish = Me.mScheduledFinish
                .mTotalFloat = Me.mTotalFloat
                .Properties = mProperties
                ' The stored calendar index is one less than the calendar's ID. For example,
                ' calendar ID 4 gives 3. Copy later saves the source's value as
                ' mOriginalTaskCalendarID.
                .mTaskCalendarZid = taskCalendar.ID - 1
                .mTaskCalendarGUID = taskCalendar.gID
                .TaskCalendar = taskCalendar
                .mImportCalendarID = Me.mImportCalendarID
                .mDurationFormat = Me.mDurationFormat
                .mDurationComplete = Me.mDurationComplete
                .mDurationRemaining = Me.mDurationRemaining
                .mActualStart = Me.mActualStart
                .mActualFinish = Me.mActualFinish
                .mConstraintDate = Me.mConstraintDate
                .mConstrained = Me.mConstrained
                .mConstraintType = Me.mConstraintType
                .mPriority = Me.mPriority
                .mPercentComplete = Me.mPercentComplete
                .mPercentWorkComplete = Me.mPercentWorkComplete
                .mTask_Type = Me.mTask_Type
                .mActivityWorkType = Me.mActivityWorkType
                .mActivityWorkAmount = Me.mActivityWorkAmount
                .mActivityWorkUnits = Me.mActivityWorkUnits
                .mCreated = Me.mCreated
                .mModified = Me.mModified
                .mModifiedNote = Me.mModifiedNote
                .mPreleveledStart = Me.mPreleveledStart
                .mPreleveledFinish = Me.mPreleveledFinish
                .mEarlyStart = Me.mEarlyStart
                .mEarlyFinish = Me.mEarlyFinish
                .mLateStart = Me.mLateStart
                .mLateFinish = Me.mLateFinish
                .mReportedStart = Me.mReportedStart
                .mReportedFinish = Me.mReportedFinish
                ' Critical dates are never copied: starts are reset to Date.MaxValue and finishes
                ' to Date.MinValue, the same reset that Copy and CheckIn use.
                .mCriticalEarlyStart = Date.MaxValue
                .mCriticalEarlyFinish = Date.MinValue
                .mCriticalLateStart = Date.MaxValue
                .mCriticalLateFinish = Date.MinValue
                .mDeadline = Me.mDeadline
                .mWork = Me.mWork
                .mActualWork = Me.mActualWork
                .mRemainingWork = Me.mRemainingWork
                .mYLoc = Me.mYLoc
                .mDwgXStart = Me.mDwgXStart
                .mDwgXEnd = Me.mDwgXEnd
                .mDwgYLoc = Me.mDwgYLoc
                .mBandYLoc = Me.mBandYLoc
                ' The row found above, as Copy stores it.
                .mChartRow = tskRow
                ' The task keeps the row's ID alongside the row object.
                .mTaskRow = tskRow.ID
                .mDwgPage = Me.mDwgPage
                .mDwgBand = Me.mDwgBand
                .mDwgPageName = Me.mDwgPageName

                .mConstraintID = Me.mConstraintID
                .mActivityID = Me.mActivityID
                .mActivityCodes = Me.mActivityCodes

                .mTaskSearchCode1 = Me.mTaskSearchCode1
                .mTaskSearchCode1Index = Me.mTaskSearchCode1Index
                .mTaskSearchCode2 = Me.mTaskSearchCode2
                .mTaskSearchCode2Index = Me.mTaskSearchCode2Index
                .mTaskSearchCode3 = Me.mTaskSearchCode3
                .mTaskSearchCode3Index = Me.mTaskSearchCode3Index
                .mTaskSearchCode4 = Me.mTaskSearchCode4
                .mTaskSearchCode4Index = Me.mTaskSearchCode4Index
                .mTaskSearchCode5 = Me.mTaskSearchCode5
                .mTaskSearchCode5Index = Me.mTaskSearchCode5Index
                .mTaskSearchCode6 = Me.mTaskSearchCode6
                .mTaskSearchCode6Index = Me.mTaskSearchCode6Index

                .mP3Data = Me.mP3Data
                .icount = Me.icount
                .mCritical = Me.mCritical
                .mBandTask = Me.mBandTask

                .mPropertiesMileStone = pMilePropertiesSet

                .mTaskTextBoxTransparency = Me.mTaskTextBoxTransparency
                .mTaskTextBoxNoWorkTransparency = Me.mTaskTextBoxNoWorkTransparency
                .TaskSpanChange = True

                .mFrozen = Me.mFrozen
                .mUserRestricted = Me.mUserRestricted
                .mImpactedTask = Me.mImpactedTask

                ' Notes are cloned for the target project only when the source has some.
                ' ChangeTask then ties the cloned notes to the new task.
                If mTaskNotes.Count > 0 Then
                    .mTaskNotes = mTaskNotes.Clone(pProject)
                    .mTaskNotes.ChangeTask(newTask, False)
                End If
                ' Resource assignments are cloned in both the same-project case and the
                ' cross-project case.
                .mResourceAssignments = mResourceAssignments.Clone()

                .mPlannedTaskValue = mPlannedTaskValue
                .mEarnedTaskValue = mEarnedTaskValue
                .mActualTaskCost = mActualTaskCost
                .mAccrualMethod = mAccrualMethod

            End With
            Return newTask
        Catch ex As Exception
            Debug.Print("cTask.Clone Error - " + ex.Message)
            Return Nothing
        End Try
    End Function
#End Region

#Region "Copy Task"
    ''' <summary>
    ''' Builds a task for pPasteToProject, or returns Nothing on any exception. When the target is
    ''' another project, pPasteToCalendars must be given: GetPasteToClass and GetPasteToCalendar are
    ''' called on it with no Nothing check, so leaving it out ends in the Catch. Unlike Clone, it
    ''' keeps the GUID and links and recomputes progress on the new task.
    ''' </summary>
    Public Function Copy(ByVal pPasteToProject As cDalreliaProject, Optional ByVal pBand As cBand = Nothing, Optional ByVal pNewRow As cChartRow = Nothing, Optional ByVal pID As Long = 0, Optional ByVal pPasteToCalendars As frmPasteToDifferentProject = Nothing) As cTask
        Try

            Dim bChangedProjects As Boolean = False
            If pPasteToProject.globalID <> mProject.globalID Then
                bChangedProjects = True
            End If
            Dim mProperties As cProperties
            Dim pNote As cPropertiesTextBox
            Dim taskCalendar As cCalendar
            Dim newTask As cTask
            Dim tskRow As cChartRow
            Dim lID As Long
            Dim pMilePropertiesSet As cPropertiesMileStone

            If bChangedProjects Then
                ' The flag and the source's calendar index are set on this task first and copied
                ' to the new task below, so both source and copy carry them.
                Me.mCopiedToDifferentProject = True
                mOriginalTaskCalendarID = mTaskCalendarZid

                ' The class has three cases. With no mapping, the class is copied and its name
                ' prefixed. With a mapping to a class of another globalID, that target class is
                ' used as it is. With a mapping back to the same class, it is copied as if
                ' unmapped.
                Dim pPasteProperties As cProperties = pPasteToCalendars.GetPasteToClass(Me.mProperties)
                If pPasteProperties Is Nothing Then
                    mProperties = pPasteToProject.PropertiesCollection.CopyClassProperties(pPasteToProject, Me.mProperties)
                    mProperties.Name = "Project " & mProject.ID.ToString & "-" & mProperties.Name
                ElseIf pPasteProperties.globalID <> Me.mProperties.globalID Then
                    mProperties = pPasteProperties
                Else
                    mProperties = pPasteToProject.PropertiesCollection.CopyClassProperties(pPasteToProject, Me.mProperties)
                    mProperties.Name = "Project " & mProject.ID.ToString & "-" & mProperties.Name
                End If


                pNote = mTaskName.PropertiesNote.Clone()
                ' The task calendar follows the same three cases as the class: copy with prefix,
                ' use the mapped calendar, or copy when the mapping returns the same calendar.
                Dim pPasteCalendar As cCalendar = pPasteToCalendars.GetPasteToCalendar(mTaskCalendar)
                If pPasteCalendar Is Nothing Then
                    taskCalendar = pPasteToProject.ProjSpan.Calendars.CopyCalendar(pPasteToProject, mTaskCalendar, mProject.ProjSpan)
                    taskCalendar.Name = "Project " & mProject.ID.ToString & "-" & taskCalendar.Name
                ElseIf pPasteCalendar.globalID <> mTaskCalendar.globalID Then
                    taskCalendar = pPasteCalendar
                Else
                    taskCalendar = pPasteToProject.ProjSpan.Calendars.CopyCalendar(pPasteToProject, mTaskCalendar, mProject.ProjSpan)
                    taskCalendar.Name = "Project " & mProject.ID.ToString & "-" & taskCalendar.Name
                End If

                Dim pColendar As cCalendar
                ' When the class calendar is the task calendar by globalID, the calendar chosen
                ' above serves both, so nothing is copied twice. Otherwise the mapped calendar is
                ' used, or a copy without the prefix.
                If Me.mProperties.ClassCalendar.globalID = mTaskCalendar.globalID Then
                    pColendar = taskCalendar
                Else
                    Dim pClassCalendar As cCalendar = pPasteToCalendars.GetPasteToCalendar(Me.mProperties.ClassCalendar)
                    If Not pClassCalendar Is Nothing Then
                        pColendar = pClassCalendar
                    Else
                        pColendar = pPasteToProject.ProjSpan.Calendars.CopyCalendar(pPasteToProject, Me.mProperties.ClassCalendar, mProject.ProjSpan)
                    End If
                End If
                ' Only a class copied above takes this calendar. An existing class of the target
                ' project taken from the mapping keeps its own calendar.
                If Not mProperties Is pPasteProperties Then mProperties.ClassCalendar = pColendar


                pMilePropertiesSet = mPropertiesMileStone.Clone()

                If pNewRow Is Nothing Then
                    lID = Me.mChartRow.ID
                Else
                    lID = pNewRow.ID
                End If

                ' Same row search as in Clone: look up the row number, add the row shortfall plus
                ' 5 when the target is smaller, and fall back to the last row.
                tskRow = pPasteToProject.ChartRows.ItemWithRowNumberOf(lID)
                If tskRow Is Nothing Then
                    Dim lTaskCount As Long = pPasteToProject.ChartRows.Count
                    Dim lProjectTaskCount As Long = mProject.ChartRows.Count
                    If lTaskCount < lProjectTaskCount Then
                        Dim lAddMoreRows As Long = lProjectTaskCount - lTaskCount
                        pPasteToProject.ChartRows.AddRows(lAddMoreRows + 5)
                        tskRow = pPasteToProject.ChartRows.ItemWithRowNumberOf(lID)
                        If tskRow Is Nothing Then
                            tskRow = pPasteToProject.ChartRows.LastRow
                        End If
                    Else
                        tskRow = pPasteToProject.ChartRows.LastRow
                    End If
                End If
            Else
                ' Same project: the flag is cleared and the class, note, calendar and milestone
                ' settings are shared as they are.
                Me.mCopiedToDifferentProject = False
                mOriginalTaskCalendarID = mTaskCalendarZid

                mProperties = Me.mProperties
                pNote = Me.mTaskName.PropertiesNote

                taskCalendar = Me.mTaskCalendar
                pMilePropertiesSet = mPropertiesMileStone

                If pNewRow Is Nothing Then
                    tskRow = Me.mChartRow
                Else
                    tskRow = pNewRow
                End If
            End If

            newTask = New cTask(pPasteToProject, pID, mProperties)
            With newTask
                .mClonedFromID = mID
                ' The GUID is carried over, so the copy has the same GUID as its source. Clone
                ' does not set it.
                .mGUID = mGUID

                .mCopiedToDifferentProject = mCopiedToDifferentProject
                .mOriginalTaskCalendarID = mOriginalTaskCalendarID

                .mImportCalendarID = mImportCalendarID

                .mMileStone = Me.mMileStone

                .mName = mName
                .mTaskName.NoteType = Me.mTaskName.NoteType
                .mTaskName.Text = Me.mTaskName.Text
                .mTaskName.Task = newTask
                .mTaskName.TextRect = Me.mTaskName.TextRect
                .mTaskName.TextDeltaXLoc = Me.mTaskName.TextDeltaXLoc
                .mTaskName.TextDeltaYLoc = Me.mTaskName.TextDeltaYLoc

                .mTaskName.PropertiesNote = pNote

                .mChartRow = tskRow

                ' Unlike Clone, the source band is kept even across projects. A given band also
                ' supplies the user restriction.
                If pBand Is Nothing Then
                    .mBand = Me.mBand
                    .mUserRestricted = mUserRestricted
                Else
                    .mBand = pBand
                    .mUserRestricted = pBand.UserRestricted
                End If

                ' The relationships object is handed over as it is. mCopiedLinks is built from the
                ' source's relationships for the new task.
                .mTaskRelationships = mTaskRelationships
                .mCopiedLinks = New cCopiedLinksList(Me.mTaskRelationships)
                .oOutline = Me.oOutline

                .mTaskBar = Me.mTaskBar

                ' A copy always starts unselected.
                .mSelected = False

                .mStartHandle = Me.mStartHandle
                .mStartHandleSelected = False

                .mEndHandle = Me.mEndHandle
                .mEndHandleSelected = False

                .mTextDeltaXLoc = Me.mTextDeltaXLoc
                .mTextDeltaYLoc = Me.mTextDeltaYLoc
                .mTextDeltaWidth = Me.mTextDeltaWidth
                .mTextDeltaHeight = Me.mTextDeltaHeight
                .mSummary = Me.mSummary
                .mHovered = Me.mHovered
                .mHoveredStart = Me.mHoveredStart
                .mHoveredFinish = Me.mHoveredFinish
                .mDuration = Me.mDuration
                .mDurationDays = Me.mDurationDays
                .mDurationType = Me.mDurationType
                .mScheduledStart = Me.mScheduledStart
                .mScheduledFinish = Me.mScheduledFinish
                .mTotalFloat = Me.mTotalFloat
                .mDurationFormat = Me.mDurationFormat
                .mDurationComplete = Me.mDurationComplete
                .mDurationRemaining = Me.mDurationRemaining
                .mActualStart = Me.mActualStart
                .mActualFinish = Me.mActualFinish
                .mConstraintDate = Me.mConstraintDate
                .mConstrained = Me.mConstrained
                .mConstraintType = Me.mConstraintType
                ' Unlike Clone, start and finish days are copied as they are, not looked up in the
                ' target span.
                .mStartDay = Me.mStartDay
                .mFinishDay = Me.mFinishDay
                .mPriority = Me.mPriority
                .mPercentComplete = Me.mPercentComplete
                .mPercentWorkComplete = Me.mPercentWorkComplete
                .mTask_Type = Me.mTask_Type
                .mActivityWorkType = Me.mActivityWorkType
                .mActivityWorkAmount = Me.mActivityWorkAmount
                .mActivityWorkUnits = Me.mActivityWorkUnits
                .mCreated = Me.mCreated
                .mModified = Me.mModified
                .mModifiedNote = Me.mModifiedNote
                .mPreleveledStart = Me.mPreleveledStart
                .mPreleveledFinish = Me.mPreleveledFinish
                .mEarlyStart = Me.mEarlyStart
                .mEarlyFinish = Me.mEarlyFinish
                .mLateStart = Me.mLateStart
                .mLateFinish = Me.mLateFinish
                .mReportedStart = Me.mReportedStart
                .mReportedFinish = Me.mReportedFinish
                .mCriticalEarlyStart = Date.MaxValue
                .mCriticalEarlyFinish = Date.MinValue
                .mCriticalLateStart = Date.MaxValue
                .mCriticalLateFinish = Date.MinValue
                .mDeadline = Me.mDeadline
                .mWork = Me.mWork
                .mActualWork = Me.mActualWork
                .mRemainingWork = Me.mRemainingWork
                .mYLoc = Me.mYLoc
                .mDwgXStart = Me.mDwgXStart
                .mDwgXEnd = Me.mDwgXEnd
                .mDwgYLoc = Me.mDwgYLoc
                .mBandYLoc = Me.mBandYLoc
                .mTaskRow = tskRow.ID
                .mDwgPage = Me.mDwgPage
                .mDwgBand = Me.mDwgBand
                .mDwgPageName = Me.mDwgPageName

                .mConstraintID = Me.mConstraintID
                .mActivityID = Me.mActivityID
                .mActivityCodes = Me.mActivityCodes

                .mTaskSearchCode1 = Me.mTaskSearchCode1
                .mTaskSearchCode1Index = Me.mTaskSearchCode1Index
                .mTaskSearchCode2 = Me.mTaskSearchCode2
                .mTaskSearchCode2Index = Me.mTaskSearchCode2Index
                .mTaskSearchCode3 = Me.mTaskSearchCode3
                .mTaskSearchCode3Index = Me.mTaskSearchCode3Index
                .mTaskSearchCode4 = Me.mTaskSearchCode4
                .mTaskSearchCode4Index = Me.mTaskSearchCode4Index
                .mTaskSearchCode5 = Me.mTaskSearchCode5
                .mTaskSearchCode5Index = Me.mTaskSearchCode5Index
                .mTaskSearchCode6 = Me.mTaskSearchCode6
                .mTaskSearchCode6Index = Me.mTaskSearchCode6Index

                .mP3Data = Me.mP3Data
                .icount = Me.icount
                .mCritical = Me.mCritical
                .mBandTask = Me.mBandTask
                .Properties = mProperties
                .mTaskCalendarZid = taskCalendar.ID - 1
                .mTaskCalendarGUID = taskCalendar.gID
                .TaskCalendar = taskCalendar
                .mPropertiesMileStone = pMilePropertiesSet

                .mTaskTextBoxTransparency = Me.mTaskTextBoxTransparency
                .mTaskTextBoxNoWorkTransparency = Me.mTaskTextBoxNoWorkTransparency
                .TaskSpanChange = True
                .mFrozen = Me.mFrozen
                .mImpactedTask = Me.mImpactedTask
                .mResourceAssignments = mResourceAssignments.Clone()
                If mTaskNotes.Count > 0 Then
                    .mTaskNotes = mTaskNotes.Clone(pPasteToProject)
                    .mTaskNotes.ChangeTask(newTask, False)
                End If

                If mDuration = 0 Then
                    Dim lDuration As Double = WorkDurationMinutes
                End If


                .mPlannedTaskValue = mPlannedTaskValue
                .mEarnedTaskValue = mEarnedTaskValue
                .mActualTaskCost = mActualTaskCost
                .mAccrualMethod = mAccrualMethod

                ' Progress is set on the new task last, after its days, calendar and class are in
                ' place, and is measured against the paste project.
                .SetProgressEndDay(pPasteToProject, -1)

            End With
            Return newTask
        Catch ex As Exception
            Debug.Print("cTask.Copy: Task Copy Error - " + ex.Message)
            Return Nothing
        End Try
    End Function
#End Region

#Region "ModifiedByUser"
    Public Property ModifiedByUser() As Boolean
        Get
            Return mModifiedByUser
        End Get
        Set(ByVal Value As Boolean)
            mModifiedByUser = Value
        End Set
    End Property
#End Region

#Region "CheckIn Back to Project"
    ''' <summary>
    ''' Writes pCheckInTask's values onto this task within pMasterProject; a Nothing task leaves
    ''' this one untouched. Class, row and band are found in the master by ID or globalID, not taken
    ''' as objects. Most other fields are copied directly, and ModifiedByUser is cleared at the end.
    ''' </summary>
    Public Sub CheckIn(ByVal pMasterProject As cDalreliaProject, ByVal pCheckInTask As cTask)
        If pCheckInTask Is Nothing Then
            Exit Sub
        End If

        With pCheckInTask

            ' The class is looked up again only when its ID differs. If the class's GUID is not
            ' found in the master, the first property set is used instead.
            If mPropertiesID <> .Properties.ID Then
                mProperties = pMasterProject.PropertiesCollection.ItemGUIDof(.Properties.gID)
                If mProperties Is Nothing Then
                    mProperties = pMasterProject.PropertiesCollection.FirstPropertySet
                End If
            End If

            Me.mMileStone = .mMileStone
            mName = .mName
            mTaskName.NoteType = .mTaskName.NoteType
            mTaskName.Text = .mName
            mTaskName.TextRect = .mTaskName.TextRect
            mTaskName.TextDeltaXLoc = .mTaskName.TextDeltaXLoc
            mTaskName.TextDeltaYLoc = .mTaskName.TextDeltaYLoc
            mTaskName.PropertiesNote.SetPropertiesEqual(.mTaskName.PropertiesNote)
            ' With no row yet, the task moves by row number if the master has that row, else to
            ' the first empty row. With a row whose ID differs, it moves to the master's row
            ' object, or to the first empty row. A matching row ID means no move.
            If Me.mChartRow Is Nothing Then
                Dim pRow As cChartRow = pMasterProject.ChartRows(.mChartRow.ID)
                If Not pRow Is Nothing Then
                    MoveToNewRow(.mChartRow.ID)
                Else
                    MoveToNewRow(pMasterProject.ChartRows.FirstEmptyRow(0))
                End If
            Else
                If mChartRow.ID <> .mChartRow.ID Then
                    Dim pRow As cChartRow = pMasterProject.ChartRows(.mChartRow.ID)
                    If Not pRow Is Nothing Then
                        MoveToNewRow(pRow)
                    Else
                        MoveToNewRow(pMasterProject.ChartRows.FirstEmptyRow(0))
                    End If
                End If
            End If

            ' The band changes only when the checked-in task has one whose globalID differs;
            ' ChangeBand finds it in the master by that globalID.
            If Not .Band Is Nothing Then
                If mBand.globalID <> .Band.globalID Then
                    ChangeBand(pMasterProject, .Band.globalID)
                End If
            End If
            ' Links are kept as the task numbers from the checked-in task's predecessor and
            ' successor lists, not as link objects.
            mPredecessorNumbers = .mPredecessors.TaskNumbers
            mSuccessorNumbers = .mSuccessors.TaskNumbers
            oOutline = .oOutline
            mTaskBar = .mTaskBar
            mSelected = False
            mStartHandle = .mStartHandle
            mStartHandleSelected = False
            mEndHandle = .mEndHandle
            mEndHandleSelected = False
            mTextDeltaXLoc = .mTextDeltaXLoc
            mTextDeltaYLoc = .mTextDeltaYLoc
            mTextDeltaWidth = .mTextDeltaWidth
            mTextDeltaHeight = .mTextDeltaHeight
            mSummary = .mSummary
            mHovered = .mHovered
            mHoveredStart = .mHoveredStart
            mHoveredFinish = .mHoveredFinish
            mStartDay = .mStartDay
            mFinishDay = .mFinishDay
            mDuration = .mDuration
            mDurationDays = .mDurationDays
            mDurationType = .mDurationType
            mScheduledStart = .mScheduledStart
            mScheduledFinish = .mScheduledFinish
            mTotalFloat = .mTotalFloat
            mDurationFormat = .mDurationFormat
            mDurationComplete = .mDurationComplete
            mDurationRemaining = .mDurationRemaining
            mActualStart = .mActualStart
            mActualFinish = .mActualFinish
            mConstraintDate = .mConstraintDate
            mConstrained = .mConstrained
            mConstraintType = .mConstraintType
            mPriority = .mPriority
            mPercentComplete = .mPercentComplete
            mPercentWorkComplete = .mPercentWorkComplete
            mTask_Type = .mTask_Type
            mActivityWorkType = .mActivityWorkType
            mActivityWorkAmount = .mActivityWorkAmount
            mActivityWorkUnits = .mActivityWorkUnits
            mCreated = .mCreated
            mModified = .mModified
            mModifiedNote = .mModifiedNote
            mPreleveledStart = .mPreleveledStart
            mPreleveledFinish = .mPreleveledFinish
            mEarlyStart = .mEarlyStart
            mEarlyFinish = .mEarlyFinish
            mLateStart = .mLateStart
            mLateFinish = .mLateFinish
            mReportedStart = .mReportedStart
            mReportedFinish = .ReportedFinish
            ' Critical dates are reset here as in Clone and Copy rather than taken from the
            ' checked-in task.
            mCriticalEarlyStart = Date.MaxValue
            mCriticalEarlyFinish = Date.MinValue
            mCriticalLateStart = Date.MaxValue
            mCriticalLateFinish = Date.MinValue
            mDeadline = .mDeadline
            mWork = .mWork
            mActualWork = .mActualWork
            mRemainingWork = .mRemainingWork
            mYLoc = .mYLoc
            mDwgXStart = .mDwgXStart
            mDwgXEnd = .mDwgXEnd
            mDwgYLoc = .mDwgYLoc
            mBandYLoc = .mBandYLoc
            mTaskRow = .mTaskRow
            mDwgPage = .mDwgPage
            mDwgBand = .mDwgBand
            mDwgPageName = .mDwgPageName

            mConstraintID = .mConstraintID
            mImportCalendarID = .mImportCalendarID
            mActivityID = .mActivityID
            mActivityCodes = .mActivityCodes

            mTaskSearchCode1 = .mTaskSearchCode1
            mTaskSearchCode1Index = .mTaskSearchCode1Index
            mTaskSearchCode2 = .mTaskSearchCode2
            mTaskSearchCode2Index = .mTaskSearchCode2Index
            mTaskSearchCode3 = .mTaskSearchCode3
            mTaskSearchCode3Index = .mTaskSearchCode3Index
            mTaskSearchCode4 = .mTaskSearchCode4
            mTaskSearchCode4Index = .mTaskSearchCode4Index
            mTaskSearchCode5 = .mTaskSearchCode5
            mTaskSearchCode5Index = .mTaskSearchCode5Index
            mTaskSearchCode6 = .mTaskSearchCode6
            mTaskSearchCode6Index = .mTaskSearchCode6Index

            mP3Data = .mP3Data
            icount = .icount
            mCritical = .mCritical
            mBandTask = .mBandTask
            ' Milestone is read after mMileStone was taken from the checked-in task at the top of
            ' this method. The settings are copied into the existing object with
            ' SetPropertiesEqual, not replaced.
            If Milestone Then
                mPropertiesMileStone.SetPropertiesEqual(.mPropertiesMileStone)
            End If
            mTaskTextBoxTransparency = .mTaskTextBoxTransparency
            mTaskTextBoxNoWorkTransparency = .mTaskTextBoxNoWorkTransparency
            TaskSpanChange = True
            mFrozen = .mFrozen
            mImpactedTask = .mImpactedTask
            mPlannedTaskValue = .mPlannedTaskValue
            mEarnedTaskValue = .mEarnedTaskValue
            mActualTaskCost = .mActualTaskCost
            mAccrualMethod = .mAccrualMethod
            ' Notes are merged through Checkin, with this task given as their owner in the master
            ' project.
            mTaskNotes.Checkin(pMasterProject, .mTaskNotes, Me)
        End With
        ' Cleared last, so a task counts as unmodified only after a full check-in; the constructor
        ' sets it to True.
        mModifiedByUser = False

    End Sub
#End Region

    ''' <summary>
    ''' Each new task gets a fresh GUID, starts marked as modified by the user, and gets its own
    ''' note and resource-assignment collections for the project.
    ''' </summary>
    Public Sub New(ByVal pProject As cDalreliaProject)
        mProject = pProject
        mGUID = Guid.NewGuid()
        mModifiedByUser = True
        mProject = pProject
        mTaskNotes = New colTextBoxes(mProject)
        mResourceAssignments = New colResourceAssignments(mProject, Me)
    End Sub

End Class
