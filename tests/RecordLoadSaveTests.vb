Imports System.Reflection

''' <summary>
''' The records of the project file, one kind at a time: each object is given distinct values in
''' the fields its Save writes, saved to a stream and read back by Load into a new object. Load must
''' read exactly the bytes Save wrote and end with every field as it was saved; IDs of linked
''' objects (band, row, class, calendar, tasks) come back as the IDs the load reset uses.
''' </summary>
Public Class RecordLoadSaveTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this call runs before every Fact.
    ''' Each test therefore starts from the same screen setting, whichever test runs first.
    ''' </summary>
    Public Sub New()
        TestScreen.SetScreenDpiWhenUnset()
    End Sub

#Region " Helpers "
    ''' <summary>
    ''' The walk goes up from the object's own type to each base type. GetField with DeclaredOnly
    ''' looks only at the type being searched, and the private fields of a base class are not
    ''' visible through a derived type. The first match wins, so a field declared again in a derived
    ''' type hides the base field of the same name. A name found nowhere throws, so a misspelt field
    ''' list fails loudly instead of being skipped.
    ''' </summary>
    Private Shared Function FieldInfoOf(pObject As Object, pName As String) As FieldInfo
        Dim lType As Type = pObject.GetType()
        Do While lType IsNot Nothing
            Dim lField As FieldInfo = lType.GetField(pName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If lField IsNot Nothing Then Return lField
            lType = lType.BaseType
        Loop
        Throw New ArgumentException(pObject.GetType().Name & " has no field " & pName)
    End Function

    ''' <summary>
    ''' Reads the current value through the same lookup. This lets the tests check private fields,
    ''' such as the loaded ID fields, that have no public property.
    ''' </summary>
    Private Shared Function FieldOf(pObject As Object, pName As String) As Object
        Return FieldInfoOf(pObject, pName).GetValue(pObject)
    End Function

    ''' <summary>Gives each named field a value of its type that no constructor sets.</summary>
    Private Shared Sub Stamp(pObject As Object, ParamArray pNames() As String)
        ' The index is 1-based and counts position in pNames, so values differ between fields of
        ' the same type within one call. For the third name, an Integer gets 13, a Long 1003, a
        ' Single 3.25, a Double 3.5, a Color green component of 51 (3 × 17), and a Date the base
        ' date plus three days.
        Dim lIndex As Integer = 0
        For Each lName As String In pNames
            lIndex += 1
            Dim lField As FieldInfo = FieldInfoOf(pObject, lName)
            Dim lType As Type = lField.FieldType
            Dim lValue As Object
            If lType Is GetType(Boolean) Then
                ' A Boolean is flipped instead of set, so it differs from whatever the constructor
                ' left in it.
                lValue = Not CBool(lField.GetValue(pObject))
            ElseIf lType Is GetType(Integer) Then
                lValue = 10 + lIndex
            ElseIf lType Is GetType(Long) Then
                lValue = CLng(1000 + lIndex)
            ElseIf lType Is GetType(Single) Then
                lValue = CSng(lIndex + 0.25)
            ElseIf lType Is GetType(Double) Then
                lValue = lIndex + 0.5
            ElseIf lType Is GetType(String) Then
                lValue = lName & "-value"
            ElseIf lType Is GetType(Date) Then
                lValue = #2/3/2026#.AddDays(lIndex)
            ElseIf lType Is GetType(Guid) Then
                ' A new Guid differs from the one the object was made with, so a Load that kept
                ' its own GUID would fail the check.
                lValue = Guid.NewGuid()
            ElseIf lType Is GetType(Color) Then
                ' The Mod keeps the green component within 0 to 255 for any index. For example,
                ' index 16 gives 272 Mod 256 = 16.
                lValue = Color.FromArgb(200, (lIndex * 17) Mod 256, 40, 90)
            ElseIf lType.IsEnum Then
                ' Every enum gets the underlying value 2, whether or not the enum names such a
                ' member.
                lValue = [Enum].ToObject(lType, 2)
            Else
                ' Any other field type stops the test here. Fields of such types, like TimeSpan,
                ' rectangles or arrays, are set by hand in the tests instead.
                Throw New ArgumentException("No stamp value for " & lName)
            End If
            ' SetValue writes straight to the field and bypasses any property setter.
            lField.SetValue(pObject, lValue)
        Next
    End Sub

    Private Shared Function SameValue(pSaved As Object, pLoaded As Object) As Boolean
        ' Or evaluates both sides, which is harmless here. When both are Nothing, the final Is
        ' check returns True.
        If pSaved Is Nothing Or pLoaded Is Nothing Then
            ' An empty list is saved as a zero count and read back as Nothing.
            Dim lOther As Object = If(pSaved, pLoaded)
            If TypeOf lOther Is IEnumerable AndAlso Not TypeOf lOther Is String Then
                Return Not CType(lOther, IEnumerable).GetEnumerator().MoveNext()
            End If
            ' One side is Nothing and the other is not an empty list, so this is True only when
            ' both are Nothing.
            Return pSaved Is pLoaded
        End If
        ' Colors are compared by their ARGB value alone. Color.Equals also compares names, so a
        ' named color saved and read back as plain ARGB would otherwise fail.
        If TypeOf pSaved Is Color Then Return CType(pSaved, Color).ToArgb() = CType(pLoaded, Color).ToArgb()
        If TypeOf pSaved Is Font Then
            ' A font is judged only by its family name and its size in points. Two separate Font
            ' objects are never the same reference, so Equals is not used.
            Return CType(pSaved, Font).Name = CType(pLoaded, Font).Name And CType(pSaved, Font).SizeInPoints = CType(pLoaded, Font).SizeInPoints
        End If
        If TypeOf pSaved Is IEnumerable AndAlso Not TypeOf pSaved Is String Then
            ' Lists and arrays must hold equal items in the same order. Items are compared with
            ' their own Equals, not through SameValue.
            Return CType(pSaved, IEnumerable).Cast(Of Object).SequenceEqual(CType(pLoaded, IEnumerable).Cast(Of Object))
        End If
        Return pSaved.Equals(pLoaded)
    End Function

    ''' <summary>
    ''' Each failure message names the type, the field and both values, so a failing round trip
    ''' points straight at the field Load reads wrongly.
    ''' </summary>
    Private Shared Sub AssertFieldsKept(pSaved As Object, pLoaded As Object, ParamArray pNames() As String)
        For Each lName As String In pNames
            Dim lSaved As Object = FieldOf(pSaved, lName)
            Dim lLoaded As Object = FieldOf(pLoaded, lName)
            Assert.True(SameValue(lSaved, lLoaded), pSaved.GetType().Name & "." & lName & ": saved " & Convert.ToString(lSaved) & ", loaded " & Convert.ToString(lLoaded))
        Next
    End Sub

    ''' <summary>
    ''' Save must report success, or the test fails before any bytes are checked.
    ''' </summary>
    Private Shared Function SaveToBytes(pSave As Func(Of BinaryWriter, Boolean)) As Byte()
        Using lStream As New MemoryStream
            Dim lWriter As New BinaryWriter(lStream)
            Assert.True(pSave(lWriter))
            ' Flush makes sure every byte the writer holds reaches the stream before ToArray
            ' copies it.
            lWriter.Flush()
            Return lStream.ToArray()
        End Using
    End Function

    ''' <summary>Load must succeed and read every byte of the record, no more and no less.</summary>
    Private Shared Sub LoadAllOf(pBytes As Byte(), pLoad As Func(Of BinaryReader, Boolean))
        Using lStream As New MemoryStream(pBytes)
            Dim lReader As New BinaryReader(lStream)
            ' A Load that returned True but left bytes unread, or read past the record, would fail
            ' the Position check that follows.
            Assert.True(pLoad(lReader))
            Assert.Equal(lStream.Length, lStream.Position)
        End Using
    End Sub

    Private Shared Function NewProject() As cDalreliaProject
        ' Every test builds on a project with a fixed start and finish. Day lookups through
        ' ProjSpan then work for the dates the tests use.
        Dim lProject As New cDalreliaProject(#1/5/2026#, #6/30/2026#)
        lProject.Name = "Clinic Extension"
        Return lProject
    End Function

    ''' <summary>
    ''' pRow is the index into the project's chart rows. The band's start comes from the project
    ''' span's day for pStart.
    ''' </summary>
    Private Shared Function AddBand(pProject As cDalreliaProject, pName As String, pRow As Long, pStart As Date) As cBand
        Dim lRow As cChartRow = pProject.ChartRows(pRow)
        Dim lBand As New cBand(pName, pProject, pProject.Properties, pProject.ProjSpan.Day(pStart))
        lBand.ChartRow = lRow
        ' The ID is cleared before the band joins the project's band list and its row's band list.
        lBand.ID = 0
        pProject.Bands.Add(lBand)
        lRow.Bands.Add(lBand)
        ' Levels are reset only once the band sits in both its row and the project.
        lBand.ResetLevels()
        Return lBand
    End Function

    Private Shared Function AddTask(pProject As cDalreliaProject, pBand As cBand, pName As String, pStart As Date, pFinish As Date) As cTask
        ' The task starts with ID 0 and takes its start and finish days from the project span. The
        ' class properties passed in are the project's.
        Dim lTask As New cTask(pProject, 0, pName, pProject.ProjSpan.Day(pStart), pProject.ProjSpan.Day(pFinish), pProject.Properties)
        lTask.Band = pBand
        lTask.ChartRow = pBand.ChartRow
        ' The task is added to the project list, the row list and the band, in that order.
        pProject.Tasks.Add(lTask, False)
        pBand.ChartRow.Tasks.Add(lTask, False)
        pBand.TaskAdd(lTask, True)
        Return lTask
    End Function
#End Region

    <Fact>
    Public Sub ActivityBandAndLinkRecordsLoadWhatTheirSaveWrote()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Design", 1, #1/12/2026#)
        Dim lSurvey As cTask = AddTask(lProject, lBand, "Survey", #1/12/2026#, #1/23/2026#)
        Dim lDrawings As cTask = AddTask(lProject, lBand, "Drawings", #1/26/2026#, #2/6/2026#)
        ' The link from Survey to Drawings with lag 480 is what later puts the Drawings ID into
        ' the successor numbers of Survey.
        Dim lLink As cRelationship = lProject.Relationships.CreateRelationshipBetweenTasks(lSurvey, lDrawings, eRelationType.StartToStart, 480)
        ' The note is created on Survey and is later saved inside the task record.
        Dim lNote As New cTextBox(lProject, lSurvey)
        lNote.Text = "Check the boundary survey"

        '--- activity
        ' IDs stay as made, because the link and the band refer to them.
        Dim lTaskFields As String() = {"mActivityID", "mClonedFromID", "mGUID", "mName", "mTextDeltaXLoc", "mTextDeltaYLoc", _
            "mTextDeltaWidth", "mTextDeltaHeight", "mMileStone", "mSummary", "mScheduledStart", "mScheduledFinish", "mDurationDays", _
            "mDuration", "mDurationType", "mDurationFormat", "mDurationComplete", "mDurationRemaining", "mSavedDuration", "mActualStart", _
            "mActualFinish", "mConstraintDate", "mConstrained", "mConstraintType", "mConstraintID", "mPriority", "mPercentComplete", _
            "mPercentWorkComplete", "mTask_Type", "mActivityWorkType", "mActivityWorkAmount", "mActivityWorkUnits", "mCreated", "mModified", _
            "mModifiedNote", "mEarlyStart", "mEarlyFinish", "mLateStart", "mLateFinish", "mCriticalEarlyStart", "mCriticalEarlyFinish", _
            "mCriticalLateStart", "mCriticalLateFinish", "mTotalSlack", "mTotalFloat", "mDeadline", "mWork", "mActualWork", "mRemainingWork", _
            "mCritical", "mBandTask", "mFrozen", "mTaskTextBoxTransparency", "mTaskTextBoxNoWorkTransparency", "mTaskRow", "mOutlineString", _
            "mReportedStart", "mReportedFinish", "mPlannedTaskValue", "mEarnedTaskValue", "mActualTaskCost", "mActualTaskResourceCost", _
            "mAccountNumber", "mAccrualMethod", "mTrendData", "mTaskSearchCode1Index", "mTaskSearchCode2Index", "mTaskSearchCode3Index", _
            "mTaskSearchCode4Index", "mTaskSearchCode5Index", "mTaskSearchCode6Index", "mImportCalendarID"}
        Stamp(lSurvey, lTaskFields)
        ' The trend lists get one entry each. The check on these lists then compares real items,
        ' not an empty list against Nothing.
        lSurvey.TrendDataDates.Add(#3/2/2026#)
        lSurvey.TrendCompleteDates.Add(#3/20/2026#)
        Dim lCode As New cActivitySearchCode(lProject, "Area", "North", "Area code")
        ' The value returned by Add is used from here on. The test later expects that object's ID
        ' in the loaded second search code.
        lCode = lProject.ActivityCodes.Add(lCode, True)
        lSurvey.TaskSearchCode2 = lCode

        ' The Save method is turned into a Func(Of BinaryWriter, Boolean). Its record is written
        ' into its own byte array.
        Dim lTaskBytes As Byte() = SaveToBytes(AddressOf lSurvey.Save)
        ' The task is made with only the project, so every checked field must be set by Load.
        Dim lLoadedTask As New cTask(lProject)
        LoadAllOf(lTaskBytes, Function(r) lLoadedTask.Load(lProject, r))

        AssertFieldsKept(lSurvey, lLoadedTask, lTaskFields)
        ' mID was not stamped, so it is checked separately. It keeps the ID the task got when it
        ' was made.
        AssertFieldsKept(lSurvey, lLoadedTask, "mID")
        AssertFieldsKept(lSurvey, lLoadedTask, "mTrendDataDates", "mTrendCompleteDates", "mSuccessorNumbers")
        ' Start and finish are written as the dates of their day objects. The loaded task holds
        ' the plain dates until its links are reset.
        Assert.Equal(lSurvey.StartDay.DayDate, FieldOf(lLoadedTask, "mStartDate"))
        Assert.Equal(lSurvey.FinishDay.DayDate, FieldOf(lLoadedTask, "mFinishDate"))
        ' Links to other objects come back as IDs and GUIDs in their own fields, not as objects:
        ' band, row, class properties, calendar and search codes.
        Assert.Equal(lBand.ID, FieldOf(lLoadedTask, "mBandID"))
        Assert.Equal(lSurvey.ChartRow.ID, FieldOf(lLoadedTask, "mChartRowID"))
        Assert.Equal(lSurvey.Properties.ID, FieldOf(lLoadedTask, "mPropertiesID"))
        Assert.Equal(lSurvey.TaskCalendar.gID, FieldOf(lLoadedTask, "mTaskCalendarGUID"))
        ' The first search code was never set, so its ID is written and read as 0.
        Assert.Equal(0L, FieldOf(lLoadedTask, "mTaskSearchCode1ID"))
        Assert.Equal(lCode.ID, FieldOf(lLoadedTask, "mTaskSearchCode2ID"))
        Assert.Equal(New Long() {lDrawings.ID}, FieldOf(lLoadedTask, "mSuccessorNumbers"))
        Assert.Equal(lSurvey.TaskName.Text, lLoadedTask.TaskName.Text)
        ' The note made at the start of the test travels inside the task record and comes back as
        ' a single note with its text.
        Assert.Equal(1, lLoadedTask.TaskNotes.Count)
        Assert.Equal("Check the boundary survey", lLoadedTask.TaskNotes.TextBoxList(0).Text)

        '--- band
        Dim lBandFields As String() = {"mClonedFromID", "mName", "mGUID", "mLevel", "mDalreliaGroupToLevel", "mBandOutlineNumber", _
            "mBandRowYOffset", "mLinkLinesDisplayed", "mMaxOutlineLevel", "mPageOffset", "mBandYLocTop", "mIsVisible", _
            "mBandNodeKeepExpandedOnHeightChange", "mPrintBandRowNumber", "mPrintPageNumberStart", "mPrintPageNumberFinish", _
            "mProjectAllRowNumberStart", "mProjectAllRowNumberFinish", "mPrintProjectRowNumberStart", "mPrintProjectRowNumberFinish", _
            "mIsExpandedForPrint", "mIsExpanded", "mSelected", "mFrozen", "mBandLineColor", "mUseCustomColors", "mBandSummaryCustomColor", _
            "mBandSummaryCustomTransparency", "mBandSummaryEndCustomColor", "mBandSummaryEndCustomTransparency", _
            "mBandSummaryBarEndHeightCustomInches", "mSpanStart", "mSpanEnd", "mSpanChangeFreeze", "mMspUniqueID", "mCheckedOut", _
            "mBandWorkType", "mBandWorkAmount", "mBandWorkUnits", "mPlannedBandValue", "mEarnedBandValue", "mActualBandCost", _
            "mActualBandResourceCost", "mAccountNumber", "mAccrualMethod", "mAccountingMethod", "mWbsId", "mWbsName", "mWbsParentWbsId", _
            "mWbsObsId", "mWbsGUID", "mWbsSequenceNumber", "mTrendData"}
        Stamp(lBand, lBandFields)
        ' A band user refers to a project user. Only that project user's GUID and the band role
        ' are expected back.
        Dim lBandUser As New cUserForProject(eUserRoles.EditAll)
        lBand.UsersOfBand.Add(New cUserOfBand(lBandUser, eUserRoles.ViewOnly))

        Dim lBandBytes As Byte() = SaveToBytes(AddressOf lBand.Save)
        Dim lLoadedBand As New cBand(lProject)
        LoadAllOf(lBandBytes, Function(r) lLoadedBand.Load(lProject, r))

        AssertFieldsKept(lBand, lLoadedBand, lBandFields)
        AssertFieldsKept(lBand, lLoadedBand, "mID")
        Assert.Equal(lBand.ChartRow.ID, FieldOf(lLoadedBand, "mChartRowID"))
        Assert.Equal(lBand.Properties.ID, FieldOf(lLoadedBand, "mPropertiesID"))
        ' AddBand gives the band no parent, so the parent ID is written as 0.
        Assert.Equal(0L, FieldOf(lLoadedBand, "mParentBandID"))
        ' Both sides are sorted before comparing, so the test does not depend on the order Save
        ' writes the task numbers in.
        Assert.Equal(lBand.Tasks.TaskNumbers.OrderBy(Function(n) n), CType(FieldOf(lLoadedBand, "mTaskNumbers"), Long()).OrderBy(Function(n) n))
        Assert.Equal(lBand.BandName.Text, lLoadedBand.BandName.Text)
        Assert.Equal(1, lLoadedBand.UsersOfBand.Count)
        Assert.Equal(lBandUser.gID, lLoadedBand.UsersOfBand(0).ProjectUserGUID)
        Assert.Equal(eUserRoles.ViewOnly, lLoadedBand.UsersOfBand(0).BandEditRole)

        '--- link
        Dim lLinkFields As String() = {"mRelationshipLag", "mUserXOffsetInches", "mUserXOffsetPixels", "mUserStartXOffsetInches", _
            "mUserStartXOffsetPixels", "mUserEndXOffsetInches", "mUserEndXOffsetPixels", "mUserMidPtYOffsetInches", "mUserMidPtYOffsetPixels", _
            "mUserOffsets", "mLinkColor", "mChartLinkFreeSlackThreshold", "mLinkMidPtYInches", "mLinkMidPtYPixels", "mGUID"}
        ' Stamp skips the link's ID, its end tasks and its type, so they keep the values from
        ' CreateRelationshipBetweenTasks. The second check confirms they come back as made.
        Stamp(lLink, lLinkFields)
        Dim lLinkBytes As Byte() = SaveToBytes(AddressOf lLink.Save)
        Dim lLoadedLink As New cRelationship
        LoadAllOf(lLinkBytes, Function(r) lLoadedLink.Load(lProject, r))

        AssertFieldsKept(lLink, lLoadedLink, lLinkFields)
        AssertFieldsKept(lLink, lLoadedLink, "mID", "mPredecessorID", "mSuccessorID", "mRelationshipType", "mPredecessorGUID", "mSuccessorGUID")
        ' The loaded link names the same predecessor and successor tasks as the one made from
        ' Survey and Drawings.
        Assert.Equal(lSurvey.ID, lLoadedLink.PredecessorID)
        Assert.Equal(lDrawings.ID, lLoadedLink.SuccessorID)
    End Sub

    <Fact>
    Public Sub NoteAndUserRecordsLoadWhatTheirSaveWrote()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Design", 1, #1/12/2026#)
        Dim lSurvey As cTask = AddTask(lProject, lBand, "Survey", #1/12/2026#, #1/23/2026#)

        '--- a task note with an owner: the owner's user record is written inside the note
        Dim lNote As New cTextBox(lProject, lSurvey)
        lNote.Text = "Check the boundary survey"
        Dim lOwner As New cUserForProject(eUserRoles.EditAssigned)
        lOwner.Name = "Ana"
        lOwner.Password = "secret"
        lOwner.UsesPassword = True
        ' With an owner set, the note record carries the whole user record, including name,
        ' password flag and role.
        lNote.Owner = lOwner
        Dim lNoteFields As String() = {"mID", "mGUID", "mChartNote", "mChartNoteRTF", "mBandNote", "mBandNameNote", "mTaskNameNote", _
            "mMarkerLineNote", "mClassLegend", "mMileStoneName", "mResourceName", "mResourceLegend", "mLegendWidthInches", _
            "mLegendHeightInches", "mLegendItems", "mFirstLegendDraw", "mXChartOffsetInitial", "mYChartOffsetInitial", _
            "mDayWidthPixelsInitial", "mRowHeightPixelsInitial", "mTextBoxWidthInches", "mTextBoxHeightInches", "mTextDeltaXLoc", _
            "mTextDeltaYLoc", "mHide"}
        Stamp(lNote, lNoteFields)
        ' Stamp has no value for arrays or rectangles, so these fields are set by hand with
        ' fractional and integer values.
        FieldInfoOf(lNote, "mLegendColors").SetValue(lNote, New Color() {Color.FromArgb(255, 10, 20, 30), Color.FromArgb(128, 40, 50, 60)})
        FieldInfoOf(lNote, "mTextRect").SetValue(lNote, New RectangleF(12.5F, 40, 150, 30.25F))
        FieldInfoOf(lNote, "mHiddenRect").SetValue(lNote, New Rectangle(3, 4, 5, 6))

        Dim lNoteBytes As Byte() = SaveToBytes(AddressOf lNote.Save)
        Dim lLoadedNote As New cTextBox(lProject)
        LoadAllOf(lNoteBytes, Function(r) lLoadedNote.Load(lProject, r))

        ' mID is in the stamped list here, unlike the task test, so the note's ID must come back
        ' as stamped.
        AssertFieldsKept(lNote, lLoadedNote, lNoteFields)
        AssertFieldsKept(lNote, lLoadedNote, "mNoteType", "mTaskNote", "mText", "mLegendColors", "mTextRect", "mHiddenRect")
        ' The task note is tied to its task by the task's ID. The start date and row are those of
        ' Survey.
        Assert.Equal(lSurvey.ID, FieldOf(lLoadedNote, "mTaskID"))
        Assert.Equal(lSurvey.StartDay.DayDate, FieldOf(lLoadedNote, "mStartDate"))
        Assert.Equal(lSurvey.ChartRow.ID, FieldOf(lLoadedNote, "mStartRowID"))
        Assert.Equal(lOwner.gID, lLoadedNote.Owner.gID)
        Assert.Equal("Ana", lLoadedNote.Owner.Name)
        Assert.Equal("secret", lLoadedNote.Owner.Password)
        Assert.True(lLoadedNote.Owner.UsesPassword)
        Assert.Equal(eUserRoles.EditAssigned, lLoadedNote.Owner.DefaultUserRole)

        '--- the same note without an owner writes a single zero byte in its place
        lNote.Owner = Nothing
        ' The same note is saved again with no owner, and the whole record must still be read to
        ' its end.
        Dim lNoOwnerBytes As Byte() = SaveToBytes(AddressOf lNote.Save)
        Dim lNoOwnerNote As New cTextBox(lProject)
        LoadAllOf(lNoOwnerBytes, Function(r) lNoOwnerNote.Load(lProject, r))
        Assert.Null(lNoOwnerNote.Owner)
        Assert.Equal(lNote.Text, lNoOwnerNote.Text)

        '--- note properties
        Dim lStyle As cPropertiesTextBox = lProject.Properties.NotesDefaultTask
        Dim lStyleFields As String() = {"mGUID", "mClassName", "mAutoSize", "mAutoScale", "mFixed", "mAllCaps", "mForeColor", "mBackColor", _
            "mBackColorTransparency", "mHiddenColor", "mDisplayBorderLine", "mNameOffsetXInches", "mNameOffsetYInches", _
            "mTextMinWidthInches"}
        Stamp(lStyle, lStyleFields)
        Dim lStyleBytes As Byte() = SaveToBytes(AddressOf lStyle.Save)
        ' A style built with no arguments has to get every checked field from Load.
        Dim lLoadedStyle As New cPropertiesTextBox()
        LoadAllOf(lStyleBytes, Function(r) lLoadedStyle.Load(lProject, r))
        AssertFieldsKept(lStyle, lLoadedStyle, lStyleFields)
        ' The fonts are compared by family name and size only, through SameValue.
        AssertFieldsKept(lStyle, lLoadedStyle, "mNoteType", "mTextFont", "mHiddenFont")
        ' The box colour and the brushes are rebuilt from the back colour and its transparency.
        Assert.Equal(Color.FromArgb(255 - lStyle.BackColorTransparency, lStyle.BackColor).ToArgb(), lLoadedStyle.TextBoxBrush.Color.ToArgb())

        '--- user of a band
        Dim lUser As New cUserOfBand(lOwner, eUserRoles.EditAll)
        lUser.HasBandCheckedOut = True
        Dim lUserBytes As Byte() = SaveToBytes(AddressOf lUser.Save)
        ' HasBandCheckedOut was set to True before the save. It must come back True on a user
        ' built with no arguments.
        Dim lLoadedUser As New cUserOfBand
        LoadAllOf(lUserBytes, Function(r) lLoadedUser.Load(lProject, r))
        Assert.Equal(lOwner.gID, lLoadedUser.ProjectUserGUID)
        Assert.Equal(eUserRoles.EditAll, lLoadedUser.BandEditRole)
        Assert.True(lLoadedUser.HasBandCheckedOut)
    End Sub

    ''' <summary>
    ''' A band user whose project user is no longer among the project's users writes no record, and
    ''' the count written before the records leaves it out too.
    ''' </summary>
    <Fact>
    Public Sub BandUsersRecordLeavesOutAUserNoLongerInTheProject()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lAna As New cUserForProject(eUserRoles.EditAll)
        lAna.Name = "Ana"
        Dim lBen As New cUserForProject(eUserRoles.ViewOnly)
        lBen.Name = "Ben"
        Dim lBandUsers As New colUsersOfBand
        lBandUsers.Add(New cUserOfBand(lAna, eUserRoles.EditAll))
        lBandUsers.Add(New cUserOfBand(lBen, eUserRoles.ViewOnly))
        Dim lLoadedUsers As New colUsersOfBand
        ' A first round trip gives users that hold only their project users' GUIDs, like users
        ' read from a file.
        LoadAllOf(SaveToBytes(AddressOf lBandUsers.Save), Function(r) lLoadedUsers.Load(lProject, r))

        ' Ben has left the project's users.
        Dim lProjectUsers As New colUsersForProject
        lProjectUsers.Add(lAna)
        ' The reset matches each loaded band user against the given project users. Only the first
        ' user's project user is offered.
        lLoadedUsers.ResetCollectionsAfterLoad(lProjectUsers)

        Dim lReloadedUsers As New colUsersOfBand
        LoadAllOf(SaveToBytes(AddressOf lLoadedUsers.Save), Function(r) lReloadedUsers.Load(lProject, r))
        ' After the reset the second save writes one record, and the count before it says one, so
        ' LoadAllOf still finds no stray bytes.
        Assert.Equal(1, lReloadedUsers.Count)
        Assert.Equal(lAna.gID, lReloadedUsers.UserList(0).ProjectUserGUID)
    End Sub

    <Fact>
    Public Sub ClassPropertiesRecordLoadsWhatItsSaveWrote()
        Dim lProject As cDalreliaProject = NewProject()
        ' The project's own class properties are stamped in place. The loaded copy is a separate
        ' object that is not attached to the project.
        Dim lClass As cProperties = lProject.Properties
        Dim lFields As String() = {"mName", "mID", "mClonedFromID", "mGUID", "mClonedFromGuid", "mDisplayActivities", "mLastDisplayedPropertyPage", _
            "mProjectName", "mDalreliaTasks", "mImportFileType", "mProjectFileType", "mForceNewRowOnConnectedTaskNoRelation", "mWorkHoursPerDay", _
            "mWorkHoursPerWeek", "mTaskBarStyle", "mTaskLineWidthInches", "mTaskLineEndRadiusInches", "mTaskLineEndRadiusPixels", _
            "mDisplayTaskProgressAsHatchStyle", "mTaskProgressOffsetInches", "mTaskProgressOffsetPixels", "mTaskLineHeightPixels", _
            "mTaskLineHeightInches", "mTaskRectangleHeightInches", "mSummaryLineEndRadiusInches", "mSummaryLineEndRadiusPixels", _
            "mTaskBarOffset", "mTaskBarOffset2X", "mTaskBarOffsetHalf", "mTaskSelectionHeightInches", "mTaskSelectionHeightHalfInches", _
            "mTaskSelectionHeightPixels", "mTaskSelectionHeightHalfPixels", "mBandSummaryBarEndHeightInches", "mChartShowNotes", _
            "mPrintNotes", "mUnitsRelationshipTime", "mUnitsDurationTime", "mTaskFillEndHandle"}
        Stamp(lClass, lFields)
        ' Custom colors are stored as ARGB integers. SameValue compares them item by item in
        ' order.
        FieldInfoOf(lClass, "mCustomColors").SetValue(lClass, New Integer() {Color.Teal.ToArgb(), Color.Coral.ToArgb()})

        Dim lBytes As Byte() = SaveToBytes(AddressOf lClass.Save)
        Dim lLoaded As New cProperties()
        LoadAllOf(lBytes, Function(r) lLoaded.Load(lProject, r))

        AssertFieldsKept(lClass, lLoaded, lFields)
        AssertFieldsKept(lClass, lLoaded, "mCustomColors")
        ' The class calendar comes back only as a GUID. The three default note and milestone
        ' styles are written inside the class record and come back as objects with the same GUIDs.
        Assert.Equal(lClass.ClassCalendar.gID, FieldOf(lLoaded, "mClassCalendarGUID"))
        Assert.Equal(lClass.NotesDefaultTask.gID, lLoaded.NotesDefaultTask.gID)
        Assert.Equal(lClass.NotesDefaultResource.gID, lLoaded.NotesDefaultResource.gID)
        Assert.Equal(lClass.MileStoneNameDefault.gID, lLoaded.MileStoneNameDefault.gID)
    End Sub

    <Fact>
    Public Sub CalendarResourceAndCategoryRecordsLoadWhatTheirSaveWrote()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lBand As cBand = AddBand(lProject, "Build", 3, #2/9/2026#)
        Dim lFoundations As cTask = AddTask(lProject, lBand, "Foundations", #2/9/2026#, #3/6/2026#)

        '--- calendar with a holiday
        Dim lCalendar As New cCalendar(5, "Site Calendar", New colHolidays, New colNoWorkDays)
        lCalendar.Holidays.Add(New cHoliday(#5/25/2026#))
        Dim lCalendarFields As String() = {"mReferenceID", "mTimeWorking", "mTotalWorkHours", "mTotalWorkDays", "mIsDefaultCalendar", _
            "mCalendarSequential", "mCalendarSeqDay", "mCalendarSeqWeek", "mCalendarSeqMonth", "mCalendarSeqQtr", "mCalendarSeqYear", _
            "mCalendarSeqFirstDayOfWeek"}
        ' Stamp has no TimeSpan case, so the work time is set by hand. It is then left out of the
        ' stamped names but kept in the checked list.
        FieldInfoOf(lCalendar, "mTimeWorking").SetValue(lCalendar, New TimeSpan(7, 30, 0))
        Stamp(lCalendar, lCalendarFields.Where(Function(n) n <> "mTimeWorking").ToArray())
        Dim lCalendarBytes As Byte() = SaveToBytes(AddressOf lCalendar.Save)
        Dim lLoadedCalendar As New cCalendar()
        LoadAllOf(lCalendarBytes, Function(r) lLoadedCalendar.Load(lProject, r))
        AssertFieldsKept(lCalendar, lLoadedCalendar, lCalendarFields)
        AssertFieldsKept(lCalendar, lLoadedCalendar, "mName", "mID", "mGUID")
        ' The holiday is looked up by its date in the loaded calendar. Nothing would mean it was
        ' not read back.
        Assert.NotNull(lLoadedCalendar.Holidays(#5/25/2026#))
        Assert.Equal(lCalendar.NoWorkDays.Count, lLoadedCalendar.NoWorkDays.Count)

        '--- resource with an assignment to an activity
        Dim lCrew As New cResource(lProject)
        lCrew.Name = "Site Crew"
        ' The resource is added to the project before it gets an assignment.
        lProject.Resources.Add(lCrew)
        Dim lResourceFields As String() = {"mCategoryID", "mGUID", "mResourceType", "mCalendarID", "mReferenceCalendarID", "mInitials", _
            "mEmail", "mResourceMessaging", "mQuantityUnits", "mAccountNumber", "mAvailableOn", "mAvailableUntil", "mPercentEffort", _
            "mCostRate", "mCostInterval", "mFixedAmountPerDay", "mFixedAmountPerDayUnits", "mDailyTotalWarningThreshold", "mFillColor", _
            "mViewResource"}
        Stamp(lCrew, lResourceFields)
        ' The assignment ties the crew to Foundations with a fixed work amount of 12.5 in hours.
        Dim lAssignment As New cResourceAssignment(lCrew, lFoundations, eWorkType.WorkAmountFixed, 12.5F, eFixedWorkAmountUnits.WorkAmountHours, 2)
        lCrew.ResourceAssignmentAdd(lAssignment)
        Dim lResourceBytes As Byte() = SaveToBytes(AddressOf lCrew.Save)
        Dim lLoadedCrew As New cResource(lProject)
        LoadAllOf(lResourceBytes, Function(r) lLoadedCrew.Load(lProject, r))
        AssertFieldsKept(lCrew, lLoadedCrew, lResourceFields)
        AssertFieldsKept(lCrew, lLoadedCrew, "mID", "mName")
        ' The assignment travels inside the resource record, and exactly one comes back.
        Assert.Equal(1, lLoadedCrew.ResourceAssignments.Count)

        '--- the assignment itself
        Dim lAssignmentFields As String() = {"mID", "mGUID", "mAssignedQuantity", "mPlannedValue", "mActualCost", "mWorkType", _
            "mWorkAmount", "mWorkAmountUnits", "mAccountNumber"}
        ' Work type and work units are left out of Stamp, so they keep the values given to the
        ' constructor. They are still checked after the load.
        Stamp(lAssignment, lAssignmentFields.Where(Function(n) n <> "mWorkType" And n <> "mWorkAmountUnits").ToArray())
        Dim lAssignmentBytes As Byte() = SaveToBytes(AddressOf lAssignment.Save)
        Dim lLoadedAssignment As New cResourceAssignment()
        LoadAllOf(lAssignmentBytes, Function(r) lLoadedAssignment.Load(lProject, r))
        AssertFieldsKept(lAssignment, lLoadedAssignment, lAssignmentFields)
        AssertFieldsKept(lAssignment, lLoadedAssignment, "mAssignmentType")
        Assert.Equal(lFoundations.ID, FieldOf(lLoadedAssignment, "mTaskID"))
        ' The assignment is to a task, not a band, so the band ID reads back as 0.
        Assert.Equal(0L, FieldOf(lLoadedAssignment, "mBandID"))
        Assert.Equal(lCrew.ID, FieldOf(lLoadedAssignment, "mResourceID"))

        '--- category with a sub category and a resource
        Dim lTrades As New cResourceCategory(lProject)
        lTrades.Name = "Trades"
        lProject.ResourceCategories.Add(lTrades)
        Dim lConcrete As New cResourceCategory(lProject)
        lConcrete.Name = "Concrete"
        ' The sub category gets its parent before it is added. The crew is added to the top
        ' category as a resource.
        lConcrete.Parent = lTrades
        lTrades.Add(lConcrete)
        lTrades.Add(lCrew)
        Dim lCategoryBytes As Byte() = SaveToBytes(AddressOf lTrades.Save)
        Dim lLoadedTrades As New cResourceCategory(lProject)
        LoadAllOf(lCategoryBytes, Function(r) lLoadedTrades.Load(lProject, r))
        ' The resource is saved as its number only, in mResourceNumbers.
        AssertFieldsKept(lTrades, lLoadedTrades, "mID", "mName", "mGUID", "mResourceNumbers")
        Assert.Equal(1, lLoadedTrades.CategoryCount)
        Dim lLoadedConcrete As cResourceCategory = lLoadedTrades.Categories.CategoryList(0)
        Assert.Equal("Concrete", lLoadedConcrete.Name)
        Assert.Equal(lConcrete.gID, lLoadedConcrete.gID)
        ' Load sets the loaded sub category's parent to the loaded top category object, not to the
        ' one that was saved. The saved parent's GUID stays in ParentGUID.
        Assert.Same(lLoadedTrades, lLoadedConcrete.Parent)
        Assert.Equal(lTrades.gID, FieldOf(lLoadedConcrete, "ParentGUID"))
    End Sub

    ''' <summary>
    ''' A day's work-time set with no blocks is read to its end, and a holiday added after a load
    ''' takes an ID that no loaded holiday has, also where the record's max ID is 0 as in files
    ''' saved after a load by earlier builds.
    ''' </summary>
    <Fact>
    Public Sub EmptyWorkTimeAndHolidayRecordsLoadWhatTheirSaveWrote()
        Dim lProject As cDalreliaProject = NewProject()

        '--- work-time set with no blocks
        Dim lTimes As New colWorkTimeBlocks
        ' A set with no blocks must still write a record that a fresh set reads to its end.
        LoadAllOf(SaveToBytes(AddressOf lTimes.Save), Function(r) New colWorkTimeBlocks().Load(lProject, r))

        '--- holidays, then one added after the load
        Dim lHolidays As New colHolidays
        lHolidays.Add(New cHoliday(#1/1/2026#))
        lHolidays.Add(New cHoliday(#5/25/2026#))
        lHolidays.Add(New cHoliday(#12/25/2026#))
        ' The stored max ID is set to 3, matching the three holidays, then to 0. Both passes
        ' expect the next holiday to get ID 4, one above the three loaded.
        For Each lStoredMaxID As Long In {3L, 0L}
            ' The field is set before each save, so the written record carries this max ID.
            FieldInfoOf(lHolidays, "mMaxID").SetValue(lHolidays, lStoredMaxID)
            ' Each pass loads into a fresh collection, so the first pass leaves nothing behind for
            ' the second.
            Dim lLoadedHolidays As New colHolidays
            LoadAllOf(SaveToBytes(AddressOf lHolidays.Save), Function(r) lLoadedHolidays.Load(lProject, r))
            Dim lAdded As New cHoliday(#7/3/2026#)
            lLoadedHolidays.Add(lAdded)
            Assert.Equal(4L, lAdded.ID)
        Next
    End Sub

    <Fact>
    Public Sub ImageRecordLoadsWhatItsSaveWrote()
        Dim lProject As cDalreliaProject = NewProject()
        ' The image starts on a day from the project span and on chart row 2, and both come back
        ' as a date and a row ID.
        Dim lImage As New cImage(lProject, lProject.ProjSpan.Day(#2/2/2026#), lProject.ChartRows(2))
        ' Only the path string is saved and compared.
        lImage.ImageFile = Path.Combine(Path.GetTempPath(), "site-plan.png")
        Dim lFields As String() = {"mID", "mGUID", "mXChartOffsetInitial", "mYChartOffsetInitial", "mDayWidthPixelsInitial", _
            "mRowHeightPixelsInitial", "mImageWidthInches", "mImageHeightInches", "mImageDeltaXLoc", "mImageDeltaYLoc", _
            "mDisplayBorderLine", "mBorderStyle", "mHiddenColor", "mHide"}
        Stamp(lImage, lFields)
        ' Location, size and size mode are set through properties, since Stamp has no case for
        ' these types.
        lImage.ImageLocation = New Point(120, 48)
        lImage.ImageSize = New Size(300, 200)
        lImage.ImagePictureBox.SizeMode = PictureBoxSizeMode.Zoom

        Dim lBytes As Byte() = SaveToBytes(AddressOf lImage.Save)
        Dim lLoaded As New cImage(lProject)
        LoadAllOf(lBytes, Function(r) lLoaded.Load(lProject, r))

        AssertFieldsKept(lImage, lLoaded, lFields)
        AssertFieldsKept(lImage, lLoaded, "mImageFile", "mImageLocation", "mImageSize", "mHiddenFont")
        ' The size mode set on the picture box is read back through ImageSizeMode on the loaded
        ' image.
        Assert.Equal(PictureBoxSizeMode.Zoom, lLoaded.ImageSizeMode)
        Assert.Equal(#2/2/2026#, FieldOf(lLoaded, "mStartDate"))
        Assert.Equal(lProject.ChartRows(2).ID, lLoaded.StartRowID)
        ' The border line style is rebuilt on load, so it must not be Nothing.
        Assert.NotNull(lLoaded.ImageBorderLineStyle)
    End Sub

    ''' <summary>
    ''' A note border width set in inches through the note properties keeps its fraction of an
    ''' inch, and the record saves and loads it as set.
    ''' </summary>
    <Fact>
    Public Sub NoteBorderWidthSetInInchesIsSavedAndLoadedAsSet()
        Dim lProject As cDalreliaProject = NewProject()
        Dim lStyle As cPropertiesTextBox = lProject.Properties.NotesDefaultChart
        ' The width is read back at once to show that the property does not round away the
        ' fraction of an inch.
        lStyle.BorderLineWidthInches = 0.02F
        Assert.Equal(0.02F, lStyle.BorderLineWidthInches)

        Dim lLoadedStyle As New cPropertiesTextBox()
        LoadAllOf(SaveToBytes(AddressOf lStyle.Save), Function(r) lLoadedStyle.Load(lProject, r))
        ' On the loaded style the width is read through its border line style object, not through
        ' the inches property that set it.
        Assert.Equal(0.02F, lLoadedStyle.BorderLineStyle.LineWidthInches)
    End Sub

End Class
