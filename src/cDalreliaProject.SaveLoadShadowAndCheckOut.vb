Imports System.IO

''' <summary>
''' The project file (.cdb): the top-level project record around the Save and Load records of
''' every collection, the reset pass after a load, the shadow project and band check-out/check-in.
''' </summary>
Partial Public Class cDalreliaProject

#Region " Load Variables "
    ' Values read by Load that become objects in ResetCollectionsAfterLoad, once the span of days,
    ' the rows and the users exist.
    <NonSerialized()> Private mLoadProjectStartDate As Date
    <NonSerialized()> Private mLoadProjectEndDate As Date
    <NonSerialized()> Private mLoadProjectUpdateDate As Date
    <NonSerialized()> Private mLoadChartStartRowID As Long
#End Region

#Region " Save / Load Project File "
    ''' <summary>
    ''' Writes the project to pFileName. The shared memory is copied into the project first, so the
    ''' file holds the current work time values. An autosave writes a copy and leaves
    ''' mOpenedFileName as it is; any other save makes pFileName the project's file.
    ''' </summary>
    Public Function SaveProject(ByVal pFileName As String, Optional ByVal pAutoSave As Boolean = False) As Boolean
        Dim lFS As FileStream = Nothing
        Dim lBW As BinaryWriter
        Dim lSaved As Boolean

        SaveSharedMemoryToProjectMemory()
        Try
            lFS = New FileStream(pFileName, FileMode.Create, FileAccess.Write)
            lBW = New BinaryWriter(lFS)
            lSaved = Save(lBW)
            lBW.Flush()
        Catch ex As Exception
            MsgBox("Error Saving Project:" & vbCrLf & pFileName & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            lSaved = False
        Finally
            If lFS IsNot Nothing Then lFS.Close()
        End Try

        If lSaved And Not pAutoSave Then mOpenedFileName = pFileName
        Return lSaved
    End Function

    ''' <summary>
    ''' Reads the project file pFileName into pProject (a new, empty project), then runs the reset
    ''' pass that turns the IDs and dates read from the file into objects. With pBand the loaded
    ''' chart starts at the row of the band with the same GUID. Returns False when the file cannot
    ''' be read; pProject is then incomplete.
    ''' </summary>
    Public Function LoadProject(ByVal pFileName As String, ByVal pProject As cDalreliaProject, Optional ByVal pBand As cBand = Nothing) As Boolean
        If pProject Is Nothing Then Return False
        If Not LoadProjectFile(pFileName, pProject) Then Return False

        pProject.ResetCollectionsAfterLoad()

        If pBand IsNot Nothing Then
            Dim lBand As cBand = pProject.Bands.Item(pBand.globalID)
            If lBand IsNot Nothing Then
                If lBand.ChartRow IsNot Nothing Then pProject.mChartStartRow = lBand.ChartRow
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Opens the file and reads the project record into pProject. Nothing is reset here.
    ''' </summary>
    Private Function LoadProjectFile(ByVal pFileName As String, ByVal pProject As cDalreliaProject) As Boolean
        Dim lFS As FileStream = Nothing
        Dim lLoaded As Boolean

        If pFileName = "" OrElse Not File.Exists(pFileName) Then
            MsgBox("Project File Not Found:" & vbCrLf & pFileName, MsgBoxStyle.Critical)
            Return False
        End If

        Try
            lFS = File.OpenRead(pFileName)
            Dim lBR As New BinaryReader(lFS)
            lLoaded = pProject.Load(lBR)
        Catch ex As Exception
            MsgBox("Error Opening Project:" & vbCrLf & pFileName & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            lLoaded = False
        Finally
            If lFS IsNot Nothing Then lFS.Close()
        End Try

        If lLoaded Then
            pProject.mOpenedFileName = pFileName
        Else
            MsgBox("Error Reading Project File:" & vbCrLf & pFileName, MsgBoxStyle.Critical)
        End If
        Return lLoaded
    End Function

    ''' <summary>
    ''' The project record: byte 1 (recProject) and the version of the program that writes it, the
    ''' project's own values, then the records of its collections in this order: property classes,
    ''' chart properties, span of days, activity codes, users, resource categories, resources, chart
    ''' rows, bands, activities, links, marker lines, notes, images and print zones; last the Int32
    ''' end marker 1000. Load reads the same order. A failing record stops the save with False.
    ''' </summary>
    Public Function Save(ByVal pBF As BinaryWriter) As Boolean
        Try
            With pBF
                .Write(CByte(eRecordType.recProject))
                SaveVersionNumber(pBF, My.Application.Info.Version)

                .Write(mGUID.ToByteArray)
                SaveString(pBF, mName)
                SaveString(pBF, mAccountNumber)
                .Write(mAccountNumberConcatenate)
                SaveString(pBF, mAccountNumberSeparator)
                If mProjectOwnerUser Is Nothing Then
                    SaveString(pBF, "")
                Else
                    SaveString(pBF, mProjectOwnerUser.globalID)
                End If

                'project days, a missing day as Date.MinValue
                SaveDayDate(pBF, mProjectStartDay)
                SaveDayDate(pBF, mProjectEndDay)
                SaveDayDate(pBF, mProjectUpdateDay)

                'chart
                If mChartStartRow Is Nothing Then
                    .Write(CLng(0))
                Else
                    .Write(mChartStartRow.ID)
                End If
                .Write(mDisplayedCalendarZID)
                .Write(mScaleX)
                .Write(mScaleY)
                .Write(mDayWidthInches)
                .Write(mDayWidthPixels)
                .Write(mRowHeightInches)
                .Write(mRowHeightPixels)
                .Write(mChartLocation.X)
                .Write(mChartLocation.Y)
                .Write(mChartSize.Width)
                .Write(mChartSize.Height)
                .Write(mChartMaximized)
                .Write(mPrintZoneDisplayLocation.X)
                .Write(mPrintZoneDisplayLocation.Y)

                'project settings
                .Write(sChartMaintainPredecessorIntegrity)
                .Write(sChartMaintainSuccessorIntegrity)
                .Write(sProjectRestrictEditing)
                .Write(sProjectRequireCheckoutCheckin)
                .Write(mUseIdForWbs)
                .Write(mCalendarUpdateMaintainDuration)
                .Write(mCalendarClassChangeUpdateAllTasksInClass)
                .Write(mCalendarDayTextYOffset)
                .Write(mCalendarWeekTextYOffset)
                .Write(mCalendarMonthTextYOffset)
                .Write(mCalendarQuarterTextYOffset)
                .Write(mCalendarYearTextYOffset)
                .Write(mMoveLockDay)
                .Write(mMoveLockRow)
                .Write(mTaskNameQuickEdit)

                'display
                .Write(mDisplayBandNames)
                .Write(mDisplayBandNumbers)
                .Write(mDisplayBandWbsID)
                .Write(mDisplayBandNotes)
                .Write(mDisplayBandHiddenBoundaries)
                .Write(mDisplayBandMaxSubLevel)
                .Write(mBandHideCompleted)
                .Write(mDisplayHideBandSearchSelected)
                .Write(mDisplayHideBandSearchUnSelected)
                .Write(mDisplayTaskNames)
                .Write(mDisplayTaskNumbers)
                .Write(mDisplayTaskNumberFormat)
                .Write(mDisplayTaskActivityIDs)
                .Write(mDisplayTaskNotes)
                .Write(mDisplayTaskProgress)
                .Write(mDisplayTaskCompleted)
                .Write(mDisplayTaskMilestones)
                .Write(mDisplayTaskSearchCodes)
                .Write(mDisplayTaskNoPreds)
                .Write(mDisplayTaskNoSuccs)
                .Write(mDisplayTaskAccounting)
                .Write(CInt(mDisplayTaskAccountingValue))
                .Write(mDisplayTotalFloat)
                .Write(mDisplayTrendEnabled)
                .Write(mDisplayTasksAtEarlyStart)
                .Write(mDisplayTasksAtLateStart)
                .Write(mDisplayCriticalPath)
                .Write(mDisplayNegFreeSlackHighLighted)
                .Write(mDisplayLinksFSLimit)
                .Write(mDisplayHideTaskSearchSelected)
                .Write(mDisplayHideTaskSearchUnSelected)
                .Write(mHighlightTasksWithSelectedBand)
                .Write(mHideActivities)
                .Write(mHideEmptyRows)
                .Write(mHideTasksForClassesNotSelected)
                .Write(mDisplayShadowTasks)
                .Write(CInt(mDisplayShadowTaskLocation))
                .Write(mDisplayChartNotes)
                .Write(mDisplayMarkerLineAnchorLines)
                .Write(mDrawChartAccountingValues)
                .Write(mDisplayResourceNames)
                .Write(CInt(mDisplayResourceLocation))
                .Write(mDisplayResourcesByBand)
                .Write(mDisplayResourceGraph)
                .Write(mDisplayResourceSummary)
                .Write(mDisplayResourceSummaryScheduledDaily)
                .Write(mDisplayResourceSummaryScheduledCumulative)
                .Write(mDisplayResourceSummaryActualDaily)
                .Write(mDisplayResourceSummaryActualCumulative)

                'project work times (shared memory)
                .Write(mWorkSecondsPerDay)
                .Write(mWorkMinutesPerDay)
                .Write(mWorkMinutesPerWeek5d)
                .Write(mWorkMinutesPerWeek7d)
                .Write(mWorkMinutesPerMonth)
                .Write(mWorkMinutesPerYear)
                .Write(mWorkHoursPerDay)

                'ID counters
                .Write(sMaxBandID)
                .Write(sMaxTaskID)
                .Write(sMaxTextBoxID)
                .Write(sMaxPropertyID)
                .Write(sMaxResourceID)
                .Write(sMaxCategoryID)

                'property classes of the project and of new activities
                .Write(mProperties.ID)
                .Write(DefaultTaskProperties.ID)
            End With

            If Not mPropertiesCollection.Save(pBF) Then Return SaveError("Property Classes")
            If Not mPropertiesChart.Save(pBF) Then Return SaveError("Chart Properties")
            If Not mProjSpan.Save(pBF) Then Return SaveError("Project Span")
            If Not mActivityCodes.Save(pBF) Then Return SaveError("Activity Codes")
            If Not mUsersForProject.Save(pBF) Then Return SaveError("Users")
            If Not mResourceCategories.Save(pBF) Then Return SaveError("Resource Categories")
            If Not mResources.Save(pBF) Then Return SaveError("Resources")
            If Not mChartRows.Save(pBF) Then Return SaveError("Chart Rows")
            If Not mBands.Save(pBF) Then Return SaveError("Bands")
            If Not mTasks.Save(pBF) Then Return SaveError("Activities")
            If Not mRelationships.Save(pBF) Then Return SaveError("Links")
            If Not mMarkerLines.Save(pBF) Then Return SaveError("Marker Lines")
            If Not mChartTextBoxes.Save(pBF) Then Return SaveError("Notes")
            If Not mImages.Save(pBF) Then Return SaveError("Images")
            If Not mPrintZones.Save(pBF) Then Return SaveError("Print Zones")

            pBF.Write(CInt(eEndRecordType.recProject))
            Return True

        Catch ex As Exception
            MsgBox("Error Saving Project:" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Private Function SaveError(ByVal pRecord As String) As Boolean
        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Save Project - Error Saving " & pRecord)
        Return False
    End Function

    Private Sub SaveDayDate(ByVal pBF As BinaryWriter, ByVal pDay As cCalendarDay)
        If pDay Is Nothing Then
            pBF.Write(Date.MinValue.ToBinary)
        Else
            pBF.Write(pDay.DayDate.ToBinary)
        End If
    End Sub

    ''' <summary>
    ''' Reads the record written by Save into this project. sLoadFileVersion is set first from the
    ''' record, because every Load below checks it. Each collection is created new for this project
    ''' and filled from the file; the links between the objects are made afterwards by
    ''' ResetCollectionsAfterLoad. Returns False at the first record that fails.
    ''' </summary>
    Public Function Load(ByVal pBF As BinaryReader) As Boolean
        Dim lPropertiesID As Long
        Dim lDefaultTaskPropertiesID As Long

        Try
            With pBF
                If .ReadByte <> eRecordType.recProject Then
                    If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project - Invalid Record")
                    Return False
                End If
                sLoadFileVersion = LoadVersionNumber(pBF)

                mGUID = New Guid(.ReadBytes(16))
                mName = LoadString(pBF)
                mAccountNumber = LoadString(pBF)
                mAccountNumberConcatenate = .ReadBoolean
                mAccountNumberSeparator = LoadString(pBF)
                mProjectOwnerUserGUID = LoadString(pBF)

                mLoadProjectStartDate = LoadDate(pBF)
                mLoadProjectEndDate = LoadDate(pBF)
                mLoadProjectUpdateDate = LoadDate(pBF)

                mLoadChartStartRowID = .ReadInt64
                mDisplayedCalendarZID = .ReadInt32
                mScaleX = .ReadSingle
                mScaleY = .ReadSingle
                mDayWidthInches = .ReadSingle
                mDayWidthPixels = .ReadSingle
                mRowHeightInches = .ReadSingle
                mRowHeightPixels = .ReadSingle
                mChartLocation = New Point(.ReadInt32, .ReadInt32)
                mChartSize = New Size(.ReadInt32, .ReadInt32)
                mChartMaximized = .ReadBoolean
                mPrintZoneDisplayLocation = New Point(.ReadInt32, .ReadInt32)

                sChartMaintainPredecessorIntegrity = .ReadBoolean
                sChartMaintainSuccessorIntegrity = .ReadBoolean
                sProjectRestrictEditing = .ReadBoolean
                sProjectRequireCheckoutCheckin = .ReadBoolean
                mUseIdForWbs = .ReadBoolean
                mCalendarUpdateMaintainDuration = .ReadBoolean
                mCalendarClassChangeUpdateAllTasksInClass = .ReadBoolean
                mCalendarDayTextYOffset = .ReadSingle
                mCalendarWeekTextYOffset = .ReadSingle
                mCalendarMonthTextYOffset = .ReadSingle
                mCalendarQuarterTextYOffset = .ReadSingle
                mCalendarYearTextYOffset = .ReadSingle
                mMoveLockDay = .ReadBoolean
                mMoveLockRow = .ReadBoolean
                mTaskNameQuickEdit = .ReadBoolean

                mDisplayBandNames = .ReadBoolean
                mDisplayBandNumbers = .ReadBoolean
                mDisplayBandWbsID = .ReadBoolean
                mDisplayBandNotes = .ReadBoolean
                mDisplayBandHiddenBoundaries = .ReadBoolean
                mDisplayBandMaxSubLevel = .ReadInt32
                mBandHideCompleted = .ReadBoolean
                mDisplayHideBandSearchSelected = .ReadBoolean
                mDisplayHideBandSearchUnSelected = .ReadBoolean
                mDisplayTaskNames = .ReadBoolean
                mDisplayTaskNumbers = .ReadBoolean
                mDisplayTaskNumberFormat = .ReadInt32
                mDisplayTaskActivityIDs = .ReadBoolean
                mDisplayTaskNotes = .ReadBoolean
                mDisplayTaskProgress = .ReadBoolean
                mDisplayTaskCompleted = .ReadBoolean
                mDisplayTaskMilestones = .ReadBoolean
                mDisplayTaskSearchCodes = .ReadBoolean
                mDisplayTaskNoPreds = .ReadBoolean
                mDisplayTaskNoSuccs = .ReadBoolean
                mDisplayTaskAccounting = .ReadBoolean
                mDisplayTaskAccountingValue = CType(.ReadInt32, DalreliaGeneral.eTaskDisplayAccountingValue)
                mDisplayTotalFloat = .ReadBoolean
                mDisplayTrendEnabled = .ReadBoolean
                mDisplayTasksAtEarlyStart = .ReadBoolean
                mDisplayTasksAtLateStart = .ReadBoolean
                mDisplayCriticalPath = .ReadBoolean
                mDisplayNegFreeSlackHighLighted = .ReadBoolean
                mDisplayLinksFSLimit = .ReadInt32
                mDisplayHideTaskSearchSelected = .ReadBoolean
                mDisplayHideTaskSearchUnSelected = .ReadBoolean
                mHighlightTasksWithSelectedBand = .ReadBoolean
                mHideActivities = .ReadBoolean
                mHideEmptyRows = .ReadBoolean
                mHideTasksForClassesNotSelected = .ReadBoolean
                mDisplayShadowTasks = .ReadBoolean
                mDisplayShadowTaskLocation = CType(.ReadInt32, DalreliaGeneral.eShadowTaskDisplayLocation)
                mDisplayChartNotes = .ReadBoolean
                mDisplayMarkerLineAnchorLines = .ReadBoolean
                mDrawChartAccountingValues = .ReadBoolean
                mDisplayResourceNames = .ReadBoolean
                mDisplayResourceLocation = CType(.ReadInt32, DalreliaGeneral.eResourceDisplayLocation)
                mDisplayResourcesByBand = .ReadBoolean
                mDisplayResourceGraph = .ReadBoolean
                mDisplayResourceSummary = .ReadBoolean
                mDisplayResourceSummaryScheduledDaily = .ReadBoolean
                mDisplayResourceSummaryScheduledCumulative = .ReadBoolean
                mDisplayResourceSummaryActualDaily = .ReadBoolean
                mDisplayResourceSummaryActualCumulative = .ReadBoolean

                mWorkSecondsPerDay = .ReadInt32
                mWorkMinutesPerDay = .ReadInt32
                mWorkMinutesPerWeek5d = .ReadInt64
                mWorkMinutesPerWeek7d = .ReadInt64
                mWorkMinutesPerMonth = .ReadInt64
                mWorkMinutesPerYear = .ReadInt64
                mWorkHoursPerDay = .ReadInt32

                ' The counters are set before the collections load, so Add raises them only for
                ' IDs above the saved maximum.
                sMaxBandID = .ReadInt64
                sMaxTaskID = .ReadInt64
                sMaxTextBoxID = .ReadInt64
                sMaxPropertyID = .ReadInt64
                sMaxResourceID = .ReadInt64
                sMaxCategoryID = .ReadInt64

                lPropertiesID = .ReadInt64
                lDefaultTaskPropertiesID = .ReadInt64
            End With

            ' The property classes come first: every collection created below takes the project's
            ' own class when it is constructed.
            mPropertiesCollection = New colProperties(Me)
            If Not mPropertiesCollection.Load(Me, pBF) Then Return LoadError("Property Classes")
            mProperties = mPropertiesCollection.Item(lPropertiesID)
            If mProperties Is Nothing Then mProperties = mPropertiesCollection.FirstPropertySet
            mDefaultTaskProperties = mPropertiesCollection.Item(lDefaultTaskPropertiesID)
            If mDefaultTaskProperties Is Nothing Then mDefaultTaskProperties = mProperties

            mPropertiesChart = New cPropertiesChart
            If Not mPropertiesChart.Load(Me, pBF) Then Return LoadError("Chart Properties")

            mProjSpan = New cProjectSpan(Me, New colWorkDayTimes)
            If Not mProjSpan.Load(Me, pBF) Then Return LoadError("Project Span")

            mActivityCodes = New colActivityCodes
            If Not mActivityCodes.Load(Me, pBF) Then Return LoadError("Activity Codes")

            mUsersForProject = New colUsersForProject
            If Not mUsersForProject.Load(Me, pBF) Then Return LoadError("Users")

            mResourceCategories = New colResourceCategories(Me)
            mResourceCategories.ProjectCategoryCollection = True
            If Not mResourceCategories.Load(Me, pBF) Then Return LoadError("Resource Categories")

            mResources = New colResources(Me)
            mResources.ProjectResourceCollection = True
            If Not mResources.Load(Me, pBF) Then Return LoadError("Resources")

            mChartRows = New colChartRows(Me)
            If Not mChartRows.Load(Me, pBF) Then Return LoadError("Chart Rows")

            mBands = New colBands(Me)
            If Not mBands.Load(Me, pBF) Then Return LoadError("Bands")

            mTasks = New colTasks(Me)
            If Not mTasks.Load(Me, pBF) Then Return LoadError("Activities")

            mRelationships = New colRelationships(Me)
            If Not mRelationships.Load(Me, pBF) Then Return LoadError("Links")

            mMarkerLines = New colMarkerLines(Me)
            If Not mMarkerLines.Load(Me, pBF) Then Return LoadError("Marker Lines")

            ' The notes of the chart are the master collection: the name boxes of activities and
            ' bands are kept with their owners only.
            mChartTextBoxes = New colTextBoxes(Me)
            mChartTextBoxes.mMasterProjectCollection = True
            If Not mChartTextBoxes.Load(Me, pBF) Then Return LoadError("Notes")

            mImages = New colImages
            If Not mImages.Load(Me, pBF) Then Return LoadError("Images")

            mPrintZones = New colPrintZones(Me)
            If Not mPrintZones.Load(Me, pBF) Then Return LoadError("Print Zones")

            If sLoadFileVersion.Build >= 126 Then
                If pBF.ReadInt32 <> eEndRecordType.recProject Then
                    MsgBox("Error Reading Project Record")
                    Return False
                End If
            End If
            Return True

        Catch ex As Exception
            If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project - " & ex.Message)
            Return False
        End Try
    End Function

    Private Function LoadError(ByVal pRecord As String) As Boolean
        If DebugLevel1 > 2 Then LogMessage(LogFileName, "Load Project - Invalid " & pRecord & " Record")
        Return False
    End Function
#End Region

#Region " Reset after Load "
    ''' <summary>
    ''' Turns the IDs and dates read from the file into objects, in the order the collections
    ''' need each other: the span of days and the property classes first, then rows, bands,
    ''' activities (which need rows and bands), links (which need activities), marker lines, notes
    ''' (which need activities, bands and marker lines), images, and the resources last.
    ''' </summary>
    Public Sub ResetCollectionsAfterLoad()
        Dim lDefaultTaskProperties As cProperties = mDefaultTaskProperties

        mProjSpan.ResetCollectionsAfterLoad(Me)
        mPropertiesCollection.ResetCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection)
        mPropertiesCollection.ResetCalendarsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection)
        ' The class reset makes the first class the default for new activities; the class saved
        ' with the project is put back.
        If lDefaultTaskProperties IsNot Nothing Then mDefaultTaskProperties = lDefaultTaskProperties

        ResetProjectDaysAfterLoad()

        mChartRows.ResetCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection)
        mBands.ResetCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection, mUsersForProject)
        mTasks.ResetCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection)
        mRelationships.ResetCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection)
        mMarkerLines.ResetCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection)
        mChartTextBoxes.ResetCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection, True)
        For Each lDuplicate As cTextBox In mChartTextBoxesDuplicates.TextBoxList
            If mChartTextBoxes.ContainsGUID(lDuplicate.gID) Then mChartTextBoxes.Remove(lDuplicate)
        Next
        mChartTextBoxesDuplicates = New colTextBoxes(Me)
        mImages.ResetCollectionsAfterLoad(Me, mChartRows)
        mResourceCategories.ResetCollectionsAfterLoad(Me)
        mResources.ResetCollectionsAfterLoad(Me, mBands, mTasks)
        mPrintZones.ResetCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection)

        If mLoadChartStartRowID > 0 Then
            Dim lRow As cChartRow = mChartRows.Item(mLoadChartStartRowID)
            If lRow IsNot Nothing Then mChartStartRow = lRow
        End If

        If mProjectOwnerUserGUID <> "" Then
            mProjectOwnerUser = mUsersForProject.Item(mProjectOwnerUserGUID)
        Else
            mProjectOwnerUser = Nothing
        End If

        ResetSizesAfterLoad()
        mProjSpan.UpdateCalendarCoordinates(Me, mDisplayedCalendarZID)
    End Sub

    ''' <summary>
    ''' The shadow project is read like any project, but its bands, activities, links, notes and
    ''' resources are bound to the master project (this project): the master's rows, bands,
    ''' activities and classes are tried first, then the shadow's own.
    ''' </summary>
    Private Sub ResetShadowCollectionsAfterLoad(ByVal pShadowProject As cDalreliaProject)
        With pShadowProject
            .mProjSpan.ResetCollectionsAfterLoad(pShadowProject)
            .mPropertiesCollection.ResetShadowCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection)
            .mPropertiesCollection.ResetCalendarsAfterLoad(pShadowProject, mChartRows, mBands, mTasks, mPropertiesCollection)
            .ResetProjectDaysAfterLoad()
            .mBands.ResetShadowCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection, .mUsersForProject)
            .mTasks.ResetShadowCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection, mResources)
            .mRelationships.ResetShadowCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection)
            .mMarkerLines.ResetShadowCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection)
            .mChartTextBoxes.ResetShadowCollectionsAfterLoad(Me, mChartRows, mBands, mTasks, mPropertiesCollection)
            .mResourceCategories.ResetShadowCollectionsAfterLoad(Me)
            .mResources.ResetShadowCollectionsAfterLoad(Me, mBands, mTasks)
        End With
    End Sub

    ''' <summary>
    ''' The project start, end and update days are looked up again by date in the loaded span.
    ''' </summary>
    Private Sub ResetProjectDaysAfterLoad()
        mProjectStartDay = Nothing
        mProjectEndDay = Nothing
        mProjectUpdateDay = Nothing
        If mLoadProjectStartDate <> Date.MinValue Then mProjectStartDay = mProjSpan.Day(mLoadProjectStartDate)
        If mLoadProjectEndDate <> Date.MinValue Then mProjectEndDay = mProjSpan.Day(mLoadProjectEndDate)
        If mLoadProjectUpdateDate <> Date.MinValue Then mProjectUpdateDay = mProjSpan.Day(mLoadProjectUpdateDate)
    End Sub

    ''' <summary>
    ''' Row height and day width are kept in inches; the pixel values of the file were taken at
    ''' the DPI of the machine that saved it and are recomputed for this screen.
    ''' </summary>
    Private Sub ResetSizesAfterLoad()
        If mRowHeightInches > 0 Then
            RowHeightInches = mRowHeightInches
        Else
            RowHeightPixels = mRowHeightPixels
        End If
        If mDayWidthInches > 0 And sPixelsXPerInch > 0 Then
            DayWidthPixels = mDayWidthInches * sPixelsXPerInch
        Else
            DayWidthPixels = mDayWidthPixels
        End If
    End Sub
#End Region

#Region " Shadow Project "
    ''' <summary>
    ''' Asks for a project file and opens it as the shadow (baseline) of this project, whose
    ''' activities can be shown beside the current ones and compared in the shadow reports.
    ''' </summary>
    Public Sub OpenShadowProject()
        Dim lDialog As New OpenFileDialog
        With lDialog
            .Title = "Open Shadow Project"
            .Filter = sDalreliaProjectFileFilters
            .DefaultExt = sDalreliaProjectDataFileDefaultExtension
            .FileName = My.Settings.ShadowProjectLastFileName
            If My.Settings.ShadowProjectLastFilePath <> "" Then
                .InitialDirectory = My.Settings.ShadowProjectLastFilePath
            ElseIf My.Settings.DalreLiaProjectLastFilePath <> "" Then
                .InitialDirectory = My.Settings.DalreLiaProjectLastFilePath
            End If
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
        End With

        If mChart IsNot Nothing Then mChart.Cursor = Cursors.WaitCursor
        If LoadShadowProject(lDialog.FileName) Then
            My.Settings.ShadowProjectLastFileNameFullPath = lDialog.FileName
            My.Settings.ShadowProjectLastFileName = Path.GetFileName(lDialog.FileName)
            My.Settings.ShadowProjectLastFilePath = Path.GetDirectoryName(lDialog.FileName)
        End If
        If mChart IsNot Nothing Then
            mChart.Cursor = Cursors.Default
            mChart.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Loads pFileName as the shadow project of this project. The shared memory (calendar pens and
    ''' brushes) that the load changes is set back to this project afterwards.
    ''' </summary>
    Public Function LoadShadowProject(ByVal pFileName As String) As Boolean
        Dim lShadow As New cDalreliaProject
        lShadow.mIAMShadowProject = True
        lShadow.mMasterProject = Me

        SaveSharedMemoryToProjectMemory()
        If Not LoadProjectFile(pFileName, lShadow) Then
            SetSharedMemoryForProjectChange()
            Return False
        End If
        ' The shadow resets look the shadow's objects up through mShadowProject.
        mShadowProject = lShadow
        ResetShadowCollectionsAfterLoad(lShadow)
        mTasks.SyncWithShadowTasksAndGetShadowTasksNotInProject(lShadow.Tasks)
        SetSharedMemoryForProjectChange()
        Return True
    End Function

    Public Sub CloseShadowProject()
        mTasks.ShadowTasksClose()
        mShadowProject = Nothing
        mDisplayShadowTasks = False
    End Sub
#End Region

#Region " Band Check-Out / Check-In "
    ''' <summary>
    ''' Runs on the project just loaded from the shared project file. The bands of pBands (chosen
    ''' in pProject, the user's chart) are checked out to pUser here, and the file is written back
    ''' so that other users see them checked out.
    ''' </summary>
    Public Sub CheckOutProjectForUser(ByVal pProject As cDalreliaProject, ByVal pUser As cUserForProject, ByVal pBands As colBands)
        If pBands Is Nothing Then Exit Sub
        mBands.CheckOut(pUser, Me, pProject, pBands)
        If mOpenedFileName <> "" Then SaveProject(mOpenedFileName)
    End Sub

    ''' <summary>
    ''' Runs on the project just loaded from the shared project file. The bands, activities, links
    ''' and notes that pUser changed in pCheckInProject are taken into this project (bands the user
    ''' may not edit are skipped by each collection), and the file is written back.
    ''' </summary>
    Public Sub CheckInProjectForUser(ByVal pUser As cUserForProject, ByVal pCheckInProject As cDalreliaProject)
        If pCheckInProject Is Nothing Then Exit Sub
        mBands.Checkin(pUser, Me, pCheckInProject)
        mTasks.Checkin(pUser, Me, pCheckInProject)
        mRelationships.CheckIn(pUser, Me, pCheckInProject)
        mChartTextBoxes.Checkin(pUser, Me, pCheckInProject)
        mChartRows.Checkin(pCheckInProject.ChartRows)
        If mOpenedFileName <> "" Then SaveProject(mOpenedFileName)
    End Sub

    ''' <summary>
    ''' When the project restricts editing, each band is restricted or freed for the current user
    ''' (sDalreliaUser) by the user's role on the band; otherwise every band is freed.
    ''' </summary>
    Public Sub CheckForRestrictedEditing()
        If mBands Is Nothing Then Exit Sub
        If sProjectRestrictEditing Then
            mBands.RestrictEditing(sDalreliaUser)
        Else
            mBands.UnRestrictEditing()
        End If
    End Sub

    ''' <summary>
    ''' True when the project has an owner and the current user is not that owner: only the owner
    ''' may change the project settings (restrictions, check-out, owner).
    ''' </summary>
    Public Function ProjectUserRestrictedFromProjectSettings() As Boolean
        If mProjectOwnerUser Is Nothing Then Return False
        If sDalreliaUser Is Nothing Then Return True
        Return mProjectOwnerUser.globalID <> sDalreliaUser.globalID
    End Function
#End Region

End Class
